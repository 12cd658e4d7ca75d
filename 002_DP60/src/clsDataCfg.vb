''' <summary>
''' Holds one device's settings and test values. Each setter keeps the old value when the new one is
''' out of range and only shows a message box; no exception reaches the caller.
''' </summary>
Public Class clsDataCfg

    Private m_IntData As Short = 0
    Private m_UIntData As UShort = 0
    Private m_LongData As Integer = 0
    Private m_FloatData As Single = 0

    ''' <summary>
    ''' Starting values used until a setter changes them. Setters never validate these defaults.
    ''' </summary>
    Private m_Point As Short = 2
    ''' <summary>
    ''' Every default in this group, from Point's 2 to each FCD's 16 and Inten's 5, lies inside the
    ''' range its setter checks, so a new object holds only values the setters would accept.
    ''' </summary>
    Private m_FCD1 As Short = 16
    Private m_FCD2 As Short = 16
    Private m_FCD3 As Short = 16
    Private m_FCD4 As Short = 16
    Private m_FCD5 As Short = 16
    Private m_FCD6 As Short = 16
    Private m_Inten As Short = 5
    Private m_HoldMode As Short = 0
    Private m_RTUtout As Short = 0

    ''' <summary>
    ''' ToString is not overridden here, so the caption shows the type name.
    ''' </summary>
    Private strErrTitle As String = "Error!  Obj " & ToString() & " - " & frmMain.ProgramName
    ''' <summary>
    ''' Each object creates its own clsSerial along with itself. Serial has no setter, so callers
    ''' can use this instance but cannot replace it.
    ''' </summary>
    Private m_Serial As New clsSerial()

    ''' <summary>
    ''' Model is Shared and public, so the whole program holds one value, and an assignment from
    ''' anywhere changes it for every instance.
    ''' </summary>
    Public Shared Model As String = "DP60"

    Public ReadOnly Property Serial() As clsSerial
        Get
            Return m_Serial
        End Get
    End Property
    Public Property RTUtout() As Short
        Get
            Return m_RTUtout
        End Get
        Set(ByVal Value As Short)
            ' Accepts 0 to 255, the range of one byte.
            If (Value >= 0 And Value <= 255) Then
                m_RTUtout = Value
            Else
                MessageBox.Show("Error! Property RTUtout : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property HoldMode() As Short
        Get
            Return m_HoldMode
        End Get
        Set(ByVal Value As Short)
            ' Only 0 or 1 is accepted.
            If (Value >= 0 And Value <= 1) Then
                m_HoldMode = Value
            Else
                MessageBox.Show("Error! Property HoldMode : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property


    Public Property Inten() As Short
        Get
            Return m_Inten
        End Get
        Set(ByVal Value As Short)
            ' Accepts 0 to 15, the range of four bits.
            If (Value >= 0 And Value <= 15) Then
                m_Inten = Value
            Else
                MessageBox.Show("Error! Property Inten : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property


    Public Property FCD1() As Short
        Get
            Return m_FCD1
        End Get
        Set(ByVal Value As Short)
            ' All six FCD setters share this 0 to 63 (six-bit) limit.
            If (Value >= 0 And Value <= 63) Then
                m_FCD1 = Value
            Else
                MessageBox.Show("Error! Property FCD1 : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property FCD2() As Short
        Get
            Return m_FCD2
        End Get
        Set(ByVal Value As Short)
            If (Value >= 0 And Value <= 63) Then
                m_FCD2 = Value
            Else
                MessageBox.Show("Error! Property FCD2 : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property FCD3() As Short
        Get
            Return m_FCD3
        End Get
        Set(ByVal Value As Short)
            If (Value >= 0 And Value <= 63) Then
                m_FCD3 = Value
            Else
                MessageBox.Show("Error! Property FCD3 : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property FCD4() As Short
        Get
            Return m_FCD4
        End Get
        Set(ByVal Value As Short)
            If (Value >= 0 And Value <= 63) Then
                m_FCD4 = Value
            Else
                MessageBox.Show("Error! Property FCD4 : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property FCD5() As Short
        Get
            Return m_FCD5
        End Get
        Set(ByVal Value As Short)
            If (Value >= 0 And Value <= 63) Then
                m_FCD5 = Value
            Else
                MessageBox.Show("Error! Property FCD5 : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property FCD6() As Short
        Get
            Return m_FCD6
        End Get
        Set(ByVal Value As Short)
            If (Value >= 0 And Value <= 63) Then
                m_FCD6 = Value
            Else
                MessageBox.Show("Error! Property FCD6 : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Accepts 0 to 3.
    ''' </summary>
    Public Property Point() As Short
        Get
            Return m_Point
        End Get
        Set(ByVal Value As Short)
            ' A value of 4 is rejected, and the default of 2 or the last accepted value remains.
            If (Value >= 0 And Value <= 3) Then
                m_Point = Value
            Else
                MessageBox.Show("Error! Property Point : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property
    Public Property FloatData() As Single
        Get
            Return m_FloatData
        End Get
        Set(ByVal Value As Single)
            ' NaN fails every comparison, so it gets its own branch and message instead of the
            ' range message.
            If (Single.IsNaN(Value)) Then
                ' Only this branch adds the error icon. The range branch below shows a plain box.
                MessageBox.Show("Error! Property FloatData : value is IsNaN.", strErrTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf (Value >= -99999.99 And Value <= 999999.99) Then
                m_FloatData = Value
            Else
                MessageBox.Show("Error! Property FloatData : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If

        End Set
    End Property
    Public Property LongData() As Integer
        Get
            Return m_LongData
        End Get
        Set(ByVal Value As Integer)
            ' Same whole-number bounds as FloatData.
            If (Value >= -99999 And Value <= 999999) Then
                m_LongData = Value
            Else
                MessageBox.Show("Error! Property LongData : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property UIntData() As UShort
        Get
            Return m_UIntData
        End Get
        Set(ByVal Value As UShort)
            ' These bounds span the whole UShort range, so no UShort value lies outside them and
            ' every value passed in is stored.
            If (Value >= 0 And Value <= 65535) Then
                m_UIntData = Value
            Else
                MessageBox.Show("Error! Property UIntData : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property

    Public Property IntData() As Short
        Get
            Return m_IntData
        End Get
        Set(ByVal Value As Short)
            ' The bounds equal Short's full range of -32768 to 32767, so any Short passed in is
            ' stored.
            If (Value >= -32768 And Value <= 32767) Then
                m_IntData = Value
            Else
                MessageBox.Show("Error! Property IntData : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End If
        End Set
    End Property


End Class
