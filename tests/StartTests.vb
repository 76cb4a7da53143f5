''' <summary>
''' Starts the reader on the shared UI thread and checks it end to end: settings written to the
''' registry on a first start and read back on a later one, text saved as a WAV file through the
''' helper program, hiding to the tray, and the help window. Each test begins with StartReader, and
''' the setting variables are shared module state that the program reads.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub FirstStartStoresTheDefaultsAndLaterStartsLoadTheStoredSettings()
        Ui.Run(Sub()
                   ' False keeps a missing key from throwing; with no stored key the start must
                   ' take the first-start path and store the defaults.
                   Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\OsmosisTTS", False)
                   Dim Reader As Osmosis.frmMain = StartReader()
                   Assert.Equal("0", Stored("SettingVoice"))
                   Assert.Equal("Wiktionary", Stored("SettingSearchName1"))
                   Assert.Equal("Save To WAV", Reader.SaveToWAVFileToolStripMenuItem.Text)
                   Assert.True(Reader.SplitContainer1.Panel2Collapsed)
                   Assert.Equal("Osmosis TTS 1.0.1.0", Reader.Text)

                   SettingSearchName2 = "My Dictionary"
                   ' Provider 2 should check the second search item and uncheck the first, as
                   ' asserted below.
                   SettingDefaultSearchProvider = 2
                   SettingUseSearchHistory = True
                   SettingFontColor = Color.Red
                   SettingAudioFormat = "MP3"
                   SettingHideBrowser = False
                   Module1.SaveOptions()
                   ' Clearing these after saving means the second start can only show them by
                   ' reading the registry.
                   SettingSearchName2 = ""
                   SettingFontColor = Color.Black

                   Reader = StartReader()
                   Assert.Equal("My Dictionary", Reader.SearchTwoToolStripMenuItem.Text)
                   Assert.Equal("My Dictionary", Reader.SearchTwoToolStripMenuItem1.Text)
                   Assert.True(Reader.SearchTwoToolStripMenuItem1.Checked)
                   Assert.False(Reader.SearchOneToolStripMenuItem.Checked)
                   Assert.True(Reader.SearchHistoryToolStripMenuItem.Visible)
                   Assert.Equal(Color.Red.ToArgb, Reader.TextBox1.ForeColor.ToArgb)
                   Assert.Equal("Save To MP3", Reader.SaveToWAVFileToolStripMenuItem.Text)
                   Assert.False(Reader.SplitContainer1.Panel2Collapsed)
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveToHandsTheTextToTheHelperWhichSavesItAsWav()
        Dim Saved As String = Path.Combine(Path.GetTempPath(), "osmosis-save-to.wav")
        ' A file left by an earlier run would let the wait below pass at once.
        File.Delete(Saved)
        Ui.Run(Sub()
                   Dim Reader As Osmosis.frmMain = StartReader()
                   SettingAudioFormat = "WAV"
                   SettingVoiceSpeed = 0
                   Module1.SaveOptions()
                   ' The flush comes after SaveOptions and before the click, so the helper sees
                   ' the WAV format and speed just set.
                   WriteRegistryToDisk()
                   Reader.TextBox1.Text = "This text is saved as a wave file by the helper program."
                   Reader.SaveToWAVFileToolStripMenuItem.PerformClick()
                   Assert.Equal(Reader.TextBox1.Text, File.ReadAllText(Path.Combine(ProgramFolder, "temp.txt")))
               End Sub)
        ' This runs after Ui.Run returns, so the UI thread is free while xdotool waits up to 30
        ' seconds for the Save As window.
        AnswerSaveAs(Saved)
        Assert.True(SpinWait.SpinUntil(Function() File.Exists(Saved) AndAlso Not File.Exists(Path.Combine(ProgramFolder, "temp.txt")), 30000))
        ' The file can appear before the helper finishes writing it.
        Thread.Sleep(1000)
        Dim Wav() As Byte = File.ReadAllBytes(Saved)
        ' A WAV file has RIFF at byte 0 and WAVE at byte 8.
        Assert.Equal("RIFF", Text.Encoding.ASCII.GetString(Wav, 0, 4))
        Assert.Equal("WAVE", Text.Encoding.ASCII.GetString(Wav, 8, 4))
        ' Over 50000 bytes shows that speech was written, not just a header.
        Assert.True(Wav.Length > 50000)
    End Sub

    <Fact>
    Public Sub MinimisingHidesTheWindowInTheTrayWhenSet()
        Ui.Run(Sub()
                   Dim Reader As Osmosis.frmMain = StartReader()
                   SettingMinimizeToTooltray = True
                   Reader.WindowState = FormWindowState.Minimized
                   ' The form hides through the message loop, so WaitFor pumps it for up to 5
                   ' seconds.
                   Assert.True(WaitFor(Function() Not Reader.Visible, 5))
                   Assert.True(Reader.NotifyIcon1.Visible)
                   ' The setting is shared, so later tests would otherwise start with it on.
                   SettingMinimizeToTooltray = False
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpShowsTheHelpText()
        Ui.Run(Sub()
                   StartReader().HelpToolStripMenuItem.PerformClick()
                   Dim Help As Osmosis.frmHelp = Osmosis.My.MyProject.Forms.frmHelp
                   Assert.True(Help.Visible)
                   Assert.StartsWith("Osmosis TTS Help", Help.RichTextBox1.Text)
                   Assert.Contains("Audio Output", Help.RichTextBox1.Text)
                   Help.Close()
               End Sub)
    End Sub
End Class
