<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmPWKeyboard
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtPW = New System.Windows.Forms.TextBox()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.lbl_9 = New System.Windows.Forms.Label()
        Me.lbl_10 = New System.Windows.Forms.Label()
        Me.lbl_0 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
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
        Me.lblTitle.Size = New System.Drawing.Size(252, 40)
        Me.lblTitle.TabIndex = 20
        Me.lblTitle.Text = "Password"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPW
        '
        Me.txtPW.Font = New System.Drawing.Font("微軟正黑體", 15.75!)
        Me.txtPW.Location = New System.Drawing.Point(16, 52)
        Me.txtPW.Name = "txtPW"
        Me.txtPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPW.Size = New System.Drawing.Size(220, 35)
        Me.txtPW.TabIndex = 0
        '
        'lbl_1
        '
        Me.lbl_1.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_1.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_1.ForeColor = System.Drawing.Color.White
        Me.lbl_1.Location = New System.Drawing.Point(16, 100)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(68, 48)
        Me.lbl_1.TabIndex = 21
        Me.lbl_1.Tag = "1"
        Me.lbl_1.Text = "1"
        Me.lbl_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_2
        '
        Me.lbl_2.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_2.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_2.ForeColor = System.Drawing.Color.White
        Me.lbl_2.Location = New System.Drawing.Point(92, 100)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(68, 48)
        Me.lbl_2.TabIndex = 22
        Me.lbl_2.Tag = "2"
        Me.lbl_2.Text = "2"
        Me.lbl_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_3
        '
        Me.lbl_3.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_3.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_3.ForeColor = System.Drawing.Color.White
        Me.lbl_3.Location = New System.Drawing.Point(168, 100)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(68, 48)
        Me.lbl_3.TabIndex = 23
        Me.lbl_3.Tag = "3"
        Me.lbl_3.Text = "3"
        Me.lbl_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_4
        '
        Me.lbl_4.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_4.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_4.ForeColor = System.Drawing.Color.White
        Me.lbl_4.Location = New System.Drawing.Point(16, 156)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(68, 48)
        Me.lbl_4.TabIndex = 24
        Me.lbl_4.Tag = "4"
        Me.lbl_4.Text = "4"
        Me.lbl_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_5
        '
        Me.lbl_5.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_5.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_5.ForeColor = System.Drawing.Color.White
        Me.lbl_5.Location = New System.Drawing.Point(92, 156)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Size = New System.Drawing.Size(68, 48)
        Me.lbl_5.TabIndex = 25
        Me.lbl_5.Tag = "5"
        Me.lbl_5.Text = "5"
        Me.lbl_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_6
        '
        Me.lbl_6.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_6.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_6.ForeColor = System.Drawing.Color.White
        Me.lbl_6.Location = New System.Drawing.Point(168, 156)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Size = New System.Drawing.Size(68, 48)
        Me.lbl_6.TabIndex = 26
        Me.lbl_6.Tag = "6"
        Me.lbl_6.Text = "6"
        Me.lbl_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_7
        '
        Me.lbl_7.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_7.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_7.ForeColor = System.Drawing.Color.White
        Me.lbl_7.Location = New System.Drawing.Point(16, 212)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Size = New System.Drawing.Size(68, 48)
        Me.lbl_7.TabIndex = 27
        Me.lbl_7.Tag = "7"
        Me.lbl_7.Text = "7"
        Me.lbl_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_8
        '
        Me.lbl_8.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_8.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_8.ForeColor = System.Drawing.Color.White
        Me.lbl_8.Location = New System.Drawing.Point(92, 212)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Size = New System.Drawing.Size(68, 48)
        Me.lbl_8.TabIndex = 28
        Me.lbl_8.Tag = "8"
        Me.lbl_8.Text = "8"
        Me.lbl_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_9
        '
        Me.lbl_9.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_9.ForeColor = System.Drawing.Color.White
        Me.lbl_9.Location = New System.Drawing.Point(168, 212)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Size = New System.Drawing.Size(68, 48)
        Me.lbl_9.TabIndex = 29
        Me.lbl_9.Tag = "9"
        Me.lbl_9.Text = "9"
        Me.lbl_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_10
        '
        Me.lbl_10.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_10.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_10.ForeColor = System.Drawing.Color.White
        Me.lbl_10.Location = New System.Drawing.Point(16, 268)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Size = New System.Drawing.Size(68, 48)
        Me.lbl_10.TabIndex = 30
        Me.lbl_10.Tag = "bk"
        Me.lbl_10.Text = "←"
        Me.lbl_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_0
        '
        Me.lbl_0.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_0.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_0.ForeColor = System.Drawing.Color.White
        Me.lbl_0.Location = New System.Drawing.Point(92, 268)
        Me.lbl_0.Name = "lbl_0"
        Me.lbl_0.Size = New System.Drawing.Size(68, 48)
        Me.lbl_0.TabIndex = 31
        Me.lbl_0.Tag = "0"
        Me.lbl_0.Text = "0"
        Me.lbl_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.DarkGray
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("微軟正黑體", 14.25!)
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(16, 332)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(106, 40)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.DarkGray
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("微軟正黑體", 14.25!)
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Location = New System.Drawing.Point(130, 332)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(106, 40)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'fmPWKeyboard
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.DimGray
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(252, 388)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lbl_0)
        Me.Controls.Add(Me.lbl_10)
        Me.Controls.Add(Me.lbl_9)
        Me.Controls.Add(Me.lbl_8)
        Me.Controls.Add(Me.lbl_7)
        Me.Controls.Add(Me.lbl_6)
        Me.Controls.Add(Me.lbl_5)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txtPW)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fmPWKeyboard"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fmPWKeyboard"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents txtPW As TextBox
    Friend WithEvents lbl_1 As Label
    Friend WithEvents lbl_2 As Label
    Friend WithEvents lbl_3 As Label
    Friend WithEvents lbl_4 As Label
    Friend WithEvents lbl_5 As Label
    Friend WithEvents lbl_6 As Label
    Friend WithEvents lbl_7 As Label
    Friend WithEvents lbl_8 As Label
    Friend WithEvents lbl_9 As Label
    Friend WithEvents lbl_10 As Label
    Friend WithEvents lbl_0 As Label
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
End Class
