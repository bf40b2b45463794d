' Defines strongly typed in-memory tables nested inside the DataSets dataset: tblTechnicalOverview
' with two text columns, tblStock with a text item and two Long counts, and tblEmployee with a
' Short ID, a name and four Short counts. A table built from scratch creates its columns in
' InitClass. A table that comes from Clone or deserialization already has columns, so InitVars
' only re-reads the column fields by name. Rows are produced through the NewRowFromBuilder
' overrides, which is why casting NewRow's result to the typed row classes succeeds. The Add
' overloads fill ItemArray in column order.
Option Strict Off
Option Explicit On

Partial Public Class DataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblTechnicalOverviewDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Set by InitClass for a new table or by InitVars, which looks the column up by name;
        ''' until one of them runs, the field is Nothing.
        ''' </summary>
        Private columnPC As Global.System.Data.DataColumn
        
        Private columnLastOfDescription As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The On... overrides below raise these only when a handler is attached, and they pass the
        ''' affected row already cast to tblTechnicalOverviewRow.
        ''' </summary>
        Public Event tblTechnicalOverviewRowChanged As tblTechnicalOverviewRowChangeEventHandler
        
        Public Event tblTechnicalOverviewRowDeleting As tblTechnicalOverviewRowChangeEventHandler
        
        Public Event tblTechnicalOverviewRowDeleted As tblTechnicalOverviewRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblTechnicalOverviewRow(ByVal row As tblTechnicalOverviewRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblTechnicalOverviewRow(ByVal PC As String, ByVal LastOfDescription As String) As tblTechnicalOverviewRow
            ' NewRow builds the row through the NewRowFromBuilder override, so this cast to the
            ' typed row cannot fail.
            Dim rowtblTechnicalOverviewRow As tblTechnicalOverviewRow = CType(Me.NewRow,tblTechnicalOverviewRow)
            ' The array order must match the column order set by InitClass (PC first), because
            ' ItemArray assigns values by index, not by name.
            Dim columnValuesArray() As Object = New Object() {PC, LastOfDescription}
            rowtblTechnicalOverviewRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblTechnicalOverviewRow)
            Return rowtblTechnicalOverviewRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblTechnicalOverviewDataTable = CType(MyBase.Clone,tblTechnicalOverviewDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblTechnicalOverviewDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPC = MyBase.Columns("PC")
            Me.columnLastOfDescription = MyBase.Columns("LastOfDescription")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPC = New Global.System.Data.DataColumn("PC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC)
            Me.columnLastOfDescription = New Global.System.Data.DataColumn("LastOfDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastOfDescription)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblTechnicalOverviewRow() As tblTechnicalOverviewRow
            Return CType(Me.NewRow,tblTechnicalOverviewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblTechnicalOverviewRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblTechnicalOverviewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call runs first, so plain RowChanged subscribers see the change before the
            ' typed event does.
            MyBase.OnRowChanged(e)
            If (Not (Me.tblTechnicalOverviewRowChangedEvent) Is Nothing) Then
                RaiseEvent tblTechnicalOverviewRowChanged(Me, New tblTechnicalOverviewRowChangeEvent(CType(e.Row,tblTechnicalOverviewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' An exception thrown by a handler here propagates out of the change that is under
            ' way, so the change does not complete.
            MyBase.OnRowChanging(e)
            If (Not (Me.tblTechnicalOverviewRowChangingEvent) Is Nothing) Then
                RaiseEvent tblTechnicalOverviewRowChanging(Me, New tblTechnicalOverviewRowChangeEvent(CType(e.Row,tblTechnicalOverviewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' By now the row is in the Deleted state, so handlers reading its current values get
            ' an exception; only original values remain readable.
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblTechnicalOverviewRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblTechnicalOverviewRowDeleted(Me, New tblTechnicalOverviewRowChangeEvent(CType(e.Row,tblTechnicalOverviewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised before the row changes state, so handlers can still read the row's current
            ' values.
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblTechnicalOverviewRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblTechnicalOverviewRowDeleting(Me, New tblTechnicalOverviewRowChangeEvent(CType(e.Row,tblTechnicalOverviewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblTechnicalOverviewRow(ByVal row As tblTechnicalOverviewRow)
            ' Rows.Remove takes the row out of the table at once instead of marking it Deleted, so
            ' no pending delete is left for later change processing.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DataSets = New DataSets
            ' Each call builds a fresh DataSets instance and adds its full schema to the caller's
            ' set, so the table's elements can be resolved there.
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaAny expresses an unbounded maximum, so any number
            ' of XML Schema elements (the inline schema) may appear, including none.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MaxOccurs keeps its default of 1, so exactly one diffgram element carrying the row
            ' data is expected.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            ' Fixed attributes tie the serialized form to this dataset's namespace and to the
            ' table's type name, which names exactly this class.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblTechnicalOverviewDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class tblStockDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each of the three column fields is bound by InitClass on fresh construction, or by
        ''' InitVars by name after Clone or deserialization.
        ''' </summary>
        Private columnItem As Global.System.Data.DataColumn
        
        Private columnCurrentStock As Global.System.Data.DataColumn
        
        Private columnStockLimit As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblStock"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source table overrides
            ' its dataset's value; otherwise this table keeps its own default.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by culture name, so "en-US" against "de-DE" copies the locale,
            ' while two equal names copy nothing.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied every time, with no comparison against the
            ' dataset.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrentStockColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrentStock
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StockLimitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStockLimit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblStockRow
            Get
                Return CType(Me.Rows(index),tblStockRow)
            End Get
        End Property
        
        Public Event tblStockRowChanging As tblStockRowChangeEventHandler
        
        Public Event tblStockRowChanged As tblStockRowChangeEventHandler
        
        Public Event tblStockRowDeleting As tblStockRowChangeEventHandler
        
        Public Event tblStockRowDeleted As tblStockRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblStockRow(ByVal row As tblStockRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblStockRow(ByVal Item As String, ByVal CurrentStock As Long, ByVal StockLimit As Long) As tblStockRow
            Dim rowtblStockRow As tblStockRow = CType(Me.NewRow,tblStockRow)
            Dim columnValuesArray() As Object = New Object() {Item, CurrentStock, StockLimit}
            rowtblStockRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblStockRow)
            Return rowtblStockRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblStockDataTable = CType(MyBase.Clone,tblStockDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblStockDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnItem = MyBase.Columns("Item")
            Me.columnCurrentStock = MyBase.Columns("CurrentStock")
            Me.columnStockLimit = MyBase.Columns("StockLimit")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnItem = New Global.System.Data.DataColumn("Item", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItem)
            Me.columnCurrentStock = New Global.System.Data.DataColumn("CurrentStock", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentStock)
            Me.columnStockLimit = New Global.System.Data.DataColumn("StockLimit", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStockLimit)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblStockRow() As tblStockRow
            Return CType(Me.NewRow,tblStockRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblStockRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblStockRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handlers run first; the typed event is built only when a handler is
            ' attached, so no event object is allocated otherwise.
            MyBase.OnRowChanged(e)
            If (Not (Me.tblStockRowChangedEvent) Is Nothing) Then
                RaiseEvent tblStockRowChanged(Me, New tblStockRowChangeEvent(CType(e.Row,tblStockRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' A handler that throws stops the pending change, because the exception leaves this
            ' method before the change completes.
            MyBase.OnRowChanging(e)
            If (Not (Me.tblStockRowChangingEvent) Is Nothing) Then
                RaiseEvent tblStockRowChanging(Me, New tblStockRowChangeEvent(CType(e.Row,tblStockRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row is already Deleted when this fires, so only its original version can be
            ' read.
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblStockRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblStockRowDeleted(Me, New tblStockRowChangeEvent(CType(e.Row,tblStockRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires while the row still holds its current values, so handlers can inspect them
            ' before the delete.
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblStockRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblStockRowDeleting(Me, New tblStockRowChangeEvent(CType(e.Row,tblStockRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblStockRow(ByVal row As tblStockRow)
            Me.Rows.Remove(row)
        End Sub
        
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
            ' This fixed value must match this class's name so the serialized table maps back to
            ' tblStockDataTable.
            attribute2.FixedValue = "tblStockDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblEmployeeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' The six column fields are bound by InitClass on construction, or by InitVars by name
        ''' after Clone or deserialization.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnHours As Global.System.Data.DataColumn
        
        Private columnQtyOfHoursAtCustomPrice As Global.System.Data.DataColumn
        
        Private columnQtyOfProductsAtCustomPrice As Global.System.Data.DataColumn
        
        Private columnQtyOfOffersAtCustomPrice As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblEmployee"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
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
        Public ReadOnly Property HoursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHours
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QtyOfHoursAtCustomPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQtyOfHoursAtCustomPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QtyOfProductsAtCustomPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQtyOfProductsAtCustomPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QtyOfOffersAtCustomPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQtyOfOffersAtCustomPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblEmployeeRow
            Get
                Return CType(Me.Rows(index),tblEmployeeRow)
            End Get
        End Property
        
        Public Event tblEmployeeRowChanging As tblEmployeeRowChangeEventHandler
        
        Public Event tblEmployeeRowChanged As tblEmployeeRowChangeEventHandler
        
        Public Event tblEmployeeRowDeleting As tblEmployeeRowChangeEventHandler
        
        Public Event tblEmployeeRowDeleted As tblEmployeeRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblEmployeeRow(ByVal row As tblEmployeeRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblEmployeeRow(ByVal ID As Short, ByVal Name As String, ByVal Hours As Short, ByVal QtyOfHoursAtCustomPrice As Short, ByVal QtyOfProductsAtCustomPrice As Short, ByVal QtyOfOffersAtCustomPrice As Short) As tblEmployeeRow
            Dim rowtblEmployeeRow As tblEmployeeRow = CType(Me.NewRow,tblEmployeeRow)
            ' Order must match InitClass: ID, Name, Hours, then the three QtyOf... counts, because
            ' ItemArray assigns by position.
            Dim columnValuesArray() As Object = New Object() {ID, Name, Hours, QtyOfHoursAtCustomPrice, QtyOfProductsAtCustomPrice, QtyOfOffersAtCustomPrice}
            rowtblEmployeeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblEmployeeRow)
            Return rowtblEmployeeRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblEmployeeDataTable = CType(MyBase.Clone,tblEmployeeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblEmployeeDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnHours = MyBase.Columns("Hours")
            Me.columnQtyOfHoursAtCustomPrice = MyBase.Columns("QtyOfHoursAtCustomPrice")
            Me.columnQtyOfProductsAtCustomPrice = MyBase.Columns("QtyOfProductsAtCustomPrice")
            Me.columnQtyOfOffersAtCustomPrice = MyBase.Columns("QtyOfOffersAtCustomPrice")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' The ID column gets no key or uniqueness constraint here, so duplicate ID values are
            ' accepted.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnHours = New Global.System.Data.DataColumn("Hours", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHours)
            Me.columnQtyOfHoursAtCustomPrice = New Global.System.Data.DataColumn("QtyOfHoursAtCustomPrice", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQtyOfHoursAtCustomPrice)
            Me.columnQtyOfProductsAtCustomPrice = New Global.System.Data.DataColumn("QtyOfProductsAtCustomPrice", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQtyOfProductsAtCustomPrice)
            Me.columnQtyOfOffersAtCustomPrice = New Global.System.Data.DataColumn("QtyOfOffersAtCustomPrice", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQtyOfOffersAtCustomPrice)
        End Sub
        
    End Class
    
End Class
