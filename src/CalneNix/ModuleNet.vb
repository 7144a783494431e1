Imports System.Text.RegularExpressions
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports uPLibrary.Networking.M2Mqtt
Imports uPLibrary.Networking.M2Mqtt.Messages
Imports System.ComponentModel
''' <summary>
''' Connects the app to a remote MQTT relay, a local tunnel and a Node.js web front end, keeps their
''' settings in the registry under the VendorName Setting key, and checks for and installs updates.
''' LoadWebSetting fills the module's public fields and must run before initNetworkControl, which
''' reads listenPort, webPort, isWebEnable and pgDevIDPath. initMqttClient opens the relay
''' connection, the ConnectionClosed handler rebuilds it, and incoming messages are matched against
''' SubClass1Content to fire scenes through fmMain1. updateMain compares version strings and a
''' background worker starts the installer download; the download callback asks the user, writes a
''' batch file and ends the program.
''' </summary>
Module ModuleNet
    Public nodejsProcess As New Process
    Public isListenEnable As String
    Public isWebEnable As String

    Public listenPort As String
    Public webPort As String

    Public pptID As String
    Public pptPW As String
    Public tunnelProcess As New Process

    Public pgDevIDPath As String

    Public security_OUT As String
    Public security_LEISURE As String
    Public security_SLEEP As String

    Public security_OUT_weekday As String
    Public security_LEISURE_weekday As String
    Public security_SLEEP_weekday As String

    Public security_OUT_duration_startTime As String
    Public security_LEISURE_duration_startTime As String
    Public security_SLEEP_duration_startTime As String
    Public security_OUT_duration_endTime As String
    Public security_LEISURE_duration_endTime As String
    Public security_SLEEP_duration_endTime As String

    Public isHotKeyEnable As Boolean

    Public RokidAdapterFm As New RokidAdapter.Form1
    Public RokidSSDPFm As New RokidAdapter.frmMain
    ''' <summary>
    ''' Declared WithEvents, so the three Handles subs below move to each new client that
    ''' initMqttClient assigns, and the previous instance loses them.
    ''' </summary>
    Public WithEvents MqttClient As MqttClient

    ''' <summary>
    ''' Called at start and by the reconnect handler; the relay connection uses no TLS, and Connect
    ''' or Subscribe exceptions reach the caller, which is how the reconnect loop knows to retry.
    ''' </summary>
    Public Sub initMqttClient(ByVal token As String)
        ' On Error Resume Next
        If MqttClient IsNot Nothing Then
            MqttClient.Disconnect()
        End If

        MqttClient = New MqttClient("relay.example", 25118, False, Nothing, Nothing, MqttSslProtocols.None)
        Dim frontTMall As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "TMallAccount", "None")
        ' The client id is "HC_" + TMall account + "_" + token; with no stored account, token "t1"
        ' gives "HC_None_t1".
        MqttClient.Connect("HC_" + frontTMall + "_" + token)
        ' The token is also the only topic, subscribed at QoS 0 (at most once), so messages sent
        ' while disconnected are not redelivered.
        MqttClient.Subscribe(New String() {token}, New Byte() {0})
    End Sub

    ''' <summary>
    ''' Blocks the thread that raised the event, retrying every 2 seconds with the token currently
    ''' in the registry until initMqttClient returns without throwing.
    ''' </summary>
    Private Sub MqttClient_ConnectionClosed(ByVal sender As Object, ByVal e As EventArgs) Handles MqttClient.ConnectionClosed

        liveCenterLog.Info("MqttClient_ConnectionClosed")
        Do
            Threading.Thread.Sleep(2000)
            Try
                initMqttClient(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "TMallToken", ""))
                Exit Do
            Catch ex As Exception
                liveCenterLog.Error(ex)
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Only the first SubClass1Content entry whose SN equals payload.deviceId is used. A "scene"
    ''' entry fires for any header name, an "on" entry only for TurnOn and an "off" entry only for
    ''' TurnOff, each through GenShoot with "SN|cName", e.g. "42|Lamp". Any other case only copies
    ''' cName to actionCommand. Malformed JSON or a missing payload lands in the catch and is
    ''' logged.
    ''' </summary>
    Private Sub MqttClient_MqttMsgPublishReceived(ByVal sender As Object, ByVal e As MqttMsgPublishEventArgs) Handles MqttClient.MqttMsgPublishReceived

        Try
            Dim receivedMessage As String = System.Text.Encoding.UTF8.GetString(e.Message)
            Dim specificResponse As RokidAdapter.TMallResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of
                RokidAdapter.TMallResponse)(receivedMessage)
            liveCenterLog.Info("MqttClient_MqttMsgPublishReceived" + receivedMessage)

            Dim actionCommand As String = ""
            For i = 0 To SubClass1Content.Length - 1
                If SubClass1Content(i).SN.ToString = specificResponse.payload.deviceId.ToString Then
                    ' All three branches require IsUseTMall, so an entry with it off always
                    ' reaches Else; VB's And evaluates both sides.
                    If SubClass1Content(i).IsUseTMall And SubClass1Content(i).TMallType = "scene" Then
                        fmMain1.GenShoot("", SubClass1Content(i).SN.ToString + "|" + SubClass1Content(i).cName)
                    ElseIf SubClass1Content(i).IsUseTMall And specificResponse.header.name = "TurnOn" And SubClass1Content(i).TMallType = "on" Then
                        fmMain1.GenShoot("", SubClass1Content(i).SN.ToString + "|" + SubClass1Content(i).cName)
                    ElseIf SubClass1Content(i).IsUseTMall And specificResponse.header.name = "TurnOff" And SubClass1Content(i).TMallType = "off" Then
                        fmMain1.GenShoot("", SubClass1Content(i).SN.ToString + "|" + SubClass1Content(i).cName)
                    Else
                        actionCommand = SubClass1Content(i).cName
                    End If
                    Exit For
                End If
            Next


            If actionCommand <> "" Then
            End If
        Catch ex As Exception
            liveCenterLog.Info(ex)
        End Try


    End Sub

    Private Sub MqttClient_MqttMsgSubscribed(ByVal sender As Object, ByVal e As MqttMsgSubscribedEventArgs) Handles MqttClient.MqttMsgSubscribed
        liveCenterLog.Info("MqttClient_MqttMsgSubscribed")
    End Sub

    ''' <summary>
    ''' Writes ten values as REG_SZ under the Setting key and returns True when no write throws.
    ''' SLEEP comes before LEISURE in the parameters, so callers must pass them in this order. The
    ''' weekday and start/end time values that LoadWebSetting reads are not written here.
    ''' </summary>
    Public Function SaveWebSetting(ByVal _isListenEnable As String, ByVal _isWebEnable As String, ByVal _listenPort As String, ByVal _webPort As String, ByVal _pptID As String,
                                  ByVal _pptPW As String, ByVal _pgDevIDPath As String, ByVal _security_OUT As String, ByVal _security_SLEEP As String, ByVal _security_LEISURE As String) As Boolean
        Dim asd As Boolean
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "isListenEnable", _isListenEnable, Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "isWebEnable", _isWebEnable, Microsoft.Win32.RegistryValueKind.String)

        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "listenPort", _listenPort, Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "webPort", _webPort, Microsoft.Win32.RegistryValueKind.String)

        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "pptID", _pptID, Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "pptPW", _pptPW, Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "pgDevIDPath", _pgDevIDPath, Microsoft.Win32.RegistryValueKind.String)

        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_OUT", _security_OUT, Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_SLEEP", _security_SLEEP, Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_LEISURE", _security_LEISURE, Microsoft.Win32.RegistryValueKind.String)

        Return True
    End Function
    ''' <summary>
    ''' Missing registry values take the third GetValue argument as default; the hotkey part touches
    ''' fmMain1, so that form must already exist.
    ''' </summary>
    Public Sub LoadWebSetting()
        isListenEnable = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "isListenEnable", "True")
        isListenEnable = True
        isWebEnable = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "isWebEnable", "False")
        listenPort = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "listenPort", "1888")
        webPort = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "webPort", "8000")
        pptID = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "pptID", "")
        pptPW = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "pptPW", "")

        ' Fixed path, not stored in the registry; initNetworkControl writes the id file here.
        pgDevIDPath = Application.StartupPath + "\\ppt\\pgTunnelStatic.id"


        security_OUT = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_OUT", "OUT")
        security_SLEEP = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_SLEEP", "SLEEP")
        security_LEISURE = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_LEISURE", "LEISURE")


        ' A seven-character string; the default sets all seven to 1.
        security_OUT_weekday = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_OUT_weekday", "1111111")
        security_SLEEP_weekday = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_SLEEP_weekday", "1111111")
        security_LEISURE_weekday = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_LEISURE_weekday", "1111111")

        ' Together with the end times, the defaults cover the whole day, 00:00:00 to 23:59:59.
        security_OUT_duration_startTime = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_OUT_duration_startTime", "00:00:00")
        security_SLEEP_duration_startTime = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_SLEEP_duration_startTime", "00:00:00")
        security_LEISURE_duration_startTime = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_LEISURE_duration_startTime", "00:00:00")

        security_OUT_duration_endTime = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_OUT_duration_endTime", "23:59:59")
        security_SLEEP_duration_endTime = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_SLEEP_duration_endTime", "23:59:59")
        security_LEISURE_duration_endTime = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "security_LEISURE_duration_endTime", "23:59:59")


        ' A missing value defaults to "1", so hotkeys are on unless something else is stored. Each
        ' branch keeps isHotKeyEnable, the toggle's Tag and image, and the keyboard hook in
        ' agreement.
        Dim hotKeyFlag As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "HOTKEY_ENABLE", "1")
        If hotKeyFlag = "1" Then
            isHotKeyEnable = True
            fmMain1.tgHotkey.Tag = True
            fmMain1.tgHotkey.Image = My.Resources.MyResource.baseline_toggle_on_black_36dp
            fmMain1.KeyboardHook.InstallHook()
        Else
            isHotKeyEnable = False
            fmMain1.tgHotkey.Tag = False
            fmMain1.tgHotkey.Image = My.Resources.MyResource.baseline_toggle_off_black_36dp
            fmMain1.KeyboardHook.RemoveHook()
        End If
    End Sub

    Public Function IsEmail(ByVal email As String) As Boolean
        ' Static, so the pattern is built on the first call and reused afterwards; matching
        ' ignores case.
        Static emailParser As New Regex("^[_a-z0-9-]+(.[a-z0-9-]+)*@[a-z0-9-]+(.[a-z0-9-]+)*(.[a-z]{2,4})$", RegexOptions.IgnoreCase)
        Return emailParser.IsMatch(email)
    End Function

    ''' <summary>
    ''' "abc12345" passes, "abc1234" is too short and "abc-1234" fails on the hyphen;
    ''' Char.IsLetterOrDigit also accepts non-Latin letters.
    ''' </summary>
    Public Function IsPassword(ByVal password As String) As Boolean
        If password.Length < 8 Then
            Return False
        End If
        For Each ch In password
            If Not Char.IsLetterOrDigit(ch) Then
                Return False
            End If
        Next
        Return True
    End Function


    ''' <summary>
    ''' The tunnel steps run only when DecodeNew(CpuSN) equals ProductSN, while the control listener
    ''' and Node.js start in either case. Tunnel and node processes from an earlier run are killed
    ''' before new ones start.
    ''' </summary>
    Public Sub initNetworkControl()

        If DecodeNew(CpuSN).ToString <> ProductSN Then
            Console.WriteLine("Trail Version")
        Else
            ' The id file is written before the tunnel process is started.
            IO.File.WriteAllText(pgDevIDPath, "id=" + ProductSN)

            Dim pgtunnelInfo As New ProcessStartInfo(Application.StartupPath + "\\ppt\\pgTunnelStatic.exe")
            pgtunnelInfo.WorkingDirectory = Application.StartupPath + "\\ppt\\"
            pgtunnelInfo.WindowStyle = ProcessWindowStyle.Normal
            tunnelProcess.StartInfo = pgtunnelInfo

            ' Every process named pgTunnelStatic is killed, wherever it was started from.
            If Process.GetProcessesByName("pgTunnelStatic").Length > 0 Then
                Dim tunnelProcesses As Process() = Process.GetProcessesByName("pgTunnelStatic")
                For k = tunnelProcesses.Length - 1 To 0 Step -1
                    tunnelProcesses(k).Kill()
                Next
            End If

            ' isWebEnable is a String that VB converts to Boolean here; the default "False" leaves
            ' the tunnel stopped.
            If isWebEnable Then
                tunnelProcess.Start()

                Using wc As New System.Net.WebClient
                    wc.Headers("User-Agent") = "Mozilla/4.0"
                    Dim response As String
                    Dim CalneNixSN As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\SN", VendorName + "SN", "")
                    ' Up to 10 tries; Exit For stops at the first success, and each failure is
                    ' followed by about 100 one-millisecond sleeps with DoEvents so the UI keeps
                    ' responding.
                    For i = 1 To 10
                        Try
                            liveCenterLog.Info("http://127.0.0.1:17881/commentset?comment=" + CalneNixSN)
                            response = wc.DownloadString("http://127.0.0.1:17881/commentset?comment=" + CalneNixSN)
                            liveCenterLog.Info("PPT Get:" + response)
                            Exit For
                        Catch ex As Exception
                            liveCenterLog.Error(ex)
                        End Try

                        For j = 1 To 100
                            Application.DoEvents()
                            Threading.Thread.Sleep(1)
                        Next
                    Next
                End Using
            End If
        End If



        ' listenPort must be integer text (default "1888"), or Integer.Parse throws.
        BraraNix.NetworkController.NetworkController.StartControlListen(Integer.Parse(listenPort))

        Dim nodeProcesses As Process() = Process.GetProcessesByName("node")
        For k = nodeProcesses.Length - 1 To 0 Step -1
            ' Only node processes whose executable path equals nodejsFile, compared
            ' case-insensitively, are killed; other Node.js programs keep running.
            If nodeProcesses(k).MainModule.FileName.ToLower = IO.Path.GetFullPath(nodejsFile).ToLower Then nodeProcesses(k).Kill()
        Next

        Dim runningVersion As Boolean = True

        ' Both files come from templates and must exist before node loads app.js: CalneNixWebPort
        ' becomes webPort, e.g. "8000", and the config gets the decoded AdvUser password, account
        ' "admin" and listenPort in place of HomeCenterPort.
        IO.File.WriteAllText(nodejsAppFile, Node.Default.app_js.Replace("CalneNixWebPort", webPort))
        Dim password As String = EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\PW", "AdvUser", ""))
        IO.File.WriteAllText(nodejsConfigFile, Node.Default.config_js.Replace("CalneNixPassword", password).Replace("CalneNixAccount", "admin").Replace("HomeCenterPort", listenPort))

        ' The working directory is node's own folder, so the "app.js" argument and relative paths
        ' inside it resolve there.
        Dim nodejsInfo As New ProcessStartInfo(nodejsFile)
        nodejsInfo.WorkingDirectory = IO.Path.GetDirectoryName(nodejsFile)
        nodejsInfo.Arguments = "app.js"
        nodejsInfo.WindowStyle = ProcessWindowStyle.Hidden
        nodejsProcess.StartInfo = nodejsInfo
        nodejsProcess.Start()
    End Sub

    ''' <summary>
    ''' Stops what initNetworkControl starts: every pgTunnelStatic process, but only the node
    ''' processes running nodejsFile.
    ''' </summary>
    Public Sub closeNetworkControl()

        Dim tunnelProcesses As Process() = Process.GetProcessesByName("pgTunnelStatic")
        Dim nodeProcesses As Process()
        For k = tunnelProcesses.Length - 1 To 0 Step -1
            tunnelProcesses(k).Kill()
        Next

        nodeProcesses = Process.GetProcessesByName("node")
        For k = nodeProcesses.Length - 1 To 0 Step -1
            If nodeProcesses(k).MainModule.FileName.ToLower = IO.Path.GetFullPath(nodejsFile).ToLower Then nodeProcesses(k).Kill()
        Next

    End Sub


    ''' <summary>
    ''' Set by updateMain and read later by wc_DownloadFileCompleted for the dialog text.
    ''' </summary>
    Private server_version As String = ""

    Private bwCheckUpdate As New BackgroundWorker
    Public Sub updateMain()
        Try
            Using client As New System.Net.WebClient()
                Dim url As String = "http://www.relay.example:25115/update_hc/version.txt"
                url = "http://www.relay.example:25115/update_hc/version.txt"

                server_version = client.DownloadString(url)
            End Using

            If server_version.Trim = My.Application.Info.Version.ToString().Trim Then

            Else
                AddHandler bwCheckUpdate.DoWork, AddressOf bw_DoWork
                AddHandler bwCheckUpdate.RunWorkerCompleted, AddressOf bw_RunWorkerCompleted
                bwCheckUpdate.RunWorkerAsync()
            End If


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' DownloadFileAsync returns at once, so the worker completes before the file arrives;
    ''' wc_DownloadFileCompleted handles the result.
    ''' </summary>
    Private Sub bw_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Dim wc As New Net.WebClient()
        Dim server_install_file As String = "http://www.relay.example:25115/update_hc/CalneNix.msi"
        Dim local_install_file As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles + "\Common Files\" + VendorName + "\CalneNix.msi"
        AddHandler wc.DownloadFileCompleted, AddressOf wc_DownloadFileCompleted
        wc.DownloadFileAsync(New Uri(server_install_file), local_install_file)
    End Sub

    Private Sub bw_RunWorkerCompleted(ByVal sender As Object,
    ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

    End Sub


    ''' <summary>
    ''' On OK, saves the decoded SN to sn_tmp.txt and writes a batch that waits 4 seconds,
    ''' uninstalls the installed product and installs the downloaded MSI. It then starts the batch
    ''' and exits with code 1; the wait gives this process time to end before msiexec runs.
    ''' </summary>
    Private Sub wc_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        Try
            If e.Cancelled Or e.Error IsNot Nothing Then Exit Sub

            Dim updateForm = New AskUpgrade
            updateForm.SetProductSN(EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\SN", "VendorSN", "")))
            updateForm.SetDescription("Install newest version V" + server_version + "? Please copy your product sn before pressing the 'OK'.")

            If updateForm.ShowDialog() = DialogResult.OK Then
                Dim local_install_file As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles + "\Common Files\" + VendorName + "\CalneNix.msi"
                Dim productSerialPath As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles + "\Common Files\" + VendorName + "\sn_tmp.txt"
                Dim uninstallBatch As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles + "\Common Files\" + VendorName + "\uninstall.bat"

                Dim productSerial As String = "Your product sn : " + EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\SN", "VendorSN", ""))
                IO.File.WriteAllText(productSerialPath, productSerial)

                ' Mono opens no document and runs no batch (Win32Exception): the files stay, the program still ends.
                Try : System.Diagnostics.Process.Start(productSerialPath) : Catch : End Try
                IO.File.WriteAllText(uninstallBatch, "timeout /t 4" + Chr(13) + Chr(10) + "Msiexec /uninstall {3E115067-08DC-4DC0-8896-A8FD3761290C}" + Chr(13) + Chr(10) + "Msiexec /i """ + (local_install_file + """"))

                Dim p As Process = New Process
                p.StartInfo.FileName = uninstallBatch
                Try : p.Start() : Catch : End Try
                Environment.Exit(1)
            End If

        Catch ex As Exception
            liveCenterLog.Error(ex)
        End Try
    End Sub
End Module
