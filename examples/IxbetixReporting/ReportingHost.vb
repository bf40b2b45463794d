Imports System.Text.RegularExpressions
Imports MySqlConnector

''' <summary>
''' A short host of the reporting library on MariaDB (MySQL). Started with a connection string alone
''' it opens TestForm, whose buttons generate each report into the viewer; with a report name, the
''' start and end dates and a file it generates that report and writes it as a PDF:
'''   IxbetixReporting.Example.exe CONNECTION [daily|weekly|monthly|period|financial|transactions|
'''       products|offers|applications|stock|personallog START END FILE.pdf [USERID]]
''' </summary>
Public Module ReportingHost

    Public ConnectionString As String

    Public Sub Main(ByVal args() As String)
        If args.Length <> 1 AndAlso args.Length < 5 Then
            Console.WriteLine("IxbetixReporting.Example.exe CONNECTION [REPORT START END FILE.pdf [USERID]]")
            Environment.Exit(2)
        End If
        Start(args(0))
        If args.Length = 1 Then
            Application.Run(New TestForm)
        Else
            Dim Report As CrystalDecisions.CrystalReports.Engine.ReportDocument = Generate(args(1), Date.Parse(args(2)), Date.Parse(args(3)), If(args.Length > 5, CInt(args(5)), -1))
            ReportHandling.ConvertReportToPDF(Report, New IO.FileInfo(args(4)))
            Console.WriteLine("Wrote " & args(4))
        End If
    End Sub

    ''' <summary>
    ''' Hands the library the MySQL type and this host's OpenDataTable, translator and standard
    ''' messages.
    ''' </summary>
    Public Sub Start(ByVal Connection As String)
        ConnectionString = Connection
        ReportHandling.Initiate(Classes.Database.DatabaseType.MySQL, AddressOf Translate, AddressOf Translate, AddressOf OpenDataTable, AddressOf StandardMessage)
    End Sub

    Public Function Generate(ByVal Name As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal UserID As Integer) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Select Case Name.ToLowerInvariant
            Case "daily", "weekly", "monthly", "period"
                Dim Views As New InformativeReport.ViewStates
                Views.KeyFigures = True : Views.Employees = True : Views.Utilization = True : Views.UtilizationHours = True
                Views.UtilizationUsers = True : Views.FinancialTotalRevenue = True : Views.FinancialCustomers = True
                Views.FinancialProducts = True : Views.FinancialOffers = True : Views.FinancialPRoductsNotSold = True
                Views.MostPopularGames = True : Views.LeastUsedGames = True : Views.GamesLicenseInfo = True
                Views.TechnicalOverview = True : Views.StockReport = True
                Views.NumMostPopularGames = 10 : Views.NumLeastPopular = 10 : Views.NumCustomers = 10 : Views.NumProducts = 10 : Views.NumOffers = 10
                Return InformativeReport.GenerateReport(CType([Enum].Parse(GetType(ReportHandling.ReportSendTypes), Name, True), ReportHandling.ReportSendTypes), Views, StartDate, EndDate)
            Case "financial"
                Return FinancialReport.GenerateReport(StartDate, EndDate, -1, -1, "{Tax 1}", "{Tax 2}", "")
            Case "transactions"
                Return TransactionHistory.GenerateTransactionHistoryReport(StartDate, EndDate, -1, -1, "{Tax 1}", "{Tax 2}", "")
            Case "products"
                Return ProductsReport.GenerateProductsReport(StartDate, EndDate, -1, -1, "{Tax 1}", "{Tax 2}", "", Nothing)
            Case "offers"
                Return OffersReport.GenerateOffersReport(StartDate, EndDate, -1, -1, "{Tax 1}", "{Tax 2}", "", Nothing)
            Case "applications"
                Return ApplicationsReport.GenerateApplicationsReport(StartDate, EndDate, -1, -1, "{Tax 1}", "{Tax 2}", "", Nothing)
            Case "stock"
                Return StockExportReport.GenerateStockExportReport()
            Case "personallog"
                Return PersonalLogReport.GeneratePersonalLogReport(StartDate, EndDate, UserID)
        End Select
        Throw New ArgumentException("Unknown report " & Name)
    End Function

    ''' <summary>
    ''' The library's SQL keeps its Access form: [bracketed] names become `quoted` ones and a leading
    ''' SELECT TOP n becomes a LIMIT n at the end before MariaDB runs it.
    ''' </summary>
    Public Function OpenDataTable(ByVal SQL As String) As DataTable
        SQL = SQL.Replace("[", "`").Replace("]", "`")
        Dim Top As Match = Regex.Match(SQL, "^\s*SELECT\s+TOP\s+(\d+)\s+", RegexOptions.IgnoreCase)
        If Top.Success Then SQL = "SELECT " & SQL.Substring(Top.Length) & " LIMIT " & Top.Groups(1).Value
        Dim Table As New DataTable
        Using Connection As New MySqlConnection(ConnectionString), Adapter As New MySqlDataAdapter(SQL, Connection)
            Adapter.Fill(Table)
        End Using
        Return Table
    End Function

    ''' <summary>
    ''' This host has no dictionary: a text to translate loses its braces, "{Daily Report}" reads
    ''' "Daily Report".
    ''' </summary>
    Public Function Translate(ByVal Text As String) As String
        Return Text.Replace("{", "").Replace("}", "")
    End Function

    Public Function StandardMessage(ByVal Message As Integer) As String
        Return "Message " & Message & ":"
    End Function

End Module
