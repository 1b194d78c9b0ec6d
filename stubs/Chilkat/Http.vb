' Stand-in for the Chilkat library, which is not served here: a plain HTTP GET.
Namespace Chilkat

    Public Class Http
        ' Whether the last call succeeded.
        Public Property LastMethodSuccess As Boolean

        ' The body of a GET (redirects followed, about 10 s timeout), or Nothing on any failure.
        Public Function QuickGetStr(url As String) As String
            LastMethodSuccess = False
            Try
                ' Where the name server setting (see MailMan) is given, the host's address comes from it too.
                Dim target As New Uri(url)
                Dim address As String = MailMan.SettingAddress(target.DnsSafeHost)
                Dim request = CType(WebRequest.Create(If(address Is Nothing, target, New UriBuilder(target) With {.Host = address}.Uri)), HttpWebRequest)
                If address IsNot Nothing Then request.Host = target.Authority
                request.Method = "GET"
                request.AllowAutoRedirect = True
                request.Timeout = 10000
                request.ReadWriteTimeout = 10000
                Using response = CType(request.GetResponse(), HttpWebResponse)
                    Dim status As Integer = CInt(response.StatusCode)
                    If status < 200 OrElse status > 299 Then Return Nothing
                    Using reader As New StreamReader(response.GetResponseStream(), Encoding.UTF8, True)
                        Dim body As String = reader.ReadToEnd()
                        LastMethodSuccess = True
                        Return body
                    End Using
                End Using
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
    End Class

End Namespace
