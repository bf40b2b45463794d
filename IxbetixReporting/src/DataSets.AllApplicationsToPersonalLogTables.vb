Partial Public Class DataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblAllApplicationsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Adds a row that the caller made with NewtblAllApplicationsRow and then filled in. The
        ''' DataRowCollection throws if the row already belongs to this table or to another one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblAllApplicationsRow(ByVal row As tblAllApplicationsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds a row and adds it in one call. Values are placed by position, so their order must
        ''' match the column order set in InitClass: ("Game", "Shooters", "Arena") stores "Game" in
        ''' ApplicationType, "Shooters" in CategoryName and "Arena" in Name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblAllApplicationsRow(ByVal ApplicationType As String, ByVal CategoryName As String, ByVal Name As String) As tblAllApplicationsRow
            Dim rowtblAllApplicationsRow As tblAllApplicationsRow = CType(Me.NewRow,tblAllApplicationsRow)
            Dim columnValuesArray() As Object = New Object() {ApplicationType, CategoryName, Name}
            rowtblAllApplicationsRow.ItemArray = columnValuesArray
            ' Rows.Add raises RowChanging and RowChanged with action Add, so the typed events fire
            ' from inside this call, after all three values have been set.
            Me.Rows.Add(rowtblAllApplicationsRow)
            Return rowtblAllApplicationsRow
        End Function
        
        ''' <summary>
        ''' Lets For Each walk the table itself. Items come in Rows order and are typed as Object,
        ''' so a loop variable declared as tblAllApplicationsRow casts each one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' MyBase.Clone builds the copy through CreateInstance and copies the schema but not the
        ''' rows. InitVars then binds the copy's column fields to the columns in the copy's own
        ''' collection, so its typed accessors refer to its own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblAllApplicationsDataTable = CType(MyBase.Clone,tblAllApplicationsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The DataTable base class calls this when it needs a new table of the same kind, as in
        ''' Clone, so copies stay tblAllApplicationsDataTable and not a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblAllApplicationsDataTable
        End Function
        
        ''' <summary>
        ''' Binds the fields by column name. If no column has that name, the indexer yields Nothing
        ''' and the field stays empty, so a column renamed in InitClass must be renamed here as
        ''' well.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnApplicationType = MyBase.Columns("ApplicationType")
            Me.columnCategoryName = MyBase.Columns("CategoryName")
            Me.columnName = MyBase.Columns("Name")
        End Sub
        
        ''' <summary>
        ''' Defines a new table's schema: three String columns added in this order, which fixes
        ''' their positions for ItemArray and for AddtblAllApplicationsRow. MappingType.Element
        ''' writes each value as a child element when the table is written as XML.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnApplicationType = New Global.System.Data.DataColumn("ApplicationType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplicationType)
            Me.columnCategoryName = New Global.System.Data.DataColumn("CategoryName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryName)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
        End Sub
        
        ''' <summary>
        ''' NewRow only creates a detached row with this table's schema. The row is not in Rows
        ''' until it is passed to AddtblAllApplicationsRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblAllApplicationsRow() As tblAllApplicationsRow
            Return CType(Me.NewRow,tblAllApplicationsRow)
        End Function
        
        ''' <summary>
        ''' NewRow and row loading both go through this method, so every row of this table is a
        ''' tblAllApplicationsRow; the casts in NewtblAllApplicationsRow and in the event overrides
        ''' rely on this.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblAllApplicationsRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the row type to the base class, which uses it for example when it builds arrays
        ''' of rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblAllApplicationsRow)
        End Function
        
        ''' <summary>
        ''' The base call runs first, so handlers of the plain RowChanged event see a change before
        ''' handlers of the typed event. The Nothing test reads the backing field VB declares for
        ''' the event, and it skips building the event object when no handler is attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblAllApplicationsRowChangedEvent) Is Nothing) Then
                RaiseEvent tblAllApplicationsRowChanged(Me, New tblAllApplicationsRowChangeEvent(CType(e.Row,tblAllApplicationsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a change is committed. e.Action tells handlers which kind of change is
        ''' under way, such as Add or Change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblAllApplicationsRowChangingEvent) Is Nothing) Then
                RaiseEvent tblAllApplicationsRowChanging(Me, New tblAllApplicationsRowChangeEvent(CType(e.Row,tblAllApplicationsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised once the row is marked deleted, so reading its current values throws; handlers
        ''' that need the old data must ask for DataRowVersion.Original.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblAllApplicationsRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblAllApplicationsRowDeleted(Me, New tblAllApplicationsRowChangeEvent(CType(e.Row,tblAllApplicationsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised while the row can still be read, so this is the place to inspect its values
        ''' before it goes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblAllApplicationsRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblAllApplicationsRowDeleting(Me, New tblAllApplicationsRowChangeEvent(CType(e.Row,tblAllApplicationsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove deletes the row and accepts the deletion at once. The row ends up detached
        ''' with no pending delete left, and the Deleting and Deleted events fire during the call.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblAllApplicationsRow(ByVal row As tblAllApplicationsRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Supplies the schema named by the XmlSchemaProviderAttribute for XML serialization. It
        ''' adds the whole DataSets schema to the given set. It then describes the table as an
        ''' optional, repeatable element from the XML Schema namespace, for an inline schema,
        ''' followed by a diffgram element.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            ' A new DataSets is built on every call only to read its schema and its Namespace.
            ' Nothing else is kept from it.
            Dim ds As DataSets = New DataSets
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' For XmlSchemaAny, Decimal.MaxValue stands for an unbounded maxOccurs.
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates these elements only where a matching schema is known and
            ' accepts them otherwise.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1, with the default MaxOccurs of 1, requires exactly one diffgram element.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' The fixed attribute values tie the XML to this dataset's namespace and to this table
            ' type.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblAllApplicationsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class tblStockWarningDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Holds the Short ID column, bound in the same way as the applications table's fields. ID
        ''' is position 0 in AddtblStockWarningRow's value array.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnCategory As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' DefaultPrice is a Short column, so it stores only whole numbers from -32768 to 32767.
        ''' </summary>
        Private columnDefaultPrice As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Stock is also Short, with the same range as DefaultPrice.
        ''' </summary>
        Private columnStock As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Warning is a String column and the last position, 5, in the value array.
        ''' </summary>
        Private columnWarning As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates an empty table named tblStockWarning with its six columns. BeginInit and EndInit
        ''' bracket InitClass, so the columns are added while the table is in its initialization
        ''' state.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' XML written from this table uses this name for its elements, and lookups by name in
            ' a DataSet's Tables collection depend on it.
            Me.TableName = "tblStockWarning"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only table-level settings from an existing table; this constructor adds no
        ''' columns or rows. The table must belong to a DataSet, because each setting is compared
        ''' with that DataSet's. A setting is copied only where it differs, so a value the table
        ''' merely inherits keeps following the DataSet.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by culture name through ToString, so two CultureInfo objects
            ' for the same culture count as equal.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied whether or not they differ.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Used for deserialization: the base constructor restores the columns and rows from the
        ''' stream, and InitVars then binds the column fields to them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' The column accessors return the fields that InitClass or InitVars set. A field is
        ''' Nothing only if InitVars found no column with its name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DefaultPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDefaultPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StockColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStock
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WarningColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWarning
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(false) keeps this row count out of property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' As the default property, table(0) returns the first row already cast. An index outside 0
        ''' to Count - 1 makes Rows(index) throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblStockWarningRow
            Get
                Return CType(Me.Rows(index),tblStockWarningRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed change events, each raised from its On... override after the matching base
        ''' DataTable event.
        ''' </summary>
        Public Event tblStockWarningRowChanging As tblStockWarningRowChangeEventHandler
        
        Public Event tblStockWarningRowChanged As tblStockWarningRowChangeEventHandler
        
        Public Event tblStockWarningRowDeleting As tblStockWarningRowChangeEventHandler
        
        Public Event tblStockWarningRowDeleted As tblStockWarningRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row made with NewtblStockWarningRow. The DataRowCollection throws if the row
        ''' already belongs to a table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblStockWarningRow(ByVal row As tblStockWarningRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Values are placed by position in the InitClass order: ID, Name, Category, DefaultPrice,
        ''' Stock, Warning. For example, (7, "Energy drink", "Drinks", 250, 3, "Low") stores 7 in
        ''' ID, 250 in DefaultPrice and 3 in Stock. A value above 32767 cannot reach the table
        ''' through these Short parameters.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblStockWarningRow(ByVal ID As Short, ByVal Name As String, ByVal Category As String, ByVal DefaultPrice As Short, ByVal Stock As Short, ByVal Warning As String) As tblStockWarningRow
            Dim rowtblStockWarningRow As tblStockWarningRow = CType(Me.NewRow,tblStockWarningRow)
            Dim columnValuesArray() As Object = New Object() {ID, Name, Category, DefaultPrice, Stock, Warning}
            rowtblStockWarningRow.ItemArray = columnValuesArray
            ' The row is added only after all six values are set, so RowChanging and RowChanged
            ' see the complete row with action Add.
            Me.Rows.Add(rowtblStockWarningRow)
            Return rowtblStockWarningRow
        End Function
        
        ''' <summary>
        ''' For Each over the table yields its rows in Rows order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' As with the applications table, InitVars binds the clone's fields to the clone's own
        ''' columns before the clone is returned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblStockWarningDataTable = CType(MyBase.Clone,tblStockWarningDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Keeps copies made by the base class typed as tblStockWarningDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblStockWarningDataTable
        End Function
        
        ''' <summary>
        ''' Lookups are by name, so the order of these lines does not matter, but every string must
        ''' match a name used in InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnDefaultPrice = MyBase.Columns("DefaultPrice")
            Me.columnStock = MyBase.Columns("Stock")
            Me.columnWarning = MyBase.Columns("Warning")
        End Sub
        
        ''' <summary>
        ''' The order of the Columns.Add calls fixes each column's position for ItemArray and for
        ''' AddtblStockWarningRow; changing the order changes which value lands in which column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory)
            Me.columnDefaultPrice = New Global.System.Data.DataColumn("DefaultPrice", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDefaultPrice)
            Me.columnStock = New Global.System.Data.DataColumn("Stock", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStock)
            Me.columnWarning = New Global.System.Data.DataColumn("Warning", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWarning)
        End Sub
        
        ''' <summary>
        ''' The returned row is detached until it is passed to AddtblStockWarningRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblStockWarningRow() As tblStockWarningRow
            Return CType(Me.NewRow,tblStockWarningRow)
        End Function
        
        ''' <summary>
        ''' Makes every row of this table a tblStockWarningRow, which the casts elsewhere in this
        ''' class depend on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblStockWarningRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the row type to the base class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblStockWarningRow)
        End Function
        
        ''' <summary>
        ''' Plain RowChanged handlers run first; the typed event is built and raised only when it
        ''' has a handler.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblStockWarningRowChangedEvent) Is Nothing) Then
                RaiseEvent tblStockWarningRowChanged(Me, New tblStockWarningRowChangeEvent(CType(e.Row,tblStockWarningRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before the change is committed, with e.Action naming the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblStockWarningRowChangingEvent) Is Nothing) Then
                RaiseEvent tblStockWarningRowChanging(Me, New tblStockWarningRowChangeEvent(CType(e.Row,tblStockWarningRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' The row is already marked deleted here, so only its Original version can be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblStockWarningRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblStockWarningRowDeleted(Me, New tblStockWarningRowChangeEvent(CType(e.Row,tblStockWarningRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' The row's values can still be read here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblStockWarningRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblStockWarningRowDeleting(Me, New tblStockWarningRowChangeEvent(CType(e.Row,tblStockWarningRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row and accepts the deletion at once, leaving the row detached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblStockWarningRow(ByVal row As tblStockWarningRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds the same schema shape as the applications table, with tableTypeName fixed to this
        ''' table's type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DataSets = New DataSets
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblStockWarningDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblPersonalLogDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Creates an empty table named tblPersonalLog; BeginInit and EndInit bracket the column
        ''' setup in InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblPersonalLog"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only settings that differ from the source table's DataSet, so the source must
        ''' belong to a DataSet, and no columns or rows are added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' After the base constructor restores columns and rows from the stream, InitVars binds the
        ''' ten column fields to them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' The ten column accessors return the bound fields. Each is Nothing if InitVars found no
        ''' column with that name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployeeUsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeUsername
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsername
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMessage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StandardMessageIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStandardMessageID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LogTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogTypeID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserBalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserBalance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserTransactionIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserTransactionID
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(false) keeps this row count out of property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the row at the index already cast to tblPersonalLogRow. An index outside 0 to
        ''' Count - 1 throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblPersonalLogRow
            Get
                Return CType(Me.Rows(index),tblPersonalLogRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Adds a row built from this table's schema. The DataRowCollection throws if the row
        ''' already belongs to a table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblPersonalLogRow(ByVal row As tblPersonalLogRow)
            Me.Rows.Add(row)
        End Sub
    End Class
    
End Class
