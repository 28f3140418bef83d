Imports System.Drawing.Imaging
Public Class ColorScreen

    '   Strings used for data manipulation
    Private readBuffer As String = String.Empty

    '   integer values corresponding to number of bytes
    Private Bytenumber As Integer
    Private ByteToRead As Integer

    ' Char array used for message termination
    Private byteEnd(2) As Char

    '   Used to check if the COM port is currently open
    Private ComOpen As Boolean

    ' Coordinates where the bitmap currently is plotting
    Private posX As Integer
    Private posY As Integer

    '   List mapping colors to numbers
    Private colorList As New List(Of Color)

    '   Stuff related to the number range
    Private range As Integer = 2
    Private overhead As Integer = 0

    '   Sizes and min/max sizes of screen 
    Private minSize As Size
    Private maxSize As Size

    ' Bitmap-related stuff
    Private bmp As Bitmap
    Private sizeX As Integer
    Private sizeY As Integer

    '   Used to see if we're currently drawing
    Private started As Boolean = False

    '   Used to see if we're inside doupdate
    Private working As Boolean = False

    '   Used to see if we're doing cleanups or not
    Private disposing_ As Boolean = False

    ' Array holding the names of available COM ports, takes a string as entry
    Private myPort As Array

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Get the number of currently available com ports
        If System.IO.Ports.SerialPort.GetPortNames().Count <> 0 Then

            '  Fill the available port array with the proper info
            myPort = System.IO.Ports.SerialPort.GetPortNames()

            ' There are only 5 available speeds (up to 115200 bps), fill the combobox with all the elements
            cmbBaud.Items.Add(9600)
            cmbBaud.Items.Add(19200)
            cmbBaud.Items.Add(38400)
            cmbBaud.Items.Add(57600)
            cmbBaud.Items.Add(115200)

            ' cycle among all the available ports (upper bound of array containing my ports)
            For usbPort As Integer = 0 To UBound(myPort)

                ' Add available port number
                cmbPort.Items.Add(myPort(usbPort))

            Next usbPort

            cmbPort.Text = cmbPort.Items(0)
            cmbBaud.Text = cmbBaud.Items(0)

            btnDisconnect.Enabled = False

            Call createColors()

        Else
            MsgBox("A serial port was not found!", MsgBoxStyle.Critical, "Error...")
            Call createColors()
        End If

    End Sub

    Public Sub createColors()
        Dim kc As Integer = 0
        For Each colorName As String In [Enum].GetNames(GetType(KnownColor))
            ' The first 46 names (kc 0 to 45) are skipped.
            If kc > 45 Then
                colorList.Add(Color.FromName(colorName))
            End If
            kc += 1
        Next
        Dim currentList As List(Of Color)
        currentList = New List(Of Color)
        currentList.AddRange(colorList)
        ' A reversed copy is appended, doubling the list, so it ends in the same colors it starts
        ' with, in mirror order. The first color is added once more, so the number 256 has an
        ' entry too.
        currentList.Reverse()
        colorList.AddRange(currentList)
        colorList.Add(colorList(0))
        ' Entries 1 to 6 get fixed, clearly different colors so the small ranges (1 - 2, 1 - 4)
        ' are easy to tell apart. Entry 0 is left as it was built.
        Me.colorList(1) = Color.Black
        Me.colorList(2) = Color.White
        Me.colorList(3) = Color.Red
        Me.colorList(4) = Color.Blue
        Me.colorList(5) = Color.Green
        Me.colorList(6) = Color.Yellow
    End Sub

    '   CLOSING COM PORTS
    '================================================================================
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        '   If COM port still open -> close it nicely
        If ComOpen Then
            ' Stops plotting first, so no more updates are queued once the port is closed.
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

        ' Only a close by the user is cancelled and the form hidden, keeping the bitmap and
        ' settings. Other close reasons let it close.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Hide()
            e.Cancel = True
        End If

    End Sub

    '   Takes a number and returns a Color object
    '===============================================================================
    Public Function numToColor(number As Integer) As Color
        ' Numbers run from 1 to range, so with overhead at 0 index 0 of colorList is never
        ' plotted. Example: range 256 reads entries 1 through 256.
        Return colorList(number + overhead)
    End Function

    '   Main backend computation, calling to get number from com port and plot them
    '===============================================================================
    Public Sub DoUpdate(sender As Object, e As System.EventArgs)
        On Error Resume Next

        ' Keeps the last nonzero size when the picture box has zero width.
        If pb1.Width > 0 Then
            sizeX = pb1.Width
            sizeY = pb1.Height
        End If

        If IsNumeric(readBuffer) And sizeX > 0 Then
            If started Then
                ' readBuffer is compared as a number, so only values 1 to range are drawn. Nothing
                ' is drawn while Clear is disposing the bitmap.
                If readBuffer >= 1 And readBuffer <= range And disposing_ = False Then
                    working = True
                    ' Pixels in the last column and last row are never set. Once posY reaches the
                    ' last row it stays there, so later numbers paint nothing until Clear resets
                    ' the position.
                    If (posX < sizeX - 1 And posY < sizeY - 1) Then
                        bmp.SetPixel(posX, posY, numToColor(CInt(readBuffer)))
                    End If

                    If (posX < sizeX - 1) Then
                        posX += 1
                    Else
                        posX = 0
                        If (posY < sizeY - 1) Then
                            posY += 1
                        End If
                    End If

                    ' Assigning the image again makes the picture box show the changed bitmap.
                    pb1.Image = bmp
                    working = False
                End If
            End If
        End If
    End Sub

    ' Connect button handle
    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        SerialPort1.PortName = cmbPort.Text
        SerialPort1.BaudRate = cmbBaud.Text
        SerialPort1.Parity = IO.Ports.Parity.None
        SerialPort1.StopBits = IO.Ports.StopBits.One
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

    ' Disconnect button handle
    Private Sub btnDisconnect_Click(sender As Object, e As EventArgs) Handles btnDisconnect.Click

        '   close serial port
        SerialPort1.Close()

        ' switch buttons
        btnConnect.Enabled = True
        btnDisconnect.Enabled = False

        ComOpen = False

        '   Change button1 to stop... then perform a click event
        If btnStart.Text = "Stop" Then
            btnStart.PerformClick()
        End If

        btnStart.Enabled = False

    End Sub

    ' Handles data receival from COM port
    Private Sub SerialPort1_DataReceived(sender As Object, e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

        If SerialPort1.BytesToRead <> 0 Then
            Bytenumber = SerialPort1.BytesToRead
            Dim contBytes(Bytenumber - 1) As Byte
            SerialPort1.Read(contBytes, 0, Bytenumber)
            ' Each byte is one number, so bytes 1 and 2 arriving together give "1" and then "2".
            For Each contByte As Byte In contBytes
                Dim number As String = BufferToString({contByte})

                If started Then
                    ' DataReceived runs on a worker thread, so DoUpdate is queued to the UI thread,
                    ' where pb1 and bmp are touched. The number goes with it, so a later read
                    ' cannot overwrite it before it is plotted.
                    Me.BeginInvoke(Sub()
                                       readBuffer = number
                                       DoUpdate(Nothing, Nothing)
                                   End Sub)
                End If
            Next

        End If

    End Sub

    ' This function converts the byte format used in .read into a proper string,
    ' Pre: a vector of bytes, Post: a string corresponding to the input list of bytes 
    Private Function BufferToString(bytes As Byte()) As String
        Dim outputString As String = ""
        For Each singleByte As Byte In bytes
            outputString += singleByte.ToString
        Next
        Return outputString
    End Function

    ' Handles change of COM port settings if desired
    Private Sub cmbPort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPort.SelectedIndexChanged
        ' Port settings are applied only while the port is closed.
        If Not (SerialPort1.IsOpen = True) Then
            SerialPort1.PortName = cmbPort.Text

        Else
            MsgBox("Valid only if port is Closed", MsgBoxStyle.Critical)

        End If
    End Sub

    ' Handles change of COM port speed if desired
    Private Sub cmbBaud_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBaud.SelectedIndexChanged
        If Not (SerialPort1.IsOpen = True) Then
            SerialPort1.BaudRate = cmbBaud.Text
        Else
            MsgBox("Valid only if port is Closed", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub btnColor_Click(sender As Object, e As EventArgs) Handles btnColor.Click
        Dim result As String = InputBox("Please enter a number whose color you want to change:")
        If IsNumeric(result) Then
            If result >= 1 And result <= range Then
                cdialog1.Color = colorList.Item(CInt(result))
                If cdialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    colorList(CInt(result)) = cdialog1.Color
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' rb16 is not in the list, but checking it unchecks another button, whose event runs this
    ''' handler while rb16.Checked is already true.
    ''' </summary>
    Private Sub rb_CheckedChanged(sender As Object, e As EventArgs) Handles rb2.CheckedChanged, rb4.CheckedChanged, rb128.CheckedChanged, rb256.CheckedChanged
        If rb2.Checked Then
            range = 2
            overhead = 0
        ElseIf rb4.Checked Then
            overhead = 0
            range = 4
        ElseIf rb16.Checked Then
            overhead = 0
            range = 16
        ElseIf rb128.Checked Then
            overhead = 0
            range = 128
        Else
            overhead = 0
            range = 256
        End If
    End Sub

    '   Handles saving the screen as an image for later use
    '======================================================================
    Private Sub btnPrntScr_Click(sender As Object, e As EventArgs) Handles btnPrntScr.Click
        If Not bmp Is Nothing Then
            If sfd1.ShowDialog = DialogResult.OK Then
                ' Any extension containing "bmp" saves as BMP. Every other name saves as JPEG.
                If System.IO.Path.GetExtension(sfd1.FileName).ToLower().Contains("bmp") Then
                    bmp.Save(sfd1.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
                Else
                    bmp.Save(sfd1.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
                End If
            End If
        End If
    End Sub

    '   Handles starting the screen in color Screen
    '======================================================================
    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        If btnStart.Text = "Start" Then
            ' set screen to min size and disable screen anchor. The limits are saved only when
            ' there is no bitmap, since a kept bitmap means the size is still locked from the last
            ' Start.
            If bmp Is Nothing Then
                minSize = MinimumSize
                maxSize = MaximumSize
            End If

            '   This line is necessary to properly set the screen's size
            MinimumSize = Size
            MaximumSize = Size

            btnStart.Text = "Stop"
            ' Clear would take the bitmap away while plotting.
            btnClear.Enabled = False

            sizeX = pb1.Width
            sizeY = pb1.Height

            ' An existing bitmap is kept across Stop and Start, so plotting resumes at posX, posY.
            If bmp Is Nothing Then  ' if there is no bitmap yet, create an empty screen
                bmp = New Bitmap(pb1.Width, pb1.Height)
                Using gr As Graphics = Graphics.FromImage(bmp)
                    ' set the bitmap background to white, same as picture box
                    gr.FillRectangle(Brushes.White, New Rectangle(New Point(0, 0), bmp.Size))
                End Using
            End If

            started = True
        Else
            btnStart.Text = "Start"
            btnClear.Enabled = True
            started = False
        End If
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click

        disposing_ = True
        Try
            ' bmp is Nothing if Start never ran. The exception is caught, so the position is
            ' still reset, and the size limits, which only a Start has locked, are left alone.
            bmp.Dispose()
            ' The maximum goes first, as Mono lowers the minimum with it.
            MaximumSize = maxSize
            MinimumSize = minSize
            bmp = Nothing
            pb1.Image = Nothing
        Catch ex As Exception

        End Try
        posX = 0
        posY = 0
        disposing_ = False

    End Sub

    ''' <summary>
    ''' Feeds a number from another window through the same path as the serial port. DoUpdate
    ''' touches controls directly, so this must be called on the UI thread.
    ''' </summary>
    Public Sub InputFromMasterComPort(newReadBuffer As String)

        readBuffer = newReadBuffer
        txtNumber.Text = readBuffer
        DoUpdate(Nothing, Nothing)

    End Sub

End Class
