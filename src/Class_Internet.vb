''' <summary>
''' Checks internet reachability by requesting a fixed web address, returning True when a response
''' arrives and False when getting the response throws.
''' </summary>
Public Class Class_Internet
    Public Shared Function InternetVerbindung() As Boolean
        Dim address As New Uri("http://yahoo.com/")
        Dim myWebRequest As System.Net.WebRequest
        myWebRequest = System.Net.WebRequest.Create(address)
        Dim myWebResponse As System.Net.WebResponse
        Try
            ' For HTTP, error status codes also raise an exception here, so they count as offline.
            myWebResponse = myWebRequest.GetResponse()
            myWebResponse.Close()
            myWebRequest = Nothing

            Return True
        Catch ex As Exception
            myWebRequest = Nothing
            Return False

        End Try
    End Function
End Class
