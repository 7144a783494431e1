' Shows a browser pane under an address box, with Enter, Save Url and Del Url buttons, and keeps
' saved addresses one per line in the file at UrlPath. On load the form attaches its handlers,
' builds and places the controls in LoadCCTV, navigates to the default address, and then sizes
' itself to SubClassContentPanel, which raises Resize and lays the controls out again. The Enter
' key, a list pick and the Enter button all go through Navigate. Save and delete rewrite the file
' through OtherUrls and then reload the list from it. Closing only hides the form.
Imports System.IO
Imports System.Text

Public Class fmCCTV

    Public ComboUrl As ComboBox = New ComboBox()
    Public EnterUrl As Button = New Button
    Public ClosePanel As Button = New Button
    Public SaveUrlBtn As Button = New Button
    Public DelUrlBtn As Button = New Button
    Public CCTVSize As Integer = 0
    Public Web1 As WebBrowser = New WebBrowser

    Public Sub LoadCCTV()
        ' With On Error Resume Next, a failing line is skipped and the next one runs, so one bad
        ' step does not stop the rest of the layout.
        On Error Resume Next
        Font = MainUIFont
        Me.Text = "H.O.T"

        Controls.Add(ComboUrl)
        Controls.Add(EnterUrl)
        Controls.Add(SaveUrlBtn)
        Controls.Add(DelUrlBtn)
        Controls.Add(Web1)

        With ComboUrl
            .Width = Width - 10
            .Height = 40
            .Left = 0
            .Top = 40
            .Font = Module1.remoteFont
            .Visible = True
            ' Creating an empty file on first run lets ReadAllLines succeed; an empty file gives
            ' an empty array, so both loops do nothing.
            If Not IO.File.Exists(UrlPath) Then System.IO.File.WriteAllText(UrlPath, "", System.Text.Encoding.UTF8)
            Dim allUrl() As String = System.IO.File.ReadAllLines(UrlPath, System.Text.Encoding.UTF8)
            Dim ComboAdd As Integer
            ComboUrl.Items.Clear()
            For ComboAdd = 0 To allUrl.Length - 1
                ComboUrl.Items.Add(allUrl(ComboAdd))
            Next

            ' The loop walks backwards so that RemoveAt does not shift the indexes still to be
            ' checked; items that trim to "" or "/" are dropped.
            For ComboAdd = allUrl.Length - 1 To 0 Step -1
                If ComboUrl.Items(ComboAdd).trim = "" Or ComboUrl.Items(ComboAdd).trim = "/" Then
                    ComboUrl.Items.RemoveAt(ComboAdd)
                End If
            Next

            ' Navigate needs this text to be set here, because the form's Load handler calls
            ' EnterUrl_Click right after LoadCCTV.
            ComboUrl.Text = "http://www.homesite.example/"
        End With

        With EnterUrl
            ' The three buttons share one row in thirds; Width / 3 is a Double that is rounded
            ' into the Integer property. For a Width of 601 the buttons are 200 wide, with Left at
            ' 0, 200 and 401.
            .Width = Width / 3
            .Height = 40
            .Left = 0
            .Font = remoteFont
            .Top = ComboUrl.Top + ComboUrl.Height + 1
            .Visible = True
            .Text = "Enter"
            .TextAlign = ContentAlignment.MiddleCenter
        End With

        With SaveUrlBtn
            .Font = remoteFont
            .Width = Width / 3
            .Height = 40
            .Left = Width / 3
            .Top = ComboUrl.Top + ComboUrl.Height + 1
            .Text = "Save Url"
            .TextAlign = ContentAlignment.MiddleCenter
            .Visible = True
        End With

        With DelUrlBtn
            .Font = remoteFont
            .Width = Width / 3
            .Height = 40
            .Left = Width * 2 / 3
            .Top = ComboUrl.Top + ComboUrl.Height + 1
            .Visible = True
            .Text = "Del Url"
            .TextAlign = ContentAlignment.MiddleCenter
        End With

        With Web1
            .Top = DelUrlBtn.Top + DelUrlBtn.Height
            ' With the combo top at 40 and combo and buttons 40 high, a 500-high form gives 500 -
            ' 120 - 10 = 370. Docking at the bottom then sets the position, so the Top and Left
            ' here are replaced.
            .Height = Me.Height - (DelUrlBtn.Height + ComboUrl.Height + ComboUrl.Top) - 10
            .Dock = DockStyle.Bottom
            .Left = 0
            .Width = Width
            .ScriptErrorsSuppressed = True
            .Visible = True
            .ScrollBarsEnabled = True
        End With
    End Sub

    Private Sub fmCCTV_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Me.Hide()
        ' Every close is cancelled, whatever its reason, so the form and its browser stay alive
        ' and can be shown again.
        e.Cancel = True
    End Sub

    Private Sub fmCCTV_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Handlers are attached before LoadCCTV and EnterUrl_Click run, so the first navigation
        ' already raises Navigated, which updates the combo text.
        AddHandler ComboUrl.GotFocus, AddressOf ComboUrl_GotFocus
        AddHandler ComboUrl.LostFocus, AddressOf ComboUrl_LostFocus
        AddHandler ComboUrl.SelectedIndexChanged, AddressOf ComboUrl_SelectedIndexChanged
        AddHandler ComboUrl.KeyDown, AddressOf ComboUrlKeyDown
        AddHandler EnterUrl.Click, AddressOf EnterUrl_Click
        AddHandler SaveUrlBtn.Click, AddressOf SaveUrlBtn_Click
        AddHandler DelUrlBtn.Click, AddressOf DelUrlBtn_Click
        AddHandler Web1.Navigated, AddressOf web1_Navigated

        LoadCCTV()
        EnterUrl_Click()
        ' Changing the size here raises Resize, which lays the controls out again for the new
        ' width.
        Me.Left = SubClassContentPanel.Left
        Me.Top = SubClassContentPanel.Top + 20
        Me.Width = SubClassContentPanel.Width
        Me.Height = SubClassContentPanel.Height - 50
    End Sub

    WithEvents ComboFocus As ComboBox

    Private Sub ComboUrl_LostFocus(sender As Object, e As EventArgs) Handles ComboFocus.LostFocus
        On Error Resume Next
        ' On losing focus, InstallHook runs only when isHotKeyEnable is True; on gaining focus,
        ' RemoveHook always runs.
        If isHotKeyEnable = True Then
            Call fmMain1.KeyboardHook.InstallHook()
        End If
    End Sub

    Private Sub ComboUrl_GotFocus(sender As Object, e As EventArgs) Handles ComboFocus.GotFocus
        On Error Resume Next
        Call fmMain1.KeyboardHook.RemoveHook()
    End Sub

    Sub ComboUrlKeyDown(sender As Object, e As KeyEventArgs)
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            Navigate(ComboUrl.Text)
        End If
    End Sub

    Sub EnterUrl_Click()
        On Error Resume Next
        Navigate(ComboUrl.Text)
    End Sub

    Sub DelUrlBtn_Click()
        On Error Resume Next
        Dim allUrlList() As String
        ' The file is rewritten without every line matching the combo text, and the list is
        ' reloaded from the file. The cleared text means nothing is navigated.
        System.IO.File.WriteAllLines(UrlPath, OtherUrls(ComboUrl.Text), System.Text.Encoding.UTF8)
        allUrlList = System.IO.File.ReadAllLines(UrlPath, System.Text.Encoding.UTF8)

        Dim ComboAdd As Integer
        ComboUrl.Items.Clear()
        ComboUrl.Text = ""
        For ComboAdd = 0 To allUrlList.Length - 1
            ComboUrl.Items.Add(allUrlList(ComboAdd))
        Next
        For ComboAdd = allUrlList.Length - 1 To 0 Step -1
            If ComboUrl.Items(ComboAdd).trim = "" Or ComboUrl.Items(ComboAdd).trim = "/" Then
                ComboUrl.Items.RemoveAt(ComboAdd)
            End If
        Next

    End Sub

    Sub SaveUrlBtn_Click()
        On Error Resume Next
        ' Lines matching the current address are removed first and the address is appended last,
        ' so saving an existing entry moves it to the end instead of adding a duplicate. If no
        ' other lines remain, the joined text starts with a blank line, which the removal loop
        ' keeps out of the list.
        Dim allUrl As String = String.Join(vbNewLine, OtherUrls(ComboUrl.Text))
        Dim allUrlList() As String
        allUrl = allUrl & vbNewLine & ComboUrl.Text
        IO.File.WriteAllText(UrlPath, allUrl, System.Text.Encoding.UTF8)
        allUrlList = System.IO.File.ReadAllLines(UrlPath, System.Text.Encoding.UTF8)

        Dim ComboAdd As Integer
        ComboUrl.Items.Clear()
        For ComboAdd = 0 To allUrlList.Length - 1
            ComboUrl.Items.Add(allUrlList(ComboAdd))
        Next
        For ComboAdd = allUrlList.Length - 1 To 0 Step -1
            If ComboUrl.Items(ComboAdd).trim = "" Or ComboUrl.Items(ComboAdd).trim = "/" Then
                ComboUrl.Items.RemoveAt(ComboAdd)
            End If
        Next
    End Sub
    ''' <summary>
    ''' The lines of url.tab other than the given address, which matches with or without http:// and
    ''' a closing "/".
    ''' </summary>
    Private Function OtherUrls(address As String) As String()
        Dim chosen As String = address.Replace("http://", "").TrimEnd("/"c)
        Return Array.FindAll(IO.File.ReadAllLines(UrlPath, Encoding.UTF8), Function(u) u.Replace("http://", "").TrimEnd("/"c) <> chosen)
    End Function

    Sub ComboUrl_SelectedIndexChanged(sender As Object, e As EventArgs)
        On Error Resume Next
        Navigate(ComboUrl.Text)
    End Sub

    Private Sub Navigate(address As String)
        Try
            If String.IsNullOrEmpty(address) Then Return
            If address.Equals("about:blank") Then Return
            If Not address.StartsWith("http://") And Not address.StartsWith("https://") Then
                address = "http://" + address
            End If
            Web1.Navigate(New Uri(address))
        Catch ex As System.UriFormatException
            debugAP(ex)
        End Try
    End Sub

    Private Sub web1_Navigated(sender As Object, e As WebBrowserNavigatedEventArgs)
        On Error Resume Next
        ' After each navigation the combo shows the address the browser actually reached, which
        ' may differ from the one typed.
        ComboUrl.Text = Web1.Url.ToString
    End Sub

    Private Sub fmCCTV_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        With ComboUrl
            .Width = Width - 10
            .Height = 40
            .Left = 0
            .Top = 40
            .Visible = True
            ' Docking the combo at the top stretches it across the form, so the width and position
            ' set above are replaced by the dock.
            .Dock = DockStyle.Top
        End With

        With EnterUrl
            .Width = Width / 3 - 3
            .Height = 40
            .Left = 0
            .Top = ComboUrl.Top + ComboUrl.Height + 1
        End With

        With SaveUrlBtn
            .Width = Width / 3 - 3
            .Height = 40
            .Left = Width / 3
            .Top = ComboUrl.Top + ComboUrl.Height + 1
        End With

        With DelUrlBtn
            .Width = Width / 3 - 3
            .Height = 40
            .Left = Width * 2 / 3
            .Top = ComboUrl.Top + ComboUrl.Height + 1
        End With

        With Web1
            .Dock = DockStyle.Bottom
            .Height = Me.Height - (ComboUrl.Height + DelUrlBtn.Height + ComboUrl.Height + ComboUrl.Top) - 10
            .Left = 0
            .Width = Width - 10
        End With

    End Sub
End Class
