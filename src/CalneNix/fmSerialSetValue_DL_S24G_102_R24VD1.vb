''' <summary>
''' Provides a small dialog that the user can drag by Label1 and close with OK (Button4) or Cancel
''' (Button1) through DialogResult. The rest of the form's behaviour is not set up in its code,
''' since the Load handler is empty.
''' </summary>
Public Class fmSerialSetValue_DL_S24G_102_R24VD1
    ''' <summary>
    ''' Cursor offset inside Label1, recorded on a left press.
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
                ' Each move shifts the form by how far the cursor has travelled from that offset.
                Me.Left = Me.Left + e.X - fmMove_X
                Me.Top = Me.Top + e.Y - fmMove_Y
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Setting DialogResult on a dialog opened with ShowDialog closes it and returns this value
        ' to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub fmSerialSetValue_DL_S24G_102_R24VD1_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    Private Sub Label2_MouseUp(sender As Object, e As MouseEventArgs)
        ' The Sub has no Handles clause, so it runs only if it is attached to an event by other
        ' means.
        LeaveMouse = True
    End Sub
End Class
