Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports CalneNix
Imports BraraNix.ZWave.DeviceDB
<Assembly: TestCollectionOrderer("CalneNix.Tests.ModuleManagerFirst", "CalneNix.Tests")>

' The Module Manager as fmLogin.CheckPW leaves it: the Z-Wave controllers started as OpenZForm
' starts them, on the controller stand-in's network file (controllers C0FFEE01 and 0BADCAFE), and
' the data folder moved to a temp folder.
Public Class ModuleManagerSetup
    Implements IDisposable
    ''' <summary>
    ''' Path of the network file that the Z-Wave controllers read. If ZWAVE_NETWORK_FILE is already
    ''' set, its file is reused, because the file named at the first start in this process is the
    ''' one that counts.
    ''' </summary>
    Public ReadOnly NetFile As String
    ''' <summary>
    ''' True only when this fixture made the network file itself, so Dispose deletes no file that
    ''' was named from outside.
    ''' </summary>
    Private ReadOnly ownNetFile As Boolean
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "calnenix-modules-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly realBase As String = BasePath
    ''' <summary>
    ''' The managers this fixture started, so Dispose removes exactly these from
    ''' ZWaveAllControllerManagers and leaves any others.
    ''' </summary>
    Private ReadOnly managers As New List(Of Zensys.PCController.Controllers.ControllerManager)

    Public Sub New()
        ' The paths move before any folder is made, so the folders below are created under the
        ' temp folder and not under the real BasePath.
        MainScreen.MovePaths(realBase, dir)
        For Each d In {BasePath, Dir_Modules, Dir_Nodes}
            Directory.CreateDirectory(d)
        Next
        ' The stand-in reads the file named at its first start in this process.
        NetFile = Environment.GetEnvironmentVariable("ZWAVE_NETWORK_FILE")
        ' A fresh file is made only when no earlier run in this process has named one.
        If NetFile Is Nothing Then
            NetFile = Path.Combine(Path.GetTempPath(), "calnenix-zwave-" & Guid.NewGuid().ToString("N") & ".txt")
            Environment.SetEnvironmentVariable("ZWAVE_NETWORK_FILE", NetFile)
            ownNetFile = True
        End If
        ' Two controllers and no nodes yet. The first manager started takes the first controller
        ' line (C0FFEE01) and the second takes 0BADCAFE.
        File.WriteAllText(NetFile, "controller C0FFEE01" & vbLf & "controller 0BADCAFE" & vbLf)
        ' What the main screen holds: its button arrays (no buttons here).
        ReDim lblSubClass1(0)
        ReDim lblSubClassStatusValue(0)
        ' Two managers, one for each controller line. The start order decides which home id each
        ' one gets.
        For i As Integer = 1 To 2
            Dim m As New Zensys.PCController.Controllers.ControllerManager
            m.Start(fmModuleManager1, fmMain1, Nothing)
            managers.Add(m)
            ' The manager is also put in the global list, which Dispose undoes for these managers
            ' only.
            ZWaveAllControllerManagers.Add(m)
        Next
        ' Show runs the form's Load once; Hide then takes it off the screen while its state stays
        ' ready for the handlers.
        fmModuleManager1.Show()
        fmModuleManager1.Hide()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each m In managers
            ZWaveAllControllerManagers.Remove(m)
        Next
        ' The paths go back before the folder is deleted, so nothing later points into a removed
        ' folder.
        MainScreen.MovePaths(dir, realBase)
        Directory.Delete(dir, True)
        If ownNetFile Then File.Delete(NetFile)
    End Sub
End Class

''' <summary>
''' The tests change shared static state (paths, global arrays, the network file), so nothing in
''' this collection runs in parallel.
''' </summary>
<CollectionDefinition("ModuleManager", DisableParallelization:=True)>
Public Class ModuleManagerCollection
End Class

' The controller stand-in gives the n-th controller started in the process the n-th line of its
' network file: these tests, which name their controllers' lines, start theirs first.
Public Class ModuleManagerFirst
    Implements ITestCollectionOrderer
    ''' <summary>
    ''' OrderBy on a Boolean puts False first. "ModuleManager" gives False and sorts ahead, while
    ''' every other collection gives True and keeps its relative order.
    ''' </summary>
    Public Function OrderTestCollections(collections As IEnumerable(Of Abstractions.ITestCollection)) As IEnumerable(Of Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) c.DisplayName <> "ModuleManager")
    End Function
End Class

<Collection("ModuleManager")>
Public Class ModuleManagerTests
    Implements IClassFixture(Of ModuleManagerSetup)
    Private ReadOnly setup As ModuleManagerSetup
    Private ReadOnly mm As fmModuleManager = fmModuleManager1
    ''' <summary>
    ''' Function strings for node 2 and node 3 of C0FFEE01 and for node 2 of 0BADCAFE. The tests
    ''' look for and remove their "ID = n )( UZB = …" parts.
    ''' </summary>
    Private Const Z2 As String = "ZWAVE( ID = 2 )( UZB = C0FFEE01 )$ON@@@@@@Switch"
    Private Const Z3 As String = "ZWAVE( ID = 3 )( UZB = C0FFEE01 )$ON@@@@@@Sensor"
    Private Const B2 As String = "ZWAVE( ID = 2 )( UZB = 0BADCAFE )$ON@@@@@@Other"

    Public Sub New(s As ModuleManagerSetup)
        setup = s
    End Sub

    ' Buttons and triggers on node 3 and node 2 of C0FFEE01 and on node 2 of 0BADCAFE (one button
    ' line with the 11 fields the reader takes); node files for the given nodes; the network file.
    Private Sub Seed(nodeFiles() As String, ParamArray c0ffee01Lines() As String)
        ' Node files left by earlier tests are removed, so only the names given in nodeFiles
        ' exist.
        For Each f In Directory.GetFiles(ZWaveDeviceDataPath)
            File.Delete(f)
        Next
        For Each n In nodeFiles
            ' Each node file is a serialized ZDevice. Its name carries the node id and the
            ' controller's home id, which the exclude and reset checks match on.
            XMLHandle.SerializeToXml(ZWaveDeviceDataPath & "\" & n, New ZDevice With {.SN = "SWITCH"})
        Next
        ' Button 3 holds Z2 and Z3 joined by ";", button 5 holds Z3 alone, and button 8 holds B2.
        ' This lets an exclude or reset be seen to strip one part and keep the rest.
        File.WriteAllLines(SubClass1Path, {"S,3,Lamp,0,0,100,100,1," & Z2 & ";" & Z3 & ",False,,,,,,E", "S,5,Fan,0,0,100,100,1," & Z3 & ",False,E", "S,8,Far,0,0,100,100,1," & B2 & ",False,,,,,,E"})
        File.WriteAllLines(ZTriggerPath, {"S,3,ZWAVE( ID = 3 )( UZB = C0FFEE01 ),x,x,255,True,x,COM1,AA,9600,x,False,E", "S,5,ZWAVE( ID = 2 )( UZB = C0FFEE01 ),x,x,255,True,x,COM1,AA,9600,x,False,E", "S,8,ZWAVE( ID = 2 )( UZB = 0BADCAFE ),x,x,0,True,x,COM1,AA,9600,x,False,E"})
        File.WriteAllLines(ZTrigger2Path, {"S,3,ZWAVE( ID = 3 )( UZB = C0FFEE01 ),x,x,255,AND,E", "S,8,ZWAVE( ID = 2 )( UZB = 0BADCAFE ),x,x,255,OR,E"})
        File.WriteAllLines(ZDisplayPath, {"S,5,ZWAVE( ID = 3 )( UZB = C0FFEE01 ),x,x,0#off,255#on,True,1,x,E", "S,8,ZWAVE( ID = 2 )( UZB = 0BADCAFE ),x,x,0#off,255#on,True,1,x,E"})
        File.WriteAllLines(ZHomeidName, {"S,0BADCAFE,Garage,E"})
        ' The in-memory buttons are reloaded from the rewritten file so they match it.
        ReadSubClass12SubClass1Content(SubClass1Path)
        ' C0FFEE01 gets the caller's lines. 0BADCAFE always ends with a listening switch on node
        ' 2.
        File.WriteAllText(setup.NetFile, "controller C0FFEE01" & vbLf & String.Join(vbLf, c0ffee01Lines) & vbLf & "controller 0BADCAFE" & vbLf & "node 2 BINARY_SWITCH SWITCH listening" & vbLf)
        ' The stand-in reads the changed file at its next call (a reset's new home id is gone).
        Dim c = mm.GetZWaveControllerByHomeID("C0FFEE01")
        ' Any call makes the controllers reread the file. This status query on C0FFEE01's first
        ' device is that call.
        c.MainForm.CalneNixGetListeningNodeStatus(c.DocumentModel.Devices(0))
    End Sub

    Private Sub Handler(name As String)
        ' Calls a private event handler by name with no sender and empty args, as a click would.
        GetType(fmModuleManager).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mm, {Nothing, EventArgs.Empty})
    End Sub

    ' Runs the handler while each dialog it opens is answered by answer.
    Private Sub Answering(answer As Action(Of Form), name As String)
        ' A UI-thread timer still ticks while a modal dialog runs its own message loop, so the
        ' callback can answer a dialog the handler is blocked on.
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       ' Tag marks a dialog once it is answered, so a later tick
                                       ' before it closes does not answer it twice.
                                       If f.Modal AndAlso f.Visible AndAlso f.Tag Is Nothing Then
                                           f.Tag = "answered"
                                           answer(f)
                                       End If
                                   Next
                               End Sub
            t.Start()
            Handler(name)
        End Using
    End Sub

    Private Shared Sub Press(f As Form, caption As String)
        ' Setting DialogResult on a modal form closes it, using the result of the button with that
        ' caption.
        f.DialogResult = f.Controls.OfType(Of Button)().First(Function(b) b.Text = caption).DialogResult
        ' A button whose DialogResult is None would not close the form, so it is clicked to run
        ' its own Click code.
        If f.DialogResult = DialogResult.None Then f.Controls.OfType(Of Button)().First(Function(b) b.Text = caption).PerformClick()
    End Sub

    Private Function Tabs() As String
        ' All five layout and trigger files joined into one text, so a test can check that a
        ' string appears in none of them.
        Return String.Join(vbLf, {ZTriggerPath, ZTrigger2Path, ZDisplayPath, SubClass1Path, ZHomeidName}.Select(Function(p) File.ReadAllText(p)))
    End Function

    ' AddNode reads the device list from BraraNix\deviceDB.xml beside the executable, which beside
    ' the test host is missing: every model is unknown, so the device stays out of the network and no
    ' node file is written. (Beside the program the list holds ZD-2301-M4 and the device is included.)
    <Fact>
    Public Sub IncludeRefusesAModelTheDeviceListLacks()
        ' No node files exist. C0FFEE01 has a switch on node 2 and a ZD-2301-M4 device in learn
        ' mode waiting to join.
        Seed({}, "node 2 BINARY_SWITCH SWITCH listening", "device SENSOR_MULTILEVEL ZD-2301-M4 sleeping learn")
        mm.initZwaveUI("C0FFEE01")
        Handler("AddNode")
        Assert.Empty(Directory.GetFiles(ZWaveDeviceDataPath))
        Assert.Contains("ADD_NODE: model ZD-2301-M4 is not in the device list", mm.GetZWaveControllerByHomeID("C0FFEE01").LogForm.txtLog.Text)
        ' Node 3 never reaches the network file, so the device was not included.
        Assert.DoesNotContain("node 3", File.ReadAllText(setup.NetFile))
    End Sub

    <Fact>
    Public Sub ExcludeLeavesNoEntryOfTheNode()
        ' Nodes 2 and 3 exist on C0FFEE01 and both have node files. Node 3 is the one in learn
        ' mode that the exclude takes out.
        Seed({"id_2_type_SWITCH_.xml_C0FFEE01.xml", "id_3_type_SENSOR_.xml_C0FFEE01.xml"}, "node 2 BINARY_SWITCH SWITCH listening", "node 3 SENSOR_MULTILEVEL ZD-2301-M4 sleeping learn")
        mm.initZwaveUI("C0FFEE01")
        Handler("btnExcludeNode_Click")
        Assert.Equal({"id_2_type_SWITCH_.xml_C0FFEE01.xml"}, Directory.GetFiles(ZWaveDeviceDataPath).Select(Function(f) Path.GetFileName(f)))
        Assert.DoesNotContain("ID = 3 )", Tabs())
        ' Button 3 loses only its Z3 part and keeps Z2. Button 5, which held only Z3, is left with
        ' an empty function field.
        Assert.Contains("S,3,Lamp,0,0,100,100,1," & Z2 & ",False,,,,,,E", File.ReadAllLines(SubClass1Path))
        Assert.Contains("S,5,Fan,0,0,100,100,1,,False,E", File.ReadAllLines(SubClass1Path))
        Assert.Contains("ID = 2 )( UZB = C0FFEE01", File.ReadAllText(ZTriggerPath))
        ' The in-memory button list changes along with the file.
        Assert.Equal(Z2, SubClass1Content.First(Function(g) g.SN = 3).FunctionStr)
        Assert.DoesNotContain("node 3", File.ReadAllText(setup.NetFile))
    End Sub

    <Fact>
    Public Sub ResetClearsTheNodesAndEntriesOfThatController()
        ' One node file for each controller. Only 0BADCAFE's file should go.
        Seed({"id_2_type_SWITCH_.xml_C0FFEE01.xml", "id_2_type_SWITCH_.xml_0BADCAFE.xml"}, "node 2 BINARY_SWITCH SWITCH listening")
        mm.initZwaveUI("0BADCAFE")
        Answering(Sub(f) Press(f, "Yes"), "btnResetController_Click")
        ' After the reset the combo box shows another home id. The network file holds a controller
        ' line with that id followed by "sis".
        Assert.NotEqual("0BADCAFE", mm.cboController.Text)
        Assert.Contains("controller " & mm.cboController.Text & " sis", File.ReadAllText(setup.NetFile))
        Assert.Equal({"id_2_type_SWITCH_.xml_C0FFEE01.xml"}, Directory.GetFiles(ZWaveDeviceDataPath).Select(Function(f) Path.GetFileName(f)))
        Assert.DoesNotContain("0BADCAFE", Tabs())
        ' Entries of the other controller stay as they were.
        Assert.Contains("ID = 3 )( UZB = C0FFEE01", File.ReadAllText(SubClass1Path))
    End Sub

    <Fact>
    Public Sub ResetKeepsAButtonThatOnlyNamesTheController()
        Seed({}, "node 2 BINARY_SWITCH SWITCH listening")
        ' Button 9's caption contains the home id but its function field is empty. A reset must
        ' keep it.
        File.AppendAllLines(SubClass1Path, {"S,9,0BADCAFE hall,0,0,100,100,1,,False,E"})
        mm.initZwaveUI("0BADCAFE")
        Answering(Sub(f) Press(f, "Yes"), "btnResetController_Click")
        Assert.Contains("S,9,0BADCAFE hall,0,0,100,100,1,,False,E", File.ReadAllLines(SubClass1Path))
        Assert.DoesNotContain("UZB = 0BADCAFE", File.ReadAllText(SubClass1Path))
    End Sub

    <Fact>
    Public Sub RenamingAControllerAddsOneLine()
        Seed({}, "node 2 BINARY_SWITCH SWITCH listening")
        mm.initZwaveUI("C0FFEE01")
        Answering(Sub(f)
                      ' The dialog is the home-id name prompt. The name is typed in before OK is
                      ' pressed.
                      CType(f, AskHomeIDName).txtName.Text = "Hall"
                      Press(f, "OK")
                  End Sub, "Button1_Click")
        ' The existing Garage line is kept, and the new name is appended as one line.
        Assert.Equal({"S,0BADCAFE,Garage,E", "S,C0FFEE01,Hall,E"}, File.ReadAllLines(ZHomeidName))
        Assert.Equal(2, HomeIDsName.Length)
        Assert.Equal("Hall", GetControllerNameByHomeID("C0FFEE01"))
    End Sub

    <Fact>
    Public Sub RemotesSaveAndReadBack()
        ' Starts with no remote file on disk.
        If File.Exists(RemoteTabPath) Then File.Delete(RemoteTabPath)
        mm.LoadIRRemote()
        Handler("Button9_Click")
        ' The second row's column 3 is set to TV before the save, whose dialog is answered with
        ' OK.
        mm.DataGridView1(3, 1).Value = "TV"
        Answering(Sub(f) Press(f, "OK"), "Button10_Click")
        ' The grid is emptied so the next load shows only what the file holds.
        mm.DataGridView1.Rows.Clear()
        mm.LoadIRRemote()
        Assert.Equal({"000001", "000002"}, mm.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value))
        Assert.Equal("TV", mm.DataGridView1(3, 1).Value)
        ' The Remote array is updated at the same index as the grid row.
        Assert.Equal("TV", Remote(1).DeviceName)
    End Sub

    ' A save that fails is told once, not followed by "Saved".
    <Fact>
    Public Sub RemotesSaveFailureIsNotToldAsSaved()
        ' Loaded first so the grid has rows to save.
        mm.LoadIRRemote()
        File.Delete(RemoteTabPath)
        ' A directory at the file's path makes the write fail.
        Directory.CreateDirectory(RemoteTabPath)
        Dim told As New List(Of String)
        Try
            Answering(Sub(f)
                          ' Records the first label of each dialog that opens.
                          told.Add(f.Controls.OfType(Of Label)().First().Text)
                          Press(f, "OK")
                      End Sub, "Button10_Click")
        Finally
            ' The directory is removed in Finally so later tests can write the file.
            Directory.Delete(RemoteTabPath)
        End Try
        ' Exactly one dialog appears, showing Lan_rStr48.
        Assert.Equal({Lan_rStr48}, told)
    End Sub

    ' In a folder without "c:" no list can be written: each export says so.
    <Fact>
    Public Sub ExportsTellWhenTheListCannotBeWritten()
        Dim cwd As String = Environment.CurrentDirectory
        ' The working directory becomes a fresh temp folder for the exports and goes back in
        ' Finally.
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        ' One serial device line, so that export has a row to write.
        File.WriteAllText(SerialDevicePath, "Dimmer,控制器,HD4504M_Dimms,COM5,9600,hall,0A" & vbLf)
        mm.LoadIRRemote()
        mm.LoadSerialDevice()
        ' One empty row, so the Z-Wave export has something to write.
        mm.gridZ2.Rows.Add()
        Dim told As Integer = 0
        Try
            ' Each of the three exports should open exactly one dialog, which told counts.
            For Each h In {"btnExport_Click", "btnExportIR_Click", "btnExportSerialDevice_Click"}
                Answering(Sub(f)
                              told += 1
                              Press(f, "OK")
                          End Sub, h)
            Next
        Finally
            mm.gridZ2.Rows.Clear()
            Environment.CurrentDirectory = cwd
        End Try
        Assert.Equal(3, told)
    End Sub

    <Fact>
    Public Sub SerialDevicesSaveAndReadBack()
        ' Starts from an empty device file, so the saved file has exactly one line.
        File.WriteAllText(SerialDevicePath, "")
        mm.LoadSerialDevice()
        Answering(Sub(f)
                      Dim a = CType(f, AskSerialDevice)
                      a.txtName.Text = "Dimmer"
                      a.cboPort.Text = "COM5"
                      a.txtDesc.Text = "hall"
                      ' Device id 10 is written as "0A", its two-digit hex form, in the seventh
                      ' field.
                      a.nudDevice485ID.Value = 10
                      Press(f, "OK")
                  End Sub, "btnAddSerialDevice_Click")
        Handler("btnSerialDeviceSave_Click")
        Dim saved() As String = File.ReadAllLines(SerialDevicePath).Single().Split(","c)
        Assert.Equal({"Dimmer", "控制器", "HD4504M_Dimms", "COM5", "9600", "hall", "0A"}, saved.Take(7))
        ' The eighth field is the GUID the in-memory device carries.
        Assert.Equal(saved(7), AllSerialDevice.Single().Guid)
        Assert.Equal(SerialDeviceControlType.HD4504M_Dimms, AllSerialDevice.Single().SerialDeviceControlType)
        mm.LoadSerialDevice()
        ' A reload shows the same eight fields in the grid row.
        Assert.Equal(saved, mm.dgSerialDevice.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))
    End Sub

    ' Node 4's log on C0FFEE01: one line a report, a second apart.
    Private Function Logged(ParamArray reports() As String) As Zensys.PCController.Controllers.ControllerManager
        Dim m = mm.GetZWaveControllerByHomeID("C0FFEE01")
        ' Line n gets the time 10:00:0n. Ten reports fit this format; an eleventh would give the
        ' seconds three digits.
        m.LogForm.txtLog.Text = String.Join("", reports.Select(Function(r, n) "10:00:0" & n & ".000 RECV: NodeID:004 - COMMAND_CLASS_" & r & vbCrLf))
        Return m
    End Function

    <Fact>
    Public Sub SensorValuesTakeHighAndLowByte()
        ' Each reading is a high and a low byte taken as one number. 0A 2F = 2607 gives 26.07°C,
        ' 17 98 = 6040 gives 60%, 13 EC = 5100 gives 51%, and BASIC_SET FF gives P255.
        Dim m = Logged("BASIC.BASIC_SET, Value=FF", "SENSOR_MULTILEVEL.SENSOR_MULTILEVEL_REPORT, Value=01 42 0A 2F",
                       "SENSOR_MULTILEVEL.SENSOR_MULTILEVEL_REPORT, Value=05 42 17 98", "SENSOR_MULTILEVEL.SENSOR_MULTILEVEL_REPORT, Value=03 42 13 EC")
        Assert.Equal("P255,T26.07°C,H60%,L51%", mm.GetNodeStatus("4", "ZD-2301-M4", Manufactuarers.Unknown, m))
    End Sub

    ' Report lines end in ";"; a basic report without a value is passed over.
    <Fact>
    Public Sub StatusReadsMeterTotalsHumidityAndSkipsValuelessReports()
        ' The meter bytes 00 01 0C 36 make 68662, shown as 686.62 KWH. The humidity byte 37 is
        ' 55%. The valueless BASIC_REPORT after FF leaves the value at 255.
        Dim m = Logged("BASIC.BASIC_REPORT, Value=FF;", "BASIC.BASIC_REPORT;", "METER.METER_REPORT, Value=21 44 00 01 0C 36 00 3C 00 01 0C 00;",
                       "SENSOR_MULTILEVEL.SENSOR_MULTILEVEL_REPORT, Value=05 01 37;")
        Assert.Equal("255", mm.GetListeningNodeStatus("4", "DIMMER", Manufactuarers.Unknown, m))
        Assert.Equal("686.62 KWH", mm.GetListeningNodeStatus("4", "ZM-7261", Manufactuarers.Unknown, m))
        Assert.Equal("686.62 KWH", mm.GetNodeStatus("4", "TD-1200Z1", Manufactuarers.Unknown, m))
        Assert.Equal("55%", mm.GetNodeStatus("4", "ZE-ST8140", Manufactuarers.Unknown, m))
    End Sub
End Class
