''' <summary>
''' Tests the I-Ching screen, which turns each number received while started into one line of a
''' hexagram. Lines are drawn from pb1 at the bottom up to pb6, yang for a number below the range's
''' mean and yin for one above it. The number after the sixth line shows the hexagram number, its
''' basic meaning and the interpretation window. Start, which then reads Reset, clears the cast.
''' Lines are told apart by whether the middle pixel of each box's background image is fully
''' transparent.
''' </summary>
Public Class IChingTests
    Private Shared Function IsYin(box As PictureBox) As Boolean
        ' A yin line is broken in the middle, a yang line is whole.
        Dim line = CType(box.BackgroundImage, Bitmap)
        Return line.GetPixel(line.Width \ 2, line.Height \ 2).A = 0
    End Function

    <Fact>
    Sub SixNumbersCastAHexagramAndTheNextShowsItsMeaning()
        Ui.Run(Sub()
                   Dim iching = MyProject.Forms.IChing
                   Dim interpretation = MyProject.Forms.frmInterpretation
                   iching.Show()
                   iching.btnStart.PerformClick()
                   ' In 1 - 2, 1 is below the mean (yang) and 2 above it (yin); lines are drawn from the bottom.
                   For Each number In {"01", "01", "01", "02", "02", "01"}
                       iching.InputFromMasterComPort(number)
                   Next
                   Assert.Equal({False, False, False, True, True, False}, {iching.pb1, iching.pb2, iching.pb3, iching.pb4, iching.pb5, iching.pb6}.Select(AddressOf IsYin))
                   Assert.Equal("Hexagram Number: -/-", iching.lblHexNum.Text)
                   ' The seventh number draws no line; it only reveals the hexagram, whose number
                   ' the label then shows.
                   iching.InputFromMasterComPort("02")
                   Assert.Equal("Hexagram Number: 26", iching.lblHexNum.Text)
                   Assert.Equal("Basic Meaning: " & interpretations.getBasicMeaning(26), iching.lblBasic.Text)
                   Assert.StartsWith("Da Chu", interpretations.getBasicMeaning(26))
                   Assert.True(interpretation.Visible)
                   Assert.EndsWith(interpretations.returnInterpretation(26), interpretation.txtInterpretation.Text)
                   Assert.Equal("Reset", iching.btnStart.Text)
                   iching.btnStart.PerformClick()
                   Assert.Equal({"Start", "Hexagram Number: -/-", ""}, {iching.btnStart.Text, iching.lblHexNum.Text, interpretation.txtInterpretation.Text})
                   Assert.Null(iching.pb1.BackgroundImage)
               End Sub)
    End Sub

    <Fact>
    Sub NumbersOutsideTheRangeOrWhileStoppedCastNoLine()
        Ui.Run(Sub()
                   Dim iching = MyProject.Forms.IChing
                   iching.Show()
                   ' Sent before Start, so it must not draw into pb1.
                   iching.InputFromMasterComPort("01")
                   iching.btnStart.PerformClick()
                   iching.InputFromMasterComPort("03")
                   iching.InputFromMasterComPort("00")
                   Assert.Null(iching.pb1.BackgroundImage)
                   ' Index 2 selects a range that holds 16. In it, 3 falls below the mean and 16
                   ' above it, giving a yang pb1 and a yin pb2.
                   iching.cmbNumberRange.SelectedIndex = 2
                   iching.InputFromMasterComPort("03")
                   Assert.False(IsYin(iching.pb1))
                   iching.InputFromMasterComPort("016")
                   Assert.True(IsYin(iching.pb2))
                   ' Stopping ends the cast, so the next number leaves pb3 empty.
                   iching.btnStart.PerformClick()
                   iching.InputFromMasterComPort("01")
                   Assert.Null(iching.pb3.BackgroundImage)
               End Sub)
    End Sub

    <Fact>
    Sub ChangingTheRangeDuringACastWarnsAndResetsOnlyIfConfirmed()
        Ui.Run(Sub()
                   Dim iching = MyProject.Forms.IChing
                   iching.Show()
                   iching.btnStart.PerformClick()
                   iching.InputFromMasterComPort("01")
                   iching.btnStart.PerformClick()
                   Dim warning = "Changing Number Range will reset I-Ching." & vbCrLf & vbCrLf & "Would you like to change Number Range?"
                   ' Dialogs.Answer returns the message box text. Answering No keeps index 0 and
                   ' the drawn line, while Yes applies index 3 and clears the line.
                   Assert.Equal({warning}, Dialogs.Answer(Sub() iching.cmbNumberRange.SelectedIndex = 3, reply:="No"))
                   Assert.Equal(0, iching.cmbNumberRange.SelectedIndex)
                   Assert.NotNull(iching.pb1.BackgroundImage)
                   Assert.Equal({warning}, Dialogs.Answer(Sub() iching.cmbNumberRange.SelectedIndex = 3, reply:="Yes"))
                   Assert.Equal(3, iching.cmbNumberRange.SelectedIndex)
                   Assert.Null(iching.pb1.BackgroundImage)
               End Sub)
    End Sub

    <Fact>
    Sub ACastFinishedWhileHiddenShowsItsInterpretationWhenTheScreenIsOpenedAgain()
        Ui.Run(Sub()
                   Dim master = MyProject.Forms.MasterApp
                   Dim iching = MyProject.Forms.IChing
                   master.Show()
                   ' Button6 on the master opens the I-Ching screen. After Close, the same
                   ' instance still takes numbers.
                   master.Button6.PerformClick()
                   iching.btnStart.PerformClick()
                   iching.Close()
                   Assert.False(iching.Visible)
                   ' Seven 01s give six yang lines and then the reveal, which must be hexagram 1.
                   For i = 1 To 7
                       iching.InputFromMasterComPort("01")
                   Next
                   Assert.Equal("Hexagram Number: 1", iching.lblHexNum.Text)
                   ' While the screen is hidden the interpretation window stays closed; opening
                   ' the screen again brings it up.
                   Assert.False(MyProject.Forms.frmInterpretation.Visible)
                   master.Button6.PerformClick()
                   Assert.True(MyProject.Forms.frmInterpretation.Visible)
                   iching.btnViewInterpretation.PerformClick()
                   Assert.True(MyProject.Forms.frmInterpretation.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub EachHexagramHasOneCodeAndTheCodeForHexagram26IsRecognised()
        Ui.Run(Sub()
                   Dim iching = MyProject.Forms.IChing
                   ' Besides this eight-character code, every six-digit binary code is looked up.
                   ' Sorted, the results must be exactly 1 to 64, so each hexagram has one code.
                   Assert.Equal(26, iching.getHexNumber("00000110"))
                   ' n = 5, for instance, becomes 000101.
                   Dim codes = Enumerable.Range(0, 64).Select(Function(n) Convert.ToString(n, 2).PadLeft(6, "0"c))
                   Assert.Equal(Enumerable.Range(1, 64), codes.Select(Function(c) iching.getHexNumber(c)).OrderBy(Function(n) n))
               End Sub)
    End Sub
End Class
