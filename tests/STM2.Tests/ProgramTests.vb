''' <summary>
''' Drives the main form through Ui.Main, which resets it to the shipped setup before every test.
''' Setup files, the channels table and the reading timer are each checked against the shared
''' globals (glRunNum, gsChanSN, gsChanName, gdRdgs and the others) and against the grid and graphs.
''' Table edits are taken when a control is left, so tests raise OnEnter, change the value, then
''' raise OnLeave through Ui.Raise. Message boxes are answered by Ui, and their text is read back
''' from Ui.Notices.
''' </summary>
Public Class ProgramTests
    Private ReadOnly temp As String = IO.Path.GetTempPath()

    <Fact>
    Public Sub SetupFileReachesTheFormAndSavesBackTheSame()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   Dim cfg As String = IO.Path.Combine(temp, "stm2-in.cfg")
                   Dim saved As String = "stm2-saved.cfg"
                   ' Each Replace changes one setting while leaving the rest of the file byte for
                   ' byte, so the saved file can be compared with this text as a whole.
                   Dim text As String = IO.File.ReadAllText(Ui.ShippedSetup) _
                       .Replace("RunNum=1", "RunNum=42").Replace("Rate Graph Title=Rate", "Rate Graph Title=Deposition") _
                       .Replace("Sensor 2=Sensor 2;1000;100;10000;;False", "Sensor 2=Gold;19300;381;8500;AB12;True")
                   IO.File.WriteAllText(cfg, text)

                   main.IniRead(cfg)
                   Assert.Equal(42, glRunNum)
                   Assert.Equal("Deposition", main.rateGraph.mainTitle)
                   ' Only Sensor 2 is marked True, and the grid holds only shown channels, so
                   ' there is exactly one row.
                   Dim row As DataGridViewRow = main.gridView.Rows.Cast(Of DataGridViewRow).Single()
                   Assert.Equal("Gold", row.Cells("qpname").Value)
                   Assert.Equal("AB12", row.Cells("sn").Value)
                   ' The file keeps scaled integers: density 19300/1000 = 19.300, z-ratio 381/1000
                   ' = 0.381, and tooling 8500/100 = 85.000.
                   Assert.Equal("19.300", row.Cells("density").Value)
                   Assert.Equal("0.381", row.Cells("zratio").Value)
                   Assert.Equal("85.000", row.Cells("tooling").Value)

                   ' A bare name is saved in the program's folder, and IniWrite gives back the path.
                   main.IniWrite(saved)
                   Assert.Equal(text, IO.File.ReadAllText(saved))
                   ' A full path is saved as given.
                   Dim full As String = IO.Path.Combine(temp, "stm2-full.cfg")
                   ' The file is deleted first, so the check reads what this save wrote rather
                   ' than a file left from an earlier run.
                   IO.File.Delete(full)
                   main.IniWrite(full)
                   ' An empty Notices list means no message box opened during the save.
                   Assert.Empty(Ui.Notices)
                   Assert.Equal(text, IO.File.ReadAllText(full))
                   ' A yes/no key that is missing, with an empty default, reads as no.
                   Assert.False(New iniFile(cfg).ReadIniBool("Graph", "No Such Key", ""))
               End Sub)
    End Sub

    <Fact>
    Public Sub SetupFileWithShownChannelsLoadsBeforeAnySearch()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   Dim cfg As String = IO.Path.Combine(temp, "stm2-shown.cfg")
                   IO.File.WriteAllText(cfg, IO.File.ReadAllText(Ui.ShippedSetup) _
                       .Replace("Sensor 1;1000;100;10000;;False", "Sensor 1;1000;100;10000;;True") _
                       .Replace("Sensor 3;1000;100;10000;;False", "Sensor 3;1000;100;10000;AB12;True"))
                   ' As at start: no serial number read yet, and no search run.
                   gQPodV2 = New Nortadex.thinfilm.STM2
                   ' This holds eight Nothing entries; after loading, each channel without a
                   ' serial number reads as an empty string.
                   gsChanSN = New String(7) {}

                   main.IniRead(cfg)
                   Assert.Empty(Ui.Notices)
                   Assert.Equal({"", "", "AB12", "", "", "", "", ""}, gsChanSN)
                   ' The shown channels, Sensor 1 and Sensor 3, are indices 0 and 2, and the grid
                   ' keeps them in that order.
                   Assert.Equal({"0", "2"}, main.gridView.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("id").Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub ShowBoxAddsAndRemovesTheChannelsGridRow()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   Dim show As CheckBox = main.qpodsRows(2, remain.QPODS_TABLE_SHOW)
                   ' Ticking Show adds that channel's row to the grid, and clearing the tick
                   ' removes it again.
                   show.Checked = True
                   Assert.Equal("2", main.gridView.Rows.Cast(Of DataGridViewRow).Single().Cells("id").Value)
                   show.Checked = False
                   Assert.Equal(0, main.gridView.RowCount)
               End Sub)
    End Sub

    <Fact>
    Public Sub ChannelNameEditedInTheTableReachesTheGridAndBlankIsRefused()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   CType(main.qpodsRows(7, remain.QPODS_TABLE_SHOW), CheckBox).Checked = True
                   Dim name As TextBox = main.qpodsRows(7, remain.QPODS_TABLE_NAME)
                   ' OnEnter comes first, mirroring focus order; the name held at that point is
                   ' what a refused blank is put back to.
                   Ui.Raise(name, "OnEnter")
                   name.Text = "Copper"
                   Ui.Raise(name, "OnLeave")
                   Assert.Equal("Copper", gsChanName(7))
                   Assert.Equal("Copper", main.gridView.Rows(0).Cells("qpname").Value)
                   ' The channel can then be found by its new name.
                   Assert.Equal(7, main.qpodIndexOf("Copper"))

                   Ui.Raise(name, "OnEnter")
                   name.Text = " "
                   Ui.Raise(name, "OnLeave")
                   Assert.Contains("Name can't be blank.", Ui.Notices)
                   Assert.Equal("Copper", name.Text)
                   Assert.Equal("Copper", gsChanName(7))
               End Sub)
    End Sub

    <Fact>
    Public Sub SerialNumberTypedForAChannelIsKeptAndOneInUseOnAnotherIsRefused()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   Dim first As ComboBox = main.qpodsRows(1, remain.QPODS_TABLE_SN)
                   Dim second As ComboBox = main.qpodsRows(2, remain.QPODS_TABLE_SN)
                   ' Typed, as a user types: no list entry stays selected.
                   Ui.Raise(first, "OnEnter")
                   ' With no entry selected, Text is free-typed; the lowercase ab12 is stored in
                   ' capitals.
                   first.SelectedIndex = -1
                   first.Text = "ab12"
                   Ui.Raise(first, "OnLeave")
                   Assert.Equal("AB12", gsChanSN(1))

                   Ui.Raise(second, "OnEnter")
                   second.SelectedIndex = -1
                   second.Text = "AB12"
                   Ui.Raise(second, "OnLeave")
                   Assert.Equal({"AB12 is Enabled on another channel"}, Ui.Notices)
                   Assert.Equal("", gsChanSN(2))
                   ' A refused serial number is cleared from the box and never reaches gsChanSN,
                   ' while the channel already using it keeps it.
                   Assert.Equal("", second.Text)
                   Assert.Equal("AB12", gsChanSN(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub LineColourChosenInTheTableReachesTheGraphs()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   Dim colour As ComboBox = main.qpodsRows(4, remain.QPODS_TABLE_LINECOLOR)
                   colour.SelectedIndex = colour.FindStringExact("Orchid")
                   For Each g As ALNENEX.ALNENEXGraph In {main.rateGraph, main.thickGraph, main.freqGraph}
                       Assert.Equal(Color.Orchid.ToArgb(), g.lines(4).color.ToArgb())
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadingsLeaveAChannelThatNoUnitServesUntouched()
        Ui.Run(Sub()
                   Dim main As remain = Ui.Main()
                   ' No unit answers to NOUNIT, and the rate is seeded so any write to it would
                   ' show.
                   gsChanSN(5) = "NOUNIT"
                   CType(main.qpodsRows(5, remain.QPODS_TABLE_SHOW), CheckBox).Checked = True
                   gdRdgs(5, RDG_RATE) = 123
                   ' Pumping lets the form's timers run as they would between readings.
                   Ui.Pump(500)
                   Assert.False(gbChanActive(5))
                   Assert.False(gbRdgNew(5))
                   ' The seeded 123 survives, and the grid cell stays empty, so nothing was read
                   ' or shown for this channel.
                   Assert.Equal(123, gdRdgs(5, RDG_RATE))
                   Assert.Null(main.gridView.Rows(0).Cells("rate").Value)
               End Sub)
    End Sub
End Class
