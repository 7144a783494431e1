<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmSpeechSettingEn
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblOK = New System.Windows.Forms.Button()
        Me.lblCancel = New System.Windows.Forms.Button()
        Me.lblWakeUp = New System.Windows.Forms.Label()
        Me.txtMachineName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMachineResponse = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCancel = New System.Windows.Forms.TextBox()
        Me.ckIsSRConfirm = New System.Windows.Forms.CheckBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTimeout = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtConfirmCmd = New System.Windows.Forms.TextBox()
        Me.txtCancelCmd = New System.Windows.Forms.TextBox()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(534, 44)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Speech Recognition Setting"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOK
        '
        Me.lblOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOK.BackColor = System.Drawing.Color.DarkGray
        Me.lblOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblOK.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblOK.ForeColor = System.Drawing.Color.Black
        Me.lblOK.Location = New System.Drawing.Point(404, 427)
        Me.lblOK.Name = "lblOK"
        Me.lblOK.Size = New System.Drawing.Size(110, 32)
        Me.lblOK.TabIndex = 38
        Me.lblOK.Text = "Save"
        Me.lblOK.UseVisualStyleBackColor = False
        '
        'lblCancel
        '
        Me.lblCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCancel.BackColor = System.Drawing.Color.DarkGray
        Me.lblCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCancel.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblCancel.ForeColor = System.Drawing.Color.Black
        Me.lblCancel.Location = New System.Drawing.Point(276, 427)
        Me.lblCancel.Name = "lblCancel"
        Me.lblCancel.Size = New System.Drawing.Size(110, 32)
        Me.lblCancel.TabIndex = 37
        Me.lblCancel.Text = "Close"
        Me.lblCancel.UseVisualStyleBackColor = False
        '
        'lblWakeUp
        '
        Me.lblWakeUp.AutoSize = True
        Me.lblWakeUp.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblWakeUp.ForeColor = System.Drawing.Color.White
        Me.lblWakeUp.Location = New System.Drawing.Point(29, 66)
        Me.lblWakeUp.Name = "lblWakeUp"
        Me.lblWakeUp.Size = New System.Drawing.Size(137, 26)
        Me.lblWakeUp.TabIndex = 40
        Me.lblWakeUp.Text = "My name is :"
        '
        'txtMachineName
        '
        Me.txtMachineName.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txtMachineName.Location = New System.Drawing.Point(172, 60)
        Me.txtMachineName.Name = "txtMachineName"
        Me.txtMachineName.Size = New System.Drawing.Size(342, 39)
        Me.txtMachineName.TabIndex = 41
        Me.txtMachineName.Text = "House Keeper"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(29, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(313, 26)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "When you call me, I'll answer :"
        '
        'txtMachineResponse
        '
        Me.txtMachineResponse.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txtMachineResponse.Location = New System.Drawing.Point(362, 117)
        Me.txtMachineResponse.Name = "txtMachineResponse"
        Me.txtMachineResponse.Size = New System.Drawing.Size(152, 39)
        Me.txtMachineResponse.TabIndex = 41
        Me.txtMachineResponse.Text = "Yes Sir"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(29, 179)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(233, 26)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "I'll quit when you say :"
        '
        'txtCancel
        '
        Me.txtCancel.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txtCancel.Location = New System.Drawing.Point(304, 173)
        Me.txtCancel.Name = "txtCancel"
        Me.txtCancel.Size = New System.Drawing.Size(210, 39)
        Me.txtCancel.TabIndex = 41
        Me.txtCancel.Text = "Bye Bye"
        '
        'ckIsSRConfirm
        '
        Me.ckIsSRConfirm.AutoSize = True
        Me.ckIsSRConfirm.Location = New System.Drawing.Point(34, 236)
        Me.ckIsSRConfirm.Name = "ckIsSRConfirm"
        Me.ckIsSRConfirm.Size = New System.Drawing.Size(317, 30)
        Me.ckIsSRConfirm.TabIndex = 42
        Me.ckIsSRConfirm.Text = "Check to confirm Command"
        Me.ckIsSRConfirm.UseVisualStyleBackColor = True
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(34, 380)
        Me.TrackBar1.Maximum = 60
        Me.TrackBar1.Minimum = 5
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(181, 45)
        Me.TrackBar1.SmallChange = 5
        Me.TrackBar1.TabIndex = 43
        Me.TrackBar1.TickFrequency = 5
        Me.TrackBar1.Value = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(277, 377)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 26)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Sleep Mode"
        '
        'lblTimeout
        '
        Me.lblTimeout.AutoSize = True
        Me.lblTimeout.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblTimeout.ForeColor = System.Drawing.Color.White
        Me.lblTimeout.Location = New System.Drawing.Point(221, 380)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(25, 26)
        Me.lblTimeout.TabIndex = 40
        Me.lblTimeout.Text = "5"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(81, 283)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(217, 26)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Confirm Command :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(101, 328)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(197, 26)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "Cancel Command:"
        '
        'txtConfirmCmd
        '
        Me.txtConfirmCmd.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txtConfirmCmd.Location = New System.Drawing.Point(304, 277)
        Me.txtConfirmCmd.Name = "txtConfirmCmd"
        Me.txtConfirmCmd.Size = New System.Drawing.Size(210, 39)
        Me.txtConfirmCmd.TabIndex = 41
        Me.txtConfirmCmd.Text = "Do it"
        '
        'txtCancelCmd
        '
        Me.txtCancelCmd.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txtCancelCmd.Location = New System.Drawing.Point(304, 322)
        Me.txtCancelCmd.Name = "txtCancelCmd"
        Me.txtCancelCmd.Size = New System.Drawing.Size(210, 39)
        Me.txtCancelCmd.TabIndex = 41
        Me.txtCancelCmd.Text = "Cancel"
        '
        'fmSpeechSettingEn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(534, 471)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.ckIsSRConfirm)
        Me.Controls.Add(Me.txtCancelCmd)
        Me.Controls.Add(Me.txtConfirmCmd)
        Me.Controls.Add(Me.txtCancel)
        Me.Controls.Add(Me.txtMachineResponse)
        Me.Controls.Add(Me.lblTimeout)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMachineName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblWakeUp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblOK)
        Me.Controls.Add(Me.lblCancel)
        Me.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fmSpeechSettingEn"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "fmZWaveTypeSel"
        Me.TopMost = True
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents lblOK As Button
    Friend WithEvents lblCancel As Button
    Friend WithEvents lblWakeUp As Label
    Friend WithEvents txtMachineName As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtMachineResponse As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtCancel As TextBox
    Friend WithEvents ckIsSRConfirm As CheckBox
    Friend WithEvents TrackBar1 As TrackBar
    Friend WithEvents Label5 As Label
    Friend WithEvents lblTimeout As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtConfirmCmd As TextBox
    Friend WithEvents txtCancelCmd As TextBox
End Class
