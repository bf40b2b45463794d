Partial Public Class DataSets
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        ' The DataSet-level settings are applied before any table is created, so every table added
        ' below joins a DataSet that already has its name, namespace and constraint rules.
        ' EnforceConstraints set to true means any constraint on these tables is checked as rows
        ' are added, and IncludeSchema makes the serialized form carry the full schema with the
        ' data. Tables are added in a fixed order, which fixes each table's position in the Tables
        ' collection.
        Me.DataSetName = "DataSets"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSets.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Each typed table is kept in its own field and also registered in MyBase.Tables. The
        ' field gives typed access, and the collection is what binding, serialization and report
        ' sources enumerate.
        Me.tabletblPopGames = New tblPopGamesDataTable()
        MyBase.Tables.Add(Me.tabletblPopGames)
        Me.tabletblImgGame = New tblImgGameDataTable()
        MyBase.Tables.Add(Me.tabletblImgGame)
        Me.tableTblLeastUsedGames = New TblLeastUsedGamesDataTable()
        MyBase.Tables.Add(Me.tableTblLeastUsedGames)
        Me.tabletblLicenseInfo = New tblLicenseInfoDataTable()
        MyBase.Tables.Add(Me.tabletblLicenseInfo)
        Me.tabletblTechnicalOverview = New tblTechnicalOverviewDataTable()
        MyBase.Tables.Add(Me.tabletblTechnicalOverview)
        Me.tabletblStock = New tblStockDataTable()
        MyBase.Tables.Add(Me.tabletblStock)
        Me.tabletblEmployee = New tblEmployeeDataTable()
        MyBase.Tables.Add(Me.tabletblEmployee)
        Me.tabletblImageUsability = New tblImageUsabilityDataTable()
        MyBase.Tables.Add(Me.tabletblImageUsability)
        Me.tabletblUserGroupIncome = New tblUserGroupIncomeDataTable()
        MyBase.Tables.Add(Me.tabletblUserGroupIncome)
        Me.tabletblCustomersSpendingMostMoney = New tblCustomersSpendingMostMoneyDataTable()
        MyBase.Tables.Add(Me.tabletblCustomersSpendingMostMoney)
        Me.tabletblMostProfitableProducts = New tblMostProfitableProductsDataTable()
        MyBase.Tables.Add(Me.tabletblMostProfitableProducts)
        Me.tabletblMostProfitableOffers = New tblMostProfitableOffersDataTable()
        MyBase.Tables.Add(Me.tabletblMostProfitableOffers)
        Me.tabletblProductsNotSold = New tblProductsNotSoldDataTable()
        MyBase.Tables.Add(Me.tabletblProductsNotSold)
        Me.tabletblWeeklyHours = New tblWeeklyHoursDataTable()
        MyBase.Tables.Add(Me.tabletblWeeklyHours)
        Me.tabletblWeeklyHoursImage = New tblWeeklyHoursImageDataTable()
        MyBase.Tables.Add(Me.tabletblWeeklyHoursImage)
        Me.tabletblTotalUsers = New tblTotalUsersDataTable()
        MyBase.Tables.Add(Me.tabletblTotalUsers)
        Me.tabletblFinancialReport = New tblFinancialReportDataTable()
        MyBase.Tables.Add(Me.tabletblFinancialReport)
        Me.tabletblTransactionHistory = New tblTransactionHistoryDataTable()
        MyBase.Tables.Add(Me.tabletblTransactionHistory)
        Me.tabletblAllProducts = New tblAllProductsDataTable()
        MyBase.Tables.Add(Me.tabletblAllProducts)
        Me.tabletblAllOffers = New tblAllOffersDataTable()
        MyBase.Tables.Add(Me.tabletblAllOffers)
        Me.tabletblAllApplications = New tblAllApplicationsDataTable()
        MyBase.Tables.Add(Me.tabletblAllApplications)
        Me.tabletblStockWarning = New tblStockWarningDataTable()
        MyBase.Tables.Add(Me.tabletblStockWarning)
        Me.tabletblPersonalLog = New tblPersonalLogDataTable()
        MyBase.Tables.Add(Me.tabletblPersonalLog)
    End Sub
    
    ''' <summary>
    ''' Under the ComponentModel ShouldSerialize naming convention, returning false tells designer
    ''' serialization not to persist the tblPopGames property on its own. Every table below follows
    ''' the same rule, because the table contents travel with the DataSet's own serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblPopGames() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblImgGame() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblLeastUsedGames() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblLicenseInfo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblTechnicalOverview() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblStock() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblEmployee() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblImageUsability() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblUserGroupIncome() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblCustomersSpendingMostMoney() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblMostProfitableProducts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblMostProfitableOffers() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblProductsNotSold() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblWeeklyHours() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblWeeklyHoursImage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblTotalUsers() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblFinancialReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblTransactionHistory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblAllProducts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblAllOffers() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblAllApplications() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblStockWarning() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblPersonalLog() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' The returned complex type is a sequence holding a single xs:any restricted to this DataSet's
    ''' namespace. The full schema is obtained from a throwaway DataSets instance and added to xs,
    ''' so the wildcard can be resolved against the real table definitions. The caller's schema set
    ''' is changed as a side effect.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DataSets = New DataSets()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblPopGamesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' This field caches the Name column. InitClass creates it, and InitVars rebinds it after
        ''' deserialization or cloning.
        ''' </summary>
        Private columnName As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' This field caches the Hours column, which is typed as Short, so stored values must fit
        ''' in -32768 to 32767.
        ''' </summary>
        Private columnHours As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' BeginInit and EndInit bracket InitClass, so adding the two columns counts as table
        ''' initialization rather than as ordinary schema edits.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblPopGames"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' This constructor copies only the settings that differ from the source table's parent
        ''' DataSet, so a source that merely inherits case sensitivity, locale or namespace keeps
        ''' inheriting them here. It reads table.DataSet, so the source table must belong to a
        ''' DataSet. It copies settings only: no columns are added.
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
        ''' During deserialization the base constructor restores the columns from the stream.
        ''' InitVars then rebinds the cached column fields by name, and without that step NameColumn
        ''' and HoursColumn would return Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' This property exposes the Name column object itself, not a value. It is useful for
        ''' Select expressions, binding and reading column metadata.
        ''' </summary>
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
        ''' Count is the same as Rows.Count. Browsable(false) keeps it out of property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The cast holds for rows created through this table, because NewRowFromBuilder only ever
        ''' builds tblPopGamesRow. An index outside 0 to Count - 1 throws, as DataRowCollection
        ''' does.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblPopGamesRow
            Get
                Return CType(Me.Rows(index),tblPopGamesRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Each of these four typed events is raised by the matching override below, after the base
        ''' DataTable event has already run. Handlers therefore receive the row already cast to
        ''' tblPopGamesRow.
        ''' </summary>
        Public Event tblPopGamesRowChanging As tblPopGamesRowChangeEventHandler
        
        Public Event tblPopGamesRowChanged As tblPopGamesRowChangeEventHandler
        
        Public Event tblPopGamesRowDeleting As tblPopGamesRowChangeEventHandler
        
        Public Event tblPopGamesRowDeleted As tblPopGamesRowChangeEventHandler
        
        ''' <summary>
        ''' The row must come from NewtblPopGamesRow on this same table. DataRowCollection.Add
        ''' rejects a row that belongs to another table or is already in a table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblPopGamesRow(ByVal row As tblPopGamesRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The values are placed positionally, and their order must match the column order set in
        ''' InitClass: Name first, then Hours. For example, AddtblPopGamesRow("Chess", 12) creates a
        ''' row with Name = "Chess" and Hours = 12, adds it, and returns it so the caller can keep a
        ''' reference.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblPopGamesRow(ByVal Name As String, ByVal Hours As Short) As tblPopGamesRow
            Dim rowtblPopGamesRow As tblPopGamesRow = CType(Me.NewRow,tblPopGamesRow)
            Dim columnValuesArray() As Object = New Object() {Name, Hours}
            rowtblPopGamesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblPopGamesRow)
            Return rowtblPopGamesRow
        End Function
        
        ''' <summary>
        ''' Enumeration walks Rows, so a For Each over the table yields tblPopGamesRow objects typed
        ''' as Object. Changing Rows during the loop invalidates the enumerator.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone builds the copy through CreateInstance and copies the schema. InitVars
        ''' then points the clone's cached fields at the columns the clone actually holds, not at
        ''' this table's columns. Rows are not copied.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblPopGamesDataTable = CType(MyBase.Clone,tblPopGamesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base class calls this whenever it needs a fresh instance, for example in Clone. That
        ''' is why a clone is a tblPopGamesDataTable and not a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblPopGamesDataTable()
        End Function
        
        ''' <summary>
        ''' Columns are looked up by their exact names. If a column with that name is absent, the
        ''' named indexer returns Nothing and the matching field becomes Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnName = MyBase.Columns("Name")
            Me.columnHours = MyBase.Columns("Hours")
        End Sub
        
        ''' <summary>
        ''' Both columns use MappingType.Element, so in XML output each value is written as a child
        ''' element of the row. The Nothing namespace argument leaves the columns in the table's
        ''' namespace.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnHours = New Global.System.Data.DataColumn("Hours", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHours)
        End Sub
        
        ''' <summary>
        ''' The row is created detached and takes the table's schema. It only becomes part of the
        ''' table after it is passed to AddtblPopGamesRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblPopGamesRow() As tblPopGamesRow
            Return CType(Me.NewRow,tblPopGamesRow)
        End Function
        
        ''' <summary>
        ''' NewRow, NewtblPopGamesRow and row loading all create rows through this builder hook.
        ''' Every row this table owns is therefore a tblPopGamesRow, and that is what keeps the
        ''' casts in Item and the event overrides valid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblPopGamesRow(builder)
        End Function
        
        ''' <summary>
        ''' The base class uses the type returned here when it needs to know what kind of row the
        ''' table holds, for example when it builds arrays of rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblPopGamesRow)
        End Function
        
        ''' <summary>
        ''' Base listeners are notified first, then typed listeners. The original e.Action, such as
        ''' Add, Change or Commit, is passed through unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblPopGamesRowChanged(Me, New tblPopGamesRowChangeEvent(CType(e.Row,tblPopGamesRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' This is raised before the change is applied. An exception thrown by a handler of either
        ''' event propagates out of the change and stops it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblPopGamesRowChanging(Me, New tblPopGamesRowChangeEvent(CType(e.Row,tblPopGamesRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' This is raised after removal or deletion. At that point the row's current values may no
        ''' longer be readable, so handlers should not rely on them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblPopGamesRowDeleted(Me, New tblPopGamesRowChangeEvent(CType(e.Row,tblPopGamesRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' This is raised before the row is deleted, while its values are still readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblPopGamesRowDeleting(Me, New tblPopGamesRowChangeEvent(CType(e.Row,tblPopGamesRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' DataRowCollection.Remove removes the row at once instead of only marking it Deleted. The
        ''' row is no longer in the table and leaves no pending deletion behind. The deleting and
        ''' deleted events still fire.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblPopGamesRow(ByVal row As tblPopGamesRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' The resulting type has two wildcards. The first allows any number of XML Schema
        ''' elements, from zero to Decimal.MaxValue, which acts as unbounded, with lax validation.
        ''' The second requires at least one element in the diffgram namespace. Two fixed attributes
        ''' give the DataSet namespace and this class name, so a consumer can tell which typed table
        ''' the XML describes. As in GetTypedDataSetSchema, a throwaway DataSets instance supplies
        ''' the full schema, which is added to xs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSets = New DataSets()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblPopGamesDataTable"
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
    Partial Public Class tblImgGameDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' This field caches the single Image column, which holds raw bytes. InitClass sets it, and
        ''' InitVars rebinds it after deserialization or cloning.
        ''' </summary>
        Private columnImage As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The table has only the Image column. BeginInit and EndInit bracket its creation in the
        ''' same way as for the other tables.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblImgGame"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' This constructor follows the same rule as in the popular-games table: only settings that
        ''' differ from the parent DataSet are copied, so the source table must have a DataSet.
        ''' Columns are not copied.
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
        ''' The base constructor restores the Image column from the serialized state, and InitVars
        ''' then rebinds columnImage by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' This property returns the column object for the byte-array Image column, not an image
        ''' value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ImageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImage
            End Get
        End Property
        
        ''' <summary>
        ''' Count mirrors Rows.Count and is hidden from property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The cast is valid for rows created by this table, because NewRowFromBuilder only
        ''' produces tblImgGameRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblImgGameRow
            Get
                Return CType(Me.Rows(index),tblImgGameRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These typed events fire after the base DataTable events, through the overrides further
        ''' down.
        ''' </summary>
        Public Event tblImgGameRowChanging As tblImgGameRowChangeEventHandler
        
        Public Event tblImgGameRowChanged As tblImgGameRowChangeEventHandler
        
        Public Event tblImgGameRowDeleting As tblImgGameRowChangeEventHandler
        
        Public Event tblImgGameRowDeleted As tblImgGameRowChangeEventHandler
        
        ''' <summary>
        ''' This overload accepts only a detached row created by NewtblImgGameRow on this table. A
        ''' row owned by another table is rejected by Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblImgGameRow(ByVal row As tblImgGameRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The byte array is the row's only value and goes into the single column position. For
        ''' example, passing a 3-byte array creates one row whose Image holds those 3 bytes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblImgGameRow(ByVal Image() As Byte) As tblImgGameRow
            Dim rowtblImgGameRow As tblImgGameRow = CType(Me.NewRow,tblImgGameRow)
            Dim columnValuesArray() As Object = New Object() {Image}
            rowtblImgGameRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblImgGameRow)
            Return rowtblImgGameRow
        End Function
        
        ''' <summary>
        ''' For Each over the table walks Rows and yields tblImgGameRow objects.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' After the base copy, InitVars rebinds columnImage to the clone's own column, so the
        ''' clone's ImageColumn does not refer to this table's column. Rows are not copied.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblImgGameDataTable = CType(MyBase.Clone,tblImgGameDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base class uses this to create an empty instance of the right type, for example
        ''' during Clone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblImgGameDataTable()
        End Function
        
        ''' <summary>
        ''' The lookup is by the exact name "Image". If no column has that name, columnImage becomes
        ''' Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnImage = MyBase.Columns("Image")
        End Sub
        
        ''' <summary>
        ''' The column type is Byte(), and MappingType.Element makes it serialize as a child element
        ''' of each row in XML output.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnImage = New Global.System.Data.DataColumn("Image", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImage)
        End Sub
        
        ''' <summary>
        ''' The returned row is detached until it is passed to AddtblImgGameRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblImgGameRow() As tblImgGameRow
            Return CType(Me.NewRow,tblImgGameRow)
        End Function
        
        ''' <summary>
        ''' All row creation in this table goes through this builder hook, which keeps every row a
        ''' tblImgGameRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblImgGameRow(builder)
        End Function
        
        ''' <summary>
        ''' The base class reads the row type from here when it needs to know what kind of row the
        ''' table holds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblImgGameRow)
        End Function
        
        ''' <summary>
        ''' Base notification runs first, then the typed tblImgGameRowChanged event, with the
        ''' original action passed through.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblImgGameRowChanged(Me, New tblImgGameRowChangeEvent(CType(e.Row,tblImgGameRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' This is raised before the change takes effect. An exception from a handler propagates
        ''' out of the change and stops it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblImgGameRowChanging(Me, New tblImgGameRowChangeEvent(CType(e.Row,tblImgGameRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' This is raised after deletion, when the row's current values may no longer be readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblImgGameRowDeleted(Me, New tblImgGameRowChangeEvent(CType(e.Row,tblImgGameRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' This is raised before deletion, while the row's values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblImgGameRowDeleting(Me, New tblImgGameRowChangeEvent(CType(e.Row,tblImgGameRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove drops the row immediately rather than marking it Deleted, so no pending
        ''' deletion remains.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblImgGameRow(ByVal row As tblImgGameRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
