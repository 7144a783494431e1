' Event handlers for the module manager form's three pages: Z-Wave nodes, IR remote rows and
' serial devices. Tab-like buttons show one page at a time. Z-Wave actions first resolve the
' controller manager whose hex home ID equals the combo box text, through
' GetZWaveControllerByHomeID. They then find the node's saved XML record by matching both the home
' ID and an "id_<node>_" fragment in file names under ZWaveDeviceDataPath. Name and location edits
' are written back to that XML file, controller names go to a line-based text file, and writeCSV
' exports any of the three grids. Showing the form rebuilds the controller list, and close
' requests are cancelled so the same instance lives on.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO
Imports System.IO.Ports
Imports System.Text
Imports System.Security
Imports System.Management
Imports BraraNix.ZWave.DeviceDB


Partial Public Class fmModuleManager
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Asks a listening node for its status through the selected controller. Nodes that are not
    ''' listening only get a message.
    ''' </summary>
    Private Sub btnGetNodeStatus_Click(sender As Object, e As EventArgs) Handles btnGetNodeStatus.Click
        Dim ctlManager As Zensys.PCController.Controllers.ControllerManager = GetZWaveControllerByHomeID(cboController.Text)

        If IsNothing(ctlManager) Then
            CustomMessageBox.cMessagebox.Show(Lan_rStr60, My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, "", "")
            Return
        End If
        ' Node numbers of 1 or lower end here without any request or message.
        If NumericUpDown1.Value <= 1 Then
            Return
        End If

        ' The file pattern narrows to records of the selected home ID. The "id_" prefix and
        ' trailing "_" in the match below keep node 5 from matching files for node 15 or 50, since
        ' "id_15_" does not contain "id_5_".
        Dim files() As String = System.IO.Directory.GetFiles(ZWaveDeviceDataPath, "*" & cboController.Text & "*")
        Dim myDeviceInFile As ZDevice
        For Each xmlFile In files
            If xmlFile.Contains("id_" & NumericUpDown1.Value.ToString & "_") Then
                myDeviceInFile = XMLHandle.DeserializeFromXml(Of ZDevice)(xmlFile)
                Exit For
            End If
        Next

        ' Ids are compared as strings, so the node number must format without decimals to match
        ' nd.Id.
        For Each nd In ctlManager.DocumentModel.Devices
            If nd.Id.ToString = NumericUpDown1.Value.ToString Then
                If nd.IsListening = True Then
                    ctlManager.MainForm.CalneNixGetListeningNodeStatus(nd)
                Else
                    CustomMessageBox.cMessagebox.Show("The device can't get status.", My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, "", "")
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies the node id in column 0 of the clicked row into NumericUpDown1, which every node
    ''' action on this page reads.
    ''' </summary>
    Private Sub gridZ2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridZ2.CellClick
        If gridZ2.SelectedCells.Count > 0 Then
            NumericUpDown1.Value = CInt(gridZ2.Rows(gridZ2.SelectedCells.Item(0).RowIndex).Cells(0).Value.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Sends the trackbar level to a node, waits a second, then reads the status back. Unlike the
    ''' status button, it needs a saved XML record for the node and returns silently without one.
    ''' </summary>
    Public Sub SetNodeValue(sender As Object, e As EventArgs) Handles btnSetNodeStatus.Click
        Dim ctlManager As Zensys.PCController.Controllers.ControllerManager = GetZWaveControllerByHomeID(cboController.Text)

        If IsNothing(ctlManager) Then
            CustomMessageBox.cMessagebox.Show(Lan_rStr60, My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, "", "")
            Return
        End If

        Dim files() As String = System.IO.Directory.GetFiles(ZWaveDeviceDataPath, "*" & cboController.Text & "*")
        Dim myDeviceInFile As ZDevice = Nothing
        For Each xmlFile In files
            If xmlFile.Contains("id_" & NumericUpDown1.Value.ToString & "_") Then
                myDeviceInFile = XMLHandle.DeserializeFromXml(Of ZDevice)(xmlFile)
                Exit For
            End If
        Next

        If IsNothing(myDeviceInFile) Then
            Return
        End If

        For Each nd In ctlManager.DocumentModel.Devices
            If nd.Id.ToString = NumericUpDown1.Value.ToString Then
                ' A node is accepted if it is listening, or if its saved record has SN "ZE-SE8120"
                ' even when it is not listening.
                If nd.IsListening = True Or myDeviceInFile.SN = "ZE-SE8120" Then
                    ctlManager.MainForm.CalneNixSetListeningNodeValue(nd, TrackBar1.Value)
                    Delay(1000)
                    ' The status read-back is skipped for the ZE-SE8120 model, so for it only the
                    ' set command is sent.
                    If myDeviceInFile.SN <> "ZE-SE8120" Then
                        ctlManager.MainForm.CalneNixGetListeningNodeStatus(nd)
                    End If
                Else
                    CustomMessageBox.cMessagebox.Show("The device can't set value.", My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, "", "")
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirrors the trackbar level in Label4 while dragging; the level itself is read again when the
    ''' set button is pressed.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        Label4.Text = TrackBar1.Value.ToString
    End Sub

    ''' <summary>
    ''' Only columns 2 and 3 (name and location) are saved. Hyphens become underscores in the cell
    ''' before saving, e.g. "Living-Room" becomes "Living_Room". Then the node's XML record is
    ''' loaded, updated and rewritten in place. If no file matches the row's node id, the grid keeps
    ''' the edit but nothing is stored.
    ''' </summary>
    Private Sub gridZ2_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles gridZ2.CellEndEdit
        If e.ColumnIndex = 2 Or e.ColumnIndex = 3 Then
            Dim NewValue = gridZ2.Item(e.ColumnIndex, e.RowIndex).Value.ToString.Replace("-", "_")
            gridZ2.Item(e.ColumnIndex, e.RowIndex).Value = NewValue
            Dim files() As String = System.IO.Directory.GetFiles(ZWaveDeviceDataPath, "*" & cboController.Text & "*")
            For Each xmlFile In files
                If xmlFile.Contains("id_" & gridZ2.Rows(e.RowIndex).Cells(0).Value.ToString & "_") Then
                    Dim myDeviceInFile As ZDevice = XMLHandle.DeserializeFromXml(Of ZDevice)(xmlFile)
                    myDeviceInFile.Name = gridZ2.Rows(e.RowIndex).Cells(2).Value
                    myDeviceInFile.Location = gridZ2.Rows(e.RowIndex).Cells(3).Value
                    XMLHandle.SerializeToXml(xmlFile, myDeviceInFile)
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The label and the picture box both dismiss the overlay Panel1 by hiding it.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles Label5.Click, PictureBox1.Click
        Me.Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Every close request is cancelled, so the form is never disposed. Reopening it goes through
    ''' VisibleChanged, which reloads the controller list.
    ''' </summary>
    Private Sub fmModuleManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Convert.ToByte rounds the node number and throws OverflowException above 255. No message is
    ''' caught here.
    ''' </summary>
    Private Sub btnUpdateNet_Click(sender As Object, e As EventArgs) Handles btnUpdateNet.Click
        Dim ctlManager As Zensys.PCController.Controllers.ControllerManager = GetZWaveControllerByHomeID(cboController.Text)

        If IsNothing(ctlManager) Then
            CustomMessageBox.cMessagebox.Show(Lan_rStr60, My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, "", "")
            Return
        End If

        ctlManager.MainForm.SetDeviceNegiborhood(Convert.ToByte(NumericUpDown1.Value))
    End Sub

    ''' <summary>
    ''' The three selector buttons act as tabs: each swaps the images to mark itself selected, shows
    ''' its own panel at (12, 91) and hides the other two. The controller combo, rename button, log
    ''' button and controller label appear only on the Z-Wave page, since only that page acts on a
    ''' controller.
    ''' </summary>
    Private Sub btnSelIR_Click(sender As Object, e As EventArgs) Handles btnSelIR.Click
        btnSelIR.BackgroundImage = My.Resources.MyResource.module_ir_sel
        btnSelZWave.BackgroundImage = My.Resources.MyResource.module_zwave_unsel
        btnSelSerialDevice.BackgroundImage = My.Resources.MyResource.module_serial_unsel
        Panel2.Visible = True
        Panel3.Visible = False
        pnlSeialDevice.Visible = False
        cboController.Visible = False
        Button1.Visible = False
        btnLog.Visible = False
        lblControllerName.Visible = False
        Panel2.Location = New Point(12, 91)
    End Sub

    Private Sub btnSerialDevice_Click(sender As Object, e As EventArgs) Handles btnSelSerialDevice.Click
        btnSelIR.BackgroundImage = My.Resources.MyResource.module_ir_unsel
        btnSelZWave.BackgroundImage = My.Resources.MyResource.module_zwave_unsel
        btnSelSerialDevice.BackgroundImage = My.Resources.MyResource.module_serial_sel

        Panel2.Visible = False
        Panel3.Visible = False
        pnlSeialDevice.Visible = True
        pnlSeialDevice.Location = New Point(12, 91)
        cboController.Visible = False
        Button1.Visible = False
        btnLog.Visible = False
        lblControllerName.Visible = False
    End Sub

    Private Sub btnSelZWave_Click(sender As Object, e As EventArgs) Handles btnSelZWave.Click
        btnSelIR.BackgroundImage = My.Resources.MyResource.module_ir_unsel
        btnSelZWave.BackgroundImage = My.Resources.MyResource.module_zwave_sel
        btnSelSerialDevice.BackgroundImage = My.Resources.MyResource.module_serial_unsel
        Panel2.Visible = False
        Panel3.Visible = True
        pnlSeialDevice.Visible = False
        Panel3.Location = New Point(12, 91)
        cboController.Visible = True
        Button1.Visible = True
        btnLog.Visible = True
        lblControllerName.Visible = True
    End Sub

#Region "IR Datagridview"

    ''' <summary>
    ''' Calls the IR save routine directly, passing no sender or event arguments.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        SaveIRRemote(Nothing, Nothing)
    End Sub

    Private Sub btnReload_Click(sender As Object, e As EventArgs) Handles btnReload.Click
        LoadIRRemote()
    End Sub

    ''' <summary>
    ''' Appends an IR row seeded from the row above it. Column 1 is the previous code plus one,
    ''' padded to six digits: "000041" becomes "000042". With no earlier row, the inner catch logs
    ''' the failed code. Copying column 2 then fails too, so the outer catch leaves the rest of the
    ''' new row empty.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Try
            DataGridView1.Rows.Add()

            DataGridView1(0, DataGridView1.Rows.Count - 1).Value = "["

            Try
                ' The string-plus-number addition relies on late-bound conversion of the cell text
                ' to a number.
                DataGridView1(1, DataGridView1.Rows.Count - 1).Value = (DataGridView1(1, DataGridView1.Rows.Count - 2).Value + 1).ToString.PadLeft(6, "0"c)
            Catch ex As Exception
                debugAP(ex)
            End Try
            DataGridView1(2, DataGridView1.Rows.Count - 1).Value = DataGridView1(2, DataGridView1.Rows.Count - 2).Value
            DataGridView1(3, DataGridView1.Rows.Count - 1).Value = Lan_rStr49
            DataGridView1(4, DataGridView1.Rows.Count - 1).Value = "\icon\CONVERT 3.ICO"
            DataGridView1(5, DataGridView1.Rows.Count - 1).Value = Lan_rStr50
            DataGridView1(6, DataGridView1.Rows.Count - 1).Value = "]"
        Catch ex As Exception
            debugAP(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Only the first selected row is removed, even when several are selected.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        If DataGridView1.SelectedRows.Count > 0 Then
            DataGridView1.Rows.RemoveAt(DataGridView1.SelectedRows(0).Index)
        End If
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Try
            ' The Z-Wave node grid is exported to a fixed file name, which is then opened.
            writeCSV(gridZ2, "c:\braranix_zwave_list.csv")
            ' Process.Start opens the CSV in whatever program is associated with .csv. A failure
            ' in writing or opening is told in a message.
            System.Diagnostics.Process.Start("c:\braranix_zwave_list.csv")
        Catch ex As Exception
            CustomMessageBox.cMessagebox.Show(ex.Message, My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Writes a header line of column titles, then one line per row, with a line break written
    ''' before each row after the first, so the file has no trailing newline. Values are not quoted.
    ''' Instead, commas and line breaks inside a value become spaces, so "Kitchen, North" is written
    ''' as "Kitchen  North" and each row keeps one field per column. Empty cells give empty fields.
    ''' A grid with no rows writes no file and shows "No data!".
    ''' </summary>
    Public Sub writeCSV(ByVal gridIn As DataGridView, ByVal outputFile As String)
        ' Check for data
        If gridIn.RowCount > 0 Then
            Dim value As String = ""
            Dim DGVR As DataGridViewRow = New DataGridViewRow()
            Dim stwOutputFile As StreamWriter = New StreamWriter(outputFile, False, System.Text.Encoding.UTF8)

            ' First we will write the headers.
            For i As Integer = 0 To gridIn.Columns.Count - 1

                If i > 0 Then
                    stwOutputFile.Write(",")
                End If

                stwOutputFile.Write(gridIn.Columns(i).HeaderText)
            Next

            stwOutputFile.WriteLine()

            ' Now write all the rows.
            For i As Integer = 0 To gridIn.Rows.Count - 1
                If i > 0 Then
                    stwOutputFile.WriteLine()
                End If


                DGVR = gridIn.Rows(i)

                For j As Integer = 0 To gridIn.Columns.Count - 1
                    If j > 0 Then
                        stwOutputFile.Write(",")
                    End If

                    If DGVR.Cells(j).Value Is Nothing Then
                        value = ""
                    Else
                        value = DGVR.Cells(j).Value.ToString()
                    End If
                    value = value.Replace(","c, " "c)
                    value = value.Replace(Environment.NewLine, " ")

                    stwOutputFile.Write(value)
                Next
            Next
            ' The writer is closed only on this path; an exception while writing leaves it
            ' unclosed until collected.
            stwOutputFile.Close()
        Else
            MessageBox.Show("No data!")
        End If
    End Sub

    ''' <summary>
    ''' Same export and open flow as the node list, applied to the IR grid.
    ''' </summary>
    Private Sub btnExportIR_Click(sender As Object, e As EventArgs) Handles btnExportIR.Click
        Try
            writeCSV(DataGridView1, "c:\braranix_irball_list.csv")
            System.Diagnostics.Process.Start("c:\braranix_irball_list.csv")
        Catch ex As Exception
            CustomMessageBox.cMessagebox.Show(ex.Message, My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the whole log text of the selected controller's log form into the debug window. It
    ''' returns quietly when no controller matches the combo text. It has no Handles clause, so it
    ''' runs only where it is attached to a text box's TextChanged event.
    ''' </summary>
    Private Sub ControllerLog_TextChanged(sender As Object, e As EventArgs)
        Dim controlMgr As Zensys.PCController.Controllers.ControllerManager = GetZWaveControllerByHomeID(cboController.Text)

        If IsNothing(controlMgr) Then
            Return
        End If

        Dim senderBox As TextBox = sender

        fmLivingDebug.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        fmLivingDebug.TextBox1.Text = controlMgr.LogForm.txtLog.Text
        fmLivingDebug.TextBox1.ScrollToCaret()
    End Sub

    ''' <summary>Shows the controller log window that ControllerLog_TextChanged keeps filled, above this form.</summary>
    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        fmLivingDebug.Owner = Me
        fmLivingDebug.Show()
    End Sub

    ''' <summary>
    ''' Each time the form becomes visible, the controller list is rebuilt. Passing "" means no hex
    ''' home ID matches it, so the first controller gets selected.
    ''' </summary>
    Private Sub fmModuleManager_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible = False Then
        Else
            initZwaveUI("")
        End If
    End Sub

#End Region

#Region "Z-WAVE"
    ''' <summary>
    ''' Clearing the grid when a controller is picked drops node rows that belong to the previously
    ''' selected home ID.
    ''' </summary>
    Private Sub cboController_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboController.SelectedIndexChanged
        If cboController.SelectedIndex > -1 Then
            gridZ2.Rows.Clear()
        End If
        lblControllerName.Text = GetControllerNameByHomeID(cboController.Text)
    End Sub


    ''' <summary>
    ''' Renames the selected controller through a dialog. On OK the name is written into column 3 of
    ''' the grid's first row, then saved to the name file and reloaded with ReadHomeIDName. It does
    ''' nothing when no home ID is shown.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not cboController.Text = "" Then
            Dim frm As New AskHomeIDName
            frm.HomeIDHexString = cboController.Text
            frm.txtName.Text = lblControllerName.Text
            If frm.ShowDialog(Me) = DialogResult.OK Then
                If gridZ2.Rows.Count > 0 Then
                    gridZ2.Rows(0).Cells(3).Value = frm.txtName.Text
                End If
                SaveControllerName(cboController.Text, frm.txtName.Text)
                ReadHomeIDName()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each line of the name file has the form "S,&lt;homeID&gt;,&lt;name&gt;,E". Every line
    ''' containing the home ID is rewritten, so duplicates all take the new name. When none matches,
    ''' a line is appended.
    ''' </summary>
    Private Sub SaveControllerName(homeID As String, homeName As String)
        ' Creating an empty file first lets ReadAllLines succeed on first use; it then returns
        ' zero lines.
        If Not IO.File.Exists(ZHomeidName) Then
            IO.File.WriteAllText(ZHomeidName, "", System.Text.Encoding.UTF8)
        End If

        Dim myAllLine() As String = System.IO.File.ReadAllLines(ZHomeidName, System.Text.Encoding.UTF8)

        Dim hasFind As Boolean = False
        For i As Integer = 0 To myAllLine.Length - 1
            If myAllLine(i).Contains(homeID) Then
                hasFind = True
                myAllLine(i) = "S," & homeID & "," & homeName & ",E"
            End If
        Next

        If hasFind = False Then
            ' ReDim takes the upper bound, so using the old length grows the array by one. Three
            ' lines become four, and the new line lands at index 3.
            ReDim Preserve myAllLine(myAllLine.Length)
            myAllLine(myAllLine.Length - 1) = "S," & homeID & "," & homeName & ",E"
        End If

        IO.File.WriteAllLines(ZHomeidName, myAllLine, System.Text.Encoding.UTF8)

        lblControllerName.Text = homeName
    End Sub


#End Region

#Region "Serial Device"

    ''' <summary>
    ''' Discards unsaved grid edits by reloading the serial device list.
    ''' </summary>
    Private Sub btnReloadSerialDevice_Click(sender As Object, e As EventArgs) Handles btnReloadSerialDevice.Click
        LoadSerialDevice()
    End Sub

    ''' <summary>
    ''' Adds a serial device row from a dialog that defaults to an empty name and port, 9600 baud
    ''' and the shown control and sensor types. The row lives only in the grid until Save writes it
    ''' out.
    ''' </summary>
    Private Sub btnAddSerialDevice_Click(sender As Object, e As EventArgs) Handles btnAddSerialDevice.Click
        Try
            Dim frm As New AskSerialDevice("", "", 9600, SerialDeviceControlType.HD4504M_Dimms, SerialDeviceSensorType.GY_39_4In1)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                '開始新增
                dgSerialDevice.Rows.Add()
                dgSerialDevice(0, dgSerialDevice.Rows.Count - 1).Value = frm.txtName.Text

                If frm.rdControl.Checked Then
                    ' The column stores the kind word (控制器 controller, 感測器 sensor), not an
                    ' enum member name.
                    dgSerialDevice(1, dgSerialDevice.Rows.Count - 1).Value = "控制器"
                Else
                    dgSerialDevice(1, dgSerialDevice.Rows.Count - 1).Value = "感測器"
                End If
                dgSerialDevice(2, dgSerialDevice.Rows.Count - 1).Value = frm.cboSerialDeviceType.Text
                dgSerialDevice(3, dgSerialDevice.Rows.Count - 1).Value = frm.cboPort.Text
                dgSerialDevice(4, dgSerialDevice.Rows.Count - 1).Value = frm.cboBaudrate.Text
                dgSerialDevice(5, dgSerialDevice.Rows.Count - 1).Value = frm.txtDesc.Text
                ' The device's RS-485 id is stored as two uppercase hex digits, e.g. 26 becomes
                ' "1A".
                dgSerialDevice(6, dgSerialDevice.Rows.Count - 1).Value = Convert.ToByte(frm.nudDevice485ID.Value).ToString("X2")
                ' A fresh GUID gives each new row its own identifier, separate from its name or
                ' port.
                dgSerialDevice(7, dgSerialDevice.Rows.Count - 1).Value = System.Guid.NewGuid().ToString
            End If
            Application.DoEvents()
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the first selected row is removed; the change is kept only after Save.
    ''' </summary>
    Private Sub btnSerialDeviceRemove_Click(sender As Object, e As EventArgs) Handles btnSerialDeviceRemove.Click
        If dgSerialDevice.SelectedRows.Count > 0 Then
            dgSerialDevice.Rows.RemoveAt(dgSerialDevice.SelectedRows(0).Index)
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid to SerialDevicePath first, then calls ReadSerialDevice, so the reread sees
    ''' the saved rows.
    ''' </summary>
    Private Sub btnSerialDeviceSave_Click(sender As Object, e As EventArgs) Handles btnSerialDeviceSave.Click
        SaveSerialDeviceGridDataInFile(SerialDevicePath)
        ReadSerialDevice()
    End Sub


    ''' <summary>
    ''' Same export and open flow as the other grids, applied to the serial device grid.
    ''' </summary>
    Private Sub btnExportSerialDevice_Click(sender As Object, e As EventArgs) Handles btnExportSerialDevice.Click
        Try
            writeCSV(dgSerialDevice, "c:\braranix_serialdevice_list.csv")
            System.Diagnostics.Process.Start("c:\braranix_serialdevice_list.csv")
        Catch ex As Exception
            CustomMessageBox.cMessagebox.Show(ex.Message, My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, "", "")
        End Try
    End Sub

#End Region


#Region "Initial Z-wave"
    ''' <summary>
    ''' Fills the controller combo with the hex home ID of each manager that has a document model,
    ''' controller and home ID. It selects the entry equal to defaultHomeID, or index 0 when none
    ''' matches. The combo is cleared even when there are no managers, leaving it empty.
    ''' </summary>
    Public Sub initZwaveUI(defaultHomeID As String)
        Dim selectedHomeID As Integer = 0

        cboController.Items.Clear()

        If ZWaveAllControllerManagers.Count = 0 Then
            Return
        End If

        For i As Integer = 0 To ZWaveAllControllerManagers.Count - 1
            If IsNothing(ZWaveAllControllerManagers(i)) Then
                Continue For
            End If

            If IsNothing(ZWaveAllControllerManagers(i).DocumentModel) Then
                Continue For
            End If

            If IsNothing(ZWaveAllControllerManagers(i).DocumentModel.Controller) Then
                Continue For
            End If

            If IsNothing(ZWaveAllControllerManagers(i).DocumentModel.Controller.HomeId) Then
                Continue For
            End If

            Dim controllerHomeID As String = ByteArrayToHexStr(ZWaveAllControllerManagers(i).DocumentModel.Controller.HomeId)
            cboController.Items.Add(controllerHomeID)
            If controllerHomeID = defaultHomeID Then
                selectedHomeID = cboController.Items.Count - 1
            End If
        Next

        If cboController.Items.Count > 0 Then
            ' Setting SelectedIndex raises SelectedIndexChanged, which clears gridZ2 and sets the
            ' label before the line below sets it again.
            cboController.SelectedIndex = selectedHomeID
            lblControllerName.Text = GetControllerNameByHomeID(cboController.SelectedItem.ToString)
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Walks the managers with the same null checks as initZwaveUI and returns the first whose hex
    ''' home ID equals the text exactly. It returns Nothing when there are no managers or none
    ''' matches. Callers show a message or stop on Nothing.
    ''' </summary>
    Public Function GetZWaveControllerByHomeID(homeid As String) As Zensys.PCController.Controllers.ControllerManager
        If ZWaveAllControllerManagers.Count = 0 Then
            Return Nothing
        End If

        For i As Integer = 0 To ZWaveAllControllerManagers.Count - 1
            Dim manager As Zensys.PCController.Controllers.ControllerManager = ZWaveAllControllerManagers(i)

            If IsNothing(manager) Then
                Continue For
            End If

            If IsNothing(manager.DocumentModel) Then
                Continue For
            End If

            If IsNothing(manager.DocumentModel.Controller) Then
                Continue For
            End If

            If IsNothing(manager.DocumentModel.Controller.HomeId) Then
                Continue For
            End If

            Dim controllerHomeID As String = ByteArrayToHexStr(manager.DocumentModel.Controller.HomeId)
            If controllerHomeID = homeid Then
                Return manager
            End If
        Next
        Return Nothing
    End Function


End Class
