<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TitleBarControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.toolTip = New System.Windows.Forms.ToolTip()
        Me.title = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'toolTip
        '
        Me.toolTip.ToolTipTitle = "Select"
        '
        'title
        '
        Me.title.Location = New System.Drawing.Point(0, 0)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(79, 12)
        Me.title.TabIndex = 1
        '
        'TitleBarControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.title)
        Me.Name = "bar"
        Me.Size = New System.Drawing.Size(80, 28)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents toolTip As System.Windows.Forms.ToolTip
    Public WithEvents title As System.Windows.Forms.Panel

End Class
