' The typed DataSet of the print shop sale form. PrintsSold holds the current sale.
<System.ComponentModel.DesignerCategory("code"), System.Diagnostics.DebuggerStepThrough()> _
Public Class dsPrintshop
    Inherits DataSet

    ''' <summary>
    ''' Cached references to the three tables, set in InitClass and rebound by name in InitVars. The
    ''' typed properties return these fields, so the fields must follow any change to the Tables
    ''' collection.
    ''' </summary>
    Private tablePrintshopArtists As PrintshopArtistsDataTable

    Private tableArtistPrints As ArtistPrintsDataTable

    Private tablePrintsSold As PrintsSoldDataTable

    ''' <summary>
    ''' These delegates are nested in dsPrintshop, so they are distinct types from same-named
    ''' delegates declared in other data sets.
    ''' </summary>
    Public Delegate Sub PrintshopArtistsRowChangeEventHandler(ByVal sender As Object, ByVal e As PrintshopArtistsRowChangeEvent)

    Public Delegate Sub ArtistPrintsRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistPrintsRowChangeEvent)

    Public Delegate Sub PrintsSoldRowChangeEventHandler(ByVal sender As Object, ByVal e As PrintsSoldRowChangeEvent)

    ''' <summary>
    ''' Builds the schema first, then subscribes SchemaChanged to both the Tables and the Relations
    ''' collections, so that removing a table later rebinds the cached fields. Because the handlers
    ''' are attached after InitClass, the three Add calls there run before any handler exists.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitClass()
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PrintshopArtists() As PrintshopArtistsDataTable
        Get
            Return Me.tablePrintshopArtists
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ArtistPrints() As ArtistPrintsDataTable
        Get
            Return Me.tableArtistPrints
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PrintsSold() As PrintsSoldDataTable
        Get
            Return Me.tablePrintsSold
        End Get
    End Property

    ''' <summary>
    ''' The base Clone yields a new dsPrintshop with the same structure but no rows. InitVars then
    ''' points the clone's cached fields at the clone's own tables by name, so its typed properties
    ''' never reach back into this instance's tables.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As dsPrintshop = CType(MyBase.Clone, dsPrintshop)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False keeps designer code serialization from writing out the table and relation
    ''' collections; InitClass rebuilds the schema on every construction instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Looks up each table by name in Tables; a name no longer present yields Nothing, so each
    ''' field follows the collection. PrintsSold is the only table that caches column objects, so it
    ''' alone needs its own InitVars, and the Nothing check covers the case where it has been
    ''' removed.
    ''' </summary>
    Friend Sub InitVars()
        Me.tablePrintshopArtists = CType(Me.Tables("PrintshopArtists"), PrintshopArtistsDataTable)
        Me.tableArtistPrints = CType(Me.Tables("ArtistPrints"), ArtistPrintsDataTable)
        Me.tablePrintsSold = CType(Me.Tables("PrintsSold"), PrintsSoldDataTable)
        If Not (Me.tablePrintsSold Is Nothing) Then
            Me.tablePrintsSold.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Sets data-set-wide options and creates the tables. With CaseSensitive False, string
    ''' comparisons in these tables ignore case, so a filter on artistid 'a12' also matches 'A12'.
    ''' The fixed en-US Locale makes string comparison and sorting the same whatever the machine's
    ''' culture. EnforceConstraints True keeps constraint checks active as rows change.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "dsPrintshop"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsPrintshop.xsd"
        Me.Locale = New System.Globalization.CultureInfo("en-US")
        Me.CaseSensitive = False
        Me.EnforceConstraints = True
        ' Each table is created and added in turn, and that order fixes their positions in Tables:
        ' PrintshopArtists at 0, ArtistPrints at 1, PrintsSold at 2.
        Me.tablePrintshopArtists = New PrintshopArtistsDataTable()
        Me.Tables.Add(Me.tablePrintshopArtists)
        Me.tableArtistPrints = New ArtistPrintsDataTable()
        Me.Tables.Add(Me.tableArtistPrints)
        Me.tablePrintsSold = New PrintsSoldDataTable()
        Me.Tables.Add(Me.tablePrintsSold)
    End Sub

    ''' <summary>
    ''' Per-table designer serialization hooks, each returning False to match ShouldSerializeTables.
    ''' </summary>
    Private Function ShouldSerializePrintshopArtists() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeArtistPrints() As Boolean
        Return False
    End Function

    Private Function ShouldSerializePrintsSold() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Only removals trigger a rebind, and InitVars then sets the removed table's field to Nothing
    ''' so its property stops returning a table that left the set. Additions are ignored, so a table
    ''' added later under one of these names is not picked up until a removal or Clone calls
    ''' InitVars.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If e.Action = System.ComponentModel.CollectionChangeAction.Remove Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Typed wrapper for the artist list, with three String columns and no cached column fields, so
    ''' its rows' values are reached through the DataRow indexer by column name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintshopArtistsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed counterparts of DataTable's row events. Each is raised right after the matching
        ''' base event and carries the row already cast to PrintshopArtistsRow.
        ''' </summary>
        Public Event PrintshopArtistsRowChanging As PrintshopArtistsRowChangeEventHandler
        Public Event PrintshopArtistsRowChanged As PrintshopArtistsRowChangeEventHandler
        Public Event PrintshopArtistsRowDeleting As PrintshopArtistsRowChangeEventHandler
        Public Event PrintshopArtistsRowDeleted As PrintshopArtistsRowChangeEventHandler

        ''' <summary>
        ''' Friend, so only code in this assembly can construct the table. The name passed to the
        ''' base constructor is the one InitVars looks up.
        ''' </summary>
        Friend Sub New()
            MyBase.New("PrintshopArtists")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Hidden from the property browser. It returns Rows.Count, which also counts rows marked
        ''' Deleted until their changes are accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at index. An index outside 0 to Count - 1 throws from the Rows collection,
        ''' so Item(0) on an empty table throws.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As PrintshopArtistsRow
            Get
                Return CType(Me.Rows(index), PrintshopArtistsRow)
            End Get
        End Property

        ''' <summary>
        ''' Appends a row made by NewPrintshopArtistsRow. Adding a row that already belongs to a
        ''' table throws from Rows.Add.
        ''' </summary>
        Public Sub AddPrintshopArtistsRow(ByVal row As PrintshopArtistsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates rows as plain Objects, so a For Each loop must cast each item to
        ''' PrintshopArtistsRow.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Used by DataTable's Clone and Copy so that the copy is again a PrintshopArtistsDataTable
        ''' rather than a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New PrintshopArtistsDataTable
        End Function

        ''' <summary>
        ''' All three columns allow DBNull and no key is defined, so rows with duplicate artistid
        ''' values are accepted.
        ''' </summary>
        Private Sub InitClass()
            Me.Columns.Add("lastname", GetType(String))
            Me.Columns.Add("firstname", GetType(String))
            Me.Columns.Add("artistid", GetType(String))
        End Sub

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder below, so the result is a PrintshopArtistsRow. It
        ''' stays detached until it is passed to AddPrintshopArtistsRow.
        ''' </summary>
        Public Function NewPrintshopArtistsRow() As PrintshopArtistsRow
            Return CType(Me.NewRow, PrintshopArtistsRow)
        End Function

        ''' <summary>
        ''' Called by NewRow with a builder the base supplies. Returning the typed row here is what
        ''' makes every row of this table a PrintshopArtistsRow, which the casts in Item and the
        ''' event overrides rely on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PrintshopArtistsRow(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable the element type for the row arrays it builds, such as the result of
        ''' Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PrintshopArtistsRow)
        End Function

        ''' <summary>
        ''' The base runs first, so handlers on DataTable.RowChanged run before handlers on the
        ''' typed event, and both see the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PrintshopArtistsRowChanged(Me, New PrintshopArtistsRowChangeEvent(CType(e.Row, PrintshopArtistsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PrintshopArtistsRowChanging(Me, New PrintshopArtistsRowChangeEvent(CType(e.Row, PrintshopArtistsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PrintshopArtistsRowDeleted(Me, New PrintshopArtistsRowChangeEvent(CType(e.Row, PrintshopArtistsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PrintshopArtistsRowDeleting(Me, New PrintshopArtistsRowChangeEvent(CType(e.Row, PrintshopArtistsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Takes the row out of the collection outright instead of marking it Deleted, so it does
        ''' not show up among pending changes.
        ''' </summary>
        Public Sub RemovePrintshopArtistsRow(ByVal row As PrintshopArtistsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintshopArtistsRow
        Inherits DataRow

        ''' <summary>
        ''' The row adds no members. Its type exists so the table's Item, factory method and event
        ''' objects can be typed.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintshopArtistsRowChangeEvent
        Inherits EventArgs

        ''' <summary>
        ''' Set once in the constructor and exposed read-only, so each event object keeps the row
        ''' and action it was raised with.
        ''' </summary>
        Private eventRow As PrintshopArtistsRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As PrintshopArtistsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PrintshopArtistsRow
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
    ''' Typed wrapper for an artist's prints. Like PrintshopArtists, it caches no columns, so values
    ''' are read by column name, and every column allows DBNull.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistPrintsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each is raised after the matching base DataTable event, with the row cast to
        ''' ArtistPrintsRow.
        ''' </summary>
        Public Event ArtistPrintsRowChanging As ArtistPrintsRowChangeEventHandler
        Public Event ArtistPrintsRowChanged As ArtistPrintsRowChangeEventHandler
        Public Event ArtistPrintsRowDeleting As ArtistPrintsRowChangeEventHandler
        Public Event ArtistPrintsRowDeleted As ArtistPrintsRowChangeEventHandler

        Friend Sub New()
            MyBase.New("ArtistPrints")
            Me.InitClass()
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtistPrintsRow
            Get
                Return CType(Me.Rows(index), ArtistPrintsRow)
            End Get
        End Property

        Public Sub AddArtistPrintsRow(ByVal row As ArtistPrintsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtistPrintsDataTable
        End Function

        ''' <summary>
        ''' printno, numberofcopies and numbersold are Integer and price is Decimal. Assigning a
        ''' value that cannot be converted to the column's type throws.
        ''' </summary>
        Private Sub InitClass()
            Me.Columns.Add("artistid", GetType(String))
            Me.Columns.Add("printno", GetType(Integer))
            Me.Columns.Add("description", GetType(String))
            Me.Columns.Add("medium", GetType(String))
            Me.Columns.Add("numberofcopies", GetType(Integer))
            Me.Columns.Add("price", GetType(Decimal))
            Me.Columns.Add("numbersold", GetType(Integer))
        End Sub

        Public Function NewArtistPrintsRow() As ArtistPrintsRow
            Return CType(Me.NewRow, ArtistPrintsRow)
        End Function

        ''' <summary>
        ''' Supplies the typed row that NewArtistPrintsRow and the event overrides cast to.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtistPrintsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtistPrintsRow)
        End Function

        ''' <summary>
        ''' Same order as the other tables: the base event first, then the typed one.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtistPrintsRowChanged(Me, New ArtistPrintsRowChangeEvent(CType(e.Row, ArtistPrintsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtistPrintsRowChanging(Me, New ArtistPrintsRowChangeEvent(CType(e.Row, ArtistPrintsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtistPrintsRowDeleted(Me, New ArtistPrintsRowChangeEvent(CType(e.Row, ArtistPrintsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtistPrintsRowDeleting(Me, New ArtistPrintsRowChangeEvent(CType(e.Row, ArtistPrintsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row outright rather than marking it Deleted.
        ''' </summary>
        Public Sub RemoveArtistPrintsRow(ByVal row As ArtistPrintsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistPrintsRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    ''' <summary>
    ''' Holds the affected row and its DataRowAction, built fresh for each raised event.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistPrintsRowChangeEvent
        Inherits EventArgs

        Private eventRow As ArtistPrintsRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As ArtistPrintsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ArtistPrintsRow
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
    ''' Typed table for the lines of the current sale. Unlike the other two tables, it caches each
    ''' DataColumn in a field, which PrintsSoldRow's properties use to read and write values without
    ''' a name lookup. InitVars rebinds those fields when the table is cloned.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintsSoldDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Public Event PrintsSoldRowChanging As PrintsSoldRowChangeEventHandler
        Public Event PrintsSoldRowChanged As PrintsSoldRowChangeEventHandler
        Public Event PrintsSoldRowDeleting As PrintsSoldRowChangeEventHandler
        Public Event PrintsSoldRowDeleted As PrintsSoldRowChangeEventHandler

        ''' <summary>
        ''' Set by InitClass when the columns are created and by InitVars after cloning, and read
        ''' through the Friend Column properties.
        ''' </summary>
        Private columnartistid As DataColumn

        Private columnname As DataColumn

        Private columnprintno As DataColumn

        Private columndescription As DataColumn

        Private columnmedium As DataColumn

        Private columnprice As DataColumn

        Friend Sub New()
            MyBase.New("PrintsSold")
            Me.InitClass()
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend, so only code in this assembly, chiefly PrintsSoldRow, can reach the column
        ''' objects.
        ''' </summary>
        Friend ReadOnly Property artistidColumn() As DataColumn
            Get
                Return Me.columnartistid
            End Get
        End Property

        Friend ReadOnly Property nameColumn() As DataColumn
            Get
                Return Me.columnname
            End Get
        End Property

        Friend ReadOnly Property printnoColumn() As DataColumn
            Get
                Return Me.columnprintno
            End Get
        End Property

        Friend ReadOnly Property descriptionColumn() As DataColumn
            Get
                Return Me.columndescription
            End Get
        End Property

        Friend ReadOnly Property mediumColumn() As DataColumn
            Get
                Return Me.columnmedium
            End Get
        End Property

        Friend ReadOnly Property priceColumn() As DataColumn
            Get
                Return Me.columnprice
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As PrintsSoldRow
            Get
                Return CType(Me.Rows(index), PrintsSoldRow)
            End Get
        End Property

        Public Sub AddPrintsSoldRow(ByVal row As PrintsSoldRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' MyBase.Clone builds the copy through CreateInstance. InitVars then repoints the column
        ''' fields to the copy's columns by name, so the typed properties of the copy's rows do not
        ''' address this table's column objects.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As PrintsSoldDataTable = CType(MyBase.Clone, PrintsSoldDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PrintsSoldDataTable
        End Function

        ''' <summary>
        ''' Looks up each column by name. A name that is not found leaves its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnartistid = Me.Columns("artistid")
            Me.columnname = Me.Columns("name")
            Me.columnprintno = Me.Columns("printno")
            Me.columndescription = Me.Columns("description")
            Me.columnmedium = Me.Columns("medium")
            Me.columnprice = Me.Columns("price")
        End Sub

        ''' <summary>
        ''' artistid, printno and description are created with AllowDBNull False, so a row that
        ''' leaves any of them unset cannot be added. name, medium and price may stay DBNull, which
        ''' is why only their getters catch the cast failure.
        ''' </summary>
        Private Sub InitClass()
            Me.columnartistid = Me.Columns.Add("artistid", GetType(String))
            Me.columnname = Me.Columns.Add("name", GetType(String))
            Me.columnprintno = Me.Columns.Add("printno", GetType(Integer))
            Me.columndescription = Me.Columns.Add("description", GetType(String))
            Me.columnmedium = Me.Columns.Add("medium", GetType(String))
            Me.columnprice = Me.Columns.Add("price", GetType(Decimal))
            Me.columnartistid.AllowDBNull = False
            Me.columnprintno.AllowDBNull = False
            Me.columndescription.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Returns a detached PrintsSoldRow; set artistid, printno and description before calling
        ''' AddPrintsSoldRow.
        ''' </summary>
        Public Function NewPrintsSoldRow() As PrintsSoldRow
            Return CType(Me.NewRow, PrintsSoldRow)
        End Function

        ''' <summary>
        ''' Supplies the typed row that the properties below depend on, since its constructor
        ''' captures the owning table.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PrintsSoldRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PrintsSoldRow)
        End Function

        ''' <summary>
        ''' The base event fires first, then PrintsSoldRowChanged with the cast row.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PrintsSoldRowChanged(Me, New PrintsSoldRowChangeEvent(CType(e.Row, PrintsSoldRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PrintsSoldRowChanging(Me, New PrintsSoldRowChangeEvent(CType(e.Row, PrintsSoldRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PrintsSoldRowDeleted(Me, New PrintsSoldRowChangeEvent(CType(e.Row, PrintsSoldRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PrintsSoldRowDeleting(Me, New PrintsSoldRowChangeEvent(CType(e.Row, PrintsSoldRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the sale line outright rather than marking it Deleted.
        ''' </summary>
        Public Sub RemovePrintsSoldRow(ByVal row As PrintsSoldRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for one sale line. Each property reads or writes its column through the owning
    ''' table's cached column field.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintsSoldRow
        Inherits DataRow

        ''' <summary>
        ''' The owning table, captured once at construction; the builder has already attached the
        ''' row to its table by the time the base constructor returns.
        ''' </summary>
        Private tablePrintsSold As PrintsSoldDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablePrintsSold = CType(Me.Table, PrintsSoldDataTable)
        End Sub

        ''' <summary>
        ''' The getter casts directly, with no DBNull handling, because the column disallows DBNull
        ''' for rows in the table.
        ''' </summary>
        Public Property artistid() As String
            Get
                Return CType(Me(Me.tablePrintsSold.artistidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintsSold.artistidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' On DBNull the cast throws InvalidCastException, which is rethrown as
        ''' StrongTypingException with the original as its inner exception. Callers that may meet an
        ''' unset name must catch that exception.
        ''' </summary>
        Public Property name() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintsSold.nameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintsSold.nameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' An Integer column that rejects DBNull; the setter stores the value through the cached
        ''' column.
        ''' </summary>
        Public Property printno() As Integer
            Get
                Return CType(Me(Me.tablePrintsSold.printnoColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tablePrintsSold.printnoColumn) = Value
            End Set
        End Property

        Public Property description() As String
            Get
                Return CType(Me(Me.tablePrintsSold.descriptionColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintsSold.descriptionColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Same DBNull handling as name; SetmediumNull below stores DBNull explicitly.
        ''' </summary>
        Public Property medium() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintsSold.mediumColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintsSold.mediumColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Same DBNull handling as name, so reading the price of a line whose price was never set
        ''' throws StrongTypingException.
        ''' </summary>
        Public Property price() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePrintsSold.priceColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tablePrintsSold.priceColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Writes System.Convert.DBNull, so afterwards the medium getter throws
        ''' StrongTypingException until a new value is set.
        ''' </summary>
        Public Sub SetmediumNull()
            Me(Me.tablePrintsSold.mediumColumn) = System.Convert.DBNull
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintsSoldRowChangeEvent
        Inherits EventArgs

        Private eventRow As PrintsSoldRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Captures the row and action once; the read-only properties below return them unchanged
        ''' to every handler of the event.
        ''' </summary>
        Public Sub New(ByVal row As PrintsSoldRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PrintsSoldRow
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
End Class
