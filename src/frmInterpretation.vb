Public Class frmInterpretation

    Public Sub setText(txt As String)
        ' Subroutine to set the text in the textbox
        '
        txtInterpretation.Clear()
        ' Any previous text is replaced. AppendText leaves the caret after the last character, so
        ' the scroll shows the end of the text.
        txtInterpretation.AppendText(txt)
        'scroll caret to visible
        txtInterpretation.ScrollToCaret()

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.Hide()

    End Sub

    Private Sub frmInterpretation_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Only a close started by the user is cancelled and turned into a hide, so later setText
        ' calls still have a live form. Shutdown closes go through.
        If e.CloseReason = CloseReason.UserClosing Then
            'We really have to cancel this close and just hide.  Otherwise the form
            'will be closed and we lose the form object
            Me.Hide()
            e.Cancel = True

        End If

    End Sub
End Class
