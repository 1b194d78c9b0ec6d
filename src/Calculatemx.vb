Imports System.Net
Imports System.Net.Sockets
Imports System.Collections.Concurrent

Public Class Calculatemx

    ''' <summary>
    ''' Shared by every instance and thread for the life of the process; keys are lowered domains,
    ''' and values are either a resolved string or "none".
    ''' </summary>
    Private Shared mxcache As ConcurrentDictionary(Of String, String) = New ConcurrentDictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly mailman As Chilkat.MailMan = New Chilkat.MailMan()

    ''' <summary>
    ''' Returns the MX record string for the domain part of emailid. The result is
    ''' memoised: repeated calls for the same domain return instantly and a domain
    ''' that previously resolved to "none" is never looked up again. Resolved
    ''' domains are also persisted to the learned cache so lookups are skipped on
    ''' future runs. MX records are stable, so there is no TTL - entries live until
    ''' the user clears the cache or restarts the app.
    ''' </summary>
    Public Function Getmx(emailid As String) As String

        ' emailid must contain "@" or tokens(1) throws; with several "@" only the text between the
        ' first two is used.
        Dim tokens() As String = emailid.Split("@")
        Dim domain As String = tokens(1).ToLowerInvariant()

        'Hot path - serve from the in-memory cache without touching disk/network
        Dim cached As String = Nothing
        If mxcache.TryGetValue(domain, cached) Then Return cached

        'Warm path - a previous run resolved this domain; reuse it and load it
        'into memory so the rest of this run avoids the disk lookup.
        Dim storedmx As String = Nothing
        If LearnedMx.TryGetMx(domain, storedmx) Then
            ' Copying the stored value into memory lets later calls for this domain stop at the
            ' first check.
            mxcache(domain) = storedmx
            Return storedmx
        End If

        'Cold path - real network MX lookup, then remember the result
        Dim mx As String = "none"
        Try
            ' A null result or any exception leaves mx as "none", which is still cached below, so
            ' the domain is not queried again this run.
            mx = mailman.MxLookup(domain)
            If mx Is Nothing Then mx = "none"
        Catch ex As Exception
            mx = "none"
        End Try

        'Resolve the MX hostname to IPv4 addresses
        If mx <> "none" Then
            mx = mx & ResolveIpAddresses(mx)
        End If

        ' Two threads that miss the cache together can both look the domain up; the indexer
        ' overwrites, so the last result wins.
        mxcache(domain) = mx

        'Only resolved domains are persisted - unresolved ones are retried later
        If mx <> "none" Then LearnedMx.RecordMx(domain, mx)

        Return mx

    End Function

    ''' <summary>
    ''' Resolves a hostname to its IPv4 addresses.
    ''' </summary>
    ''' <param name="hostname">The hostname to resolve</param>
    ''' <returns>The resolved IPv4 addresses prefixed with commas, or an empty string if resolution fails</returns>
    Private Function ResolveIpAddresses(hostname As String) As String
        Try
            Dim result As String = ""
            Dim addresses() As IPAddress = Dns.GetHostAddresses(hostname)

            For Each ipaddr As IPAddress In addresses
                'Only include IPv4 addresses
                If ipaddr.AddressFamily = AddressFamily.InterNetwork Then
                    ' The leading comma lets the result be appended straight to the hostname; a
                    ' host with only IPv6 addresses yields an empty string.
                    result = result & "," & ipaddr.ToString()
                End If
            Next

            Return result
        Catch ex As Exception
            Return ""
        End Try
    End Function

    'Clears the in-memory MX cache.
    Public Shared Sub ClearMxCache()
        ' Domains kept by LearnedMx are untouched and come back through the warm path on the next
        ' Getmx call.
        mxcache.Clear()
    End Sub


End Class
