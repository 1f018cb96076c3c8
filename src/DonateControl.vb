' A plain stand-in for the donate box: the donation service is not rebuilt. It shows "Donate" and opens
' nothing.
Public Class DonateControl
    Inherits UserControl

    Public Sub New()
        Controls.Add(New Label With {.Text = "Donate", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
    End Sub
End Class
