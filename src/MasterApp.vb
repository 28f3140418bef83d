Public Class MasterApp

    Dim readBuffer As String = String.Empty      'String from serial buffer
    Dim realVal As Integer = 0                   'To capture the 1-255 random numbers
    Dim lngButtonGapHorizontally As Long = -1    'to store the spacing in between the buttons
    Dim lngButtonGapVertically As Long = -1      'to store the spacing in between the buttons
    Dim rawBuffer As Byte()

    Private Sub MasterApp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.InitializeControls()
        RandomWalk3.Visible = False
        Ramblings5.Visible = False
        ColorScreen.Visible = False
        ESPGame5.Visible = False
        Tally.Visible = False
        IChing.Visible = False
        frmAbout.Visible = False
    End Sub

    Private Sub InitializeControls()
        With cboBaudRate.Items
            .Add(9600)
            .Add(19200)
            .Add(38400)
            .Add(57600)
            .Add(115200)
        End With

        If System.IO.Ports.SerialPort.GetPortNames.Count > 0 Then
            For Each strPort As String In System.IO.Ports.SerialPort.GetPortNames
                cboComPort.Items.Add(strPort)
            Next
        End If

        If cboBaudRate.Items.Count > 0 Then
            cboBaudRate.SelectedIndex = 0
        End If

        If cboComPort.Items.Count > 0 Then
            cboComPort.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmdConnect_Click(sender As System.Object, e As System.EventArgs) Handles cmdConnect.Click
        If Debugger.IsAttached Then
            ' In debug mode, attach a timer tick event to fire randomly
            If Me.Tag = "" Then
                Me.Tag = Me.Text
            End If

            ' The button caption doubles as the connection state, so a changed caption breaks this
            ' toggle.
            If cmdConnect.Text = "&Connect" Then
                cmdConnect.Text = "&Disconnect"
                With Me.Timer1
                    .Tag = ""
                    .Interval = 1000
                    .Enabled = True
                End With
            Else
                Me.Timer1.Enabled = False
                Me.Timer1.Tag = ""
                Me.Text = Me.Tag
                cmdConnect.Text = "&Connect"
            End If
        Else
            ' Normal Connect Code
            If cmdConnect.Text = "&Connect" Then
                With Me.SerialPortMaster
                    .PortName = cboComPort.Text
                    ' The selected text, e.g. "9600", is converted to an Integer.
                    .BaudRate = cboBaudRate.Text
                    .Parity = IO.Ports.Parity.None
                    .StopBits = IO.Ports.StopBits.One
                    .DataBits = 8
                End With

                ' Connect to the serial port...
                cmdConnect.Enabled = False
                cmdConnect.Text = "Connecting..."
                Try
                    Me.SerialPortMaster.Open()
                    cboComPort.Enabled = False
                    cboBaudRate.Enabled = False
                    cmdConnect.Text = "&Disconnect"
                Catch ex As Exception
                    cmdConnect.Text = "&Connect"
                    MsgBox(String.Format("Unable to open Serial COM Port: {0}", SerialPortMaster.PortName), vbExclamation, "Error")
                End Try
                cmdConnect.Enabled = True
            Else
                cmdConnect.Enabled = False
                cmdConnect.Text = "Disconnecting..."

                If SerialPortMaster.IsOpen Then
                    SerialPortMaster.Close()
                End If

                cboComPort.Enabled = True
                cboBaudRate.Enabled = True
                cmdConnect.Text = "&Connect"
                cmdConnect.Enabled = True
            End If
        End If
    End Sub

    Private Sub MasterApp_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If SerialPortMaster.IsOpen Then
            Me.SerialPortMaster.DiscardInBuffer()
            Me.SerialPortMaster.Close()
        End If
    End Sub

    Private Sub SerialPortMaster_DataReceived(sender As Object, e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPortMaster.DataReceived
        ' A previous event's Read may already have taken the pending bytes.
        If Me.SerialPortMaster.BytesToRead = 0 Then
            Exit Sub
        End If
        Dim tempBuffer As String = ""
        Dim bytesReceived As Integer = Me.SerialPortMaster.BytesToRead
        Dim tempBytes(bytesReceived - 1) As Byte
        'Retrieve the serial data. The 'tempBytes' parameter will contain the data
        Me.SerialPortMaster.Read(tempBytes, 0, bytesReceived)
        ' Append the data to the string and then to the textbox
        For Each byt As Byte In tempBytes
            ' Each byte is appended as its decimal text with no separator, so bytes 0 and 57 give
            ' "057" and bytes 12 and 3 give "123"; the values cannot be split back out of the
            ' string, which is why rawBuffer keeps the bytes.
            tempBuffer &= byt.ToString
        Next
        ' Each event hands on its own text and bytes (Tally receives this event's array), so an
        ' event that overlaps it cannot overwrite them before the children are updated.
        Dim x As EventHandler = Sub()
                                    Me.readBuffer = tempBuffer
                                    rawBuffer = tempBytes
                                    Me.updateChildren()
                                End Sub

        If Me.InvokeRequired = True Then
            'Addresses the 'Cross-thread operation not valid' error
            ' DataReceived runs on a secondary thread, so the children are updated on the UI
            ' thread. BeginInvoke does not wait for them, so a Close on the UI thread, which waits
            ' for this thread, cannot deadlock with it.
            Me.BeginInvoke(x)
        Else
            x(Nothing, Nothing)
        End If


    End Sub

    Private Function ConvertBufferStringToInteger(ByVal strSource As String) As Integer
        Dim returnVal As Integer = 0
        Dim keepTrying As Boolean = True
        ' Drops one character from the right until the text converts, e.g. "12x" fails and "12"
        ' gives 12. The loop always ends because an empty string returns 0.
        While keepTrying = True
            If strSource.Length = 0 Then
                returnVal = 0
                keepTrying = False
            Else
                Try
                    returnVal = strSource
                    keepTrying = False
                Catch ex As Exception
                    'shorten the string by one character from the right and try again
                    strSource = strSource.Substring(0, strSource.Length - 1)
                End Try
            End If
        End While
        Return returnVal
    End Function

    Public Sub DoUpdate(sender As Object, e As EventArgs)
        ' Process Serial Data Here
        txtRandomNumber.Text = Me.readBuffer
        ' readBuffer is a String, so these comparisons convert it to a number and throw if it is
        ' not numeric.
        If ((readBuffer >= 1) And (readBuffer <= 256)) Then
            realVal = readBuffer
            ' Reduces the value into the range 1 to 8, e.g. 20 becomes 12 and then 4, and 256
            ' becomes 8. This rewrites readBuffer, so the children get the reduced value if this
            ' runs before updateChildren; realVal keeps the original.
            While readBuffer > 8
                readBuffer -= 8
            End While
        End If


    End Sub

    Public Sub updateChildren()
        'update master fields in case someone wants to do something
        txtRandomNumber.Text = Me.readBuffer
        'Pass values to child forms
        Try
            RandomWalk3.InputFromMasterComPort(readBuffer)
        Catch ex As Exception
            MsgBox("Caught Error:" & vbNewLine & vbNewLine & "Random Walk" & vbNewLine & ex.Source & vbNewLine & ex.Message)
        End Try

        Try
            ColorScreen.InputFromMasterComPort(readBuffer)
        Catch ex As Exception
            MsgBox("Caught Error:" & vbNewLine & vbNewLine & "Color Screen" & vbNewLine & ex.Source & vbNewLine & ex.Message)
        End Try

        Try
            Ramblings5.InputFromMasterComPort(readBuffer)
        Catch ex As Exception
            MsgBox("Caught Error:" & vbNewLine & vbNewLine & "Ramblings" & vbNewLine & ex.Source & vbNewLine & ex.Message)
        End Try


        Try
            ESPGame5.InputFromMasterComPort(readBuffer)
        Catch ex As Exception
            MsgBox("Caught Error:" & vbNewLine & vbNewLine & "ESP Game" & vbNewLine & ex.Source & vbNewLine & ex.Message)
        End Try

        Try
            ' Only Tally receives the raw bytes as well as the text.
            Tally.InputFromMasterComPort(readBuffer, rawBuffer)
        Catch ex As Exception
            MsgBox("Caught Error:" & vbNewLine & vbNewLine & "Tally" & vbNewLine & ex.Source & vbNewLine & ex.Message)
        End Try

        Try
            IChing.InputFromMasterComPort(readBuffer)
        Catch ex As Exception
            MsgBox("Caught Error:" & vbNewLine & vbNewLine & "I-Ching" & vbNewLine & ex.Source & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        RandomWalk3.Visible = True
        RandomWalk3.BringToFront()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ColorScreen.Visible = True
        ColorScreen.BringToFront()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Ramblings5.Visible = True
        Ramblings5.BringToFront()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ESPGame5.Visible = True
        ESPGame5.BringToFront()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Tally.Visible = True
        Tally.BringToFront()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        IChing.Visible = True
        IChing.BringToFront()
        IChing.DoesInterpretationNeedToBeVisible()
    End Sub

    Private Sub MasterApp_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        'if the spacing is not set, then examine the screen and record the original spacing
        Dim lngButtonWidth As Long
        Dim lngButtonHeight As Long

        ' -1 means not yet measured; the designer spacing is recorded on the first resize and
        ' reused after that.
        If lngButtonGapHorizontally = -1 Then
            'record the default spacing in between the buttons as defined in the designer form
            lngButtonGapHorizontally = (Button2.Left - (Button1.Left + Button1.Width))
        End If
        If lngButtonGapVertically = -1 Then
            'record the default spacing in between the buttons as defined in the designer form
            lngButtonGapVertically = (Button4.Top - (Button1.Top + Button1.Height))
        End If

        ' calculate the button width and height
        lngButtonWidth = ((GroupBox3.Width - ((Button1.Left * 2) + (lngButtonGapHorizontally * 2))) / 3)

        ' to calculate the height instead...
        lngButtonHeight = ((GroupBox3.Height - ((Button1.Top * 2) + (lngButtonGapVertically * 1))) / 2)
        ' note: the top of the first button is twice the distance from the form as the left with the others

        'apply width and height to the buttons
        Button1.Width = lngButtonWidth
        Button2.Width = lngButtonWidth
        Button3.Width = lngButtonWidth
        Button4.Width = lngButtonWidth
        Button5.Width = lngButtonWidth
        Button6.Width = lngButtonWidth

        Button1.Height = lngButtonHeight
        Button2.Height = lngButtonHeight
        Button3.Height = lngButtonHeight
        Button4.Height = lngButtonHeight
        Button5.Height = lngButtonHeight
        Button6.Height = lngButtonHeight

        ' reset the button top and left positions
        Button2.Left = Button1.Left + lngButtonWidth + lngButtonGapHorizontally
        Button3.Left = Button2.Left + lngButtonWidth + lngButtonGapHorizontally
        ' Button3 ends one gap before the green box's right edge for both the original design and the formula.

        Button4.Top = Button1.Top + lngButtonHeight + lngButtonGapVertically
        ' Button4 ends one vertical gap from the first row for both the original design and the fomula - 
        '    Button4 also ends immediately above the groupbox border

        Button5.Left = Button2.Left
        Button5.Top = Button4.Top

        Button6.Left = Button3.Left
        Button6.Top = Button5.Top

    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        'For testing - Random number generator
        Dim x As Integer = 2
        Dim stringTemp As String = ""
        Dim byteTemp(x - 1) As Byte

        If Me.Timer1.Tag = "" Then
            Me.Timer1.Tag = "0"
        End If

        ' Str puts a leading space before positive numbers, e.g. " 3"; Val reads it back.
        Me.Timer1.Tag = Str(Val(Me.Timer1.Tag) + 1)

        Me.Text = Me.Tag & " - Running Random Number Generator - Counter: " & Me.Timer1.Tag

        ' A leading zero byte and a value from 1 to 128 (the upper bound of Next is exclusive)
        ' give readBuffer text such as "057", in the same form as a two-byte serial read.
        byteTemp(0) = 0
        ' Static keeps one generator across ticks, so it is not reseeded on every tick.
        Static rndGen As New Random
        byteTemp(1) = rndGen.Next(1, 129)

        ReDim rawBuffer(x - 1)
        For i As Integer = 0 To x - 1
            rawBuffer(i) = byteTemp(i)
        Next
        ' Append the data to the string and then to the textbox
        For Each byt As Byte In byteTemp
            stringTemp &= byt.ToString
        Next
        Me.readBuffer = stringTemp

        If Me.InvokeRequired = True Then
            'Addresses the 'Cross-thread operation not valid' error
            Dim xx As New EventHandler(AddressOf Me.updateChildren)
            Me.Invoke(xx)
        Else
            Me.updateChildren()
        End If
    End Sub

    Private Sub btnAbout_Click(sender As Object, e As EventArgs) Handles btnAbout.Click
        frmAbout.Visible = True
        frmAbout.BringToFront()
    End Sub
End Class
