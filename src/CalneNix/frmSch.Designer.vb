<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSch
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
    '請勿使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSch))
        Me.lblClickRightButton = New System.Windows.Forms.Label()
        Me.rdEveryWeek = New System.Windows.Forms.RadioButton()
        Me.rdEveryDay = New System.Windows.Forms.RadioButton()
        Me.rdSomeday = New System.Windows.Forms.RadioButton()
        Me.Tpicker = New System.Windows.Forms.DateTimePicker()
        Me.Dpicker = New System.Windows.Forms.DateTimePicker()
        Me.dayCombo = New System.Windows.Forms.ComboBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnAddItem = New System.Windows.Forms.Button()
        Me.grid1 = New System.Windows.Forms.DataGridView()
        Me.btnDelSchIte = New System.Windows.Forms.Button()
        Me.btnSaveSchItems = New System.Windows.Forms.Button()
        Me.rdEveryHour = New System.Windows.Forms.RadioButton()
        Me.lblMove = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnShutdown = New System.Windows.Forms.Button()
        Me.btnRestart = New System.Windows.Forms.Button()
        Me.btnLogOff = New System.Windows.Forms.Button()
        Me.colEnable = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRightButton = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblClickRightButton
        '
        Me.lblClickRightButton.AutoSize = True
        Me.lblClickRightButton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblClickRightButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.lblClickRightButton.ForeColor = System.Drawing.Color.White
        Me.lblClickRightButton.Location = New System.Drawing.Point(49, 87)
        Me.lblClickRightButton.Name = "lblClickRightButton"
        Me.lblClickRightButton.Size = New System.Drawing.Size(182, 24)
        Me.lblClickRightButton.TabIndex = 1
        Me.lblClickRightButton.Text = "Click Function Button"
        Me.lblClickRightButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdEveryWeek
        '
        Me.rdEveryWeek.AutoSize = True
        Me.rdEveryWeek.Checked = True
        Me.rdEveryWeek.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.rdEveryWeek.ForeColor = System.Drawing.Color.White
        Me.rdEveryWeek.Location = New System.Drawing.Point(290, 59)
        Me.rdEveryWeek.Name = "rdEveryWeek"
        Me.rdEveryWeek.Size = New System.Drawing.Size(121, 26)
        Me.rdEveryWeek.TabIndex = 2
        Me.rdEveryWeek.TabStop = True
        Me.rdEveryWeek.Tag = "Every week"
        Me.rdEveryWeek.Text = "Every week"
        Me.rdEveryWeek.UseVisualStyleBackColor = True
        '
        'rdEveryDay
        '
        Me.rdEveryDay.AutoSize = True
        Me.rdEveryDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.rdEveryDay.ForeColor = System.Drawing.Color.White
        Me.rdEveryDay.Location = New System.Drawing.Point(290, 99)
        Me.rdEveryDay.Name = "rdEveryDay"
        Me.rdEveryDay.Size = New System.Drawing.Size(108, 26)
        Me.rdEveryDay.TabIndex = 3
        Me.rdEveryDay.Tag = "Every day"
        Me.rdEveryDay.Text = "Every day"
        Me.rdEveryDay.UseVisualStyleBackColor = True
        '
        'rdSomeday
        '
        Me.rdSomeday.AutoSize = True
        Me.rdSomeday.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.rdSomeday.ForeColor = System.Drawing.Color.White
        Me.rdSomeday.Location = New System.Drawing.Point(290, 139)
        Me.rdSomeday.Name = "rdSomeday"
        Me.rdSomeday.Size = New System.Drawing.Size(103, 26)
        Me.rdSomeday.TabIndex = 4
        Me.rdSomeday.Tag = "Someday"
        Me.rdSomeday.Text = "Someday"
        Me.rdSomeday.UseVisualStyleBackColor = True
        '
        'Tpicker
        '
        Me.Tpicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.Tpicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Tpicker.Location = New System.Drawing.Point(483, 176)
        Me.Tpicker.Name = "Tpicker"
        Me.Tpicker.ShowUpDown = True
        Me.Tpicker.Size = New System.Drawing.Size(178, 27)
        Me.Tpicker.TabIndex = 5
        Me.Tpicker.Value = New Date(2008, 6, 2, 23, 17, 0, 0)
        '
        'Dpicker
        '
        Me.Dpicker.CalendarTitleBackColor = System.Drawing.SystemColors.ControlText
        Me.Dpicker.CalendarTitleForeColor = System.Drawing.SystemColors.ControlDark
        Me.Dpicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.Dpicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dpicker.Location = New System.Drawing.Point(483, 118)
        Me.Dpicker.Name = "Dpicker"
        Me.Dpicker.ShowUpDown = True
        Me.Dpicker.Size = New System.Drawing.Size(178, 27)
        Me.Dpicker.TabIndex = 6
        '
        'dayCombo
        '
        Me.dayCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.dayCombo.FormattingEnabled = True
        Me.dayCombo.Location = New System.Drawing.Point(483, 59)
        Me.dayCombo.Name = "dayCombo"
        Me.dayCombo.Size = New System.Drawing.Size(178, 28)
        Me.dayCombo.TabIndex = 7
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(554, 427)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(108, 35)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "CLOSE"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnAddItem
        '
        Me.btnAddItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.btnAddItem.ForeColor = System.Drawing.Color.White
        Me.btnAddItem.Location = New System.Drawing.Point(13, 427)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(75, 35)
        Me.btnAddItem.TabIndex = 9
        Me.btnAddItem.Text = "ADD"
        Me.btnAddItem.UseVisualStyleBackColor = True
        '
        'grid1
        '
        Me.grid1.AllowUserToAddRows = False
        Me.grid1.AllowUserToDeleteRows = False
        Me.grid1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEnable, Me.colType, Me.colDate, Me.colTime, Me.colRightButton})
        Me.grid1.GridColor = System.Drawing.Color.Black
        Me.grid1.Location = New System.Drawing.Point(13, 213)
        Me.grid1.MultiSelect = False
        Me.grid1.Name = "grid1"
        Me.grid1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("MS Reference Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grid1.RowTemplate.Height = 28
        Me.grid1.Size = New System.Drawing.Size(649, 207)
        Me.grid1.TabIndex = 10
        '
        'btnDelSchIte
        '
        Me.btnDelSchIte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelSchIte.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.btnDelSchIte.ForeColor = System.Drawing.Color.White
        Me.btnDelSchIte.Location = New System.Drawing.Point(328, 427)
        Me.btnDelSchIte.Name = "btnDelSchIte"
        Me.btnDelSchIte.Size = New System.Drawing.Size(108, 35)
        Me.btnDelSchIte.TabIndex = 11
        Me.btnDelSchIte.Text = "DELETE"
        Me.btnDelSchIte.UseVisualStyleBackColor = True
        '
        'btnSaveSchItems
        '
        Me.btnSaveSchItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveSchItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.btnSaveSchItems.ForeColor = System.Drawing.Color.White
        Me.btnSaveSchItems.Location = New System.Drawing.Point(441, 427)
        Me.btnSaveSchItems.Name = "btnSaveSchItems"
        Me.btnSaveSchItems.Size = New System.Drawing.Size(108, 35)
        Me.btnSaveSchItems.TabIndex = 13
        Me.btnSaveSchItems.Text = "SAVE"
        Me.btnSaveSchItems.UseVisualStyleBackColor = True
        '
        'rdEveryHour
        '
        Me.rdEveryHour.AutoSize = True
        Me.rdEveryHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.rdEveryHour.ForeColor = System.Drawing.Color.White
        Me.rdEveryHour.Location = New System.Drawing.Point(290, 179)
        Me.rdEveryHour.Name = "rdEveryHour"
        Me.rdEveryHour.Size = New System.Drawing.Size(115, 26)
        Me.rdEveryHour.TabIndex = 14
        Me.rdEveryHour.Tag = "Every hour"
        Me.rdEveryHour.Text = "Every hour"
        Me.rdEveryHour.UseVisualStyleBackColor = True
        '
        'lblMove
        '
        Me.lblMove.BackColor = System.Drawing.Color.Black
        Me.lblMove.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMove.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.lblMove.ForeColor = System.Drawing.Color.White
        Me.lblMove.Location = New System.Drawing.Point(0, 0)
        Me.lblMove.Name = "lblMove"
        Me.lblMove.Size = New System.Drawing.Size(673, 35)
        Me.lblMove.TabIndex = 24
        Me.lblMove.Text = "SCHEDULE"
        Me.lblMove.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblMove, "Move")
        '
        'Label1
        '
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(5, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 49)
        Me.Label1.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.Label1, "please click any right button!!")
        '
        'Label3
        '
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(237, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 49)
        Me.Label3.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.Label3, "Select Type!!")
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.Location = New System.Drawing.Point(80, 424)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 49)
        Me.Label4.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.Label4, "Add Item and Save It !!")
        '
        'btnShutdown
        '
        Me.btnShutdown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutdown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.btnShutdown.ForeColor = System.Drawing.Color.Yellow
        Me.btnShutdown.Location = New System.Drawing.Point(586, 93)
        Me.btnShutdown.Name = "btnShutdown"
        Me.btnShutdown.Size = New System.Drawing.Size(75, 24)
        Me.btnShutdown.TabIndex = 30
        Me.btnShutdown.Text = "Shutdown"
        Me.btnShutdown.Tag = "Shutdown".ToUpper
        Me.btnShutdown.UseVisualStyleBackColor = True
        Me.btnShutdown.Visible = False
        '
        'btnRestart
        '
        Me.btnRestart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRestart.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.btnRestart.ForeColor = System.Drawing.Color.Yellow
        Me.btnRestart.Location = New System.Drawing.Point(49, 170)
        Me.btnRestart.Name = "btnRestart"
        Me.btnRestart.Size = New System.Drawing.Size(169, 38)
        Me.btnRestart.TabIndex = 29
        Me.btnRestart.Text = "Restart"
        Me.btnRestart.Tag = "Restart".ToUpper
        Me.btnRestart.UseVisualStyleBackColor = True
        '
        'btnLogOff
        '
        Me.btnLogOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.btnLogOff.ForeColor = System.Drawing.Color.Yellow
        Me.btnLogOff.Location = New System.Drawing.Point(49, 127)
        Me.btnLogOff.Name = "btnLogOff"
        Me.btnLogOff.Size = New System.Drawing.Size(169, 38)
        Me.btnLogOff.TabIndex = 28
        Me.btnLogOff.Text = "Log Off"
        Me.btnLogOff.Tag = "Log Off".ToUpper
        Me.btnLogOff.UseVisualStyleBackColor = True
        '
        'colEnable
        '
        Me.colEnable.HeaderText = "Enable"
        Me.colEnable.Name = "colEnable"
        '
        'colType
        '
        Me.colType.HeaderText = "Type"
        Me.colType.Name = "colType"
        '
        'colDate
        '
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "colDate"
        '
        'colTime
        '
        Me.colTime.HeaderText = "Time"
        Me.colTime.Name = "colTime"
        '
        'colRightButton
        '
        Me.colRightButton.HeaderText = "Function Button"
        Me.colRightButton.Name = "colRightButton"
        Me.colRightButton.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colRightButton.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'frmSch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(673, 472)
        Me.Controls.Add(Me.rdEveryWeek)
        Me.Controls.Add(Me.rdEveryHour)
        Me.Controls.Add(Me.rdSomeday)
        Me.Controls.Add(Me.rdEveryDay)
        Me.Controls.Add(Me.btnShutdown)
        Me.Controls.Add(Me.btnRestart)
        Me.Controls.Add(Me.btnLogOff)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblMove)
        Me.Controls.Add(Me.lblClickRightButton)
        Me.Controls.Add(Me.btnSaveSchItems)
        Me.Controls.Add(Me.btnDelSchIte)
        Me.Controls.Add(Me.btnAddItem)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dayCombo)
        Me.Controls.Add(Me.Dpicker)
        Me.Controls.Add(Me.Tpicker)
        Me.Controls.Add(Me.grid1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSch"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SCHEDULE"
        Me.TopMost = True
        CType(Me.grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblClickRightButton As Label
    Friend WithEvents rdEveryWeek As RadioButton
    Friend WithEvents rdEveryDay As RadioButton
    Friend WithEvents rdSomeday As RadioButton
    Friend WithEvents Tpicker As DateTimePicker
    Friend WithEvents Dpicker As DateTimePicker
    Friend WithEvents dayCombo As ComboBox
    Friend WithEvents btnClose As Button
    Friend WithEvents btnAddItem As Button
    Friend WithEvents grid1 As DataGridView
    Friend WithEvents btnDelSchIte As Button
    Friend WithEvents btnSaveSchItems As Button
    Friend WithEvents rdEveryHour As RadioButton
    Friend WithEvents lblMove As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnShutdown As Button
    Friend WithEvents btnRestart As Button
    Friend WithEvents btnLogOff As Button
    Friend WithEvents colEnable As DataGridViewCheckBoxColumn
    Friend WithEvents colType As DataGridViewTextBoxColumn
    Friend WithEvents colDate As DataGridViewTextBoxColumn
    Friend WithEvents colTime As DataGridViewTextBoxColumn
    Friend WithEvents colRightButton As DataGridViewTextBoxColumn
End Class
