Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Builds and shows one report at a time in a single viewer that fills the form below the button
''' panel. Every button handler follows the same order: it calls ReportHandling.InitiateTest,
''' generates one report object from the start and end pickers, then assigns that object to
''' CRVDailyReport.ReportSource, which replaces whatever was shown before. Only the informative
''' report reads the Daily, Weekly, Monthly or Period radio buttons; the other reports take the
''' dates alone or nothing. The two ExportReport overloads write a main or financial report to a PDF
''' file on disk.
''' </summary>
Public Class TestForm

    ''' <summary>
    ''' Seeds both pickers with a fixed window of exactly 24 hours, from 09:00 one day to 09:00 the
    ''' next, so a report can be generated without first picking dates.
    ''' </summary>
    Private Sub TestForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.dttStart.Value = New Date(2005, 9, 16, 9, 0, 0)
        Me.dttEnd.Value = New Date(2005, 9, 17, 9, 0, 0)
    End Sub


    ''' <summary>
    ''' Sets the destination type and format, then attaches the file options, and only then calls
    ''' Export. The relative name "DailyReport.pdf" resolves against the process's current working
    ''' directory.
    ''' </summary>
    Private Sub ExportReport(ByVal custReport As CRMainReport)

        Dim DiskOptions As New DiskFileDestinationOptions

        With custReport
            .ExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
            .ExportOptions.ExportFormatType = ExportFormatType.PortableDocFormat
            DiskOptions.DiskFileName = "DailyReport.pdf"
            .ExportOptions.DestinationOptions = DiskOptions
            .Export()
        End With

    End Sub

    ''' <summary>
    ''' Same steps as the other overload, writing "FinancialReport.pdf". Visual Basic picks the
    ''' overload from the argument's declared type.
    ''' </summary>
    Private Sub ExportReport(ByVal custReport As CRFinancialReport)

        Dim DiskOptions As New DiskFileDestinationOptions

        With custReport
            .ExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
            .ExportOptions.ExportFormatType = ExportFormatType.PortableDocFormat
            DiskOptions.DiskFileName = "FinancialReport.pdf"
            .ExportOptions.DestinationOptions = DiskOptions
            .Export()
        End With

    End Sub


    Private Sub btnInformative_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInformative.Click
        ' Every handler calls InitiateTest before generating its report.
        ReportHandling.InitiateTest()

        Dim fInfo As System.IO.FileInfo
        Dim custReport As CRMainReport

        Dim [type] As ReportHandling.ReportSendTypes

        ' The four radio buttons share Panel1, so checking one clears the others. radDaily starts
        ' checked, so exactly one branch always sets [type].
        If radDaily.Checked Then
            [type] = ReportHandling.ReportSendTypes.Daily
        ElseIf radWeekly.Checked Then
            [type] = ReportHandling.ReportSendTypes.Weekly
        ElseIf radMonthly.Checked Then
            [type] = ReportHandling.ReportSendTypes.Monthly
        ElseIf radPeriod.Checked Then
            [type] = ReportHandling.ReportSendTypes.Period
        End If

        fInfo = New System.IO.FileInfo("Reports\Daily.pdf")

        ' The period type, the parts to show (here every part, ten rows a list) and both picker
        ' values are passed in this order.
        Dim Views As New InformativeReport.ViewStates
        Views.KeyFigures = True : Views.Employees = True : Views.Utilization = True : Views.UtilizationHours = True
        Views.UtilizationUsers = True : Views.FinancialTotalRevenue = True : Views.FinancialCustomers = True
        Views.FinancialProducts = True : Views.FinancialOffers = True : Views.FinancialPRoductsNotSold = True
        Views.MostPopularGames = True : Views.LeastUsedGames = True : Views.GamesLicenseInfo = True
        Views.TechnicalOverview = True : Views.StockReport = True
        Views.NumMostPopularGames = 10 : Views.NumLeastPopular = 10 : Views.NumCustomers = 10 : Views.NumProducts = 10 : Views.NumOffers = 10
        custReport = InformativeReport.GenerateReport([type], Views, dttStart.Value, dttEnd.Value)

        CRVDailyReport.ReportSource = custReport

    End Sub
    Private Sub btnFinancial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinancial.Click
        ReportHandling.InitiateTest()


        Dim fInfo As System.IO.FileInfo
        Dim custReport As CRFinancialReport

        fInfo = New System.IO.FileInfo("Reports\Financial.pdf")

        ' History, Products, Applications and Offers pass this same set of -1, -1, "Moms", "Skat"
        ' and "" after the dates, so those reports run with identical extra arguments.
        custReport = FinancialReport.GenerateReport(dttStart.Value, dttEnd.Value, -1, -1, "Moms", "Skat", "")

        CRVDailyReport.ReportSource = custReport

    End Sub

    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click
        ReportHandling.InitiateTest()

        Dim custReport As CRTransactionHistory

        custReport = TransactionHistory.GenerateTransactionHistoryReport(dttStart.Value, dttEnd.Value, _
                                                                              -1, _
                                                                              -1, "Moms", "Skat", "")

        CRVDailyReport.ReportSource = custReport

    End Sub

    Private Sub btnProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProducts.Click
        ReportHandling.InitiateTest()

        Dim custReport As CRTProductsReport

        ' Products, Applications and Offers also hand the viewer itself to their generator. The
        ' handler still assigns ReportSource afterwards, so the viewer always ends up showing the
        ' returned report.
        custReport = ProductsReport.GenerateProductsReport(dttStart.Value, dttEnd.Value, _
                                                                             -1, _
                                                                              -1, "Moms", _
                                                                              "Skat", "", _
                                                                              Me.CRVDailyReport)

        CRVDailyReport.ReportSource = custReport

    End Sub

    Private Sub btnApplications_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplications.Click
        ReportHandling.InitiateTest()

        Dim custReport As CRTApplicationsReport

        custReport = ApplicationsReport.GenerateApplicationsReport(dttStart.Value, dttEnd.Value, _
                                                                             -1, _
                                                                              -1, "Moms", _
                                                                              "Skat", "", _
                                                                              Me.CRVDailyReport)

        CRVDailyReport.ReportSource = custReport

    End Sub


    Private Sub btnOffers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOffers.Click
        ReportHandling.InitiateTest()

        Dim custReport As CRTOffersReport

        custReport = OffersReport.GenerateOffersReport(dttStart.Value, dttEnd.Value, _
                                                                             -1, _
                                                                              -1, "Moms", _
                                                                              "Skat", "", _
                                                                              Me.CRVDailyReport)

        CRVDailyReport.ReportSource = custReport

    End Sub


    Private Sub btnStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStock.Click
        ReportHandling.InitiateTest()

        Dim custReport As CRStockExportReport

        ' The stock report takes no arguments, so the pickers and radio buttons have no effect on
        ' it.
        custReport = StockExportReport.GenerateStockExportReport()


        CRVDailyReport.ReportSource = custReport

    End Sub

    Private Sub btnPersonalLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPersonalLog.Click
        ReportHandling.InitiateTest()

        Dim custReport As CRPersonalLogReport

        ' The personal log takes the two picker values plus a fixed integer, 1436, so it always
        ' covers that same person.
        custReport = PersonalLogReport.GeneratePersonalLogReport(dttStart.Value, dttEnd.Value, 1436)


        CRVDailyReport.ReportSource = custReport
    End Sub
End Class
