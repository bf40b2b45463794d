Public Class Functions

    Public Shared Function WriteToEventLog(ByVal Entry As String, Optional ByVal AppName As String = "Ixbetix Client", Optional ByVal EventType As EventLogEntryType = EventLogEntryType.Information, Optional ByVal LogName As String = "Application") As Boolean
        Dim objEventLog As New EventLog

        Try
            'Register the App as an Event Source
            If Not EventLog.SourceExists(AppName) Then
                EventLog.CreateEventSource(AppName, LogName)
            End If

            objEventLog.Source = AppName

            'WriteEntry is overloaded; this is one
            'of the simpler versions
            Console.WriteLine(Entry)
            objEventLog.WriteEntry(Entry, EventType)
            Return True

        Catch Ex As Exception
            Return False
        Finally
            objEventLog.Dispose()
        End Try
    End Function

End Class
