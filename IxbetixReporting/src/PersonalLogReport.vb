Imports System.Data.OleDb
Imports Ixbetix.Reporting.DataSets
Imports Ixbetix.Reporting.Classes

''' <summary>
''' Builds the personal log report in four steps: it queries one user's log rows, prefixes the
''' standard messages, copies the rows into the typed table and binds that table to a
''' CRPersonalLogReport.
''' </summary>
Public Class PersonalLogReport

    Public Shared Function GeneratePersonalLogReport(ByVal StartDate As DateTime, ByVal EndDate As DateTime, _
        ByVal FilterUserID As Integer) As CRPersonalLogReport
        Dim myAdapter As IDbDataAdapter
        myAdapter = Nothing

        ' The RIGHT JOINs keep every Log row even when its employee or user row is missing. The
        ' LEFT JOIN keeps entries with no transaction and leaves TotalAmount null for them. The
        ' date condition is parenthesised so it is ANDed with the user filter as one unit.
        Dim Logt As DataTable = OpenDataTable( _
            "SELECT Log.ID, Log.DateTime, Employees.Username As EmployeeUsername, " & _
            "Users.Username AS Username, FinancialTransactions.TotalAmount, " & _
            "Log.Message, Log.StandardMessageID, " & _
            "Log.LogTypeID, Log.UserBalance, Log.UserTransactionID " & _
            "FROM (Users RIGHT JOIN (Employees RIGHT JOIN Log ON " & _
            "Employees.ID = Log.EmployeeID) ON " & _
            "Users.ID = Log.UserID) LEFT JOIN FinancialTransactions ON " & _
            "Log.UserTransactionID = FinancialTransactions.ID " & _
            "WHERE Log.UserID =  " & FilterUserID & "  AND (" & _
            Database.SQL.GetDateBetween("Log.DateTime", StartDate, EndDate) & _
            ") ORDER BY Log.DateTime DESC")

        Dim dsLogt As New tblPersonalLogDataTable

        ' Runs before AddRows so the copied rows already carry the prefixed message text.
        AlterMessage(Logt)
        AddRows(Logt, dsLogt, True)

        Dim Report As New CRPersonalLogReport
        ReportHandling.TranslateDataTable(dsLogt)
        Report.SetDataSource(dsLogt)

        ' Every branch writes StartDate's long date to lblStartTime and EndDate's to lblEndTime; a
        ' 22:00 start with a 06:00 end the next day fails both tests and falls to Else.
        If StartDate.Date = EndDate.Date Then
            Report.SetParameterValue("lblStartTime", StartDate.ToLongDateString)
            Report.SetParameterValue("lblEndTime", EndDate.ToLongDateString)
        ElseIf StartDate.AddDays(1) <= EndDate Then
            Report.SetParameterValue("lblStartTime", StartDate.ToLongDateString)
            Report.SetParameterValue("lblEndTime", EndDate.ToLongDateString)
        Else
            Report.SetParameterValue("lblStartTime", StartDate.ToLongDateString)
            Report.SetParameterValue("lblEndTime", EndDate.ToLongDateString)
        End If

        ReportHandling.TranslateReport(Report)
        ReportHandling.UpdateReportFields(Report)
        Return Report
    End Function

    Public Shared Sub AlterMessage(ByRef dt As DataTable)
        Dim row As DataRow
        For Each row In dt.Rows
            ' CInt throws on a DBNull ID, so every row needs a StandardMessageID. Zero or a
            ' negative ID leaves the message alone; a positive one puts
            ' GlobalModule.StandardMessage's text and a space in front.
            If CInt(row("StandardMessageID")) > 0 Then
                Dim Message As String = row("Message").ToString
                Message = GlobalModule.StandardMessage(CInt(row("StandardMessageID"))) & " " & Message
                row("Message") = Message
            End If
        Next
    End Sub

    Friend Shared Sub AddRows(ByVal FromTable As DataTable, ByVal ToTable As DataTable, ByVal DisplaySubGroups As Boolean)
        Dim row As DataRow
        Dim newrow As DataRow
        Dim i As Integer

        For Each row In FromTable.Rows
            newrow = ToTable.NewRow
            ' Copies by position for as many columns as the target has, so the query's select
            ' order must match the typed table's columns; a source with fewer columns throws.
            For i = 0 To ToTable.Columns.Count - 1
                newrow(i) = row(i)
            Next
            ToTable.Rows.Add(newrow)
        Next
    End Sub
End Class
