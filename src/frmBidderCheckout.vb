''' <summary>
''' Runs checkout for one bidder. On load it fills the receipt and detail tables through the parent
''' form's adapters, builds the list of sold pieces and shows the totals. On OK it records the
''' collected amount and moves the bidder's pieces from state 'S' in one transaction. pArtshow and
''' pBidderID must be set before the form loads. The payment type, teller and quicksale choice go
''' back to the parent as defaults for the next checkout.
''' </summary>
Public Class frmBidderCheckout

    Friend pArtshow As frmArtshow
    ''' <summary>
    ''' Filters both adapter queries and becomes the buyerid of the payment and the piece update.
    ''' </summary>
    Public pBidderID As String
    ''' <summary>
    ''' Comma-separated "artistid-pieceno" list of the "Sold" detail rows, built in Load and stored
    ''' with the payment; rows A12 piece 3 and B7 piece 10 give "A12-3,B7-10".
    ''' </summary>
    Private sPieces As String
    Private dsCheckout As dsReportData

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmBidderCheckout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iRetries As Integer
        Dim oRBR As dsReportData.BidderReceiptRow
        Dim oRBRD As dsReportData.BidderReceiptDetailRow


        dsCheckout = New dsReportData()

        ' Severity 20 and above ends the connection, so those errors are retried up to five times;
        ' lower severities and the fifth failure are shown once and not retried.
        For iRetries = 1 To 5
            Try
                ' Parameters are set by position, so these indexes must match the order in the
                ' adapter's select command.
                pArtshow.daBidderReceipt.SelectCommand.Parameters(1).Value = pArtshow.pTaxRate
                pArtshow.daBidderReceipt.SelectCommand.Parameters(2).Value = Me.pBidderID
                ' Clear empties both tables, so a retry does not add the rows of an earlier
                ' partial fill a second time.
                dsCheckout.Clear()
                pArtshow.daBidderReceipt.Fill(dsCheckout.BidderReceipt)
                pArtshow.daBidderReceiptDetail.SelectCommand.Parameters(0).Value = Me.pBidderID
                pArtshow.daBidderReceiptDetail.Fill(dsCheckout.BidderReceiptDetail)
            Catch oEx As SqlClient.SqlException
                If oEx.Class >= 20 And iRetries < 5 Then
                    Continue For
                Else
                    MsgBox("Caught exception: " & oEx.Message & vbCrLf & oEx.StackTrace)
                    Exit For
                End If
            End Try
            ' Reached only when both fills succeed.
            Exit For
        Next

        sPieces = ""
        For Each oRBRD In dsCheckout.BidderReceiptDetail.Rows
            If oRBRD.state = "Sold" Then
                If sPieces.Length <> 0 Then sPieces += ","
                sPieces += oRBRD.artistid & "-" & oRBRD.pieceno.ToString
            End If
        Next

        ' With no receipt row, after a failed fill, the dialog closes.
        If dsCheckout.BidderReceipt.Rows.Count = 0 Then
            Me.DialogResult = DialogResult.Cancel
            Exit Sub
        End If
        ' Only the first receipt row is shown.
        oRBR = dsCheckout.BidderReceipt.Rows(0)
        tBidderID.Text = Me.pBidderID
        tBidderName.Text = oRBR.name
        tArtTotal.Text = Format(oRBR.totsold, "Currency")
        tTax.Text = Format(oRBR.tottax, "Currency")
        tPrevPaid.Text = Format(oRBR.prevpaid, "Currency")
        tAmountDue.Text = Format(oRBR.amtdue, "Currency")
        ' The collected amount starts at the amount due, and the teller can edit it.
        tAmountCollected.Text = Format(oRBR.amtdue, "Currency")
        tPrevPieces.Text = oRBR.pickedup
        tCurrentPieces.Text = oRBR.piececnt

        ' These defaults come from the last checkout saved in bOK_Click.
        cbPaymentType.SelectedIndex = pArtshow.pPaymentType
        tTellerID.Text = pArtshow.pTellerID
        If pArtshow.pShowQuicksale Then
            chkQuicksale.Checked = pArtshow.pQuicksale
        Else
            chkQuicksale.Visible = False
        End If

    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim dCollected As Decimal
        Dim iRetries As Integer
        Dim cmCheckout As SqlClient.SqlCommand
        Dim sType As String
        Dim oEx As SqlClient.SqlException
        Dim oTx As SqlClient.SqlTransaction = Nothing

        If tTellerID.Text = "" Then
            MsgBox("Please enter Teller ID.")
            Exit Sub
        End If

        ' Currency style reads back the text written by Load in the current culture, so "$12.50"
        ' parses to 12.50 under a US culture.
        dCollected = Decimal.Parse(tAmountCollected.Text, Globalization.NumberStyles.Currency, Nothing)

        ' A zero amount writes nothing and keeps the old defaults, but the dialog still closes
        ' with OK.
        If dCollected <> 0 Then

            sType = "P"
            ' "Q" is used only when the quicksale box is shown and checked.
            If pArtshow.pShowQuicksale And chkQuicksale.Checked Then sType = "Q"

            For iRetries = 1 To 5
                Try
                    ' The payment and the pieces change together, so a retry records the payment
                    ' once.
                    oTx = pArtshow.cnArtshow.BeginTransaction()
                    cmCheckout = pArtshow.cnArtshow.CreateCommand()
                    cmCheckout.Transaction = oTx
                    cmCheckout.CommandType = CommandType.Text
                    cmCheckout.CommandText = "insert into buyer_payments (teller, buyerid, amount, type, pieces) values (@teller, @buyerid, @amount, @type, @pieces)"
                    cmCheckout.Parameters.AddWithValue("@teller", tTellerID.Text)
                    cmCheckout.Parameters.AddWithValue("@buyerid", pBidderID)
                    ' Decimal.Round rounds half to even by default, so 12.345 is stored as 12.34.
                    cmCheckout.Parameters.AddWithValue("@amount", Decimal.Round(dCollected, 2))
                    ' Stores the displayed payment type text, not its index.
                    cmCheckout.Parameters.AddWithValue("@type", cbPaymentType.Text)
                    cmCheckout.Parameters.AddWithValue("@pieces", sPieces)
                    cmCheckout.ExecuteNonQuery()
                    cmCheckout = pArtshow.cnArtshow.CreateCommand()
                    cmCheckout.Transaction = oTx
                    cmCheckout.CommandType = CommandType.Text
                    ' sType is only "P" or "Q", and it replaces 'S' on every piece this bidder
                    ' bought.
                    cmCheckout.CommandText = "update pieces set state = '" + sType + "' where state = 'S' and buyerid = @buyerid"
                    cmCheckout.Parameters.AddWithValue("@buyerid", pBidderID)
                    cmCheckout.ExecuteNonQuery()
                    oTx.Commit()

                Catch oEx
                    ' As in Load, only severity 20 and above is retried, and at most five attempts
                    ' are made.
                    If oEx.Class >= 20 And iRetries < 5 Then
                        Continue For
                    Else
                        ' A broken connection has rolled the transaction back already.
                        If oTx IsNot Nothing AndAlso oTx.Connection IsNot Nothing Then oTx.Rollback()
                        MsgBox("Caught exception: " & oEx.Message & vbCrLf & oEx.StackTrace)
                        Exit Sub
                    End If
                End Try
                Exit For
            Next

            ' Saved only after a nonzero payment commits.
            pArtshow.pPaymentType = cbPaymentType.SelectedIndex
            pArtshow.pTellerID = tTellerID.Text
            pArtshow.pQuicksale = chkQuicksale.Checked
        End If

        ' bOK has no DialogResult of its own, so this line is what closes the dialog. After a
        ' failed save it stays open.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
