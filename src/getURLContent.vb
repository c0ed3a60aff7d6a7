' Fetches web text in two ways. webCaptureContent downloads a whole page with default credentials
' and decodes it. strWebContent reads a response as UTF-8 and returns the first regular-expression
' match.
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Net
Public Class getURLContent
    Function webCaptureContent(ByVal mWebsiteUrl As String, ByVal mWebsiteType As Boolean) As String
        On Error Resume Next
        Dim webContent As String = mWebsiteUrl
        Dim client As New WebClient
        
         
        ' Input without "://" after its first character comes back unchanged, and under On Error
        ' Resume Next a failed download also returns the input.
        If mWebsiteUrl.IndexOf("://") > 0 Then
            client.Credentials = CredentialCache.DefaultCredentials
            Dim datas = client.DownloadData(mWebsiteUrl)
            ' True decodes with Encoding.Default and False with UTF-8.
            If mWebsiteType = True Then
                webContent = System.Text.Encoding.Default.GetString(datas)
            Else
                webContent = System.Text.Encoding.UTF8.GetString(datas)
            End If
             
        End If
         
        Return webContent
    End Function
    Function strWebContent(ByVal strUrladress As String, ByVal strContent As String) As String

        strWebContent = ""
        Dim Get_myData As System.IO.Stream
        Get_myData = WebRequest.Create(strUrladress).GetResponse.GetResponseStream()
        Using readerForeground As New StreamReader(Get_myData, System.Text.Encoding.UTF8)
            Dim strTemp As String = readerForeground.ReadToEnd()
            ' Gives "" when the pattern does not match.
            strWebContent = Regex.Match(strTemp, strContent).ToString
        End Using
         

    End Function

End Class
