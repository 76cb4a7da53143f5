Public Class frmMain
    ''' <summary>
    ''' Clipboard text that was there when the program started is never read. LastClipboardText is
    ''' the last text taken from the clipboard, so the same copy is not read twice.
    ''' </summary>
    Private ClipboardAtStart As String
    Private LastClipboardText As String

    ''' <summary>
    ''' With no SettingVoice stored yet this is the first run, which stores the defaults.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FirstRun = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVoice", Nothing)
        If FirstRun Is Nothing Then
            SetDefaultSettings()
        Else
            LoadSettings()
        End If
        SaveToWAVFileToolStripMenuItem.Text = "Save To " & SettingAudioFormat
        SplitContainer1.Panel2Collapsed = SettingHideBrowser
        UpdateTitleBar()

        ClipboardAtStart = Clipboard.GetText
        LastClipboardText = ClipboardAtStart
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows the number of passages waiting in Q while there are any.
    ''' </summary>
    Public Sub UpdateTitleBar()
        If Q.Count > 0 Then
            Me.Text = "Osmosis TTS " & SettingVersionNumber & " - " & Q.Count & " waiting"
        Else
            Me.Text = "Osmosis TTS " & SettingVersionNumber
        End If
    End Sub

    Private Sub SetSpeakCaptions(ByVal Caption As String)
        SpeakToolStripMenuItem.Text = Caption
        SpeakToolStripMenuItem1.Text = Caption
    End Sub

    ''' <summary>
    ''' Speaks from the caret to the end, as Voice_EndStream does for a queued passage.
    ''' </summary>
    Private Sub SpeakFromCaret()
        initialSelectionStart = TextBox1.SelectionStart
        SayText(Mid(TextBox1.Text, TextBox1.SelectionStart + 1, (TextBox1.TextLength - TextBox1.SelectionStart)))
        If SpeakingStatus = SpeakingStatusEnum.Speaking Then SetSpeakCaptions("Pause")
    End Sub

    Private Sub SpeakToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeakToolStripMenuItem.Click, SpeakToolStripMenuItem1.Click
        Select Case SpeakingStatus
            Case SpeakingStatusEnum.Speaking
                Voice.Pause()
                SpeakingStatus = SpeakingStatusEnum.Paused
                SetSpeakCaptions("Resume")
            Case SpeakingStatusEnum.Paused
                Voice.Resume()
                SpeakingStatus = SpeakingStatusEnum.Speaking
                SetSpeakCaptions("Pause")
            Case Else
                SpeakFromCaret()
        End Select
    End Sub

    ''' <summary>
    ''' The purge ends the stream being spoken, so Voice_EndStream runs and reads SpeakingStatus:
    ''' Stopped leaves the queue as it is, GoNext speaks the next queued passage.
    ''' </summary>
    Private Sub PurgeSpeech()
        If Voice IsNot Nothing Then Voice.Speak("", SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
    End Sub

    Private Sub StopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopToolStripMenuItem.Click
        SpeakingStatus = SpeakingStatusEnum.Stopped
        PurgeSpeech()
    End Sub

    Private Sub NextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextToolStripMenuItem.Click
        SpeakingStatus = SpeakingStatusEnum.GoNext
        PurgeSpeech()
    End Sub

    ''' <summary>
    ''' Polls the clipboard. Text copied while speaking or paused waits in Q.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim ClipboardText As String = Clipboard.GetText
        If ClipboardText = ClipboardAtStart Or ClipboardText = LastClipboardText Then Exit Sub
        LastClipboardText = ClipboardText
        If SettingIgnoreText And ClipboardText.Length < SettingIgnoreTextLessThan Then Exit Sub

        If SpeakingStatus = SpeakingStatusEnum.Speaking Or SpeakingStatus = SpeakingStatusEnum.Paused Then
            Q.Enqueue(ClipboardText)
            UpdateTitleBar()
        Else
            TextBox1.Text = ClipboardText
            If SettingSpeakTextImmediately Then
                TextBox1.SelectionStart = 0
                SpeakFromCaret()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The clicked provider, in either menu, becomes the default and looks the selection up.
    ''' </summary>
    Private Sub SearchProvider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchOneToolStripMenuItem.Click, SearchTwoToolStripMenuItem.Click, SearchThreeToolStripMenuItem.Click, SearchFourToolStripMenuItem.Click, SearchOneToolStripMenuItem1.Click, SearchTwoToolStripMenuItem1.Click, SearchThreeToolStripMenuItem1.Click, SearchFourToolStripMenuItem1.Click
        Dim MenuItems() As ToolStripMenuItem = {SearchOneToolStripMenuItem, SearchTwoToolStripMenuItem, SearchThreeToolStripMenuItem, SearchFourToolStripMenuItem}
        Dim ContextItems() As ToolStripMenuItem = {SearchOneToolStripMenuItem1, SearchTwoToolStripMenuItem1, SearchThreeToolStripMenuItem1, SearchFourToolStripMenuItem1}
        For i As Integer = 0 To 3
            Dim Chosen As Boolean = sender Is MenuItems(i) Or sender Is ContextItems(i)
            MenuItems(i).Checked = Chosen
            ContextItems(i).Checked = Chosen
            If Chosen Then SettingDefaultSearchProvider = i + 1
        Next

        SearchFor(TextBox1.SelectedText)
        If SettingUseEmbeddedBrowser Then SplitContainer1.Panel2Collapsed = False
    End Sub

    Private Sub BrowserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowserToolStripMenuItem.Click
        SplitContainer1.Panel2Collapsed = Not SplitContainer1.Panel2Collapsed
    End Sub

    Private Sub SearchHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchHistoryToolStripMenuItem.Click
        frmSearchHistory.Show()
    End Sub

    ''' <summary>
    ''' The helper program reads the text from temp.txt in this folder, and the voice settings from
    ''' the registry.
    ''' </summary>
    Private Sub SaveToWAVFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToWAVFileToolStripMenuItem.Click
        My.Computer.FileSystem.WriteAllText(My.Application.Info.DirectoryPath & "\temp.txt", TextBox1.Text, False)
        Process.Start(IO.Path.Combine(My.Application.Info.DirectoryPath, "SaveAudioFile.exe"))
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        frmOptions.ShowDialog()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        frmHelp.Show()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized And SettingMinimizeToTooltray Then
            NotifyIcon1.Icon = Me.Icon
            NotifyIcon1.Visible = True
            Me.Hide()
        End If
    End Sub

    Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        NotifyIcon1.Visible = False
    End Sub
End Class
