Imports System.Drawing
Imports System.IO
Imports Game_Scorer

''' <summary>
''' Season 1: Ann's amounts -6, -6, 2, 10 add up to 0 (mean 0, median -2, mode -6, standard
''' deviation 7.66); Bob's 6, 6, -2, -20 (12.26); Cy's 0, 0, 0, 10 (5). Season 2: twelve games
''' that Ann wins by 1 from Bob.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' The season files have to be in the working folder before StartProgram opens the program
    ''' there.
    ''' </summary>
    Private Function StartWithSeasons() As Form1
        Directory.SetCurrentDirectory(Gui.NewFolder())
        ' WriteSeason pads each record to fixed width. "Ann,Bob,Cy" has 3 names and gets 11 - 3 =
        ' 8 commas, which leaves player slots 4 to 10 empty. "Park,-6,6,0" has 4 fields and also
        ' gets 12 - 4 = 8 commas.
        Gui.WriteSeason(1, "Ann,Bob,Cy", "Park,-6,6,0", "Pub,-6,6,0", "Club,2,-2,0", "Home,10,-20,10")
        ' Every game is 1 to Ann and -1 to Bob, so over twelve games the totals are 12 and -12.
        Gui.WriteSeason(2, "Ann,Bob", Enumerable.Range(1, 12).Select(Function(Game) "G" & Game & ",1,-1").ToArray())
        Return Gui.StartProgram(Directory.GetCurrentDirectory())
    End Function

    <Fact>
    Public Sub Report1ListsEachSeason()
        Gui.Run(Sub()
                    ' The Reports button opens report 2. For Number 1, DrawnReport makes no right
                    ' clicks and presses LeftArrow once.
                    Dim Drawn = DrawnReport(StartWithSeasons(), 1)
                    Dim Small As New Font("Arial", 8)
                    ' ShowsText tries every row from 200 down, so only the column is fixed: 90 for
                    ' the season titles and 480 for the name.
                    Assert.True(ShowsText(Drawn, "Season 1", Small, 90) And ShowsText(Drawn, "Season 2", Small, 90))
                    Assert.True(ShowsText(Drawn, "Cy", Small, 480))
                End Sub)
    End Sub

    <Fact>
    Public Sub Report2TotalsAveragesAndScrollsTheGames()
        Gui.Run(Sub()
                    Dim Program = StartWithSeasons()
                    Dim Drawn = DrawnReport(Program, 2)
                    Dim Bold As New Font("Arial", 8, FontStyle.Bold)
                    ' Amounts are drawn as the program's cash format gives them, padded to the right.
                    Assert.True(ShowsText(Drawn, ChangeToCashFormat("12"), Bold, 280) And ShowsText(Drawn, ChangeToCashFormat("-12"), Bold, 338))
                    ' Averaged over twelve games, totals of 12 and -12 give 1 and -1.
                    Assert.True(ShowsText(Drawn, ChangeToCashFormat("1"), Bold, 280) And ShowsText(Drawn, ChangeToCashFormat("-1"), Bold, 338))
                    Assert.True(ShowsText(Drawn, "G12", New Font("Arial", 8), 150))
                    ' GraphicsChart still points at Drawn, so ScrollUp redraws into the same
                    ' picture, and the next check sees the scrolled list.
                    Gui.Click(Program.ScrollUp)
                    Assert.False(ShowsText(Drawn, "G12", New Font("Arial", 8), 150))
                End Sub)
    End Sub

    <Fact>
    Public Sub Report3DrawsTheDeviationOfAPlayerWhoseAmountsAddUpToZero()
        Gui.Run(Sub()
                    Dim Program = StartWithSeasons()
                    ' The reports start on season 2, as the report 6 test shows; one DownArrow
                    ' moves to season 1, whose three players these figures use.
                    Gui.Click(Program.DownArrow)
                    Dim Drawn = DrawnReport(Program, 3)
                    ' Modes -6, 6, 0 and deviations 7.66, 12.26, 5 are lines across the players;
                    ' Cy's mode of 0 is the zero line.
                    Dim Mode = Runs(Drawn, Color.Green).Single()
                    Dim Deviation = Runs(Drawn, Color.Orange).Single()
                    ' Larger Y lies lower on screen. Cy's column at the right end of the run holds
                    ' only the zero line, and Ann's -6 line lies below it.
                    Dim Zero = Enumerable.Range(Mode.Top, Mode.Height).Last(Function(Y) Drawn.GetPixel(Mode.Right - 1, Y).ToArgb() = Color.Green.ToArgb())
                    Dim AnnMode = Enumerable.Range(Mode.Top, Mode.Height).First(Function(Y) Drawn.GetPixel(Mode.Left, Y).ToArgb() = Color.Green.ToArgb())
                    Dim AnnDeviation = Enumerable.Range(Deviation.Top, Deviation.Height).First(Function(Y) Drawn.GetPixel(Deviation.Left, Y).ToArgb() = Color.Orange.ToArgb())
                    ' Ann's deviation 7.66 is drawn above zero and her mode -6 below it, so the
                    ' ratio should be 7.66 / 6 ≈ 1.28. The ±0.05 allows for line thickness.
                    Assert.InRange((Zero - AnnDeviation) / (AnnMode - Zero), 7.66 / 6 - 0.05, 7.66 / 6 + 0.05)
                End Sub)
    End Sub

    <Fact>
    Public Sub Report4BarsTheDeviationOfAPlayerWhoseAmountsAddUpToZero()
        Gui.Run(Sub()
                    Dim Program = StartWithSeasons()
                    Gui.Click(Program.DownArrow)
                    Dim Drawn = DrawnReport(Program, 4)
                    Dim Deviations = Runs(Drawn, Color.Orange)
                    Dim AnnMode = Runs(Drawn, Color.Green).First()
                    ' There is one orange bar for each of the three players, and the first green
                    ' run is Ann's mode bar of height 6.
                    Assert.Equal(3, Deviations.Count)
                    Assert.InRange(Deviations(0).Height / AnnMode.Height, 7.66 / 6 - 0.05, 7.66 / 6 + 0.05)
                End Sub)
    End Sub

    <Fact>
    Public Sub Report5SharesTheDeviationPieByEachPlayersDeviation()
        Gui.Run(Sub()
                    Dim Program = StartWithSeasons()
                    Gui.Click(Program.DownArrow)
                    Dim Drawn = DrawnReport(Program, 5)
                    ' Only this square around the pie is counted, so the legend's colours are kept
                    ' out of the totals.
                    Dim Pie = Drawn.Clone(New Rectangle(640, 320, 150, 150), Drawn.PixelFormat)
                    Dim Ann = Count(Pie, Color.Red), Bob = Count(Pie, Color.Blue), Cy = Count(Pie, Color.Green)
                    ' The deviations add to 7.66 + 12.26 + 5 = 24.92, so Ann's red share should be
                    ' 7.66 / 24.92 ≈ 0.31.
                    Assert.InRange(Ann / (Ann + Bob + Cy), 7.66 / 24.92 - 0.02, 7.66 / 24.92 + 0.02)
                End Sub)
    End Sub

    <Fact>
    Public Sub Report6BoxesEqualAmountsAndPutsOutliersOnTheirOwnSideOfZero()
        Gui.Run(Sub()
                    Directory.SetCurrentDirectory(Gui.NewFolder())
                    ' Ann has seven -20s and one -5, and Bob the same amounts with the sign
                    ' turned.
                    Gui.WriteSeason(1, "Ann,Bob", Enumerable.Repeat("Pub,-20,20", 7).Concat({"Club,-5,5"}).ToArray())
                    Gui.WriteSeason(2, "Cy", "G1,0", "G2,0", "G3,0", "G4,10", "G5,20", "G6,20", "G7,20")
                    Dim Program = Gui.StartProgram(Directory.GetCurrentDirectory())
                    Dim Drawn = DrawnReport(Program, 6)
                    ' Only the start dialog may appear; an error message here would be a second
                    ' entry.
                    Assert.Single(Gui.Seen)
                    ' Cy's seven amounts have hinges 0 and 20 about a median of 10: the blue median
                    ' bar halves the red box.
                    Dim Box = Runs(Drawn, Color.Red).Single()
                    ' With hinges 0 and 20 and a median of 10, the median bar sits at (10 - 0) /
                    ' (20 - 0) = 0.5 of the box.
                    Assert.InRange((Runs(Drawn, Color.Blue).Single().Top - Box.Top) / (Box.Bottom - Box.Top), 0.45, 0.55)
                    Gui.Click(Program.DownArrow)
                    ' Each player's median is a blue bar, -20 below zero and 20 above; the outliers
                    ' -5 and 5 lie between their median and zero.
                    Dim Medians = Runs(Drawn, Color.Blue)
                    Dim Outliers = Runs(Drawn, Color.Red)
                    ' The medians are -20 and 20, so zero lies halfway between their rows. The
                    ' first blue run is Ann's, below zero, with the larger Y.
                    Dim Zero = (Medians.First().Top + Medians.Last().Top) \ 2
                    ' Ann's -5 outlier must fall between zero and her median; InRange takes the
                    ' lower Y first.
                    Assert.InRange(Outliers.First().Top, Zero, Medians.First().Top)
                    ' Bob's 5 outlier must fall between his median, higher up with the smaller Y,
                    ' and zero.
                    Assert.InRange(Outliers.Last().Bottom, Medians.Last().Top, Zero)
                End Sub)
    End Sub

    <Fact>
    Public Sub Report7PlotsTheLargestAmountWhenAPlayerSlotIsEmpty()
        Gui.Run(Sub()
                    Directory.SetCurrentDirectory(Gui.NewFolder())
                    ' Slot 2 has a blank name and blank amounts, so Cy sits in the third slot.
                    Gui.WriteSeason(1, "Ann,,Cy", "Pub,0,,0", "Club,5,,0", "Home,17,,0")
                    Dim Drawn = DrawnReport(Gui.StartProgram(Directory.GetCurrentDirectory()), 7)
                    Assert.Single(Gui.Seen)
                    ' Classes of 3 from -1: Ann's 0, 5 and 17 fall in classes 0, 2 and 6, each a
                    ' point one count up; Cy's three 0s are one point three counts up.
                    Dim Baseline = Runs(Drawn, Color.Red).Max(Function(Run) Run.Bottom)
                    Dim AnnTop = Runs(Drawn, Color.Red).Min(Function(Run) Run.Top)
                    Dim CyTop = Runs(Drawn, Color.Blue).Min(Function(Run) Run.Top)
                    ' Class k is tested at column 167 + 74k + 4, within the six rows from AnnTop.
                    ' For example, class 2 is tested at column 319.
                    Dim Peaks = Enumerable.Range(0, 9).Where(Function(Class_) Enumerable.Range(AnnTop, 6).Any(Function(Y) Drawn.GetPixel(167 + 74 * Class_ + 4, Y).ToArgb() = Color.Red.ToArgb())).ToArray()
                    Assert.Equal({0, 2, 6}, Peaks)
                    ' Cy's point stands three counts up against Ann's one, so the ratio is about
                    ' 3.
                    Assert.InRange((Baseline - CyTop) / (Baseline - AnnTop), 2.8, 3.2)
                End Sub)
    End Sub

    <Fact>
    Public Sub Report8NamesEachSeasonsChampionAndTheLargestWinAndLoss()
        Gui.Run(Sub()
                    Dim Drawn = DrawnReport(StartWithSeasons(), 8)
                    Dim Small As New Font("Arial", 8)
                    ' Season 1's totals are Ann 0, Bob -10 and Cy 10, so Cy leads with 10.00; in
                    ' season 2 Ann leads with 12.00.
                    Assert.True(ShowsText(Drawn, "Cy", Small, 200) And ShowsText(Drawn, "10.00", Small, 340))
                    Assert.True(ShowsText(Drawn, "Ann", Small, 200) And ShowsText(Drawn, "12.00", Small, 340))
                End Sub)
    End Sub

    <Fact>
    Public Sub AnAmountThatIsNotANumberMakesTheReportUnavailable()
        Gui.Run(Sub()
                    Directory.SetCurrentDirectory(Gui.NewFolder())
                    ' Ann's amount "ten" cannot be read as a number.
                    Gui.WriteSeason(1, "Ann,Bob", "Pub,ten,-10")
                    DrawnReport(Gui.StartProgram(Directory.GetCurrentDirectory()), 3)
                    ' Last is the message raised when report 3 was asked for.
                    Assert.Contains("This report is not currently available.", Gui.Seen.Last())
                End Sub)
    End Sub

    <Fact>
    Public Sub ReportsFromTheUpdateScreenAndFromReport8ShowWhole()
        Gui.Run(Sub()
                    Dim Program = StartWithSeasons()
                    Gui.Click(Program.ReportsButton)
                    ' The first check is report 2, reached straight from the update screen.
                    ShowsWhole(Program)
                    ' Left from report 2 to report 8, whose pictures are hidden on the way right to report 1.
                    Gui.Click(Program.LeftArrow)
                    Gui.Click(Program.LeftArrow)
                    ShowsWhole(Program)
                    Gui.Click(Program.RightArrow)
                    ShowsWhole(Program)
                End Sub)
    End Sub

    ''' <summary>What the screen shows of the report area, inside its edge, holds none of the form's own colour.</summary>
    Private Sub ShowsWhole(ByVal Program As Form1)
        ' Paint messages get about half a second to run, so the screen shows the finished drawing
        ' before it is captured.
        For Pass = 1 To 10
            Threading.Thread.Sleep(50)
            Application.DoEvents()
        Next
        Using Screen As New Bitmap(740, 380), Capture = Graphics.FromImage(Screen)
            Capture.CopyFromScreen(Program.PointToScreen(New Point(86, 206)), Point.Empty, Screen.Size)
            ' The 740 by 380 area starts at client point (86, 206). Any point of the form's
            ' BackColor there means the report left a gap and the form shows through.
            Assert.Equal(0, Count(Screen, Program.BackColor))
        End Using
    End Sub

End Class
