' Defines two typed tables for the DataSets class: one for financial-report lines, with group,
' subgroup, name, quantity, three tax amounts, a total and a subgroup-display flag, and one for
' transaction-history lines, with date, time, username, product, quantity, three taxes and a total
' amount. Each table builds its columns in InitClass when created fresh and keeps a private field
' for each column. InitVars re-points those fields by column name after Clone or deserialization.
' Typed row construction goes through NewRowFromBuilder, so every row in a table is of its typed
' row class. Row events from the base DataTable are forwarded as typed events only when a handler
' is attached.
Option Strict Off
Option Explicit On

Partial Public Class DataSets
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class tblFinancialReportDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Column fields are filled by InitClass on fresh construction and by InitVars after
        ''' cloning or deserializing; the typed Column properties below only return them, so they
        ''' are Nothing until one of those two has run.
        ''' </summary>
        Private columnGroupName As Global.System.Data.DataColumn
        
        Private columnSubGroupName As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnQTY As Global.System.Data.DataColumn
        
        Private columnTax1 As Global.System.Data.DataColumn
        
        Private columnTax2 As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The field and property use the member name TaX3, but the underlying column is named
        ''' "Tax3"; lookups by column name must use "Tax3".
        ''' </summary>
        Private columnTaX3 As Global.System.Data.DataColumn
        
        Private columnTotal As Global.System.Data.DataColumn
        
        Private columnDisplaySubGroups As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' The table name is set before InitClass so the columns are created on an already
            ' named table, and BeginInit/EndInit wrap column creation so initialization completes
            ' as one batch.
            Me.TableName = "tblFinancialReport"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Case sensitivity, locale and namespace are copied only when they differ from the
            ' source table's DataSet, so values the source merely inherited stay inherited here.
            ' The source table must belong to a DataSet, since table.DataSet is read
            ' unconditionally.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied every time, with no comparison against the
            ' DataSet.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores columns and rows from the serialized data. InitClass
            ' is not run here, so InitVars must bind the fields to the restored columns by name or
            ' every typed Column property would return Nothing.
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
        Public ReadOnly Property SubGroupNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubGroupName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QTYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tax1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tax2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaX3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaX3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DisplaySubGroupsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisplaySubGroups
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows marked Deleted that have not yet been accepted, so this
                ' count can exceed the number of live rows.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As tblFinancialReportRow
            Get
                ' The cast always succeeds because NewRowFromBuilder only produces
                ' tblFinancialReportRow instances. An index outside 0 to Count-1 throws from the
                ' Rows collection.
                Return CType(Me.Rows(index),tblFinancialReportRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised from the OnRow* overrides below, after the base class
        ''' has raised its untyped event for the same change.
        ''' </summary>
        Public Event tblFinancialReportRowChanging As tblFinancialReportRowChangeEventHandler
        
        Public Event tblFinancialReportRowChanged As tblFinancialReportRowChangeEventHandler
        
        Public Event tblFinancialReportRowDeleting As tblFinancialReportRowChangeEventHandler
        
        Public Event tblFinancialReportRowDeleted As tblFinancialReportRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblFinancialReportRow(ByVal row As tblFinancialReportRow)
            ' The row should come from NewtblFinancialReportRow on this table. Adding a row that
            ' already belongs to another table throws, and a row whose Name is DBNull is refused
            ' because Name disallows nulls.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblFinancialReportRow(ByVal GroupName As String, ByVal SubGroupName As String, ByVal Name As String, ByVal QTY As String, ByVal Tax1 As Double, ByVal Tax2 As Double, ByVal TaX3 As Double, ByVal Total As Double, ByVal DisplaySubGroups As Boolean) As tblFinancialReportRow
            Dim rowtblFinancialReportRow As tblFinancialReportRow = CType(Me.NewRow,tblFinancialReportRow)
            ' Example: ("Drinks", "Soft", "Cola", "3", 0.5, 0, 0, 3.5, True) fills GroupName
            ' through DisplaySubGroups at positions 0 to 8, giving Tax1 = 0.5, Total = 3.5 and
            ' DisplaySubGroups = True.
            Dim columnValuesArray() As Object = New Object() {GroupName, SubGroupName, Name, QTY, Tax1, Tax2, TaX3, Total, DisplaySubGroups}
            ' Values are set while the row is still detached, so column type conversion errors
            ' surface here, before anything is added to the table.
            rowtblFinancialReportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblFinancialReportRow)
            Return rowtblFinancialReportRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Enumerates untyped DataRow objects, including rows marked Deleted; callers cast each
            ' item to tblFinancialReportRow.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone builds the new table through CreateInstance and copies this table's
            ' column schema into it. InitVars then re-points the clone's fields to the clone's own
            ' columns; without this call, they could refer to columns the clone does not hold.
            Dim cln As tblFinancialReportDataTable = CType(MyBase.Clone,tblFinancialReportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Returning the typed class makes base operations such as Clone and Copy produce
            ' tblFinancialReportDataTable instead of a plain DataTable.
            Return New tblFinancialReportDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Each lookup is by exact column name. A column absent from the current schema leaves
            ' its field Nothing rather than throwing.
            Me.columnGroupName = MyBase.Columns("GroupName")
            Me.columnSubGroupName = MyBase.Columns("SubGroupName")
            Me.columnName = MyBase.Columns("Name")
            Me.columnQTY = MyBase.Columns("QTY")
            Me.columnTax1 = MyBase.Columns("Tax1")
            Me.columnTax2 = MyBase.Columns("Tax2")
            Me.columnTaX3 = MyBase.Columns("Tax3")
            Me.columnTotal = MyBase.Columns("Total")
            Me.columnDisplaySubGroups = MyBase.Columns("DisplaySubGroups")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Columns are added in the order that AddtblFinancialReportRow's values array assumes:
            ' GroupName, SubGroupName, Name, QTY, Tax1, Tax2, Tax3, Total, DisplaySubGroups.
            ' Reordering these lines would shift every value passed to that method.
            Me.columnGroupName = New Global.System.Data.DataColumn("GroupName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupName)
            Me.columnSubGroupName = New Global.System.Data.DataColumn("SubGroupName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubGroupName)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnQTY = New Global.System.Data.DataColumn("QTY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY)
            Me.columnTax1 = New Global.System.Data.DataColumn("Tax1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax1)
            Me.columnTax2 = New Global.System.Data.DataColumn("Tax2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax2)
            Me.columnTaX3 = New Global.System.Data.DataColumn("Tax3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            ' These extended properties record that the "Tax3" column maps to the members TaX3,
            ' TaX3Column and columnTaX3, keeping the differing capitalization attached to the
            ' schema itself.
            Me.columnTaX3.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "TaX3")
            Me.columnTaX3.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "TaX3Column")
            Me.columnTaX3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnTaX3")
            Me.columnTaX3.ExtendedProperties.Add("Generator_UserColumnName", "Tax3")
            MyBase.Columns.Add(Me.columnTaX3)
            Me.columnTotal = New Global.System.Data.DataColumn("Total", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal)
            Me.columnDisplaySubGroups = New Global.System.Data.DataColumn("DisplaySubGroups", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisplaySubGroups)
            ' Name is the only column in this table that rejects DBNull; every other column
            ' accepts missing values.
            Me.columnName.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblFinancialReportRow() As tblFinancialReportRow
            ' NewRow returns a detached row of the typed class, created through NewRowFromBuilder.
            ' It has the table's schema but is not in Rows until one of the Add methods is called.
            Return CType(Me.NewRow,tblFinancialReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' The base DataTable calls this for every row it creates, including rows loaded or
            ' merged in, which is what guarantees the typed casts elsewhere in this class.
            Return New tblFinancialReportRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Reporting the typed row class lets the base class allocate typed row arrays, for
            ' example in Select results.
            Return GetType(tblFinancialReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so untyped RowChanged subscribers see the change before
            ' typed ones. The typed event is raised only when its hidden backing delegate has a
            ' handler, which avoids creating an event object nobody would receive.
            MyBase.OnRowChanged(e)
            If (Not (Me.tblFinancialReportRowChangedEvent) Is Nothing) Then
                RaiseEvent tblFinancialReportRowChanged(Me, New tblFinancialReportRowChangeEvent(CType(e.Row,tblFinancialReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Changing handlers run before the change is committed, so an exception thrown by a
            ' typed handler here can abort the pending change.
            MyBase.OnRowChanging(e)
            If (Not (Me.tblFinancialReportRowChangingEvent) Is Nothing) Then
                RaiseEvent tblFinancialReportRowChanging(Me, New tblFinancialReportRowChangeEvent(CType(e.Row,tblFinancialReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' By the time Deleted fires, the row is in the Deleted state and most of its current
            ' values can no longer be read, although the typed wrapper is still built around it.
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblFinancialReportRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblFinancialReportRowDeleted(Me, New tblFinancialReportRowChangeEvent(CType(e.Row,tblFinancialReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Deleting fires while the row's values are still readable, making this the place for
            ' typed handlers to inspect a row before it is marked Deleted.
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblFinancialReportRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblFinancialReportRowDeleting(Me, New tblFinancialReportRowChangeEvent(CType(e.Row,tblFinancialReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblFinancialReportRow(ByVal row As tblFinancialReportRow)
            ' Rows.Remove takes the row out of the table completely, as if it were deleted and the
            ' deletion accepted at once. No pending deletion is left for a later save to send.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DataSets = New DataSets
            ' A throwaway DataSets instance provides both the serializable schema added to xs and
            ' the namespace value fixed on the "namespace" attribute below.
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaAny expresses an unbounded maxOccurs, so the schema
            ' part may repeat any number of times.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 with the default MaxOccurs of 1 requires exactly one diffgram element,
            ' which carries the row data with its change state.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            ' The fixed tableTypeName lets a reader of the schema identify which typed table class
            ' the XML belongs to.
            attribute2.FixedValue = "tblFinancialReportDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
        
        Private Sub tblFinancialReportDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.GroupNameColumn.ColumnName) Then
            End If
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblTransactionHistoryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' As in the report table, these fields are set by InitClass or rebound by InitVars, and
        ''' the typed Column properties only return them.
        ''' </summary>
        Private columnDate As Global.System.Data.DataColumn
        
        Private columnTime As Global.System.Data.DataColumn
        
        Private columnUsername As Global.System.Data.DataColumn
        
        Private columnProduct As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' QTY is an Integer column here, so the value-based Add overload takes an Integer, unlike
        ''' the String QTY of the financial report table.
        ''' </summary>
        Private columnQTY As Global.System.Data.DataColumn
        
        Private columnTax1 As Global.System.Data.DataColumn
        
        Private columnTax2 As Global.System.Data.DataColumn
        
        Private columnTax3 As Global.System.Data.DataColumn
        
        Private columnTotalAmount As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' Mirrors the report table's constructor: the name is set first, then the columns are
            ' built inside BeginInit/EndInit.
            Me.TableName = "tblTransactionHistory"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Only settings that differ from the source table's DataSet are copied, and the source
            ' must belong to a DataSet, because table.DataSet is read without a check.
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
            ' The base constructor restores the schema and data; InitVars then binds the column
            ' fields by name, since InitClass does not run on this path.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsername
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProductColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProduct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QTYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tax1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tax2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tax3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Includes rows marked Deleted until their deletion is accepted.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As tblTransactionHistoryRow
            Get
                ' The cast is always valid because NewRowFromBuilder only creates
                ' tblTransactionHistoryRow objects; an index out of range throws from Rows.
                Return CType(Me.Rows(index),tblTransactionHistoryRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These typed events are raised by the OnRow* overrides after the base untyped events, and
        ''' only when a handler is attached.
        ''' </summary>
        Public Event tblTransactionHistoryRowChanging As tblTransactionHistoryRowChangeEventHandler
        
        Public Event tblTransactionHistoryRowChanged As tblTransactionHistoryRowChangeEventHandler
        
        Public Event tblTransactionHistoryRowDeleting As tblTransactionHistoryRowChangeEventHandler
        
        Public Event tblTransactionHistoryRowDeleted As tblTransactionHistoryRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblTransactionHistoryRow(ByVal row As tblTransactionHistoryRow)
            ' The row must not already belong to another table. Unlike the report table, no column
            ' here rejects DBNull, so a row with every value missing is still accepted.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblTransactionHistoryRow(ByVal _Date As String, ByVal Time As String, ByVal Username As String, ByVal Product As String, ByVal QTY As Integer, ByVal Tax1 As Double, ByVal Tax2 As Double, ByVal Tax3 As Double, ByVal TotalAmount As Double) As tblTransactionHistoryRow
            Dim rowtblTransactionHistoryRow As tblTransactionHistoryRow = CType(Me.NewRow,tblTransactionHistoryRow)
            ' Example: ("01/02", "10:15", "clerk", "Tea", 2, 0.2, 0, 0, 4.2) puts 2 in QTY at
            ' position 4 and 4.2 in TotalAmount at position 8. Date and Time are stored as text,
            ' not DateTime.
            Dim columnValuesArray() As Object = New Object() {_Date, Time, Username, Product, QTY, Tax1, Tax2, Tax3, TotalAmount}
            ' Setting ItemArray on the detached row converts each value to its column type, so a
            ' bad value fails here before the row enters Rows.
            rowtblTransactionHistoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblTransactionHistoryRow)
            Return rowtblTransactionHistoryRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Yields untyped DataRow items, including rows marked Deleted; callers cast to
            ' tblTransactionHistoryRow.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema into an instance made by CreateInstance. InitVars
            ' then binds the clone's fields to its own columns, so its typed Column properties
            ' refer to the clone's columns and not to this table's.
            Dim cln As tblTransactionHistoryDataTable = CType(MyBase.Clone,tblTransactionHistoryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Ensures base operations that create a sibling table, such as Clone, produce the
            ' typed class.
            Return New tblTransactionHistoryDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Lookup is by column name, so the "Date" column is found here even though its row
            ' property is _Date. A missing name leaves the field Nothing.
            Me.columnDate = MyBase.Columns("Date")
            Me.columnTime = MyBase.Columns("Time")
            Me.columnUsername = MyBase.Columns("Username")
            Me.columnProduct = MyBase.Columns("Product")
            Me.columnQTY = MyBase.Columns("QTY")
            Me.columnTax1 = MyBase.Columns("Tax1")
            Me.columnTax2 = MyBase.Columns("Tax2")
            Me.columnTax3 = MyBase.Columns("Tax3")
            Me.columnTotalAmount = MyBase.Columns("TotalAmount")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDate = New Global.System.Data.DataColumn("Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            ' These extended properties record that the "Date" column's row property is named
            ' _Date, since Date cannot be used as a member name in Visual Basic.
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_Date")
            Me.columnDate.ExtendedProperties.Add("Generator_UserColumnName", "Date")
            MyBase.Columns.Add(Me.columnDate)
            Me.columnTime = New Global.System.Data.DataColumn("Time", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTime)
            Me.columnUsername = New Global.System.Data.DataColumn("Username", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsername)
            Me.columnProduct = New Global.System.Data.DataColumn("Product", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduct)
            ' The columns are added in the order that AddtblTransactionHistoryRow's values array
            ' assumes; moving any line here would misplace values passed positionally.
            Me.columnQTY = New Global.System.Data.DataColumn("QTY", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY)
            Me.columnTax1 = New Global.System.Data.DataColumn("Tax1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax1)
            Me.columnTax2 = New Global.System.Data.DataColumn("Tax2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax2)
            Me.columnTax3 = New Global.System.Data.DataColumn("Tax3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax3)
            Me.columnTotalAmount = New Global.System.Data.DataColumn("TotalAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            ' No column in this table sets AllowDBNull to false, so every field may be left
            ' DBNull.
            MyBase.Columns.Add(Me.columnTotalAmount)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblTransactionHistoryRow() As tblTransactionHistoryRow
            ' Returns a detached typed row that is not in Rows until it is passed to
            ' AddtblTransactionHistoryRow.
            Return CType(Me.NewRow,tblTransactionHistoryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Called by the base table for every row it creates, which is why every row in this
            ' table is a tblTransactionHistoryRow.
            Return New tblTransactionHistoryRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Lets the base class create arrays of the typed row class, for example in Select
            ' results.
            Return GetType(tblTransactionHistoryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Untyped RowChanged handlers run first. The typed event fires only when its hidden
            ' backing delegate is not Nothing.
            MyBase.OnRowChanged(e)
            If (Not (Me.tblTransactionHistoryRowChangedEvent) Is Nothing) Then
                RaiseEvent tblTransactionHistoryRowChanged(Me, New tblTransactionHistoryRowChangeEvent(CType(e.Row,tblTransactionHistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Runs before the change is applied, so an exception from a typed handler can stop the
            ' pending change.
            MyBase.OnRowChanging(e)
            If (Not (Me.tblTransactionHistoryRowChangingEvent) Is Nothing) Then
                RaiseEvent tblTransactionHistoryRowChanging(Me, New tblTransactionHistoryRowChangeEvent(CType(e.Row,tblTransactionHistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row is already marked Deleted when this fires, so most of its current values can
            ' no longer be read by typed handlers.
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblTransactionHistoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblTransactionHistoryRowDeleted(Me, New tblTransactionHistoryRowChangeEvent(CType(e.Row,tblTransactionHistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires while the row is still intact, so typed handlers can still read its values
            ' here.
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblTransactionHistoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblTransactionHistoryRowDeleting(Me, New tblTransactionHistoryRowChangeEvent(CType(e.Row,tblTransactionHistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblTransactionHistoryRow(ByVal row As tblTransactionHistoryRow)
            ' Removes the row outright rather than marking it Deleted, so a later save has no
            ' deletion to send for it.
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
