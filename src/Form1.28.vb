' Prints a one-page bar chart of descriptive statistics for the players of the active season, from
' the PrintPage handler for PrintReport4. The handler first gathers each named player's non-blank
' event amounts from Seasons(ActiveSeasonNo) into a local player array. It then works out mean,
' median, mode and sample standard deviation, using one copied block per player slot. Next it
' scales a vertical axis from the smallest and largest statistic and moves the named players into
' the first slots. Finally it draws the frame, legend, axis labels, a dotted zero line and four
' coloured bars per player; any exception on the way stops the drawing and shows a message box
' instead.
Imports System.Drawing.Printing
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for the printed page and never sets e.HasMorePages, so the job ends after this one
    ''' page. Every total, count and the player array are locals, so each print recomputes
    ''' everything from the season data. Indexing needs MaxPlayers to be at most 10, because player
    ''' has slots 0 to 10. It also needs NoOfEvents to be at most MaxEvents, because amounts are
    ''' packed into PlayerAmounts by count. An index outside these bounds throws and ends in the
    ''' Catch message.
    ''' </summary>
    Public Sub PrintReport4_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintReport4.PrintPage
        ' Holds the character count of each axis label, so the label can be shifted left in
        ' proportion and end near the axis at x 240.
        Dim length As Integer
        ' The black brush draws all text, the frames, the ticks and the dotted zero line. The four
        ' coloured brushes below match the legend rows and the bar colours: red for mean, blue for
        ' median, green for mode and orange for standard deviation.
        Dim SolidBrush As New System.Drawing.SolidBrush(Color.Black)
        Dim SolidBrush1 As New System.Drawing.SolidBrush(Color.White)
        Dim SolidBrushRed As New System.Drawing.SolidBrush(Color.Red)
        Dim SolidBrushGreen As New System.Drawing.SolidBrush(Color.Green)
        Dim SolidBrushBlue As New System.Drawing.SolidBrush(Color.Blue)
        Dim SolidBrushOrange As New System.Drawing.SolidBrush(Color.Orange)
        ' The title font is used for the season title, the period and the chart heading. The
        ' subtitle font is used for the vertical Amounts caption and the Players caption. The
        ' column-head font is used for the legend labels.
        Dim FontTitle As New Font("Arial", 12, FontStyle.Bold)
        Dim FontSubTitle As New Font("Arial", 10, FontStyle.Bold)
        Dim FontColHead As New Font("Arial", 8)
        ' Slot n (1 to 10) collects player n's packed amounts and statistics, and slot 0 is never
        ' read. After the statistics step, the named players are copied down into slots 1 upward
        ' for drawing, so the index stops meaning the player number at that point.
        Dim player(10) As DefinitionModule.ReportDetails
        Try
            '
            'Initialize Arrays
            '
            For counter = 1 To MaxPlayers
                ' Each slot gets a fresh amounts buffer that is used from index 1 up to MaxEvents.
                ' Amounts are later packed from index 1 with no gaps, so entries past a player's
                ' count stay at the zero set just below.
                ReDim player(counter).PlayerAmounts(MaxEvents)
                ' Every later step reads only indices 1 to the player's own count, so the
                ' zero-filled tail never enters a sum, a sort or a frequency.
                For count2 = 1 To MaxEvents
                    player(counter).PlayerAmounts(count2) = 0
                Next
            Next
            ' meantotalN is the running sum of player N's non-blank amounts, and meancountN is how
            ' many there were. That count also serves as the next write index into PlayerAmounts
            ' and as n in the mean, median, mode and deviation steps.
            Dim meantotal1 As Decimal = 0
            Dim meantotal2 As Decimal = 0
            Dim meantotal3 As Decimal = 0
            Dim meantotal4 As Decimal = 0
            Dim meantotal5 As Decimal = 0
            Dim meantotal6 As Decimal = 0
            Dim meantotal7 As Decimal = 0
            Dim meantotal8 As Decimal = 0
            Dim meantotal9 As Decimal = 0
            Dim meantotal10 As Decimal = 0
            ' A player whose count stays 0 gets no mean, no median and no standard deviation
            ' assigned, and gets Mode and Frequency of 0.
            Dim meancount1 As Integer = 0
            Dim meancount2 As Integer = 0
            Dim meancount3 As Integer = 0
            Dim meancount4 As Integer = 0
            Dim meancount5 As Integer = 0
            Dim meancount6 As Integer = 0
            Dim meancount7 As Integer = 0
            Dim meancount8 As Integer = 0
            Dim meancount9 As Integer = 0
            Dim meancount10 As Integer = 0
            '
            'Get players names and amounts
            '
            For counter = 1 To Seasons(ActiveSeasonNo).NoOfEvents
                ' A player contributes to this event only when both their name and the event's
                ' amount string are non-empty, so a blank amount is skipped rather than counted as
                ' zero. VB's And evaluates both sides. CType converts the amount text to Decimal,
                ' and text that is not a number throws and leads to the Catch message. Example:
                ' amounts "10", "" and "30" give total 40, count 2, PlayerAmounts(1) = 10 and
                ' PlayerAmounts(2) = 30.
                If Seasons(ActiveSeasonNo).PlayersNames.Player1 <> "" And Seasons(ActiveSeasonNo).Events(counter).Player1Amount <> "" Then
                    '
                    'player 1
                    '
                    meantotal1 = meantotal1 + CType(Seasons(ActiveSeasonNo).Events(counter).Player1Amount, Decimal)
                    ' The count goes up before the store, so the k-th non-blank amount lands at
                    ' index k and the buffer is 1-based with no gaps.
                    meancount1 = meancount1 + 1
                    player(1).PlayerAmounts(meancount1) = CType(Seasons(ActiveSeasonNo).Events(counter).Player1Amount, Decimal)
                    ' The name is set only when an amount exists. A player with a name but no
                    ' amounts therefore gets no name from this loop, and the compaction step
                    ' before drawing keeps only slots whose name is non-empty.
                    player(1).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player1
                End If
                ' Player 2 follows the same rule with its own total, count and slot. All ten
                ' blocks differ only in the Player field, the amount field and the index, so a
                ' change to one must be repeated in every block.
                If Seasons(ActiveSeasonNo).PlayersNames.Player2 <> "" And Seasons(ActiveSeasonNo).Events(counter).Player2Amount <> "" Then
                    '
                    'Player 2
                    '
                    meantotal2 = meantotal2 + CType(Seasons(ActiveSeasonNo).Events(counter).Player2Amount, Decimal)
                    meancount2 = meancount2 + 1
                    player(2).PlayerAmounts(meancount2) = CType(Seasons(ActiveSeasonNo).Events(counter).Player2Amount, Decimal)
                    player(2).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player2
                End If
                ' Player 3 block. It reads Player3 and Player3Amount and writes only the third
                ' slot and its own total and count.
                If Seasons(ActiveSeasonNo).PlayersNames.Player3 <> "" And Seasons(ActiveSeasonNo).Events(counter).Player3Amount <> "" Then
                    '
                    'Player 3
                    '
                    meantotal3 = meantotal3 + CType(Seasons(ActiveSeasonNo).Events(counter).Player3Amount, Decimal)
                    meancount3 = meancount3 + 1
                    player(3).PlayerAmounts(meancount3) = CType(Seasons(ActiveSeasonNo).Events(counter).Player3Amount, Decimal)
                    player(3).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player3
                End If
                ' Player 4 block. Its count can fall below the number of events when some of this
                ' player's amounts are blank.
                If Seasons(ActiveSeasonNo).PlayersNames.Player4 <> "" And Seasons(ActiveSeasonNo).Events(counter).Player4Amount <> "" Then
                    '
                    'Player 4
                    '
                    meantotal4 = meantotal4 + CType(Seasons(ActiveSeasonNo).Events(counter).Player4Amount, Decimal)
                    meancount4 = meancount4 + 1
                    player(4).PlayerAmounts(meancount4) = CType(Seasons(ActiveSeasonNo).Events(counter).Player4Amount, Decimal)
                    player(4).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player4
                End If
                ' Player 5 block, with the same skip-on-blank rule and packing into the fifth
                ' slot.
                If Seasons(ActiveSeasonNo).PlayersNames.Player5 <> "" And Seasons(ActiveSeasonNo).Events(counter).Player5Amount <> "" Then
                    '
                    'Player 5
                    '
                    meantotal5 = meantotal5 + CType(Seasons(ActiveSeasonNo).Events(counter).Player5Amount, Decimal)
                    meancount5 = meancount5 + 1
                    player(5).PlayerAmounts(meancount5) = CType(Seasons(ActiveSeasonNo).Events(counter).Player5Amount, Decimal)
                    player(5).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player5
                End If
                ' Player 6 block. A non-numeric amount here also ends the whole report in the
                ' Catch.
                If Seasons(ActiveSeasonNo).PlayersNames.Player6 <> "" And Seasons(ActiveSeasonNo).Events(counter).Player6Amount <> "" Then
                    '
                    'Player 6
                    '
                    meantotal6 = meantotal6 + CType(Seasons(ActiveSeasonNo).Events(counter).Player6Amount, Decimal)
                    meancount6 = meancount6 + 1
                    player(6).PlayerAmounts(meancount6) = CType(Seasons(ActiveSeasonNo).Events(counter).Player6Amount, Decimal)
                    player(6).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player6
                End If
                ' Player 7 block, with the same structure as the blocks above it.
                If Seasons(ActiveSeasonNo).PlayersNames.Player7 <> "" And Seasons(ActiveSeasonNo).Events(counter).Player7Amount <> "" Then
                    '
                    'Player 7
                    '
                    meantotal7 = meantotal7 + CType(Seasons(ActiveSeasonNo).Events(counter).Player7Amount, Decimal)
                    meancount7 = meancount7 + 1
                    player(7).PlayerAmounts(meancount7) = CType(Seasons(ActiveSeasonNo).Events(counter).Player7Amount, Decimal)
                    player(7).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player7
                End If
                ' Player 8 block, with the same structure as the blocks above it.
                If Seasons(ActiveSeasonNo).PlayersNames.Player8 <> "" And Seasons(ActiveSeasonNo).Events(counter).Player8Amount <> "" Then
                    '
                    'Player 8
                    '
                    meantotal8 = meantotal8 + CType(Seasons(ActiveSeasonNo).Events(counter).Player8Amount, Decimal)
                    meancount8 = meancount8 + 1
                    player(8).PlayerAmounts(meancount8) = CType(Seasons(ActiveSeasonNo).Events(counter).Player8Amount, Decimal)
                    player(8).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player8
                End If
                ' Player 9 block, with the same structure as the blocks above it.
                If Seasons(ActiveSeasonNo).PlayersNames.Player9 <> "" And Seasons(ActiveSeasonNo).Events(counter).Player9Amount <> "" Then
                    '
                    'Player 9
                    '
                    meantotal9 = meantotal9 + CType(Seasons(ActiveSeasonNo).Events(counter).Player9Amount, Decimal)
                    meancount9 = meancount9 + 1
                    player(9).PlayerAmounts(meancount9) = CType(Seasons(ActiveSeasonNo).Events(counter).Player9Amount, Decimal)
                    player(9).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player9
                End If
                ' Player10 is the last field this loop reads, so at most ten players are gathered
                ' whatever MaxPlayers holds.
                If Seasons(ActiveSeasonNo).PlayersNames.Player10 <> "" And Seasons(ActiveSeasonNo).Events(counter).Player10Amount <> "" Then
                    '
                    'Player 10
                    '
                    meantotal10 = meantotal10 + CType(Seasons(ActiveSeasonNo).Events(counter).Player10Amount, Decimal)
                    meancount10 = meancount10 + 1
                    player(10).PlayerAmounts(meancount10) = CType(Seasons(ActiveSeasonNo).Events(counter).Player10Amount, Decimal)
                    player(10).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player10
                End If
            Next
            '
            'Get player mean values
            '
            If meantotal1 <> 0 And meancount1 > 0 Then
                ' The mean is the plain average of the non-blank amounts: 10, 20 and 45 give 75 /
                ' 3 = 25. The guard also skips a total of exactly zero, so a player whose amounts
                ' cancel out (5 and -5) never has Mean assigned. The count check is what prevents
                ' division by zero.
                player(1).Mean = meantotal1 / meancount1
            End If
            If meantotal2 <> 0 And meancount2 > 0 Then
                ' Decimal division keeps fractions, so amounts 3 and 4 give a mean of 7 / 2 = 3.5.
                player(2).Mean = meantotal2 / meancount2
            End If
            If meantotal3 <> 0 And meancount3 > 0 Then
                ' Negative amounts lower the total, so -6, 2 and 1 give a mean of -3 / 3 = -1,
                ' which later draws as a bar below the zero line.
                player(3).Mean = meantotal3 / meancount3
            End If
            If meantotal4 <> 0 And meancount4 > 0 Then
                ' Player 4 uses the same guard, with its own total and count.
                player(4).Mean = meantotal4 / meancount4
            End If
            If meantotal5 <> 0 And meancount5 > 0 Then
                player(5).Mean = meantotal5 / meancount5
            End If
            If meantotal6 <> 0 And meancount6 > 0 Then
                player(6).Mean = meantotal6 / meancount6
            End If
            If meantotal7 <> 0 And meancount7 > 0 Then
                ' Player 7 uses the same guard, with its own total and count.
                player(7).Mean = meantotal7 / meancount7
            End If
            If meantotal8 <> 0 And meancount8 > 0 Then
                player(8).Mean = meantotal8 / meancount8
            End If
            If meantotal9 <> 0 And meancount9 > 0 Then
                player(9).Mean = meantotal9 / meancount9
            End If
            If meantotal10 <> 0 And meancount10 > 0 Then
                ' This is the last mean. Each player's mean is independent of the others and is
                ' read again when the axis range is chosen.
                player(10).Mean = meantotal10 / meancount10
            End If
            '
            'Get player median values
            '
            If meancount1 > 0 Then
                ' The recorded amounts are copied into a 0-based array so that only those values,
                ' and not the zero-filled tail of PlayerAmounts, are sorted. PlayerAmounts itself
                ' stays in event order.
                Dim amounts(meancount1 - 1) As Decimal
                For countara = 0 To meancount1 - 1
                    amounts(countara) = player(1).PlayerAmounts(countara + 1)
                Next
                ' The median needs ascending order. Array.Sort orders Decimal values numerically,
                ' so negative amounts come first.
                Array.Sort(amounts)
                ' In the even branch (NumberIsEven returns True) the median is the average of the
                ' two middle values. Example: count 4 sorted as 3, 5, 8, 10 gives medpos = 2, so
                ' amounts(1) = 5 and amounts(2) = 8 give 6.5. The zero-sum check yields the same 0
                ' the formula would.
                If NumberIsEven(meancount1) = True Then
                    Dim medpos As Integer = Int(meancount1 / 2)
                    If amounts(medpos - 1) + amounts(medpos) = 0 Then
                        player(1).Median = 0
                    Else
                        player(1).Median = (amounts(medpos - 1) + amounts(medpos)) / 2
                    End If
                Else
                    ' In the odd branch the median is the middle element. Count 1 reads amounts(0)
                    ' directly. Otherwise Int(count / 2) floors to the middle index: count 5 gives
                    ' Int(2.5) = 2, the third of five sorted values.
                    If meancount1 = 1 Then
                        player(1).Median = amounts(0)
                    Else
                        Dim medpos As Integer = Int(meancount1 / 2)
                        player(1).Median = amounts(medpos)
                    End If
                End If
            End If
            If meancount2 > 0 Then
                ' Player 2 median, with the same steps. Count 3 sorted as -2, 4, 9 takes the odd
                ' branch with medpos = Int(1.5) = 1, so the median is 4.
                Dim amounts(meancount2 - 1) As Decimal
                For countara = 0 To meancount2 - 1
                    amounts(countara) = player(2).PlayerAmounts(countara + 1)
                Next
                Array.Sort(amounts)
                If NumberIsEven(meancount2) = True Then
                    Dim medpos As Integer = Int(meancount2 / 2)
                    If amounts(medpos - 1) + amounts(medpos) = 0 Then
                        player(2).Median = 0
                    Else
                        player(2).Median = (amounts(medpos - 1) + amounts(medpos)) / 2
                    End If
                Else
                    If meancount2 = 1 Then
                        player(2).Median = amounts(0)
                    Else
                        Dim medpos As Integer = Int(meancount2 / 2)
                        player(2).Median = amounts(medpos)
                    End If
                End If
            End If
            If meancount3 > 0 Then
                ' Player 3 median. Count 2 with 10 and 20 gives medpos = 1, so the median is (10 +
                ' 20) / 2 = 15.
                Dim amounts(meancount3 - 1) As Decimal
                For countara = 0 To meancount3 - 1
                    amounts(countara) = player(3).PlayerAmounts(countara + 1)
                Next
                Array.Sort(amounts)
                If NumberIsEven(meancount3) = True Then
                    Dim medpos As Integer = Int(meancount3 / 2)
                    If amounts(medpos - 1) + amounts(medpos) = 0 Then
                        player(3).Median = 0
                    Else
                        player(3).Median = (amounts(medpos - 1) + amounts(medpos)) / 2
                    End If
                Else
                    If meancount3 = 1 Then
                        player(3).Median = amounts(0)
                    Else
                        Dim medpos As Integer = Int(meancount3 / 2)
                        player(3).Median = amounts(medpos)
                    End If
                End If
            End If
            If meancount4 > 0 Then
                ' Player 4 median. Count 6 sorted as 1, 2, 2, 5, 7, 9 gives medpos 3, so the
                ' median is (2 + 5) / 2 = 3.5.
                Dim amounts(meancount4 - 1) As Decimal
                For countara = 0 To meancount4 - 1
                    amounts(countara) = player(4).PlayerAmounts(countara + 1)
                Next
                Array.Sort(amounts)
                If NumberIsEven(meancount4) = True Then
                    Dim medpos As Integer = Int(meancount4 / 2)
                    If amounts(medpos - 1) + amounts(medpos) = 0 Then
                        player(4).Median = 0
                    Else
                        player(4).Median = (amounts(medpos - 1) + amounts(medpos)) / 2
                    End If
                Else
                    If meancount4 = 1 Then
                        player(4).Median = amounts(0)
                    Else
                        Dim medpos As Integer = Int(meancount4 / 2)
                        player(4).Median = amounts(medpos)
                    End If
                End If
            End If
            If meancount5 > 0 Then
                ' Player 5 median. A copy is made in each block because the amounts array is
                ' declared inside each If and goes out of scope at its end.
                Dim amounts(meancount5 - 1) As Decimal
                For countara = 0 To meancount5 - 1
                    amounts(countara) = player(5).PlayerAmounts(countara + 1)
                Next
                Array.Sort(amounts)
                If NumberIsEven(meancount5) = True Then
                    Dim medpos As Integer = Int(meancount5 / 2)
                    If amounts(medpos - 1) + amounts(medpos) = 0 Then
                        player(5).Median = 0
                    Else
                        player(5).Median = (amounts(medpos - 1) + amounts(medpos)) / 2
                    End If
                Else
                    If meancount5 = 1 Then
                        player(5).Median = amounts(0)
                    Else
                        Dim medpos As Integer = Int(meancount5 / 2)
                        player(5).Median = amounts(medpos)
                    End If
                End If
            End If
            If meancount6 > 0 Then
                ' Player 6 median, computed the same way from its own packed amounts.
                Dim amounts(meancount6 - 1) As Decimal
                For countara = 0 To meancount6 - 1
                    amounts(countara) = player(6).PlayerAmounts(countara + 1)
                Next
                Array.Sort(amounts)
                If NumberIsEven(meancount6) = True Then
                    Dim medpos As Integer = Int(meancount6 / 2)
                    If amounts(medpos - 1) + amounts(medpos) = 0 Then
                        player(6).Median = 0
                    Else
                        player(6).Median = (amounts(medpos - 1) + amounts(medpos)) / 2
                    End If
                Else
                    If meancount6 = 1 Then
                        player(6).Median = amounts(0)
                    Else
                        Dim medpos As Integer = Int(meancount6 / 2)
                        player(6).Median = amounts(medpos)
                    End If
                End If
            End If
            If meancount7 > 0 Then
                ' Player 7 median, computed the same way from its own packed amounts.
                Dim amounts(meancount7 - 1) As Decimal
                For countara = 0 To meancount7 - 1
                    amounts(countara) = player(7).PlayerAmounts(countara + 1)
                Next
                Array.Sort(amounts)
                If NumberIsEven(meancount7) = True Then
                    Dim medpos As Integer = Int(meancount7 / 2)
                    If amounts(medpos - 1) + amounts(medpos) = 0 Then
                        player(7).Median = 0
                    Else
                        player(7).Median = (amounts(medpos - 1) + amounts(medpos)) / 2
                    End If
                Else
                    If meancount7 = 1 Then
                        player(7).Median = amounts(0)
                    Else
                        Dim medpos As Integer = Int(meancount7 / 2)
                        player(7).Median = amounts(medpos)
                    End If
                End If
            End If
            If meancount8 > 0 Then
                ' Player 8 median, computed the same way from its own packed amounts.
                Dim amounts(meancount8 - 1) As Decimal
                For countara = 0 To meancount8 - 1
                    amounts(countara) = player(8).PlayerAmounts(countara + 1)
                Next
                Array.Sort(amounts)
                If NumberIsEven(meancount8) = True Then
                    Dim medpos As Integer = Int(meancount8 / 2)
                    If amounts(medpos - 1) + amounts(medpos) = 0 Then
                        player(8).Median = 0
                    Else
                        player(8).Median = (amounts(medpos - 1) + amounts(medpos)) / 2
                    End If
                Else
                    If meancount8 = 1 Then
                        player(8).Median = amounts(0)
                    Else
                        Dim medpos As Integer = Int(meancount8 / 2)
                        player(8).Median = amounts(medpos)
                    End If
                End If
            End If
            If meancount9 > 0 Then
                ' Player 9 median, computed the same way from its own packed amounts.
                Dim amounts(meancount9 - 1) As Decimal
                For countara = 0 To meancount9 - 1
                    amounts(countara) = player(9).PlayerAmounts(countara + 1)
                Next
                Array.Sort(amounts)
                If NumberIsEven(meancount9) = True Then
                    Dim medpos As Integer = Int(meancount9 / 2)
                    If amounts(medpos - 1) + amounts(medpos) = 0 Then
                        player(9).Median = 0
                    Else
                        player(9).Median = (amounts(medpos - 1) + amounts(medpos)) / 2
                    End If
                Else
                    If meancount9 = 1 Then
                        player(9).Median = amounts(0)
                    Else
                        Dim medpos As Integer = Int(meancount9 / 2)
                        player(9).Median = amounts(medpos)
                    End If
                End If
            End If
            If meancount10 > 0 Then
                ' Player 10 median. Like every median block, it leaves Median unassigned when the
                ' count is 0.
                Dim amounts(meancount10 - 1) As Decimal
                For countara = 0 To meancount10 - 1
                    amounts(countara) = player(10).PlayerAmounts(countara + 1)
                Next
                Array.Sort(amounts)
                If NumberIsEven(meancount10) = True Then
                    Dim medpos As Integer = Int(meancount10 / 2)
                    If amounts(medpos - 1) + amounts(medpos) = 0 Then
                        player(10).Median = 0
                    Else
                        player(10).Median = (amounts(medpos - 1) + amounts(medpos)) / 2
                    End If
                Else
                    If meancount10 = 1 Then
                        player(10).Median = amounts(0)
                    Else
                        Dim medpos As Integer = Int(meancount10 / 2)
                        player(10).Median = amounts(medpos)
                    End If
                End If
            End If
            '
            'Get player mode values
            '
            If meancount1 > 0 Then
                ' A single amount is its own mode, with frequency 1, and needs no sorting or
                ' grouping.
                If meancount1 = 1 Then
                    player(1).Mode = player(1).PlayerAmounts(1)
                    player(1).Frequency = 1
                Else
                    Dim counta As Integer
                    ' Sorting puts equal amounts next to each other, so distinct values and their
                    ' counts can each be found in one pass over neighbours.
                    Dim amounts(meancount1 - 1) As Decimal
                    For countara = 0 To meancount1 - 1
                        amounts(countara) = player(1).PlayerAmounts(countara + 1)
                    Next
                    Array.Sort(amounts)
                    ' The first pass counts distinct values. counta starts at 1 for amounts(0) and
                    ' grows at each change between neighbours, so sorted 4, 4, 7, 9 gives counta =
                    ' 3.
                    counta = 1
                    For countb = 1 To meancount1 - 1
                        If amounts(countb) <> amounts(countb - 1) Then
                            counta = counta + 1
                        End If
                    Next
                    ' value and frequency take their upper bound from counta, which gives one more
                    ' slot than there are distinct values. Only indices 0 to counta - 1 are filled
                    ' and scanned.
                    Dim value(counta) As Decimal
                    Dim frequency(counta) As Decimal
                    Dim counte, countc As Integer
                    ' The second pass encodes the sorted amounts as runs. counte indexes the
                    ' current run, and each new value starts a run with frequency 1. Sorted 4, 4,
                    ' 7, 9 becomes values 4, 7, 9 with frequencies 2, 1, 1.
                    counte = 0
                    value(counte) = amounts(0)
                    frequency(counte) = 1
                    For countd = 1 To meancount1 - 1
                        If amounts(countd) <> amounts(countd - 1) Then
                            counte = counte + 1
                            value(counte) = amounts(countd)
                            frequency(counte) = 1
                        Else
                            frequency(counte) = frequency(counte) + 1
                        End If
                    Next
                    ' bimodal is True only while the highest frequency seen so far belongs to a
                    ' single value. A higher frequency sets it True and records that index, and an
                    ' equal frequency clears it. Frequencies 2, 1, 1 give mode 4 with frequency 2.
                    ' Frequencies 2, 2, 1, or all 1s, end False. Frequencies 2, 2, 3 end True at
                    ' the third value.
                    Dim bimodal As Boolean = False
                    Dim freqtemp As Integer = 0
                    Dim tempcount As Integer = 0
                    For countc = 0 To counta - 1
                        If frequency(countc) > freqtemp Then
                            freqtemp = frequency(countc)
                            bimodal = True
                            tempcount = countc
                        ElseIf frequency(countc) = freqtemp Then
                            bimodal = False
                        End If
                    Next
                    ' With no single most frequent value, Mode and Frequency are both set to 0,
                    ' and the chart draws that as a one-unit green sliver at the zero line.
                    If bimodal = True Then
                        player(1).Mode = value(tempcount)
                        player(1).Frequency = frequency(tempcount)
                    Else
                        player(1).Mode = 0
                        player(1).Frequency = 0
                    End If
                End If
            Else
                ' A player with no amounts also gets Mode 0 and Frequency 0, so every slot has a
                ' defined mode before the axis range is computed.
                player(1).Mode = 0
                player(1).Frequency = 0
            End If
            ' Player 2 mode, with the same single-value shortcut, sort, run grouping and
            ' unique-maximum test.
            If meancount2 > 0 Then
                If meancount2 = 1 Then
                    player(2).Mode = player(2).PlayerAmounts(1)
                    player(2).Frequency = 1
                Else
                    Dim counta As Integer
                    Dim amounts(meancount2 - 1) As Decimal
                    For countara = 0 To meancount2 - 1
                        amounts(countara) = player(2).PlayerAmounts(countara + 1)
                    Next
                    Array.Sort(amounts)
                    counta = 1
                    For countb = 1 To meancount2 - 1
                        If amounts(countb) <> amounts(countb - 1) Then
                            counta = counta + 1
                        End If
                    Next
                    Dim value(counta) As Decimal
                    Dim frequency(counta) As Decimal
                    Dim counte, countc As Integer
                    counte = 0
                    value(counte) = amounts(0)
                    frequency(counte) = 1
                    For countd = 1 To meancount2 - 1
                        If amounts(countd) <> amounts(countd - 1) Then
                            counte = counte + 1
                            value(counte) = amounts(countd)
                            frequency(counte) = 1
                        Else
                            frequency(counte) = frequency(counte) + 1
                        End If
                    Next
                    Dim bimodal As Boolean = False
                    Dim freqtemp As Integer = 0
                    Dim tempcount As Integer = 0
                    ' Example for this scan: sorted 1, 3, 3, 3, 8, 8 gives frequencies 1, 3, 2.
                    ' The maximum 3 is unique, so the mode is 3 with frequency 3.
                    For countc = 0 To counta - 1
                        If frequency(countc) > freqtemp Then
                            freqtemp = frequency(countc)
                            bimodal = True
                            tempcount = countc
                        ElseIf frequency(countc) = freqtemp Then
                            bimodal = False
                        End If
                    Next
                    If bimodal = True Then
                        player(2).Mode = value(tempcount)
                        player(2).Frequency = frequency(tempcount)
                    Else
                        player(2).Mode = 0
                        player(2).Frequency = 0
                    End If
                End If
            Else
                player(2).Mode = 0
                player(2).Frequency = 0
            End If
            ' Player 3 mode. Amounts 5, 5, 9, 9 tie at frequency 2, so both Mode and Frequency
            ' come out 0.
            If meancount3 > 0 Then
                If meancount3 = 1 Then
                    player(3).Mode = player(3).PlayerAmounts(1)
                    player(3).Frequency = 1
                Else
                    Dim counta As Integer
                    Dim amounts(meancount3 - 1) As Decimal
                    For countara = 0 To meancount3 - 1
                        amounts(countara) = player(3).PlayerAmounts(countara + 1)
                    Next
                    Array.Sort(amounts)
                    counta = 1
                    For countb = 1 To meancount3 - 1
                        If amounts(countb) <> amounts(countb - 1) Then
                            counta = counta + 1
                        End If
                    Next
                    Dim value(counta) As Decimal
                    Dim frequency(counta) As Decimal
                    Dim counte, countc As Integer
                    counte = 0
                    value(counte) = amounts(0)
                    frequency(counte) = 1
                    For countd = 1 To meancount3 - 1
                        If amounts(countd) <> amounts(countd - 1) Then
                            counte = counte + 1
                            value(counte) = amounts(countd)
                            frequency(counte) = 1
                        Else
                            frequency(counte) = frequency(counte) + 1
                        End If
                    Next
                    Dim bimodal As Boolean = False
                    Dim freqtemp As Integer = 0
                    Dim tempcount As Integer = 0
                    For countc = 0 To counta - 1
                        If frequency(countc) > freqtemp Then
                            freqtemp = frequency(countc)
                            bimodal = True
                            tempcount = countc
                        ElseIf frequency(countc) = freqtemp Then
                            bimodal = False
                        End If
                    Next
                    If bimodal = True Then
                        player(3).Mode = value(tempcount)
                        player(3).Frequency = frequency(tempcount)
                    Else
                        player(3).Mode = 0
                        player(3).Frequency = 0
                    End If
                End If
            Else
                player(3).Mode = 0
                player(3).Frequency = 0
            End If
            ' Player 4 mode. A count of 2 with two different values gives frequencies 1, 1, which
            ' is a tie, so the mode is 0.
            If meancount4 > 0 Then
                If meancount4 = 1 Then
                    player(4).Mode = player(4).PlayerAmounts(1)
                    player(4).Frequency = 1
                Else
                    Dim counta As Integer
                    Dim amounts(meancount4 - 1) As Decimal
                    For countara = 0 To meancount4 - 1
                        amounts(countara) = player(4).PlayerAmounts(countara + 1)
                    Next
                    Array.Sort(amounts)
                    counta = 1
                    For countb = 1 To meancount4 - 1
                        If amounts(countb) <> amounts(countb - 1) Then
                            counta = counta + 1
                        End If
                    Next
                    Dim value(counta) As Decimal
                    Dim frequency(counta) As Decimal
                    Dim counte, countc As Integer
                    counte = 0
                    value(counte) = amounts(0)
                    frequency(counte) = 1
                    For countd = 1 To meancount4 - 1
                        If amounts(countd) <> amounts(countd - 1) Then
                            counte = counte + 1
                            value(counte) = amounts(countd)
                            frequency(counte) = 1
                        Else
                            frequency(counte) = frequency(counte) + 1
                        End If
                    Next
                    Dim bimodal As Boolean = False
                    Dim freqtemp As Integer = 0
                    Dim tempcount As Integer = 0
                    For countc = 0 To counta - 1
                        If frequency(countc) > freqtemp Then
                            freqtemp = frequency(countc)
                            bimodal = True
                            tempcount = countc
                        ElseIf frequency(countc) = freqtemp Then
                            bimodal = False
                        End If
                    Next
                    If bimodal = True Then
                        player(4).Mode = value(tempcount)
                        player(4).Frequency = frequency(tempcount)
                    Else
                        player(4).Mode = 0
                        player(4).Frequency = 0
                    End If
                End If
            Else
                player(4).Mode = 0
                player(4).Frequency = 0
            End If
            ' Player 5 mode, using the same three passes over its own sorted copy.
            If meancount5 > 0 Then
                If meancount5 = 1 Then
                    player(5).Mode = player(5).PlayerAmounts(1)
                    player(5).Frequency = 1
                Else
                    Dim counta As Integer
                    Dim amounts(meancount5 - 1) As Decimal
                    For countara = 0 To meancount5 - 1
                        amounts(countara) = player(5).PlayerAmounts(countara + 1)
                    Next
                    Array.Sort(amounts)
                    counta = 1
                    For countb = 1 To meancount5 - 1
                        If amounts(countb) <> amounts(countb - 1) Then
                            counta = counta + 1
                        End If
                    Next
                    Dim value(counta) As Decimal
                    Dim frequency(counta) As Decimal
                    Dim counte, countc As Integer
                    counte = 0
                    value(counte) = amounts(0)
                    frequency(counte) = 1
                    For countd = 1 To meancount5 - 1
                        If amounts(countd) <> amounts(countd - 1) Then
                            counte = counte + 1
                            value(counte) = amounts(countd)
                            frequency(counte) = 1
                        Else
                            frequency(counte) = frequency(counte) + 1
                        End If
                    Next
                    Dim bimodal As Boolean = False
                    Dim freqtemp As Integer = 0
                    Dim tempcount As Integer = 0
                    For countc = 0 To counta - 1
                        If frequency(countc) > freqtemp Then
                            freqtemp = frequency(countc)
                            bimodal = True
                            tempcount = countc
                        ElseIf frequency(countc) = freqtemp Then
                            bimodal = False
                        End If
                    Next
                    If bimodal = True Then
                        player(5).Mode = value(tempcount)
                        player(5).Frequency = frequency(tempcount)
                    Else
                        player(5).Mode = 0
                        player(5).Frequency = 0
                    End If
                End If
            Else
                player(5).Mode = 0
                player(5).Frequency = 0
            End If
            ' Player 6 mode, using the same three passes over its own sorted copy.
            If meancount6 > 0 Then
                If meancount6 = 1 Then
                    player(6).Mode = player(6).PlayerAmounts(1)
                    player(6).Frequency = 1
                Else
                    Dim counta As Integer
                    Dim amounts(meancount6 - 1) As Decimal
                    For countara = 0 To meancount6 - 1
                        amounts(countara) = player(6).PlayerAmounts(countara + 1)
                    Next
                    Array.Sort(amounts)
                    counta = 1
                    For countb = 1 To meancount6 - 1
                        If amounts(countb) <> amounts(countb - 1) Then
                            counta = counta + 1
                        End If
                    Next
                    Dim value(counta) As Decimal
                    Dim frequency(counta) As Decimal
                    Dim counte, countc As Integer
                    counte = 0
                    value(counte) = amounts(0)
                    frequency(counte) = 1
                    For countd = 1 To meancount6 - 1
                        If amounts(countd) <> amounts(countd - 1) Then
                            counte = counte + 1
                            value(counte) = amounts(countd)
                            frequency(counte) = 1
                        Else
                            frequency(counte) = frequency(counte) + 1
                        End If
                    Next
                    Dim bimodal As Boolean = False
                    Dim freqtemp As Integer = 0
                    Dim tempcount As Integer = 0
                    For countc = 0 To counta - 1
                        If frequency(countc) > freqtemp Then
                            freqtemp = frequency(countc)
                            bimodal = True
                            tempcount = countc
                        ElseIf frequency(countc) = freqtemp Then
                            bimodal = False
                        End If
                    Next
                    If bimodal = True Then
                        player(6).Mode = value(tempcount)
                        player(6).Frequency = frequency(tempcount)
                    Else
                        player(6).Mode = 0
                        player(6).Frequency = 0
                    End If
                End If
            Else
                player(6).Mode = 0
                player(6).Frequency = 0
            End If
            ' Player 7 mode, using the same three passes over its own sorted copy.
            If meancount7 > 0 Then
                If meancount7 = 1 Then
                    player(7).Mode = player(7).PlayerAmounts(1)
                    player(7).Frequency = 1
                Else
                    Dim counta As Integer
                    Dim amounts(meancount7 - 1) As Decimal
                    For countara = 0 To meancount7 - 1
                        amounts(countara) = player(7).PlayerAmounts(countara + 1)
                    Next
                    Array.Sort(amounts)
                    counta = 1
                    For countb = 1 To meancount7 - 1
                        If amounts(countb) <> amounts(countb - 1) Then
                            counta = counta + 1
                        End If
                    Next
                    Dim value(counta) As Decimal
                    Dim frequency(counta) As Decimal
                    Dim counte, countc As Integer
                    counte = 0
                    value(counte) = amounts(0)
                    frequency(counte) = 1
                    For countd = 1 To meancount7 - 1
                        If amounts(countd) <> amounts(countd - 1) Then
                            counte = counte + 1
                            value(counte) = amounts(countd)
                            frequency(counte) = 1
                        Else
                            frequency(counte) = frequency(counte) + 1
                        End If
                    Next
                    Dim bimodal As Boolean = False
                    Dim freqtemp As Integer = 0
                    Dim tempcount As Integer = 0
                    For countc = 0 To counta - 1
                        If frequency(countc) > freqtemp Then
                            freqtemp = frequency(countc)
                            bimodal = True
                            tempcount = countc
                        ElseIf frequency(countc) = freqtemp Then
                            bimodal = False
                        End If
                    Next
                    If bimodal = True Then
                        player(7).Mode = value(tempcount)
                        player(7).Frequency = frequency(tempcount)
                    Else
                        player(7).Mode = 0
                        player(7).Frequency = 0
                    End If
                End If
            Else
                player(7).Mode = 0
                player(7).Frequency = 0
            End If
            ' Player 8 mode, using the same three passes over its own sorted copy.
            If meancount8 > 0 Then
                If meancount8 = 1 Then
                    player(8).Mode = player(8).PlayerAmounts(1)
                    player(8).Frequency = 1
                Else
                    Dim counta As Integer
                    Dim amounts(meancount8 - 1) As Decimal
                    For countara = 0 To meancount8 - 1
                        amounts(countara) = player(8).PlayerAmounts(countara + 1)
                    Next
                    Array.Sort(amounts)
                    counta = 1
                    For countb = 1 To meancount8 - 1
                        If amounts(countb) <> amounts(countb - 1) Then
                            counta = counta + 1
                        End If
                    Next
                    Dim value(counta) As Decimal
                    Dim frequency(counta) As Decimal
                    Dim counte, countc As Integer
                    counte = 0
                    value(counte) = amounts(0)
                    frequency(counte) = 1
                    For countd = 1 To meancount8 - 1
                        If amounts(countd) <> amounts(countd - 1) Then
                            counte = counte + 1
                            value(counte) = amounts(countd)
                            frequency(counte) = 1
                        Else
                            frequency(counte) = frequency(counte) + 1
                        End If
                    Next
                    Dim bimodal As Boolean = False
                    Dim freqtemp As Integer = 0
                    Dim tempcount As Integer = 0
                    For countc = 0 To counta - 1
                        If frequency(countc) > freqtemp Then
                            freqtemp = frequency(countc)
                            bimodal = True
                            tempcount = countc
                        ElseIf frequency(countc) = freqtemp Then
                            bimodal = False
                        End If
                    Next
                    If bimodal = True Then
                        player(8).Mode = value(tempcount)
                        player(8).Frequency = frequency(tempcount)
                    Else
                        player(8).Mode = 0
                        player(8).Frequency = 0
                    End If
                End If
            Else
                player(8).Mode = 0
                player(8).Frequency = 0
            End If
            ' Player 9 mode, using the same three passes over its own sorted copy.
            If meancount9 > 0 Then
                If meancount9 = 1 Then
                    player(9).Mode = player(9).PlayerAmounts(1)
                    player(9).Frequency = 1
                Else
                    Dim counta As Integer
                    Dim amounts(meancount9 - 1) As Decimal
                    For countara = 0 To meancount9 - 1
                        amounts(countara) = player(9).PlayerAmounts(countara + 1)
                    Next
                    Array.Sort(amounts)
                    counta = 1
                    For countb = 1 To meancount9 - 1
                        If amounts(countb) <> amounts(countb - 1) Then
                            counta = counta + 1
                        End If
                    Next
                    Dim value(counta) As Decimal
                    Dim frequency(counta) As Decimal
                    Dim counte, countc As Integer
                    counte = 0
                    value(counte) = amounts(0)
                    frequency(counte) = 1
                    For countd = 1 To meancount9 - 1
                        If amounts(countd) <> amounts(countd - 1) Then
                            counte = counte + 1
                            value(counte) = amounts(countd)
                            frequency(counte) = 1
                        Else
                            frequency(counte) = frequency(counte) + 1
                        End If
                    Next
                    Dim bimodal As Boolean = False
                    Dim freqtemp As Integer = 0
                    Dim tempcount As Integer = 0
                    For countc = 0 To counta - 1
                        If frequency(countc) > freqtemp Then
                            freqtemp = frequency(countc)
                            bimodal = True
                            tempcount = countc
                        ElseIf frequency(countc) = freqtemp Then
                            bimodal = False
                        End If
                    Next
                    If bimodal = True Then
                        player(9).Mode = value(tempcount)
                        player(9).Frequency = frequency(tempcount)
                    Else
                        player(9).Mode = 0
                        player(9).Frequency = 0
                    End If
                End If
            Else
                player(9).Mode = 0
                player(9).Frequency = 0
            End If
            ' Player 10 mode. It is the last block, and after it every slot 1 to 10 has Mode and
            ' Frequency set.
            If meancount10 > 0 Then
                If meancount10 = 1 Then
                    player(10).Mode = player(10).PlayerAmounts(1)
                    player(10).Frequency = 1
                Else
                    Dim counta As Integer
                    Dim amounts(meancount10 - 1) As Decimal
                    For countara = 0 To meancount10 - 1
                        amounts(countara) = player(10).PlayerAmounts(countara + 1)
                    Next
                    Array.Sort(amounts)
                    counta = 1
                    For countb = 1 To meancount10 - 1
                        If amounts(countb) <> amounts(countb - 1) Then
                            counta = counta + 1
                        End If
                    Next
                    Dim value(counta) As Decimal
                    Dim frequency(counta) As Decimal
                    Dim counte, countc As Integer
                    counte = 0
                    value(counte) = amounts(0)
                    frequency(counte) = 1
                    For countd = 1 To meancount10 - 1
                        If amounts(countd) <> amounts(countd - 1) Then
                            counte = counte + 1
                            value(counte) = amounts(countd)
                            frequency(counte) = 1
                        Else
                            frequency(counte) = frequency(counte) + 1
                        End If
                    Next
                    Dim bimodal As Boolean = False
                    Dim freqtemp As Integer = 0
                    Dim tempcount As Integer = 0
                    For countc = 0 To counta - 1
                        If frequency(countc) > freqtemp Then
                            freqtemp = frequency(countc)
                            bimodal = True
                            tempcount = countc
                        ElseIf frequency(countc) = freqtemp Then
                            bimodal = False
                        End If
                    Next
                    If bimodal = True Then
                        player(10).Mode = value(tempcount)
                        player(10).Frequency = frequency(tempcount)
                    Else
                        player(10).Mode = 0
                        player(10).Frequency = 0
                    End If
                End If
            Else
                player(10).Mode = 0
                player(10).Frequency = 0
            End If
            '
            'Get players standard deviation
            '
            Dim sampletotal As Decimal = 0
            ' sampletotal and samplesqtotal hold the sum and the sum of squares for one player at
            ' a time. They are reset to zero before each following player's block.
            Dim samplesqtotal As Decimal = 0
            If meancount1 > 0 Then
                For counta = 1 To meancount1
                    sampletotal = sampletotal + player(1).PlayerAmounts(counta)
                    samplesqtotal = samplesqtotal + (player(1).PlayerAmounts(counta) * player(1).PlayerAmounts(counta))
                Next
                ' Squaring the sum gives the shortcut form of the sample variance, (sum of squares
                ' - sum² / n) / (n - 1). Example: 2, 4, 6 give sum 12 and squares 56. Then 144 / 3
                ' = 48, and (56 - 48) / 2 = 4, so the deviation is 2.
                sampletotal = sampletotal * sampletotal
                ' The positive check skips sets of equal amounts and any single amount, because n
                ' = 1 makes the numerator 0. That keeps the n - 1 divisor from being zero, and
                ' StandardDeviation is then left unassigned. Math.Sqrt takes a Double, so the
                ' Decimal expression is converted before the root is taken.
                If (samplesqtotal - (sampletotal / meancount1)) > 0 Then
                    player(1).StandardDeviation = Math.Sqrt((samplesqtotal - (sampletotal / meancount1)) / (meancount1 - 1))
                End If
            End If
            ' The reset keeps player 1's sums out of player 2's result.
            sampletotal = 0
            samplesqtotal = 0
            If meancount2 > 0 Then
                ' Player 2 deviation. Amounts 1 and 3 give sum 4, squares 10, 16 / 2 = 8, and (10
                ' - 8) / 1 = 2, so the deviation is √2, about 1.41.
                For counta = 1 To meancount2
                    sampletotal = sampletotal + player(2).PlayerAmounts(counta)
                    samplesqtotal = samplesqtotal + (player(2).PlayerAmounts(counta) * player(2).PlayerAmounts(counta))
                Next
                sampletotal = sampletotal * sampletotal
                If (samplesqtotal - (sampletotal / meancount2)) > 0 Then
                    player(2).StandardDeviation = Math.Sqrt((samplesqtotal - (sampletotal / meancount2)) / (meancount2 - 1))
                End If
            End If
            sampletotal = 0
            samplesqtotal = 0
            If meancount3 > 0 Then
                ' Player 3 deviation, over indices 1 to its count only.
                For counta = 1 To meancount3
                    sampletotal = sampletotal + player(3).PlayerAmounts(counta)
                    samplesqtotal = samplesqtotal + (player(3).PlayerAmounts(counta) * player(3).PlayerAmounts(counta))
                Next
                sampletotal = sampletotal * sampletotal
                If (samplesqtotal - (sampletotal / meancount3)) > 0 Then
                    player(3).StandardDeviation = Math.Sqrt((samplesqtotal - (sampletotal / meancount3)) / (meancount3 - 1))
                End If
            End If
            sampletotal = 0
            samplesqtotal = 0
            If meancount4 > 0 Then
                ' Player 4 deviation. Amounts 7, 7, 7 give 147 - 441 / 3 = 0, so no deviation is
                ' assigned.
                For counta = 1 To meancount4
                    sampletotal = sampletotal + player(4).PlayerAmounts(counta)
                    samplesqtotal = samplesqtotal + (player(4).PlayerAmounts(counta) * player(4).PlayerAmounts(counta))
                Next
                sampletotal = sampletotal * sampletotal
                If (samplesqtotal - (sampletotal / meancount4)) > 0 Then
                    player(4).StandardDeviation = Math.Sqrt((samplesqtotal - (sampletotal / meancount4)) / (meancount4 - 1))
                End If
            End If
            sampletotal = 0
            samplesqtotal = 0
            If meancount5 > 0 Then
                ' Player 5 deviation, computed the same way.
                For counta = 1 To meancount5
                    sampletotal = sampletotal + player(5).PlayerAmounts(counta)
                    samplesqtotal = samplesqtotal + (player(5).PlayerAmounts(counta) * player(5).PlayerAmounts(counta))
                Next
                sampletotal = sampletotal * sampletotal
                If (samplesqtotal - (sampletotal / meancount5)) > 0 Then
                    player(5).StandardDeviation = Math.Sqrt((samplesqtotal - (sampletotal / meancount5)) / (meancount5 - 1))
                End If
            End If
            sampletotal = 0
            samplesqtotal = 0
            If meancount6 > 0 Then
                ' Player 6 deviation, computed the same way.
                For counta = 1 To meancount6
                    sampletotal = sampletotal + player(6).PlayerAmounts(counta)
                    samplesqtotal = samplesqtotal + (player(6).PlayerAmounts(counta) * player(6).PlayerAmounts(counta))
                Next
                sampletotal = sampletotal * sampletotal
                If (samplesqtotal - (sampletotal / meancount6)) > 0 Then
                    player(6).StandardDeviation = Math.Sqrt((samplesqtotal - (sampletotal / meancount6)) / (meancount6 - 1))
                End If
            End If
            sampletotal = 0
            samplesqtotal = 0
            If meancount7 > 0 Then
                ' Player 7 deviation, computed the same way.
                For counta = 1 To meancount7
                    sampletotal = sampletotal + player(7).PlayerAmounts(counta)
                    samplesqtotal = samplesqtotal + (player(7).PlayerAmounts(counta) * player(7).PlayerAmounts(counta))
                Next
                sampletotal = sampletotal * sampletotal
                If (samplesqtotal - (sampletotal / meancount7)) > 0 Then
                    player(7).StandardDeviation = Math.Sqrt((samplesqtotal - (sampletotal / meancount7)) / (meancount7 - 1))
                End If
            End If
            sampletotal = 0
            samplesqtotal = 0
            If meancount8 > 0 Then
                ' Player 8 deviation, computed the same way.
                For counta = 1 To meancount8
                    sampletotal = sampletotal + player(8).PlayerAmounts(counta)
                    samplesqtotal = samplesqtotal + (player(8).PlayerAmounts(counta) * player(8).PlayerAmounts(counta))
                Next
                sampletotal = sampletotal * sampletotal
                If (samplesqtotal - (sampletotal / meancount8)) > 0 Then
                    player(8).StandardDeviation = Math.Sqrt((samplesqtotal - (sampletotal / meancount8)) / (meancount8 - 1))
                End If
            End If
            sampletotal = 0
            samplesqtotal = 0
            If meancount9 > 0 Then
                ' Player 9 deviation, computed the same way.
                For counta = 1 To meancount9
                    sampletotal = sampletotal + player(9).PlayerAmounts(counta)
                    samplesqtotal = samplesqtotal + (player(9).PlayerAmounts(counta) * player(9).PlayerAmounts(counta))
                Next
                sampletotal = sampletotal * sampletotal
                If (samplesqtotal - (sampletotal / meancount9)) > 0 Then
                    player(9).StandardDeviation = Math.Sqrt((samplesqtotal - (sampletotal / meancount9)) / (meancount9 - 1))
                End If
            End If
            sampletotal = 0
            samplesqtotal = 0
            If meancount10 > 0 Then
                ' Player 10 deviation. This is the last statistic worked out before drawing
                ' starts.
                For counta = 1 To meancount10
                    sampletotal = sampletotal + player(10).PlayerAmounts(counta)
                    samplesqtotal = samplesqtotal + (player(10).PlayerAmounts(counta) * player(10).PlayerAmounts(counta))
                Next
                sampletotal = sampletotal * sampletotal
                If (samplesqtotal - (sampletotal / meancount10)) > 0 Then
                    player(10).StandardDeviation = Math.Sqrt((samplesqtotal - (sampletotal / meancount10)) / (meancount10 - 1))
                End If
            End If
            '
            'Draw the graph
            '
            Dim maximum As Decimal = 0
            ' Both extremes start at 0, so the axis range always contains zero; when every
            ' statistic is positive, minimum stays 0. The scan covers all MaxPlayers slots,
            ' including nameless ones, before compaction. Because maximum stays at or above 0 and
            ' minimum at or below 0, the ElseIf never skips a needed update.
            Dim minimum As Decimal = 0
            For countmm = 1 To MaxPlayers
                If player(countmm).Mean > maximum Then
                    maximum = player(countmm).Mean
                ElseIf player(countmm).Mean < minimum Then
                    minimum = player(countmm).Mean
                End If
                If player(countmm).Mode > maximum Then
                    maximum = player(countmm).Mode
                ElseIf player(countmm).Mode < minimum Then
                    minimum = player(countmm).Mode
                End If
                If player(countmm).Median > maximum Then
                    maximum = player(countmm).Median
                ElseIf player(countmm).Median < minimum Then
                    minimum = player(countmm).Median
                End If
                If player(countmm).StandardDeviation > maximum Then
                    maximum = player(countmm).StandardDeviation
                ElseIf player(countmm).StandardDeviation < minimum Then
                    minimum = player(countmm).StandardDeviation
                End If
            Next
            ' The axis spans 14 equal steps of portion units, from amountfinish up to amountstart.
            ' Example: maximum 20.5 and minimum 0 give start 21, finish -1 and difference 22. Then
            ' portion = Int(22 / 14) + 1 = 2, and start is recomputed below as -1 + 2 × 14 = 27.
            Dim amountstart As Integer = Int(maximum) + 1
            ' Int floors, so a minimum of -3.5 gives -4 - 1 = -5. Since minimum never exceeds 0,
            ' amountfinish is at most -1, so zero always lies above the bottom of the axis.
            Dim amountfinish As Integer = (Int(minimum) - 1)
            Dim amountdifference As Decimal = amountstart + (amountfinish * -1)
            Dim portion As Integer = Int(amountdifference / 14) + 1
            ' Rebuilding the top from the bottom makes every step exactly portion units. Fourteen
            ' steps of 20 units then fill the axis between y 251 and y 531.
            amountstart = amountfinish + (portion * 14)
            Dim x0, x1, x2, x3, y0, y1, y2, y3 As Integer
            ' y0 is the baseline of the plot and x0 the origin for player positions. Every
            ' coordinate here is in the Graphics object's page units.
            y0 = 531
            x0 = 210
            ' The season title and period sit at fixed positions at the top of the page.
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).Title, FontTitle, SolidBrush, 445, 10)
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).Period, FontTitle, SolidBrush, 480, 30)
            ' The logo is drawn only when LogoOnOff is "y" or "Y". LoadLogo runs first so that
            ' LogoPicture holds an image before it is drawn into a 120 by 120 box.
            If Seasons(ActiveSeasonNo).LogoOnOff = "y" Or Seasons(ActiveSeasonNo).LogoOnOff = "Y" Then
                LoadLogo()
                e.Graphics.DrawImage(LogoPicture.Image, 505, 60, 120, 120)
            End If
            'draw amounts frame
            e.Graphics.FillRectangle(SolidBrush, 190, 200, 2, 390)
            ' Together with the rectangle above, these filled rectangles form the outer frame from
            ' x 190 to 942 and y 200 to 592.
            e.Graphics.FillRectangle(SolidBrush, 190, 200, 750, 2)
            e.Graphics.FillRectangle(SolidBrush, 940, 200, 2, 390)
            e.Graphics.FillRectangle(SolidBrush, 190, 590, 752, 2)
            e.Graphics.DrawString("Bar Chart Showing The Descriptive Statistics", FontTitle, SolidBrush, 405, 205)
            ' The legend labels are listed here; the coloured swatches below sit beside them at
            ' matching rows, and the same brushes colour the bars.
            e.Graphics.DrawString("Mean", FontColHead, SolidBrush, 885, 210)
            e.Graphics.DrawString("Median", FontColHead, SolidBrush, 885, 220)
            e.Graphics.DrawString("Mode", FontColHead, SolidBrush, 885, 230)
            e.Graphics.DrawString("Std. Dev.", FontColHead, SolidBrush, 885, 240)
            e.Graphics.FillRectangle(SolidBrushRed, 850, 217, 35, 2)
            e.Graphics.FillRectangle(SolidBrushBlue, 850, 225, 35, 2)
            e.Graphics.FillRectangle(SolidBrushGreen, 850, 235, 35, 2)
            e.Graphics.FillRectangle(SolidBrushOrange, 850, 245, 35, 2)
            ' These four rectangles draw the box around the legend.
            e.Graphics.FillRectangle(SolidBrush, 845, 209, 2, 47)
            e.Graphics.FillRectangle(SolidBrush, 845, 209, 90, 2)
            e.Graphics.FillRectangle(SolidBrush, 845, 255, 90, 2)
            e.Graphics.FillRectangle(SolidBrush, 933, 209, 2, 48)
            ' The value-axis caption is drawn one letter per line, 10 units apart, so it reads
            ' vertically.
            e.Graphics.DrawString("A", FontSubTitle, SolidBrush, 205, 351)
            e.Graphics.DrawString("m", FontSubTitle, SolidBrush, 205, 361)
            e.Graphics.DrawString("o", FontSubTitle, SolidBrush, 205, 371)
            e.Graphics.DrawString("u", FontSubTitle, SolidBrush, 205, 381)
            e.Graphics.DrawString("n", FontSubTitle, SolidBrush, 205, 391)
            e.Graphics.DrawString("t", FontSubTitle, SolidBrush, 205, 401)
            e.Graphics.DrawString("s", FontSubTitle, SolidBrush, 205, 411)
            'draw players frame
            e.Graphics.DrawString("Players", FontSubTitle, SolidBrush, 555, 560)
            ' This draws the vertical value axis from y 251 to 533, with a wider tick at the top.
            e.Graphics.FillRectangle(SolidBrush, 240, 251, 2, 282)
            e.Graphics.FillRectangle(SolidBrush, 237, 251, 9, 2)
            ' Short ticks every 20 units, from 271 to 531, mark the 14 steps, and each step is
            ' portion amount units.
            e.Graphics.FillRectangle(SolidBrush, 237, 271, 3, 2)
            e.Graphics.FillRectangle(SolidBrush, 237, 291, 3, 2)
            e.Graphics.FillRectangle(SolidBrush, 237, 311, 3, 2)
            e.Graphics.FillRectangle(SolidBrush, 237, 331, 3, 2)
            e.Graphics.FillRectangle(SolidBrush, 237, 351, 3, 2)
            e.Graphics.FillRectangle(SolidBrush, 237, 371, 3, 2)
            e.Graphics.FillRectangle(SolidBrush, 237, 391, 3, 2)
            e.Graphics.FillRectangle(SolidBrush, 237, 411, 3, 2)
            e.Graphics.FillRectangle(SolidBrush, 237, 431, 3, 2)
            e.Graphics.FillRectangle(SolidBrush, 237, 451, 3, 2)
            e.Graphics.FillRectangle(SolidBrush, 237, 471, 3, 2)
            e.Graphics.FillRectangle(SolidBrush, 237, 491, 3, 2)
            e.Graphics.FillRectangle(SolidBrush, 237, 511, 3, 2)
            e.Graphics.FillRectangle(SolidBrush, 237, 531, 3, 2)
            ' This draws the horizontal base line along y0 from x 237 to 907.
            e.Graphics.FillRectangle(SolidBrush, 237, y0, 670, 2)
            ' Named players are copied down into slots 1 to count, keeping their order. A write to
            ' slot count never overwrites an unread slot, because count never exceeds counta. Only
            ' the five drawn fields move, and slots above count keep old data that the drawing
            ' loops never read.
            Dim count As Integer = 0
            For counta = 1 To MaxPlayers
                If player(counta).PlayerName <> "" Then
                    count = count + 1
                    player(count).PlayerName = player(counta).PlayerName
                    player(count).Mean = player(counta).Mean
                    player(count).Median = player(counta).Median
                    player(count).Mode = player(counta).Mode
                    player(count).StandardDeviation = player(counta).StandardDeviation
                End If
            Next
            ' The spacing divides 740 units among count + 1 gaps. Example: 4 players give Int(740
            ' / 5) = 148, which puts ticks at 358, 506, 654 and 802. With no named players, count
            ' is 0 and the drawing loops do nothing.
            Dim xmultiplier As Integer = Int(740 / (count + 1))
            'draw player name and vertical lines in table
            For counta = 1 To count
                e.Graphics.FillRectangle(SolidBrush, x0 + (xmultiplier * counta), y0, 2, 5)
                ' Each name is moved left about two units per character plus 5, so it sits roughly
                ' centred under its tick.
                e.Graphics.DrawString(player(counta).PlayerName, New Font("Arial", 7, FontStyle.Bold), SolidBrush, (x0 + (xmultiplier * counta)) - (player(counta).PlayerName.Length * 2) - 5, y0 + 10)
            Next
            'draw end vertical line in table
            e.Graphics.FillRectangle(SolidBrush, 907, y0 - 4, 2, 9)
            ' Axis labels mark every second step, 40 units apart, from amountfinish at y0 up to
            ' amountstart at y0 - 280, each drawn 4 units above its tick. A negative value is
            ' shown in parentheses: -1 becomes "(1)" once its leading minus sign is removed.
            Dim number As Integer = amountfinish
            ' The Integer is converted to String implicitly, so that Remove and Length can work on
            ' its text.
            Dim word As String = number
            If number < 0 Then
                word = word.Remove(0, 1)
                Dim newstring As String = word
                word = "(" & newstring & ")"
            End If
            length = word.Length
            ' 233 - length × 4 moves longer labels further left, so their ends line up near the
            ' axis at x 240.
            e.Graphics.DrawString(word, New Font("Arial", 7, FontStyle.Regular), SolidBrush, 233 - (length * 4), y0 - 4)
            ' This label sits two steps up. With finish -1 and portion 2 it reads 3.
            number = amountfinish + (portion * 2)
            word = number
            If number < 0 Then
                word = word.Remove(0, 1)
                Dim newstring As String = word
                word = "(" & newstring & ")"
            End If
            length = word.Length
            e.Graphics.DrawString(word, New Font("Arial", 7, FontStyle.Regular), SolidBrush, 233 - (length * 4), y0 - 44)
            ' This label sits four steps up. In the same example it reads 7.
            number = amountfinish + (portion * 4)
            word = number
            If number < 0 Then
                word = word.Remove(0, 1)
                Dim newstring As String = word
                word = "(" & newstring & ")"
            End If
            length = word.Length
            e.Graphics.DrawString(word, New Font("Arial", 7, FontStyle.Regular), SolidBrush, 233 - (length * 4), y0 - 84)
            ' This label sits six steps up and reads 11 in the example.
            number = amountfinish + (portion * 6)
            word = number
            If number < 0 Then
                word = word.Remove(0, 1)
                Dim newstring As String = word
                word = "(" & newstring & ")"
            End If
            length = word.Length
            e.Graphics.DrawString(word, New Font("Arial", 7, FontStyle.Regular), SolidBrush, 233 - (length * 4), y0 - 124)
            ' This label sits eight steps up and reads 15 in the example.
            number = amountfinish + (portion * 8)
            word = number
            If number < 0 Then
                word = word.Remove(0, 1)
                Dim newstring As String = word
                word = "(" & newstring & ")"
            End If
            length = word.Length
            e.Graphics.DrawString(word, New Font("Arial", 7, FontStyle.Regular), SolidBrush, 233 - (length * 4), y0 - 164)
            ' This label sits ten steps up and reads 19 in the example.
            number = amountfinish + (portion * 10)
            word = number
            If number < 0 Then
                word = word.Remove(0, 1)
                Dim newstring As String = word
                word = "(" & newstring & ")"
            End If
            length = word.Length
            e.Graphics.DrawString(word, New Font("Arial", 7, FontStyle.Regular), SolidBrush, 233 - (length * 4), y0 - 204)
            ' This label sits twelve steps up and reads 23 in the example.
            number = amountfinish + (portion * 12)
            word = number
            If number < 0 Then
                word = word.Remove(0, 1)
                Dim newstring As String = word
                word = "(" & newstring & ")"
            End If
            length = word.Length
            e.Graphics.DrawString(word, New Font("Arial", 7, FontStyle.Regular), SolidBrush, 233 - (length * 4), y0 - 244)
            ' The top label uses the recomputed amountstart, finish + 14 portions, which is 27 in
            ' the example.
            number = amountstart
            word = number
            If number < 0 Then
                word = word.Remove(0, 1)
                Dim newstring As String = word
                word = "(" & newstring & ")"
            End If
            length = word.Length
            e.Graphics.DrawString(word, New Font("Arial", 7, FontStyle.Regular), SolidBrush, 233 - (length * 4), y0 - 284)
            'get zero line y position
            Dim counting As Integer = 0
            ' The loop finds the first step whose value is above zero and stops at 14 at the
            ' latest. With finish -1 and portion 2, step 0 is -1 and step 1 is 1, so zeropos = 1.
            While Not ((0 < (amountfinish + (counting * portion))) Or (counting = 14))
                counting = counting + 1
            End While
            Dim zeropos As Integer = counting
            Dim yheight As Integer = 20
            ' amountdifference is reused to hold the value at step zeropos, measured in steps. The
            ' next line moves back from that tick by this fraction. In the example (-1 + 2) / 2 =
            ' 0.5, so zeropointer = 531 - 20 + 10 = 521. The formula reduces to y0 + finish /
            ' portion × 20, which is the position of amount zero.
            amountdifference = ((amountfinish + (zeropos * portion)) / portion)
            Dim zeropointer As Decimal = y0 - (zeropos * yheight) + (amountdifference * yheight)
            ' The label and the dotted line, made of 2-unit dashes every 3 units from x 240 to
            ' 906, mark the zero level that every bar grows from.
            e.Graphics.DrawString("zero", New Font("Arial", 7, FontStyle.Regular), SolidBrush, 906, zeropointer - 6)
            For counta = 240 To 906 Step 3
                e.Graphics.FillRectangle(SolidBrush, counta, zeropointer, 2, 1)
            Next
            '
            'Draw bars for mean
            '
            yheight = 20
            ' newpos steps along the player ticks. Each player's four 10-wide bars sit side by
            ' side from newpos - 20 to newpos + 20, in the order mean, median, mode, standard
            ' deviation.
            Dim newpos As Decimal = x0 + xmultiplier
            For counta = 1 To count
                Dim x As Decimal
                Dim y As Integer
                ' The scale is 20 units per portion. A positive bar has its top at zeropointer
                ' minus its height and reaches down to the zero line, while a negative bar starts
                ' at the zero line and reaches down. x holds the top edge and y the height.
                ' Example: with portion 2, a mean of 20 gives height 200 and top 521 - 200 = 321.
                If player(counta).Mean < 0 Then
                    x = zeropointer
                    ' The height is assigned to an Integer, so a fractional height is rounded. A
                    ' mean of -3 with portion 2 gives a bar 30 units tall below the line.
                    y = (yheight / portion * player(counta).Mean * -1)
                ElseIf player(counta).Mean > 0 Then
                    x = zeropointer - (yheight / portion * player(counta).Mean)
                    y = (yheight / portion * player(counta).Mean)
                Else
                    ' A zero value is drawn as a 1-unit sliver, so the slot still shows on the
                    ' page.
                    x = zeropointer
                    y = 1
                End If
                e.Graphics.FillRectangle(SolidBrushRed, newpos - 20, x, 10, y)
                newpos = newpos + xmultiplier
            Next
            '
            'Draw bars for median
            '
            yheight = 20
            ' newpos goes back to the first player tick before the next statistic is drawn.
            newpos = x0 + xmultiplier
            For counta = 1 To count
                Dim x As Decimal
                Dim y As Integer
                ' Median bars use the same scaling as the mean bars, placed 10 units to the right.
                If player(counta).Median < 0 Then
                    x = zeropointer
                    y = (yheight / portion * player(counta).Median * -1)
                ElseIf player(counta).Median > 0 Then
                    x = zeropointer - (yheight / portion * player(counta).Median)
                    y = (yheight / portion * player(counta).Median)
                Else
                    x = zeropointer
                    y = 1
                End If
                e.Graphics.FillRectangle(SolidBrushBlue, newpos - 10, x, 10, y)
                newpos = newpos + xmultiplier
            Next
            '
            'Draw bars for mode
            '
            yheight = 20
            newpos = x0 + xmultiplier
            For counta = 1 To count
                Dim x As Decimal
                Dim y As Integer
                ' A mode of 0, including the case with no unique mode, shows as the 1-unit green
                ' sliver.
                If player(counta).Mode < 0 Then
                    x = zeropointer
                    y = (yheight / portion * player(counta).Mode * -1)
                ElseIf player(counta).Mode > 0 Then
                    x = zeropointer - (yheight / portion * player(counta).Mode)
                    y = (yheight / portion * player(counta).Mode)
                Else
                    x = zeropointer
                    y = 1
                End If
                e.Graphics.FillRectangle(SolidBrushGreen, newpos, x, 10, y)
                newpos = newpos + xmultiplier
            Next
            '
            'Draw bars for standard deviation
            '
            yheight = 20
            newpos = x0 + xmultiplier
            For counta = 1 To count
                Dim x As Decimal
                Dim y As Integer
                ' Math.Sqrt never returns a negative value, so standard deviation bars only take
                ' the positive or zero branches.
                If player(counta).StandardDeviation < 0 Then
                    x = zeropointer
                    y = (yheight / portion * player(counta).StandardDeviation * -1)
                ElseIf player(counta).StandardDeviation > 0 Then
                    x = zeropointer - (yheight / portion * player(counta).StandardDeviation)
                    y = (yheight / portion * player(counta).StandardDeviation)
                Else
                    x = zeropointer
                    y = 1
                End If
                e.Graphics.FillRectangle(SolidBrushOrange, newpos + 10, x, 10, y)
                newpos = newpos + xmultiplier
            Next
        Catch
            ' Any exception while gathering, computing or drawing lands here, such as a
            ' non-numeric amount or an index past an array bound. Whatever was already drawn stays
            ' on the page. When ChangeMade is True, the message also suggests saving the changes.
            If ChangeMade = True Then
                MsgBox("This report is not currently available. Try saving the changes made.")
            Else
                MsgBox("This report is not currently available.")
            End If
        End Try
    End Sub

End Class
