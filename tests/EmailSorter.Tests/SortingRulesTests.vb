Imports EmailSorter

''' <summary>The steps a sorting run joins: extraction, slicing, the known list, the MX look-up
''' with its learned cache, and the category rules.</summary>
Public Class SortingRulesTests
    Inherits TestBase

    ''' <summary>
    ''' Shared by the category tests below; it maps an MX host string and an address to a category
    ''' name.
    ''' </summary>
    Private ReadOnly determine As New DetermineDomainFromMX()

    <Fact>
    Public Sub ExtractionKeepsEachAddressOnceAndDropsTheTextAround()
        Dim found = New ExtractFunction().Startextraction(WriteList("Dear all: ann@gmail.com, bob@yahoo.com;", "again ann@gmail.com (home) and no address here", "carl@mail.example.org."))
        ' The Chilkat StringArray is read by index so it can be compared as an ordered sequence.
        Assert.Equal({"ann@gmail.com", "bob@yahoo.com", "carl@mail.example.org"}, Enumerable.Range(0, found.Count).Select(Function(i) found.GetString(i)))
    End Sub

    <Fact>
    Public Sub SlicesCoverTheListOnceEach()
        Dim list As New Chilkat.StringArray()
        For i = 1 To 23
            list.Append("user" & i & "@x.test")
        Next
        ' There are 23 addresses over 10 slices, which is 2 each with 3 left over. The test pins
        ' only slice index 2 at three items, plus the totals below.
        Dim parts = Enumerable.Range(0, 10).Select(Function(i) New DistributionClass().Calcuatearr(list, i, 10)).ToList()
        Dim all = parts.SelectMany(Function(p) Enumerable.Range(0, p.Count).Select(Function(i) p.GetString(i))).ToList()
        ' A distinct count of 23 together with a total of 23 shows no address is lost or given to
        ' two slices.
        Assert.Equal(23, all.Distinct().Count())
        Assert.Equal(23, all.Count)
        Assert.Equal(3, parts(2).Count)
    End Sub

    <Fact>
    Public Sub EveryKnownDomainReachesANamedCategory()
        ' The two resources are parallel lists split on line feeds: line i of knownmx is the host
        ' for line i of knowndomain, so their lengths must match.
        Dim domains = Global.EmailSorter.My.Resources.Resources.knowndomain.Split(ControlChars.Lf)
        Dim hosts = Global.EmailSorter.My.Resources.Resources.knownmx.Split(ControlChars.Lf)
        Assert.Equal(domains.Length, hosts.Length)
        Dim known As New CheckKnownDomain()
        For i = 0 To domains.Length - 1
            ' The domain is upper-cased so the known-list look-up is checked to ignore case.
            Dim mx = known.checkdomain("someone@" & domains(i).ToUpperInvariant())
            Assert.Equal(hosts(i), mx)
            ' Every host in the known list must lead to a category other than the fallback
            ' "Others".
            Assert.NotEqual("Others", determine.returndomain(mx, "someone@" & domains(i)))
        Next
        Assert.Equal("Not Found", known.checkdomain("someone@unlisted.test"))
    End Sub

    <Fact>
    Public Sub HostPatternsNameTheirCategoryMostSpecificFirst()
        ' The host may carry a ",address" suffix, and a Google host names Gmail even for an
        ' unrelated address.
        Assert.Equal("Gmail", determine.returndomain("alt1.aspmx.l.google.com,127.0.0.9", "a@firm.test"))
        ' The AOL host also contains yahoodns.net, so it only yields AOL if that rule is checked
        ' before Yahoo; qiye163 against 163 below relies on the same ordering.
        Assert.Equal("AOL", determine.returndomain("mx-aol.mail.gm0.yahoodns.net", "a@aol.com"))
        Assert.Equal("Yahoo", determine.returndomain("mta7.am0.yahoodns.net", "a@yahoo.com"))
        Assert.Equal("NetEase", determine.returndomain("qiye163mx01.mxmail.netease.com", "a@firm.test"))
        Assert.Equal("163", determine.returndomain("163mx02.mxmail.netease.com", "a@163.com"))
        ' Upper case and a trailing dot still match.
        Assert.Equal("Godaddy", determine.returndomain("MAILSTORE1.SECURESERVER.NET.", "a@firm.test"))
        Assert.Equal("rr", determine.returndomain("mx.tx.rr.com", "a@tx.rr.com"))
        ' "mx.carr.com" contains "rr.com" yet gives "Others", so the rr rule is more than a plain
        ' substring test.
        Assert.Equal("Others", determine.returndomain("mx.carr.com", "a@carr.com"))
    End Sub

    <Fact>
    Public Sub MicrosoftHostsLeaveTheChoiceToTheAddress()
        ' The same protection.outlook.com suffix yields Office365, Hotmail or Outlook depending on
        ' the address's domain, whatever its case.
        Dim host = "firm-test.mail.protection.outlook.com,127.0.0.9"
        Assert.Equal("Office365", determine.returndomain(host, "a@firm.test"))
        Assert.Equal("Hotmail", determine.returndomain("hotmail-com.olc.protection.outlook.com", "a@Hotmail.com"))
        Assert.Equal("Hotmail", determine.returndomain("live-com.olc.protection.outlook.com", "a@live.com"))
        Assert.Equal("Outlook", determine.returndomain("outlook-com.olc.protection.outlook.com", "a@outlook.com"))
    End Sub

    <Fact>
    Public Sub LocalHostsAndDomainsWithoutMxHaveTheirOwnAnswer()
        Assert.Equal("DomainLocalHost", determine.returndomain("localhost", "a@firm.test"))
        ' A loopback address counts as a local host just like the name localhost.
        Assert.Equal("DomainLocalHost", determine.returndomain("127.0.0.1,127.0.0.1", "a@firm.test"))
        ' "none" is what Getmx returns for a domain with no MX record.
        Assert.Equal("Others", determine.returndomain("none", "a@firm.test"))
        Assert.Equal("Others", determine.returndomain("mx.unlisted.test", "a@unlisted.test"))
    End Sub

    <Fact>
    Public Sub GetmxAsksTheNameServerAndLearnsOnlyAnswers()
        ' This asks the name server that TestBase points EMAILSORTER_DNS at. The answer is
        ' comma-joined with the host first, and the expected host depends on that server's
        ' records.
        Dim mx = New Calculatemx().Getmx("erin@gd-shop.test")
        Assert.Equal("smtp.secureserver.net", mx.Split(","c)(0))
        Dim learned As String = Nothing
        ' A mixed-case key finds the entry, so learned look-ups ignore case.
        Assert.True(LearnedMx.TryGetMx("GD-SHOP.test", learned))
        Assert.Equal(mx, learned)

        Assert.Equal("none", New Calculatemx().Getmx("grace@nomx-domain.test"))
        ' A domain without MX answers "none" and leaves nothing learned.
        Assert.False(LearnedMx.TryGetMx("nomx-domain.test", learned))
    End Sub

    <Fact>
    Public Sub LearnedEntriesRefuseNoneAndPipesAndAnswerZimbraFlags()
        ' Values containing "|", and the value "none", are not kept, so later look-ups fail.
        LearnedMx.RecordMx("pipe.test", "a|b")
        LearnedMx.RecordMx("none.test", "none")
        Dim mx As String = Nothing
        Assert.False(LearnedMx.TryGetMx("pipe.test", mx))
        Assert.False(LearnedMx.TryGetMx("none.test", mx))

        Dim zimbra As Boolean
        ' Zimbra flags are kept for both true and false, and only an unknown domain makes
        ' TryGetZimbra fail.
        LearnedMx.RecordZimbra("yes.test", True)
        LearnedMx.RecordZimbra("no.test", False)
        Assert.True(LearnedMx.TryGetZimbra("yes.test", zimbra) AndAlso zimbra)
        Assert.True(LearnedMx.TryGetZimbra("no.test", zimbra) AndAlso Not zimbra)
        Assert.False(LearnedMx.TryGetZimbra("unknown.test", zimbra))
    End Sub

End Class
