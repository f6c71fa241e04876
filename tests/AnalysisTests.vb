''' <summary>The data-analysis window: the trend of the chosen live registers, its buttons and its CSV.</summary>
Public Class AnalysisTests
    Inherits ProgramTest
    Private Along As Frm_Along1

    ''' <summary>
    ''' Connect leaves WorkNum at 2. The analysis item is clicked twice, and Single() throws unless
    ''' exactly one Frm_Along1 is open, so a second click must not open a second window. The poll
    ''' that follows asks for 93 registers (32 + 32 + 29), where SerialTests' plain poll asks for
    ''' 189.
    ''' </summary>
    Public Sub New()
        Connect()
        Frm.AnalysisMenuItem.PerformClick()
        Frm.AnalysisMenuItem.PerformClick()
        Along = Application.OpenForms.OfType(Of Frm_Along1).Single()
        Dev.Clear()
        Module_Main()
        Assert.Equal({"read 0 x32", "read 32 x32", "read 64 x29"}, Dev.Served())
    End Sub

    ''' <summary>Lets the window's timer plot until the first series holds Count points.</summary>
    Private Function Plot(ByVal Count As Integer) As TeeChart.Series
        ' Returns as soon as the first series holds Count points, or after 5 seconds; it never
        ' fails on its own, so the caller's asserts catch a trend that did not grow.
        Dim S As TeeChart.Series = CType(Along.AxTChart1.Series(0), TeeChart.Series)
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        Do Until S.X.Count >= Count Or Watch.ElapsedMilliseconds > 5000
            ' The test holds the UI thread, so the window's timer ticks only while DoEvents pumps
            ' messages.
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return S
    End Function

    <Fact>
    Sub Trend_PlotsTheChosenRegisters_A32BitPairAsOneSignedValue()
        Assert.True(Cmd.frmSBQOpen)
        ' Choosing the item and then pressing Button2 restarts the trend, so the first series is
        ' rebuilt for item 36.
        Along.cbo_1.SelectedIndex = 36
        Along.Button2.PerformClick()
        Plot(1)
        ' Item 36 is A-phase active power, registers 44 (low) and 45 (high): negative on the stand-in.
        Dim Power As Integer = BitConverter.ToInt32(BitConverter.GetBytes(CUInt(RealTimeData(44)) Or CUInt(RealTimeData(45)) << 16), 0)
        ' Low word in bits 0 to 15, high word in bits 16 to 31, read back as signed: low 0, high
        ' &HFFFE gives &HFFFE0000, which is -131072.
        Assert.True(Power < 0)
        Dim S0 As TeeChart.Series = Plot(1), S1 As TeeChart.Series = CType(Along.AxTChart1.Series(1), TeeChart.Series)
        Assert.Equal(CDbl(Power), S0.Y(0))
        ' The second combo keeps its default item, one unsigned register plotted as it stands.
        Assert.Equal(CDbl(RealTimeData(37)), S1.Y(0))
        Assert.Equal({"036 有功功率P1低", "029 B相电压基准"}, {S0.Title, S1.Title})
        Assert.True(Along.AxTChart1.Legend.Visible)
        ' The trend goes on while the polls wait on the line.
        Along.Button2.PerformClick()
        ' Each step blocks on the line; the points that show up in S0 after the reset are plotted
        ' during those waits.
        For i As Integer = 1 To 6
            Module_Main()
        Next
        Assert.NotEmpty(S0.X)
    End Sub

    <Fact>
    Sub AnItemChosenInAnotherCombo_IsRefused()
        ' Boxes collects the one refusal message raised by the change of selection.
        Assert.Equal({"错误"}, Boxes(Sub() Along.cbo_2.SelectedIndex = 28))
        ' The combo falls back to the item it held before.
        Assert.Equal(29, Along.cbo_2.SelectedIndex)
    End Sub

    <Fact>
    Sub PauseContinueAndReset()
        Plot(2)
        ' Button1 toggles Timer1, first pausing and then resuming the trend.
        Along.Button1.PerformClick()
        Assert.False(Along.Timer1.Enabled)
        Along.Button1.PerformClick()
        Assert.True(Along.Timer1.Enabled)
        ' A full trend (100000 samples, about 6.7 hours) keeps its samples and records no more.
        GetType(Frm_Along1).GetField("count", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Along, 99999)
        Plot(100000)
        ' The sleep lets timer ticks fall due; DoEvents then runs them, so a sample taken past the
        ' limit would show as a 100001st point.
        Threading.Thread.Sleep(3 * Along.Timer1.Interval)
        Application.DoEvents()
        Assert.Equal(100000, Plot(100000).X.Count)
        Along.Button2.PerformClick()
        ' Button2 empties the series and starts the trend over.
        Assert.Equal(0, CType(Along.AxTChart1.Series(0), TeeChart.Series).X.Count)
    End Sub

    <Fact>
    Sub Save_WritesTheChosenItemsAndOneRowASample()
        Plot(3)
        ' The trend is paused so the count read into S still matches what the file gets.
        Along.Button1.PerformClick()
        Dim S As TeeChart.Series = CType(Along.AxTChart1.Series(0), TeeChart.Series)
        ' The process id keeps the file name apart from other runs.
        Dim FileName As String = IO.Path.Combine(IO.Path.GetTempPath(), "hmp300-trend-" & Process.GetCurrentProcess().Id & ".CSV")
        ' Button3 opens a dialog; Boxes types FileName into it, accepts it and returns the
        ' completion message.
        Assert.Equal({"文件保存成功!"}, Boxes(AddressOf Along.Button3.PerformClick, Input:=FileName))
        Dim Lines() As String = IO.File.ReadAllLines(FileName, Text.Encoding.Default)
        IO.File.Delete(FileName)
        ' The header holds the chosen items in combo order; StartsWith allows more columns after
        ' these.
        Assert.StartsWith("028 A相电压基准,029 B相电压基准,030 C相电压基准,032 A相电流基准,033 B相电流基准,034 C相电流基准,000 未使用,", Lines(0))
        ' One header row plus one row for each sample of the series.
        Assert.Equal(S.X.Count + 1, Lines.Length)
        Assert.Equal(S.Y(0).ToString(), Lines(1).Split(","c)(0))
    End Sub

    Public Overrides Sub Dispose()
        ' The window is closed before the base Dispose stops the device process and drops the main
        ' window.
        Along.Close()
        MyBase.Dispose()
    End Sub
End Class
