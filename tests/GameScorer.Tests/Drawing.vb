Imports System.Drawing
Imports Game_Scorer

''' <summary>
''' Reads what a report drew: the program draws its reports through GraphicsChart, which a test
''' points at a picture; these look for the report's figures in it.
''' </summary>
Public Module Drawing

    ''' <summary>
    ''' Shows report Number of the season on screen, reached from the Reports button and the
    ''' right arrow as a user does, and returns the picture of the last report drawn.
    ''' </summary>
    Public Function DrawnReport(ByVal Program As Form1, ByVal Number As Integer) As Bitmap
        Dim Picture As New Bitmap(Program.ClientSize.Width, Program.ClientSize.Height)
        GraphicsChart = Graphics.FromImage(Picture)
        Gui.Click(Program.ReportsButton)
        For Report = 3 To Number
            Gui.Click(Program.RightArrow)
        Next
        If Number = 1 Then Gui.Click(Program.LeftArrow)
        Return Picture
    End Function

    ''' <summary>Whether Text, drawn in Font, stands on a row of the report area at X.</summary>
    Public Function ShowsText(ByVal Picture As Bitmap, ByVal Text As String, ByVal Font As Font, ByVal X As Integer) As Boolean
        Dim Size = Graphics.FromImage(Picture).MeasureString(Text, Font).ToSize()
        Using Expected As New Bitmap(Size.Width, Size.Height), Pen = Graphics.FromImage(Expected)
            Pen.Clear(Color.White)
            Pen.DrawString(Text, Font, Brushes.Black, 0, 0)
            ' Leading spaces are left out, since text drawn before may reach into them.
            Dim FirstInk = Enumerable.Range(0, Size.Width).First(Function(Column) Enumerable.Range(0, Size.Height).Any(Function(Line) Inked(Expected.GetPixel(Column, Line))))
            For Y = 200 To 590 - Size.Height
                Dim Row = Y
                If Enumerable.Range(0, Size.Width * Size.Height).Where(Function(Spot) Spot Mod Size.Width >= FirstInk).All(Function(Spot) Inked(Expected.GetPixel(Spot Mod Size.Width, Spot \ Size.Width)) = Inked(Picture.GetPixel(X + Spot Mod Size.Width, Row + Spot \ Size.Width))) Then Return True
            Next
        End Using
        Return False
    End Function

    Private Function Inked(ByVal Spot As Color) As Boolean
        Return Math.Min(Spot.R, Math.Min(Spot.G, Spot.B)) < 128
    End Function

    ''' <summary>
    ''' The places of Colour in the chart area, left of the legend, as runs of touching columns:
    ''' for each run, its left and right columns and its top and bottom rows.
    ''' </summary>
    Public Function Runs(ByVal Picture As Bitmap, ByVal Colour As Color) As List(Of Rectangle)
        Dim Found As New List(Of Rectangle)
        For X = 84 To 729
            Dim Column = Enumerable.Range(260, 320).Where(Function(Y) Picture.GetPixel(X, Y).ToArgb() = Colour.ToArgb()).ToList()
            If Column.Count = 0 Then Continue For
            Dim Place = Rectangle.FromLTRB(X, Column.Min(), X + 1, Column.Max() + 1)
            If Found.Count > 0 AndAlso Found.Last().Right = X Then
                Dim Last = Found.Last()
                Place = Rectangle.FromLTRB(Last.Left, Math.Min(Last.Top, Place.Top), X + 1, Math.Max(Last.Bottom, Place.Bottom))
                Found.RemoveAt(Found.Count - 1)
            End If
            Found.Add(Place)
        Next
        Return Found
    End Function

    ''' <summary>How many points of Picture are of Colour.</summary>
    Public Function Count(ByVal Picture As Bitmap, ByVal Colour As Color) As Integer
        Return Enumerable.Range(0, Picture.Width).Sum(Function(X) Enumerable.Range(0, Picture.Height).Count(Function(Y) Picture.GetPixel(X, Y).ToArgb() = Colour.ToArgb()))
    End Function

End Module
