<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test works the main window as the program creates and shows it, on pages written to a temp folder.
Public Class BrowserTests
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run in declaration order before the constructor body, so folder exists
    ''' before home calls Page; CreateDirectory returns the existing folder when an earlier test
    ''' made it.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "EvvoNo0Tests")).FullName
    ''' <summary>
    ''' Rewritten for every test, so a test that overwrites home.html with another title does not
    ''' leak into the next one.
    ''' </summary>
    Private ReadOnly home As String = Page("home.html", "Home")
    Private ReadOnly main As EvvoNo._0.Form1

    Public Sub New()
        ' Set before Form1 is first created and shown, because StartLoadsTheHomePage expects the
        ' window to open on this address.
        EvvoNo._0.My.MySettings.Default.HomePage = home
        main = EvvoNo._0.My.MyProject.Forms.Form1
        main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the list first, since disposing a form removes it from OpenForms during
        ' the loop; disposing every window also makes My.Forms hand out fresh instances in the
        ' next test.
        For Each window As Form In Application.OpenForms.Cast(Of Form)().ToList()
            window.Dispose()
        Next
    End Sub

    Private Function Page(ByVal name As String, ByVal title As String) As String
        ' The page holds nothing but its title, and the returned file URI is what the tests expect
        ' to see in urltxt after loading it.
        File.WriteAllText(Path.Combine(folder, name), "<html><head><title>" & title & "</title></head></html>")
        Return New Uri(Path.Combine(folder, name)).AbsoluteUri
    End Function

    ' Raises a control's event as a key press or click on it would.
    Private Shared Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        ' GetMethod on Control finds the protected OnKeyDown or OnClick, and Invoke dispatches to
        ' any override, so the control's handlers run as for real input.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    <Fact>
    Public Sub StartLoadsTheHomePage()
        ' Navigate finishes loading before it returns, so the window already shows the loaded page
        ' once Show returns.
        Assert.Equal(home, main.urltxt.Text)
        Assert.Equal("Home - EltaTor Web Browser", main.Text)
        Assert.Equal("Done", main.Label1.Text)
    End Sub

    <Fact>
    Public Sub GoesToTheAddressByGoAndByEnter()
        main.urltxt.Text = Page("a.html", "A")
        main.Buttongo.PerformClick()
        Assert.Equal("A - EltaTor Web Browser", main.Text)
        main.urltxt.Text = Page("b.html", "B")
        Raise(main.urltxt, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("B - EltaTor Web Browser", main.Text)
        ' An empty address box is expected to send the browser to Google instead.
        main.urltxt.Text = ""
        main.Buttongo.PerformClick()
        Assert.Equal("http://google.com/", main.urltxt.Text)
    End Sub

    <Fact>
    Public Sub GoesBackAndForward()
        Dim other As String = Page("a.html", "A")
        ' Navigating on the control itself adds a second history entry, so Back has home to return
        ' to.
        main.WebBrowser.Navigate(other)
        main.buttonback.PerformClick()
        Assert.Equal(home, main.urltxt.Text)
        main.Buttonforward.PerformClick()
        Assert.Equal(other, main.urltxt.Text)
    End Sub

    <Fact>
    Public Sub RefreshLoadsThePageAgainAndStopSaysStopped()
        Assert.Equal("Refresh", main.Buttonsr.Text)
        ' The file is rewritten under the same name with a new title, so only a fresh load can
        ' change the window text to "New".
        Page("home.html", "New")
        Raise(main.Buttonsr, "OnClick", EventArgs.Empty)
        Assert.Equal("New - EltaTor Web Browser", main.Text)
        Page("home.html", "Newer")
        main.buttonrefresh.PerformClick()
        Assert.Equal("Newer - EltaTor Web Browser", main.Text)
        main.Buttonstop.PerformClick()
        Assert.Equal("Stopped", main.Label1.Text)
    End Sub

    <Fact>
    Public Sub HomeGoesToTheHomePage()
        main.WebBrowser.Navigate(Page("a.html", "A"))
        main.Button1.PerformClick()
        Assert.Equal(home, main.urltxt.Text)
    End Sub

    <Fact>
    Public Sub DownloadAsksToOpenTheSavedFile()
        ' A .txt file is not HTML, so the browser saves it to the temp folder and raises
        ' DownloadBegin instead of showing it.
        File.WriteAllText(Path.Combine(folder, "data.txt"), "served")
        Dim question As String = Nothing
        ' The WinForms timer ticks on the UI thread while the modal message box runs its loop; the
        ' tick reads the box's text and answers No so that Navigate can return.
        Using answer As New Timer With {.Interval = 200}
            AddHandler answer.Tick, Sub()
                                        Dim box As Form = Application.OpenForms.Cast(Of Form)().Last()
                                        ' Mono's message box keeps its text in msgbox_text.
                                        question = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                                        box.DialogResult = DialogResult.No
                                    End Sub
            answer.Start()
            main.WebBrowser.Navigate(New Uri(Path.Combine(folder, "data.txt")).AbsoluteUri)
        End Using
        ' The download is saved under its own file name in the temp folder, so its contents should
        ' match what was served.
        Dim saved As String = Path.Combine(Path.GetTempPath(), "data.txt")
        Assert.Equal("Do you want to open " & saved & "?", question)
        Assert.Equal("served", File.ReadAllText(saved))
    End Sub

    <Fact>
    Public Sub NewWindowRequestOpensASecondWindow()
        Dim other As String = Page("a.html", "A")
        ' VB keeps an event's handlers in a hidden field named after the event plus "Event";
        ' DynamicInvoke calls them as raising the event would.
        Dim request As [Delegate] = GetType(WebKit.WebKitBrowser).GetField("NewWindowRequestEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main.WebBrowser)
        request.DynamicInvoke(main.WebBrowser, New WebKit.NewWindowRequestEventArgs(New Uri(other)))
        ' Single fails unless exactly one other Form1 is open.
        Assert.Equal(other, Application.OpenForms.OfType(Of EvvoNo._0.Form1)().Single(Function(window) window IsNot main).urltxt.Text)
    End Sub

    <Fact>
    Public Sub ClosingTheMainWindowClearsHistory()
        EvvoNo._0.My.MySettings.Default.History.Add(home)
        main.Close()
        Assert.Empty(EvvoNo._0.My.MySettings.Default.History)
    End Sub

    <Fact>
    Public Sub SearchesGoogleByButtonAndByEnter()
        ' Every special character here must be escaped: & becomes %26, space %20, # %23 and + %2B,
        ' which gives q=R%26B%20%231%2B2.
        main.searchtxt.Text = "R&B #1+2"
        main.Buttonsearch.PerformClick()
        Assert.Equal("http://www.google.com/search?hl=en&source=hp&q=R%26B%20%231%2B2", main.urltxt.Text)
        ' Leaving the results page first means the Enter search must change urltxt again, rather
        ' than passing on the earlier value.
        main.WebBrowser.Navigate(home)
        Raise(main.searchtxt, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("http://www.google.com/search?hl=en&source=hp&q=R%26B%20%231%2B2", main.urltxt.Text)
    End Sub

    <Fact>
    Public Sub SettingsChooseTheSearchEngine()
        main.SearchSettingsToolStripMenuItem.PerformClick()
        Dim settings As EvvoNo._0.Form3 = EvvoNo._0.My.MyProject.Forms.Form3
        settings.CheckBox1.Checked = False
        settings.CheckBox3.Checked = True
        ' Closing by the user only hides Form3, so the changed checkboxes still decide the engine
        ' used for the next search.
        settings.Close()
        main.searchtxt.Text = "cats"
        main.Buttonsearch.PerformClick()
        Assert.Equal("http://www.bing.com/search?q=cats", main.urltxt.Text)
    End Sub

    <Fact>
    Public Sub ViewSourceShowsThePageHtml()
        main.ViewSourceToolStripMenuItem.PerformClick()
        ' The browser decodes the file as UTF-8 into DocumentText, so the copy in Form2 should
        ' match the file exactly.
        Assert.Equal(File.ReadAllText(Path.Combine(folder, "home.html")), EvvoNo._0.My.MyProject.Forms.Form2.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub AboutNamesTheProgram()
        main.AboutToolStripMenuItem.PerformClick()
        ' Contains, because the label also carries a version line.
        Assert.Contains("EltaTor Web Browser", EvvoNo._0.My.MyProject.Forms.About.Label1.Text)
    End Sub
End Class
