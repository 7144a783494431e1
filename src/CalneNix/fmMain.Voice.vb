''' <summary>
''' Voice: spoken replies, speech recognition and the offline AI voice engine.
''' </summary>
Partial Class fmMain

    ''' <summary>Counts BackToInitCountDown down once a second while recognition is on.</summary>
    Friend WithEvents TimerBackToInit As System.Windows.Forms.Timer

    Private Sub StartVoice()
        initialTTsEngine(MyLangSetting)
        TimerBackToInit = New System.Windows.Forms.Timer(components) With {.Interval = 1000}
        btnEnableSR.Checked = (My.Computer.Registry.GetValue(SettingKey, "SpeechRecognition", "false") & "").ToLower = "true"
        If Not IsNothing(SubClass1Content) AndAlso SubClass1Content.Any(Function(g) Not IsNothing(g) AndAlso g.IsUseAITek) Then RunAiWake()
    End Sub

    ''' <summary>
    ''' Replies and recognition follow a language switch (wake word and phrases of that language).
    ''' </summary>
    Private Sub VoiceLanguageChanged()
        initialTTsEngine(MyLangSetting)
        If IsSpeechRecognition Then InitialSREngine()
    End Sub

    Private Sub btnEnableSR_CheckedChanged(sender As Object, e As EventArgs) Handles btnEnableSR.CheckedChanged
        IsSpeechRecognition = btnEnableSR.Checked
        My.Computer.Registry.SetValue(SettingKey, "SpeechRecognition", IsSpeechRecognition.ToString.ToLower)
        TimerBackToInit.Enabled = IsSpeechRecognition
        If IsSpeechRecognition Then InitialSREngine() Else DisableSREngine()
    End Sub

    ''' <summary>
    ''' SR_Timeout seconds after the last heard command, recognition waits for the wake word again.
    ''' </summary>
    Private Sub TimerBackToInit_Tick(sender As Object, e As EventArgs) Handles TimerBackToInit.Tick
        If BackToInitCountDown <= 0 Then Exit Sub
        BackToInitCountDown -= 1
        If BackToInitCountDown = 0 And Not (IsNothing(_sreClass) And IsNothing(_sreFunction) And IsNothing(_sreConfirm)) Then InitialSREngine()
    End Sub

End Class
