''' <summary>
''' Shared helpers for hex-text protocol data: building and checking one-byte additive checksums,
''' and converting between hex text and 16-bit, 32-bit and single-precision values. CheckSum returns
''' the byte that brings the data's byte total to a multiple of 256, so data followed by that byte
''' passes the string TestCheckSum. The HexSub readers count their start position in 4-character
''' (16-bit) words. The ToHex writers produce uppercase, zero-padded text. No member keeps state, so
''' calls need no particular order.
''' </summary>
Public Class clsFunc
    ' CheckSum Chk = 0
    Public Shared Function TestCheckSum(ByVal strInput As String) As Boolean
        Dim dtmp As Integer

        Dim Chk As Integer = 0
        Dim iLoop, Max As Integer
        Dim ans As String
        ' An odd-length input gets a leading zero so that the pairs line up from the right, e.g.
        ' "1FF" becomes "01FF".
        If (strInput.Length Mod 2 = 1) Then
            strInput = "0" & strInput
        End If
        Max = strInput.Length / 2
        For iLoop = 1 To Max Step 1
            dtmp = Convert.ToInt32(strInput.Substring((iLoop - 1) * 2, 2), 16)
            Chk += dtmp
        Next
        If Chk = 0 Then
            Return True
        Else
            ' A total passes when it is a multiple of 256: "01FF" sums to 1+255=256, and its hex
            ' "100" ends in "00".
            ans = Convert.ToString(Chk, 16)
            If ans.EndsWith("00") Then
                Return True
            Else
                Return False
            End If
        End If
    End Function


    Public Shared Function TestCheckSum(ByVal chkSum As Byte, ByVal arrBytData As Byte(), ByVal Offset As UInt16, ByVal Size As UInt16) As Boolean
        Dim iLoop As UInt16
        Dim dtmp As Byte
        Dim Chk As Int32 = 0
        Dim ans As String
        ' Sums Size bytes starting at Offset. For example, bytes 10 and 20 with chkSum 226 total
        ' 256, which gives "100" and passes.
        For iLoop = Offset To Size + Offset - 1 Step 1
            dtmp = arrBytData(iLoop)
            Chk += dtmp
        Next
        Chk = Chk + chkSum
        If (Chk = 0) Then
            Return True
        Else
            ' PadRight only lengthens a one-digit result, e.g. 1 becomes "10", so a single digit
            ' never passes.
            ans = Convert.ToString(Chk, 16).PadRight(2, "0")
            If ans.EndsWith("00") Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public Shared Function CheckSum(ByVal strInput As String) As String
        Dim iLoop As Integer
        Dim dtmp As Integer
        Dim sum As Integer
        sum = 0
        If strInput.Length Mod 2 = 1 Then
            strInput = "0" & strInput
        End If
        Dim max As Integer = strInput.Length / 2
        Dim ans As String
        For iLoop = 1 To max Step 1
            dtmp = Convert.ToInt32(strInput.Substring((iLoop - 1) * 2, 2), 16)
            sum = dtmp + sum
        Next
        ' Two's-complement negation of the sum. For "0102" the sum is 3, giving -3, whose binary
        ' form ends in "11111101" (0xFD), so "FD" is returned and "0102FD" then totals 256.
        dtmp = (Not sum) + 1
        ' Padding keeps the text at least 8 digits long, so the low-byte Substring still works
        ' when the sum is 0 and the result is "00".
        ans = Convert.ToString(dtmp, 2).PadLeft(8, "0"c)
        dtmp = Convert.ToByte(ans.Substring(ans.Length - 8), 2)

        Return Hex(dtmp).PadLeft(2, "0")
    End Function

    Public Shared Function HexSubShort(ByVal strIn As String, ByVal start As Integer) As Short
        ' start counts 16-bit words: start 2 reads characters 8 to 11. "FFFF" parses as -1.
        Return Short.Parse(strIn.Substring(start * 4, 4), Globalization.NumberStyles.HexNumber)
    End Function

    Public Shared Function HexSubUShort(ByVal strIn As String, ByVal start As Integer) As UShort
        Return UShort.Parse(strIn.Substring(start * 4, 4), Globalization.NumberStyles.HexNumber)
    End Function

    Public Shared Function HexSubInt(ByVal strIn As String, ByVal start As Integer) As Integer
        ' Reads two consecutive words, with the first word as the high half.
        Return Integer.Parse(strIn.Substring(start * 4, 8), Globalization.NumberStyles.HexNumber)
    End Function

    Public Shared Function HexSubSng(ByVal hexValue As String, ByVal Start As Integer) As Single
        Return HexToSng(hexValue.Substring(Start * 4, 8))
    End Function

    Public Shared Function HexToSng(ByVal hexValue As String) As Single
        Dim floatVal As Single
        Try
            Dim bytVal As Byte()
            ReDim bytVal(3)
            Dim i As Integer = 0
            Dim j As Integer = 0
            ' Each character pair fills the next byte. Odd-length text or more than eight
            ' characters makes indexing fail, and the Catch turns that into a FormatException.
            For j = 0 To hexValue.Length - 1 Step 2
                bytVal(i) = Byte.Parse(hexValue.Chars(j) & hexValue.Chars(j + 1), _
                                         Globalization.NumberStyles.HexNumber)
                i += 1
            Next
            ' The text is read most significant byte first. Reversing it matches the byte order
            ' BitConverter uses on little-endian hosts.
            Array.Reverse(bytVal)
            floatVal = BitConverter.ToSingle(bytVal, 0)

        Catch ex As Exception
            Throw New FormatException("The supplied hex value is either empty or in an incorrect format. Use the following format: 00000000", ex)
        End Try

        Return floatVal
    End Function

    Public Shared Function IntToHex(ByVal val As Integer) As String
        Dim ans As String = ""
        Dim bytVal As Byte()
        bytVal = BitConverter.GetBytes(val)
        ' Emits the low 16-bit word first, with each word high byte first: 0x12345678 becomes
        ' "56781234".
        For i As Integer = 0 To bytVal.GetUpperBound(0) Step 2
            ans &= Hex(bytVal(i + 1)).PadLeft(2, "0") & Hex(bytVal(i)).PadLeft(2, "0")
        Next
        Return ans
    End Function

    Public Shared Function UIntToHex(ByVal val As UInteger) As String
        Dim ans As String = ""
        Dim bytVal As Byte()
        bytVal = BitConverter.GetBytes(val)
        ' Uses the same word order as IntToHex.
        For i As Integer = 0 To bytVal.GetUpperBound(0) Step 2
            ans &= Hex(bytVal(i + 1)).PadLeft(2, "0") & Hex(bytVal(i)).PadLeft(2, "0")
        Next
        Return ans
    End Function

    Public Shared Function UShortToHex(ByVal val As UShort) As String
        Dim ans As String = ""
        Dim bytVal As Byte()
        bytVal = BitConverter.GetBytes(val)
        ' Walks the bytes backwards so the high byte comes first: 0x1234 becomes "1234".
        For i As Integer = bytVal.GetUpperBound(0) To 0 Step -1
            ans &= Hex(bytVal(i)).PadLeft(2, "0")
        Next
        Return ans
    End Function

    Public Shared Function ShortToHex(ByVal val As Short) As String
        ' Negative values come out as four-digit two's complement, e.g. -1 gives "FFFF". Positive
        ' values are padded, so 10 gives "000A".
        Dim strTmp As String = Convert.ToString(val, 16)
        strTmp = strTmp.ToUpper
        strTmp = strTmp.PadLeft(4, "0")
        Return strTmp
    End Function

    Public Shared Function SngToHex(ByVal SngValue As Single) As String
        Dim ans As String = ""
        Dim bytVal As Byte()
        bytVal = BitConverter.GetBytes(SngValue)
        ' Uses the same low-word-first order as IntToHex.
        For i As Integer = 0 To bytVal.GetUpperBound(0) Step 2
            ans &= Hex(bytVal(i + 1)).PadLeft(2, "0") & Hex(bytVal(i)).PadLeft(2, "0")
        Next
        Return ans
    End Function

End Class
