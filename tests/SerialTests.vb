''' <summary>The steps of Module_Main against the module's stand-in, and the checks of the answers.</summary>
Public Class SerialTests
    Inherits ProgramTest

    <Fact>
    Sub Connect_FindsTheRateAndReadsEachBlockToItsOffset()
        ' The default device at 9600 is replaced, so Connect has to search for 38400 itself.
        Dev.Dispose()
        Dev = New Device(38400)
        Connect()
        Assert.Equal(38400, COM.BaudRate)
        ' The rate that was found is kept both on the port and in the settings.
        Assert.Equal("38400", InitValue(3))
        ' Each register of the stand-in holds its own address: the first and last index of each block.
        Dim Expected As New Dictionary(Of Integer, Integer) From {{0, 1000}, {26, 1026}, {27, 1200}, {80, 1253}, {81, 1100}, {96, 1115}, _
            {97, 1400}, {126, 1429}, {127, 1300}, {141, 1314}, {142, 1600}, {153, 1611}, {193, 3039}, {194, 4700}, {313, 4819}}
        ' Each register holds its own address, so each value shows where a block landed: indices
        ' 27 to 80 come from 1200 to 1253, the 54 registers that StartTests sees read as 32 and
        ' then 22.
        For Each k As Integer In Expected.Keys
            Assert.Equal(Expected(k), CInt(ModConfig(k)))
        Next
        Assert.Equal({"站点Site-1", "机组Gen-2"}, Config_string_define)
        ' No line printed by the device starts with "refused".
        Assert.DoesNotContain(Dev.Served(), Function(l) l.StartsWith("refused"))
    End Sub

    <Fact>
    Sub Connect_AtNoRateOfTheSearch_StartsOver()
        Dev.Dispose()
        ' 4800 is not one of the rates tried, so no probe gets an answer.
        Dev = New Device(4800)
        Module_Main()
        Module_Main()
        ' The step gives up and sets WorkNum back to 0, so the next tick starts again from opening
        ' the port.
        Assert.Equal(0, WorkNum)
        ' The first line is the startup line the Device constructor waits for; every line after it
        ' is a request the device ignored.
        Assert.All(Dev.Served().Skip(1), Sub(l) Assert.StartsWith("ignored", l))
    End Sub

    <Fact>
    Sub Poll_ReadsTheLiveRegistersInPacketsOf32()
        Connect()
        Dev.Clear()
        Module_Main()
        Assert.Equal(2, WorkNum)
        Assert.Equal({0US, 1US, 2US, 3US, 4US, 5US, 6US, 7US, 8US}, BitData)
        Assert.InRange(RealTimeData(100), 1000US, 1100US)
        Assert.InRange(RealTimeData(&H24), 360US, 460US)
        Assert.Equal("HMT300 V" & MODULE_VERSION, Frm.Text)
        ' 189 live registers in packets of at most 32: five of 32 and one of 29.
        Assert.Equal({"read 0 x32", "read 32 x32", "read 64 x32", "read 96 x32", "read 128 x32", "read 160 x29"}, Dev.Served())
    End Sub

    <Fact>
    Sub ReadConfig_FillsTreeAndPageAndShowsTheModel()
        Dev.Dispose()
        ' Model 360 makes the device report the model name checked on the title and toolbox.
        Dev = New Device(9600, 360)
        Connect()
        Module_Main()
        ' The menu item only queues the read; the next step, run inside Boxes, performs it and
        ' shows the completion message.
        Frm.ReadConfigMenuItem.PerformClick()
        Assert.Equal({"读取配置完成!"}, Boxes(AddressOf Module_Main))
        Assert.Equal(2, WorkNum)
        Assert.Equal(1230US, IndataConfig(57))
        ' Once read, the edit buffer equals the module's configuration.
        Assert.Equal(ModConfig, IndataConfig)
        Assert.StartsWith("JNPDJCA/JNPDJCB V", Frm.Text)
        Assert.Equal("JNPDJCA/JNPDJCB", Frm.ToolStripTextBox4.Text)
        Assert.Equal(8, Frm.TreeView1.Nodes(0).Nodes.Count)
        ' The page has one row per configuration register, and row 57 shows IndataConfig(57).
        Assert.Equal(c_TotalModConfigReg, Frm.fr.Rows.Count)
        Assert.Equal("1230", Frm.fr.Rows(57).Cells(1).Value.ToString())
        ' Polling goes on under the model that was read.
        Module_Main()
        ' The model that was read has been stored in the settings, so later polls keep it.
        Assert.Equal("JNPDJCA/JNPDJCB", InitValue(0))
        Assert.StartsWith("JNPDJCA/JNPDJCB V", Frm.Text)
    End Sub

    <Fact>
    Sub WriteConfig_SendsTheEditedRegisterAlone()
        Connect()
        Frm.ReadConfigMenuItem.PerformClick()
        Boxes(AddressOf Module_Main)
        ' Writing the configuration needs the engineer level.
        OperatePower = OperatePowerRight.工程师权限
        Frm.TreeView1.SelectedNode = Frm.TreeView1.Nodes(0).Nodes(1)
        ' Row 3 of the second page is index 30, which is register 1203 because index 27 is
        ' register 1200.
        Edit(3, "77")
        Dev.Clear()
        ' The item is clicked while a polling step waits on the line, and its box stays open longer
        ' than the answer's time-out.
        Using Click As New Timer With {.Interval = 1}
            AddHandler Click.Tick, Sub()
                                       Click.Stop()
                                       Frm.WriteConfigMenuItem.PerformClick()
                                   End Sub
            Click.Start()
            ' The click lands 1 ms into the step while it waits on the line. The confirmation box
            ' is answered with Yes only after twice the answer time-out, so that wait expires
            ' while the box is open.
            Assert.Equal(1, Boxes(AddressOf Module_Main, DialogResult.Yes, Wait:=2 * c_RxdTimeOut).Count)
        End Using
        Assert.Equal({"模块配置写入完成!"}, Boxes(AddressOf Module_Main))
        ' Only the edited register is written, and only once.
        Assert.Equal({"write 1203 = 77"}, Dev.Served().Where(Function(l) l.StartsWith("write")))
        Assert.Equal(77US, ModConfig(30))
        Assert.False(Frm.ToolStripProgressBar1.Visible)
    End Sub

    <Fact>
    Sub WriteConfig_WithoutLogIn_IsRefused()
        Connect()
        ' The edit goes straight into the buffer. OperatePower is still 0 from the ProgramTest
        ' constructor.
        IndataConfig(30) = 77
        Dev.Clear()
        Boxes(AddressOf Frm.WriteConfigMenuItem.PerformClick, DialogResult.Yes)
        Assert.Equal({"密码错误或无权操作!"}, Boxes(AddressOf Module_Main))
        ' Nothing reaches the line once the write is refused.
        Assert.Empty(Dev.Served())
    End Sub

    <Fact>
    Sub WriteConfig_Cancel_StopsAtTheNextRegister()
        Connect()
        OperatePower = OperatePowerRight.工程师权限
        ' IndataConfig still holds the defaults, which differ from the module's configuration.
        Using T As New Timer With {.Interval = 20}
            AddHandler T.Tick, Sub()
                                   ' Button1 is pressed as soon as it appears, in the middle of
                                   ' the write.
                                   If Frm.Button1.Visible Then Frm.Button1.PerformClick()
                               End Sub
            T.Start()
            ComCmd.WConfig = True
            ' WorkNum is set to the write step directly, together with the request flag.
            WorkNum = 5
            Assert.Equal({"写入数据失败!"}, Boxes(AddressOf Module_Main))
        End Using
        ' The cancel ends the write after at least 1 and at most 100 registers.
        Assert.InRange(Dev.Served().Count(Function(l) l.StartsWith("write")), 1, 100)
        Assert.Equal(1, CancelFlag)
    End Sub

    <Fact>
    Sub RemoteKey_IsSentAsACoil()
        Connect()
        ' The third remote item is queued here and sent over the next two steps as coil 2.
        Frm.RemoteMenuItem.DropDownItems(2).PerformClick()
        Dev.Clear()
        Module_Main()
        Module_Main()
        Assert.Contains("coil 2 = on", Dev.Served())
        Assert.Equal(2, WorkNum)
    End Sub

    <Fact>
    Sub Calibration_IsReadWhileShownAndAnEditGoesBack()
        Connect()
        Frm.TreeView1.SelectedNode = Frm.TreeView1.Nodes(1)
        ' With the calibration node shown, the step reads the calibration registers; each holds
        ' its address, so index 5 holds 9005.
        Module_Main()
        Assert.Equal(9005US, JZSJData(5))
        OperatePower = OperatePowerRight.校准权限
        Edit(5, "1234")
        Dev.Clear()
        Module_Main()
        Dim Writes As String() = Dev.Served().Where(Function(l) l.StartsWith("write")).ToArray()
        ' Unlike the configuration, all 34 calibration registers (9000 to 9033) are written back,
        ' with the edited value in 9005.
        Assert.Equal(34, Writes.Length)
        Assert.Equal({"write 9000 = 9000", "write 9005 = 1234", "write 9033 = 9033"}, {Writes(0), Writes(5), Writes(33)})
        Assert.Equal(2, WorkNum)
    End Sub

    <Fact>
    Sub BadAnswers_AreFailures()
        Using Line As New FakeLine()
            InitValue(2) = Line.Path
            Assert.True(OpenCom())
            ' Station 0, function 3, 2 bytes, value &H0007, followed by a good CRC.
            Assert.True(Line.Exchange(FakeLine.Frame(0, 3, 2, 0, 7)))
            Assert.Equal(7US, InData(0))
            Dim BadCrc() As Byte = FakeLine.Frame(0, 3, 2, 0, 8)
            ' Index 6 is the high CRC byte; flipping its low bit breaks only the check.
            BadCrc(6) = BadCrc(6) Xor CByte(1)
            Assert.False(Line.Exchange(BadCrc))
            ' After a CRC mismatch both flags are left set.
            Assert.True(Tmr_Rxd_Flag And ComData_Err)
            ' A reply from station 1, an exception reply (&H83) and no reply at all are also
            ' failures.
            Assert.False(Line.Exchange(FakeLine.Frame(1, 3, 2, 0, 8)))
            Assert.False(Line.Exchange(FakeLine.Frame(0, &H83, 2)))
            Assert.False(Line.Exchange(Nothing))
            Assert.False(Tmr_Rxd_Flag)
            ' A failed exchange leaves the last good value in InData(0).
            Assert.Equal(7US, InData(0))
        End Using
    End Sub
End Class
