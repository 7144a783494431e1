Public Class fmDebug
    ''' <summary>
    ''' UpdateSourceText copies this box's text into the visible TextBox1.
    ''' </summary>
    Public sourceText As New TextBox

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        UpdateSourceText()
    End Sub

    Private Sub UpdateSourceText()
        TextBox1.Text = sourceText.Text
    End Sub

    ''' <summary>fmLivingDebug lives as long as the program and keeps being filled: the user's close only hides it.</summary>
    Private Sub fmDebug_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Hide()
    End Sub


End Class
