''' <summary>
''' The buttons alone close this dialog with OK or Cancel, and the caller reads the name from
''' tDataset.
''' </summary>
Public Class frmImportDB

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

End Class
