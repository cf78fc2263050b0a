#Region " Imports "
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
#End Region

Partial Friend Class frmArtshow
    Inherits System.Windows.Forms.Form


End Class
