Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports Xunit
Imports CalneNix

' The function-button editor on the main screen of the MainScreen fixture: a button added to the
' page Hall, edited, saved (the editor then re-reads everything with the program's readers) and
' deleted.
<Collection("MainScreen")>
Public Class ButtonEditorTests
    Implements IDisposable
    ''' <summary>
    ''' The main form comes from the shared MainScreen collection, so every test here works on the
    ''' same form and sees any page, label or content change an earlier test left behind.
    ''' </summary>
    Private ReadOnly f As fmMain
    Private ReadOnly ed As fmButtonEdit

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this constructor runs before every test. It
    ''' selects the first page button, which makes the editor's Hall, IncContent(0) and PagePanel(0)
    ''' refer to one page.
    ''' </summary>
    Public Sub New(screen As MainScreen)
        f = screen.Form
        ed = f.m_fmButtonEdit
        f.IncSubClassBtnClick(IncSubClassBtn(0), Nothing)
    End Sub

    ' An editor a test leaves open is left by EXIT.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Leaving through the editor's own exit handler, rather than hiding the window, lets it
        ' restore unsaved label bounds, as ExitWithoutSavingPutsTheButtonBack shows. An edit a
        ' failed test abandons then does not carry into the next test.
        If ed.Visible Then ExitEditor()
    End Sub

    Private Sub ExitEditor()
        ' lblExit_Click is a non-public instance handler, so it is reached by reflection and given
        ' a null sender and empty event args, as a click would supply.
        GetType(fmButtonEdit).GetMethod("lblExit_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ed, {Nothing, EventArgs.Empty})
    End Sub

    ' Adds a button to Hall and returns its SN.
    Private Function Add() As Long
        ' The new button is found as the largest SN in SubClass1Content after AddButton. This
        ' relies on AddButton giving the new button a number above every existing SN.
        ed.AddButton()
        Return SubClass1Content.Max(Function(g) g.SN)
    End Function

    ''' <summary>
    ''' Setting SelectedItem to a value that is not in Items leaves nothing selected, so the value
    ''' is added first. The Contains check avoids a second copy when the editor already lists that
    ''' device.
    ''' </summary>
    Private Shared Sub Pick(cbo As System.Windows.Forms.ComboBox, item As Object)
        If Not cbo.Items.Contains(item) Then cbo.Items.Add(item)
        cbo.SelectedItem = item
    End Sub

    <Fact>
    Public Sub EachFileTheEditorWritesReadsBackToTheSameValues()
        ' The device is added to the global AllSerialDevice list so cboAllSerialDevice can select
        ' it and the saved button can carry its Guid. The Finally block removes it again.
        Dim climate As New SerialDevice With {.Name = "Climate", .Guid = "9f2c-01", .PortName = "COM7", .Baudrate = 9600, .SerialDeviceSensorType = SerialDeviceSensorType.GY_39_4In1}
        AllSerialDevice.Add(climate)
        Try
            Dim sn As Long = Add()
            ' Z-Wave devices are named "name ( ID = n )( UZB = hex )". The assertions expect these
            ' exact strings back in ZTriggerDeviceID and ZDisplayDeviceID.
            Dim sensor As String = "Hall sensor ( ID = 5 )( UZB = C0FFEE01 )", lamp As String = "Lamp switch ( ID = 6 )( UZB = C0FFEE01 )"
            ' An action line is "module$function@delay@@@@@name". The first line splits into
            ' ModuleID, FunctionID "ON", DelayID "1500" and cName "Lamp ON", and the second into
            ' the code path "Ball-01\tv-on.irc".
            Dim actions() As String = {"ZWAVE( ID = 6 )( UZB = C0FFEE01 )$ON@1500@@@@@Lamp ON", "TV ( SN = 1 )$Ball-01\tv-on.irc@0@@@@@TV on"}
            With ed
                .EditLabel.Text = "Porch light"
                .txtDesc.Text = "by the door" : .txtPW.Text = "1234" : .txtHotKey.Text = "Ctrl+F5"
                .txtPush.Text = "Porch on, hello" : .txtSpeech.Text = "porch" : .tsSleep.Checked = False
                ' The label keeps these screen values as its bounds, while the page list stores
                ' them divided by frmRatio.
                .nudLeft.Value = 100 : .nudTop.Value = 60 : .nudWidth.Value = 50 : .nudHeight.Value = 40
                .lstActions.Items.Clear() : .lstActions.Items.AddRange(actions)
                .txtSendCom.Text = "COM9" : .txtSendCmd.Text = "*55 AA" : .cboSendBaud.Text = "19200"
                .EditTriggerEnable.Checked = True : Pick(.cboTrigDevice1, sensor) : .txtTrigValue1.Text = "P255&T<25"
                .ckTrigSerial.Checked = True : .txtTrigCom.Text = "COM3" : .cboTrigBaud.Text = "4800" : .ckTrigHex.Checked = True
                ' Only rows 0 and 3 are filled. Row 1 reads back with period 0, so rows keep their
                ' index and are not packed together.
                .gridTrigCmds.Rows(0).SetValues("*AA 01", "door", 5) : .gridTrigCmds.Rows(3).SetValues("*BB", "bell", 7)
                .cboTrigOp.SelectedItem = "OR" : Pick(.cboTrigDevice2, lamp) : .txtTrigValue2.Text = "0"
                .ckZDisplay.Checked = True : Pick(.cboZDisplayDevice, lamp) : .nudZDisplayCH.Value = 2
                .txtZValue1.Text = "255" : .txtZDesc1.Text = "On" : .txtZValue2.Text = "0" : .txtZDesc2.Text = "Off" : .txtZValue3.Text = "99" : .txtZDesc3.Text = "Half"
                .ckNVREnable.Checked = True : .txtNVRIP.Text = "192.0.2.9" : .txtNVRPort.Text = "554" : .txtNVRUser.Text = "admin" : .txtNVRPW.Text = "nvr"
                .ckRokid.Checked = True : .cboRokidType.SelectedItem = "off"
                .ckTMall.Checked = True : .cboTMallType.SelectedItem = "on" : .txtTMallPlace.Text = "study"
                .ckAITek.Checked = True : .txtAITekCmd.Text = "open" : .txtAITekData.Text = "lamp" : .txtAITekArea.Text = "study"
                .ckSerialDevice.Checked = True : .cboAllSerialDevice.SelectedItem = climate : .lblSerialCondition.Text = "T>28.5&H<30"
            End With
            ' A picture already in Pic, named as the file dialog names it (with /), is used where it is.
            Directory.CreateDirectory(PicPath)
            File.Copy(BasePath & "\btn.png", PicPath & "porch.png", True)
            ' The picture is already in PicPath and is passed with forward slashes. The page entry
            ' checked below stores it in the relative form "\Pic\porch.png".
            ed.SetPicture(PicPath.Replace("\", "/") & "porch.png")
            ' After the save, SubClass1Content has been re-read from the files, so every assertion
            ' below checks what went to disk, not the editor's fields.
            Assert.True(ed.SaveButton())

            Dim g As sGenContent = Array.Find(SubClass1Content, Function(k) k.SN = sn)
            ' FunctionStr holds the action lines in list order, joined by ";".
            Assert.Equal({"Porch light", "by the door", String.Join(";", actions)}, {g.cName, g.Desc, g.FunctionStr})
            Assert.Equal({"ZWAVE( ID = 6 )( UZB = C0FFEE01 )", "ON", "1500", "Lamp ON", "Ball-01\tv-on.irc"},
                         {g.sFunction(0).ModuleID, g.sFunction(0).FunctionID(0), g.sFunction(0).DelayID(0), g.sFunction(0).cName, g.sFunction(1).FunctionID(0)})
            ' The expected security value "OUTLEISURE" is what the unchecked tsSleep produces
            ' here.
            Assert.Equal({"Ctrl+F5", "COM9", "*55 AA", "19200", "1234", "Porch on, hello", "porch", "OUTLEISURE"},
                         {g.HotKey, g.SendSignalComPort, g.SendSignalCmd, g.SendSignalBaudrate, g.Password, g.pushMessage, g.speechMessage, g.security})
            ' Flags such as ZTriggerEnable are compared as the strings "True", the form in which
            ' they come back from the files.
            Assert.Equal({sensor, "P255&T<25", "True", "COM3", "4800", "True", "*AA 01", "door", "*BB", "bell"},
                         {g.ZTriggerDeviceID(0), g.ZTriggerValue(0), g.ZTriggerEnable, g.TriggerSendSignalComPort, g.TriggerSendSignalBaudrate, g.TriggerSendSignalEnable,
                          g.TriggerSendSignalCmd(0), g.TriggerSendSignalCmdDesc(0), g.TriggerSendSignalCmd(3), g.TriggerSendSignalCmdDesc(3)})
            Assert.Equal({5, 0, 7}, {g.TriggerSendSignalNextTriggerPeriod(0), g.TriggerSendSignalNextTriggerPeriod(1), g.TriggerSendSignalNextTriggerPeriod(3)})
            Assert.True(g.TriggerSendSignalIsHex)
            Assert.Equal({lamp, "0", "OR"}, {g.ZTriggerDeviceID(1), g.ZTriggerValue(1), g.ZTriggerOperation})
            Assert.Equal({lamp, "True", "2", "255", "On", "0", "Off", "99", "Half"},
                         {g.ZDisplayDeviceID, g.ZDisplayEnable, g.ZDisplayMultiSwitchCH, g.ZDisplaySetValue1, g.ZDisplayDescription1, g.ZDisplaySetValue2, g.ZDisplayDescription2, g.ZDisplaySetValue3, g.ZDisplayDescription3})
            Assert.Equal({"192.0.2.9", "554", "admin", "nvr", "off", "on", "study", "open", "lamp", "study"},
                         {g.NVR_IP, g.NVR_PORT, g.NVR_Name, g.NVR_PW, g.RokidType, g.TMallType, g.TMallPlace, g.AITekCmd, g.AITekCmdData, g.AITekMainArea})
            Assert.True(g.IsUseNVR And g.IsUseRokid And g.IsUseTMall And g.IsUseAITek)
            Assert.Equal({"True", "9f2c-01", "T>28.5&H<30"}, {g.SerialDevice_IsEnable, g.SerialDevice_Guid, g.SerialDevice_TriggerCondition})
            ' The page lists the button with its place, and the screen shows it there at once.
            Dim item As String = Split(IncContent(0).IncFunction, "$").Single(Function(k) k.StartsWith(sn & "="))
            ' Each stored value is the screen value divided by frmRatio and rounded by CInt. For
            ' example, with a ratio of 2 the left of 100 would be stored as "50", and with a ratio
            ' of 1 the values are unchanged.
            Assert.Equal({"\Pic\porch.png"}.Concat({100, 60, 50, 40}.Select(Function(v) CStr(CInt(v / frmRatio)))), Split(item, "=").Skip(1))
            ' The label is shown on the first page's panel in screen coordinates right after the
            ' save, without a restart.
            Assert.Equal(New Rectangle(100, 60, 50, 40), lblSubClass1(sn).Bounds)
            Assert.Same(PagePanel(0), lblSubClass1(sn).Parent)
            Assert.Equal("Porch light", lblSubClassText(sn).Text)
        Finally
            AllSerialDevice.Remove(climate)
        End Try
    End Sub

    <Fact>
    Public Sub TheTestShotRunsAnActionPickedInTheEditor()
        ' A fresh temporary folder is used for each run. SERIAL_COM_DIR is the folder where IrBall
        ' creates COM7, and HSNET_SHOT_LOG is the file where each IR shot appends a line.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "calnenix-edit-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "com"))
        Environment.SetEnvironmentVariable("SERIAL_COM_DIR", Path.Combine(dir, "com"))
        Environment.SetEnvironmentVariable("HSNET_SHOT_LOG", Path.Combine(dir, "shots.log"))
        Try
            ' IrBall makes "Ball ( SN = 1 )" and "tv\on.irc" available as module and function
            ' choices for the combos below.
            GenShootTests.IrBall(Path.Combine(dir, "com"))
            Add()
            ed.cboModule.SelectedItem = "Ball ( SN = 1 )"
            ed.cboFunction.SelectedItem = "tv\on.irc"
            ' Both clicks run through the editor's own handlers without saving. The log line
            ' proves the picked pair was shot.
            ed.EditAddButton.PerformClick()
            ed.EditTestShootButton.PerformClick()
            ' The last log line ends with the code path in forward slashes and the address from
            ' IrBall's Remote.tab line, written comma-separated with leading zeros dropped.
            Assert.EndsWith("/tv/on.irc" & vbTab & "1,122,73,82,66,0,0,1", File.ReadAllLines(Path.Combine(dir, "shots.log")).Last)
        Finally
            ' Setting the variables to Nothing removes them, so other tests do not inherit these
            ' paths.
            Environment.SetEnvironmentVariable("SERIAL_COM_DIR", Nothing)
            Environment.SetEnvironmentVariable("HSNET_SHOT_LOG", Nothing)
            Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub ADeletedButtonLeavesNoLineInAnyFile()
        Dim sn As Long = Add()
        ' Filling the hot key, push and password fields gives the button lines in more of the
        ' editor's files before the delete.
        ed.txtHotKey.Text = "F9" : ed.txtPush.Text = "gone soon" : ed.txtPW.Text = "1"
        Assert.True(ed.SaveButton())
        ' The existing label is opened in the editor first, because DeleteButton removes the
        ' button currently being edited.
        ed.EditButton(lblSubClass1(sn))
        ed.DeleteButton()
        For Each path As String In fmButtonEdit.ButtonFiles().Concat({SubClass1Path})
            ' The push, speech and security files separate fields with sp3, and the other files
            ' use commas. Field 1 holds the SN, so only lines with more than two fields are
            ' checked.
            Dim sep As String = If(path = PushPath Or path = SpeechPath Or path = SecurityPath, sp3, ",")
            Assert.DoesNotContain(File.ReadAllLines(path), Function(l) Split(l, sep).Length > 2 AndAlso Split(l, sep)(1).Trim = sn.ToString)
        Next
        Assert.DoesNotContain(Split(IncContent(0).IncFunction, "$"), Function(k) k.StartsWith(sn & "="))
        Assert.Null(Array.Find(SubClass1Content, Function(k) k.SN = sn))
        ' After a delete the label array may be shorter than sn. OrElse checks the length first so
        ' that indexing it cannot throw.
        Assert.True(sn >= lblSubClass1.Length OrElse lblSubClass1(sn) Is Nothing)
    End Sub

    <Fact>
    Public Sub ExitWithoutSavingPutsTheButtonBack()
        ed.EditButton(lblSubClass1(3))
        Dim before As Rectangle = lblSubClass1(3).Bounds
        ' Changing nudLeft moves the label at once, before any save, so the bounds differ until
        ' the exit restores them.
        ed.nudLeft.Value += 30
        Assert.NotEqual(before, lblSubClass1(3).Bounds)
        ExitEditor()
        Assert.Equal(before, lblSubClass1(3).Bounds)
        Assert.False(ed.Visible)
    End Sub

    <Fact>
    Public Sub TheTitleCheckRefusesASeparator()
        ' A comma is refused because the button files use it to separate fields. A blank title
        ' gets a different message, and an acceptable title gives an empty string.
        Assert.Equal(Lan_rStr13, ed.TitleError("Porch,light"))
        Assert.Equal(Lan_rStr23, ed.TitleError(" "))
        Assert.Equal("", ed.TitleError("Porch light"))
    End Sub

    <Fact>
    Public Sub AThresholdDialogGivesItsCondition()
        Using d As New fmSerialSet4In1Value_GY_39
            ' The temperature compare label is left at its default ">", while the humidity one is
            ' set to "<". Each condition is a letter, a comparison and a value, and the conditions
            ' are joined by "&".
            d.ckTemp.Checked = True : d.nudTemperature.Value = 28.5D
            d.ckHumid.Checked = True : d.lblCompareHumid.Text = "<" : d.nudHumidity.Value = 30
            Assert.Equal("T>28.5&H<30", fmButtonEdit.SerialCondition(d))
        End Using
    End Sub
End Class
