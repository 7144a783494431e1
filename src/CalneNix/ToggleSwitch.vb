''' <summary>
''' Small on/off switch: a CheckBox drawn as a button whose caption is OnText while checked and
''' OffText while not.
''' </summary>
Public Class ToggleSwitch
    Inherits CheckBox

    Private _onText As String = "On"
    Private _offText As String = "Off"

    Public Sub New()
        Me.Appearance = System.Windows.Forms.Appearance.Button
        Me.TextAlign = ContentAlignment.MiddleCenter
        ShowState()
    End Sub

    Public Property OnText As String
        Get
            Return _onText
        End Get
        Set(value As String)
            _onText = value
            ShowState()
        End Set
    End Property

    Public Property OffText As String
        Get
            Return _offText
        End Get
        Set(value As String)
            _offText = value
            ShowState()
        End Set
    End Property

    Protected Overrides Sub OnCheckedChanged(e As EventArgs)
        ShowState()
        MyBase.OnCheckedChanged(e)
    End Sub

    Private Sub ShowState()
        Me.Text = If(Me.Checked, _onText, _offText)
    End Sub
End Class
