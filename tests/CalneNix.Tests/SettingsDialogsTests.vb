Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit
Imports CalneNix

' Login, password change, registration, @Com alarm, CCTV URL list, push history and the security
' window, through the dialogs' own code. Run in the sandbox (registration-server.example).
<CollectionDefinition("SettingsDialogs", DisableParallelization:=True)>
Public Class SettingsDialogsCollection
End Class

''' <summary>
''' The "SettingsDialogs" collection turns off parallel runs, so no two of these tests change the
''' program's shared globals (fmMain1, UserType, DogDataPath, UrlPath, webDB, the synchronization
''' context) at the same time. The tests that swap a path or the database put the old value back in
''' a Finally block.
''' </summary>
<Collection("SettingsDialogs")>
Public Class SettingsDialogsTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own empty temp folder. New
    ''' creates it and Dispose deletes it.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "calnenix-dialogs-" & Guid.NewGuid().ToString("N"))
    ' A disposed fmLogin ends the program, so the test's login form is kept.
    Private Shared login As fmLogin

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' Runs before each test because several assertions compare message texts with Lan_rStr
        ' values from Module_Language.
        Module_Language.MyLanguage()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete also removes what the tests wrote there: the dog table, the URL
        ' list, the database and the shell script with its marker file.
        Directory.Delete(dir, True)
    End Sub

    ' Runs action while the program's message boxes (a plain Form with a Label) are answered with
    ' their first button (OK / Yes); returns their texts.
    Private Shared Function Answering(action As Action) As List(Of String)
        ' Texts are added just before each click, so the list follows the order in which the boxes
        ' appeared. An action that shows no box returns an empty list, which Assert.Empty relies
        ' on.
        Dim texts As New List(Of String)
        ' A WinForms timer ticks only while this thread pumps messages, which is the case while a
        ' modal box's loop runs inside action. Disposing it when action returns means later boxes
        ' are not clicked.
        Using t As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       ' Only an object of exactly type Form counts as a box. The
                                       ' program's own dialog subclasses, such as fmChangePW, are
                                       ' never clicked even when they are visible.
                                       If f.GetType() Is GetType(Form) AndAlso f.Visible AndAlso f.AcceptButton IsNot Nothing Then
                                           ' First throws if a matching box has no Label.
                                           texts.Add(f.Controls.OfType(Of Label)().First().Text)
                                           f.AcceptButton.PerformClick()
                                       End If
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        Return texts
    End Function

    Private Shared Sub Invoke(target As Object, handler As String)
        ' Calls a private instance event handler by name with a Nothing sender and
        ' EventArgs.Empty. A misspelled name makes GetMethod return Nothing, and the call then
        ' throws NullReferenceException.
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {Nothing, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub SetUpPasswordLogsInAndAWrongOneIsRefused()
        Dim savedMain As fmMain = fmMain1
        ' After the first login: the main screen exists and the controllers are started.
        If fmMain1 Is Nothing Then fmMain1 = New fmMain
        FrmStatus_FmMain = eFrmStatus.fmMain
        FrmStatus_FmLogin = eFrmStatus.fmLogin
        GenUserPW = "111"
        AdvUserPW = "222"
        UserType = 0
        If login Is Nothing Then login = New fmLogin
        login.RdoAdv.Checked = True
        login.txtPW.Text = "111"
        ' With Adv selected, the general password is refused with one Lan_rStr1 box and UserType
        ' stays 0. The advanced password then passes with no box and sets UserType to 1.
        Assert.Equal({Lan_rStr1}, Answering(AddressOf login.CheckPW))
        Assert.Equal(0, UserType)
        login.txtPW.Text = "222"
        Assert.Empty(Answering(AddressOf login.CheckPW))
        Assert.Equal(1, UserType)
        fmMain1 = savedMain
    End Sub

    <Fact>
    Public Sub ChangePasswordChecksTheOldOneAndHandsBackTheNew()
        Using f As New fmChangePW With {.AdvPW = "222"}
            ' The form is shown because Button.PerformClick raises Click only when the button can
            ' be selected, and that needs a visible form. The same holds for the later dialogs.
            f.Show()
            f.txtOldPW.Text = "221"
            f.txtNewPW.Text = "4567"
            f.txtConfirmPW.Text = "4567"
            ' A wrong old password gives a "Failed" box and leaves DialogResult at None, so the
            ' dialog stays open. The right one gives "Succeed", sets DialogResult to OK and
            ' exposes the new password through NewPW.
            Assert.Equal({"Failed"}, Answering(AddressOf f.btnOK.PerformClick))
            Assert.Equal(DialogResult.None, f.DialogResult)
            f.txtOldPW.Text = "222"
            Assert.Equal({"Succeed"}, Answering(AddressOf f.btnOK.PerformClick))
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.Equal("4567", f.NewPW)
        End Using
    End Sub

    <Fact>
    Public Sub KeysnRefusesATypedWrongCodeAndTheRegistrationServer()
        Dim key As String = "HKEY_CURRENT_USER\Software\" & VendorName & "\SN"
        ' The stored code is read before the test so the end of the test can show that a refused
        ' registration leaves the registry value unchanged.
        Dim storedCode As Object = Microsoft.Win32.Registry.GetValue(key, VendorName & "SN", Nothing)
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "RegistrationServer", "bin", "Debug", "net48", "RegistrationServer.exe")
        ' The registration stub is started under mono with stdout redirected. ReadLine blocks
        ' until the stub prints its first line, so the dialog contacts it only after it has
        ' started.
        Dim server As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim savedContext As SynchronizationContext = SynchronizationContext.Current
        Try
            server.StandardOutput.ReadLine()
            ' With a WinForms context on this thread, work the dialog posts back runs when
            ' Application.DoEvents pumps messages in the wait loop below.
            SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
            CpuSN = GetCPUData()
            Copyrighted = False
            Using k As New KEYSN
                k.txtResult.Text = "123456-123456-123456-123456-123456-123456"
                ' The typed code has the expected shape but is wrong. Button5 checks it locally
                ' and shows one box whose text ends in a space.
                Assert.Equal({"Wrong Lic!! "}, Answering(Sub() Invoke(k, "Button5_Click")))

                k.lblCPUID.Text = CpuSN
                k.txtSNMane.Text = "Tester"
                k.txtSNMail.Text = "tester@example.org"
                ' Button3 shows no box at once. The server's refusal arrives later in txtResult,
                ' so the loop polls for up to 5 seconds until the typed "123456" prefix is
                ' replaced.
                Assert.Empty(Answering(Sub() Invoke(k, "Button3_Click")))
                Dim until As DateTime = Now.AddSeconds(5)
                While k.txtResult.Text.StartsWith("123456") AndAlso Now < until
                    Application.DoEvents()
                    Thread.Sleep(50)
                End While
                Assert.Equal("Wrong Product Key!!Please contact vendor.", k.txtResult.Text)
                ' After the refusal Button3 is enabled again, so the user can send another
                ' request.
                Assert.True(k.Button3.Enabled)
            End Using
            Assert.False(Copyrighted)
            Assert.Equal(storedCode, Microsoft.Win32.Registry.GetValue(key, VendorName & "SN", Nothing))
        Finally
            SynchronizationContext.SetSynchronizationContext(savedContext)
            ' Killing the stub in Finally stops it even when an assertion fails.
            server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub DogSettingsOfAButtonRoundTripWithAHalfSecondDelay()
        Dim savedPath As String = DogDataPath
        Dim savedContent() As sGenContent = SubClass1Content
        Try
            DogDataPath = Path.Combine(dir, "@dog.tab")
            ' One button, SN 3, for the reader to fill in. The two saves for "3|Lamp" differ in
            ' the auto-alarm flag and the delay, and reading back must give the second call's
            ' values (True, False, 12.5).
            SubClass1Content = {New sGenContent With {.SN = 3}}
            SaveDogSetting("3|Lamp", True, True, 7.5D)
            SaveDogSetting("3|Lamp", True, False, 12.5D)
            ReadDogData2subClass1Content(DogDataPath)
            Assert.True(SubClass1Content(0).DogRun)
            Assert.False(SubClass1Content(0).IsAutoAlarm)
            Assert.Equal(12.5D, SubClass1Content(0).AutoAlarmDelayTime)
        Finally
            DogDataPath = savedPath
            SubClass1Content = savedContent
        End Try
    End Sub

    <Fact>
    Public Sub DogEditSavesAutoAlarmAndDelayAndRunStartsTheProgram()
        ' GetSetting defaults are used when nothing is stored yet; the Finally block writes the
        ' values back.
        Dim savedAlarm As String = GetSetting("BraraNix", "GlobalSetting", "DogAutoAlarm", "false")
        Dim savedDelay As String = GetSetting("BraraNix", "GlobalSetting", "DogAutoAlarmDelay", "30")
        Dim savedProgram As String = DogApPath
        Dim program As String = Path.Combine(dir, "atdog.sh")
        Dim started As String = Path.Combine(dir, "started")
        Try
            Using d As New fmDogEdit
                d.ckEnableDog.Checked = True
                d.ckDogAutoAlarm.Checked = False
                d.UdSec.Value = 12.5D
                DogApPath = program
                ' While the program file does not exist yet, saving shows a single Lan_rStr59 box
                ' and still stores the settings: the Boolean as "False" and the delay 12.5 as
                ' "12.5".
                Assert.Equal({Lan_rStr59}, Answering(Sub() Invoke(d, "EditSaveButton_Click")))
                Assert.Equal("False", GetSetting("BraraNix", "GlobalSetting", "DogAutoAlarm", ""))
                Assert.Equal("12.5", GetSetting("BraraNix", "GlobalSetting", "DogAutoAlarmDelay", ""))

                ' The script only creates a marker file. After chmod makes it executable, a second
                ' save shows no box and starts it, and the loop waits up to 5 seconds for the
                ' marker.
                File.WriteAllText(program, "#!/bin/sh" & vbLf & "touch '" & started & "'" & vbLf)
                Process.Start("chmod", "+x """ & program & """").WaitForExit()
                Assert.Empty(Answering(Sub() Invoke(d, "EditSaveButton_Click")))
                Dim until As DateTime = Now.AddSeconds(5)
                While Not File.Exists(started) AndAlso Now < until
                    Thread.Sleep(50)
                End While
                Assert.True(File.Exists(started))
            End Using
        Finally
            SaveSetting("BraraNix", "GlobalSetting", "DogAutoAlarm", savedAlarm)
            SaveSetting("BraraNix", "GlobalSetting", "DogAutoAlarmDelay", savedDelay)
            DogApPath = savedProgram
        End Try
    End Sub

    <Fact>
    Public Sub DelUrlDeletesOnlyTheChosenUrlAndSaveKeepsLongerOnes()
        Dim savedPath As String = UrlPath
        Try
            UrlPath = Path.Combine(dir, "url.tab")
            File.WriteAllLines(UrlPath, {"http://cam1.example/view", "http://cam2.example"})
            Using c As New fmCCTV
                c.ComboUrl.Text = "http://cam1.example"
                c.SaveUrlBtn_Click()
                Assert.Equal({"http://cam1.example/view", "http://cam2.example", "http://cam1.example"}, File.ReadAllLines(UrlPath))
                ' As the browser shows it: without http:// or with a closing "/".
                c.ComboUrl.Text = "cam1.example/"
                ' Deleting the short form removes only the exact URL, from both the file and the
                ' combo box items, and keeps the longer "/view" entry.
                c.DelUrlBtn_Click()
                Assert.Equal({"http://cam1.example/view", "http://cam2.example"}, File.ReadAllLines(UrlPath))
                Assert.Equal({"http://cam1.example/view", "http://cam2.example"}, c.ComboUrl.Items.Cast(Of String)())
            End Using
        Finally
            UrlPath = savedPath
        End Try
    End Sub

    <Fact>
    Public Sub PushHistoryShowsTheLastSevenDaysAndClears()
        Dim savedDB As BraraNix.DBControl.WebDBDeviceStatus = webDB
        Try
            webDB = New BraraNix.DBControl.WebDBDeviceStatus(Path.Combine(dir, "livecenter.db"))
            ' The entries are one day and eight days old, stamped in UTC. Only the one-day entry
            ' shows in the grid.
            webDB.InsertPushLog(1, "Hall", 3, "Lamp on", Date.UtcNow.AddDays(-1).ToString("yyyy-MM-dd HH:mm:ss"), "on", 1)
            webDB.InsertPushLog(1, "Hall", 3, "Lamp off", Date.UtcNow.AddDays(-8).ToString("yyyy-MM-dd HH:mm:ss"), "off", 1)
            Using p As New fmPushNotiHistory
                p.Show()
                Assert.Equal({"Lamp on"}, p.gridPushLog.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("button_name").Value.ToString()))
                ' Clearing asks with a Lan_rStr2016011_003 box. Answering it with the first button
                ' empties the grid.
                Assert.Equal({Lan_rStr2016011_003}, Answering(AddressOf p.btnClearPushLog.PerformClick))
                Assert.Equal(0, p.gridPushLog.Rows.Count)
            End Using
        Finally
            webDB = savedDB
        End Try
    End Sub

    <Fact>
    Public Sub AlarmWindowOkHandsBackWhatWasSet()
        ' weekday holds one character per checkbox in the flow panel's order, with "1" for
        ' checked.
        Using a As New AskAlarmDuration With {.weekday = "1111111"}
            a.Show()
            Dim days() As CheckBox = a.flowWeekdays.Controls.Cast(Of CheckBox)().ToArray()
            days(0).Checked = False
            ' Clearing the first and last boxes turns "1111111" into "0111110".
            days(6).Checked = False
            a.DateTimePicker1.Value = #1/1/2017 10:00:00 PM#
            ' The end time falls before the start time, crossing midnight, and OK still accepts
            ' it. Both times come back as 24-hour HH:mm:ss strings.
            a.DateTimePicker2.Value = #1/1/2017 6:30:00 AM#
            a.btnOK.PerformClick()
            Assert.Equal(DialogResult.OK, a.DialogResult)
            Assert.Equal("0111110", a.weekday)
            Assert.Equal("22:00:00", a.dur_startTime)
            Assert.Equal("06:30:00", a.dur_endTime)
        End Using
    End Sub
End Class
