Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports BraraNix.NetworkController
Imports Newtonsoft.Json
Imports uPLibrary.Networking.M2Mqtt.Messages
Imports Xunit
Imports CalneNix

''' <summary>A test that listens, kills by name or calls the code's hosts: only inside tests/sandbox.</summary>
Public Class RemoteControlFactAttribute
    Inherits FactAttribute
    Public Sub New()
        ' Outside the sandbox the test is reported as skipped, not run.
        If Environment.GetEnvironmentVariable("SANDBOX_INSIDE") <> "1" Then Skip = "runs only inside tests/sandbox"
    End Sub
End Class

' Remote control on the main screen's made data folder (pages Hall: buttons 3, 8; Yard: 5).
<Collection("MainScreen")>
Public Class RemoteControlTests
    Implements IDisposable
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "calnenix-remote-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Restored in Dispose so later tests write to the usual shot log.
    ''' </summary>
    Private ReadOnly savedShootLog As String = ShootLogPath
    Private ReadOnly pwKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\CalneNix\PW")
    ''' <summary>
    ''' Nothing when no value existed, which tells Dispose whether to delete the value or put it
    ''' back.
    ''' </summary>
    Private ReadOnly savedPW As Object = pwKey.GetValue("AdvUser")

    ''' <summary>
    ''' The MainScreen fixture is requested so the main screen and its data folder exist. The
    ''' instance itself is not kept.
    ''' </summary>
    Public Sub New(screen As MainScreen)
        Directory.CreateDirectory(dir)
        ' Shots go to a log in this test's folder, so Shots sees only this test's runs.
        ShootLogPath = Path.Combine(dir, "ShootLog.txt")
        ' The password is stored in encoded form. Commands then send "adv-pw" in plain text.
        pwKey.SetValue("AdvUser", EverEncodeTrailCount.TurnEncode("adv-pw"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ShootLogPath = savedShootLog
        If savedPW Is Nothing Then pwKey.DeleteValue("AdvUser", False) Else pwKey.SetValue("AdvUser", savedPW)
        pwKey.Dispose()
        Directory.Delete(dir, True)
    End Sub

    Private Function Shots() As String
        Return If(File.Exists(ShootLogPath), File.ReadAllText(ShootLogPath), "")
    End Function

    Private Shared Function Command(gp As String, im As String, act As String, pw As String) As NetDataResult
        ' The command is sent as JSON with account "admin", the same form a remote client sends.
        Return fmMain.RunNetCommand(JsonConvert.SerializeObject(New NetData With {.gpID = gp, .imID = im, .act = act, .account = "admin", .pw = pw}))
    End Function

    <RemoteControlFact>
    Public Sub CommandRunsTheButtonOfThePage()
        ' Page 1 is Hall, which holds button 8 (Fan). A status of 0 comes with a "8|Fan" shot.
        Dim r As NetDataResult = Command("1", "8", "shoot", "adv-pw")
        Assert.Equal(0, r.statusCode)
        Assert.Contains("8|Fan", Shots())
    End Sub

    <RemoteControlFact>
    Public Sub CommandsAreRefusedUnrunForWrongPasswordButtonOrAct()
        ' -1 means a wrong password, 1 means button 8 is not on page 2 (Yard), 2 means an unknown
        ' act, and -2 means input that is not JSON. None of them fires a button.
        Assert.Equal(-1, Command("1", "8", "shoot", "wrong").statusCode)
        Assert.Equal(1, Command("2", "8", "shoot", "adv-pw").statusCode)
        Assert.Equal(2, Command("1", "8", "fly", "adv-pw").statusCode)
        Assert.Equal(-2, fmMain.RunNetCommand("hello").statusCode)
        Assert.Equal("", Shots())
    End Sub

    <RemoteControlFact>
    Public Sub TMallCommandRunsTheButtonByItsType()
        ' Button 3 has type scene, 5 has type on and 8 has type off. Button 9 has no line.
        File.WriteAllText(TMallPath, "S,3,True,scene,Hall,E" & vbCrLf & "S,5,True,on,Yard,E" & vbCrLf & "S,8,True,off,Hall,E")
        ReadTMall2SubClass(TMallPath)
        Dim handler As MethodInfo = GetType(fmMain).Assembly.GetType("CalneNix.ModuleNet").GetMethod("MqttClient_MqttMsgPublishReceived", BindingFlags.NonPublic Or BindingFlags.Static)
        ' TurnOff 5, TurnOn 8 and TurnOn 9 fire nothing. TurnOff 3 (scene), TurnOn 5 and TurnOff 8
        ' fire in that order, giving 3, 5 and 8.
        For Each m In {"TurnOff 5", "TurnOn 8", "TurnOn 9", "TurnOff 3", "TurnOn 5", "TurnOff 8"}
            Dim w() As String = m.Split(" "c)
            Dim json As String = "{""header"":{""name"":""" & w(0) & """},""payload"":{""deviceId"":""" & w(1) & """}}"
            ' Calls the private MQTT handler directly with no client and the message body.
            handler.Invoke(Nothing, {Nothing, New MqttMsgPublishEventArgs(Text.Encoding.UTF8.GetBytes(json))})
        Next
        ' scene runs on either name, on and off only on theirs, a button without a TMall.tab line never.
        Assert.Equal({"3|Lamp", "5|Sprinkler", "8|Fan"}, File.ReadAllLines(ShootLogPath).Select(Function(l) l.Substring(l.LastIndexOf(" : ") + 3)))
    End Sub

    <RemoteControlFact>
    Public Sub WebServerStartsWithTheWrittenAppAndConfig()
        ' These globals are put back in Finally for the other tests.
        Dim saved() As String = {nodejsFile, nodejsAppFile, nodejsConfigFile, webPort}
        Try
            Directory.CreateDirectory(Path.Combine(dir, "config"))
            nodejsFile = Path.Combine(dir, "node.exe")
            nodejsAppFile = Path.Combine(dir, "app.js")
            nodejsConfigFile = Path.Combine(dir, "config", "Config.js")
            webPort = "8123"
            ' The host program only tells where and with what it was started.
            File.WriteAllText(nodejsFile, "#!/bin/sh" & vbLf & "echo ""$PWD $*"" > started.txt" & vbLf)
            ' The script needs the execute bit before it can be started.
            Process.Start("chmod", "+x " & nodejsFile).WaitForExit()
            initNetworkControl()
            ' The script exits at once. The wait allows up to ten seconds.
            Assert.True(nodejsProcess.WaitForExit(10000))
            ' It ran in the app's folder with the app's file name alone as its argument.
            Assert.Equal(dir & " app.js", File.ReadAllText(Path.Combine(dir, "started.txt")).Trim)
            Assert.Contains("var port = 8123;", File.ReadAllText(nodejsAppFile))
            ' The config gets the plain password decoded from the registry and the listen port.
            Assert.Equal("module.exports = {" & vbCrLf & "    account: 'admin'," & vbCrLf & "    password: 'adv-pw'," & vbCrLf & "    port: '" & listenPort & "'" & vbCrLf & "}", File.ReadAllText(nodejsConfigFile))
        Finally
            nodejsFile = saved(0) : nodejsAppFile = saved(1) : nodejsConfigFile = saved(2) : webPort = saved(3)
        End Try
    End Sub

    <RemoteControlFact>
    Public Sub StartEndsTheNodeOfItsOwnPathOnly()
        Dim saved() As String = {nodejsFile, nodejsAppFile, nodejsConfigFile}
        Try
            Directory.CreateDirectory(Path.Combine(dir, "config"))
            Directory.CreateDirectory(Path.Combine(dir, "other"))
            nodejsFile = Path.Combine(dir, "node.exe") : nodejsAppFile = Path.Combine(dir, "app.js") : nodejsConfigFile = Path.Combine(dir, "config", "Config.js")
            ' An earlier run's web server and another program's node: sleep stands in for both.
            File.Copy("/bin/sleep", nodejsFile) : File.Copy("/bin/sleep", Path.Combine(dir, "other", "node"))
            ' Two 60-second sleeps: one at the program's own node path and one named node in
            ' another folder.
            Dim earlier As Process = Process.Start(nodejsFile, "60"), other As Process = Process.Start(Path.Combine(dir, "other", "node"), "60")
            initNetworkControl()
            ' Checked before it is killed, so the assertion tells whether the start left it
            ' running.
            Dim otherRuns As Boolean = Not other.HasExited
            If otherRuns Then other.Kill()
            Assert.True(earlier.WaitForExit(5000))
            Assert.True(otherRuns)
        Finally
            nodejsFile = saved(0) : nodejsAppFile = saved(1) : nodejsConfigFile = saved(2)
        End Try
    End Sub

    <RemoteControlFact>
    Public Sub OnlyAnotherVersionLeadsToTheDownloadAndThePrompt()
        Dim version As String = Global.CalneNix.My.MyProject.Application.Info.Version.ToString
        Dim requests As New Concurrent.ConcurrentQueue(Of String)
        ' The folder the installation made, where the download lands.
        Directory.CreateDirectory(Path.Combine(My.Computer.FileSystem.SpecialDirectories.ProgramFiles, "Common Files", "CalneNix"))
        Using server As New HttpListener
            ' Every request under this path is answered with the current value of version.
            server.Prefixes.Add("http://*:25115/update_hc/")
            server.Start()
            Dim serve As New Thread(
                Sub()
                    Try
                        Do
                            ' GetContext blocks until a request arrives. Once the listener is
                            ' disposed it throws, and the thread ends in the empty Catch.
                            Dim c As HttpListenerContext = server.GetContext()
                            requests.Enqueue(c.Request.Url.AbsolutePath)
                            Dim body() As Byte = Text.Encoding.ASCII.GetBytes(version)
                            c.Response.OutputStream.Write(body, 0, body.Length)
                            c.Response.Close()
                        Loop
                    Catch ex As Exception
                    End Try
                End Sub) With {.IsBackground = True}
            serve.Start()
            ' Same version as the program, so only version.txt is fetched.
            updateMain()
            version = "99.0.0.0"
            ' A different version, so version.txt and then the msi are fetched, and AskUpgrade
            ' opens.
            updateMain()
            Dim prompt As AskUpgrade = Nothing
            Dim until As DateTime = Now.AddSeconds(10)
            ' Polls up to ten seconds, since the prompt may open after updateMain returns.
            While prompt Is Nothing AndAlso Now < until
                prompt = Application.OpenForms.OfType(Of AskUpgrade).FirstOrDefault()
                Thread.Sleep(50)
            End While
            Assert.NotNull(prompt)
            Assert.Contains("V99.0.0.0", prompt.MaterialLabel1.Text)
            ' The form is closed on its own thread through Invoke.
            prompt.Invoke(Sub() prompt.Close())
            Assert.Equal({"/update_hc/version.txt", "/update_hc/version.txt", "/update_hc/CalneNix.msi"}, requests)
        End Using
    End Sub

End Class
