''' <summary>
''' A serial monitor form that tallies how often each byte value arrives and shows either the
''' received text or space-separated byte values. It also converts numbers in a text file to binary
''' strings and saves the tallies or the input log as CSV.
''' </summary>
Public Class Tally
    ''' <summary>
    ''' Holds the most recent chunk of received data, converted by BufferToString. It is set on the
    ''' UI thread just before DoUpdate reads it.
    ''' </summary>
    Private readBuffer As String = String.Empty
    Private Bytenumber As Integer
    Private ByteToRead As Integer
    Private byteEnd(2) As Char
    Private comOpen As Boolean
    ''' <summary>
    ''' Per-value counters: a byte value v from 1 to 255 is counted in d(v - 1), so index 0 holds
    ''' the count for value 1.
    ''' </summary>
    Private d(256) As Integer

    Private filename As String
    Private myPort As Array

    ''' <summary>
    ''' Closing the port here means the DataReceived handler sees comOpen = False and returns early
    ''' for any data that arrives later.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'If the COM port is still open on main form close close them now! 
        If comOpen = True Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.Close()
            ' The form may be shown again, so it is left disconnected.
            btnConnect.Enabled = True
            btnDisconnect.Enabled = False
        End If
        comOpen = False

        ' A close by the user only hides the form and cancels the close, so the same instance and
        ' its tallies survive to be shown again; closes for other reasons go ahead.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Hide()
            e.Cancel = True
        End If
    End Sub


    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetPortNames returns an empty array when no ports exist; UBound is then -1, so the loop
        ' below adds nothing.
        myPort = IO.Ports.SerialPort.GetPortNames()
        'Populate the baudrate list in the combobox! 
        cmbBaud.Items.Add(9600)
        cmbBaud.Items.Add(19200)
        cmbBaud.Items.Add(38400)
        cmbBaud.Items.Add(57600)
        cmbBaud.Items.Add(115200)

        'Populate the com port combo with the collection of ports I just got! 
        For i As Integer = 0 To UBound(myPort)
            cmbPort.Items.Add(myPort(i))
        Next

        'RESET D counters to 0
        For i As Integer = 1 To 128
            d(i) = 0
        Next

        'If no com ports are found and available in the system... 
        If myPort.Length = 0 Then
            'We will populate the cmbPorts with a message instead. 
            cmbPort.Items.Add("No COM ports found.")
        Else
            'Otherwise just set it to the first one available by default. 
            cmbPort.Text = cmbPort.Items(0)
            ' Defaults to the first baud rate, 9600; the connect and input controls are enabled
            ' only on this branch, when a port exists.
            cmbBaud.Text = cmbBaud.Items(0)
            cmbBaud.Enabled = True
            btnConnect.Enabled = True
            txtInput.Enabled = True
            chkEnableTally.Enabled = True
            radBytes.Enabled = True
            radText.Enabled = True
        End If

    End Sub


    Public Sub UpdateTallys()

        txtTallyResult.Clear()

        ' Stays 2 when no range button is checked.
        Dim RangeOfTally As Integer = 2

        If radTwo.Checked = True Then
            RangeOfTally = 2
        ElseIf radFour.Checked = True Then
            RangeOfTally = 4
        ElseIf radSixteen.Checked = True Then
            RangeOfTally = 16
        ElseIf radOneTwentyEight.Checked = True Then
            RangeOfTally = 128
        End If

        Dim sb As New System.Text.StringBuilder
        ' Each line reads "value) count", for example "3) 2" when value 3 has arrived twice,
        ' because the count for value i is kept in d(i - 1).
        For i As Integer = 1 To RangeOfTally
            sb.Append(i.ToString())
            sb.Append(") ")
            sb.Append(d(i - 1).ToString())
            sb.Append(vbNewLine)
        Next

        txtTallyResult.Text = sb.ToString()


    End Sub

    ''' <summary>
    ''' Takes its data only from readBuffer, so callers must set that field first; the sender and e
    ''' arguments are not used, and both callers pass Nothing.
    ''' </summary>
    Sub DoUpdate(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Tallying happens only in byte mode with tallying enabled; the text is appended to the
        ' input box in every mode.
        If radBytes.Checked = True Then

            If chkEnableTally.Checked Then
                ' readBuffer will show bytes as a space delimited string
                Dim readbuffer_parts As String() = readBuffer.Split(" ")
                For Each readbuffer_part In readbuffer_parts
                    If IsNumeric(readbuffer_part) Then
                        Dim d_idx As Byte = CByte(readbuffer_part)
                        ' Zero has no counter and is ignored; for example "0 5 5 " adds 2 to d(4)
                        ' only.
                        If d_idx > 0 Then
                            d(d_idx - 1) += 1
                        End If
                    End If
                Next
                UpdateTallys()
            End If
        End If

        ' Scroll to the end (caret function moves to end of box
        If Me.txtInput.TextLength > 0 Then
            Me.txtInput.AppendText(System.Environment.NewLine)
        End If
        txtInput.AppendText(readBuffer)
        Me.txtInput.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' SerialPort raises this event on a worker thread, not the UI thread, so controls and
    ''' readBuffer are reached only through BeginInvoke below.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

        ' Stops reads while no connection is flagged, including data that was already queued when
        ' the port was closed.
        If comOpen = False Then
            Return
        End If

        Try
            If SerialPort1.BytesToRead = 0 Then
                Return
            End If

            Bytenumber = SerialPort1.BytesToRead
            Dim byteReceived As Byte()
            ' Sized to exactly the bytes available now; data that arrives after this point raises
            ' the event again.
            ReDim byteReceived(Bytenumber - 1)

            SerialPort1.Read(byteReceived, 0, Bytenumber)
            Dim received As String = BufferToString(byteReceived)
            ' The text is handed on with DoUpdate, so the next read cannot overwrite it before it
            ' is tallied and shown. BeginInvoke does not wait for the UI thread, so a Close there
            ' cannot deadlock with this thread.
            Me.BeginInvoke(Sub()
                               readBuffer = received
                               Me.DoUpdate(Nothing, Nothing)
                           End Sub)
        Catch ex As Exception
            ' Ignore
        End Try
    End Sub

    Private Function BufferToString(ByVal bytes As Byte()) As String
        Dim s As String = ""
        ' Text mode decodes as ASCII, and bytes above 127 come out as '?'. Byte mode writes each
        ' value in decimal followed by a space, for example {65, 10} becomes "65 10 ".
        If radText.Checked Then
            Return System.Text.Encoding.ASCII.GetString(bytes)
        Else
            For Each b As Byte In bytes
                s += b.ToString() + " "
            Next
            Return s
        End If
    End Function

    Private Sub chkEnableTally_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableTally.CheckedChanged
        If chkEnableTally.Checked = True Then
            grpTallyRange.Enabled = True
            grpTallyResults.Enabled = True
        Else
            grpTallyRange.Enabled = False
            grpTallyResults.Enabled = False
        End If

    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        SerialPort1.PortName = cmbPort.Text
        ' The combo text is converted to an Integer implicitly, for example "9600" becomes 9600.
        SerialPort1.BaudRate = (cmbBaud.Text)
        SerialPort1.Parity = IO.Ports.Parity.None
        ' The framing is fixed at 8 data bits, no parity and one stop bit; only the port and the
        ' speed can be chosen.
        SerialPort1.StopBits = IO.Ports.StopBits.One
        SerialPort1.DataBits = 8
        Try
            SerialPort1.Open()
        Catch ex As Exception
            MsgBox(String.Format("Unable to open Serial COM Port: {0}", SerialPort1.PortName), MsgBoxStyle.Exclamation, "Error")
            ' On failure the buttons and comOpen stay as they were, so the user can pick another
            ' port and try again.
            Exit Sub
        End Try
        btnConnect.Enabled = False
        btnDisconnect.Enabled = True

        comOpen = True
    End Sub

    Private Sub btnDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisconnect.Click
        SerialPort1.Close()
        btnConnect.Enabled = True
        btnDisconnect.Enabled = False

        ' Clearing the flag makes any DataReceived event still pending return without reading.
        comOpen = False
    End Sub

    Private Sub btnChooseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChooseFile.Click
        ' READ IN FILE, ALL CHARS AFTER SPACE LAST FOUR BITS
        If diaFileBrowse.ShowDialog = Windows.Forms.DialogResult.OK Then
            filename = diaFileBrowse.FileName
            ' The comparison is exact and case-sensitive, so a name ending in ".TXT" is rejected.
            If System.IO.Path.GetExtension(filename) <> ".txt" Then
                MsgBox("Please choose a .txt!", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If
            txtFile.Text = filename
            ' btnGo is enabled only here, which ensures filename holds a valid choice before
            ' btnGo_Click opens it.
            btnGo.Enabled = True
        End If
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        Dim sr As New System.IO.StreamReader(filename)
        Dim s As String = sr.ReadToEnd
        sr.Close()

        Dim outStr As New List(Of String)

        ' Lines are split on carriage return alone, so in a file with CRLF endings each line after
        ' the first keeps its leading line feed.
        Dim lines() As String = s.Split(Chr(13))

        For i As Integer = 0 To lines.Length - 1
            Dim chunks() As String = lines(i).Split(Chr(32))

            For j As Integer = 0 To chunks.Length - 1
                Dim s2 As String = chunks(j)

                Dim bm As String = ""

                ' Blank chunks and words, such as a header, are skipped.
                If Not IsNumeric(s2) Then Continue For

                ' CInt rounds a fractional value such as "2.5" to an Integer before the binary
                ' conversion; a negative number gives its 32-digit two's-complement form.
                bm = Convert.ToString(CInt(s2), 2)

                ' Values under 4 bits are padded to 4, and values of 8 to 15 bits to 16; 4 to 7
                ' bits and 16 or more are left unchanged. For example, 5 becomes "0101", 100 stays
                ' "1100100", and 200 becomes "0000000011001000".
                Select Case bm.Length
                    Case Is < 4
                        bm = bm.PadLeft(4, "0")
                    Case Is >= 8
                        If bm.Length < 16 Then bm = bm.PadLeft(16, "0")
                End Select

                outStr.Add(bm)
            Next
        Next

        ' WRITE CONVERTED BITMASKS INTO ANOTHER FILE
        If sfd1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim sFileName As String = sfd1.FileName

            Dim sW As New System.IO.StreamWriter(sFileName)
            For Each i As String In outStr
                sW.WriteLine(i)
            Next

            sW.Flush()
            sW.Close()

            MsgBox("Completed!", MsgBoxStyle.OkOnly, "Success...")

        End If

    End Sub

    ' ------------------ FOLLOWING ALLOWS DATA TO BE INPUTTED VIA FORM 1
    'receives read in data from form 1
    Public Sub InputFromMasterComPort(ByVal newReadBuffer As String, ByVal rawData As Byte())
        ' Sets form controls directly, so callers must be on this form's UI thread. The displayed
        ' string and the raw bytes are handled separately, and only the bytes are tallied and
        ' logged.
        txtRandomNumber.Text = newReadBuffer
        ' The raw bytes are converted using this form's text or byte mode, not the caller's.
        readBuffer = BufferToString(rawData)
        Me.DoUpdate(Nothing, Nothing)
    End Sub

    Private Sub BtnSaveResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveResults.Click
        Dim outFilename As String = "" ' Filename that user selected
        Dim writeAttempt As Boolean = False ' Did we try to write the data
        Dim errMessage As String = ""

        With sfd1
            .CheckPathExists = True
            .OverwritePrompt = True
            .Filter = "Excel (*.csv)|*.csv|All Files (*.*)|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                outFilename = .FileName
                Try
                    Using writer As New System.IO.StreamWriter(outFilename)
                        ' All 128 rows are written whatever tally range is selected; row i holds
                        ' d(i - 1), the count for byte value i.
                        writer.WriteLine("number,count")
                        For i As Integer = 1 To 128
                            writer.WriteLine(i.ToString() + "," + d(i - 1).ToString())
                        Next
                    End Using
                    ' This is reached only when every row was written and flushed, so the message
                    ' below tells success from failure.
                    writeAttempt = True
                Catch ex As Exception
                    errMessage = ex.Message
                End Try
                If writeAttempt = True Then
                    MsgBox("Results written to following file: " & vbNewLine & vbNewLine & outFilename, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Success")
                Else
                    ' An error occurred
                    MsgBox("Error while writing to following file:" & vbNewLine & vbNewLine & "Filename: " & outFilename & vbNewLine & vbNewLine & "Error Message: " & errMessage, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                End If
            End If
        End With
    End Sub


    Private Sub BtnSaveInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveInput.Click
        Dim outFilename As String = "" ' Filename that user selected
        Dim writeAttempt As Boolean = False ' Did we try to write the data
        Dim errMessage As String = ""
        With sfd1
            .CheckPathExists = True
            .OverwritePrompt = True
            .Filter = "Excel (*.csv)|*.csv|All Files (*.*)|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                outFilename = .FileName
                Try
                    Using writer As New System.IO.StreamWriter(outFilename)
                        Dim tmpResultString As New System.Text.StringBuilder
                        ' Lines appended with Environment.NewLine end in CR LF; splitting on LF
                        ' leaves the CR, and Trim below removes it.
                        Dim inputLines() As String = txtInput.Text.Split(vbLf)
                        For lineIdx As Long = 0 To inputLines.GetUpperBound(0)
                            Dim lineStr As String = inputLines(lineIdx).Trim()
                            If lineStr = "" Then Continue For
                            tmpResultString.Clear()
                            ' Each space-separated value becomes one CSV field, for example "12 7
                            ' " becomes "12,7"; in text mode the words of each line are split the
                            ' same way.
                            Dim numbers() As String = lineStr.Split(" ")
                            For numIdx As Long = 0 To numbers.GetUpperBound(0)
                                Dim number As String = Trim(numbers(numIdx))
                                If number = "" Then Continue For
                                If tmpResultString.Length > 0 Then tmpResultString.Append(",")
                                tmpResultString.Append(number)
                            Next

                            ' Lines that contain only spaces produce no row.
                            If tmpResultString.Length > 0 Then
                                writer.WriteLine(tmpResultString.ToString())
                            End If
                        Next
                    End Using
                    ' Set only after the Using block has written and closed the file, so the
                    ' message below tells success from failure.
                    writeAttempt = True
                Catch ex As Exception
                    errMessage = ex.Message
                End Try
                If writeAttempt = True Then
                    MsgBox("Raw Input Data written to following file: " & vbNewLine & vbNewLine & outFilename, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Success")
                Else
                    ' An error occurred
                    MsgBox("Error while writing to following file:" & vbNewLine & vbNewLine & "Filename: " & outFilename & vbNewLine & vbNewLine & "Error Message: " & errMessage, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                End If
            End If
        End With
    End Sub
End Class
