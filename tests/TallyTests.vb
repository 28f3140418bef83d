''' <summary>
''' Tests the tally screen, which shows each input as its bytes or as text and counts the bytes in
''' the selected range while tallying is enabled. It saves the counts and the raw input as CSV, and
''' converts a .txt of numbers into binary masks. TempFile gives unique names in the temp folder,
''' and the tests delete their files at the end.
''' </summary>
Public Class TallyTests
    Private Shared Function TempFile(extension As String) As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & extension)
    End Function

    <Fact>
    Sub InputIsShownAsBytesOrTextAndCountedWhenEnabled()
        Ui.Run(Sub()
                   Dim tally = MyProject.Forms.Tally
                   tally.Show()
                   ' Sent before tallying is enabled, so 5 is shown in the input but not counted.
                   tally.InputFromMasterComPort("05", {0, 5})
                   tally.chkEnableTally.Checked = True
                   tally.radFour.Checked = True
                   For Each number As Byte In {3, 1, 3}
                       tally.InputFromMasterComPort("0" & number, {0, number})
                   Next
                   Assert.Equal("03", tally.txtRandomNumber.Text)
                   Assert.Equal({"0 5 ", "0 3 ", "0 1 ", "0 3 "}, tally.txtInput.Lines)
                   ' With radFour the counts cover 1 to 4. The bytes 3, 1 and 3 give 1 once and 3
                   ' twice, and the 0 bytes are not counted.
                   Assert.Equal({"1) 1", "2) 0", "3) 2", "4) 0", ""}, tally.txtTallyResult.Lines)
                   tally.radText.Checked = True
                   ' In text mode the bytes 72 and 105 show as Hi. Both fall outside 1 to 4, so
                   ' the first count is still 1.
                   tally.InputFromMasterComPort("072105", {72, 105})
                   Assert.Equal("Hi", tally.txtInput.Lines.Last())
                   Assert.Equal("1) 1", tally.txtTallyResult.Lines.First())
               End Sub)
    End Sub

    <Fact>
    Sub SaveResultsAndSaveRawInputWriteCsv()
        Ui.Run(Sub()
                   Dim tally = MyProject.Forms.Tally
                   tally.Show()
                   tally.chkEnableTally.Checked = True
                   tally.InputFromMasterComPort("012", {12, 200, 7})
                   tally.InputFromMasterComPort("03", {0, 3})
                   ' On Windows the input's lines end in CR LF.
                   tally.txtInput.Text = String.Join(vbCrLf, tally.txtInput.Lines)
                   Dim results = TempFile(".csv")
                   Dim raw = TempFile(".csv")
                   Dim messages = Dialogs.Answer(Sub() tally.btnSaveResults.PerformClick(), fileNames:={results})
                   messages.AddRange(Dialogs.Answer(Sub() tally.btnSaveInput.PerformClick(), fileNames:={raw}))
                   Assert.Equal({"Results written to following file: " & vbNewLine & vbNewLine & results,
                                 "Raw Input Data written to following file: " & vbNewLine & vbNewLine & raw}, messages)
                   Dim rows = IO.File.ReadAllLines(results)
                   ' The results file has a header plus one row for each number 1 to 128, so row n
                   ' holds number n. Byte 200 has no row and 0 is not counted, which leaves 3, 7
                   ' and 12 at 1.
                   Assert.Equal(129, rows.Length)
                   Assert.Equal({"number,count", "1,0", "2,0", "3,1"}, rows.Take(4))
                   Assert.Equal({"7,1", "12,1"}, {rows(7), rows(12)})
                   Assert.Equal("128,0", rows.Last())
                   ' The raw file holds each input's bytes joined by commas, one input per line.
                   Assert.Equal({"12,200,7", "0,3"}, IO.File.ReadAllLines(raw))
                   IO.File.Delete(results)
                   IO.File.Delete(raw)
                   ' A file that can't be written is reported.
                   For Each save In {tally.btnSaveResults, tally.btnSaveInput}
                       ' The test expects a path under /sys to refuse the write, and each button
                       ' then reports a single error.
                       messages = Dialogs.Answer(Sub() save.PerformClick(), fileNames:={"/sys/zenbetor.csv"})
                       Assert.StartsWith("Error while writing to following file:", Assert.Single(messages))
                   Next
               End Sub)
    End Sub

    <Fact>
    Sub ConvertFileTurnsATxtOfNumbersIntoBinaryMasks()
        Ui.Run(Sub()
                   Dim tally = MyProject.Forms.Tally
                   tally.Show()
                   Dim numbers = TempFile(".txt")
                   Dim masks = TempFile(".txt")
                   IO.File.WriteAllText(numbers, "5 20" & vbCrLf & "200" & vbCrLf)
                   Dim messages = Dialogs.Answer(Sub() tally.btnChooseFile.PerformClick(), fileNames:={numbers})
                   Assert.Equal(numbers, tally.txtFile.Text)
                   messages.AddRange(Dialogs.Answer(Sub() tally.btnGo.PerformClick(), fileNames:={masks}))
                   Assert.Equal({"Completed!"}, messages)
                   ' Each number becomes a line of its binary digits: 5 is padded to 0101, 20
                   ' stays 10100, and 200 is padded to sixteen digits.
                   Assert.Equal({"0101", "10100", "0000000011001000"}, IO.File.ReadAllLines(masks))
                   IO.File.Delete(numbers)
                   IO.File.Delete(masks)
               End Sub)
    End Sub

    <Fact>
    Sub ConvertFileRefusesAnotherExtension()
        Ui.Run(Sub()
                   Dim tally = MyProject.Forms.Tally
                   tally.Show()
                   Dim numbers = TempFile(".csv")
                   IO.File.WriteAllText(numbers, "5")
                   Dim messages = Dialogs.Answer(Sub() tally.btnChooseFile.PerformClick(), fileNames:={numbers})
                   ' Choosing a .csv gives a warning and leaves Go disabled.
                   Assert.Equal({"Please choose a .txt!"}, messages)
                   Assert.False(tally.btnGo.Enabled)
                   IO.File.Delete(numbers)
               End Sub)
    End Sub
End Class
