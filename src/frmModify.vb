Public Class frmModify

    Private Sub frmModify_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The dictionary is one comma-separated string; the nth entry is the word for the number n.
        txtWords.Text = My.Settings.wordList
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        My.Settings.wordList = txtWords.Text
        ' Words mode reads Ramblings5's own list, so it is rebuilt from the saved setting.
        Ramblings5.LoadWordList()
        Me.Close()
    End Sub
End Class
