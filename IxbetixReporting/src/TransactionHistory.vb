Imports Ixbetix.Reporting.ReportHandling
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Holds only shared members and is never instantiated by the code shown. Callers use
''' GenerateTransactionHistoryReport to get a fully filled report.
''' </summary>
Public Class TransactionHistory

    ''' <summary>
    ''' Relies on the report containing objects named lblTaxN, lblTotalTaxN, txtTaxN and
    ''' txtTotalTaxN for TaxID 1 to 3. A blank or whitespace-only Name hides all four objects
    ''' for that slot, so an unused tax leaves no empty column. Otherwise only the two labels
    ''' get the name. A Nothing Name would fail on Trim.
    ''' </summary>
    Private Shared Sub SetTaxStates(ByVal Report As ReportDocument, ByVal TaxID As Integer, ByVal Name As String)
        If Name.Trim.Length = 0 Then
            Report.ReportDefinition.ReportObjects("lblTax" & TaxID).ObjectFormat.EnableSuppress = True
            Report.ReportDefinition.ReportObjects("lblTotalTax" & TaxID).ObjectFormat.EnableSuppress = True
            Report.ReportDefinition.ReportObjects("txtTax" & TaxID).ObjectFormat.EnableSuppress = True
            Report.ReportDefinition.ReportObjects("txtTotalTax" & TaxID).ObjectFormat.EnableSuppress = True
        Else
            CType(Report.ReportDefinition.ReportObjects("lblTax" & TaxID), TextObject).Text = Name
            CType(Report.ReportDefinition.ReportObjects("lblTotalTax" & TaxID), TextObject).Text = Name
        End If
    End Sub

    ''' <summary>
    ''' Queries product, offer and time sales for the period and merges them into one typed
    ''' table. It then sets up the tax columns, binds the data, sets the date labels, and
    ''' finally translates the report and updates its fields.
    ''' </summary>
    Public Shared Function GenerateTransactionHistoryReport( _
    ByVal StartDate As Date, ByVal EndDate As Date, ByVal FilterAdministratorID As Integer, ByVal FilterEmployeeID As Integer, _
    ByVal Tax1Name As String, ByVal Tax2Name As String, ByVal Tax3Name As String _
    ) As CRTransactionHistory

        'Data
        Dim da As System.Data.IDbDataAdapter = Nothing, dsRaw As DataSets.tblTransactionHistoryDataTable
        Dim dtProductData As System.Data.DataTable, dtOfferData As System.Data.DataTable, dtTimeData As System.Data.DataTable
        Dim strFilteringCriteria As String, strDateStr As String

        'Compute the filtering criteria
        strFilteringCriteria = ""
        ' Any ID of 0 or more adds an AND clause, and -1 or below means no filter. For
        ' example, administrator 3 with employee -1 appends only " AND
        ' FinancialTransactions.AdministratorID=3 ".
        If FilterAdministratorID > -1 Then strFilteringCriteria &= " AND FinancialTransactions.AdministratorID=" & FilterAdministratorID & " "
        If FilterEmployeeID > -1 Then strFilteringCriteria &= " AND FinancialTransactions.EmployeeID=" & FilterEmployeeID & " "

        'Date str
        strDateStr = Classes.Database.SQL.Concat("Day(FinancialTransactions.Date)", "'-'", "Month(FinancialTransactions.Date)", "'-'", "Year(FinancialTransactions.Date)") & " AS [Date]"


        'open the data 
        dtProductData = OpenDataTable("" _
        & "SELECT " & strDateStr & ", FinancialTransactions.Date AS [Time], Employees.Username, Products.Name AS Product, FinancialProducts.Number AS QTY, Tax1, Tax2, Tax3, FinancialTransactions.TotalAmount " _
        & "FROM Products INNER JOIN (Employees INNER JOIN (FinancialProducts INNER JOIN FinancialTransactions ON FinancialProducts.TransactionID = FinancialTransactions.ID) ON Employees.ID = FinancialTransactions.EmployeeID) ON Products.ID = FinancialProducts.ProductID " _
        & "WHERE " & Classes.Database.SQL.GetDateBetween("FinancialTransactions.Date", StartDate, EndDate) & strFilteringCriteria & "" _
        )
        ' An offer row whose OfferID is -1 is shown as fixed time, labelled from
        ' SpecialTimeMinutes in hours to one decimal. For example, 90 minutes gives Round(1.5,
        ' 1), so the product reads "{Fixed Time} (1.5 {hours})". Other offers use the offer's
        ' Name, and each offer counts as a quantity of 1.
        dtOfferData = OpenDataTable("" _
        & "SELECT " & strDateStr & ", FinancialTransactions.Date AS [Time], Employees.Username, " _
        & Classes.Database.SQL.GetIf("[OfferID]=-1", Classes.Database.SQL.Concat("'{Fixed Time} ('", "Round([SpecialTimeMinutes] / 60, 1)", "' {hours})'"), "[Name]") & " AS Product, 1 AS QTY, Tax1, Tax2, Tax3, FinancialTransactions.TotalAmount " _
        & "FROM ((Employees INNER JOIN FinancialTransactions ON Employees.ID = FinancialTransactions.EmployeeID) INNER JOIN FinancialOffers ON FinancialTransactions.ID = FinancialOffers.TransactionID) LEFT JOIN Offers ON FinancialOffers.OfferID = Offers.ID " _
        & "WHERE " & Classes.Database.SQL.GetDateBetween("FinancialTransactions.Date", StartDate, EndDate) & strFilteringCriteria & "" _
        )
        ' For sold time the QTY column carries the number of minutes, not a count of items.
        dtTimeData = OpenDataTable("" _
        & "SELECT " & strDateStr & ", FinancialTransactions.Date AS [Time], Employees.Username, '{Time} ({minutes})' AS Product, FinancialTime.Minutes AS QTY, Tax1, Tax2, Tax3, FinancialTransactions.TotalAmount " _
        & "FROM (Employees INNER JOIN FinancialTransactions ON Employees.ID = FinancialTransactions.EmployeeID) INNER JOIN FinancialTime ON FinancialTransactions.ID = FinancialTime.TransactionID " _
        & "WHERE " & Classes.Database.SQL.GetDateBetween("FinancialTransactions.Date", StartDate, EndDate) & strFilteringCriteria & "" _
        )

        'Convert it to an easier format and add it to the raw transaction history set
        dsRaw = New DataSets.tblTransactionHistoryDataTable
        ' AddRows copies values by column position. All three SELECTs must therefore list
        ' their columns in the same order as the typed table's columns.
        AddRows(dtProductData, dsRaw, True)
        AddRows(dtOfferData, dsRaw, True)
        AddRows(dtTimeData, dsRaw, False)

        'Fill the rows
        Dim Report As New CRTransactionHistory
        ' The tax slots are shown or hidden on the report layout before any data is bound.
        SetTaxStates(Report, 1, Tax1Name)
        SetTaxStates(Report, 2, Tax2Name)
        SetTaxStates(Report, 3, Tax3Name)
        TranslateDataTable(dsRaw)
        Report.SetDataSource(dsRaw)



        'Set the date
        If StartDate.Date = EndDate.Date Then
            ' Start and end fall on the same calendar day. The heading shows that date once
            ' and the header shows only the two times, e.g. 09:00 and 17:00.
            CType(Report.Section1.ReportObjects("lblDate"), TextObject).Text = StartDate.ToLongDateString()
            CType(Report.ReportHeaderSection1.ReportObjects("lblStartTime"), TextObject).Text = StartDate.ToShortTimeString()
            CType(Report.ReportHeaderSection1.ReportObjects("lblEndTime"), TextObject).Text = EndDate.ToShortTimeString()
        ElseIf StartDate.AddDays(1) <= EndDate Then
            ' The period is at least 24 hours long, so the full start and end date-times are
            ' shown under the start date heading.
            CType(Report.Section1.ReportObjects("lblDate"), TextObject).Text = StartDate.ToLongDateString()

            CType(Report.ReportHeaderSection1.ReportObjects("lblStartTime"), TextObject).Text = StartDate.ToString()
            CType(Report.ReportHeaderSection1.ReportObjects("lblEndTime"), TextObject).Text = EndDate.ToString()
        Else
            ' Periods under 24 hours that cross midnight, such as 22:00 to 02:00, end up here,
            ' as does an end before the start. These get no heading date, only the full
            ' date-times.
            CType(Report.Section1.ReportObjects("lblDate"), TextObject).Text = ""

            CType(Report.ReportHeaderSection1.ReportObjects("lblStartTime"), TextObject).Text = StartDate.ToString()
            CType(Report.ReportHeaderSection1.ReportObjects("lblEndTime"), TextObject).Text = EndDate.ToString()
        End If

        'Translate the report
        TranslateReport(Report)

        'Fill in the fields
        UpdateReportFields(Report)

        Return Report

    End Function
    ''' <summary>
    ''' Copies each source row into a new row of ToTable, matching columns by index only.
    ''' FromTable needs at least as many columns as ToTable, and any extra trailing columns are
    ''' ignored. An empty FromTable adds nothing.
    ''' </summary>
    Friend Shared Sub AddRows(ByVal FromTable As System.Data.DataTable, ByVal ToTable As System.Data.DataTable, ByVal DisplaySubGroups As Boolean)

        Dim FromRow As DataRow, ToRow As DataRow, i As Integer

        For Each FromRow In FromTable.Rows
            ToRow = ToTable.NewRow

            For i = 0 To ToTable.Columns.Count - 1
                ToRow(i) = FromRow(i)
            Next

            ToTable.Rows.Add(ToRow)
        Next

    End Sub
End Class
