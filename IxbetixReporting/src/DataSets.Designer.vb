'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSets"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DataSets
    Inherits Global.System.Data.DataSet
    
    Private tabletblPopGames As tblPopGamesDataTable
    
    Private tabletblImgGame As tblImgGameDataTable
    
    Private tableTblLeastUsedGames As TblLeastUsedGamesDataTable
    
    Private tabletblLicenseInfo As tblLicenseInfoDataTable
    
    Private tabletblTechnicalOverview As tblTechnicalOverviewDataTable
    
    Private tabletblStock As tblStockDataTable
    
    Private tabletblEmployee As tblEmployeeDataTable
    
    Private tabletblImageUsability As tblImageUsabilityDataTable
    
    Private tabletblUserGroupIncome As tblUserGroupIncomeDataTable
    
    Private tabletblCustomersSpendingMostMoney As tblCustomersSpendingMostMoneyDataTable
    
    Private tabletblMostProfitableProducts As tblMostProfitableProductsDataTable
    
    Private tabletblMostProfitableOffers As tblMostProfitableOffersDataTable
    
    Private tabletblProductsNotSold As tblProductsNotSoldDataTable
    
    Private tabletblWeeklyHours As tblWeeklyHoursDataTable
    
    Private tabletblWeeklyHoursImage As tblWeeklyHoursImageDataTable
    
    Private tabletblTotalUsers As tblTotalUsersDataTable
    
    Private tabletblFinancialReport As tblFinancialReportDataTable
    
    Private tabletblTransactionHistory As tblTransactionHistoryDataTable
    
    Private tabletblAllProducts As tblAllProductsDataTable
    
    Private tabletblAllOffers As tblAllOffersDataTable
    
    Private tabletblAllApplications As tblAllApplicationsDataTable
    
    Private tabletblStockWarning As tblStockWarningDataTable
    
    Private tabletblPersonalLog As tblPersonalLogDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("tblPopGames")) Is Nothing) Then
                MyBase.Tables.Add(New tblPopGamesDataTable(ds.Tables("tblPopGames")))
            End If
            If (Not (ds.Tables("tblImgGame")) Is Nothing) Then
                MyBase.Tables.Add(New tblImgGameDataTable(ds.Tables("tblImgGame")))
            End If
            If (Not (ds.Tables("TblLeastUsedGames")) Is Nothing) Then
                MyBase.Tables.Add(New TblLeastUsedGamesDataTable(ds.Tables("TblLeastUsedGames")))
            End If
            If (Not (ds.Tables("tblLicenseInfo")) Is Nothing) Then
                MyBase.Tables.Add(New tblLicenseInfoDataTable(ds.Tables("tblLicenseInfo")))
            End If
            If (Not (ds.Tables("tblTechnicalOverview")) Is Nothing) Then
                MyBase.Tables.Add(New tblTechnicalOverviewDataTable(ds.Tables("tblTechnicalOverview")))
            End If
            If (Not (ds.Tables("tblStock")) Is Nothing) Then
                MyBase.Tables.Add(New tblStockDataTable(ds.Tables("tblStock")))
            End If
            If (Not (ds.Tables("tblEmployee")) Is Nothing) Then
                MyBase.Tables.Add(New tblEmployeeDataTable(ds.Tables("tblEmployee")))
            End If
            If (Not (ds.Tables("tblImageUsability")) Is Nothing) Then
                MyBase.Tables.Add(New tblImageUsabilityDataTable(ds.Tables("tblImageUsability")))
            End If
            If (Not (ds.Tables("tblUserGroupIncome")) Is Nothing) Then
                MyBase.Tables.Add(New tblUserGroupIncomeDataTable(ds.Tables("tblUserGroupIncome")))
            End If
            If (Not (ds.Tables("tblCustomersSpendingMostMoney")) Is Nothing) Then
                MyBase.Tables.Add(New tblCustomersSpendingMostMoneyDataTable(ds.Tables("tblCustomersSpendingMostMoney")))
            End If
            If (Not (ds.Tables("tblMostProfitableProducts")) Is Nothing) Then
                MyBase.Tables.Add(New tblMostProfitableProductsDataTable(ds.Tables("tblMostProfitableProducts")))
            End If
            If (Not (ds.Tables("tblMostProfitableOffers")) Is Nothing) Then
                MyBase.Tables.Add(New tblMostProfitableOffersDataTable(ds.Tables("tblMostProfitableOffers")))
            End If
            If (Not (ds.Tables("tblProductsNotSold")) Is Nothing) Then
                MyBase.Tables.Add(New tblProductsNotSoldDataTable(ds.Tables("tblProductsNotSold")))
            End If
            If (Not (ds.Tables("tblWeeklyHours")) Is Nothing) Then
                MyBase.Tables.Add(New tblWeeklyHoursDataTable(ds.Tables("tblWeeklyHours")))
            End If
            If (Not (ds.Tables("tblWeeklyHoursImage")) Is Nothing) Then
                MyBase.Tables.Add(New tblWeeklyHoursImageDataTable(ds.Tables("tblWeeklyHoursImage")))
            End If
            If (Not (ds.Tables("tblTotalUsers")) Is Nothing) Then
                MyBase.Tables.Add(New tblTotalUsersDataTable(ds.Tables("tblTotalUsers")))
            End If
            If (Not (ds.Tables("tblFinancialReport")) Is Nothing) Then
                MyBase.Tables.Add(New tblFinancialReportDataTable(ds.Tables("tblFinancialReport")))
            End If
            If (Not (ds.Tables("tblTransactionHistory")) Is Nothing) Then
                MyBase.Tables.Add(New tblTransactionHistoryDataTable(ds.Tables("tblTransactionHistory")))
            End If
            If (Not (ds.Tables("tblAllProducts")) Is Nothing) Then
                MyBase.Tables.Add(New tblAllProductsDataTable(ds.Tables("tblAllProducts")))
            End If
            If (Not (ds.Tables("tblAllOffers")) Is Nothing) Then
                MyBase.Tables.Add(New tblAllOffersDataTable(ds.Tables("tblAllOffers")))
            End If
            If (Not (ds.Tables("tblAllApplications")) Is Nothing) Then
                MyBase.Tables.Add(New tblAllApplicationsDataTable(ds.Tables("tblAllApplications")))
            End If
            If (Not (ds.Tables("tblStockWarning")) Is Nothing) Then
                MyBase.Tables.Add(New tblStockWarningDataTable(ds.Tables("tblStockWarning")))
            End If
            If (Not (ds.Tables("tblPersonalLog")) Is Nothing) Then
                MyBase.Tables.Add(New tblPersonalLogDataTable(ds.Tables("tblPersonalLog")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblPopGames() As tblPopGamesDataTable
        Get
            Return Me.tabletblPopGames
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblImgGame() As tblImgGameDataTable
        Get
            Return Me.tabletblImgGame
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblLeastUsedGames() As TblLeastUsedGamesDataTable
        Get
            Return Me.tableTblLeastUsedGames
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblLicenseInfo() As tblLicenseInfoDataTable
        Get
            Return Me.tabletblLicenseInfo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblTechnicalOverview() As tblTechnicalOverviewDataTable
        Get
            Return Me.tabletblTechnicalOverview
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblStock() As tblStockDataTable
        Get
            Return Me.tabletblStock
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblEmployee() As tblEmployeeDataTable
        Get
            Return Me.tabletblEmployee
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblImageUsability() As tblImageUsabilityDataTable
        Get
            Return Me.tabletblImageUsability
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblUserGroupIncome() As tblUserGroupIncomeDataTable
        Get
            Return Me.tabletblUserGroupIncome
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblCustomersSpendingMostMoney() As tblCustomersSpendingMostMoneyDataTable
        Get
            Return Me.tabletblCustomersSpendingMostMoney
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblMostProfitableProducts() As tblMostProfitableProductsDataTable
        Get
            Return Me.tabletblMostProfitableProducts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblMostProfitableOffers() As tblMostProfitableOffersDataTable
        Get
            Return Me.tabletblMostProfitableOffers
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblProductsNotSold() As tblProductsNotSoldDataTable
        Get
            Return Me.tabletblProductsNotSold
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblWeeklyHours() As tblWeeklyHoursDataTable
        Get
            Return Me.tabletblWeeklyHours
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblWeeklyHoursImage() As tblWeeklyHoursImageDataTable
        Get
            Return Me.tabletblWeeklyHoursImage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblTotalUsers() As tblTotalUsersDataTable
        Get
            Return Me.tabletblTotalUsers
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblFinancialReport() As tblFinancialReportDataTable
        Get
            Return Me.tabletblFinancialReport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblTransactionHistory() As tblTransactionHistoryDataTable
        Get
            Return Me.tabletblTransactionHistory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblAllProducts() As tblAllProductsDataTable
        Get
            Return Me.tabletblAllProducts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblAllOffers() As tblAllOffersDataTable
        Get
            Return Me.tabletblAllOffers
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblAllApplications() As tblAllApplicationsDataTable
        Get
            Return Me.tabletblAllApplications
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblStockWarning() As tblStockWarningDataTable
        Get
            Return Me.tabletblStockWarning
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblPersonalLog() As tblPersonalLogDataTable
        Get
            Return Me.tabletblPersonalLog
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSets = CType(MyBase.Clone,DataSets)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("tblPopGames")) Is Nothing) Then
                MyBase.Tables.Add(New tblPopGamesDataTable(ds.Tables("tblPopGames")))
            End If
            If (Not (ds.Tables("tblImgGame")) Is Nothing) Then
                MyBase.Tables.Add(New tblImgGameDataTable(ds.Tables("tblImgGame")))
            End If
            If (Not (ds.Tables("TblLeastUsedGames")) Is Nothing) Then
                MyBase.Tables.Add(New TblLeastUsedGamesDataTable(ds.Tables("TblLeastUsedGames")))
            End If
            If (Not (ds.Tables("tblLicenseInfo")) Is Nothing) Then
                MyBase.Tables.Add(New tblLicenseInfoDataTable(ds.Tables("tblLicenseInfo")))
            End If
            If (Not (ds.Tables("tblTechnicalOverview")) Is Nothing) Then
                MyBase.Tables.Add(New tblTechnicalOverviewDataTable(ds.Tables("tblTechnicalOverview")))
            End If
            If (Not (ds.Tables("tblStock")) Is Nothing) Then
                MyBase.Tables.Add(New tblStockDataTable(ds.Tables("tblStock")))
            End If
            If (Not (ds.Tables("tblEmployee")) Is Nothing) Then
                MyBase.Tables.Add(New tblEmployeeDataTable(ds.Tables("tblEmployee")))
            End If
            If (Not (ds.Tables("tblImageUsability")) Is Nothing) Then
                MyBase.Tables.Add(New tblImageUsabilityDataTable(ds.Tables("tblImageUsability")))
            End If
            If (Not (ds.Tables("tblUserGroupIncome")) Is Nothing) Then
                MyBase.Tables.Add(New tblUserGroupIncomeDataTable(ds.Tables("tblUserGroupIncome")))
            End If
            If (Not (ds.Tables("tblCustomersSpendingMostMoney")) Is Nothing) Then
                MyBase.Tables.Add(New tblCustomersSpendingMostMoneyDataTable(ds.Tables("tblCustomersSpendingMostMoney")))
            End If
            If (Not (ds.Tables("tblMostProfitableProducts")) Is Nothing) Then
                MyBase.Tables.Add(New tblMostProfitableProductsDataTable(ds.Tables("tblMostProfitableProducts")))
            End If
            If (Not (ds.Tables("tblMostProfitableOffers")) Is Nothing) Then
                MyBase.Tables.Add(New tblMostProfitableOffersDataTable(ds.Tables("tblMostProfitableOffers")))
            End If
            If (Not (ds.Tables("tblProductsNotSold")) Is Nothing) Then
                MyBase.Tables.Add(New tblProductsNotSoldDataTable(ds.Tables("tblProductsNotSold")))
            End If
            If (Not (ds.Tables("tblWeeklyHours")) Is Nothing) Then
                MyBase.Tables.Add(New tblWeeklyHoursDataTable(ds.Tables("tblWeeklyHours")))
            End If
            If (Not (ds.Tables("tblWeeklyHoursImage")) Is Nothing) Then
                MyBase.Tables.Add(New tblWeeklyHoursImageDataTable(ds.Tables("tblWeeklyHoursImage")))
            End If
            If (Not (ds.Tables("tblTotalUsers")) Is Nothing) Then
                MyBase.Tables.Add(New tblTotalUsersDataTable(ds.Tables("tblTotalUsers")))
            End If
            If (Not (ds.Tables("tblFinancialReport")) Is Nothing) Then
                MyBase.Tables.Add(New tblFinancialReportDataTable(ds.Tables("tblFinancialReport")))
            End If
            If (Not (ds.Tables("tblTransactionHistory")) Is Nothing) Then
                MyBase.Tables.Add(New tblTransactionHistoryDataTable(ds.Tables("tblTransactionHistory")))
            End If
            If (Not (ds.Tables("tblAllProducts")) Is Nothing) Then
                MyBase.Tables.Add(New tblAllProductsDataTable(ds.Tables("tblAllProducts")))
            End If
            If (Not (ds.Tables("tblAllOffers")) Is Nothing) Then
                MyBase.Tables.Add(New tblAllOffersDataTable(ds.Tables("tblAllOffers")))
            End If
            If (Not (ds.Tables("tblAllApplications")) Is Nothing) Then
                MyBase.Tables.Add(New tblAllApplicationsDataTable(ds.Tables("tblAllApplications")))
            End If
            If (Not (ds.Tables("tblStockWarning")) Is Nothing) Then
                MyBase.Tables.Add(New tblStockWarningDataTable(ds.Tables("tblStockWarning")))
            End If
            If (Not (ds.Tables("tblPersonalLog")) Is Nothing) Then
                MyBase.Tables.Add(New tblPersonalLogDataTable(ds.Tables("tblPersonalLog")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabletblPopGames = CType(MyBase.Tables("tblPopGames"),tblPopGamesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblPopGames) Is Nothing) Then
                Me.tabletblPopGames.InitVars
            End If
        End If
        Me.tabletblImgGame = CType(MyBase.Tables("tblImgGame"),tblImgGameDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblImgGame) Is Nothing) Then
                Me.tabletblImgGame.InitVars
            End If
        End If
        Me.tableTblLeastUsedGames = CType(MyBase.Tables("TblLeastUsedGames"),TblLeastUsedGamesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblLeastUsedGames) Is Nothing) Then
                Me.tableTblLeastUsedGames.InitVars
            End If
        End If
        Me.tabletblLicenseInfo = CType(MyBase.Tables("tblLicenseInfo"),tblLicenseInfoDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblLicenseInfo) Is Nothing) Then
                Me.tabletblLicenseInfo.InitVars
            End If
        End If
        Me.tabletblTechnicalOverview = CType(MyBase.Tables("tblTechnicalOverview"),tblTechnicalOverviewDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblTechnicalOverview) Is Nothing) Then
                Me.tabletblTechnicalOverview.InitVars
            End If
        End If
        Me.tabletblStock = CType(MyBase.Tables("tblStock"),tblStockDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblStock) Is Nothing) Then
                Me.tabletblStock.InitVars
            End If
        End If
        Me.tabletblEmployee = CType(MyBase.Tables("tblEmployee"),tblEmployeeDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblEmployee) Is Nothing) Then
                Me.tabletblEmployee.InitVars
            End If
        End If
        Me.tabletblImageUsability = CType(MyBase.Tables("tblImageUsability"),tblImageUsabilityDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblImageUsability) Is Nothing) Then
                Me.tabletblImageUsability.InitVars
            End If
        End If
        Me.tabletblUserGroupIncome = CType(MyBase.Tables("tblUserGroupIncome"),tblUserGroupIncomeDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblUserGroupIncome) Is Nothing) Then
                Me.tabletblUserGroupIncome.InitVars
            End If
        End If
        Me.tabletblCustomersSpendingMostMoney = CType(MyBase.Tables("tblCustomersSpendingMostMoney"),tblCustomersSpendingMostMoneyDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblCustomersSpendingMostMoney) Is Nothing) Then
                Me.tabletblCustomersSpendingMostMoney.InitVars
            End If
        End If
        Me.tabletblMostProfitableProducts = CType(MyBase.Tables("tblMostProfitableProducts"),tblMostProfitableProductsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblMostProfitableProducts) Is Nothing) Then
                Me.tabletblMostProfitableProducts.InitVars
            End If
        End If
        Me.tabletblMostProfitableOffers = CType(MyBase.Tables("tblMostProfitableOffers"),tblMostProfitableOffersDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblMostProfitableOffers) Is Nothing) Then
                Me.tabletblMostProfitableOffers.InitVars
            End If
        End If
        Me.tabletblProductsNotSold = CType(MyBase.Tables("tblProductsNotSold"),tblProductsNotSoldDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblProductsNotSold) Is Nothing) Then
                Me.tabletblProductsNotSold.InitVars
            End If
        End If
        Me.tabletblWeeklyHours = CType(MyBase.Tables("tblWeeklyHours"),tblWeeklyHoursDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblWeeklyHours) Is Nothing) Then
                Me.tabletblWeeklyHours.InitVars
            End If
        End If
        Me.tabletblWeeklyHoursImage = CType(MyBase.Tables("tblWeeklyHoursImage"),tblWeeklyHoursImageDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblWeeklyHoursImage) Is Nothing) Then
                Me.tabletblWeeklyHoursImage.InitVars
            End If
        End If
        Me.tabletblTotalUsers = CType(MyBase.Tables("tblTotalUsers"),tblTotalUsersDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblTotalUsers) Is Nothing) Then
                Me.tabletblTotalUsers.InitVars
            End If
        End If
        Me.tabletblFinancialReport = CType(MyBase.Tables("tblFinancialReport"),tblFinancialReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblFinancialReport) Is Nothing) Then
                Me.tabletblFinancialReport.InitVars
            End If
        End If
        Me.tabletblTransactionHistory = CType(MyBase.Tables("tblTransactionHistory"),tblTransactionHistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblTransactionHistory) Is Nothing) Then
                Me.tabletblTransactionHistory.InitVars
            End If
        End If
        Me.tabletblAllProducts = CType(MyBase.Tables("tblAllProducts"),tblAllProductsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblAllProducts) Is Nothing) Then
                Me.tabletblAllProducts.InitVars
            End If
        End If
        Me.tabletblAllOffers = CType(MyBase.Tables("tblAllOffers"),tblAllOffersDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblAllOffers) Is Nothing) Then
                Me.tabletblAllOffers.InitVars
            End If
        End If
        Me.tabletblAllApplications = CType(MyBase.Tables("tblAllApplications"),tblAllApplicationsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblAllApplications) Is Nothing) Then
                Me.tabletblAllApplications.InitVars
            End If
        End If
        Me.tabletblStockWarning = CType(MyBase.Tables("tblStockWarning"),tblStockWarningDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblStockWarning) Is Nothing) Then
                Me.tabletblStockWarning.InitVars
            End If
        End If
        Me.tabletblPersonalLog = CType(MyBase.Tables("tblPersonalLog"),tblPersonalLogDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblPersonalLog) Is Nothing) Then
                Me.tabletblPersonalLog.InitVars
            End If
        End If
    End Sub
    
End Class
