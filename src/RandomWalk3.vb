' Draws a random walk on a bitmap from direction codes that arrive as bytes on a serial port or
' through InputFromMasterComPort. Each received value lands in the shared field readBuffer on the
' UI thread, where DoUpdate folds it into the range 1 to 8 while a run is active. The timer tick
' reads readBuffer and moves posX and posY one step in the matching compass direction inside the
' picture box. It then draws a line from the old position to the new one. Connect must succeed
' before Start is enabled, and Start creates the bitmap that ticks, Save and Clear work on.
Imports System.IO.Ports

Public Class RandomWalk3

    ''' <summary>
    ''' Holds the latest received value as text; arithmetic and comparisons elsewhere convert it
    ''' implicitly, and assigning 0 stores "0".
    ''' </summary>
    Dim readBuffer As String = String.Empty
    Dim Bytenumber As Integer
    Dim ByteToRead As Integer
    Dim byteEnd(2) As Char
    Private ComOpen As Boolean

    ''' <summary>
    ''' Current pen position in bitmap pixels; drawn stays False until the first drawing tick moves
    ''' it to the centre.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    Dim drawn As Boolean = False

    ''' <summary>
    ''' Picture box size, refreshed each tick and used as the exclusive upper bound for moves.
    ''' </summary>
    Dim sizeX As Integer
    Dim sizeY As Integer

    ''' <summary>
    ''' Form size limits saved by Start and restored by Clear.
    ''' </summary>
    Dim minSize As Size
    Dim maxSize As Size

    Dim bmp As Bitmap
    Dim working As Boolean = False



    Dim disposing_ As Boolean = False

    ''' <summary>
    ''' Last value of at least 1 seen by DoUpdate, kept before reduction.
    ''' </summary>
    Dim realVal As Integer = 0
    Dim selColor As Color

    Dim myPort As Array

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no port the application exits; otherwise the first port and 9600 baud are
        ' preselected.
        If SerialPort.GetPortNames.Count = 0 Then
            MsgBox("A serial port was not found!", MsgBoxStyle.Critical, "Error...")
            Application.Exit()
        Else
            myPort = IO.Ports.SerialPort.GetPortNames()
            cmbBaud.Items.Add(9600)
            cmbBaud.Items.Add(19200)
            cmbBaud.Items.Add(38400)
            cmbBaud.Items.Add(57600)
            cmbBaud.Items.Add(115200)
            For i = 0 To UBound(myPort)
                cmbPort.Items.Add(myPort(i))
            Next
            cmbPort.Text = cmbPort.Items.Item(0)
            cmbBaud.Text = cmbBaud.Items.Item(0)
            btnDisconnect.Enabled = False
            sizeX = pb1.Width
            sizeY = pb1.Height
            selColor = Color.Black

            cmbPort.Focus()
        End If
 
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If ComOpen Then
            If btnStart.Text = "Stop" Then
                btnStart.PerformClick()
            End If
            SerialPort1.DiscardInBuffer()
            SerialPort1.Close()
            ' The form may be shown again, so it is left disconnected.
            ComOpen = False
            btnConnect.Enabled = True
            btnDisconnect.Enabled = False
        End If
        ' Closing by the user only hides the form, so its bitmap and settings stay; other close
        ' reasons let it close.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Hide()
            e.Cancel = True
        End If
    End Sub

    Sub DoUpdate(ByVal sender As Object, ByVal e As EventArgs)
        ' Values arriving while stopped are stored but not reduced, so a run started later sees,
        ' for example, "13" as it is, and the tick discards it.
        If IsNumeric(readBuffer) AndAlso btnStart.Text = "Stop" Then
            If readBuffer >= 1 Then
                realVal = readBuffer
                If readBuffer > 8 Then
                    ' Subtracting 8 until at most 8 maps any value above 8 into 1 to 8: 13 becomes
                    ' 5, 200 becomes 8 and 9 becomes 1. Zero is left as it is, and the tick draws
                    ' nothing for it.
                    Do While readBuffer > 8
                        readBuffer -= 8

                    Loop
                End If
            End If
        End If
    End Sub

    Private Sub btnConnect_Click(sender As System.Object, e As System.EventArgs) Handles btnConnect.Click
        SerialPort1.PortName = cmbPort.Text
        ' The combo text converts implicitly to the integer baud rate.
        SerialPort1.BaudRate = cmbBaud.Text
        SerialPort1.Parity = Parity.None
        SerialPort1.StopBits = StopBits.One
        SerialPort1.DataBits = 8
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

    Private Sub btnDisconnect_Click(sender As System.Object, e As System.EventArgs) Handles btnDisconnect.Click
        SerialPort1.Close()
        btnConnect.Enabled = True
        btnDisconnect.Enabled = False
        ComOpen = False

        ' The port is closed first; a running walk is then stopped through the Start button's own
        ' handler.
        If btnStart.Text = "Stop" Then
            btnStart.PerformClick()
        End If

        btnStart.Enabled = False

        'Clear readeBuffer
        readBuffer = 0
    End Sub

    ''' <summary>
    ''' Raised on a serial worker thread. BeginInvoke hands each byte, one number, to DoUpdate on the
    ''' UI thread, where it replaces readBuffer and is reduced before a tick can see it. It does
    ''' not wait, so a Close on the UI thread cannot deadlock with this thread.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(sender As Object, e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        If SerialPort1.BytesToRead = 0 Then
            Exit Sub
        End If

        Bytenumber = SerialPort1.BytesToRead
        Dim bytes(Bytenumber - 1) As Byte
        SerialPort1.Read(bytes, 0, Bytenumber)

        ' Each byte is posted on its own and overwrites readBuffer, so when several bytes arrive
        ' between ticks, only the last one reaches the tick.
        For Each b As Byte In bytes
            Dim number As String = BufferToString({b})

            BeginInvoke(Sub()
                            readBuffer = number
                            DoUpdate(Nothing, Nothing)
                        End Sub)
        Next
    End Sub
    ''' <summary>
    ''' Joins the decimal text of each byte: {7} gives "7" and {1, 2} gives "12".
    ''' </summary>
    Private Function BufferToString(ByVal bytes() As Byte) As String
        Dim sReturn As String = ""
        For Each b As Byte In bytes
            sReturn &= b.ToString
        Next
        Return sReturn
    End Function

    Private Sub cmbPort_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbPort.SelectedIndexChanged
        ' Changes apply only while the port is closed; Connect sets both values again anyway.
        If SerialPort1.IsOpen = False Then
            SerialPort1.PortName = cmbPort.Text
        Else
            MsgBox("Valid only if port is Closed", MsgBoxStyle.Critical)
        End If
    End Sub


    Private Sub cmbBaud_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbBaud.SelectedIndexChanged
        If SerialPort1.IsOpen = False Then
            SerialPort1.BaudRate = cmbBaud.Text
        Else
            MsgBox("Valid only if port is Closed", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub btnColor_Click(sender As System.Object, e As System.EventArgs) Handles btnColor.Click
        If cdialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            selColor = cdialog1.Color
        End If
    End Sub

    Private Sub tmrTick_Tick(sender As System.Object, e As System.EventArgs) Handles tmrTick.Tick
        ' Any run-time error in the tick is skipped rather than raised.
        On Error Resume Next
        Dim x1 As Integer = posX
        Dim y1 As Integer = posY

        ' A zero width, as when the form is minimized, keeps the last known size.
        If pb1.Width > 0 Then
            sizeX = pb1.Width
            sizeY = pb1.Height
        End If
        working = True

        ' readBuffer is not cleared after use, so every tick repeats the last direction until a
        ' new value arrives; values outside 1 to 8 are reset to "0".
        If readBuffer >= 1 And readBuffer <= 8 Then
            Select Case Int(readBuffer)
                ' A move is made only if the whole step stays inside the box; otherwise the
                ' position is unchanged this tick. With step 5, posY 3 cannot go up, as 3 - 5 is
                ' -2.
                Case 1
                    ' Up
                    If posY - numStep.Value >= 0 Then
                        posY -= numStep.Value
                    End If
                Case 2
                    ' Up-Right
                    If posY - numStep.Value >= 0 And posX < sizeX - numStep.Value Then
                        posY -= numStep.Value
                        posX += numStep.Value
                    End If
                ' Right needs posX below sizeX minus the step: with width 400 and step 5, posX 394
                ' moves to 399, but 395 stays.
                Case 3
                    ' Right
                    If posX < sizeX - numStep.Value Then
                        posX += numStep.Value
                    End If
                Case 4
                    ' Down-Right
                    If posY < sizeY - numStep.Value And posX < sizeX - numStep.Value Then
                        posY += numStep.Value
                        posX += numStep.Value
                    End If
                Case 5
                    ' Down
                    If posY < sizeY - numStep.Value Then
                        posY += numStep.Value
                    End If
                Case 6
                    ' Down-Left
                    If posY < sizeY - numStep.Value And posX - numStep.Value >= 0 Then
                        posY += numStep.Value
                        posX -= numStep.Value
                    End If
                Case 7
                    ' Left
                    If posX - numStep.Value >= 0 Then
                        posX -= numStep.Value
                    End If
                Case 8
                    ' Up-Left
                    If posY - numStep.Value >= 0 And posX - numStep.Value >= 0 Then
                        posY -= numStep.Value
                        posX -= numStep.Value
                    End If
            End Select
        Else
            readBuffer = 0
        End If

        If readBuffer <> 0 Then
            ' On the first drawing tick, the position computed above is replaced by the centre,
            ' for example (200, 150) for a 400 by 300 box, and a zero-length line marks it.
            If drawn = False Then
                posX = sizeX / 2
                posY = sizeY / 2
                x1 = posX
                y1 = posY
                drawn = True
            End If

            ' A new pen in the chosen colour and thickness is made each tick and disposed after
            ' drawing; the thickness control is locked while running.
            Dim newPen As New Pen(selColor)
            newPen.Width = nudThick.Value
            Using g As Graphics = Graphics.FromImage(bmp)
                g.DrawLine(newPen, x1, y1, posX, posY)
            End Using
            newPen.Dispose()
            ' Reassigning the image makes the box show the updated bitmap.
            pb1.Image = bmp

        End If
        working = False
    End Sub

    Private Sub btnPrntScr_Click(sender As System.Object, e As System.EventArgs) Handles btnPrntScr.Click
        If bmp IsNot Nothing Then
            If sfd1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Any extension containing "bmp" saves as BMP; every other name, .png included,
                ' gets JPEG data.
                If IO.Path.GetExtension(sfd1.FileName).ToLower.Contains("bmp") Then
                    bmp.Save(sfd1.FileName, Imaging.ImageFormat.Bmp)
                Else
                    bmp.Save(sfd1.FileName, Imaging.ImageFormat.Jpeg)
                End If
            End If
        End If
    End Sub

    Private Sub btnStart_Click(sender As System.Object, e As System.EventArgs) Handles btnStart.Click
        If btnStart.Text = "Start" Then
            ' A kept bitmap means the size is still locked from the last Start, so the limits are
            ' saved only when there is none.
            If bmp Is Nothing Then
                minSize = Me.MinimumSize
                maxSize = Me.MaximumSize
            End If
            ' Fixing the form size keeps the picture box the same size as the bitmap during a run.
            Me.MinimumSize = Me.Size
            Me.MaximumSize = Me.Size

            nudThick.Enabled = False

            ' The bitmap is kept across Stop, so Start resumes on the same drawing; Clear,
            ' disabled during a run, discards it.
            If bmp Is Nothing Then
                bmp = New Bitmap(pb1.Width, pb1.Height)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.FillRectangle(Brushes.White, New Rectangle(New Point(0, 0), bmp.Size))
                End Using
            End If

            btnClear.Enabled = False
            btnStart.Text = "Stop"
            tmrTick.Start()
        Else
            btnStart.Text = "Start"
            tmrTick.Stop()

            nudThick.Enabled = True

            btnClear.Enabled = True
        End If
    End Sub

    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
            disposing_ = True
            ' bmp is Nothing if Start never ran; the size limits, which only a Start has locked,
            ' are then left alone.
            Try
                bmp.Dispose()
                ' The maximum goes first, as Mono lowers the minimum with it.
                Me.MaximumSize = maxSize
                Me.MinimumSize = minSize
                bmp = Nothing
                pb1.Image = Nothing
            Catch ex As Exception

            End Try
            
            ' Resetting drawn makes the next run start again from the centre.
            posX = 0
            posY = 0
            drawn = False
            disposing_ = False
    End Sub

    ''' <summary>
    ''' Lets other code feed a value the way the serial handler does; the value is also shown in
    ''' txtNumber and reduced by DoUpdate.
    ''' </summary>
    Public Sub InputFromMasterComPort(ByVal newReadBuffer As String)
        readBuffer = newReadBuffer
        txtNumber.Text = readBuffer

        DoUpdate(Nothing, Nothing)
    End Sub
End Class
