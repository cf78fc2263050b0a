Option Strict Off
Option Explicit On

Partial Public Class dsArtshow
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ArtshowStatsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Builds the fixed schema of 45 columns: 29 Integer counts followed by 16 amounts. They
        ''' are added in this order, so ordinal 0 is numartists and ordinal 44 is amtpscommission.
        ''' Any code that reads columns by position depends on this order.
        ''' </summary>
        Private Sub InitClass()
            ' A data adapter without column mappings matches source columns to these by name. If a
            ' name string here is renamed, the matching source column no longer lands in it, and
            ' this column stays DBNull after a fill. No column sets AllowDBNull to False or a
            ' default value, so every column starts as DBNull.
            Me.columnnumartists = New Global.System.Data.DataColumn("numartists", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            ' Columns.Add gives this column ordinal 0, and each later Add takes the next free
            ' ordinal. The collection throws DuplicateNameException if it already holds a column
            ' with the same name, so every name string in this method has to be distinct. The
            ' table has no rows yet, so adding columns here fills no existing cells.
            MyBase.Columns.Add(Me.columnnumartists)
            ' Each pair of lines creates a column, keeps it in its private field and adds that
            ' same object to Columns. The row properties later use the field as the indexer key.
            ' That works only because the field and the collection hold the identical DataColumn.
            Me.columnnumpanels = New Global.System.Data.DataColumn("numpanels", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumpanels)
            Me.columnnumtables = New Global.System.Data.DataColumn("numtables", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumtables)
            Me.columnnummailin = New Global.System.Data.DataColumn("nummailin", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnummailin)
            Me.columnnumpower = New Global.System.Data.DataColumn("numpower", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumpower)
            Me.columnnumlights = New Global.System.Data.DataColumn("numlights", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumlights)
            Me.columnnumdwide = New Global.System.Data.DataColumn("numdwide", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumdwide)
            ' numprintshop becomes ordinal 7. Ordinals follow this order of Add calls alone, so
            ' moving one pair of lines shifts every column after it.
            Me.columnnumprintshop = New Global.System.Data.DataColumn("numprintshop", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumprintshop)
            Me.columnnumprints = New Global.System.Data.DataColumn("numprints", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumprints)
            Me.columnnumalley = New Global.System.Data.DataColumn("numalley", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumalley)
            Me.columnnumbidders = New Global.System.Data.DataColumn("numbidders", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumbidders)
            Me.columnnumbuyers = New Global.System.Data.DataColumn("numbuyers", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumbuyers)
            Me.columnnumcollected = New Global.System.Data.DataColumn("numcollected", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumcollected)
            Me.columnnumuncollected = New Global.System.Data.DataColumn("numuncollected", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumuncollected)
            ' numpieces becomes ordinal 14. Code that reads ItemArray(14) gets the same value this
            ' column holds, boxed as Object.
            Me.columnnumpieces = New Global.System.Data.DataColumn("numpieces", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumpieces)
            Me.columnnumdisplayed = New Global.System.Data.DataColumn("numdisplayed", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumdisplayed)
            Me.columnnumnfs = New Global.System.Data.DataColumn("numnfs", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumnfs)
            Me.columnnumbroken = New Global.System.Data.DataColumn("numbroken", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumbroken)
            Me.columnnummissing = New Global.System.Data.DataColumn("nummissing", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnummissing)
            Me.columnnumwithdrawn = New Global.System.Data.DataColumn("numwithdrawn", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumwithdrawn)
            ' The name is spelled numereturned, and a data adapter fill matches that exact string.
            ' With the adapter's default MissingSchemaAction of Add, a source column spelled any
            ' other way is added to the table as an extra untyped column, and the typed
            ' numereturned property never sees its data.
            Me.columnnumereturned = New Global.System.Data.DataColumn("numereturned", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumereturned)
            Me.columnnumquicksale = New Global.System.Data.DataColumn("numquicksale", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumquicksale)
            Me.columnnumsold = New Global.System.Data.DataColumn("numsold", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumsold)
            Me.columnnumpaid = New Global.System.Data.DataColumn("numpaid", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumpaid)
            Me.columnnumauction = New Global.System.Data.DataColumn("numauction", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumauction)
            ' numpsartists becomes ordinal 25. It and the three columns after it close the Integer
            ' block.
            Me.columnnumpsartists = New Global.System.Data.DataColumn("numpsartists", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumpsartists)
            Me.columnnumpsprints = New Global.System.Data.DataColumn("numpsprints", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumpsprints)
            Me.columnnumpsdistinct = New Global.System.Data.DataColumn("numpsdistinct", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumpsdistinct)
            Me.columnnumpssold = New Global.System.Data.DataColumn("numpssold", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            ' numpssold is ordinal 28, the last Integer column, so the amounts run from ordinal 29
            ' to 44. An Integer column holds -2,147,483,648 to 2,147,483,647, and a fill fails
            ' when it has to convert a source count outside that range.
            MyBase.Columns.Add(Me.columnnumpssold)
            ' Money totals use Decimal so that sums of currency amounts stay exact in base 10. For
            ' example, 0.10 plus 0.20 is exactly 0.30.
            Me.columnamtapayments = New Global.System.Data.DataColumn("amtapayments", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            ' amtapayments is ordinal 29, the first amount. A Decimal keeps its scale, so 1.5 and
            ' 1.50 compare equal but print as 1.5 and 1.50.
            MyBase.Columns.Add(Me.columnamtapayments)
            Me.columnamtafees = New Global.System.Data.DataColumn("amtafees", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamtafees)
            Me.columnamtretpostage = New Global.System.Data.DataColumn("amtretpostage", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamtretpostage)
            Me.columnamtawards = New Global.System.Data.DataColumn("amtawards", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamtawards)
            Me.columnamtsales = New Global.System.Data.DataColumn("amtsales", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamtsales)
            Me.columnamtauction = New Global.System.Data.DataColumn("amtauction", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamtauction)
            Me.columnamtquicksale = New Global.System.Data.DataColumn("amtquicksale", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamtquicksale)
            ' amttaxcoll is Single, while the payment, fee and sales totals are Decimal. A Single
            ' keeps only about seven significant digits.
            Me.columnamttaxcoll = New Global.System.Data.DataColumn("amttaxcoll", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            ' Between 131,072 and 262,144, neighbouring Single values are 0.015625 apart, so
            ' amounts one cent apart can merge. Stored here, 131072.01 and 131072.02 both become
            ' 131072.015625. The same two amounts in a Decimal column stay distinct.
            MyBase.Columns.Add(Me.columnamttaxcoll)
            Me.columnamtcommission = New Global.System.Data.DataColumn("amtcommission", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            ' In Visual Basic, an expression that mixes Decimal and Single yields a Single, so
            ' amtsales plus amtcommission is computed with Single precision. Converting back with
            ' CDec keeps at most seven significant digits. For example, CDec of 131072.015625F
            ' gives 131072, and the cent is gone.
            MyBase.Columns.Add(Me.columnamtcommission)
            Me.columnamtbpayments = New Global.System.Data.DataColumn("amtbpayments", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamtbpayments)
            Me.columnamtbcash = New Global.System.Data.DataColumn("amtbcash", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamtbcash)
            Me.columnamtbcheck = New Global.System.Data.DataColumn("amtbcheck", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamtbcheck)
            Me.columnamtbccard = New Global.System.Data.DataColumn("amtbccard", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamtbccard)
            Me.columnamtpssales = New Global.System.Data.DataColumn("amtpssales", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            ' amtpssales is ordinal 42, the last Decimal column. The two Single columns after it
            ' end the schema.
            MyBase.Columns.Add(Me.columnamtpssales)
            ' amtpstaxcoll and amtpscommission use the same Single typing as amttaxcoll and
            ' amtcommission, so the same precision and conversion rules apply to them.
            Me.columnamtpstaxcoll = New Global.System.Data.DataColumn("amtpstaxcoll", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamtpstaxcoll)
            Me.columnamtpscommission = New Global.System.Data.DataColumn("amtpscommission", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            ' amtpscommission is ordinal 44. Adding it brings the collection to 45 columns, the
            ' count the ReadOnly block below covers line for line.
            MyBase.Columns.Add(Me.columnamtpscommission)
            ' Every column is read-only. A value can still be set while a row is new and detached,
            ' but once the row is in the table, any assignment throws ReadOnlyException, including
            ' one made through the typed property setters. So values have to be in place when the
            ' row is added, as a data adapter Fill does.
            Me.columnnumartists.ReadOnly = true
            ' ReadOnly is set only after all 45 columns are in the collection. Because the table
            ' is still empty, setting it here affects no row. No primary key is set, so a data
            ' adapter Fill into a table that already has rows cannot match incoming rows to
            ' existing ones and appends them. Calling Clear before a repeated fill keeps the table
            ' at one query's rows.
            Me.columnnumpanels.ReadOnly = true
            Me.columnnumtables.ReadOnly = true
            Me.columnnummailin.ReadOnly = true
            Me.columnnumpower.ReadOnly = true
            Me.columnnumlights.ReadOnly = true
            Me.columnnumdwide.ReadOnly = true
            Me.columnnumprintshop.ReadOnly = true
            Me.columnnumprints.ReadOnly = true
            Me.columnnumalley.ReadOnly = true
            Me.columnnumbidders.ReadOnly = true
            Me.columnnumbuyers.ReadOnly = true
            Me.columnnumcollected.ReadOnly = true
            Me.columnnumuncollected.ReadOnly = true
            Me.columnnumpieces.ReadOnly = true
            Me.columnnumdisplayed.ReadOnly = true
            Me.columnnumnfs.ReadOnly = true
            Me.columnnumbroken.ReadOnly = true
            Me.columnnummissing.ReadOnly = true
            Me.columnnumwithdrawn.ReadOnly = true
            Me.columnnumereturned.ReadOnly = true
            Me.columnnumquicksale.ReadOnly = true
            Me.columnnumsold.ReadOnly = true
            Me.columnnumpaid.ReadOnly = true
            Me.columnnumauction.ReadOnly = true
            Me.columnnumpsartists.ReadOnly = true
            Me.columnnumpsprints.ReadOnly = true
            Me.columnnumpsdistinct.ReadOnly = true
            Me.columnnumpssold.ReadOnly = true
            Me.columnamtapayments.ReadOnly = true
            Me.columnamtafees.ReadOnly = true
            Me.columnamtretpostage.ReadOnly = true
            Me.columnamtawards.ReadOnly = true
            Me.columnamtsales.ReadOnly = true
            Me.columnamtauction.ReadOnly = true
            Me.columnamtquicksale.ReadOnly = true
            Me.columnamttaxcoll.ReadOnly = true
            Me.columnamtcommission.ReadOnly = true
            Me.columnamtbpayments.ReadOnly = true
            Me.columnamtbcash.ReadOnly = true
            Me.columnamtbcheck.ReadOnly = true
            Me.columnamtbccard.ReadOnly = true
            Me.columnamtpssales.ReadOnly = true
            Me.columnamtpstaxcoll.ReadOnly = true
            ' A new column needs a line in this block as well as its field, its Column accessor,
            ' its InitVars line and its typed property. A column that skips only this block stays
            ' writable after its row is added.
            Me.columnamtpscommission.ReadOnly = true
        End Sub
        
        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so this cast always succeeds. The returned row is
        ''' detached: it joins the table only when it is added to Rows, and only until then can its
        ''' read-only columns be set.
        ''' </summary>
        Public Overloads Function NewArtshowStatsRow() As ArtshowStatsRow
            ' No column sets a default value, so all 45 values of the new row start as DBNull.
            ' Every typed getter on the row throws StrongTypingException until its value has been
            ' assigned.
            Return CType(Me.NewRow,ArtshowStatsRow)
        End Function
        
        ''' <summary>
        ''' Every row this table creates comes from here. That is why the event overrides can cast
        ''' e.Row, and the row constructor can cast Me.Table, without checking the type first.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' The builder carries what the base DataRow needs to link the row to this table. The
            ' row constructor hands it straight to MyBase.New.
            Return New ArtshowStatsRow(builder)
        End Function
        
        ''' <summary>
        ''' The base class uses this type when it allocates row arrays. Arrays it returns, for
        ''' example from Select, therefore have ArtshowStatsRow as their element type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ArtshowStatsRow)
        End Function
        
        ''' <summary>
        ''' The base method runs first, so handlers of the untyped RowChanged event see the change
        ''' before ArtshowStatsRowChanged handlers do. If one of those untyped handlers throws, the
        ''' typed event is not raised.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' e.Action tells handlers why the row changed. For example, it is Add when Rows.Add
            ' takes in a new row, and Change when a value is set on a row already in the table.
            MyBase.OnRowChanged(e)
            ' A new ArtshowStatsRowChangeEvent is allocated on every change, even when no handler
            ' is attached. RaiseEvent with no handlers then does nothing.
            RaiseEvent ArtshowStatsRowChanged(Me, New ArtshowStatsRowChangeEvent(CType(e.Row,ArtshowStatsRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' RowChanging handlers run before the change is committed, untyped handlers first and
        ''' typed handlers second. An exception from any of them aborts the change and propagates to
        ''' the code that made the assignment.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' When the change comes from Rows.Add, e.Action is Add and the row is still detached
            ' while these handlers run.
            MyBase.OnRowChanging(e)
            RaiseEvent ArtshowStatsRowChanging(Me, New ArtshowStatsRowChangeEvent(CType(e.Row,ArtshowStatsRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' By the time RowDeleted fires, the row state is Deleted. Reading its current values,
        ''' including through the typed properties, then throws DeletedRowInaccessibleException,
        ''' which the getters do not wrap.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' For both Delete and Rows.Remove, e.Action here is Delete.
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtshowStatsRowDeleted(Me, New ArtshowStatsRowChangeEvent(CType(e.Row,ArtshowStatsRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' This fires before the row is marked Deleted, so its values can still be read here. A
        ''' handler that throws cancels the delete.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Both Delete and RemoveArtshowStatsRow pass through this event, because Rows.Remove
            ' deletes the row before it detaches it.
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtshowStatsRowDeleting(Me, New ArtshowStatsRowChangeEvent(CType(e.Row,ArtshowStatsRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove detaches the row outright instead of marking it Deleted. A later data
        ''' adapter Update therefore has no record of the row and sends no delete for it.
        ''' </summary>
        Public Sub RemoveArtshowStatsRow(ByVal row As ArtshowStatsRow)
            ' Calling Delete on a row that was added but never accepted already detaches it, so
            ' Remove and Delete end alike for such rows. They differ only for rows that were
            ' loaded or accepted earlier.
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class ArtshowStatsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Cached once at construction, so each property reaches its column object directly instead
        ''' of casting Me.Table on every access.
        ''' </summary>
        Private tableArtshowStats As ArtshowStatsDataTable
        
        ''' <summary>
        ''' The constructor is Friend, so code outside this assembly cannot build a row directly and
        ''' must go through NewArtshowStatsRow. That keeps the cast below valid.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base constructor links the row to the builder's table, and only after it runs
            ' does Me.Table return that table. The cast on the next line depends on this order.
            MyBase.New(rb)
            ' The cast cannot fail, because rows are built only by
            ' ArtshowStatsDataTable.NewRowFromBuilder.
            Me.tableArtshowStats = CType(Me.Table,ArtshowStatsDataTable)
        End Sub
        
        ''' <summary>
        ''' The typed setter takes an Integer, so it cannot put DBNull back into the column. With
        ''' Option Strict Off, a Long argument narrows without a cast and throws OverflowException
        ''' at run time when it is outside the Integer range, for example 3000000000.
        ''' </summary>
        Public Property numartists() As Integer
            Get
                ' Columns allow DBNull, and CType of DBNull.Value to Integer throws
                ' InvalidCastException. The catch turns that into StrongTypingException and keeps
                ' the cast error as the inner exception. Every getter below follows the same
                ' pattern, so reading a column whose value is null throws instead of returning 0.
                Try 
                    ' Indexing by the DataColumn object avoids a lookup by name. The CType unboxes
                    ' the stored Integer, and only DBNull fails the cast, because the column
                    ' stores nothing but Integer values.
                    Return CType(Me(Me.tableArtshowStats.numartistsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' Only InvalidCastException is caught. Other failures pass through unchanged,
                    ' such as DeletedRowInaccessibleException for a row marked Deleted, or
                    ' RowNotInTableException for a row already removed from the table.
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning through the indexer raises RowChanging and then RowChanged on the
                ' table. If the row is already in the table, it throws ReadOnlyException instead,
                ' because the column is read-only.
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
                ' The Integer is boxed on its way into the indexer, and the column stores it
                ' unchanged, because its DataType is already Integer.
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
                    ' A stored 0 reads back as 0, and only DBNull throws. Code in this assembly
                    ' that must tell the two apart can test Row.IsNull(numpowerColumn) first,
                    ' which does not throw.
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
        
        ''' <summary>
        ''' numpieces is ordinal 14. ItemArray(14) returns the same value boxed, and it returns
        ''' DBNull.Value in the case where this getter throws.
        ''' </summary>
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
                    ' A sum of numsold over many rows in an Integer accumulator throws
                    ' OverflowException once it passes 2,147,483,647, because Visual Basic checks
                    ' integer overflow by default.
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
                    ' numpsartists is ordinal 25. Its getter and setter behave exactly like those
                    ' of the counts before it.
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
                ' Like every setter here, this one raises RowChanging before it writes. A handler
                ' that throws leaves the stored value unchanged.
                Me(Me.tableArtshowStats.numpssoldColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' amtapayments is ordinal 29, and its getter unboxes a Decimal in the same way the Integer
        ''' getters unbox their counts.
        ''' </summary>
        Public Property amtapayments() As Decimal
            Get
                Try 
                    ' Same DBNull rule as the Integer getters. A null total throws here instead of
                    ' reading as 0.
                    Return CType(Me(Me.tableArtshowStats.amtapaymentsColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' With Option Strict Off, a Double argument converts to Decimal without a cast,
                ' and the conversion rounds to 15 significant digits. So 0.1 + 0.2, which as a
                ' Double is slightly above 0.3, arrives here as exactly 0.3.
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
                ' amtafees is ordinal 30. The amount properties after it continue in the second
                ' part of this class, in the same column order.
                Me(Me.tableArtshowStats.amtafeesColumn) = value
            End Set
        End Property
        
    End Class
    
    Partial Public Class ArtshowStatsDataTable

        ''' <summary>
        ''' The table's On... overrides are the only place that raises these four typed events. Each
        ''' one follows the untyped event of the same kind that the base method has already raised.
        ''' </summary>
        Public Event ArtshowStatsRowChanging As ArtshowStatsRowChangeEventHandler
        Public Event ArtshowStatsRowChanged As ArtshowStatsRowChangeEventHandler
        Public Event ArtshowStatsRowDeleting As ArtshowStatsRowChangeEventHandler
        Public Event ArtshowStatsRowDeleted As ArtshowStatsRowChangeEventHandler

        ''' <summary>
        ''' InitClass assigns this field the column it creates, and InitVars rebinds it by name in a
        ''' clone. The row properties reach it through numartistsColumn on every access.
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

        ''' <summary>
        ''' The amount fields start here, in the same order as their ordinals 29 to 44.
        ''' </summary>
        Private columnamtapayments As DataColumn

        Private columnamtafees As DataColumn

        Private columnamtretpostage As DataColumn

        Private columnamtawards As DataColumn

        Private columnamtsales As DataColumn

        Private columnamtauction As DataColumn

        Private columnamtquicksale As DataColumn

        ''' <summary>
        ''' amttaxcoll, amtcommission, amtpstaxcoll and amtpscommission are the four Single columns.
        ''' The other twelve amounts are Decimal.
        ''' </summary>
        Private columnamttaxcoll As DataColumn

        Private columnamtcommission As DataColumn

        Private columnamtbpayments As DataColumn

        Private columnamtbcash As DataColumn

        Private columnamtbcheck As DataColumn

        Private columnamtbccard As DataColumn

        Private columnamtpssales As DataColumn

        Private columnamtpstaxcoll As DataColumn

        Private columnamtpscommission As DataColumn

        ''' <summary>
        ''' CreateInstance also calls this constructor. So every table built through it has its 45
        ''' columns from InitClass before any other code touches it.
        ''' </summary>
        Friend Sub New()
            ' ArtshowStats becomes the TableName, which a DataSet's Tables collection uses to find
            ' this table.
            MyBase.New("ArtshowStats")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' This constructor copies settings from an untyped table but does not call InitClass. The
        ''' new table therefore has no columns, and its column fields stay Nothing until columns
        ''' exist and InitVars runs. table.DataSet must not be Nothing, because each comparison
        ''' reads a property of it.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' CaseSensitive, Locale and Namespace are copied only where the source table differs
            ' from its DataSet. Where they match, this table keeps taking those values from
            ' whichever DataSet it is added to.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locale is compared by culture name. Two CultureInfo objects for the same culture,
            ' such as en-US, therefore count as equal.
            If table.Locale.ToString() <> table.DataSet.Locale.ToString() Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix, MinimumCapacity and DisplayExpression are copied without any comparison.
            ' MinimumCapacity only sets how many rows the table reserves room for, and it does not
            ' cap how many it holds.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Browsable(False) hides Count from designer property grids. Code can still read it.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows marked Deleted stay in Rows until AcceptChanges runs. Count can therefore
                ' exceed the number of rows whose values can still be read.
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Because this accessor is Friend, only code in this assembly reaches the column objects.
        ''' The row indexer throws ArgumentException for a column that belongs to another table, so
        ''' these accessors must return the objects that are in Columns.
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

        ''' <summary>
        ''' Row.IsNull(amtapaymentsColumn) tests a total for DBNull without the
        ''' StrongTypingException that the amtapayments getter throws.
        ''' </summary>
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
        ''' This accessor returns a column whose DataType is Single, unlike the Decimal columns
        ''' around it. Code that formats by DataType sees that difference.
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
        ''' This default property casts Rows(index). An index outside 0 to Count - 1 makes the row
        ''' collection throw IndexOutOfRangeException. A row marked Deleted is still returned, but
        ''' reading its values throws.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtshowStatsRow
            Get
                Return CType(Me.Rows(index), ArtshowStatsRow)
            End Get
        End Property

        ''' <summary>
        ''' Rows.Add throws ArgumentException for a row built by another table or already added. On
        ''' success it raises RowChanging and RowChanged with Action Add and leaves the row in the
        ''' Added state, after which its read-only columns can no longer be set.
        ''' </summary>
        Public Overloads Sub AddArtshowStatsRow(ByVal row As ArtshowStatsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Items come back typed as Object. A For Each loop variable of type ArtshowStatsRow
        ''' converts each one, which cannot fail because NewRowFromBuilder builds every row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Overrides Function Clone() As DataTable
            ' MyBase.Clone creates the copy through CreateInstance and gives it copies of this
            ' table's columns, with their ReadOnly settings, but no rows.
            Dim cln As ArtshowStatsDataTable = CType(MyBase.Clone, ArtshowStatsDataTable)
            ' The clone's columns are copies of this table's columns, not the objects its own
            ' InitClass made. InitVars rebinds the fields by name. Without it, the typed
            ' properties would index with column objects that are not in the clone.
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            ' This lets base operations such as Clone and Copy produce an ArtshowStatsDataTable
            ' rather than a plain DataTable, so the typed members keep working on the result.
            Return New ArtshowStatsDataTable
        End Function

        ''' <summary>
        ''' InitVars rebinds every column field by name to the column now in Columns. The Columns
        ''' indexer returns Nothing for a name it does not hold, so a renamed column leaves its
        ''' field Nothing. The first typed property that uses that field then throws.
        ''' </summary>
        Friend Sub InitVars()
            ' These strings have to match the names InitClass gives the columns. A match is found
            ' no matter which of the two methods last ran.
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
    End Class

    Partial Public Class ArtshowStatsRow

        ''' <summary>
        ''' amtretpostage is ordinal 31. Here the setter's parameter is declared as Value, but it
        ''' behaves exactly like the implicit value in the setters above.
        ''' </summary>
        Public Property amtretpostage() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtshowStats.amtretpostageColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowStats.amtretpostageColumn) = Value
            End Set
        End Property

        Public Property amtawards() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtshowStats.amtawardsColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowStats.amtawardsColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' amtsales is ordinal 33 and is Decimal. Adding amtcommission to it produces a Single, as
        ''' noted on the column definitions.
        ''' </summary>
        Public Property amtsales() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtshowStats.amtsalesColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowStats.amtsalesColumn) = Value
            End Set
        End Property

        Public Property amtauction() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtshowStats.amtauctionColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowStats.amtauctionColumn) = Value
            End Set
        End Property

        Public Property amtquicksale() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtshowStats.amtquicksaleColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowStats.amtquicksaleColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' amttaxcoll is ordinal 36, the first Single column, and its getter and setter carry
        ''' Single values end to end.
        ''' </summary>
        Public Property amttaxcoll() As Single
            Get
                Try
                    ' The value comes back with only the precision the Single kept. For example, a
                    ' whole total of 16,777,217 returns as 16,777,216, the nearest Single.
                    Return CType(Me(Me.tableArtshowStats.amttaxcollColumn), Single)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Single)
                ' With Option Strict Off, a Decimal argument converts to Single without a cast, so
                ' passing 131072.01D stores 131072.015625.
                Me(Me.tableArtshowStats.amttaxcollColumn) = Value
            End Set
        End Property

        Public Property amtcommission() As Single
            Get
                Try
                    ' Reading this into a Decimal goes through the Single-to-Decimal conversion,
                    ' which keeps seven significant digits. A stored 1234.5678 is held as about
                    ' 1234.56775 and reads into a Decimal as 1234.568.
                    Return CType(Me(Me.tableArtshowStats.amtcommissionColumn), Single)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Single)
                Me(Me.tableArtshowStats.amtcommissionColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' amtbpayments is ordinal 38, back in the Decimal columns, so it keeps exact cents.
        ''' </summary>
        Public Property amtbpayments() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtshowStats.amtbpaymentsColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowStats.amtbpaymentsColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' amtbcash, amtbcheck and amtbccard are ordinals 39 to 41, all Decimal. They use the same
        ''' getter and setter pattern as amtbpayments.
        ''' </summary>
        Public Property amtbcash() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtshowStats.amtbcashColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowStats.amtbcashColumn) = Value
            End Set
        End Property

        Public Property amtbcheck() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtshowStats.amtbcheckColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowStats.amtbcheckColumn) = Value
            End Set
        End Property

        Public Property amtbccard() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtshowStats.amtbccardColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowStats.amtbccardColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' amtpssales is ordinal 42, the last Decimal amount. Sums of it with the two Single
        ''' columns after it yield a Single.
        ''' </summary>
        Public Property amtpssales() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtshowStats.amtpssalesColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtshowStats.amtpssalesColumn) = Value
            End Set
        End Property

        Public Property amtpstaxcoll() As Single
            Get
                Try
                    ' Like amttaxcoll, this getter returns a Single. A caller that converts the
                    ' result with CDec keeps at most seven significant digits.
                    Return CType(Me(Me.tableArtshowStats.amtpstaxcollColumn), Single)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Single)
                Me(Me.tableArtshowStats.amtpstaxcollColumn) = Value
            End Set
        End Property

        Public Property amtpscommission() As Single
            Get
                Try
                    ' amtpscommission is ordinal 44, the last column of the schema.
                    Return CType(Me(Me.tableArtshowStats.amtpscommissionColumn), Single)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Single)
                Me(Me.tableArtshowStats.amtpscommissionColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over the members of this class instead of into
    ''' them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtshowStatsRowChangeEvent
        Inherits EventArgs

        ''' <summary>
        ''' The field refers to the row object itself, not a copy. A handler therefore sees the
        ''' row's values as they are when it reads them.
        ''' </summary>
        Private eventRow As ArtshowStatsRow

        ''' <summary>
        ''' The action arrives from the untyped event args and is stored unchanged.
        ''' </summary>
        Private eventAction As DataRowAction

        ''' <summary>
        ''' The constructor performs no null check. The table's overrides pass it the row they cast
        ''' from e.Row.
        ''' </summary>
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

        ''' <summary>
        ''' Action tells a handler, for example, Add from Change, so one handler can treat a new row
        ''' differently from an edited one.
        ''' </summary>
        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

End Class
