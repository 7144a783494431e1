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


End Class
