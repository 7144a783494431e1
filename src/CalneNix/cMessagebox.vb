Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.CustomMessageBox

    ''' <summary>
    ''' The program's own message box: a small modal dialog with the text, an icon and either an OK
    ''' button or Yes/No buttons. Escape answers OK (or No). With the sound flag "1" a button press
    ''' plays the click sound.
    ''' </summary>
    Public Class cMessagebox

        ''' <summary>
        ''' Only OK and YesNo are handled: any other value gets the single OK button. Both numbers
        ''' equal their System.Windows.Forms.MessageBoxButtons counterparts.
        ''' </summary>
        Public Enum MessageBoxButtons
            OK = 0
            YesNo = 4
        End Enum

        ' Same numbers as System.Windows.Forms.DialogResult, so a pressed button maps across.
        Public Enum DialogResult
            None = 0
            OK = 1
            Cancel = 2
            Yes = 6
            No = 7
        End Enum

        ''' <summary>
        ''' The fifth argument is accepted for the callers, which always pass "" or leave it out.
        ''' </summary>
        Public Shared Function Show(ByVal text As String, Optional ByVal caption As String = "",
                                    Optional ByVal buttons As MessageBoxButtons = MessageBoxButtons.OK,
                                    Optional ByVal icon As MessageBoxIcon = MessageBoxIcon.None,
                                    Optional ByVal unused As String = "", Optional ByVal sound As String = "") As DialogResult
            ' Using disposes the form only after ShowDialog has returned, so the result is read
            ' while the form still exists.
            Using frm As New Form
                frm.Text = caption
                frm.FormBorderStyle = FormBorderStyle.FixedDialog
                frm.ControlBox = False
                frm.ShowInTaskbar = False
                frm.TopMost = True
                frm.StartPosition = FormStartPosition.CenterScreen
                ' The font is set before the text is measured below, because the label height
                ' depends on it.
                frm.Font = New Font("微軟正黑體", 12.0!)

                Dim pic As New PictureBox With {.Location = New Point(16, 16), .Size = New Size(32, 32)}
                ' Asterisk shares Information's value, so the delete question shows the
                ' Information icon; None and any unlisted icon leave the picture empty.
                Select Case icon
                    Case MessageBoxIcon.Error
                        pic.Image = SystemIcons.Error.ToBitmap
                    Case MessageBoxIcon.Warning
                        pic.Image = SystemIcons.Warning.ToBitmap
                    Case MessageBoxIcon.Question
                        pic.Image = SystemIcons.Question.ToBitmap
                    Case MessageBoxIcon.Information
                        pic.Image = SystemIcons.Information.ToBitmap
                End Select
                frm.Controls.Add(pic)

                ' A height of 0 with WordBreak wraps the text at 360 pixels and lets the height
                ' grow. The label is at least 32 tall to match the icon, so a 20-pixel line gives
                ' 32 and a 60-pixel block gives 64.
                Dim textSize As Size = TextRenderer.MeasureText(text, frm.Font, New Size(360, 0), TextFormatFlags.WordBreak)
                Dim lbl As New Label With {.Text = text, .Location = New Point(60, 16), .Size = New Size(360, Math.Max(32, textSize.Height + 4))}
                frm.Controls.Add(lbl)

                Dim results() As System.Windows.Forms.DialogResult
                Dim captions() As String
                If buttons = MessageBoxButtons.YesNo Then
                    results = {System.Windows.Forms.DialogResult.Yes, System.Windows.Forms.DialogResult.No}
                    captions = {"Yes", "No"}
                Else
                    results = {System.Windows.Forms.DialogResult.OK}
                    captions = {"OK"}
                End If
                Dim top As Integer = lbl.Bottom + 16
                ' The 44 pixels under the buttons' top hold the 32-high buttons plus a 12-pixel
                ' margin.
                frm.ClientSize = New Size(440, top + 44)
                For i As Integer = 0 To results.Length - 1
                    Dim btn As New Button With {.Text = captions(i), .DialogResult = results(i), .Size = New Size(90, 32)}
                    ' Buttons sit right-aligned in 100-pixel slots: with YesNo, Yes is at
                    ' 440-200=240 and No at 340; a lone OK is at 340.
                    btn.Location = New Point(frm.ClientSize.Width - (results.Length - i) * 100, top)
                    If sound = "1" Then
                        AddHandler btn.Click, Sub() Global.CalneNix.PlayBackgroundSoundFile(Global.CalneNix.wave1)
                    End If
                    frm.Controls.Add(btn)
                    If i = 0 Then frm.AcceptButton = btn
                    ' This is overwritten on each pass, so Escape answers with the last button (No
                    ' or OK), while Enter takes the first.
                    frm.CancelButton = btn
                Next

                ' The WinForms result is converted by its number, which works because the enum
                ' values match.
                Return CType(CInt(frm.ShowDialog()), DialogResult)
            End Using
        End Function

    End Class

End Namespace
