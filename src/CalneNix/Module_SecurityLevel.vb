''' <summary>
''' Defines the security levels; CLOSE stands at 1000, apart from the consecutive 0–2 levels.
''' </summary>
Module Module_SecurityLevel

    Public Enum SecurityLevel As Integer
        OUT = 0
        SLEEP = 1
        LEISURE = 2
        CLOSE = 1000
    End Enum

End Module
