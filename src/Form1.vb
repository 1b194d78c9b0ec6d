Imports System.IO
Imports System.Threading
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

''' <summary>
''' The main window: loads an email list, sorts it into the categories of ImageListBoxControl1
''' by MX record on worker threads, and saves or opens each category's list.
''' </summary>
Public Class Form1

    ''' <summary>Number of worker threads a sorting run splits the list over.</summary>
    Private Const totalthreads As Integer = 10

    ''' <summary>
    ''' Opened in the default browser by the Buy Now button (BarLargeButtonItem6), which showlicense
    ''' hides once the program is registered.
    ''' </summary>
    Private Const buyurl As String = "https://licensing.example/buy/YOUR_PRODUCT_ID"

    ''' <summary>
    ''' Replaced whole by openlist and emptied by Clear All. A sorting run reads it only through the
    ''' per-thread slices that Calcuatearr cuts from it. Its Count is the total shown in the
    ''' progress and status texts.
    ''' </summary>
    Private emaillist As New Chilkat.StringArray()

    ''' <summary>Category names (the item texts, trimmed) in the order of the items, and the
    ''' addresses sorted into each. Every access to sorted and processed holds sortlock.</summary>
    Private categories() As String
    ''' <summary>
    ''' Keys are set once in Form1_Load and never added later: clearsorted only empties the lists,
    ''' and sortpart indexes sorted(category) directly. So every category a worker can produce,
    ''' "Zimbra Hosted" included, has to be one of the trimmed item texts.
    ''' </summary>
    Private sorted As New Dictionary(Of String, List(Of String))()
    Private ReadOnly sortlock As New Object()
    ''' <summary>
    ''' Counts the addresses added to any list in the current run, so it equals the sum of all list
    ''' counts. Progress, the final status and the Save check all read it.
    ''' </summary>
    Private processed As Integer
    ''' <summary>
    ''' Set to totalthreads before any worker starts and decremented once by each worker in its
    ''' Finally block. Timer1_Tick treats zero as the end of the run.
    ''' </summary>
    Private runningworkers As Integer
    ''' <summary>
    ''' Written on the UI thread by Stop and cleared at each Start. The workers poll it before every
    ''' address.
    ''' </summary>
    Private cancelled As Boolean
    ''' <summary>
    ''' Copied from BarCheckItem1 at Start, so ticking the option during a run does not change how
    ''' that run sorts.
    ''' </summary>
    Private judgezimbra As Boolean

    ''' <summary>The designer's texts, put back by Clear All.</summary>
    Private designertexts() As String
    ''' <summary>
    ''' Captured in Form1_Load before anything changes them. Clear All restores the first two, and
    ''' showlicense builds the window title from the third.
    ''' </summary>
    Private designerfilename, designerstatus, designertitle As String

    ''' <summary>
    ''' Item i of ImageListBoxControl1 becomes category i, and showprogress and the context button
    ''' rely on this index order. For example, an item text " Others " gives the category and
    ''' dictionary key "Others", which is later shown as "Others (5)" and saved as "Others.txt".
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        designerfilename = lblfilename.Caption
        designerstatus = StatusLabel.Caption
        designertitle = Me.Text
        ReDim designertexts(ImageListBoxControl1.Items.Count - 1)
        ReDim categories(ImageListBoxControl1.Items.Count - 1)
        For i = 0 To ImageListBoxControl1.Items.Count - 1
            designertexts(i) = ImageListBoxControl1.Items(i).Value.ToString()
            categories(i) = designertexts(i).Trim()
            sorted(categories(i)) = New List(Of String)()
        Next

        ' Called after designertitle is captured, because showlicense builds the window title from
        ' it.
        showlicense()

    End Sub

    Private Sub showlicense()

        ' Register and Buy Now are offered only while the stored flag does not decrypt to "True".
        Dim registered As Boolean = CheckLicense.Checklicense()
        Me.Text = If(registered, designertitle, designertitle & " - Unregistered")
        BarLargeButtonItem5.Visibility = If(registered, BarItemVisibility.Never, BarItemVisibility.Always)
        ' Buy Now takes Register's visibility, so the two always appear or disappear together.
        BarLargeButtonItem6.Visibility = BarLargeButtonItem5.Visibility

    End Sub

    Private Sub BarLargeButtonItem1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick

        ' Cleared so the dialog does not offer the previously opened file name.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            openlist(OpenFileDialog1.FileName)
        End If

    End Sub

    ''' <summary>
    ''' If the file yields no address, the current list and its captions stay as they were. A new
    ''' list does not touch sorted, so counts from an earlier run stay on screen, and can still be
    ''' saved, until the next Start or Clear All.
    ''' </summary>
    Friend Sub openlist(filename As String)

        Dim extractor As New ExtractFunction()
        Dim found As Chilkat.StringArray = extractor.Startextraction(filename)
        If found.Count = 0 Then
            XtraMessageBox.Show("No email address was found in " & Path.GetFileName(filename) & ".")
            Return
        End If

        emaillist = found
        lblfilename.Caption = filename
        BarEditItem1.EditValue = 0
        BarEditItem1.Caption = "0/" & emaillist.Count
        StatusLabel.Caption = emaillist.Count & " unique email addresses loaded."

    End Sub

    Private Sub BarLargeButtonItem2_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem2.ItemClick

        If emaillist.Count = 0 Then
            XtraMessageBox.Show("Please open an email list first.")
            Return
        End If

        ' CacheOptions promises that older entries are cleared on the next sorting run.
        LearnedMx.ResetSessionStats()
        LearnedMx.ClearOlderThan(LearnedMx.ReadExpiryDaysFromSettings())

        ' The lists are emptied and processed is zeroed before the timer starts, so the first tick
        ' counts only this run.
        clearsorted()
        cancelled = False
        judgezimbra = BarCheckItem1.Checked
        ' Disables Open, Start and Clear All before the workers exist, so none of them can replace
        ' or clear the list during the run.
        setrunning(True)

        Dim distribution As New DistributionClass()
        ' Assigned before the first worker starts. If it were set afterwards, the assignment could
        ' overwrite a decrement from a worker that had already finished, and the timer would never
        ' see zero.
        runningworkers = totalthreads
        For i = 0 To totalthreads - 1
            ' part is declared inside the loop body, so each lambda captures its own slice rather
            ' than the last one.
            Dim part As Chilkat.StringArray = distribution.Calcuatearr(emaillist, i, totalthreads)
            Dim worker As New Thread(Sub() sortpart(part))
            ' Background threads do not keep the process alive if the form is closed mid-run.
            worker.IsBackground = True
            worker.Start()
        Next
        ' Started only after all workers are running; it stops itself once runningworkers reaches
        ' zero.
        Timer1.Start()

    End Sub

    ''' <summary>
    ''' The dictionary keeps its keys; only the lists and the counter are reset.
    ''' </summary>
    Private Sub clearsorted()
        SyncLock sortlock
            For Each addresses As List(Of String) In sorted.Values
                addresses.Clear()
            Next
            processed = 0
        End SyncLock
    End Sub

    ''' <summary>Sorts one worker's slice; stops after the address in hand once cancelled.</summary>
    Private Sub sortpart(part As Chilkat.StringArray)

        ' The Finally block runs whether the loop finishes, is cancelled or throws in a lookup. So
        ' runningworkers still reaches zero and Timer1 can end the run.
        Try
            ' Each worker builds its own helper objects, so none of them is shared between
            ' threads.
            Dim known As New CheckKnownDomain()
            Dim mxcalc As New Calculatemx()
            Dim determine As New DetermineDomainFromMX()
            For i = 0 To part.Count - 1
                If cancelled Then Exit For
                Dim email As String = part.GetString(i)
                ' checkdomain answers first; its "Not Found" sends the address on to a live MX
                ' lookup through Getmx.
                Dim mx As String = known.checkdomain(email)
                If mx = "Not Found" Then mx = mxcalc.Getmx(email)
                Dim category As String = determine.returndomain(mx, email)
                ' Only "Others" results are rechecked, and AndAlso keeps the web fetch in iszimbra
                ' from running unless the option is on.
                If category = "Others" AndAlso judgezimbra AndAlso iszimbra(email, mx) Then
                    category = "Zimbra Hosted"
                End If
                ' One short lock per address keeps each add and its count together, so
                ' showprogress never sees a list entry that processed does not include.
                SyncLock sortlock
                    sorted(category).Add(email)
                    processed += 1
                End SyncLock
            Next
        Finally
            Interlocked.Decrement(runningworkers)
        End Try

    End Sub

    ''' <summary>Zimbra judger: a domain is Zimbra-hosted when the web page of its MX host
    ''' mentions Zimbra. Answers come from, and go to, the learned cache.</summary>
    Private Function iszimbra(email As String, mx As String) As Boolean

        Dim domain As String = email.Split("@"c)(1).ToLowerInvariant()
        Dim zimbra As Boolean
        ' A cached False is returned as well, so a domain already judged not to be Zimbra is not
        ' fetched again.
        If LearnedMx.TryGetZimbra(domain, zimbra) Then Return zimbra
        ' An MX of "none" gives False without a fetch and without recording anything.
        If mx = "none" Then Return False

        Dim http As New Chilkat.Http()
        Dim page As String = http.QuickGetStr("http://" & mx.Split(","c)(0) & "/")
        ' Only a page that was fetched is an answer worth remembering; a failed fetch is retried later.
        If page Is Nothing Then Return False
        ' Any occurrence of "zimbra" in the page counts, in any letter case.
        zimbra = page.IndexOf("zimbra", StringComparison.OrdinalIgnoreCase) >= 0
        LearnedMx.RecordZimbra(domain, zimbra)
        Return zimbra

    End Function

    ''' <summary>
    ''' Runs on the UI thread, so it alone touches the controls during a run. It shows progress on
    ''' every tick, the last one included, so the final counts are on screen when the run ends.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        showprogress()
        If runningworkers > 0 Then Return

        Timer1.Stop()
        ' The learned cache is written once per run, after every worker has stopped adding to it.
        LearnedMx.SaveAll()
        StatusLabel.Caption = If(cancelled, "Task cancelled: ", "Task completed: ") & processed & " of " & emaillist.Count &
            " addresses sorted, " & LearnedMx.SessionLearnedHits & " answered from the learned cache."
        setrunning(False)

    End Sub

    Private Sub showprogress()

        SyncLock sortlock
            Dim total As Integer = emaillist.Count
            ' The percentage is a whole number, rounded down: 37 of 120 gives 37 * 100 \ 120 = 30.
            ' An empty list shows 0 instead of dividing by zero.
            BarEditItem1.EditValue = If(total = 0, 0, processed * 100 \ total)
            BarEditItem1.Caption = processed & "/" & total
            For i = 0 To categories.Length - 1
                ' Item texts gain a count, e.g. "Others (5)", which is why the plain names are
                ' kept separately in categories.
                ImageListBoxControl1.Items(i).Value = categories(i) & " (" & sorted(categories(i)).Count & ")"
            Next
            StatusLabel.Caption = "Sorting... " & processed & " of " & total & " addresses done."
        End SyncLock

    End Sub

    ''' <summary>
    ''' Only Stop is usable during a run. Save and the category context buttons stay enabled and act
    ''' on the partial result, copying it under sortlock.
    ''' </summary>
    Private Sub setrunning(running As Boolean)

        BarLargeButtonItem7.Enabled = running
        BarLargeButtonItem1.Enabled = Not running
        BarLargeButtonItem2.Enabled = Not running
        BarLargeButtonItem4.Enabled = Not running

    End Sub

    ''' <summary>
    ''' Only raises the flag. The run ends once every worker has noticed it, and Timer1_Tick then
    ''' reports "Task cancelled".
    ''' </summary>
    Private Sub BarLargeButtonItem7_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem7.ItemClick
        cancelled = True
    End Sub

    Private Sub BarLargeButtonItem3_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem3.ItemClick

        ' Counts addresses rather than files, so a cancelled run that sorted something can still
        ' be saved.
        If sortedcount() = 0 Then
            XtraMessageBox.Show("Nothing has been sorted yet.")
            Return
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            savelist(FolderBrowserDialog1.SelectedPath)
            XtraMessageBox.Show("The lists were saved in " & FolderBrowserDialog1.SelectedPath & ".")
        End If

    End Sub

    Private Function sortedcount() As Integer
        SyncLock sortlock
            Return processed
        End SyncLock
    End Function

    ''' <summary>Writes "category.txt" into folder for each category holding addresses.</summary>
    Friend Sub savelist(folder As String)

        ' Holds sortlock for the whole write, so the workers of a running sort wait for the disk.
        ' A category with no addresses is skipped, so a file of that name left in the same folder
        ' by an earlier save is not touched.
        SyncLock sortlock
            For Each category As KeyValuePair(Of String, List(Of String)) In sorted
                If category.Value.Count > 0 Then
                    ' WriteAllLines replaces any existing file of the same name.
                    File.WriteAllLines(Path.Combine(folder, category.Key & ".txt"), category.Value)
                End If
            Next
        End SyncLock

    End Sub

    Private Sub BarLargeButtonItem4_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem4.ItemClick

        ' Reachable only between runs, since setrunning disables this button during one.
        emaillist.Clear()
        clearsorted()
        ' Removes the counts that showprogress added to the item texts.
        For i = 0 To designertexts.Length - 1
            ImageListBoxControl1.Items(i).Value = designertexts(i)
        Next
        lblfilename.Caption = designerfilename
        StatusLabel.Caption = designerstatus
        BarEditItem1.EditValue = 0
        BarEditItem1.Caption = "0/0"
        ' Empties the MX cache kept by Calculatemx, but not the learned cache of LearnedMx.
        Calculatemx.ClearMxCache()

    End Sub

    Private Sub BarLargeButtonItem8_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem8.ItemClick
        ' Using disposes the dialog once it closes.
        Using dialog As New CacheOptions()
            dialog.ShowDialog(Me)
        End Using
    End Sub

    Private Sub ImageListBoxControl1_ContextButtonClick(sender As Object, e As DevExpress.Utils.ContextItemClickEventArgs) Handles ImageListBoxControl1.ContextButtonClick

        ' The clicked item's position in Items picks the category, using the index order set in
        ' Form1_Load.
        Dim category As String = categories(ImageListBoxControl1.Items.IndexOf(e.DataItem))
        Dim addresses() As String
        SyncLock sortlock
            ' Copied under the lock so the file is written without holding it while workers may
            ' still be adding.
            addresses = sorted(category).ToArray()
        End SyncLock
        If addresses.Length = 0 Then
            XtraMessageBox.Show("There are no addresses in " & category & " yet.")
            Return
        End If

        ' One temp file per category, overwritten on each click and then opened with the default
        ' program.
        Dim listfile As String = Path.Combine(Path.GetTempPath(), category & ".txt")
        File.WriteAllLines(listfile, addresses)
        openwithshell(listfile)

    End Sub

    Private Sub BarLargeButtonItem5_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem5.ItemClick

        Dim key As String = XtraInputBox.Show("Please enter your licence key:", "Register", "").Trim()
        If key = "" Then
            XtraMessageBox.Show("Please enter a licence key.")
            Return
        End If

        ' The computer key ties the licence to this machine.
        Dim computerkey As String = BitConverter.ToString(EncryptionClass.MD5Hash(Environment.MachineName)).Replace("-", "")
        ' 1 means accepted and 0 means rejected; any other value is taken as a failure to reach
        ' the server.
        Select Case CheckLicense.returnlicensekey(key, computerkey)
            Case 1
                Dim settings = New My.Settings()
                ' Stores the encrypted "True" flag that showlicense checks, so its next call
                ' treats the program as registered.
                settings.FullVersion = EncryptionClass.Encrypt("True", "sorterpro")
                settings.Save()
                ' Hides Register and Buy Now and drops " - Unregistered" from the title at once,
                ' without a restart.
                showlicense()
                XtraMessageBox.Show("Thank you for registering.")
            Case 0
                XtraMessageBox.Show("The licence key is invalid.")
            Case Else
                XtraMessageBox.Show("The licence server could not be reached. Please try again later.")
        End Select

    End Sub

    Private Sub BarLargeButtonItem6_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem6.ItemClick
        openwithshell(buyurl)
    End Sub

    ''' <summary>Opens a file or page with the desktop's default program; where there is none
    ''' (Mono often has none), says what could not be opened.</summary>
    Private Sub openwithshell(target As String)
        ' Any failure, such as no program registered for the target, is shown as a message instead
        ' of leaving the click handler with an exception.
        Try
            Process.Start(target)
        Catch ex As Exception
            XtraMessageBox.Show("Could not open " & target & ": " & ex.Message)
        End Try
    End Sub

End Class
