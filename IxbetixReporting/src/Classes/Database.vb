Namespace Classes

    ''' <summary>
    ''' The database the host runs on, set by ReportHandling.Initiate, and the pieces of SQL whose
    ''' form differs between Access and MySQL (which these machines run as MariaDB).
    ''' </summary>
    Public Class Database

        Public Enum DatabaseType
            Access = 0
            MySQL = 1
        End Enum

        Public Shared CurrentDatabaseType As DatabaseType = DatabaseType.Access

        Public Class SQL

            ''' <summary>
            ''' IIf(condition, a, b) for Access, IF(condition, a, b) for MySQL.
            ''' </summary>
            Public Shared Function GetIf(ByVal Condition As String, ByVal TruePart As String, ByVal FalsePart As String) As String
                If CurrentDatabaseType = DatabaseType.Access Then
                    Return "IIf(" & Condition & ", " & TruePart & ", " & FalsePart & ")"
                Else
                    Return "IF(" & Condition & ", " & TruePart & ", " & FalsePart & ")"
                End If
            End Function

            ''' <summary>
            ''' Joins the parts with &amp; for Access, with CONCAT() for MySQL.
            ''' </summary>
            Public Shared Function Concat(ByVal ParamArray Parts() As String) As String
                If CurrentDatabaseType = DatabaseType.Access Then
                    Return String.Join(" & ", Parts)
                Else
                    Return "CONCAT(" & String.Join(", ", Parts) & ")"
                End If
            End Function

            ''' <summary>
            ''' A date-time literal: #MM/dd/yyyy HH:mm:ss# for Access, 'yyyy-MM-dd HH:mm:ss' for MySQL.
            ''' </summary>
            Public Shared Function GetDateTimeSerial(ByVal Value As Date) As String
                If CurrentDatabaseType = DatabaseType.Access Then
                    Return Value.ToString("\#MM\/dd\/yyyy HH\:mm\:ss\#", Globalization.CultureInfo.InvariantCulture)
                Else
                    Return Value.ToString("\'yyyy-MM-dd HH\:mm\:ss\'", Globalization.CultureInfo.InvariantCulture)
                End If
            End Function

            Public Shared Function GetDateBetween(ByVal Field As String, ByVal StartDate As Date, ByVal EndDate As Date) As String
                Return Field & " Between " & GetDateTimeSerial(StartDate) & " And " & GetDateTimeSerial(EndDate)
            End Function

            Public Shared Function GetDateBefore(ByVal Field As String, ByVal Value As Date) As String
                Return Field & " < " & GetDateTimeSerial(Value)
            End Function

        End Class

    End Class

End Namespace
