<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tally
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tally))
        Me.radOneTwentyEight = New System.Windows.Forms.RadioButton()
        Me.cmbPort = New System.Windows.Forms.ComboBox()
        Me.radTwo = New System.Windows.Forms.RadioButton()
        Me.txtTallyResult = New System.Windows.Forms.RichTextBox()
        Me.radFour = New System.Windows.Forms.RadioButton()
        Me.radSixteen = New System.Windows.Forms.RadioButton()
        Me.btnDisconnect = New System.Windows.Forms.Button()
        Me.grpTallyResults = New System.Windows.Forms.GroupBox()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.grpTallyRange = New System.Windows.Forms.GroupBox()
        Me.chkEnableTally = New System.Windows.Forms.CheckBox()
        Me.radText = New System.Windows.Forms.RadioButton()
        Me.cmbBaud = New System.Windows.Forms.ComboBox()
        Me.radBytes = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grpCOMPorts = New System.Windows.Forms.GroupBox()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.txtInput = New System.Windows.Forms.RichTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtRandomNumber = New System.Windows.Forms.TextBox()
        Me.gbConvert = New System.Windows.Forms.GroupBox()
        Me.btnGo = New System.Windows.Forms.Button()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.btnChooseFile = New System.Windows.Forms.Button()
        Me.diaFileBrowse = New System.Windows.Forms.OpenFileDialog()
        Me.sfd1 = New System.Windows.Forms.SaveFileDialog()
        Me.gbSaveOutput = New System.Windows.Forms.GroupBox()
        Me.btnSaveInput = New System.Windows.Forms.Button()
        Me.btnSaveResults = New System.Windows.Forms.Button()
        Me.grpTallyResults.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpTallyRange.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpCOMPorts.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.gbConvert.SuspendLayout()
        Me.gbSaveOutput.SuspendLayout()
        Me.SuspendLayout()
        '
        'radOneTwentyEight
        '
        Me.radOneTwentyEight.AutoSize = True
        Me.radOneTwentyEight.Location = New System.Drawing.Point(26, 88)
        Me.radOneTwentyEight.Name = "radOneTwentyEight"
        Me.radOneTwentyEight.Size = New System.Drawing.Size(52, 17)
        Me.radOneTwentyEight.TabIndex = 3
        Me.radOneTwentyEight.Text = "1-128"
        Me.radOneTwentyEight.UseVisualStyleBackColor = True
        '
        'cmbPort
        '
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.Location = New System.Drawing.Point(11, 14)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(149, 21)
        Me.cmbPort.TabIndex = 3
        '
        'radTwo
        '
        Me.radTwo.AutoSize = True
        Me.radTwo.Checked = True
        Me.radTwo.Location = New System.Drawing.Point(26, 19)
        Me.radTwo.Name = "radTwo"
        Me.radTwo.Size = New System.Drawing.Size(40, 17)
        Me.radTwo.TabIndex = 0
        Me.radTwo.TabStop = True
        Me.radTwo.Text = "1-2"
        Me.radTwo.UseVisualStyleBackColor = True
        '
        'txtTallyResult
        '
        Me.txtTallyResult.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTallyResult.Location = New System.Drawing.Point(3, 16)
        Me.txtTallyResult.Name = "txtTallyResult"
        Me.txtTallyResult.ReadOnly = True
        Me.txtTallyResult.Size = New System.Drawing.Size(99, 130)
        Me.txtTallyResult.TabIndex = 0
        Me.txtTallyResult.Text = ""
        '
        'radFour
        '
        Me.radFour.AutoSize = True
        Me.radFour.Location = New System.Drawing.Point(26, 65)
        Me.radFour.Name = "radFour"
        Me.radFour.Size = New System.Drawing.Size(40, 17)
        Me.radFour.TabIndex = 2
        Me.radFour.Text = "1-4"
        Me.radFour.UseVisualStyleBackColor = True
        '
        'radSixteen
        '
        Me.radSixteen.AutoSize = True
        Me.radSixteen.Location = New System.Drawing.Point(26, 42)
        Me.radSixteen.Name = "radSixteen"
        Me.radSixteen.Size = New System.Drawing.Size(46, 17)
        Me.radSixteen.TabIndex = 1
        Me.radSixteen.Text = "1-16"
        Me.radSixteen.UseVisualStyleBackColor = True
        '
        'btnDisconnect
        '
        Me.btnDisconnect.Enabled = False
        Me.btnDisconnect.Location = New System.Drawing.Point(353, 36)
        Me.btnDisconnect.Name = "btnDisconnect"
        Me.btnDisconnect.Size = New System.Drawing.Size(111, 23)
        Me.btnDisconnect.TabIndex = 12
        Me.btnDisconnect.Text = "Disconnect"
        Me.btnDisconnect.UseVisualStyleBackColor = True
        Me.btnDisconnect.Visible = False
        '
        'grpTallyResults
        '
        Me.grpTallyResults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpTallyResults.Controls.Add(Me.txtTallyResult)
        Me.grpTallyResults.Enabled = False
        Me.grpTallyResults.Location = New System.Drawing.Point(6, 166)
        Me.grpTallyResults.Name = "grpTallyResults"
        Me.grpTallyResults.Size = New System.Drawing.Size(105, 149)
        Me.grpTallyResults.TabIndex = 2
        Me.grpTallyResults.TabStop = False
        Me.grpTallyResults.Text = "Results"
        '
        'btnConnect
        '
        Me.btnConnect.Enabled = False
        Me.btnConnect.Location = New System.Drawing.Point(353, 7)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(111, 23)
        Me.btnConnect.TabIndex = 11
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        Me.btnConnect.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.grpTallyResults)
        Me.GroupBox3.Controls.Add(Me.grpTallyRange)
        Me.GroupBox3.Controls.Add(Me.chkEnableTally)
        Me.GroupBox3.Location = New System.Drawing.Point(347, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(117, 321)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Tally"
        '
        'grpTallyRange
        '
        Me.grpTallyRange.Controls.Add(Me.radOneTwentyEight)
        Me.grpTallyRange.Controls.Add(Me.radTwo)
        Me.grpTallyRange.Controls.Add(Me.radFour)
        Me.grpTallyRange.Controls.Add(Me.radSixteen)
        Me.grpTallyRange.Enabled = False
        Me.grpTallyRange.Location = New System.Drawing.Point(6, 44)
        Me.grpTallyRange.Name = "grpTallyRange"
        Me.grpTallyRange.Size = New System.Drawing.Size(105, 116)
        Me.grpTallyRange.TabIndex = 1
        Me.grpTallyRange.TabStop = False
        Me.grpTallyRange.Text = "# Range to Tally"
        '
        'chkEnableTally
        '
        Me.chkEnableTally.AutoSize = True
        Me.chkEnableTally.Enabled = False
        Me.chkEnableTally.Location = New System.Drawing.Point(29, 21)
        Me.chkEnableTally.Name = "chkEnableTally"
        Me.chkEnableTally.Size = New System.Drawing.Size(59, 17)
        Me.chkEnableTally.TabIndex = 0
        Me.chkEnableTally.Text = "Enable"
        Me.chkEnableTally.UseVisualStyleBackColor = True
        '
        'radText
        '
        Me.radText.AutoSize = True
        Me.radText.Enabled = False
        Me.radText.Location = New System.Drawing.Point(99, 25)
        Me.radText.Name = "radText"
        Me.radText.Size = New System.Drawing.Size(46, 17)
        Me.radText.TabIndex = 1
        Me.radText.Text = "Text"
        Me.radText.UseVisualStyleBackColor = True
        '
        'cmbBaud
        '
        Me.cmbBaud.Enabled = False
        Me.cmbBaud.FormattingEnabled = True
        Me.cmbBaud.Location = New System.Drawing.Point(4, 14)
        Me.cmbBaud.Name = "cmbBaud"
        Me.cmbBaud.Size = New System.Drawing.Size(149, 21)
        Me.cmbBaud.TabIndex = 4
        '
        'radBytes
        '
        Me.radBytes.AutoSize = True
        Me.radBytes.Checked = True
        Me.radBytes.Enabled = False
        Me.radBytes.Location = New System.Drawing.Point(24, 25)
        Me.radBytes.Name = "radBytes"
        Me.radBytes.Size = New System.Drawing.Size(51, 17)
        Me.radBytes.TabIndex = 0
        Me.radBytes.TabStop = True
        Me.radBytes.Text = "Bytes"
        Me.radBytes.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbBaud)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(157, 49)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Baud Rates"
        Me.GroupBox1.Visible = False
        '
        'grpCOMPorts
        '
        Me.grpCOMPorts.Controls.Add(Me.cmbPort)
        Me.grpCOMPorts.Location = New System.Drawing.Point(170, 8)
        Me.grpCOMPorts.Name = "grpCOMPorts"
        Me.grpCOMPorts.Size = New System.Drawing.Size(171, 49)
        Me.grpCOMPorts.TabIndex = 7
        Me.grpCOMPorts.TabStop = False
        Me.grpCOMPorts.Text = "Available COM Ports"
        Me.grpCOMPorts.Visible = False
        '
        'SerialPort1
        '
        Me.SerialPort1.PortName = "COM3"
        '
        'txtInput
        '
        Me.txtInput.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInput.Enabled = False
        Me.txtInput.Location = New System.Drawing.Point(3, 59)
        Me.txtInput.Name = "txtInput"
        Me.txtInput.ReadOnly = True
        Me.txtInput.Size = New System.Drawing.Size(328, 259)
        Me.txtInput.TabIndex = 3
        Me.txtInput.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.radText)
        Me.GroupBox2.Controls.Add(Me.radBytes)
        Me.GroupBox2.Controls.Add(Me.txtInput)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(334, 321)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Input"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.txtRandomNumber)
        Me.GroupBox4.Location = New System.Drawing.Point(217, 10)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(111, 46)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Random Number"
        '
        'txtRandomNumber
        '
        Me.txtRandomNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtRandomNumber.Location = New System.Drawing.Point(9, 17)
        Me.txtRandomNumber.Name = "txtRandomNumber"
        Me.txtRandomNumber.ReadOnly = True
        Me.txtRandomNumber.Size = New System.Drawing.Size(94, 20)
        Me.txtRandomNumber.TabIndex = 0
        '
        'gbConvert
        '
        Me.gbConvert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbConvert.Controls.Add(Me.btnGo)
        Me.gbConvert.Controls.Add(Me.txtFile)
        Me.gbConvert.Controls.Add(Me.btnChooseFile)
        Me.gbConvert.Location = New System.Drawing.Point(7, 327)
        Me.gbConvert.Name = "gbConvert"
        Me.gbConvert.Size = New System.Drawing.Size(240, 50)
        Me.gbConvert.TabIndex = 2
        Me.gbConvert.TabStop = False
        Me.gbConvert.Text = "Convert File"
        '
        'btnGo
        '
        Me.btnGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGo.Enabled = False
        Me.btnGo.Location = New System.Drawing.Point(186, 18)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(42, 23)
        Me.btnGo.TabIndex = 2
        Me.btnGo.Text = "Go"
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'txtFile
        '
        Me.txtFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFile.BackColor = System.Drawing.SystemColors.Window
        Me.txtFile.Location = New System.Drawing.Point(14, 19)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.ReadOnly = True
        Me.txtFile.Size = New System.Drawing.Size(76, 20)
        Me.txtFile.TabIndex = 0
        '
        'btnChooseFile
        '
        Me.btnChooseFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChooseFile.Location = New System.Drawing.Point(96, 18)
        Me.btnChooseFile.Name = "btnChooseFile"
        Me.btnChooseFile.Size = New System.Drawing.Size(84, 23)
        Me.btnChooseFile.TabIndex = 1
        Me.btnChooseFile.Text = "Choose file..."
        Me.btnChooseFile.UseVisualStyleBackColor = True
        '
        'diaFileBrowse
        '
        Me.diaFileBrowse.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        '
        'sfd1
        '
        Me.sfd1.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        '
        'gbSaveOutput
        '
        Me.gbSaveOutput.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSaveOutput.Controls.Add(Me.btnSaveInput)
        Me.gbSaveOutput.Controls.Add(Me.btnSaveResults)
        Me.gbSaveOutput.Location = New System.Drawing.Point(253, 327)
        Me.gbSaveOutput.Name = "gbSaveOutput"
        Me.gbSaveOutput.Size = New System.Drawing.Size(211, 50)
        Me.gbSaveOutput.TabIndex = 3
        Me.gbSaveOutput.TabStop = False
        Me.gbSaveOutput.Text = "Save To File"
        '
        'btnSaveInput
        '
        Me.btnSaveInput.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveInput.Location = New System.Drawing.Point(102, 18)
        Me.btnSaveInput.Name = "btnSaveInput"
        Me.btnSaveInput.Size = New System.Drawing.Size(103, 23)
        Me.btnSaveInput.TabIndex = 1
        Me.btnSaveInput.Text = "Save Raw Input..."
        Me.btnSaveInput.UseVisualStyleBackColor = True
        '
        'btnSaveResults
        '
        Me.btnSaveResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveResults.Location = New System.Drawing.Point(7, 18)
        Me.btnSaveResults.Name = "btnSaveResults"
        Me.btnSaveResults.Size = New System.Drawing.Size(88, 23)
        Me.btnSaveResults.TabIndex = 0
        Me.btnSaveResults.Text = "Save Results..."
        Me.btnSaveResults.UseVisualStyleBackColor = True
        '
        'Tally
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 385)
        Me.Controls.Add(Me.gbSaveOutput)
        Me.Controls.Add(Me.gbConvert)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpCOMPorts)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.btnDisconnect)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(487, 424)
        Me.Name = "Tally"
        Me.Text = "Tally"
        Me.grpTallyResults.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpTallyRange.ResumeLayout(False)
        Me.grpTallyRange.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.grpCOMPorts.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.gbConvert.ResumeLayout(False)
        Me.gbConvert.PerformLayout()
        Me.gbSaveOutput.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents radOneTwentyEight As System.Windows.Forms.RadioButton
    Friend WithEvents cmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents radTwo As System.Windows.Forms.RadioButton
    Friend WithEvents txtTallyResult As System.Windows.Forms.RichTextBox
    Friend WithEvents radFour As System.Windows.Forms.RadioButton
    Friend WithEvents radSixteen As System.Windows.Forms.RadioButton
    Friend WithEvents btnDisconnect As System.Windows.Forms.Button
    Friend WithEvents grpTallyResults As System.Windows.Forms.GroupBox
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents grpTallyRange As System.Windows.Forms.GroupBox
    Friend WithEvents chkEnableTally As System.Windows.Forms.CheckBox
    Friend WithEvents radText As System.Windows.Forms.RadioButton
    Friend WithEvents cmbBaud As System.Windows.Forms.ComboBox
    Friend WithEvents radBytes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpCOMPorts As System.Windows.Forms.GroupBox
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents txtInput As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents gbConvert As System.Windows.Forms.GroupBox
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents btnChooseFile As System.Windows.Forms.Button
    Friend WithEvents diaFileBrowse As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sfd1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents gbSaveOutput As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveInput As System.Windows.Forms.Button
    Friend WithEvents btnSaveResults As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRandomNumber As System.Windows.Forms.TextBox
End Class
