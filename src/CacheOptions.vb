Imports DevExpress.XtraEditors

''' <summary>
''' If the stored setting can't be read, the spinner falls back to 29 days, which is inside its 1 to
''' 365 range.
''' </summary>
Public Class CacheOptions

    Private Sub CacheOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Dim settings = New My.Settings()
            SpinEdit1.Value = settings.LearnedCacheDays
        Catch
            SpinEdit1.Value = LearnedMx.DefaultDays
        End Try

        ' The counts come straight from LearnedMx, so they show the cache as it stands when the
        ' dialog opens.
        refreshcounts()

    End Sub

    Private Sub refreshcounts()

        LabelControl3.Text = "Learned MX domains: " & LearnedMx.MxEntryCount
        LabelControl4.Text = "Learned Zimbra domains: " & LearnedMx.ZimbraEntryCount

    End Sub


    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click

        If XtraMessageBox.Show("Clear learned cache entries older than " & SpinEdit1.Value.ToString() & " day(s)?", "Confirmation", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            ' The days are saved before clearing, so the setting used by later sorting runs
            ' matches the cutoff applied here.
            persistdays()
            LearnedMx.ClearOlderThan(Convert.ToInt32(SpinEdit1.Value))
            LearnedMx.SaveAll()
            refreshcounts()
            XtraMessageBox.Show("Older learned cache entries have been cleared.")
        End If

    End Sub


    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub

    Private Sub CacheOptions_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Every way of closing, the Close button included, passes through here, so the spinner
        ' value is saved each time.
        persistdays()
    End Sub

    Private Sub persistdays()

        ' Any error while saving is swallowed, so a failed save never blocks the dialog from
        ' closing.
        Try
            Dim settings = New My.Settings()
            settings.LearnedCacheDays = Convert.ToInt32(SpinEdit1.Value)
            settings.Save()
        Catch
        End Try

    End Sub

End Class
