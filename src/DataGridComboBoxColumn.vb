' A DataGrid column that shows the combo's display text for each cell's value and edits the
' cell with a drop-down list placed over it.
Public Class DataGridComboBoxColumn
    Inherits DataGridColumnStyle

    ' Its own BindingContext fills the list as soon as the caller sets DataSource.
    Private WithEvents combo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Visible = False, .BindingContext = New BindingContext}
    Private editing As Boolean

    Public ReadOnly Property ColumnComboBox As ComboBox
        Get
            Return combo
        End Get
    End Property

    ' Looks the value up in the combo's data source; a value not found shows as itself.
    Private Function DisplayText(ByVal value As Object) As String
        If IsDBNull(value) OrElse value Is Nothing Then Return NullText
        For Each item As Object In combo.DataSource
            If Object.Equals(item(combo.ValueMember), value) Then Return item(combo.DisplayMember).ToString()
        Next
        Return value.ToString()
    End Function

    Protected Overloads Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer)
        Paint(g, bounds, source, rowNum, False)
    End Sub

    Protected Overloads Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal alignToRight As Boolean)
        Paint(g, bounds, source, rowNum, SystemBrushes.Window, SystemBrushes.WindowText, alignToRight)
    End Sub

    ' Mono's grid calls this overload.
    Protected Overloads Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As Brush, ByVal foreBrush As Brush, ByVal alignToRight As Boolean)
        g.FillRectangle(backBrush, bounds)
        g.DrawString(DisplayText(GetColumnValueAtRow(source, rowNum)), DataGridTableStyle.DataGrid.Font, foreBrush, bounds)
    End Sub

    Protected Overrides Function GetMinimumHeight() As Integer
        Return combo.Height
    End Function

    Protected Overrides Function GetPreferredHeight(ByVal g As Graphics, ByVal value As Object) As Integer
        Return combo.Height
    End Function

    Protected Overrides Function GetPreferredSize(ByVal g As Graphics, ByVal value As Object) As Size
        Return New Size(Width, combo.Height)
    End Function

    Protected Overloads Overrides Sub Edit(ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal bounds As Rectangle, ByVal [readOnly] As Boolean, ByVal displayText As String, ByVal cellIsVisible As Boolean)
        If [readOnly] OrElse Me.ReadOnly OrElse Not cellIsVisible Then Return
        If combo.Parent Is Nothing Then DataGridTableStyle.DataGrid.Controls.Add(combo)
        Dim value As Object = GetColumnValueAtRow(source, rowNum)
        If IsDBNull(value) Then combo.SelectedIndex = -1 Else combo.SelectedValue = value
        combo.Bounds = bounds
        combo.Visible = True
        editing = True
    End Sub

    Protected Overrides Function Commit(ByVal dataSource As CurrencyManager, ByVal rowNum As Integer) As Boolean
        If editing Then
            editing = False
            combo.Visible = False
            If combo.SelectedValue IsNot Nothing AndAlso Not Object.Equals(combo.SelectedValue, GetColumnValueAtRow(dataSource, rowNum)) Then
                SetColumnValueAtRow(dataSource, rowNum, combo.SelectedValue)
            End If
        End If
        Return True
    End Function

    Protected Overrides Sub Abort(ByVal rowNum As Integer)
        editing = False
        combo.Visible = False
    End Sub

    Protected Overrides Sub ConcedeFocus()
        combo.Visible = False
    End Sub

    ' Tells the grid the cell is being edited, so it commits when the user moves on.
    Private Sub combo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles combo.SelectionChangeCommitted
        ColumnStartedEditing(combo)
    End Sub
End Class
