' Runs a staged voice-command loop on four SpeechRecognitionEngine fields: a wake-word engine
' listens for SR_MachineName, then a class engine and a function engine are built from IncContent,
' and, when SR_IsConfirm is set, a confirm engine waits for the confirm or cancel phrase before
' the stored command runs. Building a stage first disposes the engines of that stage and every
' later stage, so each field holds at most one live engine. Each recognition handler resets
' BackToInitCountDown to SR_Timeout, and the cancel phrase sets it to 1 and rebuilds the wake
' stage. ReadTTSSetting must run before the engines are built, because every grammar is made from
' the SR_ phrases it loads. Spoken replies go through Speak, which stops the wake-word engine.
Imports CalneNix.Class_IncSubclass
Imports System.Media
Imports Microsoft.Speech.Recognition
Imports Microsoft.Speech.Synthesis
Imports text_to_speech.SpeechLib

Module Module5
    Public fmPW As New fmPWKeyboard
    Public debugFilePath As String = "c:\braranix_log.txt"
    ''' <summary>
    ''' Wake-word stage; its grammar holds only SR_MachineName, and only InitialSREngine creates or
    ''' restarts it.
    ''' </summary>
    Public WithEvents _sre As SpeechRecognitionEngine
    Public WithEvents _sreClass As SpeechRecognitionEngine
    Public WithEvents _sreFunction As SpeechRecognitionEngine
    ''' <summary>
    ''' Confirm stage, alive only between choosing a function and saying the confirm, cancel or exit
    ''' phrase.
    ''' </summary>
    Public WithEvents _sreConfirm As SpeechRecognitionEngine
    Public fmMain1 As fmMain
    Public buttonEditDeviceSelectItem As String = ""
    Public _strCulture As String = ""
    Public _dictionary As New Dictionary(Of String, Array)
    Public _words() As String
    Public IsSpeechRecognition As Boolean = False
    Public WithEvents _tts As SpeechSynthesizer = Nothing

    Public _player As New SoundPlayer
    ''' <summary>
    ''' SR_Cancel is the exit phrase added to the class, function and confirm grammars, while
    ''' SR_CancelCmd only rejects a pending command in the confirm stage.
    ''' </summary>
    Public SR_MachineName, SR_MachineResponse, SR_Cancel As String
    Public SR_IsConfirm As Boolean = True
    Public SR_ConfirmCmd, SR_CancelCmd As String
    Public SR_Timeout As Integer
    ''' <summary>
    ''' Holds the recognized function phrase while the confirm stage waits, so the confirm handler
    ''' can still run it after the function engine is disposed.
    ''' </summary>
    Public SR_TempCommand As String
    ''' <summary>
    ''' Set to SR_Timeout on each recognition and to 1 when the exit phrase is heard.
    ''' </summary>
    Public BackToInitCountDown As Integer = 0
    Dim fileNameTTSWav As String
    Dim IsTTSSkypeBusy As Boolean = False
    Public nowWavFile As String
    Public isRecordingVoice As Boolean = False
    ''' <summary>
    ''' Loads the spoken phrases for the given language from the user's registry, using the built-in
    ''' default when a value is absent; a language other than ENG, CHT or CHS leaves the five
    ''' phrases as they were.
    ''' </summary>
    Public Sub ReadTTSSetting(ByVal language As String)
        If language = "ENG" Then
            SR_MachineName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_MachineName_En", "House Keeper")
            SR_MachineResponse = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_MachineResponse_En", "Yes Sir")
            SR_Cancel = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_Cancel_En", "Bye Bye")
            SR_ConfirmCmd = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_ConfirmCmd_En", "Do it")
            SR_CancelCmd = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_CancelCmd_En", "Cancel")
        ElseIf language = "CHT" Or language = "CHS" Then
            SR_MachineName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_MachineName_Ch", "小管家")
            SR_MachineResponse = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_MachineResponse_Ch", "是的主人")
            SR_Cancel = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_Cancel_Ch", "再見")
            SR_ConfirmCmd = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_ConfirmCmd_Ch", "請執行")
            SR_CancelCmd = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_CancelCmd_Ch", "取消")
        End If
        ' Boolean.Parse and Integer.Parse throw on text that is not a boolean or integer, and the
        ' exception reaches the caller.
        SR_IsConfirm = Boolean.Parse(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_IsConfirm", "True"))
        SR_Timeout = Integer.Parse(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_Timeout", "20"))
        ' Keeps the timeout within 1 to the settings slider's maximum; for example 0, or anything
        ' above that maximum, becomes 20 and is written back, so the next read finds a valid
        ' value.
        If SR_Timeout < 1 Or SR_Timeout > fmSpeechSetting.TrackBar1.Maximum Then
            SR_Timeout = 20
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SR_Timeout", SR_Timeout.ToString, Microsoft.Win32.RegistryValueKind.String)
        End If
    End Sub
    ''' <summary>
    ''' Any failure while reading the settings or speaking the greeting is only logged, so the
    ''' caller continues with whatever SR_ values were already set.
    ''' </summary>
    Public Sub initialTTsEngine(ByVal language As String)
        Try
            ReadTTSSetting(language)
            If language = "ENG" Then
                Speak("Welcome")
            ElseIf language = "CHT" Or language = "CHS" Then
                Speak("歡迎")
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Disposes all four engines so that the wake stage restarts with no class, function or confirm
    ''' engine still listening.
    ''' </summary>
    Public Sub InitialSREngine()
        ' The en-US default is kept when MyLangSetting is not ENG, CHT or CHS.
        Dim targetCulture As String = "en-US"
        If _sre IsNot Nothing Then
            _sre.Dispose()
            _sre = Nothing
        End If
        If _sreClass IsNot Nothing Then
            _sreClass.Dispose()
            _sreClass = Nothing
        End If
        If _sreFunction IsNot Nothing Then
            _sreFunction.Dispose()
            _sreFunction = Nothing
        End If
        If _sreConfirm IsNot Nothing Then
            _sreConfirm.Dispose()
            _sreConfirm = Nothing
        End If
        Try
            If MyLangSetting = "ENG" Then
                targetCulture = "en-US"
            ElseIf MyLangSetting = "CHT" Then
                targetCulture = "zh-TW"
            ElseIf MyLangSetting = "CHS" Then
                targetCulture = "zh-CN"
            End If
            _sre = New SpeechRecognitionEngine(New Globalization.CultureInfo(targetCulture))
        Catch ex As Exception
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SpeechRecognition", "false")
            IsSpeechRecognition = False
            fmMain1.btnEnableSR.Checked = False
            Dim dialogRst As CustomMessageBox.cMessagebox.DialogResult = cMessagebox.Show("Unable to instance SR engine for culture: " + targetCulture + " - " & ex.Message, "Error", cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", ClickSound)
            debugAP(ex)
        End Try
        ' The wake grammar has exactly one phrase, the machine name, whatever the language.
        Dim initialList As Choices = New Choices()
        Try
            If MyLangSetting = "ENG" Then
                initialList.Add(New String() {SR_MachineName})
            Else
                initialList.Add(New String() {SR_MachineName})
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try
        Try
            Dim initialGB As GrammarBuilder = New GrammarBuilder()
            initialGB.Culture = New Globalization.CultureInfo(targetCulture)
            initialGB.Append(initialList)
            Dim initialG As Grammar = New Grammar(initialGB)
            initialG.Priority = 0
            _sre.LoadGrammar(initialG)
            _sre.SetInputToDefaultAudioDevice()
            ' Multiple mode keeps recognizing after each result until the engine is stopped or
            ' disposed.
            _sre.RecognizeAsync(RecognizeMode.Multiple)
        Catch ex As Exception
            debugAP(ex)
        End Try

    End Sub
    Public Sub DisableSREngine()
        _sre?.Dispose()
        _sre = Nothing
        _sreClass?.Dispose()
        _sreClass = Nothing
        _sreFunction?.Dispose()
        _sreFunction = Nothing
        _sreConfirm?.Dispose()
        _sreConfirm = Nothing
    End Sub
    ''' <summary>
    ''' Wake word heard: shows the phrase, opens the class stage and the first page, builds the
    ''' function stage, then answers with SR_MachineResponse; that Speak call stops this engine
    ''' again.
    ''' </summary>
    Private Sub _sre_SpeechRecognized(ByVal sender As Object, ByVal e As SpeechRecognizedEventArgs) Handles _sre.SpeechRecognized
        Cursor.Position = New Point(Cursor.Position.X + 1, Cursor.Position.Y)

        BackToInitCountDown = SR_Timeout
        fmMain1.FuncDesc.Text = e.Result.Text
        InitialSRClassEngine()
        fmMain1.ShowFirstPage()
        ' Built after ShowFirstPage so the function grammar is read from the class that page
        ' leaves current in NowINCSubClass.
        InitalSRFunctionEngine()
        Speak(SR_MachineResponse)
    End Sub
#Region "Class Segment"
    ''' <summary>
    ''' Builds a grammar of every non-empty IncContent class name plus the exit phrase; it disposes
    ''' the function and confirm engines so no earlier command stays pending.
    ''' </summary>
    Public Sub InitialSRClassEngine()
        Dim targetCulture As String = "en-US"
        If _sreClass IsNot Nothing Then
            _sreClass.Dispose()
            _sreClass = Nothing
        End If
        If _sreFunction IsNot Nothing Then
            _sreFunction.Dispose()
            _sreFunction = Nothing
        End If
        If _sreConfirm IsNot Nothing Then
            _sreConfirm.Dispose()
            _sreConfirm = Nothing
        End If
        Try
            If MyLangSetting = "ENG" Then
                targetCulture = "en-US"
            ElseIf MyLangSetting = "CHS" Then
                targetCulture = "zh-CN"
            ElseIf MyLangSetting = "CHT" Then
                targetCulture = "zh-TW"
            End If
            _sreClass = New SpeechRecognitionEngine(New Globalization.CultureInfo(targetCulture))
        Catch ex As Exception
            Dim dialogRst As CustomMessageBox.cMessagebox.DialogResult = cMessagebox.Show("Unable to instance SR engine for culture: " + targetCulture + " - " & ex.Message, "Error", cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", ClickSound)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SpeechRecognition", "false")
            IsSpeechRecognition = False
            fmMain1.btnEnableSR.Checked = False
            debugAP(ex)
        End Try

        Dim ClassList As Choices = New Choices()
        Try
            For i = 0 To IncContent.Length - 1
                If Not IsNothing(IncContent(i)) Then
                    ClassList.Add(New String() {IncContent(i).cName})
                End If
            Next
            If MyLangSetting = "ENG" Then
                ClassList.Add(New String() {SR_Cancel})
            Else
                ClassList.Add(New String() {SR_Cancel})
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try
        Try
            Dim classGB As GrammarBuilder = New GrammarBuilder()
            classGB.Culture = New Globalization.CultureInfo(targetCulture)
            classGB.Append(ClassList)
            Dim classG As Grammar = New Grammar(classGB)
            classG.Priority = 0
            _sreClass.LoadGrammar(classG)
            _sreClass.SetInputToDefaultAudioDevice()
            _sreClass.RecognizeAsync(RecognizeMode.Multiple)
        Catch ex As Exception
            debugAP(ex)
        End Try

    End Sub
    ''' <summary>
    ''' A class name opens that class through ShowClass and is spoken back; the exit phrase returns
    ''' to the wake stage and nothing is spoken.
    ''' </summary>
    Private Sub _sreClass_SpeechRecognized(ByVal sender As Object, ByVal e As SpeechRecognizedEventArgs) Handles _sreClass.SpeechRecognized
        Try
            BackToInitCountDown = SR_Timeout
            fmMain1.FuncDesc.Text = e.Result.Text
            If e.Result.Text = SR_Cancel Then
                BackToInitCountDown = 1
                InitialSREngine()
                Exit Sub
            End If
            ShowClass(e.Result.Text)
        Catch ex As Exception
            debugAP(ex)
        End Try
        Try
            Speak(e.Result.Text)
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub
#End Region
#Region "Function Segment"
    ''' <summary>
    ''' Builds the function grammar from the IncContent entry whose cName equals NowINCSubClass;
    ''' with no match only the exit phrase is offered.
    ''' </summary>
    Public Sub InitalSRFunctionEngine()
        Dim targetCulture As String = "en-US"
        If _sreFunction IsNot Nothing Then
            _sreFunction.Dispose()
            _sreFunction = Nothing
        End If
        If _sreConfirm IsNot Nothing Then
            _sreConfirm.Dispose()
            _sreConfirm = Nothing
        End If
        Try
            If MyLangSetting = "ENG" Then
                targetCulture = "en-US"
            ElseIf MyLangSetting = "CHT" Then
                targetCulture = "zh-TW"
            ElseIf MyLangSetting = "CHS" Then
                targetCulture = "zh-CN"
            End If
            _sreFunction = New SpeechRecognitionEngine(New Globalization.CultureInfo(targetCulture))

        Catch ex As Exception
            Dim dialogRst As CustomMessageBox.cMessagebox.DialogResult = cMessagebox.Show("Unable to instance SR engine for culture: " + targetCulture + " - " & ex.Message, "Error", cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", ClickSound)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SpeechRecognition", "false")
            IsSpeechRecognition = False
            fmMain1.btnEnableSR.Checked = False
            debugAP(ex)
        End Try

        Dim functionList As Choices = New Choices()
        Try
            For i = 0 To IncContent.Length - 1
                If Not IsNothing(IncContent(i)) Then
                    If IncContent(i).cName = NowINCSubClass Then
                        ' IncFunction is a "$"-separated list of "index=value" pairs, and only
                        ' each index is used, as a position in lblSubClassText; for "3=a$7=b" the
                        ' phrases are the texts of labels 3 and 7.
                        Dim subClassIndexArray() As String = Split(IncContent(i).IncFunction, "$")
                        For ai = 0 To subClassIndexArray.Length - 1
                            Dim subClassIndex As String() = Split(subClassIndexArray(ai), "=")
                            ' A non-numeric index makes CInt throw, and the catch then leaves out
                            ' the remaining labels and the exit phrase.
                            functionList.Add(New String() {lblSubClassText(CInt(subClassIndex(0))).Text})
                        Next
                        Exit For
                    End If
                End If
            Next
            If MyLangSetting = "ENG" Then
                functionList.Add(New String() {SR_Cancel})
            Else
                functionList.Add(New String() {SR_Cancel})
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try
        Try
            Dim functionGB As GrammarBuilder = New GrammarBuilder()
            functionGB.Culture = New Globalization.CultureInfo(targetCulture)
            functionGB.Append(functionList)
            Dim functionG As Grammar = New Grammar(functionGB)
            functionG.Priority = 0
            _sreFunction.LoadGrammar(functionG)
            _sreFunction.SetInputToDefaultAudioDevice()
            _sreFunction.RecognizeAsync(RecognizeMode.Multiple)
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the chosen function at once, or, with confirmation on, stores it and switches to the
    ''' confirm stage; the exit phrase tears down every engine and returns to the wake stage.
    ''' </summary>
    Private Sub _sreFunction_SpeechRecognized(ByVal sender As Object, ByVal e As SpeechRecognizedEventArgs) Handles _sreFunction.SpeechRecognized
        Try
            BackToInitCountDown = SR_Timeout
            fmMain1.FuncDesc.Text = e.Result.Text
            If e.Result.Text = SR_Cancel Then
                BackToInitCountDown = 1
                ' Disposing everything before InitialSREngine matches the wake-stage rebuild,
                ' which disposes the same four engines again.
                DisableSREngine()
                InitialSREngine()
                Exit Sub
            End If
            If (SR_IsConfirm = False) Then
                Speak(e.Result.Text)
                ShootByString(e.Result.Text)
            Else
                ' The function engine is dropped so no other function phrase is taken while the
                ' command waits for confirmation; the class engine keeps running.
                _sreFunction.Dispose()
                _sreFunction = Nothing
                If MyLangSetting = "ENG" Then
                    Speak(e.Result.Text + " Confirm Command is")
                Else
                    Speak(e.Result.Text + " 確認指令是")
                End If
                ' Stored before the confirm engine starts, so SR_TempCommand is already set when
                ' the first confirm phrase arrives.
                SR_TempCommand = e.Result.Text
                InitalSRConfirmEngine()
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try

    End Sub
#End Region
#Region "Confirm Segment"
    ''' <summary>
    ''' The confirm grammar has three phrases: SR_ConfirmCmd, SR_CancelCmd and the exit phrase
    ''' SR_Cancel.
    ''' </summary>
    Public Sub InitalSRConfirmEngine()
        Dim targetCulture As String = "en-US"
        If _sreConfirm IsNot Nothing Then
            _sreConfirm.Dispose()
            _sreConfirm = Nothing
        End If
        Try
            If MyLangSetting = "ENG" Then
                targetCulture = "en-US"
            ElseIf MyLangSetting = "CHT" Then
                targetCulture = "zh-TW"
            ElseIf MyLangSetting = "CHS" Then
                targetCulture = "zh-CN"
            End If
            _sreConfirm = New SpeechRecognitionEngine(New Globalization.CultureInfo(targetCulture))
        Catch ex As Exception
            Dim dialogRst As CustomMessageBox.cMessagebox.DialogResult = cMessagebox.Show("Unable to instance SR engine for culture: " + targetCulture + " - " & ex.Message, "Error", cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", ClickSound)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SpeechRecognition", "false")
            IsSpeechRecognition = False
            fmMain1.btnEnableSR.Checked = False
            debugAP(ex)
        End Try

        Dim confirmList As Choices = New Choices()
        Try
            If MyLangSetting = "ENG" Then
                confirmList.Add(New String() {SR_ConfirmCmd})
                confirmList.Add(New String() {SR_CancelCmd})
            Else
                confirmList.Add(New String() {SR_ConfirmCmd})
                confirmList.Add(New String() {SR_CancelCmd})
            End If
            confirmList.Add(New String() {SR_Cancel})
        Catch ex As Exception
            debugAP(ex)
        End Try
        Try
            Dim confirmGB As GrammarBuilder = New GrammarBuilder()
            confirmGB.Culture = New Globalization.CultureInfo(targetCulture)
            confirmGB.Append(confirmList)
            Dim confirmG As Grammar = New Grammar(confirmGB)
            confirmG.Priority = 0
            _sreConfirm.LoadGrammar(confirmG)
            _sreConfirm.SetInputToDefaultAudioDevice()
            _sreConfirm.RecognizeAsync(RecognizeMode.Multiple)
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub
    Public Sub DiableSRConfirmEnagine()
        _sreConfirm?.Dispose()
        _sreConfirm = Nothing
    End Sub
    ''' <summary>
    ''' Only the confirm phrase runs SR_TempCommand; the cancel phrase just drops it. Either way a
    ''' reply is spoken and the class and function stages are rebuilt, not the wake stage.
    ''' </summary>
    Private Sub _sreConfirm_SpeechRecognized(ByVal sender As Object, ByVal e As SpeechRecognizedEventArgs) Handles _sreConfirm.SpeechRecognized
        Try
            BackToInitCountDown = SR_Timeout
            If e.Result.Text = SR_Cancel Then
                BackToInitCountDown = 1
                DisableSREngine()
                InitialSREngine()
                Exit Sub
            End If
            ' The three branches do the same thing, so for any of the three languages the command
            ' runs only on an exact match of SR_ConfirmCmd.
            If MyLangSetting = "ENG" And e.Result.Text = SR_ConfirmCmd Then
                ShootByString(SR_TempCommand)
            ElseIf MyLangSetting = "CHT" And e.Result.Text = SR_ConfirmCmd Then
                ShootByString(SR_TempCommand)
            ElseIf MyLangSetting = "CHS" And e.Result.Text = SR_ConfirmCmd Then
                ShootByString(SR_TempCommand)
            Else

            End If
            Dim replycontent As String = ""
            ' Chinese replies need an exact match, while the English ones ignore case; under CHT,
            ' "do it" against a confirm phrase of "Do it" falls through to the English branches
            ' and answers "Done".
            If MyLangSetting <> "ENG" And e.Result.Text = SR_CancelCmd Then
                replycontent = "已取消"

            ElseIf MyLangSetting <> "ENG" And e.Result.Text = SR_ConfirmCmd Then
                replycontent = "已完成"
            ElseIf e.Result.Text.ToUpper = SR_CancelCmd.ToUpper Then
                replycontent = "Cancelled"
            ElseIf e.Result.Text.ToUpper = SR_ConfirmCmd.ToUpper Then
                replycontent = "Done"
            End If
            ' When no branch matched, replycontent is still the empty string and that is what gets
            ' spoken.
            Speak(replycontent)
            DiableSRConfirmEnagine()
            ' InitialSRClassEngine disposes the function engine again, so the function stage is
            ' rebuilt right after it, using the current NowINCSubClass.
            InitialSRClassEngine()
            InitalSRFunctionEngine()
        Catch ex As Exception
            debugAP(ex)
        End Try

    End Sub
#End Region
    ''' <summary>
    ''' Wake-word recognition is stopped before every utterance, synchronous or not, and this method
    ''' never restarts it; the class, function and confirm engines keep listening while the reply
    ''' plays.
    ''' </summary>
    Public Sub Speak(ByVal content As String, Optional ByVal Async As Boolean = True)
        Try
            If Not _sre Is Nothing Then
                _sre.RecognizeAsyncStop()
            End If

            If Async = True Then
                SpeechLib.SpeechAsync(MyLangSetting, content)
            Else
                SpeechLib.SpeechSync(MyLangSetting, content)
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After each synthesized utterance the player's stream is rewound and played from the start;
    ''' any error here, such as the player having no stream, is swallowed without logging.
    ''' </summary>
    Private Sub _tts_SpeakCompleted(sender As Object, e As SpeakCompletedEventArgs) Handles _tts.SpeakCompleted
        Try

            _player.Stream.Position = 0
            _player.Play()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs the first label whose text matches the command once ".." and then "." are removed; for
    ''' example "Light..." becomes "Light." and then "Light", so it matches the phrase "Light". With
    ''' no match nothing happens.
    ''' </summary>
    Public Sub ShootByString(ByVal command As String)
        Try
            For i = 0 To lblSubClassText.Length - 1
                If Not IsNothing(lblSubClassText(i)) Then
                    If lblSubClassText(i).Text.Replace("..", "").Replace(".", "") = command Then
                        fmMain1.ShowGen(lblSubClassText(i), Nothing)
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            debugAP(ex)
        End Try

    End Sub
    ''' <summary>
    ''' An sn outside lblSubClassText throws, and the exception is only logged.
    ''' </summary>
    Public Sub ShootBySubclassSn(ByVal sn As Integer)
        Try
            fmMain1.ShowGen(lblSubClassText(sn), Nothing)
        Catch ex As Exception
            debugAP(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Matches the recognized phrase exactly against each button's Name, opens that class as a
    ''' click would, and rebuilds the function grammar; a null entry in IncSubClassBtn throws out of
    ''' this method.
    ''' </summary>
    Public Sub ShowClass(ByVal className As String)
        For i = 0 To IncSubClassBtn.Length - 1
            If IncSubClassBtn(i).Name = className Then
                fmMain1.IncSubClassBtnClick(IncSubClassBtn(i), Nothing)
                InitalSRFunctionEngine()
                Exit For
            End If
        Next
    End Sub
End Module
