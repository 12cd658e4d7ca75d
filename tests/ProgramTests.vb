''' <summary>
''' Exercises the main form, the Segment control and the connection dialog with no device attached,
''' using the My.Forms default frmMain that Dispose closes after each test. Startup must list 256
''' station codes from 00 to FF with 01 chosen, load stored settings over the designer's, and keep
''' Write disabled. The preview is read back through Lit as segment bit codes, both for font codes
''' and for a float value whose decimal point count is derived. Applying User settings in frmConnect
''' must store port, station, baud, data, parity and stop bits in SerialUse, dispose the dialog, and
''' show station 26 as "1A" when reopened.
''' </summary>
Public Class ProgramTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Global.DP60.My.MyProject.Forms.frmMain.Close()
    End Sub

    <Fact>
    Public Sub StartLoadsStationListAndSettings()
        Dim frm As frmMain = ShowMain()
        Assert.Equal(256, frm.cmbSetStation.Items.Count)
        Assert.Equal("FF", frm.cmbSetStation.Items(255))
        Assert.Equal("01", frm.cmbSetStation.Text)
        Assert.Equal("57600", Member(Of ComboBox)(frm, "cmbSetBaudRate").Text)
        Assert.Equal("8", Member(Of ComboBox)(frm, "cmbSetDataBit").Text)
        ' The designer's intensity is 1; the settings hold 5.
        Assert.Equal(5D, frm.nudInten.Value)
        Assert.False(frm.tsbWrite.Enabled)
    End Sub

    <Fact>
    Public Sub PreviewShowsFontCodesAndValues()
        Dim frm As frmMain = ShowMain()
        Dim segs As Segment() = {frm.seg1, frm.seg2, frm.seg3, frm.seg4, frm.seg5, frm.seg6}
        Dim nuds As NumericUpDown() = {frm.nudDigit1, frm.nudDigit2, frm.nudDigit3, frm.nudDigit4, frm.nudDigit5, frm.nudDigit6}
        For i As Integer = 0 To 5
            nuds(i).Value = i * 10
        Next
        ' Codes 0, 10, 20, 30, 40, 50: "0", "A", "J", "y", "8." and "H."
        Assert.Equal({&H3F, &H77, &H1E, &H6E, &HFF, &HF6}, segs.Select(AddressOf Lit).ToArray())

        frm.radFloat.Checked = True
        frm.nudValue.Value = 1234.5D
        Assert.Equal(1D, frm.nudPoint.Value)
        Assert.Equal({&H6D, &HE6, &H4F, &H5B, &H6, 0}, segs.Select(AddressOf Lit).ToArray())

        ' Back in font-code mode the codes are shown again.
        frm.radFont.Checked = True
        Assert.Equal(&H3F, Lit(frm.seg1))
    End Sub

    <Fact>
    Public Sub SegmentCalls()
        Using seg As New Segment
            Assert.Equal(0, Lit(seg))
            seg.SetStr = "2."
            Assert.Equal(&HDB, Lit(seg))
            seg.SetStr = "x"
            Assert.Equal(0, Lit(seg))
            seg.FontCode = 34
            Assert.Equal(&HDB, Lit(seg))
            seg.FontCode = 64
            Assert.Equal(0, Lit(seg))
            seg.BitCodes(Segment.enmSegment.G) = True
            seg.BitCodes(Segment.enmSegment.H) = True
            seg.BitCodes(Segment.enmSegment.H) = False
            Assert.Equal(&H40, Lit(seg))
            seg.BitCodes = &H5B
            Assert.Equal(&H5B, Lit(seg))
            ' A new colour is taken by the next update only.
            seg.ShowColor = Color.Lime
            Assert.Equal(Color.Red, seg.Controls("pnlA").BackColor)
            seg.SetStr = "8"
            Assert.Equal(&H7F, Lit(seg))
        End Using
    End Sub

    <Fact>
    Public Sub SetConnectionCloseStoresUserSettings()
        Dim frm As frmMain = ShowMain()
        Dim dlg As New frmConnect
        dlg.Show()
        Application.DoEvents()
        dlg.radUser.Checked = True
        dlg.cmbComm.Text = "7"
        dlg.cmbSetStation.SelectedIndex = 26
        Member(Of ComboBox)(dlg, "cmbSetBaudRate").SelectedIndex = 1
        Member(Of ComboBox)(dlg, "cmbSetDataBit").SelectedIndex = 0
        Member(Of ComboBox)(dlg, "cmbSetParity").SelectedIndex = 2
        Member(Of ComboBox)(dlg, "cmbSetStopBit").SelectedIndex = 1
        dlg.btnApply.PerformClick()

        Assert.True(dlg.IsDisposed)
        With frm.SerialUse
            Assert.Equal("7", .Port)
            Assert.Equal(clsSerial.enmConnectionMode.User, .ConnectionMode)
            Assert.Equal(26S, .Station)
            Assert.Equal(9600, .Baud(clsSerial.enmMode.PC))
            Assert.Equal(7S, .DataBit(clsSerial.enmMode.PC))
            Assert.Equal(clsSerial.enmParity.Even, .Parity)
            Assert.Equal(2S, .StopBit(clsSerial.enmMode.PC))
        End With
        ' Shown again, the dialog comes back in User mode with what was stored.
        dlg = New frmConnect
        dlg.Show()
        Application.DoEvents()
        Assert.True(dlg.radUser.Checked)
        Assert.Equal("1A", dlg.cmbSetStation.Text)
        dlg.Close()
    End Sub
End Class
