Imports System.Data.OleDb


Partial Public Module Module3
    Public sp3 As String = "$#%"
    Public b_StartMain As Boolean
    Public b_tryGetIRSaveDone As Boolean

    ' The moniker form of GetObject needs COM, which Mono lacks: the moniker's ProgId class
    ' ("WinMgmts", "Shell.Application") is made as CreateObject makes it.
    Public Function GetObject(ByVal PathName As String) As Object
        Return CreateObject(Split(PathName, ":")(0))
    End Function
End Module
