Imports System.IO

''' <summary>
''' The main console: the pages (side-menu buttons with their panels of function buttons) laid out
''' from ui.tab, IncSubClass.tab and SubClass1.tab, the option controls, and the trial counter.
''' Running a function button is GenShoot's work.
''' </summary>
Public Class fmMain

    Public KeyboardHook As New KeyboardHook
    Public m_fmButtonEdit As New fmButtonEdit
    ''' <summary>Name of the function button being edited.</summary>
    Public NowSubClass As String = ""
    ''' <summary>True while the category (left) buttons are being edited.</summary>
    Public IncEdited As Boolean = False
    ''' <summary>Set True to stop SaverFunc.</summary>
    Public IsSaverStop As Boolean = False
    ''' <summary>Cached Setting\FirstPage.</summary>
    Public FirstPageName As String = ""

    Private SettingKey As String = "HKEY_CURRENT_USER\Software\" & VendorName & "\Setting"

    ''' <summary>
    ''' Reads the data files with the existing readers, then lays out the screen. fmLogin has read
    ''' ui.tab into MyMainUI before.
    ''' </summary>
    Private Sub fmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FrmStatus_FmMain = eFrmStatus.fmMain
        Bounds = Screen.PrimaryScreen.Bounds
        ' A second copy of the program restores this window from the handle stored here.
        My.Computer.Registry.SetValue(SettingKey, "MainHandle", Handle.ToString)
        ' The layout files are drawn for a screen DefineMainWidth wide.
        frmRatio = Screen.PrimaryScreen.Bounds.Width / DefineMainWidth
        FontChange()
        SoundName()

        ReadInc2IncContent(IncSubClassPath)
        ReadSubClass12SubClass1Content(SubClass1Path)
        ReadDogData2subClass1Content(DogDataPath)
        ReadRemoteData2RemoteContent()
        ReadZWaveData2ZWaveContent()
        ReadSaverData2SaverContent()
        ReadSchTAB2Schedule()
        ReadSerialDevice()
        ReadHomeIDName()

        BackgroundImage = LoadImage(MyMainUI.MainBG_PIC)
        BackgroundImageLayout = ImageLayout.Stretch
        If Not IsNothing(MyMainUI.UserLogo_Left) Then
            picUserLogo.Image = LoadImage(MyMainUI.UserLogo)
            picUserLogo.SetBounds(MyMainUI.UserLogo_Left * frmRatio, MyMainUI.UserLogo_Top * frmRatio, MyMainUI.UserLogo_Width * frmRatio, MyMainUI.UserLogo_Height * frmRatio)
            picUserLogo.Visible = True
        End If
        With SubClassContentPanel
            .SetBounds(MyMainUI.SubClassContentPanel_Left * frmRatio, MyMainUI.SubClassContentPanel_Top * frmRatio, MyMainUI.SubClassContentPanel_Width * frmRatio, MyMainUI.SubClassContentPanel_Height * frmRatio)
            .BackgroundImage = LoadImage(MyMainUI.SubClassContentPanel)
            .BackgroundImageLayout = ImageLayout.Stretch
            .BackColor = Color.Transparent
        End With
        Controls.Add(SubClassContentPanel)
        With TitleLabel
            .SetBounds(MyMainUI.TitleLabel_Left * frmRatio, MyMainUI.TitleLabel_Top * frmRatio, MyMainUI.TitleLabel_Width * frmRatio, MyMainUI.TitleLabel_Height * frmRatio)
            .BackgroundImage = LoadImage(MyMainUI.TitleLabel)
            .BackgroundImageLayout = ImageLayout.Stretch
            .BackColor = Color.Transparent
            .ForeColor = Color.FromKnownColor(MyMainUI.TitleLabelColor)
            .Font = MainUIFont
            .TextAlign = ContentAlignment.MiddleCenter
        End With
        Controls.Add(TitleLabel)
        ' IncTitleEdit sits at the right end of the title and switches the page edit mode.
        With IncTitleEdit
            .Text = "EDIT"
            .Font = SchFont
            .ForeColor = Color.White
            .BackColor = Color.DimGray
            .FlatStyle = FlatStyle.Flat
            .Size = New Size(80 * frmRatio, SchFont.Height + 10)
            .Left = TitleLabel.Right - .Width - 5
            .Top = TitleLabel.Top + (TitleLabel.Height - .Height) / 2
        End With
        Controls.Add(IncTitleEdit)
        AddHandler IncTitleEdit.Click, AddressOf IncTitleEdit_Click

        LoadIncSubclassLbl()
        LoadPagePanel()
        ShowFirstPage()

        MyFormLanguage()
        ShowTrailColor()
        HandleSQLCe()
        HandleWebDB()
        LoadWebSetting()
        IncTitleEdit.BringToFront()
        pnlOption.BringToFront()
        ' The trial counter counts minutes of use; DBModule1 keeps TrailCopyrighted from it.
        TimerTrail.Enabled = True
        StartAutomation()
        StartRemoteControl()
        StartVoice()
    End Sub

    ''' <summary>
    ''' An image file under BasePath, or Nothing when the file is missing.
    ''' </summary>
    Friend Shared Function LoadImage(ByVal path As String) As Image
        If File.Exists(path) Then
            Using fs As FileStream = File.OpenRead(path)
                Return New Bitmap(Image.FromStream(fs))
            End Using
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' A file's path relative to BasePath (e.g. \Pic\porch.png), comparing \ and / alike (Mono's
    ''' dialogs give / where BasePath holds \); a file outside BasePath comes back whole.
    ''' </summary>
    Friend Shared Function BaseRelative(ByVal file As String) As String
        If Not file.Replace("/", "\").StartsWith(BasePath.Replace("/", "\")) Then Return file
        Return file.Substring(BasePath.Length).Replace("/", "\")
    End Function

    ''' <summary>
    ''' Builds IncSubClassBtn() and IncSubClassText(), one button and caption per page of
    ''' IncContent, drawn as the page editor draws them.
    ''' </summary>
    Public Sub LoadIncSubclassLbl()
        If Not IsNothing(IncSubClassBtn) Then
            For i As Integer = 0 To IncSubClassBtn.Length - 1
                If Not IsNothing(IncSubClassBtn(i)) Then IncSubClassBtn(i).Dispose()
                If Not IsNothing(IncSubClassText(i)) Then IncSubClassText(i).Dispose()
            Next
        End If
        ReDim IncSubClassBtn(IncContent.Length - 1)
        ReDim IncSubClassText(IncContent.Length - 1)
        For i As Integer = 0 To IncContent.Length - 1
            IncSubClassBtn(i) = New Label
            IncSubClassText(i) = New Label
            Controls.Add(IncSubClassBtn(i))
            Controls.Add(IncSubClassText(i))
            Try
                fmLeftButtonEdit.ShowLeftButton(i, IncSubClassBtn(i), IncSubClassText(i))
            Catch ex As Exception
                debugAP(ex)
            End Try
            AddHandler IncSubClassBtn(i).Click, AddressOf IncSubClassBtnClick
            AddHandler IncSubClassText(i).Click, AddressOf IncSubClassBtnClick
        Next
    End Sub

    ''' <summary>
    ''' The fields of button sn's item in a page's IncFunction (SN=icon=left=top=width=height);
    ''' Nothing when the page does not hold the button.
    ''' </summary>
    Friend Shared Function PageItem(ByVal page As sIncSubclassContent, ByVal sn As String) As String()
        Dim item As String = Split(page.IncFunction & "", "$").FirstOrDefault(Function(k) Split(k, "=")(0).Trim = sn)
        Return If(IsNothing(item), Nothing, Split(item, "="))
    End Function

    ''' <summary>
    ''' Builds PagePanel(), one panel per page over SubClassContentPanel, holding the function
    ''' buttons of the page's IncFunction items (SN=icon=left=top=width=height). lblSubClass1(),
    ''' lblSubClassText() and lblSubClassStatusValue() are indexed by button SN.
    ''' </summary>
    Public Sub LoadPagePanel()
        If Not IsNothing(PagePanel) Then
            For Each pnl As Panel In PagePanel
                If Not IsNothing(pnl) Then pnl.Dispose()
            Next
        End If
        Dim maxSN As Integer = 0
        If Not IsNothing(SubClass1Content) Then
            For Each g As sGenContent In SubClass1Content
                maxSN = Math.Max(maxSN, g.SN)
            Next
        End If
        ReDim lblSubClass1(maxSN)
        ReDim lblSubClassText(maxSN)
        ReDim lblSubClassStatusValue(maxSN)
        ReDim PagePanel(IncContent.Length - 1)

        For i As Integer = 0 To IncContent.Length - 1
            PagePanel(i) = New Panel
            With PagePanel(i)
                .Name = IncContent(i).cName
                .Bounds = SubClassContentPanel.Bounds
                .BackgroundImage = SubClassContentPanel.BackgroundImage
                .BackgroundImageLayout = ImageLayout.Stretch
                .BackColor = Color.Transparent
                .Visible = False
            End With
            Controls.Add(PagePanel(i))
            PagePanel(i).BringToFront()
            If IsNothing(IncContent(i).IncFunction) Then Continue For

            For Each item As String In Split(IncContent(i).IncFunction, "$")
                Dim f() As String = Split(item, "=")
                Dim g As sGenContent = Nothing
                If Not IsNothing(SubClass1Content) Then g = Array.Find(SubClass1Content, Function(k) k.SN.ToString = f(0).Trim)
                If IsNothing(g) Then Continue For
                Try
                    Dim sn As Integer = g.SN
                    lblSubClass1(sn) = New CustomLabel
                    With lblSubClass1(sn)
                        .Name = g.cName
                        .Tag = g.SN & "|" & g.cName
                        .Text = ""
                        .Font = SmallFont
                        .ForeColor = Color.FromKnownColor(MyMainUI.RightButtonColor)
                        .BackColor = Color.Transparent
                        .BackgroundImageLayout = ImageLayout.Stretch
                        If f.Length >= 6 Then
                            .SetBounds(f(2) * frmRatio, f(3) * frmRatio, f(4) * frmRatio, f(5) * frmRatio)
                            .BackgroundImage = LoadImage(BasePath & f(1))
                        Else
                            .SetBounds(g.cLeft * frmRatio, g.cTop * frmRatio, g.cWidth * frmRatio, g.cHeight * frmRatio)
                        End If
                        If IsNothing(.BackgroundImage) Then .BackgroundImage = LoadImage(BasePath & MyMainUI.NewDefualtImage)
                    End With
                    lblSubClassStatusValue(sn) = New Label
                    With lblSubClassStatusValue(sn)
                        .Tag = lblSubClass1(sn).Tag
                        .Text = ""
                        .Font = SmallFont
                        .ForeColor = Color.FromKnownColor(MyMainUI.StatusFontColor)
                        .BackColor = Color.Transparent
                        .TextAlign = ContentAlignment.TopCenter
                        .Dock = DockStyle.Top
                        .Height = SmallFont.Height
                    End With
                    lblSubClass1(sn).Controls.Add(lblSubClassStatusValue(sn))
                    lblSubClassText(sn) = New Label
                    With lblSubClassText(sn)
                        .Name = g.cName
                        .Tag = lblSubClass1(sn).Tag
                        .Text = g.cName
                        .Font = NewTextFont
                        .ForeColor = Color.FromKnownColor(MyMainUI.RightButtonColor)
                        .BackColor = Color.Transparent
                        .AutoSize = True
                        ' The caption is centred 1 * frmRatio pixels below its button.
                        .Top = lblSubClass1(sn).Bottom + 1 * frmRatio
                        .Left = lblSubClass1(sn).Left + (lblSubClass1(sn).Width - .PreferredWidth) / 2
                    End With
                    PagePanel(i).Controls.Add(lblSubClass1(sn))
                    PagePanel(i).Controls.Add(lblSubClassText(sn))
                    AddHandler lblSubClass1(sn).Click, AddressOf ShowGen
                    AddHandler lblSubClassText(sn).Click, AddressOf ShowGen
                Catch ex As Exception
                    debugAP(ex)
                End Try
            Next
        Next
    End Sub

    ''' <summary>
    ''' A click on a side-menu button or its caption (both are named after the page) shows that
    ''' page; in page edit mode it opens the page editor for it instead.
    ''' </summary>
    Public Sub IncSubClassBtnClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim page As String = sender.Name
        NowINCSubClass = page
        TitleLabel.Text = page
        IncTitleEdit.Tag = page
        If IncEdited Then
            Dim i As Integer = Array.FindIndex(IncSubClassBtn, Function(k) Not IsNothing(k) AndAlso Not k.IsDisposed AndAlso k.Name = page)
            If i < 0 Then Exit Sub
            ' Edits go to LeftlblAfterEdit; Cancel restores LeftlblBeforeEdit: both are this button.
            LeftlblBeforeEdit = IncSubClassBtn(i)
            LeftlblAfterEdit = IncSubClassBtn(i)
            LeftlblAfterEditText = IncSubClassText(i)
            Enabled = False
            fmLeftButtonEdit.initComponent2()
            fmLeftButtonEdit.Show()
            Exit Sub
        End If
        IncTitleEdit.Visible = True
        IncTitleEdit.BackColor = Color.DimGray
        For Each pnl As Panel In PagePanel
            If IsNothing(pnl) OrElse pnl.IsDisposed Then Continue For
            pnl.Visible = (pnl.Name = page)
            If pnl.Visible Then pnl.BringToFront()
        Next
    End Sub

    ''' <summary>
    ''' Shows the home page named in Setting\FirstPage, or the top-left page when there is none.
    ''' </summary>
    Public Sub ShowFirstPage()
        FirstPageName = My.Computer.Registry.GetValue(SettingKey, "FirstPage", "") & ""
        For Each btn As Label In IncSubClassBtn
            If Not IsNothing(btn) AndAlso Not btn.IsDisposed AndAlso btn.Name = FirstPageName Then
                IncSubClassBtnClick(btn, Nothing)
                Exit Sub
            End If
        Next
        ClickLeftLeftTopButton()
    End Sub

    ''' <summary>
    ''' Shows the page of the side-menu button nearest the top-left corner (the topmost, then the
    ''' leftmost), e.g. after a page was deleted.
    ''' </summary>
    Public Sub ClickLeftLeftTopButton()
        LeftTop_LeftLabel = Nothing
        For Each btn As Label In IncSubClassBtn
            If IsNothing(btn) OrElse btn.IsDisposed Then Continue For
            If IsNothing(LeftTop_LeftLabel) OrElse btn.Top < LeftTop_LeftLabel.Top OrElse (btn.Top = LeftTop_LeftLabel.Top And btn.Left < LeftTop_LeftLabel.Left) Then
                LeftTop_LeftLabel = btn
            End If
        Next
        If Not IsNothing(LeftTop_LeftLabel) Then IncSubClassBtnClick(LeftTop_LeftLabel, Nothing)
    End Sub

    ''' <summary>
    ''' Non-zero when the text holds a character the data files use as a separator (or that
    ''' Lan_rStr13 forbids): the 1-based position of the first one.
    ''' </summary>
    Public Function StrCheckChr(ByVal text As String) As Integer
        Return text.IndexOfAny("()@#$|;/\,=:".ToCharArray) + 1
    End Function

    ''' <summary>
    ''' Appends a page row to IncSubClass.tab below the last side-menu button, in the format
    ''' ReadInc2IncContent reads, reloads the pages and shows the new one.
    ''' </summary>
    Public Sub AddPage()
        Dim last As sIncSubclassContent = IncContent(IncContent.Length - 1)
        Dim sn As Integer = 0
        For Each inc As sIncSubclassContent In IncContent
            sn = Math.Max(sn, inc.SN)
        Next
        sn += 1
        Dim name As String = Lan_rStr49.Trim & sn
        File.AppendAllText(IncSubClassPath, vbCrLf & "S," & sn & "," & name & "," & last.cLeft & "," & (Val(last.cTop) + Val(last.cHeight) + 30) & "," & last.cWidth & "," & last.cHeight & ", Description ,,,E", System.Text.Encoding.UTF8)
        ReadInc2IncContent(IncSubClassPath)
        LoadIncSubclassLbl()
        LoadPagePanel()
        IncSubClassBtnClick(IncSubClassBtn(IncSubClassBtn.Length - 1), Nothing)
    End Sub

    ''' <summary>
    ''' Runs the operating system's command for a PC power key (the Tag of btnShutdown, btnRestart
    ''' and btnLogOff, also stored by schedules).
    ''' </summary>
    Public Sub RunPowerAction(ByVal tag As String)
        Dim args As String
        Select Case tag
            Case "SHUTDOWN" : args = "/s /t 0"
            Case "RESTART" : args = "/r /t 0"
            Case "LOG OFF" : args = "/l"
            Case Else : Exit Sub
        End Select
        Dim p As New ProcessStartInfo("shutdown", args)
        p.UseShellExecute = False
        Process.Start(p)
    End Sub

    Private Sub IncTitleEdit_Click(sender As Object, e As EventArgs)
        IncEdited = Not IncEdited
        IncTitleEdit.BackColor = If(IncEdited, Color.OrangeRed, Color.DimGray)
    End Sub

    Private Sub DropDownOption_Click(sender As Object, e As EventArgs) Handles DropDownOption.Click
        pnlOption.Left = ClientSize.Width - pnlOption.Width
        pnlOption.Visible = Not pnlOption.Visible
        pnlOption.BringToFront()
    End Sub

    ''' <summary>
    ''' MyFormLanguage sets the radio buttons itself, so only a click switches the language.
    ''' </summary>
    Private Sub rdLanguage_Click(sender As Object, e As EventArgs) Handles rdCHT.Click, rdCHS.Click, rdEn.Click
        If sender Is rdCHT Then
            MyLangSetting = "CHT"
        ElseIf sender Is rdCHS Then
            MyLangSetting = "CHS"
        Else
            MyLangSetting = "ENG"
        End If
        MyLanguage()
        MyFormLanguage()
        VoiceLanguageChanged()
    End Sub

    Private Sub lblSound2_Click(sender As Object, e As EventArgs) Handles lblSound2.Click
        ClickSound = If(ClickSound = "1", "0", "1")
        My.Computer.Registry.SetValue(SettingKey, "ClickSound", ClickSound)
        FuncDesc.Text = lblSound2.Text & " " & If(ClickSound = "1", Lan_rStr2016011_001, Lan_rStr2016011_002)
        If ClickSound = "1" Then PlayBackgroundSoundFile(wave1)
    End Sub

    Private Sub lblClose_Click(sender As Object, e As EventArgs) Handles lblClose.Click
        closeNetworkControl()
        DBModule1.CloseDB2()
        End
    End Sub

    Private Sub CPUlbl_Click(sender As Object, e As EventArgs) Handles CPUlbl.Click
        fmModuleManager1.Show()
        fmModuleManager1.BringToFront()
    End Sub

    ''' <summary>
    ''' The schedule editor stays open beside the screen: a click on a function button then picks
    ''' the button to schedule (ShowGen).
    ''' </summary>
    Private Sub BtnSchedule_Click(sender As Object, e As EventArgs) Handles BtnSchedule.Click
        SchEdit = True
        frmSch.Show()
        frmSch.BringToFront()
    End Sub

    Private Sub CCTV_Click(sender As Object, e As EventArgs) Handles CCTV.Click
        fmCCTV.Show()
        fmCCTV.BringToFront()
    End Sub

    ''' <summary>
    ''' Changes the Set-up user's password (PW\AdvUser).
    ''' </summary>
    Private Sub lblChangePW_Click(sender As Object, e As EventArgs) Handles lblChangePW.Click
        fmChangePW.AdvPW = AdvUserPW
        If fmChangePW.ShowDialog(Me) = DialogResult.OK Then
            AdvUserPW = fmChangePW.NewPW
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\PW", "AdvUser", EverEncode.TurnEncode(AdvUserPW))
        End If
    End Sub

    Private Sub lblKeySN2_Click(sender As Object, e As EventArgs) Handles lblKeySN2.Click
        KEYSN.ShowDialog(Me)
    End Sub

    Private Sub lblPushNotification2_Click(sender As Object, e As EventArgs) Handles lblPushNotification2.Click
        fmPushNotiHistory.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The @Com alarm settings, shown with the stored GlobalSetting values.
    ''' </summary>
    Private Sub btnAtDog_Click(sender As Object, e As EventArgs) Handles btnAtDog.Click
        fmDogEdit.ckDogAutoAlarm.Checked = (GetSetting("BraraNix", "GlobalSetting", "DogAutoAlarm", "false").ToLower = "true")
        fmDogEdit.UdSec.Value = Val(GetSetting("BraraNix", "GlobalSetting", "DogAutoAlarmDelay", "30"))
        fmDogEdit.ShowDialog(Me)
    End Sub

    Private Sub btnSpeechRecognition_Click(sender As Object, e As EventArgs) Handles btnSpeechRecognition.Click
        If MyLangSetting = "ENG" Then
            fmSpeechSettingEn.ShowDialog(Me)
        Else
            fmSpeechSetting.ShowDialog(Me)
        End If
    End Sub

    Private Sub lblRemoteControl_Click(sender As Object, e As EventArgs) Handles lblRemoteControl.Click
        AskP2PAccountSettings.ShowDialog(Me)
    End Sub

    Private Sub FunctionKeySettingToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles FunctionKeySettingToolStripMenuItem2.Click
        fmFunctionKeySetting.ShowDialog(Me)
    End Sub

    Private Sub btnAddLeftButton2_Click(sender As Object, e As EventArgs) Handles btnAddLeftButton2.Click
        If cMessagebox.Show(Lan_rStr16, My.Application.Info.Title, cMessagebox.MessageBoxButtons.YesNo, MessageBoxIcon.Question, "", ClickSound) = cMessagebox.DialogResult.Yes Then
            AddPage()
        End If
    End Sub

    Private Sub btnAddRightButton2_Click(sender As Object, e As EventArgs) Handles btnAddRightButton2.Click
        m_fmButtonEdit.AddButton()
    End Sub

    Private Sub btnPower_Click(sender As Object, e As EventArgs) Handles btnShutdown.Click, btnRestart.Click, btnLogOff.Click
        RunPowerAction(sender.Tag)
    End Sub

    ''' <summary>
    ''' Shows the login again, so that the Set-up user can log in.
    ''' </summary>
    Private Sub SettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingToolStripMenuItem.Click
        fmLogin.Show()
        fmLogin.BringToFront()
    End Sub

    Private Sub TimerTrail_Tick(sender As Object, e As EventArgs) Handles TimerTrail.Tick
        DBModule1.UpdateDB2()
    End Sub

    Private Sub TimerPBar_Tick(sender As Object, e As EventArgs) Handles TimerPBar.Tick
        PBar.Value = If(PBar.Value = PBar.Maximum, 0, PBar.Value + 1)
    End Sub
End Class
