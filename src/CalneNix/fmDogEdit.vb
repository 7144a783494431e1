' A dialog for the dog settings. Dragging the title label moves the form, and holding the +/−
' labels keeps stepping UdSec. Save persists the auto-alarm flag and the delay, may launch the
' program at DogApPath, and then returns OK.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Public Class fmDogEdit

    Dim InitPic As String = ""
    Dim IncEditBG As String
    Dim fmMove_X As Integer
    Dim fmMove_Y As Integer

    Dim LeaveMouse As Boolean

    ''' <summary>
    ''' Stores where the label was grabbed; MouseMove shifts the form by the pointer's offset from
    ''' that point, so the grabbed spot stays under the cursor.
    ''' </summary>
    Private Sub lblTitle_MouseDown(sender As Object, e As MouseEventArgs) Handles EditLabel.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        fmMove_X = e.X
        fmMove_Y = e.Y
    End Sub

    Private Sub lblTitle_MouseMove(sender As Object, e As MouseEventArgs) Handles EditLabel.MouseMove
        Try
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
            Me.Left += (e.X - fmMove_X)
            Me.Top += (e.Y - fmMove_Y)
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Repeats until the MouseUp handler sets LeaveMouse.
    ''' </summary>
    Private Sub Label2_MouseDown(sender As Object, e As MouseEventArgs) Handles Label2.MouseDown, Label3.MouseDown
        LeaveMouse = False
        Dim DelayTimeout As Integer = 400
        While True
            If LeaveMouse Then Exit While
            ' Each pass waits 100 plus the shrinking timeout, so repeats speed up: 450, 400, 350
            ' ms.
            DelayTimeout -= 50
            Delay(100)
            Delay(DelayTimeout)
            ' Clamps to the control's bounds, since NumericUpDown rejects out-of-range values.
            If sender.text.ToString.Contains("+") Then
                UdSec.Value = Math.Min(UdSec.Maximum, CDec(UdSec.Value + 0.5))
            Else
                UdSec.Value = Math.Max(UdSec.Minimum, CDec(UdSec.Value - 0.5))
            End If
        End While
    End Sub

    Private Sub Label3_MouseUp(sender As Object, e As MouseEventArgs) Handles Label2.MouseUp, Label3.MouseUp
        LeaveMouse = True
    End Sub



    Private Sub EditSaveButton_Click(sender As Object, e As EventArgs) Handles EditSaveButton.Click
        SaveGlobalSetting2Dog(ckDogAutoAlarm.Checked.ToString, UdSec.Value.ToString)
        ' RUN starts the @Dog program at GlobalSetting\@DogPath.
        If ckEnableDog.Checked Then
            If System.IO.File.Exists(DogApPath) Then
                Process.Start(DogApPath)
            Else
                cMessagebox.Show(Lan_rStr59, My.Application.Info.Title, cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", ClickSound)
            End If
        End If
        DialogResult = DialogResult.OK
    End Sub


    Private Sub lblExit_Click(sender As Object, e As EventArgs) Handles lblExit.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub fmDogEdit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    End Sub

    Private Sub ckDogAutoAlarm_CheckedChanged(sender As Object, e As EventArgs) Handles ckDogAutoAlarm.CheckedChanged
        ' The delay time only matters with auto alarm on.
        gpDelayTime.Enabled = ckDogAutoAlarm.Checked
    End Sub
End Class
