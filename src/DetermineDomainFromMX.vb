Public Class DetermineDomainFromMX

    ''' <summary>
    ''' MX host patterns and the category each names, looked for in "." and the lowered host, so a
    ''' pattern with a leading dot matches whole labels only. The first pattern found wins, so the
    ''' more specific ones stand before the broader ones (AOL before Yahoo, NetEase before 163).
    ''' </summary>
    Private Shared ReadOnly rules(,) As String = {
        {".protection.outlook.com", "Office365"}, {".hotmail.com", "Hotmail"},
        {".google.com", "Gmail"}, {".googlemail.com", "Gmail"},
        {".mx-aol.", "AOL"}, {".aol.com", "AOL"}, {".yahoodns.net", "Yahoo"}, {".yahoo.com", "Yahoo"},
        {".qiye.163.com", "NetEase"}, {".qiye163mx", "NetEase"}, {".mxmail.netease.com", "163"}, {".163.com", "163"},
        {".1and1.", "1and1"}, {".263.net", "263"}, {".263xmail.com", "263"},
        {".aliyun.com", "Aliyun"}, {".mxhichina.com", "Aliyun"}, {".amazonaws.com", "Amazon"}, {".awsapps.com", "Amazon"},
        {".anazana.com", "Anazana"}, {".arsmtp.com", "ARSMTP"}, {".aruba.it", "Aruba"},
        {".prodigy.net", "Att.Net"}, {".att.net", "Att.Net"}, {".barracudanetworks.com", "Barracuda"},
        {".chinaemail.cn", "ChinaEmail"}, {".cn4e.com", "CN4E"}, {".comcast.net", "Comcast"},
        {".coremail.cn", "Coremail"}, {".icoremail.net", "Coremail"}, {".cox.net", "Coxmail"},
        {".earthlink.net", "Earthlink"}, {".global-mail.cn", "Global Mail"}, {".gmx.", "GMX"},
        {".secureserver.net", "Godaddy"}, {".hinet.net", "Hinet"}, {".hiworks.co.kr", "Hiworks"},
        {".icloud.com", "iCloud"}, {".me.com", "iCloud"}, {".iinet.net.au", "iinet"}, {".ionos.", "ionos"},
        {".kundenserver.de", "Kundenserver"}, {".mail.ru", "Mail.RU"}, {".mailplug.co.kr", "Mailplug"},
        {".mimecast.", "Mimecast"}, {".mweb.co.za", "Mweb"},
        {".registrar-servers.com", "NameCheap"}, {".privateemail.com", "NameCheap"}, {".naver.com", "Naver"},
        {".netease.com", "NetEase"}, {".netsolmail.net", "NetworkSolutions"}, {".protonmail.ch", "Protonmail"},
        {".pphosted.com", "ProofPoint Hosted"}, {".ppe-hosted.com", "ProofPoint Hosted"}, {".qq.com", "qq"},
        {".emailsrvr.com", "RackSpace"}, {".rediffmailpro.com", "Rediffmailpro"}, {".register.it", "Register.it"},
        {".rr.com", "rr"}, {".serviciodecorreo.es", "Serviciodecorreo"}, {".sinamail.", "Sina Mail"}, {".sina.com", "Sina Mail"},
        {".strato.", "Strato"}, {".rzone.de", "Strato"}, {".synaq.com", "Synaq"}, {".yandex.", "Yandex"},
        {".yizhigher.com", "Yizhigher"}, {".serverdata.net", "Serverdata"}, {".worksmobile.com", "Worksmobile"}}

    ''' <summary>
    ''' Names the category of emailid from its MX string: a host, a host followed by ",ip,ip...",
    ''' or "none". Unknown hosts and "none" give "Others"; "Zimbra Hosted" is left to the judger.
    ''' </summary>
    Function returndomain(mxrecord As String, emailid As String) As String

        Dim host As String = mxrecord.Split(","c)(0).Trim().TrimEnd("."c).ToLowerInvariant()

        If host = "localhost" OrElse host.StartsWith("127.") Then
            Return "DomainLocalHost"
        End If

        For i = 0 To rules.GetUpperBound(0)
            If ("." & host).Contains(rules(i, 0)) Then
                If rules(i, 1) = "Office365" Then
                    ' Microsoft hosts its free mail and Microsoft 365 alike, so the address decides.
                    Select Case emailid.Split("@"c)(1).ToLowerInvariant().Split("."c)(0)
                        Case "hotmail", "live", "msn"
                            Return "Hotmail"
                        Case "outlook"
                            Return "Outlook"
                    End Select
                End If
                Return rules(i, 1)
            End If
        Next

        Return "Others"

    End Function

End Class
