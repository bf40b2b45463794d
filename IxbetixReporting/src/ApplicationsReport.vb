Imports System.Data.OleDb
Imports Ixbetix.Reporting.DataSets
Imports Ixbetix.Reporting.Classes

Public Class ApplicationsReport

    Public Shared Function GenerateApplicationsReport(ByVal StartDate As DateTime, ByVal EndDate As DateTime, _
        ByVal FilterAdministratorID As Integer, ByVal FilterEmployeeID As Integer, _
        ByVal Tax1Name As String, ByVal Tax2Name As String, ByVal Tax3Name As String, _
        ByRef CRV As CrystalDecisions.Windows.Forms.CrystalReportViewer) _
        As CRTApplicationsReport

        Dim myAdapter As IDbDataAdapter
        myAdapter = Nothing

        Dim Filter As String = ""
        If FilterAdministratorID > -1 Then
            Filter = Filter & " AND FinancialTransactions.AdministratorID=" _
                & FilterAdministratorID & " "
        End If
        If FilterEmployeeID > -1 Then
            Filter = Filter & " AND FinancialTransactions.EmployeeID=" _
                & FilterEmployeeID & " "
        End If

        Dim SumGroup As String = _
            "Day([FinancialTransactions.Date]) & '-' & Month([FinancialTransactions.Date]) & '-' & " & _
            "Year([FinancialTransactions.Date]) AS [Date]"

        ' GetIf labels Type 1 rows {Game} and every other Type {Program}. The INNER JOIN drops
        ' applications whose CategoryID has no category row. Rows sort by type, then category
        ' name, then application name.
        Dim Apps As DataTable = OpenDataTable("SELECT " & Database.SQL.GetIf("[Type]=1", "'{Game}'", "'{Program}'") & " AS ApplicationType, ApplicationCategories.Name AS CategoryName, Applications.Name " & _
            "FROM Applications INNER JOIN ApplicationCategories ON Applications.CategoryID = ApplicationCategories.ID ORDER BY [Type], ApplicationCategories.Name, Applications.Name")


        Dim dsApps As New tblAllApplicationsDataTable

        ' Positional copy again: ApplicationType, CategoryName and Name must line up with the
        ' first columns of tblAllApplicationsDataTable.
        AddRows(Apps, dsApps, True)

        Dim Report As New CRTApplicationsReport
        ReportHandling.TranslateDataTable(dsApps)
        Report.SetDataSource(dsApps)
        ' Example: a start and end on the same calendar day take this branch; dates at least 24
        ' hours apart take the next one; anything else, such as an end before the start, reaches
        ' Else, the only branch that sets lblDate to Nothing.
        If StartDate.Date = EndDate.Date Then
            'Set the labels
            Report.SetParameterValue("lblDate", StartDate.ToLongDateString)
            Report.SetParameterValue("lblStartTime", StartDate.ToShortTimeString)
            Report.SetParameterValue("lblEndTime", EndDate.ToShortTimeString)
        ElseIf StartDate.AddDays(1) <= EndDate Then
            ''Set parameter fields
            Report.SetParameterValue("lblDate", StartDate.ToLongDateString)
            Report.SetParameterValue("lblStartTime", StartDate.ToLongDateString)
            Report.SetParameterValue("lblEndTime", EndDate.ToLongDateString)
        Else
            ''Set parameter fields
            Report.SetParameterValue("lblDate", Nothing)
            Report.SetParameterValue("lblStartTime", StartDate.ToLongDateString)
            Report.SetParameterValue("lblEndTime", EndDate.ToLongDateString)
        End If

        ' These run after the data source and all three parameters are set, in the same order the
        ' personal log report uses.
        ReportHandling.TranslateReport(Report)
        ReportHandling.UpdateReportFields(Report)
        Return Report
    End Function

    ''' <summary>
    ''' This is the same positional copy as PersonalLogReport.AddRows but kept as a separate copy,
    ''' so a change to one does not reach the other.
    ''' </summary>
    Friend Shared Sub AddRows(ByVal FromTable As DataTable, ByVal ToTable As DataTable, ByVal DisplaySubGroups As Boolean)
        Dim row As DataRow
        Dim newrow As DataRow
        Dim i As Integer

        For Each row In FromTable.Rows
            newrow = ToTable.NewRow
            For i = 0 To ToTable.Columns.Count - 1
                newrow(i) = row(i)
            Next
            ToTable.Rows.Add(newrow)
        Next
    End Sub
End Class
