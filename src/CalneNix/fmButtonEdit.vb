Imports System.IO
Imports BraraNix.ZWave.DeviceDB
Imports CustomMessageBox

''' <summary>
''' The function-button editor. The main screen opens it for a clicked function button in its edit
''' mode (EditButton) or for a new button on the current page (AddButton). Title, picture and
''' geometry change the button on the screen at once (RightlblAfterEdit); SAVE writes the button's
''' row of SubClass1.tab, its item in the page's IncFunction (IncSubClass.tab) and every per-button
''' file, then re-reads them as the load does; EXIT puts the button back as it was
''' (RightlblBeforeEdit).
''' Values this editor gives the files, where no reader fixes them (GenShoot and the automation
''' read them):
''' - actions: GenShoot's formats, each "ModuleID$FunctionID@delay ms@@@@@Name";
''' - Z-Wave devices of ZTrigger/ZTrigger2/ZDisplay: "&lt;name&gt; ( ID = &lt;node&gt; )( UZB = &lt;homeIdHex&gt; )";
''' - trigger value of a PIR/temperature node (fmZWaveSetPIR_TEMP): "P&lt;n&gt;", "T&gt;&lt;n&gt;" or "T&lt;&lt;n&gt;",
'''   joined by "&amp;" when both are set; other nodes: the status value as typed;
''' - serial-device condition (fmSerialSet* dialogs), terms joined by "&amp;": GY-39 "T&gt;25.5",
'''   "H&lt;60", "L&gt;100", "P&gt;1000"; CJ-200B "CO&gt;50"; DL-S24G "HUMAN=0" (someone there, as
'''   HandleComPortRecData decodes it); HD4504M dimmer the shown channels "CH1", "CH3";
''' - HotKey.tab: the key as KeysConverter writes it ("Ctrl+F5"), as fmFunctionKeySetting shows it.
''' </summary>
Public Class fmButtonEdit

    ''' <summary>Where the edited button sits: its page (IncContent index) and its picture.</summary>
    Private PageIndex As Integer
    Private IconPath As String = ""
    ''' <summary>The actions as saved; a test shot runs the edited list until EXIT or SAVE.</summary>
    Private SavedFunctionStr As String
    Private SavedFunctions() As cFunctions
    ''' <summary>Model (ZDevice.SN) of each Z-Wave device text in the lists.</summary>
    Private NodeModel As New Dictionary(Of String, String)

    ''' <summary>
    ''' The per-button files (S,SN,...,E lines; push, speech and security split on sp3).
    ''' </summary>
    Public Shared Function ButtonFiles() As String()
        Return {HotKeyPath, SendButtonSingalPath, PasswordPath, RokidPath, AItekPath, NVRPath, TMallPath, PushPath, SpeechPath, SecurityPath,
                ZTriggerPath, ZTrigger2Path, ZDisplayPath, ButtonSerialDeviceSensorPath, DogDataPath}
    End Function

    Private Shared Function Separator(ByVal path As String) As String
        Return If(path = PushPath Or path = SpeechPath Or path = SecurityPath, sp3, ",")
    End Function

    ''' <summary>
    ''' Replaces the line of button sn in a per-button file (or SubClass1.tab) by
    ''' "S sep SN sep fields sep E", or only removes it when fields is Nothing.
    ''' </summary>
    Public Shared Sub WriteButtonLine(ByVal path As String, ByVal sn As Long, ByVal fields() As String)
        Dim sep As String = Separator(path)
        Dim lines As New List(Of String)
        If File.Exists(path) Then lines.AddRange(File.ReadAllLines(path, System.Text.Encoding.UTF8))
        lines.RemoveAll(Function(l) Split(l, sep).Length > 2 AndAlso Split(l, sep)(0).Trim.ToUpper = "S" AndAlso Split(l, sep)(1).Trim = sn.ToString)
        If Not IsNothing(fields) Then lines.Add(String.Join(sep, {"S", sn.ToString}.Concat(fields).Concat({"E"})))
        File.WriteAllLines(path, lines, System.Text.Encoding.UTF8)
    End Sub

    ''' <summary>
    ''' Takes item sn out of every page's IncFunction and, unless item is Nothing, puts item
    ''' ("SN=icon=left=top=width=height") in its place, or at the end, of page PageIndex.
    ''' </summary>
    Private Sub WritePageItem(ByVal sn As Long, ByVal item As String)
        Dim lines() As String = File.ReadAllLines(IncSubClassPath, System.Text.Encoding.UTF8)
        For i As Integer = 0 To lines.Length - 1
            Dim f() As String = Split(lines(i), ",")
            If f.Length < 10 OrElse f(0).Trim.ToUpper <> "S" Then Continue For
            Dim items As List(Of String) = Split(f(8).Trim, "$").Where(Function(k) k <> "").ToList
            Dim at As Integer = items.FindIndex(Function(k) Split(k, "=")(0).Trim = sn.ToString)
            If at >= 0 Then items.RemoveAt(at) Else at = items.Count
            If Not IsNothing(item) And f(1).Trim = IncContent(PageIndex).SN.ToString Then items.Insert(at, item)
            f(8) = String.Join("$", items)
            lines(i) = String.Join(",", f)
        Next
        File.WriteAllLines(IncSubClassPath, lines, System.Text.Encoding.UTF8)
    End Sub

    ''' <summary>
    ''' Reads the pages and buttons again as the load does, rebuilds them on the screen and shows
    ''' the current page.
    ''' </summary>
    Private Sub Reload()
        IncContent = Nothing
        SubClass1Content = Nothing
        ReadInc2IncContent(IncSubClassPath)
        ReadSubClass12SubClass1Content(SubClass1Path)
        ReadDogData2subClass1Content(DogDataPath)
        fmMain1.LoadIncSubclassLbl()
        fmMain1.LoadPagePanel()
        For Each pnl As Panel In PagePanel
            pnl.Visible = (pnl.Name = NowINCSubClass)
            If pnl.Visible Then pnl.BringToFront()
        Next
        IncTitleEdit.BringToFront()
        fmMain1.pnlOption.BringToFront()
        Try
            InitAllComport()
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a button after the last one of the current page (a SubClass1.tab row with the next free
    ''' SN, its IncFunction item, armed in all three security modes), shows it and opens it.
    ''' </summary>
    Public Sub AddButton()
        PageIndex = Array.FindIndex(IncContent, Function(p) p.cName = NowINCSubClass)
        If PageIndex < 0 Then Exit Sub
        Dim sn As Long = 1
        If Not IsNothing(SubClass1Content) Then sn = SubClass1Content.Max(Function(g) g.SN) + 1
        Dim x As Integer = 20, y As Integer = 20, w As Integer = 100, h As Integer = 100
        Dim last() As String = Split(Split(IncContent(PageIndex).IncFunction & "", "$").Last, "=")
        If last.Length >= 6 Then
            w = Val(last(4)) : h = Val(last(5))
            x = Val(last(2)) + w + 20 : y = Val(last(3))
            If x + w > Val(MyMainUI.SubClassContentPanel_Width) Then x = 20 : y += h + 40
        End If
        ' Lines an earlier button of this SN left behind must not come back with the new one.
        For Each f As String In ButtonFiles()
            WriteButtonLine(f, sn, Nothing)
        Next
        Dim name As String = Lan_rStr49.Trim & sn
        WriteButtonLine(SubClass1Path, sn, {name, x, y, w, h, "", "", "False", "", "", "", "", ""})
        WriteButtonLine(SecurityPath, sn, {"OUTSLEEPLEISURE"})
        WritePageItem(sn, sn & "=" & MyMainUI.NewDefualtImage & "=" & x & "=" & y & "=" & w & "=" & h)
        Reload()
        EditButton(lblSubClass1(sn))
    End Sub

    ''' <summary>
    ''' Opens the editor for the clicked function button (or its caption) of the main screen.
    ''' </summary>
    Public Sub EditButton(ByVal lbl As Object)
        Dim sn As Long = Val(Split(lbl.Tag, "|")(0))
        Dim g As sGenContent = Array.Find(SubClass1Content, Function(k) k.SN = sn)
        If IsNothing(g) Then Exit Sub
        previousSubClass1ContentForButtonEdit = g
        SavedFunctionStr = g.FunctionStr
        SavedFunctions = g.sFunction
        fmMain1.NowSubClass = g.cName
        RightlblAfterEdit = lblSubClass1(sn)
        RightlblAfterEditText = lblSubClassText(sn)
        RightlblBeforeEdit = New Label With {.Bounds = RightlblAfterEdit.Bounds, .BackgroundImage = RightlblAfterEdit.BackgroundImage}
        RightlblBeforeEditText = New Label With {.Text = RightlblAfterEditText.Text}
        For i As Integer = 0 To IncContent.Length - 1
            Dim item() As String = fmMain.PageItem(IncContent(i), sn.ToString)
            If IsNothing(item) Then Continue For
            PageIndex = i
            IconPath = If(item.Length > 1, item(1), "")
        Next

        EditLabel.Text = g.cName
        txtDesc.Text = g.Desc
        txtPW.Text = g.Password
        txtHotKey.Text = g.HotKey
        txtPush.Text = g.pushMessage
        txtSpeech.Text = g.speechMessage
        ' No security line: armed in all three modes, as a new security.tab says.
        Dim sec As String = If(g.security, "OUTSLEEPLEISURE")
        tsOut.Checked = sec.Contains("OUT")
        tsSleep.Checked = sec.Contains("SLEEP")
        tsLeisure.Checked = sec.Contains("LEISURE")
        ' Each box moves the button at once, so all four take the bounds kept before.
        nudLeft.Value = RightlblBeforeEdit.Left
        nudTop.Value = RightlblBeforeEdit.Top
        nudWidth.Value = RightlblBeforeEdit.Width
        nudHeight.Value = RightlblBeforeEdit.Height

        ' The modules of the actions: IR balls, Z-Wave nodes, serial devices and the PC.
        Dim nodes As List(Of String) = ZWaveNodes()
        cboModule.Items.Clear()
        If Not IsNothing(Remote) Then cboModule.Items.AddRange(Remote.Select(Function(r) Clean(r.DeviceName) & " ( SN = " & r.SN & " )").ToArray)
        cboModule.Items.AddRange(nodes.ToArray)
        cboModule.Items.AddRange(AllSerialDevice.Select(Function(d) Clean(d.Name) & " (ID = " & d.Guid & ")").ToArray)
        cboModule.Items.Add("PC")
        lstActions.Items.Clear()
        lstActions.Items.AddRange(Split(g.FunctionStr, ";").Where(Function(a) a.Contains("$")).ToArray)
        txtSendCom.Text = g.SendSignalComPort
        txtSendCmd.Text = g.SendSignalCmd
        cboSendBaud.Text = If(g.SendSignalBaudrate, "9600")

        For Each cbo As ComboBox In {cboTrigDevice1, cboTrigDevice2, cboZDisplayDevice}
            cbo.Items.Clear()
            cbo.Items.Add("")
            cbo.Items.AddRange(nodes.ToArray)
        Next
        EditTriggerEnable.Checked = fmMain.IsOn(g.ZTriggerEnable)
        SelectItem(cboTrigDevice1, g.ZTriggerDeviceID(0))
        txtTrigValue1.Text = g.ZTriggerValue(0)
        cboTrigOp.SelectedItem = g.ZTriggerOperation
        SelectItem(cboTrigDevice2, g.ZTriggerDeviceID(1))
        cboTrigDevice_SelectedIndexChanged(cboTrigDevice1, Nothing)
        cboTrigDevice_SelectedIndexChanged(cboTrigDevice2, Nothing)
        txtTrigValue2.Text = g.ZTriggerValue(1)
        ckTrigSerial.Checked = fmMain.IsOn(g.TriggerSendSignalEnable)
        txtTrigCom.Text = g.TriggerSendSignalComPort
        cboTrigBaud.Text = If(g.TriggerSendSignalBaudrate = "", "9600", g.TriggerSendSignalBaudrate)
        ckTrigHex.Checked = g.TriggerSendSignalIsHex
        For k As Integer = 0 To 3
            gridTrigCmds.Rows(k).SetValues(g.TriggerSendSignalCmd(k), g.TriggerSendSignalCmdDesc(k), g.TriggerSendSignalNextTriggerPeriod(k))
        Next
        ckSerialDevice.Checked = fmMain.IsOn(g.SerialDevice_IsEnable)
        cboAllSerialDevice.Items.Clear()
        cboAllSerialDevice.Items.AddRange(AllSerialDevice.ToArray)
        cboAllSerialDevice.SelectedItem = AllSerialDevice.Find(Function(d) d.Guid = g.SerialDevice_Guid)
        lblSerialCondition.Text = g.SerialDevice_TriggerCondition
        lblSerialDeviceStatus.Text = ""

        ckZDisplay.Checked = fmMain.IsOn(g.ZDisplayEnable)
        SelectItem(cboZDisplayDevice, g.ZDisplayDeviceID)
        nudZDisplayCH.Value = Val(g.ZDisplayMultiSwitchCH)
        txtZValue1.Text = g.ZDisplaySetValue1 : txtZDesc1.Text = g.ZDisplayDescription1
        txtZValue2.Text = g.ZDisplaySetValue2 : txtZDesc2.Text = g.ZDisplayDescription2
        txtZValue3.Text = g.ZDisplaySetValue3 : txtZDesc3.Text = g.ZDisplayDescription3

        ckNVREnable.Checked = g.IsUseNVR
        txtNVRIP.Text = g.NVR_IP : txtNVRPort.Text = g.NVR_PORT : txtNVRUser.Text = g.NVR_Name : txtNVRPW.Text = g.NVR_PW
        ckRokid.Checked = g.IsUseRokid
        cboRokidType.SelectedItem = If(g.RokidType, "scene")
        ckTMall.Checked = g.IsUseTMall
        cboTMallType.SelectedItem = If(g.TMallType, "scene")
        txtTMallPlace.Text = g.TMallPlace
        ckAITek.Checked = g.IsUseAITek
        txtAITekCmd.Text = g.AITekCmd : txtAITekData.Text = g.AITekCmdData : txtAITekArea.Text = g.AITekMainArea

        ' The editor stands beside the button, so the changes stay in sight.
        StartPosition = FormStartPosition.Manual
        Location = New Point(If(RightlblAfterEdit.PointToScreen(Point.Empty).X < Screen.PrimaryScreen.Bounds.Width / 2, Screen.PrimaryScreen.Bounds.Width - Width, 0), (Screen.PrimaryScreen.Bounds.Height - Height) \ 2)
        fmMain1.Enabled = False
        Show()
        BringToFront()
    End Sub

    ''' <summary>
    ''' The Z-Wave nodes of every controller, from the node files the Module Manager writes
    ''' (Nodes\id_&lt;node&gt;_type_&lt;type&gt;_.xml_&lt;homeIdHex&gt;.xml), as "&lt;name&gt; ( ID = &lt;node&gt; )( UZB = &lt;homeIdHex&gt; )".
    ''' </summary>
    Private Function ZWaveNodes() As List(Of String)
        Dim nodes As New List(Of String)
        NodeModel.Clear()
        If Not Directory.Exists(ZWaveDeviceDataPath) Then Return nodes
        For Each f As String In Directory.GetFiles(ZWaveDeviceDataPath, "id_*.xml")
            Try
                Dim name As String = Path.GetFileName(f)
                Dim d As ZDevice = XMLHandle.DeserializeFromXml(Of ZDevice)(f)
                Dim node As String = Clean(d.Name) & " ( ID = " & Split(name, "_")(1) & " )( UZB = " & name.Substring(name.IndexOf(".xml_") + 5).Replace(".xml", "") & " )"
                nodes.Add(node)
                NodeModel(node) = d.SN
            Catch ex As Exception
                debugAP(ex)
            End Try
        Next
        Return nodes
    End Function

    ''' <summary>A name without the characters the data files use as separators.</summary>
    Private Shared Function Clean(ByVal name As String) As String
        Return String.Concat((name & "").Where(Function(c) Not ",;$@#=|()".Contains(c))).Trim
    End Function

    ''' <summary>Selects text in the list, adding it first when the list lacks it.</summary>
    Private Shared Sub SelectItem(ByVal cbo As ComboBox, ByVal text As String)
        If Not cbo.Items.Contains(text & "") Then cbo.Items.Add(text & "")
        cbo.SelectedItem = text & ""
    End Sub

    ''' <summary>
    ''' Why a title is refused ("" when it is fine): empty (Lan_rStr23), or holding a character the
    ''' data files use as a separator (fmMain1.StrCheckChr, Lan_rStr13).
    ''' </summary>
    Public Function TitleError(ByVal title As String) As String
        If title.Trim = "" Then Return Lan_rStr23
        If fmMain1.StrCheckChr(title) <> 0 Then Return Lan_rStr13
        Return ""
    End Function

    Private Sub btnButtonEditTitle_Click(sender As Object, e As EventArgs) Handles btnButtonEditTitle.Click
        TopMost = False
        fmInputbox.lblTitle.Text = "TITLE"
        fmInputbox.lblQuestion.Text = "TITLE"
        fmInputbox.txtResult.Text = EditLabel.Text
        Dim answer As DialogResult = fmInputbox.ShowDialog()
        TopMost = True
        If answer <> DialogResult.OK Then Exit Sub
        Dim title As String = fmInputbox.txtResult.Text.Trim
        If TitleError(title) <> "" Then
            cMessagebox.Show(TitleError(title), My.Application.Info.Title, cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", ClickSound)
            Exit Sub
        End If
        EditLabel.Text = title
        RightlblAfterEditText.Text = title
        CenterCaption()
    End Sub

    Private Sub btnButtonEditBG_Click(sender As Object, e As EventArgs) Handles btnButtonEditBG.Click
        Dim dlg As New OpenFileDialog With {.InitialDirectory = PicPath, .Filter = "png files (*.png)|*.png|jpg files (*.jpg)|*.jpg|bmp files (*.bmp)|*.bmp|gif files (*.gif)|*.gif"}
        TopMost = False
        If dlg.ShowDialog() = DialogResult.OK Then SetPicture(dlg.FileName)
        TopMost = True
    End Sub

    ''' <summary>
    ''' Shows the picture on the button; a file from outside BasePath is copied into Pic first, as
    ''' the page keeps the path relative to BasePath.
    ''' </summary>
    Public Sub SetPicture(ByVal file As String)
        If fmMain.BaseRelative(file) = file Then
            IO.File.Copy(file, PicPath & Path.GetFileName(file), True)
            file = PicPath & Path.GetFileName(file)
        End If
        RightlblAfterEdit.BackgroundImage = fmMain.LoadImage(file)
        IconPath = fmMain.BaseRelative(file)
    End Sub

    Private Sub Geometry_ValueChanged(sender As Object, e As EventArgs) Handles nudLeft.ValueChanged, nudTop.ValueChanged, nudWidth.ValueChanged, nudHeight.ValueChanged
        If IsNothing(RightlblAfterEdit) Then Exit Sub
        RightlblAfterEdit.SetBounds(nudLeft.Value, nudTop.Value, nudWidth.Value, nudHeight.Value)
        CenterCaption()
    End Sub

    ''' <summary>The caption sits 1 * frmRatio pixels below its button, centred.</summary>
    Private Sub CenterCaption()
        RightlblAfterEditText.Top = RightlblAfterEdit.Bottom + 1 * frmRatio
        RightlblAfterEditText.Left = RightlblAfterEdit.Left + (RightlblAfterEdit.Width - RightlblAfterEditText.PreferredWidth) / 2
    End Sub

    ''' <summary>
    ''' Aligns the button with the nearest other button of its page in that direction (top with a
    ''' top above, left with a left further left, bottom and right likewise), or with the page's
    ''' edge when there is none.
    ''' </summary>
    Private Sub EditAlign_Click(sender As Object, e As EventArgs) Handles EditAlignTopButton.Click, EditAlignBottomButton.Click, EditAlignLeftButton.Click, EditAlignRightButton.Click
        Dim b As Control = RightlblAfterEdit
        Dim others As IEnumerable(Of Control) = lblSubClass1.Where(Function(k) Not IsNothing(k) AndAlso Not k.IsDisposed AndAlso k IsNot b AndAlso k.Parent Is b.Parent)
        If sender Is EditAlignTopButton Then
            nudTop.Value = others.Select(Function(k) k.Top).Where(Function(v) v < b.Top).DefaultIfEmpty(0).Max
        ElseIf sender Is EditAlignLeftButton Then
            nudLeft.Value = others.Select(Function(k) k.Left).Where(Function(v) v < b.Left).DefaultIfEmpty(0).Max
        ElseIf sender Is EditAlignBottomButton Then
            nudTop.Value = Math.Max(0, others.Select(Function(k) k.Bottom).Where(Function(v) v > b.Bottom).DefaultIfEmpty(b.Parent.Height).Min - b.Height)
        Else
            nudLeft.Value = Math.Max(0, others.Select(Function(k) k.Right).Where(Function(v) v > b.Right).DefaultIfEmpty(b.Parent.Width).Min - b.Width)
        End If
    End Sub

    ''' <summary>
    ''' The choices for the picked module: the .irc files under BasePath\irc\ for an IR ball, ON/OFF
    ''' (or a typed level 0-99) for a Z-Wave node, the PC keys; a serial device takes a typed command.
    ''' </summary>
    Private Sub cboModule_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboModule.SelectedIndexChanged
        Dim m As String = cboModule.Text
        cboFunction.Items.Clear()
        cboFunction.Text = ""
        If m.Contains("( SN = ") And Directory.Exists(IRCBasePath) Then
            Dim root As String = IRCBasePath.Replace("/", "\")
            cboFunction.Items.AddRange(Directory.GetFiles(IRCBasePath, "*.irc", SearchOption.AllDirectories).Select(Function(f) f.Replace("/", "\").Substring(root.Length).TrimStart("\"c)).ToArray)
        ElseIf m.Contains("( UZB = ") Then
            cboFunction.Items.AddRange({"ON", "OFF"})
        ElseIf m = "PC" Then
            cboFunction.Items.AddRange({"SHUTDOWN", "RESTART", "LOG OFF"})
        End If
    End Sub

    ''' <summary>
    ''' Adds the picked module and function as an action (GenShoot's format) with its delay, after
    ''' the selected action or at the end.
    ''' </summary>
    Private Sub EditAddButton_Click(sender As Object, e As EventArgs) Handles EditAddButton.Click
        Dim m As String = cboModule.Text, f As String = cboFunction.Text.Trim
        If m = "" Or f = "" Or f.IndexOfAny(",;$@".ToCharArray) >= 0 Then Exit Sub
        Dim name As String = Clean(Split(m, "(")(0)) & " " & f.Replace("\", " ")
        If m.Contains("( UZB = ") Then m = "ZWAVE" & m.Substring(m.IndexOf("( ID = "))
        Dim at As Integer = If(lstActions.SelectedIndex < 0, lstActions.Items.Count, lstActions.SelectedIndex + 1)
        lstActions.Items.Insert(at, m & "$" & f & "@" & CInt(Val(nudDelay.Text) * 1000) & "@@@@@" & name.Trim)
        lstActions.SelectedIndex = at
    End Sub

    Private Sub EditDelButton_Click(sender As Object, e As EventArgs) Handles EditDelButton.Click
        If lstActions.SelectedIndex >= 0 Then lstActions.Items.RemoveAt(lstActions.SelectedIndex)
    End Sub

    Private Sub btnListItemUpDown_Click(sender As Object, e As EventArgs) Handles btnListItemUp.Click, btnListItemDown.Click
        Dim i As Integer = lstActions.SelectedIndex
        Dim j As Integer = i + If(sender Is btnListItemUp, -1, 1)
        If i < 0 Or j < 0 Or j >= lstActions.Items.Count Then Exit Sub
        Dim a As Object = lstActions.Items(i)
        lstActions.Items.RemoveAt(i)
        lstActions.Items.Insert(j, a)
        lstActions.SelectedIndex = j
    End Sub

    ''' <summary>An action shows its name and its delay.</summary>
    Private Sub lstActions_Format(sender As Object, e As ListControlConvertEventArgs) Handles lstActions.Format
        Dim p() As String = Split(e.ListItem, "@")
        If p.Length > 6 Then e.Value = p(6) & If(Val(p(1)) > 0, "  +" & Val(p(1)) / 1000 & " s", "")
    End Sub

    Private Sub txtHotKey_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHotKey.KeyDown
        If e.KeyCode = Keys.ControlKey OrElse e.KeyCode = Keys.ShiftKey OrElse e.KeyCode = Keys.Menu Then Exit Sub
        txtHotKey.Text = If(e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete, "", New KeysConverter().ConvertToString(e.KeyData))
        e.SuppressKeyPress = True
    End Sub

    Private Sub cboTrigDevice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTrigDevice1.SelectedIndexChanged, cboTrigDevice2.SelectedIndexChanged
        Dim model As String = ""
        NodeModel.TryGetValue(sender.Text, model)
        Dim btn As Button = If(sender Is cboTrigDevice1, btnTrigValue1, btnTrigValue2)
        btn.Enabled = (model = "ZD-2301-M4" Or model = "ZP-3111-M4")
    End Sub

    ''' <summary>
    ''' The trigger value of a PIR/temperature node, set in fmZWaveSetPIR_TEMP.
    ''' </summary>
    Private Sub btnTrigValue_Click(sender As Object, e As EventArgs) Handles btnTrigValue1.Click, btnTrigValue2.Click
        Using dlg As New fmZWaveSetPIR_TEMP
            TopMost = False
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                Dim terms As New List(Of String)
                If dlg.BraraNixCheckbox1.Checked Then terms.Add("P" & dlg.NumericUpDown1.Value)
                If dlg.BraraNixCheckbox2.Checked Then terms.Add("T" & dlg.lblCompareTemp.Text & dlg.NumericUpDown2.Value)
                Dim txt As TextBox = If(sender Is btnTrigValue1, txtTrigValue1, txtTrigValue2)
                txt.Text = String.Join("&", terms)
            End If
            TopMost = True
        End Using
    End Sub

    ''' <summary>
    ''' The trigger condition of the bound serial device, set in the threshold dialog of its model.
    ''' </summary>
    Private Sub btnSerialCondition_Click(sender As Object, e As EventArgs) Handles btnSerialCondition.Click
        Dim d As SerialDevice = cboAllSerialDevice.SelectedItem
        If IsNothing(d) Then Exit Sub
        Dim dlg As Form
        If d.SerialDeviceSensorType = SerialDeviceSensorType.GY_39_4In1 Then
            dlg = New fmSerialSet4In1Value_GY_39
        ElseIf d.SerialDeviceSensorType = SerialDeviceSensorType.CJ_200B_CO Then
            dlg = New fmSerialSetCOValue_CJ_200B_CO
        ElseIf d.SerialDeviceSensorType = SerialDeviceSensorType.DL_S24G_102_R24VD1_Human_Detect Then
            dlg = New fmSerialSetValue_DL_S24G_102_R24VD1
        ElseIf d.SerialDeviceControlType = SerialDeviceControlType.HD4504M_Dimms Then
            dlg = New fmSerialSetDimmVisible
        Else
            Exit Sub
        End If
        TopMost = False
        If dlg.ShowDialog(Me) = DialogResult.OK Then lblSerialCondition.Text = SerialCondition(dlg)
        TopMost = True
        dlg.Dispose()
    End Sub

    ''' <summary>The condition a threshold dialog was left with (formats at the class).</summary>
    Public Shared Function SerialCondition(ByVal dlg As Form) As String
        Dim terms As New List(Of String)
        If TypeOf dlg Is fmSerialSet4In1Value_GY_39 Then
            With CType(dlg, fmSerialSet4In1Value_GY_39)
                If .ckTemp.Checked Then terms.Add("T" & .lblCompareTemp.Text & .nudTemperature.Value)
                If .ckHumid.Checked Then terms.Add("H" & .lblCompareHumid.Text & .nudHumidity.Value)
                If .ckLux.Checked Then terms.Add("L" & .lblCompareLux.Text & .nudLux.Value)
                If .ckPa.Checked Then terms.Add("P" & .lblComparePa.Text & .nudPa.Value)
            End With
        ElseIf TypeOf dlg Is fmSerialSetCOValue_CJ_200B_CO Then
            With CType(dlg, fmSerialSetCOValue_CJ_200B_CO)
                If .ckCO.Checked Then terms.Add("CO" & .lblCompareCO.Text & .nudCO.Value)
            End With
        ElseIf TypeOf dlg Is fmSerialSetDimmVisible Then
            With CType(dlg, fmSerialSetDimmVisible)
                For Each ck As CheckBox In {.ckCH1, .ckCH2, .ckCH3, .ckCH4}
                    If ck.Checked Then terms.Add(ck.Name.Substring(2))
                Next
            End With
        Else
            terms.Add("HUMAN=0")
        End If
        Return String.Join("&", terms)
    End Function

    ''' <summary>
    ''' Runs the edited button through GenShoot with the actions in the list; EXIT puts the saved
    ''' actions back.
    ''' </summary>
    Private Sub EditTestShootButton_Click(sender As Object, e As EventArgs) Handles EditTestShootButton.Click
        Dim g As sGenContent = previousSubClass1ContentForButtonEdit
        g.FunctionStr = String.Join(";", lstActions.Items.Cast(Of String))
        g.sFunction = lstActions.Items.Cast(Of String).Select(Function(a)
                                                                   Dim p() As String = Split(a, "@")
                                                                   Return New cFunctions With {.ModuleID = Split(a, "$")(0), .FunctionID = Split(p(0), "$").Skip(1).ToArray,
                                                                       .DelayID = If(p.Length > 1, Split(p(1), "$"), Nothing), .cName = If(p.Length > 6, p(6), "")}
                                                               End Function).ToArray
        fmMain1.GenShoot("", g.SN & "|" & g.cName)
    End Sub

    ''' <summary>
    ''' Each file's line for the edited button (Nothing: no line), in the format its reader parses.
    ''' </summary>
    Private Function ButtonLines() As Dictionary(Of String, String())
        Dim cmds As New List(Of String)
        For k As Integer = 0 To 3
            For c As Integer = 0 To 2
                cmds.Add(If(gridTrigCmds.Rows(k).Cells(c).Value, If(c = 2, "0", "")).ToString.Trim)
            Next
        Next
        Dim z As Func(Of TextBox, TextBox, String) = Function(v, d) v.Text & "#" & d.Text
        Dim sd As SerialDevice = cboAllSerialDevice.SelectedItem
        Return New Dictionary(Of String, String()) From {
            {HotKeyPath, If(Used(txtHotKey.Text), {txtHotKey.Text}, Nothing)},
            {SendButtonSingalPath, If(Used(txtSendCom.Text), {txtSendCom.Text, txtSendCmd.Text, cboSendBaud.Text}, Nothing)},
            {PasswordPath, If(Used(txtPW.Text), {txtPW.Text}, Nothing)},
            {RokidPath, If(Used(ckRokid.Checked), {"True", cboRokidType.Text}, Nothing)},
            {AItekPath, If(Used(ckAITek.Checked, txtAITekCmd.Text, txtAITekData.Text, txtAITekArea.Text), {ckAITek.Checked.ToString, txtAITekCmd.Text, txtAITekData.Text, txtAITekArea.Text}, Nothing)},
            {NVRPath, If(Used(ckNVREnable.Checked, txtNVRIP.Text, txtNVRPort.Text, txtNVRUser.Text, txtNVRPW.Text), {ckNVREnable.Checked.ToString, txtNVRIP.Text, txtNVRPort.Text, txtNVRUser.Text, txtNVRPW.Text}, Nothing)},
            {TMallPath, If(Used(ckTMall.Checked, txtTMallPlace.Text), {ckTMall.Checked.ToString, cboTMallType.Text, txtTMallPlace.Text}, Nothing)},
            {PushPath, If(Used(txtPush.Text), {txtPush.Text}, Nothing)},
            {SpeechPath, If(Used(txtSpeech.Text), {txtSpeech.Text}, Nothing)},
            {SecurityPath, {If(tsOut.Checked, "OUT", "") & If(tsSleep.Checked, "SLEEP", "") & If(tsLeisure.Checked, "LEISURE", "")}},
            {ZTriggerPath, If(Used(cboTrigDevice1.Text, ckTrigSerial.Checked, String.Concat(cmds.Where(Function(c, i) i Mod 3 = 0))),
                {cboTrigDevice1.Text, "", "", txtTrigValue1.Text, EditTriggerEnable.Checked.ToString, "", txtTrigCom.Text, cmds(0), cboTrigBaud.Text, "", ckTrigSerial.Checked.ToString, ""}.Concat(cmds).Concat({ckTrigHex.Checked.ToString}).ToArray, Nothing)},
            {ZTrigger2Path, If(Used(cboTrigDevice2.Text), {cboTrigDevice2.Text, "", "", txtTrigValue2.Text, If(cboTrigOp.Text = "", "AND", cboTrigOp.Text)}, Nothing)},
            {ZDisplayPath, If(Used(cboZDisplayDevice.Text), {cboZDisplayDevice.Text, "", "", z(txtZValue1, txtZDesc1), z(txtZValue2, txtZDesc2), ckZDisplay.Checked.ToString, nudZDisplayCH.Value.ToString, "", z(txtZValue3, txtZDesc3)}, Nothing)},
            {ButtonSerialDeviceSensorPath, If(IsNothing(sd), Nothing, {ckSerialDevice.Checked.ToString, sd.Guid, lblSerialCondition.Text})}}
    End Function

    Private Shared Function Used(ParamArray parts() As Object) As Boolean
        Return parts.Any(Function(p) If(TypeOf p Is Boolean, CBool(p), CStr(p) <> ""))
    End Function

    ''' <summary>
    ''' Writes the button's row (16 fields, as the Module Manager's clean-up expects), its item in
    ''' the page and every per-button file, then reads them all again. Refused (Lan_rStr13) when a
    ''' value holds its file's separator.
    ''' </summary>
    Public Function SaveButton() As Boolean
        Dim g As sGenContent = previousSubClass1ContentForButtonEdit
        Dim lines As Dictionary(Of String, String()) = ButtonLines()
        Dim row() As String = {EditLabel.Text, CInt(nudLeft.Value / frmRatio), CInt(nudTop.Value / frmRatio), CInt(nudWidth.Value / frmRatio), CInt(nudHeight.Value / frmRatio),
                               txtDesc.Text, String.Join(";", lstActions.Items.Cast(Of String)), g.cTransparent.ToString, "", "", "", "", ""}
        Dim item As String = g.SN & "=" & IconPath & "=" & row(1) & "=" & row(2) & "=" & row(3) & "=" & row(4)
        If lines.Any(Function(l) Not IsNothing(l.Value) AndAlso l.Value.Any(Function(v) v.Contains(Separator(l.Key)) Or v.Contains(vbLf))) Or row.Any(Function(v) v.Contains(",")) Or
           IconPath.IndexOfAny(",$=".ToCharArray) >= 0 Or {txtZValue1, txtZDesc1, txtZValue2, txtZDesc2, txtZValue3, txtZDesc3}.Any(Function(t) t.Text.Contains("#")) Then
            cMessagebox.Show(Lan_rStr13, My.Application.Info.Title, cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", ClickSound)
            Return False
        End If
        WriteButtonLine(SubClass1Path, g.SN, row)
        WritePageItem(g.SN, item)
        For Each l As KeyValuePair(Of String, String()) In lines
            WriteButtonLine(l.Key, g.SN, l.Value)
        Next
        fmMain1.NowSubClass = EditLabel.Text
        Reload()
        CloseEditor()
        Return True
    End Function

    Private Sub EditSaveButton_Click(sender As Object, e As EventArgs) Handles EditSaveButton.Click
        SaveButton()
    End Sub

    ''' <summary>
    ''' Removes the button: its row, its page item and its line in every per-button file.
    ''' </summary>
    Public Sub DeleteButton()
        Dim sn As Long = previousSubClass1ContentForButtonEdit.SN
        WritePageItem(sn, Nothing)
        For Each f As String In ButtonFiles().Concat({SubClass1Path})
            WriteButtonLine(f, sn, Nothing)
        Next
        Reload()
        CloseEditor()
    End Sub

    Private Sub btnButtonDelete_Click(sender As Object, e As EventArgs) Handles btnButtonDelete.Click
        If cMessagebox.Show(Lan_rStr15, My.Application.Info.Title, cMessagebox.MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, "", ClickSound) = cMessagebox.DialogResult.Yes Then DeleteButton()
    End Sub

    ''' <summary>
    ''' EXIT without saving: the button gets back its place, picture, caption and actions.
    ''' </summary>
    Private Sub lblExit_Click(sender As Object, e As EventArgs) Handles lblExit.Click
        RightlblAfterEdit.Bounds = RightlblBeforeEdit.Bounds
        RightlblAfterEdit.BackgroundImage = RightlblBeforeEdit.BackgroundImage
        RightlblAfterEditText.Text = RightlblBeforeEditText.Text
        CenterCaption()
        previousSubClass1ContentForButtonEdit.FunctionStr = SavedFunctionStr
        previousSubClass1ContentForButtonEdit.sFunction = SavedFunctions
        CloseEditor()
    End Sub

    Private Sub CloseEditor()
        EditLabel.Text = ""
        fmMain1.Enabled = True
        Hide()
    End Sub

    ''' <summary>The editor moves with its title, to show the button under it.</summary>
    Private grab As Point
    Private Sub EditLabel_MouseDown(sender As Object, e As MouseEventArgs) Handles EditLabel.MouseDown
        grab = e.Location
    End Sub

    Private Sub EditLabel_MouseMove(sender As Object, e As MouseEventArgs) Handles EditLabel.MouseMove
        If e.Button = MouseButtons.Left Then Location += New Size(e.X - grab.X, e.Y - grab.Y)
    End Sub

    ''' <summary>Every close only hides the editor, which is reused.</summary>
    Private Sub fmButtonEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = (e.CloseReason = CloseReason.UserClosing)
    End Sub
End Class
