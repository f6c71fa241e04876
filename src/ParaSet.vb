''' <summary>
''' Public module-level tables of display labels, in paired Chinese (_C) and English (_E) arrays of
''' equal length, so one stored index shows the same option in either language. All fields are
''' public and shared across the program, and nothing here picks a language or checks bounds. The
''' info_Text enum gives names to indices into the two message tables, info_Text_C and info_Text_E.
''' A few tables have no English twin, either because they hold numbers or because only a Chinese
''' version is declared. Two small structures hold point data: Points with Short coordinates, and
''' Curve with an array of System.Drawing.Point, used by the DisCurve field.
''' </summary>
Module ParaSet
    ''' <summary>
    ''' Same index, same meaning in both languages: index 0 is the three-phase four-wire option in
    ''' MainsType_C and MainsType_E. Each array holds 4 entries, indices 0 to 3.
    ''' </summary>
    Public MainsType_C() As String = {"三相四线", "三相三线", "两相三线", "单相两线"}
    Public MainsType_E() As String = {"3 phase,4 wire", "3 phase,3 wire", "2 phase,3 wire", "Single phase,2 wire"}

    ''' <summary>
    ''' The number before the full-width colon equals the index, so element 2 starts with "2：" in
    ''' both arrays. That colon is not the ASCII ':', so splitting on ':' leaves each string whole.
    ''' </summary>
    Public Output4_20mA_C() As String = {"0：正常不控制", "1：输出0点", "2：输出最大值", "3：输出最小值"}
    Public Output4_20mA_E() As String = {"0：Normal", "1：Output Zero", "2：Output Max", "3：Output Min"}


    ''' <summary>
    ''' AlarmType and Action order their options differently. Block is index 0 in AlarmType but
    ''' index 3 in Action, and warn is 1 against 0, so an index from one table must not be used with
    ''' the other.
    ''' </summary>
    Public AlarmType_C() As String = {"闭锁", "警告", "跳闸", "跳闸停机"}
    Public AlarmType_E() As String = {"Block", "Warn", "Trip", "Trip and Shutdown"}

    Public Action_C() As String = {"警告", "跳闸停机", "跳闸", "闭锁", "指示"}
    Public Action_E() As String = {"Warn", "Trip Stop", "Trip", "Block", "Indication"}

    ''' <summary>
    ''' Same three entries in the same order as Start_Mode_State_C/_E, so index 1 is auto mode in
    ''' both.
    ''' </summary>
    Public ShangDianModule_C() As String = {"半自动模式", "自动模式", "手动模式"}
    Public ShangDianModule_E() As String = {"Semi Auto Mode", "Auto Mode", "Manuel Mode"}

    Public KaiJiModule_C() As String = {"线性开机", "循环开机", "值班时间开机"}
    Public KaiJiModule_E() As String = {"Linear Start", "Cycle Start", "Duty Time Start"}


    Public Language_C() As String = {"简体中文", "英文"}
    Public Language_E() As String = {"Chinese", "English"}


    ''' <summary>
    ''' Com_C holds bare numbers, so CInt(Com_C(2)) gives 9600. ComBit_C carries a "bps" suffix and
    ''' starts at 9600, so ComBit_C(2) is "38400bps". Neither array has an English twin.
    ''' </summary>
    Public Com_C() As String = {"2400", "4800", "9600", "19200", "38400"}
    ''' <summary>
    ''' ComStopBit_C lists "2" before "1" and RS485StopBit_C lists "1" before "2". Index 0 therefore
    ''' means two stop bits in one table and one stop bit in the other.
    ''' </summary>
    Public ComStopBit_C() As String = {"2", "1"}
    Public ComBit_C() As String = {"9600bps", "19200bps", "38400bps", "57600bps", "115200bps"}
    Public RS485StopBit_C() As String = {"1", "2"}

    ''' <summary>
    ''' Two entries. The English side uses the abbreviations DMT and IDMT for fixed and inverse-time
    ''' delay.
    ''' </summary>
    Public DelayType_C() As String = {"固定延时", "反时限延时"}
    Public DelayType_E() As String = {"DMT", "IDMT"}


    ''' <summary>
    ''' The prefixes "0：" and "1：" equal the indices, the same as in Output4_20mA.
    ''' </summary>
    Public AlarmLockMode_C() As String = {"0：显示输出全锁存", "1：显示锁存输出不锁存"}
    Public AlarmLockMode_E() As String = {"0：Display Output Full", "1：Output Not Lock"}

    ''' <summary>
    ''' 23 entries, indices 0 to 22, and each prefix equals its index. Entries 20 to 22 are reserved
    ''' but kept, so the count matches CurrentDate_E. The trailing " _" continues one statement, so
    ''' all four lines build one array.
    ''' </summary>
    Public CurrentDate_C() As String = {"0：不使用", "1：电压A相", "2：电压B相", "3：电压C相", "4：电压AB相", "5：电压BC相", "6：电压CA相", _
                                        "7：电流A相", "8：电流B相", "9：电流C相", "10：A相有功功率", "11：B相有功功率", "12：C相有功功率", _
                                        "13：总有功功率", "14：A相无功功率", "15：B相无功功率", "16：C相无功功率", _
                                        "17：总无功功率", "18：频率", "19：视在功率", "20：保留", "21：保留", "22：保留"}
    Public CurrentDate_E() As String = {"0：Not Used", "1：Volt Phase A", "2：Volt Phase B", "3：Volt Phase C", "4：Volt Phase AB", "5：Volt Phase BC", "6：Volt Phase CA", _
                                        "7：Current Phase A", "8：Current Phase B", "9：Current Phase C", "10：Active Power Phase A", "11：Active Power Phase B", "12：Active Power Phase C", _
                                        "13：Total Active Power", "14：Reactive Power Phase A", "15：Reactive Power Phase B", "16：Reactive Power Phase C", _
                                        "17：Total Reactive Power", "18：Frequency", "19：KVA", "20：Reserved", "21：Reserved", "22：Reserved"}


    ''' <summary>
    ''' 51 entries, "00" to "50". The two-digit prefix equals the index, so Input_C(25) and
    ''' Input_E(25) are both remote closing. Entries 34 to 50 are reserved placeholders that keep
    ''' both arrays at length 51.
    ''' </summary>
    Public Input_C() As String = {"00 未使用", "01 用户自定义", "02 升速输入", "03 降速输入", "04 升压输入", "05 降压输入", _
                                  "06 重载询问1", "07 重载反馈1", "08 重载询问2", "09 重载反馈2", "10 重载询问3", "11 重载反馈3", _
                                  "12 机组故障输入", "13 报警禁止", "14 报警静音", "15 报警复位", "16 报警应答", "17 灯测试", _
                                  "18 轻载有效", "19 固定功率模式输入", "20 循环开机模式输入", "21 线性开机模式输入", _
                                  "22 值班时间开机模式输入", "23 自动模式输入", "24 半自动模式输入", "25 远程合闸控制", _
                                  "26 远程分闸控制", "27 远程开机控制", "28 远程停机控制", "29 安全模式输入", "30 备车完毕", _
                                  "31 遥控模式输入", "32 分闸输入", "33 外部调整使能", "34 保留", "35 保留", "36 保留", "37 保留", "38 保留", "39 保留", _
                                  "40 保留", "41 保留", "42 保留", "43 保留", "44 保留", "45 保留", "46 保留", "47 保留", "48 保留", "49 保留", "50 保留"}

    Public Input_E() As String = {"00 Not Used", "01 User Configured", "02 Speed Raise Input", "03 Speed Drop Input", "04 Volt Raise Input", "05 Volt Drop Input", _
                                  "06 HC 1 Inquirer", "07 HC 1 Feedback", "08 HC 2 Inquirer", "09 HC 2 Feedback", "10 HC 3 Inquirer", "11 HC 3 Feedback", _
                                  "12 Gens Fault", "13 Alarm Inhibit", "14 Alarm Mute", "15 Alarm Reset", "16 Alarm Ack", "17 Lamp Test", _
                                  "18 Light Load Input", "19 Constant power IN", "20 Cycle Start", "21 Linear Start", _
                                  "22 Duty Time Start", "23 Auto Mode Input", "24 Semi Auto Mode ", "25 Remote Closing", _
                                  "26 Remote Opening", "27 Remote Start", "28 Remote Stop", "29 Safe Mode", "30 Ready Ok", _
                                  "31 Remote Mode Input", "32 Opened Input", "33 Extern Adjust Enable", "34 Reserved", "35 Reserved", "36 Reserved", "37 Reserved", "38 Reserved", "39 Reserved", _
                                  "40 Reserved", "41 Reserved", "42 Reserved", "43 Reserved", "44 Reserved", "45 Reserved", "46 Reserved", "47 Reserved", "48 Reserved", "49 Reserved", "50 Reserved"}

    Public InputAv_C() As String = {"闭合有效", "断开有效"}
    Public InputAv_E() As String = {"Close Activate", "Open Activate"}

    ''' <summary>
    ''' Four entries for the period in which an input acts. Index 2 means always and index 3 means
    ''' never.
    ''' </summary>
    Public InputRanage_C() As String = {"发电合闸前", "发电合闸后", "一直有效", "无效"}
    Public InputRanage_E() As String = {"Before Closed", "After Closed", "Always", "Never"}

    ''' <summary>
    ''' Index 0 is normally open and index 1 is normally closed. The English side shortens these to
    ''' "Open" and "Close".
    ''' </summary>
    Public OutputAv_C() As String = {"常开输出", "常闭输出"}
    Public OutputAv_E() As String = {"Open", "Close"}

    ''' <summary>
    ''' 41 entries, with three-digit prefixes 000 to 040 equal to the index. This numbering is
    ''' separate from Output_Alarm_List: over-voltage trip is 004 here but 08 there.
    ''' </summary>
    Public Output_C() As String = {"000 未使用", "001 公共报警", "002 公共警告报警", "003 公共跳闸报警", _
                                  "004 过压跳闸报警", "005 欠压跳闸报警", "006 缺相跳闸报警", _
                                   "007 逆相序跳闸报警", "008 过频跳闸报警", "009 欠频跳闸报警", _
                                   "010 过流短延时跳闸", "011 过流预报警", "012 过功率跳闸报警", _
                                   "013 保留", "014 发电逆功率跳闸报警", "015 过压警告", "016 欠压警告报警", _
                                   "017 允许带载输出", "018 输入口1有效", "019 过频警告报警", "020 欠频警告报警", _
                                   "021 输入口2有效", "022 过流长延时跳闸", "023 保留", "024 过功率警告", _
                                   "025 电压谐波畸变率越限", "026 逆功率警告", "027 自定义输出", "028 电压分次谐波越限", _
                                   "029 电流谐波畸变率越限", "030 电流分次谐波越限", "031 保留", "032 保留", "033 非重要负载1脱扣", _
                                   "034 非重要负载2脱扣", "035 非重要负载3脱扣", "036 保留", "037 保留", "038 保留", "039 保留", "040 保留"}

    Public Output_E() As String = {"000 Not Used", "001 Common Alarm", "002 Common Warn Alarm", "003 Common Trip Alarm", _
                                   "004 Over Voltage Trip", "005 Under Voltage Trip", "006 Loss of Phase Trip", _
                                   "007 Phase Sequence Wrong", "008 Over Freq Trip", "009 Under Freq Trip", _
                                   "010 Over Current Short Delay Trip", "011 Over Current Pre-alarm", "012 Over Power Trip", _
                                   "013 Reserved", "014 Reverse Power Trip", "015 Over Voltage Warn", "016 Under Voltage Warn", _
                                   "017 Allowable Load", "018 Input 1", "019 Over Freq Warn", "020 Under Freq Warn", _
                                   "021 Input 2", "022 Over Current Long Delay Trip", "023 Reserved", "024 Over Power Warn", _
                                   "025 Volt. THDu Over", "026 Reverse Power Warn", "027 Custom Output", "028 Volt. THu Over", _
                                    "029 Current THDu Over", "030 Current THu Over", "031 Reserved", "032 Reserved", "033 NEL1 Trip", _
                                    "034 NEL2 Trip", "035 NEL3 Trip", "036 Reserved", "037 Reserved", "038 Reserved", "039 Reserved", "040 Reserved"}

    Public Av_C() As String = {"无效时闭合", "有效时闭合"}
    Public Av_E() As String = {"Invalid", "Valid"}

    ''' <summary>
    ''' 30 entries, 00 to 29, in their own order. Entries 24 and 25 (differential warn and trip)
    ''' have no matching entry in Output_C, so no fixed offset maps one list onto the other.
    ''' </summary>
    Public Output_Alarm_List_C() As String = {"00 过压警告报警", "01 欠压警告报警", "02 过频警告报警", "03 欠频警告报警", _
                                              "04 过功率警告", "05 过流长延时跳闸", "06 逆功率警告", "07 逆相序跳闸报警", _
                                              "08 过压跳闸报警", "09 欠压跳闸报警", "10 过频跳闸报警", "11 欠频跳闸报警", _
                                              "12 过功率跳闸报警", "13 过流短延时跳闸", "14 逆功率跳闸报警", "15 缺相跳闸报警", _
                                              "16 过流预报警", "17 过流跳闸", "18 输入口1有效", "19 输入口2有效", "20 电压谐波畸变率越限", _
                                              "21 电压分次谐波越限", "22 电流谐波畸变率越限", "23 电流分次谐波越限", "24 差动保护警告", _
                                              "25 差动保护跳闸", "26 非重要负载1脱扣", "27 非重要负载2脱扣", "28 非重要负载3脱扣", "29 保留"}

    Public Output_Alarm_List_E() As String = {"00 Over Volt Warn", "01 Under Volt Warn", "02 Over Frequency Warn", "03 Under Frequency Warn", _
                                                  "04 Over Power Warn", "05 Over Current Long Delay Trip", "06 Reverse Power Warn", "07 Phase Sequence Wrong", _
                                                  "08 Over Volt Trip", "09 Under Volt Trip", "10 Over Frequency Trip", "11 Under Frequency Trip", _
                                                  "12 Over Power Trip", "13 Over Current Short Delay Trip", "14 Reverse Power Trip", "15 Loss Of Phase Trip", _
                                                  "16 Current Pre-alarm", "17 Over Current Trip", "18 Input1 Active", "19 Input2 Active", "20 Volt. THDu Over", _
                                                  "21 Volt. THu Over", "22 Current THDu Over", "23 Current THu Over", "24 Differential Warn", "25 Differential Trip", _
                                                  "26 NEL1 Trip", "27 NEL2 Trip", "28 NEL3 Trip", "29 Reserved"}


    ''' <summary>
    ''' 58 elements in the same order as the info_Text enum, so info_Text_C(info_Text.关于) gives the
    ''' "about" text at index 18. A string joined with "&amp; vbCrLf &amp;" is still one element, so
    ''' multi-line messages do not shift later indices.
    ''' </summary>
    Public info_Text_C() As String = {"通讯失败!", "读取数据失败!", "写入数据失败!", _
                                      "文件类型错误!", _
                                      "打开文件时出错!", _
                                      "提示", "警告", "错误", _
                                      "读取配置完成!", _
                                      "模块配置写入完成!", "通讯故障", "已连接", _
                                      "此次操作将会从模块中彻底删除所" & vbCrLf & "有的事件日志,你确定这样做吗?", _
                                      "字符不存在,请选用其它字符!", "误差太大,不能写入!", _
                                      " 警 告 报 警 ", " 停 机 报 警 ", " 跳 闸 报 警 ", "关于", _
                                      "同样的设置已经存在输入口", _
                                      "确认将配置写入模块?非专业人员请勿操作!", _
                                      "清除记录失败", "清除记录成功", _
                                      "读取配置数据错误", _
                                      "初始化配置文件不存在,请与厂家联系!", _
                                      "修改", "的默认配置后再重新起动!", "初始化错误", _
                                      "保存", "文件保存成功!", "文件不存在", _
                                      "缺少字库文件,请与厂家联系!", _
                                      "保存记录成功", _
                                      "没有要保存的内容", _
                                      "此次操作将新建模块,你确定这样做吗?", _
                                      "密码输入不一致!", "密码错误或无权操作!", _
                                      "跳闸报警", _
                                      "字库不正确,请与厂家联系!", _
                                      "确定要取消?", "读记录成功", "读记录失败", _
                                      "开停机事件", "停机报警", "跳闸停机报警", "网络检测失败!", _
                                      " 分 闸 报 警 ", "输入显示内容,如：温度高警告", _
                                      "输入站点信息,如：北城区2号机组.", "你确定要退出吗?", _
                                      "输入传感器名称,如：温度传感器2", "已经打开此程序!", "打印完毕!", "打印发生错误!", _
                                      "用户自定标签中存在以下新的字符,您可以通过USB连接后写入，或者您选择其它字符代替", _
                                      "(自定义)", "闭锁报警", "不存在"}
    ''' <summary>
    ''' Also 58 elements in the same positions as info_Text_C. The line breaks differ by language:
    ''' index 12 has two vbCrLf, and indices 20 and 54 have one each. In the Chinese table only
    ''' index 12 has a break, so message layout can differ between languages.
    ''' </summary>
    Public info_Text_E() As String = {"The communication failure!", "Read data failure!", "The writes data failure!", _
                                      "Document type mistake!", "Open the document come amiss!", _
                                      "Info", "Warn", "Error", _
                                      "The data reads to complete!", _
                                      "The data writes in to complete!", "COM Err", "COM OK", _
                                      "This time operation will from delete all " & vbCrLf & "clearance logs thoroughly in the module, " & vbCrLf & "do you make sure to do like this?", _
                                      "Character does not exist, please choose other characters!", _
                                     "The error is too big so it can not write!", _
                                     " WARN ", " SHUTDOWN ", " TRIP ", "About", _
                                     "The options of the same hases already exist to input.", _
                                     "You make sure config to write in the module? " & vbCrLf & "The not professional personnel pleases not the operation!", _
                                     "Clear eventLog failure!", "Clear eventLog complete!", _
                                     "Read config data failure!", _
                                     "The config docunment doesn't exist,please contact the manufacturer!", _
                                     "After Modify", "Default config restart!", "Initialize err", _
                                     "Save", "Save complete!", "The document doesn't exist", _
                              "The GB document doesn't exist,please contact the manufacturer!", _
                                     "Save eventLog complete", _
                                     "Nothing to save!", _
                                     "This operation will make new module,do you make sure to do like this?", _
                                     "Two input anticoincidence!", "The password err or no power to operate!", _
                                     "Trip Alarm", _
                                     "The fonts err,please contact the manufacturer!", _
                                        "Are you make sure to cancel?", "Read event log complete!", "Read event log failure!", _
                                        "Start Stop", "Shutdowm Alarm", "Electrical trip alarm", "Network detect is failed!", _
                                        " ELRCTRICAL TRIP NOT SHUTDOWN", "Input display string as:High Tempreture Warn.", _
                                        "Input description as:North Urban Area Generator Set Two.", "Do you make sure to exit the software?", _
                                        "Input config sensor name as:Tempreture2.", "A previous instance of this application is already opened!", "Print Success!", "Print Error!", _
                                        "User defined labels of the following new characters, you can write " & vbCrLf & "through USB connection, or you choose another character instead of.", _
                                        "(Custom)", "Block", "non-existent"}

    ''' <summary>
    ''' Curve is a structure, so DisCurve exists without New. Its Points array, however, stays
    ''' Nothing until assigned, so reading DisCurve.Points.Length before then throws
    ''' NullReferenceException.
    ''' </summary>
    Public DisCurve As Curve
 
    ''' <summary>
    ''' 12 entries. Indices 7 and 10 carry the same text in both languages, so Array.IndexOf on a
    ''' label returns 7 for either one. Converting displayed text back to a state index cannot
    ''' recover 10.
    ''' </summary>
    Public EngState_C() As String = {"待机", "起动输出", "起动等待", "带载稳定", "等待带载", "瞬态故障", "正常运行", _
                                     "停机等待", "停机怠速", "得电停机保持", "停机等待", "停机失败"}
    Public EngState_E() As String = {"Standby", "Crank", "Crank Wait", "Loading Stable", "Wait For Load", "Transient Fault", "Running Normal", _
                                     "Wait For Stop", "Stop Idle", "ETS Hold", "Wait For Stop", "Stop Failure"}

    ''' <summary>
    ''' Index 0 means no remote command, 1 means start and 2 means stop.
    ''' </summary>
    Public RemoteStartState_C() As String = {"无", "开机", "停机"}
    Public RemoteStartState_E() As String = {"No", "Start", "Stop"}

    ''' <summary>
    ''' PowerState_E(0) ends with a space, so an equality test against "Normal" is False unless the
    ''' string is trimmed.
    ''' </summary>
    Public PowerState_C() As String = {"正常", "异常"}
    Public PowerState_E() As String = {"Normal ", "Abnormal"}

    Public Start_Mode_State_C() As String = {"半自动模式", "自动模式", "手动模式"}
    Public Start_Mode_State_E() As String = {"Semi Auto Mode", "Auto Mode", "Manuel Mode"}

    ''' <summary>
    ''' Three delay phases, in the order start delay, start wait, then stop delay.
    ''' </summary>
    Public Start_Stop_State_C() As String = {"开机延时", "开机等待延时", "停机延时"}
    Public Start_Stop_State_E() As String = {"Start Delay", "Start Wait", "Stop Delay"}

    ''' <summary>
    ''' Eight entries. The English text at indices 4 and 6 is identical, while the Chinese texts
    ''' differ. A text lookup in ATSState_E therefore returns 4 for both.
    ''' </summary>
    Public ATSState_C() As String = {"等待合闸", "合闸延时", "等待合闸输入", "已合闸", "等待分闸", "分闸延时", "等待分闸输入", "已分闸"}
    Public ATSState_E() As String = {"Wait For Close", "Closing", "Wait For Closed", "Closed", "Wait For Opened", "Opening", "Wait For Opened", "Opened"}

    ''' <summary>
    ''' Seven entries, and each prefix 0 to 6 equals the index.
    ''' </summary>
    Public Key_Output_C() As String = {"0 不使用", "1 起动按键", "2 停机按键", "3 复位按键", "4 消音按键", "5 机旁模式按键", "6 遥控模式按键"}
    Public Key_Output_E() As String = {"0 No Used", "1 Start Key", "2 Stop Key", "3 Closed Key", "4 Silencer Key", "5 Locale Mode Key", "6 Remote Mode Key"}

    ''' <summary>
    ''' In VB the number in parentheses is the upper bound, not the count, so WTS_C(3) has four
    ''' elements (0 to 3). All elements are Nothing until assigned.
    ''' </summary>
    Public WTS_C(3) As String
    Public WTS_E(3) As String
    ''' <summary>
    ''' Upper bound 7 gives eight elements, 0 to 7, all Nothing until assigned.
    ''' </summary>
    Public OPS_C(7) As String
    Public OPS_E(7) As String
    ''' <summary>
    ''' Three entries: red at 0, green at 1, yellow at 2.
    ''' </summary>
    Public LED_C() As String = {"红灯", "绿灯", "黄灯"}
    Public LED_E() As String = {"Red LED", "Green LED", "Yellow LED"}

    ''' <summary>
    ''' SPN_C(i) is the text of i + 1, so index 0 shows "1". MSC is not in ascending order (250,
    ''' 500, 125, 50 kbps): index 2 is "125kbps". MSC has a single array for both languages.
    ''' </summary>
    Public SPN_C() As String = {"1", "2", "3", "4"}
    Public MSC() As String = {"250kbps", "500kbps", "125kbps", "50kbps"}
    ''' <summary>
    ''' Ordered differently from AlarmType: index 0 is no action, 1 is warn, 2 is block and 3 is
    ''' trip.
    ''' </summary>
    Public MSC_ERR_C() As String = {"无动作", "警告", "闭锁", "跳闸"}
    Public MSC_ERR_E() As String = {"None", "Warn", "Block", "Trip"}

    ''' <summary>
    ''' GOV has no "not used" entry, but AVR_C starts with one. Internal relays is therefore index 0
    ''' in GOV but index 1 in AVR, and the two indices cannot be shared.
    ''' </summary>
    Public GOV_C() As String = {"内部继电器", "内部模拟量"}
    Public GOV_E() As String = {"Internal Relays", "Internal Analogue"}
    ''' <summary>
    ''' In both GOV_ADJ and AVR_ADJ, index 0 is "not used", index 1 adjusts to the rated value and
    ''' index 2 adjusts to the center point.
    ''' </summary>
    Public GOV_ADJ_C() As String = {"不使用", "调整额定频率", "调整中心点"}
    Public GOV_ADJ_E() As String = {"No Used", "Adjust to Rated Frequency", "Adjust to Center Point"}

    Public AVR_C() As String = {"不使用", "内部继电器", "内部模拟量"}
    Public AVR_E() As String = {"No Used", "Internal Relays", "Internal Analogue"}
    Public AVR_ADJ_C() As String = {"不使用", "调整额定电压", "调整中心点"}
    Public AVR_ADJ_E() As String = {"No Used", "Adjust to Rated Voltage", "Adjust to Center Point"}

    ''' <summary>
    ''' 21 entries, 00 to 20, with the prefix equal to the index. This numbering is not Input_C's:
    ''' code 02 is alarm reset here but speed raise in Input_C.
    ''' </summary>
    Public Inputs_C() As String = {"00 不使用", "01 自定义", "02 报警复位", "03 差动保护报警解锁", "04 保留", "05 报警应答" _
                , "06 保留", "07 保留", "08 保留", "09 保留", "10 保留" _
                , "11 保留", "12 保留", "13 保留", "14 保留" _
                , "15 保留", "16 保留", "17 保留", "18 保留", "19 保留", "20 保留"}
    Public Inputs_E() As String = {"00 Not Used", "01 User Defined", "02 Reset Alarm", "03 Differential Unlock", "04 Reserved", "05 Alarm Ack." _
                , "06 Reserved", "07 Reserved", "08 Reserved", "09 Reserved", "10 Reserved" _
                , "11 Reserved", "12 Reserved", "13 Reserved", "14 Reserved" _
                , "15 Reserved", "16 Reserved", "17 Reserved", "18 Reserved", "19 Reserved", "20 Reserved"}

    ''' <summary>
    ''' Two entries: index 0 is warn and index 1 is trip.
    ''' </summary>
    Public Input_ERR_C() As String = {"警告", "跳闸"}
    Public Input_ERR_E() As String = {"Warn", "Trip"}

    ''' <summary>
    ''' 85 entries, 000 to 084, each prefix equal to its index, with no English twin. Values split
    ''' across two slots appear as low/high pairs at consecutive indices, such as 042/043 for total
    ''' active power and 081/082. The number after 保留 is not the index: index 017 reads 保留19.
    ''' </summary>
    Public Str_Instrument_HGM9420N_C() As String = {"000 未使用", "001 发电UAB", "002 发电UAB1", "003 发电UBC", "004 发电UBC1", "005 发电UCA", "006 发电UCA1" _
                                  , "007 发电UA", "008 发电UA1", "009 发电UB", "010 发电UB1", "011 发电UC", "012 发电UC1", "013 发电UA相位", "014 发电UB相位", "015 发电UC相位" _
                                  , "016 发电频率", "017 保留19", "018 保留20", "019 保留21" _
                                  , "020 电流IA", "021 电流IA1" _
                                  , "022 电流IB", "023 电流IB1" _
                                  , "024 电流IC", "025 电流IC1" _
                                  , "026 有功百分比" _
                                  , "027 无功百分比" _
                                  , "028 A相电压基准" _
                                  , "029 B相电压基准" _
                                  , "030 C相电压基准" _
                                  , "031 交流输入方式" _
                                  , "032 A相电流基准" _
                                  , "033 B相电流基准" _
                                  , "034 C相电流基准" _
                                  , "035 保留34" _
                                  , "036 有功功率P1低", "037 有功功率P1高" _
                                  , "038 有功功率P2低", "039 有功功率P2高" _
                                  , "040 有功功率P3低", "041 有功功率P3高" _
                                  , "042 总有功功率低", "043 总有功功率高" _
                                  , "044 无功功率Q1低", "045 无功功率Q1高" _
                                  , "046 无功功率Q2低", "047 无功功率Q2高" _
                                  , "048 无功功率Q3低", "049 无功功率Q3高" _
                                  , "050 总无功功率低", "051 总无功功率高" _
                                  , "052 视在功率S1低", "053 视在功率S1高" _
                                  , "054 视在功率S2低", "055 视在功率S2高" _
                                  , "056 视在功率S3低", "057 视在功率S3高" _
                                  , "058 总视在功率低", "059 总视在功率高" _
                                  , "060 A相功率因数", "061 B相功率因数", "062 C相功率因数" _
                                  , "063 平均功率因数" _
                                  , "064 A相电压谐波畸变率", "065 B相电压谐波畸变率" _
                                  , "066 C相电压谐波畸变率", "067 A相电流谐波畸变率" _
                                  , "068 B相电流谐波畸变率", "069 C相电流谐波畸变率" _
                                  , "070 累计有功电能L", "071 累计有功电能H" _
                                  , "072 累计无功电能L", "073 累计无功电能H" _
                                  , "074 控制器型号" _
                                  , "075 控制器软件版本号" _
                                  , "076 控制器硬件版本号" _
                                  , "077 发布年" _
                                  , "078 发布月" _
                                  , "079 发布日" _
                                  , "080 保留79" _
                                  , "081 累计负有功电能L", "082 累计负有功电能H" _
                                  , "083 累计负无功电能L", "084 累计负无功电能H"}

    ''' <summary>
    ''' Members take Integer values from 0 in declaration order, and only that position links a
    ''' member to its message. 未连接 is 10 and selects "通讯故障"/"COM Err", and 新建 is 34 and selects the
    ''' new-module confirmation. Adding a member or message anywhere but at the end shifts every
    ''' later pairing.
    ''' </summary>
    Enum info_Text
        通讯失败
        读取数据失败
        写入数据失败
        文件类型错误
        打开文件时出错
        提示
        警告
        错误
        读取配置完成
        模块配置写入完成
        未连接
        已连接
        清除记录提示
        字符不存在_请选用其它字符
        误差太大_不能写入
        警告报警
        停机报警
        跳闸报警
        关于
        同样的设置已经存在输入口
        确认将配置写入模块_非专业人员请勿操作
        清除记录失败
        清除记录成功
        读取配置数据错误
        初始化配置文件不存在_请与厂家联系
        修改
        的默认配置后再重新起动
        初始化错误
        保存
        文件保存成功
        文件不存在
        缺少字库文件_请与厂家联系
        保存记录成功
        没有要保存的内容
        新建
        密码输入不一致
        密码错误或无权操作
        跳闸小报警
        字库不正确_请与厂家联系
        确定要取消
        读记录成功
        读记录失败
        开停机事件
        停机报警事件
        跳闸停机报警
        网络检测失败
        分闸报警
        输入显示内容
        输入站点信息
        退出
        输入传感器名称
        是否打开此应用程序
        打印完毕
        打印发生错误
        用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替
        自定义
        闭锁报警
        不存在
    End Enum

    ''' <summary>
    ''' X and Y are Short, with range -32768 to 32767. Curve does not use this type: it stores
    ''' System.Drawing.Point, whose coordinates are Integer, so copying from Curve into Points needs
    ''' a narrowing conversion.
    ''' </summary>
    Public Structure Points
        Public X As Short
        Public Y As Short
    End Structure
    ''' <summary>
    ''' The field Points has the same name as the Points structure but is typed as an array of
    ''' Drawing.Point. Its default value is Nothing, so it must be assigned before it is indexed.
    ''' </summary>
    Public Structure Curve
        Public Points() As Drawing.Point
    End Structure
End Module
