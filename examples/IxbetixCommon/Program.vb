' Example host of IxbetixCommon. Start the vendor server stand-in first (README), then:
'   http_proxy=http://127.0.0.1:18040 MONO_IOMAP=all mono IxbetixCommonExample.exe
' App.config points the v40 URL setting at the stand-in (127.0.0.1:18040); http_proxy sends the
' fixed vendor URLs (help file, manual, support search) to it. It prints a few v40 answers, then
' opens HostForm with the unhandled-exception manager installed.
Imports Ixbetix.Common.Release40

Public Module Program

    Public Sub Main()
        Ixbetix.Common.ExceptionHandler.UnhandledExceptionManager.Install()
        Dim service As New v40
        Console.WriteLine("v40 service: " & service.Url)
        Dim key() As Byte = Nothing
        Console.WriteLine("Authorize_v40: " & CStr(service.Authorize_v40("", "cafe@example.org", "secret", "00-11-22-33-44-55", "", key)) & _
                          ", key: " & If(key Is Nothing, "none", key.Length & " bytes"))
        Dim email As String = "cafe" & DateTime.Now.Ticks & "@example.org"
        Console.WriteLine("CreateNewUser2 " & email & ": " & service.CreateNewUser2("", email, "secret", "Example Cafe", "Ann Example", _
                          "1 Main Street", "Springfield", "12345", "", "555 0100", "US", 10, "00-11-22-33-44-55", "README", 1))
        Console.WriteLine("SendEmailWithLostPassword: " & service.SendEmailWithLostPassword("", email))
        Console.WriteLine("GetUpdateList(Server): " & service.GetUpdateList("", "Server").Trim())
        Console.WriteLine("GetLanguageFilesList: " & String.Join(", ", service.GetLanguageFilesList()))
        For Each row As System.Data.DataRow In service.ApplicationListForSearch("", "Games").Tables(0).Rows
            Console.WriteLine("ApplicationListForSearch(Games): " & CStr(row("Name")))
        Next
        Application.Run(New HostForm)
    End Sub

End Module
