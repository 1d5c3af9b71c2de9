<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SampleSettings
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        optLogType(0) = _optLogType_0
        optLogType(1) = _optLogType_1
        optLogType(2) = _optLogType_2
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SampleSettings))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.fraFile = New System.Windows.Forms.GroupBox
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me._optLogType_0 = New System.Windows.Forms.RadioButton
        Me._optLogType_1 = New System.Windows.Forms.RadioButton
        Me._optLogType_2 = New System.Windows.Forms.RadioButton
        Me.btnView = New System.Windows.Forms.Button
        Me.btnSelect = New System.Windows.Forms.Button
        Me.fraInit = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.numSample = New System.Windows.Forms.NumericUpDown
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtInterval = New System.Windows.Forms.TextBox
        Me._lblInit_7 = New System.Windows.Forms.Label
        Me.numLoggingRate = New System.Windows.Forms.NumericUpDown
        Me._lblInit_3 = New System.Windows.Forms.Label
        Me._lblInterval_9 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraFile.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.fraInit.SuspendLayout()
        CType(Me.numSample, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLoggingRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(197, 222)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(49, 25)
        Me.btnCancel.TabIndex = 67
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOK.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Location = New System.Drawing.Point(118, 222)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(49, 25)
        Me.btnOK.TabIndex = 66
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'fraFile
        '
        Me.fraFile.BackColor = System.Drawing.SystemColors.Control
        Me.fraFile.Controls.Add(Me.txtFileName)
        Me.fraFile.Controls.Add(Me.Frame1)
        Me.fraFile.Controls.Add(Me.btnView)
        Me.fraFile.Controls.Add(Me.btnSelect)
        Me.fraFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFile.Location = New System.Drawing.Point(12, 107)
        Me.fraFile.Name = "fraFile"
        Me.fraFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFile.Size = New System.Drawing.Size(370, 97)
        Me.fraFile.TabIndex = 68
        Me.fraFile.TabStop = False
        Me.fraFile.Text = "Data Log File"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(8, 66)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.Size = New System.Drawing.Size(353, 20)
        Me.txtFileName.TabIndex = 20
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._optLogType_0)
        Me.Frame1.Controls.Add(Me._optLogType_1)
        Me.Frame1.Controls.Add(Me._optLogType_2)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(4, 16)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(217, 41)
        Me.Frame1.TabIndex = 59
        Me.Frame1.TabStop = False
        '
        '_optLogType_0
        '
        Me._optLogType_0.BackColor = System.Drawing.SystemColors.Control
        Me._optLogType_0.Checked = True
        Me._optLogType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLogType_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLogType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLogType_0.Location = New System.Drawing.Point(4, 16)
        Me._optLogType_0.Name = "_optLogType_0"
        Me._optLogType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLogType_0.Size = New System.Drawing.Size(77, 16)
        Me._optLogType_0.TabIndex = 62
        Me._optLogType_0.TabStop = True
        Me._optLogType_0.Text = "Overwrite"
        Me.ToolTips.SetToolTip(Me._optLogType_0, "Overwrite the Data Log at the start of each run.")
        Me._optLogType_0.UseVisualStyleBackColor = False
        '
        '_optLogType_1
        '
        Me._optLogType_1.BackColor = System.Drawing.SystemColors.Control
        Me._optLogType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLogType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLogType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLogType_1.Location = New System.Drawing.Point(88, 16)
        Me._optLogType_1.Name = "_optLogType_1"
        Me._optLogType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLogType_1.Size = New System.Drawing.Size(65, 16)
        Me._optLogType_1.TabIndex = 61
        Me._optLogType_1.TabStop = True
        Me._optLogType_1.Text = "Append"
        Me.ToolTips.SetToolTip(Me._optLogType_1, "Append each run to the Data Log file.")
        Me._optLogType_1.UseVisualStyleBackColor = False
        '
        '_optLogType_2
        '
        Me._optLogType_2.BackColor = System.Drawing.SystemColors.Control
        Me._optLogType_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLogType_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLogType_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLogType_2.Location = New System.Drawing.Point(160, 16)
        Me._optLogType_2.Name = "_optLogType_2"
        Me._optLogType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLogType_2.Size = New System.Drawing.Size(53, 16)
        Me._optLogType_2.TabIndex = 60
        Me._optLogType_2.TabStop = True
        Me._optLogType_2.Text = "Run#"
        Me.ToolTips.SetToolTip(Me._optLogType_2, "Create a new Data Log with the run number appended to the file name.")
        Me._optLogType_2.UseVisualStyleBackColor = False
        '
        'btnView
        '
        Me.btnView.BackColor = System.Drawing.SystemColors.Control
        Me.btnView.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnView.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnView.Location = New System.Drawing.Point(300, 28)
        Me.btnView.Name = "btnView"
        Me.btnView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnView.Size = New System.Drawing.Size(61, 24)
        Me.btnView.TabIndex = 13
        Me.btnView.Text = "&View"
        Me.ToolTips.SetToolTip(Me.btnView, "View the log file.")
        Me.btnView.UseVisualStyleBackColor = False
        '
        'btnSelect
        '
        Me.btnSelect.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSelect.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(233, 28)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSelect.Size = New System.Drawing.Size(61, 25)
        Me.btnSelect.TabIndex = 12
        Me.btnSelect.Text = "&Select"
        Me.ToolTips.SetToolTip(Me.btnSelect, "Select directory and name for the log file.")
        Me.btnSelect.UseVisualStyleBackColor = False
        '
        'fraInit
        '
        Me.fraInit.BackColor = System.Drawing.SystemColors.Control
        Me.fraInit.Controls.Add(Me.Label2)
        Me.fraInit.Controls.Add(Me.Label1)
        Me.fraInit.Controls.Add(Me.numSample)
        Me.fraInit.Controls.Add(Me.Label22)
        Me.fraInit.Controls.Add(Me.Label23)
        Me.fraInit.Controls.Add(Me.txtInterval)
        Me.fraInit.Controls.Add(Me._lblInit_7)
        Me.fraInit.Controls.Add(Me.numLoggingRate)
        Me.fraInit.Controls.Add(Me._lblInit_3)
        Me.fraInit.Controls.Add(Me._lblInterval_9)
        Me.fraInit.Controls.Add(Me.Label21)
        Me.fraInit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraInit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraInit.Location = New System.Drawing.Point(12, 12)
        Me.fraInit.Name = "fraInit"
        Me.fraInit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraInit.Size = New System.Drawing.Size(370, 89)
        Me.fraInit.TabIndex = 69
        Me.fraInit.TabStop = False
        Me.fraInit.Text = "Measurement"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(70, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(18, 20)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = "X"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(208, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(18, 20)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "="
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'numSample
        '
        Me.numSample.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSample.Location = New System.Drawing.Point(20, 48)
        Me.numSample.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.numSample.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSample.Name = "numSample"
        Me.numSample.Size = New System.Drawing.Size(45, 20)
        Me.numSample.TabIndex = 70
        Me.numSample.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.numSample, "Logging Rate is how many samples between logging. 1X is 100% samples, 2X is 50%, " & _
                "etc")
        Me.numSample.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(281, 47)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(30, 20)
        Me.Label22.TabIndex = 68
        Me.Label22.Text = "sec."
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(133, 47)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(18, 20)
        Me.Label23.TabIndex = 69
        Me.Label23.Text = "X"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtInterval
        '
        Me.txtInterval.AcceptsReturn = True
        Me.txtInterval.BackColor = System.Drawing.SystemColors.Window
        Me.txtInterval.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInterval.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterval.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInterval.Location = New System.Drawing.Point(230, 47)
        Me.txtInterval.MaxLength = 0
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.ReadOnly = True
        Me.txtInterval.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInterval.Size = New System.Drawing.Size(45, 20)
        Me.txtInterval.TabIndex = 63
        Me.txtInterval.Text = "0.10"
        Me.txtInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.txtInterval, "Log interval in seconds for every reading.")
        '
        '_lblInit_7
        '
        Me._lblInit_7.AutoSize = True
        Me._lblInit_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblInit_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblInit_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblInit_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblInit_7.Location = New System.Drawing.Point(93, 50)
        Me._lblInit_7.Name = "_lblInit_7"
        Me._lblInit_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblInit_7.Size = New System.Drawing.Size(40, 14)
        Me._lblInit_7.TabIndex = 56
        Me._lblInit_7.Text = ".1 sec."
        Me._lblInit_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numLoggingRate
        '
        Me.numLoggingRate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLoggingRate.Location = New System.Drawing.Point(158, 48)
        Me.numLoggingRate.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.numLoggingRate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numLoggingRate.Name = "numLoggingRate"
        Me.numLoggingRate.Size = New System.Drawing.Size(45, 20)
        Me.numLoggingRate.TabIndex = 67
        Me.numLoggingRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.numLoggingRate, "Logging Rate is how many samples between logging. 1X is 100% samples, 2X is 50%, " & _
                "etc")
        Me.numLoggingRate.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        '_lblInit_3
        '
        Me._lblInit_3.AutoSize = True
        Me._lblInit_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblInit_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblInit_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblInit_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblInit_3.Location = New System.Drawing.Point(15, 19)
        Me._lblInit_3.Name = "_lblInit_3"
        Me._lblInit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblInit_3.Size = New System.Drawing.Size(55, 28)
        Me._lblInit_3.TabIndex = 53
        Me._lblInit_3.Text = "Samples " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Averaged"
        Me._lblInit_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_lblInterval_9
        '
        Me._lblInterval_9.AutoSize = True
        Me._lblInterval_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblInterval_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblInterval_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblInterval_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblInterval_9.Location = New System.Drawing.Point(229, 18)
        Me._lblInterval_9.Name = "_lblInterval_9"
        Me._lblInterval_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblInterval_9.Size = New System.Drawing.Size(48, 28)
        Me._lblInterval_9.TabIndex = 64
        Me._lblInterval_9.Text = "Logging " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Interval"
        Me._lblInterval_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(158, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(45, 28)
        Me.Label21.TabIndex = 66
        Me.Label21.Text = "Logging" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Rate"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SampleSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 256)
        Me.ControlBox = False
        Me.Controls.Add(Me.fraFile)
        Me.Controls.Add(Me.fraInit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SampleSettings"
        Me.Text = "Sample Settings"
        Me.fraFile.ResumeLayout(False)
        Me.fraFile.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.fraInit.ResumeLayout(False)
        Me.fraInit.PerformLayout()
        CType(Me.numSample, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLoggingRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents fraFile As System.Windows.Forms.GroupBox
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _optLogType_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optLogType_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optLogType_2 As System.Windows.Forms.RadioButton
    Public WithEvents btnView As System.Windows.Forms.Button
    Public WithEvents btnSelect As System.Windows.Forms.Button
    Public WithEvents fraInit As System.Windows.Forms.GroupBox
    Friend WithEvents numSample As System.Windows.Forms.NumericUpDown
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents txtInterval As System.Windows.Forms.TextBox
    Public WithEvents _lblInit_7 As System.Windows.Forms.Label
    Friend WithEvents numLoggingRate As System.Windows.Forms.NumericUpDown
    Public WithEvents _lblInit_3 As System.Windows.Forms.Label
    Public WithEvents _lblInterval_9 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
#End Region
End Class
