Option Strict Off
Option Explicit On

Partial Public Class dsReportData
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class ArtshowStatsRow
        Inherits Global.System.Data.DataRow
        
        Private tableArtshowStats As ArtshowStatsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtshowStats = CType(Me.Table,ArtshowStatsDataTable)
        End Sub
        
        Public Property numartists() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numartistsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numartistsColumn) = value
            End Set
        End Property
        
        Public Property numpanels() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numpanelsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numpanelsColumn) = value
            End Set
        End Property
        
        Public Property numtables() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numtablesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numtablesColumn) = value
            End Set
        End Property
        
        Public Property nummailin() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.nummailinColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.nummailinColumn) = value
            End Set
        End Property
        
        Public Property numpower() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numpowerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numpowerColumn) = value
            End Set
        End Property
        
        Public Property numlights() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numlightsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numlightsColumn) = value
            End Set
        End Property
        
        Public Property numdwide() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numdwideColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numdwideColumn) = value
            End Set
        End Property
        
        Public Property numprintshop() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numprintshopColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numprintshopColumn) = value
            End Set
        End Property
        
        Public Property numprints() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numprintsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numprintsColumn) = value
            End Set
        End Property
        
        Public Property numalley() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numalleyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numalleyColumn) = value
            End Set
        End Property
        
        Public Property numbidders() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numbiddersColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numbiddersColumn) = value
            End Set
        End Property
        
        Public Property numbuyers() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numbuyersColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numbuyersColumn) = value
            End Set
        End Property
        
        Public Property numcollected() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numcollectedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numcollectedColumn) = value
            End Set
        End Property
        
        Public Property numuncollected() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numuncollectedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numuncollectedColumn) = value
            End Set
        End Property
        
        Public Property numpieces() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numpiecesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numpiecesColumn) = value
            End Set
        End Property
        
        Public Property numdisplayed() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numdisplayedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numdisplayedColumn) = value
            End Set
        End Property
        
        Public Property numnfs() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numnfsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numnfsColumn) = value
            End Set
        End Property
        
        Public Property numbroken() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numbrokenColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numbrokenColumn) = value
            End Set
        End Property
        
        Public Property nummissing() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.nummissingColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.nummissingColumn) = value
            End Set
        End Property
        
        Public Property numwithdrawn() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numwithdrawnColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numwithdrawnColumn) = value
            End Set
        End Property
        
        Public Property numereturned() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numereturnedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numereturnedColumn) = value
            End Set
        End Property
        
        Public Property numquicksale() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numquicksaleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numquicksaleColumn) = value
            End Set
        End Property
        
        Public Property numsold() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numsoldColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numsoldColumn) = value
            End Set
        End Property
        
        Public Property numpaid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numpaidColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numpaidColumn) = value
            End Set
        End Property
        
        Public Property numauction() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numauctionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numauctionColumn) = value
            End Set
        End Property
        
        Public Property numpsartists() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numpsartistsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numpsartistsColumn) = value
            End Set
        End Property
        
        Public Property numpsprints() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numpsprintsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numpsprintsColumn) = value
            End Set
        End Property
        
        Public Property numpsdistinct() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numpsdistinctColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numpsdistinctColumn) = value
            End Set
        End Property
        
        Public Property numpssold() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.numpssoldColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.numpssoldColumn) = value
            End Set
        End Property
        
        Public Property amtapayments() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtapaymentsColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtapaymentsColumn) = value
            End Set
        End Property
        
        Public Property amtafees() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtafeesColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtafeesColumn) = value
            End Set
        End Property
        
        Public Property amtretpostage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtretpostageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtretpostageColumn) = value
            End Set
        End Property
        
        Public Property amtawards() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtawardsColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtawardsColumn) = value
            End Set
        End Property
        
        Public Property amtsales() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtsalesColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtsalesColumn) = value
            End Set
        End Property
        
        Public Property amtauction() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtauctionColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtauctionColumn) = value
            End Set
        End Property
        
        Public Property amtquicksale() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtquicksaleColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtquicksaleColumn) = value
            End Set
        End Property
        
        Public Property amttaxcoll() As Single
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amttaxcollColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amttaxcollColumn) = value
            End Set
        End Property
        
        Public Property amtcommission() As Single
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtcommissionColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtcommissionColumn) = value
            End Set
        End Property
        
        Public Property amtbpayments() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtbpaymentsColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtbpaymentsColumn) = value
            End Set
        End Property
        
        Public Property amtbcash() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtbcashColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtbcashColumn) = value
            End Set
        End Property
        
        Public Property amtbcheck() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtbcheckColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtbcheckColumn) = value
            End Set
        End Property
        
        Public Property amtbccard() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtbccardColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtbccardColumn) = value
            End Set
        End Property
        
        Public Property amtpssales() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtpssalesColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtpssalesColumn) = value
            End Set
        End Property
        
        Public Property amtpstaxcoll() As Single
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtpstaxcollColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtpstaxcollColumn) = value
            End Set
        End Property
        
        Public Property amtpscommission() As Single
            Get
                Try 
                    Return CType(Me(Me.tableArtshowStats.amtpscommissionColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArtshowStats.amtpscommissionColumn) = value
            End Set
        End Property
        
        Public Function IsnumartistsNull() As Boolean
            Return Me.IsNull(Me.tableArtshowStats.numartistsColumn)
        End Function
        
        Public Sub SetnumartistsNull()
            Me(Me.tableArtshowStats.numartistsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnumpanelsNull() As Boolean
            Return Me.IsNull(Me.tableArtshowStats.numpanelsColumn)
        End Function
        
        Public Sub SetnumpanelsNull()
            Me(Me.tableArtshowStats.numpanelsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnumtablesNull() As Boolean
            Return Me.IsNull(Me.tableArtshowStats.numtablesColumn)
        End Function
        
        Public Sub SetnumtablesNull()
            Me(Me.tableArtshowStats.numtablesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnummailinNull() As Boolean
            Return Me.IsNull(Me.tableArtshowStats.nummailinColumn)
        End Function
        
        Public Sub SetnummailinNull()
            Me(Me.tableArtshowStats.nummailinColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnumpowerNull() As Boolean
            Return Me.IsNull(Me.tableArtshowStats.numpowerColumn)
        End Function
        
        Public Sub SetnumpowerNull()
            Me(Me.tableArtshowStats.numpowerColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnumlightsNull() As Boolean
            Return Me.IsNull(Me.tableArtshowStats.numlightsColumn)
        End Function
        
        Public Sub SetnumlightsNull()
            Me(Me.tableArtshowStats.numlightsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnumdwideNull() As Boolean
            Return Me.IsNull(Me.tableArtshowStats.numdwideColumn)
        End Function
        
        Public Sub SetnumdwideNull()
            Me(Me.tableArtshowStats.numdwideColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnumprintshopNull() As Boolean
            Return Me.IsNull(Me.tableArtshowStats.numprintshopColumn)
        End Function
        
        Public Sub SetnumprintshopNull()
            Me(Me.tableArtshowStats.numprintshopColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnumprintsNull() As Boolean
            Return Me.IsNull(Me.tableArtshowStats.numprintsColumn)
        End Function
        
        Public Sub SetnumprintsNull()
            Me(Me.tableArtshowStats.numprintsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnumalleyNull() As Boolean
            Return Me.IsNull(Me.tableArtshowStats.numalleyColumn)
        End Function
        
        Public Sub SetnumalleyNull()
            Me(Me.tableArtshowStats.numalleyColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsnumbiddersNull() As Boolean
            Return Me.IsNull(Me.tableArtshowStats.numbiddersColumn)
        End Function
        
        Public Sub SetnumbiddersNull()
            Me(Me.tableArtshowStats.numbiddersColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
