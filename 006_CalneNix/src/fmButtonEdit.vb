''' <summary>
''' The function-button editor. This is the skeleton other code compiles against: its controls.
''' Editing and saving a button are the button editor issue's work.
''' </summary>
Public Class fmButtonEdit

End Class
