Imports Game_Scorer

Public Class StartTests

    <Fact>
    Public Sub EachStartCountsItselfAndAFirstStartOpensSetup()
        Gui.Run(Sub()
                    Dim Folder = Gui.NewFolder()
                    Dim Program = Gui.StartProgram(Folder)
                    ' The first start shows exactly one message, the first-run notice.
                    Assert.Contains("This is the first time you have run Game Scorer.", Gui.Seen.Single())
                    Assert.Equal("Setup", GameMode)
                    ' Setup mode shows the title, the period and all ten player boxes.
                    Assert.True(Program.SeasonTitle.Visible And Program.SeasonPeriod.Visible And Program.Player10.Visible)
                    Assert.NotNull(Program.LogoButton5.Image)
                    Program.Close()

                    Program = Gui.StartProgram(Folder)
                    ' The second start in the same folder reports its run count.
                    Assert.Contains("You are about to run Game Scorer for the 2nd time.", Gui.Seen.Single())
                    ' The test reads the control file with VB file number 1 and closes it right
                    ' after, before the program is closed.
                    FileOpen(1, "ControlIndex.dat", OpenMode.Input)
                    Dim FirstLine = DecryptString(LineInput(1))
                    FileClose(1)
                    Assert.Equal("This is the Account Index file for Game Scorer, version 1.2.", FirstLine)
                    Program.Close()
                End Sub)
    End Sub

End Class
