''' <summary>
''' Declares two delegate types: one passes a status string, and one takes no arguments.
''' </summary>
Public Delegate Sub CallBackDelegate(status As String)

Public Delegate Sub ThreadFunctionDelegate()
