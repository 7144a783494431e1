''' <summary>
''' A password-change dialog: the caller sets AdvPW before showing it and reads NewPW after a
''' DialogResult of OK. The old entry must equal AdvPW exactly, and the new and confirmation entries
''' must match and not be blank. On-screen digit labels append their Tag to whichever of the three
''' text boxes has focus, and dragging the title label moves the form.
''' </summary>
Public Class fmChangePW
    Private _AdvPW As String = ""
    Public Property AdvPW() As String
        Get
            Return _AdvPW
        End Get
        Set(ByVal value As String)
            _AdvPW = value
        End Set
    End Property

    Private _NewPW As String = ""
    Public Property NewPW() As String
        Get
            Return _NewPW
        End Get
        Set(ByVal value As String)
            _NewPW = value
        End Set
    End Property


    ''' <summary>
    ''' Cursor offset inside the title label at left-button press; MouseMove shifts the form by the
    ''' change, so the grab point stays under the cursor (press at X=10, move to X=15, Left grows by
    ''' 5).
    ''' </summary>
    Private fmMove_X As Integer
    Private fmMove_Y As Integer

    Private Sub Label1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblTitle.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            fmMove_X = e.X
            fmMove_Y = e.Y
        End If
    End Sub

    Private Sub Label1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblTitle.MouseMove
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                Me.Left += (e.X - fmMove_X)
                Me.Top += (e.Y - fmMove_Y)
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Trimming only the confirmation still rejects a whitespace-only new password, because new
        ' must equal confirmation. On failure DialogResult is left unchanged, so the dialog stays
        ' open for another try.
        If txtOldPW.Text = _AdvPW And txtNewPW.Text = txtConfirmPW.Text And txtConfirmPW.Text.Trim <> "" Then
            CustomMessageBox.cMessagebox.Show("Succeed", My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
            ' NewPW is set before DialogResult, which closes a modally shown form.
            _NewPW = txtConfirmPW.Text
            Me.DialogResult = DialogResult.OK
        Else
            CustomMessageBox.cMessagebox.Show("Failed", My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Error, "", "")
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub fmChangePW_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub lbl_1_Click(sender As Object, e As EventArgs) Handles lbl_8.Click, lbl_7.Click, lbl_6.Click, lbl_5.Click, lbl_4.Click, lbl_3.Click, lbl_2.Click, lbl_9.Click, lbl_1.Click, lbl_0.Click
        ' The sound setting is compared as the string "1".
        If ClickSound = "1" Then
            PlayBackgroundSoundFile(wave1)
        End If

        ' Focus is checked in order: confirmation, new, then old. If none of the three has focus,
        ' the click adds nothing.
        If txtConfirmPW.Focused Then
            txtConfirmPW.Text += sender.tag
        ElseIf txtNewPW.Focused Then
            txtNewPW.Text += sender.tag
        ElseIf txtOldPW.Focused Then
            txtOldPW.Text += sender.tag
        End If
    End Sub

    Private Sub lbl_10_Click(sender As Object, e As EventArgs) Handles lbl_10.Click
        ' Clears the whole focused box rather than removing one character.
        If txtConfirmPW.Focused Then
            txtConfirmPW.Text = ""
        ElseIf txtNewPW.Focused Then
            txtNewPW.Text = ""
        ElseIf txtOldPW.Focused Then
            txtOldPW.Text = ""
        End If
    End Sub
End Class
