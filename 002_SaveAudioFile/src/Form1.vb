''' <summary>
''' Turns text handed over in a temp.txt file beside the executable into speech and saves it as a
''' WAV file, or as an MP3 by way of a temporary WAV file and an external encoder. Form1_Load reads
''' the text and the saved voice and encoding settings from the current user's registry key, asks
''' for a destination, then starts SaveToWAVFile on a background thread and enables Timer1. The
''' fields filled in during load are the state that thread reads. The progress bar is driven only by
''' the timer, so it shows an estimate rather than real speech progress. The process ends once the
''' save finishes or on Cancel.
''' </summary>
Public Class Form1

    Public SettingVoice As String
    Public SettingVoiceSpeed As String
    Public SettingVoiceVolume As String
    Public TheFileName As String
    Public Path As String
    Public TempText As String
    Public SettingAudioFormat As String
    Public SettingPathToLameEncoder As String
    Public SettingBitrate As String
    Public SettingVBR As Boolean
    Public SettingVBRQuality As Integer

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The text file is the only input channel, so without it the program stops at once through
        ' End.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\temp.txt") = False Then
            MsgBox("You must use Osmosis TTS directly to save audio files")
            End
        Else
            TempText = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath & "\temp.txt")
            ' The file is deleted right after reading, so each launch needs fresh text written
            ' beforehand.
            My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\temp.txt")
            ' These registry values are converted to Integer and then held in String fields. They
            ' later go back to SpVoice as the voice index, rate and volume.
            SettingVoice = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVoice", Nothing))
            SettingVoiceSpeed = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVoiceSpeed", Nothing))
            SettingVoiceVolume = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVoiceVolume", Nothing))
            SettingAudioFormat = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingAudioFormat", Nothing)
            If SettingAudioFormat = "WAV" Then
                Label1.Text = "Saving WAV file..."
            Else
                Label1.Text = "Saving temporary WAV file... " & vbCrLf & "The LAME MP3 encoder will open momentarily in a separate window..."
            End If
            SettingBitrate = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingBitrate", Nothing)
            SettingVBR = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVBR", Nothing)
            SettingVBRQuality = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingVBRQuality", Nothing)
            SettingPathToLameEncoder = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\OsmosisTTS", "SettingPathToLameEncoder", Nothing)
            SaveFileDialog1.FileName = ""
            If SettingAudioFormat = "WAV" Then
                SaveFileDialog1.Filter = "Audio Wave Files (*.wav)|*.wav|All Files (*.*)|*.*"
            Else
                SaveFileDialog1.Filter = "MP3 audio files (*.mp3)|*.mp3|All Files (*.*)|*.*"
            End If
            ' If the dialog is dismissed, FileName stays the empty string set above, and
            ' SaveToWAVFile then skips straight to End without speaking.
            SaveFileDialog1.ShowDialog()
            TheFileName = SaveFileDialog1.FileName
            ' The bar's units are characters of the text, so Timer1 can advance it in fixed
            ' character steps.
            ProgressBar1.Maximum = TempText.Length
            ' Speaking runs off the UI thread so the form keeps repainting and Timer1 keeps
            ' ticking while Speak blocks.
            Dim t As New System.Threading.Thread(AddressOf SaveToWAVFile)
            Timer1.Enabled = True
            t.Start()
        End If
    End Sub

    Sub SaveToWAVFile()
        If TheFileName <> "" Then
            If SettingAudioFormat = "WAV" Then
                Dim fstream As SpeechLib.SpFileStream = Nothing
                Dim MyVoice As SpeechLib.SpVoice
                MyVoice = New SpeechLib.SpVoice
                fstream = New SpeechLib.SpFileStream
                fstream.Open(TheFileName, SpeechLib.SpeechStreamFileMode.SSFMCreateForWrite)
                MyVoice.AudioOutputStream = fstream
                MyVoice.Rate = SettingVoiceSpeed
                MyVoice.Volume = SettingVoiceVolume
                ' SettingVoice is used as a position in the installed voice list returned by
                ' GetVoices.
                MyVoice.Voice = MyVoice.GetVoices().Item(SettingVoice)
                MyVoice.Speak(TempText)
                fstream.Close()
            Else
                Dim fstream As SpeechLib.SpFileStream = Nothing
                Dim MyVoice As SpeechLib.SpVoice
                MyVoice = New SpeechLib.SpVoice
                fstream = New SpeechLib.SpFileStream
                ' The temporary WAV goes into the folder of the chosen output file and is encoded
                ' from there.
                fstream.Open(System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName) & "\temp.wav", SpeechLib.SpeechStreamFileMode.SSFMCreateForWrite)
                MyVoice.AudioOutputStream = fstream
                MyVoice.Rate = SettingVoiceSpeed
                MyVoice.Volume = SettingVoiceVolume
                MyVoice.Voice = MyVoice.GetVoices().Item(SettingVoice)
                MyVoice.Speak(TempText)
                fstream.Close()
                Dim FinalEncoding As String
                If SettingVBR = True Then
                    ' With a quality of 2 this builds a line like "encoder path" -V2
                    ' "folder\temp.wav" "output.mp3". Each path is quoted so spaces survive the
                    ' Shell call.
                    FinalEncoding = Chr(34) & SettingPathToLameEncoder & Chr(34) & " -V" & SettingVBRQuality & " " & Chr(34) & System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName) & "\temp.wav" & Chr(34) & " " & Chr(34) & TheFileName & Chr(34)
                Else
                    FinalEncoding = Chr(34) & SettingPathToLameEncoder & Chr(34) & " -b " & SettingBitrate & " -h " & Chr(34) & System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName) & "\temp.wav" & Chr(34) & " " & Chr(34) & TheFileName & Chr(34)
                End If
                ' Wait is True and the timeout is -1, so this thread blocks until the encoder
                ' exits, and temp.wav is never deleted while it is still being read.
                Shell(FinalEncoding, AppWinStyle.NormalFocus, True, -1)
                My.Computer.FileSystem.DeleteFile(System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName) & "\temp.wav")
            End If

        End If
        End
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        End
    End Sub

    ''' <summary>
    ''' Each tick adds 260 characters and caps at Maximum. For a 1000-character text the value goes
    ''' 260, 520, 780, then 1000, because 780 + 260 is not less than 1000.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ProgressBar1.Value + 260 < ProgressBar1.Maximum Then
            ProgressBar1.Value += 260
        Else
            ProgressBar1.Value = ProgressBar1.Maximum
        End If
    End Sub

    End Class
