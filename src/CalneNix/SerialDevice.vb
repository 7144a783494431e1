''' <summary>
''' Holds plain settings for one serial device: its control and sensor kinds, port name, baud rate
''' and identifiers, without any logic.
''' </summary>
Public Class SerialDevice

    Public Property SerialDeviceControlType As SerialDeviceControlType
    Public Property SerialDeviceSensorType As SerialDeviceSensorType
    Public Property Name As String
    Public Property Description As String
    Public Property PortName As String
    Public Property Baudrate As Integer
    Public Property NodeID As String
    Public Property Guid As String

End Class
