Option Strict Off
Option Explicit On

Partial Public Class DataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblImgGameDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Supplies this table's XML schema type when XmlSerializer meets it. It first adds the
        ''' whole DataSets schema to xs. It then returns a complex type with two attributes:
        ''' namespace, fixed to the DataSets namespace, and tableTypeName, fixed to this table's
        ''' type name. A new DataSets instance is built on every call, only to read its schema and
        ''' its namespace.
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
            attribute2.FixedValue = "tblImgGameDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    ''' <summary>
    ''' Serializable works with the protected SerializationInfo constructor below. XmlSchemaProvider
    ''' makes XmlSerializer call the shared GetTypedTableSchema instead of inferring a schema from
    ''' the class members.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblLeastUsedGamesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached reference to the Name column. InitClass sets it on construction, and InitVars
        ''' sets it again after cloning or deserialization, so lookups avoid a search by column
        ''' name.
        ''' </summary>
        Private columnName As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Cached Hours column. It holds text, not a number, so hour values compare and sort as
        ''' strings: "10" sorts before "9".
        ''' </summary>
        Private columnHours As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds an empty table with its columns. The table name is set first, and InitClass runs
        ''' inside a BeginInit/EndInit pair so the column setup is treated as one initialisation.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblLeastUsedGames"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an existing table, without its columns or rows. The
        ''' table must belong to a DataSet, because table.DataSet is dereferenced with no check and
        ''' a standalone table makes this throw. CaseSensitive, Locale and Namespace are copied only
        ''' where they differ from the owning DataSet, so values that merely follow the DataSet stay
        ''' inherited rather than being pinned on this table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names, such as "en-US" against "de-DE", rather
            ' than as objects.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity have no DataSet-level counterpart, so they are always
            ' copied.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization path. The base constructor restores columns and rows from info and
        ''' InitClass is not run, so InitVars then points the cached fields at the restored columns
        ''' by name.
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HoursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHours
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(False) keeps this count out of designer property grids. The count covers every
        ''' row in Rows, including rows marked deleted but not yet accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Casts the row at index to the typed row. Rows made through NewRow always come from
        ''' NewRowFromBuilder, so the cast holds for them. An index outside 0 to Count - 1 throws
        ''' from the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblLeastUsedGamesRow
            Get
                Return CType(Me.Rows(index),TblLeastUsedGamesRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the base row events. The OnRow overrides below raise them, with
        ''' the row already cast to TblLeastUsedGamesRow.
        ''' </summary>
        Public Event TblLeastUsedGamesRowChanging As TblLeastUsedGamesRowChangeEventHandler
        
        Public Event TblLeastUsedGamesRowChanged As TblLeastUsedGamesRowChangeEventHandler
        
        Public Event TblLeastUsedGamesRowDeleting As TblLeastUsedGamesRowChangeEventHandler
        
        Public Event TblLeastUsedGamesRowDeleted As TblLeastUsedGamesRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row made by NewTblLeastUsedGamesRow. The Rows collection throws if the row
        ''' already belongs to this table or to another one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblLeastUsedGamesRow(ByVal row As TblLeastUsedGamesRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one call. The array order must match the column order
        ''' set in InitClass: Name, then Hours. A Nothing argument leaves that column at its
        ''' default, which is DBNull here because neither column sets one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblLeastUsedGamesRow(ByVal Name As String, ByVal Hours As String) As TblLeastUsedGamesRow
            Dim rowTblLeastUsedGamesRow As TblLeastUsedGamesRow = CType(Me.NewRow,TblLeastUsedGamesRow)
            Dim columnValuesArray() As Object = New Object() {Name, Hours}
            rowTblLeastUsedGamesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblLeastUsedGamesRow)
            Return rowTblLeastUsedGamesRow
        End Function
        
        ''' <summary>
        ''' Yields the rows as untyped DataRow objects from Rows, so For Each callers must cast
        ''' them. Rows in the Deleted state are included, and reading their current values throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone creates the new table through CreateInstance and copies only the schema,
        ''' not the rows. InitVars then rebinds the cached fields by name, so NameColumn and
        ''' HoursColumn on the clone refer to the clone's own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblLeastUsedGamesDataTable = CType(MyBase.Clone,TblLeastUsedGamesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets base copy operations such as Clone produce this typed class rather than a plain
        ''' DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblLeastUsedGamesDataTable
        End Function
        
        ''' <summary>
        ''' Looks the columns up by name. DataColumnCollection returns Nothing for a name it lacks,
        ''' so a schema without Name or Hours leaves the field Nothing instead of failing here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnName = MyBase.Columns("Name")
            Me.columnHours = MyBase.Columns("Hours")
        End Sub
        
        ''' <summary>
        ''' Defines the schema: both columns are String, have no expression and are written as XML
        ''' child elements. The order in which they are added sets the ItemArray order that
        ''' AddTblLeastUsedGamesRow relies on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnHours = New Global.System.Data.DataColumn("Hours", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHours)
        End Sub
        
        ''' <summary>
        ''' Returns a detached row shaped like this table. It is not in the table until it is passed
        ''' to AddTblLeastUsedGamesRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblLeastUsedGamesRow() As TblLeastUsedGamesRow
            Return CType(Me.NewRow,TblLeastUsedGamesRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this. Returning the typed row here is what makes every CType to
        ''' TblLeastUsedGamesRow in this class succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblLeastUsedGamesRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base which row class this table holds, so the base can build arrays of that
        ''' row type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblLeastUsedGamesRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so plain RowChanged subscribers hear of the change before
        ''' typed ones. The check on the event's hidden backing field skips building event args when
        ''' no typed handler is attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblLeastUsedGamesRowChangedEvent) Is Nothing) Then
                RaiseEvent TblLeastUsedGamesRowChanged(Me, New TblLeastUsedGamesRowChangeEvent(CType(e.Row,TblLeastUsedGamesRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before the change is applied. An exception thrown by a handler propagates, and
        ''' the pending change is not applied.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblLeastUsedGamesRowChangingEvent) Is Nothing) Then
                RaiseEvent TblLeastUsedGamesRowChanging(Me, New TblLeastUsedGamesRowChangeEvent(CType(e.Row,TblLeastUsedGamesRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after deletion. At this point, reading the row's fields with the default version
        ''' throws; only the original version can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblLeastUsedGamesRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblLeastUsedGamesRowDeleted(Me, New TblLeastUsedGamesRowChangeEvent(CType(e.Row,TblLeastUsedGamesRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before deletion, while the row's values can still be read, so handlers can
        ''' inspect Name and Hours here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblLeastUsedGamesRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblLeastUsedGamesRowDeleting(Me, New TblLeastUsedGamesRowChangeEvent(CType(e.Row,TblLeastUsedGamesRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row outright instead of marking it with Delete. Afterwards the row is
        ''' detached, and no Deleted row is left in Rows for change tracking.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblLeastUsedGamesRow(ByVal row As TblLeastUsedGamesRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Gives the same layout as the other tables, and only tableTypeName differs. The first
        ''' any-element accepts inline XML Schema elements, from zero up to Decimal.MaxValue, which
        ''' serves as unbounded. The second requires exactly one diffgram element, because MaxOccurs
        ''' keeps its default of 1. Lax means an element is validated only where a schema for it is
        ''' known.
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
            attribute2.FixedValue = "TblLeastUsedGamesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    ''' <summary>
    ''' Holds license counts by name, using the same construction, event and cloning pattern as the
    ''' least-used games table, but with a numeric CountID column instead of a text column.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class tblLicenseInfoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached Name column, bound by InitClass on construction or by InitVars after a clone or a
        ''' deserialization.
        ''' </summary>
        Private columnName As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Cached CountID column, typed Short, so a count must lie between -32768 and 32767.
        ''' </summary>
        Private columnCountID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblLicenseInfo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table settings in the same way as the least-used games table. The source table
        ''' must belong to a DataSet, or the comparisons below throw.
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
        ''' The base constructor restores the schema and rows, and InitVars rebinds the Name and
        ''' CountID fields to them.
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CountIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the typed row at index. The cast succeeds because NewRowFromBuilder creates
        ''' every row as tblLicenseInfoRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblLicenseInfoRow
            Get
                Return CType(Me.Rows(index),tblLicenseInfoRow)
            End Get
        End Property
        
        Public Event tblLicenseInfoRowChanging As tblLicenseInfoRowChangeEventHandler
        
        Public Event tblLicenseInfoRowChanged As tblLicenseInfoRowChangeEventHandler
        
        Public Event tblLicenseInfoRowDeleting As tblLicenseInfoRowChangeEventHandler
        
        Public Event tblLicenseInfoRowDeleted As tblLicenseInfoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblLicenseInfoRow(ByVal row As tblLicenseInfoRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Values go into the row in column order. CountID arrives already typed as Short, so with
        ''' Option Strict Off a caller passing 40000 gets an OverflowException at its own
        ''' conversion, before this method runs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblLicenseInfoRow(ByVal Name As String, ByVal CountID As Short) As tblLicenseInfoRow
            Dim rowtblLicenseInfoRow As tblLicenseInfoRow = CType(Me.NewRow,tblLicenseInfoRow)
            ' Boxing CountID keeps its Short type, which matches the column's type, so setting
            ' ItemArray needs no conversion.
            Dim columnValuesArray() As Object = New Object() {Name, CountID}
            rowtblLicenseInfoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblLicenseInfoRow)
            Return rowtblLicenseInfoRow
        End Function
        
        ''' <summary>
        ''' Enumerates plain DataRow objects, including deleted rows not yet accepted, so callers
        ''' cast each one to tblLicenseInfoRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' InitVars repoints columnName and columnCountID at the clone's columns; without it, the
        ''' clone's fields would not track its own schema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblLicenseInfoDataTable = CType(MyBase.Clone,tblLicenseInfoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblLicenseInfoDataTable
        End Function
        
        ''' <summary>
        ''' Column lookups by name return Nothing when the restored schema lacks Name or CountID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnName = MyBase.Columns("Name")
            Me.columnCountID = MyBase.Columns("CountID")
        End Sub
        
        ''' <summary>
        ''' CountID is typed Short. Storing a value the column cannot convert, such as "abc" through
        ''' the untyped indexer, throws ArgumentException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnCountID = New Global.System.Data.DataColumn("CountID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountID)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblLicenseInfoRow() As tblLicenseInfoRow
            Return CType(Me.NewRow,tblLicenseInfoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblLicenseInfoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblLicenseInfoRow)
        End Function
        
        ''' <summary>
        ''' Base handlers run before the typed event, which is raised only when a handler is
        ''' attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblLicenseInfoRowChangedEvent) Is Nothing) Then
                RaiseEvent tblLicenseInfoRowChanged(Me, New tblLicenseInfoRowChangeEvent(CType(e.Row,tblLicenseInfoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' An exception from a typed Changing handler propagates and stops the pending change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblLicenseInfoRowChangingEvent) Is Nothing) Then
                RaiseEvent tblLicenseInfoRowChanging(Me, New tblLicenseInfoRowChangeEvent(CType(e.Row,tblLicenseInfoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' After deletion, only the original version of the row's values can be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblLicenseInfoRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblLicenseInfoRowDeleted(Me, New tblLicenseInfoRowChangeEvent(CType(e.Row,tblLicenseInfoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' The row is still intact here, so Name and CountID can be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblLicenseInfoRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblLicenseInfoRowDeleting(Me, New tblLicenseInfoRowChangeEvent(CType(e.Row,tblLicenseInfoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Detaches the row at once rather than marking it Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblLicenseInfoRow(ByVal row As tblLicenseInfoRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Registers the DataSets schema in xs and returns the same wildcard-and-diffgram content
        ''' as the other tables, tagged tblLicenseInfoDataTable.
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
            attribute2.FixedValue = "tblLicenseInfoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblTechnicalOverviewDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Names the table tblTechnicalOverview and runs InitClass inside BeginInit/EndInit, as the
        ''' other tables do.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblTechnicalOverview"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies settings from a table that must belong to a DataSet; only the values that differ
        ''' from that DataSet are pinned on this table.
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
        ''' The base constructor restores the stored columns, and InitVars then binds columnPC and
        ''' columnLastOfDescription to them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastOfDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastOfDescription
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every row in Rows, including rows marked deleted, and is hidden from property
        ''' grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The cast to tblTechnicalOverviewRow holds for rows made through this table's NewRow; a
        ''' bad index throws from Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblTechnicalOverviewRow
            Get
                Return CType(Me.Rows(index),tblTechnicalOverviewRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterpart of RowChanging; handlers receive tblTechnicalOverviewRowChangeEvent
        ''' args before a change is applied.
        ''' </summary>
        Public Event tblTechnicalOverviewRowChanging As tblTechnicalOverviewRowChangeEventHandler
        
    End Class
    
End Class
