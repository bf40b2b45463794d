' Holds the strongly typed tables and rows of the DataSets container used for reporting: a
' personal log table whose ten columns all store text, and row classes for game popularity, game
' images, least used games, licence counts, a per-PC technical overview, stock levels and
' employees. The log table creates its rows through NewRowFromBuilder, so NewRow always returns
' its typed row class. Each row class casts its Table once, in its constructor, and then reads and
' writes cells through that table's column fields. Typed getters throw on DBNull cells, so callers
' test the matching IsXNull method first. The table's overrides re-raise the base row events as
' typed events.
Option Strict Off
Option Explicit On

Partial Public Class DataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblPersonalLogDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached reference to the ID column. InitClass sets it when the column is created, and
        ''' InitVars rebinds it by name after a clone; every other column field below follows the
        ''' same pattern.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The date is kept as text because the column type is String, so sorting or filtering on
        ''' it compares strings: for example "10/01" sorts before "9/01".
        ''' </summary>
        Private columnDateTime As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds the employee's user name as plain text; no relation to the employee table is
        ''' declared here.
        ''' </summary>
        Private columnEmployeeUsername As Global.System.Data.DataColumn
        
        Private columnUsername As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Amounts are strings as well, so any sum or numeric comparison needs the caller to
        ''' convert first; a Select expression on this column compares text, not numbers.
        ''' </summary>
        Private columnTotalAmount As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Free text of the log entry; the column sets no length limit here.
        ''' </summary>
        Private columnMessage As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Stored as text even though it is an identifier, so "07" and "7" count as different
        ''' values.
        ''' </summary>
        Private columnStandardMessageID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Text identifier of the log type; the table itself does not check it against any list.
        ''' </summary>
        Private columnLogTypeID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Balance is text like TotalAmount, so it must be parsed before any arithmetic.
        ''' </summary>
        Private columnUserBalance As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Last column in the schema order, and so the last element of the array that
        ''' AddtblPersonalLogRow builds.
        ''' </summary>
        Private columnUserTransactionID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Raised from OnRowChanging after the base RowChanging event, with the row already cast to
        ''' tblPersonalLogRow; an exception thrown by a handler propagates to the code that changed
        ''' the row.
        ''' </summary>
        Public Event tblPersonalLogRowChanging As tblPersonalLogRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowChanged after an add, change, commit or rollback has taken effect,
        ''' after the base RowChanged event.
        ''' </summary>
        Public Event tblPersonalLogRowChanged As tblPersonalLogRowChangeEventHandler
        
        ''' <summary>
        ''' Raised before a row is deleted, while its current values can still be read.
        ''' </summary>
        Public Event tblPersonalLogRowDeleting As tblPersonalLogRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after Delete has marked the row; only its original values remain readable.
        ''' </summary>
        Public Event tblPersonalLogRowDeleted As tblPersonalLogRowChangeEventHandler
        
        ''' <summary>
        ''' Builds a typed row, fills all ten cells in one ItemArray assignment, and appends it to
        ''' Rows. The arguments map to columns by position, so their order must match the order in
        ''' which InitClass adds columns, ID first and UserTransactionID last.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblPersonalLogRow(ByVal ID As String, ByVal DateTime As String, ByVal EmployeeUsername As String, ByVal Username As String, ByVal TotalAmount As String, ByVal Message As String, ByVal StandardMessageID As String, ByVal LogTypeID As String, ByVal UserBalance As String, ByVal UserTransactionID As String) As tblPersonalLogRow
            ' NewRow goes through NewRowFromBuilder, which returns a tblPersonalLogRow, so this
            ' cast does not fail.
            Dim rowtblPersonalLogRow As tblPersonalLogRow = CType(Me.NewRow,tblPersonalLogRow)
            ' Element order is the column order: for example, the value passed as Message lands in
            ' the sixth column, Message.
            Dim columnValuesArray() As Object = New Object() {ID, DateTime, EmployeeUsername, Username, TotalAmount, Message, StandardMessageID, LogTypeID, UserBalance, UserTransactionID}
            ' If a value cannot be stored, the assignment throws before Rows.Add runs, so the
            ' table is left unchanged.
            rowtblPersonalLogRow.ItemArray = columnValuesArray
            ' Adding raises RowChanging and RowChanged with action Add, which reach the typed
            ' events through the overrides below; if Add throws, the row stays detached.
            Me.Rows.Add(rowtblPersonalLogRow)
            Return rowtblPersonalLogRow
        End Function
        
        ''' <summary>
        ''' Makes the table usable in For Each. The items come straight from Rows, so each one is a
        ''' DataRow that can be cast to tblPersonalLogRow; rows marked Deleted but not yet accepted
        ''' are also yielded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' MyBase.Clone copies the schema, without data, into a new instance made by
        ''' CreateInstance. InitVars then rebinds the column fields to the copy's own column
        ''' objects, so the clone does not use fields that point at another table's columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblPersonalLogDataTable = CType(MyBase.Clone,tblPersonalLogDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Gives the base copy routines an instance of this typed class rather than a plain
        ''' DataTable; the cast in Clone depends on that.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblPersonalLogDataTable
        End Function
        
        ''' <summary>
        ''' Finds existing columns by name instead of creating them, for use once the columns are
        ''' already present, as after Clone. A name that is not in the collection leaves Nothing in
        ''' the field rather than raising an error.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDateTime = MyBase.Columns("DateTime")
            Me.columnEmployeeUsername = MyBase.Columns("EmployeeUsername")
            Me.columnUsername = MyBase.Columns("Username")
            Me.columnTotalAmount = MyBase.Columns("TotalAmount")
            Me.columnMessage = MyBase.Columns("Message")
            Me.columnStandardMessageID = MyBase.Columns("StandardMessageID")
            Me.columnLogTypeID = MyBase.Columns("LogTypeID")
            Me.columnUserBalance = MyBase.Columns("UserBalance")
            Me.columnUserTransactionID = MyBase.Columns("UserTransactionID")
        End Sub
        
        ''' <summary>
        ''' Creates the ten columns, all of type String with no expression, and adds them in a fixed
        ''' order; that order sets the positions AddtblPersonalLogRow relies on. A second call on
        ''' the same table would throw on the duplicate column names.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' MappingType.Element writes each value as a child element when the table is saved as
            ' XML, rather than as an attribute.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnDateTime = New Global.System.Data.DataColumn("DateTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateTime)
            Me.columnEmployeeUsername = New Global.System.Data.DataColumn("EmployeeUsername", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeUsername)
            Me.columnUsername = New Global.System.Data.DataColumn("Username", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsername)
            Me.columnTotalAmount = New Global.System.Data.DataColumn("TotalAmount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmount)
            Me.columnMessage = New Global.System.Data.DataColumn("Message", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMessage)
            Me.columnStandardMessageID = New Global.System.Data.DataColumn("StandardMessageID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStandardMessageID)
            Me.columnLogTypeID = New Global.System.Data.DataColumn("LogTypeID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogTypeID)
            Me.columnUserBalance = New Global.System.Data.DataColumn("UserBalance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserBalance)
            Me.columnUserTransactionID = New Global.System.Data.DataColumn("UserTransactionID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserTransactionID)
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with this table's schema. It joins the table only when passed to
        ''' Rows.Add, so callers can fill its cells before adding it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblPersonalLogRow() As tblPersonalLogRow
            Return CType(Me.NewRow,tblPersonalLogRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this; returning the typed row here is what makes each row of this
        ''' table a tblPersonalLogRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblPersonalLogRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base table which row class it holds, for example when it builds arrays of
        ''' rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblPersonalLogRow)
        End Function
        
        ''' <summary>
        ''' The base call raises the plain RowChanged event first. The typed event is raised only
        ''' when a handler is attached; tblPersonalLogRowChangedEvent is the delegate field that VB
        ''' creates for the event, so no event object is built when nobody listens.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblPersonalLogRowChangedEvent) Is Nothing) Then
                RaiseEvent tblPersonalLogRowChanged(Me, New tblPersonalLogRowChangeEvent(CType(e.Row,tblPersonalLogRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before an add or change is committed; e.Action tells handlers which kind of change
        ''' it is.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblPersonalLogRowChangingEvent) Is Nothing) Then
                RaiseEvent tblPersonalLogRowChanging(Me, New tblPersonalLogRowChangeEvent(CType(e.Row,tblPersonalLogRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs after Delete. Handlers of the typed event can read only the row's original version,
        ''' because reading current values of a deleted row throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblPersonalLogRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblPersonalLogRowDeleted(Me, New tblPersonalLogRowChangeEvent(CType(e.Row,tblPersonalLogRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before the deletion, so handlers can still read the row's current values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblPersonalLogRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblPersonalLogRowDeleting(Me, New tblPersonalLogRowChangeEvent(CType(e.Row,tblPersonalLogRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove deletes the row and accepts that deletion at once, so no Deleted state is
        ''' left for a later save to see; calling Delete on the row keeps that state.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblPersonalLogRow(ByVal row As tblPersonalLogRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds an XML schema type for this table: any content from the XML Schema namespace,
        ''' followed by one diffgram element, with fixed attributes giving the DataSets namespace
        ''' and this table's type name. It also adds the full DataSets schema to xs so the type can
        ''' be resolved against it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            ' A new DataSets instance supplies only the schema and Namespace; no rows from a live
            ' instance are involved.
            Dim ds As DataSets = New DataSets
            xs.Add(ds.GetSchemaSerializable)
            ' Zero or more elements from the XML Schema namespace. On an XmlSchemaParticle, a
            ' MaxOccurs of Decimal.MaxValue means unbounded.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates these elements only when a matching declaration is known,
            ' and accepts them otherwise.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The diffgram part. MinOccurs is 1 and MaxOccurs keeps its default of 1, so exactly
            ' one such element is expected.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' A fixed attribute value means a document must carry exactly this namespace value to
            ' match the type.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            ' Lets a reader of the schema map the content back to this typed table class by name.
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblPersonalLogDataTable"
            type.Attributes.Add(attribute2)
            ' The sequence becomes the content model only here, after both elements have been
            ' added to it.
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblPopGamesRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed table this row belongs to, cached once so each accessor can reach its column
        ''' fields without casting again.
        ''' </summary>
        Private tabletblPopGames As tblPopGamesDataTable
        
        ''' <summary>
        ''' Friend, so rows come from the table's row builder rather than from outside code. The
        ''' base constructor sets Table from the builder, and the cast fails if the row belongs to
        ''' another table type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblPopGames = CType(Me.Table,tblPopGamesDataTable)
        End Sub
        
        ''' <summary>
        ''' Reads the Name cell. A DBNull cell fails the cast with InvalidCastException, which is
        ''' rethrown as StrongTypingException with the original as inner exception, so test
        ''' IsNameNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblPopGames.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblPopGames' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPopGames.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hours is a Short here. Only InvalidCastException, which DBNull raises, is turned into
        ''' StrongTypingException; any other conversion error, such as overflow, passes through
        ''' unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Hours() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblPopGames.HoursColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hours' in table 'tblPopGames' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPopGames.HoursColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Safe way to find a missing Name before reading the property, which would otherwise
        ''' throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblPopGames.NameColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull rather than an empty string, so IsNameNull returns True afterwards.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tabletblPopGames.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns True for a missing Hours value; a stored 0 counts as a value, not null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHoursNull() As Boolean
            Return Me.IsNull(Me.tabletblPopGames.HoursColumn)
        End Function
        
        ''' <summary>
        ''' After this call, reading Hours throws until a value is assigned again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHoursNull()
            Me(Me.tabletblPopGames.HoursColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblImgGameRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed image table this row belongs to, set once in the constructor.
        ''' </summary>
        Private tabletblImgGame As tblImgGameDataTable
        
        ''' <summary>
        ''' Casts Table to the image table type; a row built for another table type would fail here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblImgGame = CType(Me.Table,tblImgGameDataTable)
        End Sub
        
        ''' <summary>
        ''' The cell holds a byte array. An empty array is a stored value, distinct from DBNull, so
        ''' IsImageNull is False for it while reading a DBNull cell throws StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Image() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tabletblImgGame.ImageColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Image' in table 'tblImgGame' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblImgGame.ImageColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Check this before reading Image, because the getter throws on DBNull rather than
        ''' returning Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsImageNull() As Boolean
            Return Me.IsNull(Me.tabletblImgGame.ImageColumn)
        End Function
        
        ''' <summary>
        ''' Clears the image by storing DBNull; IsImageNull is True afterwards.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetImageNull()
            Me(Me.tabletblImgGame.ImageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblLeastUsedGamesRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed least-used-games table this row belongs to, cached by the constructor.
        ''' </summary>
        Private tableTblLeastUsedGames As TblLeastUsedGamesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblLeastUsedGames = CType(Me.Table,TblLeastUsedGamesDataTable)
        End Sub
        
        ''' <summary>
        ''' Reads Name; a DBNull cell surfaces as StrongTypingException instead of
        ''' InvalidCastException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblLeastUsedGames.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'TblLeastUsedGames' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblLeastUsedGames.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike tblPopGamesRow, Hours is a String here, so sums and comparisons need conversion;
        ''' as text, "10" sorts before "9".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Hours() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblLeastUsedGames.HoursColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hours' in table 'TblLeastUsedGames' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblLeastUsedGames.HoursColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Test before reading Name, whose getter throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableTblLeastUsedGames.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tableTblLeastUsedGames.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Test before reading Hours; an empty string is a value, only DBNull counts as null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHoursNull() As Boolean
            Return Me.IsNull(Me.tableTblLeastUsedGames.HoursColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull so IsHoursNull reports True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHoursNull()
            Me(Me.tableTblLeastUsedGames.HoursColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblLicenseInfoRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed licence-info table this row belongs to, cached once at construction.
        ''' </summary>
        Private tabletblLicenseInfo As tblLicenseInfoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblLicenseInfo = CType(Me.Table,tblLicenseInfoDataTable)
        End Sub
        
        ''' <summary>
        ''' Reads the Name cell; DBNull makes the cast fail and is reported as
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblLicenseInfo.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblLicenseInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLicenseInfo.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' CountID is a Short, so it holds values from -32768 to 32767; a DBNull cell throws
        ''' StrongTypingException instead of reading as 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CountID() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblLicenseInfo.CountIDColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CountID' in table 'tblLicenseInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLicenseInfo.CountIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Use before reading Name to avoid the exception on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblLicenseInfo.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tabletblLicenseInfo.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Use before reading CountID; a stored 0 is a value and returns False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCountIDNull() As Boolean
            Return Me.IsNull(Me.tabletblLicenseInfo.CountIDColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull, after which reading CountID throws until a value is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCountIDNull()
            Me(Me.tabletblLicenseInfo.CountIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblTechnicalOverviewRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed technical-overview table this row belongs to, set by the constructor.
        ''' </summary>
        Private tabletblTechnicalOverview As tblTechnicalOverviewDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblTechnicalOverview = CType(Me.Table,tblTechnicalOverviewDataTable)
        End Sub
        
        ''' <summary>
        ''' Reads the PC cell as text; DBNull is reported as StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblTechnicalOverview.PCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC' in table 'tblTechnicalOverview' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTechnicalOverview.PCColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads LastOfDescription as text; a missing value throws StrongTypingException rather
        ''' than returning an empty string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastOfDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblTechnicalOverview.LastOfDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastOfDescription' in table 'tblTechnicalOverview' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTechnicalOverview.LastOfDescriptionColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Test before reading PC to avoid the exception on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPCNull() As Boolean
            Return Me.IsNull(Me.tabletblTechnicalOverview.PCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPCNull()
            Me(Me.tabletblTechnicalOverview.PCColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Test before reading LastOfDescription, whose getter throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastOfDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblTechnicalOverview.LastOfDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastOfDescriptionNull()
            Me(Me.tabletblTechnicalOverview.LastOfDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblStockRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed stock table this row belongs to, cached so each accessor can reach its column
        ''' fields.
        ''' </summary>
        Private tabletblStock As tblStockDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblStock = CType(Me.Table,tblStockDataTable)
        End Sub
        
        ''' <summary>
        ''' Reads the Item cell as text; DBNull raises StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Item() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblStock.ItemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Item' in table 'tblStock' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblStock.ItemColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' CurrentStock and StockLimit are both Long, so they compare directly. A missing value
        ''' throws rather than reading as 0, so check both IsCurrentStockNull and IsStockLimitNull
        ''' before comparing them, for example before testing CurrentStock &lt; StockLimit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentStock() As Long
            Get
                Try 
                    Return CType(Me(Me.tabletblStock.CurrentStockColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentStock' in table 'tblStock' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblStock.CurrentStockColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same rules as CurrentStock: Long on success, StrongTypingException on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StockLimit() As Long
            Get
                Try 
                    Return CType(Me(Me.tabletblStock.StockLimitColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StockLimit' in table 'tblStock' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblStock.StockLimitColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Test before reading Item to avoid the exception on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemNull() As Boolean
            Return Me.IsNull(Me.tabletblStock.ItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemNull()
            Me(Me.tabletblStock.ItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns True only for DBNull; a stock of 0 is a value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurrentStockNull() As Boolean
            Return Me.IsNull(Me.tabletblStock.CurrentStockColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurrentStockNull()
            Me(Me.tabletblStock.CurrentStockColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns True only for DBNull; a limit of 0 is a stored value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStockLimitNull() As Boolean
            Return Me.IsNull(Me.tabletblStock.StockLimitColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull, after which reading StockLimit throws until a value is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStockLimitNull()
            Me(Me.tabletblStock.StockLimitColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblEmployeeRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed employee table this row belongs to, cached at construction; the class is Partial,
        ''' so further members can be declared in other files.
        ''' </summary>
        Private tabletblEmployee As tblEmployeeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblEmployee = CType(Me.Table,tblEmployeeDataTable)
        End Sub
        
        ''' <summary>
        ''' ID is a Short; a DBNull cell raises StrongTypingException with the cast error as its
        ''' inner exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblEmployee.IDColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'tblEmployee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEmployee.IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads the employee Name as text; a missing value throws rather than returning Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEmployee.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblEmployee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEmployee.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hours is a Short, like tblPopGamesRow.Hours; reading DBNull throws
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Hours() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblEmployee.HoursColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hours' in table 'tblEmployee' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEmployee.HoursColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The quantity is a Short. Only the DBNull cast failure is translated into
        ''' StrongTypingException; other conversion errors propagate unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QtyOfHoursAtCustomPrice() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblEmployee.QtyOfHoursAtCustomPriceColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QtyOfHoursAtCustomPrice' in table 'tblEmployee' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEmployee.QtyOfHoursAtCustomPriceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Short conversion and DBNull handling as QtyOfHoursAtCustomPrice.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QtyOfProductsAtCustomPrice() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblEmployee.QtyOfProductsAtCustomPriceColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QtyOfProductsAtCustomPrice' in table 'tblEmployee' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEmployee.QtyOfProductsAtCustomPriceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Short conversion and DBNull handling as the other custom-price quantities.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QtyOfOffersAtCustomPrice() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblEmployee.QtyOfOffersAtCustomPriceColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QtyOfOffersAtCustomPrice' in table 'tblEmployee' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEmployee.QtyOfOffersAtCustomPriceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Test before reading ID; a stored 0 is a value and returns False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tabletblEmployee.IDColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in ID, after which the ID getter throws until a value is assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNull()
            Me(Me.tabletblEmployee.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblEmployee.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tabletblEmployee.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Test before reading Hours, because a DBNull cell makes the Hours getter throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHoursNull() As Boolean
            Return Me.IsNull(Me.tabletblEmployee.HoursColumn)
        End Function
        
    End Class
    
End Class
