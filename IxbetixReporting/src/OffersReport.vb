Imports Ixbetix.Reporting.ReportHandling

Public Class OffersReport
    ''' <summary>
    ''' Builds the offers list. It loads active offers with their group and default price, copies
    ''' them into the typed table, translates the values and binds them. It then sets the three date
    ''' labels and translates the report's own labels, and the caller receives the report ready to
    ''' show or export.
    ''' </summary>
    Public Shared Function GenerateOffersReport(ByVal StartDate As Date, ByVal EndDate As Date, ByVal FilterAdministratorID As Integer, ByVal FilterEmployeeID As Integer, ByVal Tax1Name As String, ByVal Tax2Name As String, ByVal Tax3Name As String, ByRef CRV As CrystalDecisions.Windows.Forms.CrystalReportViewer) As CRTOffersReport
        Dim DA As IDbDataAdapter = Nothing
        Dim tblMain As DataSets.tblAllOffersDataTable

        Dim dtOffers As DataTable

        Dim SD As String
        Dim FilterText As String = ""

        If FilterAdministratorID > -1 Then
            FilterText &= " AND FinancialTransactions.AdministratorID=" & FilterAdministratorID & " "
        End If

        If FilterEmployeeID > -1 Then
            FilterText &= " AND FinancialTransactions.EmployeeID=" & FilterEmployeeID & " "
        End If

        SD = "Day([FinancialTransactions.Date]) & '-' & Month([FinancialTransactions.Date]) & '-' & Year([FinancialTransactions.Date]) AS [Date]"

        ' Only active offers appear (True is -1 on Access and 1 on MySQL). Rows are sorted by group name only, so
        ' offers within one group come back in no set order.
        dtOffers = OpenDataTable("SELECT ProductGroups.Name AS GroupName, Offers.Name AS OfferName, Offers.DefaultPrice FROM Offers INNER JOIN ProductGroups ON Offers.GroupID = ProductGroups.ID WHERE(((Offers.Active) = True)) ORDER BY ProductGroups.Name")

        tblMain = New DataSets.tblAllOffersDataTable
        AddRows(dtOffers, tblMain, True)

        Dim R As New CRTOffersReport

        ' Values are translated before SetDataSource, so the report reads the translated copy.
        TranslateDataTable(tblMain)
        R.SetDataSource(tblMain)
        ' If both dates fall on the same calendar day, or are at least 24 hours apart, lblDate
        ' gets the start date; otherwise it is cleared. For example, 22:00 on the 1st to 03:00 on
        ' the 2nd differs in day, but 22:00 plus one day is later than 03:00, so lblDate is
        ' Nothing. An end earlier than the start on another day also lands in the last branch.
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
        TranslateReport(R)
        UpdateReportFields(R)
        Return R
    End Function

    ''' <summary>
    ''' Copies by column position, not by name: column i of each source row goes into column i of
    ''' the typed row. The SELECT must therefore list columns in the typed table's order and supply
    ''' at least as many.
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
