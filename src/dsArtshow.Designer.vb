'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Partial Public Class dsArtshow
    Inherits Global.System.Data.DataSet
    
    Private tableArtistInfo As ArtistInfoDataTable
    
    Private tableArtistNames As ArtistNamesDataTable
    
    Private tableArtistShowInfo As ArtistShowInfoDataTable
    
    Private tableArtistType As ArtistTypeDataTable
    
    Private tableArtistShowNames As ArtistShowNamesDataTable
    
    Private tableArtistPieces As ArtistPiecesDataTable
    
    Private tableArtistPayments As ArtistPaymentsDataTable
    
    Private tablePieceStates As PieceStatesDataTable
    
    Private tableBidderNames As BidderNamesDataTable
    
    Private tableBidderInfo As BidderInfoDataTable
    
    Private tableBidderPieceCnt As BidderPieceCntDataTable
    
    Private tableYesNo As YesNoDataTable
    
    Private tableArtshowStats As ArtshowStatsDataTable
    
    Private tableArtistGrid As ArtistGridDataTable
    
    Private tableArtshowConfig As ArtshowConfigDataTable
    
    Private tablePrintshopArtists As PrintshopArtistsDataTable
    
    Private tableArtistPrints As ArtistPrintsDataTable
    
    Private tableDisplayedArtists As DisplayedArtistsDataTable
    
    Private tableUncollectedBuyers As UncollectedBuyersDataTable
    
    Private tableBuyerPayments As BuyerPaymentsDataTable
    
    Private tablePaymentTypes As PaymentTypesDataTable
    
    Private tablePaymentStats As PaymentStatsDataTable
    
    Private tableDatabaseList As DatabaseListDataTable
    
    Public Sub New()
        MyBase.New
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("ArtistInfo")) Is Nothing) Then
                Me.Tables.Add(New ArtistInfoDataTable(ds.Tables("ArtistInfo")))
            End If
            If (Not (ds.Tables("ArtistNames")) Is Nothing) Then
                Me.Tables.Add(New ArtistNamesDataTable(ds.Tables("ArtistNames")))
            End If
            If (Not (ds.Tables("ArtistShowInfo")) Is Nothing) Then
                Me.Tables.Add(New ArtistShowInfoDataTable(ds.Tables("ArtistShowInfo")))
            End If
            If (Not (ds.Tables("ArtistType")) Is Nothing) Then
                Me.Tables.Add(New ArtistTypeDataTable(ds.Tables("ArtistType")))
            End If
            If (Not (ds.Tables("ArtistShowNames")) Is Nothing) Then
                Me.Tables.Add(New ArtistShowNamesDataTable(ds.Tables("ArtistShowNames")))
            End If
            If (Not (ds.Tables("ArtistPieces")) Is Nothing) Then
                Me.Tables.Add(New ArtistPiecesDataTable(ds.Tables("ArtistPieces")))
            End If
            If (Not (ds.Tables("ArtistPayments")) Is Nothing) Then
                Me.Tables.Add(New ArtistPaymentsDataTable(ds.Tables("ArtistPayments")))
            End If
            If (Not (ds.Tables("PieceStates")) Is Nothing) Then
                Me.Tables.Add(New PieceStatesDataTable(ds.Tables("PieceStates")))
            End If
            If (Not (ds.Tables("BidderNames")) Is Nothing) Then
                Me.Tables.Add(New BidderNamesDataTable(ds.Tables("BidderNames")))
            End If
            If (Not (ds.Tables("BidderInfo")) Is Nothing) Then
                Me.Tables.Add(New BidderInfoDataTable(ds.Tables("BidderInfo")))
            End If
            If (Not (ds.Tables("BidderPieceCnt")) Is Nothing) Then
                Me.Tables.Add(New BidderPieceCntDataTable(ds.Tables("BidderPieceCnt")))
            End If
            If (Not (ds.Tables("YesNo")) Is Nothing) Then
                Me.Tables.Add(New YesNoDataTable(ds.Tables("YesNo")))
            End If
            If (Not (ds.Tables("ArtshowStats")) Is Nothing) Then
                Me.Tables.Add(New ArtshowStatsDataTable(ds.Tables("ArtshowStats")))
            End If
            If (Not (ds.Tables("ArtistGrid")) Is Nothing) Then
                Me.Tables.Add(New ArtistGridDataTable(ds.Tables("ArtistGrid")))
            End If
            If (Not (ds.Tables("ArtshowConfig")) Is Nothing) Then
                Me.Tables.Add(New ArtshowConfigDataTable(ds.Tables("ArtshowConfig")))
            End If
            If (Not (ds.Tables("PrintshopArtists")) Is Nothing) Then
                Me.Tables.Add(New PrintshopArtistsDataTable(ds.Tables("PrintshopArtists")))
            End If
            If (Not (ds.Tables("ArtistPrints")) Is Nothing) Then
                Me.Tables.Add(New ArtistPrintsDataTable(ds.Tables("ArtistPrints")))
            End If
            If (Not (ds.Tables("DisplayedArtists")) Is Nothing) Then
                Me.Tables.Add(New DisplayedArtistsDataTable(ds.Tables("DisplayedArtists")))
            End If
            If (Not (ds.Tables("UncollectedBuyers")) Is Nothing) Then
                Me.Tables.Add(New UncollectedBuyersDataTable(ds.Tables("UncollectedBuyers")))
            End If
            If (Not (ds.Tables("BuyerPayments")) Is Nothing) Then
                Me.Tables.Add(New BuyerPaymentsDataTable(ds.Tables("BuyerPayments")))
            End If
            If (Not (ds.Tables("PaymentTypes")) Is Nothing) Then
                Me.Tables.Add(New PaymentTypesDataTable(ds.Tables("PaymentTypes")))
            End If
            If (Not (ds.Tables("PaymentStats")) Is Nothing) Then
                Me.Tables.Add(New PaymentStatsDataTable(ds.Tables("PaymentStats")))
            End If
            If (Not (ds.Tables("DatabaseList")) Is Nothing) Then
                Me.Tables.Add(New DatabaseListDataTable(ds.Tables("DatabaseList")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ArtistInfo() As ArtistInfoDataTable
        Get
            Return Me.tableArtistInfo
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ArtistNames() As ArtistNamesDataTable
        Get
            Return Me.tableArtistNames
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ArtistShowInfo() As ArtistShowInfoDataTable
        Get
            Return Me.tableArtistShowInfo
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ArtistType() As ArtistTypeDataTable
        Get
            Return Me.tableArtistType
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ArtistShowNames() As ArtistShowNamesDataTable
        Get
            Return Me.tableArtistShowNames
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ArtistPieces() As ArtistPiecesDataTable
        Get
            Return Me.tableArtistPieces
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ArtistPayments() As ArtistPaymentsDataTable
        Get
            Return Me.tableArtistPayments
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PieceStates() As PieceStatesDataTable
        Get
            Return Me.tablePieceStates
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BidderNames() As BidderNamesDataTable
        Get
            Return Me.tableBidderNames
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BidderInfo() As BidderInfoDataTable
        Get
            Return Me.tableBidderInfo
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BidderPieceCnt() As BidderPieceCntDataTable
        Get
            Return Me.tableBidderPieceCnt
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property YesNo() As YesNoDataTable
        Get
            Return Me.tableYesNo
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ArtshowStats() As ArtshowStatsDataTable
        Get
            Return Me.tableArtshowStats
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ArtistGrid() As ArtistGridDataTable
        Get
            Return Me.tableArtistGrid
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ArtshowConfig() As ArtshowConfigDataTable
        Get
            Return Me.tableArtshowConfig
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PrintshopArtists() As PrintshopArtistsDataTable
        Get
            Return Me.tablePrintshopArtists
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ArtistPrints() As ArtistPrintsDataTable
        Get
            Return Me.tableArtistPrints
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DisplayedArtists() As DisplayedArtistsDataTable
        Get
            Return Me.tableDisplayedArtists
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UncollectedBuyers() As UncollectedBuyersDataTable
        Get
            Return Me.tableUncollectedBuyers
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BuyerPayments() As BuyerPaymentsDataTable
        Get
            Return Me.tableBuyerPayments
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PaymentTypes() As PaymentTypesDataTable
        Get
            Return Me.tablePaymentTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PaymentStats() As PaymentStatsDataTable
        Get
            Return Me.tablePaymentStats
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DatabaseList() As DatabaseListDataTable
        Get
            Return Me.tableDatabaseList
        End Get
    End Property
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsArtshow = CType(MyBase.Clone,dsArtshow)
        cln.InitVars
        Return cln
    End Function
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        Me.Reset
        Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
        ds.ReadXml(reader)
        If (Not (ds.Tables("ArtistInfo")) Is Nothing) Then
            Me.Tables.Add(New ArtistInfoDataTable(ds.Tables("ArtistInfo")))
        End If
        If (Not (ds.Tables("ArtistNames")) Is Nothing) Then
            Me.Tables.Add(New ArtistNamesDataTable(ds.Tables("ArtistNames")))
        End If
        If (Not (ds.Tables("ArtistShowInfo")) Is Nothing) Then
            Me.Tables.Add(New ArtistShowInfoDataTable(ds.Tables("ArtistShowInfo")))
        End If
        If (Not (ds.Tables("ArtistType")) Is Nothing) Then
            Me.Tables.Add(New ArtistTypeDataTable(ds.Tables("ArtistType")))
        End If
        If (Not (ds.Tables("ArtistShowNames")) Is Nothing) Then
            Me.Tables.Add(New ArtistShowNamesDataTable(ds.Tables("ArtistShowNames")))
        End If
        If (Not (ds.Tables("ArtistPieces")) Is Nothing) Then
            Me.Tables.Add(New ArtistPiecesDataTable(ds.Tables("ArtistPieces")))
        End If
        If (Not (ds.Tables("ArtistPayments")) Is Nothing) Then
            Me.Tables.Add(New ArtistPaymentsDataTable(ds.Tables("ArtistPayments")))
        End If
        If (Not (ds.Tables("PieceStates")) Is Nothing) Then
            Me.Tables.Add(New PieceStatesDataTable(ds.Tables("PieceStates")))
        End If
        If (Not (ds.Tables("BidderNames")) Is Nothing) Then
            Me.Tables.Add(New BidderNamesDataTable(ds.Tables("BidderNames")))
        End If
        If (Not (ds.Tables("BidderInfo")) Is Nothing) Then
            Me.Tables.Add(New BidderInfoDataTable(ds.Tables("BidderInfo")))
        End If
        If (Not (ds.Tables("BidderPieceCnt")) Is Nothing) Then
            Me.Tables.Add(New BidderPieceCntDataTable(ds.Tables("BidderPieceCnt")))
        End If
        If (Not (ds.Tables("YesNo")) Is Nothing) Then
            Me.Tables.Add(New YesNoDataTable(ds.Tables("YesNo")))
        End If
        If (Not (ds.Tables("ArtshowStats")) Is Nothing) Then
            Me.Tables.Add(New ArtshowStatsDataTable(ds.Tables("ArtshowStats")))
        End If
        If (Not (ds.Tables("ArtistGrid")) Is Nothing) Then
            Me.Tables.Add(New ArtistGridDataTable(ds.Tables("ArtistGrid")))
        End If
        If (Not (ds.Tables("ArtshowConfig")) Is Nothing) Then
            Me.Tables.Add(New ArtshowConfigDataTable(ds.Tables("ArtshowConfig")))
        End If
        If (Not (ds.Tables("PrintshopArtists")) Is Nothing) Then
            Me.Tables.Add(New PrintshopArtistsDataTable(ds.Tables("PrintshopArtists")))
        End If
        If (Not (ds.Tables("ArtistPrints")) Is Nothing) Then
            Me.Tables.Add(New ArtistPrintsDataTable(ds.Tables("ArtistPrints")))
        End If
        If (Not (ds.Tables("DisplayedArtists")) Is Nothing) Then
            Me.Tables.Add(New DisplayedArtistsDataTable(ds.Tables("DisplayedArtists")))
        End If
        If (Not (ds.Tables("UncollectedBuyers")) Is Nothing) Then
            Me.Tables.Add(New UncollectedBuyersDataTable(ds.Tables("UncollectedBuyers")))
        End If
        If (Not (ds.Tables("BuyerPayments")) Is Nothing) Then
            Me.Tables.Add(New BuyerPaymentsDataTable(ds.Tables("BuyerPayments")))
        End If
        If (Not (ds.Tables("PaymentTypes")) Is Nothing) Then
            Me.Tables.Add(New PaymentTypesDataTable(ds.Tables("PaymentTypes")))
        End If
        If (Not (ds.Tables("PaymentStats")) Is Nothing) Then
            Me.Tables.Add(New PaymentStatsDataTable(ds.Tables("PaymentStats")))
        End If
        If (Not (ds.Tables("DatabaseList")) Is Nothing) Then
            Me.Tables.Add(New DatabaseListDataTable(ds.Tables("DatabaseList")))
        End If
        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
        Me.InitVars
    End Sub
    
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    Friend Sub InitVars()
        Me.tableArtistInfo = CType(Me.Tables("ArtistInfo"),ArtistInfoDataTable)
        If (Not (Me.tableArtistInfo) Is Nothing) Then
            Me.tableArtistInfo.InitVars
        End If
        Me.tableArtistNames = CType(Me.Tables("ArtistNames"),ArtistNamesDataTable)
        If (Not (Me.tableArtistNames) Is Nothing) Then
            Me.tableArtistNames.InitVars
        End If
        Me.tableArtistShowInfo = CType(Me.Tables("ArtistShowInfo"),ArtistShowInfoDataTable)
        If (Not (Me.tableArtistShowInfo) Is Nothing) Then
            Me.tableArtistShowInfo.InitVars
        End If
        Me.tableArtistType = CType(Me.Tables("ArtistType"),ArtistTypeDataTable)
        If (Not (Me.tableArtistType) Is Nothing) Then
            Me.tableArtistType.InitVars
        End If
        Me.tableArtistShowNames = CType(Me.Tables("ArtistShowNames"),ArtistShowNamesDataTable)
        If (Not (Me.tableArtistShowNames) Is Nothing) Then
            Me.tableArtistShowNames.InitVars
        End If
        Me.tableArtistPieces = CType(Me.Tables("ArtistPieces"),ArtistPiecesDataTable)
        If (Not (Me.tableArtistPieces) Is Nothing) Then
            Me.tableArtistPieces.InitVars
        End If
        Me.tableArtistPayments = CType(Me.Tables("ArtistPayments"),ArtistPaymentsDataTable)
        If (Not (Me.tableArtistPayments) Is Nothing) Then
            Me.tableArtistPayments.InitVars
        End If
        Me.tablePieceStates = CType(Me.Tables("PieceStates"),PieceStatesDataTable)
        If (Not (Me.tablePieceStates) Is Nothing) Then
            Me.tablePieceStates.InitVars
        End If
        Me.tableBidderNames = CType(Me.Tables("BidderNames"),BidderNamesDataTable)
        If (Not (Me.tableBidderNames) Is Nothing) Then
            Me.tableBidderNames.InitVars
        End If
        Me.tableBidderInfo = CType(Me.Tables("BidderInfo"),BidderInfoDataTable)
        If (Not (Me.tableBidderInfo) Is Nothing) Then
            Me.tableBidderInfo.InitVars
        End If
        Me.tableBidderPieceCnt = CType(Me.Tables("BidderPieceCnt"),BidderPieceCntDataTable)
        If (Not (Me.tableBidderPieceCnt) Is Nothing) Then
            Me.tableBidderPieceCnt.InitVars
        End If
        Me.tableYesNo = CType(Me.Tables("YesNo"),YesNoDataTable)
        If (Not (Me.tableYesNo) Is Nothing) Then
            Me.tableYesNo.InitVars
        End If
        Me.tableArtshowStats = CType(Me.Tables("ArtshowStats"),ArtshowStatsDataTable)
        If (Not (Me.tableArtshowStats) Is Nothing) Then
            Me.tableArtshowStats.InitVars
        End If
        Me.tableArtistGrid = CType(Me.Tables("ArtistGrid"),ArtistGridDataTable)
        If (Not (Me.tableArtistGrid) Is Nothing) Then
            Me.tableArtistGrid.InitVars
        End If
        Me.tableArtshowConfig = CType(Me.Tables("ArtshowConfig"),ArtshowConfigDataTable)
        If (Not (Me.tableArtshowConfig) Is Nothing) Then
            Me.tableArtshowConfig.InitVars
        End If
        Me.tablePrintshopArtists = CType(Me.Tables("PrintshopArtists"),PrintshopArtistsDataTable)
        If (Not (Me.tablePrintshopArtists) Is Nothing) Then
            Me.tablePrintshopArtists.InitVars
        End If
        Me.tableArtistPrints = CType(Me.Tables("ArtistPrints"),ArtistPrintsDataTable)
        If (Not (Me.tableArtistPrints) Is Nothing) Then
            Me.tableArtistPrints.InitVars
        End If
        Me.tableDisplayedArtists = CType(Me.Tables("DisplayedArtists"),DisplayedArtistsDataTable)
        If (Not (Me.tableDisplayedArtists) Is Nothing) Then
            Me.tableDisplayedArtists.InitVars
        End If
        Me.tableUncollectedBuyers = CType(Me.Tables("UncollectedBuyers"),UncollectedBuyersDataTable)
        If (Not (Me.tableUncollectedBuyers) Is Nothing) Then
            Me.tableUncollectedBuyers.InitVars
        End If
        Me.tableBuyerPayments = CType(Me.Tables("BuyerPayments"),BuyerPaymentsDataTable)
        If (Not (Me.tableBuyerPayments) Is Nothing) Then
            Me.tableBuyerPayments.InitVars
        End If
        Me.tablePaymentTypes = CType(Me.Tables("PaymentTypes"),PaymentTypesDataTable)
        If (Not (Me.tablePaymentTypes) Is Nothing) Then
            Me.tablePaymentTypes.InitVars
        End If
        Me.tablePaymentStats = CType(Me.Tables("PaymentStats"),PaymentStatsDataTable)
        If (Not (Me.tablePaymentStats) Is Nothing) Then
            Me.tablePaymentStats.InitVars
        End If
        Me.tableDatabaseList = CType(Me.Tables("DatabaseList"),DatabaseListDataTable)
        If (Not (Me.tableDatabaseList) Is Nothing) Then
            Me.tableDatabaseList.InitVars
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsArtshow"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsArtshow.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        Me.CaseSensitive = false
        Me.EnforceConstraints = true
        Me.tableArtistInfo = New ArtistInfoDataTable()
        Me.Tables.Add(Me.tableArtistInfo)
        Me.tableArtistNames = New ArtistNamesDataTable()
        Me.Tables.Add(Me.tableArtistNames)
        Me.tableArtistShowInfo = New ArtistShowInfoDataTable()
        Me.Tables.Add(Me.tableArtistShowInfo)
        Me.tableArtistType = New ArtistTypeDataTable()
        Me.Tables.Add(Me.tableArtistType)
        Me.tableArtistShowNames = New ArtistShowNamesDataTable()
        Me.Tables.Add(Me.tableArtistShowNames)
        Me.tableArtistPieces = New ArtistPiecesDataTable()
        Me.Tables.Add(Me.tableArtistPieces)
        Me.tableArtistPayments = New ArtistPaymentsDataTable()
        Me.Tables.Add(Me.tableArtistPayments)
        Me.tablePieceStates = New PieceStatesDataTable()
        Me.Tables.Add(Me.tablePieceStates)
        Me.tableBidderNames = New BidderNamesDataTable()
        Me.Tables.Add(Me.tableBidderNames)
        Me.tableBidderInfo = New BidderInfoDataTable()
        Me.Tables.Add(Me.tableBidderInfo)
        Me.tableBidderPieceCnt = New BidderPieceCntDataTable()
        Me.Tables.Add(Me.tableBidderPieceCnt)
        Me.tableYesNo = New YesNoDataTable()
        Me.Tables.Add(Me.tableYesNo)
        Me.tableArtshowStats = New ArtshowStatsDataTable()
        Me.Tables.Add(Me.tableArtshowStats)
        Me.tableArtistGrid = New ArtistGridDataTable()
        Me.Tables.Add(Me.tableArtistGrid)
        Me.tableArtshowConfig = New ArtshowConfigDataTable()
        Me.Tables.Add(Me.tableArtshowConfig)
        Me.tablePrintshopArtists = New PrintshopArtistsDataTable()
        Me.Tables.Add(Me.tablePrintshopArtists)
        Me.tableArtistPrints = New ArtistPrintsDataTable()
        Me.Tables.Add(Me.tableArtistPrints)
        Me.tableDisplayedArtists = New DisplayedArtistsDataTable()
        Me.Tables.Add(Me.tableDisplayedArtists)
        Me.tableUncollectedBuyers = New UncollectedBuyersDataTable()
        Me.Tables.Add(Me.tableUncollectedBuyers)
        Me.tableBuyerPayments = New BuyerPaymentsDataTable()
        Me.Tables.Add(Me.tableBuyerPayments)
        Me.tablePaymentTypes = New PaymentTypesDataTable()
        Me.Tables.Add(Me.tablePaymentTypes)
        Me.tablePaymentStats = New PaymentStatsDataTable()
        Me.Tables.Add(Me.tablePaymentStats)
        Me.tableDatabaseList = New DatabaseListDataTable()
        Me.Tables.Add(Me.tableDatabaseList)
    End Sub
    
    Private Function ShouldSerializeArtistInfo() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeArtistNames() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeArtistShowInfo() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeArtistType() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeArtistShowNames() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeArtistPieces() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeArtistPayments() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializePieceStates() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeBidderNames() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeBidderInfo() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeBidderPieceCnt() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeYesNo() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeArtshowStats() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeArtistGrid() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeArtshowConfig() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializePrintshopArtists() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeArtistPrints() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeDisplayedArtists() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeUncollectedBuyers() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeBuyerPayments() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializePaymentTypes() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializePaymentStats() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeDatabaseList() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
End Class
