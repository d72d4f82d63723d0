Imports System.IO

''' <summary>
''' Reads a Windows-style INI file: [SECTION] headers, KEY=value lines and ; comments. Section and
''' key names match in any letter case. A missing file, section or key gives the default.
''' </summary>
Public Class IniFile

    Private Values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(ByVal path As String)
        If Not File.Exists(path) Then Exit Sub
        Dim Section As String = ""
        For Each RawLine As String In File.ReadAllLines(path)
            Dim Line As String = RawLine.Trim
            If Line = "" Or Line.StartsWith(";") Then Continue For
            If Line.StartsWith("[") And Line.EndsWith("]") Then
                Section = Line.Substring(1, Line.Length - 2).Trim
            ElseIf Line.Contains("=") Then
                Dim At As Integer = Line.IndexOf("=")
                Dim Key As String = Section & "|" & Line.Substring(0, At).Trim
                If Not Values.ContainsKey(Key) Then Values(Key) = Line.Substring(At + 1).Trim
            End If
        Next
    End Sub

    Public Function GetString(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        Dim Value As String = Nothing
        If Values.TryGetValue(section & "|" & key, Value) Then Return Value
        Return defaultValue
    End Function

End Class
