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
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.lblPW = New System.Windows.Forms.Label()
        Me.txtPW = New System.Windows.Forms.TextBox()
        Me.lblHotKey = New System.Windows.Forms.Label()
        Me.txtHotKey = New System.Windows.Forms.TextBox()
        Me.lblPush = New System.Windows.Forms.Label()
        Me.txtPush = New System.Windows.Forms.TextBox()
        Me.lblSpeech = New System.Windows.Forms.Label()
        Me.txtSpeech = New System.Windows.Forms.TextBox()
        Me.lblOut = New System.Windows.Forms.Label()
        Me.tsOut = New ToggleSwitch()
        Me.lblSleep = New System.Windows.Forms.Label()
        Me.tsSleep = New ToggleSwitch()
        Me.lblLeisure = New System.Windows.Forms.Label()
        Me.tsLeisure = New ToggleSwitch()
        Me.lblGeometry = New System.Windows.Forms.Label()
        Me.nudLeft = New System.Windows.Forms.NumericUpDown()
        Me.nudTop = New System.Windows.Forms.NumericUpDown()
        Me.nudWidth = New System.Windows.Forms.NumericUpDown()
        Me.nudHeight = New System.Windows.Forms.NumericUpDown()
        Me.lstActions = New System.Windows.Forms.ListBox()
        Me.cboModule = New System.Windows.Forms.ComboBox()
        Me.cboFunction = New System.Windows.Forms.ComboBox()
        Me.lblDelay = New System.Windows.Forms.Label()
        Me.nudDelay = New System.Windows.Forms.NumericUpDown()
        Me.lblSendSignal = New System.Windows.Forms.Label()
        Me.txtSendCom = New System.Windows.Forms.TextBox()
        Me.txtSendCmd = New System.Windows.Forms.TextBox()
        Me.cboSendBaud = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.EditTriggerEnable = New System.Windows.Forms.CheckBox()
        Me.cboTrigDevice1 = New System.Windows.Forms.ComboBox()
        Me.txtTrigValue1 = New System.Windows.Forms.TextBox()
        Me.btnTrigValue1 = New System.Windows.Forms.Button()
        Me.cboTrigOp = New System.Windows.Forms.ComboBox()
        Me.cboTrigDevice2 = New System.Windows.Forms.ComboBox()
        Me.txtTrigValue2 = New System.Windows.Forms.TextBox()
        Me.btnTrigValue2 = New System.Windows.Forms.Button()
        Me.ckTrigSerial = New System.Windows.Forms.CheckBox()
        Me.txtTrigCom = New System.Windows.Forms.TextBox()
        Me.cboTrigBaud = New System.Windows.Forms.ComboBox()
        Me.ckTrigHex = New System.Windows.Forms.CheckBox()
        Me.gridTrigCmds = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ckSerialDevice = New System.Windows.Forms.CheckBox()
        Me.cboAllSerialDevice = New System.Windows.Forms.ComboBox()
        Me.btnSerialCondition = New System.Windows.Forms.Button()
        Me.lblSerialCondition = New System.Windows.Forms.Label()
        Me.lblSerialDeviceStatus = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ckZDisplay = New System.Windows.Forms.CheckBox()
        Me.cboZDisplayDevice = New System.Windows.Forms.ComboBox()
        Me.nudZDisplayCH = New System.Windows.Forms.NumericUpDown()
        Me.lblValue = New System.Windows.Forms.Label()
        Me.lblStatusDesc = New System.Windows.Forms.Label()
        Me.txtZValue1 = New System.Windows.Forms.TextBox()
        Me.txtZDesc1 = New System.Windows.Forms.TextBox()
        Me.txtZValue2 = New System.Windows.Forms.TextBox()
        Me.txtZDesc2 = New System.Windows.Forms.TextBox()
        Me.txtZValue3 = New System.Windows.Forms.TextBox()
        Me.txtZDesc3 = New System.Windows.Forms.TextBox()
        Me.ckNVREnable = New System.Windows.Forms.CheckBox()
        Me.lblNVRIP = New System.Windows.Forms.Label()
        Me.txtNVRIP = New System.Windows.Forms.TextBox()
        Me.lblNVRPort = New System.Windows.Forms.Label()
        Me.txtNVRPort = New System.Windows.Forms.TextBox()
        Me.lblNVRUser = New System.Windows.Forms.Label()
        Me.txtNVRUser = New System.Windows.Forms.TextBox()
        Me.lblNVRPW = New System.Windows.Forms.Label()
        Me.txtNVRPW = New System.Windows.Forms.TextBox()
        Me.ckRokid = New System.Windows.Forms.CheckBox()
        Me.cboRokidType = New System.Windows.Forms.ComboBox()
        Me.ckTMall = New System.Windows.Forms.CheckBox()
        Me.cboTMallType = New System.Windows.Forms.ComboBox()
        Me.txtTMallPlace = New System.Windows.Forms.TextBox()
        Me.ckAITek = New System.Windows.Forms.CheckBox()
        Me.lblControlWord = New System.Windows.Forms.Label()
        Me.txtAITekCmd = New System.Windows.Forms.TextBox()
        Me.lblWord = New System.Windows.Forms.Label()
        Me.txtAITekData = New System.Windows.Forms.TextBox()
        Me.lblArea = New System.Windows.Forms.Label()
        Me.txtAITekArea = New System.Windows.Forms.TextBox()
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
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.TabIndex = 15
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblDesc)
        Me.TabPage1.Controls.Add(Me.txtDesc)
        Me.TabPage1.Controls.Add(Me.lblPW)
        Me.TabPage1.Controls.Add(Me.txtPW)
        Me.TabPage1.Controls.Add(Me.lblHotKey)
        Me.TabPage1.Controls.Add(Me.txtHotKey)
        Me.TabPage1.Controls.Add(Me.lblPush)
        Me.TabPage1.Controls.Add(Me.txtPush)
        Me.TabPage1.Controls.Add(Me.lblSpeech)
        Me.TabPage1.Controls.Add(Me.txtSpeech)
        Me.TabPage1.Controls.Add(Me.lblOut)
        Me.TabPage1.Controls.Add(Me.tsOut)
        Me.TabPage1.Controls.Add(Me.lblSleep)
        Me.TabPage1.Controls.Add(Me.tsSleep)
        Me.TabPage1.Controls.Add(Me.lblLeisure)
        Me.TabPage1.Controls.Add(Me.tsLeisure)
        Me.TabPage1.Controls.Add(Me.lblGeometry)
        Me.TabPage1.Controls.Add(Me.nudLeft)
        Me.TabPage1.Controls.Add(Me.nudTop)
        Me.TabPage1.Controls.Add(Me.nudWidth)
        Me.TabPage1.Controls.Add(Me.nudHeight)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Size = New System.Drawing.Size(604, 490)
        Me.TabPage1.Text = "Button"
        Me.TabPage1.BackColor = System.Drawing.Color.DimGray
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.TabIndex = 16
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lstActions)
        Me.TabPage2.Controls.Add(Me.cboModule)
        Me.TabPage2.Controls.Add(Me.cboFunction)
        Me.TabPage2.Controls.Add(Me.lblDelay)
        Me.TabPage2.Controls.Add(Me.nudDelay)
        Me.TabPage2.Controls.Add(Me.lblSendSignal)
        Me.TabPage2.Controls.Add(Me.txtSendCom)
        Me.TabPage2.Controls.Add(Me.txtSendCmd)
        Me.TabPage2.Controls.Add(Me.cboSendBaud)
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
        Me.TabPage3.Controls.Add(Me.cboTrigDevice1)
        Me.TabPage3.Controls.Add(Me.txtTrigValue1)
        Me.TabPage3.Controls.Add(Me.btnTrigValue1)
        Me.TabPage3.Controls.Add(Me.cboTrigOp)
        Me.TabPage3.Controls.Add(Me.cboTrigDevice2)
        Me.TabPage3.Controls.Add(Me.txtTrigValue2)
        Me.TabPage3.Controls.Add(Me.btnTrigValue2)
        Me.TabPage3.Controls.Add(Me.ckTrigSerial)
        Me.TabPage3.Controls.Add(Me.txtTrigCom)
        Me.TabPage3.Controls.Add(Me.cboTrigBaud)
        Me.TabPage3.Controls.Add(Me.ckTrigHex)
        Me.TabPage3.Controls.Add(Me.gridTrigCmds)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.ckSerialDevice)
        Me.TabPage3.Controls.Add(Me.cboAllSerialDevice)
        Me.TabPage3.Controls.Add(Me.btnSerialCondition)
        Me.TabPage3.Controls.Add(Me.lblSerialCondition)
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
        Me.TabPage4.Controls.Add(Me.cboZDisplayDevice)
        Me.TabPage4.Controls.Add(Me.nudZDisplayCH)
        Me.TabPage4.Controls.Add(Me.lblValue)
        Me.TabPage4.Controls.Add(Me.lblStatusDesc)
        Me.TabPage4.Controls.Add(Me.txtZValue1)
        Me.TabPage4.Controls.Add(Me.txtZDesc1)
        Me.TabPage4.Controls.Add(Me.txtZValue2)
        Me.TabPage4.Controls.Add(Me.txtZDesc2)
        Me.TabPage4.Controls.Add(Me.txtZValue3)
        Me.TabPage4.Controls.Add(Me.txtZDesc3)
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
        Me.TabPageNVR.Controls.Add(Me.lblNVRIP)
        Me.TabPageNVR.Controls.Add(Me.txtNVRIP)
        Me.TabPageNVR.Controls.Add(Me.lblNVRPort)
        Me.TabPageNVR.Controls.Add(Me.txtNVRPort)
        Me.TabPageNVR.Controls.Add(Me.lblNVRUser)
        Me.TabPageNVR.Controls.Add(Me.txtNVRUser)
        Me.TabPageNVR.Controls.Add(Me.lblNVRPW)
        Me.TabPageNVR.Controls.Add(Me.txtNVRPW)
        Me.TabPageNVR.Location = New System.Drawing.Point(4, 26)
        Me.TabPageNVR.Size = New System.Drawing.Size(604, 490)
        Me.TabPageNVR.Text = "NVR"
        Me.TabPageNVR.BackColor = System.Drawing.Color.DimGray
        Me.TabPageNVR.Name = "TabPageNVR"
        Me.TabPageNVR.TabIndex = 20
        '
        'tabVoiceControl
        '
        Me.tabVoiceControl.Controls.Add(Me.ckRokid)
        Me.tabVoiceControl.Controls.Add(Me.cboRokidType)
        Me.tabVoiceControl.Controls.Add(Me.ckTMall)
        Me.tabVoiceControl.Controls.Add(Me.cboTMallType)
        Me.tabVoiceControl.Controls.Add(Me.txtTMallPlace)
        Me.tabVoiceControl.Controls.Add(Me.ckAITek)
        Me.tabVoiceControl.Controls.Add(Me.lblControlWord)
        Me.tabVoiceControl.Controls.Add(Me.txtAITekCmd)
        Me.tabVoiceControl.Controls.Add(Me.lblWord)
        Me.tabVoiceControl.Controls.Add(Me.txtAITekData)
        Me.tabVoiceControl.Controls.Add(Me.lblArea)
        Me.tabVoiceControl.Controls.Add(Me.txtAITekArea)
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
        Me.lblDesc.Location = New System.Drawing.Point(16, 14)
        Me.lblDesc.Size = New System.Drawing.Size(144, 26)
        Me.lblDesc.Text = "Description"
        Me.lblDesc.ForeColor = System.Drawing.Color.White
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.TabIndex = 22
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(160, 12)
        Me.txtDesc.Size = New System.Drawing.Size(426, 28)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.TabIndex = 23
        '
        'lblPW
        '
        Me.lblPW.Location = New System.Drawing.Point(16, 50)
        Me.lblPW.Size = New System.Drawing.Size(144, 26)
        Me.lblPW.Text = "Button Password"
        Me.lblPW.ForeColor = System.Drawing.Color.White
        Me.lblPW.Name = "lblPW"
        Me.lblPW.TabIndex = 24
        '
        'txtPW
        '
        Me.txtPW.Location = New System.Drawing.Point(160, 48)
        Me.txtPW.Size = New System.Drawing.Size(200, 28)
        Me.txtPW.Name = "txtPW"
        Me.txtPW.TabIndex = 25
        '
        'lblHotKey
        '
        Me.lblHotKey.Location = New System.Drawing.Point(16, 86)
        Me.lblHotKey.Size = New System.Drawing.Size(130, 26)
        Me.lblHotKey.Text = "Hot Key"
        Me.lblHotKey.ForeColor = System.Drawing.Color.White
        Me.lblHotKey.Name = "lblHotKey"
        Me.lblHotKey.TabIndex = 26
        '
        'txtHotKey
        '
        Me.txtHotKey.Location = New System.Drawing.Point(160, 84)
        Me.txtHotKey.Size = New System.Drawing.Size(200, 28)
        Me.txtHotKey.Name = "txtHotKey"
        Me.txtHotKey.TabIndex = 27
        '
        'lblPush
        '
        Me.lblPush.Location = New System.Drawing.Point(16, 122)
        Me.lblPush.Size = New System.Drawing.Size(130, 26)
        Me.lblPush.Text = "Push"
        Me.lblPush.ForeColor = System.Drawing.Color.White
        Me.lblPush.Name = "lblPush"
        Me.lblPush.TabIndex = 28
        '
        'txtPush
        '
        Me.txtPush.Location = New System.Drawing.Point(160, 120)
        Me.txtPush.Size = New System.Drawing.Size(426, 28)
        Me.txtPush.Name = "txtPush"
        Me.txtPush.TabIndex = 29
        '
        'lblSpeech
        '
        Me.lblSpeech.Location = New System.Drawing.Point(16, 158)
        Me.lblSpeech.Size = New System.Drawing.Size(130, 26)
        Me.lblSpeech.Text = "Speech"
        Me.lblSpeech.ForeColor = System.Drawing.Color.White
        Me.lblSpeech.Name = "lblSpeech"
        Me.lblSpeech.TabIndex = 30
        '
        'txtSpeech
        '
        Me.txtSpeech.Location = New System.Drawing.Point(160, 156)
        Me.txtSpeech.Size = New System.Drawing.Size(426, 28)
        Me.txtSpeech.Name = "txtSpeech"
        Me.txtSpeech.TabIndex = 31
        '
        'lblOut
        '
        Me.lblOut.Location = New System.Drawing.Point(16, 204)
        Me.lblOut.Size = New System.Drawing.Size(140, 26)
        Me.lblOut.Text = "Out"
        Me.lblOut.ForeColor = System.Drawing.Color.White
        Me.lblOut.Name = "lblOut"
        Me.lblOut.TabIndex = 32
        '
        'tsOut
        '
        Me.tsOut.Location = New System.Drawing.Point(160, 200)
        Me.tsOut.Size = New System.Drawing.Size(80, 30)
        Me.tsOut.Name = "tsOut"
        Me.tsOut.TabIndex = 33
        '
        'lblSleep
        '
        Me.lblSleep.Location = New System.Drawing.Point(16, 244)
        Me.lblSleep.Size = New System.Drawing.Size(140, 26)
        Me.lblSleep.Text = "Sleep"
        Me.lblSleep.ForeColor = System.Drawing.Color.White
        Me.lblSleep.Name = "lblSleep"
        Me.lblSleep.TabIndex = 34
        '
        'tsSleep
        '
        Me.tsSleep.Location = New System.Drawing.Point(160, 240)
        Me.tsSleep.Size = New System.Drawing.Size(80, 30)
        Me.tsSleep.Name = "tsSleep"
        Me.tsSleep.TabIndex = 35
        '
        'lblLeisure
        '
        Me.lblLeisure.Location = New System.Drawing.Point(16, 284)
        Me.lblLeisure.Size = New System.Drawing.Size(140, 26)
        Me.lblLeisure.Text = "Leisure"
        Me.lblLeisure.ForeColor = System.Drawing.Color.White
        Me.lblLeisure.Name = "lblLeisure"
        Me.lblLeisure.TabIndex = 36
        '
        'tsLeisure
        '
        Me.tsLeisure.Location = New System.Drawing.Point(160, 280)
        Me.tsLeisure.Size = New System.Drawing.Size(80, 30)
        Me.tsLeisure.Name = "tsLeisure"
        Me.tsLeisure.TabIndex = 37
        '
        'lblGeometry
        '
        Me.lblGeometry.Location = New System.Drawing.Point(16, 330)
        Me.lblGeometry.Size = New System.Drawing.Size(570, 26)
        Me.lblGeometry.Text = "Left / Top / Width / Height"
        Me.lblGeometry.ForeColor = System.Drawing.Color.White
        Me.lblGeometry.Name = "lblGeometry"
        Me.lblGeometry.TabIndex = 38
        '
        'nudLeft
        '
        Me.nudLeft.Location = New System.Drawing.Point(16, 360)
        Me.nudLeft.Size = New System.Drawing.Size(100, 28)
        Me.nudLeft.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.nudLeft.Name = "nudLeft"
        Me.nudLeft.TabIndex = 39
        '
        'nudTop
        '
        Me.nudTop.Location = New System.Drawing.Point(126, 360)
        Me.nudTop.Size = New System.Drawing.Size(100, 28)
        Me.nudTop.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.nudTop.Name = "nudTop"
        Me.nudTop.TabIndex = 40
        '
        'nudWidth
        '
        Me.nudWidth.Location = New System.Drawing.Point(236, 360)
        Me.nudWidth.Size = New System.Drawing.Size(100, 28)
        Me.nudWidth.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.nudWidth.Name = "nudWidth"
        Me.nudWidth.TabIndex = 41
        '
        'nudHeight
        '
        Me.nudHeight.Location = New System.Drawing.Point(346, 360)
        Me.nudHeight.Size = New System.Drawing.Size(100, 28)
        Me.nudHeight.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.nudHeight.Name = "nudHeight"
        Me.nudHeight.TabIndex = 42
        '
        'lstActions
        '
        Me.lstActions.Location = New System.Drawing.Point(16, 12)
        Me.lstActions.Size = New System.Drawing.Size(570, 244)
        Me.lstActions.FormattingEnabled = True
        Me.lstActions.Name = "lstActions"
        Me.lstActions.TabIndex = 43
        '
        'cboModule
        '
        Me.cboModule.Location = New System.Drawing.Point(16, 268)
        Me.cboModule.Size = New System.Drawing.Size(570, 28)
        Me.cboModule.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboModule.Name = "cboModule"
        Me.cboModule.TabIndex = 44
        '
        'cboFunction
        '
        Me.cboFunction.Location = New System.Drawing.Point(16, 304)
        Me.cboFunction.Size = New System.Drawing.Size(400, 28)
        Me.cboFunction.Name = "cboFunction"
        Me.cboFunction.TabIndex = 45
        '
        'lblDelay
        '
        Me.lblDelay.Location = New System.Drawing.Point(426, 306)
        Me.lblDelay.Size = New System.Drawing.Size(60, 26)
        Me.lblDelay.Text = "Delay"
        Me.lblDelay.ForeColor = System.Drawing.Color.White
        Me.lblDelay.Name = "lblDelay"
        Me.lblDelay.TabIndex = 46
        '
        'nudDelay
        '
        Me.nudDelay.Location = New System.Drawing.Point(490, 304)
        Me.nudDelay.Size = New System.Drawing.Size(96, 28)
        Me.nudDelay.DecimalPlaces = 1
        Me.nudDelay.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nudDelay.Name = "nudDelay"
        Me.nudDelay.TabIndex = 47
        '
        'lblSendSignal
        '
        Me.lblSendSignal.Location = New System.Drawing.Point(16, 352)
        Me.lblSendSignal.Size = New System.Drawing.Size(570, 26)
        Me.lblSendSignal.Text = "Send Signal (port, command, baud)"
        Me.lblSendSignal.ForeColor = System.Drawing.Color.White
        Me.lblSendSignal.Name = "lblSendSignal"
        Me.lblSendSignal.TabIndex = 48
        '
        'txtSendCom
        '
        Me.txtSendCom.Location = New System.Drawing.Point(16, 382)
        Me.txtSendCom.Size = New System.Drawing.Size(100, 28)
        Me.txtSendCom.Name = "txtSendCom"
        Me.txtSendCom.TabIndex = 49
        '
        'txtSendCmd
        '
        Me.txtSendCmd.Location = New System.Drawing.Point(126, 382)
        Me.txtSendCmd.Size = New System.Drawing.Size(330, 28)
        Me.txtSendCmd.Name = "txtSendCmd"
        Me.txtSendCmd.TabIndex = 50
        '
        'cboSendBaud
        '
        Me.cboSendBaud.Location = New System.Drawing.Point(466, 382)
        Me.cboSendBaud.Size = New System.Drawing.Size(120, 28)
        Me.cboSendBaud.Items.AddRange(New Object() {"2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.cboSendBaud.Name = "cboSendBaud"
        Me.cboSendBaud.TabIndex = 51
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 14)
        Me.Label3.Size = New System.Drawing.Size(250, 26)
        Me.Label3.Text = "Set Trigger Condition"
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 52
        '
        'EditTriggerEnable
        '
        Me.EditTriggerEnable.Location = New System.Drawing.Point(280, 12)
        Me.EditTriggerEnable.Size = New System.Drawing.Size(120, 26)
        Me.EditTriggerEnable.Text = "Enable"
        Me.EditTriggerEnable.ForeColor = System.Drawing.Color.White
        Me.EditTriggerEnable.Name = "EditTriggerEnable"
        Me.EditTriggerEnable.TabIndex = 53
        '
        'cboTrigDevice1
        '
        Me.cboTrigDevice1.Location = New System.Drawing.Point(16, 48)
        Me.cboTrigDevice1.Size = New System.Drawing.Size(400, 28)
        Me.cboTrigDevice1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrigDevice1.Name = "cboTrigDevice1"
        Me.cboTrigDevice1.TabIndex = 54
        '
        'txtTrigValue1
        '
        Me.txtTrigValue1.Location = New System.Drawing.Point(426, 48)
        Me.txtTrigValue1.Size = New System.Drawing.Size(110, 28)
        Me.txtTrigValue1.Name = "txtTrigValue1"
        Me.txtTrigValue1.TabIndex = 55
        '
        'btnTrigValue1
        '
        Me.btnTrigValue1.Location = New System.Drawing.Point(540, 46)
        Me.btnTrigValue1.Size = New System.Drawing.Size(46, 32)
        Me.btnTrigValue1.Text = "..."
        Me.btnTrigValue1.BackColor = System.Drawing.Color.DimGray
        Me.btnTrigValue1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTrigValue1.ForeColor = System.Drawing.Color.White
        Me.btnTrigValue1.UseVisualStyleBackColor = False
        Me.btnTrigValue1.Name = "btnTrigValue1"
        Me.btnTrigValue1.TabIndex = 56
        '
        'cboTrigOp
        '
        Me.cboTrigOp.Location = New System.Drawing.Point(16, 84)
        Me.cboTrigOp.Size = New System.Drawing.Size(80, 28)
        Me.cboTrigOp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrigOp.Items.AddRange(New Object() {"", "AND", "OR"})
        Me.cboTrigOp.Name = "cboTrigOp"
        Me.cboTrigOp.TabIndex = 57
        '
        'cboTrigDevice2
        '
        Me.cboTrigDevice2.Location = New System.Drawing.Point(106, 84)
        Me.cboTrigDevice2.Size = New System.Drawing.Size(310, 28)
        Me.cboTrigDevice2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrigDevice2.Name = "cboTrigDevice2"
        Me.cboTrigDevice2.TabIndex = 58
        '
        'txtTrigValue2
        '
        Me.txtTrigValue2.Location = New System.Drawing.Point(426, 84)
        Me.txtTrigValue2.Size = New System.Drawing.Size(110, 28)
        Me.txtTrigValue2.Name = "txtTrigValue2"
        Me.txtTrigValue2.TabIndex = 59
        '
        'btnTrigValue2
        '
        Me.btnTrigValue2.Location = New System.Drawing.Point(540, 82)
        Me.btnTrigValue2.Size = New System.Drawing.Size(46, 32)
        Me.btnTrigValue2.Text = "..."
        Me.btnTrigValue2.BackColor = System.Drawing.Color.DimGray
        Me.btnTrigValue2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTrigValue2.ForeColor = System.Drawing.Color.White
        Me.btnTrigValue2.UseVisualStyleBackColor = False
        Me.btnTrigValue2.Name = "btnTrigValue2"
        Me.btnTrigValue2.TabIndex = 60
        '
        'ckTrigSerial
        '
        Me.ckTrigSerial.Location = New System.Drawing.Point(16, 124)
        Me.ckTrigSerial.Size = New System.Drawing.Size(110, 26)
        Me.ckTrigSerial.Text = "Serial"
        Me.ckTrigSerial.ForeColor = System.Drawing.Color.White
        Me.ckTrigSerial.Name = "ckTrigSerial"
        Me.ckTrigSerial.TabIndex = 61
        '
        'txtTrigCom
        '
        Me.txtTrigCom.Location = New System.Drawing.Point(130, 122)
        Me.txtTrigCom.Size = New System.Drawing.Size(100, 28)
        Me.txtTrigCom.Name = "txtTrigCom"
        Me.txtTrigCom.TabIndex = 62
        '
        'cboTrigBaud
        '
        Me.cboTrigBaud.Location = New System.Drawing.Point(240, 122)
        Me.cboTrigBaud.Size = New System.Drawing.Size(110, 28)
        Me.cboTrigBaud.Items.AddRange(New Object() {"2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.cboTrigBaud.Name = "cboTrigBaud"
        Me.cboTrigBaud.TabIndex = 63
        '
        'ckTrigHex
        '
        Me.ckTrigHex.Location = New System.Drawing.Point(360, 124)
        Me.ckTrigHex.Size = New System.Drawing.Size(80, 26)
        Me.ckTrigHex.Text = "HEX"
        Me.ckTrigHex.ForeColor = System.Drawing.Color.White
        Me.ckTrigHex.Name = "ckTrigHex"
        Me.ckTrigHex.TabIndex = 64
        '
        'gridTrigCmds
        '
        Me.gridTrigCmds.Location = New System.Drawing.Point(16, 158)
        Me.gridTrigCmds.Size = New System.Drawing.Size(570, 130)
        Me.gridTrigCmds.AllowUserToAddRows = False
        Me.gridTrigCmds.AllowUserToDeleteRows = False
        Me.gridTrigCmds.RowHeadersVisible = False
        Me.gridTrigCmds.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridTrigCmds.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridTrigCmds.Columns.Add("Cmd", "Command")
        Me.gridTrigCmds.Columns.Add("Desc", "Description")
        Me.gridTrigCmds.Columns.Add("Period", "Ignore (s)")
        Me.gridTrigCmds.Rows.Add(4)
        Me.gridTrigCmds.Name = "gridTrigCmds"
        Me.gridTrigCmds.TabIndex = 65
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 302)
        Me.Label4.Size = New System.Drawing.Size(250, 26)
        Me.Label4.Text = "Set Trigger Condition"
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 66
        '
        'ckSerialDevice
        '
        Me.ckSerialDevice.Location = New System.Drawing.Point(280, 300)
        Me.ckSerialDevice.Size = New System.Drawing.Size(120, 26)
        Me.ckSerialDevice.Text = "Enable"
        Me.ckSerialDevice.ForeColor = System.Drawing.Color.White
        Me.ckSerialDevice.Name = "ckSerialDevice"
        Me.ckSerialDevice.TabIndex = 67
        '
        'cboAllSerialDevice
        '
        Me.cboAllSerialDevice.Location = New System.Drawing.Point(16, 336)
        Me.cboAllSerialDevice.Size = New System.Drawing.Size(300, 28)
        Me.cboAllSerialDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAllSerialDevice.DisplayMember = "Name"
        Me.cboAllSerialDevice.Name = "cboAllSerialDevice"
        Me.cboAllSerialDevice.TabIndex = 68
        '
        'btnSerialCondition
        '
        Me.btnSerialCondition.Location = New System.Drawing.Point(326, 334)
        Me.btnSerialCondition.Size = New System.Drawing.Size(46, 32)
        Me.btnSerialCondition.Text = "..."
        Me.btnSerialCondition.BackColor = System.Drawing.Color.DimGray
        Me.btnSerialCondition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSerialCondition.ForeColor = System.Drawing.Color.White
        Me.btnSerialCondition.UseVisualStyleBackColor = False
        Me.btnSerialCondition.Name = "btnSerialCondition"
        Me.btnSerialCondition.TabIndex = 69
        '
        'lblSerialCondition
        '
        Me.lblSerialCondition.Location = New System.Drawing.Point(380, 338)
        Me.lblSerialCondition.Size = New System.Drawing.Size(206, 26)
        Me.lblSerialCondition.Text = ""
        Me.lblSerialCondition.ForeColor = System.Drawing.Color.White
        Me.lblSerialCondition.UseMnemonic = False
        Me.lblSerialCondition.Name = "lblSerialCondition"
        Me.lblSerialCondition.TabIndex = 70
        '
        'lblSerialDeviceStatus
        '
        Me.lblSerialDeviceStatus.Location = New System.Drawing.Point(16, 376)
        Me.lblSerialDeviceStatus.Size = New System.Drawing.Size(570, 26)
        Me.lblSerialDeviceStatus.Text = ""
        Me.lblSerialDeviceStatus.ForeColor = System.Drawing.Color.White
        Me.lblSerialDeviceStatus.Name = "lblSerialDeviceStatus"
        Me.lblSerialDeviceStatus.TabIndex = 71
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 14)
        Me.Label7.Size = New System.Drawing.Size(150, 26)
        Me.Label7.Text = "Status"
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 72
        '
        'ckZDisplay
        '
        Me.ckZDisplay.Location = New System.Drawing.Point(180, 12)
        Me.ckZDisplay.Size = New System.Drawing.Size(120, 26)
        Me.ckZDisplay.Text = "Enable"
        Me.ckZDisplay.ForeColor = System.Drawing.Color.White
        Me.ckZDisplay.Name = "ckZDisplay"
        Me.ckZDisplay.TabIndex = 73
        '
        'cboZDisplayDevice
        '
        Me.cboZDisplayDevice.Location = New System.Drawing.Point(16, 48)
        Me.cboZDisplayDevice.Size = New System.Drawing.Size(450, 28)
        Me.cboZDisplayDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboZDisplayDevice.Name = "cboZDisplayDevice"
        Me.cboZDisplayDevice.TabIndex = 74
        '
        'nudZDisplayCH
        '
        Me.nudZDisplayCH.Location = New System.Drawing.Point(476, 48)
        Me.nudZDisplayCH.Size = New System.Drawing.Size(110, 28)
        Me.nudZDisplayCH.Name = "nudZDisplayCH"
        Me.nudZDisplayCH.TabIndex = 75
        '
        'lblValue
        '
        Me.lblValue.Location = New System.Drawing.Point(16, 90)
        Me.lblValue.Size = New System.Drawing.Size(120, 26)
        Me.lblValue.Text = "Value"
        Me.lblValue.ForeColor = System.Drawing.Color.White
        Me.lblValue.Name = "lblValue"
        Me.lblValue.TabIndex = 76
        '
        'lblStatusDesc
        '
        Me.lblStatusDesc.Location = New System.Drawing.Point(150, 90)
        Me.lblStatusDesc.Size = New System.Drawing.Size(150, 26)
        Me.lblStatusDesc.Text = "Description"
        Me.lblStatusDesc.ForeColor = System.Drawing.Color.White
        Me.lblStatusDesc.Name = "lblStatusDesc"
        Me.lblStatusDesc.TabIndex = 77
        '
        'txtZValue1
        '
        Me.txtZValue1.Location = New System.Drawing.Point(16, 122)
        Me.txtZValue1.Size = New System.Drawing.Size(120, 28)
        Me.txtZValue1.Name = "txtZValue1"
        Me.txtZValue1.TabIndex = 78
        '
        'txtZDesc1
        '
        Me.txtZDesc1.Location = New System.Drawing.Point(150, 122)
        Me.txtZDesc1.Size = New System.Drawing.Size(300, 28)
        Me.txtZDesc1.Name = "txtZDesc1"
        Me.txtZDesc1.TabIndex = 79
        '
        'txtZValue2
        '
        Me.txtZValue2.Location = New System.Drawing.Point(16, 158)
        Me.txtZValue2.Size = New System.Drawing.Size(120, 28)
        Me.txtZValue2.Name = "txtZValue2"
        Me.txtZValue2.TabIndex = 80
        '
        'txtZDesc2
        '
        Me.txtZDesc2.Location = New System.Drawing.Point(150, 158)
        Me.txtZDesc2.Size = New System.Drawing.Size(300, 28)
        Me.txtZDesc2.Name = "txtZDesc2"
        Me.txtZDesc2.TabIndex = 81
        '
        'txtZValue3
        '
        Me.txtZValue3.Location = New System.Drawing.Point(16, 194)
        Me.txtZValue3.Size = New System.Drawing.Size(120, 28)
        Me.txtZValue3.Name = "txtZValue3"
        Me.txtZValue3.TabIndex = 82
        '
        'txtZDesc3
        '
        Me.txtZDesc3.Location = New System.Drawing.Point(150, 194)
        Me.txtZDesc3.Size = New System.Drawing.Size(300, 28)
        Me.txtZDesc3.Name = "txtZDesc3"
        Me.txtZDesc3.TabIndex = 83
        '
        'ckNVREnable
        '
        Me.ckNVREnable.Location = New System.Drawing.Point(16, 14)
        Me.ckNVREnable.Size = New System.Drawing.Size(120, 26)
        Me.ckNVREnable.Text = "Enable"
        Me.ckNVREnable.ForeColor = System.Drawing.Color.White
        Me.ckNVREnable.Name = "ckNVREnable"
        Me.ckNVREnable.TabIndex = 84
        '
        'lblNVRIP
        '
        Me.lblNVRIP.Location = New System.Drawing.Point(16, 52)
        Me.lblNVRIP.Size = New System.Drawing.Size(130, 26)
        Me.lblNVRIP.Text = "IP"
        Me.lblNVRIP.ForeColor = System.Drawing.Color.White
        Me.lblNVRIP.Name = "lblNVRIP"
        Me.lblNVRIP.TabIndex = 85
        '
        'txtNVRIP
        '
        Me.txtNVRIP.Location = New System.Drawing.Point(150, 50)
        Me.txtNVRIP.Size = New System.Drawing.Size(250, 28)
        Me.txtNVRIP.Name = "txtNVRIP"
        Me.txtNVRIP.TabIndex = 86
        '
        'lblNVRPort
        '
        Me.lblNVRPort.Location = New System.Drawing.Point(16, 88)
        Me.lblNVRPort.Size = New System.Drawing.Size(130, 26)
        Me.lblNVRPort.Text = "Port"
        Me.lblNVRPort.ForeColor = System.Drawing.Color.White
        Me.lblNVRPort.Name = "lblNVRPort"
        Me.lblNVRPort.TabIndex = 87
        '
        'txtNVRPort
        '
        Me.txtNVRPort.Location = New System.Drawing.Point(150, 86)
        Me.txtNVRPort.Size = New System.Drawing.Size(250, 28)
        Me.txtNVRPort.Name = "txtNVRPort"
        Me.txtNVRPort.TabIndex = 88
        '
        'lblNVRUser
        '
        Me.lblNVRUser.Location = New System.Drawing.Point(16, 124)
        Me.lblNVRUser.Size = New System.Drawing.Size(130, 26)
        Me.lblNVRUser.Text = "User"
        Me.lblNVRUser.ForeColor = System.Drawing.Color.White
        Me.lblNVRUser.Name = "lblNVRUser"
        Me.lblNVRUser.TabIndex = 89
        '
        'txtNVRUser
        '
        Me.txtNVRUser.Location = New System.Drawing.Point(150, 122)
        Me.txtNVRUser.Size = New System.Drawing.Size(250, 28)
        Me.txtNVRUser.Name = "txtNVRUser"
        Me.txtNVRUser.TabIndex = 90
        '
        'lblNVRPW
        '
        Me.lblNVRPW.Location = New System.Drawing.Point(16, 160)
        Me.lblNVRPW.Size = New System.Drawing.Size(130, 26)
        Me.lblNVRPW.Text = "Password"
        Me.lblNVRPW.ForeColor = System.Drawing.Color.White
        Me.lblNVRPW.Name = "lblNVRPW"
        Me.lblNVRPW.TabIndex = 91
        '
        'txtNVRPW
        '
        Me.txtNVRPW.Location = New System.Drawing.Point(150, 158)
        Me.txtNVRPW.Size = New System.Drawing.Size(250, 28)
        Me.txtNVRPW.Name = "txtNVRPW"
        Me.txtNVRPW.TabIndex = 92
        '
        'ckRokid
        '
        Me.ckRokid.Location = New System.Drawing.Point(16, 14)
        Me.ckRokid.Size = New System.Drawing.Size(130, 26)
        Me.ckRokid.Text = "Rokid"
        Me.ckRokid.ForeColor = System.Drawing.Color.White
        Me.ckRokid.Name = "ckRokid"
        Me.ckRokid.TabIndex = 93
        '
        'cboRokidType
        '
        Me.cboRokidType.Location = New System.Drawing.Point(150, 12)
        Me.cboRokidType.Size = New System.Drawing.Size(120, 28)
        Me.cboRokidType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRokidType.Items.AddRange(New Object() {"on", "off", "scene"})
        Me.cboRokidType.Name = "cboRokidType"
        Me.cboRokidType.TabIndex = 94
        '
        'ckTMall
        '
        Me.ckTMall.Location = New System.Drawing.Point(16, 50)
        Me.ckTMall.Size = New System.Drawing.Size(130, 26)
        Me.ckTMall.Text = "TMall"
        Me.ckTMall.ForeColor = System.Drawing.Color.White
        Me.ckTMall.Name = "ckTMall"
        Me.ckTMall.TabIndex = 95
        '
        'cboTMallType
        '
        Me.cboTMallType.Location = New System.Drawing.Point(150, 48)
        Me.cboTMallType.Size = New System.Drawing.Size(120, 28)
        Me.cboTMallType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTMallType.Items.AddRange(New Object() {"on", "off", "scene"})
        Me.cboTMallType.Name = "cboTMallType"
        Me.cboTMallType.TabIndex = 96
        '
        'txtTMallPlace
        '
        Me.txtTMallPlace.Location = New System.Drawing.Point(280, 48)
        Me.txtTMallPlace.Size = New System.Drawing.Size(150, 28)
        Me.txtTMallPlace.Name = "txtTMallPlace"
        Me.txtTMallPlace.TabIndex = 97
        '
        'ckAITek
        '
        Me.ckAITek.Location = New System.Drawing.Point(16, 86)
        Me.ckAITek.Size = New System.Drawing.Size(130, 26)
        Me.ckAITek.Text = "AITek"
        Me.ckAITek.ForeColor = System.Drawing.Color.White
        Me.ckAITek.Name = "ckAITek"
        Me.ckAITek.TabIndex = 98
        '
        'lblControlWord
        '
        Me.lblControlWord.Location = New System.Drawing.Point(16, 122)
        Me.lblControlWord.Size = New System.Drawing.Size(130, 26)
        Me.lblControlWord.Text = "Control Word"
        Me.lblControlWord.ForeColor = System.Drawing.Color.White
        Me.lblControlWord.Name = "lblControlWord"
        Me.lblControlWord.TabIndex = 99
        '
        'txtAITekCmd
        '
        Me.txtAITekCmd.Location = New System.Drawing.Point(150, 120)
        Me.txtAITekCmd.Size = New System.Drawing.Size(200, 28)
        Me.txtAITekCmd.Name = "txtAITekCmd"
        Me.txtAITekCmd.TabIndex = 100
        '
        'lblWord
        '
        Me.lblWord.Location = New System.Drawing.Point(16, 158)
        Me.lblWord.Size = New System.Drawing.Size(130, 26)
        Me.lblWord.Text = "Name"
        Me.lblWord.ForeColor = System.Drawing.Color.White
        Me.lblWord.Name = "lblWord"
        Me.lblWord.TabIndex = 101
        '
        'txtAITekData
        '
        Me.txtAITekData.Location = New System.Drawing.Point(150, 156)
        Me.txtAITekData.Size = New System.Drawing.Size(200, 28)
        Me.txtAITekData.Name = "txtAITekData"
        Me.txtAITekData.TabIndex = 102
        '
        'lblArea
        '
        Me.lblArea.Location = New System.Drawing.Point(16, 194)
        Me.lblArea.Size = New System.Drawing.Size(130, 26)
        Me.lblArea.Text = "Area"
        Me.lblArea.ForeColor = System.Drawing.Color.White
        Me.lblArea.Name = "lblArea"
        Me.lblArea.TabIndex = 103
        '
        'txtAITekArea
        '
        Me.txtAITekArea.Location = New System.Drawing.Point(150, 192)
        Me.txtAITekArea.Size = New System.Drawing.Size(200, 28)
        Me.txtAITekArea.Name = "txtAITekArea"
        Me.txtAITekArea.TabIndex = 104
        '
        'lblRokidHint
        '
        Me.lblRokidHint.Location = New System.Drawing.Point(16, 240)
        Me.lblRokidHint.Size = New System.Drawing.Size(570, 60)
        Me.lblRokidHint.Text = ""
        Me.lblRokidHint.ForeColor = System.Drawing.Color.White
        Me.lblRokidHint.Name = "lblRokidHint"
        Me.lblRokidHint.TabIndex = 105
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
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblPW As System.Windows.Forms.Label
    Friend WithEvents txtPW As System.Windows.Forms.TextBox
    Friend WithEvents lblHotKey As System.Windows.Forms.Label
    Friend WithEvents txtHotKey As System.Windows.Forms.TextBox
    Friend WithEvents lblPush As System.Windows.Forms.Label
    Friend WithEvents txtPush As System.Windows.Forms.TextBox
    Friend WithEvents lblSpeech As System.Windows.Forms.Label
    Friend WithEvents txtSpeech As System.Windows.Forms.TextBox
    Friend WithEvents lblOut As System.Windows.Forms.Label
    Friend WithEvents tsOut As ToggleSwitch
    Friend WithEvents lblSleep As System.Windows.Forms.Label
    Friend WithEvents tsSleep As ToggleSwitch
    Friend WithEvents lblLeisure As System.Windows.Forms.Label
    Friend WithEvents tsLeisure As ToggleSwitch
    Friend WithEvents lblGeometry As System.Windows.Forms.Label
    Friend WithEvents nudLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents lstActions As System.Windows.Forms.ListBox
    Friend WithEvents cboModule As System.Windows.Forms.ComboBox
    Friend WithEvents cboFunction As System.Windows.Forms.ComboBox
    Friend WithEvents lblDelay As System.Windows.Forms.Label
    Friend WithEvents nudDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSendSignal As System.Windows.Forms.Label
    Friend WithEvents txtSendCom As System.Windows.Forms.TextBox
    Friend WithEvents txtSendCmd As System.Windows.Forms.TextBox
    Friend WithEvents cboSendBaud As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents EditTriggerEnable As System.Windows.Forms.CheckBox
    Friend WithEvents cboTrigDevice1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtTrigValue1 As System.Windows.Forms.TextBox
    Friend WithEvents btnTrigValue1 As System.Windows.Forms.Button
    Friend WithEvents cboTrigOp As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrigDevice2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtTrigValue2 As System.Windows.Forms.TextBox
    Friend WithEvents btnTrigValue2 As System.Windows.Forms.Button
    Friend WithEvents ckTrigSerial As System.Windows.Forms.CheckBox
    Friend WithEvents txtTrigCom As System.Windows.Forms.TextBox
    Friend WithEvents cboTrigBaud As System.Windows.Forms.ComboBox
    Friend WithEvents ckTrigHex As System.Windows.Forms.CheckBox
    Friend WithEvents gridTrigCmds As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ckSerialDevice As System.Windows.Forms.CheckBox
    Friend WithEvents cboAllSerialDevice As System.Windows.Forms.ComboBox
    Friend WithEvents btnSerialCondition As System.Windows.Forms.Button
    Friend WithEvents lblSerialCondition As System.Windows.Forms.Label
    Friend WithEvents lblSerialDeviceStatus As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ckZDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents cboZDisplayDevice As System.Windows.Forms.ComboBox
    Friend WithEvents nudZDisplayCH As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents lblStatusDesc As System.Windows.Forms.Label
    Friend WithEvents txtZValue1 As System.Windows.Forms.TextBox
    Friend WithEvents txtZDesc1 As System.Windows.Forms.TextBox
    Friend WithEvents txtZValue2 As System.Windows.Forms.TextBox
    Friend WithEvents txtZDesc2 As System.Windows.Forms.TextBox
    Friend WithEvents txtZValue3 As System.Windows.Forms.TextBox
    Friend WithEvents txtZDesc3 As System.Windows.Forms.TextBox
    Friend WithEvents ckNVREnable As System.Windows.Forms.CheckBox
    Friend WithEvents lblNVRIP As System.Windows.Forms.Label
    Friend WithEvents txtNVRIP As System.Windows.Forms.TextBox
    Friend WithEvents lblNVRPort As System.Windows.Forms.Label
    Friend WithEvents txtNVRPort As System.Windows.Forms.TextBox
    Friend WithEvents lblNVRUser As System.Windows.Forms.Label
    Friend WithEvents txtNVRUser As System.Windows.Forms.TextBox
    Friend WithEvents lblNVRPW As System.Windows.Forms.Label
    Friend WithEvents txtNVRPW As System.Windows.Forms.TextBox
    Friend WithEvents ckRokid As System.Windows.Forms.CheckBox
    Friend WithEvents cboRokidType As System.Windows.Forms.ComboBox
    Friend WithEvents ckTMall As System.Windows.Forms.CheckBox
    Friend WithEvents cboTMallType As System.Windows.Forms.ComboBox
    Friend WithEvents txtTMallPlace As System.Windows.Forms.TextBox
    Friend WithEvents ckAITek As System.Windows.Forms.CheckBox
    Friend WithEvents lblControlWord As System.Windows.Forms.Label
    Friend WithEvents txtAITekCmd As System.Windows.Forms.TextBox
    Friend WithEvents lblWord As System.Windows.Forms.Label
    Friend WithEvents txtAITekData As System.Windows.Forms.TextBox
    Friend WithEvents lblArea As System.Windows.Forms.Label
    Friend WithEvents txtAITekArea As System.Windows.Forms.TextBox
    Friend WithEvents lblRokidHint As System.Windows.Forms.Label
End Class
