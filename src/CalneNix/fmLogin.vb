Option Explicit On
Imports System.Management
Imports ZWaveController.SerialAPI
Imports Zensys.ZWave.Serial
Imports System.Data.Odbc
Imports RJCP
Imports RJCP.IO.Ports
Imports System.IO
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal
Imports System.Text
Imports System.Threading
Imports System.ComponentModel
Imports System.Security.Principal
Imports System.Security.AccessControl
Imports System.IO.Compression
Imports Microsoft.Win32
Imports BraraNix.VolumeControl
Imports text_to_speech
Imports System.Net
Imports BraraNix.CQIControl
Imports CustomMessageBox
Imports SKYPE4COMLib
Imports CustomLabel
Imports System.Threading.Thread
Imports BraraNix.NetworkController
Imports IRZFORMLib

Imports System.Net.Sockets
Imports System.Runtime.CompilerServices
Imports System.Management.Instrumentation
Imports CustomToolTip

Imports RJCP.IO
Imports System.Data.OleDb
Imports Microsoft.Speech.Synthesis
Imports Microsoft.Speech
Imports BraraNix.DBControl
Imports MaterialSkin
''' <summary>
''' Login form that runs first at start-up. It seeds the folders, files and registry values the
''' program needs, checks the product and vendor serial numbers, and logs in automatically with the
''' stored general password. It then creates the main form and starts the Z-Wave controller
''' managers, and stays hidden until the main screen brings it back.
''' </summary>
Public Class fmLogin
    ''' <summary>
    ''' End stops the whole process, so disposing this form shuts down the program even while other
    ''' forms are open.
    ''' </summary>
    Private Sub fmLogin_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        End
    End Sub
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With On Error Resume Next, a failing step in Load is skipped and the steps after it
        ' still run, so one bad file or registry access does not stop start-up.
        On Error Resume Next
        VendorName = "CalneNix"
        CheckGlobalSetting()
        If System.IO.Directory.Exists(BasePath) = False Then
            System.IO.Directory.CreateDirectory(BasePath)
        End If
        ' The UI layout file gets a default only when it is missing; an existing file is never
        ' overwritten. Each line holds a key and its values separated by "$$".
        If System.IO.File.Exists(UITabPath) = False Then
            System.IO.File.WriteAllText(UITabPath, "LOGINBG_PIC              $$ \FixPic\LoginBG.png                                 " & vbCrLf & "MainBG_PIC               $$ \FixPic\mainBG.png                                  " & vbCrLf & "SubClassContentPanel     $$ \FixPic\nn01.png $$ 560 $$ 120 $$ 700 $$ 600        " & vbCrLf & "MainUIFontName           $$ Arial                                               " & vbCrLf & "TitleLabel               $$  $$ 554 $$ 60 $$ 700 $$ 80                          " & vbCrLf & "StatusFontName          $$ micross                                              " & vbCrLf & "StatusBGColor           $$ 35  $$ 0~174                                         " & vbCrLf & "StatusFontColor         $$ 165 $$ 0~174                                         " & vbCrLf & "ModuleLabelColor        $$ 57  $$ 0~174                                         " & vbCrLf & "ModuleLabelFontName     $$ micross                                              " & vbCrLf & "IOSensorLabelBGColor      $$ 27  $$ 0~174                                       " & vbCrLf & "IOSensorLabelFONTColor    $$ 56  $$ 0~174                                       " & vbCrLf & "RemoteLabelColor        $$ 47  $$ 0~174                                         " & vbCrLf & "RemoteFontName          $$ micross                                              " & vbCrLf & "IOFieldFontName         $$ micross                                              " & vbCrLf & "IOFieldLabelColor       $$ 37  $$ 0~174                                         " & vbCrLf & "IOFieldLabelBackColor   $$ 97  $$ 0~174                                         " & vbCrLf & "SaverBG                 $$ \pic\search.png                                      " & vbCrLf & "SaverBG_OK              $$ \pic\Rich_text_format.png                            " & vbCrLf & "NewDefualtImage         $$ \pic\bk-bar.png                                      " & vbCrLf & "MainLabelColor          $$ 164                                                  " & vbCrLf & "LeftButtonColor         $$ 164                                                  " & vbCrLf & "RightButtonColor        $$ 164                                                  " & vbCrLf & "TitleLabelColor         $$ 164                                                  " & vbCrLf & "CCTVLeft $$ 50                                                                  " & vbCrLf & "CCTVTop $$ 10                                                                   " & vbCrLf & "CCTVWidth $$ 600                                                                " & vbCrLf & "CCTVHeight $$ 550                                                               " & vbCrLf & "IPAddress               $$ 192.168.2.43                                         " & vbCrLf & "ServerPort              $$ 1129                                                 ", Encoding.UTF8)
        End If
        If System.IO.Directory.Exists(Dir_FixPic) = False Then
            System.IO.Directory.CreateDirectory(Dir_FixPic)
        End If
        If System.IO.Directory.Exists(Dir_IRC) = False Then
            System.IO.Directory.CreateDirectory(Dir_IRC)
        End If
        If System.IO.Directory.Exists(Dir_Modules) = False Then
            System.IO.Directory.CreateDirectory(Dir_Modules)
        End If
        If System.IO.Directory.Exists(Dir_Nodes) = False Then
            System.IO.Directory.CreateDirectory(Dir_Nodes)
        End If
        If System.IO.Directory.Exists(Dir_Pic) = False Then
            System.IO.Directory.CreateDirectory(Dir_Pic)
        End If
        If System.IO.Directory.Exists(Dir_wave) = False Then
            System.IO.Directory.CreateDirectory(Dir_wave)
        End If
        ' The sub class list is seeded with a single start-to-end record only when the file does
        ' not exist; the second sub class file starts empty.
        If System.IO.File.Exists(IncSubClassPath) = False Then
            System.IO.File.WriteAllText(IncSubClassPath, "S,1,First,100,100,80,80, Description ,,,E", Encoding.UTF8)
        End If
        If System.IO.File.Exists(SubClass1Path) = False Then
            System.IO.File.WriteAllText(SubClass1Path, "", Encoding.UTF8)
        End If
        ' IsSkypeEnable is forced to False just before the test, so the Skype client start below
        ' is never reached as written.
        IsSkypeEnable = False
        If IsSkypeEnable Then
            Dim SkypeObj As New SKYPE4COMLib.Skype
            If SkypeObj.Client.IsRunning = False Then
                SkypeObj.Client.Start(False, True)
            End If
        End If

        Dim sCommonProgramFiles = Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles) + "\" & VendorName
        If System.IO.Directory.Exists(ZWaveDeviceDataPath) = False Then
            System.IO.Directory.CreateDirectory(ZWaveDeviceDataPath)
        End If
        Dim user_id = ""
        user_id = sCommonProgramFiles

        Dim bsidPath = user_id
        EverEncode.TurnEncode(VendorSN)


        Me.Visible = False
        Me.Text = VendorName + " LogIn"
        ' The trail file is restored from the copy at sTrailFilePath when it is missing. If
        ' neither file exists, a message is shown and End terminates the program before the
        ' database is opened.
        If System.IO.File.Exists(TrailFilePath) = False Then
            If System.IO.File.Exists(sTrailFilePath) = False Then
                Dim answer = cMessagebox.Show(Lan_rStr4 + VendorName, My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
                End
            Else
                System.IO.File.Copy(sTrailFilePath, TrailFilePath)
            End If
        End If
        DBModule1.ConnectDB2()
        DefaultLoginUI.LOGINBG_PIC = BasePath & "\FixPic\loginBG.PNG"
        ReadMainUIData2Mem()
        ReadLoginUIData2Mem()
        ' The two-argument If returns the saved login background unless it is Nothing, so an empty
        ' string from the UI data does not fall back to the default picture.
        Me.BackgroundImage = fmMain.LoadImage(If(MyLoginUI.LOGINBG_PIC, DefaultLoginUI.LOGINBG_PIC))
        Me.Panel1.BackColor = Color.Transparent
        Me.CheckBox1.BackColor = Color.Transparent
        Me.RdoGen.BackColor = Color.Transparent
        Me.RdoAdv.BackColor = Color.Transparent
        Me.FLPanel.BackColor = Color.Transparent

        ' The vendor serial is stored encoded under the SN key, so an empty registry value means
        ' no serial has been entered yet.
        If "" = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "VendorSN", "") Then
            VendorSN = ""
        Else
            VendorSN = EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "VendorSN", ""))
        End If

        ProductSN = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", VendorName & "SN", "")
        GenUserPW = EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\PW", "GenUser", ""))
        AdvUserPW = EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\PW", "AdvUser", ""))
        DevUserPW = EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\PW", "DevUser", ""))
        PortNum = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "PortNum", "")
        SaverPortNum = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SaverPortNum", "")
        ClickSound = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "ClickSound", "1")
        ProductInfoPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & VendorName & "\ProductInfo.txt"
        ' Registry.GetValue returns Nothing when the whole key is missing rather than the ""
        ' default, hence this check before Trim is called.
        If IsNothing(ProductSN) = True Then
            ProductSN = ""
        End If
        ' A blank product serial is replaced by the all-zero placeholder and written back, so
        ' later reads always find a value.
        If ProductSN.ToString.Trim = "" Then
            ProductSN = "000000-000000-000000-000000-000000-000000"
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", VendorName & "SN", ProductSN)
        End If
        If IsNothing(VendorSN) = True Then
            VendorSN = ""
        End If
        ' The vendor serial prompt repeats until CheckVendorSN accepts an entry or the user
        ' chooses No, which ends the program.
        If VendorSN.Trim = "" Or VendorSN.Trim = "000000-000000-000000-000000" Or CheckVendorSN(VendorSN) = False Then
            Dim tempPSN As String = ""
            Do
                With fmPSNInputbox
                    .Label1.Text = Lan_rStr7
                    .Label2.Text = Lan_rStr8
                    ' Each of the four boxes must hold exactly six characters; any other length is
                    ' reset to "000000" before the dialog opens.
                    If Not .TextBox1.Text.Length = 6 Then .TextBox1.Text = "000000"
                    If Not .TextBox2.Text.Length = 6 Then .TextBox2.Text = "000000"
                    If Not .TextBox3.Text.Length = 6 Then .TextBox3.Text = "000000"
                    If Not .TextBox4.Text.Length = 6 Then .TextBox4.Text = "000000"
                    .StartPosition = FormStartPosition.CenterScreen
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then
                        tempPSN = .TextBox1.Text & "-" & .TextBox2.Text & "-" & .TextBox3.Text & "-" & .TextBox4.Text
                    End If
                End With
                ' A complete entry is 27 characters: four groups of six plus three dashes. If the
                ' dialog is cancelled on the first pass, tempPSN is still "", so the retry
                ' question appears.
                If Not tempPSN.Length = 27 Then
                    Dim answer2 = cMessagebox.Show(Lan_rStr9, My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.YesNo, MessageBoxIcon.Information, "", "")
                    If answer2 = CustomMessageBox.cMessagebox.DialogResult.No Then
                        Dim answer = cMessagebox.Show(Lan_rStr10, My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
                        KillLoadPage()
                        End
                    End If
                    Continue Do
                End If
                If CheckVendorSN(tempPSN) = True Then
                    Exit Do
                Else
                    Dim answer2 = cMessagebox.Show(Lan_rStr9, My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.YesNo, MessageBoxIcon.Information, "", "")
                    If answer2 = CustomMessageBox.cMessagebox.DialogResult.No Then
                        Dim answer = cMessagebox.Show(Lan_rStr10, My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
                        KillLoadPage()
                        End
                    End If
                End If
            Loop
            ' The accepted serial is stored encoded and then read back and decoded, so VendorSN
            ' holds the value exactly as it round-trips through the registry.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "VendorSN", EverEncode.TurnEncode(tempPSN))
            VendorSN = EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "VendorSN", ""))
        End If
        Dim DocDir As String = DocDirectory
        Dim DocPath As String
        If System.IO.Directory.Exists(DocDir) = False Then
            System.IO.Directory.CreateDirectory(DocDir)
        End If
        DocPath = DocDir & "\PSN.txt"
        Dim fi2 As New FileInfo(DocPath)
        If fi2.Exists Then
            System.IO.File.Delete(DocPath)
        End If
        If Not fi2.Exists Then
            Dim sw2 As StreamWriter
            sw2 = fi2.CreateText()
            sw2.WriteLine(VendorSN)
            sw2.Flush()
            sw2.Close()
        End If
        ' ClickSound "" means first run, so sound is switched on and saved; "0" turns it off and
        ' any other value counts as on. lbl3 follows the check box.
        If ClickSound = "" Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "ClickSound", "1")
            CheckBox1.Checked = True
            Me.lbl3.Visible = True
        Else
            If ClickSound = "0" Then
                CheckBox1.Checked = False
                Me.lbl3.Visible = False
            Else
                CheckBox1.Checked = True
                Me.lbl3.Visible = True
            End If
        End If
        ' Empty passwords are seeded with default values, but only in the registry. The in-memory
        ' variables stay empty until btnPW_Click reads them again.
        If (GenUserPW = "") Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\PW", "GenUser", EverEncode.TurnEncode("111"))
        End If
        If (AdvUserPW = "") Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\PW", "AdvUser", EverEncode.TurnEncode("222"))
        End If
        If (DevUserPW = "") Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\PW", "DevUser", EverEncode.TurnEncode("222"))
        End If
        ' Val returns 0 for an empty or non-numeric string, so a missing port number is seeded
        ' with 5 and a missing saver port with 3.
        If Val(PortNum) = 0 Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "PortNum", "5")
        End If
        If Val(SaverPortNum) = 0 Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "SaverPortNum", "3")
        End If
        My.Application.DoEvents()
        ' The box is filled with the stored general password and the login handler is called
        ' directly, so with RdoGen selected the user logs in without typing anything.
        txtPW.Text = EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\PW", "GenUser", ""))
        ' Timer1 drives the fade-in; disabling it here keeps the form from fading in during the
        ' automatic login.
        Timer1.Enabled = False
        '拿掉輸入密碼功能
        btnPW_Click(btnPW, e)
    End Sub

    Sub mySecurity()


    End Sub
    Sub btnPW_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPW.Click, Label5.Click, Label4.Click
        Try
            Dim psw As String = txtPW.Text
            txtPW.Text = psw
            Timer2.Enabled = True
            ' The progress bar is one fortieth of the form height; Timer2 advances it while the
            ' login work runs.
            LPbar.Height = Me.Height / 40
            LPbar.Visible = True

            ProductSN = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", VendorName & "SN", "")
            GenUserPW = EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\PW", "GenUser", ""))
            AdvUserPW = EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\PW", "AdvUser", ""))
            DevUserPW = EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\PW", "DevUser", ""))

            Dim isSNchecked As Boolean = False
            'Transform S/N to Un Hex
            Dim w() As String = Split(ProductSN, "-")
            Dim totalAsc As Integer = 0
            ' Only the groups before the last one are summed. For every letter A to Z, each
            ' case-insensitive occurrence adds that letter's ASCII code to totalAsc.
            For i As Integer = 0 To w.Length - 2
                For j As Integer = Asc("A") To Asc("Z")
                    Dim hituj As Integer = w(i).Length
                    For a = hituj To 1 Step -1
                        If Mid(w(i), a, 1).ToUpper = Chr(j) Then
                            totalAsc = totalAsc + j
                        End If
                    Next
                Next
            Next
            ' The last group must equal the uppercase hex of totalAsc times 100. For example, a
            ' single letter A gives 65 × 100 = 6500, which is "1964". On a match, the last four
            ' characters, the dashes and then every letter are removed.
            If w(w.Length - 1).Trim = Hex(totalAsc * 100).ToString.Trim Then
                isSNchecked = True
                ProductSN = ProductSN.Remove(ProductSN.Length - 4, 4)
                ProductSN = ProductSN.Replace("-", "")
                For i As Integer = Asc("A") To Asc("Z")
                    ' The scan runs backwards, so removing a character does not shift the
                    ' positions still to be visited.
                    For a As Integer = ProductSN.Length To 1 Step -1
                        If Mid(ProductSN, a, 1).ToUpper = Chr(i) Then
                            ProductSN = ProductSN.Remove(a - 1, 1)
                        End If
                    Next
                Next
            End If

            CpuSN = GetCPUData()
            ' If the checksum did not match, ProductSN is still the full dashed serial at this
            ' point, and that is the value compared here.
            If (DecodeNew(CpuSN).ToString = ProductSN) Then
                Copyrighted = True
            Else
                Copyrighted = False
            End If
            CheckPW()
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub

    Private Sub txtPW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnPW_Click(btnPW, EventArgs.Empty)
        End If
    End Sub

    Private Sub RdoAdv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoAdv.CheckedChanged
        txtPW.Text = ""
        txtPW.Focus()
        If RdoAdv.Checked = True Then
            lbl2.Visible = True
            lbl1.Visible = False
        Else
            lbl2.Visible = False
            lbl1.Visible = True
        End If
    End Sub

    Private Sub RdoGen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoGen.CheckedChanged
        txtPW.Text = ""
        txtPW.Focus()
        If RdoAdv.Checked = True Then
            lbl2.Visible = True
            lbl1.Visible = False
        Else
            lbl2.Visible = False
            lbl1.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Sets the login status, checks the typed password against the selected user type, and on
    ''' success prepares the module manager and the main form and starts the Z-Wave controllers
    ''' once.
    ''' </summary>
    Sub CheckPW()
        If FrmStatus_FmMain = eFrmStatus.fmMain Then
        Else
            FrmStatus_FmMain = eFrmStatus.login
        End If

        ' Line breaks are removed from the entry before comparing. General gives UserType 0 and
        ' advanced gives 1; DevUserPW is not compared here.
        If RdoGen.Checked = True And GenUserPW = AllReStr(txtPW.Text, vbCrLf, "") Then
            UserType = 0
        Else
            If RdoAdv.Checked = True And AdvUserPW = AllReStr(txtPW.Text, vbCrLf, "") Then
                UserType = 1
            Else
                ' On a wrong password the progress bar is reset, an error is shown and the box is
                ' cleared, so the user must type again.
                LPbar.Visible = False
                LPbar.Value = 0
                cMessagebox.Show(Lan_rStr1, My.Application.Info.Title, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Error, "", "")
                txtPW.Text = ""
                Exit Sub

            End If
        End If
        Try

            Dim StartLoadTime As DateTime = Now
            ' Showing and then hiding the module manager creates its window before OpenZForm
            ' passes it to every controller manager.
            If FrmStatus_FmMain = eFrmStatus.login Then
                fmModuleManager1.Show()
                fmModuleManager1.Hide()
            End If


            ' The main form is created only once; later logins reuse the existing instance.
            If fmMain1 Is Nothing Then
                fmMain1 = New fmMain
                fmMain1.Enabled = True
                fmMain1.Opacity = 1
                fmMain1.Show()
            End If


            ' The status moves from login to fmLogin here, so the controllers are started only on
            ' the first successful login.
            If FrmStatus_FmLogin = eFrmStatus.login Then
                FrmStatus_FmLogin = eFrmStatus.fmLogin
                OpenZForm(True)
            End If

            txtPW.Text = ""
            LPbar.Visible = False
            LPbar.Value = 0
            Me.Hide()
            Me.Visible = False

        Catch ex As Exception
            debugAP(ex)
        End Try
        txtPW.Text = ""
    End Sub

    ''' <summary>
    ''' Restarts the external loading page and shows progress on the main form. It builds the list
    ''' of Z-Wave controller managers, starts each one that has no main form yet, then stops the
    ''' progress display and closes the loading page.
    ''' </summary>
    Sub OpenZForm(m_boolZWaveSwitch As Boolean)
        ' Any loading page still running is closed first, so only one copy is shown.
        KillLoadPage()
        Dim newProcess As New Process
        newProcess.StartInfo.FileName = My.Application.Info.DirectoryPath & "\LoadingPage.exe"
        newProcess.Start()
        fmMain1.TimerPBar.Enabled = True
        Try
            Try

                ZWaveMainControllerManager = New Zensys.PCController.Controllers.ControllerManager
                ZWaveAllControllerManagers.Add(ZWaveMainControllerManager)
                ZWaveMainControllerManager.boolZWaveRetry = 2

                ' controllerCount ends up as 6: the main manager plus five more from the loop, so
                ' six managers are added in total.
                Dim controllerCount As Short = 4

                controllerCount = 6

                For i As Integer = 1 To controllerCount - 1
                    Dim temp As New Zensys.PCController.Controllers.ControllerManager
                    temp.boolZWaveRetry = 2
                    ZWaveAllControllerManagers.Add(temp)
                Next
                ' Managers that already have a main form are skipped. The one-second pause with
                ' DoEvents between starts keeps the UI responsive, so six starts take about six
                ' seconds.
                For j = 0 To ZWaveAllControllerManagers.Count - 1
                    If ZWaveAllControllerManagers(j).MainForm Is Nothing Then
                        ZWaveAllControllerManagers(j).Start(fmModuleManager1, fmMain1, Nothing)

                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(1000)
                    End If
                Next

            Catch ex As Exception
                debugAP(ex)
            End Try
        Finally
            fmMain1.TimerPBar.Enabled = False
            KillLoadPage()
        End Try
    End Sub


    ''' <summary>
    ''' Closes the database connection before End stops the process.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DBModule1.CloseDB2()
        End
    End Sub

    ''' <summary>
    ''' On-screen keypad: each digit label plays the click sound when ClickSound is "1" and appends
    ''' its digit to the password box.
    ''' </summary>
    Private Sub lbl_1_Click(sender As Object, e As EventArgs) Handles lbl_1.Click
        If ClickSound = "1" Then
            PlayBackgroundSoundFile(wave1)
        End If
        txtPW.Text = txtPW.Text & "1"
    End Sub

    Private Sub lbl_2_Click(sender As Object, e As EventArgs) Handles lbl_2.Click
        If ClickSound = "1" Then
            PlayBackgroundSoundFile(wave1)
        End If
        txtPW.Text = txtPW.Text & "2"
    End Sub

    Private Sub lbl_3_Click(sender As Object, e As EventArgs) Handles lbl_3.Click
        If ClickSound = "1" Then
            PlayBackgroundSoundFile(wave1)
        End If
        txtPW.Text = txtPW.Text & "3"
    End Sub

    Private Sub lbl_4_Click(sender As Object, e As EventArgs) Handles lbl_4.Click
        If ClickSound = "1" Then
            PlayBackgroundSoundFile(wave1)
        End If
        txtPW.Text = txtPW.Text & "4"
    End Sub

    Private Sub lbl_5_Click(sender As Object, e As EventArgs) Handles lbl_5.Click
        If ClickSound = "1" Then
            PlayBackgroundSoundFile(wave1)
        End If
        txtPW.Text = txtPW.Text & "5"
    End Sub

    Private Sub lbl_6_Click(sender As Object, e As EventArgs) Handles lbl_6.Click
        If ClickSound = "1" Then
            PlayBackgroundSoundFile(wave1)
        End If
        txtPW.Text = txtPW.Text & "6"
    End Sub

    Private Sub lbl_7_Click(sender As Object, e As EventArgs) Handles lbl_7.Click
        If ClickSound = "1" Then
            PlayBackgroundSoundFile(wave1)
        End If
        txtPW.Text = txtPW.Text & "7"
    End Sub

    Private Sub lbl_8_Click(sender As Object, e As EventArgs) Handles lbl_8.Click
        If ClickSound = "1" Then
            PlayBackgroundSoundFile(wave1)
        End If
        txtPW.Text = txtPW.Text & "8"
    End Sub

    Private Sub lbl_9_Click(sender As Object, e As EventArgs) Handles lbl_9.Click
        If ClickSound = "1" Then
            PlayBackgroundSoundFile(wave1)
        End If
        txtPW.Text = txtPW.Text & "9"
    End Sub

    Private Sub lbl_0_Click(sender As Object, e As EventArgs) Handles lbl_0.Click
        If ClickSound = "1" Then
            PlayBackgroundSoundFile(wave1)
        End If
        txtPW.Text = txtPW.Text & "0"
    End Sub

    ''' <summary>
    ''' Backspace label. On an empty box, Remove gets index -1 and throws; the exception is caught
    ''' and passed to debugAP.
    ''' </summary>
    Private Sub lbl_10_Click(sender As Object, e As EventArgs) Handles lbl_10.Click
        Try
            If ClickSound = "1" Then
                PlayBackgroundSoundFile(wave1)
            End If
            txtPW.Text = txtPW.Text.Remove(txtPW.Text.Length - 1, 1)
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub

    Private Sub txtPW_GotFocus(sender As Object, e As EventArgs) Handles txtPW.GotFocus

    End Sub

    ''' <summary>
    ''' Every key press plays the click sound when it is on, and Enter submits the password.
    ''' </summary>
    Private Sub txtPW_KeyDown_1(sender As Object, e As KeyEventArgs) Handles txtPW.KeyDown
        If ClickSound = "1" Then
            PlayBackgroundSoundFile(wave1)
        End If
        If e.KeyCode = Keys.Enter Then
            btnPW_Click(btnPW, e)
        End If
    End Sub

    ''' <summary>
    ''' A key press anywhere on the form moves focus to the password box, so typing always goes into
    ''' it.
    ''' </summary>
    Private Sub fmLogin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If txtPW.Focused Then Exit Sub
        txtPW.Focus()
    End Sub

    ''' <summary>
    ''' The choice is saved to the registry at once, so the setting carries over to the next start.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ClickSound = If(CheckBox1.Checked, "1", "0")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "ClickSound", ClickSound)
        Me.lbl3.Visible = CheckBox1.Checked
    End Sub

    ''' <summary>
    ''' The first showing comes after the automatic login in Load and undoes its Hide: hidden here,
    ''' the form comes back full screen when the main screen switches user.
    ''' </summary>
    Private Sub fmLogin_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If fmMain1 IsNot Nothing Then Me.Hide()
        Me.WindowState = FormWindowState.Normal
        ' The form is sized to the primary screen's bounds instead of using the Maximized state.
        Me.Bounds = Screen.PrimaryScreen.Bounds
    End Sub

    Private Sub fmLogin_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Setting Checked here raises CheckedChanged, which writes ClickSound back to the
        ' registry.
        If Me.Visible Then CheckBox1.Checked = (ClickSound <> "0")
    End Sub

    ''' <summary>
    ''' Fade-in: Opacity is capped at 1. Starting from 0, the ticks give 0.8 and then 1.0, and on
    ''' the tick after that the form is made visible, focused, and the timer stops.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Me.Opacity >= 1 Then
            Me.Visible = True
            txtPW.Focus()
            Timer1.Enabled = False
        End If
        Me.Opacity = Me.Opacity + 0.8
    End Sub

    ''' <summary>
    ''' The progress bar moves one step per tick up to its Maximum, and the timer stops once this
    ''' form is hidden.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Try
            If Me.Visible = False Then Timer2.Enabled = False
            If LPbar.Visible Then

                Try
                    If LPbar.Value < LPbar.Maximum Then LPbar.Value += 1
                Catch ex As Exception
                    debugAP(ex)
                    ' After a progress-bar error, the timer stops only when the main form is
                    ' already visible; otherwise the bar restarts from zero.
                    If fmMain1.Visible Then Timer2.Enabled = False
                    LPbar.Value = 0
                End Try
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub

    Private Sub fmLogin_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown

    End Sub
End Class
