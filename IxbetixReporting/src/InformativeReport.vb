Imports CrystalDecisions.CrystalReports.Engine
Imports SoftwareFX.ChartFX

''' <summary>
''' Builds the management report from many separate queries. Each query's rows are copied into a
''' typed DataTable, and all the tables go into one DataSet. Chart images are rendered to JPEG bytes
''' and stored the same way. Single key figures are written straight into named text objects of the
''' subreports. Every member is Shared and keeps no state between calls, so GenerateReport drives
''' everything and calls the private helpers in a fixed order.
''' </summary>
Public Class InformativeReport

#Region "Structures"
    ''' <summary>
    ''' Passed by value into GenerateReport. The Boolean flags only decide which sections
    ''' ViewSections suppresses; every query runs whatever the flags say. The Num fields set how
    ''' many rows the ranked lists keep. Because this is a Structure passed ByVal, changes
    ''' GenerateReport makes to it never reach the caller's copy.
    ''' </summary>
    Public Structure ViewStates
        ''' <summary>
        ''' Controls Section3 of the main report; the key figure texts are still filled in when this
        ''' is False.
        ''' </summary>
        Dim KeyFigures As Boolean
        Dim Employees As Boolean
        Dim Utilization As Boolean
        Dim UtilizationHours As Boolean
        Dim UtilizationUsers As Boolean
        Dim FinancialTotalRevenue As Boolean
        Dim FinancialCustomers As Boolean
        Dim FinancialProducts As Boolean
        Dim FinancialOffers As Boolean
        Dim FinancialPRoductsNotSold As Boolean
        Dim MostPopularGames As Boolean
        Dim LeastUsedGames As Boolean
        Dim GamesLicenseInfo As Boolean
        Dim TechnicalOverview As Boolean
        Dim StockReport As Boolean
        ''' <summary>
        ''' Row limits are concatenated straight into "SELECT TOP n" clauses. NumMostPopularGames
        ''' limits both the pie chart slices and the table beside it, because both come from one
        ''' query.
        ''' </summary>
        Dim NumMostPopularGames As Integer
        Dim NumLeastPopular As Integer
        Dim NumCustomers As Integer
        Dim NumProducts As Integer
        ''' <summary>
        ''' GetMostProfitableProducts and GetMostProfitableOffers also trim the returned rows to
        ''' this count, so the list never exceeds it.
        ''' </summary>
        Dim NumOffers As Integer
    End Structure
