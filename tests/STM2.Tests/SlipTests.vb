''' <summary>
''' Slips that gave wrong results.
''' </summary>
Public Class SlipTests
    <Fact>
    Public Sub RateFilterGrownKeepsItsAverage()
        Dim filter As New cFilter
        ' Pushing 4 and 6 into a filter of size 2 gives an average of 5; dividing by the new size
        ' 4 would give 2.5.
        filter.Size = 2
        filter.Push(4)
        filter.Push(6)
        filter.Size = 4
        Assert.Equal(5.0, filter.Average)
        ' Grown before it is full, it keeps the average of what was pushed.
        filter = New cFilter
        filter.Size = 4
        filter.Push(2)
        filter.Push(4)
        filter.Size = 6
        ' Two and four average 3; dividing by the new size 6 would give 1.
        Assert.Equal(3.0, filter.Average)
    End Sub

    <Fact>
    Public Sub GridEditChangesTheRowsOwnChannel()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   ' Only channel 1 is shown, so grid row 0 belongs to channel 1, not channel 0.
                   CType(main.qpodsRows(1, remain.QPODS_TABLE_SHOW), CheckBox).Checked = True
                   main.gridView.CurrentCell = main.gridView.Rows(0).Cells("qpname")
                   main.gridView.BeginEdit(True)
                   Dim editor As TextBox = main.gridView.EditingControl
                   Ui.Raise(editor, "OnEnter")
                   editor.Text = "Silver"
                   ' Losing focus hands the edited name on to the row's channel and to the table's
                   ' name box.
                   Ui.Raise(editor, "OnLostFocus")
                   main.gridView.EndEdit()
                   Assert.Equal("Silver", gsChanName(1))
                   Assert.Equal("Sensor 1", gsChanName(0))
                   Assert.Equal("Silver", CType(main.qpodsRows(1, remain.QPODS_TABLE_NAME), TextBox).Text)

                   ' Edited again, a blank name is refused and the editor shows the name again.
                   main.gridView.BeginEdit(True)
                   editor = main.gridView.EditingControl
                   Ui.Raise(editor, "OnEnter")
                   editor.Text = " "
                   ' Here focus really moves to another control instead of the event being raised
                   ' by hand.
                   main.txtRun.Focus()
                   Assert.Contains("Name can't be blank.", Ui.Notices)
                   ' The blank is refused, and the editor shows the kept name again.
                   Assert.Equal("Silver", editor.Text)
                   main.gridView.EndEdit()
                   Assert.Equal("Silver", gsChanName(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub SavingKeepsEachGraphsSolidZeroChoice()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   ' The two graphs get opposite values, so each saved setting must come from its
                   ' own graph.
                   main.thickGraph.yGridSolidZero = True
                   main.freqGraph.yGridSolidZero = False
                   main.IniWrite("stm2-saved.cfg")
                   Assert.True(STM2.My.MySettings.Default.thickSolidYZero)
                   Assert.False(STM2.My.MySettings.Default.freqSolidYZero)
               End Sub)
    End Sub

    <Fact>
    Public Sub EditLockFromTheSetupFileIsInEffectAndDisplaySettingsOpens()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   Dim cfg As String = IO.Path.Combine(IO.Path.GetTempPath(), "stm2-locked.cfg")
                   IO.File.WriteAllText(cfg, IO.File.ReadAllText(Ui.ShippedSetup) _
                       .Replace("Locked=0", "Locked=1").Replace("Sensor 1;1000;100;10000;;False", "Sensor 1;1000;100;10000;;True"))
                   ' Pointing the setting at this file is what the cancelled dialog falls back to.
                   STM2.My.MySettings.Default.Setup = cfg
                   ' Open Configuration; its file dialog is cancelled, so the current setup file is read.
                   main.mnuOpen.PerformClick()
                   Assert.Equal(1, gbEditLocked)
                   Assert.True(main.gridView.Rows(0).Cells("qpname").ReadOnly)
                   CType(main.qpodsRows(2, remain.QPODS_TABLE_SHOW), CheckBox).Checked = True
                   ' A row shown after loading is read-only too, so the lock covers rows added
                   ' later.
                   Assert.True(main.gridView.Rows.Cast(Of DataGridViewRow).All(Function(r) r.Cells("density").ReadOnly))

                   main.DisplaySettingsToolStripMenuItem.PerformClick()
                   Dim display As DisplaySettings = STM2.My.MyProject.Forms.DisplaySettings
                   Assert.True(display.chkLock.Checked)
                   ' Closing the form keeps it from staying open into later tests.
                   display.Close()
               End Sub)
    End Sub
End Class
