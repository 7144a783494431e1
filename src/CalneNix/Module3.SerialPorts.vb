' Loads per-entry trigger and send-signal settings from a comma-separated file into the shared
' SubClass1Content array, then opens the serial ports those entries need and hooks their receive
' events. ReadZTrigger2SubClass first resets the trigger fields of every non-null entry, so
' entries with no matching row keep the defaults. InitAllComport reads those same
' TriggerSendSignal fields, so the file has to be read first for its settings to take effect.
' InitAllComport then rebuilds ComTriggerDic and HCSerialPorts from scratch, opening at most one
' SerialPortStream per port name. ComportDataReceived passes every receive event on to
' HandleComPortRecData.
#Region "Imports"

Imports MaterialSkin
Imports Newtonsoft.Json
Imports System.IO
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Win32


#End Region

Partial Module Module3

    ''' <summary>
    ''' Fills the ZTrigger and TriggerSendSignal fields of SubClass1Content from the file at Path,
    ''' matching rows to entries by SN.
    ''' </summary>
    Public Sub ReadZTrigger2SubClass(Path As String)


        ' Any runtime error, such as a row too short for an index read below or an unparsable
        ' value, skips only the failing statement, and the fields assigned before it stay set.
        On Error Resume Next
        If IsNothing(SubClass1Content) = True Then
            Return
        End If


        For i As Integer = 0 To SubClass1Content.Length - 1
            If IsNothing(SubClass1Content(i)) = False Then
                SubClass1Content(i).ZTriggerEnable = ""
                SubClass1Content(i).ZTriggerDeviceID(0) = ""
                SubClass1Content(i).ZTriggerValue(0) = ""
                SubClass1Content(i).ZTriggerPreviosStatusTicks(0) = 0
                SubClass1Content(i).ZTriggerPreviosStatus(0) = ""
                SubClass1Content(i).ZTriggerNextTime = GetTickCount()


                SubClass1Content(i).TriggerSendSignalComPort = "COM1"
                SubClass1Content(i).TriggerSendSignalIsHex = False
                SubClass1Content(i).TriggerSendSignalEnable = False
                SubClass1Content(i).TriggerSendSignalBaudrate = ""

                ' Four command slots, 0 to 3, matching the four cmd/desc/period column groups of
                ' the long row layout.
                For k As Integer = 0 To 4 - 1
                    SubClass1Content(i).TriggerSendSignalCmd(k) = ""
                    SubClass1Content(i).TriggerSendSignalCmdDesc(k) = ""
                    SubClass1Content(i).TriggerSendSignalNextTriggerPeriod(k) = 0
                Next
            End If
        Next

        If System.IO.File.Exists(Path) = True Then
            ' Example: the 11-field row "S,5,d,x,x,v,1,x,COM3,c,E" matches SN 5; field 10 is the
            ' end marker, so the baud rate becomes 9600 and TriggerSendSignalEnable stays False
            ' from the reset.
            Dim ValueContent() As String = System.IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)
            For i As Integer = 0 To ValueContent.Length - 1
                Dim SubClassItem() As String = Split(ValueContent(i), ",", -1, CompareMethod.Binary)
                ' A row is used only when its first field is "S" and its last is "E"; every other
                ' line is ignored.
                If Microsoft.VisualBasic.Trim(SubClassItem(0)).ToUpper = "S" And Microsoft.VisualBasic.Trim(SubClassItem(SubClassItem.Length - 1)).ToUpper() = "E" Then
                    For k As Integer = 0 To SubClass1Content.Length - 1

                        If SubClassItem(1) = SubClass1Content(k).SN And SubClass1Content(k).SN = 33 Then
                            SubClass1Content(k).ZTriggerDeviceID(0) = SubClassItem(2)
                        End If
                        ' The SN column is compared with the entry's SN, and Exit For stops at the
                        ' first matching entry. When two rows share an SN, the later row
                        ' overwrites the fields both set.
                        If SubClassItem(1) = SubClass1Content(k).SN Then

                            SubClass1Content(k).ZTriggerDeviceID(0) = SubClassItem(2)
                            SubClass1Content(k).ZTriggerValue(0) = SubClassItem(5)
                            SubClass1Content(k).ZTriggerEnable = SubClassItem(6)
                            SubClass1Content(k).ZTriggerNextTime = GetTickCount()
                            SubClass1Content(k).ZTriggerPreviosStatus(0) = "-1"

                            SubClass1Content(k).TriggerSendSignalComPort = SubClassItem(8)
                            SubClass1Content(k).TriggerSendSignalCmd(0) = SubClassItem(9)

                            ' An "E" in field 10 means the row ends there, so the baud rate falls
                            ' back to "9600".
                            If Trim(SubClassItem(10)).ToUpper = "E" Then
                                SubClass1Content(k).TriggerSendSignalBaudrate = "9600"
                            Else
                                SubClass1Content(k).TriggerSendSignalBaudrate = SubClassItem(10)
                            End If


                            ' Long layout: it is applied only when field 27 is the end marker,
                            ' which means a 28-field row. Its command groups at 14-16, 17-19,
                            ' 20-22 and 23-25 replace the command taken from field 9, field 26 is
                            ' the hex flag and field 12 the enable flag.
                            If SubClassItem.Length > 16 Then
                                If Trim(SubClassItem(27)).ToUpper = "E" Then
                                    SubClass1Content(k).TriggerSendSignalCmd(0) = SubClassItem(14)
                                    SubClass1Content(k).TriggerSendSignalCmdDesc(0) = SubClassItem(15)
                                    SubClass1Content(k).TriggerSendSignalNextTriggerPeriod(0) = SubClassItem(16)

                                    SubClass1Content(k).TriggerSendSignalCmd(1) = SubClassItem(17)
                                    SubClass1Content(k).TriggerSendSignalCmdDesc(1) = SubClassItem(18)
                                    SubClass1Content(k).TriggerSendSignalNextTriggerPeriod(1) = SubClassItem(19)

                                    SubClass1Content(k).TriggerSendSignalCmd(2) = SubClassItem(20)
                                    SubClass1Content(k).TriggerSendSignalCmdDesc(2) = SubClassItem(21)
                                    SubClass1Content(k).TriggerSendSignalNextTriggerPeriod(2) = SubClassItem(22)

                                    SubClass1Content(k).TriggerSendSignalCmd(3) = SubClassItem(23)
                                    SubClass1Content(k).TriggerSendSignalCmdDesc(3) = SubClassItem(24)
                                    SubClass1Content(k).TriggerSendSignalNextTriggerPeriod(3) = SubClassItem(25)

                                    ' Boolean.Parse accepts only "True" or "False", in any letter
                                    ' case. Other text raises an error, which is skipped, so IsHex
                                    ' keeps False from the reset.
                                    SubClass1Content(k).TriggerSendSignalIsHex = Boolean.Parse(SubClassItem(26))
                                    SubClass1Content(k).TriggerSendSignalEnable = SubClassItem(12)
                                End If
                            Else
                                ' Middle layout of 13 to 16 fields: field 12 is the enable flag,
                                ' unless it is the end marker itself, in which case sending stays
                                ' disabled.
                                If SubClassItem.Length > 12 Then
                                    If Trim(SubClassItem(12)).ToUpper = "E" Then
                                        SubClass1Content(k).TriggerSendSignalEnable = False
                                    Else
                                        SubClass1Content(k).TriggerSendSignalEnable = SubClassItem(12)
                                    End If

                                End If
                            End If

                            Exit For

                        End If
                    Next

                End If
            Next

        Else
            ' A missing file is created empty, and all entries keep the reset values.
            System.IO.File.WriteAllText(Path, "", System.Text.Encoding.UTF8)
        End If

    End Sub

    ''' <summary>
    ''' Closes the ports currently in use and rebuilds HCSerialPorts and ComTriggerDic from the
    ''' current entries. This method has no On Error handler, so an unparsable baud rate propagates
    ''' out of it.
    ''' </summary>
    Public Sub InitAllComport()
        ' The trigger list is replaced before the null check, so it is left empty when there are
        ' no entries.
        ComTriggerDic = New List(Of ComTriggerData)

        If IsNothing(SubClass1Content) Then
            Return
        End If

        ' Only open ports are flushed and closed. The Clear below drops every reference, whether
        ' the port was open or not.
        For i As Integer = 0 To HCSerialPorts.Count - 1
            If IsNothing(HCSerialPorts(i)) = False Then
                If HCSerialPorts(i).IsOpen = True Then
                    HCSerialPorts(i).DiscardInBuffer()
                    HCSerialPorts(i).DiscardOutBuffer()
                    HCSerialPorts(i).Close()
                    HCSerialPorts(i) = Nothing
                End If
            End If
        Next
        HCSerialPorts.Clear()

        For i As Integer = 0 To SubClass1Content.Length - 1
            If IsNothing(SubClass1Content(i)) = False Then

                If SubClass1Content(i).SendSignalComPort <> "" Then


                    ' Integer.Parse throws on an empty or non-numeric SendSignalBaudrate, which
                    ' ends the whole method.
                    Dim RFxcomport1 As New RJCP.IO.Ports.SerialPortStream(SubClass1Content(i).SendSignalComPort, Integer.Parse(SubClass1Content(i).SendSignalBaudrate), 8, RJCP.IO.Ports.Parity.None, RJCP.IO.Ports.StopBits.One)
                    RFxcomport1.ReadBufferSize = 8192
                    RFxcomport1.WriteBufferSize = 8192

                    ' Port names are deduplicated. The first entry that opens a name owns it, and
                    ' later entries naming the same port only log a line.
                    Dim ExistSerial As RJCP.IO.Ports.SerialPortStream = HCSerialPorts.Find(Function(f) f.PortName = SubClass1Content(i).SendSignalComPort)

                    If ExistSerial Is Nothing Then
                        Try
                            RFxcomport1.Open()
                            HCSerialPorts.Add(RFxcomport1)
                        Catch ex As Exception
                            debugAP(ex)
                            RFxcomport1.Close()
                        End Try
                    Else
                        RFxcomport1.Close()
                        ' Keeps the debug text bounded: once it passes 1000 characters it is wiped
                        ' before the new line is appended.
                        If HCSerialErrorDebug.Length > 1000 Then
                            HCSerialErrorDebug = ""
                        End If
                        HCSerialErrorDebug = HCSerialErrorDebug & SubClass1Content(i).SN.ToString & "|" & SubClass1Content(i).cName & "'s SendSignalComPort  can not open" & vbCrLf
                    End If

                End If

                If SubClass1Content(i).TriggerSendSignalEnable = True Then
                    ' The baud text here comes from field 10 of the file, or is "9600" when that
                    ' field was the end marker.
                    Dim TriggerSerialPort As New RJCP.IO.Ports.SerialPortStream(SubClass1Content(i).TriggerSendSignalComPort, Integer.Parse(SubClass1Content(i).TriggerSendSignalBaudrate), 8, RJCP.IO.Ports.Parity.None, RJCP.IO.Ports.StopBits.One)

                    TriggerSerialPort.ReadBufferSize = 8192
                    TriggerSerialPort.WriteBufferSize = 8192


                    ' Triggers are registered by port name before the port is opened. They are
                    ' still added when the Open fails or when another entry already holds the
                    ' port.
                    For j As Integer = 0 To 4 - 1
                        Dim ComTriggerData1 As New ComTriggerData
                        ComTriggerData1.ComTriggerDataComPort = TriggerSerialPort.PortName
                        ComTriggerData1.SubClassSn = SubClass1Content(i).SN
                        ComTriggerData1.NextEnableTime = Date.Now
                        ComTriggerData1.ComTriggerDataDesc = SubClass1Content(i).TriggerSendSignalCmdDesc(j)
                        ' For hex commands a leading asterisk is stripped, so "*A1B2" is stored as
                        ' "A1B2".
                        If SubClass1Content(i).TriggerSendSignalIsHex = True And SubClass1Content(i).TriggerSendSignalCmd(j).StartsWith("*") = True Then
                            ComTriggerData1.ComTriggerDataCmd = SubClass1Content(i).TriggerSendSignalCmd(j).Substring(1, SubClass1Content(i).TriggerSendSignalCmd(j).Length - 1)
                        ElseIf SubClass1Content(i).TriggerSendSignalIsHex = True Then
                            ComTriggerData1.ComTriggerDataCmd = SubClass1Content(i).TriggerSendSignalCmd(j)
                        Else
                            ComTriggerData1.ComTriggerDataCmd = SubClass1Content(i).TriggerSendSignalCmd(j)
                        End If
                        ComTriggerData1.IgnorePeriod = SubClass1Content(i).TriggerSendSignalNextTriggerPeriod(j)
                        ' Empty command slots produce no trigger, so an entry adds between zero
                        ' and four.
                        If ComTriggerData1.ComTriggerDataCmd <> "" Then
                            ComTriggerDic.Add(ComTriggerData1)
                        Else
                            Console.WriteLine("")
                        End If
                    Next

                    Dim ExistSerial As RJCP.IO.Ports.SerialPortStream = HCSerialPorts.Find(Function(f) f.PortName = TriggerSerialPort.PortName)

                    If ExistSerial Is Nothing Then
                        Try
                            TriggerSerialPort.Open()
                            HCSerialPorts.Add(TriggerSerialPort)
                        Catch ex As Exception
                            debugAP(ex)
                            TriggerSerialPort.Close()
                        End Try
                    Else
                        TriggerSerialPort.Close()
                        If HCSerialErrorDebug.Length > 1000 Then
                            HCSerialErrorDebug = ""
                        End If
                        HCSerialErrorDebug = HCSerialErrorDebug & SubClass1Content(i).SN.ToString & "|" & SubClass1Content(i).cName & "'s TriggerSendSignalComPort can not open" & vbCrLf
                    End If


                End If

                ' Uses the port name and baud rate of the SerialDevice whose Guid the entry names.
                If SubClass1Content(i).SerialDevice_IsEnable = True Then
                    ' If no serial device has this Guid, the device is skipped with no log entry.
                    Dim Device As SerialDevice = AllSerialDevice.Find(Function(f) f.Guid = SubClass1Content(i).SerialDevice_Guid)
                    If Device IsNot Nothing Then
                        Dim SerialPort As New RJCP.IO.Ports.SerialPortStream(Device.PortName, Device.Baudrate, 8, RJCP.IO.Ports.Parity.None, RJCP.IO.Ports.StopBits.One)

                        SerialPort.ReadBufferSize = 8192
                        SerialPort.WriteBufferSize = 8192


                        Dim ExistSerial As RJCP.IO.Ports.SerialPortStream = HCSerialPorts.Find(Function(f) f.PortName = SerialPort.PortName)

                        If ExistSerial Is Nothing Then
                            Try
                                SerialPort.Open()
                                HCSerialPorts.Add(SerialPort)
                            Catch ex As Exception
                                debugAP(ex)
                                SerialPort.Close()
                            End Try
                        Else
                            SerialPort.Close()
                            If HCSerialErrorDebug.Length > 1000 Then
                                HCSerialErrorDebug = ""
                            End If
                            HCSerialErrorDebug = HCSerialErrorDebug & SubClass1Content(i).SN.ToString & "|" & SubClass1Content(i).cName & "'s TriggerSendSignalComPort can not open" & vbCrLf
                        End If
                    End If
                End If

                If SubClass1Content(i).FunctionStr <> "" Then
                    ' Each function's ModuleID may name a serial device. The Try around each
                    ' iteration makes a failure skip only that function.
                    For j As Integer = 0 To SubClass1Content(i).sFunction.Length - 1

                        Try
                            Dim SerialDeviceID As String
                            Dim Device As SerialDevice
                            ' Wire-device modules never open a serial port here.
                            If SubClass1Content(i).sFunction(j).ModuleID.Contains("WireDevice") Then Continue For

                            If SubClass1Content(i).sFunction(j).ModuleID.Contains("ID =") Then

                                ' Example: the ModuleID "Meter (ID = abc)" splits on "ID = " into
                                ' "Meter (" and "abc)". Removing ")" from the second part gives
                                ' the Guid "abc".
                                SerialDeviceID = Regex.Split(SubClass1Content(i).sFunction(j).ModuleID, "ID = ")(1).Replace(")", "")
                                Device = AllSerialDevice.Find(Function(f) f.Guid = SerialDeviceID)
                                If Device Is Nothing Then Continue For

                                Dim SerialPort As New RJCP.IO.Ports.SerialPortStream(Device.PortName, Device.Baudrate, 8, RJCP.IO.Ports.Parity.None, RJCP.IO.Ports.StopBits.One)
                                SerialPort.ReadBufferSize = 8192
                                SerialPort.WriteBufferSize = 8192

                                Dim ExistSerial As RJCP.IO.Ports.SerialPortStream = HCSerialPorts.Find(Function(f) f.PortName = Device.PortName)

                                If ExistSerial Is Nothing Then
                                    Try
                                        SerialPort.Open()
                                        HCSerialPorts.Add(SerialPort)
                                    Catch ex As Exception
                                        debugAP(ex)
                                        SerialPort.Close()
                                    End Try
                                Else
                                    SerialPort.Close()
                                    If HCSerialErrorDebug.Length > 1000 Then
                                        HCSerialErrorDebug = ""
                                    End If
                                    HCSerialErrorDebug = HCSerialErrorDebug & SubClass1Content(i).SN.ToString & "|" & SubClass1Content(i).cName & "'s LivingSerialDeviceComPort  can not open" & vbCrLf
                                End If
                            End If


                        Catch ex As Exception

                        End Try
                    Next
                End If


            End If
        Next


        ' Ports are added only after a successful Open, and the list holds each port name once, so
        ' each open port gets a single handler per rebuild.
        For Each item As RJCP.IO.Ports.SerialPortStream In HCSerialPorts
            If item.IsOpen = True Then
                AddHandler item.DataReceived, AddressOf ComportDataReceived
            End If
        Next

    End Sub

    ''' <summary>
    ''' TryCast yields Nothing when the sender is not a SerialPortStream, and that Nothing is passed
    ''' on unchanged.
    ''' </summary>
    Public Sub ComportDataReceived(ByVal sender As Object, ByVal e As RJCP.IO.Ports.SerialDataReceivedEventArgs)
        Dim ReceivedPort As RJCP.IO.Ports.SerialPortStream = TryCast(sender, RJCP.IO.Ports.SerialPortStream)
        HandleComPortRecData(ReceivedPort)
    End Sub


End Module
