Imports DP60Stub

''' <summary>
''' The program's jobs against the DP60 stand-in, which serves COM3 in the working folder.
''' </summary>
Public Class DeviceTests
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run in order, so Dp60Device's COM3 link and SERIALCOMM registry value
    ''' exist before the main form is created and shown. xUnit builds a new test class instance, and
    ''' so a new device, for each test.
    ''' </summary>
    Private ReadOnly device As New Dp60Device(Environment.CurrentDirectory, 3)
    Private ReadOnly frm As frmMain = ShowMain()

    ''' <summary>
    ''' The form closes first. Disposing the device then stops its serve thread, closes both
    ''' pseudo-terminal ends and deletes the COM3 link, so the next test creates them again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Close()
        device.Dispose()
    End Sub

    ''' <summary>
    ''' Port "3" matches the device's COM3. The caption turning to Disconnect is the only sign of
    ''' success this helper checks.
    ''' </summary>
    Private Sub Connect()
        frm.SerialUse.Port = "3"
        frm.tsbCon.PerformClick()
        Assert.Equal("Disconnect", frm.tsbCon.Text)
    End Sub

    ''' <summary>
    ''' Gives an inclusive range of the device's registers as Integers, so Assert.Equal can compare
    ''' them with Integer array literals. For example, Registers(&amp;H14, &amp;H1B) gives the eight
    ''' configuration values.
    ''' </summary>
    Private Function Registers(ByVal first As Integer, ByVal last As Integer) As Integer()
        Return Enumerable.Range(first, last - first + 1).Select(Function(r) CInt(device.Registers(r))).ToArray()
    End Function

    <Fact>
    Public Sub SetConnectionListsThePortAndStoresIt()
        Dim dlg As New frmConnect
        dlg.Show()
        Application.DoEvents()
        ' The device writes one SERIALCOMM value, naming COM3, and the list is expected to show
        ' just "3".
        Assert.Equal({"3"}, dlg.cmbComm.Items.Cast(Of String)().ToArray())
        dlg.cmbComm.SelectedIndex = 0
        dlg.btnApply.PerformClick()
        Assert.Equal("3", frm.SerialUse.Port)
        Assert.Equal(clsSerial.enmConnectionMode.Default_, frm.SerialUse.ConnectionMode)
    End Sub

    <Fact>
    Public Sub ConnectShowsTheModuleConfigAndDisconnectCloses()
        Connect()
        Assert.True(frm.SerialPort1.IsOpen)
        ' These values follow the device's power-on registers: baud index 6 gives 57600, intensity
        ' 0019 is 7, RTU timeout 001B is 20, and hold mode 001A is 1, which selects radEnHd.
        Assert.Equal(57600, frm.SerialPort1.BaudRate)
        Assert.True(frm.tsbWrite.Enabled AndAlso frm.tsbRead.Enabled AndAlso frm.btnWrDisp.Enabled)
        Assert.False(frm.tsbPortSet.Enabled)
        ' The stand-in's own intensity, RTU timeout and hold mode.
        Assert.Equal(7D, frm.nudInten.Value)
        Assert.Equal(20D, frm.nudRTUtout.Value)
        Assert.True(frm.radEnHd.Checked)

        frm.tsbCon.PerformClick()
        Assert.Equal("Connect", frm.tsbCon.Text)
        Assert.False(frm.SerialPort1.IsOpen)
        Assert.False(frm.tsbWrite.Enabled OrElse frm.tsbRead.Enabled OrElse frm.btnWrDisp.Enabled)

        ' User settings open the port with the user's line settings and station.
        frm.SerialUse.ConnectionMode = clsSerial.enmConnectionMode.User
        frm.SerialUse.Baud(clsSerial.enmMode.PC) = 9600
        frm.SerialUse.Parity = clsSerial.enmParity.Odd
        Connect()
        ' Both values come from SerialUse, not from the module, whose registers still hold baud
        ' index 6 and parity 0.
        Assert.Equal(9600, frm.SerialPort1.BaudRate)
        Assert.Equal(IO.Ports.Parity.Odd, frm.SerialPort1.Parity)
    End Sub

    <Fact>
    Public Sub ReadReloadsTheConfigTab()
        Connect()
        ' Changing the controls and then reading must bring back 7 and hold enabled, so Read
        ' refills the tab from registers 0014..001B.
        frm.nudInten.Value = 2
        frm.radDisHd.Checked = True
        frm.tsbRead.PerformClick()
        Assert.Equal(7D, frm.nudInten.Value)
        Assert.True(frm.radEnHd.Checked)
        Assert.Equal("Successfully. Load Config Module.", frm.ToolStripStatusLabel3.Text)
    End Sub

    <Fact>
    Public Sub WriteSendsTheConfigTabAndWaitsForTheReboot()
        Connect()
        Member(Of ComboBox)(frm, "cmbSetBaudRate").SelectedIndex = 3
        Member(Of ComboBox)(frm, "cmbSetDataBit").SelectedIndex = 0
        Member(Of ComboBox)(frm, "cmbSetParity").SelectedIndex = 2
        Member(Of ComboBox)(frm, "cmbSetStopBit").SelectedIndex = 1
        frm.nudInten.Value = 12
        frm.nudRTUtout.Value = 30
        frm.radDisHd.Checked = True
        frm.tsbWrite.PerformClick()

        ' Station stays 1. The others are baud index 3, data bits 7, parity 2, stop bits 2,
        ' intensity 12, hold 0 from radDisHd, and timeout 30.
        Assert.Equal({1, 3, 7, 2, 2, 12, 0, 30}, Registers(&H14, &H1B))
        ' One progress step a second through the 5 s reboot.
        Assert.Equal(5, frm.tspb1.Maximum)
        Assert.Equal("Successfully. Write Config Module.", frm.ToolStripStatusLabel3.Text)
        Assert.True(frm.tsbWrite.Enabled)
    End Sub

    <Fact>
    Public Sub WriteDisplayReachesTheModuleInEachMode()
        Connect()
        Dim nuds As NumericUpDown() = {frm.nudDigit1, frm.nudDigit2, frm.nudDigit3, frm.nudDigit4, frm.nudDigit5, frm.nudDigit6}
        For i As Integer = 0 To 5
            nuds(i).Value = i + 1
        Next
        frm.btnWrDisp.PerformClick()
        ' Digit 1's code lands in register 000C and digit 6's in 0007, so the digits go to the
        ' registers in reverse order.
        Assert.Equal({6, 5, 4, 3, 2, 1}, Registers(7, &HC))

        frm.radInt.Checked = True
        frm.nudValue.Value = -2
        frm.btnWrDisp.PerformClick()
        ' -2 is stored as its 16-bit two's complement, FFFE.
        Assert.Equal(&HFFFE, CInt(device.Registers(0)))

        frm.radUint.Checked = True
        frm.nudValue.Value = 65535
        frm.btnWrDisp.PerformClick()
        Assert.Equal(&HFFFF, CInt(device.Registers(1)))

        frm.radLong.Checked = True
        frm.nudValue.Value = 123456
        frm.btnWrDisp.PerformClick()
        ' 123456 is 0001E240. The low word E240 goes to register 2 and the high word 1 to register
        ' 3.
        Assert.Equal({&HE240, 1}, Registers(2, 3))

        frm.radFloat.Checked = True
        frm.nudValue.Value = 1234.5D
        frm.btnWrDisp.PerformClick()
        ' 1234.5 as a Single is 449A5000: 5000 goes to register 4, 449A to register 5, and
        ' register 6 holds 1 decimal place.
        Assert.Equal({&H5000, &H449A, 1}, Registers(4, 6))
    End Sub

    <Fact>
    Public Sub CommunicationTabLogsFramesAndClears()
        Connect()
        ' This is the read sent on connect: station 01, function 03, address 0014, count 8. E0 is
        ' 256 minus the byte sum 0x20.
        Assert.Contains("<< :010300140008E0", frm.txtRead.Text)
        ' The reply has 0x10 data bytes holding the eight power-on registers. C0 is 256 minus
        ' their byte sum 0x40.
        Assert.Contains(">> :01031000010006000800000001000700010014C0", frm.txtRead.Text)
        frm.TabControl1.SelectedIndex = 1
        ' A Debug frame is sent as typed, from its function code on; the designer hides Send.
        frm.btnSend.Visible = True
        frm.txtTMOut.Text = "300"
        frm.txtSend.Text = "0300140001"
        frm.btnSend.PerformClick()
        ' The form prefixes station 01. The reply carries 2 bytes, register 0014's value 0001, and
        ' F9 = 256 − 7.
        Assert.Contains(">> :0103020001F9", frm.txtRead.Text)
        frm.txtSend.Text = "03"
        frm.btnSend.PerformClick()
        ' A frame with only a function code is shorter than the 15 characters Answer accepts, so
        ' no reply comes and the 300 ms timeout fires.
        Assert.Equal("Error! SendCommand : TimeOut Error", frm.ToolStripStatusLabel3.Text)
        frm.btnClear.PerformClick()
        Assert.Equal("", frm.txtRead.Text)
    End Sub

    <Fact>
    Public Sub SendCommandTimesOutWhenNoStationAnswers()
        Connect()
        frm.SerialUse.ConnectionMode = clsSerial.enmConnectionMode.User
        frm.SerialUse.Station = 2
        Assert.Equal("", frm.SendCommand(frmMain.enmCommandType.Read, "00140008", 300))
        Assert.Equal("Error! SendCommand : TimeOut Error", frm.ToolStripStatusLabel3.Text)
        ' DF is 256 − 0x21. Answer replies only to the station in register 0014, which is 1, so
        ' this frame is ignored.
        Assert.Contains("<< :020300140008DF", frm.txtRead.Text)
    End Sub

    <Fact>
    Public Sub SendCommandRefusesBadFramesAndAClosedPort()
        Assert.Equal("", frm.SendCommand(frmMain.enmCommandType.Write, "000000010001", 300))
        Assert.Equal("Device port not open", frm.ToolStripStatusLabel3.Text)
        Connect()
        frm.txtRead.Text = ""
        ' Data that doesn't fill the count, and a count over 123, are refused before sending.
        Assert.Equal("", frm.SendCommand(frmMain.enmCommandType.Write, "00000002" & "0001", 300))
        Assert.Equal("Error! SendCommand : Data Incorrect", frm.ToolStripStatusLabel3.Text)
        Assert.Equal("", frm.SendCommand(frmMain.enmCommandType.Read, "00000124", 300))
        Assert.Equal("Data Incorrect : Quantity out of range", frm.ToolStripStatusLabel3.Text)
        ' The log was cleared after connecting, so no "<<" entry means neither refused frame was
        ' sent.
        Assert.DoesNotContain("<<", frm.txtRead.Text)
    End Sub
End Class
