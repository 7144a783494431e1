Public Class fmPSNInputbox

    ''' <summary>
    ''' The four boxes take digits only. A box that reaches its six digits moves the focus on to
    ''' the next one.
    ''' </summary>
    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub TextBox_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged
        If sender.Focused AndAlso sender.Text.Length = 6 Then Me.SelectNextControl(sender, True, True, False, False)
    End Sub

    Private Sub TextBox_Enter(sender As Object, e As EventArgs) Handles TextBox1.Enter, TextBox2.Enter, TextBox3.Enter, TextBox4.Enter
        sender.SelectAll()
    End Sub
End Class
