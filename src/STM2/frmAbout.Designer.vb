<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents Sheridan1 As System.Windows.Forms.PictureBox
	Public WithEvents _lblAbout_9 As System.Windows.Forms.Label
	Public WithEvents _lblAbout_2 As System.Windows.Forms.Label
	Public WithEvents _lblAbout_1 As System.Windows.Forms.Label
	Public WithEvents _lblAbout_0 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Sheridan1 = New System.Windows.Forms.PictureBox()
        Me._lblAbout_9 = New System.Windows.Forms.Label()
        Me._lblAbout_2 = New System.Windows.Forms.Label()
        Me._lblAbout_1 = New System.Windows.Forms.Label()
        Me._lblAbout_0 = New System.Windows.Forms.Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sheridan1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.InitialImage = CType(resources.GetObject("Picture1.InitialImage"), System.Drawing.Image)
        Me.Picture1.Location = New System.Drawing.Point(11, 32)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(292, 63)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture1.TabIndex = 4
        Me.Picture1.TabStop = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(227, 98)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(73, 25)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'Sheridan1
        '
        Me.Sheridan1.BackColor = System.Drawing.SystemColors.Control
        Me.Sheridan1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Sheridan1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sheridan1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sheridan1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sheridan1.Location = New System.Drawing.Point(-667, 0)
        Me.Sheridan1.Name = "Sheridan1"
        Me.Sheridan1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sheridan1.Size = New System.Drawing.Size(80, 32)
        Me.Sheridan1.TabIndex = 7
        Me.Sheridan1.TabStop = False
        '
        '_lblAbout_9
        '
        Me._lblAbout_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblAbout_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblAbout_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAbout_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblAbout_9.Location = New System.Drawing.Point(15, 126)
        Me._lblAbout_9.Name = "_lblAbout_9"
        Me._lblAbout_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblAbout_9.Size = New System.Drawing.Size(285, 21)
        Me._lblAbout_9.TabIndex = 6
        Me._lblAbout_9.Text = "Label1"
        '
        '_lblAbout_2
        '
        Me._lblAbout_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblAbout_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblAbout_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAbout_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblAbout_2.Location = New System.Drawing.Point(8, 103)
        Me._lblAbout_2.Name = "_lblAbout_2"
        Me._lblAbout_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblAbout_2.Size = New System.Drawing.Size(210, 18)
        Me._lblAbout_2.TabIndex = 2
        Me._lblAbout_2.Text = "Label1"
        Me._lblAbout_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblAbout_1
        '
        Me._lblAbout_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblAbout_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblAbout_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAbout_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblAbout_1.Location = New System.Drawing.Point(183, 11)
        Me._lblAbout_1.Name = "_lblAbout_1"
        Me._lblAbout_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblAbout_1.Size = New System.Drawing.Size(117, 17)
        Me._lblAbout_1.TabIndex = 1
        Me._lblAbout_1.Text = "Label1"
        Me._lblAbout_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblAbout_0
        '
        Me._lblAbout_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblAbout_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblAbout_0.Font = New System.Drawing.Font("Arial", 9.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAbout_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblAbout_0.Location = New System.Drawing.Point(12, 9)
        Me._lblAbout_0.Name = "_lblAbout_0"
        Me._lblAbout_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblAbout_0.Size = New System.Drawing.Size(147, 20)
        Me._lblAbout_0.TabIndex = 0
        Me._lblAbout_0.Text = "Label1"
        Me._lblAbout_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(308, 153)
        Me.ControlBox = False
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Sheridan1)
        Me.Controls.Add(Me._lblAbout_9)
        Me.Controls.Add(Me._lblAbout_2)
        Me.Controls.Add(Me._lblAbout_1)
        Me.Controls.Add(Me._lblAbout_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(189, 176)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TopMost = True
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sheridan1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
