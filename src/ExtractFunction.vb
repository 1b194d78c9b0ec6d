Imports System.Text.RegularExpressions


Public Class ExtractFunction
    'Pre-compiling reguar expression
    Dim Shared emailregex As Regex = New Regex("\b[\d._a-z-]+@[\d.a-z-]+\.[a-z]{2,6}", RegexOptions.IgnoreCase Or RegexOptions.Compiled)
    Public Function Extractregularexpression(ByVal sha As String) As MatchCollection
        Return emailregex.Matches(sha)
    End Function
    Public Function Startextraction(ByVal filename As String, Optional ByVal opermode As Integer = 0) As Chilkat.StringArray
        Dim sa As New Chilkat.StringArray
        Dim retstr As New Chilkat.StringArray
        Dim matches As MatchCollection
        'Make string array object
        sa.Unique = True
        If opermode = 0 Then
            retstr.LoadFromFile(filename)
        Else
            retstr.LoadFromText(filename)
        End If

        Dim sz, i As Integer
        sz = retstr.Length - 1

        'For each string in array
        For i = 0 To sz

            matches = Extractregularexpression(retstr.GetString(i))
            For Each match As Match In matches

                sa.Append(match.Value)
            Next match
        Next

        Return sa
    End Function
End Class
