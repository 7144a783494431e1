Imports System.IO
Imports System.Xml.Serialization

Namespace Global.BraraNix.ZWave.DeviceDB

    Public Enum Manufactuarers
        Unknown
    End Enum

    ''' <summary>
    ''' One kind of Z-Wave device as the device database and the Nodes\*.xml files keep it.
    ''' </summary>
    Public Class ZDevice
        Public SN As String = ""
        Public Name As String = ""
        Public Location As String = ""
        Public Manufactuarer As Manufactuarers
        Public ImagePath As String = ""
    End Class

    ''' <summary>
    ''' A node the controller has just included: its node id and the type text it reported.
    ''' </summary>
    Public Class LivingNodeInfo
        Public id As Byte
        Public type As String = ""
    End Class

    ''' <summary>
    ''' The device database: the ZDevice list of deviceDB.xml (empty when the file is missing).
    ''' </summary>
    Public Class LivingDevice
        Public Devices As New List(Of ZDevice)

        Public Sub New(ByVal path As String)
            If File.Exists(path) Then Devices = XMLHandle.DeserializeFromXml(Of List(Of ZDevice))(path)
        End Sub
    End Class

    Public Class XMLHandle
        Public Shared Sub SerializeToXml(ByVal path As String, ByVal obj As Object)
            Using w As New StreamWriter(path)
                Dim s As New XmlSerializer(obj.GetType)
                s.Serialize(w, obj)
            End Using
        End Sub

        Public Shared Function DeserializeFromXml(Of T)(ByVal path As String) As T
            Using r As New StreamReader(path)
                Return CType(New XmlSerializer(GetType(T)).Deserialize(r), T)
            End Using
        End Function
    End Class

End Namespace
