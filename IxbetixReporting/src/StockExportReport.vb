Imports Ixbetix.Reporting.ReportHandling

Public Class StockExportReport

    ''' <summary>
    ''' Lists active, stock-tracked products with category, price, stock and warning level, then
    ''' translates and binds them. No date parameters are set for this report.
    ''' </summary>
    Public Shared Function GenerateStockExportReport() As CRStockExportReport
        Dim DA As IDbDataAdapter = Nothing
        Dim tblMain As DataSets.tblStockWarningDataTable

        ' GetIf yields the StockWarning number when it is above -1 and the text 'None' otherwise.
        ' For example, 5 stays 5, while -1 shows None.
        Dim dtProducts As DataTable = OpenDataTable("SELECT Products.ID, Products.Name, ProductGroups.Name AS Category, Products.DefaultPrice, Products.Stock, " & Classes.Database.SQL.GetIf("[StockWarning]>-1", "[StockWarning]", "'None'") & " AS Warning FROM Products INNER JOIN ProductGroups ON Products.GroupID = ProductGroups.ID WHERE (((Products.StockEnabled)=True) AND ((Products.Active)=True))")

        tblMain = New DataSets.tblStockWarningDataTable
        AddRows(dtProducts, tblMain, True)

        Dim R As New CRStockExportReport

        TranslateDataTable(tblMain)

        R.SetDataSource(tblMain)

        TranslateReport(R)

        UpdateReportFields(R)

        Return R
    End Function

    ''' <summary>
    ''' Positional copy as in the other generators, so the SELECT order must match
    ''' tblStockWarningDataTable's columns.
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
