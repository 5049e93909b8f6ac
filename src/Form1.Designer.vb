<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.buttonback = New System.Windows.Forms.Button()
        Me.Buttonforward = New System.Windows.Forms.Button()
        Me.buttonrefresh = New System.Windows.Forms.Button()
        Me.Buttonstop = New System.Windows.Forms.Button()
        Me.Buttongo = New System.Windows.Forms.Button()
        Me.urltxt = New System.Windows.Forms.ComboBox()
        Me.searchtxt = New System.Windows.Forms.ComboBox()
        Me.Buttonsearch = New System.Windows.Forms.Button()
        Me.WebBrowser = New WebKit.WebKitBrowser()
        Me.Buttonsr = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewSourceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'buttonback
        '
        Me.buttonback.Location = New System.Drawing.Point(0, 22)
        Me.buttonback.Name = "buttonback"
        Me.buttonback.Size = New System.Drawing.Size(42, 23)
        Me.buttonback.TabIndex = 0
        Me.buttonback.Text = "Back"
        Me.buttonback.UseVisualStyleBackColor = True
        '
        'Buttonforward
        '
        Me.Buttonforward.Location = New System.Drawing.Point(48, 22)
        Me.Buttonforward.Name = "Buttonforward"
        Me.Buttonforward.Size = New System.Drawing.Size(54, 23)
        Me.Buttonforward.TabIndex = 1
        Me.Buttonforward.Text = "Forward"
        Me.Buttonforward.UseVisualStyleBackColor = True
        '
        'buttonrefresh
        '
        Me.buttonrefresh.Location = New System.Drawing.Point(108, 22)
        Me.buttonrefresh.Name = "buttonrefresh"
        Me.buttonrefresh.Size = New System.Drawing.Size(53, 23)
        Me.buttonrefresh.TabIndex = 2
        Me.buttonrefresh.Text = "Refresh"
        Me.buttonrefresh.UseVisualStyleBackColor = True
        '
        'Buttonstop
        '
        Me.Buttonstop.Location = New System.Drawing.Point(167, 21)
        Me.Buttonstop.Name = "Buttonstop"
        Me.Buttonstop.Size = New System.Drawing.Size(39, 23)
        Me.Buttonstop.TabIndex = 3
        Me.Buttonstop.Text = "Stop"
        Me.Buttonstop.UseVisualStyleBackColor = True
        '
        'Buttongo
        '
        Me.Buttongo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Buttongo.Location = New System.Drawing.Point(480, 25)
        Me.Buttongo.Name = "Buttongo"
        Me.Buttongo.Size = New System.Drawing.Size(75, 21)
        Me.Buttongo.TabIndex = 4
        Me.Buttongo.Text = "Go"
        Me.Buttongo.UseVisualStyleBackColor = True
        '
        'urltxt
        '
        Me.urltxt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.urltxt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.urltxt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.HistoryList
        Me.urltxt.FormattingEnabled = True
        Me.urltxt.Location = New System.Drawing.Point(307, 25)
        Me.urltxt.Name = "urltxt"
        Me.urltxt.Size = New System.Drawing.Size(167, 21)
        Me.urltxt.TabIndex = 5
        '
        'searchtxt
        '
        Me.searchtxt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.searchtxt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.searchtxt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.HistoryList
        Me.searchtxt.FormattingEnabled = True
        Me.searchtxt.Location = New System.Drawing.Point(568, 22)
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.Size = New System.Drawing.Size(187, 21)
        Me.searchtxt.TabIndex = 6
        '
        'Buttonsearch
        '
        Me.Buttonsearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Buttonsearch.Location = New System.Drawing.Point(761, 22)
        Me.Buttonsearch.Name = "Buttonsearch"
        Me.Buttonsearch.Size = New System.Drawing.Size(75, 19)
        Me.Buttonsearch.TabIndex = 7
        Me.Buttonsearch.Text = "Search"
        Me.Buttonsearch.UseVisualStyleBackColor = True
        '
        'WebBrowser
        '
        Me.WebBrowser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser.BackColor = System.Drawing.Color.White
        Me.WebBrowser.Location = New System.Drawing.Point(1, 53)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.Size = New System.Drawing.Size(835, 400)
        Me.WebBrowser.TabIndex = 8
        Me.WebBrowser.Url = New System.Uri("", System.UriKind.Relative)
        '
        'Buttonsr
        '
        Me.Buttonsr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Buttonsr.AutoSize = True
        Me.Buttonsr.Location = New System.Drawing.Point(788, 6)
        Me.Buttonsr.Name = "Buttonsr"
        Me.Buttonsr.Size = New System.Drawing.Size(37, 13)
        Me.Buttonsr.TabIndex = 9
        Me.Buttonsr.Text = "Status"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(88, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "status"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(836, 24)
        Me.MenuStrip1.TabIndex = 11
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewSourceToolStripMenuItem, Me.SearchSettingsToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ViewSourceToolStripMenuItem
        '
        Me.ViewSourceToolStripMenuItem.Name = "ViewSourceToolStripMenuItem"
        Me.ViewSourceToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ViewSourceToolStripMenuItem.Text = "View Source"
        '
        'SearchSettingsToolStripMenuItem
        '
        Me.SearchSettingsToolStripMenuItem.Name = "SearchSettingsToolStripMenuItem"
        Me.SearchSettingsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SearchSettingsToolStripMenuItem.Text = " Settings"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(224, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(65, 25)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Home"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(836, 454)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Buttonsr)
        Me.Controls.Add(Me.WebBrowser)
        Me.Controls.Add(Me.Buttonsearch)
        Me.Controls.Add(Me.searchtxt)
        Me.Controls.Add(Me.urltxt)
        Me.Controls.Add(Me.Buttongo)
        Me.Controls.Add(Me.Buttonstop)
        Me.Controls.Add(Me.buttonrefresh)
        Me.Controls.Add(Me.Buttonforward)
        Me.Controls.Add(Me.buttonback)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(844, 481)
        Me.Name = "Form1"
        Me.Text = "New Page- EltaTor Web Browser"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents buttonback As System.Windows.Forms.Button
    Friend WithEvents Buttonforward As System.Windows.Forms.Button
    Friend WithEvents buttonrefresh As System.Windows.Forms.Button
    Friend WithEvents Buttonstop As System.Windows.Forms.Button
    Friend WithEvents Buttongo As System.Windows.Forms.Button
    Friend WithEvents urltxt As System.Windows.Forms.ComboBox
    Friend WithEvents searchtxt As System.Windows.Forms.ComboBox
    Friend WithEvents Buttonsearch As System.Windows.Forms.Button
    Friend WithEvents WebBrowser As WebKit.WebKitBrowser
    Friend WithEvents Buttonsr As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewSourceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
