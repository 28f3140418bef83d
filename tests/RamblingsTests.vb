''' <summary>
''' Tests the ramblings screen, which writes text only while started. In characters mode it writes a
''' character for each number; in words mode it writes the word at that position of the
''' comma-separated dictionary. The dictionary can be edited through frmModify, and the received
''' text can be cleared or printed.
''' </summary>
Public Class RamblingsTests
    <Fact>
    Sub CharactersAndWordsAreWrittenFromTheNumbersWhileStarted()
        Ui.Run(Sub()
                   Dim ramblings = MyProject.Forms.Ramblings5
                   ramblings.Show()
                   ' Sent before Start, so nothing is written yet.
                   ramblings.InputFromMasterComPort("072")
                   Assert.Equal("", ramblings.rtbReceived.Text)
                   ramblings.btnStart.PerformClick()
                   ' In characters mode a number is written as the character with that code: 72
                   ' gives H and 105 gives i.
                   For Each number In {"072", "0105"}
                       ramblings.InputFromMasterComPort(number)
                   Next
                   ramblings.rbWords.Checked = True
                   ' In words mode, 1 and 3 pick the first and third words of the default
                   ' dictionary.
                   For Each number In {"01", "03"}
                       ramblings.InputFromMasterComPort(number)
                   Next
                   Assert.Equal("Hi be do ", ramblings.rtbReceived.Text)
                   ramblings.btnClear.PerformClick()
                   Assert.Equal("", ramblings.rtbReceived.Text)
               End Sub)
    End Sub

    <Fact>
    Sub CharactersModeAcceptsLettersDigitsAndTheListedSigns()
        Ui.Run(Sub()
                   Dim ramblings = MyProject.Forms.Ramblings5
                   ramblings.Show()
                   ramblings.btnStart.PerformClick()
                   ' The numbers 0 to 130 are sent in ascending order, so the kept characters
                   ' appear in code order. Those are space (32), & (38), the digits, <, >, ? and
                   ' the letters; every other code writes nothing.
                   For number = 0 To 130
                       ramblings.InputFromMasterComPort("0" & number)
                   Next
                   Assert.Equal(" &0123456789<>?ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz", ramblings.rtbReceived.Text)
               End Sub)
    End Sub

    <Fact>
    Sub PrintTextPrintsALongTextOnSeveralPages()
        Ui.Run(Sub()
                   Dim ramblings = MyProject.Forms.Ramblings5
                   ramblings.Show()
                   ' Print Text is enabled once reception has been started and stopped.
                   ramblings.btnStart.PerformClick()
                   ramblings.btnStart.PerformClick()
                   ' 1500 repetitions make a text longer than one page; the added PrintPage
                   ' handler counts the pages printed.
                   ramblings.rtbReceived.Text = String.Join(" ", Enumerable.Repeat("the lamp rambles on", 1500))
                   Dim pages = 0
                   AddHandler ramblings.pDocument.PrintPage, Sub() pages += 1
                   Dim messages = Dialogs.Answer(Sub() ramblings.btnPrntScr.PerformClick())
                   Assert.Equal({"Contents successfully printed!"}, messages)
                   Assert.True(pages > 1, pages.ToString())
               End Sub)
    End Sub

    <Fact>
    Sub AnEditedDictionaryIsUsedByWordsMode()
        ' wordList is a shared setting. Its value is kept here and put back in Finally even if the
        ' test fails, so other tests still get the default dictionary.
        Dim saved = MySettings.Default.wordList
        Try
            Ui.Run(Sub()
                       Dim ramblings = MyProject.Forms.Ramblings5
                       ramblings.Show()
                       ramblings.btnModify.PerformClick()
                       Dim modify = MyProject.Forms.frmModify
                       Assert.True(modify.Visible)
                       Assert.Equal(saved, modify.txtWords.Text)
                       modify.txtWords.Text = "sun,moon,stars"
                       modify.btnSave.PerformClick()
                       Assert.False(modify.Visible)
                       Assert.Equal("sun,moon,stars", MySettings.Default.wordList)
                       ramblings.rbWords.Checked = True
                       ramblings.btnStart.PerformClick()
                       ' 02 picks the second saved word, moon, which is written followed by a
                       ' space.
                       ramblings.InputFromMasterComPort("02")
                       ' The list has no fourth word, so 4 writes nothing.
                       ramblings.InputFromMasterComPort("04")
                       Assert.Equal("moon ", ramblings.rtbReceived.Text)
                   End Sub)
        Finally
            MySettings.Default.wordList = saved
        End Try
    End Sub
End Class
