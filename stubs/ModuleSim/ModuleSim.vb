' Stand-in for the controller module on the serial line (a device, not rebuilt): a Modbus RTU slave
' with functions 3, 5 and 6 on a pseudo-terminal whose other end is linked at the path given on the
' command line, where the program's settings (端口) point its port. It holds the registers of the
' map that the program reads and writes: the configuration blocks, with two strings at 3000 and
' 3010, the live registers 0-188 (most of them moving with time, the model at &H52), and the
' calibration block 9000-9033. Each of these holds its own address until it is written.
' It answers only at its own baud rate, as slowly as a line at that rate would carry the answer,
' refuses a read of more than 32 registers, and prints each request it serves.
' Use: mono ModuleSim.exe PATH [BAUD [MODEL]]   (BAUD 9600 by default, MODEL 0 or 360)

Module ModuleSim
    Declare Function posix_openpt Lib "libc" (ByVal flags As Integer) As Integer
    Declare Function grantpt Lib "libc" (ByVal fd As Integer) As Integer
    Declare Function unlockpt Lib "libc" (ByVal fd As Integer) As Integer
    Declare Function ptsname Lib "libc" (ByVal fd As Integer) As IntPtr
    Declare Function open_fd Lib "libc" Alias "open" (ByVal path As String, ByVal flags As Integer) As Integer
    Declare Function read Lib "libc" (ByVal fd As Integer, ByVal buf() As Byte, ByVal count As IntPtr) As IntPtr
    Declare Function write Lib "libc" (ByVal fd As Integer, ByVal buf() As Byte, ByVal count As IntPtr) As IntPtr
    Declare Function tcgetattr Lib "libc" (ByVal fd As Integer, ByVal termios() As Byte) As Integer
    Declare Function tcsetattr Lib "libc" (ByVal fd As Integer, ByVal action As Integer, ByVal termios() As Byte) As Integer
    Declare Sub cfmakeraw Lib "libc" (ByVal termios() As Byte)
    Declare Function cfgetispeed Lib "libc" (ByVal termios() As Byte) As UInteger
    Declare Function symlink Lib "libc" (ByVal target As String, ByVal linkpath As String) As Integer

    Const O_RDWR_NOCTTY As Integer = &H102
    ReadOnly Rates As New Dictionary(Of Integer, UInteger) From {{2400, 11}, {4800, 12}, {9600, 13}, {19200, 14}, {38400, 15}, {57600, 4097}, {115200, 4098}}
    ReadOnly BlockAddr() As Integer = {1000, 1200, 1100, 1400, 1300, 1600, 3000, 4700, 9000}
    ReadOnly BlockLen() As Integer = {27, 54, 16, 30, 15, 12, 40, 120, 34}
    ' The 32-bit live values: low word at each register named here, high word at the next one.
    ReadOnly Pairs() As Integer = {9, 11, 13, 15, 17, 19, 28, 30, 32, 44, 46, 48, 50, 52, 54, 56, 58, 60, 62, 64, 66, 78, 80, 89, 91}
    ReadOnly Regs As New Dictionary(Of Integer, UShort)
    ReadOnly Coils As New Dictionary(Of Integer, Boolean)
    Dim Model As UShort
    Dim Master As Integer

    Sub Main(ByVal args() As String)
        Dim LinkPath As String = args(0)
        Dim Baud As Integer = If(args.Length > 1, CInt(args(1)), 9600)
        Model = If(args.Length > 2, CUShort(args(2)), 0US)
        For b As Integer = 0 To BlockAddr.Length - 1
            For r As Integer = BlockAddr(b) To BlockAddr(b) + BlockLen(b) - 1
                Regs(r) = CUShort(r)
            Next
        Next
        PutText(3000, "站点Site-1")
        PutText(3010, "机组Gen-2")

        Master = OpenLine(LinkPath)
        Console.WriteLine("module stand-in: {0}, {1} baud, model {2}", LinkPath, Baud, Model)

        Dim Buf As New List(Of Byte), Chunk(255) As Byte, t(255) As Byte
        Do
            Dim n As Integer = CInt(read(Master, Chunk, New IntPtr(Chunk.Length)))
            If n <= 0 Then
                Threading.Thread.Sleep(10)
                Continue Do
            End If
            Buf.AddRange(Chunk.Take(n))
            Do While Buf.Count >= 8
                Dim Req() As Byte = Buf.GetRange(0, 8).ToArray()
                If Crc(Req, 6) <> Req(6) + 256 * Req(7) Then
                    Buf.RemoveAt(0)
                    Continue Do
                End If
                Buf.RemoveRange(0, 8)
                tcgetattr(Master, t)
                If cfgetispeed(t) <> Rates(Baud) Then
                    Console.WriteLine("ignored: the line is not at {0} baud", Baud)
                    Continue Do
                End If
                Dim Ans() As Byte = Answer(Req)
                Dim c As Integer = Crc(Ans, Ans.Length - 2)
                Ans(Ans.Length - 2) = CByte(c And &HFF)
                Ans(Ans.Length - 1) = CByte(c >> 8)
                ' A pseudo-terminal has no line speed: the answer comes when the request and it would
                ' have crossed a real line at this rate, 11 bits a byte.
                Threading.Thread.Sleep((Req.Length + Ans.Length) * 11 * 1000 \ Baud)
                write(Master, Ans, New IntPtr(Ans.Length))
            Loop
        Loop
    End Sub

    ''' <summary>
    ''' Makes a pseudo-terminal, links its slave at LinkPath and returns the master. The slave is kept
    ''' open here in raw mode, or the master reads EIO once the program closes the port.
    ''' </summary>
    Function OpenLine(ByVal LinkPath As String) As Integer
        Dim Line As Integer = posix_openpt(O_RDWR_NOCTTY)
        grantpt(Line)
        unlockpt(Line)
        Dim SlaveName As String = Runtime.InteropServices.Marshal.PtrToStringAnsi(ptsname(Line))
        Dim Slave As Integer = open_fd(SlaveName, O_RDWR_NOCTTY)
        Dim t(255) As Byte
        tcgetattr(Slave, t)
        cfmakeraw(t)
        tcsetattr(Slave, 0, t)
        IO.File.Delete(LinkPath)
        symlink(SlaveName, LinkPath)
        Return Line
    End Function

    ''' <summary>The answer to an 8-byte request, with room for its CRC at the end.</summary>
    Function Answer(ByVal Req() As Byte) As Byte()
        Dim Reg As Integer = Req(2) * 256 + Req(3), Value As Integer = Req(4) * 256 + Req(5)
        Select Case Req(1)
            Case 3
                If Value < 1 Or Value > 32 Then Return Refuse(Req, 3, "read of " & Value & " registers")
                Dim Ans(4 + 2 * Value) As Byte
                Ans(0) = Req(0) : Ans(1) = 3 : Ans(2) = CByte(2 * Value)
                For i As Integer = 0 To Value - 1
                    Dim v As Integer
                    If Reg + i <= 188 Then
                        v = Live(Reg + i)
                    ElseIf Regs.ContainsKey(Reg + i) Then
                        v = Regs(Reg + i)
                    Else
                        Return Refuse(Req, 2, "read of register " & (Reg + i))
                    End If
                    Ans(3 + 2 * i) = CByte(v >> 8)
                    Ans(4 + 2 * i) = CByte(v And &HFF)
                Next
                Console.WriteLine("read {0} x{1}", Reg, Value)
                Return Ans
            Case 6
                If Not Regs.ContainsKey(Reg) Then Return Refuse(Req, 2, "write to register " & Reg)
                Regs(Reg) = CUShort(Value)
                Console.WriteLine("write {0} = {1}", Reg, Value)
            Case 5
                Coils(Reg) = Value = &HFF00
                Console.WriteLine("coil {0} = {1}", Reg, If(Coils(Reg), "on", "off"))
            Case Else
                Return Refuse(Req, 1, "function " & Req(1))
        End Select
        Return Req.Clone()
    End Function

    Function Refuse(ByVal Req() As Byte, ByVal Code As Byte, ByVal What As String) As Byte()
        Console.WriteLine("refused: {0} (exception {1})", What, Code)
        Return {Req(0), CByte(Req(1) Or &H80), Code, 0, 0}
    End Function

    ''' <summary>A live register: the bit words 0-8 hold their own number, &amp;H52 the model, and
    ''' the others move with time between 10 r and 10 r + 100, or as a 32-bit pair.</summary>
    Function Live(ByVal r As Integer) As Integer
        If r = &H52 Then Return Model
        If r < 9 Then Return r
        If Array.IndexOf(Pairs, r) >= 0 Then Return Pair(r) And &HFFFF
        If Array.IndexOf(Pairs, r - 1) >= 0 Then Return (Pair(r - 1) >> 16) And &HFFFF
        Return r * 10 + Wave(r)
    End Function

    ''' <summary>The 32-bit value whose low word is at register p; A-phase active power (44) is negative.</summary>
    Function Pair(ByVal p As Integer) As Integer
        If p = 44 Then Return -1000 - Wave(p)
        Return p * 100 + Wave(p)
    End Function

    Function Wave(ByVal r As Integer) As Integer
        Return CInt(50 + 50 * Math.Sin(Environment.TickCount / 2000.0 + r))
    End Function

    Sub PutText(ByVal Reg As Integer, ByVal Str As String)
        Dim b(19) As Byte
        Dim s() As Byte = Text.Encoding.Default.GetBytes(Str)
        Array.Copy(s, b, Math.Min(s.Length, b.Length))
        For i As Integer = 0 To 9
            Regs(Reg + i) = CUShort(b(2 * i) * 256 + b(2 * i + 1))
        Next
    End Sub

    Function Crc(ByVal Buf() As Byte, ByVal Len As Integer) As Integer
        Dim c As Integer = &HFFFF
        For i As Integer = 0 To Len - 1
            c = c Xor Buf(i)
            For j As Integer = 1 To 8
                c = If((c And 1) <> 0, (c >> 1) Xor &HA001, c >> 1)
            Next
        Next
        Return c
    End Function
End Module
