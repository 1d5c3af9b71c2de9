Public Class help_viewer
    Private docComplete As Boolean = False
    Public onlinefile As String = My.Application.Info.DirectoryPath & "\QPodHelp.htm"
    Public localfile As String = My.Application.Info.DirectoryPath & "\QPodHelp.htm"
 
    Private Sub help_viewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim waitCount As Integer
        docComplete = False
        If onlinefile.StartsWith("http://") Then
            browser.Navigate(onlinefile)
        End If

        'Wait for load to complete

        waitCount = 10000
        ' Waits about 10 s at most: 10000 drops by 100 per 100 ms sleep. DoEvents lets the browser
        ' make progress on this thread.
        While browser.ReadyState = WebBrowserReadyState.Loading And waitCount >= 0
            System.Threading.Thread.Sleep(100)

            System.Windows.Forms.Application.DoEvents()
            waitCount -= 100
        End While


        ' The local file is loaded when the wait ran out or no page finished loading, as when
        ' onlinefile is no web address.
        If waitCount < 0 OrElse Not docComplete Then
            If System.IO.File.Exists(localfile) = False Then
                MsgBox("help file NOT found at: " & localfile)
            Else
                browser.Navigate("file:///" & localfile)
            End If

        End If
    End Sub

    Private Sub browser_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles browser.DocumentCompleted
        docComplete = True
    End Sub
End Class
