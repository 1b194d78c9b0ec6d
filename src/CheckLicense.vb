''' <summary>
''' Answers licensing questions for the program. One function decrypts the stored FullVersion
''' setting with EncryptionClass and treats the plain text "True" as a licensed install. The other
''' two send a license key and computer key to a licensing web service over HTTP GET and map the
''' reply to an integer. Both of those use the codes 1 for an "OK" reply, 0 for any other reply, and
''' -1 for a failed request or an exception.
''' </summary>
Module CheckLicense
    Function Checklicense() As Boolean
        Try
            Dim _configSettings As New My.Settings

            ' Decrypt returns "False" on any decryption failure, so an empty, altered or wrong-key
            ' setting yields False here rather than an exception.
            If EncryptionClass.Decrypt(_configSettings.FullVersion, "sorterpro") = "True" Then
                Return True
            Else


                Return False

            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Function returnlicensekey(licensekey As String, uniquekey As String) As Integer
        Try
            Dim website = New Chilkat.Global()
            Dim bUnlocked As Boolean
            'Unlock Chilkat
            bUnlocked = website.UnlockBundle("YOUR_CHILKAT_UNLOCK_CODE")
            Dim http = New Chilkat.Http
            Dim strResponse = http.QuickGetStr("https://licensing.example/license/checking/YOUR_PRODUCT_ID/69?key=" & licensekey & "&ip=" & "192.168.1.1" & "&computerkey=" & uniquekey)
            ' Checked before the reply is compared, so a transport failure gives -1, kept distinct
            ' from a refused key (0).
            If (Not http.LastMethodSuccess) Or strResponse Is Nothing Then
                Return -1

            End If
            If strResponse = "OK" Then
                Return 1
            Else
                Return 0
            End If

        Catch
            Return -1
        End Try
    End Function

    Function checklicensevalidity(licensekey As String, uniquekey As String) As Integer

        Try

            Dim http = New Chilkat.Http
            Dim strResponse = http.QuickGetStr("https://licensing.example/license/checking/YOUR_PRODUCT_ID/69?key=" & licensekey & "&ip=" & "192.168.1.1" & "&computerkey=" & uniquekey)
            If (Not http.LastMethodSuccess) Or strResponse Is Nothing Then
                Return -1

            End If
            If strResponse = "OK" Then
                Return 1
            Else
                Return 0
            End If

        Catch
            Return -1
        End Try
    End Function
End Module
