' Loads per-button settings from comma-separated text files into the shared SubClass1Content
' array, then layers extra per-button options from further files onto it.
' ReadSubClass12SubClass1Content builds the array from the main file and then calls every other
' reader here. Each of those readers matches its lines to an existing entry by SN, so the main
' load must come first. Every file holds one record per line, with "S" as the first field and "E"
' as the last. A missing file is created empty, except the security file, which gets a default
' value for every loaded button; the AItek reader also regenerates a speech grammar file from the
' loaded commands.
Imports System.Text
Imports System.IO.File

Partial Module Module3

    ''' <summary>
    ''' Rebuilds SubClass1Content from the main settings file, then runs the supplementary readers
    ''' in a fixed order. The array grows by one slot for each accepted line, starting at index 0. A
    ''' file with no valid line therefore leaves the array as it was before the call.
    ''' </summary>
    Public Sub ReadSubClass12SubClass1Content(ByVal Path As String)
        If System.IO.File.Exists(Path) Then
            Dim SubClass1Str As String = System.IO.File.ReadAllText(Path, System.Text.Encoding.UTF8)
            ' Replacing each doubled CRLF with one removes blank lines before the file is read
            ' again. This is a single pass, so a run of three line breaks still leaves one blank
            ' line.
            System.IO.File.WriteAllText(Path, SubClass1Str.Replace(vbCrLf & vbCrLf, vbCrLf), System.Text.Encoding.UTF8)
        End If
        Dim i As UInt32 = 0
        Dim ii As UInt32 = 0
        If System.IO.File.Exists(Path) Then
            sSubClass1TAB = System.IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)
            ' An empty file only triggers the information box. The loop below then runs zero
            ' times, and the supplementary readers still run.
            If sSubClass1TAB.Length = 0 Then
                Dim result As CustomMessageBox.cMessagebox.DialogResult = CustomMessageBox.cMessagebox.Show(Lan_rStr51, My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
            End If
            For j As Integer = 0 To sSubClass1TAB.Length - 1
                Dim tab2 As String() = Split(sSubClass1TAB(j), ",")

                ' Eleven fields are needed because indexes 1 to 9 are read and the last field must
                ' be the E marker. Any extra fields between index 9 and the marker are ignored;
                ' for example "S,3,Btn,10,20,80,30,Desc,Func,False,E" has exactly 11 fields.
                If tab2.Length >= 11 Then
                    ' The markers are trimmed and compared case-insensitively, so " s " and "e"
                    ' also pass.
                    If Trim(tab2(0)).ToUpper = "S" And Trim(tab2(tab2.Length - 1)).ToUpper = "E" Then
                        ' ReDim Preserve resizes the array to i+1 slots and keeps the earlier
                        ' ones. The slot is then replaced by a fresh sGenContent, so no value from
                        ' a previous load survives in it.
                        ReDim Preserve SubClass1Content(i)
                        SubClass1Content(i) = New sGenContent
                        SubClass1Content(i).SN = Trim(tab2(1))
                        SubClass1Content(i).cName = Trim(tab2(2))
                        SubClass1Content(i).cLeft = Trim(tab2(3))
                        SubClass1Content(i).cTop = Trim(tab2(4))
                        SubClass1Content(i).cWidth = Trim(tab2(5))
                        SubClass1Content(i).cHeight = Trim(tab2(6))
                        SubClass1Content(i).Desc = Trim(tab2(7))
                        SubClass1Content(i).FunctionStr = Trim(tab2(8))
                        ' CType accepts "True"/"False" text in any case as well as numeric text.
                        ' This runs before On Error Resume Next is first reached, so the first
                        ' accepted record's conversion is not covered by it.
                        SubClass1Content(i).cTransparent = CType(Trim(tab2(9)), Boolean)
                        ' HotKey and Password are reset to empty, so buttons absent from those
                        ' files end with empty values rather than stale ones.
                        SubClass1Content(i).HotKey = ""
                        SubClass1Content(i).Password = ""
                        SubClass1Content(i).ZTriggerDeviceID = New List(Of String)
                        SubClass1Content(i).ZTriggerValue = New List(Of String)
                        SubClass1Content(i).ZTriggerPreviosStatusTicks = New List(Of Int64)
                        SubClass1Content(i).ZTriggerPreviosStatus = New List(Of String)

                        ' Each of the four trigger lists gets exactly two placeholder slots, so
                        ' indexes 0 and 1 exist in all of them for every entry.
                        For k As Integer = 1 To 2
                            SubClass1Content(i).ZTriggerDeviceID.Add("")
                            SubClass1Content(i).ZTriggerValue.Add("")
                            SubClass1Content(i).ZTriggerPreviosStatusTicks.Add(0)
                            SubClass1Content(i).ZTriggerPreviosStatus.Add("")
                        Next
                        SubClass1Content(i).ZTriggerOperation = ""
                        SubClass1Content(i).AutoAlarmDelayTime = 0
                        SubClass1Content(i).IsAutoAlarm = False
                        SubClass1Content(i).DogRun = False

                        ' Once reached, this handler stays in force for the rest of the procedure.
                        ' A malformed function entry or a failed conversion in a later record then
                        ' skips only the failing statement.
                        On Error Resume Next
                        ' Field 8 holds function entries separated by ";". Split returns at least
                        ' one element even for an empty field, so the check below always passes
                        ' and an empty field yields one blank entry.
                        Dim tab3 = Split(Trim(tab2(8)), ";")
                        If tab3.Length >= 1 Then
                            ReDim SubClass1Content(i).sFunction(tab3.Length - 1)
                            For j1 As Integer = 0 To tab3.Length - 1
                                Dim buf1 = Split(Trim(tab3(j1)), "$")
                                ' An entry without any "$" keeps default values. ModuleID is the
                                ' text before the first "$".
                                If buf1.Length >= 2 Then
                                    SubClass1Content(i).sFunction(j1).ModuleID = buf1(0)
                                    ' Worked case: entry "M$F1$F2@a@b@c@d@e@N" gives ModuleID "M",
                                    ' FunctionID ("F1", "F2") from the part before the first "@",
                                    ' DelayID from the second "@" part split on "$" ("a": the
                                    ' milliseconds to wait after F1) and name "N" from the seventh
                                    ' "@" part.
                                    Dim buf11 = Split(Trim(tab3(j1)), "@")
                                    Dim buf111 = Split(Trim(buf11(0)), "$")
                                    ' FunctionID gets one slot per "$"-separated part after the
                                    ' module part. For "M$F1$F2@..." buf111 is M, F1, F2, so the
                                    ' array has 2 slots, filled by the loop below.
                                    ReDim SubClass1Content(i).sFunction(j1).FunctionID(buf111.Length - 2)
                                    ' With fewer than seven "@" parts, index 6 does not exist. The
                                    ' error is resumed past, cName stays unset, and the rest of
                                    ' the entry is still parsed.
                                    SubClass1Content(i).sFunction(j1).cName = buf11(6)
                                    For j2 As Integer = 1 To buf111.Length - 1
                                        SubClass1Content(i).sFunction(j1).FunctionID(j2 - 1) = buf111(j2)

                                    Next
                                    ' DelayID keeps the raw strings; no number conversion happens
                                    ' here.
                                    SubClass1Content(i).sFunction(j1).DelayID = Split(buf11(1), "$")
                                End If
                            Next
                        End If
                        ' i advances only for accepted lines, so it equals the number of entries
                        ' loaded.
                        i += 1
                    End If
                End If
            Next
        Else
            ' A missing main file is created empty, and SubClass1Content is left untouched in that
            ' case.
            System.IO.File.AppendAllText(Path, "", System.Text.Encoding.UTF8)
        End If
        ' Each reader below only updates entries whose SN matches, so they must follow the main
        ' load. ReadAItek2SubClass builds its grammar from the flags loaded by then, and
        ' ReadSecurity2SubClass needs the loaded SNs to write its default file.
        ReadHotKey2SubClass(HotKeyPath)
        ReadSendSignalKey2SubClass(SendButtonSingalPath)
        ReadPassword2SubClass(PasswordPath)
        ReadRokid2SubClass(RokidPath)
        ReadAItek2SubClass(AItekPath)
        ReadNVR2SubClass(NVRPath)
        ReadTMall2SubClass(TMallPath)
        ReadPushMessage2SubClass(PushPath)
        ReadSpeechMessage2SubClass(SpeechPath)
        ReadSecurity2SubClass(SecurityPath)
        ReadZTrigger2SubClass(ZTriggerPath)
        ReadZTrigger22SubClass(ZTrigger2Path)
        ReadZDisplay2SubClass(ZDisplayPath)
        ReadSerialDevice2SubClass(ButtonSerialDeviceSensorPath)
    End Sub
    ''' <summary>
    ''' Assigns field 2 of each framed line as the HotKey of the first entry whose SN equals field
    ''' 1. The file's SN is compared untrimmed and case-sensitively, so a space around it prevents a
    ''' match; lines naming an unknown SN are ignored.
    ''' </summary>
    Public Sub ReadHotKey2SubClass(ByVal Path As String)
        ' Errors are skipped, so a framed line with too few fields leaves the hotkey unchanged
        ' instead of stopping the load.
        On Error Resume Next

        If System.IO.File.Exists(Path) Then

            Dim HotKeyStr As String() = System.IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)
            For x As Integer = 0 To HotKeyStr.Length - 1
                Dim buf1 As String() = Split(HotKeyStr(x), ",")
                ' A one-field line cannot pass, because the same element would have to be both S
                ' and E. Empty lines split into a single empty field and are skipped the same way.
                If Trim(buf1(0)).ToUpper = "S" And Trim(buf1(buf1.Length - 1)).ToUpper = "E" Then

                    For j As Integer = 0 To SubClass1Content.Length - 1
                        If buf1(1) = SubClass1Content(j).SN Then
                            SubClass1Content(j).HotKey = buf1(2)
                            Exit For
                        End If
                    Next

                End If
            Next
        Else
            '檔案不存在建立給個空白值
            System.IO.File.WriteAllText(Path, "", System.Text.Encoding.UTF8)
        End If
    End Sub
    ''' <summary>
    ''' Copies serial port, command and baud rate to the entry whose SN matches field 1. Field 4 may
    ''' be the E marker itself when the baud rate is omitted: "S,5,COM3,A1,E" gives "9600", while
    ''' "S,5,COM3,A1,115200,E" gives "115200".
    ''' </summary>
    Public Sub ReadSendSignalKey2SubClass(ByVal Path As String)
        On Error Resume Next

        If System.IO.File.Exists(Path) Then

            Dim SendSignalKeyStr As String() = System.IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)
            For x As Integer = 0 To SendSignalKeyStr.Length - 1
                Dim buf1 As String() = Split(SendSignalKeyStr(x), ",")
                If Trim(buf1(0)).ToUpper = "S" And Trim(buf1(buf1.Length - 1)).ToUpper = "E" Then

                    For j As Integer = 0 To SubClass1Content.Length - 1
                        If buf1(1) = SubClass1Content(j).SN Then
                            SubClass1Content(j).SendSignalComPort = buf1(2)
                            SubClass1Content(j).SendSignalCmd = buf1(3)

                            If Trim(buf1(4)).ToUpper = "E" Then
                                SubClass1Content(j).SendSignalBaudrate = "9600"
                            Else
                                SubClass1Content(j).SendSignalBaudrate = buf1(4)
                            End If
                            Exit For
                        End If
                    Next

                End If
            Next
        Else
            '檔案不存在建立給個空白值
            System.IO.File.WriteAllText(Path, "", System.Text.Encoding.UTF8)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same SN matching as the hotkey reader and stores field 2 as the entry's Password.
    ''' Lines for unknown SNs are ignored.
    ''' </summary>
    Public Sub ReadPassword2SubClass(ByVal Path As String)
        On Error Resume Next

        If System.IO.File.Exists(Path) Then

            Dim PasswordStr As String() = System.IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)
            For x As Integer = 0 To PasswordStr.Length - 1
                Dim buf1 As String() = Split(PasswordStr(x), ",")
                If Trim(buf1(0)).ToUpper = "S" And Trim(buf1(buf1.Length - 1)).ToUpper = "E" Then

                    For j As Integer = 0 To SubClass1Content.Length - 1
                        If Not IsNothing(SubClass1Content) Then
                            If buf1(1) = SubClass1Content(j).SN Then
                                SubClass1Content(j).Password = buf1(2)
                                Exit For
                            End If
                        End If
                    Next

                End If
            Next
        Else
            '檔案不存在建立給個空白值
            System.IO.File.WriteAllText(Path, "", System.Text.Encoding.UTF8)
        End If
    End Sub
    ''' <summary>
    ''' Loads the Rokid flag from field 2 and the type from field 3 for the entry with the matching
    ''' SN.
    ''' </summary>
    Public Sub ReadRokid2SubClass(ByVal Path As String)
        On Error Resume Next

        If System.IO.File.Exists(Path) Then

            Dim RokidStr As String() = System.IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)
            For x As Integer = 0 To RokidStr.Length - 1
                Dim buf1 As String() = Split(RokidStr(x), ",")
                If Trim(buf1(0)).ToUpper = "S" And Trim(buf1(buf1.Length - 1)).ToUpper = "E" Then

                    For j As Integer = 0 To SubClass1Content.Length - 1
                        If Not IsNothing(SubClass1Content) Then
                            If buf1(1) = SubClass1Content(j).SN Then
                                ' Boolean.Parse accepts only "True" or "False" text, in any case
                                ' and with surrounding whitespace. Any other text raises an error
                                ' that is resumed past, leaving the previous flag value.
                                SubClass1Content(j).IsUseRokid = Boolean.Parse(buf1(2))
                                If IsNothing(SubClass1Content(j).IsUseRokid) Then SubClass1Content(j).IsUseRokid = False
                                ' A four-field line such as "S,SN,True,E" carries no type and gets
                                ' "scene", while longer lines take field 3. A three-field line
                                ' sets no type here.
                                If buf1.Length = 4 Then
                                    SubClass1Content(j).RokidType = "scene"
                                ElseIf buf1.Length > 4 Then
                                    SubClass1Content(j).RokidType = buf1(3)
                                End If
                                ' The comparison is case-sensitive. Any type other than exactly
                                ' "on", "off" or "scene", including "On", becomes "scene".
                                If Not SubClass1Content(j).RokidType = "on" And Not SubClass1Content(j).RokidType = "off" And Not SubClass1Content(j).RokidType = "scene" Then SubClass1Content(j).RokidType = "scene"

                                Exit For
                            End If
                        End If

                    Next

                End If
            Next
        Else
            '檔案不存在建立給個空白值
            System.IO.File.WriteAllText(Path, "", System.Text.Encoding.UTF8)
        End If
    End Sub
    ''' <summary>
    ''' Loads the AITek flag, command, command data and main area per SN. It then rebuilds the
    ''' grammar file at BNFPath from every entry whose flag is True, whether or not the settings
    ''' file existed.
    ''' </summary>
    Public Sub ReadAItek2SubClass(ByVal Path As String)

        On Error Resume Next

        If System.IO.File.Exists(Path) Then

            Dim AItekStr As String() = System.IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)
            For x As Integer = 0 To AItekStr.Length - 1
                Dim buf1 As String() = Split(AItekStr(x), ",")
                If Trim(buf1(0)).ToUpper = "S" And Trim(buf1(buf1.Length - 1)).ToUpper = "E" Then

                    For j As Integer = 0 To SubClass1Content.Length - 1
                        If Not IsNothing(SubClass1Content) Then
                            If buf1(1) = SubClass1Content(j).SN Then
                                SubClass1Content(j).IsUseAITek = Boolean.Parse(buf1(2))
                                If IsNothing(SubClass1Content(j).IsUseAITek) Then SubClass1Content(j).IsUseAITek = False
                                SubClass1Content(j).AITekCmd = buf1(3)
                                SubClass1Content(j).AITekCmdData = buf1(4)
                                SubClass1Content(j).AITekMainArea = buf1(5)
                                Exit For
                            End If
                        End If
                    Next
                End If
            Next
        Else
            '檔案不存在建立給個空白值
            System.IO.File.WriteAllText(Path, "", System.Text.Encoding.UTF8)
        End If

        ' Both strings collect alternatives that each start with "|", so they can follow a fixed
        ' alternative directly inside a grammar rule.
        Dim Aitek_BNF_Cmd As String = "", Aitek_BNF_AreaCmd As String = ""
        Dim BNF As String

        For j As Integer = 0 To SubClass1Content.Length - 1
            If SubClass1Content(j).IsUseAITek = True Then
                ' Example: an entry with SN 7, AITekCmd "on", AITekMainArea "hall" and
                ' AITekCmdData "light" adds "|on!id(7)" here. The next line adds
                ' "|halllight!id(7)", since area and data are joined with no separator.
                Aitek_BNF_Cmd += "|" & SubClass1Content(j).AITekCmd & "!id(" & SubClass1Content(j).SN.ToString & ")"
                Aitek_BNF_AreaCmd += "|" & SubClass1Content(j).AITekMainArea & SubClass1Content(j).AITekCmdData & "!id(" & SubClass1Content(j).SN.ToString & ")"
            End If
        Next

        ' {0} appears in both the dialsuf and dialpre rules, so every command alternative is added
        ' to both; {1} follows the fixed contact entry. With the example above, the dialsuf rule
        ' ends "!id(10001)|on!id(7);". With no enabled entry, the placeholders become empty and
        ' only the fixed alternatives remain.
        BNF = String.Format("#BNF+IAT 1.0;" & vbCrLf &
                "                !grammar call;" & vbCrLf &
                "                !slot <want>;" & vbCrLf &
                "                !slot <dialpre>;" & vbCrLf &
                "                !slot <dialsuf>;" & vbCrLf &
                "                !slot <contact>;" & vbCrLf &
                "                !start <callstart>;" & vbCrLf &
                "                <callstart>:[<want>]<dial>;" & vbCrLf &
                "                <want>:我想|我要|请|帮我|我想要|请帮我;" & vbCrLf &
                "                <dial>:<dialpre><contact>[<dialsuf>];" & vbCrLf &
                "                <dialsuf>:打电话!id(10001){0};" & vbCrLf &
                "                <dialpre>:打电话给!id(10001){0};" & vbCrLf &
                "                <contact>:" & vbCrLf &
                "                王小明!id(12346){1};", Aitek_BNF_Cmd, Aitek_BNF_AreaCmd)
        ' The grammar file is overwritten on every call. WriteAllText without an encoding argument
        ' writes UTF-8 without a byte order mark.
        System.IO.File.WriteAllText(BNFPath, BNF)

    End Sub
    ''' <summary>
    ''' Loads the NVR flag, address, port, name and password from fields 2 to 6 for the entry whose
    ''' SN equals field 1. On a short line, each out-of-range read is resumed past, so the later
    ''' fields keep their previous values.
    ''' </summary>
    Public Sub ReadNVR2SubClass(ByVal Path As String)
        On Error Resume Next

        If System.IO.File.Exists(Path) Then

            Dim NVRStr As String() = System.IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)
            For x As Integer = 0 To NVRStr.Length - 1
                Dim buf1 As String() = Split(NVRStr(x), ",")
                If Trim(buf1(0)).ToUpper = "S" And Trim(buf1(buf1.Length - 1)).ToUpper = "E" Then

                    For j As Integer = 0 To SubClass1Content.Length - 1
                        If Not IsNothing(SubClass1Content) Then
                            If buf1(1) = SubClass1Content(j).SN Then
                                SubClass1Content(j).IsUseNVR = Boolean.Parse(buf1(2))
                                If IsNothing(SubClass1Content(j).IsUseNVR) Then SubClass1Content(j).IsUseNVR = False
                                SubClass1Content(j).NVR_IP = buf1(3)
                                SubClass1Content(j).NVR_PORT = buf1(4)
                                SubClass1Content(j).NVR_Name = buf1(5)
                                SubClass1Content(j).NVR_PW = buf1(6)
                                Exit For
                            End If
                        End If
                    Next
                End If
            Next
        Else
            '檔案不存在建立給個空白值
            System.IO.File.WriteAllText(Path, "", System.Text.Encoding.UTF8)
        End If
    End Sub
    ''' <summary>
    ''' Loads the TMall flag, type and place per SN. The type follows the same rules as in the Rokid
    ''' reader.
    ''' </summary>
    Public Sub ReadTMall2SubClass(ByVal Path As String)
        On Error Resume Next

        If System.IO.File.Exists(Path) Then

            Dim TMallStr As String() = System.IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)
            For x As Integer = 0 To TMallStr.Length - 1
                Dim buf1 As String() = Split(TMallStr(x), ",")
                If Trim(buf1(0)).ToUpper = "S" And Trim(buf1(buf1.Length - 1)).ToUpper = "E" Then

                    For j As Integer = 0 To SubClass1Content.Length - 1
                        If Not IsNothing(SubClass1Content) Then
                            If buf1(1) = SubClass1Content(j).SN Then
                                SubClass1Content(j).IsUseTMall = Boolean.Parse(buf1(2))
                                If IsNothing(SubClass1Content(j).IsUseTMall) Then SubClass1Content(j).IsUseTMall = False
                                If buf1.Length = 4 Then
                                    SubClass1Content(j).TMallType = "scene"
                                ElseIf buf1.Length > 4 Then
                                    SubClass1Content(j).TMallType = buf1(3)
                                End If
                                If Not SubClass1Content(j).TMallType = "on" And Not SubClass1Content(j).TMallType = "off" And Not SubClass1Content(j).TMallType = "scene" Then SubClass1Content(j).TMallType = "scene"
                                ' Field 4 is the place, or the E marker when the place is omitted,
                                ' in which case the fixed default place string is used. A
                                ' four-field line has no index 4, so the error is resumed past and
                                ' the place keeps its previous value.
                                If Trim(buf1(4)).ToUpper = "E" Then
                                    SubClass1Content(j).TMallPlace = "客厅"
                                Else
                                    SubClass1Content(j).TMallPlace = buf1(4)
                                End If
                                Exit For
                            End If
                        End If

                    Next

                End If
            Next
        Else
            '檔案不存在建立給個空白值
            System.IO.File.WriteAllText(Path, "", System.Text.Encoding.UTF8)
        End If
    End Sub
    ''' <summary>
    ''' Stores field 2 as the entry's push message. Lines are split on sp3 rather than a comma, and
    ''' the SN is matched as in the other readers.
    ''' </summary>
    Public Sub ReadPushMessage2SubClass(ByVal Path As String)
        On Error Resume Next

        If System.IO.File.Exists(Path) Then

            Dim pushMessageStr As String() = System.IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)
            For x As Integer = 0 To pushMessageStr.Length - 1
                Dim buf1 As String() = Split(pushMessageStr(x), sp3)
                If Trim(buf1(0)).ToUpper = "S" And Trim(buf1(buf1.Length - 1)).ToUpper = "E" Then

                    For j As Integer = 0 To SubClass1Content.Length - 1
                        If Not IsNothing(SubClass1Content) Then
                            If buf1(1) = SubClass1Content(j).SN Then
                                SubClass1Content(j).pushMessage = buf1(2)
                                Exit For
                            End If
                        End If
                    Next

                End If
            Next
        Else
            '檔案不存在建立給個空白值
            System.IO.File.WriteAllText(Path, "", System.Text.Encoding.UTF8)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same layout and matching as the push message reader, filling speechMessage.
    ''' </summary>
    Public Sub ReadSpeechMessage2SubClass(ByVal Path As String)
        On Error Resume Next
        If System.IO.File.Exists(Path) Then

            Dim speechMessageStr As String() = System.IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)
            For x As Integer = 0 To speechMessageStr.Length - 1
                Dim buf1 As String() = Split(speechMessageStr(x), sp3)
                If Trim(buf1(0)).ToUpper = "S" And Trim(buf1(buf1.Length - 1)).ToUpper = "E" Then

                    For j As Integer = 0 To SubClass1Content.Length - 1
                        If Not IsNothing(SubClass1Content) Then
                            If buf1(1) = SubClass1Content(j).SN Then
                                SubClass1Content(j).speechMessage = buf1(2)
                                Exit For
                            End If
                        End If
                    Next
                End If
            Next
        Else
            '檔案不存在建立給個空白值
            System.IO.File.WriteAllText(Path, "", System.Text.Encoding.UTF8)
        End If
    End Sub
    ''' <summary>
    ''' Loads the security mode text per SN. When the file is missing, it writes one default line
    ''' per loaded entry instead of an empty file.
    ''' </summary>
    Public Sub ReadSecurity2SubClass(ByVal Path As String)
        On Error Resume Next
        If System.IO.File.Exists(Path) Then

            Dim SecurityStr As String() = System.IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)
            For x As Integer = 0 To SecurityStr.Length - 1
                Dim buf1 As String() = Split(SecurityStr(x), sp3)
                If Trim(buf1(0)).ToUpper = "S" And Trim(buf1(buf1.Length - 1)).ToUpper = "E" Then

                    For j As Integer = 0 To SubClass1Content.Length - 1
                        If Not IsNothing(SubClass1Content) Then
                            If buf1(1) = SubClass1Content(j).SN Then
                                SubClass1Content(j).security = buf1(2)
                                Exit For
                            End If
                        End If
                    Next
                End If
            Next
        Else
            '檔案不存在建立給個整理模式S$#%SN$#%自動模式$#%E
            Dim str As String = ""
            ' Each line is prepended, so the file lists entries in the reverse order of
            ' SubClass1Content. Every entry's security field is also set to the same default in
            ' memory.
            For j As Integer = 0 To SubClass1Content.Length - 1
                If Not IsNothing(SubClass1Content) Then
                    str = "S" & sp3 & SubClass1Content(j).SN.ToString & sp3 & "OUTSLEEPLEISURE" & sp3 & "E" & vbCrLf & str
                    SubClass1Content(j).security = "OUTSLEEPLEISURE"
                End If
            Next
            System.IO.File.WriteAllText(Path, str, System.Text.Encoding.UTF8)
        End If
    End Sub
End Module
