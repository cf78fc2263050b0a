' Defines typed row, table and event-argument classes nested in a DataSet, so artist show data can
' be read and written through named, typed members instead of column lookups. ArtistTypeDataTable
' and ArtistShowNamesDataTable each build their columns and primary-key constraint in InitClass
' and keep those DataColumn objects in fields. Their NewRow path creates their own row subclass,
' so every row indexed out of them can be cast to that class. Typed rows keep a reference to their
' table and read and write through its cached columns. Getters for nullable columns turn a DBNull
' cast failure into StrongTypingException, so callers test the matching IsXNull method first, and
' DataTable row notifications are raised again as typed events carrying the typed row and its
' DataRowAction.
Partial Public Class dsArtshow
    Inherits DataSet

    Partial Public Class ArtistShowInfoRow
        Inherits DataRow

        ''' <summary>
        ''' Owning typed table. Every accessor in this class goes through the column objects cached
        ''' on it, so it must be set before any property is used.
        ''' </summary>
        Private tableArtistShowInfo As ArtistShowInfoDataTable

        Public Property location() As String
            Get
                ' A DBNull value fails the cast to String with InvalidCastException. That error is
                ' thrown again as StrongTypingException with the cast error kept as the inner
                ' exception, so call IslocationNull first when the column may be empty.
                Try
                    Return CType(Me(Me.tableArtistShowInfo.locationColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistShowInfo.locationColumn) = Value
            End Set
        End Property

        Public Property comment() As String
            Get
                Try
                    ' Same DBNull handling as location: test IscommentNull before reading a row
                    ' whose comment may never have been set.
                    Return CType(Me(Me.tableArtistShowInfo.commentColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistShowInfo.commentColumn) = Value
            End Set
        End Property

        Public Property feeadjust() As Decimal
            Get
                Try
                    ' Unboxing DBNull to Decimal also throws InvalidCastException, so an unset fee
                    ' adjustment raises StrongTypingException instead of reading as zero. Use
                    ' IsfeeadjustNull to tell an unset value from an explicit 0.
                    Return CType(Me(Me.tableArtistShowInfo.feeadjustColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtistShowInfo.feeadjustColumn) = Value
            End Set
        End Property

        Public Property shipping() As String
            Get
                Try
                    ' Like the other string getters, this throws rather than returning Nothing or
                    ' an empty string when the stored value is DBNull.
                    Return CType(Me(Me.tableArtistShowInfo.shippingColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistShowInfo.shippingColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Tests the stored value for DBNull without casting, so it never throws the way the typed
        ''' getters do.
        ''' </summary>
        Public Function IsretpostageNull() As Boolean
            Return Me.IsNull(Me.tableArtistShowInfo.retpostageColumn)
        End Function

        Public Sub SetretpostageNull()
            ' Writes DBNull, not Nothing, so the matching Is...Null test returns True afterwards.
            ' The write goes through the row indexer, so column rules and change events apply as
            ' for any other assignment.
            Me(Me.tableArtistShowInfo.retpostageColumn) = System.Convert.DBNull
        End Sub

        Public Function IsawardNull() As Boolean
            Return Me.IsNull(Me.tableArtistShowInfo.awardColumn)
        End Function

        Public Sub SetawardNull()
            Me(Me.tableArtistShowInfo.awardColumn) = System.Convert.DBNull
        End Sub

        Public Function IslocationNull() As Boolean
            Return Me.IsNull(Me.tableArtistShowInfo.locationColumn)
        End Function

        Public Sub SetlocationNull()
            Me(Me.tableArtistShowInfo.locationColumn) = System.Convert.DBNull
        End Sub

        Public Function IscommentNull() As Boolean
            Return Me.IsNull(Me.tableArtistShowInfo.commentColumn)
        End Function

        Public Sub SetcommentNull()
            Me(Me.tableArtistShowInfo.commentColumn) = System.Convert.DBNull
        End Sub

        Public Function IsfeeadjustNull() As Boolean
            Return Me.IsNull(Me.tableArtistShowInfo.feeadjustColumn)
        End Function

        Public Sub SetfeeadjustNull()
            Me(Me.tableArtistShowInfo.feeadjustColumn) = System.Convert.DBNull
        End Sub

        Public Function IsshippingNull() As Boolean
            Return Me.IsNull(Me.tableArtistShowInfo.shippingColumn)
        End Function

        Public Sub SetshippingNull()
            Me(Me.tableArtistShowInfo.shippingColumn) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    ''' Row event argument class
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistShowInfoRowChangeEvent
        Inherits EventArgs

        ''' <summary>
        ''' Row the change concerns, kept typed so handlers need not cast e.Row themselves.
        ''' </summary>
        Private eventRow As ArtistShowInfoRow

        ''' <summary>
        ''' Kind of change DataTable reported for the row, such as Add, Change or Delete.
        ''' </summary>
        Private eventAction As DataRowAction

        ''' <summary>
        ''' Captures both values once. They are exposed only through read-only properties, so one
        ''' handler cannot swap them before the next handler sees the same argument object.
        ''' </summary>
        Public Sub New(ByVal row As ArtistShowInfoRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ArtistShowInfoRow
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

    '''<summary>
    ''' Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistTypeDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed events raised from the OnRow overrides below, each one after the base DataTable
        ''' event of the same kind.
        ''' </summary>
        Public Event ArtistTypeRowChanging As ArtistTypeRowChangeEventHandler
        Public Event ArtistTypeRowChanged As ArtistTypeRowChangeEventHandler
        Public Event ArtistTypeRowDeleting As ArtistTypeRowChangeEventHandler
        Public Event ArtistTypeRowDeleted As ArtistTypeRowChangeEventHandler

        ''' <summary>
        ''' Cached column objects. InitClass creates them for a new table, and InitVars binds them
        ''' again by name after cloning.
        ''' </summary>
        Private columnatypeid As DataColumn

        Private columnatypename As DataColumn

        ''' <summary>
        ''' Used by CreateInstance. It builds the schema at once, so the column fields are set on a
        ''' fresh table before any row exists.
        ''' </summary>
        Friend Sub New()
            MyBase.New("ArtistType")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from an existing table without creating columns. The source
        ''' table must belong to a DataSet, because each setting is compared with that DataSet's
        ''' value.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)

            ' CaseSensitive, Locale and Namespace are set only when the source differs from its
            ' DataSet. Otherwise the new table keeps inheriting them from whatever DataSet it is
            ' added to.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If

            ' Locales are compared by their culture name text. For example, en-US on the table and
            ' en-GB on its DataSet differ, so the table's Locale is set explicitly.
            If table.Locale.ToString() <> table.DataSet.Locale.ToString() Then
                Me.Locale = table.Locale
            End If

            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If

            ' These three settings are copied as they stand, with no comparison against the
            ' DataSet.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Hidden from designer property grids. It only mirrors Rows.Count.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property atypeidColumn() As DataColumn
            Get
                Return Me.columnatypeid
            End Get
        End Property

        Friend ReadOnly Property atypenameColumn() As DataColumn
            Get
                Return Me.columnatypename
            End Get
        End Property

        ''' <summary>
        ''' Valid indexes run from 0 to Count - 1, and an out-of-range index throws from Rows. The
        ''' cast holds because NewRowFromBuilder makes every row of this table an ArtistTypeRow.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtistTypeRow
            Get
                Return CType(Me.Rows(index), ArtistTypeRow)
            End Get
        End Property

        ''' <summary>
        ''' The row should come from NewArtistTypeRow on this table. Rows.Add refuses a row that
        ''' already belongs to a table.
        ''' </summary>
        Public Overloads Sub AddArtistTypeRow(ByVal row As ArtistTypeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds and adds a row in one step. A duplicate atypeid breaks the primary key, so
        ''' Rows.Add throws and the table is left without the new row.
        ''' </summary>
        Public Overloads Function AddArtistTypeRow(ByVal atypeid As String, ByVal atypename As String) As ArtistTypeRow
            Dim rowArtistTypeRow As ArtistTypeRow = CType(Me.NewRow, ArtistTypeRow)
            ' Values are placed by column position, so the array order must match the order
            ' InitClass adds the columns: atypeid, then atypename.
            rowArtistTypeRow.ItemArray = New Object() {atypeid, atypename}
            Me.Rows.Add(rowArtistTypeRow)
            Return rowArtistTypeRow
        End Function

        ''' <summary>
        ''' Looks up by the primary key set in InitClass and returns Nothing when no row has that
        ''' id. The key must exist for Rows.Find to work, which is why the constraint is created as
        ''' the primary key.
        ''' </summary>
        Public Function FindByatypeid(ByVal atypeid As String) As ArtistTypeRow
            Return CType(Me.Rows.Find(New Object() {atypeid}), ArtistTypeRow)
        End Function

        ''' <summary>
        ''' Enumerates the rows in Rows order, and each item can be cast to ArtistTypeRow.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Base Clone copies the schema but no rows. InitVars then points the column fields at the
        ''' clone's own columns; without that, the typed accessors would still hold the source
        ''' table's DataColumn objects.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ArtistTypeDataTable = CType(MyBase.Clone, ArtistTypeDataTable)

            cln.InitVars()

            Return cln
        End Function

        ''' <summary>
        ''' DataTable calls this when it needs an empty table of the same type, as during Clone.
        ''' This makes the copy an ArtistTypeDataTable, so the cast in Clone succeeds.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtistTypeDataTable
        End Function

        ''' <summary>
        ''' Lookups are by column name, so a rename in InitClass has to be repeated here.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnatypeid = Me.Columns("atypeid")
            Me.columnatypename = Me.Columns("atypename")
        End Sub

        Private Sub InitClass()
            Me.columnatypeid = New DataColumn("atypeid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnatypeid)
            Me.columnatypename = New DataColumn("atypename", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnatypename)
            ' The third argument makes this constraint the primary key, which FindByatypeid
            ' depends on.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnatypeid}, True))
            ' atypeid is both non-null and unique, so each added row has one distinct id.
            ' atypename must also be present before Rows.Add accepts the row.
            Me.columnatypeid.AllowDBNull = False
            Me.columnatypeid.Unique = True
            Me.columnatypename.AllowDBNull = False
        End Sub

        Public Function NewArtistTypeRow() As ArtistTypeRow
            Return CType(Me.NewRow, ArtistTypeRow)
        End Function

        ''' <summary>
        ''' DataTable calls this for every NewRow, which is how rows get the typed class and their
        ''' cached table reference.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtistTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtistTypeRow)
        End Function

        ''' <summary>
        ''' The base method runs first, so the untyped RowChanged event fires before the typed one
        ''' for the same change.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtistTypeRowChanged(Me, New ArtistTypeRowChangeEvent(CType(e.Row, ArtistTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtistTypeRowChanging(Me, New ArtistTypeRowChangeEvent(CType(e.Row, ArtistTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtistTypeRowDeleted(Me, New ArtistTypeRowChangeEvent(CType(e.Row, ArtistTypeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtistTypeRowDeleting(Me, New ArtistTypeRowChangeEvent(CType(e.Row, ArtistTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove deletes the row and takes it out of the collection at once. Delete, by
        ''' contrast, only marks the row until AcceptChanges.
        ''' </summary>
        Public Sub RemoveArtistTypeRow(ByVal row As ArtistTypeRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    '''<summary>
    ''' Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistTypeRow
        Inherits DataRow

        Private tableArtistType As ArtistTypeDataTable

        ''' <summary>
        ''' Caches the typed table so the property accessors do not cast Me.Table on every call.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtistType = CType(Me.Table, ArtistTypeDataTable)
        End Sub

        Public Property atypeid() As String
            Get
                ' There is no DBNull guard because InitClass disallows DBNull here, so rows
                ' accepted by Rows.Add always hold a string. A fresh row from NewArtistTypeRow
                ' read before assignment still fails the cast.
                Return CType(Me(Me.tableArtistType.atypeidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistType.atypeidColumn) = Value
            End Set
        End Property

        Public Property atypename() As String
            Get
                Return CType(Me(Me.tableArtistType.atypenameColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistType.atypenameColumn) = Value
            End Set
        End Property
    End Class

    '''<summary>
    ''' Row event argument class
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistTypeRowChangeEvent
        Inherits EventArgs

        Private eventRow As ArtistTypeRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Same capture-once pattern as the other row event argument classes.
        ''' </summary>
        Public Sub New(ByVal row As ArtistTypeRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ArtistTypeRow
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

    '''<summary>
    ''' Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistShowNamesDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed events raised after the base DataTable events, in the OnRow overrides below.
        ''' </summary>
        Public Event ArtistShowNamesRowChanging As ArtistShowNamesRowChangeEventHandler
        Public Event ArtistShowNamesRowDeleted As ArtistShowNamesRowChangeEventHandler
        Public Event ArtistShowNamesRowDeleting As ArtistShowNamesRowChangeEventHandler
        Public Event ArtistShowNamesRowChanged As ArtistShowNamesRowChangeEventHandler

        Private columnlastname As DataColumn

        Private columnfirstname As DataColumn

        Private columnartistid As DataColumn

        ''' <summary>
        ''' ainfoid is the auto-numbered half of the composite key with artistid.
        ''' </summary>
        Private columnainfoid As DataColumn

        Friend Sub New()
            MyBase.New("ArtistShowNames")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Same settings copy as the ArtistType table. The source must belong to a DataSet.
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

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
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

        Friend ReadOnly Property artistidColumn() As DataColumn
            Get
                Return Me.columnartistid
            End Get
        End Property

        Friend ReadOnly Property ainfoidColumn() As DataColumn
            Get
                Return Me.columnainfoid
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtistShowNamesRow
            Get
                Return CType(Me.Rows(index), ArtistShowNamesRow)
            End Get
        End Property

        Public Overloads Sub AddArtistShowNamesRow(ByVal row As ArtistShowNamesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Takes no ainfoid argument. The Nothing in the fourth slot leaves that column to its
        ''' auto-increment value, which matters because the column is also read-only.
        ''' </summary>
        Public Overloads Function AddArtistShowNamesRow(ByVal lastname As String, ByVal firstname As String, ByVal artistid As String) As ArtistShowNamesRow
            Dim rowArtistShowNamesRow As ArtistShowNamesRow = CType(Me.NewRow, ArtistShowNamesRow)
            rowArtistShowNamesRow.ItemArray = New Object() {lastname, firstname, artistid, Nothing}
            Me.Rows.Add(rowArtistShowNamesRow)
            Return rowArtistShowNamesRow
        End Function

        ''' <summary>
        ''' Key values go in constraint order, artistid then ainfoid. For example,
        ''' FindByartistidainfoid("A7", 2) returns only the row with artistid A7 and ainfoid 2, and
        ''' Nothing if there is none.
        ''' </summary>
        Public Function FindByartistidainfoid(ByVal artistid As String, ByVal ainfoid As Integer) As ArtistShowNamesRow
            Return CType(Me.Rows.Find(New Object() {artistid, ainfoid}), ArtistShowNamesRow)
        End Function

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' InitVars binds the column fields to the clone's own columns, as in the ArtistType table.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ArtistShowNamesDataTable = CType(MyBase.Clone, ArtistShowNamesDataTable)

            cln.InitVars()

            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtistShowNamesDataTable
        End Function

        Friend Sub InitVars()
            Me.columnlastname = Me.Columns("lastname")
            Me.columnfirstname = Me.Columns("firstname")
            Me.columnartistid = Me.Columns("artistid")
            Me.columnainfoid = Me.Columns("ainfoid")
        End Sub

        Private Sub InitClass()
            Me.columnlastname = New DataColumn("lastname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnlastname)
            Me.columnfirstname = New DataColumn("firstname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfirstname)
            Me.columnartistid = New DataColumn("artistid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnartistid)
            Me.columnainfoid = New DataColumn("ainfoid", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnainfoid)
            ' Composite primary key over artistid and ainfoid, so the same artist may appear in
            ' many rows as long as each has a different ainfoid.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnartistid, Me.columnainfoid}, True))
            Me.columnartistid.AllowDBNull = False
            ' With the default seed 0 and step 1, the first row added gets ainfoid 0, the next
            ' gets 1, and so on within this table.
            Me.columnainfoid.AutoIncrement = True
            Me.columnainfoid.AllowDBNull = False
            ' ReadOnly stops ainfoid from changing once the row is in the table, so the key does
            ' not move after the row is numbered.
            Me.columnainfoid.ReadOnly = True
        End Sub

        Public Function NewArtistShowNamesRow() As ArtistShowNamesRow
            Return CType(Me.NewRow, ArtistShowNamesRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtistShowNamesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtistShowNamesRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtistShowNamesRowChanged(Me, New ArtistShowNamesRowChangeEvent(CType(e.Row, ArtistShowNamesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtistShowNamesRowChanging(Me, New ArtistShowNamesRowChangeEvent(CType(e.Row, ArtistShowNamesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtistShowNamesRowDeleted(Me, New ArtistShowNamesRowChangeEvent(CType(e.Row, ArtistShowNamesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtistShowNamesRowDeleting(Me, New ArtistShowNamesRowChangeEvent(CType(e.Row, ArtistShowNamesRow), e.Action))
        End Sub

        Public Sub RemoveArtistShowNamesRow(ByVal row As ArtistShowNamesRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    '''<summary>
    ''' Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistShowNamesRow
        Inherits DataRow

        Private tableArtistShowNames As ArtistShowNamesDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtistShowNames = CType(Me.Table, ArtistShowNamesDataTable)
        End Sub

        Public Property lastname() As String
            Get
                Try
                    ' lastname and firstname allow DBNull, so their getters keep the
                    ' StrongTypingException wrapper. artistid and ainfoid disallow DBNull and read
                    ' directly.
                    Return CType(Me(Me.tableArtistShowNames.lastnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistShowNames.lastnameColumn) = Value
            End Set
        End Property

        Public Property firstname() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistShowNames.firstnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistShowNames.firstnameColumn) = Value
            End Set
        End Property

        Public Property artistid() As String
            Get
                Return CType(Me(Me.tableArtistShowNames.artistidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistShowNames.artistidColumn) = Value
            End Set
        End Property

        Public Property ainfoid() As Integer
            Get
                ' ainfoid is filled by auto-increment when the row is created, so this cast does
                ' not meet DBNull on rows from this table.
                Return CType(Me(Me.tableArtistShowNames.ainfoidColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                ' Subject to the ReadOnly flag that InitClass sets on the column.
                Me(Me.tableArtistShowNames.ainfoidColumn) = Value
            End Set
        End Property

        Public Function IslastnameNull() As Boolean
            Return Me.IsNull(Me.tableArtistShowNames.lastnameColumn)
        End Function

        Public Sub SetlastnameNull()
            Me(Me.tableArtistShowNames.lastnameColumn) = System.Convert.DBNull
        End Sub

        Public Function IsfirstnameNull() As Boolean
            Return Me.IsNull(Me.tableArtistShowNames.firstnameColumn)
        End Function

        Public Sub SetfirstnameNull()
            Me(Me.tableArtistShowNames.firstnameColumn) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    ''' Row event argument class
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistShowNamesRowChangeEvent
        Inherits EventArgs

        Private eventRow As ArtistShowNamesRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Stores the typed row and action for ArtistShowNames handlers, which read them through
        ''' the read-only properties.
        ''' </summary>
        Public Sub New(ByVal row As ArtistShowNamesRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ArtistShowNamesRow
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

    '''<summary>
    ''' Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class ArtistPiecesDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed change and delete events for ArtistPieces rows.
        ''' </summary>
        Public Event ArtistPiecesRowChanging As ArtistPiecesRowChangeEventHandler
        Public Event ArtistPiecesRowDeleting As ArtistPiecesRowChangeEventHandler
        Public Event ArtistPiecesRowChanged As ArtistPiecesRowChangeEventHandler
        Public Event ArtistPiecesRowDeleted As ArtistPiecesRowChangeEventHandler

        ''' <summary>
        ''' One cached DataColumn field for each column of the ArtistPieces table.
        ''' </summary>
        Private columnartistid As DataColumn

        Private columnpieceno As DataColumn

        Private columndescription As DataColumn

        Private columnmedium As DataColumn

        Private columnprintno As DataColumn

        Private columnprintrun As DataColumn

        Private columnminbid As DataColumn

        Private columnquicksale As DataColumn

        Private columnafterauction As DataColumn

        Private columnminafterauction As DataColumn

        Private columnstate As DataColumn

        Private columnbuyerid As DataColumn

        Private columnsold As DataColumn

        Private columnauctionseq As DataColumn

        ''' <summary>
        ''' Names the table ArtistPieces and calls InitClass straight away, before any row can be
        ''' created.
        ''' </summary>
        Friend Sub New()
            MyBase.New("ArtistPieces")
            Me.InitClass()
        End Sub

    End Class

End Class
