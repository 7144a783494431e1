' Shows the push log entries that webDB returns for the last seven days in a grid, with a
' descending serial number, local times and only the menu and button names visible. Loading fills
' the grid and then applies the form language. One button confirms, clears all push logs through
' webDB and reloads the grid; a toolbar button confirms and clears all push users.
Imports System.Windows.Forms
Imports CustomMessageBox
Public Class fmPushNotiHistory
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub fmPushNotiHistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call LoadData()
        Call MyFormLanguage()
    End Sub
    Private Sub LoadData()
        Dim dt As DataTable = webDB.GetPushLog7Days

        ' The serial column is added before binding so the grid creates a column for it.
        dt.Columns.Add("SN", Type.GetType("System.Int32"))
        For i = 0 To dt.Rows.Count - 1
            ' Numbers count down, e.g. three rows get 3, 2, 1.
            dt.Rows(i)("SN") = dt.Rows.Count - i
        Next

        gridPushLog.DataSource = dt
        gridPushLog.Columns("class_button_id").Visible = False
        gridPushLog.Columns("id").Visible = False
        gridPushLog.Columns("button_id").Visible = False
        gridPushLog.Columns("pushed").Visible = False
        gridPushLog.Columns("class_button_name").Visible = True
        gridPushLog.Columns("button_name").Visible = True

        gridPushLog.Columns("SN").DisplayIndex = 0
        gridPushLog.Columns("utc_time").DisplayIndex = 1
        gridPushLog.Columns("utc_time").HeaderText = "Time"
        gridPushLog.Columns("class_button_name").DisplayIndex = 2
        gridPushLog.Columns("class_button_name").HeaderText = "Menu"
        gridPushLog.Columns("button_name").DisplayIndex = 3
        gridPushLog.Columns("button_name").HeaderText = "Button"

        For i = 0 To dt.Rows.Count - 1
            ' A parsed time without an offset has unspecified kind, which ToLocalTime treats as
            ' UTC; rows are edited in place, so the bound grid shows the converted values.
            Dim dd As DateTime = Date.Parse(dt.Rows(i)("utc_time").ToString)
            dd = dd.ToLocalTime()
            dt.Rows(i)("utc_time") = dd
        Next

        gridPushLog.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        gridPushLog.AllowUserToAddRows = False
        gridPushLog.AllowUserToDeleteRows = False
    End Sub

    Private Sub btnClearPushLog_Click(sender As Object, e As EventArgs) Handles btnClearPushLog.Click
        Dim mbres As cMessagebox.DialogResult
        mbres = cMessagebox.Show(Lan_rStr2016011_003, My.Application.Info.Title, cMessagebox.MessageBoxButtons.YesNo, MessageBoxIcon.Information, "", ClickSound)

        ' Any answer other than No goes on to clear.
        If mbres = cMessagebox.DialogResult.No Then Exit Sub

        webDB.ClearAllPushLogs()

        ' Reloading shows the emptied log.
        Call LoadData()
    End Sub

    Private Sub btnClearAllUser_Click(sender As Object, e As EventArgs) Handles tsBtnRemoveAllUserNoti.Click
        Dim mbres As cMessagebox.DialogResult
        mbres = cMessagebox.Show(Lan_rStr2016011_004, My.Application.Info.Title, cMessagebox.MessageBoxButtons.YesNo, MessageBoxIcon.Information, "", ClickSound)

        If mbres = cMessagebox.DialogResult.No Then Exit Sub

        ' No reload follows, since the grid lists logs, not users.
        webDB.ClearAllPushUsers()

    End Sub

End Class
