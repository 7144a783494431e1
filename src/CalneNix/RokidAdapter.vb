Namespace Global.RokidAdapter

    ''' <summary>
    ''' Adapter window; ModuleNet only creates it.
    ''' </summary>
    Public Class Form1
        Inherits Form
    End Class

    ''' <summary>
    ''' Device-discovery window; ModuleNet only creates it.
    ''' </summary>
    Public Class frmMain
        Inherits Form
    End Class

    ''' <summary>
    ''' A voice-assistant command as it comes in an MQTT message, e.g.
    ''' {"header":{"name":"TurnOn"},"payload":{"deviceId":"12"}}.
    ''' </summary>
    Public Class TMallResponse
        Public header As New TMallHeader
        Public payload As New TMallPayload

        Public Class TMallHeader
            Public name As String
        End Class

        Public Class TMallPayload
            Public deviceId As String
        End Class
    End Class

End Namespace
