<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AskSerialDevice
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
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.rdControl = New System.Windows.Forms.RadioButton()
        Me.rdSensor = New System.Windows.Forms.RadioButton()
        Me.lblType = New System.Windows.Forms.Label()
        Me.cboSerialDeviceType = New System.Windows.Forms.ComboBox()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.cboPort = New System.Windows.Forms.ComboBox()
        Me.lblBaudrate = New System.Windows.Forms.Label()
        Me.cboBaudrate = New System.Windows.Forms.ComboBox()
        Me.lbl485ID = New System.Windows.Forms.Label()
        Me.nudDevice485ID = New System.Windows.Forms.NumericUpDown()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.nudDevice485ID, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitle.Size = New System.Drawing.Size(440, 40)
        Me.lblTitle.TabIndex = 20
        Me.lblTitle.Text = "Serial Device"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.Location = New System.Drawing.Point(20, 59)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(110, 20)
        Me.lblName.TabIndex = 21
        Me.lblName.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(150, 56)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(270, 28)
        Me.txtName.TabIndex = 0
        '
        'rdControl
        '
        Me.rdControl.AutoSize = True
        Me.rdControl.ForeColor = System.Drawing.Color.White
        Me.rdControl.Location = New System.Drawing.Point(150, 96)
        Me.rdControl.Name = "rdControl"
        Me.rdControl.Size = New System.Drawing.Size(110, 24)
        Me.rdControl.TabIndex = 1
        Me.rdControl.Text = "Control"
        Me.rdControl.UseVisualStyleBackColor = True
        '
        'rdSensor
        '
        Me.rdSensor.AutoSize = True
        Me.rdSensor.ForeColor = System.Drawing.Color.White
        Me.rdSensor.Location = New System.Drawing.Point(280, 96)
        Me.rdSensor.Name = "rdSensor"
        Me.rdSensor.Size = New System.Drawing.Size(110, 24)
        Me.rdSensor.TabIndex = 2
        Me.rdSensor.Text = "Sensor"
        Me.rdSensor.UseVisualStyleBackColor = True
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.ForeColor = System.Drawing.Color.White
        Me.lblType.Location = New System.Drawing.Point(20, 135)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(110, 20)
        Me.lblType.TabIndex = 22
        Me.lblType.Text = "Type"
        '
        'cboSerialDeviceType
        '
        Me.cboSerialDeviceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSerialDeviceType.Location = New System.Drawing.Point(150, 132)
        Me.cboSerialDeviceType.Name = "cboSerialDeviceType"
        Me.cboSerialDeviceType.Size = New System.Drawing.Size(270, 28)
        Me.cboSerialDeviceType.TabIndex = 3
        '
        'lblPort
        '
        Me.lblPort.AutoSize = True
        Me.lblPort.ForeColor = System.Drawing.Color.White
        Me.lblPort.Location = New System.Drawing.Point(20, 175)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(110, 20)
        Me.lblPort.TabIndex = 23
        Me.lblPort.Text = "Port"
        '
        'cboPort
        '
        Me.cboPort.Location = New System.Drawing.Point(150, 172)
        Me.cboPort.Name = "cboPort"
        Me.cboPort.Size = New System.Drawing.Size(270, 28)
        Me.cboPort.TabIndex = 4
        '
        'lblBaudrate
        '
        Me.lblBaudrate.AutoSize = True
        Me.lblBaudrate.ForeColor = System.Drawing.Color.White
        Me.lblBaudrate.Location = New System.Drawing.Point(20, 215)
        Me.lblBaudrate.Name = "lblBaudrate"
        Me.lblBaudrate.Size = New System.Drawing.Size(110, 20)
        Me.lblBaudrate.TabIndex = 24
        Me.lblBaudrate.Text = "Baudrate"
        '
        'cboBaudrate
        '
        Me.cboBaudrate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.cboBaudrate.Location = New System.Drawing.Point(150, 212)
        Me.cboBaudrate.Name = "cboBaudrate"
        Me.cboBaudrate.Size = New System.Drawing.Size(270, 28)
        Me.cboBaudrate.TabIndex = 5
        '
        'lbl485ID
        '
        Me.lbl485ID.AutoSize = True
        Me.lbl485ID.ForeColor = System.Drawing.Color.White
        Me.lbl485ID.Location = New System.Drawing.Point(20, 255)
        Me.lbl485ID.Name = "lbl485ID"
        Me.lbl485ID.Size = New System.Drawing.Size(110, 20)
        Me.lbl485ID.TabIndex = 25
        Me.lbl485ID.Text = "RS-485 ID"
        '
        'nudDevice485ID
        '
        Me.nudDevice485ID.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudDevice485ID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDevice485ID.Location = New System.Drawing.Point(150, 252)
        Me.nudDevice485ID.Name = "nudDevice485ID"
        Me.nudDevice485ID.Size = New System.Drawing.Size(270, 28)
        Me.nudDevice485ID.TabIndex = 6
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.ForeColor = System.Drawing.Color.White
        Me.lblDesc.Location = New System.Drawing.Point(20, 295)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(110, 20)
        Me.lblDesc.TabIndex = 26
        Me.lblDesc.Text = "Description"
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(150, 292)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(270, 28)
        Me.txtDesc.TabIndex = 7
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.DarkGray
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(190, 340)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 36)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.DarkGray
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Location = New System.Drawing.Point(310, 340)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(110, 36)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'AskSerialDevice
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.DimGray
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(440, 392)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.nudDevice485ID)
        Me.Controls.Add(Me.lbl485ID)
        Me.Controls.Add(Me.cboBaudrate)
        Me.Controls.Add(Me.lblBaudrate)
        Me.Controls.Add(Me.cboPort)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.cboSerialDeviceType)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.rdSensor)
        Me.Controls.Add(Me.rdControl)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("微軟正黑體", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AskSerialDevice"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AskSerialDevice"
        Me.TopMost = True
        CType(Me.nudDevice485ID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblName As Label
    Friend WithEvents txtName As TextBox
    Friend WithEvents rdControl As RadioButton
    Friend WithEvents rdSensor As RadioButton
    Friend WithEvents lblType As Label
    Friend WithEvents cboSerialDeviceType As ComboBox
    Friend WithEvents lblPort As Label
    Friend WithEvents cboPort As ComboBox
    Friend WithEvents lblBaudrate As Label
    Friend WithEvents cboBaudrate As ComboBox
    Friend WithEvents lbl485ID As Label
    Friend WithEvents nudDevice485ID As NumericUpDown
    Friend WithEvents lblDesc As Label
    Friend WithEvents txtDesc As TextBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
End Class
