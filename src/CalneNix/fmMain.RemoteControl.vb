Imports BraraNix.NetworkController
Imports Newtonsoft.Json

''' <summary>
''' Remote control: TCP commands, LAN announcement, MQTT commands, the local web server, updates.
''' </summary>
Partial Class fmMain

    ''' <summary>Repeats the LAN announcement.</summary>
    Private WithEvents TimerBroadcast As Timer

    ''' <summary>
    ''' After LoadWebSetting: the control listener with its command handler and the local web
    ''' server (initNetworkControl), the LAN announcement, the MQTT commands when Setting\TMallToken
    ''' is set, and the update check.
    ''' </summary>
    Private Sub StartRemoteControl()
        ' The listener is shared by the whole process: one handler, whichever fmMain attached it.
        RemoveHandler NetworkController.SocketController.DataArrival, AddressOf SocketController_DataArrival
        AddHandler NetworkController.SocketController.DataArrival, AddressOf SocketController_DataArrival
        Try
            initNetworkControl()
        Catch ex As Exception
            liveCenterLog.Error(ex)
        End Try
        TimerBroadcast = New Timer(components) With {.Interval = 5000, .Enabled = True}
        Announce()
        Dim token As String = My.Computer.Registry.GetValue(SettingKey, "TMallToken", "") & ""
        If token <> "" Then
            Try
                initMqttClient(token)
            Catch ex As Exception
                liveCenterLog.Error(ex)
            End Try
        End If
        updateMain()
    End Sub

    ''' <summary>
    ''' Tells the LAN (UDP broadcast, port 25110) the web and control ports of this console.
    ''' </summary>
    Private Sub Announce() Handles TimerBroadcast.Tick
        NetworkController.BroadcastMessage(JsonConvert.SerializeObject(New BroadcastMsg With {.webPort = webPort, .apPort = listenPort}), 25110)
    End Sub

    ''' <summary>
    ''' A command from the web app or another client on the control port, answered at once.
    ''' </summary>
    Private Shared Sub SocketController_DataArrival(sender As Object, e As Winsock_Orcas.WinsockDataArrivalEventArgs)
        Dim data As String = NetworkController.SocketController.Get()
        If data <> "" Then NetworkController.SocketController.Send(JsonConvert.SerializeObject(RunNetCommand(data)))
    End Sub

    ''' <summary>
    ''' Runs a NetData command given as JSON. The account is admin with the Set-up user's password
    ''' (what Config.js gives the web app); act "shoot" runs button imID of page gpID (the SNs of
    ''' SubClass1.tab and IncSubClass.tab). statusCode: 0 run, -1 wrong account or password,
    ''' 1 no such button on that page, 2 unknown act, -2 (left as it starts) not a command.
    ''' </summary>
    Public Shared Function RunNetCommand(ByVal json As String) As NetDataResult
        Dim result As New NetDataResult
        Dim cmd As NetData = Nothing
        Try
            cmd = JsonConvert.DeserializeObject(Of NetData)(json)
        Catch ex As JsonException
        End Try
        Dim password As String = EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\PW", "AdvUser", ""))
        If IsNothing(cmd) Then
            result.message = "not a command"
        ElseIf cmd.account <> "admin" Or cmd.pw <> password Then
            result.statusCode = -1
            result.message = "wrong account or password"
        ElseIf cmd.act <> "shoot" Then
            result.statusCode = 2
            result.message = "unknown act"
        Else
            Dim onPage As Boolean = IncContent.Any(Function(inc) inc.SN.ToString = cmd.gpID AndAlso PageItem(inc, cmd.imID) IsNot Nothing)
            Dim g As sGenContent = If(onPage, Array.Find(SubClass1Content, Function(k) k.SN.ToString = cmd.imID), Nothing)
            If IsNothing(g) Then
                result.statusCode = 1
                result.message = "no such button"
            Else
                fmMain1.GenShoot("", g.SN & "|" & g.cName)
                result.statusCode = 0
                result.message = g.cName
            End If
        End If
        Return result
    End Function

End Class
