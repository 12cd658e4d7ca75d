''' <summary>
''' Main window of a utility that talks to a display module over a serial port, using ASCII frames
''' that start with ":" and end with a two-character checksum and CRLF. Connecting opens SerialPort1
''' with either the user settings or the default settings, then reads the module's eight
''' configuration registers into data, which RefreshControl copies into the setting controls.
''' Writing goes the other way: from the controls into data, then one Write frame, then a timed wait
''' while the module reboots. Every module exchange goes through SendCommand, which builds the
''' frame, polls for a reply until CRLF arrives or Timer1 sets timeOutFlag, checks the reply and
''' logs both directions in txtRead. The display section shows nudValue or six font codes on the
''' on-screen segments in segs, and sends the same values to the module's display registers.
''' </summary>
Public Class frmMain
    Public Shared ReadOnly ProgramName As String = "DP60 Utility"
    Dim InitialFileHelp As String = "DP60-Utility_Document.pdf"
    ''' <summary>
    ''' Shared between Timer1_Tick, which sets it, and the polling loop in SendCommand, which stops
    ''' waiting once it is True.
    ''' </summary>
    Public timeOutFlag As Boolean = False
    ''' <summary>
    ''' data holds the module configuration and the last display values in both directions. segs is
    ''' empty until frmMain_Load adds seg1 to seg6, so segs(0) is seg1.
    ''' </summary>
    Dim data As New clsDataCfg, segs As New List(Of Segment)
    ''' <summary>
    ''' Port number, station and line settings chosen by the user. Its ConnectionMode decides
    ''' whether these or frmConnect.DefaultSerial are used for opening the port and addressing
    ''' frames.
    ''' </summary>
    Friend SerialUse As New clsSerial

    '*************************************
