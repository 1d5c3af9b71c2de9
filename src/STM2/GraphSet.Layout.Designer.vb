Partial Class GraphSet
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rateYGridEnable = New System.Windows.Forms.CheckBox()
        Me.rateXGridEnable = New System.Windows.Forms.CheckBox()
        Me.thickYGridEnable = New System.Windows.Forms.CheckBox()
        Me.thickXGridEnable = New System.Windows.Forms.CheckBox()
        Me.freqYGridEnable = New System.Windows.Forms.CheckBox()
        Me.freqXGridEnable = New System.Windows.Forms.CheckBox()
        Me.applyButton = New System.Windows.Forms.Button()
        Me.rateXTicksEnable = New System.Windows.Forms.CheckBox()
        Me.rateYTicksEnable = New System.Windows.Forms.CheckBox()
        Me.rateSolidZeroEnable = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.rateTitle = New System.Windows.Forms.TextBox()
        Me.thickTitle = New System.Windows.Forms.TextBox()
        Me.thickSolidZeroEnable = New System.Windows.Forms.CheckBox()
        Me.thickYTicksEnable = New System.Windows.Forms.CheckBox()
        Me.thickXTicksEnable = New System.Windows.Forms.CheckBox()
        Me.freqTitle = New System.Windows.Forms.TextBox()
        Me.freqSolidZeroEnable = New System.Windows.Forms.CheckBox()
        Me.freqYTicksEnable = New System.Windows.Forms.CheckBox()
        Me.freqXTicksEnable = New System.Windows.Forms.CheckBox()
        Me.xAxisScroll = New System.Windows.Forms.ListBox()
        Me.xAxisWidthMins = New System.Windows.Forms.NumericUpDown()
        Me.xAxisWidthSecs = New System.Windows.Forms.NumericUpDown()
        Me.graphTabs = New System.Windows.Forms.TabControl()
        Me.rateGrph = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rateXGrid = New System.Windows.Forms.NumericUpDown()
        Me.rateYGrid = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rateYAxisRes = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.rateXAxisRes = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rateYMin = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.rateYMax = New System.Windows.Forms.NumericUpDown()
        Me.thickGrph = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.thickYGrid = New System.Windows.Forms.NumericUpDown()
        Me.thickXGrid = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.thickYAxisRes = New System.Windows.Forms.NumericUpDown()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.thickXAxisRes = New System.Windows.Forms.NumericUpDown()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.thickYMin = New System.Windows.Forms.NumericUpDown()
        Me.thickYMax = New System.Windows.Forms.NumericUpDown()
        Me.freqGrph = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.freqXGrid = New System.Windows.Forms.NumericUpDown()
        Me.freqYGrid = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.freqYAxisRes = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.freqXAxisRes = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.freqYMax = New System.Windows.Forms.NumericUpDown()
        Me.freqYMin = New System.Windows.Forms.NumericUpDown()
        Me.CommonGrph = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.colorsCombo8 = New System.Windows.Forms.ComboBox()
        Me.lineColor8 = New System.Windows.Forms.Label()
        Me.colorsCombo7 = New System.Windows.Forms.ComboBox()
        Me.lineColor7 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.xAxisTextInterval = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.colorsCombo2 = New System.Windows.Forms.ComboBox()
        Me.lineColor2 = New System.Windows.Forms.Label()
        Me.colorsCombo6 = New System.Windows.Forms.ComboBox()
        Me.lineColor6 = New System.Windows.Forms.Label()
        Me.colorsCombo5 = New System.Windows.Forms.ComboBox()
        Me.lineColor5 = New System.Windows.Forms.Label()
        Me.colorsCombo3 = New System.Windows.Forms.ComboBox()
        Me.lineColor3 = New System.Windows.Forms.Label()
        Me.colorsCombo4 = New System.Windows.Forms.ComboBox()
        Me.lineColor4 = New System.Windows.Forms.Label()
        Me.colorsCombo1 = New System.Windows.Forms.ComboBox()
        Me.lineColor1 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me._lblframe_2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._lblframe_0 = New System.Windows.Forms.Label()
        Me._lblframe_1 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        CType(Me.xAxisWidthMins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xAxisWidthSecs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.graphTabs.SuspendLayout()
        Me.rateGrph.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.rateXGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rateYGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.rateYAxisRes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rateXAxisRes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.rateYMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rateYMax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.thickGrph.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.thickYGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.thickXGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.thickYAxisRes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.thickXAxisRes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.thickYMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.thickYMax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.freqGrph.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.freqXGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.freqYGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.freqYAxisRes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.freqXAxisRes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        CType(Me.freqYMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.freqYMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CommonGrph.SuspendLayout()
        CType(Me.xAxisTextInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rateYGridEnable
        '
        Me.rateYGridEnable.BackColor = System.Drawing.Color.Transparent
        Me.rateYGridEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.rateYGridEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rateYGridEnable.ForeColor = System.Drawing.Color.Black
        Me.rateYGridEnable.Location = New System.Drawing.Point(97, 58)
        Me.rateYGridEnable.Name = "rateYGridEnable"
        Me.rateYGridEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rateYGridEnable.Size = New System.Drawing.Size(66, 22)
        Me.rateYGridEnable.TabIndex = 30
        Me.rateYGridEnable.Text = "Visible"
        Me.ToolTip1.SetToolTip(Me.rateYGridEnable, "Show Y grid lines.")
        Me.rateYGridEnable.UseVisualStyleBackColor = False
        '
        'rateXGridEnable
        '
        Me.rateXGridEnable.BackColor = System.Drawing.Color.Transparent
        Me.rateXGridEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.rateXGridEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rateXGridEnable.ForeColor = System.Drawing.Color.Black
        Me.rateXGridEnable.Location = New System.Drawing.Point(14, 58)
        Me.rateXGridEnable.Name = "rateXGridEnable"
        Me.rateXGridEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rateXGridEnable.Size = New System.Drawing.Size(66, 22)
        Me.rateXGridEnable.TabIndex = 29
        Me.rateXGridEnable.Text = "Visible"
        Me.ToolTip1.SetToolTip(Me.rateXGridEnable, "Show X grid lines.")
        Me.rateXGridEnable.UseVisualStyleBackColor = False
        '
        'thickYGridEnable
        '
        Me.thickYGridEnable.BackColor = System.Drawing.Color.Transparent
        Me.thickYGridEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.thickYGridEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thickYGridEnable.ForeColor = System.Drawing.Color.Black
        Me.thickYGridEnable.Location = New System.Drawing.Point(97, 58)
        Me.thickYGridEnable.Name = "thickYGridEnable"
        Me.thickYGridEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.thickYGridEnable.Size = New System.Drawing.Size(66, 22)
        Me.thickYGridEnable.TabIndex = 44
        Me.thickYGridEnable.Text = "Visible"
        Me.ToolTip1.SetToolTip(Me.thickYGridEnable, "Show Y grid lines.")
        Me.thickYGridEnable.UseVisualStyleBackColor = False
        '
        'thickXGridEnable
        '
        Me.thickXGridEnable.BackColor = System.Drawing.Color.Transparent
        Me.thickXGridEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.thickXGridEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thickXGridEnable.ForeColor = System.Drawing.Color.Black
        Me.thickXGridEnable.Location = New System.Drawing.Point(14, 58)
        Me.thickXGridEnable.Name = "thickXGridEnable"
        Me.thickXGridEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.thickXGridEnable.Size = New System.Drawing.Size(66, 22)
        Me.thickXGridEnable.TabIndex = 43
        Me.thickXGridEnable.Text = "Visible"
        Me.ToolTip1.SetToolTip(Me.thickXGridEnable, "Show X grid lines.")
        Me.thickXGridEnable.UseVisualStyleBackColor = False
        '
        'freqYGridEnable
        '
        Me.freqYGridEnable.BackColor = System.Drawing.Color.Transparent
        Me.freqYGridEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.freqYGridEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.freqYGridEnable.ForeColor = System.Drawing.Color.Black
        Me.freqYGridEnable.Location = New System.Drawing.Point(97, 58)
        Me.freqYGridEnable.Name = "freqYGridEnable"
        Me.freqYGridEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.freqYGridEnable.Size = New System.Drawing.Size(66, 22)
        Me.freqYGridEnable.TabIndex = 44
        Me.freqYGridEnable.Text = "Visible"
        Me.ToolTip1.SetToolTip(Me.freqYGridEnable, "Show Y grid lines.")
        Me.freqYGridEnable.UseVisualStyleBackColor = False
        '
        'freqXGridEnable
        '
        Me.freqXGridEnable.BackColor = System.Drawing.Color.Transparent
        Me.freqXGridEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.freqXGridEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.freqXGridEnable.ForeColor = System.Drawing.Color.Black
        Me.freqXGridEnable.Location = New System.Drawing.Point(14, 58)
        Me.freqXGridEnable.Name = "freqXGridEnable"
        Me.freqXGridEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.freqXGridEnable.Size = New System.Drawing.Size(66, 22)
        Me.freqXGridEnable.TabIndex = 43
        Me.freqXGridEnable.Text = "Visible"
        Me.ToolTip1.SetToolTip(Me.freqXGridEnable, "Show X grid lines.")
        Me.freqXGridEnable.UseVisualStyleBackColor = False
        '
        'applyButton
        '
        Me.applyButton.BackColor = System.Drawing.SystemColors.Control
        Me.applyButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.applyButton.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.applyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.applyButton.Location = New System.Drawing.Point(400, 80)
        Me.applyButton.Name = "applyButton"
        Me.applyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.applyButton.Size = New System.Drawing.Size(49, 25)
        Me.applyButton.TabIndex = 14
        Me.applyButton.Text = "Apply"
        Me.ToolTip1.SetToolTip(Me.applyButton, "Pass changes to current graphs")
        Me.applyButton.UseVisualStyleBackColor = False
        '
        'rateXTicksEnable
        '
        Me.rateXTicksEnable.BackColor = System.Drawing.Color.Transparent
        Me.rateXTicksEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.rateXTicksEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rateXTicksEnable.ForeColor = System.Drawing.Color.Black
        Me.rateXTicksEnable.Location = New System.Drawing.Point(12, 55)
        Me.rateXTicksEnable.Name = "rateXTicksEnable"
        Me.rateXTicksEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rateXTicksEnable.Size = New System.Drawing.Size(66, 25)
        Me.rateXTicksEnable.TabIndex = 38
        Me.rateXTicksEnable.Text = "Visible"
        Me.ToolTip1.SetToolTip(Me.rateXTicksEnable, "Show X grid lines.")
        Me.rateXTicksEnable.UseVisualStyleBackColor = False
        '
        'rateYTicksEnable
        '
        Me.rateYTicksEnable.BackColor = System.Drawing.Color.Transparent
        Me.rateYTicksEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.rateYTicksEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rateYTicksEnable.ForeColor = System.Drawing.Color.Black
        Me.rateYTicksEnable.Location = New System.Drawing.Point(99, 55)
        Me.rateYTicksEnable.Name = "rateYTicksEnable"
        Me.rateYTicksEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rateYTicksEnable.Size = New System.Drawing.Size(66, 25)
        Me.rateYTicksEnable.TabIndex = 38
        Me.rateYTicksEnable.Text = "Visible"
        Me.ToolTip1.SetToolTip(Me.rateYTicksEnable, "Show Y grid lines.")
        Me.rateYTicksEnable.UseVisualStyleBackColor = False
        '
        'rateSolidZeroEnable
        '
        Me.rateSolidZeroEnable.BackColor = System.Drawing.Color.Transparent
        Me.rateSolidZeroEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.rateSolidZeroEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rateSolidZeroEnable.ForeColor = System.Drawing.Color.Black
        Me.rateSolidZeroEnable.Location = New System.Drawing.Point(14, 91)
        Me.rateSolidZeroEnable.Name = "rateSolidZeroEnable"
        Me.rateSolidZeroEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rateSolidZeroEnable.Size = New System.Drawing.Size(100, 25)
        Me.rateSolidZeroEnable.TabIndex = 39
        Me.rateSolidZeroEnable.Text = "Solid Line Y=0"
        Me.ToolTip1.SetToolTip(Me.rateSolidZeroEnable, "Show solid line at Y=0")
        Me.rateSolidZeroEnable.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(400, 246)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(49, 25)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Default"
        Me.ToolTip1.SetToolTip(Me.Button1, "Pass changes to current graphs")
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'rateTitle
        '
        Me.rateTitle.Location = New System.Drawing.Point(6, 21)
        Me.rateTitle.Name = "rateTitle"
        Me.rateTitle.Size = New System.Drawing.Size(172, 19)
        Me.rateTitle.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.rateTitle, "Graph title when opened")
        '
        'thickTitle
        '
        Me.thickTitle.Location = New System.Drawing.Point(6, 21)
        Me.thickTitle.Name = "thickTitle"
        Me.thickTitle.Size = New System.Drawing.Size(172, 19)
        Me.thickTitle.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.thickTitle, "Graph title when opened")
        '
        'thickSolidZeroEnable
        '
        Me.thickSolidZeroEnable.BackColor = System.Drawing.Color.Transparent
        Me.thickSolidZeroEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.thickSolidZeroEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thickSolidZeroEnable.ForeColor = System.Drawing.Color.Black
        Me.thickSolidZeroEnable.Location = New System.Drawing.Point(14, 91)
        Me.thickSolidZeroEnable.Name = "thickSolidZeroEnable"
        Me.thickSolidZeroEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.thickSolidZeroEnable.Size = New System.Drawing.Size(100, 25)
        Me.thickSolidZeroEnable.TabIndex = 39
        Me.thickSolidZeroEnable.Text = "Solid Line Y=0"
        Me.ToolTip1.SetToolTip(Me.thickSolidZeroEnable, "Show solid line at Y=0")
        Me.thickSolidZeroEnable.UseVisualStyleBackColor = False
        '
        'thickYTicksEnable
        '
        Me.thickYTicksEnable.BackColor = System.Drawing.Color.Transparent
        Me.thickYTicksEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.thickYTicksEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thickYTicksEnable.ForeColor = System.Drawing.Color.Black
        Me.thickYTicksEnable.Location = New System.Drawing.Point(99, 55)
        Me.thickYTicksEnable.Name = "thickYTicksEnable"
        Me.thickYTicksEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.thickYTicksEnable.Size = New System.Drawing.Size(66, 25)
        Me.thickYTicksEnable.TabIndex = 38
        Me.thickYTicksEnable.Text = "Visible"
        Me.ToolTip1.SetToolTip(Me.thickYTicksEnable, "Show Y grid lines.")
        Me.thickYTicksEnable.UseVisualStyleBackColor = False
        '
        'thickXTicksEnable
        '
        Me.thickXTicksEnable.BackColor = System.Drawing.Color.Transparent
        Me.thickXTicksEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.thickXTicksEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thickXTicksEnable.ForeColor = System.Drawing.Color.Black
        Me.thickXTicksEnable.Location = New System.Drawing.Point(12, 55)
        Me.thickXTicksEnable.Name = "thickXTicksEnable"
        Me.thickXTicksEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.thickXTicksEnable.Size = New System.Drawing.Size(66, 25)
        Me.thickXTicksEnable.TabIndex = 38
        Me.thickXTicksEnable.Text = "Visible"
        Me.ToolTip1.SetToolTip(Me.thickXTicksEnable, "Show X grid lines.")
        Me.thickXTicksEnable.UseVisualStyleBackColor = False
        '
        'freqTitle
        '
        Me.freqTitle.Location = New System.Drawing.Point(6, 21)
        Me.freqTitle.Name = "freqTitle"
        Me.freqTitle.Size = New System.Drawing.Size(172, 19)
        Me.freqTitle.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.freqTitle, "Graph title when opened")
        '
        'freqSolidZeroEnable
        '
        Me.freqSolidZeroEnable.BackColor = System.Drawing.Color.Transparent
        Me.freqSolidZeroEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.freqSolidZeroEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.freqSolidZeroEnable.ForeColor = System.Drawing.Color.Black
        Me.freqSolidZeroEnable.Location = New System.Drawing.Point(14, 91)
        Me.freqSolidZeroEnable.Name = "freqSolidZeroEnable"
        Me.freqSolidZeroEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.freqSolidZeroEnable.Size = New System.Drawing.Size(100, 25)
        Me.freqSolidZeroEnable.TabIndex = 39
        Me.freqSolidZeroEnable.Text = "Solid Line Y=0"
        Me.ToolTip1.SetToolTip(Me.freqSolidZeroEnable, "Show solid line at Y=0")
        Me.freqSolidZeroEnable.UseVisualStyleBackColor = False
        Me.freqSolidZeroEnable.Visible = False
        '
        'freqYTicksEnable
        '
        Me.freqYTicksEnable.BackColor = System.Drawing.Color.Transparent
        Me.freqYTicksEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.freqYTicksEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.freqYTicksEnable.ForeColor = System.Drawing.Color.Black
        Me.freqYTicksEnable.Location = New System.Drawing.Point(99, 55)
        Me.freqYTicksEnable.Name = "freqYTicksEnable"
        Me.freqYTicksEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.freqYTicksEnable.Size = New System.Drawing.Size(66, 25)
        Me.freqYTicksEnable.TabIndex = 38
        Me.freqYTicksEnable.Text = "Visible"
        Me.ToolTip1.SetToolTip(Me.freqYTicksEnable, "Show Y grid lines.")
        Me.freqYTicksEnable.UseVisualStyleBackColor = False
        '
        'freqXTicksEnable
        '
        Me.freqXTicksEnable.BackColor = System.Drawing.Color.Transparent
        Me.freqXTicksEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.freqXTicksEnable.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.freqXTicksEnable.ForeColor = System.Drawing.Color.Black
        Me.freqXTicksEnable.Location = New System.Drawing.Point(12, 55)
        Me.freqXTicksEnable.Name = "freqXTicksEnable"
        Me.freqXTicksEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.freqXTicksEnable.Size = New System.Drawing.Size(66, 25)
        Me.freqXTicksEnable.TabIndex = 38
        Me.freqXTicksEnable.Text = "Visible"
        Me.ToolTip1.SetToolTip(Me.freqXTicksEnable, "Show X grid lines.")
        Me.freqXTicksEnable.UseVisualStyleBackColor = False
        '
        'xAxisScroll
        '
        Me.xAxisScroll.FormattingEnabled = True
        Me.xAxisScroll.ItemHeight = 12
        Me.xAxisScroll.Items.AddRange(New Object() {"Step 5%", "Step 25%", "Step 50%", "Step 75%", "Step 100%"})
        Me.xAxisScroll.Location = New System.Drawing.Point(13, 136)
        Me.xAxisScroll.Name = "xAxisScroll"
        Me.xAxisScroll.Size = New System.Drawing.Size(74, 64)
        Me.xAxisScroll.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.xAxisScroll, "Behavior when data reaches right most edge of chart")
        '
        'xAxisWidthMins
        '
        Me.xAxisWidthMins.Location = New System.Drawing.Point(10, 25)
        Me.xAxisWidthMins.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.xAxisWidthMins.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.xAxisWidthMins.Name = "xAxisWidthMins"
        Me.xAxisWidthMins.Size = New System.Drawing.Size(41, 19)
        Me.xAxisWidthMins.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.xAxisWidthMins, "Maximum range of X axis, in Min and Sec.")
        Me.xAxisWidthMins.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'xAxisWidthSecs
        '
        Me.xAxisWidthSecs.Location = New System.Drawing.Point(70, 25)
        Me.xAxisWidthSecs.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.xAxisWidthSecs.Name = "xAxisWidthSecs"
        Me.xAxisWidthSecs.Size = New System.Drawing.Size(38, 19)
        Me.xAxisWidthSecs.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.xAxisWidthSecs, "Maximum range of X axis, in Min and Sec.")
        '
        'graphTabs
        '
        Me.graphTabs.Controls.Add(Me.rateGrph)
        Me.graphTabs.Controls.Add(Me.thickGrph)
        Me.graphTabs.Controls.Add(Me.freqGrph)
        Me.graphTabs.Controls.Add(Me.CommonGrph)
        Me.graphTabs.Location = New System.Drawing.Point(12, 12)
        Me.graphTabs.Name = "graphTabs"
        Me.graphTabs.SelectedIndex = 0
        Me.graphTabs.Size = New System.Drawing.Size(382, 259)
        Me.graphTabs.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.graphTabs, "Maximum range of Y axis")
        '
        'rateGrph
        '
        Me.rateGrph.BackColor = System.Drawing.SystemColors.Control
        Me.rateGrph.Controls.Add(Me.GroupBox4)
        Me.rateGrph.Controls.Add(Me.GroupBox3)
        Me.rateGrph.Controls.Add(Me.GroupBox2)
        Me.rateGrph.Controls.Add(Me.GroupBox1)
        Me.rateGrph.Location = New System.Drawing.Point(4, 21)
        Me.rateGrph.Name = "rateGrph"
        Me.rateGrph.Padding = New System.Windows.Forms.Padding(3)
        Me.rateGrph.Size = New System.Drawing.Size(374, 234)
        Me.rateGrph.TabIndex = 0
        Me.rateGrph.Text = "Rate"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rateTitle)
        Me.GroupBox4.Location = New System.Drawing.Point(186, 138)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(184, 49)
        Me.GroupBox4.TabIndex = 46
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Graph Title"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.rateSolidZeroEnable)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.rateXGrid)
        Me.GroupBox3.Controls.Add(Me.rateYGrid)
        Me.GroupBox3.Controls.Add(Me.rateXGridEnable)
        Me.GroupBox3.Controls.Add(Me.rateYGridEnable)
        Me.GroupBox3.Location = New System.Drawing.Point(186, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(184, 119)
        Me.GroupBox3.TabIndex = 45
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Graph Grid"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(6, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(60, 17)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "X Spacing"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label13.UseMnemonic = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(86, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(60, 17)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "Y Spacing"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label9.UseMnemonic = False
        '
        'rateXGrid
        '
        Me.rateXGrid.Location = New System.Drawing.Point(14, 35)
        Me.rateXGrid.Name = "rateXGrid"
        Me.rateXGrid.Size = New System.Drawing.Size(52, 19)
        Me.rateXGrid.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.rateXGrid, "X axis spacing of grid")
        '
        'rateYGrid
        '
        Me.rateYGrid.DecimalPlaces = 2
        Me.rateYGrid.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.rateYGrid.Location = New System.Drawing.Point(97, 35)
        Me.rateYGrid.Name = "rateYGrid"
        Me.rateYGrid.Size = New System.Drawing.Size(49, 19)
        Me.rateYGrid.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.rateYGrid, "Y axis spacing of grid")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rateYTicksEnable)
        Me.GroupBox2.Controls.Add(Me.rateYAxisRes)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.rateXTicksEnable)
        Me.GroupBox2.Controls.Add(Me.rateXAxisRes)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 102)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(174, 85)
        Me.GroupBox2.TabIndex = 44
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Axis Ticks"
        '
        'rateYAxisRes
        '
        Me.rateYAxisRes.DecimalPlaces = 2
        Me.rateYAxisRes.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.rateYAxisRes.Location = New System.Drawing.Point(99, 30)
        Me.rateYAxisRes.Name = "rateYAxisRes"
        Me.rateYAxisRes.Size = New System.Drawing.Size(52, 19)
        Me.rateYAxisRes.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.rateYAxisRes, "Interval of Y axis tick marks")
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(99, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(52, 14)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Y Step"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.UseMnemonic = False
        '
        'rateXAxisRes
        '
        Me.rateXAxisRes.DecimalPlaces = 1
        Me.rateXAxisRes.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.rateXAxisRes.Location = New System.Drawing.Point(12, 30)
        Me.rateXAxisRes.Name = "rateXAxisRes"
        Me.rateXAxisRes.Size = New System.Drawing.Size(52, 19)
        Me.rateXAxisRes.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.rateXAxisRes, "Interval of X axis tick marks")
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(12, 15)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(52, 14)
        Me.Label31.TabIndex = 36
        Me.Label31.Text = "X Step"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label31.UseMnemonic = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rateYMin)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.rateYMax)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(174, 87)
        Me.GroupBox1.TabIndex = 43
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Y Axis Range"
        '
        'rateYMin
        '
        Me.rateYMin.DecimalPlaces = 2
        Me.rateYMin.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.rateYMin.Location = New System.Drawing.Point(12, 30)
        Me.rateYMin.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.rateYMin.Name = "rateYMin"
        Me.rateYMin.Size = New System.Drawing.Size(52, 19)
        Me.rateYMin.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.rateYMin, "Minimum range of Y axis")
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(12, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(52, 14)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "Min."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.UseMnemonic = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(79, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(49, 14)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "Max."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.UseMnemonic = False
        '
        'rateYMax
        '
        Me.rateYMax.DecimalPlaces = 2
        Me.rateYMax.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.rateYMax.Location = New System.Drawing.Point(79, 30)
        Me.rateYMax.Name = "rateYMax"
        Me.rateYMax.Size = New System.Drawing.Size(49, 19)
        Me.rateYMax.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.rateYMax, "Maximum range of Y axis")
        '
        'thickGrph
        '
        Me.thickGrph.BackColor = System.Drawing.SystemColors.Control
        Me.thickGrph.Controls.Add(Me.GroupBox5)
        Me.thickGrph.Controls.Add(Me.GroupBox6)
        Me.thickGrph.Controls.Add(Me.GroupBox7)
        Me.thickGrph.Controls.Add(Me.GroupBox8)
        Me.thickGrph.Location = New System.Drawing.Point(4, 21)
        Me.thickGrph.Name = "thickGrph"
        Me.thickGrph.Padding = New System.Windows.Forms.Padding(3)
        Me.thickGrph.Size = New System.Drawing.Size(374, 234)
        Me.thickGrph.TabIndex = 1
        Me.thickGrph.Text = "Thickness"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.thickTitle)
        Me.GroupBox5.Location = New System.Drawing.Point(186, 138)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(184, 49)
        Me.GroupBox5.TabIndex = 60
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Graph Title"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.thickSolidZeroEnable)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.thickYGrid)
        Me.GroupBox6.Controls.Add(Me.thickXGrid)
        Me.GroupBox6.Controls.Add(Me.thickXGridEnable)
        Me.GroupBox6.Controls.Add(Me.thickYGridEnable)
        Me.GroupBox6.Location = New System.Drawing.Point(186, 12)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(184, 119)
        Me.GroupBox6.TabIndex = 59
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Graph Grid"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(6, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(60, 17)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "X Spacing"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label10.UseMnemonic = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(86, 15)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(60, 17)
        Me.Label26.TabIndex = 39
        Me.Label26.Text = "Y Spacing"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label26.UseMnemonic = False
        '
        'thickYGrid
        '
        Me.thickYGrid.DecimalPlaces = 2
        Me.thickYGrid.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.thickYGrid.Location = New System.Drawing.Point(97, 35)
        Me.thickYGrid.Name = "thickYGrid"
        Me.thickYGrid.Size = New System.Drawing.Size(49, 19)
        Me.thickYGrid.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.thickYGrid, "Y axis spacing of grid")
        '
        'thickXGrid
        '
        Me.thickXGrid.Location = New System.Drawing.Point(14, 35)
        Me.thickXGrid.Name = "thickXGrid"
        Me.thickXGrid.Size = New System.Drawing.Size(52, 19)
        Me.thickXGrid.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.thickXGrid, "X axis spacing of grid")
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.thickYTicksEnable)
        Me.GroupBox7.Controls.Add(Me.thickYAxisRes)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.thickXTicksEnable)
        Me.GroupBox7.Controls.Add(Me.thickXAxisRes)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 102)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(174, 85)
        Me.GroupBox7.TabIndex = 58
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Axis Ticks"
        '
        'thickYAxisRes
        '
        Me.thickYAxisRes.DecimalPlaces = 2
        Me.thickYAxisRes.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.thickYAxisRes.Location = New System.Drawing.Point(99, 30)
        Me.thickYAxisRes.Name = "thickYAxisRes"
        Me.thickYAxisRes.Size = New System.Drawing.Size(52, 19)
        Me.thickYAxisRes.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.thickYAxisRes, "Interval of Y axis tick marks")
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(99, 15)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(52, 14)
        Me.Label32.TabIndex = 36
        Me.Label32.Text = "Y Step"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label32.UseMnemonic = False
        '
        'thickXAxisRes
        '
        Me.thickXAxisRes.DecimalPlaces = 1
        Me.thickXAxisRes.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.thickXAxisRes.Location = New System.Drawing.Point(12, 30)
        Me.thickXAxisRes.Name = "thickXAxisRes"
        Me.thickXAxisRes.Size = New System.Drawing.Size(52, 19)
        Me.thickXAxisRes.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.thickXAxisRes, "Interval of X axis tick marks")
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(12, 15)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(52, 14)
        Me.Label33.TabIndex = 36
        Me.Label33.Text = "X Step"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label33.UseMnemonic = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label34)
        Me.GroupBox8.Controls.Add(Me.Label35)
        Me.GroupBox8.Controls.Add(Me.thickYMin)
        Me.GroupBox8.Controls.Add(Me.thickYMax)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 10)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(174, 87)
        Me.GroupBox8.TabIndex = 57
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Y Axis Range"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(12, 13)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(52, 14)
        Me.Label34.TabIndex = 36
        Me.Label34.Text = "Min."
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label34.UseMnemonic = False
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(79, 13)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(49, 14)
        Me.Label35.TabIndex = 37
        Me.Label35.Text = "Max."
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label35.UseMnemonic = False
        '
        'thickYMin
        '
        Me.thickYMin.DecimalPlaces = 2
        Me.thickYMin.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.thickYMin.Location = New System.Drawing.Point(12, 30)
        Me.thickYMin.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.thickYMin.Name = "thickYMin"
        Me.thickYMin.Size = New System.Drawing.Size(52, 19)
        Me.thickYMin.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.thickYMin, "Minimum range of Y axis")
        '
        'thickYMax
        '
        Me.thickYMax.DecimalPlaces = 2
        Me.thickYMax.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.thickYMax.Location = New System.Drawing.Point(79, 30)
        Me.thickYMax.Name = "thickYMax"
        Me.thickYMax.Size = New System.Drawing.Size(49, 19)
        Me.thickYMax.TabIndex = 49
        Me.ToolTip1.SetToolTip(Me.thickYMax, "Maximum range of Y axis")
        '
        'freqGrph
        '
        Me.freqGrph.BackColor = System.Drawing.SystemColors.Control
        Me.freqGrph.Controls.Add(Me.GroupBox9)
        Me.freqGrph.Controls.Add(Me.GroupBox10)
        Me.freqGrph.Controls.Add(Me.GroupBox11)
        Me.freqGrph.Controls.Add(Me.GroupBox12)
        Me.freqGrph.Location = New System.Drawing.Point(4, 21)
        Me.freqGrph.Name = "freqGrph"
        Me.freqGrph.Size = New System.Drawing.Size(374, 234)
        Me.freqGrph.TabIndex = 2
        Me.freqGrph.Text = "Frequency"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.freqTitle)
        Me.GroupBox9.Location = New System.Drawing.Point(186, 138)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(184, 49)
        Me.GroupBox9.TabIndex = 64
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Graph Title"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label2)
        Me.GroupBox10.Controls.Add(Me.freqSolidZeroEnable)
        Me.GroupBox10.Controls.Add(Me.Label3)
        Me.GroupBox10.Controls.Add(Me.freqXGrid)
        Me.GroupBox10.Controls.Add(Me.freqYGridEnable)
        Me.GroupBox10.Controls.Add(Me.freqXGridEnable)
        Me.GroupBox10.Controls.Add(Me.freqYGrid)
        Me.GroupBox10.Location = New System.Drawing.Point(186, 12)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(184, 119)
        Me.GroupBox10.TabIndex = 63
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Graph Grid"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "X Spacing"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label2.UseMnemonic = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(86, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(60, 17)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Y Spacing"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label3.UseMnemonic = False
        '
        'freqXGrid
        '
        Me.freqXGrid.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.freqXGrid.Location = New System.Drawing.Point(14, 35)
        Me.freqXGrid.Name = "freqXGrid"
        Me.freqXGrid.Size = New System.Drawing.Size(66, 19)
        Me.freqXGrid.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.freqXGrid, "X axis spacing of grid")
        '
        'freqYGrid
        '
        Me.freqYGrid.DecimalPlaces = 6
        Me.freqYGrid.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.freqYGrid.Location = New System.Drawing.Point(97, 35)
        Me.freqYGrid.Name = "freqYGrid"
        Me.freqYGrid.Size = New System.Drawing.Size(66, 19)
        Me.freqYGrid.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.freqYGrid, "Y axis spacing of grid")
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.freqYTicksEnable)
        Me.GroupBox11.Controls.Add(Me.freqYAxisRes)
        Me.GroupBox11.Controls.Add(Me.Label4)
        Me.GroupBox11.Controls.Add(Me.freqXTicksEnable)
        Me.GroupBox11.Controls.Add(Me.freqXAxisRes)
        Me.GroupBox11.Controls.Add(Me.Label5)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 102)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(174, 85)
        Me.GroupBox11.TabIndex = 62
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Axis Ticks"
        '
        'freqYAxisRes
        '
        Me.freqYAxisRes.DecimalPlaces = 6
        Me.freqYAxisRes.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.freqYAxisRes.Location = New System.Drawing.Point(99, 30)
        Me.freqYAxisRes.Name = "freqYAxisRes"
        Me.freqYAxisRes.Size = New System.Drawing.Size(66, 19)
        Me.freqYAxisRes.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.freqYAxisRes, "Interval of Y axis tick marks")
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(99, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(52, 14)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Y Step"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.UseMnemonic = False
        '
        'freqXAxisRes
        '
        Me.freqXAxisRes.DecimalPlaces = 1
        Me.freqXAxisRes.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.freqXAxisRes.Location = New System.Drawing.Point(12, 30)
        Me.freqXAxisRes.Name = "freqXAxisRes"
        Me.freqXAxisRes.Size = New System.Drawing.Size(52, 19)
        Me.freqXAxisRes.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.freqXAxisRes, "Interval of X axis tick marks")
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(12, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(52, 14)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "X Step"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.UseMnemonic = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label6)
        Me.GroupBox12.Controls.Add(Me.Label7)
        Me.GroupBox12.Controls.Add(Me.freqYMax)
        Me.GroupBox12.Controls.Add(Me.freqYMin)
        Me.GroupBox12.Location = New System.Drawing.Point(6, 10)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(174, 87)
        Me.GroupBox12.TabIndex = 61
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Y Axis Range"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(12, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(52, 14)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Min."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.UseMnemonic = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(96, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(49, 14)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Max."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.UseMnemonic = False
        '
        'freqYMax
        '
        Me.freqYMax.DecimalPlaces = 6
        Me.freqYMax.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.freqYMax.Location = New System.Drawing.Point(99, 30)
        Me.freqYMax.Maximum = New Decimal(New Integer() {61, 0, 0, 65536})
        Me.freqYMax.Minimum = New Decimal(New Integer() {40, 0, 0, 65536})
        Me.freqYMax.Name = "freqYMax"
        Me.freqYMax.Size = New System.Drawing.Size(69, 19)
        Me.freqYMax.TabIndex = 49
        Me.ToolTip1.SetToolTip(Me.freqYMax, "Maximum range of Y axis")
        Me.freqYMax.Value = New Decimal(New Integer() {40, 0, 0, 65536})
        '
        'freqYMin
        '
        Me.freqYMin.DecimalPlaces = 6
        Me.freqYMin.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.freqYMin.Location = New System.Drawing.Point(12, 30)
        Me.freqYMin.Maximum = New Decimal(New Integer() {61, 0, 0, 65536})
        Me.freqYMin.Minimum = New Decimal(New Integer() {40, 0, 0, 65536})
        Me.freqYMin.Name = "freqYMin"
        Me.freqYMin.Size = New System.Drawing.Size(66, 19)
        Me.freqYMin.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.freqYMin, "Minimum range of Y axis")
        Me.freqYMin.Value = New Decimal(New Integer() {40, 0, 0, 65536})
        '
        'CommonGrph
        '
        Me.CommonGrph.BackColor = System.Drawing.SystemColors.Control
        Me.CommonGrph.Controls.Add(Me.xAxisScroll)
        Me.CommonGrph.Controls.Add(Me.Label17)
        Me.CommonGrph.Controls.Add(Me.colorsCombo8)
        Me.CommonGrph.Controls.Add(Me.lineColor8)
        Me.CommonGrph.Controls.Add(Me.colorsCombo7)
        Me.CommonGrph.Controls.Add(Me.lineColor7)
        Me.CommonGrph.Controls.Add(Me.Label15)
        Me.CommonGrph.Controls.Add(Me.xAxisTextInterval)
        Me.CommonGrph.Controls.Add(Me.Label14)
        Me.CommonGrph.Controls.Add(Me.colorsCombo2)
        Me.CommonGrph.Controls.Add(Me.lineColor2)
        Me.CommonGrph.Controls.Add(Me.colorsCombo6)
        Me.CommonGrph.Controls.Add(Me.lineColor6)
        Me.CommonGrph.Controls.Add(Me.colorsCombo5)
        Me.CommonGrph.Controls.Add(Me.lineColor5)
        Me.CommonGrph.Controls.Add(Me.colorsCombo3)
        Me.CommonGrph.Controls.Add(Me.lineColor3)
        Me.CommonGrph.Controls.Add(Me.colorsCombo4)
        Me.CommonGrph.Controls.Add(Me.lineColor4)
        Me.CommonGrph.Controls.Add(Me.colorsCombo1)
        Me.CommonGrph.Controls.Add(Me.lineColor1)
        Me.CommonGrph.Controls.Add(Me.Label30)
        Me.CommonGrph.Controls.Add(Me.xAxisWidthMins)
        Me.CommonGrph.Controls.Add(Me.xAxisWidthSecs)
        Me.CommonGrph.Controls.Add(Me._lblframe_2)
        Me.CommonGrph.Controls.Add(Me.Label1)
        Me.CommonGrph.Controls.Add(Me._lblframe_0)
        Me.CommonGrph.Controls.Add(Me._lblframe_1)
        Me.CommonGrph.Location = New System.Drawing.Point(4, 21)
        Me.CommonGrph.Name = "CommonGrph"
        Me.CommonGrph.Size = New System.Drawing.Size(374, 234)
        Me.CommonGrph.TabIndex = 4
        Me.CommonGrph.Text = "X Axis & Colors"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(13, 112)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(95, 21)
        Me.Label17.TabIndex = 48
        Me.Label17.Text = "X Axis Scrolling"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.UseMnemonic = False
        '
        'colorsCombo8
        '
        Me.colorsCombo8.FormattingEnabled = True
        Me.colorsCombo8.Location = New System.Drawing.Point(217, 206)
        Me.colorsCombo8.Name = "colorsCombo8"
        Me.colorsCombo8.Size = New System.Drawing.Size(121, 20)
        Me.colorsCombo8.Sorted = True
        Me.colorsCombo8.TabIndex = 46
        '
        'lineColor8
        '
        Me.lineColor8.AutoSize = True
        Me.lineColor8.BackColor = System.Drawing.Color.DarkGray
        Me.lineColor8.ForeColor = System.Drawing.Color.Black
        Me.lineColor8.Location = New System.Drawing.Point(171, 209)
        Me.lineColor8.Name = "lineColor8"
        Me.lineColor8.Size = New System.Drawing.Size(40, 14)
        Me.lineColor8.TabIndex = 45
        Me.lineColor8.Text = "Line 8"
        '
        'colorsCombo7
        '
        Me.colorsCombo7.FormattingEnabled = True
        Me.colorsCombo7.Location = New System.Drawing.Point(217, 180)
        Me.colorsCombo7.Name = "colorsCombo7"
        Me.colorsCombo7.Size = New System.Drawing.Size(121, 20)
        Me.colorsCombo7.Sorted = True
        Me.colorsCombo7.TabIndex = 44
        '
        'lineColor7
        '
        Me.lineColor7.AutoSize = True
        Me.lineColor7.BackColor = System.Drawing.Color.DarkGray
        Me.lineColor7.ForeColor = System.Drawing.Color.Black
        Me.lineColor7.Location = New System.Drawing.Point(171, 183)
        Me.lineColor7.Name = "lineColor7"
        Me.lineColor7.Size = New System.Drawing.Size(40, 14)
        Me.lineColor7.TabIndex = 43
        Me.lineColor7.Text = "Line 7"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(71, 85)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(37, 13)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "secs."
        Me.Label15.UseMnemonic = False
        '
        'xAxisTextInterval
        '
        Me.xAxisTextInterval.Location = New System.Drawing.Point(13, 82)
        Me.xAxisTextInterval.Maximum = New Decimal(New Integer() {480, 0, 0, 0})
        Me.xAxisTextInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.xAxisTextInterval.Name = "xAxisTextInterval"
        Me.xAxisTextInterval.Size = New System.Drawing.Size(52, 19)
        Me.xAxisTextInterval.TabIndex = 39
        Me.xAxisTextInterval.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.xAxisTextInterval, "Interaval of major tic marks  and labels of X axis")
        Me.xAxisTextInterval.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(13, 58)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(95, 21)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "X Text Interval"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.UseMnemonic = False
        '
        'colorsCombo2
        '
        Me.colorsCombo2.FormattingEnabled = True
        Me.colorsCombo2.Location = New System.Drawing.Point(217, 52)
        Me.colorsCombo2.Name = "colorsCombo2"
        Me.colorsCombo2.Size = New System.Drawing.Size(121, 20)
        Me.colorsCombo2.Sorted = True
        Me.colorsCombo2.TabIndex = 32
        '
        'lineColor2
        '
        Me.lineColor2.AutoSize = True
        Me.lineColor2.BackColor = System.Drawing.Color.DarkGray
        Me.lineColor2.ForeColor = System.Drawing.Color.Black
        Me.lineColor2.Location = New System.Drawing.Point(171, 56)
        Me.lineColor2.Name = "lineColor2"
        Me.lineColor2.Size = New System.Drawing.Size(40, 14)
        Me.lineColor2.TabIndex = 31
        Me.lineColor2.Text = "Line 2"
        '
        'colorsCombo6
        '
        Me.colorsCombo6.FormattingEnabled = True
        Me.colorsCombo6.Location = New System.Drawing.Point(217, 154)
        Me.colorsCombo6.Name = "colorsCombo6"
        Me.colorsCombo6.Size = New System.Drawing.Size(121, 20)
        Me.colorsCombo6.Sorted = True
        Me.colorsCombo6.TabIndex = 30
        '
        'lineColor6
        '
        Me.lineColor6.AutoSize = True
        Me.lineColor6.BackColor = System.Drawing.Color.DarkGray
        Me.lineColor6.ForeColor = System.Drawing.Color.Black
        Me.lineColor6.Location = New System.Drawing.Point(171, 157)
        Me.lineColor6.Name = "lineColor6"
        Me.lineColor6.Size = New System.Drawing.Size(40, 14)
        Me.lineColor6.TabIndex = 29
        Me.lineColor6.Text = "Line 6"
        '
        'colorsCombo5
        '
        Me.colorsCombo5.FormattingEnabled = True
        Me.colorsCombo5.Location = New System.Drawing.Point(217, 128)
        Me.colorsCombo5.Name = "colorsCombo5"
        Me.colorsCombo5.Size = New System.Drawing.Size(121, 20)
        Me.colorsCombo5.Sorted = True
        Me.colorsCombo5.TabIndex = 28
        '
        'lineColor5
        '
        Me.lineColor5.AutoSize = True
        Me.lineColor5.BackColor = System.Drawing.Color.DarkGray
        Me.lineColor5.ForeColor = System.Drawing.Color.Black
        Me.lineColor5.Location = New System.Drawing.Point(171, 132)
        Me.lineColor5.Name = "lineColor5"
        Me.lineColor5.Size = New System.Drawing.Size(40, 14)
        Me.lineColor5.TabIndex = 27
        Me.lineColor5.Text = "Line 5"
        '
        'colorsCombo3
        '
        Me.colorsCombo3.FormattingEnabled = True
        Me.colorsCombo3.Location = New System.Drawing.Point(217, 78)
        Me.colorsCombo3.Name = "colorsCombo3"
        Me.colorsCombo3.Size = New System.Drawing.Size(121, 20)
        Me.colorsCombo3.Sorted = True
        Me.colorsCombo3.TabIndex = 26
        '
        'lineColor3
        '
        Me.lineColor3.AutoSize = True
        Me.lineColor3.BackColor = System.Drawing.Color.DarkGray
        Me.lineColor3.ForeColor = System.Drawing.Color.Black
        Me.lineColor3.Location = New System.Drawing.Point(171, 82)
        Me.lineColor3.Name = "lineColor3"
        Me.lineColor3.Size = New System.Drawing.Size(40, 14)
        Me.lineColor3.TabIndex = 25
        Me.lineColor3.Text = "Line 3"
        '
        'colorsCombo4
        '
        Me.colorsCombo4.FormattingEnabled = True
        Me.colorsCombo4.Location = New System.Drawing.Point(217, 102)
        Me.colorsCombo4.Name = "colorsCombo4"
        Me.colorsCombo4.Size = New System.Drawing.Size(121, 20)
        Me.colorsCombo4.Sorted = True
        Me.colorsCombo4.TabIndex = 24
        '
        'lineColor4
        '
        Me.lineColor4.AutoSize = True
        Me.lineColor4.BackColor = System.Drawing.Color.DarkGray
        Me.lineColor4.ForeColor = System.Drawing.Color.Black
        Me.lineColor4.Location = New System.Drawing.Point(171, 106)
        Me.lineColor4.Name = "lineColor4"
        Me.lineColor4.Size = New System.Drawing.Size(40, 14)
        Me.lineColor4.TabIndex = 23
        Me.lineColor4.Text = "Line 4"
        '
        'colorsCombo1
        '
        Me.colorsCombo1.FormattingEnabled = True
        Me.colorsCombo1.Location = New System.Drawing.Point(217, 28)
        Me.colorsCombo1.Name = "colorsCombo1"
        Me.colorsCombo1.Size = New System.Drawing.Size(121, 20)
        Me.colorsCombo1.Sorted = True
        Me.colorsCombo1.TabIndex = 22
        '
        'lineColor1
        '
        Me.lineColor1.AutoSize = True
        Me.lineColor1.BackColor = System.Drawing.Color.DarkGray
        Me.lineColor1.ForeColor = System.Drawing.Color.Black
        Me.lineColor1.Location = New System.Drawing.Point(171, 32)
        Me.lineColor1.Name = "lineColor1"
        Me.lineColor1.Size = New System.Drawing.Size(40, 14)
        Me.lineColor1.TabIndex = 21
        Me.lineColor1.Text = "Line 1"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Enabled = False
        Me.Label30.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(143, 9)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(84, 13)
        Me.Label30.TabIndex = 20
        Me.Label30.Text = "Line Colors"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label30.UseMnemonic = False
        '
        '_lblframe_2
        '
        Me._lblframe_2.BackColor = System.Drawing.Color.Transparent
        Me._lblframe_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblframe_2.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblframe_2.ForeColor = System.Drawing.Color.Black
        Me._lblframe_2.Location = New System.Drawing.Point(10, 8)
        Me._lblframe_2.Name = "_lblframe_2"
        Me._lblframe_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblframe_2.Size = New System.Drawing.Size(98, 14)
        Me._lblframe_2.TabIndex = 18
        Me._lblframe_2.Text = "X Axis Width"
        Me._lblframe_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblframe_2.UseMnemonic = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(55, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(10, 21)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = ":"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_lblframe_0
        '
        Me._lblframe_0.BackColor = System.Drawing.Color.Transparent
        Me._lblframe_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblframe_0.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblframe_0.ForeColor = System.Drawing.Color.Black
        Me._lblframe_0.Location = New System.Drawing.Point(19, 45)
        Me._lblframe_0.Name = "_lblframe_0"
        Me._lblframe_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblframe_0.Size = New System.Drawing.Size(24, 13)
        Me._lblframe_0.TabIndex = 15
        Me._lblframe_0.Text = "min."
        Me._lblframe_0.UseMnemonic = False
        '
        '_lblframe_1
        '
        Me._lblframe_1.BackColor = System.Drawing.Color.Transparent
        Me._lblframe_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblframe_1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblframe_1.ForeColor = System.Drawing.Color.Black
        Me._lblframe_1.Location = New System.Drawing.Point(71, 45)
        Me._lblframe_1.Name = "_lblframe_1"
        Me._lblframe_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblframe_1.Size = New System.Drawing.Size(37, 13)
        Me._lblframe_1.TabIndex = 14
        Me._lblframe_1.Text = "sec."
        Me._lblframe_1.UseMnemonic = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(400, 43)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(49, 25)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(400, 12)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(49, 25)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'GraphSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(457, 283)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.applyButton)
        Me.Controls.Add(Me.graphTabs)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(145, 169)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GraphSet"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configure Graph(s)"
        Me.ToolTip1.SetToolTip(Me, "Change basic parameters in graphs")
        CType(Me.xAxisWidthMins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xAxisWidthSecs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.graphTabs.ResumeLayout(False)
        Me.rateGrph.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.rateXGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rateYGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.rateYAxisRes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rateXAxisRes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.rateYMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rateYMax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.thickGrph.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.thickYGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.thickXGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.thickYAxisRes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.thickXAxisRes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.thickYMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.thickYMax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.freqGrph.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.freqXGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.freqYGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        CType(Me.freqYAxisRes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.freqXAxisRes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        CType(Me.freqYMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.freqYMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CommonGrph.ResumeLayout(False)
        Me.CommonGrph.PerformLayout()
        CType(Me.xAxisTextInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
#End Region
End Class
