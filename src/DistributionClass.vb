''' <summary>
''' Splits an email list among worker threads by stride: for arrpos 1 and totalthreads 3, indices 1,
''' 4, 7 and so on go into this part.
''' </summary>
Public Class DistributionClass
    Function Calcuatearr(emaillist As Chilkat.StringArray, arrpos As Integer, totalthreads As Integer) As Chilkat.StringArray
        Dim temparr As New Chilkat.StringArray
        Try
            temparr.Clear()
            For i = arrpos To emaillist.Count - 1 Step totalthreads
                temparr.Append(emaillist.GetString(i))
            Next
        Catch Ex As Exception

        End Try
        Return temparr
    End Function
End Class
