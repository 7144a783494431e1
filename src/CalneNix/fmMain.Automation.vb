Imports System.Text.RegularExpressions
Imports BraraNix.ZWave.DeviceDB

''' <summary>
''' Automation: schedules, Z-Wave triggers and status, serial triggers and sensors, hotkeys,
''' security modes.
''' </summary>
Partial Class fmMain

    Private WithEvents TimerAutomation As Timer
    ''' <summary>
    ''' The mode picked with lblOut / lblSLEEP / lblLEISURE; CLOSE (disarmed) when none is.
    ''' </summary>
    Friend SecurityMode As SecurityLevel = SecurityLevel.CLOSE
    ''' <summary>The schedule runner's last look at the clock; what fell due after it runs.</summary>
    Private SchLastCheck As DateTime = Now
    Private SaverRunning As Boolean

    Private Sub StartAutomation()
        AddHandler KeyboardHook.KeyDown, AddressOf HotKeyPressed
        AddHandler fmFunctionKeySetting.VisibleChanged, AddressOf FunctionKeySetting_VisibleChanged
        ShowSecurityMode()
        Try
            InitAllComport()
        Catch ex As Exception
            debugAP(ex)
        End Try
        TimerAutomation = New Timer(components) With {.Interval = 1000, .Enabled = True}
    End Sub

    Private Sub TimerAutomation_Tick(sender As Object, e As EventArgs) Handles TimerAutomation.Tick
        RunSchedule()
        RunZWave()
    End Sub

    ''' <summary>A True/False flag of the data files, as the readers keep it.</summary>
    Friend Shared Function IsOn(ByVal flag As String) As Boolean
        Return Trim(flag & "").ToUpper = "TRUE"
    End Function

#Region "Schedules"
    ''' <summary>
    ''' True when a due time of the entry lies in (after, till]: "every day" at SchTime, "every
    ''' week" on the day named in SchSubType, "someday" on the date SchSubType (yyyy/MM/dd, as frmSch
    ''' writes it), "every hour" at SchTime's minute and second.
    ''' </summary>
    Public Shared Function SchDue(ByVal s As sScheduleConetnt, ByVal after As DateTime, ByVal till As DateTime) As Boolean
        If IsNothing(s) OrElse Not s.IsActive Then Return False
        Dim due As DateTime
        If s.SchType = "every hour" Then
            due = till.Date.AddHours(till.Hour).AddMinutes(s.SchTime.Minute).AddSeconds(s.SchTime.Second)
            If due > till Then due = due.AddHours(-1)
        Else
            due = till.Date + s.SchTime.TimeOfDay
            If due > till Then due = due.AddDays(-1)
            Select Case s.SchType
                Case "every day"
                Case "every week" : If due.DayOfWeek.ToString <> s.SchSubType Then Return False
                Case "someday" : If Format(due, "yyyy/MM/dd") <> s.SchSubType Then Return False
                Case Else : Return False
            End Select
        End If
        Return due > after
    End Function

    ''' <summary>
    ''' Fires each active entry of Schedule() (re-read by frmSch when it saves) once per due time:
    ''' a button key "SN|name" through GenShoot, SHUTDOWN / RESTART / LOG OFF through
    ''' RunPowerAction; each shot goes to SchLog.txt.
    ''' </summary>
    Public Sub RunSchedule()
        If SchShootWorking OrElse IsNothing(Schedule) Then Exit Sub
        Dim till As DateTime = Now
        SchShootWorking = True
        Try
            For Each s As sScheduleConetnt In Schedule.ToArray
                If Not SchDue(s, SchLastCheck, till) Then Continue For
                WriteSchLog(till.ToString & " : " & s.SchType & " " & s.SchSubType & " " & Format(s.SchTime, "HH:mm:ss") & " " & s.RButton & vbCrLf)
                If s.RButton = "SHUTDOWN" Or s.RButton = "RESTART" Or s.RButton = "LOG OFF" Then
                    RunPowerAction(s.RButton)
                Else
                    GenShoot("", s.RButton)
                End If
            Next
        Catch ex As Exception
            debugAP(ex)
        Finally
            SchLastCheck = till
            SchShootWorking = False
        End Try
    End Sub
#End Region

#Region "Security modes"
    ''' <summary>
    ''' The word of a mode in security.tab (Setting\security_OUT, default OUT, ...), its weekdays
    ''' (seven 0/1, Sunday first) and its time window.
    ''' </summary>
    Private Function SecuritySetting(ByVal mode As SecurityLevel) As String()
        Select Case mode
            Case SecurityLevel.OUT : Return {security_OUT, security_OUT_weekday, security_OUT_duration_startTime, security_OUT_duration_endTime}
            Case SecurityLevel.SLEEP : Return {security_SLEEP, security_SLEEP_weekday, security_SLEEP_duration_startTime, security_SLEEP_duration_endTime}
            Case Else : Return {security_LEISURE, security_LEISURE_weekday, security_LEISURE_duration_startTime, security_LEISURE_duration_endTime}
        End Select
    End Function

    ''' <summary>
    ''' The picked mode while the clock is on one of its weekdays and inside its time window (a
    ''' window whose end lies before its start runs over midnight), else CLOSE.
    ''' </summary>
    Friend Function CurrentSecurityLevel(ByVal time As DateTime) As SecurityLevel
        If SecurityMode = SecurityLevel.CLOSE Then Return SecurityLevel.CLOSE
        Dim w() As String = SecuritySetting(SecurityMode)
        If Mid(w(1), time.DayOfWeek + 1, 1) <> "1" Then Return SecurityLevel.CLOSE
        Dim t As TimeSpan = time.TimeOfDay, first As TimeSpan = TimeSpan.Parse(w(2)), last As TimeSpan = TimeSpan.Parse(w(3))
        If If(first <= last, t >= first And t <= last, t >= first Or t <= last) Then Return SecurityMode
        Return SecurityLevel.CLOSE
    End Function

    ''' <summary>
    ''' A button's triggers are armed when the current level's word is in its security.tab text (no
    ''' line: all three modes); CLOSE arms none.
    ''' </summary>
    Public Function IsArmed(ByVal sn As Long) As Boolean
        Dim level As SecurityLevel = CurrentSecurityLevel(Now)
        If level = SecurityLevel.CLOSE OrElse IsNothing(SubClass1Content) Then Return False
        Dim g As sGenContent = Array.Find(SubClass1Content, Function(k) k.SN = sn)
        Return Not IsNothing(g) AndAlso (IsNothing(g.security) OrElse g.security.Contains(SecuritySetting(level)(0)))
    End Function

    ''' <summary>
    ''' Left click picks a mode (again: CLOSE); right click opens the mode's weekday/time window.
    ''' </summary>
    Private Sub lblSecurity_MouseUp(sender As Object, e As MouseEventArgs) Handles lblOut.MouseUp, lblSLEEP.MouseUp, lblLEISURE.MouseUp
        Dim mode As SecurityLevel = If(sender Is lblOut, SecurityLevel.OUT, If(sender Is lblSLEEP, SecurityLevel.SLEEP, SecurityLevel.LEISURE))
        If e.Button = MouseButtons.Right Then
            Dim w() As String = SecuritySetting(mode)
            Dim ask As New AskAlarmDuration With {.weekday = w(1), .dur_startTime = w(2), .dur_endTime = w(3)}
            If ask.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            My.Computer.Registry.SetValue(SettingKey, "security_" & mode.ToString & "_weekday", ask.weekday)
            My.Computer.Registry.SetValue(SettingKey, "security_" & mode.ToString & "_duration_startTime", ask.dur_startTime)
            My.Computer.Registry.SetValue(SettingKey, "security_" & mode.ToString & "_duration_endTime", ask.dur_endTime)
            LoadWebSetting()
            Exit Sub
        End If
        SecurityMode = If(SecurityMode = mode, SecurityLevel.CLOSE, mode)
        ShowSecurityMode()
    End Sub

    Private Sub ShowSecurityMode()
        lblOut.BackColor = If(SecurityMode = SecurityLevel.OUT, Color.OrangeRed, pnlOption.BackColor)
        lblSLEEP.BackColor = If(SecurityMode = SecurityLevel.SLEEP, Color.OrangeRed, pnlOption.BackColor)
        lblLEISURE.BackColor = If(SecurityMode = SecurityLevel.LEISURE, Color.OrangeRed, pnlOption.BackColor)
    End Sub

    ''' <summary>
    ''' Runs an automatic shot of a button when its triggers are armed.
    ''' </summary>
    Private Function ArmedShoot(ByVal g As sGenContent) As Boolean
        If Not IsArmed(g.SN) Then Return False
        GenShoot("", g.SN & "|" & g.cName)
        Return True
    End Function
#End Region

#Region "Z-Wave triggers and status"
    ''' <summary>
    ''' Status of the node a ZTrigger/ZDisplay device field names ("... ID = node )( UZB = home
    ''' ..."), as the Module Manager reads it: listening nodes by GetListeningNodeStatus, the others
    ''' by GetNodeStatus, GetNodeButtonStatus for models neither knows; "" without a node file.
    ''' </summary>
    Public Function ZNodeStatus(ByVal deviceID As String, ByRef listening As Boolean, ByRef model As String) As String
        Dim m As Match = Regex.Match(deviceID & "", "ID = (\d+) \)\( UZB = (\w+)")
        If Not m.Success Then Return ""
        Dim id As String = m.Groups(1).Value
        Dim ctl As Zensys.PCController.Controllers.ControllerManager = fmModuleManager1.GetZWaveControllerByHomeID(m.Groups(2).Value)
        Dim zd As ZDevice = fmModuleManager1.GetZDevice(CByte(id), ctl)
        If IsNothing(zd) Then Return ""
        model = zd.SN
        listening = ctl.DocumentModel.Devices.Any(Function(d) d.Id.ToString = id AndAlso d.IsListening)
        Dim status As String = If(listening, fmModuleManager1.GetListeningNodeStatus(id, zd.SN, zd.Manufactuarer, ctl), fmModuleManager1.GetNodeStatus(id, zd.SN, zd.Manufactuarer, ctl))
        If status = "" Then status = fmModuleManager1.GetNodeButtonStatus(id, zd.SN, zd.Manufactuarer, ctl)
        Return status & ""
    End Function

    ''' <summary>
    ''' Whether a node status meets a trigger value: the same text, or, for the composite statuses
    ''' of sensor nodes ("P255,T26.5°C,H55%"), the terms of fmZWaveSetPIR_TEMP ("P255", "T&gt;25",
    ''' joined by "&amp;") read as SensorConditionMet reads them.
    ''' </summary>
    Public Shared Function ZValueMet(ByVal status As String, ByVal value As String) As Boolean
        If status = "" OrElse status = "-1" Then Return False
        If status = value Then Return True
        Dim nameValue As New List(Of Object)
        For Each m As Match In Regex.Matches(status, "([A-Z]+)(-?[\d.]+)")
            nameValue.AddRange({m.Groups(1).Value, Val(m.Groups(2).Value)})
        Next
        Return SensorConditionMet(Regex.Replace(value & "", "(^|&)\s*([A-Z]+)(?=-?[\d.])", "$1$2="), nameValue.ToArray)
    End Function

    ''' <summary>
    ''' True when a condition is met now and was not with the status read before it (the first
    ''' read after loading, "-1" before, is no change), and the conditions hold together: both for
    ''' AND, either for OR.
    ''' </summary>
    Public Shared Function ZTriggerFires(ByVal previous() As String, ByVal status() As String, ByVal value() As String, ByVal operation As String) As Boolean
        Dim edge As Boolean, met(status.Length - 1) As Boolean
        For k As Integer = 0 To status.Length - 1
            met(k) = ZValueMet(status(k), value(k))
            edge = edge Or (met(k) AndAlso previous(k) <> "-1" AndAlso Not ZValueMet(previous(k), value(k)))
        Next
        Return edge AndAlso If(operation = "OR", met.Contains(True), Not met.Contains(False))
    End Function

    ''' <summary>
    ''' One look at the nodes: ZDisplay buttons show the description of their node's value on
    ''' lblSubClassStatusValue, ZTrigger(2) buttons fire when their condition is reached and send
    ''' their serial commands; changed values go to the web page's database.
    ''' </summary>
    Public Sub RunZWave()
        If IsNothing(SubClass1Content) Then Exit Sub
        For Each g As sGenContent In SubClass1Content
            Try
                Dim listening As Boolean, model As String = ""
                If IsOn(g.ZDisplayEnable) AndAlso g.ZDisplayDeviceID <> "" Then
                    Dim status As String = ZNodeStatus(g.ZDisplayDeviceID, listening, model)
                    Dim ch() As String = Split(status, "/")
                    If Val(g.ZDisplayMultiSwitchCH) >= 1 And Val(g.ZDisplayMultiSwitchCH) <= ch.Length Then status = ch(Val(g.ZDisplayMultiSwitchCH) - 1)
                    If status <> g.ZDisplayPreviosStatus Then
                        g.ZDisplayPreviosStatus = status
                        g.ZDisplayPreviosStatusTicks = Now.Ticks
                        g.ZDisplayValue = If(status = g.ZDisplaySetValue1, g.ZDisplayDescription1, If(status = g.ZDisplaySetValue2, g.ZDisplayDescription2, If(status = g.ZDisplaySetValue3, g.ZDisplayDescription3, status)))
                        If g.SN < lblSubClassStatusValue.Length AndAlso Not IsNothing(lblSubClassStatusValue(g.SN)) Then lblSubClassStatusValue(g.SN).Text = g.ZDisplayValue
                        ZStatusToWeb(g, listening, status, model, g.ZDisplayValue, 0)
                    End If
                End If
                If IsOn(g.ZTriggerEnable) AndAlso g.ZTriggerDeviceID(0) <> "" Then
                    Dim n As Integer = If(g.ZTriggerDeviceID(1) <> "", 2, 1)
                    Dim status(n - 1) As String
                    For k As Integer = 0 To n - 1
                        status(k) = ZNodeStatus(g.ZTriggerDeviceID(k), listening, model)
                    Next
                    Dim fires As Boolean = ZTriggerFires(g.ZTriggerPreviosStatus.ToArray, status, g.ZTriggerValue.ToArray, g.ZTriggerOperation)
                    If status(0) <> g.ZTriggerPreviosStatus(0) Or fires Then ZStatusToWeb(g, listening, status(0), model, "", If(fires, 1, 0))
                    For k As Integer = 0 To n - 1
                        If status(k) <> g.ZTriggerPreviosStatus(k) Then g.ZTriggerPreviosStatusTicks(k) = Now.Ticks
                        g.ZTriggerPreviosStatus(k) = status(k)
                    Next
                    If fires AndAlso ArmedShoot(g) Then
                        g.ZTriggerShootStatus = String.Join("/", status)
                        SendTriggerSignals(g)
                    End If
                End If
            Catch ex As Exception
                debugAP(ex)
            End Try
        Next
    End Sub

    Private Sub ZStatusToWeb(ByVal g As sGenContent, ByVal listening As Boolean, ByVal status As String, ByVal model As String, ByVal tooltip As String, ByVal alarm As Integer)
        If IsNothing(webDB) Then Exit Sub
        If listening Then
            webDB.InsertListeningStatus(g.SN, Now.Ticks, status, g.cName, model, tooltip, alarm)
        Else
            webDB.InsertDeviceStatus(g.SN, Now.Ticks, status, g.cName, model, tooltip, alarm)
        End If
    End Sub

    ''' <summary>
    ''' The serial commands of a fired Z-Wave trigger (ZTrigger.tab) on its port opened by
    ''' InitAllComport: each at most once per its ignore period (seconds); hex commands may start
    ''' with "*".
    ''' </summary>
    Private Sub SendTriggerSignals(ByVal g As sGenContent)
        If Not IsOn(g.TriggerSendSignalEnable) Then Exit Sub
        Dim port As RJCP.IO.Ports.SerialPortStream = HCSerialPorts.Find(Function(p) p.PortName = g.TriggerSendSignalComPort)
        If IsNothing(port) Then Exit Sub
        For j As Integer = 0 To 3
            Dim cmd As String = g.TriggerSendSignalCmd(j) & ""
            If cmd = "" OrElse Now < g.PreviousTriggerDatetime(j).AddSeconds(g.TriggerSendSignalNextTriggerPeriod(j)) Then Continue For
            g.PreviousTriggerDatetime(j) = Now
            Dim data() As Byte = If(g.TriggerSendSignalIsHex, HexStringToByteArray(cmd.TrimStart("*"c)), StrToByteArray(cmd))
            port.Write(data, 0, data.Length)
        Next
    End Sub
