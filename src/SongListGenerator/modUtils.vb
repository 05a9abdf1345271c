Namespace SongListGenerator
Module modUtils
    Public Function DownloadFile(ByVal downloadUrl As String) As String
        Dim sr As IO.StreamReader
        Dim url As System.Net.WebRequest = System.Net.HttpWebRequest.Create(downloadUrl)
        Dim response As System.Net.WebResponse
        Try
            response = url.GetResponse
        Catch ex As Exception
            Return ""
        End Try
        sr = New IO.StreamReader(response.GetResponseStream)
        Return sr.ReadToEnd()
    End Function
End Module
End Namespace
