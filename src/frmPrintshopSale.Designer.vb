<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintshopSale
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents tTax As System.Windows.Forms.TextBox
    Friend WithEvents tArtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tTellerID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bAddPrint As System.Windows.Forms.Button
    Friend WithEvents tStatus As System.Windows.Forms.TextBox
    Friend WithEvents bReceipt As System.Windows.Forms.Button
    Friend WithEvents gPrints As System.Windows.Forms.DataGrid
    Friend WithEvents gPSnames As System.Windows.Forms.DataGrid
    Friend WithEvents gPrintshopItems As System.Windows.Forms.DataGrid
    Friend WithEvents SqlSelectPrintshopArtists As System.Data.SqlClient.SqlCommand
    Friend WithEvents dsPrintshop As Artshow.dsPrintshop
    Friend WithEvents dvPrintshopArtists As System.Data.DataView
    Friend WithEvents daArtistPrints As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectArtistPrints As System.Data.SqlClient.SqlCommand
    Friend WithEvents dvArtistPrints As System.Data.DataView
    Public WithEvents cnArtshow As System.Data.SqlClient.SqlConnection
    Friend WithEvents daPrintshopArtists As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daPrintsSold As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectPrintsSold As System.Data.SqlClient.SqlCommand
    Friend WithEvents dvPrintsSold As System.Data.DataView
    Friend WithEvents bDelPrint As System.Windows.Forms.Button
    Friend WithEvents tTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents lTaxRate As System.Windows.Forms.Label
    Friend WithEvents cmdUpdateNumberSold As System.Data.SqlClient.SqlCommand

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrintshopSale))
        Me.tTotalAmount = New System.Windows.Forms.TextBox
        Me.bCancel = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cbPaymentType = New System.Windows.Forms.ComboBox
        Me.bOK = New System.Windows.Forms.Button
        Me.tTax = New System.Windows.Forms.TextBox
        Me.tArtTotal = New System.Windows.Forms.TextBox
        Me.lTaxRate = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tTellerID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.bAddPrint = New System.Windows.Forms.Button
        Me.gPrints = New System.Windows.Forms.DataGrid
        Me.dvArtistPrints = New System.Data.DataView
        Me.dsPrintshop = New Artshow.dsPrintshop
        Me.tStatus = New System.Windows.Forms.TextBox
        Me.bReceipt = New System.Windows.Forms.Button
        Me.gPSnames = New System.Windows.Forms.DataGrid
        Me.dvPrintshopArtists = New System.Data.DataView
        Me.gPrintshopItems = New System.Windows.Forms.DataGrid
        Me.dvPrintsSold = New System.Data.DataView
        Me.daPrintshopArtists = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectPrintshopArtists = New System.Data.SqlClient.SqlCommand
        Me.cnArtshow = New System.Data.SqlClient.SqlConnection
        Me.daArtistPrints = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectArtistPrints = New System.Data.SqlClient.SqlCommand
        Me.daPrintsSold = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectPrintsSold = New System.Data.SqlClient.SqlCommand
        Me.bDelPrint = New System.Windows.Forms.Button
        Me.cmdUpdateNumberSold = New System.Data.SqlClient.SqlCommand
        CType(Me.gPrints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvArtistPrints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsPrintshop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gPSnames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvPrintshopArtists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gPrintshopItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvPrintsSold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tTotalAmount
        '
        Me.tTotalAmount.Location = New System.Drawing.Point(880, 672)
        Me.tTotalAmount.Name = "tTotalAmount"
        Me.tTotalAmount.ReadOnly = True
        Me.tTotalAmount.TabIndex = 9
        Me.tTotalAmount.TabStop = False
        Me.tTotalAmount.Text = ""
        Me.tTotalAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bCancel
        '
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(112, 664)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.TabIndex = 11
        Me.bCancel.Text = "Cancel"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(512, 672)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 23)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Teller ID:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(512, 632)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 23)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Payment Type:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbPaymentType
        '
        Me.cbPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPaymentType.Items.AddRange(New Object() {"Cash", "Check", "Credit Card"})
        Me.cbPaymentType.Location = New System.Drawing.Point(616, 632)
        Me.cbPaymentType.Name = "cbPaymentType"
        Me.cbPaymentType.Size = New System.Drawing.Size(104, 21)
        Me.cbPaymentType.TabIndex = 1
        '
        'bOK
        '
        Me.bOK.Location = New System.Drawing.Point(16, 664)
        Me.bOK.Name = "bOK"
        Me.bOK.TabIndex = 10
        Me.bOK.Text = "Checkout"
        '
        'tTax
        '
        Me.tTax.Location = New System.Drawing.Point(880, 632)
        Me.tTax.Name = "tTax"
        Me.tTax.ReadOnly = True
        Me.tTax.TabIndex = 7
        Me.tTax.TabStop = False
        Me.tTax.Text = ""
        Me.tTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tArtTotal
        '
        Me.tArtTotal.Location = New System.Drawing.Point(880, 592)
        Me.tArtTotal.Name = "tArtTotal"
        Me.tArtTotal.ReadOnly = True
        Me.tArtTotal.TabIndex = 5
        Me.tArtTotal.TabStop = False
        Me.tArtTotal.Text = ""
        Me.tArtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lTaxRate
        '
        Me.lTaxRate.Location = New System.Drawing.Point(776, 632)
        Me.lTaxRate.Name = "lTaxRate"
        Me.lTaxRate.Size = New System.Drawing.Size(88, 23)
        Me.lTaxRate.TabIndex = 6
        Me.lTaxRate.Text = "Tax:"
        Me.lTaxRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(776, 592)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Printshop Total:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tTellerID
        '
        Me.tTellerID.Location = New System.Drawing.Point(616, 672)
        Me.tTellerID.Name = "tTellerID"
        Me.tTellerID.TabIndex = 3
        Me.tTellerID.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(776, 672)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 23)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Total Amount:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bAddPrint
        '
        Me.bAddPrint.Location = New System.Drawing.Point(208, 664)
        Me.bAddPrint.Name = "bAddPrint"
        Me.bAddPrint.TabIndex = 12
        Me.bAddPrint.Text = "Add Print"
        '
        'gPrints
        '
        Me.gPrints.CaptionVisible = False
        Me.gPrints.DataMember = ""
        Me.gPrints.DataSource = Me.dvArtistPrints
        Me.gPrints.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gPrints.Location = New System.Drawing.Point(296, 8)
        Me.gPrints.Name = "gPrints"
        Me.gPrints.ReadOnly = True
        Me.gPrints.RowHeaderWidth = 15
        Me.gPrints.Size = New System.Drawing.Size(688, 280)
        Me.gPrints.TabIndex = 16
        Me.gPrints.TabStop = False
        '
        'dvArtistPrints
        '
        Me.dvArtistPrints.AllowDelete = False
        Me.dvArtistPrints.AllowEdit = False
        Me.dvArtistPrints.AllowNew = False
        Me.dvArtistPrints.Sort = "printno"
        Me.dvArtistPrints.Table = Me.dsPrintshop.ArtistPrints
        '
        'dsPrintshop
        '
        Me.dsPrintshop.DataSetName = "dsPrintshop"
        Me.dsPrintshop.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'tStatus
        '
        Me.tStatus.Location = New System.Drawing.Point(16, 616)
        Me.tStatus.Name = "tStatus"
        Me.tStatus.ReadOnly = True
        Me.tStatus.Size = New System.Drawing.Size(456, 20)
        Me.tStatus.TabIndex = 18
        Me.tStatus.TabStop = False
        Me.tStatus.Text = ""
        '
        'bReceipt
        '
        Me.bReceipt.Location = New System.Drawing.Point(400, 664)
        Me.bReceipt.Name = "bReceipt"
        Me.bReceipt.TabIndex = 14
        Me.bReceipt.Text = "Receipt"
        '
        'gPSnames
        '
        Me.gPSnames.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gPSnames.CaptionVisible = False
        Me.gPSnames.DataMember = ""
        Me.gPSnames.DataSource = Me.dvPrintshopArtists
        Me.gPSnames.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gPSnames.Location = New System.Drawing.Point(8, 8)
        Me.gPSnames.Name = "gPSnames"
        Me.gPSnames.ReadOnly = True
        Me.gPSnames.RowHeaderWidth = 15
        Me.gPSnames.Size = New System.Drawing.Size(288, 568)
        Me.gPSnames.TabIndex = 15
        Me.gPSnames.TabStop = False
        '
        'dvPrintshopArtists
        '
        Me.dvPrintshopArtists.AllowDelete = False
        Me.dvPrintshopArtists.AllowEdit = False
        Me.dvPrintshopArtists.AllowNew = False
        Me.dvPrintshopArtists.Sort = "lastname"
        Me.dvPrintshopArtists.Table = Me.dsPrintshop.PrintshopArtists
        '
        'gPrintshopItems
        '
        Me.gPrintshopItems.CaptionVisible = False
        Me.gPrintshopItems.DataMember = ""
        Me.gPrintshopItems.DataSource = Me.dvPrintsSold
        Me.gPrintshopItems.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gPrintshopItems.Location = New System.Drawing.Point(296, 296)
        Me.gPrintshopItems.Name = "gPrintshopItems"
        Me.gPrintshopItems.RowHeaderWidth = 15
        Me.gPrintshopItems.Size = New System.Drawing.Size(688, 280)
        Me.gPrintshopItems.TabIndex = 17
        '
        'dvPrintsSold
        '
        Me.dvPrintsSold.AllowDelete = False
        Me.dvPrintsSold.AllowEdit = False
        Me.dvPrintsSold.AllowNew = False
        Me.dvPrintsSold.Table = Me.dsPrintshop.PrintsSold
        '
        'daPrintshopArtists
        '
        Me.daPrintshopArtists.SelectCommand = Me.SqlSelectPrintshopArtists
        Me.daPrintshopArtists.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PrintshopArtists", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("lastname", "lastname"), New System.Data.Common.DataColumnMapping("firstname", "firstname"), New System.Data.Common.DataColumnMapping("artistid", "artistid")})})
        '
        'SqlSelectPrintshopArtists
        '
        Me.SqlSelectPrintshopArtists.CommandText = "SELECT i.lastname, i.firstname, a.artistid FROM dbo.artinfo i INNER JOIN dbo.art" & _
            "ists a ON i.ainfoid = a.ainfoid WHERE (a.printshop = 1)"
        Me.SqlSelectPrintshopArtists.Connection = Me.cnArtshow
        '
        'daArtistPrints
        '
        Me.daArtistPrints.SelectCommand = Me.SqlSelectArtistPrints
        Me.daArtistPrints.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtistPrints", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("printno", "printno"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("medium", "medium"), New System.Data.Common.DataColumnMapping("numberofcopies", "numberofcopies"), New System.Data.Common.DataColumnMapping("price", "price"), New System.Data.Common.DataColumnMapping("numbersold", "numbersold")})})
        '
        'SqlSelectArtistPrints
        '
        Me.SqlSelectArtistPrints.CommandText = "SELECT artistid, printno, description, medium, numberofcopies, price, numbersold " & _
            "FROM dbo.prints WHERE (artistid = @artistid)"
        Me.SqlSelectArtistPrints.Connection = Me.cnArtshow
        Me.SqlSelectArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.VarChar, 4, "artistid"))
        '
        'daPrintsSold
        '
        Me.daPrintsSold.SelectCommand = Me.SqlSelectPrintsSold
        Me.daPrintsSold.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PrintsSold", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("name", "name"), New System.Data.Common.DataColumnMapping("printno", "printno"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("medium", "medium"), New System.Data.Common.DataColumnMapping("price", "price")})})
        '
        'SqlSelectPrintsSold
        '
        Me.SqlSelectPrintsSold.CommandText = "SELECT a.artistid, ISNULL(RTRIM(i.firstname) + ' ', '') + ISNULL(RTRIM(i.lastname" & _
            "), '') AS name, p.printno, p.description, p.medium, p.price FROM dbo.artinfo i I" & _
            "NNER JOIN dbo.artists a ON a.ainfoid = i.ainfoid INNER JOIN dbo.prints p ON p.ar" & _
            "tistid = a.artistid"
        Me.SqlSelectPrintsSold.Connection = Me.cnArtshow
        '
        'bDelPrint
        '
        Me.bDelPrint.Location = New System.Drawing.Point(304, 664)
        Me.bDelPrint.Name = "bDelPrint"
        Me.bDelPrint.TabIndex = 13
        Me.bDelPrint.Text = "Delete Print"
        '
        'cmdUpdateNumberSold
        '
        Me.cmdUpdateNumberSold.CommandText = "UPDATE dbo.prints SET numbersold = numbersold + 1 WHERE (artistid = @artistid) AN" & _
            "D (printno = @printno)"
        Me.cmdUpdateNumberSold.Connection = Me.cnArtshow
        Me.cmdUpdateNumberSold.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.VarChar, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "artistid", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdateNumberSold.Parameters.Add(New System.Data.SqlClient.SqlParameter("@printno", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "printno", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdateNumberSold.UpdatedRowSource = System.Data.UpdateRowSource.None
        '
        'frmPrintshopSale
        '
        Me.AcceptButton = Me.bAddPrint
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(992, 706)
        Me.Controls.Add(Me.bDelPrint)
        Me.Controls.Add(Me.gPrintshopItems)
        Me.Controls.Add(Me.gPSnames)
        Me.Controls.Add(Me.bReceipt)
        Me.Controls.Add(Me.tStatus)
        Me.Controls.Add(Me.gPrints)
        Me.Controls.Add(Me.bAddPrint)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tTotalAmount)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cbPaymentType)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.tTax)
        Me.Controls.Add(Me.tArtTotal)
        Me.Controls.Add(Me.lTaxRate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tTellerID)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrintshopSale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Printshop Sale"
        CType(Me.gPrints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvArtistPrints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsPrintshop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gPSnames, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvPrintshopArtists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gPrintshopItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvPrintsSold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
