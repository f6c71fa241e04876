''' <summary>
''' Holds the program's shared state as module-level globals, so every form and routine reads and
''' writes the same serial port, data buffers, flags and lookup tables without passing them around.
''' Configuration and data arrays are declared here without a size and must be dimensioned elsewhere
''' before use, while the font tables, LCD buffer and string tables have fixed bounds. The offset
''' constants place fields within those UShort buffers, and the `Cmd` structure carried in `ComCmd`
''' groups the request flags for pending communication operations. Because everything is public and
''' mutable, the order in which callers set flags before they are read matters.
''' </summary>
Module Define
#Region "结构体定义"
    ''' <summary>
    ''' A value type, so assigning `ComCmd` to another variable copies all its request flags rather
    ''' than sharing them.
    ''' </summary>
    Structure Cmd
        Dim RConfig As Boolean
        Dim WConfig As Boolean
        Dim RemoteControl As Byte
        Dim RData As Boolean

        Dim RModeConfig As Boolean
        Dim ClrEventLog As Boolean
        Dim ReadEventLog As Boolean
        Dim ReadAlarmOrEventLog As Boolean
        Dim ReadJZData As Boolean
        Dim WriteJZData As UInteger
        Dim ReadMonitorAlong As Boolean
        ''' <summary>
        ''' Shared members belong to the `Cmd` type itself, so this form reference and its open flag
        ''' are the same for every `Cmd` value, `ComCmd` included.
        ''' </summary>
        Public Shared FrmSBQ1 As System.Windows.Forms.Form
        Public Shared frmSBQOpen As Boolean = False

    End Structure

#End Region

#Region "交换通讯串口对象"

    ''' <summary>
    ''' One serial port object is created when the module first initializes, and every caller uses
    ''' it, so only one port configuration is active at a time.
    ''' </summary>
    Public COM As New System.IO.Ports.SerialPort  '  Instantiate

#End Region
    ''''''''''''''''''''''''''''''''''配置相关''''''''''''''''''''''''''''''''''''''''''''''''''
    Public InitConfig() As UShort   '整定值
    Public IndataConfig() As UShort '实时数据配置

    Public ModConfig() As UShort
    ''' <summary>
    ''' Ascending word offsets into the configuration buffers, with `CONFIG_PY3` and `CONFIG_PY4`
    ''' both at 97; `CONFIG_PYMAX` equals the last offset, 314.
    ''' </summary>
    Public Const CONFIG_PY1 As Integer = 27
    Public Const CONFIG_PY2 As Integer = 81
    Public Const CONFIG_PY3 As Integer = 97
    Public Const CONFIG_PY4 As Integer = 97
    Public Const CONFIG_PY5 As Integer = 127
    Public Const CONFIG_PY6 As Integer = 142
    Public Const CONFIG_PY7 As Integer = 154
    Public Const CONFIG_PY8 As Integer = 194
    Public Const CONFIG_PY9 As Integer = 314
    Public Const CONFIG_PYMAX As Integer = 314

    Public Const MODULE_TYPE As Integer = 0
    Public Const MODULE_TYPE_EX As Integer = 360
    '测试程序
    Public Const MODULE_STR As String = "HMP300-2"
    Public Const HMT300_STR As String = "HMT300"
    ''''''''''''''''''''''''''''''''''配置相关''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''记录数据'''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''记录数据'''''''''''''''''''''''''''''''''
    Public RealTimeData() As UShort '实时数据
    Public JZSJData() As UShort '记忆数据缓冲区

#Region "内部通讯协议定义"
    Public BitData() As UShort '实时数据
    Public JZDataBuf() As UShort '读出数据存放，处理显示数据时用
    Public Const MODULE_EX As String = "JNPDJCA/JNPDJCB"
    ''' <summary>
    ''' All four data offsets share the value 34, so the real-time, user-defined and UShort-defined
    ''' regions start at the same index.
    ''' </summary>
    Public Const JZ_PY1 As Integer = 34 '实时数据起始 UShort
    Public Const JZ_PY2 As Integer = 34  'Uint 友定义数据起始
    Public Const JZ_PY3 As Integer = 34 'Ushort 定义数据存放的起始
    Public Const JZ_PY4 As Integer = 34
    Public Const RealData_PY1 As Integer = 189

    Public Enum Language
        简体中文 = 0
        英文 = 1
        其它
    End Enum

#End Region
    ''''''''''-----------------------------------2010-7-11---2010-7-11
    Public Curve_Type As Byte
    Public Curve_Caption As String '曲线标题
    Public Curve_CommBox As ComboBox
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public OperatePower As Byte  '0-5为操作者级，读取数据和部分数据操作，不可修改配置
    ''' <summary>
    ''' The access levels that may write to the module, valued above the operator levels 0-5.
    ''' </summary>
    Public Enum OperatePowerRight As Byte
        校准权限 = 6
        工厂权限
        高级权限
        工程师权限
        特殊权限
        最高权限
    End Enum
    ''' <summary>
    ''' `总数` is 6, one past the last action value 5, so it can serve as the count of actions or an
    ''' exclusive loop bound.
    ''' </summary>
    Public Enum Action As Byte
        跳闸停机 = 0
        跳闸 = 1
        警告 = 2
        闭锁 = 3
        指示 = 4
        无作用 = 5
        总数 = 6
    End Enum
    Public ReadWriteFlag As Byte

    ''''''''''''''''''''''''''''''''''''''''''''-----------------------09/07/16
    Public Const Mode_Version As UInt16 = 10
    Public CloseForm As String '“是否返回配置菜单”状态
    '''''''''''''''''''''''''10/10/13----------------------------------------------
    Public USB_Com As Boolean '是否有装USB转串口
    ''' <summary>
    ''' Holds the two CRC bytes at the end of a transmitted frame, kept as separate Low and High
    ''' bytes.
    ''' </summary>
    Public CRCL As Byte '对应传送帧定义中最后两个字节的Low Byte
    Public CRCH As Byte
    Public ModAddr As Byte          '模式地址不能为0
    Public YzCode As Byte
    Public KeyName As String
    ''' <summary>
    ''' The received data is split across timed packets of 32 and 32 words.
    ''' </summary>
    Public InData() As UShort 'HMT300一帧不够，使用定时方法分包传送：32+32 
    Public Tmr_Rxd_Flag As Boolean              '发送帧数据后收到应答帧标志
    Public Com_Hold As Boolean                  '超时标志
    Public Com_Err As Boolean                 '标记是否为18#模块2010-7-8
    Public ContorlType As UInt16  '远程控制类型，数字，开关，模拟
    Public ComData_Err As Boolean

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''当还没有FORM对象，对方模块没有回送数据时
    '==字库常量定义==

    Public ReturnFlag As Boolean
    ' *******16*16宋体字库数据指针pHzkData***** 

    '*****12*12点阵的8*6字符字库****** 
    ' *****16*16点阵16点阵的8*8字符***** 
    '*****24*24点阵24点阵的12*12字符***** 
    '*****12*12点阵的12*12符号字符***** 

    Public LCD_Buffer(87) As Byte

    ''' <summary>
    ''' VB bounds are inclusive, so this table is 1024 rows of 24 bytes each.
    ''' </summary>
    Public Hzk(1023, 23) As Byte

    ''' <summary>
    ''' 246 rows of 12 bytes.
    ''' </summary>
    Public Ezk(245, 11) As Byte

    ''' <summary>
    ''' 512 rows of 24 bytes.
    ''' </summary>
    Public Tzk(511, 23) As Byte

    ''' <summary>
    ''' 512 rows of 12 bytes.
    ''' </summary>
    Public Qzk(511, 11) As Byte

    Public OtherStrWord As String '其它字符串

    Public OtherStrAsc As String  '菜单字符串

    Public LabelStrWord As String   '标签字符串
    Public MenuString As String

    Public OtherStrWordUcode As String   '其它字符串
    Public OtherStrAscUcode As String  '菜单字符串
    Public LabelStrWordUcode As String   '标签字符串


    Public StrWordUcode As String

    Public StrWord As String

    ''3.16 
    Public LcdBackColor As New SolidBrush(Color.GreenYellow)
    ''' <summary>
    ''' Both brushes are created once and shared, so changing their `Color` changes every later LCD
    ''' drawing that uses them.
    ''' </summary>
    Public LcdFontColor As New SolidBrush(Color.Black)

    Public WorkNum As Byte
    Public DelayDisplayTime As Byte
    ''''

    Public MODULE_VERSION As String = Application.ProductVersion

    Public Tag_treeview As Integer

    Public ZK_Num_HZ As Integer
    Public ZK_Num_OHZ As Integer

    Public ZK_Num_OASC As Integer
    Public ZK_Num_Label As Integer
    ''' <summary>
    ''' Declared without bounds, so it must be dimensioned before the two rows (number and value)
    ''' are filled.
    ''' </summary>
    Public EventLog(,) As String '菜单事件为2行，编号和实数
    ''''


    Public InitStr() As String = _
        {"模块", "语言", "端口", "波特率", "技术员1", "技术员2", "工程师"}
    ''' <summary>
    ''' The upper bound 6 gives seven slots, one for each label in `InitStr`, in the same order.
    ''' </summary>
    Public InitValue(6) As String

    ''' <summary>
    ''' A 2 by 2 table, indices 0 and 1 on each axis.
    ''' </summary>
    Public OperatePW(1, 1) As String
    ''''''''''''''''''''配置的WriteOnly和ReadOnly
    Public Config_string_define_dis(1) As String
    Public Config_string_define_CN_dis(1) As String
    Public Config_string_define(1) As String
    Public Config_string_define_CN(1) As String

    ''''''''''''''''''' 11/3/3
    Public Config_string_define_US_dis(1) As String
    Public Config_string_define_US(1) As String
    '英文名称
    Public GetName() As String
    Public GetActionName() As String
    Public GetValue() As String
    Public WriteZiKuFlag As Boolean = True

    ''' <summary>
    ''' Two addresses, pairing index for index with the two-element `Config_string_define` arrays.
    ''' </summary>
    Public Config_string_addr(1) As UInt16

    Public RemoteContorlFlag As Byte = 1
    Public ComCmd As Cmd

    Public CancelFlag As Byte = 1
    Public SpeedFlag As Boolean = True

    Public WriteChinese As Boolean
    Public WriteOther As Boolean
    Public LanguageNameStr As String
    Public LanguagePath As String

    Public ByteNum As String = ""

    Public Output_Frm_Num As Byte
    Public Input_Frm_Num As Byte
    Public Realay_define_Num As Byte
    Public Sensor_Frm_Num As Byte
    Public Bat_Frm_Num As Byte
    Public SensorIndex As Byte
    Public InputIndex As Byte
    Public Wi As Int16 = 0
    Public Si As Int16 = 0
    Public Oi As Int16 = 0
    Public Qi As Int16 = 0
    Public Sensor_Addr As UInt32
    Public Sensor_Addr1 As UInt32
    Public ActionType() As String
    Public Display_Str As Boolean = False
    Public Display_Output_Costom As Boolean = False
    Public WStrWordUcodeFlag As Boolean

End Module
