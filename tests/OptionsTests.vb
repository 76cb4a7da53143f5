Imports System.Reflection

''' <summary>
''' Drives the options window. Settings are put in the shared Setting globals before it opens,
''' checked in its controls, changed through those controls, and checked again after Close in the
''' reader's menus, in the globals and, through Stored or LoadSettings, in the registry. The reset
''' button, the colour chooser, the MP3 encoder controls and the Run entry each have a test of their
''' own.
''' </summary>
Public Class OptionsTests
    ''' <summary>
    ''' Takes the default instance from My.Forms, the one the reader's Options menu opens with
    ''' ShowDialog, and shows it modelessly so the test goes on while it is open.
    ''' </summary>
    Private Shared Function OpenOptions() As Osmosis.frmOptions
        Dim Options As Osmosis.frmOptions = Osmosis.My.MyProject.Forms.frmOptions
        Options.Show()
        Return Options
    End Function

    ''' <summary>
    ''' A check box's Click, as the user's click raises it after Checked has changed.
    ''' </summary>
    Private Shared Sub ClickCheckBox(ByVal Box As CheckBox)
        ' OnClick is protected, so it is reached by reflection; Invoke calls it virtually, so the
        ' check box's own override runs, as for a real click.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub LoadShowsTheSettingsAndClosingStoresTheChanges()
        Ui.Run(Sub()
                   Dim Reader As Osmosis.frmMain = StartReader()
                   SettingVoiceSpeed = 3
                   SettingVoiceVolume = 40
                   SettingIgnoreText = True
                   SettingIgnoreTextLessThan = 25
                   SettingSearchName1 = "First"
                   SettingDefaultSearchProvider = 2
                   SettingAudioFormat = "WAV"
                   ' The settings are set before OpenOptions so that the window's Load reads them
                   ' into its controls: provider 2 shows as RadioButton2, and speed 3 as both the
                   ' scroll value and the label.
                   Dim Options As Osmosis.frmOptions = OpenOptions()
                   Assert.True(Options.cboVoices.Items.Count > 0)
                   Assert.Equal(SettingVoice, Options.cboVoices.SelectedIndex)
                   Assert.Equal(3, Options.scrollSpeed.Value)
                   Assert.Equal("Speed = 3", Options.Label2.Text)
                   Assert.Equal(40, Options.scrollVolume.Value)
                   Assert.Equal("25", Options.txtIgnoreText.Text)
                   Assert.Equal("First", Options.SearchNameOne.Text)
                   Assert.True(Options.RadioButton2.Checked)
                   Assert.Equal("WAV", Options.cboFormat.Text)

                   ' These changes go into the controls only; the asserts after Close show that
                   ' closing copies them into the reader's menus, where RadioButton4 checks the
                   ' fourth provider item and opening the browser in a new window hides the
                   ' Browser item.
                   Options.scrollSpeed.Value = -4
                   Options.chkIgnoreTextLessThan.Checked = False
                   Options.SearchNameThree.Text = "Third"
                   Options.RadioButton4.Checked = True
                   Options.chkUseSearchHistory.Checked = True
                   Options.rdoOpenBrowserInNewWindow.Checked = True
                   Options.chkMinimizeToTooltray.Checked = True
                   Options.Close()
                   Assert.Equal("Third", Reader.SearchThreeToolStripMenuItem.Text)
                   Assert.True(Reader.SearchFourToolStripMenuItem.Checked)
                   Assert.True(Reader.SearchHistoryToolStripMenuItem.Visible)
                   Assert.False(Reader.BrowserToolStripMenuItem.Visible)

                   ' Overwriting the globals before LoadSettings proves the values come back from
                   ' the registry that Close wrote, not from memory: the speed comes back as -4
                   ' and the provider as 4.
                   SettingVoiceSpeed = 0
                   SettingIgnoreText = True
                   SettingSearchName3 = ""
                   SettingDefaultSearchProvider = 1
                   SettingOpenBrowserInNewWindow = False
                   SettingMinimizeToTooltray = False
                   LoadSettings()
                   Assert.Equal(-4, SettingVoiceSpeed)
                   Assert.False(SettingIgnoreText)
                   Assert.Equal("Third", SettingSearchName3)
                   Assert.Equal(4, SettingDefaultSearchProvider)
                   Assert.True(SettingOpenBrowserInNewWindow)
                   Assert.True(SettingMinimizeToTooltray)
               End Sub)
    End Sub

    <Fact>
    Public Sub ColourChosenIsAppliedAtOnceToTheTextAndTheHistory()
        Ui.Run(Sub()
                   Dim Reader As Osmosis.frmMain = StartReader()
                   Dim Options As Osmosis.frmOptions = OpenOptions()
                   ' PerformClick on a button does nothing while the button cannot be selected,
                   ' and a button on a tab page that is not showing cannot be, so the right tab is
                   ' chosen first; the same holds for TabPage4 and TabPage6 below, where Visible
                   ' also reads False for controls on a hidden page.
                   Options.TabControl1.SelectedTab = Options.TabPage3
                   ' AnswerDialog gets the reader, the title Color and the step that puts Lime in
                   ' ColorDialog1, and it is set up before the click opens the dialog.
                   AnswerDialog(Reader, "Color", Sub() Options.ColorDialog1.Color = Color.Lime)
                   Options.cmdForeColor.PerformClick()
                   ' Colours are compared through ToArgb because Color equality also compares
                   ' names, and a colour read back need not be the named Lime.
                   Assert.Equal(Color.Lime.ToArgb, Reader.TextBox1.ForeColor.ToArgb)
                   ' The history window takes the colour as well, although this test never shows
                   ' it.
                   Assert.Equal(Color.Lime.ToArgb, Osmosis.My.MyProject.Forms.frmSearchHistory.TextBox1.ForeColor.ToArgb)
                   Assert.Equal(Color.Lime.ToArgb, Options.pbForeColor.BackColor.ToArgb)
                   Options.Close()
                   ' After Close the stored colour reads back equal to Lime's ARGB value.
                   Assert.Equal(Color.Lime.ToArgb, Stored("SettingFontColor"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ResetRestoresTheDefaults()
        Ui.Run(Sub()
                   StartReader()
                   Dim Options As Osmosis.frmOptions = OpenOptions()
                   Options.scrollVolume.Value = 30
                   Options.SearchNameOne.Text = "Changed"
                   Options.RadioButton3.Checked = True
                   Options.TabControl1.SelectedTab = Options.TabPage4
                   ' The reset writes the defaults to the registry at once: the volume reads back
                   ' as "100" before Close, while the search name is checked only after Close.
                   Options.cmdResetDefaults.PerformClick()
                   Assert.Equal(100, Options.scrollVolume.Value)
                   Assert.Equal("Wiktionary", Options.SearchNameOne.Text)
                   Assert.True(Options.RadioButton1.Checked)
                   Assert.True(Options.chkAutoHideBrowser.Checked)
                   Assert.Equal("100", Stored("SettingVoiceVolume"))
                   Options.Close()
                   Assert.Equal("Wiktionary", Stored("SettingSearchName1"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Mp3WithoutTheEncoderOffersItsDownloadAndIsStoredAsWav()
        ' With lame.exe gone from the program folder and SettingPathToLameEncoder pointing into a
        ' missing folder, choosing MP3 finds no encoder.
        File.Delete(Path.Combine(ProgramFolder, "lame.exe"))
        Ui.Run(Sub()
                   StartReader()
                   SettingPathToLameEncoder = Path.Combine(ProgramFolder, "missing", "lame.exe")
                   Dim Options As Osmosis.frmOptions = OpenOptions()
                   Options.TabControl1.SelectedTab = Options.TabPage6
                   ' Choosing MP3 without an encoder shows the explanation, online search and
                   ' browse buttons in place of the bitrate list.
                   Options.cboFormat.Text = "MP3"
                   Assert.True(Options.cmdExplanation.Visible)
                   Assert.True(Options.cmdSearchOnlineForLame.Visible)
                   Assert.True(Options.cmdBrowseForLameEncoder.Visible)
                   Assert.False(Options.cboBitrates.Visible)

                   Options.cmdExplanation.PerformClick()
                   Dim Explanation As Osmosis.Explanation = Osmosis.My.MyProject.Forms.Explanation
                   Assert.True(Explanation.Visible)
                   Assert.Contains("lame.exe", Explanation.Label1.Text)
                   Explanation.Close()
                   ' Closing with MP3 chosen but no encoder stores WAV, both in memory and in the
                   ' registry.
                   Options.Close()
                   Assert.Equal("WAV", SettingAudioFormat)
                   Assert.Equal("WAV", Stored("SettingAudioFormat"))
               End Sub)
    End Sub

    <Fact>
    Public Sub EncoderInTheProgramFolderShowsTheBitrateOrTheVbrQuality()
        ' The copy in the program folder is deleted in Finally, so a later test that expects no
        ' encoder there finds none, even when an assert here fails.
        File.Copy(LameStandIn, Path.Combine(ProgramFolder, "lame.exe"), True)
        Try
            Ui.Run(Sub()
                       StartReader()
                       SettingAudioFormat = "MP3"
                       SettingVBR = False
                       SettingPathToLameEncoder = Path.Combine(ProgramFolder, "lame.exe")
                       Dim Options As Osmosis.frmOptions = OpenOptions()
                       Options.TabControl1.SelectedTab = Options.TabPage6
                       Assert.Equal("MP3", Options.cboFormat.Text)
                       Assert.True(Options.cboBitrates.Visible)
                       Assert.False(Options.cboVBRQuality.Visible)
                       Assert.False(Options.cmdExplanation.Visible)

                       ' VBR swaps the bitrate list for the VBR quality list; Close then stores
                       ' SettingVBR as "True" and keeps MP3 as the format.
                       Options.chkVBR.PerformClick()
                       Assert.True(Options.cboVBRQuality.Visible)
                       Assert.False(Options.cboBitrates.Visible)
                       Options.Close()
                       Assert.Equal("True", Stored("SettingVBR"))
                       Assert.Equal("MP3", Stored("SettingAudioFormat"))
                   End Sub)
        Finally
            File.Delete(Path.Combine(ProgramFolder, "lame.exe"))
        End Try
    End Sub

    <Fact>
    Public Sub StartWithWindowsWritesAndRemovesTheRunEntry()
        Ui.Run(Sub()
                   StartReader()
                   Dim Options As Osmosis.frmOptions = OpenOptions()
                   ' Each ClickCheckBox flips the box and raises Click: the first click writes the
                   ' executable's path under OsmosisTTS in the current user's Run key, and the
                   ' second deletes it, after which Registry.GetValue returns Nothing for the
                   ' missing value.
                   Dim Run As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run"
                   ClickCheckBox(Options.chkStartWithWindows)
                   Assert.Equal(Application.ExecutablePath, Microsoft.Win32.Registry.GetValue(Run, "OsmosisTTS", Nothing))
                   ClickCheckBox(Options.chkStartWithWindows)
                   Assert.Null(Microsoft.Win32.Registry.GetValue(Run, "OsmosisTTS", Nothing))
                   Options.Close()
               End Sub)
    End Sub
End Class
