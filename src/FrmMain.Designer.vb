Namespace Form_FrmMain
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class FrmMain
        Inherits System.Windows.Forms.Form

        'Form overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
            Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
            Me.CommMenuItem = New System.Windows.Forms.ToolStripMenuItem
            Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
            Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
            Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
            Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
            Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
            Me.ModelMenuItem = New System.Windows.Forms.ToolStripMenuItem
            Me.HSM300MenuItem = New System.Windows.Forms.ToolStripMenuItem
            Me.RPU560MenuItem = New System.Windows.Forms.ToolStripMenuItem
            Me.ConfigMenuItem = New System.Windows.Forms.ToolStripMenuItem
            Me.ReadConfigMenuItem = New System.Windows.Forms.ToolStripMenuItem
            Me.WriteConfigMenuItem = New System.Windows.Forms.ToolStripMenuItem
            Me.LoginMenuItem = New System.Windows.Forms.ToolStripMenuItem
            Me.RemoteMenuItem = New System.Windows.Forms.ToolStripMenuItem
            Me.AnalysisMenuItem = New System.Windows.Forms.ToolStripMenuItem
            Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
            Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
            Me.ToolStripTextBox4 = New System.Windows.Forms.ToolStripTextBox
            Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
            Me.TreeView1 = New System.Windows.Forms.TreeView
            Me.fr = New System.Windows.Forms.DataGridView
            Me.RegColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
            Me.ValueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
            Me.Button1 = New System.Windows.Forms.Button
            Me.TmrMain = New System.Windows.Forms.Timer(Me.components)
            Me.MenuStrip1.SuspendLayout()
            Me.StatusStrip1.SuspendLayout()
            CType(Me.fr, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'MenuStrip1
            '
            Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommMenuItem, Me.ModelMenuItem, Me.ConfigMenuItem, Me.RemoteMenuItem, Me.AnalysisMenuItem})
            Me.MenuStrip1.Name = "MenuStrip1"
            '
            'CommMenuItem
            '
            Me.CommMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
            Me.CommMenuItem.Name = "CommMenuItem"
            resources.ApplyResources(Me.CommMenuItem, "CommMenuItem")
            Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
            resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
            Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
            resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
            Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
            resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
            Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
            resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
            Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
            resources.ApplyResources(Me.ToolStripMenuItem5, "ToolStripMenuItem5")
            '
            'ModelMenuItem
            '
            Me.ModelMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HSM300MenuItem, Me.RPU560MenuItem})
            Me.ModelMenuItem.Name = "ModelMenuItem"
            resources.ApplyResources(Me.ModelMenuItem, "ModelMenuItem")
            Me.HSM300MenuItem.Name = "HSM300MenuItem"
            resources.ApplyResources(Me.HSM300MenuItem, "HSM300MenuItem")
            Me.RPU560MenuItem.Name = "RPU560MenuItem"
            resources.ApplyResources(Me.RPU560MenuItem, "RPU560MenuItem")
            '
            'ConfigMenuItem
            '
            Me.ConfigMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadConfigMenuItem, Me.WriteConfigMenuItem, Me.LoginMenuItem})
            Me.ConfigMenuItem.Name = "ConfigMenuItem"
            resources.ApplyResources(Me.ConfigMenuItem, "ConfigMenuItem")
            Me.ReadConfigMenuItem.Name = "ReadConfigMenuItem"
            resources.ApplyResources(Me.ReadConfigMenuItem, "ReadConfigMenuItem")
            Me.WriteConfigMenuItem.Name = "WriteConfigMenuItem"
            resources.ApplyResources(Me.WriteConfigMenuItem, "WriteConfigMenuItem")
            Me.LoginMenuItem.Name = "LoginMenuItem"
            resources.ApplyResources(Me.LoginMenuItem, "LoginMenuItem")
            '
            'RemoteMenuItem, AnalysisMenuItem
            '
            Me.RemoteMenuItem.Name = "RemoteMenuItem"
            resources.ApplyResources(Me.RemoteMenuItem, "RemoteMenuItem")
            Me.AnalysisMenuItem.Name = "AnalysisMenuItem"
            resources.ApplyResources(Me.AnalysisMenuItem, "AnalysisMenuItem")
            '
            'StatusStrip1
            '
            Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel4, Me.ToolStripTextBox4, Me.ToolStripProgressBar1})
            Me.StatusStrip1.AutoSize = False
            Me.StatusStrip1.Name = "StatusStrip1"
            Me.StatusStrip1.Size = New System.Drawing.Size(800, 26)
            Me.ToolStripLabel4.Name = "ToolStripLabel4"
            Me.ToolStripLabel4.Visible = False
            Me.ToolStripTextBox4.AutoSize = False
            Me.ToolStripTextBox4.Name = "ToolStripTextBox4"
            Me.ToolStripTextBox4.ReadOnly = True
            Me.ToolStripTextBox4.Size = New System.Drawing.Size(200, 23)
            Me.ToolStripTextBox4.Visible = False
            Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
            Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 16)
            Me.ToolStripProgressBar1.Visible = False
            '
            'TreeView1
            '
            Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Left
            Me.TreeView1.HideSelection = False
            Me.TreeView1.Name = "TreeView1"
            Me.TreeView1.Width = 240
            '
            'fr
            '
            Me.fr.AllowUserToAddRows = False
            Me.fr.AllowUserToDeleteRows = False
            Me.fr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RegColumn, Me.ValueColumn})
            Me.fr.Dock = System.Windows.Forms.DockStyle.Fill
            Me.fr.Name = "fr"
            Me.fr.RowHeadersVisible = False
            Me.RegColumn.Name = "RegColumn"
            Me.RegColumn.ReadOnly = True
            Me.RegColumn.Width = 120
            Me.ValueColumn.Name = "ValueColumn"
            Me.ValueColumn.ValueType = GetType(UShort)
            Me.ValueColumn.Width = 120
            '
            'Button1
            '
            Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Button1.Location = New System.Drawing.Point(700, 496)
            Me.Button1.Name = "Button1"
            Me.Button1.Size = New System.Drawing.Size(88, 28)
            Me.Button1.Visible = False
            '
            'TmrMain
            '
            Me.TmrMain.Interval = 100
            '
            'FrmMain
            '
            resources.ApplyResources(Me, "$this")
            Me.Controls.Add(Me.Button1)
            Me.Controls.Add(Me.fr)
            Me.Controls.Add(Me.TreeView1)
            Me.Controls.Add(Me.StatusStrip1)
            Me.Controls.Add(Me.MenuStrip1)
            Me.MainMenuStrip = Me.MenuStrip1
            Me.Name = "FrmMain"
            Me.MenuStrip1.ResumeLayout(False)
            Me.MenuStrip1.PerformLayout()
            Me.StatusStrip1.ResumeLayout(False)
            Me.StatusStrip1.PerformLayout()
            CType(Me.fr, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
        Friend WithEvents CommMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ModelMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents HSM300MenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents RPU560MenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ConfigMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ReadConfigMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents WriteConfigMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents LoginMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents RemoteMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents AnalysisMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
        Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
        Friend WithEvents ToolStripTextBox4 As System.Windows.Forms.ToolStripTextBox
        Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
        Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
        Friend WithEvents fr As System.Windows.Forms.DataGridView
        Friend WithEvents RegColumn As System.Windows.Forms.DataGridViewTextBoxColumn
        Friend WithEvents ValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
        Friend WithEvents Button1 As System.Windows.Forms.Button
        Friend WithEvents TmrMain As System.Windows.Forms.Timer
    End Class
End Namespace
