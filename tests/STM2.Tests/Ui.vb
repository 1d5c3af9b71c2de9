Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' form work on one UI thread, as the program runs it, and answers the message
''' boxes and dialogs that the program opens, keeping their text in Notices.
''' </summary>
Friend Module Ui
    Public Notices As New List(Of String)
    ''' <summary>
    ''' The setup file that the build places beside the program.
    ''' </summary>
    Public ReadOnly ShippedSetup As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "STM2.cfg")
    Private host As Form
    Private answered As Form

    Private Sub Start()
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                host = New Form()
                                host.CreateControl()
                                Dim h As IntPtr = host.Handle
                                Dim closer As New Windows.Forms.Timer With {.Interval = 200}
                                AddHandler closer.Tick, AddressOf AnswerDialogs
                                closer.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>
    ''' Runs action on the UI thread and passes on what it throws.
    ''' </summary>
    Public Sub Run(action As Action)
        If host Is Nothing Then Start()
        Dim err As Exception = Nothing
        host.Invoke(Sub()
                        Try
                            action()
                        Catch ex As Exception
                            err = ex
                        End Try
                    End Sub)
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>
    ''' Lets the UI thread's timers and messages run for ms milliseconds; call it from Run.
    ''' </summary>
    Public Sub Pump(ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        While Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Answers each modal dialog, a message box or a common dialog, with its accept button.
    ''' </summary>
    ''' <summary>
    ''' Shows the program's main window once, as MyApplication does, and lets its first tick run;
    ''' then, as Open Configuration does, reads the shipped setup file into it again.
    ''' </summary>
    Public Function Main() As remain
        Dim f As remain = STM2.My.MyProject.Forms.remain
        If Not f.Visible Then
            f.Show()
            Pump(1500)
        End If
        If glRunMode <> MODE_STOP Then f._cmdFSwitch_0.PerformClick()
        f.IniRead(ShippedSetup)
        f.FormInit()
        f.View = VIEW_STM
        Notices.Clear()
        Return f
    End Function

    ''' <summary>
    ''' Raises a control's event as its On... method does, e.g. Raise(box, "OnLeave").
    ''' </summary>
    Public Sub Raise(c As Control, method As String, Optional args As EventArgs = Nothing)
        c.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {If(args, EventArgs.Empty)})
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal Then
                Dim text As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Notices.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                ' A dialog that its accept button left open, such as a file dialog with no file, is cancelled.
                If f.AcceptButton Is Nothing Or f Is answered Then f.Close() Else f.AcceptButton.PerformClick()
                answered = f
            End If
        Next
    End Sub
End Module
