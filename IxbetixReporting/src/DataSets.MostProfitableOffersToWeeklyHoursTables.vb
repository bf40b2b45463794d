Imports System.Runtime.Serialization
Imports System.Xml


Partial Public Class DataSets
    Inherits System.Data.DataSet
    
    Partial Public Class tblMostProfitableOffersDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Raised from OnRowChanged after the base RowChanged event. It carries the row already
        ''' cast to tblMostProfitableOffersRow, together with the DataRowAction that caused the
        ''' change.
        ''' </summary>
        Public Event tblMostProfitableOffersRowChanged As tblMostProfitableOffersRowChangeEventHandler
        
        ''' <summary>
        ''' Raised before a row is deleted, while its current values can still be read. The Deleted
        ''' event comes afterwards, once the row has left that state.
        ''' </summary>
        Public Event tblMostProfitableOffersRowDeleting As tblMostProfitableOffersRowChangeEventHandler
        
        Public Event tblMostProfitableOffersRowDeleted As tblMostProfitableOffersRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblMostProfitableOffersRow(ByVal row As tblMostProfitableOffersRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblMostProfitableOffersRow(ByVal Name As String, ByVal Qty As Long, ByVal Income As String, ByVal Cost As String, ByVal Profit As String) As tblMostProfitableOffersRow
            ' NewRow goes through NewRowFromBuilder, so this cast always yields the typed row. The
            ' row stays detached until Rows.Add below.
            Dim rowtblMostProfitableOffersRow As tblMostProfitableOffersRow = CType(Me.NewRow,tblMostProfitableOffersRow)
            ' Values are matched to columns by position, in the order InitClass added them: Name,
            ' Qty, Income, Cost, Profit. For example ("Offer A", 3, "30.00", "12.00", "18.00")
            ' puts 3 into Qty and "18.00" into Profit. An array longer than the column count
            ' throws.
            rowtblMostProfitableOffersRow.ItemArray = New Object() {Name, Qty, Income, Cost, Profit}
            Me.Rows.Add(rowtblMostProfitableOffersRow)
            Return rowtblMostProfitableOffersRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Hands back the row collection's own enumerator, so For Each yields rows in
            ' collection order typed as DataRow. Callers cast each item to
            ' tblMostProfitableOffersRow.
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            ' MyBase.Clone builds the copy through CreateInstance and carries over the schema but
            ' no rows. InitVars then looks the columns up again, so the copy's column fields point
            ' at its own columns rather than at this table's.
            Dim cln As tblMostProfitableOffersDataTable = CType(MyBase.Clone,tblMostProfitableOffersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' The base table calls this whenever it needs a fresh instance, as during Clone, so
            ' copies keep this typed class.
            Return New tblMostProfitableOffersDataTable
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Lookup is by column name. If no column of that name exists, the indexer returns
            ' Nothing and the field stays Nothing, so renaming a column in InitClass needs the
            ' same change here.
            Me.columnName = MyBase.Columns("Name")
            Me.columnQty = MyBase.Columns("Qty")
            Me.columnIncome = MyBase.Columns("Income")
            Me.columnCost = MyBase.Columns("Cost")
            Me.columnProfit = MyBase.Columns("Profit")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' The order in which columns are created here is the order the ItemArray in the Add
            ' overload relies on. MappingType.Element writes each value as a child element when
            ' the table is saved as XML, and Nothing gives the column no expression.
            Me.columnName = New System.Data.DataColumn("Name", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnQty = New System.Data.DataColumn("Qty", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty)
            Me.columnIncome = New System.Data.DataColumn("Income", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncome)
            Me.columnCost = New System.Data.DataColumn("Cost", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCost)
            Me.columnProfit = New System.Data.DataColumn("Profit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfit)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblMostProfitableOffersRow() As tblMostProfitableOffersRow
            ' Returns a detached row holding default values. Its fields must be set and the row
            ' passed to AddtblMostProfitableOffersRow, otherwise it never appears in Rows.
            Return CType(Me.NewRow,tblMostProfitableOffersRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' This override makes every NewRow call on the table return a
            ' tblMostProfitableOffersRow, which the CType casts throughout this class depend on.
            Return New tblMostProfitableOffersRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            ' Tells the base table which row class it holds, so row arrays it builds are typed to
            ' match.
            Return GetType(tblMostProfitableOffersRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The base call comes first, so plain RowChanged handlers run before the typed event.
            ' The check on the event's backing field skips building the wrapper object when no
            ' handler is attached.
            MyBase.OnRowChanged(e)
            If (Not (Me.tblMostProfitableOffersRowChangedEvent) Is Nothing) Then
                RaiseEvent tblMostProfitableOffersRowChanged(Me, New tblMostProfitableOffersRowChangeEvent(CType(e.Row,tblMostProfitableOffersRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Same order for RowChanging: base handlers run first, then the typed wrapper is
            ' raised with the same row and action.
            MyBase.OnRowChanging(e)
            If (Not (Me.tblMostProfitableOffersRowChangingEvent) Is Nothing) Then
                RaiseEvent tblMostProfitableOffersRowChanging(Me, New tblMostProfitableOffersRowChangeEvent(CType(e.Row,tblMostProfitableOffersRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            ' By now the row is in the Deleted state, so a handler that reads its current column
            ' values gets a DeletedRowInaccessibleException. Only the row reference and the action
            ' are usable here.
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblMostProfitableOffersRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblMostProfitableOffersRowDeleted(Me, New tblMostProfitableOffersRowChangeEvent(CType(e.Row,tblMostProfitableOffersRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Runs before the deletion takes effect, so handlers here can still read the row's
            ' values.
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblMostProfitableOffersRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblMostProfitableOffersRowDeleting(Me, New tblMostProfitableOffersRowChangeEvent(CType(e.Row,tblMostProfitableOffersRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblMostProfitableOffersRow(ByVal row As tblMostProfitableOffersRow)
            ' Rows.Remove deletes and detaches the row at once rather than only marking it
            ' Deleted. No pending change is left for AcceptChanges or RejectChanges to act on.
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            ' Describes the table to XML serialization as a complex type whose content is an
            ' inline XSD schema followed by a diffgram, rather than as one field per column.
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence
            ' A new DataSets instance supplies both the schema added to xs and the namespace that
            ' is fixed on the attribute below.
            Dim ds As DataSets = New DataSets
            xs.Add(ds.GetSchemaSerializable)
            ' First particle: any number of elements from the XML Schema namespace, from zero to
            ' unbounded (Decimal.MaxValue), validated laxly. This is where the inline schema fits.
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' Second particle: exactly one diffgram element, since MinOccurs is 1 and MaxOccurs
            ' keeps its default of 1. This element carries the rows.
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Two fixed attributes tie the XML to this data set's namespace and to the table
            ' class. tableTypeName holds the class name as a literal string, so renaming the class
            ' requires changing it as well.
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblMostProfitableOffersDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
        
        Private Sub tblMostProfitableOffersDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.ProfitColumn.ColumnName) Then

            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblProductsNotSoldDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached Name column. Like GroupName below, it is a String column, set by InitClass in the
        ''' public constructor and by InitVars after cloning or deserialization.
        ''' </summary>
        Private columnName As Global.System.Data.DataColumn
        
        Private columnGroupName As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' The table is named before any columns exist. BeginInit and EndInit put it in
            ' initialization mode while InitClass adds the columns, deferring the base table's
            ' per-column work until EndInit.
            Me.TableName = "tblProductsNotSold"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            ' Copies only table-level settings from an existing table, not its columns or rows.
            ' table.DataSet is dereferenced, so the source table must belong to a data set or a
            ' NullReferenceException follows.
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source overrides its
            ' data set's value; otherwise this table keeps inheriting them from the data set it
            ' joins. Locales are compared by name, so "en-US" against "fr-FR" counts as different
            ' and the source locale is copied.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally. MinimumCapacity only presizes
            ' row storage and does not cap the number of rows.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores columns and rows from the serialized data. InitClass
            ' is not called here, which avoids adding the columns a second time, so InitVars binds
            ' the fields to the restored columns by name.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                ' Returns the cached field, which is Nothing if InitVars found no column called
                ' "Name".
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GroupNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows in the Deleted state until AcceptChanges removes them.
                ' Browsable(false) hides this property from designer property grids.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblProductsNotSoldRow
            Get
                ' Valid indexes run from 0 to Count - 1; any other index makes the row collection
                ' throw IndexOutOfRangeException.
                Return CType(Me.Rows(index),tblProductsNotSoldRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the base row events, raised from the overrides below only when a
        ''' handler is attached.
        ''' </summary>
        Public Event tblProductsNotSoldRowChanging As tblProductsNotSoldRowChangeEventHandler
        
        Public Event tblProductsNotSoldRowChanged As tblProductsNotSoldRowChangeEventHandler
        
        Public Event tblProductsNotSoldRowDeleting As tblProductsNotSoldRowChangeEventHandler
        
        Public Event tblProductsNotSoldRowDeleted As tblProductsNotSoldRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblProductsNotSoldRow(ByVal row As tblProductsNotSoldRow)
            ' Takes a row created by NewtblProductsNotSoldRow. A row that is already in a table is
            ' rejected by Rows.Add.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblProductsNotSoldRow(ByVal Name As String, ByVal GroupName As String) As tblProductsNotSoldRow
            ' Values are positional: ("Item", "Group") sets Name and then GroupName. An element
            ' passed as Nothing takes the column's default, which is DBNull because InitClass sets
            ' no default.
            Dim rowtblProductsNotSoldRow As tblProductsNotSoldRow = CType(Me.NewRow,tblProductsNotSoldRow)
            rowtblProductsNotSoldRow.ItemArray = New Object() {Name, GroupName}
            Me.Rows.Add(rowtblProductsNotSoldRow)
            Return rowtblProductsNotSoldRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Enumerates the underlying rows, so items arrive as DataRow and need a cast to
            ' tblProductsNotSoldRow.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' After the base copies the schema, InitVars points the clone's fields at the clone's
            ' own columns.
            Dim cln As tblProductsNotSoldDataTable = CType(MyBase.Clone,tblProductsNotSoldDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Keeps copies made by the base table of this typed class.
            Return New tblProductsNotSoldDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' The names "Name" and "GroupName" must match those in InitClass exactly, because
            ' lookup is by name and a mismatch leaves the field Nothing.
            Me.columnName = MyBase.Columns("Name")
            Me.columnGroupName = MyBase.Columns("GroupName")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' The order Name, GroupName fixed here is the order the ItemArray in the Add overload
            ' relies on.
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnGroupName = New Global.System.Data.DataColumn("GroupName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupName)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblProductsNotSoldRow() As tblProductsNotSoldRow
            Return CType(Me.NewRow,tblProductsNotSoldRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Makes NewRow produce tblProductsNotSoldRow instances, so the casts in this class
            ' hold.
            Return New tblProductsNotSoldRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblProductsNotSoldRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Base handlers run first; the typed event follows only if something is subscribed.
            MyBase.OnRowChanged(e)
            If (Not (Me.tblProductsNotSoldRowChangedEvent) Is Nothing) Then
                RaiseEvent tblProductsNotSoldRowChanged(Me, New tblProductsNotSoldRowChangeEvent(CType(e.Row,tblProductsNotSoldRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblProductsNotSoldRowChangingEvent) Is Nothing) Then
                RaiseEvent tblProductsNotSoldRowChanging(Me, New tblProductsNotSoldRowChangeEvent(CType(e.Row,tblProductsNotSoldRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Called once the row is already marked Deleted, so handlers must not read its current
            ' values.
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblProductsNotSoldRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblProductsNotSoldRowDeleted(Me, New tblProductsNotSoldRowChangeEvent(CType(e.Row,tblProductsNotSoldRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised before deletion, while the row's Name and GroupName can still be read.
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblProductsNotSoldRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblProductsNotSoldRowDeleting(Me, New tblProductsNotSoldRowChangeEvent(CType(e.Row,tblProductsNotSoldRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblProductsNotSoldRow(ByVal row As tblProductsNotSoldRow)
            ' Removes the row from the table immediately, leaving no Deleted row behind to accept
            ' or reject.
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
            ' Literal class name; it must track any rename of tblProductsNotSoldDataTable.
            attribute2.FixedValue = "tblProductsNotSoldDataTable"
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
    Partial Public Class tblWeeklyHoursDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Weekday is a String column and Hours an Int64 column, so hours are stored as whole
        ''' numbers.
        ''' </summary>
        Private columnWeekday As Global.System.Data.DataColumn
        
        Private columnHours As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' "tblWeeklyHours" is the name the table carries in XML output and in lookups by name
            ' within a data set.
            Me.TableName = "tblWeeklyHours"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' A setting is copied only when the source differs from its data set, so otherwise it
            ' is inherited from the data set this table joins.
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
            ' Columns come back from the serialized data, and InitVars reattaches the two fields
            ' to them by name.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WeekdayColumn() As Global.System.Data.DataColumn
            Get
                ' Nothing if InitVars found no column named "Weekday".
                Return Me.columnWeekday
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HoursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHours
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Includes rows that are Deleted but not yet accepted.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblWeeklyHoursRow
            Get
                ' Indexes outside 0 to Count - 1 throw IndexOutOfRangeException.
                Return CType(Me.Rows(index),tblWeeklyHoursRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Each typed event is raised only from a matching override; only RowChanged and
        ''' RowChanging overrides appear in this class, so the two deletion events are declared but
        ''' not raised here.
        ''' </summary>
        Public Event tblWeeklyHoursRowChanging As tblWeeklyHoursRowChangeEventHandler
        
        Public Event tblWeeklyHoursRowChanged As tblWeeklyHoursRowChangeEventHandler
        
        Public Event tblWeeklyHoursRowDeleting As tblWeeklyHoursRowChangeEventHandler
        
        Public Event tblWeeklyHoursRowDeleted As tblWeeklyHoursRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblWeeklyHoursRow(ByVal row As tblWeeklyHoursRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblWeeklyHoursRow(ByVal Weekday As String, ByVal Hours As Long) As tblWeeklyHoursRow
            Dim rowtblWeeklyHoursRow As tblWeeklyHoursRow = CType(Me.NewRow,tblWeeklyHoursRow)
            rowtblWeeklyHoursRow.ItemArray = New Object() {Weekday, Hours}
            Me.Rows.Add(rowtblWeeklyHoursRow)
            Return rowtblWeeklyHoursRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Items come from Rows and are typed as DataRow.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' InitVars rebinds the clone's fields to its own columns after the base copies the
            ' schema.
            Dim cln As tblWeeklyHoursDataTable = CType(MyBase.Clone,tblWeeklyHoursDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Makes base-created copies instances of this typed class.
            Return New tblWeeklyHoursDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Names must match InitClass exactly, or the fields stay Nothing.
            Me.columnWeekday = MyBase.Columns("Weekday")
            Me.columnHours = MyBase.Columns("Hours")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Weekday is text, so sorting on it is alphabetical rather than in day-of-week order.
            ' Rows keep the order in which they were added.
            Me.columnWeekday = New Global.System.Data.DataColumn("Weekday", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWeekday)
            Me.columnHours = New Global.System.Data.DataColumn("Hours", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHours)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblWeeklyHoursRow() As tblWeeklyHoursRow
            ' Returns a detached row that appears in the table only after AddtblWeeklyHoursRow.
            Return CType(Me.NewRow,tblWeeklyHoursRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Makes NewRow return tblWeeklyHoursRow, so the casts in this class always succeed.
            Return New tblWeeklyHoursRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Row arrays the base table builds are typed as tblWeeklyHoursRow.
            Return GetType(tblWeeklyHoursRow)
        End Function
        
    End Class
    
End Class
