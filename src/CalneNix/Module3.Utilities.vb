' Supplies general helpers: a WMI processor query, loops that delete or replace every occurrence
' of a substring, byte/text/hex conversions, a debug logger, a busy-wait delay, a six-digit-group
' checksum check with a matching key builder, and loaders that fill Schedule and AllSerialDevice
' from text files. The methods are largely independent. DecodeNew combines a processor ID with the
' VendorSN read from the registry, and it builds check digits with the same weighting that
' CheckVendorSN verifies. The file loaders rely on AllReStr and debugAP, and most catch blocks
' pass the exception to debugAP instead of rethrowing.
Imports System.Text

Partial Module Module3

    Public Function GetCPUData() As String

        ' With On Error Resume Next, a failing statement is skipped silently, so Err is inspected
        ' only once, after the WMI query.
        On Error Resume Next
        Dim objWMIService As Object
        Dim objItems As Object
        Dim objItem As Object
        Dim Str1 As String

        ' The "WinMgmts:" moniker binds late to the local WMI service, and every member access
        ' below is resolved at run time.
        objWMIService = GetObject("WinMgmts:")

        objItems = objWMIService.InstancesOf("Win32_Processor")

        ' If either the connection or the InstancesOf call raised an error, only the error text is
        ' returned.
        If Err.Number Then
            Str1 = "Error getting Win32_Processor information." & vbNewLine
        Else
            Str1 = "Number of processors incl. Co-CPUs: " & Trim(Str(objItems.Count)) & vbNewLine & vbNewLine
            ' Each WMI processor instance adds DeviceID, Name, MaxClockSpeed and ProcessorId lines
            ' to Str1.
            For Each objItem In objItems
                Str1 = Str1 & "Processor: " & objItem.DeviceID & vbNewLine
                Str1 = Str1 & "Description: " & Trim(objItem.Name) & vbNewLine
                Str1 = Str1 & "Frequency (MHz): " & objItem.MaxClockSpeed & vbNewLine
                Str1 = Str1 & "CPU-ID: " & objItem.ProcessorId & vbNewLine
                Str1 = Str1 & vbNewLine

                Str1 = objItem.ProcessorId.ToString()
            Next
            objItems = Nothing

        End If

        Return Str1
    End Function
    Public Function MyDateDiff(ByVal FunctionName As String, ByVal DateTime1 As Date, ByVal DateTime2 As Date) As String
        ' Both dates become tick-count spans, and Duration makes the difference absolute, so
        ' argument order does not matter. Milliseconds are dropped. For example, a gap of 1 day 2
        ' h 3 min 4.5 s with FunctionName "X" gives "X:1天2小時3分鐘4秒".
        Dim d1 As New TimeSpan(DateTime1.Ticks)
        Dim d2 As New TimeSpan(DateTime2.Ticks)
        Dim d3 As TimeSpan = d1.Subtract(d2).Duration()
        Return FunctionName & ":" & d3.Days.ToString & "天" & d3.Hours.ToString & "小時" & d3.Minutes.ToString & "分鐘" & d3.Seconds.ToString & "秒"
    End Function


    Sub debugAP(ByVal ex As Exception)
        ' The named logger is fetched on every call and stored in the shared liveCenterLog before
        ' logging at Debug level. The string overload below does the same.
        liveCenterLog = log4net.LogManager.GetLogger("Log4NetAssembly1")
        liveCenterLog.Debug(ex)
    End Sub

    Sub debugAP(ByVal ex As String)
        liveCenterLog = log4net.LogManager.GetLogger("Log4NetAssembly1")
        liveCenterLog.Debug(ex)
    End Sub

    ''' <summary>
    ''' An empty DT exits without assigning, so the result is Nothing rather than "". An empty DX
    ''' returns DT unchanged; without that check, the loop would never finish.
    ''' </summary>
    Function AllDelStr(ByVal DT As String, ByVal DX As String) As String
        If Len(DT) = 0 Then
            Exit Function
        End If
        If DX = "" Then
            AllDelStr = DT
            Exit Function
        End If
A0:
        ' Each pass finds the first match from the start and splices it out. For DT "12-34" and DX
        ' "-", DY is 3, so Left gives "12" and Right takes 5-3-1+1 = 2 characters, "34", which
        ' gives "12345"-style joins such as "1234".
        Dim DY As String = InStr(DT, DX)
        If DY = 0 Then GoTo A1
        DT = Left(DT, DY - 1) & Right(DT, Len(DT) - DY - Len(DX) + 1)
        GoTo A0
