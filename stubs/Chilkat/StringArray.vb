' Stand-in for the Chilkat library, which is not served here: a list of strings,
' holding only the members this program calls.
Namespace Chilkat

    Public Class StringArray
        Private ReadOnly items As New List(Of String)
        Private ReadOnly held As New HashSet(Of String)(StringComparer.Ordinal)

        ' When True, Append skips a string already held (ordinal compare).
        Public Property Unique As Boolean

        Public ReadOnly Property Length As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public Function Append(s As String) As Boolean
            If s Is Nothing Then Return False
            If Unique AndAlso held.Contains(s) Then Return False
            items.Add(s)
            held.Add(s)
            Return True
        End Function

        Public Sub Clear()
            items.Clear()
            held.Clear()
        End Sub

        Public Function Contains(s As String) As Boolean
            Return s IsNot Nothing AndAlso held.Contains(s)
        End Function

        ' Index of the first exact match at or after startIndex, or -1.
        Public Function Find(s As String, startIndex As Integer) As Integer
            If s Is Nothing OrElse Not held.Contains(s) Then Return -1
            For i As Integer = Math.Max(startIndex, 0) To items.Count - 1
                If String.Equals(items(i), s, StringComparison.Ordinal) Then Return i
            Next
            Return -1
        End Function

        ' The string at index i, or Nothing when out of range.
        Public Function GetString(i As Integer) As String
            If i < 0 OrElse i >= items.Count Then Return Nothing
            Return items(i)
        End Function

        ' Appends one string a line (CRLF or LF); a trailing newline adds no empty entry.
        Public Function LoadFromText(text As String) As Boolean
            If text Is Nothing Then Return False
            Dim lines() As String = text.Replace(vbCrLf, vbLf).Split(ChrW(10))
            Dim last As Integer = lines.Length - 1
            If lines(last).Length = 0 Then last -= 1
            For i As Integer = 0 To last
                Append(lines(i))
            Next
            Return True
        End Function

        Public Function LoadFromFile(path As String) As Boolean
            Try
                Return LoadFromText(File.ReadAllText(path))
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

End Namespace
