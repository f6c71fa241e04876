''' <summary>The start, the settings and start-up data, the language and the menus of the main window.</summary>
Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Sub Start_LoadsSettingsAndDefaultsAndPolls()
        ' Load enables TmrMain; the ProgramTest constructor noted that before turning it off.
        Assert.True(StartedPolling)
        Assert.Equal({"HMP300-2", "0"}, {InitValue(0), InitValue(1)})
        ' From index 3 on: the rate, then the three passwords; LogIn shows 2222 giving the
        ' calibration level and 8888 the engineer level.
        Assert.Equal({"9600", "1111", "2222", "8888"}, InitValue.Skip(3))
        Assert.Equal(c_TotalModConfigReg, IndataConfig.Length)
        Assert.Equal(c_TotalRealTimeReg, RealTimeData.Length)
        ' 34 calibration registers, the same 34 that SerialTests sees written back.
        Assert.Equal(34, JZSJData.Length)
        ' The default configuration as Config.dat holds it, in both buffers until the module answers.
        Assert.Equal({0US, 100US, 5US, 0US, 105US, 3US, 0US, 110US, 2US}, InitConfig.Skip(&H48).Take(9))
        Assert.Equal(InitConfig, IndataConfig)
        Assert.Equal("跳闸停机", ActionType(Action.跳闸停机))
        ' Only the third rate item is ticked, matching "9600" in the settings.
        Assert.Equal({False, False, True, False, False}, {Frm.ToolStripMenuItem1.Checked, Frm.ToolStripMenuItem2.Checked, _
                     Frm.ToolStripMenuItem3.Checked, Frm.ToolStripMenuItem4.Checked, Frm.ToolStripMenuItem5.Checked})
    End Sub

    <Fact>
    Sub Ticks_RunOneStepAtATime()
        ' The timer runs one step of Module_Main per tick, and only while DoEvents pumps messages.
        Frm.TmrMain.Enabled = True
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        Do While Watch.ElapsedMilliseconds < 3000
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
        Frm.TmrMain.Enabled = False
        Dim Served() As String = Dev.Served()
        ' Skip(1) passes over the device's startup line. The 120 registers from 4700 go out as 32,
        ' 32, 32 and 24, ending at index 313 of ModConfig.
        Assert.Equal({"read 1000 x1", "read 1000 x1", "read 1000 x27", "read 1200 x32", "read 1232 x22", "read 1100 x16", "read 1400 x30", _
                      "read 1300 x15", "read 1600 x12", "read 3000 x32", "read 3032 x8", "read 4700 x32", "read 4732 x32", "read 4764 x32", _
                      "read 4796 x24"}, Served.Skip(1).Take(15))
        Dim Poll() As String = {"read 0 x32", "read 32 x32", "read 64 x32", "read 96 x32", "read 128 x32", "read 160 x29"}
        ' After the configuration, three full polls of 189 registers each.
        Assert.Equal(Poll.Concat(Poll).Concat(Poll), Served.Skip(16).Take(18))
    End Sub

    <Fact>
    Sub FontOfTheWrongSize_IsReported()
        Dim Font As String = DataFile("ZK.dat"), Saved() As Byte = IO.File.ReadAllBytes(Font)
        Try
            ' A 100-byte file stands in the way of ReadWords.
            IO.File.WriteAllBytes(Font, New Byte(99) {})
            Assert.Equal({"字库不正确,请与厂家联系!"}, Boxes(AddressOf ReadWords))
        Finally
            ' The font is restored even when the assert fails.
            IO.File.WriteAllBytes(Font, Saved)
        End Try
    End Sub

    <Fact>
    Sub English_WindowsComeUpInTheLanguageOfTheSettings()
        Dim Settings As String = DataFile("Init.ini"), Saved As String = IO.File.ReadAllText(Settings)
        Try
            ' Replace changes nothing unless the file holds exactly "语言=0".
            IO.File.WriteAllText(Settings, Saved.Replace("语言=0", "语言=1"))
            ' Setting My.Forms' FrmMain to Nothing disposes it; the next access creates a new
            ' window whose Load reads the changed settings.
            HMP300.My.MyProject.Forms.FrmMain = Nothing
            Frm = HMP300.My.MyProject.Forms.FrmMain
            Frm.Show()
            ' Polling is stopped as the ProgramTest constructor does.
            Frm.TmrMain.Enabled = False
            Assert.Equal("Configuration", Frm.ConfigMenuItem.Text)
            Assert.Equal("Module Configuration", Frm.TreeView1.Nodes(0).Text)
            Assert.Equal("1 Start Key", Frm.RemoteMenuItem.DropDownItems(0).Text)
            Assert.Equal("The data reads to complete!", Info(info_Text.读取配置完成))
            Assert.Equal("Trip Stop", ActionType(Action.跳闸停机))
        Finally
            IO.File.WriteAllText(Settings, Saved)
        End Try
    End Sub

    <Fact>
    Sub BaudAndModelItems_TickTheChosenItemAlone()
        Frm.ToolStripMenuItem5.PerformClick()
        Assert.Equal("38400", InitValue(3))
        ' The chosen rate is applied to the port at once, not only saved.
        Assert.Equal(38400, COM.BaudRate)
        Assert.Equal({False, False, False, False, True}, {Frm.ToolStripMenuItem1.Checked, Frm.ToolStripMenuItem2.Checked, _
                     Frm.ToolStripMenuItem3.Checked, Frm.ToolStripMenuItem4.Checked, Frm.ToolStripMenuItem5.Checked})
        Frm.RPU560MenuItem.PerformClick()
        ' Choosing a model item clears the other one.
        Frm.HSM300MenuItem.PerformClick()
        Assert.Equal({True, False}, {Frm.HSM300MenuItem.Checked, Frm.RPU560MenuItem.Checked})
    End Sub

    <Fact>
    Sub ConfigurationStrings_AreCutAtAWholeCharacterAndReadBack()
        Config_string_define(0) = "北城区二号Generator-Set-2"
        Config_string_define(1) = "Gen-2"
        String_To_IndataConfig()
        ' Packing into registers and unpacking again leaves what fits in 20 bytes.
        Config_To_String()
        ' 20 bytes: five Chinese characters of 3 bytes (UTF-8 here) and five ASCII characters.
        Assert.Equal("北城区二号Gener", Config_string_define(0))
        Assert.Equal("Gen-2", Config_string_define(1))
        ' Register 164 holds the second string's first two bytes, with the first in the high half:
        ' 71 × 256 + 101 = 18277.
        Assert.Equal(CUShort(AscW("G") * 256 + AscW("e")), IndataConfig(164))
    End Sub

    <Fact>
    Sub LogIn_SetsTheAccessLevelOfThePassword()
        ' Boxes types the password into the login dialog and accepts it.
        Boxes(AddressOf Frm.LoginMenuItem.PerformClick, Input:="2222")
        Assert.Equal(OperatePowerRight.校准权限, CType(OperatePower, OperatePowerRight))
        Boxes(AddressOf Frm.LoginMenuItem.PerformClick, Input:="8888")
        Assert.Equal(OperatePowerRight.工程师权限, CType(OperatePower, OperatePowerRight))
        ' A wrong password gets a message and leaves the level unchanged.
        Assert.Equal({"密码错误或无权操作!"}, Boxes(AddressOf Frm.LoginMenuItem.PerformClick, Input:="1234"))
        Assert.Equal(OperatePowerRight.工程师权限, CType(OperatePower, OperatePowerRight))
    End Sub
End Class
