''' <summary>
''' user32 window placement. There is no user32 under Mono: the call throws, and its only caller
''' (ScreenKeyboard.RunOsk) runs under On Error Resume Next.
''' </summary>
Public Class NativeWin32
    Public Declare Function SetWindowPos Lib "user32" (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As Boolean
End Class
