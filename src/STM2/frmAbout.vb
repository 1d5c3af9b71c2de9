' About dialog that fills its labels on load from the application's assembly info, the
' executable's last-write date and its install directory, and closes when OK is clicked.
Option Strict Off
Option Explicit On

Friend Class frmAbout
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		Me.Close()
		
	End Sub
	
	Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Text = "About " & My.Application.Info.ProductName
		_lblAbout_0.Text = My.Application.Info.ProductName
		' Minor and Revision are appended with no separator (2, 0, 7 gives "Version 2.07"); the
		' second line is the executable's last-write time in the current culture's short date
		' pattern.
		_lblAbout_1.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & My.Application.Info.Version.Revision & vbCrLf & System.IO.File.GetLastWriteTime(System.Windows.Forms.Application.ExecutablePath).ToString("d")
		_lblAbout_2.Text = My.Application.Info.Copyright

		_lblAbout_9.Text = "Directory: " & My.Application.Info.DirectoryPath
        Me.Show()
		
	End Sub
End Class
