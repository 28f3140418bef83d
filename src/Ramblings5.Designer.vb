<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ramblings5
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ramblings5))
        Me.ReceivedData = New System.Windows.Forms.GroupBox()
        Me.btnFont = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.rtbReceived = New System.Windows.Forms.RichTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbBaud = New System.Windows.Forms.ComboBox()
        Me.cmbPort = New System.Windows.Forms.ComboBox()
        Me.btnDisconnect = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.sPort = New System.IO.Ports.SerialPort(Me.components)
        Me.fd1 = New System.Windows.Forms.FontDialog()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnPrntScr = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbWords = New System.Windows.Forms.RadioButton()
        Me.rbChars = New System.Windows.Forms.RadioButton()
        Me.pDialog = New System.Windows.Forms.PrintDialog()
        Me.pDocument = New System.Drawing.Printing.PrintDocument()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.ReceivedData.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ReceivedData
        '
        Me.ReceivedData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReceivedData.Controls.Add(Me.btnFont)
        Me.ReceivedData.Controls.Add(Me.btnClear)
        Me.ReceivedData.Controls.Add(Me.rtbReceived)
        Me.ReceivedData.Location = New System.Drawing.Point(20, 85)
        Me.ReceivedData.Name = "ReceivedData"
        Me.ReceivedData.Size = New System.Drawing.Size(336, 243)
        Me.ReceivedData.TabIndex = 5
        Me.ReceivedData.TabStop = False
        Me.ReceivedData.Text = "Received Data"
        '
        'btnFont
        '
        Me.btnFont.Location = New System.Drawing.Point(104, 19)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(96, 23)
        Me.btnFont.TabIndex = 1
        Me.btnFont.Text = "Change Font"
        Me.btnFont.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(12, 19)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 0
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'rtbReceived
        '
        Me.rtbReceived.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbReceived.Location = New System.Drawing.Point(12, 50)
        Me.rtbReceived.Name = "rtbReceived"
        Me.rtbReceived.Size = New System.Drawing.Size(306, 180)
        Me.rtbReceived.TabIndex = 2
        Me.rtbReceived.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Baud Rate"
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Com Port"
        Me.Label1.Visible = False
        '
        'cmbBaud
        '
        Me.cmbBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaud.FormattingEnabled = True
        Me.cmbBaud.Location = New System.Drawing.Point(106, 50)
        Me.cmbBaud.Name = "cmbBaud"
        Me.cmbBaud.Size = New System.Drawing.Size(149, 21)
        Me.cmbBaud.TabIndex = 10
        Me.cmbBaud.Visible = False
        '
        'cmbPort
        '
        Me.cmbPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.Location = New System.Drawing.Point(106, 22)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(149, 21)
        Me.cmbPort.TabIndex = 9
        Me.cmbPort.Visible = False
        '
        'btnDisconnect
        '
        Me.btnDisconnect.Enabled = False
        Me.btnDisconnect.Location = New System.Drawing.Point(275, 48)
        Me.btnDisconnect.Name = "btnDisconnect"
        Me.btnDisconnect.Size = New System.Drawing.Size(81, 23)
        Me.btnDisconnect.TabIndex = 8
        Me.btnDisconnect.Text = "Disconnect"
        Me.btnDisconnect.UseVisualStyleBackColor = True
        Me.btnDisconnect.Visible = False
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(275, 20)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(81, 23)
        Me.btnConnect.TabIndex = 7
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        Me.btnConnect.Visible = False
        '
        'fd1
        '
        Me.fd1.ShowColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtNumber)
        Me.GroupBox3.Location = New System.Drawing.Point(20, 17)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(105, 62)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Random number"
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(8, 25)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.ReadOnly = True
        Me.txtNumber.Size = New System.Drawing.Size(89, 20)
        Me.txtNumber.TabIndex = 100
        Me.txtNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnStart
        '
        Me.btnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStart.Location = New System.Drawing.Point(25, 336)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(91, 35)
        Me.btnStart.TabIndex = 0
        Me.btnStart.Text = "Start"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'btnPrntScr
        '
        Me.btnPrntScr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrntScr.Enabled = False
        Me.btnPrntScr.Location = New System.Drawing.Point(142, 336)
        Me.btnPrntScr.Name = "btnPrntScr"
        Me.btnPrntScr.Size = New System.Drawing.Size(85, 35)
        Me.btnPrntScr.TabIndex = 1
        Me.btnPrntScr.Text = "Print Text"
        Me.btnPrntScr.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbWords)
        Me.GroupBox1.Controls.Add(Me.rbChars)
        Me.GroupBox1.Location = New System.Drawing.Point(142, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(113, 62)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Output"
        '
        'rbWords
        '
        Me.rbWords.AutoSize = True
        Me.rbWords.Location = New System.Drawing.Point(9, 39)
        Me.rbWords.Name = "rbWords"
        Me.rbWords.Size = New System.Drawing.Size(56, 17)
        Me.rbWords.TabIndex = 1
        Me.rbWords.Text = "Words"
        Me.rbWords.UseVisualStyleBackColor = True
        '
        'rbChars
        '
        Me.rbChars.AutoSize = True
        Me.rbChars.Checked = True
        Me.rbChars.Location = New System.Drawing.Point(9, 19)
        Me.rbChars.Name = "rbChars"
        Me.rbChars.Size = New System.Drawing.Size(76, 17)
        Me.rbChars.TabIndex = 0
        Me.rbChars.TabStop = True
        Me.rbChars.Text = "Characters"
        Me.rbChars.UseVisualStyleBackColor = True
        '
        'pDialog
        '
        Me.pDialog.UseEXDialog = True
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(275, 23)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(81, 40)
        Me.btnModify.TabIndex = 4
        Me.btnModify.Text = "Modify Word Dictionary"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'Ramblings5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(371, 382)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.btnPrntScr)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ReceivedData)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbBaud)
        Me.Controls.Add(Me.cmbPort)
        Me.Controls.Add(Me.btnDisconnect)
        Me.Controls.Add(Me.btnConnect)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(387, 421)
        Me.Name = "Ramblings5"
        Me.Text = "Ramblings of the Universe"
        Me.ReceivedData.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ReceivedData As System.Windows.Forms.GroupBox
    Friend WithEvents rtbReceived As System.Windows.Forms.RichTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbBaud As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents btnDisconnect As System.Windows.Forms.Button
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents sPort As System.IO.Ports.SerialPort
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents fd1 As System.Windows.Forms.FontDialog
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnPrntScr As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbWords As System.Windows.Forms.RadioButton
    Friend WithEvents rbChars As System.Windows.Forms.RadioButton
    Friend WithEvents pDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents pDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnModify As System.Windows.Forms.Button

End Class
