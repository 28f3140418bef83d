' Draws a trace on a bitmap shown in pb1: each number read from the serial port, one per byte,
' adds one pixel column and moves the pen one pixel down or up, depending on whether the number is
' in the lower or upper half of the chosen range. SerialPort1_DataReceived turns each byte into
' decimal text and queues DoUpdate on the UI thread, and InputFromMasterComPort feeds the same
' path from outside. btnConnect opens the port and enables btnStart, which creates or reuses bmp
' and locks the form size so the bitmap and picture box stay matched. At the right edge drawing
' stops, or in multiple mode it restarts from the left in the next colour of colorList, for up to
' eight passes, and btnClear discards bmp and restores the size limits.
Imports System.IO.Ports

Public Class ESPGame5

    '=======================================DECLARATIONS=======================================
    Dim readBuffer As String = String.Empty
    ''' <summary>
    ''' Count of bytes taken in the current DataReceived call, used to size the read array.
    ''' </summary>
    Dim Bytenumber As Integer
    Dim ByteToRead As Integer
    Dim byteEnd(2) As Char
    Dim ComOpen As Boolean
    ' X and Y position of image
    Dim posX As Integer
    Dim posY As Integer
    ' Image canvas
    Dim minSize As Size
    ''' <summary>
    ''' Together with minSize, holds the form's size limits from before Start locked them, so
    ''' btnClear can put them back.
    ''' </summary>
    Dim maxSize As Size
    ''' <summary>
    ''' Highest number DoUpdate accepts, set by rb_CheckedChanged to the top of the bracket the
    ''' checked button uses in InputToDirection.
    ''' </summary>
    Dim range As Integer
    Dim bmp As Bitmap
    ''' <summary>
    ''' Canvas size in pixels, copied from pb1.
    ''' </summary>
    Dim sizeX As Integer
    Dim sizeY As Integer
    ''' <summary>
    ''' True between Start and Stop; DataReceived and DoUpdate ignore input otherwise.
    ''' </summary>
    Dim started As Boolean = False
    Dim working As Boolean = False
    ''' <summary>
    ''' Set only inside btnClear while bmp is released; DoUpdate draws nothing while it is True.
    ''' </summary>
    Dim disposing_ As Boolean = False
    ' Line things
    Dim lineColor As Color = color.Black
    ' Clear checker
    Dim clean As Boolean = True
    'Multiple runs
    Dim multiple As Boolean = False
    ''' <summary>
    ''' Pen colours for multiple mode, indexed by stage; index 0 is never used because stage starts
    ''' at 1. The list is filled only when frmMain_Load finds a port.
    ''' </summary>
    Public colorList As New List(Of Color)
    ''' <summary>
    ''' Pass number in multiple mode, from 1 to 8; for example the third pass draws with
    ''' colorList(3), Red.
    ''' </summary>
    Dim stage As Integer = 1
    Dim myPort As Array
    '==========================================================================================


    '===================================SUBROUTINE BELOW-----------------------------------------
    '====================================================WINDOW AND PICTURE CONTROL
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If (SerialPort.GetPortNames().Count <> 0) Then
            myPort = SerialPort.GetPortNames()
            ' Add all port names to the combo box:
            cmbBaud.Items.Add(9600)
            cmbBaud.Items.Add(19200)
            cmbBaud.Items.Add(38400)
            cmbBaud.Items.Add(57600)
            cmbBaud.Items.Add(115200)


            For i As Integer = 0 To UBound(myPort)
                cmbPort.Items.Add(myPort(i))
            Next

            ' Defaults to the first port found and 9600 baud.
            cmbPort.Text = cmbPort.Items.Item(0)
            cmbBaud.Text = cmbBaud.Items.Item(0)

            btnDisconnect.Enabled = False

            ' sizeY is still 0 here; the real middle row is set by DrawLine on the first Start,
            ' since clean starts True.
            posY = Math.Floor(sizeY / 2)

            colorList.Add(Color.Empty)
            colorList.Add(Color.Black)
            colorList.Add(Color.Gray)
            colorList.Add(Color.Red)
            colorList.Add(Color.PaleVioletRed)
            colorList.Add(Color.Green)
            colorList.Add(Color.LightGreen)
            colorList.Add(Color.Blue)
            colorList.Add(Color.LightBlue)
        Else
            MsgBox("A serial port was not found!", MsgBoxStyle.Critical, "Error...")
        End If
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ComOpen Then
            'stop listening!
            If (btnStart.Text = "Stop") Then btnStart.PerformClick()
            'dump the buffer
            SerialPort1.DiscardInBuffer()
            'Close
            SerialPort1.Close()
            ' The form may be shown again, so it is left disconnected.
            ComOpen = False
            btnConnect.Enabled = True
            btnDisconnect.Enabled = False
        End If

        ' A user close only hides the form and cancels, so this instance survives and can be shown
        ' again; other close reasons let it close.
        If (e.CloseReason = CloseReason.UserClosing) Then
            Me.Hide()
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Handles the single number in readBuffer: draws one pixel, advances a column, then moves the
    ''' pen row for the next sample.
    ''' </summary>
    Sub DoUpdate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Update size for drawing
        If pb1.Width > 0 Then
            sizeX = pb1.Width
            sizeY = pb1.Height
        End If

        ' IsNumeric guards the implicit string-to-number conversions below, and sizeX > 0 means
        ' pb1 has been measured.
        If started And IsNumeric(readBuffer) And sizeX > 0 Then
            ' Values of 0 or above range are skipped entirely; with rb4 checked, a 5 draws nothing
            ' and moves nothing.
            If (readBuffer >= 1 And readBuffer <= range) And (disposing_ = False) Then
                working = True



                ' Columns 0 to sizeX-2 are drawn; with pb1 400 wide that is 0 to 398, and the
                ' sample arriving at column 399 ends the pass instead.
                If posX < sizeX - 1 Then
                    If multiple = False Then
                        ' Draw a pixel
                        bmp.SetPixel(posX, posY, lineColor)
                    Else
                        bmp.SetPixel(posX, posY, colorList(stage))
                    End If


                    posX += 1
                ElseIf multiple = True And stage < 8 Then
                    ' The bitmap is not cleared between passes, so later passes overlay earlier
                    ' ones in new colours.
                    posX = 0
                    posY = Math.Floor(sizeY / 2)
                    stage += 1
                Else
                    ' Uses the button's Stop branch; options and the checkbox are re-enabled here
                    ' because that branch leaves them off. posX stays at the last column, so Start
                    ' refuses until Clear.
                    btnStart.PerformClick()
                    btnOptions.Enabled = True
                    chkMultiple.Enabled = True
                End If

                ' Select the next-next pixel
                Select Case CStr(InputToDirection(readBuffer))
                    ' Applied after the pixel, including on a sample that ended a pass. Rows grow
                    ' downward, so DOWN moves toward the bottom; both moves are kept within 0 to
                    ' sizeY-1.
                    Case "DOWN"
                        If posY < sizeY - 1 Then posY += 1
                    Case "UP"
                        If posY > 0 Then posY -= 1
                End Select

            End If

            ' Re draw canvas
            pb1.Image = bmp
        End If
    End Sub

    ''' <summary>
    ''' Lower half of the checked range gives DOWN, upper half UP, and anything else or no checked
    ''' button NA; with rb16, 12 gives UP. The result is untyped, hence CStr in DoUpdate.
    ''' </summary>
    Function InputToDirection(ByVal input As Integer)
        If rb2.Checked Then
            If input = 1 Then
                Return "DOWN"
            ElseIf input = 2 Then
                Return "UP"
            Else
                Return "NA"
            End If

        ElseIf rb4.Checked Then
            If input = 1 Or input = 2 Then
                Return "DOWN"
            ElseIf input = 3 Or input = 4 Then
                Return "UP"
            Else
                Return "NA"
            End If

        ElseIf rb16.Checked Then
            If input > 0 And input < 9 Then
                Return "DOWN"
            ElseIf input > 8 And input < 17 Then
                Return "UP"
            Else
                Return "NA"
            End If

        ElseIf rb128.Checked Then
            If input > 0 And input < 65 Then
                Return "DOWN"
            ElseIf input > 64 And input < 129 Then
                Return "UP"
            Else
                Return "NA"
            End If

        ElseIf rb256.Checked Then
            ' A byte from the port is at most 255, so on that path UP covers 129 to 255.
            If input > 0 And input < 129 Then
                Return "DOWN"
            ElseIf input > 128 And input < 257 Then
                Return "UP"
            Else
                Return "NA"
            End If
        Else
            Return "NA"
        End If
    End Function

    '====================================================COM PORT CONTROL
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        ' 8 data bits, no parity and one stop bit; the baud rate is converted from the combo box
        ' text.
        SerialPort1.PortName = cmbPort.Text
        SerialPort1.BaudRate = cmbBaud.Text
        SerialPort1.Parity = Parity.None
        SerialPort1.StopBits = StopBits.One
        SerialPort1.DataBits = 8
        ' On failure the message is shown and the handler returns with ComOpen and the buttons
        ' unchanged.
        Try
            SerialPort1.Open()
        Catch ex As Exception
            MsgBox(String.Format("Unable to open Serial COM Port: {0}", SerialPort1.PortName), MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End Try
        btnConnect.Enabled = False
        btnDisconnect.Enabled = True
        ComOpen = True
        btnStart.Enabled = True
    End Sub

    ''' <summary>
    ''' Closes first, then stops any running drawing, and keeps Start disabled until a new
    ''' connection.
    ''' </summary>
    Private Sub btnDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisconnect.Click
        'Disconnect execution
        SerialPort1.Close()
        btnConnect.Enabled = True
        btnDisconnect.Enabled = False
        ComOpen = False

        'stop listening!
        If (btnStart.Text = "Stop") Then btnStart.PerformClick()
        btnStart.Enabled = False

    End Sub

    ''' <summary>
    ''' This event runs on a worker thread, so DoUpdate is queued onto the UI thread. Each byte is
    ''' one number, and it is handed on with DoUpdate, so a later read cannot overwrite it first.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' A nonzero byte count counts as True.
        If SerialPort1.BytesToRead Then
            Bytenumber = SerialPort1.BytesToRead
            Dim com1 As Byte()
            ReDim com1(Bytenumber - 1)
            SerialPort1.Read(com1, 0, Bytenumber)
            For Each b As Byte In com1
                ' A byte of value 12 becomes "12", which DoUpdate later compares as a number.
                Dim number As String = BufferToString({b})

                If started Then
                    If Me.InvokeRequired Then
                        Me.BeginInvoke(Sub()
                                           readBuffer = number
                                           DoUpdate(Nothing, Nothing)
                                       End Sub)
                    Else
                        readBuffer = number
                        DoUpdate(Nothing, e)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Joins the decimal text of each byte with no separator, so {1, 2} and {12} both give "12";
    ''' DataReceived passes one byte at a time.
    ''' </summary>
    Private Function BufferToString(ByVal bytes As Byte()) As String
        '______________________This function converts the buffer contents in a readable string
        Dim result As String = ""
        For Each b As Byte In bytes
            result = result & b.ToString
        Next
        Return result
    End Function

    ''' <summary>
    ''' The new name is applied only while the port is closed; otherwise the port keeps its current
    ''' name.
    ''' </summary>
    Private Sub cmbPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPort.SelectedIndexChanged
        If SerialPort1.IsOpen = False Then
            SerialPort1.PortName = cmbPort.Text
        Else
            MsgBox("Valid only if port is Closed", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub cmbBaud_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBaud.SelectedIndexChanged
        If SerialPort1.IsOpen = False Then
            SerialPort1.BaudRate = cmbBaud.Text
        Else
            MsgBox("Valid only if port is Closed", MsgBoxStyle.Critical)
        End If
    End Sub

    '================================Line setup controls====================================
    Private Sub btnColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnColor.Click
        If cdialog1.ShowDialog = Windows.Forms.DialogResult.OK Then lineColor = cdialog1.Color
    End Sub

    Private Sub btnPrntScr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrntScr.Click
        ' Nothing to save before the first Start or after a Clear.
        If (bmp Is Nothing) Then Return
        If (sfd1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' Any extension containing "bmp" saves as BMP; every other name, whatever its
            ' extension, saves as JPEG.
            If (IO.Path.GetExtension(sfd1.FileName).ToLower.Contains("bmp")) Then bmp.Save(sfd1.FileName, Imaging.ImageFormat.Bmp) Else bmp.Save(sfd1.FileName, Imaging.ImageFormat.Jpeg)
        End If
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        If btnStart.Text = "Start" Then ' If in Start mode
            ' Refuses when the last run stopped at the right edge, the same column DoUpdate leaves
            ' posX on.
            If posX = pb1.Width - 1 Then
                MsgBox("The end of the drawing area has been reached. To start drawing, please clear the screen first.", MsgBoxStyle.Exclamation, "Clear screen...")
            Else
                multiple = chkMultiple.Checked

                ' The current limits are saved so Clear can restore them, unless a kept bmp shows
                ' they are still locked from the last Start. The form is then locked to its
                ' present size, which keeps the anchored pb1 the same size as bmp while drawing.
                If bmp Is Nothing Then
                    minSize = Me.MinimumSize
                    maxSize = Me.MaximumSize
                End If

                Me.MinimumSize = Me.Size
                Me.MaximumSize = Me.Size

                ' Change stopper
                btnStart.Text = "Stop"

                ' Initialise bitmap if it has not been initialised yet
                sizeX = pb1.Width
                sizeY = pb1.Height

                ' A bitmap kept from a stopped run is reused, so drawing resumes where it left
                ' off.
                If bmp Is Nothing Then bmp = New Bitmap(pb1.Width, pb1.Height)

                Using gr As Graphics = Graphics.FromImage(bmp)
                    ' clean is True only before the first Start and after Clear, so a resumed run
                    ' keeps its trace.
                    If clean Then DrawLine(gr)
                End Using
                pb1.Image = bmp

                started = True
                clean = False

                ' Disabled while drawing; the Stop branch re-enables Clear and Save, and DoUpdate
                ' re-enables the rest when a run ends by itself.
                btnPrntScr.Enabled = False
                btnOptions.Enabled = False
                chkMultiple.Enabled = False
                btnClear.Enabled = False
            End If
        Else 'If in Stop mode
            btnClear.Enabled = True
            btnPrntScr.Enabled = True
            btnStart.Text = "Start"
            started = False
        End If

    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Works only while stopped.
        If started = False Then
            ' Free bmp and reset posX
            disposing_ = True
            stage = 1
            ' bmp is Nothing if Clear comes before any Start. That exception is caught, and the
            ' reset below still runs; the size limits, which only a Start has locked, stay.
            Try
                bmp.Dispose()
                ' Restore original size. The maximum goes first, as Mono lowers the minimum with it.
                Me.MaximumSize = maxSize
                Me.MinimumSize = minSize
                bmp = Nothing
                pb1.Image = Nothing
            Catch ex As Exception

            End Try
            btnPrntScr.Enabled = False
            btnOptions.Enabled = True
            chkMultiple.Enabled = True

            posX = 0
            ' Recentres the pen using the last measured sizeY.
            posY = Math.Floor(sizeY / 2)
            disposing_ = False
            clean = True
        End If
    End Sub

    '=================================Supporting Subroutines==================================

    Private Sub rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles rb128.CheckedChanged, rb2.CheckedChanged, rb256.CheckedChanged, rb4.CheckedChanged

        ' These values must equal the top of each bracket in InputToDirection, or accepted numbers
        ' would fall outside it.
        If rb2.Checked Then
            range = 2
        ElseIf rb4.Checked Then
            range = 4
        ElseIf rb16.Checked Then
            range = 16
        ElseIf rb128.Checked Then
            range = 128
        ElseIf rb256.Checked Then
            range = 256
        End If

    End Sub

    ''' <summary>
    ''' Paints the canvas white and draws a black axis on the middle row; with a height of 301, posY
    ''' becomes 150. It uses sizeX and sizeY, so btnStart sets them first.
    ''' </summary>
    Private Sub DrawLine(ByVal gr As Graphics)
        gr.FillRectangle(System.Drawing.Brushes.White, New Rectangle(New Point(0, 0), pb1.Size))
        posY = Math.Floor(sizeY / 2)
        gr.DrawLine(Pens.Black, New Point(0, posY), New Point(sizeX, posY))
    End Sub

    Private Sub chkMultiple_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMultiple.CheckedChanged
        ' The next multiple run starts again from colorList(1), Black.
        stage = 1
    End Sub

    Private Sub BtnOptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOptions.Click
        ' Only ever show one instance of this form
        If Not Application.OpenForms.OfType(Of frmOptions).Any Then
            frmOptions.Show()
            ' Do not call ShowDialog
            ' As this will force the user to close the options form first.
            ' Before returning to main form to test.
        End If
    End Sub

    ''' <summary>
    ''' Lets another caller supply a value; it writes txtNumber directly, so it must be called on
    ''' the UI thread. DoUpdate still draws only while started.
    ''' </summary>
    Public Sub InputFromMasterComPort(ByVal newReadBuffer As String)
        readBuffer = newReadBuffer
        txtNumber.Text = readBuffer
        DoUpdate(Nothing, Nothing)
    End Sub

End Class
