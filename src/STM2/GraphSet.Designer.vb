<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class GraphSet
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents xAxisWidthMins As System.Windows.Forms.NumericUpDown
	Public WithEvents xAxisWidthSecs As System.Windows.Forms.NumericUpDown
	Public WithEvents _lblframe_2 As System.Windows.Forms.Label
	Public WithEvents _lblframe_0 As System.Windows.Forms.Label
	Public WithEvents _lblframe_1 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Friend WithEvents graphTabs As System.Windows.Forms.TabControl
	Friend WithEvents rateGrph As System.Windows.Forms.TabPage
	Friend WithEvents thickGrph As System.Windows.Forms.TabPage
	Friend WithEvents freqGrph As System.Windows.Forms.TabPage
	Friend WithEvents CommonGrph As System.Windows.Forms.TabPage
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents rateTitle As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Friend WithEvents thickTitle As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
	Friend WithEvents freqTitle As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
	Friend WithEvents colorsCombo1 As System.Windows.Forms.ComboBox
	Friend WithEvents lineColor1 As System.Windows.Forms.Label
	Friend WithEvents colorsCombo2 As System.Windows.Forms.ComboBox
	Friend WithEvents lineColor2 As System.Windows.Forms.Label
	Friend WithEvents colorsCombo6 As System.Windows.Forms.ComboBox
	Friend WithEvents lineColor6 As System.Windows.Forms.Label
	Friend WithEvents colorsCombo5 As System.Windows.Forms.ComboBox
	Friend WithEvents lineColor5 As System.Windows.Forms.Label
	Friend WithEvents colorsCombo3 As System.Windows.Forms.ComboBox
	Friend WithEvents lineColor3 As System.Windows.Forms.Label
	Friend WithEvents colorsCombo4 As System.Windows.Forms.ComboBox
	Friend WithEvents lineColor4 As System.Windows.Forms.Label
	Friend WithEvents colorsCombo8 As System.Windows.Forms.ComboBox
	Friend WithEvents lineColor8 As System.Windows.Forms.Label
	Friend WithEvents colorsCombo7 As System.Windows.Forms.ComboBox
	Friend WithEvents lineColor7 As System.Windows.Forms.Label
	Friend WithEvents xAxisScroll As System.Windows.Forms.ListBox
#End Region 
End Class
