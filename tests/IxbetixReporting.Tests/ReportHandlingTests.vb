''' <summary>
''' Translation of a report's labels and a table's values, and the PDF export, through the report
''' classes with their layouts.
''' </summary>
<Collection("Reporting")>
Public Class ReportHandlingTests

    Private Shared Function Upper(ByVal s As String) As String
        Return s.Replace("{", "").Replace("}", "").ToUpperInvariant()
    End Function

    ''' <summary>
    ''' Each test gets a new instance of this class, so Initiate runs again before every test. Upper
    ''' is passed for both delegate arguments, and the assertions below expect text that went
    ''' through it: "{Deposit}" becomes "DEPOSIT".
    ''' </summary>
    Public Sub New()
        ReportHandling.Initiate(1, AddressOf Upper, AddressOf Upper, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Runs pdftotext with -layout, which keeps the page's columns on their lines, and writes the
    ''' text beside the PDF with a .txt extension. WaitForExit must finish before the file is read,
    ''' and pdftotext has to be on the PATH.
    ''' </summary>
    Friend Shared Function PdfText(ByVal pdf As FileInfo) As String
        Dim txt As String = Path.ChangeExtension(pdf.FullName, ".txt")
        Using p As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf.FullName & """ """ & txt & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        Return File.ReadAllText(txt)
    End Function

    <Fact>
    Public Sub TranslateReport_TranslatesLabelsOfTheReportAndItsSubreports()
        Dim r As New CRMainReport
        ReportHandling.TranslateReport(r)
        Assert.Equal("FINANCIAL", CType(r.DetailSection15.ReportObjects("lblFinancial"), TextObject).Text)
        Assert.Equal("KEY FIGURES", CType(r.Subreports("CRKeyFigures.rpt").ReportDefinition.ReportObjects("lblKeyFigures"), TextObject).Text)
        Assert.Equal("HOURS", CType(r.Subreports("CRWeeklyHoursPlayed.rpt").ReportDefinition.ReportObjects("lblHours"), TextObject).Text)
    End Sub

    <Fact>
    Public Sub TranslateDataTable_TranslatesValuesAndLeavesDBNull()
        Dim t As New DataSets.tblPersonalLogDataTable
        Dim row As DataSets.tblPersonalLogRow = t.NewtblPersonalLogRow()
        row.Message = "{Deposit}"
        t.Rows.Add(row)
        ReportHandling.TranslateDataTable(t)
        Assert.Equal("DEPOSIT", t(0).Message)
        ' Username was never set on the row, so it stays DBNull. TranslateDataTable must pass over
        ' null cells rather than turn them into text.
        Assert.True(t(0).IsUsernameNull())
    End Sub

    <Fact>
    Public Sub ConvertReportToPDF_CreatesTheFolderAndWritesTheVisibleReport()
        Dim r As New CRFinancialReport
        Dim t As New DataSets.tblFinancialReportDataTable
        ' Values are given in column order. "{Products}" is the cell that needs translating, and
        ' 12.5 is expected in the PDF as "12.50".
        t.Rows.Add("{Products}", "Drinks", "Cola", "3", 1.5, 0, 0, 12.5, True)
        r.SetDataSource(t)
        r.SetParameterValue("CashBalance", 42.75)
        r.SetParameterValue("Payment1Balance", 0)
        r.SetParameterValue("Payment2Balance", 0)
        ' Hiding the third tax row and the second report header lets the last assertions check
        ' that suppressed objects never reach the PDF ("TAX 3", "FROM:").
        For Each name As String In New String() {"lblTax3", "lblTotalTax3", "txtTax3", "txtTotalTax3"}
            r.ReportDefinition.ReportObjects(name).ObjectFormat.EnableSuppress = True
        Next
        r.ReportHeaderSection2.SectionFormat.EnableSuppress = True
        ReportHandling.TranslateReport(r)
        ReportHandling.TranslateDataTable(t)

        Dim folder As String = Path.Combine(Path.GetTempPath(), "ixr" & Guid.NewGuid.ToString("N"), "Reports")
        Dim pdf As New FileInfo(Path.Combine(folder, "Financial.pdf"))
        ReportHandling.ConvertReportToPDF(r, pdf)

        Dim text As String = PdfText(pdf)
        Assert.Contains("FINANCIAL REPORT", text)
        Assert.Contains("42.75", text)
        Assert.Contains("PRODUCTS", text)
        Assert.Contains("12.50", text)
        Assert.Contains("TAX 2", text)
        Assert.DoesNotContain("TAX 3", text)
        Assert.DoesNotContain("FROM:", text)
        Directory.Delete(Path.GetDirectoryName(folder), True)
    End Sub

End Class
