Imports System.Drawing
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

    <Fact>
    Public Sub PrintedBoxPlotAndCurvesFollowEachPlayerWhenTheFirstSlotIsEmpty()
        Gui.Run(Sub()
                    Directory.SetCurrentDirectory(Gui.NewFolder())
                    ' Cy's seven amounts have hinges 0 and 20 about a median of 10.
                    Gui.WriteSeason(1, ",Ann,Bob,Cy", "G1,,0,0,0", "G2,,0,0,0", "G3,,0,0,0", "G4,,0,0,10", "G5,,0,0,20", "G6,,0,0,20", "G7,,5,-5,20")
                    Dim Program = Gui.StartProgram(Directory.GetCurrentDirectory())
                    Gui.Click(Program.ReportsButton)
                    For Report = 3 To 6
                        Gui.Click(Program.RightArrow)
                    Next
                    Dim BoxPlot = PrintedPage(Program, Program.PrintReport6)
                    Gui.Click(Program.RightArrow)
                    Dim Curves = PrintedPage(Program, Program.PrintReport7)
                    ' The median is a blue bar across the red box, which runs from hinge to hinge.
                    Dim Plot = Enumerable.Range(250, 290)
                    Dim Cy = Enumerable.Range(240, 670).Last(Function(X) Plot.Any(Function(Y) BoxPlot.GetPixel(X, Y).ToArgb() = Color.Blue.ToArgb())) - 5
                    Dim Box = Plot.Where(Function(Y) BoxPlot.GetPixel(Cy, Y).ToArgb() = Color.Red.ToArgb()).ToList()
                    Dim Median = Plot.First(Function(Y) BoxPlot.GetPixel(Cy, Y).ToArgb() = Color.Blue.ToArgb())
                    Assert.InRange((Median - Box.Min()) / (Box.Max() - Box.Min()), 0.45, 0.55)
                    ' The legend has a row for each of the three players, from Ann's red one down to Cy's.
                    Assert.True(ShowsText(Curves, "Cy", New Font("Arial", 8), 885))
                End Sub)
    End Sub

    ''' <summary>The page that Print makes of Document, drawn into a landscape picture instead of sent to the printer.</summary>
    Private Function PrintedPage(ByVal Program As Form1, ByVal Document As Printing.PrintDocument) As Bitmap
        Dim Pages As New PagePicture
        Document.PrintController = Pages
        Gui.Click(Program.PrintButton)
        Return Pages.Page
    End Function

    ''' <summary>A printer that draws the page into a picture.</summary>
    Private Class PagePicture
        Inherits Printing.PrintController
        Public ReadOnly Page As New Bitmap(1169, 827)
        Public Overrides Function OnStartPage(ByVal Document As Printing.PrintDocument, ByVal e As Printing.PrintPageEventArgs) As Graphics
            Dim Pen = Graphics.FromImage(Page)
            Pen.Clear(Color.White)
            Return Pen
        End Function
    End Class

    Private Function Poppler(ByVal Tool As String, ByVal Pdf As String, ByVal Rest As String) As String
        Dim Run = Process.Start(New ProcessStartInfo(Tool, """" & Pdf & """" & Rest) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Output = Run.StandardOutput.ReadToEnd()
        Run.WaitForExit()
        Return Output
    End Function

End Class
