<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmSerialSetCOValue_CJ_200B_CO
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
        Me.nudCO = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ckCO = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblCompareCO = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.nudCO, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Button4.Location = New System.Drawing.Point(381, 182)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(176, 35)
        Me.Button4.TabIndex = 38
        Me.Button4.Text = "OK"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'nudCO
        '
        Me.nudCO.DecimalPlaces = 1
        Me.nudCO.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCO.Location = New System.Drawing.Point(249, 72)
        Me.nudCO.Maximum = New Decimal(New Integer() {25500, 0, 0, 0})
        Me.nudCO.Name = "nudCO"
        Me.nudCO.Size = New System.Drawing.Size(158, 35)
        Me.nudCO.TabIndex = 40
        Me.nudCO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(473, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 35)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "+"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gainsboro
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.Label3.Location = New System.Drawing.Point(521, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 35)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "-"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ckCO
        '
        Me.ckCO.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ckCO.Location = New System.Drawing.Point(12, 69)
        Me.ckCO.Name = "ckCO"
        Me.ckCO.Size = New System.Drawing.Size(101, 45)
        Me.ckCO.TabIndex = 46
        Me.ckCO.Text = "CO"
        Me.ckCO.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label7.Location = New System.Drawing.Point(413, 77)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 31)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "ppm"
        '
        'lblCompareCO
        '
        Me.lblCompareCO.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCompareCO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCompareCO.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompareCO.Location = New System.Drawing.Point(172, 72)
        Me.lblCompareCO.Name = "lblCompareCO"
        Me.lblCompareCO.Size = New System.Drawing.Size(65, 35)
        Me.lblCompareCO.TabIndex = 51
        Me.lblCompareCO.Text = ">"
        Me.lblCompareCO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.Font = New System.Drawing.Font("微軟正黑體", 14.25!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(12, 182)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(176, 35)
        Me.Button1.TabIndex = 69
        Me.Button1.Text = "CANCEL"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'fmSerialSetCOValue_CJ_200B_CO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(568, 229)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblCompareCO)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ckCO)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudCO)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fmSerialSetCOValue_CJ_200B_CO"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "W"
        Me.TopMost = True
        CType(Me.nudCO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents nudCO As NumericUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents ckCO As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents lblCompareCO As Label
    Friend WithEvents Button1 As Button
End Class
