Imports System.IO

''' <summary>
''' Reads values from an INI file, such as an Internet shortcut ([InternetShortcut] with URL=...).
''' </summary>
Public Class clsINIReader

    Private ReadOnly Lines() As String

    Public Sub New(ByVal FileName As String)
        Lines = File.ReadAllLines(FileName)
    End Sub

    ''' <summary>
    ''' The value of Key in Section, names compared without regard to case, else Default.
    ''' </summary>
    Public Function ReadString(ByVal Section As String, ByVal Key As String, ByVal [Default] As String) As String
        Dim strSection As String = Nothing
        For Each L As String In Lines
            L = L.Trim
            If L.StartsWith("[") AndAlso L.EndsWith("]") Then
                strSection = L.Substring(1, L.Length - 2).Trim
            ElseIf String.Compare(strSection, Section, True) = 0 AndAlso L.IndexOf("=") > 0 Then
                If String.Compare(L.Substring(0, L.IndexOf("=")).Trim, Key, True) = 0 Then Return L.Substring(L.IndexOf("=") + 1).Trim
            End If
        Next
        Return [Default]
    End Function

End Class
