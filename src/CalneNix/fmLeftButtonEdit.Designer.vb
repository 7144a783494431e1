<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmLeftButtonEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmLeftButtonEdit))
        Me.EditLabel = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.EditTopTxt = New System.Windows.Forms.TextBox()
        Me.EditLeftTxt = New System.Windows.Forms.TextBox()
        Me.EditWidthTxt = New System.Windows.Forms.TextBox()
        Me.EditHeightTxt = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblImagePath = New System.Windows.Forms.Label()
        Me.btnLeftButtonEditTitle = New System.Windows.Forms.Button()
        Me.btnLeftButtonDelete = New System.Windows.Forms.Button()
        Me.btnLeftButtonEditBG = New System.Windows.Forms.Button()
        Me.ckIsHome = New System.Windows.Forms.CheckBox()
        Me.lblExit = New System.Windows.Forms.Button()
        Me.EditSaveButton = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'EditLabel
        '
        Me.EditLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.EditLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.EditLabel.Font = New System.Drawing.Font("微軟正黑體", 14.0!)
        Me.EditLabel.ForeColor = System.Drawing.Color.White
        Me.EditLabel.Location = New System.Drawing.Point(0, 0)
        Me.EditLabel.Name = "EditLabel"
        Me.EditLabel.Size = New System.Drawing.Size(588, 33)
        Me.EditLabel.TabIndex = 0
        Me.EditLabel.Text = "Label1"
        Me.EditLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Image = My.Resources.MyResource.Entypo_e75c_137__32
        Me.Label29.Location = New System.Drawing.Point(231, 0)
        Me.Label29.Margin = New System.Windows.Forms.Padding(0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 32)
        Me.Label29.TabIndex = 4
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Image = My.Resources.MyResource.Entypo_e75d_136__32
        Me.Label27.Location = New System.Drawing.Point(199, 0)
        Me.Label27.Margin = New System.Windows.Forms.Padding(0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(32, 32)
        Me.Label27.TabIndex = 4
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Image = CType(resources.GetObject("Label25.Image"), System.Drawing.Image)
        Me.Label25.Location = New System.Drawing.Point(231, 0)
        Me.Label25.Margin = New System.Windows.Forms.Padding(0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 32)
        Me.Label25.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Image = My.Resources.MyResource.Entypo_e75d_136__32
        Me.Label23.Location = New System.Drawing.Point(199, 0)
        Me.Label23.Margin = New System.Windows.Forms.Padding(0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 32)
        Me.Label23.TabIndex = 4
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Image = My.Resources.MyResource.Entypo_e75f_134__32
        Me.Label28.Location = New System.Drawing.Point(199, 0)
        Me.Label28.Margin = New System.Windows.Forms.Padding(0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(32, 32)
        Me.Label28.TabIndex = 4
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Image = My.Resources.MyResource.Entypo_e75e_135__32
        Me.Label26.Location = New System.Drawing.Point(231, 0)
        Me.Label26.Margin = New System.Windows.Forms.Padding(0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(32, 32)
        Me.Label26.TabIndex = 4
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Image = My.Resources.MyResource.Entypo_e75f_134__32
        Me.Label24.Location = New System.Drawing.Point(199, 0)
        Me.Label24.Margin = New System.Windows.Forms.Padding(0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(32, 32)
        Me.Label24.TabIndex = 4
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Image = My.Resources.MyResource.Entypo_e75e_135__32
        Me.Label22.Location = New System.Drawing.Point(231, 0)
        Me.Label22.Margin = New System.Windows.Forms.Padding(0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 32)
        Me.Label22.TabIndex = 4
        '
        'EditTopTxt
        '
        Me.EditTopTxt.BackColor = System.Drawing.Color.Gainsboro
        Me.EditTopTxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EditTopTxt.Font = New System.Drawing.Font("Arial", 16.0!)
        Me.EditTopTxt.Location = New System.Drawing.Point(35, 4)
        Me.EditTopTxt.Margin = New System.Windows.Forms.Padding(0, 4, 4, 0)
        Me.EditTopTxt.Name = "EditTopTxt"
        Me.EditTopTxt.Size = New System.Drawing.Size(160, 25)
        Me.EditTopTxt.TabIndex = 4
        '
        'EditLeftTxt
        '
        Me.EditLeftTxt.BackColor = System.Drawing.Color.Gainsboro
        Me.EditLeftTxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EditLeftTxt.Font = New System.Drawing.Font("Arial", 16.0!)
        Me.EditLeftTxt.Location = New System.Drawing.Point(35, 4)
        Me.EditLeftTxt.Margin = New System.Windows.Forms.Padding(0, 4, 4, 0)
        Me.EditLeftTxt.Name = "EditLeftTxt"
        Me.EditLeftTxt.Size = New System.Drawing.Size(160, 25)
        Me.EditLeftTxt.TabIndex = 4
        '
        'EditWidthTxt
        '
        Me.EditWidthTxt.BackColor = System.Drawing.Color.LightGray
        Me.EditWidthTxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EditWidthTxt.Font = New System.Drawing.Font("Arial", 16.0!)
        Me.EditWidthTxt.Location = New System.Drawing.Point(35, 4)
        Me.EditWidthTxt.Margin = New System.Windows.Forms.Padding(0, 4, 4, 0)
        Me.EditWidthTxt.Name = "EditWidthTxt"
        Me.EditWidthTxt.Size = New System.Drawing.Size(160, 25)
        Me.EditWidthTxt.TabIndex = 4
        '
        'EditHeightTxt
        '
        Me.EditHeightTxt.BackColor = System.Drawing.Color.Gainsboro
        Me.EditHeightTxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EditHeightTxt.Font = New System.Drawing.Font("Arial", 16.0!)
        Me.EditHeightTxt.Location = New System.Drawing.Point(35, 4)
        Me.EditHeightTxt.Margin = New System.Windows.Forms.Padding(0, 4, 4, 0)
        Me.EditHeightTxt.Name = "EditHeightTxt"
        Me.EditHeightTxt.Size = New System.Drawing.Size(160, 25)
        Me.EditHeightTxt.TabIndex = 4
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'lblImagePath
        '
        Me.lblImagePath.BackColor = System.Drawing.Color.Transparent
        Me.lblImagePath.Font = New System.Drawing.Font("微軟正黑體", 8.0!)
        Me.lblImagePath.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblImagePath.Location = New System.Drawing.Point(390, 359)
        Me.lblImagePath.Name = "lblImagePath"
        Me.lblImagePath.Size = New System.Drawing.Size(240, 22)
        Me.lblImagePath.TabIndex = 6
        Me.lblImagePath.Text = "Label1"
        Me.lblImagePath.Visible = False
        '
        'btnLeftButtonEditTitle
        '
        Me.btnLeftButtonEditTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.btnLeftButtonEditTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLeftButtonEditTitle.FlatAppearance.BorderSize = 0
        Me.btnLeftButtonEditTitle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLeftButtonEditTitle.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.btnLeftButtonEditTitle.ForeColor = System.Drawing.Color.Black
        Me.btnLeftButtonEditTitle.Image = My.Resources.MyResource.Material_Icons_e8ce_59__32
        Me.btnLeftButtonEditTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLeftButtonEditTitle.Location = New System.Drawing.Point(23, 189)
        Me.btnLeftButtonEditTitle.Name = "btnLeftButtonEditTitle"
        Me.btnLeftButtonEditTitle.Size = New System.Drawing.Size(261, 34)
        Me.btnLeftButtonEditTitle.TabIndex = 4
        Me.btnLeftButtonEditTitle.Text = " Title"
        Me.btnLeftButtonEditTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLeftButtonEditTitle.UseVisualStyleBackColor = False
        '
        'btnLeftButtonDelete
        '
        Me.btnLeftButtonDelete.BackColor = System.Drawing.Color.Gainsboro
        Me.btnLeftButtonDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLeftButtonDelete.FlatAppearance.BorderSize = 0
        Me.btnLeftButtonDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLeftButtonDelete.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.btnLeftButtonDelete.ForeColor = System.Drawing.Color.Black
        Me.btnLeftButtonDelete.Image = My.Resources.MyResource.Entypo_232b_142__32
        Me.btnLeftButtonDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLeftButtonDelete.Location = New System.Drawing.Point(311, 189)
        Me.btnLeftButtonDelete.Name = "btnLeftButtonDelete"
        Me.btnLeftButtonDelete.Size = New System.Drawing.Size(259, 34)
        Me.btnLeftButtonDelete.TabIndex = 4
        Me.btnLeftButtonDelete.Text = "DELETE"
        Me.btnLeftButtonDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLeftButtonDelete.UseVisualStyleBackColor = False
        '
        'btnLeftButtonEditBG
        '
        Me.btnLeftButtonEditBG.BackColor = System.Drawing.Color.Gainsboro
        Me.btnLeftButtonEditBG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLeftButtonEditBG.FlatAppearance.BorderSize = 0
        Me.btnLeftButtonEditBG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLeftButtonEditBG.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.btnLeftButtonEditBG.ForeColor = System.Drawing.Color.Black
        Me.btnLeftButtonEditBG.Image = My.Resources.MyResource.FontAwesome_f03e_131__32
        Me.btnLeftButtonEditBG.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLeftButtonEditBG.Location = New System.Drawing.Point(21, 242)
        Me.btnLeftButtonEditBG.Name = "btnLeftButtonEditBG"
        Me.btnLeftButtonEditBG.Size = New System.Drawing.Size(263, 34)
        Me.btnLeftButtonEditBG.TabIndex = 4
        Me.btnLeftButtonEditBG.Text = " Background"
        Me.btnLeftButtonEditBG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLeftButtonEditBG.UseVisualStyleBackColor = False
        '
        'ckIsHome
        '
        Me.ckIsHome.AutoSize = True
        Me.ckIsHome.Font = New System.Drawing.Font("微軟正黑體", 12.0!)
        Me.ckIsHome.ForeColor = System.Drawing.Color.White
        Me.ckIsHome.Location = New System.Drawing.Point(25, 40)
        Me.ckIsHome.Name = "ckIsHome"
        Me.ckIsHome.Size = New System.Drawing.Size(74, 24)
        Me.ckIsHome.TabIndex = 8
        Me.ckIsHome.Text = "Home"
        Me.ckIsHome.UseVisualStyleBackColor = True
        '
        'lblExit
        '
        Me.lblExit.BackColor = System.Drawing.Color.Gainsboro
        Me.lblExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblExit.FlatAppearance.BorderSize = 0
        Me.lblExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblExit.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.lblExit.ForeColor = System.Drawing.Color.Black
        Me.lblExit.Image = CType(resources.GetObject("lblExit.Image"), System.Drawing.Image)
        Me.lblExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblExit.Location = New System.Drawing.Point(21, 319)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Size = New System.Drawing.Size(263, 32)
        Me.lblExit.TabIndex = 4
        Me.lblExit.Text = " CANCEL"
        Me.lblExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblExit.UseVisualStyleBackColor = False
        '
        'EditSaveButton
        '
        Me.EditSaveButton.BackColor = System.Drawing.Color.Gainsboro
        Me.EditSaveButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EditSaveButton.FlatAppearance.BorderSize = 0
        Me.EditSaveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EditSaveButton.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.EditSaveButton.ForeColor = System.Drawing.Color.Black
        Me.EditSaveButton.Image = My.Resources.MyResource.FontAwesome_f019_127__32
        Me.EditSaveButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EditSaveButton.Location = New System.Drawing.Point(307, 319)
        Me.EditSaveButton.Name = "EditSaveButton"
        Me.EditSaveButton.Size = New System.Drawing.Size(263, 32)
        Me.EditSaveButton.TabIndex = 4
        Me.EditSaveButton.Text = " SAVE"
        Me.EditSaveButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EditSaveButton.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Image = My.Resources.MyResource.linea_ee_118__32
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 32)
        Me.Label1.TabIndex = 9
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.EditLeftTxt)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label23)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label22)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(21, 75)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(280, 34)
        Me.FlowLayoutPanel1.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Image = My.Resources.MyResource.linea_ec_114__32
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 32)
        Me.Label2.TabIndex = 10
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.Label2)
        Me.FlowLayoutPanel2.Controls.Add(Me.EditTopTxt)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label24)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label25)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(309, 75)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(276, 34)
        Me.FlowLayoutPanel2.TabIndex = 12
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel3.Controls.Add(Me.EditWidthTxt)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label27)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label26)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(23, 129)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(278, 33)
        Me.FlowLayoutPanel3.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Image = My.Resources.MyResource.linea_d4_25__32
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 32)
        Me.Label3.TabIndex = 10
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.Controls.Add(Me.Label4)
        Me.FlowLayoutPanel4.Controls.Add(Me.EditHeightTxt)
        Me.FlowLayoutPanel4.Controls.Add(Me.Label28)
        Me.FlowLayoutPanel4.Controls.Add(Me.Label29)
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(307, 129)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(278, 33)
        Me.FlowLayoutPanel4.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Image = My.Resources.MyResource.linea_d5_26__32
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 32)
        Me.Label4.TabIndex = 10
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'fmLeftButtonEdit
        '
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.Dialog
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(588, 369)
        Me.ControlBox = False
        Me.Controls.Add(Me.FlowLayoutPanel4)
        Me.Controls.Add(Me.FlowLayoutPanel3)
        Me.Controls.Add(Me.FlowLayoutPanel2)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.lblImagePath)
        Me.Controls.Add(Me.EditSaveButton)
        Me.Controls.Add(Me.btnLeftButtonEditTitle)
        Me.Controls.Add(Me.ckIsHome)
        Me.Controls.Add(Me.btnLeftButtonDelete)
        Me.Controls.Add(Me.lblExit)
        Me.Controls.Add(Me.btnLeftButtonEditBG)
        Me.Controls.Add(Me.EditLabel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fmLeftButtonEdit"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fmButtonEdit"
        Me.TopMost = True
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EditLabel As Label
    Friend WithEvents btnLeftButtonEditBG As Button
    Friend WithEvents btnLeftButtonDelete As Button
    Friend WithEvents btnLeftButtonEditTitle As Button
    Friend WithEvents Label29 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents EditLeftTxt As TextBox
    Friend WithEvents EditHeightTxt As TextBox
    Friend WithEvents EditWidthTxt As TextBox
    Friend WithEvents EditTopTxt As TextBox
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ckIsHome As CheckBox
    Friend WithEvents lblExit As Button
    Friend WithEvents EditSaveButton As Button
    Friend WithEvents lblImagePath As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents Label2 As Label
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel3 As FlowLayoutPanel
    Friend WithEvents Label3 As Label
    Friend WithEvents FlowLayoutPanel4 As FlowLayoutPanel
    Friend WithEvents Label4 As Label
End Class
