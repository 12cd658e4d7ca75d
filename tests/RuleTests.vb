''' <summary>
''' Checks the pure helpers, with no form or port. CheckSum is 256 minus the byte sum, so "0102"
''' sums to 3 and gives FD. The array overload of TestCheckSum sums only the given span, bytes 1 and
''' 2 of {9, 1, 2, 9}. Thirty-two-bit conversions put the low word first: 123456 becomes E240 then
''' 0001. The HexSub functions read a value starting at the given word index. clsSerial converts
''' baud, data bits and stop bits between PC values and the module's indexes, for example 115200 to
''' index 7 and index 0 to 4800.
''' </summary>
Public Class RuleTests
    <Fact>
    Public Sub CheckSumIsTheTwosComplementOfTheByteSum()
        Assert.Equal("FD", clsFunc.CheckSum("0102"))
        Assert.Equal("E0", clsFunc.CheckSum("010300140008"))
        Assert.Equal("00", clsFunc.CheckSum("0000"))
        ' An odd length is read with a leading zero.
        Assert.Equal(clsFunc.CheckSum("0102"), clsFunc.CheckSum("102"))
        Assert.True(clsFunc.TestCheckSum("010300140008E0"))
        Assert.False(clsFunc.TestCheckSum("010300140008E1"))
        Assert.True(clsFunc.TestCheckSum("0000"))
        Assert.True(clsFunc.TestCheckSum(&HFD, New Byte() {9, 1, 2, 9}, 1, 2))
        Assert.False(clsFunc.TestCheckSum(&HFD, New Byte() {9, 1, 2, 9}, 0, 2))
    End Sub

    <Fact>
    Public Sub HexConversionsPutTheLowWordFirstForThirtyTwoBits()
        Assert.Equal("56781234", clsFunc.IntToHex(&H12345678))
        Assert.Equal("E2400001", clsFunc.IntToHex(123456))
        Assert.Equal("FFFEFFFF", clsFunc.IntToHex(-2))
        Assert.Equal("00003F80", clsFunc.SngToHex(1.0F))
        Assert.Equal("FFFF", clsFunc.ShortToHex(-1))
        Assert.Equal("000A", clsFunc.ShortToHex(10))
        Assert.Equal("ABCD", clsFunc.UShortToHex(&HABCDUS))
        Assert.Equal("0001E240", clsFunc.UIntToHex(&HE2400001UI))
        Assert.Equal(-2S, clsFunc.HexSubShort("0001FFFE", 1))
        Assert.Equal(&HFFFEUS, clsFunc.HexSubUShort("0001FFFE", 1))
        Assert.Equal(-1, clsFunc.HexSubInt("0000FFFFFFFF", 1))
        Assert.Equal(1234.5F, clsFunc.HexSubSng("0000449A5000", 1))
        Assert.Throws(Of FormatException)(Function() clsFunc.HexToSng("3F8000000"))
    End Sub

    <Fact>
    Public Sub SerialSettingsConvertBetweenModes()
        Dim s As New clsSerial
        Assert.Equal(6, s.Baud(clsSerial.enmMode.Device))
        Assert.Equal(57600, s.Baud(clsSerial.enmMode.PC))
        s.Baud(clsSerial.enmMode.PC) = 115200
        Assert.Equal(7, s.Baud(clsSerial.enmMode.Display))
        s.Baud(clsSerial.enmMode.Device) = 0
        Assert.Equal(4800, s.Baud(clsSerial.enmMode.PC))

        Assert.Equal(8S, s(clsSerial.enmMode.Device))
        s.DataBit(clsSerial.enmMode.PC) = 7
        Assert.Equal(0S, s.DataBit(clsSerial.enmMode.Display))
        s.DataBit(clsSerial.enmMode.Direct) = 1
        Assert.Equal(8S, s.DataBit(clsSerial.enmMode.PC))

        Assert.Equal(1S, s.StopBit(clsSerial.enmMode.Device))
        s.StopBit(clsSerial.enmMode.Display) = 1
        Assert.Equal(2S, s.StopBit(clsSerial.enmMode.PC))
        s.StopBit(clsSerial.enmMode.Device) = 1
        Assert.Equal(0S, s.StopBit(clsSerial.enmMode.Direct))
    End Sub
End Class
