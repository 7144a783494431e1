<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmMain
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
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DropDownOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FunctionKeySettingToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblRemoteControl = New System.Windows.Forms.Label()
        Me.lblRokid2 = New System.Windows.Forms.Label()
        Me.CCTV = New System.Windows.Forms.Label()
        Me.btnAtDog = New System.Windows.Forms.Button()
        Me.BtnSchedule = New System.Windows.Forms.Button()
        Me.CPUlbl = New System.Windows.Forms.Label()
        Me.UseSaver2 = New System.Windows.Forms.Label()
        Me.btnSaverRecord2 = New System.Windows.Forms.PictureBox()
        Me.lblSound2 = New System.Windows.Forms.Label()
        Me.lblChangePW = New System.Windows.Forms.Label()
        Me.lblKeySN2 = New System.Windows.Forms.Label()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.lblLanguage = New System.Windows.Forms.Label()
        Me.rdCHT = New System.Windows.Forms.RadioButton()
        Me.rdCHS = New System.Windows.Forms.RadioButton()
        Me.rdEn = New System.Windows.Forms.RadioButton()
        Me.lblShortcut = New System.Windows.Forms.Label()
        Me.btnShortcut = New System.Windows.Forms.Button()
        Me.btnAddShortcut = New System.Windows.Forms.Button()
        Me.btnDelShortcut = New System.Windows.Forms.Button()
        Me.btnRunShortcut = New System.Windows.Forms.Button()
        Me.btnExitShortcut = New System.Windows.Forms.Button()
        Me.btnShutdown = New System.Windows.Forms.Button()
        Me.btnRestart = New System.Windows.Forms.Button()
        Me.btnLogOff = New System.Windows.Forms.Button()
        Me.btnAddLeftButton2 = New System.Windows.Forms.Button()
        Me.btnAddRightButton2 = New System.Windows.Forms.Button()
        Me.btnSpeechRecognition = New System.Windows.Forms.Button()
        Me.btnEnableSR = New System.Windows.Forms.CheckBox()
        Me.lblPushNotification2 = New System.Windows.Forms.Label()
        Me.lblHotKeyTitle = New System.Windows.Forms.Label()
        Me.tgHotkey = New System.Windows.Forms.PictureBox()
        Me.lblOut = New System.Windows.Forms.Label()
        Me.lblSLEEP = New System.Windows.Forms.Label()
        Me.lblLEISURE = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.FuncDesc = New System.Windows.Forms.Label()
        Me.TimerPBar = New System.Windows.Forms.Timer(Me.components)
        Me.TimerTrail = New System.Windows.Forms.Timer(Me.components)
        Me.pnlOption = New System.Windows.Forms.Panel()
        Me.PBar = New System.Windows.Forms.ProgressBar()
        Me.picUserLogo = New System.Windows.Forms.PictureBox()
        CType(Me.btnSaverRecord2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tgHotkey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUserLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlOption.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DropDownOption})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Size = New System.Drawing.Size(1366, 24)
        Me.MenuStrip1.BackColor = System.Drawing.Color.Black
        Me.MenuStrip1.ForeColor = System.Drawing.Color.White
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.TabIndex = 0
        '
        'DropDownOption
        '
        Me.DropDownOption.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingToolStripMenuItem, Me.FunctionKeySettingToolStripMenuItem2})
        Me.DropDownOption.Text = "OPTIONS"
        Me.DropDownOption.Name = "DropDownOption"
        '
        'SettingToolStripMenuItem
        '
        Me.SettingToolStripMenuItem.Text = "SETTING"
        Me.SettingToolStripMenuItem.Name = "SettingToolStripMenuItem"
        '
        'FunctionKeySettingToolStripMenuItem2
        '
        Me.FunctionKeySettingToolStripMenuItem2.Text = "FUNCTION KEY"
        Me.FunctionKeySettingToolStripMenuItem2.Name = "FunctionKeySettingToolStripMenuItem2"
        '
        'lblRemoteControl
        '
        Me.lblRemoteControl.Location = New System.Drawing.Point(10, 32)
        Me.lblRemoteControl.Size = New System.Drawing.Size(100, 34)
        Me.lblRemoteControl.Text = "INTERNET"
        Me.lblRemoteControl.ForeColor = System.Drawing.Color.White
        Me.lblRemoteControl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRemoteControl.Name = "lblRemoteControl"
        Me.lblRemoteControl.TabIndex = 1
        '
        'lblRokid2
        '
        Me.lblRokid2.Location = New System.Drawing.Point(116, 32)
        Me.lblRokid2.Size = New System.Drawing.Size(100, 34)
        Me.lblRokid2.Text = "Rokid"
        Me.lblRokid2.ForeColor = System.Drawing.Color.White
        Me.lblRokid2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRokid2.Name = "lblRokid2"
        Me.lblRokid2.TabIndex = 2
        '
        'CCTV
        '
        Me.CCTV.Location = New System.Drawing.Point(222, 32)
        Me.CCTV.Size = New System.Drawing.Size(100, 34)
        Me.CCTV.Text = "H.O.T"
        Me.CCTV.ForeColor = System.Drawing.Color.White
        Me.CCTV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CCTV.Name = "CCTV"
        Me.CCTV.TabIndex = 3
        '
        'btnAtDog
        '
        Me.btnAtDog.Location = New System.Drawing.Point(328, 32)
        Me.btnAtDog.Size = New System.Drawing.Size(100, 34)
        Me.btnAtDog.Text = "@Com"
        Me.btnAtDog.BackColor = System.Drawing.Color.DimGray
        Me.btnAtDog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAtDog.ForeColor = System.Drawing.Color.White
        Me.btnAtDog.UseVisualStyleBackColor = False
        Me.btnAtDog.Name = "btnAtDog"
        Me.btnAtDog.TabIndex = 4
        '
        'BtnSchedule
        '
        Me.BtnSchedule.Location = New System.Drawing.Point(434, 32)
        Me.BtnSchedule.Size = New System.Drawing.Size(100, 34)
        Me.BtnSchedule.Text = "SCHEDULE"
        Me.BtnSchedule.Tag = "SCHEDULE"
        Me.BtnSchedule.BackColor = System.Drawing.Color.DimGray
        Me.BtnSchedule.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSchedule.ForeColor = System.Drawing.Color.White
        Me.BtnSchedule.UseVisualStyleBackColor = False
        Me.BtnSchedule.Name = "BtnSchedule"
        Me.BtnSchedule.TabIndex = 5
        '
        'CPUlbl
        '
        Me.CPUlbl.Location = New System.Drawing.Point(540, 32)
        Me.CPUlbl.Size = New System.Drawing.Size(100, 34)
        Me.CPUlbl.Text = "MODULE"
        Me.CPUlbl.ForeColor = System.Drawing.Color.White
        Me.CPUlbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CPUlbl.Name = "CPUlbl"
        Me.CPUlbl.TabIndex = 6
        '
        'UseSaver2
        '
        Me.UseSaver2.Location = New System.Drawing.Point(646, 32)
        Me.UseSaver2.Size = New System.Drawing.Size(100, 34)
        Me.UseSaver2.Text = "SAVER"
        Me.UseSaver2.ForeColor = System.Drawing.Color.White
        Me.UseSaver2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UseSaver2.Name = "UseSaver2"
        Me.UseSaver2.TabIndex = 7
        '
        'btnSaverRecord2
        '
        Me.btnSaverRecord2.Location = New System.Drawing.Point(752, 32)
        Me.btnSaverRecord2.Size = New System.Drawing.Size(36, 36)
        Me.btnSaverRecord2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.btnSaverRecord2.Name = "btnSaverRecord2"
        Me.btnSaverRecord2.TabIndex = 8
        '
        'lblSound2
        '
        Me.lblSound2.Location = New System.Drawing.Point(796, 32)
        Me.lblSound2.Size = New System.Drawing.Size(100, 34)
        Me.lblSound2.Text = "SOUND"
        Me.lblSound2.ForeColor = System.Drawing.Color.White
        Me.lblSound2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSound2.Name = "lblSound2"
        Me.lblSound2.TabIndex = 9
        '
        'lblChangePW
        '
        Me.lblChangePW.Location = New System.Drawing.Point(902, 32)
        Me.lblChangePW.Size = New System.Drawing.Size(100, 34)
        Me.lblChangePW.Text = "PASSWORD"
        Me.lblChangePW.ForeColor = System.Drawing.Color.White
        Me.lblChangePW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblChangePW.Name = "lblChangePW"
        Me.lblChangePW.TabIndex = 10
        '
        'lblKeySN2
        '
        Me.lblKeySN2.Location = New System.Drawing.Point(1008, 32)
        Me.lblKeySN2.Size = New System.Drawing.Size(100, 34)
        Me.lblKeySN2.Text = "REGISTER"
        Me.lblKeySN2.ForeColor = System.Drawing.Color.White
        Me.lblKeySN2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKeySN2.Name = "lblKeySN2"
        Me.lblKeySN2.TabIndex = 11
        '
        'lblClose
        '
        Me.lblClose.Location = New System.Drawing.Point(1246, 32)
        Me.lblClose.Size = New System.Drawing.Size(110, 34)
        Me.lblClose.Text = "CLOSE"
        Me.lblClose.ForeColor = System.Drawing.Color.White
        Me.lblClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.TabIndex = 12
        '
        'lblLanguage
        '
        Me.lblLanguage.Location = New System.Drawing.Point(10, 10)
        Me.lblLanguage.Size = New System.Drawing.Size(210, 30)
        Me.lblLanguage.Text = "LANGUAGE"
        Me.lblLanguage.ForeColor = System.Drawing.Color.White
        Me.lblLanguage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.TabIndex = 13
        '
        'rdCHT
        '
        Me.rdCHT.Location = New System.Drawing.Point(10, 42)
        Me.rdCHT.Size = New System.Drawing.Size(68, 26)
        Me.rdCHT.Text = "繁體"
        Me.rdCHT.ForeColor = System.Drawing.Color.White
        Me.rdCHT.UseVisualStyleBackColor = True
        Me.rdCHT.Name = "rdCHT"
        Me.rdCHT.TabIndex = 14
        '
        'rdCHS
        '
        Me.rdCHS.Location = New System.Drawing.Point(80, 42)
        Me.rdCHS.Size = New System.Drawing.Size(68, 26)
        Me.rdCHS.Text = "简体"
        Me.rdCHS.ForeColor = System.Drawing.Color.White
        Me.rdCHS.UseVisualStyleBackColor = True
        Me.rdCHS.Name = "rdCHS"
        Me.rdCHS.TabIndex = 15
        '
        'rdEn
        '
        Me.rdEn.Location = New System.Drawing.Point(150, 42)
        Me.rdEn.Size = New System.Drawing.Size(68, 26)
        Me.rdEn.Text = "English"
        Me.rdEn.ForeColor = System.Drawing.Color.White
        Me.rdEn.UseVisualStyleBackColor = True
        Me.rdEn.Name = "rdEn"
        Me.rdEn.TabIndex = 16
        '
        'lblShortcut
        '
        Me.lblShortcut.Location = New System.Drawing.Point(10, 78)
        Me.lblShortcut.Size = New System.Drawing.Size(210, 30)
        Me.lblShortcut.Text = "LINK"
        Me.lblShortcut.ForeColor = System.Drawing.Color.White
        Me.lblShortcut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblShortcut.Name = "lblShortcut"
        Me.lblShortcut.TabIndex = 17
        '
        'btnShortcut
        '
        Me.btnShortcut.Location = New System.Drawing.Point(10, 110)
        Me.btnShortcut.Size = New System.Drawing.Size(102, 30)
        Me.btnShortcut.Text = "LINK"
        Me.btnShortcut.BackColor = System.Drawing.Color.DimGray
        Me.btnShortcut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShortcut.ForeColor = System.Drawing.Color.White
        Me.btnShortcut.UseVisualStyleBackColor = False
        Me.btnShortcut.Name = "btnShortcut"
        Me.btnShortcut.TabIndex = 18
        '
        'btnAddShortcut
        '
        Me.btnAddShortcut.Location = New System.Drawing.Point(118, 110)
        Me.btnAddShortcut.Size = New System.Drawing.Size(102, 30)
        Me.btnAddShortcut.Text = "ADD"
        Me.btnAddShortcut.BackColor = System.Drawing.Color.DimGray
        Me.btnAddShortcut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddShortcut.ForeColor = System.Drawing.Color.White
        Me.btnAddShortcut.UseVisualStyleBackColor = False
        Me.btnAddShortcut.Name = "btnAddShortcut"
        Me.btnAddShortcut.TabIndex = 19
        '
        'btnDelShortcut
        '
        Me.btnDelShortcut.Location = New System.Drawing.Point(10, 144)
        Me.btnDelShortcut.Size = New System.Drawing.Size(102, 30)
        Me.btnDelShortcut.Text = "DELETE"
        Me.btnDelShortcut.BackColor = System.Drawing.Color.DimGray
        Me.btnDelShortcut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelShortcut.ForeColor = System.Drawing.Color.White
        Me.btnDelShortcut.UseVisualStyleBackColor = False
        Me.btnDelShortcut.Name = "btnDelShortcut"
        Me.btnDelShortcut.TabIndex = 20
        '
        'btnRunShortcut
        '
        Me.btnRunShortcut.Location = New System.Drawing.Point(118, 144)
        Me.btnRunShortcut.Size = New System.Drawing.Size(102, 30)
        Me.btnRunShortcut.Text = "RUN"
        Me.btnRunShortcut.BackColor = System.Drawing.Color.DimGray
        Me.btnRunShortcut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRunShortcut.ForeColor = System.Drawing.Color.White
        Me.btnRunShortcut.UseVisualStyleBackColor = False
        Me.btnRunShortcut.Name = "btnRunShortcut"
        Me.btnRunShortcut.TabIndex = 21
        '
        'btnExitShortcut
        '
        Me.btnExitShortcut.Location = New System.Drawing.Point(10, 178)
        Me.btnExitShortcut.Size = New System.Drawing.Size(210, 30)
        Me.btnExitShortcut.Text = "CLOSE"
        Me.btnExitShortcut.BackColor = System.Drawing.Color.DimGray
        Me.btnExitShortcut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExitShortcut.ForeColor = System.Drawing.Color.White
        Me.btnExitShortcut.UseVisualStyleBackColor = False
        Me.btnExitShortcut.Name = "btnExitShortcut"
        Me.btnExitShortcut.TabIndex = 22
        '
        'btnShutdown
        '
        Me.btnShutdown.Location = New System.Drawing.Point(10, 222)
        Me.btnShutdown.Size = New System.Drawing.Size(210, 30)
        Me.btnShutdown.Text = "SHUTDOWN"
        Me.btnShutdown.BackColor = System.Drawing.Color.DimGray
        Me.btnShutdown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutdown.ForeColor = System.Drawing.Color.White
        Me.btnShutdown.UseVisualStyleBackColor = False
        Me.btnShutdown.Tag = "SHUTDOWN"
        Me.btnShutdown.Name = "btnShutdown"
        Me.btnShutdown.TabIndex = 23
        '
        'btnRestart
        '
        Me.btnRestart.Location = New System.Drawing.Point(10, 256)
        Me.btnRestart.Size = New System.Drawing.Size(210, 30)
        Me.btnRestart.Text = "RESTART"
        Me.btnRestart.BackColor = System.Drawing.Color.DimGray
        Me.btnRestart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRestart.ForeColor = System.Drawing.Color.White
        Me.btnRestart.UseVisualStyleBackColor = False
        Me.btnRestart.Tag = "RESTART"
        Me.btnRestart.Name = "btnRestart"
        Me.btnRestart.TabIndex = 24
        '
        'btnLogOff
        '
        Me.btnLogOff.Location = New System.Drawing.Point(10, 290)
        Me.btnLogOff.Size = New System.Drawing.Size(210, 30)
        Me.btnLogOff.Text = "LOG OFF"
        Me.btnLogOff.BackColor = System.Drawing.Color.DimGray
        Me.btnLogOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogOff.ForeColor = System.Drawing.Color.White
        Me.btnLogOff.UseVisualStyleBackColor = False
        Me.btnLogOff.Tag = "LOG OFF"
        Me.btnLogOff.Name = "btnLogOff"
        Me.btnLogOff.TabIndex = 25
        '
        'btnAddLeftButton2
        '
        Me.btnAddLeftButton2.Location = New System.Drawing.Point(10, 334)
        Me.btnAddLeftButton2.Size = New System.Drawing.Size(210, 30)
        Me.btnAddLeftButton2.Text = "INSERT CATEGORY BUTTON"
        Me.btnAddLeftButton2.BackColor = System.Drawing.Color.DimGray
        Me.btnAddLeftButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddLeftButton2.ForeColor = System.Drawing.Color.White
        Me.btnAddLeftButton2.UseVisualStyleBackColor = False
        Me.btnAddLeftButton2.Name = "btnAddLeftButton2"
        Me.btnAddLeftButton2.TabIndex = 26
        '
        'btnAddRightButton2
        '
        Me.btnAddRightButton2.Location = New System.Drawing.Point(10, 368)
        Me.btnAddRightButton2.Size = New System.Drawing.Size(210, 30)
        Me.btnAddRightButton2.Text = "INSERT FUNCTION BUTTON"
        Me.btnAddRightButton2.BackColor = System.Drawing.Color.DimGray
        Me.btnAddRightButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddRightButton2.ForeColor = System.Drawing.Color.White
        Me.btnAddRightButton2.UseVisualStyleBackColor = False
        Me.btnAddRightButton2.Name = "btnAddRightButton2"
        Me.btnAddRightButton2.TabIndex = 27
        '
        'btnSpeechRecognition
        '
        Me.btnSpeechRecognition.Location = New System.Drawing.Point(10, 412)
        Me.btnSpeechRecognition.Size = New System.Drawing.Size(210, 30)
        Me.btnSpeechRecognition.Text = "SPEECH RECOGNITION"
        Me.btnSpeechRecognition.BackColor = System.Drawing.Color.DimGray
        Me.btnSpeechRecognition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpeechRecognition.ForeColor = System.Drawing.Color.White
        Me.btnSpeechRecognition.UseVisualStyleBackColor = False
        Me.btnSpeechRecognition.Name = "btnSpeechRecognition"
        Me.btnSpeechRecognition.TabIndex = 28
        '
        'btnEnableSR
        '
        Me.btnEnableSR.Location = New System.Drawing.Point(10, 446)
        Me.btnEnableSR.Size = New System.Drawing.Size(210, 30)
        Me.btnEnableSR.Text = "ENABLE"
        Me.btnEnableSR.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnEnableSR.ForeColor = System.Drawing.Color.White
        Me.btnEnableSR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnEnableSR.UseVisualStyleBackColor = True
        Me.btnEnableSR.Name = "btnEnableSR"
        Me.btnEnableSR.TabIndex = 29
        '
        'lblPushNotification2
        '
        Me.lblPushNotification2.Location = New System.Drawing.Point(10, 490)
        Me.lblPushNotification2.Size = New System.Drawing.Size(210, 30)
        Me.lblPushNotification2.Text = "PUSH NOTIFICATION"
        Me.lblPushNotification2.ForeColor = System.Drawing.Color.White
        Me.lblPushNotification2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPushNotification2.Name = "lblPushNotification2"
        Me.lblPushNotification2.TabIndex = 30
        '
        'lblHotKeyTitle
        '
        Me.lblHotKeyTitle.Location = New System.Drawing.Point(10, 530)
        Me.lblHotKeyTitle.Size = New System.Drawing.Size(150, 30)
        Me.lblHotKeyTitle.Text = "HOTKEY"
        Me.lblHotKeyTitle.ForeColor = System.Drawing.Color.White
        Me.lblHotKeyTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHotKeyTitle.Name = "lblHotKeyTitle"
        Me.lblHotKeyTitle.TabIndex = 31
        '
        'tgHotkey
        '
        Me.tgHotkey.Location = New System.Drawing.Point(170, 527)
        Me.tgHotkey.Size = New System.Drawing.Size(36, 36)
        Me.tgHotkey.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.tgHotkey.Name = "tgHotkey"
        Me.tgHotkey.TabIndex = 32
        '
        'lblOut
        '
        Me.lblOut.Location = New System.Drawing.Point(10, 574)
        Me.lblOut.Size = New System.Drawing.Size(68, 30)
        Me.lblOut.Text = "OUT"
        Me.lblOut.ForeColor = System.Drawing.Color.White
        Me.lblOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOut.Name = "lblOut"
        Me.lblOut.TabIndex = 33
        '
        'lblSLEEP
        '
        Me.lblSLEEP.Location = New System.Drawing.Point(82, 574)
        Me.lblSLEEP.Size = New System.Drawing.Size(68, 30)
        Me.lblSLEEP.Text = "SLEEP"
        Me.lblSLEEP.ForeColor = System.Drawing.Color.White
        Me.lblSLEEP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSLEEP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSLEEP.Name = "lblSLEEP"
        Me.lblSLEEP.TabIndex = 34
        '
        'lblLEISURE
        '
        Me.lblLEISURE.Location = New System.Drawing.Point(154, 574)
        Me.lblLEISURE.Size = New System.Drawing.Size(68, 30)
        Me.lblLEISURE.Text = "LEISURE"
        Me.lblLEISURE.ForeColor = System.Drawing.Color.White
        Me.lblLEISURE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLEISURE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLEISURE.Name = "lblLEISURE"
        Me.lblLEISURE.TabIndex = 35
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(10, 636)
        Me.ListBox1.Size = New System.Drawing.Size(280, 90)
        Me.ListBox1.BackColor = System.Drawing.Color.Black
        Me.ListBox1.ForeColor = System.Drawing.Color.White
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.TabIndex = 36
        '
        'FuncDesc
        '
        Me.FuncDesc.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FuncDesc.ForeColor = System.Drawing.Color.White
        Me.FuncDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FuncDesc.Location = New System.Drawing.Point(0, 738)
        Me.FuncDesc.Size = New System.Drawing.Size(1366, 30)
        Me.FuncDesc.Text = ""
        Me.FuncDesc.Name = "FuncDesc"
        Me.FuncDesc.TabIndex = 37
        '
        'TimerPBar
        '
        Me.TimerPBar.Interval = 200
        '
        'TimerTrail
        '
        Me.TimerTrail.Interval = 60000
        '
        'pnlOption
        '
        Me.pnlOption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlOption.BackColor = System.Drawing.Color.Black
        Me.pnlOption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOption.Controls.Add(Me.lblLEISURE)
        Me.pnlOption.Controls.Add(Me.lblSLEEP)
        Me.pnlOption.Controls.Add(Me.lblOut)
        Me.pnlOption.Controls.Add(Me.tgHotkey)
        Me.pnlOption.Controls.Add(Me.lblHotKeyTitle)
        Me.pnlOption.Controls.Add(Me.lblPushNotification2)
        Me.pnlOption.Controls.Add(Me.btnEnableSR)
        Me.pnlOption.Controls.Add(Me.btnSpeechRecognition)
        Me.pnlOption.Controls.Add(Me.btnAddRightButton2)
        Me.pnlOption.Controls.Add(Me.btnAddLeftButton2)
        Me.pnlOption.Controls.Add(Me.btnLogOff)
        Me.pnlOption.Controls.Add(Me.btnRestart)
        Me.pnlOption.Controls.Add(Me.btnShutdown)
        Me.pnlOption.Controls.Add(Me.btnExitShortcut)
        Me.pnlOption.Controls.Add(Me.btnRunShortcut)
        Me.pnlOption.Controls.Add(Me.btnDelShortcut)
        Me.pnlOption.Controls.Add(Me.btnAddShortcut)
        Me.pnlOption.Controls.Add(Me.btnShortcut)
        Me.pnlOption.Controls.Add(Me.lblShortcut)
        Me.pnlOption.Controls.Add(Me.rdEn)
        Me.pnlOption.Controls.Add(Me.rdCHS)
        Me.pnlOption.Controls.Add(Me.rdCHT)
        Me.pnlOption.Controls.Add(Me.lblLanguage)
        Me.pnlOption.Location = New System.Drawing.Point(1136, 80)
        Me.pnlOption.Size = New System.Drawing.Size(230, 620)
        Me.pnlOption.Visible = False
        Me.pnlOption.Name = "pnlOption"
        Me.pnlOption.TabIndex = 38
        '
        'PBar
        '
        Me.PBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PBar.Location = New System.Drawing.Point(0, 732)
        Me.PBar.Size = New System.Drawing.Size(1366, 6)
        Me.PBar.Name = "PBar"
        Me.PBar.TabIndex = 39
        '
        'picUserLogo
        '
        Me.picUserLogo.BackColor = System.Drawing.Color.Transparent
        Me.picUserLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picUserLogo.Visible = False
        Me.picUserLogo.Name = "picUserLogo"
        Me.picUserLogo.TabStop = False
        '
        'fmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1366, 768)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MainMenuStrip = Me.MenuStrip1
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CalneNix"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Controls.Add(Me.pnlOption)
        Me.Controls.Add(Me.PBar)
        Me.Controls.Add(Me.FuncDesc)
        Me.Controls.Add(Me.picUserLogo)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.lblClose)
        Me.Controls.Add(Me.lblKeySN2)
        Me.Controls.Add(Me.lblChangePW)
        Me.Controls.Add(Me.lblSound2)
        Me.Controls.Add(Me.btnSaverRecord2)
        Me.Controls.Add(Me.UseSaver2)
        Me.Controls.Add(Me.CPUlbl)
        Me.Controls.Add(Me.BtnSchedule)
        Me.Controls.Add(Me.btnAtDog)
        Me.Controls.Add(Me.CCTV)
        Me.Controls.Add(Me.lblRokid2)
        Me.Controls.Add(Me.lblRemoteControl)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("微軟正黑體", 12.0!)
        Me.Name = "fmMain"
        CType(Me.btnSaverRecord2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tgHotkey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUserLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOption.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DropDownOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FunctionKeySettingToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblRemoteControl As System.Windows.Forms.Label
    Friend WithEvents lblRokid2 As System.Windows.Forms.Label
    Friend WithEvents CCTV As System.Windows.Forms.Label
    Friend WithEvents btnAtDog As System.Windows.Forms.Button
    Friend WithEvents BtnSchedule As System.Windows.Forms.Button
    Friend WithEvents CPUlbl As System.Windows.Forms.Label
    Friend WithEvents UseSaver2 As System.Windows.Forms.Label
    Friend WithEvents btnSaverRecord2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSound2 As System.Windows.Forms.Label
    Friend WithEvents lblChangePW As System.Windows.Forms.Label
    Friend WithEvents lblKeySN2 As System.Windows.Forms.Label
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents rdCHT As System.Windows.Forms.RadioButton
    Friend WithEvents rdCHS As System.Windows.Forms.RadioButton
    Friend WithEvents rdEn As System.Windows.Forms.RadioButton
    Friend WithEvents lblShortcut As System.Windows.Forms.Label
    Friend WithEvents btnShortcut As System.Windows.Forms.Button
    Friend WithEvents btnAddShortcut As System.Windows.Forms.Button
    Friend WithEvents btnDelShortcut As System.Windows.Forms.Button
    Friend WithEvents btnRunShortcut As System.Windows.Forms.Button
    Friend WithEvents btnExitShortcut As System.Windows.Forms.Button
    Friend WithEvents btnShutdown As System.Windows.Forms.Button
    Friend WithEvents btnRestart As System.Windows.Forms.Button
    Friend WithEvents btnLogOff As System.Windows.Forms.Button
    Friend WithEvents btnAddLeftButton2 As System.Windows.Forms.Button
    Friend WithEvents btnAddRightButton2 As System.Windows.Forms.Button
    Friend WithEvents btnSpeechRecognition As System.Windows.Forms.Button
    Friend WithEvents btnEnableSR As System.Windows.Forms.CheckBox
    Friend WithEvents lblPushNotification2 As System.Windows.Forms.Label
    Friend WithEvents lblHotKeyTitle As System.Windows.Forms.Label
    Friend WithEvents tgHotkey As System.Windows.Forms.PictureBox
    Friend WithEvents lblOut As System.Windows.Forms.Label
    Friend WithEvents lblSLEEP As System.Windows.Forms.Label
    Friend WithEvents lblLEISURE As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents FuncDesc As System.Windows.Forms.Label
    Friend WithEvents TimerPBar As System.Windows.Forms.Timer
    Friend WithEvents TimerTrail As System.Windows.Forms.Timer
    Friend WithEvents pnlOption As System.Windows.Forms.Panel
    Friend WithEvents PBar As System.Windows.Forms.ProgressBar
    Friend WithEvents picUserLogo As System.Windows.Forms.PictureBox
End Class
