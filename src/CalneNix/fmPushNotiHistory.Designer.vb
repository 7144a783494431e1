<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmPushNotiHistory
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.gridPushLog = New System.Windows.Forms.DataGridView()
        Me.btnClearPushLog = New System.Windows.Forms.Button()
        Me.tsBtnRemoveAllUserNoti = New System.Windows.Forms.Button()
        CType(Me.gridPushLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Arial", 24.0!)
        Me.btnClose.Image = Global.CalneNix.My.Resources.MyResource.ic_clear_black_18dp
        Me.btnClose.Location = New System.Drawing.Point(854, 13)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(74, 72)
        Me.btnClose.TabIndex = 0
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'gridPushLog
        '
        Me.gridPushLog.AllowUserToAddRows = False
        Me.gridPushLog.AllowUserToDeleteRows = False
        Me.gridPushLog.AllowUserToResizeColumns = False
        Me.gridPushLog.AllowUserToResizeRows = False
        Me.gridPushLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPushLog.BackgroundColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPushLog.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridPushLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPushLog.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridPushLog.Location = New System.Drawing.Point(12, 90)
        Me.gridPushLog.Margin = New System.Windows.Forms.Padding(4)
        Me.gridPushLog.MultiSelect = False
        Me.gridPushLog.Name = "gridPushLog"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPushLog.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridPushLog.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.gridPushLog.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridPushLog.RowTemplate.Height = 24
        Me.gridPushLog.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPushLog.Size = New System.Drawing.Size(916, 387)
        Me.gridPushLog.TabIndex = 1
        '
        'btnClearPushLog
        '
        Me.btnClearPushLog.BackColor = System.Drawing.Color.Transparent
        Me.btnClearPushLog.FlatAppearance.BorderSize = 0
        Me.btnClearPushLog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearPushLog.ForeColor = System.Drawing.Color.White
        Me.btnClearPushLog.Location = New System.Drawing.Point(13, 3)
        Me.btnClearPushLog.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearPushLog.Name = "btnClearPushLog"
        Me.btnClearPushLog.Size = New System.Drawing.Size(80, 86)
        Me.btnClearPushLog.TabIndex = 2
        Me.btnClearPushLog.Text = "清除所有歷史資料"
        Me.btnClearPushLog.UseVisualStyleBackColor = False
        '
        'tsBtnRemoveAllUserNoti
        '
        Me.tsBtnRemoveAllUserNoti.BackColor = System.Drawing.Color.Transparent
        Me.tsBtnRemoveAllUserNoti.FlatAppearance.BorderSize = 0
        Me.tsBtnRemoveAllUserNoti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tsBtnRemoveAllUserNoti.ForeColor = System.Drawing.Color.White
        Me.tsBtnRemoveAllUserNoti.Location = New System.Drawing.Point(101, 3)
        Me.tsBtnRemoveAllUserNoti.Margin = New System.Windows.Forms.Padding(4)
        Me.tsBtnRemoveAllUserNoti.Name = "tsBtnRemoveAllUserNoti"
        Me.tsBtnRemoveAllUserNoti.Size = New System.Drawing.Size(80, 86)
        Me.tsBtnRemoveAllUserNoti.TabIndex = 3
        Me.tsBtnRemoveAllUserNoti.Text = "清除所有推播用戶"
        Me.tsBtnRemoveAllUserNoti.UseVisualStyleBackColor = False
        '
        'fmPushNotiHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(939, 490)
        Me.ControlBox = False
        Me.Controls.Add(Me.tsBtnRemoveAllUserNoti)
        Me.Controls.Add(Me.btnClearPushLog)
        Me.Controls.Add(Me.gridPushLog)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fmPushNotiHistory"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.gridPushLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As Button
    Friend WithEvents gridPushLog As DataGridView
    Friend WithEvents btnClearPushLog As Button
    Friend WithEvents tsBtnRemoveAllUserNoti As Button
End Class
