Namespace Global.BraraNixUserControls

    ''' <summary>
    ''' Pop-up notice window; the program only declares one (Module1.TaskbarNotifier1).
    ''' </summary>
    Public Class TaskbarNotifier
        Inherits Form
    End Class

    ''' <summary>
    ''' The check box placed on fmZWaveSetPIR_TEMP.
    ''' </summary>
    Public Class BraraNixCheckbox
        Inherits CheckBox
    End Class

End Namespace
