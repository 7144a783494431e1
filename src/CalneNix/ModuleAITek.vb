' Starts an external voice-wake helper process and reacts to the one-word commands it writes into
' cmd.log in its folder. RunAiWake rebuilds a file watcher on that folder, kills any running
' copies of the helper and launches a fresh one. Each write to the log raises CmdWatcher_Changed,
' which reads the text and answers by speech. It lowers the master volume on a wake word and
' restores it on every other outcome, and fires the matching control when a recognised command
' names one. lastWrite and vol are shared between successive events.
Imports System.IO
Imports System.Threading

Module ModuleAITek
    Public AITekWaveFolder As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\BraraNix\" & VendorName & "\aitek"
    Public AITekWaveExe As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles) & "\BraraNix\" & VendorName & "\aitek\awaken.exe"

    Public CmdWatcher As New System.IO.FileSystemWatcher
    Private lastWrite As DateTime = DateTime.MinValue
    ''' <summary>
    ''' Master volume captured when the module starts, so a restore before any wake word still has a
    ''' level to return to.
    ''' </summary>
    Dim vol = BraraNix.VolumeControl.SystemVolume.GetMasterVolume

    Public Sub RunAiWake()
        Try
            ' The old watcher is disposed before a new one is made, so repeated calls do not leave
            ' a second watcher raising events for the same file.
            CmdWatcher.Dispose()
            CmdWatcher = Nothing
            CmdWatcher = New FileSystemWatcher
            With CmdWatcher
                ' Swapping the separators lets the same path string work where the platform
                ' separator is not a backslash.
                .Path = AITekWaveFolder.Replace("\", IO.Path.DirectorySeparatorChar)
                .NotifyFilter = (NotifyFilters.LastWrite)
                .Filter = "cmd.log"
                .IncludeSubdirectories = False
                .EnableRaisingEvents = True
            End With
            AddHandler CmdWatcher.Changed, AddressOf CmdWatcher_Changed
            Dim running_procs As Process() = Process.GetProcessesByName("awaken")
            ' Every running copy is killed first, so only the instance started below writes to
            ' cmd.log; a copy that cannot be killed is skipped.
            For s As Integer = running_procs.Length - 1 To 0 Step -1
                Try
                    running_procs(s).Kill()
                Catch ex As Exception

                End Try
            Next
            Dim newProcessStartInfo As New ProcessStartInfo()
            newProcessStartInfo.WorkingDirectory = AITekWaveFolder

            newProcessStartInfo.FileName = AITekWaveFolder & "\awaken.exe"
            ' The runas verb asks the shell to start the helper elevated.
            newProcessStartInfo.Verb = "runas"
            Dim newProcess As New Process()
            newProcess.StartInfo = newProcessStartInfo
            newProcess.Start()
        Catch ex As Exception
            debugAP(ex)
        End Try

    End Sub

    ' One event at a time (Mono raises them on several threads at once), so repeats of a write are dropped below.
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)>
    Public Sub CmdWatcher_Changed(sender As Object, e As System.IO.FileSystemEventArgs)
        ' Up to ten tries 100 ms apart give the writer time to release the file; a failed read is
        ' swallowed and retried, and after ten failures the event is dropped.
        For t As Integer = 1 To 10
            Try

                Thread.Sleep(100)
                Application.DoEvents()
                Dim lastWriteTime = File.GetLastWriteTime(e.FullPath)
                ' The same timestamp means this write was already handled, so duplicate events for
                ' one write do nothing.
                If lastWriteTime <> lastWrite Then
                    Dim cmdText = File.ReadAllText(e.FullPath)

                    If cmdText = "wakeup" Then
                        If MyLangSetting = "CHT" Or MyLangSetting = "CHS" Then
                            Speak("在", False)
                        Else
                            Speak("Hello", False)
                        End If
                        ' Saves the current level before dropping to 10, so for example 60 becomes
                        ' 10 and a later reply sets 60 back.
                        vol = BraraNix.VolumeControl.SystemVolume.GetMasterVolume()
                        Thread.Sleep(100)
                        BraraNix.VolumeControl.SystemVolume.SetMasterVolume(10)
                    ElseIf cmdText = "nothing" Then
                        BraraNix.VolumeControl.SystemVolume.SetMasterVolume(vol)
                        If MyLangSetting = "CHT" Or MyLangSetting = "CHS" Then
                            Speak("請再說一次", False)
                        Else
                            Speak("Could you say that again?", False)
                        End If
                    ElseIf cmdText = "nothing2" Then
                        BraraNix.VolumeControl.SystemVolume.SetMasterVolume(vol)
                        If MyLangSetting = "CHT" Or MyLangSetting = "CHS" Then
                            Speak("再見", False)
                        Else
                            Speak("Please call my name", False)
                        End If
                    Else
                        ' An empty controlID means the text named no known control, and the code
                        ' answers with a request to repeat.
                        Dim aAiTekResult As New BraraNix.NetworkController.AITek.AITEK_RESULT(cmdText)
                        If aAiTekResult.controlID <> "" Then

                            BraraNix.VolumeControl.SystemVolume.SetMasterVolume(vol)
                            If MyLangSetting = "CHT" Or MyLangSetting = "CHS" Then
                                Speak("好的", False)
                            Else
                                Speak("OK", False)
                            End If
                            ' The first entry whose SN string equals the ID is fired with
                            ' "SN|cName"; if none matches, only the spoken acknowledgement
                            ' happens.
                            For i As Integer = 0 To SubClass1Content.Length - 1
                                If SubClass1Content(i).SN.ToString = aAiTekResult.controlID Then

                                    fmMain1.GenShoot("", SubClass1Content(i).SN.ToString & "|" & SubClass1Content(i).cName)
                                    Exit For
                                End If
                            Next
                        Else
                            BraraNix.VolumeControl.SystemVolume.SetMasterVolume(vol)
                            If MyLangSetting = "CHT" Or MyLangSetting = "CHS" Then
                                Speak("請再說一次", False)
                            Else
                                Speak("Could you say that again?", False)
                            End If
                        End If

                    End If
                    ' Recorded only after a successful read, so a failed attempt leaves the write
                    ' open to the next retry.
                    lastWrite = lastWriteTime

                    Exit For
                End If
            Catch ex As Exception
            End Try

        Next
    End Sub

End Module
