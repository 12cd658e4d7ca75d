<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConnect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConnect))
        Me.pnlBase = New System.Windows.Forms.Panel()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.radDef = New System.Windows.Forms.RadioButton()
        Me.radUser = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.cmbComm = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picDown = New System.Windows.Forms.PictureBox()
        Me.picUp = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gpbSetPort = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbSetStation = New System.Windows.Forms.ComboBox()
        Me.cmbSetStopBit = New System.Windows.Forms.ComboBox()
        Me.cmbSetParity = New System.Windows.Forms.ComboBox()
        Me.cmbSetDataBit = New System.Windows.Forms.ComboBox()
        Me.cmbSetBaudRate = New System.Windows.Forms.ComboBox()
        Me.label273 = New System.Windows.Forms.Label()
        Me.label272 = New System.Windows.Forms.Label()
        Me.label271 = New System.Windows.Forms.Label()
        Me.label270 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.pnlBase.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbSetPort.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBase
        '
        Me.pnlBase.Controls.Add(Me.btnApply)
        Me.pnlBase.Controls.Add(Me.radDef)
        Me.pnlBase.Controls.Add(Me.radUser)
        Me.pnlBase.Controls.Add(Me.Label5)
        Me.pnlBase.Controls.Add(Me.Panel7)
        Me.pnlBase.Controls.Add(Me.Label4)
        Me.pnlBase.Controls.Add(Me.Panel2)
        Me.pnlBase.Controls.Add(Me.gpbSetPort)
        Me.pnlBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBase.Location = New System.Drawing.Point(0, 0)
        Me.pnlBase.Name = "pnlBase"
        Me.pnlBase.Size = New System.Drawing.Size(253, 170)
        Me.pnlBase.TabIndex = 0
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(160, 135)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 91
        Me.btnApply.Text = "Close"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'radDef
        '
        Me.radDef.AutoSize = True
        Me.radDef.Checked = True
        Me.radDef.ForeColor = System.Drawing.Color.Black
        Me.radDef.Location = New System.Drawing.Point(170, 104)
        Me.radDef.Name = "radDef"
        Me.radDef.Size = New System.Drawing.Size(59, 17)
        Me.radDef.TabIndex = 89
        Me.radDef.TabStop = True
        Me.radDef.Text = "Default"
        Me.radDef.UseVisualStyleBackColor = True
        '
        'radUser
        '
        Me.radUser.AutoSize = True
        Me.radUser.ForeColor = System.Drawing.Color.Black
        Me.radUser.Location = New System.Drawing.Point(117, 104)
        Me.radUser.Name = "radUser"
        Me.radUser.Size = New System.Drawing.Size(47, 17)
        Me.radUser.TabIndex = 88
        Me.radUser.Text = "User"
        Me.radUser.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(100, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 86
        Me.Label5.Text = "Connection Mode"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel7.Controls.Add(Me.lbl1)
        Me.Panel7.Controls.Add(Me.cmbComm)
        Me.Panel7.Location = New System.Drawing.Point(29, 12)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(199, 36)
        Me.Panel7.TabIndex = 84
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.ForeColor = System.Drawing.Color.Blue
        Me.lbl1.Location = New System.Drawing.Point(21, 11)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(26, 13)
        Me.lbl1.TabIndex = 15
        Me.lbl1.Text = "Port"
        '
        'cmbComm
        '
        Me.cmbComm.ForeColor = System.Drawing.Color.RoyalBlue
        Me.cmbComm.FormattingEnabled = True
        Me.cmbComm.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cmbComm.Location = New System.Drawing.Point(108, 8)
        Me.cmbComm.Name = "cmbComm"
        Me.cmbComm.Size = New System.Drawing.Size(54, 21)
        Me.cmbComm.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(31, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 16)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "Dip SW"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Blue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.picDown)
        Me.Panel2.Controls.Add(Me.picUp)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(33, 80)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(56, 82)
        Me.Panel2.TabIndex = 59
        '
        'picDown
        '
        Me.picDown.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.picDown.Image = CType(resources.GetObject("picDown.Image"), System.Drawing.Image)
        Me.picDown.Location = New System.Drawing.Point(28, 42)
        Me.picDown.Name = "picDown"
        Me.picDown.Size = New System.Drawing.Size(16, 20)
        Me.picDown.TabIndex = 8
        Me.picDown.TabStop = False
        '
        'picUp
        '
        Me.picUp.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.picUp.Image = CType(resources.GetObject("picUp.Image"), System.Drawing.Image)
        Me.picUp.Location = New System.Drawing.Point(28, 23)
        Me.picUp.Name = "picUp"
        Me.picUp.Size = New System.Drawing.Size(16, 20)
        Me.picUp.TabIndex = 7
        Me.picUp.TabStop = False
        Me.picUp.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(28, 23)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 39)
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 23)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 39)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(29, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ON"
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
        Me.gpbSetPort.Enabled = False
        Me.gpbSetPort.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.gpbSetPort.Location = New System.Drawing.Point(17, 180)
        Me.gpbSetPort.Name = "gpbSetPort"
        Me.gpbSetPort.Size = New System.Drawing.Size(218, 158)
        Me.gpbSetPort.TabIndex = 58
        Me.gpbSetPort.TabStop = False
        Me.gpbSetPort.Text = "Current Port Setting"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label9.Location = New System.Drawing.Point(166, 30)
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
        Me.cmbSetStation.Location = New System.Drawing.Point(108, 27)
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
        Me.cmbSetStopBit.Location = New System.Drawing.Point(108, 127)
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
        Me.cmbSetParity.Location = New System.Drawing.Point(108, 102)
        Me.cmbSetParity.Name = "cmbSetParity"
        Me.cmbSetParity.Size = New System.Drawing.Size(63, 21)
        Me.cmbSetParity.TabIndex = 61
        '
        'cmbSetDataBit
        '
        Me.cmbSetDataBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSetDataBit.ForeColor = System.Drawing.Color.RoyalBlue
        Me.cmbSetDataBit.FormattingEnabled = True
        Me.cmbSetDataBit.Items.AddRange(New Object() {"7", "8"})
        Me.cmbSetDataBit.Location = New System.Drawing.Point(108, 77)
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
        Me.cmbSetBaudRate.Location = New System.Drawing.Point(108, 52)
        Me.cmbSetBaudRate.Name = "cmbSetBaudRate"
        Me.cmbSetBaudRate.Size = New System.Drawing.Size(66, 21)
        Me.cmbSetBaudRate.TabIndex = 59
        '
        'label273
        '
        Me.label273.AutoSize = True
        Me.label273.ForeColor = System.Drawing.Color.RoyalBlue
        Me.label273.Location = New System.Drawing.Point(23, 130)
        Me.label273.Name = "label273"
        Me.label273.Size = New System.Drawing.Size(44, 13)
        Me.label273.TabIndex = 56
        Me.label273.Text = "Stop Bit"
        '
        'label272
        '
        Me.label272.AutoSize = True
        Me.label272.ForeColor = System.Drawing.Color.RoyalBlue
        Me.label272.Location = New System.Drawing.Point(23, 105)
        Me.label272.Name = "label272"
        Me.label272.Size = New System.Drawing.Size(33, 13)
        Me.label272.TabIndex = 55
        Me.label272.Text = "Parity"
        '
        'label271
        '
        Me.label271.AutoSize = True
        Me.label271.ForeColor = System.Drawing.Color.RoyalBlue
        Me.label271.Location = New System.Drawing.Point(23, 80)
        Me.label271.Name = "label271"
        Me.label271.Size = New System.Drawing.Size(50, 13)
        Me.label271.TabIndex = 54
        Me.label271.Text = "Data Bits"
        '
        'label270
        '
        Me.label270.AutoSize = True
        Me.label270.ForeColor = System.Drawing.Color.RoyalBlue
        Me.label270.Location = New System.Drawing.Point(23, 55)
        Me.label270.Name = "label270"
        Me.label270.Size = New System.Drawing.Size(58, 13)
        Me.label270.TabIndex = 53
        Me.label270.Text = "Baud Rate"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label35.Location = New System.Drawing.Point(23, 30)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 13)
        Me.Label35.TabIndex = 52
        Me.Label35.Text = "Station"
        '
        'frmConnect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(253, 170)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlBase)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmConnect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Connection"
        Me.pnlBase.ResumeLayout(False)
        Me.pnlBase.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbSetPort.ResumeLayout(False)
        Me.gpbSetPort.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBase As System.Windows.Forms.Panel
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
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents cmbComm As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents radDef As System.Windows.Forms.RadioButton
    Friend WithEvents radUser As System.Windows.Forms.RadioButton
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picDown As System.Windows.Forms.PictureBox
    Friend WithEvents picUp As System.Windows.Forms.PictureBox
End Class
