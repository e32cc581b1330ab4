' Builds the descriptive statistics report for the active season and draws it as four pie charts
' on GraphicsChart. For each of ten player slots it collects the non-blank event amounts into
' PlayerData, then computes in turn the mean, the median, the mode with its frequency, and the
' sample standard deviation. After that it packs the named players into consecutive slots so that
' legend positions, slice order and PlayerBrushes indexes line up. System.Math is imported for
' Sqrt. All of the work runs inside one Try, so a failed conversion or out-of-range index ends the
' report with a message box.
Imports System.Math
Partial Module ReportProcedures
    'display the Descriptive Statistics Report
    Public Sub DisplayReport5()
        ' The brushes are declared out of order, but each PlayerNColour is the brush for the
        ' player in packed position N. Player9Colour (black) is also used for the frame edges, the
        ' title, the captions and the legend text. Player10Colour (white) also fills the chart
        ' background.
        Dim Player1Colour As New SolidBrush(Color.Red)
        Dim Player7Colour As New SolidBrush(Color.Yellow)
        Dim Player6Colour As New SolidBrush(Color.Purple)
        Dim Player5Colour As New SolidBrush(Color.Brown)
        Dim Player9Colour As New SolidBrush(Color.Black)
        Dim Player10Colour As New SolidBrush(Color.White)
        Dim Player3Colour As New SolidBrush(Color.Green)
        Dim Player2Colour As New SolidBrush(Color.Blue)
        Dim Player4Colour As New SolidBrush(Color.Orange)
        Dim Player8Colour As New SolidBrush(Color.Cyan)
        ' FontA is used for the chart title, FontB for the caption under each pie, and FontC for
        ' the player names in the legend.
        Dim FontA As New Font("Arial", 12, FontStyle.Bold)
        Dim FontB As New Font("Arial", 10, FontStyle.Bold)
        Dim FontC As New Font("Arial", 8)
        ' These scratch variables are reused by several sections and reassigned before each use.
        ' Counter holds the best frequency while a mode is searched for, PositionCounter holds the
        ' legend box height, and Top, Angle and Total hold the slice geometry of the pie being
        ' drawn.
        Dim i, j, Counter, PositionCounter As Integer
        Dim Top, Angle, Total As Decimal
        Dim ModeFound As Boolean
        ' Indexes 1 to 10 line up with the PlayerN fields of the season; slot 0 is never touched
        ' here. Once the statistics are done, the named players are moved down into slots 1 to
        ' TempNoPlayers, and the charts read only those slots.
        Dim PlayerData(10) As DefinitionModule.ReportDetails
        ' sortArray is reallocated for each player in the median and mode steps, so its length
        ' equals that player's count of recorded amounts. ModeArray and FrequencyArray hold one
        ' player's distinct values and how many times each occurred.
        Dim sortArray(), ModeArray(), FrequencyArray() As Decimal
        ' n walks the sorted amounts. n1 is the middle index in the median step and the number of
        ' distinct values in the mode step. n2 is the distinct value currently being counted, and
        ' ModeIndex is the position of the highest frequency.
        Dim n, n1, n2, ModeIndex As Integer
        Dim TempNoPlayers As Integer
        ' Each player has a running Decimal total and an Integer count of the events that had an
        ' amount for that player. Both feed the mean directly, and the count also bounds every
        ' later loop over that player's amounts.
        Dim Player1Total, Player2Total, Player3Total, Player4Total, Player5Total As Decimal
        Dim Player6Total, Player7Total, Player8Total, Player9Total, Player10Total As Decimal
        Dim Player1Counter, Player2Counter, Player3Counter, Player4Counter, Player5Counter As Integer
        Dim Player6Counter, Player7Counter, Player8Counter, Player9Counter, Player10Counter As Integer
        'the lines of code below are used to shade the pie of pie charts
        Dim PlayerBrushes(9) As Object
        ' PlayerPen outlines the four circles and every slice, so each slice gets a black border,
        ' including white slices on the white background.
        Dim PlayerPen As New Pen(Color.Black)
        ' The pie loops index PlayerBrushes with j, which starts at 0 for the first packed player.
        ' Entry k - 1 must therefore be the same brush as legend entry k. If this order changes
        ' without the matching legend change, slice colours no longer match the names.
        PlayerBrushes(0) = Player1Colour
        PlayerBrushes(1) = Player2Colour
        PlayerBrushes(2) = Player3Colour
        PlayerBrushes(3) = Player4Colour
        PlayerBrushes(4) = Player5Colour
        PlayerBrushes(5) = Player6Colour
        PlayerBrushes(6) = Player7Colour
        PlayerBrushes(7) = Player8Colour
        PlayerBrushes(8) = Player9Colour
        PlayerBrushes(9) = Player10Colour
        ' All statistics are computed before anything is drawn. If Convert.ToDecimal rejects an
        ' amount that is not a number, or an index runs past an array, control reaches the Catch
        ' block before the chart is touched.
        Try

            'initialise declared variable details
            For j = 1 To MaxPlayers
                ' ReDim with MaxEvents gives indexes 0 to MaxEvents, and amounts are stored from
                ' index 1. A counter grows by at most one per event, so the array holds every
                ' recorded amount as long as the season has no more than MaxEvents events.
                ReDim PlayerData(j).PlayerAmounts(MaxEvents)
                For i = 1 To MaxEvents
                    ' The zeros are only placeholders. Every later step reads entries 1 to the
                    ' player's counter and nothing beyond.
                    PlayerData(j).PlayerAmounts(i) = 0
                Next
            Next
            ' Totals and counters start at zero so the event loop can accumulate into them. A
            ' player with no recorded amounts keeps a counter of 0, which every later statistics
            ' step tests before touching the arrays.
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
            ' A counter ends up equal to the number of events where both the player name and that
            ' event's amount were non-empty, not the number of events in the season.
            Player1Counter = 0
            Player2Counter = 0
            Player3Counter = 0
            Player4Counter = 0
            Player5Counter = 0
            Player6Counter = 0
            Player7Counter = 0
            Player8Counter = 0
            Player9Counter = 0
            Player10Counter = 0
            'Insert the amounts entered for each of the events into the respective array for each player
            For i = 1 To Seasons(ActiveSeasonNo).NoOfEvents
                ' An amount is recorded only when the player slot has a name and the event's
                ' amount text is not empty; blank amounts are skipped rather than counted as zero.
                ' Recorded amounts are packed from index 1 upward. For example, amounts 5, blank
                ' and 7 over three events leave the counter at 2, PlayerAmounts(1) = 5,
                ' PlayerAmounts(2) = 7 and a total of 12.
                If Seasons(ActiveSeasonNo).PlayersNames.Player1 <> "" And Seasons(ActiveSeasonNo).Events(i).Player1Amount <> "" Then
                    Player1Total = Player1Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player1Amount)
                    Player1Counter = Player1Counter + 1
                    PlayerData(1).PlayerAmounts(Player1Counter) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player1Amount)
                    ' PlayerName is set only inside this branch. A named player who never had an
                    ' amount keeps an empty PlayerName and is dropped when the players are packed
                    ' for the charts.
                    PlayerData(1).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player1
                End If
                ' Players 2 to 10 repeat player 1's rule, each with its own total, counter and
                ' PlayerData slot. And evaluates both operands, so the amount field is read even
                ' when the name is empty.
                If Seasons(ActiveSeasonNo).PlayersNames.Player2 <> "" And Seasons(ActiveSeasonNo).Events(i).Player2Amount <> "" Then
                    Player2Total = Player2Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player2Amount)
                    Player2Counter = Player2Counter + 1
                    PlayerData(2).PlayerAmounts(Player2Counter) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player2Amount)
                    PlayerData(2).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player2
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player3 <> "" And Seasons(ActiveSeasonNo).Events(i).Player3Amount <> "" Then
                    Player3Total = Player3Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player3Amount)
                    Player3Counter = Player3Counter + 1
                    PlayerData(3).PlayerAmounts(Player3Counter) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player3Amount)
                    PlayerData(3).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player3
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player4 <> "" And Seasons(ActiveSeasonNo).Events(i).Player4Amount <> "" Then
                    Player4Total = Player4Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player4Amount)
                    Player4Counter = Player4Counter + 1
                    PlayerData(4).PlayerAmounts(Player4Counter) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player4Amount)
                    PlayerData(4).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player4
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player5 <> "" And Seasons(ActiveSeasonNo).Events(i).Player5Amount <> "" Then
                    Player5Total = Player5Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player5Amount)
                    Player5Counter = Player5Counter + 1
                    PlayerData(5).PlayerAmounts(Player5Counter) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player5Amount)
                    PlayerData(5).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player5
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player6 <> "" And Seasons(ActiveSeasonNo).Events(i).Player6Amount <> "" Then
                    Player6Total = Player6Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player6Amount)
                    Player6Counter = Player6Counter + 1
                    PlayerData(6).PlayerAmounts(Player6Counter) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player6Amount)
                    PlayerData(6).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player6
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player7 <> "" And Seasons(ActiveSeasonNo).Events(i).Player7Amount <> "" Then
                    Player7Total = Player7Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player7Amount)
                    Player7Counter = Player7Counter + 1
                    PlayerData(7).PlayerAmounts(Player7Counter) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player7Amount)
                    PlayerData(7).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player7
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player8 <> "" And Seasons(ActiveSeasonNo).Events(i).Player8Amount <> "" Then
                    Player8Total = Player8Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player8Amount)
                    Player8Counter = Player8Counter + 1
                    PlayerData(8).PlayerAmounts(Player8Counter) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player8Amount)
                    PlayerData(8).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player8
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player9 <> "" And Seasons(ActiveSeasonNo).Events(i).Player9Amount <> "" Then
                    Player9Total = Player9Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player9Amount)
                    Player9Counter = Player9Counter + 1
                    PlayerData(9).PlayerAmounts(Player9Counter) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player9Amount)
                    PlayerData(9).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player9
                End If
                If Seasons(ActiveSeasonNo).PlayersNames.Player10 <> "" And Seasons(ActiveSeasonNo).Events(i).Player10Amount <> "" Then
                    Player10Total = Player10Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player10Amount)
                    Player10Counter = Player10Counter + 1
                    PlayerData(10).PlayerAmounts(Player10Counter) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player10Amount)
                    PlayerData(10).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player10
                End If
            Next
            'Calculate the Mean for each of the players
            If Player1Total <> 0 And Player1Counter > 0 Then
                ' The mean is the Decimal sum of the recorded amounts divided by how many were
                ' recorded; for 5 and 7 it is 12 / 2 = 6. A zero counter skips the division. A
                ' total of exactly 0 also skips the assignment, so Mean keeps the value the slot
                ' started with when PlayerData was created.
                PlayerData(1).Mean = Player1Total / Player1Counter
            End If
            If Player2Total <> 0 And Player2Counter > 0 Then
                ' Each player's mean uses only that player's own total and counter, so players
                ' with different numbers of recorded events are averaged over their own counts.
                ' For example, 30 over 3 events gives 10, and 30 over 2 gives 15.
                PlayerData(2).Mean = Player2Total / Player2Counter
            End If
            If Player3Total <> 0 And Player3Counter > 0 Then
                PlayerData(3).Mean = Player3Total / Player3Counter
            End If
            If Player4Total <> 0 And Player4Counter > 0 Then
                PlayerData(4).Mean = Player4Total / Player4Counter
            End If
            If Player5Total <> 0 And Player5Counter > 0 Then
                PlayerData(5).Mean = Player5Total / Player5Counter
            End If
            If Player6Total <> 0 And Player6Counter > 0 Then
                PlayerData(6).Mean = Player6Total / Player6Counter
            End If
            If Player7Total <> 0 And Player7Counter > 0 Then
                PlayerData(7).Mean = Player7Total / Player7Counter
            End If
            If Player8Total <> 0 And Player8Counter > 0 Then
                PlayerData(8).Mean = Player8Total / Player8Counter
            End If
            If Player9Total <> 0 And Player9Counter > 0 Then
                PlayerData(9).Mean = Player9Total / Player9Counter
            End If
            If Player10Total <> 0 And Player10Counter > 0 Then
                PlayerData(10).Mean = Player10Total / Player10Counter
            End If
            'find the median
            If Player1Counter > 0 Then
                ' The recorded amounts are copied into a zero-based array and sorted ascending.
                ' PlayerAmounts keeps event order, and the mode and deviation steps read it later.
                ReDim sortArray(Player1Counter - 1)
                For n = 0 To Player1Counter - 1
                    sortArray(n) = PlayerData(1).PlayerAmounts(n + 1)
                Next
                Array.Sort(sortArray)
                ' With an even count, the median is the average of the two middle sorted values,
                ' at indexes count / 2 - 1 and count / 2. For sorted 1, 3, 5, 9 this gives n1 = 2
                ' and (3 + 5) / 2 = 4.
                If NumberIsEven(Player1Counter) Then
                    n1 = Int(Player1Counter / 2)
                    ' When the two middle values sum to zero, for example -2 and 2, the median is
                    ' set to 0. That is the same value the average would produce.
                    If (sortArray(n1 - 1) + sortArray(n1)) = 0 Then
                        PlayerData(1).Median = 0
                    Else
                        PlayerData(1).Median = (sortArray(n1 - 1) + sortArray(n1)) / 2
                    End If
                Else
                    ' With an odd count, the median is the single middle value. A count of 1 takes
                    ' index 0 directly; the general branch would pick the same index, because
                    ' Int(1 / 2) is 0.
                    If Player1Counter = 1 Then
                        PlayerData(1).Median = sortArray(0)
                    Else
                        ' The / operator gives a Double and Int rounds it down. For 5 sorted
                        ' amounts, 5 / 2 = 2.5 becomes 2, which is the third element and the
                        ' middle one.
                        n1 = Int(Player1Counter / 2)
                        PlayerData(1).Median = sortArray(n1)
                    End If
                End If
            End If

            If Player2Counter > 0 Then
                ' sortArray is reallocated to this player's count, so a longer array left over
                ' from player 1 cannot add values to this median.
                ReDim sortArray(Player2Counter - 1)
                For n = 0 To Player2Counter - 1
                    sortArray(n) = PlayerData(2).PlayerAmounts(n + 1)
                Next
                Array.Sort(sortArray)
                If NumberIsEven(Player2Counter) Then
                    n1 = Int(Player2Counter / 2)
                    If (sortArray(n1 - 1) + sortArray(n1)) = 0 Then
                        PlayerData(2).Median = 0
                    Else
                        PlayerData(2).Median = (sortArray(n1 - 1) + sortArray(n1)) / 2
                    End If
                Else
                    If Player2Counter = 1 Then
                        PlayerData(2).Median = sortArray(0)
                    Else
                        n1 = Int(Player2Counter / 2)
                        PlayerData(2).Median = sortArray(n1)
                    End If
                End If
            End If

            If Player3Counter > 0 Then
                ReDim sortArray(Player3Counter - 1)
                For n = 0 To Player3Counter - 1
                    ' sortArray(n) takes PlayerAmounts(n + 1) because amounts are stored from
                    ' index 1 while the sort array starts at 0. With a count of 3,
                    ' PlayerAmounts(1) to (3) fill sortArray(0) to (2).
                    sortArray(n) = PlayerData(3).PlayerAmounts(n + 1)
                Next
                Array.Sort(sortArray)
                If NumberIsEven(Player3Counter) Then
                    n1 = Int(Player3Counter / 2)
                    If (sortArray(n1 - 1) + sortArray(n1)) = 0 Then
                        PlayerData(3).Median = 0
                    Else
                        PlayerData(3).Median = (sortArray(n1 - 1) + sortArray(n1)) / 2
                    End If
                Else
                    If Player3Counter = 1 Then
                        PlayerData(3).Median = sortArray(0)
                    Else
                        n1 = Int(Player3Counter / 2)
                        PlayerData(3).Median = sortArray(n1)
                    End If
                End If
            End If

            If Player4Counter > 0 Then
                ReDim sortArray(Player4Counter - 1)
                For n = 0 To Player4Counter - 1
                    sortArray(n) = PlayerData(4).PlayerAmounts(n + 1)
                Next
                ' Array.Sort orders Decimal values numerically, so negative amounts come first.
                ' Sorted -4, 2, 6 gives a median of 2.
                Array.Sort(sortArray)
                If NumberIsEven(Player4Counter) Then
                    n1 = Int(Player4Counter / 2)
                    If (sortArray(n1 - 1) + sortArray(n1)) = 0 Then
                        PlayerData(4).Median = 0
                    Else
                        PlayerData(4).Median = (sortArray(n1 - 1) + sortArray(n1)) / 2
                    End If
                Else
                    If Player4Counter = 1 Then
                        PlayerData(4).Median = sortArray(0)
                    Else
                        n1 = Int(Player4Counter / 2)
                        PlayerData(4).Median = sortArray(n1)
                    End If
                End If
            End If

            If Player5Counter > 0 Then
                ReDim sortArray(Player5Counter - 1)
                For n = 0 To Player5Counter - 1
                    sortArray(n) = PlayerData(5).PlayerAmounts(n + 1)
                Next
                Array.Sort(sortArray)
                If NumberIsEven(Player5Counter) Then
                    n1 = Int(Player5Counter / 2)
                    If (sortArray(n1 - 1) + sortArray(n1)) = 0 Then
                        PlayerData(5).Median = 0
                    Else
                        PlayerData(5).Median = (sortArray(n1 - 1) + sortArray(n1)) / 2
                    End If
                Else
                    If Player5Counter = 1 Then
                        PlayerData(5).Median = sortArray(0)
                    Else
                        n1 = Int(Player5Counter / 2)
                        PlayerData(5).Median = sortArray(n1)
                    End If
                End If
            End If

            If Player6Counter > 0 Then
                ReDim sortArray(Player6Counter - 1)
                For n = 0 To Player6Counter - 1
                    sortArray(n) = PlayerData(6).PlayerAmounts(n + 1)
                Next
                Array.Sort(sortArray)
                If NumberIsEven(Player6Counter) Then
                    n1 = Int(Player6Counter / 2)
                    If (sortArray(n1 - 1) + sortArray(n1)) = 0 Then
                        PlayerData(6).Median = 0
                    Else
                        PlayerData(6).Median = (sortArray(n1 - 1) + sortArray(n1)) / 2
                    End If
                Else
                    If Player6Counter = 1 Then
                        PlayerData(6).Median = sortArray(0)
                    Else
                        n1 = Int(Player6Counter / 2)
                        PlayerData(6).Median = sortArray(n1)
                    End If
                End If
            End If

            If Player7Counter > 0 Then
                ReDim sortArray(Player7Counter - 1)
                For n = 0 To Player7Counter - 1
                    sortArray(n) = PlayerData(7).PlayerAmounts(n + 1)
                Next
                Array.Sort(sortArray)
                If NumberIsEven(Player7Counter) Then
                    n1 = Int(Player7Counter / 2)
                    If (sortArray(n1 - 1) + sortArray(n1)) = 0 Then
                        PlayerData(7).Median = 0
                    Else
                        PlayerData(7).Median = (sortArray(n1 - 1) + sortArray(n1)) / 2
                    End If
                Else
                    If Player7Counter = 1 Then
                        PlayerData(7).Median = sortArray(0)
                    Else
                        n1 = Int(Player7Counter / 2)
                        PlayerData(7).Median = sortArray(n1)
                    End If
                End If
            End If

            If Player8Counter > 0 Then
                ReDim sortArray(Player8Counter - 1)
                For n = 0 To Player8Counter - 1
                    sortArray(n) = PlayerData(8).PlayerAmounts(n + 1)
                Next
                Array.Sort(sortArray)
                If NumberIsEven(Player8Counter) Then
                    n1 = Int(Player8Counter / 2)
                    If (sortArray(n1 - 1) + sortArray(n1)) = 0 Then
                        PlayerData(8).Median = 0
                    Else
                        PlayerData(8).Median = (sortArray(n1 - 1) + sortArray(n1)) / 2
                    End If
                Else
                    If Player8Counter = 1 Then
                        PlayerData(8).Median = sortArray(0)
                    Else
                        n1 = Int(Player8Counter / 2)
                        PlayerData(8).Median = sortArray(n1)
                    End If
                End If
            End If

            If Player9Counter > 0 Then
                ReDim sortArray(Player9Counter - 1)
                For n = 0 To Player9Counter - 1
                    sortArray(n) = PlayerData(9).PlayerAmounts(n + 1)
                Next
                Array.Sort(sortArray)
                If NumberIsEven(Player9Counter) Then
                    n1 = Int(Player9Counter / 2)
                    If (sortArray(n1 - 1) + sortArray(n1)) = 0 Then
                        PlayerData(9).Median = 0
                    Else
                        PlayerData(9).Median = (sortArray(n1 - 1) + sortArray(n1)) / 2
                    End If
                Else
                    If Player9Counter = 1 Then
                        PlayerData(9).Median = sortArray(0)
                    Else
                        n1 = Int(Player9Counter / 2)
                        PlayerData(9).Median = sortArray(n1)
                    End If
                End If
            End If

            If Player10Counter > 0 Then
                ReDim sortArray(Player10Counter - 1)
                For n = 0 To Player10Counter - 1
                    sortArray(n) = PlayerData(10).PlayerAmounts(n + 1)
                Next
                ' Sorting is what makes index-based medians correct. Unsorted 9, 1, 5 would give 1
                ' at the middle index, while sorted 1, 5, 9 gives 5.
                Array.Sort(sortArray)
                If NumberIsEven(Player10Counter) Then
                    n1 = Int(Player10Counter / 2)
                    If (sortArray(n1 - 1) + sortArray(n1)) = 0 Then
                        PlayerData(10).Median = 0
                    Else
                        PlayerData(10).Median = (sortArray(n1 - 1) + sortArray(n1)) / 2
                    End If
                Else
                    If Player10Counter = 1 Then
                        PlayerData(10).Median = sortArray(0)
                    Else
                        n1 = Int(Player10Counter / 2)
                        PlayerData(10).Median = sortArray(n1)
                    End If
                End If
            End If

            'find the Mode
            'Player 1
            If Player1Counter > 0 Then
                If Player1Counter = 1 Then
                    ' A single recorded amount is its own mode, with frequency 1, taken straight
                    ' from PlayerAmounts(1).
                    PlayerData(1).Mode = PlayerData(1).PlayerAmounts(1)
                    PlayerData(1).Frequency = 1
                Else
                    ' The amounts are copied and sorted again because sortArray was last filled
                    ' for another player in the median step. Sorting puts equal amounts next to
                    ' each other, and both counting passes below rely on that.
                    ReDim sortArray(Player1Counter - 1)
                    For n = 0 To Player1Counter - 1
                        sortArray(n) = PlayerData(1).PlayerAmounts(n + 1)
                    Next
                    Array.Sort(sortArray)
                    ' n1 counts distinct values: it starts at 1 for the first element and adds 1
                    ' wherever neighbours differ. Sorted 3, 3, 5, 7, 7 gives n1 = 3.
                    n1 = 1
                    For n = 1 To Player1Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n1 = n1 + 1
                        End If
                    Next
                    ' ReDim with n1 gives n1 + 1 slots. Only slots 0 to n1 - 1 are filled and
                    ' scanned.
                    ReDim ModeArray(n1)
                    ReDim FrequencyArray(n1)
                    ' This pass groups the sorted amounts into runs. n2 points at the current
                    ' distinct value, and that value's frequency grows while neighbours are equal.
                    ' For 3, 3, 5, 7, 7 it produces values 3, 5, 7 with frequencies 2, 1, 2.
                    n2 = 0
                    ModeArray(n2) = sortArray(0)
                    FrequencyArray(n2) = 1
                    For n = 1 To Player1Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n2 = n2 + 1
                            ModeArray(n2) = sortArray(n)
                            FrequencyArray(n2) = 1
                        Else
                            FrequencyArray(n2) = FrequencyArray(n2) + 1
                        End If
                    Next
                    ' The scan keeps the first highest frequency it meets. It clears ModeFound
                    ' when a later value ties the best so far, and a strictly higher frequency
                    ' later sets the flag again. For frequencies 2, 1, 2 no mode is reported; for
                    ' 1, 1, 3 the third value wins with frequency 3. When all amounts differ, the
                    ' second frequency of 1 clears the flag.
                    ModeFound = False
                    Counter = 0
                    ModeIndex = 0
                    For n = 0 To n1 - 1
                        If FrequencyArray(n) > Counter Then
                            Counter = FrequencyArray(n)
                            ModeFound = True
                            ModeIndex = n
                        ElseIf FrequencyArray(n) = Counter Then
                            ModeFound = False
                        End If
                    Next
                    ' Without a single most frequent value, Mode and Frequency are both 0. On the
                    ' chart, a tied player then has the same empty slice as a player whose mode
                    ' really is 0.
                    If ModeFound = True Then
                        PlayerData(1).Mode = ModeArray(ModeIndex)
                        PlayerData(1).Frequency = FrequencyArray(ModeIndex)
                    Else
                        PlayerData(1).Mode = 0
                        PlayerData(1).Frequency = 0
                    End If
                End If
            Else
                ' A player with no recorded amounts also gets Mode and Frequency 0, so the later
                ' slice for that player has zero sweep.
                PlayerData(1).Mode = 0
                PlayerData(1).Frequency = 0
            End If

            'Player 2
            If Player2Counter > 0 Then
                If Player2Counter = 1 Then
                    ' The only recorded amount is at index 1, so it is read from PlayerAmounts
                    ' directly and no sorting is needed.
                    PlayerData(2).Mode = PlayerData(2).PlayerAmounts(1)
                    PlayerData(2).Frequency = 1
                Else
                    ReDim sortArray(Player2Counter - 1)
                    For n = 0 To Player2Counter - 1
                        sortArray(n) = PlayerData(2).PlayerAmounts(n + 1)
                    Next
                    ' Equal amounts must be adjacent before the distinct values are counted.
                    ' Unsorted 5, 7, 5 would be counted as three runs instead of two.
                    Array.Sort(sortArray)
                    n1 = 1
                    For n = 1 To Player2Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n1 = n1 + 1
                        End If
                    Next
                    ReDim ModeArray(n1)
                    ReDim FrequencyArray(n1)
                    n2 = 0
                    ModeArray(n2) = sortArray(0)
                    FrequencyArray(n2) = 1
                    For n = 1 To Player2Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n2 = n2 + 1
                            ModeArray(n2) = sortArray(n)
                            FrequencyArray(n2) = 1
                        Else
                            FrequencyArray(n2) = FrequencyArray(n2) + 1
                        End If
                    Next
                    ModeFound = False
                    Counter = 0
                    ModeIndex = 0
                    ' Counter takes each Decimal frequency as an Integer. Frequencies are whole
                    ' counts of amounts, so the comparison works on counts.
                    For n = 0 To n1 - 1
                        If FrequencyArray(n) > Counter Then
                            Counter = FrequencyArray(n)
                            ModeFound = True
                            ModeIndex = n
                        ElseIf FrequencyArray(n) = Counter Then
                            ModeFound = False
                        End If
                    Next
                    If ModeFound = True Then
                        PlayerData(2).Mode = ModeArray(ModeIndex)
                        PlayerData(2).Frequency = FrequencyArray(ModeIndex)
                    Else
                        PlayerData(2).Mode = 0
                        PlayerData(2).Frequency = 0
                    End If
                End If
            Else
                PlayerData(2).Mode = 0
                PlayerData(2).Frequency = 0
            End If

            'Player 3
            If Player3Counter > 0 Then
                If Player3Counter = 1 Then
                    PlayerData(3).Mode = PlayerData(3).PlayerAmounts(1)
                    PlayerData(3).Frequency = 1
                Else
                    ReDim sortArray(Player3Counter - 1)
                    For n = 0 To Player3Counter - 1
                        sortArray(n) = PlayerData(3).PlayerAmounts(n + 1)
                    Next
                    Array.Sort(sortArray)
                    n1 = 1
                    For n = 1 To Player3Counter - 1
                        ' Decimal equality compares values, so 5 and 5.0 fall in the same run,
                        ' while 5 and 5.01 form separate runs.
                        If sortArray(n) <> sortArray(n - 1) Then
                            n1 = n1 + 1
                        End If
                    Next
                    ReDim ModeArray(n1)
                    ReDim FrequencyArray(n1)
                    n2 = 0
                    ModeArray(n2) = sortArray(0)
                    FrequencyArray(n2) = 1
                    For n = 1 To Player3Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n2 = n2 + 1
                            ModeArray(n2) = sortArray(n)
                            FrequencyArray(n2) = 1
                        Else
                            FrequencyArray(n2) = FrequencyArray(n2) + 1
                        End If
                    Next
                    ModeFound = False
                    Counter = 0
                    ModeIndex = 0
                    For n = 0 To n1 - 1
                        ' A first frequency of 1 always beats the starting Counter of 0, so
                        ' ModeFound is True after the first value. Only later ties or higher
                        ' counts change the outcome.
                        If FrequencyArray(n) > Counter Then
                            Counter = FrequencyArray(n)
                            ModeFound = True
                            ModeIndex = n
                        ElseIf FrequencyArray(n) = Counter Then
                            ModeFound = False
                        End If
                    Next
                    If ModeFound = True Then
                        PlayerData(3).Mode = ModeArray(ModeIndex)
                        PlayerData(3).Frequency = FrequencyArray(ModeIndex)
                    Else
                        PlayerData(3).Mode = 0
                        PlayerData(3).Frequency = 0
                    End If
                End If
            Else
                PlayerData(3).Mode = 0
                PlayerData(3).Frequency = 0
            End If

            'Player 4
            If Player4Counter > 0 Then
                If Player4Counter = 1 Then
                    PlayerData(4).Mode = PlayerData(4).PlayerAmounts(1)
                    PlayerData(4).Frequency = 1
                Else
                    ReDim sortArray(Player4Counter - 1)
                    For n = 0 To Player4Counter - 1
                        sortArray(n) = PlayerData(4).PlayerAmounts(n + 1)
                    Next
                    Array.Sort(sortArray)
                    n1 = 1
                    For n = 1 To Player4Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n1 = n1 + 1
                        End If
                    Next
                    ReDim ModeArray(n1)
                    ReDim FrequencyArray(n1)
                    n2 = 0
                    ModeArray(n2) = sortArray(0)
                    FrequencyArray(n2) = 1
                    For n = 1 To Player4Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n2 = n2 + 1
                            ModeArray(n2) = sortArray(n)
                            FrequencyArray(n2) = 1
                        Else
                            FrequencyArray(n2) = FrequencyArray(n2) + 1
                        End If
                    Next
                    ModeFound = False
                    Counter = 0
                    ModeIndex = 0
                    For n = 0 To n1 - 1
                        If FrequencyArray(n) > Counter Then
                            Counter = FrequencyArray(n)
                            ModeFound = True
                            ModeIndex = n
                        ElseIf FrequencyArray(n) = Counter Then
                            ModeFound = False
                        End If
                    Next
                    If ModeFound = True Then
                        PlayerData(4).Mode = ModeArray(ModeIndex)
                        ' Frequency records how often the mode appeared. It is not carried over
                        ' when players are packed below, and the charts do not read it.
                        PlayerData(4).Frequency = FrequencyArray(ModeIndex)
                    Else
                        PlayerData(4).Mode = 0
                        PlayerData(4).Frequency = 0
                    End If
                End If
            Else
                PlayerData(4).Mode = 0
                PlayerData(4).Frequency = 0
            End If

            'Player 5
            If Player5Counter > 0 Then
                If Player5Counter = 1 Then
                    PlayerData(5).Mode = PlayerData(5).PlayerAmounts(1)
                    PlayerData(5).Frequency = 1
                Else
                    ReDim sortArray(Player5Counter - 1)
                    For n = 0 To Player5Counter - 1
                        sortArray(n) = PlayerData(5).PlayerAmounts(n + 1)
                    Next
                    Array.Sort(sortArray)
                    n1 = 1
                    For n = 1 To Player5Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n1 = n1 + 1
                        End If
                    Next
                    ReDim ModeArray(n1)
                    ReDim FrequencyArray(n1)
                    n2 = 0
                    ModeArray(n2) = sortArray(0)
                    FrequencyArray(n2) = 1
                    For n = 1 To Player5Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n2 = n2 + 1
                            ModeArray(n2) = sortArray(n)
                            FrequencyArray(n2) = 1
                        Else
                            FrequencyArray(n2) = FrequencyArray(n2) + 1
                        End If
                    Next
                    ModeFound = False
                    Counter = 0
                    ModeIndex = 0
                    For n = 0 To n1 - 1
                        If FrequencyArray(n) > Counter Then
                            Counter = FrequencyArray(n)
                            ModeFound = True
                            ModeIndex = n
                        ElseIf FrequencyArray(n) = Counter Then
                            ModeFound = False
                        End If
                    Next
                    If ModeFound = True Then
                        ' For amounts 4, 4, 4, 9 the runs are 4 with frequency 3 and 9 with
                        ' frequency 1. The mode is 4 and the stored frequency is 3.
                        PlayerData(5).Mode = ModeArray(ModeIndex)
                        PlayerData(5).Frequency = FrequencyArray(ModeIndex)
                    Else
                        PlayerData(5).Mode = 0
                        PlayerData(5).Frequency = 0
                    End If
                End If
            Else
                PlayerData(5).Mode = 0
                PlayerData(5).Frequency = 0
            End If

            'Player 6
            If Player6Counter > 0 Then
                If Player6Counter = 1 Then
                    PlayerData(6).Mode = PlayerData(6).PlayerAmounts(1)
                    PlayerData(6).Frequency = 1
                Else
                    ReDim sortArray(Player6Counter - 1)
                    For n = 0 To Player6Counter - 1
                        sortArray(n) = PlayerData(6).PlayerAmounts(n + 1)
                    Next
                    Array.Sort(sortArray)
                    n1 = 1
                    For n = 1 To Player6Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n1 = n1 + 1
                        End If
                    Next
                    ReDim ModeArray(n1)
                    ReDim FrequencyArray(n1)
                    n2 = 0
                    ModeArray(n2) = sortArray(0)
                    FrequencyArray(n2) = 1
                    For n = 1 To Player6Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n2 = n2 + 1
                            ModeArray(n2) = sortArray(n)
                            FrequencyArray(n2) = 1
                        Else
                            FrequencyArray(n2) = FrequencyArray(n2) + 1
                        End If
                    Next
                    ModeFound = False
                    Counter = 0
                    ModeIndex = 0
                    For n = 0 To n1 - 1
                        If FrequencyArray(n) > Counter Then
                            Counter = FrequencyArray(n)
                            ModeFound = True
                            ModeIndex = n
                        ElseIf FrequencyArray(n) = Counter Then
                            ModeFound = False
                        End If
                    Next
                    If ModeFound = True Then
                        PlayerData(6).Mode = ModeArray(ModeIndex)
                        PlayerData(6).Frequency = FrequencyArray(ModeIndex)
                    Else
                        PlayerData(6).Mode = 0
                        PlayerData(6).Frequency = 0
                    End If
                End If
            Else
                PlayerData(6).Mode = 0
                PlayerData(6).Frequency = 0
            End If

            'Player 7
            If Player7Counter > 0 Then
                If Player7Counter = 1 Then
                    PlayerData(7).Mode = PlayerData(7).PlayerAmounts(1)
                    PlayerData(7).Frequency = 1
                Else
                    ReDim sortArray(Player7Counter - 1)
                    For n = 0 To Player7Counter - 1
                        sortArray(n) = PlayerData(7).PlayerAmounts(n + 1)
                    Next
                    Array.Sort(sortArray)
                    n1 = 1
                    For n = 1 To Player7Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n1 = n1 + 1
                        End If
                    Next
                    ReDim ModeArray(n1)
                    ReDim FrequencyArray(n1)
                    n2 = 0
                    ModeArray(n2) = sortArray(0)
                    FrequencyArray(n2) = 1
                    For n = 1 To Player7Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n2 = n2 + 1
                            ModeArray(n2) = sortArray(n)
                            FrequencyArray(n2) = 1
                        Else
                            FrequencyArray(n2) = FrequencyArray(n2) + 1
                        End If
                    Next
                    ModeFound = False
                    Counter = 0
                    ModeIndex = 0
                    For n = 0 To n1 - 1
                        If FrequencyArray(n) > Counter Then
                            Counter = FrequencyArray(n)
                            ModeFound = True
                            ModeIndex = n
                        ElseIf FrequencyArray(n) = Counter Then
                            ModeFound = False
                        End If
                    Next
                    If ModeFound = True Then
                        PlayerData(7).Mode = ModeArray(ModeIndex)
                        PlayerData(7).Frequency = FrequencyArray(ModeIndex)
                    Else
                        PlayerData(7).Mode = 0
                        PlayerData(7).Frequency = 0
                    End If
                End If
            Else
                PlayerData(7).Mode = 0
                PlayerData(7).Frequency = 0
            End If

            'Player 8
            If Player8Counter > 0 Then
                If Player8Counter = 1 Then
                    PlayerData(8).Mode = PlayerData(8).PlayerAmounts(1)
                    PlayerData(8).Frequency = 1
                Else
                    ReDim sortArray(Player8Counter - 1)
                    For n = 0 To Player8Counter - 1
                        sortArray(n) = PlayerData(8).PlayerAmounts(n + 1)
                    Next
                    Array.Sort(sortArray)
                    n1 = 1
                    For n = 1 To Player8Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n1 = n1 + 1
                        End If
                    Next
                    ReDim ModeArray(n1)
                    ReDim FrequencyArray(n1)
                    n2 = 0
                    ModeArray(n2) = sortArray(0)
                    FrequencyArray(n2) = 1
                    For n = 1 To Player8Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n2 = n2 + 1
                            ModeArray(n2) = sortArray(n)
                            FrequencyArray(n2) = 1
                        Else
                            FrequencyArray(n2) = FrequencyArray(n2) + 1
                        End If
                    Next
                    ModeFound = False
                    Counter = 0
                    ModeIndex = 0
                    For n = 0 To n1 - 1
                        If FrequencyArray(n) > Counter Then
                            Counter = FrequencyArray(n)
                            ModeFound = True
                            ModeIndex = n
                        ElseIf FrequencyArray(n) = Counter Then
                            ModeFound = False
                        End If
                    Next
                    If ModeFound = True Then
                        PlayerData(8).Mode = ModeArray(ModeIndex)
                        PlayerData(8).Frequency = FrequencyArray(ModeIndex)
                    Else
                        PlayerData(8).Mode = 0
                        PlayerData(8).Frequency = 0
                    End If
                End If
            Else
                PlayerData(8).Mode = 0
                PlayerData(8).Frequency = 0
            End If

            'Player 9
            If Player9Counter > 0 Then
                If Player9Counter = 1 Then
                    PlayerData(9).Mode = PlayerData(9).PlayerAmounts(1)
                    PlayerData(9).Frequency = 1
                Else
                    ReDim sortArray(Player9Counter - 1)
                    For n = 0 To Player9Counter - 1
                        sortArray(n) = PlayerData(9).PlayerAmounts(n + 1)
                    Next
                    Array.Sort(sortArray)
                    n1 = 1
                    For n = 1 To Player9Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n1 = n1 + 1
                        End If
                    Next
                    ReDim ModeArray(n1)
                    ReDim FrequencyArray(n1)
                    n2 = 0
                    ModeArray(n2) = sortArray(0)
                    FrequencyArray(n2) = 1
                    For n = 1 To Player9Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n2 = n2 + 1
                            ModeArray(n2) = sortArray(n)
                            FrequencyArray(n2) = 1
                        Else
                            FrequencyArray(n2) = FrequencyArray(n2) + 1
                        End If
                    Next
                    ModeFound = False
                    Counter = 0
                    ModeIndex = 0
                    For n = 0 To n1 - 1
                        If FrequencyArray(n) > Counter Then
                            Counter = FrequencyArray(n)
                            ModeFound = True
                            ModeIndex = n
                        ElseIf FrequencyArray(n) = Counter Then
                            ModeFound = False
                        End If
                    Next
                    If ModeFound = True Then
                        PlayerData(9).Mode = ModeArray(ModeIndex)
                        PlayerData(9).Frequency = FrequencyArray(ModeIndex)
                    Else
                        PlayerData(9).Mode = 0
                        PlayerData(9).Frequency = 0
                    End If
                End If
            Else
                PlayerData(9).Mode = 0
                PlayerData(9).Frequency = 0
            End If

            'Player 10
            If Player10Counter > 0 Then
                If Player10Counter = 1 Then
                    ' Mode and Frequency are set in every branch of this block, so each player's
                    ' slot has a defined mode before the players are packed.
                    PlayerData(10).Mode = PlayerData(10).PlayerAmounts(1)
                    PlayerData(10).Frequency = 1
                Else
                    ReDim sortArray(Player10Counter - 1)
                    For n = 0 To Player10Counter - 1
                        sortArray(n) = PlayerData(10).PlayerAmounts(n + 1)
                    Next
                    Array.Sort(sortArray)
                    n1 = 1
                    For n = 1 To Player10Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n1 = n1 + 1
                        End If
                    Next
                    ReDim ModeArray(n1)
                    ReDim FrequencyArray(n1)
                    n2 = 0
                    ModeArray(n2) = sortArray(0)
                    FrequencyArray(n2) = 1
                    For n = 1 To Player10Counter - 1
                        If sortArray(n) <> sortArray(n - 1) Then
                            n2 = n2 + 1
                            ModeArray(n2) = sortArray(n)
                            FrequencyArray(n2) = 1
                        Else
                            FrequencyArray(n2) = FrequencyArray(n2) + 1
                        End If
                    Next
                    ModeFound = False
                    Counter = 0
                    ModeIndex = 0
                    For n = 0 To n1 - 1
                        If FrequencyArray(n) > Counter Then
                            Counter = FrequencyArray(n)
                            ModeFound = True
                            ModeIndex = n
                        ElseIf FrequencyArray(n) = Counter Then
                            ModeFound = False
                        End If
                    Next
                    If ModeFound = True Then
                        ' ModeIndex points into ModeArray and FrequencyArray together, so the mode
                        ' value and its count always come from the same run.
                        PlayerData(10).Mode = ModeArray(ModeIndex)
                        PlayerData(10).Frequency = FrequencyArray(ModeIndex)
                    Else
                        PlayerData(10).Mode = 0
                        PlayerData(10).Frequency = 0
                    End If
                End If
            Else
                PlayerData(10).Mode = 0
                PlayerData(10).Frequency = 0
            End If

            'find the standard deviation
            Dim SquareSum, SquareofSum As Decimal
            'Player 1
            'sum the squares of the numbers stored in the players array of amounts
            SquareSum = 0
            ' Both sums are reset before each player so that no amounts carry over from the
            ' previous player's deviation.
            SquareofSum = 0
            If Player1Counter > 0 Then
                ' SquareSum first collects the plain sum of the amounts and is squared after the
                ' loop. SquareofSum collects the sum of each amount squared. The formula below
                ' needs both.
                For n = 1 To Player1Counter
                    SquareSum = SquareSum + PlayerData(1).PlayerAmounts(n)
                    SquareofSum = SquareofSum + (PlayerData(1).PlayerAmounts(n) * PlayerData(1).PlayerAmounts(n))
                Next
                'square the sum of the array
                SquareSum = SquareSum * SquareSum
                'check for negative square roots
                If ((SquareofSum - (SquareSum / Player1Counter)) > 0) Then
                    ' This is the sample standard deviation formula, sqrt((sum of squares - square
                    ' of sum / n) / (n - 1)). Example: amounts 2, 4 and 6 give (56 - 144 / 3) / 2
                    ' = 4, so the deviation is 2. When all amounts are equal, including the
                    ' single-amount case, the numerator is 0. The guard then skips the division by
                    ' n - 1, which would be 0 for one amount, and leaves the deviation at 0. The
                    ' guard also keeps a zero or negative value from reaching Sqrt. Sqrt works on
                    ' Double, so the Decimal value is converted before the root is taken.
                    PlayerData(1).StandardDeviation = Sqrt((SquareofSum - (SquareSum / Player1Counter)) / (Player1Counter - 1))
                End If
            End If

            'Player 2
            'sum the squares of the numbers stored in the players array of amounts
            SquareSum = 0
            SquareofSum = 0
            If Player2Counter > 0 Then
                For n = 1 To Player2Counter
                    SquareSum = SquareSum + PlayerData(2).PlayerAmounts(n)
                    SquareofSum = SquareofSum + (PlayerData(2).PlayerAmounts(n) * PlayerData(2).PlayerAmounts(n))
                Next
                'square the sum of the array
                SquareSum = SquareSum * SquareSum
                'check for negative square roots
                If ((SquareofSum - (SquareSum / Player2Counter)) > 0) Then
                    ' For amounts 1 and 3, the sum 4 squared is 16 and the sum of squares is 10.
                    ' Then 10 - 16 / 2 = 2, and dividing by 2 - 1 gives a deviation of the square
                    ' root of 2, about 1.414.
                    PlayerData(2).StandardDeviation = Sqrt((SquareofSum - (SquareSum / Player2Counter)) / (Player2Counter - 1))
                End If
            End If

            'Player 3
            'sum the squares of the numbers stored in the players array of amounts
            SquareSum = 0
            SquareofSum = 0
            If Player3Counter > 0 Then
                For n = 1 To Player3Counter
                    SquareSum = SquareSum + PlayerData(3).PlayerAmounts(n)
                    SquareofSum = SquareofSum + (PlayerData(3).PlayerAmounts(n) * PlayerData(3).PlayerAmounts(n))
                Next
                'square the sum of the array
                SquareSum = SquareSum * SquareSum
                'check for negative square roots
                If ((SquareofSum - (SquareSum / Player3Counter)) > 0) Then
                    ' Decimal arithmetic keeps these sums exact for ordinary amounts. Equal
                    ' amounts such as 4, 4, 4 give 48 - 144 / 3 = 0 exactly, which fails the
                    ' guard.
                    PlayerData(3).StandardDeviation = Sqrt((SquareofSum - (SquareSum / Player3Counter)) / (Player3Counter - 1))
                End If
            End If

            'Player 4
            'sum the squares of the numbers stored in the players array of amounts
            SquareSum = 0
            SquareofSum = 0
            If Player4Counter > 0 Then
                For n = 1 To Player4Counter
                    SquareSum = SquareSum + PlayerData(4).PlayerAmounts(n)
                    SquareofSum = SquareofSum + (PlayerData(4).PlayerAmounts(n) * PlayerData(4).PlayerAmounts(n))
                Next
                'square the sum of the array
                SquareSum = SquareSum * SquareSum
                'check for negative square roots
                If ((SquareofSum - (SquareSum / Player4Counter)) > 0) Then
                    PlayerData(4).StandardDeviation = Sqrt((SquareofSum - (SquareSum / Player4Counter)) / (Player4Counter - 1))
                End If
            End If

            'Player 5
            'sum the squares of the numbers stored in the players array of amounts
            SquareSum = 0
            SquareofSum = 0
            If Player5Counter > 0 Then
                For n = 1 To Player5Counter
                    SquareSum = SquareSum + PlayerData(5).PlayerAmounts(n)
                    SquareofSum = SquareofSum + (PlayerData(5).PlayerAmounts(n) * PlayerData(5).PlayerAmounts(n))
                Next
                'square the sum of the array
                SquareSum = SquareSum * SquareSum
                'check for negative square roots
                If ((SquareofSum - (SquareSum / Player5Counter)) > 0) Then
                    PlayerData(5).StandardDeviation = Sqrt((SquareofSum - (SquareSum / Player5Counter)) / (Player5Counter - 1))
                End If
            End If

            'Player 6
            'sum the squares of the numbers stored in the players array of amounts
            SquareSum = 0
            SquareofSum = 0
            If Player6Counter > 0 Then
                For n = 1 To Player6Counter
                    SquareSum = SquareSum + PlayerData(6).PlayerAmounts(n)
                    SquareofSum = SquareofSum + (PlayerData(6).PlayerAmounts(n) * PlayerData(6).PlayerAmounts(n))
                Next
                'square the sum of the array
                SquareSum = SquareSum * SquareSum
                'check for negative square roots
                If ((SquareofSum - (SquareSum / Player6Counter)) > 0) Then
                    PlayerData(6).StandardDeviation = Sqrt((SquareofSum - (SquareSum / Player6Counter)) / (Player6Counter - 1))
                End If
            End If

            'Player 7
            'sum the squares of the numbers stored in the players array of amounts
            SquareSum = 0
            SquareofSum = 0
            If Player7Counter > 0 Then
                For n = 1 To Player7Counter
                    SquareSum = SquareSum + PlayerData(7).PlayerAmounts(n)
                    SquareofSum = SquareofSum + (PlayerData(7).PlayerAmounts(n) * PlayerData(7).PlayerAmounts(n))
                Next
                'square the sum of the array
                SquareSum = SquareSum * SquareSum
                'check for negative square roots
                If ((SquareofSum - (SquareSum / Player7Counter)) > 0) Then
                    PlayerData(7).StandardDeviation = Sqrt((SquareofSum - (SquareSum / Player7Counter)) / (Player7Counter - 1))
                End If
            End If

            'Player 8
            'sum the squares of the numbers stored in the players array of amounts
            SquareSum = 0
            SquareofSum = 0
            If Player8Counter > 0 Then
                For n = 1 To Player8Counter
                    SquareSum = SquareSum + PlayerData(8).PlayerAmounts(n)
                    SquareofSum = SquareofSum + (PlayerData(8).PlayerAmounts(n) * PlayerData(8).PlayerAmounts(n))
                Next
                'square the sum of the array
                SquareSum = SquareSum * SquareSum
                'check for negative square roots
                If ((SquareofSum - (SquareSum / Player8Counter)) > 0) Then
                    PlayerData(8).StandardDeviation = Sqrt((SquareofSum - (SquareSum / Player8Counter)) / (Player8Counter - 1))
                End If
            End If

            'Player 9
            'sum the squares of the numbers stored in the players array of amounts
            SquareSum = 0
            SquareofSum = 0
            If Player9Counter > 0 Then
                For n = 1 To Player9Counter
                    SquareSum = SquareSum + PlayerData(9).PlayerAmounts(n)
                    SquareofSum = SquareofSum + (PlayerData(9).PlayerAmounts(n) * PlayerData(9).PlayerAmounts(n))
                Next
                'square the sum of the array
                SquareSum = SquareSum * SquareSum
                'check for negative square roots
                If ((SquareofSum - (SquareSum / Player9Counter)) > 0) Then
                    PlayerData(9).StandardDeviation = Sqrt((SquareofSum - (SquareSum / Player9Counter)) / (Player9Counter - 1))
                End If
            End If

            'Player 10
            'sum the squares of the numbers stored in the players array of amounts
            SquareSum = 0
            SquareofSum = 0
            If Player10Counter > 0 Then
                For n = 1 To Player10Counter
                    SquareSum = SquareSum + PlayerData(10).PlayerAmounts(n)
                    SquareofSum = SquareofSum + (PlayerData(10).PlayerAmounts(n) * PlayerData(10).PlayerAmounts(n))
                Next
                'square the sum of the array
                SquareSum = SquareSum * SquareSum
                'check for negative square roots
                If ((SquareofSum - (SquareSum / Player10Counter)) > 0) Then
                    ' The deviation depends only on how far the amounts spread, not on their
                    ' level. Amounts 10, 12, 14 give the same value as 2, 4, 6.
                    PlayerData(10).StandardDeviation = Sqrt((SquareofSum - (SquareSum / Player10Counter)) / (Player10Counter - 1))
                End If
            End If

            'copy the array so that any blank entries are ignored
            TempNoPlayers = 0
            ' Each named player moves down to the next free slot in order. For names in slots 1, 3
            ' and 4, slot 3 moves to 2, slot 4 moves to 3, and TempNoPlayers ends at 3. This works
            ' in place because TempNoPlayers never exceeds i, so a slot is read before anything
            ' overwrites it.
            For i = 1 To MaxPlayers
                If PlayerData(i).PlayerName <> "" Then
                    TempNoPlayers = TempNoPlayers + 1
                    ' Only the name, mean, median, mode and deviation are moved. PlayerAmounts and
                    ' Frequency stay where they were, and slots above TempNoPlayers keep old
                    ' values that the chart loops never read.
                    PlayerData(TempNoPlayers).PlayerName = PlayerData(i).PlayerName
                    PlayerData(TempNoPlayers).Mean = PlayerData(i).Mean
                    PlayerData(TempNoPlayers).Median = PlayerData(i).Median
                    PlayerData(TempNoPlayers).Mode = PlayerData(i).Mode
                    PlayerData(TempNoPlayers).StandardDeviation = PlayerData(i).StandardDeviation
                End If
            Next

            'draw a pie chart
            GraphicsChart.FillRectangle(Player10Colour, 80, 200, 752, 392)
            GraphicsChart.FillRectangle(Player9Colour, 80, 200, 2, 390)
            GraphicsChart.FillRectangle(Player9Colour, 80, 200, 750, 2)
            GraphicsChart.FillRectangle(Player9Colour, 830, 200, 2, 390)
            GraphicsChart.FillRectangle(Player9Colour, 80, 590, 752, 2)
            ' The title is drawn in black, inside the top edge of the frame.
            GraphicsChart.DrawString("Pie Chart Showing The Descriptive Statistics", FontA, Player9Colour, 295, 205)
            ' With no named players, only the frame and title are drawn; the legend and the four
            ' pies are skipped.
            If TempNoPlayers > 0 Then
                ' Each legend entry is a 35-pixel coloured line at x 740 with the name at x 775.
                ' Entry k puts its line at y 207 + 10k and its text at y 200 + 10k. The nested
                ' checks draw entries 1 to TempNoPlayers, and entry k uses the same brush as
                ' PlayerBrushes(k - 1).
                GraphicsChart.FillRectangle(Player1Colour, 740, 217, 35, 2)
                GraphicsChart.DrawString(PlayerData(1).PlayerName, FontC, Player9Colour, 775, 210)
                If TempNoPlayers > 1 Then
                    GraphicsChart.FillRectangle(Player2Colour, 740, 227, 35, 2)
                    GraphicsChart.DrawString(PlayerData(2).PlayerName, FontC, Player9Colour, 775, 220)
                    If TempNoPlayers > 2 Then
                        GraphicsChart.FillRectangle(Player3Colour, 740, 237, 35, 2)
                        GraphicsChart.DrawString(PlayerData(3).PlayerName, FontC, Player9Colour, 775, 230)
                        If TempNoPlayers > 3 Then
                            GraphicsChart.FillRectangle(Player4Colour, 740, 247, 35, 2)
                            GraphicsChart.DrawString(PlayerData(4).PlayerName, FontC, Player9Colour, 775, 240)
                            If TempNoPlayers > 4 Then
                                GraphicsChart.FillRectangle(Player5Colour, 740, 257, 35, 2)
                                GraphicsChart.DrawString(PlayerData(5).PlayerName, FontC, Player9Colour, 775, 250)
                                If TempNoPlayers > 5 Then
                                    GraphicsChart.FillRectangle(Player6Colour, 740, 267, 35, 2)
                                    GraphicsChart.DrawString(PlayerData(6).PlayerName, FontC, Player9Colour, 775, 260)
                                    If TempNoPlayers > 6 Then
                                        GraphicsChart.FillRectangle(Player7Colour, 740, 277, 35, 2)
                                        GraphicsChart.DrawString(PlayerData(7).PlayerName, FontC, Player9Colour, 775, 270)
                                        If TempNoPlayers > 7 Then
                                            GraphicsChart.FillRectangle(Player8Colour, 740, 287, 35, 2)
                                            GraphicsChart.DrawString(PlayerData(8).PlayerName, FontC, Player9Colour, 775, 280)
                                            If TempNoPlayers > 8 Then
                                                GraphicsChart.FillRectangle(Player9Colour, 740, 297, 35, 2)
                                                GraphicsChart.DrawString(PlayerData(9).PlayerName, FontC, Player9Colour, 775, 290)
                                                If TempNoPlayers > 9 Then
                                                    GraphicsChart.FillRectangle(Player10Colour, 740, 307, 35, 2)
                                                    GraphicsChart.DrawString(PlayerData(10).PlayerName, FontC, Player9Colour, 775, 300)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' The legend box grows by 10 pixels per player plus 5 pixels of margin. With 3
                ' players the height is 35, so the sides run from y 209 down to y 244, where the
                ' bottom edge is drawn.
                PositionCounter = (TempNoPlayers * 10) + 5
                ' The two sides sit at x 735 and x 823 and the horizontal edges are 90 pixels
                ' wide, so the box encloses both the coloured lines and the names.
                GraphicsChart.FillRectangle(Player9Colour, 735, 209, 2, PositionCounter)
                GraphicsChart.FillRectangle(Player9Colour, 823, 209, 2, PositionCounter)
                GraphicsChart.FillRectangle(Player9Colour, 735, 209, 90, 2)
                GraphicsChart.FillRectangle(Player9Colour, 735, 209 + PositionCounter, 90, 2)

                'draw pie of pies for the mean
                GraphicsChart.DrawEllipse(PlayerPen, 130, 320, 150, 150)
                ' Each caption sits 10 pixels below its circle, whose bottom edge is at y 470. The
                ' x positions are set by hand to sit roughly under each pie.
                GraphicsChart.DrawString("Mean", FontB, Player9Colour, 185, 480)
                ' Slices are sized by absolute value, so a negative mean counts by its size. Total
                ' is the sum of those sizes over the packed players only.
                Total = 0
                For i = 1 To TempNoPlayers
                    If PlayerData(i).Mean < 0 Then
                        Total = Total + (PlayerData(i).Mean * -1)
                    Else
                        Total = Total + PlayerData(i).Mean
                    End If
                Next
                j = 0
                ' GDI+ measures pie angles clockwise from the positive x axis, so the first slice
                ' starts at the top of the circle.
                Top = -90 'Start At Zero
                For i = 1 To TempNoPlayers
                    If PlayerData(i).Mean < 0 Then
                        ' A slice's sweep is its share of Total multiplied by 360. Means 10, -30
                        ' and 60 give Total 100 and sweeps of 36, 108 and 216 degrees, starting at
                        ' -90, -54 and 54. A zero value takes the last branch without dividing.
                        ' Total is 0 only when every value is 0, so no branch divides by zero.
                        Angle = ((PlayerData(i).Mean * -1) / Total) * 360
                    ElseIf PlayerData(i).Mean > 0 Then
                        Angle = (PlayerData(i).Mean / Total) * 360
                    Else
                        Angle = 0
                    End If
                    ' FillPie paints the slice with this player's brush and DrawPie puts the black
                    ' outline on top. j moves to the next brush in step with i.
                    GraphicsChart.FillPie(PlayerBrushes(j), 130, 320, 150, 150, Top, Angle) ' Draw the Pie
                    GraphicsChart.DrawPie(PlayerPen, 130, 320, 150, 150, Top, Angle)
                    j = j + 1
                    ' Top accumulates the sweeps so that each slice starts where the previous one
                    ' ended. With a nonzero Total the sweeps add up to 360 degrees, apart from
                    ' Decimal rounding.
                    Top = Top + Angle
                Next

                'draw pie of pies for the Median
                GraphicsChart.DrawEllipse(PlayerPen, 300, 320, 150, 150)
                GraphicsChart.DrawString("Median", FontB, Player9Colour, 347, 480)
                ' The median pie uses the same sizing, so a player whose median is 0 gets no
                ' slice. Medians 4, 4 and 8 give sweeps of 90, 90 and 180 degrees.
                Total = 0
                For i = 1 To TempNoPlayers
                    If PlayerData(i).Median < 0 Then
                        Total = Total + (PlayerData(i).Median * -1)
                    Else
                        Total = Total + PlayerData(i).Median
                    End If
                Next
                j = 0
                Top = -90 'Start At Zero
                For i = 1 To TempNoPlayers
                    If PlayerData(i).Median < 0 Then
                        Angle = ((PlayerData(i).Median * -1) / Total) * 360
                    ElseIf PlayerData(i).Median > 0 Then
                        Angle = (PlayerData(i).Median / Total) * 360
                    Else
                        Angle = 0
                    End If
                    GraphicsChart.FillPie(PlayerBrushes(j), 300, 320, 150, 150, Top, Angle) ' Draw the Pie
                    GraphicsChart.DrawPie(PlayerPen, 300, 320, 150, 150, Top, Angle)
                    j = j + 1
                    Top = Top + Angle
                Next

                'draw pie of pies for the Mode
                GraphicsChart.DrawEllipse(PlayerPen, 470, 320, 150, 150)
                GraphicsChart.DrawString("Mode", FontB, Player9Colour, 527, 480)
                ' A player with no single mode carries Mode 0 and gets no slice, and the other
                ' players share the whole circle. Modes 3, 0 and 9 give sweeps of 90, 0 and 270
                ' degrees.
                Total = 0
                For i = 1 To TempNoPlayers
                    If PlayerData(i).Mode < 0 Then
                        Total = Total + (PlayerData(i).Mode * -1)
                    Else
                        Total = Total + PlayerData(i).Mode
                    End If
                Next
                j = 0
                Top = -90 'Start At Zero
                For i = 1 To TempNoPlayers
                    If PlayerData(i).Mode < 0 Then
                        Angle = ((PlayerData(i).Mode * -1) / Total) * 360
                    ElseIf PlayerData(i).Mode > 0 Then
                        Angle = (PlayerData(i).Mode / Total) * 360
                    Else
                        Angle = 0
                    End If
                    GraphicsChart.FillPie(PlayerBrushes(j), 470, 320, 150, 150, Top, Angle) ' Draw the Pie
                    GraphicsChart.DrawPie(PlayerPen, 470, 320, 150, 150, Top, Angle)
                    j = j + 1
                    Top = Top + Angle
                Next

                'draw pie of pies for the standard deviation
                GraphicsChart.DrawEllipse(PlayerPen, 640, 320, 150, 150)
                GraphicsChart.DrawString("Standard Deviation", FontB, Player9Colour, 655, 480)
                ' A player with one amount, or with all amounts equal, has a deviation of 0 and
                ' gets no slice. Deviations 1 and 3 give sweeps of 90 and 270 degrees.
                Total = 0
                For i = 1 To TempNoPlayers
                    If PlayerData(i).StandardDeviation < 0 Then
                        Total = Total + (PlayerData(i).StandardDeviation * -1)
                    Else
                        Total = Total + PlayerData(i).StandardDeviation
                    End If
                Next
                j = 0
                Top = -90 'Start At Zero
                For i = 1 To TempNoPlayers
                    If PlayerData(i).StandardDeviation < 0 Then
                        Angle = ((PlayerData(i).StandardDeviation * -1) / Total) * 360
                    ElseIf PlayerData(i).StandardDeviation > 0 Then
                        Angle = (PlayerData(i).StandardDeviation / Total) * 360
                    Else
                        Angle = 0
                    End If
                    GraphicsChart.FillPie(PlayerBrushes(j), 640, 320, 150, 150, Top, Angle) ' Draw the Pie
                    GraphicsChart.DrawPie(PlayerPen, 640, 320, 150, 150, Top, Angle)
                    j = j + 1
                    Top = Top + Angle
                Next
            End If
        Catch
            ' Any exception inside the Try ends the report with a message box. When ChangeMade is
            ' True, the message also asks the user to save the changes. Anything already drawn on
            ' GraphicsChart before the exception stays there.
            If ChangeMade = True Then
                MsgBox("This report is not currently available. Try saving the changes made.")
            Else
                MsgBox("This report is not currently available.")
            End If
        End Try
    End Sub
End Module
