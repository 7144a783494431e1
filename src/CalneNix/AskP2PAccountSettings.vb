''' <summary>
''' Dialog that loads the serial and home name from the current user's registry, offers registration
''' when the serial is unset, and shows a QR code built from name and serial. Each edit of the name
''' redraws the code. OK stores the name and sets pptID, while Cancel saves nothing.
''' </summary>
Public Class AskP2PAccountSettings

    Private Sub AskP2PAccountSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Module_Language.MyFormLanguage()
        ProductSN = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", VendorName & "SN", "")
        HomeName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "HomeName", VendorName)

        ' A serial of only zeros and dashes, such as "0000-0000", reduces to "" and counts as
        ' unregistered.
        If ProductSN.Replace("0", "").Replace("-", "") = "" Then
            btnGoToReg.Visible = True
        Else
            btnGoToReg.Visible = False
        End If
        If HomeName = Nothing Then
            HomeName = VendorName
        End If
        txtName.Text = HomeName
    End Sub

    Private Sub btnGoToReg_Click(sender As Object, e As EventArgs) Handles btnGoToReg.Click
        KEYSN.ShowDialog(Me)
    End Sub

    Private Sub MaterialSingleLineTextField1_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        Try
            Dim qrGenerator = New QRCoder.QRCodeGenerator()
            ' Payload is name, colon, serial, encrypted before encoding.
            Dim qrCodeData = qrGenerator.CreateQrCode(AesCrypto.AesEncrypt(txtName.Text & ":" & ProductSN, Nothing, Nothing), Global.QRCoder.QRCodeGenerator.ECCLevel.Q)
            Dim qrCoder = New QRCoder.QRCode(qrCodeData)
            Dim qrCodeImage = qrCoder.GetGraphic(20)
            qrCoder.Dispose() : qrCodeData.Dispose() : qrGenerator.Dispose()
            ' Disposing only after the swap keeps the picture box from holding a disposed bitmap.
            Dim oldImage = PictureBox1.Image
            PictureBox1.Image = qrCodeImage
            If oldImage IsNot Nothing Then oldImage.Dispose()
            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        Catch ex As Exception
            ' On failure the previous image stays.
            debugAP(ex)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        pptID = ProductSN
        HomeName = txtName.Text
        ' Writes the same key and value that loading reads.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "HomeName", HomeName)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
