Imports Microsoft.Win32.Registry
Imports CustomMessageBox
''' <summary>
''' Registration form: holds drag offsets, a timeout counter, socket state and the last server
''' reply, shared across its event handlers.
''' </summary>
Public Class KEYSN
    Dim tempHardFileName As String
    Dim dwType As Integer
    ''' <summary>
    ''' temppp1 is the path that OpenLog appends to through file number 1.
    ''' </summary>
    Dim temppp0, temppp1 As String
    ''' <summary>
    ''' Offset of the mouse inside Label12 at press time. Label12_MouseMove uses it to move the form
    ''' by the pointer's travel.
    ''' </summary>
    Dim fmMove_X, fmMove_Y As Integer
    ''' <summary>
    ''' Counted up by Timer1_Tick; the wait ends after the eleventh tick.
    ''' </summary>
    Dim WaitCount As Integer
    Dim serverStream As Net.Sockets.NetworkStream
    Dim clientSocket As New System.Net.Sockets.TcpClient()
    Dim ctThread As System.Threading.Thread
    ''' <summary>
    ''' Last text received from the server. Both getMessage and Winsock1_DataArrival overwrite it
    ''' before matching it against the reply codes.
    ''' </summary>
    Dim readData As String
#Disable Warning IDE1006 ' 命名樣式
    Public Sub KeysnButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPW.Click
        'When Click "Confirm" button
        On Error Resume Next
        Dim tempstr As String
        tempstr = txtPW.Text
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", VendorName & "SN", tempstr)
        ' Reads the value back, so ProductSN holds what the registry actually stored rather than
        ' the raw text box.
        ProductSN = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", VendorName & "SN", "")
        Dim tempRemoveN As Boolean = False
        ' Splits on "-". The last group is treated as a checksum over all the earlier groups.
        Dim T() As String = Split(ProductSN, "-")

        ' salt is the sum of the character codes of every letter, case-insensitive, in all groups
        ' except the last. Digits and other characters add nothing. Example: "AB12-C3-4D58" gives
        ' 65+66 from "AB12" plus 67 from "C3", so 198.
        Dim salt As Integer = 0
        For i = 0 To T.Length - 2
            For ik = 65 To 90
                ' The scan runs backward over each character of the group, for every letter code
                ' from 65 to 90. A letter that appears twice is therefore added twice.
                For iG = T(i).Length To 1 Step -1
                    If Mid(T(i), iG, 1).ToUpper = Chr(ik) Then
                        salt = salt + ik
                    End If
                Next
            Next
        Next
        ' The checksum group must equal the hex form of salt*100. For the example, 198*100 =
        ' 19800, which is "4D58" in hex, so the key passes.
        If T(T.Length - 1).Trim = Hex(salt * 100).ToString.Trim Then
            tempRemoveN = True
            ' Passing keys are normalised: the last four characters are cut off, the dashes are
            ' removed, then every letter is removed. "AB12-C3-4D58" becomes "AB12-C3-", then
            ' "AB12C3", then "123". A key that fails the checksum is compared unchanged, dashes
            ' included.
            ProductSN = ProductSN.Remove(ProductSN.Length - 4, 4)
            ProductSN = ProductSN.Replace("-", "")
            For ik = 65 To 90
                ' Scanning from the end keeps the remaining indices valid while characters are
                ' removed.
                For iG = ProductSN.Length To 1 Step -1
                    If Mid(ProductSN, iG, 1).ToUpper = Chr(ik) Then
                        ProductSN = ProductSN.Remove(iG - 1, 1)
                    End If
                Next
            Next
        End If
        ' Registration holds only when the normalised key equals the string form of
        ' DecodeNew(CpuSN).
        If (DecodeNew(CpuSN).ToString = ProductSN) Then
            Copyrighted = True
        Else
            Copyrighted = False
        End If

        If Copyrighted = True Then
            fmMain1.lblClose.ForeColor = Color.White
        Else
            fmMain1.lblClose.ForeColor = Color.Yellow
        End If

        ' The info file is rebuilt after each change. It records VendorSN labelled "Product SN"
        ' and ProductSN labelled "Registry SN".
        If System.IO.File.Exists(ProductInfoPath) = True Then
            System.IO.File.Delete(ProductInfoPath)
        End If
        Dim tempstrE As String = ""
        tempstrE = "Product SN = " & VendorSN.ToString & vbNewLine & "Registry SN = " & ProductSN.ToString
        System.IO.File.WriteAllText(ProductInfoPath, tempstrE, System.Text.Encoding.UTF8)

        ' This message is shown whether or not the check passed.
        Dim rs = CustomMessageBox.cMessagebox.Show(Module_Language.Lan_rStr28, My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
    End Sub
    ''' <summary>
    ''' Loads the stored key, ensures a VendorName folder exists under My Documents, and enables the
    ''' entry controls only while unregistered. It then fills in the vendor serial, CPU data and
    ''' saved user details, centres the form, and rewrites the info file.
    ''' </summary>
    Private Sub KEYSN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ProductSN = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", VendorName & "SN", "")
            If System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & VendorName) = False Then
                System.IO.Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & VendorName)
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try
        ' When registered, entry fields and Button3 are locked and only Button4 stays usable. The
        ' Else branch is the exact inverse.
        If Copyrighted = True Then
            txtPW.Enabled = False
            TextBox1.Enabled = False

            txtSNMail.Enabled = False
            txtSNMane.Enabled = False
            txtResult.Enabled = False
            txtResult.Text = ProductSN
            Button3.Enabled = False
            Button4.Enabled = True
        Else
            txtPW.Enabled = True
            TextBox1.Enabled = True

            txtSNMail.Enabled = True
            txtSNMane.Enabled = True
            txtResult.Enabled = True
            txtResult.Text = ProductSN
            Button3.Enabled = True
            Button4.Enabled = False
        End If
        txtPW.Text = ProductSN
        ' An empty stored key is replaced by the all-zero pattern, which is the same value Button4
        ' writes on reset.
        If txtPW.Text.Trim = "" Then
            txtPW.Text = "000000-000000-000000-000000-000000-000000"
            ProductSN = "000000-000000-000000-000000-000000-000000"
        End If
        ' VendorSN is stored through EverEncode.TurnEncode (see Label15_Click) and is read back
        ' here through TurnUncode.
        VendorSN = EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "VendorSN", ""))
        TextBox1.Text = VendorSN
        txtPSN.Text = VendorSN
        lblCPUID.Text = GetCPUData()
        txtSNMane.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "UserName", "")
        txtSNMail.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "UserMail", "")
        ' TextBox1 ends up disabled in both branches above, so it is editable by no path shown
        ' here.
        TextBox1.Enabled = False
        ' Centres the form on the primary screen, not necessarily the screen the form opens on.
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Try
            If System.IO.File.Exists(ProductInfoPath) = True Then
                System.IO.File.Delete(ProductInfoPath)
            End If
            Dim tempstrE As String = ""
            tempstrE = "Product SN = " & VendorSN.ToString & vbNewLine & "Registry SN = " & ProductSN.ToString
            System.IO.File.WriteAllText(ProductInfoPath, tempstrE, System.Text.Encoding.UTF8)
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Digit handlers append to txtPW. They have no Handles clause, so they run only if they are
    ''' wired up elsewhere.
    ''' </summary>
    Private Sub lbl_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtPW.Text &= "1"
    End Sub

    Private Sub lbl_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtPW.Text &= "2"
    End Sub

    Private Sub lbl_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtPW.Text &= "3"
    End Sub

    Private Sub lbl_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtPW.Text &= "4"
    End Sub

    Private Sub lbl_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtPW.Text &= "5"
    End Sub

    Private Sub lbl_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtPW.Text &= "6"
    End Sub

    Private Sub lbl_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtPW.Text &= "7"
    End Sub

    Private Sub lbl_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtPW.Text &= "8"
    End Sub

    Private Sub lbl_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtPW.Text &= "9"
    End Sub

    Private Sub lbl_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtPW.Text &= "0"
    End Sub

    ''' <summary>
    ''' Backspace for txtPW. On empty text, Remove throws, and the exception is caught and logged
    ''' through debugAP.
    ''' </summary>
    Private Sub lbl_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            txtPW.Text = txtPW.Text.Remove(txtPW.Text.Length - 1, 1)
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Only left-button presses record the drag origin, matching the left-button check in
    ''' MouseMove.
    ''' </summary>
    Private Sub Label12_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label12.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            fmMove_X = e.X
            fmMove_Y = e.Y
        End If
    End Sub

    Private Sub Label12_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label12.MouseMove
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' e.X and e.Y are relative to Label12, which moves with the form. Adding the
                ' difference from the press point keeps the pointer over the same spot of the
                ' label.
                Me.Left += (e.X - fmMove_X)
                Me.Top += (e.Y - fmMove_Y)
            End If
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub

    Private Sub Label12_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label12.Click

    End Sub


    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Tab 2 shows Provider.rtf from the application folder read-only, if the file exists. Tab 1
    ''' puts focus on the key box.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        On Error Resume Next
        If TabControl1.SelectedIndex = 2 Then
            RichTextBox1.ReadOnly = True
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\Provider.rtf") Then
                RichTextBox1.LoadFile(My.Application.Info.DirectoryPath & "\Provider.rtf")
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            txtPW.Focus()
        ElseIf TabControl1.SelectedIndex = 0 Then
        End If
    End Sub

    Private Sub TabControl1_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.TabIndexChanged

    End Sub
    ''' <summary>
    ''' Writes to file number 1, so OpenLog must run first and CloseLog afterwards. Any error,
    ''' including a file that is not open, is silently skipped.
    ''' </summary>
    Public Sub WriteLog(ByRef data As String)
        On Error Resume Next
        WriteLine(1, data)
    End Sub

    Public Sub OpenLog()
        On Error Resume Next
        ' Opens temppp1 in append mode as file number 1, shared with WriteLog and CloseLog.
        FileOpen(1, temppp1, OpenMode.Append)
    End Sub

    Public Sub CloseLog()
        On Error Resume Next
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Server wait timeout: the eleventh tick shows the failure text, resets the counter and stops
    ''' the timer. Wall time depends on the timer's interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        WaitCount += 1
        If WaitCount > 10 Then
            WaitCount = 0
            txtResult.Text = "Can't connect server!!" & "please contact vendor."
            Timer1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Saves TextBox1 as the vendor serial in encoded form and reads it back decoded, so VendorSN
    ''' matches the stored value. An empty box stores the zero pattern as plain text.
    ''' </summary>
    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click
        Try
            If Not String.IsNullOrEmpty(TextBox1.Text) Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "VendorSN", EverEncode.TurnEncode(TextBox1.Text))
                VendorSN = EverEncode.TurnUncode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "VendorSN", ""))
            Else
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "VendorSN", "000000-000000-000000-000000")
                VendorSN = "000000-000000-000000-000000"
            End If

        Catch ex As Exception
            debugAP(ex)
        End Try
        ' Kept in a separate Try, so a registry failure above still lets the info file be
        ' rewritten.
        Try
            If System.IO.File.Exists(ProductInfoPath) = True Then
                System.IO.File.Delete(ProductInfoPath)
            End If
            Dim tempstrE As String = ""
            tempstrE = "Product SN = " & VendorSN.ToString & vbNewLine & "Registry SN = " & ProductSN.ToString
            System.IO.File.WriteAllText(ProductInfoPath, tempstrE, System.Text.Encoding.UTF8)
        Catch ex As Exception
            debugAP(ex)
        End Try
        Dim rs = CustomMessageBox.cMessagebox.Show("Completed", My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
    End Sub

    ''' <summary>
    ''' Online registration: requires name and e-mail, then connects and sends one request. The
    ''' reply arrives later in Winsock1_DataArrival.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If txtSNMane.Text.Trim = "" Then
                Dim rs = CustomMessageBox.cMessagebox.Show("Please type your name!! ", My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
                Exit Sub
            End If
            If txtSNMail.Text.Trim = "" Then
                Dim rs = CustomMessageBox.cMessagebox.Show("Please type your Email!", My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
                Exit Sub
            End If
            ' Disabled while the request is outstanding. Every failure path and every reply
            ' re-enables it.
            Button3.Enabled = False
            ' Closing first allows a repeat click to start a fresh connection.
            Winsock1.Close()
            Winsock1.Connect("registration-server.example", 2511)
            ' Polls the connection state up to ten times, with Delay(1000) between checks, and
            ' stops early once connected.
            For k = 1 To 10
                Delay(1000)
                If Winsock1.State = Winsock_Orcas.WinsockStates.Connected Then Exit For
            Next
            If Winsock1.State = Winsock_Orcas.WinsockStates.Connected Then
                ' Request format: fields joined by "%%%". It starts with "Reg", then carries CPU
                ' id, user name, product serial and e-mail, and ends with "EndReg".
                Winsock1.Send("Reg" & "%%%" & lblCPUID.Text & "%%%" & txtSNMane.Text & "%%%" & txtPSN.Text & "%%%" & txtSNMail.Text & "%%%" & "EndReg")
            Else
                Dim rs = CustomMessageBox.cMessagebox.Show("Can't connect server!!" & "Please contact vendor.", My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
                txtResult.Text = "Can't connect server!!" & "Please contact vendor."
                Button3.Enabled = True
            End If
        Catch ex As Exception
            Button3.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Reads one reply from clientSocket and interprets it with the same reply codes as
    ''' Winsock1_DataArrival. It also shows a message box for each error.
    ''' </summary>
    Private Sub getMessage()
        On Error Resume Next
        serverStream = clientSocket.GetStream()
        Dim buffSize As Int32
        ' The array covers indices 0 to 10024, so the buffer holds 10025 bytes. ASCII decoding
        ' converts the whole buffer, unused bytes included.
        Dim inStream(10024) As Byte
        buffSize = clientSocket.ReceiveBufferSize
        serverStream.Read(inStream, 0, buffSize)
        Dim returndata As String =
                  System.Text.Encoding.ASCII.GetString(inStream)

        readData = "" + returndata
        Button3.Enabled = True
        ' Replies are matched after trimming spaces. Anything that is not one of the listed codes
        ' falls to Case Else.
        Select Case Trim(readData)
            Case "ErrorCode"
                Dim rs = CustomMessageBox.cMessagebox.Show("Can't connect server!!" & "Please contact vendor.", My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
            Case "ErrorCode2"
                Dim rs = CustomMessageBox.cMessagebox.Show("Wrong Product Key!!" & "Please contact vendor.", My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
                txtResult.Text = "Wrong Product Key!!" & "Please contact vendor."
            Case "ErrorCode3"
                Dim rs = CustomMessageBox.cMessagebox.Show("Wrong Product Key!!" & "Please contact vendor.", My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
                txtResult.Text = "Wrong Product Key!!" & "Please contact vendor."
            Case "ErrorCode4"
                Dim rs = CustomMessageBox.cMessagebox.Show("The Products Key had registered already!!" & "Please contact vendor.", My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
                txtResult.Text = "The Product Key had registered already!!" & "Please contact vendor."
            ' An exactly matching "TrailCode1" stops here and takes no action.
            Case "TrailCode1"
            Case Else
                ' A successful reply starts with "SN" (any case) and contains "END". Example:
                ' "SN%%%111111%%%222222%%%333333%%%444444%%%555555%%%666666%%%END" yields
                ' "111111-222222-333333-444444-555555-666666".
                If UCase(Microsoft.VisualBasic.Left(readData, 2)) = "SN" And readData.ToUpper.Contains("END") Then
                    Dim T() As String = Split(readData, "%%%")
                    txtResult.Text = T(1) & "-" & T(2) & "-" & T(3) & "-" & T(4) & "-" & T(5) & "-" & T(6)
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "UserName", txtSNMane.Text)
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "UserMail", txtSNMail.Text)
                    ' Marks the copy registered without running the checksum or DecodeNew check
                    ' that KeysnButton1_Click applies.
                    Copyrighted = True
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", VendorName & "SN", txtResult.Text)

                    If Copyrighted = True Then
                        fmMain1.lblClose.ForeColor = Color.White
                    Else
                        fmMain1.lblClose.ForeColor = Color.Yellow
                    End If
                    ProductSN = txtResult.Text
                    Dim tempstrD As String = ""
                    tempstrD = "Product SN = " & VendorSN.ToString & vbNewLine & "Registry SN = " & txtResult.Text
                    System.IO.File.WriteAllText(ProductInfoPath, tempstrD, System.Text.Encoding.UTF8)
                    SendToBack()
                    Dim rs = CustomMessageBox.cMessagebox.Show("Succeed!! ", My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
                    Button3.Enabled = False
                    Button4.Enabled = True
                    Button5.Enabled = False
                    txtResult.Enabled = False
                    txtSNMane.Enabled = False
                    txtSNMail.Enabled = False
                ElseIf readData = "TrailCode1" Then
                    txtResult.Text = "It's trial version, you can use it for 15000 minutes"
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "UserName", txtSNMane.Text)
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "UserMail", txtSNMail.Text)
                    DBModule1.ClearDB2()
                Else

                End If
        End Select
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", VendorName & "SN", "000000-000000-000000-000000-000000-000000")
        ProductSN = "000000-000000-000000-000000-000000-000000"
        Copyrighted = False
        If Copyrighted = True Then
            fmMain1.lblClose.ForeColor = Color.White
        Else
            fmMain1.lblClose.ForeColor = Color.Yellow
        End If

        txtResult.Text = "000000-000000-000000-000000-000000-000000"
        Dim rs = CustomMessageBox.cMessagebox.Show("Succeed!! ", My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
        Button3.Enabled = True
        Button4.Enabled = False
        Button5.Enabled = True
        txtResult.Enabled = True
        txtSNMane.Enabled = True
        txtSNMail.Enabled = True
    End Sub

    ''' <summary>
    ''' Offline activation: the key typed in txtResult must equal DecodeNew(CpuSN) exactly, dashes
    ''' and all. Unlike KeysnButton1_Click, no checksum group is stripped first.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If DecodeNew(CpuSN) = txtResult.Text Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "UserName", txtSNMane.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "UserMail", txtSNMail.Text)
            Copyrighted = True
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", VendorName & "SN", txtResult.Text)

            If Copyrighted = True Then
                fmMain1.lblClose.ForeColor = Color.White
            Else
                fmMain1.lblClose.ForeColor = Color.Yellow
            End If
            ProductSN = txtResult.Text
            Dim tempstrE As String = ""
            tempstrE = "Product SN = " & VendorSN.ToString & vbNewLine & "Registry SN = " & txtResult.Text
            ' WriteAllText replaces any existing file, so no delete is needed before it.
            System.IO.File.WriteAllText(ProductInfoPath, tempstrE, System.Text.Encoding.UTF8)
            SendToBack()
            Dim rs = CustomMessageBox.cMessagebox.Show("Succeed!! ", My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
            ' Called only after a successful activation, after the success message has been shown.
            DBModule1.ClearDB2()
            Button3.Enabled = False
            Button4.Enabled = True
            Button5.Enabled = False
            txtResult.Enabled = False
            txtSNMane.Enabled = False
            txtSNMail.Enabled = False
        Else
            ' A failed match leaves all stored values untouched and only re-enables the entry
            ' controls.
            SendToBack()
            Dim rs = CustomMessageBox.cMessagebox.Show("Wrong Lic!! ", My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
            Button3.Enabled = True
            Button4.Enabled = False
            Button5.Enabled = True
            txtResult.Enabled = True
            txtSNMane.Enabled = True
            txtSNMail.Enabled = True
        End If
    End Sub

#Enable Warning IDE1006 ' 命名樣式
    Private Sub Winsock1_DataArrival(sender As Object, e As Winsock_Orcas.WinsockDataArrivalEventArgs) Handles Winsock1.DataArrival
        On Error Resume Next
        Dim data As Object
        ' Get returns the received data as an object. Converting it to a string lets the reply be
        ' matched as text.
        data = Winsock1.Get()
        Dim returndata As String =
        data.ToString()
        readData = "" + returndata
        Button3.Enabled = True
        ' There is no dedicated "TrailCode1" case here, so the trial reply reaches Case Else and
        ' is handled by the ElseIf branch below.
        Select Case Trim(readData)
            Case "ErrorCode"
                txtResult.Text = "Can't connect server!!" & "Please contact vendor."
            Case "ErrorCode2"
                txtResult.Text = "Wrong Product Key!!" & "Please contact vendor."
            Case "ErrorCode3"
                txtResult.Text = "Wrong Product Key!!" & "Please contact vendor."
            Case "ErrorCode4"
                txtResult.Text = "The Product Key had registered already!!" & "Please contact vendor."
            Case Else
                ' The reply must have at least seven "%%%" fields. Indices 1 to 6 become the six
                ' dash-separated groups of the stored key.
                If UCase(Microsoft.VisualBasic.Left(readData, 2)) = "SN" And readData.ToUpper.Contains("END") Then
                    Dim T() As String = Split(readData, "%%%")
                    txtResult.Text = T(1) & "-" & T(2) & "-" & T(3) & "-" & T(4) & "-" & T(5) & "-" & T(6)
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "UserName", txtSNMane.Text)
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "UserMail", txtSNMail.Text)
                    ' Registration is accepted from the server reply alone, and the reply key is
                    ' written to the registry as-is.
                    Copyrighted = True
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", VendorName & "SN", txtResult.Text)

                    If Copyrighted = True Then
                        fmMain1.lblClose.ForeColor = Color.White
                    Else
                        fmMain1.lblClose.ForeColor = Color.Yellow
                    End If
                    ProductSN = txtResult.Text
                    Dim tempstrD As String = ""
                    tempstrD = "Product SN = " & VendorSN.ToString & vbNewLine & "Registry SN = " & txtResult.Text
                    System.IO.File.WriteAllText(ProductInfoPath, tempstrD, System.Text.Encoding.UTF8)
                    ' Done before the success message, as in Button5_Click.
                    SendToBack()
                    Dim rs = CustomMessageBox.cMessagebox.Show("Succeed!! ", My.Application.Info.Title.ToString, CustomMessageBox.cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information, "", "")
                    Button3.Enabled = False

                    Button4.Enabled = True

                    Button5.Enabled = False

                    txtResult.Enabled = False

                    txtSNMane.Enabled = False

                    txtSNMail.Enabled = False

                ElseIf readData = "TrailCode1" Then

                    ' Trial path: stores the user details and clears data through
                    ' DBModule1.ClearDB2. It does not mark the copy registered.
                    txtResult.Text = "It's trial version, you can use it for 15000 minutes"
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "UserName", txtSNMane.Text)
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\SN", "UserMail", txtSNMail.Text)

                    DBModule1.ClearDB2()

                Else
                End If
        End Select
    End Sub
End Class
