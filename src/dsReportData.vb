' The typed DataSet that the reports are filled into. Keys let a retried Fill merge rows.
<System.ComponentModel.DesignerCategory("code"), System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class dsReportData
    Inherits DataSet

    ''' <summary>
    ''' The ten table fields are created and added to Tables by InitClass, then looked up again by
    ''' table name in InitVars after a Clone or a table removal. Each read-only property below just
    ''' returns its field, so a field and the Tables entry of the same name are expected to be the
    ''' same object.
    ''' </summary>
    Private tableArtistGrid As ArtistGridDataTable

    Private tableArtshowStats As ArtshowStatsDataTable

    Private tableArtistControl As ArtistControlDataTable

    Private tableArtistControlDetail As ArtistControlDetailDataTable

    Private tableBidSheets As BidSheetsDataTable

    Private tableAuctionList As AuctionListDataTable

    Private tableBidderReceipt As BidderReceiptDataTable

    Private tableBidderReceiptDetail As BidderReceiptDetailDataTable

    Private tablePrintshopControlDetail As PrintshopControlDetailDataTable

    Private tablePrintshopDisplaySheets As PrintshopDisplaySheetsDataTable

    ''' <summary>
    ''' Each typed table raises its four row events through one of these ten delegates. The sender
    ''' is the table, and the argument carries the row, already cast to that table's row class,
    ''' together with the DataRowAction that caused the event.
    ''' </summary>
    Public Delegate Sub ArtistGridRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistGridRowChangeEvent)

    Public Delegate Sub ArtshowStatsRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtshowStatsRowChangeEvent)

    Public Delegate Sub ArtistControlRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistControlRowChangeEvent)

    Public Delegate Sub ArtistControlDetailRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistControlDetailRowChangeEvent)

    Public Delegate Sub BidSheetsRowChangeEventHandler(ByVal sender As Object, ByVal e As BidSheetsRowChangeEvent)

    Public Delegate Sub AuctionListRowChangeEventHandler(ByVal sender As Object, ByVal e As AuctionListRowChangeEvent)

    Public Delegate Sub BidderReceiptRowChangeEventHandler(ByVal sender As Object, ByVal e As BidderReceiptRowChangeEvent)

    Public Delegate Sub BidderReceiptDetailRowChangeEventHandler(ByVal sender As Object, ByVal e As BidderReceiptDetailRowChangeEvent)

    Public Delegate Sub PrintshopControlDetailRowChangeEventHandler(ByVal sender As Object, ByVal e As PrintshopControlDetailRowChangeEvent)

    Public Delegate Sub PrintshopDisplaySheetsRowChangeEventHandler(ByVal sender As Object, ByVal e As PrintshopDisplaySheetsRowChangeEvent)

    Public Sub New()
        MyBase.New()
        ' InitClass runs before the collection handlers are attached. The ten Tables.Add calls it
        ' makes therefore never reach SchemaChanged, which only acts on removals in any case.
        Me.InitClass()
        ' One handler serves both the table and relation collections. No relation is created in
        ' this class, so a table removal, or the removal of a relation added elsewhere, is what
        ' makes it rerun InitVars.
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Browsable(False) keeps the table out of property grids.
    ''' DesignerSerializationVisibility.Content tells designer serialization to treat the table's
    ''' contents, not the reference, as the value. ShouldSerializeArtistGrid, returning False
    ''' further down, then stops that content from being persisted. The other nine table properties
    ''' follow the same pattern.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ArtistGrid() As ArtistGridDataTable
        Get
            ' After the ArtistGrid table is removed from Tables, SchemaChanged reruns InitVars,
            ' which sets this field to Nothing, so the property returns Nothing rather than the
            ' detached table.
            Return Me.tableArtistGrid
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ArtshowStats() As ArtshowStatsDataTable
        Get
            ' The returned table also exposes Friend DataColumn properties for its 45 columns,
            ' which the other code can use instead of column-name strings.
            Return Me.tableArtshowStats
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ArtistControl() As ArtistControlDataTable
        Get
            Return Me.tableArtistControl
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ArtistControlDetail() As ArtistControlDetailDataTable
        Get
            Return Me.tableArtistControlDetail
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property BidSheets() As BidSheetsDataTable
        Get
            Return Me.tableBidSheets
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property AuctionList() As AuctionListDataTable
        Get
            Return Me.tableAuctionList
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property BidderReceipt() As BidderReceiptDataTable
        Get
            ' This table's rows are BidderReceiptRow objects, which carry typed properties for
            ' seven of its columns.
            Return Me.tableBidderReceipt
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property BidderReceiptDetail() As BidderReceiptDetailDataTable
        Get
            Return Me.tableBidderReceiptDetail
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PrintshopControlDetail() As PrintshopControlDetailDataTable
        Get
            Return Me.tablePrintshopControlDetail
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PrintshopDisplaySheets() As PrintshopDisplaySheetsDataTable
        Get
            Return Me.tablePrintshopDisplaySheets
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema (tables, columns, keys and DataSet settings) but no rows
    ''' into a new dsReportData. InitVars then finds each table by name, so the clone's typed
    ''' properties return the tables actually in the clone's Tables collection. It also makes the
    ''' three tables that cache columns rebind them.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As dsReportData = CType(MyBase.Clone, dsReportData)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False tells designer serialization not to persist the Tables collection. The
    ''' constructor rebuilds every table through InitClass, so the schema never has to come from
    ''' serialized state.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Relations get the same treatment as Tables, and InitClass defines no relations to persist.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Tables(name) returns Nothing when no table has that name, so a removed table leaves its
    ''' field, and its property, as Nothing. If a table with the name exists but is not the typed
    ''' class, the CType throws InvalidCastException. Only ArtshowStats, BidderReceipt and
    ''' BidderReceiptDetail cache DataColumn fields, which is why only those three get a nested
    ''' InitVars call.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableArtistGrid = CType(Me.Tables("ArtistGrid"), ArtistGridDataTable)
        Me.tableArtshowStats = CType(Me.Tables("ArtshowStats"), ArtshowStatsDataTable)
        ' The guard skips the nested call when ArtshowStats is missing, because calling InitVars
        ' on Nothing would throw NullReferenceException. When the table exists, its InitVars
        ' rebinds all 45 column fields by name.
        If Not (Me.tableArtshowStats Is Nothing) Then
            Me.tableArtshowStats.InitVars()
        End If
        Me.tableArtistControl = CType(Me.Tables("ArtistControl"), ArtistControlDataTable)
        Me.tableArtistControlDetail = CType(Me.Tables("ArtistControlDetail"), ArtistControlDetailDataTable)
        Me.tableBidSheets = CType(Me.Tables("BidSheets"), BidSheetsDataTable)
        Me.tableAuctionList = CType(Me.Tables("AuctionList"), AuctionListDataTable)
        Me.tableBidderReceipt = CType(Me.Tables("BidderReceipt"), BidderReceiptDataTable)
        ' Same guard for BidderReceipt, whose seven cached columns back the typed properties of
        ' BidderReceiptRow. A stale column field there would make those properties read a column
        ' that is not in the table.
        If Not (Me.tableBidderReceipt Is Nothing) Then
            Me.tableBidderReceipt.InitVars()
        End If
        Me.tableBidderReceiptDetail = CType(Me.Tables("BidderReceiptDetail"), BidderReceiptDetailDataTable)
        ' Same guard for BidderReceiptDetail, whose three cached columns back
        ' BidderReceiptDetailRow and form part of its primary key.
        If Not (Me.tableBidderReceiptDetail Is Nothing) Then
            Me.tableBidderReceiptDetail.InitVars()
        End If
        Me.tablePrintshopControlDetail = CType(Me.Tables("PrintshopControlDetail"), PrintshopControlDetailDataTable)
        Me.tablePrintshopDisplaySheets = CType(Me.Tables("PrintshopDisplaySheets"), PrintshopDisplaySheetsDataTable)
    End Sub

    ''' <summary>
    ''' The DataSet-wide settings are set first, then the ten tables are created and added. None of
    ''' the tables sets its own CaseSensitive or Locale, so each takes these values from the
    ''' DataSet.
    ''' </summary>
    Private Sub InitClass()
        ' DataSetName becomes the root element name when the DataSet is written to or read from
        ' XML.
        Me.DataSetName = "dsReportData"
        Me.Prefix = ""
        ' Namespace is the XML namespace used when the DataSet reads or writes XML and XSD. The
        ' empty Prefix set just above means elements are written without a namespace prefix.
        Me.Namespace = "http://www.tempuri.org/dsReportData.xsd"
        ' String comparison and sorting in every table, including primary-key lookups, use en-US
        ' culture rules whatever the culture of the machine running the program.
        Me.Locale = New System.Globalization.CultureInfo("en-US")
        ' With CaseSensitive False, string keys compare without regard to case. In ArtistGrid, a
        ' row with artistid "ab12" already present makes adding a row with "AB12" throw
        ' ConstraintException, and a loaded row keyed "AB12" matches the existing "ab12" row.
        Me.CaseSensitive = False
        ' With EnforceConstraints True, the uniqueness and not-null rules that the primary keys
        ' create are checked as rows are added or changed. A duplicate or null key is rejected
        ' with an exception at that moment.
        Me.EnforceConstraints = True
        ' The order of these adds is the index order in Tables: ArtistGrid is at index 0 and
        ' PrintshopDisplaySheets at index 9. Code that reaches a table by index rather than by
        ' name depends on this order.
        Me.tableArtistGrid = New ArtistGridDataTable()
        Me.Tables.Add(Me.tableArtistGrid)
        Me.tableArtshowStats = New ArtshowStatsDataTable()
        Me.Tables.Add(Me.tableArtshowStats)
        Me.tableArtistControl = New ArtistControlDataTable()
        Me.Tables.Add(Me.tableArtistControl)
        Me.tableArtistControlDetail = New ArtistControlDetailDataTable()
        Me.Tables.Add(Me.tableArtistControlDetail)
        Me.tableBidSheets = New BidSheetsDataTable()
        Me.Tables.Add(Me.tableBidSheets)
        Me.tableAuctionList = New AuctionListDataTable()
        Me.Tables.Add(Me.tableAuctionList)
        Me.tableBidderReceipt = New BidderReceiptDataTable()
        Me.Tables.Add(Me.tableBidderReceipt)
        Me.tableBidderReceiptDetail = New BidderReceiptDetailDataTable()
        Me.Tables.Add(Me.tableBidderReceiptDetail)
        Me.tablePrintshopControlDetail = New PrintshopControlDetailDataTable()
        Me.Tables.Add(Me.tablePrintshopControlDetail)
        Me.tablePrintshopDisplaySheets = New PrintshopDisplaySheetsDataTable()
        Me.Tables.Add(Me.tablePrintshopDisplaySheets)
    End Sub

    ''' <summary>
    ''' The component model finds ShouldSerializeArtistGrid by its name, pairing it with the
    ''' ArtistGrid property. Returning False means the property is never persisted, and being
    ''' Private does not hide it because the lookup uses reflection. The nine methods below apply
    ''' the same rule to the other tables.
    ''' </summary>
    Private Function ShouldSerializeArtistGrid() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeArtshowStats() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeArtistControl() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeArtistControlDetail() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeBidSheets() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeAuctionList() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeBidderReceipt() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeBidderReceiptDetail() As Boolean
        Return False
    End Function

    Private Function ShouldSerializePrintshopControlDetail() As Boolean
        Return False
    End Function

    Private Function ShouldSerializePrintshopDisplaySheets() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Only removals trigger a rebind. For example, ds.Tables.Remove("AuctionList") raises
    ''' CollectionChanged with Remove, InitVars runs, tableAuctionList becomes Nothing, and
    ''' AuctionList then returns Nothing. Adds and refreshes are ignored, so fields are rebound only
    ''' here and in Clone.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If e.Action = System.ComponentModel.CollectionChangeAction.Remove Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' ArtistGridDataTable holds 18 columns that are added by name without cached DataColumn
    ''' fields, so its rows are read and written by column name. Its key is artistid alone, which
    ''' allows at most one row per artist.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistGridDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' These typed events are raised from the On* overrides below, each after the matching base
        ''' DataTable event. A handler on the base RowChanged therefore runs before a handler on
        ''' ArtistGridRowChanged for the same change.
        ''' </summary>
        Public Event ArtistGridRowChanging As ArtistGridRowChangeEventHandler
        Public Event ArtistGridRowChanged As ArtistGridRowChangeEventHandler
        Public Event ArtistGridRowDeleting As ArtistGridRowChangeEventHandler
        Public Event ArtistGridRowDeleted As ArtistGridRowChangeEventHandler

        ''' <summary>
        ''' The constructor is Friend, so only code in the same assembly, such as
        ''' dsReportData.InitClass, can build the table. MyBase.New sets the TableName that
        ''' dsReportData.InitVars looks up.
        ''' </summary>
        Friend Sub New()
            MyBase.New("ArtistGrid")
            Me.InitClass()
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The default property lets callers write table(0). Rows are indexed in the order they
        ''' were added, and an index outside 0 to Count - 1 throws IndexOutOfRangeException. The
        ''' cast succeeds because NewRowFromBuilder creates the table's rows as ArtistGridRow.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtistGridRow
            Get
                Return CType(Me.Rows(index), ArtistGridRow)
            End Get
        End Property

        ''' <summary>
        ''' The row must come from NewArtistGridRow on this table. A row that belongs to another
        ''' table, or is already in this one, throws ArgumentException. A DBNull artistid throws
        ''' NoNullAllowedException, and an artistid equal, ignoring case, to an existing one throws
        ''' ConstraintException.
        ''' </summary>
        Public Sub AddArtistGridRow(ByVal row As ArtistGridRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' For Each over the table walks Rows in Rows order, and each item can be cast to
        ''' ArtistGridRow. Rows marked Deleted are included, and reading their current values
        ''' throws.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base table calls CreateInstance when it copies itself, for example in Clone or Copy.
        ''' The copy is then an ArtistGridDataTable whose rows are ArtistGridRow, rather than a
        ''' plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtistGridDataTable
        End Function

        ''' <summary>
        ''' When rows are loaded by a data adapter, result columns are matched to these columns by
        ''' name, so these names must match the names the query returns. Add order sets each
        ''' column's position in ItemArray: artistid is 0 and comment is 17.
        ''' </summary>
        Private Sub InitClass()
            Me.Columns.Add("artistid", GetType(String))
            Me.Columns.Add("lastname", GetType(String))
            Me.Columns.Add("firstname", GetType(String))
            Me.Columns.Add("panels", GetType(Integer))
            Me.Columns.Add("tables", GetType(Integer))
            Me.Columns.Add("prints", GetType(Integer))
            Me.Columns.Add("alley", GetType(Integer))
            Me.Columns.Add("fees", GetType(Decimal))
            Me.Columns.Add("feeadjust", GetType(Decimal))
            Me.Columns.Add("mailin", GetType(Boolean))
            Me.Columns.Add("retpostage", GetType(Decimal))
            Me.Columns.Add("award", GetType(Decimal))
            Me.Columns.Add("wantpower", GetType(Boolean))
            Me.Columns.Add("wantlights", GetType(Boolean))
            Me.Columns.Add("wantdoublewide", GetType(Boolean))
            Me.Columns.Add("printshop", GetType(Boolean))
            Me.Columns.Add("location", GetType(String))
            Me.Columns.Add("comment", GetType(String))
            ' Making artistid the primary key sets its Unique to True and its AllowDBNull to
            ' False, and lets Rows.Find look up a row by artistid.
            Me.PrimaryKey = New DataColumn() {Me.Columns("artistid")}
        End Sub

        ''' <summary>
        ''' The new row is detached. It has the table's schema, but no column sets a default, so
        ''' every value starts as DBNull. It is not in Rows, and does not count, until
        ''' AddArtistGridRow is called with it.
        ''' </summary>
        Public Function NewArtistGridRow() As ArtistGridRow
            Return CType(Me.NewRow, ArtistGridRow)
        End Function

        ''' <summary>
        ''' The base table calls this whenever it needs a new row object, both for NewRow and when
        ''' loading data. That is why the table's rows are ArtistGridRow and why the casts in Item
        ''' and the event overrides succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtistGridRow(builder)
        End Function

        ''' <summary>
        ''' The base table uses this type when it builds arrays of rows, such as the result of
        ''' Select, so those arrays can be cast to ArtistGridRow().
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtistGridRow)
        End Function

        ''' <summary>
        ''' The base call first notifies ordinary RowChanged handlers, then the typed event follows.
        ''' It fires after an add, change, commit or rollback, and Action tells the handler which
        ''' one happened.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtistGridRowChanged(Me, New ArtistGridRowChangeEvent(CType(e.Row, ArtistGridRow), e.Action))
        End Sub

        ''' <summary>
        ''' RowChanging fires before the change is applied. An exception thrown by a handler of
        ''' either the base or the typed event propagates to the code that made the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtistGridRowChanging(Me, New ArtistGridRowChangeEvent(CType(e.Row, ArtistGridRow), e.Action))
        End Sub

        ''' <summary>
        ''' By the time RowDeleted fires, the row is marked Deleted. Reading its current values
        ''' throws DeletedRowInaccessibleException, while its original values stay readable through
        ''' DataRowVersion.Original.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtistGridRowDeleted(Me, New ArtistGridRowChangeEvent(CType(e.Row, ArtistGridRow), e.Action))
        End Sub

        ''' <summary>
        ''' RowDeleting fires while the row's values are still readable, so a handler that needs the
        ''' row's data must read it here rather than in RowDeleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtistGridRowDeleting(Me, New ArtistGridRowChangeEvent(CType(e.Row, ArtistGridRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out of the table entirely instead of only marking it Deleted,
        ''' so no deleted row remains for a later adapter update. It still raises the deleting and
        ''' deleted events, and a row not in this table throws IndexOutOfRangeException.
        ''' </summary>
        Public Sub RemoveArtistGridRow(ByVal row As ArtistGridRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' ArtistGridRow adds no typed accessors. Values are read through the base indexer by column
    ''' name: row("panels") gives a boxed Integer, or DBNull.Value if the column was never set. The
    ''' Friend constructor means only the table creates these rows.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistGridRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    ''' <summary>
    ''' The argument is fixed at construction. Row and Action are read-only, so every handler of one
    ''' event sees the same row and action.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistGridRowChangeEvent
        Inherits EventArgs

        Private eventRow As ArtistGridRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As ArtistGridRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ArtistGridRow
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
    ''' Unlike ArtistGrid, ArtshowStatsDataTable caches each of its 45 columns in a field exposed
    ''' through a Friend property. It sets no primary key, so any number of rows with the same
    ''' values can coexist, loaded rows are appended rather than matched, and Rows.Find throws
    ''' MissingPrimaryKeyException.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtshowStatsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Public Event ArtshowStatsRowChanging As ArtshowStatsRowChangeEventHandler
        Public Event ArtshowStatsRowChanged As ArtshowStatsRowChangeEventHandler
        Public Event ArtshowStatsRowDeleting As ArtshowStatsRowChangeEventHandler
        Public Event ArtshowStatsRowDeleted As ArtshowStatsRowChangeEventHandler

        ''' <summary>
        ''' Each column field is assigned twice: by InitClass from the DataColumn that Columns.Add
        ''' returns, and by InitVars through lookup by name. Both methods have to use the same name
        ''' for a column, or that column's Friend property ends up returning Nothing.
        ''' </summary>
        Private columnnumartists As DataColumn

        Private columnnumpanels As DataColumn

        Private columnnumtables As DataColumn

        Private columnnummailin As DataColumn

        Private columnnumpower As DataColumn

        Private columnnumlights As DataColumn

        Private columnnumdwide As DataColumn

        Private columnnumprintshop As DataColumn

        Private columnnumprints As DataColumn

        Private columnnumalley As DataColumn

        Private columnnumbidders As DataColumn

        Private columnnumbuyers As DataColumn

        Private columnnumcollected As DataColumn

        Private columnnumuncollected As DataColumn

        Private columnnumpieces As DataColumn

        Private columnnumdisplayed As DataColumn

        Private columnnumnfs As DataColumn

        Private columnnumbroken As DataColumn

        Private columnnummissing As DataColumn

        Private columnnumwithdrawn As DataColumn

        Private columnnumereturned As DataColumn

        Private columnnumquicksale As DataColumn

        Private columnnumsold As DataColumn

        Private columnnumpaid As DataColumn

        Private columnnumauction As DataColumn

        Private columnnumpsartists As DataColumn

        Private columnnumpsprints As DataColumn

        Private columnnumpsdistinct As DataColumn

        Private columnnumpssold As DataColumn

        Private columnamtapayments As DataColumn

        Private columnamtafees As DataColumn

        Private columnamtretpostage As DataColumn

        Private columnamtawards As DataColumn

        Private columnamtsales As DataColumn

        Private columnamtauction As DataColumn

        Private columnamtquicksale As DataColumn

        Private columnamttaxcoll As DataColumn

        Private columnamtcommission As DataColumn

        Private columnamtbpayments As DataColumn

        Private columnamtbcash As DataColumn

        Private columnamtbcheck As DataColumn

        Private columnamtbccard As DataColumn

        Private columnamtpssales As DataColumn

        Private columnamtpstaxcoll As DataColumn

        Private columnamtpscommission As DataColumn

        Friend Sub New()
            MyBase.New("ArtshowStats")
            Me.InitClass()
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' These Friend properties are visible only inside the assembly. They hand back the cached
        ''' DataColumn, so indexing a row with them, as in row(table.numartistsColumn), skips a name
        ''' lookup. The value is Nothing if InitVars found no column of that name.
        ''' </summary>
        Friend ReadOnly Property numartistsColumn() As DataColumn
            Get
                Return Me.columnnumartists
            End Get
        End Property

        Friend ReadOnly Property numpanelsColumn() As DataColumn
            Get
                Return Me.columnnumpanels
            End Get
        End Property

        Friend ReadOnly Property numtablesColumn() As DataColumn
            Get
                Return Me.columnnumtables
            End Get
        End Property

        Friend ReadOnly Property nummailinColumn() As DataColumn
            Get
                Return Me.columnnummailin
            End Get
        End Property

        Friend ReadOnly Property numpowerColumn() As DataColumn
            Get
                Return Me.columnnumpower
            End Get
        End Property

        Friend ReadOnly Property numlightsColumn() As DataColumn
            Get
                Return Me.columnnumlights
            End Get
        End Property

        Friend ReadOnly Property numdwideColumn() As DataColumn
            Get
                Return Me.columnnumdwide
            End Get
        End Property

        Friend ReadOnly Property numprintshopColumn() As DataColumn
            Get
                Return Me.columnnumprintshop
            End Get
        End Property

        Friend ReadOnly Property numprintsColumn() As DataColumn
            Get
                Return Me.columnnumprints
            End Get
        End Property

        Friend ReadOnly Property numalleyColumn() As DataColumn
            Get
                Return Me.columnnumalley
            End Get
        End Property

        Friend ReadOnly Property numbiddersColumn() As DataColumn
            Get
                Return Me.columnnumbidders
            End Get
        End Property

        Friend ReadOnly Property numbuyersColumn() As DataColumn
            Get
                Return Me.columnnumbuyers
            End Get
        End Property

        Friend ReadOnly Property numcollectedColumn() As DataColumn
            Get
                Return Me.columnnumcollected
            End Get
        End Property

        Friend ReadOnly Property numuncollectedColumn() As DataColumn
            Get
                Return Me.columnnumuncollected
            End Get
        End Property

        Friend ReadOnly Property numpiecesColumn() As DataColumn
            Get
                Return Me.columnnumpieces
            End Get
        End Property

        Friend ReadOnly Property numdisplayedColumn() As DataColumn
            Get
                Return Me.columnnumdisplayed
            End Get
        End Property

        Friend ReadOnly Property numnfsColumn() As DataColumn
            Get
                Return Me.columnnumnfs
            End Get
        End Property

        Friend ReadOnly Property numbrokenColumn() As DataColumn
            Get
                Return Me.columnnumbroken
            End Get
        End Property

        Friend ReadOnly Property nummissingColumn() As DataColumn
            Get
                Return Me.columnnummissing
            End Get
        End Property

        Friend ReadOnly Property numwithdrawnColumn() As DataColumn
            Get
                Return Me.columnnumwithdrawn
            End Get
        End Property

        Friend ReadOnly Property numereturnedColumn() As DataColumn
            Get
                Return Me.columnnumereturned
            End Get
        End Property

        Friend ReadOnly Property numquicksaleColumn() As DataColumn
            Get
                Return Me.columnnumquicksale
            End Get
        End Property

        Friend ReadOnly Property numsoldColumn() As DataColumn
            Get
                Return Me.columnnumsold
            End Get
        End Property

        Friend ReadOnly Property numpaidColumn() As DataColumn
            Get
                Return Me.columnnumpaid
            End Get
        End Property

        Friend ReadOnly Property numauctionColumn() As DataColumn
            Get
                Return Me.columnnumauction
            End Get
        End Property

        Friend ReadOnly Property numpsartistsColumn() As DataColumn
            Get
                Return Me.columnnumpsartists
            End Get
        End Property

        Friend ReadOnly Property numpsprintsColumn() As DataColumn
            Get
                Return Me.columnnumpsprints
            End Get
        End Property

        Friend ReadOnly Property numpsdistinctColumn() As DataColumn
            Get
                Return Me.columnnumpsdistinct
            End Get
        End Property

        Friend ReadOnly Property numpssoldColumn() As DataColumn
            Get
                Return Me.columnnumpssold
            End Get
        End Property

        Friend ReadOnly Property amtapaymentsColumn() As DataColumn
            Get
                Return Me.columnamtapayments
            End Get
        End Property

        Friend ReadOnly Property amtafeesColumn() As DataColumn
            Get
                Return Me.columnamtafees
            End Get
        End Property

        Friend ReadOnly Property amtretpostageColumn() As DataColumn
            Get
                Return Me.columnamtretpostage
            End Get
        End Property

        Friend ReadOnly Property amtawardsColumn() As DataColumn
            Get
                Return Me.columnamtawards
            End Get
        End Property

        Friend ReadOnly Property amtsalesColumn() As DataColumn
            Get
                Return Me.columnamtsales
            End Get
        End Property

        Friend ReadOnly Property amtauctionColumn() As DataColumn
            Get
                Return Me.columnamtauction
            End Get
        End Property

        Friend ReadOnly Property amtquicksaleColumn() As DataColumn
            Get
                Return Me.columnamtquicksale
            End Get
        End Property

        ''' <summary>
        ''' amttaxcoll is one of the four Single columns of this table, along with amtcommission,
        ''' amtpstaxcoll and amtpscommission. All other amt columns are Decimal.
        ''' </summary>
        Friend ReadOnly Property amttaxcollColumn() As DataColumn
            Get
                Return Me.columnamttaxcoll
            End Get
        End Property

        Friend ReadOnly Property amtcommissionColumn() As DataColumn
            Get
                Return Me.columnamtcommission
            End Get
        End Property

        Friend ReadOnly Property amtbpaymentsColumn() As DataColumn
            Get
                Return Me.columnamtbpayments
            End Get
        End Property

        Friend ReadOnly Property amtbcashColumn() As DataColumn
            Get
                Return Me.columnamtbcash
            End Get
        End Property

        Friend ReadOnly Property amtbcheckColumn() As DataColumn
            Get
                Return Me.columnamtbcheck
            End Get
        End Property

        Friend ReadOnly Property amtbccardColumn() As DataColumn
            Get
                Return Me.columnamtbccard
            End Get
        End Property

        Friend ReadOnly Property amtpssalesColumn() As DataColumn
            Get
                Return Me.columnamtpssales
            End Get
        End Property

        Friend ReadOnly Property amtpstaxcollColumn() As DataColumn
            Get
                Return Me.columnamtpstaxcoll
            End Get
        End Property

        Friend ReadOnly Property amtpscommissionColumn() As DataColumn
            Get
                Return Me.columnamtpscommission
            End Get
        End Property

        ''' <summary>
        ''' Indexing follows Rows order. Since there is no key, rows with identical values each keep
        ''' their own index.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtshowStatsRow
            Get
                Return CType(Me.Rows(index), ArtshowStatsRow)
            End Get
        End Property

        ''' <summary>
        ''' With no unique constraint on this table, Add cannot throw ConstraintException here. A
        ''' row created by another table, or one already added, still throws ArgumentException.
        ''' </summary>
        Public Sub AddArtshowStatsRow(ByVal row As ArtshowStatsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base Clone builds the copy through CreateInstance and copies the columns. InitVars
        ''' then points the 45 fields at the columns actually in the copy, found by name, so the
        ''' clone's Friend column properties refer to its own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ArtshowStatsDataTable = CType(MyBase.Clone, ArtshowStatsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtshowStatsDataTable
        End Function

        ''' <summary>
        ''' Each name here matches one used in InitClass. A name that does not match leaves its
        ''' field as Nothing, with no exception until that column property is used to index a row.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnnumartists = Me.Columns("numartists")
            Me.columnnumpanels = Me.Columns("numpanels")
            Me.columnnumtables = Me.Columns("numtables")
            Me.columnnummailin = Me.Columns("nummailin")
            Me.columnnumpower = Me.Columns("numpower")
            Me.columnnumlights = Me.Columns("numlights")
            Me.columnnumdwide = Me.Columns("numdwide")
            Me.columnnumprintshop = Me.Columns("numprintshop")
            Me.columnnumprints = Me.Columns("numprints")
            Me.columnnumalley = Me.Columns("numalley")
            Me.columnnumbidders = Me.Columns("numbidders")
            Me.columnnumbuyers = Me.Columns("numbuyers")
            Me.columnnumcollected = Me.Columns("numcollected")
            Me.columnnumuncollected = Me.Columns("numuncollected")
            Me.columnnumpieces = Me.Columns("numpieces")
            Me.columnnumdisplayed = Me.Columns("numdisplayed")
            Me.columnnumnfs = Me.Columns("numnfs")
            Me.columnnumbroken = Me.Columns("numbroken")
            Me.columnnummissing = Me.Columns("nummissing")
            Me.columnnumwithdrawn = Me.Columns("numwithdrawn")
            Me.columnnumereturned = Me.Columns("numereturned")
            Me.columnnumquicksale = Me.Columns("numquicksale")
            Me.columnnumsold = Me.Columns("numsold")
            Me.columnnumpaid = Me.Columns("numpaid")
            Me.columnnumauction = Me.Columns("numauction")
            Me.columnnumpsartists = Me.Columns("numpsartists")
            Me.columnnumpsprints = Me.Columns("numpsprints")
            Me.columnnumpsdistinct = Me.Columns("numpsdistinct")
            Me.columnnumpssold = Me.Columns("numpssold")
            Me.columnamtapayments = Me.Columns("amtapayments")
            Me.columnamtafees = Me.Columns("amtafees")
            Me.columnamtretpostage = Me.Columns("amtretpostage")
            Me.columnamtawards = Me.Columns("amtawards")
            Me.columnamtsales = Me.Columns("amtsales")
            Me.columnamtauction = Me.Columns("amtauction")
            Me.columnamtquicksale = Me.Columns("amtquicksale")
            Me.columnamttaxcoll = Me.Columns("amttaxcoll")
            Me.columnamtcommission = Me.Columns("amtcommission")
            Me.columnamtbpayments = Me.Columns("amtbpayments")
            Me.columnamtbcash = Me.Columns("amtbcash")
            Me.columnamtbcheck = Me.Columns("amtbcheck")
            Me.columnamtbccard = Me.Columns("amtbccard")
            Me.columnamtpssales = Me.Columns("amtpssales")
            Me.columnamtpstaxcoll = Me.Columns("amtpstaxcoll")
            Me.columnamtpscommission = Me.Columns("amtpscommission")
        End Sub

        ''' <summary>
        ''' The table has 29 Integer columns, all named num, followed by 16 amt columns: 12 Decimal
        ''' and 4 Single. Both InitClass and InitVars fill the fields, because InitClass alone would
        ''' not cover a clone.
        ''' </summary>
        Private Sub InitClass()
            Me.columnnumartists = Me.Columns.Add("numartists", GetType(Integer))
            Me.columnnumpanels = Me.Columns.Add("numpanels", GetType(Integer))
            Me.columnnumtables = Me.Columns.Add("numtables", GetType(Integer))
            Me.columnnummailin = Me.Columns.Add("nummailin", GetType(Integer))
            Me.columnnumpower = Me.Columns.Add("numpower", GetType(Integer))
            Me.columnnumlights = Me.Columns.Add("numlights", GetType(Integer))
            Me.columnnumdwide = Me.Columns.Add("numdwide", GetType(Integer))
            Me.columnnumprintshop = Me.Columns.Add("numprintshop", GetType(Integer))
            Me.columnnumprints = Me.Columns.Add("numprints", GetType(Integer))
            Me.columnnumalley = Me.Columns.Add("numalley", GetType(Integer))
            Me.columnnumbidders = Me.Columns.Add("numbidders", GetType(Integer))
            Me.columnnumbuyers = Me.Columns.Add("numbuyers", GetType(Integer))
            Me.columnnumcollected = Me.Columns.Add("numcollected", GetType(Integer))
            Me.columnnumuncollected = Me.Columns.Add("numuncollected", GetType(Integer))
            Me.columnnumpieces = Me.Columns.Add("numpieces", GetType(Integer))
            Me.columnnumdisplayed = Me.Columns.Add("numdisplayed", GetType(Integer))
            Me.columnnumnfs = Me.Columns.Add("numnfs", GetType(Integer))
            Me.columnnumbroken = Me.Columns.Add("numbroken", GetType(Integer))
            Me.columnnummissing = Me.Columns.Add("nummissing", GetType(Integer))
            Me.columnnumwithdrawn = Me.Columns.Add("numwithdrawn", GetType(Integer))
            Me.columnnumereturned = Me.Columns.Add("numereturned", GetType(Integer))
            Me.columnnumquicksale = Me.Columns.Add("numquicksale", GetType(Integer))
            Me.columnnumsold = Me.Columns.Add("numsold", GetType(Integer))
            Me.columnnumpaid = Me.Columns.Add("numpaid", GetType(Integer))
            Me.columnnumauction = Me.Columns.Add("numauction", GetType(Integer))
            Me.columnnumpsartists = Me.Columns.Add("numpsartists", GetType(Integer))
            Me.columnnumpsprints = Me.Columns.Add("numpsprints", GetType(Integer))
            Me.columnnumpsdistinct = Me.Columns.Add("numpsdistinct", GetType(Integer))
            Me.columnnumpssold = Me.Columns.Add("numpssold", GetType(Integer))
            Me.columnamtapayments = Me.Columns.Add("amtapayments", GetType(Decimal))
            Me.columnamtafees = Me.Columns.Add("amtafees", GetType(Decimal))
            Me.columnamtretpostage = Me.Columns.Add("amtretpostage", GetType(Decimal))
            Me.columnamtawards = Me.Columns.Add("amtawards", GetType(Decimal))
            Me.columnamtsales = Me.Columns.Add("amtsales", GetType(Decimal))
            Me.columnamtauction = Me.Columns.Add("amtauction", GetType(Decimal))
            Me.columnamtquicksale = Me.Columns.Add("amtquicksale", GetType(Decimal))
            ' A Single holds about seven significant digits. For example, 123456.78 is stored as
            ' 123456.78125 and prints as 123456.8, while the Decimal columns keep exact decimal
            ' digits.
            Me.columnamttaxcoll = Me.Columns.Add("amttaxcoll", GetType(Single))
            Me.columnamtcommission = Me.Columns.Add("amtcommission", GetType(Single))
            Me.columnamtbpayments = Me.Columns.Add("amtbpayments", GetType(Decimal))
            Me.columnamtbcash = Me.Columns.Add("amtbcash", GetType(Decimal))
            Me.columnamtbcheck = Me.Columns.Add("amtbcheck", GetType(Decimal))
            Me.columnamtbccard = Me.Columns.Add("amtbccard", GetType(Decimal))
            Me.columnamtpssales = Me.Columns.Add("amtpssales", GetType(Decimal))
            Me.columnamtpstaxcoll = Me.Columns.Add("amtpstaxcoll", GetType(Single))
            Me.columnamtpscommission = Me.Columns.Add("amtpscommission", GetType(Single))
        End Sub

        ''' <summary>
        ''' The new row starts with all 45 values DBNull and is detached until AddArtshowStatsRow.
        ''' Because the row class has no typed properties, values are set by column:
        ''' row(table.numartistsColumn) = 12.
        ''' </summary>
        Public Function NewArtshowStatsRow() As ArtshowStatsRow
            Return CType(Me.NewRow, ArtshowStatsRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtshowStatsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtshowStatsRow)
        End Function

        ''' <summary>
        ''' Base handlers run first, then the typed ArtshowStatsRowChanged, with the row cast to
        ''' ArtshowStatsRow.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtshowStatsRowChanged(Me, New ArtshowStatsRowChangeEvent(CType(e.Row, ArtshowStatsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtshowStatsRowChanging(Me, New ArtshowStatsRowChangeEvent(CType(e.Row, ArtshowStatsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtshowStatsRowDeleted(Me, New ArtshowStatsRowChangeEvent(CType(e.Row, ArtshowStatsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtshowStatsRowDeleting(Me, New ArtshowStatsRowChangeEvent(CType(e.Row, ArtshowStatsRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is removed outright rather than marked Deleted. Removing a row that is not in
        ''' this table throws IndexOutOfRangeException.
        ''' </summary>
        Public Sub RemoveArtshowStatsRow(ByVal row As ArtshowStatsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtshowStatsRowChangeEvent
        Inherits EventArgs

        Private eventRow As ArtshowStatsRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As ArtshowStatsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ArtshowStatsRow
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
    ''' ArtistControlDataTable has 21 columns reached by name and is keyed on artistid, so it holds
    ''' at most one row per artist. Its amounts are Decimal, except commission and total, which are
    ''' Single.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistControlDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Public Event ArtistControlRowChanging As ArtistControlRowChangeEventHandler
        Public Event ArtistControlRowChanged As ArtistControlRowChangeEventHandler
        Public Event ArtistControlRowDeleting As ArtistControlRowChangeEventHandler
        Public Event ArtistControlRowDeleted As ArtistControlRowChangeEventHandler

        Friend Sub New()
            MyBase.New("ArtistControl")
            Me.InitClass()
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtistControlRow
            Get
                Return CType(Me.Rows(index), ArtistControlRow)
            End Get
        End Property

        ''' <summary>
        ''' Adding a second row whose artistid matches an existing one, even in different case, such
        ''' as "A1" after "a1", throws ConstraintException. A DBNull artistid throws
        ''' NoNullAllowedException.
        ''' </summary>
        Public Sub AddArtistControlRow(ByVal row As ArtistControlRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtistControlDataTable
        End Function

        ''' <summary>
        ''' artistid is added eleventh, so it sits at ItemArray index 10 even though it is the key.
        ''' Code that fills rows by position must follow this order, from name at 0 to total at 20.
        ''' </summary>
        Private Sub InitClass()
            Me.Columns.Add("name", GetType(String))
            Me.Columns.Add("address1", GetType(String))
            Me.Columns.Add("address2", GetType(String))
            Me.Columns.Add("address3", GetType(String))
            Me.Columns.Add("country", GetType(String))
            Me.Columns.Add("phone", GetType(String))
            Me.Columns.Add("fax", GetType(String))
            Me.Columns.Add("email", GetType(String))
            Me.Columns.Add("web", GetType(String))
            Me.Columns.Add("agent", GetType(String))
            Me.Columns.Add("artistid", GetType(String))
            Me.Columns.Add("panels", GetType(Integer))
            Me.Columns.Add("tables", GetType(Integer))
            Me.Columns.Add("fees", GetType(Decimal))
            Me.Columns.Add("retpostage", GetType(Decimal))
            Me.Columns.Add("award", GetType(Decimal))
            Me.Columns.Add("paid", GetType(Decimal))
            Me.Columns.Add("totsold", GetType(Decimal))
            Me.Columns.Add("totprints", GetType(Decimal))
            ' commission and total are Single, unlike the Decimal fee and sales columns before
            ' them, so they carry the seven-digit precision of Single.
            Me.Columns.Add("commission", GetType(Single))
            Me.Columns.Add("total", GetType(Single))
            ' With the key set, Rows.Find("A1") returns the artist's row, or Nothing when there is
            ' none. Comparison ignores case and follows the DataSet's en-US locale.
            Me.PrimaryKey = New DataColumn() {Me.Columns("artistid")}
        End Sub

        ''' <summary>
        ''' The new row has every column DBNull. artistid must be set before AddArtistControlRow, or
        ''' the add throws NoNullAllowedException.
        ''' </summary>
        Public Function NewArtistControlRow() As ArtistControlRow
            Return CType(Me.NewRow, ArtistControlRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtistControlRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtistControlRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtistControlRowChanged(Me, New ArtistControlRowChangeEvent(CType(e.Row, ArtistControlRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtistControlRowChanging(Me, New ArtistControlRowChangeEvent(CType(e.Row, ArtistControlRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtistControlRowDeleted(Me, New ArtistControlRowChangeEvent(CType(e.Row, ArtistControlRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtistControlRowDeleting(Me, New ArtistControlRowChangeEvent(CType(e.Row, ArtistControlRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out entirely. A row that is not in this table throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Public Sub RemoveArtistControlRow(ByVal row As ArtistControlRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' ArtistControlRow adds nothing to DataRow. Its columns are read by name, as in
    ''' row("totsold"), which returns DBNull.Value when the column is unset.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistControlRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistControlRowChangeEvent
        Inherits EventArgs

        Private eventRow As ArtistControlRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As ArtistControlRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ArtistControlRow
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
    ''' ArtistControlDetailDataTable has 15 columns and a two-column key. Rows ("A1", 1), ("A1", 2)
    ''' and ("B2", 1) coexist, while a second ("a1", 2) collides with ("A1", 2) because keys ignore
    ''' case.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistControlDetailDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Public Event ArtistControlDetailRowChanging As ArtistControlDetailRowChangeEventHandler
        Public Event ArtistControlDetailRowChanged As ArtistControlDetailRowChangeEventHandler
        Public Event ArtistControlDetailRowDeleting As ArtistControlDetailRowChangeEventHandler
        Public Event ArtistControlDetailRowDeleted As ArtistControlDetailRowChangeEventHandler

        Friend Sub New()
            MyBase.New("ArtistControlDetail")
            Me.InitClass()
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtistControlDetailRow
            Get
                Return CType(Me.Rows(index), ArtistControlDetailRow)
            End Get
        End Property

        ''' <summary>
        ''' Both key columns must hold values, and the pair must be new to the table. Otherwise Add
        ''' throws NoNullAllowedException or ConstraintException.
        ''' </summary>
        Public Sub AddArtistControlDetailRow(ByVal row As ArtistControlDetailRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtistControlDetailDataTable
        End Function

        ''' <summary>
        ''' minafterauction is a String column while afterauction is Decimal, so the two hold
        ''' different kinds of value despite the similar names. auctionseq is an ordinary Integer
        ''' column, not part of the key, so it need not be unique.
        ''' </summary>
        Private Sub InitClass()
            Me.Columns.Add("artistid", GetType(String))
            Me.Columns.Add("pieceno", GetType(Integer))
            Me.Columns.Add("description", GetType(String))
            Me.Columns.Add("medium", GetType(String))
            Me.Columns.Add("reproduction", GetType(String))
            Me.Columns.Add("printno", GetType(Integer))
            Me.Columns.Add("printrun", GetType(Integer))
            Me.Columns.Add("minbid", GetType(Decimal))
            Me.Columns.Add("quicksale", GetType(Decimal))
            Me.Columns.Add("afterauction", GetType(Decimal))
            Me.Columns.Add("sold", GetType(Decimal))
            Me.Columns.Add("buyerid", GetType(String))
            Me.Columns.Add("state", GetType(String))
            Me.Columns.Add("minafterauction", GetType(String))
            Me.Columns.Add("auctionseq", GetType(Integer))
            ' Setting this key makes artistid and pieceno non-null. Their combined values must be
            ' unique, and Rows.Find then takes both: Find(New Object() {"A1", 2}).
            Me.PrimaryKey = New DataColumn() {Me.Columns("artistid"), Me.Columns("pieceno")}
        End Sub

        ''' <summary>
        ''' The detached row starts with artistid and pieceno as DBNull, and both must be set before
        ''' AddArtistControlDetailRow.
        ''' </summary>
        Public Function NewArtistControlDetailRow() As ArtistControlDetailRow
            Return CType(Me.NewRow, ArtistControlDetailRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtistControlDetailRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtistControlDetailRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtistControlDetailRowChanged(Me, New ArtistControlDetailRowChangeEvent(CType(e.Row, ArtistControlDetailRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtistControlDetailRowChanging(Me, New ArtistControlDetailRowChangeEvent(CType(e.Row, ArtistControlDetailRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtistControlDetailRowDeleted(Me, New ArtistControlDetailRowChangeEvent(CType(e.Row, ArtistControlDetailRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtistControlDetailRowDeleting(Me, New ArtistControlDetailRowChangeEvent(CType(e.Row, ArtistControlDetailRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove deletes the row outright. A row not in this table throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Public Sub RemoveArtistControlDetailRow(ByVal row As ArtistControlDetailRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' ArtistControlDetailRow has no typed accessors. Values such as row("sold") are read by name
    ''' and may be DBNull.Value.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistControlDetailRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistControlDetailRowChangeEvent
        Inherits EventArgs

        Private eventRow As ArtistControlDetailRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As ArtistControlDetailRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ArtistControlDetailRow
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
    ''' BidSheetsDataTable has 13 columns keyed on artistid plus pieceno, the same pair as
    ''' ArtistControlDetail. A piece therefore has at most one row here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidSheetsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Public Event BidSheetsRowChanging As BidSheetsRowChangeEventHandler
        Public Event BidSheetsRowChanged As BidSheetsRowChangeEventHandler
        Public Event BidSheetsRowDeleting As BidSheetsRowChangeEventHandler
        Public Event BidSheetsRowDeleted As BidSheetsRowChangeEventHandler

        Friend Sub New()
            MyBase.New("BidSheets")
            Me.InitClass()
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As BidSheetsRow
            Get
                Return CType(Me.Rows(index), BidSheetsRow)
            End Get
        End Property

        ''' <summary>
        ''' A duplicate artistid and pieceno pair, compared without case, throws
        ''' ConstraintException, and a DBNull in either key column throws NoNullAllowedException.
        ''' </summary>
        Public Sub AddBidSheetsRow(ByVal row As BidSheetsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New BidSheetsDataTable
        End Function

        ''' <summary>
        ''' The column names repeat those of ArtistControlDetail, such as minbid, quicksale,
        ''' afterauction and minafterauction, and keep the same types. Only firstname and lastname
        ''' are added ahead of artistid, which places artistid at ItemArray index 2.
        ''' </summary>
        Private Sub InitClass()
            Me.Columns.Add("firstname", GetType(String))
            Me.Columns.Add("lastname", GetType(String))
            Me.Columns.Add("artistid", GetType(String))
            Me.Columns.Add("pieceno", GetType(Integer))
            Me.Columns.Add("description", GetType(String))
            Me.Columns.Add("medium", GetType(String))
            Me.Columns.Add("printno", GetType(Integer))
            Me.Columns.Add("printrun", GetType(Integer))
            Me.Columns.Add("state", GetType(String))
            Me.Columns.Add("minbid", GetType(Decimal))
            Me.Columns.Add("quicksale", GetType(Decimal))
            Me.Columns.Add("afterauction", GetType(Decimal))
            Me.Columns.Add("minafterauction", GetType(String))
            ' The key is what lets Rows.Find locate a piece by artist and number, and what stops
            ' the same pair from being held twice.
            Me.PrimaryKey = New DataColumn() {Me.Columns("artistid"), Me.Columns("pieceno")}
        End Sub

        ''' <summary>
        ''' The new row is detached and has all 13 values DBNull until they are set.
        ''' </summary>
        Public Function NewBidSheetsRow() As BidSheetsRow
            Return CType(Me.NewRow, BidSheetsRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New BidSheetsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(BidSheetsRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BidSheetsRowChanged(Me, New BidSheetsRowChangeEvent(CType(e.Row, BidSheetsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BidSheetsRowChanging(Me, New BidSheetsRowChangeEvent(CType(e.Row, BidSheetsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BidSheetsRowDeleted(Me, New BidSheetsRowChangeEvent(CType(e.Row, BidSheetsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BidSheetsRowDeleting(Me, New BidSheetsRowChangeEvent(CType(e.Row, BidSheetsRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is removed outright. A row not in this table throws IndexOutOfRangeException.
        ''' </summary>
        Public Sub RemoveBidSheetsRow(ByVal row As BidSheetsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidSheetsRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidSheetsRowChangeEvent
        Inherits EventArgs

        Private eventRow As BidSheetsRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As BidSheetsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As BidSheetsRow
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
    ''' AuctionListDataTable has five columns keyed on artistid plus pieceno. auctionseq comes first
    ''' but takes no part in the key or in row order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class AuctionListDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Public Event AuctionListRowChanging As AuctionListRowChangeEventHandler
        Public Event AuctionListRowChanged As AuctionListRowChangeEventHandler
        Public Event AuctionListRowDeleting As AuctionListRowChangeEventHandler
        Public Event AuctionListRowDeleted As AuctionListRowChangeEventHandler

        Friend Sub New()
            MyBase.New("AuctionList")
            Me.InitClass()
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As AuctionListRow
            Get
                Return CType(Me.Rows(index), AuctionListRow)
            End Get
        End Property

        ''' <summary>
        ''' Rows stay in insertion order, not auctionseq order. Showing them in sequence needs a
        ''' DataView Sort or a Select with a sort expression such as "auctionseq".
        ''' </summary>
        Public Sub AddAuctionListRow(ByVal row As AuctionListRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New AuctionListDataTable
        End Function

        ''' <summary>
        ''' auctionseq is neither unique nor non-null, so two pieces may share a sequence number, or
        ''' have none at all, without any exception.
        ''' </summary>
        Private Sub InitClass()
            Me.Columns.Add("auctionseq", GetType(Integer))
            Me.Columns.Add("artistid", GetType(String))
            Me.Columns.Add("pieceno", GetType(Integer))
            Me.Columns.Add("aname", GetType(String))
            Me.Columns.Add("description", GetType(String))
            ' Only artistid and pieceno take part in the key. The same piece can appear once at
            ' most, whatever its auctionseq.
            Me.PrimaryKey = New DataColumn() {Me.Columns("artistid"), Me.Columns("pieceno")}
        End Sub

        ''' <summary>
        ''' The detached row starts with all five values DBNull.
        ''' </summary>
        Public Function NewAuctionListRow() As AuctionListRow
            Return CType(Me.NewRow, AuctionListRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New AuctionListRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(AuctionListRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AuctionListRowChanged(Me, New AuctionListRowChangeEvent(CType(e.Row, AuctionListRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AuctionListRowChanging(Me, New AuctionListRowChangeEvent(CType(e.Row, AuctionListRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AuctionListRowDeleted(Me, New AuctionListRowChangeEvent(CType(e.Row, AuctionListRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AuctionListRowDeleting(Me, New AuctionListRowChangeEvent(CType(e.Row, AuctionListRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is removed outright rather than marked Deleted. A row not in this table throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Public Sub RemoveAuctionListRow(ByVal row As AuctionListRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class AuctionListRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class AuctionListRowChangeEvent
        Inherits EventArgs

        Private eventRow As AuctionListRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As AuctionListRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As AuctionListRow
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
    ''' BidderReceiptDataTable has 15 columns keyed on bidderid. Seven of them are cached in fields
    ''' that back the typed properties of BidderReceiptRow, while the other eight, including
    ''' bidderid, are reached by name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderReceiptDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Public Event BidderReceiptRowChanging As BidderReceiptRowChangeEventHandler
        Public Event BidderReceiptRowChanged As BidderReceiptRowChangeEventHandler
        Public Event BidderReceiptRowDeleting As BidderReceiptRowChangeEventHandler
        Public Event BidderReceiptRowDeleted As BidderReceiptRowChangeEventHandler

        ''' <summary>
        ''' These seven fields are the only columns BidderReceiptRow reads through typed properties.
        ''' Each is set both by InitClass and by InitVars.
        ''' </summary>
        Private columnname As DataColumn

        Private columntotsold As DataColumn

        Private columntottax As DataColumn

        Private columnprevpaid As DataColumn

        Private columnamtdue As DataColumn

        Private columnpiececnt As DataColumn

        Private columnpickedup As DataColumn

        Friend Sub New()
            MyBase.New("BidderReceipt")
            Me.InitClass()
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The Friend column properties are used by BidderReceiptRow's typed properties. Callers in
        ''' the same assembly can also use them with IsNull, for example
        ''' row.IsNull(table.nameColumn).
        ''' </summary>
        Friend ReadOnly Property nameColumn() As DataColumn
            Get
                Return Me.columnname
            End Get
        End Property

        Friend ReadOnly Property totsoldColumn() As DataColumn
            Get
                Return Me.columntotsold
            End Get
        End Property

        Friend ReadOnly Property tottaxColumn() As DataColumn
            Get
                Return Me.columntottax
            End Get
        End Property

        Friend ReadOnly Property prevpaidColumn() As DataColumn
            Get
                Return Me.columnprevpaid
            End Get
        End Property

        Friend ReadOnly Property amtdueColumn() As DataColumn
            Get
                Return Me.columnamtdue
            End Get
        End Property

        Friend ReadOnly Property piececntColumn() As DataColumn
            Get
                Return Me.columnpiececnt
            End Get
        End Property

        Friend ReadOnly Property pickedupColumn() As DataColumn
            Get
                Return Me.columnpickedup
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As BidderReceiptRow
            Get
                Return CType(Me.Rows(index), BidderReceiptRow)
            End Get
        End Property

        ''' <summary>
        ''' The row must hold a bidderid that no existing row has, compared without regard to case.
        ''' A duplicate throws ConstraintException, and a DBNull throws NoNullAllowedException.
        ''' </summary>
        Public Sub AddBidderReceiptRow(ByVal row As BidderReceiptRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' After the base copy, InitVars rebinds the seven fields by name, so rows created in the
        ''' clone read the clone's columns through their typed properties.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As BidderReceiptDataTable = CType(MyBase.Clone, BidderReceiptDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New BidderReceiptDataTable
        End Function

        ''' <summary>
        ''' This method uses the same seven names as the fields set in InitClass. A name with no
        ''' matching column leaves its field Nothing, and the corresponding typed row property then
        ''' fails when used.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnname = Me.Columns("name")
            Me.columntotsold = Me.Columns("totsold")
            Me.columntottax = Me.Columns("tottax")
            Me.columnprevpaid = Me.Columns("prevpaid")
            Me.columnamtdue = Me.Columns("amtdue")
            Me.columnpiececnt = Me.Columns("piececnt")
            Me.columnpickedup = Me.Columns("pickedup")
        End Sub

        ''' <summary>
        ''' Only the seven columns whose fields are assigned from Columns.Add get typed access.
        ''' bidderid, the address columns, phone, email and agent stay reachable by name through the
        ''' base indexer.
        ''' </summary>
        Private Sub InitClass()
            Me.Columns.Add("bidderid", GetType(String))
            Me.columnname = Me.Columns.Add("name", GetType(String))
            Me.Columns.Add("address1", GetType(String))
            Me.Columns.Add("address2", GetType(String))
            Me.Columns.Add("address3", GetType(String))
            Me.Columns.Add("country", GetType(String))
            Me.Columns.Add("phone", GetType(String))
            Me.Columns.Add("email", GetType(String))
            Me.Columns.Add("agent", GetType(String))
            Me.columntotsold = Me.Columns.Add("totsold", GetType(Decimal))
            ' tottax and amtdue are Single, while totsold and prevpaid are Decimal. The typed
            ' properties of BidderReceiptRow use matching types, so no conversion happens on read
            ' or write.
            Me.columntottax = Me.Columns.Add("tottax", GetType(Single))
            Me.columnprevpaid = Me.Columns.Add("prevpaid", GetType(Decimal))
            Me.columnamtdue = Me.Columns.Add("amtdue", GetType(Single))
            Me.columnpiececnt = Me.Columns.Add("piececnt", GetType(Integer))
            Me.columnpickedup = Me.Columns.Add("pickedup", GetType(Integer))
            ' bidderid is made unique and non-null, and Rows.Find(bidderid) returns one bidder's
            ' row.
            Me.PrimaryKey = New DataColumn() {Me.Columns("bidderid")}
        End Sub

        ''' <summary>
        ''' The detached row has all 15 values DBNull. Reading any typed property before it is set
        ''' throws StrongTypingException.
        ''' </summary>
        Public Function NewBidderReceiptRow() As BidderReceiptRow
            Return CType(Me.NewRow, BidderReceiptRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New BidderReceiptRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(BidderReceiptRow)
        End Function

        ''' <summary>
        ''' Base handlers run first, then the typed BidderReceiptRowChanged, with the row already
        ''' cast to BidderReceiptRow.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BidderReceiptRowChanged(Me, New BidderReceiptRowChangeEvent(CType(e.Row, BidderReceiptRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BidderReceiptRowChanging(Me, New BidderReceiptRowChangeEvent(CType(e.Row, BidderReceiptRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BidderReceiptRowDeleted(Me, New BidderReceiptRowChangeEvent(CType(e.Row, BidderReceiptRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BidderReceiptRowDeleting(Me, New BidderReceiptRowChangeEvent(CType(e.Row, BidderReceiptRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is removed outright. A row not in this table throws IndexOutOfRangeException.
        ''' </summary>
        Public Sub RemoveBidderReceiptRow(ByVal row As BidderReceiptRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' BidderReceiptRow gives typed get and set access to seven columns. It reaches them through
    ''' the DataColumn fields of its owning table, not through column names.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderReceiptRow
        Inherits DataRow

        ''' <summary>
        ''' The owning table is stored once per row, so each property access goes straight to the
        ''' cached column without a name lookup.
        ''' </summary>
        Private tableBidderReceipt As BidderReceiptDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is already set by the builder when this runs. The cast succeeds because
            ' these rows are only built by BidderReceiptDataTable.NewRowFromBuilder.
            Me.tableBidderReceipt = CType(Me.Table, BidderReceiptDataTable)
        End Sub

        Public Property name() As String
            Get
                ' A DBNull value makes the CType throw InvalidCastException, which is rewrapped as
                ' StrongTypingException with the original exception inside. For example, reading
                ' name on a fresh row whose name was never set throws StrongTypingException.
                Try
                    Return CType(Me(Me.tableBidderReceipt.nameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' The assignment takes effect at once and raises the column and row change events.
                ' Assigning Nothing stores DBNull.Value, after which the getter throws.
                Me(Me.tableBidderReceipt.nameColumn) = Value
            End Set
        End Property

        Public Property totsold() As Decimal
            Get
                ' The totsold value comes back as Decimal, exact to its decimal digits. DBNull
                ' raises StrongTypingException, as it does for name.
                Try
                    Return CType(Me(Me.tableBidderReceipt.totsoldColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableBidderReceipt.totsoldColumn) = Value
            End Set
        End Property

        Public Property tottax() As Single
            Get
                ' The tottax column is Single, so the value read back carries Single precision.
                ' DBNull raises StrongTypingException.
                Try
                    Return CType(Me(Me.tableBidderReceipt.tottaxColumn), Single)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Single)
                Me(Me.tableBidderReceipt.tottaxColumn) = Value
            End Set
        End Property

        Public Property prevpaid() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableBidderReceipt.prevpaidColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableBidderReceipt.prevpaidColumn) = Value
            End Set
        End Property

        Public Property amtdue() As Single
            Get
                ' amtdue follows the same rules as tottax: the value is Single, and DBNull raises
                ' StrongTypingException.
                Try
                    Return CType(Me(Me.tableBidderReceipt.amtdueColumn), Single)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Single)
                Me(Me.tableBidderReceipt.amtdueColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' piececnt is an Integer column. The setter takes a non-nullable Integer, so writing
        ''' through this property never stores DBNull.
        ''' </summary>
        Public Property piececnt() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBidderReceipt.piececntColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableBidderReceipt.piececntColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' pickedup is an Integer column read and written the same way as piececnt, and it is
        ''' DBNull only until first set.
        ''' </summary>
        Public Property pickedup() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBidderReceipt.pickedupColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableBidderReceipt.pickedupColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The argument is fixed at construction, giving the typed row and the DataRowAction to every
    ''' handler of the BidderReceipt row events.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderReceiptRowChangeEvent
        Inherits EventArgs

        Private eventRow As BidderReceiptRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As BidderReceiptRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As BidderReceiptRow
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
    ''' BidderReceiptDetailDataTable has seven columns. Three are cached in fields: artistid and
    ''' pieceno, which form the key, and state, which BidderReceiptDetailRow exposes. bidderid is
    ''' not in the key, so a piece appears at most once whatever bidder it is recorded against.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderReceiptDetailDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Public Event BidderReceiptDetailRowChanging As BidderReceiptDetailRowChangeEventHandler
        Public Event BidderReceiptDetailRowChanged As BidderReceiptDetailRowChangeEventHandler
        Public Event BidderReceiptDetailRowDeleting As BidderReceiptDetailRowChangeEventHandler
        Public Event BidderReceiptDetailRowDeleted As BidderReceiptDetailRowChangeEventHandler

        ''' <summary>
        ''' The three fields are set by InitClass and rebound by InitVars. The key is built from two
        ''' of them, so they have to be set before PrimaryKey is assigned.
        ''' </summary>
        Private columnartistid As DataColumn

        Private columnpieceno As DataColumn

        Private columnstate As DataColumn

        Friend Sub New()
            MyBase.New("BidderReceiptDetail")
            Me.InitClass()
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property artistidColumn() As DataColumn
            Get
                Return Me.columnartistid
            End Get
        End Property

        Friend ReadOnly Property piecenoColumn() As DataColumn
            Get
                Return Me.columnpieceno
            End Get
        End Property

        Friend ReadOnly Property stateColumn() As DataColumn
            Get
                Return Me.columnstate
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As BidderReceiptDetailRow
            Get
                Return CType(Me.Rows(index), BidderReceiptDetailRow)
            End Get
        End Property

        ''' <summary>
        ''' A duplicate artistid and pieceno pair throws ConstraintException. This holds even when
        ''' the rows name different bidders.
        ''' </summary>
        Public Sub AddBidderReceiptDetailRow(ByVal row As BidderReceiptDetailRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' InitVars rebinds the three fields by name in the copy, so the typed properties of the
        ''' clone's rows read the clone's columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As BidderReceiptDetailDataTable = CType(MyBase.Clone, BidderReceiptDetailDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New BidderReceiptDetailDataTable
        End Function

        ''' <summary>
        ''' The names used here match the ones used in InitClass. A missing column leaves its field
        ''' Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnartistid = Me.Columns("artistid")
            Me.columnpieceno = Me.Columns("pieceno")
            Me.columnstate = Me.Columns("state")
        End Sub

        ''' <summary>
        ''' aname, description, sold and bidderid are added without fields, so they are read by
        ''' name, as in row("sold").
        ''' </summary>
        Private Sub InitClass()
            Me.columnartistid = Me.Columns.Add("artistid", GetType(String))
            Me.columnpieceno = Me.Columns.Add("pieceno", GetType(Integer))
            Me.Columns.Add("aname", GetType(String))
            Me.Columns.Add("description", GetType(String))
            Me.columnstate = Me.Columns.Add("state", GetType(String))
            Me.Columns.Add("sold", GetType(Decimal))
            Me.Columns.Add("bidderid", GetType(String))
            ' The key uses the cached column fields instead of name lookups. The effect is the
            ' same: artistid and pieceno become non-null and jointly unique.
            Me.PrimaryKey = New DataColumn() {Me.columnartistid, Me.columnpieceno}
        End Sub

        ''' <summary>
        ''' The detached row starts with all seven values DBNull. Setting artistid and pieceno
        ''' through their properties is required before adding it.
        ''' </summary>
        Public Function NewBidderReceiptDetailRow() As BidderReceiptDetailRow
            Return CType(Me.NewRow, BidderReceiptDetailRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New BidderReceiptDetailRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(BidderReceiptDetailRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BidderReceiptDetailRowChanged(Me, New BidderReceiptDetailRowChangeEvent(CType(e.Row, BidderReceiptDetailRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BidderReceiptDetailRowChanging(Me, New BidderReceiptDetailRowChangeEvent(CType(e.Row, BidderReceiptDetailRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BidderReceiptDetailRowDeleted(Me, New BidderReceiptDetailRowChangeEvent(CType(e.Row, BidderReceiptDetailRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BidderReceiptDetailRowDeleting(Me, New BidderReceiptDetailRowChangeEvent(CType(e.Row, BidderReceiptDetailRow), e.Action))
        End Sub

        Public Sub RemoveBidderReceiptDetailRow(ByVal row As BidderReceiptDetailRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' BidderReceiptDetailRow exposes three typed properties. Two of them are the key columns,
    ''' whose getters have no StrongTypingException wrapping.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderReceiptDetailRow
        Inherits DataRow

        ''' <summary>
        ''' The field caches the owning table, cast once in the constructor, so each property
        ''' reaches its column directly.
        ''' </summary>
        Private tableBidderReceiptDetail As BidderReceiptDetailDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableBidderReceiptDetail = CType(Me.Table, BidderReceiptDetailDataTable)
        End Sub

        Public Property artistid() As String
            Get
                ' There is no Try here. artistid is a key column and cannot be DBNull once the row
                ' is in the table, but on a detached row read before the value is set, the CType
                ' throws InvalidCastException directly.
                Return CType(Me(Me.tableBidderReceiptDetail.artistidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableBidderReceiptDetail.artistidColumn) = Value
            End Set
        End Property

        Public Property pieceno() As Integer
            Get
                ' pieceno behaves the same way: it is never DBNull in an added row, and a detached
                ' unset row gives InvalidCastException.
                Return CType(Me(Me.tableBidderReceiptDetail.piecenoColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableBidderReceiptDetail.piecenoColumn) = Value
            End Set
        End Property

        Public Property state() As String
            Get
                ' state is not part of the key, so it can be DBNull in an added row. Reading it
                ' then throws StrongTypingException, and callers can check first with
                ' IsNull(table.stateColumn).
                Try
                    Return CType(Me(Me.tableBidderReceiptDetail.stateColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' Assigning Nothing stores DBNull.Value, after which the getter throws
                ' StrongTypingException.
                Me(Me.tableBidderReceiptDetail.stateColumn) = Value
            End Set
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BidderReceiptDetailRowChangeEvent
        Inherits EventArgs

        Private eventRow As BidderReceiptDetailRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As BidderReceiptDetailRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As BidderReceiptDetailRow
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
    ''' PrintshopControlDetailDataTable has seven columns reached by name, keyed on artistid plus
    ''' printno. Each print of an artist has one row.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintshopControlDetailDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Public Event PrintshopControlDetailRowChanging As PrintshopControlDetailRowChangeEventHandler
        Public Event PrintshopControlDetailRowChanged As PrintshopControlDetailRowChangeEventHandler
        Public Event PrintshopControlDetailRowDeleting As PrintshopControlDetailRowChangeEventHandler
        Public Event PrintshopControlDetailRowDeleted As PrintshopControlDetailRowChangeEventHandler

        Friend Sub New()
            MyBase.New("PrintshopControlDetail")
            Me.InitClass()
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As PrintshopControlDetailRow
            Get
                Return CType(Me.Rows(index), PrintshopControlDetailRow)
            End Get
        End Property

        ''' <summary>
        ''' A repeated artistid and printno pair, compared without case, throws ConstraintException.
        ''' A DBNull in either key column throws NoNullAllowedException.
        ''' </summary>
        Public Sub AddPrintshopControlDetailRow(ByVal row As PrintshopControlDetailRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PrintshopControlDetailDataTable
        End Function

        ''' <summary>
        ''' numberofcopies and numbersold are independent Integer columns. No constraint ties them
        ''' together, so a row with numbersold 5 and numberofcopies 3 is accepted.
        ''' </summary>
        Private Sub InitClass()
            Me.Columns.Add("artistid", GetType(String))
            Me.Columns.Add("printno", GetType(Integer))
            Me.Columns.Add("description", GetType(String))
            Me.Columns.Add("medium", GetType(String))
            Me.Columns.Add("numberofcopies", GetType(Integer))
            Me.Columns.Add("numbersold", GetType(Integer))
            Me.Columns.Add("price", GetType(Decimal))
            ' printno replaces pieceno as the second key column here. Rows.Find therefore takes an
            ' artistid and a print number.
            Me.PrimaryKey = New DataColumn() {Me.Columns("artistid"), Me.Columns("printno")}
        End Sub

        ''' <summary>
        ''' The detached row starts with all seven values DBNull.
        ''' </summary>
        Public Function NewPrintshopControlDetailRow() As PrintshopControlDetailRow
            Return CType(Me.NewRow, PrintshopControlDetailRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PrintshopControlDetailRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PrintshopControlDetailRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PrintshopControlDetailRowChanged(Me, New PrintshopControlDetailRowChangeEvent(CType(e.Row, PrintshopControlDetailRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PrintshopControlDetailRowChanging(Me, New PrintshopControlDetailRowChangeEvent(CType(e.Row, PrintshopControlDetailRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PrintshopControlDetailRowDeleted(Me, New PrintshopControlDetailRowChangeEvent(CType(e.Row, PrintshopControlDetailRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PrintshopControlDetailRowDeleting(Me, New PrintshopControlDetailRowChangeEvent(CType(e.Row, PrintshopControlDetailRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is removed outright. A row not in this table throws IndexOutOfRangeException.
        ''' </summary>
        Public Sub RemovePrintshopControlDetailRow(ByVal row As PrintshopControlDetailRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintshopControlDetailRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintshopControlDetailRowChangeEvent
        Inherits EventArgs

        Private eventRow As PrintshopControlDetailRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As PrintshopControlDetailRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PrintshopControlDetailRow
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
    ''' PrintshopDisplaySheetsDataTable has seven columns, keyed on artistid plus printno like
    ''' PrintshopControlDetail, with firstname and lastname ahead of artistid.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintshopDisplaySheetsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Public Event PrintshopDisplaySheetsRowChanging As PrintshopDisplaySheetsRowChangeEventHandler
        Public Event PrintshopDisplaySheetsRowChanged As PrintshopDisplaySheetsRowChangeEventHandler
        Public Event PrintshopDisplaySheetsRowDeleting As PrintshopDisplaySheetsRowChangeEventHandler
        Public Event PrintshopDisplaySheetsRowDeleted As PrintshopDisplaySheetsRowChangeEventHandler

        Friend Sub New()
            MyBase.New("PrintshopDisplaySheets")
            Me.InitClass()
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As PrintshopDisplaySheetsRow
            Get
                Return CType(Me.Rows(index), PrintshopDisplaySheetsRow)
            End Get
        End Property

        ''' <summary>
        ''' A duplicate artistid and printno pair throws ConstraintException, and either key column
        ''' left DBNull throws NoNullAllowedException.
        ''' </summary>
        Public Sub AddPrintshopDisplaySheetsRow(ByVal row As PrintshopDisplaySheetsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PrintshopDisplaySheetsDataTable
        End Function

        ''' <summary>
        ''' Column positions follow this add order, so artistid is at ItemArray index 2 and price at
        ''' 6. Columns are read by name through the base indexer.
        ''' </summary>
        Private Sub InitClass()
            Me.Columns.Add("firstname", GetType(String))
            Me.Columns.Add("lastname", GetType(String))
            Me.Columns.Add("artistid", GetType(String))
            Me.Columns.Add("printno", GetType(Integer))
            Me.Columns.Add("description", GetType(String))
            Me.Columns.Add("medium", GetType(String))
            Me.Columns.Add("price", GetType(Decimal))
            Me.PrimaryKey = New DataColumn() {Me.Columns("artistid"), Me.Columns("printno")}
        End Sub

        ''' <summary>
        ''' The detached row starts with every value DBNull.
        ''' </summary>
        Public Function NewPrintshopDisplaySheetsRow() As PrintshopDisplaySheetsRow
            Return CType(Me.NewRow, PrintshopDisplaySheetsRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PrintshopDisplaySheetsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PrintshopDisplaySheetsRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PrintshopDisplaySheetsRowChanged(Me, New PrintshopDisplaySheetsRowChangeEvent(CType(e.Row, PrintshopDisplaySheetsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PrintshopDisplaySheetsRowChanging(Me, New PrintshopDisplaySheetsRowChangeEvent(CType(e.Row, PrintshopDisplaySheetsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PrintshopDisplaySheetsRowDeleted(Me, New PrintshopDisplaySheetsRowChangeEvent(CType(e.Row, PrintshopDisplaySheetsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PrintshopDisplaySheetsRowDeleting(Me, New PrintshopDisplaySheetsRowChangeEvent(CType(e.Row, PrintshopDisplaySheetsRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is removed outright rather than marked Deleted. A row not in this table throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Public Sub RemovePrintshopDisplaySheetsRow(ByVal row As PrintshopDisplaySheetsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' PrintshopDisplaySheetsRow adds no members. Values such as row("price") are read by name and
    ''' are DBNull.Value until set.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintshopDisplaySheetsRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    ''' <summary>
    ''' The argument is fixed at construction and passes the typed row and the DataRowAction to
    ''' handlers of the PrintshopDisplaySheets row events.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintshopDisplaySheetsRowChangeEvent
        Inherits EventArgs

        Private eventRow As PrintshopDisplaySheetsRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As PrintshopDisplaySheetsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PrintshopDisplaySheetsRow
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
