''' <summary>
''' A user control that draws one seven-segment digit with a decimal point by switching the colors
''' of eight panels between a lit and an unlit color. The constructor wraps one handler per panel in
''' a delegate and stores the delegates in a list whose index is the segment position, so bit i of a
''' byte drives segment i. The two BitCodes setters keep a stored byte in step with the panels and
''' call the delegates. SetStr and FontCode turn a string or an index into a byte and hand it to the
''' byte-wide BitCodes setter. Changing either color does not repaint anything; a new color appears
''' only on the next segment update.
''' </summary>
<ToolboxBitmap(GetType(Segment), "segment.bmp")> _
Public Class Segment

#Region "Delegate"

    ''' <summary>
    ''' Signature shared by the eight handlers: True paints the panel with rgbShow, False paints it
    ''' with rgbHide.
    ''' </summary>
    Private Delegate Sub degShowSeg(ByVal IsShow As Boolean)
    ''' <summary>
    ''' Both colors are read each time a handler runs, and the constructor replaces these defaults
    ''' with red and dark gray.
    ''' </summary>
    Private rgbShow As New Color
    Private rgbHide As New Color

#End Region

#Region "Public"
    ''' <summary>
    ''' Color for active state of segment
    ''' </summary>
    Property ShowColor() As Color
        Get
            Return rgbShow
        End Get
        Set(ByVal mColor As Color)
            ' Only stores the color; panels that are already lit keep their old color until a
            ' BitCodes setter runs again.
            rgbShow = mColor
        End Set
    End Property


    ''' <summary>
    ''' Color for inactive state of segment
    ''' </summary>
    Property HideColor() As Color
        Get
            Return rgbHide
        End Get
        Set(ByVal mColor As Color)
            rgbHide = mColor
        End Set
    End Property


    ''' <summary>
    ''' Segment positions:
    '''  --A--     
    ''' F|   |B
    '''  --G--    
    ''' E|   |C
    '''  --D-- H
    ''' </summary>
    Enum enmSegment As Byte
        ''' <summary>
        ''' Each value is both the bit position in m_BitCode and the index into m_degShowSegs, so
        ''' the numbers must stay 0 to 7 in this order; H is the point beside the digit.
        ''' </summary>
        A = 0
        B = 1
        C = 2
        D = 3
        E = 4
        F = 5
        G = 6
        H = 7
    End Enum
#End Region

#Region "Constructor"
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        rgbShow = Color.Red
        ' The hide color is set before the panels are painted below, so a new control starts with
        ' all eight segments unlit.
        rgbHide = Color.FromArgb(50, 50, 50)

        ' This list is used only to give every panel the unlit color once; the delegate list below
        ' is what the setters use.
        Dim lstControls As New List(Of Panel)

        With lstControls
            .Add(pnlA)
            .Add(pnlB)
            .Add(pnlC)
            .Add(pnlD)
            .Add(pnlE)
            .Add(pnlF)
            .Add(pnlG)
            .Add(pnlH)
        End With

        For Each oCtrl As Panel In lstControls
            oCtrl.BackColor = rgbHide
        Next

        m_ShowA = New degShowSeg(AddressOf ShowA)
        m_ShowB = New degShowSeg(AddressOf ShowB)
        m_ShowC = New degShowSeg(AddressOf ShowC)
        m_ShowD = New degShowSeg(AddressOf ShowD)
        m_ShowE = New degShowSeg(AddressOf ShowE)
        m_ShowF = New degShowSeg(AddressOf ShowF)
        m_ShowG = New degShowSeg(AddressOf ShowG)
        m_ShowH = New degShowSeg(AddressOf ShowH)

        ' The Add order must match the enum values, A=0 through H=7, because both BitCodes setters
        ' index this list by segment number; reordering would light the wrong panels.
        m_degShowSegs.Add(m_ShowA)
        m_degShowSegs.Add(m_ShowB)
        m_degShowSegs.Add(m_ShowC)
        m_degShowSegs.Add(m_ShowD)
        m_degShowSegs.Add(m_ShowE)
        m_degShowSegs.Add(m_ShowF)
        m_degShowSegs.Add(m_ShowG)
        m_degShowSegs.Add(m_ShowH)

    End Sub

#End Region

#Region "Private"

#Region "Fields"
    Private m_degShowSegs As New List(Of degShowSeg)
    ''' <summary>
    ''' Bit i set means segment i is lit; both BitCodes setters write it whenever they change a
    ''' panel.
    ''' </summary>
    Private m_BitCode As Byte
    Private m_ShowA As degShowSeg
    Private m_ShowB As degShowSeg
    Private m_ShowC As degShowSeg
    Private m_ShowD As degShowSeg
    Private m_ShowE As degShowSeg
    Private m_ShowF As degShowSeg
    Private m_ShowG As degShowSeg
    Private m_ShowH As degShowSeg
#End Region

#Region "ShowAction"

    ''' <summary>
    ''' Each handler recolors only its own panel, so one segment can change without touching the
    ''' others.
    ''' </summary>
    Private Sub ShowA(ByVal IsShow As Boolean)
        If IsShow Then
            Me.pnlA.BackColor = rgbShow
        Else
            Me.pnlA.BackColor = rgbHide
        End If
    End Sub
    Private Sub ShowB(ByVal IsShow As Boolean)
        If IsShow Then
            Me.pnlB.BackColor = rgbShow
        Else
            Me.pnlB.BackColor = rgbHide
        End If
    End Sub
    Private Sub ShowC(ByVal IsShow As Boolean)
        If IsShow Then
            Me.pnlC.BackColor = rgbShow
        Else
            Me.pnlC.BackColor = rgbHide
        End If
    End Sub
    Private Sub ShowD(ByVal IsShow As Boolean)
        If IsShow Then
            Me.pnlD.BackColor = rgbShow
        Else
            Me.pnlD.BackColor = rgbHide
        End If
    End Sub
    Private Sub ShowE(ByVal IsShow As Boolean)
        If IsShow Then
            Me.pnlE.BackColor = rgbShow
        Else
            Me.pnlE.BackColor = rgbHide
        End If
    End Sub
    Private Sub ShowF(ByVal IsShow As Boolean)
        If IsShow Then
            Me.pnlF.BackColor = rgbShow
        Else
            Me.pnlF.BackColor = rgbHide
        End If
    End Sub
    Private Sub ShowG(ByVal IsShow As Boolean)
        If IsShow Then
            Me.pnlG.BackColor = rgbShow
        Else
            Me.pnlG.BackColor = rgbHide
        End If
    End Sub
    Private Sub ShowH(ByVal IsShow As Boolean)
        If IsShow Then
            Me.pnlH.BackColor = rgbShow
        Else
            Me.pnlH.BackColor = rgbHide
        End If
    End Sub

#End Region

#End Region

#Region "Property"

    ''' <summary>
    ''' Turn show/hide color of Segment
    ''' </summary>
    WriteOnly Property BitCodes(ByVal SegmentOrder As enmSegment) As Boolean
        Set(ByVal value As Boolean)
            ' The ElseIf acts as a plain Else, since a Boolean can only be True or False.
            If value = True Then
                ' Math.Pow returns a Double holding 2 to the segment number, which is used as a
                ' one-bit mask; for SegmentOrder C (2) the mask is 4, so a stored &H01 becomes
                ' &H05.
                Me.m_BitCode = Me.m_BitCode Or Math.Pow(2, SegmentOrder)
                m_degShowSegs(SegmentOrder)(True)
            ElseIf value = False Then
                ' Not of the mask clears only that bit, so with mask 4 the stored &H05 goes back
                ' to &H01 and the other segments are left as they were.
                Me.m_BitCode = Me.m_BitCode And Not Math.Pow(2, SegmentOrder)
                m_degShowSegs(SegmentOrder)(False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set Code for group segment
    ''' </summary>
    WriteOnly Property BitCodes() As Byte
        Set(ByVal value As Byte)
            ' Replaces the whole pattern, and the loop below rewrites all eight panels, so no
            ' earlier state survives.
            Me.m_BitCode = value
            For i As Integer = 0 To 7
                ' A bit is lit when masking leaves the mask itself; for &H5B (01011011), bits 0,
                ' 1, 3, 4 and 6 are set, so A, B, D, E and G light and C, F and H go dark.
                If (value And Math.Pow(2, i)) = Math.Pow(2, i) Then
                    m_degShowSegs(i)(True)
                Else
                    m_degShowSegs(i)(False)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Set string bar code for use
    ''' Only bar codes from 0 to 9 and a-f symbols is avialable
    ''' </summary>
    WriteOnly Property SetStr() As String
        Set(ByVal Code As String)
            ' Matches the whole string: a single character gives its pattern, and the same
            ' character followed by "." adds bit 7 (&H80) for the point, e.g. "3" gives &H4F and
            ' "3." gives &HCF.
            Select Case Code
                Case "." : BitCodes = &H80
                Case "0" : BitCodes = &H3F
                Case "1" : BitCodes = &H6
                Case "2" : BitCodes = &H5B
                Case "3" : BitCodes = &H4F
                Case "4" : BitCodes = &H66
                Case "5" : BitCodes = &H6D
                Case "6" : BitCodes = &H7D
                Case "7" : BitCodes = &H27
                Case "8" : BitCodes = &H7F
                Case "9" : BitCodes = &H6F
                Case "a", "A" : BitCodes = &H77
                Case "b", "B" : BitCodes = &H7C
                Case "c", "C" : BitCodes = &H39
                Case "d", "D" : BitCodes = &H5E
                Case "e", "E" : BitCodes = &H79
                Case "f", "F" : BitCodes = &H71
                Case "-" : BitCodes = &H40
                Case "" : BitCodes = &H0
                Case "0." : BitCodes = &HBF
                Case "1." : BitCodes = &H86
                Case "2." : BitCodes = &HDB
                Case "3." : BitCodes = &HCF
                Case "4." : BitCodes = &HE6
                Case "5." : BitCodes = &HED
                Case "6." : BitCodes = &HFD
                Case "7." : BitCodes = &HA7
                Case "8." : BitCodes = &HFF
                Case "9." : BitCodes = &HEF
                Case "a.", "A." : BitCodes = &HF7
                Case "b.", "B." : BitCodes = &HFC
                Case "c.", "C." : BitCodes = &HB9
                Case "d.", "D." : BitCodes = &HDE
                Case "e.", "E." : BitCodes = &HF9
                Case "f.", "F." : BitCodes = &HF1
                Case "-." : BitCodes = &HC0
                ' Any other string, including a longer one or a letter past f, blanks all eight
                ' segments.
                Case Else : BitCodes = &H0
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Indexes 0 to 15 give the same patterns as the hex characters in SetStr, 16 to 31 give
    ''' further shapes, and 32 to 63 repeat 0 to 31 with bit 7 added for the point.
    ''' </summary>
    WriteOnly Property FontCode() As Int16
        Set(ByVal nIndex As Int16)
            Select Case nIndex
                ' Convert.ToByte with base 2 parses the binary text, where the leftmost digit is
                ' bit 7 (H) and the rightmost is bit 0 (A); "00000110" gives 6, which lights B and
                ' C.
                Case 0 : Me.BitCodes = Convert.ToByte("00111111", 2)
                Case 1 : Me.BitCodes = Convert.ToByte("00000110", 2)
                Case 2 : Me.BitCodes = Convert.ToByte("01011011", 2)
                Case 3 : Me.BitCodes = Convert.ToByte("01001111", 2)
                Case 4 : Me.BitCodes = Convert.ToByte("01100110", 2)
                Case 5 : Me.BitCodes = Convert.ToByte("01101101", 2)
                Case 6 : Me.BitCodes = Convert.ToByte("01111101", 2)
                Case 7 : Me.BitCodes = Convert.ToByte("00100111", 2)
                Case 8 : Me.BitCodes = Convert.ToByte("01111111", 2)
                Case 9 : Me.BitCodes = Convert.ToByte("01101111", 2)
                Case 10 : Me.BitCodes = Convert.ToByte("01110111", 2)
                Case 11 : Me.BitCodes = Convert.ToByte("01111100", 2)
                Case 12 : Me.BitCodes = Convert.ToByte("00111001", 2)
                Case 13 : Me.BitCodes = Convert.ToByte("01011110", 2)
                Case 14 : Me.BitCodes = Convert.ToByte("01111001", 2)
                Case 15 : Me.BitCodes = Convert.ToByte("01110001", 2)

                ' Index 16 is the blank pattern, so this second group starts with every segment
                ' off.
                Case 16 : Me.BitCodes = Convert.ToByte("00000000", 2)
                Case 17 : Me.BitCodes = Convert.ToByte("00111101", 2)
                Case 18 : Me.BitCodes = Convert.ToByte("01110110", 2)
                Case 19 : Me.BitCodes = Convert.ToByte("00000100", 2)
                Case 20 : Me.BitCodes = Convert.ToByte("00011110", 2)
                Case 21 : Me.BitCodes = Convert.ToByte("00111000", 2)
                Case 22 : Me.BitCodes = Convert.ToByte("00110111", 2)
                Case 23 : Me.BitCodes = Convert.ToByte("01011100", 2)
                Case 24 : Me.BitCodes = Convert.ToByte("01110011", 2)
                Case 25 : Me.BitCodes = Convert.ToByte("01100111", 2)
                Case 26 : Me.BitCodes = Convert.ToByte("01010000", 2)
                Case 27 : Me.BitCodes = Convert.ToByte("01111000", 2)
                Case 28 : Me.BitCodes = Convert.ToByte("00011100", 2)
                Case 29 : Me.BitCodes = Convert.ToByte("00111110", 2)
                Case 30 : Me.BitCodes = Convert.ToByte("01101110", 2)
                Case 31 : Me.BitCodes = Convert.ToByte("01000000", 2)

                ' Each pattern here equals the one 32 places earlier with bit 7 set, e.g. 33 is 6
                ' Or &H80 = &H86.
                Case 32 : Me.BitCodes = Convert.ToByte("10111111", 2)
                Case 33 : Me.BitCodes = Convert.ToByte("10000110", 2)
                Case 34 : Me.BitCodes = Convert.ToByte("11011011", 2)
                Case 35 : Me.BitCodes = Convert.ToByte("11001111", 2)
                Case 36 : Me.BitCodes = Convert.ToByte("11100110", 2)
                Case 37 : Me.BitCodes = Convert.ToByte("11101101", 2)
                Case 38 : Me.BitCodes = Convert.ToByte("11111101", 2)
                Case 39 : Me.BitCodes = Convert.ToByte("10100111", 2)
                Case 40 : Me.BitCodes = Convert.ToByte("11111111", 2)
                Case 41 : Me.BitCodes = Convert.ToByte("11101111", 2)
                Case 42 : Me.BitCodes = Convert.ToByte("11110111", 2)
                Case 43 : Me.BitCodes = Convert.ToByte("11111100", 2)
                Case 44 : Me.BitCodes = Convert.ToByte("10111001", 2)
                Case 45 : Me.BitCodes = Convert.ToByte("11011110", 2)
                Case 46 : Me.BitCodes = Convert.ToByte("11111001", 2)
                Case 47 : Me.BitCodes = Convert.ToByte("11110001", 2)

                Case 48 : Me.BitCodes = Convert.ToByte("10000000", 2)
                Case 49 : Me.BitCodes = Convert.ToByte("10111101", 2)
                Case 50 : Me.BitCodes = Convert.ToByte("11110110", 2)
                Case 51 : Me.BitCodes = Convert.ToByte("10000100", 2)
                Case 52 : Me.BitCodes = Convert.ToByte("10011110", 2)
                Case 53 : Me.BitCodes = Convert.ToByte("10111000", 2)
                Case 54 : Me.BitCodes = Convert.ToByte("10110111", 2)
                Case 55 : Me.BitCodes = Convert.ToByte("11011100", 2)
                Case 56 : Me.BitCodes = Convert.ToByte("11110011", 2)
                Case 57 : Me.BitCodes = Convert.ToByte("11100111", 2)
                Case 58 : Me.BitCodes = Convert.ToByte("11010000", 2)
                Case 59 : Me.BitCodes = Convert.ToByte("11111000", 2)
                Case 60 : Me.BitCodes = Convert.ToByte("10011100", 2)
                Case 61 : Me.BitCodes = Convert.ToByte("10111110", 2)
                Case 62 : Me.BitCodes = Convert.ToByte("11101110", 2)
                Case 63 : Me.BitCodes = Convert.ToByte("11000000", 2)

                ' Any index outside 0 to 63, negative values included, blanks the digit.
                Case Else : Me.BitCodes = Convert.ToByte("00000000", 2)
            End Select
        End Set
    End Property

#End Region


End Class
