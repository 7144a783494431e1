<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmLogin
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
        Me.RdoAdv = New System.Windows.Forms.RadioButton()
        Me.RdoGen = New System.Windows.Forms.RadioButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtPW = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.lbl_9 = New System.Windows.Forms.Label()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.lbl_0 = New System.Windows.Forms.Label()
        Me.lbl_10 = New System.Windows.Forms.Label()
        Me.FLPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnPW = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LPbar = New System.Windows.Forms.ProgressBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.FLPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'RdoAdv
        '
        Me.RdoAdv.AutoSize = True
        Me.RdoAdv.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RdoAdv.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RdoAdv.FlatAppearance.BorderColor = System.Drawing.Color.Lime
        Me.RdoAdv.FlatAppearance.BorderSize = 2
        Me.RdoAdv.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.RdoAdv.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.RdoAdv.ForeColor = System.Drawing.Color.White
        Me.RdoAdv.Location = New System.Drawing.Point(49, 97)
        Me.RdoAdv.Margin = New System.Windows.Forms.Padding(0)
        Me.RdoAdv.Name = "RdoAdv"
        Me.RdoAdv.Size = New System.Drawing.Size(316, 41)
        Me.RdoAdv.TabIndex = 6
        Me.RdoAdv.Text = "Set up                     "
        Me.RdoAdv.UseVisualStyleBackColor = True
        '
        'RdoGen
        '
        Me.RdoGen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RdoGen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RdoGen.Checked = True
        Me.RdoGen.FlatAppearance.BorderColor = System.Drawing.Color.Lime
        Me.RdoGen.FlatAppearance.BorderSize = 2
        Me.RdoGen.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.RdoGen.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.RdoGen.ForeColor = System.Drawing.Color.White
        Me.RdoGen.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.RdoGen.ImageList = Me.ImageList1
        Me.RdoGen.Location = New System.Drawing.Point(49, 8)
        Me.RdoGen.Margin = New System.Windows.Forms.Padding(0)
        Me.RdoGen.Name = "RdoGen"
        Me.RdoGen.Size = New System.Drawing.Size(275, 41)
        Me.RdoGen.TabIndex = 5
        Me.RdoGen.TabStop = True
        Me.RdoGen.Text = "Operation"
        Me.RdoGen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RdoGen.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.lbl3)
        Me.Panel1.Controls.Add(Me.lbl2)
        Me.Panel1.Controls.Add(Me.lbl1)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.RdoAdv)
        Me.Panel1.Controls.Add(Me.RdoGen)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Panel1.Location = New System.Drawing.Point(56, 50)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(284, 344)
        Me.Panel1.TabIndex = 12
        '
        'lbl3
        '
        Me.lbl3.BackColor = System.Drawing.Color.Transparent
        Me.lbl3.ImageList = Me.ImageList1
        Me.lbl3.Location = New System.Drawing.Point(18, 195)
        Me.lbl3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(28, 30)
        Me.lbl3.TabIndex = 35
        '
        'lbl2
        '
        Me.lbl2.BackColor = System.Drawing.Color.Transparent
        Me.lbl2.ImageList = Me.ImageList1
        Me.lbl2.Location = New System.Drawing.Point(18, 105)
        Me.lbl2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(28, 30)
        Me.lbl2.TabIndex = 34
        Me.lbl2.Visible = False
        '
        'lbl1
        '
        Me.lbl1.BackColor = System.Drawing.Color.Transparent
        Me.lbl1.ImageList = Me.ImageList1
        Me.lbl1.Location = New System.Drawing.Point(18, 15)
        Me.lbl1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(28, 30)
        Me.lbl1.TabIndex = 33
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(49, 192)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(366, 33)
        Me.CheckBox1.TabIndex = 29
        Me.CheckBox1.Text = "BEEP                                             "
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.txtPW)
        Me.Panel2.Location = New System.Drawing.Point(-556, 13)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(427, 94)
        Me.Panel2.TabIndex = 30
        '
        'txtPW
        '
        Me.txtPW.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPW.ForeColor = System.Drawing.Color.Black
        Me.txtPW.Location = New System.Drawing.Point(29, 21)
        Me.txtPW.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPW.MaxLength = 20
        Me.txtPW.Name = "txtPW"
        Me.txtPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPW.Size = New System.Drawing.Size(371, 55)
        Me.txtPW.TabIndex = 13
        Me.txtPW.WordWrap = False
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("微軟正黑體", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Button1.Location = New System.Drawing.Point(1032, 1)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(78, 38)
        Me.Button1.TabIndex = 15
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lbl_1
        '
        Me.lbl_1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_1.Location = New System.Drawing.Point(4, 0)
        Me.lbl_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(88, 94)
        Me.lbl_1.TabIndex = 17
        '
        'lbl_2
        '
        Me.lbl_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_2.Location = New System.Drawing.Point(100, 0)
        Me.lbl_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(88, 94)
        Me.lbl_2.TabIndex = 18
        '
        'lbl_3
        '
        Me.lbl_3.BackColor = System.Drawing.Color.Transparent
        Me.lbl_3.Location = New System.Drawing.Point(196, 0)
        Me.lbl_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(88, 94)
        Me.lbl_3.TabIndex = 19
        '
        'lbl_5
        '
        Me.lbl_5.BackColor = System.Drawing.Color.Transparent
        Me.lbl_5.Location = New System.Drawing.Point(100, 94)
        Me.lbl_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Size = New System.Drawing.Size(88, 94)
        Me.lbl_5.TabIndex = 21
        '
        'lbl_4
        '
        Me.lbl_4.BackColor = System.Drawing.Color.Transparent
        Me.lbl_4.Location = New System.Drawing.Point(4, 94)
        Me.lbl_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(88, 94)
        Me.lbl_4.TabIndex = 20
        '
        'lbl_8
        '
        Me.lbl_8.BackColor = System.Drawing.Color.Transparent
        Me.lbl_8.Location = New System.Drawing.Point(100, 188)
        Me.lbl_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Size = New System.Drawing.Size(88, 94)
        Me.lbl_8.TabIndex = 23
        '
        'lbl_7
        '
        Me.lbl_7.BackColor = System.Drawing.Color.Transparent
        Me.lbl_7.Location = New System.Drawing.Point(4, 188)
        Me.lbl_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Size = New System.Drawing.Size(88, 94)
        Me.lbl_7.TabIndex = 22
        '
        'lbl_9
        '
        Me.lbl_9.BackColor = System.Drawing.Color.Transparent
        Me.lbl_9.Location = New System.Drawing.Point(196, 188)
        Me.lbl_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Size = New System.Drawing.Size(88, 94)
        Me.lbl_9.TabIndex = 25
        '
        'lbl_6
        '
        Me.lbl_6.BackColor = System.Drawing.Color.Transparent
        Me.lbl_6.Location = New System.Drawing.Point(196, 94)
        Me.lbl_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Size = New System.Drawing.Size(88, 94)
        Me.lbl_6.TabIndex = 24
        '
        'lbl_0
        '
        Me.lbl_0.BackColor = System.Drawing.Color.Transparent
        Me.lbl_0.Location = New System.Drawing.Point(100, 282)
        Me.lbl_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_0.Name = "lbl_0"
        Me.lbl_0.Size = New System.Drawing.Size(88, 94)
        Me.lbl_0.TabIndex = 27
        '
        'lbl_10
        '
        Me.lbl_10.BackColor = System.Drawing.Color.Transparent
        Me.lbl_10.Location = New System.Drawing.Point(4, 282)
        Me.lbl_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Size = New System.Drawing.Size(88, 94)
        Me.lbl_10.TabIndex = 26
        '
        'FLPanel
        '
        Me.FLPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FLPanel.BackColor = System.Drawing.Color.Transparent
        Me.FLPanel.Controls.Add(Me.lbl_1)
        Me.FLPanel.Controls.Add(Me.lbl_2)
        Me.FLPanel.Controls.Add(Me.lbl_3)
        Me.FLPanel.Controls.Add(Me.Label1)
        Me.FLPanel.Controls.Add(Me.lbl_4)
        Me.FLPanel.Controls.Add(Me.lbl_5)
        Me.FLPanel.Controls.Add(Me.lbl_6)
        Me.FLPanel.Controls.Add(Me.Label2)
        Me.FLPanel.Controls.Add(Me.lbl_7)
        Me.FLPanel.Controls.Add(Me.lbl_8)
        Me.FLPanel.Controls.Add(Me.lbl_9)
        Me.FLPanel.Controls.Add(Me.Label3)
        Me.FLPanel.Controls.Add(Me.lbl_10)
        Me.FLPanel.Controls.Add(Me.lbl_0)
        Me.FLPanel.Controls.Add(Me.btnPW)
        Me.FLPanel.Controls.Add(Me.Label4)
        Me.FLPanel.Controls.Add(Me.Label5)
        Me.FLPanel.Location = New System.Drawing.Point(-556, 115)
        Me.FLPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.FLPanel.Name = "FLPanel"
        Me.FLPanel.Size = New System.Drawing.Size(427, 528)
        Me.FLPanel.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(292, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 29)
        Me.Label1.TabIndex = 28
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(292, 94)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 29)
        Me.Label2.TabIndex = 29
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(292, 188)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 29)
        Me.Label3.TabIndex = 30
        '
        'btnPW
        '
        Me.btnPW.BackColor = System.Drawing.Color.Transparent
        Me.btnPW.Location = New System.Drawing.Point(195, 282)
        Me.btnPW.Name = "btnPW"
        Me.btnPW.Size = New System.Drawing.Size(190, 100)
        Me.btnPW.TabIndex = 33
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(3, 382)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 70)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Operate"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(109, 382)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 70)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Design"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Visible = False
        '
        'LPbar
        '
        Me.LPbar.BackColor = System.Drawing.Color.White
        Me.LPbar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LPbar.ForeColor = System.Drawing.Color.DimGray
        Me.LPbar.Location = New System.Drawing.Point(0, -17)
        Me.LPbar.Margin = New System.Windows.Forms.Padding(4)
        Me.LPbar.Maximum = 20
        Me.LPbar.Name = "LPbar"
        Me.LPbar.Size = New System.Drawing.Size(116, 27)
        Me.LPbar.TabIndex = 32
        Me.LPbar.Value = 3
        Me.LPbar.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'fmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(116, 10)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.LPbar)
        Me.Controls.Add(Me.FLPanel)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fmLogin"
        Me.Opacity = 0.8R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Global.CalneNix.Module1.VendorName
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.FLPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RdoAdv As RadioButton
    Friend WithEvents RdoGen As RadioButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents txtPW As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents lbl_1 As Label
    Friend WithEvents lbl_2 As Label
    Friend WithEvents lbl_3 As Label
    Friend WithEvents lbl_5 As Label
    Friend WithEvents lbl_4 As Label
    Friend WithEvents lbl_8 As Label
    Friend WithEvents lbl_7 As Label
    Friend WithEvents lbl_9 As Label
    Friend WithEvents lbl_6 As Label
    Friend WithEvents lbl_0 As Label
    Friend WithEvents lbl_10 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents FLPanel As FlowLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Timer1 As Timer
    Friend WithEvents LPbar As ProgressBar
    Friend WithEvents Timer2 As Timer
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents lbl1 As Label
    Friend WithEvents lbl3 As Label
    Friend WithEvents lbl2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents btnPW As Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
