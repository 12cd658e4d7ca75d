<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.pnlBase = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.radDisHd = New System.Windows.Forms.RadioButton
        Me.radEnHd = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.nudRTUtout = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnWrDisp = New System.Windows.Forms.Button
        Me.radFloat = New System.Windows.Forms.RadioButton
        Me.radFont = New System.Windows.Forms.RadioButton
        Me.radLong = New System.Windows.Forms.RadioButton
        Me.radUint = New System.Windows.Forms.RadioButton
        Me.radInt = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.seg1 = New Segment
        Me.seg2 = New Segment
        Me.seg3 = New Segment
        Me.seg4 = New Segment
        Me.seg5 = New Segment
        Me.seg6 = New Segment
        Me.pnlFont = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.nudDigit6 = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.nudDigit5 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.nudDigit4 = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudDigit3 = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.nudDigit2 = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.nudDigit1 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlValue = New System.Windows.Forms.Panel
        Me.pnlPoint = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.nudPoint = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.nudValue = New System.Windows.Forms.NumericUpDown
        Me.gpbSetLed = New System.Windows.Forms.GroupBox
        Me.nudInten = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.gpbSetPort = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbSetStation = New System.Windows.Forms.ComboBox
        Me.cmbSetStopBit = New System.Windows.Forms.ComboBox
        Me.cmbSetParity = New System.Windows.Forms.ComboBox
        Me.cmbSetDataBit = New System.Windows.Forms.ComboBox
        Me.cmbSetBaudRate = New System.Windows.Forms.ComboBox
        Me.label273 = New System.Windows.Forms.Label
        Me.label272 = New System.Windows.Forms.Label
        Me.label271 = New System.Windows.Forms.Label
        Me.label270 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnSend = New System.Windows.Forms.Button
        Me.txtSend = New System.Windows.Forms.TextBox
        Me.txtRead = New System.Windows.Forms.TextBox
        Me.tspTool = New System.Windows.Forms.ToolStrip
        Me.tsbWrite = New System.Windows.Forms.ToolStripButton
        Me.tsbRead = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPortSet = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbCon = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.txtTMOut = New System.Windows.Forms.ToolStripTextBox
        Me.msp1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiExit = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrClr = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tspb1 = New System.Windows.Forms.ToolStripProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.tmrDelayConnect = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDispDelay = New System.Windows.Forms.Timer(Me.components)
        Me.pnlBase.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudRTUtout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlFont.SuspendLayout()
        CType(Me.nudDigit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDigit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDigit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDigit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDigit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDigit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlValue.SuspendLayout()
        Me.pnlPoint.SuspendLayout()
        CType(Me.nudPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbSetLed.SuspendLayout()
        CType(Me.nudInten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbSetPort.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tspTool.SuspendLayout()
        Me.msp1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBase
        '
        Me.pnlBase.Controls.Add(Me.TabControl1)
        Me.pnlBase.Controls.Add(Me.tspTool)
        Me.pnlBase.Controls.Add(Me.msp1)
        Me.pnlBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBase.Location = New System.Drawing.Point(0, 0)
        Me.pnlBase.Name = "pnlBase"
        Me.pnlBase.Size = New System.Drawing.Size(448, 481)
        Me.pnlBase.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(3, 52)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(442, 404)
        Me.TabControl1.TabIndex = 67
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.gpbSetLed)
        Me.TabPage1.Controls.Add(Me.gpbSetPort)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(434, 378)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Config"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.radDisHd)
        Me.GroupBox3.Controls.Add(Me.radEnHd)
        Me.GroupBox3.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.GroupBox3.Location = New System.Drawing.Point(262, 326)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(166, 49)
        Me.GroupBox3.TabIndex = 61
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Hold mode"
        '
        'radDisHd
        '
        Me.radDisHd.AutoSize = True
        Me.radDisHd.Checked = True
        Me.radDisHd.ForeColor = System.Drawing.Color.Blue
        Me.radDisHd.Location = New System.Drawing.Point(87, 20)
        Me.radDisHd.Name = "radDisHd"
        Me.radDisHd.Size = New System.Drawing.Size(60, 17)
        Me.radDisHd.TabIndex = 87
        Me.radDisHd.TabStop = True
        Me.radDisHd.Text = "Disable"
        Me.radDisHd.UseVisualStyleBackColor = True
        '
        'radEnHd
        '
        Me.radEnHd.AutoSize = True
        Me.radEnHd.ForeColor = System.Drawing.Color.Blue
        Me.radEnHd.Location = New System.Drawing.Point(18, 20)
        Me.radEnHd.Name = "radEnHd"
        Me.radEnHd.Size = New System.Drawing.Size(58, 17)
        Me.radEnHd.TabIndex = 86
        Me.radEnHd.Text = "Enable"
        Me.radEnHd.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.nudRTUtout)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.GroupBox2.Location = New System.Drawing.Point(262, 271)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(166, 49)
        Me.GroupBox2.TabIndex = 60
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "RTU"
        '
        'nudRTUtout
        '
        Me.nudRTUtout.ForeColor = System.Drawing.Color.RoyalBlue
        Me.nudRTUtout.Location = New System.Drawing.Point(89, 22)
        Me.nudRTUtout.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudRTUtout.Name = "nudRTUtout"
        Me.nudRTUtout.Size = New System.Drawing.Size(58, 20)
        Me.nudRTUtout.TabIndex = 64
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label12.Location = New System.Drawing.Point(15, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 13)
        Me.Label12.TabIndex = 67
        Me.Label12.Text = "Timeout"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.btnWrDisp)
        Me.GroupBox1.Controls.Add(Me.radFloat)
        Me.GroupBox1.Controls.Add(Me.radFont)
        Me.GroupBox1.Controls.Add(Me.radLong)
        Me.GroupBox1.Controls.Add(Me.radUint)
        Me.GroupBox1.Controls.Add(Me.radInt)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.pnlFont)
        Me.GroupBox1.Controls.Add(Me.pnlValue)
        Me.GroupBox1.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(422, 203)
        Me.GroupBox1.TabIndex = 59
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Display"
        '
        'btnWrDisp
        '
        Me.btnWrDisp.Enabled = False
        Me.btnWrDisp.ForeColor = System.Drawing.Color.Blue
        Me.btnWrDisp.Location = New System.Drawing.Point(345, 155)
        Me.btnWrDisp.Name = "btnWrDisp"
        Me.btnWrDisp.Size = New System.Drawing.Size(59, 35)
        Me.btnWrDisp.TabIndex = 88
        Me.btnWrDisp.Text = "Write Display"
        Me.btnWrDisp.UseVisualStyleBackColor = True
        '
        'radFloat
        '
        Me.radFloat.AutoSize = True
        Me.radFloat.ForeColor = System.Drawing.Color.Blue
        Me.radFloat.Location = New System.Drawing.Point(360, 105)
        Me.radFloat.Name = "radFloat"
        Me.radFloat.Size = New System.Drawing.Size(48, 17)
        Me.radFloat.TabIndex = 85
        Me.radFloat.Text = "Float"
        Me.radFloat.UseVisualStyleBackColor = True
        '
        'radFont
        '
        Me.radFont.AutoSize = True
        Me.radFont.Checked = True
        Me.radFont.ForeColor = System.Drawing.Color.Blue
        Me.radFont.Location = New System.Drawing.Point(15, 105)
        Me.radFont.Name = "radFont"
        Me.radFont.Size = New System.Drawing.Size(73, 17)
        Me.radFont.TabIndex = 84
        Me.radFont.TabStop = True
        Me.radFont.Text = "Font code"
        Me.radFont.UseVisualStyleBackColor = True
        '
        'radLong
        '
        Me.radLong.AutoSize = True
        Me.radLong.ForeColor = System.Drawing.Color.Blue
        Me.radLong.Location = New System.Drawing.Point(296, 105)
        Me.radLong.Name = "radLong"
        Me.radLong.Size = New System.Drawing.Size(49, 17)
        Me.radLong.TabIndex = 83
        Me.radLong.Text = "Long"
        Me.radLong.UseVisualStyleBackColor = True
        '
        'radUint
        '
        Me.radUint.AutoSize = True
        Me.radUint.ForeColor = System.Drawing.Color.Blue
        Me.radUint.Location = New System.Drawing.Point(176, 105)
        Me.radUint.Name = "radUint"
        Me.radUint.Size = New System.Drawing.Size(105, 17)
        Me.radUint.TabIndex = 82
        Me.radUint.Text = "Unsigned integer"
        Me.radUint.UseVisualStyleBackColor = True
        '
        'radInt
        '
        Me.radInt.AutoSize = True
        Me.radInt.ForeColor = System.Drawing.Color.Blue
        Me.radInt.Location = New System.Drawing.Point(103, 105)
        Me.radInt.Name = "radInt"
        Me.radInt.Size = New System.Drawing.Size(58, 17)
        Me.radInt.TabIndex = 81
        Me.radInt.Text = "Integer"
        Me.radInt.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.seg1)
        Me.Panel1.Controls.Add(Me.seg2)
        Me.Panel1.Controls.Add(Me.seg3)
        Me.Panel1.Controls.Add(Me.seg4)
        Me.Panel1.Controls.Add(Me.seg5)
        Me.Panel1.Controls.Add(Me.seg6)
        Me.Panel1.Location = New System.Drawing.Point(101, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(220, 71)
        Me.Panel1.TabIndex = 68
        '
        'seg1
        '
        Me.seg1.BackColor = System.Drawing.Color.Black
        Me.seg1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.seg1.HideColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.seg1.Location = New System.Drawing.Point(175, 0)
        Me.seg1.Name = "seg1"
        Me.seg1.ShowColor = System.Drawing.Color.Red
        Me.seg1.Size = New System.Drawing.Size(32, 69)
        Me.seg1.TabIndex = 5
        '
        'seg2
        '
        Me.seg2.BackColor = System.Drawing.Color.Black
        Me.seg2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.seg2.HideColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.seg2.Location = New System.Drawing.Point(143, 0)
        Me.seg2.Name = "seg2"
        Me.seg2.ShowColor = System.Drawing.Color.Red
        Me.seg2.Size = New System.Drawing.Size(32, 69)
        Me.seg2.TabIndex = 4
        '
        'seg3
        '
        Me.seg3.BackColor = System.Drawing.Color.Black
        Me.seg3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.seg3.HideColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.seg3.Location = New System.Drawing.Point(111, 0)
        Me.seg3.Name = "seg3"
        Me.seg3.ShowColor = System.Drawing.Color.Red
        Me.seg3.Size = New System.Drawing.Size(32, 69)
        Me.seg3.TabIndex = 3
        '
        'seg4
        '
        Me.seg4.BackColor = System.Drawing.Color.Black
        Me.seg4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.seg4.HideColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.seg4.Location = New System.Drawing.Point(79, 0)
        Me.seg4.Name = "seg4"
        Me.seg4.ShowColor = System.Drawing.Color.Red
        Me.seg4.Size = New System.Drawing.Size(32, 69)
        Me.seg4.TabIndex = 2
        '
        'seg5
        '
        Me.seg5.BackColor = System.Drawing.Color.Black
        Me.seg5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.seg5.HideColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.seg5.Location = New System.Drawing.Point(47, 0)
        Me.seg5.Name = "seg5"
        Me.seg5.ShowColor = System.Drawing.Color.Red
        Me.seg5.Size = New System.Drawing.Size(32, 69)
        Me.seg5.TabIndex = 1
        '
        'seg6
        '
        Me.seg6.BackColor = System.Drawing.Color.Black
        Me.seg6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.seg6.HideColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.seg6.Location = New System.Drawing.Point(15, 0)
        Me.seg6.Name = "seg6"
        Me.seg6.ShowColor = System.Drawing.Color.Red
        Me.seg6.Size = New System.Drawing.Size(32, 69)
        Me.seg6.TabIndex = 0
        '
        'pnlFont
        '
        Me.pnlFont.Controls.Add(Me.Label8)
        Me.pnlFont.Controls.Add(Me.nudDigit6)
        Me.pnlFont.Controls.Add(Me.Label7)
        Me.pnlFont.Controls.Add(Me.nudDigit5)
        Me.pnlFont.Controls.Add(Me.Label6)
        Me.pnlFont.Controls.Add(Me.nudDigit4)
        Me.pnlFont.Controls.Add(Me.Label5)
        Me.pnlFont.Controls.Add(Me.nudDigit3)
        Me.pnlFont.Controls.Add(Me.Label4)
        Me.pnlFont.Controls.Add(Me.nudDigit2)
        Me.pnlFont.Controls.Add(Me.Label3)
        Me.pnlFont.Controls.Add(Me.nudDigit1)
        Me.pnlFont.Controls.Add(Me.Label2)
        Me.pnlFont.Location = New System.Drawing.Point(14, 128)
        Me.pnlFont.Name = "pnlFont"
        Me.pnlFont.Size = New System.Drawing.Size(324, 68)
        Me.pnlFont.TabIndex = 86
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label8.Location = New System.Drawing.Point(8, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 91
        Me.Label8.Text = "Font code"
        '
        'nudDigit6
        '
        Me.nudDigit6.ForeColor = System.Drawing.Color.RoyalBlue
        Me.nudDigit6.Hexadecimal = True
        Me.nudDigit6.Location = New System.Drawing.Point(65, 37)
        Me.nudDigit6.Maximum = New Decimal(New Integer() {63, 0, 0, 0})
        Me.nudDigit6.Name = "nudDigit6"
        Me.nudDigit6.Size = New System.Drawing.Size(40, 20)
        Me.nudDigit6.TabIndex = 89
        Me.nudDigit6.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label7.Location = New System.Drawing.Point(67, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 90
        Me.Label7.Text = "Digit 6"
        '
        'nudDigit5
        '
        Me.nudDigit5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.nudDigit5.Hexadecimal = True
        Me.nudDigit5.Location = New System.Drawing.Point(108, 37)
        Me.nudDigit5.Maximum = New Decimal(New Integer() {63, 0, 0, 0})
        Me.nudDigit5.Name = "nudDigit5"
        Me.nudDigit5.Size = New System.Drawing.Size(40, 20)
        Me.nudDigit5.TabIndex = 87
        Me.nudDigit5.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label6.Location = New System.Drawing.Point(110, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 88
        Me.Label6.Text = "Digit 5"
        '
        'nudDigit4
        '
        Me.nudDigit4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.nudDigit4.Hexadecimal = True
        Me.nudDigit4.Location = New System.Drawing.Point(151, 37)
        Me.nudDigit4.Maximum = New Decimal(New Integer() {63, 0, 0, 0})
        Me.nudDigit4.Name = "nudDigit4"
        Me.nudDigit4.Size = New System.Drawing.Size(40, 20)
        Me.nudDigit4.TabIndex = 85
        Me.nudDigit4.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label5.Location = New System.Drawing.Point(153, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 86
        Me.Label5.Text = "Digit 4"
        '
        'nudDigit3
        '
        Me.nudDigit3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.nudDigit3.Hexadecimal = True
        Me.nudDigit3.Location = New System.Drawing.Point(194, 37)
        Me.nudDigit3.Maximum = New Decimal(New Integer() {63, 0, 0, 0})
        Me.nudDigit3.Name = "nudDigit3"
        Me.nudDigit3.Size = New System.Drawing.Size(40, 20)
        Me.nudDigit3.TabIndex = 83
        Me.nudDigit3.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label4.Location = New System.Drawing.Point(196, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 84
        Me.Label4.Text = "Digit 3"
        '
        'nudDigit2
        '
        Me.nudDigit2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.nudDigit2.Hexadecimal = True
        Me.nudDigit2.Location = New System.Drawing.Point(237, 37)
        Me.nudDigit2.Maximum = New Decimal(New Integer() {63, 0, 0, 0})
        Me.nudDigit2.Name = "nudDigit2"
        Me.nudDigit2.Size = New System.Drawing.Size(40, 20)
        Me.nudDigit2.TabIndex = 81
        Me.nudDigit2.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label3.Location = New System.Drawing.Point(239, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "Digit 2"
        '
        'nudDigit1
        '
        Me.nudDigit1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.nudDigit1.Hexadecimal = True
        Me.nudDigit1.Location = New System.Drawing.Point(280, 37)
        Me.nudDigit1.Maximum = New Decimal(New Integer() {63, 0, 0, 0})
        Me.nudDigit1.Name = "nudDigit1"
        Me.nudDigit1.Size = New System.Drawing.Size(40, 20)
        Me.nudDigit1.TabIndex = 79
        Me.nudDigit1.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(282, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Digit 1"
        '
        'pnlValue
        '
        Me.pnlValue.Controls.Add(Me.pnlPoint)
        Me.pnlValue.Controls.Add(Me.Label10)
        Me.pnlValue.Controls.Add(Me.nudValue)
        Me.pnlValue.Location = New System.Drawing.Point(13, 128)
        Me.pnlValue.Name = "pnlValue"
        Me.pnlValue.Size = New System.Drawing.Size(325, 68)
        Me.pnlValue.TabIndex = 87
        Me.pnlValue.Visible = False
        '
        'pnlPoint
        '
        Me.pnlPoint.Controls.Add(Me.Label11)
        Me.pnlPoint.Controls.Add(Me.nudPoint)
        Me.pnlPoint.Location = New System.Drawing.Point(232, 31)
        Me.pnlPoint.Name = "pnlPoint"
        Me.pnlPoint.Size = New System.Drawing.Size(87, 31)
        Me.pnlPoint.TabIndex = 94
        Me.pnlPoint.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label11.Location = New System.Drawing.Point(5, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 95
        Me.Label11.Text = "Point"
        '
        'nudPoint
        '
        Me.nudPoint.ForeColor = System.Drawing.Color.RoyalBlue
        Me.nudPoint.Location = New System.Drawing.Point(44, 5)
        Me.nudPoint.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudPoint.Name = "nudPoint"
        Me.nudPoint.Size = New System.Drawing.Size(40, 20)
        Me.nudPoint.TabIndex = 94
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label10.Location = New System.Drawing.Point(8, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 92
        Me.Label10.Text = "Value"
        '
        'nudValue
        '
        Me.nudValue.ForeColor = System.Drawing.Color.RoyalBlue
        Me.nudValue.Location = New System.Drawing.Point(54, 36)
        Me.nudValue.Maximum = New Decimal(New Integer() {99999999, 0, 0, 131072})
        Me.nudValue.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147352576})
        Me.nudValue.Name = "nudValue"
        Me.nudValue.Size = New System.Drawing.Size(164, 20)
        Me.nudValue.TabIndex = 82
        '
        'gpbSetLed
        '
        Me.gpbSetLed.BackColor = System.Drawing.SystemColors.Control
        Me.gpbSetLed.Controls.Add(Me.nudInten)
        Me.gpbSetLed.Controls.Add(Me.Label1)
        Me.gpbSetLed.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.gpbSetLed.Location = New System.Drawing.Point(262, 216)
        Me.gpbSetLed.Name = "gpbSetLed"
        Me.gpbSetLed.Size = New System.Drawing.Size(166, 49)
        Me.gpbSetLed.TabIndex = 58
        Me.gpbSetLed.TabStop = False
        Me.gpbSetLed.Text = "LED Intensity"
        '
        'nudInten
        '
        Me.nudInten.ForeColor = System.Drawing.Color.RoyalBlue
        Me.nudInten.Location = New System.Drawing.Point(89, 22)
        Me.nudInten.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nudInten.Name = "nudInten"
        Me.nudInten.Size = New System.Drawing.Size(58, 20)
        Me.nudInten.TabIndex = 64
        Me.nudInten.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label1.Location = New System.Drawing.Point(15, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "Intensity"
        '
        'gpbSetPort
        '
        Me.gpbSetPort.BackColor = System.Drawing.SystemColors.Control
        Me.gpbSetPort.Controls.Add(Me.Label9)
        Me.gpbSetPort.Controls.Add(Me.cmbSetStation)
        Me.gpbSetPort.Controls.Add(Me.cmbSetStopBit)
        Me.gpbSetPort.Controls.Add(Me.cmbSetParity)
        Me.gpbSetPort.Controls.Add(Me.cmbSetDataBit)
        Me.gpbSetPort.Controls.Add(Me.cmbSetBaudRate)
        Me.gpbSetPort.Controls.Add(Me.label273)
        Me.gpbSetPort.Controls.Add(Me.label272)
        Me.gpbSetPort.Controls.Add(Me.label271)
        Me.gpbSetPort.Controls.Add(Me.label270)
        Me.gpbSetPort.Controls.Add(Me.Label35)
        Me.gpbSetPort.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.gpbSetPort.Location = New System.Drawing.Point(6, 216)
        Me.gpbSetPort.Name = "gpbSetPort"
        Me.gpbSetPort.Size = New System.Drawing.Size(231, 159)
        Me.gpbSetPort.TabIndex = 57
        Me.gpbSetPort.TabStop = False
        Me.gpbSetPort.Text = "Device Port Setting"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label9.Location = New System.Drawing.Point(184, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 64
        Me.Label9.Text = "(Hex)"
        '
        'cmbSetStation
        '
        Me.cmbSetStation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSetStation.ForeColor = System.Drawing.Color.RoyalBlue
        Me.cmbSetStation.FormattingEnabled = True
        Me.cmbSetStation.Location = New System.Drawing.Point(120, 27)
        Me.cmbSetStation.Name = "cmbSetStation"
        Me.cmbSetStation.Size = New System.Drawing.Size(52, 21)
        Me.cmbSetStation.TabIndex = 58
        '
        'cmbSetStopBit
        '
        Me.cmbSetStopBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSetStopBit.ForeColor = System.Drawing.Color.RoyalBlue
        Me.cmbSetStopBit.FormattingEnabled = True
        Me.cmbSetStopBit.Items.AddRange(New Object() {"1", "2"})
        Me.cmbSetStopBit.Location = New System.Drawing.Point(120, 127)
        Me.cmbSetStopBit.Name = "cmbSetStopBit"
        Me.cmbSetStopBit.Size = New System.Drawing.Size(52, 21)
        Me.cmbSetStopBit.TabIndex = 62
        '
        'cmbSetParity
        '
        Me.cmbSetParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSetParity.ForeColor = System.Drawing.Color.RoyalBlue
        Me.cmbSetParity.FormattingEnabled = True
        Me.cmbSetParity.Items.AddRange(New Object() {"None", "Odd", "Even"})
        Me.cmbSetParity.Location = New System.Drawing.Point(120, 102)
        Me.cmbSetParity.Name = "cmbSetParity"
        Me.cmbSetParity.Size = New System.Drawing.Size(75, 21)
        Me.cmbSetParity.TabIndex = 61
        '
        'cmbSetDataBit
        '
        Me.cmbSetDataBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSetDataBit.ForeColor = System.Drawing.Color.RoyalBlue
        Me.cmbSetDataBit.FormattingEnabled = True
        Me.cmbSetDataBit.Items.AddRange(New Object() {"7", "8"})
        Me.cmbSetDataBit.Location = New System.Drawing.Point(120, 77)
        Me.cmbSetDataBit.Name = "cmbSetDataBit"
        Me.cmbSetDataBit.Size = New System.Drawing.Size(52, 21)
        Me.cmbSetDataBit.TabIndex = 60
        '
        'cmbSetBaudRate
        '
        Me.cmbSetBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSetBaudRate.ForeColor = System.Drawing.Color.RoyalBlue
        Me.cmbSetBaudRate.FormattingEnabled = True
        Me.cmbSetBaudRate.Items.AddRange(New Object() {"4800", "9600", "14400", "19200", "28800", "38400", "57600", "115200"})
        Me.cmbSetBaudRate.Location = New System.Drawing.Point(120, 52)
        Me.cmbSetBaudRate.Name = "cmbSetBaudRate"
        Me.cmbSetBaudRate.Size = New System.Drawing.Size(75, 21)
        Me.cmbSetBaudRate.TabIndex = 59
        '
        'label273
        '
        Me.label273.AutoSize = True
        Me.label273.ForeColor = System.Drawing.Color.RoyalBlue
        Me.label273.Location = New System.Drawing.Point(35, 130)
        Me.label273.Name = "label273"
        Me.label273.Size = New System.Drawing.Size(44, 13)
        Me.label273.TabIndex = 56
        Me.label273.Text = "Stop Bit"
        '
        'label272
        '
        Me.label272.AutoSize = True
        Me.label272.ForeColor = System.Drawing.Color.RoyalBlue
        Me.label272.Location = New System.Drawing.Point(35, 105)
        Me.label272.Name = "label272"
        Me.label272.Size = New System.Drawing.Size(33, 13)
        Me.label272.TabIndex = 55
        Me.label272.Text = "Parity"
        '
        'label271
        '
        Me.label271.AutoSize = True
        Me.label271.ForeColor = System.Drawing.Color.RoyalBlue
        Me.label271.Location = New System.Drawing.Point(35, 80)
        Me.label271.Name = "label271"
        Me.label271.Size = New System.Drawing.Size(50, 13)
        Me.label271.TabIndex = 54
        Me.label271.Text = "Data Bits"
        '
        'label270
        '
        Me.label270.AutoSize = True
        Me.label270.ForeColor = System.Drawing.Color.RoyalBlue
        Me.label270.Location = New System.Drawing.Point(35, 55)
        Me.label270.Name = "label270"
        Me.label270.Size = New System.Drawing.Size(58, 13)
        Me.label270.TabIndex = 53
        Me.label270.Text = "Baud Rate"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label35.Location = New System.Drawing.Point(35, 30)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 13)
        Me.Label35.TabIndex = 52
        Me.Label35.Text = "Station"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnClear)
        Me.TabPage2.Controls.Add(Me.btnSend)
        Me.TabPage2.Controls.Add(Me.txtSend)
        Me.TabPage2.Controls.Add(Me.txtRead)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(434, 378)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Communication"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(356, 351)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 14
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnSend
        '
        Me.btnSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSend.Enabled = False
        Me.btnSend.Location = New System.Drawing.Point(7, 351)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 23)
        Me.btnSend.TabIndex = 13
        Me.btnSend.Text = "Send"
        Me.btnSend.UseVisualStyleBackColor = True
        Me.btnSend.Visible = False
        '
        'txtSend
        '
        Me.txtSend.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSend.Location = New System.Drawing.Point(88, 353)
        Me.txtSend.Name = "txtSend"
        Me.txtSend.Size = New System.Drawing.Size(257, 20)
        Me.txtSend.TabIndex = 12
        Me.txtSend.Visible = False
        '
        'txtRead
        '
        Me.txtRead.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRead.Location = New System.Drawing.Point(5, 3)
        Me.txtRead.Multiline = True
        Me.txtRead.Name = "txtRead"
        Me.txtRead.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRead.Size = New System.Drawing.Size(426, 345)
        Me.txtRead.TabIndex = 11
        '
        'tspTool
        '
        Me.tspTool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbWrite, Me.tsbRead, Me.ToolStripSeparator4, Me.tsbPortSet, Me.ToolStripSeparator3, Me.tsbCon, Me.ToolStripSeparator8, Me.ToolStripLabel1, Me.txtTMOut})
        Me.tspTool.Location = New System.Drawing.Point(0, 24)
        Me.tspTool.Name = "tspTool"
        Me.tspTool.Size = New System.Drawing.Size(448, 25)
        Me.tspTool.TabIndex = 66
        Me.tspTool.Text = "ToolStrip1"
        '
        'tsbWrite
        '
        Me.tsbWrite.Enabled = False
        Me.tsbWrite.Image = CType(resources.GetObject("tsbWrite.Image"), System.Drawing.Image)
        Me.tsbWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbWrite.Name = "tsbWrite"
        Me.tsbWrite.Size = New System.Drawing.Size(55, 22)
        Me.tsbWrite.Text = "Write"
        Me.tsbWrite.ToolTipText = "Write Module Configuration"
        '
        'tsbRead
        '
        Me.tsbRead.Enabled = False
        Me.tsbRead.Image = CType(resources.GetObject("tsbRead.Image"), System.Drawing.Image)
        Me.tsbRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRead.Name = "tsbRead"
        Me.tsbRead.Size = New System.Drawing.Size(53, 22)
        Me.tsbRead.Text = "Read"
        Me.tsbRead.ToolTipText = "Read Module Configuration"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPortSet
        '
        Me.tsbPortSet.Image = CType(resources.GetObject("tsbPortSet.Image"), System.Drawing.Image)
        Me.tsbPortSet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPortSet.Name = "tsbPortSet"
        Me.tsbPortSet.Size = New System.Drawing.Size(108, 22)
        Me.tsbPortSet.Text = "Set Connection"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbCon
        '
        Me.tsbCon.Image = CType(resources.GetObject("tsbCon.Image"), System.Drawing.Image)
        Me.tsbCon.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCon.Name = "tsbCon"
        Me.tsbCon.Size = New System.Drawing.Size(72, 22)
        Me.tsbCon.Text = "Connect"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator8.Visible = False
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(60, 22)
        Me.ToolStripLabel1.Text = "TimeOut :"
        Me.ToolStripLabel1.Visible = False
        '
        'txtTMOut
        '
        Me.txtTMOut.Name = "txtTMOut"
        Me.txtTMOut.Size = New System.Drawing.Size(50, 25)
        Me.txtTMOut.Text = "2000"
        Me.txtTMOut.Visible = False
        '
        'msp1
        '
        Me.msp1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.HelpToolStripMenuItem})
        Me.msp1.Location = New System.Drawing.Point(0, 0)
        Me.msp1.Name = "msp1"
        Me.msp1.Size = New System.Drawing.Size(448, 24)
        Me.msp1.TabIndex = 5
        Me.msp1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExit})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem1.Text = "&File"
        '
        'tsmiExit
        '
        Me.tsmiExit.Name = "tsmiExit"
        Me.tsmiExit.Size = New System.Drawing.Size(92, 22)
        Me.tsmiExit.Text = "E&xit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiHelp, Me.ToolStripSeparator1, Me.tsmiAbout})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'tsmiHelp
        '
        Me.tsmiHelp.Image = CType(resources.GetObject("tsmiHelp.Image"), System.Drawing.Image)
        Me.tsmiHelp.Name = "tsmiHelp"
        Me.tsmiHelp.Size = New System.Drawing.Size(137, 22)
        Me.tsmiHelp.Text = "&View Help"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(134, 6)
        '
        'tsmiAbout
        '
        Me.tsmiAbout.Name = "tsmiAbout"
        Me.tsmiAbout.Size = New System.Drawing.Size(137, 22)
        Me.tsmiAbout.Text = "&About DP60"
        '
        'tmrClr
        '
        Me.tmrClr.Interval = 5000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.tspb1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 459)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(448, 22)
        Me.StatusStrip1.TabIndex = 74
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.AutoSize = False
        Me.ToolStripStatusLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(330, 17)
        Me.ToolStripStatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tspb1
        '
        Me.tspb1.AutoSize = False
        Me.tspb1.Maximum = 20
        Me.tspb1.Name = "tspb1"
        Me.tspb1.Size = New System.Drawing.Size(100, 16)
        Me.tspb1.Visible = False
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 57600
        Me.SerialPort1.DtrEnable = True
        Me.SerialPort1.RtsEnable = True
        '
        'tmrDelayConnect
        '
        Me.tmrDelayConnect.Interval = 5000
        '
        'tmrDispDelay
        '
        Me.tmrDispDelay.Interval = 1000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(448, 481)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.pnlBase)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DP60 Utility"
        Me.pnlBase.ResumeLayout(False)
        Me.pnlBase.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudRTUtout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.pnlFont.ResumeLayout(False)
        Me.pnlFont.PerformLayout()
        CType(Me.nudDigit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDigit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDigit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDigit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDigit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDigit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlValue.ResumeLayout(False)
        Me.pnlValue.PerformLayout()
        Me.pnlPoint.ResumeLayout(False)
        Me.pnlPoint.PerformLayout()
        CType(Me.nudPoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbSetLed.ResumeLayout(False)
        Me.gpbSetLed.PerformLayout()
        CType(Me.nudInten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbSetPort.ResumeLayout(False)
        Me.gpbSetPort.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tspTool.ResumeLayout(False)
        Me.tspTool.PerformLayout()
        Me.msp1.ResumeLayout(False)
        Me.msp1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlBase As System.Windows.Forms.Panel
    Friend WithEvents tspTool As System.Windows.Forms.ToolStrip
    Friend WithEvents msp1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents gpbSetPort As System.Windows.Forms.GroupBox
    Private WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbSetStation As System.Windows.Forms.ComboBox
    Private WithEvents cmbSetStopBit As System.Windows.Forms.ComboBox
    Private WithEvents cmbSetParity As System.Windows.Forms.ComboBox
    Private WithEvents cmbSetDataBit As System.Windows.Forms.ComboBox
    Private WithEvents cmbSetBaudRate As System.Windows.Forms.ComboBox
    Private WithEvents label273 As System.Windows.Forms.Label
    Private WithEvents label272 As System.Windows.Forms.Label
    Private WithEvents label271 As System.Windows.Forms.Label
    Private WithEvents label270 As System.Windows.Forms.Label
    Private WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents gpbSetLed As System.Windows.Forms.GroupBox
    Friend WithEvents nudInten As System.Windows.Forms.NumericUpDown
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents radUint As System.Windows.Forms.RadioButton
    Friend WithEvents radInt As System.Windows.Forms.RadioButton
    Friend WithEvents radFloat As System.Windows.Forms.RadioButton
    Friend WithEvents radFont As System.Windows.Forms.RadioButton
    Friend WithEvents radLong As System.Windows.Forms.RadioButton
    Friend WithEvents pnlFont As System.Windows.Forms.Panel
    Friend WithEvents pnlValue As System.Windows.Forms.Panel
    Friend WithEvents nudValue As System.Windows.Forms.NumericUpDown
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents nudDigit6 As System.Windows.Forms.NumericUpDown
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nudDigit5 As System.Windows.Forms.NumericUpDown
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nudDigit4 As System.Windows.Forms.NumericUpDown
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudDigit3 As System.Windows.Forms.NumericUpDown
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudDigit2 As System.Windows.Forms.NumericUpDown
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudDigit1 As System.Windows.Forms.NumericUpDown
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents pnlPoint As System.Windows.Forms.Panel
    Private WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents nudPoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents seg1 As Segment
    Friend WithEvents seg2 As Segment
    Friend WithEvents seg3 As Segment
    Friend WithEvents seg4 As Segment
    Friend WithEvents seg5 As Segment
    Friend WithEvents seg6 As Segment
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents radDisHd As System.Windows.Forms.RadioButton
    Friend WithEvents radEnHd As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents nudRTUtout As System.Windows.Forms.NumericUpDown
    Private WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtTMOut As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbCon As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmiExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrClr As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tspb1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents txtSend As System.Windows.Forms.TextBox
    Friend WithEvents txtRead As System.Windows.Forms.TextBox
    Friend WithEvents tsbWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnWrDisp As System.Windows.Forms.Button
    Friend WithEvents tsbPortSet As System.Windows.Forms.ToolStripButton
    Friend WithEvents tmrDelayConnect As System.Windows.Forms.Timer
    Friend WithEvents tmrDispDelay As System.Windows.Forms.Timer

End Class
