''' <summary>
''' The serial link to the module: Modbus RTU exchanges on the shared port COM, one at a time.
''' </summary>
Module Comm
    Public Const c_TotalModConfigReg As Integer = CONFIG_PYMAX '配置寄存器数
    Public Const c_TotalRealTimeReg As Integer = RealData_PY1 '实时数据寄存器 0-188
    Public Const c_TotalBitReg As Integer = 9                  '报警、输入、输出状态字 0-8
    Public Const c_TotalMonitorAlongReg As Integer = 93        '数据分析读到寄存器 92
    ''' <summary>
    ''' One frame does not carry all the data: a longer read goes out in packets of this many registers.
    ''' </summary>
    Public Const c_PacketReg As Integer = 32
    Public Const c_RxdTimeOut As Integer = 500 '应答超时 ms

    ''' <summary>
    ''' Block i of the configuration starts at register ConfigBlockAddr(i) and fills the buffer from
    ''' ConfigBlockPy(i) to ConfigBlockPy(i + 1) - 1, as WriteConfig maps an index to a register.
    ''' </summary>
    Public ReadOnly ConfigBlockAddr() As UShort = {1000, 1200, 1100, 1400, 1300, 1600, 3000, 4700}
    Public ReadOnly ConfigBlockPy() As Integer = {0, CONFIG_PY1, CONFIG_PY2, CONFIG_PY3, CONFIG_PY5, CONFIG_PY6, CONFIG_PY7, CONFIG_PY8, CONFIG_PY9}

    ''' <summary>
    ''' Opens COM on the port of the settings at the saved rate, 8 data bits and two stop bits.
    ''' </summary>
    Function OpenCom() As Boolean
        Try
            If Not COM.IsOpen Then
                COM.PortName = InitValue(2)
                COM.BaudRate = CInt(InitValue(3))
                COM.DataBits = 8
                COM.StopBits = System.IO.Ports.StopBits.Two
                COM.Open()
            End If
        Catch ex As Exception
        End Try
        Return COM.IsOpen
    End Function

    ''' <summary>
    ''' Modbus CRC-16 of the first Len bytes, into CRCL and CRCH.
    ''' </summary>
    Sub CRC16(ByVal Buf() As Byte, ByVal Len As Integer)
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To Len - 1
            crc = crc Xor Buf(i)
            For j As Integer = 1 To 8
                If (crc And 1) <> 0 Then
                    crc = (crc >> 1) Xor &HA001
                Else
                    crc >>= 1
                End If
            Next
        Next
        CRCL = CByte(crc And &HFF)
        CRCH = CByte(crc >> 8)
    End Sub

    ''' <summary>
    ''' Function 3 reads Value registers from Reg into InData from index Start; 6 writes Value to the
    ''' register Reg; 5 writes the coil Reg (&amp;HFF00 on, 0 off). True on a good answer.
    ''' </summary>
    Function ReadWriteData(ByVal Addr As Byte, ByVal Func As Byte, ByVal Reg As UShort, ByVal Value As UShort, ByVal Start As Integer) As Boolean
        If Func <> 3 Then Return Exchange(Addr, Func, Reg, Value, Start)
        If InData Is Nothing OrElse InData.Length < Start + Value Then ReDim Preserve InData(Start + Value - 1)
        For p As Integer = 0 To Value - 1 Step c_PacketReg
            If Not Exchange(Addr, Func, Reg + p, Math.Min(c_PacketReg, Value - p), Start + p) Then Return False
        Next
        Return True
    End Function

    Private Function Exchange(ByVal Addr As Byte, ByVal Func As Byte, ByVal Reg As Integer, ByVal Value As Integer, ByVal Start As Integer) As Boolean
        Dim Frame() As Byte = {Addr, Func, CByte(Reg >> 8), CByte(Reg And &HFF), CByte(Value >> 8), CByte(Value And &HFF), 0, 0}
        CRC16(Frame, 6)
        Frame(6) = CRCL
        Frame(7) = CRCH
        ' A read is answered with two bytes a register, a write is echoed, an exception answer has 5 bytes.
        Dim AnsLen As Integer = If(Func = 3, 5 + 2 * Value, 8)
        Dim Ans(AnsLen - 1) As Byte, Got As Integer = 0
        Tmr_Rxd_Flag = False
        Try
            COM.DiscardInBuffer()
            COM.Write(Frame, 0, Frame.Length)
            ' Mono never raises DataReceived: the answer is polled for, and the windows work meanwhile;
            ' the time spent in their handlers (a dialog held open) does not count against the time-out.
            Dim Watch As Stopwatch = Stopwatch.StartNew()
            Do While Got < AnsLen And Watch.ElapsedMilliseconds < c_RxdTimeOut
                If COM.BytesToRead > 0 Then
                    Got += COM.Read(Ans, Got, Math.Min(COM.BytesToRead, AnsLen - Got))
                    If Got >= 2 AndAlso Ans(1) = (Func Or &H80) Then AnsLen = 5
                Else
                    Watch.Stop()
                    Application.DoEvents()
                    Watch.Start()
                    Threading.Thread.Sleep(1)
                End If
            Loop
        Catch ex As Exception
            ComData_Err = True
            Return False
        End Try
        ' Set once the wait is over, so that a handler run during it (the data-analysis timer) sees
        ' how the last exchange went, not a wait in progress.
        ComData_Err = True
        If Got < AnsLen Then Return False
        Tmr_Rxd_Flag = True
        CRC16(Ans, AnsLen - 2)
        If Ans(AnsLen - 2) <> CRCL Or Ans(AnsLen - 1) <> CRCH Or Ans(0) <> Addr Or Ans(1) <> Func Then Return False
        If Func = 3 Then
            If Ans(2) <> 2 * Value Then Return False
            For i As Integer = 0 To Value - 1
                InData(Start + i) = CUShort(Ans(3 + 2 * i)) << 8 Or Ans(4 + 2 * i)
            Next
        End If
        ComData_Err = False
        Return True
    End Function

    ''' <summary>
    ''' Reads every configuration block into InData at its buffer offset. False when a block fails.
    ''' </summary>
    Function ReadModConfig() As Boolean
        ReDim InData(c_TotalModConfigReg - 1)
        For i As Integer = 0 To ConfigBlockAddr.Length - 1
            If Not ReadWriteData(ModAddr, 3, ConfigBlockAddr(i), ConfigBlockPy(i + 1) - ConfigBlockPy(i), ConfigBlockPy(i)) Then Return False
        Next
        Return True
    End Function
End Module
