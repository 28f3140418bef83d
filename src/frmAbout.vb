Public Class frmAbout

    '*********************************************************************
    ' Module Name:  frmAbout.vb
    ' Description : Form to display "about" information
    '*********************************************************************
    Private Sub cmdOK_Click(sender As Object, e As System.EventArgs) Handles cmdOK.Click
        'Close this form
        '
        Me.Hide()

    End Sub
    Private Sub frmAbout_Load(sender As Object, _
    e As System.EventArgs) Handles MyBase.Load
        'Do any form intialization things that are necessary here.

        'Setup text blocks.  Could be done in the Designer, but embedded \r
        'characters there are ugly.
        lblCopyright.Text = getCopyrightInformationToDisplay() & _
            Chr(13) & "All Rights Reserved."
        lblTagLine.Text = "SOLRENEX Lamp Master Application"
        lblTagLine.Text &= Chr(13) & "Version " & getAppVersionToDisplay()
        lblLegal.Text = "Warning : This computer program is protected by"
        lblLegal.Text &= Chr(13) & "copyright law and national treaties.  Unauhorized"
        lblLegal.Text &= Chr(13) & "reproduction or distribution of this program, or any"
        lblLegal.Text &= Chr(13) & "portion of it, may result in severe civil and criminal"
        lblLegal.Text &= Chr(13) & "penalties, and will be prosecuted to the maximum"
        lblLegal.Text &= Chr(13) & "extent possible under the law."

    End Sub

    Private Sub frmAbout_Paint(sender As Object, _
    ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Sets drawing surface to Bitmap.
        Dim g As Graphics = e.Graphics

        ' The line sits 4 pixels above the label's top edge. Me.Width is the outer window width,
        ' borders included, while drawing uses client coordinates, so the 16 pixels taken off ends
        ' the line short of the right border.
        Dim ptStart As Point = New Point(lblLegal.Left, lblLegal.Top - 4)
        Dim ptEnd As Point = New Point(Me.Width - 16, ptStart.Y)
        g.DrawLine(Pens.Black, ptStart, ptEnd)

        ptStart = New Point(lblCopyright.Left, lblCopyright.Top - 4)
        ptEnd = New Point(Me.Width - 16, ptStart.Y)
        g.DrawLine(Pens.Black, ptStart, ptEnd)
    End Sub

    Private Sub frmAbout_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Only a close started by the user is turned into a hide. Closes from application exit or
        ' Windows shutdown go through, so they are not blocked. Keeping the instance means Load,
        ' and the text setup in it, does not run again on the next Show.
        If e.CloseReason = CloseReason.UserClosing Then
            'Cancel this and just hide.  Don't do anything else
            Me.Hide()
            e.Cancel = True 'Cancel any further processing

        End If

    End Sub

    Private Function getCopyrightInformationToDisplay() As String

        Return My.Application.Info.Copyright & " " & My.Application.Info.CompanyName

    End Function

    Private Function getAppVersionToDisplay() As String

        Return My.Application.Info.Version.Major.ToString & "." & _
            My.Application.Info.Version.Minor.ToString & "." & _
            My.Application.Info.Version.Build.ToString

    End Function

End Class
