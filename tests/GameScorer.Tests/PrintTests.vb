Imports System.IO
Imports Game_Scorer

''' <summary>
''' Printing goes to the default printer; .ci/run makes that CUPS's PDF queue, which writes each
''' job as a PDF file in ~/PDF.
''' </summary>
Public Class PrintTests

    <Fact>
    Public Sub PrintWritesEveryPageOfTheReportShownWithTheSeasonsFigures()
        Dim Printed = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Directory.CreateDirectory(Printed)
        Dim Before = Directory.GetFiles(Printed, "*.pdf")
        Gui.Run(Sub()
                    Directory.SetCurrentDirectory(Gui.NewFolder())
                    ' Season 1's hinges are equal for both players, with one amount beyond them.
                    Gui.WriteSeason(1, "Ann,Bob", "G1,0,0", "G2,0,0", "G3,0,0", "G4,0,0", "G5,0,0", "G6,0,0", "G7,5,-5")
                    Gui.WriteSeason(2, "Ann,Bob", Enumerable.Range(1, 25).Select(Function(Game) "G" & Game & ",3,-3").ToArray())
                    Dim Program = Gui.StartProgram(Directory.GetCurrentDirectory())
                    Gui.Click(Program.ReportsButton)
                    Gui.Click(Program.PrintButton)
                    Gui.Click(Program.LeftArrow)
                    Gui.Click(Program.PrintButton)
                    ' Season 1's box plot, report 6.
                    Gui.Click(Program.DownArrow)
                    For Report = 1 To 3
                        Gui.Click(Program.LeftArrow)
                    Next
                    Gui.Click(Program.PrintButton)
                    Program.Close()
                End Sub)
        Dim Jobs As String() = {}
        For Wait = 1 To 60
            Jobs = Directory.GetFiles(Printed, "*.pdf").Except(Before).OrderBy(Function(Job) File.GetLastWriteTime(Job)).ToArray()
            If Jobs.Length = 3 Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Threading.Thread.Sleep(1000)
        Assert.Equal(3, Jobs.Length)
        ' Report 2 runs to two pages of games, reports 1 and 6 to one.
        Assert.Contains("Pages:           2", Poppler("pdfinfo", Jobs(0), ""))
        Assert.Contains("Pages:           1", Poppler("pdfinfo", Jobs(1), ""))
        Assert.Contains("Pages:           1", Poppler("pdfinfo", Jobs(2), ""))
        Dim Report2 = Poppler("pdftotext", Jobs(0), " -")
        Assert.True(Report2.Contains("75.00") And Report2.Contains("(75.00)") And Report2.Contains("G25") And Report2.Contains("G1" & vbLf))
        Assert.Contains("Season 1", Poppler("pdftotext", Jobs(1), " -"))
        Assert.Contains("Box Plot Showing The Descriptive Statistics", Poppler("pdftotext", Jobs(2), " -"))
    End Sub

    Private Function Poppler(ByVal Tool As String, ByVal Pdf As String, ByVal Rest As String) As String
        Dim Run = Process.Start(New ProcessStartInfo(Tool, """" & Pdf & """" & Rest) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Output = Run.StandardOutput.ReadToEnd()
        Run.WaitForExit()
        Return Output
    End Function

End Class
