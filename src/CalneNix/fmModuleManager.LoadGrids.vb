' Fills the form's grids from UTF-8, comma-separated text files and prepares the form when it
' loads. LoadIRRemote reads the remote table at RemoteTabPath into DataGridView1, and
' LoadSerialDevice reads the serial device table at SerialDevicePath into dgSerialDevice. Each
' loader creates its file when it is missing, so the read that follows always finds one. The Load
' handler runs both loaders, sets up the gridZ2 columns and opens on the IR view. SaveIRRemote
' writes DataGridView1 back through SaveGrid1DataInFile, then reloads the grid from the file and
' refreshes the remote and Z-Wave content.
Imports CustomMessageBox
Imports VB = Microsoft.VisualBasic

Partial Public Class fmModuleManager
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its columns are looked up by the names ColId_Z2 and ColStatus_Z2 when the form loads.
    ''' </summary>
    Public WithEvents gridZ2 As System.Windows.Forms.DataGridView
    Public WithEvents btnUpdateNet As Button
    Public WithEvents btnSetNodeStatus As Button
    Public WithEvents btnGetNodeStatus As Button
    Public WithEvents btnSetNodeOn As Button
    Public WithEvents btnSetNodeOff As Button
    Public WithEvents btnExport As Button
    Public WithEvents btnResetController As Button
    Public WithEvents btnAddNode As Button
    Public WithEvents btnExcludeNode As Button
    Public WithEvents Button1 As Button

    ''' <summary>
    ''' Rebuilds DataGridView1 from the file: RowCount = 0 drops the old rows, and ColumnCount = 7
    ''' creates one column per field before any row is added. Any exception ends the load and goes
    ''' to debugAP, so the grid may be left partly filled.
    ''' </summary>
    Public Sub LoadIRRemote()
        Try
            Dim line = ""
            If IO.File.Exists(RemoteTabPath) = False Then
                ' A missing file gets one sample row in the seven-field bracketed form that the
                ' filter below accepts.
                System.IO.File.WriteAllText(RemoteTabPath, "[,000001,1-122-73-82-66-00-00-01,IR01Ball,\icon\CONVERT 3.ICO,IRball01,]", System.Text.Encoding.UTF8)
            End If
            Dim lines() = System.IO.File.ReadAllLines(RemoteTabPath, System.Text.Encoding.UTF8)
            Dim fields() As String
            DataGridView1.AutoGenerateColumns = True
            DataGridView1.RowCount = 0

            DataGridView1.ColumnCount = 7
            For i As Integer = 0 To lines.Length - 1
                line = lines(i)
                ' VB.Split keeps empty fields, so "[,1,a,b,c,d,]" gives seven fields with "["
                ' first and "]" last, and an empty line gives a single empty field.
                fields = VB.Split(line, ",")
                ' Serial padding sits in its own Try so that a bad field cannot stop the row loop;
                ' serials of six or more characters are kept as they are.
                Try
                    If fields.Length > 1 Then
                        If fields(1).Length < 6 Then
                            Dim zeros As String = ""
                            ' The loop runs 6 minus the length times, so "12" becomes "000012" and
                            ' "12345" becomes "012345".
                            For ct As Integer = 0 To 5 - fields(1).Length
                                zeros &= "0"
                            Next
                            fields(1) = zeros & fields(1)
                        End If
                    End If
                Catch ex As Exception

                End Try
                ' Only lines with exactly seven fields, "[" first and "]" last, become rows. For
                ' example, "[,12,id,t,ic,d,]" is added with sn shown as "000012", but a line with
                ' a comma inside a field has eight fields and is dropped. Trim lets spaces around
                ' the brackets pass.
                If fields(0).Trim().ToLower() = "[" And fields.Length = 7 And fields(fields.Length - 1).Trim.ToLower = "]" Then
                    DataGridView1.Rows.Add(fields) '增加白色遥控項目
                End If
            Next
            ' Headers are set after the rows are added; this works because ColumnCount already
            ' created all seven columns.
            DataGridView1.AutoResizeColumns()
            DataGridView1.Columns(0).HeaderCell.Value = "["
            DataGridView1.Columns(1).HeaderCell.Value = "sn"
            DataGridView1.Columns(2).HeaderCell.Value = "id"
            DataGridView1.Columns(3).HeaderCell.Value = "text"
            DataGridView1.Columns(4).HeaderCell.Value = "icon"
            DataGridView1.Columns(5).HeaderCell.Value = "description"
            ' The description column takes the leftover width. The bracket columns 0 and 6 only
            ' frame the record and are hidden.
            DataGridView1.Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            DataGridView1.Columns(6).HeaderCell.Value = "]"
            DataGridView1.Columns(0).Visible = False
            DataGridView1.Columns(6).Visible = False
            DataGridView1.Columns(4).Visible = False 'icon 欄位暫時不秀

        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills dgSerialDevice the same way, but with eight columns that are all shown, sized to their
    ''' content and read-only, so this grid is for viewing only. A missing file is created empty,
    ''' and the grid then shows only its headers.
    ''' </summary>
    Public Sub LoadSerialDevice()

        Try
            Dim line = ""
            If IO.File.Exists(SerialDevicePath) = False Then
                System.IO.File.WriteAllText(SerialDevicePath, "", System.Text.Encoding.UTF8)
            End If
            Dim lines() = System.IO.File.ReadAllLines(SerialDevicePath, System.Text.Encoding.UTF8)
            Dim fields() As String

            dgSerialDevice.AutoGenerateColumns = True
            dgSerialDevice.RowCount = 0

            dgSerialDevice.ColumnCount = 8
            dgSerialDevice.AutoResizeColumns()
            dgSerialDevice.Columns(0).HeaderCell.Value = "名稱"
            dgSerialDevice.Columns(1).HeaderCell.Value = "類型"
            dgSerialDevice.Columns(2).HeaderCell.Value = "型號"
            dgSerialDevice.Columns(3).HeaderCell.Value = "COM"
            dgSerialDevice.Columns(4).HeaderCell.Value = "Baudrate"
            dgSerialDevice.Columns(5).HeaderCell.Value = "描述"
            dgSerialDevice.Columns(6).HeaderCell.Value = "485 Node ID"
            dgSerialDevice.Columns(7).HeaderCell.Value = "guid"
            dgSerialDevice.Columns(0).Visible = True
            dgSerialDevice.Columns(1).Visible = True
            dgSerialDevice.Columns(2).Visible = True
            dgSerialDevice.Columns(3).Visible = True
            dgSerialDevice.Columns(4).Visible = True
            dgSerialDevice.Columns(5).Visible = True
            dgSerialDevice.Columns(6).Visible = True
            dgSerialDevice.Columns(7).Visible = True

            dgSerialDevice.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            dgSerialDevice.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            dgSerialDevice.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            dgSerialDevice.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            dgSerialDevice.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            dgSerialDevice.Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            dgSerialDevice.Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            dgSerialDevice.Columns(7).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            dgSerialDevice.Columns(0).ReadOnly = True
            dgSerialDevice.Columns(1).ReadOnly = True
            dgSerialDevice.Columns(2).ReadOnly = True
            dgSerialDevice.Columns(3).ReadOnly = True
            dgSerialDevice.Columns(4).ReadOnly = True
            dgSerialDevice.Columns(5).ReadOnly = True
            dgSerialDevice.Columns(6).ReadOnly = True


            dgSerialDevice.Columns(7).ReadOnly = True

            For i As Integer = 0 To lines.Length - 1
                line = lines(i)
                fields = VB.Split(line, ",")

                ' Lines with at least seven fields are kept, so a line without the guid field
                ' still loads and its last cell stays empty. Shorter lines, including blank ones,
                ' are skipped.
                If fields.Length >= 7 Then

                    dgSerialDevice.Rows.Add(fields) '增加白色遥控項目
                End If
            Next

        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the remote table from its file. Under On Error Resume Next, the status text reads
    ''' Succeed even when a step fails, and LoadIRRemote catches its own exceptions as well.
    ''' </summary>
    Sub ToolStripStatusLabel1_Click(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        LoadIRRemote()
        fmMain1.FuncDesc.Text = "Succeed"
    End Sub
    ''' <summary>
    ''' Under On Error Resume Next, a failing step is skipped and the rest of the setup still runs,
    ''' so the form opens even if some of it is left unset.
    ''' </summary>
    Private Sub fmModuleManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Parent = fmMain1
        Me.StartPosition = FormStartPosition.CenterParent
        ReadHomeIDName()
        ' Turns off the cross-thread check for all controls, so touching a control from another
        ' thread raises no InvalidOperationException.
        Form.CheckForIllegalCrossThreadCalls = False

        ' The click indices are reset to -1 before the grids are refilled, so no earlier row
        ' number carries over.
        Grid1ClickIndex = -1
        Grid2ClickIndex = -1
        LoadIRRemote()


        LoadSerialDevice()

        gridZ2.AutoResizeColumn(0)
        gridZ2.Columns("ColId_Z2").MinimumWidth = 60
        gridZ2.Columns("ColId_Z2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        gridZ2.Columns("ColStatus_Z2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Calling the IR selection handler with no sender opens the IR view at start. The images
        ' below match it, with IR shown as selected and Z-Wave as not.
        btnSelIR_Click(Nothing, Nothing)

        Button1.BackgroundImage = My.Resources.MyResource.Data_Edit
        btnSelZWave.BackgroundImage = My.Resources.MyResource.module_zwave_unsel
        btnSelIR.BackgroundImage = My.Resources.MyResource.module_ir_sel


        btnSelSerialDevice.Text = ""

    End Sub


    ''' <summary>
    ''' Under On Error Resume Next, an exception in the reload or in the content refresh does not
    ''' stop the Saved message from showing.
    ''' </summary>
    Private Sub SaveIRRemote(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        ' The grid is written to the file first and reloaded from it, so the grid shows exactly
        ' what was saved, including padded serials. The remote and Z-Wave content are refreshed
        ' before the confirmation. A failed save has told its message and keeps the grid.
        If Not SaveGrid1DataInFile(RemoteTabPath) Then Exit Sub
        LoadIRRemote()
        ReadRemoteData2RemoteContent()
        'Zwave
        ReadZWaveData2ZWaveContent()
        CustomMessageBox.cMessagebox.Show("Saved", My.Application.Info.Title, cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
    End Sub
End Class
