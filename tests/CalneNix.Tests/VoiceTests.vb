Imports System.Collections.Concurrent
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit
Imports CalneNix

' Voice commands on the main screen's made data folder: the recognizer stand-in hears the lines of
' $SPEECH_HEARD_FILE, the replies are the text files text_to_speech writes into $TTS_WAVE_DIR, a
' button's run shows as its speech message (speech.tab) among them.
<Collection("MainScreen")>
Public Class VoiceTests
    Implements IDisposable
    ''' <summary>
    ''' The main form comes from the MainScreen fixture of the "MainScreen" collection, so it is
    ''' shared with the other tests of that collection.
    ''' </summary>
    Private ReadOnly f As fmMain
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "calnenix-voice-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly savedEnv As New Dictionary(Of String, String)
    Private ReadOnly savedContext As SynchronizationContext = SynchronizationContext.Current
    Private ReadOnly savedAitek() As String = {AITekWaveFolder, BNFPath}
    ''' <summary>
    ''' The pump is installed as the current context at the end of New, and Dispose puts the earlier
    ''' context back.
    ''' </summary>
    Private ReadOnly pump As New TestThreadContext

    ' What the recognizer posts runs on the test thread while a test waits.
    Private Class TestThreadContext
        Inherits SynchronizationContext
        Public ReadOnly Posted As New ConcurrentQueue(Of Action)
        ''' <summary>
        ''' Post only queues the callback, so nothing posted runs until WaitFor drains the queue on
        ''' the test thread.
        ''' </summary>
        Public Overrides Sub Post(d As SendOrPostCallback, state As Object)
            Posted.Enqueue(Sub() d(state))
        End Sub
    End Class

    Public Sub New(screen As MainScreen)
        f = screen.Form
        Directory.CreateDirectory(dir)
        For Each v In {"SPEECH_HEARD_FILE", "TTS_WAVE_DIR", "AWAKEN_HEARD_FILE"}
            savedEnv(v) = Environment.GetEnvironmentVariable(v)
            ' The three variables point into the temp folder. Dispose restores the saved values,
            ' and setting Nothing removes a variable that was unset.
            Environment.SetEnvironmentVariable(v, Path.Combine(dir, v))
        Next
        ' Four buttons are loaded, SN 3, 5, 8 and 9. Speech messages exist only for 5 and 8, and
        ' the AITek table has a single entry, for 8.
        File.WriteAllText(SubClass1Path, "S,3,Lamp,0,0,100,100,1,,False,E" & vbCrLf & "S,5,Sprinkler,0,0,100,100,1,,False,E" & vbCrLf & "S,8,Fan,0,0,100,100,1,,False,E" & vbCrLf & "S,9,Spare,0,0,100,100,1,,False,E")
        File.WriteAllText(SpeechPath, "S$#%5$#%Sprinkler is running$#%E" & vbCrLf & "S$#%8$#%Fan is on$#%E")
        File.WriteAllText(AItekPath, "S,8,True,打开,风扇,客厅,E")
        AITekWaveFolder = dir
        BNFPath = Path.Combine(dir, "call.bnf")
        ReadSubClass12SubClass1Content(SubClass1Path)
        f.LoadPagePanel()
        MyLangSetting = "ENG"
        SR_MachineName = "House Keeper" : SR_MachineResponse = "Yes Sir" : SR_Cancel = "Bye Bye"
        SR_ConfirmCmd = "Do it" : SR_CancelCmd = "Cancel" : SR_IsConfirm = True : SR_Timeout = 20
        ' After the controls are made (making one may install the WinForms context).
        SynchronizationContext.SetSynchronizationContext(pump)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.btnEnableSR.Checked = False
        CmdWatcher.EnableRaisingEvents = False
        For Each p In Process.GetProcesses()
            ' Processes are found through /proc on Linux. Any whose command line names the temp
            ' folder are killed, such as the copied awaken stub.
            If File.Exists("/proc/" & p.Id & "/cmdline") AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(dir) Then p.Kill()
        Next
        SynchronizationContext.SetSynchronizationContext(savedContext)
        For Each v In savedEnv
            Environment.SetEnvironmentVariable(v.Key, v.Value)
        Next
        AITekWaveFolder = savedAitek(0)
        BNFPath = savedAitek(1)
        File.Delete(SpeechPath)
        File.Delete(AItekPath)
        ' Reloads the buttons from SubClass1Path for the tests that run after this one.
        ReadSubClass12SubClass1Content(SubClass1Path)
        Directory.Delete(dir, True)
    End Sub

    Private Sub Hear(phrase As String)
        File.AppendAllText(Path.Combine(dir, "SPEECH_HEARD_FILE"), phrase & vbLf)
    End Sub

    ' The spoken texts so far, in the order they were spoken.
    Private Function Replies() As String()
        If Not Directory.Exists(Path.Combine(dir, "TTS_WAVE_DIR")) Then Return {}
        ' Files are sorted by the number after the last "-" as an integer, so "x-10.txt" comes
        ' after "x-9.txt", where a text sort would put it first.
        Return Directory.GetFiles(Path.Combine(dir, "TTS_WAVE_DIR"), "*.txt").OrderBy(Function(p) CInt(Path.GetFileNameWithoutExtension(p).Split("-"c).Last)).Select(Function(p) File.ReadAllText(p)).ToArray
    End Function

    Private Function WaitFor(check As Func(Of Boolean)) As Boolean
        ' Up to 10 seconds, each pass runs the queued posts, pumps WinForms messages and sleeps 50
        ' ms. The final check is returned, so a timeout gives False.
        Dim until As DateTime = Now.AddSeconds(10)
        While Not check() AndAlso Now < until
            Dim posted As Action = Nothing
            While pump.Posted.TryDequeue(posted)
                posted()
            End While
            Application.DoEvents()
            Thread.Sleep(50)
        End While
        Return check()
    End Function

    <Fact>
    Public Sub WakeWordPageButtonAndConfirmRunTheButton()
        f.btnEnableSR.Checked = True
        Assert.Equal("true", My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\CalneNix\Setting", "SpeechRecognition", ""))
        ' "Sprinkler" heard before the wake word gets no reply. Only "House Keeper" gives the
        ' first reply, "Yes Sir".
        Hear("Sprinkler")
        Hear("House Keeper")
        Assert.True(WaitFor(Function() Replies.Length = 1))
        ' The first page's button stage, replaced on the page change, hears nothing more.
        Dim stale As Integer = 0
        ' At this point _sreFunction is the button stage of the first page. Counting its
        ' recognitions shows that nothing reaches it after the page changes.
        AddHandler _sreFunction.SpeechRecognized, Sub() stale += 1
        Hear("Yard")
        Assert.True(WaitFor(Function() Replies.Length = 2))
        Assert.Equal("Yard", NowINCSubClass)
        ' Fan is on the other page: not heard.
        Hear("Fan")
        Hear("Sprinkler")
        Assert.True(WaitFor(Function() Replies.Length = 3))
        Hear("do it")
        ' "do it" gives two replies: the button's speech message and "Done".
        Assert.True(WaitFor(Function() Replies.Length = 5))
        Hear("Sprinkler")
        Assert.True(WaitFor(Function() Replies.Length = 6))
        Hear("Cancel")
        Assert.True(WaitFor(Function() Replies.Length = 7))
        Assert.Equal({"Yes Sir", "Yard", "Sprinkler Confirm Command is", "Sprinkler is running", "Done", "Sprinkler Confirm Command is", "Cancelled"}, Replies)
        Assert.Equal(0, stale)
    End Sub

    <Fact>
    Public Sub NoCommandForTheTimeoutGoesBackToTheWakeWord()
        ' With a timeout of 1, both recognizer stages are dropped soon after the wake word. "Yard"
        ' is then not heard, and only the next wake word gives the second "Yes Sir".
        SR_Timeout = 1
        f.btnEnableSR.Checked = True
        Hear("House Keeper")
        Assert.True(WaitFor(Function() Replies.Length = 1))
        Assert.True(WaitFor(Function() _sreClass Is Nothing AndAlso _sreFunction Is Nothing))
        Hear("Yard")
        Hear("House Keeper")
        Assert.True(WaitFor(Function() Replies.Length = 2))
        Assert.Equal({"Yes Sir", "Yes Sir"}, Replies)
    End Sub

    <Fact>
    Public Sub AITekResultRunsTheButtonWithItsSN()
        ' The BNF file written during setup holds a contact entry built from the AITek line with
        ' id 8.
        Assert.Contains("<contact>:" & vbCrLf & "                王小明!id(12346)|客厅风扇!id(8);", File.ReadAllText(BNFPath))
        Dim awaken As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "Awaken", "bin", "Debug", "net48", "awaken.exe")
        ' The stub is copied into the temp folder, where Dispose's /proc scan finds and kills it.
        File.Copy(awaken, Path.Combine(dir, "awaken.exe"))
        RunAiWake()
        Dim heard As String = Path.Combine(dir, "AWAKEN_HEARD_FILE")
        File.AppendAllText(heard, "wakeup" & vbLf)
        ' On the "wakeup" line the master volume is lowered to 10. After the result with id 8 runs
        ' the button, the volume is back at 100.
        Assert.True(WaitFor(Function() BraraNix.VolumeControl.SystemVolume.GetMasterVolume() = 10))
        ' Both slots carry id 8, which matches SN 8, so its speech message "Fan is on" follows
        ' "Hello" and "OK".
        File.AppendAllText(heard, "{""ws"":[{""slot"":""<dialpre>"",""cw"":[{""w"":""打开"",""id"":8}]},{""slot"":""<contact>"",""cw"":[{""w"":""客厅风扇"",""id"":8}]}]}" & vbLf)
        Assert.True(WaitFor(Function() Replies.Length = 3))
        Assert.Equal({"Hello", "OK", "Fan is on"}, Replies)
        Assert.Equal(100, BraraNix.VolumeControl.SystemVolume.GetMasterVolume())
    End Sub
End Class
