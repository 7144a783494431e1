<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmButtonEdit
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
        Me.EditLabel = New System.Windows.Forms.Label()
        Me.btnButtonEditTitle = New System.Windows.Forms.Button()
        Me.btnButtonEditBG = New System.Windows.Forms.Button()
        Me.btnButtonDelete = New System.Windows.Forms.Button()
        Me.EditAlignTopButton = New System.Windows.Forms.Button()
        Me.EditAlignBottomButton = New System.Windows.Forms.Button()
        Me.EditAlignLeftButton = New System.Windows.Forms.Button()
        Me.EditAlignRightButton = New System.Windows.Forms.Button()
        Me.EditAddButton = New System.Windows.Forms.Button()
        Me.EditDelButton = New System.Windows.Forms.Button()
        Me.btnListItemUp = New System.Windows.Forms.Button()
        Me.btnListItemDown = New System.Windows.Forms.Button()
        Me.EditTestShootButton = New System.Windows.Forms.Button()
        Me.EditSaveButton = New System.Windows.Forms.Button()
        Me.lblExit = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPageNVR = New System.Windows.Forms.TabPage()
        Me.tabVoiceControl = New System.Windows.Forms.TabPage()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.lblPW = New System.Windows.Forms.Label()
        Me.lblOut = New System.Windows.Forms.Label()
        Me.tsOut = New ToggleSwitch()
        Me.lblSleep = New System.Windows.Forms.Label()
        Me.tsSleep = New ToggleSwitch()
        Me.lblLeisure = New System.Windows.Forms.Label()
        Me.tsLeisure = New ToggleSwitch()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.EditTriggerEnable = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboAllSerialDevice = New System.Windows.Forms.ComboBox()
        Me.lblSerialDeviceStatus = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ckZDisplay = New System.Windows.Forms.CheckBox()
        Me.lblValue = New System.Windows.Forms.Label()
        Me.lblStatusDesc = New System.Windows.Forms.Label()
        Me.ckNVREnable = New System.Windows.Forms.CheckBox()
        Me.lblControlWord = New System.Windows.Forms.Label()
        Me.lblWord = New System.Windows.Forms.Label()
        Me.lblRokidHint = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPageNVR.SuspendLayout()
        Me.tabVoiceControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'EditLabel
        '
        Me.EditLabel.Location = New System.Drawing.Point(0, 0)
        Me.EditLabel.Size = New System.Drawing.Size(900, 40)
        Me.EditLabel.Text = ""
        Me.EditLabel.BackColor = System.Drawing.Color.Black
        Me.EditLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.EditLabel.Font = New System.Drawing.Font("微軟正黑體", 15.75!)
        Me.EditLabel.ForeColor = System.Drawing.Color.White
        Me.EditLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.EditLabel.Name = "EditLabel"
        Me.EditLabel.TabIndex = 0
        '
        'btnButtonEditTitle
        '
        Me.btnButtonEditTitle.Location = New System.Drawing.Point(12, 52)
        Me.btnButtonEditTitle.Size = New System.Drawing.Size(126, 34)
        Me.btnButtonEditTitle.Text = "TITLE"
        Me.btnButtonEditTitle.BackColor = System.Drawing.Color.DimGray
        Me.btnButtonEditTitle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnButtonEditTitle.ForeColor = System.Drawing.Color.White
        Me.btnButtonEditTitle.UseVisualStyleBackColor = False
        Me.btnButtonEditTitle.Name = "btnButtonEditTitle"
        Me.btnButtonEditTitle.TabIndex = 1
        '
        'btnButtonEditBG
        '
        Me.btnButtonEditBG.Location = New System.Drawing.Point(12, 92)
        Me.btnButtonEditBG.Size = New System.Drawing.Size(126, 34)
        Me.btnButtonEditBG.Text = "BACKGROUND"
        Me.btnButtonEditBG.BackColor = System.Drawing.Color.DimGray
        Me.btnButtonEditBG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnButtonEditBG.ForeColor = System.Drawing.Color.White
        Me.btnButtonEditBG.UseVisualStyleBackColor = False
        Me.btnButtonEditBG.Name = "btnButtonEditBG"
        Me.btnButtonEditBG.TabIndex = 2
        '
        'btnButtonDelete
        '
        Me.btnButtonDelete.Location = New System.Drawing.Point(12, 132)
        Me.btnButtonDelete.Size = New System.Drawing.Size(126, 34)
        Me.btnButtonDelete.Text = "DELETE"
        Me.btnButtonDelete.BackColor = System.Drawing.Color.DimGray
        Me.btnButtonDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnButtonDelete.ForeColor = System.Drawing.Color.White
        Me.btnButtonDelete.UseVisualStyleBackColor = False
        Me.btnButtonDelete.Name = "btnButtonDelete"
        Me.btnButtonDelete.TabIndex = 3
        '
        'EditAlignTopButton
        '
        Me.EditAlignTopButton.Location = New System.Drawing.Point(12, 172)
        Me.EditAlignTopButton.Size = New System.Drawing.Size(126, 34)
        Me.EditAlignTopButton.Text = "TOP"
        Me.EditAlignTopButton.BackColor = System.Drawing.Color.DimGray
        Me.EditAlignTopButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EditAlignTopButton.ForeColor = System.Drawing.Color.White
        Me.EditAlignTopButton.UseVisualStyleBackColor = False
        Me.EditAlignTopButton.Name = "EditAlignTopButton"
        Me.EditAlignTopButton.TabIndex = 4
        '
        'EditAlignBottomButton
        '
        Me.EditAlignBottomButton.Location = New System.Drawing.Point(12, 212)
        Me.EditAlignBottomButton.Size = New System.Drawing.Size(126, 34)
        Me.EditAlignBottomButton.Text = "BOTTOM"
        Me.EditAlignBottomButton.BackColor = System.Drawing.Color.DimGray
        Me.EditAlignBottomButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EditAlignBottomButton.ForeColor = System.Drawing.Color.White
        Me.EditAlignBottomButton.UseVisualStyleBackColor = False
        Me.EditAlignBottomButton.Name = "EditAlignBottomButton"
        Me.EditAlignBottomButton.TabIndex = 5
        '
        'EditAlignLeftButton
        '
        Me.EditAlignLeftButton.Location = New System.Drawing.Point(12, 252)
        Me.EditAlignLeftButton.Size = New System.Drawing.Size(126, 34)
        Me.EditAlignLeftButton.Text = "LEFT"
        Me.EditAlignLeftButton.BackColor = System.Drawing.Color.DimGray
        Me.EditAlignLeftButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EditAlignLeftButton.ForeColor = System.Drawing.Color.White
        Me.EditAlignLeftButton.UseVisualStyleBackColor = False
        Me.EditAlignLeftButton.Name = "EditAlignLeftButton"
        Me.EditAlignLeftButton.TabIndex = 6
        '
        'EditAlignRightButton
        '
        Me.EditAlignRightButton.Location = New System.Drawing.Point(12, 292)
        Me.EditAlignRightButton.Size = New System.Drawing.Size(126, 34)
        Me.EditAlignRightButton.Text = "RIGHT"
        Me.EditAlignRightButton.BackColor = System.Drawing.Color.DimGray
        Me.EditAlignRightButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EditAlignRightButton.ForeColor = System.Drawing.Color.White
        Me.EditAlignRightButton.UseVisualStyleBackColor = False
        Me.EditAlignRightButton.Name = "EditAlignRightButton"
        Me.EditAlignRightButton.TabIndex = 7
        '
        'EditAddButton
        '
        Me.EditAddButton.Location = New System.Drawing.Point(768, 52)
        Me.EditAddButton.Size = New System.Drawing.Size(120, 34)
        Me.EditAddButton.Text = "ADD"
        Me.EditAddButton.BackColor = System.Drawing.Color.DimGray
        Me.EditAddButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EditAddButton.ForeColor = System.Drawing.Color.White
        Me.EditAddButton.UseVisualStyleBackColor = False
        Me.EditAddButton.Name = "EditAddButton"
        Me.EditAddButton.TabIndex = 8
        '
        'EditDelButton
        '
        Me.EditDelButton.Location = New System.Drawing.Point(768, 92)
        Me.EditDelButton.Size = New System.Drawing.Size(120, 34)
        Me.EditDelButton.Text = "REMOVE"
        Me.EditDelButton.BackColor = System.Drawing.Color.DimGray
        Me.EditDelButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EditDelButton.ForeColor = System.Drawing.Color.White
        Me.EditDelButton.UseVisualStyleBackColor = False
        Me.EditDelButton.Name = "EditDelButton"
        Me.EditDelButton.TabIndex = 9
        '
        'btnListItemUp
        '
        Me.btnListItemUp.Location = New System.Drawing.Point(768, 132)
        Me.btnListItemUp.Size = New System.Drawing.Size(120, 34)
        Me.btnListItemUp.Text = "UP"
        Me.btnListItemUp.BackColor = System.Drawing.Color.DimGray
        Me.btnListItemUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnListItemUp.ForeColor = System.Drawing.Color.White
        Me.btnListItemUp.UseVisualStyleBackColor = False
        Me.btnListItemUp.Name = "btnListItemUp"
        Me.btnListItemUp.TabIndex = 10
        '
        'btnListItemDown
        '
        Me.btnListItemDown.Location = New System.Drawing.Point(768, 172)
        Me.btnListItemDown.Size = New System.Drawing.Size(120, 34)
        Me.btnListItemDown.Text = "DOWN"
        Me.btnListItemDown.BackColor = System.Drawing.Color.DimGray
        Me.btnListItemDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnListItemDown.ForeColor = System.Drawing.Color.White
        Me.btnListItemDown.UseVisualStyleBackColor = False
        Me.btnListItemDown.Name = "btnListItemDown"
        Me.btnListItemDown.TabIndex = 11
        '
        'EditTestShootButton
        '
        Me.EditTestShootButton.Location = New System.Drawing.Point(768, 212)
        Me.EditTestShootButton.Size = New System.Drawing.Size(120, 34)
        Me.EditTestShootButton.Text = "TEST"
        Me.EditTestShootButton.BackColor = System.Drawing.Color.DimGray
        Me.EditTestShootButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EditTestShootButton.ForeColor = System.Drawing.Color.White
        Me.EditTestShootButton.UseVisualStyleBackColor = False
        Me.EditTestShootButton.Name = "EditTestShootButton"
        Me.EditTestShootButton.TabIndex = 12
        '
        'EditSaveButton
        '
        Me.EditSaveButton.Location = New System.Drawing.Point(768, 252)
        Me.EditSaveButton.Size = New System.Drawing.Size(120, 34)
        Me.EditSaveButton.Text = "SAVE"
        Me.EditSaveButton.BackColor = System.Drawing.Color.DimGray
        Me.EditSaveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EditSaveButton.ForeColor = System.Drawing.Color.White
        Me.EditSaveButton.UseVisualStyleBackColor = False
        Me.EditSaveButton.Name = "EditSaveButton"
        Me.EditSaveButton.TabIndex = 13
        '
        'lblExit
        '
        Me.lblExit.Location = New System.Drawing.Point(768, 312)
        Me.lblExit.Size = New System.Drawing.Size(120, 34)
        Me.lblExit.Text = "EXIT"
        Me.lblExit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExit.ForeColor = System.Drawing.Color.White
        Me.lblExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblExit.Name = "lblExit"
        Me.lblExit.TabIndex = 14
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPageNVR)
        Me.TabControl1.Controls.Add(Me.tabVoiceControl)
        Me.TabControl1.Location = New System.Drawing.Point(144, 52)
        Me.TabControl1.Size = New System.Drawing.Size(612, 520)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.TabIndex = 15
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblDesc)
        Me.TabPage1.Controls.Add(Me.lblPW)
        Me.TabPage1.Controls.Add(Me.lblOut)
        Me.TabPage1.Controls.Add(Me.tsOut)
        Me.TabPage1.Controls.Add(Me.lblSleep)
        Me.TabPage1.Controls.Add(Me.tsSleep)
        Me.TabPage1.Controls.Add(Me.lblLeisure)
        Me.TabPage1.Controls.Add(Me.tsLeisure)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Size = New System.Drawing.Size(604, 490)
        Me.TabPage1.Text = "Button"
        Me.TabPage1.BackColor = System.Drawing.Color.DimGray
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.TabIndex = 16
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Size = New System.Drawing.Size(604, 490)
        Me.TabPage2.Text = "Control"
        Me.TabPage2.BackColor = System.Drawing.Color.DimGray
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.TabIndex = 17
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.EditTriggerEnable)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.cboAllSerialDevice)
        Me.TabPage3.Controls.Add(Me.lblSerialDeviceStatus)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Size = New System.Drawing.Size(604, 490)
        Me.TabPage3.Text = "Sensor"
        Me.TabPage3.BackColor = System.Drawing.Color.DimGray
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.TabIndex = 18
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.ckZDisplay)
        Me.TabPage4.Controls.Add(Me.lblValue)
        Me.TabPage4.Controls.Add(Me.lblStatusDesc)
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Size = New System.Drawing.Size(604, 490)
        Me.TabPage4.Text = "Status"
        Me.TabPage4.BackColor = System.Drawing.Color.DimGray
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.TabIndex = 19
        '
        'TabPageNVR
        '
        Me.TabPageNVR.Controls.Add(Me.ckNVREnable)
        Me.TabPageNVR.Location = New System.Drawing.Point(4, 26)
        Me.TabPageNVR.Size = New System.Drawing.Size(604, 490)
        Me.TabPageNVR.Text = "NVR"
        Me.TabPageNVR.BackColor = System.Drawing.Color.DimGray
        Me.TabPageNVR.Name = "TabPageNVR"
        Me.TabPageNVR.TabIndex = 20
        '
        'tabVoiceControl
        '
        Me.tabVoiceControl.Controls.Add(Me.lblControlWord)
        Me.tabVoiceControl.Controls.Add(Me.lblWord)
        Me.tabVoiceControl.Controls.Add(Me.lblRokidHint)
        Me.tabVoiceControl.Location = New System.Drawing.Point(4, 26)
        Me.tabVoiceControl.Size = New System.Drawing.Size(604, 490)
        Me.tabVoiceControl.Text = "Voice Control"
        Me.tabVoiceControl.BackColor = System.Drawing.Color.DimGray
        Me.tabVoiceControl.Name = "tabVoiceControl"
        Me.tabVoiceControl.TabIndex = 21
        '
        'lblDesc
        '
        Me.lblDesc.Location = New System.Drawing.Point(16, 16)
        Me.lblDesc.Size = New System.Drawing.Size(150, 26)
        Me.lblDesc.Text = "Description"
        Me.lblDesc.ForeColor = System.Drawing.Color.White
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.TabIndex = 22
        '
        'lblPW
        '
        Me.lblPW.Location = New System.Drawing.Point(16, 56)
        Me.lblPW.Size = New System.Drawing.Size(150, 26)
        Me.lblPW.Text = "Button Password"
        Me.lblPW.ForeColor = System.Drawing.Color.White
        Me.lblPW.Name = "lblPW"
        Me.lblPW.TabIndex = 23
        '
        'lblOut
        '
        Me.lblOut.Location = New System.Drawing.Point(16, 110)
        Me.lblOut.Size = New System.Drawing.Size(120, 26)
        Me.lblOut.Text = "Out"
        Me.lblOut.ForeColor = System.Drawing.Color.White
        Me.lblOut.Name = "lblOut"
        Me.lblOut.TabIndex = 24
        '
        'tsOut
        '
        Me.tsOut.Location = New System.Drawing.Point(150, 106)
        Me.tsOut.Size = New System.Drawing.Size(80, 30)
        Me.tsOut.UseVisualStyleBackColor = True
        Me.tsOut.Name = "tsOut"
        Me.tsOut.TabIndex = 25
        '
        'lblSleep
        '
        Me.lblSleep.Location = New System.Drawing.Point(16, 150)
        Me.lblSleep.Size = New System.Drawing.Size(120, 26)
        Me.lblSleep.Text = "Sleep"
        Me.lblSleep.ForeColor = System.Drawing.Color.White
        Me.lblSleep.Name = "lblSleep"
        Me.lblSleep.TabIndex = 26
        '
        'tsSleep
        '
        Me.tsSleep.Location = New System.Drawing.Point(150, 146)
        Me.tsSleep.Size = New System.Drawing.Size(80, 30)
        Me.tsSleep.UseVisualStyleBackColor = True
        Me.tsSleep.Name = "tsSleep"
        Me.tsSleep.TabIndex = 27
        '
        'lblLeisure
        '
        Me.lblLeisure.Location = New System.Drawing.Point(16, 190)
        Me.lblLeisure.Size = New System.Drawing.Size(120, 26)
        Me.lblLeisure.Text = "Leisure"
        Me.lblLeisure.ForeColor = System.Drawing.Color.White
        Me.lblLeisure.Name = "lblLeisure"
        Me.lblLeisure.TabIndex = 28
        '
        'tsLeisure
        '
        Me.tsLeisure.Location = New System.Drawing.Point(150, 186)
        Me.tsLeisure.Size = New System.Drawing.Size(80, 30)
        Me.tsLeisure.UseVisualStyleBackColor = True
        Me.tsLeisure.Name = "tsLeisure"
        Me.tsLeisure.TabIndex = 29
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 16)
        Me.Label3.Size = New System.Drawing.Size(250, 26)
        Me.Label3.Text = "Set Trigger Condition"
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 30
        '
        'EditTriggerEnable
        '
        Me.EditTriggerEnable.Location = New System.Drawing.Point(280, 14)
        Me.EditTriggerEnable.Size = New System.Drawing.Size(120, 26)
        Me.EditTriggerEnable.Text = "Enable"
        Me.EditTriggerEnable.ForeColor = System.Drawing.Color.White
        Me.EditTriggerEnable.UseVisualStyleBackColor = True
        Me.EditTriggerEnable.Name = "EditTriggerEnable"
        Me.EditTriggerEnable.TabIndex = 31
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 56)
        Me.Label4.Size = New System.Drawing.Size(250, 26)
        Me.Label4.Text = "Set Trigger Condition"
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 32
        '
        'cboAllSerialDevice
        '
        Me.cboAllSerialDevice.Location = New System.Drawing.Point(16, 96)
        Me.cboAllSerialDevice.Size = New System.Drawing.Size(300, 28)
        Me.cboAllSerialDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAllSerialDevice.Name = "cboAllSerialDevice"
        Me.cboAllSerialDevice.TabIndex = 33
        '
        'lblSerialDeviceStatus
        '
        Me.lblSerialDeviceStatus.Location = New System.Drawing.Point(330, 98)
        Me.lblSerialDeviceStatus.Size = New System.Drawing.Size(260, 26)
        Me.lblSerialDeviceStatus.Text = ""
        Me.lblSerialDeviceStatus.ForeColor = System.Drawing.Color.White
        Me.lblSerialDeviceStatus.Name = "lblSerialDeviceStatus"
        Me.lblSerialDeviceStatus.TabIndex = 34
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 16)
        Me.Label7.Size = New System.Drawing.Size(150, 26)
        Me.Label7.Text = "Status"
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 35
        '
        'ckZDisplay
        '
        Me.ckZDisplay.Location = New System.Drawing.Point(180, 14)
        Me.ckZDisplay.Size = New System.Drawing.Size(120, 26)
        Me.ckZDisplay.Text = "Enable"
        Me.ckZDisplay.ForeColor = System.Drawing.Color.White
        Me.ckZDisplay.UseVisualStyleBackColor = True
        Me.ckZDisplay.Name = "ckZDisplay"
        Me.ckZDisplay.TabIndex = 36
        '
        'lblValue
        '
        Me.lblValue.Location = New System.Drawing.Point(16, 56)
        Me.lblValue.Size = New System.Drawing.Size(120, 26)
        Me.lblValue.Text = "Value"
        Me.lblValue.ForeColor = System.Drawing.Color.White
        Me.lblValue.Name = "lblValue"
        Me.lblValue.TabIndex = 37
        '
        'lblStatusDesc
        '
        Me.lblStatusDesc.Location = New System.Drawing.Point(150, 56)
        Me.lblStatusDesc.Size = New System.Drawing.Size(150, 26)
        Me.lblStatusDesc.Text = "Description"
        Me.lblStatusDesc.ForeColor = System.Drawing.Color.White
        Me.lblStatusDesc.Name = "lblStatusDesc"
        Me.lblStatusDesc.TabIndex = 38
        '
        'ckNVREnable
        '
        Me.ckNVREnable.Location = New System.Drawing.Point(16, 16)
        Me.ckNVREnable.Size = New System.Drawing.Size(120, 26)
        Me.ckNVREnable.Text = "Enable"
        Me.ckNVREnable.ForeColor = System.Drawing.Color.White
        Me.ckNVREnable.UseVisualStyleBackColor = True
        Me.ckNVREnable.Name = "ckNVREnable"
        Me.ckNVREnable.TabIndex = 39
        '
        'lblControlWord
        '
        Me.lblControlWord.Location = New System.Drawing.Point(16, 16)
        Me.lblControlWord.Size = New System.Drawing.Size(150, 26)
        Me.lblControlWord.Text = "Control Word"
        Me.lblControlWord.ForeColor = System.Drawing.Color.White
        Me.lblControlWord.Name = "lblControlWord"
        Me.lblControlWord.TabIndex = 40
        '
        'lblWord
        '
        Me.lblWord.Location = New System.Drawing.Point(16, 56)
        Me.lblWord.Size = New System.Drawing.Size(150, 26)
        Me.lblWord.Text = "Name"
        Me.lblWord.ForeColor = System.Drawing.Color.White
        Me.lblWord.Name = "lblWord"
        Me.lblWord.TabIndex = 41
        '
        'lblRokidHint
        '
        Me.lblRokidHint.Location = New System.Drawing.Point(16, 100)
        Me.lblRokidHint.Size = New System.Drawing.Size(570, 60)
        Me.lblRokidHint.Text = ""
        Me.lblRokidHint.ForeColor = System.Drawing.Color.White
        Me.lblRokidHint.Name = "lblRokidHint"
        Me.lblRokidHint.TabIndex = 42
        '
        'fmButtonEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(900, 590)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fmButtonEdit"
        Me.TopMost = True
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblExit)
        Me.Controls.Add(Me.EditSaveButton)
        Me.Controls.Add(Me.EditTestShootButton)
        Me.Controls.Add(Me.btnListItemDown)
        Me.Controls.Add(Me.btnListItemUp)
        Me.Controls.Add(Me.EditDelButton)
        Me.Controls.Add(Me.EditAddButton)
        Me.Controls.Add(Me.EditAlignRightButton)
        Me.Controls.Add(Me.EditAlignLeftButton)
        Me.Controls.Add(Me.EditAlignBottomButton)
        Me.Controls.Add(Me.EditAlignTopButton)
        Me.Controls.Add(Me.btnButtonDelete)
        Me.Controls.Add(Me.btnButtonEditBG)
        Me.Controls.Add(Me.btnButtonEditTitle)
        Me.Controls.Add(Me.EditLabel)
        Me.Font = New System.Drawing.Font("微軟正黑體", 12.0!)
        Me.Name = "fmButtonEdit"
        Me.tabVoiceControl.ResumeLayout(False)
        Me.tabVoiceControl.PerformLayout()
        Me.TabPageNVR.ResumeLayout(False)
        Me.TabPageNVR.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControl1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents EditLabel As System.Windows.Forms.Label
    Friend WithEvents btnButtonEditTitle As System.Windows.Forms.Button
    Friend WithEvents btnButtonEditBG As System.Windows.Forms.Button
    Friend WithEvents btnButtonDelete As System.Windows.Forms.Button
    Friend WithEvents EditAlignTopButton As System.Windows.Forms.Button
    Friend WithEvents EditAlignBottomButton As System.Windows.Forms.Button
    Friend WithEvents EditAlignLeftButton As System.Windows.Forms.Button
    Friend WithEvents EditAlignRightButton As System.Windows.Forms.Button
    Friend WithEvents EditAddButton As System.Windows.Forms.Button
    Friend WithEvents EditDelButton As System.Windows.Forms.Button
    Friend WithEvents btnListItemUp As System.Windows.Forms.Button
    Friend WithEvents btnListItemDown As System.Windows.Forms.Button
    Friend WithEvents EditTestShootButton As System.Windows.Forms.Button
    Friend WithEvents EditSaveButton As System.Windows.Forms.Button
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPageNVR As System.Windows.Forms.TabPage
    Friend WithEvents tabVoiceControl As System.Windows.Forms.TabPage
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents lblPW As System.Windows.Forms.Label
    Friend WithEvents lblOut As System.Windows.Forms.Label
    Friend WithEvents tsOut As ToggleSwitch
    Friend WithEvents lblSleep As System.Windows.Forms.Label
    Friend WithEvents tsSleep As ToggleSwitch
    Friend WithEvents lblLeisure As System.Windows.Forms.Label
    Friend WithEvents tsLeisure As ToggleSwitch
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents EditTriggerEnable As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboAllSerialDevice As System.Windows.Forms.ComboBox
    Friend WithEvents lblSerialDeviceStatus As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ckZDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents lblStatusDesc As System.Windows.Forms.Label
    Friend WithEvents ckNVREnable As System.Windows.Forms.CheckBox
    Friend WithEvents lblControlWord As System.Windows.Forms.Label
    Friend WithEvents lblWord As System.Windows.Forms.Label
    Friend WithEvents lblRokidHint As System.Windows.Forms.Label
End Class
