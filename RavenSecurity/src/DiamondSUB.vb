' The subscription window of BronzeSUB, with the Diamond tier's title and what it unlocks.
Public Class DiamondSUB
    Inherits BronzeSUB

    Public Sub New()
        Name = "DiamondSUB"
        Text = "Diamond Subscription"
        FormSkin1.Text = Text
        FlatLabel1.Text = "Thank you! Raven Security is now registered with a Diamond Subscription." & vbCrLf & vbCrLf & "Restart Raven Security to unlock: Secure USB, Secure Recycle, Rocket Scan, Library Scan, Speed Scan, .NET Scan and Layer Scan."
    End Sub
End Class
