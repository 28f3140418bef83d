''' <summary>
''' Tests the master window, which lists the serial ports and baud rates and opens and closes the
''' chosen port. It hands each generated number to the text boxes of all six screens and opens each
''' screen from its own button. It lays those buttons out again as the window is resized, and its
''' About box is checked too.
''' </summary>
Public Class MasterAppTests
    <Fact>
    Sub StartListsSerialPortsAndBaudRates()
        Ui.Run(Sub()
                   Dim master = MyProject.Forms.MasterApp
                   master.Show()
                   ' The port list must match the machine's ports in the same order; the baud
                   ' rates are stored as integers, with 9600 selected.
                   Assert.Equal(IO.Ports.SerialPort.GetPortNames(), master.cboComPort.Items.Cast(Of String)())
                   Assert.Equal({9600, 19200, 38400, 57600, 115200}, master.cboBaudRate.Items.Cast(Of Integer)())
                   Assert.Equal("9600", master.cboBaudRate.Text)
               End Sub)
    End Sub

    <Fact>
    Sub ConnectOpensThePortAndDisconnectClosesIt()
        Ui.Run(Sub()
                   Dim master = MyProject.Forms.MasterApp
                   master.Show()
                   master.cmdConnect.PerformClick()
                   Assert.True(master.SerialPortMaster.IsOpen)
                   Assert.Equal(master.cboComPort.Text, master.SerialPortMaster.PortName)
                   ' While the port is open the button offers Disconnect and the port can't be
                   ' changed.
                   Assert.Equal("&Disconnect", master.cmdConnect.Text)
                   Assert.False(master.cboComPort.Enabled)
                   master.cmdConnect.PerformClick()
                   Assert.False(master.SerialPortMaster.IsOpen)
                   Assert.Equal("&Connect", master.cmdConnect.Text)
                   Assert.True(master.cboComPort.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub APortThatWontOpenIsReported()
        Ui.Run(Sub()
                   Dim master = MyProject.Forms.MasterApp
                   master.Show()
                   ' Items.Add returns the new item's index, so this both adds and selects a port
                   ' name that the test expects to fail to open.
                   master.cboComPort.SelectedIndex = master.cboComPort.Items.Add("/dev/ttyZenbeTorGone")
                   Dim messages = Dialogs.Answer(Sub() master.cmdConnect.PerformClick())
                   Assert.Equal({"Unable to open Serial COM Port: /dev/ttyZenbeTorGone"}, messages)
                   ' After the failure the button still reads Connect and can be pressed again.
                   Assert.Equal("&Connect", master.cmdConnect.Text)
                   Assert.True(master.cmdConnect.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub GeneratorHandsANumberASecondToEveryScreen()
        Ui.Run(Sub()
                   Dim master = MyProject.Forms.MasterApp
                   Dim forms = MyProject.Forms
                   master.Show()
                   ' The generator is checked while AttachedDebugger keeps Debugger.IsAttached
                   ' True. It detaches only after the Disconnect inside the block.
                   Using New AttachedDebugger()
                       master.cmdConnect.PerformClick()
                       ' WaitFor pumps messages so the master's timer can tick until the title's
                       ' counter reaches 2. On failure the title becomes the assertion message.
                       Assert.True(Ui.WaitFor(Function() master.Text.EndsWith("Counter:  2")), master.Text)
                       Dim number = master.txtRandomNumber.Text
                       Assert.InRange(CInt(number), 1, 128)
                       ' The same number, in 1 to 128, reaches every screen's text box, although
                       ' none of the screens was opened.
                       Assert.Equal({number, number, number, number, number, number},
                                    {forms.RandomWalk3.txtNumber.Text, forms.ColorScreen.txtNumber.Text, forms.Ramblings5.txtNumber.Text,
                                     forms.ESPGame5.txtNumber.Text, forms.Tally.txtRandomNumber.Text, forms.IChing.txtRandomNumber.Text})
                       master.cmdConnect.PerformClick()
                   End Using
                   ' Disconnecting stops Timer1 and takes the counter off the title.
                   Assert.Equal("SOLRENEX Lamp Master Application", master.Text)
                   Assert.False(master.Timer1.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub ScreenButtonsOpenTheirScreensAndFollowTheWindowSize()
        Ui.Run(Sub()
                   Dim master = MyProject.Forms.MasterApp
                   Dim forms = MyProject.Forms
                   master.Show()
                   Dim screens As Form() = {forms.RandomWalk3, forms.ColorScreen, forms.Ramblings5, forms.ESPGame5, forms.Tally, forms.IChing}
                   Dim buttons = {master.Button1, master.Button2, master.Button3, master.Button4, master.Button5, master.Button6}
                   For i = 0 To 5
                       Assert.False(screens(i).Visible)
                       ' Each button opens the screen at the same position in the screens array.
                       buttons(i).PerformClick()
                       Assert.True(screens(i).Visible, buttons(i).Text)
                   Next
                   ' After growing the window by 300 by 200 pixels, the buttons must be wider than
                   ' 150 with equal widths and gaps. They must also form two rows of three, with
                   ' Button5 and Button6 under Button2 and Button3.
                   master.Size = New Size(master.Width + 300, master.Height + 200)
                   Dim width = master.Button1.Width
                   Dim gap = master.Button2.Left - master.Button1.Right
                   Assert.True(width > 150, width.ToString())
                   Assert.All(buttons, Sub(b) Assert.Equal(width, b.Width))
                   Assert.Equal(master.Button3.Left, master.Button2.Right + gap)
                   Assert.Equal({master.Button4.Top, master.Button4.Top}, {master.Button5.Top, master.Button6.Top})
                   Assert.Equal({master.Button2.Left, master.Button3.Left}, {master.Button5.Left, master.Button6.Left})
                   Assert.True(master.Button4.Top > master.Button1.Bottom)
               End Sub)
    End Sub

    <Fact>
    Sub AboutShowsCopyrightCompanyAndVersionAndCloseHidesIt()
        Ui.Run(Sub()
                   Dim master = MyProject.Forms.MasterApp
                   Dim about = MyProject.Forms.frmAbout
                   master.Show()
                   master.btnAbout.PerformClick()
                   Assert.True(about.Visible)
                   Assert.Equal("Copyright © 2026 ZenbeTor" & vbCr & "All Rights Reserved.", about.lblCopyright.Text)
                   Assert.EndsWith("Version 1.0.0", about.lblTagLine.Text)
                   about.cmdOK.PerformClick()
                   Assert.False(about.Visible)
               End Sub)
    End Sub
End Class
