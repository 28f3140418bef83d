' Builds a window with one row for each line color, indices 1 to 8 of ESPGame5.colorList, each row
' holding a label, a color swatch and a Change... button. Every control's Name is a letter
' followed by its row index. The shared click handler reads the index back from the button's name,
' updates colorList, and finds that row's label and panel by name.
Imports System.Text

Public Class frmOptions

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Places the window against the right edge of the game form, level with that form's top.
        Location = New System.Drawing.Point(ESPGame5.Right, ESPGame5.Location.Y)

        For i = 1 To 8
            Dim l As Label = New Label
            l.AutoSize = True
            l.Name = "c" & i
            l.Text = "Line color " & i & ": " & SpaceBeforeUpper(ESPGame5.colorList(i).Name, True)
            ' Rows are 30 px apart, so for row 1 the label sits at y 20, the button at y 15 and
            ' the swatch at x 160, y 16.
            l.Location = New System.Drawing.Point(15, 30 * i - 10)
            Controls.Add(l)

            Dim labeledButton As Button = New Button
            labeledButton.Name = "b" & i
            labeledButton.Text = "Change..."
            labeledButton.Location = New System.Drawing.Point(195, 30 * i - 15)
            AddHandler labeledButton.Click, AddressOf Button_Click
            Controls.Add(labeledButton)

            Dim p As Panel = New Panel
            p.Name = "p" & i
            p.Size = New System.Drawing.Size(30, 20)
            p.BackColor = ESPGame5.colorList(i)
            p.Location = New System.Drawing.Point(labeledButton.Left - 35, labeledButton.Location.Y + 1)
            Controls.Add(p)
        Next

    End Sub

    Private Function SpaceBeforeUpper(ByVal text As String, ByVal preserveAcronyms As Boolean) As String
        If String.IsNullOrWhiteSpace(text) Then
            Return String.Empty
        End If
        ' Doubling the length covers the worst case of a space before every character.
        Dim newText As New StringBuilder(text.Length * 2)
        newText.Append(text(0))
        For i As Integer = 1 To text.Length - 1
            If Char.IsUpper(text(i)) Then
                ' A space goes before a capital that follows a non-space, non-capital character.
                ' With acronyms kept, it also goes before the last capital of a run that is
                ' followed by a non-capital, so "HTMLColor" becomes "HTML Color".
                If text(i - 1) <> " "c _
                    AndAlso Not Char.IsUpper(text(i - 1)) OrElse
                    (preserveAcronyms AndAlso Char.IsUpper(text(i - 1)) _
                    AndAlso i < text.Length - 1 AndAlso Not Char.IsUpper(text(i + 1))) Then
                    newText.Append(" "c)
                End If
            End If
            newText.Append(text(i))
        Next
        Return newText.ToString()
    End Function

    Private Sub Button_Click(sender As System.Object, e As System.EventArgs)
        ' The text after the "b" prefix is the row index, which matches the "c" label and "p"
        ' panel of the same row.
        cd1.Color = ESPGame5.colorList(Int(CType(sender, Button).Name.Substring(1)))
        If cd1.ShowDialog() Then
            ESPGame5.colorList(Int(CType(sender, Button).Name.Substring(1))) = cd1.Color
            CType(Controls.Item("c" & Int(CType(sender, Button).Name.Substring(1))), Label).Text = "Line color " & Int(CType(sender, Button).Name.Substring(1)) & ": " & SpaceBeforeUpper(ESPGame5.colorList(Int(CType(sender, Button).Name.Substring(1))).Name, True)
            CType(Controls.Item("p" & Int(CType(sender, Button).Name.Substring(1))), Panel).BackColor = ESPGame5.colorList(Int(CType(sender, Button).Name.Substring(1)))
        End If
    End Sub
End Class
