<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmSerialSet4In1Value_GY_39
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
        Me.nudTemperature = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nudHumidity = New System.Windows.Forms.NumericUpDown()
        Me.ckHumid = New System.Windows.Forms.CheckBox()
        Me.ckTemp = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblTempF = New System.Windows.Forms.Label()
        Me.lblCompareHumid = New System.Windows.Forms.Label()
        Me.lblCompareTemp = New System.Windows.Forms.Label()
        Me.lblCompareLux = New System.Windows.Forms.Label()
        Me.nudLux = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ckLux = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblComparePa = New System.Windows.Forms.Label()
        Me.nudPa = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ckPa = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        CType(Me.nudTemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHumidity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLux, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPa, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Button4.Location = New System.Drawing.Point(381, 324)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(176, 35)
        Me.Button4.TabIndex = 38
        Me.Button4.Text = "OK"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'nudTemperature
        '
        Me.nudTemperature.DecimalPlaces = 1
        Me.nudTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTemperature.Location = New System.Drawing.Point(249, 52)
        Me.nudTemperature.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudTemperature.Name = "nudTemperature"
        Me.nudTemperature.Size = New System.Drawing.Size(158, 35)
        Me.nudTemperature.TabIndex = 40
        Me.nudTemperature.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(473, 53)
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
        Me.Label3.Location = New System.Drawing.Point(521, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 35)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "-"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gainsboro
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.Label4.Location = New System.Drawing.Point(521, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 35)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "-"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gainsboro
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(473, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 35)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "+"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'nudHumidity
        '
        Me.nudHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudHumidity.Location = New System.Drawing.Point(250, 133)
        Me.nudHumidity.Name = "nudHumidity"
        Me.nudHumidity.Size = New System.Drawing.Size(158, 35)
        Me.nudHumidity.TabIndex = 42
        Me.nudHumidity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudHumidity.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'ckHumid
        '
        Me.ckHumid.AutoSize = True
        Me.ckHumid.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ckHumid.Location = New System.Drawing.Point(11, 138)
        Me.ckHumid.Name = "ckHumid"
        Me.ckHumid.Size = New System.Drawing.Size(96, 28)
        Me.ckHumid.TabIndex = 46
        Me.ckHumid.Text = "Humid."
        Me.ckHumid.UseVisualStyleBackColor = True
        '
        'ckTemp
        '
        Me.ckTemp.AutoSize = True
        Me.ckTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ckTemp.Location = New System.Drawing.Point(12, 60)
        Me.ckTemp.Name = "ckTemp"
        Me.ckTemp.Size = New System.Drawing.Size(89, 28)
        Me.ckTemp.TabIndex = 46
        Me.ckTemp.Text = "Temp."
        Me.ckTemp.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label6.Location = New System.Drawing.Point(416, 142)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 20)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "%"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label7.Location = New System.Drawing.Point(413, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 20)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "°C"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label8.Location = New System.Drawing.Point(416, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 20)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "°F"
        '
        'lblTempF
        '
        Me.lblTempF.AutoSize = True
        Me.lblTempF.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblTempF.Location = New System.Drawing.Point(292, 90)
        Me.lblTempF.Name = "lblTempF"
        Me.lblTempF.Size = New System.Drawing.Size(62, 29)
        Me.lblTempF.TabIndex = 50
        Me.lblTempF.Text = "32.0"
        '
        'lblCompareHumid
        '
        Me.lblCompareHumid.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCompareHumid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCompareHumid.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompareHumid.Location = New System.Drawing.Point(172, 133)
        Me.lblCompareHumid.Name = "lblCompareHumid"
        Me.lblCompareHumid.Size = New System.Drawing.Size(65, 35)
        Me.lblCompareHumid.TabIndex = 52
        Me.lblCompareHumid.Text = ">"
        Me.lblCompareHumid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCompareTemp
        '
        Me.lblCompareTemp.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCompareTemp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCompareTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompareTemp.Location = New System.Drawing.Point(172, 52)
        Me.lblCompareTemp.Name = "lblCompareTemp"
        Me.lblCompareTemp.Size = New System.Drawing.Size(65, 35)
        Me.lblCompareTemp.TabIndex = 51
        Me.lblCompareTemp.Text = ">"
        Me.lblCompareTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCompareLux
        '
        Me.lblCompareLux.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCompareLux.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCompareLux.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompareLux.Location = New System.Drawing.Point(172, 200)
        Me.lblCompareLux.Name = "lblCompareLux"
        Me.lblCompareLux.Size = New System.Drawing.Size(65, 35)
        Me.lblCompareLux.TabIndex = 58
        Me.lblCompareLux.Text = ">"
        Me.lblCompareLux.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'nudLux
        '
        Me.nudLux.Font = New System.Drawing.Font("Microsoft MHei", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudLux.Location = New System.Drawing.Point(250, 197)
        Me.nudLux.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudLux.Name = "nudLux"
        Me.nudLux.Size = New System.Drawing.Size(158, 39)
        Me.nudLux.TabIndex = 54
        Me.nudLux.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudLux.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label10.Location = New System.Drawing.Point(416, 205)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 20)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "Lux"
        '
        'ckLux
        '
        Me.ckLux.AutoSize = True
        Me.ckLux.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ckLux.Location = New System.Drawing.Point(12, 205)
        Me.ckLux.Name = "ckLux"
        Me.ckLux.Size = New System.Drawing.Size(63, 28)
        Me.ckLux.TabIndex = 61
        Me.ckLux.Text = "Lux"
        Me.ckLux.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Gainsboro
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(473, 201)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 35)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "+"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Gainsboro
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.Label11.Location = New System.Drawing.Point(521, 201)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 35)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "-"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblComparePa
        '
        Me.lblComparePa.BackColor = System.Drawing.Color.Gainsboro
        Me.lblComparePa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblComparePa.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComparePa.Location = New System.Drawing.Point(172, 265)
        Me.lblComparePa.Name = "lblComparePa"
        Me.lblComparePa.Size = New System.Drawing.Size(65, 35)
        Me.lblComparePa.TabIndex = 67
        Me.lblComparePa.Text = ">"
        Me.lblComparePa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'nudPa
        '
        Me.nudPa.DecimalPlaces = 2
        Me.nudPa.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudPa.Location = New System.Drawing.Point(250, 265)
        Me.nudPa.Maximum = New Decimal(New Integer() {200000, 0, 0, 0})
        Me.nudPa.Name = "nudPa"
        Me.nudPa.Size = New System.Drawing.Size(158, 35)
        Me.nudPa.TabIndex = 62
        Me.nudPa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Gainsboro
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(473, 265)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 35)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "+"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Gainsboro
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.Label14.Location = New System.Drawing.Point(521, 265)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 35)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "-"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ckPa
        '
        Me.ckPa.AutoSize = True
        Me.ckPa.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ckPa.Location = New System.Drawing.Point(11, 270)
        Me.ckPa.Name = "ckPa"
        Me.ckPa.Size = New System.Drawing.Size(69, 28)
        Me.ckPa.TabIndex = 68
        Me.ckPa.Text = "氣壓"
        Me.ckPa.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.Font = New System.Drawing.Font("微軟正黑體", 14.25!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(12, 324)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(176, 35)
        Me.Button1.TabIndex = 69
        Me.Button1.Text = "CANCEL"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label15.Location = New System.Drawing.Point(416, 274)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(30, 20)
        Me.Label15.TabIndex = 70
        Me.Label15.Text = "Pa"
        '
        'fmSerialSet4In1Value_GY_39
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(568, 371)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ckPa)
        Me.Controls.Add(Me.lblComparePa)
        Me.Controls.Add(Me.nudPa)
        Me.Controls.Add(Me.ckLux)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblCompareLux)
        Me.Controls.Add(Me.nudLux)
        Me.Controls.Add(Me.lblCompareHumid)
        Me.Controls.Add(Me.lblCompareTemp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblTempF)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ckTemp)
        Me.Controls.Add(Me.ckHumid)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.nudHumidity)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudTemperature)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fmSerialSet4In1Value_GY_39"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "W"
        Me.TopMost = True
        CType(Me.nudTemperature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHumidity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLux, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents nudTemperature As NumericUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents nudHumidity As NumericUpDown
    Friend WithEvents ckHumid As CheckBox
    Friend WithEvents ckTemp As CheckBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lblTempF As Label
    Friend WithEvents lblCompareHumid As Label
    Friend WithEvents lblCompareTemp As Label
    Friend WithEvents lblCompareLux As Label
    Friend WithEvents nudLux As NumericUpDown
    Friend WithEvents Label10 As Label
    Friend WithEvents ckLux As CheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents lblComparePa As Label
    Friend WithEvents nudPa As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents ckPa As CheckBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Label15 As Label
End Class
