' Startup launches a separate loading page, quits when another copy of the program is already
' running, loads the language setting and runs a database update before the login form opens. The
' running copy's window is first restored from a handle stored in the registry. Unhandled
' exceptions are shown in message boxes and the application keeps running.
Imports System.Data.OleDb
Imports System.Management
Imports log4net
Imports System.IO.Ports

Namespace My
Partial Class MyApplication

    Private Declare Function ShowWindowAsync Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    Declare Function ShowWindow Lib "user32.dll" (ByVal hwnd As Integer, ByVal nCmdShow As Integer) As Integer

    Private Const SW_HIDE = 0
    Private Const SW_NORMAL = 1
    Private Const SW_MAXIMIZE = 3
    Private Const SW_SHOWNOACTIVATE = 4
    Private Const SW_SHOW = 5
    Private Const SW_MINIMIZE = 6
    Private Const SW_RESTORE = 9
    Private Const SW_SHOWDEFAULT = 10

    Public Sub New()
        MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.ApplicationDefined)
        Me.IsSingleInstance = True
        Me.EnableVisualStyles = True
        Me.SaveMySettingsOnExit = True
        Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
    End Sub

    Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
        Dim o As Object = CreateObject("Shell.Application")

        ' program name
        Dim programname As String = "CalneNix"

        Try
            KillLoadPage()

            ' A failure to start the loading page is only logged, so startup continues without it.
            Dim p As New Process
            p.StartInfo.FileName = My.Application.Info.DirectoryPath & "\LoadingPage.exe"
            p.Start()
        Catch ex As Exception
            debugAP(ex)
        End Try

        ' GetProcessesByName also returns this process, so more than one match means an earlier
        ' copy is running. A missing or non-numeric MainHandle value is silently ignored before
        ' End quits.
        Dim PrevProc() As Process = System.Diagnostics.Process.GetProcessesByName(programname)
        If (PrevProc.Length > 1) Then
            KillLoadPage()
            Try
                ShowWindow(Integer.Parse(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" + VendorName + "\Setting", "MainHandle", "")), SW_RESTORE)
            Catch ex As Exception
            End Try
            End 'Application Already Running. Just quit.
        End If

        'Initialize Language
        Try
            ' A missing, Nothing or blank value falls back to "ENG". If the read throws, "ENG" is
            ' written back so the next start finds a value.
            MyLangSetting = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & programname & "\Setting", "Language", "ENG")
            If IsNothing(MyLangSetting) Then
                MyLangSetting = "ENG"
            Else
                If MyLangSetting.Trim = "" Then MyLangSetting = "ENG"
            End If
        Catch ex As Exception
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & programname & "\Setting", "Language", "ENG")
            MyLangSetting = "ENG"
        End Try

        ' The language is applied before the database steps and the login form.
        MyLanguage()

        ' The connection is opened, updated and closed in this order.
        DBModule1.ConnectDB2()
        DBModule1.UpdateDB2()
        DBModule1.CloseDB2()

    End Sub

    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        Try
            Dim result As CustomMessageBox.cMessagebox.DialogResult
            result = CustomMessageBox.cMessagebox.Show("MyApplication_UnhandledException" & e.Exception.Message & vbCrLf & e.Exception.Data.ToString & vbCrLf & e.Exception.Source.ToString,
                                   My.Application.Info.Title,
                                   CustomMessageBox.cMessagebox.MessageBoxButtons.OK,
                                   MessageBoxIcon.Error, "", "")
            ' When the exception has no inner exception, this call throws, the catch logs it and
            ' the remaining box is skipped.
            result = CustomMessageBox.cMessagebox.Show("MyApplication_UnhandledException2" & e.Exception.InnerException.ToString)
            result = CustomMessageBox.cMessagebox.Show("MyApplication_UnhandledException3" & e.Exception.InnerException.InnerException.Message)
        Catch ex As Exception
            debugAP(ex)
        Finally
            KillLoadPage()
            ' This is in Finally, so the application never exits on an unhandled exception, even
            ' when showing the boxes fails.
            e.ExitApplication = False
        End Try
    End Sub

    Protected Overrides Sub OnCreateMainForm()
        Me.MainForm = fmLogin
    End Sub
End Class
End Namespace
