Imports System.Reflection
Imports System.Management
Imports System.IO.Ports

Imports System.Security
Imports System.Security.Permissions



Partial Public Module Module2

End Module
