' Runs each report generator of the reporting part through the example host against the rows that
' ReportDatabase loads, and checks the text fields, parameters and PDF text. The expected figures
' are sums and averages of those rows. Revenue for the day under test is 15 + 20 − 7 = 28 from
' that day's three transactions. A week adds the 30 of the next day to make 58, and the 10:00 to
' 11:00 window holds only the 15 at 10:30. The Collection attribute keeps these tests from running
' in parallel with others of the collection, since ReportingHost and Database.CurrentDatabaseType
' are shared state.
Imports Ixbetix.Reporting.Classes

''' <summary>
''' Each generator run by the example host against the rows of ReportDatabase, on 15 March 2024
''' (a Friday) unless a test says otherwise.
''' </summary>
<Collection("Reporting")>
Public Class GeneratorTests
    Implements IClassFixture(Of ReportDatabase)

    Private ReadOnly Day As New Date(2024, 3, 15)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the host is started against the fixture
    ''' database before every test.
    ''' </summary>
    Public Sub New(ByVal db As ReportDatabase)
        ReportingHost.Start(db.ConnectionString)
    End Sub

    ''' <summary>
    ''' Nothing for Subreport reads the field from the main report; otherwise it reads from the
    ''' named subreport such as "CRKeyFigures.rpt".
    ''' </summary>
    Private Shared Function Text(ByVal Report As ReportDocument, ByVal Subreport As String, ByVal Name As String) As String
        If Subreport IsNot Nothing Then Report = Report.Subreports(Subreport)
        Return CType(Report.ReportDefinition.ReportObjects(Name), TextObject).Text
    End Function

    <Fact>
    Public Sub InformativeReport_Daily_ComputesKeyFiguresAndListsAndHidesTheWeeklyParts()
        ' The trailing -1 here, and the -1 arguments in the calls below, stand for no filter, as
        ' the unfiltered totals show.
        Dim r As CRMainReport = CType(ReportingHost.Generate("daily", Day, Day, -1), CRMainReport)
        Assert.Equal("Daily Report", Text(r, Nothing, "lblHeadline"))
        Assert.StartsWith("Friday", Text(r, Nothing, "lblPeriod"))
        Assert.Equal(FormatCurrency(28), Text(r, "CRKeyFigures.rpt", "txtTotalRevenue"))
        Assert.Equal("3", Text(r, "CRKeyFigures.rpt", "txtTotalNumOfCustomers"))
        Assert.Equal("3", Text(r, "CRKeyFigures.rpt", "txtTotalUsers"))
        ' 50% and 1 hour 30 minutes match the averages of the two StatisticsTraffic rows (40 and
        ' 60) and the two StatisticsMain rows (120 and 60 minutes).
        Assert.Equal("50%", Text(r, "CRUtilization.rpt", "txtAvgUtilization"))
        Assert.Equal("1 hour 30 minutes", Text(r, "CRUtilization.rpt", "txtAvgStatyingPeriod"))
        Assert.Equal("2", Text(r, "CRUtilization.rpt", "txtTotalCustomersVisited"))
        Assert.Equal("2", Text(r, "CRUtilization.rpt", "txtTotalCustomersWithOpenUserAccount"))
        ' The average income is the day's revenue of 28 divided by the 3 users created that day.
        Assert.Equal(FormatCurrency(28 / 3), Text(r, "CRFinancial.rpt", "txtAvgIncome"))
        ' These two sections hold the weekly parts, which a daily report suppresses.
        Assert.True(r.DetailSection18.SectionFormat.EnableSuppress)
        Assert.True(r.DetailSection8.SectionFormat.EnableSuppress)

        Dim pdf As String = ReportDatabase.PdfText(r)
        Assert.Contains("Quake 2 Word 1", pdf)
        Assert.Contains("emp1 8 0 1 0", pdf)
        Assert.Contains("Kids " & FormatCurrency(20), pdf)
        Assert.Contains("Cola 2 " & FormatCurrency(5) & " " & FormatCurrency(2) & " " & FormatCurrency(3), pdf)
        Assert.Contains("Quake licences 2", pdf)
        Assert.Contains("PC7 Mouse broken", pdf)
        Assert.Contains("Cola 3 5", pdf)
        Assert.DoesNotContain("Hours for each weekday", pdf)
    End Sub

    <Fact>
    Public Sub InformativeReport_Weekly_CoversSevenDaysAndShowsHoursForEachWeekday()
        ' Only two days are given, yet revenue includes the following day's 30, so the weekly
        ' report widens the period to seven days itself.
        Dim r As CRMainReport = CType(ReportingHost.Generate("weekly", New Date(2024, 3, 11), New Date(2024, 3, 12), -1), CRMainReport)
        Assert.Equal("Weekly Report", Text(r, Nothing, "lblHeadline"))
        Assert.Equal(FormatCurrency(58), Text(r, "CRKeyFigures.rpt", "txtTotalRevenue"))
        Dim pdf As String = ReportDatabase.PdfText(r)
        Assert.Contains("Hours for each weekday", pdf)
        Assert.Contains("Friday 3", pdf)
        Assert.Contains("Products not sold Product Group Candy Drinks", pdf)
    End Sub

    <Fact>
    Public Sub InformativeReport_MonthlyFromThe15th_IsAPeriodUpToTheGivenEnd()
        ' With hours given on the dates, the "monthly" kind becomes a custom period that ends at
        ' the given time, not at the end of the month.
        Dim r As CRMainReport = CType(ReportingHost.Generate("monthly", Day.AddHours(10), Day.AddHours(11), -1), CRMainReport)
        Assert.Equal("Custom Report", Text(r, Nothing, "lblHeadline"))
        Assert.StartsWith("Period:", Text(r, Nothing, "lblPeriod"))
        Assert.Equal(FormatCurrency(15), Text(r, "CRKeyFigures.rpt", "txtTotalRevenue"))
    End Sub

    <Fact>
    Public Sub FinancialReport_GroupsTheDaysTakingsAndBalances()
        ' "{VAT}" supplies the first tax label, which becomes lblTax1 as "VAT"; the empty second
        ' label suppresses txtTotalTax2.
        Dim r As CRFinancialReport = FinancialReport.GenerateReport(Day, Day.AddDays(1), -1, -1, "{VAT}", "", "")
        Assert.Equal(35.0, r.DataDefinition.ParameterFields("CashBalance").Value)
        Assert.Equal(0.0, r.DataDefinition.ParameterFields("Payment1Balance").Value)
        Assert.Equal("VAT", Text(r, Nothing, "lblTax1"))
        Assert.True(r.ReportDefinition.ReportObjects("txtTotalTax2").ObjectFormat.EnableSuppress)
        Dim pdf As String = ReportDatabase.PdfText(r)
        Assert.Contains("Account Transactions Deposits and Withdrawels Deposits 0.00 20.00", pdf)
        Assert.Contains("Withdrawels 0.00 -7.00", pdf)
        Assert.Contains("Paid from Account Products Chips 1 0.00 -3.00", pdf)
        Assert.Contains("Paid from Account Fixed Time 30 minutes 0.00 -4.00", pdf)
        Assert.Contains("Products Drinks Cola 2 1.00 5.00", pdf)
        Assert.Contains("Offers Drinks Pizza menu 1 2.00 10.00", pdf)
        Assert.Contains("Fixed Time 30 minutes 1 0.00 4.00", pdf)
        Assert.Contains("Time Kids 4.00 20.00", pdf)
        Assert.Contains("Cash balance: 35.00", pdf)
    End Sub

    <Fact>
    Public Sub FinancialReport_FilteredByAdministratorAndEmployee_KeepsTheirTransactionsOnly()
        ' Filtering by administrator 2 and employee 1 leaves only the withdrawal of -7, with Chips
        ' paid from the account, and a cash balance of 0.
        Dim r As CRFinancialReport = FinancialReport.GenerateReport(Day, Day.AddDays(1), 2, 1, "{VAT}", "", "")
        Assert.Equal(0.0, r.DataDefinition.ParameterFields("CashBalance").Value)
        Dim pdf As String = ReportDatabase.PdfText(r)
        Assert.Contains("Withdrawels 0.00 -7.00", pdf)
        Assert.Contains("Chips", pdf)
        Assert.DoesNotContain("Cola", pdf)
        Assert.DoesNotContain("Kids", pdf)
    End Sub

    <Fact>
    Public Sub TransactionHistory_ListsProductsOffersAndTime()
        Dim r As CRTransactionHistory = TransactionHistory.GenerateTransactionHistoryReport(Day, Day.AddDays(1), -1, -1, "{VAT}", "", "")
        Dim pdf As String = ReportDatabase.PdfText(r)
        ' Dates in the history are printed as day-month-year without leading zeros; the following
        ' day's transaction is outside the range.
        Assert.Contains("15-3-2024", pdf)
        Assert.Contains("emp1 Cola 2 1.00 15.00", pdf)
        Assert.Contains("emp1 Fixed Time (0.5 hours) 1 0.00 -7.00", pdf)
        Assert.Contains("emp2 Time (minutes) 60 4.00 20.00", pdf)
        Assert.DoesNotContain("16-3-2024", pdf)
        ' Transactions 1 and 3 have two items each: the rows' TotalAmount sums to 36.00, the transactions to 28.00.
        Assert.DoesNotContain("36.00", pdf)
    End Sub

    <Fact>
    Public Sub ProductsOffersAndApplicationsReports_ListTheActiveItems()
        ' Generate returns a ReportDocument, so the list reports go to PdfText without a cast. Old
        ' gum is the inactive product and must not appear.
        Dim pdf As String = ReportDatabase.PdfText(ReportingHost.Generate("products", Day, Day.AddDays(1), -1))
        Assert.Contains("Drinks Chips 3", pdf)
        Assert.Contains("Drinks Cola 2.5", pdf)
        Assert.Contains("Drinks Candy 1", pdf)
        Assert.DoesNotContain("Old gum", pdf)
        pdf = ReportDatabase.PdfText(ReportingHost.Generate("offers", Day, Day.AddDays(1), -1))
        Assert.Contains("Drinks Pizza menu 10", pdf)
        pdf = ReportDatabase.PdfText(ReportingHost.Generate("applications", Day, Day.AddDays(1), -1))
        Assert.Contains("Game Shooters Quake", pdf)
        Assert.Contains("Program Shooters Word", pdf)
    End Sub

    <Fact>
    Public Sub StockExportReport_ListsStockAndWarnings()
        Dim pdf As String = ReportDatabase.PdfText(StockExportReport.GenerateStockExportReport())
        ' Each stock line reads as shown in the PDF. Chips prints "None" where its row holds -1,
        ' and inactive Old gum is left out.
        Assert.Contains("1 Cola Drinks 2 3 5", pdf)
        Assert.Contains("2 Chips Drinks 3 20 None", pdf)
        Assert.DoesNotContain("Old gum", pdf)
    End Sub

    <Fact>
    Public Sub PersonalLogReport_ListsTheUsersEntriesWithStandardMessages()
        Dim r As CRPersonalLogReport = PersonalLogReport.GeneratePersonalLogReport(Day, Day.AddDays(1), 1)
        ' The start parameter is the long date string of the given start.
        Assert.Equal(Day.ToLongDateString, r.DataDefinition.ParameterFields("lblStartTime").Value)
        Dim pdf As String = ReportDatabase.PdfText(r)
        ' Only user 1's log entry appears; the entry of the other user, "Other user", is filtered
        ' out.
        Assert.Contains("emp1 anna 15 Message 3: Bought cola 10", pdf)
        Assert.DoesNotContain("Other user", pdf)
    End Sub

    <Fact>
    Public Sub DatabaseSQL_GivesEachDatabaseTypesForm()
        Dim d As New Date(2024, 3, 15, 9, 5, 0)
        ' CurrentDatabaseType is global state that changes what every SQL helper emits, and this
        ' test leaves it set to MySQL.
        Database.CurrentDatabaseType = Database.DatabaseType.Access
        Assert.Equal("IIf(a, b, c)", Database.SQL.GetIf("a", "b", "c"))
        Assert.Equal("a & b & c", Database.SQL.Concat("a", "b", "c"))
        ' Access dates are written as #MM/dd/yyyy HH:mm:ss#, whereas MySQL gets quoted
        ' year-month-day strings.
        Assert.Equal("#03/15/2024 09:05:00#", Database.SQL.GetDateTimeSerial(d))
        Assert.Equal("F < #03/15/2024 09:05:00#", Database.SQL.GetDateBefore("F", d))
        Database.CurrentDatabaseType = Database.DatabaseType.MySQL
        Assert.Equal("IF(a, b, c)", Database.SQL.GetIf("a", "b", "c"))
        Assert.Equal("CONCAT(a, b, c)", Database.SQL.Concat("a", "b", "c"))
        Assert.Equal("F Between '2024-03-15 09:05:00' And '2024-03-16 09:05:00'", Database.SQL.GetDateBetween("F", d, d.AddDays(1)))
    End Sub

End Class
