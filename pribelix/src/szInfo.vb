''' <summary>
''' Opens the exchange disclosure page. After each load, it writes the public stockCode, startTime
''' and endTime fields into the page inputs that have the same ids, focusing each input before
''' setting its text.
''' </summary>
Public Class szInfo
    ''' <summary>
    ''' These defaults apply unless a caller changes the fields before the page finishes loading.
    ''' </summary>
    Public stockCode As String = "000001"
    Public startTime As String = "2011-01-01"
    Public endTime As String = "2014-07-07"

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        WebBrowser1.Document.GetElementById("stockCode").Focus()
        WebBrowser1.Document.GetElementById("stockCode").InnerText = stockCode
        WebBrowser1.Document.GetElementById("startTime").Focus()
        WebBrowser1.Document.GetElementById("startTime").InnerText = startTime
        WebBrowser1.Document.GetElementById("endTime").Focus()
        WebBrowser1.Document.GetElementById("endTime").InnerText = endTime
    End Sub

    Private Sub szInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.Navigate("http://disclosure.szse.cn/m/drgg.htm")
    End Sub
End Class
