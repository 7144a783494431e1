''' <summary>
''' Names a Z-Wave controller: the caller sets HomeIDHexString (shown on the dialog) and the
''' current name in txtName; OK returns DialogResult.OK with the new name in txtName.
''' </summary>
Public Class AskHomeIDName

    Public Property HomeIDHexString As String
        Get
            Return lblHomeID.Text
        End Get
        Set(value As String)
            lblHomeID.Text = value
        End Set
    End Property

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
