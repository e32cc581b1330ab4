' Prints one page holding a frequency polygon of the amounts recorded for every named player in
' the active season. The PrintPage handler gathers each player's non-blank amounts from
' Seasons(ActiveSeasonNo), sorts them into distinct values with counts, and tallies those counts
' into nine equal-width amount bands shared by all players. It then picks a vertical scale from
' the largest band count. It draws the title, optional logo, frame, legend and axes, and plots one
' coloured line per player through the centres of the bands. Any exception during this work is
' caught and turned into a message box instead of propagating.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole report on a single page; e.HasMorePages is never set, so printing ends after
    ''' this page. Reads the form's Seasons, ActiveSeasonNo, MaxPlayers, MaxEvents, ChangeMade and
    ''' LogoPicture, and assigns none of them here.
    ''' </summary>
    Public Sub PrintReport7_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintReport7.PrintPage

        ' A legend swatch and a plotted line for the same slot must use the same brush, so
        ' BrushArray order has to match the legend order below.
        Dim RedBrush As New SolidBrush(Color.Red)
        Dim YellowBrush As New SolidBrush(Color.Yellow)
        Dim PurpleBrush As New SolidBrush(Color.Purple)
        Dim BrownBrush As New SolidBrush(Color.Brown)
        Dim BlackBrush As New SolidBrush(Color.Black)
        Dim GrayBrush As New SolidBrush(Color.Gray)
        Dim WhiteBrush As New SolidBrush(Color.White)
        Dim GreenBrush As New SolidBrush(Color.Green)
        Dim BlueBrush As New SolidBrush(Color.Blue)
        Dim OrangeBrush As New SolidBrush(Color.Orange)
        Dim CyanBrush As New SolidBrush(Color.Cyan)
        Dim BigDraw As New Font("Arial", 12, FontStyle.Bold)
        Dim SmallDraw As New Font("Arial", 10, FontStyle.Bold)
        Dim LittleDraw As New Font("Arial", 8)
        Dim i As Integer
        Dim j As Integer
        Dim amount As Integer
        Dim k As Integer
        Dim l As Integer
        Dim XStart As Integer
        Dim Temp As Decimal
        Dim HighAmount As Decimal
        Dim LowAmount As Decimal
        Dim m As Integer
        Dim DifferAmount As Decimal
        Dim DifferFreq As Integer
        Dim IntervalAmount As Integer
        Dim TempAmount As Integer
        Dim StartY As Decimal
        Dim EndY As Decimal
        Dim XPosition As Decimal
        ' Slots 1 to 10 each hold one player and slot 0 is never used. Loops below run 1 To
        ' MaxPlayers, so MaxPlayers must not exceed 10, or indexing data fails and ends in the
        ' Catch.
        Dim data(10) As ReportDetails 'Dimension record array
        Dim BrushArray(10) As Object
        Dim SortedData() As Decimal
        Dim StringTarget As String
        Dim TempString2 As String
        Dim TempString3 As String
        Dim AxisValue As Integer
        Dim BaseValue As Integer
        Dim UnitHeight As Integer
        Dim MaxFrequency As Integer
        Dim TextOffset As Integer
        Dim TempNumDisplay As Decimal
        Dim Ycom As Integer
        Try

            ' Slot 0 stays Nothing; only slots 1 to m are read, through BrushArray(j) in the plot
            ' loop.
            BrushArray(1) = RedBrush
            BrushArray(2) = BlueBrush
            BrushArray(3) = GreenBrush
            BrushArray(4) = OrangeBrush
            BrushArray(5) = BrownBrush
            BrushArray(6) = PurpleBrush
            BrushArray(7) = YellowBrush
            BrushArray(8) = CyanBrush
            BrushArray(9) = BlackBrush
            BrushArray(10) = GrayBrush

            m = 0

            ' Each slot is reset and given a fresh PlayerAmounts array up to MaxEvents, because
            ' amounts are stored from index 1 upward below.
            For j = 1 To MaxPlayers

                data(j).NoOfEvents = 0
                data(j).Mode = 0
                data(j).Frequency = 0
                ReDim data(j).PlayerAmounts(MaxEvents)
                For k = 1 To MaxEvents
                    data(j).PlayerAmounts(k) = 0
                Next k

            Next j

            ' Appends every non-blank amount of each named player in event order, so NoOfEvents
            ' counts only events where that player has an amount, held in PlayerAmounts(1 to
            ' NoOfEvents). A season with more events than MaxEvents, or amount text that won't
            ' convert to a number, raises an exception that lands in the Catch.
            For j = 1 To Seasons(ActiveSeasonNo).NoOfEvents

                ' PlayerName is only ever set together with a stored amount, so a slot with a name
                ' always has at least one event; the packing and plotting further down rely on
                ' that.
                If Seasons(ActiveSeasonNo).PlayersNames.Player1 <> "" And Seasons(ActiveSeasonNo).Events(j).Player1Amount <> "" Then

                    data(1).NoOfEvents = data(1).NoOfEvents + 1
                    data(1).PlayerAmounts(data(1).NoOfEvents) = Seasons(ActiveSeasonNo).Events(j).Player1Amount
                    data(1).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player1

                End If

                If Seasons(ActiveSeasonNo).PlayersNames.Player2 <> "" And Seasons(ActiveSeasonNo).Events(j).Player2Amount <> "" Then

                    data(2).NoOfEvents = data(2).NoOfEvents + 1
                    data(2).PlayerAmounts(data(2).NoOfEvents) = Seasons(ActiveSeasonNo).Events(j).Player2Amount
                    data(2).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player2

                End If

                If Seasons(ActiveSeasonNo).PlayersNames.Player3 <> "" And Seasons(ActiveSeasonNo).Events(j).Player3Amount <> "" Then

                    data(3).NoOfEvents = data(3).NoOfEvents + 1
                    data(3).PlayerAmounts(data(3).NoOfEvents) = Seasons(ActiveSeasonNo).Events(j).Player3Amount
                    data(3).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player3

                End If

                If Seasons(ActiveSeasonNo).PlayersNames.Player4 <> "" And Seasons(ActiveSeasonNo).Events(j).Player4Amount <> "" Then

                    data(4).NoOfEvents = data(4).NoOfEvents + 1
                    data(4).PlayerAmounts(data(4).NoOfEvents) = Seasons(ActiveSeasonNo).Events(j).Player4Amount
                    data(4).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player4

                End If

                If Seasons(ActiveSeasonNo).PlayersNames.Player5 <> "" And Seasons(ActiveSeasonNo).Events(j).Player5Amount <> "" Then

                    data(5).NoOfEvents = data(5).NoOfEvents + 1
                    data(5).PlayerAmounts(data(5).NoOfEvents) = Seasons(ActiveSeasonNo).Events(j).Player5Amount
                    data(5).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player5

                End If

                If Seasons(ActiveSeasonNo).PlayersNames.Player6 <> "" And Seasons(ActiveSeasonNo).Events(j).Player6Amount <> "" Then

                    data(6).NoOfEvents = data(6).NoOfEvents + 1
                    data(6).PlayerAmounts(data(6).NoOfEvents) = Seasons(ActiveSeasonNo).Events(j).Player6Amount
                    data(6).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player6

                End If

                If Seasons(ActiveSeasonNo).PlayersNames.Player7 <> "" And Seasons(ActiveSeasonNo).Events(j).Player7Amount <> "" Then

                    data(7).NoOfEvents = data(7).NoOfEvents + 1
                    data(7).PlayerAmounts(data(7).NoOfEvents) = Seasons(ActiveSeasonNo).Events(j).Player7Amount
                    data(7).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player7

                End If

                If Seasons(ActiveSeasonNo).PlayersNames.Player8 <> "" And Seasons(ActiveSeasonNo).Events(j).Player8Amount <> "" Then

                    data(8).NoOfEvents = data(8).NoOfEvents + 1
                    data(8).PlayerAmounts(data(8).NoOfEvents) = Seasons(ActiveSeasonNo).Events(j).Player8Amount
                    data(8).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player8

                End If

                If Seasons(ActiveSeasonNo).PlayersNames.Player9 <> "" And Seasons(ActiveSeasonNo).Events(j).Player9Amount <> "" Then

                    data(9).NoOfEvents = data(9).NoOfEvents + 1
                    data(9).PlayerAmounts(data(9).NoOfEvents) = Seasons(ActiveSeasonNo).Events(j).Player9Amount
                    data(9).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player9

                End If

                If Seasons(ActiveSeasonNo).PlayersNames.Player10 <> "" And Seasons(ActiveSeasonNo).Events(j).Player10Amount <> "" Then

                    data(10).NoOfEvents = data(10).NoOfEvents + 1
                    data(10).PlayerAmounts(data(10).NoOfEvents) = Seasons(ActiveSeasonNo).Events(j).Player10Amount
                    data(10).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player10

                End If

            Next j

            For j = 1 To MaxPlayers

                If data(j).PlayerName <> "" Then m = m + 1

            Next j

            ' Both limits start at zero rather than at the first amount, so the band range always
            ' includes zero: all-positive scores still start the bands at -1, and all-negative
            ' ones still end them above 0.
            LowAmount = 0
            HighAmount = 0

            For j = 1 To MaxPlayers

                ' ClassIntervals is sized and cleared for every slot, even ones without events,
                ' because the largest-count search and the packing loop read it for every slot.
                ReDim data(j).ClassIntervals(9)
                For k = 0 To 9
                    data(j).ClassIntervals(k) = 0
                Next k
                If data(j).NoOfEvents > 0 Then

                    ' SortedData is a zero-based copy of amounts 1 to NoOfEvents; after
                    ' Array.Sort, equal amounts sit next to each other, which both passes below
                    ' depend on.
                    ReDim SortedData(data(j).NoOfEvents - 1)
                    For k = 0 To data(j).NoOfEvents - 1
                        SortedData(k) = data(j).PlayerAmounts(k + 1)
                    Next k
                    Array.Sort(SortedData)

                    ' The first pass counts distinct values: one for the first element, plus one
                    ' each time a value rises above its predecessor. Example: sorted 3, 5, 5, 8
                    ' gives NoOfModes 3.
                    data(j).NoOfModes = 1
                    For k = 1 To data(j).NoOfEvents - 1
                        If SortedData(k) > SortedData(k - 1) Then

                            data(j).NoOfModes = data(j).NoOfModes + 1

                        End If
                    Next k
                    ' These arrays get upper bound NoOfModes, one more slot than the values need;
                    ' the packing loop copies indexes 0 to NoOfModes and relies on that extra
                    ' slot.
                    ReDim data(j).ModalAmounts(data(j).NoOfModes)
                    ReDim data(j).ModalFrequencies(data(j).NoOfModes)
                    ' The second pass run-length encodes SortedData: i marks the current distinct
                    ' value, a rise starts a new entry with count 1, and an equal value adds 1 to
                    ' that count. For 3, 5, 5, 8 this gives ModalAmounts 3, 5, 8 and
                    ' ModalFrequencies 1, 2, 1, while HighAmount and LowAmount track extremes
                    ' across all players.
                    i = 0
                    data(j).ModalAmounts(i) = SortedData(0)
                    data(j).ModalFrequencies(i) = 1
                    If SortedData(0) > HighAmount Then

                        HighAmount = SortedData(0)

                    ElseIf SortedData(0) < LowAmount Then

                        LowAmount = SortedData(0)

                    End If
                    For k = 1 To data(j).NoOfEvents - 1
                        If SortedData(k) > SortedData(k - 1) Then

                            i = i + 1
                            data(j).ModalAmounts(i) = SortedData(k)
                            data(j).ModalFrequencies(i) = 1

                        Else

                            data(j).ModalFrequencies(i) = data(j).ModalFrequencies(i) + 1

                        End If
                        If SortedData(k) > HighAmount Then

                            HighAmount = SortedData(k)

                        ElseIf SortedData(k) < LowAmount Then

                            LowAmount = SortedData(k)

                        End If
                    Next k

                End If

            Next j

            ' Int floors, so IntervalAmount sits at least one below the lowest score and amount at
            ' least one above the highest; a low of -2.5 gives IntervalAmount -4.
            IntervalAmount = Int(LowAmount) - 1
            amount = Int(HighAmount) + 1 'this is for title (usefull)
            DifferAmount = amount + (IntervalAmount * -1)

            ' Band width is one more than a ninth of the span, so the nine bands drawn always reach
            ' past the top score. Example: scores 0 to 37 give IntervalAmount -1, amount 38, span 39
            ' and width 5, so the bands start at -1, 4, 9 and so on up to 39.
            DifferFreq = Int(DifferAmount / 9) + 1
            'you use 10 for all because variables are used by reference
            amount = IntervalAmount + (DifferFreq * 9)

            ' XStart is the pixel x of the left end of the amount axis; tick j sits at XStart + 74
            ' * j, with 74 the band width held in l further down.
            XStart = 240

            For j = 1 To MaxPlayers

                If data(j).NoOfEvents > 0 Then

                    For k = 0 To data(j).NoOfModes - 1

                        For i = 0 To 9

                            ' Each distinct value adds its count to the band where IntervalAmount
                            ' + i * DifferFreq <= value < IntervalAmount + (i + 1) * DifferFreq.
                            ' Nine widths reach past amount, so every value falls in bands 0 to 8
                            ' and band 9 stays zero. With scores 0 to 37, a value 12 with count 2
                            ' adds 2 to band 2, which runs from 9 to 14.
                            If (data(j).ModalAmounts(k) >= (IntervalAmount + (i * DifferFreq))) _
                                And (data(j).ModalAmounts(k) < (IntervalAmount + ((i + 1) * DifferFreq))) Then

                                data(j).ClassIntervals(i) = data(j).ClassIntervals(i) + data(j).ModalFrequencies(k)

                            End If
                        Next i

                    Next k

                End If

            Next j

            ' HighAmount is reused here as the largest band count of any player, which sets the
            ' vertical scale.
            HighAmount = 0

            For j = 1 To MaxPlayers
                For k = 0 To 9

                    If data(j).ClassIntervals(k) > HighAmount Then

                        HighAmount = data(j).ClassIntervals(k)

                    End If
                Next k
            Next j

            BaseValue = 0
            MaxFrequency = Int(HighAmount)

            ' TempNumDisplay is the count represented by each 20 pixel step of the 14 step y axis,
            ' and MaxFrequency is the count at the top tick. A largest count of 20 gives step
            ' Int(20 / 14) + 1 = 2 and a top of 28; counts below 7 use half a count per step, so
            ' small data still fills the height.
            If MaxFrequency < 7 Then

                TempNumDisplay = 0.5
                MaxFrequency = 7

            ElseIf MaxFrequency < 15 Then

                TempNumDisplay = 1
                MaxFrequency = 14

            Else

                TempNumDisplay = Int(MaxFrequency / 14) + 1
                MaxFrequency = TempNumDisplay * 14

            End If

            ' Ycom is also the zero-count row: a count c is plotted at Ycom - c * UnitHeight /
            ' TempNumDisplay.
            Ycom = 531 'this is the main y coordinate(the y is up and down)

            e.Graphics.DrawString(Seasons(ActiveSeasonNo).Title, BigDraw, BlackBrush, 445, 10)
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).Period, BigDraw, BlackBrush, 480, 30)

            ' The logo flag matches only y or Y; LoadLogo runs before LogoPicture.Image is drawn
            ' into a 120 by 120 box, and a Nothing image there would end in the Catch.
            If Seasons(ActiveSeasonNo).LogoOnOff = "y" Or Seasons(ActiveSeasonNo).LogoOnOff = "Y" Then
                LoadLogo()
                e.Graphics.DrawImage(LogoPicture.Image, 505, 60, 120, 120)

            End If

            'amount equals the amount to go up to and IntervalAmount is the amount to start at

            e.Graphics.FillRectangle(WhiteBrush, 190, 200, 752, 392)
            ' These four black strips frame the white panel just filled, forming the chart border
            ' from (190, 200) to (942, 592).
            e.Graphics.FillRectangle(BlackBrush, 190, 200, 2, 390)
            e.Graphics.FillRectangle(BlackBrush, 190, 200, 750, 2)
            e.Graphics.FillRectangle(BlackBrush, 940, 200, 2, 390)
            e.Graphics.FillRectangle(BlackBrush, 190, 590, 752, 2)
            e.Graphics.DrawString("Distribution Curve For All Players", BigDraw, BlackBrush, 445, 205)
            m = 0

            ' This packs players with a name into slots 1 to m, so the legend rows, the plot
            ' loop over 1 to m and BrushArray(j) follow the same order.
            For j = 1 To MaxPlayers

                If data(j).PlayerName <> "" Then

                    m = m + 1
                    data(m).PlayerName = data(j).PlayerName
                    For k = 0 To 9
                        data(m).ClassIntervals(k) = data(j).ClassIntervals(k)
                    Next k
                    data(m).NoOfModes = data(j).NoOfModes
                    If m <> j Then
                        ReDim data(m).ModalAmounts(data(j).NoOfModes)
                        ReDim data(m).ModalFrequencies(data(j).NoOfModes)
                    End If
                    For k = 0 To data(j).NoOfModes
                        data(m).ModalAmounts(k) = data(j).ModalAmounts(k)
                        data(m).ModalFrequencies(k) = data(j).ModalFrequencies(k)
                    Next k
                End If

            Next j

            ' Each nested level adds one more legend row 10 pixels lower, so exactly the first m
            ' packed players get a swatch and a name.
            If m > 0 Then

                e.Graphics.FillRectangle(RedBrush, 850, 217, 35, 2)
                e.Graphics.DrawString(data(1).PlayerName, LittleDraw, BlackBrush, 885, 210)
                If m > 1 Then

                    e.Graphics.FillRectangle(BlueBrush, 850, 227, 35, 2)
                    e.Graphics.DrawString(data(2).PlayerName, LittleDraw, BlackBrush, 885, 220)
                    If m > 2 Then

                        e.Graphics.FillRectangle(GreenBrush, 850, 237, 35, 2)
                        e.Graphics.DrawString(data(3).PlayerName, LittleDraw, BlackBrush, 885, 230)
                        If m > 3 Then

                            e.Graphics.FillRectangle(OrangeBrush, 850, 247, 35, 2)
                            e.Graphics.DrawString(data(4).PlayerName, LittleDraw, BlackBrush, 885, 240)
                            If m > 4 Then

                                e.Graphics.FillRectangle(BrownBrush, 850, 257, 35, 2)
                                e.Graphics.DrawString(data(5).PlayerName, LittleDraw, BlackBrush, 885, 250)
                                If m > 5 Then

                                    e.Graphics.FillRectangle(PurpleBrush, 850, 267, 35, 2)
                                    e.Graphics.DrawString(data(6).PlayerName, LittleDraw, BlackBrush, 885, 260)
                                    If m > 6 Then

                                        e.Graphics.FillRectangle(YellowBrush, 850, 277, 35, 2)
                                        e.Graphics.DrawString(data(7).PlayerName, LittleDraw, BlackBrush, 885, 270)
                                        If m > 7 Then

                                            e.Graphics.FillRectangle(CyanBrush, 850, 287, 35, 2)
                                            e.Graphics.DrawString(data(8).PlayerName, LittleDraw, BlackBrush, 885, 280)
                                            If m > 8 Then

                                                e.Graphics.FillRectangle(BlackBrush, 850, 297, 35, 2)
                                                e.Graphics.DrawString(data(9).PlayerName, LittleDraw, BlackBrush, 885, 290)
                                                If m > 9 Then

                                                    e.Graphics.FillRectangle(GrayBrush, 850, 307, 35, 2)
                                                    e.Graphics.DrawString(data(10).PlayerName, LittleDraw, BlackBrush, 885, 300)

                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            If m > 0 Then

                ' j is reused as the legend box height, 10 pixels per row plus 5, so three players
                ' give a box 35 pixels tall.
                j = (m * 10) + 5
                e.Graphics.FillRectangle(BlackBrush, 845, 209, 2, j)
                e.Graphics.FillRectangle(BlackBrush, 933, 209, 2, j)
                e.Graphics.FillRectangle(BlackBrush, 845, 209, 90, 2)
                e.Graphics.FillRectangle(BlackBrush, 845, 209 + j, 90, 2)

                e.Graphics.DrawString("F", SmallDraw, BlackBrush, 210, 341) 'we split up to give it a vertical imprssion and enlarge the words(not font size but spaces)
                e.Graphics.DrawString("r", SmallDraw, BlackBrush, 210, 351)
                e.Graphics.DrawString("e", SmallDraw, BlackBrush, 210, 361)
                e.Graphics.DrawString("q", SmallDraw, BlackBrush, 210, 371)
                e.Graphics.DrawString("u", SmallDraw, BlackBrush, 210, 381)
                e.Graphics.DrawString("e", SmallDraw, BlackBrush, 210, 391)
                e.Graphics.DrawString("n", SmallDraw, BlackBrush, 210, 401)
                e.Graphics.DrawString("c", SmallDraw, BlackBrush, 210, 411)
                e.Graphics.DrawString("y", SmallDraw, BlackBrush, 210, 421)
                'amount minus intervalAmount must be divided into 9 where 9 intervals will be there to give centering hence generality

                e.Graphics.DrawString("Amounts", SmallDraw, BlackBrush, 550, 560)
                ' The x axis, its ticks and its band labels are drawn only when at least one
                ' player exists; the y axis further down is drawn in every case.
                e.Graphics.FillRectangle(BlackBrush, 240, Ycom, 668, 2) 'was 531 before now Ycom

                ' l is the pixel width of one band: ten ticks from x 240 to 906 bound nine bands,
                ' and the same width spaces the plotted points.
                l = 74
                For j = 0 To 9

                    e.Graphics.FillRectangle(BlackBrush, XStart + (l * j), Ycom, 2, 5)

                    ' The tenth tick only closes the last band, so labels are written for bands 0
                    ' to 8, each showing the band's start and end amount.
                    If j < 9 Then

                        TempAmount = IntervalAmount + (DifferFreq * j)

                        'this is a string array so remember to put them into correct format
                        StringTarget = StripSpaces(ChangeToCashFormat(CStr(TempAmount)))
                        ' you now must change them so they do not have too many places then put a place marker

                        TempAmount = IntervalAmount + (DifferFreq * (j + 1))
                        TempString2 = StripSpaces(ChangeToCashFormat(CStr(TempAmount)))
                        StringTarget = StringTarget & " - " & TempString2

                        'now temp has got it to correct numbers for the interval now temp2 is the variable to hold correct format and
                        'determine the length of the interval phrase so you can then print it depending on the length.

                        'here temp is the string containing the two in a sequence

                        If StringTarget.Length < 14 Then

                            ' Shorter labels are pushed 10 pixels right of their tick and longer
                            ' ones only 3, to keep them inside the 74 pixel band.
                            TextOffset = 10

                        Else

                            TextOffset = 3

                        End If

                        e.Graphics.DrawString(StringTarget, New Font("Arial", 7, FontStyle.Bold), BlackBrush, (XStart + (l * j) + TextOffset), Ycom + 10)

                    End If

                Next j

            End If

            ' The y axis runs from row 251 down to Ycom; the wider tick at 251 marks MaxFrequency
            ' and the short ticks every 20 pixels mark one TempNumDisplay step each.
            e.Graphics.FillRectangle(BlackBrush, 240, 251, 2, 282)
            e.Graphics.FillRectangle(BlackBrush, 237, 251, 9, 2)
            e.Graphics.FillRectangle(BlackBrush, 237, 271, 3, 2)
            e.Graphics.FillRectangle(BlackBrush, 237, 291, 3, 2)
            e.Graphics.FillRectangle(BlackBrush, 237, 311, 3, 2)
            e.Graphics.FillRectangle(BlackBrush, 237, 331, 3, 2)
            e.Graphics.FillRectangle(BlackBrush, 237, 351, 3, 2)
            e.Graphics.FillRectangle(BlackBrush, 237, 371, 3, 2)
            e.Graphics.FillRectangle(BlackBrush, 237, 391, 3, 2)
            e.Graphics.FillRectangle(BlackBrush, 237, 411, 3, 2)
            e.Graphics.FillRectangle(BlackBrush, 237, 431, 3, 2)
            e.Graphics.FillRectangle(BlackBrush, 237, 451, 3, 2)
            e.Graphics.FillRectangle(BlackBrush, 237, 471, 3, 2)
            e.Graphics.FillRectangle(BlackBrush, 237, 491, 3, 2)
            e.Graphics.FillRectangle(BlackBrush, 237, 511, 3, 2)
            e.Graphics.FillRectangle(BlackBrush, 237, 531, 3, 2)

            ' Only every second step is labelled. AxisValue is an Integer and each label
            ' multiplies the step by an even number, so a 0.5 step still gives whole labels 1 to
            ' 6, with 7 at the top.
            AxisValue = BaseValue + (TempNumDisplay * 2)
            TempString3 = CStr(AxisValue)

            e.Graphics.DrawString(TempString3, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 225, 487)

            AxisValue = BaseValue + (TempNumDisplay * 4)
            TempString3 = CStr(AxisValue)

            e.Graphics.DrawString(TempString3, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 225, 447)

            AxisValue = BaseValue + (TempNumDisplay * 6)
            TempString3 = CStr(AxisValue)

            e.Graphics.DrawString(TempString3, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 225, 407)

            AxisValue = BaseValue + (TempNumDisplay * 8)
            TempString3 = CStr(AxisValue)

            e.Graphics.DrawString(TempString3, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 225, 367)

            AxisValue = BaseValue + (TempNumDisplay * 10)
            TempString3 = CStr(AxisValue)

            e.Graphics.DrawString(TempString3, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 225, 327)

            AxisValue = BaseValue + (TempNumDisplay * 12)
            TempString3 = CStr(AxisValue)

            e.Graphics.DrawString(TempString3, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 225, 287)

            ' The top label is MaxFrequency, which equals 14 steps and matches the tick at row
            ' 251.
            AxisValue = MaxFrequency

            TempString3 = CStr(AxisValue)

            e.Graphics.DrawString(TempString3, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 225, 247)

            ' One count is UnitHeight / TempNumDisplay pixels tall: 40 with a 0.5 step, 20 with a
            ' step of 1.
            UnitHeight = 20

            ' Each packed player's line starts at the centre of band 0, XStart + l / 2 = 277, and
            ' moves right one band width per point, ending at 869 for band 8.
            For j = 1 To m

                'print the average points for which the player got in each of his modes

                XPosition = XStart + l / 2

                For k = 0 To 8

                    ' Band 8 is the last band that can hold a value, so it gets only a point, with
                    ' no segment after it.
                    If k = 8 Then

                        i = Ycom - ((UnitHeight / TempNumDisplay) * data(j).ClassIntervals(k)) 'was 531 before now Ycom
                        e.Graphics.DrawString(Chr(149), New Font("Arial", 10, FontStyle.Bold), BrushArray(j), CSng(XPosition),
                        (i - 7))

                    Else

                        ' Both branches give the same row, since a zero count plots at Ycom;
                        ' DifferAmount is reused as the running y of the segment.
                        If data(j).ClassIntervals(k) > 0 Then

                            DifferAmount = Ycom - ((UnitHeight / TempNumDisplay) * data(j).ClassIntervals(k))

                        Else

                            DifferAmount = Ycom

                        End If

                        ' Assigning to the Integer i rounds the point's row to a whole pixel; the
                        ' bullet character is drawn 7 pixels above that row.
                        i = Ycom - ((UnitHeight / TempNumDisplay) * data(j).ClassIntervals(k))
                        e.Graphics.DrawString(Chr(149), New Font("Arial", 10, FontStyle.Bold), BrushArray(j), CSng(XPosition),
                        (i - 7))
                        ' StartY must take i before the For i loop below reuses i as the x column.
                        StartY = i

                        EndY = Ycom - ((UnitHeight / TempNumDisplay) * data(j).ClassIntervals(k + 1))

                        ' Temp is the rise per pixel column. With a step of 1, counts 3 and 5 give
                        ' rows 471 and 431, so Temp is 40 / 74, about 0.54, and the line climbs
                        ' about 40 pixels across the band.
                        Temp = (StartY - EndY) / l

                        ' Each column from XPosition to XPosition + l gets a 2 by 2 square at the
                        ' running row, building the segment out of small squares shifted 3 pixels
                        ' right.
                        For i = CInt(XPosition) To CInt((XPosition + l))

                            e.Graphics.FillRectangle(BrushArray(j), CSng((i + 3)), CSng(DifferAmount), 2, 2)
                            DifferAmount = DifferAmount - Temp

                        Next i

                        XPosition = XPosition + l

                    End If

                Next k

            Next j

        Catch
            ' Any failure above, such as unconvertible amount text, an index past 10 or MaxEvents,
            ' or a Nothing logo image, stops the drawing here; ChangeMade only selects which
            ' message is shown.
            If ChangeMade Then
                MsgBox("This report is not currently available. Try saving the changes made.")
            Else
                MsgBox("This report is not currently available.")
            End If
        End Try


    End Sub

End Class
