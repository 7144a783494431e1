''' <summary>
''' Dialog for editing two whole numbers kept in 0–255, with the second also shown in Fahrenheit and
''' a label that toggles a comparison sign. Dragging Label1 moves the window, and holding a +/-
''' label repeats its step, faster over time, until the button is released. Button4 closes with OK
''' and Button1 with Cancel, so the caller reads the controls' values afterwards.
''' </summary>
Public Class fmZWaveSetPIR_TEMP
    ''' <summary>
    ''' Cursor position inside Label1 at left-button press, used as the drag anchor by MouseMove.
    ''' </summary>
    Dim fmMove_X As Integer
    Dim fmMove_Y As Integer

    Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown
        If (e.Button = MouseButtons.Left) Then
            fmMove_X = e.X
            fmMove_Y = e.Y
        End If
    End Sub
    Private Sub Label1_MouseMove(sender As Object, e As MouseEventArgs) Handles Label1.MouseMove
        Try
            If (e.Button = MouseButtons.Left) Then
                ' The form shifts by how far the cursor moved from its anchor, e.g. press at X=10,
                ' move to X=25 shifts Left by 15.
                Me.Left = Me.Left + (e.X - fmMove_X)
                Me.Top = Me.Top + (e.Y - fmMove_Y)

            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub fmZWaveSetPIR_TEMP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        NumericUpDown1.DecimalPlaces = 0
        NumericUpDown1.Increment = 1
    End Sub
    ''' <summary>
    ''' Shared stop flag for both hold-to-repeat loops; any MouseUp handler sets it, and only that
    ''' ends a loop.
    ''' </summary>
    Dim LeaveMouse As Boolean
    Private Sub Label2_MouseDown_2(sender As Object, e As MouseEventArgs) Handles Label3.MouseDown, Label2.MouseDown
        ' Errors inside the loop are skipped so holding keeps stepping.
        On Error Resume Next
        LeaveMouse = False
        Dim fDelay As Integer = 400
        Do
            If LeaveMouse = True Then Exit Do
            ' The wait drops by 50 each pass (350, 300, …), so repeats speed up; after eight
            ' passes fDelay is 0 and then negative.
            fDelay = fDelay - 50
            Delay(20)
            Delay(fDelay)
            ' A label whose text contains "+" steps up and any other steps down, wrapping 255 to 0
            ' and 0 to 255.
            If sender.text.ToString.Contains("+") Then
                If NumericUpDown1.Value + 1 > 255 Then
                    NumericUpDown1.Value = 0
                Else
                    NumericUpDown1.Value += 1
                End If
            Else
                If NumericUpDown1.Value - 1 < 0 Then
                    NumericUpDown1.Value = 255
                Else
                    NumericUpDown1.Value -= 1
                End If
            End If
        Loop
    End Sub

    Private Sub Label2_MouseUp_2(sender As Object, e As MouseEventArgs) Handles Label3.MouseUp, Label2.MouseUp
        LeaveMouse = True
    End Sub

    Private Sub Label2_MouseDown_1(sender As Object, e As MouseEventArgs) Handles Label4.MouseDown, Label5.MouseDown
        On Error Resume Next
        LeaveMouse = False
        Dim fDelay As Integer = 400
        Do
            If LeaveMouse = True Then Exit Do
            fDelay = fDelay - 50
            Delay(20)
            Delay(fDelay)
            If sender.text.ToString.Contains("+") Then
                If NumericUpDown2.Value + 1 > 255 Then
                    NumericUpDown2.Value = 0
                Else
                    NumericUpDown2.Value += 1
                End If
            Else
                If NumericUpDown2.Value - 1 < 0 Then
                    NumericUpDown2.Value = 255
                Else
                    NumericUpDown2.Value -= 1
                End If
            End If
        Loop
    End Sub

    Private Sub Label2_MouseUp(sender As Object, e As MouseEventArgs) Handles Label4.MouseUp, Label5.MouseUp
        LeaveMouse = True
    End Sub

    Private Sub NumericUpDown2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown2.ValueChanged
        ' Celsius to Fahrenheit, e.g. 25 gives 25*9/5+32 = 77, shown as "77.0".
        lblTempF.Text = ((NumericUpDown2.Value * 9 / 5) + 32).ToString("#00.0")
    End Sub

    Private Sub lblCompareTemp_Click(sender As Object, e As EventArgs) Handles lblCompareTemp.Click
        ' Any text other than ">" becomes ">".
        If sender.text = ">" Then
            sender.text = "<"
        Else
            sender.text = ">"
        End If
    End Sub
End Class
