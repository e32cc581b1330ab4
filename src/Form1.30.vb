' Handles the PrintPage event of PrintReport6 by drawing a one-page box plot of each player's
' amounts in the active season. It first collects every non-empty amount for each player slot from
' Seasons(ActiveSeasonNo). For each slot with at least seven amounts it sorts a copy and works out
' the median, hinges, fences and whiskers. It then sizes a 14-interval Y axis that always includes
' zero, draws the titles, optional logo, frame, axes and labels, and packs the named players into
' consecutive slots. Finally it plots a box, median bar, whiskers and red x outliers for each
' qualifying player. Any exception stops the drawing and shows a message whose wording depends on
' ChangeMade.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ' Box Plot
    Public Sub PrintReport6_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        Handles PrintReport6.PrintPage

        'Box Plot Showing The Descriptive Statistics

        'This subroutine prints the box plot.

        Dim brushblack As New SolidBrush(Color.Black)
        Dim brushwhite As New SolidBrush(Color.White)
        Dim brushred As New SolidBrush(Color.Red)
        Dim brushgreen As New SolidBrush(Color.Green)
        Dim brushblue As New SolidBrush(Color.Blue)
        Dim brushorange As New SolidBrush(Color.Orange)

        ' Arial 12 bold is used for the page and plot titles, and 10 bold for the axis captions
        ' and outlier marks. The tick and name labels create their own 7-point fonts inline.
        Dim fontArial12bold As New Font("Arial", 12, FontStyle.Bold)
        Dim fontArial10bold As New Font("Arial", 10, FontStyle.Bold)
        Dim fontArial8 As New Font("Arial", 8)

        ' Put all the player amounts into an array and sort the array into a natural ordered set (1,2,3 etc.) 
        Dim i, k, j As Integer
        Dim maxy, miny As Decimal

        ' YScaleMultiple is the number of amount units covered by each 20-pixel tick interval, and
        ' HeightOriginToZero holds that 20-pixel height, so one unit of amount is
        ' HeightOriginToZero / YScaleMultiple pixels tall.
        Dim YScaleMultiple, HeightOriginToZero As Integer
        Dim YAxisTopOfScale As Decimal
        Dim MaxYAxisValue, MinYAxisValue As Integer
        Dim Counter1, Counter2 As Integer
        Dim Range, RealLocation, Height As Decimal

        ' Slots 1 to 10 correspond to Player1 to Player10 of the season; slot 0 is never filled.
        ' Later the same array has its named players packed down into the lowest slots.
        Dim ReportData(10) As DefinitionModule.ReportDetails

        Try

            ' Each slot starts with a zero count and an amounts array sized to MaxEvents. Amounts
            ' are stored from index 1, because the count is incremented before each store.
            For i = 1 To MaxPlayers
                'Redimension the Report_Details
                ReportData(i).NoOfEvents = 0
                ReDim ReportData(i).PlayerAmounts(MaxEvents)
            Next

            ' Put the scores for each player into an array for each player

            Dim Counter As Integer

            ' Events are walked in order, so each player's PlayerAmounts(1..NoOfEvents) holds raw,
            ' unsorted values in event order.
            For Counter = 1 To Seasons(ActiveSeasonNo).NoOfEvents
                ' A slot gets an amount only when both the season's player name and this event's
                ' amount text are non-empty, so blank amounts are skipped rather than counted as
                ' zero. CDec throws on text it cannot parse, which lands in the Catch block.
                ' PlayerName is set only here, so a named player with no amounts keeps an empty
                ' name and is later left off the plot.
                If (Seasons(ActiveSeasonNo).PlayersNames.Player1 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player1Amount <> "") Then
                    ReportData(1).NoOfEvents = ReportData(1).NoOfEvents + 1
                    ReportData(1).PlayerAmounts(ReportData(1).NoOfEvents) = CDec(Seasons(ActiveSeasonNo).Events(Counter).Player1Amount)
                    ReportData(1).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player1
                End If

                If (Seasons(ActiveSeasonNo).PlayersNames.Player2 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player2Amount <> "") Then
                    ReportData(2).NoOfEvents = ReportData(2).NoOfEvents + 1
                    ReportData(2).PlayerAmounts(ReportData(2).NoOfEvents) = CDec(Seasons(ActiveSeasonNo).Events(Counter).Player2Amount)
                    ReportData(2).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player2
                End If

                If (Seasons(ActiveSeasonNo).PlayersNames.Player3 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player3Amount <> "") Then
                    ReportData(3).NoOfEvents = ReportData(3).NoOfEvents + 1
                    ReportData(3).PlayerAmounts(ReportData(3).NoOfEvents) = CDec(Seasons(ActiveSeasonNo).Events(Counter).Player3Amount)
                    ReportData(3).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player3
                End If

                If (Seasons(ActiveSeasonNo).PlayersNames.Player4 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player4Amount <> "") Then
                    ReportData(4).NoOfEvents = ReportData(4).NoOfEvents + 1
                    ReportData(4).PlayerAmounts(ReportData(4).NoOfEvents) = CDec(Seasons(ActiveSeasonNo).Events(Counter).Player4Amount)
                    ReportData(4).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player4
                End If

                If (Seasons(ActiveSeasonNo).PlayersNames.Player5 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player5Amount <> "") Then
                    ReportData(5).NoOfEvents = ReportData(5).NoOfEvents + 1
                    ReportData(5).PlayerAmounts(ReportData(5).NoOfEvents) = CDec(Seasons(ActiveSeasonNo).Events(Counter).Player5Amount)
                    ReportData(5).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player5
                End If

                If (Seasons(ActiveSeasonNo).PlayersNames.Player6 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player6Amount <> "") Then
                    ReportData(6).NoOfEvents = ReportData(6).NoOfEvents + 1
                    ReportData(6).PlayerAmounts(ReportData(6).NoOfEvents) = CDec(Seasons(ActiveSeasonNo).Events(Counter).Player6Amount)
                    ReportData(6).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player6
                End If

                If (Seasons(ActiveSeasonNo).PlayersNames.Player7 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player7Amount <> "") Then
                    ReportData(7).NoOfEvents = ReportData(7).NoOfEvents + 1
                    ReportData(7).PlayerAmounts(ReportData(7).NoOfEvents) = CDec(Seasons(ActiveSeasonNo).Events(Counter).Player7Amount)
                    ReportData(7).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player7
                End If

                If (Seasons(ActiveSeasonNo).PlayersNames.Player8 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player8Amount <> "") Then
                    ReportData(8).NoOfEvents = ReportData(8).NoOfEvents + 1
                    ReportData(8).PlayerAmounts(ReportData(8).NoOfEvents) = CDec(Seasons(ActiveSeasonNo).Events(Counter).Player8Amount)
                    ReportData(8).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player8
                End If

                If (Seasons(ActiveSeasonNo).PlayersNames.Player9 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player9Amount <> "") Then
                    ReportData(9).NoOfEvents = ReportData(9).NoOfEvents + 1
                    ReportData(9).PlayerAmounts(ReportData(9).NoOfEvents) = CDec(Seasons(ActiveSeasonNo).Events(Counter).Player9Amount)
                    ReportData(9).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player9
                End If

                If (Seasons(ActiveSeasonNo).PlayersNames.Player10 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player10Amount <> "") Then
                    ReportData(10).NoOfEvents = ReportData(10).NoOfEvents + 1
                    ReportData(10).PlayerAmounts(ReportData(10).NoOfEvents) = CDec(Seasons(ActiveSeasonNo).Events(Counter).Player10Amount)
                    ReportData(10).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player10
                End If
            Next Counter

            'For each player, calculate the Hinge, Whisker & Fence 

            For i = 1 To MaxPlayers

                ' Statistics are computed only for players with seven or more amounts; other
                ' players keep unset statistics, and the plotting loop skips them by the same
                ' test.
                If ReportData(i).NoOfEvents >= 7 Then

                    'Sort the data into order
                    Dim templist() As Decimal
                    ' templist is zero-based with exactly NoOfEvents entries. It is copied from
                    ' the one-based PlayerAmounts, so sorting leaves the event-order values
                    ' untouched for the outlier pass.
                    ReDim templist(ReportData(i).NoOfEvents - 1)

                    For k = 0 To (ReportData(i).NoOfEvents - 1)
                        templist(k) = ReportData(i).PlayerAmounts(k + 1)
                    Next

                    ' Array.Sort orders ascending, so templist(0) is the smallest amount and the
                    ' last index holds the largest.
                    System.Array.Sort(templist)

                    ' With an even count the median is the mean of the two middle values; with an
                    ' odd count it is the single middle value.
                    If NumberIsEven(ReportData(i).NoOfEvents) = True Then

                        'Calculate the median
                        j = Int(ReportData(i).NoOfEvents / 2)

                        ' When the two middle values cancel out, the median is set to 0 directly,
                        ' which is what the average would give anyway.
                        If templist(j - 1) + templist(j) = 0 Then
                            ReportData(i).Median = 0
                        Else
                            ' Example: for 8 amounts j is 4, and the median averages templist(3)
                            ' and templist(4).
                            ReportData(i).Median = (templist(j - 1) + templist(j)) / 2
                        End If
                    Else

                        'Calculate the median
                        j = Int(ReportData(i).NoOfEvents / 2)
                        ' For 7 amounts Int(3.5) gives j = 3, and templist(3) is the middle of
                        ' indices 0 to 6. The value of j is kept because the hinge step below
                        ' halves it.
                        ReportData(i).Median = (templist(j))

                    End If

                    'Calculate the lower hinge
                    j = Int(j / 2)
                    ' The lower hinge index is half the median index, rounded down. With 7 amounts
                    ' j = Int(1.5) = 1, and with 8 amounts j = 2; the seven-amount minimum keeps j
                    ' at least 1. For 7 amounts the mirrored upper hinge lands at index 5.
                    ReportData(i).HingeLower = (templist(j))

                    'Calculate the upper hinge


                    j = ReportData(i).NoOfEvents - 1 - j
                    ' The upper hinge mirrors the lower one from the top, so for 8 amounts it is
                    ' templist(5), the third value from the top. The index stays inside templist,
                    ' and HingeUpper is never below HingeLower.
                    ReportData(i).HingeUpper = (templist(j))

                    'First, calculate the Lower Fence
                    ReportData(i).FenceLower = ReportData(i).HingeLower - ((ReportData(i).HingeUpper - ReportData(i).HingeLower) * 1.5)

                    'Calculate the Upper Fence
                    ReportData(i).FenceUpper = ReportData(i).HingeUpper + ((ReportData(i).HingeUpper - ReportData(i).HingeLower) * 1.5)

                    'Find the lower whisker
                    Counter2 = 0
                    ' Fences sit 1.5 times the hinge spread beyond each hinge, so hinges 10 and 20
                    ' give fences -5 and 35. The lower whisker is the smallest sorted value on
                    ' or above the lower fence.
                    Do Until templist(Counter2) >= ReportData(i).FenceLower
                        ' The loop always stops, because the lower fence is never above
                        ' HingeLower, which is itself an element of templist.
                        Counter2 = Counter2 + 1
                    Loop
                    ' If no value lies below the lower fence, the lower whisker is simply the
                    ' smallest amount.
                    ReportData(i).WhiskerLower = templist(Counter2)

                    'Find the upper whisker
                    Counter2 = ReportData(i).NoOfEvents - 1
                    ' The upper whisker is the largest sorted value on or below the upper
                    ' fence, searched downward from the last index.
                    Do Until templist(Counter2) <= ReportData(i).FenceUpper
                        ' The search stops at or before the upper hinge index, because the upper
                        ' fence is never below HingeUpper.
                        Counter2 = Counter2 - 1
                    Loop
                    ' When nothing exceeds the upper fence this is the largest amount; values
                    ' skipped by either search are the ones later drawn as outliers.
                    ReportData(i).WhiskerUpper = templist(Counter2)

                End If

            Next

            ' Calculate the range of the YAxis

            ' See whether the maximum is greater than zero or the minimum is smaller than zero

            maxy = 0
            ' Both extremes start at zero, so the axis always includes zero even when every amount
            ' is positive or every amount is negative.
            miny = 0

            ' Every player's amounts count toward the scale, including players with fewer than
            ' seven amounts who get no box.
            For i = 1 To MaxPlayers

                For j = 1 To ReportData(i).NoOfEvents

                    ' ElseIf is enough here: a value above maxy is positive, so it cannot also be
                    ' below miny, which is never above zero.
                    If ReportData(i).PlayerAmounts(j) > maxy Then
                        maxy = ReportData(i).PlayerAmounts(j)
                    ElseIf ReportData(i).PlayerAmounts(j) < miny Then
                        miny = ReportData(i).PlayerAmounts(j)
                    End If

                Next

            Next

            ' Calculate the multiple of the range

            MaxYAxisValue = Int(maxy) + 1
            ' Int rounds down and one more unit is added outward on each side. For example, maxy
            ' 25.5 gives 26, and miny -10.25 gives Int(-10.25) - 1 = -12.
            MinYAxisValue = Int(miny) - 1
            ' Range is the span between the padded bounds, in the example 26 - (-12) = 38.
            Range = MaxYAxisValue + (MinYAxisValue * -1)

            ' This picks a whole-number step so that 14 steps cover the span: Int(38 / 14) + 1 =
            ' 3. Because the step is always greater than Range / 14, fourteen steps exceed the
            ' span.
            YScaleMultiple = Int(Range / 14) + 1

            ' The top is recomputed from the bottom so the axis is exactly 14 steps tall; in the
            ' example -12 + 42 = 30.
            MaxYAxisValue = MinYAxisValue + (YScaleMultiple * 14)


            ' Print the report
            Dim XAxisPosition, YAxisPosition, GapBetweenStartEnds As Integer

            ' Coordinates to start the graph 
            XAxisPosition = 210
            ' YAxisPosition is the pixel row of the X axis and of the lowest Y tick, which stands
            ' for MinYAxisValue. XAxisPosition is the base from which the player columns are
            ' spaced.
            YAxisPosition = 531

            ' The page titles come from the active season's Title and Period, drawn at fixed
            ' positions.
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).Title, fontArial12bold, brushblack, 445.0!, 10.0!)
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).Period, fontArial12bold, brushblack, 480.0!, 30.0!)

            ' Print the club logo
            If Seasons(ActiveSeasonNo).LogoOnOff = "y" Or Seasons(ActiveSeasonNo).LogoOnOff = "Y" Then
                ' LoadLogo is called each time just before LogoPicture.Image is drawn into a 120
                ' by 120 square; the flag accepts y in either case.
                LoadLogo()
                e.Graphics.DrawImage(LogoPicture.Image, 505, 60, 120, 120)
            End If

            ' Put the Title on the screen
            e.Graphics.FillRectangle(brushwhite, 190, 200, 752, 392)
            ' The white fill is drawn first, so these four 2-pixel black bars form a frame on top
            ' of it spanning x 190 to 942 and y 200 to 592.
            e.Graphics.FillRectangle(brushblack, 190, 200, 2, 390)
            e.Graphics.FillRectangle(brushblack, 190, 200, 750, 2)
            e.Graphics.FillRectangle(brushblack, 940, 200, 2, 390)
            e.Graphics.FillRectangle(brushblack, 190, 590, 752, 2)

            e.Graphics.DrawString("Box Plot Showing The Descriptive Statistics", fontArial12bold, brushblack, 398, 205)
            ' The Y caption is stacked one letter per 10-pixel row so that it reads vertically.
            e.Graphics.DrawString("A", fontArial10bold, brushblack, 205, 351)
            e.Graphics.DrawString("m", fontArial10bold, brushblack, 205, 361)
            e.Graphics.DrawString("o", fontArial10bold, brushblack, 205, 371)
            e.Graphics.DrawString("u", fontArial10bold, brushblack, 205, 381)
            e.Graphics.DrawString("n", fontArial10bold, brushblack, 205, 391)
            e.Graphics.DrawString("t", fontArial10bold, brushblack, 205, 401)
            e.Graphics.DrawString("s", fontArial10bold, brushblack, 205, 411)
            e.Graphics.DrawString("Players", fontArial10bold, brushblack, 555, 560)

            ' Draw the lines corresponding to the Y-Axis 
            e.Graphics.FillRectangle(brushblack, 240, 251, 2, 282)

            ' Draw the lines corresponding to the X-Axis 
            e.Graphics.FillRectangle(brushblack, 237, 251, 9, 2)
            ' Ticks sit every 20 pixels from y 251 down to 531. That gives 15 ticks and 14
            ' intervals, matching the 14 scale steps, and the top tick is drawn wider.
            e.Graphics.FillRectangle(brushblack, 237, 271, 3, 2)
            e.Graphics.FillRectangle(brushblack, 237, 291, 3, 2)
            e.Graphics.FillRectangle(brushblack, 237, 311, 3, 2)
            e.Graphics.FillRectangle(brushblack, 237, 331, 3, 2)
            e.Graphics.FillRectangle(brushblack, 237, 351, 3, 2)
            e.Graphics.FillRectangle(brushblack, 237, 371, 3, 2)
            e.Graphics.FillRectangle(brushblack, 237, 391, 3, 2)
            e.Graphics.FillRectangle(brushblack, 237, 411, 3, 2)
            e.Graphics.FillRectangle(brushblack, 237, 431, 3, 2)
            e.Graphics.FillRectangle(brushblack, 237, 451, 3, 2)
            e.Graphics.FillRectangle(brushblack, 237, 471, 3, 2)
            e.Graphics.FillRectangle(brushblack, 237, 491, 3, 2)
            e.Graphics.FillRectangle(brushblack, 237, 511, 3, 2)
            e.Graphics.FillRectangle(brushblack, 237, 531, 3, 2)
            ' The X axis runs along YAxisPosition from x 237 to 907.
            e.Graphics.FillRectangle(brushblack, 237, YAxisPosition, 670, 2)

            ' Now take the individual players off the array that are actually in the competition *******
            ' not all the 10 players players may be in there

            Counter1 = 0
            ' Named players are packed into slots 1 to Counter1 in their original order. Counter1
            ' never exceeds Counter, so each source slot is read before it can be overwritten.
            ' Slots above Counter1 keep their old values but are not read again.
            For Counter = 1 To MaxPlayers
                If ReportData(Counter).PlayerName <> "" Then

                    ' Add the players to the array

                    Counter1 = Counter1 + 1
                    ReportData(Counter1).PlayerName = ReportData(Counter).PlayerName
                    ReportData(Counter1).Median = ReportData(Counter).Median
                    ReportData(Counter1).NoOfEvents = ReportData(Counter).NoOfEvents
                    ReportData(Counter1).HingeLower = ReportData(Counter).HingeLower
                    ReportData(Counter1).HingeUpper = ReportData(Counter).HingeUpper
                    ReportData(Counter1).WhiskerLower = ReportData(Counter).WhiskerLower
                    ReportData(Counter1).WhiskerUpper = ReportData(Counter).WhiskerUpper
                    ReportData(Counter1).FenceLower = ReportData(Counter).FenceLower
                    ReportData(Counter1).FenceUpper = ReportData(Counter).FenceUpper

                    ' Only the first NoOfEvents amounts are copied, which is all that the outlier
                    ' pass reads.
                    For j = 1 To ReportData(Counter).NoOfEvents
                        ReportData(Counter1).PlayerAmounts(j) = ReportData(Counter).PlayerAmounts(j)
                    Next

                End If
            Next

            ' Calculate the number of spaces between the values on the X-axis and also
            ' calculate the number of units between the values on the Y-axis 

            GapBetweenStartEnds = (740) \ (Counter1 + 1)

            ' Put the player names on the X Axis

            For i = 1 To Counter1
                ' Player columns split 740 pixels by integer division. For example, 4 players give
                ' 740 \ 5 = 148, so the ticks fall at x 358, 506, 654 and 802.
                e.Graphics.FillRectangle(brushblack, (XAxisPosition + (GapBetweenStartEnds * i)), (YAxisPosition), 2, 5)
                ' Each name is shifted left by about two pixels per character plus 5, to roughly
                ' centre it under its tick.
                e.Graphics.DrawString(ReportData(i).PlayerName, New Font("Arial", 7, FontStyle.Bold), brushblack, (XAxisPosition + (GapBetweenStartEnds * i)) - ((ReportData(i).PlayerName.Length * 2) + 5), YAxisPosition + 10)
            Next


            ' Put the appropriate amounts on the Y-axis
            e.Graphics.FillRectangle(brushblack, 907, YAxisPosition - 4, 2, 9)

            Dim templabel As String
            Dim tempstring As String

            tempstring = ""

            ' Seven labels are drawn, one on every second tick, so neighbouring labels differ by 2
            ' * YScaleMultiple and sit 40 pixels apart. Each label is placed 4 pixels above its
            ' tick.
            Counter = MinYAxisValue
            templabel = System.Convert.ToString(Counter)
            ' Negative values are shown in parentheses: Remove(0, 1) drops the minus sign, so -12
            ' becomes (12).
            If Counter < 0 Then
                templabel = templabel.Remove(0, 1)
                tempstring = templabel
                templabel = "("
                templabel = templabel & tempstring & ")"
            End If
            Dim Length As New Integer
            Length = templabel.Length
            ' Subtracting 4 pixels per character roughly right-aligns the label against x 233,
            ' just left of the axis.
            e.Graphics.DrawString(templabel, New Font("Arial", 7, FontStyle.Regular), brushblack, 233 - (Length * 4), YAxisPosition - 4)

            Counter = MinYAxisValue + (YScaleMultiple * 2)
            templabel = System.Convert.ToString(Counter)
            If Counter < 0 Then
                templabel = templabel.Remove(0, 1)
                tempstring = templabel
                templabel = "("
                templabel = templabel & tempstring & ")"
            End If
            Dim Length2 As New Integer
            Length2 = templabel.Length
            ' In the running example this label shows (6), from -12 + 3 * 2.
            e.Graphics.DrawString(templabel, New Font("Arial", 7, FontStyle.Regular), brushblack, 233 - (Length2 * 4), YAxisPosition - 44)

            Counter = MinYAxisValue + (YScaleMultiple * 4)
            templabel = System.Convert.ToString(Counter)
            If Counter < 0 Then
                templabel = templabel.Remove(0, 1)
                tempstring = templabel
                templabel = "("
                templabel = templabel & tempstring & ")"
            End If
            Dim Length3 As New Integer
            Length3 = templabel.Length
            e.Graphics.DrawString(templabel, New Font("Arial", 7, FontStyle.Regular), brushblack, 233 - (Length3 * 4), YAxisPosition - 84)

            Counter = MinYAxisValue + (YScaleMultiple * 6)
            templabel = System.Convert.ToString(Counter)
            If Counter < 0 Then
                templabel = templabel.Remove(0, 1)
                tempstring = templabel
                templabel = "("
                templabel = templabel & tempstring & ")"
            End If
            Dim Length4 As New Integer
            Length4 = templabel.Length
            e.Graphics.DrawString(templabel, New Font("Arial", 7, FontStyle.Regular), brushblack, 233 - (Length4 * 4), YAxisPosition - 124)

            Counter = MinYAxisValue + (YScaleMultiple * 8)
            templabel = System.Convert.ToString(Counter)
            If Counter < 0 Then
                templabel = templabel.Remove(0, 1)
                tempstring = templabel
                templabel = "("
                templabel = templabel & tempstring & ")"
            End If
            Dim Length5 As New Integer
            Length5 = templabel.Length
            e.Graphics.DrawString(templabel, New Font("Arial", 7, FontStyle.Regular), brushblack, 233 - (Length5 * 4), YAxisPosition - 164)

            Counter = MinYAxisValue + (YScaleMultiple * 10)
            templabel = System.Convert.ToString(Counter)
            If Counter < 0 Then
                templabel = templabel.Remove(0, 1)
                tempstring = templabel
                templabel = "("
                templabel = templabel & tempstring & ")"
            End If
            Dim Length6 As New Integer
            Length6 = templabel.Length
            e.Graphics.DrawString(templabel, New Font("Arial", 7, FontStyle.Regular), brushblack, 233 - (Length6 * 4), YAxisPosition - 204)

            Counter = MinYAxisValue + (YScaleMultiple * 12)
            templabel = System.Convert.ToString(Counter)
            If Counter < 0 Then
                templabel = templabel.Remove(0, 1)
                tempstring = templabel
                templabel = "("
                templabel = templabel & tempstring & ")"
            End If
            Dim Length7 As New Integer
            Length7 = templabel.Length
            e.Graphics.DrawString(templabel, New Font("Arial", 7, FontStyle.Regular), brushblack, 233 - (Length7 * 4), YAxisPosition - 244)

            ' The top label uses MaxYAxisValue, which equals MinYAxisValue + 14 * YScaleMultiple,
            ' and sits at the top tick 280 pixels up.
            Counter = MaxYAxisValue
            templabel = System.Convert.ToString(Counter)
            If Counter < 0 Then
                templabel = templabel.Remove(0, 1)
                tempstring = templabel
                templabel = "("
                templabel = templabel & tempstring & ")"
            End If
            Dim Length8 As New Integer
            Length8 = templabel.Length
            e.Graphics.DrawString(templabel, New Font("Arial", 7, FontStyle.Regular), brushblack, 233 - (Length8 * 4), YAxisPosition - 284)


            ' Find where zero lies on the Y-axis
            Counter = 0
            ' This counts scale steps from the bottom until the first tick value above zero,
            ' capped at 14. With bottom -12 and step 3 the count stops at 5, where the tick value
            ' is 3.
            Do Until (((MinYAxisValue + (Counter * YScaleMultiple) > 0) Or (Counter = 14)))
                Counter = Counter + 1
            Loop

            Counter2 = Counter

            ' 20 pixels per tick interval, matching the tick spacing drawn above.
            HeightOriginToZero = 20

            ' Work out the range
            Range = (MinYAxisValue + (Counter2 * YScaleMultiple)) / YScaleMultiple

            ' YAxisTopOfScale ends up as the pixel row of the value zero, since the expression
            ' reduces to YAxisPosition + 20 * MinYAxisValue / YScaleMultiple. In the example Range
            ' = 3 / 3 = 1, giving 531 - 100 + 20 = 451, the same as 531 - 80.
            YAxisTopOfScale = (YAxisPosition - (Counter2 * HeightOriginToZero)) + (Range * HeightOriginToZero)

            e.Graphics.DrawString("zero", New Font("Arial", 7, FontStyle.Regular), brushblack, 906, YAxisTopOfScale - 6)

            ' The dotted zero line is made of 2-pixel dashes every 3 pixels across the plot width.
            For i = 240 To 906 Step 3
                e.Graphics.FillRectangle(brushblack, i, YAxisTopOfScale, 2, 1)
            Next

            HeightOriginToZero = 20
            Dim XStartLocation As New Decimal
            ' XStartLocation tracks the current player's tick x. It starts at the first column and
            ' steps by the same gap as the name ticks.
            XStartLocation = (XAxisPosition + GapBetweenStartEnds)

            For i = 1 To Counter1
                ' Players with fewer than seven amounts get an empty column. The position still
                ' advances at the end of the loop, so boxes stay under the right names.
                If ReportData(i).NoOfEvents >= 7 Then

                    'Work out where to put the upper hinge
                    If ReportData(i).HingeUpper < 0 Then
                        ' Each value maps to y = zero row - value * 20 / YScaleMultiple, and the
                        ' three branches give the same result for negative, positive and zero
                        ' values. Example: step 3, zero row 451 and HingeUpper 15 give 451 - 100 =
                        ' 351.
                        RealLocation = YAxisTopOfScale + (HeightOriginToZero / YScaleMultiple) * (ReportData(i).HingeUpper * -1)
                    ElseIf ReportData(i).HingeUpper > 0 Then
                        RealLocation = YAxisTopOfScale - (HeightOriginToZero / YScaleMultiple) * ReportData(i).HingeUpper
                    Else
                        RealLocation = YAxisTopOfScale
                    End If


                    'Work out where to put the lower hinge
                    If ReportData(i).HingeLower < 0 Then
                        ' In the same example, a lower hinge of 6 gives 451 - 40 = 411.
                        Height = YAxisTopOfScale + (HeightOriginToZero / YScaleMultiple) * (ReportData(i).HingeLower * -1)
                    ElseIf ReportData(i).HingeLower > 0 Then
                        Height = YAxisTopOfScale - (HeightOriginToZero / YScaleMultiple) * ReportData(i).HingeLower
                    Else
                        Height = YAxisTopOfScale
                    End If

                    ' Height becomes the box height in pixels, 411 - 351 = 60 in the example. It
                    ' is not negative because HingeUpper is never below HingeLower.
                    Height = Height - RealLocation

                    ' Draw the box from hinge upper to hinge lower
                    e.Graphics.FillRectangle(brushred, XStartLocation - 20, RealLocation, 60, Height)

                    'Calculate the median line ( + 2 so make it bigger)
                    If ReportData(i).Median < 0 Then
                        ' The median uses the same value-to-pixel mapping and is drawn as a
                        ' 2-pixel blue bar across the full 60-pixel box width.
                        Range = YAxisTopOfScale + (HeightOriginToZero / YScaleMultiple) * (ReportData(i).Median * -1)
                    ElseIf ReportData(i).Median > 0 Then
                        Range = YAxisTopOfScale - (HeightOriginToZero / YScaleMultiple) * ReportData(i).Median
                    Else
                        Range = YAxisTopOfScale
                    End If
                    e.Graphics.FillRectangle(brushblue, XStartLocation - 20, Range, 60, 2)

                    'Work out where to put the upper whisker
                    If ReportData(i).WhiskerUpper < 0 Then
                        Range = YAxisTopOfScale + (HeightOriginToZero / YScaleMultiple) * (ReportData(i).WhiskerUpper * -1)
                    ElseIf ReportData(i).WhiskerUpper > 0 Then
                        Range = YAxisTopOfScale - (HeightOriginToZero / YScaleMultiple) * ReportData(i).WhiskerUpper
                    Else
                        Range = YAxisTopOfScale
                    End If

                    ' Whisker caps are 40 pixels wide starting at XStartLocation - 10. That
                    ' centres them on XStartLocation + 10, the same centre as the box, which runs
                    ' from XStartLocation - 20 for 60 pixels.
                    e.Graphics.FillRectangle(brushblack, XStartLocation - 10, Range, 40, 2)

                    'Draw the vertical line between the upper hinge to the upper whisker
                    RealLocation = ReportData(i).WhiskerUpper - ReportData(i).HingeUpper
                    ' The stem runs down from the upper whisker cap by (WhiskerUpper - HingeUpper)
                    ' scaled to pixels, so it ends at the top of the box.
                    Height = (HeightOriginToZero / YScaleMultiple) * (RealLocation)

                    e.Graphics.FillRectangle(brushblack, XStartLocation + 10, Range, 2, Height)

                    'Work out where to put the lower whisker
                    If ReportData(i).WhiskerLower < 0 Then
                        Range = YAxisTopOfScale + (HeightOriginToZero / YScaleMultiple) * (ReportData(i).WhiskerLower * -1)
                    ElseIf ReportData(i).WhiskerLower > 0 Then
                        Range = YAxisTopOfScale - (HeightOriginToZero / YScaleMultiple) * ReportData(i).WhiskerLower
                    Else
                        Range = YAxisTopOfScale
                    End If

                    e.Graphics.FillRectangle(brushblack, XStartLocation - 10, Range, 40, 2)

                    'Draw the vertical line between the lower hinge to the lower whisker
                    RealLocation = ReportData(i).HingeLower - ReportData(i).WhiskerLower
                    ' The lower stem must start at the lower hinge's row and extend down by
                    ' (HingeLower - WhiskerLower) in pixels, ending at the lower whisker cap.
                    Height = (HeightOriginToZero / YScaleMultiple) * (RealLocation)

                    'Work out the new range because the height difference has changed
                    Range = YAxisTopOfScale - (HeightOriginToZero / YScaleMultiple) * ReportData(i).HingeLower

                    ' The single formula for the start row covers any sign of HingeLower, so no
                    ' branches are needed here.
                    e.Graphics.FillRectangle(brushblack, XStartLocation + 10, Range, 2, Height)

                    'Print the outliers above the upper whisker

                    For j = 1 To ReportData(i).NoOfEvents
                        ' Amounts beyond the whiskers are exactly those the whisker searches
                        ' skipped, that is, amounts outside the fences. Each is marked with a red
                        ' x using the same value-to-pixel mapping.
                        If ReportData(i).PlayerAmounts(j) > ReportData(i).WhiskerUpper Then
                            Range = YAxisTopOfScale - (HeightOriginToZero / YScaleMultiple) * ReportData(i).PlayerAmounts(j)
                            e.Graphics.DrawString("x", fontArial10bold, brushred, XStartLocation + 5, Range - 7)
                        End If
                    Next

                    'Print the outliers below the lower whisker
                    For j = 1 To ReportData(i).NoOfEvents
                        If ReportData(i).PlayerAmounts(j) < ReportData(i).WhiskerLower Then
                            Range = YAxisTopOfScale - (HeightOriginToZero / YScaleMultiple) * ReportData(i).PlayerAmounts(j)
                            ' Lower outliers use slightly different offsets from the upper ones: 5
                            ' pixels left of XStartLocation and 12 pixels up.
                            e.Graphics.DrawString("x", fontArial10bold, brushred, XStartLocation - 5, Range - 12)
                        End If
                    Next

                End If

                'Increment the XStartLocation

                XStartLocation = XStartLocation + GapBetweenStartEnds

            Next

        Catch
            ' Any exception in the body, such as CDec rejecting an amount string, stops drawing at
            ' that point and shows a message. ChangeMade selects the wording that suggests saving.
            ' HasMorePages is not set, so printing ends after this page.
            If ChangeMade = True Then
                MsgBox("This report is not currently available. Try saving the changes made.")
            Else
                MsgBox("This report is not currently available.")
            End If
        End Try
    End Sub

End Class
