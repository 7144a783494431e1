''' <summary>
''' Function key setting: the key combination pressed while txtType has the focus is shown there
''' and kept in HotKeyData; OK returns DialogResult.OK, Cancel DialogResult.Cancel. What the key
''' then wakes up is the hotkey runner's work.
''' </summary>
Public Class fmFunctionKeySetting

    Public Property HotKeyData As Keys = Keys.None

    Private Sub txtType_KeyDown(sender As Object, e As KeyEventArgs) Handles txtType.KeyDown
        ' A modifier pressed alone is no combination yet.
        If e.KeyCode = Keys.ControlKey OrElse e.KeyCode = Keys.ShiftKey OrElse e.KeyCode = Keys.Menu Then Exit Sub
        HotKeyData = e.KeyData
        txtType.Text = New KeysConverter().ConvertToString(e.KeyData)
        e.SuppressKeyPress = True
    End Sub
End Class
