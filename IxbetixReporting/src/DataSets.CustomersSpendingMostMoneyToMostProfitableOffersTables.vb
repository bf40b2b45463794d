' Defines typed DataTable classes for report results: one holds Name and Income as text, and two
' hold Name, a Long Qty, and Income, Cost and Profit as text. A table built with the parameterless
' constructor creates its columns in InitClass. A table rebuilt by deserialization or by Clone
' instead rebinds its column fields by name through InitVars, so the typed column properties refer
' to columns the table really holds. Rows are created through NewRow, which calls
' NewRowFromBuilder, so casts to the typed row class succeed. Change and delete notifications run
' the base DataTable handlers first and are then raised again as typed events.
Option Strict Off
Option Explicit On

Partial Public Class DataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblCustomersSpendingMostMoneyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Copies the identity settings of an existing table into a new, column-less instance. The
        ''' source table must belong to a DataSet, because each comparison below reads table.DataSet
        ''' and would fail on Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive is set only when the source table overrides the DataSet value. A table
            ' that merely inherits the DataSet setting stays unpinned and keeps following whatever
            ' DataSet it joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string form, that is, the culture name. Two
            ' CultureInfo objects for the same culture therefore count as equal, and no override
            ' is copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            ' Namespace follows the same rule: it is copied only when it differs from the parent
            ' DataSet, so inherited namespaces stay inherited.
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied without a comparison, so the new table always
            ' carries the source values for these two.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor: the base class restores the columns and rows from the
        ''' serialized data. The private column fields are then still empty, and InitVars must bind
        ''' them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            ' Without this call, NameColumn and IncomeColumn would return Nothing on a
            ' deserialized table.
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IncomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncome
            End Get
        End Property
        
        ''' <summary>
        ''' Hidden from property grids. It is the same value as Rows.Count, offered so the table
        ''' reads like a collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Casts the row at the index to the typed row class. The cast holds because
        ''' NewRowFromBuilder creates every row, and the base Rows collection rejects an index
        ''' outside 0 to Count minus 1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblCustomersSpendingMostMoneyRow
            Get
                Return CType(Me.Rows(index),tblCustomersSpendingMostMoneyRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Adds a row built elsewhere. The row must have come from this table's NewRow, or Rows.Add
        ''' rejects it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblCustomersSpendingMostMoneyRow(ByVal row As tblCustomersSpendingMostMoneyRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and attaches a row in one call, and returns the attached row so callers
        ''' can keep a reference.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblCustomersSpendingMostMoneyRow(ByVal Name As String, ByVal Income As String) As tblCustomersSpendingMostMoneyRow
            Dim rowtblCustomersSpendingMostMoneyRow As tblCustomersSpendingMostMoneyRow = CType(Me.NewRow,tblCustomersSpendingMostMoneyRow)
            ' The array order must match the column order set in InitClass, Name then Income. For
            ' example, ("Ann", "1200") puts "Ann" in Name and "1200" in Income. Reordering the
            ' columns without reordering this array would put values in the wrong columns.
            Dim columnValuesArray() As Object = New Object() {Name, Income}
            rowtblCustomersSpendingMostMoneyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblCustomersSpendingMostMoneyRow)
            Return rowtblCustomersSpendingMostMoneyRow
        End Function
        
        ''' <summary>
        ''' Enumerates the base Rows collection, so a For Each loop over the table gets DataRow
        ''' objects that the caller casts to the typed row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone makes its copy through CreateInstance, so the result is this typed class
        ''' and the CType cannot fail.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblCustomersSpendingMostMoneyDataTable = CType(MyBase.Clone,tblCustomersSpendingMostMoneyDataTable)
            ' Rebinds the column fields to the clone's own columns, so its typed properties refer
            ' to the clone and not to this table.
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Gives the base class a fresh typed instance whenever it needs a copy, for Clone and
        ''' Copy.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblCustomersSpendingMostMoneyDataTable()
        End Function
        
        ''' <summary>
        ''' Looks up each column by its name string. The names must stay identical to those used in
        ''' InitClass, or the fields become Nothing after a clone or deserialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnName = MyBase.Columns("Name")
            Me.columnIncome = MyBase.Columns("Income")
        End Sub
        
        ''' <summary>
        ''' Creates both columns as String elements with no namespace. Their order here fixes the
        ''' positions that AddtblCustomersSpendingMostMoneyRow relies on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnIncome = New Global.System.Data.DataColumn("Income", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncome)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row; it joins the table only after
        ''' AddtblCustomersSpendingMostMoneyRow(row) or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblCustomersSpendingMostMoneyRow() As tblCustomersSpendingMostMoneyRow
            Return CType(Me.NewRow,tblCustomersSpendingMostMoneyRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this factory, which is why every row in the table is a
        ''' tblCustomersSpendingMostMoneyRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblCustomersSpendingMostMoneyRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base class which row type to use when it allocates row arrays, for example in
        ''' Select.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblCustomersSpendingMostMoneyRow)
        End Function
        
        ''' <summary>
        ''' Lets the base RowChanged handlers run first, then raises the typed event with the row
        ''' already cast.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' Checks the event's backing delegate so the typed event-args object is built only
            ' when a handler is attached.
            If (Not (Me.tblCustomersSpendingMostMoneyRowChangedEvent) Is Nothing) Then
                RaiseEvent tblCustomersSpendingMostMoneyRowChanged(Me, New tblCustomersSpendingMostMoneyRowChangeEvent(CType(e.Row,tblCustomersSpendingMostMoneyRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before a change is committed. A handler that throws here stops the change, because
        ''' the base notification has already run and the exception propagates to the caller of the
        ''' edit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblCustomersSpendingMostMoneyRowChangingEvent) Is Nothing) Then
                RaiseEvent tblCustomersSpendingMostMoneyRowChanging(Me, New tblCustomersSpendingMostMoneyRowChangeEvent(CType(e.Row,tblCustomersSpendingMostMoneyRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' On Deleted, e.Row is already in the Deleted state, so handlers should not read its
        ''' current values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblCustomersSpendingMostMoneyRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblCustomersSpendingMostMoneyRowDeleted(Me, New tblCustomersSpendingMostMoneyRowChangeEvent(CType(e.Row,tblCustomersSpendingMostMoneyRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before the row is marked deleted, while its values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblCustomersSpendingMostMoneyRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblCustomersSpendingMostMoneyRowDeleting(Me, New tblCustomersSpendingMostMoneyRowChangeEvent(CType(e.Row,tblCustomersSpendingMostMoneyRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove deletes the row and also accepts the change, so the row is not kept as
        ''' Deleted for a later update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblCustomersSpendingMostMoneyRow(ByVal row As tblCustomersSpendingMostMoneyRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Named by the XmlSchemaProviderAttribute on each table class; the XML serializer calls it
        ''' to describe the table type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' Builds a throwaway DataSets instance only to read its schema and namespace, so every
            ' call pays for constructing a full dataset.
            Dim ds As DataSets = New DataSets()
            ' Adds the whole dataset schema to the caller's set so the types the table refers to
            ' can be resolved.
            xs.Add(ds.GetSchemaSerializable)
            ' Allows any number of XML Schema elements first, zero or more, with lax validation,
            ' so an inline schema may precede the data.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is the object model's way of writing maxOccurs unbounded.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' Then exactly one element, at least one is required, from the diffgram namespace,
            ' which carries the row data with its change state.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' The fixed namespace attribute ties the serialized table to the dataset's namespace.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            ' The fixed tableTypeName lets a reader map the XML back to this exact class name; it
            ' must be renamed together with the class.
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblCustomersSpendingMostMoneyDataTable"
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
    Partial Public Class tblMostProfitableProductsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Column fields set by InitClass or InitVars and read by the typed column properties; each
        ''' is Nothing until one of those runs.
        ''' </summary>
        Private columnName As Global.System.Data.DataColumn
        
        Private columnQty As Global.System.Data.DataColumn
        
        Private columnIncome As Global.System.Data.DataColumn
        
        Private columnCost As Global.System.Data.DataColumn
        
        Private columnProfit As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates an empty table named tblMostProfitableProducts with its five columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblMostProfitableProducts"
            ' BeginInit and EndInit wrap the column setup so the base class defers its
            ' initialization checks until every column exists.
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Same copy rule as the constructor above: CaseSensitive, Locale and Namespace are copied
        ''' only when they differ from the source's DataSet, and the source must belong to a
        ''' DataSet.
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
        ''' Restores the columns from serialized data, then binds the five fields by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the only numeric column; Income, Cost and Profit are stored as text.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IncomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProfitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfit
            End Get
        End Property
        
        ''' <summary>
        ''' Row count, kept out of designers by Browsable(false).
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' A typed indexer; an index outside the row range throws from the base Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblMostProfitableProductsRow
            Get
                Return CType(Me.Rows(index),tblMostProfitableProductsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the base row events, each passing the row already cast. Handlers
        ''' attach with AddHandler and are raised from the OnRow overrides below.
        ''' </summary>
        Public Event tblMostProfitableProductsRowChanging As tblMostProfitableProductsRowChangeEventHandler
        
        Public Event tblMostProfitableProductsRowChanged As tblMostProfitableProductsRowChangeEventHandler
        
        Public Event tblMostProfitableProductsRowDeleting As tblMostProfitableProductsRowChangeEventHandler
        
        Public Event tblMostProfitableProductsRowDeleted As tblMostProfitableProductsRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a detached row that came from NewtblMostProfitableProductsRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblMostProfitableProductsRow(ByVal row As tblMostProfitableProductsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Qty is a Long, while the three money values are strings stored exactly as the caller
        ''' formats them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblMostProfitableProductsRow(ByVal Name As String, ByVal Qty As Long, ByVal Income As String, ByVal Cost As String, ByVal Profit As String) As tblMostProfitableProductsRow
            Dim rowtblMostProfitableProductsRow As tblMostProfitableProductsRow = CType(Me.NewRow,tblMostProfitableProductsRow)
            ' The order must follow InitClass: Name, Qty, Income, Cost, Profit. For example,
            ' ("Pen", 3, "30", "12", "18") gives Qty 3 and Profit "18".
            Dim columnValuesArray() As Object = New Object() {Name, Qty, Income, Cost, Profit}
            rowtblMostProfitableProductsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblMostProfitableProductsRow)
            Return rowtblMostProfitableProductsRow
        End Function
        
        ''' <summary>
        ''' Yields the untyped DataRow objects of the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The clone comes from CreateInstance, and InitVars points its fields at its own five
        ''' columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblMostProfitableProductsDataTable = CType(MyBase.Clone,tblMostProfitableProductsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The factory the base class uses to create copies of the same typed class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblMostProfitableProductsDataTable()
        End Function
        
        ''' <summary>
        ''' All five names must match InitClass exactly; any mismatch leaves the matching property
        ''' returning Nothing after a clone or deserialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnName = MyBase.Columns("Name")
            Me.columnQty = MyBase.Columns("Qty")
            Me.columnIncome = MyBase.Columns("Income")
            Me.columnCost = MyBase.Columns("Cost")
            Me.columnProfit = MyBase.Columns("Profit")
        End Sub
        
        ''' <summary>
        ''' Adds the columns in the order that the row-adding overload assumes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            ' Qty is the only column typed Long, so text assigned to it must convert to a whole
            ' number or the assignment fails.
            Me.columnQty = New Global.System.Data.DataColumn("Qty", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty)
            Me.columnIncome = New Global.System.Data.DataColumn("Income", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncome)
            Me.columnCost = New Global.System.Data.DataColumn("Cost", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCost)
            Me.columnProfit = New Global.System.Data.DataColumn("Profit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfit)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row for the caller to fill before adding it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblMostProfitableProductsRow() As tblMostProfitableProductsRow
            Return CType(Me.NewRow,tblMostProfitableProductsRow)
        End Function
        
        ''' <summary>
        ''' Called by the base NewRow, so every row here is a tblMostProfitableProductsRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblMostProfitableProductsRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the row type used for typed row arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblMostProfitableProductsRow)
        End Function
        
        ''' <summary>
        ''' Base RowChanged first, then the typed event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' Skips allocating the event args when no handler is attached.
            If (Not (Me.tblMostProfitableProductsRowChangedEvent) Is Nothing) Then
                RaiseEvent tblMostProfitableProductsRowChanged(Me, New tblMostProfitableProductsRowChangeEvent(CType(e.Row,tblMostProfitableProductsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' An exception from a typed Changing handler propagates and cancels the pending change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblMostProfitableProductsRowChangingEvent) Is Nothing) Then
                RaiseEvent tblMostProfitableProductsRowChanging(Me, New tblMostProfitableProductsRowChangeEvent(CType(e.Row,tblMostProfitableProductsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' The row is already marked Deleted when this runs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblMostProfitableProductsRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblMostProfitableProductsRowDeleted(Me, New tblMostProfitableProductsRowChangeEvent(CType(e.Row,tblMostProfitableProductsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised while the row's values are still readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblMostProfitableProductsRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblMostProfitableProductsRowDeleting(Me, New tblMostProfitableProductsRowChangeEvent(CType(e.Row,tblMostProfitableProductsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row outright rather than leaving it marked Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblMostProfitableProductsRow(ByVal row As tblMostProfitableProductsRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' The XML schema provider for this table; it is identical to the one above except for the
        ''' fixed tableTypeName.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A new DataSets instance is created on every call only to obtain its schema and
            ' namespace.
            Dim ds As DataSets = New DataSets()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Unbounded leading XML Schema elements with lax validation.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' Exactly one required diffgram element follows.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' Must equal the class name for XML round-tripping to find this type.
            attribute2.FixedValue = "tblMostProfitableProductsDataTable"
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
    Partial Public Class tblMostProfitableOffersDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Column field bound by InitClass or InitVars; it stays Nothing until one of them runs.
        ''' </summary>
        Private columnName As Global.System.Data.DataColumn
        
        Private columnQty As Global.System.Data.DataColumn
        
        Private columnIncome As Global.System.Data.DataColumn
        
        Private columnCost As Global.System.Data.DataColumn
        
        Private columnProfit As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates an empty tblMostProfitableOffers table with the same five-column layout as the
        ''' products table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblMostProfitableOffers"
            ' Defers the base initialization checks until InitClass has added every column.
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies the source table's name, Prefix and MinimumCapacity, and copies CaseSensitive,
        ''' Locale and Namespace only where they override the source's DataSet. The source must
        ''' belong to a DataSet.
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
        ''' Columns come from the serialized data; InitVars then binds the fields by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        ''' <summary>
        ''' The Long quantity column, the only numeric one in this table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IncomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCost
            End Get
        End Property
        
        ''' <summary>
        ''' Profit is held as text, so any arithmetic on it has to parse the string first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProfitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfit
            End Get
        End Property
        
        ''' <summary>
        ''' Same value as Rows.Count, and hidden from property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The typed cast holds only because rows are created through the typed row factory.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblMostProfitableOffersRow
            Get
                Return CType(Me.Rows(index),tblMostProfitableOffersRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed pre-change notification, meant to fire after the base RowChanging handlers, with
        ''' the row already cast.
        ''' </summary>
        Public Event tblMostProfitableOffersRowChanging As tblMostProfitableOffersRowChangeEventHandler
        
    End Class
    
End Class
