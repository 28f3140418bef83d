Imports System.Reflection

''' <summary>
''' Answers the modal dialogs that the code under test opens, as a user would: a message box is read
''' and closed, a file dialog is given the next of the file names, a colour dialog gets a colour
''' clicked, and each is then accepted (or answered with the button named by reply).
''' </summary>
Friend Module Dialogs
    Function Answer(action As Action, Optional reply As String = Nothing, Optional fileNames As String() = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim names As New Queue(Of String)(If(fileNames, {}))
        Dim seen As New HashSet(Of Form)
        Dim answered As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' A dialog is answered on the tick after the one that first sees it, once it is ready.
                For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso Not seen.Add(f) AndAlso answered.Add(f)).ToArray()
                    Dim buttons = dialog.Controls.OfType(Of Button)()
                    If dialog.GetType().Name = "MessageBoxForm" Then
                        messages.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)))
                    ElseIf dialog.Text = "Color" Then
                        Dim baseColors = dialog.Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "BaseColorControl")
                        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(baseColors.Controls(3), {EventArgs.Empty})
                        buttons.First(Function(b) b.Text = "OK").PerformClick()
                        Continue For
                    ElseIf names.Count > 0 Then
                        dialog.Controls.OfType(Of ComboBox)().Last(Function(c) c.GetType() Is GetType(ComboBox)).Text = names.Dequeue()
                    End If
                    If reply Is Nothing Then
                        dialog.AcceptButton.PerformClick()
                    Else
                        buttons.First(Function(b) b.Text.Replace("&", "") = reply).PerformClick()
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return messages
    End Function
End Module
