<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmSpeechSetting
    Inherits fmSpeechSettingEn

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Text = "語音辨識設定"
        '
        'lblOK
        '
        Me.lblOK.Location = New System.Drawing.Point(404, 423)
        Me.lblOK.Size = New System.Drawing.Size(110, 36)
        Me.lblOK.Text = "儲存"
        '
        'lblCancel
        '
        Me.lblCancel.Location = New System.Drawing.Point(276, 423)
        Me.lblCancel.Size = New System.Drawing.Size(110, 36)
        Me.lblCancel.Text = "關閉"
        '
        'lblWakeUp
        '
        Me.lblWakeUp.Text = "我的名字 :"
        '
        'txtMachineName
        '
        Me.txtMachineName.Text = "小管家"
        '
        'Label2
        '
        Me.Label2.Text = "呼叫我時,我會回答 :"
        '
        'txtMachineResponse
        '
        Me.txtMachineResponse.Text = "是的主人"
        '
        'Label3
        '
        Me.Label3.Text = "聽到這句話我就離開 :"
        '
        'txtCancel
        '
        Me.txtCancel.Text = "再見"
        '
        'ckIsSRConfirm
        '
        Me.ckIsSRConfirm.Text = "執行命令前先確認"
        '
        'Label5
        '
        Me.Label5.Text = "休眠"
        '
        'Label6
        '
        Me.Label6.Text = "確認命令 :"
        '
        'Label7
        '
        Me.Label7.Text = "取消命令 :"
        '
        'txtConfirmCmd
        '
        Me.txtConfirmCmd.Text = "請執行"
        '
        'txtCancelCmd
        '
        Me.txtCancelCmd.Text = "取消"
        '
        'fmSpeechSetting
        '
        Me.Name = "fmSpeechSetting"
        Me.Text = "fmSpeechSetting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
