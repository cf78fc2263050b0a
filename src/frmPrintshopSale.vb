' Records a printshop sale, in which the user picks an artist, picks that artist's prints into a
' sale list, and on OK each print's sold count is raised and one payment row is written. Load
' styles the three grids, opens its own connection using the parent form's connection string, and
' fills the artist list and the current artist's prints. Moving in the artist grid reloads the
' prints through UpdatePSGrid. Add and Delete change the PrintsSold table and nTotalSale together,
' then UpdateTotals redraws the figures. Every database call is tried up to five times, relying on
' cnArtshow_StateChange to reopen a dropped connection while fDBConnectionOpen is true.
Imports System.Data.SqlClient

Public Class frmPrintshopSale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pre-tax sum of the prices of the rows in PrintsSold. Add and Delete keep it in step with
    ''' that table, and tax is applied to it only when shown or stored.
    ''' </summary>
    Private nTotalSale As Double
    ''' <summary>
    ''' Parent form that supplies the connection string, tax rate, medium flag, payment type, teller
    ''' ID and receipt settings. It must be set before Load, which reads it at once.
    ''' </summary>
    Friend pArtshow As frmArtshow
    ''' <summary>
    ''' True only between opening the connection in Load and the deliberate Close in OK or Cancel;
    ''' while true, StateChange reopens a closed connection.
    ''' </summary>
    Dim fDBConnectionOpen As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub frmPrintshopSale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim col As DataGridTextBoxColumn
        Dim TableStyle As New DataGridTableStyle()

        '
        ' Setup DataGrid Styles for dvPrintshopArtists table
        '
        TableStyle.MappingName = "PrintshopArtists"
        TableStyle.RowHeaderWidth = 15


        TableStyle.GridLineColor = SystemColors.ControlDarkDark

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "artistid"
            .HeaderText = "Artist ID"
            .Width = 50
        End With
        TableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "firstname"
            .HeaderText = "First Name"
            .Width = 100
            .NullText = ""
        End With
        TableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "lastname"
            .HeaderText = "Last Name"
            .Width = 100
            .NullText = ""
        End With
        TableStyle.GridColumnStyles.Add(col)

        ' A style applies only when its MappingName equals the name of the table bound to the
        ' grid, so these names must match the dataset's tables.
        gPSnames.TableStyles.Add(TableStyle)

        '
        'Setup DataGrid Styles for dvArtistPrints table
        '
        TableStyle = New DataGridTableStyle()
        TableStyle.MappingName = "ArtistPrints"
        TableStyle.RowHeaderWidth = 20

        TableStyle.GridLineColor = SystemColors.ControlDarkDark


        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "printno"
            .HeaderText = "#"
            .Width = 20
            .Alignment = HorizontalAlignment.Right
            .ReadOnly = True
        End With
        TableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "description"
            .HeaderText = "Description"
            .Width = 325
            ' When the medium column is hidden its 150 width goes to the description, 325 + 150 =
            ' 475, so the grid keeps the same overall width.
            If Not pArtshow.pShowMedium Then
                .Width += 150
            End If

            .NullText = ""
            .ReadOnly = True
        End With
        TableStyle.GridColumnStyles.Add(col)

        ' The optional medium column shifts every later column by one. With it the prints grid
        ' reads printno 0, description 1, medium 2, copies 3, price 4; without it price is 3,
        ' which bAddPrint relies on.
        If pArtshow.pShowMedium Then
            col = New DataGridTextBoxColumn()
            With col
                .MappingName = "medium"
                .HeaderText = "Medium"
                .Width = 150
                .NullText = ""
                .ReadOnly = True
            End With
            TableStyle.GridColumnStyles.Add(col)
        End If

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "numberofcopies"
            .HeaderText = "# Copies "
            .Width = 50
            .Alignment = HorizontalAlignment.Right
            .NullText = ""
            .ReadOnly = True
        End With
        TableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "price"
            .HeaderText = "Price "
            .Width = 50
            .Alignment = HorizontalAlignment.Right
            .NullText = ""
            ' "c00" shows the price as currency with no decimal places; the stored value keeps its
            ' cents.
            .Format = "c00"
            .ReadOnly = True
        End With
        TableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "numbersold"
            .HeaderText = "# Sold"
            .Width = 50
            .Alignment = HorizontalAlignment.Right
            .NullText = ""
            .ReadOnly = True
        End With
        TableStyle.GridColumnStyles.Add(col)

        gPrints.TableStyles.Add(TableStyle)

        '
        'Setup DataGrid Styles for dvPrintsSold table
        '
        TableStyle = New DataGridTableStyle()
        ' In this grid artistid is column 0 and printno column 1, the indexes bDelPrint reads to
        ' find the row to remove.
        TableStyle.MappingName = "PrintsSold"
        TableStyle.RowHeaderWidth = 20

        TableStyle.GridLineColor = SystemColors.ControlDarkDark


        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "artistid"
            .HeaderText = "Artist #"
            .Width = 50
            .Alignment = HorizontalAlignment.Left
            .ReadOnly = True
        End With
        TableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "printno"
            .HeaderText = "#"
            .Width = 20
            .Alignment = HorizontalAlignment.Right
            .ReadOnly = True
        End With
        TableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "name"
            .HeaderText = "Name"
            .Width = 175
            .Alignment = HorizontalAlignment.Left
            .ReadOnly = True
        End With
        TableStyle.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "description"
            .HeaderText = "Description"
            .Width = 200
            If Not pArtshow.pShowMedium Then
                .Width += 150
            End If
            .NullText = ""
            .ReadOnly = True
        End With
        TableStyle.GridColumnStyles.Add(col)

        If pArtshow.pShowMedium Then
            col = New DataGridTextBoxColumn()
            With col
                .MappingName = "medium"
                .HeaderText = "Medium"
                .Width = 150
                .NullText = ""
                .ReadOnly = True
            End With
            TableStyle.GridColumnStyles.Add(col)
        End If

        col = New DataGridTextBoxColumn()
        With col
            .MappingName = "price"
            .HeaderText = "Price "
            .Width = 50
            .Alignment = HorizontalAlignment.Right
            .NullText = ""
            .Format = "c00"
            .ReadOnly = True
        End With
        TableStyle.GridColumnStyles.Add(col)

        gPrintshopItems.TableStyles.Add(TableStyle)

        '
        ' Open DB Connection.
        '
        cnArtshow.ConnectionString = pArtshow.cnArtshow.ConnectionString
        ' Open raises StateChange too, but the flag is still false here, so the handler does
        ' nothing.
        cnArtshow.Open()
        fDBConnectionOpen = True

        ' (re)fill the dataset on reconnect.
        Dim i As Integer
        ' Mono's DataGrid breaks on a Fill while bound, so each grid is bound again after its Fill.
        gPSnames.DataSource = Nothing
        ' Up to five attempts. Errors below class 20 are shown and stop the loop. Class 20 and
        ' above break the connection, and StateChange reopens it, so those are retried silently.
        ' The fifth such failure is shown too.
        For i = 1 To 5
            Try
                Me.dsPrintshop.PrintshopArtists.Clear()
                daPrintshopArtists.Fill(Me.dsPrintshop.PrintshopArtists)
                Exit For
            Catch SQLexc As SqlException
                If SQLexc.Class < 20 Or i = 5 Then
                    MsgBox("Caught exception: " & SQLexc.Message & vbCrLf & SQLexc.StackTrace)
                    Exit For
                End If
            End Try
        Next
        gPSnames.DataSource = dvPrintshopArtists


        'Load the prints of the artist in the current grid row.
        If gPSnames.CurrentRowIndex >= 0 And gPSnames.BindingContext(gPSnames.DataSource, gPSnames.DataMember).Count > 0 Then
            ' Column 0 is the artist ID by the style above, so the first artist's prints are shown
            ' without waiting for a cell change.
            UpdatePSGrid(gPSnames(gPSnames.CurrentRowIndex, 0))
            gPSnames.Select(gPSnames.CurrentRowIndex)
        End If


        ' Display Tax Readonly Info
        lTaxRate.Text = Format(pArtshow.pTaxRate, "Tax (0.00%):")

        ' setup new totals and stuff
        nTotalSale = 0
        UpdateTotals()
        ' Payment type and teller ID carry over from the previous sale, since bOK stores them back
        ' on the parent.
        cbPaymentType.SelectedIndex = pArtshow.pPaymentType
        tTellerID.Text = pArtshow.pTellerID
    End Sub

    ''' <summary>
    ''' Refills ArtistPrints for one artist with the same retry rule as Load; parameter 0 of the
    ''' select command takes the artist ID.
    ''' </summary>
    Private Sub UpdatePSGrid(ByRef artistid As String)
        Dim i As Integer
        ' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter list;
        ' the list is cleared while bound, which unselects them.
        Me.dsPrintshop.ArtistPrints.Clear()
        gPrints.DataSource = Nothing
        For i = 1 To 5
            Try
                Me.dsPrintshop.ArtistPrints.Clear()
                daArtistPrints.SelectCommand.Parameters(0).Value = artistid
                daArtistPrints.Fill(Me.dsPrintshop.ArtistPrints)
                Exit For
            Catch SQLexc As SqlException
                If SQLexc.Class < 20 Or i = 5 Then
                    MsgBox("Caught exception: " & SQLexc.Message & vbCrLf & SQLexc.StackTrace)
                    Exit For
                End If
            End Try
        Next
        gPrints.DataSource = dvArtistPrints
    End Sub

    ''' <summary>
    ''' Shows pre-tax total, tax and grand total from nTotalSale and the parent's rate, for example
    ''' 40 at 0.0725 gives tax 2.90 and total 42.90, formatted as currency in the current culture.
    ''' </summary>
    Private Sub UpdateTotals()
        tArtTotal.Text = Format(nTotalSale, "Currency")
        tTax.Text = Format(nTotalSale * pArtshow.pTaxRate, "Currency")
        tTotalAmount.Text = Format(nTotalSale * (1 + pArtshow.pTaxRate), "Currency")

    End Sub

    ''' <summary>
    ''' Fires on any move of the current cell, including a change of column within the same row, and
    ''' each time the prints grid is reloaded from the database.
    ''' </summary>
    Private Sub gPSnames_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gPSnames.CurrentCellChanged
        Dim artistid As String
        Dim index As Integer = gPSnames.CurrentRowIndex

        artistid = CStr(gPSnames(index, 0))
        ' Selecting the whole row keeps the chosen artist highlighted, not just the current cell.
        gPSnames.Select(index)

        UpdatePSGrid(artistid)

        ' Focus moves to the prints so the user can pick a print next.
        gPrints.Focus()
    End Sub

    ''' <summary>
    ''' Keeps the whole current row of the prints grid highlighted as the current cell moves.
    ''' </summary>
    Private Sub gPrints_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gPrints.CurrentCellChanged
        Dim index As Integer = gPrints.CurrentRowIndex

        gPrints.Select(index)
    End Sub

    ''' <summary>
    ''' Only the teller ID is checked; with an empty sale list the loop below is skipped and a
    ''' payment of 0 with an empty piece list is still written.
    ''' </summary>
    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        ' Check to make sure everything is filled in.
        If tTellerID.Text = "" Then
            MsgBox("Please enter Teller ID.")
            Exit Sub
        End If

        ' Process the gPrintshopItems to setup sale records for payments table.
        Dim prints As String = ""
        Dim Row As dsPrintshop.PrintsSoldRow


        ' first increase numbersold for each print
        For Each Row In Me.dsPrintshop.PrintsSold
            ' Builds a comma-separated list of artist-print pairs, for example artist 7 with
            ' prints 3 and 5 gives "7-3,7-5".
            If prints.Length > 0 Then
                prints = prints + ","
            End If
            prints = prints & Row.artistid & "-" & Row.printno.ToString
            Dim j As Integer
            For j = 1 To 5
                Try
                    ' Parameters 0 and 1 are the artist ID and print number. The command runs once
                    ' per sale row, so a print added twice is counted twice.
                    cmdUpdateNumberSold.Parameters(0).Value = Row.artistid
                    cmdUpdateNumberSold.Parameters(1).Value = Row.printno
                    cmdUpdateNumberSold.ExecuteNonQuery()
                    Exit For
                Catch SQLexc As SqlException
                    If SQLexc.Class < 20 Or j = 5 Then
                        MsgBox("Caught exception: " & SQLexc.Message & vbCrLf & SQLexc.StackTrace)
                        ' Leaving here keeps the counts already raised for earlier rows, writes no
                        ' payment row, and leaves the form open.
                        Exit Sub
                    End If
                End Try
            Next j
        Next Row


        Dim cm As SqlCommand
        Dim i As Integer
        For i = 1 To 5
            Try
                ' A new command is built on each attempt, so a retry does not add the four
                ' parameters a second time.
                cm = cnArtshow.CreateCommand()
                cm.CommandType = CommandType.Text
                ' The buyer is fixed as 'PSHOP', marking the payment as a printshop sale rather
                ' than one tied to a buyer.
                cm.CommandText = "insert into buyer_payments (teller, buyerid, amount, type, pieces) values (@teller,'PSHOP',@amount,@type,@pieces)"
                cm.Parameters.AddWithValue("@teller", tTellerID.Text)
                ' Rounded to cents, half away from zero as the total shown on screen, for example 25
                ' at a rate of 0.0725 gives 26.8125, stored as 26.81, and 15 gives 16.0875, 16.09.
                cm.Parameters.AddWithValue("@amount", Decimal.Round(CDec(nTotalSale * (1 + pArtshow.pTaxRate)), 2, MidpointRounding.AwayFromZero))
                cm.Parameters.AddWithValue("@type", cbPaymentType.Text)
                cm.Parameters.AddWithValue("@pieces", prints)

                cm.ExecuteNonQuery()
                Exit For
            Catch SQLexc As SqlException
                If SQLexc.Class < 20 Or i = 5 Then
                    MsgBox("Caught exception: " & SQLexc.Message & vbCrLf & SQLexc.StackTrace)
                    Exit Sub
                End If
            End Try
        Next i

        ' Stored on the parent so the next sale form starts with the same payment type and teller.
        pArtshow.pPaymentType = cbPaymentType.SelectedIndex
        pArtshow.pTellerID = tTellerID.Text

        ' The flag is cleared before Close, otherwise StateChange would reopen the connection at
        ' once.
        fDBConnectionOpen = False
        cnArtshow.Close()
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Nothing is written; the rows collected in PrintsSold and the total are dropped with the
    ''' form.
    ''' </summary>
    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        ' DB connection notifications not necessary.
        fDBConnectionOpen = False
        cnArtshow.Close()
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Copies the current artist row and the current print row into a new sale row, reading grid
    ''' columns by their position in the styles set up in Load.
    ''' </summary>
    Private Sub bAddPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddPrint.Click
        Dim artistid As String
        Dim index As Integer

        index = gPSnames.CurrentRowIndex

        Dim printno As Integer
        Dim index2 As Integer

        index2 = gPrints.CurrentRowIndex

        artistid = CStr(gPSnames(index, 0))
        printno = CType(gPrints(index2, 0), Integer)

        ' without the medium column the price is one column further left
        Dim priceCol As Integer = 4
        If Not pArtshow.pShowMedium Then priceCol = 3

        Dim Row As dsPrintshop.PrintsSoldRow
        Row = Me.dsPrintshop.PrintsSold.NewRow
        Row.artistid = artistid
        Row.printno = printno
        ' Trim drops the joining space when one name part is empty, so an empty first name with
        ' last name "Smith" gives "Smith".
        Row.name = Trim(gPSnames(index, 1) & " " & gPSnames(index, 2))
        Row.description = CType(gPrints(index2, 1), String)
        ' Without the medium column, column 2 is the copy count, so it is not read and medium is
        ' left null.
        If Not pArtshow.pShowMedium OrElse gPrints(index2, 2) Is System.DBNull.Value Then
            Row.SetmediumNull()
        Else
            Row.medium = CType(gPrints(index2, 2), String)
        End If
        Row.price = CType(gPrints(index2, priceCol), Decimal)

        ' Mono's DataGrid breaks on rows added to its list while bound; it is bound again after.
        gPrintshopItems.DataSource = Nothing
        Me.dsPrintshop.PrintsSold.AddPrintsSoldRow(Row)
        gPrintshopItems.DataSource = dvPrintsSold
        ' Each add counts the price again, so the same print added twice is in the total twice.
        nTotalSale = nTotalSale + Convert.ToDouble(Row.price)

        UpdateTotals()
    End Sub

    ''' <summary>
    ''' Removes one sale row matching the current row's artist and print, and takes its price off
    ''' the total.
    ''' </summary>
    Private Sub bDelPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDelPrint.Click
        ' find the selected item; an empty list has none
        If dvPrintsSold.Count = 0 Then Exit Sub
        ' Columns 0 and 1 are artistid and printno by the PrintsSold style set in Load.
        Dim artistid As String = CType(gPrintshopItems(gPrintshopItems.CurrentRowIndex, 0), String)
        Dim printno As Integer = CType(gPrintshopItems(gPrintshopItems.CurrentRowIndex, 1), Integer)


        ' Find the matching row in dataset
        Dim Row As dsPrintshop.PrintsSoldRow
        ' Only the first match is removed, so of a print added twice one copy stays. The loop ends
        ' straight after the removal, so the changed table is not enumerated any further.
        For Each Row In Me.dsPrintshop.PrintsSold
            If (artistid = Row.artistid) And (printno = Row.printno) Then
                ' remove from total, by price.
                nTotalSale = nTotalSale - Convert.ToDouble(Row.price)

                ' Mono's DataGrid keeps a current row past the end when its last row is removed while
                ' bound; it is bound again after.
                gPrintshopItems.DataSource = Nothing
                Me.dsPrintshop.PrintsSold.RemovePrintsSoldRow(Row)
                gPrintshopItems.DataSource = dvPrintsSold
                Exit For
            End If
        Next
        ' and update totals
        UpdateTotals()
    End Sub

    ''' <summary>
    ''' With Ctrl held the receipt opens in a preview window; otherwise it goes straight to the
    ''' printer.
    ''' </summary>
    Private Sub bReceipt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bReceipt.Click
        ' Modifier keys are read at click time, so Ctrl must still be held as the button is
        ' clicked.
        Dim modkeys As Keys = Control.ModifierKeys

        Dim rptPrintReceipt As New crPrintshopReceipt()
        ' load up all ts data.
        rptPrintReceipt.SetDataSource(Me.dsPrintshop)

        ' set report parameters.
        rptPrintReceipt.SetParameterValue("conname", pArtshow.pConName)
        ' The rate is passed twice, as percent text with two decimals, for example 0.0725 as
        ' 7.25%, and as the raw number.
        rptPrintReceipt.SetParameterValue("taxrate", Format(pArtshow.pTaxRate, "p02"))
        rptPrintReceipt.SetParameterValue("ntaxrate", pArtshow.pTaxRate)

        ' Setup printing specific things for BuyerReceipt.
        rptPrintReceipt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait

        If (modkeys And Keys.Control) <> 0 Then
            'Ctrl-Receipt, Preview

            Dim frmPrintReceipt As New frmReportViewer()
            ' The preview window takes this form's size and position so it opens over it.
            frmPrintReceipt.Size = Me.Size
            frmPrintReceipt.DesktopLocation = Me.DesktopLocation
            frmPrintReceipt.Text = pArtshow.pConName & " - Printshop Receipt"

            frmPrintReceipt.rvRptViewer.DisplayGroupTree = False
            frmPrintReceipt.rvRptViewer.ReportSource = rptPrintReceipt
            frmPrintReceipt.Show()
        Else
            ' Normal Receipt printing
            rptPrintReceipt.PrintToPrinter(pArtshow.pNumPrintReceipts, False, 0, 0)
        End If
    End Sub

    ' Mono's DataGrid removes its selected rows on Delete even where its view does not allow
    ' deleting (Windows' DataGrid refuses the key then), so the grid's rows are unselected first.
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' A key typed in a grid cell comes from the cell's edit box, whose parent is the grid, so
        ' both cases find the grid.
        Dim c As Control = Control.FromHandle(msg.HWnd)
        Dim g As DataGrid = If(c Is Nothing, Nothing, TryCast(If(TypeOf c Is DataGrid, c, c.Parent), DataGrid))
        If keyData = Keys.Delete AndAlso g IsNot Nothing Then
            ' Every row of the bound list is unselected, so Delete has nothing selected to remove.
            For i As Integer = 0 To g.BindingContext(g.DataSource, g.DataMember).Count - 1
                g.UnSelect(i)
            Next
        End If
        ' It also moves its current cell on Tab and the arrow and paging keys in a grid with no rows,
        ' and breaks there.
        Dim k As Keys = keyData And Keys.KeyCode
        ' Masking with KeyCode drops the modifiers, so Shift+Tab is caught too. PageUp through
        ' Down spans PageUp, PageDown, End, Home and the four arrows. Returning True marks the key
        ' handled, so an empty grid never sees it.
        If (k = Keys.Tab Or (k >= Keys.PageUp And k <= Keys.Down)) AndAlso g IsNot Nothing AndAlso g.BindingContext(g.DataSource, g.DataMember).Count = 0 Then Return True
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Reopening here is what gives the retry loops a working connection after an error of class 20
    ''' or above has closed it.
    ''' </summary>
    Private Sub cnArtshow_StateChange(ByVal sender As Object, ByVal e As System.Data.StateChangeEventArgs) Handles cnArtshow.StateChange
        If fDBConnectionOpen And e.CurrentState = ConnectionState.Closed Then
            cnArtshow.Open()
        End If
    End Sub
End Class
