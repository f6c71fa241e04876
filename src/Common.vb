''' <summary>
''' The settings and start-up data that Works() loads, and the helpers that the forms share.
''' </summary>
Module Common
    Public Const c_StrReg As Integer = 10 '一个配置字符串占的寄存器数

    ''' <summary>
    ''' A data file shipped beside the program.
    ''' </summary>
    Function DataFile(ByVal Name As String) As String
        Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Name)
    End Function

    ''' <summary>
    ''' True when the settings ask for English (语言 other than 0).
    ''' </summary>
    Function English() As Boolean
        Return Val(InitValue(1)) <> Language.简体中文
    End Function

    ''' <summary>
    ''' Reads Init.ini, one "name=value" line for each name of InitStr, into InitValue.
    ''' </summary>
    Sub ReadInitValue()
        Dim FileName As String = DataFile("Init.ini")
        If Not IO.File.Exists(FileName) Then
            MsgBox(Info(info_Text.初始化配置文件不存在_请与厂家联系), vbCritical, Info(info_Text.初始化错误))
            End
        End If
        For Each Line As String In IO.File.ReadAllLines(FileName)
            Dim k As Integer = Line.IndexOf("="c)
            If k > 0 Then
                Dim n As Integer = Array.IndexOf(InitStr, Line.Substring(0, k).Trim())
                If n >= 0 Then InitValue(n) = Line.Substring(k + 1).Trim()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads the font library ZK.dat: Hzk, Ezk, Tzk and Qzk one after the other.
    ''' </summary>
    Sub ReadWords()
        Dim FileName As String = DataFile("ZK.dat")
        If Not IO.File.Exists(FileName) Then
            MsgBox(Info(info_Text.缺少字库文件_请与厂家联系), vbCritical, Info(info_Text.错误))
            Exit Sub
        End If
        Dim Data() As Byte = IO.File.ReadAllBytes(FileName)
        If Data.Length <> Hzk.Length + Ezk.Length + Tzk.Length + Qzk.Length Then
            MsgBox(Info(info_Text.字库不正确_请与厂家联系), vbCritical, Info(info_Text.错误))
            Exit Sub
        End If
        Dim p As Integer = 0
        For Each Zk As Byte(,) In {Hzk, Ezk, Tzk, Qzk}
            Buffer.BlockCopy(Data, p, Zk, 0, Zk.Length)
            p += Zk.Length
        Next
    End Sub

    ''' <summary>
    ''' Fills InitConfig from Config.dat, whose line "model=v0,v1,..." holds the default configuration
    ''' of the model that InitValue(0) names.
    ''' </summary>
    Sub InitConfig_Init()
        Dim FileName As String = DataFile("Config.dat")
        If Not IO.File.Exists(FileName) Then
            MsgBox(Info(info_Text.读取配置数据错误), vbCritical, Info(info_Text.初始化错误))
            End
        End If
        Dim Values() As String = {}
        For Each Line As String In IO.File.ReadAllLines(FileName)
            If Line.StartsWith(InitValue(0) & "=") Then Values = Line.Substring(InitValue(0).Length + 1).Split(","c)
        Next
        If Values.Length < c_TotalModConfigReg Then
            MsgBox(Info(info_Text.修改) & InitValue(0) & Info(info_Text.的默认配置后再重新起动), vbCritical, Info(info_Text.初始化错误))
            End
        End If
        For k As Integer = 0 To c_TotalModConfigReg - 1
            InitConfig(k) = CUShort(Values(k))
        Next
    End Sub

    ''' <summary>
    ''' Names each value of Action, 0 to Action.总数 - 1, in ActionType.
    ''' </summary>
    Sub AlarmName()
        Dim Name_E() As String = {"Trip Stop", "Trip", "Warn", "Block", "Indication", "None"}
        ReDim ActionType(Action.总数 - 1)
        For i As Integer = 0 To Action.总数 - 1
            ActionType(i) = If(English(), Name_E(i), CType(i, Action).ToString())
        Next
    End Sub

    ''' <summary>
    ''' The message in the language of InitValue(1).
    ''' </summary>
    Function Info(ByVal Index As info_Text) As String
        If English() Then Return info_Text_E(Index)
        Return info_Text_C(Index)
    End Function

    ''' <summary>
    ''' Fills the combo with the items of the language of InitValue(1): 0 Chinese, any other English.
    ''' </summary>
    Sub AddComboItem(ByVal Combo As ComboBox, ByVal Items_C() As String, ByVal Items_E() As String)
        Combo.Items.Clear()
        Combo.Items.AddRange(If(English(), Items_E, Items_C))
    End Sub

    ''' <summary>
    ''' The 32-bit two's-complement reading of low word + 65536 × high word.
    ''' </summary>
    Function Cint32(ByVal Value As Long) As Integer
        Return CInt(If(Value > Integer.MaxValue, Value - &H100000000L, Value))
    End Function

    Function Cuint32(ByVal Word As UShort) As UInteger
        Return Word
    End Function

    ''' <summary>
    ''' The configuration string of c_StrReg registers from Index, two bytes a register, high byte
    ''' first: from ModConfig when Flag is 1 (just read from the module), else from IndataConfig.
    ''' </summary>
    Function Get_Str_Name(ByVal Index As Integer, ByVal Flag As Byte) As String
        Dim Buf() As UShort = If(Flag = 1, ModConfig, IndataConfig)
        Dim b(2 * c_StrReg - 1) As Byte
        For i As Integer = 0 To c_StrReg - 1
            b(2 * i) = CByte(Buf(Index + i) >> 8)
            b(2 * i + 1) = CByte(Buf(Index + i) And &HFF)
        Next
        Return Text.Encoding.Default.GetString(b).TrimEnd(Chr(0))
    End Function

    ''' <summary>
    ''' Puts Str into the c_StrReg registers of IndataConfig from Index, Bytes bytes a register, high
    ''' byte first, padded with zeros.
    ''' </summary>
    Sub Set_Str_Name(ByVal Index As Integer, ByVal Str As String, ByVal Bytes As Byte)
        Dim b(Bytes * c_StrReg - 1) As Byte
        Dim s() As Byte = Text.Encoding.Default.GetBytes(Str)
        Array.Copy(s, b, Math.Min(s.Length, b.Length))
        For i As Integer = 0 To c_StrReg - 1
            Dim v As Integer = 0
            For j As Integer = 0 To Bytes - 1
                v = v << 8 Or b(i * Bytes + j)
            Next
            IndataConfig(Index + i) = CUShort(v)
        Next
    End Sub

    ''' <summary>
    ''' Cuts Str to what one configuration string holds, at a whole character; with Ucode each
    ''' character counts two bytes.
    ''' </summary>
    Function Str_sd(ByVal Str As String, ByVal Ucode As Boolean) As String
        Dim Enc As Text.Encoding = If(Ucode, Text.Encoding.BigEndianUnicode, Text.Encoding.Default)
        Dim n As Integer = 0
        For i As Integer = 0 To Str.Length - 1
            n += Enc.GetByteCount(Str.Substring(i, 1))
            If n > 2 * c_StrReg Then Return Str.Substring(0, i)
        Next
        Return Str
    End Function
End Module
