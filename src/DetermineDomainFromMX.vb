Public Class DetermineDomainFromMX
    Function returndomain(mxrecord As String, emailid As String) As String
        Return String.Empty
    End Function
End Class
