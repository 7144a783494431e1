' Keeps "dog" settings for each subclass serial number as lines in a UTF-8 text file at
' DogDataPath, each written as S,serial,enable,auto-alarm,delay,E, and seeds global defaults in
' the VB registry store. SaveDogSetting replaces a matching line in place or appends a new one.
' CheckGlobalSetting fills DogAutoAlarm and DogAutoAlarmDelay only when they are empty, then loads
' DogApPath. RegistryHelper offers a similar get/save pair over the per-user application data
' registry key, and ComTriggerData is a plain record for a COM-port command trigger.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Text
Imports CustomMessageBox
Imports BraraNix.DBControl
Imports System.Security.Cryptography
Imports System.Management
Imports ZWaveController
Imports BraraNix.CQIControl
Imports System.Data.OleDb
Imports TempServer.Winsock
Imports BraraNix
Imports CalneNix.RokidDeviceManager

Partial Module Module3

    Public Sub GetDogSetting()
        Try
            ' Creating an empty file first lets ReadAllLines succeed on the first run; any error
            ' here is swallowed silently.
            If Not System.IO.File.Exists(DogDataPath) Then
                System.IO.File.CreateText(DogDataPath).Close()
            End If
            Dim strDogQueryData() As String = System.IO.File.ReadAllLines(DogDataPath, System.Text.Encoding.UTF8)

        Catch ex As Exception
        End Try
    End Sub

    Public Sub SaveDogSetting(ByVal nowSubClassSN As String, ByVal IsEnable As Boolean, ByVal IsAutoAlarm As Boolean, ByVal delayTime As Decimal)
        Try
            If Not System.IO.File.Exists(DogDataPath) Then
                System.IO.File.CreateText(DogDataPath).Close()
            End If
            ' Only the text before the first "|" is the record key, so "1203|Kitchen" is stored
            ' and matched as "1203".
            Dim strsubclsSN As String = Split(nowSubClassSN, "|")(0)
            Dim bIsAlreadyExist As Boolean = False
            Dim strDogQueryData() As String = System.IO.File.ReadAllLines(DogDataPath, System.Text.Encoding.UTF8)
            For index As Integer = 0 To strDogQueryData.Length - 1
                Dim templine As String() = Split(strDogQueryData(index), ",")
                ' Lines with fewer than six comma fields, such as blank lines, are skipped and
                ' never matched.
                If templine.Length >= (5 + 1) Then
                    If templine(1) = strsubclsSN Then
                        bIsAlreadyExist = True
                        ' Invariant culture keeps the decimal point as "." (2.5 gives "2.5") on
                        ' any locale, so the value never adds an extra comma field.
                        strDogQueryData(index) = "S," & strsubclsSN & "," & IsEnable.ToString & "," & IsAutoAlarm.ToString & "," & delayTime.ToString(Globalization.CultureInfo.InvariantCulture) & ",E"
                        Exit For
                    End If
                End If
            Next
            If Not bIsAlreadyExist Then
                ' The leading newline puts the record on its own line; in a new empty file this
                ' leaves a blank first line, which the length check above skips.
                System.IO.File.AppendAllText(DogDataPath, vbNewLine & "S," & strsubclsSN & "," & IsEnable.ToString & "," & IsAutoAlarm.ToString & "," & delayTime.ToString(Globalization.CultureInfo.InvariantCulture) & ",E", System.Text.Encoding.UTF8)
            Else
                ' The whole file is rewritten only when an existing line was replaced.
                System.IO.File.WriteAllLines(DogDataPath, strDogQueryData, System.Text.Encoding.UTF8)
            End If
        Catch ex As Exception
            debugAP(ex)
            cMessagebox.Show(Lan_rStr48, My.Application.Info.Title, cMessagebox.MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Public Sub CheckGlobalSetting()
        Try
            ' An empty string counts as unset, so defaults of "false" and "30" are written only
            ' once.
            If GetSetting("BraraNix", "GlobalSetting", "DogAutoAlarm", "") = "" Then
                SaveSetting("BraraNix", "GlobalSetting", "DogAutoAlarm", "false")
            End If
            If GetSetting("BraraNix", "GlobalSetting", "DogAutoAlarmDelay", "") = "" Then
                SaveSetting("BraraNix", "GlobalSetting", "DogAutoAlarmDelay", "30")
            End If
            DogApPath = GetSetting("BraraNix", "GlobalSetting", "@DogPath", "")
        Catch ex As Exception
        End Try
    End Sub
    Public Class RegistryHelper
        Private Shared Function FormRegKey(ByVal sSect As String) As String
            Return sSect
        End Function

        Public Shared Sub SaveSetting(ByVal Section As String, _
            ByVal Key As String, ByVal [Setting] As String)
            Dim sKey = FormRegKey(Section)
            Dim oKey As Microsoft.Win32.RegistryKey
            ' CreateSubKey opens or creates the section, so saving works for a section that does
            ' not yet exist.
            oKey = Application.UserAppDataRegistry.CreateSubKey(sKey)
            If oKey Is Nothing Then Return
            Try
                oKey.SetValue(Key, [Setting])
            Catch ex As Exception
                debugAP(ex)
            Finally
                oKey.Close()
            End Try
        End Sub

        Public Shared Function GetSetting(ByVal Section As String, _
            ByVal Key As String, ByVal [Default] As String) As String
            If [Default] Is Nothing Then [Default] = ""
            Dim sKey = FormRegKey(Section)
            Dim oKey As Microsoft.Win32.RegistryKey
            oKey = Application.UserAppDataRegistry.OpenSubKey(sKey)
            If Not oKey Is Nothing Then
                Dim value As Object
                ' Under an existing subkey a missing name yields Default, but a stored non-string
                ' value, such as a DWORD, yields Nothing rather than Default.
                value = oKey.GetValue(Key, [Default])
                oKey.Close()
                If value Is Nothing Then Return Nothing
                If Not (TypeOf value Is String) Then Return Nothing
                Return CType(value, String)
            Else
                Return [Default]
            End If
        End Function

    End Class

    Public Class ComTriggerData
        Public ComTriggerDataComPort As String
        Public SubClassSn As Integer
        Public ComTriggerDataCmd As String
        Public ComTriggerDataDesc As String
        ''' <summary>
        ''' Starts at DateTime.MinValue until assigned.
        ''' </summary>
        Public NextEnableTime As New DateTime
        Public IgnorePeriod As Integer
    End Class
End Module

Public Class kernelLoop
End Class
