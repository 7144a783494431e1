' Holds the program-wide state that Module1 shares. This covers folder and file paths built from
' the Common Files and Documents folders, the record types and arrays that describe on-screen
' controls, remotes, devices and schedules, UI fonts and labels, and library objects. The fields
' in this file initialize once, in declaration order, so a path field sees only the fields
' declared above it. StartOsk launches the on-screen keyboard from the native System32 folder and
' turns WOW64 redirection off around the launch. Base64ToImage turns base64 text into an Image.
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports Hsui


Partial Module Module1
    Public TaskbarNotifier1 As BraraNixUserControls.TaskbarNotifier

    ''' <summary>
    ''' Shell call that writes a special folder's path into pszPath. nFolder takes a CSIDL_ value,
    ''' optionally Or-ed with CSIDL_FLAG_CREATE, and dwFlags takes SHGFP_TYPE_CURRENT or
    ''' SHGFP_TYPE_DEFAULT. The result is S_OK, S_FALSE or an error such as E_INVALIDARG.
    ''' </summary>
    Private Declare Function SHGetFolderPath Lib "shfolder" Alias _
      "SHGetFolderPathA" (ByVal hwndOwner As Long, ByVal nFolder As Long, _
      ByVal hToken As Long, ByVal dwFlags As Long, ByVal pszPath As String) _
      As Long

    Private Const S_OK = &H0
    Private Const S_FALSE = &H1

    '<..GetFolder..>Constant for an invalid parameter
    Private Const E_INVALIDARG As Integer = &H80070057

    '<..GetFolder..>The CSIDL_ constants are used to indicate which folder
    'is to be returned.

    '<..GetFolder..>The Application Data directory-usually a hidden directory.
    ' The returned folder is dependent on whether the user is logged on.
    Private Const CSIDL_LOCAL_APPDATA As Long = &H1C

    '<..GetFolder..>This is not a CSIDL_ constant. It is a bit setting
    'to indicate that the directory is to be created if it does
    'not already exist. Use it with other CSIDL_ constant settings
    'as required.
    Private Const CSIDL_FLAG_CREATE As Long = &H8000

    '<..GetFolder..>This is used to retrieve the folder that is at the
    'current setting of Control Panel.
    'The folder may have been moved or relocated by the user.
    Private Const SHGFP_TYPE_CURRENT As Integer = 0

    '<..GetFolder..>This is used to retrieve the system default folder
    'even if the folder has been moved.
    Private Const SHGFP_TYPE_DEFAULT As Integer = 1

    ''' <summary>
    ''' Largest Windows path length in characters, which is the size a buffer passed as pszPath has
    ''' to hold.
    ''' </summary>
    Private Const MAX_PATH = 260


    ''' <summary>
    ''' Launches osk.exe from %windir%\System32; with windir at C:\Windows the path is
    ''' C:\Windows\System32\osk.exe. A 32-bit process on 64-bit Windows has System32 redirected to
    ''' the 32-bit system folder, so redirection is turned off for this thread around Process.Start.
    ''' </summary>
    Public Sub StartOsk()
        Dim windir = System.Environment.ExpandEnvironmentVariables("%windir%")
        Dim system32 = System.IO.Path.Combine(windir, "System32")
        Dim oskPath = System.IO.Path.Combine(system32, "osk.exe")
        ' This check runs while redirection is still on, so under WOW64 it looks in the redirected
        ' folder. The result only goes to debug output and never decides whether the launch
        ' happens.
        Dim isaccessible = System.IO.File.Exists(oskPath)
        System.Diagnostics.Debug.WriteLine(
            "Is ServerManagerCmd.exe accessible:\t" + isaccessible.ToString())

        ' Receives the opaque redirection state from the disable call, and
        ' Wow64RevertWow64FsRedirection needs this same value back.
        Dim oldValue As New IntPtr(0)
        Dim returnVal As Boolean =
            Wow64DisableWow64FsRedirection(oldValue)
        Dim rc As Boolean

        ' Where redirection cannot be turned off (no WOW64, as on 32-bit Windows) System32 is already
        ' the native folder, and the keyboard is started from it as it is.
        If returnVal Then
            ' Checked again now that redirection is off, so the native System32 folder is the one
            ' tested.
            isaccessible = System.IO.File.Exists(oskPath)
            System.Diagnostics.Process.Start(oskPath)

            System.Diagnostics.Debug.WriteLine(
                "Is ServerManagerCmd.exe accessible:\t" + isaccessible.ToString())
            ' Restores redirection for this thread from the value saved in oldValue.
            rc = Wow64RevertWow64FsRedirection(oldValue)
        Else
            System.Diagnostics.Process.Start(oskPath)
        End If
    End Sub

    ''' <summary>
    ''' Both kernel32 calls act only on the calling thread. The disable call returns False where
    ''' there is no WOW64 layer, as on 32-bit Windows, and StartOsk then starts the keyboard with
    ''' nothing to undo.
    ''' </summary>
    Public Declare Function Wow64DisableWow64FsRedirection Lib "kernel32.dll" (ByRef ptr As IntPtr) As Boolean

    Public Declare Function Wow64RevertWow64FsRedirection Lib "kernel32.dll" (ByRef ptr As IntPtr) As Boolean

    ''' <summary>
    ''' Spaces are turned back into '+' first, because '+' often arrives as a space after URL or
    ''' form encoding; for example "ab c" becomes "ab+c". A Nothing argument fails at Replace, and
    ''' text that is not valid base64 makes Convert.FromBase64String throw a FormatException.
    ''' </summary>
    Public Function Base64ToImage(ByVal base64string As String) As Image
        Dim ms As New IO.MemoryStream
        Dim s As String = base64string.Replace(" ", "+")
        Dim b64() As Byte = Convert.FromBase64String(s)
        ' The stream is left open because Image.FromStream needs its source stream for as long as
        ' the image is in use.
        ms = New IO.MemoryStream(b64)
        Return Image.FromStream(ms)
    End Function

    Public fmLivingDebug As New fmDebug
    ''' <summary>
    ''' VendorName has to stay above every path that uses it. Fields here initialize in declaration
    ''' order, so a field placed below its users would be read as Nothing, leaving the vendor folder
    ''' out of those paths.
    ''' </summary>
    Public VendorName As String = "CalneNix"
    Public DocDirectory As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & VendorName
    ''' <summary>
    ''' With Program Files at C:\Program Files this is C:\Program Files\Common
    ''' Files\CalneNix\node.exe. The config, app and data paths below sit in the same folder.
    ''' </summary>
    Public nodejsFile As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Common Files\" & VendorName & "\node.exe"
    Public nodejsConfigFile As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Common Files\" & VendorName & "\config\Config.js"
    Public nodejsAppFile As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Common Files\" & VendorName & "\app.js"
    ''' <summary>
    ''' Root of the data folder that most paths below are built from; BaseZipPath is data.zip beside
    ''' it.
    ''' </summary>
    Public BasePath As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Common Files\" & VendorName & "\data"
    Public BaseZipPath As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Common Files\" & VendorName & "\data.zip"
    ''' <summary>
    ''' Unlike its neighbours, this path sits under a BraraNix folder, not Common Files.
    ''' </summary>
    Public BNFPath As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\BraraNix\" & VendorName & "\aitek\call.bnf"
    ''' <summary>
    ''' Each path is built once at initialization, so a later assignment to BasePath changes neither
    ''' WaveBasePath, wave1 nor any other field already built from it.
    ''' </summary>
    Public WaveBasePath As String = BasePath
    Public wave1 As String = WaveBasePath & "\wave\beep5.wav"


    ''' <summary>
    ''' Names the same folder as Dir_Nodes below.
    ''' </summary>
    Public ZWaveDeviceDataPath As String = BasePath & "\Nodes"
    Public SchEdit As Boolean = False

    ''' <summary>
    ''' These arrays are Nothing until code assigns them, so check for Nothing before reading Length
    ''' or indexing.
    ''' </summary>
    Public SubClass1Content() As sGenContent
    Public IncContent() As sIncSubclassContent
    Public Remote() As RemoteContent
    Public ZWave() As ZWaveContent
    Public Saver() As SaverContent
    Public Schedule() As sScheduleConetnt
    Public SubClassContentPanel As New Panel '压缩UI程序

    ''' <summary>
    ''' This is a Class, so each element of Schedule() is Nothing until it is created with New. The
    ''' Structure records below instead exist with default field values as soon as their array is
    ''' sized.
    ''' </summary>
    Public Class sScheduleConetnt
        Public sn As Integer '排程_SN_记录
        Public SchType As String
        Public SchSubType As String
        Public SchTime As DateTime
        Public LButton As String
        Public RButton As String
        Public StaticRButton As String
        Public IsActive As Boolean
    End Class

    Public ProductSN As String = ""
    Public HomeName As String = ""
    Public Copyrighted As Boolean = False
    Public ClickSound As String = "1"
    Public IsSkypeEnable As Boolean = False
    Public IsPushEnable As String = "1"
    ''' <summary>
    ''' Position and size are kept as text and have to be converted before they are used for layout.
    ''' Because this is a Structure, an element copied to a local is independent, so edits to the
    ''' local do not reach IncContent().
    ''' </summary>
    Public Structure sIncSubclassContent
        Dim SN As Integer '内部的编码，其目的为了能依照原先设定的编码顺序显示
        Dim cName As String                     '字段名称
        Dim cLeft As String                     'X轴坐标
        Dim cTop As String                      'Y轴坐标
        Dim cWidth As String                     '宽度
        Dim cHeight As String                     '高度
        Dim Desc As String                     '代表意义
        Dim IncFunction As String  'index number of subclass in ISEL
        Dim bkImage As String    '用来存实际路径图片档名
        Dim isDelete As Boolean
    End Structure

    Structure HomeIDName
        Dim HomeID As String
        Dim Name As String
    End Structure

    ''' <summary>
    ''' Describes one on-screen control and what it triggers. Fields declared with a bound, such as
    ''' TriggerSendSignalCmd(4), are allocated in every new instance, while the List fields and
    ''' unsized arrays stay Nothing until assigned.
    ''' </summary>
    Public Class sGenContent
        Public SN As Long '内部的编码，其目的为了能依照原先设定的编号顺序显示

        Public cName As String '内部的名称(数字0~9),非显示
        Public cLeft As String 'X轴坐标
        Public cTop As String 'Y轴坐标
        Public cWidth As String '宽度
        Public cHeight As String '高度
        Public Desc As String 'opic number str (在Control中存放url pic序列)
        Public FunctionStr As String
        Public sFunction() As cFunctions 'Only for SubClass2 use!!!
        'bTransparent indicate this control is the overlay control,
        'and not the bottom control
        Public cTransparent As Boolean

        Public StatusIOModule As String
        Public StatusIOPort As String
        Public StatusIOBit As String
        Public StatusTPic As String
        Public StatusFPic As String
        Public HotKey As String
        Public SendSignalComPort As String
        Public SendSignalCmd As String
        Public SendSignalBaudrate As String
        Public ZTriggerEnable As String
        ''' <summary>
        ''' Like every List field in this class, these start as Nothing and need New before Add or
        ''' Count.
        ''' </summary>
        Public ZTriggerDeviceID As List(Of String)
        Public ZTriggerValue As List(Of String)
        Public ZTriggerPreviosStatus As List(Of String)
        Public ZTriggerPreviosStatusTicks As List(Of Int64)
        Public ZTriggerOperation As String
        Public ZTriggerShootStatus As String
        Public ZTriggerNextTime As UInteger
        Public SkypeMessageUser() As String
        Public SkypeMessageContent As String
        Public SkypeSMSUser() As String
        Public SkypeSMSContent As String
        Public DogRun As Boolean

        Public IsAutoAlarm As Boolean
        Public AutoAlarmDelayTime As Decimal
        Public Password As String
        Public IsUseRokid As Boolean
        Public IsUseAITek As Boolean
        Public AITekCmd As String
        Public AITekCmdData As String
        Public AITekMainArea As String
        Public IsUseNVR As Boolean
        Public NVR_IP As String
        Public NVR_PORT As String
        Public NVR_Name As String
        Public NVR_PW As String

        Public RokidType As String

        Public IsUseTMall As Boolean
        Public TMallType As String
        Public TMallPlace As String

        Public pushMessage As String
        Public speechMessage As String
        Public security As String

        Public ZDisplayDeviceID As String
        Public ZDisplayValue As String
        Public ZDisplaySetValue1 As String
        Public ZDisplayDescription1 As String
        Public ZDisplaySetValue2 As String
        Public ZDisplayDescription2 As String
        Public ZDisplaySetValue3 As String
        Public ZDisplayDescription3 As String
        Public ZDisplayEnable As String
        Public ZDisplayPreviosStatus As String
        Public ZDisplayPreviosStatusTicks As Int64
        Public ZDisplayMultiSwitchCH As String
        Public TriggerSendSignalComPort As String
        Public TriggerSendSignalBaudrate As String
        Public TriggerSendSignalEnable As String
        Public TriggerSendSignalIsHex As Boolean
        ''' <summary>
        ''' A bound of 4 gives five elements, indexes 0 to 4. The strings start as Nothing, the
        ''' integers at 0, and the PreviousTriggerDatetime entries at DateTime.MinValue.
        ''' </summary>
        Public TriggerSendSignalCmd(4) As String
        Public TriggerSendSignalCmdDesc(4) As String
        Public TriggerSendSignalNextTriggerPeriod(4) As Integer
        Public PreviousTriggerDatetime(4) As DateTime


        'For Serial Device
        Public SerialDevice_IsEnable As String
        Public SerialDevice_Name As String
        Public SerialDevice_Guid As String
        Public SerialDevice_TriggerCondition As String
        Public SerialDevice_Type_IsActivate As Boolean
        Public SerialDevice_Type_PreviousStatusValue As Integer
        Public SerialDevice_Type_IsActivateDateTime As DateTime 'Add in ProductLv1
    End Class
    ''' <summary>
    ''' Copying this Structure copies the FunctionID and DelayID array references, so both copies
    ''' share and change the same arrays.
    ''' </summary>
    Public Structure cFunctions
        Dim ModuleID As String 'Supports multiple modules
        Dim FunctionID() As String 'Supports multiple fuctions
        Dim DelayID() As String 'Supports multiple Delay for long key action
        Dim cTop As Integer 'Y轴坐标
        Dim cLeft As Integer 'X轴坐标
        Dim cWidth As Integer '宽度
        Dim cHeight As Integer '高度
        Dim cName As String
        Dim PanelIndex As Integer
    End Structure

    Public Structure RemoteFuncnction
        Dim No As String '0
        Dim Name As String '0or1
        Dim LogoPath As String
        Dim IRCFilePath As String
        Dim Tip As String
    End Structure

    '透過此Class來儲存遙控器資訊
    Public Class RemoteContent
        Public SN As Integer '居家小画家-序列编号
        Public DeviceID As String  '遙控器編號
        Public DeviceName As String    '遙控器名称
        Public DevicelogoPath As String    '遙控器Logo路徑
        Public DeviceTip As String '遙控器說明
        Public RFunction() As RemoteFuncnction
    End Class

    ''' <summary>
    ''' ZWaveContent is a Class and SaverContent is a Structure with the same kind of fields. After
    ''' ReDim, ZWave() therefore holds Nothing entries while Saver() holds usable default records.
    ''' </summary>
    Public Class ZWaveContent
        Public SN As Integer
        Public DeviceID As String
        Public DeviceName As String
        Public DeviceType As String
        Public DevicelogoPath As String
        Public DeviceTip As String
    End Class

    Public Structure SaverContent
        Dim SN As Integer
        Dim DeviceID As String
        Dim DeviceName As String
        Dim DevicelogoPath As String
        Dim DeviceTip As String
    End Structure

    Public Structure IOFuncnction
        Dim No As String '0
        Dim Name As String '0or1
        Dim ONLogoPath As String
        Dim BitPosition As String 'change from IRCFilePath to BitPosition
        Dim Tip As String
        Dim OFFLogoPath As String
        Dim State As Boolean 'true-->close, false-->on(0)   
        'Protocals one bit is used to represend 8 sensors
    End Structure
    Public Structure IOContent
        Dim SN As Integer '居家小画家-序列编号
        Dim DeviceID As String  '遙控器編號
        Dim DeviceName As String    '遙控器名称
        Dim DevicelogoPath As String    '遙控器Logo路徑
        Dim DeviceTip As String '遙控器說明
        Dim iFunction() As IOFuncnction
    End Structure

    Public Structure sLoginUI
        Dim LOGIN_PIC As String
        Dim LOGINBG_PIC As String
        Dim UserLogo As String

    End Structure

    ''' <summary>
    ''' Every entry is text, including positions, sizes, colours and the port, and callers convert
    ''' it before use.
    ''' </summary>
    Public Structure sMainUI
        Dim MainBG_PIC As String
        Dim UserLogo As String
        Dim UserLogo_Left As String
        Dim UserLogo_Top As String
        Dim UserLogo_Width As String
        Dim UserLogo_Height As String
        Dim ModuleBG As String
        Dim ModuleLabelColor As String
        Dim RemoteLabelColor As String
        Dim IOSensorLabelBGColor As String
        Dim IOFieldLabelColor As String
        Dim SubClassContentPanel As String
        Dim SubClassContentPanel_Left As String
        Dim SubClassContentPanel_Top As String
        Dim SubClassContentPanel_Width As String
        Dim SubClassContentPanel_Height As String
        Dim TitleLabel As String
        Dim TitleLabel_Left As String
        Dim TitleLabel_Top As String
        Dim TitleLabel_Width As String
        Dim TitleLabel_Height As String
        Dim GenPanelBG As String
        Dim SaverBG As String
        Dim SaverBG_OK As String
        Dim PanelModule As String
        Dim RemoteFontName As String
        Dim ModuleLabelFontName As String
        Dim IOFieldFontName As String
        Dim MainUIFontName As String
        Dim StatusFontName As String
        Dim StatusBGColor As String
        Dim StatusFontColor As String
        Dim IOSensorLabelFONTColor As String
        Dim NetBG As String
        Dim SNBG As String
        Dim NewDefualtImage As String
        Dim LeftButtonColor As String
        Dim RightButtonColor As String
        Dim MainLabelColor As String
        Dim TitleLabelColor As String
        Dim MyNetIP As String
        Dim MyNetPort As String
        Dim PowerOffButtonPic As String
        Dim MinButtonPic As String
        Dim MoveButtonPic As String
        Dim CCTVLeft As String
        Dim CCTVTop As String
        Dim CCTVWidth As String
        Dim CCTVHeight As String

    End Structure

    Public SaverPortNum As String = ""
    Public PortNum As String = ""
    ''' <summary>
    ''' Both are Structures, so MyLoginUI = DefaultLoginUI copies every field, and later changes to
    ''' one do not show in the other.
    ''' </summary>
    Public MyLoginUI, DefaultLoginUI As sLoginUI
    Public MyMainUI As sMainUI
    Structure sSoundType
        Dim Sound1() As String
    End Structure
    Public SoundType As sSoundType

    ''' <summary>
    ''' Log files are kept under the Documents folder like DocDirectory, not under BasePath in
    ''' Program Files.
    ''' </summary>
    Public SchLogPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & VendorName & "\SchLog.txt"
    Public bLoadModuleIOID As Boolean = False
    Public ShootLogPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & VendorName & "\ShootLog.txt"
    Public NowINCSubClass As String '子排程

    Enum eFrmStatus
        login
        fmMain
        fmLogin
    End Enum
    ''' <summary>
    ''' eFrmStatus numbers its members 0, 1 and 2 in order, and both status fields start at login
    ''' (0).
    ''' </summary>
    Public FrmStatus_FmMain As eFrmStatus = eFrmStatus.login
    Public FrmStatus_FmLogin As eFrmStatus = eFrmStatus.login
    ''' <summary>
    ''' Height is read from the primary screen once at initialization, while the widths are fixed at
    ''' 1280, so a later resolution change is not reflected here.
    ''' </summary>
    Public DefineMainHeight As Integer = Screen.PrimaryScreen.Bounds.Height 'for Use ResizeToScreen Function
    Public DefineMainWidth As Integer = 1280 'for Use ResizeToScreen Function

    Public DefineLogHeight As Integer = Screen.PrimaryScreen.Bounds.Height 'for Use ResizeToScreen Function
    Public DefineLogWidth As Integer = 1280 'for Use ResizeToScreen Function
    Public frmRatio As Single = 1.0
    ''' <summary>
    ''' 记录背景右
    ''' </summary>
    ''' <remarks></remarks>
    Public NowRightBackgroundImagePath As String = ""
    ''' <summary>
    ''' These Labels are created at module initialization and belong to no form until they are added
    ''' to one.
    ''' </summary>
    Public RightlblBeforeEdit As New Label
    Public RightlblAfterEdit As New Label 'lblAfterEdit
    Public RightlblBeforeEditText As New Label
    Public RightlblAfterEditText As New Label 'lblAfterEdit

    ''' <summary>
    ''' 记录背景左
    ''' </summary>
    ''' <remarks></remarks>
    Public LeftlblBeforeEdit As New Label
    Public LeftlblAfterEdit As New Label 'lblAfterEdit
    Public LeftlblBeforeEditText As New Label
    Public LeftlblAfterEditText As New Label 'lblAfterEdit
    Public TitleStr As String = ""
    Public sLockPW As String = ""

    Public Enum ProductLvl
        Bellavel_Popular = 0 '从2015/01/01 开始不再生产制作
        Bellavel_Luxurious = 1 '从2015/01/01 开始不再生产制作
        Jalnotra_Popular = 2 '从2015/01/01 开始不再生产制作
        Jalnotra_Luxurious = 3 '产品线
    End Enum
    ''' <summary>
    ''' Defaults to Jalnotra_Luxurious, value 3.
    ''' </summary>
    Public ProductLevel As ProductLvl = ProductLvl.Jalnotra_Luxurious
    Public VendorSN As String = ""
    ''' <summary>
    ''' Groups the controls created for one numbered item so they can be hidden and disposed
    ''' together.
    ''' </summary>
    Public Class FunctionControls
        Implements IDisposable
        Private managedResource As System.ComponentModel.Component
        Private unmanagedResource As IntPtr
        Protected disposed As Boolean = False
        Public sn As Integer
        Public AllControls As New List(Of Control)
        Public Sub New()

        End Sub
        Public Sub New(ByVal _sn As Integer, ByRef Btn1 As Label, ByRef Txt1 As Label, ByRef StatusTxt As Label)
            Dim WaveTxt1 As Object
            Dim WaveStatusTxt As Object
            sn = _sn
            ' AllControls gets five entries in this order: Btn1, Txt1, WaveTxt1, StatusTxt,
            ' WaveStatusTxt. Dispose walks them by index.
            AllControls.Add(Btn1)
            AllControls.Add(Txt1)
            AllControls.Add(WaveTxt1)
            AllControls.Add(StatusTxt)
            AllControls.Add(WaveStatusTxt)
        End Sub
        ''' <summary>
        ''' Each call hides and disposes every entry in AllControls before the disposed flag is
        ''' checked, so this part repeats on later calls. On Error Resume Next skips any statement
        ''' that throws and carries on with the next, so one failing control does not stop the loop
        ''' and disposed is still set.
        ''' </summary>
        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean) 'No need
            On Error Resume Next
            Dim n As Integer
            For n = 0 To AllControls.Count - 1
                AllControls(n).Visible = False
                AllControls(n).Dispose()
            Next
            If Not disposed Then
                If disposing Then
                    managedResource.Dispose()
                End If
                unmanagedResource = IntPtr.Zero
            End If
            disposed = True
        End Sub

        ''' <summary>
        ''' Runs the full cleanup with disposing True, then tells the garbage collector not to
        ''' finalize this object.
        ''' </summary>
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
    End Class
#Region "Directory"
    ''' <summary>
    ''' Dir_IRC and IRCBasePath, and Dir_Modules and the modules\ paths, name the same folders in
    ''' the same case, also where paths do not ignore case.
    ''' </summary>
    Public Dir_FixPic As String = BasePath & "\FixPic"
    Public Dir_IRC As String = BasePath & "\irc"
    Public Dir_Modules As String = BasePath & "\modules"
    Public Dir_Nodes As String = BasePath & "\Nodes"
    Public Dir_Pic As String = BasePath & "\Pic"
    Public Dir_wave As String = BasePath & "\wave"
#End Region

#Region "所有文字路徑"
    Public SkypeBasePath As String = BasePath & "\skype.tab"
    Public PushPath As String = BasePath & "\push.tab"
    Public SpeechPath As String = BasePath & "\speech.tab"
    Public SecurityPath As String = BasePath & "\security.tab"   
    Public DogBasePath As String = BasePath & "\@Dog.tab"
    ''' <summary>
    ''' IRCBasePath and PicPath end with a backslash, unlike Dir_IRC and Dir_Pic, so a file name is
    ''' appended to them directly.
    ''' </summary>
    Public IRCBasePath As String = BasePath & "\irc\"
    Public SchPath As String = BasePath & "\sch.tab"
    Public NetPath As String = BasePath & "\net.tab"
    Public PicPath As String = BasePath & "\Pic\"
    Public UrlPath As String = BasePath & "\url.tab"
    Public IncSubClassPath As String = BasePath & "\IncSubClass.tab"
    Public SubClass1Path As String = BasePath & "\SubClass1.tab"
    Public UITabPath As String = BasePath & "\ui.tab"
    Public ClassTabPath As String = BasePath & "\class.tab"
    Public RemoteTabPath As String = BasePath & "\modules\Remote.tab"
    Public ZWaveTabPath As String = BasePath & "\modules\ZWave.tab"
    Public SaverTabPath As String = BasePath & "\modules\Saver.tab"
    Public SystemIconPath As String = BasePath & "\SystemIcon.tab"
    Public HotKeyPath As String = BasePath & "\HotKey.tab"
    Public SendButtonSingalPath As String = BasePath & "\SendSignal.tab"
    Public PasswordPath As String = BasePath & "\PW.tab"
    Public RokidPath As String = BasePath & "\Rokid.tab"
    Public AItekPath As String = BasePath & "\AItek.tab"
    Public NVRPath As String = BasePath & "\NVR.tab"
    Public TMallPath As String = BasePath & "\TMall.tab"
    Public ButtonSerialDeviceSensorPath As String = BasePath & "\ButtonSerialDeviceSensorPath.tab"
    Public AllRokidDevicePath As String = BasePath & "\AllRokidDevice.tab"
    ''' <summary>
    ''' These have no initializer and stay Nothing until assigned.
    ''' </summary>
    Public DataPath_def As String
    Public UITabPath_def As String
    Public ClassTabPath_def As String
    Public MultiTabPath As String
    Public SchTabPath As String   
    ''' <summary>
    ''' Declared without As, so this field is typed Object and holds the String built here.
    ''' </summary>
    Public SerialDevicePath = BasePath & "\SerialDevice.tab"
    ''' <summary>
    ''' Takes SubClass1Path's value at initialization, so assigning either one later does not change
    ''' the other.
    ''' </summary>
    Public SubClass1TabPath As String = SubClass1Path
    Public DogDataPath As String = BasePath & "\@dog.tab"
    Public DogApPath As String = "" '请看 frmLogin End of Source
    Public ZTriggerPath As String = BasePath & "\ZTrigger.tab"
    Public ZTrigger2Path As String = BasePath & "\ZTrigger2.tab"
    Public ZDisplayPath As String = BasePath & "\ZDisplay.tab"
    Public ZHomeidName As String = BasePath & "\ZHomeidName.tab"
    Public infoDat As String = BasePath & "\hardinfo.dat"
    Public logPath As String = BasePath & "\install.log"
    Public eventPath As String = BasePath & "\event.log"
    Public ProductInfoPath As String = ""
    ''' <summary>
    ''' With the system folder at C:\Windows\System32 this is C:\Windows\System32\ztd.
    ''' sTrailFilePath instead sits in the application's own folder.
    ''' </summary>
    Public TrailFilePath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.System) & "\ztd"
    Public sTrailFilePath As String = My.Application.Info.DirectoryPath & "\BraraNixTemp"
    Public HomeIDsName() As HomeIDName
#End Region

    ''' <summary>
    ''' Declared after IRCBasePath, so it starts with that folder, trailing backslash included.
    ''' </summary>
    Public LastSaveDir As String = IRCBasePath

