' Loads screen settings and device tables from UTF-8 text files into shared module-level state.
' The login and main-screen readers both parse the UI table file: each line splits on "$$" into a
' key and values, and image entries get BasePath prepended. The saver, remote and Z-Wave readers
' take comma-separated lines framed by "[" and "]" and grow their arrays one record at a time. The
' watchdog reader only updates SubClass1Content entries that already exist, so that array must be
' filled before it runs.
Partial Module Module3
    'Login ===============================================
    Public Sub ReadLoginUIData2Mem()
        ' If the UI table is missing, nothing is read and MyLoginUI keeps whatever values it
        ' already had.
        If IO.File.Exists(UITabPath) = True Then
            ' sUITAB is shared with ReadMainUIData2Mem, and each reader overwrites it with a fresh
            ' copy of the same file.
            sUITAB = IO.File.ReadAllLines(UITabPath, System.Text.Encoding.UTF8)
            For i = 0 To sUITAB.Length - 1
                ' For example, "LOGIN_PIC $$ img\login.png" gives "LOGIN_PIC " and "
                ' img\login.png", and both are trimmed below.
                Dim UITabData() As String = Split(sUITAB(i), "$$")
                If UITabData.Length = 0 Then Continue For
                Select Case Trim(UITabData(0))
                    Case "LOGIN_PIC"
                        ' A recognised key needs at least one "$$" value after it, or reading
                        ' index 1 raises an exception; unknown keys are skipped by the Select.
                        MyLoginUI.LOGIN_PIC = BasePath & Trim(UITabData(1))
                    Case "LOGINBG_PIC"
                        MyLoginUI.LOGINBG_PIC = BasePath & Trim(UITabData(1))
                    Case "LOGIN_UserLogo"
                        MyLoginUI.UserLogo = BasePath & Trim(UITabData(1))
                End Select
            Next
        End If
    End Sub
    ''' <summary>
    ''' Rereads the same UI table as the login reader but picks out the main-screen keys, so both
    ''' readers can run in either order.
    ''' </summary>
    Public Sub ReadMainUIData2Mem()
        If IO.File.Exists(UITabPath) = True Then
            sUITAB = IO.File.ReadAllLines(UITabPath, System.Text.Encoding.UTF8)
            For i = 0 To sUITAB.Length - 1
                Dim UITabData() As String = Split(sUITAB(i), "$$")
                If UITabData.Length = 0 Then Continue For
                Select Case UITabData(0).Trim
                    Case "MainBG_PIC"
                        MyMainUI.MainBG_PIC = BasePath & Trim(UITabData(1))
                    Case "Main_UserLogo"
                        ' Positioned entries need six fields in this order: key, image, left, top,
                        ' width and height. For example, "Main_UserLogo$$logo.png$$10$$20$$64$$64"
                        ' places a 64x64 logo at 10,20.
                        MyMainUI.UserLogo = BasePath & Trim(UITabData(1))
                        MyMainUI.UserLogo_Left = Trim(UITabData(2))
                        MyMainUI.UserLogo_Top = Trim(UITabData(3))
                        MyMainUI.UserLogo_Width = Trim(UITabData(4))
                        MyMainUI.UserLogo_Height = Trim(UITabData(5))
                    Case "Main_ModuleBG"
                        MyMainUI.ModuleBG = BasePath & Trim(UITabData(1))
                    Case "SubClassContentPanel"
                        MyMainUI.SubClassContentPanel = BasePath & Trim(UITabData(1))
                        MyMainUI.SubClassContentPanel_Left = Trim(UITabData(2))
                        MyMainUI.SubClassContentPanel_Top = Trim(UITabData(3))
                        MyMainUI.SubClassContentPanel_Width = Trim(UITabData(4))
                        MyMainUI.SubClassContentPanel_Height = Trim(UITabData(5))
                    Case "TitleLabel"
                        MyMainUI.TitleLabel = BasePath & Trim(UITabData(1))
                        MyMainUI.TitleLabel_Left = Trim(UITabData(2))
                        MyMainUI.TitleLabel_Top = Trim(UITabData(3))
                        MyMainUI.TitleLabel_Width = Trim(UITabData(4))
                        MyMainUI.TitleLabel_Height = Trim(UITabData(5))
                    Case "GenPanelBG"
                        MyMainUI.GenPanelBG = BasePath & Trim(UITabData(1))
                    Case "SaverBG"
                        MyMainUI.SaverBG = BasePath & Trim(UITabData(1))
                    Case "SaverBG_OK"
                        MyMainUI.SaverBG_OK = BasePath & Trim(UITabData(1))
                    Case "ModuleLabelColor"
                        ' Colours, font names and the remaining picture keys below are stored as
                        ' trimmed text without BasePath.
                        MyMainUI.ModuleLabelColor = Trim(UITabData(1))
                    Case "RemoteLabelColor"
                        MyMainUI.RemoteLabelColor = Trim(UITabData(1))
                    Case "IOSensorLabelBGColor"
                        MyMainUI.IOSensorLabelBGColor = Trim(UITabData(1))
                    Case "IOFieldLabelColor"
                        MyMainUI.IOFieldLabelColor = Trim(UITabData(1))
                    Case "PanelModule"
                        MyMainUI.PanelModule = BasePath & Trim(UITabData(1))
                    Case "RemoteFontName"
                        MyMainUI.RemoteFontName = Trim(UITabData(1))
                    Case "ModuleLabelFontName"
                        MyMainUI.ModuleLabelFontName = Trim(UITabData(1))
                    Case "IOFieldFontName"
                        MyMainUI.IOFieldFontName = Trim(UITabData(1))
                    Case "MainUIFontName"
                        MyMainUI.MainUIFontName = Trim(UITabData(1))
                    Case "StatusFontName"
                        MyMainUI.StatusFontName = Trim(UITabData(1))
                    Case "StatusBGColor"
                        MyMainUI.StatusBGColor = Trim(UITabData(1))
                    Case "StatusFontColor"
                        MyMainUI.StatusFontColor = Trim(UITabData(1))
                    Case "IOSensorLabelFONTColor"
                        MyMainUI.IOSensorLabelFONTColor = Trim(UITabData(1))
                    Case "NetBG"
                        MyMainUI.NetBG = Trim(UITabData(1))
                    Case "SNBG"
                        MyMainUI.SNBG = Trim(UITabData(1))
                    Case "NewDefualtImage"
                        MyMainUI.NewDefualtImage = Trim(UITabData(1))
                    Case "LeftButtonColor"
                        MyMainUI.LeftButtonColor = Trim(UITabData(1))
                    Case "RightButtonColor"
                        MyMainUI.RightButtonColor = Trim(UITabData(1))
                    Case "MainLabelColor"
                        MyMainUI.MainLabelColor = Trim(UITabData(1))
                    Case "TitleLabelColor"
                        MyMainUI.TitleLabelColor = Trim(UITabData(1))

                    ' The network address and port are taken from this UI table as plain text.
                    Case "IPAddress"
                        MyMainUI.MyNetIP = Trim(UITabData(1))
                    Case "ServerPort"
                        MyMainUI.MyNetPort = Trim(UITabData(1))


                    Case "PowerOffButtonPic"
                        MyMainUI.PowerOffButtonPic = Trim(UITabData(1))
                    Case "MinButtonPic"
                        MyMainUI.MinButtonPic = Trim(UITabData(1))
                    Case "MoveButtonPic"
                        MyMainUI.MoveButtonPic = Trim(UITabData(1))

                    ' The CCTV area is given as four separate single-value keys rather than one
                    ' positioned line.
                    Case "CCTVLeft"
                        MyMainUI.CCTVLeft = Trim(UITabData(1))
                    Case "CCTVTop"
                        MyMainUI.CCTVTop = Trim(UITabData(1))
                    Case "CCTVWidth"
                        MyMainUI.CCTVWidth = Trim(UITabData(1))
                    Case "CCTVHeight"
                        MyMainUI.CCTVHeight = Trim(UITabData(1))

                End Select
            Next
        End If
    End Sub

    Public Sub ReadSaverData2SaverContent()
        ' xx counts the records accepted so far and is the index of the next Saver slot.
        Dim xx As UInteger = 0
        Dim yy As UInteger = 0
        If IO.File.Exists(SaverTabPath) = True Then
            sSaverTAB = IO.File.ReadAllLines(SaverTabPath, System.Text.Encoding.UTF8)
            For ii = 0 To sSaverTAB.Length - 1

                ' A limit of -1 keeps every field, and a binary compare means the comma is matched
                ' exactly.
                Dim SaverTabData() As String = Split(sSaverTAB(ii), ",", -1, CompareMethod.Binary)
                If SaverTabData.Length > 1 Then
                    ' A record needs at least seven fields and must start and end with bracket
                    ' fields. For example, "[,S01,12,Door,door.png,Front door,]" splits into 7
                    ' fields, and fields 1 to 5 are stored.
                    If Trim(SaverTabData(0)) = "[" And Trim(SaverTabData(SaverTabData.Length - 1)) = "]" And SaverTabData.Length > 6 Then
                        ' Grows the array by one slot for each accepted record. If no line
                        ' qualifies, Saver is never resized and keeps its earlier contents.
                        ReDim Preserve Saver(xx)
                        Saver(xx).SN = Trim(SaverTabData(1))
                        Saver(xx).DeviceID = Trim(SaverTabData(2))
                        Saver(xx).DeviceName = Trim(SaverTabData(3))
                        Saver(xx).DevicelogoPath = Trim(SaverTabData(4))
                        Saver(xx).DeviceTip = Trim(SaverTabData(5))
                        xx += 1
                    End If
                End If
            Next
        Else
            ' A missing table is created as an empty file, and Saver is left as it was.
            IO.File.AppendAllText(SaverTabPath, "", System.Text.Encoding.UTF8)
        End If
    End Sub

    Public Sub ReadRemoteData2RemoteContent()
        Dim xx As UInteger = 0
        Dim yy As UInteger = 0
        If IO.File.Exists(RemoteTabPath) = True Then
            sRemoteTAB = IO.File.ReadAllLines(RemoteTabPath, System.Text.Encoding.UTF8)
            For ii = 0 To sRemoteTAB.Length - 1

                Dim RemoteTabData() As String = Split(sRemoteTAB(ii), ",", -1, CompareMethod.Binary)
                If RemoteTabData.Length > 1 Then
                    If Trim(RemoteTabData(0)) = "[" And Trim(RemoteTabData(RemoteTabData.Length - 1)) = "]" And RemoteTabData.Length > 6 Then
                        ' The ReDim Preserve then New pair grows Remote by one and fills the new
                        ' slot with a fresh object, so earlier entries keep their values.
                        ReDim Preserve Remote(xx)
                        Remote(xx) = New RemoteContent
                        Remote(xx).SN = Trim(RemoteTabData(1))
                        Remote(xx).DeviceID = Trim(RemoteTabData(2))
                        Remote(xx).DeviceName = Trim(RemoteTabData(3))
                        Remote(xx).DevicelogoPath = Trim(RemoteTabData(4))
                        Remote(xx).DeviceTip = Trim(RemoteTabData(5))
                        xx += 1
                        yy = 0
                    End If
                End If
            Next
        Else
            ' Creates an empty remote table when none exists, so the file is there for the next
            ' read.
            IO.File.AppendAllText(RemoteTabPath, "", System.Text.Encoding.UTF8)
        End If
    End Sub
    Public Sub ReadZWaveData2ZWaveContent()
        Dim xx As UInteger = 0
        Dim yy As UInteger = 0
        If IO.File.Exists(ZWaveTabPath) = True Then
            sZWaveTAB = IO.File.ReadAllLines(ZWaveTabPath, System.Text.Encoding.UTF8)
            For ii = 0 To sZWaveTAB.Length - 1

                Dim ZWaveTabData() As String = Split(sZWaveTAB(ii), ",", -1, CompareMethod.Binary)
                If ZWaveTabData.Length > 1 Then
                    ' Z-Wave records carry an extra DeviceType field at index 4, so eight fields
                    ' are required. For example, "[,Z01,5,Lamp,Switch,lamp.png,Hall,]" has 8.
                    If Trim(ZWaveTabData(0)) = "[" And Trim(ZWaveTabData(ZWaveTabData.Length - 1)) = "]" And ZWaveTabData.Length > 7 Then
                        ' Each qualifying line grows ZWave by one slot, as in the remote reader.
                        ReDim Preserve ZWave(xx)
                        ZWave(xx) = New ZWaveContent
                        ZWave(xx).SN = Trim(ZWaveTabData(1))
                        ZWave(xx).DeviceID = Trim(ZWaveTabData(2))
                        ZWave(xx).DeviceName = Trim(ZWaveTabData(3))
                        ZWave(xx).DeviceType = Trim(ZWaveTabData(4))
                        ZWave(xx).DevicelogoPath = Trim(ZWaveTabData(5))
                        ZWave(xx).DeviceTip = Trim(ZWaveTabData(6))
                        xx += 1
                        yy = 0
                    End If
                End If
            Next
        Else
            ' Creates an empty Z-Wave table when none exists.
            IO.File.AppendAllText(ZWaveTabPath, "", System.Text.Encoding.UTF8)
        End If
    End Sub
    Public Sub ReadDogData2subClass1Content(Path As String)
        ' Any error is passed over and execution resumes at the next statement. A bad Boolean or
        ' number therefore leaves that one field unchanged while the rest of the record is still
        ' applied.
        On Error Resume Next
        If IO.File.Exists(Path) = True Then
            ' Unlike the other readers, the lines are kept only in this local array and not in a
            ' shared field.
            Dim DogDataArray() As String = IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)
            For ii = 0 To DogDataArray.Length - 1

                Dim DogTabData() As String = Split(DogDataArray(ii), ",")
                ' A record looks like "S,S01,True,False,2.5,E". The marker letters are trimmed and
                ' compared in any case, and the values sit at indexes 1 to 4 between them.
                If Trim(DogTabData(0)).ToUpper = "S" And Trim(DogTabData(DogTabData.Length - 1)).ToUpper = "E" Then
                    If SubClass1Content IsNot Nothing Then
                        For jj = 0 To SubClass1Content.Length - 1
                            ' The serial number is compared untrimmed and case-sensitively, so
                            ' stray spaces prevent a match. Only the first matching entry is
                            ' updated because of the Exit For.
                            If DogTabData(1) = SubClass1Content(jj).SN Then
                                SubClass1Content(jj).DogRun = Boolean.Parse(DogTabData(2))
                                SubClass1Content(jj).IsAutoAlarm = Boolean.Parse(DogTabData(3))
                                ' Invariant culture makes "2.5" parse with a dot as the decimal
                                ' separator whatever the system locale.
                                SubClass1Content(jj).AutoAlarmDelayTime = Decimal.Parse(DogTabData(4), Globalization.CultureInfo.InvariantCulture)
                                Exit For
                            End If
                        Next
                    End If
                End If
            Next
        Else
            ' A missing file is created empty, and SubClass1Content is left untouched.
            IO.File.WriteAllText(Path, "", System.Text.Encoding.UTF8)
        End If
    End Sub

End Module
