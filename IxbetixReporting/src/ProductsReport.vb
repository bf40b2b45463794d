Imports Ixbetix.Reporting.ReportHandling

Public Class ProductsReport
    ''' <summary>
    ''' Builds the products price list: active products with group and default price, ordered by
    ''' group then product name. The rows are copied into tblAllProductsDataTable, translated and
    ''' bound, then the date labels are set and the report's labels translated.
    ''' </summary>
    Public Shared Function GenerateProductsReport(ByVal StartDate As Date, ByVal EndDate As Date, ByVal FilterAdministratorID As Integer, ByVal FilterEmployeeID As Integer, ByVal Tax1Name As String, ByVal Tax2Name As String, ByVal Tax3Name As String, ByRef CRV As CrystalDecisions.Windows.Forms.CrystalReportViewer) As CRTProductsReport
        Dim DA As IDbDataAdapter = Nothing
        Dim tblMain As DataSets.tblAllProductsDataTable

        Dim dtProducts As DataTable

        Dim SD As String
        Dim FilterText As String = ""

        If FilterAdministratorID > -1 Then
            FilterText &= " AND FinancialTransactions.AdministratorID=" & FilterAdministratorID & " "
        End If

        If FilterEmployeeID > -1 Then
            FilterText &= " AND FinancialTransactions.EmployeeID=" & FilterEmployeeID & " "
        End If

        SD = "Day([FinancialTransactions.Date]) & '-' & Month([FinancialTransactions.Date]) & '-' & Year([FinancialTransactions.Date]) AS [Date]"

        ' Only active products appear (True is -1 on Access and 1 on MySQL).
        dtProducts = OpenDataTable("SELECT ProductGroups.Name AS GroupName, Products.Name AS ProductName, Products.DefaultPrice FROM Products INNER JOIN ProductGroups ON Products.GroupID = ProductGroups.ID WHERE(((Products.Active) = True)) ORDER BY ProductGroups.Name, Products.Name")

        tblMain = New DataSets.tblAllProductsDataTable
        AddRows(dtProducts, tblMain, True)

        Dim R As New CRTProductsReport

        ' Translation runs on the typed copy before binding, so the report shows translated names
        ' and groups.
        TranslateDataTable(tblMain)
        R.SetDataSource(tblMain)
        ' lblDate carries the start date when both dates share a calendar day or span at least one
        ' full day. A span under 24 hours that crosses midnight, or an end earlier than the start
        ' on another day, clears it. For example, Monday 08:00 to Wednesday 08:00 fills lblDate.
        If StartDate.Date = EndDate.Date Then
            R.SetParameterValue("lblDate", StartDate.ToLongDateString)
            R.SetParameterValue("lblStartTime", StartDate.ToShortTimeString)
            R.SetParameterValue("lblEndTime", EndDate.ToShortTimeString)
        ElseIf StartDate.AddDays(1) <= EndDate Then
            R.SetParameterValue("lblDate", StartDate.ToLongDateString)
            R.SetParameterValue("lblStartTime", StartDate.ToLongDateString)
            R.SetParameterValue("lblEndTime", EndDate.ToLongDateString)
        Else
            R.SetParameterValue("lblDate", Nothing)
            R.SetParameterValue("lblStartTime", StartDate.ToLongDateString)
            R.SetParameterValue("lblEndTime", EndDate.ToLongDateString)

        End If
        ' Labels are translated after the parameters are set; TranslateReport touches only text
        ' objects.
        TranslateReport(R)
        UpdateReportFields(R)

        Return R
    End Function

    ''' <summary>
    ''' Same positional copy as the other generators: target column i takes source column i, so the
    ''' SELECT order must match the typed table.
    ''' </summary>
    Friend Shared Sub AddRows(ByVal FromTable As DataTable, ByVal ToTable As DataTable, ByVal DisplaySubGroups As Boolean)
        For Each FromRow As DataRow In FromTable.Rows
            Dim ToRow As DataRow = ToTable.NewRow()

            For ColN As Integer = 0 To ToTable.Columns.Count - 1
                ToRow(ColN) = FromRow(ColN)
            Next
            ToTable.Rows.Add(ToRow)
        Next
    End Sub


End Class
