' Constructs the form by running InitializeComponent, and on disposal releases the components
' container before the base Form cleanup runs.
Imports System.Drawing.Imaging
Imports BraraNix.CQIControl
Imports Newtonsoft.Json

Partial Public Class fmModuleManager
    Inherits Form

    Private WithEvents Column1 As DataGridViewButtonColumn = New DataGridViewButtonColumn()

    Private logHandlerAttached As Boolean = False
    Private wattLastTime As String = "-1"

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if disposing the components container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
