''' <summary>
''' Module-wide state and helpers that drive speech, dictionary-style web lookups and saved options
''' for the main form. SayText starts asynchronous speech on the shared Voice. The Word and
''' EndStream handlers then highlight each spoken word in frmMain.TextBox1 and, when a stream ends,
''' take the next text from Q and speak it if the status allows. SearchFor and
''' SearchForWordsAlreadyInTheList build a lookup address from the selected provider slot.
''' LoadSettings, SaveOptions and SetDefaultSettings move the Setting fields between memory, the
''' current user's registry key and the form's controls.
''' </summary>
Module Module1
    ''' <summary>
    ''' Texts waiting to be spoken, in arrival order; Voice_EndStream dequeues one item each time a
    ''' stream finishes while speaking continues.
    ''' </summary>
    Public Q As New Queue(Of String)
    Public FirstRun As String
    ''' <summary>
    ''' Declared WithEvents so Voice_Word and Voice_EndStream are bound to it; assigning a new
    ''' instance in SayText rebinds those handlers to the new object.
    ''' </summary>
    Public WithEvents Voice As SpeechLib.SpVoice = Nothing
    ''' <summary>
    ''' Read by Voice_EndStream to decide whether to continue with the queue; SayText sets it to
    ''' Speaking only after Speak has been accepted.
    ''' </summary>
    Public SpeakingStatus As SpeakingStatusEnum
    ''' <summary>
    ''' Newline-separated list of queries, appended by SearchFor only when history is enabled;
    ''' repeated queries are kept as separate lines.
    ''' </summary>
    Public SearchHistory As String
    ''' <summary>
    ''' Offset added to the engine's word positions so they map onto TextBox1's full text;
    ''' Voice_EndStream resets it to zero.
    ''' </summary>
    Public initialSelectionStart As Integer

    ''' <summary>
    ''' CharacterPosition is relative to the string passed to Speak, so the offset converts it to a
    ''' TextBox index; e.g. offset 40, position 5, length 4 selects characters 45 to 48 of the box.
    ''' </summary>
    Public Sub Voice_Word(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal CharacterPosition As Integer, ByVal Length As Integer) Handles Voice.Word
        frmMain.TextBox1.Select(initialSelectionStart + CharacterPosition, Length)
        ' A TextBox hides its selection when it lacks focus by default, so focusing it keeps the
        ' spoken word highlighted, and ScrollToCaret keeps it on screen.
        frmMain.TextBox1.Focus()
        frmMain.TextBox1.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Runs when an asynchronous Speak call finishes; it either stops or chains the next queued
    ''' text, so the queue plays back one stream after another with no loop of its own.
    ''' </summary>
    Public Sub Voice_EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles Voice.EndStream
        initialSelectionStart = 0
        ' Dropping the instance makes SayText build a new SpVoice for the next text.
        Voice = Nothing

        ' An empty queue ends the session, whatever the previous status was.
        If Q.Count = 0 Then
            SpeakingStatus = Module1.SpeakingStatusEnum.Stopped

        Else
            ' Only Speaking or GoNext continue; with Paused or Stopped the queue is left intact
            ' for later, and GoNext is folded back into Speaking.
            If SpeakingStatus = Module1.SpeakingStatusEnum.Speaking Or SpeakingStatus = Module1.SpeakingStatusEnum.GoNext Then
                SpeakingStatus = Module1.SpeakingStatusEnum.Speaking
                frmMain.TextBox1.Text = Q.Dequeue
                ' Speaks from the caret to the end of the new text; e.g. length 10 with
                ' SelectionStart 3 gives Mid(text, 4, 7), characters 4 through 10.
                SayText(Mid(frmMain.TextBox1.Text, frmMain.TextBox1.SelectionStart + 1, (frmMain.TextBox1.TextLength - frmMain.TextBox1.SelectionStart)))
                frmMain.UpdateTitleBar()
            End If
        End If

        ' Both menu captions return to Speak after every stream end, including when the next
        ' queued text has just started.
        frmMain.SpeakToolStripMenuItem.Text = "Speak"
        frmMain.SpeakToolStripMenuItem1.Text = "Speak"
        frmMain.TextBox1.SelectAll()
    End Sub

    Public Sub SayText(ByVal TextToSay As String)
        Try
            If Voice Is Nothing Then
                ' The instance is created only on first use, or after EndStream has cleared it.
                Voice = New SpeechLib.SpVoice
            End If
            ' SettingVoice is used as an index into the installed voices; an index out of range
            ' throws and is reported by the Catch below.
            Voice.Voice = Voice.GetVoices.Item(SettingVoice)

            ' Out-of-range settings are clamped and written back, so a stored volume of 150
            ' becomes 100 both here and in memory.
            If SettingVoiceVolume > 100 Then SettingVoiceVolume = 100
            If SettingVoiceVolume < 0 Then SettingVoiceVolume = 0
            Voice.Volume = SettingVoiceVolume

            ' Rate is limited to the range -10 to 10; a value of -15 becomes -10.
            If SettingVoiceSpeed > 10 Then SettingVoiceSpeed = 10
            If SettingVoiceSpeed < -10 Then SettingVoiceSpeed = -10
            Voice.Rate = SettingVoiceSpeed

            ' The async flag makes Speak return at once, leaving word highlighting and queue
            ' advance to the event handlers.
            Voice.Speak(TextToSay, SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync)
            SpeakingStatus = Module1.SpeakingStatusEnum.Speaking
        Catch ex As Exception
            ' Any failure is only shown to the user; SpeakingStatus is left unchanged.
            MsgBox("An issue occurred trying to speak the text." & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Speaking and GoNext let Voice_EndStream continue through Q; Paused and Stopped do not.
    ''' </summary>
    Public Enum SpeakingStatusEnum
        Speaking = 1
        Paused = 2
        Stopped = 3
        GoNext = 4
    End Enum
    ''' <summary>
    ''' Returns theString without any character found in Cleanchars, keeping the others in their
    ''' order; an empty input returns an empty string.
    ''' </summary>
    Public Function CleanString(ByVal theString As String)
        Dim scrub As String = ""
        Dim Cleanchars As String
        Dim i As Integer
        Dim thechar As String
        ' The set holds ASCII punctuation and digits plus the listed Chr codes; letters and the
        ' space character are not in it, so they survive.
        Cleanchars = "!""#$%&'()*+,-./0123456789:;<=>?@[\]^_`" & Chr(12) & "|}~" & Chr(127) & Chr(128) & Chr(129) & Chr(130) & Chr(131) & Chr(132) & Chr(133) & Chr(134) & Chr(135) & Chr(136) & Chr(137) & Chr(138) & Chr(139) & Chr(140) & Chr(141) & Chr(1) & Chr(2) & Chr(143) & Chr(144) & Chr(145) & Chr(146) & Chr(147) & Chr(148) & Chr(149) & Chr(150) & Chr(151) & Chr(152) & Chr(153) & Chr(155) & Chr(156) & Chr(157) & Chr(161) & Chr(162) & Chr(163) & Chr(164) & Chr(165) & Chr(166) & Chr(167) & Chr(168) & Chr(169) & Chr(170) & Chr(171) & Chr(172) & Chr(174) & Chr(175) & Chr(176) & Chr(177) & Chr(178) & Chr(179) & Chr(180) & Chr(182) & Chr(183) & Chr(184) & Chr(185) & Chr(186) & Chr(187) & Chr(188) & Chr(189) & Chr(190) & Chr(191) & Chr(247)

        For i = 1 To Len(theString)
            thechar = Mid(theString, i, 1)
            ' InStr returns the 1-based position or 0, so a nonzero result means the character is
            ' in the removal set and is skipped; e.g. "hello, world 2!" becomes "hello world ".
            If InStr(Cleanchars, thechar) Then
            Else
                scrub = scrub & thechar
            End If
        Next
        CleanString = scrub
    End Function

    ''' <summary>
    ''' Appends the query unchanged to the selected provider's base address and opens it, then
    ''' optionally records it in SearchHistory.
    ''' </summary>
    Public Sub SearchFor(ByVal TheQuerry As String)
        Dim SearchLocation As String = ""

        ' A provider value outside 1 to 4 leaves SearchLocation empty, so the query alone is used
        ' as the address.
        Select Case SettingDefaultSearchProvider
            Case 1
                SearchLocation = SettingSearchConfig1
            Case 2
                SearchLocation = SettingSearchConfig2
            Case 3
                SearchLocation = SettingSearchConfig3
            Case 4
                SearchLocation = SettingSearchConfig4
        End Select

        ' The embedded browser takes precedence; if both options are False nothing is opened, but
        ' the query is still recorded below.
        If SettingUseEmbeddedBrowser = True Then
            frmMain.WebBrowser1.Navigate(SearchLocation & TheQuerry)
        ElseIf SettingOpenBrowserInNewWindow = True Then
            Process.Start(SearchLocation & TheQuerry)
        End If
        If SettingUseSearchHistory = True Then
            SearchHistory = SearchHistory & TheQuerry & vbNewLine
        End If
    End Sub

    ''' <summary>
    ''' Writes every setting as a named value under the current user's OsmosisTTS key; an exception
    ''' stops the remaining writes and is reported.
    ''' </summary>
    Public Sub SaveOptions()
        Try
            ' Creating the subkey first guarantees SetValue has a key to write to; the handle is
            ' closed at once because SetValue works by full path.
            My.Computer.Registry.CurrentUser.CreateSubKey("Software\OsmosisTTS").Close()
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVoice", SettingVoice.ToString)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVoiceSpeed", SettingVoiceSpeed.ToString)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVoiceVolume", SettingVoiceVolume.ToString)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSpeakTextImmediately", SettingSpeakTextImmediately.ToString)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingIgnoreTextLessThan", SettingIgnoreTextLessThan.ToString)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingIgnoreText", SettingIgnoreText.ToString)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchName1", SettingSearchName1)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchConfig1", SettingSearchConfig1)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchName2", SettingSearchName2)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchConfig2", SettingSearchConfig2)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchName3", SettingSearchName3)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchConfig3", SettingSearchConfig3)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchName4", SettingSearchName4)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingDefaultSearchProvider", SettingDefaultSearchProvider.ToString)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchConfig4", SettingSearchConfig4)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingUseSearchHistory", SettingUseSearchHistory.ToString)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingUseEmbeddedBrowser", SettingUseEmbeddedBrowser.ToString)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingOpenBrowserInNewWindow", SettingOpenBrowserInNewWindow.ToString)
            ' Only SettingFontName and SettingFontSize are read back by LoadSettings; the font is
            ' rebuilt from them.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingFont", SettingFont.ToString)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingFontName", SettingFontName)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingFontSize", SettingFontSize.ToString)
            ' Colors are stored as ARGB integers rather than strings, matching the Color.FromArgb
            ' calls in LoadSettings.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingFontColor", SettingFontColor.ToArgb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingBackgroundColor", SettingBackgroundColor.ToArgb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingHideBrowser", SettingHideBrowser.ToString)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingMinimizeToTooltray", SettingMinimizeToTooltray.ToString)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingAudioFormat", SettingAudioFormat)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingPathToLameEncoder", SettingPathToLameEncoder)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingBitrate", SettingBitrate)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVBR", SettingVBR.ToString)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVBRQuality", SettingVBRQuality.ToString)
        Catch ex As Exception
            MsgBox("There was a problem saving the options to the registry." & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads each setting back from the registry, then applies the menu check marks, captions and
    ''' text appearance to frmMain.
    ''' </summary>
    Public Sub LoadSettings()
        Try
            ' GetValue returns the stored object, or Nothing when the value is absent; VB's
            ' implicit conversion turns stored strings such as "True" or "5" into the field's
            ' type.
            SettingVoice = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVoice", Nothing)
            SettingVoiceSpeed = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVoiceSpeed", Nothing)
            SettingVoiceVolume = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVoiceVolume", Nothing)
            SettingSpeakTextImmediately = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSpeakTextImmediately", Nothing)
            SettingIgnoreText = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingIgnoreText", Nothing)
            SettingIgnoreTextLessThan = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingIgnoreTextLessThan", Nothing)
            SettingSearchName1 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchName1", Nothing)
            SettingSearchConfig1 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchConfig1", Nothing)
            SettingSearchName2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchName2", Nothing)
            SettingSearchConfig2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchConfig2", Nothing)
            SettingSearchName3 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchName3", Nothing)
            SettingSearchConfig3 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchConfig3", Nothing)
            SettingSearchName4 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchName4", Nothing)
            SettingSearchConfig4 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingSearchConfig4", Nothing)
            SettingDefaultSearchProvider = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingDefaultSearchProvider", Nothing)

            ' Each menu has two parallel item sets, and exactly one item in each is checked; a
            ' provider outside 1 to 4 leaves the checks as they were.
            Select Case SettingDefaultSearchProvider
                Case 1
                    frmMain.SearchOneToolStripMenuItem.Checked = True
                    frmMain.SearchTwoToolStripMenuItem.Checked = False
                    frmMain.SearchThreeToolStripMenuItem.Checked = False
                    frmMain.SearchFourToolStripMenuItem.Checked = False

                    frmMain.SearchOneToolStripMenuItem1.Checked = True
                    frmMain.SearchTwoToolStripMenuItem1.Checked = False
                    frmMain.SearchThreeToolStripMenuItem1.Checked = False
                    frmMain.SearchFourToolStripMenuItem1.Checked = False
                Case 2
                    frmMain.SearchOneToolStripMenuItem.Checked = False
                    frmMain.SearchTwoToolStripMenuItem.Checked = True
                    frmMain.SearchThreeToolStripMenuItem.Checked = False
                    frmMain.SearchFourToolStripMenuItem.Checked = False

                    frmMain.SearchOneToolStripMenuItem1.Checked = False
                    frmMain.SearchTwoToolStripMenuItem1.Checked = True
                    frmMain.SearchThreeToolStripMenuItem1.Checked = False
                    frmMain.SearchFourToolStripMenuItem1.Checked = False
                Case 3
                    frmMain.SearchOneToolStripMenuItem.Checked = False
                    frmMain.SearchTwoToolStripMenuItem.Checked = False
                    frmMain.SearchThreeToolStripMenuItem.Checked = True
                    frmMain.SearchFourToolStripMenuItem.Checked = False

                    frmMain.SearchOneToolStripMenuItem1.Checked = False
                    frmMain.SearchTwoToolStripMenuItem1.Checked = False
                    frmMain.SearchThreeToolStripMenuItem1.Checked = True
                    frmMain.SearchFourToolStripMenuItem1.Checked = False
                Case 4
                    frmMain.SearchOneToolStripMenuItem.Checked = False
                    frmMain.SearchTwoToolStripMenuItem.Checked = False
                    frmMain.SearchThreeToolStripMenuItem.Checked = False
                    frmMain.SearchFourToolStripMenuItem.Checked = True

                    frmMain.SearchOneToolStripMenuItem1.Checked = False
                    frmMain.SearchTwoToolStripMenuItem1.Checked = False
                    frmMain.SearchThreeToolStripMenuItem1.Checked = False
                    frmMain.SearchFourToolStripMenuItem1.Checked = True
            End Select

            ' An exception anywhere in this Try stops loading there, so later fields keep their
            ' earlier values and the form is not updated.
            SettingUseSearchHistory = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingUseSearchHistory", Nothing)
            SettingUseEmbeddedBrowser = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingUseEmbeddedBrowser", Nothing)
            SettingOpenBrowserInNewWindow = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingOpenBrowserInNewWindow", Nothing)
            SettingFontName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingFontName", Nothing)
            SettingFontSize = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingFontSize", Nothing)
            ' Built from the separately stored name and size.
            SettingFont = New Font(SettingFontName, SettingFontSize)
            SettingFontColor = Color.FromArgb(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingFontColor", Nothing))
            SettingBackgroundColor = Color.FromArgb(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingBackgroundColor", Nothing))

            SettingAudioFormat = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingAudioFormat", Nothing)
            SettingBitrate = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingBitrate", Nothing)
            SettingVBR = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVBR", Nothing)
            SettingVBRQuality = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVBRQuality", Nothing)
            SettingPathToLameEncoder = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingPathToLameEncoder", Nothing)

            SettingHideBrowser = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingHideBrowser", Nothing)
            SettingMinimizeToTooltray = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingMinimizeToTooltray", Nothing)


            frmMain.SearchOneToolStripMenuItem.Text = SettingSearchName1
            frmMain.SearchOneToolStripMenuItem1.Text = SettingSearchName1
            frmMain.SearchTwoToolStripMenuItem.Text = SettingSearchName2
            frmMain.SearchTwoToolStripMenuItem1.Text = SettingSearchName2
            frmMain.SearchThreeToolStripMenuItem.Text = SettingSearchName3
            frmMain.SearchThreeToolStripMenuItem1.Text = SettingSearchName3
            frmMain.SearchFourToolStripMenuItem.Text = SettingSearchName4
            frmMain.SearchFourToolStripMenuItem1.Text = SettingSearchName4
            ' The history menu item is shown only when history is recorded.
            If SettingUseSearchHistory = True Then
                frmMain.SearchHistoryToolStripMenuItem.Visible = True
            Else
                frmMain.SearchHistoryToolStripMenuItem.Visible = False
            End If
            ' The browser menu item is hidden when results open in a separate window.
            If SettingOpenBrowserInNewWindow = True Then
                frmMain.BrowserToolStripMenuItem.Visible = False
            Else
                frmMain.BrowserToolStripMenuItem.Visible = True
            End If
            frmMain.TextBox1.Font = SettingFont
            frmMain.TextBox1.ForeColor = SettingFontColor
            frmMain.TextBox1.BackColor = SettingBackgroundColor
        Catch ex As Exception
            MsgBox("Error Loading Settings. " & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Held only in memory; SaveOptions does not write it.
    ''' </summary>
    Public SettingVersionNumber As String = "1.0.1.0"
    ''' <summary>
    ''' Index into SpVoice.GetVoices, applied by SayText.
    ''' </summary>
    Public SettingVoice As Integer
    Public SettingVoiceSpeed As Integer
    ''' <summary>
    ''' Clamped by SayText to 0 to 100; speed above is clamped to -10 to 10.
    ''' </summary>
    Public SettingVoiceVolume As Integer
    Public SettingSpeakTextImmediately As Boolean
    Public SettingIgnoreTextLessThan As Integer
    Public SettingIgnoreText As Boolean
    Public SettingSearchName1 As String
    Public SettingSearchConfig1 As String
    Public SettingSearchName2 As String
    Public SettingSearchConfig2 As String
    Public SettingSearchName3 As String
    Public SettingSearchConfig3 As String
    Public SettingSearchName4 As String
    ''' <summary>
    ''' Selects which SettingSearchConfig slot, 1 to 4, the search routines use.
    ''' </summary>
    Public SettingDefaultSearchProvider As Integer
    Public SettingSearchConfig4 As String
    Public SettingUseSearchHistory As Boolean
    Public SettingUseEmbeddedBrowser As Boolean
    Public SettingOpenBrowserInNewWindow As Boolean
    Public SettingFont As Font
    Public SettingFontName As String
    Public SettingFontSize As Single
    Public SettingFontColor As Color
    Public SettingBackgroundColor As Color
    Public SettingHideBrowser As Boolean
    Public SettingMinimizeToTooltray As Boolean

    Public SettingAudioFormat As String
    Public SettingPathToLameEncoder As String
    Public SettingBitrate As String
    Public SettingVBR As Boolean
    Public SettingVBRQuality As Integer

    ''' <summary>
    ''' Same provider choice as SearchFor, but the query goes through CleanString first, the result
    ''' opens in frmSearchHistory's browser, and nothing is added to SearchHistory.
    ''' </summary>
    Public Sub SearchForWordsAlreadyInTheList(ByVal TheQuerry As String)
        Dim SearchLocation As String = ""
        Select Case SettingDefaultSearchProvider
            Case 1
                SearchLocation = SettingSearchConfig1
            Case 2
                SearchLocation = SettingSearchConfig2
            Case 3
                SearchLocation = SettingSearchConfig3
            Case 4
                SearchLocation = SettingSearchConfig4
        End Select
        If SettingUseEmbeddedBrowser = True Then
            ' Cleaning removes punctuation and digits, so "word," with provider 1 navigates to
            ' SettingSearchConfig1 followed by "word".
            frmSearchHistory.WebBrowser1.Navigate(SearchLocation + CleanString(TheQuerry))
        ElseIf SettingOpenBrowserInNewWindow = True Then
            Process.Start(SearchLocation + CleanString(TheQuerry))
        End If
    End Sub

    ''' <summary>
    ''' Resets the settings to built-in values, updates frmMain to match, removes the current user's
    ''' startup entry if present, then persists everything with SaveOptions.
    ''' </summary>
    Public Sub SetDefaultSettings()
        Try
            SettingVoice = 0
            SettingVoiceSpeed = 0
            SettingVoiceVolume = 100
            SettingSpeakTextImmediately = True
            SettingIgnoreText = False
            SettingIgnoreTextLessThan = 100
            SettingSearchName1 = "Wiktionary"
            SettingSearchConfig1 = "http://en.wiktionary.org/wiki/"
            SettingSearchName2 = "WordReference.com"
            SettingSearchConfig2 = "http://www.wordreference.com/es/en/translation.asp?spen="
            SettingSearchName3 = "Dict.cc"
            SettingSearchConfig3 = "http://www.dict.cc/?s="
            SettingSearchName4 = "TheFreeDictionary.com"
            SettingSearchConfig4 = "http://www.thefreedictionary.com/"
            SettingDefaultSearchProvider = 1
            SettingUseSearchHistory = False
            SettingUseEmbeddedBrowser = True
            SettingOpenBrowserInNewWindow = False
            ' Name and size are copied from the created font so they agree with what SaveOptions
            ' stores.
            SettingFont = New Font("Palatino Linotype", 27.75)
            SettingFontName = SettingFont.Name
            SettingFontSize = SettingFont.Size
            SettingFontColor = Color.FromArgb(-7091713)
            SettingBackgroundColor = Color.FromArgb(-11580081)
            SettingHideBrowser = True
            frmMain.SearchHistoryToolStripMenuItem.Visible = False
            frmMain.BrowserToolStripMenuItem.Visible = True

            frmMain.SearchOneToolStripMenuItem.Checked = True
            frmMain.SearchTwoToolStripMenuItem.Checked = False
            frmMain.SearchThreeToolStripMenuItem.Checked = False
            frmMain.SearchFourToolStripMenuItem.Checked = False

            frmMain.SearchOneToolStripMenuItem1.Checked = True
            frmMain.SearchTwoToolStripMenuItem1.Checked = False
            frmMain.SearchThreeToolStripMenuItem1.Checked = False
            frmMain.SearchFourToolStripMenuItem1.Checked = False

            frmMain.SearchOneToolStripMenuItem.Text = SettingSearchName1
            frmMain.SearchOneToolStripMenuItem1.Text = SettingSearchName1
            frmMain.SearchTwoToolStripMenuItem.Text = SettingSearchName2
            frmMain.SearchTwoToolStripMenuItem1.Text = SettingSearchName2
            frmMain.SearchThreeToolStripMenuItem.Text = SettingSearchName3
            frmMain.SearchThreeToolStripMenuItem1.Text = SettingSearchName3
            frmMain.SearchFourToolStripMenuItem.Text = SettingSearchName4
            frmMain.SearchFourToolStripMenuItem1.Text = SettingSearchName4
            frmMain.TextBox1.BackColor = SettingBackgroundColor
            frmMain.TextBox1.ForeColor = SettingFontColor
            frmMain.TextBox1.Font = SettingFont

            ' Opened writable because a value may be deleted; values under this Run key start
            ' programs at user logon, so removing it turns auto-start off.
            Dim tmpReg As Microsoft.Win32.RegistryKey = _
                    Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            Dim TheValue As Object = tmpReg.GetValue("OsmosisTTS")
            ' The value is deleted only if it exists.
            If Not (TheValue Is Nothing) Then
                tmpReg.DeleteValue("OsmosisTTS")
            End If
            tmpReg.Close()

            SettingAudioFormat = "WAV"
            SettingBitrate = "192"
            SettingVBR = False
            SettingVBRQuality = 4
            ' Defaults to a file in the application's own directory.
            SettingPathToLameEncoder = My.Application.Info.DirectoryPath & "\lame.exe"

            ' Runs last so the registry receives every reset value; an exception earlier in the
            ' Try skips it, leaving the defaults only in memory.
            SaveOptions()
        Catch ex As Exception
            MsgBox("Problem with setting the default options." & vbCrLf & ex.Message)
        End Try
    End Sub
End Module
