Partial Public Class DataSets
    Inherits DataSet
    
    Partial Public Class tblWeeklyHoursDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Passes the change to the base DataTable first, so handlers of the standard RowChanged
        ''' event run before handlers of the typed tblWeeklyHoursRowChanged event. The CType cast
        ''' assumes every row in this table is a tblWeeklyHoursRow; any other row type would make it
        ''' throw InvalidCastException.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblWeeklyHoursRowChanged(Me, New tblWeeklyHoursRowChangeEvent(CType(e.Row,tblWeeklyHoursRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Runs before a row change is committed. An exception thrown by a handler of either the
        ''' base event or the typed event aborts the row operation.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblWeeklyHoursRowChanging(Me, New tblWeeklyHoursRowChangeEvent(CType(e.Row,tblWeeklyHoursRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised after deletion, when the row's state is Deleted. Handlers can no longer read the
        ''' row's current field values, so they should rely on e.Action or read the original
        ''' version.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblWeeklyHoursRowDeleted(Me, New tblWeeklyHoursRowChangeEvent(CType(e.Row,tblWeeklyHoursRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised while the row is still readable, so this is the place for handlers that need the
        ''' values of the row being deleted.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblWeeklyHoursRowDeleting(Me, New tblWeeklyHoursRowChangeEvent(CType(e.Row,tblWeeklyHoursRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection outright instead of marking it Deleted.
        ''' Later GetChanges, AcceptChanges or RejectChanges calls therefore never see it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblWeeklyHoursRow(ByVal row As tblWeeklyHoursRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' XML schema provider for this table type. It adds the whole DataSets schema to xs, so the
        ''' type names referenced by the attributes resolve. It then returns a complex type whose
        ''' content is an optional inline XSD followed by a diffgram. Each call builds a new
        ''' DataSets instance just to read its schema and Namespace.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSets = New DataSets()
            ' Without the DataSets schema in the set, a consumer of the returned type could not
            ' resolve the table's row and column definitions.
            xs.Add(ds.GetSchemaSerializable)
            ' First wildcard: any number of elements from the XSD namespace, including none, to
            ' carry an inline schema. Decimal.MaxValue is how XmlSchemaAny expresses an unbounded
            ' MaxOccurs. Lax means these elements are validated only when a matching schema is
            ' known.
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' Second wildcard: MaxOccurs stays at its default of 1, so together with MinOccurs 1
            ' exactly one diffgram element must follow the optional schema.
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' A fixed value means a serialized namespace attribute must equal the DataSets
            ' namespace exactly.
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            ' Fixed to the class name, so it must be changed along with the class if the table
            ' type is ever renamed.
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblWeeklyHoursDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblWeeklyHoursImageDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached reference to the "Image" column. InitClass sets it on a new table, and InitVars
        ''' sets it on a clone or a deserialized table. It stays Nothing until one of them runs.
        ''' </summary>
        Private columnImage As DataColumn
        
        ''' <summary>
        ''' Default constructor. BeginInit and EndInit bracket InitClass so that adding the column
        ''' is treated as part of table initialization.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblWeeklyHoursImage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only table-level settings from another table, not its columns or rows, and runs
        ''' neither InitClass nor InitVars, so columnImage stays Nothing. table.DataSet must not be
        ''' Nothing, or the comparison on the next lines fails.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source table overrides
            ' its DataSet's value. Otherwise this table keeps inheriting them from whatever
            ' DataSet it joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by culture name. For example, a table set to de-DE inside an
            ' en-US DataSet gets de-DE copied, and a table left at en-US does not.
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
        ''' Deserialization constructor. The base constructor restores the columns from info, and
        ''' InitVars then rebinds columnImage to the restored "Image" column by name.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ImageColumn() As DataColumn
            Get
                Return Me.columnImage
            End Get
        End Property
        
        ''' <summary>
        ''' Same as Rows.Count. Browsable(false) keeps it out of property grids.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Zero-based typed access. An invalid index fails in Rows(index), and the cast relies on
        ''' NewRowFromBuilder having produced every row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblWeeklyHoursImageRow
            Get
                Return CType(Me.Rows(index),tblWeeklyHoursImageRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These four typed events are raised by the On* overrides below, always after the
        ''' corresponding base DataTable event.
        ''' </summary>
        Public Event tblWeeklyHoursImageRowChanging As tblWeeklyHoursImageRowChangeEventHandler
        
        Public Event tblWeeklyHoursImageRowChanged As tblWeeklyHoursImageRowChangeEventHandler
        
        Public Event tblWeeklyHoursImageRowDeleting As tblWeeklyHoursImageRowChangeEventHandler
        
        Public Event tblWeeklyHoursImageRowDeleted As tblWeeklyHoursImageRowChangeEventHandler
        
        ''' <summary>
        ''' The row must have been created by this table, for example with
        ''' NewtblWeeklyHoursImageRow, and must not already be in a table. Rows.Add throws
        ''' otherwise.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblWeeklyHoursImageRow(ByVal row As tblWeeklyHoursImageRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one call. NewRow goes through NewRowFromBuilder, so the
        ''' cast to the typed row holds.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblWeeklyHoursImageRow(ByVal Image() As Byte) As tblWeeklyHoursImageRow
            Dim rowtblWeeklyHoursImageRow As tblWeeklyHoursImageRow = CType(Me.NewRow,tblWeeklyHoursImageRow)
            ' ItemArray fills columns by position. With a single column, the array's only element
            ' goes into Image. For example, a 2048-byte array becomes that row's Image value.
            Dim columnValuesArray() As Object = New Object() {Image}
            rowtblWeeklyHoursImageRow.ItemArray = columnValuesArray
            ' Adding the row is what raises the Changing and Changed events with the Add action;
            ' setting ItemArray on the detached row beforehand raises none of the typed events.
            Me.Rows.Add(rowtblWeeklyHoursImageRow)
            Return rowtblWeeklyHoursImageRow
        End Function
        
        ''' <summary>
        ''' Enumerates Rows, so For Each over the table yields DataRow objects that callers cast to
        ''' tblWeeklyHoursImageRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' MyBase.Clone creates the copy through CreateInstance, which makes the cast valid.
        ''' InitVars then points columnImage at the clone's own "Image" column rather than leaving
        ''' it on the source table's column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As DataTable
            Dim cln As tblWeeklyHoursImageDataTable = CType(MyBase.Clone,tblWeeklyHoursImageDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Base Clone and Copy operations use this, so copies keep this typed class instead of
        ''' becoming a plain DataTable.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As DataTable
            Return New tblWeeklyHoursImageDataTable()
        End Function
        
        ''' <summary>
        ''' The DataColumnCollection string indexer returns Nothing when no column has that name, so
        ''' a table without "Image" leaves columnImage as Nothing instead of throwing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnImage = MyBase.Columns("Image")
        End Sub
        
        ''' <summary>
        ''' Called only from the default constructor. The column holds byte arrays, has no
        ''' expression, and maps to a child XML element.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnImage = New DataColumn("Image", GetType(System.Byte()), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImage)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row. It is not in the table until passed to
        ''' AddtblWeeklyHoursImageRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblWeeklyHoursImageRow() As tblWeeklyHoursImageRow
            Return CType(Me.NewRow,tblWeeklyHoursImageRow)
        End Function
        
        ''' <summary>
        ''' Every NewRow call on this table produces a tblWeeklyHoursImageRow here, which is what
        ''' makes the typed casts in this class succeed.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New tblWeeklyHoursImageRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base DataTable which row class it holds, for example when it builds arrays of
        ''' rows.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(tblWeeklyHoursImageRow)
        End Function
        
        ''' <summary>
        ''' Same ordering as the other tables: base handlers first, then the typed event, with the
        ''' row cast to tblWeeklyHoursImageRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblWeeklyHoursImageRowChanged(Me, New tblWeeklyHoursImageRowChangeEvent(CType(e.Row,tblWeeklyHoursImageRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblWeeklyHoursImageRowChanging(Me, New tblWeeklyHoursImageRowChangeEvent(CType(e.Row,tblWeeklyHoursImageRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' After deletion, handlers can no longer read the row's current Image value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblWeeklyHoursImageRowDeleted(Me, New tblWeeklyHoursImageRowChangeEvent(CType(e.Row,tblWeeklyHoursImageRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Handlers still see the row's Image bytes here, before the delete takes effect.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblWeeklyHoursImageRowDeleting(Me, New tblWeeklyHoursImageRowChangeEvent(CType(e.Row,tblWeeklyHoursImageRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Removes the row outright, so no Deleted row is left for change tracking.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblWeeklyHoursImageRow(ByVal row As tblWeeklyHoursImageRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Same schema shape as the weekly hours table's, differing only in the fixed
        ''' tableTypeName.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSets = New DataSets()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' Must match this class's name.
            attribute2.FixedValue = "tblWeeklyHoursImageDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblTotalUsersDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Bound to the "UserGroupName" column by InitClass or InitVars, and Nothing before either
        ''' runs.
        ''' </summary>
        Private columnUserGroupName As DataColumn
        
        ''' <summary>
        ''' Bound to the "Total" column by InitClass or InitVars, and Nothing before either runs.
        ''' </summary>
        Private columnTotal As DataColumn
        
        ''' <summary>
        ''' Default constructor. It names the table and creates both columns inside BeginInit and
        ''' EndInit.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblTotalUsers"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only table-level settings from another table, never its columns or rows, and
        ''' leaves both column fields Nothing. table.DataSet must not be Nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Settings are copied only where the source table differs from its DataSet, so
            ' matching values keep being inherited.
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
        ''' After the base constructor restores the columns from info, InitVars rebinds both column
        ''' fields by name.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserGroupNameColumn() As DataColumn
            Get
                Return Me.columnUserGroupName
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalColumn() As DataColumn
            Get
                Return Me.columnTotal
            End Get
        End Property
        
        ''' <summary>
        ''' Same as Rows.Count, hidden from property grids.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Zero-based typed access. An invalid index fails in Rows(index).
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblTotalUsersRow
            Get
                Return CType(Me.Rows(index),tblTotalUsersRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised by the On* overrides below, always after the corresponding base DataTable event.
        ''' </summary>
        Public Event tblTotalUsersRowChanging As tblTotalUsersRowChangeEventHandler
        
        Public Event tblTotalUsersRowChanged As tblTotalUsersRowChangeEventHandler
        
        Public Event tblTotalUsersRowDeleting As tblTotalUsersRowChangeEventHandler
        
        Public Event tblTotalUsersRowDeleted As tblTotalUsersRowChangeEventHandler
        
        ''' <summary>
        ''' The row must come from this table's NewRow and must not already belong to a table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblTotalUsersRow(ByVal row As tblTotalUsersRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The parameter order must match the column order from InitClass. For example, ("Sales",
        ''' 42) puts "Sales" at index 0 as UserGroupName and 42L at index 1 as Total. Reordering the
        ''' columns would swap the values or make the type conversion fail.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblTotalUsersRow(ByVal UserGroupName As String, ByVal Total As Long) As tblTotalUsersRow
            Dim rowtblTotalUsersRow As tblTotalUsersRow = CType(Me.NewRow,tblTotalUsersRow)
            Dim columnValuesArray() As Object = New Object() {UserGroupName, Total}
            rowtblTotalUsersRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblTotalUsersRow)
            Return rowtblTotalUsersRow
        End Function
        
        ''' <summary>
        ''' For Each over the table yields DataRow objects to be cast to tblTotalUsersRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' InitVars runs on the copy so that both column fields refer to the clone's columns and
        ''' not to the source table's.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As DataTable
            Dim cln As tblTotalUsersDataTable = CType(MyBase.Clone,tblTotalUsersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets the base Clone and Copy build an instance of this class, which makes the cast in
        ''' Clone valid.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As DataTable
            Return New tblTotalUsersDataTable()
        End Function
        
        ''' <summary>
        ''' Missing columns leave the matching field Nothing, because the name indexer returns
        ''' Nothing instead of throwing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnUserGroupName = MyBase.Columns("UserGroupName")
            Me.columnTotal = MyBase.Columns("Total")
        End Sub
        
        ''' <summary>
        ''' Column order here fixes the ItemArray positions used by AddtblTotalUsersRow. Total is
        ''' Int64 to match that method's Long parameter.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnUserGroupName = New DataColumn("UserGroupName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserGroupName)
            Me.columnTotal = New DataColumn("Total", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row that must still be added to the table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblTotalUsersRow() As tblTotalUsersRow
            Return CType(Me.NewRow,tblTotalUsersRow)
        End Function
        
        ''' <summary>
        ''' Makes every NewRow on this table a tblTotalUsersRow, so the typed casts in this class
        ''' hold.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New tblTotalUsersRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(tblTotalUsersRow)
        End Function
        
        ''' <summary>
        ''' Base handlers run first, then the typed event, with the row cast to tblTotalUsersRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblTotalUsersRowChanged(Me, New tblTotalUsersRowChangeEvent(CType(e.Row,tblTotalUsersRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblTotalUsersRowChanging(Me, New tblTotalUsersRowChangeEvent(CType(e.Row,tblTotalUsersRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' After deletion, handlers cannot read the row's current UserGroupName or Total.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblTotalUsersRowDeleted(Me, New tblTotalUsersRowChangeEvent(CType(e.Row,tblTotalUsersRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Handlers can still read UserGroupName and Total here, before the delete takes effect.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblTotalUsersRowDeleting(Me, New tblTotalUsersRowChangeEvent(CType(e.Row,tblTotalUsersRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Removes the row outright instead of marking it Deleted, so change tracking loses it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblTotalUsersRow(ByVal row As tblTotalUsersRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Same schema shape as the other two tables. Only the fixed tableTypeName differs.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSets = New DataSets()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' Must match this class's name.
            attribute2.FixedValue = "tblTotalUsersDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
        
        Private Sub tblTotalUsersDataTable_ColumnChanging(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.TotalColumn.ColumnName) Then
                
            End If

        End Sub
        
    End Class
    
End Class
