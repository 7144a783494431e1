' Handles the Z-Wave side of the module manager form: adding, excluding and switching nodes, and
' resetting a controller, each tied to the controller named in cboController. Per-node data is
' kept as XML files in ZWaveDeviceDataPath whose names carry the node ID and the controller text,
' so lookups and deletions match on file-name fragments such as "id_5_". Reset edits ZTrigger,
' ZTrigger2, ZDisplay, the home-ID name file and SubClass1Tab; exclude edits all of these except
' the home-ID name file. Both then reload what they edited through the Read* methods and redraw
' with initZwaveUI, so the files and the screen stay in step. Each controller-facing handler first
' resolves the controller with GetZWaveControllerByHomeID and shows Lan_rStr60 when none is found.
Imports Zensys.ZWave
Imports Zensys.ZWave.Devices
Imports System.IO
Imports System.Xml.Serialization
Imports BraraNix.ZWave.DeviceDB

Partial Public Class fmModuleManager
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns the stored ZDevice for a node on the given controller, or Nothing when the
    ''' controller is Nothing or no file matches. The pattern needs "id_&lt;NodeId&gt;_" and the
    ''' controller's home ID in hex in the file name; if several files match, only the first one the
    ''' directory listing returns is read.
    ''' </summary>
    Function GetZDevice(ByVal NodeId As Byte, ByVal Zwave As Zensys.PCController.Controllers.ControllerManager) As ZDevice

        If IsNothing(Zwave) Then Return Nothing

        Dim deviceFiles As String()

        ' The "_" after the ID keeps node 1 from matching the files of node 12 or 15.
        deviceFiles = IO.Directory.GetFiles(ZWaveDeviceDataPath, "*id_" + NodeId.ToString + "_*" + ByteArrayToHexStr(Zwave.DocumentModel.Controller.HomeId) + "*")
        For Each deviceFile In deviceFiles
            Return XMLHandle.DeserializeFromXml(Of ZDevice)(deviceFile)
        Next

        Return Nothing
    End Function


    ''' <summary>
    ''' Returns a device type text for node id, or "" when the controller is Nothing or no file
    ''' fits. Files are first narrowed to those naming the controller's home ID in hex, then to
    ''' those containing "id_&lt;id&gt;_".
    ''' </summary>
    Function GetZWaveDeviceType(ByVal id As String, ByVal Zwave As Zensys.PCController.Controllers.ControllerManager) As String

        If IsNothing(Zwave) Then Return ""

        Dim deviceType As String = ""

        Dim deviceFiles = IO.Directory.GetFiles(ZWaveDeviceDataPath, "*" + ByteArrayToHexStr(Zwave.DocumentModel.Controller.HomeId) + "*")

        For Each z In deviceFiles
            If z.Contains("id_" & id & "_") Then
                Dim z2 = XMLHandle.DeserializeFromXml(Of ZDevice)(z)

                ' The type is the fifth piece of the full path split on "_", so underscores in the
                ' directory part count as well; a path with four or fewer pieces is passed over
                ' and the search goes on with the next file.
                Dim parts() = Split(z, "_")
                If parts.Length > 4 Then
                    deviceType = parts(4)
                    Exit For
                End If

            End If
        Next
        Return deviceType
    End Function

    ''' <summary>
    ''' Hiding the form and then setting DialogResult to OK ends a modal ShowDialog with OK. There
    ''' is no Handles clause, so this runs only if it is attached with AddHandler.
    ''' </summary>
    Private Sub ToolStripStatusLabel9_Click(sender As Object, e As EventArgs)
        Me.Hide()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Keeps the progress bar cycling. At Maximum the value drops to 0 before the increment, so
    ''' with Maximum 100 it runs 1..100 and then 1 again, and it never goes past Maximum, which the
    ''' ProgressBar would reject.
    ''' </summary>
    Private Sub tmrPBar_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerPBar.Tick
        If sPbar.Value = sPbar.Maximum Then
            sPbar.Value = 0
        End If
        sPbar.Value += 1
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Label2.Click
        ' Hides the form without setting DialogResult.
        Me.Hide()
    End Sub

    Private Sub listViewNodes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub buttonOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub buttonOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub buttonAddNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub buttonExcludeNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub buttonResetController_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' Opens the add-device dialog for the chosen controller and saves the first added node as XML.
    ''' The file name, for example "id_5_type_BinarySwitch_.xml_&lt;controller&gt;.xml", is what
    ''' GetZDevice, the on/off handlers, exclude and reset later search by.
    ''' </summary>
    Private Sub AddNode(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNode.Click
        Dim zwaveName = cboController.Text
        Dim Zwave As Zensys.PCController.Controllers.ControllerManager = GetZWaveControllerByHomeID(zwaveName)
        If IsNothing(Zwave) Then
            ' When no controller matches the combo-box text, the message is shown and nothing else
            ' happens.
            CustomMessageBox.cMessagebox.Show(Lan_rStr60, My.Application.Info.Title,
                                                       CustomMessageBox.cMessagebox.MessageBoxButtons.OK,
                                                       MessageBoxIcon.Information)
            Return
        End If

        ' The form gives up TopMost and goes to the back so the add-device dialog opened by
        ' CalneNixAddDevice can show above it. DoEvents lets it repaint first.
        Me.TopMost = False
        Me.SendToBack()
        Application.DoEvents()

        ' The device database is reloaded from BraraNix\deviceDB.xml under the startup path on
        ' every add, so the dialog sees the file's current content.
        LivingDevices = New LivingDevice(Application.StartupPath & "\BraraNix\deviceDB.xml")
        Dim addNodeResult = Zwave.MainForm.CalneNixAddDevice(Me, LivingDevices)
        '執行完畢 mainform.ShowDialog
        Application.DoEvents()


        ' addNodeResult is Nothing on cancel. Otherwise its DictionaryEntry items pair a
        ' LivingNodeInfo key with the object to serialize; an empty result writes nothing.
        If IsNothing(addNodeResult) = False Then

            If addNodeResult.Count > 0 Then
                For Each d As DictionaryEntry In addNodeResult
                    Dim n As LivingNodeInfo = d.Key
                    ' ":", "+", "/" and "\" are stripped from the type because they would break
                    ' the path, so "Binary/Switch" becomes "BinarySwitch". Because of Exit For,
                    ' only the first entry is written.
                    XMLHandle.SerializeToXml(ZWaveDeviceDataPath & "\" & "id_" & n.id.ToString & "_type_" & n.type.Replace(":", "").Replace("+", "").Replace("/", "").Replace("\", "") + "_.xml_" + zwaveName & ".xml", d.Value)
                    Me.gridZ2.RowCount = 0
                    Exit For
                Next
            End If

        Else
            'Ｃancel
        End If

        ' Restores the TopMost setting that was given up before the dialog opened.
        Me.TopMost = True
        Me.BringToFront()

        Me.TopMost = True
        Me.BringToFront()


    End Sub

    ''' <summary>
    ''' After a Yes, resets the chosen controller and then wipes everything stored for it: its
    ''' device XML files, its lines in the trigger, display and home-ID name files, and its entries
    ''' in SubClass1Tab. The files are then reloaded and the UI is redrawn with initZwaveUI.
    ''' </summary>
    Private Sub btnResetController_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnResetController.Click

        Dim rs = CustomMessageBox.cMessagebox.Show("Are You Sure?", "Reset z-wave controller :" & cboController.Text, CustomMessageBox.cMessagebox.MessageBoxButtons.YesNo, MessageBoxIcon.Information, , ClickSound)
        ' Only an explicit No stops here; any other result goes on to the reset.
        If rs = CustomMessageBox.cMessagebox.DialogResult.No Then Exit Sub

        Dim zwaveName = cboController.Text
        Dim Zwave As Zensys.PCController.Controllers.ControllerManager = GetZWaveControllerByHomeID(zwaveName)
        If IsNothing(Zwave) Then
            CustomMessageBox.cMessagebox.Show(Lan_rStr60, My.Application.Info.Title,
                                                       CustomMessageBox.cMessagebox.MessageBoxButtons.OK,
                                                       MessageBoxIcon.Information)
            Return
        End If

        Zwave.MainForm.SetControllerReset()

        ' This is read after SetControllerReset, so initZwaveUI at the end gets the home ID the
        ' document model holds at that point.
        Dim homeid = ByteArrayToHexStr(Zwave.DocumentModel.Controller.HomeId)

        Zwave.MainForm.SetControllerSIS()

        ' Matches the "_.xml_<controller>.xml" ending that AddNode writes, so each node file of
        ' this controller is removed.
        Dim deviceFiles = IO.Directory.GetFiles(ZWaveDeviceDataPath, "*_" & zwaveName & ".xml")
        For Each z In deviceFiles
            File.Delete(z)
        Next


        '刪除 rtb Content
        Zwave.LogForm.txtLog.Text = ""

        '刪除SubClass1所有的Label (物件、動作、狀態、情境)
        For i As Integer = 0 To lblSubClass1.Length - 1
            ' The label arrays can hold Nothing slots, and those are skipped.
            If IsNothing(lblSubClass1(i)) = False Then lblSubClass1(i).Text = ""
        Next
        For i As Integer = 0 To lblSubClassStatusValue.Length - 1
            If IsNothing(lblSubClassStatusValue(i)) = False Then lblSubClassStatusValue(i).Text = ""
        Next

        'ZTriggerPath ZTrigger.txt
        If File.Exists(ZTriggerPath) Then

            '刪除本自定義之設備
            Dim lines() = File.ReadAllLines(ZTriggerPath, System.Text.Encoding.UTF8)
            ' Any line that mentions the controller text anywhere is blanked, not only lines where
            ' it sits in one field; the empty lines are then squeezed out below.
            For i As Integer = 0 To lines.Length - 1
                '찾고
                If lines(i).Contains(zwaveName) Then
                    '있으면 라인 지움
                    lines(i) = ""
                End If
            Next
            '새로 기록
            File.WriteAllLines(ZTriggerPath, lines, System.Text.Encoding.UTF8)

            ' WriteAllLines ends every line with a newline, so a blanked line leaves a doubled
            ' newline. One Replace pass turns each pair into one: a single blanked line vanishes,
            ' while two adjacent ones ("A", "", "", "B") still leave one empty line between A and
            ' B.
            Dim content = File.ReadAllText(ZTriggerPath, System.Text.Encoding.UTF8)
            content = content.Replace(vbCrLf & vbCrLf, vbCrLf)
            File.WriteAllText(ZTriggerPath, content, System.Text.Encoding.UTF8)


            '刪除 rtb Content
            Zwave.LogForm.txtLog.Text = ""
            '刪除SubClass1所有的Label (物件、動作、狀態、情境)
            For i As Integer = 0 To lblSubClass1.Length - 1
                If IsNothing(lblSubClass1(i)) = False Then lblSubClass1(i).Text = ""
            Next
            For i As Integer = 0 To lblSubClassStatusValue.Length - 1
                If IsNothing(lblSubClassStatusValue(i)) = False Then lblSubClassStatusValue(i).Text = ""
            Next

        End If

        'ZTrigger2Path ZTrigger2.txt
        If File.Exists(ZTrigger2Path) Then

            '刪除本自定義之設備
            Dim lines() = File.ReadAllLines(ZTrigger2Path, System.Text.Encoding.UTF8)
            ' Uses the same blanking and squeezing as ZTrigger, but the labels are not cleared in
            ' this branch.
            For i As Integer = 0 To lines.Length - 1
                '찾고
                If lines(i).Contains(zwaveName) Then
                    '있으면 라인 지움
                    lines(i) = ""
                End If
            Next
            '새로 기록
            File.WriteAllLines(ZTrigger2Path, lines, System.Text.Encoding.UTF8)

            Dim content = File.ReadAllText(ZTrigger2Path, System.Text.Encoding.UTF8)
            content = content.Replace(vbCrLf & vbCrLf, vbCrLf)
            File.WriteAllText(ZTrigger2Path, content, System.Text.Encoding.UTF8)

        End If

        'ZDisplayPath ZDisplay.txt
        If File.Exists(ZDisplayPath) Then

            '刪除本自定義之設備
            Dim lines() = File.ReadAllLines(ZDisplayPath, System.Text.Encoding.UTF8)
            For i As Integer = 0 To lines.Length - 1
                '찾고
                If lines(i).Contains(zwaveName) Then
                    '있으면 라인 지움
                    lines(i) = ""
                End If
            Next
            '새로 기록
            File.WriteAllLines(ZDisplayPath, lines, System.Text.Encoding.UTF8)

            Dim content = File.ReadAllText(ZDisplayPath, System.Text.Encoding.UTF8)
            content = content.Replace(vbCrLf & vbCrLf, vbCrLf)
            File.WriteAllText(ZDisplayPath, content, System.Text.Encoding.UTF8)

            '刪除 rtb Content
            Zwave.LogForm.txtLog.Text = ""
            '刪除SubClass1所有的Label (物件、動作、狀態、情境)
            For i As Integer = 0 To lblSubClass1.Length - 1
                If IsNothing(lblSubClass1(i)) = False Then lblSubClass1(i).Text = ""
            Next
            For i As Integer = 0 To lblSubClassStatusValue.Length - 1
                If IsNothing(lblSubClassStatusValue(i)) = False Then lblSubClassStatusValue(i).Text = ""
            Next

        End If

        'ZHomeidName
        If File.Exists(ZHomeidName) Then

            Dim lines() = File.ReadAllLines(ZHomeidName, System.Text.Encoding.UTF8)
            ' The home-ID name file drops every line naming the controller, so ReadHomeIDName no
            ' longer finds a name for it.
            For i As Integer = 0 To lines.Length - 1
                '찾고
                If lines(i).Contains(zwaveName) Then
                    '있으면 라인 지움
                    lines(i) = ""
                End If
            Next
            '새로 기록
            File.WriteAllLines(ZHomeidName, lines, System.Text.Encoding.UTF8)

            Dim content = File.ReadAllText(ZHomeidName, System.Text.Encoding.UTF8)
            content = content.Replace(vbCrLf & vbCrLf, vbCrLf)
            File.WriteAllText(ZHomeidName, content, System.Text.Encoding.UTF8)


        End If


        '리로드
        ReadZTrigger2SubClass(ZTriggerPath)
        ' The files are read back only after all four edits, so the in-memory triggers, displays
        ' and names match what is now on disk.
        ReadZTrigger22SubClass(ZTrigger2Path)
        ReadZDisplay2SubClass(ZDisplayPath)
        ReadHomeIDName()

        '(WirelessRegisterHomeID)
        InitAllComport()

        'SubClass1 裡面的 本模組刪除
        Dim subClass1Lines() = File.ReadAllLines(SubClass1TabPath, System.Text.Encoding.UTF8)
        ' The SubClass1Tab file read above has no File.Exists guard, so it must exist or
        ' ReadAllLines throws.
        For i = 0 To subClass1Lines.Length - 1
            ' oldFields keeps the original field 8 text for the Replace at the end, while
            ' fields(8) is edited.
            Dim oldFields() As String = Split(subClass1Lines(i), ",")
            Dim fields() As String = Split(subClass1Lines(i), ",")
            ' Only data lines are edited: at least 11 comma fields (as the reader takes them), not
            ' commented with "//", first field "S" and last field "E". All other lines are written
            ' back unchanged.
            If fields.Length > 10 And subClass1Lines(i).StartsWith("//") = False Then
                If fields(0).ToUpper = "S" And fields(fields.Length - 1).ToUpper = "E" Then

                    If fields(8).Contains(zwaveName) Then

                        ' Field 8 is a ";"-separated list. Any entry that mentions this controller
                        ' is cut out and the rest are kept; the controller named in another field
                        ' leaves the line as it is.
                        Dim entries() As String = Split(fields(8), ";")
                        ' With controller "c1", field 8 "A(c1);B;C(c1)" loses both c1 entries and
                        ' becomes ";B;"; the trims below then turn it into "B".
                        For k As Integer = 0 To entries.Length - 1

                            If entries(k).Contains(zwaveName) Then
                                fields(8) = fields(8).Replace(entries(k), "")
                            End If

                        Next
                        If fields(8).EndsWith(";") Then
                            fields(8) = fields(8).Remove(fields(8).Length - 1)
                        End If
                        If fields(8).StartsWith(";") Then
                            fields(8) = fields(8).Remove(0, 1)
                        End If
                        ' Each pass halves every run of separators: "a;;;;b" becomes "a;;b" after
                        ' one pass and "a;b" after two. Ten passes bring any run of up to 1024
                        ' down to one.
                        For pass As Int16 = 1 To 10
                            fields(8) = fields(8).Replace(";;", ";")
                        Next

                        ' Replace acts on the whole line, so the old field-8 text is swapped
                        ' wherever it appears in that line. The line is rebuilt this way instead
                        ' of by joining the fields again.
                        subClass1Lines(i) = subClass1Lines(i).Replace(oldFields(8), fields(8))

                    End If
                End If
            End If

        Next

        ' Lines that were not edited are written back as they were, and the reload below brings
        ' the trimmed lists into memory.
        File.WriteAllLines(SubClass1TabPath, subClass1Lines, System.Text.Encoding.UTF8)

        ReadSubClass12SubClass1Content(SubClass1TabPath)


        initZwaveUI(homeid)
    End Sub

    ''' <summary>
    ''' Excludes a node through the controller's dialog, then removes what refers to it: its XML
    ''' file, the trigger and display lines whose third field names that node on this controller,
    ''' and the matching entries in SubClass1Tab.
    ''' </summary>
    Private Sub btnExcludeNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnExcludeNode.Click
        Dim zwaveName = cboController.Text
        Dim Zwave As Zensys.PCController.Controllers.ControllerManager = GetZWaveControllerByHomeID(zwaveName)
        If IsNothing(Zwave) Then
            CustomMessageBox.cMessagebox.Show(Lan_rStr60, My.Application.Info.Title,
                                                       CustomMessageBox.cMessagebox.MessageBoxButtons.OK,
                                                       MessageBoxIcon.Information)
            Return
        End If

        ' The dialog returns the removed node's ID; 0 means nothing was removed and ends the
        ' handler before any file is touched.
        Dim removeNodeId = Zwave.MainForm.CalneNixRemoveNode
        If removeNodeId = 0 Then Exit Sub

        ' An ID of 1 skips the file deletion but still runs the text-file cleanup below. Only the
        ' first matching file is deleted, and the labels are cleared only when one was found.
        If removeNodeId > 1 Then
            '刪除zdavice.xml
            Dim deviceFiles = IO.Directory.GetFiles(ZWaveDeviceDataPath, "*" & zwaveName & "*")
            For Each z In deviceFiles
                If z.Contains("id_" & removeNodeId.ToString & "_") And z.Contains(zwaveName) Then
                    File.Delete(z)


                    '刪除SubClass1所有的Label (物件、動作、狀態、情境)
                    For i As Integer = 0 To lblSubClass1.Length - 1
                        If IsNothing(lblSubClass1(i)) = False Then lblSubClass1(i).Text = ""
                    Next
                    For i As Integer = 0 To lblSubClassStatusValue.Length - 1
                        If IsNothing(lblSubClassStatusValue(i)) = False Then lblSubClassStatusValue(i).Text = ""
                    Next
                    Exit For
                End If
            Next
        End If

        If File.Exists(ZTriggerPath) Then

            Dim lines() = File.ReadAllLines(ZTriggerPath, System.Text.Encoding.UTF8)
            For i As Integer = 0 To lines.Length - 1

                ' An empty line splits into one empty field and fails the "S" test, so it is kept.
                Dim fields() As String = Split(lines(i), ",")

                If Trim(fields(0)).ToUpper = "S" And Trim(fields(fields.Length - 1)).ToUpper = "E" Then

                    ' The search text includes "ID = " and " )", so node 5 matches "ID = 5 )" but
                    ' not "ID = 15 )" or "ID = 50 )"; the controller text must also appear in that
                    ' same field.
                    If fields(2).Contains("ID = " & removeNodeId.ToString & " )") And fields(2).Contains(zwaveName) Then

                        lines(i) = ""

                    End If

                End If

            Next

            File.WriteAllLines(ZTriggerPath, lines, System.Text.Encoding.UTF8)

            Dim content = File.ReadAllText(ZTriggerPath, System.Text.Encoding.UTF8)
            content = content.Replace(vbCrLf & vbCrLf, vbCrLf)
            File.WriteAllText(ZTriggerPath, content, System.Text.Encoding.UTF8)


            ' Each file is reloaded right after it is rewritten. InitAllComport runs only in this
            ' ZTrigger branch.
            ReadZTrigger2SubClass(ZTriggerPath)

            '(WirelessRegisterHomeID)
            InitAllComport()

            '刪除 rtb Content
            Zwave.LogForm.txtLog.Text = ""
            '刪除SubClass1所有的Label (物件、動作、狀態、情境)
            For i As Integer = 0 To lblSubClass1.Length - 1
                If IsNothing(lblSubClass1(i)) = False Then lblSubClass1(i).Text = ""
            Next
            For i As Integer = 0 To lblSubClassStatusValue.Length - 1
                If IsNothing(lblSubClassStatusValue(i)) = False Then lblSubClassStatusValue(i).Text = ""
            Next

        End If

        If File.Exists(ZTrigger2Path) Then

            Dim lines() = File.ReadAllLines(ZTrigger2Path, System.Text.Encoding.UTF8)
            For i As Integer = 0 To lines.Length - 1

                Dim fields() As String = Split(lines(i), ",")

                If Trim(fields(0)).ToUpper = "S" And Trim(fields(fields.Length - 1)).ToUpper = "E" Then

                    If fields(2).Contains("ID = " & removeNodeId.ToString & " )") And fields(2).Contains(zwaveName) Then

                        lines(i) = ""

                    End If

                End If

            Next

            File.WriteAllLines(ZTrigger2Path, lines, System.Text.Encoding.UTF8)

            Dim content = File.ReadAllText(ZTrigger2Path, System.Text.Encoding.UTF8)
            content = content.Replace(vbCrLf & vbCrLf, vbCrLf)
            File.WriteAllText(ZTrigger2Path, content, System.Text.Encoding.UTF8)


            ReadZTrigger22SubClass(ZTrigger2Path)

        End If

        If File.Exists(ZDisplayPath) Then

            Dim lines() = File.ReadAllLines(ZDisplayPath, System.Text.Encoding.UTF8)
            For i As Integer = 0 To lines.Length - 1

                Dim fields() As String = Split(lines(i), ",")

                If Trim(fields(0)).ToUpper = "S" And Trim(fields(fields.Length - 1)).ToUpper = "E" Then

                    If fields(2).Contains("ID = " & removeNodeId.ToString & " )") And fields(2).Contains(zwaveName) Then

                        lines(i) = ""

                    End If

                End If

            Next

            File.WriteAllLines(ZDisplayPath, lines, System.Text.Encoding.UTF8)

            Dim content = File.ReadAllText(ZDisplayPath, System.Text.Encoding.UTF8)
            content = content.Replace(vbCrLf & vbCrLf, vbCrLf)
            File.WriteAllText(ZDisplayPath, content, System.Text.Encoding.UTF8)


            ReadZDisplay2SubClass(ZDisplayPath)

            '刪除 rtb Content
            Zwave.LogForm.txtLog.Text = ""
            '刪除SubClass1所有的Label (物件、動作、狀態、情境)
            For i As Integer = 0 To lblSubClass1.Length - 1
                If IsNothing(lblSubClass1(i)) = False Then lblSubClass1(i).Text = ""
            Next
            For i As Integer = 0 To lblSubClassStatusValue.Length - 1
                If IsNothing(lblSubClassStatusValue(i)) = False Then lblSubClassStatusValue(i).Text = ""
            Next

        End If

        'SubClass1 裡面的 模組刪除
        Dim subClass1Lines() = File.ReadAllLines(SubClass1TabPath, System.Text.Encoding.UTF8)
        For i = 0 To subClass1Lines.Length - 1
            Dim oldFields() As String = Split(subClass1Lines(i), ",")
            Dim fields() As String = Split(subClass1Lines(i), ",")
            If fields.Length > 10 And subClass1Lines(i).StartsWith("//") = False Then

                If fields(0).ToUpper = "S" And fields(fields.Length - 1).ToUpper = "E" Then
                    ' Field 8 is touched only when the whole line holds "ID = <n> )( UZB =
                    ' <controller>", and entries are cut only when they hold that same text. For
                    ' node 5 on "c1", "X ( ID = 5 )( UZB = c1 );Y" becomes ";Y" and then "Y".
                    If subClass1Lines(i).Contains("ID = " & removeNodeId.ToString & " )( UZB = " & zwaveName) Then

                        Dim entries() As String = Split(fields(8), ";")
                        For k As Integer = 0 To entries.Length - 1

                            If entries(k).Contains("ID = " & removeNodeId.ToString & " )( UZB = " & zwaveName) Then
                                fields(8) = fields(8).Replace(entries(k), "")
                            End If

                        Next
                        If fields(8).EndsWith(";") Then
                            fields(8) = fields(8).Remove(fields(8).Length - 1)
                        End If
                        If fields(8).StartsWith(";") Then
                            fields(8) = fields(8).Remove(0, 1)
                        End If
                        ' One Replace pass turns each pair into a single separator, so ";;"
                        ' becomes ";" but ";;;" becomes ";;".
                        fields(8) = fields(8).Replace(";;", ";")

                        subClass1Lines(i) = subClass1Lines(i).Replace(oldFields(8), fields(8))


                    End If
                End If
            End If

        Next

        File.WriteAllLines(SubClass1TabPath, subClass1Lines, System.Text.Encoding.UTF8)

        ReadSubClass12SubClass1Content(SubClass1TabPath)


        ' initZwaveUI gets the combo-box text here, while the reset handler passes the hex home ID
        ' read from the controller.
        Call initZwaveUI(zwaveName)

    End Sub

    ''' <summary>
    ''' Sends "on" to the node whose ID is in NumericUpDown1. This happens only if a stored XML file
    ''' for that node exists under this controller and the controller's device list holds that ID;
    ''' if either is missing, the handler ends with no message.
    ''' </summary>
    Private Sub SetNodeOn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetNodeOn.Click

        Dim Zwave As Zensys.PCController.Controllers.ControllerManager = GetZWaveControllerByHomeID(cboController.Text)
        If IsNothing(Zwave) Then
            CustomMessageBox.cMessagebox.Show(Lan_rStr60, My.Application.Info.Title,
                                                       CustomMessageBox.cMessagebox.MessageBoxButtons.OK,
                                                       MessageBoxIcon.Information)
            Return
        End If

        debugAP("1 : zwave:" & cboController.Text)
        Dim deviceFiles = IO.Directory.GetFiles(ZWaveDeviceDataPath, "*" + cboController.Text + "*")
        ' An object variable with no initializer starts as Nothing, so the check below catches the
        ' case where no file matched.
        Dim storedDevice As ZDevice
        For Each z In deviceFiles
            If z.Contains("id_" & NumericUpDown1.Value.ToString & "_") Then
                storedDevice = XMLHandle.DeserializeFromXml(Of ZDevice)(z)
                debugAP("2 : tempZ:" & z)
                Exit For
            End If
        Next

        If storedDevice Is Nothing Then Exit Sub


        For Each d As IDeviceInfo In Zwave.DocumentModel.Devices
            ' IDs are compared as strings, so the type of d.Id and the Decimal Value need not
            ' match.
            If d.Id.ToString = NumericUpDown1.Value.ToString Then

                ' Devices that are not listening (except SN "ZE-SE8120"), and SN "ZSS-1003", get a
                ' message instead of a command.
                If (d.IsListening Or storedDevice.SN = "ZE-SE8120") And storedDevice.SN <> "ZSS-1003" Then

                    If storedDevice.SN = "ZE-SE8120" Then
                        ' CByte throws OverflowException if Value is above 255. "ZE-SE8120" gets
                        ' the command with no status query; other devices are queried with
                        ' CalneNixGetListeningNodeStatus after DoEvents.
                        Zwave.MainForm.CalneNixSetNodeOnOff(True, CByte(NumericUpDown1.Value))
                        Application.DoEvents()
                    Else
                        Zwave.MainForm.CalneNixSetNodeOnOff(True, CByte(NumericUpDown1.Value))
                        Application.DoEvents()
                        Zwave.MainForm.CalneNixGetListeningNodeStatus(d)
                    End If
                Else
                    CustomMessageBox.cMessagebox.Show("The device can't set status.", My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                ' The loop stops at the first device with that ID, whether or not a command was
                ' sent.
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Follows the same flow as SetNodeOn but sends "off". Between the command and the status query
    ''' it calls Module3.Delay(1000) rather than only DoEvents.
    ''' </summary>
    Private Sub SetNodeOff(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetNodeOff.Click

        Dim Zwave As Zensys.PCController.Controllers.ControllerManager = GetZWaveControllerByHomeID(cboController.Text)
        If IsNothing(Zwave) Then
            CustomMessageBox.cMessagebox.Show(Lan_rStr60, My.Application.Info.Title,
                                                       CustomMessageBox.cMessagebox.MessageBoxButtons.OK,
                                                       MessageBoxIcon.Information)
            Return
        End If


        Dim deviceFiles = IO.Directory.GetFiles(ZWaveDeviceDataPath, "*" + cboController.Text + "*")
        Dim storedDevice As ZDevice
        For Each z In deviceFiles
            If z.Contains("id_" & NumericUpDown1.Value.ToString & "_") Then
                storedDevice = XMLHandle.DeserializeFromXml(Of ZDevice)(z)
                Exit For
            End If
        Next

        If storedDevice Is Nothing Then Exit Sub


        For Each d As IDeviceInfo In Zwave.DocumentModel.Devices
            If d.Id.ToString = NumericUpDown1.Value.ToString Then

                ' Here only IsListening (or SN "ZE-SE8120") is checked, and no SN is turned away.
                If d.IsListening Or storedDevice.SN = "ZE-SE8120" Then

                    If storedDevice.SN = "ZE-SE8120" Then
                        Zwave.MainForm.CalneNixSetNodeOnOff(False, CByte(NumericUpDown1.Value))
                        Module3.Delay(1000)
                    Else
                        Zwave.MainForm.CalneNixSetNodeOnOff(False, CByte(NumericUpDown1.Value))
                        Module3.Delay(1000)
                        Zwave.MainForm.CalneNixGetListeningNodeStatus(d)
                    End If
                Else
                    CustomMessageBox.cMessagebox.Show("The device can't set status.", My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                Exit For
            End If
        Next

    End Sub

End Class
