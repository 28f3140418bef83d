' Builds an I-Ching hexagram from six numbers that arrive on a serial port or are passed in
' through InputFromMasterComPort. Each byte read from SerialPort1 becomes decimal text and is
' handed to DoUpdate on the form's thread. DoUpdate keeps only values inside the range chosen in
' cmbNumberRange. For each kept value it draws a yin or yang line, by comparing the value with the
' range's midpoint, and appends a 0 or 1 to hexCode. The next accepted value after the sixth ends
' the cast: getHexNumber turns the six bits into a hexagram number, the labels and interpretation
' form are filled in, and the Start button becomes Reset. The button's text, together with
' started, done and stepNum, is the state machine, and Start is enabled only after a successful
' connect.
Imports System.Drawing
Imports System.IO.Ports

Public Class IChing
    ''' <summary>
    ''' True from a successful Open in btnConnect_Click until a disconnect or form close;
    ''' FormClosing uses it to decide whether the port must be closed.
    ''' </summary>
    Dim comOpen As Boolean
    ''' <summary>
    ''' Counts accepted values from 0 to 6 and picks the picture box for the next value; once it is
    ''' 6, the next accepted value completes the hexagram.
    ''' </summary>
    Dim stepNum As Integer = 0
    ''' <summary>
    ''' True only while the Start button reads Stop; DoUpdate ignores input otherwise.
    ''' </summary>
    Dim started = False
    Private yin As Bitmap
    Private yang As Bitmap
    ''' <summary>
    ''' Holds one character per drawn line in arrival order: "0" below the midpoint, "1" otherwise.
    ''' </summary>
    Private hexCode As String
    ''' <summary>
    ''' Set when a hexagram completes so that DoUpdate ignores later values; every btnStart click
    ''' clears it.
    ''' </summary>
    Dim done As Boolean = False
    ''' <summary>
    ''' Latest value as text, written by the serial path or by InputFromMasterComPort just before
    ''' each DoUpdate call.
    ''' </summary>
    Dim readBuffer As String = String.Empty
    Dim Bytenumber As Integer
    Dim ByteToRead As Integer
    Dim byteEnd(2) As Char
    ''' <summary>
    ''' Records that a hexagram finished while this form was hidden, so that
    ''' DoesInterpretationNeedToBeVisible can show the interpretation afterwards.
    ''' </summary>
    Dim makeInterpretationVisibleLater As Boolean = False
    ''' <summary>
    ''' Last accepted range selection, kept so that a declined change can be reverted to it.
    ''' </summary>
    Dim currentNumberRangeSelectionIndex As Integer = 0
    Dim myPort As Array

    '---------- Bind to Form Events ----------
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '---------- Populate Port ComboBox ----------
        ' Get available com ports in system   
        myPort = SerialPort.GetPortNames()

        ' Populate Baudrate combobox
        cmbBaud.Items.Add(9600)
        cmbBaud.Items.Add(19200)
        cmbBaud.Items.Add(38400)
        cmbBaud.Items.Add(57600)
        cmbBaud.Items.Add(115200)

        ' Add each port number to the combobox
        For i As Integer = 0 To UBound(myPort, 1)
            cmbPort.Items.Add(myPort(i))
        Next

        ' Select the first object
        If cmbPort.Items.Count > 0 Then
            cmbPort.Text = cmbPort.Items(0)
        End If
        ' Selecting 9600 raises cmbBaud_SelectedIndexChanged, which copies it to SerialPort1 while
        ' the port is still closed.
        cmbBaud.Text = cmbBaud.Items(0)

        'Disable the disconnect button
        btnDisconnect.Enabled = False

        ' The two bitmaps are created once, and returnImage hands the same objects to every
        ' picture box.
        yin = New Bitmap(My.Resources.yin)
        yang = New Bitmap(My.Resources.yang)

        ' Default to a Binary Number Range selection
        With cmbNumberRange.Items
            .Add("1 - 2")
            .Add("1 - 4")
            .Add("1 - 16")
            .Add("1 - 128")
            .Add("1 - 256")
        End With
        ' This raises cmbNumberRange_SelectedIndexChanged during load; no line is drawn yet, so
        ' the handler only records index 0.
        cmbNumberRange.SelectedIndex = 0

        ' Store the initial selected index
        currentNumberRangeSelectionIndex = cmbNumberRange.SelectedIndex


    End Sub
    ''' <summary>
    ''' Releases the port on every close, then for a user close hides the form instead of letting it
    ''' be destroyed.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If comOpen = True Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.Close()
            ' The form may be shown again, so it is left disconnected.
            comOpen = False
            btnConnect.Enabled = True
            btnDisconnect.Enabled = False
        End If


        ' Only user closes are cancelled; other close reasons let the form close normally.
        If e.CloseReason = Windows.Forms.CloseReason.UserClosing Then
            Me.Hide()
            e.Cancel = True
            If frmInterpretation.Visible = True Then
                frmInterpretation.Visible = False
            End If
        End If
    End Sub

    '---------- Misc Functions ----------

    Public Function returnImage(ByVal value As Integer) As Bitmap
        ' Values below the midpoint give yang and values above give yin. For 1 - 2 the midpoint is
        ' 1.5, so 1 gives yang and 2 gives yin. Every offered range has an even maximum, so an
        ' integer never equals the midpoint.
        Dim result As Bitmap

        If value < GetMeanOfCurrentNumberRange() Then
            result = yang
        ElseIf value > GetMeanOfCurrentNumberRange() Then
            result = yin
        Else
            result = Nothing
        End If

        Return result
    End Function
    ''' <summary>
    ''' Matches the last six characters against the 64 patterns; a string that matches none returns
    ''' 0.
    ''' </summary>
    Public Function getHexNumber(ByVal hexCode_ As String) As Integer
        ' Short strings are left-padded so that Right always has six characters to take; for
        ' example "101" becomes "00000000101", then "000101", which maps to 5.
        If Len(hexCode_) < 6 Then hexCode_ = StrDup(8, "0") + hexCode_
        Dim result As Integer = 0

        Dim revHexCode As String = Microsoft.VisualBasic.Strings.Right(hexCode_, 6)

        Select Case revHexCode
            ' The first character is the first line received; for example six readings of 1 in the
            ' range 1 - 2 give "000000", which is hexagram 1.
            Case "000000"
                result = 1
            Case "111111"
                result = 2
            Case "011101"
                result = 3
            Case "101110"
                result = 4
            Case "000101"
                result = 5
            Case "101000"
                result = 6
            Case "101111"
                result = 7
            Case "111101"
                result = 8
            Case "000100"
                result = 9
            Case "001000"
                result = 10
            Case "000111"
                result = 11
            Case "111000"
                result = 12
            Case "010000"
                result = 13
            Case "000010"
                result = 14
            Case "110111"
                result = 15
            Case "111011"
                result = 16
            Case "011001"
                result = 17
            Case "100110"
                result = 18
            Case "001111"
                result = 19
            Case "111100"
                result = 20
            Case "011010"
                result = 21
            Case "010110"
                result = 22
            Case "111110"
                result = 23
            Case "011111"
                result = 24
            Case "011000"
                result = 25
            Case "000110"
                result = 26
            Case "011110"
                result = 27
            Case "100001"
                result = 28
            Case "101101"
                result = 29
            Case "010010"
                result = 30
            Case "110001"
                result = 31
            Case "100011"
                result = 32
            Case "110000"
                result = 33
            Case "000011"
                result = 34
            Case "111010"
                result = 35
            Case "010111"
                result = 36
            Case "010100"
                result = 37
            Case "001010"
                result = 38
            Case "110101"
                result = 39
            Case "101011"
                result = 40
            Case "001110"
                result = 41
            Case "011100"
                result = 42
            Case "000001"
                result = 43
            Case "100000"
                result = 44
            Case "111001"
                result = 45
            Case "100111"
                result = 46
            Case "101001"
                result = 47
            Case "100101"
                result = 48
            Case "010001"
                result = 49
            Case "100010"
                result = 50
            Case "011011"
                result = 51
            Case "110110"
                result = 52
            Case "110100"
                result = 53
            Case "001011"
                result = 54
            Case "010011"
                result = 55
            Case "110010"
                result = 56
            Case "100100"
                result = 57
            Case "001001"
                result = 58
            Case "101100"
                result = 59
            Case "001101"
                result = 60
            Case "001100"
                result = 61
            Case "110011"
                result = 62
            Case "010101"
                result = 63
            Case "101010"
                result = 64
            Case Else
                result = 0
        End Select

        Return result
    End Function

    ''' <summary>
    ''' Called once per incoming value. Values outside the selected range are dropped without
    ''' advancing stepNum. The first six accepted values each draw a line, and the seventh draws
    ''' nothing but finishes the cast.
    ''' </summary>
    Public Sub DoUpdate(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim currentNumberRangeValues As Tuple(Of Integer, Integer) = GetCurrentNumberRangeValues()
        Dim minPossibleNumber As Integer = currentNumberRangeValues.Item1
        Dim maxPossibleNumber As Integer = currentNumberRangeValues.Item2

        ' IsNumeric guards the comparisons below, which convert readBuffer from text to a number
        ' implicitly.
        If (IsNumeric(readBuffer) And started And Not done) Then
            If readBuffer >= minPossibleNumber And readBuffer <= maxPossibleNumber Then
                If stepNum < 6 Then
                    stepNum += 1
                    Select Case stepNum
                        Case 1
                            pb1.BackgroundImage = returnImage(readBuffer)
                        Case 2
                            pb2.BackgroundImage = returnImage(readBuffer)
                        Case 3
                            pb3.BackgroundImage = returnImage(readBuffer)
                        Case 4
                            pb4.BackgroundImage = returnImage(readBuffer)
                        Case 5
                            pb5.BackgroundImage = returnImage(readBuffer)
                        Case 6
                            pb6.BackgroundImage = returnImage(readBuffer)
                    End Select

                    ' Uses the same midpoint as returnImage, so for integer input "0" pairs with a
                    ' yang picture and "1" with a yin picture.
                    hexCode &= IIf(readBuffer < GetMeanOfCurrentNumberRange(), "0", "1")
                Else
                    done = True
                    ' The "00" prefix makes an eight-character code, so getHexNumber skips its
                    ' padding and its Right call drops the prefix again.
                    hexCode = "00" + hexCode
                    lblHexNum.Text = "Hexagram Number: " & getHexNumber(hexCode)
                    lblBasic.Text = "Basic Meaning: " + interpretations.getBasicMeaning(getHexNumber(hexCode))

                    ' If the I-Ching form is visible, send the interpretation form to the
                    ' front. Otherwise, note that it should be made visible when the I-Ching
                    ' form is made visible later.
                    frmInterpretation.Visible = Visible
                    If Visible Then
                        frmInterpretation.BringToFront()
                    End If
                    makeInterpretationVisibleLater = Not Visible


                    frmInterpretation.setText("Hexagram interpretation: " + ControlChars.NewLine + ControlChars.NewLine + interpretations.returnInterpretation(getHexNumber(hexCode)))

                    ' Stop the I-Ching procedure
                    btnStart.PerformClick()
                    ' Setting the text after the simulated click matters: the Stop branch leaves
                    ' "Start", and "Reset" sends the next user click into the ResetIChing branch.
                    btnStart.Text = "Reset"
                End If
            End If

        End If
    End Sub


    '---------- Serial Functions ----------

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click


        ' Initialise Serial Port
        SerialPort1.PortName = cmbPort.Text
        ' The combo text is converted implicitly to the integer BaudRate.
        SerialPort1.BaudRate = cmbBaud.Text
        SerialPort1.Parity = Parity.None
        SerialPort1.StopBits = StopBits.One
        SerialPort1.DataBits = 8

        ' Open Serial Port for communications
        Try
            ' If Open fails, the buttons and comOpen stay unchanged, so another port can be chosen
            ' and tried.
            SerialPort1.Open()
        Catch ex As Exception
            MsgBox(String.Format("Unable to open Serial COM Port: {0}", SerialPort1.PortName), MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End Try
        btnConnect.Enabled = False
        btnDisconnect.Enabled = True
        comOpen = True
        btnStart.Enabled = True

    End Sub
    Private Sub btnDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisconnect.Click
        ' Disconnects serial port 	
        SerialPort1.Close()
        btnConnect.Enabled = True
        btnDisconnect.Enabled = False
        comOpen = False
        ' A running cast is stopped through the button's own handler so that the text, the started
        ' flag and the range combo stay consistent.
        If btnStart.Text = "Stop" Then btnStart.PerformClick()
        btnStart.Enabled = False
        ' Stores the text "0", which lies below every range's minimum of 1, so DoUpdate would drop
        ' it.
        readBuffer = 0
    End Sub
    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        '--- THIS FUNCTION ASSUMES THAT CHARACTERS ARE SENT AS ASCII VALUES ---
        If SerialPort1.BytesToRead Then
            Bytenumber = SerialPort1.BytesToRead  ' the number of bytes received in port buffer
            Dim bytes(Bytenumber - 1) As Byte    'created array (of size that equals number of bytes received)
            SerialPort1.Read(bytes, 0, Bytenumber)  ' put bytes in bytes array
            For Each b As Byte In bytes
                ' The byte's numeric value becomes decimal text: a byte of value 3 gives "3",
                ' while the character '3' (byte 51) gives "51".
                Dim number As String = BufferToString({b})  ' convert each byte, one number, to string
                ' DataReceived runs off the UI thread. BeginInvoke runs DoUpdate on the form's
                ' thread with this number and does not wait, so a Close there cannot deadlock.
                Me.BeginInvoke(Sub()
                                   ' number is declared inside the loop, so each queued call sees
                                   ' its own byte rather than the last one read.
                                   readBuffer = number
                                   DoUpdate(Nothing, Nothing)
                               End Sub) ' call Update method to update UI
            Next
        End If
    End Sub

    ''' <summary>
    ''' Joins the decimal text of each byte with no separator; for the single-byte arrays used here
    ''' the result is one number from 0 to 255.
    ''' </summary>
    Private Function BufferToString(ByVal bytes() As Byte) As String
        ' Convert "bytes" into string (from ASCII value)
        Dim result As String = ""
        For Each b As Byte In bytes
            result += b.ToString
        Next
        Return result
    End Function
    Private Sub cmbPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPort.SelectedIndexChanged
        ' Ensures that the desired port is selected before the port can be opened
        If SerialPort1.IsOpen = False Then
            SerialPort1.PortName = cmbPort.Text
        Else
            ' The combo still shows the new choice; it reaches SerialPort1 only when
            ' btnConnect_Click copies the text on the next connect.
            MsgBox("Valid only if port is Closed", vbCritical)
        End If
    End Sub
    Private Sub cmbBaud_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBaud.SelectedIndexChanged
        ' Ensures that the desired baud rate is selected before the port can be opened
        If SerialPort1.IsOpen = False Then
            SerialPort1.BaudRate = cmbBaud.Text
        Else
            ' As with the port, the new baud rate is applied by btnConnect_Click at the next
            ' connect.
            MsgBox("Valid only if port is Closed", vbCritical)
        End If
    End Sub

    '---------- Buttons ----------

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' Cleared on every click, including the simulated click DoUpdate makes when a cast
        ' finishes.
        done = False
        ' Start begins accepting values, Stop pauses while keeping the lines drawn so far, and any
        ' other text (Reset) clears the cast.
        If btnStart.Text = "Start" Then
            btnStart.Text = "Stop"
            cmbNumberRange.Enabled = False
            started = True
        ElseIf btnStart.Text = "Stop" Then
            btnStart.Text = "Start"
            cmbNumberRange.Enabled = True
            started = False
        Else
            ResetIChing()
        End If

    End Sub
    ''' <summary>
    ''' Returns the form to its empty state and stops accepting input; it does not touch done.
    ''' </summary>
    Private Sub ResetIChing()
        frmInterpretation.setText("")
        pb1.BackgroundImage = Nothing
        pb2.BackgroundImage = Nothing
        pb3.BackgroundImage = Nothing
        pb4.BackgroundImage = Nothing
        pb5.BackgroundImage = Nothing
        pb6.BackgroundImage = Nothing
        btnStart.Text = "Start"
        started = False
        stepNum = 0
        hexCode = ""
        lblHexNum.Text = "Hexagram Number: -/-"
        lblBasic.Text = "Basic Meaning: -/-"
        cmbNumberRange.Enabled = True
    End Sub
    Private Sub btnViewInterpretation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewInterpretation.Click
        ' Send the interpretation form to the
        ' front.
        frmInterpretation.Visible = True
        frmInterpretation.BringToFront()
    End Sub

    ''' <summary>
    ''' Takes a value as text from a caller instead of SerialPort1, shows it, and feeds DoUpdate, so
    ''' the same started, done and range checks apply.
    ''' </summary>
    Public Sub InputFromMasterComPort(newReadBuffer As String)
        readBuffer = newReadBuffer
        txtRandomNumber.Text = readBuffer
        DoUpdate(Nothing, Nothing)
    End Sub
    Private Sub IChing_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim spacing As Integer = 6
        Dim newHeight As Integer = 0

        ' The span from pb6's top to pb1's bottom holds six boxes and five gaps. With pb6.Top 10,
        ' pb1.Top 200 and pb1.Height 40, this gives (240 - 10 - 30) / 6 ≈ 33.3, stored as 33.
        newHeight = (pb1.Top + pb1.Height - pb6.Top - 5 * spacing) / 6
        pb1.Height = newHeight
        pb2.Height = newHeight
        pb3.Height = newHeight
        pb4.Height = newHeight
        pb5.Height = newHeight
        pb6.Height = newHeight
        ' Boxes are restacked downward from pb6, whose Top never changes; in the example pb5 lands
        ' at 10 + 33 + 6 = 49.
        pb5.Top = pb6.Top + pb6.Height + spacing
        pb4.Top = pb5.Top + pb5.Height + spacing
        pb3.Top = pb4.Top + pb4.Height + spacing
        pb2.Top = pb3.Top + pb3.Height + spacing
        pb1.Top = pb2.Top + pb2.Height + spacing

    End Sub

    ''' <summary>
    ''' Shows the interpretation form once, clearing the flag so that later calls do nothing until
    ''' another cast finishes while hidden.
    ''' </summary>
    Public Sub DoesInterpretationNeedToBeVisible()
        If makeInterpretationVisibleLater Then
            makeInterpretationVisibleLater = False
            frmInterpretation.Visible = True
            frmInterpretation.BringToFront()
        End If
    End Sub

    Private Sub cmbNumberRange_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbNumberRange.SelectedIndexChanged
        ' Static keeps the flag between calls, so the event raised by the revert below is
        ' swallowed instead of asking again.
        Static ignoreChange As Boolean = False

        If ignoreChange Then
            ignoreChange = False
            Return
        End If

        Dim changingWillResetWarningNecessary As Boolean = False

        ' A picture in pb1 means at least one line has been drawn since the last reset.
        If pb1.BackgroundImage IsNot Nothing Then
            changingWillResetWarningNecessary = True
        End If

        If changingWillResetWarningNecessary Then
            ' DefaultButton2 makes No the default answer.
            If MsgBox("Changing Number Range will reset I-Ching." + ControlChars.NewLine + ControlChars.NewLine + "Would you like to change Number Range?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Warning") = vbYes Then

                ResetIChing()
            Else
                ignoreChange = True
                ' This assignment raises the event again, and the flag set above makes that nested
                ' call return at once.
                cmbNumberRange.SelectedIndex = currentNumberRangeSelectionIndex
            End If
        End If

        ' After a revert this stores the old index again, so the saved value matches the displayed
        ' one in every branch.
        currentNumberRangeSelectionIndex = cmbNumberRange.SelectedIndex
    End Sub

    ' Returns the mean of the number range currently selected via cmbNumberRange.
    '
    Private Function GetMeanOfCurrentNumberRange() As Double
        Dim currentNumberRangeValues As Tuple(Of Integer, Integer) = GetCurrentNumberRangeValues()
        Dim minPossibleNumber As Integer = currentNumberRangeValues.Item1
        Dim maxPossibleNumber As Integer = currentNumberRangeValues.Item2

        Return GetMeanOfNumberRange(minPossibleNumber, maxPossibleNumber)
    End Function

    ' Returns the mean of the number range between minNumber and maxNumber.
    '
    Private Function GetMeanOfNumberRange(minNumber As Integer, maxNumber As Integer) As Double
        ' For the offered ranges the mean is 1.5, 2.5, 8.5, 64.5 or 128.5; the / operator yields a
        ' Double, so the .5 is kept.
        Return (minNumber + maxNumber) / 2
    End Function

    ' Returns a Tuple containing the minimum and maximum values in the number
    ' range as currently selected via cmbNumberRange.
    '
    Private Function GetCurrentNumberRangeValues() As Tuple(Of Integer, Integer)
        Dim minPossibleNumber As Integer = 0
        Dim maxPossibleNumber As Integer = 0

        minPossibleNumber = 1

        ' Index order matches the items added in frmMain_Load; the minimum is 1 in every case, and
        ' any other index, such as -1 when nothing is selected, falls back to 1 - 2.
        Select Case cmbNumberRange.SelectedIndex
            Case 0
                maxPossibleNumber = 2
            Case 1
                maxPossibleNumber = 4
            Case 2
                maxPossibleNumber = 16
            Case 3
                maxPossibleNumber = 128
            Case 4
                maxPossibleNumber = 256
            Case Else
                maxPossibleNumber = 2
        End Select

        Return New Tuple(Of Integer, Integer)(minPossibleNumber, maxPossibleNumber)
    End Function


End Class
