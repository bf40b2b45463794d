''' <summary>
''' Shared helpers used by every report generator. Initiate wires in the host's callbacks. The
''' Translate methods localize row data and layout labels, and ConvertReportToPDF writes a finished
''' report to disk.
''' </summary>
Public Class ReportHandling
    ''' <summary>
    ''' These delegates let the host application supply lookups. LDelegate and TranslateDelegate
    ''' both map a string to a string, while OpenDataTableDelegate turns an SQL string into a filled
    ''' DataTable.
    ''' </summary>
    Public Delegate Function LDelegate(ByVal Translate As String) As String
    Public Delegate Function OpenDataTableDelegate(ByVal SQL As String) As DataTable
    Public Delegate Function TranslateDelegate(ByVal Translate As String) As String
    Public Delegate Function StandardMessageDelegate(ByVal Message As Integer) As String

    ''' <summary>
    ''' The values are distinct powers of two, so they combine as flags. For example, Daily Or
    ''' Monthly gives 5, and (x And Weekly) &lt;&gt; 0 tests for one of them.
    ''' </summary>
    Public Enum ReportSendTypes
        [Daily] = &H1
        [Weekly] = &H2
        [Monthly] = &H4
        [Period] = &H8
    End Enum

    ''' <summary>
    ''' Must run before any generator. The delegates stored in GlobalModule here are what the report
    ''' classes call unqualified as OpenDataTable and Translate.
    ''' </summary>
    Public Shared Sub Initiate(ByVal DatabaseType As Integer, ByVal LFunction As LDelegate, ByVal TranslateFunction As TranslateDelegate, ByVal OpenDataTableFunction As OpenDataTableDelegate, ByVal StandardMessageFunction As StandardMessageDelegate)
        Classes.Database.CurrentDatabaseType = DatabaseType
        GlobalModule.L = LFunction
        GlobalModule.Translate = TranslateFunction
        GlobalModule.OpenDataTable = OpenDataTableFunction
        GlobalModule.StandardMessage = StandardMessageFunction
    End Sub

    ''' <summary>
    ''' Translates every TextObject label in every section and recurses through OpenSubreport, so
    ''' labels inside subreports are translated too. Data fields are not touched, which is why row
    ''' values go through TranslateDataTable separately. If report is Nothing, the TypeOf test fails
    ''' and nothing happens.
    ''' </summary>
    Public Shared Sub TranslateReport(ByVal report As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        If TypeOf report Is CrystalDecisions.CrystalReports.Engine.ReportDocument Then
            For Each section As CrystalDecisions.CrystalReports.Engine.Section In report.ReportDefinition.Sections
                For Each ro As CrystalDecisions.CrystalReports.Engine.ReportObject In section.ReportObjects
                    If TypeOf ro Is CrystalDecisions.CrystalReports.Engine.SubreportObject Then
                        Dim so As CrystalDecisions.CrystalReports.Engine.SubreportObject
                        so = DirectCast(ro, CrystalDecisions.CrystalReports.Engine.SubreportObject)
                        TranslateReport(report.OpenSubreport(so.SubreportName))
                        so = Nothing
                    ElseIf TypeOf ro Is CrystalDecisions.CrystalReports.Engine.TextObject Then
                        Dim lblo As CrystalDecisions.CrystalReports.Engine.TextObject
                        lblo = DirectCast(ro, CrystalDecisions.CrystalReports.Engine.TextObject)
                        lblo.Text = Translate(lblo.Text)
                        lblo = Nothing
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Replaces each non-null cell with Translate of its string form, and DBNull cells stay null.
    ''' Numeric cells round-trip through text, so the translator must return something the column
    ''' type can parse, or the assignment throws.
    ''' </summary>
    Public Shared Sub TranslateDataTable(ByVal DT As DataTable)
        For Each R As DataRow In DT.Rows
            For C As Integer = 0 To DT.Columns.Count - 1
                If Not TypeOf R(C) Is DBNull Then
                    R(C) = Translate(R(C).ToString())
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Points L and Translate at the brace-stripping dummies. OpenDataTable, StandardMessage and
    ''' the database type keep whatever they held, so only translation paths can run after this.
    ''' </summary>
    Friend Shared Sub InitiateTest()
        GlobalModule.L = New LDelegate(AddressOf DummyClasses.LDummy)
        GlobalModule.Translate = New TranslateDelegate(AddressOf DummyClasses.TranslateDummy)
    End Sub

    Friend Class DummyClasses
        ''' <summary>
        ''' Strips curly braces only, so "{Total}" becomes "Total". Marked-up labels come out
        ''' readable without a real dictionary.
        ''' </summary>
        Friend Shared Function LDummy(ByVal TranslateText As String) As String
            Return TranslateText.Replace("{", "").Replace("}", "")
        End Function
        Friend Shared Function TranslateDummy(ByVal TranslateText As String) As String
            Return TranslateText.Replace("{", "").Replace("}", "")
        End Function
    End Class

    ''' <summary>
    ''' Creates the target folder first, including any missing parents, so the disk export has a
    ''' folder to write PDFPath.FullName into.
    ''' </summary>
    Public Shared Sub ConvertReportToPDF(ByVal custReport As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal PDFPath As IO.FileInfo)
        Dim diskopts As New CrystalDecisions.Shared.DiskFileDestinationOptions
        Dim PDFDirectory As New IO.DirectoryInfo(IO.Path.GetDirectoryName(PDFPath.FullName))

        If PDFDirectory.Exists = False Then
            PDFDirectory.Create()
        End If

        With custReport
            ' Destination and format are both set on the same ExportOptions before Export, which
            ' then writes the PDF to the given file name.
            .ExportOptions.ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            .ExportOptions.ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            diskopts.DiskFileName = PDFPath.FullName
            .ExportOptions.DestinationOptions = diskopts
            .Export()
        End With
    End Sub

    ''' <summary>
    ''' Walks the same section and object tree as TranslateReport, recursing into each subreport
    ''' through OpenSubreport.
    ''' </summary>
    Public Shared Sub UpdateReportFields(ByVal report As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        If TypeOf report Is CrystalDecisions.CrystalReports.Engine.ReportDocument Then
            For Each section As CrystalDecisions.CrystalReports.Engine.Section In report.ReportDefinition.Sections
                For Each ro As CrystalDecisions.CrystalReports.Engine.ReportObject In section.ReportObjects
                    If TypeOf ro Is CrystalDecisions.CrystalReports.Engine.SubreportObject Then
                        Dim so As CrystalDecisions.CrystalReports.Engine.SubreportObject
                        so = DirectCast(ro, CrystalDecisions.CrystalReports.Engine.SubreportObject)
                        UpdateReportFields(report.OpenSubreport(so.SubreportName))
                        so = Nothing
                    ElseIf TypeOf ro Is CrystalDecisions.CrystalReports.Engine.FieldObject Then
                        Dim fld As CrystalDecisions.CrystalReports.Engine.FieldObject
                        fld = DirectCast(ro, CrystalDecisions.CrystalReports.Engine.FieldObject)
                        fld = Nothing
                    End If
                Next
            Next
        End If
    End Sub


End Class
