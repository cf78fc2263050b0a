' Runs the artist-information page of the art show form: a grid of artist names decides which
' artist's record, show entry and payments are loaded into bound text boxes, and edits are written
' back through data adapters. Selecting a row, a search hit, and the add and update buttons first
' save pending edits with UpdateArtistInfo, then load the chosen artist with UpdateAIFields, which
' uses ShowAIShowFields to show or hide the show fields and payments. The shared flags
' fAInameFilter, bAIAddingArtist and bAIInUpdate choose which names query runs, whether a newly
' added artist must be found after saving, and whether a save is already under way. Fee, paid and
' balance boxes are recomputed in a chain that ends in UpdateFeeBalance. Most database calls share
' one retry loop of up to five attempts on severe SQL errors.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Partial Friend Class frmArtshow
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With bInit True, this adds grid styles and event handlers, so it belongs to one-time setup;
    ''' a second True call would attach the handlers again and UpdateTotalPayments would run twice
    ''' per change. Everything after the If runs on each call: delete permissions, the default name
    ''' filter, the artist type list and the names list.
    ''' </summary>
    Private Sub InitArtistInfoPage(ByVal bInit As Boolean)
        Dim bnd As Binding
        Dim col As DataGridTextBoxColumn
        Dim ts As DataGridTableStyle
        Dim iRetry As Integer

        If bInit Then
            'artist names grid
            ts = New DataGridTableStyle
            ts.MappingName = "ArtistNames"
            ts.RowHeaderWidth = 15
            ts.GridLineColor = System.Drawing.SystemColors.ControlDarkDark

            col = New DataGridTextBoxColumn
            col.MappingName = "ainfoid"
            col.HeaderText = "Artist Info ID"
            ' Width 0 hides the id, but it stays column 0, so gAIanames(i, 0) reads an artist's
            ' id; first name is column 1 and last name column 2, the indexes that FindInfoArtist
            ' and the match loop in UpdateArtistInfo rely on.
            col.Width = 0
            col.NullText = ""
            ts.GridColumnStyles.Add(col)

            col = New DataGridTextBoxColumn
            col.MappingName = "firstname"
            col.HeaderText = "First Name"
            col.Width = 92
            col.NullText = ""
            ts.GridColumnStyles.Add(col)

            col = New DataGridTextBoxColumn
            col.MappingName = "lastname"
            col.HeaderText = "Last Name"
            col.NullText = ""
            col.Width = 95
            ts.GridColumnStyles.Add(col)

            gAIanames.TableStyles.Add(ts)

            'artist payments grid
            ts = New DataGridTableStyle
            ts.MappingName = "ArtistPayments"
            ts.RowHeaderWidth = 15
            ts.GridLineColor = System.Drawing.SystemColors.ControlDarkDark

            col = New DataGridTextBoxColumn
            col.MappingName = "amount"
            col.HeaderText = "Amount"
            col.Alignment = HorizontalAlignment.Right
            ' "c" shows the amount as currency in the current culture; the "received" column below
            ' uses "g", the general short date and time.
            col.Format = "c"
            col.NullText = ""
            col.Width = 75
            ts.GridColumnStyles.Add(col)

            col = New DataGridTextBoxColumn
            col.MappingName = "type"
            col.HeaderText = "Payment Type"
            col.NullText = ""
            col.Width = 100
            ts.GridColumnStyles.Add(col)

            col = New DataGridTextBoxColumn
            col.MappingName = "received"
            col.HeaderText = "Received"
            col.Format = "g"
            col.NullText = ""
            col.Width = 120
            ts.GridColumnStyles.Add(col)

            gAIpayments.TableStyles.Add(ts)

            'currency formatting of bound text boxes
            bnd = tAIretpostage.DataBindings(0)
            AddHandler bnd.Format, AddressOf DecimalToCurrencyString
            AddHandler bnd.Parse, AddressOf CurrencyStringToDecimal
            bnd = tAIaward.DataBindings(0)
            AddHandler bnd.Format, AddressOf DecimalToCurrencyString
            AddHandler bnd.Parse, AddressOf CurrencyStringToDecimal
            bnd = tAIadjust.DataBindings(0)
            AddHandler bnd.Format, AddressOf DecimalToCurrencyString
            AddHandler bnd.Parse, AddressOf CurrencyStringToDecimal

            ' Adding or editing a payment row recomputes the paid total and the balance through
            ' UpdateTotalPayments.
            AddHandler Me.dsArtshow.ArtistPayments.RowChanged, AddressOf UpdateTotalPayments
            ' A payment removed before it was saved raises no RowChanged.
            AddHandler Me.dsArtshow.ArtistPayments.RowDeleted, AddressOf UpdateTotalPayments
            ' The search handler is attached here, not by Handles, so typing in tAIsearch searches
            ' nothing until setup has run.
            AddHandler tAIsearch.TextChanged, AddressOf tAIsearch_TextChanged
        End If

        ' One permission also sets the starting list: a user who may delete artists sees all
        ' artists and the button offers "Show", while others see only show artists and the button
        ' offers "All". The button text always names the list a click switches to, as
        ' bAInameFilter_Click assumes.
        bAIdelete.Enabled = pAllowDeleteArtist
        dvArtistPayments.AllowDelete = pAllowDeletePayment
        If pAllowDeleteArtist Then
            fAInameFilter = False
            bAInameFilter.Text = "Show"
        Else
            fAInameFilter = True
            bAInameFilter.Text = "All"
        End If

        ' There are up to five attempts. Errors below severity 20 are shown once and end the loop.
        ' Severity 20 and above are fatal errors that usually drop the connection. StateChange
        ' reopens it and the loop retries silently. The fifth such failure is shown too.
        For iRetry = 1 To 5
            Try
                ' The table is cleared on every attempt, so a retry after a half-finished Fill
                ' starts from an empty list.
                Me.dsArtshow.ArtistType.Clear()
                daArtistType.Fill(Me.dsArtshow.ArtistType)
                Exit For
            Catch sqlerror As SqlException
                If sqlerror.Class < 20 Or iRetry = 5 Then
                    MsgBox("Caught exception: " & sqlerror.Message & vbCrLf & sqlerror.StackTrace)
                    Exit For
                End If
            End Try
        Next

        ' The names list is loaded with the filter just chosen, and its first artist is selected
        ' and loaded.
        UpdateArtistNames()
    End Sub

    ''' <summary>
    ''' Refills the names list without clearing it first, reloads the artist on the current grid
    ''' row, and outside initialization moves back to the artist recorded at the end of the last
    ''' save.
    ''' </summary>
    Private Sub LoadArtistInfo()
        Dim iRetry As Integer
        ' Mono's DataGrid breaks on a Fill into its empty list, so then it is bound again after the Fill.
        Dim fEmpty As Boolean = (Me.dsArtshow.ArtistNames.Count = 0)

        If fEmpty Then gAIanames.DataSource = Nothing
        For iRetry = 1 To 5
            Try
                If fAInameFilter Then
                    daArtistNamesInShow.Fill(Me.dsArtshow.ArtistNames)
                Else
                    daArtistNames.Fill(Me.dsArtshow.ArtistNames)
                End If
                Exit For
            Catch sqlerror As SqlException
                If sqlerror.Class < 20 Or iRetry = 5 Then
                    MsgBox("Caught exception: " & sqlerror.Message & vbCrLf & sqlerror.StackTrace)
                    Exit For
                End If
            End Try
        Next
        If fEmpty Then gAIanames.DataSource = dvArtistNames

        ' The row count guards the grid indexer below, which would otherwise read a row that an
        ' empty list does not have.
        If gAIanames.CurrentRowIndex >= 0 And gAIanames.BindingContext(gAIanames.DataSource, gAIanames.DataMember).Count > 0 Then
            UpdateAIFields(CInt(gAIanames(gAIanames.CurrentRowIndex, 0)))
            gAIanames.Select(gAIanames.CurrentRowIndex)
        End If

        If Not bInitializing Then
            ' sCurrentArtistLast and sCurrentArtistFirst are set at the end of UpdateArtistInfo,
            ' so a reload returns the grid to the artist last worked on.
            FindInfoArtist(sCurrentArtistLast, sCurrentArtistFirst)
        End If
    End Sub

    ''' <summary>
    ''' Saves edits in order ArtistInfo, ArtistShowInfo, ArtistPayments, refills the names list, and
    ''' after an add selects the new artist. Refilling and moving the current row can raise
    ''' gAIanames_CurrentCellChanged, which calls back here; bAIInUpdate makes those nested calls
    ''' return at once, and the Finally clears it even after an error.
    ''' </summary>
    Private Sub UpdateArtistInfo()
        Dim cm As CurrencyManager
        Dim cmd As SqlCommand
        Dim iRows As Integer
        Dim iRetry As Integer
        Dim fMatch As Boolean
        Dim fEmpty As Boolean
        Dim i As Integer

        If bAIInUpdate Then Exit Sub

        Try
            bAIInUpdate = True

            For iRetry = 1 To 5
                Try
                    ' EndCurrentEdit pushes a value still being typed in a bound text box into its
                    ' row; without it the adapter's Update would not see that edit.
                    cm = CType(Me.BindingContext(Me.dsArtshow, "ArtistInfo"), CurrencyManager)
                    cm.EndCurrentEdit()
                    iRows = daArtistInfo.Update(Me.dsArtshow.ArtistInfo)
                    cm = CType(Me.BindingContext(Me.dsArtshow, "ArtistShowInfo"), CurrencyManager)
                    cm.EndCurrentEdit()
                    iRows = iRows + daArtistShowInfo.Update(Me.dsArtshow.ArtistShowInfo)
                    iRows = iRows + daArtistPayments.Update(Me.dsArtshow.ArtistPayments)
                    ' The names list is refilled so that a new or renamed artist is present for
                    ' the match below. Mono's DataGrid breaks on a Fill into its empty list, and
                    ' a new artist's row moves its current row while the Fill's reader is open, so
                    ' then it is bound again after the Fill.
                    fEmpty = (Me.dsArtshow.ArtistNames.Count = 0) Or bAIAddingArtist
                    If fEmpty Then gAIanames.DataSource = Nothing
                    If fAInameFilter Then
                        daArtistNamesInShow.Fill(Me.dsArtshow.ArtistNames)
                    Else
                        daArtistNames.Fill(Me.dsArtshow.ArtistNames)
                    End If
                    If fEmpty Then gAIanames.DataSource = dvArtistNames
                    ' A list of the show lacks a new artist, so then its database id is read by name.
                    If bAIAddingArtist And fAInameFilter Then
                        cmd = cnArtshow.CreateCommand()
                        ' When several artists share the name, MAX picks the largest id among
                        ' them.
                        cmd.CommandText = "SELECT MAX(ainfoid) FROM dbo.artinfo WHERE lastname = @lastname AND firstname = @firstname"
                        cmd.Parameters.AddWithValue("@lastname", Me.dsArtshow.ArtistInfo(0).lastname)
                        cmd.Parameters.AddWithValue("@firstname", Me.dsArtshow.ArtistInfo(0).firstname)
                        UpdateAIFields(cmd.ExecuteScalar())
                    End If
                    Exit For
                Catch sqlerror As SqlException
                    If sqlerror.Class < 20 Or iRetry = 5 Then
                        MsgBox("Caught exception: " & sqlerror.Message & vbCrLf & sqlerror.StackTrace)
                        Exit For
                    End If
                End Try
            Next

            'select the newly added artist in the names grid
            If bAIAddingArtist Then
                ' A grid row matches when both first and last name equal those of ArtistInfo(0),
                ' with a null on both sides counted as equal. For example, a new artist with no
                ' first name matches a grid row whose first-name cell is DBNull, and then the last
                ' names are compared.
                fMatch = False
                i = 0
                For i = 0 To gAIanames.BindingContext(Me.dsArtshow.ArtistNames).Count - 1
                    ' With no artist row to compare, the first grid row (i = 0) is selected.
                    If Me.dsArtshow.ArtistInfo.Rows.Count = 0 Then
                        gAIanames.CurrentRowIndex = i
                        Exit For
                    End If
                    If gAIanames(i, 1).GetType() Is GetType(DBNull) Then
                        fMatch = Me.dsArtshow.ArtistInfo(0).IsfirstnameNull()
                    ElseIf Not Me.dsArtshow.ArtistInfo(0).IsfirstnameNull() Then
                        fMatch = (gAIanames(i, 1) = Me.dsArtshow.ArtistInfo(0).firstname)
                    End If
                    If fMatch Then
                        If gAIanames(i, 2).GetType() Is GetType(DBNull) Then
                            fMatch = Me.dsArtshow.ArtistInfo(0).IslastnameNull()
                        ElseIf Not Me.dsArtshow.ArtistInfo(0).IslastnameNull() Then
                            fMatch = (gAIanames(i, 2) = Me.dsArtshow.ArtistInfo(0).lastname)
                        Else
                            fMatch = False
                        End If
                    End If
                    If fMatch Then
                        gAIanames.CurrentRowIndex = i
                        Exit For
                    End If
                Next
                ' The flag is cleared whether or not a row matched, so only the save right after
                ' an add searches for it.
                bAIAddingArtist = False
            End If
        Catch dataerror As DataException
            MsgBox("Update Failed: " & dataerror.Message)
        Finally
            bAIInUpdate = False
        End Try

        ' These names are what LoadArtistInfo returns to after its reload.
        sCurrentArtistLast = tAIlastname.Text
        sCurrentArtistFirst = tAIfirstname.Text
    End Sub

    ''' <summary>
    ''' "Show" on the button means all artists are listed, so a click switches to show artists and
    ''' the other way round. UpdateArtistNames then reselects the first row.
    ''' </summary>
    Private Sub bAInameFilter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bAInameFilter.Click
        If bAInameFilter.Text = "Show" Then
            fAInameFilter = True
            bAInameFilter.Text = "All"
        Else
            fAInameFilter = False
            bAInameFilter.Text = "Show"
        End If
        UpdateArtistNames()
    End Sub

    Private Sub bAIaddnew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bAIaddnew.Click
        Dim cm As CurrencyManager

        ' The current artist is saved before the record is cleared, so pending edits are not lost.
        UpdateArtistInfo()
        Me.dsArtshow.ArtistInfo.Clear()
        ' A single blank row stands for the new artist; the adapter inserts it on the next
        ' UpdateArtistInfo.
        Me.dsArtshow.ArtistInfo.AddArtistInfoRow("", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "F", False, False)
        cm = CType(Me.BindingContext(Me.dsArtshow, "ArtistInfo"), CurrencyManager)
        ' Refresh makes the bound text boxes show the new blank row rather than the cleared one.
        cm.Refresh()
        ' A new artist has no show entry yet, so the show fields stay hidden and the show button
        ' offers to add the artist.
        ShowAIShowFields(False)
        bAIAddingArtist = True
    End Sub

    ''' <summary>
    ''' The button's text, set by ShowAIShowFields, decides the action: adding calls a procedure
    ''' with the artist's ainfoid, dropping one with the show entry's artistid.
    ''' </summary>
    Private Sub bAIaddshow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bAIaddshow.Click
        UpdateArtistInfo()

        Dim ainfoid As Integer = Me.dsArtshow.ArtistInfo(0).ainfoid
        Dim cmd As SqlCommand
        Dim iResult As Integer
        Dim iRetry As Integer

        If bAIaddshow.Text = "Add Artist to Show" Then
            cmd = cnArtshow.CreateCommand()
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "sp_add_artist"
            cmd.Parameters.Add("@ainfoid", ainfoid)
        Else
            If Not pAllowDeleteArtist Then
                MsgBox("Drop Artist from Show not allowed", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            iResult = MsgBox("Are you sure you want to drop " & tAIfirstname.Text & " " & tAIlastname.Text & " from the Show?", MsgBoxStyle.YesNo)
            ' Answering No leaves both the show entry and the lists as they were.
            If iResult = MsgBoxResult.No Then Exit Sub
            cmd = cnArtshow.CreateCommand()
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "sp_drop_artist"
            cmd.Parameters.Add("@artistid", Me.dsArtshow.ArtistShowInfo(0).artistid)
        End If

        For iRetry = 1 To 5
            Try
                iResult = cmd.ExecuteNonQuery()
                ' Reloading the artist reruns ShowAIShowFields, so the show fields appear after an
                ' add and vanish after a drop.
                UpdateAIFields(ainfoid)
                ' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter
                ' list; the list is cleared while bound, which unselects them.
                Me.dsArtshow.ArtistShowNames.Clear()
                ' Mono's DataGrid breaks on a Fill into its list; it is bound again after the Fill.
                gPsnames.DataSource = Nothing
                daArtistShowNames.Fill(Me.dsArtshow.ArtistShowNames)
                gPsnames.DataSource = dvArtistShowNames
                ' A list of the show gets the added artist, and stays on the artist.
                If fAInameFilter Then
                    gAIanames.DataSource = Nothing
                    daArtistNamesInShow.Fill(Me.dsArtshow.ArtistNames)
                    gAIanames.DataSource = dvArtistNames
                    FindInfoArtist(tAIlastname.Text, tAIfirstname.Text)
                End If
                Exit For
            Catch sqlerror As SqlException
                If sqlerror.Class < 20 Or iRetry = 5 Then
                    MsgBox("Caught exception: " & sqlerror.Message & vbCrLf & sqlerror.StackTrace)
                    Exit For
                End If
            End Try
        Next
    End Sub

    ''' <summary>
    ''' The button is already disabled without this permission (see InitArtistInfoPage); the check
    ''' here also stops the click in code.
    ''' </summary>
    Private Sub bAIdelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bAIdelete.Click
        If Not pAllowDeleteArtist Then
            MsgBox("Delete Artist not allowed", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' ArtistInfo(0) must be loaded; the id is read before the question so the deleted artist
        ' is the one shown.
        Dim ainfoid As Integer = Me.dsArtshow.ArtistInfo(0).ainfoid
        Dim iResult As Integer
        Dim iRetry As Integer
        Dim cmd As SqlCommand

        iResult = MsgBox("Are you sure you want to delete " & tAIfirstname.Text & " " & tAIlastname.Text & "?", MsgBoxStyle.YesNo)
        If iResult = MsgBoxResult.No Then Exit Sub

        For iRetry = 1 To 5
            Try
                ' A new command is built on each attempt, so a retry does not reuse one from the
                ' failed call.
                cmd = cnArtshow.CreateCommand()
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "sp_delete_artist"
                cmd.Parameters.Add("@ainfoid", ainfoid)
                iResult = cmd.ExecuteNonQuery()
                Exit For
            Catch sqlerror As SqlException
                If sqlerror.Class < 20 Or iRetry = 5 Then
                    MsgBox("Caught exception: " & sqlerror.Message & vbCrLf & sqlerror.StackTrace)
                    Exit For
                End If
            End Try
        Next

        ' The deleted artist's rows are dropped, so that reselecting an artist saves nothing for them
        ' (under Mono the bound current row counts as changed).
        Me.dsArtshow.ArtistInfo.Clear()
        Me.dsArtshow.ArtistShowInfo.Clear()
        Me.dsArtshow.ArtistPayments.Clear()
        ' The names list is reloaded without the deleted artist, and its first row is selected and
        ' loaded.
        UpdateArtistNames()
    End Sub

    Private Sub bAIupdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bAIupdate.Click
        UpdateArtistInfo()
    End Sub

    Private Sub bAIaddpayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAIaddpayment.Click
        ' The new payment starts at zero with an empty type and the current time. It reaches the
        ' database on the next UpdateArtistInfo.
        ' Mono's DataGrid breaks on rows added to its list while bound; it is bound again after.
        gAIpayments.DataSource = Nothing
        ' The row takes artistid from the loaded show entry, so ArtistShowInfo(0) must exist when
        ' this runs.
        Me.dsArtshow.ArtistPayments.AddArtistPaymentsRow(Me.dsArtshow.ArtistShowInfo(0).artistid, Decimal.Zero, "", Now)
        gAIpayments.DataSource = dvArtistPayments
    End Sub

    ' The given INSERT does not read back the new payment's id, so the row kept its temporary id and
    ' a later UPDATE or DELETE of it matched no row; the row takes the id from @@IDENTITY.
    Private Sub daArtistPayments_RowUpdated(ByVal sender As Object, ByVal e As SqlRowUpdatedEventArgs) Handles daArtistPayments.RowUpdated
        ' Only inserts that succeeded get a new id; updates, deletes and failed rows are left as
        ' they are.
        If e.StatementType <> StatementType.Insert Or e.Status <> UpdateStatus.Continue Then Exit Sub
        ' The typed column is read-only, so the restriction is lifted only for writing the id and
        ' then put back.
        Me.dsArtshow.ArtistPayments.paymentidColumn.ReadOnly = False
        e.Row("paymentid") = New SqlCommand("SELECT @@IDENTITY", cnArtshow).ExecuteScalar()
        Me.dsArtshow.ArtistPayments.paymentidColumn.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Cancel keeps focus in the box until a number is entered, and the whole text is selected for
    ''' retyping. An empty box fails IsNumeric and is rejected here.
    ''' </summary>
    Private Sub tAIpanels_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles tAIpanels.Validating
        If Not IsNumeric(tAIpanels.Text) Then
            MsgBox("Please enter a valid number")
            tAIpanels.SelectionStart = 0
            tAIpanels.SelectionLength = Len(tAIpanels.Text)
            eventArgs.Cancel = True
        Else
            UpdateAIFees()
        End If
    End Sub

    Private Sub tAItables_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles tAItables.Validating
        If Not IsNumeric(tAItables.Text) Then
            MsgBox("Please enter a valid number")
            tAItables.SelectionStart = 0
            tAItables.SelectionLength = Len(tAItables.Text)
            eventArgs.Cancel = True
        Else
            UpdateAIFees()
        End If
    End Sub

    Private Sub tAIprints_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles tAIprints.Validating
        If Not IsNumeric(tAIprints.Text) Then
            MsgBox("Please enter a valid number")
            tAIprints.SelectionStart = 0
            tAIprints.SelectionLength = Len(tAIprints.Text)
            eventArgs.Cancel = True
        Else
            UpdateAIFees()
        End If
    End Sub

    Private Sub tAIalley_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles tAIalley.Validating
        If Not IsNumeric(tAIalley.Text) Then
            MsgBox("Please enter a valid number")
            tAIalley.SelectionStart = 0
            tAIalley.SelectionLength = Len(tAIalley.Text)
            eventArgs.Cancel = True
        Else
            UpdateAIFees()
        End If
    End Sub

    ''' <summary>
    ''' A check box has no text to check, so the fees are simply recomputed when focus leaves it.
    ''' </summary>
    Private Sub cbAImailin_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles cbAImailin.Validating
        UpdateAIFees()
    End Sub

    Private Sub tAIaward_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles tAIaward.Validating
        If Not IsNumeric(tAIaward.Text) Then
            MsgBox("Please enter a valid number")
            tAIaward.SelectionStart = 0
            tAIaward.SelectionLength = Len(tAIaward.Text)
            eventArgs.Cancel = True
        Else
            UpdateFeeBalance()
        End If
    End Sub

	''' <summary>
	''' A blank box is allowed and leaves the balance as it was; UpdateFeeBalance counts the blank
	''' as zero the next time it runs.
	''' </summary>
	Private Sub tAIretpostage_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles tAIretpostage.Validating
		If tAIretpostage.Text = "" Then Exit Sub
		If Not IsNumeric(tAIretpostage.Text) Then
			MsgBox("Please enter a valid number")
			tAIretpostage.SelectionStart = 0
			tAIretpostage.SelectionLength = Len(tAIretpostage.Text)
			eventArgs.Cancel = True
		Else
			UpdateFeeBalance()
		End If
	End Sub
	
	''' <summary>
	''' Same rule as return postage: a blank adjustment is allowed, other text must be numeric.
	''' </summary>
	Private Sub tAIfeeadjust_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles tAIadjust.Validating
		If tAIadjust.Text = "" Then Exit Sub
		If Not IsNumeric(tAIadjust.Text) Then
			MsgBox("Please enter a valid number")
			tAIadjust.SelectionStart = 0
			tAIadjust.SelectionLength = Len(tAIadjust.Text)
			eventArgs.Cancel = True
		Else
			UpdateFeeBalance()
		End If
	End Sub
	
	''' <summary>
	''' Each keystroke jumps to the nearest artist; clearing the box keeps the current selection.
	''' Focus comes back here because UpdateAIFields moves it to tAIlastname.
	''' </summary>
	Private Sub tAIsearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If tAIsearch.Text = "" Then Exit Sub
		FindInfoArtist(tAIsearch.Text)
		tAIsearch.Focus()
	End Sub
	
	''' <summary>
	''' The id is read before saving, since the save refills the names and can move the current row;
	''' Select then marks the clicked row again.
	''' </summary>
	Private Sub gAIanames_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gAIanames.CurrentCellChanged
		Dim iRow As Integer
		Dim ainfoid As Integer
		
		iRow = gAIanames.CurrentRowIndex
		ainfoid = gAIanames.Item(iRow, 0)
		
		UpdateArtistInfo()
		gAIanames.Select(iRow)
		
		UpdateAIFields(ainfoid)
	End Sub
	
	''' <summary>
	''' Finds the row for a last name and, if given, a first name, ignoring case; with no exact hit
	''' it takes the nearest greater name. Example: searching "Sm" over Adams, Smith, Snow skips
	''' ADAMS (below "SM"), takes SMITH since "ZZZZZ" is greater, then keeps it because SNOW is not
	''' below SMITH. For Smith, Jo over SMITH ANN and SMITH KIM, KIM becomes the match as the first
	''' greater first name.
	''' </summary>
	Private Sub FindInfoArtist(ByVal lastname As String, Optional ByVal firstname As String = "")
		Dim i As Integer
		Dim nearestname As Object
		Dim firstmatch As Integer
		Dim lastupper, firstupper As String
		
		If lastname = "" Then Exit Sub
		firstmatch = -1
		' This acts as an upper bound, so a last name sorting after it is never chosen as the
		' nearest match. After an exact last-name hit, nearestname equals the search name, and later
		' rows with greater last names replace the match only while none is found.
		nearestname = "ZZZZZ"
		lastupper = lastname.ToUpper()
		firstupper = firstname.ToUpper()
		
		For i = 0 To gAIanames.BindingContext(dsArtshow.ArtistNames).Count() - 1
			' Cells read from the database can be DBNull, which has no ToUpper; such rows are
			' skipped.
			If gAIanames.Item(i, 2).GetType().ToString() <> "System.DBNull" Then
				If gAIanames.Item(i, 2).ToUpper() = lastupper Then
					nearestname = gAIanames.Item(i, 2).ToUpper()
					If gAIanames.Item(i, 1).GetType().ToString() = "System.DBNull" Then
						' A row with no first name is an exact hit only when the search gave no
						' first name either.
						If firstname.Length = 0 Then
							firstmatch = i
							Exit For
						End If
					Else
						If gAIanames.Item(i, 1).ToUpper() = firstupper Then
							firstmatch = i
							Exit For
						End If
						If firstmatch = -1 And gAIanames.Item(i, 1).ToUpper() > firstupper Then
							firstmatch = i
						End If
					End If
				Else
					If gAIanames.Item(i, 2).ToUpper() > lastupper Then
						If (nearestname > gAIanames.Item(i, 2).ToUpper()) Or firstmatch = -1 Then
							nearestname = gAIanames.Item(i, 2).ToUpper()
							firstmatch = i
						End If
					End If
				End If
			End If
		Next 
		
		' Nothing changes when no row qualifies; otherwise the current artist is saved before the
		' highlight moves and the found artist is loaded by id.
		If firstmatch >= 0 Then
			UpdateArtistInfo()
			gAIanames.UnSelect(gAIanames.CurrentRowIndex)
			gAIanames.CurrentRowIndex = firstmatch
			gAIanames.Select(firstmatch)
			UpdateAIFields(gAIanames.Item(firstmatch, 0))
		End If
	End Sub
	
	''' <summary>
	''' Passing False hides the show entry fields for an artist with no show row. Print shop and
	''' artist alley fields also need their show settings on.
	''' </summary>
	Private Sub ShowAIShowFields(Optional ByVal state As Boolean = True)
		tAIartistid.Visible = state
		tAIpanels.Visible = state
		tAItables.Visible = state
		tAIprints.Visible = state And pShowPrintshop
		tAIalley.Visible = state And pShowArtistAlley
		tAIpaid.Visible = state
		tAIfees.Visible = state
		tAImailinfee.Visible = state
		tAIretpostage.Visible = state
		tAIaward.Visible = state
		tAIadjust.Visible = state
		tAIbalance.Visible = state
		cbAImailin.Visible = state
		cbAIwantpower.Visible = state
		cbAIwantlights.Visible = state
		cbAIwantdoublewide.Visible = state
		cbAIprintshop.Visible = state And pShowPrintshop
		tAIlocation.Visible = state
		tAIcommentsshow.Visible = state
		tAIshipping.Visible = state
		gAIpayments.Visible = state
		zLabel16.Visible = state
		zLabel17.Visible = state
		zLabel18.Visible = state
		zLabel19.Visible = state
		zLabel21.Visible = state
		zLabel23.Visible = state
		zLabel24.Visible = state
		zLabel25.Visible = state
		zLabel26.Visible = state
		zLabel27.Visible = state And pShowPrintshop
		zLabel28.Visible = state And pShowArtistAlley
		zLabel29.Visible = state
		zLabel44.Visible = state
		zLabel45.Visible = state
		If (state) Then
			bAIaddshow.Text = "Drop Artist from Show"
			bAIaddshow.Enabled = pAllowDeleteArtist
			' The stored fees include the mail-in fee (see UpdateAIFees), so it is split out for
			' display: stored 65 with pMailinFee 15 shows $50.00 and $15.00.
			If dsArtshow.ArtistShowInfo(0).mailin = 0 Then
				tAIfees.Text = dsArtshow.ArtistShowInfo(0).fees.ToString("c")
				tAImailinfee.Text = ""
			Else
				tAIfees.Text = (dsArtshow.ArtistShowInfo(0).fees - pMailinFee).ToString("c")
				tAImailinfee.Text = pMailinFee.ToString("c")
			End If
			' Errors of severity 20 or higher usually mean the connection broke, so they are
			' retried silently up to five times. Lower severities and the fifth failure are shown
			' once and end the loop.
			' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter
			' list; the list is cleared while bound, which unselects them.
			dsArtshow.ArtistPayments.Clear()
			' Mono's DataGrid breaks on a Fill into its list; it is bound again after the Fill.
			gAIpayments.DataSource = Nothing
			' Clearing inside the loop keeps a retry from adding rows to a half-filled table.
			For retry As Integer = 1 To 5
				Try
					dsArtshow.ArtistPayments.Clear()
					' Parameter 0 of the payments query takes the show entry's artistid.
					daArtistPayments.SelectCommand.Parameters(0).Value = dsArtshow.ArtistShowInfo(0).artistid
					daArtistPayments.Fill(dsArtshow.ArtistPayments)
				Catch e As System.Data.SqlClient.SqlException
					If e.Class < 20 Or retry = 5 Then MsgBox("Caught exception: " & e.Message & vbNewLine & e.StackTrace) : Exit For
					Continue For
				End Try
				Exit For
			Next 
			gAIpayments.DataSource = dvArtistPayments
			' The total is recomputed directly, so the paid box and balance are right even when
			' the artist has no payments.
			ComputeTotalPayments()
		Else
			bAIaddshow.Text = "Add Artist to Show"
			' Adding an artist to the show is enabled whatever the delete permission.
			bAIaddshow.Enabled = True
		End If
	End Sub
	
	
	''' <summary>
	''' Recomputes the fees from the counts and the per-item fees, writes them to the row and
	''' refreshes the balance. Example: 2 panels at 10, 1 table at 5 and mail-in checked at 15 show
	''' $25.00 and $15.00 and store 40.
	''' </summary>
	Private Sub UpdateAIFees()
		Dim panelcnt, printcnt, alleycnt, tablecnt As Integer
		Dim fees As Decimal
		Dim mailinfee As Decimal
		Dim cm As CurrencyManager
		cm = BindingContext(dsArtshow, "ArtistShowInfo")
		' Pending edits in bound boxes are committed first, so the fees written below are not
		' overwritten by a later commit of the old value.
		cm.EndCurrentEdit()
		' Blank counts as zero. The validators accept decimals, and CInt rounds them half to even:
		' "2.5" counts 2 panels and "3.5" counts 4.
		If tAIpanels.Text = "" Then panelcnt = 0 Else panelcnt = CInt(tAIpanels.Text)
		If tAItables.Text = "" Then tablecnt = 0 Else tablecnt = CInt(tAItables.Text)
		If tAIprints.Text = "" Then printcnt = 0 Else printcnt = CInt(tAIprints.Text)
		If tAIalley.Text = "" Then alleycnt = 0 Else alleycnt = CInt(tAIalley.Text)
		' Only Unchecked drops the fee; Checked and Indeterminate both charge pMailinFee.
		If cbAImailin.CheckState = CheckState.Unchecked Then mailinfee = 0 Else mailinfee = pMailinFee
		fees = panelcnt * pPanelFee + tablecnt * pTableFee + printcnt * pPrintFee + alleycnt * pAlleyFee
		tAIfees.Text = fees.ToString("c")
		tAImailinfee.Text = mailinfee.ToString("c")
		dsArtshow.ArtistShowInfo(0).fees = fees + mailinfee
		UpdateFeeBalance()
	End Sub
	
	''' <summary>
	''' Loads one artist's record and show entry by id; the show fields appear only when a show row
	''' came back.
	''' </summary>
	Private Sub UpdateAIFields(ByVal ainfoid As Integer)
		Dim retcnt As Integer
		For retry As Integer = 1 To 5
			Try
				dsArtshow.ArtistInfo.Clear()
				daArtistInfo.SelectCommand.Parameters(0).Value = ainfoid
				daArtistInfo.Fill(dsArtshow.ArtistInfo)
				dsArtshow.ArtistShowInfo.Clear()
				daArtistShowInfo.SelectCommand.Parameters(0).Value = ainfoid
				retcnt = daArtistShowInfo.Fill(dsArtshow.ArtistShowInfo)
				ShowAIShowFields(retcnt <> 0)
				' Focus moves to the last name for editing, which is why the search handler puts
				' it back in tAIsearch.
				tAIlastname.Focus()
			Catch e As System.Data.SqlClient.SqlException
				If e.Class < 20 Or retry = 5 Then MsgBox("Caught exception: " & e.Message & vbNewLine & e.StackTrace) : Exit For
				Continue For
			End Try
			Exit For
		Next 
	End Sub
	
	''' <summary>
	''' Reloads the names list with the current filter, then selects and loads the first artist if
	''' the list has any.
	''' </summary>
	Private Sub UpdateArtistNames()
		' Mono's DataGrid keeps its selected rows when bound again, past the end of a shorter list;
		' the list is cleared while bound, which unselects them.
		dsArtshow.ArtistNames.Clear()
		' Mono's DataGrid breaks on a Fill into its list; it is bound again after the Fill.
		gAIanames.DataSource = Nothing
		For retry As Integer = 1 To 5
			Try
				dsArtshow.ArtistNames.Clear()
				If fAInameFilter Then
					daArtistNamesInShow.Fill(dsArtshow.ArtistNames)
				Else
					daArtistNames.Fill(dsArtshow.ArtistNames)
				End If
			Catch e As System.Data.SqlClient.SqlException
				If e.Class < 20 Or retry = 5 Then MsgBox("Caught exception: " & e.Message & vbNewLine & e.StackTrace) : Exit For
				Continue For
			End Try
			Exit For
		Next 
		gAIanames.DataSource = dvArtistNames
		If dsArtshow.ArtistNames.Rows.Count > 0 Then
			gAIanames.CurrentRowIndex = 0
			gAIanames.Select(gAIanames.CurrentRowIndex)
			If gAIanames.Item(gAIanames.CurrentRowIndex, 0) >= 0 Then
				UpdateAIFields(gAIanames.Item(gAIanames.CurrentRowIndex, 0))
				gAIanames.Select(gAIanames.CurrentRowIndex)
			End If
		End If
	End Sub
	
	''' <summary>
	''' The signature fits both RowChanged and RowDeleted. EndCurrentEdit commits an edit in the
	''' payments grid and Refresh updates the bound view before the total is summed.
	''' </summary>
	Private Sub UpdateTotalPayments(ByVal sender As System.Object, ByVal cevent As System.Data.DataRowChangeEventArgs)
		Dim cm As CurrencyManager
		cm = BindingContext(dsArtshow, "ArtistPayments")
		cm.EndCurrentEdit()
		cm.Refresh()
		ComputeTotalPayments()
	End Sub
	
	Private Sub ComputeTotalPayments()
		Dim payment As dsArtshow.ArtistPaymentsRow
		Dim total As Decimal
		total = 0
		For Each payment In dsArtshow.ArtistPayments
			' A deleted row's values cannot be read, so it is skipped: payments of 20, 15 and a
			' deleted 10 total $35.00.
			If payment.RowState <> DataRowState.Deleted Then total = total + payment.amount
		Next 
		tAIpaid.Text = Format(total, "Currency")
		UpdateFeeBalance()
	End Sub
	
	''' <summary>
	''' Balance is paid minus fees, mail-in fee, return postage and adjustment, plus award; blank
	''' boxes count as zero. Example: paid 30, fees 25, mail-in 15, award 5, postage 8, adjust 2
	''' gives 30 − 25 − 15 + 5 − 8 − 2 = −15.
	''' </summary>
	Private Sub UpdateFeeBalance()
		Dim fee, mailinfee, award, retpostage, paid, adjust, balance As Decimal
		fee = 0
		mailinfee = 0
		award = 0
		retpostage = 0
		paid = 0
		adjust = 0
		balance = 0
		If tAIfees.Text.Length > 0 Then
			' The boxes hold currency text such as "$25.00", so the currency number style parses
			' the sign and separators in the current culture.
			fee = decimal.Parse(tAIfees.Text, System.Globalization.NumberStyles.Currency)
		End If
		If tAImailinfee.Text.Length > 0 Then
			mailinfee = decimal.Parse(tAImailinfee.Text, System.Globalization.NumberStyles.Currency)
		End If
		If tAIaward.Text.Length > 0 Then
			award = decimal.Parse(tAIaward.Text, System.Globalization.NumberStyles.Currency)
		End If
		If tAIretpostage.Text.Length > 0 Then
			retpostage = decimal.Parse(tAIretpostage.Text, System.Globalization.NumberStyles.Currency)
		End If
		If tAIpaid.Text.Length > 0 Then
			paid = decimal.Parse(tAIpaid.Text, System.Globalization.NumberStyles.Currency)
		End If
		If tAIadjust.Text.Length > 0 Then
			adjust = decimal.Parse(tAIadjust.Text, System.Globalization.NumberStyles.Currency)
		End If
		balance = paid - fee - mailinfee + award - retpostage - adjust
		tAIbalance.Text = Format(balance, "Currency")
	End Sub
End Class
