<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fmChangePW
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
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

    '注意事項: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblOldPassword = New System.Windows.Forms.Label()
        Me.lblNewPassword = New System.Windows.Forms.Label()
        Me.lblConfirmPassword = New System.Windows.Forms.Label()
        Me.txtOldPW = New System.Windows.Forms.TextBox()
        Me.txtNewPW = New System.Windows.Forms.TextBox()
        Me.txtConfirmPW = New System.Windows.Forms.TextBox()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.lbl_9 = New System.Windows.Forms.Label()
        Me.lbl_0 = New System.Windows.Forms.Label()
        Me.lbl_10 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Black
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(477, 34)
        Me.lblTitle.TabIndex = 39
        Me.lblTitle.Text = "Change Password"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.DarkGray
        Me.btnOK.Font = New System.Drawing.Font("微軟正黑體", 14.25!)
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(379, 100)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(86, 54)
        Me.btnOK.TabIndex = 38
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.DarkGray
        Me.btnCancel.Font = New System.Drawing.Font("微軟正黑體", 14.25!)
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(379, 60)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 34)
        Me.btnCancel.TabIndex = 37
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'lblOldPassword
        '
        Me.lblOldPassword.AutoSize = True
        Me.lblOldPassword.Font = New System.Drawing.Font("微軟正黑體", 12.0!)
        Me.lblOldPassword.ForeColor = System.Drawing.Color.White
        Me.lblOldPassword.Location = New System.Drawing.Point(22, 63)
        Me.lblOldPassword.Name = "lblOldPassword"
        Me.lblOldPassword.Size = New System.Drawing.Size(111, 20)
        Me.lblOldPassword.TabIndex = 40
        Me.lblOldPassword.Text = "Old Password"
        '
        'lblNewPassword
        '
        Me.lblNewPassword.AutoSize = True
        Me.lblNewPassword.Font = New System.Drawing.Font("微軟正黑體", 12.0!)
        Me.lblNewPassword.ForeColor = System.Drawing.Color.White
        Me.lblNewPassword.Location = New System.Drawing.Point(22, 96)
        Me.lblNewPassword.Name = "lblNewPassword"
        Me.lblNewPassword.Size = New System.Drawing.Size(118, 20)
        Me.lblNewPassword.TabIndex = 40
        Me.lblNewPassword.Text = "New Password"
        '
        'lblConfirmPassword
        '
        Me.lblConfirmPassword.AutoSize = True
        Me.lblConfirmPassword.Font = New System.Drawing.Font("微軟正黑體", 12.0!)
        Me.lblConfirmPassword.ForeColor = System.Drawing.Color.White
        Me.lblConfirmPassword.Location = New System.Drawing.Point(22, 128)
        Me.lblConfirmPassword.Name = "lblConfirmPassword"
        Me.lblConfirmPassword.Size = New System.Drawing.Size(145, 20)
        Me.lblConfirmPassword.TabIndex = 40
        Me.lblConfirmPassword.Text = "Confirm Password"
        '
        'txtOldPW
        '
        Me.txtOldPW.Font = New System.Drawing.Font("微軟正黑體", 12.0!)
        Me.txtOldPW.Location = New System.Drawing.Point(176, 60)
        Me.txtOldPW.Name = "txtOldPW"
        Me.txtOldPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOldPW.Size = New System.Drawing.Size(197, 29)
        Me.txtOldPW.TabIndex = 41
        '
        'txtNewPW
        '
        Me.txtNewPW.Font = New System.Drawing.Font("微軟正黑體", 12.0!)
        Me.txtNewPW.Location = New System.Drawing.Point(176, 93)
        Me.txtNewPW.Name = "txtNewPW"
        Me.txtNewPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPW.Size = New System.Drawing.Size(197, 29)
        Me.txtNewPW.TabIndex = 41
        '
        'txtConfirmPW
        '
        Me.txtConfirmPW.Font = New System.Drawing.Font("微軟正黑體", 12.0!)
        Me.txtConfirmPW.Location = New System.Drawing.Point(176, 125)
        Me.txtConfirmPW.Name = "txtConfirmPW"
        Me.txtConfirmPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPW.Size = New System.Drawing.Size(197, 29)
        Me.txtConfirmPW.TabIndex = 41
        '
        'lbl_1
        '
        Me.lbl_1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_1.Font = New System.Drawing.Font("微軟正黑體", 16.0!)
        Me.lbl_1.ForeColor = System.Drawing.Color.White
        Me.lbl_1.Location = New System.Drawing.Point(64, 165)
        Me.lbl_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(39, 47)
        Me.lbl_1.TabIndex = 45
        Me.lbl_1.Tag = "1"
        Me.lbl_1.Text = "1"
        Me.lbl_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_2
        '
        Me.lbl_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_2.Font = New System.Drawing.Font("微軟正黑體", 16.0!)
        Me.lbl_2.ForeColor = System.Drawing.Color.White
        Me.lbl_2.Location = New System.Drawing.Point(103, 165)
        Me.lbl_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(39, 47)
        Me.lbl_2.TabIndex = 46
        Me.lbl_2.Tag = "2"
        Me.lbl_2.Text = "2"
        Me.lbl_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_3
        '
        Me.lbl_3.BackColor = System.Drawing.Color.Transparent
        Me.lbl_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_3.Font = New System.Drawing.Font("微軟正黑體", 16.0!)
        Me.lbl_3.ForeColor = System.Drawing.Color.White
        Me.lbl_3.Location = New System.Drawing.Point(142, 165)
        Me.lbl_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(39, 47)
        Me.lbl_3.TabIndex = 47
        Me.lbl_3.Tag = "3"
        Me.lbl_3.Text = "3"
        Me.lbl_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_4
        '
        Me.lbl_4.BackColor = System.Drawing.Color.Transparent
        Me.lbl_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_4.Font = New System.Drawing.Font("微軟正黑體", 16.0!)
        Me.lbl_4.ForeColor = System.Drawing.Color.White
        Me.lbl_4.Location = New System.Drawing.Point(181, 165)
        Me.lbl_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(39, 47)
        Me.lbl_4.TabIndex = 48
        Me.lbl_4.Tag = "4"
        Me.lbl_4.Text = "4"
        Me.lbl_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_5
        '
        Me.lbl_5.BackColor = System.Drawing.Color.Transparent
        Me.lbl_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_5.Font = New System.Drawing.Font("微軟正黑體", 16.0!)
        Me.lbl_5.ForeColor = System.Drawing.Color.White
        Me.lbl_5.Location = New System.Drawing.Point(220, 165)
        Me.lbl_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Size = New System.Drawing.Size(39, 47)
        Me.lbl_5.TabIndex = 49
        Me.lbl_5.Tag = "5"
        Me.lbl_5.Text = "5"
        Me.lbl_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_6
        '
        Me.lbl_6.BackColor = System.Drawing.Color.Transparent
        Me.lbl_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_6.Font = New System.Drawing.Font("微軟正黑體", 16.0!)
        Me.lbl_6.ForeColor = System.Drawing.Color.White
        Me.lbl_6.Location = New System.Drawing.Point(259, 165)
        Me.lbl_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Size = New System.Drawing.Size(39, 47)
        Me.lbl_6.TabIndex = 52
        Me.lbl_6.Tag = "6"
        Me.lbl_6.Text = "6"
        Me.lbl_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_8
        '
        Me.lbl_8.BackColor = System.Drawing.Color.Transparent
        Me.lbl_8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_8.Font = New System.Drawing.Font("微軟正黑體", 16.0!)
        Me.lbl_8.ForeColor = System.Drawing.Color.White
        Me.lbl_8.Location = New System.Drawing.Point(337, 165)
        Me.lbl_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Size = New System.Drawing.Size(39, 47)
        Me.lbl_8.TabIndex = 51
        Me.lbl_8.Tag = "8"
        Me.lbl_8.Text = "8"
        Me.lbl_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_7
        '
        Me.lbl_7.BackColor = System.Drawing.Color.Transparent
        Me.lbl_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_7.Font = New System.Drawing.Font("微軟正黑體", 16.0!)
        Me.lbl_7.ForeColor = System.Drawing.Color.White
        Me.lbl_7.Location = New System.Drawing.Point(298, 165)
        Me.lbl_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Size = New System.Drawing.Size(39, 47)
        Me.lbl_7.TabIndex = 50
        Me.lbl_7.Tag = "7"
        Me.lbl_7.Text = "7"
        Me.lbl_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_9
        '
        Me.lbl_9.BackColor = System.Drawing.Color.Transparent
        Me.lbl_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_9.Font = New System.Drawing.Font("微軟正黑體", 16.0!)
        Me.lbl_9.ForeColor = System.Drawing.Color.White
        Me.lbl_9.Location = New System.Drawing.Point(376, 165)
        Me.lbl_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Size = New System.Drawing.Size(39, 47)
        Me.lbl_9.TabIndex = 53
        Me.lbl_9.Tag = "9"
        Me.lbl_9.Text = "9"
        Me.lbl_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_0
        '
        Me.lbl_0.BackColor = System.Drawing.Color.Transparent
        Me.lbl_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_0.Font = New System.Drawing.Font("微軟正黑體", 16.0!)
        Me.lbl_0.ForeColor = System.Drawing.Color.White
        Me.lbl_0.Location = New System.Drawing.Point(25, 165)
        Me.lbl_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_0.Name = "lbl_0"
        Me.lbl_0.Size = New System.Drawing.Size(39, 47)
        Me.lbl_0.TabIndex = 54
        Me.lbl_0.Tag = "0"
        Me.lbl_0.Text = "0"
        Me.lbl_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_10
        '
        Me.lbl_10.BackColor = System.Drawing.Color.Transparent
        Me.lbl_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_10.Font = New System.Drawing.Font("微軟正黑體", 16.0!)
        Me.lbl_10.ForeColor = System.Drawing.Color.White
        Me.lbl_10.Location = New System.Drawing.Point(423, 165)
        Me.lbl_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Size = New System.Drawing.Size(39, 47)
        Me.lbl_10.TabIndex = 55
        Me.lbl_10.Tag = "bk"
        Me.lbl_10.Text = "C"
        Me.lbl_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fmChangePW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(477, 231)
        Me.Controls.Add(Me.lbl_10)
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.lbl_5)
        Me.Controls.Add(Me.lbl_6)
        Me.Controls.Add(Me.lbl_8)
        Me.Controls.Add(Me.lbl_7)
        Me.Controls.Add(Me.lbl_9)
        Me.Controls.Add(Me.lbl_0)
        Me.Controls.Add(Me.txtConfirmPW)
        Me.Controls.Add(Me.txtNewPW)
        Me.Controls.Add(Me.txtOldPW)
        Me.Controls.Add(Me.lblConfirmPassword)
        Me.Controls.Add(Me.lblNewPassword)
        Me.Controls.Add(Me.lblOldPassword)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fmChangePW"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fmZWaveTypeSel"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents lblOldPassword As Label
    Friend WithEvents lblNewPassword As Label
    Friend WithEvents lblConfirmPassword As Label
    Friend WithEvents txtOldPW As TextBox
    Friend WithEvents txtNewPW As TextBox
    Friend WithEvents txtConfirmPW As TextBox
    Friend WithEvents lbl_1 As Label
    Friend WithEvents lbl_2 As Label
    Friend WithEvents lbl_3 As Label
    Friend WithEvents lbl_4 As Label
    Friend WithEvents lbl_5 As Label
    Friend WithEvents lbl_6 As Label
    Friend WithEvents lbl_8 As Label
    Friend WithEvents lbl_7 As Label
    Friend WithEvents lbl_9 As Label
    Friend WithEvents lbl_0 As Label
    Friend WithEvents lbl_10 As Label
End Class
