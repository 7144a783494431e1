Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Xunit
Imports CalneNix

' The main screen, created as fmLogin.CheckPW creates it, on a made data folder: two pages, a
' button on each, and one button on no page.
Public Class MainScreen
    Implements IDisposable
    Public ReadOnly Form As fmMain
    Private ReadOnly realBase As String = Module1.BasePath
    Private ReadOnly savedMain As fmMain = Module5.fmMain1
    Private ReadOnly dataDir As String = Path.Combine(Path.GetTempPath(), "calnenix-main-" & Guid.NewGuid().ToString("N"))
    ' BasePath joins its last folder with \ as the program's own does ("/opt\Common Files\...").
    Private ReadOnly base As String = Path.GetDirectoryName(dataDir) & "\" & Path.GetFileName(dataDir)

    Public Sub New()
        Directory.CreateDirectory(dataDir)
        MovePaths(realBase, base)
        Directory.CreateDirectory(Module1.Dir_Modules) ' as fmLogin's load makes it
        ' The button picture an installation ships (the embedded fallback image does not decode under Mono).
        Using bmp As New System.Drawing.Bitmap(8, 8)
            bmp.Save(Path.Combine(dataDir, "btn.png"), System.Drawing.Imaging.ImageFormat.Png)
        End Using
        File.WriteAllText(Module1.UITabPath, "SubClassContentPanel $$ \nn01.png $$ 300 $$ 170 $$ 900 $$ 540" & vbCrLf & "TitleLabel $$ $$ 300 $$ 90 $$ 900 $$ 70" & vbCrLf &
            "MainUIFontName $$ DejaVu Sans" & vbCrLf & "RemoteFontName $$ DejaVu Sans" & vbCrLf & "ModuleLabelFontName $$ DejaVu Sans" & vbCrLf & "IOFieldFontName $$ DejaVu Sans" & vbCrLf &
            "StatusFontName $$ DejaVu Sans" & vbCrLf & "NewDefualtImage $$ \btn.png" & vbCrLf & "StatusFontColor $$ 166" & vbCrLf & "LeftButtonColor $$ 164" & vbCrLf & "RightButtonColor $$ 164" & vbCrLf & "TitleLabelColor $$ 164")
        File.WriteAllText(Module1.IncSubClassPath, "S,1,Hall,60,170,120,80, Description ,3=\a.png=40=40=120=120$8=\b.png=220=40=120=120,,E" & vbCrLf &
            "S,2,Yard,60,290,120,80, Description ,5=\c.png=40=40=120=120,,E")
        File.WriteAllText(Module1.SubClass1Path, "S,3,Lamp,0,0,100,100,1,,False,E" & vbCrLf & "S,5,Sprinkler,0,0,100,100,1,,False,E" & vbCrLf &
            "S,8,Fan,0,0,100,100,1,,False,E" & vbCrLf & "S,9,Spare,0,0,100,100,1,,False,E")
        ' What fmLogin has done before it creates the main screen.
        Module3.ReadMainUIData2Mem()
        Module_Language.MyLanguage()
        Form = New fmMain
        Module5.fmMain1 = Form
        Form.Show()
    End Sub

    ' Every data path of the program lies under BasePath; they move to the made folder and back.
    Friend Shared Sub MovePaths(fromBase As String, toBase As String)
        For Each fi As FieldInfo In GetType(Module1).GetFields(BindingFlags.Public Or BindingFlags.Static)
            Dim v As String = TryCast(fi.GetValue(Nothing), String)
            If v IsNot Nothing AndAlso v.StartsWith(fromBase) Then fi.SetValue(Nothing, toBase & v.Substring(fromBase.Length))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Module5.fmMain1 = savedMain
        Form.Dispose()
        MovePaths(base, realBase)
        Directory.Delete(dataDir, True)
    End Sub
End Class

' The program makes its main screen once (fmLogin.CheckPW): one for all the classes that use it.
<CollectionDefinition("MainScreen", DisableParallelization:=True)>
Public Class MainScreenCollection
    Implements ICollectionFixture(Of MainScreen)
