Imports System.Data.OleDb


Partial Public Module Module3

End Module
