''' <summary>
''' Asks for one line of text: lblTitle and lblQuestion are set by the caller, txtResult holds the
''' answer; OK (or Enter) returns DialogResult.OK, Cancel (or Escape) DialogResult.Cancel.
''' </summary>
Public Class fmInputbox

    Private Sub fmInputbox_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        txtResult.Focus()
        txtResult.SelectAll()
    End Sub
End Class
