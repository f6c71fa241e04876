' Drives serial communication with a device through a stepwise state machine and keeps local
' copies of its registers. Works sizes the shared buffers, loads initial values, sets the port and
' the baud-rate menu checks, and enables the main timer. Each Module_Main call adds one to WorkNum
' and runs one step: open the port, find the baud rate and read the configuration, poll real-time
' data, send a remote-control command, read or write the configuration, or write calibration data.
' Most steps drop WorkNum back to 2 so that polling resumes, a failure sets it to 0 so the next
' call starts over, and a pending ComCmd flag keeps the number so the next step runs. ModConfig
' holds values read back from the device, IndataConfig the values WriteConfig compares against
' them and sends.
Imports System.IO.File
Imports System.IO.Ports
Imports HMP300.Form_FrmMain
Module MainF
    Public Sub Works()
        ' ReDim discards earlier contents, so Works must run before any other routine indexes
        ' these buffers.
        ReDim IndataConfig(c_TotalModConfigReg - 1)
        ReDim ModConfig(c_TotalModConfigReg - 1)
        ReDim BitData(c_TotalBitReg - 1)
        ReDim RealTimeData(c_TotalRealTimeReg - 1)
        ReDim JZSJData(34 - 1)
        ReDim Define.GetName(c_TotalModConfigReg - 1)
        ReDim InitConfig(c_TotalModConfigReg - 1)
        ' InitValue must be loaded before the baud rate below reads it, and InitConfig must be
        ' filled before it is copied into both buffers.
        ReadInitValue()
        ReadWords()
        InitConfig_Init()
        AlarmName()


        ' Both buffers start equal, so WriteConfig finds no difference until one of them changes.
        InitConfig.CopyTo(IndataConfig, 0)
        InitConfig.CopyTo(ModConfig, 0)

        Config_To_String()

        COM.BaudRate = CInt(InitValue(3))
        COM.DataBits = 8
        COM.StopBits = StopBits.Two
        ' All five items are cleared first; a stored baud rate other than the five listed below
        ' leaves none checked.
        FrmMain.ToolStripMenuItem1.Checked = False
        FrmMain.ToolStripMenuItem2.Checked = False
        FrmMain.ToolStripMenuItem3.Checked = False
        FrmMain.ToolStripMenuItem4.Checked = False
        FrmMain.ToolStripMenuItem5.Checked = False

        Select Case InitValue(3)
            Case "57600"
                FrmMain.ToolStripMenuItem1.Checked = True
            Case "115200"
                FrmMain.ToolStripMenuItem2.Checked = True
            Case "9600"
                FrmMain.ToolStripMenuItem3.Checked = True
            Case "19200"
                FrmMain.ToolStripMenuItem4.Checked = True
            Case "38400"
                FrmMain.ToolStripMenuItem5.Checked = True
        End Select
        FrmMain.TmrMain.Enabled = True
    End Sub

    Sub String_To_IndataConfig()
        ' Writes the two strings back at CONFIG_PY7 and CONFIG_PY7 + c_StrReg, the same two
        ' positions Config_To_String reads them from.
        Config_string_define(0) = Str_sd(Config_string_define(0), False)
        Set_Str_Name(CONFIG_PY7, Config_string_define(0), 2)
        Config_string_define(1) = Str_sd(Config_string_define(1), False)
        Set_Str_Name(CONFIG_PY7 + c_StrReg, Config_string_define(1), 2)
    End Sub

    Sub Config_To_String(Optional ByVal Config_flag As Byte = 0)
        ' Config_flag is 0 when called from Works and 1 after a read from the device.
        Config_string_define(0) = Get_Str_Name(CONFIG_PY7, Config_flag)
        Config_string_define(1) = Get_Str_Name(CONFIG_PY7 + c_StrReg, Config_flag)
    End Sub

    Function ReadConfig() As Boolean
        ReadConfig = False
        ' While Com_Hold is set, the result is False and nothing is read.
        If Com_Hold Then
            Exit Function
        End If
        ReadWriteFlag = 1
        If Not ReadModConfig() Then
            MsgBox(Info(ParaSet.info_Text.读取数据失败), vbCritical)
            GoTo _exit_read_
        End If
        ' On success ModConfig takes the freshly read InData, so it mirrors the device.
        InData.CopyTo(ModConfig, 0)
        Config_To_String(1)
        ReadConfig = True
