' Backs the options dialog. Load copies the shared Setting values into the controls and reads the
' Windows Run key; FormClosed copies the controls back into the Settings, updates menu items on
' frmMain and calls SaveOptions. Font and color choices take effect on frmMain and
' frmSearchHistory at once, while the other choices only take effect when the form closes. For any
' format other than WAV, AudioFormatsDisplayControls and CheckForLameEncoder show either the
' bitrate controls or the controls for finding lame.exe, and Timer1 repeats that check so the
' dialog updates once the file appears. Reset Defaults calls SetDefaultSettings and refreshes the
' controls the way Load does.
Imports SpeechLib
Public Class frmOptions

    ''' <summary>
    ''' Runs in a fixed order: read the controls into the shared Settings, update frmMain's menus
    ''' from them, and call SaveOptions last, so it sees every value assigned above.
    ''' </summary>
    Private Sub frmOptions_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


        ' MP3 with no encoder, the case in which CheckForLameEncoder shows the explanation button,
        ' falls back to WAV. The button can't tell: it reads not visible while its tab is hidden.
        If cboFormat.Text <> "WAV" And My.Computer.FileSystem.FileExists(SettingPathToLameEncoder) = False _
        And My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\lame.exe") = False Then
            cboFormat.Text = "WAV"
        End If

        ' Stopped first so a pending tick cannot call CheckForLameEncoder against a form that is
        ' closing.
        Timer1.Enabled = False
        'backup search options
        SettingIgnoreText = chkIgnoreTextLessThan.Checked
        SettingIgnoreTextLessThan = txtIgnoreText.Text
        'backup voice options
        SettingVoice = cboVoices.SelectedIndex
        SettingVoiceSpeed = scrollSpeed.Value
        SettingVoiceVolume = scrollVolume.Value
        SettingSpeakTextImmediately = chkSpeakTextImmediately.Checked
        'backup search options
        SettingSearchName1 = SearchNameOne.Text
        SettingSearchConfig1 = SearchCommandOne.Text
        SettingSearchName2 = SearchNameTwo.Text
        SettingSearchConfig2 = SearchCommandTwo.Text
        SettingSearchName3 = SearchNameThree.Text
        SettingSearchConfig3 = SearchCommandThree.Text
        SettingSearchName4 = SearchNameFour.Text
        SettingSearchConfig4 = SearchCommandFour.Text
        SettingUseSearchHistory = chkUseSearchHistory.Checked
        SettingUseEmbeddedBrowser = rdoUseEmbeddedBrowser.Checked
        SettingOpenBrowserInNewWindow = rdoOpenBrowserInNewWindow.Checked
        ' The font and both colors are read back from the txtFont preview rather than from the
        ' dialogs, because ChangeForeColor, ChangeBackColor and cmdFont_Click update only the
        ' preview and the live text boxes, not the Settings.
        SettingFont = txtFont.Font
        SettingFontColor = txtFont.ForeColor
        SettingBackgroundColor = txtFont.BackColor

        'make changes to register search name and use search history

        frmMain.SearchOneToolStripMenuItem.Text = SearchNameOne.Text
        ' Each search provider has two menu items on frmMain, one plain and one with the suffix 1.
        ' Both get the same name, and the check marks below are mirrored between them.
        frmMain.SearchTwoToolStripMenuItem.Text = SearchNameTwo.Text
        frmMain.SearchThreeToolStripMenuItem.Text = SearchNameThree.Text
        frmMain.SearchFourToolStripMenuItem.Text = SearchNameFour.Text
        frmMain.SearchOneToolStripMenuItem1.Text = SearchNameOne.Text
        frmMain.SearchTwoToolStripMenuItem1.Text = SearchNameTwo.Text
        frmMain.SearchThreeToolStripMenuItem1.Text = SearchNameThree.Text
        frmMain.SearchFourToolStripMenuItem1.Text = SearchNameFour.Text

        If SettingUseSearchHistory = True Then
            frmMain.SearchHistoryToolStripMenuItem.Visible = True
        Else
            frmMain.SearchHistoryToolStripMenuItem.Visible = False
        End If


        ' Opening results in a new window hides the Browser menu item; otherwise it is shown.
        If SettingOpenBrowserInNewWindow = True Then
            frmMain.BrowserToolStripMenuItem.Visible = False
        Else
            frmMain.BrowserToolStripMenuItem.Visible = True
        End If

        ' Turning history off also empties the stored history string, so switching it back on
        ' starts from nothing.
        If SettingUseSearchHistory = False Then
            SearchHistory = ""
        End If

        ' Radio buttons 1 to 4 map to providers 1 to 4, and exactly one plain menu item gets
        ' checked. If no radio button is checked, the provider and the menu checks stay as they
        ' were, and the mirroring below still copies them.
        If RadioButton1.Checked = True Then
            SettingDefaultSearchProvider = 1
            frmMain.SearchOneToolStripMenuItem.Checked = True
            frmMain.SearchTwoToolStripMenuItem.Checked = False
            frmMain.SearchThreeToolStripMenuItem.Checked = False
            frmMain.SearchFourToolStripMenuItem.Checked = False
        ElseIf RadioButton2.Checked = True Then
            SettingDefaultSearchProvider = 2
            frmMain.SearchOneToolStripMenuItem.Checked = False
            frmMain.SearchTwoToolStripMenuItem.Checked = True
            frmMain.SearchThreeToolStripMenuItem.Checked = False
            frmMain.SearchFourToolStripMenuItem.Checked = False
        ElseIf RadioButton3.Checked = True Then
            SettingDefaultSearchProvider = 3
            frmMain.SearchOneToolStripMenuItem.Checked = False
            frmMain.SearchTwoToolStripMenuItem.Checked = False
            frmMain.SearchThreeToolStripMenuItem.Checked = True
            frmMain.SearchFourToolStripMenuItem.Checked = False
        ElseIf RadioButton4.Checked = True Then
            SettingDefaultSearchProvider = 4
            frmMain.SearchOneToolStripMenuItem.Checked = False
            frmMain.SearchTwoToolStripMenuItem.Checked = False
            frmMain.SearchThreeToolStripMenuItem.Checked = False
            frmMain.SearchFourToolStripMenuItem.Checked = True
        End If
        frmMain.SearchOneToolStripMenuItem1.Checked = frmMain.SearchOneToolStripMenuItem.Checked
        frmMain.SearchTwoToolStripMenuItem1.Checked = frmMain.SearchTwoToolStripMenuItem.Checked
        frmMain.SearchThreeToolStripMenuItem1.Checked = frmMain.SearchThreeToolStripMenuItem.Checked
        frmMain.SearchFourToolStripMenuItem1.Checked = frmMain.SearchFourToolStripMenuItem.Checked

        ' save settings for the audio format
        SettingAudioFormat = cboFormat.Text
        SettingBitrate = cboBitrates.Text
        SettingVBR = chkVBR.Checked
        SettingVBRQuality = cboVBRQuality.SelectedIndex
        SettingHideBrowser = chkAutoHideBrowser.Checked
        SettingMinimizeToTooltray = chkMinimizeToTooltray.Checked

        ' The menu caption follows the chosen format. For example, "MP3" gives "Save To MP3".
        frmMain.SaveToWAVFileToolStripMenuItem.Text = "Save To " & SettingAudioFormat

        SaveOptions()
    End Sub

    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SettingVoice is an index into this list, so it depends on the order in which the speech
        ' engine returns its installed voices.
        Dim myVoice As SpVoice
        Dim myVoices As ISpeechObjectTokens
        Dim VoiceArray As ArrayList
        Dim startwithwindows As Object
        Dim RunKey As Microsoft.Win32.RegistryKey

        myVoice = New SpVoice
        myVoices = myVoice.GetVoices()
        VoiceArray = New ArrayList
        For i As Integer = 0 To myVoices.Count - 1
            VoiceArray.Add(myVoices.Item(i).GetDescription())
        Next i

        ' The data source is bound before SelectedIndex is set further down, because the index
        ' needs the list to be present.
        cboVoices.DataSource = VoiceArray

        'reset backup options 
        pbForeColor.BackColor = SettingFontColor
        pbBackColor.BackColor = SettingBackgroundColor
        txtFont.BackColor = SettingBackgroundColor
        txtFont.ForeColor = SettingFontColor

        ' The name, size and style are copied, so a bold or italic font stays as it is.
        SettingFont = New Font(frmMain.TextBox1.Font.Name, frmMain.TextBox1.Font.Size, frmMain.TextBox1.Font.Style)

        txtFont.Font = SettingFont
        'reset voice options
        cboVoices.SelectedIndex = SettingVoice
        scrollSpeed.Value = SettingVoiceSpeed
        scrollVolume.Value = SettingVoiceVolume
        chkSpeakTextImmediately.Checked = SettingSpeakTextImmediately
        'reset search options
        chkIgnoreTextLessThan.Checked = SettingIgnoreText
        txtIgnoreText.Text = SettingIgnoreTextLessThan
        SearchNameOne.Text = SettingSearchName1
        SearchCommandOne.Text = SettingSearchConfig1
        SearchNameTwo.Text = SettingSearchName2
        SearchCommandTwo.Text = SettingSearchConfig2
        SearchNameThree.Text = SettingSearchName3
        SearchCommandThree.Text = SettingSearchConfig3
        SearchNameFour.Text = SettingSearchName4
        SearchCommandFour.Text = SettingSearchConfig4
        chkUseSearchHistory.Checked = SettingUseSearchHistory
        rdoUseEmbeddedBrowser.Checked = SettingUseEmbeddedBrowser
        rdoOpenBrowserInNewWindow.Checked = SettingOpenBrowserInNewWindow

        FontDialog1.Font = SettingFont
        txtFont.Font = SettingFont

        pbForeColor.BackColor = SettingFontColor
        pbBackColor.BackColor = SettingBackgroundColor
        'save backup default provider
        Select Case SettingDefaultSearchProvider
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton2.Checked = True
            Case 3
                RadioButton3.Checked = True
            Case 4
                RadioButton4.Checked = True

        End Select

        ' Str puts a leading space before a non-negative number. For example, a speed of 5 gives
        ' "Speed = 5", and -3 gives "Speed =-3".
        Label2.Text = "Speed =" & Str(scrollSpeed.Value)
        Label3.Text = "Volume =" & Str(scrollVolume.Value)

        chkAutoHideBrowser.Checked = SettingHideBrowser
        chkMinimizeToTooltray.Checked = SettingMinimizeToTooltray

        ' The start-with-Windows box reflects whether the OsmosisTTS value exists under the
        ' current user's Run key, not a stored Setting.
        RunKey = My.Computer.Registry.CurrentUser.OpenSubKey _
        ("Software\Microsoft\Windows\CurrentVersion\Run", True)
        startwithwindows = RunKey.GetValue("OsmosisTTS")
        RunKey.Close()

        If startwithwindows Is Nothing Then
            chkStartWithWindows.Checked = False
        Else
            chkStartWithWindows.Checked = True
        End If

        'populate the options for the audio format
        cboFormat.Text = SettingAudioFormat
        txtPathToLameEncoder.Text = SettingPathToLameEncoder
        cboBitrates.Text = SettingBitrate

        ' Only the stored encoder path is tested here. If it is missing, WAV is shown even when
        ' lame.exe sits in the application folder, which CheckForLameEncoder would otherwise
        ' accept.
        If My.Computer.FileSystem.FileExists(SettingPathToLameEncoder) = False Then
            cboFormat.Text = "WAV"
        End If
        cboVBRQuality.SelectedIndex = SettingVBRQuality
        ' SettingVBR decides which of the two bitrate-mode boxes starts checked.
        If SettingVBR Then
            chkVBR.Checked = True
        Else
            chkCBR.Checked = True
        End If

        ' Called last, so that control visibility reflects the format and encoder state set above.
        Call AudioFormatsDisplayControls()


    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub


    Private Sub cmdFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFont.Click

        ' The dialog opens on the main text box's current font. The choice is applied straight
        ' away to the main text box, the preview and the search history text box.
        FontDialog1.Font = frmMain.TextBox1.Font
        If FontDialog1.ShowDialog() <> DialogResult.Cancel Then

            frmMain.TextBox1.Font = FontDialog1.Font
            txtFont.Font = FontDialog1.Font
            frmSearchHistory.TextBox1.Font = FontDialog1.Font

            SettingFont = FontDialog1.Font
            ' The size and name are also stored separately, next to the Font object itself.
            SettingFontSize = FontDialog1.Font.Size
            SettingFontName = FontDialog1.Font.Name

        End If
    End Sub


    Private Sub cmdForeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForeColor.Click
        Call ChangeForeColor()
    End Sub

    Private Sub cmdBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackColor.Click
        Call ChangeBackColor()
    End Sub

    Private Sub pbForeColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbForeColor.Click
        Call ChangeForeColor()
    End Sub

    Private Sub pbBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbBackColor.Click
        Call ChangeBackColor()
    End Sub

    ''' <summary>
    ''' The dialog starts from the main text box's current color. On OK the color is applied to the
    ''' main text box, the swatch, the preview and the search history text box. SettingFontColor is
    ''' only updated when the form closes, from the preview.
    ''' </summary>
    Private Sub ChangeForeColor()
        ColorDialog1.Color = frmMain.TextBox1.ForeColor
        If ColorDialog1.ShowDialog <> DialogResult.Cancel Then
            frmMain.TextBox1.ForeColor = ColorDialog1.Color
            pbForeColor.BackColor = ColorDialog1.Color
            txtFont.ForeColor = ColorDialog1.Color
            frmSearchHistory.TextBox1.ForeColor = ColorDialog1.Color

        End If
    End Sub

    ''' <summary>
    ''' Works like ChangeForeColor but for the background. FormClosed saves the color from
    ''' txtFont.BackColor.
    ''' </summary>
    Private Sub ChangeBackColor()

        ColorDialog1.Color = frmMain.TextBox1.BackColor
        If ColorDialog1.ShowDialog <> DialogResult.Cancel Then
            frmMain.TextBox1.BackColor = ColorDialog1.Color
            pbBackColor.BackColor = ColorDialog1.Color
            txtFont.BackColor = ColorDialog1.Color
            frmSearchHistory.TextBox1.BackColor = ColorDialog1.Color

        End If
    End Sub

    ''' <summary>
    ''' The new rate is pushed to the live Voice only while something is being spoken. Otherwise it
    ''' takes effect through SettingVoiceSpeed after the form closes. Both branches refresh the
    ''' label.
    ''' </summary>
    Private Sub scrollSpeed_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles scrollSpeed.Scroll
        If SpeakingStatus = SpeakingStatusEnum.Speaking Then
            Voice.Rate = scrollSpeed.Value
            Label2.Text = "Speed =" & Str(scrollSpeed.Value)
        Else
            Label2.Text = "Speed =" & Str(scrollSpeed.Value)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the speed bar: the live Voice volume changes only while speaking.
    ''' </summary>
    Private Sub scrollVolume_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles scrollVolume.Scroll
        If SpeakingStatus = SpeakingStatusEnum.Speaking Then
            Voice.Volume = scrollVolume.Value
            Label3.Text = "Volume =" & Str(scrollVolume.Value)
        Else
            Label3.Text = "Volume =" & Str(scrollVolume.Value)
        End If

    End Sub

    ''' <summary>
    ''' The preview box cannot keep focus: it is disabled, focus moves to the font button, and then
    ''' it is re-enabled so it keeps showing the chosen colors.
    ''' </summary>
    Private Sub txtFont_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFont.GotFocus
        txtFont.Enabled = False
        cmdFont.Focus()
        txtFont.Enabled = True

    End Sub

    ''' <summary>
    ''' Resets the shared Settings with SetDefaultSettings, then reloads every control from them in
    ''' the same way as Load. The registry is not touched, so the start-with-Windows box ends up
    ''' showing the Run key's real state.
    ''' </summary>
    Private Sub cmdResetDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResetDefaults.Click

        Dim startwithwindows As Object
        Dim RunKey As Microsoft.Win32.RegistryKey

        SetDefaultSettings()
        chkStartWithWindows.Checked = False

        'reset backup options 
        pbForeColor.BackColor = SettingFontColor
        pbBackColor.BackColor = SettingBackgroundColor
        txtFont.BackColor = SettingBackgroundColor
        txtFont.ForeColor = SettingFontColor

        ' Only the name and size are copied here, unlike in Load, so the preview falls back to the
        ' regular style.
        SettingFont = New Font(frmMain.TextBox1.Font.Name, frmMain.TextBox1.Font.Size)

        txtFont.Font = SettingFont
        'reset voice options
        cboVoices.SelectedIndex = SettingVoice
        scrollSpeed.Value = SettingVoiceSpeed
        scrollVolume.Value = SettingVoiceVolume
        chkSpeakTextImmediately.Checked = SettingSpeakTextImmediately
        'reset search options
        chkIgnoreTextLessThan.Checked = SettingIgnoreText
        txtIgnoreText.Text = SettingIgnoreTextLessThan
        SearchNameOne.Text = SettingSearchName1
        SearchCommandOne.Text = SettingSearchConfig1
        SearchNameTwo.Text = SettingSearchName2
        SearchCommandTwo.Text = SettingSearchConfig2
        SearchNameThree.Text = SettingSearchName3
        SearchCommandThree.Text = SettingSearchConfig3
        SearchNameFour.Text = SettingSearchName4
        SearchCommandFour.Text = SettingSearchConfig4
        chkUseSearchHistory.Checked = SettingUseSearchHistory
        rdoUseEmbeddedBrowser.Checked = SettingUseEmbeddedBrowser
        rdoOpenBrowserInNewWindow.Checked = SettingOpenBrowserInNewWindow

        FontDialog1.Font = SettingFont
        txtFont.Font = SettingFont

        pbForeColor.BackColor = SettingFontColor
        pbBackColor.BackColor = SettingBackgroundColor
        'save backup default provider
        Select Case SettingDefaultSearchProvider
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton2.Checked = True
            Case 3
                RadioButton3.Checked = True
            Case 4
                RadioButton4.Checked = True

        End Select

        Label2.Text = "Speed =" & Str(scrollSpeed.Value)
        Label3.Text = "Volume =" & Str(scrollVolume.Value)

        chkAutoHideBrowser.Checked = SettingHideBrowser
        chkMinimizeToTooltray.Checked = SettingMinimizeToTooltray

        RunKey = My.Computer.Registry.CurrentUser.OpenSubKey _
        ("Software\Microsoft\Windows\CurrentVersion\Run", True)
        startwithwindows = RunKey.GetValue("OsmosisTTS")
        RunKey.Close()

        If startwithwindows Is Nothing Then
            chkStartWithWindows.Checked = False
        Else
            chkStartWithWindows.Checked = True
        End If

        'populate the options for the audio format
        cboFormat.Text = SettingAudioFormat
        txtPathToLameEncoder.Text = SettingPathToLameEncoder
        cboBitrates.Text = SettingBitrate
        ' After a reset, constant bitrate is selected whatever SettingVBR now holds.
        chkCBR.Checked = True
        cboVBRQuality.SelectedIndex = SettingVBRQuality
        Call AudioFormatsDisplayControls()

    End Sub


    Private Sub rdoUseEmbeddedBrowser_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoUseEmbeddedBrowser.CheckedChanged

        If rdoUseEmbeddedBrowser.Checked = True Then
            chkAutoHideBrowser.Enabled = True
        Else
            chkAutoHideBrowser.Enabled = False
        End If

    End Sub

    Private Sub chkIgnoreTextLessThan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIgnoreTextLessThan.CheckedChanged
        txtIgnoreText.Enabled = chkIgnoreTextLessThan.Checked
    End Sub

    ''' <summary>
    ''' Clicking the label toggles the checkbox. The checkbox's CheckedChanged handler then leaves
    ''' the text box enabled exactly when the box ends up checked.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        If chkIgnoreTextLessThan.Checked Then
            txtIgnoreText.Enabled = True
            chkIgnoreTextLessThan.Checked = False
        Else
            txtIgnoreText.Enabled = False
            chkIgnoreTextLessThan.Checked = True
        End If
    End Sub

    Private Sub cmdIEOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIEOptions.Click
        ' Opens the Windows Internet Options control panel on its first tab (index 0).
        Call Shell("rundll32.exe shell32.dll,Control_RunDLL inetcpl.cpl,,0", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Handled on Click rather than CheckedChanged, so the code in Load and Reset that sets Checked
    ''' does not write to the registry. By the time Click fires, Checked already holds the new
    ''' state.
    ''' </summary>
    Private Sub chkStartWithWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStartWithWindows.Click
        If chkStartWithWindows.Checked = True Then
            'add to registry to start with windows
            Const sValueName As String = "OsmosisTTS"
            ' Registers the current executable under the OsmosisTTS value, so Windows starts it
            ' when this user logs on.
            Dim sValue As String = Application.ExecutablePath
            Dim RegKey As Microsoft.Win32.RegistryKey

            'Location of the key 
            RegKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)

            'See if the value exists, if not, create it
            If RegKey.GetValue(sValueName) = Nothing Then
                RegKey.SetValue(sValueName, sValue, Microsoft.Win32.RegistryValueKind.String)
            End If
            RegKey.Close()

        Else
            'remove from registry
            Dim key As Microsoft.Win32.RegistryKey
            Dim k_path As String = "Software\Microsoft\Windows\CurrentVersion\Run"
            key = My.Computer.Registry.CurrentUser.OpenSubKey(k_path, True)

            If Not key Is Nothing Then
                key.DeleteValue("OsmosisTTS")
                key.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Accepts the encoder if either the given path or lame.exe in the application folder exists,
    ''' and the application folder copy wins by overwriting SettingPathToLameEncoder. When found, it
    ''' shows the bitrate controls, hides the locate controls and stops Timer1. When not found, it
    ''' shows the locate and help controls, colors the path box red and starts Timer1.
    ''' </summary>
    Public Sub CheckForLameEncoder(ByVal PathToLameEncoder As String)
        If My.Computer.FileSystem.FileExists(PathToLameEncoder) = True _
        Or My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\lame.exe") = True Then
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\lame.exe") = True Then
                SettingPathToLameEncoder = My.Application.Info.DirectoryPath & "\lame.exe"
            End If

            lblBitrate.Visible = True
            cboBitrates.Visible = True
            lblPathToLameEncoder.Visible = False
            txtPathToLameEncoder.Visible = False
            cmdBrowseForLameEncoder.Visible = False
            lblIfLameIsOnYourSystem.Visible = False
            cmdSearchOnlineForLame.Visible = False
            cmdSaveLameToYourSystem.Visible = False
            Timer1.Enabled = False
            cmdExplanation.Visible = False
            grBitrate.Visible = True
            chkCBR.Visible = True
            chkVBR.Visible = True
            ' Chooses between the bitrate list and the VBR quality list according to chkVBR.
            Call DisplayBitrateOptions()
        Else
            cmdExplanation.Visible = True
            Timer1.Enabled = True
            cmdSearchOnlineForLame.Visible = True
            cmdSaveLameToYourSystem.Visible = True
            lblBitrate.Visible = False
            cboBitrates.Visible = False
            lblPathToLameEncoder.Visible = True
            txtPathToLameEncoder.Visible = True
            cmdBrowseForLameEncoder.Visible = True
            lblIfLameIsOnYourSystem.Visible = True
            txtPathToLameEncoder.BackColor = Color.Red
        End If
    End Sub

    Private Sub cboFormat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFormat.SelectedIndexChanged

        Call AudioFormatsDisplayControls()

    End Sub

    ''' <summary>
    ''' WAV needs no encoder, so every MP3 control is hidden and Timer1 stops. For any other format,
    ''' the bitrate group is hidden first and CheckForLameEncoder then decides what to show.
    ''' </summary>
    Private Sub AudioFormatsDisplayControls()

        If cboFormat.Text = "WAV" Then
            lblBitrate.Visible = False
            cboBitrates.Visible = False
            lblPathToLameEncoder.Visible = False
            txtPathToLameEncoder.Visible = False
            cmdBrowseForLameEncoder.Visible = False
            cmdExplanation.Visible = False
            cmdSearchOnlineForLame.Visible = False
            cmdSaveLameToYourSystem.Visible = False
            lblIfLameIsOnYourSystem.Visible = False
            grBitrate.Visible = False
            chkCBR.Visible = False
            chkVBR.Visible = False
            lblVBRQuality.Visible = False
            cboVBRQuality.Visible = False
            Timer1.Enabled = False
        Else
            grBitrate.Visible = False
            chkCBR.Visible = False
            chkVBR.Visible = False
            cmdBrowseForLameEncoder.Visible = True
            lblPathToLameEncoder.Visible = True
            txtPathToLameEncoder.Visible = True
            Call CheckForLameEncoder(SettingPathToLameEncoder)
            ' The timer is switched on after the check whatever its outcome, so the check repeats
            ' on every tick while a format other than WAV is selected.
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' This polling lets the dialog notice lame.exe as soon as it is copied into place.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Call CheckForLameEncoder(SettingPathToLameEncoder)
    End Sub

    Private Sub chkCBR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCBR.Click
        DisplayBitrateOptions()
    End Sub

    Private Sub cmdExplanation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExplanation.Click
        Explanation.Show()

    End Sub

    ''' <summary>
    ''' FileName is cleared first, so cancelling leaves it empty and changes nothing. A chosen file
    ''' is stored and then checked through CheckForLameEncoder.
    ''' </summary>
    Private Sub cmdBrowseForLameEncoder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseForLameEncoder.Click
        OpenFileDialog1.Title = "Find and Select LAME.EXE"
        OpenFileDialog1.FileName = ""
        ' The first filter entry matches only files named exactly lame.exe.
        OpenFileDialog1.Filter = "Lame Executible (lame.exe)|lame.exe|All Files (*.*)|*.*"
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName <> "" Then
            SettingPathToLameEncoder = OpenFileDialog1.FileName
            CheckForLameEncoder(SettingPathToLameEncoder)
        End If
    End Sub

    Private Sub cmdSearchOnlineForLame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearchOnlineForLame.Click
        ' Opens a web search for the encoder in the default browser.
        System.Diagnostics.Process.Start("https://www.google.com/search?q=download+lame.exe")
    End Sub

    Private Sub cmdSaveLameToYourSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveLameToYourSystem.Click
        ' Opens the application folder in Explorer. CheckForLameEncoder looks there for lame.exe,
        ' and Timer1 picks up a copy placed there.
        System.Diagnostics.Process.Start("explorer.exe", My.Application.Info.DirectoryPath)
    End Sub

    ''' <summary>
    ''' Variable bitrate shows the quality list and hides the fixed bitrate list; otherwise the
    ''' reverse.
    ''' </summary>
    Private Sub DisplayBitrateOptions()
        If chkVBR.Checked = True Then
            cboBitrates.Visible = False
            lblBitrate.Visible = False
            lblVBRQuality.Visible = True
            cboVBRQuality.Visible = True
        Else
            cboBitrates.Visible = True
            lblBitrate.Visible = True
            lblVBRQuality.Visible = False
            cboVBRQuality.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Both mode boxes refresh the lists on Click, so the display follows the user's choice.
    ''' </summary>
    Private Sub chkVBR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVBR.Click
        DisplayBitrateOptions()
    End Sub

    Private Sub chkCBR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCBR.CheckedChanged

    End Sub
End Class
