<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DisplaySettings
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents numFilter As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents cboRate As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents chkLock As System.Windows.Forms.CheckBox
    Public WithEvents chkOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents _optUnits_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optUnits_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optUnits_2 As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents btnOK As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DisplaySettings))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.numFilter = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cboRate = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkLock = New System.Windows.Forms.CheckBox()
        Me.chkOnTop = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me._optUnits_0 = New System.Windows.Forms.RadioButton()
        Me._optUnits_1 = New System.Windows.Forms.RadioButton()
        Me._optUnits_2 = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox4.SuspendLayout()
        CType(Me.numFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.numFilter)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 67)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(105, 45)
        Me.GroupBox4.TabIndex = 63
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Filtering"
        '
        'numFilter
        '
        Me.numFilter.Location = New System.Drawing.Point(12, 19)
        Me.numFilter.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numFilter.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numFilter.Name = "numFilter"
        Me.numFilter.Size = New System.Drawing.Size(44, 20)
        Me.numFilter.TabIndex = 55
        Me.ToolTips.SetToolTip(Me.numFilter, "Number of readings used in rate filter.")
        Me.numFilter.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboRate)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(105, 49)
        Me.GroupBox3.TabIndex = 62
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rate Resolution"
        '
        'cboRate
        '
        Me.cboRate.BackColor = System.Drawing.SystemColors.Window
        Me.cboRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRate.Items.AddRange(New Object() {"0.0", "0.00"})
        Me.cboRate.Location = New System.Drawing.Point(6, 19)
        Me.cboRate.Name = "cboRate"
        Me.cboRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRate.Size = New System.Drawing.Size(53, 22)
        Me.cboRate.TabIndex = 42
        Me.ToolTips.SetToolTip(Me.cboRate, "Rate display resolution.")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkLock)
        Me.GroupBox2.Controls.Add(Me.chkOnTop)
        Me.GroupBox2.Location = New System.Drawing.Point(234, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(142, 100)
        Me.GroupBox2.TabIndex = 61
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "View / Edit"
        '
        'chkLock
        '
        Me.chkLock.BackColor = System.Drawing.SystemColors.Control
        Me.chkLock.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLock.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLock.Location = New System.Drawing.Point(6, 41)
        Me.chkLock.Name = "chkLock"
        Me.chkLock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLock.Size = New System.Drawing.Size(114, 25)
        Me.chkLock.TabIndex = 45
        Me.chkLock.Text = "Lock Parameters"
        Me.ToolTips.SetToolTip(Me.chkLock, "Lock the material parameters on main screen.")
        Me.chkLock.UseVisualStyleBackColor = False
        '
        'chkOnTop
        '
        Me.chkOnTop.BackColor = System.Drawing.SystemColors.Control
        Me.chkOnTop.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOnTop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOnTop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOnTop.Location = New System.Drawing.Point(6, 19)
        Me.chkOnTop.Name = "chkOnTop"
        Me.chkOnTop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOnTop.Size = New System.Drawing.Size(118, 23)
        Me.chkOnTop.TabIndex = 44
        Me.chkOnTop.Text = "Application On Top"
        Me.ToolTips.SetToolTip(Me.chkOnTop, "Place STM-2 application above other applications.")
        Me.chkOnTop.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me._optUnits_0)
        Me.GroupBox1.Controls.Add(Me._optUnits_1)
        Me.GroupBox1.Controls.Add(Me._optUnits_2)
        Me.GroupBox1.Location = New System.Drawing.Point(123, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(111, 100)
        Me.GroupBox1.TabIndex = 60
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Format"
        '
        '_optUnits_0
        '
        Me._optUnits_0.BackColor = System.Drawing.SystemColors.Control
        Me._optUnits_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUnits_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUnits_0.Location = New System.Drawing.Point(6, 19)
        Me._optUnits_0.Name = "_optUnits_0"
        Me._optUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUnits_0.Size = New System.Drawing.Size(99, 23)
        Me._optUnits_0.TabIndex = 49
        Me._optUnits_0.TabStop = True
        Me._optUnits_0.Text = "Thickness (kÅ)"
        Me.ToolTips.SetToolTip(Me._optUnits_0, "Display thickness in kÅ.")
        Me._optUnits_0.UseVisualStyleBackColor = False
        '
        '_optUnits_1
        '
        Me._optUnits_1.BackColor = System.Drawing.SystemColors.Control
        Me._optUnits_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUnits_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optUnits_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUnits_1.Location = New System.Drawing.Point(6, 67)
        Me._optUnits_1.Name = "_optUnits_1"
        Me._optUnits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUnits_1.Size = New System.Drawing.Size(105, 27)
        Me._optUnits_1.TabIndex = 51
        Me._optUnits_1.TabStop = True
        Me._optUnits_1.Text = "Mass (µg/cm²)"
        Me.ToolTips.SetToolTip(Me._optUnits_1, "Display mass in ug/cm².")
        Me._optUnits_1.UseVisualStyleBackColor = False
        '
        '_optUnits_2
        '
        Me._optUnits_2.BackColor = System.Drawing.SystemColors.Control
        Me._optUnits_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUnits_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optUnits_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUnits_2.Location = New System.Drawing.Point(6, 43)
        Me._optUnits_2.Name = "_optUnits_2"
        Me._optUnits_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUnits_2.Size = New System.Drawing.Size(93, 23)
        Me._optUnits_2.TabIndex = 50
        Me._optUnits_2.TabStop = True
        Me._optUnits_2.Text = "Thickness (Å)"
        Me.ToolTips.SetToolTip(Me._optUnits_2, "Display thickness in Å.")
        Me._optUnits_2.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(185, 132)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(49, 25)
        Me.btnCancel.TabIndex = 65
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOK.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Location = New System.Drawing.Point(106, 132)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(49, 25)
        Me.btnOK.TabIndex = 64
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'DisplaySettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 168)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DisplaySettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Display Settings"
        Me.TopMost = True
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.numFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
#End Region 
End Class
