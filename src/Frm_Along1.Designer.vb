<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Along1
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Along1))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cbo_10 = New System.Windows.Forms.ComboBox
        Me.cbo_9 = New System.Windows.Forms.ComboBox
        Me.cbo_8 = New System.Windows.Forms.ComboBox
        Me.cbo_7 = New System.Windows.Forms.ComboBox
        Me.cbo_6 = New System.Windows.Forms.ComboBox
        Me.cbo_5 = New System.Windows.Forms.ComboBox
        Me.cbo_4 = New System.Windows.Forms.ComboBox
        Me.cbo_3 = New System.Windows.Forms.ComboBox
        Me.cbo_2 = New System.Windows.Forms.ComboBox
        Me.cbo_1 = New System.Windows.Forms.ComboBox
        Me.AxTChart1 = New AxTeeChart.AxTChart
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.AxTChart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.cbo_10)
        Me.Panel1.Controls.Add(Me.cbo_9)
        Me.Panel1.Controls.Add(Me.cbo_8)
        Me.Panel1.Controls.Add(Me.cbo_7)
        Me.Panel1.Controls.Add(Me.cbo_6)
        Me.Panel1.Controls.Add(Me.cbo_5)
        Me.Panel1.Controls.Add(Me.cbo_4)
        Me.Panel1.Controls.Add(Me.cbo_3)
        Me.Panel1.Controls.Add(Me.cbo_2)
        Me.Panel1.Controls.Add(Me.cbo_1)
        Me.Panel1.Controls.Add(Me.AxTChart1)
        Me.Panel1.Controls.Add(Me.CheckBox6)
        Me.Panel1.Controls.Add(Me.CheckBox5)
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Name = "Panel1"
        '
        'cbo_10
        '
        resources.ApplyResources(Me.cbo_10, "cbo_10")
        Me.cbo_10.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_10.Name = "cbo_10"
        '
        'cbo_9
        '
        resources.ApplyResources(Me.cbo_9, "cbo_9")
        Me.cbo_9.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_9.Name = "cbo_9"
        '
        'cbo_8
        '
        resources.ApplyResources(Me.cbo_8, "cbo_8")
        Me.cbo_8.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_8.Name = "cbo_8"
        '
        'cbo_7
        '
        resources.ApplyResources(Me.cbo_7, "cbo_7")
        Me.cbo_7.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_7.Name = "cbo_7"
        '
        'cbo_6
        '
        resources.ApplyResources(Me.cbo_6, "cbo_6")
        Me.cbo_6.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_6.Name = "cbo_6"
        '
        'cbo_5
        '
        resources.ApplyResources(Me.cbo_5, "cbo_5")
        Me.cbo_5.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_5.Name = "cbo_5"
        '
        'cbo_4
        '
        resources.ApplyResources(Me.cbo_4, "cbo_4")
        Me.cbo_4.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_4.Name = "cbo_4"
        '
        'cbo_3
        '
        resources.ApplyResources(Me.cbo_3, "cbo_3")
        Me.cbo_3.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_3.Name = "cbo_3"
        '
        'cbo_2
        '
        resources.ApplyResources(Me.cbo_2, "cbo_2")
        Me.cbo_2.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_2.Name = "cbo_2"
        '
        'cbo_1
        '
        resources.ApplyResources(Me.cbo_1, "cbo_1")
        Me.cbo_1.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_1.Name = "cbo_1"
        '
        'AxTChart1
        '
        resources.ApplyResources(Me.AxTChart1, "AxTChart1")
        Me.AxTChart1.Name = "AxTChart1"
        Me.AxTChart1.OcxState = CType(resources.GetObject("AxTChart1.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'CheckBox6
        '
        resources.ApplyResources(Me.CheckBox6, "CheckBox6")
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        resources.ApplyResources(Me.CheckBox5, "CheckBox5")
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        resources.ApplyResources(Me.CheckBox4, "CheckBox4")
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 240
        '
        'Frm_Along1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Frm_Along1"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.AxTChart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Public WithEvents cbo_10 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_9 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_8 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_7 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_6 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_5 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_4 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_3 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_2 As System.Windows.Forms.ComboBox
    Public WithEvents cbo_1 As System.Windows.Forms.ComboBox
    Friend WithEvents AxTChart1 As AxTeeChart.AxTChart
End Class
