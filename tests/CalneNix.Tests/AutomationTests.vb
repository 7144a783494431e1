Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports CalneNix
Imports BraraNix.ZWave.DeviceDB

' The automation of the main screen (fmMain.Automation.vb) on the MainScreen fixture's buttons 3 Lamp,
' 5 Sprinkler (both on pages), 8 Fan: schedules, Z-Wave triggers and display, serial triggers and
' sensors on socat pseudo-terminals, hotkeys, security modes. A shot is seen in ShootLog.txt.
<Collection("MainScreen")>
Public Class AutomationTests
    ''' <summary>
    ''' The one fmMain shared through the MainScreen collection fixture, so anything a test leaves
    ''' behind (data files, security mode, open ports) is still there for the next test.
    ''' </summary>
    Private ReadOnly f As fmMain

    Public Sub New(screen As MainScreen)
        f = screen.Form
        ' xUnit builds a new instance for every test, so each test starts with UserType 0 and with
        ' the CalneNix folder under My Documents already present.
        UserType = 0
        Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\CalneNix")
    End Sub

    ''' <summary>
    ''' Counts the ShootLog lines that end in " : " plus the key, e.g. key "3|Lamp" matches a line
    ''' ending " : 3|Lamp". A missing log counts as 0, so a count taken before the first shot is
    ''' still a valid baseline.
    ''' </summary>
    Private Shared Function Shots(key As String) As Integer
        If Not File.Exists(ShootLogPath) Then Return 0
        Return File.ReadAllLines(ShootLogPath).Count(Function(l) l.EndsWith(" : " & key))
    End Function

    ' Lets the screen's timers and other threads' Invoke calls run until done() or seconds pass.
    Private Shared Sub Pump(seconds As Double, Optional done As Func(Of Boolean) = Nothing)
        ' Never fails on timeout: done is checked every 20 ms and the loop just stops at the
        ' deadline, leaving the asserts that follow to decide.
        Dim till As DateTime = Now.AddSeconds(seconds)
        Do While Now < till AndAlso (done Is Nothing OrElse Not done())
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Sub Click(control As Control, Optional button As MouseButtons = MouseButtons.Left)
        ' Calls the private lblSecurity_MouseUp by reflection with a single click at (0,0). Per
        ' the security test, clicking the label of the mode already in force returns the form to
        ' CLOSE.
        GetType(fmMain).GetMethod("lblSecurity_MouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {control, New MouseEventArgs(button, 1, 0, 0, 0)})
    End Sub

    <Fact>
    Public Sub AScheduleEntryFiresItsButtonOncePerDueTime()
        Dim due As DateTime = Now.AddSeconds(2)
        ' The blank first line, then one active every-day entry two seconds ahead, time written as
        ' HH_mm_ss, aimed at button "3|Lamp".
        File.WriteAllText(SchPath, vbCrLf & "True:every day:*:" & due.ToString("HH_mm_ss") & ":3|Lamp")
        ReadSchTAB2Schedule()
        Dim before As Integer = Shots("3|Lamp")
        Pump(6, Function() Shots("3|Lamp") > before)
        ' The extra two seconds let the timer tick past the due time again, so a second shot would
        ' show up and fail the exact count.
        Pump(2)
        Assert.Equal(before + 1, Shots("3|Lamp"))
        ' The schedule log's last line gives type, subtype, the time with colons, and the button.
        Assert.EndsWith("every day * " & due.ToString("HH:mm:ss") & " 3|Lamp", File.ReadAllLines(SchLogPath).Last)
        ' An empty schedule is reloaded so later tests get no stray Lamp shots.
        File.WriteAllText(SchPath, "")
        ReadSchTAB2Schedule()
    End Sub

    <Theory>
    <InlineData("every day", "*", "10:00:00", "2024-05-06 09:59:59", "2024-05-06 10:00:00", True)>
    <InlineData("every day", "*", "10:00:00", "2024-05-06 10:00:00", "2024-05-06 10:00:01", False)>
    <InlineData("every week", "Monday", "10:00:00", "2024-05-06 09:59:59", "2024-05-06 10:00:01", True)>
    <InlineData("every week", "Tuesday", "10:00:00", "2024-05-06 09:59:59", "2024-05-06 10:00:01", False)>
    <InlineData("someday", "2024/05/07", "10:00:00", "2024-05-06 09:59:59", "2024-05-06 10:00:01", False)>
    <InlineData("someday", "2024/05/06", "23:59:59", "2024-05-06 23:59:58", "2024-05-07 00:00:01", True)>
    <InlineData("every hour", "*", "00:30:00", "2024-05-06 13:29:59", "2024-05-06 13:30:00", True)>
    <InlineData("every hour", "*", "00:30:00", "2024-05-06 13:30:00", "2024-05-06 14:29:59", False)>
    Public Sub ScheduleDueTimePerType(type As String, subType As String, time As String, after As String, till As String, due As Boolean)
        Dim s As New sScheduleConetnt With {.IsActive = True, .SchType = type, .SchSubType = subType, .SchTime = DateTime.Parse(time)}
        ' The window is open at after and closed at till: 10:00:00 is due in (09:59:59, 10:00:00]
        ' but not in (10:00:00, 10:00:01]. Every hour matches only minutes and seconds, so
        ' 00:30:00 is due at 13:30:00.
        Assert.Equal(due, fmMain.SchDue(s, DateTime.Parse(after), DateTime.Parse(till)))
        s.IsActive = False
        Assert.False(fmMain.SchDue(s, DateTime.Parse(after), DateTime.Parse(till)))
    End Sub

    ' Node 5 of a controller 5EED0001 the stand-in keeps in the network file; the controllers
    ' before it stay for the Module Manager tests (the stand-in hands out controllers in file order).
    <Fact>
    Public Sub AZWaveNodeSwitchedOnFiresItsTriggerOnlyInAnArmedModeAndShowsItsDescription()
        Dim net As String = Environment.GetEnvironmentVariable("ZWAVE_NETWORK_FILE")
        ' Reuses a network file that is already set, else publishes a unique temp path so the
        ' controller manager reads this file.
        If net Is Nothing Then
            net = Path.Combine(Path.GetTempPath(), "calnenix-zwave-" & Guid.NewGuid().ToString("N") & ".txt")
            Environment.SetEnvironmentVariable("ZWAVE_NETWORK_FILE", net)
        End If
        ' level rewrites the whole file each time: three controllers and node 5, a listening
        ' binary switch at the given hex level.
        Dim level = Sub(hex As String) File.WriteAllText(net, "controller C0FFEE01" & vbLf & "controller 0BADCAFE" & vbLf & "controller 5EED0001" & vbLf & "node 5 BINARY_SWITCH SWITCH listening level=" & hex & vbLf)
        level("00")
        ' Keeps starting managers until the lookup finds 5EED0001, so the loop works whether or
        ' not earlier tests already took the first two controllers.
        Do
            Dim m As New Zensys.PCController.Controllers.ControllerManager
            m.Start(fmModuleManager1, fmMain1, Nothing)
            ' With every controller taken, the file's lines went to the ones started before (in order).
            If m.DocumentModel.Controller Is Nothing Then Assert.NotNull(fmModuleManager1.GetZWaveControllerByHomeID("5EED0001")) Else ZWaveAllControllerManagers.Add(m)
        Loop While fmModuleManager1.GetZWaveControllerByHomeID("5EED0001") Is Nothing
        ' Value reports from the node land in this log; turn waits on it.
        Dim log As TextBox = fmModuleManager1.GetZWaveControllerByHomeID("5EED0001").LogForm.txtLog
        Directory.CreateDirectory(ZWaveDeviceDataPath)
        XMLHandle.SerializeToXml(ZWaveDeviceDataPath & "\id_5_type_BINARY_SWITCH_.xml_5EED0001.xml", New ZDevice With {.SN = "SWITCH"})
        ' A trigger on node 5 of 5EED0001 for button 3 at value 255, and a display for button 5
        ' that maps 0 to off and 255 to on.
        File.WriteAllText(ZTriggerPath, "S,3,ZWAVE( ID = 5 )( UZB = 5EED0001 ),x,x,255,True,x,COM1,AA,9600,x,False,E")
        File.WriteAllText(ZDisplayPath, "S,5,ZWAVE( ID = 5 )( UZB = 5EED0001 ),x,x,0#off,255#on,True,1,x,E")
        ReadSubClass12SubClass1Content(SubClass1Path)
        ' Remembers the log length, changes the level, waits up to 3 s for a new NodeID:005 line
        ' ending in that value, then lets RunZWave act on it.
        Dim turn = Sub(hex As String)
                       Dim lines As Integer = log.Lines.Length
                       level(hex)
                       Pump(3, Function() log.Lines.Skip(lines).Any(Function(l) l.Contains("NodeID:005") AndAlso l.EndsWith("Value=" & hex)))
                       f.RunZWave()
                   End Sub
        ' Even in CLOSE, RunZWave updates the display; only the trigger needs an armed mode.
        f.SecurityMode = SecurityLevel.CLOSE
        f.RunZWave()
        Assert.Equal("off", lblSubClassStatusValue(5).Text)
        Dim before As Integer = Shots("3|Lamp")
        turn("FF")
        Assert.Equal("on", lblSubClassStatusValue(5).Text)
        Assert.Equal(before, Shots("3|Lamp"))
        ' Back to 00 first, so arming and then switching to FF makes a fresh edge to 255. The
        ' second RunZWave sees no change and must not shoot again.
        turn("00")
        Click(f.lblOut)
        turn("FF")
        f.RunZWave()
        Assert.Equal(before + 1, Shots("3|Lamp"))
        Assert.Equal("255", SubClass1Content.First(Function(g) g.SN = 3).ZTriggerShootStatus)
        ' Clicking lblOut again returns to CLOSE for the tests that follow.
        Click(f.lblOut)
    End Sub

    <Theory>
    <InlineData("-1|-1", "255|0", "255|0", "AND", False)>
    <InlineData("0|0", "255|0", "255|0", "AND", True)>
    <InlineData("0|0", "255|255", "255|0", "AND", False)>
    <InlineData("255|0", "255|0", "255|0", "AND", False)>
    <InlineData("255|0", "255|255", "255|255", "AND", True)>
    <InlineData("0|0", "255|255", "255|0", "OR", True)>
    <InlineData("255|0", "255|255", "255|255", "OR", True)>
    <InlineData("255|0", "255|0", "255|255", "OR", False)>
    <InlineData("P0,T20°C", "P255,T26.5°C,H55%", "P255&T>25", "", True)>
    <InlineData("P255,T24°C", "P255,T26°C", "T>25", "", True)>
    <InlineData("P255,T26°C", "P255,T27°C", "T>25", "", False)>
    Public Sub ZTriggerFiresOnAnEdgeOfItsConditions(previous As String, status As String, value As String, operation As String, fires As Boolean)
        ' -1 means no earlier reading, so nothing fires. AND fires when all items match now but
        ' did not all match before; OR fires when some item newly matches: 255|0 to 255|255
        ' against 255|255 fires. A text condition such as T>25 fires on 24 to 26 but not on 26 to
        ' 27.
        Assert.Equal(fires, fmMain.ZTriggerFires(previous.Split("|"c), status.Split("|"c), value.Split("|"c), operation))
    End Sub

    <Fact>
    Public Sub SecurityModesArmTheButtonsTheirWindowsAndSecurityTabSay()
        Click(f.lblSLEEP)
        Assert.Equal(SecurityLevel.SLEEP, f.SecurityMode)
        security_SLEEP_weekday = "1111111"
        security_SLEEP_duration_startTime = "22:00:00"
        security_SLEEP_duration_endTime = "06:00:00"
        ' The SLEEP window runs from 22:00 to 06:00 across midnight: 23:30 is inside it, noon is
        ' not.
        Assert.Equal(SecurityLevel.SLEEP, f.CurrentSecurityLevel(#5/6/2024 11:30:00 PM#))
        Assert.Equal(SecurityLevel.CLOSE, f.CurrentSecurityLevel(#5/6/2024 12:00:00 PM#))
        ' Clearing the second digit drops Monday 2024-05-06, so 23:30 falls back to CLOSE.
        security_SLEEP_weekday = "1011111"
        Assert.Equal(SecurityLevel.CLOSE, f.CurrentSecurityLevel(#5/6/2024 11:30:00 PM#))
        security_SLEEP_duration_startTime = "00:00:00"
        security_SLEEP_duration_endTime = "23:59:59"
        security_SLEEP_weekday = "1111111"
        ' Records are split by "$#%" between S and E: button 3 is armed in OUTLEISURE, button 5 in
        ' SLEEP.
        File.WriteAllText(SecurityPath, "S$#%3$#%OUTLEISURE$#%E" & vbCrLf & "S$#%5$#%SLEEP$#%E")
        ReadSubClass12SubClass1Content(SubClass1Path)
        Assert.False(f.IsArmed(3))
        Assert.True(f.IsArmed(5))
        ' Leaving SLEEP for OUT arms 3 and disarms 5; a second click ends in CLOSE.
        Click(f.lblOut)
        Assert.True(f.IsArmed(3))
        Assert.False(f.IsArmed(5))
        Click(f.lblOut)
        Assert.Equal(SecurityLevel.CLOSE, f.SecurityMode)
        Assert.False(f.IsArmed(3))
        ' The file is deleted and reloaded so later tests see no security assignments.
        File.Delete(SecurityPath)
        ReadSubClass12SubClass1Content(SubClass1Path)
    End Sub

    ' A pseudo-terminal pair from socat: the program's port COMn and the device's end peern.
    Private Shared Function Pty(dir As String, n As Integer) As Process
        ' Links two raw, echo-free pseudo-terminals; the program opens COMn while the test writes
        ' to peern. The call waits up to 5 s for both links.
        Dim p As Process = Process.Start(New ProcessStartInfo("socat", $"pty,raw,echo=0,link={dir}/COM{n} pty,raw,echo=0,link={dir}/peer{n}") With {.UseShellExecute = False})
        Pump(5, Function() File.Exists($"{dir}/COM{n}") AndAlso File.Exists($"{dir}/peer{n}"))
        Return p
    End Function

    Private Shared Sub Send(dir As String, n As Integer, bytes() As Byte)
        Using s As New FileStream($"{dir}/peer{n}", FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
            s.Write(bytes, 0, bytes.Length)
        End Using
    End Sub

    <Fact>
    Public Sub ASerialCodeFiresItsButtonOncePerIgnorePeriodAndAGY39FrameShowsTemperatureHumidity()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "calnenix-com-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        ' The directory must be set before InitAllComport opens the ports.
        Environment.SetEnvironmentVariable("SERIAL_COM_DIR", dir)
        Dim ptys() As Process = {Pty(dir, 7), Pty(dir, 8)}
        Try
            File.WriteAllText(ZTriggerPath, "S,8,,x,x,,False,x,COM7,HELLO,9600,x,True,x,HELLO,door,30,,,0,,,0,,,0,False,E")
            ' Sensor gy on COM8 is bound to button 5 by its id guid-gy, with the condition
            ' T>25&H<60.
            File.WriteAllText(SerialDevicePath, "gy,sensor,GY_39_4In1,COM8,9600,desc,01,guid-gy")
            File.WriteAllText(ButtonSerialDeviceSensorPath, "S,5,True,guid-gy,T>25&H<60,E")
            ReadSerialDevice()
            ReadSubClass12SubClass1Content(SubClass1Path)
            ' The device list and button content are read before the ports open.
            InitAllComport()
            Click(f.lblOut)
            Dim fan As Integer = Shots("8|Fan"), sprinkler As Integer = Shots("5|Sprinkler")
            Send(dir, 7, Text.Encoding.ASCII.GetBytes("HELLO"))
            Pump(5, Function() Shots("8|Fan") > fan)
            ' A second HELLO inside the same period must not add a Fan shot.
            Send(dir, 7, Text.Encoding.ASCII.GetBytes("HELLO"))
            Pump(2)
            Assert.Equal(fan + 1, Shots("8|Fan"))
            Assert.Equal("1", lblSubClass1(8).CustomNameAndValue)
            ' GY-39: a 9-byte frame, then at 9 the 15-byte one: 26.00 °C at 13-14, 55.00 % at 19-20.
            Dim frame() As Byte = {&H5A, &H5A, &H15, 4, 0, 0, 0, 0, 0, &H5A, &H5A, &H45, 10, &HA, &H28, 0, 0, 0, 100, &H15, &H7C, 3, &HE8, 0}
            Send(dir, 8, frame)
            Pump(5, Function() Shots("5|Sprinkler") > sprinkler)
            ' The shown values are the frame's temperature and humidity. They meet the condition,
            ' so Sprinkler fires.
            Assert.Equal("26,55", lblSubClass1(5).CustomNameAndValue)
            Assert.Equal(sprinkler + 1, Shots("5|Sprinkler"))
            ' The condition already held, so the identical frame gives no new shot.
            Send(dir, 8, frame)
            Pump(2)
            Assert.Equal(sprinkler + 1, Shots("5|Sprinkler"))
        Finally
            ' Disarms, then closes every program port before killing socat. HCSerialPorts is
            ' emptied so later tests start without ports.
            Click(f.lblOut)
            For Each p In HCSerialPorts
                p.Close()
            Next
            HCSerialPorts.Clear()
            For Each p In ptys
                p.Kill()
                p.WaitForExit()
            Next
            Directory.Delete(dir, True)
        End Try
    End Sub

    <Theory>
    <InlineData("T>25&H<60", 26.0, 55.0, True)>
    <InlineData("T>25&H<60", 26.0, 65.0, False)>
    <InlineData("T<25", 26.0, 55.0, False)>
    <InlineData("H=55", 26.0, 55.0, True)>
    <InlineData("CO>50", 26.0, 55.0, False)>
    <InlineData("", 26.0, 55.0, False)>
    Public Sub SensorConditionsHoldWhenAllTheirItemsDo(condition As String, temp As Double, humid As Double, met As Boolean)
        ' Every &-joined item must hold. An item naming a sensor not passed in (CO) fails, and so
        ' does an empty condition.
        Assert.Equal(met, fmMain.SensorConditionMet(condition, "T", temp, "H", humid))
    End Sub

    <Fact>
    Public Sub AHotkeyPressRunsItsButtonAndTgHotkeyTogglesTheHook()
        File.WriteAllText(HotKeyPath, "S,3,F6,E")
        ReadSubClass12SubClass1Content(SubClass1Path)
        Dim before As Integer = Shots("3|Lamp")
        Dim press As Message = Message.Create(f.Handle, &H100, New IntPtr(Keys.F6), IntPtr.Zero)
        ' The hook handles a key-down for F6 synchronously: True marks the message as consumed,
        ' and the Lamp shot is already logged without pumping.
        Assert.True(CType(f.KeyboardHook, IMessageFilter).PreFilterMessage(press))
        Assert.Equal(before + 1, Shots("3|Lamp"))
        Dim was As Boolean = isHotKeyEnable
        ' Each call flips isHotKeyEnable and stores the new state as "1" or "0" under HKCU. The
        ' second call restores the starting setting.
        GetType(fmMain).GetMethod("tgHotkey_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.tgHotkey, EventArgs.Empty})
        Assert.NotEqual(was, isHotKeyEnable)
        Assert.Equal(If(was, "0", "1"), My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\CalneNix\Setting", "HOTKEY_ENABLE", ""))
        GetType(fmMain).GetMethod("tgHotkey_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.tgHotkey, EventArgs.Empty})
        Assert.Equal(was, isHotKeyEnable)
    End Sub
End Class
