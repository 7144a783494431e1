Imports System.Data.SQLite
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit
Imports CalneNix

' Buttons run through fmMain.GenShoot on the main screen's made data folder, with the device
' stand-ins: the IR ball on a WMI port, a Z-Wave node, a socat pty, a recording shutdown, the push
' relay. Each test writes its button into SubClass1.tab and reads it back with the program's reader.
<Collection("MainScreen")>
Public Class GenShootTests
    Implements IDisposable
    Private ReadOnly f As fmMain
    ''' <summary>
    ''' Each test instance gets its own folder, so parallel runs or leftover files cannot clash.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "calnenix-shoot-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly savedEnv As New Dictionary(Of String, String)
    ''' <summary>
    ''' The shoot log path and the button file are captured as the instance is built, before the
    ''' constructor or the test changes them.
    ''' </summary>
    Private ReadOnly savedShootLog As String = ShootLogPath
    Private ReadOnly started As New List(Of Process)
    Private ReadOnly savedButtons As String = File.ReadAllText(SubClass1Path)

    Public Sub New(screen As MainScreen)
        f = screen.Form
        Directory.CreateDirectory(Path.Combine(dir, "com"))
        ' Previous values are kept, including Nothing for unset variables, so Dispose restores
        ' them exactly. PATH is included because the power test puts its own folder first.
        For Each v In {"SERIAL_COM_DIR", "HSNET_SHOT_LOG", "TTS_WAVE_DIR", "PATH"}
            savedEnv(v) = Environment.GetEnvironmentVariable(v)
        Next
        Environment.SetEnvironmentVariable("SERIAL_COM_DIR", Path.Combine(dir, "com"))
        Environment.SetEnvironmentVariable("HSNET_SHOT_LOG", Path.Combine(dir, "shots.log"))
        Environment.SetEnvironmentVariable("TTS_WAVE_DIR", Path.Combine(dir, "tts"))
        ' Redirecting ShootLogPath lets the tests check whether the log exists and what it holds
        ' without touching the program's real log.
        ShootLogPath = Path.Combine(dir, "ShootLog.txt")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ports opened by InitAllComport are closed and the list cleared, so a later test can open
        ' COM9 again on a new pty.
        For Each p In HCSerialPorts
            p.Close()
        Next
        HCSerialPorts.Clear()
        ' Spawned processes are killed and awaited before the folder is deleted, because socat and
        ' the relay hold files inside it.
        For Each p In started
            If Not p.HasExited Then p.Kill()
            p.WaitForExit()
        Next
        For Each v In savedEnv
            Environment.SetEnvironmentVariable(v.Key, v.Value)
        Next
        ShootLogPath = savedShootLog
        ' The original buttons are written back and re-read so SubClass1Content matches the disk
        ' for later tests in the collection.
        File.WriteAllText(SubClass1Path, savedButtons)
        ReadSubClass12SubClass1Content(SubClass1Path)
        Directory.Delete(dir, True)
    End Sub

    ' The button line (fields as the reader takes them) is SubClass1.tab's only line.
    Private Shared Sub Button(sn As Integer, name As String, functionStr As String)
        ' The whole file is replaced, so after the re-read this button is the only entry in
        ' SubClass1Content.
        File.WriteAllText(SubClass1Path, "S," & sn & "," & name & ",0,0,100,100,1," & functionStr & ",False,E")
        ReadSubClass12SubClass1Content(SubClass1Path)
    End Sub

    ''' <summary>
    ''' The loop polls for up to 10 seconds. DoEvents lets work the form posts to this thread run
    ''' while the test waits. The final check decides the result, so a condition met right at the
    ''' deadline still passes.
    ''' </summary>
    Private Shared Function WaitFor(check As Func(Of Boolean)) As Boolean
        Dim until As DateTime = Now.AddSeconds(10)
        While Not check() AndAlso Now < until
            Application.DoEvents()
            Thread.Sleep(50)
        End While
        Return check()
    End Function

    Private Function Start(file As String, args As String) As Process
        ' UseShellExecute must be False for output redirection. Every process is recorded so
        ' Dispose can stop it.
        Dim p As Process = Process.Start(New ProcessStartInfo(file, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        started.Add(p)
        Return p
    End Function

    ''' <summary>
    ''' An IR ball on COM7 of the WMI stand-in's folder comDir, remote "Ball ( SN = 1 )" of
    ''' Remote.tab, with the ball's test code that CheckBallComPort shoots and the code tv\on.irc.
    ''' </summary>
    Friend Shared Sub IrBall(comDir As String)
        ' An empty COM7 file with a description file is what the port listing reads from comDir.
        File.WriteAllText(Path.Combine(comDir, "COM7"), "")
        File.WriteAllText(Path.Combine(comDir, "COM7.description"), "IR-Ball")
        Directory.CreateDirectory(IRCBasePath & "!ZirSW_ir.lib\Ball-01-livingRoom")
        File.WriteAllText(IRCBasePath & "!ZirSW_ir.lib\Ball-01-livingRoom\z000-000-off.irc", "off")
        Directory.CreateDirectory(IRCBasePath & "tv")
        File.WriteAllText(IRCBasePath & "tv\on.irc", "on")
        Directory.CreateDirectory(Dir_Modules)
        ' The one Remote.tab line defines remote 000001 with its address. The reader call loads it
        ' into the remote content so "Ball ( SN = 1 )" can be resolved.
        File.WriteAllText(RemoteTabPath, "[,000001,1-122-73-82-66-00-00-01,Ball,,,]")
        ReadRemoteData2RemoteContent()
    End Sub

    <Fact>
    Public Sub IrShotGoesToTheBallWithItsFileAndAddress()
        IrBall(Path.Combine(dir, "com"))
        Button(11, "TV", "Ball ( SN = 1 )$tv\on.irc@@@@@@TV on")
        ' GenShoot takes the source of the shot and "SN|name". Here the source is empty, while
        ' PushSpeechAndLogsOfAShot passes "hotkey".
        f.GenShoot("", "11|TV")
        Dim shots() As String = File.ReadAllLines(Path.Combine(dir, "shots.log"))
        ' There are two lines: CheckBallComPort's test shot, then the button's code. The second
        ' line starts with the port number from COM7.
        Assert.Equal(2, shots.Length)
        Assert.EndsWith("/tv/on.irc" & vbTab & "1,122,73,82,66,0,0,1", shots(1))
        Assert.StartsWith("7" & vbTab, shots(1))
    End Sub

    <Fact>
    Public Sub ZWaveOnSwitchesTheNode()
        ' The controller stand-in reads the network file named at its first start in this process.
        Dim netFile As String = If(Environment.GetEnvironmentVariable("ZWAVE_NETWORK_FILE"), Path.Combine(Path.GetTempPath(), "calnenix-zwave-" & Guid.NewGuid().ToString("N") & ".txt"))
        Environment.SetEnvironmentVariable("ZWAVE_NETWORK_FILE", netFile)
        ' Earlier starts in this process hold the first controllers: every one has node 5.
        File.WriteAllText(netFile, String.Concat(Enumerable.Range(1, 6).Select(Function(i) "controller 5EED000" & i & vbLf & "node 5 SWITCH_BINARY ZW-X listening level=00" & vbLf)))
        Dim m As New Zensys.PCController.Controllers.ControllerManager
        m.Start(fmModuleManager1, f, Nothing)
        ' Registering the manager lets GenShoot find the controller by the UZB part of the device
        ' name.
        ZWaveAllControllerManagers.Add(m)
        Try
            ' The home id in hex is both the UZB part of the button's device name and the name on
            ' the controller's line in the network file.
            Dim home As String = ByteArrayToHexStr(m.DocumentModel.Controller.HomeId)
            Button(12, "Light", "ZWAVE( ID = 5 )( UZB = " & home & " )$ON@@@@@@Light on")
            f.GenShoot("", "12|Light")
            Dim lines As List(Of String) = File.ReadAllLines(netFile).ToList
            ' The line after the controller's line is its node 5. After the ON action its level
            ' must have changed from 00 to FF.
            Assert.StartsWith("node 5 ", lines(lines.IndexOf("controller " & home) + 1))
            Assert.Contains("level=FF", lines(lines.IndexOf("controller " & home) + 1))
        Finally
            ' The controller stays started, as in the program (its line is the third for the automation tests).
            If Not netFile.StartsWith(dir) Then File.WriteAllText(netFile, "")
        End Try
    End Sub

    ' A pty pair: the program's end is COM9, the test reads the other end.
    Private Function ReadFromCom9(send As Action, count As Integer) As Byte()
        Dim peer As String = Path.Combine(dir, "com", "peer9")
        ' socat links two ptys: COM9 in the com folder for the program and peer for the test.
        Start("socat", "pty,raw,echo=0,link=" & Path.Combine(dir, "com", "COM9") & " pty,raw,echo=0,link=" & peer)
        ' socat creates its links asynchronously, so the test waits for the peer link before using
        ' it.
        Assert.True(WaitFor(Function() File.Exists(peer)))
        ' With min 0 and time 10, a read on the peer returns after at most a second even when
        ' nothing has arrived. This lets the loop below reach its deadline instead of blocking.
        Process.Start("stty", "-F " & peer & " raw -echo min 0 time 10").WaitForExit()
        ' Ports are opened again only after COM9 exists, so the program's port list includes it.
        InitAllComport()
        send()
        Dim got As New List(Of Byte)
        ' A buffer size of 1 keeps FileStream from holding bytes back, so each Read returns what
        ' the pty delivered.
        Using s As New FileStream(peer, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
            Dim buf(63) As Byte
            Dim until As DateTime = Now.AddSeconds(10)
            While got.Count < count AndAlso Now < until
                ' Take keeps only the bytes the call returned. A read that returns 0 bytes adds
                ' nothing, and the loop continues until count bytes arrive or 10 seconds pass.
                got.AddRange(buf.Take(s.Read(buf, 0, buf.Length)))
            End While
        End Using
        Return got.ToArray
    End Function

    <Fact>
    Public Sub SerialDeviceCommandArrivesAsHexBytes()
        ' The device line names COM9 and ends with the Guid that the button's action refers to.
        File.WriteAllText(SerialDevicePath, "Dimmer,控制器,HD4504M_Dimms,COM9,9600,four channels,01,6f1c2a7e-1b2c-4d5e-8f90-a1b2c3d4e5f6")
        ReadSerialDevice()
        ' The leading "*" marks the command as hex, so "A0 01 FF" must arrive as those three
        ' bytes.
        Button(13, "Dim", "Dimmer (ID = 6f1c2a7e-1b2c-4d5e-8f90-a1b2c3d4e5f6)$*A0 01 FF@@@@@@Dim up")
        Assert.Equal(New Byte() {&HA0, &H1, &HFF}, ReadFromCom9(Sub() f.GenShoot("", "13|Dim"), 3))
    End Sub

    <Fact>
    Public Sub SendSignalCommandArrivesAsText()
        ' SN 14's send-signal line sends "ping" on COM9 without the "*", so it must arrive as
        ' text. The button itself has no actions.
        File.WriteAllText(SendButtonSingalPath, "S,14,COM9,ping,E")
        Button(14, "Ping", "")
        Assert.Equal("ping", Text.Encoding.ASCII.GetString(ReadFromCom9(Sub() f.GenShoot("", "14|Ping"), 4)))
    End Sub

    <Fact>
    Public Sub PowerKeyRunsShutdownWithItsArguments()
        Dim bin As String = Path.Combine(dir, "bin")
        Directory.CreateDirectory(bin)
        ' The script named shutdown appends its arguments to shutdown.args, so the test can check
        ' which arguments GenShoot passed.
        File.WriteAllText(Path.Combine(bin, "shutdown"), "#!/bin/sh" & vbLf & "echo ""$@"" >> " & Path.Combine(dir, "shutdown.args") & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(bin, "shutdown")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", bin & ":" & savedEnv("PATH"))
        ' Never the real command: the recorder must be the one found.
        Dim which As Process = Start("sh", "-c ""command -v shutdown""")
        Assert.Equal(Path.Combine(bin, "shutdown"), which.StandardOutput.ReadLine())
        Button(15, "Off", "PC$SHUTDOWN@@@@@@Shutdown")
        f.GenShoot("", "15|Off")
        Assert.True(WaitFor(Function() File.Exists(Path.Combine(dir, "shutdown.args"))))
        ' The "PC$SHUTDOWN" action must call shutdown with exactly "/s /t 0".
        Assert.Equal("/s /t 0", File.ReadAllText(Path.Combine(dir, "shutdown.args")).Trim)
    End Sub

    <Fact>
    Public Sub WrongPasswordRunsNothingAndTheRightOneRuns()
        ' SN 16 requires the password 1234 before it runs.
        File.WriteAllText(PasswordPath, "S,16,1234,E")
        Button(16, "Door", "")
        Dim typed As String = "1"
        ' The handler types into fmPW whenever it becomes visible. BeginInvoke delays the typing
        ' until the dialog is fully shown. typed is captured by the lambda, so changing it later
        ' changes the next attempt.
        Dim typing As EventHandler = Sub(s, e)
                                         If fmPW.Visible Then fmPW.BeginInvoke(Sub()
                                                                                    fmPW.txtPW.Text = typed
                                                                                    fmPW.btnOK.PerformClick()
                                                                                End Sub)
                                     End Sub
        AddHandler fmPW.VisibleChanged, typing
        Try
            Dim shots As Integer = CoreData2.CoreDataDetails.Count
            f.GenShoot("", "16|Door")
            ' A wrong password adds no shot record, creates no shoot log, and shows Lan_rStr1 in
            ' FuncDesc.
            Assert.Equal(shots, CoreData2.CoreDataDetails.Count)
            Assert.False(File.Exists(ShootLogPath))
            Assert.Equal(Lan_rStr1, f.FuncDesc.Text)
            typed = "1234"
            f.GenShoot("", "16|Door")
            ' With the right password the shot is recorded under button 16 and logged.
            Assert.Equal(16, CoreData2.CoreDataDetails.Last.incbtnID)
            Assert.Contains("16|Door", File.ReadAllText(ShootLogPath))
        Finally
            RemoveHandler fmPW.VisibleChanged, typing
        End Try
    End Sub

    <Fact>
    Public Sub PushSpeechAndLogsOfAShot()
        Dim relayLog As String = Path.Combine(dir, "relay.log")
        ' The relay build is found five folders above the test output directory.
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "PushRelay", "bin", "Debug", "net48", "PushRelay.exe")
        Dim psi As New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("PUSH_RELAY_LOG") = relayLog
        Dim relay As Process = Process.Start(psi)
        started.Add(relay)
        ' The first output line is taken as the relay's signal that it is ready before any shot is
        ' made.
        relay.StandardOutput.ReadLine()
        Dim db As String = BasePath & "\livecenter.db"
        Using c As New SQLiteConnection("Data Source=" & db)
            c.Open()
            ' The Android user with key1 is what makes the push go to "/push/Android.php" with
            ' that key.
            Dim cmd As New SQLiteCommand("insert into PushUser (account, password, pushKey, deviceType) values ('ann', 'pw', @key, 'Android')", c)
            cmd.Parameters.AddWithValue("@key", "key1")
            cmd.ExecuteNonQuery()
        End Using
        ' Push and speech lines separate their fields with "$#%" and give SN 3 its message.
        File.WriteAllText(PushPath, "S$#%3$#%Lamp is on$#%E")
        File.WriteAllText(SpeechPath, "S$#%3$#%Lamp on$#%E")
        Button(3, "Lamp", "")

        f.GenShoot("hotkey", "3|Lamp")
        ' Pushing finishes asynchronously, so the test waits until PushLog shows one pushed row.
        Assert.True(WaitFor(Function() Query(db, "select count(*) from PushLog where pushed = 1") = 1L))
        Assert.Equal("/push/Android.php" & vbTab & "Lamp is on" & vbTab & "key1", File.ReadAllText(relayLog).TrimEnd(vbLf))
        ' "Hall" is the name of the page that holds the button.
        Assert.Equal("Hall", Query(db, "select class_button_name from PushLog where button_id = 3 and description = 'Lamp is on'"))
        ' Speech writes one .txt file into TTS_WAVE_DIR, which may not exist until then.
        Assert.True(WaitFor(Function() Directory.Exists(Path.Combine(dir, "tts")) AndAlso Directory.GetFiles(Path.Combine(dir, "tts"), "*.txt").Length = 1))
        Assert.Equal("Lamp on", File.ReadAllText(Directory.GetFiles(Path.Combine(dir, "tts"), "*.txt")(0)))

        ' Each shot appends a line ending in " : " followed by its "SN|name" and CRLF.
        Assert.EndsWith(" : 3|Lamp" & vbCrLf, File.ReadAllText(ShootLogPath))
        Dim shot As CoreData.CoreDataDetail = CoreData2.CoreDataDetails.Last
        Assert.Equal(3, shot.incbtnID)
        Assert.Equal("hotkey", shot.ShootObject)
        Assert.Contains("""ShootObject"":""hotkey""", Query(db, "select button_jsondata from ActionLog2 where button_id = 3 and button_name = 'Lamp' order by rowid desc"))
        ' centerdb.sdf is also opened with SQLite, and the t_action table records the button index
        ' under its name.
        Assert.Equal(3L, Query(BasePath & "\centerdb.sdf", "select f_buttonIndex from t_action where f_buttonName = 'Lamp'"))
    End Sub

    Private Shared Function Query(file As String, sql As String) As Object
        Using c As New SQLiteConnection("Data Source=" & file)
            c.Open()
            ' Each call opens its own connection and returns the first column of the first row. A
            ' count comes back as a Long, hence the 1L and 3L comparisons.
            Return New SQLiteCommand(sql, c).ExecuteScalar()
        End Using
    End Function
End Class