End Class

<Collection("MainScreen")>
Public Class MainScreenTests
    Private ReadOnly f As fmMain

    Public Sub New(screen As MainScreen)
        f = screen.Form
    End Sub

    <Fact>
    Public Sub LoadBuildsTheButtonsBySNAndThePages()
        Assert.Equal("Hall", PagePanel(0).Name)
        Assert.Equal("Yard", PagePanel(1).Name)
        Assert.Equal("Yard", IncSubClassBtn(1).Name)
        Assert.Equal("Yard", IncSubClassText(1).Text)
        Assert.Equal(10, lblSubClass1.Length)
        Assert.Same(PagePanel(0), lblSubClass1(8).Parent)
        Assert.Same(PagePanel(1), lblSubClass1(5).Parent)
        Assert.Equal("Sprinkler", lblSubClassText(5).Text)
        Assert.Equal("5|Sprinkler", lblSubClass1(5).Tag)
        Assert.Same(lblSubClass1(5), lblSubClassStatusValue(5).Parent)
        Assert.Null(lblSubClass1(4))
        Assert.Null(lblSubClass1(9))
    End Sub

    <Fact>
    Public Sub ClickOnAPageCaptionShowsThatPage()
        f.IncSubClassBtnClick(IncSubClassText(1), Nothing)
        Assert.Equal("Yard", NowINCSubClass)
        Assert.Equal("Yard", TitleLabel.Text)
        Assert.True(PagePanel(1).Visible)
        Assert.False(PagePanel(0).Visible)
    End Sub

    <Theory>
    <InlineData(",")>
    <InlineData("$")>
    <InlineData("@")>
    <InlineData(";")>
    <InlineData("=")>
    <InlineData("|")>
    <InlineData("#")>
    <InlineData(":")>
    <InlineData("$#%")>
    Public Sub StrCheckChrFlagsSeparators(separator As String)
        Assert.Equal(0, f.StrCheckChr("Lamp 2"))
        Assert.Equal(5, f.StrCheckChr("Lamp" & separator & "2"))
    End Sub

    <Fact>
    Public Sub ShowFirstPageFollowsSettingFirstPage()
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\CalneNix\Setting")
            Dim saved As Object = key.GetValue("FirstPage")
            Try
                key.SetValue("FirstPage", "Yard")
                f.ShowFirstPage()
                Assert.Equal("Yard", f.FirstPageName)
                Assert.True(PagePanel(1).Visible)
                ' No such page: the top-left one is shown.
                key.SetValue("FirstPage", "Gone")
                f.ShowFirstPage()
                Assert.Equal("Hall", NowINCSubClass)
                Assert.True(PagePanel(0).Visible)
            Finally
                If saved Is Nothing Then key.DeleteValue("FirstPage", False) Else key.SetValue("FirstPage", saved)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AnAddedPageLandsInIncSubClassTab()
        Dim before As Integer = IncContent.Length
        f.AddPage()
        Dim row() As String = File.ReadAllLines(IncSubClassPath).Last.Split(","c)
        Assert.Equal({"S", CStr(before + 1), Lan_rStr49.Trim & (before + 1), "60"}, row.Take(4))
        ReadInc2IncContent(IncSubClassPath)
        Assert.Equal(before + 1, IncContent.Length)
        Assert.Equal(row(2), NowINCSubClass)
        Assert.True(PagePanel(before).Visible)
    End Sub

    ' The page editor on Yard: a box cleared or holding a stray letter is read as its number; a save
    ' that cannot read the layout file stops the progress and keeps the editor open for a retry.
    <Fact>
    Public Sub ThePageEditorTakesAnyBoxTextAndGivesTheScreenBack()
        Dim ed As fmLeftButtonEdit = Global.CalneNix.My.MyProject.Forms.fmLeftButtonEdit
        f.IncEdited = True
        f.IncSubClassBtnClick(IncSubClassBtn(1), Nothing)
        ed.EditWidthTxt.Text = ""
        ed.EditWidthTxt.Text = "130x"
        Assert.Equal(130, IncSubClassBtn(1).Width)
        File.Move(IncSubClassPath, IncSubClassPath & "~")
        Try
            ed.EditSaveButton.PerformClick()
        Finally
            File.Move(IncSubClassPath & "~", IncSubClassPath)
        End Try
        Assert.True(Not f.Enabled And Not f.TimerPBar.Enabled And ed.Visible)
        ed.EditSaveButton.PerformClick()
        Assert.True(f.Enabled And Not f.TimerPBar.Enabled And Not ed.Visible)
        Assert.Equal(CStr(CInt(130 / frmRatio)), File.ReadAllLines(IncSubClassPath).First(Function(l) l.Contains(",Yard,")).Split(","c)(5))
    End Sub

    ' A first run has no layout file yet; a short record before a whole one is skipped.
    <Fact>
    Public Sub LayoutLoadCreatesAMissingFileAndSkipsAShortRecord()
        Dim p As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".tab")
        Try
            ReadSubClass12SubClass1Content(p)
            Assert.Equal("", File.ReadAllText(p))
            File.WriteAllText(p, "S,3,Lamp,E" & vbCrLf & "S,8,Fan,0,0,100,100,1,,False,E")
            ReadSubClass12SubClass1Content(p)
            Assert.Equal("8", SubClass1Content(0).SN)
            Assert.Equal(1, SubClass1Content.Length)
        Finally
            File.Delete(p)
            ReadSubClass12SubClass1Content(SubClass1Path)
        End Try
    End Sub

    ' Every WaveCount-th call stops the looped sound, in each round of calls.
    <Fact>
    Public Sub LoopedSoundCountsDownAgainAfterAStop()
        Dim counter As FieldInfo = GetType(Module3).GetFields(BindingFlags.NonPublic Or BindingFlags.Static).First(Function(fi) fi.Name.EndsWith("$iWaveCount"))
        For round As Integer = 1 To 2
            PlayBackgroundSoundFileLoop("", 2)
            PlayBackgroundSoundFileLoop("", 2)
            Assert.Equal(2, CInt(counter.GetValue(Nothing)))
        Next
    End Sub

    ' SAVER (IR learning): the learner is found on its port, and the code it learns is written to the
    ' file named in the save dialog.
    <Fact>
    Public Sub SaverWritesTheLearnedCodeToTheFileNamedInTheDialog()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "COM5"), "")
        File.WriteAllText(Path.Combine(dir, "COM5.description"), "USB IR Saver")
        File.WriteAllBytes(Path.Combine(dir, "code"), {1, 2, 3})
        Environment.SetEnvironmentVariable("SERIAL_COM_DIR", dir)
        Environment.SetEnvironmentVariable("ZIRSAVER_CODE", Path.Combine(dir, "code"))
        Dim licensed As Boolean = Copyrighted
        Copyrighted = True ' a run behind the licence check
        Dim field = Function(name As String) GetType(System.Windows.Forms.FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        Try
            Using t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       For Each d As Form In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Visible AndAlso o.GetType().Name = "DialogForm").ToList()
                                           Dim dialog As Object = d.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d)
                                           CType(field("fileNameComboBox").GetValue(dialog), ComboBox).Text = Path.Combine(dir, "tv-on.irc")
                                           f.IsSaverStop = True
                                           CType(field("openSaveButton").GetValue(dialog), Button).PerformClick()
                                       Next
                                   End Sub
                t.Start()
                GetType(fmMain).GetMethod("btnSaverRecord2_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
            End Using
            Assert.Equal({Path.Combine(dir, "TV-ON.irc")}, Directory.GetFiles(dir, "*.irc"))
            Assert.Equal({1, 2, 3}, File.ReadAllBytes(Path.Combine(dir, "TV-ON.irc")))
        Finally
            Copyrighted = licensed
            Environment.SetEnvironmentVariable("SERIAL_COM_DIR", Nothing)
            Environment.SetEnvironmentVariable("ZIRSAVER_CODE", Nothing)
            Directory.Delete(dir, True)
        End Try
    End Sub
End Class
