Imports System.Management
Imports System.Data.OleDb

Imports log4net


Partial Public Module Module1
    ' UserType is 0 (Operation) or 1 (Set up) after login, as eUserType; no login makes a guest.
    Enum cAccountType
        Guest = 3
    End Enum
    ' The console logged in for operation is the server that runs triggered scenes.
    Enum cControllerOrServerORAdvance
        ServerType = eUserType.GenUser
    End Enum
End Module
