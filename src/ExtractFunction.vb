Imports System.Text.RegularExpressions


Public Class ExtractFunction
    'Pre-compiling reguar expression
    Dim Shared emailregex As Regex = New Regex("\b[\d._a-z-]+@[\d.a-z-]+\.[a-z]{2,6}", RegexOptions.IgnoreCase Or RegexOptions.Compiled)
    Public Function Extractregularexpression(ByVal text As String) As MatchCollection
        Return emailregex.Matches(text)
    End Function
    Public Function Startextraction(ByVal filename As String, Optional ByVal opermode As Integer = 0) As Chilkat.StringArray
        Dim sa As New Chilkat.StringArray
        Dim lines As New Chilkat.StringArray
        'Make string array object
        sa.Unique = True
        ' opermode 0 treats filename as a file path; any other value treats it as the text itself.
        If opermode = 0 Then
            lines.LoadFromFile(filename)
        Else
            lines.LoadFromText(filename)
        End If

        'For each string in array
        For i = 0 To lines.Length - 1

            For Each match As Match In Extractregularexpression(lines.GetString(i))

                sa.Append(match.Value)
            Next match
        Next

        Return sa
    End Function
End Class
