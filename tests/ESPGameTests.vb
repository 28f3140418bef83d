''' <summary>
''' Tests the ESP screen's line, which begins at the left edge on the picture's middle row and moves
''' one column right for each number. A number in the lower half of the range steps down, one in the
''' upper half steps up, and one outside the range draws nothing. Reaching the right edge stops
''' drawing. In multiple mode the line instead starts again at the left in the next run colour.
''' </summary>
Public Class ESPGameTests
    <Fact>
    Sub TheLineStepsDownForTheLowerHalfAndUpForTheUpperHalfUntilTheRightEdge()
        Ui.Run(Sub()
                   Dim game = MyProject.Forms.ESPGame5
                   game.Show()
                   game.btnStart.PerformClick()
                   Dim m = game.pb1.Height \ 2
                   Dim pixel = Function(x As Integer, y As Integer) CType(game.pb1.Image, Bitmap).GetPixel(x, y)
                   ' In 1 - 2, 1 steps down and 2 steps up; 3 is outside the range and draws nothing.
                   For Each number In {"01", "01", "03", "02", "02"}
                       game.InputFromMasterComPort(number)
                   Next
                   ' The white pixels at (2, m + 1) and (3, m + 2) show that each number moves the
                   ' pen exactly one column and one row.
                   Assert.Equal({Color.Black, Color.Black, Color.Black, Color.White, Color.White}.Select(Function(c) c.ToArgb()),
                                {pixel(1, m + 1), pixel(2, m + 2), pixel(3, m + 1), pixel(2, m + 1), pixel(3, m + 2)}.Select(Function(c) c.ToArgb()))
                   ' Width further steps carry the line past the right edge, after which the
                   ' button must read Start again.
                   For i = 1 To game.pb1.Width
                       game.InputFromMasterComPort("02")
                   Next
                   Assert.Equal("Start", game.btnStart.Text)
                   ' Once the edge is reached, Start only shows the message and drawing stays
                   ' stopped until Clear.
                   Dim messages = Dialogs.Answer(Sub() game.btnStart.PerformClick())
                   Assert.Equal({"The end of the drawing area has been reached. To start drawing, please clear the screen first."}, messages)
                   Assert.Equal("Start", game.btnStart.Text)
                   game.btnClear.PerformClick()
                   Assert.Null(game.pb1.Image)
               End Sub)
    End Sub

    <Fact>
    Sub RunColorsChangeTheColourOfAMultipleRun()
        Ui.Run(Sub()
                   Dim game = MyProject.Forms.ESPGame5
                   game.Show()
                   game.btnOptions.PerformClick()
                   Dim options = MyProject.Forms.frmOptions
                   ' The Options button opens frmOptions, where b1 opens a colour dialog.
                   ' Dialogs.Answer answers it with a clicked colour, which must become
                   ' colorList(1) and the back colour of p1.
                   Assert.Equal("Line color 2: Gray", options.Controls("c2").Text)
                   Dialogs.Answer(Sub() CType(options.Controls("b1"), Button).PerformClick())
                   Dim runColor = game.colorList(1)
                   Assert.NotEqual(Color.Black.ToArgb(), runColor.ToArgb())
                   Assert.Equal(runColor, options.Controls("p1").BackColor)

                   game.chkMultiple.Checked = True
                   game.btnStart.PerformClick()
                   Dim m = game.pb1.Height \ 2
                   game.InputFromMasterComPort("02")
                   ' (0, m) is where the first run begins, so it carries the run colour just
                   ' chosen.
                   Assert.Equal(runColor.ToArgb(), CType(game.pb1.Image, Bitmap).GetPixel(0, m).ToArgb())
                   ' Past the right edge the next run starts at the left in the next run colour.
                   For i = 1 To game.pb1.Width
                       game.InputFromMasterComPort("02")
                   Next
                   Assert.Contains(Color.Gray.ToArgb(), Enumerable.Range(0, game.pb1.Height).Select(Function(y) CType(game.pb1.Image, Bitmap).GetPixel(0, y).ToArgb()))
                   ' The test expects the runs to be over after seven more widths of steps, with
                   ' the multiple-run check box usable again.
                   For i = 1 To 7 * game.pb1.Width
                       game.InputFromMasterComPort("02")
                   Next
                   Assert.Equal("Start", game.btnStart.Text)
                   Assert.True(game.chkMultiple.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub EachRangeSplitsIntoALowerHalfDownAndAnUpperHalfUp()
        Ui.Run(Sub()
                   Dim game = MyProject.Forms.ESPGame5
                   Dim directions As New List(Of String)
                   For Each range In {game.rb2, game.rb4, game.rb16, game.rb128, game.rb256}
                       range.Checked = True
                       Dim top = CInt(range.Text.Substring(4))
                       ' top is read from the button's label from the fifth character on. For a
                       ' top of 16, the probes 0, 8, 9, 16 and 17 must give NA, DOWN, UP, UP, NA.
                       directions.AddRange({0, top \ 2, top \ 2 + 1, top, top + 1}.Select(Function(n) CStr(game.InputToDirection(n))))
                   Next
                   Assert.Equal(Enumerable.Repeat({"NA", "DOWN", "UP", "UP", "NA"}, 5).SelectMany(Function(d) d), directions)
               End Sub)
    End Sub
End Class
