''' <summary>
''' Dialog that shows a caller-supplied description and product serial number, then reports the
''' user's OK or Cancel choice through DialogResult and closes.
''' </summary>
Public Class AskUpgrade
    Private Sub AskUpgrade_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MyFormLanguage()

    End Sub


    Public Sub SetDescription(ByVal desc As String)
        MaterialLabel1.Text = desc
    End Sub

    Public Sub SetProductSN(ByVal sn As String)
        MaterialSingleLineTextField1.Text = sn
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' The caller reads this value as the dialog's result, so it is set before Close.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
End Class
