''' <summary>
''' Password keypad: the digit keys add to txtPW, lbl_10 takes back the last character, OK returns
''' DialogResult.OK and the typed text is read from PW. The box is emptied each time the keypad is
''' shown, because one instance (fmPW) serves every prompt.
''' </summary>
Public Class fmPWKeyboard

    Public ReadOnly Property PW() As String
        Get
            Return txtPW.Text
        End Get
    End Property

    Private Sub fmPWKeyboard_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            txtPW.Text = ""
            txtPW.Focus()
        End If
    End Sub

    Private Sub lbl_1_Click(sender As Object, e As EventArgs) Handles lbl_0.Click, lbl_1.Click, lbl_2.Click, lbl_3.Click, lbl_4.Click, lbl_5.Click, lbl_6.Click, lbl_7.Click, lbl_8.Click, lbl_9.Click
        If ClickSound = "1" Then
            PlayBackgroundSoundFile(wave1)
        End If
        txtPW.Text += sender.Tag
    End Sub

    Private Sub lbl_10_Click(sender As Object, e As EventArgs) Handles lbl_10.Click
        If txtPW.Text.Length > 0 Then txtPW.Text = txtPW.Text.Substring(0, txtPW.Text.Length - 1)
    End Sub
End Class
