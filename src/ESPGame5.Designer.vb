<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ESPGame5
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ESPGame5))
        Me.fd1 = New System.Windows.Forms.FontDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbBaud = New System.Windows.Forms.ComboBox()
        Me.cmbPort = New System.Windows.Forms.ComboBox()
        Me.btnDisconnect = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.gbPanel = New System.Windows.Forms.GroupBox()
        Me.pb1 = New System.Windows.Forms.PictureBox()
        Me.cdialog1 = New System.Windows.Forms.ColorDialog()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnPrntScr = New System.Windows.Forms.Button()
        Me.rb128 = New System.Windows.Forms.RadioButton()
        Me.rb4 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sfd1 = New System.Windows.Forms.SaveFileDialog()
        Me.btnColor = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb16 = New System.Windows.Forms.RadioButton()
        Me.rb256 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnOptions = New System.Windows.Forms.Button()
        Me.chkMultiple = New System.Windows.Forms.CheckBox()
        Me.gbPanel.SuspendLayout()
        CType(Me.pb1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fd1
        '
        Me.fd1.ShowColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Baud Rate"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Com Port"
        Me.Label3.Visible = False
        '
        'cmbBaud
        '
        Me.cmbBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaud.FormattingEnabled = True
        Me.cmbBaud.Location = New System.Drawing.Point(87, 39)
        Me.cmbBaud.Name = "cmbBaud"
        Me.cmbBaud.Size = New System.Drawing.Size(228, 21)
        Me.cmbBaud.TabIndex = 46
        Me.cmbBaud.Visible = False
        '
        'cmbPort
        '
        Me.cmbPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.Location = New System.Drawing.Point(87, 12)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(228, 21)
        Me.cmbPort.TabIndex = 45
        Me.cmbPort.Visible = False
        '
        'btnDisconnect
        '
        Me.btnDisconnect.Location = New System.Drawing.Point(127, 73)
        Me.btnDisconnect.Name = "btnDisconnect"
        Me.btnDisconnect.Size = New System.Drawing.Size(88, 49)
        Me.btnDisconnect.TabIndex = 44
        Me.btnDisconnect.Text = "Disconnect"
        Me.btnDisconnect.UseVisualStyleBackColor = True
        Me.btnDisconnect.Visible = False
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(26, 73)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(95, 49)
        Me.btnConnect.TabIndex = 43
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        Me.btnConnect.Visible = False
        '
        'gbPanel
        '
        Me.gbPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPanel.Controls.Add(Me.pb1)
        Me.gbPanel.Location = New System.Drawing.Point(99, 72)
        Me.gbPanel.Name = "gbPanel"
        Me.gbPanel.Size = New System.Drawing.Size(233, 236)
        Me.gbPanel.TabIndex = 10
        Me.gbPanel.TabStop = False
        '
        'pb1
        '
        Me.pb1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb1.BackColor = System.Drawing.Color.White
        Me.pb1.Location = New System.Drawing.Point(16, 19)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(200, 201)
        Me.pb1.TabIndex = 0
        Me.pb1.TabStop = False
        '
        'btnStart
        '
        Me.btnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStart.Location = New System.Drawing.Point(19, 318)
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
        Me.btnPrntScr.Location = New System.Drawing.Point(129, 318)
        Me.btnPrntScr.Name = "btnPrntScr"
        Me.btnPrntScr.Size = New System.Drawing.Size(85, 35)
        Me.btnPrntScr.TabIndex = 1
        Me.btnPrntScr.Text = "Print Screen"
        Me.btnPrntScr.UseVisualStyleBackColor = True
        '
        'rb128
        '
        Me.rb128.AutoSize = True
        Me.rb128.Location = New System.Drawing.Point(19, 252)
        Me.rb128.Name = "rb128"
        Me.rb128.Size = New System.Drawing.Size(58, 17)
        Me.rb128.TabIndex = 8
        Me.rb128.Text = "1 - 128"
        Me.rb128.UseVisualStyleBackColor = True
        '
        'rb4
        '
        Me.rb4.AutoSize = True
        Me.rb4.Location = New System.Drawing.Point(19, 205)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(46, 17)
        Me.rb4.TabIndex = 6
        Me.rb4.Text = "1 - 4"
        Me.rb4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 156)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Number range:"
        '
        'sfd1
        '
        Me.sfd1.Filter = "Image Files (*.jpg, *.bmp)|*.jpg;*.bmp"
        '
        'btnColor
        '
        Me.btnColor.Location = New System.Drawing.Point(221, 73)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(94, 49)
        Me.btnColor.TabIndex = 42
        Me.btnColor.Text = "Choose color"
        Me.btnColor.UseVisualStyleBackColor = True
        Me.btnColor.Visible = False
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(232, 318)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(100, 35)
        Me.btnClear.TabIndex = 2
        Me.btnClear.Text = "Clear Screen"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Checked = True
        Me.rb2.Location = New System.Drawing.Point(19, 182)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(46, 17)
        Me.rb2.TabIndex = 5
        Me.rb2.TabStop = True
        Me.rb2.Text = "1 - 2"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb16
        '
        Me.rb16.AutoSize = True
        Me.rb16.Location = New System.Drawing.Point(19, 229)
        Me.rb16.Name = "rb16"
        Me.rb16.Size = New System.Drawing.Size(52, 17)
        Me.rb16.TabIndex = 7
        Me.rb16.Text = "1 - 16"
        Me.rb16.UseVisualStyleBackColor = True
        '
        'rb256
        '
        Me.rb256.AutoSize = True
        Me.rb256.Location = New System.Drawing.Point(19, 275)
        Me.rb256.Name = "rb256"
        Me.rb256.Size = New System.Drawing.Size(58, 17)
        Me.rb256.TabIndex = 9
        Me.rb256.Text = "1 - 256"
        Me.rb256.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtNumber)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 72)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(81, 72)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Random number"
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(7, 36)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.ReadOnly = True
        Me.txtNumber.Size = New System.Drawing.Size(68, 20)
        Me.txtNumber.TabIndex = 100
        Me.txtNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnOptions)
        Me.GroupBox1.Controls.Add(Me.chkMultiple)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(195, 46)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options"
        '
        'btnOptions
        '
        Me.btnOptions.Location = New System.Drawing.Point(108, 14)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(75, 23)
        Me.btnOptions.TabIndex = 1
        Me.btnOptions.Text = "Run Colors"
        Me.btnOptions.UseVisualStyleBackColor = True
        '
        'chkMultiple
        '
        Me.chkMultiple.AutoSize = True
        Me.chkMultiple.Location = New System.Drawing.Point(12, 18)
        Me.chkMultiple.Name = "chkMultiple"
        Me.chkMultiple.Size = New System.Drawing.Size(85, 17)
        Me.chkMultiple.TabIndex = 0
        Me.chkMultiple.Text = "Multiple runs"
        Me.chkMultiple.UseVisualStyleBackColor = True
        '
        'ESPGame5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(345, 365)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.gbPanel)
        Me.Controls.Add(Me.rb256)
        Me.Controls.Add(Me.rb16)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbBaud)
        Me.Controls.Add(Me.cmbPort)
        Me.Controls.Add(Me.btnDisconnect)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.btnPrntScr)
        Me.Controls.Add(Me.rb128)
        Me.Controls.Add(Me.rb4)
        Me.Controls.Add(Me.rb2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnColor)
        Me.Controls.Add(Me.btnClear)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(361, 404)
        Me.Name = "ESPGame5"
        Me.Text = "ESP Game"
        Me.gbPanel.ResumeLayout(False)
        CType(Me.pb1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fd1 As System.Windows.Forms.FontDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbBaud As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents btnDisconnect As System.Windows.Forms.Button
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents gbPanel As System.Windows.Forms.GroupBox
    Friend WithEvents pb1 As System.Windows.Forms.PictureBox
    Friend WithEvents cdialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnPrntScr As System.Windows.Forms.Button
    Friend WithEvents rb128 As System.Windows.Forms.RadioButton
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sfd1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb16 As System.Windows.Forms.RadioButton
    Friend WithEvents rb256 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents chkMultiple As System.Windows.Forms.CheckBox
End Class
