Imports System.Drawing.Printing
Imports System.IO.Ports

Public Class Ramblings5

    Dim readBuffer As String = String.Empty
    Dim Bytenumber As Integer
    Dim ByteToRead As Integer
    Dim byteEnd(2) As Char
    Dim ComOpen As Boolean
    Dim started As Boolean = False       'the slave is on unless user has pressed "STOP"
    ''' <summary>
    ''' Only "char" is tested; any other value selects word output.
    ''' </summary>
    Dim output As String = "char"       'the default printing method is to read single characters
    '(There are also options for reading in words or reading in numbers)
    Dim wordList As New List(Of String)
    Dim beforeChar As String
    Dim afterChar As String
    Dim prntString As String = String.Empty   'text still waiting to be printed


    ' Gets all available COM ports on the machine, puts them into cmbPort, the selects the first address to start.
    Dim myPort As Array 'Declares myPort array.
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'at program launch, check to see if a port is available and populate the COM port combo bo
        If SerialPort.GetPortNames.Count <> 0 Then
            myPort = SerialPort.GetPortNames
            'populate the baud rate list
            cmbBaud.Items.Add(9600)
            cmbBaud.Items.Add(19200)
            cmbBaud.Items.Add(38400)
            cmbBaud.Items.Add(57600)
            cmbBaud.Items.Add(115200)
            For b As Integer = 0 To UBound(myPort) 'Get the array.
                cmbPort.Items.Add(myPort(b))
            Next
            ' Setting Text on a DropDownList selects the matching item and raises
            ' SelectedIndexChanged, which copies the values to sPort while it is closed.
            cmbPort.Text = CType(cmbPort.Items(0), String)
            cmbBaud.Text = CType(cmbBaud.Items(0), String)
            btnDisconnect.Enabled = False
            ' This is only reached when a port exists; with no port the word list stays empty.
            LoadWordList()
        Else
            MsgBox("A serial port was not found!", MsgBoxStyle.Critical, "Error...")
        End If
    End Sub

    Sub LoadWordList()
        Dim wordString As String
        Dim words() As String
        wordList.Clear()
        ' Index 0 is left empty so that the number n picks the nth word of the setting, e.g.
        ' "sun,moon" gives {"", "sun", "moon"} and the number 2 gives "moon".
        wordList.Add("")
        wordString = My.Settings.wordList
        ' An empty setting gives one empty entry, so wordList then holds two empty strings.
        words = wordString.Split(","c)
        wordList.AddRange(words.ToList)
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ComOpen = True Then
            sPort.DiscardInBuffer()
            sPort.Close()
            ' The form may be shown again, so it is left disconnected.
            ComOpen = False
            btnConnect.Enabled = True
            btnDisconnect.Enabled = False
        End If
        ' A user close only hides the form; other reasons such as application exit or shutdown
        ' still close it. The port is closed in both cases.
        If e.CloseReason = CloseReason.UserClosing Then
            'always start off hiding
            Me.Hide()
            e.Cancel = True
        End If
    End Sub

    Public Sub DoUpdate(ByVal sender As Object, ByVal e As System.EventArgs)
        'The DoUpdate Sub is forced into the UI thread by the method
        '"sPort_DataReceived" this is where the string gets written to the
        'suitable control (In this case, rtbReceived)
        If IsNumeric(readBuffer) AndAlso started = True Then
            'ignore any number above 128 (unrecognizable character)
            If Int(readBuffer) <= 128 Then
                If output = "char" Then
                    'character selection method
                    'checks if character is valid
                    If readBuffer = 32 Or readBuffer = 38 Or readBuffer = 60 Or readBuffer = 62 _
                        Or readBuffer = 63 Or (readBuffer >= 48 And readBuffer <= 57) Or _
                        (readBuffer >= 65 And readBuffer <= 90) Or (readBuffer >= 97 And readBuffer <= 122) Then
                        rtbReceived.Text += Chr(CInt(readBuffer))   'if char is valid, output to screen
                        ' After a character, the next word gets a leading space so it doesn't run
                        ' into the characters; words themselves are separated by their trailing
                        ' afterChar.
                        beforeChar = " "
                        afterChar = ""
                    End If
                ElseIf Int(readBuffer) < wordList.Count Then
                    'word choice method (saves lines of pre-recorded wording to a file and puts them in a list)
                    'With this method, different words can be designated to different numbers,
                    '   then the file can be uploaded to a sd-card which can be read from the microcontroller
                    afterChar = " "
                    ' A number with no word in the list writes nothing. Trim drops spaces left
                    ' around entries by the comma split, e.g. "sun, moon".
                    rtbReceived.Text += beforeChar + wordList(CType(readBuffer, Integer)).Trim + afterChar  'use the pre-recorded list to output a word corresponding to the number received
                    beforeChar = ""
                End If
            End If
        End If
    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        'Opens the serial port (sPort) that you're connected to.
        '-------------------------------------------------------
        'Open the port that the user has selected in 'cmbPorts' combo box.
        sPort.PortName = cmbPort.Text
        sPort.BaudRate = cmbBaud.Text
        sPort.Parity = Parity.None
        sPort.StopBits = StopBits.One
        sPort.DataBits = 8
        ' A port that is busy or missing is reported, and the button states below only change
        ' after Open succeeds.
        Try
            sPort.Open()
        Catch ex As Exception
            MsgBox(String.Format("Unable to open Serial COM Port: {0}", sPort.PortName), MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End Try
        btnConnect.Enabled = False
        btnDisconnect.Enabled = True
        ComOpen = True
        btnStart.Enabled = True
    End Sub

    Private Sub btnDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisconnect.Click
        'Closes the serial port (sPort) that you're connected to.
        '--------------------------------------------------------

        sPort.Close()
        btnConnect.Enabled = True
        btnDisconnect.Enabled = False
        btnStart.Enabled = False
        ComOpen = False
    End Sub

    Private Sub sPort_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles sPort.DataReceived
        'reads the data sent from the user interface (only when the Start button is pressed by the user)
        If started = True Then
            If sPort.BytesToRead <> 0 Then
                Bytenumber = sPort.BytesToRead
                Dim buffer(Bytenumber - 1) As Byte
                sPort.Read(buffer, 0, Bytenumber)
                ' Each byte is one number, so bytes 6 and 5 arriving in the same read give "6" and
                ' then "5", while one byte 65 gives "65" ('A').
                For Each mByte As Byte In buffer
                    Dim number As String = BufferToString({mByte})
                    ' DataReceived runs off the UI thread, so the controls are only touched inside
                    ' DoUpdate, queued with BeginInvoke together with its number. It does not wait,
                    ' so a Close on the UI thread cannot deadlock with this handler.
                    Me.BeginInvoke(Sub()
                                       readBuffer = number
                                       DoUpdate(Nothing, Nothing)
                                   End Sub) 'invokes the DoUpdate sub.
                Next
            End If
        Else
            ' Bytes that arrive while stopped are thrown away, so stale data isn't shown after
            ' Start is pressed.
            sPort.DiscardInBuffer() 'clear the incoming serial buffer if the user has not selected "Start"
        End If

    End Sub

    Private Function BufferToString(ByVal bytes() As Byte) As String
        Dim tempstring As String = ""
        For Each mByte As Byte In bytes
            tempstring = tempstring & mByte.ToString
        Next
        Return tempstring
    End Function

    Private Sub cmbPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPort.SelectedIndexChanged
        If (sPort.IsOpen = False) Then   'If port is closed, try changing the portname
            sPort.PortName = cmbPort.Text   'change the port name
        Else
            MsgBox("Valid only if port is Closed", MsgBoxStyle.Critical)
        End If

    End Sub

    Private Sub cmbBaud_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBaud.SelectedIndexChanged
        If (sPort.IsOpen = False) Then   'If port is closed, try changing the baudrate
            sPort.BaudRate = CInt(cmbBaud.Text)
        Else
            MsgBox("Valid only if port is Closed", MsgBoxStyle.Critical)
        End If

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        'clears the rtbReceived window (for when the user is in "Characters" mode)
        beforeChar = ""
        ' beforeChar is reset so the cleared box doesn't start with a space.
        rtbReceived.Clear()
    End Sub

    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click
        If fd1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            rtbReceived.Font = fd1.Font
        End If
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        'allows the application to run while turning on the AVR slave
        If btnStart.Text = "Start" Then 'if the AVR is OFF:
            btnStart.Text = "Stop"  'then turn it ON
            started = True
        Else    'if the AVR is ON:
            btnStart.Text = "Start" 'then turn it OFF
            started = False
        End If
        ' Printing and editing the dictionary are only possible while reception is stopped.
        btnPrntScr.Enabled = Not started
        btnModify.Enabled = btnPrntScr.Enabled
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'whenever the user resizes the window, re position the controls accordingly

        btnStart.Location = New Point(Me.Width \ 2 - btnPrntScr.Width \ 2 - 120, ReceivedData.Bottom + 10)
        ' With Width 387 and btnPrntScr.Width 85 this gives x = 193 - 42 - 10 = 141, and btnStart
        ' sits 110 px further left at 31.
        btnPrntScr.Location = New Point(Me.Width \ 2 - btnPrntScr.Width \ 2 - 10, ReceivedData.Bottom + 10)

    End Sub


    '-------------------------------------------
    'PRINTER FUNCTIONALITY also needed method for printing
    '-------------------------------------------

    Private Sub rbOutput_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbChars.CheckedChanged, rbWords.CheckedChanged
        'allows the user to switch from char to word method
        If rbChars.Checked = True Then
            output = "char"
        Else
            output = "word"
        End If
    End Sub

    Private Sub btnPrntScr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrntScr.Click
        If rtbReceived.Text.Trim <> "" Then
            'print action would have been initiated by a menu item
            'set up a print dialog control to present printer options
            'set the Document property to the PrintDocument object selected by the user
            pDialog.Document = pDocument
            'allow the user to choose page range
            pDialog.PrinterSettings = pDocument.PrinterSettings
            pDialog.AllowSomePages = True
            'call ShowDialog to display the dialog box
            If (pDialog.ShowDialog() = DialogResult.OK) Then
                'set the document's PrinterSettings property to the settings the user chose
                pDocument.PrinterSettings = pDialog.PrinterSettings
                ' A snapshot is taken because PrintPage consumes prntString page by page.
                prntString = rtbReceived.Text
                'call the Print method starting the PrintPage event
                pDocument.Print()
            End If
        End If
    End Sub

    Private Sub pDocument_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pDocument.PrintPage
        'controls what's output to the printed page
        Dim format As New StringFormat()
        Dim printFont As Font = rtbReceived.Font
        Dim rectFprint As New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)
        ' One line height is taken off the measured area so the last line counted as fitted isn't
        ' clipped when drawn in the full margin rectangle.
        Dim rectToMeasure As New SizeF(e.MarginBounds.Width, e.MarginBounds.Height - printFont.GetHeight(e.Graphics))
        Dim intLinesFilled As Integer
        Dim intCharsFitted As Integer
        Dim strLinesToPrint As String
        format.Trimming = StringTrimming.Word
        'determine how many lines and characters will fit into the page's printable area
        e.Graphics.MeasureString(prntString, printFont, rectToMeasure, format, intCharsFitted, intLinesFilled)
        'determine which lines will fit on the printed page
        strLinesToPrint = prntString.Substring(0, intCharsFitted)
        'draw the string to the Graphics object
        e.Graphics.DrawString(strLinesToPrint, printFont, Brushes.Black, rectFprint, format)
        'remove length characters from string so not to repeat printing
        If intCharsFitted < prntString.Length Then
            ' The rest is kept for the next PrintPage call, which is raised again while
            ' HasMorePages is True.
            prntString = prntString.Substring(intCharsFitted)
            'set HasMorePages to inform the printer there are more pages
            e.HasMorePages = True
        Else
            'set HasMorePages to false to end printing
            e.HasMorePages = False
        End If
    End Sub

    Private Sub pDocument_EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles pDocument.EndPrint
        'When the print job is over, output this and end code
        MsgBox("Contents successfully printed!", MsgBoxStyle.Information, "Success")
        pDocument.Dispose()
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If Application.OpenForms().OfType(Of frmModify).Any Then
            frmModify.BringToFront()
        Else
            frmModify.Show()
        End If
    End Sub

    ''' <summary>
    ''' This updates txtNumber and rtbReceived directly, so it must be called on the UI thread. It
    ''' goes through the same filtering and Started check as serial data.
    ''' </summary>
    Public Sub InputFromMasterComPort(ByVal newReadBuffer As String)
        '-------------------------------------------------------------------------------------------
        'This function will do the following when this function is called in the code:
        '1. Change the 'readBuffer' string to the newReadBuffer inputting in to this function.
        '-------------------------------------------------------------------------------------------

        readBuffer = newReadBuffer
        txtNumber.Text = readBuffer
        DoUpdate(Nothing, Nothing)
    End Sub
End Class
