''' <summary>
''' Drives the colour screen as the serial input would. After Start, each number in the chosen range
''' paints the next pixel of the top row in its own colour. Numbers outside the range, numbers sent
''' while stopped, and Clear pressed while plotting leave the picture as it is.
''' </summary>
Public Class ColorScreenTests
    <Fact>
    Sub NumbersInTheRangePaintTheNextPixelInTheirColour()
        Ui.Run(Sub()
                   Dim screen = MyProject.Forms.ColorScreen
                   screen.Show()
                   screen.btnStart.PerformClick()
                   Dim pixel = Function(x As Integer) CType(screen.pb1.Image, Bitmap).GetPixel(x, 0).ToArgb()
                   screen.InputFromMasterComPort("01")
                   screen.InputFromMasterComPort("02")
                   ' 3 is outside 1 - 2, so it paints nothing and the next pixel stays free.
                   screen.InputFromMasterComPort("03")
                   screen.rb16.Checked = True
                   screen.InputFromMasterComPort("016")
                   Assert.Equal({Color.Black.ToArgb(), Color.White.ToArgb(), screen.numToColor(16).ToArgb(), Color.White.ToArgb()},
                                {pixel(0), pixel(1), pixel(2), pixel(3)})
                   ' Clear is refused while plotting, so the next number still paints.
                   screen.btnClear.PerformClick()
                   screen.InputFromMasterComPort("01")
                   Assert.Equal(Color.Black.ToArgb(), pixel(3))
                   ' The second Start press stops plotting, so the 01 below must leave pixel 4
                   ' white.
                   screen.btnStart.PerformClick()
                   screen.InputFromMasterComPort("01")
                   Assert.Equal(Color.White.ToArgb(), pixel(4))
                   screen.btnClear.PerformClick()
                   Assert.Null(screen.pb1.Image)
               End Sub)
    End Sub
End Class
