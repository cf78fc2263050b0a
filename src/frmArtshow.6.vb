#Region " Imports "
#End Region

Partial Friend Class frmArtshow
    Inherits System.Windows.Forms.Form


End Class
