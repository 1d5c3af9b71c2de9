' Holds the designer-managed controls and disposal for a Windows Forms window, plus the form-wide
' fields and activity-table column constants its logic shares. Dispose frees the designer
' component container only on an explicit dispose, then always passes control to the base Form.
#Region "Compile Options and Imports"

Option Strict On

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class remain
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' Disposing is True for an explicit Dispose call and False from the finalizer, so managed
	''' components are released only in the first case.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			' The container stays Nothing if the designer never created one, so it is checked
			' before use.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs in both cases so the Form still releases its own resources, such as
		' its window handle.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls with Handles clauses.
    ''' </summary>
    Friend WithEvents life As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents density As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents zratio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tooling As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DisplaySettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SampleSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stmTab As System.Windows.Forms.TabPage
    Friend WithEvents gridQPods As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tmrLog As System.Windows.Forms.Timer

#End Region

    Private startTick As Integer
    Private lastTick As Integer
    Private lastElapsed As Integer

    Private mlView As Integer
    Public Const angstrom As String = "Å"

    Private msEditValue As String
    Private myRow As Integer

    Private IsKeyPressHandled As Boolean

    Public readingTimesMax As Integer
    Public readingTimesIndex As Integer


    ' Fonts of the serial-number boxes; struck out marks a unit not found

    Dim normalFont As Font
    Dim strikeoutFont As Font

    'Printer Variable Declarations
    Public Prt As System.Drawing.Printing.PrintDocument
    Public selectedPrinter As System.Drawing.Printing.PrinterSettings
    Public Page As System.Drawing.Printing.PageSettings

    Dim bmImage As Bitmap
    Dim screenImageIndex As Integer
    Dim screenImage As Bitmap
    Dim screenImageSetup As Bitmap
    Dim screenImageRate As Bitmap
    Dim screenImageThick As Bitmap
    Dim screenImageFreq As Bitmap

    Dim printView As Integer

    Dim helpfile As String

    ' Qpod screen variables

    Const ACTIVITY_TABLE_NAME As Short = 0
    Const ACTIVITY_TABLE_RATE As Short = 1
    Const ACTIVITY_TABLE_THICK As Short = 2
    Const ACTIVITY_TABLE_ZERO As Short = 3
    Const ACTIVITY_TABLE_FREQ As Short = 4
    Const ACTIVITY_TABLE_LIFE As Short = 5
    Const ACTIVITY_TABLE_DENSITY As Short = 6
    Const ACTIVITY_TABLE_ZFACTOR As Short = 7
    Const ACTIVITY_TABLE_TOOLING As Short = 8
    Const NOREADING_RETRIES As Short = 10
End Class
