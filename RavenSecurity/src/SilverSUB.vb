' The subscription window of BronzeSUB, with the Silver tier's title and what it unlocks.
Public Class SilverSUB
    Inherits BronzeSUB

    Public Sub New()
        Name = "SilverSUB"
        Text = "Silver Subscription"
        FormSkin1.Text = Text
        FlatLabel1.Text = "Thank you! Raven Security is now registered with a Silver Subscription." & vbCrLf & vbCrLf & "Restart Raven Security to unlock: Secure USB, Secure Recycle, Rocket Scan, Library Scan and Speed Scan."
    End Sub
End Class
