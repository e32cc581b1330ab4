Imports System.IO
Imports Game_Scorer

Public Class SeasonTests

    <Fact>
    Public Sub FirstSeasonIsCheckedThenSavedAsNew()
        Gui.Run(Sub()
                    ' A fresh empty folder means the program starts with no season, so the Setup
                    ' form is what these fields and buttons belong to.
                    Dim Program = Gui.StartProgram(Gui.NewFolder())
                    ' The title is still empty here as well, so the first click must report the
                    ' title; the check order is title, then period, then logo, then players.
                    Program.SeasonPeriod.Text = ""
                    Gui.Click(Program.SaveAsNewButton)
                    Program.SeasonTitle.Text = "Friday Poker"
                    Gui.Click(Program.SaveAsNewButton)
                    Program.SeasonPeriod.Text = "January - June 2026"
                    ' With a title and a period but no logo picked, this click raises the logo
                    ' message.
                    Gui.Click(Program.SaveAsNewButton)
                    ' A picture that another program holds open cannot be opened.
                    Using InUse As New FileStream("Logo5.jpg", FileMode.Open, FileAccess.Read, FileShare.Read)
                        ' The queued answer runs when the next dialog appears and picks Logo5.jpg
                        ' from the current folder as the file.
                        Gui.Answers.Enqueue(Sub(Dialog) Gui.ChooseFile(Program.OpenLogoFileDialog, Path.GetFullPath("Logo5.jpg")))
                        Gui.Click(Program.LogoButton5)
                    End Using
                    ' Choosing the second logo succeeds, and the restart later confirms Logo2.jpg
                    ' was stored.
                    Gui.Click(Program.LogoButton2)
                    Program.Player1.Text = "Ann"
                    Gui.Click(Program.SaveAsNewButton)
                    ' Player 2 stays blank; filling Player 3 is enough to reach two players, and
                    ' the restart shows Bob kept in the third slot.
                    Program.Player3.Text = "Bob"
                    Gui.Click(Program.SaveAsNewButton)
                    ' Seen is skipped past its first entry, the first-run notice, and only
                    ' MessageBox entries count, taking the text after the first bar; six save
                    ' clicks give five messages because the last save passes every check.
                    Assert.Equal({"Please enter a title to be used for this season.",
                                  "Please enter the time period for the season.",
                                  "Please select a logo if you wish to use this feature.",
                                  "Logo image specified can not be opened.",
                                  "A season must have at leaset two players."},
                                 Gui.Seen.Skip(1).Where(Function(Shown) Shown.Contains("MessageBox")).Select(Function(Shown) Shown.Split("|"c)(1).Trim()))
                    Assert.True(File.Exists("SeasonFile1.dat"))
                    Assert.Equal(1, ActiveSeasonNo)
                    Program.Close()

                    ' Reopening the folder where the season file was written shows the saved
                    ' season rather than a first start.
                    Program = Gui.StartProgram(Directory.GetCurrentDirectory())
                    ' With a stored season the program opens in Update mode, not Setup.
                    Assert.Equal("Update", GameMode)
                    Assert.Equal("Friday Poker", Program.GameTitle.Text)
                    Assert.Equal("Bob", Program.Player3Label.Text)
                    Assert.EndsWith("Logo2.jpg", Seasons(1).LogoImage)
                    Program.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub SetupIsEditedThenSavedAndSavedAsNew()
        Gui.Run(Sub()
                    Directory.SetCurrentDirectory(Gui.NewFolder())
                    ' The season has players Ann and Bob and one game at Park where Ann won 5 and
                    ' Bob lost 5.
                    Gui.WriteSeason(1, "Ann,Bob", "Park,5,-5")
                    Dim Program = Gui.StartProgram(Directory.GetCurrentDirectory())
                    Gui.Click(Program.SetupButton)
                    Assert.Equal("Ann", Program.Player1.Text)
                    Program.Player2.Text = "Bea"
                    ' Save rewrites season 1 in place, so the restart finds Bea there.
                    Gui.Click(Program.SaveButton)
                    Program.Player1.Text = "Al"
                    ' Save As New keeps season 1 as saved and adds season 2 from the form, which
                    ' then becomes the active season.
                    Gui.Click(Program.SaveAsNewButton)
                    Assert.Equal(2, ActiveSeasonNo)
                    Program.Close()

                    Program = Gui.StartProgram(Directory.GetCurrentDirectory())
                    Assert.Equal(2, NoOfSeasons)
                    Assert.Equal({"Ann", "Bea", "Park"}, {Seasons(1).PlayersNames.Player1, Seasons(1).PlayersNames.Player2, Seasons(1).Events(1).EventLocation})
                    ' The new season takes the title still on the form and the edited names, but
                    ' none of season 1's games.
                    Assert.Equal({"Season 1", "Al", "Bea"}, {Seasons(2).Title, Seasons(2).PlayersNames.Player1, Seasons(2).PlayersNames.Player2})
                    Assert.Equal(0, Seasons(2).NoOfEvents)
                    Program.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub GamesAreCheckedThenSavedAndShownAfterARestart()
        Gui.Run(Sub()
                    Directory.SetCurrentDirectory(Gui.NewFolder())
                    Gui.WriteSeason(1, "Ann,Bob,Cy")
                    Dim Program = Gui.StartProgram(Directory.GetCurrentDirectory())
                    Assert.Equal("Update", GameMode)
                    ' Winnings of 10 against losses of 5 do not balance, giving the first message.
                    Program.Location1.Text = "Home"
                    Program.Amount1a.Text = "10"
                    Program.Amount1b.Text = "-5"
                    Gui.Click(Program.SaveButton)
                    ' 10000 is past the limit of 9999.99 either way.
                    Program.Amount1a.Text = "10000"
                    Program.Amount1b.Text = "-10000"
                    Gui.Click(Program.SaveButton)
                    ' Text that is not a number gets the same range message as an amount that is
                    ' too large.
                    Program.Amount1a.Text = "ten"
                    Program.Amount1b.Text = "-10"
                    Gui.Click(Program.SaveButton)
                    Program.Amount1a.Text = "10"
                    ' 10 - 4.50 - 5.50 = 0, so this save passes and adds no message.
                    Program.Amount1b.Text = "-4.50"
                    Program.Amount1c.Text = "-5.50"
                    Gui.Click(Program.SaveButton)
                    ' No filter is needed here: every entry after the first-run notice is a
                    ' message box.
                    Assert.Equal({"The total amount won and lost need to match.",
                                  "Amounts have to be in the range of +/- 9999.99.",
                                  "Amounts have to be in the range of +/- 9999.99.",
                                  "Amounts have to be in the range of +/- 9999.99."},
                                 Gui.Seen.Skip(1).Select(Function(Shown) Shown.Split("|"c)(1).Trim()))
                    Program.Close()

                    Program = Gui.StartProgram(Directory.GetCurrentDirectory())
                    ' Row 1 is kept blank for a new game, so the saved game shows in row 2, with
                    ' the amounts in the form they were typed.
                    Assert.Equal({"Home", "10", "-4.50", "-5.50"}, {Program.Location2.Text, Program.Amount2a.Text, Program.Amount2b.Text, Program.Amount2c.Text})
                    ' A space after the stored location is no change to save.
                    Program.Location2.Text = "Home "
                    Assert.False(Program.SaveButton.Visible)
                    Program.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub ScrollButtonsMoveThroughMoreGamesThanTheRowsHold()
        Gui.Run(Sub()
                    Directory.SetCurrentDirectory(Gui.NewFolder())
                    ' Twenty games G1 to G20, each with Ann winning 1 and Bob losing 1.
                    Gui.WriteSeason(1, "Ann,Bob", Enumerable.Range(1, 20).Select(Function(Game) "G" & Game & ",1,-1").ToArray())
                    Dim Program = Gui.StartProgram(Directory.GetCurrentDirectory())
                    ' Row 1 is blank and rows 2 to 18 show the newest games first, row k holding
                    ' G(22-k): row 2 G20, row 18 G4.
                    Assert.Equal({"", "G20", "G4"}, {Program.Location1.Text, Program.Location2.Text, Program.Location18.Text})
                    ' Each press shifts the rows one game older, so three presses move from
                    ' G(22-k) to G(19-k).
                    For Press = 1 To 3
                        Gui.Click(Program.ScrollUp)
                    Next
                    ' Row 1 now holds G18 and row 18 reaches G1, the oldest game.
                    Assert.Equal({"G18", "G1"}, {Program.Location1.Text, Program.Location18.Text})
                    ' One press down shifts back a row, giving G(20-k).
                    Gui.Click(Program.ScrollDown)
                    Assert.Equal({"G19", "G2"}, {Program.Location1.Text, Program.Location18.Text})
                    Program.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub ArrowsSwitchSeasonsAndEachKeepsItsOwnRows()
        Gui.Run(Sub()
                    Directory.SetCurrentDirectory(Gui.NewFolder())
                    Gui.WriteSeason(1, "Ann,Bob", "Park,5,-5")
                    Gui.WriteSeason(2, "Cy,Di", "Pub,2,-2", "Club,3,-3")
                    Dim Program = Gui.StartProgram(Directory.GetCurrentDirectory())
                    ' The program opens on the last season, showing its newest game, Club, in row
                    ' 2.
                    Assert.Equal({"Season 2", "Cy", "Club"}, {Program.GameTitle.Text, Program.Player1Label.Text, Program.Location2.Text})
                    ' No later season exists, so the up arrow is hidden.
                    Assert.False(Program.UpArrow.Visible)
                    ' Scrolling season 2 before switching is what lets the return trip show that
                    ' its offset was kept.
                    Gui.Click(Program.ScrollUp)
                    Gui.Click(Program.DownArrow)
                    ' Season 1 shows its own rows from the start, with Park in row 2, untouched by
                    ' season 2's scroll.
                    Assert.Equal({"Season 1", "Ann", "Park"}, {Program.GameTitle.Text, Program.Player1Label.Text, Program.Location2.Text})
                    Gui.Click(Program.UpArrow)
                    ' Back on season 2 the one-row scroll is still applied, so Club moves to row 1
                    ' and Pub to row 2.
                    Assert.Equal({"Season 2", "Club", "Pub"}, {Program.GameTitle.Text, Program.Location1.Text, Program.Location2.Text})
                    Program.Close()
                End Sub)
    End Sub

End Class
