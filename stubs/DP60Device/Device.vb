' Stand-in for the DP60 six-digit LED display module, which is a device and not here. It serves the
' module's ASCII frames on a pseudo-terminal, linked as COM<n> in a given folder and registered under
' HKLM\HARDWARE\DEVICEMAP\SERIALCOMM as Windows' serial driver does. Mono's SerialPort needs the
' LD_PRELOAD library ptyshim.c beside this folder to open and read such a line.
Imports System.Runtime.InteropServices

Public Class Dp60Device
    Implements IDisposable

    ''' <summary>
    ''' Display registers 0000..000C (integer, unsigned, long, float, point, six font codes) and
    ''' configuration registers 0014..001B (station, baud index, data bits, parity, stop bits,
    ''' intensity, hold mode, RTU timeout).
    ''' </summary>
    Public ReadOnly Registers(&H1B) As UShort
    Public ReadOnly LinkPath As String
    Private m_Master, m_Slave As Integer
    Private m_Thread As Threading.Thread
    Private m_Stop As Boolean

    Private Structure PollFd
        Public fd As Integer
        Public events As Short
        Public revents As Short
    End Structure

    Private Const O_RDWR As Integer = 2, O_NOCTTY As Integer = &H100, POLLIN As Short = 1
    Private Declare Function posix_openpt Lib "libc" (ByVal flags As Integer) As Integer
    Private Declare Function grantpt Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function unlockpt Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function ptsname Lib "libc" (ByVal fd As Integer) As IntPtr
    Private Declare Ansi Function open Lib "libc" (ByVal path As String, ByVal flags As Integer) As Integer
    Private Declare Function close Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function read Lib "libc" (ByVal fd As Integer, <Out> ByVal buf As Byte(), ByVal count As IntPtr) As IntPtr
    Private Declare Function write Lib "libc" (ByVal fd As Integer, ByVal buf As Byte(), ByVal count As IntPtr) As IntPtr
    Private Declare Function poll Lib "libc" (ByRef fds As PollFd, ByVal nfds As UInteger, ByVal timeout As Integer) As Integer
    Private Declare Function tcgetattr Lib "libc" (ByVal fd As Integer, <Out> ByVal termios As Byte()) As Integer
    Private Declare Function tcsetattr Lib "libc" (ByVal fd As Integer, ByVal actions As Integer, ByVal termios As Byte()) As Integer
    Private Declare Sub cfmakeraw Lib "libc" (<[In], Out> ByVal termios As Byte())
    Private Declare Ansi Function symlink Lib "libc" (ByVal target As String, ByVal path As String) As Integer

    Public Sub New(ByVal folder As String, ByVal portNumber As Integer)
        ' Power-on configuration: station 1, baud index 6 (57600), 8 data bits, no parity, 1 stop bit.
        Registers(&H14) = 1 : Registers(&H15) = 6 : Registers(&H16) = 8 : Registers(&H17) = 0
        Registers(&H18) = 1 : Registers(&H19) = 7 : Registers(&H1A) = 1 : Registers(&H1B) = 20

        m_Master = posix_openpt(O_RDWR Or O_NOCTTY)
        If m_Master < 0 OrElse grantpt(m_Master) <> 0 OrElse unlockpt(m_Master) <> 0 Then Throw New IO.IOException("No pseudo-terminal")
        Dim slaveName As String = Marshal.PtrToStringAnsi(ptsname(m_Master))
        Dim termios(63) As Byte
        tcgetattr(m_Master, termios)
        cfmakeraw(termios)
        tcsetattr(m_Master, 0, termios)
        ' Holding the slave open keeps the line up while the program has the port closed.
        m_Slave = open(slaveName, O_RDWR Or O_NOCTTY)

        LinkPath = IO.Path.Combine(folder, "COM" & portNumber)
        IO.File.Delete(LinkPath)
        If symlink(slaveName, LinkPath) <> 0 Then Throw New IO.IOException("Can't link " & LinkPath)
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("HARDWARE\DEVICEMAP\SERIALCOMM")
            key.SetValue("\Device\Serial0", "COM" & portNumber)
        End Using

        m_Thread = New Threading.Thread(AddressOf Serve)
        m_Thread.IsBackground = True
        m_Thread.Start()
    End Sub

    Private Sub Serve()
        Dim buf(255) As Byte, line As String = ""
        Dim pfd As PollFd
        Do Until m_Stop
            pfd.fd = m_Master : pfd.events = POLLIN : pfd.revents = 0
            If poll(pfd, 1, 100) <= 0 Then Continue Do
            Dim n As Integer = read(m_Master, buf, New IntPtr(buf.Length)).ToInt32
            If n <= 0 Then Threading.Thread.Sleep(50) : Continue Do
            line &= Text.Encoding.ASCII.GetString(buf, 0, n)
            Do While line.Contains(vbLf)
                Dim frame As String = line.Substring(0, line.IndexOf(vbLf)).Trim()
                line = line.Substring(line.IndexOf(vbLf) + 1)
                Dim reply As String = Answer(frame)
                If reply IsNot Nothing Then
                    Dim bytes As Byte() = Text.Encoding.ASCII.GetBytes(":" & reply & vbCrLf)
                    write(m_Master, bytes, New IntPtr(bytes.Length))
                    Console.WriteLine(">> :" & reply)
                End If
            Loop
        Loop
    End Sub

    ''' <summary>
    ''' Returns the reply to one frame (without ":" and CRLF), or Nothing where the module stays
    ''' silent: not a frame, a bad checksum, another station, or registers it doesn't have.
    ''' </summary>
    Public Function Answer(ByVal frame As String) As String
        Console.WriteLine("<< " & frame)
        If Not frame.StartsWith(":") OrElse frame.Length < 15 OrElse frame.Length Mod 2 = 0 Then Return Nothing
        Dim b(frame.Length \ 2 - 1) As Integer, sum As Integer = 0
        For i As Integer = 0 To b.Length - 1
            If Not Integer.TryParse(frame.Substring(1 + i * 2, 2), Globalization.NumberStyles.HexNumber, Nothing, b(i)) Then Return Nothing
            sum += b(i)
        Next
        If sum Mod 256 <> 0 OrElse b(0) <> Registers(&H14) Then Return Nothing
        Dim address As Integer = b(2) * 256 + b(3), count As Integer = b(4) * 256 + b(5)
        If address + count > Registers.Length Then Return Nothing
        Dim reply As String = frame.Substring(1, 4)
        Select Case b(1)
            Case &H3
                reply &= (count * 2).ToString("X2")
                For r As Integer = address To address + count - 1
                    reply &= Registers(r).ToString("X4")
                Next
            Case &H10
                If b.Length <> 8 + count * 2 OrElse b(6) <> count * 2 Then Return Nothing
                For r As Integer = 0 To count - 1
                    Registers(address + r) = CUShort(b(7 + r * 2) * 256 + b(8 + r * 2))
                    Console.WriteLine("   register " & (address + r).ToString("X4") & " = " & Registers(address + r).ToString("X4"))
                Next
                reply = frame.Substring(1, 12)
            Case Else
                Return Nothing
        End Select
        sum = 0
        For i As Integer = 0 To reply.Length - 1 Step 2
            sum += Convert.ToInt32(reply.Substring(i, 2), 16)
        Next
        Return reply & ((256 - sum Mod 256) Mod 256).ToString("X2")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Stop = True
        m_Thread.Join()
        close(m_Slave)
        close(m_Master)
        IO.File.Delete(LinkPath)
    End Sub

    ''' <summary>
    ''' DP60Device.exe [folder [port number]]: serves COM3 in the working folder by default, until
    ''' the process is stopped.
    ''' </summary>
    Public Shared Sub Main(ByVal args As String())
        Dim device As New Dp60Device(If(args.Length > 0, args(0), Environment.CurrentDirectory), If(args.Length > 1, CInt(args(1)), 3))
        Console.WriteLine("DP60 stand-in on " & device.LinkPath & ", station 1")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Class
