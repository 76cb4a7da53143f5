''' <summary>
''' Runs the audio helper as a process of its own, with the text in temp.txt in the program folder
''' and the settings in the registry, as the reader's save menu leaves them. The MP3 test runs once
''' at a fixed bitrate of 96 and once with VBR, then checks the saved file and that both temporary
''' files are gone. The other test removes temp.txt first, expects the helper to stay open on a
''' window titled SaveAudioFile, and presses Return there so that it ends.
''' </summary>
Public Class HelperTests
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Mp3IsEncodedByLameFromATemporaryWav(ByVal VBR As Boolean)
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "osmosis-mp3")
        Dim Saved As String = Path.Combine(Folder, "saved.mp3")
        ' Starting from an empty folder means neither saved.mp3 nor a temp.wav can be left over
        ' from an earlier run.
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        Directory.CreateDirectory(Folder)
        Ui.Run(Sub()
                   StartReader()
                   SettingAudioFormat = "MP3"
                   SettingPathToLameEncoder = LameStandIn
                   SettingBitrate = "96"
                   SettingVBR = VBR
                   SettingVBRQuality = 7
                   Module1.SaveOptions()
                   WriteRegistryToDisk()
               End Sub)
        File.WriteAllText(Path.Combine(ProgramFolder, "temp.txt"), "This passage becomes an MP3 file.")

        Using Helper As Process = StartHelper()
            AnswerSaveAs(Saved)
            Assert.True(Helper.WaitForExit(60000))
        End Using
        Dim Mp3() As Byte = File.ReadAllBytes(Saved)
        Assert.True(Mp3.Length > 1000)
        ' Mp3(1) And &HE0 keeps only the top three bits, so any second byte from &HE0 to &HFF
        ' passes.
        Assert.Equal(&HFF, CInt(Mp3(0)))
        Assert.Equal(&HE0, Mp3(1) And &HE0)
        Assert.False(File.Exists(Path.Combine(Folder, "temp.wav")))
        Assert.False(File.Exists(Path.Combine(ProgramFolder, "temp.txt")))
    End Sub

    <Fact>
    Public Sub StartedAloneItSaysSoAndEnds()
        File.Delete(Path.Combine(ProgramFolder, "temp.txt"))
        Using Helper As Process = StartHelper()
            Assert.NotEqual("", RunCommand("timeout 30 xdotool search --sync --name '^SaveAudioFile$' | head -1").Trim())
            Assert.False(Helper.HasExited)
            RunCommand("W=$(xdotool search --name '^SaveAudioFile$' | head -1); xdotool windowfocus --sync $W; xdotool key Return")
            Assert.True(Helper.WaitForExit(30000))
        End Using
    End Sub
End Class