A1:
        AllDelStr = DT
    End Function

    ''' <summary>
    ''' Works like AllDelStr but splices DY into each hit. For example, ("12_30_00", "_", ":") gives
    ''' "12:30:00", which is how the schedule loader turns stored times back into parseable text.
    ''' Any exception is logged, and the function then returns Nothing.
    ''' </summary>
    Public Function AllReStr(ByVal DT As String, ByVal DX As String, ByVal DY As String) As String
        Try

            If Len(DT) = 0 Then
                AllReStr = DT
                Exit Function
            End If
A0:
            Dim i As Integer = InStr(DT, DX)
            If i = 0 Then GoTo A1
            DT = Left(DT, i - 1) & DY & Right(DT, Len(DT) - i - Len(DX) + 1)
            GoTo A0
A1:
            AllReStr = DT
        Catch ex As Exception
            debugAP(ex)

        End Try

    End Function

    Public Function PrevInstance() As Boolean
        Dim allproc As Process()
        Dim strProcname As String
        strProcname = VendorName
        ' The count includes the calling process when its name equals VendorName, so a result
        ' above one signals that another copy is running.
        allproc = Process.GetProcessesByName(strProcname)
        Return allproc.Length > 1

    End Function
#Region "Delay(second as single) 延時函數"
    Public Sub Delay(ByVal second As Single)
        Dim timex, AppNow As Long
        Try

            ' Dividing ticks by 10000 gives milliseconds, so the loop spins until more than
            ' "second" milliseconds have passed, pumping messages with DoEvents each time so the
            ' UI stays responsive.
            AppNow = Now.Ticks / 10000
            Do
                timex = Now.Ticks / 10000
2:
                My.Application.DoEvents()
            Loop Until (timex - AppNow > second)
        Catch ex As Exception
            debugAP(ex)
        End Try


    End Sub
#End Region

    Public Function DecodeNew(ByVal TempCPUId As String) As String
        '
        '此函數以CPU序列號為輸入，輸出格式為xxxxxx-xxxxxx-xxxxxx-xxxxxx-xxxxxx-xxxxxx

        VendorSN = EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "VendorSN", CObj("")))
        ' The registry serial must split into exactly four dash-separated groups; otherwise the
        ' fixed "wrongwrongwrong" text is returned instead of a key.
        Dim sn2() As String = Split(VendorSN, "-")
        If sn2.Length <> 4 Then Return "wrongwrongwrong"
        Dim Str1 As String '轉成16進制
        Dim Long1 As Long '轉換格式
        Dim Double1 As Double '對進制轉換
        Dim ResultStr As String '結果字符串

        Dim Str1_Key(5) As String
        Dim tempStr As String = ""

        Dim Str_Temp_CPUID As String

        '↓↓↓↓↓第一步，對序列號進行加密，調整序列號
        Dim P1 As String
        Dim P2 As String
        Try
            ' Left and Right return the whole string when it is shorter than five characters, so
            ' the key is built from up to ten hex characters: the first five and the last five.
            P1 = Left(TempCPUId, 5)
        Catch ex As Exception
            debugAP(ex)
            P1 = Left(TempCPUId, 1)
        End Try
        Try
            P2 = Right(TempCPUId, 5)
        Catch ex As Exception
            debugAP(ex)
            P2 = Right(TempCPUId, 1)
        End Try

        Str1 = P1.ToString & P2.ToString
        ' The ten characters must be valid hex, or Long.Parse throws here, uncaught.
        Long1 = Long.Parse(Str1, System.Globalization.NumberStyles.HexNumber)
        Double1 = Long1
        Dim TempCPUId1 As String = ""
        ' The value is doubled until its decimal form reaches 18 digits, and the last 18 are kept.
        ' For example, input hex "0000000001" is 1, which reaches 2^57 = 144115188075855872 (18
        ' digits); doubling a double is exact, so no rounding creeps in.
        While True
            If CULng(Double1).ToString.Length < 18 Then
                Double1 *= 2
            Else
                TempCPUId1 = Right(CULng(Double1).ToString, 18)
                Exit While
            End If
        End While
        Str_Temp_CPUID = TempCPUId1

        '=================================================================

        '↓↓↓↓↓第二步，加密前置秘碼
        Dim TempKey(35) As String
        ' Each group of six takes five digits from the 18-digit string or from the first two
        ' serial groups, followed by one computed digit. sn2(0) and sn2(1) must be at least six
        ' digits long, because Mid returns "" past the end and CInt("") throws.
        TempKey(0) = Mid(Str_Temp_CPUID, 5, 1)
        TempKey(1) = Mid(sn2(1), 2, 1)
        TempKey(2) = Mid(sn2(0), 6, 1)
        TempKey(3) = Mid(Str_Temp_CPUID, 8, 1)
        TempKey(4) = Mid(sn2(0), 4, 1)
        TempKey(5) = Right(CInt(TempKey(0)) * 3 + CInt(TempKey(2)) * 3 + CInt(TempKey(5)) * 3 + CInt(TempKey(2)) + CInt(TempKey(4)), 1)

        TempKey(6) = Mid(Str_Temp_CPUID, 1, 1)
        TempKey(7) = Mid(sn2(0), 2, 1)
        TempKey(8) = Mid(Str_Temp_CPUID, 11, 1)
        TempKey(9) = Mid(Str_Temp_CPUID, 4, 1)
        TempKey(10) = Mid(sn2(0), 1, 1)
        ' From this group on, the sixth digit is the last digit of 3×(1st+3rd+5th)+2nd+4th, the
        ' rule CheckVendorSN checks on each group.
        TempKey(11) = Right(CInt(TempKey(6)) * 3 + CInt(TempKey(8)) * 3 + CInt(TempKey(10)) * 3 + CInt(TempKey(7)) + CInt(TempKey(9)), 1)

        TempKey(12) = Mid(Str_Temp_CPUID, 15, 1)
        TempKey(13) = Mid(Str_Temp_CPUID, 2, 1)
        TempKey(14) = Mid(sn2(0), 5, 1)
        TempKey(15) = Mid(Str_Temp_CPUID, 6, 1)
        TempKey(16) = Mid(Str_Temp_CPUID, 13, 1)
        TempKey(17) = Right(CInt(TempKey(12)) * 3 + CInt(TempKey(14)) * 3 + CInt(TempKey(16)) * 3 + CInt(TempKey(13)) + CInt(TempKey(15)), 1)

        TempKey(18) = Mid(sn2(1), 4, 1)
        TempKey(19) = Mid(Str_Temp_CPUID, 18, 1)
        TempKey(20) = Mid(sn2(0), 5, 1)
        TempKey(21) = Mid(Str_Temp_CPUID, 10, 1)
        TempKey(22) = Mid(sn2(1), 6, 1)
        TempKey(23) = Right(CInt(TempKey(18)) * 3 + CInt(TempKey(20)) * 3 + CInt(TempKey(22)) * 3 + CInt(TempKey(19)) + CInt(TempKey(21)), 1)

        TempKey(24) = Mid(Str_Temp_CPUID, 17, 1)
        TempKey(25) = Mid(Str_Temp_CPUID, 14, 1)
        TempKey(26) = Mid(Str_Temp_CPUID, 9, 1)
        TempKey(27) = Mid(sn2(1), 1, 1)
        TempKey(28) = Mid(Str_Temp_CPUID, 16, 1)
        TempKey(29) = Right(CInt(TempKey(24)) * 3 + CInt(TempKey(26)) * 3 + CInt(TempKey(28)) * 3 + CInt(TempKey(25)) + CInt(TempKey(27)), 1)

        TempKey(30) = Mid(Str_Temp_CPUID, 12, 1)
        TempKey(31) = Mid(sn2(1), 5, 1)
        TempKey(32) = Mid(Str_Temp_CPUID, 7, 1)
        TempKey(33) = Mid(sn2(1), 3, 1)
        TempKey(34) = Mid(Str_Temp_CPUID, 3, 1)
        TempKey(35) = Right(CInt(TempKey(30)) * 3 + CInt(TempKey(32)) * 3 + CInt(TempKey(34)) * 3 + CInt(TempKey(31)) + CInt(TempKey(33)), 1)
        '=================================================================

        '↓↓↓↓↓第三步，將36位數字分成6段

        Dim ResultTempIntc As Integer
        ResultTempIntc = 0
        ' The 36 collected digits are joined and cut into six six-digit groups separated by
        ' dashes.
        For ResultTempIntc = 0 To 35
            tempStr = tempStr & TempKey(ResultTempIntc)
        Next
        'choose number 
        Str1_Key(0) = Mid(tempStr, 1, 6)
        Str1_Key(1) = Mid(tempStr, 7, 6)
        Str1_Key(2) = Mid(tempStr, 13, 6)
        Str1_Key(3) = Mid(tempStr, 19, 6)
        Str1_Key(4) = Mid(tempStr, 25, 6)
        Str1_Key(5) = Mid(tempStr, 31, 6)

        '=================================================================

        ResultStr = Str1_Key(0) & "-" & Str1_Key(1) & "-" & Str1_Key(2) & "-" & Str1_Key(3) & "-" & Str1_Key(4) & "-" & Str1_Key(5)
        DecodeNew = ResultStr
        Return ResultStr
    End Function
    Public Function Decode(ByVal cpusn1 As String) As String
        Dim tempstr As String = ""
        Dim P1 As String
        Dim P2 As String
        Try
            ' Takes the last five and first five characters, parses each as hex, multiplies each
            ' by 5 and adds them. For example, "0000A00001" gives 1×5 + 10×5 = 55, so the result
            ' is "55". Non-hex input leaves the result as "".
            P1 = Right(cpusn1, 5)
        Catch ex As Exception
            debugAP(ex)
            P1 = Right(cpusn1, 1)
        End Try
        Try
            P2 = Left(cpusn1, 5)
        Catch ex As Exception
            debugAP(ex)
            P2 = Left(cpusn1, 1)
        End Try

        Try
            tempstr = (Long.Parse(P1, Globalization.NumberStyles.HexNumber) * 5 + Long.Parse(P2, Globalization.NumberStyles.HexNumber) * 5).ToString
        Catch ex As Exception
            debugAP(ex)
        End Try
        Return tempstr
    End Function

#Region "byte 數組類型轉換"
    Public Function StrToByteArray(ByVal str As String) As Byte()
        ' UTF-8 encoding and decoding, so StrToByteArray and ByteArrayToStr round-trip any string.
        Dim encoding As New System.Text.UTF8Encoding()
        Return encoding.GetBytes(str)
    End Function
    Public Function ByteArrayToStr(ByVal bt As Byte()) As String
        Dim encoding As New System.Text.UTF8Encoding()
        Return encoding.GetString(bt)
    End Function

    '' 將接收到的資料位元組陣列轉換為十六進位制的字元串
    Public Function ByteArrayToHexStr(ByVal comByte() As Byte) As String
        '' 建立 StringBuilder物件 (可以理解為一個容器)，並指定大小為接收到的資料長度的兩倍
        Dim builder As New StringBuilder(comByte.Length * 2)

        '' 遍歷所有接收到的資料
        For Each data As Byte In comByte
            ' Convert.ToString with base 16 gives lowercase digits without padding, so PadLeft
            ' makes every byte two characters; the PadRight has no effect once the length is two.
            ' For example, {&H0A, &HFF} becomes "0AFF" after ToUpper.
            builder.Append(Convert.ToString(data, &H10).PadLeft(2, "0"c).PadRight(2, " "c))
            '' 將每個  byte 放到容器內，並轉換為十六進位制的格式
        Next
        '' 執行到這裡，轉換完成,並返回值為字串型別，轉化為大寫字元串 ，顯示到前端
        Return builder.ToString().ToUpper()
    End Function

    '' 將接收到的資料位元組陣列轉換為十六進位制的字元串
    '' 適應心電波形的 顯示用函式
    Public Function ByteArrayToHexStrWithSpace(ByVal comByte() As Byte) As String
        '' 建立 StringBuilder物件 (可以理解為一個容器)，並指定大小為接收到的資料長度的兩倍
        Dim builder As New StringBuilder(comByte.Length * 2)

        Dim index As Integer = 0
        ''     '' 遍歷所有接收到的資料
        For Each data As Byte In comByte
            ' A space is put before every byte except the first, so {&H0A, &HFF} gives "0A FF"
            ' with no trailing space.
            If index = 0 Then
                builder.Append(Convert.ToString(data, &H10).PadLeft(2, "0"c).PadRight(2, " "c))
            Else
                builder.Append(" " & Convert.ToString(data, &H10).PadLeft(2, "0"c).PadRight(2, " "c))
                '' 將每個  byte 放到容器內，並轉換為十六進位制的格式
            End If
            index += 1
        Next
        '' 執行到這裡，轉換完成,並返回值為字串型別，轉化為大寫字元串 ，顯示到前端
        Return builder.ToString().ToUpper()
    End Function
    Public Function ASCIIByteArrayToStr(ByVal bt As Byte()) As String
        ' ASCII decoding turns bytes above 127 into '?'.
        Dim encoding As New System.Text.ASCIIEncoding()
        Return encoding.GetString(bt)
    End Function
    Public Function UnicodeByteArrayToStr(ByVal bt As Byte()) As String
        ' UnicodeEncoding reads the bytes as UTF-16 little-endian, two bytes per character.
        Dim encoding As New System.Text.UnicodeEncoding()
        Return encoding.GetString(bt)
    End Function
#End Region



    Public Function StrToHex(ByVal str As String) As String
        Dim arrBytes As Byte()
        ' Encoding.Default depends on the platform, so the same string can give different bytes on
        ' different machines. Each byte is written as its high nibble then its low nibble, so "A"
        ' (0x41) becomes "41".
        arrBytes = System.Text.Encoding.Default.GetBytes(str)
        Dim strHex As String = ""
        For i As Integer = 0 To arrBytes.Length - 1
            strHex += String.Format("{0:X}{1:X}", arrBytes(i) \ &H10, arrBytes(i) Mod &H10)
        Next
        Return strHex
    End Function
    Public Function CheckVendorSN(ByVal VendorSN1 As String) As Boolean
        CheckVendorSN = False
        If VendorSN1.Trim = "000000-000000-000000-000000" Or VendorSN1.Trim = "" Then
            CheckVendorSN = False
            CheckVendorSN = False
            Exit Function
        End If
        Dim tempStr1 As String = ""
        ' Once the dashes are removed, exactly 24 characters must remain: four six-digit groups.
        tempStr1 = AllDelStr(VendorSN1, "-")
        If tempStr1.Length <> 24 Then
            CheckVendorSN = False
            Exit Function
        End If
        Dim tempStr2(23) As String
        Dim tempint As Integer
        For tempint = 0 To 23
            tempStr2(tempint) = Mid(tempStr1, tempint + 1, 1)
        Next
        Try
            ' The string-to-number comparisons make VB convert each character. A non-digit throws
            ' and lands in the catch, which rejects the serial.
            If tempStr2(5) = 0 And tempStr2(11) = 0 And tempStr2(17) = 0 And _
                tempStr2(23) = 0 Then
                CheckVendorSN = False
                Exit Function
            End If
            ' Check-digit rule, checked for each of the four groups. For example, for the digits
            ' 1,2,3,4,5: 3×(1+3+5)+2+4 = 33, so the sixth digit must be 3, and "123453" passes.
            If tempStr2(5) <> Right(CInt(tempStr2(0)) * 3 + CInt(tempStr2(2)) * 3 + _
                CInt(tempStr2(4)) * 3 + CInt(tempStr2(1)) + CInt(tempStr2(3)), 1) Then
                CheckVendorSN = False
                Exit Function
            End If
            If tempStr2(11) <> Right(CInt(tempStr2(6)) * 3 + CInt(tempStr2(8)) * 3 + _
                CInt(tempStr2(10)) * 3 + CInt(tempStr2(7)) + CInt(tempStr2(9)), 1) Then
                CheckVendorSN = False
                Exit Function
            End If
            If tempStr2(17) <> Right(CInt(tempStr2(12)) * 3 + CInt(tempStr2(14)) * 3 + _
                CInt(tempStr2(16)) * 3 + CInt(tempStr2(13)) + CInt(tempStr2(15)), 1) Then
                CheckVendorSN = False
                Exit Function
            End If
            If tempStr2(23) <> Right(CInt(tempStr2(18)) * 3 + CInt(tempStr2(20)) * 3 + _
                CInt(tempStr2(22)) * 3 + CInt(tempStr2(19)) + CInt(tempStr2(21)), 1) Then
                CheckVendorSN = False
                Exit Function
            End If
        Catch ex As Exception
            debugAP(ex)
            CheckVendorSN = False
            Exit Function
        End Try
        CheckVendorSN = True
    End Function

    Function MyHotKey(ByVal vKeyCode) As Boolean

        Dim keyState As Integer

        ' 獲取按鍵狀態(這里沒有判斷是否讀取成功)
        keyState = GetAsyncKeyState(vKeyCode)

        ' 如果最高位被設置則該鍵目前被按下
        MyHotKey = (keyState < 0)
    End Function

    Public Sub ReadSchTAB2Schedule()
        Dim ii As UInteger = 0
        Dim kk As UInteger = 0
        ' Schedule always keeps at least one slot, so a missing or empty file leaves one default
        ' entry.
        ReDim Schedule(0)
        If System.IO.File.Exists(SchPath) Then
            sSchTAB = System.IO.File.ReadAllLines(SchPath, System.Text.Encoding.UTF8)
            For i As Integer = 0 To sSchTAB.Length - 1
                Try
                    ' Fields are colon-separated, and at least five are needed. Because ":" is
                    ' taken as the field separator, times are stored with "_" and converted back
                    ' by AllReStr.
                    Dim tempStr1() As String = Split(sSchTAB(i), ":")
                    If tempStr1.Length >= 5 Then
                        If tempStr1(0).Trim <> "" Then
                            ' The slot is created before parsing. If parsing throws, ii is not
                            ' advanced, the slot is left blank and inactive, and the next valid
                            ' line overwrites it.
                            ReDim Preserve Schedule(ii)
                            Schedule(ii) = New sScheduleConetnt
                            Try
                                Schedule(ii).IsActive = Boolean.Parse(Trim(tempStr1(0)))
                            Catch ex As Exception
                                debugAP(ex)
                                Schedule(ii).IsActive = False
                            End Try
                            Schedule(ii).SchType = Trim(tempStr1(1))
                            Schedule(ii).SchSubType = Trim(tempStr1(2))
                            ' An "every hour" time holds only minutes and seconds, so "00_" is put
                            ' in front. For example, "15_00" becomes "00:15:00".
                            If tempStr1(1).Trim = "every hour" Then
                                Schedule(ii).SchTime = DateTime.Parse(AllReStr("00_" + tempStr1(3).Trim, "_", ":"))
                            Else
                                Schedule(ii).SchTime = DateTime.Parse(AllReStr(tempStr1(3).Trim, "_", ":"))
                            End If
                            ' All three button fields are set from the same fifth field.
                            Schedule(ii).LButton = Trim(tempStr1(4))
                            Schedule(ii).RButton = Trim(tempStr1(4))
                            Schedule(ii).StaticRButton = Trim(tempStr1(4))
                            ii += 1
                        End If
                    End If
                Catch ex As Exception
                    debugAP(ex)
                    ' After a parse failure, the slot at ii is reset to a fresh default, and the
                    ' next valid line reuses it.
                    Schedule(ii) = New sScheduleConetnt
                End Try
            Next
        Else
            ' A missing schedule file is created empty, so the next load finds it.
            System.IO.File.AppendAllText(SchPath, "", System.Text.Encoding.UTF8)
        End If


    End Sub
    Public Sub ReadSerialDevice()
        Dim ii As UInteger = 0
        Dim kk As UInteger = 0

        ' The list is cleared first, so each call reloads it from the file rather than adding to
        ' it.
        AllSerialDevice.Clear()
        If System.IO.File.Exists(SerialDevicePath) Then
            Dim sSerialDevice() As String = System.IO.File.ReadAllLines(SerialDevicePath, System.Text.Encoding.UTF8)
            For i As Integer = 0 To sSerialDevice.Length - 1
                Try
                    ' Comma-separated fields: name, then fields 2 through 7 as read below; field 1
                    ' is not read. A line with fewer than eight fields or a non-numeric baud rate
                    ' throws, and that line is skipped after logging.
                    Dim s() As String = Split(sSerialDevice(i), ",")
                    Dim tempSerialDevice As New SerialDevice
                    tempSerialDevice.Name = s(0)
                    Try
                        ' Both enum types are parsed from the third field, and whichever enum does
                        ' not contain that name falls back to None.
                        tempSerialDevice.SerialDeviceControlType = [Enum].Parse(GetType(SerialDeviceControlType), s(2))
                    Catch ex As Exception
                        tempSerialDevice.SerialDeviceControlType = SerialDeviceControlType.None
                    End Try
                    Try
                        tempSerialDevice.SerialDeviceSensorType = [Enum].Parse(GetType(SerialDeviceSensorType), s(2))
                    Catch ex As Exception
                        tempSerialDevice.SerialDeviceSensorType = SerialDeviceSensorType.None
                    End Try
                    tempSerialDevice.PortName = s(3)
                    tempSerialDevice.Baudrate = Integer.Parse(s(4))
                    tempSerialDevice.Description = s(5)
                    tempSerialDevice.NodeID = s(6)
                    tempSerialDevice.Guid = s(7)
                    AllSerialDevice.Add(tempSerialDevice)
                Catch ex As Exception
                    debugAP(ex)
                End Try
            Next
        End If

    End Sub


End Module
