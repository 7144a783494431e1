<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmFunctionKeySetting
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
        Me.lblWakeUp = New System.Windows.Forms.Label()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.lblOK = New System.Windows.Forms.Button()
        Me.lblCancel = New System.Windows.Forms.Button()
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
        Me.Label1.Size = New System.Drawing.Size(420, 44)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Function Key"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWakeUp
        '
        Me.lblWakeUp.AutoSize = True
        Me.lblWakeUp.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblWakeUp.ForeColor = System.Drawing.Color.White
        Me.lblWakeUp.Location = New System.Drawing.Point(20, 66)
        Me.lblWakeUp.Name = "lblWakeUp"
        Me.lblWakeUp.Size = New System.Drawing.Size(96, 26)
        Me.lblWakeUp.TabIndex = 11
        Me.lblWakeUp.Text = "Wake Up"
        '
        'txtType
        '
        Me.txtType.Font = New System.Drawing.Font("微軟正黑體", 15.75!)
        Me.txtType.Location = New System.Drawing.Point(140, 62)
        Me.txtType.Name = "txtType"
        Me.txtType.ReadOnly = True
        Me.txtType.ShortcutsEnabled = False
        Me.txtType.Size = New System.Drawing.Size(260, 35)
        Me.txtType.TabIndex = 0
        Me.txtType.Text = "Key"
        '
        'lblOK
        '
        Me.lblOK.BackColor = System.Drawing.Color.DarkGray
        Me.lblOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.lblOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblOK.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblOK.ForeColor = System.Drawing.Color.Black
        Me.lblOK.Location = New System.Drawing.Point(290, 120)
        Me.lblOK.Name = "lblOK"
        Me.lblOK.Size = New System.Drawing.Size(110, 32)
        Me.lblOK.TabIndex = 1
        Me.lblOK.Text = "OK"
        Me.lblOK.UseVisualStyleBackColor = False
        '
        'lblCancel
        '
        Me.lblCancel.BackColor = System.Drawing.Color.DarkGray
        Me.lblCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.lblCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCancel.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblCancel.ForeColor = System.Drawing.Color.Black
        Me.lblCancel.Location = New System.Drawing.Point(162, 120)
        Me.lblCancel.Name = "lblCancel"
        Me.lblCancel.Size = New System.Drawing.Size(110, 32)
        Me.lblCancel.TabIndex = 2
        Me.lblCancel.Text = "Cancel"
        Me.lblCancel.UseVisualStyleBackColor = False
        '
        'fmFunctionKeySetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(420, 170)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.lblWakeUp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblOK)
        Me.Controls.Add(Me.lblCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fmFunctionKeySetting"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fmFunctionKeySetting"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents lblWakeUp As Label
    Friend WithEvents txtType As TextBox
    Friend WithEvents lblOK As Button
    Friend WithEvents lblCancel As Button
End Class