#End Region

#Region "Serial sensors"
    ''' <summary>
    ''' A sensor condition (ButtonSerialDeviceSensorPath.tab field 4, from the fmSerialSet* dialogs):
    ''' items "name op number" joined by "&amp;", all of which must hold; op is &gt;, &lt; or =;
    ''' names T, H, L, P (GY-39 temperature, humidity, lux, pressure), CO (CJ-200B), HUMAN (DL-S24G:
    ''' 0 someone there, 1 nobody, as HandleComPortRecData decodes it).
    ''' nameValue holds the decoded values as name, value, name, value ...; "" never holds.
    ''' </summary>
    Public Shared Function SensorConditionMet(ByVal condition As String, ByVal ParamArray nameValue() As Object) As Boolean
        If Trim(condition & "") = "" Then Return False
        For Each item As String In Split(condition, "&")
            Dim m As Match = Regex.Match(item, "^\s*(\w+)\s*([<>=])\s*(-?[\d.]+)\s*$")
            Dim i As Integer = Array.IndexOf(nameValue, m.Groups(1).Value)
            If Not m.Success OrElse i < 0 Then Return False
            Dim v As Double = nameValue(i + 1), limit As Double = Val(m.Groups(3).Value)
            If Not If(m.Groups(2).Value = ">", v > limit, If(m.Groups(2).Value = "<", v < limit, v = limit)) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Called by HandleComPortRecData (on the port's thread) for each button bound to a sensor,
    ''' with the decoded values: on the screen's thread, the button fires when its condition starts
    ''' to hold.
    ''' </summary>
    Public Sub SerialSensorValues(ByVal g As sGenContent, ByVal ParamArray nameValue() As Object)
        If InvokeRequired Then
            BeginInvoke(Sub() SerialSensorValues(g, nameValue))
            Exit Sub
        End If
        If Not IsOn(g.SerialDevice_IsEnable) Then Exit Sub
        Dim met As Boolean = SensorConditionMet(g.SerialDevice_TriggerCondition, nameValue)
        If met AndAlso Not g.SerialDevice_Type_IsActivate AndAlso ArmedShoot(g) Then g.SerialDevice_Type_IsActivateDateTime = Now
        g.SerialDevice_Type_IsActivate = met
    End Sub
#End Region

#Region "Hotkeys"
    ''' <summary>
    ''' A key the hook reports: the wake-up key (fmFunctionKeySetting, Setting\WakeUpKey) brings the
    ''' main screen up; a key a button holds in HotKey.tab (text as KeysConverter writes it, e.g.
    ''' "Ctrl+F5") runs that button.
    ''' </summary>
    Private Sub HotKeyPressed(sender As Object, e As KeyEventArgs)
        Dim key As String = New KeysConverter().ConvertToString(e.KeyData)
        If key = My.Computer.Registry.GetValue(SettingKey, "WakeUpKey", "") & "" Then
            e.Handled = True
            If WindowState = FormWindowState.Minimized Then WindowState = FormWindowState.Normal
            Show()
            Activate()
            Exit Sub
        End If
        If IsNothing(SubClass1Content) Then Exit Sub
        Dim g As sGenContent = Array.Find(SubClass1Content, Function(k) String.Equals(Trim(k.HotKey & ""), key, StringComparison.OrdinalIgnoreCase))
        If IsNothing(g) Then Exit Sub
        e.Handled = True
        ShootBySubclassSn(g.SN)
    End Sub

    Private Sub tgHotkey_Click(sender As Object, e As EventArgs) Handles tgHotkey.Click
        My.Computer.Registry.SetValue(SettingKey, "HOTKEY_ENABLE", If(isHotKeyEnable, "0", "1"))
        LoadWebSetting()
    End Sub

    ''' <summary>
    ''' While the function key setting is open the hook is off (its keys are being typed); OK keeps
    ''' the pressed key as the wake-up key.
    ''' </summary>
    Private Sub FunctionKeySetting_VisibleChanged(sender As Object, e As EventArgs)
        If fmFunctionKeySetting.Visible Then
            KeyboardHook.RemoveHook()
            Exit Sub
        End If
        If isHotKeyEnable Then KeyboardHook.InstallHook()
        If fmFunctionKeySetting.DialogResult = DialogResult.OK AndAlso fmFunctionKeySetting.HotKeyData <> Keys.None Then
            My.Computer.Registry.SetValue(SettingKey, "WakeUpKey", New KeysConverter().ConvertToString(fmFunctionKeySetting.HotKeyData))
        End If
    End Sub
#End Region

    ''' <summary>
    ''' IR learning (SaverFunc) starts with a click on SAVER or its switch and stops with the next.
    ''' </summary>
    Private Sub btnSaverRecord2_Click(sender As Object, e As EventArgs) Handles btnSaverRecord2.Click, UseSaver2.Click
        If SaverRunning Then
            IsSaverStop = True
            Exit Sub
        End If
        SaverRunning = True
        btnSaverRecord2.Image = My.Resources.MyResource.baseline_toggle_on_black_36dp
        SaverFunc()
        btnSaverRecord2.Image = My.Resources.MyResource.baseline_toggle_off_black_36dp
        SaverRunning = False
    End Sub

End Class
