' Sets up the program's databases, finds the IR serial devices through WMI and drives the IR
' learning loop, with helpers for logs, sounds, fonts and registry settings kept beside them.
' HandleSQLCe moves an oversized local database aside and writes a fresh one from an embedded
' resource. HandleWebDB opens the status database and clears its records. CheckBallComPort and
' CheckSaverComPort scan Win32_SerialPort and open the first matching port on dll_IRBall or
' dll_IRSaver. SaverFunc relies on CheckSaverComPort having opened the saver port before it calls
' irsStartRead and polls irsStatus. Much state is held in public module fields and in fmMain1,
' shared with other parts of the program.
Imports System.Environment
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports System.Threading
Imports RJCP.IO.Ports

Partial Module Module3
    Private Declare Function GetAsyncKeyState Lib "User32" (ByVal Vkey As Long) As Integer
    Declare Function GetTickCount Lib "kernel32" () As UInteger
    Public previousSubClass1ContentForButtonEdit As Module1.sGenContent
    Public CoreData2 As New CoreData

    Public BtnEnabledIndex As Integer = -1

    Public bKernelRunning As Boolean = False
    Public ShootData As String = ""
    Public Appkernel As New kernelLoop
    Public _DBfactory As BraraNix.DBControl.IDBFactory = New BraraNix.DBControl.SqlCeFactory
    Public webDB As BraraNix.DBControl.WebDBDeviceStatus
    Public Thread1 As Thread
    Public Thread2 As Thread
    Public Thread3 As Thread
    Public Thread4 As Thread
    Public ThreadSendSignal As Thread
    Public HCSerialErrorDebug As String = ""
    Public HCSerialPorts As New List(Of SerialPortStream)
    Public ComTriggerDic As New List(Of ComTriggerData)

    Sub CleanBtnEnabled(ByVal BtnData As String)
    End Sub
    ''' <summary>
    ''' Opens livecenter.db under BasePath and keeps it in the shared webDB field, then calls both
    ''' clear methods, so status records from the previous run are gone before new ones are written.
    ''' </summary>
    Sub HandleWebDB()
        webDB = New BraraNix.DBControl.WebDBDeviceStatus(BasePath & "\livecenter.db")
        webDB.ClearAllDeviceStatus()
        webDB.ClearAllDeviceListeningStatus()
    End Sub
    ''' <summary>
    ''' Makes sure centerdb.sdf exists under BasePath. A file over the size limit is first moved to
    ''' DocDirectory, and a missing file is then rebuilt from the embedded resource
    ''' CalneNix.centerdb_bk.sdf.
    ''' </summary>
    Sub HandleSQLCe()
        Dim currentAssembly As Assembly = Assembly.GetExecutingAssembly
        Dim resourcename As String = "CalneNix.centerdb_bk.sdf"
        Try
            If System.IO.File.Exists(BasePath & "\centerdb.sdf") Then
                Dim f1 As New FileInfo(BasePath & "\centerdb.sdf")
                Dim f1size As Long = f1.Length
                ' The limit is 2,048,000,000 bytes. The file moved aside gets a yyyyMMdd_HHmmss
                ' timestamp in its name, so each rotation gets its own name.
                If f1size > 2048000000 Then
                    System.IO.File.Move(BasePath & "\centerdb.sdf", DocDirectory + "\centerdb_" & Now().ToString("yyyyMMdd_HHmmss") + ".sdf")
                End If
            End If
            Try
                ' After a move this test is true again, so a rotated database is at once replaced
                ' by a fresh copy of the resource.
                If Not System.IO.File.Exists(BasePath & "\centerdb.sdf") Then
                    Using s1 As Stream = currentAssembly.GetManifestResourceStream(resourcename), fs As New FileStream(BasePath & "\centerdb.sdf", FileMode.OpenOrCreate)
                        Dim bytesRead As Integer
                        ' The counter starts at 1 and runs to s1.Length, so exactly Length bytes
                        ' are copied, one ReadByte/WriteByte pair at a time.
                        For bytesRead = 1 To s1.Length
                            fs.WriteByte(s1.ReadByte())
                        Next
                    End Using
                End If
            Catch ex As Exception
                debugAP(ex)
                ' A copy that failed leaves no partial database, so the next run copies it again.
                System.IO.File.Delete(BasePath & "\centerdb.sdf")
            End Try
        Catch ex As Exception
            ' Failures in the size check or the move land here, and the nested copy is never
            ' reached, so the existing file stays where it is.
            debugAP(ex)
        End Try
    End Sub
    Public Function IsEMail(ByVal EMail As String) As Boolean
        Dim vSplit As Object
        Dim vSplit2 As Object
        Dim iLen As Long
        Dim i As Long
        Dim sChar As String
        vSplit = Split(EMail, "@")
        If Trim(vSplit(0)) = "" Then Exit Function
        ' Exactly one '@' is required. Zero or two give a UBound other than 1.
        If UBound(vSplit) <> 1 Then Exit Function
        If IsNumeric(vSplit(0)) Then Exit Function
        ' Underscores are stripped before the check, so '_' may appear anywhere. The other
        ' characters must fall in codes 48 to 57, 64 to 90 or 97 to 122.
        iLen = Len(Replace(vSplit(0), "_", ""))
        For i = 1 To iLen
            sChar = Mid(Replace(vSplit(0), "_", ""), i, 1)
            If Asc(sChar) < 48 Or (Asc(sChar) > 57 And Asc(sChar) < 64) Or (Asc(sChar) > 90 And Asc(sChar) < 97) Or Asc(sChar) > 122 Then Exit Function
        Next
        ' The domain needs at least one dot, and every dot-separated label must be non-blank, so
        ' "x..com" and "x.com." are rejected.
        vSplit2 = Split(vSplit(1), ".")
        If UBound(vSplit2) = 0 Then Exit Function
        For i = 0 To UBound(vSplit2)
            If Trim(vSplit2(i)) = "" Then Exit Function
            ' iLen is reused here as the character index within each domain label.
            For iLen = 1 To Len(Replace(vSplit2(i), "_", ""))
                sChar = Mid(Replace(vSplit2(i), "_", ""), iLen, 1)
                If Asc(sChar) < 48 Or (Asc(sChar) > 57 And Asc(sChar) < 64) Or (Asc(sChar) > 90 And Asc(sChar) < 97) Or Asc(sChar) > 122 Then Exit Function
            Next
        Next
        IsEMail = True
    End Function

    ''' <summary>
    ''' Returns "0" when no port matches or WMI fails. Otherwise it returns the DeviceID without its
    ''' first three characters, so "COM5" becomes "5". The matching port is left open on dll_IRBall.
    ''' </summary>
    Public Function CheckBallComPort(ByVal tempPortNum As Integer) As String
        CheckBallComPort = "0"
        Dim UsedPortType As String = "STC"
        Dim strComputer = "." 'localmachine
        Dim WMIService As Object = ""
        Try
            WMIService = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & strComputer & "\root\cimv2")
            If WMIService IsNot Nothing Then
                Dim Ports As Object = WMIService.ExecQuery("Select * from Win32_SerialPort")
                Dim Port As Object
                Dim PortString As String = ""
                Dim PortDectectPassed As Boolean = False
                Dim badass As Integer = 0
                For Each Port In Ports
                    ' While b_StartMain is set, each port check first lets the UI process its
                    ' pending messages.
                    If b_StartMain Then
                        Application.DoEvents() '忙碌中
                        Thread.Sleep(1)
                    End If
                    Debug.Print(Port.Description.ToString)
                    ' The matching is case-insensitive. The first port whose description holds
                    ' BRARANIX, BRIDGE and IR together, or IR-BALL, wins. The port is opened and
                    ' sent a test shot, and the scan stops there.
                    If Port.Description.ToString.ToUpper.Contains("BRARANIX") = True And Port.Description.ToString.ToUpper.Contains("BRIDGE") = True And Port.Description.ToString.ToUpper.Contains("IR") = True Then
                        ' Remove(0, 3) drops the leading "COM", and the bare number is what
                        ' zPortOpen and the return value use.
                        PortString &= Port.DeviceID.ToString.Remove(0, 3) & ","
                        ' Any port already open on dll_IRBall is closed first, so only the newly
                        ' found port is in use.
                        dll_IRBall.zPortClose()
                        dll_IRBall.zPortOpen(Port.DeviceID.ToString.Remove(0, 3))
                        dll_IRBall.zPortSetWait(1000, 0)
                        trySendIRCAtFirstTime()
                        CheckBallComPort = Port.DeviceID.ToString.Remove(0, 3).ToString
                        Exit For
                    End If
                    ' The second match rule is any description holding IR-BALL, uppercased on both
                    ' sides, so the case does not matter.
                    If Port.Description.ToString.ToUpper.Contains(("IR-Ball").ToUpper) = True Then
                        PortString &= Port.DeviceID.ToString.Remove(0, 3) & ","
                        dll_IRBall.zPortClose()
                        dll_IRBall.zPortOpen(Port.DeviceID.ToString.Remove(0, 3))
                        dll_IRBall.zPortSetWait(1000, 0)
                        trySendIRCAtFirstTime()
                        CheckBallComPort = Port.DeviceID.ToString.Remove(0, 3).ToString
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Function
    Public Sub trySendIRCAtFirstTime()
        ' ToUpper and Replace bind to the literal only, so IRCBasePath keeps its case. The library
        ' path becomes "/!ZIRSW_IR.LIB/BALL-01-LIVINGROOM/Z000-000-OFF" with its extension removed
        ' before it is handed to irsUpLoadAndShoot.
        dll_IRBall.irsUpLoadAndShoot(IRCBasePath & "/!ZirSW_ir.lib/Ball-01-livingRoom/z000-000-off.irc".ToUpper.Replace(".IRC", ""), Val(1), Val(122), Val(73), Val(82), Val(66), Val(0), Val(0), Val(1))
    End Sub
    ''' <summary>
    ''' Appends data to SchLogPath exactly as given, with no timestamp or line break, so callers
    ''' supply their own separators.
    ''' </summary>
    Public Sub WriteSchLog(ByVal data As String)
        Dim logFile As String
        logFile = SchLogPath
        Dim objStreamWriter As StreamWriter
        Try
            objStreamWriter = File.AppendText(logFile)
            objStreamWriter.Write(data)
            objStreamWriter.Flush()
        Catch ex As Exception
            debugAP(ex)
        Finally
            ' Closing in Finally releases the log file even when Write throws, so later appends
            ' can still open it.
            If objStreamWriter IsNot Nothing Then objStreamWriter.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Like WriteSchLog, but each entry is prefixed with the current local time and " : ". No
    ''' newline is added.
    ''' </summary>
    Public Sub WriteShootLog(ByVal data As String)
        Dim logFile As String
        logFile = ShootLogPath
        Dim objStreamWriter As StreamWriter
        Try
            objStreamWriter = File.AppendText(logFile)
            objStreamWriter.Write(Now().ToString & " : " & data)
            objStreamWriter.Flush()
        Catch ex As Exception
            debugAP(ex)
        Finally
            If objStreamWriter IsNot Nothing Then objStreamWriter.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Returns "0" when nothing matches or WMI fails. Otherwise the first port whose description
    ''' holds both IR and SAVER is opened on dll_IRSaver, and its number (DeviceID minus "COM") is
    ''' returned. SaverFunc depends on this open port.
    ''' </summary>
    Public Function CheckSaverComPort(ByVal tempPortNum As Integer) As String
        Dim UsedPortType As String = "STC"
        CheckSaverComPort = "0"
        Dim strComputer = "." 'localmachine
        Dim WMIService As Object = ""
        Try
            WMIService = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & strComputer & "\root\cimv2")
            If WMIService IsNot Nothing Then
                Dim Ports As Object = WMIService.ExecQuery("Select * from Win32_SerialPort")
                Dim Port As Object
                Dim PortString As String = ""
                For Each Port In Ports
                    If b_StartMain Then
                        Application.DoEvents() '忙碌中
                        Thread.Sleep(1)
                    End If
                    If Port.Description.ToString.ToUpper.Contains("IR") = True And Port.Description.ToString.ToUpper.Contains("SAVER") = True Then
                        PortString &= Port.DeviceID.ToString.Remove(0, 3) & ","
                        dll_IRSaver.zPortClose()
                        dll_IRSaver.zPortOpen(Port.DeviceID.ToString.Remove(0, 3))
                        dll_IRSaver.zPortSetWait(1000, 0)
                        CheckSaverComPort = Port.DeviceID.ToString.Remove(0, 3).ToString
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Function

    ''' <summary>
    ''' Blocks the caller until the whole file has played. A missing file is silently skipped.
    ''' </summary>
    Public Sub PlayBackgroundSoundFile(ByVal WavePath As String)
        If System.IO.File.Exists(WavePath) Then My.Computer.Audio.Play(WavePath, AudioPlayMode.WaitToComplete)
    End Sub
    Public Sub PlayBackgroundSoundFileLoop(ByVal WavePath As String, ByVal WaveCount As Integer)
        ' A Static local is initialised only on the first call. After that the counter is shared
        ' across all calls; each stop starts it again from the WaveCount of the stopping call.
        Static iWaveCount As Integer = WaveCount
        ' Trace with WaveCount 3: the first call sets 3 and then 2, and starts looping playback.
        ' The next call gives 1 and restarts the loop. The third gives 0, stops the sound and
        ' resets the counter to 3.
        iWaveCount -= 1
        If iWaveCount = 0 Then
            My.Computer.Audio.Stop()
            iWaveCount = WaveCount
        Else
            If System.IO.File.Exists(WavePath) Then My.Computer.Audio.Play(WavePath, AudioPlayMode.BackgroundLoop)
        End If
    End Sub

    Public Sub ShowTrailColor()
        If Copyrighted Then
            fmMain1.lblClose.ForeColor = Color.White
        Else
            fmMain1.lblClose.ForeColor = Color.Yellow
        End If
    End Sub
    ''' <summary>
    ''' Runs the IR learning session on the calling thread. Each outer pass calls irsStartRead, and
    ''' an inner loop then polls irsStatus. Status 2 offers a save dialog and downloads the learned
    ''' code before starting a new read. Status 1 keeps polling, and any other value ends the inner
    ''' loop at once. Both loops end when fmMain1.IsSaverStop is set or the user is a Guest. Finally
    ''' always clears IsSaverStop and stops TimerPBar.
    ''' </summary>
    Public Sub SaverFunc()
        Try
            If Copyrighted = False And DBModule1.TrailCopyrighted = False Then Exit Sub
            fmMain1.IsSaverStop = False
            Dim bypassCmd As Integer = 0
            fmMain1.TimerPBar.Enabled = True
            Dim timeout As Boolean = False
            Dim counter As Integer = 0
            Dim FilePath As String = ""
            Dim PortRes As String = CheckSaverComPort(0) '自動偵測1394 COM port
            b_tryGetIRSaveDone = False
            ' "0" means no saver port was found. The label turns red, a message is shown and the
            ' record toggle image is switched off.
            If PortRes = "0" Then
                fmMain1.UseSaver2.ForeColor = Color.Red
                Dim dr As cMessagebox.DialogResult = cMessagebox.Show(Lan_rStr41, My.Application.Info.Title, cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Error)
                fmMain1.btnSaverRecord2.Image = My.Resources.MyResource.baseline_toggle_off_black_36dp
            Else
                fmMain1.UseSaver2.ForeColor = Color.White
                fmMain1.FuncDesc.Text = "Saver Port Numer = " & PortRes
                ' Stores the detected port number as SaverPortNum under
                ' HKCU\Software\<VendorName>\Setting.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SaverPortNum", PortRes)
                '成功接上
                Do While True
                    If fmMain1.IsSaverStop = True Then Exit Do
                    If UserType = cAccountType.Guest Then
                        fmMain1.IsSaverStop = True
                        Exit Do
                    End If
                    bypassCmd = dll_IRSaver.irsStartRead()
                    Delay(200)
                    Dim CurrentTime As DateTime = Now()
                    Dim CleanFilePath As String = ""
                    Delay(100) '電腦配備好,可以把sleep減少或拿掉
                    Dim SaveFile As New SaveFileDialog
                    Do While True
                        Try
                            If fmMain1.IsSaverStop = True Then Exit Do
                            If UserType = cAccountType.Guest Then
                                fmMain1.IsSaverStop = True
                                Exit Do
                            End If
                            SaveFile.FileName = ""
                            Dim tmpStatus As String = CStr(dll_IRSaver.irsStatus)
                            Delay(100)
                            Debug.Print("irsStatus = " & tmpStatus)
                            If Val(tmpStatus) = 2 Then 'When 2 時 即可下載. tmpStatus.ToString = "2"
                                ' A trailing backslash is trimmed from LastSaveDir before it
                                ' becomes the dialog's start folder. If the folder no longer
                                ' exists, the dialog opens in IRCBasePath instead, with temp.irc
                                ' as the default name.
                                If System.IO.Directory.Exists(LastSaveDir) = True Then
                                    If Right(LastSaveDir, 1) = "\" Then
                                        LastSaveDir = Microsoft.VisualBasic.Left(LastSaveDir, LastSaveDir.Length - 1)
                                    End If
                                    SaveFile.InitialDirectory = LastSaveDir
                                    SaveFile.FileName = "temp.irc"
                                Else
                                    SaveFile.InitialDirectory = IRCBasePath
                                    SaveFile.FileName = "temp.irc"
                                End If
                                SaveFile.Filter = "IRC File|*.irc"
                                If SaveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                    FilePath = SaveFile.FileName
                                    LastSaveDir = System.IO.Path.GetDirectoryName(SaveFile.FileName)
                                    ' The check lowercases first, so ".IRC" or ".irc" is never
                                    ' added twice. The uppercased path then goes through AllReStr
                                    ' with ".IRC" and an empty string before irsDownLoad2pc
                                    ' receives it.
                                    If LCase(FilePath).Contains(".irc") = False Then FilePath &= ".irc"
                                    CleanFilePath = FilePath
                                    Try
                                        Dim BB7 As Integer = CType(dll_IRSaver.irsDownLoad2pc("" & AllReStr(FilePath.ToUpper, ".IRC", "") & ""), Integer)

                                        bypassCmd = 0
                                    Catch ex As Exception
                                        debugAP(ex)
                                        bypassCmd = 0
                                    End Try
                                End If
                                ' Whether the dialog was confirmed or cancelled, the inner loop
                                ' ends after the pause, and the outer loop begins a new
                                ' irsStartRead cycle.
                                Delay(500)
                                Exit Do
                            ElseIf Val(tmpStatus) = 1 Then 'When 1 時 請等待. tmpStatus.ToString = "1"

                            Else
                                'When A 時 準備中，表示 port 無作用.
                                Exit Do
                            End If
                        Catch ex As Exception
                            ' An exception in one poll does not end the session. The loop goes
                            ' straight on to the next poll.
                            debugAP(ex)
                            Dim elapsedTime As Integer = DateDiff(DateInterval.Second, CurrentTime, Now)
                        End Try
                    Loop
                    ' A new SaveFileDialog is made for each read cycle and disposed here when that
                    ' cycle ends.
                    SaveFile.Dispose()
                Loop
            End If
        Catch ex As Exception
            ' Any failure outside the inner polling loop ends the session, colours the saver label
            ' red and shows the same message used when no port is found.
            debugAP(ex)
            fmMain1.UseSaver2.ForeColor = Color.Red
            Dim dr As cMessagebox.DialogResult = cMessagebox.Show(Lan_rStr41, My.Application.Info.Title, cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            fmMain1.IsSaverStop = False
            fmMain1.TimerPBar.Enabled = False
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the shared fonts by scaling fixed point sizes by frmRatio. For example, with
    ''' frmRatio 1.5 MainUIFont becomes 36 pt and SmallFont 12 pt. Call it again after frmRatio or
    ''' the font names in MyMainUI change.
    ''' </summary>
    Sub FontChange()
        SmallFont = New Font(MyMainUI.ModuleLabelFontName, 8 * frmRatio, FontStyle.Regular)
        MainUIFont = New Font(MyMainUI.MainUIFontName, 24 * frmRatio, FontStyle.Regular)
        KBFont = New Font(MyMainUI.MainUIFontName, 18 * frmRatio, FontStyle.Regular)
        ModuelLabelFont = New Font(MyMainUI.ModuleLabelFontName, 12 * frmRatio, FontStyle.Regular)
        remoteFont = New Font(MyMainUI.RemoteFontName, 14 * frmRatio, FontStyle.Regular)
        NewTextFont = New Font(MyMainUI.RemoteFontName, 10 * frmRatio, FontStyle.Regular)
        RadioFont = New Font(MyMainUI.RemoteFontName, 18 * frmRatio, FontStyle.Regular)
        SchFont = New Font(MyMainUI.RemoteFontName, 10 * frmRatio, FontStyle.Regular)
        SubClassLabelFont = New Font(MyMainUI.IOFieldFontName, 36 * frmRatio, FontStyle.Regular)
        StatusFont = New Font(MyMainUI.StatusFontName, 14 * frmRatio, FontStyle.Regular)
    End Sub
    Sub SoundName()
        ' The array holds 21 entries, indices 0 to 20. The names below fill 0 to 17, so entries 18
        ' to 20 stay Nothing.
        ReDim SoundType.Sound1(21 - 1)
        SoundType.Sound1(0) = "SystemStart"
        SoundType.Sound1(1) = ".DEFAULT"
        SoundType.Sound1(2) = "SystemStart"
        SoundType.Sound1(3) = "SystemExit"
        SoundType.Sound1(4) = "SystemHand"
        SoundType.Sound1(5) = "SystemQuestion"
        SoundType.Sound1(6) = "SystemExclamation"
        SoundType.Sound1(7) = "SystemAsterisk"
        SoundType.Sound1(8) = "Open"
        SoundType.Sound1(9) = "CLOSE"
        SoundType.Sound1(10) = "Maximize"
        SoundType.Sound1(11) = "Minimize"
        SoundType.Sound1(12) = "RestoreDown"
        SoundType.Sound1(13) = "RestoreUp"
        SoundType.Sound1(14) = "AppGPFault"
        SoundType.Sound1(15) = "MenuCommand"
        SoundType.Sound1(16) = "MenuPopup"
        SoundType.Sound1(17) = "MailBeep"
    End Sub
    ''' <summary>
    ''' Both values are stored as strings, so the caller must pass them already formatted, for
    ''' example "True" and a number of seconds.
    ''' </summary>
    Sub SaveGlobalSetting2Dog(ByVal true_false As String, ByVal sec As String)
        ' SaveSetting writes strings under HKCU\Software\VB and VBA Program
        ' Settings\BraraNix\GlobalSetting.
        SaveSetting("BraraNix", "GlobalSetting", "DogAutoAlarm", true_false)
        SaveSetting("BraraNix", "GlobalSetting", "DogAutoAlarmDelay", sec)
    End Sub
End Module
