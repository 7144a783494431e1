''' <summary>
''' Lets the user set temperature, humidity, lux and pressure values, each with a numeric box, plus
''' and minus labels that repeat while held, and a label that flips between &gt; and &lt;, then
''' closes with OK or Cancel. Load sets each box's range and step before any editing. The hold loops
''' share the LeaveMouse flag: a MouseDown handler clears it and loops, and one MouseUp handler for
''' all eight labels sets it. Label1 drags the borderless window, and each temperature change
''' refreshes the Fahrenheit label.
''' </summary>
Public Class fmSerialSet4In1Value_GY_39
    ''' <summary>
    ''' Pointer position inside Label1 at the left-button press. MouseMove uses it as the grab
    ''' offset so the same point stays under the cursor.
    ''' </summary>
    Dim fmMove_X, fmMove_Y As Integer
    ''' <summary>
    ''' One stop flag serves every hold loop. Each MouseDown handler clears it, and Label2_MouseUp
    ''' sets it.
    ''' </summary>
    Dim LeaveMouse As Boolean
    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        If e.Button = MouseButtons.Left Then
            fmMove_X = e.X
            fmMove_Y = e.Y
        End If
    End Sub
    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        Try
            If e.Button = MouseButtons.Left Then
                ' e.X is relative to the label, which moves with the form, so the difference is
                ' the pointer's movement since the last event. For example, grabbed at 10 and now
                ' at 15 moves the form 5 pixels right.
                Me.Left = Me.Left + (e.X - fmMove_X)
                Me.Top = Me.Top + (e.Y - fmMove_Y)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Setting DialogResult on a form shown modally closes it and hands this result to the
        ' caller.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub fmSerialSet4In1Value_GY_39_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        nudHumidity.Minimum = 0
        nudHumidity.Maximum = 100
        ' Temperature allows one decimal and 0.5 steps through the box's own arrows, but the hold
        ' loops below always step by 1.
        nudTemperature.Minimum = -40
        nudTemperature.Maximum = 200
        nudTemperature.DecimalPlaces = 1
        nudHumidity.DecimalPlaces = 0
        nudTemperature.Increment = 0.5
        nudLux.Minimum = 0
        nudLux.Maximum = 2000
        nudLux.DecimalPlaces = 0
        nudLux.Increment = 1
        nudPa.Minimum = 0
        nudPa.Maximum = 200000
        nudPa.DecimalPlaces = 0
        nudPa.Increment = 1
    End Sub

    Private Sub Label2_MouseDown_1(sender As Object, e As MouseEventArgs) Handles Label2.MouseDown, Label3.MouseDown 'temp
        ' Any run-time error inside the loop is skipped rather than ending it.
        On Error Resume Next
        LeaveMouse = False
        ' The wait shrinks by 50 each pass: 20+350, then 20+300 and so on, so the repeat speeds
        ' up. After the eighth pass t reaches 0 and keeps falling by 50.
        Dim t As Integer = 400
        ' The loop runs on the UI thread and ends only when the MouseUp handler sets the flag, so
        ' mouse-up must be processed during the waits. A quick click still changes the value once,
        ' because the flag is checked only at the top of each pass.
        Do Until LeaveMouse = True
            t = t - 50
            Delay(20)
            Delay(t)
            ' The direction comes from the pressed label's caption: a "+" steps up, and anything
            ' else steps down.
            If sender.text.ToString.Contains("+") Then
                ' Values wrap rather than clamp. For example, 199.5 + 1 = 200.5 is above 200, so
                ' the value jumps to -40.
                If nudTemperature.Value + 1 > nudTemperature.Maximum Then
                    nudTemperature.Value = nudTemperature.Minimum
                Else
                    nudTemperature.Value += 1
                End If
            Else
                ' For example, -39.5 - 1 = -40.5 is below -40, so the value wraps to 200.
                If nudTemperature.Value - 1 < nudTemperature.Minimum Then
                    nudTemperature.Value = nudTemperature.Maximum
                Else
                    nudTemperature.Value -= 1
                End If
            End If
        Loop
    End Sub

    Private Sub Label2_MouseUp(sender As Object, e As MouseEventArgs) Handles Label2.MouseUp, Label3.MouseUp, Label4.MouseUp, Label5.MouseUp, Label9.MouseUp, Label11.MouseUp, Label13.MouseUp, Label14.MouseUp
        LeaveMouse = True
    End Sub

    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles nudTemperature.ValueChanged
        ' For example, 25 gives 77.0. With -17.5 the result is 0.5, shown as "00.5" because the
        ' format keeps two integer digits.
        lblTempF.Text = ((nudTemperature.Value * 9 / 5) + 32).ToString("#00.0")
    End Sub

    Private Sub lblCompareTemp_Click(sender As Object, e As EventArgs) Handles lblCompareTemp.Click
        ' Any caption other than ">" becomes ">", so a label starting with other text shows ">"
        ' after the first click.
        If sender.text = ">" Then
            sender.text = "<"
        Else
            sender.text = ">"
        End If
    End Sub

    Private Sub lblCompareHumid_Click(sender As Object, e As EventArgs) Handles lblCompareHumid.Click
        If sender.text = ">" Then
            sender.text = "<"
        Else
            sender.text = ">"
        End If
    End Sub

    ''' <summary>
    ''' Label5 and Label4 both drive the humidity box, with whole steps that wrap: 100 + 1 goes to
    ''' 0, and 0 - 1 goes to 100.
    ''' </summary>
    Private Sub Label5_MouseDown(sender As Object, e As MouseEventArgs) Handles Label5.MouseDown
        On Error Resume Next
        LeaveMouse = False
        Dim t As Integer = 400
        Do Until LeaveMouse = True
            t = t - 50
            Delay(20)
            Delay(t)
            If sender.text.ToString.Contains("+") Then
                If nudHumidity.Value + 1 > nudHumidity.Maximum Then
                    nudHumidity.Value = nudHumidity.Minimum
                Else
                    nudHumidity.Value += 1
                End If
            Else
                If nudHumidity.Value - 1 < nudHumidity.Minimum Then
                    nudHumidity.Value = nudHumidity.Maximum
                Else
                    nudHumidity.Value -= 1
                End If
            End If
        Loop
    End Sub

    Private Sub Label4_MouseDown(sender As Object, e As MouseEventArgs) Handles Label4.MouseDown ' Humid
        On Error Resume Next
        LeaveMouse = False
        Dim t As Integer = 400
        Do Until LeaveMouse = True
            t = t - 50
            Delay(20)
            Delay(t)
            If sender.text.ToString.Contains("+") Then
                If nudHumidity.Value + 1 > nudHumidity.Maximum Then
                    nudHumidity.Value = nudHumidity.Minimum
                Else
                    nudHumidity.Value += 1
                End If
            Else
                If nudHumidity.Value - 1 < nudHumidity.Minimum Then
                    nudHumidity.Value = nudHumidity.Maximum
                Else
                    nudHumidity.Value -= 1
                End If
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Lux steps by 1 and wraps between 2000 and 0 at either end.
    ''' </summary>
    Private Sub Label11_MouseDown(sender As Object, e As MouseEventArgs) Handles Label9.MouseDown, Label11.MouseDown ' Lux
        On Error Resume Next
        LeaveMouse = False
        Dim t As Integer = 400
        Do Until LeaveMouse = True
            t = t - 50
            Delay(20)
            Delay(t)
            If sender.text.ToString.Contains("+") Then
                If nudLux.Value + 1 > nudLux.Maximum Then
                    nudLux.Value = nudLux.Minimum
                Else
                    nudLux.Value += 1
                End If
            Else
                If nudLux.Value - 1 < nudLux.Minimum Then
                    nudLux.Value = nudLux.Maximum
                Else
                    nudLux.Value -= 1
                End If
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Pressure steps by 1 and wraps: from 0, a minus step jumps to 200000, and from 200000 a plus
    ''' step returns to 0.
    ''' </summary>
    Private Sub Label14_MouseDown(sender As Object, e As MouseEventArgs) Handles Label13.MouseDown, Label14.MouseDown
        On Error Resume Next
        LeaveMouse = False
        Dim t As Integer = 400
        Do Until LeaveMouse = True
            t = t - 50
            Delay(20)
            Delay(t)
            If sender.text.ToString.Contains("+") Then
                If nudPa.Value + 1 > nudPa.Maximum Then
                    nudPa.Value = nudPa.Minimum
                Else
                    nudPa.Value += 1
                End If
            Else
                If nudPa.Value - 1 < nudPa.Minimum Then
                    nudPa.Value = nudPa.Maximum
                Else
                    nudPa.Value -= 1
                End If
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Same two-way toggle as the temperature comparison label, applied to lux.
    ''' </summary>
    Private Sub lblCompareLux_Click(sender As Object, e As EventArgs) Handles lblCompareLux.Click
        If sender.text = ">" Then
            sender.text = "<"
        Else
            sender.text = ">"
        End If
    End Sub

    ''' <summary>
    ''' Same two-way toggle, applied to pressure.
    ''' </summary>
    Private Sub lblComparePa_Click(sender As Object, e As EventArgs) Handles lblComparePa.Click
        If sender.text = ">" Then
            sender.text = "<"
        Else
            sender.text = ">"
        End If
    End Sub
End Class
