' Holds the designer-managed controls of a Windows Forms window, including a panel, group boxes
' with a track bar and numeric up-down, a controller combo box, several buttons and a
' serial-device grid, plus four integer fields kept per form instance.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fmModuleManager
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls' events with a Handles
    ''' clause.
    ''' </summary>
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TrackBar1 As TrackBar
    Friend WithEvents GroupBox3 As GroupBox
    ''' <summary>
    ''' The six text columns show cell values as text, while ColIcon, an image column, shows Image
    ''' values.
    ''' </summary>
    Friend WithEvents ColId_Z2 As DataGridViewTextBoxColumn
    Friend WithEvents ColSN_Z2 As DataGridViewTextBoxColumn
    Friend WithEvents ColName_Z2 As DataGridViewTextBoxColumn
    Friend WithEvents ColLocation_Z2 As DataGridViewTextBoxColumn
    Friend WithEvents ColStatus_Z2 As DataGridViewTextBoxColumn
    Friend WithEvents ColManuZ2 As DataGridViewTextBoxColumn
    Friend WithEvents ColIcon As DataGridViewImageColumn
    Friend WithEvents Label3 As Label
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents cboController As ComboBox
    Friend WithEvents lblControllerName As Label
    Friend WithEvents btnLog As Button
    Friend WithEvents btnSelSerialDevice As Button
    Friend WithEvents pnlSeialDevice As Panel
    Friend WithEvents btnExportSerialDevice As Button
    Friend WithEvents btnSerialDeviceRemove As Button
    Friend WithEvents btnAddSerialDevice As Button
    Friend WithEvents btnSerialDeviceSave As Button
    Friend WithEvents btnReloadSerialDevice As Button
    Friend WithEvents dgSerialDevice As DataGridView

    ''' <summary>
    ''' Class-level Dim declares Private fields, so each starts at zero.
    ''' </summary>
    Dim fmMove_X As Integer
    Dim fmMove_Y As Integer
    ''' <summary>
    ''' Zero is also a valid DataGridView row index.
    ''' </summary>
    Dim Grid1ClickIndex As Integer
    Dim Grid2ClickIndex As Integer

End Class
