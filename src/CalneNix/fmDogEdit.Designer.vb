<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmDogEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmDogEdit))
        Me.EditLabel = New System.Windows.Forms.Label()
        Me.ckEnableDog = New System.Windows.Forms.CheckBox()
        Me.lblExit = New System.Windows.Forms.Button()
        Me.EditSaveButton = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.UdSec = New System.Windows.Forms.NumericUpDown()
        Me.ckDogAutoAlarm = New System.Windows.Forms.CheckBox()
        Me.gpDelayTime = New System.Windows.Forms.GroupBox()
        CType(Me.UdSec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpDelayTime.SuspendLayout()
        Me.SuspendLayout()
        '
        'EditLabel
        '
        Me.EditLabel.BackColor = System.Drawing.Color.DimGray
        Me.EditLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.EditLabel.Font = New System.Drawing.Font("微軟正黑體", 14.0!)
        Me.EditLabel.ForeColor = System.Drawing.Color.White
        Me.EditLabel.Location = New System.Drawing.Point(0, 0)
        Me.EditLabel.Name = "EditLabel"
        Me.EditLabel.Size = New System.Drawing.Size(311, 36)
        Me.EditLabel.TabIndex = 0
        Me.EditLabel.Text = "@Dog"
        Me.EditLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ckEnableDog
        '
        Me.ckEnableDog.AutoSize = True
        Me.ckEnableDog.BackColor = System.Drawing.Color.DimGray
        Me.ckEnableDog.Font = New System.Drawing.Font("微軟正黑體", 14.0!)
        Me.ckEnableDog.ForeColor = System.Drawing.Color.White
        Me.ckEnableDog.Location = New System.Drawing.Point(229, 5)
        Me.ckEnableDog.Name = "ckEnableDog"
        Me.ckEnableDog.Size = New System.Drawing.Size(70, 28)
        Me.ckEnableDog.TabIndex = 8
        Me.ckEnableDog.Text = "RUN"
        Me.ckEnableDog.UseVisualStyleBackColor = False
        '
        'lblExit
        '
        Me.lblExit.BackColor = System.Drawing.Color.Transparent
        Me.lblExit.BackgroundImage = CType(resources.GetObject("lblExit.BackgroundImage"), System.Drawing.Image)
        Me.lblExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblExit.FlatAppearance.BorderSize = 0
        Me.lblExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblExit.Font = New System.Drawing.Font("微軟正黑體", 14.0!)
        Me.lblExit.ForeColor = System.Drawing.Color.Black
        Me.lblExit.Location = New System.Drawing.Point(161, 158)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Size = New System.Drawing.Size(138, 32)
        Me.lblExit.TabIndex = 4
        Me.lblExit.Text = " "
        Me.lblExit.UseVisualStyleBackColor = False
        '
        'EditSaveButton
        '
        Me.EditSaveButton.BackColor = System.Drawing.Color.Transparent
        Me.EditSaveButton.BackgroundImage = CType(resources.GetObject("EditSaveButton.BackgroundImage"), System.Drawing.Image)
        Me.EditSaveButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EditSaveButton.FlatAppearance.BorderSize = 0
        Me.EditSaveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EditSaveButton.Font = New System.Drawing.Font("微軟正黑體", 14.0!)
        Me.EditSaveButton.ForeColor = System.Drawing.Color.Black
        Me.EditSaveButton.Location = New System.Drawing.Point(12, 158)
        Me.EditSaveButton.Name = "EditSaveButton"
        Me.EditSaveButton.Size = New System.Drawing.Size(139, 32)
        Me.EditSaveButton.TabIndex = 4
        Me.EditSaveButton.Text = " "
        Me.EditSaveButton.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(6, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 35)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "-"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(212, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 35)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "+"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UdSec
        '
        Me.UdSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UdSec.Location = New System.Drawing.Point(77, 29)
        Me.UdSec.Name = "UdSec"
        Me.UdSec.Size = New System.Drawing.Size(129, 35)
        Me.UdSec.TabIndex = 42
        '
        'ckDogAutoAlarm
        '
        Me.ckDogAutoAlarm.AutoSize = True
        Me.ckDogAutoAlarm.BackColor = System.Drawing.Color.DarkGray
        Me.ckDogAutoAlarm.Font = New System.Drawing.Font("微軟正黑體", 14.0!)
        Me.ckDogAutoAlarm.ForeColor = System.Drawing.Color.White
        Me.ckDogAutoAlarm.Location = New System.Drawing.Point(12, 40)
        Me.ckDogAutoAlarm.Name = "ckDogAutoAlarm"
        Me.ckDogAutoAlarm.Size = New System.Drawing.Size(131, 28)
        Me.ckDogAutoAlarm.TabIndex = 8
        Me.ckDogAutoAlarm.Text = "Auto Alarm"
        Me.ckDogAutoAlarm.UseVisualStyleBackColor = False
        '
        'gpDelayTime
        '
        Me.gpDelayTime.Controls.Add(Me.Label3)
        Me.gpDelayTime.Controls.Add(Me.UdSec)
        Me.gpDelayTime.Controls.Add(Me.Label2)
        Me.gpDelayTime.Font = New System.Drawing.Font("新細明體", 14.0!)
        Me.gpDelayTime.ForeColor = System.Drawing.Color.White
        Me.gpDelayTime.Location = New System.Drawing.Point(12, 74)
        Me.gpDelayTime.Name = "gpDelayTime"
        Me.gpDelayTime.Size = New System.Drawing.Size(287, 78)
        Me.gpDelayTime.TabIndex = 46
        Me.gpDelayTime.TabStop = False
        Me.gpDelayTime.Text = "Delay Time"
        '
        'fmDogEdit
        '
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.Dialog
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(311, 202)
        Me.ControlBox = False
        Me.Controls.Add(Me.gpDelayTime)
        Me.Controls.Add(Me.EditSaveButton)
        Me.Controls.Add(Me.ckDogAutoAlarm)
        Me.Controls.Add(Me.ckEnableDog)
        Me.Controls.Add(Me.lblExit)
        Me.Controls.Add(Me.EditLabel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fmDogEdit"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fmButtonEdit"
        Me.TopMost = True
        CType(Me.UdSec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpDelayTime.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EditLabel As Label
    Public WithEvents ckEnableDog As CheckBox
    Public WithEvents lblExit As Button
    Public WithEvents EditSaveButton As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents UdSec As NumericUpDown
    Public WithEvents ckDogAutoAlarm As CheckBox
    Friend WithEvents gpDelayTime As GroupBox
End Class
