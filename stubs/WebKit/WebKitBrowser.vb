' Stand-in for WebKit.NET's browser control, a renderer on native Windows libraries that can't be had here.
' It loads an address with System.Net's WebClient before Navigate returns, keeps the page's HTML and title,
' saves what isn't HTML as a download, and draws nothing.
Public Class WebKitBrowser
    Inherits UserControl

    Public Event Navigating As WebBrowserNavigatingEventHandler
    Public Event DocumentTitleChanged As EventHandler
    Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler
    Public Event DownloadBegin(ByVal sender As Object, ByVal e As FileDownloadBeginEventArgs)
    ''' <summary>
    ''' Nothing in this stub raises NewWindowRequest, unlike WebKit.NET, which raises it when a page
    ''' asks for a new window; the tests raise it through the event's backing field instead.
    ''' </summary>
    Public Event NewWindowRequest(ByVal sender As Object, ByVal e As NewWindowRequestEventArgs)

    Public Property Url As Uri
    Public Property DocumentTitle As String = ""
    Public Property DocumentText As String = ""
    Public Property AllowDownloads As Boolean

    Private ReadOnly addresses As New List(Of String)
    Private current As Integer = -1

    Public Sub Navigate(ByVal address As String)
        addresses.RemoveRange(current + 1, addresses.Count - current - 1)
        addresses.Add(address)
        current += 1
        Open(address)
    End Sub

    Public Sub GoBack()
        If current > 0 Then
            current -= 1
            Open(addresses(current))
        End If
    End Sub

    Public Sub GoForward()
        If current < addresses.Count - 1 Then
            current += 1
            Open(addresses(current))
        End If
    End Sub

    ' A load ends before Navigate returns, so there is nothing to stop.
    Public Sub [Stop]()
    End Sub

    Private Sub Open(ByVal address As String)
        Url = New Uri(address, UriKind.RelativeOrAbsolute)
        RaiseEvent Navigating(Me, New WebBrowserNavigatingEventArgs(Url, ""))
        DocumentText = ""
        DocumentTitle = ""
        Try
            Using client As New Net.WebClient()
                Dim data As Byte() = client.DownloadData(Url)
                Dim type As String = If(Url.IsFile, Path.GetExtension(Url.LocalPath), client.ResponseHeaders("Content-Type"))
                If LCase(type) Like "*htm*" Then
                    DocumentText = System.Text.Encoding.UTF8.GetString(data)
                    DocumentTitle = Regex.Match(DocumentText, "<title>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline).Groups(1).Value.Trim()
                ElseIf AllowDownloads Then
                    Dim e As New FileDownloadBeginEventArgs()
                    e.Download.FilePath = Path.Combine(Path.GetTempPath(), Path.GetFileName(Url.LocalPath))
                    File.WriteAllBytes(e.Download.FilePath, data)
                    RaiseEvent DownloadBegin(Me, e)
                End If
            End Using
        Catch ex As Net.WebException
        End Try
        RaiseEvent DocumentTitleChanged(Me, EventArgs.Empty)
        RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(Url))
    End Sub
End Class

Public Class FileDownloadBeginEventArgs
    Inherits EventArgs
    Public ReadOnly Download As New Download()
End Class

Public Class Download
    Public FilePath As String
End Class

Public Class NewWindowRequestEventArgs
    Inherits EventArgs
    Public ReadOnly Url As Uri

    Public Sub New(ByVal url As Uri)
        Me.Url = url
    End Sub
End Class
