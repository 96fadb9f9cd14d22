''' <summary>
''' Reads values from an INI file: [Section] lines and Key=Value lines beneath them.
''' </summary>
Public Class IniFile
    Private FileName As String

    Public Sub New(ByVal FileName As String)
        Me.FileName = FileName
    End Sub

    ''' <summary>
    ''' The first value of Key in Section, names matched without regard to case; DefaultValue
    ''' when the file, the section or the key is missing.
    ''' </summary>
    Public Function GetString(ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String) As String
        If Not File.Exists(FileName) Then Return DefaultValue
        Dim InSection As Boolean = False
        For Each Line As String In File.ReadAllLines(FileName)
            Line = Line.Trim()
            If Line.StartsWith("[") AndAlso Line.EndsWith("]") Then
                InSection = String.Equals(Line.Substring(1, Line.Length - 2).Trim(), Section, StringComparison.OrdinalIgnoreCase)
            ElseIf InSection AndAlso Line.Contains("=") Then
                Dim Parts() As String = Line.Split(New Char() {"="c}, 2)
                If String.Equals(Parts(0).Trim(), Key, StringComparison.OrdinalIgnoreCase) Then Return Parts(1).Trim()
            End If
        Next
        Return DefaultValue
    End Function
End Class
