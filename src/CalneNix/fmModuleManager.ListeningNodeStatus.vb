' Works out a Z-Wave node's current state for the module manager form by reading the controller's
' log text, not by querying the device. Both functions split the log form's text box into lines
' and walk them from the end backwards, so the newest matching line wins. A node is matched by the
' marker "NodeID:" plus its id padded to three digits. The model string sn picks which
' command-class lines are read and how their value bytes are laid out. Hex bytes from the log come
' back as decimal strings, joined with "/" for multi-channel models.
Imports System.Data.OleDb
Imports QRCoder
Imports System.Globalization
Imports CalneNix.ZwaveAdapter
Imports BraraNix.C4IL
Imports BraraNix.ZWave
Imports BraraNix.ZWave.DeviceDB
Imports BraraNix.ZWave.EventsDB
Imports Zensys.PCController.Controllers
Imports Zensys.ZWave.Library.Definitions


Partial Public Class fmModuleManager
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns the last logged state of node id as text. For single-value models it is an empty
    ''' string when the controller is missing, sn is not one of the listed models, or no matching
    ''' log line exists. The log is reread on every call, so the answer reflects only what the text
    ''' box holds at that moment.
    ''' </summary>
    Function GetListeningNodeStatus(ByVal id As String, ByVal sn As String, ByVal manufacturer As Manufactuarers,
                                    ByVal Zwave As Zensys.PCController.Controllers.ControllerManager) As String


        If IsNothing(Zwave) Then
            Return ""
        End If
        Dim status As String = ""
        ' Each call splits the whole text box on CRLF, so the work grows with the log length.
        ' Index Length - 1 is the newest line, which is why every loop counts down.
        Dim log() As String = Split(Zwave.LogForm.txtLog.Text, vbCrLf) ' last = newst

        ' Models in this group report one level byte. The lookups run in priority order: the
        ' newest BASIC_REPORT, then the newest BASIC_SET only if no report gave a value, then the
        ' newest SWITCH_BINARY_REPORT. An older report therefore beats a newer set.
        If (sn = "ZE-AD12610" Or sn = "DIMMER" Or sn = "ZE-AN12810" Or sn = "ZE-AN14820" Or sn = "ZE-AN1101" Or sn = "ZE-AN1450" Or
            sn = "ZE-HAN010" Or sn = "ZE-HAN020" Or sn = "ZE-AD1310" Or sn = "ZL-7201" Or sn = "ZL-7434" Or sn = "AN-1790" Or
            sn = "ZD-7101" Or sn = "ZD-7433" Or sn = "Z-LED101" Or sn = "AD-1460" Or sn = "ZM-4111" Or sn = "ZST-1001" Or sn = "ZSS-1003") Then   'basic_set/basic_report
            '遍歷Log內容
            For i = log.Length - 1 To 0 Step -1
                ' PadLeft makes the id three digits, so "7" becomes "007" to match "NodeID:007" in
                ' the log. An id of three or more characters is left unchanged.
                If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And log(i).Contains("BASIC_REPORT")) Then
                    Dim splits() As String = Split(log(i), "Value=")

                    ' For these two models the matched line is echoed to the console. This has no
                    ' effect on the result.
                    If (sn = "ZSS-1003") Then
                        Console.WriteLine("fmModuleManager.vb:" & log(i))
                    End If
                    If (sn = "ZST-1001") Then
                        Console.WriteLine("fmModuleManager.vb:" & log(i))
                    End If

                    ' The text after "Value=" is read as one hex byte, e.g. "FF;" becomes "255"
                    ' and "63;" becomes "99". A value of more than two hex digits overflows
                    ' Byte.Parse and throws, and this function has no error handler. A line
                    ' without "Value=" is skipped.
                    If (splits.Length > 1) Then
                        status = Byte.Parse(splits(1).Replace(";", ""), System.Globalization.NumberStyles.HexNumber).ToString()
                        Exit For
                    End If
                End If
            Next

            '如果basic_report是空的 則抓 basic_set 的值
            If (status = "") Then
                ' Runs only when the BASIC_REPORT pass found nothing for the node. Like that pass,
                ' it stops at the newest match.
                For i = log.Length - 1 To 0 Step -1
                    If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And log(i).Contains("BASIC_SET")) Then
                        If (sn = "ZSS-1003") Then
                            Console.WriteLine("fmModuleManager.vb:" & log(i))
                        End If
                        Dim splits() As String = Split(log(i), "Value=")

                        status = Byte.Parse(splits(1).Replace(";", ""), System.Globalization.NumberStyles.HexNumber).ToString()
                        Exit For
                    End If
                Next

            End If

            '如果basic report 與 set 都是空的  
            '讀取BINARY_REPORT
            If (status = "") Then
                For i = log.Length - 1 To 0 Step -1
                    ' The full command-class name is matched here, so BASIC lines are not picked
                    ' up again by this third pass.
                    If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And log(i).Contains("COMMAND_CLASS_SWITCH_BINARY.SWITCH_BINARY_REPORT")) Then
                        Dim splits() As String = Split(log(i), "Value=")

                        If (splits.Length > 1) Then
                            status = Byte.Parse(splits(1).Replace(";", ""), System.Globalization.NumberStyles.HexNumber).ToString()
                            Exit For
                        End If

                    End If
                Next
            End If

        ElseIf (sn = "ZL-7435" Or sn = "AN-1960") Then
            ' Two-channel models: each MULTI_CHANNEL_CMD_ENCAP line names its channel in the first
            ' value byte and carries the state in its last token. The loop never exits early, so
            ' it scans the whole log. Each channel keeps the newest value found, because a filled
            ' status1 or status2 is never overwritten.
            Dim status1 As String = ""
            Dim status2 As String = ""
            For i = log.Length - 1 To 0 Step -1
                ' For a line ending in "Value=02 25 03 FF", splits(1) starts with "02 ". The last
                ' token "FF" is parsed, so status2 becomes "255" if it is still empty.
                If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And log(i).Contains("MULTI_CHANNEL_CMD_ENCAP")) Then
                    Dim splits() As String = Split(log(i), "Value=")
                    Dim splits2() As String = Split(splits(1), " ")
                    If (splits(1).StartsWith("01 ") And status1 = "") Then
                        status1 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    ElseIf (splits(1).StartsWith("02 ") And status2 = "") Then
                        status2 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    End If
                End If
                ' Lines marked "Completed: " plus the padded id are split on "Value=00 ". This
                ' puts the channel byte that follows the leading 00 at the start of splits(1), the
                ' same layout the NodeID branch checks.
                If (log(i).Contains("Completed: " & id.PadLeft(3, "0")) And log(i).Contains("MULTI_CHANNEL_CMD_ENCAP")) Then
                    Dim splits() As String = Split(log(i), "Value=00 ")
                    Dim splits2() As String = Split(splits(1), " ")
                    If (splits(1).StartsWith("01 ") And status1 = "") Then
                        status1 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    ElseIf (splits(1).StartsWith("02 ") And status2 = "") Then
                        status2 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    End If
                End If
            Next
            ' A channel with no line stays empty. For example, only channel 2 seen at 255 gives
            ' "/255", and no lines at all give "/".
            status = status1 & "/" & status2
        ElseIf (sn = "ZST-100x") Then
            ' Same scheme as the two-channel branch, with a third channel prefix "03 ". The result
            ' has three fields, for example "255/0/" when channel 3 never appears.
            Dim status1 As String = ""
            Dim status2 As String = ""
            Dim status3 As String = ""
            For i = log.Length - 1 To 0 Step -1
                If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And log(i).Contains("MULTI_CHANNEL_CMD_ENCAP")) Then
                    Dim splits() As String = Split(log(i), "Value=")
                    Dim splits2() As String = Split(splits(1), " ")
                    If (splits(1).StartsWith("01 ") And status1 = "") Then
                        status1 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    ElseIf (splits(1).StartsWith("02 ") And status2 = "") Then
                        status2 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    ElseIf (splits(1).StartsWith("03 ") And status3 = "") Then
                        status3 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    End If
                End If
                If (log(i).Contains("Completed: " & id.PadLeft(3, "0")) And log(i).Contains("MULTI_CHANNEL_CMD_ENCAP")) Then
                    Dim splits() As String = Split(log(i), "Value=00 ")
                    Dim splits2() As String = Split(splits(1), " ")
                    If (splits(1).StartsWith("01 ") And status1 = "") Then
                        status1 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    ElseIf (splits(1).StartsWith("02 ") And status2 = "") Then
                        status2 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    ElseIf (splits(1).StartsWith("03 ") And status3 = "") Then
                        status3 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    End If
                End If
            Next
            status = status1 & "/" & status2 & "/" & status3

        ElseIf (sn = "TD-1200Z1" Or sn = "ZM-7261D" Or sn = "ZM-7261") Then 'meter report
            ' Only METER_REPORT lines whose value starts with "21 44 " are used. That prefix is
            ' split off, so splits(1) begins with the reading bytes.
            For i = log.Length - 1 To 0 Step -1
                If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And log(i).Contains("METER_REPORT, Value=21 44 ")) Then
                    Dim splits() As String = Split(log(i), "METER_REPORT, Value=21 44 ")
                    Dim splits2() As String = Split(splits(1).Replace(";", ""), " ")
                    ' The line must hold more than two tokens after the prefix before the reading
                    ' is taken. A shorter line is passed over and the search moves on to older
                    ' lines.
                    If (splits2.Length > 2) Then
                        ' The four bytes after the prefix are one big-endian Int32 in hundredths
                        ' (precision 2), e.g. "00 01 0C 36" gives 68662, shown as "686.62 KWH".
                        status = (Single.Parse(Int32.Parse(splits(1).Replace(";", "").Replace(" ", "").Substring(0, 8), System.Globalization.NumberStyles.HexNumber).ToString()) / 100.0).ToString() + " KWH"
                        Exit For
                    End If

                End If
            Next
        ElseIf (sn = "ZE-HAC010") Then 'sensor & basic set
            ' This model accepts BASIC_SET or BASIC_REPORT, whichever is newest. The first group,
            ' by contrast, prefers any report over a set.
            For i = log.Length - 1 To 0 Step -1
                If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And (log(i).Contains("BASIC_SET") Or log(i).Contains("BASIC_REPORT"))) Then
                    Dim splits() As String = Split(log(i), "Value=")
                    If (splits.Length > 1) Then
                        status = Byte.Parse(splits(1).Replace(";", ""), System.Globalization.NumberStyles.HexNumber).ToString()
                        Exit For
                    End If
                End If

            Next
        ElseIf (sn = "DSC06106") Then
            ' This and the following single-model branches read only the newest BASIC_REPORT
            ' value, with no fallback to other command classes.
            For i = log.Length - 1 To 0 Step -1
                If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And log(i).Contains("BASIC_REPORT")) Then
                    Dim splits() As String = Split(log(i), "Value=")
                    If (splits.Length > 1) Then
                        status = Byte.Parse(splits(1).Replace(";", ""), System.Globalization.NumberStyles.HexNumber).ToString()
                        Exit For
                    End If
                End If

            Next
        ElseIf (sn = "DSC08101") Then
            For i = log.Length - 1 To 0 Step -1
                If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And log(i).Contains("BASIC_REPORT")) Then
                    Dim splits() As String = Split(log(i), "Value=")
                    If (splits.Length > 1) Then
                        status = Byte.Parse(splits(1).Replace(";", ""), System.Globalization.NumberStyles.HexNumber).ToString()
                        Exit For
                    End If
                End If

            Next
        ElseIf (sn = "SWITCH" Or sn = "ADAPTER") Then
            For i = log.Length - 1 To 0 Step -1
                If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And log(i).Contains("BASIC_REPORT")) Then
                    Dim splits() As String = Split(log(i), "Value=")
                    If (splits.Length > 1) Then
                        status = Byte.Parse(splits(1).Replace(";", ""), System.Globalization.NumberStyles.HexNumber).ToString()
                        Exit For
                    End If
                End If
            Next
            Debug.Print("")
        ElseIf (sn = "TD1000Z1" Or sn = "TD1010Z1") Then
            For i = log.Length - 1 To 0 Step -1
                If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And log(i).Contains("BASIC_REPORT")) Then
                    Dim splits() As String = Split(log(i), "Value=")
                    If (splits.Length > 1) Then
                        status = Byte.Parse(splits(1).Replace(";", ""), System.Globalization.NumberStyles.HexNumber).ToString()
                        Exit For
                    End If
                End If

            Next
        ElseIf (sn = "DSB28XXX") Then
            ' The two METER_REPORT variants are told apart by their second byte: 74 fills voltage
            ' and 64 fills power. Each comes from its newest line, is read as four big-endian
            ' bytes and is divided by 1000. For example, 00 00 0E 4C gives 3660, so voltage is
            ' "3.66"; with power bytes 00 00 27 10 (10000) the result is "3.66W/10KWH". The
            ' decimal separator follows the current culture.
            Dim power As String = ""
            Dim voltage As String = ""

            For i = log.Length - 1 To 0 Step -1
                If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And log(i).Contains("METER_REPORT, Value=21 74 ") And voltage = "") Then
                    Dim splits() As String = Split(log(i), "Value=21 74 ")
                    ' Substring(0, 8) takes the first four bytes after the prefix and ignores the
                    ' rest of the padded line.
                    voltage = (Single.Parse(Int32.Parse(splits(1).Replace(";", "").Replace(" ", "").Substring(0, 8), System.Globalization.NumberStyles.HexNumber).ToString()) / 1000.0).ToString()
                ElseIf (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And log(i).Contains("METER_REPORT, Value=21 64 ") And power = "") Then
                    Dim splits() As String = Split(log(i), "Value=21 64 ")
                    power = (Single.Parse(Int32.Parse(splits(1).Replace(";", "").Replace(" ", "").Substring(0, 8), System.Globalization.NumberStyles.HexNumber).ToString()) / 1000.0).ToString()
                End If
                ' The loop exits only once both values are found. If either is missing, status
                ' stays empty, so a device with only one kind of line shows nothing.
                If (power <> "" And voltage <> "") Then
                    status = voltage & "W/" & power & "KWH"
                    Exit For
                End If
            Next
            '            08-10-2020 14:50:57.647  Info CNTRL   [159]: RECV:  NodeID:088 METER_REPORT, Value=21 64 0C 36 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00
            'METER_REPORT, Value=21 74 00 00 0E 4C 04 2A 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00
        End If

        If (status <> "") Then

        End If

        Return status

    End Function

    ''' <summary>
    ''' Gives the state of node id using the same newest-first log search as GetListeningNodeStatus,
    ''' but over fewer model rules. Two- and three-channel models give slash-joined values, and
    ''' every other model takes the newest single-byte report.
    ''' </summary>
    Public Function GetNodeButtonStatus(ByVal id As String, ByVal sn As String, ByVal manufacturer As Manufactuarers,
                                   ByVal Zwave As Zensys.PCController.Controllers.ControllerManager) As String

        ' With On Error Resume Next, an exception such as Byte.Parse rejecting a value is not
        ' passed to the caller. Execution resumes at the statement after the one that failed.
        On Error Resume Next
        If IsNothing(Zwave) Then
            Return ""
        End If
        Dim status As String
        Dim log() As String = Split(Zwave.LogForm.txtLog.Text, vbCrLf) ' last = newst

        If (sn = "ZL-7435" Or sn = "AN-1960") Then
            ' Same two-channel rules and result format as the matching branch of
            ' GetListeningNodeStatus, including the "Completed: " lines and the "/" join.
            Dim status1 As String = ""
            Dim status2 As String = ""
            For i = log.Length - 1 To 0 Step -1
                If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And log(i).Contains("MULTI_CHANNEL_CMD_ENCAP")) Then
                    Dim splits() As String = Split(log(i), "Value=")
                    Dim splits2() As String = Split(splits(1), " ")
                    If (splits(1).StartsWith("01 ") And status1 = "") Then
                        status1 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    ElseIf (splits(1).StartsWith("02 ") And status2 = "") Then
                        status2 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    End If
                End If
                If (log(i).Contains("Completed: " & id.PadLeft(3, "0")) And log(i).Contains("MULTI_CHANNEL_CMD_ENCAP")) Then
                    Dim splits() As String = Split(log(i), "Value=00 ")
                    Dim splits2() As String = Split(splits(1), " ")
                    If (splits(1).StartsWith("01 ") And status1 = "") Then
                        status1 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    ElseIf (splits(1).StartsWith("02 ") And status2 = "") Then
                        status2 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    End If
                End If
            Next
            status = status1 & "/" & status2
        ElseIf (sn = "ZST-100x") Then
            ' Same three-channel rules as in GetListeningNodeStatus; a channel never seen leaves
            ' its field empty.
            Dim status1 As String = ""
            Dim status2 As String = ""
            Dim status3 As String = ""
            For i = log.Length - 1 To 0 Step -1
                If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And log(i).Contains("MULTI_CHANNEL_CMD_ENCAP")) Then
                    Dim splits() As String = Split(log(i), "Value=")
                    Dim splits2() As String = Split(splits(1), " ")
                    If (splits(1).StartsWith("01 ") And status1 = "") Then
                        status1 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    ElseIf (splits(1).StartsWith("02 ") And status2 = "") Then
                        status2 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    ElseIf (splits(1).StartsWith("03 ") And status3 = "") Then
                        status3 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    End If
                End If
                If (log(i).Contains("Completed: " & id.PadLeft(3, "0")) And log(i).Contains("MULTI_CHANNEL_CMD_ENCAP")) Then
                    Dim splits() As String = Split(log(i), "Value=00 ")
                    Dim splits2() As String = Split(splits(1), " ")
                    If (splits(1).StartsWith("01 ") And status1 = "") Then
                        status1 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    ElseIf (splits(1).StartsWith("02 ") And status2 = "") Then
                        status2 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    ElseIf (splits(1).StartsWith("03 ") And status3 = "") Then
                        status3 = Byte.Parse(splits2(splits2.Length - 1), System.Globalization.NumberStyles.HexNumber).ToString()
                    End If
                End If
            Next
            status = status1 & "/" & status2 & "/" & status3

        Else
            ' ZSS-1003 takes BASIC_SET where other models take BASIC_REPORT. Binary-switch and
            ' multilevel-switch reports count for both, and the newest line of any of the three
            ' kinds wins.
            If (sn = "ZSS-1003") Then

                For i = log.Length - 1 To 0 Step -1
                    If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And (log(i).Contains("COMMAND_CLASS_SWITCH_BINARY.SWITCH_BINARY_REPORT") Or log(i).Contains("COMMAND_CLASS_BASIC.BASIC_SET") Or log(i).Contains("COMMAND_CLASS_SWITCH_MULTILEVEL.SWITCH_MULTILEVEL_REPORT"))) Then
                        Dim splits() As String = Split(log(i), "Value=")
                        If (splits.Length > 1) Then
                            status = Byte.Parse(splits(1).Replace(";", ""), System.Globalization.NumberStyles.HexNumber).ToString()
                            ' Returns from inside the loop at the newest line that holds a value,
                            ' so the final Return is reached only when no line matched.
                            Return status
                        End If
                    End If
                Next
            Else
                '遍歷Log內容
                For i = log.Length - 1 To 0 Step -1
                    ' Any of the three report kinds qualifies, so a newer binary report replaces
                    ' an older multilevel level. For example, a multilevel "Value=63;" followed by
                    ' a newer binary "Value=00;" yields "0".
                    If (log(i).Contains("NodeID:" & id.PadLeft(3, "0")) And (log(i).Contains("COMMAND_CLASS_SWITCH_BINARY.SWITCH_BINARY_REPORT") Or log(i).Contains("COMMAND_CLASS_BASIC.BASIC_REPORT") Or log(i).Contains("COMMAND_CLASS_SWITCH_MULTILEVEL.SWITCH_MULTILEVEL_REPORT"))) Then
                        Dim splits() As String = Split(log(i), "Value=")
                        If (splits.Length > 1) Then
                            status = Byte.Parse(splits(1).Replace(";", ""), System.Globalization.NumberStyles.HexNumber).ToString()
                            Return status
                        End If
                    End If
                Next
            End If

        End If

        ' In the single-value paths, status has never been assigned when this is reached, so the
        ' function returns Nothing rather than an empty string.
        Return status

    End Function

End Class