#Region "语系处理"

    Public sUITAB() As String
    Public sClassTAB() As String
    Public sSubClass1TAB() As String
    Public sSubClass2TAB() As String
    Public sSubClass3TAB() As String
    Public sRemoteTAB() As String
    Public sZWaveTAB() As String
    Public sSaverTAB() As String
    Public sIOTAB() As String
    Public sIOCheckTAB() As String
    Public sIOFieldTAB() As String
    Public sMultiTAB() As String
    Public sSchTAB() As String
    Public sIncTAB() As String
    Public sSysIconTAB() As String
#End Region

    Public SubClassLabelFont As Font

    Public UserType As Integer

    Public GenUserPW As String
    Public AdvUserPW As String
    Public DevUserPW As String
    Public CurSocket As Socket
    ''' <summary>
    ''' Members are numbered 0, 1 and 2, so they compare directly with the Integer UserType.
    ''' </summary>
    Enum eUserType
        GenUser = 0
        AdvUser = 1
        DevUser = 2
    End Enum
    Public LeftTop_LeftLabel As Label
    Public PagePanel() As Panel
    Public SchFont As Font
    Public lblSubClass1() As CustomLabel
    Public lblSubClassText() As Label
    Public lblSubClassStatusValue() As Label
    Public IncSubClassBtn() As Label
    Public IncSubClassText() As Label
    Public IncTitleEdit As New Button
    Public SchShootWorking As Boolean
    Public CpuSN As String
    ''' <summary>
    ''' Declared without As, so it is typed Object. It holds the count of serial port names present
    ''' when the module initialized and does not follow ports added or removed later.
    ''' </summary>
    Public nowComCount = IO.Ports.SerialPort.GetPortNames.Length

    Public DBModule1 As New DBModule

    Public KBFont As Font
    Public MainUIFont As Font
    Public NewTextFont As Font
    Public remoteFont As Font
    Public RadioFont As Font
    Public ModuelLabelFont As Font
    Public StatusFont As Font
    Public SmallFont As Font
    Public bCueSwitchTimer As Boolean = True
    Public bCueSwitchButton As Boolean = False

    ''' <summary>
    ''' New String(0) {} allocates one element, index 0, holding Nothing, so Length is 1 from the
    ''' start.
    ''' </summary>
    Public NetShootCue() As String = New String(0) {}
    Public TitleLabel As New Windows.Forms.Label

    Public AllSerialDevice As New List(Of SerialDevice)
    ''' <summary>
    ''' Both library objects are constructed along with the module's other fields, not on first use
    ''' of the object.
    ''' </summary>
    Public dll_IRBall As New HSnet.ZnetS1 '電視機紅外線帽
    Public dll_IRSaver As New zIRsaverDLL1.zIRsaver1
End Module
