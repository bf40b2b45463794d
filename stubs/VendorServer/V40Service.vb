' Stand-in for the software vendor's v40 web service (SOAP 1.1, document/literal, namespace
' Ixbetix.WebService). It keeps its own store: read-only answers from Files/ beside the exe
' (update lists, language files, applications table), and what it is sent under the data folder
' (accounts, usage records, mails as files, since no mail can leave this machine).
Imports System.Data
Imports System.Security
Imports System.Xml

Public Class V40Service

    Public Structure Answer
        Public Status As String
        Public Xml As String
    End Structure

    Private Const Ns As String = "Ixbetix.WebService"
    Private ReadOnly files As String
    Private ReadOnly data As String
    Private ReadOnly storeLock As New Object

    Public Sub New(ByVal filesFolder As String, ByVal dataFolder As String)
        files = filesFolder
        data = dataFolder
        Directory.CreateDirectory(Path.Combine(data, "Mail"))
    End Sub

    Public Function Handle(ByVal request() As Byte) As Answer
        Try
            Dim doc As New XmlDocument
            doc.Load(New MemoryStream(request))
            Dim body As XmlElement = Child(doc.DocumentElement, "Body")
            Dim op As XmlElement = Nothing
            For Each node As XmlNode In body.ChildNodes
                If TypeOf node Is XmlElement Then op = CType(node, XmlElement) : Exit For
            Next
            SyncLock storeLock
                Return Reply(op)
            End SyncLock
        Catch ex As Exception
            ' Every failure comes back as a soap:Server fault carrying the exception's message,
            ' including an unknown operation. An ASP.NET asmx service answers an operation it does
            ' not recognise with a soap:Client fault.
            Return New Answer With {.Status = "500 Internal Server Error", .Xml = Envelope(
                "<soap:Fault><faultcode>soap:Server</faultcode><faultstring>" & SecurityElement.Escape(ex.Message) & "</faultstring><detail /></soap:Fault>")}
        End Try
    End Function

    Private Function Reply(ByVal op As XmlElement) As Answer
        Dim name As String = op.LocalName
        Dim p = Function(param As String) Value(op, param)
        ' Operations are told apart only by the local name of the first element in the Body. The
        ' SOAPAction header, by which an ASP.NET asmx service picks the operation by default,
        ' never reaches this code.
        Select Case name
            Case "Authorize_v40"
                ' Always refused, whatever is sent: no licence is granted and no key sent back.
                Return Result(name, "<Authorize_v40Result xsi:type=""xsd:boolean"">false</Authorize_v40Result>")
            Case "CreateNewUser", "CreateNewUser2"
                Dim users As String = Path.Combine(data, "Users.txt")
                If FindUser(p("Email")) IsNot Nothing Then Throw New ApplicationException("The e-mail address " & p("Email") & " is already registered.")
                Dim fields As New List(Of String)
                For Each field As XmlElement In op.ChildNodes.OfType(Of XmlElement)()
                    If field.LocalName <> "AccessPassword" Then fields.Add(field.InnerText.Replace(vbTab, " "))
                Next
                File.AppendAllText(users, String.Join(vbTab, fields) & vbLf)
                Return Result(name, Element(name & "Result", CStr(File.ReadAllLines(users).Length)))
            Case "SendEmailWithLostPassword"
                Dim user() As String = FindUser(p("Email"))
                If user IsNot Nothing Then SaveMail("support@softwarevendor.example", user(0), "Your Ixbetix password", "Your password is: " & user(1), Nothing)
                Return Result(name, Element(name & "Result", If(user IsNot Nothing, "true", "false")))
            Case "GetUpdateList"
                Return Result(name, Element(name & "Result", ReadFile(Path.Combine("Updates", Path.GetFileName(p("Type")) & ".txt"))))
            Case "GetUpdateInformation"
                Return Result(name, Element(name & "Result", ReadFile("UpdateInformation.txt")))
            Case "GetLanguageFilesList"
                Dim list As New StringBuilder
                For Each f As String In Directory.GetFiles(Path.Combine(files, "Languages")).OrderBy(Function(x) x)
                    list.Append(Element("string", Path.GetFileName(f)))
                Next
                Return Result(name, "<" & name & "Result>" & list.ToString() & "</" & name & "Result>")
            Case "RegisterUse", "UpdateStatDetails"
                Dim values As New List(Of String)
                For Each field As XmlElement In op.ChildNodes.OfType(Of XmlElement)()
                    Dim items = field.ChildNodes.OfType(Of XmlElement)().Select(Function(x) x.InnerText).ToArray()
                    values.Add(If(items.Length > 0, String.Join(",", items), field.InnerText))
                Next
                File.AppendAllText(Path.Combine(data, name & ".log"), DateTime.Now.ToString("s") & vbTab & String.Join(vbTab, values) & vbLf)
                ' One-way operations: accepted, no reply body.
                Return New Answer With {.Status = "202 Accepted", .Xml = ""}
            Case "ApplicationSearch"
                Dim found = Applications().Rows.Cast(Of DataRow)().Where(Function(r) Has(r, "Name", p("SearchString")) OrElse Has(r, "Description", p("SearchString")))
                Return Result(name, Element(name & "Result", String.Join(vbLf, found.Select(Function(r) CStr(r("Name"))))))
            Case "ApplicationDetails"
                Return DataSetResult(name, Pick(Function(r) String.Equals(CStr(r("Name")), p("ApplicationName"), StringComparison.OrdinalIgnoreCase), Nothing))
            Case "ApplicationListForSearch"
                Return DataSetResult(name, Pick(Function(r) Has(r, "Name", p("Filter")) OrElse Has(r, "Category", p("Filter")), {"Name", "Category"}))
            Case "SearchForImages"
                Return DataSetResult(name, Pick(Function(r) Has(r, "Name", p("ApplicationName")), {"Name", "Image"}))
            Case "SendExceptionMail"
                Dim img As String = p("ImgBytes")
                SaveMail(p("Sender"), p("Recipient"), p("Subject"), p("Body"), If(String.IsNullOrEmpty(img), Nothing, Convert.FromBase64String(img)))
                Return Result(name, "")
        End Select
        Throw New ApplicationException("Unknown operation " & name)
    End Function

    ''' <summary>Subjects of the stored mails whose subject or body hold every word of text.</summary>
    Public Function FindMail(ByVal text As String) As List(Of String)
        Dim found As New List(Of String)
        Dim words() As String = text.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        For Each mail As String In Directory.GetFiles(Path.Combine(data, "Mail"), "*.txt")
            Dim content As String = File.ReadAllText(mail)
            If words.Length > 0 AndAlso words.All(Function(w) content.IndexOf(w, StringComparison.OrdinalIgnoreCase) >= 0) Then
                found.Add(content.Split(New String() {vbLf}, StringSplitOptions.None)(2).Substring(9))
            End If
        Next
        Return found
    End Function

    Private Sub SaveMail(ByVal from As String, ByVal [to] As String, ByVal subject As String, ByVal body As String, ByVal image() As Byte)
        Dim stem As String = Path.Combine(data, "Mail", DateTime.Now.ToString("yyyyMMdd-HHmmss-fffffff"))
        File.WriteAllText(stem & ".txt", "From: " & from & vbLf & "To: " & [to] & vbLf & "Subject: " & subject & vbLf & vbLf & body)
        If image IsNot Nothing Then File.WriteAllBytes(stem & ".png", image)
    End Sub

    Private Function FindUser(ByVal email As String) As String()
        Dim users As String = Path.Combine(data, "Users.txt")
        If Not File.Exists(users) Then Return Nothing
        For Each line As String In File.ReadAllLines(users)
            Dim fields() As String = line.Split(ControlChars.Tab)
            If String.Equals(fields(0), email, StringComparison.OrdinalIgnoreCase) Then Return fields
        Next
        Return Nothing
    End Function

    Private Function ReadFile(ByVal relative As String) As String
        Dim f As String = Path.Combine(files, relative)
        Return If(File.Exists(f), File.ReadAllText(f), "")
    End Function

    Private Function Applications() As DataTable
        Dim ds As New DataSet
        ds.ReadXml(Path.Combine(files, "Applications.xml"))
        Return ds.Tables("Application")
    End Function

    Private Shared Function Has(ByVal row As DataRow, ByVal column As String, ByVal text As String) As Boolean
        Return CStr(row(column)).IndexOf(If(text, ""), StringComparison.OrdinalIgnoreCase) >= 0
    End Function

    Private Function Pick(ByVal match As Func(Of DataRow, Boolean), ByVal columns() As String) As DataSet
        Dim table As DataTable = Applications()
        Dim picked As DataTable = If(columns Is Nothing, table.Clone(), table.DefaultView.ToTable(False, columns).Clone())
        For Each row As DataRow In table.Rows
            If match(row) Then picked.Rows.Add(picked.Columns.Cast(Of DataColumn)().Select(Function(c) row(c.ColumnName)).ToArray())
        Next
        Dim ds As New DataSet("Applications")
        ds.Tables.Add(picked)
        ds.AcceptChanges()
        Return ds
    End Function

    Private Shared Function DataSetResult(ByVal name As String, ByVal ds As DataSet) As Answer
        ' The result element holds the schema, then the data as a diffgram.
        Dim schema As New StringBuilder, diffgram As New StringBuilder
        Dim settings As New XmlWriterSettings With {.OmitXmlDeclaration = True}
        Using w As XmlWriter = XmlWriter.Create(schema, settings)
            ds.WriteXmlSchema(w)
        End Using
        Using w As XmlWriter = XmlWriter.Create(diffgram, settings)
            ds.WriteXml(w, XmlWriteMode.DiffGram)
        End Using
        Return Result(name, "<" & name & "Result>" & schema.ToString() & diffgram.ToString().Replace("<diffgr:diffgram ", "<diffgr:diffgram xmlns="""" ") & "</" & name & "Result>")
    End Function

    Private Shared Function Result(ByVal name As String, ByVal inner As String) As Answer
        Return New Answer With {.Status = "200 OK", .Xml = Envelope("<" & name & "Response xmlns=""" & Ns & """>" & inner & "</" & name & "Response>")}
    End Function

    Private Shared Function Envelope(ByVal inner As String) As String
        Return "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/"" " &
               "xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""><soap:Body>" & inner & "</soap:Body></soap:Envelope>"
    End Function

    Private Shared Function Element(ByVal name As String, ByVal text As String) As String
        Return "<" & name & ">" & SecurityElement.Escape(If(text, "")) & "</" & name & ">"
    End Function

    Private Shared Function Child(ByVal parent As XmlElement, ByVal localName As String) As XmlElement
        Return parent.ChildNodes.OfType(Of XmlElement)().First(Function(e) e.LocalName = localName)
    End Function

    Private Shared Function Value(ByVal op As XmlElement, ByVal localName As String) As String
        Dim e As XmlElement = op.ChildNodes.OfType(Of XmlElement)().FirstOrDefault(Function(x) x.LocalName = localName)
        Return If(e Is Nothing, Nothing, e.InnerText)
    End Function

End Class
