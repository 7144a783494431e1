<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmSerialSetValue_DL_S24G_102_R24VD1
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
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cboRadarEnviornment = New System.Windows.Forms.ComboBox()
        Me.cboRadarEnviornmentSubMotion = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DimGray
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("微軟正黑體", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(568, 34)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Set Value"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Gainsboro
        Me.Button4.Font = New System.Drawing.Font("微軟正黑體", 14.25!)
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(380, 145)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(176, 35)
        Me.Button4.TabIndex = 38
        Me.Button4.Text = "OK"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.Font = New System.Drawing.Font("微軟正黑體", 14.25!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(11, 145)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(176, 35)
        Me.Button1.TabIndex = 69
        Me.Button1.Text = "CANCEL"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'cboRadarEnviornment
        '
        Me.cboRadarEnviornment.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.cboRadarEnviornment.FormattingEnabled = True
        Me.cboRadarEnviornment.Items.AddRange(New Object() {"無人狀態", "有人"})
        Me.cboRadarEnviornment.Location = New System.Drawing.Point(12, 52)
        Me.cboRadarEnviornment.Name = "cboRadarEnviornment"
        Me.cboRadarEnviornment.Size = New System.Drawing.Size(544, 45)
        Me.cboRadarEnviornment.TabIndex = 71
        '
        'cboRadarEnviornmentSubMotion
        '
        Me.cboRadarEnviornmentSubMotion.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.cboRadarEnviornmentSubMotion.FormattingEnabled = True
        Me.cboRadarEnviornmentSubMotion.Items.AddRange(New Object() {"只有呼吸", "輕微動作", "慢速移動", "快速移動"})
        Me.cboRadarEnviornmentSubMotion.Location = New System.Drawing.Point(262, 117)
        Me.cboRadarEnviornmentSubMotion.Name = "cboRadarEnviornmentSubMotion"
        Me.cboRadarEnviornmentSubMotion.Size = New System.Drawing.Size(294, 45)
        Me.cboRadarEnviornmentSubMotion.TabIndex = 72
        Me.cboRadarEnviornmentSubMotion.Visible = False
        '
        'fmSerialSetValue_DL_S24G_102_R24VD1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(568, 191)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.cboRadarEnviornmentSubMotion)
        Me.Controls.Add(Me.cboRadarEnviornment)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fmSerialSetValue_DL_S24G_102_R24VD1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "W"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents Button1 As Button
    Public WithEvents cboRadarEnviornment As ComboBox
    Public WithEvents cboRadarEnviornmentSubMotion As ComboBox
End Class
