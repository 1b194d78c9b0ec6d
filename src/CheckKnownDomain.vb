Public Class CheckKnownDomain

    Private knownmxresult As Chilkat.StringArray = New Chilkat.StringArray()
    ''' <summary>
    ''' The lists are parallel: the domain at index i maps to the MX string at index i, so both
    ''' resources must keep the same order.
    ''' </summary>
    Private knowndomain As Chilkat.StringArray = New Chilkat.StringArray()

    Public Sub New()

        knowndomain.LoadFromText(My.Resources.Resources.knowndomain)
        knownmxresult.LoadFromText(My.Resources.Resources.knownmx)

    End Sub

    Public Function checkdomain(emailid As String) As String

        Dim tokens() As String = emailid.Split("@")

        ' Unknown domains return "Not Found", not the "none" that Getmx uses.
        If knowndomain.Contains(tokens(1).ToLowerInvariant()) Then
            Return knownmxresult.GetString(knowndomain.Find(tokens(1).ToLowerInvariant(), 0))
        Else
            Return "Not Found"
        End If

    End Function

End Class
