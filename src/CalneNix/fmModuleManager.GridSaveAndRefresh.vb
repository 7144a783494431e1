' Saves two grids of the module manager form to comma-separated text files, lets a label drag the
' form, and on each timer tick mirrors the controller's node list into gridZ2. SaveGrid1DataInFile
' keeps the "//" lines of the existing file and rewrites the rest from DataGridView1, while
' SaveSerialDeviceGridDataInFile overwrites its file with dgSerialDevice alone. Label12's
' MouseDown stores the grab point in fmMove_X/fmMove_Y, which MouseMove then uses to shift the
' form. Timer1_Tick rebuilds gridZ2 when its row count differs from the controller's node grid,
' otherwise refreshes each node's status column, and attaches the log handler once through
' logHandlerAttached.
Imports System.Windows
Imports System.Runtime
Imports BraraNix.ZWave.DB
Imports System.IO
Imports Zensys.ZWave
Imports System.Runtime.InteropServices
Imports Zensys.PCController.Controllers
Imports BraraNix.ZWave
Imports BraraNix.ZWave.DeviceDB
Imports CustomMessageBox

Partial Public Class fmModuleManager
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True after writing; on any exception it logs, shows a message and reaches the end of
    ''' the function, so the caller gets the Boolean default, False.
    ''' </summary>
    Private Function SaveGrid1DataInFile(ByRef fName As String) As Boolean
        Try

            ' The file must already exist, because ReadAllLines throws otherwise and the catch
            ' reports the failure.
            Dim lines() As String = File.ReadAllLines(fName)
            Dim textTosave As String
            textTosave = ""
            For i = 0 To lines.Length - 1
                ' Only lines whose trimmed text starts with "//" are kept; each is prefixed with a
                ' newline, so the saved text begins with an empty line.
                If lines(i).Trim.StartsWith("//") Then
                    textTosave &= vbNewLine & lines(i)
                End If
            Next
            textTosave &= vbNewLine
            Dim Col As Integer
            Dim Row As Integer
            Dim lineText As String
            Col = 0
            Row = 0
            For Row = 0 To DataGridView1.Rows.Count - 1
                For Col = 0 To DataGridView1.Columns.Count - 1
                    ' A DBNull cell still writes an empty field and a comma, so later values keep
                    ' their column positions.
                    If Not TypeOf (DataGridView1.Item(Col, Row).Value) Is System.DBNull Then 'check if cell value is not empyt
                        lineText = DataGridView1.Item(Col, Row).Value
                        ' A "]" cell ends the row: it is written with a line break and the
                        ' remaining columns are skipped. Example: cells a, b, ], x save as "a,b,]"
                        ' and x is dropped. A row with no "]" cell ends with a comma and no break,
                        ' so the next row continues on the same line.
                        If DataGridView1.Item(Col, Row).Value.ToString.Trim.ToUpper = "]" Then
                            textTosave &= lineText & vbCrLf
                            Exit For
                        End If
                        textTosave &= lineText & ","
                    Else
                        lineText = ""
                        textTosave &= lineText & ","
                    End If
                Next
            Next
            ' WriteAllText replaces the whole file, so it ends up holding only the kept "//" lines
            ' and the grid contents.
            File.WriteAllText(fName, textTosave)
            Return True

        Catch ex As Exception
            debugAP(ex)
            cMessagebox.Show(Lan_rStr48, My.Application.Info.Title, cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Writes one line per dgSerialDevice row with fields separated by commas; the target file is
    ''' overwritten and need not exist. Failure is reported only by the message box, since nothing
    ''' is returned.
    ''' </summary>
    Private Sub SaveSerialDeviceGridDataInFile(ByRef fName As String)
        Try

            Dim cellText As String
            Dim textTosave As String
            Dim col As Integer
            Dim row As Integer
            textTosave = ""
            row = 0
            col = 0


            For row = 0 To dgSerialDevice.Rows.Count - 1
                For col = 0 To dgSerialDevice.Columns.Count - 1
                    If Not TypeOf (dgSerialDevice.Item(col, row).Value) Is System.DBNull Then
                        cellText = dgSerialDevice.Item(col, row).Value
                    Else
                        cellText = ""
                    End If
                    ' The last column ends the line instead of adding a comma. Example: three
                    ' columns with a DBNull middle cell save as "a,,c" plus a newline.
                    If col = dgSerialDevice.Columns.Count - 1 Then
                        textTosave &= (cellText & vbNewLine)
                    Else
                        textTosave &= cellText & ","
                    End If
                Next
            Next
            File.WriteAllText(fName, textTosave)
        Catch ex As Exception
            debugAP(ex)
            cMessagebox.Show(Lan_rStr48, My.Application.Info.Title, cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally

        End Try
    End Sub
    Private Sub ToolStripStatusLabel4_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Records where on the label the left button went down; MouseMove measures the drag from this
    ''' point.
    ''' </summary>
    Private Sub Label12_MouseDown(sender As Object, e As MouseEventArgs) Handles Label12.MouseDown
        On Error Resume Next

        If e.Button = MouseButtons.Left Then
            fmMove_X = e.X
            fmMove_Y = e.Y
        End If
    End Sub

    Private Sub Label12_MouseMove(sender As Object, e As MouseEventArgs) Handles Label12.MouseMove
        Try
            If e.Button = MouseButtons.Left Then
                ' e.X is relative to the label, which moves with the form, so e.X - fmMove_X is
                ' the movement since the last event. Example: grabbed at X=10, mouse now at 15, so
                ' the form moves 5 pixels right.
                Me.Left = (Me.Left + (e.X - fmMove_X))
                Me.Top = (Me.Top + (e.Y - fmMove_Y))
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the form and reports OK to a caller that showed it as a dialog.
    ''' </summary>
    Private Sub ToolStripStatusLabel5_Click(sender As Object, e As EventArgs)
        Hide()
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub grid2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub ToolStripStatusLabel3_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' A header click gives RowIndex -1. Setting Grid2ClickIndex to -1 leaves only the
    ''' DataGridView1 selection marked as current.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        On Error Resume Next
        Grid1ClickIndex = e.RowIndex
        Grid2ClickIndex = -1
    End Sub


    Private Sub btnControlThinkConnect_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Try

            ' The controller is found by the home ID typed or chosen in cboController. When none
            ' is found, the rest of the tick does nothing.
            Dim controlMgr As ControllerManager = GetZWaveControllerByHomeID(cboController.Text)
            If Me.Visible Then
                If controlMgr IsNot Nothing Then
                    ' Keeps this form in front while the controller's main form is hidden.
                    If Not controlMgr.MainForm.Visible Then
                        Me.BringToFront()
                    End If
                End If
            End If
            If Not IsNothing(controlMgr) Then
                ' The flag makes the subscription happen once; without it every tick would add
                ' another handler and ControllerLog_TextChanged would run repeatedly per change.
                If Not logHandlerAttached Then
                    logHandlerAttached = True
                    AddHandler controlMgr.LogForm.txtLog.TextChanged, AddressOf ControllerLog_TextChanged
                End If

                If Not IsNothing(controlMgr.NodeForm) And Me.Visible Then
                    ' A row count mismatch triggers a full rebuild from the node grid; equal
                    ' counts lead to the per-row status refresh below.
                    If gridZ2.Rows.Count <> controlMgr.NodeForm.nodeGridViewControl.nodesGridView.Rows.Count Then
                        gridZ2.Rows.Clear()

                        For Each r As DataGridViewRow In controlMgr.NodeForm.nodeGridViewControl.nodesGridView.Rows
                            gridZ2.RowCount += 1
                            gridZ2.Rows(gridZ2.RowCount - 1).Cells(0).Value = r.Cells(0).Value.ToString

                            ' Node "1" gets fixed controller text, the controller name from
                            ' lblControllerName, status "-" and an image file from the startup
                            ' folder.
                            If r.Cells(0).Value.ToString = "1" Then
                                gridZ2.Rows(gridZ2.RowCount - 1).Cells(1).Value = "Controller"
                                gridZ2.Rows(gridZ2.RowCount - 1).Cells(2).Value = "Uzb Controller"
                                gridZ2.Rows(gridZ2.RowCount - 1).Cells(3).Value = lblControllerName.Text
                                gridZ2.Rows(gridZ2.RowCount - 1).Cells(5).Value = "BraraNix"

                                gridZ2.Rows(gridZ2.RowCount - 1).Cells(4).Value = "-"
                                gridZ2.Rows(gridZ2.RowCount - 1).Cells(6).Value = Image.FromStream(File.OpenRead(Application.StartupPath & "\\Z-WaveController.png"))

                            Else

                                If gridZ2.Rows(gridZ2.RowCount - 1).Cells(2).Value Is Nothing Then
                                    ' Candidate files must contain the controller text in their
                                    ' name; the loop then requires "id_<node>_". Example: node 5
                                    ' matches "id_5_" but not "id_15_".
                                    Dim deviceFiles() As String = Directory.GetFiles(ZWaveDeviceDataPath, "*" & cboController.Text & "*")

                                    For Each deviceFile As String In deviceFiles
                                        If deviceFile.Contains("id_" & r.Cells(0).Value.ToString & "_") And deviceFile.Contains(cboController.Text) Then
                                            Dim parts() As String = Split(deviceFile, "_")
                                            ' Only paths with more than four "_"-separated parts
                                            ' are deserialized, and the first match fills the row
                                            ' and stops the search.
                                            If parts.Length > 4 Then
                                                Dim g As ZDevice = DeviceDB.XMLHandle.DeserializeFromXml(Of DeviceDB.ZDevice)(deviceFile)
                                                gridZ2.Rows(gridZ2.RowCount - 1).Cells(1).Value = g.SN.ToString
                                                gridZ2.Rows(gridZ2.RowCount - 1).Cells(2).Value = g.Name.ToString
                                                gridZ2.Rows(gridZ2.RowCount - 1).Cells(3).Value = g.Location.ToString
                                                gridZ2.Rows(gridZ2.RowCount - 1).Cells(5).Value = g.Manufactuarer.ToString

                                                ' The device image is optional; a missing file
                                                ' leaves the image cell empty.
                                                If File.Exists(Application.StartupPath & "\\" & g.ImagePath) Then
                                                    gridZ2.Rows(gridZ2.RowCount - 1).Cells(6).Value = Image.FromStream(File.OpenRead(Application.StartupPath & "\\" & g.ImagePath))
                                                End If
                                                Exit For
                                            End If
                                        End If

                                    Next
                                End If
                            End If


                        Next
                    Else

                        ' rowIndex follows the node grid's position; the first row is skipped by
                        ' the rowIndex > 0 test.
                        Dim rowIndex As Integer
                        rowIndex = -1
                        For Each r As DataGridViewRow In controlMgr.NodeForm.nodeGridViewControl.nodesGridView.Rows
                            rowIndex += 1
                            If rowIndex > 0 Then

                                ' A node ID that differs at the same position clears gridZ2, so
                                ' the next tick sees a count mismatch and rebuilds the grid.
                                If gridZ2.Rows(rowIndex).Cells(0).Value <> r.Cells(0).Value.ToString Then
                                    gridZ2.Rows.Clear()
                                    Exit For
                                End If

                                Dim model As String = ""
                                Dim insVendorId As Manufactuarers
                                If Not IsNothing(gridZ2.Rows(rowIndex).Cells(1).Value) Then
                                    model = gridZ2.Rows(rowIndex).Cells(1).Value.ToString
                                End If
                                If Not IsNothing(gridZ2.Rows(rowIndex).Cells(5).Value) Then 'VendorID
                                    ' Cell 5 holds a manufacturer name parsed back into
                                    ' Manufactuarers. A name not in the enum throws, and the catch
                                    ' ends this tick. An empty cell leaves insVendorId at 0.
                                    insVendorId = [Enum].Parse(GetType(Manufactuarers), gridZ2.Rows(rowIndex).Cells(5).Value.ToString)
                                End If
                                For Each ZWDevice As Zensys.ZWave.Devices.IDeviceInfo In controlMgr.DocumentModel.Devices
                                    If ZWDevice.Id.ToString = gridZ2.Rows(rowIndex).Cells(0).Value Then
                                        Dim device As Zensys.ZWave.Devices.IDeviceInfo = ZWDevice
                                        ' Branches are tried in order and the first match sets the
                                        ' status. Non-listening nodes use GetNodeStatus, listening
                                        ' nodes GetListeningNodeStatus, and an empty model asks
                                        ' the user to add the device again.
                                        If model = "ZE-SE8120" And device.IsListening = False Then
                                            gridZ2.Rows(rowIndex).Cells(4).Value = "-"
                                        ElseIf model <> "" And insVendorId >= 0 And device.IsListening = False Then
                                            gridZ2.Rows(rowIndex).Cells(4).Value = GetNodeStatus(gridZ2.Rows(rowIndex).Cells(0).Value.ToString, model, insVendorId, controlMgr)
                                        ElseIf model <> "" And insVendorId >= 0 And device.IsListening = True Then
                                            gridZ2.Rows(rowIndex).Cells(4).Value = GetListeningNodeStatus(gridZ2.Rows(rowIndex).Cells(0).Value.ToString, model, insVendorId, controlMgr)
                                        ElseIf (model = "TD-1200Z1" Or model = "ZM-7261D" Or model = "ZM-7261") And device.IsListening = True Then
                                            gridZ2.Rows(rowIndex).Cells(4).Value = GetListeningNodeStatus(gridZ2.Rows(rowIndex).Cells(0).Value.ToString, model, insVendorId, controlMgr)
                                        ElseIf model = "" Then
                                            gridZ2.Rows(rowIndex).Cells(1).Value = "Please add device again"
                                        End If
                                        Exit For
                                    End If
                                Next
                            End If


                        Next

                    End If
                    ' Clears the controller log once its length comes within a fixed margin of
                    ' MaxLength, keeping it below that limit.
                    If controlMgr.LogForm.txtLog.TextLength > controlMgr.LogForm.txtLog.MaxLength - 2767 Then
                        controlMgr.LogForm.txtLog.Text = ""
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception ends only this tick; the next tick tries again from the start.
            debugAP(ex)
        End Try
    End Sub


End Class
