' Shows up to ten live values as scrolling curves on a TeeChart and saves the recorded samples to
' CSV. Each of ten combo boxes picks an item from Str_Instrument_HGM9420N_C. On every Timer1 tick,
' fillData turns that choice into an address in RealTimeData and stores the value in column count
' of DisplayData; LoadCurve then redraws each series from sample 0 to count, and only then does
' count advance. DisplayData, count and pause are shared by the tick and by the reset (Button2),
' pause (Button1) and save (Button3) handlers. Load sets the monitor flags in ComCmd and Cmd,
' closing clears them, and choosing a non-zero item starts the timer unless the user paused it.
Imports System.Runtime.InteropServices.Marshal
Imports System.IO
Imports System.Text
Public Class Frm_Along1
    Dim FileName As String
    Dim FrmLoad As Boolean = False
    ''' <summary>
    ''' Receive copies of min and max in SetTChart_MaxMin; nothing here applies them to an axis.
    ''' </summary>
    Dim MinY As Integer
    Dim MaxY As Integer
    ''' <summary>
    ''' Ten series of 100000 samples each. At the 240 ms tick this is about 6.7 hours of plotting;
    ''' then the ticks record nothing more until Button2 resets count.
    ''' </summary>
    Dim DisplayData(9, 99999) As Double
    ''' <summary>
    ''' Next free column of DisplayData and the number of rows Button3 writes; the tick fills slot
    ''' count before incrementing, so during drawing it is the index just filled.
    ''' </summary>
    Dim count As Integer = 0
    ''' <summary>
    ''' Holds the six check boxes in order once Load has run.
    ''' </summary>
    Dim chks() As CheckBox
    ''' <summary>
    ''' Copied into MinY and MaxY on each redraw; the code here leaves both at 0.
    ''' </summary>
    Dim min As Integer = 0
    Dim max As Integer = 0
    ''' <summary>
    ''' True only between a Button1 click that stops Timer1 and the next click that restarts it;
    ''' while set, choosing a combo item does not restart the timer.
    ''' </summary>
    Dim pause As Boolean = False
    ''' <summary>
    ''' Any exception is swallowed, which leaves the remaining setup steps undone.
    ''' </summary>
    Private Sub Frm_Along_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        chks = New CheckBox() {CheckBox1, CheckBox2, CheckBox3, CheckBox4, CheckBox5, CheckBox6}
        Try
            ' Both flags are set back to False in FormClosing.
            ComCmd.ReadMonitorAlong = True
            Cmd.frmSBQOpen = True
            Common.AddComboItem(cbo_1, Str_Instrument_HGM9420N_C, Str_Instrument_HGM9420N_C)
            Common.AddComboItem(cbo_2, Str_Instrument_HGM9420N_C, Str_Instrument_HGM9420N_C)
            Common.AddComboItem(cbo_3, Str_Instrument_HGM9420N_C, Str_Instrument_HGM9420N_C)
            Common.AddComboItem(cbo_4, Str_Instrument_HGM9420N_C, Str_Instrument_HGM9420N_C)
            Common.AddComboItem(cbo_5, Str_Instrument_HGM9420N_C, Str_Instrument_HGM9420N_C)
            Common.AddComboItem(cbo_6, Str_Instrument_HGM9420N_C, Str_Instrument_HGM9420N_C)
            Common.AddComboItem(cbo_7, Str_Instrument_HGM9420N_C, Str_Instrument_HGM9420N_C)
            Common.AddComboItem(cbo_8, Str_Instrument_HGM9420N_C, Str_Instrument_HGM9420N_C)
            Common.AddComboItem(cbo_9, Str_Instrument_HGM9420N_C, Str_Instrument_HGM9420N_C)
            Common.AddComboItem(cbo_10, Str_Instrument_HGM9420N_C, Str_Instrument_HGM9420N_C)
            ' All ten series start active; the SelectedIndex assignments below then switch off
            ' those whose combo ends on item 0.
            AxTChart1.Series(0).Active = True
            AxTChart1.Series(0).Title = "--"
            AxTChart1.Series(1).Active = True
            AxTChart1.Series(1).Title = "--"
            AxTChart1.Series(2).Active = True
            AxTChart1.Series(2).Title = "--"
            AxTChart1.Series(3).Active = True
            AxTChart1.Series(3).Title = "--"
            AxTChart1.Series(4).Active = True
            AxTChart1.Series(4).Title = "--"
            AxTChart1.Series(5).Active = True
            AxTChart1.Series(5).Title = "--"
            AxTChart1.Series(6).Active = True
            AxTChart1.Series(6).Title = "--"
            AxTChart1.Series(7).Active = True
            AxTChart1.Series(7).Title = "--"
            AxTChart1.Series(8).Active = True
            AxTChart1.Series(8).Title = "--"
            AxTChart1.Series(9).Active = True
            AxTChart1.Series(9).Title = "--"
            ' Each assignment fires its SelectedIndexChanged handler immediately. The first six
            ' pick items 28, 29, 30, 32, 33 and 34, which fillData maps to addresses 36, 37, 38,
            ' 40, 41 and 42, all read as single words. The last four pick item 0, which
            ' deactivates series 6 to 9.
            cbo_1.SelectedIndex = 28
            cbo_2.SelectedIndex = 29
            cbo_3.SelectedIndex = 30
            cbo_4.SelectedIndex = 32
            cbo_5.SelectedIndex = 33
            cbo_6.SelectedIndex = 34
            cbo_7.SelectedIndex = 0
            cbo_8.SelectedIndex = 0
            cbo_9.SelectedIndex = 0
            cbo_10.SelectedIndex = 0
            If InitValue(1) = Language.简体中文 Then
                Me.Text = "数据分析"
                Me.Button3.Text = "保存"
                Me.Button2.Text = "重置"
                Me.Button1.Text = "停止"
            Else
                Me.Text = "Data Analysis"
                Me.Button3.Text = "Save"
                Me.Button2.Text = "ReSetting"
                Me.Button1.Text = "Stop"
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each tick writes slot "count" for all ten series, redraws them, then advances count. A tick
    ''' with a data or communication error, or with DisplayData full, exits before count moves, so no
    ''' row is recorded for it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '根据COM通讯标识来判断是否出现数据错误或通讯错误，若出现错误，则返回                   
        If (ComData_Err = True) Or (Com_Err = True) Then Exit Sub
        ' count stays at 100000 once the array is full, so this guard keeps the fillData write and
        ' the LoadCurve arrays inside DisplayData.
        If count > DisplayData.GetUpperBound(1) Then Exit Sub
        ' The raw SelectedIndex is passed; fillData adds 8 to it, so item 0 reads address 8.
        fillData(cbo_1.SelectedIndex, 0)
        fillData(cbo_2.SelectedIndex, 1)
        fillData(cbo_3.SelectedIndex, 2)
        fillData(cbo_4.SelectedIndex, 3)
        fillData(cbo_5.SelectedIndex, 4)
        fillData(cbo_6.SelectedIndex, 5)
        fillData(cbo_7.SelectedIndex, 6)
        fillData(cbo_8.SelectedIndex, 7)
        fillData(cbo_9.SelectedIndex, 8)
        fillData(cbo_10.SelectedIndex, 9)
        ' Redraws run after all ten fillData calls; each rebuilds its whole series from slot 0 to
        ' the slot just written, and series switched off by item 0 are still filled and redrawn.
        LoadCurve(AxTChart1.Series(0), 0)
        LoadCurve(AxTChart1.Series(1), 1)
        LoadCurve(AxTChart1.Series(2), 2)
        LoadCurve(AxTChart1.Series(3), 3)
        LoadCurve(AxTChart1.Series(4), 4)
        LoadCurve(AxTChart1.Series(5), 5)
        LoadCurve(AxTChart1.Series(6), 6)
        LoadCurve(AxTChart1.Series(7), 7)
        LoadCurve(AxTChart1.Series(8), 8)
        LoadCurve(AxTChart1.Series(9), 9)
        ' Advancing last means a row counts only once all ten slots and curves for it are done.
        count += 1
    End Sub
    ''' <summary>
    ''' Stores one value for series index at DisplayData(index, count) and titles the series with
    ''' the selected item name. The address is selectNum + 8. Addresses listed in pairs form one
    ''' value from two 16-bit words, with the higher address multiplied by 65536, and both addresses
    ''' of a pair yield the same value. Any exception, such as an address past RealTimeData, is
    ''' swallowed and leaves the slot with whatever it held before.
    ''' </summary>
    Public Sub fillData(ByVal selectNum As Integer, ByVal index As UInt16)
        Dim Address As Integer = 0
        Try
            Address = selectNum + 9 - 1
            Select Case Address
                '根据地址给相应的数组实时数据赋值,以供图形输出
                Case 9, 11, 13, 15, 17, 19
                    ' Example: item 1 gives address 9; with RealTimeData(9) = 5 and
                    ' RealTimeData(10) = 1 the sum is 5 + 1 * 65536 = 65541 before Cint32.
                    DisplayData(index, count) = Cint32((RealTimeData(Address)) + Cuint32(RealTimeData(Address + 1)) * 65536)
                Case 10, 12, 14, 16, 18, 20
                    ' Upper address of the pair: item 2 gives address 10 and reads RealTimeData(9)
                    ' and RealTimeData(10), so in the same example it also gives 65541.
                    DisplayData(index, count) = Cint32((RealTimeData(Address - 1)) + Cuint32(RealTimeData(Address)) * 65536)
                Case 28, 30, 32
                    DisplayData(index, count) = Cint32((RealTimeData(Address)) + Cuint32(RealTimeData(Address + 1)) * 65536)
                Case 29, 31, 33
                    DisplayData(index, count) = Cint32((RealTimeData(Address - 1)) + Cuint32(RealTimeData(Address)) * 65536)
                Case 44, 46, 48, 50, 52, 54, 56, 58, 60, 62, 64, 66
                    DisplayData(index, count) = Cint32((RealTimeData(Address)) + Cuint32(RealTimeData(Address + 1)) * 65536)
                Case 45, 47, 49, 51, 53, 55, 57, 59, 61, 63, 65, 67
                    DisplayData(index, count) = Cint32((RealTimeData(Address - 1)) + Cuint32(RealTimeData(Address)) * 65536)
                ' These pairs start at 78, 80, 89 and 91, so 79, 81, 90 and 92 are their upper
                ' halves.
                Case 78, 80, 89, 91
                    ' Same low/high word pairing as above.
                    DisplayData(index, count) = Cint32(Cuint32(RealTimeData(Address + 1)) * 65536 + RealTimeData(Address))
                Case 79, 81, 90, 92
                    DisplayData(index, count) = Cint32(Cuint32(RealTimeData(Address)) * 65536 + RealTimeData(Address - 1))
                ' Every other address is read as a single word; this covers item 0 (address 8) and
                ' the default items 28 to 34.
                Case Else
                    DisplayData(index, count) = RealTimeData(Address)
            End Select
            ' Both branches assign the same title.
            If InitValue(1) = Language.简体中文 Then
                AxTChart1.Series(index).Title = Str_Instrument_HGM9420N_C(selectNum)
            Else
                AxTChart1.Series(index).Title = Str_Instrument_HGM9420N_C(selectNum)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills a slot like fillData but without word pairing and without a Try block, so an
    ''' out-of-range address throws to the caller. It first puts a random integer from 0 to 99 into
    ''' RealTimeData(36), the address of item 28. Because the title is cleared before it is rebuilt,
    ''' it ends as the item name followed by empty parentheses.
    ''' </summary>
    Public Sub fillData1(ByVal selectNum As Integer, ByVal index As UInt16)
        Dim Address As Integer = 0
        RealTimeData(36) = Int(Rnd() * 100)
        Address = selectNum + 9 - 1
        '计算各个数值
        DisplayData(index, count) = RealTimeData(Address)
        AxTChart1.Series(index).Title = ""
        If InitValue(1) = Language.简体中文 Then
            Me.AxTChart1.Series(index).Title = Str_Instrument_HGM9420N_C(selectNum) & "(" & Me.AxTChart1.Series(index).Title & ")"
        Else
            Me.AxTChart1.Series(index).Title = Str_Instrument_HGM9420N_C(selectNum) & "(" & Me.AxTChart1.Series(index).Title & ")"
        End If
    End Sub
    ''' <summary>
    ''' Writes one header row of the ten currently selected item names, then one row per recorded
    ''' tick, each holding the ten values in series order. The headers come from the selections at
    ''' save time, so they match earlier rows only if the combos were not changed while recording.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If DisplayData Is Nothing Then
            MsgBox(Info(info_Text.没有要保存的内容), MsgBoxStyle.Information, Info(info_Text.提示))
            Exit Sub
        End If
        If DisplayData.Length = 0 Then
            MsgBox(Info(info_Text.没有要保存的内容), MsgBoxStyle.Information, Info(info_Text.提示))
            Exit Sub
        End If
        Try
            Dim FileDialog As New SaveFileDialog        '将文件对话框实例化
            If InitValue(1) = Language.简体中文 Then
                FileDialog.Filter = "CSV(.CSV)|*.CSV"                                          '文件类型过滤，用竖线分割，竖线前为类型描述，
            Else
                FileDialog.Filter = "File(.CSV)|*.CSV"
            End If
            If FileDialog.ShowDialog = DialogResult.Cancel Then 'ShowDialog，显示保存文件对话框
                Exit Sub
            End If
            Dim FileName As String = FileDialog.FileName
            Dim itemNames() As String = New String(9) {}
            If InitValue(1) = Language.简体中文 Then
                itemNames(0) = Str_Instrument_HGM9420N_C(Me.cbo_1.SelectedIndex)
                itemNames(1) = Str_Instrument_HGM9420N_C(Me.cbo_2.SelectedIndex)
                itemNames(2) = Str_Instrument_HGM9420N_C(Me.cbo_3.SelectedIndex)
                itemNames(3) = Str_Instrument_HGM9420N_C(Me.cbo_4.SelectedIndex)
                itemNames(4) = Str_Instrument_HGM9420N_C(Me.cbo_5.SelectedIndex)
                itemNames(5) = Str_Instrument_HGM9420N_C(Me.cbo_6.SelectedIndex)
                itemNames(6) = Str_Instrument_HGM9420N_C(Me.cbo_7.SelectedIndex)
                itemNames(7) = Str_Instrument_HGM9420N_C(Me.cbo_8.SelectedIndex)
                itemNames(8) = Str_Instrument_HGM9420N_C(Me.cbo_9.SelectedIndex)
                itemNames(9) = Str_Instrument_HGM9420N_C(Me.cbo_10.SelectedIndex)
            Else
                itemNames(0) = Str_Instrument_HGM9420N_C(Me.cbo_1.SelectedIndex)
                itemNames(1) = Str_Instrument_HGM9420N_C(Me.cbo_2.SelectedIndex)
                itemNames(2) = Str_Instrument_HGM9420N_C(Me.cbo_3.SelectedIndex)
                itemNames(3) = Str_Instrument_HGM9420N_C(Me.cbo_4.SelectedIndex)
                itemNames(4) = Str_Instrument_HGM9420N_C(Me.cbo_5.SelectedIndex)
                itemNames(5) = Str_Instrument_HGM9420N_C(Me.cbo_6.SelectedIndex)
                itemNames(6) = Str_Instrument_HGM9420N_C(Me.cbo_7.SelectedIndex)
                itemNames(7) = Str_Instrument_HGM9420N_C(Me.cbo_8.SelectedIndex)
                itemNames(8) = Str_Instrument_HGM9420N_C(Me.cbo_9.SelectedIndex)
                itemNames(9) = Str_Instrument_HGM9420N_C(Me.cbo_10.SelectedIndex)
            End If
            ' False replaces any existing file instead of appending; Encoding.Default is the
            ' system's active code page.
            Using s As New StreamWriter(FileName, False, System.Text.Encoding.Default)
                Dim line As String = ""
                ' Every field, the last included, is followed by a comma, so each line ends with
                ' one.
                For Each itemName As String In itemNames
                    line += itemName + ","
                Next
                s.WriteLine(line)
                ' After Button2, slots at count and beyond still hold older values but are not
                ' written.
                For j As Integer = 0 To count - 1
                    line = ""
                    For i As Integer = 0 To itemNames.Length - 1
                        line += DisplayData(i, j) & ","
                    Next
                    s.WriteLine(line)
                Next
                MsgBox(Info(info_Text.文件保存成功), MsgBoxStyle.Information, Info(info_Text.提示))
            End Using
        Catch ex As Exception
            ' Dialog, writing and encoding failures all end here with one generic message; a
            ' partly written file can remain.
            MsgBox(Info(info_Text.错误), MsgBoxStyle.Information, Info(info_Text.提示))
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds one series from DisplayData row index using points 0 to count inclusive, so it must
    ''' run before the tick advances count. Example: on the first tick count is 0 and the series
    ''' gets the single point (0, DisplayData(index, 0)); on the 101st tick it gets 101 points. The
    ''' x parameter only serves as the loop variable, so any passed value has no effect.
    ''' </summary>
    Private Sub LoadCurve(ByRef Series As TeeChart.ISeries, ByVal index As Integer, Optional ByVal x As Integer = 0)
        Dim nextX() As Integer = New Integer(count) {}
        Dim nextY() As Double = New Double(count) {}
        Series.Clear()
        ' Past 30 points, a mark is drawn only every count-th point, so the samples are not each
        ' labelled.
        If count > 30 Then
            Series.Marks.DrawEvery = count
        End If
        For x = 0 To count
            nextX(x) = x
            nextY(x) = DisplayData(index, x)
        Next
        ' AddArray takes the number of points, then the Y values, then the X values.
        Series.AddArray(nextX.Length, nextY, nextX)
        '设定TeeChart的范围
        SetTChart_MaxMin()
        AxTChart1.Legend.Visible = True
    End Sub
    ''' <summary>
    ''' Scrolls the bottom axis to the latest 50 samples plus 10 empty positions on the right; the
    ''' vertical axis is not touched here.
    ''' </summary>
    Private Sub SetTChart_MaxMin()
        If DisplayData Is Nothing Then
            Exit Sub
        End If
        If DisplayData.Length = 0 Then
            Exit Sub
        End If
        MinY = min
        MaxY = max
        If count > 50 Then
            ' Example: count 120 shows 70 to 130; at count 50 or less the window is 0 to count +
            ' 10, such as 0 to 40 at count 30.
            AxTChart1.Axis.Bottom.SetMinMax(count - 50, count + 10)
        Else
            AxTChart1.Axis.Bottom.SetMinMax(0, count + 10)
        End If
    End Sub
    ''' <summary>
    ''' Stopping the timer here means no further fillData or redraw runs once closing begins.
    ''' </summary>
    Private Sub Frm_Along_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ComCmd.ReadMonitorAlong = False
        Cmd.frmSBQOpen = False
        Me.Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Toggles sampling: when the timer is running and not paused it stops the timer and sets
    ''' pause, and when paused it restarts the timer. If Timer1 is off while pause is False, the
    ''' click does nothing. Captions switch between Continue and Pause according to English(),
    ''' although Load sets the caption to Stop.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If (Timer1.Enabled = True And pause = False) Then
            Me.Timer1.Enabled = False
            pause = True
            Me.Button1.Text = If(English(), "Continue", "继续")
        ElseIf pause = True Then
            Me.Timer1.Enabled = True
            pause = False
            Me.Button1.Text = If(English(), "Pause", "暂停")
        End If
    End Sub

    ''' <summary>
    ''' Recording restarts from slot 0 and the curves empty; DisplayData keeps its old values until
    ''' later ticks overwrite them, and the timer and pause state are left as they are.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        count = 0
        AxTChart1.Series(0).Clear()
        AxTChart1.Series(1).Clear()
        AxTChart1.Series(2).Clear()
        AxTChart1.Series(3).Clear()
        AxTChart1.Series(4).Clear()
        AxTChart1.Series(5).Clear()
        AxTChart1.Series(6).Clear()
        AxTChart1.Series(7).Clear()
        AxTChart1.Series(8).Clear()
        AxTChart1.Series(9).Clear()
    End Sub

    ''' <summary>
    ''' Item 0 hides series 0. Any other item makes the series active, starts Timer1 unless the user
    ''' paused it, and uses JC_ITEM to check that no other combo shows the same item.
    ''' </summary>
    Private Sub cbo_1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_1.SelectedIndexChanged
        If cbo_1.SelectedIndex = 0 Then
            AxTChart1.Series(0).Active = False
        Else
            If Timer1.Enabled = False And pause = False Then
                Timer1.Enabled = True
            End If
            AxTChart1.Series(0).Active = True
            JC_ITEM(cbo_1, 0)
        End If
    End Sub

    Private Sub cbo_2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_2.SelectedIndexChanged
        If cbo_2.SelectedIndex = 0 Then
            AxTChart1.Series(1).Active = False
        Else
            If Timer1.Enabled = False And pause = False Then
                Timer1.Enabled = True
            End If
            AxTChart1.Series(1).Active = True
            JC_ITEM(cbo_2, 1)
        End If
    End Sub

    Private Sub cbo_3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_3.SelectedIndexChanged
        If cbo_3.SelectedIndex = 0 Then
            AxTChart1.Series(2).Active = False
        Else
            If Timer1.Enabled = False And pause = False Then
                Timer1.Enabled = True
            End If
            AxTChart1.Series(2).Active = True
            JC_ITEM(cbo_3, 2)
        End If
    End Sub

    Private Sub cbo_4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_4.SelectedIndexChanged
        If cbo_4.SelectedIndex = 0 Then
            AxTChart1.Series(3).Active = False
        Else
            If Timer1.Enabled = False And pause = False Then
                Timer1.Enabled = True
            End If
            AxTChart1.Series(3).Active = True
            JC_ITEM(cbo_4, 3)
        End If
    End Sub

    Private Sub cbo_5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_5.SelectedIndexChanged
        If cbo_5.SelectedIndex = 0 Then
            AxTChart1.Series(4).Active = False
        Else
            If Timer1.Enabled = False And pause = False Then
                Timer1.Enabled = True
            End If
            AxTChart1.Series(4).Active = True
            JC_ITEM(cbo_5, 4)
        End If
    End Sub

    ''' <summary>
    ''' Unlike cbo_1 to cbo_5, the handlers for cbo_6 to cbo_10 skip JC_ITEM, so they accept an item
    ''' another combo already shows; such a duplicate is caught only when one of cbo_1 to cbo_5 is
    ''' changed.
    ''' </summary>
    Private Sub cbo_6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_6.SelectedIndexChanged
        If cbo_6.SelectedIndex = 0 Then
            AxTChart1.Series(5).Active = False
        Else
            If Timer1.Enabled = False And pause = False Then
                Timer1.Enabled = True
            End If
            AxTChart1.Series(5).Active = True
        End If
    End Sub

    Private Sub cbo_7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_7.SelectedIndexChanged
        If cbo_7.SelectedIndex = 0 Then
            AxTChart1.Series(6).Active = False
        Else
            If Timer1.Enabled = False And pause = False Then
                Timer1.Enabled = True
            End If
            AxTChart1.Series(6).Active = True
        End If
    End Sub

    Private Sub cbo_8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_8.SelectedIndexChanged
        If cbo_8.SelectedIndex = 0 Then
            AxTChart1.Series(7).Active = False
        Else
            If Timer1.Enabled = False And pause = False Then
                Timer1.Enabled = True
            End If
            AxTChart1.Series(7).Active = True
        End If
    End Sub

    Private Sub cbo_9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_9.SelectedIndexChanged
        If cbo_9.SelectedIndex = 0 Then
            AxTChart1.Series(8).Active = False
        Else
            If Timer1.Enabled = False And pause = False Then
                Timer1.Enabled = True
            End If
            AxTChart1.Series(8).Active = True
        End If
    End Sub

    Private Sub cbo_10_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_10.SelectedIndexChanged
        If cbo_10.SelectedIndex = 0 Then
            AxTChart1.Series(9).Active = False
        Else
            If Timer1.Enabled = False And pause = False Then
                Timer1.Enabled = True
            End If
            AxTChart1.Series(9).Active = True
        End If
    End Sub
    ''' <summary>
    ''' Rejects a non-zero item that another of the ten combos already holds and restores ComBox1 to
    ''' the index saved in its Tag; otherwise it saves the new index in Tag for the next restore.
    ''' Item 0 may repeat freely. Example: with cbo_1 on 28, changing cbo_2 to 28 shows the warning
    ''' and returns cbo_2 to its Tag; if Tag is still Nothing, CInt gives 0 and the series is
    ''' switched off.
    ''' </summary>
    Private Sub JC_ITEM(ByVal ComBox1 As ComboBox, ByVal index As UInt16)
        Dim ComBox(9) As ComboBox
        Dim i, j As Byte
        ComBox(0) = cbo_1
        ComBox(1) = cbo_2
        ComBox(2) = cbo_3
        ComBox(3) = cbo_4
        ComBox(4) = cbo_5
        ComBox(5) = cbo_6
        ComBox(6) = cbo_7
        ComBox(7) = cbo_8
        ComBox(8) = cbo_9
        ComBox(9) = cbo_10
        ' If ComBox1 is not one of the ten combos, the loop ends with i = 10, so no combo is
        ' skipped below.
        For i = 0 To ComBox.Length - 1
            If ComBox1 Is ComBox(i) Then
                Exit For
            End If
        Next
        For j = 0 To ComBox.Length - 1
            If i = j Then
                Continue For
            End If
            If ComBox1.SelectedIndex = ComBox(j).SelectedIndex Then
                If ComBox1.SelectedIndex > 0 Then
                    MsgBox(Info(info_Text.错误), MsgBoxStyle.Exclamation, Info(info_Text.警告))
                    ' Setting SelectedIndex raises SelectedIndexChanged again; the series stays on
                    ' only when the earlier item is a real one.
                    ComBox1.SelectedIndex = CInt(ComBox1.Tag)
                    AxTChart1.Series(index).Active = ComBox1.SelectedIndex > 0
                    Exit Sub
                End If
            End If
        Next
        ' Reached only when no conflict is found, including in the re-entered call that the
        ' restore above triggers.
        ComBox1.Tag = ComBox1.SelectedIndex
    End Sub
End Class
