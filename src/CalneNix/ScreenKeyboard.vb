''' <summary>
''' Launches and closes the system on-screen keyboard. RunOsk first calls KillOsk, which ends
''' running osk and msswchx processes and sets the shared OskProcess field to Nothing. That cleared
''' field is what lets RunOsk start a fresh osk.exe and dock it along the bottom of the screen.
''' </summary>
Public Class ScreenKeyboard

    Public OskProcess As New Process

    Private Const WS_BORDER As Integer = &H800000
    Private Const WS_CHILD As Integer = &H40000000
    Private Const HWND_BOTTOM As Integer = 1
    Private Const HWND_TOP As Integer = &H0
    Private Const SWP_NOZORDER As Integer = &H4
    Private Const SWP_NOREDRAW As Integer = &H8
    Private Const SWP_FRAMECHANGED As Integer = &H20
    Private Const SWP_HIDEWINDOW As Integer = &H80
    Private Const SWP_NOCOPYBITS As Integer = &H100
    Private Const SWP_NOOWNERZORDER As Integer = &H200
    Private Const SWP_NOSENDCHANGING As Integer = &H400


    Public Sub StartCMD()
        Try
            ' Runs osk.bat from the application folder, minimized with focus, and passes any
            ' exception to debugAP.
            Shell(Application.StartupPath & "\osk.bat", AppWinStyle.MinimizedFocus)
        Catch ex As Exception
            debugAP(ex)
        End Try
    End Sub

    Public Sub RunOsk()
        On Error Resume Next
        KillOsk()

        If OskProcess Is Nothing = True Then
            Dim proc As New ProcessStartInfo(Environment.GetFolderPath(Environment.SpecialFolder.System) & "\osk.exe")
            OskProcess = Process.Start(proc)
            OskProcess.WaitForInputIdle()

            ' Docks the keyboard as a full-width strip 350 pixels tall at the bottom of the
            ' primary screen; on a 1080-pixel-high screen its top edge lands at 1080 - 350 = 730.
            NativeWin32.SetWindowPos(OskProcess.MainWindowHandle, HWND_BOTTOM, 0, Screen.PrimaryScreen.Bounds.Height - 350, Screen.PrimaryScreen.Bounds.Width, 350, 100)
        End If

    End Sub

    Public Sub KillOsk()
        On Error Resume Next
        Dim processList1 As Process() = Process.GetProcessesByName("osk")

        If processList1.Length > 0 Then
            ' Only the first osk process found is ended, while the loop below ends every msswchx
            ' process.
            processList1(0).Kill()
        End If

        Dim processList As Process() = Process.GetProcessesByName("msswchx")


        For iInc As Integer = 0 To processList.Length - 1

            processList(iInc).Kill()
        Next

        If OskProcess Is Nothing Then Exit Sub
        OskProcess.Kill()
        OskProcess.Dispose()
        OskProcess = Nothing

    End Sub

End Class
