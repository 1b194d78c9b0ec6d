Imports EmailSorter

''' <summary>The licence state at start, Register and Buy Now. The flag is only ever stored in
''' this test run's own settings folder, and put back to empty afterwards.</summary>
Public Class LicenceTests
    Inherits TestBase

    ''' <summary>
    ''' The check runs inside Try, so the Finally block clears the stored flag even when
    ''' Checklicense throws. Without it, a failed check could leave later tests starting registered.
    ''' </summary>
    Private Shared Function CheckWithStoredFlag(flag As String) As Boolean
        Dim settings = New Global.EmailSorter.My.Settings()
        settings.FullVersion = flag
        settings.Save()
        Try
            Return CheckLicense.Checklicense()
        Finally
            settings.FullVersion = ""
            settings.Save()
        End Try
    End Function

    <Fact>
    Public Sub ChecklicenseAcceptsOnlyTheEncryptedTrueFlag()
        ' With nothing stored the program is unregistered. Then only "True" encrypted with the key
        ' "sorterpro" passes, while the same text under another key and a bare string that is not
        ' encrypted output are both refused.
        Assert.False(CheckLicense.Checklicense())
        Assert.True(CheckWithStoredFlag(EncryptionClass.Encrypt("True", "sorterpro")))
        Assert.False(CheckWithStoredFlag(EncryptionClass.Encrypt("True", "another key")))
        Assert.False(CheckWithStoredFlag("VHJ1ZQ=="))
    End Sub

    <Fact>
    Public Sub RegisterWithoutAReachableServerStaysUnregistered()
        Using window As New Form1()
            window.Show()
            PumpUntil(Function() window.Visible)
            Assert.EndsWith(" - Unregistered", window.Text)
            Assert.Equal(DevExpress.XtraBars.BarItemVisibility.Always, window.BarLargeButtonItem6.Visibility)

            ' One answer is given per dialog: the text typed into the input box, then OK on the
            ' message. texts(1) is the second dialog's text. A key of only spaces is refused
            ' before any server is tried.
            Dim texts = Answering(Sub() window.BarLargeButtonItem5.PerformClick(), TypeAndOk("  "), PressOk)
            Assert.Equal("Please enter a licence key.", texts(1))

            texts = Answering(Sub() window.BarLargeButtonItem5.PerformClick(), TypeAndOk("ABCD-1234"), PressOk)
            Assert.StartsWith("The licence server could not be reached", texts(1))
            Assert.EndsWith(" - Unregistered", window.Text)
            ' A failed registration must leave the stored flag empty, not just the title
            ' unchanged.
            Assert.Equal("", New Global.EmailSorter.My.Settings().FullVersion)

            ' Single asserts that Buy Now shows exactly one message, the one reporting that the
            ' purchase page could not be opened.
            texts = Answering(Sub() window.BarLargeButtonItem6.PerformClick(), PressOk)
            Assert.StartsWith("Could not open https://licensing.example/buy/", texts.Single())
        End Using
    End Sub

End Class
