Partial Class fmModuleManager
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.NodeContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PowerOnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PowerOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.requestNodeNeighborUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.assignReturnRouteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.deleteReturnRouteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.hasNodeFailedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.markNodeAsFailedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.replaceFailedNodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.propertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.setLevelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pollingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sPbar = New System.Windows.Forms.ToolStripProgressBar()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerPBar = New System.Windows.Forms.Timer(Me.components)
        Me.MenuBar = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.controllerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.createNewPrmaryControllerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.transferPrimaryRoleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.addControllerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.addDeviceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.removeControllerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.removeDeviceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.receiveConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.requestNetworkUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.resetControllerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pollingEnableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.refreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.btnSelIR = New System.Windows.Forms.Button()
        Me.btnSelZWave = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnExportIR = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.btnReload = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnSetDevice = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnUpdateNet = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnSetNodeStatus = New System.Windows.Forms.Button()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.btnGetNodeStatus = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSetNodeOn = New System.Windows.Forms.Button()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.btnSetNodeOff = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnResetController = New System.Windows.Forms.Button()
        Me.btnAddNode = New System.Windows.Forms.Button()
        Me.btnExcludeNode = New System.Windows.Forms.Button()
        Me.gridZ2 = New System.Windows.Forms.DataGridView()
        Me.ColId_Z2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSN_Z2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColName_Z2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColLocation_Z2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColStatus_Z2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColManuZ2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColIcon = New System.Windows.Forms.DataGridViewImageColumn()
        Me.lblControllerName = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.cboController = New System.Windows.Forms.ComboBox()
        Me.btnSelSerialDevice = New System.Windows.Forms.Button()
        Me.pnlSeialDevice = New System.Windows.Forms.Panel()
        Me.btnExportSerialDevice = New System.Windows.Forms.Button()
        Me.btnSerialDeviceRemove = New System.Windows.Forms.Button()
        Me.btnAddSerialDevice = New System.Windows.Forms.Button()
        Me.btnSerialDeviceSave = New System.Windows.Forms.Button()
        Me.btnReloadSerialDevice = New System.Windows.Forms.Button()
        Me.dgSerialDevice = New System.Windows.Forms.DataGridView()
        Me.NodeContextMenuStrip.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuBar.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.gridZ2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeialDevice.SuspendLayout()
        CType(Me.dgSerialDevice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NodeContextMenuStrip
        '
        Me.NodeContextMenuStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.NodeContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PowerOnToolStripMenuItem, Me.PowerOffToolStripMenuItem, Me.toolStripSeparator4, Me.requestNodeNeighborUpdateToolStripMenuItem, Me.assignReturnRouteToolStripMenuItem, Me.deleteReturnRouteToolStripMenuItem, Me.toolStripSeparator5, Me.hasNodeFailedToolStripMenuItem, Me.markNodeAsFailedToolStripMenuItem, Me.replaceFailedNodeToolStripMenuItem, Me.toolStripSeparator6, Me.propertiesToolStripMenuItem, Me.setLevelToolStripMenuItem, Me.pollingToolStripMenuItem, Me.SettingToolStripMenuItem})
        Me.NodeContextMenuStrip.Name = "NodeContextMenuStrip"
        Me.NodeContextMenuStrip.Size = New System.Drawing.Size(261, 286)
        '
        'PowerOnToolStripMenuItem
        '
        Me.PowerOnToolStripMenuItem.Name = "PowerOnToolStripMenuItem"
        Me.PowerOnToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.PowerOnToolStripMenuItem.Text = "Power On"
        '
        'PowerOffToolStripMenuItem
        '
        Me.PowerOffToolStripMenuItem.Name = "PowerOffToolStripMenuItem"
        Me.PowerOffToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.PowerOffToolStripMenuItem.Text = "Power Off"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(257, 6)
        Me.toolStripSeparator4.Visible = False
        '
        'requestNodeNeighborUpdateToolStripMenuItem
        '
        Me.requestNodeNeighborUpdateToolStripMenuItem.Name = "requestNodeNeighborUpdateToolStripMenuItem"
        Me.requestNodeNeighborUpdateToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.requestNodeNeighborUpdateToolStripMenuItem.Text = "Request Node Neighbor Update"
        Me.requestNodeNeighborUpdateToolStripMenuItem.Visible = False
        '
        'assignReturnRouteToolStripMenuItem
        '
        Me.assignReturnRouteToolStripMenuItem.Name = "assignReturnRouteToolStripMenuItem"
        Me.assignReturnRouteToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.assignReturnRouteToolStripMenuItem.Text = "Assign Return Route"
        Me.assignReturnRouteToolStripMenuItem.Visible = False
        '
        'deleteReturnRouteToolStripMenuItem
        '
        Me.deleteReturnRouteToolStripMenuItem.Name = "deleteReturnRouteToolStripMenuItem"
        Me.deleteReturnRouteToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.deleteReturnRouteToolStripMenuItem.Text = "Delete All Return Routes"
        Me.deleteReturnRouteToolStripMenuItem.Visible = False
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(257, 6)
        Me.toolStripSeparator5.Visible = False
        '
        'hasNodeFailedToolStripMenuItem
        '
        Me.hasNodeFailedToolStripMenuItem.Name = "hasNodeFailedToolStripMenuItem"
        Me.hasNodeFailedToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.hasNodeFailedToolStripMenuItem.Text = "Has Node Failed"
        Me.hasNodeFailedToolStripMenuItem.Visible = False
        '
        'markNodeAsFailedToolStripMenuItem
        '
        Me.markNodeAsFailedToolStripMenuItem.Name = "markNodeAsFailedToolStripMenuItem"
        Me.markNodeAsFailedToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.markNodeAsFailedToolStripMenuItem.Text = "Remove Failed Node"
        Me.markNodeAsFailedToolStripMenuItem.Visible = False
        '
        'replaceFailedNodeToolStripMenuItem
        '
        Me.replaceFailedNodeToolStripMenuItem.Name = "replaceFailedNodeToolStripMenuItem"
        Me.replaceFailedNodeToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.replaceFailedNodeToolStripMenuItem.Text = "Replace Failed Node"
        Me.replaceFailedNodeToolStripMenuItem.Visible = False
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(257, 6)
        Me.toolStripSeparator6.Visible = False
        '
        'propertiesToolStripMenuItem
        '
        Me.propertiesToolStripMenuItem.Name = "propertiesToolStripMenuItem"
        Me.propertiesToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.propertiesToolStripMenuItem.Text = "Properties"
        Me.propertiesToolStripMenuItem.Visible = False
        '
        'setLevelToolStripMenuItem
        '
        Me.setLevelToolStripMenuItem.Name = "setLevelToolStripMenuItem"
        Me.setLevelToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.setLevelToolStripMenuItem.Text = "Set Level"
        Me.setLevelToolStripMenuItem.Visible = False
        '
        'pollingToolStripMenuItem
        '
        Me.pollingToolStripMenuItem.Checked = True
        Me.pollingToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.pollingToolStripMenuItem.Name = "pollingToolStripMenuItem"
        Me.pollingToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.pollingToolStripMenuItem.Text = "Polling"
        Me.pollingToolStripMenuItem.Visible = False
        '
        'SettingToolStripMenuItem
        '
        Me.SettingToolStripMenuItem.Name = "SettingToolStripMenuItem"
        Me.SettingToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.SettingToolStripMenuItem.Text = "Setting"
        Me.SettingToolStripMenuItem.Visible = False
        '
        'sPbar
        '
        Me.sPbar.Name = "sPbar"
        Me.sPbar.Size = New System.Drawing.Size(100, 27)
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.DimGray
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(0, 0)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(1145, 46)
        Me.Label12.TabIndex = 44
        Me.Label12.Text = "Module Manager"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DataGridView2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(738, 344)
        Me.TabPage2.TabIndex = 4
        Me.TabPage2.Text = "Remote"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToOrderColumns = True
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView2.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowTemplate.Height = 24
        Me.DataGridView2.Size = New System.Drawing.Size(738, 344)
        Me.DataGridView2.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.DataGridView3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(738, 344)
        Me.TabPage3.TabIndex = 5
        Me.TabPage3.Text = "Z-Wave"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(280, 6)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(113, 52)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Button1"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(161, 6)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(113, 52)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.AllowUserToResizeRows = False
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridView3.Location = New System.Drawing.Point(3, 65)
        Me.DataGridView3.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowTemplate.Height = 24
        Me.DataGridView3.Size = New System.Drawing.Size(732, 276)
        Me.DataGridView3.TabIndex = 2
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'TimerPBar
        '
        Me.TimerPBar.Interval = 500
        '
        'MenuBar
        '
        Me.MenuBar.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.controllerToolStripMenuItem})
        Me.MenuBar.Location = New System.Drawing.Point(0, 0)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(1145, 24)
        Me.MenuBar.TabIndex = 47
        Me.MenuBar.Text = "menuStrip1"
        Me.MenuBar.Visible = False
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(38, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(101, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'controllerToolStripMenuItem
        '
        Me.controllerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.createNewPrmaryControllerToolStripMenuItem, Me.transferPrimaryRoleToolStripMenuItem, Me.addControllerToolStripMenuItem, Me.addDeviceToolStripMenuItem, Me.toolStripSeparator1, Me.removeControllerToolStripMenuItem, Me.removeDeviceToolStripMenuItem, Me.toolStripSeparator2, Me.receiveConfigurationToolStripMenuItem, Me.toolStripSeparator3, Me.requestNetworkUpdateToolStripMenuItem, Me.toolStripSeparator7, Me.resetControllerToolStripMenuItem, Me.pollingEnableToolStripMenuItem, Me.refreshToolStripMenuItem})
        Me.controllerToolStripMenuItem.Name = "controllerToolStripMenuItem"
        Me.controllerToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.controllerToolStripMenuItem.Text = "Controller"
        '
        'createNewPrmaryControllerToolStripMenuItem
        '
        Me.createNewPrmaryControllerToolStripMenuItem.Name = "createNewPrmaryControllerToolStripMenuItem"
        Me.createNewPrmaryControllerToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.createNewPrmaryControllerToolStripMenuItem.Text = "Create New Prmary Controller"
        Me.createNewPrmaryControllerToolStripMenuItem.Visible = False
        '
        'transferPrimaryRoleToolStripMenuItem
        '
        Me.transferPrimaryRoleToolStripMenuItem.Name = "transferPrimaryRoleToolStripMenuItem"
        Me.transferPrimaryRoleToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.transferPrimaryRoleToolStripMenuItem.Text = "Transfer Primary Role"
        Me.transferPrimaryRoleToolStripMenuItem.Visible = False
        '
        'addControllerToolStripMenuItem
        '
        Me.addControllerToolStripMenuItem.Name = "addControllerToolStripMenuItem"
        Me.addControllerToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.addControllerToolStripMenuItem.Text = "Add Controller"
        Me.addControllerToolStripMenuItem.Visible = False
        '
        'addDeviceToolStripMenuItem
        '
        Me.addDeviceToolStripMenuItem.Name = "addDeviceToolStripMenuItem"
        Me.addDeviceToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.addDeviceToolStripMenuItem.Text = "Add Device"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(238, 6)
        '
        'removeControllerToolStripMenuItem
        '
        Me.removeControllerToolStripMenuItem.Name = "removeControllerToolStripMenuItem"
        Me.removeControllerToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.removeControllerToolStripMenuItem.Text = "Remove Controller"
        Me.removeControllerToolStripMenuItem.Visible = False
        '
        'removeDeviceToolStripMenuItem
        '
        Me.removeDeviceToolStripMenuItem.Name = "removeDeviceToolStripMenuItem"
        Me.removeDeviceToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.removeDeviceToolStripMenuItem.Text = "Remove Device"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(238, 6)
        '
        'receiveConfigurationToolStripMenuItem
        '
        Me.receiveConfigurationToolStripMenuItem.Name = "receiveConfigurationToolStripMenuItem"
        Me.receiveConfigurationToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.receiveConfigurationToolStripMenuItem.Text = "Receive Configuration"
        Me.receiveConfigurationToolStripMenuItem.Visible = False
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(238, 6)
        Me.toolStripSeparator3.Visible = False
        '
        'requestNetworkUpdateToolStripMenuItem
        '
        Me.requestNetworkUpdateToolStripMenuItem.Name = "requestNetworkUpdateToolStripMenuItem"
        Me.requestNetworkUpdateToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.requestNetworkUpdateToolStripMenuItem.Text = "Request Network Update"
        Me.requestNetworkUpdateToolStripMenuItem.Visible = False
        '
        'toolStripSeparator7
        '
        Me.toolStripSeparator7.Name = "toolStripSeparator7"
        Me.toolStripSeparator7.Size = New System.Drawing.Size(238, 6)
        Me.toolStripSeparator7.Visible = False
        '
        'resetControllerToolStripMenuItem
        '
        Me.resetControllerToolStripMenuItem.Name = "resetControllerToolStripMenuItem"
        Me.resetControllerToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.resetControllerToolStripMenuItem.Text = "Reset Controller"
        '
        'pollingEnableToolStripMenuItem
        '
        Me.pollingEnableToolStripMenuItem.Checked = True
        Me.pollingEnableToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.pollingEnableToolStripMenuItem.Name = "pollingEnableToolStripMenuItem"
        Me.pollingEnableToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.pollingEnableToolStripMenuItem.Text = "Polling Enable"
        Me.pollingEnableToolStripMenuItem.Visible = False
        '
        'refreshToolStripMenuItem
        '
        Me.refreshToolStripMenuItem.Name = "refreshToolStripMenuItem"
        Me.refreshToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.refreshToolStripMenuItem.Text = "Refresh"
        Me.refreshToolStripMenuItem.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.DimGray
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(1107, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 24)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "X"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "NodeId"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 65
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.HeaderText = "SN"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.HeaderText = "Location"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn5.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Manufacturer"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 93
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 50
        '
        'btnSelIR
        '
        Me.btnSelIR.BackColor = System.Drawing.Color.Transparent
        Me.btnSelIR.BackgroundImage = My.Resources.MyResource.module_ir_sel
        Me.btnSelIR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelIR.FlatAppearance.BorderSize = 0
        Me.btnSelIR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelIR.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelIR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelIR.Location = New System.Drawing.Point(240, 51)
        Me.btnSelIR.Name = "btnSelIR"
        Me.btnSelIR.Size = New System.Drawing.Size(200, 40)
        Me.btnSelIR.TabIndex = 49
        Me.btnSelIR.UseVisualStyleBackColor = False
        '
        'btnSelZWave
        '
        Me.btnSelZWave.BackColor = System.Drawing.Color.Transparent
        Me.btnSelZWave.BackgroundImage = My.Resources.MyResource.module_zwave_sel
        Me.btnSelZWave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelZWave.FlatAppearance.BorderSize = 0
        Me.btnSelZWave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelZWave.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelZWave.Location = New System.Drawing.Point(468, 51)
        Me.btnSelZWave.Name = "btnSelZWave"
        Me.btnSelZWave.Size = New System.Drawing.Size(500, 40)
        Me.btnSelZWave.TabIndex = 49
        Me.btnSelZWave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnSelZWave.UseMnemonic = False
        Me.btnSelZWave.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.btnExportIR)
        Me.Panel2.Controls.Add(Me.Button11)
        Me.Panel2.Controls.Add(Me.Button9)
        Me.Panel2.Controls.Add(Me.Button10)
        Me.Panel2.Controls.Add(Me.btnReload)
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(12, 91)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1121, 389)
        Me.Panel2.TabIndex = 50
        '
        'btnExportIR
        '
        Me.btnExportIR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportIR.BackColor = System.Drawing.Color.Transparent
        Me.btnExportIR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnExportIR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportIR.Font = New System.Drawing.Font("微軟正黑體", 10.0!)
        Me.btnExportIR.ForeColor = System.Drawing.Color.DimGray
        Me.btnExportIR.Location = New System.Drawing.Point(980, 339)
        Me.btnExportIR.Name = "btnExportIR"
        Me.btnExportIR.Size = New System.Drawing.Size(126, 39)
        Me.btnExportIR.TabIndex = 60
        Me.btnExportIR.Text = "Export"
        Me.btnExportIR.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Transparent
        Me.Button11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("微軟正黑體", 10.0!)
        Me.Button11.ForeColor = System.Drawing.Color.DimGray
        Me.Button11.Location = New System.Drawing.Point(299, 339)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(126, 39)
        Me.Button11.TabIndex = 58
        Me.Button11.Text = "Remove"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Transparent
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("微軟正黑體", 10.0!)
        Me.Button9.ForeColor = System.Drawing.Color.DimGray
        Me.Button9.Location = New System.Drawing.Point(157, 339)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(126, 39)
        Me.Button9.TabIndex = 59
        Me.Button9.Text = "Add"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Transparent
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("微軟正黑體", 10.0!)
        Me.Button10.ForeColor = System.Drawing.Color.DimGray
        Me.Button10.Location = New System.Drawing.Point(441, 339)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(136, 39)
        Me.Button10.TabIndex = 57
        Me.Button10.Text = "Save"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'btnReload
        '
        Me.btnReload.BackColor = System.Drawing.Color.Transparent
        Me.btnReload.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnReload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReload.Font = New System.Drawing.Font("微軟正黑體", 10.0!)
        Me.btnReload.ForeColor = System.Drawing.Color.DimGray
        Me.btnReload.Location = New System.Drawing.Point(15, 339)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(126, 39)
        Me.btnReload.TabIndex = 56
        Me.btnReload.Text = "Reload"
        Me.btnReload.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.GridColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.Location = New System.Drawing.Point(15, 18)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.PeachPuff
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1091, 311)
        Me.DataGridView1.TabIndex = 55
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.btnSetDevice)
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Controls.Add(Me.gridZ2)
        Me.Panel3.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(81, 147)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1121, 389)
        Me.Panel3.TabIndex = 51
        '
        'btnSetDevice
        '
        Me.btnSetDevice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetDevice.ForeColor = System.Drawing.Color.DimGray
        Me.btnSetDevice.Location = New System.Drawing.Point(387, 189)
        Me.btnSetDevice.Name = "btnSetDevice"
        Me.btnSetDevice.Size = New System.Drawing.Size(138, 29)
        Me.btnSetDevice.TabIndex = 49
        Me.btnSetDevice.Text = "Set Device"
        Me.btnSetDevice.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DimGray
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(391, 47)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(137, 136)
        Me.Panel1.TabIndex = 54
        Me.Panel1.Visible = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(4, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 34)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Label5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Location = New System.Drawing.Point(4, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(130, 92)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnUpdateNet)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.btnSetNodeStatus)
        Me.GroupBox2.Controls.Add(Me.TrackBar1)
        Me.GroupBox2.Controls.Add(Me.btnGetNodeStatus)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.btnSetNodeOn)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox2.Controls.Add(Me.btnSetNodeOff)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("微軟正黑體", 10.0!)
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Location = New System.Drawing.Point(7, 287)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(406, 96)
        Me.GroupBox2.TabIndex = 52
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Device"
        '
        'btnUpdateNet
        '
        Me.btnUpdateNet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateNet.ForeColor = System.Drawing.Color.DimGray
        Me.btnUpdateNet.Location = New System.Drawing.Point(242, 58)
        Me.btnUpdateNet.Name = "btnUpdateNet"
        Me.btnUpdateNet.Size = New System.Drawing.Size(148, 29)
        Me.btnUpdateNet.TabIndex = 57
        Me.btnUpdateNet.Text = "Update Network"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(200, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 18)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "255"
        '
        'btnSetNodeStatus
        '
        Me.btnSetNodeStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetNodeStatus.ForeColor = System.Drawing.Color.DimGray
        Me.btnSetNodeStatus.Location = New System.Drawing.Point(122, 58)
        Me.btnSetNodeStatus.Name = "btnSetNodeStatus"
        Me.btnSetNodeStatus.Size = New System.Drawing.Size(114, 29)
        Me.btnSetNodeStatus.TabIndex = 55
        Me.btnSetNodeStatus.Text = "Set Value"
        '
        'TrackBar1
        '
        Me.TrackBar1.BackColor = System.Drawing.Color.White
        Me.TrackBar1.Location = New System.Drawing.Point(122, 23)
        Me.TrackBar1.Maximum = 255
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(84, 45)
        Me.TrackBar1.TabIndex = 54
        Me.TrackBar1.Value = 255
        '
        'btnGetNodeStatus
        '
        Me.btnGetNodeStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGetNodeStatus.ForeColor = System.Drawing.Color.DimGray
        Me.btnGetNodeStatus.Location = New System.Drawing.Point(21, 58)
        Me.btnGetNodeStatus.Name = "btnGetNodeStatus"
        Me.btnGetNodeStatus.Size = New System.Drawing.Size(95, 29)
        Me.btnGetNodeStatus.TabIndex = 53
        Me.btnGetNodeStatus.Text = "Get Status"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 18)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Id"
        '
        'btnSetNodeOn
        '
        Me.btnSetNodeOn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetNodeOn.ForeColor = System.Drawing.Color.DimGray
        Me.btnSetNodeOn.Location = New System.Drawing.Point(319, 21)
        Me.btnSetNodeOn.Name = "btnSetNodeOn"
        Me.btnSetNodeOn.Size = New System.Drawing.Size(71, 29)
        Me.btnSetNodeOn.TabIndex = 38
        Me.btnSetNodeOn.Text = "On"
        Me.btnSetNodeOn.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(47, 25)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(69, 25)
        Me.NumericUpDown1.TabIndex = 51
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnSetNodeOff
        '
        Me.btnSetNodeOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetNodeOff.ForeColor = System.Drawing.Color.DimGray
        Me.btnSetNodeOff.Location = New System.Drawing.Point(242, 21)
        Me.btnSetNodeOff.Name = "btnSetNodeOff"
        Me.btnSetNodeOff.Size = New System.Drawing.Size(71, 29)
        Me.btnSetNodeOff.TabIndex = 39
        Me.btnSetNodeOff.Text = "Off"
        Me.btnSetNodeOff.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnExport)
        Me.GroupBox3.Controls.Add(Me.btnResetController)
        Me.GroupBox3.Controls.Add(Me.btnAddNode)
        Me.GroupBox3.Controls.Add(Me.btnExcludeNode)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("微軟正黑體", 10.0!)
        Me.GroupBox3.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox3.Location = New System.Drawing.Point(431, 287)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(681, 96)
        Me.GroupBox3.TabIndex = 53
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Controller"
        '
        'btnExport
        '
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.ForeColor = System.Drawing.Color.DimGray
        Me.btnExport.Location = New System.Drawing.Point(335, 42)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(149, 29)
        Me.btnExport.TabIndex = 55
        Me.btnExport.Text = "Export"
        '
        'btnResetController
        '
        Me.btnResetController.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResetController.ForeColor = System.Drawing.Color.DimGray
        Me.btnResetController.Location = New System.Drawing.Point(490, 42)
        Me.btnResetController.Name = "btnResetController"
        Me.btnResetController.Size = New System.Drawing.Size(149, 29)
        Me.btnResetController.TabIndex = 48
        Me.btnResetController.Text = "Reset Controller"
        '
        'btnAddNode
        '
        Me.btnAddNode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddNode.ForeColor = System.Drawing.Color.DimGray
        Me.btnAddNode.Location = New System.Drawing.Point(37, 42)
        Me.btnAddNode.Name = "btnAddNode"
        Me.btnAddNode.Size = New System.Drawing.Size(143, 29)
        Me.btnAddNode.TabIndex = 40
        Me.btnAddNode.Text = "Include Device"
        '
        'btnExcludeNode
        '
        Me.btnExcludeNode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcludeNode.ForeColor = System.Drawing.Color.DimGray
        Me.btnExcludeNode.Location = New System.Drawing.Point(186, 42)
        Me.btnExcludeNode.Name = "btnExcludeNode"
        Me.btnExcludeNode.Size = New System.Drawing.Size(143, 29)
        Me.btnExcludeNode.TabIndex = 41
        Me.btnExcludeNode.Text = "Exclude Device"
        '
        'gridZ2
        '
        Me.gridZ2.AllowUserToAddRows = False
        Me.gridZ2.AllowUserToDeleteRows = False
        Me.gridZ2.AllowUserToResizeRows = False
        Me.gridZ2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridZ2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridZ2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.gridZ2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.gridZ2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridZ2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridZ2.ColumnHeadersHeight = 25
        Me.gridZ2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gridZ2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColId_Z2, Me.ColSN_Z2, Me.ColName_Z2, Me.ColLocation_Z2, Me.ColStatus_Z2, Me.ColManuZ2, Me.ColIcon})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridZ2.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridZ2.EnableHeadersVisualStyles = False
        Me.gridZ2.GridColor = System.Drawing.Color.DimGray
        Me.gridZ2.Location = New System.Drawing.Point(13, 4)
        Me.gridZ2.MultiSelect = False
        Me.gridZ2.Name = "gridZ2"
        Me.gridZ2.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Bisque
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.gridZ2.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridZ2.RowTemplate.Height = 30
        Me.gridZ2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridZ2.Size = New System.Drawing.Size(1099, 277)
        Me.gridZ2.TabIndex = 50
        '
        'ColId_Z2
        '
        Me.ColId_Z2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColId_Z2.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColId_Z2.Frozen = True
        Me.ColId_Z2.HeaderText = "Id"
        Me.ColId_Z2.MinimumWidth = 45
        Me.ColId_Z2.Name = "ColId_Z2"
        Me.ColId_Z2.ReadOnly = True
        Me.ColId_Z2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColId_Z2.Width = 45
        '
        'ColSN_Z2
        '
        Me.ColSN_Z2.HeaderText = "SN"
        Me.ColSN_Z2.Name = "ColSN_Z2"
        Me.ColSN_Z2.ReadOnly = True
        Me.ColSN_Z2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColName_Z2
        '
        Me.ColName_Z2.HeaderText = "Name"
        Me.ColName_Z2.Name = "ColName_Z2"
        Me.ColName_Z2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColLocation_Z2
        '
        Me.ColLocation_Z2.HeaderText = "Location"
        Me.ColLocation_Z2.Name = "ColLocation_Z2"
        Me.ColLocation_Z2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColStatus_Z2
        '
        Me.ColStatus_Z2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ColStatus_Z2.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColStatus_Z2.HeaderText = "Status"
        Me.ColStatus_Z2.Name = "ColStatus_Z2"
        Me.ColStatus_Z2.ReadOnly = True
        Me.ColStatus_Z2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColStatus_Z2.Width = 51
        '
        'ColManuZ2
        '
        Me.ColManuZ2.HeaderText = "Manufacturer"
        Me.ColManuZ2.Name = "ColManuZ2"
        Me.ColManuZ2.ReadOnly = True
        Me.ColManuZ2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColManuZ2.Visible = False
        '
        'ColIcon
        '
        Me.ColIcon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColIcon.FillWeight = 10.0!
        Me.ColIcon.HeaderText = ""
        Me.ColIcon.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.ColIcon.MinimumWidth = 50
        Me.ColIcon.Name = "ColIcon"
        Me.ColIcon.ReadOnly = True
        Me.ColIcon.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColIcon.Width = 50
        '
        'lblControllerName
        '
        Me.lblControllerName.Location = New System.Drawing.Point(969, 62)
        Me.lblControllerName.Name = "lblControllerName"
        Me.lblControllerName.Size = New System.Drawing.Size(330, 23)
        Me.lblControllerName.TabIndex = 58
        Me.lblControllerName.Text = "-"
        Me.lblControllerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblControllerName.Visible = False
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.DimGray
        Me.Button1.Location = New System.Drawing.Point(927, 63)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(36, 23)
        Me.Button1.TabIndex = 57
        '
        'btnLog
        '
        Me.btnLog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLog.ForeColor = System.Drawing.Color.DimGray
        Me.btnLog.Location = New System.Drawing.Point(689, 63)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(40, 23)
        Me.btnLog.Text = "LOG"
        '
        'cboController
        '
        Me.cboController.FormattingEnabled = True
        Me.cboController.Location = New System.Drawing.Point(731, 63)
        Me.cboController.Name = "cboController"
        Me.cboController.Size = New System.Drawing.Size(195, 23)
        Me.cboController.TabIndex = 56
        '
        'btnSelSerialDevice
        '
        Me.btnSelSerialDevice.BackColor = System.Drawing.Color.Transparent
        Me.btnSelSerialDevice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelSerialDevice.FlatAppearance.BorderSize = 0
        Me.btnSelSerialDevice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelSerialDevice.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelSerialDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelSerialDevice.Location = New System.Drawing.Point(12, 51)
        Me.btnSelSerialDevice.Name = "btnSelSerialDevice"
        Me.btnSelSerialDevice.Size = New System.Drawing.Size(200, 40)
        Me.btnSelSerialDevice.TabIndex = 59
        Me.btnSelSerialDevice.Tag = "Serial Device"
        Me.btnSelSerialDevice.Text = "Serial Device"
        Me.btnSelSerialDevice.UseVisualStyleBackColor = False
        '
        'pnlSeialDevice
        '
        Me.pnlSeialDevice.BackColor = System.Drawing.Color.White
        Me.pnlSeialDevice.Controls.Add(Me.btnExportSerialDevice)
        Me.pnlSeialDevice.Controls.Add(Me.btnSerialDeviceRemove)
        Me.pnlSeialDevice.Controls.Add(Me.btnAddSerialDevice)
        Me.pnlSeialDevice.Controls.Add(Me.btnSerialDeviceSave)
        Me.pnlSeialDevice.Controls.Add(Me.btnReloadSerialDevice)
        Me.pnlSeialDevice.Controls.Add(Me.dgSerialDevice)
        Me.pnlSeialDevice.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSeialDevice.Location = New System.Drawing.Point(470, 111)
        Me.pnlSeialDevice.Name = "pnlSeialDevice"
        Me.pnlSeialDevice.Size = New System.Drawing.Size(1121, 389)
        Me.pnlSeialDevice.TabIndex = 61
        '
        'btnExportSerialDevice
        '
        Me.btnExportSerialDevice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportSerialDevice.BackColor = System.Drawing.Color.Transparent
        Me.btnExportSerialDevice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnExportSerialDevice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportSerialDevice.Font = New System.Drawing.Font("微軟正黑體", 10.0!)
        Me.btnExportSerialDevice.ForeColor = System.Drawing.Color.DimGray
        Me.btnExportSerialDevice.Location = New System.Drawing.Point(980, 339)
        Me.btnExportSerialDevice.Name = "btnExportSerialDevice"
        Me.btnExportSerialDevice.Size = New System.Drawing.Size(126, 39)
        Me.btnExportSerialDevice.TabIndex = 60
        Me.btnExportSerialDevice.Text = "Export"
        Me.btnExportSerialDevice.UseVisualStyleBackColor = False
        '
        'btnSerialDeviceRemove
        '
        Me.btnSerialDeviceRemove.BackColor = System.Drawing.Color.Transparent
        Me.btnSerialDeviceRemove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSerialDeviceRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSerialDeviceRemove.Font = New System.Drawing.Font("微軟正黑體", 10.0!)
        Me.btnSerialDeviceRemove.ForeColor = System.Drawing.Color.DimGray
        Me.btnSerialDeviceRemove.Location = New System.Drawing.Point(299, 339)
        Me.btnSerialDeviceRemove.Name = "btnSerialDeviceRemove"
        Me.btnSerialDeviceRemove.Size = New System.Drawing.Size(126, 39)
        Me.btnSerialDeviceRemove.TabIndex = 58
        Me.btnSerialDeviceRemove.Text = "Remove"
        Me.btnSerialDeviceRemove.UseVisualStyleBackColor = False
        '
        'btnAddSerialDevice
        '
        Me.btnAddSerialDevice.BackColor = System.Drawing.Color.Transparent
        Me.btnAddSerialDevice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnAddSerialDevice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddSerialDevice.Font = New System.Drawing.Font("微軟正黑體", 10.0!)
        Me.btnAddSerialDevice.ForeColor = System.Drawing.Color.DimGray
        Me.btnAddSerialDevice.Location = New System.Drawing.Point(157, 339)
        Me.btnAddSerialDevice.Name = "btnAddSerialDevice"
        Me.btnAddSerialDevice.Size = New System.Drawing.Size(126, 39)
        Me.btnAddSerialDevice.TabIndex = 59
        Me.btnAddSerialDevice.Text = "Add"
        Me.btnAddSerialDevice.UseVisualStyleBackColor = False
        '
        'btnSerialDeviceSave
        '
        Me.btnSerialDeviceSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSerialDeviceSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSerialDeviceSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSerialDeviceSave.Font = New System.Drawing.Font("微軟正黑體", 10.0!)
        Me.btnSerialDeviceSave.ForeColor = System.Drawing.Color.DimGray
        Me.btnSerialDeviceSave.Location = New System.Drawing.Point(441, 339)
        Me.btnSerialDeviceSave.Name = "btnSerialDeviceSave"
        Me.btnSerialDeviceSave.Size = New System.Drawing.Size(136, 39)
        Me.btnSerialDeviceSave.TabIndex = 57
        Me.btnSerialDeviceSave.Text = "Save"
        Me.btnSerialDeviceSave.UseVisualStyleBackColor = False
        '
        'btnReloadSerialDevice
        '
        Me.btnReloadSerialDevice.BackColor = System.Drawing.Color.Transparent
        Me.btnReloadSerialDevice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnReloadSerialDevice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReloadSerialDevice.Font = New System.Drawing.Font("微軟正黑體", 10.0!)
        Me.btnReloadSerialDevice.ForeColor = System.Drawing.Color.DimGray
        Me.btnReloadSerialDevice.Location = New System.Drawing.Point(15, 339)
        Me.btnReloadSerialDevice.Name = "btnReloadSerialDevice"
        Me.btnReloadSerialDevice.Size = New System.Drawing.Size(126, 39)
        Me.btnReloadSerialDevice.TabIndex = 56
        Me.btnReloadSerialDevice.Text = "Reload"
        Me.btnReloadSerialDevice.UseVisualStyleBackColor = False
        '
        'dgSerialDevice
        '
        Me.dgSerialDevice.AllowUserToAddRows = False
        Me.dgSerialDevice.AllowUserToDeleteRows = False
        Me.dgSerialDevice.AllowUserToOrderColumns = True
        Me.dgSerialDevice.AllowUserToResizeRows = False
        Me.dgSerialDevice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgSerialDevice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSerialDevice.GridColor = System.Drawing.Color.WhiteSmoke
        Me.dgSerialDevice.Location = New System.Drawing.Point(15, 18)
        Me.dgSerialDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.dgSerialDevice.Name = "dgSerialDevice"
        Me.dgSerialDevice.RowHeadersVisible = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.PeachPuff
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.DimGray
        Me.dgSerialDevice.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgSerialDevice.RowTemplate.Height = 24
        Me.dgSerialDevice.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgSerialDevice.Size = New System.Drawing.Size(1091, 311)
        Me.dgSerialDevice.TabIndex = 55
        '
        'fmModuleManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1145, 508)
        Me.Controls.Add(Me.pnlSeialDevice)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnSelSerialDevice)
        Me.Controls.Add(Me.lblControllerName)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnLog)
        Me.Controls.Add(Me.cboController)
        Me.Controls.Add(Me.btnSelIR)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnSelZWave)
        Me.Controls.Add(Me.MenuBar)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fmModuleManager"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Module Manager"
        Me.TopMost = True
        Me.NodeContextMenuStrip.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuBar.ResumeLayout(False)
        Me.MenuBar.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.gridZ2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeialDevice.ResumeLayout(False)
        CType(Me.dgSerialDevice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
