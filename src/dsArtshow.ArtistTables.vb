Partial Public Class dsArtshow

    ''' <summary>
    ''' A typed DataTable for artist contact records. InitClass builds the nineteen columns and
    ''' their rules once, InitVars re-binds the column fields by name after a clone, and
    ''' ArtistInfoRow reads and writes every value through the Friend column properties.
    ''' DebuggerStepThrough makes the debugger step over these members when stepping in.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistInfoDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The four typed events mirror DataTable's RowChanging, RowChanged, RowDeleting and
        ''' RowDeleted. The On overrides further down raise each one right after the base event and
        ''' pass the row already cast to ArtistInfoRow.
        ''' </summary>
        Public Event ArtistInfoRowChanging As ArtistInfoRowChangeEventHandler
        Public Event ArtistInfoRowChanged As ArtistInfoRowChangeEventHandler
        Public Event ArtistInfoRowDeleting As ArtistInfoRowChangeEventHandler
        Public Event ArtistInfoRowDeleted As ArtistInfoRowChangeEventHandler

        ''' <summary>
        ''' Each column field is set in InitClass when the table builds its schema, and set again in
        ''' InitVars after a clone. The Friend accessors hand these objects to ArtistInfoRow, which
        ''' never looks columns up by name.
        ''' </summary>
        Private columnainfoid As DataColumn

        Private columnlastname As DataColumn

        Private columnfirstname As DataColumn

        Private columnbusinessname As DataColumn

        Private columnaddress1 As DataColumn

        Private columnaddress2 As DataColumn

        Private columncity As DataColumn

        Private columnstate As DataColumn

        Private columnzip As DataColumn

        Private columncountry As DataColumn

        Private columnphone As DataColumn

        Private columnfax As DataColumn

        Private columnemail As DataColumn

        Private columnweb As DataColumn

        Private columnagent As DataColumn

        Private columncomment As DataColumn

        Private columntype As DataColumn

        Private columnreleaseaddr As DataColumn

        Private columnreleaseinet As DataColumn

        ''' <summary>
        ''' This constructor is the one that builds the schema: InitClass adds every column, its
        ''' limits and the primary key. CreateInstance calls it, so any table the base class makes
        ''' through CreateInstance starts with this schema.
        ''' </summary>
        Friend Sub New()
            MyBase.New("ArtistInfo")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from another table but creates no columns and sets no column
        ''' field. The typed accessors return Nothing until columns with the expected names exist
        ''' and InitVars has run. table must belong to a DataSet, because table.DataSet is read with
        ''' no null check.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' CaseSensitive, Locale and Namespace are copied only where the source table differs
            ' from its DataSet. A source that simply follows its DataSet's value therefore leaves
            ' this table following its own DataSet, rather than pinning a copied value.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by culture name. Two CultureInfo objects for the same culture,
            ' both giving "en-US" for example, count as equal and nothing is copied.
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
        ''' Browsable(False) keeps Count out of the property lists that designers and property grids
        ''' show. The value is Rows.Count, which includes rows marked Deleted whose deletion has not
        ''' been accepted yet.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The column accessors are Friend, so only code in this assembly can reach the column
        ''' objects. ArtistInfoRow goes through them on every property read and write.
        ''' </summary>
        Friend ReadOnly Property ainfoidColumn() As DataColumn
            Get
                Return Me.columnainfoid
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

        Friend ReadOnly Property businessnameColumn() As DataColumn
            Get
                Return Me.columnbusinessname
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

        Friend ReadOnly Property faxColumn() As DataColumn
            Get
                Return Me.columnfax
            End Get
        End Property

        Friend ReadOnly Property emailColumn() As DataColumn
            Get
                Return Me.columnemail
            End Get
        End Property

        Friend ReadOnly Property webColumn() As DataColumn
            Get
                Return Me.columnweb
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

        Friend ReadOnly Property typeColumn() As DataColumn
            Get
                Return Me.columntype
            End Get
        End Property

        Friend ReadOnly Property releaseaddrColumn() As DataColumn
            Get
                Return Me.columnreleaseaddr
            End Get
        End Property

        Friend ReadOnly Property releaseinetColumn() As DataColumn
            Get
                Return Me.columnreleaseinet
            End Get
        End Property

        ''' <summary>
        ''' Indexes Rows by position, from 0 to Count - 1. An index outside that range throws from
        ''' Rows. For rows this table created the cast holds, because NewRowFromBuilder makes each
        ''' one an ArtistInfoRow.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtistInfoRow
            Get
                Return CType(Me.Rows(index), ArtistInfoRow)
            End Get
        End Property

        ''' <summary>
        ''' Adds a row built earlier with NewArtistInfoRow. Rows.Add checks the rules from InitClass
        ''' at this point. A row still holding DBNull in type, releaseaddr or releaseinet is refused
        ''' and stays detached.
        ''' </summary>
        Public Overloads Sub AddArtistInfoRow(ByVal row As ArtistInfoRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds and adds a row in one call. The values are given as parameters in column order,
        ''' but ainfoid is not among them because the column numbers itself. The row that comes back
        ''' already belongs to the table.
        ''' </summary>
        Public Overloads Function AddArtistInfoRow(ByVal lastname As String, ByVal firstname As String, ByVal businessname As String, ByVal address1 As String, ByVal address2 As String, ByVal city As String, ByVal state As String, ByVal zip As String, ByVal country As String, ByVal phone As String, ByVal fax As String, ByVal email As String, ByVal web As String, ByVal agent As String, ByVal comment As String, ByVal type As String, ByVal releaseaddr As Boolean, ByVal releaseinet As Boolean) As ArtistInfoRow
            Dim rowArtistInfoRow As ArtistInfoRow = CType(Me.NewRow, ArtistInfoRow)
            ' The array has nineteen entries in the column order of InitClass. The leading Nothing
            ' lets ainfoid take its next auto-increment value. A Nothing string argument leaves
            ' its column at DBNull, which for type makes Rows.Add fail. A type longer than one
            ' character is rejected as soon as ItemArray is set.
            rowArtistInfoRow.ItemArray = New Object() {Nothing, lastname, firstname, businessname, address1, address2, city, state, zip, country, phone, fax, email, web, agent, comment, type, releaseaddr, releaseinet}
            ' Rows.Add enforces the primary key and the non-null rules. In a fresh table, three
            ' calls give ainfoid -1, -2 and -3, so new rows never collide with each other on the
            ' key.
            Me.Rows.Add(rowArtistInfoRow)
            Return rowArtistInfoRow
        End Function

        ''' <summary>
        ''' Lets For Each run over the table directly. The enumerator comes from Rows, so it yields
        ''' every row, including ones marked Deleted, typed as Object. Declare the loop variable As
        ''' ArtistInfoRow to use the typed properties.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' MyBase.Clone makes the new table through CreateInstance and gives it this table's schema
        ''' without the data. InitVars then points each column field at the clone's own column of
        ''' the same name, so the clone's rows read the clone's columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ArtistInfoDataTable = CType(MyBase.Clone, ArtistInfoDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base class calls this whenever it needs another table of the same kind, for example
        ''' in Clone. Copies therefore remain ArtistInfoDataTable, and the cast in Clone succeeds.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtistInfoDataTable
        End Function

        ''' <summary>
        ''' Rebinds all nineteen column fields by name. A name missing from Columns gives Nothing,
        ''' so that field stays Nothing and the matching row property fails when it is used, not
        ''' here. The names must match the ones used in InitClass.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnainfoid = Me.Columns("ainfoid")
            Me.columnlastname = Me.Columns("lastname")
            Me.columnfirstname = Me.Columns("firstname")
            Me.columnbusinessname = Me.Columns("businessname")
            Me.columnaddress1 = Me.Columns("address1")
            Me.columnaddress2 = Me.Columns("address2")
            Me.columncity = Me.Columns("city")
            Me.columnstate = Me.Columns("state")
            Me.columnzip = Me.Columns("zip")
            Me.columncountry = Me.Columns("country")
            Me.columnphone = Me.Columns("phone")
            Me.columnfax = Me.Columns("fax")
            Me.columnemail = Me.Columns("email")
            Me.columnweb = Me.Columns("web")
            Me.columnagent = Me.Columns("agent")
            Me.columncomment = Me.Columns("comment")
            Me.columntype = Me.Columns("type")
            Me.columnreleaseaddr = Me.Columns("releaseaddr")
            Me.columnreleaseinet = Me.Columns("releaseinet")
        End Sub

        ''' <summary>
        ''' Defines the schema in column order, and AddArtistInfoRow's array relies on that same
        ''' order. The limits set after the columns are added (key, auto-increment, non-null,
        ''' MaxLength) are what value assignment and Rows.Add later enforce.
        ''' </summary>
        Private Sub InitClass()
            Me.columnainfoid = New DataColumn("ainfoid", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnainfoid)
            Me.columnlastname = New DataColumn("lastname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnlastname)
            Me.columnfirstname = New DataColumn("firstname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfirstname)
            Me.columnbusinessname = New DataColumn("businessname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnbusinessname)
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
            Me.columnfax = New DataColumn("fax", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfax)
            Me.columnemail = New DataColumn("email", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnemail)
            Me.columnweb = New DataColumn("web", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnweb)
            Me.columnagent = New DataColumn("agent", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnagent)
            Me.columncomment = New DataColumn("comment", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncomment)
            Me.columntype = New DataColumn("type", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columntype)
            Me.columnreleaseaddr = New DataColumn("releaseaddr", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnreleaseaddr)
            Me.columnreleaseinet = New DataColumn("releaseinet", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnreleaseinet)
            ' The final True makes this unique constraint the table's primary key on ainfoid. That
            ' key lets Rows.Find locate a row by its ainfoid value, and Rows.Add refuses a second
            ' row with the same value.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnainfoid}, True))
            ' ainfoid numbers new rows itself. A seed of -1 and a step of -1 give -1, -2, -3 and
            ' so on, so keys made in memory are negative and stay apart from non-negative keys
            ' loaded into the table.
            Me.columnainfoid.AutoIncrement = True
            Me.columnainfoid.AutoIncrementSeed = -1
            Me.columnainfoid.AutoIncrementStep = -1
            Me.columnainfoid.AllowDBNull = False
            ' ReadOnly stops ainfoid from changing once the row is in the table. The
            ' ArtistInfoRow.ainfoid setter therefore only succeeds on a row that has not been
            ' added yet.
            Me.columnainfoid.ReadOnly = True
            Me.columnainfoid.Unique = True
            ' MaxLength applies to string columns and is checked whenever a value is stored. A
            ' 41-character lastname is refused with an ArgumentException, while one of exactly 40
            ' characters is accepted.
            Me.columnlastname.MaxLength = 40
            Me.columnfirstname.MaxLength = 40
            Me.columnbusinessname.MaxLength = 40
            Me.columnaddress1.MaxLength = 50
            Me.columnaddress2.MaxLength = 50
            Me.columncity.MaxLength = 30
            Me.columnstate.MaxLength = 20
            Me.columnzip.MaxLength = 10
            Me.columncountry.MaxLength = 20
            Me.columnphone.MaxLength = 20
            Me.columnfax.MaxLength = 20
            Me.columnemail.MaxLength = 40
            Me.columnweb.MaxLength = 60
            Me.columnagent.MaxLength = 40
            Me.columncomment.MaxLength = 60
            ' type can never be DBNull and holds at most one character. An empty string passes
            ' both rules, but "AB" fails the length check when it is stored.
            Me.columntype.AllowDBNull = False
            Me.columntype.MaxLength = 1
            ' Both release flags are Boolean and must be set on every row. A row from
            ' NewArtistInfoRow holds DBNull in them, so Rows.Add refuses it until both have been
            ' given a value.
            Me.columnreleaseaddr.AllowDBNull = False
            Me.columnreleaseinet.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Returns a detached row built through NewRowFromBuilder. It joins the table only when
        ''' passed to AddArtistInfoRow, and until then neither the key nor the non-null rules are
        ''' checked.
        ''' </summary>
        Public Function NewArtistInfoRow() As ArtistInfoRow
            Return CType(Me.NewRow, ArtistInfoRow)
        End Function

        ''' <summary>
        ''' The base class calls this for every row it creates. That is what makes each row an
        ''' ArtistInfoRow, so the casts in Item and in the event overrides succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtistInfoRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base class which row type to use when it builds arrays of rows, so those
        ''' arrays hold ArtistInfoRow.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtistInfoRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, so DataTable.RowChanged subscribers hear about a change
        ''' before ArtistInfoRowChanged subscribers do. Both see the same row and DataRowAction, for
        ''' example Add after Rows.Add or Change after a value edit.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtistInfoRowChanged(Me, New ArtistInfoRowChangeEvent(CType(e.Row, ArtistInfoRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before a change is stored. An exception thrown by a handler of either the base
        ''' event or the typed event propagates out of the assignment or Add that caused it.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtistInfoRowChanging(Me, New ArtistInfoRowChangeEvent(CType(e.Row, ArtistInfoRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after a delete, when the row's state is Deleted. Its current values can no longer
        ''' be read through the typed properties, so handlers needing the old data must read the
        ''' row's Original version.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtistInfoRowDeleted(Me, New ArtistInfoRowChangeEvent(CType(e.Row, ArtistInfoRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before a row is deleted, while its values can still be read through the typed
        ''' properties.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtistInfoRowDeleting(Me, New ArtistInfoRowChangeEvent(CType(e.Row, ArtistInfoRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once instead of marking it Deleted.
        ''' Afterwards nothing in the table records that the row existed, unlike the row's own
        ''' Delete.
        ''' </summary>
        Public Sub RemoveArtistInfoRow(ByVal row As ArtistInfoRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' A typed row over ArtistInfoDataTable. Each property reads or writes one column through the
    ''' table's Friend accessors and casts the stored Object to the column's type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistInfoRow
        Inherits DataRow

        ''' <summary>
        ''' Cached in the constructor so every property reaches the column objects without casting
        ''' Table again.
        ''' </summary>
        Private tableArtistInfo As ArtistInfoDataTable

        ''' <summary>
        ''' The base class creates these rows through ArtistInfoDataTable.NewRowFromBuilder. By the
        ''' time MyBase.New returns, Me.Table refers to the owning table, so the cast finds it.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtistInfo = CType(Me.Table, ArtistInfoDataTable)
        End Sub

        ''' <summary>
        ''' No Try is needed here because ainfoid never allows DBNull. The setter passes through the
        ''' column's ReadOnly check, so it throws once the row belongs to the table.
        ''' </summary>
        Public Property ainfoid() As Integer
            Get
                Return CType(Me(Me.tableArtistInfo.ainfoidColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistInfo.ainfoidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Nullable string columns are read inside Try. CType from DBNull to String throws
        ''' InvalidCastException, which is rethrown as StrongTypingException with the cast error as
        ''' its inner exception. Call IslastnameNull first to avoid the exception.
        ''' </summary>
        Public Property lastname() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.lastnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' A value longer than 40 characters is refused here, at the moment it is stored,
                ' not later when the row is added.
                Me(Me.tableArtistInfo.lastnameColumn) = Value
            End Set
        End Property

        Public Property firstname() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.firstnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.firstnameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' businessname, like the address and contact fields after it, has no IsNull helper on this
        ''' row. Test it with the base IsNull and the column name "businessname" before reading, or
        ''' catch StrongTypingException.
        ''' </summary>
        Public Property businessname() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.businessnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.businessnameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' address1 and address2 each allow up to 50 characters. Both are nullable, so reading an
        ''' unset one throws StrongTypingException.
        ''' </summary>
        Public Property address1() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.address1Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.address1Column) = Value
            End Set
        End Property

        Public Property address2() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.address2Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.address2Column) = Value
            End Set
        End Property

        Public Property city() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.cityColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.cityColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' state is a free-text field of up to 20 characters. It has nothing to do with the
        ''' DataRow's RowState.
        ''' </summary>
        Public Property state() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.stateColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.stateColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' zip is stored as a string of up to 10 characters, so leading zeros and letters are kept
        ''' exactly as entered.
        ''' </summary>
        Public Property zip() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.zipColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.zipColumn) = Value
            End Set
        End Property

        Public Property country() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.countryColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.countryColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' phone and fax are strings of up to 20 characters, so any format the caller uses is
        ''' stored as given.
        ''' </summary>
        Public Property phone() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.phoneColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.phoneColumn) = Value
            End Set
        End Property

        Public Property fax() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.faxColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.faxColumn) = Value
            End Set
        End Property

        Public Property email() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.emailColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.emailColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' web holds up to 60 characters, the longest limit among this table's contact fields. A
        ''' longer address is refused when it is stored.
        ''' </summary>
        Public Property web() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.webColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.webColumn) = Value
            End Set
        End Property

        Public Property agent() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.agentColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.agentColumn) = Value
            End Set
        End Property

        Public Property comment() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistInfo.commentColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.commentColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' type is read without Try because the column never allows DBNull once the row is in the
        ''' table. On a detached row with no type set yet, the bare cast throws InvalidCastException
        ''' rather than StrongTypingException.
        ''' </summary>
        Public Property type() As String
            Get
                Return CType(Me(Me.tableArtistInfo.typeColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistInfo.typeColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' The Boolean flags cast the stored value directly. They are non-null in the table, but on
        ''' a fresh detached row the cast of DBNull throws InvalidCastException.
        ''' </summary>
        Public Property releaseaddr() As Boolean
            Get
                Return CType(Me(Me.tableArtistInfo.releaseaddrColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtistInfo.releaseaddrColumn) = Value
            End Set
        End Property

        Public Property releaseinet() As Boolean
            Get
                Return CType(Me(Me.tableArtistInfo.releaseinetColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtistInfo.releaseinetColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns True while lastname holds DBNull. Check it before reading lastname to avoid the
        ''' StrongTypingException.
        ''' </summary>
        Public Function IslastnameNull() As Boolean
            Return Me.IsNull(Me.tableArtistInfo.lastnameColumn)
        End Function

        ''' <summary>
        ''' Convert.DBNull is DBNull.Value. Storing it is how lastname is cleared through the typed
        ''' API, since the property setter takes a String.
        ''' </summary>
        Public Sub SetlastnameNull()
            Me(Me.tableArtistInfo.lastnameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same pattern for firstname: True means reading the property would throw.
        ''' </summary>
        Public Function IsfirstnameNull() As Boolean
            Return Me.IsNull(Me.tableArtistInfo.firstnameColumn)
        End Function

        Public Sub SetfirstnameNull()
            Me(Me.tableArtistInfo.firstnameColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the typed row and the DataRowAction to the typed events. Both are fixed in the
    ''' constructor and exposed read-only, so handlers cannot replace them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistInfoRowChangeEvent
        Inherits EventArgs

        Private eventRow As ArtistInfoRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Built by the table's On overrides from the base DataRowChangeEventArgs. Nothing checks
        ''' row for Nothing.
        ''' </summary>
        Public Sub New(ByVal row As ArtistInfoRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ArtistInfoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Tells handlers what happened to Row: for example Add after Rows.Add, Change after a
        ''' value edit, or Delete after Delete.
        ''' </summary>
        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A three-column table of names keyed on ainfoid. Unlike ArtistInfo, ainfoid here is not
    ''' auto-numbered, so callers supply it, and Rows.Add refuses a missing or repeated value.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistNamesDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed counterparts of the base row events, raised by the On overrides below with the row
        ''' cast to ArtistNamesRow.
        ''' </summary>
        Public Event ArtistNamesRowChanging As ArtistNamesRowChangeEventHandler
        Public Event ArtistNamesRowChanged As ArtistNamesRowChangeEventHandler
        Public Event ArtistNamesRowDeleting As ArtistNamesRowChangeEventHandler
        Public Event ArtistNamesRowDeleted As ArtistNamesRowChangeEventHandler

        Private columnainfoid As DataColumn

        Private columnfirstname As DataColumn

        Private columnlastname As DataColumn

        ''' <summary>
        ''' Builds the schema through InitClass. CreateInstance uses this constructor, so clones
        ''' start from the same three columns.
        ''' </summary>
        Friend Sub New()
            MyBase.New("ArtistNames")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Takes settings from another table but adds no columns. The three column fields stay
        ''' Nothing until InitVars runs against a Columns collection holding the expected names.
        ''' table.DataSet must not be Nothing.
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
        ''' Row count, including rows marked Deleted but not yet accepted. It is hidden from
        ''' property grids.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property ainfoidColumn() As DataColumn
            Get
                Return Me.columnainfoid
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
        ''' Positional access from 0 to Count - 1. The cast relies on NewRowFromBuilder having made
        ''' each row an ArtistNamesRow.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtistNamesRow
            Get
                Return CType(Me.Rows(index), ArtistNamesRow)
            End Get
        End Property

        ''' <summary>
        ''' This table's only add method takes a prebuilt row. Create the row with
        ''' NewArtistNamesRow, set ainfoid and the names, then pass it here. A duplicate ainfoid
        ''' makes Rows.Add throw a ConstraintException.
        ''' </summary>
        Public Overloads Sub AddArtistNamesRow(ByVal row As ArtistNamesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' For Each support. The rows come back as Object, including rows marked Deleted.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' InitVars after MyBase.Clone makes the clone's three column fields refer to the clone's
        ''' own columns, found by name.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ArtistNamesDataTable = CType(MyBase.Clone, ArtistNamesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtistNamesDataTable
        End Function

        ''' <summary>
        ''' Re-reads the three column fields by name. A missing name leaves its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnainfoid = Me.Columns("ainfoid")
            Me.columnfirstname = Me.Columns("firstname")
            Me.columnlastname = Me.Columns("lastname")
        End Sub

        ''' <summary>
        ''' Creates ainfoid, firstname and lastname in that order. Only ainfoid gets rules, so both
        ''' name columns accept DBNull and strings of any length.
        ''' </summary>
        Private Sub InitClass()
            Me.columnainfoid = New DataColumn("ainfoid", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnainfoid)
            Me.columnfirstname = New DataColumn("firstname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfirstname)
            Me.columnlastname = New DataColumn("lastname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnlastname)
            ' The final True makes ainfoid the primary key. Together with AllowDBNull False, two
            ' rows with ainfoid 5 cannot coexist, and a row without an ainfoid is refused.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnainfoid}, True))
            Me.columnainfoid.AllowDBNull = False
            Me.columnainfoid.Unique = True
        End Sub

        ''' <summary>
        ''' Returns a detached row. ainfoid starts as DBNull and must be set before the row is
        ''' added.
        ''' </summary>
        Public Function NewArtistNamesRow() As ArtistNamesRow
            Return CType(Me.NewRow, ArtistNamesRow)
        End Function

        ''' <summary>
        ''' Called by the base class for every row it creates, so each one is an ArtistNamesRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtistNamesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtistNamesRow)
        End Function

        ''' <summary>
        ''' The base RowChanged fires first, then the typed event with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtistNamesRowChanged(Me, New ArtistNamesRowChangeEvent(CType(e.Row, ArtistNamesRow), e.Action))
        End Sub

        ''' <summary>
        ''' An exception from a Changing handler propagates out of the change that triggered it.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtistNamesRowChanging(Me, New ArtistNamesRowChangeEvent(CType(e.Row, ArtistNamesRow), e.Action))
        End Sub

        ''' <summary>
        ''' By the time this fires the row is Deleted and its current values cannot be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtistNamesRowDeleted(Me, New ArtistNamesRowChangeEvent(CType(e.Row, ArtistNamesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtistNamesRowDeleting(Me, New ArtistNamesRowChangeEvent(CType(e.Row, ArtistNamesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row outright rather than marking it Deleted, so the table keeps no trace of
        ''' it.
        ''' </summary>
        Public Sub RemoveArtistNamesRow(ByVal row As ArtistNamesRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for ArtistNamesDataTable. ainfoid is read without Try because it is never null in
    ''' the table, while the two names are wrapped for DBNull.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistNamesRow
        Inherits DataRow

        Private tableArtistNames As ArtistNamesDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtistNames = CType(Me.Table, ArtistNamesDataTable)
        End Sub

        ''' <summary>
        ''' The column is not ReadOnly, so ainfoid can change on a row already in the table.
        ''' Changing it to a value another row holds throws a ConstraintException.
        ''' </summary>
        Public Property ainfoid() As Integer
            Get
                Return CType(Me(Me.tableArtistNames.ainfoidColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistNames.ainfoidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Reading DBNull throws StrongTypingException. This row type offers no IsfirstnameNull, so
        ''' test with the base IsNull on "firstname" before reading.
        ''' </summary>
        Public Property firstname() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistNames.firstnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistNames.firstnameColumn) = Value
            End Set
        End Property

        Public Property lastname() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistNames.lastnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistNames.lastnameColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for ArtistNames changes: the typed row and the action, fixed when the event is
    ''' raised.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistNamesRowChangeEvent
        Inherits EventArgs

        Private eventRow As ArtistNamesRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As ArtistNamesRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ArtistNamesRow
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
    ''' Per-artist show settings keyed on a string artistid of up to 4 characters. It holds space
    ''' counts, money amounts and Boolean requests, with ainfoid stored as a plain non-null integer
    ''' beside the key.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistShowInfoDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Raised by the On overrides below, each after its base DataTable event, with the row cast
        ''' to ArtistShowInfoRow.
        ''' </summary>
        Public Event ArtistShowInfoRowChanging As ArtistShowInfoRowChangeEventHandler
        Public Event ArtistShowInfoRowChanged As ArtistShowInfoRowChangeEventHandler
        Public Event ArtistShowInfoRowDeleting As ArtistShowInfoRowChangeEventHandler
        Public Event ArtistShowInfoRowDeleted As ArtistShowInfoRowChangeEventHandler

        ''' <summary>
        ''' The key column. Its field, like the others, is bound in InitClass and re-bound by name
        ''' in InitVars.
        ''' </summary>
        Private columnartistid As DataColumn

        Private columnainfoid As DataColumn

        Private columnpanels As DataColumn

        Private columntables As DataColumn

        Private columnprints As DataColumn

        Private columnalley As DataColumn

        Private columnfees As DataColumn

        Private columnretpostage As DataColumn

        Private columnaward As DataColumn

        Private columnmailin As DataColumn

        Private columnwantpower As DataColumn

        Private columnwantlights As DataColumn

        Private columnwantdoublewide As DataColumn

        Private columnprintshop As DataColumn

        Private columnlocation As DataColumn

        Private columncomment As DataColumn

        Private columnfeeadjust As DataColumn

        Private columnshipping As DataColumn

        ''' <summary>
        ''' Builds all eighteen columns and their rules through InitClass. CreateInstance uses this
        ''' constructor.
        ''' </summary>
        Friend Sub New()
            MyBase.New("ArtistShowInfo")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies CaseSensitive, Locale and Namespace only where the source table overrides its
        ''' DataSet's value, and copies Prefix, MinimumCapacity and DisplayExpression as they are.
        ''' No columns are created here.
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
        ''' Counts every row in Rows, including rows marked Deleted but not yet accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend, so only this assembly reaches the column object. ArtistShowInfoRow reads and
        ''' writes artistid through it.
        ''' </summary>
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

        Friend ReadOnly Property panelsColumn() As DataColumn
            Get
                Return Me.columnpanels
            End Get
        End Property

        Friend ReadOnly Property tablesColumn() As DataColumn
            Get
                Return Me.columntables
            End Get
        End Property

        Friend ReadOnly Property printsColumn() As DataColumn
            Get
                Return Me.columnprints
            End Get
        End Property

        Friend ReadOnly Property alleyColumn() As DataColumn
            Get
                Return Me.columnalley
            End Get
        End Property

        Friend ReadOnly Property feesColumn() As DataColumn
            Get
                Return Me.columnfees
            End Get
        End Property

        Friend ReadOnly Property retpostageColumn() As DataColumn
            Get
                Return Me.columnretpostage
            End Get
        End Property

        Friend ReadOnly Property awardColumn() As DataColumn
            Get
                Return Me.columnaward
            End Get
        End Property

        Friend ReadOnly Property mailinColumn() As DataColumn
            Get
                Return Me.columnmailin
            End Get
        End Property

        Friend ReadOnly Property wantpowerColumn() As DataColumn
            Get
                Return Me.columnwantpower
            End Get
        End Property

        Friend ReadOnly Property wantlightsColumn() As DataColumn
            Get
                Return Me.columnwantlights
            End Get
        End Property

        Friend ReadOnly Property wantdoublewideColumn() As DataColumn
            Get
                Return Me.columnwantdoublewide
            End Get
        End Property

        Friend ReadOnly Property printshopColumn() As DataColumn
            Get
                Return Me.columnprintshop
            End Get
        End Property

        Friend ReadOnly Property locationColumn() As DataColumn
            Get
                Return Me.columnlocation
            End Get
        End Property

        Friend ReadOnly Property commentColumn() As DataColumn
            Get
                Return Me.columncomment
            End Get
        End Property

        Friend ReadOnly Property feeadjustColumn() As DataColumn
            Get
                Return Me.columnfeeadjust
            End Get
        End Property

        Friend ReadOnly Property shippingColumn() As DataColumn
            Get
                Return Me.columnshipping
            End Get
        End Property

        ''' <summary>
        ''' Position-based access, 0 to Count - 1. The cast holds because NewRowFromBuilder makes
        ''' every row an ArtistShowInfoRow.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtistShowInfoRow
            Get
                Return CType(Me.Rows(index), ArtistShowInfoRow)
            End Get
        End Property

        ''' <summary>
        ''' Adds a prebuilt row. Rows.Add checks the artistid key and the eleven non-null columns,
        ''' so each of those must hold a value first.
        ''' </summary>
        Public Overloads Sub AddArtistShowInfoRow(ByVal row As ArtistShowInfoRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Lets For Each run over the table. Items are the typed rows, returned as Object.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' After MyBase.Clone, InitVars binds the clone's eighteen column fields to its own columns
        ''' by name.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ArtistShowInfoDataTable = CType(MyBase.Clone, ArtistShowInfoDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtistShowInfoDataTable
        End Function

        ''' <summary>
        ''' Looks each column up by name. A name not in Columns leaves its field Nothing, so the row
        ''' property using it fails when called.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnartistid = Me.Columns("artistid")
            Me.columnainfoid = Me.Columns("ainfoid")
            Me.columnpanels = Me.Columns("panels")
            Me.columntables = Me.Columns("tables")
            Me.columnprints = Me.Columns("prints")
            Me.columnalley = Me.Columns("alley")
            Me.columnfees = Me.Columns("fees")
            Me.columnretpostage = Me.Columns("retpostage")
            Me.columnaward = Me.Columns("award")
            Me.columnmailin = Me.Columns("mailin")
            Me.columnwantpower = Me.Columns("wantpower")
            Me.columnwantlights = Me.Columns("wantlights")
            Me.columnwantdoublewide = Me.Columns("wantdoublewide")
            Me.columnprintshop = Me.Columns("printshop")
            Me.columnlocation = Me.Columns("location")
            Me.columncomment = Me.Columns("comment")
            Me.columnfeeadjust = Me.Columns("feeadjust")
            Me.columnshipping = Me.Columns("shipping")
        End Sub

        ''' <summary>
        ''' Defines columns in this order: artistid, ainfoid, four integer counts, three Decimal
        ''' amounts, five Booleans, location, comment, feeadjust and shipping. Limits follow the
        ''' column additions.
        ''' </summary>
        Private Sub InitClass()
            Me.columnartistid = New DataColumn("artistid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnartistid)
            Me.columnainfoid = New DataColumn("ainfoid", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnainfoid)
            Me.columnpanels = New DataColumn("panels", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnpanels)
            Me.columntables = New DataColumn("tables", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columntables)
            Me.columnprints = New DataColumn("prints", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnprints)
            Me.columnalley = New DataColumn("alley", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnalley)
            ' Money columns are Decimal, so amounts such as 12.50 are stored exactly rather than
            ' as binary floating point.
            Me.columnfees = New DataColumn("fees", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfees)
            Me.columnretpostage = New DataColumn("retpostage", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnretpostage)
            Me.columnaward = New DataColumn("award", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnaward)
            Me.columnmailin = New DataColumn("mailin", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnmailin)
            Me.columnwantpower = New DataColumn("wantpower", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnwantpower)
            Me.columnwantlights = New DataColumn("wantlights", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnwantlights)
            Me.columnwantdoublewide = New DataColumn("wantdoublewide", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnwantdoublewide)
            Me.columnprintshop = New DataColumn("printshop", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnprintshop)
            Me.columnlocation = New DataColumn("location", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnlocation)
            Me.columncomment = New DataColumn("comment", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncomment)
            Me.columnfeeadjust = New DataColumn("feeadjust", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfeeadjust)
            Me.columnshipping = New DataColumn("shipping", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnshipping)
            ' The final True makes artistid the primary key, so Rows.Find takes an artistid string
            ' and Rows.Add refuses a duplicate.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnartistid}, True))
            Me.columnartistid.AllowDBNull = False
            Me.columnartistid.Unique = True
            ' artistid is limited to 4 characters. "A123" fits, while "A1234" is refused with an
            ' ArgumentException when it is stored.
            Me.columnartistid.MaxLength = 4
            ' ainfoid must be present but has no uniqueness rule, so several rows may share one
            ' ainfoid value.
            Me.columnainfoid.AllowDBNull = False
            ' panels, tables, prints and alley are non-null integers. Every row needs a number for
            ' each, even 0, before Rows.Add accepts it.
            Me.columnpanels.AllowDBNull = False
            Me.columntables.AllowDBNull = False
            Me.columnprints.AllowDBNull = False
            Me.columnalley.AllowDBNull = False
            ' fees is required, while retpostage, award and feeadjust are left nullable. A row may
            ' carry a fee with no postage, award or adjustment.
            Me.columnfees.AllowDBNull = False
            ' All five Boolean requests are non-null, so each row states True or False for every
            ' one of them.
            Me.columnmailin.AllowDBNull = False
            Me.columnwantpower.AllowDBNull = False
            Me.columnwantlights.AllowDBNull = False
            Me.columnwantdoublewide.AllowDBNull = False
            Me.columnprintshop.AllowDBNull = False
            ' Length limits for the free-text columns: 40 for location, 60 for comment and 30 for
            ' shipping. All three stay nullable.
            Me.columnlocation.MaxLength = 40
            Me.columncomment.MaxLength = 60
            Me.columnshipping.MaxLength = 30
        End Sub

        ''' <summary>
        ''' Returns a detached row in which every column starts as DBNull. Fill the key and every
        ''' required column before adding it.
        ''' </summary>
        Public Function NewArtistShowInfoRow() As ArtistShowInfoRow
            Return CType(Me.NewRow, ArtistShowInfoRow)
        End Function

        ''' <summary>
        ''' The base class calls this for each new row, which gives each one the typed properties.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtistShowInfoRow(builder)
        End Function

        ''' <summary>
        ''' Row type the base class uses when it builds arrays of rows.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtistShowInfoRow)
        End Function

        ''' <summary>
        ''' The base event runs first, then ArtistShowInfoRowChanged with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtistShowInfoRowChanged(Me, New ArtistShowInfoRowChangeEvent(CType(e.Row, ArtistShowInfoRow), e.Action))
        End Sub

        ''' <summary>
        ''' A handler that throws here stops the change, and the exception reaches the caller of the
        ''' assignment or Add.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtistShowInfoRowChanging(Me, New ArtistShowInfoRowChangeEvent(CType(e.Row, ArtistShowInfoRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is already Deleted when this fires, so reading its current values throws.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtistShowInfoRowDeleted(Me, New ArtistShowInfoRowChangeEvent(CType(e.Row, ArtistShowInfoRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before the delete, while the typed properties still work.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtistShowInfoRowDeleting(Me, New ArtistShowInfoRowChangeEvent(CType(e.Row, ArtistShowInfoRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row outright. Unlike Delete, it leaves no Deleted row behind to record the
        ''' removal.
        ''' </summary>
        Public Sub RemoveArtistShowInfoRow(ByVal row As ArtistShowInfoRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    Partial Public Class ArtistShowInfoRow

        ''' <summary>
        ''' Caches the owning table, as the other row types do, so every property reaches its column
        ''' through it.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtistShowInfo = CType(Me.Table, ArtistShowInfoDataTable)
        End Sub

        ''' <summary>
        ''' artistid is the key. Changing it on a row in the table re-checks uniqueness, and a value
        ''' already used elsewhere throws a ConstraintException.
        ''' </summary>
        Public Property artistid() As String
            Get
                Return CType(Me(Me.tableArtistShowInfo.artistidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistShowInfo.artistidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' ainfoid is non-null, so it is read with a bare cast. It is not a key here, so changing
        ''' it is free of uniqueness checks.
        ''' </summary>
        Public Property ainfoid() As Integer
            Get
                Return CType(Me(Me.tableArtistShowInfo.ainfoidColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistShowInfo.ainfoidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' The integer counts are non-null in the table and read without Try. On a detached row
        ''' with nothing set, the cast of DBNull throws InvalidCastException.
        ''' </summary>
        Public Property panels() As Integer
            Get
                Return CType(Me(Me.tableArtistShowInfo.panelsColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistShowInfo.panelsColumn) = Value
            End Set
        End Property

        Public Property tables() As Integer
            Get
                Return CType(Me(Me.tableArtistShowInfo.tablesColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistShowInfo.tablesColumn) = Value
            End Set
        End Property

        Public Property prints() As Integer
            Get
                Return CType(Me(Me.tableArtistShowInfo.printsColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistShowInfo.printsColumn) = Value
            End Set
        End Property

        Public Property alley() As Integer
            Get
                Return CType(Me(Me.tableArtistShowInfo.alleyColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistShowInfo.alleyColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' fees is required, so it is cast directly. Compare retpostage below, which is nullable
        ''' and wrapped.
        ''' </summary>
        Public Property fees() As Decimal
            Get
                Return CType(Me(Me.tableArtistShowInfo.feesColumn), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtistShowInfo.feesColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' retpostage may hold DBNull. Reading it then raises StrongTypingException, with the cast
        ''' failure kept as the inner exception.
        ''' </summary>
        Public Property retpostage() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtistShowInfo.retpostageColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtistShowInfo.retpostageColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' award is nullable in the same way as retpostage. A row with no award throws on read
        ''' rather than returning 0.
        ''' </summary>
        Public Property award() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtistShowInfo.awardColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtistShowInfo.awardColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' The Boolean requests are non-null in the table. Reading one on a detached row that has
        ''' never been set throws InvalidCastException.
        ''' </summary>
        Public Property mailin() As Boolean
            Get
                Return CType(Me(Me.tableArtistShowInfo.mailinColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtistShowInfo.mailinColumn) = Value
            End Set
        End Property

        Public Property wantpower() As Boolean
            Get
                Return CType(Me(Me.tableArtistShowInfo.wantpowerColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtistShowInfo.wantpowerColumn) = Value
            End Set
        End Property

        Public Property wantlights() As Boolean
            Get
                Return CType(Me(Me.tableArtistShowInfo.wantlightsColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtistShowInfo.wantlightsColumn) = Value
            End Set
        End Property

        Public Property wantdoublewide() As Boolean
            Get
                Return CType(Me(Me.tableArtistShowInfo.wantdoublewideColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtistShowInfo.wantdoublewideColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' printshop follows the same rule as the other flags: always True or False once the row is
        ''' in the table.
        ''' </summary>
        Public Property printshop() As Boolean
            Get
                Return CType(Me(Me.tableArtistShowInfo.printshopColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtistShowInfo.printshopColumn) = Value
            End Set
        End Property
    End Class

    Partial Public Class ArtistPiecesDataTable

        ''' <summary>
        ''' Copies table-level settings from another table without creating columns. The column
        ''' fields stay Nothing until InitVars binds them by name. table.DataSet is read without a
        ''' null check.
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
        ''' Number of rows in Rows, counting rows marked Deleted until their deletion is accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor used by ArtistPiecesRow for every read and write of artistid.
        ''' </summary>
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

        Friend ReadOnly Property printnoColumn() As DataColumn
            Get
                Return Me.columnprintno
            End Get
        End Property

        Friend ReadOnly Property printrunColumn() As DataColumn
            Get
                Return Me.columnprintrun
            End Get
        End Property

        Friend ReadOnly Property minbidColumn() As DataColumn
            Get
                Return Me.columnminbid
            End Get
        End Property

        Friend ReadOnly Property quicksaleColumn() As DataColumn
            Get
                Return Me.columnquicksale
            End Get
        End Property

        Friend ReadOnly Property afterauctionColumn() As DataColumn
            Get
                Return Me.columnafterauction
            End Get
        End Property

        Friend ReadOnly Property minafterauctionColumn() As DataColumn
            Get
                Return Me.columnminafterauction
            End Get
        End Property

        Friend ReadOnly Property stateColumn() As DataColumn
            Get
                Return Me.columnstate
            End Get
        End Property

        Friend ReadOnly Property buyeridColumn() As DataColumn
            Get
                Return Me.columnbuyerid
            End Get
        End Property

        Friend ReadOnly Property soldColumn() As DataColumn
            Get
                Return Me.columnsold
            End Get
        End Property

        Friend ReadOnly Property auctionseqColumn() As DataColumn
            Get
                Return Me.columnauctionseq
            End Get
        End Property

        ''' <summary>
        ''' Indexes Rows from 0 to Count - 1. The cast holds because every row is created through
        ''' NewRowFromBuilder.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtistPiecesRow
            Get
                Return CType(Me.Rows(index), ArtistPiecesRow)
            End Get
        End Property

        ''' <summary>
        ''' Adds a prebuilt row. Rows.Add refuses it while artistid, pieceno, description,
        ''' minafterauction or state is DBNull, or when another row has the same artistid and
        ''' pieceno.
        ''' </summary>
        Public Overloads Sub AddArtistPiecesRow(ByVal row As ArtistPiecesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Looks up a row by the two-part primary key. The array order must match the key order,
        ''' artistid then pieceno. For example, FindByartistidpieceno("A1", 3) finds the row whose
        ''' artistid is "A1" and pieceno is 3, and returns Nothing when none matches.
        ''' </summary>
        Public Function FindByartistidpieceno(ByVal artistid As String, ByVal pieceno As Integer) As ArtistPiecesRow
            Return CType(Me.Rows.Find(New Object() {artistid, pieceno}), ArtistPiecesRow)
        End Function

        ''' <summary>
        ''' For Each support over Rows. Each item is an ArtistPiecesRow typed as Object.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' InitVars re-binds the fourteen column fields to the clone's own columns after
        ''' MyBase.Clone.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ArtistPiecesDataTable = CType(MyBase.Clone, ArtistPiecesDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Used by the base class whenever it needs another table of this kind, as in Clone.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtistPiecesDataTable
        End Function

        ''' <summary>
        ''' Re-reads each column field by name. A missing name leaves its field Nothing, and the
        ''' matching row property then fails.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnartistid = Me.Columns("artistid")
            Me.columnpieceno = Me.Columns("pieceno")
            Me.columndescription = Me.Columns("description")
            Me.columnmedium = Me.Columns("medium")
            Me.columnprintno = Me.Columns("printno")
            Me.columnprintrun = Me.Columns("printrun")
            Me.columnminbid = Me.Columns("minbid")
            Me.columnquicksale = Me.Columns("quicksale")
            Me.columnafterauction = Me.Columns("afterauction")
            Me.columnminafterauction = Me.Columns("minafterauction")
            Me.columnstate = Me.Columns("state")
            Me.columnbuyerid = Me.Columns("buyerid")
            Me.columnsold = Me.Columns("sold")
            Me.columnauctionseq = Me.Columns("auctionseq")
        End Sub

        ''' <summary>
        ''' Builds fourteen columns in order. The two-part key and the per-column limits are applied
        ''' after all the columns exist.
        ''' </summary>
        Private Sub InitClass()
            Me.columnartistid = New DataColumn("artistid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnartistid)
            Me.columnpieceno = New DataColumn("pieceno", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnpieceno)
            Me.columndescription = New DataColumn("description", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columndescription)
            Me.columnmedium = New DataColumn("medium", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnmedium)
            Me.columnprintno = New DataColumn("printno", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnprintno)
            Me.columnprintrun = New DataColumn("printrun", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnprintrun)
            Me.columnminbid = New DataColumn("minbid", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnminbid)
            Me.columnquicksale = New DataColumn("quicksale", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnquicksale)
            Me.columnafterauction = New DataColumn("afterauction", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnafterauction)
            ' minafterauction is a one-character string, not a number, unlike minbid and
            ' afterauction, which are Decimal.
            Me.columnminafterauction = New DataColumn("minafterauction", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnminafterauction)
            Me.columnstate = New DataColumn("state", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnstate)
            Me.columnbuyerid = New DataColumn("buyerid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnbuyerid)
            ' sold is a Decimal amount, while buyerid beside it is a string of up to 5 characters.
            Me.columnsold = New DataColumn("sold", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnsold)
            Me.columnauctionseq = New DataColumn("auctionseq", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnauctionseq)
            ' Composite primary key over artistid and pieceno. The same pieceno may repeat across
            ' artists, but not within one artist, and FindByartistidpieceno depends on this key.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnartistid, Me.columnpieceno}, True))
            Me.columnartistid.AllowDBNull = False
            Me.columnartistid.MaxLength = 4
            ' Both key parts are required, so a row lacking either is refused at Rows.Add.
            Me.columnpieceno.AllowDBNull = False
            ' description is required and limited to 80 characters. An empty string satisfies both
            ' rules.
            Me.columndescription.AllowDBNull = False
            Me.columndescription.MaxLength = 80
            Me.columnmedium.MaxLength = 40
            ' minafterauction and state are each exactly one character at most and never DBNull.
            ' Every row needs a value in both before it is added.
            Me.columnminafterauction.AllowDBNull = False
            Me.columnminafterauction.MaxLength = 1
            Me.columnstate.AllowDBNull = False
            Me.columnstate.MaxLength = 1
            ' buyerid is optional, up to 5 characters. "12345" fits and "123456" is refused when
            ' stored.
            Me.columnbuyerid.MaxLength = 5
        End Sub

        ''' <summary>
        ''' Returns a detached row with every column at DBNull. Set the five required columns before
        ''' adding it.
        ''' </summary>
        Public Function NewArtistPiecesRow() As ArtistPiecesRow
            Return CType(Me.NewRow, ArtistPiecesRow)
        End Function

        ''' <summary>
        ''' Ensures every new row is an ArtistPiecesRow, so the typed properties and casts work.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtistPiecesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtistPiecesRow)
        End Function

        ''' <summary>
        ''' The base RowChanged runs before ArtistPiecesRowChanged. Both receive the same row and
        ''' action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtistPiecesRowChanged(Me, New ArtistPiecesRowChangeEvent(CType(e.Row, ArtistPiecesRow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler here aborts the pending change, and its exception reaches the caller.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtistPiecesRowChanging(Me, New ArtistPiecesRowChangeEvent(CType(e.Row, ArtistPiecesRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is Deleted when this fires, so its current values are no longer readable.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtistPiecesRowDeleted(Me, New ArtistPiecesRowChangeEvent(CType(e.Row, ArtistPiecesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before deletion, while values can still be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtistPiecesRowDeleting(Me, New ArtistPiecesRowChangeEvent(CType(e.Row, ArtistPiecesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Takes the row out immediately instead of marking it Deleted.
        ''' </summary>
        Public Sub RemoveArtistPiecesRow(ByVal row As ArtistPiecesRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for ArtistPiecesDataTable. Required columns are read with a bare cast, and the
    ''' nine nullable ones are wrapped in Try and each has an Is...Null and Set...Null pair.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistPiecesRow
        Inherits DataRow

        ''' <summary>
        ''' Owning table, cached once so the properties can reach their columns.
        ''' </summary>
        Private tableArtistPieces As ArtistPiecesDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtistPieces = CType(Me.Table, ArtistPiecesDataTable)
        End Sub

        ''' <summary>
        ''' artistid is half of the key. Changing it on a row in the table re-checks the (artistid,
        ''' pieceno) pair for duplicates.
        ''' </summary>
        Public Property artistid() As String
            Get
                Return CType(Me(Me.tableArtistPieces.artistidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistPieces.artistidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' pieceno is the other half of the key. Changing it alone can collide with another piece
        ''' of the same artist and throw a ConstraintException.
        ''' </summary>
        Public Property pieceno() As Integer
            Get
                Return CType(Me(Me.tableArtistPieces.piecenoColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistPieces.piecenoColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' description is required, so no Try is needed once the row is in the table.
        ''' </summary>
        Public Property description() As String
            Get
                Return CType(Me(Me.tableArtistPieces.descriptionColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistPieces.descriptionColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' medium may be DBNull. Call IsmediumNull before reading to avoid StrongTypingException.
        ''' </summary>
        Public Property medium() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistPieces.mediumColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistPieces.mediumColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' printno is a nullable integer. An unset value throws on read instead of returning 0, so
        ''' check IsprintnoNull first.
        ''' </summary>
        Public Property printno() As Integer
            Get
                Try
                    Return CType(Me(Me.tableArtistPieces.printnoColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistPieces.printnoColumn) = Value
            End Set
        End Property

        Public Property printrun() As Integer
            Get
                Try
                    Return CType(Me(Me.tableArtistPieces.printrunColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistPieces.printrunColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' minbid, quicksale and afterauction are nullable Decimal amounts. Each one read while
        ''' DBNull raises StrongTypingException.
        ''' </summary>
        Public Property minbid() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtistPieces.minbidColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtistPieces.minbidColumn) = Value
            End Set
        End Property

        Public Property quicksale() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtistPieces.quicksaleColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtistPieces.quicksaleColumn) = Value
            End Set
        End Property

        Public Property afterauction() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtistPieces.afterauctionColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtistPieces.afterauctionColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Required one-character string, read with a bare cast. A detached row without it throws
        ''' InvalidCastException on read.
        ''' </summary>
        Public Property minafterauction() As String
            Get
                Return CType(Me(Me.tableArtistPieces.minafterauctionColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistPieces.minafterauctionColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' state is a required one-character code and has nothing to do with the row's RowState.
        ''' </summary>
        Public Property state() As String
            Get
                Return CType(Me(Me.tableArtistPieces.stateColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistPieces.stateColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' buyerid is nullable. Test IsbuyeridNull before reading to tell an unsold piece from one
        ''' with a buyer code.
        ''' </summary>
        Public Property buyerid() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistPieces.buyeridColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistPieces.buyeridColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' sold is a nullable Decimal. IssoldNull tells an empty value apart from an explicit 0.
        ''' </summary>
        Public Property sold() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtistPieces.soldColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtistPieces.soldColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' auctionseq is a nullable integer. Reading it while DBNull throws StrongTypingException.
        ''' </summary>
        Public Property auctionseq() As Integer
            Get
                Try
                    Return CType(Me(Me.tableArtistPieces.auctionseqColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistPieces.auctionseqColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' IsNull is True while the column holds DBNull. Each of the nine nullable columns has a
        ''' helper of this kind.
        ''' </summary>
        Public Function IsmediumNull() As Boolean
            Return Me.IsNull(Me.tableArtistPieces.mediumColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull.Value, the only way to clear medium through this API, since the property
        ''' setter takes a String.
        ''' </summary>
        Public Sub SetmediumNull()
            Me(Me.tableArtistPieces.mediumColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' printno and printrun are value-type Integers, so their setters cannot store Nothing.
        ''' These Set...Null helpers are the way to empty them.
        ''' </summary>
        Public Function IsprintnoNull() As Boolean
            Return Me.IsNull(Me.tableArtistPieces.printnoColumn)
        End Function

        Public Sub SetprintnoNull()
            Me(Me.tableArtistPieces.printnoColumn) = System.Convert.DBNull
        End Sub

        Public Function IsprintrunNull() As Boolean
            Return Me.IsNull(Me.tableArtistPieces.printrunColumn)
        End Function

        Public Sub SetprintrunNull()
            Me(Me.tableArtistPieces.printrunColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The Decimal columns follow the same rule: the typed setter always stores a number, and
        ''' SetminbidNull clears it.
        ''' </summary>
        Public Function IsminbidNull() As Boolean
            Return Me.IsNull(Me.tableArtistPieces.minbidColumn)
        End Function

        Public Sub SetminbidNull()
            Me(Me.tableArtistPieces.minbidColumn) = System.Convert.DBNull
        End Sub

        Public Function IsquicksaleNull() As Boolean
            Return Me.IsNull(Me.tableArtistPieces.quicksaleColumn)
        End Function

        Public Sub SetquicksaleNull()
            Me(Me.tableArtistPieces.quicksaleColumn) = System.Convert.DBNull
        End Sub

        Public Function IsafterauctionNull() As Boolean
            Return Me.IsNull(Me.tableArtistPieces.afterauctionColumn)
        End Function

        Public Sub SetafterauctionNull()
            Me(Me.tableArtistPieces.afterauctionColumn) = System.Convert.DBNull
        End Sub

        Public Function IsbuyeridNull() As Boolean
            Return Me.IsNull(Me.tableArtistPieces.buyeridColumn)
        End Function

        Public Sub SetbuyeridNull()
            Me(Me.tableArtistPieces.buyeridColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Clears sold back to DBNull, so IssoldNull then returns True and reading sold throws.
        ''' </summary>
        Public Function IssoldNull() As Boolean
            Return Me.IsNull(Me.tableArtistPieces.soldColumn)
        End Function

        Public Sub SetsoldNull()
            Me(Me.tableArtistPieces.soldColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' auctionseq has the same pair of helpers, used when a piece should carry no sequence
        ''' number.
        ''' </summary>
        Public Function IsauctionseqNull() As Boolean
            Return Me.IsNull(Me.tableArtistPieces.auctionseqColumn)
        End Function

        Public Sub SetauctionseqNull()
            Me(Me.tableArtistPieces.auctionseqColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for ArtistPieces changes: the typed row and the DataRowAction, set once in the
    ''' constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistPiecesRowChangeEvent
        Inherits EventArgs

        Private eventRow As ArtistPiecesRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As ArtistPiecesRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ArtistPiecesRow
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
    ''' A payments table keyed on an auto-numbered paymentid. Each row records an artistid, an
    ''' amount, an optional type and a received date.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistPaymentsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Raised after the matching base events by the On overrides below, with the row cast to
        ''' ArtistPaymentsRow.
        ''' </summary>
        Public Event ArtistPaymentsRowChanging As ArtistPaymentsRowChangeEventHandler
        Public Event ArtistPaymentsRowChanged As ArtistPaymentsRowChangeEventHandler
        Public Event ArtistPaymentsRowDeleting As ArtistPaymentsRowChangeEventHandler
        Public Event ArtistPaymentsRowDeleted As ArtistPaymentsRowChangeEventHandler

        Private columnpaymentid As DataColumn

        Private columnartistid As DataColumn

        Private columnamount As DataColumn

        Private columntype As DataColumn

        Private columnreceived As DataColumn

        ''' <summary>
        ''' Builds the five columns and the auto-numbered key through InitClass.
        ''' </summary>
        Friend Sub New()
            MyBase.New("ArtistPayments")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Settings copy only. Columns are neither created nor bound, and table.DataSet must not be
        ''' Nothing.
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
        ''' Row count, including rows marked Deleted that have not been accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for the key column, used by ArtistPaymentsRow.paymentid.
        ''' </summary>
        Friend ReadOnly Property paymentidColumn() As DataColumn
            Get
                Return Me.columnpaymentid
            End Get
        End Property

        Friend ReadOnly Property artistidColumn() As DataColumn
            Get
                Return Me.columnartistid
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

        Friend ReadOnly Property receivedColumn() As DataColumn
            Get
                Return Me.columnreceived
            End Get
        End Property

        ''' <summary>
        ''' Index 0 to Count - 1. The cast relies on NewRowFromBuilder.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtistPaymentsRow
            Get
                Return CType(Me.Rows(index), ArtistPaymentsRow)
            End Get
        End Property

        ''' <summary>
        ''' Adds a row built with NewArtistPaymentsRow. artistid, amount and received must be set,
        ''' or Rows.Add refuses it.
        ''' </summary>
        Public Overloads Sub AddArtistPaymentsRow(ByVal row As ArtistPaymentsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Adds a payment in one call without a paymentid, which the column numbers itself. For
        ''' example, in a fresh table two calls yield paymentid -1 and then -2.
        ''' </summary>
        Public Overloads Function AddArtistPaymentsRow(ByVal artistid As String, ByVal amount As Decimal, ByVal type As String, ByVal received As DateTime) As ArtistPaymentsRow
            Dim rowArtistPaymentsRow As ArtistPaymentsRow = CType(Me.NewRow, ArtistPaymentsRow)
            ' The array follows column order: paymentid, artistid, amount, type, received. Nothing
            ' in the first slot lets the key auto-number, and a Nothing type leaves that column at
            ' DBNull.
            rowArtistPaymentsRow.ItemArray = New Object() {Nothing, artistid, amount, type, received}
            Me.Rows.Add(rowArtistPaymentsRow)
            Return rowArtistPaymentsRow
        End Function

        ''' <summary>
        ''' For Each support. Items are ArtistPaymentsRow values typed as Object.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' InitVars binds the clone's column fields to its own columns by name after MyBase.Clone.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ArtistPaymentsDataTable = CType(MyBase.Clone, ArtistPaymentsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtistPaymentsDataTable
        End Function

        ''' <summary>
        ''' Re-reads the five column fields by name. An absent name leaves its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnpaymentid = Me.Columns("paymentid")
            Me.columnartistid = Me.Columns("artistid")
            Me.columnamount = Me.Columns("amount")
            Me.columntype = Me.Columns("type")
            Me.columnreceived = Me.Columns("received")
        End Sub

        ''' <summary>
        ''' Creates paymentid, artistid, amount, type and received in that order, which is also the
        ''' order of AddArtistPaymentsRow's array.
        ''' </summary>
        Private Sub InitClass()
            Me.columnpaymentid = New DataColumn("paymentid", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnpaymentid)
            Me.columnartistid = New DataColumn("artistid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnartistid)
            Me.columnamount = New DataColumn("amount", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnamount)
            Me.columntype = New DataColumn("type", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columntype)
            Me.columnreceived = New DataColumn("received", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnreceived)
            ' The final True makes paymentid the primary key, so Rows.Find takes a paymentid and
            ' duplicates are refused.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnpaymentid}, True))
            ' Seed -1 and step -1 number new payments -1, -2, -3 and so on, keeping keys made in
            ' memory negative and apart from non-negative keys loaded into the table.
            Me.columnpaymentid.AutoIncrement = True
            Me.columnpaymentid.AutoIncrementSeed = -1
            Me.columnpaymentid.AutoIncrementStep = -1
            Me.columnpaymentid.AllowDBNull = False
            ' ReadOnly means paymentid cannot change once the row is in the table. Only a detached
            ' row accepts the setter.
            Me.columnpaymentid.ReadOnly = True
            Me.columnpaymentid.Unique = True
            ' artistid is required and limited to 4 characters, the same length as the artistid
            ' key in the other tables here.
            Me.columnartistid.AllowDBNull = False
            Me.columnartistid.MaxLength = 4
            Me.columnamount.AllowDBNull = False
            ' type is optional, up to 20 characters. Leaving it as Nothing in AddArtistPaymentsRow
            ' stores DBNull.
            Me.columntype.MaxLength = 20
            ' received is a required DateTime, so every payment needs a date before it is added.
            Me.columnreceived.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Returns a detached row. Set artistid, amount and received before adding it.
        ''' </summary>
        Public Function NewArtistPaymentsRow() As ArtistPaymentsRow
            Return CType(Me.NewRow, ArtistPaymentsRow)
        End Function

        ''' <summary>
        ''' Makes every new row an ArtistPaymentsRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtistPaymentsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtistPaymentsRow)
        End Function

        ''' <summary>
        ''' Base RowChanged first, then the typed event with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtistPaymentsRowChanged(Me, New ArtistPaymentsRowChangeEvent(CType(e.Row, ArtistPaymentsRow), e.Action))
        End Sub

        ''' <summary>
        ''' An exception from a handler here cancels the change and reaches the caller.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtistPaymentsRowChanging(Me, New ArtistPaymentsRowChangeEvent(CType(e.Row, ArtistPaymentsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires after the row is marked Deleted, when its current values are no longer readable.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtistPaymentsRowDeleted(Me, New ArtistPaymentsRowChangeEvent(CType(e.Row, ArtistPaymentsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtistPaymentsRowDeleting(Me, New ArtistPaymentsRowChangeEvent(CType(e.Row, ArtistPaymentsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row outright, leaving no Deleted row to show that it was removed.
        ''' </summary>
        Public Sub RemoveArtistPaymentsRow(ByVal row As ArtistPaymentsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for ArtistPaymentsDataTable. Only type is nullable, so it is the only property
    ''' wrapped in Try.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistPaymentsRow
        Inherits DataRow

        Private tableArtistPayments As ArtistPaymentsDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtistPayments = CType(Me.Table, ArtistPaymentsDataTable)
        End Sub

        ''' <summary>
        ''' No Try is needed: paymentid is never null. Its setter throws once the row is in the
        ''' table, because the column is ReadOnly.
        ''' </summary>
        Public Property paymentid() As Integer
            Get
                Return CType(Me(Me.tableArtistPayments.paymentidColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistPayments.paymentidColumn) = Value
            End Set
        End Property

        Public Property artistid() As String
            Get
                Return CType(Me(Me.tableArtistPayments.artistidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistPayments.artistidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' amount is a required Decimal, read with a bare cast.
        ''' </summary>
        Public Property amount() As Decimal
            Get
                Return CType(Me(Me.tableArtistPayments.amountColumn), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtistPayments.amountColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' type may be DBNull. Reading it then raises StrongTypingException, and this row has no
        ''' IstypeNull, so check with the base IsNull on "type".
        ''' </summary>
        Public Property type() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistPayments.typeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistPayments.typeColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' received is required, so the DateTime cast needs no Try once the row is in the table.
        ''' </summary>
        Public Property received() As DateTime
            Get
                Return CType(Me(Me.tableArtistPayments.receivedColumn), DateTime)
            End Get
            Set(ByVal Value As DateTime)
                Me(Me.tableArtistPayments.receivedColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for ArtistPayments changes: the row and the action, fixed at construction.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistPaymentsRowChangeEvent
        Inherits EventArgs

        Private eventRow As ArtistPaymentsRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As ArtistPaymentsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ArtistPaymentsRow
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
    ''' A flat table with one row per artistid, carrying lastname and firstname next to the show
    ''' counts, fees and requests. Compared with ArtistShowInfo, it has no ainfoid or shipping
    ''' column.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistGridDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed events raised after the base DataTable events, with the row cast to ArtistGridRow.
        ''' </summary>
        Public Event ArtistGridRowChanging As ArtistGridRowChangeEventHandler
        Public Event ArtistGridRowChanged As ArtistGridRowChangeEventHandler
        Public Event ArtistGridRowDeleting As ArtistGridRowChangeEventHandler
        Public Event ArtistGridRowDeleted As ArtistGridRowChangeEventHandler

        Private columnartistid As DataColumn

        Private columnlastname As DataColumn

        Private columnfirstname As DataColumn

        Private columnpanels As DataColumn

        Private columntables As DataColumn

        Private columnprints As DataColumn

        Private columnalley As DataColumn

        Private columnfees As DataColumn

        Private columnfeeadjust As DataColumn

        Private columnmailin As DataColumn

        Private columnretpostage As DataColumn

        Private columnaward As DataColumn

        Private columnwantpower As DataColumn

        Private columnwantlights As DataColumn

        Private columnwantdoublewide As DataColumn

        Private columnprintshop As DataColumn

        Private columnlocation As DataColumn

        Private columncomment As DataColumn

        ''' <summary>
        ''' Builds the eighteen columns and the artistid key through InitClass.
        ''' </summary>
        Friend Sub New()
            MyBase.New("ArtistGrid")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies CaseSensitive, Locale and Namespace only where they differ from the DataSet's,
        ''' plus Prefix, MinimumCapacity and DisplayExpression. No columns are made.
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
        ''' Counts rows in Rows, including rows marked Deleted but not accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor that ArtistGridRow uses for the key column.
        ''' </summary>
        Friend ReadOnly Property artistidColumn() As DataColumn
            Get
                Return Me.columnartistid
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

        Friend ReadOnly Property panelsColumn() As DataColumn
            Get
                Return Me.columnpanels
            End Get
        End Property

        Friend ReadOnly Property tablesColumn() As DataColumn
            Get
                Return Me.columntables
            End Get
        End Property

        Friend ReadOnly Property printsColumn() As DataColumn
            Get
                Return Me.columnprints
            End Get
        End Property

        Friend ReadOnly Property alleyColumn() As DataColumn
            Get
                Return Me.columnalley
            End Get
        End Property

        Friend ReadOnly Property feesColumn() As DataColumn
            Get
                Return Me.columnfees
            End Get
        End Property

        Friend ReadOnly Property feeadjustColumn() As DataColumn
            Get
                Return Me.columnfeeadjust
            End Get
        End Property

        Friend ReadOnly Property mailinColumn() As DataColumn
            Get
                Return Me.columnmailin
            End Get
        End Property

        Friend ReadOnly Property retpostageColumn() As DataColumn
            Get
                Return Me.columnretpostage
            End Get
        End Property

        Friend ReadOnly Property awardColumn() As DataColumn
            Get
                Return Me.columnaward
            End Get
        End Property

        Friend ReadOnly Property wantpowerColumn() As DataColumn
            Get
                Return Me.columnwantpower
            End Get
        End Property

        Friend ReadOnly Property wantlightsColumn() As DataColumn
            Get
                Return Me.columnwantlights
            End Get
        End Property

        Friend ReadOnly Property wantdoublewideColumn() As DataColumn
            Get
                Return Me.columnwantdoublewide
            End Get
        End Property

        Friend ReadOnly Property printshopColumn() As DataColumn
            Get
                Return Me.columnprintshop
            End Get
        End Property

        Friend ReadOnly Property locationColumn() As DataColumn
            Get
                Return Me.columnlocation
            End Get
        End Property

        Friend ReadOnly Property commentColumn() As DataColumn
            Get
                Return Me.columncomment
            End Get
        End Property

        ''' <summary>
        ''' Position-based access, 0 to Count - 1, cast to the typed row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtistGridRow
            Get
                Return CType(Me.Rows(index), ArtistGridRow)
            End Get
        End Property

        ''' <summary>
        ''' Adds a prebuilt row. Rows.Add checks the artistid key and the ten other non-null
        ''' columns.
        ''' </summary>
        Public Overloads Sub AddArtistGridRow(ByVal row As ArtistGridRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' For Each support. The rows come back as Object.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' InitVars makes the clone's column fields refer to the clone's own columns, found by
        ''' name.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ArtistGridDataTable = CType(MyBase.Clone, ArtistGridDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtistGridDataTable
        End Function

        ''' <summary>
        ''' Re-binds each of the eighteen column fields by name. A missing name leaves its field
        ''' Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnartistid = Me.Columns("artistid")
            Me.columnlastname = Me.Columns("lastname")
            Me.columnfirstname = Me.Columns("firstname")
            Me.columnpanels = Me.Columns("panels")
            Me.columntables = Me.Columns("tables")
            Me.columnprints = Me.Columns("prints")
            Me.columnalley = Me.Columns("alley")
            Me.columnfees = Me.Columns("fees")
            Me.columnfeeadjust = Me.Columns("feeadjust")
            Me.columnmailin = Me.Columns("mailin")
            Me.columnretpostage = Me.Columns("retpostage")
            Me.columnaward = Me.Columns("award")
            Me.columnwantpower = Me.Columns("wantpower")
            Me.columnwantlights = Me.Columns("wantlights")
            Me.columnwantdoublewide = Me.Columns("wantdoublewide")
            Me.columnprintshop = Me.Columns("printshop")
            Me.columnlocation = Me.Columns("location")
            Me.columncomment = Me.Columns("comment")
        End Sub

        ''' <summary>
        ''' Column order here puts feeadjust right after fees and mailin before retpostage, which
        ''' differs from ArtistShowInfo. Any code matching columns by position between the two
        ''' tables would pair them wrongly.
        ''' </summary>
        Private Sub InitClass()
            Me.columnartistid = New DataColumn("artistid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnartistid)
            Me.columnlastname = New DataColumn("lastname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnlastname)
            Me.columnfirstname = New DataColumn("firstname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfirstname)
            Me.columnpanels = New DataColumn("panels", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnpanels)
            Me.columntables = New DataColumn("tables", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columntables)
            Me.columnprints = New DataColumn("prints", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnprints)
            Me.columnalley = New DataColumn("alley", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnalley)
            Me.columnfees = New DataColumn("fees", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfees)
            Me.columnfeeadjust = New DataColumn("feeadjust", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfeeadjust)
            Me.columnmailin = New DataColumn("mailin", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnmailin)
            Me.columnretpostage = New DataColumn("retpostage", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnretpostage)
            Me.columnaward = New DataColumn("award", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnaward)
            Me.columnwantpower = New DataColumn("wantpower", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnwantpower)
            Me.columnwantlights = New DataColumn("wantlights", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnwantlights)
            Me.columnwantdoublewide = New DataColumn("wantdoublewide", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnwantdoublewide)
            Me.columnprintshop = New DataColumn("printshop", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnprintshop)
            Me.columnlocation = New DataColumn("location", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnlocation)
            Me.columncomment = New DataColumn("comment", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncomment)
            ' The final True makes artistid the primary key, so a second row for the same artist
            ' is refused.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnartistid}, True))
            Me.columnartistid.AllowDBNull = False
            Me.columnartistid.Unique = True
            ' artistid is at most 4 characters, matching the artistid columns of the other tables.
            Me.columnartistid.MaxLength = 4
            ' The four counts, fees and the five Boolean requests are required. lastname,
            ' firstname, feeadjust, retpostage, award, location and comment may be DBNull.
            Me.columnpanels.AllowDBNull = False
            Me.columntables.AllowDBNull = False
            Me.columnprints.AllowDBNull = False
            Me.columnalley.AllowDBNull = False
            Me.columnfees.AllowDBNull = False
            Me.columnmailin.AllowDBNull = False
            Me.columnwantpower.AllowDBNull = False
            Me.columnwantlights.AllowDBNull = False
            Me.columnwantdoublewide.AllowDBNull = False
            Me.columnprintshop.AllowDBNull = False
            ' location allows 40 characters and comment 60. The name columns carry no length limit
            ' in this table.
            Me.columnlocation.MaxLength = 40
            Me.columncomment.MaxLength = 60
        End Sub

        ''' <summary>
        ''' Returns a detached row with every column at DBNull. Fill artistid and the required
        ''' columns before adding it.
        ''' </summary>
        Public Function NewArtistGridRow() As ArtistGridRow
            Return CType(Me.NewRow, ArtistGridRow)
        End Function

        ''' <summary>
        ''' Every row the base class creates becomes an ArtistGridRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtistGridRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtistGridRow)
        End Function

        ''' <summary>
        ''' Base event first, then ArtistGridRowChanged with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtistGridRowChanged(Me, New ArtistGridRowChangeEvent(CType(e.Row, ArtistGridRow), e.Action))
        End Sub

        ''' <summary>
        ''' A handler that throws stops the change, and the exception reaches the caller.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtistGridRowChanging(Me, New ArtistGridRowChangeEvent(CType(e.Row, ArtistGridRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires when the row is already Deleted, so its current values cannot be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtistGridRowDeleted(Me, New ArtistGridRowChangeEvent(CType(e.Row, ArtistGridRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtistGridRowDeleting(Me, New ArtistGridRowChangeEvent(CType(e.Row, ArtistGridRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row outright instead of marking it Deleted.
        ''' </summary>
        Public Sub RemoveArtistGridRow(ByVal row As ArtistGridRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for ArtistGridDataTable. Required columns use a bare cast, and the nullable ones
    ''' throw StrongTypingException on DBNull.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistGridRow
        Inherits DataRow

        Private tableArtistGrid As ArtistGridDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtistGrid = CType(Me.Table, ArtistGridDataTable)
        End Sub

        ''' <summary>
        ''' The key. Changing it on a row in the table re-checks uniqueness.
        ''' </summary>
        Public Property artistid() As String
            Get
                Return CType(Me(Me.tableArtistGrid.artistidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistGrid.artistidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' lastname is nullable here. Reading an unset name throws StrongTypingException instead of
        ''' returning an empty string.
        ''' </summary>
        Public Property lastname() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistGrid.lastnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistGrid.lastnameColumn) = Value
            End Set
        End Property

        Public Property firstname() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistGrid.firstnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistGrid.firstnameColumn) = Value
            End Set
        End Property

        Public Property panels() As Integer
            Get
                Return CType(Me(Me.tableArtistGrid.panelsColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistGrid.panelsColumn) = Value
            End Set
        End Property

        Public Property tables() As Integer
            Get
                Return CType(Me(Me.tableArtistGrid.tablesColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistGrid.tablesColumn) = Value
            End Set
        End Property

        Public Property prints() As Integer
            Get
                Return CType(Me(Me.tableArtistGrid.printsColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistGrid.printsColumn) = Value
            End Set
        End Property

        Public Property alley() As Integer
            Get
                Return CType(Me(Me.tableArtistGrid.alleyColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistGrid.alleyColumn) = Value
            End Set
        End Property

        Public Property fees() As Decimal
            Get
                Return CType(Me(Me.tableArtistGrid.feesColumn), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtistGrid.feesColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' feeadjust is nullable. A row with no adjustment throws on read rather than giving 0.
        ''' </summary>
        Public Property feeadjust() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtistGrid.feeadjustColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtistGrid.feeadjustColumn) = Value
            End Set
        End Property

        Public Property mailin() As Boolean
            Get
                Return CType(Me(Me.tableArtistGrid.mailinColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtistGrid.mailinColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' retpostage and award follow the same rule: DBNull makes the getter throw
        ''' StrongTypingException.
        ''' </summary>
        Public Property retpostage() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtistGrid.retpostageColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtistGrid.retpostageColumn) = Value
            End Set
        End Property

        Public Property award() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtistGrid.awardColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtistGrid.awardColumn) = Value
            End Set
        End Property

        Public Property wantpower() As Boolean
            Get
                Return CType(Me(Me.tableArtistGrid.wantpowerColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtistGrid.wantpowerColumn) = Value
            End Set
        End Property

        Public Property wantlights() As Boolean
            Get
                Return CType(Me(Me.tableArtistGrid.wantlightsColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtistGrid.wantlightsColumn) = Value
            End Set
        End Property

        Public Property wantdoublewide() As Boolean
            Get
                Return CType(Me(Me.tableArtistGrid.wantdoublewideColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtistGrid.wantdoublewideColumn) = Value
            End Set
        End Property

        Public Property printshop() As Boolean
            Get
                Return CType(Me(Me.tableArtistGrid.printshopColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableArtistGrid.printshopColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' location is nullable text of up to 40 characters.
        ''' </summary>
        Public Property location() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistGrid.locationColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistGrid.locationColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' comment is nullable text of up to 60 characters. Reading it while DBNull throws.
        ''' </summary>
        Public Property comment() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistGrid.commentColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistGrid.commentColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for ArtistGrid changes: the row and the action, fixed at construction.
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
    ''' A three-column table keyed on a string artistid, holding first and last names. The key has
    ''' no length limit here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintshopArtistsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed events, each raised after its base DataTable event with the row cast to
        ''' PrintshopArtistsRow.
        ''' </summary>
        Public Event PrintshopArtistsRowChanging As PrintshopArtistsRowChangeEventHandler
        Public Event PrintshopArtistsRowChanged As PrintshopArtistsRowChangeEventHandler
        Public Event PrintshopArtistsRowDeleting As PrintshopArtistsRowChangeEventHandler
        Public Event PrintshopArtistsRowDeleted As PrintshopArtistsRowChangeEventHandler

        Private columnartistid As DataColumn

        Private columnfirstname As DataColumn

        Private columnlastname As DataColumn

        ''' <summary>
        ''' Builds the schema through InitClass.
        ''' </summary>
        Friend Sub New()
            MyBase.New("PrintshopArtists")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Settings copy only. No columns are created, and table.DataSet is read without a null
        ''' check.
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
        ''' Row count, including rows marked Deleted but not accepted.
        ''' </summary>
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
        ''' Index 0 to Count - 1, cast to the typed row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As PrintshopArtistsRow
            Get
                Return CType(Me.Rows(index), PrintshopArtistsRow)
            End Get
        End Property

        ''' <summary>
        ''' Adds a prebuilt row. A missing or duplicate artistid makes Rows.Add fail.
        ''' </summary>
        Public Overloads Sub AddPrintshopArtistsRow(ByVal row As PrintshopArtistsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' InitVars binds the clone's three column fields to its own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As PrintshopArtistsDataTable = CType(MyBase.Clone, PrintshopArtistsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PrintshopArtistsDataTable
        End Function

        ''' <summary>
        ''' Looks the three columns up by name. A missing one leaves its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnartistid = Me.Columns("artistid")
            Me.columnfirstname = Me.Columns("firstname")
            Me.columnlastname = Me.Columns("lastname")
        End Sub

        ''' <summary>
        ''' Creates artistid, firstname and lastname. Only artistid gets rules.
        ''' </summary>
        Private Sub InitClass()
            Me.columnartistid = New DataColumn("artistid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnartistid)
            Me.columnfirstname = New DataColumn("firstname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfirstname)
            Me.columnlastname = New DataColumn("lastname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnlastname)
            ' The final True makes artistid the primary key, so Rows.Find takes an artistid
            ' string.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnartistid}, True))
            Me.columnartistid.AllowDBNull = False
            Me.columnartistid.Unique = True
        End Sub

        ''' <summary>
        ''' Returns a detached row. Set artistid before adding it.
        ''' </summary>
        Public Function NewPrintshopArtistsRow() As PrintshopArtistsRow
            Return CType(Me.NewRow, PrintshopArtistsRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PrintshopArtistsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PrintshopArtistsRow)
        End Function

        ''' <summary>
        ''' Base event first, then the typed event with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PrintshopArtistsRowChanged(Me, New PrintshopArtistsRowChangeEvent(CType(e.Row, PrintshopArtistsRow), e.Action))
        End Sub

        ''' <summary>
        ''' An exception from a handler here cancels the change and reaches the caller.
        ''' </summary>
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
        ''' Removes the row outright, leaving no Deleted row behind.
        ''' </summary>
        Public Sub RemovePrintshopArtistsRow(ByVal row As PrintshopArtistsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for PrintshopArtistsDataTable. artistid is required and read directly, and the two
    ''' names are wrapped for DBNull.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintshopArtistsRow
        Inherits DataRow

        Private tablePrintshopArtists As PrintshopArtistsDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablePrintshopArtists = CType(Me.Table, PrintshopArtistsDataTable)
        End Sub

        ''' <summary>
        ''' The key. Setting a value that another row already holds throws a ConstraintException.
        ''' </summary>
        Public Property artistid() As String
            Get
                Return CType(Me(Me.tablePrintshopArtists.artistidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintshopArtists.artistidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' firstname may be DBNull, and there is no IsfirstnameNull here, so use the base IsNull on
        ''' "firstname" before reading.
        ''' </summary>
        Public Property firstname() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintshopArtists.firstnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintshopArtists.firstnameColumn) = Value
            End Set
        End Property

        Public Property lastname() As String
            Get
                Try
                    Return CType(Me(Me.tablePrintshopArtists.lastnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePrintshopArtists.lastnameColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for PrintshopArtists changes: the typed row and the action.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PrintshopArtistsRowChangeEvent
        Inherits EventArgs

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
    ''' Prints offered per artist, keyed on artistid and printno together. Each row holds a
    ''' description, an optional medium, a copy count, an optional price and a sold count.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistPrintsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed events raised after the base DataTable events, with the row cast to
        ''' ArtistPrintsRow.
        ''' </summary>
        Public Event ArtistPrintsRowChanging As ArtistPrintsRowChangeEventHandler
        Public Event ArtistPrintsRowChanged As ArtistPrintsRowChangeEventHandler
        Public Event ArtistPrintsRowDeleting As ArtistPrintsRowChangeEventHandler
        Public Event ArtistPrintsRowDeleted As ArtistPrintsRowChangeEventHandler

        Private columnartistid As DataColumn

        Private columnprintno As DataColumn

        Private columndescription As DataColumn

        Private columnmedium As DataColumn

        Private columnnumberofcopies As DataColumn

        Private columnprice As DataColumn

        Private columnnumbersold As DataColumn

        ''' <summary>
        ''' Builds the seven columns and the two-part key through InitClass.
        ''' </summary>
        Friend Sub New()
            MyBase.New("ArtistPrints")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies table-level settings without creating columns. The column fields stay Nothing
        ''' until InitVars runs.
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
        ''' Counts rows, including rows marked Deleted but not accepted.
        ''' </summary>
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

        Friend ReadOnly Property numberofcopiesColumn() As DataColumn
            Get
                Return Me.columnnumberofcopies
            End Get
        End Property

        Friend ReadOnly Property priceColumn() As DataColumn
            Get
                Return Me.columnprice
            End Get
        End Property

        Friend ReadOnly Property numbersoldColumn() As DataColumn
            Get
                Return Me.columnnumbersold
            End Get
        End Property

        ''' <summary>
        ''' Position-based access, 0 to Count - 1, cast to ArtistPrintsRow.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ArtistPrintsRow
            Get
                Return CType(Me.Rows(index), ArtistPrintsRow)
            End Get
        End Property

        ''' <summary>
        ''' Adds a prebuilt row. A repeated (artistid, printno) pair or a missing required value
        ''' makes Rows.Add fail.
        ''' </summary>
        Public Overloads Sub AddArtistPrintsRow(ByVal row As ArtistPrintsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' For Each support over the typed rows, returned as Object.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' InitVars binds the clone's column fields to its own columns by name.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ArtistPrintsDataTable = CType(MyBase.Clone, ArtistPrintsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ArtistPrintsDataTable
        End Function

        ''' <summary>
        ''' Re-reads the seven column fields by name. A missing name leaves its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnartistid = Me.Columns("artistid")
            Me.columnprintno = Me.Columns("printno")
            Me.columndescription = Me.Columns("description")
            Me.columnmedium = Me.Columns("medium")
            Me.columnnumberofcopies = Me.Columns("numberofcopies")
            Me.columnprice = Me.Columns("price")
            Me.columnnumbersold = Me.Columns("numbersold")
        End Sub

        ''' <summary>
        ''' Creates the columns in order, then applies the key and the limits.
        ''' </summary>
        Private Sub InitClass()
            Me.columnartistid = New DataColumn("artistid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnartistid)
            Me.columnprintno = New DataColumn("printno", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnprintno)
            Me.columndescription = New DataColumn("description", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columndescription)
            Me.columnmedium = New DataColumn("medium", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnmedium)
            ' numberofcopies and numbersold are integer counts, both required. price is a nullable
            ' Decimal.
            Me.columnnumberofcopies = New DataColumn("numberofcopies", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnnumberofcopies)
            Me.columnprice = New DataColumn("price", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnprice)
            Me.columnnumbersold = New DataColumn("numbersold", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnnumbersold)
            ' Composite primary key. Rows.Find takes an array in key order, artistid then printno,
            ' for example {"A1", 2}, and returns Nothing when no row matches.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnartistid, Me.columnprintno}, True))
            Me.columnartistid.AllowDBNull = False
            Me.columnartistid.MaxLength = 4
            Me.columnprintno.AllowDBNull = False
            ' description is required and limited to 80 characters. medium is optional and limited
            ' to 40.
            Me.columndescription.AllowDBNull = False
            Me.columndescription.MaxLength = 80
            Me.columnmedium.MaxLength = 40
            ' Both counts must be set, 0 included, before a row is accepted.
            Me.columnnumberofcopies.AllowDBNull = False
            Me.columnnumbersold.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Returns a detached row with all columns at DBNull.
        ''' </summary>
        Public Function NewArtistPrintsRow() As ArtistPrintsRow
            Return CType(Me.NewRow, ArtistPrintsRow)
        End Function

        ''' <summary>
        ''' Makes every new row an ArtistPrintsRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ArtistPrintsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ArtistPrintsRow)
        End Function

        ''' <summary>
        ''' Base event first, then ArtistPrintsRowChanged with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ArtistPrintsRowChanged(Me, New ArtistPrintsRowChangeEvent(CType(e.Row, ArtistPrintsRow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler cancels the pending change, and the exception reaches the caller.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ArtistPrintsRowChanging(Me, New ArtistPrintsRowChangeEvent(CType(e.Row, ArtistPrintsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires after the row is marked Deleted, when its current values are no longer readable.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ArtistPrintsRowDeleted(Me, New ArtistPrintsRowChangeEvent(CType(e.Row, ArtistPrintsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ArtistPrintsRowDeleting(Me, New ArtistPrintsRowChangeEvent(CType(e.Row, ArtistPrintsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row outright instead of marking it Deleted.
        ''' </summary>
        Public Sub RemoveArtistPrintsRow(ByVal row As ArtistPrintsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for ArtistPrintsDataTable. medium and price are the only nullable columns, and
    ''' only medium has Is/Set helpers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ArtistPrintsRow
        Inherits DataRow

        Private tableArtistPrints As ArtistPrintsDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableArtistPrints = CType(Me.Table, ArtistPrintsDataTable)
        End Sub

        Public Property artistid() As String
            Get
                Return CType(Me(Me.tableArtistPrints.artistidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistPrints.artistidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' printno is part of the key. Changing it re-checks the (artistid, printno) pair against
        ''' the other rows.
        ''' </summary>
        Public Property printno() As Integer
            Get
                Return CType(Me(Me.tableArtistPrints.printnoColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistPrints.printnoColumn) = Value
            End Set
        End Property

        Public Property description() As String
            Get
                Return CType(Me(Me.tableArtistPrints.descriptionColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistPrints.descriptionColumn) = Value
            End Set
        End Property

        Public Property medium() As String
            Get
                Try
                    Return CType(Me(Me.tableArtistPrints.mediumColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableArtistPrints.mediumColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Required count, read with a bare cast.
        ''' </summary>
        Public Property numberofcopies() As Integer
            Get
                Return CType(Me(Me.tableArtistPrints.numberofcopiesColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistPrints.numberofcopiesColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' price may be DBNull, and reading it then throws StrongTypingException. There is no
        ''' IspriceNull here, so use the base IsNull on "price".
        ''' </summary>
        Public Property price() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableArtistPrints.priceColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tableArtistPrints.priceColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' numbersold is required, so an unsold print holds 0 rather than DBNull.
        ''' </summary>
        Public Property numbersold() As Integer
            Get
                Return CType(Me(Me.tableArtistPrints.numbersoldColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableArtistPrints.numbersoldColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' True while medium is DBNull. Check it before reading medium.
        ''' </summary>
        Public Function IsmediumNull() As Boolean
            Return Me.IsNull(Me.tableArtistPrints.mediumColumn)
        End Function

        ''' <summary>
        ''' Clears medium by storing DBNull.Value.
        ''' </summary>
        Public Sub SetmediumNull()
            Me(Me.tableArtistPrints.mediumColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for ArtistPrints changes: the row and the action, set once.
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
    ''' A six-column list of artists with a piece count and two text flags. It declares no key or
    ''' unique constraint, so the same artistid may appear in several rows.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class DisplayedArtistsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed events raised after the base DataTable events, with the row cast to
        ''' DisplayedArtistsRow.
        ''' </summary>
        Public Event DisplayedArtistsRowChanging As DisplayedArtistsRowChangeEventHandler
        Public Event DisplayedArtistsRowChanged As DisplayedArtistsRowChangeEventHandler
        Public Event DisplayedArtistsRowDeleting As DisplayedArtistsRowChangeEventHandler
        Public Event DisplayedArtistsRowDeleted As DisplayedArtistsRowChangeEventHandler

        Private columnfirstname As DataColumn

        Private columnlastname As DataColumn

        Private columnartistid As DataColumn

        Private columnnumpieces As DataColumn

        Private columnmailin As DataColumn

        Private columnavailaa As DataColumn

        ''' <summary>
        ''' Builds the six columns through InitClass. No key is set.
        ''' </summary>
        Friend Sub New()
            MyBase.New("DisplayedArtists")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Settings copy only. No columns are created, and table.DataSet must not be Nothing.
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
        ''' Counts rows, including rows marked Deleted but not accepted.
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

        Friend ReadOnly Property artistidColumn() As DataColumn
            Get
                Return Me.columnartistid
            End Get
        End Property

        Friend ReadOnly Property numpiecesColumn() As DataColumn
            Get
                Return Me.columnnumpieces
            End Get
        End Property

        Friend ReadOnly Property mailinColumn() As DataColumn
            Get
                Return Me.columnmailin
            End Get
        End Property

        Friend ReadOnly Property availaaColumn() As DataColumn
            Get
                Return Me.columnavailaa
            End Get
        End Property

        ''' <summary>
        ''' Index 0 to Count - 1, cast to DisplayedArtistsRow.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As DisplayedArtistsRow
            Get
                Return CType(Me.Rows(index), DisplayedArtistsRow)
            End Get
        End Property

        ''' <summary>
        ''' Adds a prebuilt row. Only a DBNull in artistid or numpieces makes Rows.Add fail, because
        ''' there is no key to repeat.
        ''' </summary>
        Public Overloads Sub AddDisplayedArtistsRow(ByVal row As DisplayedArtistsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' InitVars re-binds the clone's six column fields by name.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As DisplayedArtistsDataTable = CType(MyBase.Clone, DisplayedArtistsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New DisplayedArtistsDataTable
        End Function

        ''' <summary>
        ''' Looks each column up by name. A missing one leaves its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnfirstname = Me.Columns("firstname")
            Me.columnlastname = Me.Columns("lastname")
            Me.columnartistid = Me.Columns("artistid")
            Me.columnnumpieces = Me.Columns("numpieces")
            Me.columnmailin = Me.Columns("mailin")
            Me.columnavailaa = Me.Columns("availaa")
        End Sub

        ''' <summary>
        ''' Here mailin is a String, not a Boolean as in ArtistShowInfo, and availaa is a String
        ''' too.
        ''' </summary>
        Private Sub InitClass()
            Me.columnfirstname = New DataColumn("firstname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnfirstname)
            Me.columnlastname = New DataColumn("lastname", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnlastname)
            Me.columnartistid = New DataColumn("artistid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnartistid)
            Me.columnnumpieces = New DataColumn("numpieces", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnnumpieces)
            Me.columnmailin = New DataColumn("mailin", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnmailin)
            Me.columnavailaa = New DataColumn("availaa", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnavailaa)
            ' Only artistid and numpieces are required. With no primary key, Rows.Find on this
            ' table throws MissingPrimaryKeyException.
            Me.columnartistid.AllowDBNull = False
            Me.columnnumpieces.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Returns a detached row with every column at DBNull.
        ''' </summary>
        Public Function NewDisplayedArtistsRow() As DisplayedArtistsRow
            Return CType(Me.NewRow, DisplayedArtistsRow)
        End Function

        ''' <summary>
        ''' Makes every new row a DisplayedArtistsRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New DisplayedArtistsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(DisplayedArtistsRow)
        End Function

        ''' <summary>
        ''' Base event first, then DisplayedArtistsRowChanged with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DisplayedArtistsRowChanged(Me, New DisplayedArtistsRowChangeEvent(CType(e.Row, DisplayedArtistsRow), e.Action))
        End Sub

        ''' <summary>
        ''' A handler that throws here aborts the change, and the exception reaches the caller.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DisplayedArtistsRowChanging(Me, New DisplayedArtistsRowChangeEvent(CType(e.Row, DisplayedArtistsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DisplayedArtistsRowDeleted(Me, New DisplayedArtistsRowChangeEvent(CType(e.Row, DisplayedArtistsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DisplayedArtistsRowDeleting(Me, New DisplayedArtistsRowChangeEvent(CType(e.Row, DisplayedArtistsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row outright, keeping no Deleted row.
        ''' </summary>
        Public Sub RemoveDisplayedArtistsRow(ByVal row As DisplayedArtistsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for DisplayedArtistsDataTable. artistid and numpieces use a bare cast, and the
    ''' four text columns throw StrongTypingException on DBNull.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class DisplayedArtistsRow
        Inherits DataRow

        Private tableDisplayedArtists As DisplayedArtistsDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableDisplayedArtists = CType(Me.Table, DisplayedArtistsDataTable)
        End Sub

        Public Property firstname() As String
            Get
                Try
                    Return CType(Me(Me.tableDisplayedArtists.firstnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableDisplayedArtists.firstnameColumn) = Value
            End Set
        End Property

        Public Property lastname() As String
            Get
                Try
                    Return CType(Me(Me.tableDisplayedArtists.lastnameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableDisplayedArtists.lastnameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' artistid is required but not unique here, so setting it never raises a key conflict.
        ''' </summary>
        Public Property artistid() As String
            Get
                Return CType(Me(Me.tableDisplayedArtists.artistidColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableDisplayedArtists.artistidColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' numpieces is a required integer, read without Try.
        ''' </summary>
        Public Property numpieces() As Integer
            Get
                Return CType(Me(Me.tableDisplayedArtists.numpiecesColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableDisplayedArtists.numpiecesColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' mailin is text in this table. Reading it while DBNull throws StrongTypingException, so
        ''' check the base IsNull on "mailin" first.
        ''' </summary>
        Public Property mailin() As String
            Get
                Try
                    Return CType(Me(Me.tableDisplayedArtists.mailinColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableDisplayedArtists.mailinColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' availaa is nullable text, handled the same way as mailin.
        ''' </summary>
        Public Property availaa() As String
            Get
                Try
                    Return CType(Me(Me.tableDisplayedArtists.availaaColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableDisplayedArtists.availaaColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for DisplayedArtists changes: the typed row and the action, fixed when the event
    ''' is raised.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class DisplayedArtistsRowChangeEvent
        Inherits EventArgs

        Private eventRow As DisplayedArtistsRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As DisplayedArtistsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DisplayedArtistsRow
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
