Partial Public Class dsArtshow
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Each delegate in this class is the handler signature for one table's typed row events. It
    ''' pairs a sender with that table's own row-change event type, so a handler fits only the
    ''' events of the table whose name prefix it shares.
    ''' </summary>
    Public Delegate Sub ArtistGridRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistGridRowChangeEvent)
    
    ''' <summary>
    ''' The parameters are passed ByVal. A handler can read the event object it receives, but
    ''' assigning e a new object does not change what the raiser or other handlers see.
    ''' </summary>
    Public Delegate Sub ArtistInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistInfoRowChangeEvent)
    
    Public Delegate Sub ArtistNamesRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistNamesRowChangeEvent)
    
    Public Delegate Sub ArtistPaymentsRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistPaymentsRowChangeEvent)
    
    Public Delegate Sub ArtistPiecesRowChangeEventHandler(ByVal sender As Object, ByVal e As ArtistPiecesRowChangeEvent)
    
    ''' <summary>
    ''' dsPrintshop nests a delegate with this same name. Each is nested in its own class, so they
    ''' are distinct types, and a handler typed for one cannot be attached where the other is
    ''' expected.
    ''' </summary>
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
    
    ''' <summary>
    ''' This name is also declared inside dsPrintshop. Qualify it with its containing class when
    ''' both data sets are used in one file.
    ''' </summary>
    Public Delegate Sub PrintshopArtistsRowChangeEventHandler(ByVal sender As Object, ByVal e As PrintshopArtistsRowChangeEvent)
    
    Public Delegate Sub UncollectedBuyersRowChangeEventHandler(ByVal sender As Object, ByVal e As UncollectedBuyersRowChangeEvent)
    
    ''' <summary>
    ''' These are Subs with no return value, so a handler can only observe a row change and passes
    ''' nothing back through the delegate.
    ''' </summary>
    Public Delegate Sub YesNoRowChangeEventHandler(ByVal sender As Object, ByVal e As YesNoRowChangeEvent)
End Class
