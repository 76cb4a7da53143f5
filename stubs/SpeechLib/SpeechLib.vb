' Stand-in for Windows' SAPI 5 COM library (SpeechLib), with only the members that the reader and
' its audio helper call. The speech is handed to Debian's espeak-ng. Speaking into an SpFileStream
' writes espeak-ng's WAV into that file. With no output stream, the sound device is stood in for:
' nothing is played, but Word is raised for each word at the pace of Rate, then EndStream.

Public Enum SpeechVoiceSpeakFlags
    SVSFDefault = 0
    SVSFlagsAsync = 1
    SVSFPurgeBeforeSpeak = 2
End Enum

Public Enum SpeechStreamFileMode
    SSFMCreateForWrite = 3
End Enum

''' <summary>
''' One espeak-ng voice: its name, and the voice file that espeak-ng's -v takes.
''' </summary>
Public Class SpObjectToken
    Friend ReadOnly Name As String
    Friend ReadOnly VoiceFile As String

    Friend Sub New(ByVal Name As String, ByVal VoiceFile As String)
        Me.Name = Name
        Me.VoiceFile = VoiceFile
    End Sub

    Public Function GetDescription(Optional ByVal Locale As Integer = 0) As String
        Return Name
    End Function
End Class

Public Interface ISpeechObjectTokens
    ReadOnly Property Count As Integer
    Function Item(ByVal Index As Integer) As SpObjectToken
End Interface

Friend Class SpObjectTokens
    Implements ISpeechObjectTokens
    Friend ReadOnly Tokens As New List(Of SpObjectToken)

    Public ReadOnly Property Count As Integer Implements ISpeechObjectTokens.Count
        Get
            Return Tokens.Count
        End Get
    End Property

    Public Function Item(ByVal Index As Integer) As SpObjectToken Implements ISpeechObjectTokens.Item
        Return Tokens(Index)
    End Function
End Class

''' <summary>
''' The file is opened through .NET, so that MONO_IOMAP maps a path written with backslashes.
''' </summary>
Public Class SpFileStream
    Friend Stream As FileStream

    Public Sub Open(ByVal FileName As String, Optional ByVal FileMode As SpeechStreamFileMode = SpeechStreamFileMode.SSFMCreateForWrite, Optional ByVal DoEvents As Boolean = False)
        Stream = New FileStream(FileName, IO.FileMode.Create)
    End Sub

    Public Sub Close()
        Stream.Close()
    End Sub
End Class

Public Class SpVoice
    Public Event Word(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal CharacterPosition As Integer, ByVal Length As Integer)
    Public Event EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object)

    Public Property Voice As SpObjectToken
    ''' <summary>0 to 100, handed to espeak-ng as its amplitude.</summary>
    Public Property Volume As Integer = 100
    ''' <summary>-10 to 10: 0 is espeak-ng's 175 words per minute, 10 three times that, -10 a third.</summary>
    Public Property Rate As Integer
    Public Property AudioOutputStream As SpFileStream

    Private ReadOnly Running As New ManualResetEvent(True)
    Private Current As CancellationTokenSource
    Private StreamCount As Integer

    Private Function WordsPerMinute() As Integer
        Return CInt(175 * 3 ^ (Rate / 10))
    End Function

    ''' <summary>
    ''' The voices in the order that espeak-ng --voices lists them.
    ''' </summary>
    Public Function GetVoices(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As ISpeechObjectTokens
        Dim Voices As New SpObjectTokens
        For Each Line As String In Espeak("--voices", Nothing).Split(ControlChars.Lf).Skip(1)
            Dim Columns() As String = Line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If Columns.Length >= 5 Then Voices.Tokens.Add(New SpObjectToken(Columns(3), Columns(4)))
        Next
        Return Voices
    End Function

    ''' <summary>
    ''' With an output stream, returns once the WAV is written. Without one it returns at once and
    ''' raises the events on the caller's thread, through its SynchronizationContext. A purge ends
    ''' the stream being spoken, which still raises its EndStream.
    ''' </summary>
    Public Function Speak(ByVal Text As String, Optional ByVal Flags As SpeechVoiceSpeakFlags = SpeechVoiceSpeakFlags.SVSFDefault) As Integer
        If (Flags And SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak) <> 0 AndAlso Current IsNot Nothing Then Current.Cancel()
        If Text = "" Then Return StreamCount
        StreamCount += 1
        Dim Arguments As String = "-s " & WordsPerMinute() & " -a " & Volume & If(Voice Is Nothing, "", " -v " & Voice.VoiceFile)

        If AudioOutputStream IsNot Nothing Then
            Dim Wav As String = Path.GetTempFileName()
            Espeak(Arguments & " --stdin -w """ & Wav & """", Text)
            Dim Bytes() As Byte = File.ReadAllBytes(Wav)
            AudioOutputStream.Stream.Write(Bytes, 0, Bytes.Length)
            File.Delete(Wav)
        Else
            Dim Number As Integer = StreamCount
            Dim Context As SynchronizationContext = If(SynchronizationContext.Current, New SynchronizationContext)
            Current = New CancellationTokenSource
            Dim Token As CancellationToken = Current.Token
            Dim Worker As New Thread(Sub() SpeakWords(Text, Number, Token, Context))
            Worker.IsBackground = True
            Worker.Start()
        End If
        Return StreamCount
    End Function

    Private Sub SpeakWords(ByVal Text As String, ByVal Number As Integer, ByVal Token As CancellationToken, ByVal Context As SynchronizationContext)
        For Each Spoken As Match In Regex.Matches(Text, "\S+")
            WaitHandle.WaitAny(New WaitHandle() {Running, Token.WaitHandle})
            If Token.IsCancellationRequested Then Exit For
            Context.Post(Sub(State) RaiseEvent Word(Number, 0, Spoken.Index, Spoken.Length), Nothing)
            If Token.WaitHandle.WaitOne(60000 \ WordsPerMinute()) Then Exit For
        Next
        Context.Post(Sub(State) RaiseEvent EndStream(Number, 0), Nothing)
    End Sub

    Public Sub Pause()
        Running.Reset()
    End Sub

    Public Sub [Resume]()
        Running.Set()
    End Sub

    Private Shared Function Espeak(ByVal Arguments As String, ByVal Text As String) As String
        Dim Info As New ProcessStartInfo("espeak-ng", Arguments)
        Info.UseShellExecute = False
        Info.RedirectStandardInput = True
        Info.RedirectStandardOutput = True
        Using Speaker As Process = Process.Start(Info)
            If Text IsNot Nothing Then Speaker.StandardInput.Write(Text)
            Speaker.StandardInput.Close()
            Dim Output As String = Speaker.StandardOutput.ReadToEnd()
            Speaker.WaitForExit()
            Return Output
        End Using
    End Function
End Class
