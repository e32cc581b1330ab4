' Builds a frequency distribution of the active season's event amounts for each player and draws
' it as a set of coloured frequency polygons on the shared GraphicsChart surface. DisplayReport7
' first gathers each player's amounts from Seasons(ActiveSeasonNo) and collapses them into
' distinct values with counts. It then bins those counts into fixed-width classes that span every
' player's range. Next it moves the named players into consecutive slots so curve colours match
' the legend, and scales the frequency axis to the largest class count. Finally it draws the box,
' legend, axes and curves in that order, and any exception along the way is replaced by a message
' box.
Partial Module ReportProcedures
    ''' <summary>
    ''' Reads MaxPlayers, MaxEvents, Seasons, ActiveSeasonNo and ChangeMade and paints onto
    ''' GraphicsChart; nothing is returned, so its whole effect is either the drawing or an error
    ''' message.
    ''' </summary>
    Public Sub DisplayReport7()
        Dim Multiplier As Integer
        Dim Counter, SubCounter, ModeCounter, NoOfPlayers, LoopEnd, ClassCrest As Integer
        Dim RedColour, YellowColour, PurpleColour, BrownColour As SolidBrush
        Dim BlackColour, GrayColour, WhiteColour, GreenColour As SolidBrush
        Dim BlueColour, OrangeColour, CyanColour As SolidBrush
        Dim TitleFont, CatFont, SmallFont As Font
        Dim HighPoint, LowPoint As Decimal
        Dim ClassBar, MinusY, NextY, Gradient, PointX, Scaler As Decimal
        Dim TempTable() As Decimal
        Dim TestString As String
        Dim X, YinScreen, Ceiling, TrueX, BaseX, Interval, ClassLimit, AxisValue, BaseAmount As Integer
        Dim BaseString, DisplayStringOne As String

        ' Brushes and fonts are created on every call; the legend and curve code below depend on
        ' these colours being assigned to slots 1 to 10 in this exact order.
        RedColour = New SolidBrush(Color.Red)
        YellowColour = New SolidBrush(Color.Yellow)
        PurpleColour = New SolidBrush(Color.Purple)
        BrownColour = New SolidBrush(Color.Brown)
        BlackColour = New SolidBrush(Color.Black)
        GrayColour = New SolidBrush(Color.Gray)
        WhiteColour = New SolidBrush(Color.White)
        GreenColour = New SolidBrush(Color.Green)
        BlueColour = New SolidBrush(Color.Blue)
        OrangeColour = New SolidBrush(Color.Orange)
        CyanColour = New SolidBrush(Color.Cyan)

        TitleFont = New Font("Arial", 12, FontStyle.Bold)
        CatFont = New Font("Arial", 10, FontStyle.Bold)
        SmallFont = New Font("Arial", 8)

        ' Slots 1 to 10 are used, one per player column in the season data; slot 0 is never
        ' touched.
        Dim Table(10) As ReportDetails
        Dim IntervalColour(10) As Object

        Try
            ' Curve N takes its colour from IntervalColour(N), which must match the brush drawn
            ' for legend row N further down, so a change to one list needs the same change to the
            ' other.
            IntervalColour(1) = RedColour
            IntervalColour(2) = BlueColour
            IntervalColour(3) = GreenColour
            IntervalColour(4) = OrangeColour
            IntervalColour(5) = BrownColour
            IntervalColour(6) = PurpleColour
            IntervalColour(7) = YellowColour
            IntervalColour(8) = CyanColour
            IntervalColour(9) = BlackColour
            IntervalColour(10) = GrayColour

            ' This first count is reset and recomputed while players are moved into consecutive
            ' slots, so only that later value drives the legend and the curves.
            NoOfPlayers = 0

            ' Clears every player slot before filling; PlayerAmounts gets indices 0 to MaxEvents,
            ' but amounts are stored from index 1 up to NoOfEvents.
            For Counter = 1 To MaxPlayers
                Table(Counter).NoOfEvents = 0
                Table(Counter).Mode = 0
                Table(Counter).Frequency = 0
                ReDim Table(Counter).PlayerAmounts(MaxEvents)
                For SubCounter = 1 To MaxEvents
                    Table(Counter).PlayerAmounts(SubCounter) = 0
                Next
            Next

            ' Each event adds at most one amount per player, appended at that player's next
            ' position. A named player with a blank amount for an event simply gets fewer entries,
            ' so NoOfEvents counts only filled amounts.
            For Counter = 1 To Seasons(ActiveSeasonNo).NoOfEvents
                If Seasons(ActiveSeasonNo).PlayersNames.Player1 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player1Amount <> "" Then
                    Table(1).NoOfEvents += 1
                    ' Convert.ToDecimal throws on text that is not a number, which jumps to the
                    ' Catch block and abandons the whole report.
                    Table(1).PlayerAmounts(Table(1).NoOfEvents) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player1Amount)
                    Table(1).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player1
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player2 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player2Amount <> "" Then
                    Table(2).NoOfEvents += 1
                    Table(2).PlayerAmounts(Table(2).NoOfEvents) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player2Amount)
                    Table(2).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player2
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player3 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player3Amount <> "" Then
                    Table(3).NoOfEvents += 1
                    Table(3).PlayerAmounts(Table(3).NoOfEvents) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player3Amount)
                    Table(3).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player3
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player4 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player4Amount <> "" Then
                    Table(4).NoOfEvents += 1
                    Table(4).PlayerAmounts(Table(4).NoOfEvents) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player4Amount)
                    Table(4).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player4
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player5 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player5Amount <> "" Then
                    Table(5).NoOfEvents += 1
                    Table(5).PlayerAmounts(Table(5).NoOfEvents) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player5Amount)
                    Table(5).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player5
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player6 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player6Amount <> "" Then
                    Table(6).NoOfEvents += 1
                    Table(6).PlayerAmounts(Table(6).NoOfEvents) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player6Amount)
                    Table(6).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player6
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player7 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player7Amount <> "" Then
                    Table(7).NoOfEvents += 1
                    Table(7).PlayerAmounts(Table(7).NoOfEvents) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player7Amount)
                    Table(7).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player7
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player8 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player8Amount <> "" Then
                    Table(8).NoOfEvents += 1
                    Table(8).PlayerAmounts(Table(8).NoOfEvents) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player8Amount)
                    Table(8).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player8
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player9 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player9Amount <> "" Then
                    Table(9).NoOfEvents += 1
                    Table(9).PlayerAmounts(Table(9).NoOfEvents) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player9Amount)
                    Table(9).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player9
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player10 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player10Amount <> "" Then
                    Table(10).NoOfEvents += 1
                    Table(10).PlayerAmounts(Table(10).NoOfEvents) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player10Amount)
                    Table(10).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player10
                End If
            Next

            ' A slot counts as a player only if at least one amount was recorded, because
            ' PlayerName is set only alongside an amount.
            For Counter = 1 To MaxPlayers
                If Table(Counter).PlayerName <> "" Then
                    NoOfPlayers += 1
                End If
            Next

            ' Both bounds start at zero, so the binned range always includes zero, even when every
            ' amount is positive or every amount is negative.
            LowPoint = 0
            HighPoint = 0

            For Counter = 1 To MaxPlayers
                ' Ten classes, indices 0 to 9, are created for every slot, including unused ones,
                ' because the slot-moving step later copies into these arrays.
                ReDim Table(Counter).ClassIntervals(9)
                For SubCounter = 0 To 9
                    Table(Counter).ClassIntervals(SubCounter) = 0
                Next
                If Table(Counter).NoOfEvents > 0 Then
                    ' Copies the 1-based amounts into a 0-based scratch array, so sorting does not
                    ' reorder PlayerAmounts.
                    ReDim TempTable(Table(Counter).NoOfEvents - 1)
                    For SubCounter = 0 To Table(Counter).NoOfEvents - 1
                        TempTable(SubCounter) = Table(Counter).PlayerAmounts(SubCounter + 1)
                    Next
                    Array.Sort(TempTable)

                    ' Counts distinct values by counting each rise in the sorted list; for sorted
                    ' 3, 3, 5, 8, 8 there are two rises, giving NoOfModes = 3.
                    Table(Counter).NoOfModes = 1
                    For SubCounter = 1 To Table(Counter).NoOfEvents - 1
                        If TempTable(SubCounter) > TempTable(SubCounter - 1) Then
                            Table(Counter).NoOfModes += 1
                        End If
                    Next

                    ' These arrays get upper bound NoOfModes, one slot more than the distinct
                    ' values stored in 0 to NoOfModes - 1.
                    ReDim Table(Counter).ModalAmounts(Table(Counter).NoOfModes)
                    ReDim Table(Counter).ModalFrequencies(Table(Counter).NoOfModes)

                    ' Run-length encodes the sorted amounts: each rise opens a new entry and each
                    ' repeat adds to the current entry's frequency, so 3, 3, 5, 8, 8 becomes
                    ' amounts 3, 5, 8 with frequencies 2, 1, 2.
                    ModeCounter = 0
                    Table(Counter).ModalAmounts(ModeCounter) = TempTable(0)
                    Table(Counter).ModalFrequencies(ModeCounter) = 1

                    ' HighPoint and LowPoint track the extremes across all players, not per
                    ' player, so every curve shares one set of classes. The ElseIf is enough
                    ' because a value above HighPoint cannot also be below LowPoint.
                    If TempTable(0) > HighPoint Then
                        HighPoint = TempTable(0)
                    ElseIf TempTable(0) < LowPoint Then
                        LowPoint = TempTable(0)
                    End If

                    For SubCounter = 1 To Table(Counter).NoOfEvents - 1
                        If (TempTable(SubCounter) > TempTable(SubCounter - 1)) Then
                            ModeCounter += 1
                            Table(Counter).ModalAmounts(ModeCounter) = TempTable(SubCounter)
                            Table(Counter).ModalFrequencies(ModeCounter) = 1
                        Else
                            Table(Counter).ModalFrequencies(ModeCounter) += 1
                        End If
                        If TempTable(SubCounter) > HighPoint Then
                            HighPoint = TempTable(SubCounter)
                        ElseIf TempTable(SubCounter) < LowPoint Then
                            LowPoint = TempTable(SubCounter)
                        End If
                    Next
                End If
            Next

            ' Classes start one below the floor of the lowest amount. With amounts 0 to 45: BaseX
            ' = -1, TrueX = 46, ClassBar = 47, Interval = Int(5.2) + 1 = 6. Because Interval
            ' exceeds ClassBar / 9, the nine classes drawn reach BaseX + 54 = 53, past the highest
            ' amount.
            BaseX = Int(LowPoint) - 1
            TrueX = Int(HighPoint) + 1
            ' ClassBar holds only the width of the span here; further down it is reused as a pixel
            ' row while drawing.
            ClassBar = TrueX + (BaseX * -1)
            ' Adding 1 after Int keeps nine classes wide enough even when the span divides evenly:
            ' a span of 45 gives Int(5) + 1 = 6, and nine classes of 6 cover 54.
            Interval = Int(ClassBar / 9) + 1
            TrueX = BaseX + (Interval * 9)

            ' Left pixel of the first class on the x axis; each class is X = 74 pixels wide, as
            ' set further down.
            ClassCrest = 130
            For Counter = 1 To MaxPlayers
                If Table(Counter).NoOfEvents > 0 Then
                    For SubCounter = 0 To Table(Counter).NoOfModes - 1
                        For ModeCounter = 0 To 9
                            ' Each distinct amount adds its frequency to the class whose half-open
                            ' range from BaseX + k * Interval up to but not including BaseX + (k +
                            ' 1) * Interval contains it. With BaseX = -1 and Interval = 6, amount
                            ' 12 lands in k = 2, because 11 <= 12 < 17. Amounts always fall in
                            ' classes 0 to 8, since those nine already reach past the highest
                            ' amount.
                            If Table(Counter).ModalAmounts(SubCounter) >= (BaseX + (ModeCounter * Interval)) And Table(Counter).ModalAmounts(SubCounter) < (BaseX + ((ModeCounter + 1) * Interval)) Then
                                Table(Counter).ClassIntervals(ModeCounter) += Table(Counter).ModalFrequencies(SubCounter)
                            End If
                        Next
                    Next
                End If
            Next

            ' HighPoint is reused for the largest class count across all players, which sets the
            ' height of the frequency axis.
            HighPoint = 0
            For Counter = 1 To MaxPlayers
                For SubCounter = 0 To 9
                    If Table(Counter).ClassIntervals(SubCounter) > HighPoint Then
                        HighPoint = Table(Counter).ClassIntervals(SubCounter)
                    End If
                Next
            Next

            BaseAmount = 0
            Ceiling = Int(HighPoint)

            ' Chooses the counts per axis step (Scaler) so that 14 steps reach Ceiling. A largest
            ' count up to 6 uses half steps with a top of 7, and 7 to 14 uses steps of 1 with a
            ' top of 14. Above that, a largest count of 30 gives Scaler = Int(2.14) + 1 = 3 and
            ' Ceiling = 42.
            If Ceiling < 7 Then
                Scaler = 0.5D
                Ceiling = 7
            ElseIf Ceiling < 15 Then
                Scaler = 1
                Ceiling = 14
            Else
                Scaler = Int(Ceiling / 14) + 1
                Ceiling = Scaler * 14
            End If

            ' Pixel row of the x axis and of zero frequency; every curve point is measured upward
            ' from here.
            YinScreen = 531

            ' Counted again from zero because the loop below uses it as the next destination slot.
            NoOfPlayers = 0

            ' Moves each named player down to the next slot from 1, so curve N is drawn with
            ' IntervalColour(N) and matches its legend row.
            For Counter = 1 To MaxPlayers
                If Table(Counter).PlayerName <> "" Then
                    NoOfPlayers += 1
                    ' Writes only to a slot at or below the one being read, so no player is
                    ' overwritten before it is copied. Only the name, classes and NoOfModes move,
                    ' and later code reads nothing else. Slots above NoOfPlayers keep old data,
                    ' but every later loop and test stops at NoOfPlayers.
                    Table(NoOfPlayers).PlayerName = Table(Counter).PlayerName
                    For SubCounter = 0 To 9
                        Table(NoOfPlayers).ClassIntervals(SubCounter) = Table(Counter).ClassIntervals(SubCounter)
                    Next
                    Table(NoOfPlayers).NoOfModes = Table(Counter).NoOfModes
                End If
            Next

            'To draw box
            GraphicsChart.FillRectangle(WhiteColour, 80, 200, 752, 392)
            ' The chart frame is 750 by 390 pixels, with 2-pixel borders drawn as thin filled
            ' rectangles.
            GraphicsChart.FillRectangle(BlackColour, 80, 200, 2, 390)
            GraphicsChart.FillRectangle(BlackColour, 80, 200, 750, 2)
            GraphicsChart.FillRectangle(BlackColour, 830, 200, 2, 390)
            GraphicsChart.FillRectangle(BlackColour, 80, 590, 752, 2)
            GraphicsChart.DrawString("Distribution Curve For All Players", TitleFont, BlackColour, 335, 205)
            ' Legend rows are 10 pixels apart, one per player slot in order, and each nested test
            ' adds the next row using the same brush as IntervalColour for that index.
            If NoOfPlayers > 0 Then
                GraphicsChart.FillRectangle(RedColour, 740, 217, 35, 2)
                GraphicsChart.DrawString(Table(1).PlayerName, SmallFont, BlackColour, 775, 210)
                If NoOfPlayers > 1 Then
                    GraphicsChart.FillRectangle(BlueColour, 740, 227, 35, 2)
                    GraphicsChart.DrawString(Table(2).PlayerName, SmallFont, BlackColour, 775, 220)
                    If NoOfPlayers > 2 Then
                        GraphicsChart.FillRectangle(GreenColour, 740, 237, 35, 2)
                        GraphicsChart.DrawString(Table(3).PlayerName, SmallFont, BlackColour, 775, 230)
                        If NoOfPlayers > 3 Then
                            GraphicsChart.FillRectangle(OrangeColour, 740, 247, 35, 2)
                            GraphicsChart.DrawString(Table(4).PlayerName, SmallFont, BlackColour, 775, 240)
                            If NoOfPlayers > 4 Then
                                GraphicsChart.FillRectangle(BrownColour, 740, 257, 35, 2)
                                GraphicsChart.DrawString(Table(5).PlayerName, SmallFont, BlackColour, 775, 250)
                                If NoOfPlayers > 5 Then
                                    GraphicsChart.FillRectangle(PurpleColour, 740, 267, 35, 2)
                                    GraphicsChart.DrawString(Table(6).PlayerName, SmallFont, BlackColour, 775, 260)
                                    If NoOfPlayers > 6 Then
                                        GraphicsChart.FillRectangle(YellowColour, 740, 277, 35, 2)
                                        GraphicsChart.DrawString(Table(7).PlayerName, SmallFont, BlackColour, 775, 270)
                                        If NoOfPlayers > 7 Then
                                            GraphicsChart.FillRectangle(CyanColour, 740, 287, 35, 2)
                                            GraphicsChart.DrawString(Table(8).PlayerName, SmallFont, BlackColour, 775, 280)
                                            If NoOfPlayers > 8 Then
                                                GraphicsChart.FillRectangle(BlackColour, 740, 297, 35, 2)
                                                GraphicsChart.DrawString(Table(9).PlayerName, SmallFont, BlackColour, 775, 290)
                                                If NoOfPlayers > 9 Then
                                                    GraphicsChart.FillRectangle(GrayColour, 740, 307, 35, 2)
                                                    GraphicsChart.DrawString(Table(10).PlayerName, SmallFont, BlackColour, 775, 300)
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

            If NoOfPlayers > 0 Then
                ' The legend frame grows by 10 pixels per row plus 5, so three players give a
                ' 35-pixel frame.
                Counter = NoOfPlayers * 10 + 5
                GraphicsChart.FillRectangle(BlackColour, 735, 209, 2, Counter)
                GraphicsChart.FillRectangle(BlackColour, 823, 209, 2, Counter)
                GraphicsChart.FillRectangle(BlackColour, 735, 209, 90, 2)
                GraphicsChart.FillRectangle(BlackColour, 735, 209 + Counter, 90, 2)

                ' The vertical axis caption is drawn one letter per line, 10 pixels apart.
                GraphicsChart.DrawString("F", CatFont, BlackColour, 95, 340 + 1)
                GraphicsChart.DrawString("r", CatFont, BlackColour, 95, 350 + 1)
                GraphicsChart.DrawString("e", CatFont, BlackColour, 95, 360 + 1)
                GraphicsChart.DrawString("q", CatFont, BlackColour, 95, 370 + 1)
                GraphicsChart.DrawString("u", CatFont, BlackColour, 95, 380 + 1)
                GraphicsChart.DrawString("e", CatFont, BlackColour, 95, 390 + 1)
                GraphicsChart.DrawString("n", CatFont, BlackColour, 95, 400 + 1)
                GraphicsChart.DrawString("c", CatFont, BlackColour, 95, 410 + 1)
                GraphicsChart.DrawString("y", CatFont, BlackColour, 95, 420 + 1)

                GraphicsChart.DrawString("Amounts", CatFont, BlackColour, 440, 560)

                ' The 668-pixel x axis runs from pixel 130 to 798, just past the tenth tick at 130
                ' + 9 * 74 = 796.
                GraphicsChart.FillRectangle(BlackColour, 130, YinScreen, 668, 2)

                ' Pixel width of each class on the x axis, which is also the horizontal distance
                ' between curve points.
                X = 74

                ' Ten ticks bound nine classes, so only ticks 0 to 8 get a range label.
                For Counter = 0 To 9
                    GraphicsChart.FillRectangle(BlackColour, ClassCrest + (X * Counter), YinScreen, 2, 5)
                    If Counter < 9 Then
                        ' Each label shows the class's lower and upper limits; neighbouring labels
                        ' share a limit because the ranges meet end to end.
                        ClassLimit = BaseX + (Interval * Counter)
                        BaseString = StripSpaces(ChangeToCashFormat(Convert.ToString(ClassLimit)))
                        ClassLimit = BaseX + (Interval * (Counter + 1))
                        TestString = StripSpaces(ChangeToCashFormat(Convert.ToString(ClassLimit)))
                        BaseString = BaseString & " - " & TestString
                        ' Labels of 14 or more characters start only 3 pixels right of their tick
                        ' and shorter ones 10 pixels, giving long labels more room before the next
                        ' tick.
                        If BaseString.Length < 14 Then
                            Multiplier = 10
                        Else
                            Multiplier = 3
                        End If
                        GraphicsChart.DrawString(BaseString, New Font("Arial", 7, FontStyle.Bold), BlackColour, ClassCrest + (X * Counter) + Multiplier, YinScreen + 10)
                    End If
                Next Counter
            End If

            ' The vertical axis runs from pixel 251 down to the x axis at 531; the 14 small ticks
            ' are 20 pixels apart, and each stands for Scaler counts.
            GraphicsChart.FillRectangle(BlackColour, 130, 251, 2, 282)
            GraphicsChart.FillRectangle(BlackColour, 127, 251, 9, 2)
            GraphicsChart.FillRectangle(BlackColour, 127, 271, 3, 2)
            GraphicsChart.FillRectangle(BlackColour, 127, 291, 3, 2)
            GraphicsChart.FillRectangle(BlackColour, 127, 311, 3, 2)
            GraphicsChart.FillRectangle(BlackColour, 127, 331, 3, 2)
            GraphicsChart.FillRectangle(BlackColour, 127, 351, 3, 2)
            GraphicsChart.FillRectangle(BlackColour, 127, 371, 3, 2)
            GraphicsChart.FillRectangle(BlackColour, 127, 391, 3, 2)
            GraphicsChart.FillRectangle(BlackColour, 127, 411, 3, 2)
            GraphicsChart.FillRectangle(BlackColour, 127, 431, 3, 2)
            GraphicsChart.FillRectangle(BlackColour, 127, 451, 3, 2)
            GraphicsChart.FillRectangle(BlackColour, 127, 471, 3, 2)
            GraphicsChart.FillRectangle(BlackColour, 127, 491, 3, 2)
            GraphicsChart.FillRectangle(BlackColour, 127, 511, 3, 2)
            GraphicsChart.FillRectangle(BlackColour, 127, 531, 3, 2)

            ' Labels go on every second tick, so their values are 2, 4 and so on up to 12 times
            ' Scaler. With Scaler 0.5 these are still the whole numbers 1 to 6, which fit the
            ' Integer AxisValue.
            AxisValue = BaseAmount + (Scaler * 2)
            DisplayStringOne = Convert.ToString(AxisValue)
            GraphicsChart.DrawString(DisplayStringOne, New Font("Arial", 7, FontStyle.Regular), BlackColour, 115, 487)

            AxisValue = BaseAmount + (Scaler * 4)
            DisplayStringOne = Convert.ToString(AxisValue)
            GraphicsChart.DrawString(DisplayStringOne, New Font("Arial", 7, FontStyle.Regular), BlackColour, 115, 447)

            AxisValue = BaseAmount + (Scaler * 6)
            DisplayStringOne = Convert.ToString(AxisValue)
            GraphicsChart.DrawString(DisplayStringOne, New Font("Arial", 7, FontStyle.Regular), BlackColour, 115, 407)

            AxisValue = BaseAmount + (Scaler * 8)
            DisplayStringOne = Convert.ToString(AxisValue)
            GraphicsChart.DrawString(DisplayStringOne, New Font("Arial", 7, FontStyle.Regular), BlackColour, 115, 367)

            AxisValue = BaseAmount + (Scaler * 10)
            DisplayStringOne = Convert.ToString(AxisValue)
            GraphicsChart.DrawString(DisplayStringOne, New Font("Arial", 7, FontStyle.Regular), BlackColour, 115, 327)

            AxisValue = BaseAmount + (Scaler * 12)
            DisplayStringOne = Convert.ToString(AxisValue)
            GraphicsChart.DrawString(DisplayStringOne, New Font("Arial", 7, FontStyle.Regular), BlackColour, 115, 287)

            ' The top tick is 14 steps up, and Ceiling was set to 14 times Scaler, so it matches
            ' the step labels below it.
            AxisValue = Ceiling
            DisplayStringOne = Convert.ToString(AxisValue)
            GraphicsChart.DrawString(DisplayStringOne, New Font("Arial", 7, FontStyle.Regular), BlackColour, 115, 247)

            'sets the equation of the lvl curves from the Class Intervals for each player
            LoopEnd = 20
            ' LoopEnd (20) is the pixel height of one axis step, so each count raises a point by
            ' 20 / Scaler pixels; with Scaler 0.5 a class count of 3 sits at 531 - 120 = 411.
            For Counter = 1 To NoOfPlayers
                ' Each curve starts at the middle of the first class, 130 + 37 = 167, and each
                ' step moves 74 pixels to the middle of the next class.
                PointX = ClassCrest + (X / 2)
                For SubCounter = 0 To 8
                    ' Class index 8 gets only its marker, because it is the last class plotted and
                    ' has no following point to join.
                    If SubCounter = 8 Then
                        ModeCounter = YinScreen - ((LoopEnd / Scaler) * Table(Counter).ClassIntervals(SubCounter))
                        GraphicsChart.DrawString(Chr(149), New Font("Arial", 10, FontStyle.Bold), IntervalColour(Counter), PointX, ModeCounter - 7)
                    Else
                        If Table(Counter).ClassIntervals(SubCounter) > 0 Then
                            ClassBar = YinScreen - ((LoopEnd / Scaler) * Table(Counter).ClassIntervals(SubCounter))
                        Else
                            ClassBar = YinScreen
                        End If
                        ' ModeCounter is reused here as the point's pixel row; the marker
                        ' character Chr(149) is drawn 7 pixels above that row.
                        ModeCounter = YinScreen - ((LoopEnd / Scaler) * Table(Counter).ClassIntervals(SubCounter))
                        GraphicsChart.DrawString(Chr(149), New Font("Arial", 10, FontStyle.Bold), IntervalColour(Counter), PointX, ModeCounter - 7)
                        MinusY = ModeCounter
                        ' The segment to the next class middle is drawn pixel by pixel: NextY is
                        ' the next point's row and Gradient the rise per pixel. For example,
                        ' counts 2 then 5 with Scaler 1 give rows 491 and 431, and Gradient = 60 /
                        ' 74, about 0.81.
                        NextY = YinScreen - ((LoopEnd / Scaler) * Table(Counter).ClassIntervals(SubCounter + 1))
                        Gradient = (MinusY - NextY) / X
                        ' Steps across X + 1 columns, painting a 2 by 2 square at the current row
                        ' and moving the row up by Gradient at each column. The line therefore
                        ' climbs when the next count is higher and falls when it is lower.
                        For ModeCounter = PointX To PointX + X
                            GraphicsChart.FillRectangle(IntervalColour(Counter), ModeCounter + 3, ClassBar, 2, 2)
                            ClassBar = ClassBar - Gradient
                        Next
                        ' Moves to the next class middle; PointX is Decimal, so the half-class
                        ' start of 167 stays exact as it advances.
                        PointX = PointX + X
                    End If
                Next
            Next
        Catch
            ' Any exception above, such as a non-numeric amount, ends up here after whatever was
            ' already drawn. The message only suggests saving when ChangeMade is set.
            If ChangeMade = True Then
                MsgBox("This report is not currently available. Try saving the changes made.")
            Else
                MsgBox("This report is not currently available.")
            End If
        End Try
    End Sub
End Module
