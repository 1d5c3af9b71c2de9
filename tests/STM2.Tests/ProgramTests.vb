Public Class ProgramTests
    <Fact>
    Public Sub StartsWithTheSetupFile()
        Ui.Run(Sub()
                   Dim main As remain = STM2.My.MyProject.Forms.remain
                   main.Show()
                   Ui.Pump(2000)
               End Sub)
    End Sub
End Class
