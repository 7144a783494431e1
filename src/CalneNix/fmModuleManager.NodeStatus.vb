' Produces a short text status for one node by reading back the controller's log window text
' instead of querying the device. The log is split into lines and scanned from the end for the
' last line that names the node together with a given command report. The model string picks which
' report types are searched and how the hex bytes after "Value=" become a number, a unit or a
' composite text. Some models run several independent backward scans and join their results in a
' fixed order. Each call re-reads and re-parses the whole log, and parse failures are caught and
' logged rather than thrown.
Imports BraraNix.ZWave.DeviceDB

Partial Public Class fmModuleManager
    Inherits Form

    ''' <summary>
    ''' Returns "" when the controller is Nothing, when sn matches none of the branches below, or
    ''' when no log line matches the node and report kind the branch looks for.
    ''' </summary>
    Public Function GetNodeStatus(id As String, sn As String, manufacturer As Manufactuarers, Zwave As Zensys.PCController.Controllers.ControllerManager) As String
        ' Without a controller there is no log to read, so the empty status is returned before the
        ' Try is entered.
        If IsNothing(Zwave) Then Return ""
        ' Stays "" unless a branch below assigns it, which is what callers get for an unlisted
        ' model or a node with no matching log line.
        Dim nodeStatus = ""
        Try
            ' Each element is one line of the log text box; every loop below walks this array from
            ' the last index down, so the match nearest the end of the text wins and Exit For
            ' stops there.
            Dim res = Split(Zwave.LogForm.txtLog.Text, vbCrLf)
            If sn = "DSB04100" Then
                For j = res.Length - 1 To 0 Step -1
                    ' PadLeft turns id "5" into "005" so it matches the "NodeID:005" form; an id
                    ' of three or more characters is used unchanged.
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_SET") Then
                        Dim r = Split(res(j), "Value=")
                        ' Everything after "Value=", minus semicolons, is read as one hex byte, so
                        ' "FF;" gives "255"; a value of two bytes or above FF makes byte.Parse
                        ' throw, which lands in the Catch below.
                        nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        Exit For
                    End If
                Next
            ElseIf sn = "ZD-2301-M4" Or sn = "ZP-3111-M4" Then
                ' Builds up to four comma-joined parts in the order P, T, H, L, e.g.
                ' "P255,T23.45°C,H45%,L12%"; the basic value comes first with a "P" prefix.
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_SET") Then
                        Dim r = Split(res(j), "Value=")
                        nodeStatus = "P" & byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        Exit For
                    End If
                Next
                ' Each sensor scan below restarts from the end of the log, independent of where
                ' the previous scan stopped, and adds its part only if a matching report exists.
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("COMMAND_CLASS_SENSOR_MULTILEVEL.SENSOR_MULTILEVEL_REPORT, Value=01 42") Then
                        Dim r = Split(res(j), "Value=01 42 ")
                        ' The first two tokens after the prefix are the high and low byte; the
                        ' value is divided by 100 into a Single, so decimals are kept.
                        Dim rr = Split(r(1), " ")
                        'TEMPERATURE_DEGREES_CELSIUS
                        Dim bytedata As Single = (Int32.Parse(rr(0), System.Globalization.NumberStyles.HexNumber) * 256 + Int32.Parse(rr(1), System.Globalization.NumberStyles.HexNumber)) / 100
                        ' With a basic value the part is appended as ",T23.45°C"; without one the
                        ' status begins with a space, e.g. " T23.45°C", while the humidity and
                        ' light parts have no leading space.
                        If nodeStatus <> "" Then
                            nodeStatus = nodeStatus & ",T" & bytedata.ToString & "°C"
                        Else
                            nodeStatus = " T" & bytedata.ToString & "°C"
                        End If
                        Exit For
                    End If
                Next
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("COMMAND_CLASS_SENSOR_MULTILEVEL.SENSOR_MULTILEVEL_REPORT, Value=05 42") Then
                        Dim r = Split(res(j), "Value=05 42 ")
                        Dim rr = Split(r(1), " ")
                        'PERCENTAGE_VALUE Humidity
                        Dim bytedata As Integer = (Int32.Parse(rr(0), System.Globalization.NumberStyles.HexNumber) * 256 + Int32.Parse(rr(1), System.Globalization.NumberStyles.HexNumber)) / 100
                        If nodeStatus <> "" Then
                            nodeStatus = nodeStatus & ",H" & bytedata.ToString & "%"
                        Else
                            nodeStatus = "H" & bytedata.ToString & "%"
                        End If
                        Exit For
                    End If
                Next
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("COMMAND_CLASS_SENSOR_MULTILEVEL.SENSOR_MULTILEVEL_REPORT, Value=03 42") Then
                        Dim r = Split(res(j), "Value=03 42 ")
                        Dim rr = Split(r(1), " ")
                        'PERCENTAGE_VALUE Light
                        Dim bytedata As Integer = (Int32.Parse(rr(0), System.Globalization.NumberStyles.HexNumber) * 256 + Int32.Parse(rr(1), System.Globalization.NumberStyles.HexNumber)) / 100
                        If nodeStatus <> "" Then
                            nodeStatus = nodeStatus & ",L" & bytedata.ToString & "%"
                        Else
                            nodeStatus = "L" & bytedata.ToString & "%"
                        End If
                        Exit For
                    End If
                Next
            ElseIf sn = "ZS-1101" Then
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_SET") Then
                        Dim r = Split(res(j), "Value=")
                        nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        ' The part before "Value=" is split on colons and its fifth field kept,
                        ' with the basic-set label removed; a line with fewer than five colon
                        ' fields throws an index error, caught below.
                        Dim tm = Split(r(0), ":")(4).Replace(" - COMMAND_CLASS_BASIC.BASIC_SET, ", "")
                        ' The result has the form field#value#prefix, where prefix is the first
                        ' eight characters of the matched line.
                        nodeStatus = tm & "#" & nodeStatus & "#" & r(0).Substring(0, 8)
                        Exit For
                    End If
                Next
            ElseIf sn = "ZST-1101" Then
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_SET") Then
                        Dim r = Split(res(j), "Value=")
                        nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        Dim tm = Split(r(0), ":")(4).Replace(" - COMMAND_CLASS_BASIC.BASIC_SET, ", "")
                        ' Same parsing and field#value#prefix format as the ZS-1101 branch above.
                        nodeStatus = tm & "#" & nodeStatus & "#" & r(0).Substring(0, 8)
                        Exit For
                    End If
                Next
            ElseIf sn = "ZE-SF6301" Then
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_SET") Then
                        Dim r = Split(res(j), "Value=")
                        ' Only the text before the first semicolon is parsed, so anything after it
                        ' on the line is ignored instead of ending up in the hex string.
                        nodeStatus = byte.Parse(r(1).Split(";")(0), Globalization.NumberStyles.HexNumber).ToString.Trim
                        Exit For
                    End If
                Next
            ElseIf sn = "ZE-ZS5101" Then
                For j = res.Length - 1 To 0 Step -1
                    ' Either a basic set or a binary switch report counts, whichever is nearer the
                    ' end; a matching line without "Value=" is passed over and the scan goes on.
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_SET") Then
                        Dim r = Split(res(j), "Value=")
                        If r.Length > 1 Then
                            nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                            Exit For
                        End If
                    ElseIf res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("COMMAND_CLASS_SWITCH_BINARY.SWITCH_BINARY_REPORT") Then
                        Dim r = Split(res(j), "Value=")
                        If r.Length > 1 Then
                            nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                            Exit For
                        End If
                    End If
                Next
            ElseIf sn = "ZE-SF6101" Then
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_SET") Then
                        Dim r = Split(res(j), "Value=")
                        nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        Exit For
                    ElseIf res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("ALARM_REPORT, Value=") Then
                        Dim r = Split(res(j), "ALARM_REPORT, Value=")
                        ' The second space-separated token after the alarm prefix is the one read,
                        ' e.g. "Value=01 FF 00;" gives 255.
                        nodeStatus = byte.Parse(r(1).Split(" ")(1), Globalization.NumberStyles.HexNumber).ToString.Trim
                        Exit For
                    End If
                Next
            ElseIf sn = "ZE-SP8140" Or sn = "ZE-SP1030" Then
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_SET") Then
                        Dim r = Split(res(j), "Value=")
                        nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        Exit For
                    End If
                Next
            ElseIf sn = "ZE-SM1030" Or sn = "ZE-ZS2105" Or sn = "ZE-ZD2105" Or sn = "ZE-ZD2112" Or sn = "ZF-5201" Then '門Sense
                ' For these models a binary sensor report and a basic set are equal sources;
                ' whichever is nearest the end of the log decides the status.
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("SENSOR_BINARY_REPORT") Then
                        Dim r = Split(res(j), "Value=")
                        nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        Exit For
                    ElseIf res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_SET") Then
                        Dim r = Split(res(j), "Value=")
                        nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        Exit For
                    End If
                Next
            ElseIf sn = "ZD-2112" Then
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_SET") Then
                        Dim r = Split(res(j), "Value=")
                        nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        Exit For
                    End If
                Next
            ElseIf sn = "ZD-2105" Or sn = "SENSOR" Then '門Sense
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_SET") Then
                        Dim r = Split(res(j), "Value=")
                        nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        Exit For
                    End If
                Next
            ElseIf sn = "ZG-8101" Then
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_SET") Then
                        Dim r = Split(res(j), "Value=")
                        nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        Exit For
                    End If
                Next
            ElseIf sn = "ZE-ST8120" Then
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_SET") Then
                        Dim r = Split(res(j), "Value=")
                        nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        Exit For
                    End If
                Next
            ElseIf sn = "ZE-HAC010" Then
                For j = res.Length - 1 To 0 Step -1
                    ' Both basic set and basic report lines count; lines without "Value=" are
                    ' skipped instead of ending the scan.
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And (res(j).Contains("BASIC_SET") Or res(j).Contains("BASIC_REPORT")) Then
                        Dim r = Split(res(j), "Value=")
                        If r.Length > 1 Then
                            nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                            Exit For
                        End If
                    End If
                Next
            ElseIf sn = "ZE-HSM020" Then
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And (res(j).Contains("SENSOR_BINARY_REPORT") Or res(j).Contains("BASIC_REPORT") Or res(j).Contains("BASIC_SET")) Then
                        Dim r = Split(res(j), "Value=")
                        ' An empty or missing value still ends the scan, because Exit For is
                        ' outside this check, and the status stays "".
                        If r.Length > 1 AndAlso r(1) <> "" Then
                            nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        End If
                        Exit For
                    End If
                Next
            ElseIf sn = "ZE-SF812010" Then
                For j = res.Length - 1 To 0 Step -1
                    ' Only alarm reports carrying "Sensor Type=01" are used; the status is the hex
                    ' byte after "Sensor State=" up to the next semicolon.
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("ALARM_REPORT") And res(j).Contains("Sensor Type=01") Then
                        Dim r = Split(res(j), "Sensor State=")
                        Dim r1 = Split(r(1), ";")
                        nodeStatus = byte.Parse(r1(0).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        Exit For
                    End If
                Next
            ElseIf sn = "ZE-HSP020" Then
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("SENSOR_BINARY_REPORT, Value=") Then
                        Dim r = Split(res(j), "Value=")
                        nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        Exit For
                    ElseIf res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_SET") Then
                        Dim r = Split(res(j), "Value=")
                        nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                        Exit For
                    End If
                Next
                ' The temperature scan restarts from the end after the binary scan; it appends
                ' with "/" when a binary value was found, e.g. "255/23.5°C", and otherwise stands
                ' alone.
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("SENSOR_MULTILEVEL_REPORT, Value=01 ") Then
                        Dim r = Split(res(j), "Value=01 ")
                        ' All bytes after the prefix are joined into one hex number and scaled by
                        ' 0.1, e.g. "00 EB;" gives 235 × 0.1 = 23.5; the "00.0" format pads to two
                        ' integer digits, so 5 becomes "05.0".
                        Dim rv As Single = Int32.Parse(r(1).Replace(";", "").Replace(" ", ""), System.Globalization.NumberStyles.HexNumber) * 0.1
                        If nodeStatus = "" Then
                            nodeStatus = rv.ToString("00.0") & "°C"
                        Else
                            nodeStatus = nodeStatus & "/" & rv.ToString("00.0") & "°C"
                        End If
                        Exit For
                    End If
                Next
            ElseIf sn = "ZE-SE8120" Then
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("BASIC_REPORT") Then
                        Dim r = Split(res(j), "Value=")
                        If r.Length > 1 Then
                            nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                            Exit For
                        End If
                    End If
                Next
            ElseIf sn = "TD-1200Z1" Or sn = "ZM-7261D" Or sn = "ZM-7261" Then
                For j = res.Length - 1 To 0 Step -1
                    ' Only meter reports starting "21 44 " are read; the text after that prefix
                    ' holds the value bytes.
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("METER_REPORT, Value=21 44 ") Then
                        Dim r = Split(res(j), "METER_REPORT, Value=21 44 ")
                        Dim rr = Split(r(1).Replace(";", ""), " ")
                        If rr.Length > 2 Then
                            ' The four bytes form a big-endian Int32 in hundredths (precision 2),
                            ' e.g. "00 00 01 2C" gives "3 KWH" and "00 01 0C 36" "686.62 KWH".
                            nodeStatus = (Single.Parse(Int32.Parse(r(1).Replace(";", "").Replace(" ", "").Substring(0, 8), System.Globalization.NumberStyles.HexNumber).ToString) / 100.0).ToString & " KWH"
                        End If
                        ' Exit For also runs when the token count check fails, so the nearest
                        ' meter line ends the search even if it yields no status.
                        Exit For
                    End If
                Next
            ElseIf sn = "ZE-ST8150" Then
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("SENSOR_MULTILEVEL_REPORT, Value=") Then
                        Dim r = Split(res(j), "Value=")
                        ' After dropping "03 0A " and semicolons the value must be exactly two
                        ' tokens, e.g. "03 0A 01 2C;" gives 012C = 300, shown as "300 Lux"; lines
                        ' of other lengths are skipped and the scan continues.
                        Dim rr = Split(r(1).Replace("03 0A ", "").Replace(";", ""), " ")
                        If rr.Length = 2 Then
                            nodeStatus = Int32.Parse(r(1).Replace("03 0A ", "").Replace(";", "").Replace(" ", ""), System.Globalization.NumberStyles.HexNumber).ToString & " Lux"
                            Exit For
                        End If
                    End If
                Next
            ElseIf sn = "ZE-ST8140" Then
                ' Temperature and humidity are gathered separately and joined at the end, so
                ' either one alone still yields a status.
                Dim nodeStatusTemp = ""
                Dim nodeStatusHumit = ""
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("SENSOR_MULTILEVEL_REPORT, Value=05") Then
                        Dim r = Split(res(j), "Value=")
                        ' The rest after "05 01 " is read as hex and padded to two digits, e.g.
                        ' "37;" gives "55%" and "07;" gives "07%".
                        nodeStatusHumit = Int32.Parse(r(1).Replace("05 01 ", "").Replace(";", ""), System.Globalization.NumberStyles.HexNumber).ToString("00") & "%"
                        Exit For
                    End If
                Next
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("SENSOR_MULTILEVEL_REPORT, Value=01") Then
                        ' The byte 22 after 01 is handled as Celsius and 2A as Fahrenheit; both
                        ' read the third and fourth tokens as a big-endian value in tenths.
                        If res(j).Contains("Value=01 22") Then
                            Dim r = Split(res(j), "Value=")
                            Dim rr = Split(r(1).Replace(";", ""), " ")
                            If rr.Length > 2 Then
                                ' E.g. "01 22 00 EB" gives 235 / 10 = 23.5, shown as "23.5°C" in
                                ' default formatting, without the fixed "00.0" layout of the
                                ' Fahrenheit branch.
                                nodeStatusTemp = ((Int32.Parse(rr(2), System.Globalization.NumberStyles.HexNumber) * 256 + Int32.Parse(rr(3), System.Globalization.NumberStyles.HexNumber)) / 10).ToString
                                nodeStatusTemp &= "°C"
                            End If
                        ElseIf res(j).Contains("Value=01 2A") Then
                            Dim r = Split(res(j), "Value=")
                            Dim rr = Split(r(1).Replace(";", ""), " ")
                            If rr.Length > 2 Then
                                nodeStatusTemp = ((Int32.Parse(rr(2), System.Globalization.NumberStyles.HexNumber) * 256 + Int32.Parse(rr(3), System.Globalization.NumberStyles.HexNumber)) / 10).ToString
                                ' Fahrenheit to Celsius: "01 2A 02 DA" gives 730 / 10 = 73, then
                                ' (73 − 32) / 9 × 5 ≈ 22.78, formatted "22.8°C".
                                nodeStatusTemp = (((Double.Parse(nodeStatusTemp) - 32) / 9) * 5).ToString("00.0") & "°C"
                            End If
                        End If
                        ' The nearest "Value=01" report ends the scan even if it is neither
                        ' variant, leaving the temperature empty.
                        Exit For
                    End If
                Next
                ' Both parts give e.g. "23.5°C , 55%"; with neither found, nodeStatus stays "".
                If nodeStatusTemp <> "" And nodeStatusHumit <> "" Then
                    nodeStatus = nodeStatusTemp & " , " & nodeStatusHumit
                ElseIf nodeStatusTemp <> "" And nodeStatusHumit = "" Then
                    nodeStatus = nodeStatusTemp
                ElseIf nodeStatusTemp = "" And nodeStatusHumit <> "" Then
                    nodeStatus = nodeStatusHumit
                Else

                End If
            ElseIf sn = "DSB28XXX" Then
                Dim nodeStatusWat = ""
                Dim nodeStatusKwh = ""
                For j = res.Length - 1 To 0 Step -1
                    ' The empty-string guards keep only the nearest line of each meter kind, and
                    ' since the checks are ElseIf, one line fills at most one of the two values.
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("METER_REPORT, Value=21 74 ") And nodeStatusWat = "" Then
                        Dim r = Split(res(j), "Value=21 74 ")
                        ' Four bytes, big-endian, divided by 1000: "00 00 03 E8" gives 1000 / 1000
                        ' = "1".
                        nodeStatusWat = (Single.Parse(Int32.Parse(r(1).Replace(";", "").Replace(" ", "").Substring(0, 8), System.Globalization.NumberStyles.HexNumber).ToString) / 1000.0).ToString
                    ElseIf res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And res(j).Contains("METER_REPORT, Value=21 64 ") And nodeStatusKwh = "" Then
                        Dim r = Split(res(j), "Value=21 64 ")
                        nodeStatusKwh = (Single.Parse(Int32.Parse(r(1).Replace(";", "").Replace(" ", "").Substring(0, 8), System.Globalization.NumberStyles.HexNumber).ToString) / 1000.0).ToString
                    End If
                    ' The status is set only once both readings are found; if the log holds only
                    ' one kind, the method returns "" for this model.
                    If nodeStatusKwh <> "" And nodeStatusWat <> "" Then
                        nodeStatus = nodeStatusWat & "W/" & nodeStatusKwh & "KWH"
                        Exit For
                    End If
                Next
            ElseIf sn = "ZSS-1003" Then
                For j = res.Length - 1 To 0 Step -1
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) Then
                        Dim r = Split(res(j), "Value=")
                    End If
                    ' Binary switch reports, basic sets and multilevel switch reports all count;
                    ' the nearest one with a "Value=" part wins, and its value must fit one hex
                    ' byte.
                    If res(j).Contains("NodeID:" & id.PadLeft(3, "0")) And (res(j).Contains("COMMAND_CLASS_SWITCH_BINARY.SWITCH_BINARY_REPORT") Or res(j).Contains("COMMAND_CLASS_BASIC.BASIC_SET") Or res(j).Contains("COMMAND_CLASS_SWITCH_MULTILEVEL.SWITCH_MULTILEVEL_REPORT")) Then
                        Dim r = Split(res(j), "Value=")
                        If r.Length > 1 Then
                            nodeStatus = byte.Parse(r(1).Replace(";", ""), Globalization.NumberStyles.HexNumber).ToString
                            Exit For
                        End If
                    End If
                Next
            End If
            ' Reached only when every parse above succeeded.
            Return nodeStatus
        Catch ex As Exception
            ' After logging, control falls past the Try block to the end of the function without a
            ' Return, so the caller receives Nothing, not "".
            liveCenterLog.Info(ex)
        Finally
            ' Runs on both paths, so a partial status built before an exception is still logged,
            ' while an empty status is not.
            If nodeStatus <> "" Then liveCenterLog.Info(nodeStatus)
        End Try
    End Function

End Class
