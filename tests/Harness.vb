<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The module's stand-in (stubs/ModuleSim) in its own process, on a pseudo-terminal linked at Path,
''' with the settings' port pointed at it. Served holds what it printed of the requests it served.
''' </summary>
Friend Class Device
    Implements IDisposable
    Public ReadOnly Path As String
    Private ReadOnly Proc As Process
    Private ReadOnly Lines As New List(Of String)
    Private Shared Count As Integer

    Public Sub New(Optional ByVal Baud As Integer = 9600, Optional ByVal Model As Integer = 0)
        Count += 1
        Path = IO.Path.Combine(IO.Path.GetTempPath(), "hmp300-test-" & Process.GetCurrentProcess().Id & "-" & Count)
        Dim Exe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ModuleSim.exe")
        Proc = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" {2} {3}", Exe, Path, Baud, Model)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        AddHandler Proc.OutputDataReceived, Sub(s, e)
                                                SyncLock Lines
                                                    If e.Data IsNot Nothing Then Lines.Add(e.Data)
                                                End SyncLock
                                            End Sub
        Proc.BeginOutputReadLine()
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        Do Until Served().Length > 0 Or Watch.ElapsedMilliseconds > 20000
            Threading.Thread.Sleep(20)
        Loop
        InitValue(2) = Path
    End Sub

    Public Function Served() As String()
        Threading.Thread.Sleep(100)
        SyncLock Lines
            Return Lines.ToArray()
        End SyncLock
    End Function

    ''' <summary>Forgets what was served so far.</summary>
    Public Sub Clear()
        Served()
        SyncLock Lines
            Lines.Clear()
        End SyncLock
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If COM.IsOpen Then COM.Close()
        Proc.Kill()
        Proc.WaitForExit()
        IO.File.Delete(Path)
    End Sub
End Class

''' <summary>
''' Each test starts the program as it starts itself: the main window's Load (Works, the language)
''' with a stand-in at 9600 baud; the tests then run the steps of Module_Main that TmrMain would.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable
    Friend Dev As Device
    Friend Frm As FrmMain
    Friend StartedPolling As Boolean

    Protected Sub New()
        WorkNum = 0
        ComCmd = New Cmd
        OperatePower = 0
        Tag_treeview = 0
        Frm = HMP300.My.MyProject.Forms.FrmMain
        Frm.Show()
        StartedPolling = Frm.TmrMain.Enabled
        Frm.TmrMain.Enabled = False
        Dev = New Device()
    End Sub

    ''' <summary>Steps 1 and 2: open the port, find the rate and read the configuration.</summary>
    Friend Sub Connect()
        Module_Main()
        Module_Main()
        Assert.Equal(2, WorkNum)
    End Sub

    ''' <summary>Types Text into the value cell of the page's row, as a user edits it.</summary>
    Friend Sub Edit(ByVal Row As Integer, ByVal Text As String)
        Frm.fr.CurrentCell = Frm.fr.Rows(Row).Cells(1)
        Frm.fr.BeginEdit(True)
        Frm.fr.EditingControl.Text = Text
        Frm.fr.EndEdit()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Dev.Dispose()
        HMP300.My.MyProject.Forms.FrmMain = Nothing
    End Sub

    ''' <summary>
    ''' Runs Act, answering each dialog that it shows: a message box with Answer, a dialog that asks
    ''' for a text (password, file name) with Input and its accept button, about Wait ms after Act
    ''' starts. Returns the messages.
    ''' </summary>
    Friend Shared Function Boxes(ByVal Act As System.Action, Optional ByVal Answer As DialogResult = DialogResult.OK, Optional ByVal Input As String = "", Optional ByVal Wait As Integer = 50) As List(Of String)
        Dim Texts As New List(Of String)
        Using T As New Timer With {.Interval = Wait}
            AddHandler T.Tick, Sub()
                                   For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Not F.Visible Or Not F.Modal Then Continue For
                                       If F.GetType().Name = "MessageBoxForm" Then
                                           Texts.Add(CStr(F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)))
                                           F.DialogResult = Answer
                                       ElseIf F.AcceptButton IsNot Nothing Then
                                           For Each C As Control In F.Controls
                                               If TypeOf C Is TextBox OrElse (TypeOf C Is ComboBox AndAlso CType(C, ComboBox).DropDownStyle = ComboBoxStyle.DropDown) Then C.Text = Input
                                           Next
                                           F.AcceptButton.PerformClick()
                                       End If
                                   Next
                               End Sub
            T.Start()
            Act()
        End Using
        Return Texts
    End Function
End Class

''' <summary>
''' A serial line whose answers a test writes itself: a pseudo-terminal linked at Path, made as the
''' stand-in makes its own.
''' </summary>
Friend Class FakeLine
    Implements IDisposable
    Public ReadOnly Path As String = IO.Path.Combine(IO.Path.GetTempPath(), "hmp300-fake-" & Process.GetCurrentProcess().Id)
    Private ReadOnly Master As Integer = ModuleSim.ModuleSim.OpenLine(Path)

    ''' <summary>A read of register 1000 that this line answers with Reply (Nothing: no answer).</summary>
    Public Function Exchange(ByVal Reply() As Byte) As Boolean
        Dim Line As New Threading.Thread(Sub()
                                             Dim Req(7) As Byte, Got As Integer = 0
                                             Do While Got < 8
                                                 Dim b(7 - Got) As Byte, n As Integer = CInt(ModuleSim.ModuleSim.read(Master, b, New IntPtr(b.Length)))
                                                 Array.Copy(b, 0, Req, Got, n)
                                                 Got += n
                                             Loop
                                             If Reply IsNot Nothing Then ModuleSim.ModuleSim.write(Master, Reply, New IntPtr(Reply.Length))
                                         End Sub)
        Line.Start()
        Exchange = ReadWriteData(0, 3, 1000, 1, 0)
        Line.Join()
    End Function

    ''' <summary>The bytes given, followed by their Modbus CRC.</summary>
    Public Shared Function Frame(ByVal ParamArray Bytes() As Byte) As Byte()
        CRC16(Bytes, Bytes.Length)
        Return Bytes.Concat({CRCL, CRCH}).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        COM.Close()
        IO.File.Delete(Path)
    End Sub
End Class
