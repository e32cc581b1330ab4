' Computes descriptive statistics for every named player in the active season and draws them as a
' grouped bar chart on GraphicsChart. Amount strings from Seasons(ActiveSeasonNo).Events are
' parsed into a local PlayersDetails array, one slot per player. The method then works out each
' player's mean, median, mode and sample standard deviation, in that order. The combined range of
' those values sets an integer Y scale of 14 steps. The named players are packed to the front of
' the array, then four coloured bars are drawn per player around a zero line placed from that
' scale. Any exception along the way stops the drawing and shows a message whose wording depends
' on ChangeMade.
Partial Module ReportProcedures
    ''' <summary>
    ''' Takes no arguments and returns nothing. It reads Seasons, ActiveSeasonNo, MaxPlayers,
    ''' MaxEvents and ChangeMade, and its only outputs are drawing calls on GraphicsChart or a
    ''' message box.
    ''' </summary>
    Public Sub DisplayReport4()
        '--- PURPOSE: TO ALLOW THE USER TO VIEW ALL THE STATISTICS FOR EACH PLAYER ON A BAR GRAPH

        Dim YScaleCount1 As Integer
        ' Brush colours pair the legend with the bars: red for mean, blue for median, green for
        ' mode and orange for standard deviation. Changing one colour means changing both the
        ' legend swatch and the matching bar loop.
        Dim BlackBrush As New SolidBrush(Color.Black)
        Dim BlueBrush, GreenBrush, OrangeBrush, RedBrush As SolidBrush
        Dim WhiteBrush As New SolidBrush(Color.White)
        RedBrush = New SolidBrush(Color.Red)
        GreenBrush = New SolidBrush(Color.Green)
        BlueBrush = New SolidBrush(Color.Blue)
        OrangeBrush = New SolidBrush(Color.Orange)
        ' Three fixed fonts serve the title, the axis captions and the legend. Player names and Y
        ' labels build their own 7-point fonts inline further down.
        Dim Arial12BoldFont As New Font("Arial", 12, FontStyle.Bold)
        Dim Arial10BoldFont As New Font("Arial", 10, FontStyle.Bold)
        Dim Arial8Font As New Font("Arial", 8)

        ' These scratch variables are shared by all ten per-player blocks below. Each block sets
        ' the ones it uses before reading them, so no block depends on values left by the previous
        ' player.
        Dim HighestFrequency1, Counter, Counter2, Counter3 As Integer
        Dim HighestAmount, LowestAmount As Decimal
        ' Parallel arrays built from one sorted run of amounts: ModeValues1(i) is a distinct
        ' amount and ModeFrequencies1(i) is how many times it occurs.
        Dim ModeValues1(), ModeFrequencies1() As Decimal
        Dim StoreMode1 As Boolean
        Dim CurrentYScale1, NumberOfValues1, NumberOfPlayers As Integer
        Dim TempDecimal1 As Decimal
        ' Each player has a running total and a count. The count also serves as the 1-based index
        ' of that player's next free slot in PlayerAmounts, so both must start at zero.
        Dim Player10Count As Integer, Player10Total As Decimal
        Dim Player1Count As Integer, Player1Total As Decimal
        Dim Player2Count As Integer, Player2Total As Decimal
        Dim Player3Count As Integer, Player3Total As Decimal
        Dim Player4Count As Integer, Player4Total As Decimal
        Dim Player5Count As Integer, Player5Total As Decimal
        Dim Player6Count As Integer, Player6Total As Decimal
        Dim Player7Count As Integer, Player7Total As Decimal
        Dim Player8Count As Integer, Player8Total As Decimal
        Dim Player9Count As Integer, Player9Total As Decimal
        Dim Position1 As Integer
        ' ZeroLine1 is the pixel Y at which the value zero sits on the chart. CurrentXPosition1
        ' walks across the player positions while the bars are drawn.
        Dim CurrentXPosition1, ZeroLine1 As Decimal
        ' Slots run from 0 to 10; slot 0 is never used. Until the compaction step, slot N belongs
        ' to player N of the season. Every loop indexes it from 1 to MaxPlayers, so MaxPlayers
        ' must not exceed 10.
        Dim PlayersDetails(10) As ReportDetails
        ' A scratch copy of one player's amounts, reallocated per player as a 0-based array so
        ' that Array.Sort can order it without disturbing PlayerAmounts.
        Dim SortedAmounts1() As Decimal
        Dim StringYScale As String
        Dim SumOfAmounts1, SumOfSquares1 As Decimal
        Dim TempString1 As String
        ' YScale1 is the X origin of the player positions. ZeroSpacing1 is the Y of the X axis.
        ' ScaleSpacing is the value covered by one tick step. FontSize1 is the pixel height of one
        ' tick step. ObjectWidth1 is the pixel gap between players.
        Dim YScale1, ObjectWidth1, ZeroSpacing1, ScaleSpacing, ScaleValue1, LowestScale, FontSize1, HighestScale As Integer

        ' Everything, including parsing, the statistics and the drawing, runs inside this Try. A
        ' bad amount string or an out-of-range index therefore ends in the message at the bottom
        ' rather than escaping to the caller.
        Try

            'initialize array

            For Counter = 1 To MaxPlayers
                ' ReDim gives indices 0 to MaxEvents. Amounts are stored from index 1 upward, so a
                ' player can hold at most MaxEvents amounts. A season with more events than that
                ' raises an index error, which the Catch handles.
                ReDim PlayersDetails(Counter).PlayerAmounts(MaxEvents)
                For Counter2 = 1 To MaxEvents
                    PlayersDetails(Counter).PlayerAmounts(Counter2) = 0
                Next Counter2
            Next Counter

            ' The ten totals and ten counts are reset explicitly before the event scan, because
            ' the mean and the array indexing both depend on them starting at zero.
            Player1Total = 0
            Player2Total = 0
            Player3Total = 0
            Player4Total = 0
            Player5Total = 0
            Player6Total = 0
            Player7Total = 0
            Player8Total = 0
            Player9Total = 0
            Player10Total = 0
            Player1Count = 0
            Player2Count = 0
            Player3Count = 0
            Player4Count = 0
            Player5Count = 0
            Player6Count = 0
            Player7Count = 0
            Player8Count = 0
            Player9Count = 0
            Player10Count = 0

            '-----------------------------------------------------------------------------------------

            'loop through events array record and retrieve the amounts entered for each player

            For Counter = 1 To Seasons(ActiveSeasonNo).NoOfEvents

                ' An amount is used only when the player slot has a name and the event's amount
                ' string is non-empty. Convert.ToDecimal throws on non-numeric text, which jumps
                ' to the Catch. Because the name is copied only here, a player whose name is set
                ' but who has no amounts keeps an empty PlayerName and is dropped at compaction.
                If Seasons(ActiveSeasonNo).PlayersNames.Player1 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player1Amount <> "" Then
                    Player1Total = Player1Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player1Amount)
                    Player1Count = Player1Count + 1
                    ' The count is bumped before the store, so the first accepted amount lands at
                    ' index 1 and the count always equals the highest filled index.
                    PlayersDetails(1).PlayerAmounts(Player1Count) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player1Amount)
                    PlayersDetails(1).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player1
                End If

                ' Skipped events leave no gap in the stored amounts. For example, amounts "5", ""
                ' and "7" across three events give PlayerAmounts(1) = 5, PlayerAmounts(2) = 7 and
                ' Player2Count = 2.
                If Seasons(ActiveSeasonNo).PlayersNames.Player2 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player2Amount <> "" Then
                    Player2Total = Player2Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player2Amount)
                    Player2Count = Player2Count + 1
                    PlayersDetails(2).PlayerAmounts(Player2Count) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player2Amount)
                    PlayersDetails(2).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player2
                End If

                ' Slot 3 follows the same rule. The name and amount strings are read from
                ' fixed-named fields, so player N always maps to slot N here.
                If Seasons(ActiveSeasonNo).PlayersNames.Player3 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player3Amount <> "" Then
                    Player3Total = Player3Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player3Amount)
                    Player3Count = Player3Count + 1
                    PlayersDetails(3).PlayerAmounts(Player3Count) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player3Amount)
                    PlayersDetails(3).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player3
                End If

                ' Same accumulation for slot 4. The amount string is parsed twice, once for the
                ' total and once for the stored value, and both parses yield the same Decimal.
                If Seasons(ActiveSeasonNo).PlayersNames.Player4 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player4Amount <> "" Then
                    Player4Total = Player4Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player4Amount)
                    Player4Count = Player4Count + 1
                    PlayersDetails(4).PlayerAmounts(Player4Count) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player4Amount)
                    PlayersDetails(4).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player4
                End If

                ' Same accumulation for slot 5. Whitespace-only or malformed text is not filtered
                ' out and will raise in Convert.ToDecimal.
                If Seasons(ActiveSeasonNo).PlayersNames.Player5 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player5Amount <> "" Then
                    Player5Total = Player5Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player5Amount)
                    Player5Count = Player5Count + 1
                    PlayersDetails(5).PlayerAmounts(Player5Count) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player5Amount)
                    PlayersDetails(5).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player5
                End If

                ' Same accumulation for slot 6; a negative amount is accepted and kept as is.
                If Seasons(ActiveSeasonNo).PlayersNames.Player6 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player6Amount <> "" Then
                    Player6Total = Player6Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player6Amount)
                    Player6Count = Player6Count + 1
                    PlayersDetails(6).PlayerAmounts(Player6Count) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player6Amount)
                    PlayersDetails(6).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player6
                End If

                ' Same accumulation for slot 7.
                If Seasons(ActiveSeasonNo).PlayersNames.Player7 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player7Amount <> "" Then
                    Player7Total = Player7Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player7Amount)
                    Player7Count = Player7Count + 1
                    PlayersDetails(7).PlayerAmounts(Player7Count) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player7Amount)
                    PlayersDetails(7).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player7
                End If

                ' Same accumulation for slot 8.
                If Seasons(ActiveSeasonNo).PlayersNames.Player8 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player8Amount <> "" Then
                    Player8Total = Player8Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player8Amount)
                    Player8Count = Player8Count + 1
                    PlayersDetails(8).PlayerAmounts(Player8Count) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player8Amount)
                    PlayersDetails(8).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player8
                End If

                ' Same accumulation for slot 9.
                If Seasons(ActiveSeasonNo).PlayersNames.Player9 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player9Amount <> "" Then
                    Player9Total = Player9Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player9Amount)
                    Player9Count = Player9Count + 1
                    PlayersDetails(9).PlayerAmounts(Player9Count) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player9Amount)
                    PlayersDetails(9).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player9
                End If

                ' Same accumulation for slot 10, the last slot PlayersDetails can hold.
                If Seasons(ActiveSeasonNo).PlayersNames.Player10 <> "" And Seasons(ActiveSeasonNo).Events(Counter).Player10Amount <> "" Then
                    Player10Total = Player10Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player10Amount)
                    Player10Count = Player10Count + 1
                    PlayersDetails(10).PlayerAmounts(Player10Count) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(Counter).Player10Amount)
                    PlayersDetails(10).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player10
                End If

            Next Counter

            '------------------------------------------------------------------------------------

            If Player1Total <> 0 And Player1Count > 0 Then PlayersDetails(1).Mean = Player1Total / Player1Count

            ' Each mean is total divided by count, so amounts 5 and 7 give 6. A count of zero is
            ' excluded to avoid division by zero. A total of zero is also skipped, which leaves
            ' Mean untouched; since the mean would be zero anyway, the result only matters if Mean
            ' did not start at zero. The same guard repeats for every slot.
            If Player2Total <> 0 And Player2Count > 0 Then PlayersDetails(2).Mean = Player2Total / Player2Count

            If Player3Total <> 0 And Player3Count > 0 Then PlayersDetails(3).Mean = Player3Total / Player3Count

            If Player4Total <> 0 And Player4Count > 0 Then PlayersDetails(4).Mean = Player4Total / Player4Count

            If Player5Total <> 0 And Player5Count > 0 Then PlayersDetails(5).Mean = Player5Total / Player5Count

            If Player6Total <> 0 And Player6Count > 0 Then PlayersDetails(6).Mean = Player6Total / Player6Count

            If Player7Total <> 0 And Player7Count > 0 Then PlayersDetails(7).Mean = Player7Total / Player7Count

            If Player8Total <> 0 And Player8Count > 0 Then PlayersDetails(8).Mean = Player8Total / Player8Count

            If Player9Total <> 0 And Player9Count > 0 Then PlayersDetails(9).Mean = Player9Total / Player9Count

            If Player10Total <> 0 And Player10Count > 0 Then PlayersDetails(10).Mean = Player10Total / Player10Count

            '-----------------------------------------------------------------------------------------------------

            'calculate the medians

            If Player1Count > 0 Then
                ' For the median, the player's amounts are copied from 1-based PlayerAmounts into
                ' a 0-based array and sorted, so positions below are counted from zero.
                ReDim SortedAmounts1(Player1Count - 1)
                For Counter2 = 0 To Player1Count - 1
                    SortedAmounts1(Counter2) = PlayersDetails(1).PlayerAmounts(Counter2 + 1)
                Next Counter2
                Array.Sort(SortedAmounts1)
                ' For an even count the two middle sorted values are averaged: with 4 amounts,
                ' Position1 = 2, and the median is the mean of SortedAmounts1(1) and
                ' SortedAmounts1(2). For example, 1, 3, 5, 9 gives 4.
                If NumberIsEven(Player1Count) = True Then
                    Position1 = CInt(Int(Player1Count / 2))
                    ' When the two middle values sum to zero the median is set to 0 directly. That
                    ' is the same value the division would give.
                    If (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) = 0 Then
                        PlayersDetails(1).Median = 0
                    Else
                        PlayersDetails(1).Median = (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) / 2
                    End If
                ElseIf Player1Count = 1 Then
                    ' A single amount is its own median.
                    PlayersDetails(1).Median = SortedAmounts1(0)
                Else
                    ' For an odd count above one, Int(count / 2) is the 0-based middle index: 5
                    ' amounts give Position1 = 2, the third smallest value.
                    Position1 = CInt(Int(Player1Count / 2))
                    PlayersDetails(1).Median = SortedAmounts1(Position1)
                End If
            End If

            If Player2Count > 0 Then
                ' The same median steps run for slot 2, each reallocating SortedAmounts1 to the
                ' current count so that no values from slot 1 remain.
                ReDim SortedAmounts1(Player2Count - 1)
                For Counter2 = 0 To Player2Count - 1
                    SortedAmounts1(Counter2) = PlayersDetails(2).PlayerAmounts(Counter2 + 1)
                Next Counter2
                Array.Sort(SortedAmounts1)
                If NumberIsEven(Player2Count) = True Then
                    Position1 = CInt(Int(Player2Count / 2))
                    If (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) = 0 Then
                        PlayersDetails(2).Median = 0
                    Else
                        PlayersDetails(2).Median = (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) / 2
                    End If
                ElseIf Player2Count = 1 Then
                    PlayersDetails(2).Median = SortedAmounts1(0)
                Else
                    Position1 = CInt(Int(Player2Count / 2))
                    PlayersDetails(2).Median = SortedAmounts1(Position1)
                End If
            End If

            If Player3Count > 0 Then
                ' Median for slot 3. The odd/even split depends on NumberIsEven, whose answer
                ' alone picks the averaging branch.
                ReDim SortedAmounts1(Player3Count - 1)
                For Counter2 = 0 To Player3Count - 1
                    SortedAmounts1(Counter2) = PlayersDetails(3).PlayerAmounts(Counter2 + 1)
                Next Counter2
                Array.Sort(SortedAmounts1)
                If NumberIsEven(Player3Count) = True Then
                    Position1 = CInt(Int(Player3Count / 2))
                    If (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) = 0 Then
                        PlayersDetails(3).Median = 0
                    Else
                        PlayersDetails(3).Median = (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) / 2
                    End If
                ElseIf Player3Count = 1 Then
                    PlayersDetails(3).Median = SortedAmounts1(0)
                Else
                    Position1 = CInt(Int(Player3Count / 2))
                    PlayersDetails(3).Median = SortedAmounts1(Position1)
                End If
            End If

            If Player4Count > 0 Then
                ' Median for slot 4; for example, 2, 8 and 4 sort to 2, 4, 8 and the odd branch
                ' returns 4.
                ReDim SortedAmounts1(Player4Count - 1)
                For Counter2 = 0 To Player4Count - 1
                    SortedAmounts1(Counter2) = PlayersDetails(4).PlayerAmounts(Counter2 + 1)
                Next Counter2
                Array.Sort(SortedAmounts1)
                If NumberIsEven(Player4Count) = True Then
                    Position1 = CInt(Int(Player4Count / 2))
                    If (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) = 0 Then
                        PlayersDetails(4).Median = 0
                    Else
                        PlayersDetails(4).Median = (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) / 2
                    End If
                ElseIf Player4Count = 1 Then
                    PlayersDetails(4).Median = SortedAmounts1(0)
                Else
                    Position1 = CInt(Int(Player4Count / 2))
                    PlayersDetails(4).Median = SortedAmounts1(Position1)
                End If
            End If

            If Player5Count > 0 Then
                ' Median for slot 5.
                ReDim SortedAmounts1(Player5Count - 1)
                For Counter2 = 0 To Player5Count - 1
                    SortedAmounts1(Counter2) = PlayersDetails(5).PlayerAmounts(Counter2 + 1)
                Next Counter2
                Array.Sort(SortedAmounts1)
                If NumberIsEven(Player5Count) = True Then
                    Position1 = CInt(Int(Player5Count / 2))
                    If (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) = 0 Then
                        PlayersDetails(5).Median = 0
                    Else
                        PlayersDetails(5).Median = (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) / 2
                    End If
                ElseIf Player5Count = 1 Then
                    PlayersDetails(5).Median = SortedAmounts1(0)
                Else
                    Position1 = CInt(Int(Player5Count / 2))
                    PlayersDetails(5).Median = SortedAmounts1(Position1)
                End If
            End If

            If Player6Count > 0 Then
                ' Median for slot 6.
                ReDim SortedAmounts1(Player6Count - 1)
                For Counter2 = 0 To Player6Count - 1
                    SortedAmounts1(Counter2) = PlayersDetails(6).PlayerAmounts(Counter2 + 1)
                Next Counter2
                Array.Sort(SortedAmounts1)
                If NumberIsEven(Player6Count) = True Then
                    Position1 = CInt(Int(Player6Count / 2))
                    If (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) = 0 Then
                        PlayersDetails(6).Median = 0
                    Else
                        PlayersDetails(6).Median = (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) / 2
                    End If
                ElseIf Player6Count = 1 Then
                    PlayersDetails(6).Median = SortedAmounts1(0)
                Else
                    Position1 = CInt(Int(Player6Count / 2))
                    PlayersDetails(6).Median = SortedAmounts1(Position1)
                End If
            End If

            If Player7Count > 0 Then
                ' Median for slot 7.
                ReDim SortedAmounts1(Player7Count - 1)
                For Counter2 = 0 To Player7Count - 1
                    SortedAmounts1(Counter2) = PlayersDetails(7).PlayerAmounts(Counter2 + 1)
                Next Counter2
                Array.Sort(SortedAmounts1)
                If NumberIsEven(Player7Count) = True Then
                    Position1 = CInt(Int(Player7Count / 2))
                    If (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) = 0 Then
                        PlayersDetails(7).Median = 0
                    Else
                        PlayersDetails(7).Median = (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) / 2
                    End If
                ElseIf Player7Count = 1 Then
                    PlayersDetails(7).Median = SortedAmounts1(0)
                Else
                    Position1 = CInt(Int(Player7Count / 2))
                    PlayersDetails(7).Median = SortedAmounts1(Position1)
                End If
            End If

            If Player8Count > 0 Then
                ' Median for slot 8.
                ReDim SortedAmounts1(Player8Count - 1)
                For Counter2 = 0 To Player8Count - 1
                    SortedAmounts1(Counter2) = PlayersDetails(8).PlayerAmounts(Counter2 + 1)
                Next Counter2
                Array.Sort(SortedAmounts1)
                If NumberIsEven(Player8Count) = True Then
                    Position1 = CInt(Int(Player8Count / 2))
                    If (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) = 0 Then
                        PlayersDetails(8).Median = 0
                    Else
                        PlayersDetails(8).Median = (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) / 2
                    End If
                ElseIf Player8Count = 1 Then
                    PlayersDetails(8).Median = SortedAmounts1(0)
                Else
                    Position1 = CInt(Int(Player8Count / 2))
                    PlayersDetails(8).Median = SortedAmounts1(Position1)
                End If
            End If

            If Player9Count > 0 Then
                ' Median for slot 9.
                ReDim SortedAmounts1(Player9Count - 1)
                For Counter2 = 0 To Player9Count - 1
                    SortedAmounts1(Counter2) = PlayersDetails(9).PlayerAmounts(Counter2 + 1)
                Next Counter2
                Array.Sort(SortedAmounts1)
                If NumberIsEven(Player9Count) = True Then
                    Position1 = CInt(Int(Player9Count / 2))
                    If (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) = 0 Then
                        PlayersDetails(9).Median = 0
                    Else
                        PlayersDetails(9).Median = (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) / 2
                    End If
                ElseIf Player9Count = 1 Then
                    PlayersDetails(9).Median = SortedAmounts1(0)
                Else
                    Position1 = CInt(Int(Player9Count / 2))
                    PlayersDetails(9).Median = SortedAmounts1(Position1)
                End If
            End If

            If Player10Count > 0 Then
                ' Median for slot 10. A player with no amounts skips the whole block, leaving
                ' Median unassigned here.
                ReDim SortedAmounts1(Player10Count - 1)
                For Counter2 = 0 To Player10Count - 1
                    SortedAmounts1(Counter2) = PlayersDetails(10).PlayerAmounts(Counter2 + 1)
                Next Counter2
                Array.Sort(SortedAmounts1)
                If NumberIsEven(Player10Count) = True Then
                    Position1 = CInt(Int(Player10Count / 2))
                    If (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) = 0 Then
                        PlayersDetails(10).Median = 0
                    Else
                        PlayersDetails(10).Median = (SortedAmounts1(Position1 - 1) + SortedAmounts1(Position1)) / 2
                    End If
                ElseIf Player10Count = 1 Then
                    PlayersDetails(10).Median = SortedAmounts1(0)
                Else
                    Position1 = CInt(Int(Player10Count / 2))
                    PlayersDetails(10).Median = SortedAmounts1(Position1)
                End If
            End If

            '-----------------------------------------------------------------------------------------------------

            'calculate the modes

            If Player1Count > 0 Then
                ' With one amount, that amount is the mode with frequency 1, so the counting pass
                ' below is bypassed.
                If Player1Count = 1 Then
                    PlayersDetails(1).Mode = PlayersDetails(1).PlayerAmounts(1)
                    PlayersDetails(1).Frequency = 1
                Else
                    ' The mode pass re-sorts the amounts so that equal values sit next to each
                    ' other and can be counted as runs.
                    ReDim SortedAmounts1(Player1Count - 1)
                    For Counter2 = 0 To Player1Count - 1
                        SortedAmounts1(Counter2) = PlayersDetails(1).PlayerAmounts(Counter2 + 1)
                    Next Counter2
                    Array.Sort(SortedAmounts1)
                    ' The first pass counts distinct values by counting the places where a sorted
                    ' value differs from its predecessor, starting from 1 for the first value. For
                    ' example, 3, 3, 5, 7, 7, 7 gives 3.
                    NumberOfValues1 = 1
                    For Counter2 = 1 To Player1Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then NumberOfValues1 += 1
                    Next Counter2
                    ' ReDim uses NumberOfValues1 as the upper bound, so each array has one more
                    ' slot than there are distinct values. Only indices 0 to NumberOfValues1 - 1
                    ' are filled and read.
                    ReDim ModeValues1(NumberOfValues1)
                    ReDim ModeFrequencies1(NumberOfValues1)
                    ' The second pass records one entry per run: a new distinct value starts a new
                    ' index with frequency 1, and a repeat adds 1 to the current index. For 3, 3,
                    ' 5, 7, 7, 7 this gives values 3, 5, 7 and frequencies 2, 1, 3.
                    Counter3 = 0
                    ModeValues1(Counter3) = SortedAmounts1(0)
                    ModeFrequencies1(Counter3) = 1
                    For Counter2 = 1 To Player1Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then
                            Counter3 += 1
                            ModeValues1(Counter3) = SortedAmounts1(Counter2)
                            ModeFrequencies1(Counter3) = 1
                        Else
                            ModeFrequencies1(Counter3) += 1
                        End If
                    Next Counter2
                    ' The scan keeps the highest frequency and whether it is unique. A strictly
                    ' higher frequency sets StoreMode1 True. Matching the current highest clears
                    ' it, and a later strictly higher frequency sets it again. So frequencies 2,
                    ' 1, 3 give a mode at index 2, while 3, 2, 3 give no mode.
                    StoreMode1 = False
                    HighestFrequency1 = 0
                    Position1 = 0
                    For Counter2 = 0 To NumberOfValues1 - 1
                        If ModeFrequencies1(Counter2) > HighestFrequency1 Then
                            HighestFrequency1 = CInt(ModeFrequencies1(Counter2))
                            StoreMode1 = True
                            Position1 = Counter2
                        ElseIf ModeFrequencies1(Counter2) = HighestFrequency1 Then
                            StoreMode1 = False
                        End If
                    Next Counter2
                    ' A mode is stored only when exactly one value holds the top frequency. Ties,
                    ' including the case where every amount is distinct, store 0 for both Mode and
                    ' Frequency.
                    If StoreMode1 = True Then
                        PlayersDetails(1).Mode = ModeValues1(Position1)
                        PlayersDetails(1).Frequency = CInt(ModeFrequencies1(Position1))
                    Else
                        PlayersDetails(1).Mode = 0
                        PlayersDetails(1).Frequency = 0
                    End If
                End If
            Else
                ' A player with no amounts gets a mode and frequency of 0, so every slot has a
                ' defined mode before the range search.
                PlayersDetails(1).Mode = 0
                PlayersDetails(1).Frequency = 0
            End If

            If Player2Count > 0 Then
                ' Mode for slot 2, using the same single-amount shortcut, distinct-value count,
                ' run grouping and unique-maximum test as slot 1.
                If Player2Count = 1 Then
                    PlayersDetails(2).Mode = PlayersDetails(2).PlayerAmounts(1)
                    PlayersDetails(2).Frequency = 1
                Else
                    ReDim SortedAmounts1(Player2Count - 1)
                    For Counter2 = 0 To Player2Count - 1
                        SortedAmounts1(Counter2) = PlayersDetails(2).PlayerAmounts(Counter2 + 1)
                    Next Counter2
                    Array.Sort(SortedAmounts1)
                    NumberOfValues1 = 1
                    For Counter2 = 1 To Player2Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then NumberOfValues1 += 1
                    Next Counter2
                    ReDim ModeValues1(NumberOfValues1)
                    ReDim ModeFrequencies1(NumberOfValues1)
                    Counter3 = 0
                    ModeValues1(Counter3) = SortedAmounts1(0)
                    ModeFrequencies1(Counter3) = 1
                    For Counter2 = 1 To Player2Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then
                            Counter3 += 1
                            ModeValues1(Counter3) = SortedAmounts1(Counter2)
                            ModeFrequencies1(Counter3) = 1
                        Else
                            ModeFrequencies1(Counter3) += 1
                        End If
                    Next Counter2
                    StoreMode1 = False
                    HighestFrequency1 = 0
                    Position1 = 0
                    For Counter2 = 0 To NumberOfValues1 - 1
                        If ModeFrequencies1(Counter2) > HighestFrequency1 Then
                            HighestFrequency1 = CInt(ModeFrequencies1(Counter2))
                            StoreMode1 = True
                            Position1 = Counter2
                        ElseIf ModeFrequencies1(Counter2) = HighestFrequency1 Then
                            StoreMode1 = False
                        End If
                    Next Counter2
                    If StoreMode1 = True Then
                        PlayersDetails(2).Mode = ModeValues1(Position1)
                        PlayersDetails(2).Frequency = CInt(ModeFrequencies1(Position1))
                    Else
                        PlayersDetails(2).Mode = 0
                        PlayersDetails(2).Frequency = 0
                    End If
                End If
            Else
                PlayersDetails(2).Mode = 0
                PlayersDetails(2).Frequency = 0
            End If

            If Player3Count > 0 Then
                If Player3Count = 1 Then
                    PlayersDetails(3).Mode = PlayersDetails(3).PlayerAmounts(1)
                    PlayersDetails(3).Frequency = 1
                Else
                    ' Mode for slot 3. ModeValues1 and ModeFrequencies1 are reallocated here, so
                    ' earlier players' runs do not carry over.
                    ReDim SortedAmounts1(Player3Count - 1)
                    For Counter2 = 0 To Player3Count - 1
                        SortedAmounts1(Counter2) = PlayersDetails(3).PlayerAmounts(Counter2 + 1)
                    Next Counter2
                    Array.Sort(SortedAmounts1)
                    NumberOfValues1 = 1
                    For Counter2 = 1 To Player3Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then NumberOfValues1 += 1
                    Next Counter2
                    ReDim ModeValues1(NumberOfValues1)
                    ReDim ModeFrequencies1(NumberOfValues1)
                    Counter3 = 0
                    ModeValues1(Counter3) = SortedAmounts1(0)
                    ModeFrequencies1(Counter3) = 1
                    For Counter2 = 1 To Player3Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then
                            Counter3 += 1
                            ModeValues1(Counter3) = SortedAmounts1(Counter2)
                            ModeFrequencies1(Counter3) = 1
                        Else
                            ModeFrequencies1(Counter3) += 1
                        End If
                    Next Counter2
                    StoreMode1 = False
                    HighestFrequency1 = 0
                    Position1 = 0
                    For Counter2 = 0 To NumberOfValues1 - 1
                        If ModeFrequencies1(Counter2) > HighestFrequency1 Then
                            HighestFrequency1 = CInt(ModeFrequencies1(Counter2))
                            StoreMode1 = True
                            Position1 = Counter2
                        ElseIf ModeFrequencies1(Counter2) = HighestFrequency1 Then
                            StoreMode1 = False
                        End If
                    Next Counter2
                    If StoreMode1 = True Then
                        PlayersDetails(3).Mode = ModeValues1(Position1)
                        PlayersDetails(3).Frequency = CInt(ModeFrequencies1(Position1))
                    Else
                        PlayersDetails(3).Mode = 0
                        PlayersDetails(3).Frequency = 0
                    End If
                End If
            Else
                PlayersDetails(3).Mode = 0
                PlayersDetails(3).Frequency = 0
            End If

            If Player4Count > 0 Then
                If Player4Count = 1 Then
                    PlayersDetails(4).Mode = PlayersDetails(4).PlayerAmounts(1)
                    PlayersDetails(4).Frequency = 1
                Else
                    ' Mode for slot 4; for example, 4, 4, 6, 6 ties at frequency 2 and stores 0.
                    ReDim SortedAmounts1(Player4Count - 1)
                    For Counter2 = 0 To Player4Count - 1
                        SortedAmounts1(Counter2) = PlayersDetails(4).PlayerAmounts(Counter2 + 1)
                    Next Counter2
                    Array.Sort(SortedAmounts1)
                    NumberOfValues1 = 1
                    For Counter2 = 1 To Player4Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then NumberOfValues1 += 1
                    Next Counter2
                    ReDim ModeValues1(NumberOfValues1)
                    ReDim ModeFrequencies1(NumberOfValues1)
                    Counter3 = 0
                    ModeValues1(Counter3) = SortedAmounts1(0)
                    ModeFrequencies1(Counter3) = 1
                    For Counter2 = 1 To Player4Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then
                            Counter3 += 1
                            ModeValues1(Counter3) = SortedAmounts1(Counter2)
                            ModeFrequencies1(Counter3) = 1
                        Else
                            ModeFrequencies1(Counter3) += 1
                        End If
                    Next Counter2
                    StoreMode1 = False
                    HighestFrequency1 = 0
                    Position1 = 0
                    For Counter2 = 0 To NumberOfValues1 - 1
                        If ModeFrequencies1(Counter2) > HighestFrequency1 Then
                            HighestFrequency1 = CInt(ModeFrequencies1(Counter2))
                            StoreMode1 = True
                            Position1 = Counter2
                        ElseIf ModeFrequencies1(Counter2) = HighestFrequency1 Then
                            StoreMode1 = False
                        End If
                    Next Counter2
                    If StoreMode1 = True Then
                        PlayersDetails(4).Mode = ModeValues1(Position1)
                        PlayersDetails(4).Frequency = CInt(ModeFrequencies1(Position1))
                    Else
                        PlayersDetails(4).Mode = 0
                        PlayersDetails(4).Frequency = 0
                    End If
                End If
            Else
                PlayersDetails(4).Mode = 0
                PlayersDetails(4).Frequency = 0
            End If

            If Player5Count > 0 Then
                If Player5Count = 1 Then
                    PlayersDetails(5).Mode = PlayersDetails(5).PlayerAmounts(1)
                    PlayersDetails(5).Frequency = 1
                Else
                    ' Mode for slot 5.
                    ReDim SortedAmounts1(Player5Count - 1)
                    For Counter2 = 0 To Player5Count - 1
                        SortedAmounts1(Counter2) = PlayersDetails(5).PlayerAmounts(Counter2 + 1)
                    Next Counter2
                    Array.Sort(SortedAmounts1)
                    NumberOfValues1 = 1
                    For Counter2 = 1 To Player5Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then NumberOfValues1 += 1
                    Next Counter2
                    ReDim ModeValues1(NumberOfValues1)
                    ReDim ModeFrequencies1(NumberOfValues1)
                    Counter3 = 0
                    ModeValues1(Counter3) = SortedAmounts1(0)
                    ModeFrequencies1(Counter3) = 1
                    For Counter2 = 1 To Player5Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then
                            Counter3 += 1
                            ModeValues1(Counter3) = SortedAmounts1(Counter2)
                            ModeFrequencies1(Counter3) = 1
                        Else
                            ModeFrequencies1(Counter3) += 1
                        End If
                    Next Counter2
                    StoreMode1 = False
                    HighestFrequency1 = 0
                    Position1 = 0
                    For Counter2 = 0 To NumberOfValues1 - 1
                        If ModeFrequencies1(Counter2) > HighestFrequency1 Then
                            HighestFrequency1 = CInt(ModeFrequencies1(Counter2))
                            StoreMode1 = True
                            Position1 = Counter2
                        ElseIf ModeFrequencies1(Counter2) = HighestFrequency1 Then
                            StoreMode1 = False
                        End If
                    Next Counter2
                    If StoreMode1 = True Then
                        PlayersDetails(5).Mode = ModeValues1(Position1)
                        PlayersDetails(5).Frequency = CInt(ModeFrequencies1(Position1))
                    Else
                        PlayersDetails(5).Mode = 0
                        PlayersDetails(5).Frequency = 0
                    End If
                End If
            Else
                PlayersDetails(5).Mode = 0
                PlayersDetails(5).Frequency = 0
            End If

            If Player6Count > 0 Then
                If Player6Count = 1 Then
                    PlayersDetails(6).Mode = PlayersDetails(6).PlayerAmounts(1)
                    PlayersDetails(6).Frequency = 1
                Else
                    ' Mode for slot 6.
                    ReDim SortedAmounts1(Player6Count - 1)
                    For Counter2 = 0 To Player6Count - 1
                        SortedAmounts1(Counter2) = PlayersDetails(6).PlayerAmounts(Counter2 + 1)
                    Next Counter2
                    Array.Sort(SortedAmounts1)
                    NumberOfValues1 = 1
                    For Counter2 = 1 To Player6Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then NumberOfValues1 += 1
                    Next Counter2
                    ReDim ModeValues1(NumberOfValues1)
                    ReDim ModeFrequencies1(NumberOfValues1)
                    Counter3 = 0
                    ModeValues1(Counter3) = SortedAmounts1(0)
                    ModeFrequencies1(Counter3) = 1
                    For Counter2 = 1 To Player6Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then
                            Counter3 += 1
                            ModeValues1(Counter3) = SortedAmounts1(Counter2)
                            ModeFrequencies1(Counter3) = 1
                        Else
                            ModeFrequencies1(Counter3) += 1
                        End If
                    Next Counter2
                    StoreMode1 = False
                    HighestFrequency1 = 0
                    Position1 = 0
                    For Counter2 = 0 To NumberOfValues1 - 1
                        If ModeFrequencies1(Counter2) > HighestFrequency1 Then
                            HighestFrequency1 = CInt(ModeFrequencies1(Counter2))
                            StoreMode1 = True
                            Position1 = Counter2
                        ElseIf ModeFrequencies1(Counter2) = HighestFrequency1 Then
                            StoreMode1 = False
                        End If
                    Next Counter2
                    If StoreMode1 = True Then
                        PlayersDetails(6).Mode = ModeValues1(Position1)
                        PlayersDetails(6).Frequency = CInt(ModeFrequencies1(Position1))
                    Else
                        PlayersDetails(6).Mode = 0
                        PlayersDetails(6).Frequency = 0
                    End If
                End If
            Else
                PlayersDetails(6).Mode = 0
                PlayersDetails(6).Frequency = 0
            End If

            If Player7Count > 0 Then
                If Player7Count = 1 Then
                    PlayersDetails(7).Mode = PlayersDetails(7).PlayerAmounts(1)
                    PlayersDetails(7).Frequency = 1
                Else
                    ' Mode for slot 7.
                    ReDim SortedAmounts1(Player7Count - 1)
                    For Counter2 = 0 To Player7Count - 1
                        SortedAmounts1(Counter2) = PlayersDetails(7).PlayerAmounts(Counter2 + 1)
                    Next Counter2
                    Array.Sort(SortedAmounts1)
                    NumberOfValues1 = 1
                    For Counter2 = 1 To Player7Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then NumberOfValues1 += 1
                    Next Counter2
                    ReDim ModeValues1(NumberOfValues1)
                    ReDim ModeFrequencies1(NumberOfValues1)
                    Counter3 = 0
                    ModeValues1(Counter3) = SortedAmounts1(0)
                    ModeFrequencies1(Counter3) = 1
                    For Counter2 = 1 To Player7Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then
                            Counter3 += 1
                            ModeValues1(Counter3) = SortedAmounts1(Counter2)
                            ModeFrequencies1(Counter3) = 1
                        Else
                            ModeFrequencies1(Counter3) += 1
                        End If
                    Next Counter2
                    StoreMode1 = False
                    HighestFrequency1 = 0
                    Position1 = 0
                    For Counter2 = 0 To NumberOfValues1 - 1
                        If ModeFrequencies1(Counter2) > HighestFrequency1 Then
                            HighestFrequency1 = CInt(ModeFrequencies1(Counter2))
                            StoreMode1 = True
                            Position1 = Counter2
                        ElseIf ModeFrequencies1(Counter2) = HighestFrequency1 Then
                            StoreMode1 = False
                        End If
                    Next Counter2
                    If StoreMode1 = True Then
                        PlayersDetails(7).Mode = ModeValues1(Position1)
                        PlayersDetails(7).Frequency = CInt(ModeFrequencies1(Position1))
                    Else
                        PlayersDetails(7).Mode = 0
                        PlayersDetails(7).Frequency = 0
                    End If
                End If
            Else
                PlayersDetails(7).Mode = 0
                PlayersDetails(7).Frequency = 0
            End If

            If Player8Count > 0 Then
                If Player8Count = 1 Then
                    PlayersDetails(8).Mode = PlayersDetails(8).PlayerAmounts(1)
                    PlayersDetails(8).Frequency = 1
                Else
                    ' Mode for slot 8.
                    ReDim SortedAmounts1(Player8Count - 1)
                    For Counter2 = 0 To Player8Count - 1
                        SortedAmounts1(Counter2) = PlayersDetails(8).PlayerAmounts(Counter2 + 1)
                    Next Counter2
                    Array.Sort(SortedAmounts1)
                    NumberOfValues1 = 1
                    For Counter2 = 1 To Player8Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then NumberOfValues1 += 1
                    Next Counter2
                    ReDim ModeValues1(NumberOfValues1)
                    ReDim ModeFrequencies1(NumberOfValues1)
                    Counter3 = 0
                    ModeValues1(Counter3) = SortedAmounts1(0)
                    ModeFrequencies1(Counter3) = 1
                    For Counter2 = 1 To Player8Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then
                            Counter3 += 1
                            ModeValues1(Counter3) = SortedAmounts1(Counter2)
                            ModeFrequencies1(Counter3) = 1
                        Else
                            ModeFrequencies1(Counter3) += 1
                        End If
                    Next Counter2
                    StoreMode1 = False
                    HighestFrequency1 = 0
                    Position1 = 0
                    For Counter2 = 0 To NumberOfValues1 - 1
                        If ModeFrequencies1(Counter2) > HighestFrequency1 Then
                            HighestFrequency1 = CInt(ModeFrequencies1(Counter2))
                            StoreMode1 = True
                            Position1 = Counter2
                        ElseIf ModeFrequencies1(Counter2) = HighestFrequency1 Then
                            StoreMode1 = False
                        End If
                    Next Counter2
                    If StoreMode1 = True Then
                        PlayersDetails(8).Mode = ModeValues1(Position1)
                        PlayersDetails(8).Frequency = CInt(ModeFrequencies1(Position1))
                    Else
                        PlayersDetails(8).Mode = 0
                        PlayersDetails(8).Frequency = 0
                    End If
                End If
            Else
                PlayersDetails(8).Mode = 0
                PlayersDetails(8).Frequency = 0
            End If

            If Player9Count > 0 Then
                If Player9Count = 1 Then
                    PlayersDetails(9).Mode = PlayersDetails(9).PlayerAmounts(1)
                    PlayersDetails(9).Frequency = 1
                Else
                    ' Mode for slot 9.
                    ReDim SortedAmounts1(Player9Count - 1)
                    For Counter2 = 0 To Player9Count - 1
                        SortedAmounts1(Counter2) = PlayersDetails(9).PlayerAmounts(Counter2 + 1)
                    Next Counter2
                    Array.Sort(SortedAmounts1)
                    NumberOfValues1 = 1
                    For Counter2 = 1 To Player9Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then NumberOfValues1 += 1
                    Next Counter2
                    ReDim ModeValues1(NumberOfValues1)
                    ReDim ModeFrequencies1(NumberOfValues1)
                    Counter3 = 0
                    ModeValues1(Counter3) = SortedAmounts1(0)
                    ModeFrequencies1(Counter3) = 1
                    For Counter2 = 1 To Player9Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then
                            Counter3 += 1
                            ModeValues1(Counter3) = SortedAmounts1(Counter2)
                            ModeFrequencies1(Counter3) = 1
                        Else
                            ModeFrequencies1(Counter3) += 1
                        End If
                    Next Counter2
                    StoreMode1 = False
                    HighestFrequency1 = 0
                    Position1 = 0
                    For Counter2 = 0 To NumberOfValues1 - 1
                        If ModeFrequencies1(Counter2) > HighestFrequency1 Then
                            HighestFrequency1 = CInt(ModeFrequencies1(Counter2))
                            StoreMode1 = True
                            Position1 = Counter2
                        ElseIf ModeFrequencies1(Counter2) = HighestFrequency1 Then
                            StoreMode1 = False
                        End If
                    Next Counter2
                    If StoreMode1 = True Then
                        PlayersDetails(9).Mode = ModeValues1(Position1)
                        PlayersDetails(9).Frequency = CInt(ModeFrequencies1(Position1))
                    Else
                        PlayersDetails(9).Mode = 0
                        PlayersDetails(9).Frequency = 0
                    End If
                End If
            Else
                PlayersDetails(9).Mode = 0
                PlayersDetails(9).Frequency = 0
            End If

            If Player10Count > 0 Then
                If Player10Count = 1 Then
                    PlayersDetails(10).Mode = PlayersDetails(10).PlayerAmounts(1)
                    PlayersDetails(10).Frequency = 1
                Else
                    ' Mode for slot 10.
                    ReDim SortedAmounts1(Player10Count - 1)
                    For Counter2 = 0 To Player10Count - 1
                        SortedAmounts1(Counter2) = PlayersDetails(10).PlayerAmounts(Counter2 + 1)
                    Next Counter2
                    Array.Sort(SortedAmounts1)
                    NumberOfValues1 = 1
                    For Counter2 = 1 To Player10Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then NumberOfValues1 += 1
                    Next Counter2
                    ReDim ModeValues1(NumberOfValues1)
                    ReDim ModeFrequencies1(NumberOfValues1)
                    Counter3 = 0
                    ModeValues1(Counter3) = SortedAmounts1(0)
                    ModeFrequencies1(Counter3) = 1
                    For Counter2 = 1 To Player10Count - 1
                        If SortedAmounts1(Counter2) <> SortedAmounts1(Counter2 - 1) Then
                            Counter3 += 1
                            ModeValues1(Counter3) = SortedAmounts1(Counter2)
                            ModeFrequencies1(Counter3) = 1
                        Else
                            ModeFrequencies1(Counter3) += 1
                        End If
                    Next Counter2
                    StoreMode1 = False
                    HighestFrequency1 = 0
                    Position1 = 0
                    For Counter2 = 0 To NumberOfValues1 - 1
                        If ModeFrequencies1(Counter2) > HighestFrequency1 Then
                            HighestFrequency1 = CInt(ModeFrequencies1(Counter2))
                            StoreMode1 = True
                            Position1 = Counter2
                        ElseIf ModeFrequencies1(Counter2) = HighestFrequency1 Then
                            StoreMode1 = False
                        End If
                    Next Counter2
                    If StoreMode1 = True Then
                        PlayersDetails(10).Mode = ModeValues1(Position1)
                        PlayersDetails(10).Frequency = CInt(ModeFrequencies1(Position1))
                    Else
                        PlayersDetails(10).Mode = 0
                        PlayersDetails(10).Frequency = 0
                    End If
                End If
            Else
                PlayersDetails(10).Mode = 0
                PlayersDetails(10).Frequency = 0
            End If

            '-----------------------------------------------------------------------------------------------

            'calculate the standard deviations

            SumOfAmounts1 = 0
            SumOfSquares1 = 0
            ' The sample standard deviation uses sqrt((sum of squares - (sum)² / n) / (n - 1)).
            ' For example, amounts 2, 4 and 6 give sum 12 and squares 56; then 56 - 144/3 = 8, 8/2
            ' = 4, and the square root is 2.
            If Player1Count > 0 Then
                For Counter2 = 1 To Player1Count
                    SumOfAmounts1 = SumOfAmounts1 + PlayersDetails(1).PlayerAmounts(Counter2)
                    SumOfSquares1 = SumOfSquares1 + PlayersDetails(1).PlayerAmounts(Counter2) * PlayersDetails(1).PlayerAmounts(Counter2)
                Next Counter2
                ' SumOfAmounts1 is reused to hold the square of the sum, so after this line it no
                ' longer holds the plain sum.
                SumOfAmounts1 = SumOfAmounts1 * SumOfAmounts1
                ' The numerator must be positive. With one amount it is exactly zero, so the n - 1
                ' divisor of zero is never reached. Identical amounts also give zero and leave
                ' StandardDeviation unassigned.
                If (SumOfSquares1 - (SumOfAmounts1 / Player1Count)) > 0 Then
                    ' Math.Sqrt works on Double, so the Decimal result is converted to Double and
                    ' the root converted back with CDec.
                    PlayersDetails(1).StandardDeviation = CDec(Math.Sqrt(CDbl((SumOfSquares1 - (SumOfAmounts1 / Player1Count)) / (Player1Count - 1))))
                End If
            End If

            ' Both sums are zeroed before each player; without this, the next player's figures
            ' would include the previous player's amounts.
            SumOfAmounts1 = 0
            SumOfSquares1 = 0
            If Player2Count > 0 Then
                For Counter2 = 1 To Player2Count
                    SumOfAmounts1 = SumOfAmounts1 + PlayersDetails(2).PlayerAmounts(Counter2)
                    SumOfSquares1 = SumOfSquares1 + PlayersDetails(2).PlayerAmounts(Counter2) * PlayersDetails(2).PlayerAmounts(Counter2)
                Next Counter2
                SumOfAmounts1 = SumOfAmounts1 * SumOfAmounts1
                If (SumOfSquares1 - (SumOfAmounts1 / Player2Count)) > 0 Then
                    PlayersDetails(2).StandardDeviation = CDec(Math.Sqrt(CDbl((SumOfSquares1 - (SumOfAmounts1 / Player2Count)) / (Player2Count - 1))))
                End If
            End If

            SumOfAmounts1 = 0
            SumOfSquares1 = 0
            ' Standard deviation for slot 3, by the same formula.
            If Player3Count > 0 Then
                For Counter2 = 1 To Player3Count
                    SumOfAmounts1 = SumOfAmounts1 + PlayersDetails(3).PlayerAmounts(Counter2)
                    SumOfSquares1 = SumOfSquares1 + PlayersDetails(3).PlayerAmounts(Counter2) * PlayersDetails(3).PlayerAmounts(Counter2)
                Next Counter2
                SumOfAmounts1 = SumOfAmounts1 * SumOfAmounts1
                If (SumOfSquares1 - (SumOfAmounts1 / Player3Count)) > 0 Then
                    PlayersDetails(3).StandardDeviation = CDec(Math.Sqrt(CDbl((SumOfSquares1 - (SumOfAmounts1 / Player3Count)) / (Player3Count - 1))))
                End If
            End If

            SumOfAmounts1 = 0
            SumOfSquares1 = 0
            ' Standard deviation for slot 4.
            If Player4Count > 0 Then
                For Counter2 = 1 To Player4Count
                    SumOfAmounts1 = SumOfAmounts1 + PlayersDetails(4).PlayerAmounts(Counter2)
                    SumOfSquares1 = SumOfSquares1 + PlayersDetails(4).PlayerAmounts(Counter2) * PlayersDetails(4).PlayerAmounts(Counter2)
                Next Counter2
                SumOfAmounts1 = SumOfAmounts1 * SumOfAmounts1
                If (SumOfSquares1 - (SumOfAmounts1 / Player4Count)) > 0 Then
                    PlayersDetails(4).StandardDeviation = CDec(Math.Sqrt(CDbl((SumOfSquares1 - (SumOfAmounts1 / Player4Count)) / (Player4Count - 1))))
                End If
            End If

            SumOfAmounts1 = 0
            SumOfSquares1 = 0
            ' Standard deviation for slot 5.
            If Player5Count > 0 Then
                For Counter2 = 1 To Player5Count
                    SumOfAmounts1 = SumOfAmounts1 + PlayersDetails(5).PlayerAmounts(Counter2)
                    SumOfSquares1 = SumOfSquares1 + PlayersDetails(5).PlayerAmounts(Counter2) * PlayersDetails(5).PlayerAmounts(Counter2)
                Next Counter2
                SumOfAmounts1 = SumOfAmounts1 * SumOfAmounts1
                If (SumOfSquares1 - (SumOfAmounts1 / Player5Count)) > 0 Then
                    PlayersDetails(5).StandardDeviation = CDec(Math.Sqrt(CDbl((SumOfSquares1 - (SumOfAmounts1 / Player5Count)) / (Player5Count - 1))))
                End If
            End If

            SumOfAmounts1 = 0
            SumOfSquares1 = 0
            ' Standard deviation for slot 6.
            If Player6Count > 0 Then
                For Counter2 = 1 To Player6Count
                    SumOfAmounts1 = SumOfAmounts1 + PlayersDetails(6).PlayerAmounts(Counter2)
                    SumOfSquares1 = SumOfSquares1 + PlayersDetails(6).PlayerAmounts(Counter2) * PlayersDetails(6).PlayerAmounts(Counter2)
                Next Counter2
                SumOfAmounts1 = SumOfAmounts1 * SumOfAmounts1
                If (SumOfSquares1 - (SumOfAmounts1 / Player6Count)) > 0 Then
                    PlayersDetails(6).StandardDeviation = CDec(Math.Sqrt(CDbl((SumOfSquares1 - (SumOfAmounts1 / Player6Count)) / (Player6Count - 1))))
                End If
            End If

            SumOfAmounts1 = 0
            SumOfSquares1 = 0
            ' Standard deviation for slot 7.
            If Player7Count > 0 Then
                For Counter2 = 1 To Player7Count
                    SumOfAmounts1 = SumOfAmounts1 + PlayersDetails(7).PlayerAmounts(Counter2)
                    SumOfSquares1 = SumOfSquares1 + PlayersDetails(7).PlayerAmounts(Counter2) * PlayersDetails(7).PlayerAmounts(Counter2)
                Next Counter2
                SumOfAmounts1 = SumOfAmounts1 * SumOfAmounts1
                If (SumOfSquares1 - (SumOfAmounts1 / Player7Count)) > 0 Then
                    PlayersDetails(7).StandardDeviation = CDec(Math.Sqrt(CDbl((SumOfSquares1 - (SumOfAmounts1 / Player7Count)) / (Player7Count - 1))))
                End If
            End If

            SumOfAmounts1 = 0
            SumOfSquares1 = 0
            ' Standard deviation for slot 8.
            If Player8Count > 0 Then
                For Counter2 = 1 To Player8Count
                    SumOfAmounts1 = SumOfAmounts1 + PlayersDetails(8).PlayerAmounts(Counter2)
                    SumOfSquares1 = SumOfSquares1 + PlayersDetails(8).PlayerAmounts(Counter2) * PlayersDetails(8).PlayerAmounts(Counter2)
                Next Counter2
                SumOfAmounts1 = SumOfAmounts1 * SumOfAmounts1
                If (SumOfSquares1 - (SumOfAmounts1 / Player8Count)) > 0 Then
                    PlayersDetails(8).StandardDeviation = CDec(Math.Sqrt(CDbl((SumOfSquares1 - (SumOfAmounts1 / Player8Count)) / (Player8Count - 1))))
                End If
            End If

            SumOfAmounts1 = 0
            SumOfSquares1 = 0
            ' Standard deviation for slot 9.
            If Player9Count > 0 Then
                For Counter2 = 1 To Player9Count
                    SumOfAmounts1 = SumOfAmounts1 + PlayersDetails(9).PlayerAmounts(Counter2)
                    SumOfSquares1 = SumOfSquares1 + PlayersDetails(9).PlayerAmounts(Counter2) * PlayersDetails(9).PlayerAmounts(Counter2)
                Next Counter2
                SumOfAmounts1 = SumOfAmounts1 * SumOfAmounts1
                If (SumOfSquares1 - (SumOfAmounts1 / Player9Count)) > 0 Then
                    PlayersDetails(9).StandardDeviation = CDec(Math.Sqrt(CDbl((SumOfSquares1 - (SumOfAmounts1 / Player9Count)) / (Player9Count - 1))))
                End If
            End If

            SumOfAmounts1 = 0
            SumOfSquares1 = 0
            ' Standard deviation for slot 10.
            If Player10Count > 0 Then
                For Counter2 = 1 To Player10Count
                    SumOfAmounts1 = SumOfAmounts1 + PlayersDetails(10).PlayerAmounts(Counter2)
                    SumOfSquares1 = SumOfSquares1 + PlayersDetails(10).PlayerAmounts(Counter2) * PlayersDetails(10).PlayerAmounts(Counter2)
                Next Counter2
                SumOfAmounts1 = SumOfAmounts1 * SumOfAmounts1
                If (SumOfSquares1 - (SumOfAmounts1 / Player10Count)) > 0 Then
                    PlayersDetails(10).StandardDeviation = CDec(Math.Sqrt(CDbl((SumOfSquares1 - (SumOfAmounts1 / Player10Count)) / (Player10Count - 1))))
                End If
            End If

            '-----------------------------------------------------------------------------------------------------------------

            LowestAmount = 0
            ' Starting both extremes at zero forces zero into the plotted range. HighestAmount is
            ' never below 0 and LowestAmount never above 0, which lets the zero line always fall
            ' inside the axis.
            HighestAmount = 0

            'find the minimum and maximum values of the mean, median, mode and standard deviation

            For Counter = 1 To MaxPlayers

                ' All four statistics of every slot up to MaxPlayers are scanned, including slots
                ' without amounts, whose zeros do not move the range. A value above HighestAmount
                ' is at least zero and so cannot also be below LowestAmount, which is why one
                ' ElseIf per statistic is enough.
                If PlayersDetails(Counter).Mean > HighestAmount Then
                    HighestAmount = PlayersDetails(Counter).Mean
                ElseIf PlayersDetails(Counter).Mean < LowestAmount Then
                    LowestAmount = PlayersDetails(Counter).Mean
                End If

                If PlayersDetails(Counter).Mode > HighestAmount Then
                    HighestAmount = PlayersDetails(Counter).Mode
                ElseIf PlayersDetails(Counter).Mode < LowestAmount Then
                    LowestAmount = PlayersDetails(Counter).Mode
                End If

                If PlayersDetails(Counter).Median > HighestAmount Then
                    HighestAmount = PlayersDetails(Counter).Median
                ElseIf PlayersDetails(Counter).Median < LowestAmount Then
                    LowestAmount = PlayersDetails(Counter).Median
                End If

                If PlayersDetails(Counter).StandardDeviation > HighestAmount Then
                    HighestAmount = PlayersDetails(Counter).StandardDeviation
                ElseIf PlayersDetails(Counter).StandardDeviation < LowestAmount Then
                    LowestAmount = PlayersDetails(Counter).StandardDeviation
                End If

            Next Counter

            '-------------------------------------------------------------------------------------------------------


            'logic to determine what value to subtract from the maximum and minimum placing values so that
            'a better 'spaced' rectangular chart is displayed

            HighestScale = CInt(Int(HighestAmount) + 1)
            ' Int rounds toward negative infinity, so LowestScale is at least one whole unit below
            ' the lowest value and never above -1. HighestScale is one unit above the integer part
            ' of the highest value.
            LowestScale = CInt(Int(LowestAmount) - 1)
            TempDecimal1 = HighestScale + (LowestScale * -1)
            ' The range is split into 14 steps, rounded up to a whole number per step. For
            ' example, a highest of 25.5 and lowest of 0 give scales 26 and -1, a range of 27,
            ' 27/14 = 1.93, and ScaleSpacing = 2.
            ScaleSpacing = CInt(Int(TempDecimal1 / 14) + 1)
            ' The top is recomputed as exactly 14 steps above the bottom, so the axis labels line
            ' up with the ticks. In the example this gives -1 + 28 = 27, and it always lands above
            ' the original highest value.
            HighestScale = LowestScale + (ScaleSpacing * 14)

            'display the bar chart object

            ZeroSpacing1 = 531
            ' Player positions along X are measured from 100. The X axis sits at Y 531, which is
            ' also the pixel Y of LowestScale.
            YScale1 = 100
            ' A white panel is painted first to clear earlier drawing, and the four 2-pixel black
            ' strips form its border.
            GraphicsChart.FillRectangle(WhiteBrush, 80, 200, 752, 392)
            GraphicsChart.FillRectangle(BlackBrush, 80, 200, 2, 390)
            GraphicsChart.FillRectangle(BlackBrush, 80, 200, 750, 2)
            GraphicsChart.FillRectangle(BlackBrush, 830, 200, 2, 390)
            GraphicsChart.FillRectangle(BlackBrush, 80, 590, 752, 2)

            'display the charting information

            GraphicsChart.DrawString("Bar Chart Showing The Descriptive Statistics", Arial12BoldFont, BlackBrush, 295, 205)
            ' The legend lists the statistics top to bottom, each with a 35-pixel colour swatch,
            ' inside a small boxed area at the top right.
            GraphicsChart.DrawString("Mean", Arial8Font, BlackBrush, 775, 210)
            GraphicsChart.DrawString("Median", Arial8Font, BlackBrush, 775, 220)
            GraphicsChart.DrawString("Mode", Arial8Font, BlackBrush, 775, 230)
            GraphicsChart.DrawString("Std. Dev.", Arial8Font, BlackBrush, 775, 240)
            GraphicsChart.FillRectangle(RedBrush, 740, 217, 35, 2)
            GraphicsChart.FillRectangle(BlueBrush, 740, 225, 35, 2)
            GraphicsChart.FillRectangle(GreenBrush, 740, 235, 35, 2)
            GraphicsChart.FillRectangle(OrangeBrush, 740, 245, 35, 2)
            GraphicsChart.FillRectangle(BlackBrush, 735, 209, 2, 47)
            GraphicsChart.FillRectangle(BlackBrush, 735, 209, 90, 2)
            GraphicsChart.FillRectangle(BlackBrush, 735, 255, 90, 2)
            GraphicsChart.FillRectangle(BlackBrush, 823, 209, 2, 48)
            ' The Y caption is written one letter per line, 10 pixels apart, to read vertically
            ' beside the axis.
            GraphicsChart.DrawString("A", Arial10BoldFont, BlackBrush, 95, 351)
            GraphicsChart.DrawString("m", Arial10BoldFont, BlackBrush, 95, 361)
            GraphicsChart.DrawString("o", Arial10BoldFont, BlackBrush, 95, 371)
            GraphicsChart.DrawString("u", Arial10BoldFont, BlackBrush, 95, 381)
            GraphicsChart.DrawString("n", Arial10BoldFont, BlackBrush, 95, 391)
            GraphicsChart.DrawString("t", Arial10BoldFont, BlackBrush, 95, 401)
            GraphicsChart.DrawString("s", Arial10BoldFont, BlackBrush, 95, 411)

            GraphicsChart.DrawString("Players", Arial10BoldFont, BlackBrush, 445, 560)
            ' The Y axis runs from Y 251 to 533 at X 130. The ticks every 20 pixels from 251 to
            ' 531 give 15 marks and 14 steps, matching the 14 ScaleSpacing steps. The top tick is
            ' drawn wider.
            GraphicsChart.FillRectangle(BlackBrush, 130, 251, 2, 282)
            GraphicsChart.FillRectangle(BlackBrush, 127, 251, 9, 2)
            GraphicsChart.FillRectangle(BlackBrush, 127, 271, 3, 2)
            GraphicsChart.FillRectangle(BlackBrush, 127, 291, 3, 2)
            GraphicsChart.FillRectangle(BlackBrush, 127, 311, 3, 2)
            GraphicsChart.FillRectangle(BlackBrush, 127, 331, 3, 2)
            GraphicsChart.FillRectangle(BlackBrush, 127, 351, 3, 2)
            GraphicsChart.FillRectangle(BlackBrush, 127, 371, 3, 2)
            GraphicsChart.FillRectangle(BlackBrush, 127, 391, 3, 2)
            GraphicsChart.FillRectangle(BlackBrush, 127, 411, 3, 2)
            GraphicsChart.FillRectangle(BlackBrush, 127, 431, 3, 2)
            GraphicsChart.FillRectangle(BlackBrush, 127, 451, 3, 2)
            GraphicsChart.FillRectangle(BlackBrush, 127, 471, 3, 2)
            GraphicsChart.FillRectangle(BlackBrush, 127, 491, 3, 2)
            GraphicsChart.FillRectangle(BlackBrush, 127, 511, 3, 2)
            GraphicsChart.FillRectangle(BlackBrush, 127, 531, 3, 2)
            ' The X axis runs along ZeroSpacing1 from X 127 to 797. It marks LowestScale, not
            ' zero; zero gets its own dotted line later.
            GraphicsChart.FillRectangle(BlackBrush, 127, ZeroSpacing1, 670, 2)

            '----------------------------------------------------------------------------------

            'move the players that have a name to the start of the array

            NumberOfPlayers = 0

            ' Named players are packed into slots 1 to NumberOfPlayers in their original order.
            ' Each target slot is never beyond the source, so a source slot is read before
            ' anything can overwrite it.
            For Counter = 1 To MaxPlayers
                If PlayersDetails(Counter).PlayerName <> "" Then
                    NumberOfPlayers = NumberOfPlayers + 1
                    ' Only the name and the four plotted statistics are copied. Frequency and the
                    ' amounts stay in their old slots, and slots past NumberOfPlayers keep stale
                    ' values, but later loops stop at NumberOfPlayers.
                    PlayersDetails(NumberOfPlayers).PlayerName = PlayersDetails(Counter).PlayerName
                    PlayersDetails(NumberOfPlayers).Mean = PlayersDetails(Counter).Mean
                    PlayersDetails(NumberOfPlayers).Median = PlayersDetails(Counter).Median
                    PlayersDetails(NumberOfPlayers).Mode = PlayersDetails(Counter).Mode
                    PlayersDetails(NumberOfPlayers).StandardDeviation = PlayersDetails(Counter).StandardDeviation
                End If
            Next Counter

            '----------------------------------------------------------------------------------------------------------------------------

            'display the players names along the bottom

            ObjectWidth1 = CInt(Int(740 / (NumberOfPlayers + 1)))
            ' The 740-pixel width is divided into NumberOfPlayers + 1 equal gaps, so the players
            ' sit evenly with a gap at each end. For example, 4 players give 148 pixels and ticks
            ' at X 248, 396, 544 and 692. With no players nothing is drawn.
            For Counter = 1 To NumberOfPlayers
                GraphicsChart.FillRectangle(BlackBrush, YScale1 + ObjectWidth1 * Counter, ZeroSpacing1, 2, 5)
                ' Each name is shifted left by about two pixels per character plus five, to
                ' roughly centre it under its tick.
                GraphicsChart.DrawString(PlayersDetails(Counter).PlayerName, _
                New Font("Arial", 7, FontStyle.Bold), BlackBrush, YScale1 + ObjectWidth1 * Counter - PlayersDetails(Counter).PlayerName.Length * 2 - 5, ZeroSpacing1 + 10)
            Next Counter
            ' A taller tick closes the X axis at its right end, X 797.
            GraphicsChart.FillRectangle(BlackBrush, 797, ZeroSpacing1 - 4, 2, 9)

            'display the Y Scale on the left hand side

            ScaleValue1 = LowestScale
            ' Negative labels drop their leading minus sign and are wrapped in parentheses, so -1
            ' is shown as (1).
            StringYScale = Convert.ToString(ScaleValue1)
            If ScaleValue1 < 0 Then
                StringYScale = StringYScale.Remove(0, 1)
                TempString1 = StringYScale
                StringYScale = "(" & TempString1 & ")"
            End If
            YScaleCount1 = StringYScale.Length
            ' The label's X is pulled left by 4 pixels per character to right-align it against the
            ' axis at X 130. Its Y sits 4 pixels above the tick so the text is centred on it.
            GraphicsChart.DrawString(StringYScale, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (YScaleCount1 * 4), 527)

            ' Labels go on every other tick, two ScaleSpacing steps apart, 40 pixels higher each
            ' time. With LowestScale -1 and spacing 2 they read (1), 3, 7, 11, 15, 19, 23 and 27.
            ScaleValue1 = LowestScale + (ScaleSpacing * 2)
            StringYScale = Convert.ToString(ScaleValue1)
            If ScaleValue1 < 0 Then
                StringYScale = StringYScale.Remove(0, 1)
                TempString1 = StringYScale
                StringYScale = "(" & TempString1 & ")"
            End If
            YScaleCount1 = StringYScale.Length
            ' The third label is four steps above the bottom, at the tick at Y 491.
            GraphicsChart.DrawString(StringYScale, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (YScaleCount1 * 4), 487)

            ScaleValue1 = LowestScale + (ScaleSpacing * 4)
            StringYScale = Convert.ToString(ScaleValue1)
            If ScaleValue1 < 0 Then
                StringYScale = StringYScale.Remove(0, 1)
                TempString1 = StringYScale
                StringYScale = "(" & TempString1 & ")"
            End If
            YScaleCount1 = StringYScale.Length
            GraphicsChart.DrawString(StringYScale, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (YScaleCount1 * 4), 447)

            ScaleValue1 = LowestScale + (ScaleSpacing * 6)
            StringYScale = Convert.ToString(ScaleValue1)
            If ScaleValue1 < 0 Then
                StringYScale = StringYScale.Remove(0, 1)
                TempString1 = StringYScale
                StringYScale = "(" & TempString1 & ")"
            End If
            YScaleCount1 = StringYScale.Length
            GraphicsChart.DrawString(StringYScale, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (YScaleCount1 * 4), 407)

            ScaleValue1 = LowestScale + (ScaleSpacing * 8)
            StringYScale = Convert.ToString(ScaleValue1)
            If ScaleValue1 < 0 Then
                StringYScale = StringYScale.Remove(0, 1)
                TempString1 = StringYScale
                StringYScale = "(" & TempString1 & ")"
            End If
            YScaleCount1 = StringYScale.Length
            GraphicsChart.DrawString(StringYScale, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (YScaleCount1 * 4), 367)

            ScaleValue1 = LowestScale + (ScaleSpacing * 10)
            StringYScale = Convert.ToString(ScaleValue1)
            If ScaleValue1 < 0 Then
                StringYScale = StringYScale.Remove(0, 1)
                TempString1 = StringYScale
                StringYScale = "(" & TempString1 & ")"
            End If
            YScaleCount1 = StringYScale.Length
            GraphicsChart.DrawString(StringYScale, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (YScaleCount1 * 4), 327)

            ScaleValue1 = LowestScale + (ScaleSpacing * 12)
            StringYScale = Convert.ToString(ScaleValue1)
            If ScaleValue1 < 0 Then
                StringYScale = StringYScale.Remove(0, 1)
                TempString1 = StringYScale
                StringYScale = "(" & TempString1 & ")"
            End If
            YScaleCount1 = StringYScale.Length
            GraphicsChart.DrawString(StringYScale, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (YScaleCount1 * 4), 287)

            ' The top label uses HighestScale, which equals LowestScale plus 14 steps, so it
            ' matches the top tick at Y 251.
            ScaleValue1 = HighestScale
            StringYScale = Convert.ToString(ScaleValue1)
            If ScaleValue1 < 0 Then
                StringYScale = StringYScale.Remove(0, 1)
                TempString1 = StringYScale
                StringYScale = "(" & TempString1 & ")"
            End If
            YScaleCount1 = StringYScale.Length
            GraphicsChart.DrawString(StringYScale, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (YScaleCount1 * 4), 247)

            'displaying the zero position on the chart if necessary. the code below allows the chart to
            'still show the 'x' axis at the bottom of the y axis

            Counter3 = 0
            ' This finds the first tick index whose value is above zero, capped at the top tick,
            ' 14. Because LowestScale is at most -1, the index is at least 1.
            Do Until (LowestScale + (Counter3 * ScaleSpacing)) > 0 Or Counter3 = 14
                Counter3 = Counter3 + 1
            Loop

            CurrentYScale1 = Counter3
            FontSize1 = 20

            ' TempDecimal1 is how far that tick's value lies above zero, measured in steps; it can
            ' be fractional. Integer division with / gives a floating result here.
            TempDecimal1 = CDec((LowestScale + (CurrentYScale1 * ScaleSpacing)) / ScaleSpacing)
            ' Zero is placed that many steps back down from the tick, at 20 pixels per step, which
            ' works out to 531 + LowestScale × 20 / ScaleSpacing. For example, LowestScale -1 and
            ' spacing 2 give tick 1, an offset of 0.5 step, and ZeroLine1 = 531 - 20 + 10 = 521.
            ZeroLine1 = (ZeroSpacing1 - (CurrentYScale1 * FontSize1)) + (TempDecimal1 * FontSize1)

            ' The "zero" caption sits at the right end of the line, raised 6 pixels to centre on
            ' it.
            GraphicsChart.DrawString("zero", New Font("Arial", 7, FontStyle.Regular), BlackBrush, 796, CSng(ZeroLine1 - 6))
            ' The dotted zero line is made of 2-pixel dashes every 3 pixels across the plotting
            ' width.
            For Counter = 130 To 796 Step 3
                GraphicsChart.FillRectangle(BlackBrush, Counter, CSng(ZeroLine1), 2, 1)
            Next Counter

            '----------------------------------------------------------------------------------

            'display the bar chart for each of the data sets and players

            FontSize1 = 20
            ' Each bar loop restarts at the first player's tick and steps by ObjectWidth1, so the
            ' four loops stay aligned player by player.
            CurrentXPosition1 = YScale1 + ObjectWidth1

            'display the mean for each player

            For Counter = 1 To NumberOfPlayers
                ' The bar scale is 20 / ScaleSpacing pixels per unit. A positive value draws
                ' upward from the zero line, with its top at ZeroLine1 minus the height. For
                ' example, spacing 2 and a mean of 12.5 give a 125-pixel bar whose top is at 521 -
                ' 125 = 396.
                If PlayersDetails(Counter).Mean < 0 Then
                    TempDecimal1 = ZeroLine1
                    ' A negative value draws downward: the rectangle starts at the zero line and
                    ' its height is the magnitude. CInt rounds the height to a whole pixel.
                    Counter3 = CInt((FontSize1 / ScaleSpacing) * PlayersDetails(Counter).Mean * -1)
                ElseIf PlayersDetails(Counter).Mean > 0 Then
                    TempDecimal1 = CDec(ZeroLine1 - ((FontSize1 / ScaleSpacing) * PlayersDetails(Counter).Mean))
                    Counter3 = CInt((FontSize1 / ScaleSpacing) * PlayersDetails(Counter).Mean)
                Else
                    ' A zero value still shows a 1-pixel sliver on the zero line, so each player
                    ' keeps a visible mark for every statistic.
                    TempDecimal1 = ZeroLine1
                    Counter3 = 1
                End If
                ' The mean bar sits 20 pixels left of the player's tick, 10 pixels wide.
                GraphicsChart.FillRectangle(RedBrush, CSng(CurrentXPosition1 - 20), CSng(TempDecimal1), 10, Counter3)
                CurrentXPosition1 = CurrentXPosition1 + ObjectWidth1
            Next Counter

            'display the median for each player

            FontSize1 = 20
            ' The position is reset so the median bars start again at the first player.
            CurrentXPosition1 = YScale1 + ObjectWidth1

            For Counter = 1 To NumberOfPlayers
                If PlayersDetails(Counter).Median < 0 Then
                    TempDecimal1 = ZeroLine1
                    Counter3 = CInt((FontSize1 / ScaleSpacing) * PlayersDetails(Counter).Median * -1)
                ElseIf PlayersDetails(Counter).Median > 0 Then
                    TempDecimal1 = CDec(ZeroLine1 - ((FontSize1 / ScaleSpacing) * PlayersDetails(Counter).Median))
                    Counter3 = CInt((FontSize1 / ScaleSpacing) * PlayersDetails(Counter).Median)
                Else
                    TempDecimal1 = ZeroLine1
                    Counter3 = 1
                End If
                ' The median bar occupies the 10 pixels just left of the tick.
                GraphicsChart.FillRectangle(BlueBrush, CSng(CurrentXPosition1 - 10), CSng(TempDecimal1), 10, Counter3)
                CurrentXPosition1 = CurrentXPosition1 + ObjectWidth1
            Next Counter

            'display the mode for each player

            FontSize1 = 20
            ' The position is reset again for the mode bars.
            CurrentXPosition1 = YScale1 + ObjectWidth1

            For Counter = 1 To NumberOfPlayers
                If PlayersDetails(Counter).Mode < 0 Then
                    TempDecimal1 = ZeroLine1
                    Counter3 = CInt((FontSize1 / ScaleSpacing) * PlayersDetails(Counter).Mode * -1)
                ElseIf PlayersDetails(Counter).Mode > 0 Then
                    TempDecimal1 = CDec(ZeroLine1 - ((FontSize1 / ScaleSpacing) * PlayersDetails(Counter).Mode))
                    Counter3 = CInt((FontSize1 / ScaleSpacing) * PlayersDetails(Counter).Mode)
                Else
                    TempDecimal1 = ZeroLine1
                    Counter3 = 1
                End If
                ' The mode bar starts at the tick and extends 10 pixels right. A tied or absent
                ' mode is 0 and shows only the sliver.
                GraphicsChart.FillRectangle(GreenBrush, CSng(CurrentXPosition1), CSng(TempDecimal1), 10, Counter3)
                CurrentXPosition1 = CurrentXPosition1 + ObjectWidth1
            Next Counter

            'display the standard deviation for each player

            FontSize1 = 20
            ' The position is reset once more for the standard deviation bars.
            CurrentXPosition1 = YScale1 + ObjectWidth1

            For Counter = 1 To NumberOfPlayers
                ' The standard deviation comes from a square root, so only the positive or zero
                ' branch is taken for it. A player with one amount or identical amounts shows the
                ' zero sliver.
                If PlayersDetails(Counter).StandardDeviation < 0 Then
                    TempDecimal1 = ZeroLine1
                    Counter3 = CInt((FontSize1 / ScaleSpacing) * PlayersDetails(Counter).StandardDeviation * -1)
                ElseIf PlayersDetails(Counter).StandardDeviation > 0 Then
                    TempDecimal1 = CDec(ZeroLine1 - ((FontSize1 / ScaleSpacing) * PlayersDetails(Counter).StandardDeviation))
                    Counter3 = CInt((FontSize1 / ScaleSpacing) * PlayersDetails(Counter).StandardDeviation)
                Else
                    TempDecimal1 = ZeroLine1
                    Counter3 = 1
                End If
                ' The standard deviation bar fills X +10 to +20 from the tick, completing a
                ' 40-pixel group of four bars centred on each player's tick.
                GraphicsChart.FillRectangle(OrangeBrush, CSng(CurrentXPosition1 + 10), CSng(TempDecimal1), 10, Counter3)
                CurrentXPosition1 = CurrentXPosition1 + ObjectWidth1
            Next Counter


        Catch
            ' Any failure above, such as an unparsable amount or an index past an array bound,
            ' ends here. Whatever was already drawn stays on GraphicsChart. ChangeMade only
            ' selects which message text is shown.
            If ChangeMade = True Then
                MsgBox("This report is not currently available. Try saving the changes made.")
            Else
                MsgBox("This report is not currently available.")
            End If
        End Try

    End Sub

End Module
