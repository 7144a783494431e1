<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AskAlarmDuration
    Inherits MaterialSkin.Controls.MaterialForm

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
        Me.flowWeekdays = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnWeekdayClear = New MaterialSkin.Controls.MaterialRaisedButton()
        Me.btnWeekdaySelectAll = New MaterialSkin.Controls.MaterialRaisedButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.btnWholeDay = New MaterialSkin.Controls.MaterialRaisedButton()
        Me.btnCancel = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnOK = New MaterialSkin.Controls.MaterialFlatButton()
        Me.MaterialLabel2 = New MaterialSkin.Controls.MaterialLabel()
        Me.SuspendLayout()
        '
        'flowWeekdays
        '
        Me.flowWeekdays.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.flowWeekdays.BackColor = System.Drawing.SystemColors.Control
        Me.flowWeekdays.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.flowWeekdays.Location = New System.Drawing.Point(6, 73)
        Me.flowWeekdays.Name = "flowWeekdays"
        Me.flowWeekdays.Size = New System.Drawing.Size(801, 83)
        Me.flowWeekdays.TabIndex = 2
        '
        'btnWeekdayClear
        '
        Me.btnWeekdayClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWeekdayClear.Depth = 0
        Me.btnWeekdayClear.Location = New System.Drawing.Point(172, 165)
        Me.btnWeekdayClear.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnWeekdayClear.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnWeekdayClear.Name = "btnWeekdayClear"
        Me.btnWeekdayClear.Primary = True
        Me.btnWeekdayClear.Size = New System.Drawing.Size(136, 33)
        Me.btnWeekdayClear.TabIndex = 0
        Me.btnWeekdayClear.Text = "Clear"
        Me.btnWeekdayClear.UseVisualStyleBackColor = True
        '
        'btnWeekdaySelectAll
        '
        Me.btnWeekdaySelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWeekdaySelectAll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnWeekdaySelectAll.Depth = 0
        Me.btnWeekdaySelectAll.Location = New System.Drawing.Point(316, 165)
        Me.btnWeekdaySelectAll.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnWeekdaySelectAll.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnWeekdaySelectAll.Name = "btnWeekdaySelectAll"
        Me.btnWeekdaySelectAll.Primary = True
        Me.btnWeekdaySelectAll.Size = New System.Drawing.Size(136, 33)
        Me.btnWeekdaySelectAll.TabIndex = 0
        Me.btnWeekdaySelectAll.Text = "Select All"
        Me.btnWeekdaySelectAll.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(693, 173)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "~"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateTimePicker2.CustomFormat = "HH:mm"
        Me.DateTimePicker2.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(722, 167)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(85, 29)
        Me.DateTimePicker2.TabIndex = 1
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateTimePicker1.CustomFormat = "HH:mm"
        Me.DateTimePicker1.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(603, 167)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(85, 29)
        Me.DateTimePicker1.TabIndex = 1
        '
        'btnWholeDay
        '
        Me.btnWholeDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWholeDay.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnWholeDay.Depth = 0
        Me.btnWholeDay.Location = New System.Drawing.Point(460, 165)
        Me.btnWholeDay.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnWholeDay.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnWholeDay.Name = "btnWholeDay"
        Me.btnWholeDay.Primary = True
        Me.btnWholeDay.Size = New System.Drawing.Size(136, 33)
        Me.btnWholeDay.TabIndex = 0
        Me.btnWholeDay.Text = "All Day"
        Me.btnWholeDay.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.AutoSize = True
        Me.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCancel.Depth = 0
        Me.btnCancel.Location = New System.Drawing.Point(661, 224)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnCancel.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Primary = False
        Me.btnCancel.Size = New System.Drawing.Size(64, 36)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.AutoSize = True
        Me.btnOK.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnOK.Depth = 0
        Me.btnOK.Location = New System.Drawing.Point(776, 224)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnOK.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Primary = False
        Me.btnOK.Size = New System.Drawing.Size(30, 36)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'MaterialLabel2
        '
        Me.MaterialLabel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MaterialLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.MaterialLabel2.Depth = 0
        Me.MaterialLabel2.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.MaterialLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel2.Location = New System.Drawing.Point(-21, 66)
        Me.MaterialLabel2.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel2.Name = "MaterialLabel2"
        Me.MaterialLabel2.Padding = New System.Windows.Forms.Padding(20)
        Me.MaterialLabel2.Size = New System.Drawing.Size(863, 224)
        Me.MaterialLabel2.TabIndex = 5
        '
        'AskAlarmDuration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(819, 275)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnWeekdaySelectAll)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.btnWeekdayClear)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.flowWeekdays)
        Me.Controls.Add(Me.btnWholeDay)
        Me.Controls.Add(Me.MaterialLabel2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AskAlarmDuration"
        Me.ShowIcon = False
        Me.Sizable = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "設定"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnWeekdaySelectAll As MaterialSkin.Controls.MaterialRaisedButton
    Friend WithEvents btnWholeDay As MaterialSkin.Controls.MaterialRaisedButton
    Friend WithEvents Label1 As Label
    Friend WithEvents btnWeekdayClear As MaterialSkin.Controls.MaterialRaisedButton
    Public WithEvents DateTimePicker1 As DateTimePicker
    Public WithEvents DateTimePicker2 As DateTimePicker
    Public WithEvents flowWeekdays As FlowLayoutPanel
    Friend WithEvents btnCancel As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents btnOK As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialLabel2 As MaterialSkin.Controls.MaterialLabel
End Class
