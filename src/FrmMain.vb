Namespace Form_FrmMain
    ''' <summary>
    ''' The main window: it starts the work (Works), runs Module_Main one step a tick of TmrMain, and
    ''' is where the user sets the flags of ComCmd that the steps act on.
    ''' </summary>
    Partial Class FrmMain
        Public Const TAG_JZ As Integer = 1179648 '校准数据 9000-9033 的节点
        Private Busy As Boolean

        Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
            Works()
            LanguageHelper.SetLanguage(If(English(), "en", "zh-CN"), Me)
            RegColumn.HeaderText = If(English(), "Register", "寄存器")
            ValueColumn.HeaderText = If(English(), "Value", "数值")
            For i As Integer = 1 To 6
                RemoteMenuItem.DropDownItems.Add(If(English(), Key_Output_E(i), Key_Output_C(i)), Nothing, AddressOf RemoteKey_Click).Tag = i
            Next
            TreeLanguage()
        End Sub

        ''' <summary>
        ''' One step of Module_Main a tick; no tick starts a step while another waits on the line.
        ''' </summary>
        Private Sub TmrMain_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TmrMain.Tick
            If Busy Then Exit Sub
            Busy = True
            Try
                Module_Main()
                If Tag_treeview = TAG_JZ And Not fr.IsCurrentCellInEditMode Then
                    For i As Integer = 0 To fr.Rows.Count - 1
                        fr.Rows(i).Cells(1).Value = JZSJData(i)
                    Next
                End If
            Finally
                Busy = False
            End Try
        End Sub

        ''' <summary>
        ''' A root node for the whole configuration with a node for each block of it, and the
        ''' calibration block, named in the language of InitValue(1).
        ''' </summary>
        Public Sub TreeLanguage()
            TreeView1.Nodes.Clear()
            Dim Root As TreeNode = TreeView1.Nodes.Add(If(English(), "Module Configuration", "模块配置"))
            Root.Tag = 0
            For i As Integer = 0 To ConfigBlockAddr.Length - 1
                Root.Nodes.Add(If(English(), "Registers ", "寄存器 ") & ConfigBlockAddr(i) & "-" & _
                               (ConfigBlockAddr(i) + ConfigBlockPy(i + 1) - ConfigBlockPy(i) - 1)).Tag = i + 1
            Next
            TreeView1.Nodes.Add(If(English(), "Calibration ", "校准数据 ") & "9000-9033").Tag = TAG_JZ
        End Sub

        Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TreeView1.AfterSelect
            Tag_treeview = CInt(e.Node.Tag)
            ShowPage()
        End Sub

        ''' <summary>
        ''' The page of the selected node: its registers with the values of IndataConfig, or of
        ''' JZSJData for the calibration block.
        ''' </summary>
        Private Sub ShowPage()
            fr.Rows.Clear()
            If Tag_treeview = TAG_JZ Then
                For i As Integer = 0 To JZSJData.Length - 1
                    fr.Rows.Add(9000 + i, JZSJData(i))
                Next
                Exit Sub
            End If
            For b As Integer = 0 To ConfigBlockAddr.Length - 1
                If Tag_treeview = 0 Or Tag_treeview = b + 1 Then
                    For k As Integer = ConfigBlockPy(b) To ConfigBlockPy(b + 1) - 1
                        fr.Rows(fr.Rows.Add(ConfigBlockAddr(b) + k - ConfigBlockPy(b), IndataConfig(k))).Tag = k
                    Next
                End If
            Next
        End Sub

        Private Sub fr_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles fr.EnabledChanged
            If fr.Enabled Then ShowPage()
        End Sub

        ''' <summary>
        ''' An edit goes into IndataConfig for the next write; on the calibration page the block goes
        ''' back whole with the new value at step 9.
        ''' </summary>
        Private Sub fr_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles fr.CellEndEdit
            Dim Value As UShort = CUShort(fr.Rows(e.RowIndex).Cells(1).Value)
            If Tag_treeview = TAG_JZ Then
                JZDataBuf = CType(JZSJData.Clone(), UShort())
                JZDataBuf(e.RowIndex) = Value
                ComCmd.WriteJZData = 9000
                WorkNum = 8
            Else
                IndataConfig(CInt(fr.Rows(e.RowIndex).Tag)) = Value
            End If
        End Sub

        Private Sub Baud_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click, ToolStripMenuItem2.Click, _
                ToolStripMenuItem3.Click, ToolStripMenuItem4.Click, ToolStripMenuItem5.Click
            For Each Item As ToolStripMenuItem In {ToolStripMenuItem1, ToolStripMenuItem2, ToolStripMenuItem3, ToolStripMenuItem4, ToolStripMenuItem5}
                Item.Checked = Item Is sender
            Next
            InitValue(3) = CType(sender, ToolStripMenuItem).Text
            COM.BaudRate = CInt(InitValue(3))
        End Sub

        Private Sub Model_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HSM300MenuItem.Click, RPU560MenuItem.Click
            HSM300MenuItem.Checked = sender Is HSM300MenuItem
            RPU560MenuItem.Checked = sender Is RPU560MenuItem
        End Sub

        Private Sub ReadConfigMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReadConfigMenuItem.Click
            ComCmd.RConfig = True
            WorkNum = 4
        End Sub

        Private Sub WriteConfigMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WriteConfigMenuItem.Click
            If MsgBox(Info(info_Text.确认将配置写入模块_非专业人员请勿操作), vbQuestion + vbYesNo, Info(info_Text.提示)) = MsgBoxResult.Yes Then
                ComCmd.WConfig = True
                WorkNum = 5
            End If
        End Sub

        ''' <summary>
        ''' The engineer's password gives 工程师权限, a technician's 校准权限.
        ''' </summary>
        Private Sub LoginMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LoginMenuItem.Click
            Dim PassWord As String = InputBox(LoginMenuItem.Text, Text)
            If PassWord = "" Then Exit Sub
            If PassWord = InitValue(6) Then
                OperatePower = OperatePowerRight.工程师权限
            ElseIf PassWord = InitValue(4) Or PassWord = InitValue(5) Then
                OperatePower = OperatePowerRight.校准权限
            Else
                MsgBox(Info(info_Text.密码错误或无权操作), vbExclamation, Info(info_Text.提示))
            End If
        End Sub

        Private Sub RemoteKey_Click(ByVal sender As Object, ByVal e As EventArgs)
            ComCmd.RemoteControl = CByte(CType(sender, ToolStripItem).Tag)
        End Sub

        Private Sub AnalysisMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AnalysisMenuItem.Click
            If Cmd.frmSBQOpen Then
                Cmd.FrmSBQ1.Activate()
            Else
                Cmd.FrmSBQ1 = New Frm_Along1
                Cmd.FrmSBQ1.Show()
            End If
        End Sub

        Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
            CancelFlag = 0
        End Sub
    End Class
End Namespace
