''' <summary>
''' Dialog answered through DialogResult: Button4 confirms with OK, and Button1 cancels.
''' </summary>
Public Class fmSerialSetDimmVisible

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Setting DialogResult closes a form that was opened with ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
