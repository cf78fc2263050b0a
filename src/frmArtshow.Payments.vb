' Sets up and runs the buyer payments tab. InitPaymentsPage builds the grid's table style once,
' then on every call reloads through LoadPaymentsInfo. LoadPaymentsInfo refills BuyerPayments and
' PaymentStats with retries, rebinds the grid and moves back to sCurrentBidderID.
' UpdatePaymentsInfo saves grid edits and records the current row's buyer ID in sCurrentBidderID,
' so the next load returns to that buyer. bBPInUpdate and bInitializing are shared form state that
' control re-entry and startup behaviour.
Imports System.Data.SqlClient
Partial Friend Class frmArtshow
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' With bInit set, the table style and the currency Format handlers are created; every call
	''' applies the delete permission and reloads the data.
	''' </summary>
	Private Sub InitPaymentsPage(ByVal bInit As Boolean)
		Dim b As Binding
		Dim col As DataGridComboBoxColumn
		Dim col2 As DataGridTextBoxColumn
        Dim t As DataGridTableStyle

        If bInit Then
            t = New DataGridTableStyle
            t.MappingName = "BuyerPayments"
            t.RowHeaderWidth = 15
            t.GridLineColor = SystemColors.ControlDarkDark

            col2 = New DataGridTextBoxColumn
            col2.MappingName = "buyerid"
            col2.HeaderText = "Buyer ID"
            col2.Width = 50
            col2.ReadOnly = True
            t.GridColumnStyles.Add(col2)

            col2 = New DataGridTextBoxColumn
            col2.MappingName = "lastname"
            col2.HeaderText = "Last Name"
            col2.Width = 100
            col2.ReadOnly = True
            col2.NullText = "Printshop"
            t.GridColumnStyles.Add(col2)

            col2 = New DataGridTextBoxColumn
            col2.MappingName = "firstname"
            col2.HeaderText = "First Name"
            col2.Width = 100
            col2.ReadOnly = True
            col2.NullText = ""
            t.GridColumnStyles.Add(col2)

            col2 = New DataGridTextBoxColumn
            col2.MappingName = "amount"
            col2.HeaderText = "Amount"
            col2.Width = 100
            col2.Alignment = HorizontalAlignment.Right
            col2.Format = "c02"
            t.GridColumnStyles.Add(col2)

            ' Type is edited through a drop-down of PaymentTypes; pmttype is both shown and
            ' stored, so the cell holds the type text itself. The row height matches the combo so
            ' the drop-down fits over a cell.
            col = New DataGridComboBoxColumn
            col.MappingName = "type"
            col.HeaderText = "Type"
            col.Width = 100
            col.ColumnComboBox.DataSource = dsArtshow.PaymentTypes.DefaultView
            col.ColumnComboBox.DisplayMember = "pmttype"
            col.ColumnComboBox.ValueMember = "pmttype"
            t.PreferredRowHeight = col.ColumnComboBox.Height
            t.GridColumnStyles.Add(col)

            col2 = New DataGridTextBoxColumn
            col2.MappingName = "pieces"
            col2.HeaderText = "Pieces"
            col2.Width = 200
            col2.Alignment = HorizontalAlignment.Left
            col2.NullText = ""
            t.GridColumnStyles.Add(col2)

            col2 = New DataGridTextBoxColumn
            col2.MappingName = "received"
            col2.HeaderText = "Received"
            col2.Width = 150
            col2.Alignment = HorizontalAlignment.Left
            col2.NullText = ""
            col2.ReadOnly = True
            t.GridColumnStyles.Add(col2)

            col2 = New DataGridTextBoxColumn
            col2.MappingName = "teller"
            col2.HeaderText = "Teller"
            col2.Width = 50
            col2.Alignment = HorizontalAlignment.Left
            col2.NullText = ""
            t.GridColumnStyles.Add(col2)

            ' Clearing first leaves this as the only style mapped to the grid.
            Me.gBPpayments.TableStyles.Clear()
            Me.gBPpayments.TableStyles.Add(t)

            ' Takes each total box's first existing binding; the Format handler shows its decimal
            ' as currency text.
            b = Me.tBPcashTotal.DataBindings(0)
            AddHandler b.Format, AddressOf DecimalToCurrencyString

            b = Me.tBPcheckTotal.DataBindings(0)
            AddHandler b.Format, AddressOf DecimalToCurrencyString

            b = Me.tBPcreditTotal.DataBindings(0)
            AddHandler b.Format, AddressOf DecimalToCurrencyString
        End If

        Me.dvBuyerPayments.AllowDelete = Me.pAllowDeletePayment

        LoadPaymentsInfo()
        ' Selects the current row only when the bound list actually has rows.
        If Me.gBPpayments.CurrentRowIndex >= 0 And Me.gBPpayments.BindingContext(Me.gBPpayments.DataSource, Me.gBPpayments.DataMember).Count > 0 Then
            Me.gBPpayments.Select(Me.gBPpayments.CurrentRowIndex)
        End If

	End Sub
	
	Private Sub LoadPaymentsInfo()
		Dim i As Integer
		
		' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter list;
		' the list is cleared while bound, which unselects them. It breaks on a Fill into its empty
		' list, so it is unbound while the list is filled.
		Me.dsArtshow.BuyerPayments.Clear()
		Me.gBPpayments.DataSource = Nothing
		' Up to five tries: a SqlException with Class below 20 is shown at once and ends the loop,
		' while Class 20 or higher is retried, and a fifth failure is shown. For example, Class 20
		' on tries one to four and success on try five shows no message.
		For i = 1 To 5
			Try
				Me.daBuyerPayments.Fill(Me.dsArtshow.BuyerPayments)
				Me.dsArtshow.PaymentStats.Clear()
				Me.daPaymentStats.Fill(Me.dsArtshow.PaymentStats)
				Exit For
			Catch ex As SqlException
				If ex.Class < 20 Or i = 5 Then
					MsgBox("Caught exception: " & ex.Message & vbCrLf & ex.StackTrace)
					Exit For
				End If
			End Try
		Next 
		' Rebinding happens after the loop, whether or not the fill succeeded.
		Me.gBPpayments.DataSource = Me.dvBuyerPayments
		
		' Skipped during startup, when there is no current buyer to return to.
		If Not bInitializing Then FindBuyerPayment(sCurrentBidderID)
	End Sub
	
	Private Sub UpdatePaymentsInfo()
		Dim cm As CurrencyManager
		Dim rowsAffected As Integer
		Dim i As Integer
		Dim sqlEx As SqlException
		
		Dim dtEx As DataException
		
        ' The flag blocks re-entry while a save is in progress; Finally clears it even after an
        ' error.
        If bBPInUpdate Then Exit Sub

        Try
            bBPInUpdate = True

            For i = 1 To 5
                Try
                    ' EndCurrentEdit pushes a pending cell edit into its row, so Update saves it.
                    cm = DirectCast(BindingContext(Me.dsArtshow, "BuyerPayments"), CurrencyManager)
                    cm.EndCurrentEdit()

                    rowsAffected = daBuyerPayments.Update(Me.dsArtshow.BuyerPayments)

                    Exit For
                Catch sqlEx
                    If sqlEx.Class < 20 Or i = 5 Then
                        MsgBox("Caught exception: " & sqlEx.Message & vbCrLf & sqlEx.StackTrace)
                        Exit For
                    End If
                End Try
            Next
        Catch dtEx
            MsgBox("Update Failed: " & dtEx.Message)
        Finally
            bBPInUpdate = False
        End Try

        If Not bInitializing Then
            If Me.gBPpayments.CurrentRowIndex >= 0 And Me.gBPpayments.BindingContext(Me.gBPpayments.DataSource, Me.gBPpayments.DataMember).Count > 0 Then
                ' Column 0 is the buyer ID; it is stored so the next load can return to this row.
                sCurrentBidderID = Me.gBPpayments.Item(Me.gBPpayments.CurrentRowIndex, 0)
            End If
        End If

	End Sub
	
	Private Sub bBPupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBPupdate.Click
		UpdatePaymentsInfo()
	End Sub
	
	Private Sub FindBuyerPayment(ByVal bidderid As String)
		Dim i, bestrow As Integer
		Dim match, searchfor As String
		
		If bidderid = "" Then Exit Sub
		
		' The best row is an exact match, else the smallest ID above the search. Searching "B10"
		' among "A5", "B2" and "C1" picks "B2", because "B2" sorts after "B10" and before "C1". An
		' ID sorting above "ZZZZZ" is chosen only on an exact match.
		bestrow = -1
		match = "ZZZZZ"
		searchfor = bidderid.ToUpper
		
		For i = 0 To Me.gBPpayments.BindingContext.Item(Me.dsArtshow.BuyerPayments).Count - 1
			'if unread row, these aren't set
			If Me.gBPpayments.Item(i, 0).GetType IsNot GetType(System.DBNull) Then
				If Me.gBPpayments.Item(i, 0).ToUpper = searchfor Then
					bestrow = i
					Exit For
				ElseIf Me.gBPpayments.Item(i, 0).ToUpper > searchfor AndAlso Me.gBPpayments.Item(i, 0).ToUpper < match Then 
					match = Me.gBPpayments.Item(i, 0).ToUpper
					bestrow = i
				End If
			End If
		Next 
		
		If bestrow >= 0 Then
			' Unselecting the old row keeps only the new one highlighted.
			Me.gBPpayments.UnSelect(Me.gBPpayments.CurrentRowIndex)
			Me.gBPpayments.CurrentRowIndex = bestrow
		End If
	End Sub
End Class
