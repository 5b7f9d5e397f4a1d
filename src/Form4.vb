''' <summary>
''' Reset window, opened by 成績消去 on the score sheet. Its button erases the saved scores; the
''' close box leaves them as they are.
''' </summary>
Public Class Form4

    ''' <summary>
    ''' Sets My.Settings.datstring back to its default, "0" for all 20000 characters, and saves it,
    ''' since a custom Sub Main does not save the settings on exit. The open sheet is not reloaded.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.datstring = StrDup(20000, "0")
        My.Settings.Save()
        Me.Hide()
    End Sub

End Class
