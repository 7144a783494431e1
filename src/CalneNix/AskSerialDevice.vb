''' <summary>
''' Adds a serial device. The type list holds the member names of SerialDeviceControlType (Control)
''' or SerialDeviceSensorType (Sensor), the form ReadSerialDevice parses back with [Enum].Parse;
''' the port list holds this machine's serial ports and also takes a typed name.
''' </summary>
Public Class AskSerialDevice

    Private ReadOnly _controlType As SerialDeviceControlType
    Private ReadOnly _sensorType As SerialDeviceSensorType

    Public Sub New(ByVal name As String, ByVal desc As String, ByVal baudrate As Integer, ByVal controlType As SerialDeviceControlType, ByVal sensorType As SerialDeviceSensorType)
        InitializeComponent()
        _controlType = controlType
        _sensorType = sensorType
        txtName.Text = name
        txtDesc.Text = desc
        cboBaudrate.Text = baudrate.ToString
        cboPort.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
        If cboPort.Items.Count > 0 Then cboPort.SelectedIndex = 0
        If controlType <> SerialDeviceControlType.None Then
            rdControl.Checked = True
        Else
            rdSensor.Checked = True
        End If
    End Sub

    Private Sub rdControl_CheckedChanged(sender As Object, e As EventArgs) Handles rdControl.CheckedChanged, rdSensor.CheckedChanged
        Dim enumType As Type = If(rdControl.Checked, GetType(SerialDeviceControlType), GetType(SerialDeviceSensorType))
        Dim selected As String = If(rdControl.Checked, _controlType.ToString, _sensorType.ToString)
        cboSerialDeviceType.Items.Clear()
        For Each member As String In [Enum].GetNames(enumType)
            If member <> "None" Then cboSerialDeviceType.Items.Add(member)
        Next
        cboSerialDeviceType.SelectedItem = selected
        If cboSerialDeviceType.SelectedIndex < 0 AndAlso cboSerialDeviceType.Items.Count > 0 Then cboSerialDeviceType.SelectedIndex = 0
    End Sub
End Class
