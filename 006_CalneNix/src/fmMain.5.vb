''' <summary>
''' Voice: spoken replies, speech recognition and the offline AI voice engine.
''' </summary>
Partial Class fmMain

    Private Sub StartVoice()
    End Sub

End Class
