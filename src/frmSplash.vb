' The splash shown while the program starts; frmArtshow closes it when Timer1 fires.
Public Class frmSplash
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
        Size = New Size(320, 140)
        Controls.Add(New Label With {.Text = "Art Show", .Font = New Font(Font.FontFamily, 24, FontStyle.Bold), .TextAlign = ContentAlignment.MiddleCenter, .Dock = DockStyle.Fill})
        Controls.Add(New Label With {.Text = "Version " & Application.ProductVersion, .TextAlign = ContentAlignment.MiddleCenter, .Dock = DockStyle.Bottom})
    End Sub
End Class
