''' <summary>
''' The main console. This is the skeleton other code compiles against: its controls, fields and
''' method signatures. Loading the screen, running buttons and the automation are the main-screen,
''' button-run and automation issues' work.
''' </summary>
Public Class fmMain

    Public KeyboardHook As New KeyboardHook
    Public m_fmButtonEdit As New fmButtonEdit
    ''' <summary>Name of the function button being edited.</summary>
    Public NowSubClass As String = ""
    ''' <summary>True while the category (left) buttons are being edited.</summary>
    Public IncEdited As Boolean = False
    ''' <summary>Set True to stop SaverFunc.</summary>
    Public IsSaverStop As Boolean = False
    ''' <summary>Cached Setting\FirstPage.</summary>
    Public FirstPageName As String = ""

    Public Sub LoadIncSubclassLbl()
    End Sub

    Public Sub LoadPagePanel()
    End Sub

    Public Sub IncSubClassBtnClick(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Public Sub ShowFirstPage()
    End Sub

    Public Sub ClickLeftLeftTopButton()
    End Sub

    ''' <summary>
    ''' Non-zero when the text holds a character the data files use as a separator (or that
    ''' Lan_rStr13 forbids): the 1-based position of the first one.
    ''' </summary>
    Public Function StrCheckChr(ByVal text As String) As Integer
        Return text.IndexOfAny("()@#$|;/\,=:".ToCharArray) + 1
    End Function

    Public Sub GenShoot(ByVal shootObject As String, ByVal key As String)
    End Sub

    Public Sub ShowGen(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
End Class
