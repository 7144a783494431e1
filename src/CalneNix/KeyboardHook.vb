''' <summary>
''' Hot-key hook. Installed, it sees every key pressed in the program's own windows (a filter on
''' the program's message loop, WM_KEYDOWN / WM_SYSKEYDOWN) and raises KeyDown with the key and
''' the modifiers then held. A handler that sets e.Handled keeps the key from the window.
''' </summary>
Public Class KeyboardHook
    Implements IMessageFilter

    Private Const WM_KEYDOWN As Integer = &H100
    Private Const WM_SYSKEYDOWN As Integer = &H104
    Private installed As Boolean

    Public Event KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

    Public Sub InstallHook()
        If installed Then Exit Sub
        Application.AddMessageFilter(Me)
        installed = True
    End Sub

    Public Sub RemoveHook()
        If Not installed Then Exit Sub
        Application.RemoveMessageFilter(Me)
        installed = False
    End Sub

    Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg <> WM_KEYDOWN And m.Msg <> WM_SYSKEYDOWN Then Return False
        Dim e As New KeyEventArgs(CType(m.WParam.ToInt32, Keys) Or Control.ModifierKeys)
        RaiseEvent KeyDown(Me, e)
        Return e.Handled
    End Function
End Class