#Region " Value Change "
    '*************************************
    Private Sub nudDigit1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDigit1.ValueChanged
        ' Each digit spinner drives its own segment directly, so the preview changes while the
        ' user edits the font code.
        seg1.FontCode = Convert.ToInt16(nudDigit1.Value)
    End Sub

    Private Sub nudDigit2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDigit2.ValueChanged
        seg2.FontCode = Convert.ToInt16(nudDigit2.Value)
    End Sub

    Private Sub nudDigit3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDigit3.ValueChanged
        seg3.FontCode = Convert.ToInt16(nudDigit3.Value)
    End Sub

    Private Sub nudDigit4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDigit4.ValueChanged
        seg4.FontCode = Convert.ToInt16(nudDigit4.Value)
    End Sub

    Private Sub nudDigit5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDigit5.ValueChanged
        seg5.FontCode = Convert.ToInt16(nudDigit5.Value)
    End Sub

    Private Sub nudDigit6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDigit6.ValueChanged
        seg6.FontCode = Convert.ToInt16(nudDigit6.Value)
    End Sub

    Private Sub nudPoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudPoint.ValueChanged
        ' Changing the number of decimals changes how nudValue is formatted, so the segment
        ' preview is rebuilt straight away.
        nudValue.DecimalPlaces = Convert.ToInt32(nudPoint.Value)
        ' Called with Nothing arguments because nudValue_ValueChanged ignores sender and e.
        nudValue_ValueChanged(Nothing, Nothing)
    End Sub

    Private Sub radFloat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFloat.CheckedChanged
        pnlFont.Visible = False
        pnlValue.Visible = True

        pnlPoint.Visible = True
        ' Setting nudPoint to 1 may raise nudPoint_ValueChanged, which also redraws the preview.
        ' The explicit call below covers the case where the value was already 1.
        nudPoint.Value = 1
        ' These limits keep the formatted text within six digit positions plus a point. For
        ' example, "-99999.99" is cut to "-99999." by the preview.
        nudValue.Maximum = 999999.99
        nudValue.Minimum = -99999.99
        nudValue_ValueChanged(Nothing, Nothing)
    End Sub

    Private Sub radInt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radInt.CheckedChanged
        pnlFont.Visible = False
        pnlValue.Visible = True

        pnlPoint.Visible = False
        nudPoint.Value = 0
        ' Int16 limits, so the Convert.ToInt16 in btnWrDisp_Click cannot overflow for this mode.
        nudValue.Maximum = 32767
        nudValue.Minimum = -32768
        nudValue_ValueChanged(Nothing, Nothing)
    End Sub

    Private Sub radUint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radUint.CheckedChanged
        pnlFont.Visible = False
        pnlValue.Visible = True

        pnlPoint.Visible = False
        nudPoint.Value = 0
        ' UInt16 limits, matching Convert.ToUInt16 in btnWrDisp_Click.
        nudValue.Maximum = 65535
        nudValue.Minimum = 0
        nudValue_ValueChanged(Nothing, Nothing)
    End Sub

    Private Sub radLong_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radLong.CheckedChanged
        pnlFont.Visible = False
        pnlValue.Visible = True

        pnlPoint.Visible = False
        nudPoint.Value = 0
        ' Bounded by the six digit positions rather than by the Int32 range: "-99999" and "999999"
        ' are both six characters.
        nudValue.Maximum = 999999
        nudValue.Minimum = -99999
        nudValue_ValueChanged(Nothing, Nothing)
    End Sub

    Private Sub radFont_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFont.CheckedChanged
        pnlFont.Visible = True
        pnlValue.Visible = False

        ' Font mode hides the value panel, so the segments are reloaded from the six spinners to
        ' replace the last value preview.
        seg1.FontCode = Convert.ToInt16(nudDigit1.Value)
        seg2.FontCode = Convert.ToInt16(nudDigit2.Value)
        seg3.FontCode = Convert.ToInt16(nudDigit3.Value)
        seg4.FontCode = Convert.ToInt16(nudDigit4.Value)
        seg5.FontCode = Convert.ToInt16(nudDigit5.Value)
        seg6.FontCode = Convert.ToInt16(nudDigit6.Value)
    End Sub

    Private Sub nudValue_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudValue.ValueChanged
        Dim seg As Segment, intCal As Integer, intCalLetter As Integer, intSize As Integer
        Dim strTmp As String
        ' en-US formatting guarantees "." as the decimal separator, which the point search and the
        ' loop below rely on.
        Dim provider As New System.Globalization.CultureInfo("en-US", True)

        ' For example, 123.4 with one decimal place gives "123.4", and -5 with zero decimal places
        ' gives "-5".
        strTmp = nudValue.Value.ToString("F" & nudPoint.Value.ToString, provider)

        ' Six segments are available. A point does not use a position of its own because it shares
        ' a segment with the digit before it, so text containing a point may be one character
        ' longer.
        intSize = 6
        If strTmp.IndexOf(".") <= intSize And strTmp.IndexOf(".") > -1 Then
            intSize += 1
        End If

        ' Extra characters are dropped from the right. For example, "999999.99" (point at index 6,
        ' limit 7) becomes "999999.".
        If strTmp.Length > intSize Then
            strTmp = strTmp.Remove(intSize)
        End If

        ' Clears every segment first, so digits left over from a longer previous value do not stay
        ' visible.
        For Each seg In segs
            seg.SetStr = ""
        Next

        ' The text is read right to left while segments are filled from segs(0) upward, so seg1
        ' shows the rightmost character. For "123.4": seg1="4", seg2="3.", seg3="2", seg4="1", and
        ' seg5 and seg6 stay blank.
        intCalLetter = 0
        intCal = strTmp.Length - 1
        Do Until intCal < 0
            If strTmp(intCal) = "." Then
                ' The point is joined with the digit on its left into one segment, and the extra
                ' decrement skips that digit.
                segs(intCalLetter).SetStr = strTmp(intCal - 1) & strTmp(intCal)
                intCalLetter += 1
                intCal -= 1
            Else
                segs(intCalLetter).SetStr = strTmp(intCal)
                intCalLetter += 1
            End If

            intCal -= 1
        Loop
    End Sub
#End Region

    '*************************************
#Region " Form event "
    '*************************************
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the port when the window closes. ClosePort reports close failures itself.
        ClosePort()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer
        Me.segs.Add(seg1)
        Me.segs.Add(seg2)
        Me.segs.Add(seg3)
        Me.segs.Add(seg4)
        Me.segs.Add(seg5)
        Me.segs.Add(seg6)
        ' Dims the unlit parts of every segment to a dark grey.
        For Each seg As Segment In Me.segs
            seg.HideColor = Color.FromArgb(40, 40, 40)
        Next
        ' Fills the station list with "00" to "FF", 256 entries, so each SelectedIndex equals the
        ' station number. RefreshControl and tsbWrite_Click depend on this.
        i = 0
        Do
            Me.cmbSetStation.Items.Add(Hex(i).PadLeft(2, "0"))
            i += 1
        Loop Until i > 255
        ' Shows whatever data holds before any module has been read.
        RefreshControl()
    End Sub
#End Region

    '*************************************
