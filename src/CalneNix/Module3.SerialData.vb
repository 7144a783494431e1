' Decodes data read from serial ports and pushes it to the UI. It also loads the comma-separated
' settings files that tie SubClass1Content entries to serial devices, triggers and displays.
' HandleComPortRecData looks up the SerialDevice registered for the port. A known device's bytes
' are decoded by its sensor or control type and sent to every SubClass1Content entry whose
' SerialDevice_Guid equals the device's Guid: to its label in lblSubClass1, indexed by SN, and to
' the edit form through ShowSensorStatus. A port with no device is matched against ComTriggerDic
' instead. ReadSerialDevice2SubClass sets the Guid links this routing needs; until it runs,
' decoded values reach only the edit form. Each loader keeps only lines shaped S,...,E and creates
' an empty file when the path is missing, though the three SubClass loaders do so only once
' SubClass1Content exists.
Imports System.IO
Imports RJCP.IO.Ports
Imports ZWaveController

Partial Module Module3

    ''' <summary>
    ''' Everything below sits in one Try, so any exception ends this call and goes to debugAP with
    ''' nothing published, including an index past the end of a read shorter than the frame tested.
    ''' </summary>
    Public Sub HandleComPortRecData(sp As SerialPortStream)
        Try

            ' readbuff(8192) holds 8193 bytes, the most a single read here can take.
            Dim readbuff(8192) As Byte
            Dim len = sp.Read(readbuff, 0, readbuff.Length)
            ' The array is cut to the count actually read, so every Length test below sees the
            ' real read size; a 24-byte read gives Length 24.
            ReDim Preserve readbuff(len - 1)


            Dim strHexString As String = String.Join(" ", readbuff)
            ' str1 and str2 are two text forms of the same bytes; only the trigger matching in the
            ' Else branch compares against them.
            Dim str1 As String = ByteArrayToHexStrWithSpace(readbuff)
            Dim str2 As String = ByteArrayToStr(readbuff)
            Dim str3 As String = ""

            Dim Device As SerialDevice
            ' The device is chosen by port name alone: the first SerialDevice in AllSerialDevice
            ' with this PortName wins, and a port with none falls through to the trigger search.
            Device = AllSerialDevice.Find(Function(K) K.PortName = sp.PortName)


            If Device IsNot Nothing Then

                Dim val As Double
                Dim Temp As Double
                Dim Lum As Double
                Dim Humi As Double
                Dim Atm As Double

                ' A GY_39_4In1 read is used only at 24 bytes, taken as two frames back to back:
                ' one starting 5A 5A 15 at index 0 and one starting 5A 5A 45 at index 9. This
                ' first frame's bytes 4..7 form a big-endian 32-bit value divided by 100, which
                ' goes only to the debug output.
                If Device.SerialDeviceSensorType = SerialDeviceSensorType.GY_39_4In1 And readbuff.Length = 24 And readbuff(0) = &H5A And readbuff(1) = &H5A And readbuff(2) = &H15 Then
                    Dim intTemp As Integer() = {0, 0, 0, 0}
                    intTemp(0) = readbuff(4)
                    intTemp(1) = readbuff(5)
                    intTemp(2) = readbuff(6)
                    intTemp(3) = readbuff(7)
                    Dim TempInt As Integer = (intTemp(0) << 24) Or (intTemp(1) << 16) Or (intTemp(2) << 8) Or (intTemp(3))
                    val = TempInt / 100
                    Debug.WriteLine(val)

                End If

                If Device.SerialDeviceSensorType = SerialDeviceSensorType.GY_39_4In1 And readbuff.Length = 24 Then
                    ' The second frame is recognised by its own header at indexes 9..11,
                    ' independent of the first frame's header.
                    If readbuff(9) = &H5A And readbuff(10) = &H5A And readbuff(11) = &H45 Then
                        Dim intTemp As Integer() = {0, 0}
                        intTemp(0) = readbuff(13)
                        intTemp(1) = readbuff(14)
                        ' Example: bytes 13 and 14 of 09 C4 give 2500, so Temp is 25.00. Humidity
                        ' uses bytes 19 and 20 on the same scale, luminance is bytes 15..18 as a
                        ' 32-bit value over 100, and pressure is bytes 21 and 22 taken unscaled.
                        Dim istemp As Integer = intTemp(0) << 8 Or intTemp(1)

                        Temp = istemp / 100

                        intTemp = New Integer() {0, 0, 0, 0}
                        intTemp(0) = readbuff(15)
                        intTemp(1) = readbuff(16)
                        intTemp(2) = readbuff(17)
                        intTemp(3) = readbuff(18)
                        Dim TempInt As Integer = (intTemp(0) << 24) Or (intTemp(1) << 16) Or (intTemp(2) << 8) Or (intTemp(3))
                        Lum = TempInt / 100

                        intTemp = New Integer() {0, 0}
                        intTemp(0) = readbuff(19)
                        intTemp(1) = readbuff(20)
                        Dim istemp2 As Integer = intTemp(0) << 8 Or intTemp(1)
                        Humi = istemp2 / 100

                        intTemp = New Integer() {0, 0}
                        intTemp(0) = readbuff(21)
                        intTemp(1) = readbuff(22)
                        Dim TempInt2 As Integer = (intTemp(0) << 8) Or (intTemp(1))
                        Atm = TempInt2

                        ' item.SN is used directly as the index into lblSubClass1 for each linked
                        ' entry.
                        Dim lblFroms = Array.FindAll(SubClass1Content, Function(k) k.SerialDevice_Guid = Device.Guid)

                        For Each item In lblFroms

                            Dim y As Integer

                            y = item.SN


                            ' Invoke blocks this thread until the label has been updated on its UI
                            ' thread. The label shows only temperature and humidity, such as
                            ' "25,60.5", while SerialSensorValues gets all four values paired with
                            ' the keys T, H, L and P.
                            lblSubClass1(y).Invoke(Sub()
                                                       lblSubClass1(y).CustomNameAndValue = Temp & "," & Humi

                                                   End Sub)
                            fmMain1.SerialSensorValues(item, "T", Temp, "H", Humi, "L", Lum, "P", Atm)


                        Next
                        ' BeginInvoke queues the edit-form update without waiting, and the lambda
                        ' carries this call's Device and values with it.
                        fmMain1.BeginInvoke(Sub() ShowSensorStatus(Device, Temp & "," & Humi & "," & Lum & "," & Atm))

                    End If

                End If


                ' SM400D2_7_In1 reads are used only at 17 bytes with header 3C 02. Values 0 and 1
                ' join a whole byte and a tenths byte: bytes 12 and 13 of 19 05 give 25 + 5/10 =
                ' 25.5. Values 2..6 are big-endian 16-bit numbers from byte pairs 2-3 through
                ' 10-11; for example 01 F4 gives 500.
                If Device.SerialDeviceSensorType = SerialDeviceSensorType.SM400D2_7_In1 And readbuff.Length = 17 And readbuff(0) = &H3C And readbuff(1) = &H2 Then

                    Dim SensorValues = New Double(6) {}

                    Dim intTemp As Integer() = {0, 0}

                    intTemp(0) = readbuff(12)
                    intTemp(1) = readbuff(13)
                    SensorValues(0) = intTemp(0) + intTemp(1) / 10

                    intTemp = New Integer() {0, 0}
                    intTemp(0) = readbuff(14)
                    intTemp(1) = readbuff(15)
                    SensorValues(1) = intTemp(0) + intTemp(1) / 10


                    intTemp = New Integer() {0, 0}
                    intTemp(0) = readbuff(2) * 256
                    intTemp(1) = readbuff(3)
                    SensorValues(2) = intTemp(0) + intTemp(1)

                    intTemp(0) = readbuff(4) * 256
                    intTemp(1) = readbuff(5)
                    SensorValues(3) = intTemp(0) + intTemp(1)

                    intTemp(0) = readbuff(6) * 256
                    intTemp(1) = readbuff(7)
                    SensorValues(4) = intTemp(0) + intTemp(1)

                    intTemp(0) = readbuff(8) * 256
                    intTemp(1) = readbuff(9)
                    SensorValues(5) = intTemp(0) + intTemp(1)

                    intTemp(0) = readbuff(10) * 256
                    intTemp(1) = readbuff(11)
                    SensorValues(6) = intTemp(0) + intTemp(1)

                    Dim lblFroms = Array.FindAll(SubClass1Content, Function(k) k.SerialDevice_Guid = Device.Guid)

                    For Each item In lblFroms

                        Dim y As Integer

                        y = item.SN

                        ' All seven values are joined with commas for the label and the edit form;
                        ' this branch does not call SerialSensorValues.
                        lblSubClass1(y).Invoke(Sub() lblSubClass1(y).CustomNameAndValue = String.Join(",", SensorValues))
                    Next
                    fmMain1.BeginInvoke(Sub() ShowSensorStatus(Device, String.Join(",", SensorValues)))
                    Debug.WriteLine(Temp)
                    Debug.WriteLine(Lum)
                    Debug.WriteLine(Humi)
                    Debug.WriteLine(Atm)

                End If


                ' CJ_200B_CO accepts any length that is a multiple of 6 with 2C first. Only the
                ' first 6-byte frame is decoded, as a big-endian CO value from bytes 1 and 2, so
                ' 00 64 gives 100.
                If Device.SerialDeviceSensorType = SerialDeviceSensorType.CJ_200B_CO And readbuff.Length Mod 6 = 0 And readbuff(0) = &H2C Then

                    Dim CoValue As Integer = readbuff(1) * 256 + readbuff(2)

                    Dim lblFroms = Array.FindAll(SubClass1Content, Function(k) k.SerialDevice_Guid = Device.Guid)

                    For Each item In lblFroms

                        Dim y As Integer

                        y = item.SN

                        lblSubClass1(y).Invoke(Sub() lblSubClass1(y).CustomNameAndValue = CoValue)
                        fmMain1.SerialSensorValues(item, "CO", CoValue)
                    Next
                    ' CoValue here and HumanStatus below are Integers passed to the String
                    ' parameter txt, relying on implicit conversion.
                    fmMain1.BeginInvoke(Sub() ShowSensorStatus(Device, CoValue))
                    Debug.WriteLine(Temp)
                    Debug.WriteLine(Lum)
                    Debug.WriteLine(Humi)
                    Debug.WriteLine(Atm)

                End If

                ' Human-detect frames start with 55 and are used only when bytes 4 and 5 are 03
                ' 05. Bytes 6..8 then give the status: 00 FF FF maps to 0, and 01 01 01, 01 01 02
                ' or 01 01 03 map to 1.
                If Device.SerialDeviceSensorType = SerialDeviceSensorType.DL_S24G_102_R24VD1_Human_Detect And readbuff(0) = &H55 Then
                    Dim hight As Integer = readbuff(3)
                    Dim d = New Byte(1) {}
                    d(0) = readbuff(4)
                    d(1) = readbuff(5)
                    If d(0) = &H3 And d(1) = &H5 Then
                        Dim HumanStatus As Integer = -1

                        Dim count As Integer = 0
                        If readbuff(6) = 0 And readbuff(7) = &HFF And readbuff(8) = &HFF Then
                            HumanStatus = 0 '  有人
                        ElseIf readbuff(6) = &H1 And readbuff(7) = &H1 And readbuff(8) = &H1 Then
                            HumanStatus = 1 '無人
                        ElseIf readbuff(6) = &H1 And readbuff(7) = &H1 And readbuff(8) = &H2 Then
                            HumanStatus = 1 '無人
                        ElseIf readbuff(6) = &H1 And readbuff(7) = &H1 And readbuff(8) = &H3 Then
                            HumanStatus = 1 '無人
                        Else
                            '讀值出錯
                        End If
                        ' Any other pattern leaves HumanStatus at -1 and nothing is published, so
                        ' labels keep their last value.
                        If HumanStatus <> -1 Then
                            Dim lblFroms = Array.FindAll(SubClass1Content, Function(k) k.SerialDevice_Guid = Device.Guid)

                            For Each item In lblFroms

                                Dim y As Integer

                                y = item.SN

                                ' This branch and the dimmer branch check lblSubClass1 before
                                ' indexing it; the branches above do not.
                                If lblSubClass1 IsNot Nothing Then
                                    lblSubClass1(y).Invoke(Sub() lblSubClass1(y).CustomNameAndValue = HumanStatus)
                                    fmMain1.SerialSensorValues(item, "HUMAN", HumanStatus)
                                End If

                            Next
                            fmMain1.BeginInvoke(Sub() ShowSensorStatus(Device, HumanStatus))
                        End If

                    End If
                End If


                ' This test uses SerialDeviceControlType, not the sensor type, and checks no
                ' header, so it runs in addition to whichever sensor branch matched. Byte 1 must
                ' be 3, and bytes 3..6 are the four channel levels, with 3F read as 40.
                If Device.SerialDeviceControlType = SerialDeviceControlType.HD4504M_Dimms Then

                    Dim humanCount As Integer = readbuff(1)
                    Dim d = New Byte(3) {}
                    d(0) = If(readbuff(3) = &H3F, &H40, readbuff(3))
                    d(1) = If(readbuff(4) = &H3F, &H40, readbuff(4))
                    d(2) = If(readbuff(5) = &H3F, &H40, readbuff(5))
                    d(3) = If(readbuff(6) = &H3F, &H40, readbuff(6))

                    If humanCount = 3 Then

                        ' One slot per channel, so the label text reads, for example, "0,10,100,50".
                        Dim DimmerLevels(3) As String
                        ' Each raw level maps to a step of 10 by range: 00 gives 0, 01..07 gives
                        ' 10, 08..0E gives 20, and so on, with anything above 3A giving 100. For
                        ' example, hex 10 falls in 0F..14 and becomes 30.
                        For i = 0 To d.Length - 1


                            If d(i) = &H0 Then

                                DimmerLevels(i) = (0)

                            ElseIf d(i) > &H0 And d(i) <= &H7 Then

                                DimmerLevels(i) = (10)

                            ElseIf d(i) > &H7 And d(i) <= &HE Then

                                DimmerLevels(i) = (20)

                            ElseIf d(i) > &HE And d(i) <= &H14 Then

                                DimmerLevels(i) = (30)
                            ElseIf d(i) > &H14 And d(i) <= &H1A Then

                                DimmerLevels(i) = (40)

                            ElseIf d(i) > &H1A And d(i) <= &H20 Then

                                DimmerLevels(i) = (50)

                            ElseIf d(i) > &H20 And d(i) <= &H27 Then

                                DimmerLevels(i) = (60)

                            ElseIf d(i) > &H27 And d(i) <= &H2D Then

                                DimmerLevels(i) = (70)

                            ElseIf d(i) > &H2D And d(i) <= &H33 Then

                                DimmerLevels(i) = (80)

                            ElseIf d(i) > &H33 And d(i) <= &H3A Then

                                DimmerLevels(i) = (90)

                            ElseIf d(i) > &H3A Then

                                DimmerLevels(i) = (100)


                            End If
                        Next


                        Dim lblFroms = Array.FindAll(SubClass1Content, Function(k) k.SerialDevice_Guid = Device.Guid)

                        For Each item In lblFroms

                            Dim y As Integer

                            y = item.SN

                            If lblSubClass1 IsNot Nothing Then
                                ' Only the label and the edit form get the levels;
                                ' SerialSensorValues is not called for dimmers.
                                lblSubClass1(y).Invoke(Sub() lblSubClass1(y).CustomNameAndValue = String.Join(",", DimmerLevels))
                            End If

                        Next
                        fmMain1.BeginInvoke(Sub() ShowSensorStatus(Device, String.Join(",", DimmerLevels)))

                    End If
                End If

            Else
                '尋找觸發集

                For Each y In ComTriggerDic
                    ' The flag is reset for every trigger entry, so each entry on this port is
                    ' judged on its own.
                    Dim bTriggerStatus As Boolean = False
                    If y.ComTriggerDataComPort = sp.PortName Then
                        ' A command matches when deleting every occurrence of ComTriggerDataCmd
                        ' from the hex text or the plain text leaves nothing. The read must
                        ' therefore be one or more copies of the command: "ABAB" matches "AB", but
                        ' "ABC" does not.
                        str3 = str1.Replace(y.ComTriggerDataCmd, "")
                        If str3 = "" Then
                            bTriggerStatus = True
                        End If

                        str3 = str2.Replace(y.ComTriggerDataCmd, "")
                        If str3 = "" Then
                            bTriggerStatus = True
                        End If

                        If bTriggerStatus Then
                            Dim tsDifference As New TimeSpan
                            ' The trigger fires only once now is past NextEnableTime, and then
                            ' moves NextEnableTime IgnorePeriod seconds ahead. With IgnorePeriod
                            ' 5, a match at time t fires and matches before t + 5 s are dropped.
                            ' The time is set before the UI calls, so an exception there still
                            ' keeps the hold-off.
                            tsDifference = New TimeSpan(DateTime.Now.Ticks - y.NextEnableTime.Ticks)
                            If tsDifference.TotalMilliseconds > 0 Then
                                y.NextEnableTime = DateTime.Now.AddSeconds(y.IgnorePeriod)
                                Application.DoEvents()

                                ' Each firing puts "1" in front of the label's current
                                ' CustomNameAndValue, so repeated firings build up as "11...".
                                lblSubClass1(y.SubClassSn).Invoke(Sub() lblSubClass1(y.SubClassSn).CustomNameAndValue = lblSubClass1(y.SubClassSn).CustomNameAndValue.Insert(0, "1"))
                                Application.DoEvents()
                                ' Only the server type runs the scene, while the button's triggers are
                                ' armed (security mode); otherwise just the label changes.
                                If UserType = cControllerOrServerORAdvance.ServerType AndAlso fmMain1.IsArmed(y.SubClassSn) Then

                                    fmMain1.BeginInvoke(Sub() ShootBySubclassSn(y.SubClassSn))
                                End If

                            End If
                        End If
                    End If


                Next

            End If
        Catch ex As Exception
            debugAP(ex)

        End Try
    End Sub
    ''' <summary>
    ''' Runs on the UI thread through BeginInvoke. It writes txt to the edit form's status label
    ''' only while that form is visible and its combo box has the reporting device selected, matched
    ''' by Guid; otherwise the text is dropped.
    ''' </summary>
    Private Sub ShowSensorStatus(resSerialDevice As SerialDevice, txt As String)
        If fmMain1.m_fmButtonEdit.Visible Then
            Dim tmpSerialDevice As SerialDevice = fmMain1.m_fmButtonEdit.cboAllSerialDevice.SelectedItem

            If tmpSerialDevice IsNot Nothing Then
                If tmpSerialDevice.Guid = resSerialDevice.Guid Then
                    fmMain1.m_fmButtonEdit.lblSerialDeviceStatus.Text = txt
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Only slot 1 of the ZTrigger arrays and ZTriggerOperation are cleared and reloaded; other
    ''' slots keep their values. Under On Error Resume Next a failing statement is skipped and the
    ''' load carries on with the next one.
    ''' </summary>
    Public Sub ReadZTrigger22SubClass(Path As String)
        On Error Resume Next
        If IsNothing(SubClass1Content) Then Exit Sub
        For k = 0 To SubClass1Content.Length - 1
            If IsNothing(SubClass1Content(k)) = False Then
                SubClass1Content(k).ZTriggerDeviceID(1) = ""
                SubClass1Content(k).ZTriggerValue(1) = ""
                SubClass1Content(k).ZTriggerOperation = ""
                SubClass1Content(k).ZTriggerPreviosStatusTicks(1) = 0
                SubClass1Content(k).ZTriggerPreviosStatus(1) = ""
            End If

        Next
        If File.Exists(Path) Then

            Dim Content() As String = IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)

            For a = 0 To Content.Length - 1
                Dim FLines() As String = Split(Content(a), ",")
                ' Line layout: S, SN, device ID, two fields not read, trigger value, operation,
                ' then E last. SN is compared numerically through CDbl, and only the first
                ' matching entry is filled.
                If Trim(FLines(0)).ToUpper = "S" And Trim(FLines(FLines.Length - 1)).ToUpper = "E" Then

                    For j = 0 To SubClass1Content.Length - 1
                        If CDbl(FLines(1)) = SubClass1Content(j).SN Then
                            SubClass1Content(j).ZTriggerDeviceID(1) = FLines(2)
                            SubClass1Content(j).ZTriggerValue(1) = FLines(5)
                            SubClass1Content(j).ZTriggerOperation = FLines(6)
                            If SubClass1Content(j).ZTriggerOperation <> "AND" And SubClass1Content(j).ZTriggerOperation <> "OR" Then
                                SubClass1Content(j).ZTriggerOperation = "AND"
                            End If
                            ' Only entries found in the file get "-1" as previous status; cleared
                            ' entries stay empty.
                            SubClass1Content(j).ZTriggerPreviosStatus(1) = "-1"
                            Exit For
                        End If
                    Next
                End If

            Next

        Else
            ' A missing file is created empty, so later loads find it and match nothing.
            File.WriteAllText(Path, "", System.Text.Encoding.UTF8)
        End If
    End Sub


    ''' <summary>
    ''' Resets every entry's display settings and reloads them by SN from lines shaped like the
    ''' trigger file, with On Error Resume Next skipping failing statements.
    ''' </summary>
    Public Sub ReadZDisplay2SubClass(Path As String)
        On Error Resume Next
        If IsNothing(SubClass1Content) Then Exit Sub
        For k = 0 To SubClass1Content.Length - 1
            If IsNothing(SubClass1Content(k)) = False Then
                SubClass1Content(k).ZDisplayDeviceID = ""
                SubClass1Content(k).ZDisplayValue = ""
                SubClass1Content(k).ZDisplaySetValue1 = ""
                SubClass1Content(k).ZDisplaySetValue2 = ""
                SubClass1Content(k).ZDisplayDescription1 = ""
                SubClass1Content(k).ZDisplayDescription2 = ""
                SubClass1Content(k).ZDisplaySetValue3 = ""
                SubClass1Content(k).ZDisplayDescription3 = ""
                SubClass1Content(k).ZDisplayEnable = ""
                SubClass1Content(k).ZDisplayMultiSwitchCH = ""
            End If

        Next
        If File.Exists(Path) Then

            Dim Content() As String = IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)

            For a = 0 To Content.Length - 1
                Dim FLines() As String = Split(Content(a), ",")
                If Trim(FLines(0)).ToUpper = "S" And Trim(FLines(FLines.Length - 1)).ToUpper = "E" Then

                    For j = 0 To SubClass1Content.Length - 1
                        If CDbl(FLines(1)) = SubClass1Content(j).SN Then
                            ' Fields used: 2 is the device ID, 5 and 6 are value#description
                            ' pairs, 7 is enable, 8 is MultiSwitch channel, and 10 is a third pair
                            ' only when the line has more than 10 fields. Fields 3, 4 and 9 are
                            ' not read, and ZDisplayValue is only cleared.
                            SubClass1Content(j).ZDisplayDeviceID = FLines(2)
                            ' Example: field 5 of "1#On" gives SetValue1 "1" and Description1
                            ' "On". A part with no # makes the (1) index fail, so under Resume
                            ' Next that description stays at its empty reset value.
                            SubClass1Content(j).ZDisplaySetValue1 = FLines(5).Split("#"c)(0)
                            SubClass1Content(j).ZDisplayDescription1 = FLines(5).Split("#"c)(1)
                            SubClass1Content(j).ZDisplaySetValue2 = FLines(6).Split("#"c)(0)
                            SubClass1Content(j).ZDisplayDescription2 = FLines(6).Split("#"c)(1)
                            SubClass1Content(j).ZDisplayEnable = FLines(7)
                            SubClass1Content(j).ZDisplayMultiSwitchCH = FLines(8)
                            If FLines.Length > 10 Then
                                SubClass1Content(j).ZDisplaySetValue3 = FLines(10).Split("#"c)(0)
                                SubClass1Content(j).ZDisplayDescription3 = FLines(10).Split("#"c)(1)
                            End If

                            Exit For
                        End If
                    Next
                End If

            Next

        Else
            File.WriteAllText(Path, "", System.Text.Encoding.UTF8)
        End If
    End Sub



    ''' <summary>
    ''' Links entries to serial devices: field 2 sets SerialDevice_IsEnable, field 3 is the Guid
    ''' that HandleComPortRecData matches against, and field 4 is the trigger condition.
    ''' SerialDevice_Name is reset but never read from the file, and
    ''' SerialDevice_Type_PreviousStatusValue goes back to -1 on every load.
    ''' </summary>
    Public Sub ReadSerialDevice2SubClass(Path As String)
        On Error Resume Next
        If IsNothing(SubClass1Content) Then Exit Sub
        For k = 0 To SubClass1Content.Length - 1
            If IsNothing(SubClass1Content(k)) = False Then
                SubClass1Content(k).SerialDevice_IsEnable = False
                SubClass1Content(k).SerialDevice_Name = ""
                SubClass1Content(k).SerialDevice_Guid = ""
                SubClass1Content(k).SerialDevice_TriggerCondition = ""
                SubClass1Content(k).SerialDevice_Type_PreviousStatusValue = -1

            End If

        Next


        If File.Exists(Path) Then

            Dim Content() As String = IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)

            For a = 0 To Content.Length - 1
                Dim FLines() As String = Split(Content(a), ",")
                If Trim(FLines(0)).ToUpper = "S" And Trim(FLines(FLines.Length - 1)).ToUpper = "E" Then

                    For j = 0 To SubClass1Content.Length - 1
                        If CDbl(FLines(1)) = SubClass1Content(j).SN Then
                            ' Field 2 is converted from text to Boolean, for example "True"; text
                            ' that does not convert raises an error that Resume Next skips,
                            ' leaving IsEnable False.
                            SubClass1Content(j).SerialDevice_IsEnable = FLines(2)


                            SubClass1Content(j).SerialDevice_Guid = FLines(3)
                            SubClass1Content(j).SerialDevice_TriggerCondition = FLines(4)
                            Exit For
                        End If
                    Next
                End If

            Next


        Else
            File.WriteAllText(Path, "", System.Text.Encoding.UTF8)
        End If
    End Sub

    Public Sub ReadInc2IncContent(Path As String)
        Try

            If File.Exists(Path) Then
                Dim incText As String = System.IO.File.ReadAllText(Path, System.Text.Encoding.UTF8)
                ' One Replace pass turns each pair of CRLFs into one, so a single blank line
                ' disappears but three line breaks in a row become two. The cleaned text is
                ' written back before the file is read.
                System.IO.File.WriteAllText(Path, incText.Replace(vbCrLf & vbCrLf, vbCrLf), System.Text.Encoding.UTF8)
            End If

            Dim Counter As UInt32 = 0
            Dim Counter1 As UInt32 = 0

            If File.Exists(Path) Then


                ' sIncTAB keeps every raw line of the file, including lines skipped below.
                sIncTAB = IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)

                For a = 0 To sIncTAB.Length - 1
                    Dim FLines() As String = Split(sIncTAB(a), ",")

                    If FLines.Length > 1 Then


                        If Trim(FLines(0)).ToUpper = "S" And Trim(FLines(FLines.Length - 1)).ToUpper = "E" Then
                            Try

                                Try
                                    ' Counter advances in the Finally, so a line whose fields
                                    ' fail, such as a non-numeric SN or fewer than ten fields,
                                    ' still takes a slot. IncContent ends with one slot per S...E
                                    ' line.
                                    ReDim Preserve IncContent(Counter)

                                    With IncContent(Counter)
                                        .SN = CInt(Trim(FLines(1)))
                                        .cName = Trim(FLines(2))
                                        .cLeft = Trim(FLines(3))
                                        .cTop = Trim(FLines(4))
                                        .cWidth = Trim(FLines(5))
                                        .cHeight = Trim(FLines(6))
                                        .Desc = Trim(FLines(7))
                                        .IncFunction = Trim(FLines(8))
                                        .bkImage = Trim(FLines(9))


                                    End With

                                Catch ex As Exception
                                    debugAP(ex)
                                End Try
                            Finally
                                Counter += 1
                            End Try


                        End If
                    End If
                Next

            Else
                ' Appending empty text creates the missing file without writing anything.
                File.AppendAllText(Path, "", System.Text.Encoding.UTF8)
            End If

            If IncContent Is Nothing Then
                ' With no S...E line loaded, a one-entry default is written to IncSubClassPath,
                ' not Path, and loaded by calling this method on that path. The default is SN 1
                ' named First at 100,100, sized 80 by 80, with description "Description" after
                ' trimming. The recursion stops because that line yields an entry.
                System.IO.File.WriteAllText(IncSubClassPath, "S,1,First,100,100,80,80, Description ,,,E", System.Text.Encoding.UTF8)
                ReadInc2IncContent(IncSubClassPath)
            End If

        Catch ex As Exception
            debugAP(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Loads HomeIDsName from ZHomeidName lines of S, home ID, name, ..., E. The array grows by one
    ''' per S...E line, so a file without such lines leaves HomeIDsName as it was.
    ''' </summary>
    Public Sub ReadHomeIDName()
        Try
            If Not File.Exists(ZHomeidName) Then
                System.IO.File.WriteAllText(ZHomeidName, "", System.Text.Encoding.UTF8)
            End If

            Dim HomeIDName() As String = IO.File.ReadAllLines(ZHomeidName, System.Text.Encoding.UTF8)

            Dim Counter As Integer = 0
            For a = 0 To HomeIDName.Length - 1
                Dim FLines() As String = Split(HomeIDName(a), ",")

                If FLines.Length > 1 Then

                    If Trim(FLines(0)).ToUpper = "S" And Trim(FLines(FLines.Length - 1)).ToUpper = "E" Then
                        Try

                            Try
                                Counter += 1
                                ' Counter is raised first, so Counter - 1 is the index of the slot
                                ' just added.
                                ReDim Preserve HomeIDsName(Counter - 1)

                                HomeIDsName(Counter - 1).HomeID = Trim(FLines(1))
                                HomeIDsName(Counter - 1).Name = Trim(FLines(2))

                            Catch ex As Exception
                                debugAP(ex)

                            End Try
                        Finally
                        End Try

                    End If
                End If
            Next
        Catch ex As Exception
            debugAP(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the Name of the last entry whose HomeID equals the argument exactly, or "" when none
    ''' matches or HomeIDsName was never loaded. The return type is undeclared, so callers receive
    ''' an Object.
    ''' </summary>
    Public Function GetControllerNameByHomeID(HomeID As String)
        Dim ControllerName As String = ""
        If HomeIDsName IsNot Nothing Then
            For k = 0 To HomeIDsName.Length - 1
                If HomeIDsName(k).HomeID = HomeID Then
                    ControllerName = HomeIDsName(k).Name
                End If
            Next

        End If

        Return ControllerName
    End Function

    ''' <summary>
    ''' Kills every process named LoadingPage; an exception from any Kill ends the loop, goes to
    ''' debugAP, and leaves later matches running.
    ''' </summary>
    Public Sub KillLoadPage()
        Try
            Dim myProcessClass() As Process = Process.GetProcessesByName("LoadingPage")
            For Each p As Process In myProcessClass
                p.Kill()
            Next
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub


End Module