#End Region

    ''' <summary>
    ''' Returns a filled CRMainReport for the chosen interval. For Daily, Weekly and Monthly the
    ''' caller's EndDate is ignored and recomputed from StartDate; only Period uses it as passed.
    ''' All data tables are built first and the key figure texts written next. Then sections are
    ''' suppressed, the DataSet is bound and the header is set. TranslateReport and
    ''' UpdateReportFields run last.
    ''' </summary>
    Public Shared Function GenerateReport(ByVal ReportType As ReportHandling.ReportSendTypes, _
                 ByVal ViewStates As ViewStates, ByVal StartDate As Date, ByVal EndDate As Date) As CRMainReport

        Dim ds As New DataSet
        Dim custReport As CRMainReport
        ' Average of the stored utilization percentages, already rounded to an integer by
        ' GetFirstItemAsInteger. It is used twice: as the red average line on the daily chart and
        ' as the percentage text in the utilization subreport.
        Dim KeyFiguresAvgUtilization As Integer
        Dim KeyFiguresNumOfCustomers As Integer
        Dim KeyFiguresNumOfCustomersVisited As Integer
        Dim KeyFiguresNumOfCustomersWithOpenAccount As Integer
        Dim KeyFiguresIncome As Double
        Dim KeyFiguresNumOfUsers As Integer
        ' Each of these bitmaps is assigned by a chart helper through a ByRef parameter, then
        ' saved as JPEG into the matching MemoryStream below.
        Dim ImgUsabilityChart As Drawing.Bitmap
        Dim ImgUsabilityChartWeekly As Drawing.Bitmap
        Dim ImgMostPopularGamesChart As Drawing.Bitmap
        ' Each chart gets its own stream. Its bytes end up in the Image column of a one-row table,
        ' which is how the report receives the picture.
        Dim MostPopularGamesChartStream As New System.IO.MemoryStream
        Dim UsabilityChartStream As New System.IO.MemoryStream
        Dim UsabilityChartWeeklyStream As New System.IO.MemoryStream
        Dim DateString As String = ""
        Dim TempDataTable As DataTable
        Dim ReportTitle As String
        ReportTitle = ""

        'Sets which report will be generated from the $ReportSendType
        'and adds interval and what days will be included in report to the report title.
        If ReportType = ReportHandling.ReportSendTypes.Monthly Then
            ' A monthly report counts as a calendar month only when it starts on day 1. Starting
            ' on day 15, for example, switches it to Period: the title becomes the custom one and
            ' the caller's EndDate is kept instead of adding a month.
            If StartDate.Day > 1 Then ReportType = ReportHandling.ReportSendTypes.Period
        End If

        Select Case ReportType
            Case ReportHandling.ReportSendTypes.Daily
                ReportTitle = "{Daily Report}"
                ' WeekDayName turns the DayOfWeek into a day name through L.Invoke; the short date
                ' follows in brackets.
                DateString = WeekDayName(StartDate.DayOfWeek) & "  (" & StartDate.ToShortDateString & ")"

                ' A daily report always covers exactly one day from StartDate, whatever EndDate
                ' the caller passed.
                EndDate = StartDate.AddDays(1)

                ' These two flags are cleared only in this local copy, so daily reports hide the
                ' hours-per-weekday and products-not-sold sections. Their data is still queried
                ' below.
                ViewStates.UtilizationHours = False
                ViewStates.FinancialPRoductsNotSold = False

            Case ReportHandling.ReportSendTypes.Weekly
                ReportTitle = "{Weekly Report}"
                ' The week number follows the current culture's calendar and first day of week.
                ' Week 1 is the first week with at least four days in the new year.
                DateString = "{Week} " & System.Globalization.CultureInfo.CurrentCulture.Calendar.GetWeekOfYear(StartDate, Globalization.CalendarWeekRule.FirstFourDayWeek, System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek) & _
                             "  ({Beginning:} " & StartDate.ToShortDateString & ")"

                ' A weekly report covers seven days counted from StartDate, so StartDate need not
                ' fall on the culture's first weekday.
                EndDate = StartDate.AddDays(7)

            Case ReportHandling.ReportSendTypes.Monthly
                ReportTitle = "{Monthly Report}"
                ' MonthNames is zero-based, hence Month - 1: a StartDate in March, month 3, reads
                ' index 2.
                DateString = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(StartDate.Month - 1) & "  ({Beginning:} " & StartDate.ToShortDateString & ")"

                ' AddMonths keeps the day number, so a report starting on day 1 runs until day 1
                ' of the next month.
                EndDate = StartDate.AddMonths(1)

            Case ReportHandling.ReportSendTypes.Period
                ReportTitle = "{Custom Report}"
                ' Period keeps both dates exactly as passed. ToString here includes the time of
                ' day, unlike the short dates used in the other cases.
                DateString = "{Period:} " & StartDate.ToString & "  -  " & EndDate.ToString

        End Select


        'fetching and drawing data to graphs
        ImgMostPopularGamesChart = Nothing
        ' The chart helpers always assign a new bitmap to these variables, so every Save call
        ' below has an image to write.
        ImgUsabilityChartWeekly = Nothing
        ImgUsabilityChart = Nothing

        ' The returned table holds the same Name and Hours rows that fed the pie chart, so the
        ' list beside the chart matches its slices.
        TempDataTable = DrawMostPopularGamesGraph(ViewStates.NumMostPopularGames, StartDate, EndDate, ImgMostPopularGamesChart)
        ' The image must be written into the stream before ToArray reads it; reversing the two
        ' steps would store an empty byte array.
        ImgMostPopularGamesChart.Save(MostPopularGamesChartStream, Drawing.Imaging.ImageFormat.Jpeg)
        ImgMostPopularGamesChart.Dispose()

        Dim tblImgGame As New DataSets.tblImgGameDataTable
        Dim NewRow As DataRow = tblImgGame.NewRow
        ' The JPEG bytes go into the only row of the table; the report reads the picture from this
        ' Image column.
        NewRow("Image") = MostPopularGamesChartStream.ToArray
        tblImgGame.Rows.Add(NewRow)
        ds.Tables.Add(tblImgGame)
        ' -> MostPopularGames

        Dim tblPopGames As New DataSets.tblPopGamesDataTable
        ' Copies only Name and Hours into the typed table that the popular-games subreport reads.
        For Each _Row As DataRow In TempDataTable.Rows
            NewRow = tblPopGames.NewRow
            NewRow("Name") = _Row("Name")
            ' Hours arrive as summed minutes divided by 60 and are rounded here. Math.Round rounds
            ' halves to even, so 2.5 hours shows as 2 and 3.5 as 4.
            NewRow("Hours") = Math.Round(CDbl(_Row("Hours")))
            tblPopGames.Rows.Add(NewRow)
        Next
        ds.Tables.Add(tblPopGames)

        ' Average utilization for the whole period
        KeyFiguresAvgUtilization = GetAverageUtilization(StartDate, EndDate)

        ' Usabilityreport with chart for every day of period
        DrawDailyUsabilityChart(StartDate, EndDate, ImgUsabilityChart, KeyFiguresAvgUtilization)

        ' The daily utilization chart, assigned ByRef by DrawDailyUsabilityChart, is stored as
        ' JPEG bytes in tblImageUsability.
        ImgUsabilityChart.Save(UsabilityChartStream, Drawing.Imaging.ImageFormat.Jpeg)
        ImgUsabilityChart.Dispose()
        Dim tblImg As New DataSets.tblImageUsabilityDataTable
        NewRow = tblImg.NewRow
        NewRow("Image") = UsabilityChartStream.ToArray
        tblImg.Rows.Add(NewRow)
        ds.Tables.Add(tblImg)

        ' Usabilityreport. Chart for every weekday.
        ' All days up to the $EndDate are included.
        ' $StartDate parameter not used.
        TempDataTable = DrawWeeklyUsabilityChart(EndDate, ImgUsabilityChartWeekly)
        ' The weekly chart covers every session before EndDate, so its figures are not limited to
        ' the reporting period.
        ImgUsabilityChartWeekly.Save(UsabilityChartWeeklyStream, Drawing.Imaging.ImageFormat.Jpeg)
        ImgUsabilityChartWeekly.Dispose()

        Dim tblWeekImg As New DataSets.tblWeeklyHoursImageDataTable
        NewRow = tblWeekImg.NewRow
        NewRow("Image") = UsabilityChartWeeklyStream.ToArray
        tblWeekImg.Rows.Add(NewRow)
        ds.Tables.Add(tblWeekImg)

        ' The returned table holds only Hours and Weekday, because DrawWeeklyUsabilityChart has
        ' already dropped its numeric day column.
        Dim tblWeekUsage As New DataSets.tblWeeklyHoursDataTable
        For Each _Row As DataRow In TempDataTable.Rows
            NewRow = tblWeekUsage.NewRow
            NewRow("Weekday") = _Row("Weekday")
            ' Rounding to 0 decimals behaves like the one-argument Math.Round above: halves go to
            ' the even whole number.
            NewRow("Hours") = Math.Round(CDbl(_Row("Hours")), 0)
            tblWeekUsage.Rows.Add(NewRow)
        Next
        ds.Tables.Add(tblWeekUsage)

        ' Least used Games
        TempDataTable = GetLeastUsedGames(ViewStates.NumLeastPopular, StartDate, EndDate)
        ' The least-used list is limited to one application category and ordered ascending, so its
        ' first rows are the applications with the fewest minutes. Applications with no recorded
        ' use in the period have no detail rows and never appear.
        Dim tblLeastUsedGames As New DataSets.TblLeastUsedGamesDataTable
        For Each _Row As DataRow In TempDataTable.Rows
            NewRow = tblLeastUsedGames.NewRow
            NewRow("Name") = _Row("Name")
            NewRow("Hours") = Math.Round(CDbl(_Row("Hours")))
            tblLeastUsedGames.Rows.Add(NewRow)
        Next
        ds.Tables.Add(tblLeastUsedGames)

        ' License info
        TempDataTable = GetLicenseInfo(StartDate, EndDate)
        ' One row per licence setup name, with the number of log entries reached in the period.
        Dim tblLicenseInfo As New DataSets.tblLicenseInfoDataTable
        For Each _Row As DataRow In TempDataTable.Rows
            NewRow = tblLicenseInfo.NewRow
            NewRow("Name") = _Row("Name")
            NewRow("CountID") = _Row("CountID")
            tblLicenseInfo.Rows.Add(NewRow)
        Next
        ds.Tables.Add(tblLicenseInfo)

        ' Technical Overview
        ' Show latest error report for each PC
        TempDataTable = GetTechnicalOverview()
        ' One row per PC with the description of its newest report; GetTechnicalOverview picks
        ' that row differently depending on the database type.
        Dim tblTechnicalOverview As New DataSets.tblTechnicalOverviewDataTable
        For Each _Row As DataRow In TempDataTable.Rows
            NewRow = tblTechnicalOverview.NewRow
            NewRow("PC") = _Row("PC")
            NewRow("LastOfDescription") = _Row("LastOfDescription")
            tblTechnicalOverview.Rows.Add(NewRow)
        Next
        ds.Tables.Add(tblTechnicalOverview)

        ' Products
        ' Show all products with status below or at warning-level
        TempDataTable = GetBelowStockItems()
        ' Stock figures are not filtered by date, so they show the product table as it stands when
        ' the report is built.
        Dim tblStock As New DataSets.tblStockDataTable
        For Each _Row As DataRow In TempDataTable.Rows
            NewRow = tblStock.NewRow
            NewRow("Item") = _Row("Item")
            NewRow("CurrentStock") = _Row("CurrentStock")
            NewRow("StockLimit") = _Row("StockLimit")
            tblStock.Rows.Add(NewRow)
        Next
        ds.Tables.Add(tblStock)

        ' Employees
        TempDataTable = GetEmployeeHours(StartDate, EndDate)
        ' Each employee row triggers three more queries, one per custom-price figure, so N
        ' employees cost 3N extra round trips.
        Dim tblEmployee As New DataSets.tblEmployeeDataTable
        For Each _Row As DataRow In TempDataTable.Rows
            NewRow = tblEmployee.NewRow
            NewRow("Name") = _Row("Name")
            ' SumOfMinutes becomes whole hours: 90 minutes gives 1.5, which rounds to 2; 150
            ' minutes gives 2.5, which rounds to even as 2.
            NewRow("Hours") = Math.Round(CInt(_Row("SumOfMinutes")) / 60)
            ' Custom-price time comes back in minutes and is turned into hours the same way; the
            ' product and offer figures stay as plain counts.
            NewRow("QtyOfHoursAtCustomPrice") = Math.Round(GetQtyOfMinutesAtCustomPrice(StartDate, EndDate, CInt(_Row("ID"))) / 60)
            NewRow("QtyOfProductsAtCustomPrice") = GetQtyOfProductsAtCustomPrice(StartDate, EndDate, CInt(_Row("ID")))
            NewRow("QtyOfOffersAtCustomPrice") = GetQtyOfOffersAtCustomPrice(StartDate, EndDate, CInt(_Row("ID")))
            tblEmployee.Rows.Add(NewRow)
        Next
        ds.Tables.Add(tblEmployee)

        ' Income for each usergroup
        TempDataTable = GetTotalIncomeForEachUserGroup(StartDate, EndDate)
        ' Only transactions whose user belongs to a user group are counted, because of the inner
        ' joins. The per-group figures can therefore add up to less than the total income.
        Dim tblUserGroupIncome As New DataSets.tblUserGroupIncomeDataTable
        For Each _Row As DataRow In TempDataTable.Rows
            NewRow = tblUserGroupIncome.NewRow
            NewRow("Name") = _Row("Name")
            ' FormatCurrency uses the current culture, so the Income column holds text rather than
            ' a number.
            NewRow("Income") = FormatCurrency(CDbl(_Row("Income")))
            tblUserGroupIncome.Rows.Add(NewRow)
        Next
        ds.Tables.Add(tblUserGroupIncome)

        ' Most profitable customers
        TempDataTable = GetCustomersSpendingMostMoney(ViewStates.NumCustomers, StartDate, EndDate)
        ' Only accounts with AccountStatus set and a username not matching the guest pattern are
        ' ranked.
        Dim tblCustomersSpendingMostMoney As New DataSets.tblCustomersSpendingMostMoneyDataTable
        For Each _Row As DataRow In TempDataTable.Rows
            NewRow = tblCustomersSpendingMostMoney.NewRow
            NewRow("Name") = _Row("Name")
            NewRow("Income") = FormatCurrency(CDbl(_Row("Income")))
            tblCustomersSpendingMostMoney.Rows.Add(NewRow)
        Next
        ds.Tables.Add(tblCustomersSpendingMostMoney)

        ' Most profitable products
        TempDataTable = GetMostProfitableProducts(ViewStates.NumProducts, StartDate, EndDate)
        Dim tblMostProfitableProducts As New DataSets.tblMostProfitableProductsDataTable
        For Each _Row As DataRow In TempDataTable.Rows
            NewRow = tblMostProfitableProducts.NewRow
            NewRow("Name") = _Row("Name")
            NewRow("Qty") = _Row("Qty")
            ' Income and Cost are formatted as returned; Profit is converted to Double first.
            NewRow("Income") = FormatCurrency(_Row("Income"))
            NewRow("Cost") = FormatCurrency(_Row("Cost"))
            NewRow("Profit") = FormatCurrency(CDbl(_Row("Profit")))
            tblMostProfitableProducts.Rows.Add(NewRow)
        Next
        ds.Tables.Add(tblMostProfitableProducts)

        ' Most profitable offers
        TempDataTable = GetMostProfitableOffers(ViewStates.NumOffers, StartDate, EndDate)
        ' An offer can appear more than once here when it was sold at different prices, because
        ' the query groups by name and per-sale margin.
        Dim tblMostProfitableOffers As New DataSets.tblMostProfitableOffersDataTable
        For Each _Row As DataRow In TempDataTable.Rows
            NewRow = tblMostProfitableOffers.NewRow
            NewRow("Name") = _Row("Name")
            NewRow("Qty") = _Row("Qty")
            NewRow("Income") = FormatCurrency(_Row("Income"))
            NewRow("Cost") = FormatCurrency(_Row("Cost"))
            NewRow("Profit") = FormatCurrency(CDbl(_Row("Profit")))
            tblMostProfitableOffers.Rows.Add(NewRow)
        Next
        ds.Tables.Add(tblMostProfitableOffers)

        ' Products not sold
        TempDataTable = GetProductsNotSold(StartDate, EndDate)
        ' Lists each unsold product with its group name; this data is queried even on daily
        ' reports, where the section is hidden.
        Dim tblProductsNotSold As New DataSets.tblProductsNotSoldDataTable
        For Each _Row As DataRow In TempDataTable.Rows
            NewRow = tblProductsNotSold.NewRow
            NewRow("Name") = _Row("Name")
            NewRow("GroupName") = _Row("GroupName")
            tblProductsNotSold.Rows.Add(NewRow)
        Next
        ds.Tables.Add(tblProductsNotSold)

        ' Total users signed up until enddate
        Dim tblTotalUsers As New DataSets.tblTotalUsersDataTable
        ' Unlike the other lists this count has no start date. It covers every non-guest user
        ' created before EndDate, grouped by user group.
        TempDataTable = GetTotalUsersUpToDate(EndDate)
        For Each _Row As DataRow In TempDataTable.Rows
            NewRow = tblTotalUsers.NewRow
            NewRow("Total") = _Row("Total")
            NewRow("UserGroupName") = _Row("UserGroupName")
            tblTotalUsers.Rows.Add(NewRow)
        Next
        ds.Tables.Add(tblTotalUsers)

        ' Key figures
        custReport = New CRMainReport
        ' Visitors are counted as distinct UserIDs with a session in the period. The total and
        ' open-account counts below ignore the dates entirely.
        KeyFiguresNumOfCustomersVisited = GetTotalNumOfCustomersVisited(StartDate, EndDate)
        KeyFiguresNumOfCustomers = GetTotalNumOfCustomers()
        KeyFiguresNumOfCustomersWithOpenAccount = GetTotalNumOfCustomersWithOpenAccount()
        KeyFiguresIncome = GetTotalIncome(StartDate, EndDate)
        ' Counts accounts created in the period. The same query runs again for
        ' txtTotalUsersSignedUp below, so both fields show the same number.
        KeyFiguresNumOfUsers = GetTotalUsers(StartDate, EndDate)
        ' Each text is found by subreport file name, section index and object name, so these must
        ' match the layout of CRMainReport's subreports.
        CType(custReport.Subreports.Item("CRKeyFigures.rpt").ReportDefinition.Sections(2).ReportObjects("txtTotalRevenue"), TextObject).Text = FormatCurrency(KeyFiguresIncome)
        CType(custReport.Subreports.Item("CRKeyFigures.rpt").ReportDefinition.Sections(2).ReportObjects("txtTotalNumOfCustomers"), TextObject).Text = KeyFiguresNumOfCustomers.ToString
        CType(custReport.Subreports.Item("CRKeyFigures.rpt").ReportDefinition.Sections(2).ReportObjects("txtTotalUsers"), TextObject).Text = KeyFiguresNumOfUsers.ToString
        ' These captions in braces are fixed. They do not include the NumMostPopularGames or
        ' NumLeastPopular counts that limit the lists.
        CType(custReport.Subreports.Item("CRMostPopularGames.rpt").ReportDefinition.Sections(1).ReportObjects("txtNumGames"), TextObject).Text = "{Most popular games and applications}"
        CType(custReport.Subreports.Item("CRLeastUsedGames.rpt").ReportDefinition.Sections(1).ReportObjects("txtLeastUsedGames"), TextObject).Text = "{Least used games}"
        CType(custReport.Subreports.Item("CRUtilization.rpt").ReportDefinition.Sections(3).ReportObjects("txtTotalUsersSignedUp"), TextObject).Text = GetTotalUsers(StartDate, EndDate).ToString
        ' The average session length in minutes becomes long-form text; 135 minutes, for example,
        ' turns into "2 {hours} 15 {minutes}".
        CType(custReport.Subreports.Item("CRUtilization.rpt").ReportDefinition.Sections(3).ReportObjects("txtAvgStatyingPeriod"), TextObject).Text = TimeToText(GetAverageStayingPeriod(StartDate, EndDate), True)
        CType(custReport.Subreports.Item("CRUtilization.rpt").ReportDefinition.Sections(3).ReportObjects("txtAvgUtilization"), TextObject).Text = KeyFiguresAvgUtilization.ToString & "%"
        CType(custReport.Subreports.Item("CRUtilization.rpt").ReportDefinition.Sections(3).ReportObjects("txtTotalCustomersVisited"), TextObject).Text = KeyFiguresNumOfCustomersVisited.ToString
        ' The "with user account" figure is the same count of all non-guest users shown as the
        ' total number of customers.
        CType(custReport.Subreports.Item("CRUtilization.rpt").ReportDefinition.Sections(3).ReportObjects("txtTotalCustomersWithUserAccount"), TextObject).Text = KeyFiguresNumOfCustomers.ToString
        CType(custReport.Subreports.Item("CRUtilization.rpt").ReportDefinition.Sections(3).ReportObjects("txtTotalCustomersWithOpenUserAccount"), TextObject).Text = KeyFiguresNumOfCustomersWithOpenAccount.ToString
        CType(custReport.Subreports.Item("CRFinancial.rpt").ReportDefinition.Sections(1).ReportObjects("txtTotalIncome"), TextObject).Text = FormatCurrency(KeyFiguresIncome)
        ' Average income divides period income by all non-guest accounts, not by the visitors in
        ' the period: 5000 over 200 accounts gives 25, and no accounts give 0.
        CType(custReport.Subreports.Item("CRFinancial.rpt").ReportDefinition.Sections(1).ReportObjects("txtAvgIncome"), TextObject).Text = FormatCurrency(If(KeyFiguresNumOfCustomers = 0, 0, KeyFiguresIncome / KeyFiguresNumOfCustomers))
        CType(custReport.Subreports.Item("CRFCustomersSpendingMostMoney.rpt").ReportDefinition.Sections(1).ReportObjects("txtNumCustomers"), TextObject).Text = "{Most profitable customers}"
        CType(custReport.Subreports.Item("CRFMostProfitableProducts.rpt").ReportDefinition.Sections(1).ReportObjects("txtNumProducts"), TextObject).Text = "{Most profitable products}"
        CType(custReport.Subreports.Item("CRFMostProfitableOffers.rpt").ReportDefinition.Sections(1).ReportObjects("txtNumOffers"), TextObject).Text = "{Most profitable offers}"
        ' Suppression is decided from the possibly modified local ViewStates, so daily reports
        ' lose the sections cleared above.
        ViewSections(custReport, ViewStates)
        ' Binds all the typed tables, chart images included, to the report in one call.
        custReport.SetDataSource(ds)

        ' The header title and period text come from the Select Case at the top, after any switch
        ' from Monthly to Period.
        CType(custReport.Header.ReportObjects("lblHeadline"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ReportTitle
        CType(custReport.Header.ReportObjects("lblPeriod"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = DateString

        ' These two calls run only after every caption and header text has been set.
        ReportHandling.TranslateReport(custReport)
        ReportHandling.UpdateReportFields(custReport)

        'Return the generated report.
        Return custReport
    End Function

    ''' <summary>
    ''' Sums each application's minutes in the period, keeps the top PopularNumber and draws them as
    ''' a 3-D pie chart into ChartImage. With no rows it assigns a 10 by 10 bitmap with nothing
    ''' drawn, so the caller can always save an image. It returns the query table so the caller can
    ''' list the same figures.
    ''' </summary>
    Private Shared Function DrawMostPopularGamesGraph(ByVal PopularNumber As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByRef ChartImage As Drawing.Bitmap) As DataTable
        Dim dt As DataTable
        Dim SQL As String

        ' Unlike GetLeastUsedGames this query has no category filter, so every kind of application
        ' competes for the top places.
        SQL = "SELECT TOP " & PopularNumber & " Applications.Name As Name, " & _
              "Sum(StatisticsApplicationDetails.Minutes)/60 AS Hours " & _
              "FROM Applications INNER JOIN (StatisticsApplicationDetails INNER JOIN " & _
              "StatisticsMain ON StatisticsApplicationDetails.MainID = StatisticsMain.ID) " & _
              "ON Applications.ID = StatisticsApplicationDetails.ApplicationID " & _
              "WHERE((" & _
                Classes.Database.SQL.GetDateBetween("StatisticsMain.StartDateTime", StartDate, EndDate) & ")) " & _
              "GROUP BY Applications.Name " & _
              "ORDER BY Sum(StatisticsApplicationDetails.Minutes) DESC"

        dt = OpenDataTable(SQL)

        'Checks if there is any rows....
        If dt.Rows.Count = 0 Then
            ' The empty-period case still gives the caller a bitmap to save, avoiding a call on
            ' Nothing.
            ChartImage = New Drawing.Bitmap(10, 10)
        Else

            With New SoftwareFX.ChartFX.Chart
                .Size = New Size(900, 450)
                .Gallery = Gallery.Pie
                .BackColor = Color.White
                .BorderColor = Color.White
                .BorderObject = Nothing
                .Chart3D = True
                .DataSource = dt
                .LegendBox = True
                ' The legend font keeps the chart's own font family and only changes its size to
                ' 12 points.
                CType(.LegendBoxObj, SoftwareFX.ChartFX.LegendBoxBase).Font = New Font(CType(.LegendBoxObj, SoftwareFX.ChartFX.LegendBoxBase).Font.FontFamily, 12, FontStyle.Regular, GraphicsUnit.Point)

                ' Rows are ordered by minutes descending, so point 0 is the most used application
                ' and its slice is the one set apart.
                .Point(0).SeparateSlice = 45

                Dim GalleryObj As SoftwareFX.ChartFX.GalleryObj.Pie = CType(.GalleryObj, SoftwareFX.ChartFX.GalleryObj.Pie)

                GalleryObj.LabelsInside = True

                ' The chart object exists only to draw into this bitmap, which matches its 900 by
                ' 450 size.
                ChartImage = New Drawing.Bitmap(.Width, .Height)
                .DrawToBitmap(ChartImage, New Drawing.Rectangle(0, 0, .Width, .Height))
                .Dispose()

            End With

        End If

        Return dt

    End Function

    ''' <summary>
    ''' Lowest-usage applications whose ApplicationCategories.CategoryID is 1, ordered by summed
    ''' minutes ascending. The ordering is what makes TOP keep the least used rather than the most
    ''' used.
    ''' </summary>
    Private Shared Function GetLeastUsedGames(ByVal PopularNumber As Integer, _
                                              ByVal sdate As Date, _
                                              ByVal edate As Date) As DataTable

        Return OpenDataTable("SELECT TOP " & PopularNumber & " Applications.Name As Name, " & _
                                 "Sum(StatisticsApplicationDetails.Minutes)/60 AS Hours " & _
                                 "FROM ApplicationCategories INNER JOIN ((StatisticsApplicationDetails " & _
                                 "INNER JOIN Applications ON StatisticsApplicationDetails.ApplicationID = Applications.ID) " & _
                                 "INNER JOIN StatisticsMain ON StatisticsApplicationDetails.MainID = StatisticsMain.ID) " & _
                                 "ON ApplicationCategories.ID = Applications.CategoryID " & _
                                 "WHERE(((ApplicationCategories.CategoryID) = 1) And (" & _
                                    Classes.Database.SQL.GetDateBetween("StatisticsMain.StartDateTime", sdate, edate) & ")) " & _
                                 "GROUP BY Applications.Name " & _
                                 "ORDER BY Sum(StatisticsApplicationDetails.Minutes)")

    End Function

    ''' <summary>
    ''' Counts log entries per licence setup name with DateReached in the period, most frequent
    ''' first. Setups with no entries in the period are left out by the inner join.
    ''' </summary>
    Private Shared Function GetLicenseInfo(ByVal sdate As Date, ByVal edate As Date) As DataTable

        Return OpenDataTable("SELECT LicenseSetups.Name As Name, " & _
                                          "Count(LicenseSetupsLog.ID) AS CountID " & _
                                          "FROM LicenseSetups INNER JOIN LicenseSetupsLog " & _
                                          "ON LicenseSetups.ID=LicenseSetupsLog.LicenseSetupID " & _
                                          "WHERE((" & _
                                            Classes.Database.SQL.GetDateBetween("LicenseSetupsLog.DateReached", sdate, edate) & ")) " & _
                                          "GROUP BY LicenseSetups.Name " & _
                                          "ORDER BY Count(LicenseSetupsLog.ID) DESC")
    End Function

    ''' <summary>
    ''' Returns one row per computer that has a report with Progress below 4, as a PC label,
    ''' description and last progress date. Access supports the Last aggregate, so one grouped query
    ''' is enough there. Other databases take the highest report ID per computer and fetch those
    ''' rows in a second query.
    ''' </summary>
    Private Shared Function GetTechnicalOverview() As DataTable
        Dim dt As DataTable
        Dim SQLCriteria As String

        If Classes.Database.CurrentDatabaseType = Classes.Database.DatabaseType.Access Then
            ' Concat builds the PC label from the text 'PC' and the computer's ID, so the label
            ' works the same on every database type.
            Return OpenDataTable("SELECT " & _
                                              Classes.Database.SQL.Concat("'PC'", "ComputerID") & " AS PC, " & _
                                              "Last(Description) AS LastOfDescription, " & _
                                              "Last(LastProgressDate) AS LastOfLastProgressDate " & _
                                              "FROM ComputerErrorReports " & _
                                              "WHERE Progress < 4 " & _
                                              "GROUP BY ComputerID")
        Else
            'For all other than Access
            dt = OpenDataTable("SELECT Max(ID) AS ReportID " & _
                                "FROM ComputerErrorReports " & _
                                "WHERE Progress < 4 " & _
                                "GROUP BY ComputerID")


            ' Starting with a false condition lets every ID be appended with OR, and it yields no
            ' rows when no report qualifies. IDs 5 and 9 give "1=0 OR ComputerErrorReports.ID = 5
            ' OR ComputerErrorReports.ID = 9".
            SQLCriteria = "1=0 "
            For Each Row As DataRow In dt.Rows
                SQLCriteria = SQLCriteria & "OR ComputerErrorReports.ID = " & Row("ReportID").ToString & " "
            Next

            Return OpenDataTable("SELECT " & _
                  Classes.Database.SQL.Concat("'PC'", "ComputerID") & " AS PC, " & _
                  "Description AS LastOfDescription, " & _
                  "LastProgressDate AS LastOfLastProgressDate " & _
                  "FROM ComputerErrorReports " & _
                  "WHERE " & SQLCriteria)

        End If

    End Function

    ''' <summary>
    ''' Active products whose stock is at or below their warning level. Stock 5 with a warning of 5
    ''' is listed. A warning of -1 or lower leaves the product out whatever its stock.
    ''' </summary>
    Private Shared Function GetBelowStockItems() As DataTable

        Return OpenDataTable("SELECT Products.Name As Item, " & _
                                        "Products.Stock As CurrentStock, " & _
                                        "Products.StockWarning As StockLimit " & _
                                        "FROM(Products) " & _
                                        "WHERE (((Products.Stock)<=[StockWarning]) " & _
                                        "AND ((Products.StockWarning)>-1) " & _
                                        "AND ((Products.Active)=True))")

    End Function

    ''' <summary>
    ''' Sums logged work minutes per employee in the period. Grouping on both username and ID keeps
    ''' two employees with the same username apart. The ID column is what the caller passes to the
    ''' three custom-price helpers.
    ''' </summary>
    Private Shared Function GetEmployeeHours(ByVal sdate As Date, ByVal edate As Date) As DataTable

        Return OpenDataTable("SELECT Employees.Username As Name, " & _
                                    "Employees.ID As ID, " & _
                                    "Sum(LogEmployeesWork.Minutes) AS SumOfMinutes " & _
                                    "FROM Employees INNER JOIN LogEmployeesWork ON Employees.ID = LogEmployeesWork.EmployeeID " & _
                                    "WHERE((" & _
                                      Classes.Database.SQL.GetDateBetween("LogEmployeesWork.StartDateTime", sdate, edate) & ")) " & _
                                    "GROUP BY Employees.Username,Employees.ID")

    End Function

    ''' <summary>
    ''' Sums SpecialTimeMinutes of custom-priced FinancialOffers rows whose OfferID is -1. Offers
    ''' are counted separately with OfferID above 0, so no row falls into both figures. The result
    ''' is 0 when the employee has no such rows.
    ''' </summary>
    Private Shared Function GetQtyOfMinutesAtCustomPrice(ByVal StartDate As Date, ByVal EndDate As Date, ByVal EmployeeID As Integer) As Integer

        Return GetFirstItemAsInteger("SELECT Sum(FinancialOffers.SpecialTimeMinutes) AS SumOfSpecialTimeMinutes " & _
                                "FROM FinancialOffers " & _
                                "WHERE (((FinancialOffers.OfferID)=-1) AND ((FinancialOffers.EmployeeID)=" & EmployeeID & ") " & _
                                "AND ((FinancialOffers.CustomPriceUsed)<>0)) " & _
                                "AND ((" & _
                                  Classes.Database.SQL.GetDateBetween("FinancialOffers.DateAdded", StartDate, EndDate) & "))")

    End Function

    ''' <summary>
    ''' Counts custom-priced sale rows, not units sold: one row selling five items adds 1.
    ''' </summary>
    Private Shared Function GetQtyOfProductsAtCustomPrice(ByVal StartDate As Date, ByVal EndDate As Date, ByVal EmployeeID As Integer) As Integer

        Return GetFirstItemAsInteger("SELECT Count(FinancialProducts.ID) AS QtyOfProductsAtCustomPrice " & _
                                "FROM FinancialProducts " & _
                                "WHERE (((FinancialProducts.EmployeeID)=" & EmployeeID & ") AND ((FinancialProducts.CustomPriceUsed)<>0)) " & _
                                "AND ((" & _
                                  Classes.Database.SQL.GetDateBetween("FinancialProducts.DateAdded", StartDate, EndDate) & "))")

    End Function

    ''' <summary>
    ''' Counts custom-priced offer sales for the employee; only rows with a positive OfferID
    ''' qualify.
    ''' </summary>
    Private Shared Function GetQtyOfOffersAtCustomPrice(ByVal StartDate As Date, ByVal EndDate As Date, ByVal EmployeeID As Integer) As Integer

        Return GetFirstItemAsInteger("SELECT Count(FinancialOffers.ID) AS NumberOfOffersAtCustomPrice " & _
                                    "FROM FinancialOffers " & _
                                    "WHERE (((FinancialOffers.OfferID)>0) AND ((FinancialOffers.EmployeeID)=" & EmployeeID & ") " & _
                                    "AND ((FinancialOffers.CustomPriceUsed)<>0)) " & _
                                    "AND ((" & _
                                      Classes.Database.SQL.GetDateBetween("FinancialOffers.DateAdded", StartDate, EndDate) & "))")
    End Function

    ''' <summary>
    ''' Counts user accounts created in the period, guests included, since no username filter is
    ''' applied.
    ''' </summary>
    Private Shared Function GetTotalUsers(ByVal sdate As Date, ByVal edate As Date) As Integer

        GetTotalUsers = GetFirstItemAsInteger("SELECT Count(Users.ID) AS CountOfID " & _
                                              "FROM(Users) " & _
                                              "WHERE ((" & _
                                                Classes.Database.SQL.GetDateBetween("Users.CreatedDateTime", sdate, edate) & "))")
    End Function

    ''' <summary>
    ''' Average TotalMinutes of sessions started in the period, returned in minutes and rounded by
    ''' GetFirstItemAsInteger; it is 0 when there are no sessions.
    ''' </summary>
    Private Shared Function GetAverageStayingPeriod(ByVal sdate As Date, ByVal edate As Date) As Integer

        Return GetFirstItemAsInteger("SELECT Avg(StatisticsMain.TotalMinutes) AS AvgOfTotalMinutes " & _
                                     "FROM(StatisticsMain) " & _
                                     "WHERE ((" & _
                                       Classes.Database.SQL.GetDateBetween("StatisticsMain.StartDateTime", sdate, edate) & "))")

    End Function

    ''' <summary>
    ''' Averages the stored traffic percentages in the period; a result of 36.5 becomes 36, because
    ''' the integer conversion rounds halves to even.
    ''' </summary>
    Private Shared Function GetAverageUtilization(ByVal sdate As Date, ByVal edate As Date) As Integer

        Return GetFirstItemAsInteger("SELECT Avg(StatisticsTraffic.Percentage) AS AvgOfPercentage " & _
                                        "FROM StatisticsTraffic " & _
                                            "WHERE (( " & _
                                              Classes.Database.SQL.GetDateBetween("StatisticsTraffic.DateAdded", sdate, edate) & "))")

    End Function

    ''' <summary>
    ''' Grouping by UserID leaves one row per user, so the row count is the number of distinct users
    ''' with a session in the period.
    ''' </summary>
    Private Shared Function GetTotalNumOfCustomersVisited(ByVal StartDate As Date, ByVal EndDate As Date) As Integer

        Return OpenDataTable("Select StatisticsMain.UserID " & _
                             "FROM(StatisticsMain) " & _
                             "WHERE((" & _
                               Classes.Database.SQL.GetDateBetween("StatisticsMain.StartDateTime", StartDate, EndDate) & ")) " & _
                             "GROUP BY StatisticsMain.UserID").Rows.Count

    End Function

    ''' <summary>
    ''' Counts every account whose username does not match the guest pattern, regardless of any
    ''' date.
    ''' </summary>
    Private Shared Function GetTotalNumOfCustomers() As Integer
        Return GetFirstItemAsInteger("Select Count(ID) FROM Users WHERE Users.Username Not Like 'guest%'")
    End Function

    ''' <summary>
    ''' Same as the total count, but only accounts whose AccountStatus is True.
    ''' </summary>
    Private Shared Function GetTotalNumOfCustomersWithOpenAccount() As Integer
        Return GetFirstItemAsInteger("SELECT Count(ID) FROM Users WHERE AccountStatus = True AND Users.Username Not Like 'guest%'")
    End Function

    ''' <summary>
    ''' Reads the first column of the first row. It returns 0 both when no row comes back and when
    ''' the value is NULL, which is what Sum gives over no rows.
    ''' </summary>
    Private Shared Function GetFirstItemAsDouble(ByVal SQL As String) As Double

        Dim dt As DataTable = OpenDataTable(SQL)

        If dt.Rows.Count > 0 AndAlso Not TypeOf dt.Rows(0).Item(0) Is DBNull Then
            Return CType(dt.Rows(0).Item(0), Double)
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Same rule as GetFirstItemAsDouble. The conversion to Integer rounds, so averages lose their
    ''' fraction here.
    ''' </summary>
    Private Shared Function GetFirstItemAsInteger(ByVal SQL As String) As Integer
        Dim dt As DataTable = OpenDataTable(SQL)

        If dt.Rows.Count > 0 AndAlso Not TypeOf dt.Rows(0).Item(0) Is DBNull Then
            Return CType(dt.Rows(0).Item(0), Integer)
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Plots each traffic percentage in the period as an area chart scaled from 0 to 1. A red
    ''' dotted line marks AvgUtilization, which the caller passes in whole percent.
    ''' </summary>
    Private Shared Sub DrawDailyUsabilityChart(ByVal sdate As Date, ByVal edate As Date, ByRef ChartImage As Drawing.Bitmap, ByVal AvgUtilization As Integer)
        Dim dt As DataTable

        ' Dividing by 100 puts the values on the 0 to 1 scale that the percentage axis format
        ' expects.
        dt = OpenDataTable("SELECT DateAdded, Percentage/100 as Percentage " & _
                           "FROM StatisticsTraffic " & _
                           "WHERE (" & _
                            Classes.Database.SQL.GetDateBetween("DateAdded", sdate, edate) & ")")

        With New SoftwareFX.ChartFX.Chart
            .Gallery = Gallery.Area
            .BackColor = Color.White
            .BorderColor = Color.White
            .BorderObject = Nothing
            .BackColor = Color.White
            .Size = New System.Drawing.Size(900, 450)

            .AxisX.Visible = False
            .AxisY.Visible = True
            .Font = New Font(.Font.FontFamily, 24, FontStyle.Regular)

            ' With Min 0, Max 1 and Step 0.5 the axis shows three labels: 0%, 50% and 100%.
            With .AxisY
                .Min = 0
                .Max = 1
                .Step = 0.5
                .LabelsFormat.Decimals = 0
                .LabelsFormat.Format = AxisFormat.Percentage
            End With

            .DataSource = dt

            ''////// Line showing the average utilization. /////////////////////////////////////////
            With .ConstantLines.Item(0)
                .Axis = AxisItem.AxisY
                .Color = Color.Red
                .Style = Drawing.Drawing2D.DashStyle.Dot
                .ShowText = True
                .Width = 2
                ' The integer average is scaled the same way as the data: 37 becomes 0.37, so the
                ' line sits at 37% on the axis.
                .Value = AvgUtilization / 100
                .ShowLine = True
            End With
            '//////////////////////////////////////////////////////////////////////////////////////////////////////////////


            ChartImage = New Drawing.Bitmap(.Width, .Height)
            .DrawToBitmap(ChartImage, New Drawing.Rectangle(0, 0, .Width, .Height))
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Sums session hours per weekday for every session before edate and draws them as a bar chart
    ''' into ChartImage. It returns the table with Hours and a Weekday name column.
    ''' </summary>
    Private Shared Function DrawWeeklyUsabilityChart(ByVal edate As Date, ByRef ChartImage As Drawing.Bitmap) As DataTable
        Dim dt As DataTable
        Dim DataRow As DataRow

        ' Access's Weekday and MySQL's DayOfWeek number days 1 for Sunday through 7 for Saturday;
        ' each session adds TotalMinutes / 60 hours to its day.
        Dim WeekdayFunction As String = If(Classes.Database.CurrentDatabaseType = Classes.Database.DatabaseType.Access, "Weekday", "DayOfWeek")
        dt = OpenDataTable("SELECT " & WeekdayFunction & "([StartDateTime]) AS WeekDayTemp, " & _
                                "Sum([TotalMinutes]/60) AS Hours " & _
                                "FROM StatisticsMain  " & _
                                "WHERE((" & _
                                 Classes.Database.SQL.GetDateBefore("StatisticsMain.StartDateTime", edate) & ")) " & _
                                "GROUP BY " & WeekdayFunction & "([StartDateTime])")

        '//////////////// Adding weekday-name //////////////////////////////
        dt.Columns.Add("Weekday")
        ' Subtracting 1 maps the 1-based day number onto DayOfWeek, where Sunday is 0: a value of
        ' 2 becomes Monday. Any value outside the seven members gives an empty name.
        For Each DataRow In dt.Rows
            ' Index 2 is the column just added, after WeekDayTemp at 0 and Hours at 1.
            DataRow.Item(2) = WeekDayName(CType(CInt(DataRow.Item(0)) - 1, DayOfWeek))
        Next
        ' Removing the numeric day leaves Hours and Weekday, so the chart and the caller only see
        ' day names.
        dt.Columns.Remove("WeekDayTemp")
        '////////////////////////////////////////////////////////////////////


        With New SoftwareFX.ChartFX.Chart
            .Font = New Font(.Font.FontFamily, 24, FontStyle.Regular)
            .Gallery = Gallery.Bar
            .BackColor = Color.White
            .BorderColor = Color.White
            .BorderObject = Nothing
            .BackColor = Color.White
            .Size = New System.Drawing.Size(900, 900)

            .AxisX.Visible = True
            .AxisY.Visible = True
            .AxisY.LabelsFormat.Decimals = 0
            .AxisX.LabelAngle = 90
            .DataSource = dt

            ChartImage = New Drawing.Bitmap(.Width, .Height)
            .DrawToBitmap(ChartImage, New Drawing.Rectangle(0, 0, .Width, .Height))
            .Dispose()
        End With


        Return dt

    End Function

    ''' <summary>
    ''' Sums all transaction amounts dated in the period; it is 0 when there are none.
    ''' </summary>
    Private Shared Function GetTotalIncome(ByVal sdate As Date, ByVal edate As Date) As Double

        Return GetFirstItemAsDouble("SELECT Sum(FinancialTransactions.TotalAmount) AS SumOfTotalAmount " & _
                                                        "FROM(FinancialTransactions) " & _
                                                        "WHERE ((" & _
                                                          Classes.Database.SQL.GetDateBetween("FinancialTransactions.Date", sdate, edate) & "))")

    End Function

    ''' <summary>
    ''' Groups the period's transactions by the user group of the paying user, highest income first.
    ''' </summary>
    Private Shared Function GetTotalIncomeForEachUserGroup(ByVal sdate As Date, ByVal edate As Date) As DataTable

        Return OpenDataTable("SELECT Sum(FinancialTransactions.TotalAmount) AS Income, " & _
                                "Usergroups.Name " & _
                                "FROM (FinancialTransactions INNER JOIN Users ON FinancialTransactions.UserID = Users.ID) " & _
                                "INNER JOIN Usergroups ON Users.UsergroupID = Usergroups.ID " & _
                                "WHERE((" & _
                                  Classes.Database.SQL.GetDateBetween("FinancialTransactions.Date", sdate, edate) & ")) " & _
                                "GROUP BY Usergroups.Name " & _
                                "ORDER BY Sum(FinancialTransactions.TotalAmount) DESC")

    End Function

    ''' <summary>
    ''' Ranks usernames by their summed transaction amounts in the period. Guest-pattern names and
    ''' accounts without AccountStatus set are excluded before ranking.
    ''' </summary>
    Private Shared Function GetCustomersSpendingMostMoney(ByVal NumCustomers As Integer, ByVal sdate As Date, ByVal edate As Date) As DataTable

        Return OpenDataTable("SELECT TOP " & NumCustomers & " Sum(FinancialTransactions.TotalAmount) AS Income, Users.Username As Name " & _
                                            "FROM Users INNER JOIN FinancialTransactions ON " & _
                                            "Users.ID = FinancialTransactions.UserID " & _
                                            "WHERE ((" & _
                                              Classes.Database.SQL.GetDateBetween("FinancialTransactions.Date", sdate, edate) & ") " & _
                                            "AND ((Users.Username) Not Like 'guest%') AND ((Users.AccountStatus)=True)) " & _
                                            "GROUP BY Users.Username " & _
                                            "ORDER BY Sum(FinancialTransactions.TotalAmount) DESC ")

    End Function

    Private Shared Function GetMostProfitableProducts(ByVal NumProducts As Integer, ByVal sdate As Date, ByVal edate As Date) As DataTable
        Dim MostProfitableProducts As DataTable

        ' Profit is summed per sale row as TotalPrice minus CostPrice times Number: a row with
        ' price 30 and 5 units at cost 4 gives 10. Cost sums CostPrice times Number, 20 there.
        MostProfitableProducts = OpenDataTable("SELECT TOP " & NumProducts & " Products.Name AS Name, " & _
                                    "Sum(FinancialProducts.Number) AS QTY, " & _
                                    "Sum(FinancialProducts.TotalPrice) AS Income, " & _
                                    "Sum([costprice]*[number]) AS Cost, " & _
                                    "Sum([TotalPrice]-[costprice]*[number]) AS Profit " & _
                                    "FROM Products INNER JOIN FinancialProducts " & _
                                    "ON Products.ID = FinancialProducts.ProductID " & _
                                    "WHERE " & Classes.Database.SQL.GetDateBetween("FinancialProducts.DateAdded", sdate, edate) & " " & _
                                    "AND Products.Active = True " & _
                                    "GROUP BY Products.Name " & _
                                    "ORDER BY Sum([TotalPrice]-[costprice]*[number]) DESC")

        'Because there is limitations in access you cant do SELECT TOP 10 with group-by. 
        'This is a simple way to exclude the extra rows.
        With MostProfitableProducts.Rows
            ' Rows beyond NumProducts are dropped from the end; because the rows are ordered by
            ' profit descending, the least profitable go. For example, 12 rows with NumProducts 10
            ' lose their last two.
            While .Count > NumProducts
                .Remove(.Item(.Count - 1))
            End While
        End With

        Return MostProfitableProducts

    End Function

    Private Shared Function GetMostProfitableOffers(ByVal NumOffers As Integer, ByVal sdate As Date, ByVal edate As Date) As DataTable
        Dim MostProfitableOffers As DataTable

        ' Grouping on name and per-sale margin splits an offer by price. Three sales at 50 with
        ' cost 20, plus one at 40, give two rows: profit 30, QTY 3, income 150, and profit 20, QTY
        ' 1, income 40.
        MostProfitableOffers = OpenDataTable("SELECT TOP " & NumOffers & " Offers.Name, " & _
                                             "[TotalPrice]-[costprice] AS Profit, " & _
                                             "Count(FinancialOffers.ID) AS QTY, " & _
                                             "Sum(FinancialOffers.TotalPrice) AS Income, " & _
                                             "Sum(Offers.CostPrice) AS Cost " & _
                                             "FROM FinancialOffers INNER JOIN Offers " & _
                                             "ON FinancialOffers.OfferID = Offers.ID " & _
                                             "WHERE ((" & _
                                               Classes.Database.SQL.GetDateBetween("FinancialOffers.DateAdded", sdate, edate) & ") " & _
                                             "AND ((Offers.Active)=True)) " & _
                                             "GROUP BY Offers.Name, [TotalPrice]-[costprice] " & _
                                             "ORDER BY [TotalPrice]-[costprice] DESC")


        'Because there is limitations in access you cant do SELECT TOP 10 with group-by. 
        'This is a simple way to exclude the extra rows.
        With MostProfitableOffers.Rows
            ' Same trimming as for products: the lowest margins at the end are removed until
            ' NumOffers rows remain.
            While .Count > NumOffers
                .Remove(.Item(.Count - 1))
            End While
        End With

        Return MostProfitableOffers

    End Function

    ''' <summary>
    ''' Lists active products that are neither Print nor Discount and have no sale in the period.
    ''' The subquery matches by product name, so a sale of any qualifying product with the same name
    ''' counts as sold. The outer GROUP BY removes duplicate name and group pairs.
    ''' </summary>
    Private Shared Function GetProductsNotSold(ByVal sdate As Date, ByVal edate As Date) As DataTable

        Return OpenDataTable("SELECT MainProducts.Name AS Name, " & _
                                "ProductGroups.Name As GroupName " & _
                                "FROM Products AS MainProducts, ProductGroups " & _
                                "WHERE (((MainProducts.Active)=True) " & _
                                "AND ((MainProducts.Print)=False) " & _
                                "AND ((MainProducts.Discount)=False) " & _
                                "AND ((MainProducts.GroupID)=ProductGroups.ID)) " & _
                                "AND NOT EXISTS (SELECT Products.Name " & _
                                "FROM FinancialProducts " & _
                                "RIGHT JOIN Products ON FinancialProducts.ProductID = Products.ID " & _
                                "WHERE (((Products.Active)=True) " & _
                                "AND ((Products.Print)=False) " & _
                                "AND ((Products.Discount)=False) " & _
                                "AND (" & Classes.Database.SQL.GetDateBetween("FinancialProducts.DateAdded", sdate, edate) & ")) AND MainProducts.Name = Products.Name " & _
                                "GROUP BY Products.Name " & _
                                "ORDER BY Count(FinancialProducts.ID)) " & _
                                "GROUP BY MainProducts.Name, ProductGroups.Name")
    End Function

    ''' <summary>
    ''' Counts non-guest users per user group created before edate, largest group first. Users whose
    ''' group ID matches no group are dropped by the inner join.
    ''' </summary>
    Private Shared Function GetTotalUsersUpToDate(ByVal edate As Date) As DataTable

        Return OpenDataTable("SELECT Count(Users.ID) AS Total, Usergroups.Name AS UserGroupName FROM Usergroups " & _
                             "INNER JOIN Users ON Usergroups.ID = Users.UsergroupID " & _
                             "WHERE ((" & _
                               Classes.Database.SQL.GetDateBefore("Users.CreatedDateTime", edate) & ") " & _
                             "AND ((Users.Username) Not Like 'guest%')) " & _
                             "GROUP BY Usergroups.Name " & _
                             "ORDER BY Count(Users.ID) DESC")

    End Function

    ''' <summary>
    ''' Sets EnableSuppress on each report section from its flag. The three parent sections, for
    ''' utilization, financial and games, stay visible when any of their child flags is set, so a
    ''' single child can still show.
    ''' </summary>
    Private Shared Sub ViewSections(ByVal custReport As CRMainReport, ByVal ViewSectionStates As ViewStates)

        'First showing all sections and then suppresses them if not needed.

        'KeyFigures:
        If ViewSectionStates.KeyFigures = True Then
            custReport.Section3.SectionFormat.EnableSuppress = False
        Else
            custReport.Section3.SectionFormat.EnableSuppress = True
        End If
        'Employees:
        If ViewSectionStates.Employees = True Then
            custReport.DetailSection2.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection2.SectionFormat.EnableSuppress = True
        End If
        'Utilization:
        If ViewSectionStates.Utilization = True Or _
            ViewSectionStates.UtilizationHours = True Or _
            ViewSectionStates.UtilizationUsers = True Then
            ' The utilization parent section is shown when any of its three children is.
            custReport.DetailSection1.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection1.SectionFormat.EnableSuppress = True
        End If
        'Utilization
        If ViewSectionStates.Utilization = True Then
            custReport.DetailSection3.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection3.SectionFormat.EnableSuppress = True
        End If
        'Utilization
        If ViewSectionStates.UtilizationHours = True Then
            custReport.DetailSection18.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection18.SectionFormat.EnableSuppress = True
        End If
        'Utilization
        If ViewSectionStates.UtilizationUsers = True Then
            custReport.DetailSection16.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection16.SectionFormat.EnableSuppress = True
        End If
        'FinancialParentSection
        If ViewSectionStates.FinancialTotalRevenue = True Or _
            ViewSectionStates.FinancialCustomers = True Or _
            ViewSectionStates.FinancialProducts = True Or _
            ViewSectionStates.FinancialOffers = True Or _
            ViewSectionStates.FinancialPRoductsNotSold = True Then
            ' The financial parent section is shown when any of its five children is.
            custReport.DetailSection15.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection15.SectionFormat.EnableSuppress = True
        End If
        'Financial
        If ViewSectionStates.FinancialTotalRevenue = True Then
            custReport.DetailSection4.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection4.SectionFormat.EnableSuppress = True
        End If
        'Financial
        If ViewSectionStates.FinancialCustomers = True Then
            custReport.DetailSection5.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection5.SectionFormat.EnableSuppress = True
        End If
        'Financial
        If ViewSectionStates.FinancialProducts = True Then
            custReport.DetailSection6.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection6.SectionFormat.EnableSuppress = True
        End If
        'Financial
        If ViewSectionStates.FinancialOffers = True Then
            custReport.DetailSection7.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection7.SectionFormat.EnableSuppress = True
        End If
        'Financial
        If ViewSectionStates.FinancialPRoductsNotSold = True Then
            custReport.DetailSection8.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection8.SectionFormat.EnableSuppress = True
        End If
        'GamesParentSection
        If ViewSectionStates.MostPopularGames = True Or _
            ViewSectionStates.LeastUsedGames = True Or _
            ViewSectionStates.GamesLicenseInfo = True Then
            ' The games parent section is shown when any of its three children is.
            custReport.DetailSection10.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection10.SectionFormat.EnableSuppress = True
        End If
        'Games
        If ViewSectionStates.MostPopularGames = True Then
            custReport.DetailSection9.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection9.SectionFormat.EnableSuppress = True
        End If
        'Games
        If ViewSectionStates.LeastUsedGames = True Then
            custReport.DetailSection11.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection11.SectionFormat.EnableSuppress = True
        End If
        'Games
        If ViewSectionStates.GamesLicenseInfo = True Then
            custReport.DetailSection12.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection12.SectionFormat.EnableSuppress = True
        End If
        'TechnicalOverview
        If ViewSectionStates.TechnicalOverview = True Then
            custReport.DetailSection13.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection13.SectionFormat.EnableSuppress = True
        End If
        'StockReport
        If ViewSectionStates.StockReport = True Then
            custReport.DetailSection14.SectionFormat.EnableSuppress = False
        Else
            custReport.DetailSection14.SectionFormat.EnableSuppress = True
        End If

    End Sub

    ''' <summary>
    ''' Returns the day name from L.Invoke for each DayOfWeek member, or an empty string for any
    ''' other value.
    ''' </summary>
    Private Shared Function WeekDayName(ByVal weekday As System.DayOfWeek) As String
        Dim ReturnText As String = ""

        Select Case weekday
            Case DayOfWeek.Sunday
                ReturnText = L.Invoke("Sunday")
            Case DayOfWeek.Monday
                ReturnText = L.Invoke("Monday")
            Case DayOfWeek.Tuesday
                ReturnText = L.Invoke("Tuesday")
            Case DayOfWeek.Wednesday
                ReturnText = L.Invoke("Wednesday")
            Case DayOfWeek.Thursday
                ReturnText = L.Invoke("Thursday")
            Case DayOfWeek.Friday
                ReturnText = L.Invoke("Friday")
            Case DayOfWeek.Saturday
                ReturnText = L.Invoke("Saturday")
        End Select

        Return ReturnText
    End Function

    ''' <summary>
    ''' Formats a minute count as hours and minutes, with long or short unit texts in braces. The
    ''' minutes part always appears, even when it is 0; the hours part appears only when it is not
    ''' 0. The result is lowercased, including the unit texts.
    ''' </summary>
    Private Shared Function TimeToText(ByVal NumberOfMinutes As Integer, Optional ByVal ShowLongName As Boolean = False) As String
        Dim Negative As Boolean
        Dim Minutes As Integer
        Dim Hours As Integer
        Dim HoursText As String
        Dim HourText As String
        Dim MinutesText As String
        Dim MinuteText As String
        Dim HoursReturnText As String
        Dim ReturnText As String = ""
        HoursReturnText = ""

        If ShowLongName = True Then
            MinuteText = "{Minute}"
            MinutesText = "{Minutes}"
            HoursText = "{Hours}"
            HourText = "{Hour}"
        Else
            MinuteText = "{M}"
            MinutesText = MinuteText
            HourText = "{H}"
            HoursText = HourText
        End If

        ' Negative values are formatted as positive and a minus sign is added at the end: -75
        ' gives "-1 {hour} 15 {minutes}".
        If NumberOfMinutes < 0 Then
            Negative = True
            NumberOfMinutes = 0 - NumberOfMinutes
        End If
        ' 135 minutes gives Minutes 15 and Hours 2. The subtraction leaves an exact multiple of
        ' 60, so the division has no remainder.
        Minutes = NumberOfMinutes Mod 60
        Hours = CInt((NumberOfMinutes - Minutes) / 60)
        ' Singular unit text is used only for exactly 1; 0 uses the plural, so 60 minutes gives "1
        ' {hour} 0 {minutes}".
        If Minutes = 1 Then
            ReturnText = "1 " & MinuteText
        Else
            ReturnText = Minutes & " " & MinutesText
        End If
        ' With Hours at 0 the hours text stays empty, and Trim removes the leading space it would
        ' leave.
        If Hours = 1 Then
            HoursReturnText = "1 " & HourText
        ElseIf Hours <> 0 Then
            HoursReturnText = Hours & " " & HoursText
        End If

        If Negative = True Then
            Return "-" & (HoursReturnText & " " & ReturnText).Trim.ToLower()
        Else
            Return (HoursReturnText & " " & ReturnText).Trim.ToLower()
        End If
    End Function

End Class