#Region " Connect function "
    '*************************************
    Private Function OpenPort(ByVal serialNew As clsSerial) As Boolean
        Try
            ' Strips any "COM" the user typed and adds it back, so "3" and "COM3" both open COM3.
            ' The name always comes from SerialUse, while the line settings come from serialNew.
            SerialPort1.PortName = "COM" & SerialUse.Port.Replace("COM", "")
            With serialNew
                SerialPort1.BaudRate = .Baud(clsSerial.enmMode.PC)
                SerialPort1.DataBits = .DataBit(clsSerial.enmMode.PC)
                SerialPort1.Parity = .Parity
                SerialPort1.StopBits = .StopBit(clsSerial.enmMode.PC)
            End With
            Try
                ' The inner Try separates a port that will not open, which only updates the status
                ' bar, from errors while applying settings, which also show a message box.
                SerialPort1.Open()
                ShowTssl("Connect Module Successful.")
                Return True
            Catch ex As Exception
                ShowTssl("Can't Open Port.")
                Return False
            End Try
        Catch ex As Exception
            MessageBox.Show("Error! Func OpenPort : " & ex.Message, "Error! - " & frmMain.ProgramName)
            ShowTssl("Error! Function OpenPort." & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only the port settings button stays usable while disconnected. Every command that needs the
    ''' module is enabled only while connected.
    ''' </summary>
    Public Sub DisplayConON(ByVal bolStatus As Boolean)
        If bolStatus = True Then
            tsbCon.Text = "Disconnect"
            tsbCon.Image = My.Resources.PngCon
            tsbPortSet.Enabled = False
            btnSend.Enabled = True
            tsbWrite.Enabled = True
            tsbRead.Enabled = True
            btnWrDisp.Enabled = True
        ElseIf bolStatus = False Then
            tsbCon.Text = "Connect"
            tsbCon.Image = My.Resources.PngDiscon
            tsbPortSet.Enabled = True
            btnSend.Enabled = False
            tsbWrite.Enabled = False
            tsbRead.Enabled = False
            btnWrDisp.Enabled = False
        End If
    End Sub

    Private Sub tsbCon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCon.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The button caption doubles as the connection state, so DisplayConON must keep it
            ' exactly "Connect" or "Disconnect".
            If tsbCon.Text = "Connect" Then
                ' IsNumeric rejects values such as "COM3", so SerialUse.Port must hold only the
                ' port number.
                If SerialUse.Port = "" OrElse Not (IsNumeric(SerialUse.Port)) Then
                    MessageBox.Show("Please insert comm port.", "Warning! - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                Dim serialUsing As clsSerial

                If SerialUse.ConnectionMode = clsSerial.enmConnectionMode.User Then
                    serialUsing = SerialUse
                Else
                    serialUsing = frmConnect.DefaultSerial
                End If

                ' A connection counts as made only when the port opens and the module also answers
                ' the configuration read. Otherwise the port is closed again.
                If Not OpenPort(serialUsing) Then
                    ClosePort()
                    GoTo TheEndOpen
                End If

                If ReadModuleConfig() Then
                    DisplayConON(True)
                    ShowTssl("Connect module succeeded.")
                    RefreshControl()
                Else
                    ClosePort()
                    MessageBox.Show("Not Successfully. Load Config Module", "Load Config Module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ShowTssl("Not Successfully. Load Config Module")
                End If
TheEndOpen:
            ElseIf tsbCon.Text = "Disconnect" Then
                Try
                    If SerialPort1.IsOpen = True Then
                        SerialPort1.Close()
                        ShowTssl("Disconnect module succeeded.")
                    End If
                Catch ex As Exception When Err.Number = 57
                    SerialPort1.Close()
                    ShowTssl("Disconnect module succeeded.")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error! Port Close - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Call DisplayConON(False)
                End Try
            End If
        Catch ex As Exception
            ' Any unexpected failure while connecting or disconnecting leaves the port closed, the
            ' buttons in the disconnected state and the message shown.
            Try
                If SerialPort1.IsOpen = True Then
                    SerialPort1.Close()
                End If
            Catch ex2 As Exception When Err.Number = 57
                SerialPort1.Close()
            Catch ex2 As Exception
                MessageBox.Show(ex2.Message, "Error! Port Close - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Call DisplayConON(False)
                MessageBox.Show(ex.Message, "Error! - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ShowTssl(ex.Message)
            End Try
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tmrClr_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrClr.Tick
        ' One-shot timer. It clears the status text once and then stops itself.
        ToolStripStatusLabel3.Text = ""
        tmrClr.Enabled = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Marks that a SendCommand wait has run out. The loop only sees this because it calls
        ' Application.DoEvents.
        timeOutFlag = True
    End Sub

    '----- Port Event -----
    Private Sub ClosePort()
        Try
            ' Uses the same error 57 rule as the Disconnect branch, without a success message.
            If SerialPort1.IsOpen = True Then SerialPort1.Close()
        Catch ex As Exception When Err.Number = 57
            SerialPort1.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error! Port Close - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub ShowTssl(ByVal strDisplay As String)
        ' Stopping and restarting tmrClr restarts its interval, so each new message stays for a
        ' full interval instead of being cleared by an older pending tick.
        tmrClr.Enabled = False
        ToolStripStatusLabel3.Text = strDisplay
        tmrClr.Enabled = True
    End Sub
#End Region

    '*************************************
#Region " Menu Strip "
    '*************************************
    Private Sub tsmiExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiExit.Click
        End
    End Sub
#End Region


    '*************************************
#Region " Debug "
    '*************************************

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        ' Sends txtSend as the body of a raw frame. SendCommand adds the station, the checksum and
        ' CRLF, and the reply text is logged but discarded here.
        SendCommand(enmCommandType.Debug, txtSend.Text)
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtRead.Text = ""
    End Sub

    ''' <summary>
    ''' Read is sent as function code "03" and Write as "10". Debug sends the body as typed.
    ''' </summary>
    Public Enum enmCommandType As Byte
        Read = 0
        Write = 1
        Debug = 2
    End Enum
    ''' <summary>
    ''' Returns "OK" for an accepted Write, the data hex text for a Read, or the reply body for
    ''' Debug. It returns "" on any failure or when no reply is awaited (timeout 0). A timeout of -1
    ''' takes the value from txtTMOut in milliseconds.
    ''' </summary>
    Public Function SendCommand(ByVal CmdType As enmCommandType, ByVal strOut As String, Optional ByVal intTmOut As Integer = -1) As String
        Dim strTmp As String, strID As String, strRtn As String, strRead As String = ""
        Dim strConfirm As String, strStation As String, ushrCnt As UShort
        Dim intCount As Integer
        Dim intStation As Byte = 1
        ' The station address follows the same choice between user and default settings as the
        ' port settings in tsbCon_Click.
        If SerialUse.ConnectionMode = clsSerial.enmConnectionMode.Default_ Then
            intStation = frmConnect.DefaultSerial.Station
        Else
            intStation = SerialUse.Station
        End If

        If intTmOut = -1 Then
            Try
                intTmOut = Integer.Parse(txtTMOut.Text)
            Catch ex As Exception
                ShowTssl("Error! SendCommand : " & ex.Message)
                Return ""
            End Try
        End If

        strTmp = ""
        strConfirm = ""
        strID = ""
        ' Station as two uppercase hex digits. For example, station 10 becomes "0A".
        strStation = Hex(intStation).PadLeft(2, "0")
        ' The register count is read as four decimal digits at positions 4 to 7 of strOut. For
        ' example, "00140008" gives 8. A Debug frame is sent as typed and has no count here.
        If CmdType <> enmCommandType.Debug Then ushrCnt = UShort.Parse(strOut.Substring(4, 4))


        ' 123 registers is the upper limit. Debug frames keep a count of 0 and always pass.
        If ushrCnt > 123 Then
            ShowTssl("Data Incorrect : Quantity out of range")
            Return ""
        End If

        If SerialPort1.IsOpen Then
            ' Discards any unread input so that earlier bytes are not taken as part of this reply.
            SerialPort1.ReadExisting()
            strTmp = strStation
            ' ":010010000004280A" & vbCrLf, count : 4, first : 0, Qunt : 28, Checksum : 0A /// Reply :010010080A" & chkSum & vbCrLf
            Try
                Select Case CmdType
                    Case enmCommandType.Write
                        ' The request holds 8 characters of address and count plus 4 hex
                        ' characters per register. For "00140008", 32 data characters are needed,
                        ' 40 in total.
                        intCount = ushrCnt * 4 + 8
                        If strOut.Length <> intCount Then Err.Raise(5001, , "Data Incorrect")
                        ' The byte count is inserted after address and count: 8 registers gives
                        ' Hex(16) = "10". Station 1 then yields "0110" & "00140008" & "10" & data.
                        strTmp += "10" & strOut.Substring(0, 8) & Hex(ushrCnt * 2).PadLeft(2, "0") & strOut.Substring(8)
                    Case enmCommandType.Read
                        strTmp += "03" & strOut.Substring(0, 8)
                    Case enmCommandType.Debug
                        strTmp += strOut
                End Select
                ' The checksum covers station through payload but not the leading ":". The line
                ' ends with CRLF.
                strTmp = ":" & strTmp & CheckSum(strTmp)
                SerialPort1.Write(strTmp & vbCrLf)
                txtRead.Text &= vbCrLf & "(" & Format(Now, "HH:mm:ss") & ")  << " & strTmp
                If strOut.Length > 100 Then strTmp = strTmp.Substring(0, 100)
                ToolStripStatusLabel3.Text = "Send :> " & strTmp

                ' A timeout of 0 means send only: the flag is set before the loop, so the loop
                ' never runs and the function returns "" after logging.
                If intTmOut = 0 Then
                    timeOutFlag = True
                    Timer1.Enabled = False
                Else
                    Timer1.Interval = intTmOut
                    timeOutFlag = False
                    Timer1.Enabled = True
                End If


                ' Polls the port until a CRLF arrives or the timeout flag is set.
                Do Until timeOutFlag = True
                    strRead = SerialPort1.ReadExisting

                    strConfirm &= strRead
                    If strRead = "" Then
                        ' While bytes keep arriving the timer stays stopped, and it restarts when
                        ' a read comes back empty. The timeout therefore counts silence after the
                        ' last data rather than total time.
                        Timer1.Enabled = True
                    Else
                        Timer1.Enabled = False
                    End If
                    If strConfirm.Contains(vbCrLf) Then Exit Do
                    ' Lets Timer1 tick and keeps the window responsive. Without this the flag
                    ' could never become True.
                    Application.DoEvents()
                Loop
                Timer1.Enabled = False

                ' Err.Raise turns each check failure into an exception that reaches the general
                ' Catch below, which reports it and returns "".
                If timeOutFlag = True AndAlso intTmOut <> 0 Then Err.Raise(5000, , "TimeOut Error") : GoTo TheEnd
                If intTmOut = 0 Then Return ""
                ' Drops the final CRLF. Then anything before the first ":" is discarded, the
                ' checksum over the rest is verified and removed, and the station prefix must
                ' match the one sent.
                strConfirm = strConfirm.Substring(0, strConfirm.Length - 2)
                strRtn = strConfirm
                If strRtn.Contains(":") = False Then Err.Raise(5001, , "Data Incorrect")

                strRtn = strRtn.Substring(strRtn.IndexOf(":", 0) + 1)
                If TestCheckSum(strRtn) = False Then Err.Raise(5002, , "Check Sum Fail")
                strRtn = strRtn.Substring(0, strRtn.Length - 2)
                If strRtn.StartsWith(strStation) = False Then Err.Raise(5001, , "Data Incorrect")
                strRtn = strRtn.Substring(2)
                ' Response --> 10 003C 0004
                Select Case CmdType
                    Case enmCommandType.Write
                        ' A Write reply must echo the function code, address and count. For
                        ' "00140008" the expected body is "1000140008".
                        If strRtn <> ("10" & strOut.Substring(0, 8)) Then Err.Raise(5001, , "Data Incorrect") Else : strID = "OK"
                    Case enmCommandType.Read
                        ' A Read reply starts with "03" and the byte count. For 8 registers it is
                        ' "0310", and the register data starts at index 4.
                        If strRtn.Substring(0, 4) <> "03" & Hex(ushrCnt * 2).PadLeft(2, "0") Then Err.Raise(5001, , "Data Incorrect") Else : strID = strRtn.Substring(4)
                    Case enmCommandType.Debug
                        strID = strRtn
                End Select
                ' The status bar shows at most 100 characters of the reply.
                If strConfirm.Length < 100 Then
                    ToolStripStatusLabel3.Text = "Recieve :> " & strConfirm
                Else
                    ToolStripStatusLabel3.Text = "Recieve :> " & strConfirm.Substring(0, 100) & "..."
                End If

            Catch ex As Exception When Err.Number = 57
                ' Error number 57 gets its own message asking the user to reopen the port. Every
                ' other failure reports its message.
                ShowTssl("Status Connection : Fail. Please Close Port and Open Port Again. Then Try Again.")
                Return ""
            Catch ex As Exception
                ShowTssl("Error! SendCommand : " & ex.Message)
                Return ""
            Finally
                Try
                    ' Runs on success, failure and timeout alike, so the log always shows what was
                    ' received, even a partial reply.
                    txtRead.AppendText(vbCrLf & "(" & Format(Now, "HH:mm:ss") & ")  " & ">> " & strConfirm)
                    intCount = Len(txtRead.Text)
                    ' Once the log passes 65535 characters, only its last 32768 characters are
                    ' kept.
                    If intCount > UShort.MaxValue Then txtRead.Text = txtRead.Text.Substring(intCount - Short.MaxValue - 1)
                Catch ex As Exception
                    txtRead.Text = ""
                End Try
            End Try
            Return strID
        Else
            ShowTssl("Device port not open")
        End If
TheEnd:
        Return ""
    End Function
#End Region

    '*************************************
#Region " Read Module "
    '*************************************

    Private Sub tsbRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRead.Click
        Me.Cursor = Cursors.WaitCursor
        ' The button is disabled during the read so a second click cannot start an overlapping
        ' exchange while DoEvents runs.
        tsbRead.Enabled = False
        Try
            If ReadModuleConfig() Then
                ShowTssl("Successfully. Load Config Module.")
                RefreshControl()
            Else
                MessageBox.Show("Not Successfully. Load Config Module", "Load Config Module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ShowTssl("Not Successfully. Load Config Module")
            End If
        Catch ex As Exception
            ShowTssl("Error! Sub tsmiRead_Click : " & ex.Message)
        Finally
            tsbRead.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Function ReadModuleConfig() As Boolean
        Dim strStr As String

        Try
            ' Eight registers from address 0014, in WriteModule's order: station, baud, data bits,
            ' parity, stop bits, intensity, hold mode, RTU timeout.
            strStr = SendCommand(enmCommandType.Read, "00140008", 3000)
            ' An empty result covers timeouts, bad checksums and wrong replies, which SendCommand
            ' has already reported.
            If strStr = "" Then Return False

            With data.Serial
                ' The second argument selects a register by its position in the reply, following
                ' the order in the comment above. Serial values are stored through Device mode
                ' here, while RefreshControl reads them back through Display mode.
                .Station = HexSubShort(strStr, 0)
                .Baud(clsSerial.enmMode.Device) = HexSubShort(strStr, 1)
                .DataBit(clsSerial.enmMode.Device) = HexSubShort(strStr, 2)
                .Parity = HexSubShort(strStr, 3)
                .StopBit(clsSerial.enmMode.Device) = HexSubShort(strStr, 4)
            End With
            With data
                .Inten = HexSubShort(strStr, 5)
                .HoldMode = HexSubShort(strStr, 6)
                .RTUtout = HexSubShort(strStr, 7)
            End With

            Return True
        Catch ex As Exception
            ShowTssl("Error! Func ReadModuleConfig : " & ex.Message)
            Return False
        End Try
    End Function

    Public Function RefreshControl() As Boolean
        Try
            With data.Serial
                ' Each stored value is used directly as a list index. A value outside a combo's
                ' list raises an exception, which ends up in the message box below with False
                ' returned.
                Me.cmbSetStation.SelectedIndex = .Station
                Me.cmbSetBaudRate.SelectedIndex = .Baud(clsSerial.enmMode.Display)
                Me.cmbSetDataBit.SelectedIndex = .DataBit(clsSerial.enmMode.Display)
                Me.cmbSetParity.SelectedIndex = .Parity
                Me.cmbSetStopBit.SelectedIndex = .StopBit(clsSerial.enmMode.Display)
            End With

            With data
                Me.nudInten.Value = .Inten
                Me.nudRTUtout.Value = .RTUtout
                ' Any non-zero HoldMode selects the enabled option.
                If CBool(.HoldMode) = False Then
                    Me.radDisHd.Checked = True
                Else
                    Me.radEnHd.Checked = True
                End If
            End With
            Return True
        Catch ex As Exception
            MessageBox.Show("Error! Func RefreshControl : " & ex.Message, "Error! - " & frmMain.ProgramName)
            Return False
        End Try
    End Function

    '*************************************
#End Region
    '*************************************

    '*************************************
#Region " Write Module "
    '*************************************

    ' *** Delay Connect ***
    Public Sub Delay(ByVal intTimeDelay_mS As Integer, Optional ByVal bolDispOn As Boolean = False)
        ' Waits for intTimeDelay_mS without blocking the window. tmrDelayConnect_Tick sets the Tag
        ' to "False", and the loop below spins on DoEvents until then, so other UI events can run
        ' during the wait.
        tmrDelayConnect.Interval = intTimeDelay_mS
        tmrDelayConnect.Tag = "True"
        tmrDelayConnect.Enabled = True
        If bolDispOn = True Then
            ' The progress bar counts whole seconds. For example, 5000 ms gives a maximum of 5,
            ' and tmrDispDelay moves it by one per tick.
            tspb1.Maximum = intTimeDelay_mS / 1000
            tspb1.Value = 0
            ' Starts at -1 because tmrDispDelay_Tick increments before it displays, so the first
            ' tick shows 0.
            intTmrDispDelayNow = -1
            tspb1.Visible = True
            tmrDispDelay.Enabled = True
        End If

        Do While tmrDelayConnect.Tag <> "False"
            Application.DoEvents()
        Loop
        tmrDispDelay.Enabled = False
        tspb1.Visible = False
        tspb1.Value = 0
    End Sub
    ''' <summary>
    ''' This handler is attached with AddHandler in New rather than through a Handles clause.
    ''' </summary>
    Private Sub tsbWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        tsbWrite.Enabled = False
        Try
            With data.Serial
                ' The station combo lists 00 to FF, so its index is the station number itself.
                .Station = Me.cmbSetStation.SelectedIndex
                .Baud(clsSerial.enmMode.Display) = Me.cmbSetBaudRate.SelectedIndex
                .DataBit(clsSerial.enmMode.Display) = Me.cmbSetDataBit.SelectedIndex
                .Parity = Me.cmbSetParity.SelectedIndex
                .StopBit(clsSerial.enmMode.Display) = Me.cmbSetStopBit.SelectedIndex
            End With
            With data
                .Inten = Convert.ToInt16(Me.nudInten.Value)
                .RTUtout = Convert.ToInt16(Me.nudRTUtout.Value)
                If Me.radEnHd.Checked Then
                    .HoldMode = 1
                Else
                    .HoldMode = 0
                End If
            End With

            If WriteModule() Then
                ' The module reboots with the new configuration; the progress bar shows the wait.
                Delay(tmrDelayConnect.Interval, True)
                ShowTssl("Successfully. Write Config Module.")
            Else
                MessageBox.Show("Not Successfully. Write Config Module", "Write Config Module - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ShowTssl("Not Successfully. Write Config Module")
            End If
        Catch ex As Exception
            ShowTssl("Error! Sub tsbWrite_Click : " & ex.Message)
        Finally
            tsbWrite.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Function WriteModule() As Boolean
        Dim strStr As String

        Try
            strStr = ""
            With data.Serial
                ' The eight registers are written in the same order ReadModuleConfig reads them.
                ' SendCommand rejects the frame unless the payload is exactly 32 characters, so
                ' each conversion here must yield four hex characters.
                strStr = ShortToHex(.Station)
                strStr &= ShortToHex(.Baud(clsSerial.enmMode.Device))
                strStr &= ShortToHex(.DataBit(clsSerial.enmMode.Device))
                strStr &= ShortToHex(.Parity)
                strStr &= ShortToHex(.StopBit(clsSerial.enmMode.Device))
            End With
            With data
                strStr &= ShortToHex(.Inten)
                strStr &= ShortToHex(.HoldMode)
                strStr &= ShortToHex(.RTUtout)
            End With

            If SendCommand(enmCommandType.Write, "00140008" & strStr, 3000) <> "OK" Then Return False

            Return True
        Catch ex As Exception
            ShowTssl("Error! Func WriteModule : " & ex.Message)
            Return False
        End Try
    End Function

    '*************************************
#End Region
    '*************************************


    '*************************************
#Region " write display "
    '*************************************

    Private Sub btnWrDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrDisp.Click
        Me.Cursor = Cursors.WaitCursor
        btnWrDisp.Enabled = False
        Try
            Dim strStr As String
            strStr = ""

            If Me.radFont.Checked Then
                ' The spinner order is reversed: FCD1 comes from nudDigit6 and FCD6 from
                ' nudDigit1, so the segment list and the register order run in opposite
                ' directions.
                data.FCD1 = Convert.ToInt16(nudDigit6.Value)
                data.FCD2 = Convert.ToInt16(nudDigit5.Value)
                data.FCD3 = Convert.ToInt16(nudDigit4.Value)
                data.FCD4 = Convert.ToInt16(nudDigit3.Value)
                data.FCD5 = Convert.ToInt16(nudDigit2.Value)
                data.FCD6 = Convert.ToInt16(nudDigit1.Value)
                With data
                    strStr = ShortToHex(.FCD1)
                    strStr &= ShortToHex(.FCD2)
                    strStr &= ShortToHex(.FCD3)
                    strStr &= ShortToHex(.FCD4)
                    strStr &= ShortToHex(.FCD5)
                    strStr &= ShortToHex(.FCD6)
                    ' Six registers from address 0007, so the payload must be 24 hex characters.
                    If SendCommand(enmCommandType.Write, "00070006" & strStr, 3000) <> "OK" Then
                        MessageBox.Show("Not Successfully. Write Module.", "Write Display - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End With
            ElseIf Me.radInt.Checked Then
                data.IntData = Convert.ToInt16(nudValue.Value)
                strStr = ShortToHex(data.IntData)
                ' A single register at 0000 for a signed value, or at 0001 below for an unsigned
                ' one. Each needs a four-character payload.
                If SendCommand(enmCommandType.Write, "00000001" & strStr, 3000) <> "OK" Then
                    MessageBox.Show("Not Successfully. Write Module.", "Write Display - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            ElseIf Me.radUint.Checked Then
                data.UIntData = Convert.ToUInt16(nudValue.Value)
                strStr = UShortToHex(data.UIntData)
                If SendCommand(enmCommandType.Write, "00010001" & strStr, 3000) <> "OK" Then
                    MessageBox.Show("Not Successfully. Write Module.", "Write Display - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            ElseIf Me.radLong.Checked Then
                data.LongData = Convert.ToInt32(nudValue.Value)
                strStr = IntToHex(data.LongData)
                ' Two registers from address 0002, so IntToHex must produce eight characters for
                ' the length check in SendCommand to pass.
                If SendCommand(enmCommandType.Write, "00020002" & strStr, 3000) <> "OK" Then
                    MessageBox.Show("Not Successfully. Write Module.", "Write Display - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            ElseIf Me.radFloat.Checked Then
                data.FloatData = Convert.ToSingle(nudValue.Value)
                data.Point = Convert.ToInt16(nudPoint.Value)
                strStr = SngToHex(data.FloatData)
                strStr &= ShortToHex(data.Point)
                ' Three registers from 0004: eight characters for the single value followed by
                ' four for the decimal places.
                If SendCommand(enmCommandType.Write, "00040003" & strStr, 3000) <> "OK" Then
                    MessageBox.Show("Not Successfully. Write Module.", "Write Display - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error! Sub btnWrDisp_Click : " & ex.ToString, "Error! - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            btnWrDisp.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    '*************************************
#End Region
    '*************************************


    '*************************************
#Region " About frmMain "
    '*************************************

    Private Sub tsmiAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAbout.Click
        Dim myFrm As New frmAbout
        myFrm.ShowDialog()
    End Sub

    '*************************************
#End Region
    '*************************************

    Public Shared Function GetAppPath() As String
        ' The folder of the running assembly. The help PDF is looked up in its Help subfolder.
        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    Private Sub tsmiHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiHelp.Click
        Try
            Dim proHelp As New System.Diagnostics.Process
            ' If the file is missing or cannot be started, the Catch shows one generic message.
            proHelp.StartInfo.FileName = GetAppPath() & "\Help\" & InitialFileHelp
            proHelp.Start()
        Catch ex As Exception
            MessageBox.Show("Can't open Help File.", frmMain.ProgramName & " - Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '*************************************
#Region " uninstall "
    '*************************************

    Public Sub New()

        Dim argValue As String
        ' A "/u=<code>" argument (the key is matched case-insensitively) starts msiexec /x with
        ' that code in quotes and ends the program before the form is built. The code is taken
        ' from the text after the first "=", and any quotes in it are removed first.
        For Each argValue In System.Environment.GetCommandLineArgs()
            If argValue.Split("=")(0).ToLower = "/u" Then
                Dim strGUID As String
                Dim strFolder As String
                Dim pi As ProcessStartInfo

                strGUID = argValue.Split("=")(1)
                strFolder = Environment.GetFolderPath(Environment.SpecialFolder.System)
                pi = New ProcessStartInfo(strFolder & "\msiexec.exe", "/x """ & strGUID.Replace("""", "") & """")
                Process.Start(pi)
                Me.Close()
                Application.Exit()
                End
            End If
        Next

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Attached after InitializeComponent because the toolbar button does not exist before that
        ' call.
        AddHandler tsbWrite.Click, AddressOf tsbWrite_Click
    End Sub

    '*************************************
#End Region
    '*************************************


    Private Sub tsbPortSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPortSet.Click
        Dim connectForm As New frmConnect
        ' Modal, so the connection settings are final before the user can press Connect.
        connectForm.ShowDialog()
    End Sub

    Private Sub tmrDelayConnect_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDelayConnect.Tick
        ' Ends the wait loop in Delay. Disabling the timer makes this a one-shot.
        tmrDelayConnect.Tag = "False"
        tmrDelayConnect.Enabled = False
    End Sub

    Dim intTmrDispDelayNow As Integer = -1
    Private Sub tmrDispDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDispDelay.Tick
        intTmrDispDelayNow += 1
        ' Stops advancing once the count passes the delay in seconds, which keeps the value within
        ' the progress bar's maximum if the timer ticks again before Delay stops it.
        If intTmrDispDelayNow <= tmrDelayConnect.Interval / 1000 Then
            ToolStripStatusLabel3.Text = clsDataCfg.Model & " is Rebootting. Please Wait ."
            tspb1.Value = intTmrDispDelayNow
        End If
    End Sub
End Class
