<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.scrollVolume = New System.Windows.Forms.HScrollBar()
        Me.scrollSpeed = New System.Windows.Forms.HScrollBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboVoices = New System.Windows.Forms.ComboBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtIgnoreText = New System.Windows.Forms.TextBox()
        Me.chkIgnoreTextLessThan = New System.Windows.Forms.CheckBox()
        Me.chkSpeakTextImmediately = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkAutoHideBrowser = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.SearchCommandFour = New System.Windows.Forms.TextBox()
        Me.SearchNameFour = New System.Windows.Forms.TextBox()
        Me.SearchCommandThree = New System.Windows.Forms.TextBox()
        Me.SearchNameThree = New System.Windows.Forms.TextBox()
        Me.SearchCommandTwo = New System.Windows.Forms.TextBox()
        Me.SearchNameTwo = New System.Windows.Forms.TextBox()
        Me.SearchCommandOne = New System.Windows.Forms.TextBox()
        Me.SearchNameOne = New System.Windows.Forms.TextBox()
        Me.chkUseSearchHistory = New System.Windows.Forms.CheckBox()
        Me.rdoOpenBrowserInNewWindow = New System.Windows.Forms.RadioButton()
        Me.rdoUseEmbeddedBrowser = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtFont = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.pbBackColor = New System.Windows.Forms.PictureBox()
        Me.pbForeColor = New System.Windows.Forms.PictureBox()
        Me.cmdBackColor = New System.Windows.Forms.Button()
        Me.cmdForeColor = New System.Windows.Forms.Button()
        Me.cmdFont = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.cboVBRQuality = New System.Windows.Forms.ComboBox()
        Me.lblVBRQuality = New System.Windows.Forms.Label()
        Me.cmdExplanation = New System.Windows.Forms.Button()
        Me.cmdSaveLameToYourSystem = New System.Windows.Forms.Button()
        Me.cmdSearchOnlineForLame = New System.Windows.Forms.Button()
        Me.lblIfLameIsOnYourSystem = New System.Windows.Forms.Label()
        Me.cmdBrowseForLameEncoder = New System.Windows.Forms.Button()
        Me.lblPathToLameEncoder = New System.Windows.Forms.Label()
        Me.txtPathToLameEncoder = New System.Windows.Forms.TextBox()
        Me.grBitrate = New System.Windows.Forms.GroupBox()
        Me.chkVBR = New System.Windows.Forms.RadioButton()
        Me.chkCBR = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboFormat = New System.Windows.Forms.ComboBox()
        Me.lblBitrate = New System.Windows.Forms.Label()
        Me.cboBitrates = New System.Windows.Forms.ComboBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.chkStartWithWindows = New System.Windows.Forms.CheckBox()
        Me.chkMinimizeToTooltray = New System.Windows.Forms.CheckBox()
        Me.cmdIEOptions = New System.Windows.Forms.Button()
        Me.cmdResetDefaults = New System.Windows.Forms.Button()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.pbBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.grBitrate.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(207, 378)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(469, 344)
        Me.TabControl1.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.scrollVolume)
        Me.TabPage1.Controls.Add(Me.scrollSpeed)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cboVoices)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(461, 318)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Voice Options"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(84, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Volume"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(84, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Speed"
        '
        'scrollVolume
        '
        Me.scrollVolume.Location = New System.Drawing.Point(87, 181)
        Me.scrollVolume.Maximum = 109
        Me.scrollVolume.Name = "scrollVolume"
        Me.scrollVolume.Size = New System.Drawing.Size(289, 17)
        Me.scrollVolume.TabIndex = 10
        Me.scrollVolume.Value = 100
        '
        'scrollSpeed
        '
        Me.scrollSpeed.Location = New System.Drawing.Point(87, 126)
        Me.scrollSpeed.Maximum = 19
        Me.scrollSpeed.Minimum = -10
        Me.scrollSpeed.Name = "scrollSpeed"
        Me.scrollSpeed.Size = New System.Drawing.Size(289, 17)
        Me.scrollSpeed.TabIndex = 9
        Me.scrollSpeed.Value = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(84, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Select Voice"
        '
        'cboVoices
        '
        Me.cboVoices.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVoices.FormattingEnabled = True
        Me.cboVoices.Location = New System.Drawing.Point(84, 77)
        Me.cboVoices.Name = "cboVoices"
        Me.cboVoices.Size = New System.Drawing.Size(292, 21)
        Me.cboVoices.TabIndex = 7
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Controls.Add(Me.txtIgnoreText)
        Me.TabPage5.Controls.Add(Me.chkIgnoreTextLessThan)
        Me.TabPage5.Controls.Add(Me.chkSpeakTextImmediately)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(461, 318)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Clipboard Options"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(294, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Characters"
        '
        'txtIgnoreText
        '
        Me.txtIgnoreText.Location = New System.Drawing.Point(236, 101)
        Me.txtIgnoreText.Name = "txtIgnoreText"
        Me.txtIgnoreText.Size = New System.Drawing.Size(58, 20)
        Me.txtIgnoreText.TabIndex = 16
        Me.txtIgnoreText.Text = "20"
        Me.txtIgnoreText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkIgnoreTextLessThan
        '
        Me.chkIgnoreTextLessThan.AutoSize = True
        Me.chkIgnoreTextLessThan.Checked = True
        Me.chkIgnoreTextLessThan.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIgnoreTextLessThan.Location = New System.Drawing.Point(108, 101)
        Me.chkIgnoreTextLessThan.Name = "chkIgnoreTextLessThan"
        Me.chkIgnoreTextLessThan.Size = New System.Drawing.Size(133, 17)
        Me.chkIgnoreTextLessThan.TabIndex = 15
        Me.chkIgnoreTextLessThan.Text = "Ignore Text Less Than"
        Me.chkIgnoreTextLessThan.UseVisualStyleBackColor = True
        '
        'chkSpeakTextImmediately
        '
        Me.chkSpeakTextImmediately.AutoSize = True
        Me.chkSpeakTextImmediately.Checked = True
        Me.chkSpeakTextImmediately.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSpeakTextImmediately.Location = New System.Drawing.Point(108, 152)
        Me.chkSpeakTextImmediately.Name = "chkSpeakTextImmediately"
        Me.chkSpeakTextImmediately.Size = New System.Drawing.Size(139, 17)
        Me.chkSpeakTextImmediately.TabIndex = 14
        Me.chkSpeakTextImmediately.Text = "Speak Text Immediately"
        Me.chkSpeakTextImmediately.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkAutoHideBrowser)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.chkUseSearchHistory)
        Me.TabPage2.Controls.Add(Me.rdoOpenBrowserInNewWindow)
        Me.TabPage2.Controls.Add(Me.rdoUseEmbeddedBrowser)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(461, 318)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Search Options"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkAutoHideBrowser
        '
        Me.chkAutoHideBrowser.AutoSize = True
        Me.chkAutoHideBrowser.Location = New System.Drawing.Point(235, 230)
        Me.chkAutoHideBrowser.Name = "chkAutoHideBrowser"
        Me.chkAutoHideBrowser.Size = New System.Drawing.Size(114, 17)
        Me.chkAutoHideBrowser.TabIndex = 15
        Me.chkAutoHideBrowser.Text = "Auto Hide Browser"
        Me.chkAutoHideBrowser.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.SearchCommandFour)
        Me.GroupBox1.Controls.Add(Me.SearchNameFour)
        Me.GroupBox1.Controls.Add(Me.SearchCommandThree)
        Me.GroupBox1.Controls.Add(Me.SearchNameThree)
        Me.GroupBox1.Controls.Add(Me.SearchCommandTwo)
        Me.GroupBox1.Controls.Add(Me.SearchNameTwo)
        Me.GroupBox1.Controls.Add(Me.SearchCommandOne)
        Me.GroupBox1.Controls.Add(Me.SearchNameOne)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(450, 137)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Configure And Select Search Provider"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(6, 105)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton4.TabIndex = 29
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(6, 79)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton3.TabIndex = 28
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(6, 53)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton2.TabIndex = 27
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 27)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton1.TabIndex = 26
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'SearchCommandFour
        '
        Me.SearchCommandFour.Location = New System.Drawing.Point(132, 102)
        Me.SearchCommandFour.Name = "SearchCommandFour"
        Me.SearchCommandFour.Size = New System.Drawing.Size(312, 20)
        Me.SearchCommandFour.TabIndex = 25
        '
        'SearchNameFour
        '
        Me.SearchNameFour.Location = New System.Drawing.Point(26, 102)
        Me.SearchNameFour.Name = "SearchNameFour"
        Me.SearchNameFour.Size = New System.Drawing.Size(100, 20)
        Me.SearchNameFour.TabIndex = 24
        '
        'SearchCommandThree
        '
        Me.SearchCommandThree.Location = New System.Drawing.Point(132, 76)
        Me.SearchCommandThree.Name = "SearchCommandThree"
        Me.SearchCommandThree.Size = New System.Drawing.Size(312, 20)
        Me.SearchCommandThree.TabIndex = 23
        '
        'SearchNameThree
        '
        Me.SearchNameThree.Location = New System.Drawing.Point(26, 76)
        Me.SearchNameThree.Name = "SearchNameThree"
        Me.SearchNameThree.Size = New System.Drawing.Size(100, 20)
        Me.SearchNameThree.TabIndex = 22
        '
        'SearchCommandTwo
        '
        Me.SearchCommandTwo.Location = New System.Drawing.Point(132, 50)
        Me.SearchCommandTwo.Name = "SearchCommandTwo"
        Me.SearchCommandTwo.Size = New System.Drawing.Size(312, 20)
        Me.SearchCommandTwo.TabIndex = 21
        '
        'SearchNameTwo
        '
        Me.SearchNameTwo.Location = New System.Drawing.Point(26, 50)
        Me.SearchNameTwo.Name = "SearchNameTwo"
        Me.SearchNameTwo.Size = New System.Drawing.Size(100, 20)
        Me.SearchNameTwo.TabIndex = 20
        '
        'SearchCommandOne
        '
        Me.SearchCommandOne.Location = New System.Drawing.Point(132, 24)
        Me.SearchCommandOne.Name = "SearchCommandOne"
        Me.SearchCommandOne.Size = New System.Drawing.Size(312, 20)
        Me.SearchCommandOne.TabIndex = 19
        '
        'SearchNameOne
        '
        Me.SearchNameOne.Location = New System.Drawing.Point(26, 24)
        Me.SearchNameOne.Name = "SearchNameOne"
        Me.SearchNameOne.Size = New System.Drawing.Size(100, 20)
        Me.SearchNameOne.TabIndex = 18
        '
        'chkUseSearchHistory
        '
        Me.chkUseSearchHistory.AutoSize = True
        Me.chkUseSearchHistory.Checked = True
        Me.chkUseSearchHistory.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseSearchHistory.Location = New System.Drawing.Point(58, 192)
        Me.chkUseSearchHistory.Name = "chkUseSearchHistory"
        Me.chkUseSearchHistory.Size = New System.Drawing.Size(117, 17)
        Me.chkUseSearchHistory.TabIndex = 12
        Me.chkUseSearchHistory.Text = "Use Search History"
        Me.chkUseSearchHistory.UseVisualStyleBackColor = True
        '
        'rdoOpenBrowserInNewWindow
        '
        Me.rdoOpenBrowserInNewWindow.AutoSize = True
        Me.rdoOpenBrowserInNewWindow.Location = New System.Drawing.Point(58, 262)
        Me.rdoOpenBrowserInNewWindow.Name = "rdoOpenBrowserInNewWindow"
        Me.rdoOpenBrowserInNewWindow.Size = New System.Drawing.Size(238, 17)
        Me.rdoOpenBrowserInNewWindow.TabIndex = 1
        Me.rdoOpenBrowserInNewWindow.Text = "Open In New Window Using Default Browser"
        Me.rdoOpenBrowserInNewWindow.UseVisualStyleBackColor = True
        '
        'rdoUseEmbeddedBrowser
        '
        Me.rdoUseEmbeddedBrowser.AutoSize = True
        Me.rdoUseEmbeddedBrowser.Checked = True
        Me.rdoUseEmbeddedBrowser.Location = New System.Drawing.Point(58, 230)
        Me.rdoUseEmbeddedBrowser.Name = "rdoUseEmbeddedBrowser"
        Me.rdoUseEmbeddedBrowser.Size = New System.Drawing.Size(139, 17)
        Me.rdoUseEmbeddedBrowser.TabIndex = 0
        Me.rdoUseEmbeddedBrowser.TabStop = True
        Me.rdoUseEmbeddedBrowser.Text = "Use Embedded Browser"
        Me.rdoUseEmbeddedBrowser.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtFont)
        Me.TabPage3.Controls.Add(Me.pbBackColor)
        Me.TabPage3.Controls.Add(Me.pbForeColor)
        Me.TabPage3.Controls.Add(Me.cmdBackColor)
        Me.TabPage3.Controls.Add(Me.cmdForeColor)
        Me.TabPage3.Controls.Add(Me.cmdFont)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(461, 318)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Display Options"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtFont
        '
        Me.txtFont.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtFont.Location = New System.Drawing.Point(28, 158)
        Me.txtFont.Multiline = True
        Me.txtFont.Name = "txtFont"
        Me.txtFont.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFont.Size = New System.Drawing.Size(404, 139)
        Me.txtFont.TabIndex = 5
        Me.txtFont.Text = "The quick brown fox jumped over the lazy dog."
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'pbBackColor
        '
        Me.pbBackColor.Location = New System.Drawing.Point(284, 106)
        Me.pbBackColor.Name = "pbBackColor"
        Me.pbBackColor.Size = New System.Drawing.Size(54, 23)
        Me.pbBackColor.TabIndex = 4
        Me.pbBackColor.TabStop = False
        '
        'pbForeColor
        '
        Me.pbForeColor.Location = New System.Drawing.Point(284, 59)
        Me.pbForeColor.Name = "pbForeColor"
        Me.pbForeColor.Size = New System.Drawing.Size(54, 23)
        Me.pbForeColor.TabIndex = 3
        Me.pbForeColor.TabStop = False
        '
        'cmdBackColor
        '
        Me.cmdBackColor.Location = New System.Drawing.Point(123, 106)
        Me.cmdBackColor.Name = "cmdBackColor"
        Me.cmdBackColor.Size = New System.Drawing.Size(144, 23)
        Me.cmdBackColor.TabIndex = 2
        Me.cmdBackColor.Text = "Background Color"
        Me.cmdBackColor.UseVisualStyleBackColor = True
        '
        'cmdForeColor
        '
        Me.cmdForeColor.Location = New System.Drawing.Point(123, 59)
        Me.cmdForeColor.Name = "cmdForeColor"
        Me.cmdForeColor.Size = New System.Drawing.Size(144, 23)
        Me.cmdForeColor.TabIndex = 1
        Me.cmdForeColor.Text = "Font Color"
        Me.cmdForeColor.UseVisualStyleBackColor = True
        '
        'cmdFont
        '
        Me.cmdFont.Location = New System.Drawing.Point(123, 16)
        Me.cmdFont.Name = "cmdFont"
        Me.cmdFont.Size = New System.Drawing.Size(144, 23)
        Me.cmdFont.TabIndex = 0
        Me.cmdFont.Text = "Font"
        Me.cmdFont.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.cboVBRQuality)
        Me.TabPage6.Controls.Add(Me.lblVBRQuality)
        Me.TabPage6.Controls.Add(Me.cmdExplanation)
        Me.TabPage6.Controls.Add(Me.cmdSaveLameToYourSystem)
        Me.TabPage6.Controls.Add(Me.cmdSearchOnlineForLame)
        Me.TabPage6.Controls.Add(Me.lblIfLameIsOnYourSystem)
        Me.TabPage6.Controls.Add(Me.cmdBrowseForLameEncoder)
        Me.TabPage6.Controls.Add(Me.lblPathToLameEncoder)
        Me.TabPage6.Controls.Add(Me.txtPathToLameEncoder)
        Me.TabPage6.Controls.Add(Me.grBitrate)
        Me.TabPage6.Controls.Add(Me.Label6)
        Me.TabPage6.Controls.Add(Me.cboFormat)
        Me.TabPage6.Controls.Add(Me.lblBitrate)
        Me.TabPage6.Controls.Add(Me.cboBitrates)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(461, 318)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Audio Ouptut"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'cboVBRQuality
        '
        Me.cboVBRQuality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVBRQuality.FormattingEnabled = True
        Me.cboVBRQuality.Items.AddRange(New Object() {"0 - Higher Quality", "1", "2", "3", "4 - Default", "5", "6", "7", "8", "9 - Smaller Files"})
        Me.cboVBRQuality.Location = New System.Drawing.Point(170, 166)
        Me.cboVBRQuality.Name = "cboVBRQuality"
        Me.cboVBRQuality.Size = New System.Drawing.Size(121, 21)
        Me.cboVBRQuality.TabIndex = 72
        Me.cboVBRQuality.Visible = False
        '
        'lblVBRQuality
        '
        Me.lblVBRQuality.AutoSize = True
        Me.lblVBRQuality.Location = New System.Drawing.Point(100, 170)
        Me.lblVBRQuality.Name = "lblVBRQuality"
        Me.lblVBRQuality.Size = New System.Drawing.Size(64, 13)
        Me.lblVBRQuality.TabIndex = 71
        Me.lblVBRQuality.Text = "VBR Quality"
        Me.lblVBRQuality.Visible = False
        '
        'cmdExplanation
        '
        Me.cmdExplanation.Location = New System.Drawing.Point(59, 259)
        Me.cmdExplanation.Name = "cmdExplanation"
        Me.cmdExplanation.Size = New System.Drawing.Size(338, 25)
        Me.cmdExplanation.TabIndex = 70
        Me.cmdExplanation.Text = "Explanation of why the encoder is not built in to Osmosis TTS."
        Me.cmdExplanation.UseVisualStyleBackColor = True
        Me.cmdExplanation.Visible = False
        '
        'cmdSaveLameToYourSystem
        '
        Me.cmdSaveLameToYourSystem.Location = New System.Drawing.Point(59, 230)
        Me.cmdSaveLameToYourSystem.Name = "cmdSaveLameToYourSystem"
        Me.cmdSaveLameToYourSystem.Size = New System.Drawing.Size(338, 23)
        Me.cmdSaveLameToYourSystem.TabIndex = 69
        Me.cmdSaveLameToYourSystem.Text = "Open the Osmosis TTS Folder"
        Me.cmdSaveLameToYourSystem.UseVisualStyleBackColor = True
        Me.cmdSaveLameToYourSystem.Visible = False
        '
        'cmdSearchOnlineForLame
        '
        Me.cmdSearchOnlineForLame.Location = New System.Drawing.Point(59, 201)
        Me.cmdSearchOnlineForLame.Name = "cmdSearchOnlineForLame"
        Me.cmdSearchOnlineForLame.Size = New System.Drawing.Size(338, 23)
        Me.cmdSearchOnlineForLame.TabIndex = 68
        Me.cmdSearchOnlineForLame.Text = "Search Online For LAME.EXE"
        Me.cmdSearchOnlineForLame.UseVisualStyleBackColor = True
        Me.cmdSearchOnlineForLame.Visible = False
        '
        'lblIfLameIsOnYourSystem
        '
        Me.lblIfLameIsOnYourSystem.AutoSize = True
        Me.lblIfLameIsOnYourSystem.Location = New System.Drawing.Point(56, 96)
        Me.lblIfLameIsOnYourSystem.Name = "lblIfLameIsOnYourSystem"
        Me.lblIfLameIsOnYourSystem.Size = New System.Drawing.Size(364, 13)
        Me.lblIfLameIsOnYourSystem.TabIndex = 67
        Me.lblIfLameIsOnYourSystem.Text = "If LAME.EXE is already on your system, please tell Osmosis TTS its location."
        Me.lblIfLameIsOnYourSystem.Visible = False
        '
        'cmdBrowseForLameEncoder
        '
        Me.cmdBrowseForLameEncoder.Location = New System.Drawing.Point(403, 115)
        Me.cmdBrowseForLameEncoder.Name = "cmdBrowseForLameEncoder"
        Me.cmdBrowseForLameEncoder.Size = New System.Drawing.Size(26, 23)
        Me.cmdBrowseForLameEncoder.TabIndex = 64
        Me.cmdBrowseForLameEncoder.Text = "..."
        Me.cmdBrowseForLameEncoder.UseVisualStyleBackColor = True
        Me.cmdBrowseForLameEncoder.Visible = False
        '
        'lblPathToLameEncoder
        '
        Me.lblPathToLameEncoder.Location = New System.Drawing.Point(56, 149)
        Me.lblPathToLameEncoder.Name = "lblPathToLameEncoder"
        Me.lblPathToLameEncoder.Size = New System.Drawing.Size(388, 49)
        Me.lblPathToLameEncoder.TabIndex = 66
        Me.lblPathToLameEncoder.Text = "If you do not already have the Lame.exe encoder on your system, you will need to " & _
            "download if from  a third party, scan it with your antivirus, and save it in the " & _
            "Osmosis TTS folder."
        Me.lblPathToLameEncoder.Visible = False
        '
        'txtPathToLameEncoder
        '
        Me.txtPathToLameEncoder.Location = New System.Drawing.Point(59, 115)
        Me.txtPathToLameEncoder.Name = "txtPathToLameEncoder"
        Me.txtPathToLameEncoder.Size = New System.Drawing.Size(338, 20)
        Me.txtPathToLameEncoder.TabIndex = 65
        Me.txtPathToLameEncoder.Visible = False
        '
        'grBitrate
        '
        Me.grBitrate.Controls.Add(Me.chkVBR)
        Me.grBitrate.Controls.Add(Me.chkCBR)
        Me.grBitrate.Location = New System.Drawing.Point(47, 78)
        Me.grBitrate.Name = "grBitrate"
        Me.grBitrate.Size = New System.Drawing.Size(383, 50)
        Me.grBitrate.TabIndex = 10
        Me.grBitrate.TabStop = False
        Me.grBitrate.Visible = False
        '
        'chkVBR
        '
        Me.chkVBR.AutoSize = True
        Me.chkVBR.Location = New System.Drawing.Point(189, 19)
        Me.chkVBR.Name = "chkVBR"
        Me.chkVBR.Size = New System.Drawing.Size(135, 17)
        Me.chkVBR.TabIndex = 6
        Me.chkVBR.Text = "Variable Bit Rate (VBR)"
        Me.chkVBR.UseVisualStyleBackColor = True
        Me.chkVBR.Visible = False
        '
        'chkCBR
        '
        Me.chkCBR.AutoSize = True
        Me.chkCBR.Checked = True
        Me.chkCBR.Location = New System.Drawing.Point(29, 19)
        Me.chkCBR.Name = "chkCBR"
        Me.chkCBR.Size = New System.Drawing.Size(100, 17)
        Me.chkCBR.TabIndex = 5
        Me.chkCBR.TabStop = True
        Me.chkCBR.Text = "Constant Bitrate"
        Me.chkCBR.UseVisualStyleBackColor = True
        Me.chkCBR.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(136, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(189, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Choose the Format for your Audio FIles"
        '
        'cboFormat
        '
        Me.cboFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormat.FormattingEnabled = True
        Me.cboFormat.Items.AddRange(New Object() {"WAV", "MP3"})
        Me.cboFormat.Location = New System.Drawing.Point(170, 51)
        Me.cboFormat.Name = "cboFormat"
        Me.cboFormat.Size = New System.Drawing.Size(121, 21)
        Me.cboFormat.TabIndex = 8
        '
        'lblBitrate
        '
        Me.lblBitrate.AutoSize = True
        Me.lblBitrate.Location = New System.Drawing.Point(127, 170)
        Me.lblBitrate.Name = "lblBitrate"
        Me.lblBitrate.Size = New System.Drawing.Size(37, 13)
        Me.lblBitrate.TabIndex = 2
        Me.lblBitrate.Text = "Bitrate"
        Me.lblBitrate.Visible = False
        '
        'cboBitrates
        '
        Me.cboBitrates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBitrates.FormattingEnabled = True
        Me.cboBitrates.Items.AddRange(New Object() {"32", "96", "128", "192", "320"})
        Me.cboBitrates.Location = New System.Drawing.Point(170, 167)
        Me.cboBitrates.Name = "cboBitrates"
        Me.cboBitrates.Size = New System.Drawing.Size(121, 21)
        Me.cboBitrates.TabIndex = 1
        Me.cboBitrates.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.chkStartWithWindows)
        Me.TabPage4.Controls.Add(Me.chkMinimizeToTooltray)
        Me.TabPage4.Controls.Add(Me.cmdIEOptions)
        Me.TabPage4.Controls.Add(Me.cmdResetDefaults)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(461, 318)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Misc"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'chkStartWithWindows
        '
        Me.chkStartWithWindows.AutoSize = True
        Me.chkStartWithWindows.Location = New System.Drawing.Point(121, 228)
        Me.chkStartWithWindows.Name = "chkStartWithWindows"
        Me.chkStartWithWindows.Size = New System.Drawing.Size(219, 17)
        Me.chkStartWithWindows.TabIndex = 4
        Me.chkStartWithWindows.Text = "Start Automatically when Windows Starts"
        Me.chkStartWithWindows.UseVisualStyleBackColor = True
        '
        'chkMinimizeToTooltray
        '
        Me.chkMinimizeToTooltray.AutoSize = True
        Me.chkMinimizeToTooltray.Location = New System.Drawing.Point(121, 193)
        Me.chkMinimizeToTooltray.Name = "chkMinimizeToTooltray"
        Me.chkMinimizeToTooltray.Size = New System.Drawing.Size(119, 17)
        Me.chkMinimizeToTooltray.TabIndex = 3
        Me.chkMinimizeToTooltray.Text = "Minimize to Tooltray"
        Me.chkMinimizeToTooltray.UseVisualStyleBackColor = True
        '
        'cmdIEOptions
        '
        Me.cmdIEOptions.Location = New System.Drawing.Point(121, 124)
        Me.cmdIEOptions.Name = "cmdIEOptions"
        Me.cmdIEOptions.Size = New System.Drawing.Size(206, 23)
        Me.cmdIEOptions.TabIndex = 2
        Me.cmdIEOptions.Text = "Internet Explorer Options"
        Me.cmdIEOptions.UseVisualStyleBackColor = True
        '
        'cmdResetDefaults
        '
        Me.cmdResetDefaults.Location = New System.Drawing.Point(121, 74)
        Me.cmdResetDefaults.Name = "cmdResetDefaults"
        Me.cmdResetDefaults.Size = New System.Drawing.Size(206, 23)
        Me.cmdResetDefaults.TabIndex = 1
        Me.cmdResetDefaults.Text = "Reset Settings to Factory Defaults"
        Me.cmdResetDefaults.UseVisualStyleBackColor = True
        '
        'FontDialog1
        '
        Me.FontDialog1.Color = System.Drawing.SystemColors.ControlText
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(489, 417)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.pbBackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.grBitrate.ResumeLayout(False)
        Me.grBitrate.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents scrollVolume As System.Windows.Forms.HScrollBar
    Friend WithEvents scrollSpeed As System.Windows.Forms.HScrollBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboVoices As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmdBackColor As System.Windows.Forms.Button
    Friend WithEvents cmdForeColor As System.Windows.Forms.Button
    Friend WithEvents cmdFont As System.Windows.Forms.Button
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents pbBackColor As System.Windows.Forms.PictureBox
    Friend WithEvents pbForeColor As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents cmdResetDefaults As System.Windows.Forms.Button
    Friend WithEvents txtFont As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents rdoOpenBrowserInNewWindow As System.Windows.Forms.RadioButton
    Friend WithEvents rdoUseEmbeddedBrowser As System.Windows.Forms.RadioButton
    Friend WithEvents chkUseSearchHistory As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents SearchCommandFour As System.Windows.Forms.TextBox
    Friend WithEvents SearchNameFour As System.Windows.Forms.TextBox
    Friend WithEvents SearchCommandThree As System.Windows.Forms.TextBox
    Friend WithEvents SearchNameThree As System.Windows.Forms.TextBox
    Friend WithEvents SearchCommandTwo As System.Windows.Forms.TextBox
    Friend WithEvents SearchNameTwo As System.Windows.Forms.TextBox
    Friend WithEvents SearchCommandOne As System.Windows.Forms.TextBox
    Friend WithEvents SearchNameOne As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkAutoHideBrowser As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtIgnoreText As System.Windows.Forms.TextBox
    Friend WithEvents chkIgnoreTextLessThan As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpeakTextImmediately As System.Windows.Forms.CheckBox
    Friend WithEvents cmdIEOptions As System.Windows.Forms.Button
    Friend WithEvents chkMinimizeToTooltray As System.Windows.Forms.CheckBox
    Friend WithEvents chkStartWithWindows As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents lblBitrate As System.Windows.Forms.Label
    Friend WithEvents cboBitrates As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents grBitrate As GroupBox
    Friend WithEvents chkVBR As RadioButton
    Friend WithEvents chkCBR As RadioButton
    Friend WithEvents cmdExplanation As Button
    Friend WithEvents cmdSaveLameToYourSystem As Button
    Friend WithEvents cmdSearchOnlineForLame As Button
    Friend WithEvents lblIfLameIsOnYourSystem As Label
    Friend WithEvents cmdBrowseForLameEncoder As Button
    Friend WithEvents lblPathToLameEncoder As Label
    Friend WithEvents txtPathToLameEncoder As TextBox
    Friend WithEvents cboVBRQuality As System.Windows.Forms.ComboBox
    Friend WithEvents lblVBRQuality As System.Windows.Forms.Label
End Class
