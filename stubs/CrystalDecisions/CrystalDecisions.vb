' Stands in for the Crystal Reports runtime: a report is rendered as plain text (its name, its
' parameters, the rows of each table of its data source). PrintToPrinter writes that text to a
' file in the folder named by ARTSHOW_PRINTER_DIR (default: "printer" under the temp folder);
' the viewer shows it.
Imports System.IO
Imports System.Windows.Forms

Namespace [Shared]
    Public Enum PaperOrientation
        Portrait
        Landscape
    End Enum
End Namespace

Namespace CrystalReports.Engine
    Public Class PrintOptions
        Public Property PaperOrientation As [Shared].PaperOrientation
    End Class

    Public Class ReportClass
        Public Property ResourceName As String
        Public ReadOnly Property PrintOptions As New PrintOptions
        Friend Data As DataSet
        Friend Params As New Dictionary(Of String, Object)

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            Data = dataSet
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            Params(name) = val
        End Sub

        Friend ReadOnly Property Name As String
            Get
                Return Path.GetFileNameWithoutExtension(ResourceName)
            End Get
        End Property

        ' Each copy goes to a new file <name>-<time>-<n>.txt in the printer folder.
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            ' Every copy holds the whole report because collated, startPageN and endPageN are
            ' ignored, unlike Crystal Reports, which applies the page range and collation when it
            ' prints.
            Dim dir As String = Environment.GetEnvironmentVariable("ARTSHOW_PRINTER_DIR")
            If String.IsNullOrEmpty(dir) Then dir = Path.Combine(Path.GetTempPath(), "printer")
            Directory.CreateDirectory(dir)
            Dim stem As String = Path.Combine(dir, Name & "-" & Now.ToString("yyyyMMddHHmmssfff") & "-")
            Dim n As Integer = 0
            For copy As Integer = 1 To nCopies
                Do
                    n += 1
                Loop While File.Exists(stem & n & ".txt")
                File.WriteAllText(stem & n & ".txt", ReportSource.Render(Me))
            Next
        End Sub
    End Class
End Namespace

Namespace ReportSource
    Public Module ReportText
        Public Function Render(ByVal report As CrystalReports.Engine.ReportClass) As String
            Dim s As New Text.StringBuilder(report.Name & vbCrLf)
            For Each p As KeyValuePair(Of String, Object) In report.Params
                s.Append(p.Key & " = " & Convert.ToString(p.Value) & vbCrLf)
            Next
            If report.Data IsNot Nothing Then
                For Each t As DataTable In report.Data.Tables
                    If t.Rows.Count = 0 Then Continue For
                    s.Append(vbCrLf & t.TableName & vbCrLf)
                    Dim cols As New List(Of String)
                    For Each c As DataColumn In t.Columns
                        cols.Add(c.ColumnName)
                    Next
                    s.Append(String.Join(vbTab, cols) & vbCrLf)
                    For Each r As DataRow In t.Rows
                        If r.RowState = DataRowState.Deleted Then Continue For
                        s.Append(String.Join(vbTab, Array.ConvertAll(r.ItemArray, AddressOf Convert.ToString)) & vbCrLf)
                    Next
                Next
            End If
            Return s.ToString()
        End Function
    End Module
End Namespace

Namespace Windows.Forms
    Public Class CrystalReportViewer
        Inherits UserControl
        Private ReadOnly box As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill}
        Private source As Object

        Public Sub New()
            Controls.Add(box)
        End Sub

        ''' <summary>
        ''' Setting DisplayGroupTree has no effect in this stub, while the real viewer shows or
        ''' hides its group tree pane.
        ''' </summary>
        Public Property DisplayGroupTree As Boolean

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                box.Text = Global.CrystalDecisions.ReportSource.Render(value)
            End Set
        End Property
    End Class
End Namespace
