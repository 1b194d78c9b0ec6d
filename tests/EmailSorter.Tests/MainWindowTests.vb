Imports DevExpress.XtraEditors.Controls
Imports EmailSorter

''' <summary>The main window's jobs, through its toolbar as the program joins them.</summary>
Public Class MainWindowTests
    Inherits TestBase
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own shown window, and
    ''' Dispose closes it.
    ''' </summary>
    Private ReadOnly window As New Form1()

    Private Shared ReadOnly dozen() As String = {
        "From the fair: ann@gmail.com, bob@yahoo.com; cat@hotmail.com",
        "dan@outlook.com (sales) erin@contoso-corp.test frank@gd-shop.test",
        "grace@nomx-domain.test heidi@gmail.com and ann@gmail.com again",
        "ivan@plain-mx.test judy@qq.com mallory@163.com"}

    Public Sub New()
        window.Show()
        PumpUntil(Function() window.Visible)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        window.Dispose()
    End Sub

    ''' <summary>
    ''' Matches a category whether or not its count is shown: "Gmail (2)" after a sort via the " ("
    ''' prefix, or a bare "Gmail " before one, once trimmed.
    ''' </summary>
    Private Function Item(category As String) As ImageListBoxItem
        Return window.ImageListBoxControl1.Items.Cast(Of ImageListBoxItem)().First(Function(i) i.Value.ToString().Trim().StartsWith(category & " (") OrElse i.Value.ToString().Trim() = category)
    End Function

    ''' <summary>
    ''' Sets the BarCheckItem1 judge option before pressing Start, then waits until Timer1 stops,
    ''' which the tests treat as the end of the run.
    ''' </summary>
    Private Sub Sort(Optional judge As Boolean = False)
        window.BarCheckItem1.Checked = judge
        window.BarLargeButtonItem2.PerformClick()
        PumpUntil(Function() Not window.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub StartShowsTheToolbarStatusBarAndSixtyCategories()
        Assert.Equal(9, window.Bar1.LinksPersistInfo.Count)
        Assert.Equal(60, window.ImageListBoxControl1.Items.Count)
        Assert.Equal("Idle. Select email list and start task", window.StatusLabel.Caption)
        Assert.False(window.BarLargeButtonItem7.Enabled)
    End Sub

    <Fact>
    Public Sub OpenLoadsTheUniqueAddresses()
        Dim list = WriteList(dozen)
        window.openlist(list)
        Assert.Equal(list, window.lblfilename.Caption)
        Assert.Equal("0/11", window.BarEditItem1.Caption)
        Assert.StartsWith("11 unique", window.StatusLabel.Caption)

        Dim texts = Answering(Sub() window.openlist(WriteList("no address in here")), PressOk)
        Assert.StartsWith("No email address was found", texts.Single())
        Assert.Equal(list, window.lblfilename.Caption)
    End Sub

    <Fact>
    Public Sub StartSortsEachAddressIntoItsCategory()
        window.openlist(WriteList(dozen))
        Sort()
        ' The 11 unique addresses split 2+1+1+1+1+1+2+1+1. Gmail gets ann and heidi, with ann's
        ' repeat counted once. Others gets grace@nomx-domain.test and ivan@plain-mx.test, and
        ' Aliyun stays at 0.
        For Each expected In {"Gmail (2)", "Yahoo (1)", "Hotmail (1)", "Outlook (1)", "Office365 (1)", "Godaddy (1)", "Others (2)", "qq (1)", "163 (1)", "Aliyun (0)"}
            Assert.Equal(expected, Item(expected.Split(" "c)(0)).Value)
        Next
        Assert.Equal("11/11", window.BarEditItem1.Caption)
        Assert.Equal(100, CInt(window.BarEditItem1.EditValue))
        Assert.StartsWith("Task completed: 11 of 11", window.StatusLabel.Caption)
        Assert.True(window.BarLargeButtonItem2.Enabled)
    End Sub

    <Fact>
    Public Sub ASecondRunAnswersFromTheLearnedCacheOnDisk()
        window.openlist(WriteList(dozen))
        Sort()
        window.BarLargeButtonItem4.PerformClick()
        window.openlist(WriteList(dozen))
        Sort()
        ' The second run of the same list finds the domains learned by the first. At least two
        ' answers must come from the cache, and the status text reports the exact count.
        Assert.True(LearnedMx.SessionLearnedHits >= 2)
        Assert.Contains(LearnedMx.SessionLearnedHits & " answered from the learned cache", window.StatusLabel.Caption)
        Dim store = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "RALLARIX", "EmailSorter", "learnedmx.txt")
        Assert.Contains(IO.File.ReadAllLines(store), Function(l) l.StartsWith("contoso-corp.test|contoso-corp-test.mail.protection.outlook.com"))

        ' A clear shorter than the lifetime reaches the file, even for a line the save merges in.
        IO.File.AppendAllLines(store, {"stale.test|mx.stale.test|" & Date.UtcNow.AddDays(-10).ToString("yyyyMMdd")})
        LearnedMx.RecordMx("fresh.test", "mx.fresh.test")
        LearnedMx.ClearOlderThan(5)
        LearnedMx.SaveAll()
        ' The stale line was appended straight to the file with a date ten days back in yyyyMMdd,
        ' so only ClearOlderThan(5) followed by SaveAll can remove it from disk.
        Assert.DoesNotContain(IO.File.ReadAllLines(store), Function(l) l.StartsWith("stale.test|"))
    End Sub

    <Fact>
    Public Sub JudgerMovesZimbraHostedAddressesOutOfOthers()
        ' The served page carries a Zimbra sign-in title for the judge to find. The Using block
        ' ends after the run, and the counts and cache read below were set during it.
        Using ServePage("<html><title>Zimbra Web Client Sign In</title></html>")
            window.openlist(WriteList("zed@zimbra-judge.test ivan@plain-mx.test"))
            Sort(judge:=True)
        End Using
        Assert.Equal("Zimbra Hosted (1)", Item("Zimbra Hosted").Value)
        Assert.Equal("Others (1)", Item("Others").Value)
        Dim zimbra As Boolean
        ' The judgement is also kept in the learned cache, with the domain marked as Zimbra.
        Assert.True(LearnedMx.TryGetZimbra("zimbra-judge.test", zimbra) AndAlso zimbra)
    End Sub

    <Fact>
    Public Sub CancelStopsALongRun()
        ' 3000 distinct domains keep the run going long enough to cancel. While it runs,
        ' BarLargeButtonItem7 is enabled and BarLargeButtonItem1 is disabled, and afterwards the
        ' two swap back.
        window.openlist(WriteList(Enumerable.Range(1, 3000).Select(Function(i) "user@d" & i & ".cancel.test").ToArray()))
        window.BarLargeButtonItem2.PerformClick()
        Assert.True(window.BarLargeButtonItem7.Enabled)
        Assert.False(window.BarLargeButtonItem1.Enabled)
        window.BarLargeButtonItem7.PerformClick()
        PumpUntil(Function() Not window.Timer1.Enabled)
        Assert.StartsWith("Task cancelled: ", window.StatusLabel.Caption)
        Assert.DoesNotContain(" 3000 of 3000", window.StatusLabel.Caption)
        Assert.False(window.BarLargeButtonItem7.Enabled)
        Assert.True(window.BarLargeButtonItem1.Enabled)
    End Sub

    <Fact>
    Public Sub SaveWritesOneFilePerFilledCategory()
        ' Saving before any sort only shows a message.
        Dim texts = Answering(Sub() window.BarLargeButtonItem3.PerformClick(), PressOk)
        Assert.Equal("Nothing has been sorted yet.", texts.Single())

        window.openlist(WriteList(dozen))
        Sort()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        window.savelist(folder)
        Assert.Equal({"ann@gmail.com", "heidi@gmail.com"}, IO.File.ReadAllLines(Path.Combine(folder, "Gmail.txt")))
        ' Nine files, one per category that the dozen trace fills: Gmail, Yahoo, Hotmail, Outlook,
        ' Office365, Godaddy, Others, qq and 163.
        Assert.Equal(9, Directory.GetFiles(folder).Length)
    End Sub

    <Fact>
    Public Sub ClearAllEmptiesTheListAndCategories()
        window.openlist(WriteList(dozen))
        Sort()
        window.BarLargeButtonItem4.PerformClick()
        ' After Clear all, the label keeps a trailing space and has no count, and Start asks for a
        ' list again.
        Assert.Equal("Gmail ", Item("Gmail").Value)
        Assert.Equal("No Filename", window.lblfilename.Caption)
        Assert.Equal("0/0", window.BarEditItem1.Caption)
        Dim texts = Answering(Sub() window.BarLargeButtonItem2.PerformClick(), PressOk)
        Assert.Equal("Please open an email list first.", texts.Single())
    End Sub

    <Fact>
    Public Sub LearnedCacheOpensTheDialogWithTheCounts()
        LearnedMx.RecordMx("counted.test", "mx.counted.test")
        Dim texts = Answering(Sub() window.BarLargeButtonItem8.PerformClick(), Sub(dialog) dialog.Close())
        Assert.Contains("Learned MX domains: " & LearnedMx.MxEntryCount, texts.Single())
    End Sub

    <Fact>
    Public Sub OpenListWritesTheCategoryToTheTempFolder()
        ' IndexOf searches the full Items collection, which is the index PerformContextButtonClick
        ' expects, not the position among the shown rows.
        Dim texts = Answering(Sub() window.ImageListBoxControl1.PerformContextButtonClick(window.ImageListBoxControl1.Items.IndexOf(Item("Aliyun"))), PressOk)
        Assert.Equal("There are no addresses in Aliyun yet.", texts.Single())

        window.openlist(WriteList(dozen))
        Sort()
        Dim listfile = Path.Combine(Path.GetTempPath(), "Gmail.txt")
        texts = Answering(Sub() window.ImageListBoxControl1.PerformContextButtonClick(window.ImageListBoxControl1.Items.IndexOf(Item("Gmail"))), PressOk)
        Assert.Equal({"ann@gmail.com", "heidi@gmail.com"}, IO.File.ReadAllLines(listfile))
        ' The category file is written to the temp folder before the program tries to open it, so
        ' the lines are on disk even though opening it fails in the test run.
        Assert.StartsWith("Could not open " & listfile, texts.Single())
    End Sub

    <Fact>
    Public Sub SearchNarrowsTheCategories()
        window.SearchControl1.Text = "YA"
        ' "YA" matches without regard to case, so only Yahoo and Yandex stay. GetItemText and
        ' ItemCount read the shown rows, and clearing the text brings back all 60.
        Assert.Equal({"Yahoo", "Yandex"}, Enumerable.Range(0, window.ImageListBoxControl1.ItemCount).Select(Function(i) window.ImageListBoxControl1.GetItemText(i).Trim()))
        window.SearchControl1.Text = ""
        Assert.Equal(60, window.ImageListBoxControl1.ItemCount)
    End Sub

End Class
