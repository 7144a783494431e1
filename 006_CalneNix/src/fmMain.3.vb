''' <summary>
''' Automation: schedules, Z-Wave triggers and status, serial triggers and sensors, hotkeys,
''' security modes.
''' </summary>
Partial Class fmMain

    Private Sub StartAutomation()
    End Sub

End Class
