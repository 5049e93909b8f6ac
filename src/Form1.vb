''' <summary>
''' Runs a browser window around a web-browser control, with back, forward, address, stop/refresh,
''' home and search controls, and keeps its text boxes, caption and status label in step with the
''' control's events. Starting a navigation turns the stop/refresh button into Stop, and a title
''' change shows a Loading message. When the document completes, the final address goes into the
''' address box, the button goes back to Refresh and the status reads Done. Searches read the check
''' boxes on the Form3 default instance at the moment of searching, the HomePage setting drives
''' startup and the home button, and the History setting is emptied on close.
''' </summary>
Public Class Form1


    Private Sub Buttonback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonback.Click
        WebBrowser.GoBack()
    End Sub

    Private Sub buttongo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttongo.Click
        WebBrowser.Navigate(urltxt.Text)
    End Sub

    ''' <summary>
    ''' Handles clicks from both Buttonsr and buttonrefresh, but the action depends only on
    ''' Buttonsr's caption, which Navigating sets to Stop and DocumentCompleted sets to Refresh; any
    ''' other caption does nothing.
    ''' </summary>
    Private Sub Buttonsr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonsr.Click, buttonrefresh.Click
        If Buttonsr.Text = "Stop" Then
            WebBrowser.Stop()
        ElseIf Buttonsr.Text = "Refresh" Then
            ' Reloads by navigating again to the current address rather than calling a refresh
            ' method.
            WebBrowser.Navigate(WebBrowser.Url.ToString)
        End If
    End Sub

    Private Sub Buttonforward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonforward.Click
        WebBrowser.GoForward()
    End Sub

    ''' <summary>
    ''' Each checked box adds its own Navigate call, in order from CheckBox1 to CheckBox5, with the
    ''' search text percent-escaped. For example, "a b" is sent as "a%20b". If no box is checked,
    ''' nothing happens.
    ''' </summary>
    Private Sub buttonsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonsearch.Click
        If Form3.CheckBox1.Checked = True Then
            WebBrowser.Navigate("http://www.google.com/search?hl=en&source=hp&q=" + Uri.EscapeDataString(searchtxt.Text))
        End If
        If Form3.CheckBox2.Checked = True Then
            WebBrowser.Navigate("http://search.yahoo.com/search;_ylt=As95cVn4Bx.jsU4i.ObN0k2bvZx4?p=" + Uri.EscapeDataString(searchtxt.Text))
        End If
        If Form3.CheckBox3.Checked = True Then
            WebBrowser.Navigate("http://www.bing.com/search?q=" + Uri.EscapeDataString(searchtxt.Text))
        End If
        If Form3.CheckBox4.Checked = True Then
            WebBrowser.Navigate("http://en.wikipedia.org/wiki/Special:Search?search=" + Uri.EscapeDataString(searchtxt.Text))
        End If
        If Form3.CheckBox5.Checked = True Then
            WebBrowser.Navigate("http://www.youtube.com/results?search_query=" + Uri.EscapeDataString(searchtxt.Text))
        End If

    End Sub

    Private Sub WebBrowser_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser.DocumentCompleted


        ' Reading AbsoluteUri can throw, for example when Url is Nothing. In that case the address
        ' box keeps its old text and the browser falls back to a fixed search page.
        Try
            urltxt.Text = WebBrowser.Url.AbsoluteUri
        Catch ex As Exception
            WebBrowser.Navigate("http://google.com")
        End Try
        Me.Text = WebBrowser.DocumentTitle & " - EltaTor Web Browser"
        ' Saving and then reloading writes any setting changes made while the page loaded to disk
        ' and re-reads them.
        My.Settings.Save()
        My.Settings.Reload()
        Buttonsr.Text = "Refresh"
        Label1.Text = "Done"
    End Sub

    Private Sub WebBrowser_DownloadBegin(ByVal sender As Object, ByVal e As WebKit.FileDownloadBeginEventArgs) Handles WebBrowser.DownloadBegin

        Dim downloadPath As String = e.Download.FilePath
        ' The question defaults to No (Button2), so pressing Enter declines. Answering Yes hands
        ' the path to the operating system, which opens it with its associated program.
        If MessageBox.Show("Do you want to open " & downloadPath & "?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Process.Start(downloadPath)
        End If
        WebBrowser.AllowDownloads = True

    End Sub

    Private Sub WebBrowser_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser.Navigating
        Buttonsr.Text = "Stop"

    End Sub

    Private Sub WebBrowser_NewWindowRequest(ByVal sender As System.Object, ByVal e As WebKit.NewWindowRequestEventArgs) Handles WebBrowser.NewWindowRequest
        ' Show raises the new window's Load, which first navigates to the home page. The requested
        ' address is navigated afterwards, so it is issued second.
        Dim window As Form1 = New Form1()
        window.Show()
        window.WebBrowser.Navigate(e.Url.ToString())
    End Sub

    ''' <summary>
    ''' Same provider selection as buttonsearch_Click, triggered by Enter in the search box. Changes
    ''' to the URLs must be made in both places.
    ''' </summary>
    Private Sub searchtxt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles searchtxt.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Form3.CheckBox1.Checked = True Then
                WebBrowser.Navigate("http://www.google.com/search?hl=en&source=hp&q=" + Uri.EscapeDataString(searchtxt.Text))
            End If
            If Form3.CheckBox2.Checked = True Then
                WebBrowser.Navigate("http://search.yahoo.com/search;_ylt=As95cVn4Bx.jsU4i.ObN0k2bvZx4?p=" + Uri.EscapeDataString(searchtxt.Text))
            End If
            If Form3.CheckBox3.Checked = True Then
                WebBrowser.Navigate("http://www.bing.com/search?q=" + Uri.EscapeDataString(searchtxt.Text))
            End If
            If Form3.CheckBox4.Checked = True Then
                WebBrowser.Navigate("http://en.wikipedia.org/wiki/Special:Search?search=" + Uri.EscapeDataString(searchtxt.Text))
            End If
            If Form3.CheckBox5.Checked = True Then
                WebBrowser.Navigate("http://www.youtube.com/results?search_query=" + Uri.EscapeDataString(searchtxt.Text))
            End If

        End If
    End Sub

    Private Sub urltxt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles urltxt.KeyDown
        If e.KeyCode = Keys.Enter Then
            WebBrowser.Navigate(urltxt.Text)
        End If
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' History is cleared before saving, so it never carries over to the next run.
        My.Settings.History.Clear()
        My.Settings.Save()


    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Label1.Text = "Done"
        ' Only the browser control keeps a tab stop, so Tab does not cycle through the toolbar
        ' buttons.
        WebBrowser.TabStop = True
        WebBrowser.TabIndex = 1
        buttonback.TabStop = False
        Buttonforward.TabStop = False
        Buttonsr.TabStop = False
        Buttongo.TabStop = False
        Buttonsearch.TabStop = False
        My.Settings.Save()
        My.Settings.Reload()
        WebBrowser.AllowDownloads = True
        ' Startup navigation goes to the HomePage setting as loaded by the reload just above.
        WebBrowser.Navigate(My.Settings.HomePage)
        Me.WindowState = FormWindowState.Maximized
        My.Settings.Reload()

    End Sub

    Private Sub WebBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebBrowser.Load

    End Sub

    ''' <summary>
    ''' This fires while loading, before DocumentCompleted replaces both the label and the caption
    ''' with their final values.
    ''' </summary>
    Private Sub WebBrowser_DocumentTitleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebBrowser.DocumentTitleChanged
        Label1.Text = "Loading '" + WebBrowser.DocumentTitle + "'"
        Me.Text = "Loading '" + WebBrowser.DocumentTitle + "'"

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form2.Show()

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form3.Show()

    End Sub
    ''' <summary>
    ''' Shows the shared Form2 default instance, so repeated clicks reuse one window.
    ''' </summary>
    Private Sub ViewSourceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewSourceToolStripMenuItem.Click
        Form2.Show()

    End Sub
    ''' <summary>
    ''' Form3's check boxes are the ones the search handlers read.
    ''' </summary>
    Private Sub SearchSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchSettingsToolStripMenuItem.Click
        Form3.Show()

    End Sub
    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.Show()
    End Sub

    ''' <summary>
    ''' Navigates to the same HomePage setting used at startup.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        WebBrowser.Navigate(My.Settings.HomePage)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' This only changes the status label. Stopping the load itself is done through Buttonsr while
    ''' its caption reads Stop.
    ''' </summary>
    Private Sub Buttonstop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonstop.Click
        Label1.Text = "Stopped"
    End Sub
End Class
