''' <summary>
''' Provides a small dialog for entering a CO value in nudCO, limited on load to 0 through 20000
''' with one decimal place and a step of 1. Holding the left button on Label2 or Label3 steps the
''' value up or down repeatedly and wraps it at either limit, until the matching MouseUp sets
''' LeaveMouse. Clicking lblCompareCO flips its sign between "&gt;" and "&lt;". Dragging Label1
''' moves the form, and the two buttons close it by setting DialogResult.
''' </summary>
Public Class fmSerialSetCOValue_CJ_200B_CO
    ''' <summary>
    ''' Cursor position inside Label1 at the moment of a left press, used as the drag anchor.
    ''' </summary>
    Dim fmMove_X, fmMove_Y As Integer
    Dim LeaveMouse As Boolean
    Private Sub Label1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            fmMove_X = e.X
            fmMove_Y = e.Y
        End If
    End Sub
    Private Sub Label1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                Me.Left = Me.Left + e.X - fmMove_X
                ' The form moves by the cursor's offset from the anchor, so the grabbed point
                ' stays under the pointer.
                Me.Top = Me.Top + e.Y - fmMove_Y
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub fmSerialSetCOValue_CJ_200B_CO_Load(sender As Object, e As EventArgs) Handles Me.Load
        nudCO.Minimum = 0
        nudCO.Maximum = 20000
        nudCO.DecimalPlaces = 1
        nudCO.Increment = 1
    End Sub

    Private Sub Label2_MouseDown_1(sender As Object, e As MouseEventArgs) Handles Label3.MouseDown, Label2.MouseDown
        On Error Resume Next
        LeaveMouse = False
        ' The wait per step starts at 20 plus 350, then 20 plus 300, and so on, so holding longer
        ' speeds up the repeat.
        Dim ix As Integer = 300 + 100
        Do
            ' The loop ends only once LeaveMouse turns True, which the MouseUp handler sets.
            If LeaveMouse = True Then Exit Do
            ix = ix - 50
            Delay(20)
            Delay(ix)
            If sender.text.ToString.Contains("+") Then
                '加數值
                If nudCO.Value + 1 > nudCO.Maximum Then
                    nudCO.Value = nudCO.Minimum
                Else
                    nudCO.Value += 1
                End If
            Else
                '減數值
                If nudCO.Value - 1 < nudCO.Minimum Then
                    nudCO.Value = nudCO.Maximum
                Else
                    nudCO.Value -= 1
                End If
            End If
        Loop
    End Sub

    Private Sub Label2_MouseUp(sender As Object, e As MouseEventArgs) Handles Label3.MouseUp, Label2.MouseUp
        LeaveMouse = True
    End Sub

    Private Sub lblCompareTemp_Click(sender As Object, e As EventArgs) Handles lblCompareCO.Click
        ' Any text other than ">" becomes ">".
        If sender.text = ">" Then
            sender.text = "<"
        Else
            sender.text = ">"
        End If
    End Sub
End Class
