Imports System.Management
Imports System.Data.OleDb

Imports log4net


Partial Public Module Module1

End Module
