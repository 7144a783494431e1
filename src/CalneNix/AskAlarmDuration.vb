' Edits an alarm's active period: the weekdays and a time-of-day window. Callers set the three
' public fields before showing the dialog. Loading builds one checkbox per weekday from the
' weekday mask and fills both time pickers. OK writes the choices back into those fields and
' returns DialogResult.OK.
Imports MaterialSkin
Public Class AskAlarmDuration
    ''' <summary>
    ''' Seven-character mask of "1" or "0", indexed by DayOfWeek value: position 0 is Sunday, so
    ''' "1000001" means Sunday and Saturday only.
    ''' </summary>
    Public weekday As String = "1111111"
    ''' <summary>
    ''' Times are held as 24-hour "HH:mm:ss" text; the defaults span the whole day.
    ''' </summary>
    Public dur_startTime As String = "00:00:00"
    Public dur_endTime As String = "23:59:59"

    Private Sub AskAlarmDuration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MyFormLanguage()

        For i As Integer = 0 To 6
            Dim cb As New MaterialSkin.Controls.MaterialCheckBox()

            cb.MouseState = MaterialSkin.MouseState.HOVER
            cb.Ripple = True

            cb.UseVisualStyleBackColor = True

            ' The loop index serves as both the DayOfWeek value and the mask position; the label
            ' uses the current UI culture's day name.
            Dim day As DayOfWeek = CType(i, DayOfWeek)
            cb.Tag = i.ToString
            cb.Text = Globalization.CultureInfo.CurrentUICulture.DateTimeFormat.GetDayName(day)

            Me.flowWeekdays.Controls.Add(cb)

            ' The mask needs at least seven characters, or Substring throws.
            If weekday.Substring(i, 1) = "1" Then
                cb.Checked = True
            End If

        Next

        ' Only the time part matters; the fixed date prefix lets Date.Parse accept the stored time
        ' text.
        Me.DateTimePicker1.Value = Date.Parse("2017/1/1 " + dur_startTime)
        Me.DateTimePicker2.Value = Date.Parse("2017/1/1 " + dur_endTime)

        If MyLangSetting = "CHT" Then
            Me.Text = "時段設定"
            btnWeekdayClear.Text = "清除"
            btnWeekdaySelectAll.Text = "全選"
            btnWholeDay.Text = "全天"

        ElseIf MyLangSetting = "CHS" Then
            Me.Text = "时段设定"
            btnWeekdayClear.Text = "清除"
            btnWeekdaySelectAll.Text = "全选"
            btnWholeDay.Text = "全天"
        Else
            Me.Text = "Period Settings"
            btnOK.Text = "OK"
            btnWeekdayClear.Text = "Clear"
            btnWeekdaySelectAll.Text = "Select all"
            btnWholeDay.Text = "All day"
        End If

        Dim sm As MaterialSkinManager = MaterialSkinManager.Instance
        sm.AddFormToManage(Me)
        sm.Theme = MaterialSkinManager.Themes.LIGHT
        sm.ColorScheme = New ColorScheme(Primary.BlueGrey800, Primary.BlueGrey900, Primary.BlueGrey500, Accent.LightBlue200, TextShade.WHITE)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btnWeekdaySelectAll.Click
        For Each c As Control In flowWeekdays.Controls
            Dim chk = TryCast(c, CheckBox)
            If chk IsNot Nothing Then
                chk.Checked = True
            End If
        Next
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles btnWeekdayClear.Click

        For Each c As Control In Me.flowWeekdays.Controls
            Dim chk = TryCast(c, CheckBox)
            If chk IsNot Nothing Then
                chk.Checked = False
            End If
        Next
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btnWholeDay.Click

        Me.DateTimePicker1.Value = Date.Parse("2017/1/1 00:00:00")
        Me.DateTimePicker2.Value = Date.Parse("2017/1/1 23:59:59")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub MaterialFlatButton1_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        weekday = ""
        ' The mask is rebuilt in the panel's control order, which must match the order the
        ' checkboxes were added at load.
        For Each c As CheckBox In flowWeekdays.Controls
            weekday &= If(c.Checked, "1", "0")
        Next
        ' Same format the load step parses, so values round-trip.
        dur_startTime = DateTimePicker1.Value.ToString("HH:mm:ss")
        dur_endTime = DateTimePicker2.Value.ToString("HH:mm:ss")
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub MaterialFlatButton2_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel reports No rather than Cancel, so callers should use the fields only on OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.No
        Me.Close()
    End Sub
End Class
