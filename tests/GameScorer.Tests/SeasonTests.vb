Imports System.IO
Imports Game_Scorer

Public Class SeasonTests

    <Fact>
    Public Sub FirstSeasonIsCheckedThenSavedAsNew()
        Gui.Run(Sub()
                    Dim Program = Gui.StartProgram(Gui.NewFolder())
                    Program.SeasonPeriod.Text = ""
                    Gui.Click(Program.SaveAsNewButton)
                    Program.SeasonTitle.Text = "Friday Poker"
                    Gui.Click(Program.SaveAsNewButton)
                    Program.SeasonPeriod.Text = "January - June 2026"
                    Gui.Click(Program.SaveAsNewButton)
                    ' A picture that another program holds open cannot be opened.
                    Using InUse As New FileStream("Logo5.jpg", FileMode.Open, FileAccess.Read, FileShare.Read)
                        Gui.Answers.Enqueue(Sub(Dialog) Gui.ChooseFile(Program.OpenLogoFileDialog, "Logo5.jpg"))
                        Gui.Click(Program.LogoButton5)
                    End Using
                    Gui.Click(Program.LogoButton2)
                    Program.Player1.Text = "Ann"
                    Gui.Click(Program.SaveAsNewButton)
                    Program.Player3.Text = "Bob"
                    Gui.Click(Program.SaveAsNewButton)
                    Assert.Equal({"Please enter a title to be used for this season.",
                                  "Please enter the time period for the season.",
                                  "Please select a logo if you wish to use this feature.",
                                  "Logo image specified can not be opened.",
                                  "A season must have at leaset two players."},
                                 Gui.Seen.Skip(1).Where(Function(Shown) Shown.Contains("MessageBox")).Select(Function(Shown) Shown.Split("|"c)(1).Trim()))
                    Assert.True(File.Exists("SeasonFile1.dat"))
                    Assert.Equal(1, ActiveSeasonNo)
                    Program.Close()

                    Program = Gui.StartProgram(Directory.GetCurrentDirectory())
                    Assert.Equal("Update", GameMode)
                    Assert.Equal("Friday Poker", Program.GameTitle.Text)
                    Assert.Equal("Bob", Program.Player3Label.Text)
                    Assert.EndsWith("Logo2.jpg", Seasons(1).LogoImage)
                    Program.Close()
                End Sub)
    End Sub

End Class
