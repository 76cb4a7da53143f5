Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices

''' <summary>
''' The tests' WinForms work runs on this one thread, as the program's own runs on its UI thread.
''' </summary>
Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim Started As New Thread(Sub()
                                      For Each Job As Action In Work.GetConsumingEnumerable()
                                          Job()
                                      Next
                                  End Sub)
        Started.IsBackground = True
        Started.SetApartmentState(ApartmentState.STA)
        Started.Start()
        Return Started
    End Function

    Sub Run(ByVal Job As Action)
        Dim Failure As Exception = Nothing
        Dim Done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         Job()
                     Catch ex As Exception
                         Failure = ex
                     Finally
                         Done.Set()
                     End Try
                 End Sub)
        Done.Wait()
        If Failure IsNot Nothing Then ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ''' <summary>
    ''' Pumps the message loop until the condition holds or the seconds run out.
    ''' </summary>
    Function WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 20) As Boolean
        Dim Deadline As Date = Now.AddSeconds(Seconds)
        Do Until Condition() OrElse Now > Deadline
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return Condition()
    End Function

    Function Main() As Osmosis.frmMain
        Return Osmosis.My.MyProject.Forms.frmMain
    End Function

    ''' <summary>
    ''' Ends the speech and the reader left by an earlier test, then starts the reader again.
    ''' </summary>
    Function StartReader() As Osmosis.frmMain
        If Voice IsNot Nothing Then
            Voice.Speak("", SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
            WaitFor(Function() Voice Is Nothing)
        End If
        For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList()
            Open.Dispose()
        Next
        Main.Dispose()
        Q.Clear()
        SpeakingStatus = 0
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function
End Module

''' <summary>
''' What the tests do outside the reader's window: the program folder, the stored settings, the
''' helper program and the dialogs that only a user can answer.
''' </summary>
Module Outside
    Public ReadOnly ProgramFolder As String = Path.GetDirectoryName(GetType(Outside).Assembly.Location)
    Public ReadOnly LameStandIn As String = Path.GetFullPath(Path.Combine(ProgramFolder, "..", "stubs", "bin", "lame.exe"))
    Public Const SettingsKey As String = "HKEY_CURRENT_USER\Software\OsmosisTTS"

    Function Stored(ByVal Name As String) As Object
        Return Microsoft.Win32.Registry.GetValue(SettingsKey, Name, Nothing)
    End Function

    ''' <summary>
    ''' Mono writes the registry to disk a few seconds after a change; the helper program reads it
    ''' from there, so the tests write it at once before starting the helper.
    ''' </summary>
    Sub WriteRegistryToDisk()
        Using Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\OsmosisTTS", True)
            Key.Flush()
        End Using
    End Sub

    ''' <summary>
    ''' Clicks the OK button of the dialog that is open, as a user would after choosing.
    ''' </summary>
    Sub ClickOK(ByVal Dialog As Control)
        For Each Child As Control In Dialog.Controls
            If TypeOf Child Is Button AndAlso Child.Text = "OK" Then CType(Child, Button).PerformClick() : Exit Sub
            ClickOK(Child)
        Next
    End Sub

    ''' <summary>
    ''' Once the dialog with this title is open, makes the choice and clicks its OK button.
    ''' </summary>
    Sub AnswerDialog(ByVal Owner As Control, ByVal Title As String, ByVal Choose As Action)
        Owner.BeginInvoke(New MethodInvoker(Sub()
                                                Dim Dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(Open) Open.Text = Title AndAlso Open.Visible)
                                                If Dialog Is Nothing Then
                                                    AnswerDialog(Owner, Title, Choose)
                                                Else
                                                    Choose()
                                                    ClickOK(Dialog)
                                                End If
                                            End Sub))
    End Sub

    ''' <summary>
    ''' Runs a shell command, such as xdotool answering a dialog, and returns what it printed.
    ''' </summary>
    Function RunCommand(ByVal Command As String) As String
        Dim Info As New ProcessStartInfo("bash", "-c """ & Command.Replace("""", "\""") & """")
        Info.UseShellExecute = False
        Info.RedirectStandardOutput = True
        Using Started As Process = Process.Start(Info)
            Dim Output As String = Started.StandardOutput.ReadToEnd()
            Started.WaitForExit()
            Return Output
        End Using
    End Function

    ''' <summary>
    ''' Types the file name into the helper's Save As dialog and presses Return.
    ''' </summary>
    Sub AnswerSaveAs(ByVal FileName As String)
        RunCommand("W=$(timeout 30 xdotool search --sync --name '^Save As$' | head -1); sleep 1; xdotool windowfocus --sync $W; xdotool type --delay 10 '" & FileName & "'; xdotool key Return")
    End Sub

    Function StartHelper() As Process
        Return Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(ProgramFolder, "SaveAudioFile.exe") & """") With {.UseShellExecute = False})
    End Function

    ''' <summary>
    ''' Web pages are not drawn here, so a lookup is seen in a second run of the same test under
    ''' Mono's trace of WebBrowser.Navigate. Inside that run this returns Nothing and the test does
    ''' its work; outside it, the test's own checks must have passed, and the trace is returned.
    ''' </summary>
    Function TracedRun(ByVal TestName As String) As String
        If Environment.GetEnvironmentVariable("TRACED_RUN") IsNot Nothing Then Return Nothing
        Dim Info As New ProcessStartInfo("mono", "--trace=M:System.Windows.Forms.WebBrowser:Navigate """ & Environment.GetCommandLineArgs()(0) & """ """ & GetType(Outside).Assembly.Location & """ -noshadow -method " & TestName)
        Info.EnvironmentVariables("TRACED_RUN") = "1"
        Info.UseShellExecute = False
        Info.RedirectStandardOutput = True
        Using Started As Process = Process.Start(Info)
            Dim Output As String = Started.StandardOutput.ReadToEnd()
            Started.WaitForExit()
            Assert.True(Started.ExitCode = 0, Output)
            Return Output
        End Using
    End Function
End Module
