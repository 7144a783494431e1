''' <summary>
''' Lets the user edit the speech-recognition phrases, the confirmation option and the timeout, and
''' stores them under the current user's registry Setting key. On load it calls ReadTTSSetting for
''' the current language and copies the shared SR_ values into the controls. OK writes the text
''' boxes under value names ending in _En when MyLangSetting is "ENG" and in _Ch otherwise, then
''' reads the settings back and closes with OK. Cancel closes without writing anything. Dragging
''' Label1 with the left button moves the form.
''' </summary>
Public Class fmSpeechSettingEn
    ''' <summary>
    ''' Pointer position inside Label1 at the left-button press, which MouseMove uses as the anchor
    ''' for each move.
    ''' </summary>
    Dim fmMove_X As Int32
    Dim fmMove_Y As Int32

    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            fmMove_X = e.X
            fmMove_Y = e.Y
        End If
    End Sub

    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        Try
            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                ' e.X is relative to Label1, which moves with the form, so the difference is how
                ' far the pointer moved since the last event. For example, a press at X=10 and a
                ' move to X=25 shift the form 15 pixels right, which puts the pointer back at X=10
                ' within the label.
                Me.Left = Me.Left + (e.X - fmMove_X)
                Me.Top = Me.Top + (e.Y - fmMove_Y)
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub


    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles lblOK.Click
        SaveTTSSetting()
        ' Reading the settings right after saving refreshes the shared SR_ values from what was
        ' just written, so the rest of the program uses the new values.
        ReadTTSSetting(MyLangSetting)
        DialogResult = DialogResult.OK
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles lblCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Sub SaveTTSSetting()
        If MyLangSetting = "ENG" Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_MachineName_En", txtMachineName.Text, Microsoft.Win32.RegistryValueKind.String)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_MachineResponse_En", txtMachineResponse.Text, Microsoft.Win32.RegistryValueKind.String)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_Cancel_En", txtCancel.Text, Microsoft.Win32.RegistryValueKind.String)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_ConfirmCmd_En", txtConfirmCmd.Text, Microsoft.Win32.RegistryValueKind.String)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_CancelCmd_En", txtCancelCmd.Text, Microsoft.Win32.RegistryValueKind.String)
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_MachineName_Ch", txtMachineName.Text, Microsoft.Win32.RegistryValueKind.String)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_MachineResponse_Ch", txtMachineResponse.Text, Microsoft.Win32.RegistryValueKind.String)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_Cancel_Ch", txtCancel.Text, Microsoft.Win32.RegistryValueKind.String)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_ConfirmCmd_Ch", txtConfirmCmd.Text, Microsoft.Win32.RegistryValueKind.String)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_CancelCmd_Ch", txtCancelCmd.Text, Microsoft.Win32.RegistryValueKind.String)
        End If
        ' These two values have no language suffix, so both languages share them. The timeout is
        ' taken from the label text, which the Scroll handler keeps equal to the track bar.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_IsConfirm", ckIsSRConfirm.Checked.ToString, Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_Timeout", lblTimeout.Text, Microsoft.Win32.RegistryValueKind.String)

    End Sub

    Private Sub fmSpeechSettingEn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ReadTTSSetting(MyLangSetting)
        txtCancel.Text = SR_Cancel
        txtMachineName.Text = SR_MachineName
        txtMachineResponse.Text = SR_MachineResponse
        txtCancelCmd.Text = SR_CancelCmd
        txtConfirmCmd.Text = SR_ConfirmCmd
        ckIsSRConfirm.Checked = SR_IsConfirm
        ' A timeout below 1 or above the track bar maximum would make setting TrackBar1.Value
        ' throw. Such a value is reset to 20 and written back so the next load finds a valid one.
        If SR_Timeout < 1 Or SR_Timeout > TrackBar1.Maximum Then
            SR_Timeout = 20
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_Timeout", SR_Timeout.ToString, Microsoft.Win32.RegistryValueKind.String)
        End If
        lblTimeout.Text = SR_Timeout
        TrackBar1.Value = SR_Timeout

    End Sub

    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        ' Keeps the label in step with the track bar, because SaveTTSSetting stores the label
        ' text.
        lblTimeout.Text = TrackBar1.Value.ToString
    End Sub
End Class
