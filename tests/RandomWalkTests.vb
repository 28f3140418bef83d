''' <summary>
''' Tests the random walk screen, which on timer ticks draws steps of numStep pixels in the
''' direction given by the numbers, starting from the picture's centre after a clear. The drawing
''' can be saved as a bitmap through a file dialog, and Clear restores the form's size limits.
''' </summary>
Public Class RandomWalkTests
    <Fact>
    Sub EachTickStepsFromTheCentreInTheNumbersDirection()
        Ui.Run(Sub()
                   Dim walk = MyProject.Forms.RandomWalk3
                   walk.Show()
                   walk.numStep.Value = 10
                   Dim limits = {walk.MinimumSize, walk.MaximumSize}
                   walk.btnStart.PerformClick()
                   Dim centre = New Point(CInt(walk.pb1.Width / 2), CInt(walk.pb1.Height / 2))
                   Dim black = Color.Black.ToArgb()
                   ' The helper reads 0 while there is no image yet, so WaitFor keeps polling
                   ' instead of throwing; the waits are needed because steps are drawn on timer
                   ' ticks.
                   Dim pixel = Function(dx As Integer, dy As Integer) If(walk.pb1.Image Is Nothing, 0, CType(walk.pb1.Image, Bitmap).GetPixel(centre.X + dx, centre.Y + dy).ToArgb())
                   ' 59 is reduced into 1 to 8 (3, right); the first tick after a clear only places the
                   ' pen at the centre, the next steps right.
                   walk.InputFromMasterComPort("059")
                   Assert.True(Ui.WaitFor(Function() pixel(5, 0) = black))
                   walk.InputFromMasterComPort("05")
                   ' 05 steps down: the segment from (10, 0) to (10, 10) passes (10, 5).
                   Assert.True(Ui.WaitFor(Function() pixel(10, 5) = black))
                   walk.btnStart.PerformClick()
                   Assert.Equal({black, black, Color.White.ToArgb(), Color.White.ToArgb()}, {pixel(10, 0), pixel(10, 10), pixel(0, -5), pixel(15, 0)})

                   Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".bmp")
                   Dialogs.Answer(Sub() walk.btnPrntScr.PerformClick(), fileNames:={file})
                   ' The bitmap holds its file open, so it is disposed before the file is deleted.
                   Using saved As New Bitmap(file)
                       Assert.Equal(Imaging.ImageFormat.Bmp, saved.RawFormat)
                       Assert.Equal(black, saved.GetPixel(centre.X + 10, centre.Y + 5).ToArgb())
                   End Using
                   IO.File.Delete(file)

                   ' After a second Start and Stop, Clear still gives back the size limits of before.
                   walk.btnStart.PerformClick()
                   walk.btnStart.PerformClick()
                   walk.btnClear.PerformClick()
                   Assert.Null(walk.pb1.Image)
                   Assert.Equal(limits, {walk.MinimumSize, walk.MaximumSize})
               End Sub)
    End Sub
End Class
