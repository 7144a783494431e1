''' <summary>
''' Remote control: TCP commands, LAN announcement, MQTT commands, the local web server, updates.
''' </summary>
Partial Class fmMain

    Private Sub StartRemoteControl()
    End Sub

End Class