_exit_read_:
    End Function

    Private Sub Config_string_addr_init()
        ' Captures the current values at the two string positions into Config_string_addr.
        Config_string_addr(0) = IndataConfig(CONFIG_PY7)
        Config_string_addr(1) = IndataConfig(CONFIG_PY7 + c_StrReg)
    End Sub


    Function WriteConfig() As Boolean
        ' n is the target register address; Flag marks indices that this loop does not send,
        ' namely the string block from CONFIG_PY7 up to CONFIG_PY8 - 1 and any index outside the
        ' listed ranges.
        Dim k As Integer, n As UShort = 0


        Dim Flag As Boolean = False
        WriteConfig = False

        If Com_Hold Then
            Exit Function
        End If

        ' For any other module type no register is sent, and the result rests only on the progress
        ' bar value.
        If InitValue(0) = MODULE_STR Or InitValue(0) = MODULE_EX Then
            Config_string_addr_init()
            For k = 0 To c_TotalModConfigReg - 1
                ' Only registers whose two copies differ are sent, and only while CancelFlag is
                ' non-zero; once CancelFlag reads 0, the ElseIf branch hides the progress controls
                ' and returns False.
                If ModConfig(k) <> IndataConfig(k) And CancelFlag <> 0 Then
                Select Case k
                    ' Maps a buffer index to a register address, for example index CONFIG_PY1 gives
                    ' 1200 and index CONFIG_PY2 gives 1100.
                    Case 0 To CONFIG_PY1 - 1
                        ' Indices below CONFIG_PY1 map straight onto 1000 upward, so index 5 gives
                        ' 1005.
                        n = 1000 + k
                    Case CONFIG_PY1 To CONFIG_PY2 - 1
                        n = 1200 + k - CONFIG_PY1
                    Case CONFIG_PY2 To CONFIG_PY3 - 1
                        n = 1100 + k - CONFIG_PY2
                    Case CONFIG_PY3 To CONFIG_PY5 - 1
                        n = 1400 + k - CONFIG_PY3
                    Case CONFIG_PY5 To CONFIG_PY6 - 1
                        n = 1300 + k - CONFIG_PY5
                    Case CONFIG_PY6 To CONFIG_PY7 - 1
                        n = 1600 + k - CONFIG_PY6
                    Case CONFIG_PY7 To CONFIG_PY8 - 1
                        n = 3000 + k - CONFIG_PY7
                        Flag = True
                    Case CONFIG_PY8 To c_TotalModConfigReg - 1
                        n = 4700 + k - CONFIG_PY8
                    Case Else
                        Flag = True
                End Select
                    If Not Flag Then
                        ' Sends IndataConfig(k) to address n with 0 as the first argument rather
                        ' than ModAddr. On Retry, k -= 1 makes Next revisit the same index; on
                        ' Cancel the loop ends early.
                        If Not ReadWriteData(0, 6, n, IndataConfig(k), 0) Then
                            If MsgBox(Info(ParaSet.info_Text.写入数据失败), vbExclamation + vbRetryCancel) = MsgBoxResult.Retry Then
                                k -= 1
                            Else
                                Exit For
                            End If
                        End If
                    Else
                        ' Cleared here so that the next index is not skipped.
                        Flag = False
                    End If
                ElseIf CancelFlag = 0 Then
                    WriteConfig = False
                    FrmMain.ToolStripProgressBar1.Visible = False
                    FrmMain.Button1.Visible = False
                    Exit Function
                End If
                ' Scales the loop into 30–100 percent: k = 0 gives 30 and the last index gives 30
                ' + 70 = 100, because (N-1)*70 \ (N-1) is 70.
                FrmMain.ToolStripProgressBar1.Value = 30 + (k * 70) \ (c_TotalModConfigReg - 1)
            Next
        Else

        End If

        ' Success is judged only by the bar reaching 100, which happens only when the loop gets
        ' through its last index.
        If FrmMain.ToolStripProgressBar1.Value = 100 Then
            WriteConfig = True
        End If
        FrmMain.ToolStripProgressBar1.Visible = False
        FrmMain.Button1.Visible = False
    End Function
    Sub Module_Main()
        ' Case Else sends any unlisted number back to 1, so the call after that lands on step 2.
        WorkNum += 1
        Select Case WorkNum
            Case 1
                ' Step 1 clears pending commands and sets RModeConfig so that step 2 runs
                ' detection.
                ComCmd.RConfig = False
                ComCmd.WConfig = False
                ComCmd.RData = True
                ComCmd.RModeConfig = True
                ComCmd.WriteJZData = 0
                ComCmd.RemoteControl = 0
                If Not Com_Err Then
                    ' A set Com_Err or a failed OpenCom leaves WorkNum at 0, so the next call
                    ' retries step 1.
                    If OpenCom() = False Then
                        WorkNum = 0
                        Exit Sub
                    End If
                Else
                    WorkNum = 0
                    Exit Sub
                End If
            Case 2
                If Not ComCmd.RModeConfig Then Exit Sub
                Try
                    ' Tries 9600, 19200, 38400, 57600 and 115200 in that order, reopening the port
                    ' each time and reading one register at &H3E8; the first reply stops the scan,
                    ' and InitValue(3) keeps that rate.
                    For i = 0 To 4
                        If COM.IsOpen Then COM.Close()
                        If i = 0 Then
                            COM.BaudRate = 9600
                            InitValue(3) = 9600
                            COM.DataBits = 8
                            COM.StopBits = StopBits.Two
                            COM.Open()
                            If ReadWriteData(ModAddr, 3, &H3E8, 1, 0) Then Exit For
                        ElseIf i = 1 Then
                            COM.BaudRate = 19200
                            InitValue(3) = 19200
                            COM.DataBits = 8
                            COM.StopBits = StopBits.Two
                            COM.Open()
                            If ReadWriteData(ModAddr, 3, &H3E8, 1, 0) Then Exit For
                        ElseIf i = 2 Then
                            COM.BaudRate = 38400
                            InitValue(3) = 38400
                            COM.DataBits = 8
                            COM.StopBits = StopBits.Two
                            COM.Open()
                            If ReadWriteData(ModAddr, 3, &H3E8, 1, 0) Then Exit For
                        ElseIf i = 3 Then
                            COM.BaudRate = 57600
                            InitValue(3) = 57600
                            COM.DataBits = 8
                            COM.StopBits = StopBits.Two
                            COM.Open()
                            If ReadWriteData(ModAddr, 3, &H3E8, 1, 0) Then Exit For
                        ElseIf i = 4 Then
                            COM.BaudRate = 115200
                            InitValue(3) = 115200
                            COM.DataBits = 8
                            COM.StopBits = StopBits.Two
                            COM.Open()
                            If ReadWriteData(ModAddr, 3, &H3E8, 1, 0) Then Exit For
                        End If
                    Next
                Catch ex As Exception

                End Try
                ' Read again to confirm the rate at which the scan stopped; an exception in the
                ' scan also falls through to here.
                If Not ReadWriteData(ModAddr, 3, &H3E8, 1, 0) Then
                    WorkNum = 0
                    Exit Sub
                End If
                If Not ReadModConfig() Then
                    WorkNum = 0
                    Exit Sub
                End If
                ' Once detection succeeds, ModConfig holds the device's configuration.
                InData.CopyTo(ModConfig, 0)
                Config_To_String(1)
            Case 3
                ' With ReadMonitorAlong only c_TotalMonitorAlongReg registers are read from
                ' address 0; otherwise the full real-time block is read. BitData is resized to
                ' match each time.
                If ComCmd.ReadMonitorAlong Then
                    If Not ReadWriteData(ModAddr, 3, 0, c_TotalMonitorAlongReg, 0) Then
                        WorkNum = 0 'flag clean 
                        Exit Sub
                    End If
                    ReDim BitData(c_TotalMonitorAlongReg - 1)


                    For i As Integer = 0 To c_TotalMonitorAlongReg - 1
                        BitData(i) = InData(i)
                    Next

                    For i As Integer = 0 To c_TotalMonitorAlongReg - 1
                        RealTimeData(i) = InData(i)
                    Next
                    ' RealTimeData(&H52) names the model here, and is used again to choose the
                    ' model and the defaults in step 5.
                    ContorlType = RealTimeData(&H52)
                    InitValue(0) = If(RealTimeData(&H52) = MODULE_TYPE_EX, MODULE_EX, MODULE_STR)
                    FrmMain.Text = If(RealTimeData(&H52) = MODULE_TYPE_EX, MODULE_EX, HMT300_STR) & " V" & MODULE_VERSION
                   
                Else
                    If Not ReadWriteData(ModAddr, 3, 0, c_TotalRealTimeReg, 0) Then
                        WorkNum = 0 'flag clean 
                        Exit Sub
                    End If
                    ReDim BitData(c_TotalBitReg - 1)


                    For i As Integer = 0 To c_TotalBitReg - 1
                        BitData(i) = InData(i)
                    Next
                    For i As Integer = 0 To c_TotalRealTimeReg - 1
                        RealTimeData(i) = InData(i)
                    Next
                    ContorlType = RealTimeData(&H52)
                    InitValue(0) = If(RealTimeData(&H52) = MODULE_TYPE_EX, MODULE_EX, MODULE_STR)
                    FrmMain.Text = If(RealTimeData(&H52) = MODULE_TYPE_EX, MODULE_EX, HMT300_STR) & " V" & MODULE_VERSION


                   
                    ' The 34 registers at 9000 are read into JZSJData only when the tree tag is
                    ' TAG_JZ or 1183744.
                    If Tag_treeview = FrmMain.TAG_JZ Or Tag_treeview = 1183744 Then
                        If Not ReadWriteData(ModAddr, 3, 9000, 34, 0) Then
                            WorkNum = 0 'flag clean 
                            Exit Sub
                        End If

                        For i As Integer = 0 To 34 - 1
                            JZSJData(i) = InData(i)
                        Next
                    Else
                    End If

                    ' With no remote command pending, WorkNum returns to 2, so the next call polls
                    ' again; otherwise it stays at 3 and step 4 runs next.
                    If WorkNum = 3 And ComCmd.RemoteControl = 0 Then WorkNum = 2
                End If

            Case 4
                ' RemoteControl holds the index plus one, so subtracting 1 gives the address; the
                ' value sent is 0 while RemoteContorlFlag is 0 and &HFF00 after that, since the
                ' flag is set to 1 after each command.
                If ComCmd.RemoteControl = 0 Then WorkNum = 2 : Exit Sub
                If RemoteContorlFlag = 0 Then
                    If Not ReadWriteData(ModAddr, 5, ComCmd.RemoteControl - 1, 0, 0) Then
                        WorkNum = 0
                        Exit Sub
                    End If
                Else
                    If Not ReadWriteData(ModAddr, 5, ComCmd.RemoteControl - 1, &HFF00, 0) Then
                        WorkNum = 0
                        Exit Sub
                    End If
                End If
                RemoteContorlFlag = 1
                ComCmd.RemoteControl = 0


                ' A pending configuration read keeps WorkNum at 4, so step 5 runs on the next
                ' call.
                If WorkNum = 4 And Not ComCmd.RConfig Then WorkNum = 2

            Case 5
                If Not ComCmd.RConfig Then WorkNum = 2 : Exit Sub

                Display_Output_Costom = True

                ContorlType = RealTimeData(&H52)
                ' For MODULE_STR the model number in RealTimeData(&H52) picks the defaults: below
                ' 20 the &H48–&H50 entries get fixed values, and below 18 the &H71–&H7E entries
                ' are also zeroed; InitConfig is then copied into a freshly sized InData.
                If InitValue(0) = MODULE_STR And RealTimeData(&H52) < 20 Then

                    ReDim InData(c_TotalModConfigReg - 1)
                    InitConfig(&H48) = 0
                    InitConfig(&H4A) = 5
                    InitConfig(&H49) = 100
                    InitConfig(&H4B) = 0
                    InitConfig(&H4D) = 3
                    InitConfig(&H4C) = 105
                    InitConfig(&H4E) = 0
                    InitConfig(&H50) = 2
                    InitConfig(&H4F) = 110
                    InitConfig.CopyTo(InData, 0)
                End If

                If InitValue(0) = MODULE_STR And RealTimeData(&H52) < 18 Then
                    ReDim InData(c_TotalModConfigReg - 1)
                    InitConfig(&H71) = 0
                    InitConfig(&H72) = 0
                    InitConfig(&H73) = 0
                    InitConfig(&H74) = 0
                    InitConfig(&H75) = 0
                    InitConfig(&H76) = 0
                    InitConfig(&H77) = 0
                    InitConfig(&H78) = 0
                    InitConfig(&H79) = 0
                    InitConfig(&H7A) = 0
                    InitConfig(&H7B) = 0
                    InitConfig(&H7C) = 0
                    InitConfig(&H7D) = 0
                    InitConfig(&H7E) = 0
                    InitConfig.CopyTo(InData, 0)
                End If

                If ReadConfig() Then

                  
                    FrmMain.ToolStripProgressBar1.Value = 100
                    FrmMain.ToolStripProgressBar1.Visible = False
                    FrmMain.ToolStripProgressBar1.Value = 0
                    ' IndataConfig is set to match the device, so WriteConfig finds no change
                    ' until a value is edited.
                    InData.CopyTo(IndataConfig, 0)
                    ReadWriteFlag = 1
                    FrmMain.fr.Enabled = False
                    FrmMain.fr.Enabled = True
                    FrmMain.TreeLanguage()
                    FrmMain.TreeView1.Nodes(0).Expand()
                    FrmMain.TreeView1.SelectedNode = FrmMain.TreeView1.Nodes(0)
                    FrmMain.ToolStripLabel4.Text = CStr(IIf(InitValue(1) = Language.英文, "Current Module:", "当前模块："))
                    FrmMain.ToolStripLabel4.Visible = True                 

                    If InitValue(0) <> MODULE_STR Then
                        FrmMain.HSM300MenuItem.Checked = True
                        FrmMain.RPU560MenuItem.Checked = False
                        ' PerformClick raises that menu item's Click handler.
                        FrmMain.HSM300MenuItem.PerformClick()
                    End If
                    If RealTimeData(&H52) = MODULE_TYPE Then
                        InitValue(0) = MODULE_STR
                        FrmMain.Text = HMT300_STR & " V" & MODULE_VERSION
                    ElseIf RealTimeData(&H52) = MODULE_TYPE_EX Then
                        InitValue(0) = MODULE_EX
                        FrmMain.Text = MODULE_EX & " V" & MODULE_VERSION
                    End If
                    '模块型号：
                   
                    If RealTimeData(&H52) = MODULE_TYPE Then
                        FrmMain.ToolStripTextBox4.Text = CStr(IIf(InitValue(1) = Language.英文, "HMT300 Module", "HMT300模块"))
                    ElseIf RealTimeData(&H52) = MODULE_TYPE_EX Then
                        FrmMain.ToolStripTextBox4.Text = MODULE_EX
                    End If

                    FrmMain.ToolStripTextBox4.Visible = True

                    MsgBox(Info(ParaSet.info_Text.读取配置完成), vbInformation, Info(ParaSet.info_Text.提示))
                Else

                    MsgBox(Info(ParaSet.info_Text.读取数据失败), vbInformation, Info(ParaSet.info_Text.提示))
                End If
                ComCmd.RConfig = False
                Display_Output_Costom = False
                ' A pending write keeps WorkNum at 5, so step 6 runs next.
                If WorkNum = 5 And Not ComCmd.WConfig Then WorkNum = 2


            Case 6
                If Not ComCmd.WConfig Then WorkNum = 2 : Exit Sub
                ' Only the six listed permission levels may write; any other level gets the
                ' password or permission message and no write.
                If OperatePower = OperatePowerRight.校准权限 Or OperatePower = OperatePowerRight.工厂权限 Or OperatePower = OperatePowerRight.高级权限 Or OperatePower = OperatePowerRight.工程师权限 Or OperatePower = OperatePowerRight.特殊权限 Or OperatePower = OperatePowerRight.最高权限 Then

                    FrmMain.ToolStripProgressBar1.Value = 0
                    FrmMain.ToolStripProgressBar1.Visible = True
                    FrmMain.Button1.Text = CStr(IIf(InitValue(1) = Language.英文, "Cancel", "取消"))
                    FrmMain.Button1.Visible = True
                    ReadWriteFlag = 2
                    FrmMain.fr.Enabled = False
                    FrmMain.fr.Enabled = True

                    ' The strings are packed into IndataConfig before WriteConfig compares the
                    ' buffers.
                    String_To_IndataConfig()
                    If WriteConfig() Then
                        ' After a write the configuration is read back into ModConfig; if that
                        ' read fails, ModConfig keeps its old values and completion is still
                        ' reported.
                        If Not ReadModConfig() Then
                        Else
                            InData.CopyTo(ModConfig, 0)
                            Config_To_String(1)
                        End If
                        MsgBox(Info(ParaSet.info_Text.模块配置写入完成), vbInformation, Info(ParaSet.info_Text.提示))
                    Else
                        MsgBox(Info(ParaSet.info_Text.写入数据失败), vbInformation, Info(ParaSet.info_Text.提示))
                    End If
                Else
                    MsgBox(Info(ParaSet.info_Text.密码错误或无权操作), vbInformation, Info(ParaSet.info_Text.提示))
                    FrmMain.ToolStripProgressBar1.Visible = False
                    FrmMain.Button1.Visible = False
                    FrmMain.ToolStripProgressBar1.Value = 0
                End If
                ' CancelFlag is reset to 1 so that the next write is not cancelled at once.
                CancelFlag = 1
                ComCmd.WConfig = False
                If WorkNum = 6 And Not ComCmd.ReadEventLog Then WorkNum = 2
            Case 9
                ' WriteJZData carries the start address in its low 16 bits, and JZDataBuf is
                ' written to consecutive addresses, so a start of 9000 with three elements writes
                ' 9000, 9001 and 9002. Without permission nothing is written, but the command is
                ' still cleared.
                If ComCmd.WriteJZData = 0 Then WorkNum = 2 : Exit Sub

                If OperatePower = OperatePowerRight.校准权限 Or OperatePower = OperatePowerRight.工程师权限 Or OperatePower = OperatePowerRight.高级权限 Or OperatePower = OperatePowerRight.工厂权限 Or OperatePower = OperatePowerRight.特殊权限 Or OperatePower = OperatePowerRight.最高权限 Then

                    For i = 0 To JZDataBuf.Length - 1
                        If Not ReadWriteData(0, 6, (ComCmd.WriteJZData And &HFFFF&) + i, JZDataBuf(i), 0) Then
                            WorkNum = 0
                            ComCmd.WriteJZData = 0
                            Exit Sub
                        End If
                    Next
                End If
                ComCmd.WriteJZData = 0


                ' Step 9 always ends by returning to polling.
                If WorkNum = 8 + 1 Then WorkNum = 2
            Case Else
                WorkNum = 1
        End Select
    End Sub

End Module
