' Shows a report on screen; the callers set its size, place, title and rvRptViewer.ReportSource.
Public Class frmReportViewer
    Inherits System.Windows.Forms.Form

    Friend rvRptViewer As New CrystalDecisions.Windows.Forms.CrystalReportViewer With {.Dock = DockStyle.Fill}

    Public Sub New()
        MyBase.New()
        Controls.Add(rvRptViewer)
    End Sub
End Class
