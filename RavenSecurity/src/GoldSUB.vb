' The subscription window of BronzeSUB, with the Gold tier's title and what it unlocks.
Public Class GoldSUB
    Inherits BronzeSUB

    Public Sub New()
        Name = "GoldSUB"
        Text = "Gold Subscription"
        FormSkin1.Text = Text
        FlatLabel1.Text = "Thank you! Raven Security is now registered with a Gold Subscription." & vbCrLf & vbCrLf & "Restart Raven Security to unlock: Secure USB, Secure Recycle, Rocket Scan, Library Scan, Speed Scan and .NET Scan."
    End Sub
End Class
