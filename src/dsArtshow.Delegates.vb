Partial Public Class dsArtshow
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub ArtistGridRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistGridRowChangeEvent)
    
    Public Delegate Sub ArtistInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistInfoRowChangeEvent)
    
    Public Delegate Sub ArtistNamesRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistNamesRowChangeEvent)
    
    Public Delegate Sub ArtistPaymentsRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistPaymentsRowChangeEvent)
    
    Public Delegate Sub ArtistPiecesRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistPiecesRowChangeEvent)
    
    Public Delegate Sub ArtistPrintsRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistPrintsRowChangeEvent)
    
    Public Delegate Sub ArtistShowInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistShowInfoRowChangeEvent)
    
    Public Delegate Sub ArtistShowNamesRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistShowNamesRowChangeEvent)
    
    Public Delegate Sub ArtistTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistTypeRowChangeEvent)
    
    Public Delegate Sub ArtshowConfigRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtshowConfigRowChangeEvent)
    
    Public Delegate Sub ArtshowStatsRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtshowStatsRowChangeEvent)
    
    Public Delegate Sub BidderInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As BidderInfoRowChangeEvent)
    
    Public Delegate Sub BidderNamesRowChangeEventHandler(ByVal sender As Object, ByVal e As BidderNamesRowChangeEvent)
    
    Public Delegate Sub BidderPieceCntRowChangeEventHandler(ByVal sender As Object, ByVal e As BidderPieceCntRowChangeEvent)
    
    Public Delegate Sub BuyerPaymentsRowChangeEventHandler(ByVal sender As Object, ByVal e As BuyerPaymentsRowChangeEvent)
    
    Public Delegate Sub DatabaseListRowChangeEventHandler(ByVal sender As Object, ByVal e As DatabaseListRowChangeEvent)
    
    Public Delegate Sub DisplayedArtistsRowChangeEventHandler(ByVal sender As Object, ByVal e As DisplayedArtistsRowChangeEvent)
    
    Public Delegate Sub PaymentStatsRowChangeEventHandler(ByVal sender As Object, ByVal e As PaymentStatsRowChangeEvent)
    
    Public Delegate Sub PaymentTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As PaymentTypesRowChangeEvent)
    
    Public Delegate Sub PieceStatesRowChangeEventHandler(ByVal sender As Object, ByVal e As PieceStatesRowChangeEvent)
    
    Public Delegate Sub PrintshopArtistsRowChangeEventHandler(ByVal sender As Object, ByVal e As PrintshopArtistsRowChangeEvent)
    
    Public Delegate Sub UncollectedBuyersRowChangeEventHandler(ByVal sender As Object, ByVal e As UncollectedBuyersRowChangeEvent)
    
    Public Delegate Sub YesNoRowChangeEventHandler(ByVal sender As Object, ByVal e As YesNoRowChangeEvent)
    
    Partial Public Class DatabaseListRow
        Inherits Global.System.Data.DataRow
        
        Private tableDatabaseList As DatabaseListDataTable
        
        Public Sub SetdbnameNull()
            Me(Me.tableDatabaseList.dbnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsconnameNull() As Boolean
            Return Me.IsNull(Me.tableDatabaseList.connameColumn)
        End Function
        
        Public Sub SetconnameNull()
            Me(Me.tableDatabaseList.connameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IslockedNull() As Boolean
            Return Me.IsNull(Me.tableDatabaseList.lockedColumn)
        End Function
        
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
        
        Private eventRow As DatabaseListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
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
