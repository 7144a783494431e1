' Edits one side-menu page button on the main screen: the button label LeftlblAfterEdit, its
' caption label LeftlblAfterEditText and the page named by NowINCSubClass. On load, initComponent2
' fills the Left, Top, Width and Height boxes from the button and the image path from IncContent.
' Typing in a box or holding a nudge arrow moves or resizes the button live, and the caption is
' re-placed under it after each change. Save writes the title, the bounds divided by frmRatio and
' the image path into the page's comma-separated line in the IncSubClassPath file, then renames
' the matching panel, button and IncContent entry. Cancel redraws the button from IncContent
' through ShowLeftButton, and Delete removes the page's line, its S lines in the SubClass1Path
' file and its controls. The finishing paths set DialogResult and hide the form rather than close
' it, because FormClosing always cancels.
Imports System.IO
Imports System.Drawing.Imaging
Imports Winsock_Orcas
Imports System.Text
Imports BraraNix
Imports BraraNix.DBControl
Imports BraraNix.CQIControl
Imports CustomMessageBox.cMessagebox

Public Class fmLeftButtonEdit
    Private InitPic As String = ""
    Private IncEditBG As String

    Public Sub initComponent2()
        Dim PICS As String
        Dim iCount As Integer
        Dim ii As Integer
        Try
            ' GetValue's third argument is the fallback used when no FirstPage value is stored, so
            ' with no home page saved the box is checked when this page's name equals
            ' IncTitleEdit.Tag.
            If (NowINCSubClass) = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "FirstPage", IncTitleEdit.Tag.ToString) Then
                ckIsHome.Checked = True
            Else
                ckIsHome.Checked = False
            End If
        Catch ex As Exception
            debugAP(ex)
            ' Any failure in the lookup, such as a Tag of Nothing, unchecks Home; FirstPage stays.
            ckIsHome.Checked = False
        End Try
        ' These Name values are what EditLeftTxt_TextChanged tests with Contains to pick the
        ' property to change, so renaming a box cuts its link to the button.
        With EditLeftTxt
            .Visible = True
            .Name = "EditLeftTxt"
            .TextAlign = HorizontalAlignment.Center
            .BackColor = Color.White
        End With
        With EditTopTxt
            .Visible = True
            .Name = "EditTopTxt"
            .TextAlign = HorizontalAlignment.Center
            .BackColor = Color.White
        End With
        With EditWidthTxt
            .Visible = True
            .Name = "EditWidthTxt"
            .TextAlign = HorizontalAlignment.Center
        End With
        With EditHeightTxt
            .Visible = True
            .Name = "EditHeightTxt"
            .TextAlign = HorizontalAlignment.Center
        End With
        With EditLabel
            .Text = NowINCSubClass
        End With
        With EditSaveButton
            .Enabled = True
        End With

        ' Setting each Text raises EditLeftTxt_TextChanged, which writes the same value back into
        ' the button and places the caption under it, so the boxes start equal to the button's
        ' current bounds.
        With EditLeftTxt
            .Text = LeftlblAfterEdit.Left
        End With
        With EditTopTxt
            .Text = LeftlblAfterEdit.Top
        End With
        With EditWidthTxt
            .Text = LeftlblAfterEdit.Width
        End With
        With EditHeightTxt
            .Text = LeftlblAfterEdit.Height
        End With
        LeftlblAfterEdit.Left = LeftlblAfterEdit.Left
        LeftlblAfterEdit.Top = LeftlblAfterEdit.Top
        LeftlblAfterEdit.Width = LeftlblAfterEdit.Width
        LeftlblAfterEdit.Height = LeftlblAfterEdit.Height

        PICS = ""

        ' Looks up the page's IncContent entry by name to get its stored image path. An entry that
        ' throws, such as an empty one, is logged and skipped, and with no match the path label
        ' stays blank.
        For iCount = IncContent.GetLowerBound(0) To IncContent.GetUpperBound(0)
            Try
                If IncContent(iCount).cName = NowINCSubClass Then
                    PICS = IncContent(iCount).bkImage
                    Exit For
                End If
            Catch ex As Exception
                debugAP(ex)
            End Try
        Next

        ' Save joins this text to BasePath to test whether the file exists, so it holds the same
        ' BasePath-relative form as the bkImage field.
        lblImagePath.Text = PICS

    End Sub


    Private Sub fmLeftButtonEdit_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Keeps the editor above the main window each time it gains focus; Label10_Click drops
        ' TopMost while its input box is open.
        TopMost = True
        BringToFront()

    End Sub

    Private Sub fmLeftButtonEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' LeftlblAfterEdit is the button being edited and must be set before the form loads.
        ' Without it nothing can be edited, so the page data is reread from IncSubClassPath, the
        ' main screen's side buttons and page panels are rebuilt, and the form hides at once.
        If IsNothing(LeftlblAfterEdit) Then
            fmMain1.ListBox1.Items.Insert(0, "內部錯誤，重新載入")
            ReadInc2IncContent(IncSubClassPath)
            fmMain1.LoadIncSubclassLbl()
            fmMain1.LoadPagePanel()
            DialogResult = DialogResult.OK
            Hide()
        Else
            EditLabel.BackColor = Color.FromArgb(56, 59, 61)
            initComponent2()
            TopMost = True
        End If

    End Sub


    ''' <summary>
    ''' Cursor position inside EditLabel at the moment of the press, in the label's own coordinates;
    ''' the drag below keeps it fixed under the cursor.
    ''' </summary>
    Private fmMove_X As Integer
    Private fmMove_Y As Integer
    Private Sub lblTitle_MouseDown(sender As Object, e As MouseEventArgs) Handles EditLabel.MouseDown
        On Error Resume Next

        If e.Button = MouseButtons.Left Then
            ' When Mousebutton is pressed save current cursor position
            fmMove_X = e.X : fmMove_Y = e.Y

        End If
    End Sub

    Private Sub lblTitle_MouseMove(sender As Object, e As MouseEventArgs) Handles EditLabel.MouseMove
        Dim myrec As Rectangle

        Try
            ' If mouse button is pressed and mouse is moved, set the position to the difference between
            ' the current position and the “old” mouseposition
            If e.Button = MouseButtons.Left Then
                ' e.X and e.Y are relative to EditLabel, which moves with the form, so the
                ' difference is the cursor's travel since the last step: pressed at X 10 and now
                ' at X 25, the form shifts 15 right and the label is again under the cursor at X
                ' 10.
                Left = Left + (e.X - fmMove_X) : Top = Top + (e.Y - fmMove_Y)
            End If
        Catch ex As Exception
            debugAP(ex)

        End Try

    End Sub

    Public NewBGPath As String = ""

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles btnLeftButtonEditBG.Click
        On Error Resume Next
        Dim obool As Boolean = True
        Dim dlg As New OpenFileDialog()
        dlg.InitialDirectory = PicPath
        dlg.Filter = "bmp files (*.bmp)|*.bmp|jpg files (*.jpg)|*.jpg|png files (*.png)|*.png|gif files (*.gif)|*.gif"
        ' FilterIndex counts from 1, so 3 preselects the png entry of the filter list.
        dlg.FilterIndex = 3
        dlg.RestoreDirectory = True
        dlg.ShowDialog()

        Dim myFileStream As System.IO.FileStream

        ' A cancelled dialog gives no file, so this test fails and neither the button nor the path
        ' changes.
        If System.IO.File.Exists(dlg.FileName) Then
            myFileStream = System.IO.File.OpenRead(dlg.FileName)
            ' Only the on-screen button changes here; the new path reaches the file when Save
            ' copies lblImagePath into field 9 of the page line.
            LeftlblAfterEdit.BackgroundImage = Image.FromStream(myFileStream)
            myFileStream.Close()

            lblImagePath.Text = fmMain.BaseRelative(dlg.FileName)

        End If

    End Sub

    Private Sub DeleteLeftButton(sender As Object, e As EventArgs) Handles btnLeftButtonDelete.Click
        On Error Resume Next
        Dim cnt As Integer = 0
        Dim i As Integer
        Dim mResult As cMessagebox.DialogResult

        ' Counts live buttons and stops at two, since only whether another one remains matters;
        ' with exactly one left the delete is refused. Deleted buttons are disposed but stay in
        ' the array, which is why IsDisposed is checked as well as Nothing.
        For i = 0 To IncSubClassBtn.Length - 1
            If Not IncSubClassBtn(i) Is Nothing Then
                If Not IncSubClassBtn(i).IsDisposed Then
                    cnt += 1
                    If cnt > 1 Then
                        Exit For
                    End If
                End If
            End If
        Next

        If cnt = 1 Then
            cMessagebox.Show("You can't delete the last one", My.Application.Info.Title, cMessagebox.MessageBoxButtons.OK,
                                    System.Windows.Forms.MessageBoxIcon.Information, "", ClickSound)
            Exit Sub
        End If


        Dim myStr2 As String
        Dim myInt As Integer

        mResult = CustomMessageBox.cMessagebox.Show(Lan_rStr22, My.Application.Info.Title, cMessagebox.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Asterisk, "", ClickSound)
        ' Only Yes touches the files; No falls through to the same refresh and hide as a finished
        ' delete.
        If mResult = cMessagebox.DialogResult.Yes Then

            fmMain1.TimerPBar.Enabled = True
            ' Both files are read whole and edited as line arrays; removed lines are set blank
            ' here and squeezed out after writing.
            Dim incLines As String() = System.IO.File.ReadAllLines(IncSubClassPath, System.Text.Encoding.UTF8)
            Dim slines As String() = System.IO.File.ReadAllLines(SubClass1Path, System.Text.Encoding.UTF8)


            For i = 0 To incLines.Length - 1
                Dim arString() As String = Split(incLines(i), ",")
                ' Only lines with more than five comma fields are treated as page records, and
                ' field 2 holds the page name.
                If arString.Length > 5 Then

                    If NowINCSubClass = arString(2) Then
                        Dim iDex As Integer = i
                        Dim arString2() As String = Split(incLines(i), ",")

                        ' Field 8 is a '$'-separated list of 'id=...' items, and each id names a
                        ' line 'S,id,...' in the SubClass1Path file. For '7=a$9=b' the first lines
                        ' starting 'S,7,' and 'S,9,' are blanked; the trailing comma in the test
                        ' keeps id 1 from matching 'S,12,'.
                        Dim cstArr() As String = Split(arString2(8), "$")

                        Dim iVal As Integer

                        For iVal = 0 To cstArr.Length - 1
                            Dim cstCur() As String = Split(cstArr(iVal), "=")
                            Dim idx As Integer
                            For idx = 0 To slines.Length - 1
                                If slines(idx).StartsWith("S," & cstCur(0) & ",") Then
                                    slines(idx) = ""
                                    Exit For
                                End If
                            Next

                        Next

                        ' The page's panel, side button and caption label all carry the page name
                        ' as Name; each is hidden, taken off fmMain1 and disposed, and only the
                        ' first match in each array is removed.
                        For Each pnlCurPanel As Panel In PagePanel
                            If IsNothing(pnlCurPanel) Then
                                Continue For
                            Else
                                If pnlCurPanel.Name = NowINCSubClass Then
                                    pnlCurPanel.Visible = False
                                    fmMain1.Controls.Remove(pnlCurPanel)
                                    pnlCurPanel.Dispose()
                                    pnlCurPanel = Nothing
                                    Exit For
                                End If

                            End If
                        Next

                        For Each buttonCursor As Label In IncSubClassBtn
                            If IsNothing(buttonCursor) Then
                                Continue For
                            Else
                                If buttonCursor.Name = NowINCSubClass Then
                                    buttonCursor.Visible = False
                                    fmMain1.Controls.Remove(buttonCursor)
                                    buttonCursor.Dispose()
                                    buttonCursor = Nothing
                                    Exit For
                                End If

                            End If
                        Next

                        For Each texterCursor As Label In IncSubClassText
                            If IsNothing(texterCursor) Then
                                Continue For
                            Else
                                If texterCursor.Name = NowINCSubClass Then
                                    texterCursor.Visible = False
                                    fmMain1.Controls.Remove(texterCursor)
                                    texterCursor.Dispose()
                                    texterCursor = Nothing
                                    Exit For
                                End If

                            End If
                        Next

                        ' Blanks the page line and stops, so only the first line with this name is
                        ' deleted.
                        incLines(i) = ""
                        Exit For
                    End If

                End If
            Next


            ' WriteAllLines ends every line with CRLF, so a blanked line shows as two CRLFs in a
            ' row and replacing that pair with one CRLF drops it: lines a, blank, b are written as
            ' a CRLF CRLF b CRLF and come back as a CRLF b CRLF.
            System.IO.File.WriteAllLines(SubClass1Path, slines, System.Text.Encoding.UTF8)
            System.IO.File.WriteAllLines(IncSubClassPath, incLines, System.Text.Encoding.UTF8)
            myStr2 = System.IO.File.ReadAllText(IncSubClassPath, System.Text.Encoding.UTF8)
            myStr2 = myStr2.Replace(Chr(13) + Chr(10) + Chr(13) + Chr(10), Chr(13) + Chr(10))
            System.IO.File.WriteAllText(IncSubClassPath, myStr2, System.Text.Encoding.UTF8)
            myStr2 = System.IO.File.ReadAllText(SubClass1Path, System.Text.Encoding.UTF8)
            myStr2 = myStr2.Replace(Chr(13) + Chr(10) + Chr(13) + Chr(10), Chr(13) + Chr(10))
            System.IO.File.WriteAllText(SubClass1Path, myStr2, System.Text.Encoding.UTF8)


            fmMain1.TimerPBar.Enabled = False
        End If

        ' Runs after both Yes and No: clears the edited flag, lets fmMain1 reselect its first side
        ' button and gives the main screen back.
        fmMain1.IncEdited = False

        fmMain1.ClickLeftLeftTopButton()
        fmMain1.Enabled = True
        DialogResult = DialogResult.OK
        Hide()
    End Sub

    Private Sub EditExitClick(sender As Object, e As EventArgs) Handles lblExit.Click
        Dim existBtn As Boolean
        Dim btname() As String
        Dim filename As String

        EditLabel.Text = ""

        Try

            ' Cancel path: the button is redrawn from its IncContent entry, which undoes on screen
            ' any unsaved move, resize or image. The entry is found by LeftlblAfterEdit's Name, so
            ' with no matching entry the button is left as it is.
            If sender.text = "Exit" Or sender.name = "lblExit" Then

                btname = Split(LeftlblBeforeEdit.Name, "|")

                existBtn = False

                If Not IncContent Is Nothing Then
                    For lop As Integer = 0 To IncContent.Length - 1
                        If IncContent(lop).cName = LeftlblAfterEdit.Name Then

                            ShowLeftButton(lop, LeftlblBeforeEdit, LeftlblAfterEditText)

                            ' The title label and IncTitleEdit.Tag are reset to the caption
                            ' ShowLeftButton just wrote, which is the stored page name, undoing a
                            ' title typed through Label10_Click.
                            TitleLabel.Text = LeftlblAfterEditText.Text
                            IncTitleEdit.Tag = TitleLabel.Text

                            Me.Visible = False
                            Exit For


                        End If
                    Next

                End If
            End If

        Catch ex As Exception
            debugAP(ex)
        End Try
        ' Outside the Try, so the main screen is enabled again even when the redraw throws.
        fmMain1.Enabled = True

        DialogResult = DialogResult.OK
        Hide()
    End Sub

    ''' <summary>
    ''' Draws page lop of IncContent as a side-menu button and its caption: Cancel restores the
    ''' edited button with it, and fmMain builds every side-menu button with it.
    ''' </summary>
    Public Shared Sub ShowLeftButton(ByVal lop As Integer, ByVal LeftlblBeforeEdit As Label, ByVal LeftlblAfterEditText As Label)
        ' Both labels get a Tag of 'SN|name', each part trimmed.
        LeftlblBeforeEdit.Tag = IncContent(lop).SN.ToString.Trim & "|" & IncContent(lop).cName.Trim
        LeftlblBeforeEdit.BackgroundImageLayout = ImageLayout.Stretch
        LeftlblBeforeEdit.TextAlign = ContentAlignment.BottomCenter
        LeftlblBeforeEdit.ForeColor = Color.FromKnownColor(MyMainUI.LeftButtonColor)
        LeftlblBeforeEdit.BackColor = Color.Transparent
        LeftlblBeforeEdit.Font = remoteFont
        LeftlblBeforeEdit.BorderStyle = BorderStyle.None

        LeftlblAfterEditText.Tag = IncContent(lop).SN.ToString.Trim & "|" & IncContent(lop).cName.Trim
        LeftlblAfterEditText.TextAlign = ContentAlignment.TopCenter
        LeftlblAfterEditText.ForeColor = Color.FromKnownColor(MyMainUI.LeftButtonColor)
        LeftlblAfterEditText.BackColor = Color.Transparent
        LeftlblAfterEditText.Font = NewTextFont
        LeftlblAfterEditText.BorderStyle = BorderStyle.None


        With LeftlblBeforeEdit
            ' IncContent keeps unscaled bounds and multiplying by frmRatio gives screen pixels:
            ' cLeft 20 at frmRatio 1.5 places the button at 30. Save divides by frmRatio to go
            ' back.
            .Left = IncContent(lop).cLeft * frmRatio
            .Top = IncContent(lop).cTop * frmRatio
            .Width = IncContent(lop).cWidth * frmRatio
            .Height = IncContent(lop).cHeight * frmRatio
            .Name = IncContent(lop).cName.Trim
            .Text = ""
            ' Buttons narrower than 100 screen pixels switch to SchFont; the caption label does
            ' the same below.
            If .Width < 100 Then
                .Font = SchFont
            End If
            .ForeColor = Color.FromKnownColor(MyMainUI.LeftButtonColor)
            ' The old picture is disposed before a new one is assigned, since redraws such as
            ' Cancel reuse the same label.
            If Not IsNothing(.BackgroundImage) Then
                .BackgroundImage.Dispose()
                .BackgroundImage = Nothing
            End If
            ' Image fallback order: the page's bkImage under BasePath, then the default image
            ' named in MyMainUI under BasePath, then the image built into the string below.
            If System.IO.File.Exists(BasePath & IncContent(lop).bkImage.Trim) Then
                .BackgroundImage = fmMain.LoadImage(BasePath & IncContent(lop).bkImage.Trim)
            ElseIf System.IO.File.Exists(BasePath & MyMainUI.NewDefualtImage) Then
                .BackgroundImage = fmMain.LoadImage(BasePath & MyMainUI.NewDefualtImage)
            Else
                .BackgroundImage = Base64ToImage("iVBORw0KGgoAAAANSUhEUgAAAGYAAAAwCAYAAADjCA+IAAAABGdBTUEAANcNO+1PKAAAACBjSFJNAACHDQAAjB8AAO8qAACJeQAAhWwAAN7rAAA+mAAAKhLUAjFeAAAK7mlDQ1BJQ0MgUHJvZmlsZQAASMetlnk4lF8bx88YW/a9TJYZQjF2EiXLYJB9X8Y2DMY6zYzJrixZS8QQQiRZKypbRFqkRVJSYUpCREmbxPwe+b3X73r/eN/3n/d7Xee6Ps993c997vuc5zznBoB73I9ECmMBAIRHUMkOWGOkm7sHkuMF4AZcgAfAgI6fP4VkZGdnBf6jvo9CfpBGlDdjFaMbLjTqBfyOaBTbvsHTEwH+u3jJ0IQAwJAQiwRtsdYm47fYfJOPUElUiHGb7B/sFwAxCWI02ckBA3EZxHxBW9y4yfgtvrHJNP+gzXcfAsAuFBFAhPLheAMAnC+AQPEHgOsz5HPan0SGfLhTIVYOD4+E4nNfhXj35lpspRmyCIA+DYqB/ccW0A3ARTsAxGf/sSmgAUA4AdDy4x/bisOf9YGJDVECNTX+mGA8xgCwTTKZK/JQPvkArOcxmWtVTOZ6NZTbOAC9Yf5RZNrfawSDDQPwv5636vxbcGhCaFNZklgXOHi2KXJL8SzzNQl4Cq4KZ4owxQjbB8TFEL47KySGpODSUkgMyk6GKBuyiyoXIR+hgN/tsgerqKokqbSOfqfcp1KuGq9mr66kztR4qlmnFaVttld07xud5n0xuhg9Ab0X+6sOhOtr6zMP3jZIMTQx/GyUZ6xlPILBY1ZM0kyFTUvMZM2asTrYG+YY8wcWThYTlsGWXw+lWIlZNVobW7+xSbaVsx2wC7Xns291cHFYdSx3Mnaacc52UXcZdY13k3W7707y2OHR60nECeN6vIjeot63fEi+0r5DfkfxmvgZ/7IARwI34W5gSpBh0EZwDzExZH/Ir9COMFq4VvhKxOXISJIyaeFwHTmIIkeZplZF+dKkaZNHzkZ7xUjEjMeWxeHiJeMZCZWJ/klySXNHG4+RkrWT11L6UjPS7I6LH3+X3pwRk2mWJZL1Lrs1J+2E+0nlXNbc8VPX8/Lyw0+bF8gW/C58Rm8qSin2OKNWwl4yUdpSlnHWu1yrgrtiqrLzXH5VWDX2vGwNqGFc6K2tupheF1Hv2mDaqNWk2Iy6hLyMuoJu0Wt1ukq5Vn19rH13R1rnzxvk7o83A3snb7n0P75jerd7YO/9Sw/2PDz/GDVUOYx6WvNM+XnbC7OxV6+o4yITHQziW5mp99NXZ/Lnjs2nfTy/9H7ZcYX5A/aricmE9p8FPshWweG2DcZVxSPLe45fUiBFcEHYUaRMdH47ekeQ+HnEEwm4pIyUubQ3MhqVKkOXLdlVI1cpX61QsrtwT7pijBIR7aRsrCKvyq/6RW1UvUODrknTstdW3su1d0qne1+Bbpie6X7E/i8HBvTLD9IMDA35DF8Y0Y3dMSKYByappjqmM2ZFWFPsonmxhbHFjGX2IY1DI1ZUazHrNhtnm6+2hXaqdoP2gfZMhwJHJcdbTs5Os86xLvwu5a6qrn1ujm5T7hQPNg+6p4JnB84Kx/CieHN6l/to+zz2DfaD+1XhjfBT/pkBGgHjhBOBRoHfgxqD/YkI4nBIRqhB6I+w5vDACKmI0chcEpbEPNxBJlOUKDPUyigPmijtyZGcaPMY1pi+2KQ4/bi1+M6EmETdxF9JXUcTjhkmsyYPpJxIdUxDpE0db0iPyjDM5Ml8mVWbfSTH/MTOE0snb+eWniLnYfOl8pdP3y4oLgym6xZxFb0qbjgTW2JZiiidL+s8m12Oq1CtZKkcPddYlVLteV67RrDm04Xh2taLpXVp9dSGoEavJlyz16XQy/FXylvuXIVds77e1K7UcblL+0Z7z/6b3X0Hb928bXSn/57ZwP1BmwfPHnk9nnsS9ZR9pPS51ujTsahXUq+HJtIZVm8RU9+n385MzH1ekF4kf1r50vptcrVnc/9BH4sd/ABrAJs1uw8HltN0mzqXNDc/9wrPLO9tvmb+XIFwQUchtLCA8ILIXdELYrHbXXYoi8PFGYjLO9MlcJIqUuxSz6VrkXEocxmEzAfZ9l1Zcs7ysvJfFLp35+xxVUQpLim1oY8pW6uIqDBU69Qo6gYafBpvNK9pZWnj9+rpCOks7uvTLdIL3b/vAOeBx/p5B10NuA16DaONJI36jUMw7JgSEzWTe6Y2ps/McGbvsQHYt+Y+5gwLT4sRSyvLu4eMDrVbqVrVWqOsS2yEbHJs2W2TbZl2CXbr9gkOLA5ZjiLQ30LN6YFzoAvcpd2V5LbHbc79ogfRU9FzAdfkRfLW9P7h0+mb5GeC34Z/4k8P8CLIExYDrwcdDbYgihAZIQ2h0WEm4ULhbyIuRSaSbA5LH14m36IUUolR+jQh2uyR7uiCmLBYkzjJuB/xwwmNiRlJhKPGx5DHNpInU7pTy9Lijjunq2VwZjAyr2dlZXvnaJxgPfHiZF1u7CmrPKm8z/n9p+kFIYUGdFH6x6I7xRVn4ks8Sw+Uoc5ynP1aPlXxonL43HDVy+oPNawXlGp9LzbWczTkN+k3/7zc2hJ6FXVttC2rQ7/z842qHudezr4b/Yfv7L47NVA+iHso/WhmqGU4dQT3XP+F3Evx1+ITCgzTt9Hv+mfQc30LWUslXxS/V2/u/9Z99+dCYAfgzBkA3KFhvwBAHjQUuADY/gkAO14AnHQBTK8QwDTVAYzbHsBB9Ob9AQ0OIAikgBowBwSQAVrBDEwWRoR1sYizpLEw4ZmssqyP2XLYcRyGnDrbjLh8uE/xjPDJ82cK8goticpsL0SoS7yUDkMxdvnL/9pThXZXlVL/qNWvU6EXr+9qiMawmX4y/3Bo2ZbDQckZ51bkOemjjE8jTBPNwy6RdlCSafOx1gkNx1hSA9MZ2cEnmflVdKsza2frzzmf/3kxt1H4UlLL0LW19o2uJz2hvYP9qDsJ9xiDJg+bh8SHj498HfUbe/Rae6KEsTplP105M/MBuWC9GPopZpmy4vFtz/c3P+NXf625/6avN29UMAl/zgsc6nkQQBVYgjBAB/dgAIaBnYLNsliwtME14F2sDqw/2ZrYKRwWnGrbFLjUuC14yLwNfF8EsIKdwo6iQmI/xGE7VSQTpRdlkuXMdmsqYVQi1Ju0vu07sJ928LTRSZNT2ErLbutZe0knb9d6D6Y3zq+PgA4uC+OPTCOv0Ugx7xIcjnalaqT3ZuNzhfOH6cUlAeWq577VXKnzbvx6ObL13vWvHZ9vtNxU74vu773LO+A72PZIcCh8+MEzxdGMsenXBycKGNNTKtOHZ+rnxuZXF3k/CSyzfHn7tf6754+V1chfj35zrcttIDZmmVl/6uUEKKjWFPAIpgDLY+FlKYZrwd+ylrOFsVty6HLqbrPgCuEu5ZnkU+cvEGQVogp/EA0W+7njPIImkSg1iIrcFa3wSilZ1UPTXEdZ7/1BrJGmCa/ZssW41RPbhw6PncfcZj3XfcTxugSf4MzQtoh5MjLKI7oobixJIjkkbSTTJWfp1JkCx2Kx0smKmuqgWon6nmbslaar823fOm9329zM6EvrP34n517x/doHXY+eDn18yvFs16jRmPermPHTk3VvuqbuTz+ZGZq7N3/1I30p7LP28tIK/Rv6e9NPxGrEr7q1+78frl/aOMwUYGYyX27Wu9Xz/ZGwwZaQGL8wIp7sRyUE/Kt5EvYhJpPDWwJpxZExei7BAAkwwA/6IIgAD8gQUaGjEAD+X6ISov/0bZhIUgyZGBRMRRpBXTQBiYkMJ0VRCWQ00iLCXwWN1FBT09z02+pPN8UuAEAZapPa4+hH/z0qAH8BAzuo8UcNcQ8AAALoSURBVHhe7dzLS1RhGMfxQ5sW0T5q42W0dtlFKVdSyHgbjWk0U8fGK8OYaaM23UibWokoFII4zTjabSO06A9RaiMS/QEtLRC8PZ3vLII3Du067yyeH3xBzjmzeT84zCDosPn51TOZTP5l5s3a92zurWj+x9ljgEUBZXF28dRK/r1sbn6VnZ2forMzzh4DLDBxlpfzzzc2vsjBwaGsrHyUyclpGR9/ovkYZ87ZY4AFJk42u/pjd3dX1tc/y+jYI81iGGCBicP7G5uZnpWRkZRmMQwYJn9gHj5+IfH4pGYxDJgBk0qlZWgoqVkMA2bATE3NyMDAmGYxDJgBMzHxTGKxUc1iGDADZsz9PN3VHdcshgEzYPgc3dk5pFkMA2bAjIymJNLer1kMA2bAJBIPJByOaRbDgBkwfMFpu9GrWQwDZsAMDycl1NqjWQwDZsAMDo5LU1OnZjEMmAHT737zDDZ0aBbDgBkwff33pL4+olkMA2bA3IndlWvXw5rFMGAGTLQ3IXV1bZrFMGAGTHdPXKou1MnZc1ekorJG8zHOnLPHgBkwNyN9ni/S/AsDZsC0up+jAxU1msUwYAZMKNTt+bDmXxgwhSmy/gFTrVnME6alpcvzYc2/MGAKU2R5woSau6QiUK1ZDANm/sa4FwPuTc1eGDADprn5tpQHLmsWw4ApTJHlCcMfarwe1vwLA/YXzC0JlF/SLIYBM2Aa3Ytl7k3NXhgwA6ahsUNKyy5qFsOAGTDBhnYpKa3SLIYBM2GCESkpOa9ZDAOmMEWWwhRpnjDhcNTzYc2/MGAFmEx27dfe3r7kcu88H9b8CwMsMHGWljK5ra3tgtTc3GuprQ16vkj7f3HmnD3DAhMnnU5fza9+kO3tb3J0dFS4qfN/nD0GWGDCv5M5nkwmmxYWXn1azuQPeX/T/I+zxwALTIA55nbC7bRbwK1SsxJnjwEWmBTGDyhx8aRmJc4eA9fCcX4DDZLZTJa8daEAAAAASUVORK5CYII=")
            End If

            .BringToFront()
            .Visible = True
        End With
        With LeftlblAfterEditText
            ' Places the caption one scaled pixel below the button, with the sum rounded to an
            ' Integer: Top 30, Height 60 and frmRatio 1.5 give 91.5, stored as 92.
            .Top = LeftlblBeforeEdit.Top + LeftlblBeforeEdit.Height + 1 * frmRatio
            .Width = IncContent(lop).cWidth * frmRatio
            .Height = NewTextFont.Height
            .Name = IncContent(lop).cName.Trim
            .Text = IncContent(lop).cName.Trim
            If .Width < 100 Then
                .Font = SchFont
            End If
            .ForeColor = Color.FromKnownColor(MyMainUI.LeftButtonColor)
            .SendToBack()
            .Visible = True
            ' AutoSize is switched on before the centring so .Width is the text's own width rather
            ' than cWidth. The caption is then centred under the button: a button at 30 that is 90
            ' wide with a 40-wide caption gives 30 + 25 = 55.
            .AutoSize = True
            .BringToFront()
            .Left = LeftlblBeforeEdit.Left + (LeftlblBeforeEdit.Width - .Width) / 2
        End With
    End Sub

    Private Sub EditShowModuleID_MouseDoubleClick(sender As Object, e As MouseEventArgs)

    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles btnLeftButtonEditTitle.Click
        On Error Resume Next

        Dim myArray() As String

        ' Dropped so fmInputbox can come up above this form; BringToFront and the Activated
        ' handler raise it again afterwards.
        TopMost = False

        ' Only the part before any '|' is offered in the input box as the current title.
        myArray = Split(EditLabel.Text, "|")

        Dim NewInputText As String = ""

        fmInputbox.lblTitle.Text = "TITLE"

        fmInputbox.lblQuestion.Text = "TITLE"

        fmInputbox.txtResult.Text = myArray(0)

        ' Anything but OK leaves the text empty, so cancelling the input box also shows the
        ' empty-title message below.
        If (fmInputbox.ShowDialog() = DialogResult.OK) Then
            NewInputText = fmInputbox.txtResult.Text.Trim
        End If

        If NewInputText.Trim() = "" Then
            CustomMessageBox.cMessagebox.Show(Lan_rStr23, My.Application.Info.Title, cMessagebox.MessageBoxButtons.OK,
                System.Windows.Forms.MessageBoxIcon.Information, "", ClickSound)

            Exit Sub
        End If

        ' A nonzero StrCheckChr result rejects the text with Lan_rStr13, and nothing changes.
        If fmMain1.StrCheckChr(NewInputText) <> 0 Then
            CustomMessageBox.cMessagebox.Show(Lan_rStr13, My.Application.Info.Title, cMessagebox.MessageBoxButtons.OK,
                System.Windows.Forms.MessageBoxIcon.Information, "", ClickSound)

            Exit Sub
        End If

        ' A title equal to the current one ends here with nothing altered.
        If NewInputText = EditLabel.Text Or NewInputText.Trim() = "" Then
            Exit Sub
        End If

        Dim btname() As String
        btname = Split(LeftlblBeforeEdit.Name, "|")

        ' The new title reaches only the on-screen labels and IncTitleEdit.Tag; Save is what
        ' writes TitleLabel.Text into the file and renames the page.
        LeftlblAfterEditText.Text = NewInputText
        TitleLabel.Text = NewInputText
        EditLabel.Text = NewInputText
        EditLabel.TextAlign = ContentAlignment.MiddleCenter

        IncTitleEdit.Tag = NewInputText

        BringToFront()

        ' A caption's width changes with its text, so every caption is re-centred under its button
        ' by index; IncSubClassText must line up with IncSubClassBtn, and On Error Resume Next
        ' passes over an index that fails.
        For lop As Integer = 0 To IncSubClassBtn.Length - 1
            With IncSubClassText(lop)
                .AutoSize = True
                .Left = IncSubClassBtn(lop).Left + (IncSubClassBtn(lop).Width - .Width) / 2
            End With
        Next
    End Sub


    Private Sub EditLeftTxt_ValueChanged(sender As Object, e As EventArgs)

        Try

            sender.enabled = False


            If Val(sender.text) > sender.maximum Then

                sender.text = sender.maximum '設定最大值True

            End If

            If Val(sender.text) < sender.minimum Then

                sender.text = sender.minimum '設定最小值True

            End If


            If sender.name = "EditWidthTxt" Then

                fmMain1.FuncDesc.Text = "Width"

                If sender.text <> "" Then
                    If Val(sender.text) > 10 Then
                        For i As Integer = 0 To lblSubClass1.Length - 1
                            Try
                                If lblSubClass1(i) Is Nothing Then
                                ElseIf lblSubClass1(i).Name = fmMain1.NowSubClass Then
                                    lblSubClass1(i).Width = Val(sender.text)
                                    sender.enabled = True
                                    sender.focus()
                                    Exit Sub
                                End If
                            Catch ex As Exception
                                debugAP(ex)
                                Continue For
                            End Try
                        Next
                    End If
                End If


            ElseIf sender.name = "EditHeightTxt" Then
                fmMain1.FuncDesc.Text = "Height"
                If sender.text <> "" Then
                    If Val(sender.text) > 10 Then
                        For i As Integer = 0 To lblSubClass1.Length - 1
                            Try
                                If lblSubClass1(i) Is Nothing Then
                                ElseIf lblSubClass1(i).Name = fmMain1.NowSubClass Then
                                    lblSubClass1(i).Height = Val(sender.text)
                                    sender.enabled = True
                                    sender.focus()
                                    Exit Sub
                                End If
                            Catch ex As Exception
                                debugAP(ex)
                                Continue For
                            End Try
                        Next
                    End If
                End If

            ElseIf sender.name = "EditTopTxt" Then
                fmMain1.FuncDesc.Text = "Top"
                If sender.text <> "" Then
                    For i As Integer = 0 To lblSubClass1.Length - 1
                        Try
                            If lblSubClass1(i) Is Nothing Then
                            ElseIf lblSubClass1(i).Name = fmMain1.NowSubClass Then
                                lblSubClass1(i).Top = Val(sender.text)
                                lblSubClassText(i).Top = lblSubClass1(i).Top + lblSubClass1(i).Height + 1 * frmRatio
                                sender.enabled = True
                                sender.focus()
                                Exit Sub
                            End If
                        Catch ex As Exception
                            debugAP(ex)
                            Continue For
                        End Try

                    Next
                End If


            ElseIf sender.name = "EditLeftTxt" Then
                fmMain1.FuncDesc.Text = "Left"
                If sender.text <> "" Then

                    LeftlblAfterEdit.Left = Val(sender.text)


                End If
            End If


        Catch ex As Exception
            debugAP(ex)
            sender.enabled = True
        End Try


        sender.enabled = True
        sender.focus()

    End Sub

    Private Sub EditSaveButton_Click(sender As Object, e As EventArgs) Handles EditSaveButton.Click

        fmMain1.Enabled = False
        fmMain1.TimerPBar.Enabled = True


        Try
            ' An unchecked box leaves the stored FirstPage untouched; a checked one stores this
            ' title and reloads it into fmMain1.FirstPageName.
            If ckIsHome.Checked = True Then
                Debug.Print("IncFirstEdit")
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "FirstPage", TitleLabel.Text)
                fmMain1.FirstPageName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & VendorName & "\Setting", "FirstPage", "")
                fmMain1.FuncDesc.Text = Lan_rStr28
            End If

            Dim myString As String = ""
            ' The page line is matched on its trimmed field 2 against the old name in
            ' NowINCSubClass, which is replaced only at the end of this method, after every lookup
            ' by the old name.
            Dim slines As String() = System.IO.File.ReadAllLines(IncSubClassPath, System.Text.Encoding.UTF8)
            Dim curIndex As Integer = -1
            Dim i As Integer = -1
            Dim idx As Integer = -1
            Dim curStr As String = ""
            Dim outLine As String = ""


            For i = 0 To slines.Length - 1
                Dim arString() As String = Split(slines(i), ",")
                If arString.Length > 5 Then
                    If NowINCSubClass = arString(2).Trim Then
                        curIndex = i

                        arString(2) = TitleLabel.Text.Trim

                        ' The boxes hold screen pixels; dividing by frmRatio stores the unscaled
                        ' value ShowLeftButton multiplies back. CInt rounds halves to even: 45 at
                        ' 1.5 stores 30, 29 at 2 stores 14, and 31 at 2 stores 16.
                        arString(3) = CInt(Val(EditLeftTxt.Text) / frmRatio)
                        arString(4) = CInt(Val(EditTopTxt.Text) / frmRatio)
                        arString(5) = CInt(Val(EditWidthTxt.Text) / frmRatio)
                        arString(6) = CInt(Val(EditHeightTxt.Text) / frmRatio)

                        ' Field 9 changes only when the chosen image exists under BasePath;
                        ' otherwise the line keeps its old image path.
                        If Not File.Exists(BasePath & lblImagePath.Text) Then
                            IncEditBG = MyMainUI.NewDefualtImage
                        Else
                            arString(9) = lblImagePath.Text

                        End If

                        curStr = arString(2)

                        ' Rejoins the fields with a comma before each and strips the first
                        ' character, so fields a, b, c become 'a,b,c'. outLine starts empty here
                        ' because only one line is rebuilt before the loop exits.
                        For idx = 0 To arString.Length - 1
                            outLine = outLine & "," & arString(idx)
                        Next

                        slines(i) = outLine.Remove(0, 1)

                        ' The file is written before any control or IncContent entry is renamed.
                        System.IO.File.WriteAllLines(IncSubClassPath, slines, System.Text.Encoding.UTF8)

                        LeftlblAfterEditText.Text = TitleLabel.Text
                        LeftlblAfterEditText.Name = TitleLabel.Text

                        ' Panel, side button and IncContent entry are found by the old name and
                        ' given the new one, and the entry takes the same name, bounds and image
                        ' values just written to the file.
                        For Each ipnl As Panel In PagePanel
                            If IsNothing(ipnl) Then
                                Continue For
                            Else
                                If ipnl.Name = NowINCSubClass Then
                                    ipnl.Name = TitleLabel.Text
                                    Exit For
                                End If
                            End If
                        Next


                        For Each ilbl As Label In IncSubClassBtn
                            If IsNothing(ilbl) Then
                                Continue For
                            Else
                                If ilbl.Name = NowINCSubClass Then
                                    ilbl.Name = TitleLabel.Text

                                    Exit For
                                End If
                            End If
                        Next

                        For pageIndex As Integer = 0 To IncContent.Length - 1
                            If IsNothing(IncContent(pageIndex)) Then
                            Else
                                If IncContent(pageIndex).cName = NowINCSubClass Then
                                    IncContent(pageIndex).cName = TitleLabel.Text
                                    IncContent(pageIndex).bkImage = arString(9)
                                    IncContent(pageIndex).cHeight = arString(6)
                                    IncContent(pageIndex).cLeft = arString(3)
                                    IncContent(pageIndex).cTop = arString(4)
                                    IncContent(pageIndex).cWidth = arString(5)
                                    Exit For
                                End If
                            End If
                        Next

                    End If
                    ' Stops after the first matching line; with no match nothing is written, yet
                    ' the form still closes as saved.
                    If curIndex <> -1 Then
                        Exit For
                    End If
                End If
            Next i
        Catch ex As Exception
            ' The editor stays open as it was, with the main screen still disabled, for another
            ' Save or for Cancel, which gives the main screen back.
            debugAP(ex)
            fmMain1.TimerPBar.Enabled = False
            Exit Sub
        End Try

        ' Hides the title editor, clears the edited flag and makes the new title the current page
        ' name for later edits.
        IncTitleEdit.Visible = False
        fmMain1.IncEdited = False

        NowINCSubClass = TitleLabel.Text
        fmMain1.FuncDesc.Text = "Saved"

        EditLabel.Text = ""

        fmMain1.TimerPBar.Enabled = False
        fmMain1.Enabled = True
        DialogResult = DialogResult.OK
        Hide()
    End Sub

    Private Sub fmLeftButtonEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Close is always refused, so the form is only ever hidden and the same instance is
        ' reused; the finishing paths call Hide themselves.
        e.Cancel = True
    End Sub

    Private Sub fmLeftButtonEdit_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible = True Then
        Else
        End If
    End Sub


    ''' <summary>
    ''' Ends the nudge loops below; the shared MouseUp handler sets it when any of the eight arrow
    ''' labels is released.
    ''' </summary>
    Private LeaveMouse As Boolean
    ''' <summary>
    ''' Holding this arrow moves the button right. _speed starts at 200 and drops 50 per step, so
    ''' the values passed to Delay after Delay(5) are 150, 100, 50 and 0; each of those four steps
    ''' moves 1 pixel, and from the fifth step on, with _speed below zero, each moves 2.
    ''' </summary>
    Private Sub Label22_MouseDown(sender As Object, e As MouseEventArgs) Handles Label22.MouseDown
        On Error Resume Next

        LeaveMouse = False
        Dim _speed As Integer

        _speed = 200
        Do While LeaveMouse = False
            _speed = _speed - 50

            Delay(5)
            Delay(_speed)


            If _speed < 0 Then
                LeftlblAfterEdit.Left += 2
            Else
                LeftlblAfterEdit.Left += 1
            End If

            ' The caption follows the button at every step, placed and centred as in
            ' ShowLeftButton.
            LeftlblAfterEditText.Top = LeftlblAfterEdit.Top + LeftlblAfterEdit.Height + 1 * frmRatio

            LeftlblAfterEditText.Left = LeftlblAfterEdit.Left + (LeftlblAfterEdit.Width - LeftlblAfterEditText.Width) / 2


            ' Writing the boxes raises EditLeftTxt_TextChanged, which sets the same values back on
            ' the button, so boxes and button stay equal.
            EditTopTxt.Text = LeftlblAfterEdit.Top
            EditLeftTxt.Text = LeftlblAfterEdit.Left
            EditWidthTxt.Text = LeftlblAfterEdit.Width
            EditHeightTxt.Text = LeftlblAfterEdit.Height

            ' DoEvents lets the MouseUp be handled during the loop; without it LeaveMouse could
            ' never turn True and the loop would not end.
            Application.DoEvents()
        Loop

    End Sub

    ''' <summary>
    ''' Same stepping loop as Label22, moving the button left.
    ''' </summary>
    Private Sub Label23_MouseDown(sender As Object, e As MouseEventArgs) Handles Label23.MouseDown
        On Error Resume Next

        LeaveMouse = False
        Dim _speed As Integer

        _speed = 200
        Do While LeaveMouse = False
            _speed = _speed - 50

            Delay(5)
            Delay(_speed)


            If _speed < 0 Then
                LeftlblAfterEdit.Left -= 2
            Else
                LeftlblAfterEdit.Left -= 1
            End If

            LeftlblAfterEditText.Top = LeftlblAfterEdit.Top + LeftlblAfterEdit.Height + 1 * frmRatio

            LeftlblAfterEditText.Left = LeftlblAfterEdit.Left + (LeftlblAfterEdit.Width - LeftlblAfterEditText.Width) / 2

            EditTopTxt.Text = LeftlblAfterEdit.Top
            EditLeftTxt.Text = LeftlblAfterEdit.Left
            EditWidthTxt.Text = LeftlblAfterEdit.Width
            EditHeightTxt.Text = LeftlblAfterEdit.Height

            Application.DoEvents()
        Loop

    End Sub

    ''' <summary>
    ''' Same stepping loop, moving the button down as Top grows.
    ''' </summary>
    Private Sub Label25_MouseDown(sender As Object, e As MouseEventArgs) Handles Label25.MouseDown
        On Error Resume Next

        LeaveMouse = False
        Dim _speed As Integer

        _speed = 200
        Do While LeaveMouse = False
            _speed = _speed - 50

            Delay(5)
            Delay(_speed)


            If _speed < 0 Then
                LeftlblAfterEdit.Top += 2
            Else
                LeftlblAfterEdit.Top += 1
            End If

            LeftlblAfterEditText.Top = LeftlblAfterEdit.Top + LeftlblAfterEdit.Height + 1 * frmRatio

            LeftlblAfterEditText.Left = LeftlblAfterEdit.Left + (LeftlblAfterEdit.Width - LeftlblAfterEditText.Width) / 2

            EditTopTxt.Text = LeftlblAfterEdit.Top
            EditLeftTxt.Text = LeftlblAfterEdit.Left
            EditWidthTxt.Text = LeftlblAfterEdit.Width
            EditHeightTxt.Text = LeftlblAfterEdit.Height

            Application.DoEvents()
        Loop

    End Sub


    ''' <summary>
    ''' Same stepping loop, moving the button up as Top shrinks.
    ''' </summary>
    Private Sub Label24_MouseDown(sender As Object, e As MouseEventArgs) Handles Label24.MouseDown
        On Error Resume Next

        LeaveMouse = False
        Dim _speed As Integer

        _speed = 200

        Do While LeaveMouse = False
            _speed = _speed - 50

            Delay(5)
            Delay(_speed)
            If _speed < 0 Then
                LeftlblAfterEdit.Top -= 2
            Else
                LeftlblAfterEdit.Top -= 1
            End If

            LeftlblAfterEditText.Top = LeftlblAfterEdit.Top + LeftlblAfterEdit.Height + 1 * frmRatio

            LeftlblAfterEditText.Left = LeftlblAfterEdit.Left + (LeftlblAfterEdit.Width - LeftlblAfterEditText.Width) / 2

            EditTopTxt.Text = LeftlblAfterEdit.Top
            EditLeftTxt.Text = LeftlblAfterEdit.Left
            EditWidthTxt.Text = LeftlblAfterEdit.Width
            EditHeightTxt.Text = LeftlblAfterEdit.Height

            Application.DoEvents()

        Loop

    End Sub


    ''' <summary>
    ''' One handler ends every arrow's loop, since all eight share LeaveMouse.
    ''' </summary>
    Private Sub Label25_MouseUp(sender As Object, e As MouseEventArgs) Handles Label24.MouseUp, Label23.MouseUp, Label22.MouseUp, Label27.MouseUp, Label26.MouseUp, Label29.MouseUp, Label28.MouseUp, Label25.MouseUp
        LeaveMouse = True
    End Sub

    ''' <summary>
    ''' Same stepping loop, widening the button; the caption is re-centred for each new width.
    ''' </summary>
    Private Sub Label26_MouseDown(sender As Object, e As MouseEventArgs) Handles Label26.MouseDown
        On Error Resume Next

        LeaveMouse = False
        Dim _speed As Integer

        _speed = 200

        Do While LeaveMouse = False
            _speed = _speed - 50

            Delay(5)
            Delay(_speed)
            If _speed < 0 Then
                LeftlblAfterEdit.Width += 2
            Else
                LeftlblAfterEdit.Width += 1
            End If


            LeftlblAfterEditText.Top = LeftlblAfterEdit.Top + LeftlblAfterEdit.Height + 1 * frmRatio

            LeftlblAfterEditText.Left = LeftlblAfterEdit.Left + (LeftlblAfterEdit.Width - LeftlblAfterEditText.Width) / 2

            EditTopTxt.Text = LeftlblAfterEdit.Top
            EditLeftTxt.Text = LeftlblAfterEdit.Left
            EditWidthTxt.Text = LeftlblAfterEdit.Width
            EditHeightTxt.Text = LeftlblAfterEdit.Height

            Application.DoEvents()

        Loop

    End Sub

    ''' <summary>
    ''' Same stepping loop, narrowing the button.
    ''' </summary>
    Private Sub Label27_MouseDown(sender As Object, e As MouseEventArgs) Handles Label27.MouseDown
        On Error Resume Next

        LeaveMouse = False
        Dim _speed As Integer

        _speed = 200


        Do While LeaveMouse = False
            _speed = _speed - 50

            Delay(5)
            Delay(_speed)
            If _speed < 0 Then
                LeftlblAfterEdit.Width -= 2
            Else
                LeftlblAfterEdit.Width -= 1
            End If

            LeftlblAfterEditText.Top = LeftlblAfterEdit.Top + LeftlblAfterEdit.Height + 1 * frmRatio

            LeftlblAfterEditText.Left = LeftlblAfterEdit.Left + (LeftlblAfterEdit.Width - LeftlblAfterEditText.Width) / 2

            EditTopTxt.Text = LeftlblAfterEdit.Top
            EditLeftTxt.Text = LeftlblAfterEdit.Left
            EditWidthTxt.Text = LeftlblAfterEdit.Width
            EditHeightTxt.Text = LeftlblAfterEdit.Height

            Application.DoEvents()

        Loop

    End Sub

    ''' <summary>
    ''' Same stepping loop, making the button taller, which pushes the caption down with its bottom
    ''' edge.
    ''' </summary>
    Private Sub Label28_MouseDown(sender As Object, e As MouseEventArgs) Handles Label28.MouseDown
        On Error Resume Next


        LeaveMouse = False
        Dim _speed As Integer

        _speed = 200


        Do While LeaveMouse = False
            _speed = _speed - 50

            Delay(5)
            Delay(_speed)
            If _speed < 0 Then
                LeftlblAfterEdit.Height += 2
            Else
                LeftlblAfterEdit.Height += 1
            End If

            LeftlblAfterEditText.Top = LeftlblAfterEdit.Top + LeftlblAfterEdit.Height + 1 * frmRatio

            LeftlblAfterEditText.Left = LeftlblAfterEdit.Left + (LeftlblAfterEdit.Width - LeftlblAfterEditText.Width) / 2

            EditTopTxt.Text = LeftlblAfterEdit.Top
            EditLeftTxt.Text = LeftlblAfterEdit.Left
            EditWidthTxt.Text = LeftlblAfterEdit.Width
            EditHeightTxt.Text = LeftlblAfterEdit.Height

            Application.DoEvents()

        Loop

    End Sub

    ''' <summary>
    ''' Same stepping loop, making the button shorter, which pulls the caption up.
    ''' </summary>
    Private Sub Label29_MouseDown(sender As Object, e As MouseEventArgs) Handles Label29.MouseDown
        On Error Resume Next


        LeaveMouse = False
        Dim _speed As Integer

        _speed = 200


        Do While LeaveMouse = False
            _speed = _speed - 50

            Delay(5)
            Delay(_speed)
            If _speed < 0 Then
                LeftlblAfterEdit.Height -= 2
            Else
                LeftlblAfterEdit.Height -= 1
            End If


            LeftlblAfterEditText.Top = LeftlblAfterEdit.Top + LeftlblAfterEdit.Height + 1 * frmRatio

            LeftlblAfterEditText.Left = LeftlblAfterEdit.Left + (LeftlblAfterEdit.Width - LeftlblAfterEditText.Width) / 2

            EditTopTxt.Text = LeftlblAfterEdit.Top
            EditLeftTxt.Text = LeftlblAfterEdit.Left
            EditWidthTxt.Text = LeftlblAfterEdit.Width
            EditHeightTxt.Text = LeftlblAfterEdit.Height

            Application.DoEvents()

        Loop

    End Sub

    ''' <summary>
    ''' The box's Name selects the property, and Left is tested first. sender.text is read by Val,
    ''' so "12.5" becomes 12, "130x" 130, and a cleared box 0 until a number is typed.
    ''' </summary>
    Private Sub EditLeftTxt_TextChanged(sender As Object, e As EventArgs) Handles EditTopTxt.TextChanged, EditWidthTxt.TextChanged, EditLeftTxt.TextChanged, EditHeightTxt.TextChanged
        ' Contains matches the words set as Name in initComponent2 (EditLeftTxt, EditTopTxt,
        ' EditWidthTxt, EditHeightTxt); a box with none of them changes no bound but still
        ' re-places the caption.
        If sender.name.ToString.Contains("Left") Then
            LeftlblAfterEdit.Left = Val(sender.text)
        ElseIf sender.name.ToString.Contains("Top") Then
            LeftlblAfterEdit.Top = Val(sender.text)
        ElseIf sender.name.ToString.Contains("Width") Then
            LeftlblAfterEdit.Width = Val(sender.text)
        ElseIf sender.name.ToString.Contains("Height") Then
            LeftlblAfterEdit.Height = Val(sender.text)
        End If
        ' Redone after any box changes so the caption tracks the button's bottom edge and centre,
        ' with the same placement as ShowLeftButton.
        LeftlblAfterEditText.Top = LeftlblAfterEdit.Top + LeftlblAfterEdit.Height + 1 * frmRatio

        LeftlblAfterEditText.Left = LeftlblAfterEdit.Left + (LeftlblAfterEdit.Width - LeftlblAfterEditText.Width) / 2
    End Sub

End Class
