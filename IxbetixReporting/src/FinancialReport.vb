Imports CrystalDecisions.CrystalReports.Engine
Imports Ixbetix.Reporting.Classes.Database

Public Class FinancialReport
    ''' <summary>
    ''' Shows or hides one of the three tax columns. TaxID picks the report objects by their name
    ''' suffix, so 1 addresses lblTax1, lblTotalTax1, txtTax1 and txtTotalTax1, and those objects
    ''' must exist in the layout. Name must not be Nothing because Trim is called on it.
    ''' </summary>
    Private Shared Sub SetTaxStates(ByVal Report As ReportDocument, ByVal TaxID As Integer, ByVal Name As String)
        ' A blank or whitespace-only name, such as "  ", suppresses both labels and both value
        ' fields, so an unused tax leaves no empty column.
        If Name.Trim.Length = 0 Then
            Report.ReportDefinition.ReportObjects.Item("lblTax" & CStr(TaxID)).ObjectFormat.EnableSuppress = True
            Report.ReportDefinition.ReportObjects.Item("lblTotalTax" & CStr(TaxID)).ObjectFormat.EnableSuppress = True
            Report.ReportDefinition.ReportObjects.Item("txtTax" & CStr(TaxID)).ObjectFormat.EnableSuppress = True
            Report.ReportDefinition.ReportObjects.Item("txtTotalTax" & CStr(TaxID)).ObjectFormat.EnableSuppress = True
        Else
            ' Only the two labels receive the name; the value fields keep showing the Tax columns
            ' of the bound data table.
            CType(Report.ReportDefinition.ReportObjects.Item("lblTax" & CStr(TaxID)), TextObject).Text = Name
            CType(Report.ReportDefinition.ReportObjects.Item("lblTotalTax" & CStr(TaxID)), TextObject).Text = Name
        End If
    End Sub

    ''' <summary>
    ''' Runs ten aggregate queries over the period and copies their rows into one typed table. It
    ''' then binds that table to a new CRFinancialReport and sets the tax labels, the period labels
    ''' and the balance of each payment type. A filter ID of -1 or lower means no filter on that
    ''' column.
    ''' </summary>
    Public Shared Function GenerateReport(ByVal StartDate As Date, ByVal EndDate As Date, ByVal FilterAdministratorID As Integer, ByVal FilterEmployeeID As Integer, ByVal Tax1Name As String, ByVal Tax2Name As String, ByVal Tax3Name As String) As CRFinancialReport
        Dim Adapter As System.Data.IDbDataAdapter = Nothing

' create where statement
Dim SQLWhereFilter As String = ""
' Each clause starts with AND and ends with a space, so it can be appended straight after any
' query's closing WHERE condition. For example, administrator 5 with no employee filter gives "AND
' FinancialTransactions.AdministratorID=5 ". These clauses compare FinancialTransactions columns,
' so in the queries that LEFT JOIN that table a set filter also drops rows with no matching
' transaction, whose columns are NULL.
If FilterAdministratorID > -1 Then SQLWhereFilter += "AND FinancialTransactions.AdministratorID=" & FilterAdministratorID & " "
If FilterEmployeeID > -1 Then SQLWhereFilter += "AND FinancialTransactions.EmployeeID=" & FilterEmployeeID & " "


Dim tblFinancialReport As DataSets.tblFinancialReportDataTable
Dim tblWithdrawels As DataTable
Dim tblDeposits As DataTable
Dim tblPaidFromAccountProducts As DataTable
Dim tblPaidFromAccountOffers As DataTable
Dim tblPaidFromAccountFixedTime As DataTable
Dim tblPaidFromAccountPerUsergroup As DataTable
Dim tblProducts As DataTable
Dim tblOffers As DataTable
Dim tblFixedTime As DataTable
Dim tblTimeUsergroup As DataTable

' Deposits and withdrawels
Dim Template As String = "SELECT '{Account Transactions}' AS GroupName, '{Deposits and Withdrawels}' AS SubGroupName, '{%ReplaceWithName%}' AS Name, ' ' AS QTY, 0 AS Tax1, 0 AS Tax2, 0 AS Tax3, " & _
SQL.GetIf("Sum(%ReplaceWithSum%) IS NULL", "0", "Sum(%ReplaceWithSum%)") & " AS Total FROM(FinancialTransactions) WHERE ((" & SQL.GetDateBetween("FinancialTransactions.Date", StartDate, EndDate) & ") AND FinancialTransactions.PayType<>" & PaymentMode._0Later & " AND ((FinancialTransactions.DepositType)=" & DepositTypes.MoneyForTime & " OR FinancialTransactions.PayType=" & PaymentMode._4WithdrawFromAccount & ")) " & SQLWhereFilter
' The template takes rows with a nonzero pay type that are either deposit type 1 or pay type 4.
' Deposits sums only positive amounts and Withdrawels only negative ones, so amounts of +20, -5
' and +10 give 30 and -5. With no matching rows the NULL sum becomes 0, and because there is no
' GROUP BY each query yields exactly one row.
Dim SQLQuery As String = Template.Replace("%ReplaceWithName%", "Deposits").Replace("%ReplaceWithSum%", SQL.GetIf("FinancialTransactions.TotalAmount>0", "FinancialTransactions.TotalAmount", "0"))
' tblDeposits receives the Deposits row and tblWithdrawels the Withdrawels row, and both are
' added to the table in that order.
tblDeposits = OpenDataTable(SQLQuery)
SQLQuery = Template.Replace("%ReplaceWithName%", "Withdrawels").Replace("%ReplaceWithSum%", SQL.GetIf("FinancialTransactions.TotalAmount<0", "FinancialTransactions.TotalAmount", "0"))
tblWithdrawels = OpenDataTable(SQLQuery)

' paid from account
tblPaidFromAccountProducts = OpenDataTable("SELECT '{Paid from Account}' AS GroupName, '{Products}' AS SubGroupName, Products.Name AS Name, Count(FinancialProducts.ID) AS QTY, 0 AS Tax1, 0 AS Tax2, 0 AS Tax3, -Sum(FinancialProducts.TotalPrice) AS Total FROM (Products INNER JOIN FinancialProducts ON Products.ID = FinancialProducts.ProductID) LEFT JOIN FinancialTransactions ON FinancialProducts.TransactionID = FinancialTransactions.ID WHERE ((((" & SQL.GetIf("[TransactionID]=-1", "[FinancialProducts].[DateAdded]", "[FinancialTransactions].[Date]") & ")) Between " & SQL.GetDateTimeSerial(StartDate) & " And " & SQL.GetDateTimeSerial(EndDate) & ") AND ((FinancialProducts.Paid)=4)) " & SQLWhereFilter & " GROUP BY Products.Name")
' As in the products query above, Paid value 4 picks items paid from an account, and the total is
' negated so it reads as a deduction. An item whose TransactionID is -1 is dated by its DateAdded
' and any other item by its transaction date. The LEFT JOIN keeps items that have no transaction.
tblPaidFromAccountOffers = OpenDataTable("SELECT '{Paid from Account}' AS GroupName, '{Offers}' AS SubGroupName, Offers.Name AS Name, Count(FinancialOffers.ID) AS QTY, 0 AS Tax1, 0 AS Tax2, 0 AS Tax3, -Sum(FinancialOffers.TotalPrice) AS Total FROM (Offers INNER JOIN FinancialOffers ON Offers.ID = FinancialOffers.OfferID) LEFT JOIN FinancialTransactions ON FinancialOffers.TransactionID = FinancialTransactions.ID WHERE ((((" & SQL.GetIf("[TransactionID]=-1", "[FinancialOffers].[DateAdded]", "[FinancialTransactions].[Date]") & ")) Between " & SQL.GetDateTimeSerial(StartDate) & " And " & SQL.GetDateTimeSerial(EndDate) & ") AND ((FinancialOffers.Paid)=4)) " & SQLWhereFilter & " GROUP BY Offers.Name")

' Offer entries with OfferID -1 are the fixed-time purchases; they are grouped, and named, by
' their SpecialTimeMinutes.
tblPaidFromAccountFixedTime = OpenDataTable("SELECT '{Paid from Account}' AS GroupName, '{Fixed Time}' AS SubGroupName, " & SQL.Concat("SpecialTimeMinutes", "' {minutes}'") & " AS Name, ' ' AS Qty, 0 AS Tax1, 0 AS Tax2, 0 AS Tax3, -Sum(FinancialOffers.TotalPrice) AS Total FROM FinancialOffers LEFT JOIN FinancialTransactions ON FinancialOffers.TransactionID = FinancialTransactions.ID WHERE ((((" & SQL.GetIf("[TransactionID]=-1", "[FinancialOffers].[DateAdded]", "[FinancialTransactions].[Date]") & ")) Between " & SQL.GetDateTimeSerial(StartDate) & " And " & SQL.GetDateTimeSerial(EndDate) & ") AND FinancialOffers.OfferID=-1 AND FinancialOffers.Paid=4) " & SQLWhereFilter & " GROUP BY [SpecialTimeMinutes]")
' Time uses an INNER JOIN to FinancialTransactions and filters only on the transaction date, so
' time entries without a matching transaction never appear. The usergroup is reached through the
' user's UsergroupID.
tblPaidFromAccountPerUsergroup = OpenDataTable("SELECT '{Paid from Account}' AS GroupName, '{Time (By Usergroup)}' AS SubGroupName, Usergroups.Name AS Name, ' ' AS QTY, 0 AS Tax1, 0 AS Tax2, 0 AS Tax3, -Sum(FinancialTime.TotalPrice) AS Total FROM (FinancialTime INNER JOIN (Usergroups INNER JOIN Users ON Usergroups.ID = Users.UsergroupID) ON FinancialTime.UserID = Users.ID) INNER JOIN FinancialTransactions ON FinancialTime.TransactionID = FinancialTransactions.ID WHERE (((FinancialTransactions.Date) Between " & SQL.GetDateTimeSerial(StartDate) & " And " & SQL.GetDateTimeSerial(EndDate) & ") AND ((FinancialTime.Paid)=4)) " & SQLWhereFilter & " GROUP BY Usergroups.Name")


' rest of payments
tblProducts = OpenDataTable("SELECT '{Products}' As GroupName, ProductGroups.Name AS SubGroupName, Products.Name AS Name, Sum(FinancialProducts.Number) AS QTY, Sum(FinancialProducts.Tax1) AS Tax1, Sum(FinancialProducts.Tax2) AS Tax2, Sum(FinancialProducts.Tax3) AS Tax3, Sum(FinancialProducts.TotalPrice) AS Total FROM ((Products INNER JOIN FinancialProducts ON Products.ID = FinancialProducts.ProductID) LEFT JOIN FinancialTransactions ON FinancialProducts.TransactionID = FinancialTransactions.ID) INNER JOIN ProductGroups ON Products.GroupID = ProductGroups.ID WHERE ((((" & SQL.GetIf("[TransactionID]=-1", "[FinancialProducts].[DateAdded]", "[FinancialTransactions].[Date]") & ")) Between " & SQL.GetDateTimeSerial(StartDate) & " And " & SQL.GetDateTimeSerial(EndDate) & ") AND ((FinancialProducts.Paid)>0)) " & SQLWhereFilter & " GROUP BY ProductGroups.Name, Products.Name")
tblOffers = OpenDataTable("SELECT '{Offers}' As GroupName, ProductGroups.Name AS SubGroupName, Offers.Name As Name, Count(Offers.Name) AS QTY, Sum(FinancialOffers.Tax1) AS Tax1, Sum(FinancialOffers.Tax2) AS Tax2, Sum(FinancialOffers.Tax3) AS Tax3, Sum(FinancialOffers.TotalPrice) AS Total FROM ((Offers INNER JOIN FinancialOffers ON Offers.ID = FinancialOffers.OfferID) LEFT JOIN FinancialTransactions ON FinancialOffers.TransactionID = FinancialTransactions.ID) INNER JOIN ProductGroups ON Offers.GroupID = ProductGroups.ID WHERE ((((" & SQL.GetIf("[TransactionID]=-1", "[FinancialOffers].[DateAdded]", "[FinancialTransactions].[Date]") & ")) Between " & SQL.GetDateTimeSerial(StartDate) & " And " & SQL.GetDateTimeSerial(EndDate) & ") AND ((FinancialOffers.Paid)>0)) " & SQLWhereFilter & " GROUP BY ProductGroups.Name, Offers.Name")
' Fixed-time entries have no subgroup and are named by their minutes joined to the minutes text
' through SQL.Concat.
tblFixedTime = OpenDataTable("SELECT '{Fixed Time}' As GroupName, '' AS SubGroupName, " & SQL.Concat("SpecialTimeMinutes", "' {minutes}'") & " AS Name, Count(SpecialTimeMinutes) AS QTY, Sum(FinancialOffers.Tax1) AS Tax1, Sum(FinancialOffers.Tax2) AS Tax2, Sum(FinancialOffers.Tax3) AS Tax3, Sum(FinancialOffers.TotalPrice) AS Total FROM FinancialOffers LEFT JOIN FinancialTransactions ON FinancialOffers.TransactionID = FinancialTransactions.ID WHERE ((((" & SQL.GetIf("[TransactionID]=-1", "[FinancialOffers].[DateAdded]", "[FinancialTransactions].[Date]") & ")) Between " & SQL.GetDateTimeSerial(StartDate) & " And " & SQL.GetDateTimeSerial(EndDate) & ") AND FinancialOffers.Paid>0 AND FinancialOffers.OfferID=-1) " & SQLWhereFilter & " GROUP BY [SpecialTimeMinutes]")
' Time has no item count, so its quantity is a single blank text.
tblTimeUsergroup = OpenDataTable("SELECT '{Time}' As GroupName, '' AS SubGroupName, Usergroups.Name AS Name, ' ' AS QTY, Sum(FinancialTime.Tax1) AS Tax1, Sum(FinancialTime.Tax2) AS Tax2, Sum(FinancialTime.Tax3) AS Tax3, Sum(FinancialTime.TotalPrice) AS Total FROM (FinancialTime INNER JOIN (Usergroups INNER JOIN Users ON Usergroups.ID = Users.UsergroupID) ON FinancialTime.UserID = Users.ID) INNER JOIN FinancialTransactions ON FinancialTime.TransactionID = FinancialTransactions.ID WHERE (((FinancialTransactions.Date) Between " & SQL.GetDateTimeSerial(StartDate) & " And " & SQL.GetDateTimeSerial(EndDate) & ") AND ((FinancialTime.Paid)>0)) " & SQLWhereFilter & " GROUP BY Usergroups.Name")

' Every query returns the same eight columns in the same order (GroupName, SubGroupName, Name,
' QTY, Tax1, Tax2, Tax3, Total), and AddRows copies them by position. The order of the calls below
' is the order of the rows in the table.
tblFinancialReport = New DataSets.tblFinancialReportDataTable
' The flag fills the last column of each row. It is False for the account transaction rows and the
' time-by-usergroup rows, and True for the rest.
AddRows(tblDeposits, tblFinancialReport, False)
AddRows(tblWithdrawels, tblFinancialReport, False)
AddRows(tblPaidFromAccountProducts, tblFinancialReport, True)
AddRows(tblPaidFromAccountOffers, tblFinancialReport, True)
AddRows(tblPaidFromAccountFixedTime, tblFinancialReport, True)
AddRows(tblPaidFromAccountPerUsergroup, tblFinancialReport, True)
AddRows(tblProducts, tblFinancialReport, True)
AddRows(tblOffers, tblFinancialReport, True)
AddRows(tblFixedTime, tblFinancialReport, True)
AddRows(tblTimeUsergroup, tblFinancialReport, False)

Dim Report As New CRFinancialReport
' A tax whose name is left blank has its column hidden.
SetTaxStates(Report, 1, Tax1Name)
SetTaxStates(Report, 2, Tax2Name)
SetTaxStates(Report, 3, Tax3Name)

' Translate table and report
ReportHandling.TranslateDataTable(tblFinancialReport)
' The data source is set only after TranslateDataTable has worked on the table.
Report.SetDataSource(tblFinancialReport)
' When start and end fall on the same calendar day, the long date is shown with short times, for
' example 09:00 to 17:00.
If StartDate.Date = EndDate.Date Then
    CType(Report.Section1.ReportObjects.Item("lblDate"), TextObject).Text = StartDate.ToLongDateString
    CType(Report.ReportHeaderSection2.ReportObjects.Item("lblStartTime"), TextObject).Text = StartDate.ToShortTimeString
    CType(Report.ReportHeaderSection2.ReportObjects.Item("lblEndTime"), TextObject).Text = EndDate.ToShortTimeString
ElseIf StartDate.AddDays(1) <= EndDate Then
    CType(Report.Section1.ReportObjects.Item("lblDate"), TextObject).Text = StartDate.ToLongDateString
    CType(Report.ReportHeaderSection2.ReportObjects.Item("lblStartTime"), TextObject).Text = StartDate.ToString
    CType(Report.ReportHeaderSection2.ReportObjects.Item("lblEndTime"), TextObject).Text = EndDate.ToString
Else
    CType(Report.Section1.ReportObjects.Item("lblDate"), TextObject).Text = ""
    CType(Report.ReportHeaderSection2.ReportObjects.Item("lblStartTime"), TextObject).Text = StartDate.ToString
    CType(Report.ReportHeaderSection2.ReportObjects.Item("lblEndTime"), TextObject).Text = EndDate.ToString
End If

' Pay types 1, 2 and 3 feed the CashBalance, Payment1Balance and Payment2Balance parameters, each
' limited by the same administrator and employee filter.
Report.SetParameterValue("CashBalance", GetBalanceOfPaymentType(StartDate, EndDate, PaymentMode._1Cash, SQLWhereFilter))
Report.SetParameterValue("Payment1Balance", GetBalanceOfPaymentType(StartDate, EndDate, PaymentMode._2Payment1, SQLWhereFilter))
Report.SetParameterValue("Payment2Balance", GetBalanceOfPaymentType(StartDate, EndDate, PaymentMode._3Payment2, SQLWhereFilter))


' These calls run after every label, the data source and all parameters are set, so they act on
' the finished report.
ReportHandling.TranslateReport(Report)
ReportHandling.UpdateReportFields(Report)
Return Report
End Function

''' <summary>
''' Returns the net of all signed TotalAmount values for one pay type in the period, so cash rows of
''' +50 and -20 give 30. Unlike the deposit queries, it applies no DepositType condition.
''' </summary>
Private Shared Function GetBalanceOfPaymentType(ByVal StartDate As Date, ByVal EndDate As Date, ByVal PaymentType As Integer, ByVal SQLWhereFilter As String) As Double
    Dim Result As DataTable

    Result = OpenDataTable("SELECT Sum(FinancialTransactions.TotalAmount) AS SumOfTotalAmount FROM FinancialTransactions WHERE FinancialTransactions.PayType=" & PaymentType & " AND " & SQL.GetDateBetween("FinancialTransactions.Date", StartDate, EndDate) & " " & SQLWhereFilter)

    ' SUM over no rows still returns one row, holding NULL; that NULL arrives as DBNull and is
    ' returned as 0.
    If Result.Rows.Count > 0 AndAlso Not TypeOf (Result.Rows.Item(0).Item(0)) Is DBNull Then
        Return CType(Result.Rows.Item(0).Item(0), Double)
    Else
        Return 0
    End If
End Function

    ''' <summary>
    ''' Appends every row of FromTable to ToTable. Columns are matched by position, not by name, so
    ''' FromTable must supply at least as many columns as ToTable has minus one, in the same order
    ''' and with compatible values. The last column of ToTable always takes DisplaySubGroups.
    ''' </summary>
    Friend Shared Sub AddRows(ByVal FromTable As DataTable, ByVal ToTable As DataTable, ByVal DisplaySubGroups As Boolean)
        Dim SourceRow As DataRow
        Dim DestinationRow As DataRow
        For Each SourceRow In FromTable.Rows
            DestinationRow = ToTable.NewRow
            Dim i As Integer
            ' The loop stops one short of the last column, which is reserved for the flag.
            For i = 0 To ToTable.Columns.Count - 2
                DestinationRow.Item(i) = SourceRow.Item(i)
            Next
            DestinationRow.Item(ToTable.Columns.Count - 1) = DisplaySubGroups
            ToTable.Rows.Add(DestinationRow)
        Next
    End Sub

End Class
