''' <summary>
''' Stores the settings of one serial link (station, baud, data length, parity, stop bits, port name
''' and connection mode) as small enum indices, and converts them to and from the form that each
''' enmMode expects. Direct and Display read and write the raw indices. Device and PC offset the
''' data-length and stop-bit indices into real bit counts, and PC also maps the baud index to an
''' actual bit rate. A setter given an out-of-range value shows a message box titled with
''' strErrTitle, throws nothing and leaves the stored value unchanged.
''' </summary>
Public Class clsSerial
    ''' <summary>
    ''' This is the title of every out-of-range message box below; it joins this object's ToString
    ''' text with frmMain.ProgramName.
    ''' </summary>
    Private strErrTitle As String = "Error!  Obj " & Me.ToString & " - " & frmMain.ProgramName
    Private m_Station As Short = 1
    ''' <summary>
    ''' The default is index 6 in enmBaud. It reads back as 57600 only through Baud(enmMode.PC); the
    ''' other modes return 6.
    ''' </summary>
    Private m_Baud As enmBaud = enmBaud._57600
    Private m_DataLeng As enmDataLeng = enmDataLeng._8
    Private m_Parity As enmParity = enmParity.None
    Private m_StopBit As enmStopBit = enmStopBit._1
    Private m_Port As String = ""
    Private m_ConnectionMode As enmConnectionMode = enmConnectionMode.Default_

    ''' <summary>
    ''' The members take the implicit values 0 to 7 in declaration order. The raw 0..7 range check
    ''' in Baud and the PC rate mapping both depend on this order, so a new rate must keep the
    ''' indices contiguous.
    ''' </summary>
    Public Enum enmBaud As Short
        _4800
        _9600
        _14400
        _19200
        _28800
        _38400
        _57600
        _115200
    End Enum

    Public Enum enmConnectionMode As Byte
        Default_ = 0
        User = 1
    End Enum


    ''' <summary>
    ''' Index 0 means 7 data bits and index 1 means 8; DataBit adds 7 for Device and PC to turn the
    ''' index into the bit count.
    ''' </summary>
    Public Enum enmDataLeng As Short
        _7
        _8
    End Enum

    Public Enum enmMode As Byte
        Direct = &H0
        Display = &H1
        Device = &H2
        PC = &H3
    End Enum

    Public Enum enmParity As Short
        None = 0
        Odd = 1
        Even = 2
    End Enum

    ''' <summary>
    ''' Index 0 means one stop bit and index 1 means two; StopBit adds 1 for Device and PC.
    ''' </summary>
    Public Enum enmStopBit As Short
        _1
        _2
    End Enum

    Property ConnectionMode() As enmConnectionMode
        Get
            Return m_ConnectionMode
        End Get
        Set(ByVal value As enmConnectionMode)
            ' The bounds match the two members of enmConnectionMode, so any other byte cast to the
            ' enum is refused.
            If value >= 0 AndAlso value <= 1 Then
                m_ConnectionMode = value
            Else
                MessageBox.Show("Error! Property ConnectionMode : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Property Port() As String
        Get
            Return m_Port
        End Get

        Set(ByVal Value As String)
            m_Port = Value
        End Set
    End Property

    Property Parity() As enmParity
        Get
            Return m_Parity
        End Get

        Set(ByVal Value As enmParity)
            ' The bounds 0..2 cover exactly None, Odd and Even.
            If Value >= 0 AndAlso Value <= 2 Then
                m_Parity = Value
            Else
                MessageBox.Show("Error! Property Parity : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    ''' <summary>
    ''' As the default property, clsSerial(mode) reads or writes this value. The Mode argument
    ''' chooses between the stored index and the real bit count.
    ''' </summary>
    Default Property DataBit(ByVal Mode As enmMode) As Short
        Get
            Select Case Mode
                Case enmMode.Direct
                    Return m_DataLeng
                Case enmMode.Device, enmMode.PC
                    ' The stored index 1 (enmDataLeng._8) returns 1 + 7 = 8 bits.
                    Return m_DataLeng + 7
                Case enmMode.Display
                    Return m_DataLeng

            End Select
        End Get

        Set(ByVal Value As Short)
            Select Case Mode
                Case enmMode.Direct
                    If Value >= 0 AndAlso Value <= 1 Then
                        m_DataLeng = Value
                    Else
                        MessageBox.Show("Error! Property DataLeng : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
                    End If
                Case enmMode.Device, enmMode.PC
                    ' Only 7 or 8 are accepted here. Writing 7 stores index 0, and reading it back
                    ' for Device or PC gives 7 again.
                    If Value >= 7 AndAlso Value <= 8 Then
                        m_DataLeng = Value - 7
                    Else
                        MessageBox.Show("Error! Property DataLeng : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
                    End If
                Case enmMode.Display
                    If Value >= 0 AndAlso Value <= 1 Then
                        m_DataLeng = Value
                    Else
                        MessageBox.Show("Error! Property DataLeng : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
                    End If
            End Select
        End Set
    End Property

    Property StopBit(ByVal Mode As enmMode) As Short
        Get
            Select Case Mode
                Case enmMode.Direct
                    Return m_StopBit
                Case enmMode.Device, enmMode.PC
                    ' The stored index 1 (enmStopBit._2) returns 2 stop bits.
                    Return m_StopBit + 1
                Case enmMode.Display
                    Return m_StopBit
            End Select
        End Get

        Set(ByVal Value As Short)
            Select Case Mode
                Case enmMode.Direct
                    If Value >= 0 AndAlso Value <= 1 Then
                        m_StopBit = Value
                    Else
                        MessageBox.Show("Error! Property StopBit : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
                    End If
                Case enmMode.Device, enmMode.PC
                    ' Writing 2 stores index 1, which Direct and Display then read back as 1.
                    If Value >= 1 AndAlso Value <= 2 Then
                        m_StopBit = Value - 1
                    Else
                        MessageBox.Show("Error! Property StopBit : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
                    End If
                Case enmMode.Display
                    If Value >= 0 AndAlso Value <= 1 Then
                        m_StopBit = Value
                    Else
                        MessageBox.Show("Error! Property StopBit : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
                    End If
            End Select
        End Set
    End Property

    Property Baud(ByVal Mode As enmMode) As Integer
        Get
            Select Case Mode
                Case enmMode.Direct, enmMode.Display, enmMode.Device
                    ' These modes get the enum index itself, for example 7 for 115200, and not the
                    ' bit rate.
                    Return m_Baud
                Case enmMode.PC
                    ' Only PC translates the stored index into the real bit rate.
                    Select Case m_Baud
                        Case enmBaud._4800
                            Return 4800
                        Case enmBaud._9600
                            Return 9600
                        Case enmBaud._14400
                            Return 14400
                        Case enmBaud._19200
                            Return 19200
                        Case enmBaud._28800
                            Return 28800
                        Case enmBaud._38400
                            Return 38400
                        Case enmBaud._57600
                            Return 57600
                        Case enmBaud._115200
                            Return 115200
                    End Select

            End Select

        End Get

        Set(ByVal Value As Integer)

            Select Case Mode
                Case enmMode.Direct, enmMode.Display, enmMode.Device
                    ' A raw index is accepted in the range 0..7, one value for each enmBaud
                    ' member.
                    If Value >= 0 AndAlso Value <= 7 Then
                        m_Baud = Value
                    Else
                        MessageBox.Show("Error! Property Baud : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
                    End If
                Case enmMode.PC
                    ' In PC mode only the exact listed rates are accepted. For example, 57600
                    ' stores index 6, and a rate such as 56000 falls to Case Else and leaves
                    ' m_Baud unchanged.
                    Select Case Value
                        Case 4800
                            m_Baud = enmBaud._4800
                        Case 9600
                            m_Baud = enmBaud._9600
                        Case 14400
                            m_Baud = enmBaud._14400
                        Case 19200
                            m_Baud = enmBaud._19200
                        Case 28800
                            m_Baud = enmBaud._28800
                        Case 38400
                            m_Baud = enmBaud._38400
                        Case 57600
                            m_Baud = enmBaud._57600
                        Case 115200
                            m_Baud = enmBaud._115200
                        Case Else
                            MessageBox.Show("Error! Property Baud : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
                    End Select
            End Select

        End Set
    End Property

    Property Station() As Short
        Get
            Return m_Station

        End Get

        Set(ByVal Value As Short)
            ' The accepted station range 0..255 fits in one byte, although the field is a Short.
            If Value >= 0 AndAlso Value <= 255 Then
                m_Station = Value
            Else
                MessageBox.Show("Error! Property Station : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

End Class
