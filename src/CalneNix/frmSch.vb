' Lets the user edit a schedule of timed actions in grid1 and save it to SchPath. On load,
' ReadSchTAB2Schedule fills Schedule, and each entry becomes a grid row. The radio buttons choose
' which pickers are enabled and what time format is used. Adding a row builds it from the pickers
' and the action label, then saves straight away. Saving joins each row's cells with colons,
' writes the rows to SchPath as UTF-8 and reloads Schedule.
Imports System.Text

Public Class frmSch
    Private Sub frmSch_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Clearing SchEdit and restoring the main form's button tag happens on every close,
        ' including the close button path, which sets the same values first.
        SchEdit = False
        fmMain1.BtnSchedule.Tag = "SCHEDULE"
    End Sub

    Private Sub frmSch_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Any runtime error in this handler skips to the next statement instead of stopping the
        ' load.
        On Error Resume Next

        Dim dbitem As sScheduleConetnt

        ' Setting MinDate to the current moment keeps the date picker from offering past dates for
        ' one-off entries.
        Dpicker.MinDate = Now
        dayCombo.Items.Add(Day.Sunday)
        dayCombo.Items.Add(Day.Monday)
        dayCombo.Items.Add(Day.Tuesday)
        dayCombo.Items.Add(Day.Wednesday)
        dayCombo.Items.Add(Day.Thursday)
        dayCombo.Items.Add(Day.Friday)
        dayCombo.Items.Add(Day.Saturday)
        dayCombo.SelectedIndex = 0
        Tpicker.Format = DateTimePickerFormat.Custom
        Tpicker.CustomFormat = "HH:mm:ss"
        Dpicker.CustomFormat = "yyyy/MM/dd"
        Tpicker.Value = Now
        ' The date picker starts disabled and is only enabled by the someday option.
        Dpicker.Enabled = False
        Tpicker.Enabled = True

        grid1.Rows.Clear()
        Dim iCount As Integer = 0
        Dim i As Integer = 0

        ReadSchTAB2Schedule()

        ' Entries whose SchType is Nothing are skipped, so they get no grid row.
        For Each dbitem In Schedule
            If Not (dbitem.SchType Is Nothing) Then
                ' The column order is active flag, type, subtype, time, action text and an empty
                ' last column.
                Dim row = New Object() {dbitem.IsActive, dbitem.SchType, Nothing, dbitem.SchTime, dbitem.RButton, Nothing}

                If dbitem.SchType = "every week" Then
                    row(2) = dbitem.SchSubType
                    row(3) = Format(dbitem.SchTime, "HH:mm:ss")
                ElseIf dbitem.SchType = "every day" Then
                    row(2) = dbitem.SchSubType
                    row(3) = Format(dbitem.SchTime, "HH:mm:ss")
                ElseIf dbitem.SchType = "someday" Then
                    row(2) = dbitem.SchSubType
                    row(3) = Format(dbitem.SchTime, "HH:mm:ss")
                ElseIf dbitem.SchType = "every hour" Then
                    row(2) = dbitem.SchSubType
                    ' Hourly entries show only minutes and seconds, for example 07:05. This
                    ' matches the mm:ss picker format used when adding them.
                    row(3) = dbitem.SchTime.Minute.ToString.PadLeft(2, "0"c) & ":" & dbitem.SchTime.Second.ToString.PadLeft(2, "0"c)
                End If
                grid1.Rows.Add(row)
            End If

        Next

        grid1.ScrollBars = ScrollBars.Both
        MyLanguage()
        MyFormLanguage()
        ReadSerialDevice()
    End Sub


    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles rdEveryWeek.CheckedChanged

        dayCombo.Enabled = True
        Dpicker.Enabled = False
        Tpicker.Enabled = True
        Tpicker.CustomFormat = "HH:mm:ss"

    End Sub


    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles lblClickRightButton.Click

    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles rdEveryDay.CheckedChanged

        dayCombo.Enabled = False
        Dpicker.Enabled = False
        Tpicker.Enabled = True
        Tpicker.CustomFormat = "HH:mm:ss"
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles rdSomeday.CheckedChanged

        dayCombo.Enabled = False
        Dpicker.Enabled = True
        Tpicker.Enabled = True
        Tpicker.CustomFormat = "HH:mm:ss"


    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        SchEdit = False
        fmMain1.BtnSchedule.Tag = "SCHEDULE"
        Me.Close()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles btnSaveSchItems.Click
        Dim FieldValue As String = ""
        Dim RowValue As String = ""
        Dim AllValue As String = ""

        ' Each cell goes through AllReStr with ":" and "_" before the colons are added, because a
        ' colon separates the fields.
        For i1 = 0 To grid1.Rows.Count - 1
            For j1 = 0 To grid1.Columns.Count - 1
                If Not TypeOf grid1.Item(j1, i1).Value Is System.DBNull Then
                    FieldValue = AllReStr(CStr(grid1.Item(j1, i1).Value), ":", "_")
                Else
                    FieldValue = ""
                End If
                RowValue = RowValue & FieldValue & ":"
            Next j1
            ' This drops the colon left after the last cell, which assumes the grid has at least
            ' one column.
            RowValue = RowValue.Remove(RowValue.Length - 1, 1)
            ' Each row is written after a CRLF, so the file begins with an empty line.
            AllValue = AllValue & vbCrLf & RowValue
            RowValue = ""
        Next i1
        System.IO.File.WriteAllText(SchPath, AllValue, Encoding.UTF8)
        ' Reloading keeps Schedule in step with the file just written.
        ReadSchTAB2Schedule()
        CustomMessageBox.cMessagebox.Show(Lan_rStr28, My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Asterisk, "", "")

    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnAddItem.Click

        ' Column 0 is overwritten with True further down, so new entries are always active.
        Dim row = New Object() {Format(grid1.RowCount, "000"), Nothing, Nothing, Nothing, Nothing, Nothing}

        If rdEveryWeek.Checked = True Then
            row(1) = "every week"
            row(2) = dayCombo.Text
            row(3) = Format(Tpicker.Value, "HH:mm:ss")

        ElseIf rdEveryDay.Checked = True Then
            row(1) = "every day"
            ' "*" fills the subtype column for types that need no day or date.
            row(2) = "*"
            row(3) = Format(Tpicker.Value, "HH:mm:ss")

        ElseIf rdSomeday.Checked = True Then


            row(1) = "someday"
            row(2) = Format(Dpicker.Value, "yyyy/MM/dd")
            row(3) = Format(Tpicker.Value, "HH:mm:ss")

        ElseIf rdEveryHour.Checked = True Then
            row(1) = "every hour"
            row(2) = "*"
            row(3) = Format(Tpicker.Value, "mm:ss")
        End If

        row(0) = True
        ' The action text comes from the label that the power buttons set.
        row(4) = lblClickRightButton.Text
        grid1.Rows.Add(row)
        ' Calling the save handler directly writes the whole grid to disk after every add.
        Button5_Click(btnSaveSchItems, System.EventArgs.Empty)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btnDelSchIte.Click

        Try
            ' Deleting only changes the grid. The file changes on the next save. With no current
            ' row, the exception goes to debugAP.
            grid1.Rows.Remove(grid1.CurrentRow)
        Catch ex As Exception
            debugAP(ex)
        End Try

    End Sub


    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles rdEveryHour.CheckedChanged
        dayCombo.Enabled = False
        Dpicker.Enabled = False
        Tpicker.Enabled = True
        ' In hourly mode the picker shows only mm:ss, which is the format stored in the row.
        Tpicker.CustomFormat = "mm:ss"
    End Sub

    ''' <summary>
    ''' Unlike the close button, this sets the main button's Text, not its Tag.
    ''' </summary>
    Private Sub lblPowerOff_Click(sender As Object, e As EventArgs)
        SchEdit = False
        fmMain1.BtnSchedule.Text = "SCHEDULE"

        Me.Close()
    End Sub

    Private Sub lblMove_MouseDown(ByVal sender As Object,
                        ByVal e As System.Windows.Forms.MouseEventArgs) _
                        Handles lblMove.MouseDown
        ' The press point inside lblMove is stored so that mouse moves can shift the form by the
        ' same offset.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            fmMove_X = e.X
            fmMove_Y = e.Y
        End If
    End Sub

    Private fmMove_X As Integer
    Private fmMove_Y As Integer

    Private Sub lblMove_MouseMove(ByVal sender As Object,
                             ByVal e As System.Windows.Forms.MouseEventArgs) _
                             Handles lblMove.MouseMove
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Example: pressing at X=10 and dragging to X=25 moves the form 15 pixels right.
                Me.Left = Me.Left + (e.X - fmMove_X)
                Me.Top = Me.Top + (e.Y - fmMove_Y)
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub

    Private Sub lblMove_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub Tpicker_ValueChanged(sender As Object, e As EventArgs) Handles Tpicker.ValueChanged

    End Sub

    Private Sub Dpicker_ValueChanged(sender As Object, e As EventArgs) Handles Dpicker.ValueChanged

    End Sub

    Private Sub dayCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles dayCombo.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' One handler serves the log-off, restart and shutdown buttons. Each button's Tag becomes the
    ''' action text for rows added later.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btnLogOff.Click, btnRestart.Click, btnShutdown.Click

        ' If the sender is not a Button, b is Nothing and the failing assignment is skipped.
        On Error Resume Next

        Dim b As Button = TryCast(sender, Button)
        lblClickRightButton.Text = b.Tag
    End Sub

End Class
