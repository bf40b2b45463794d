' Declares typed ADO.NET tables that sit inside the DataSets dataset: transaction history, all
' products, all offers and all applications. Each table with a parameterless constructor builds
' its named string columns in InitClass and keeps them in private fields. After deserialization or
' Clone, InitVars looks those columns up again by name, so the column names in both methods must
' stay identical. The base DataTable row notifications are passed on as typed row-change events,
' raised only when a handler is attached. For XML serialization, GetTypedTableSchema describes a
' table's XML as a lax wildcard sequence plus one diffgram element, tagged with the dataset
' namespace and the table's class name.
Partial Public Class DataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblTransactionHistoryDataTable
        Inherits Global.System.Data.DataTable
        
        ''' <summary>
        ''' Builds the XML schema type for this table by describing its content as wildcards rather
        ''' than listing columns. A fresh DataSets instance supplies the full dataset schema, which
        ''' is added to the caller's schema set so the wildcard content can be resolved. The
        ''' returned complex type carries two fixed attributes, the dataset namespace and the table
        ''' class name, which together say which typed table the XML belongs to.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSets = New DataSets()
            ' Each call builds a new DataSets and adds its whole serializable schema to xs, so the
            ' schema set ends up with the dataset definition as well as the returned type.
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 with MaxOccurs set to Decimal.MaxValue lets zero or more XSD-namespace
            ' elements appear, which is how "unbounded" is expressed through this API.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates a wildcard element only when a schema for it is known and
            ' otherwise accepts it as is.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 with the default MaxOccurs of 1 requires exactly one diffgram element
            ' after the schema elements.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed value is read from a new DataSets instance, so it is whatever namespace
            ' that class sets when it is constructed.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' This string is the class name of the table; changing the class name without changing
            ' this value would make the schema name the wrong type.
            attribute2.FixedValue = "tblTransactionHistoryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
        
        Private Sub tblTransactionHistoryDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.Tax1Column.ColumnName) Then
            End If
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblAllProductsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Column fields are set either by InitClass, when the parameterless constructor runs, or
        ''' by InitVars, when columns already exist. Until one of them runs, the fields are Nothing,
        ''' and the column properties below return Nothing.
        ''' </summary>
        Private columnGroupName As Global.System.Data.DataColumn
        
        Private columnProductName As Global.System.Data.DataColumn
        
        Private columnDefaultPrice As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' BeginInit and EndInit bracket InitClass, so the columns are added in one initialization
        ''' pass under the fixed table name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblAllProducts"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an untyped table that belongs to a DataSet. The table's
        ''' DataSet is read without a check, so a table with no DataSet throws here. This
        ''' constructor adds no columns and does not set the column fields.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source table overrides
            ' its DataSet's value. If the source just inherits from its DataSet, this table keeps
            ' inheriting too.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string form, that is the culture name, so two equal
            ' cultures held in different objects count as the same.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity have no DataSet-level counterpart, so they are copied
            ' without any check.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The base constructor restores columns and rows from the serialized data. InitVars then
        ''' binds the typed column fields to those restored columns by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GroupNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProductNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DefaultPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDefaultPrice
            End Get
        End Property
        
        ''' <summary>
        ''' Returns Rows.Count, which includes rows marked Deleted that have not yet been accepted.
        ''' Browsable(false) hides the property from designer property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Rows are created through NewRowFromBuilder, so the cast succeeds for rows this table
        ''' made. An index outside the row range throws from the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblAllProductsRow
            Get
                Return CType(Me.Rows(index),tblAllProductsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These four events are raised by the OnRow overrides below, after the base DataTable
        ''' notification, and carry the row already cast to tblAllProductsRow.
        ''' </summary>
        Public Event tblAllProductsRowChanging As tblAllProductsRowChangeEventHandler
        
        Public Event tblAllProductsRowChanged As tblAllProductsRowChangeEventHandler
        
        Public Event tblAllProductsRowDeleting As tblAllProductsRowChangeEventHandler
        
        Public Event tblAllProductsRowDeleted As tblAllProductsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblAllProductsRow(ByVal row As tblAllProductsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates a typed row, fills it in column order and adds it to the table. For example,
        ''' ("Group A", "Product B", "2.50") sets GroupName, ProductName and DefaultPrice in that
        ''' order. DefaultPrice is stored as a string and is not parsed. A Nothing argument puts the
        ''' column's default value in that position.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblAllProductsRow(ByVal GroupName As String, ByVal ProductName As String, ByVal DefaultPrice As String) As tblAllProductsRow
            Dim rowtblAllProductsRow As tblAllProductsRow = CType(Me.NewRow,tblAllProductsRow)
            ' The array order must match the order in which InitClass adds the columns, because
            ' ItemArray assigns values by position.
            Dim columnValuesArray() As Object = New Object() {GroupName, ProductName, DefaultPrice}
            rowtblAllProductsRow.ItemArray = columnValuesArray
            ' Adding the row raises RowChanging and RowChanged with action Add, so the typed
            ' events fire here when they have handlers.
            Me.Rows.Add(rowtblAllProductsRow)
            Return rowtblAllProductsRow
        End Function
        
        ''' <summary>
        ''' Enumerates the Rows collection directly. Items come back typed as Object and are the
        ''' tblAllProductsRow instances made by this table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into an instance obtained from CreateInstance. InitVars
        ''' then points the clone's column fields at the clone's own columns, so they do not refer
        ''' to columns of another table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblAllProductsDataTable = CType(MyBase.Clone,tblAllProductsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base class calls this whenever it needs an empty instance, for example in Clone, so
        ''' copies keep the typed class instead of a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblAllProductsDataTable()
        End Function
        
        ''' <summary>
        ''' Looks up each column by name. A name that is not present returns Nothing and leaves that
        ''' field and its property as Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnGroupName = MyBase.Columns("GroupName")
            Me.columnProductName = MyBase.Columns("ProductName")
            Me.columnDefaultPrice = MyBase.Columns("DefaultPrice")
        End Sub
        
        ''' <summary>
        ''' Adds the three columns in the order that AddtblAllProductsRow relies on for ItemArray.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Each column holds strings and has no expression. MappingType.Element writes its
            ' value as a child element when the table is serialized to XML.
            Me.columnGroupName = New Global.System.Data.DataColumn("GroupName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupName)
            Me.columnProductName = New Global.System.Data.DataColumn("ProductName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductName)
            Me.columnDefaultPrice = New Global.System.Data.DataColumn("DefaultPrice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDefaultPrice)
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with this table's schema. It is not part of the table until it is
        ''' passed to AddtblAllProductsRow or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblAllProductsRow() As tblAllProductsRow
            Return CType(Me.NewRow,tblAllProductsRow)
        End Function
        
        ''' <summary>
        ''' The base table calls this for every new row, which is why rows in this table can be cast
        ''' to tblAllProductsRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblAllProductsRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the typed row class to the base DataTable, which uses it for row arrays such as
        ''' those returned by Select.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblAllProductsRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so plain RowChanged subscribers see the change before typed
        ''' subscribers. The Nothing check skips building the event arguments when no typed handler
        ''' is attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblAllProductsRowChangedEvent) Is Nothing) Then
                RaiseEvent tblAllProductsRowChanged(Me, New tblAllProductsRowChangeEvent(CType(e.Row,tblAllProductsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblAllProductsRowChangingEvent) Is Nothing) Then
                RaiseEvent tblAllProductsRowChanging(Me, New tblAllProductsRowChangeEvent(CType(e.Row,tblAllProductsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' By the time this runs the row is in the Deleted state, so a handler that reads its
        ''' current column values gets DeletedRowInaccessibleException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblAllProductsRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblAllProductsRowDeleted(Me, New tblAllProductsRowChangeEvent(CType(e.Row,tblAllProductsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before the row is marked deleted, so handlers can still read its current values
        ''' here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblAllProductsRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblAllProductsRowDeleting(Me, New tblAllProductsRowChangeEvent(CType(e.Row,tblAllProductsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once instead of marking it Deleted. A
        ''' later update has no Deleted row from which to derive a delete.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblAllProductsRow(ByVal row As tblAllProductsRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Same schema construction as for the other tables, apart from the fixed tableTypeName
        ''' value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSets = New DataSets()
            ' The dataset schema is added to the caller's set so the wildcard content in the
            ' returned type can be resolved against it.
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue stands for an unbounded number of schema elements.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' Exactly one diffgram element must follow, since MaxOccurs keeps its default of 1.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' This must equal the class name tblAllProductsDataTable.
            attribute2.FixedValue = "tblAllProductsDataTable"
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
    Public Class tblAllOffersDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Set by InitClass or InitVars and Nothing before either runs. OfferName takes the place
        ''' that ProductName has in the products table.
        ''' </summary>
        Private columnGroupName As Global.System.Data.DataColumn
        
        Private columnOfferName As Global.System.Data.DataColumn
        
        Private columnDefaultPrice As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Sets the table name tblAllOffers and builds its columns inside a BeginInit and EndInit
        ''' pair.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblAllOffers"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies settings from an untyped table; the source must have a DataSet, because its
        ''' settings are compared against the DataSet's.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Only a value that differs from the DataSet's is copied, so inherited CaseSensitive,
            ' Locale and Namespace stay inherited.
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
        ''' Columns come back from the serialized data, and InitVars then finds them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GroupNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OfferNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOfferName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DefaultPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDefaultPrice
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every row in Rows, including deleted rows that are not yet accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Casts the row at the given position to tblAllOffersRow. An out-of-range index throws
        ''' from the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblAllOffersRow
            Get
                Return CType(Me.Rows(index),tblAllOffersRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed forms of the base row events, raised by the OnRow overrides below.
        ''' </summary>
        Public Event tblAllOffersRowChanging As tblAllOffersRowChangeEventHandler
        
        Public Event tblAllOffersRowChanged As tblAllOffersRowChangeEventHandler
        
        Public Event tblAllOffersRowDeleting As tblAllOffersRowChangeEventHandler
        
        Public Event tblAllOffersRowDeleted As tblAllOffersRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblAllOffersRow(ByVal row As tblAllOffersRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Values go into ItemArray by position: GroupName, OfferName, DefaultPrice. For example,
        ''' ("Group A", "Offer B", "5") stores "5" as text in DefaultPrice.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblAllOffersRow(ByVal GroupName As String, ByVal OfferName As String, ByVal DefaultPrice As String) As tblAllOffersRow
            Dim rowtblAllOffersRow As tblAllOffersRow = CType(Me.NewRow,tblAllOffersRow)
            Dim columnValuesArray() As Object = New Object() {GroupName, OfferName, DefaultPrice}
            ' Setting ItemArray on a detached row only fills its values. The row joins the table,
            ' and row events fire, on the Rows.Add that follows.
            rowtblAllOffersRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblAllOffersRow)
            Return rowtblAllOffersRow
        End Function
        
        ''' <summary>
        ''' Yields the tblAllOffersRow objects in Rows, typed as Object.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' InitVars rebinds the clone's column fields to the clone's own columns by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblAllOffersDataTable = CType(MyBase.Clone,tblAllOffersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets the base Clone and copy operations create a tblAllOffersDataTable instead of a
        ''' plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblAllOffersDataTable()
        End Function
        
        ''' <summary>
        ''' The names here must match those in InitClass, or the affected fields become Nothing
        ''' after a clone or deserialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnGroupName = MyBase.Columns("GroupName")
            Me.columnOfferName = MyBase.Columns("OfferName")
            Me.columnDefaultPrice = MyBase.Columns("DefaultPrice")
        End Sub
        
        ''' <summary>
        ''' Adding GroupName, OfferName and DefaultPrice in this order fixes the positions used by
        ''' AddtblAllOffersRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnGroupName = New Global.System.Data.DataColumn("GroupName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupName)
            Me.columnOfferName = New Global.System.Data.DataColumn("OfferName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOfferName)
            Me.columnDefaultPrice = New Global.System.Data.DataColumn("DefaultPrice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDefaultPrice)
        End Sub
        
        ''' <summary>
        ''' The returned row stays detached until it is added to the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblAllOffersRow() As tblAllOffersRow
            Return CType(Me.NewRow,tblAllOffersRow)
        End Function
        
        ''' <summary>
        ''' Every row the base table creates comes through here, so the casts in Item and the events
        ''' succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblAllOffersRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblAllOffersRow)
        End Function
        
        ''' <summary>
        ''' The base notification runs first. The typed event is raised only when a handler is
        ''' attached, which avoids building the arguments otherwise.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblAllOffersRowChangedEvent) Is Nothing) Then
                RaiseEvent tblAllOffersRowChanged(Me, New tblAllOffersRowChangeEvent(CType(e.Row,tblAllOffersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblAllOffersRowChangingEvent) Is Nothing) Then
                RaiseEvent tblAllOffersRowChanging(Me, New tblAllOffersRowChangeEvent(CType(e.Row,tblAllOffersRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' The row is already Deleted when this is raised, so its current values can no longer be
        ''' read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblAllOffersRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblAllOffersRowDeleted(Me, New tblAllOffersRowChangeEvent(CType(e.Row,tblAllOffersRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before the delete takes effect, while the row's values are still readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblAllOffersRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblAllOffersRowDeleting(Me, New tblAllOffersRowChangeEvent(CType(e.Row,tblAllOffersRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the row out of the collection immediately rather than marking it Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblAllOffersRow(ByVal row As tblAllOffersRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Same wildcard schema as the other tables, tagged with the tblAllOffersDataTable type
        ''' name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSets = New DataSets()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' Zero to unbounded schema elements, with Decimal.MaxValue as the unbounded marker.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The diffgram element is required exactly once.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' This must match the class name tblAllOffersDataTable.
            attribute2.FixedValue = "tblAllOffersDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblAllApplicationsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' ApplicationType, CategoryName and Name columns are held here once InitClass or InitVars
        ''' has run; before that, the fields are Nothing.
        ''' </summary>
        Private columnApplicationType As Global.System.Data.DataColumn
        
        Private columnCategoryName As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Sets the name tblAllApplications and wraps the InitClass call in BeginInit and EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblAllApplications"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Reads the source table's DataSet without a check, so the source must belong to a
        ''' DataSet. Settings are copied only where they differ from that DataSet's.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' The Locale comparison uses culture names, so only a different culture causes a copy.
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
        ''' InitVars runs after the base restores the serialized columns, so the fields refer to the
        ''' restored columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ApplicationTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplicationType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategoryName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        ''' <summary>
        ''' Includes rows in the Deleted state until their changes are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' An out-of-range index throws from the Rows collection. A row that is not a
        ''' tblAllApplicationsRow would fail the cast.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblAllApplicationsRow
            Get
                Return CType(Me.Rows(index),tblAllApplicationsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed row events with tblAllApplicationsRowChangeEventHandler signatures; subscribers
        ''' receive the row typed as tblAllApplicationsRow.
        ''' </summary>
        Public Event tblAllApplicationsRowChanging As tblAllApplicationsRowChangeEventHandler
        
        Public Event tblAllApplicationsRowChanged As tblAllApplicationsRowChangeEventHandler
        
        Public Event tblAllApplicationsRowDeleting As tblAllApplicationsRowChangeEventHandler
        
        Public Event tblAllApplicationsRowDeleted As tblAllApplicationsRowChangeEventHandler
        
    End Class
    
End Class
