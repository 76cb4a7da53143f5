''' <summary>
''' Follows speech from SayText to the highlight of each word, through pause, resume and stop, and
''' from copied text to the queue Q. The tests wait with WaitFor because Word and EndStream arrive
''' later, posted back from the voice's worker thread. The reader's handlers then move the selection
''' or start the next queued passage.
''' </summary>
Public Class SpeechTests
    <Fact>
    Public Sub SayTextHighlightsEachWordFromItsOffsetThenChainsTheQueue()
        Ui.Run(Sub()
                   Dim Reader As Osmosis.frmMain = StartReader()
                   Dim Highlighted As New List(Of String)
                   Reader.TextBox1.Text = "Skip this. Read these words."
                   Q.Enqueue("Queued passage")
                   ' Speed 25 and volume 150 are out of range and come back clamped to 10 and 100;
                   ' rate 10 gives 175 times 3, or 525 words a minute, so each word waits 60000 \
                   ' 525 = 114 ms.
                   SettingVoiceSpeed = 25
                   SettingVoiceVolume = 150
                   ' "Skip this. " is 11 characters, so "Read" starts at offset 11, and Mid, which
                   ' counts from 1, hands SayText "Read these words." from position 12; the word
                   ' offsets the voice reports are counted from there.
                   initialSelectionStart = 11
                   SayText(Mid(Reader.TextBox1.Text, 12))
                   ' The handler attaches after SayText, to the voice that call set up; the words
                   ' are posted later, so it still sees each one and reads the reader's selection
                   ' for it.
                   AddHandler Voice.Word, Sub(StreamNumber, StreamPosition, CharacterPosition, Length) Highlighted.Add(Reader.TextBox1.SelectedText)

                   Assert.Equal(SpeakingStatusEnum.Speaking, SpeakingStatus)
                   Assert.Equal(10, SettingVoiceSpeed)
                   Assert.Equal(100, SettingVoiceVolume)
                   Assert.Equal(10, Voice.Rate)
                   Assert.Equal(100, Voice.Volume)
                   ' When the passage ends, the queued passage replaces the text and is spoken,
                   ' which empties Q; when that one ends with Q empty, the status is Stopped and
                   ' the caption goes back to Speak.
                   Assert.True(WaitFor(Function() Reader.TextBox1.Text = "Queued passage"))
                   Assert.Equal({"Read", "these", "words."}, Highlighted.ToArray())
                   Assert.Equal(0, Q.Count)
                   Assert.True(WaitFor(Function() SpeakingStatus = SpeakingStatusEnum.Stopped))
                   Assert.Equal("Speak", Reader.SpeakToolStripMenuItem.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SpeakPausesResumesAndStopsLeavingTheQueue()
        Ui.Run(Sub()
                   Dim Reader As Osmosis.frmMain = StartReader()
                   SettingVoiceSpeed = 10
                   Reader.TextBox1.Text = "one two three four five six seven eight nine ten eleven twelve"
                   ' With the caret at 4, speaking starts at "two", so seeing "three" selected
                   ' shows that the words are advancing.
                   Reader.TextBox1.SelectionStart = 4
                   Reader.SpeakToolStripMenuItem.PerformClick()
                   Assert.Equal(SpeakingStatusEnum.Speaking, SpeakingStatus)
                   Assert.Equal("Pause", Reader.SpeakToolStripMenuItem1.Text)
                   Assert.True(WaitFor(Function() Reader.TextBox1.SelectedText = "three"))

                   ' The context-menu item pauses, and both captions become Resume; the selection
                   ' stays the same over a full WaitFor span whose condition is never true, which
                   ' shows that no word is raised while paused.
                   Reader.SpeakToolStripMenuItem1.PerformClick()
                   Assert.Equal(SpeakingStatusEnum.Paused, SpeakingStatus)
                   Assert.Equal("Resume", Reader.SpeakToolStripMenuItem.Text)
                   Dim Held As String = Reader.TextBox1.SelectedText
                   WaitFor(Function() False, 1)
                   Assert.Equal(Held, Reader.TextBox1.SelectedText)

                   Reader.SpeakToolStripMenuItem.PerformClick()
                   Assert.Equal(SpeakingStatusEnum.Speaking, SpeakingStatus)
                   Assert.Equal("Pause", Reader.SpeakToolStripMenuItem.Text)
                   Assert.True(WaitFor(Function() Reader.TextBox1.SelectedText <> Held))

                   ' Stop purges the stream, and its EndStream sees Stopped, so Voice becomes
                   ' Nothing and the passage queued just before stays in Q.
                   Q.Enqueue("Left waiting")
                   Reader.StopToolStripMenuItem.PerformClick()
                   Assert.True(WaitFor(Function() Voice Is Nothing))
                   Assert.Equal(SpeakingStatusEnum.Stopped, SpeakingStatus)
                   Assert.Equal("Speak", Reader.SpeakToolStripMenuItem.Text)
                   Assert.Equal({"Left waiting"}, Q.ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub CopiedTextIsShownSpokenIgnoredOrQueuedAndNextSkipsToIt()
        Ui.Run(Sub()
                   Dim Reader As Osmosis.frmMain = StartReader()
                   SettingVoiceSpeed = 10
                   SettingIgnoreText = True
                   ' With the limit at 20, the 28-character first text is shown, the 9-character
                   ' "Too short" is ignored, and the 39-character passage is spoken at once after
                   ' SettingSpeakTextImmediately is turned on.
                   SettingIgnoreTextLessThan = 20
                   SettingSpeakTextImmediately = False
                   Clipboard.SetText("Shown but not spoken at once")
                   Assert.True(WaitFor(Function() Reader.TextBox1.Text = "Shown but not spoken at once"))
                   Assert.NotEqual(SpeakingStatusEnum.Speaking, SpeakingStatus)

                   SettingSpeakTextImmediately = True
                   Clipboard.SetText("Too short")
                   WaitFor(Function() False, 1)
                   Assert.Equal("Shown but not spoken at once", Reader.TextBox1.Text)

                   Clipboard.SetText("The first passage copied from elsewhere")
                   Assert.True(WaitFor(Function() Reader.TextBox1.Text = "The first passage copied from elsewhere"))
                   Assert.Equal(SpeakingStatusEnum.Speaking, SpeakingStatus)

                   ' Copied while speaking, the second passage waits in Q, the title counts it and
                   ' the text box keeps the first passage.
                   Clipboard.SetText("The second passage copied while speaking")
                   Assert.True(WaitFor(Function() Q.Count = 1))
                   Assert.Equal("Osmosis TTS 1.0.1.0 - 1 waiting", Reader.Text)
                   Assert.Equal("The first passage copied from elsewhere", Reader.TextBox1.Text)

                   ' Next purges with GoNext, so the voice's EndStream takes the queued passage,
                   ' shows and speaks it, and the title drops the count.
                   Reader.NextToolStripMenuItem.PerformClick()
                   Assert.True(WaitFor(Function() Reader.TextBox1.Text = "The second passage copied while speaking"))
                   Assert.Equal(SpeakingStatusEnum.Speaking, SpeakingStatus)
                   Assert.Equal("Osmosis TTS 1.0.1.0", Reader.Text)
               End Sub)
    End Sub
End Class
