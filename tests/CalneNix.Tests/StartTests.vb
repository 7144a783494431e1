Imports System.Reflection
Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Imports Xunit
Imports CalneNix
Imports EverEncode = CalneNix.EverEncodeTrailCount

' The program's start behind the trial-file check: what MyApplication_Startup does before fmLogin.
Public Class StartTests
    ''' <summary>
    ''' The same HKCU key that the voice tests read SpeechRecognition from.
    ''' </summary>
    Private Const SettingKey As String = "Software\CalneNix\Setting"

    ' Runs the program's Startup handler with Setting\Language as given (Nothing = no value).
    Private Shared Sub StartWithLanguage(language As String)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(SettingKey)
            Dim saved As Object = key.GetValue("Language")
            ' DeleteValue with False does not throw when the value is missing, so a first run with
            ' no Language value works.
            If language Is Nothing Then key.DeleteValue("Language", False) Else key.SetValue("Language", language)
            Try
                Dim app As New CalneNix.My.MyApplication
                ' Calls the private Startup handler with Nothing for both sender and event
                ' arguments, so the handler must not need either of them.
                GetType(CalneNix.My.MyApplication).GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, {Nothing, Nothing})
            Finally
                ' Puts the previous Language value back, or removes it if there was none, even
                ' when Startup throws.
                If saved Is Nothing Then key.DeleteValue("Language", False) Else key.SetValue("Language", saved)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub StartupTakesTheStoredLanguage()
        StartWithLanguage("CHT")
        Assert.Equal("CHT", Module_Language.MyLangSetting)
        Assert.Equal(" 遺失重要檔案，請重新安裝", Module_Language.Lan_rStr4)
    End Sub

    <Fact>
    Public Sub StartupFallsBackToEnglishWithoutStoredLanguage()
        StartWithLanguage(Nothing)
        Assert.Equal("ENG", Module_Language.MyLangSetting)
        Assert.Equal(" Missing major file, Reinstall system Please ", Module_Language.Lan_rStr4)
    End Sub

    <Fact>
    Public Sub EverEncodeRoundTrips()
        Dim stored As String = EverEncode.TurnEncode("1234")
        ' The stored form of a given input is fixed, so it is compared directly, and TurnUncode
        ' must give the input back.
        Assert.Equal("2107", stored)
        Assert.Equal("1234", EverEncode.TurnUncode(stored))
    End Sub

    <Theory>
    <InlineData("000000-000000-000000-000000")>
    <InlineData("550000-550000-550000-550000")>
    <InlineData("12345-12345-12345-12345")>
    <InlineData("12345A-123453-123453-123453")>
    Public Sub CheckVendorSNRejects(serial As String)
        ' The rejected serials are all zeros, four equal groups, five-digit groups, and a group
        ' containing a letter.
        Assert.False(Module3.CheckVendorSN(serial))
    End Sub

    <Fact>
    Public Sub GetCPUDataGivesAHexProcessorId()
        ' The id must be exactly 16 uppercase hexadecimal digits.
        Assert.Matches(New Regex("^[0-9A-F]{16}$"), Module3.GetCPUData())
    End Sub
End Class
