Partial Public Class dsArtshow

    ''' <summary>
    ''' Typed DataTable whose rows hold a pstateid string and a pstatename string, with pstateid as
    ''' primary key. Rows made, indexed, enumerated or cloned through it come back as
    ''' PieceStatesRow, and each base row event is echoed as a typed event. DebuggerStepThrough
    ''' makes the debugger step over its members instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PieceStatesDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed counterparts of RowChanging, RowChanged, RowDeleting and RowDeleted. The On*
        ''' overrides below raise them only after the base method, so handlers get a
        ''' PieceStatesRowChangeEvent carrying the already cast row and the same DataRowAction.
        ''' </summary>
        Public Event PieceStatesRowChanging As PieceStatesRowChangeEventHandler
        Public Event PieceStatesRowChanged As PieceStatesRowChangeEventHandler
        Public Event PieceStatesRowDeleting As PieceStatesRowChangeEventHandler
        Public Event PieceStatesRowDeleted As PieceStatesRowChangeEventHandler

        ''' <summary>
        ''' Cached column reference. InitClass sets it on construction and InitVars resets it after
        ''' Clone. Every PieceStatesRow property reads through the Friend accessor below, so a stale
        ''' or Nothing value here breaks all typed access to that column.
        ''' </summary>
        Private columnpstateid As DataColumn

        Private columnpstatename As DataColumn

        ''' <summary>
        ''' Friend, so only code in this assembly can create the table. The name is fixed to
        ''' "PieceStates", and InitClass builds both columns and the key before any row can be
        ''' added.
        ''' </summary>
        Friend Sub New()
            MyBase.New("PieceStates")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from an existing table but never calls InitClass, so no
        ''' columns exist and both column fields stay Nothing until columns are added and InitVars
        ''' runs. table.DataSet is dereferenced directly, so a source table that belongs to no
        ''' DataSet throws NullReferenceException here.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' Copies a setting only where the source overrode its DataSet. Setting CaseSensitive,
            ' Locale or Namespace pins the value on this table, while leaving it alone lets the
            ' table follow whatever DataSet it later joins.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Cultures are compared by name via ToString, so two distinct CultureInfo objects for
            ' "en-US" count as equal, while "en-US" against "en-GB" copies the source locale.
            If table.Locale.ToString() <> table.DataSet.Locale.ToString() Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            ' Unlike the three settings above, Prefix, MinimumCapacity and DisplayExpression are
            ' copied unconditionally, whatever the source's DataSet holds.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Browsable(False) keeps Count out of property grids and designers. Rows.Count also counts
        ''' rows that are marked Deleted but not yet accepted, so it can exceed the number of rows
        ''' whose values can still be read.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend, so only code in this assembly, mainly PieceStatesRow, gets the cached column.
        ''' Other code must look the column up by name through Columns("pstateid").
        ''' </summary>
        Friend ReadOnly Property pstateidColumn() As DataColumn
            Get
                Return Me.columnpstateid
            End Get
        End Property

        Friend ReadOnly Property pstatenameColumn() As DataColumn
            Get
                Return Me.columnpstatename
            End Get
        End Property

        ''' <summary>
        ''' Default property, so table(i) returns a typed row. The cast holds because
        ''' NewRowFromBuilder makes every row of this table a PieceStatesRow. An index outside 0 to
        ''' Count - 1 throws from Rows(index).
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As PieceStatesRow
            Get
                Return CType(Me.Rows(index), PieceStatesRow)
            End Get
        End Property

        ''' <summary>
        ''' The row must come from NewPieceStatesRow and still be detached. Rows.Add enforces the
        ''' key: a repeated pstateid throws ConstraintException, and an unset pstateid throws
        ''' NoNullAllowedException. In both cases the row stays out of the table.
        ''' </summary>
        Public Overloads Sub AddPieceStatesRow(ByVal row As PieceStatesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enables For Each over the table. Items are typed as Object but are PieceStatesRow
        ''' instances, in Rows order, and include Deleted rows whose current values throw when read.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base Clone copies the schema but no rows, creating the instance through
        ''' CreateInstance. InitVars then binds the copy's cached column fields, by name, to the
        ''' copy's own Columns, so typed reads on the clone hit its own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As PieceStatesDataTable = CType(MyBase.Clone, PieceStatesDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Called by the base class whenever it needs a fresh instance of this table, as in Clone
        ''' or Copy. Returning the typed class is what makes the CType in Clone succeed.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New PieceStatesDataTable
        End Function

        ''' <summary>
        ''' Looks columns up by the names InitClass gives them. Renaming a column in one place but
        ''' not the other leaves a field Nothing, and the matching row property then fails at run
        ''' time.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnpstateid = Me.Columns("pstateid")
            Me.columnpstatename = Me.Columns("pstatename")
        End Sub

        ''' <summary>
        ''' Builds the schema. Columns.Add order fixes the ordinals, pstateid 0 and pstatename 1,
        ''' which any ItemArray assignment on this table must follow.
        ''' </summary>
        Private Sub InitClass()
            Me.columnpstateid = New DataColumn("pstateid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnpstateid)
            Me.columnpstatename = New DataColumn("pstatename", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnpstatename)
            ' The True argument makes pstateid the primary key, which already forbids DBNull and
            ' duplicates. The two lines after it state the same rules on the column itself.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnpstateid}, True))
            Me.columnpstateid.AllowDBNull = False
            Me.columnpstateid.Unique = True
        End Sub

        ''' <summary>
        ''' NewRow routes through NewRowFromBuilder, so the cast is always valid. The row is
        ''' detached with every column DBNull, and pstateid must be set before it can be added.
        ''' </summary>
        Public Function NewPieceStatesRow() As PieceStatesRow
            Return CType(Me.NewRow, PieceStatesRow)
        End Function

        ''' <summary>
        ''' Factory hook the base table calls for every row it creates, including rows made by
        ''' NewRow and rows loaded into the table. It is the only place PieceStatesRow instances
        ''' come from.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PieceStatesRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row type to use when it allocates row arrays, so arrays it
        ''' returns, such as results of Select, hold PieceStatesRow elements.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PieceStatesRow)
        End Function

        ''' <summary>
        ''' Calls the base first, so untyped RowChanged handlers run before typed ones. e.Row is
        ''' cast to PieceStatesRow, which holds for every row this table owns.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PieceStatesRowChanged(Me, New PieceStatesRowChangeEvent(CType(e.Row, PieceStatesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before a change takes effect. An exception thrown by any handler, untyped or
        ''' typed, propagates out of the call that was making the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PieceStatesRowChanging(Me, New PieceStatesRowChangeEvent(CType(e.Row, PieceStatesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs after a row is marked Deleted, so reading the row's current values in a handler
        ''' throws. Only its RowState and original values stay readable until the deletion is
        ''' accepted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PieceStatesRowDeleted(Me, New PieceStatesRowChangeEvent(CType(e.Row, PieceStatesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised while the row can still be read, so this is the last point at which handlers can
        ''' inspect a row's current pstateid before deletion.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PieceStatesRowDeleting(Me, New PieceStatesRowChangeEvent(CType(e.Row, PieceStatesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove drops the row outright instead of marking it Deleted as row.Delete would, so
        ''' no pending deletion is left for later change tracking. Passing a row this table does not
        ''' hold throws.
        ''' </summary>
        Public Sub RemovePieceStatesRow(ByVal row As PieceStatesRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for PieceStatesDataTable. Each property reads or writes one column through the
    ''' column object cached on the owning table rather than by name or ordinal.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PieceStatesRow
        Inherits DataRow

        ''' <summary>
        ''' Owning table, cast once in the constructor so property accessors reach the Friend column
        ''' properties without a cast on every read.
        ''' </summary>
        Private tablePieceStates As PieceStatesDataTable

        ''' <summary>
        ''' Only the table's NewRowFromBuilder calls this. The builder ties the row to that table,
        ''' so Table is a PieceStatesDataTable and the cast cannot fail.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablePieceStates = CType(Me.Table, PieceStatesDataTable)
        End Sub

        ''' <summary>
        ''' pstateid rejects DBNull once the row is in the table, so the getter has no Try. On a
        ''' fresh detached row that was never set, the value is still DBNull and the cast throws a
        ''' plain InvalidCastException.
        ''' </summary>
        Public Property pstateid() As String
            Get
                Return CType(Me(Me.tablePieceStates.pstateidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePieceStates.pstateidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' pstatename may hold DBNull. The failed cast is rethrown as StrongTypingException with
        ''' the original InvalidCastException as its inner exception.
        ''' </summary>
        Public Property pstatename() As String
            Get
                Try
                    Return CType(Me(Me.tablePieceStates.pstatenameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePieceStates.pstatenameColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for the four typed PieceStates events: the affected row and the DataRowAction the
    ''' base table reported. Both are set once in the constructor and only exposed through read-only
    ''' properties.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PieceStatesRowChangeEvent
        Inherits EventArgs

        Private eventRow As PieceStatesRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Stores the row reference itself. Handlers see the live row in the table, so changes they
        ''' make to it apply to the table.
        ''' </summary>
        Public Sub New(ByVal row As PieceStatesRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' For a Delete action on the Deleted event, this row is already marked Deleted and its
        ''' current values cannot be read.
        ''' </summary>
        Public ReadOnly Property Row() As PieceStatesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed DataTable of bidderid, firstname and lastname strings keyed on bidderid, with
    ''' FindBybidderid for key lookups. Row creation, cloning and typed events follow the same
    ''' pattern as PieceStatesDataTable.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderNamesDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed row events, raised after the base events by the On* overrides further down, each
        ''' wrapping the row and action in BidderNamesRowChangeEvent.
        ''' </summary>
        Public Event BidderNamesRowChanging As BidderNamesRowChangeEventHandler
        Public Event BidderNamesRowChanged As BidderNamesRowChangeEventHandler
        Public Event BidderNamesRowDeleting As BidderNamesRowChangeEventHandler
        Public Event BidderNamesRowDeleted As BidderNamesRowChangeEventHandler

        ''' <summary>
        ''' Cached key column, used by BidderNamesRow.bidderid and reset by InitVars after Clone.
        ''' </summary>
        Private columnbidderid As DataColumn

        Private columnfirstname As DataColumn

        Private columnlastname As DataColumn

        ''' <summary>
        ''' Creates the table under the fixed name "BidderNames" and builds its three columns and
        ''' key through InitClass.
        ''' </summary>
        Friend Sub New()
            MyBase.New("BidderNames")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies settings from an existing table without creating columns, so the column fields
        ''' stay Nothing until InitVars runs. The source must belong to a DataSet or the DataSet
        ''' comparisons throw NullReferenceException.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' Case sensitivity matters here because it governs the key: whether "ab1" and "AB1"
            ' count as the same bidderid in Find and in the unique constraint.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString() <> table.DataSet.Locale.ToString() Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Counts every row in Rows, including rows marked Deleted but not yet accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property bidderidColumn() As DataColumn
            Get
                Return Me.columnbidderid
            End Get
        End Property

        Friend ReadOnly Property firstnameColumn() As DataColumn
            Get
                Return Me.columnfirstname
            End Get
        End Property

        Friend ReadOnly Property lastnameColumn() As DataColumn
            Get
                Return Me.columnlastname
            End Get
        End Property

        ''' <summary>
        ''' Returns the row at a position in Rows, which follows insertion order, not bidderid
        ''' order.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As BidderNamesRow
            Get
                Return CType(Me.Rows(index), BidderNamesRow)
            End Get
        End Property

        ''' <summary>
        ''' Adds a row made by NewBidderNamesRow. A bidderid already present throws
        ''' ConstraintException, and an unset bidderid throws NoNullAllowedException.
        ''' </summary>
        Public Overloads Sub AddBidderNamesRow(ByVal row As BidderNamesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Rows.Find searches by the primary key set by Constraint1 in InitClass and returns
        ''' Nothing when no row matches. With CaseSensitive False, the DataSet default,
        ''' FindBybidderid("ab12") returns a row stored as "AB12".
        ''' </summary>
        Public Function FindBybidderid(ByVal bidderid As String) As BidderNamesRow
            Return CType(Me.Rows.Find(New Object() {bidderid}), BidderNamesRow)
        End Function

        ''' <summary>
        ''' Yields every row in Rows as a BidderNamesRow, Deleted rows included.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Schema-only copy. InitVars rebinds all three cached columns to the clone's own Columns
        ''' so typed access on the copy works.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As BidderNamesDataTable = CType(MyBase.Clone, BidderNamesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New BidderNamesDataTable
        End Function

        ''' <summary>
        ''' By-name lookups that must match the column names InitClass uses. A mismatch leaves the
        ''' field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnbidderid = Me.Columns("bidderid")
            Me.columnfirstname = Me.Columns("firstname")
            Me.columnlastname = Me.Columns("lastname")
        End Sub

        ''' <summary>
        ''' Ordinals are bidderid 0, firstname 1, lastname 2. No MaxLength is set here, so a
        ''' six-character bidderid such as "ABC123" is accepted by this table but rejected by
        ''' BidderInfoDataTable, whose key is limited to 5 characters.
        ''' </summary>
        Private Sub InitClass()
            Me.columnbidderid = New DataColumn("bidderid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnbidderid)
            Me.columnfirstname = New DataColumn("firstname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfirstname)
            Me.columnlastname = New DataColumn("lastname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnlastname)
            ' Makes bidderid the primary key, which is what FindBybidderid relies on. Without it
            ' Rows.Find throws MissingPrimaryKeyException.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnbidderid}, True))
            Me.columnbidderid.AllowDBNull = False
            Me.columnbidderid.Unique = True
        End Sub

        ''' <summary>
        ''' Returns a detached typed row with all columns DBNull. Set bidderid before calling
        ''' AddBidderNamesRow.
        ''' </summary>
        Public Function NewBidderNamesRow() As BidderNamesRow
            Return CType(Me.NewRow, BidderNamesRow)
        End Function

        ''' <summary>
        ''' Only source of BidderNamesRow instances, so the casts in Item, NewBidderNamesRow and the
        ''' event overrides hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New BidderNamesRow(builder)
        End Function

        ''' <summary>
        ''' Lets arrays the base table allocates, such as Select results, be typed as
        ''' BidderNamesRow.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(BidderNamesRow)
        End Function

        ''' <summary>
        ''' Base RowChanged handlers run first, then typed BidderNamesRowChanged handlers get the
        ''' same row cast to BidderNamesRow.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BidderNamesRowChanged(Me, New BidderNamesRowChangeEvent(CType(e.Row, BidderNamesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the change is applied. A handler that throws stops the change from
        ''' completing and the exception reaches the caller.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BidderNamesRowChanging(Me, New BidderNamesRowChangeEvent(CType(e.Row, BidderNamesRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is already marked Deleted here, so handlers can read only its original values.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BidderNamesRowDeleted(Me, New BidderNamesRowChangeEvent(CType(e.Row, BidderNamesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before deletion while current values, including bidderid, are still readable.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BidderNamesRowDeleting(Me, New BidderNamesRowChangeEvent(CType(e.Row, BidderNamesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row from the collection entirely rather than marking it Deleted, so no
        ''' deletion remains to be tracked.
        ''' </summary>
        Public Sub RemoveBidderNamesRow(ByVal row As BidderNamesRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for BidderNamesDataTable: a required bidderid and two nullable name columns, with
    ''' null helpers for firstname.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderNamesRow
        Inherits DataRow

        ''' <summary>
        ''' Owning typed table, cast once so each property reaches its cached column directly.
        ''' </summary>
        Private tableBidderNames As BidderNamesDataTable

        ''' <summary>
        ''' Called only through BidderNamesDataTable.NewRowFromBuilder, which guarantees the Table
        ''' cast.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableBidderNames = CType(Me.Table, BidderNamesDataTable)
        End Sub

        ''' <summary>
        ''' No Try, because bidderid cannot be DBNull once the row is added. Reading it on an unset
        ''' detached row still throws InvalidCastException.
        ''' </summary>
        Public Property bidderid() As String
            Get
                Return CType(Me(Me.tableBidderNames.bidderidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderNames.bidderidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' A DBNull firstname makes the cast fail. The failure is rethrown as
        ''' StrongTypingException, so callers should test IsfirstnameNull first.
        ''' </summary>
        Public Property firstname() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderNames.firstnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderNames.firstnameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' lastname may be DBNull and, when it is, the getter throws StrongTypingException. No null
        ''' test exists for it on this row, so code outside the assembly can only check it with the
        ''' base IsNull and the column name.
        ''' </summary>
        Public Property lastname() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderNames.lastnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderNames.lastnameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Tests the row's current value for DBNull, which is how to read firstname without risking
        ''' StrongTypingException.
        ''' </summary>
        Public Function IsfirstnameNull() As Boolean
            Return Me.IsNull(Me.tableBidderNames.firstnameColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull, which this column allows. It raises the table's change events like any
        ''' other assignment.
        ''' </summary>
        Public Sub SetfirstnameNull()
            Me(Me.tableBidderNames.firstnameColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for the BidderNames typed events, holding the row and action passed in by the
    ''' table's On* overrides.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderNamesRowChangeEvent
        Inherits EventArgs

        Private eventRow As BidderNamesRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Keeps the live row reference and action, and exposes them read-only.
        ''' </summary>
        Public Sub New(ByVal row As BidderNamesRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As BidderNamesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed DataTable of fourteen string columns per bidder, keyed on bidderid, with a MaxLength
    ''' on every column. Its second AddBidderInfoRow builds, fills and adds a row in one call.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderInfoDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed row events, raised by the On* overrides after the base events, each carrying
        ''' BidderInfoRowChangeEvent.
        ''' </summary>
        Public Event BidderInfoRowChanging As BidderInfoRowChangeEventHandler
        Public Event BidderInfoRowChanged As BidderInfoRowChangeEventHandler
        Public Event BidderInfoRowDeleting As BidderInfoRowChangeEventHandler
        Public Event BidderInfoRowDeleted As BidderInfoRowChangeEventHandler

        ''' <summary>
        ''' Cached key column, shared by the row's bidderid property and reset in InitVars after
        ''' Clone.
        ''' </summary>
        Private columnbidderid As DataColumn

        Private columnlastname As DataColumn

        Private columnfirstname As DataColumn

        ''' <summary>
        ''' Like the other columns from lastname through comment, fanname may hold DBNull. Its
        ''' MaxLength is set in InitClass.
        ''' </summary>
        Private columnfanname As DataColumn

        Private columnaddress1 As DataColumn

        Private columnaddress2 As DataColumn

        Private columncity As DataColumn

        Private columnstate As DataColumn

        Private columnzip As DataColumn

        Private columncountry As DataColumn

        Private columnphone As DataColumn

        Private columnemail As DataColumn

        Private columnagent As DataColumn

        Private columncomment As DataColumn

        ''' <summary>
        ''' Creates the table as "BidderInfo" and lets InitClass define all fourteen columns, the
        ''' key and the length limits.
        ''' </summary>
        Friend Sub New()
            MyBase.New("BidderInfo")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Settings-only copy from another table. Columns and length limits are not copied here,
        ''' and the column fields stay Nothing until InitVars runs.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' Case sensitivity decides whether bidder ids differing only in letter case collide
            ' under the unique key.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString() <> table.DataSet.Locale.ToString() Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Counts all rows in Rows, including rows marked Deleted but not yet accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor to the cached key column for the typed row, the same column FindBy-style
        ''' lookups would use.
        ''' </summary>
        Friend ReadOnly Property bidderidColumn() As DataColumn
            Get
                Return Me.columnbidderid
            End Get
        End Property

        Friend ReadOnly Property lastnameColumn() As DataColumn
            Get
                Return Me.columnlastname
            End Get
        End Property

        Friend ReadOnly Property firstnameColumn() As DataColumn
            Get
                Return Me.columnfirstname
            End Get
        End Property

        Friend ReadOnly Property fannameColumn() As DataColumn
            Get
                Return Me.columnfanname
            End Get
        End Property

        Friend ReadOnly Property address1Column() As DataColumn
            Get
                Return Me.columnaddress1
            End Get
        End Property

        Friend ReadOnly Property address2Column() As DataColumn
            Get
                Return Me.columnaddress2
            End Get
        End Property

        Friend ReadOnly Property cityColumn() As DataColumn
            Get
                Return Me.columncity
            End Get
        End Property

        Friend ReadOnly Property stateColumn() As DataColumn
            Get
                Return Me.columnstate
            End Get
        End Property

        Friend ReadOnly Property zipColumn() As DataColumn
            Get
                Return Me.columnzip
            End Get
        End Property

        Friend ReadOnly Property countryColumn() As DataColumn
            Get
                Return Me.columncountry
            End Get
        End Property

        Friend ReadOnly Property phoneColumn() As DataColumn
            Get
                Return Me.columnphone
            End Get
        End Property

        Friend ReadOnly Property emailColumn() As DataColumn
            Get
                Return Me.columnemail
            End Get
        End Property

        Friend ReadOnly Property agentColumn() As DataColumn
            Get
                Return Me.columnagent
            End Get
        End Property

        Friend ReadOnly Property commentColumn() As DataColumn
            Get
                Return Me.columncomment
            End Get
        End Property

        ''' <summary>
        ''' Position-based typed access over Rows, in insertion order.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As BidderInfoRow
            Get
                Return CType(Me.Rows(index), BidderInfoRow)
            End Get
        End Property

        ''' <summary>
        ''' Adds a row built elsewhere. It must be detached and belong to this table, and its
        ''' bidderid must be set and unused.
        ''' </summary>
        Public Overloads Sub AddBidderInfoRow(ByVal row As BidderInfoRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Gets a typed row from NewRow, fills it through ItemArray, then adds it. Array positions
        ''' follow column ordinals, so parameter order must match InitClass. A value over MaxLength,
        ''' such as a six-character bidderid, throws during the ItemArray assignment before Add
        ''' runs. A duplicate bidderid throws ConstraintException from Add and leaves the row out of
        ''' the table.
        ''' </summary>
        Public Overloads Function AddBidderInfoRow(ByVal bidderid As String, ByVal lastname As String, ByVal firstname As String, ByVal fanname As String, ByVal address1 As String, ByVal address2 As String, ByVal city As String, ByVal state As String, ByVal zip As String, ByVal country As String, ByVal phone As String, ByVal email As String, ByVal agent As String, ByVal comment As String) As BidderInfoRow
            Dim rowBidderInfoRow As BidderInfoRow = CType(Me.NewRow, BidderInfoRow)
            ' Sets every column in one step. Element 0 goes to bidderid, 1 to lastname, 2 to
            ' firstname and so on, so inserting or reordering a column in InitClass shifts every
            ' value here.
            rowBidderInfoRow.ItemArray = New Object() {bidderid, lastname, firstname, fanname, address1, address2, city, state, zip, country, phone, email, agent, comment}
            Me.Rows.Add(rowBidderInfoRow)
            Return rowBidderInfoRow
        End Function

        ''' <summary>
        ''' Iterates Rows. Each item is a BidderInfoRow, including Deleted ones.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Copies the schema, including the MaxLength limits and the key, then InitVars re-points
        ''' all fourteen cached columns at the clone's own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As BidderInfoDataTable = CType(MyBase.Clone, BidderInfoDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New BidderInfoDataTable
        End Function

        ''' <summary>
        ''' Each lookup must use the exact name from InitClass. A missing name leaves that field
        ''' Nothing and its row property then fails.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnbidderid = Me.Columns("bidderid")
            Me.columnlastname = Me.Columns("lastname")
            Me.columnfirstname = Me.Columns("firstname")
            Me.columnfanname = Me.Columns("fanname")
            Me.columnaddress1 = Me.Columns("address1")
            Me.columnaddress2 = Me.Columns("address2")
            Me.columncity = Me.Columns("city")
            Me.columnstate = Me.Columns("state")
            Me.columnzip = Me.Columns("zip")
            Me.columncountry = Me.Columns("country")
            Me.columnphone = Me.Columns("phone")
            Me.columnemail = Me.Columns("email")
            Me.columnagent = Me.Columns("agent")
            Me.columncomment = Me.Columns("comment")
        End Sub

        ''' <summary>
        ''' Column order here, bidderid, lastname, firstname, fanname, address1, address2, city,
        ''' state, zip, country, phone, email, agent, comment, fixes the ItemArray layout used by
        ''' AddBidderInfoRow.
        ''' </summary>
        Private Sub InitClass()
            Me.columnbidderid = New DataColumn("bidderid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnbidderid)
            Me.columnlastname = New DataColumn("lastname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnlastname)
            Me.columnfirstname = New DataColumn("firstname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfirstname)
            Me.columnfanname = New DataColumn("fanname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfanname)
            Me.columnaddress1 = New DataColumn("address1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnaddress1)
            Me.columnaddress2 = New DataColumn("address2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnaddress2)
            Me.columncity = New DataColumn("city", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncity)
            Me.columnstate = New DataColumn("state", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnstate)
            Me.columnzip = New DataColumn("zip", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnzip)
            Me.columncountry = New DataColumn("country", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncountry)
            Me.columnphone = New DataColumn("phone", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnphone)
            Me.columnemail = New DataColumn("email", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnemail)
            Me.columnagent = New DataColumn("agent", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnagent)
            Me.columncomment = New DataColumn("comment", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncomment)
            ' Makes bidderid the primary key: required and unique. Only bidderid is constrained;
            ' every other column may be DBNull or repeat.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnbidderid}, True))
            Me.columnbidderid.AllowDBNull = False
            Me.columnbidderid.Unique = True
            ' Limits are in characters and checked on every assignment: "AB123" fits bidderid,
            ' "AB1234" throws ArgumentException. The other limits range from 10 for zip to 60 for
            ' comment.
            Me.columnbidderid.MaxLength = 5
            Me.columnlastname.MaxLength = 40
            Me.columnfirstname.MaxLength = 40
            Me.columnfanname.MaxLength = 40
            Me.columnaddress1.MaxLength = 50
            Me.columnaddress2.MaxLength = 50
            Me.columncity.MaxLength = 30
            Me.columnstate.MaxLength = 20
            Me.columnzip.MaxLength = 10
            Me.columncountry.MaxLength = 20
            Me.columnphone.MaxLength = 20
            Me.columnemail.MaxLength = 40
            Me.columnagent.MaxLength = 40
            Me.columncomment.MaxLength = 60
        End Sub

        ''' <summary>
        ''' Detached typed row with every column DBNull. After bidderid is set, the other columns
        ''' can stay DBNull when the row is added.
        ''' </summary>
        Public Function NewBidderInfoRow() As BidderInfoRow
            Return CType(Me.NewRow, BidderInfoRow)
        End Function

        ''' <summary>
        ''' Single source of BidderInfoRow instances for this table.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New BidderInfoRow(builder)
        End Function

        ''' <summary>
        ''' Lets row arrays created by the base table, as for Select, be BidderInfoRow arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(BidderInfoRow)
        End Function

        ''' <summary>
        ''' Base RowChanged runs first, then the typed event with the cast row.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BidderInfoRowChanged(Me, New BidderInfoRowChangeEvent(CType(e.Row, BidderInfoRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before an add or change takes effect. An exception from a handler propagates to
        ''' the code making the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BidderInfoRowChanging(Me, New BidderInfoRowChangeEvent(CType(e.Row, BidderInfoRow), e.Action))
        End Sub

        ''' <summary>
        ''' Row is marked Deleted by now, so only original values can be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BidderInfoRowDeleted(Me, New BidderInfoRowChangeEvent(CType(e.Row, BidderInfoRow), e.Action))
        End Sub

        ''' <summary>
        ''' Last point where handlers can read a row's current values before deletion.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BidderInfoRowDeleting(Me, New BidderInfoRowChangeEvent(CType(e.Row, BidderInfoRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row outright instead of marking it Deleted.
        ''' </summary>
        Public Sub RemoveBidderInfoRow(ByVal row As BidderInfoRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for BidderInfoDataTable. Each of the fourteen properties maps one column, and only
    ''' lastname and firstname get null test and set helpers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderInfoRow
        Inherits DataRow

        ''' <summary>
        ''' Owning table, cast once in the constructor.
        ''' </summary>
        Private tableBidderInfo As BidderInfoDataTable

        ''' <summary>
        ''' Reached only through BidderInfoDataTable.NewRowFromBuilder, so the Table cast always
        ''' succeeds.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableBidderInfo = CType(Me.Table, BidderInfoDataTable)
        End Sub

        ''' <summary>
        ''' Key column. Once the row is added it is never DBNull, so no StrongTypingException
        ''' wrapping is needed. An assignment longer than 5 characters throws ArgumentException.
        ''' </summary>
        Public Property bidderid() As String
            Get
                Return CType(Me(Me.tableBidderInfo.bidderidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderInfo.bidderidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' A DBNull lastname fails the cast and surfaces as StrongTypingException. IslastnameNull
        ''' lets callers check first.
        ''' </summary>
        Public Property lastname() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderInfo.lastnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderInfo.lastnameColumn) = Value
            End Set
        End Property

        Public Property firstname() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderInfo.firstnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderInfo.firstnameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' fanname may be DBNull, and no IsfannameNull exists, so reading an unset value throws
        ''' StrongTypingException.
        ''' </summary>
        Public Property fanname() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderInfo.fannameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderInfo.fannameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Reads and writes address1 with the same DBNull handling as the other optional columns.
        ''' Writes over 50 characters throw ArgumentException.
        ''' </summary>
        Public Property address1() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderInfo.address1Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderInfo.address1Column) = Value
            End Set
        End Property

        Public Property address2() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderInfo.address2Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderInfo.address2Column) = Value
            End Set
        End Property

        ''' <summary>
        ''' Writes over 30 characters throw ArgumentException from the column's MaxLength check.
        ''' </summary>
        Public Property city() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderInfo.cityColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderInfo.cityColumn) = Value
            End Set
        End Property

        Public Property state() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderInfo.stateColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderInfo.stateColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' zip is stored as a string limited to 10 characters, so values keep any leading zeros and
        ''' any letters they contain.
        ''' </summary>
        Public Property zip() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderInfo.zipColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderInfo.zipColumn) = Value
            End Set
        End Property

        Public Property country() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderInfo.countryColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderInfo.countryColumn) = Value
            End Set
        End Property

        Public Property phone() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderInfo.phoneColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderInfo.phoneColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Writes over 40 characters throw ArgumentException. A DBNull value reads as
        ''' StrongTypingException.
        ''' </summary>
        Public Property email() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderInfo.emailColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderInfo.emailColumn) = Value
            End Set
        End Property

        Public Property agent() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderInfo.agentColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderInfo.agentColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' comment has the longest limit in this table, 60 characters. Unset values throw
        ''' StrongTypingException on read.
        ''' </summary>
        Public Property comment() As String
            Get
                Try
                    Return CType(Me(Me.tableBidderInfo.commentColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderInfo.commentColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' True when lastname currently holds DBNull. Test it before reading lastname to avoid
        ''' StrongTypingException.
        ''' </summary>
        Public Function IslastnameNull() As Boolean
            Return Me.IsNull(Me.tableBidderInfo.lastnameColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull in lastname, allowed because only bidderid is required. The table's change
        ''' events fire as for any edit.
        ''' </summary>
        Public Sub SetlastnameNull()
            Me(Me.tableBidderInfo.lastnameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for firstname, the only other column on this row with one.
        ''' </summary>
        Public Function IsfirstnameNull() As Boolean
            Return Me.IsNull(Me.tableBidderInfo.firstnameColumn)
        End Function

        Public Sub SetfirstnameNull()
            Me(Me.tableBidderInfo.firstnameColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for BidderInfo typed events: the affected row and the action.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderInfoRowChangeEvent
        Inherits EventArgs

        Private eventRow As BidderInfoRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Stores the live row reference and the action without copying anything.
        ''' </summary>
        Public Sub New(ByVal row As BidderInfoRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As BidderInfoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed DataTable with one required Int32 column, piececnt, and no key. It has no Find method
    ''' and accepts any number of rows, duplicates included.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderPieceCntDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed row events wrapping BidderPieceCntRowChangeEvent, raised after the base events.
        ''' </summary>
        Public Event BidderPieceCntRowChanging As BidderPieceCntRowChangeEventHandler
        Public Event BidderPieceCntRowChanged As BidderPieceCntRowChangeEventHandler
        Public Event BidderPieceCntRowDeleting As BidderPieceCntRowChangeEventHandler
        Public Event BidderPieceCntRowDeleted As BidderPieceCntRowChangeEventHandler

        ''' <summary>
        ''' Cached reference to the only column, reset by InitVars after Clone.
        ''' </summary>
        Private columnpiececnt As DataColumn

        ''' <summary>
        ''' Creates "BidderPieceCnt" and its single column through InitClass.
        ''' </summary>
        Friend Sub New()
            MyBase.New("BidderPieceCnt")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies table-level settings only. The source must belong to a DataSet, and piececnt is
        ''' not created here.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString() <> table.DataSet.Locale.ToString() Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Number of rows in Rows, including Deleted ones not yet accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property piececntColumn() As DataColumn
            Get
                Return Me.columnpiececnt
            End Get
        End Property

        ''' <summary>
        ''' Typed positional access. The cast holds for all rows this table creates.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As BidderPieceCntRow
            Get
                Return CType(Me.Rows(index), BidderPieceCntRow)
            End Get
        End Property

        ''' <summary>
        ''' Only the required piececnt is checked on add: an unset value throws
        ''' NoNullAllowedException. Duplicate counts are allowed because nothing is unique.
        ''' </summary>
        Public Overloads Sub AddBidderPieceCntRow(ByVal row As BidderPieceCntRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Iterates all rows as BidderPieceCntRow objects.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Schema copy without rows, then InitVars rebinds piececnt to the clone's column.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As BidderPieceCntDataTable = CType(MyBase.Clone, BidderPieceCntDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New BidderPieceCntDataTable
        End Function

        ''' <summary>
        ''' Name lookup matching InitClass.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnpiececnt = Me.Columns("piececnt")
        End Sub

        ''' <summary>
        ''' Single Int32 column that rejects DBNull. With no key, rows can only be reached by
        ''' position or by enumeration.
        ''' </summary>
        Private Sub InitClass()
            Me.columnpiececnt = New DataColumn("piececnt", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnpiececnt)
            Me.columnpiececnt.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Returns a detached row whose piececnt is DBNull until set.
        ''' </summary>
        Public Function NewBidderPieceCntRow() As BidderPieceCntRow
            Return CType(Me.NewRow, BidderPieceCntRow)
        End Function

        ''' <summary>
        ''' Factory hook ensuring every row is a BidderPieceCntRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New BidderPieceCntRow(builder)
        End Function

        ''' <summary>
        ''' Lets base-allocated row arrays use the typed row class.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(BidderPieceCntRow)
        End Function

        ''' <summary>
        ''' Base handlers first, then the typed event.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BidderPieceCntRowChanged(Me, New BidderPieceCntRowChangeEvent(CType(e.Row, BidderPieceCntRow), e.Action))
        End Sub

        ''' <summary>
        ''' Pre-change event. A handler exception aborts the operation that raised it.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BidderPieceCntRowChanging(Me, New BidderPieceCntRowChangeEvent(CType(e.Row, BidderPieceCntRow), e.Action))
        End Sub

        ''' <summary>
        ''' Row is in Deleted state when this fires.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BidderPieceCntRowDeleted(Me, New BidderPieceCntRowChangeEvent(CType(e.Row, BidderPieceCntRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the row is marked Deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BidderPieceCntRowDeleting(Me, New BidderPieceCntRowChangeEvent(CType(e.Row, BidderPieceCntRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row from Rows entirely.
        ''' </summary>
        Public Sub RemoveBidderPieceCntRow(ByVal row As BidderPieceCntRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row exposing piececnt as Integer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderPieceCntRow
        Inherits DataRow

        ''' <summary>
        ''' Owning table, cast once.
        ''' </summary>
        Private tableBidderPieceCnt As BidderPieceCntDataTable

        ''' <summary>
        ''' Only built through the table's factory, so the cast is valid.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableBidderPieceCnt = CType(Me.Table, BidderPieceCntDataTable)
        End Sub

        ''' <summary>
        ''' No DBNull handling in the getter: reading an unset value on a detached row throws
        ''' InvalidCastException. Values outside the Integer range cannot be stored, since the
        ''' column is Int32.
        ''' </summary>
        Public Property piececnt() As Integer
            Get
                Return CType(Me(Me.tableBidderPieceCnt.piececntColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableBidderPieceCnt.piececntColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for BidderPieceCnt events.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderPieceCntRowChangeEvent
        Inherits EventArgs

        Private eventRow As BidderPieceCntRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Keeps the row and action exactly as the table passed them.
        ''' </summary>
        Public Sub New(ByVal row As BidderPieceCntRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As BidderPieceCntRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed DataTable of yesnoid and yesnodesc strings keyed on yesnoid, with an AddYesNoRow
    ''' overload that builds a row from two values.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class YesNoDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed row events, raised after the base ones by the On* overrides.
        ''' </summary>
        Public Event YesNoRowChanging As YesNoRowChangeEventHandler
        Public Event YesNoRowChanged As YesNoRowChangeEventHandler
        Public Event YesNoRowDeleting As YesNoRowChangeEventHandler
        Public Event YesNoRowDeleted As YesNoRowChangeEventHandler

        ''' <summary>
        ''' Cached key column.
        ''' </summary>
        Private columnyesnoid As DataColumn

        Private columnyesnodesc As DataColumn

        ''' <summary>
        ''' Creates the table named "YesNo" and builds its columns and key.
        ''' </summary>
        Friend Sub New()
            MyBase.New("YesNo")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Settings-only copy. The columns arrive later and need InitVars, and a source without a
        ''' DataSet throws.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' Case sensitivity decides whether yesnoid values differing only in case collide under
            ' the key.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString() <> table.DataSet.Locale.ToString() Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Counts rows in Rows, Deleted ones included.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property yesnoidColumn() As DataColumn
            Get
                Return Me.columnyesnoid
            End Get
        End Property

        Friend ReadOnly Property yesnodescColumn() As DataColumn
            Get
                Return Me.columnyesnodesc
            End Get
        End Property

        ''' <summary>
        ''' Position-based typed access.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As YesNoRow
            Get
                Return CType(Me.Rows(index), YesNoRow)
            End Get
        End Property

        ''' <summary>
        ''' Adds a prepared row. A repeated or unset yesnoid is rejected.
        ''' </summary>
        Public Overloads Sub AddYesNoRow(ByVal row As YesNoRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' NewRow, fill by ItemArray with yesnoid at ordinal 0 and yesnodesc at ordinal 1, then
        ''' Rows.Add. A duplicate yesnoid throws ConstraintException and the new row is not added.
        ''' </summary>
        Public Overloads Function AddYesNoRow(ByVal yesnoid As String, ByVal yesnodesc As String) As YesNoRow
            Dim rowYesNoRow As YesNoRow = CType(Me.NewRow, YesNoRow)
            rowYesNoRow.ItemArray = New Object() {yesnoid, yesnodesc}
            Me.Rows.Add(rowYesNoRow)
            Return rowYesNoRow
        End Function

        ''' <summary>
        ''' Enumerates Rows as YesNoRow instances.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Schema copy with rebound column fields.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As YesNoDataTable = CType(MyBase.Clone, YesNoDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New YesNoDataTable
        End Function

        ''' <summary>
        ''' Rebinds both fields by the names InitClass uses.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnyesnoid = Me.Columns("yesnoid")
            Me.columnyesnodesc = Me.Columns("yesnodesc")
        End Sub

        ''' <summary>
        ''' yesnoid is added first, so ItemArray position 0 is always the key.
        ''' </summary>
        Private Sub InitClass()
            Me.columnyesnoid = New DataColumn("yesnoid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnyesnoid)
            Me.columnyesnodesc = New DataColumn("yesnodesc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnyesnodesc)
            ' Primary key on yesnoid: unique and non-null.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnyesnoid}, True))
            Me.columnyesnoid.AllowDBNull = False
            Me.columnyesnoid.Unique = True
        End Sub

        ''' <summary>
        ''' Detached row with both columns DBNull.
        ''' </summary>
        Public Function NewYesNoRow() As YesNoRow
            Return CType(Me.NewRow, YesNoRow)
        End Function

        ''' <summary>
        ''' Factory hook for YesNoRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New YesNoRow(builder)
        End Function

        ''' <summary>
        ''' Typed row arrays for base-created arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(YesNoRow)
        End Function

        ''' <summary>
        ''' Base first, then typed RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent YesNoRowChanged(Me, New YesNoRowChangeEvent(CType(e.Row, YesNoRow), e.Action))
        End Sub

        ''' <summary>
        ''' Pre-change event. Exceptions from handlers propagate to the caller.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent YesNoRowChanging(Me, New YesNoRowChangeEvent(CType(e.Row, YesNoRow), e.Action))
        End Sub

        ''' <summary>
        ''' Row already in Deleted state.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent YesNoRowDeleted(Me, New YesNoRowChangeEvent(CType(e.Row, YesNoRow), e.Action))
        End Sub

        ''' <summary>
        ''' Current values are still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent YesNoRowDeleting(Me, New YesNoRowChangeEvent(CType(e.Row, YesNoRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes rather than marks for deletion.
        ''' </summary>
        Public Sub RemoveYesNoRow(ByVal row As YesNoRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for YesNoDataTable.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class YesNoRow
        Inherits DataRow

        ''' <summary>
        ''' Owning table, cast once.
        ''' </summary>
        Private tableYesNo As YesNoDataTable

        ''' <summary>
        ''' Built only through YesNoDataTable.NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableYesNo = CType(Me.Table, YesNoDataTable)
        End Sub

        ''' <summary>
        ''' Key column. The getter has no DBNull handling because added rows always have a value.
        ''' </summary>
        Public Property yesnoid() As String
            Get
                Return CType(Me(Me.tableYesNo.yesnoidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableYesNo.yesnoidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' yesnodesc may be DBNull, and reading it then throws StrongTypingException. There is no
        ''' null helper for it.
        ''' </summary>
        Public Property yesnodesc() As String
            Get
                Try
                    Return CType(Me(Me.tableYesNo.yesnodescColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableYesNo.yesnodescColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for YesNo typed events.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class YesNoRowChangeEvent
        Inherits EventArgs

        Private eventRow As YesNoRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Stores the live row and the action.
        ''' </summary>
        Public Sub New(ByVal row As YesNoRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As YesNoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed DataTable for configuration rows keyed on an Int32 configid. It has 23 columns of
    ''' string, Int32, Decimal, Single and Boolean types, and every column except lock_key rejects
    ''' DBNull.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtshowConfigDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed row events wrapping ArtshowConfigRowChangeEvent, raised after the base events.
        ''' </summary>
        Public Event ArtshowConfigRowChanging As ArtshowConfigRowChangeEventHandler
        Public Event ArtshowConfigRowChanged As ArtshowConfigRowChangeEventHandler
        Public Event ArtshowConfigRowDeleting As ArtshowConfigRowChangeEventHandler
        Public Event ArtshowConfigRowDeleted As ArtshowConfigRowChangeEventHandler

        ''' <summary>
        ''' Cached key column, an Int32 unlike the string keys of the other tables here.
        ''' </summary>
        Private columnconfigid As DataColumn

        ''' <summary>
        ''' Only column in this table that allows DBNull, hence the only one with null helpers on
        ''' the row.
        ''' </summary>
        Private columnlock_key As DataColumn

        Private columnconname As DataColumn

        Private columnnumbids As DataColumn

        Private columnnumprtcontrol As DataColumn

        Private columnnumprtreceipt As DataColumn

        ''' <summary>
        ''' First of five Decimal columns, panelfee through alleyfee. Decimal keeps base-ten amounts
        ''' exact.
        ''' </summary>
        Private columnpanelfee As DataColumn

        Private columntablefee As DataColumn

        Private columnmailinfee As DataColumn

        Private columnprintfee As DataColumn

        Private columnalleyfee As DataColumn

        ''' <summary>
        ''' First of three Single columns: taxrate, commission and pscommission. Single is binary
        ''' floating point, so a value such as 0.07 is held only approximately.
        ''' </summary>
        Private columntaxrate As DataColumn

        Private columncommission As DataColumn

        Private columnpscommission As DataColumn

        ''' <summary>
        ''' First of nine Boolean columns, showmedium through allowdelpiece, all required.
        ''' </summary>
        Private columnshowmedium As DataColumn

        Private columnshowprtinfo As DataColumn

        Private columnshowquicksale As DataColumn

        Private columnshowafterauction As DataColumn

        Private columnshowprintshop As DataColumn

        Private columnshowartistalley As DataColumn

        Private columnallowdelartist As DataColumn

        Private columnallowdelpayment As DataColumn

        Private columnallowdelpiece As DataColumn

        ''' <summary>
        ''' Creates "ArtshowConfig" and all 23 columns, the key and the null rules through
        ''' InitClass.
        ''' </summary>
        Friend Sub New()
            MyBase.New("ArtshowConfig")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Table-level settings only. The 23 columns and their rules are not created here.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' Copied only when the source overrides its DataSet's value, leaving the setting
            ' inherited otherwise.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString() <> table.DataSet.Locale.ToString() Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Counts rows in Rows, including Deleted ones not yet accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor used by ArtshowConfigRow.configid.
        ''' </summary>
        Friend ReadOnly Property configidColumn() As DataColumn
            Get
                Return Me.columnconfigid
            End Get
        End Property

        Friend ReadOnly Property lock_keyColumn() As DataColumn
            Get
                Return Me.columnlock_key
            End Get
        End Property

        Friend ReadOnly Property connameColumn() As DataColumn
            Get
                Return Me.columnconname
            End Get
        End Property

        Friend ReadOnly Property numbidsColumn() As DataColumn
            Get
                Return Me.columnnumbids
            End Get
        End Property

        Friend ReadOnly Property numprtcontrolColumn() As DataColumn
            Get
                Return Me.columnnumprtcontrol
            End Get
        End Property

        Friend ReadOnly Property numprtreceiptColumn() As DataColumn
            Get
                Return Me.columnnumprtreceipt
            End Get
        End Property

        Friend ReadOnly Property panelfeeColumn() As DataColumn
            Get
                Return Me.columnpanelfee
            End Get
        End Property

        Friend ReadOnly Property tablefeeColumn() As DataColumn
            Get
                Return Me.columntablefee
            End Get
        End Property

        Friend ReadOnly Property mailinfeeColumn() As DataColumn
            Get
                Return Me.columnmailinfee
            End Get
        End Property

        Friend ReadOnly Property printfeeColumn() As DataColumn
            Get
                Return Me.columnprintfee
            End Get
        End Property

        Friend ReadOnly Property alleyfeeColumn() As DataColumn
            Get
                Return Me.columnalleyfee
            End Get
        End Property

        Friend ReadOnly Property taxrateColumn() As DataColumn
            Get
                Return Me.columntaxrate
            End Get
        End Property

        Friend ReadOnly Property commissionColumn() As DataColumn
            Get
                Return Me.columncommission
            End Get
        End Property

        Friend ReadOnly Property pscommissionColumn() As DataColumn
            Get
                Return Me.columnpscommission
            End Get
        End Property

        Friend ReadOnly Property showmediumColumn() As DataColumn
            Get
                Return Me.columnshowmedium
            End Get
        End Property

        Friend ReadOnly Property showprtinfoColumn() As DataColumn
            Get
                Return Me.columnshowprtinfo
            End Get
        End Property

        Friend ReadOnly Property showquicksaleColumn() As DataColumn
            Get
                Return Me.columnshowquicksale
            End Get
        End Property

        Friend ReadOnly Property showafterauctionColumn() As DataColumn
            Get
                Return Me.columnshowafterauction
            End Get
        End Property

        Friend ReadOnly Property showprintshopColumn() As DataColumn
            Get
                Return Me.columnshowprintshop
            End Get
        End Property

        Friend ReadOnly Property showartistalleyColumn() As DataColumn
            Get
                Return Me.columnshowartistalley
            End Get
        End Property

        Friend ReadOnly Property allowdelartistColumn() As DataColumn
            Get
                Return Me.columnallowdelartist
            End Get
        End Property

        Friend ReadOnly Property allowdelpaymentColumn() As DataColumn
            Get
                Return Me.columnallowdelpayment
            End Get
        End Property

        Friend ReadOnly Property allowdelpieceColumn() As DataColumn
            Get
                Return Me.columnallowdelpiece
            End Get
        End Property

        ''' <summary>
        ''' Positional typed access. Nothing in the table limits how many configuration rows it
        ''' holds.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtshowConfigRow
            Get
                Return CType(Me.Rows(index), ArtshowConfigRow)
            End Get
        End Property

        ''' <summary>
        ''' Every column except lock_key must be set before this call, or Rows.Add throws
        ''' NoNullAllowedException naming the first unset column. A repeated configid throws
        ''' ConstraintException.
        ''' </summary>
        Public Overloads Sub AddArtshowConfigRow(ByVal row As ArtshowConfigRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates all rows as ArtshowConfigRow.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Schema-only copy. InitVars then rebinds all 23 cached columns to the clone.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ArtshowConfigDataTable = CType(MyBase.Clone, ArtshowConfigDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtshowConfigDataTable
        End Function

        ''' <summary>
        ''' Must list every column InitClass creates, under the same names. An omitted or misspelled
        ''' one leaves its field Nothing after Clone.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnconfigid = Me.Columns("configid")
            Me.columnlock_key = Me.Columns("lock_key")
            Me.columnconname = Me.Columns("conname")
            Me.columnnumbids = Me.Columns("numbids")
            Me.columnnumprtcontrol = Me.Columns("numprtcontrol")
            Me.columnnumprtreceipt = Me.Columns("numprtreceipt")
            Me.columnpanelfee = Me.Columns("panelfee")
            Me.columntablefee = Me.Columns("tablefee")
            Me.columnmailinfee = Me.Columns("mailinfee")
            Me.columnprintfee = Me.Columns("printfee")
            Me.columnalleyfee = Me.Columns("alleyfee")
            Me.columntaxrate = Me.Columns("taxrate")
            Me.columncommission = Me.Columns("commission")
            Me.columnpscommission = Me.Columns("pscommission")
            Me.columnshowmedium = Me.Columns("showmedium")
            Me.columnshowprtinfo = Me.Columns("showprtinfo")
            Me.columnshowquicksale = Me.Columns("showquicksale")
            Me.columnshowafterauction = Me.Columns("showafterauction")
            Me.columnshowprintshop = Me.Columns("showprintshop")
            Me.columnshowartistalley = Me.Columns("showartistalley")
            Me.columnallowdelartist = Me.Columns("allowdelartist")
            Me.columnallowdelpayment = Me.Columns("allowdelpayment")
            Me.columnallowdelpiece = Me.Columns("allowdelpiece")
        End Sub

        ''' <summary>
        ''' Defines the column types and order. A new row's Boolean columns start as DBNull, not
        ''' False, because no DefaultValue is set.
        ''' </summary>
        Private Sub InitClass()
            Me.columnconfigid = New DataColumn("configid", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnconfigid)
            Me.columnlock_key = New DataColumn("lock_key", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnlock_key)
            Me.columnconname = New DataColumn("conname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnconname)
            Me.columnnumbids = New DataColumn("numbids", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnnumbids)
            Me.columnnumprtcontrol = New DataColumn("numprtcontrol", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnnumprtcontrol)
            Me.columnnumprtreceipt = New DataColumn("numprtreceipt", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnnumprtreceipt)
            Me.columnpanelfee = New DataColumn("panelfee", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnpanelfee)
            Me.columntablefee = New DataColumn("tablefee", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columntablefee)
            Me.columnmailinfee = New DataColumn("mailinfee", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnmailinfee)
            Me.columnprintfee = New DataColumn("printfee", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnprintfee)
            Me.columnalleyfee = New DataColumn("alleyfee", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnalleyfee)
            Me.columntaxrate = New DataColumn("taxrate", GetType(System.Single), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columntaxrate)
            Me.columncommission = New DataColumn("commission", GetType(System.Single), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncommission)
            Me.columnpscommission = New DataColumn("pscommission", GetType(System.Single), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnpscommission)
            Me.columnshowmedium = New DataColumn("showmedium", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnshowmedium)
            Me.columnshowprtinfo = New DataColumn("showprtinfo", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnshowprtinfo)
            Me.columnshowquicksale = New DataColumn("showquicksale", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnshowquicksale)
            Me.columnshowafterauction = New DataColumn("showafterauction", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnshowafterauction)
            Me.columnshowprintshop = New DataColumn("showprintshop", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnshowprintshop)
            Me.columnshowartistalley = New DataColumn("showartistalley", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnshowartistalley)
            Me.columnallowdelartist = New DataColumn("allowdelartist", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnallowdelartist)
            Me.columnallowdelpayment = New DataColumn("allowdelpayment", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnallowdelpayment)
            Me.columnallowdelpiece = New DataColumn("allowdelpiece", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnallowdelpiece)
            ' Makes configid the primary key: unique and non-null.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnconfigid}, True))
            Me.columnconfigid.AllowDBNull = False
            Me.columnconfigid.Unique = True
            ' lock_key is limited to 20 characters but, unlike the rest, may be DBNull.
            Me.columnlock_key.MaxLength = 20
            ' conname is required and limited to 40 characters, so both an unset value and a
            ' 41-character one are rejected.
            Me.columnconname.AllowDBNull = False
            Me.columnconname.MaxLength = 40
            ' From here on every remaining column is made required, so a row being added must
            ' carry all counts, fees, rates and flags.
            Me.columnnumbids.AllowDBNull = False
            Me.columnnumprtcontrol.AllowDBNull = False
            Me.columnnumprtreceipt.AllowDBNull = False
            Me.columnpanelfee.AllowDBNull = False
            Me.columntablefee.AllowDBNull = False
            Me.columnmailinfee.AllowDBNull = False
            Me.columnprintfee.AllowDBNull = False
            Me.columnalleyfee.AllowDBNull = False
            Me.columntaxrate.AllowDBNull = False
            Me.columncommission.AllowDBNull = False
            Me.columnpscommission.AllowDBNull = False
            Me.columnshowmedium.AllowDBNull = False
            Me.columnshowprtinfo.AllowDBNull = False
            Me.columnshowquicksale.AllowDBNull = False
            Me.columnshowafterauction.AllowDBNull = False
            Me.columnshowprintshop.AllowDBNull = False
            Me.columnshowartistalley.AllowDBNull = False
            Me.columnallowdelartist.AllowDBNull = False
            Me.columnallowdelpayment.AllowDBNull = False
            Me.columnallowdelpiece.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Returns a detached row with all 23 columns DBNull. Set the 22 required ones before
        ''' adding it.
        ''' </summary>
        Public Function NewArtshowConfigRow() As ArtshowConfigRow
            Return CType(Me.NewRow, ArtshowConfigRow)
        End Function

        ''' <summary>
        ''' Factory hook that makes every row an ArtshowConfigRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtshowConfigRow(builder)
        End Function

        ''' <summary>
        ''' Keeps base-allocated row arrays typed.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtshowConfigRow)
        End Function

        ''' <summary>
        ''' Base handlers first, then the typed event with the cast row.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtshowConfigRowChanged(Me, New ArtshowConfigRowChangeEvent(CType(e.Row, ArtshowConfigRow), e.Action))
        End Sub

        ''' <summary>
        ''' Pre-change event. A handler exception stops the change from completing.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtshowConfigRowChanging(Me, New ArtshowConfigRowChangeEvent(CType(e.Row, ArtshowConfigRow), e.Action))
        End Sub

        ''' <summary>
        ''' Row is already Deleted when this fires.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtshowConfigRowDeleted(Me, New ArtshowConfigRowChangeEvent(CType(e.Row, ArtshowConfigRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised while the row's values can still be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtshowConfigRowDeleting(Me, New ArtshowConfigRowChangeEvent(CType(e.Row, ArtshowConfigRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row from Rows outright.
        ''' </summary>
        Public Sub RemoveArtshowConfigRow(ByVal row As ArtshowConfigRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for ArtshowConfigDataTable. Each property converts its column's boxed value to the
    ''' matching VB type, and only lock_key has null helpers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtshowConfigRow
        Inherits DataRow

        ''' <summary>
        ''' Owning table, cast once so properties reach the cached columns.
        ''' </summary>
        Private tableArtshowConfig As ArtshowConfigDataTable

        ''' <summary>
        ''' Created only via ArtshowConfigDataTable.NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtshowConfig = CType(Me.Table, ArtshowConfigDataTable)
        End Sub

        ''' <summary>
        ''' Integer key. An unset value on a detached row fails the cast with a plain
        ''' InvalidCastException.
        ''' </summary>
        Public Property configid() As Integer
            Get
                Return CType(Me(Me.tableArtshowConfig.configidColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtshowConfig.configidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' lock_key may be DBNull. The failed cast becomes StrongTypingException, so test
        ''' Islock_keyNull first.
        ''' </summary>
        Public Property lock_key() As String
            Get
                Try
                    Return CType(Me(Me.tableArtshowConfig.lock_keyColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtshowConfig.lock_keyColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Required column, so the getter has no Try. Writes over 40 characters throw
        ''' ArgumentException.
        ''' </summary>
        Public Property conname() As String
            Get
                Return CType(Me(Me.tableArtshowConfig.connameColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtshowConfig.connameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Plain Integer read. The column is required, so an added row always yields a number here.
        ''' </summary>
        Public Property numbids() As Integer
            Get
                Return CType(Me(Me.tableArtshowConfig.numbidsColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtshowConfig.numbidsColumn) = Value
            End Set
        End Property

        Public Property numprtcontrol() As Integer
            Get
                Return CType(Me(Me.tableArtshowConfig.numprtcontrolColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtshowConfig.numprtcontrolColumn) = Value
            End Set
        End Property

        Public Property numprtreceipt() As Integer
            Get
                Return CType(Me(Me.tableArtshowConfig.numprtreceiptColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtshowConfig.numprtreceiptColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Decimal read and write. The required column means an added row always holds an amount,
        ''' possibly zero.
        ''' </summary>
        Public Property panelfee() As Decimal
            Get
                Return CType(Me(Me.tableArtshowConfig.panelfeeColumn), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowConfig.panelfeeColumn) = Value
            End Set
        End Property

        Public Property tablefee() As Decimal
            Get
                Return CType(Me(Me.tableArtshowConfig.tablefeeColumn), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowConfig.tablefeeColumn) = Value
            End Set
        End Property

        Public Property mailinfee() As Decimal
            Get
                Return CType(Me(Me.tableArtshowConfig.mailinfeeColumn), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowConfig.mailinfeeColumn) = Value
            End Set
        End Property

        Public Property printfee() As Decimal
            Get
                Return CType(Me(Me.tableArtshowConfig.printfeeColumn), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowConfig.printfeeColumn) = Value
            End Set
        End Property

        Public Property alleyfee() As Decimal
            Get
                Return CType(Me(Me.tableArtshowConfig.alleyfeeColumn), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowConfig.alleyfeeColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Single read and write. Values round to single precision when stored.
        ''' </summary>
        Public Property taxrate() As Single
            Get
                Return CType(Me(Me.tableArtshowConfig.taxrateColumn), Single)
            End Get
            Set(ByVal Value As Single)
                Me(Me.tableArtshowConfig.taxrateColumn) = Value
            End Set
        End Property

        Public Property commission() As Single
            Get
                Return CType(Me(Me.tableArtshowConfig.commissionColumn), Single)
            End Get
            Set(ByVal Value As Single)
                Me(Me.tableArtshowConfig.commissionColumn) = Value
            End Set
        End Property

        Public Property pscommission() As Single
            Get
                Return CType(Me(Me.tableArtshowConfig.pscommissionColumn), Single)
            End Get
            Set(ByVal Value As Single)
                Me(Me.tableArtshowConfig.pscommissionColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Required Boolean. A detached row whose flag was never set throws InvalidCastException,
        ''' because the value is DBNull rather than False.
        ''' </summary>
        Public Property showmedium() As Boolean
            Get
                Return CType(Me(Me.tableArtshowConfig.showmediumColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtshowConfig.showmediumColumn) = Value
            End Set
        End Property

        Public Property showprtinfo() As Boolean
            Get
                Return CType(Me(Me.tableArtshowConfig.showprtinfoColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtshowConfig.showprtinfoColumn) = Value
            End Set
        End Property

        Public Property showquicksale() As Boolean
            Get
                Return CType(Me(Me.tableArtshowConfig.showquicksaleColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtshowConfig.showquicksaleColumn) = Value
            End Set
        End Property

        Public Property showafterauction() As Boolean
            Get
                Return CType(Me(Me.tableArtshowConfig.showafterauctionColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtshowConfig.showafterauctionColumn) = Value
            End Set
        End Property

        Public Property showprintshop() As Boolean
            Get
                Return CType(Me(Me.tableArtshowConfig.showprintshopColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtshowConfig.showprintshopColumn) = Value
            End Set
        End Property

        Public Property showartistalley() As Boolean
            Get
                Return CType(Me(Me.tableArtshowConfig.showartistalleyColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtshowConfig.showartistalleyColumn) = Value
            End Set
        End Property

        Public Property allowdelartist() As Boolean
            Get
                Return CType(Me(Me.tableArtshowConfig.allowdelartistColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtshowConfig.allowdelartistColumn) = Value
            End Set
        End Property

        Public Property allowdelpayment() As Boolean
            Get
                Return CType(Me(Me.tableArtshowConfig.allowdelpaymentColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtshowConfig.allowdelpaymentColumn) = Value
            End Set
        End Property

        Public Property allowdelpiece() As Boolean
            Get
                Return CType(Me(Me.tableArtshowConfig.allowdelpieceColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtshowConfig.allowdelpieceColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' True when lock_key holds DBNull, the one state in this row that can be missing once it
        ''' is in the table.
        ''' </summary>
        Public Function Islock_keyNull() As Boolean
            Return Me.IsNull(Me.tableArtshowConfig.lock_keyColumn)
        End Function

        ''' <summary>
        ''' Clears lock_key to DBNull, which the column allows.
        ''' </summary>
        Public Sub Setlock_keyNull()
            Me(Me.tableArtshowConfig.lock_keyColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for ArtshowConfig typed events.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtshowConfigRowChangeEvent
        Inherits EventArgs

        Private eventRow As ArtshowConfigRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Stores the live row and action as passed by the table.
        ''' </summary>
        Public Sub New(ByVal row As ArtshowConfigRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ArtshowConfigRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed DataTable of firstname, lastname, bidderid and an Int32 numpieces, with no key or
    ''' unique constraint. The same bidderid can appear on several rows, and no Find method exists.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class UncollectedBuyersDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed row events, raised after the base events.
        ''' </summary>
        Public Event UncollectedBuyersRowChanging As UncollectedBuyersRowChangeEventHandler
        Public Event UncollectedBuyersRowChanged As UncollectedBuyersRowChangeEventHandler
        Public Event UncollectedBuyersRowDeleting As UncollectedBuyersRowChangeEventHandler
        Public Event UncollectedBuyersRowDeleted As UncollectedBuyersRowChangeEventHandler

        ''' <summary>
        ''' Cached columns. Their order here differs from BidderInfo, with bidderid in third place.
        ''' </summary>
        Private columnfirstname As DataColumn

        Private columnlastname As DataColumn

        Private columnbidderid As DataColumn

        Private columnnumpieces As DataColumn

        ''' <summary>
        ''' Creates "UncollectedBuyers" and its four columns.
        ''' </summary>
        Friend Sub New()
            MyBase.New("UncollectedBuyers")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies settings only, and requires the source to belong to a DataSet.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString() <> table.DataSet.Locale.ToString() Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Counts all rows in Rows, Deleted ones included.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property firstnameColumn() As DataColumn
            Get
                Return Me.columnfirstname
            End Get
        End Property

        Friend ReadOnly Property lastnameColumn() As DataColumn
            Get
                Return Me.columnlastname
            End Get
        End Property

        Friend ReadOnly Property bidderidColumn() As DataColumn
            Get
                Return Me.columnbidderid
            End Get
        End Property

        Friend ReadOnly Property numpiecesColumn() As DataColumn
            Get
                Return Me.columnnumpieces
            End Get
        End Property

        ''' <summary>
        ''' Positional typed access. Without a key, this or enumeration is the only way to reach a
        ''' row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As UncollectedBuyersRow
            Get
                Return CType(Me.Rows(index), UncollectedBuyersRow)
            End Get
        End Property

        ''' <summary>
        ''' Checks only that bidderid and numpieces are set. Duplicates of any column are allowed.
        ''' </summary>
        Public Overloads Sub AddUncollectedBuyersRow(ByVal row As UncollectedBuyersRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Iterates all rows as UncollectedBuyersRow.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Schema copy with the four column fields rebound by name.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As UncollectedBuyersDataTable = CType(MyBase.Clone, UncollectedBuyersDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New UncollectedBuyersDataTable
        End Function

        ''' <summary>
        ''' Lookups must keep the names used in InitClass.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnfirstname = Me.Columns("firstname")
            Me.columnlastname = Me.Columns("lastname")
            Me.columnbidderid = Me.Columns("bidderid")
            Me.columnnumpieces = Me.Columns("numpieces")
        End Sub

        ''' <summary>
        ''' Ordinals are firstname 0, lastname 1, bidderid 2, numpieces 3. Positional code must not
        ''' assume bidderid comes first as it does in BidderInfo.
        ''' </summary>
        Private Sub InitClass()
            Me.columnfirstname = New DataColumn("firstname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfirstname)
            Me.columnlastname = New DataColumn("lastname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnlastname)
            Me.columnbidderid = New DataColumn("bidderid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnbidderid)
            Me.columnnumpieces = New DataColumn("numpieces", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnnumpieces)
            ' Only these two columns are required. No uniqueness is enforced on bidderid.
            Me.columnbidderid.AllowDBNull = False
            Me.columnnumpieces.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Detached row with all four columns DBNull.
        ''' </summary>
        Public Function NewUncollectedBuyersRow() As UncollectedBuyersRow
            Return CType(Me.NewRow, UncollectedBuyersRow)
        End Function

        ''' <summary>
        ''' Factory hook for typed rows.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New UncollectedBuyersRow(builder)
        End Function

        ''' <summary>
        ''' Typed arrays for base-allocated row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(UncollectedBuyersRow)
        End Function

        ''' <summary>
        ''' Base first, then typed RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent UncollectedBuyersRowChanged(Me, New UncollectedBuyersRowChangeEvent(CType(e.Row, UncollectedBuyersRow), e.Action))
        End Sub

        ''' <summary>
        ''' Pre-change event. Handler exceptions propagate.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent UncollectedBuyersRowChanging(Me, New UncollectedBuyersRowChangeEvent(CType(e.Row, UncollectedBuyersRow), e.Action))
        End Sub

        ''' <summary>
        ''' Row already marked Deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent UncollectedBuyersRowDeleted(Me, New UncollectedBuyersRowChangeEvent(CType(e.Row, UncollectedBuyersRow), e.Action))
        End Sub

        ''' <summary>
        ''' Values still readable before deletion.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent UncollectedBuyersRowDeleting(Me, New UncollectedBuyersRowChangeEvent(CType(e.Row, UncollectedBuyersRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row from the collection.
        ''' </summary>
        Public Sub RemoveUncollectedBuyersRow(ByVal row As UncollectedBuyersRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for UncollectedBuyersDataTable.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class UncollectedBuyersRow
        Inherits DataRow

        ''' <summary>
        ''' Owning table, cast once.
        ''' </summary>
        Private tableUncollectedBuyers As UncollectedBuyersDataTable

        ''' <summary>
        ''' Built only through the table's factory hook.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableUncollectedBuyers = CType(Me.Table, UncollectedBuyersDataTable)
        End Sub

        ''' <summary>
        ''' Optional column. DBNull surfaces as StrongTypingException, and no null helper exists.
        ''' </summary>
        Public Property firstname() As String
            Get
                Try
                    Return CType(Me(Me.tableUncollectedBuyers.firstnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableUncollectedBuyers.firstnameColumn) = Value
            End Set
        End Property

        Public Property lastname() As String
            Get
                Try
                    Return CType(Me(Me.tableUncollectedBuyers.lastnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableUncollectedBuyers.lastnameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Required column, read without DBNull handling once the row is added.
        ''' </summary>
        Public Property bidderid() As String
            Get
                Return CType(Me(Me.tableUncollectedBuyers.bidderidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableUncollectedBuyers.bidderidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Required Int32. An unset detached value fails the cast with InvalidCastException.
        ''' </summary>
        Public Property numpieces() As Integer
            Get
                Return CType(Me(Me.tableUncollectedBuyers.numpiecesColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableUncollectedBuyers.numpiecesColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for UncollectedBuyers events.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class UncollectedBuyersRowChangeEvent
        Inherits EventArgs

        Private eventRow As UncollectedBuyersRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Keeps the row and action unchanged.
        ''' </summary>
        Public Sub New(ByVal row As UncollectedBuyersRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As UncollectedBuyersRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed DataTable of payment rows keyed on an auto-numbered, read-only paymentid. Buyer,
    ''' amount, type, pieces, received time and teller are all optional.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BuyerPaymentsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed row events, raised after the base events.
        ''' </summary>
        Public Event BuyerPaymentsRowChanging As BuyerPaymentsRowChangeEventHandler
        Public Event BuyerPaymentsRowChanged As BuyerPaymentsRowChangeEventHandler
        Public Event BuyerPaymentsRowDeleting As BuyerPaymentsRowChangeEventHandler
        Public Event BuyerPaymentsRowDeleted As BuyerPaymentsRowChangeEventHandler

        ''' <summary>
        ''' Cached key column. InitClass makes it auto-incrementing and read-only.
        ''' </summary>
        Private columnpaymentid As DataColumn

        Private columnbuyerid As DataColumn

        Private columnfirstname As DataColumn

        Private columnlastname As DataColumn

        Private columnamount As DataColumn

        Private columntype As DataColumn

        Private columnpieces As DataColumn

        ''' <summary>
        ''' DateTime column read by the received property.
        ''' </summary>
        Private columnreceived As DataColumn

        Private columnteller As DataColumn

        ''' <summary>
        ''' Creates "BuyerPayments" with its nine columns and the auto-number key.
        ''' </summary>
        Friend Sub New()
            MyBase.New("BuyerPayments")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Settings-only copy. The auto-increment setup lives in InitClass and is not applied here.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString() <> table.DataSet.Locale.ToString() Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Includes rows marked Deleted but not yet accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property paymentidColumn() As DataColumn
            Get
                Return Me.columnpaymentid
            End Get
        End Property

        Friend ReadOnly Property buyeridColumn() As DataColumn
            Get
                Return Me.columnbuyerid
            End Get
        End Property

        Friend ReadOnly Property firstnameColumn() As DataColumn
            Get
                Return Me.columnfirstname
            End Get
        End Property

        Friend ReadOnly Property lastnameColumn() As DataColumn
            Get
                Return Me.columnlastname
            End Get
        End Property

        Friend ReadOnly Property amountColumn() As DataColumn
            Get
                Return Me.columnamount
            End Get
        End Property

        Friend ReadOnly Property typeColumn() As DataColumn
            Get
                Return Me.columntype
            End Get
        End Property

        Friend ReadOnly Property piecesColumn() As DataColumn
            Get
                Return Me.columnpieces
            End Get
        End Property

        Friend ReadOnly Property receivedColumn() As DataColumn
            Get
                Return Me.columnreceived
            End Get
        End Property

        Friend ReadOnly Property tellerColumn() As DataColumn
            Get
                Return Me.columnteller
            End Get
        End Property

        ''' <summary>
        ''' Position-based typed access in insertion order.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As BuyerPaymentsRow
            Get
                Return CType(Me.Rows(index), BuyerPaymentsRow)
            End Get
        End Property

        ''' <summary>
        ''' paymentid is filled in automatically by NewRow, so callers never set it. Adding the row
        ''' then only checks the key stays unique.
        ''' </summary>
        Public Overloads Sub AddBuyerPaymentsRow(ByVal row As BuyerPaymentsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows as BuyerPaymentsRow.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Schema copy, including the auto-increment settings, then InitVars rebinds the nine
        ''' cached columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As BuyerPaymentsDataTable = CType(MyBase.Clone, BuyerPaymentsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New BuyerPaymentsDataTable
        End Function

        ''' <summary>
        ''' Lookups must match InitClass names exactly.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnpaymentid = Me.Columns("paymentid")
            Me.columnbuyerid = Me.Columns("buyerid")
            Me.columnfirstname = Me.Columns("firstname")
            Me.columnlastname = Me.Columns("lastname")
            Me.columnamount = Me.Columns("amount")
            Me.columntype = Me.Columns("type")
            Me.columnpieces = Me.Columns("pieces")
            Me.columnreceived = Me.Columns("received")
            Me.columnteller = Me.Columns("teller")
        End Sub

        ''' <summary>
        ''' Ordinals run paymentid, buyerid, firstname, lastname, amount, type, pieces, received,
        ''' teller.
        ''' </summary>
        Private Sub InitClass()
            Me.columnpaymentid = New DataColumn("paymentid", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnpaymentid)
            Me.columnbuyerid = New DataColumn("buyerid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnbuyerid)
            Me.columnfirstname = New DataColumn("firstname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfirstname)
            Me.columnlastname = New DataColumn("lastname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnlastname)
            Me.columnamount = New DataColumn("amount", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnamount)
            Me.columntype = New DataColumn("type", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columntype)
            Me.columnpieces = New DataColumn("pieces", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnpieces)
            Me.columnreceived = New DataColumn("received", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnreceived)
            Me.columnteller = New DataColumn("teller", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnteller)
            ' Makes paymentid the primary key.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnpaymentid}, True))
            ' Seed -1 and step -1 number new rows -1, -2, -3 and so on, so locally added rows
            ' never take a positive key already present in the table.
            Me.columnpaymentid.AutoIncrement = True
            Me.columnpaymentid.AutoIncrementSeed = -1
            Me.columnpaymentid.AutoIncrementStep = -1
            Me.columnpaymentid.AllowDBNull = False
            ' Read-only column: once a row is in the table, assigning paymentid throws
            ' ReadOnlyException.
            Me.columnpaymentid.ReadOnly = True
            Me.columnpaymentid.Unique = True
            ' buyerid gets the same 5-character limit as BidderInfo.bidderid. pieces allows up to
            ' 500 characters and teller only 7, and longer writes throw ArgumentException.
            Me.columnbuyerid.MaxLength = 5
            Me.columntype.MaxLength = 20
            Me.columnpieces.MaxLength = 500
            Me.columnteller.MaxLength = 7
        End Sub

        ''' <summary>
        ''' The new row already carries the next negative paymentid. Its other columns are DBNull.
        ''' </summary>
        Public Function NewBuyerPaymentsRow() As BuyerPaymentsRow
            Return CType(Me.NewRow, BuyerPaymentsRow)
        End Function

        ''' <summary>
        ''' Factory hook for BuyerPaymentsRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New BuyerPaymentsRow(builder)
        End Function

        ''' <summary>
        ''' Typed arrays for base-allocated row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(BuyerPaymentsRow)
        End Function

        ''' <summary>
        ''' Base first, then typed RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BuyerPaymentsRowChanged(Me, New BuyerPaymentsRowChangeEvent(CType(e.Row, BuyerPaymentsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Pre-change event. Handler exceptions propagate to the caller.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BuyerPaymentsRowChanging(Me, New BuyerPaymentsRowChangeEvent(CType(e.Row, BuyerPaymentsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Row already in Deleted state.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BuyerPaymentsRowDeleted(Me, New BuyerPaymentsRowChangeEvent(CType(e.Row, BuyerPaymentsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Values still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BuyerPaymentsRowDeleting(Me, New BuyerPaymentsRowChangeEvent(CType(e.Row, BuyerPaymentsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row outright, so the payment leaves no deletion behind for change tracking.
        ''' </summary>
        Public Sub RemoveBuyerPaymentsRow(ByVal row As BuyerPaymentsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for BuyerPaymentsDataTable. Every property except paymentid wraps a DBNull read in
    ''' StrongTypingException, and no null helpers exist.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BuyerPaymentsRow
        Inherits DataRow

        ''' <summary>
        ''' Owning table, cast once.
        ''' </summary>
        Private tableBuyerPayments As BuyerPaymentsDataTable

        ''' <summary>
        ''' Built only via the table's factory hook.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableBuyerPayments = CType(Me.Table, BuyerPaymentsDataTable)
        End Sub

        ''' <summary>
        ''' Getter reads the auto-numbered key. The setter is subject to the column's ReadOnly flag
        ''' and throws ReadOnlyException for a row already in the table.
        ''' </summary>
        Public Property paymentid() As Integer
            Get
                Return CType(Me(Me.tableBuyerPayments.paymentidColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableBuyerPayments.paymentidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Optional buyer id, up to 5 characters. DBNull reads as StrongTypingException.
        ''' </summary>
        Public Property buyerid() As String
            Get
                Try
                    Return CType(Me(Me.tableBuyerPayments.buyeridColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBuyerPayments.buyeridColumn) = Value
            End Set
        End Property

        Public Property firstname() As String
            Get
                Try
                    Return CType(Me(Me.tableBuyerPayments.firstnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBuyerPayments.firstnameColumn) = Value
            End Set
        End Property

        Public Property lastname() As String
            Get
                Try
                    Return CType(Me(Me.tableBuyerPayments.lastnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBuyerPayments.lastnameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Decimal amount that may be DBNull. The getter throws StrongTypingException rather than
        ''' returning zero for a missing amount.
        ''' </summary>
        Public Property amount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableBuyerPayments.amountColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableBuyerPayments.amountColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Optional string, limited to 20 characters.
        ''' </summary>
        Public Property type() As String
            Get
                Try
                    Return CType(Me(Me.tableBuyerPayments.typeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBuyerPayments.typeColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Free text of up to 500 characters. DBNull reads throw StrongTypingException.
        ''' </summary>
        Public Property pieces() As String
            Get
                Try
                    Return CType(Me(Me.tableBuyerPayments.piecesColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBuyerPayments.piecesColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Optional DateTime. A DBNull value throws instead of returning DateTime.MinValue.
        ''' </summary>
        Public Property received() As DateTime
            Get
                Try
                    Return CType(Me(Me.tableBuyerPayments.receivedColumn), DateTime)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As DateTime)
                Me(Me.tableBuyerPayments.receivedColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Optional string of at most 7 characters.
        ''' </summary>
        Public Property teller() As String
            Get
                Try
                    Return CType(Me(Me.tableBuyerPayments.tellerColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBuyerPayments.tellerColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for BuyerPayments events.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BuyerPaymentsRowChangeEvent
        Inherits EventArgs

        Private eventRow As BuyerPaymentsRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Stores the row reference and action.
        ''' </summary>
        Public Sub New(ByVal row As BuyerPaymentsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As BuyerPaymentsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed DataTable with a single string column, pmttype, which is also its primary key, so each
    ''' value can appear once.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PaymentTypesDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed row events, raised after the base events.
        ''' </summary>
        Public Event PaymentTypesRowChanging As PaymentTypesRowChangeEventHandler
        Public Event PaymentTypesRowChanged As PaymentTypesRowChangeEventHandler
        Public Event PaymentTypesRowDeleting As PaymentTypesRowChangeEventHandler
        Public Event PaymentTypesRowDeleted As PaymentTypesRowChangeEventHandler

        ''' <summary>
        ''' Cached reference to the only column, which is also the key.
        ''' </summary>
        Private columnpmttype As DataColumn

        ''' <summary>
        ''' Creates "PaymentTypes" and its key column.
        ''' </summary>
        Friend Sub New()
            MyBase.New("PaymentTypes")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Settings-only copy, requiring a DataSet on the source.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' Case sensitivity decides whether two pmttype values differing only in case collide.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString() <> table.DataSet.Locale.ToString() Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Counts rows in Rows, Deleted included.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property pmttypeColumn() As DataColumn
            Get
                Return Me.columnpmttype
            End Get
        End Property

        ''' <summary>
        ''' Positional typed access.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As PaymentTypesRow
            Get
                Return CType(Me.Rows(index), PaymentTypesRow)
            End Get
        End Property

        ''' <summary>
        ''' Adds a prepared row. An unset or repeated pmttype is rejected.
        ''' </summary>
        Public Overloads Sub AddPaymentTypesRow(ByVal row As PaymentTypesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds and adds a row from one value. Adding a pmttype that is already present throws
        ''' ConstraintException and leaves the table unchanged.
        ''' </summary>
        Public Overloads Function AddPaymentTypesRow(ByVal pmttype As String) As PaymentTypesRow
            Dim rowPaymentTypesRow As PaymentTypesRow = CType(Me.NewRow, PaymentTypesRow)
            rowPaymentTypesRow.ItemArray = New Object() {pmttype}
            Me.Rows.Add(rowPaymentTypesRow)
            Return rowPaymentTypesRow
        End Function

        ''' <summary>
        ''' Enumerates all rows as PaymentTypesRow.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Schema copy with the single field rebound.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As PaymentTypesDataTable = CType(MyBase.Clone, PaymentTypesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PaymentTypesDataTable
        End Function

        ''' <summary>
        ''' Name lookup matching InitClass.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnpmttype = Me.Columns("pmttype")
        End Sub

        ''' <summary>
        ''' One column, made primary key just below, so it is required and unique.
        ''' </summary>
        Private Sub InitClass()
            Me.columnpmttype = New DataColumn("pmttype", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnpmttype)
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnpmttype}, True))
            Me.columnpmttype.AllowDBNull = False
            Me.columnpmttype.Unique = True
        End Sub

        ''' <summary>
        ''' Detached row whose pmttype is DBNull until set.
        ''' </summary>
        Public Function NewPaymentTypesRow() As PaymentTypesRow
            Return CType(Me.NewRow, PaymentTypesRow)
        End Function

        ''' <summary>
        ''' Factory hook for typed rows.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PaymentTypesRow(builder)
        End Function

        ''' <summary>
        ''' Typed arrays for base-allocated row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PaymentTypesRow)
        End Function

        ''' <summary>
        ''' Base first, then typed RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PaymentTypesRowChanged(Me, New PaymentTypesRowChangeEvent(CType(e.Row, PaymentTypesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Pre-change event. Handler exceptions propagate.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PaymentTypesRowChanging(Me, New PaymentTypesRowChangeEvent(CType(e.Row, PaymentTypesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Row already marked Deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PaymentTypesRowDeleted(Me, New PaymentTypesRowChangeEvent(CType(e.Row, PaymentTypesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Value still readable before deletion.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PaymentTypesRowDeleting(Me, New PaymentTypesRowChangeEvent(CType(e.Row, PaymentTypesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row from Rows entirely.
        ''' </summary>
        Public Sub RemovePaymentTypesRow(ByVal row As PaymentTypesRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row exposing pmttype.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PaymentTypesRow
        Inherits DataRow

        ''' <summary>
        ''' Owning table, cast once.
        ''' </summary>
        Private tablePaymentTypes As PaymentTypesDataTable

        ''' <summary>
        ''' Built only through the table's factory hook.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablePaymentTypes = CType(Me.Table, PaymentTypesDataTable)
        End Sub

        ''' <summary>
        ''' Key column, read without DBNull handling because added rows always carry a value.
        ''' </summary>
        Public Property pmttype() As String
            Get
                Return CType(Me(Me.tablePaymentTypes.pmttypeColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePaymentTypes.pmttypeColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for PaymentTypes events.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PaymentTypesRowChangeEvent
        Inherits EventArgs

        Private eventRow As PaymentTypesRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Stores the row and action as given.
        ''' </summary>
        Public Sub New(ByVal row As PaymentTypesRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PaymentTypesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed DataTable of three required Int32 counts paired with three optional Decimal totals,
    ''' with no key or unique constraint.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PaymentStatsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed row events, raised after the base events.
        ''' </summary>
        Public Event PaymentStatsRowChanging As PaymentStatsRowChangeEventHandler
        Public Event PaymentStatsRowChanged As PaymentStatsRowChangeEventHandler
        Public Event PaymentStatsRowDeleting As PaymentStatsRowChangeEventHandler
        Public Event PaymentStatsRowDeleted As PaymentStatsRowChangeEventHandler

        ''' <summary>
        ''' Cached count and total columns, in the order InitClass adds them.
        ''' </summary>
        Private columncash_count As DataColumn

        Private columncash_total As DataColumn

        Private columncheck_count As DataColumn

        Private columncheck_total As DataColumn

        Private columncredit_count As DataColumn

        Private columncredit_total As DataColumn

        ''' <summary>
        ''' Creates "PaymentStats" and its six columns.
        ''' </summary>
        Friend Sub New()
            MyBase.New("PaymentStats")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies table-level settings only, and needs the source to belong to a DataSet.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString() <> table.DataSet.Locale.ToString() Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Counts rows in Rows, Deleted ones included.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property cash_countColumn() As DataColumn
            Get
                Return Me.columncash_count
            End Get
        End Property

        Friend ReadOnly Property cash_totalColumn() As DataColumn
            Get
                Return Me.columncash_total
            End Get
        End Property

        Friend ReadOnly Property check_countColumn() As DataColumn
            Get
                Return Me.columncheck_count
            End Get
        End Property

        Friend ReadOnly Property check_totalColumn() As DataColumn
            Get
                Return Me.columncheck_total
            End Get
        End Property

        Friend ReadOnly Property credit_countColumn() As DataColumn
            Get
                Return Me.columncredit_count
            End Get
        End Property

        Friend ReadOnly Property credit_totalColumn() As DataColumn
            Get
                Return Me.columncredit_total
            End Get
        End Property

        ''' <summary>
        ''' Positional typed access. With no key, this and enumeration are the only ways to reach a
        ''' row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As PaymentStatsRow
            Get
                Return CType(Me.Rows(index), PaymentStatsRow)
            End Get
        End Property

        ''' <summary>
        ''' Only the three count columns must be set. The totals may remain DBNull.
        ''' </summary>
        Public Overloads Sub AddPaymentStatsRow(ByVal row As PaymentStatsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates all rows as PaymentStatsRow.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Schema copy, then all six cached columns are rebound to the clone.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As PaymentStatsDataTable = CType(MyBase.Clone, PaymentStatsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PaymentStatsDataTable
        End Function

        ''' <summary>
        ''' Name lookups matching InitClass.
        ''' </summary>
        Friend Sub InitVars()
            Me.columncash_count = Me.Columns("cash_count")
            Me.columncash_total = Me.Columns("cash_total")
            Me.columncheck_count = Me.Columns("check_count")
            Me.columncheck_total = Me.Columns("check_total")
            Me.columncredit_count = Me.Columns("credit_count")
            Me.columncredit_total = Me.Columns("credit_total")
        End Sub

        ''' <summary>
        ''' Columns alternate count then total, at ordinals 0 through 5. Counts are Int32 and totals
        ''' are Decimal.
        ''' </summary>
        Private Sub InitClass()
            Me.columncash_count = New DataColumn("cash_count", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncash_count)
            Me.columncash_total = New DataColumn("cash_total", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncash_total)
            Me.columncheck_count = New DataColumn("check_count", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncheck_count)
            Me.columncheck_total = New DataColumn("check_total", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncheck_total)
            Me.columncredit_count = New DataColumn("credit_count", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncredit_count)
            Me.columncredit_total = New DataColumn("credit_total", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncredit_total)
            ' Only the counts are required, so a row may hold a count with a DBNull total.
            Me.columncash_count.AllowDBNull = False
            Me.columncheck_count.AllowDBNull = False
            Me.columncredit_count.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Detached row with all six columns DBNull.
        ''' </summary>
        Public Function NewPaymentStatsRow() As PaymentStatsRow
            Return CType(Me.NewRow, PaymentStatsRow)
        End Function

        ''' <summary>
        ''' Factory hook for typed rows.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PaymentStatsRow(builder)
        End Function

        ''' <summary>
        ''' Typed arrays for base-allocated row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PaymentStatsRow)
        End Function

        ''' <summary>
        ''' Base first, then typed RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PaymentStatsRowChanged(Me, New PaymentStatsRowChangeEvent(CType(e.Row, PaymentStatsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Pre-change event. Handler exceptions propagate.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PaymentStatsRowChanging(Me, New PaymentStatsRowChangeEvent(CType(e.Row, PaymentStatsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Row already in Deleted state.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PaymentStatsRowDeleted(Me, New PaymentStatsRowChangeEvent(CType(e.Row, PaymentStatsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Values still readable before deletion.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PaymentStatsRowDeleting(Me, New PaymentStatsRowChangeEvent(CType(e.Row, PaymentStatsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row from Rows outright.
        ''' </summary>
        Public Sub RemovePaymentStatsRow(ByVal row As PaymentStatsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for PaymentStatsDataTable. Counts read as plain Integers, and totals wrap DBNull
    ''' reads in StrongTypingException.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PaymentStatsRow
        Inherits DataRow

        ''' <summary>
        ''' Owning table, cast once.
        ''' </summary>
        Private tablePaymentStats As PaymentStatsDataTable

        ''' <summary>
        ''' Built only through PaymentStatsDataTable.NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablePaymentStats = CType(Me.Table, PaymentStatsDataTable)
        End Sub

        ''' <summary>
        ''' Required count, read without DBNull handling once the row is in the table.
        ''' </summary>
        Public Property cash_count() As Integer
            Get
                Return CType(Me(Me.tablePaymentStats.cash_countColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tablePaymentStats.cash_countColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' A missing total throws StrongTypingException instead of reading as zero, and there is no
        ''' null helper for it.
        ''' </summary>
        Public Property cash_total() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePaymentStats.cash_totalColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tablePaymentStats.cash_totalColumn) = Value
            End Set
        End Property

        Public Property check_count() As Integer
            Get
                Return CType(Me(Me.tablePaymentStats.check_countColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tablePaymentStats.check_countColumn) = Value
            End Set
        End Property

        Public Property check_total() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePaymentStats.check_totalColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tablePaymentStats.check_totalColumn) = Value
            End Set
        End Property

        Public Property credit_count() As Integer
            Get
                Return CType(Me(Me.tablePaymentStats.credit_countColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tablePaymentStats.credit_countColumn) = Value
            End Set
        End Property

        Public Property credit_total() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePaymentStats.credit_totalColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tablePaymentStats.credit_totalColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for PaymentStats events.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PaymentStatsRowChangeEvent
        Inherits EventArgs

        Private eventRow As PaymentStatsRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Stores the row and action unchanged.
        ''' </summary>
        Public Sub New(ByVal row As PaymentStatsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PaymentStatsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed DataTable of dbname, conname and a Boolean locked, with no constraints at all: every
    ''' column may be DBNull and rows may repeat.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class DatabaseListDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed row events, raised after the base events.
        ''' </summary>
        Public Event DatabaseListRowChanging As DatabaseListRowChangeEventHandler
        Public Event DatabaseListRowChanged As DatabaseListRowChangeEventHandler
        Public Event DatabaseListRowDeleting As DatabaseListRowChangeEventHandler
        Public Event DatabaseListRowDeleted As DatabaseListRowChangeEventHandler

        ''' <summary>
        ''' Cached columns. With no required column, every row property has DBNull handling and a
        ''' null test.
        ''' </summary>
        Private columndbname As DataColumn

        Private columnconname As DataColumn

        Private columnlocked As DataColumn

        ''' <summary>
        ''' Creates "DatabaseList" and its three columns.
        ''' </summary>
        Friend Sub New()
            MyBase.New("DatabaseList")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Settings-only copy, requiring the source to belong to a DataSet.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString() <> table.DataSet.Locale.ToString() Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Counts rows in Rows, Deleted included.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property dbnameColumn() As DataColumn
            Get
                Return Me.columndbname
            End Get
        End Property

        Friend ReadOnly Property connameColumn() As DataColumn
            Get
                Return Me.columnconname
            End Get
        End Property

        Friend ReadOnly Property lockedColumn() As DataColumn
            Get
                Return Me.columnlocked
            End Get
        End Property

        ''' <summary>
        ''' Positional typed access. There is no key lookup.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As DatabaseListRow
            Get
                Return CType(Me.Rows(index), DatabaseListRow)
            End Get
        End Property

        ''' <summary>
        ''' No column is required or unique, so Rows.Add accepts any row from this table, including
        ''' one with every column DBNull.
        ''' </summary>
        Public Overloads Sub AddDatabaseListRow(ByVal row As DatabaseListRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates all rows as DatabaseListRow.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Schema copy, then the three cached columns are rebound.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As DatabaseListDataTable = CType(MyBase.Clone, DatabaseListDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New DatabaseListDataTable
        End Function

        ''' <summary>
        ''' Name lookups matching InitClass.
        ''' </summary>
        Friend Sub InitVars()
            Me.columndbname = Me.Columns("dbname")
            Me.columnconname = Me.Columns("conname")
            Me.columnlocked = Me.Columns("locked")
        End Sub

        ''' <summary>
        ''' Only adds columns. Nothing here sets AllowDBNull, MaxLength or a key.
        ''' </summary>
        Private Sub InitClass()
            Me.columndbname = New DataColumn("dbname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columndbname)
            Me.columnconname = New DataColumn("conname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnconname)
            Me.columnlocked = New DataColumn("locked", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnlocked)
        End Sub

        ''' <summary>
        ''' Detached row with all columns DBNull. It can be added as is.
        ''' </summary>
        Public Function NewDatabaseListRow() As DatabaseListRow
            Return CType(Me.NewRow, DatabaseListRow)
        End Function

        ''' <summary>
        ''' Factory hook for DatabaseListRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New DatabaseListRow(builder)
        End Function

        ''' <summary>
        ''' Typed arrays for base-allocated row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(DatabaseListRow)
        End Function

        ''' <summary>
        ''' Base first, then typed RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DatabaseListRowChanged(Me, New DatabaseListRowChangeEvent(CType(e.Row, DatabaseListRow), e.Action))
        End Sub

        ''' <summary>
        ''' Pre-change event. Handler exceptions propagate.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DatabaseListRowChanging(Me, New DatabaseListRowChangeEvent(CType(e.Row, DatabaseListRow), e.Action))
        End Sub

        ''' <summary>
        ''' Row already marked Deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DatabaseListRowDeleted(Me, New DatabaseListRowChangeEvent(CType(e.Row, DatabaseListRow), e.Action))
        End Sub

        ''' <summary>
        ''' Values still readable before deletion.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DatabaseListRowDeleting(Me, New DatabaseListRowChangeEvent(CType(e.Row, DatabaseListRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row from Rows outright.
        ''' </summary>
        Public Sub RemoveDatabaseListRow(ByVal row As DatabaseListRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    Partial Public Class DatabaseListRow

        ''' <summary>
        ''' Assigns tableDatabaseList, which is declared in the second Partial declaration of this
        ''' class below. Both parts form one class, so each can use members declared in the other.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableDatabaseList = CType(Me.Table, DatabaseListDataTable)
        End Sub

        ''' <summary>
        ''' dbname may be DBNull. Reading it then throws StrongTypingException, so test IsdbnameNull
        ''' first.
        ''' </summary>
        Public Property dbname() As String
            Get
                Try
                    Return CType(Me(Me.tableDatabaseList.dbnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableDatabaseList.dbnameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Optional string. Check IsconnameNull before reading to avoid StrongTypingException.
        ''' </summary>
        Public Property conname() As String
            Get
                Try
                    Return CType(Me(Me.tableDatabaseList.connameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableDatabaseList.connameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' A DBNull locked value throws StrongTypingException rather than reading as False, so "not
        ''' set" and False are different states. Test IslockedNull first.
        ''' </summary>
        Public Property locked() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableDatabaseList.lockedColumn), Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableDatabaseList.lockedColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' True when dbname currently holds DBNull.
        ''' </summary>
        Public Function IsdbnameNull() As Boolean
            Return Me.IsNull(Me.tableDatabaseList.dbnameColumn)
        End Function
    End Class

    Partial Public Class DatabaseListRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning table, set by the constructor in the other part of this class.
        ''' </summary>
        Private tableDatabaseList As DatabaseListDataTable
        
        ''' <summary>
        ''' Stores DBNull in dbname, allowed since no column in this table is required.
        ''' </summary>
        Public Sub SetdbnameNull()
            Me(Me.tableDatabaseList.dbnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for conname, read before the conname property to avoid StrongTypingException.
        ''' </summary>
        Public Function IsconnameNull() As Boolean
            Return Me.IsNull(Me.tableDatabaseList.connameColumn)
        End Function
        
        Public Sub SetconnameNull()
            Me(Me.tableDatabaseList.connameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Distinguishes an unset locked flag from False before reading the Boolean property.
        ''' </summary>
        Public Function IslockedNull() As Boolean
            Return Me.IsNull(Me.tableDatabaseList.lockedColumn)
        End Function
        
        ''' <summary>
        ''' Resets locked to DBNull, which reads differently from False.
        ''' </summary>
        Public Sub SetlockedNull()
            Me(Me.tableDatabaseList.lockedColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class DatabaseListRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event refers to, stored as the live reference.
        ''' </summary>
        Private eventRow As DatabaseListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures the row and action once. Both are only exposed read-only afterwards.
        ''' </summary>
        Public Sub New(ByVal row As DatabaseListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As DatabaseListRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
