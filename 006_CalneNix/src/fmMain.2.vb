''' <summary>
''' Running a function button: ShowGen (its click) and GenShoot (its actions and logs).
''' </summary>
Partial Class fmMain

    Public Sub GenShoot(ByVal shootObject As String, ByVal key As String)
    End Sub

    ''' <summary>
    ''' Click of a function button or its caption: while the schedule editor waits for a button
    ''' (SchEdit), the button's key "SN|name" goes to it.
    ''' </summary>
    Public Sub ShowGen(ByVal sender As Object, ByVal e As EventArgs)
        If SchEdit Then
            frmSch.lblClickRightButton.Text = sender.Tag
        End If
    End Sub

End Class
