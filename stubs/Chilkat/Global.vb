' Stand-in for the Chilkat library, which is not served here: the library's own
' licence unlock, which this stand-in never grants.
Namespace Chilkat

    Public Class [Global]
        ' Always False: the stand-in holds no unlock key.
        Public Function UnlockBundle(code As String) As Boolean
            Return False
        End Function
    End Class

End Namespace
