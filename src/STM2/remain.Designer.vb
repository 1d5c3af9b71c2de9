Partial Class remain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(remain))
        Me.fraDataLog = New System.Windows.Forms.Panel
        Me._optLog_0 = New System.Windows.Forms.RadioButton
        Me._optLog_1 = New System.Windows.Forms.RadioButton
        Me._cmdFSwitch_1 = New System.Windows.Forms.Button
        Me._cmdFSwitch_0 = New System.Windows.Forms.Button
        Me.txtRun = New System.Windows.Forms.TextBox
        Me.lblRunLabel = New System.Windows.Forms.Label
        Me.lblDateTime = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblTimeLabel = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSep1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSep2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintToFile = New System.Windows.Forms.ToolStripMenuItem
        Me.CurrentViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AllViewsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveInFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSep3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GraphSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisplaySettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SampleSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpSep1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrRun = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDate = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.freqTab = New System.Windows.Forms.TabPage
        Me.freqGraph = New ALNENEX.ALNENEXGraph
        Me.freqGraphSetup = New System.Windows.Forms.Panel
        Me.freqYMin = New System.Windows.Forms.TextBox
        Me.freqYMax = New System.Windows.Forms.TextBox
        Me.freqXUnits = New System.Windows.Forms.ComboBox
        Me.freqXRange = New System.Windows.Forms.TextBox
        Me.freqXScroll = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.thickTab = New System.Windows.Forms.TabPage
        Me.thickGraph = New ALNENEX.ALNENEXGraph
        Me.rateTab = New System.Windows.Forms.TabPage
        Me.rateGraph = New ALNENEX.ALNENEXGraph
        Me.graphTabs = New System.Windows.Forms.TabControl
        Me.stmTab = New System.Windows.Forms.TabPage
        Me.gridQPods = New System.Windows.Forms.TableLayoutPanel
        Me.btnFind = New System.Windows.Forms.Button
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.gridView = New System.Windows.Forms.DataGridView
        Me.sn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.qpname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.rate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.thick = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.zero = New System.Windows.Forms.DataGridViewButtonColumn
        Me.freq = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.life = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.density = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.zratio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tooling = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tmrLog = New System.Windows.Forms.Timer(Me.components)
        Me.fraDataLog.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.freqTab.SuspendLayout()
        Me.freqGraphSetup.SuspendLayout()
        Me.thickTab.SuspendLayout()
        Me.rateTab.SuspendLayout()
        Me.graphTabs.SuspendLayout()
        Me.stmTab.SuspendLayout()
        CType(Me.gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraDataLog
        '
        Me.fraDataLog.BackColor = System.Drawing.SystemColors.Control
        Me.fraDataLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fraDataLog.Controls.Add(Me._optLog_0)
        Me.fraDataLog.Controls.Add(Me._optLog_1)
        Me.fraDataLog.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraDataLog.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraDataLog.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraDataLog.Location = New System.Drawing.Point(389, 28)
        Me.fraDataLog.Name = "fraDataLog"
        Me.fraDataLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraDataLog.Size = New System.Drawing.Size(109, 56)
        Me.fraDataLog.TabIndex = 52
        Me.fraDataLog.TabStop = True
        '
        '_optLog_0
        '
        Me._optLog_0.BackColor = System.Drawing.SystemColors.Control
        Me._optLog_0.Checked = True
        Me._optLog_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLog_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLog_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLog_0.Location = New System.Drawing.Point(3, 24)
        Me._optLog_0.Name = "_optLog_0"
        Me._optLog_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLog_0.Size = New System.Drawing.Size(101, 21)
        Me._optLog_0.TabIndex = 41
        Me._optLog_0.TabStop = True
        Me._optLog_0.Text = "Data Log Off"
        Me._optLog_0.UseVisualStyleBackColor = False
        '
        '_optLog_1
        '
        Me._optLog_1.BackColor = System.Drawing.SystemColors.Control
        Me._optLog_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLog_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLog_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLog_1.Location = New System.Drawing.Point(3, 2)
        Me._optLog_1.Name = "_optLog_1"
        Me._optLog_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLog_1.Size = New System.Drawing.Size(97, 25)
        Me._optLog_1.TabIndex = 40
        Me._optLog_1.TabStop = True
        Me._optLog_1.Text = "Data Log On"
        Me._optLog_1.UseVisualStyleBackColor = False
        '
        '_cmdFSwitch_1
        '
        Me._cmdFSwitch_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdFSwitch_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdFSwitch_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdFSwitch_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdFSwitch_1.Location = New System.Drawing.Point(101, 39)
        Me._cmdFSwitch_1.Name = "_cmdFSwitch_1"
        Me._cmdFSwitch_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdFSwitch_1.Size = New System.Drawing.Size(74, 37)
        Me._cmdFSwitch_1.TabIndex = 44
        Me._cmdFSwitch_1.Text = "&Pause"
        Me.ToolTips.SetToolTip(Me._cmdFSwitch_1, "Halt readings without zeroing thickness.")
        Me._cmdFSwitch_1.UseVisualStyleBackColor = False
        Me._cmdFSwitch_1.Visible = False
        '
        '_cmdFSwitch_0
        '
        Me._cmdFSwitch_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdFSwitch_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdFSwitch_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdFSwitch_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdFSwitch_0.Location = New System.Drawing.Point(12, 39)
        Me._cmdFSwitch_0.Name = "_cmdFSwitch_0"
        Me._cmdFSwitch_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdFSwitch_0.Size = New System.Drawing.Size(74, 37)
        Me._cmdFSwitch_0.TabIndex = 42
        Me._cmdFSwitch_0.Text = "&Start"
        Me.ToolTips.SetToolTip(Me._cmdFSwitch_0, "Start/Stop measurements and zeroes thickness.")
        Me._cmdFSwitch_0.UseVisualStyleBackColor = False
        '
        'txtRun
        '
        Me.txtRun.AcceptsReturn = True
        Me.txtRun.BackColor = System.Drawing.SystemColors.Control
        Me.txtRun.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRun.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRun.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRun.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRun.Location = New System.Drawing.Point(308, 55)
        Me.txtRun.MaxLength = 0
        Me.txtRun.Name = "txtRun"
        Me.txtRun.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRun.Size = New System.Drawing.Size(45, 15)
        Me.txtRun.TabIndex = 51
        Me.txtRun.Text = "9999"
        Me.txtRun.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRunLabel
        '
        Me.lblRunLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblRunLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRunLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRunLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRunLabel.Location = New System.Drawing.Point(308, 35)
        Me.lblRunLabel.Name = "lblRunLabel"
        Me.lblRunLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRunLabel.Size = New System.Drawing.Size(45, 17)
        Me.lblRunLabel.TabIndex = 49
        Me.lblRunLabel.Text = "Run #"
        Me.lblRunLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDateTime
        '
        Me.lblDateTime.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDateTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDateTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDateTime.Location = New System.Drawing.Point(504, 36)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDateTime.Size = New System.Drawing.Size(85, 17)
        Me.lblDateTime.TabIndex = 50
        Me.lblDateTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.Transparent
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTime.Location = New System.Drawing.Point(203, 52)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTime.Size = New System.Drawing.Size(61, 21)
        Me.lblTime.TabIndex = 46
        Me.lblTime.Text = "00:00:00"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTimeLabel
        '
        Me.lblTimeLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTimeLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTimeLabel.Location = New System.Drawing.Point(200, 35)
        Me.lblTimeLabel.Name = "lblTimeLabel"
        Me.lblTimeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTimeLabel.Size = New System.Drawing.Size(69, 17)
        Me.lblTimeLabel.TabIndex = 48
        Me.lblTimeLabel.Text = "Run Time"
        Me.lblTimeLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDate.Location = New System.Drawing.Point(504, 56)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate.Size = New System.Drawing.Size(85, 17)
        Me.lblDate.TabIndex = 47
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.EditToolStripMenuItem, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(684, 24)
        Me.MainMenu1.TabIndex = 53
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuFileSep1, Me.mnuSave, Me.mnuSaveAs, Me.mnuFileSep2, Me.mnuPrint, Me.mnuPrintToFile, Me.mnuFileSep3, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(191, 22)
        Me.mnuOpen.Text = "&Open Configuration"
        '
        'mnuFileSep1
        '
        Me.mnuFileSep1.Name = "mnuFileSep1"
        Me.mnuFileSep1.Size = New System.Drawing.Size(188, 6)
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(191, 22)
        Me.mnuSave.Text = "&Save Configuration"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Size = New System.Drawing.Size(191, 22)
        Me.mnuSaveAs.Text = "Save Configuration &As"
        '
        'mnuFileSep2
        '
        Me.mnuFileSep2.Name = "mnuFileSep2"
        Me.mnuFileSep2.Size = New System.Drawing.Size(188, 6)
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(191, 22)
        Me.mnuPrint.Text = "Print..."
        '
        'mnuPrintToFile
        '
        Me.mnuPrintToFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CurrentViewToolStripMenuItem, Me.AllViewsToolStripMenuItem, Me.ToolStripSeparator1, Me.SaveInFolderToolStripMenuItem})
        Me.mnuPrintToFile.Name = "mnuPrintToFile"
        Me.mnuPrintToFile.Size = New System.Drawing.Size(191, 22)
        Me.mnuPrintToFile.Text = "Screen Image to File"
        '
        'CurrentViewToolStripMenuItem
        '
        Me.CurrentViewToolStripMenuItem.Name = "CurrentViewToolStripMenuItem"
        Me.CurrentViewToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.CurrentViewToolStripMenuItem.Text = "Current View to JPG"
        Me.CurrentViewToolStripMenuItem.ToolTipText = "JPG image of current panel will be timestamped and saved  in ""capture"" folder unde" & _
            "r program files folder for QPod Application"
        '
        'AllViewsToolStripMenuItem
        '
        Me.AllViewsToolStripMenuItem.Name = "AllViewsToolStripMenuItem"
        Me.AllViewsToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.AllViewsToolStripMenuItem.Text = "All Views to JPGs"
        Me.AllViewsToolStripMenuItem.ToolTipText = "JPG images of each panel will be timestamped and saved in ""capture"" folder under " & _
            "program files folder for QPod Application"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(175, 6)
        '
        'SaveInFolderToolStripMenuItem
        '
        Me.SaveInFolderToolStripMenuItem.Name = "SaveInFolderToolStripMenuItem"
        Me.SaveInFolderToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.SaveInFolderToolStripMenuItem.Text = "Select JPG Folder"
        '
        'mnuFileSep3
        '
        Me.mnuFileSep3.Name = "mnuFileSep3"
        Me.mnuFileSep3.Size = New System.Drawing.Size(188, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(191, 22)
        Me.mnuExit.Text = "E&xit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GraphSettingsToolStripMenuItem, Me.DisplaySettingsToolStripMenuItem, Me.SampleSettingsToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'GraphSettingsToolStripMenuItem
        '
        Me.GraphSettingsToolStripMenuItem.Name = "GraphSettingsToolStripMenuItem"
        Me.GraphSettingsToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.GraphSettingsToolStripMenuItem.Text = "Graph Settings..."
        '
        'DisplaySettingsToolStripMenuItem
        '
        Me.DisplaySettingsToolStripMenuItem.Name = "DisplaySettingsToolStripMenuItem"
        Me.DisplaySettingsToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.DisplaySettingsToolStripMenuItem.Text = "Display Settings..."
        '
        'SampleSettingsToolStripMenuItem
        '
        Me.SampleSettingsToolStripMenuItem.Name = "SampleSettingsToolStripMenuItem"
        Me.SampleSettingsToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.SampleSettingsToolStripMenuItem.Text = "Sample Settings..."
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpSep1, Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpSep1
        '
        Me.mnuHelpSep1.Name = "mnuHelpSep1"
        Me.mnuHelpSep1.Size = New System.Drawing.Size(104, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(107, 22)
        Me.mnuHelpAbout.Text = "&About"
        '
        'tmrDate
        '
        Me.tmrDate.Enabled = True
        Me.tmrDate.Interval = 1000
        '
        'TextBox7
        '
        Me.TextBox7.AcceptsReturn = True
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox7.Location = New System.Drawing.Point(4, 80)
        Me.TextBox7.MaxLength = 0
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox7.Size = New System.Drawing.Size(53, 20)
        Me.TextBox7.TabIndex = 33
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox8
        '
        Me.TextBox8.AcceptsReturn = True
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox8.Location = New System.Drawing.Point(4, 28)
        Me.TextBox8.MaxLength = 0
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox8.Size = New System.Drawing.Size(53, 20)
        Me.TextBox8.TabIndex = 32
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox5
        '
        Me.ComboBox5.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBox5.Location = New System.Drawing.Point(4, 184)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBox5.Size = New System.Drawing.Size(53, 22)
        Me.ComboBox5.TabIndex = 31
        '
        'TextBox9
        '
        Me.TextBox9.AcceptsReturn = True
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox9.Location = New System.Drawing.Point(4, 132)
        Me.TextBox9.MaxLength = 0
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox9.Size = New System.Drawing.Size(53, 20)
        Me.TextBox9.TabIndex = 30
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox6
        '
        Me.ComboBox6.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox6.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBox6.Location = New System.Drawing.Point(4, 236)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBox6.Size = New System.Drawing.Size(53, 22)
        Me.ComboBox6.TabIndex = 29
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(0, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(61, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Y Max."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(0, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Y Min."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(0, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(61, 17)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "X Range"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(0, 164)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "X Units"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(0, 216)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(61, 13)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "X Scroll"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'freqTab
        '
        Me.freqTab.Controls.Add(Me.freqGraph)
        Me.freqTab.Location = New System.Drawing.Point(4, 22)
        Me.freqTab.Name = "freqTab"
        Me.freqTab.Size = New System.Drawing.Size(601, 265)
        Me.freqTab.TabIndex = 4
        Me.freqTab.Text = "Frequency"
        '
        'freqGraph
        '
        Me.freqGraph.BackColor = System.Drawing.Color.Black
        Me.freqGraph.Location = New System.Drawing.Point(3, 3)
        Me.freqGraph.Name = "freqGraph"
        Me.freqGraph.Size = New System.Drawing.Size(582, 259)
        Me.freqGraph.TabIndex = 0
        '
        'freqGraphSetup
        '
        Me.freqGraphSetup.BackColor = System.Drawing.SystemColors.Control
        Me.freqGraphSetup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.freqGraphSetup.Controls.Add(Me.freqYMin)
        Me.freqGraphSetup.Controls.Add(Me.freqYMax)
        Me.freqGraphSetup.Controls.Add(Me.freqXUnits)
        Me.freqGraphSetup.Controls.Add(Me.freqXRange)
        Me.freqGraphSetup.Controls.Add(Me.freqXScroll)
        Me.freqGraphSetup.Controls.Add(Me.Label16)
        Me.freqGraphSetup.Controls.Add(Me.Label17)
        Me.freqGraphSetup.Controls.Add(Me.Label18)
        Me.freqGraphSetup.Controls.Add(Me.Label19)
        Me.freqGraphSetup.Controls.Add(Me.Label20)
        Me.freqGraphSetup.Cursor = System.Windows.Forms.Cursors.Default
        Me.freqGraphSetup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.freqGraphSetup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.freqGraphSetup.Location = New System.Drawing.Point(524, 0)
        Me.freqGraphSetup.Name = "freqGraphSetup"
        Me.freqGraphSetup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.freqGraphSetup.Size = New System.Drawing.Size(65, 304)
        Me.freqGraphSetup.TabIndex = 60
        Me.freqGraphSetup.TabStop = True
        '
        'freqYMin
        '
        Me.freqYMin.AcceptsReturn = True
        Me.freqYMin.BackColor = System.Drawing.SystemColors.Window
        Me.freqYMin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.freqYMin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.freqYMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.freqYMin.Location = New System.Drawing.Point(4, 80)
        Me.freqYMin.MaxLength = 0
        Me.freqYMin.Name = "freqYMin"
        Me.freqYMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.freqYMin.Size = New System.Drawing.Size(53, 20)
        Me.freqYMin.TabIndex = 33
        Me.freqYMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.freqYMin, "Minimum value of the Y axis.")
        '
        'freqYMax
        '
        Me.freqYMax.AcceptsReturn = True
        Me.freqYMax.BackColor = System.Drawing.SystemColors.Window
        Me.freqYMax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.freqYMax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.freqYMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.freqYMax.Location = New System.Drawing.Point(4, 28)
        Me.freqYMax.MaxLength = 0
        Me.freqYMax.Name = "freqYMax"
        Me.freqYMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.freqYMax.Size = New System.Drawing.Size(53, 20)
        Me.freqYMax.TabIndex = 32
        Me.freqYMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.freqYMax, "Maximum value of the Y axis.")
        '
        'freqXUnits
        '
        Me.freqXUnits.BackColor = System.Drawing.SystemColors.Window
        Me.freqXUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.freqXUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.freqXUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.freqXUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.freqXUnits.Location = New System.Drawing.Point(4, 184)
        Me.freqXUnits.Name = "freqXUnits"
        Me.freqXUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.freqXUnits.Size = New System.Drawing.Size(53, 22)
        Me.freqXUnits.TabIndex = 31
        Me.ToolTips.SetToolTip(Me.freqXUnits, "Units of graph X axis.")
        '
        'freqXRange
        '
        Me.freqXRange.AcceptsReturn = True
        Me.freqXRange.BackColor = System.Drawing.SystemColors.Window
        Me.freqXRange.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.freqXRange.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.freqXRange.ForeColor = System.Drawing.SystemColors.WindowText
        Me.freqXRange.Location = New System.Drawing.Point(4, 132)
        Me.freqXRange.MaxLength = 0
        Me.freqXRange.Name = "freqXRange"
        Me.freqXRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.freqXRange.Size = New System.Drawing.Size(53, 20)
        Me.freqXRange.TabIndex = 30
        Me.freqXRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.freqXRange, "X axis width. Enter zero to auto scale.")
        '
        'freqXScroll
        '
        Me.freqXScroll.BackColor = System.Drawing.SystemColors.Window
        Me.freqXScroll.Cursor = System.Windows.Forms.Cursors.Default
        Me.freqXScroll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.freqXScroll.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.freqXScroll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.freqXScroll.Location = New System.Drawing.Point(4, 236)
        Me.freqXScroll.Name = "freqXScroll"
        Me.freqXScroll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.freqXScroll.Size = New System.Drawing.Size(53, 22)
        Me.freqXScroll.TabIndex = 29
        Me.ToolTips.SetToolTip(Me.freqXScroll, "Amount to scroll graph when X axis is exceeded.")
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(0, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(61, 13)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "Y Max."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(0, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(61, 13)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Y Min."
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(0, 112)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(61, 17)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "X Range"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(0, 164)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(61, 13)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "X Units"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(0, 216)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(61, 13)
        Me.Label20.TabIndex = 34
        Me.Label20.Text = "X Scroll"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'thickTab
        '
        Me.thickTab.Controls.Add(Me.thickGraph)
        Me.thickTab.Location = New System.Drawing.Point(4, 22)
        Me.thickTab.Name = "thickTab"
        Me.thickTab.Padding = New System.Windows.Forms.Padding(3)
        Me.thickTab.Size = New System.Drawing.Size(601, 265)
        Me.thickTab.TabIndex = 1
        Me.thickTab.Text = "Thickness"
        Me.thickTab.UseVisualStyleBackColor = True
        '
        'thickGraph
        '
        Me.thickGraph.BackColor = System.Drawing.Color.Black
        Me.thickGraph.Location = New System.Drawing.Point(3, 3)
        Me.thickGraph.Name = "thickGraph"
        Me.thickGraph.Size = New System.Drawing.Size(582, 259)
        Me.thickGraph.TabIndex = 60
        '
        'rateTab
        '
        Me.rateTab.Controls.Add(Me.rateGraph)
        Me.rateTab.Location = New System.Drawing.Point(4, 22)
        Me.rateTab.Name = "rateTab"
        Me.rateTab.Padding = New System.Windows.Forms.Padding(3)
        Me.rateTab.Size = New System.Drawing.Size(601, 265)
        Me.rateTab.TabIndex = 0
        Me.rateTab.Text = "Rate"
        Me.rateTab.UseVisualStyleBackColor = True
        '
        'rateGraph
        '
        Me.rateGraph.BackColor = System.Drawing.Color.Black
        Me.rateGraph.Location = New System.Drawing.Point(3, 3)
        Me.rateGraph.Name = "rateGraph"
        Me.rateGraph.Size = New System.Drawing.Size(579, 259)
        Me.rateGraph.TabIndex = 59
        '
        'graphTabs
        '
        Me.graphTabs.Controls.Add(Me.stmTab)
        Me.graphTabs.Controls.Add(Me.rateTab)
        Me.graphTabs.Controls.Add(Me.thickTab)
        Me.graphTabs.Controls.Add(Me.freqTab)
        Me.graphTabs.Location = New System.Drawing.Point(5, 223)
        Me.graphTabs.Name = "graphTabs"
        Me.graphTabs.SelectedIndex = 0
        Me.graphTabs.Size = New System.Drawing.Size(609, 291)
        Me.graphTabs.TabIndex = 57
        '
        'stmTab
        '
        Me.stmTab.BackColor = System.Drawing.SystemColors.Control
        Me.stmTab.Controls.Add(Me.gridQPods)
        Me.stmTab.Controls.Add(Me.btnFind)
        Me.stmTab.Location = New System.Drawing.Point(4, 22)
        Me.stmTab.Name = "stmTab"
        Me.stmTab.Padding = New System.Windows.Forms.Padding(3)
        Me.stmTab.Size = New System.Drawing.Size(601, 265)
        Me.stmTab.TabIndex = 5
        Me.stmTab.Text = "STM-2"
        '
        'gridQPods
        '
        Me.gridQPods.AutoSize = True
        Me.gridQPods.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.gridQPods.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.gridQPods.ColumnCount = 4
        Me.gridQPods.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.gridQPods.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.gridQPods.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.gridQPods.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 114.0!))
        Me.gridQPods.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.gridQPods.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.gridQPods.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.gridQPods.Location = New System.Drawing.Point(10, 9)
        Me.gridQPods.Name = "gridQPods"
        Me.gridQPods.RowCount = 1
        Me.gridQPods.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 214.0!))
        Me.gridQPods.Size = New System.Drawing.Size(249, 216)
        Me.gridQPods.TabIndex = 63
        Me.ToolTips.SetToolTip(Me.gridQPods, "Available QPod Channel Assignments")
        '
        'btnFind
        '
        Me.btnFind.BackColor = System.Drawing.SystemColors.Control
        Me.btnFind.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnFind.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFind.Location = New System.Drawing.Point(502, 9)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnFind.Size = New System.Drawing.Size(90, 25)
        Me.btnFind.TabIndex = 62
        Me.btnFind.Text = "Find / Refresh"
        Me.btnFind.UseVisualStyleBackColor = False
        '
        'gridView
        '
        Me.gridView.AllowUserToAddRows = False
        Me.gridView.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        Me.gridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.gridView.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.gridView.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sn, Me.qpname, Me.rate, Me.thick, Me.zero, Me.freq, Me.life, Me.density, Me.zratio, Me.tooling, Me.id})
        Me.gridView.Location = New System.Drawing.Point(5, 90)
        Me.gridView.Name = "gridView"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridView.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridView.RowHeadersVisible = False
        Me.gridView.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridView.Size = New System.Drawing.Size(667, 127)
        Me.gridView.StandardTab = True
        Me.gridView.TabIndex = 60
        Me.ToolTips.SetToolTip(Me.gridView, "Select cell and then double click to change if editing")
        '
        'sn
        '
        Me.sn.HeaderText = "SN"
        Me.sn.MinimumWidth = 50
        Me.sn.Name = "sn"
        Me.sn.ReadOnly = True
        Me.sn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.sn.ToolTipText = "Serial Number of Connected Q-Pods"
        Me.sn.Width = 50
        '
        'qpname
        '
        Me.qpname.HeaderText = "Name"
        Me.qpname.Name = "qpname"
        Me.qpname.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qpname.Width = 60
        '
        'rate
        '
        Me.rate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.rate.HeaderText = "Rate"
        Me.rate.Name = "rate"
        Me.rate.ReadOnly = True
        Me.rate.Width = 55
        '
        'thick
        '
        Me.thick.HeaderText = "Thickness"
        Me.thick.Name = "thick"
        Me.thick.ReadOnly = True
        Me.thick.Width = 81
        '
        'zero
        '
        Me.zero.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.zero.HeaderText = "Zero"
        Me.zero.Name = "zero"
        Me.zero.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.zero.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.zero.Text = "Zero"
        Me.zero.UseColumnTextForButtonValue = True
        Me.zero.Width = 54
        '
        'freq
        '
        Me.freq.HeaderText = "Freq (Hz)"
        Me.freq.Name = "freq"
        Me.freq.ReadOnly = True
        Me.freq.Width = 69
        '
        'life
        '
        Me.life.HeaderText = "Life (%)"
        Me.life.Name = "life"
        Me.life.ReadOnly = True
        Me.life.Width = 49
        '
        'density
        '
        Me.density.HeaderText = "Density (g/cm3)"
        Me.density.Name = "density"
        Me.density.Width = 98
        '
        'zratio
        '
        Me.zratio.HeaderText = "Z-Ratio"
        Me.zratio.Name = "zratio"
        Me.zratio.Width = 67
        '
        'tooling
        '
        Me.tooling.HeaderText = "Tooling (%)"
        Me.tooling.Name = "tooling"
        Me.tooling.Width = 78
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        Me.id.Width = 40
        '
        'remain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 518)
        Me.Controls.Add(Me.gridView)
        Me.Controls.Add(Me.graphTabs)
        Me.Controls.Add(Me.fraDataLog)
        Me.Controls.Add(Me._cmdFSwitch_1)
        Me.Controls.Add(Me._cmdFSwitch_0)
        Me.Controls.Add(Me.txtRun)
        Me.Controls.Add(Me.lblRunLabel)
        Me.Controls.Add(Me.lblDateTime)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.lblTimeLabel)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.MainMenu1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "remain"
        Me.Text = " "
        Me.fraDataLog.ResumeLayout(False)
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.freqTab.ResumeLayout(False)
        Me.freqGraphSetup.ResumeLayout(False)
        Me.freqGraphSetup.PerformLayout()
        Me.thickTab.ResumeLayout(False)
        Me.rateTab.ResumeLayout(False)
        Me.graphTabs.ResumeLayout(False)
        Me.stmTab.ResumeLayout(False)
        Me.stmTab.PerformLayout()
        CType(Me.gridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
