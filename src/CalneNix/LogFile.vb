''' <summary>
''' Appends timestamped lines to the event log file at eventPath. The file is opened and closed on
''' each call, so no writer stays open between calls. On Error Resume Next stops failures from
''' reaching the caller.
''' </summary>
Module LogFile

    Public Sub WriteLog(ByVal data As String)
        On Error Resume Next
        Exit Sub

        Dim fs As IO.StreamWriter
        fs = IO.File.AppendText(logPath)
        fs.WriteLine(Now & " _ " & data)
        fs.Flush()
        fs.Close()
    End Sub

    Public Sub WriteEventLog(ByVal data As String)
        On Error Resume Next

        Dim fs As IO.StreamWriter
        ' AppendText creates the file if it is missing and writes at its end, so earlier entries
        ' are kept.
        fs = IO.File.AppendText(eventPath)
        ' Each entry is the current culture's rendering of the local time, then " _ ", then the
        ' text.
        fs.WriteLine(Now & " _ " & data)
        fs.Flush()
        ' Closing releases the file handle so the next call can reopen the file.
        fs.Close()
    End Sub

    Public Sub CheckInstalllogSize()
        On Error Resume Next
        Exit Sub
        Dim strfile_ As String
        Dim linesall() As String

        If Not (IO.File.Exists(logPath)) Then End

        strfile_ = logPath
        linesall = IO.File.ReadAllLines(strfile_, System.Text.Encoding.UTF8)

        If linesall.Length > 1000 Then
            IO.File.Delete(logPath)

            Dim sw As IO.StreamWriter
            sw = IO.File.AppendText(logPath)
            sw.WriteLine("Relog")
            sw.Flush()
            sw.Close()
        End If
    End Sub

    Public Sub CheckEventlogSize()
        On Error Resume Next
        Exit Sub
        Dim strfile_ As String
        Dim linesall() As String

        If Not (IO.File.Exists(eventPath)) Then End

        strfile_ = eventPath
        linesall = IO.File.ReadAllLines(strfile_, System.Text.Encoding.UTF8)

        If linesall.Length > 5000 Then
            IO.File.Delete(eventPath)

            Dim sw As IO.StreamWriter
            sw = IO.File.AppendText(eventPath)
            sw.WriteLine("Relog")
            sw.Flush()
            sw.Close()
        End If
    End Sub
End Module
