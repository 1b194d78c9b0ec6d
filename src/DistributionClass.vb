Public Class DistributionClass
    Function Calcuatearr(urllist As Chilkat.StringArray, arrpos As Integer, totalconn As Integer) As Chilkat.StringArray
        Dim temparr As New Chilkat.StringArray
        Try
            temparr.Clear()
            For i = arrpos To urllist.Count - 1 Step totalconn
                temparr.Append(urllist.GetString(i))
            Next
        Catch Ex As Exception

        End Try
        Return temparr
    End Function
End Class
