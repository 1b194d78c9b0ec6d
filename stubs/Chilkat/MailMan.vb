' Stand-in for the Chilkat library, which is not served here: only the MX lookup,
' done for real through DnsClient.
Imports DnsClient

Namespace Chilkat

    Public Class MailMan
        ' Optional name server for the lookups, as "ip" or "ip:port" (IPv6 as "[ip]:port"); port 53 by default.
        Public Const DnsServerVariable As String = "EMAILSORTER_DNS"

        Private client As LookupClient

        ' The mail exchanger with the lowest preference, without the trailing dot,
        ' or Nothing when the domain has none or the query fails.
        Public Function MxLookup(domain As String) As String
            Try
                If client Is Nothing Then client = MakeClient()
                Dim response = client.Query(domain, QueryType.MX)
                If response.HasError Then Return Nothing
                Dim best = response.Answers.MxRecords().OrderBy(Function(r) r.Preference).FirstOrDefault()
                If best Is Nothing Then Return Nothing
                Dim host As String = best.Exchange.Value.TrimEnd("."c)
                If host.Length = 0 Then Return Nothing
                Return host
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ' The first IPv4 address of host from the name server that the setting names, or Nothing
        ' where there is no setting or no answer (the system then resolves the host).
        Friend Shared Function SettingAddress(host As String) As String
            If String.IsNullOrWhiteSpace(Environment.GetEnvironmentVariable(DnsServerVariable)) Then Return Nothing
            Try
                Dim record = MakeClient().Query(host, QueryType.A).Answers.ARecords().FirstOrDefault()
                Return If(record Is Nothing, Nothing, record.Address.ToString())
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Private Shared Function MakeClient() As LookupClient
            Dim setting As String = Environment.GetEnvironmentVariable(DnsServerVariable)
            Dim options As LookupClientOptions
            If String.IsNullOrWhiteSpace(setting) Then
                options = New LookupClientOptions()
            Else
                options = New LookupClientOptions(ParseEndPoint(setting.Trim()))
            End If
            options.Timeout = TimeSpan.FromSeconds(3)
            options.Retries = 1
            Return New LookupClient(options)
        End Function

        ' Throws on a malformed value, so the lookup fails rather than asking another server.
        Private Shared Function ParseEndPoint(setting As String) As IPEndPoint
            Dim ip As IPAddress = Nothing
            If IPAddress.TryParse(setting, ip) AndAlso Not setting.StartsWith("[") Then Return New IPEndPoint(ip, 53)
            Dim cut As Integer = setting.LastIndexOf(":"c)
            Dim host As String = setting.Substring(0, cut).Trim("["c, "]"c)
            Return New IPEndPoint(IPAddress.Parse(host), Integer.Parse(setting.Substring(cut + 1)))
        End Function
    End Class

End Namespace
