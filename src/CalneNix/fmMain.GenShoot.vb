Imports System.Text.RegularExpressions
Imports System.Threading

''' <summary>
''' Running a function button: ShowGen (its click) and GenShoot (its actions and logs).
''' </summary>
Partial Class fmMain

    ''' <summary>The IR ball's port as CheckBallComPort found it; "0" while none is found.</summary>
    Private ballPort As String = "0"
    ''' <summary>The SQL CE action log on BasePath\centerdb.sdf (HandleSQLCe puts it there at load).</summary>
    Private actionDB As BraraNix.DBControl.IDBController

    ''' <summary>
    ''' Runs the function button whose key is "SN|name": asks for its password (PW.tab) and runs
    ''' only on a match, then its actions in order, its serial command (SendSignal.tab), its push
    ''' and speech messages, and logs the shot. shootObject names what shot it ("" for a click)
    ''' and is kept in CoreData2 and ActionLog2.
    ''' Actions (FunctionStr, ";"-separated "ModuleID$FunctionID1$FunctionID2...@delays@@@@@Name";
    ''' delays = milliseconds to wait after each FunctionID, "$"-separated, empty for none):
    ''' - IR: ModuleID "&lt;remote name&gt; ( SN = &lt;SN&gt; )", an IR ball of modules\Remote.tab (its
    '''   DeviceID holds the 8 address numbers); FunctionID the .irc file relative to BasePath\irc\,
    '''   e.g. "Ball-01\tv-on.irc".
    ''' - Z-Wave: ModuleID "ZWAVE( ID = &lt;node&gt; )( UZB = &lt;homeIdHex&gt; )"; FunctionID "ON", "OFF"
    '''   or a level 0-99.
    ''' - Serial device: ModuleID "&lt;device name&gt; (ID = &lt;guid&gt;)" of SerialDevice.tab; FunctionID the
    '''   command for its port.
    ''' - PC: ModuleID "PC"; FunctionID "SHUTDOWN", "RESTART" or "LOG OFF".
    ''' A serial command (here and in SendSignal.tab) starting with "*" is hex bytes ("*A0 01 FF"),
    ''' any other is sent as its text.
    ''' </summary>
    Public Sub GenShoot(ByVal shootObject As String, ByVal key As String)
        If InvokeRequired Then
            Invoke(Sub() GenShoot(shootObject, key))
            Exit Sub
        End If
        Dim g As sGenContent = Array.Find(SubClass1Content, Function(c) c.SN.ToString = Split(key, "|")(0))
        If IsNothing(g) Then Exit Sub
        If g.Password <> "" Then
            If fmPW.ShowDialog(Me) <> DialogResult.OK OrElse fmPW.PW <> g.Password Then
                FuncDesc.Text = Lan_rStr1
                Exit Sub
            End If
        End If
        FuncDesc.Text = g.cName
        For Each m As cFunctions In g.sFunction
            If IsNothing(m.FunctionID) Then Continue For
            For k As Integer = 0 To m.FunctionID.Length - 1
                Try
                    RunAction(m.ModuleID, m.FunctionID(k))
                Catch ex As Exception
                    debugAP(ex)
                End Try
                If Not IsNothing(m.DelayID) AndAlso k < m.DelayID.Length AndAlso Val(m.DelayID(k)) > 0 Then Delay(Val(m.DelayID(k)))
            Next
        Next
        If g.SendSignalComPort <> "" Then QueueSignal(g.SendSignalComPort, g.SendSignalCmd, g.SendSignalBaudrate)

        If IsPushEnable = "1" And g.pushMessage <> "" Then
            ' The page (side-menu button) whose IncFunction lists this button.
            Dim page As sIncSubclassContent = Array.Find(IncContent, Function(p) PageItem(p, g.SN.ToString) IsNot Nothing)
            webDB.SendPush(page.SN, page.cName, g.SN, g.cName, DateTime.UtcNow, g.pushMessage)
        End If
        If g.speechMessage <> "" Then Speak(g.speechMessage)

        WriteShootLog(key & vbCrLf)
        Dim shot As New CoreData.CoreDataDetail With {.incbtnID = g.SN, .ShootObject = shootObject, .ShootTick = Environment.TickCount}
        CoreData2.CoreDataDetails.Add(shot)
        If IsNothing(actionDB) Then
            actionDB = _DBfactory.DBController()
            actionDB.OpenDB(BasePath & "\centerdb.sdf", "")
        End If
        actionDB.InsertAction(g.cName, g.SN, Now)
        webDB.InsertActionLog2(g.SN, g.cName, Newtonsoft.Json.JsonConvert.SerializeObject(shot), DateTime.UtcNow.ToString("yyyy-MM-dd HH:mm:ss"))
    End Sub

    ''' <summary>
    ''' One FunctionID of an action, by the kind of its ModuleID (formats at GenShoot).
    ''' </summary>
    Private Sub RunAction(ByVal moduleID As String, ByVal functionID As String)
        Dim z As Match = Regex.Match(moduleID, "ID = (\d+) \)\( UZB = (\w+)")
        If z.Success Then
            Dim zwave As Zensys.PCController.Controllers.ControllerManager = fmModuleManager1.GetZWaveControllerByHomeID(z.Groups(2).Value)
            If functionID = "ON" Or functionID = "OFF" Then
                zwave.MainForm.CalneNixSetNodeOnOff(functionID = "ON", CByte(z.Groups(1).Value))
            Else
                zwave.MainForm.CalneNixSetListeningNodeValue(zwave.DocumentModel.Devices.First(Function(d) d.Id.ToString = z.Groups(1).Value), Val(functionID))
            End If
        ElseIf moduleID.Contains("ID = ") Then
            Dim device As SerialDevice = AllSerialDevice.Find(Function(d) d.Guid = Regex.Split(moduleID, "ID = ")(1).Replace(")", ""))
            QueueSignal(device.PortName, functionID, device.Baudrate)
        ElseIf moduleID = "PC" Then
            RunPowerAction(functionID)
        Else
            Dim ball As RemoteContent = Array.Find(Remote, Function(r) r.SN = Val(Regex.Match(moduleID, "SN = (\d+)").Groups(1).Value))
            If ballPort = "0" Then ballPort = CheckBallComPort(Val(PortNum))
            Dim a() As Double = Array.ConvertAll(Split(ball.DeviceID, "-"), Function(n) Val(n))
            dll_IRBall.irsUpLoadAndShoot(Regex.Replace(IRCBasePath & functionID, "\.irc$", "", RegexOptions.IgnoreCase), a(0), a(1), a(2), a(3), a(4), a(5), a(6), a(7))
        End If
    End Sub

    ''' <summary>
    ''' Queues a serial command for the sender thread, started with the first one.
    ''' </summary>
    Private Sub QueueSignal(ByVal port As String, ByVal cmd As String, ByVal baudrate As String)
        sendSignalQueue.Enqueue(New SendSignalData With {.ComPort = port, .Cmd = cmd, .Baudrate = baudrate})
        If IsNothing(ThreadSendSignal) Then
            ThreadSendSignal = New Thread(AddressOf SendSignals) With {.IsBackground = True}
            ThreadSendSignal.Start()
        End If
    End Sub

    ''' <summary>
    ''' The sender thread: writes each queued command, once its SendTime has come, to the port of
    ''' that name that InitAllComport opened.
    ''' </summary>
    Private Sub SendSignals()
        Dim d As SendSignalData = Nothing
        Do
            If sendSignalQueue.TryPeek(d) AndAlso d.SendTime <= Now AndAlso sendSignalQueue.TryDequeue(d) Then
                Try
                    Dim bytes() As Byte = If(d.Cmd.StartsWith("*"), HexStringToByteArray(d.Cmd.Substring(1)), StrToByteArray(d.Cmd))
                    HCSerialPorts.Find(Function(p) p.PortName = d.ComPort).Write(bytes, 0, bytes.Length)
                Catch ex As Exception
                    debugAP(ex)
                End Try
            Else
                Thread.Sleep(50)
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Click of a function button or its caption: while the schedule editor waits for a button
    ''' (SchEdit), the button's key "SN|name" goes to it; in the screen's edit mode the button editor
    ''' opens for it; otherwise the button runs.
    ''' </summary>
    Public Sub ShowGen(ByVal sender As Object, ByVal e As EventArgs)
        If SchEdit Then
            frmSch.lblClickRightButton.Text = sender.Tag
        ElseIf IncEdited Then
            m_fmButtonEdit.EditButton(sender)
        Else
            GenShoot("", sender.Tag)
        End If
    End Sub

End Class
