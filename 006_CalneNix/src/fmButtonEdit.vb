''' <summary>
''' The function-button editor. This is the skeleton other code compiles against: its controls.
''' Editing and saving a button are the button editor issue's work.
''' </summary>
Public Class fmButtonEdit

    ''' <summary>
    ''' Opens the editor for the clicked function button (or its caption) of the main screen.
    ''' </summary>
    Public Sub EditButton(ByVal lbl As Object)
    End Sub


End Class
