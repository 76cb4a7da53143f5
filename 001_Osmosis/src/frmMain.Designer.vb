<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SpeakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchOneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchTwoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchThreeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchFourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToWAVFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SpeakToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchOneToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchTwoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchThreeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchFourToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MenuStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpeakToolStripMenuItem, Me.StopToolStripMenuItem, Me.NextToolStripMenuItem, Me.SearchToolStripMenuItem, Me.SearchHistoryToolStripMenuItem, Me.BrowserToolStripMenuItem, Me.SaveToWAVFileToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.HelpToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(884, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'SpeakToolStripMenuItem
        '
        Me.SpeakToolStripMenuItem.Name = "SpeakToolStripMenuItem"
        Me.SpeakToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.SpeakToolStripMenuItem.Text = "Speak"
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.StopToolStripMenuItem.Text = "Stop"
        '
        'NextToolStripMenuItem
        '
        Me.NextToolStripMenuItem.Name = "NextToolStripMenuItem"
        Me.NextToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.NextToolStripMenuItem.Text = "Next"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchOneToolStripMenuItem, Me.SearchTwoToolStripMenuItem, Me.SearchThreeToolStripMenuItem, Me.SearchFourToolStripMenuItem})
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.SearchToolStripMenuItem.Text = "Search"
        '
        'SearchOneToolStripMenuItem
        '
        Me.SearchOneToolStripMenuItem.Checked = True
        Me.SearchOneToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SearchOneToolStripMenuItem.Name = "SearchOneToolStripMenuItem"
        Me.SearchOneToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SearchOneToolStripMenuItem.Text = "Wiktionary"
        '
        'SearchTwoToolStripMenuItem
        '
        Me.SearchTwoToolStripMenuItem.Name = "SearchTwoToolStripMenuItem"
        Me.SearchTwoToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SearchTwoToolStripMenuItem.Text = "WordReference.com"
        '
        'SearchThreeToolStripMenuItem
        '
        Me.SearchThreeToolStripMenuItem.Name = "SearchThreeToolStripMenuItem"
        Me.SearchThreeToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SearchThreeToolStripMenuItem.Text = "Dict.cc"
        '
        'SearchFourToolStripMenuItem
        '
        Me.SearchFourToolStripMenuItem.Name = "SearchFourToolStripMenuItem"
        Me.SearchFourToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SearchFourToolStripMenuItem.Text = "TheFreeDictionary.com"
        '
        'SearchHistoryToolStripMenuItem
        '
        Me.SearchHistoryToolStripMenuItem.Name = "SearchHistoryToolStripMenuItem"
        Me.SearchHistoryToolStripMenuItem.Size = New System.Drawing.Size(95, 20)
        Me.SearchHistoryToolStripMenuItem.Text = "Search History"
        '
        'BrowserToolStripMenuItem
        '
        Me.BrowserToolStripMenuItem.Name = "BrowserToolStripMenuItem"
        Me.BrowserToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.BrowserToolStripMenuItem.Text = "Browser"
        '
        'SaveToWAVFileToolStripMenuItem
        '
        Me.SaveToWAVFileToolStripMenuItem.Name = "SaveToWAVFileToolStripMenuItem"
        Me.SaveToWAVFileToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.SaveToWAVFileToolStripMenuItem.Text = "Save To WAV"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.WebBrowser1)
        Me.SplitContainer1.Size = New System.Drawing.Size(884, 538)
        Me.SplitContainer1.SplitterDistance = 480
        Me.SplitContainer1.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.HideSelection = False
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(480, 538)
        Me.TextBox1.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpeakToolStripMenuItem1, Me.SearchOneToolStripMenuItem1, Me.SearchTwoToolStripMenuItem1, Me.SearchThreeToolStripMenuItem1, Me.SearchFourToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(201, 114)
        '
        'SpeakToolStripMenuItem1
        '
        Me.SpeakToolStripMenuItem1.Name = "SpeakToolStripMenuItem1"
        Me.SpeakToolStripMenuItem1.Size = New System.Drawing.Size(200, 22)
        Me.SpeakToolStripMenuItem1.Text = "Speak"
        '
        'SearchOneToolStripMenuItem1
        '
        Me.SearchOneToolStripMenuItem1.Checked = True
        Me.SearchOneToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SearchOneToolStripMenuItem1.Name = "SearchOneToolStripMenuItem1"
        Me.SearchOneToolStripMenuItem1.Size = New System.Drawing.Size(200, 22)
        Me.SearchOneToolStripMenuItem1.Text = "Wiktionary"
        '
        'SearchTwoToolStripMenuItem1
        '
        Me.SearchTwoToolStripMenuItem1.Name = "SearchTwoToolStripMenuItem1"
        Me.SearchTwoToolStripMenuItem1.Size = New System.Drawing.Size(200, 22)
        Me.SearchTwoToolStripMenuItem1.Text = "WordReference.com"
        '
        'SearchThreeToolStripMenuItem1
        '
        Me.SearchThreeToolStripMenuItem1.Name = "SearchThreeToolStripMenuItem1"
        Me.SearchThreeToolStripMenuItem1.Size = New System.Drawing.Size(200, 22)
        Me.SearchThreeToolStripMenuItem1.Text = "Dict.cc"
        '
        'SearchFourToolStripMenuItem1
        '
        Me.SearchFourToolStripMenuItem1.Name = "SearchFourToolStripMenuItem1"
        Me.SearchFourToolStripMenuItem1.Size = New System.Drawing.Size(200, 22)
        Me.SearchFourToolStripMenuItem1.Text = "TheFreeDictionary.com"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(400, 538)
        Me.WebBrowser1.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "Osmosis TTS"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 562)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Osmosis TTS"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SpeakToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchOneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchTwoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchThreeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchFourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrowserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToWAVFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SpeakToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchOneToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchTwoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchThreeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchFourToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
End Class
