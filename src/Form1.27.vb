' Prints a one-page line graph that compares the players' descriptive statistics for the active
' season, by handling the PrintPage event of PrintReport3 on Form1. The handler first copies each
' named player's non-blank event amounts from Seasons(ActiveSeasonNo) into slots 1 to 10 of a
' local ReportDetails array. It then computes each slot's mean, median, mode with its frequency,
' and sample standard deviation. Next it takes the lowest and highest of all those statistics to
' pick a 14-tick vertical scale. It draws the title, the optional logo, the frame, the legend and
' the axes, moves the players that had amounts to the front of the array, and plots four coloured
' series across them. Nothing is kept between calls: each page is recomputed from the season data,
' and any exception along the way stops the drawing and shows a message box instead.
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs each time the PrintReport3 document asks for a page. Everything is rebuilt from
    ''' Seasons(ActiveSeasonNo) on every call. Nothing here sets e.HasMorePages, so the graph is
    ''' always one page.
    ''' </summary>
    Public Sub PrintReport3_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintReport3.PrintPage
        Dim k As Integer
        ' TextColour paints all text and also every frame, axis, tick and dashed-line rectangle.
        ' The four line-graph brushes are each tied to one statistic through the legend further
        ' down.
        Dim TextColour As New SolidBrush(Color.Black)
        Dim BackgroundColour As New SolidBrush(Color.White)
        ' The series colours match the legend: red for mean, green for mode, blue for median and
        ' orange for standard deviation.
        Dim LineGraphSolidColour1 As New SolidBrush(Color.Red)
        Dim LineGraphSolidColour2 As New SolidBrush(Color.Green)
        Dim LineGraphSolidColour3 As New SolidBrush(Color.Blue)
        Dim LineGraphSolidColour4 As New SolidBrush(Color.Orange)


        ' Size 12 bold is used for the title, period and graph heading, size 10 bold for the axis
        ' captions, and size 8 regular for the legend. Tick labels, player names and point markers
        ' use fonts created inline at the draw call.
        Dim FormatText1 As New Font("Arial", 12, FontStyle.Bold)
        Dim FormatText2 As New Font("Arial", 10, FontStyle.Bold)
        Dim FormatText3 As New Font("Arial", 8, FontStyle.Regular)

        Dim eventNo, i, playerNo As Integer
        Dim minimum, maximum As Decimal
        Dim size As Integer
        Dim Value As Integer

        ' tempValue holds a sorted, 0-based copy of one player's amounts for the median and mode.
        ' tempNumberOfPlayers and tempFrequency are parallel arrays: tempNumberOfPlayers holds
        ' each distinct amount and tempFrequency holds how many times that amount occurs.
        Dim tempValue() As Decimal
        Dim tempNumberOfPlayers() As Decimal
        Dim tempFrequency() As Decimal
        Dim number As Integer
        Dim tempNo As Decimal
        Dim sumValue As Decimal
        Dim found As Boolean

        ' These are the graph layout values. hPointer and vNegPointer are the pixel origin: the x
        ' from which players are spaced and the y of the bottom axis line. count is the value
        ' covered by one 20-pixel tick, and count2 is that pixel height. vaPointer is the y of the
        ' zero line, and vaPointer2 steps across the players' x positions.
        Dim xPointer As Integer
        Dim numberOfIncrements As Integer
        Dim count As Integer
        Dim count2 As Integer
        Dim vaPointer As Decimal
        Dim vaPointer2 As Decimal
        Dim hPointer As Integer
        Dim vNegPointer As Integer
        Dim increment As Decimal
        Dim j As Integer
        Dim labelValue As Integer
        Dim tempString As String
        Dim tempString2 As String

        ' Each player column has a running total and a counter. The counter also serves as the
        ' next 1-based write index into that player's PlayerAmounts.
        Dim Player1Amount As Decimal
        Dim Player1Count As Integer

        Dim Player2Amount As Decimal
        Dim Player2Count As Integer

        Dim Player3Amount As Decimal
        Dim Player3Count As Integer

        Dim Player4Amount As Decimal
        Dim Player4Count As Integer

        Dim Player5Amount As Decimal
        Dim Player5Count As Integer

        Dim Player6Amount As Decimal
        Dim Player6Count As Integer

        Dim Player7Amount As Decimal
        Dim Player7Count As Integer

        Dim Player8Amount As Decimal
        Dim Player8Count As Integer

        Dim Player9Amount As Decimal
        Dim Player9Count As Integer

        Dim Player10Amount As Decimal
        Dim Player10Count As Integer


        ' Slots 1 to 10 match the season's Player1 to Player10 columns, and slot 0 is never
        ' filled. Each slot gathers one player's amounts and name plus the Mean, Median, Mode,
        ' Frequency and StandardDeviation computed below.
        Dim ReportDetails(10) As DefinitionModule.ReportDetails

        ' Any exception from here to the end of the drawing is caught below and reported with a
        ' message box instead of the rest of the graph. One example is an amount string that CDec
        ' can't convert.
        Try


            ' Each player gets a fresh PlayerAmounts array with upper bound MaxEvents, set to
            ' zero. Only indices 1 to that player's count are filled later, and index 0 stays
            ' unused.
            For playerNo = 1 To MaxPlayers
                ReDim ReportDetails(playerNo).PlayerAmounts(MaxEvents)
                For i = 1 To MaxEvents
                    ReportDetails(playerNo).PlayerAmounts(i) = 0
                Next
            Next

            ' The totals and counters must start at zero, because the event loop only ever adds to
            ' them.
            Player1Amount = 0
            Player2Amount = 0
            Player3Amount = 0
            Player4Amount = 0
            Player5Amount = 0
            Player6Amount = 0
            Player7Amount = 0
            Player8Amount = 0
            Player9Amount = 0
            Player10Amount = 0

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

            ' Walks every event of the active season. An amount counts only when the player column
            ' has a name and the event's amount string isn't empty. Blank entries are therefore
            ' skipped entirely rather than treated as zero.
            For eventNo = 1 To Seasons(ActiveSeasonNo).NoOfEvents

                ' Amounts are held as text. CDec converts the value for the running total, and the
                ' same string is assigned straight into PlayerAmounts. PlayerAmounts is indexed by
                ' how many amounts this player has so far, not by event number: amounts only in
                ' events 1 and 3 land in PlayerAmounts(1) and PlayerAmounts(2). The name is copied
                ' only here, so a player with no amounts keeps an empty PlayerName.
                If (Seasons(ActiveSeasonNo).PlayersNames.Player1 <> "" And Seasons(ActiveSeasonNo).Events(eventNo).Player1Amount <> "") Then
                    Player1Amount = Player1Amount + CDec(Seasons(ActiveSeasonNo).Events(eventNo).Player1Amount)
                    Player1Count = Player1Count + 1
                    ReportDetails(1).PlayerAmounts(Player1Count) = Seasons(ActiveSeasonNo).Events(eventNo).Player1Amount
                    ReportDetails(1).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player1
                End If
                ' Player columns 2 to 10 follow the same rule, each writing into its own slot with
                ' its own total and counter.
                If (Seasons(ActiveSeasonNo).PlayersNames.Player2 <> "" And Seasons(ActiveSeasonNo).Events(eventNo).Player2Amount <> "") Then
                    Player2Amount = Player2Amount + CDec(Seasons(ActiveSeasonNo).Events(eventNo).Player2Amount)
                    Player2Count = Player2Count + 1
                    ReportDetails(2).PlayerAmounts(Player2Count) = Seasons(ActiveSeasonNo).Events(eventNo).Player2Amount
                    ReportDetails(2).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player2
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player3 <> "" And Seasons(ActiveSeasonNo).Events(eventNo).Player3Amount <> "") Then
                    Player3Amount = Player3Amount + CDec(Seasons(ActiveSeasonNo).Events(eventNo).Player3Amount)
                    Player3Count = Player3Count + 1
                    ReportDetails(3).PlayerAmounts(Player3Count) = Seasons(ActiveSeasonNo).Events(eventNo).Player3Amount
                    ReportDetails(3).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player3
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player4 <> "" And Seasons(ActiveSeasonNo).Events(eventNo).Player4Amount <> "") Then
                    Player4Amount = Player4Amount + CDec(Seasons(ActiveSeasonNo).Events(eventNo).Player4Amount)
                    Player4Count = Player4Count + 1
                    ReportDetails(4).PlayerAmounts(Player4Count) = Seasons(ActiveSeasonNo).Events(eventNo).Player4Amount
                    ReportDetails(4).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player4
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player5 <> "" And Seasons(ActiveSeasonNo).Events(eventNo).Player5Amount <> "") Then
                    Player5Amount = Player5Amount + CDec(Seasons(ActiveSeasonNo).Events(eventNo).Player5Amount)
                    Player5Count = Player5Count + 1
                    ReportDetails(5).PlayerAmounts(Player5Count) = Seasons(ActiveSeasonNo).Events(eventNo).Player5Amount
                    ReportDetails(5).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player5
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player6 <> "" And Seasons(ActiveSeasonNo).Events(eventNo).Player6Amount <> "") Then
                    Player6Amount = Player6Amount + CDec(Seasons(ActiveSeasonNo).Events(eventNo).Player6Amount)
                    Player6Count = Player6Count + 1
                    ReportDetails(6).PlayerAmounts(Player6Count) = Seasons(ActiveSeasonNo).Events(eventNo).Player6Amount
                    ReportDetails(6).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player6
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player7 <> "" And Seasons(ActiveSeasonNo).Events(eventNo).Player7Amount <> "") Then
                    Player7Amount = Player7Amount + CDec(Seasons(ActiveSeasonNo).Events(eventNo).Player7Amount)
                    Player7Count = Player7Count + 1
                    ReportDetails(7).PlayerAmounts(Player7Count) = Seasons(ActiveSeasonNo).Events(eventNo).Player7Amount
                    ReportDetails(7).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player7
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player8 <> "" And Seasons(ActiveSeasonNo).Events(eventNo).Player8Amount <> "") Then
                    Player8Amount = Player8Amount + CDec(Seasons(ActiveSeasonNo).Events(eventNo).Player8Amount)
                    Player8Count = Player8Count + 1
                    ReportDetails(8).PlayerAmounts(Player8Count) = Seasons(ActiveSeasonNo).Events(eventNo).Player8Amount
                    ReportDetails(8).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player8
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player9 <> "" And Seasons(ActiveSeasonNo).Events(eventNo).Player9Amount <> "") Then
                    Player9Amount = Player9Amount + CDec(Seasons(ActiveSeasonNo).Events(eventNo).Player9Amount)
                    Player9Count = Player9Count + 1
                    ReportDetails(9).PlayerAmounts(Player9Count) = Seasons(ActiveSeasonNo).Events(eventNo).Player9Amount
                    ReportDetails(9).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player9
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player10 <> "" And Seasons(ActiveSeasonNo).Events(eventNo).Player10Amount <> "") Then
                    Player10Amount = Player10Amount + CDec(Seasons(ActiveSeasonNo).Events(eventNo).Player10Amount)
                    Player10Count = Player10Count + 1
                    ReportDetails(10).PlayerAmounts(Player10Count) = Seasons(ActiveSeasonNo).Events(eventNo).Player10Amount
                    ReportDetails(10).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player10
                End If
            Next

            ' The mean is total divided by count; for example, amounts 2, 4 and 6 give 12 / 3 = 4.
            ' It is assigned only when the total isn't zero. Amounts that cancel out, such as 5
            ' and -5, leave Mean unassigned here even though the count is positive.
            If (Player1Amount <> 0 And Player1Count > 0) Then ReportDetails(1).Mean = Player1Amount / Player1Count
            If (Player2Amount <> 0 And Player2Count > 0) Then ReportDetails(2).Mean = Player2Amount / Player2Count
            If (Player3Amount <> 0 And Player3Count > 0) Then ReportDetails(3).Mean = Player3Amount / Player3Count
            If (Player4Amount <> 0 And Player4Count > 0) Then ReportDetails(4).Mean = Player4Amount / Player4Count
            If (Player5Amount <> 0 And Player5Count > 0) Then ReportDetails(5).Mean = Player5Amount / Player5Count
            If (Player6Amount <> 0 And Player6Count > 0) Then ReportDetails(6).Mean = Player6Amount / Player6Count
            If (Player7Amount <> 0 And Player7Count > 0) Then ReportDetails(7).Mean = Player7Amount / Player7Count
            If (Player8Amount <> 0 And Player8Count > 0) Then ReportDetails(8).Mean = Player8Amount / Player8Count
            If (Player9Amount <> 0 And Player9Count > 0) Then ReportDetails(9).Mean = Player9Amount / Player9Count
            If (Player10Amount <> 0 And Player10Count > 0) Then ReportDetails(10).Mean = Player10Amount / Player10Count

            ' For the median, the player's amounts are copied into a 0-based array and sorted.
            ' With an even count, number = count / 2 picks the two middle elements: 1, 2, 4, 9
            ' gives number 2, so the result is (tempValue(1) + tempValue(2)) / 2 = (2 + 4) / 2 =
            ' 3.
            If Player1Count > 0 Then
                ReDim tempValue(Player1Count - 1)
                For i = 0 To Player1Count - 1
                    tempValue(i) = ReportDetails(1).PlayerAmounts(i + 1)
                Next
                Array.Sort(tempValue)
                If NumberIsEven(Player1Count) Then
                    number = Int(Player1Count / 2)
                    ' When the two middle values sum to zero, for example -3 and 3, the median is
                    ' stored as 0. Otherwise their average is stored.
                    If tempValue(number - 1) + tempValue(number) = 0 Then ReportDetails(1).Median = 0 Else ReportDetails(1).Median = (tempValue(number - 1) + tempValue(number)) / 2
                Else
                    ' The colon joins two statements on one line, and both belong to the Else. A
                    ' single amount takes tempValue(0). Any other odd count takes index Int(count
                    ' / 2), the middle: 1, 2, 3, 8, 9 gives index 2 and value 3.
                    If Player1Count = 1 Then ReportDetails(1).Median = tempValue(0) Else number = Int(Player1Count / 2) : ReportDetails(1).Median = tempValue(number)
                End If
            End If

            ' These are the same median steps for column 2. Amounts 20 and 10 sort to 10, 20, so
            ' number = 1 and the median is (10 + 20) / 2 = 15.
            If Player2Count > 0 Then
                ReDim tempValue(Player2Count - 1)
                For i = 0 To Player2Count - 1
                    tempValue(i) = ReportDetails(2).PlayerAmounts(i + 1)
                Next
                Array.Sort(tempValue)
                If NumberIsEven(Player2Count) Then
                    number = Int(Player2Count / 2)
                    If tempValue(number - 1) + tempValue(number) = 0 Then ReportDetails(2).Median = 0 Else ReportDetails(2).Median = (tempValue(number - 1) + tempValue(number)) / 2
                Else
                    If Player2Count = 1 Then ReportDetails(2).Median = tempValue(0) Else number = Int(Player2Count / 2) : ReportDetails(2).Median = tempValue(number)
                End If
            End If

            ' For column 3, amounts 7, 2 and 5 sort to 2, 5, 7, and Int(3 / 2) = 1 selects 5.
            If Player3Count > 0 Then
                ReDim tempValue(Player3Count - 1)
                For i = 0 To Player3Count - 1
                    tempValue(i) = ReportDetails(3).PlayerAmounts(i + 1)
                Next
                Array.Sort(tempValue)
                If NumberIsEven(Player3Count) Then
                    number = Int(Player3Count / 2)
                    If tempValue(number - 1) + tempValue(number) = 0 Then ReportDetails(3).Median = 0 Else ReportDetails(3).Median = (tempValue(number - 1) + tempValue(number)) / 2
                Else
                    If Player3Count = 1 Then ReportDetails(3).Median = tempValue(0) Else number = Int(Player3Count / 2) : ReportDetails(3).Median = tempValue(number)
                End If
            End If

            ' Columns 4 to 10 repeat the same median calculation, each reading only its own slot's
            ' amounts. tempValue is re-dimensioned every time, so no values carry over between
            ' players.
            If Player4Count > 0 Then
                ReDim tempValue(Player4Count - 1)
                For i = 0 To Player4Count - 1
                    tempValue(i) = ReportDetails(4).PlayerAmounts(i + 1)
                Next
                Array.Sort(tempValue)
                If NumberIsEven(Player4Count) Then
                    number = Int(Player4Count / 2)
                    If tempValue(number - 1) + tempValue(number) = 0 Then ReportDetails(4).Median = 0 Else ReportDetails(4).Median = (tempValue(number - 1) + tempValue(number)) / 2
                Else
                    If Player4Count = 1 Then ReportDetails(4).Median = tempValue(0) Else number = Int(Player4Count / 2) : ReportDetails(4).Median = tempValue(number)
                End If
            End If

            If Player5Count > 0 Then
                ReDim tempValue(Player5Count - 1)
                For i = 0 To Player5Count - 1
                    tempValue(i) = ReportDetails(5).PlayerAmounts(i + 1)
                Next
                Array.Sort(tempValue)
                If NumberIsEven(Player5Count) Then
                    number = Int(Player5Count / 2)
                    If tempValue(number - 1) + tempValue(number) = 0 Then ReportDetails(5).Median = 0 Else ReportDetails(5).Median = (tempValue(number - 1) + tempValue(number)) / 2
                Else
                    If Player5Count = 1 Then ReportDetails(5).Median = tempValue(0) Else number = Int(Player5Count / 2) : ReportDetails(5).Median = tempValue(number)
                End If
            End If

            If Player6Count > 0 Then
                ReDim tempValue(Player6Count - 1)
                For i = 0 To Player6Count - 1
                    tempValue(i) = ReportDetails(6).PlayerAmounts(i + 1)
                Next
                Array.Sort(tempValue)
                If NumberIsEven(Player6Count) Then
                    number = Int(Player6Count / 2)
                    If tempValue(number - 1) + tempValue(number) = 0 Then ReportDetails(6).Median = 0 Else ReportDetails(6).Median = (tempValue(number - 1) + tempValue(number)) / 2
                Else
                    If Player6Count = 1 Then ReportDetails(6).Median = tempValue(0) Else number = Int(Player6Count / 2) : ReportDetails(6).Median = tempValue(number)
                End If
            End If

            If Player7Count > 0 Then
                ReDim tempValue(Player7Count - 1)
                For i = 0 To Player7Count - 1
                    tempValue(i) = ReportDetails(7).PlayerAmounts(i + 1)
                Next
                Array.Sort(tempValue)
                If NumberIsEven(Player7Count) Then
                    number = Int(Player7Count / 2)
                    If tempValue(number - 1) + tempValue(number) = 0 Then ReportDetails(7).Median = 0 Else ReportDetails(7).Median = (tempValue(number - 1) + tempValue(number)) / 2
                Else
                    If Player7Count = 1 Then ReportDetails(7).Median = tempValue(0) Else number = Int(Player7Count / 2) : ReportDetails(7).Median = tempValue(number)
                End If
            End If

            If Player8Count > 0 Then
                ReDim tempValue(Player8Count - 1)
                For i = 0 To Player8Count - 1
                    tempValue(i) = ReportDetails(8).PlayerAmounts(i + 1)
                Next
                Array.Sort(tempValue)
                If NumberIsEven(Player8Count) Then
                    number = Int(Player8Count / 2)
                    If tempValue(number - 1) + tempValue(number) = 0 Then ReportDetails(8).Median = 0 Else ReportDetails(8).Median = (tempValue(number - 1) + tempValue(number)) / 2
                Else
                    If Player8Count = 1 Then ReportDetails(8).Median = tempValue(0) Else number = Int(Player8Count / 2) : ReportDetails(8).Median = tempValue(number)
                End If
            End If

            If Player9Count > 0 Then
                ReDim tempValue(Player9Count - 1)
                For i = 0 To Player9Count - 1
                    tempValue(i) = ReportDetails(9).PlayerAmounts(i + 1)
                Next
                Array.Sort(tempValue)
                If NumberIsEven(Player9Count) Then
                    number = Int(Player9Count / 2)
                    If tempValue(number - 1) + tempValue(number) = 0 Then ReportDetails(9).Median = 0 Else ReportDetails(9).Median = (tempValue(number - 1) + tempValue(number)) / 2
                Else
                    If Player9Count = 1 Then ReportDetails(9).Median = tempValue(0) Else number = Int(Player9Count / 2) : ReportDetails(9).Median = tempValue(number)
                End If
            End If

            If Player10Count > 0 Then
                ReDim tempValue(Player10Count - 1)
                For i = 0 To Player10Count - 1
                    tempValue(i) = ReportDetails(10).PlayerAmounts(i + 1)
                Next
                Array.Sort(tempValue)
                If NumberIsEven(Player10Count) Then
                    number = Int(Player10Count / 2)
                    If tempValue(number - 1) + tempValue(number) = 0 Then ReportDetails(10).Median = 0 Else ReportDetails(10).Median = (tempValue(number - 1) + tempValue(number)) / 2
                Else
                    If Player10Count = 1 Then ReportDetails(10).Median = tempValue(0) Else number = Int(Player10Count / 2) : ReportDetails(10).Median = tempValue(number)
                End If
            End If

            ' For the mode, a player with one amount takes that amount as the mode with frequency
            ' 1. With more amounts, the code sorts them, counts the distinct values, tallies how
            ' often each occurs, and picks the most frequent.
            If Player1Count > 0 Then
                If Player1Count = 1 Then
                    ReportDetails(1).Mode = ReportDetails(1).PlayerAmounts(1)
                    ReportDetails(1).Frequency = 1
                Else
                    ReDim tempValue(Player1Count - 1)
                    For i = 0 To Player1Count - 1
                        tempValue(i) = ReportDetails(1).PlayerAmounts(i + 1)
                    Next
                    Array.Sort(tempValue)

                    ' The distinct values are counted by counting how many times a value differs
                    ' from its neighbour in sorted order. For example, 3, 3, 5, 5, 7 gives size 3.
                    size = 1
                    For i = 1 To Player1Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            size = size + 1
                        End If
                    Next

                    ' ReDim(size) creates indices 0 to size, and only 0 to size - 1 are filled.
                    ' Here playerNo is reused as the index of the current distinct value. For 3,
                    ' 3, 5, 5, 7 the arrays end as values 3, 5, 7 with frequencies 2, 2, 1.
                    ReDim tempNumberOfPlayers(size)
                    ReDim tempFrequency(size)
                    playerNo = 0
                    tempNumberOfPlayers(playerNo) = tempValue(0)
                    tempFrequency(playerNo) = 1
                    For i = 1 To Player1Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            playerNo = playerNo + 1
                            tempNumberOfPlayers(playerNo) = tempValue(i)
                            tempFrequency(playerNo) = 1
                        Else
                            tempFrequency(playerNo) = tempFrequency(playerNo) + 1
                        End If
                    Next

                    ' found becomes True when a frequency beats the current maximum, and False
                    ' when a later frequency only ties it. A tie at the top frequency therefore
                    ' gives Mode 0 and Frequency 0. For example, frequencies 2, 2, 1 tie and give
                    ' 0. With 1, 1, 2, the final 2 clears the earlier tie and the third value
                    ' wins. With 3, 1, the first value wins with frequency 3.
                    found = False
                    maximum = 0
                    Value = 0
                    For i = 0 To size - 1
                        If tempFrequency(i) > maximum Then
                            maximum = tempFrequency(i)
                            found = True
                            Value = i
                        Else
                            If tempFrequency(i) = maximum Then
                                found = False
                            End If
                        End If
                    Next
                    If found Then
                        ReportDetails(1).Mode = tempNumberOfPlayers(Value)
                        ReportDetails(1).Frequency = tempFrequency(Value)
                    Else
                        ' When there is no single most-frequent value, both fields are zero, and
                        ' the graph later plots this player's mode on the zero line.
                        ReportDetails(1).Mode = 0
                        ReportDetails(1).Frequency = 0
                    End If
                End If
            Else
                ' A player with no amounts gets mode and frequency zero.
                ReportDetails(1).Mode = 0
                ReportDetails(1).Frequency = 0
            End If

            ' Column 2 follows the same steps. Amounts 4, 4, 9 give distinct values 4 and 9 with
            ' frequencies 2 and 1, so the mode is 4 with frequency 2.
            If Player2Count > 0 Then
                If Player2Count = 1 Then
                    ReportDetails(2).Mode = ReportDetails(2).PlayerAmounts(1)
                    ReportDetails(2).Frequency = 1
                Else
                    ReDim tempValue(Player2Count - 1)
                    For i = 0 To Player2Count - 1
                        tempValue(i) = ReportDetails(2).PlayerAmounts(i + 1)
                    Next
                    Array.Sort(tempValue)

                    size = 1
                    For i = 1 To Player2Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            size = size + 1
                        End If
                    Next

                    ReDim tempNumberOfPlayers(size)
                    ReDim tempFrequency(size)
                    playerNo = 0
                    tempNumberOfPlayers(playerNo) = tempValue(0)
                    tempFrequency(playerNo) = 1
                    For i = 1 To Player2Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            playerNo = playerNo + 1
                            tempNumberOfPlayers(playerNo) = tempValue(i)
                            tempFrequency(playerNo) = 1
                        Else
                            tempFrequency(playerNo) = tempFrequency(playerNo) + 1
                        End If
                    Next

                    found = False
                    maximum = 0
                    Value = 0
                    For i = 0 To size - 1
                        If tempFrequency(i) > maximum Then
                            maximum = tempFrequency(i)
                            found = True
                            Value = i
                        Else
                            If tempFrequency(i) = maximum Then
                                found = False
                            End If
                        End If
                    Next
                    If found Then
                        ReportDetails(2).Mode = tempNumberOfPlayers(Value)
                        ReportDetails(2).Frequency = tempFrequency(Value)
                    Else
                        ReportDetails(2).Mode = 0
                        ReportDetails(2).Frequency = 0
                    End If
                End If
            Else
                ReportDetails(2).Mode = 0
                ReportDetails(2).Frequency = 0
            End If

            If Player3Count > 0 Then
                If Player3Count = 1 Then
                    ReportDetails(3).Mode = ReportDetails(3).PlayerAmounts(1)
                    ReportDetails(3).Frequency = 1
                Else
                    ReDim tempValue(Player3Count - 1)
                    For i = 0 To Player3Count - 1
                        tempValue(i) = ReportDetails(3).PlayerAmounts(i + 1)
                    Next
                    Array.Sort(tempValue)

                    size = 1
                    For i = 1 To Player3Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            size = size + 1
                        End If
                    Next

                    ReDim tempNumberOfPlayers(size)
                    ReDim tempFrequency(size)
                    playerNo = 0
                    tempNumberOfPlayers(playerNo) = tempValue(0)
                    tempFrequency(playerNo) = 1
                    For i = 1 To Player3Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            playerNo = playerNo + 1
                            tempNumberOfPlayers(playerNo) = tempValue(i)
                            tempFrequency(playerNo) = 1
                        Else
                            tempFrequency(playerNo) = tempFrequency(playerNo) + 1
                        End If
                    Next

                    found = False
                    maximum = 0
                    Value = 0
                    For i = 0 To size - 1
                        If tempFrequency(i) > maximum Then
                            maximum = tempFrequency(i)
                            found = True
                            Value = i
                        Else
                            If tempFrequency(i) = maximum Then
                                found = False
                            End If
                        End If
                    Next
                    If found Then
                        ReportDetails(3).Mode = tempNumberOfPlayers(Value)
                        ReportDetails(3).Frequency = tempFrequency(Value)
                    Else
                        ReportDetails(3).Mode = 0
                        ReportDetails(3).Frequency = 0
                    End If
                End If
            Else
                ReportDetails(3).Mode = 0
                ReportDetails(3).Frequency = 0
            End If

            ' Columns 4 to 10 repeat the same mode calculation. tempNumberOfPlayers and
            ' tempFrequency are re-dimensioned for each player, so no tallies carry over between
            ' players.
            If Player4Count > 0 Then
                If Player4Count = 1 Then
                    ReportDetails(4).Mode = ReportDetails(4).PlayerAmounts(1)
                    ReportDetails(4).Frequency = 1
                Else

                    ReDim tempValue(Player4Count - 1)
                    For i = 0 To Player4Count - 1
                        tempValue(i) = ReportDetails(4).PlayerAmounts(i + 1)
                    Next
                    Array.Sort(tempValue)

                    size = 1
                    For i = 1 To Player4Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            size = size + 1
                        End If
                    Next

                    ReDim tempNumberOfPlayers(size)
                    ReDim tempFrequency(size)
                    playerNo = 0
                    tempNumberOfPlayers(playerNo) = tempValue(0)
                    tempFrequency(playerNo) = 1
                    For i = 1 To Player4Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            playerNo = playerNo + 1
                            tempNumberOfPlayers(playerNo) = tempValue(i)
                            tempFrequency(playerNo) = 1
                        Else
                            tempFrequency(playerNo) = tempFrequency(playerNo) + 1
                        End If
                    Next

                    found = False
                    maximum = 0
                    Value = 0
                    For i = 0 To size - 1
                        If tempFrequency(i) > maximum Then
                            maximum = tempFrequency(i)
                            found = True
                            Value = i
                        Else
                            If tempFrequency(i) = maximum Then
                                found = False
                            End If
                        End If
                    Next
                    If found Then
                        ReportDetails(4).Mode = tempNumberOfPlayers(Value)
                        ReportDetails(4).Frequency = tempFrequency(Value)
                    Else
                        ReportDetails(4).Mode = 0
                        ReportDetails(4).Frequency = 0
                    End If
                End If
            Else
                ReportDetails(4).Mode = 0
                ReportDetails(4).Frequency = 0
            End If

            If Player5Count > 0 Then
                If Player5Count = 1 Then
                    ReportDetails(5).Mode = ReportDetails(5).PlayerAmounts(1)
                    ReportDetails(5).Frequency = 1
                Else
                    ReDim tempValue(Player5Count - 1)
                    For i = 0 To Player5Count - 1
                        tempValue(i) = ReportDetails(5).PlayerAmounts(i + 1)
                    Next
                    Array.Sort(tempValue)

                    size = 1
                    For i = 1 To Player5Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            size = size + 1
                        End If
                    Next

                    ReDim tempNumberOfPlayers(size)
                    ReDim tempFrequency(size)
                    playerNo = 0
                    tempNumberOfPlayers(playerNo) = tempValue(0)
                    tempFrequency(playerNo) = 1
                    For i = 1 To Player5Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            playerNo = playerNo + 1
                            tempNumberOfPlayers(playerNo) = tempValue(i)
                            tempFrequency(playerNo) = 1
                        Else
                            tempFrequency(playerNo) = tempFrequency(playerNo) + 1
                        End If
                    Next

                    found = False
                    maximum = 0
                    Value = 0
                    For i = 0 To size - 1
                        If tempFrequency(i) > maximum Then
                            maximum = tempFrequency(i)
                            found = True
                            Value = i
                        Else
                            If tempFrequency(i) = maximum Then
                                found = False
                            End If
                        End If
                    Next
                    If found Then
                        ReportDetails(5).Mode = tempNumberOfPlayers(Value)
                        ReportDetails(5).Frequency = tempFrequency(Value)
                    Else
                        ReportDetails(5).Mode = 0
                        ReportDetails(5).Frequency = 0
                    End If
                End If
            Else
                ReportDetails(5).Mode = 0
                ReportDetails(5).Frequency = 0
            End If

            If Player6Count > 0 Then
                If Player6Count = 1 Then
                    ReportDetails(6).Mode = ReportDetails(6).PlayerAmounts(1)
                    ReportDetails(6).Frequency = 1
                Else
                    ReDim tempValue(Player6Count - 1)
                    For i = 0 To Player6Count - 1
                        tempValue(i) = ReportDetails(6).PlayerAmounts(i + 1)
                    Next
                    Array.Sort(tempValue)

                    size = 1
                    For i = 1 To Player6Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            size = size + 1
                        End If
                    Next

                    ReDim tempNumberOfPlayers(size)
                    ReDim tempFrequency(size)
                    playerNo = 0
                    tempNumberOfPlayers(playerNo) = tempValue(0)
                    tempFrequency(playerNo) = 1
                    For i = 1 To Player6Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            playerNo = playerNo + 1
                            tempNumberOfPlayers(playerNo) = tempValue(i)
                            tempFrequency(playerNo) = 1
                        Else
                            tempFrequency(playerNo) = tempFrequency(playerNo) + 1
                        End If
                    Next

                    found = False
                    maximum = 0
                    Value = 0
                    For i = 0 To size - 1
                        If tempFrequency(i) > maximum Then
                            maximum = tempFrequency(i)
                            found = True
                            Value = i
                        Else
                            If tempFrequency(i) = maximum Then
                                found = False
                            End If
                        End If
                    Next
                    If found Then
                        ReportDetails(6).Mode = tempNumberOfPlayers(Value)
                        ReportDetails(6).Frequency = tempFrequency(Value)
                    Else
                        ReportDetails(6).Mode = 0
                        ReportDetails(6).Frequency = 0
                    End If
                End If
            Else
                ReportDetails(6).Mode = 0
                ReportDetails(6).Frequency = 0
            End If

            If Player7Count > 0 Then
                If Player7Count = 1 Then
                    ReportDetails(7).Mode = ReportDetails(7).PlayerAmounts(1)
                    ReportDetails(7).Frequency = 1
                Else
                    ReDim tempValue(Player7Count - 1)
                    For i = 0 To Player7Count - 1
                        tempValue(i) = ReportDetails(7).PlayerAmounts(i + 1)
                    Next
                    Array.Sort(tempValue)

                    size = 1
                    For i = 1 To Player7Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            size = size + 1
                        End If
                    Next

                    ReDim tempNumberOfPlayers(size)
                    ReDim tempFrequency(size)
                    playerNo = 0
                    tempNumberOfPlayers(playerNo) = tempValue(0)
                    tempFrequency(playerNo) = 1
                    For i = 1 To Player7Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            playerNo = playerNo + 1
                            tempNumberOfPlayers(playerNo) = tempValue(i)
                            tempFrequency(playerNo) = 1
                        Else
                            tempFrequency(playerNo) = tempFrequency(playerNo) + 1
                        End If
                    Next

                    found = False
                    maximum = 0
                    Value = 0
                    For i = 0 To size - 1
                        If tempFrequency(i) > maximum Then
                            maximum = tempFrequency(i)
                            found = True
                            Value = i
                        Else
                            If tempFrequency(i) = maximum Then
                                found = False
                            End If
                        End If
                    Next
                    If found Then
                        ReportDetails(7).Mode = tempNumberOfPlayers(Value)
                        ReportDetails(7).Frequency = tempFrequency(Value)
                    Else
                        ReportDetails(7).Mode = 0
                        ReportDetails(7).Frequency = 0
                    End If
                End If
            Else
                ReportDetails(7).Mode = 0
                ReportDetails(7).Frequency = 0
            End If


            If Player8Count > 0 Then
                If Player8Count = 1 Then
                    ReportDetails(8).Mode = ReportDetails(8).PlayerAmounts(1)
                    ReportDetails(8).Frequency = 1
                Else
                    ReDim tempValue(Player8Count - 1)
                    For i = 0 To Player8Count - 1
                        tempValue(i) = ReportDetails(8).PlayerAmounts(i + 1)
                    Next
                    Array.Sort(tempValue)

                    size = 1
                    For i = 1 To Player8Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            size = size + 1
                        End If
                    Next

                    ReDim tempNumberOfPlayers(size)
                    ReDim tempFrequency(size)
                    playerNo = 0
                    tempNumberOfPlayers(playerNo) = tempValue(0)
                    tempFrequency(playerNo) = 1
                    For i = 1 To Player8Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            playerNo = playerNo + 1
                            tempNumberOfPlayers(playerNo) = tempValue(i)
                            tempFrequency(playerNo) = 1
                        Else
                            tempFrequency(playerNo) = tempFrequency(playerNo) + 1
                        End If
                    Next

                    found = False
                    maximum = 0
                    Value = 0
                    For i = 0 To size - 1
                        If tempFrequency(i) > maximum Then
                            maximum = tempFrequency(i)
                            found = True
                            Value = i
                        Else
                            If tempFrequency(i) = maximum Then
                                found = False
                            End If
                        End If
                    Next
                    If found Then
                        ReportDetails(8).Mode = tempNumberOfPlayers(Value)
                        ReportDetails(8).Frequency = tempFrequency(Value)
                    Else
                        ReportDetails(8).Mode = 0
                        ReportDetails(8).Frequency = 0
                    End If
                End If
            Else
                ReportDetails(8).Mode = 0
                ReportDetails(8).Frequency = 0
            End If

            If Player9Count > 0 Then
                If Player9Count = 1 Then
                    ReportDetails(9).Mode = ReportDetails(9).PlayerAmounts(1)
                    ReportDetails(9).Frequency = 1
                Else
                    ReDim tempValue(Player9Count - 1)
                    For i = 0 To Player9Count - 1
                        tempValue(i) = ReportDetails(9).PlayerAmounts(i + 1)
                    Next
                    Array.Sort(tempValue)

                    size = 1
                    For i = 1 To Player9Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            size = size + 1
                        End If
                    Next

                    ReDim tempNumberOfPlayers(size)
                    ReDim tempFrequency(size)
                    playerNo = 0
                    tempNumberOfPlayers(playerNo) = tempValue(0)
                    tempFrequency(playerNo) = 1
                    For i = 1 To Player9Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            playerNo = playerNo + 1
                            tempNumberOfPlayers(playerNo) = tempValue(i)
                            tempFrequency(playerNo) = 1
                        Else
                            tempFrequency(playerNo) = tempFrequency(playerNo) + 1
                        End If
                    Next

                    found = False
                    maximum = 0
                    Value = 0
                    For i = 0 To size - 1
                        If tempFrequency(i) > maximum Then
                            maximum = tempFrequency(i)
                            found = True
                            Value = i
                        Else
                            If tempFrequency(i) = maximum Then
                                found = False
                            End If
                        End If
                    Next
                    If found Then
                        ReportDetails(9).Mode = tempNumberOfPlayers(Value)
                        ReportDetails(9).Frequency = tempFrequency(Value)
                    Else
                        ReportDetails(9).Mode = 0
                        ReportDetails(9).Frequency = 0
                    End If
                End If
            Else
                ReportDetails(9).Mode = 0
                ReportDetails(9).Frequency = 0
            End If

            If Player10Count > 0 Then
                If Player10Count = 1 Then
                    ReportDetails(10).Mode = ReportDetails(10).PlayerAmounts(1)
                    ReportDetails(10).Frequency = 1
                Else
                    ReDim tempValue(Player10Count - 1)
                    For i = 0 To Player10Count - 1
                        tempValue(i) = ReportDetails(10).PlayerAmounts(i + 1)
                    Next
                    Array.Sort(tempValue)

                    size = 1
                    For i = 1 To Player10Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            size = size + 1
                        End If
                    Next

                    ReDim tempNumberOfPlayers(size)
                    ReDim tempFrequency(size)
                    playerNo = 0
                    tempNumberOfPlayers(playerNo) = tempValue(0)
                    tempFrequency(playerNo) = 1
                    For i = 1 To Player10Count - 1
                        If tempValue(i) <> tempValue(i - 1) Then
                            playerNo = playerNo + 1
                            tempNumberOfPlayers(playerNo) = tempValue(i)
                            tempFrequency(playerNo) = 1
                        Else
                            tempFrequency(playerNo) = tempFrequency(playerNo) + 1
                        End If
                    Next

                    found = False
                    maximum = 0
                    Value = 0
                    For i = 0 To size - 1
                        If tempFrequency(i) > maximum Then
                            maximum = tempFrequency(i)
                            found = True
                            Value = i
                        Else
                            If tempFrequency(i) = maximum Then
                                found = False
                            End If
                        End If
                    Next
                    If found Then
                        ReportDetails(10).Mode = tempNumberOfPlayers(Value)
                        ReportDetails(10).Frequency = tempFrequency(Value)
                    Else
                        ReportDetails(10).Mode = 0
                        ReportDetails(10).Frequency = 0
                    End If
                End If
            Else
                ReportDetails(10).Mode = 0
                ReportDetails(10).Frequency = 0
            End If

            ' The standard deviation uses the sample formula sqrt((Σx² − (Σx)² / n) / (n − 1)).
            ' sumValue accumulates Σx and tempNo accumulates Σx². For example, amounts 2, 4, 6
            ' give Σx = 12 and Σx² = 56, so 56 − 144 / 3 = 8, then 8 / 2 = 4, and the square root
            ' is 2.
            sumValue = 0
            tempNo = 0

            If Player1Count > 0 Then
                For i = 1 To Player1Count
                    sumValue = sumValue + ReportDetails(1).PlayerAmounts(i)
                    tempNo = tempNo + (ReportDetails(1).PlayerAmounts(i) * ReportDetails(1).PlayerAmounts(i))
                Next
                ' sumValue is squared in place, so from this line on it holds (Σx)² rather than
                ' Σx.
                sumValue = sumValue * sumValue
                ' The standard deviation is only assigned when the numerator is positive. A single
                ' score gives a numerator of 0, so the division by n - 1 = 0 is never reached.
                ' Identical scores also give 0 and are skipped.
                If tempNo - (sumValue / Player1Count) > 0 Then ReportDetails(1).StandardDeviation = Math.Sqrt((tempNo - (sumValue / Player1Count)) / (Player1Count - 1))
            End If
            ' All the columns share these two accumulators. They must be reset before each block,
            ' or the next player's sums would include this player's amounts.
            sumValue = 0
            tempNo = 0

            ' For column 2, amounts 1 and 3 give Σx = 4 and Σx² = 10, so 10 − 16 / 2 = 2, then 2 /
            ' 1 = 2, and the deviation is about 1.414.
            If Player2Count > 0 Then
                For i = 1 To Player2Count
                    sumValue = sumValue + ReportDetails(2).PlayerAmounts(i)
                    tempNo = tempNo + (ReportDetails(2).PlayerAmounts(i) * ReportDetails(2).PlayerAmounts(i))
                Next
                sumValue = sumValue * sumValue
                If tempNo - (sumValue / Player2Count) > 0 Then ReportDetails(2).StandardDeviation = Math.Sqrt((tempNo - (sumValue / Player2Count)) / (Player2Count - 1))
            End If
            sumValue = 0
            tempNo = 0

            If Player3Count > 0 Then
                For i = 1 To Player3Count
                    sumValue = sumValue + ReportDetails(3).PlayerAmounts(i)
                    tempNo = tempNo + (ReportDetails(3).PlayerAmounts(i) * ReportDetails(3).PlayerAmounts(i))
                Next
                sumValue = sumValue * sumValue
                If tempNo - (sumValue / Player3Count) > 0 Then ReportDetails(3).StandardDeviation = Math.Sqrt((tempNo - (sumValue / Player3Count)) / (Player3Count - 1))
            End If
            sumValue = 0
            tempNo = 0

            If Player4Count > 0 Then
                For i = 1 To Player4Count
                    sumValue = sumValue + ReportDetails(4).PlayerAmounts(i)
                    tempNo = tempNo + (ReportDetails(4).PlayerAmounts(i) * ReportDetails(4).PlayerAmounts(i))
                Next
                sumValue = sumValue * sumValue
                If tempNo - (sumValue / Player4Count) > 0 Then ReportDetails(4).StandardDeviation = Math.Sqrt((tempNo - (sumValue / Player4Count)) / (Player4Count - 1))
            End If
            sumValue = 0
            tempNo = 0

            If Player5Count > 0 Then
                For i = 1 To Player5Count
                    sumValue = sumValue + ReportDetails(5).PlayerAmounts(i)
                    tempNo = tempNo + (ReportDetails(5).PlayerAmounts(i) * ReportDetails(5).PlayerAmounts(i))
                Next
                sumValue = sumValue * sumValue
                If tempNo - (sumValue / Player5Count) > 0 Then ReportDetails(5).StandardDeviation = Math.Sqrt((tempNo - (sumValue / Player5Count)) / (Player5Count - 1))
            End If
            sumValue = 0
            tempNo = 0

            If Player6Count > 0 Then
                For i = 1 To Player6Count
                    sumValue = sumValue + ReportDetails(6).PlayerAmounts(i)
                    tempNo = tempNo + (ReportDetails(6).PlayerAmounts(i) * ReportDetails(6).PlayerAmounts(i))
                Next
                sumValue = sumValue * sumValue
                If tempNo - (sumValue / Player6Count) > 0 Then ReportDetails(6).StandardDeviation = Math.Sqrt((tempNo - (sumValue / Player6Count)) / (Player6Count - 1))
            End If
            sumValue = 0
            tempNo = 0

            If Player7Count > 0 Then
                For i = 1 To Player7Count
                    sumValue = sumValue + ReportDetails(7).PlayerAmounts(i)
                    tempNo = tempNo + (ReportDetails(7).PlayerAmounts(i) * ReportDetails(7).PlayerAmounts(i))
                Next
                sumValue = sumValue * sumValue
                If tempNo - (sumValue / Player7Count) > 0 Then ReportDetails(7).StandardDeviation = Math.Sqrt((tempNo - (sumValue / Player7Count)) / (Player7Count - 1))
            End If
            sumValue = 0
            tempNo = 0

            If Player8Count > 0 Then
                For i = 1 To Player8Count
                    sumValue = sumValue + ReportDetails(8).PlayerAmounts(i)
                    tempNo = tempNo + (ReportDetails(8).PlayerAmounts(i) * ReportDetails(8).PlayerAmounts(i))
                Next
                sumValue = sumValue * sumValue
                If tempNo - (sumValue / Player8Count) > 0 Then ReportDetails(8).StandardDeviation = Math.Sqrt((tempNo - (sumValue / Player8Count)) / (Player8Count - 1))
            End If
            sumValue = 0
            tempNo = 0

            If Player9Count > 0 Then
                For i = 1 To Player9Count
                    sumValue = sumValue + ReportDetails(9).PlayerAmounts(i)
                    tempNo = tempNo + (ReportDetails(9).PlayerAmounts(i) * ReportDetails(9).PlayerAmounts(i))
                Next
                sumValue = sumValue * sumValue
                If tempNo - (sumValue / Player9Count) > 0 Then ReportDetails(9).StandardDeviation = Math.Sqrt((tempNo - (sumValue / Player9Count)) / (Player9Count - 1))
            End If
            sumValue = 0
            tempNo = 0

            If Player10Count > 0 Then
                For i = 1 To Player10Count
                    sumValue = sumValue + ReportDetails(10).PlayerAmounts(i)
                    tempNo = tempNo + (ReportDetails(10).PlayerAmounts(i) * ReportDetails(10).PlayerAmounts(i))
                Next
                sumValue = sumValue * sumValue
                If tempNo - (sumValue / Player10Count) > 0 Then ReportDetails(10).StandardDeviation = Math.Sqrt((tempNo - (sumValue / Player10Count)) / (Player10Count - 1))
            End If

            ' Finds the overall range of every value the graph will plot. Both limits start at 0,
            ' so the axis always includes zero even when every statistic is positive or every one
            ' is negative.
            minimum = 0
            maximum = 0

            ' Checks the mean, mode, median and standard deviation of each slot from 1 to
            ' MaxPlayers. A value is compared with the minimum only when it isn't above the
            ' current maximum.
            For i = 1 To MaxPlayers
                If ReportDetails(i).Mean > maximum Then
                    maximum = ReportDetails(i).Mean
                Else
                    If ReportDetails(i).Mean < minimum Then minimum = ReportDetails(i).Mean
                End If
                If ReportDetails(i).Mode > maximum Then
                    maximum = ReportDetails(i).Mode
                Else
                    If ReportDetails(i).Mode < minimum Then minimum = ReportDetails(i).Mode
                End If
                If ReportDetails(i).Median > maximum Then
                    maximum = ReportDetails(i).Median
                Else
                    If ReportDetails(i).Median < minimum Then minimum = ReportDetails(i).Median
                End If
                If ReportDetails(i).StandardDeviation > maximum Then
                    maximum = ReportDetails(i).StandardDeviation
                Else
                    If ReportDetails(i).StandardDeviation < minimum Then minimum = ReportDetails(i).StandardDeviation
                End If
            Next

            ' Value becomes one more than the integer part of the maximum. Because VB's Int rounds
            ' down, a negative minimum moves further down: Int(-3.2) is -4.
            Value = Int(maximum) + 1
            ' From here on, Player10Count holds the bottom axis label, not a count. Its use as a
            ' counter ends with the standard deviation block above.
            Player10Count = Int(minimum) - 1
            tempNo = Value + (Player10Count * -1)
            ' count is the value step per tick, chosen so that 14 ticks cover the span. With
            ' maximum 7.5 and minimum 0: top 8, bottom -1, span 9, count Int(9 / 14) + 1 = 1. With
            ' maximum 40 and minimum -3.2: top 41, bottom -5, span 46, count 4. A span of exactly
            ' 14 gives count 2.
            count = Int(tempNo / 14) + 1
            ' Value is reset to the top label, bottom + 14 × count. The examples above give 13 and
            ' 51.
            Value = Player10Count + (count * 14)

            ' 531 is the y pixel of the bottom axis line and the lowest label. 210 is the x from
            ' which the player positions are measured.
            vNegPointer = 531
            hPointer = 210

            e.Graphics.DrawString(Seasons(ActiveSeasonNo).Title, FormatText1, TextColour, 445, 10)
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).Period, FormatText1, TextColour, 480, 30)
            ' The logo is drawn only when the flag is "y" or "Y". LoadLogo is called first, then
            ' LogoPicture.Image is drawn at 505, 60, scaled to 120 × 120.
            If Seasons(ActiveSeasonNo).LogoOnOff = "y" Or Seasons(ActiveSeasonNo).LogoOnOff = "Y" Then
                LoadLogo()
                e.Graphics.DrawImage(LogoPicture.Image, 505, 60, 120, 120)
            End If

            ' The outer frame is drawn as four 2-pixel-thick rectangles, making a box from x 190
            ' to 942 and from y 200 to 592.
            e.Graphics.FillRectangle(TextColour, 190, 200, 2, 390)
            e.Graphics.FillRectangle(TextColour, 190, 200, 750, 2)
            e.Graphics.FillRectangle(TextColour, 940, 200, 2, 390)
            e.Graphics.FillRectangle(TextColour, 190, 590, 752, 2)
            e.Graphics.DrawString("Line Graph Showing The Descriptive Statistics", FormatText1, TextColour, 380, 205)
            ' The legend labels sit at x 885, 10 pixels apart. The coloured bars at x 850 line up
            ' beside them.
            e.Graphics.DrawString("Mean", FormatText3, TextColour, 885, 210)
            e.Graphics.DrawString("Median", FormatText3, TextColour, 885, 220)
            e.Graphics.DrawString("Mode", FormatText3, TextColour, 885, 230)
            e.Graphics.DrawString("Std. Dev.", FormatText3, TextColour, 885, 240)

            ' The legend bars use red beside Mean, blue beside Median, green beside Mode and
            ' orange beside Std. Dev. The series loops below use the same brush for each
            ' statistic.
            e.Graphics.FillRectangle(LineGraphSolidColour1, 850, 217, 35, 2)
            e.Graphics.FillRectangle(LineGraphSolidColour3, 850, 225, 35, 2)
            e.Graphics.FillRectangle(LineGraphSolidColour2, 850, 235, 35, 2)
            e.Graphics.FillRectangle(LineGraphSolidColour4, 850, 245, 35, 2)

            ' These four rectangles draw a box around the legend.
            e.Graphics.FillRectangle(TextColour, 845, 209, 2, 47)
            e.Graphics.FillRectangle(TextColour, 845, 209, 90, 2)
            e.Graphics.FillRectangle(TextColour, 845, 255, 90, 2)
            e.Graphics.FillRectangle(TextColour, 933, 209, 2, 48)

            ' The vertical-axis caption is drawn one letter at a time at x 205, 10 pixels apart,
            ' so it reads downward.
            e.Graphics.DrawString("A", FormatText2, TextColour, 205, 351)
            e.Graphics.DrawString("m", FormatText2, TextColour, 205, 361)
            e.Graphics.DrawString("o", FormatText2, TextColour, 205, 371)
            e.Graphics.DrawString("u", FormatText2, TextColour, 205, 381)
            e.Graphics.DrawString("n", FormatText2, TextColour, 205, 391)
            e.Graphics.DrawString("t", FormatText2, TextColour, 205, 401)
            e.Graphics.DrawString("s", FormatText2, TextColour, 205, 411)
            e.Graphics.DrawString("Players", FormatText2, TextColour, 555, 560)

            '
            ' draws the lines of the graph
            '

            e.Graphics.FillRectangle(TextColour, 240, 251, 2, 282)
            ' Ticks run every 20 pixels from y 251 (a wider tick at the top) down to 531. The 15
            ' ticks give 14 intervals of 20 pixels, which matches the 14 steps of count chosen
            ' during scaling.
            e.Graphics.FillRectangle(TextColour, 237, 251, 9, 2)
            e.Graphics.FillRectangle(TextColour, 237, 271, 3, 2)
            e.Graphics.FillRectangle(TextColour, 237, 291, 3, 2)
            e.Graphics.FillRectangle(TextColour, 237, 311, 3, 2)
            e.Graphics.FillRectangle(TextColour, 237, 331, 3, 2)
            e.Graphics.FillRectangle(TextColour, 237, 351, 3, 2)
            e.Graphics.FillRectangle(TextColour, 237, 371, 3, 2)
            e.Graphics.FillRectangle(TextColour, 237, 391, 3, 2)
            e.Graphics.FillRectangle(TextColour, 237, 411, 3, 2)
            e.Graphics.FillRectangle(TextColour, 237, 431, 3, 2)
            e.Graphics.FillRectangle(TextColour, 237, 451, 3, 2)
            e.Graphics.FillRectangle(TextColour, 237, 471, 3, 2)
            e.Graphics.FillRectangle(TextColour, 237, 491, 3, 2)
            e.Graphics.FillRectangle(TextColour, 237, 511, 3, 2)
            e.Graphics.FillRectangle(TextColour, 237, 531, 3, 2)
            ' The horizontal axis line lies at vNegPointer and runs 670 pixels, from x 237 to 907.
            e.Graphics.FillRectangle(TextColour, 237, vNegPointer, 670, 2)

            '
            ' Transfer the named players' details to the first array indexes
            '

            playerNo = 0

            ' Slots with a name are copied down to positions 1 to playerNo, keeping their order.
            ' Names were set only for players with at least one amount, so playerNo ends as the
            ' number of such players. Only the five fields used for drawing are copied, and the
            ' loops below read only slots 1 to playerNo.
            For i = 1 To MaxPlayers
                If ReportDetails(i).PlayerName <> "" Then
                    playerNo = playerNo + 1
                    ReportDetails(playerNo).PlayerName = ReportDetails(i).PlayerName
                    ReportDetails(playerNo).Mean = ReportDetails(i).Mean
                    ReportDetails(playerNo).Median = ReportDetails(i).Median
                    ReportDetails(playerNo).Mode = ReportDetails(i).Mode
                    ReportDetails(playerNo).StandardDeviation = ReportDetails(i).StandardDeviation
                End If
            Next

            ' The 740-pixel width is split into playerNo + 1 equal gaps so the points sit inside
            ' the frame. Four players give gaps of 148 and x positions 358, 506, 654 and 802. With
            ' no players, playerNo is 0 and nothing is plotted.
            numberOfIncrements = Int(740 / (playerNo + 1))


            '
            ' Graph header
            '

            For i = 1 To playerNo
                ' Each player gets a 5-pixel tick under the axis and its name at size 7. The name
                ' is shifted left by twice its length plus 5 so it sits roughly under the tick.
                e.Graphics.FillRectangle(TextColour, hPointer + (numberOfIncrements * i), vNegPointer, 2, 5)
                e.Graphics.DrawString(ReportDetails(i).PlayerName, New Font("Arial", 7, FontStyle.Bold), TextColour, hPointer + (numberOfIncrements * i) - (ReportDetails(i).PlayerName.Length * 2) - 5, vNegPointer + 10)
            Next


            ' This tick closes the right end of the horizontal axis.
            e.Graphics.FillRectangle(TextColour, 907, vNegPointer - 4, 2, 9)

            ' Labels go on every second tick: value bottom + k × count at y 531 − 20k − 4, for k =
            ' 0, 2, …, 12, plus the top label at k = 14. With bottom -1 and count 1 they read (1),
            ' 1, 3, 5, 7, 9, 11, 13.
            labelValue = Player10Count

            tempString = CStr(labelValue)
            ' A negative label loses its leading minus sign and is wrapped in parentheses, so -5
            ' is printed as (5).
            If labelValue < 0 Then
                tempString = tempString.Remove(0, 1)
                tempString2 = tempString
                tempString = "(" + tempString2 + ")"
            End If

            ' k is the label's character count. The x of 233 − 4k pulls longer labels further left
            ' so they end near the axis at x 240.
            k = tempString.Length
            e.Graphics.DrawString(tempString, New Font("Arial", 7, FontStyle.Regular), TextColour, 233 - (k * 4), vNegPointer - 4)

            ' This label is two ticks, 40 pixels, above the bottom label. The blocks that follow
            ' step up by two ticks each, using the same negative-number formatting.
            labelValue = Player10Count + (2 * count)

            tempString = CStr(labelValue)
            If labelValue < 0 Then
                tempString = tempString.Remove(0, 1)
                tempString2 = tempString
                tempString = "(" + tempString2 + ")"
            End If

            k = tempString.Length
            e.Graphics.DrawString(tempString, New Font("Arial", 7, FontStyle.Regular), TextColour, 233 - (k * 4), vNegPointer - 4 - (20 * 2))

            labelValue = Player10Count + (4 * count)

            tempString = CStr(labelValue)
            If labelValue < 0 Then
                tempString = tempString.Remove(0, 1)
                tempString2 = tempString
                tempString = "(" + tempString2 + ")"
            End If

            k = tempString.Length
            e.Graphics.DrawString(tempString, New Font("Arial", 7, FontStyle.Regular), TextColour, 233 - (k * 4), vNegPointer - 4 - (20 * 4))

            labelValue = Player10Count + (6 * count)

            tempString = CStr(labelValue)
            If labelValue < 0 Then
                tempString = tempString.Remove(0, 1)
                tempString2 = tempString
                tempString = "(" + tempString2 + ")"
            End If

            k = tempString.Length
            e.Graphics.DrawString(tempString, New Font("Arial", 7, FontStyle.Regular), TextColour, 233 - (k * 4), vNegPointer - 4 - (20 * 6))

            labelValue = Player10Count + (8 * count)

            tempString = CStr(labelValue)
            If labelValue < 0 Then
                tempString = tempString.Remove(0, 1)
                tempString2 = tempString
                tempString = "(" + tempString2 + ")"
            End If

            k = tempString.Length
            e.Graphics.DrawString(tempString, New Font("Arial", 7, FontStyle.Regular), TextColour, 233 - (k * 4), vNegPointer - 4 - (20 * 8))

            labelValue = Player10Count + (10 * count)

            tempString = CStr(labelValue)
            If labelValue < 0 Then
                tempString = tempString.Remove(0, 1)
                tempString2 = tempString
                tempString = "(" + tempString2 + ")"
            End If

            k = tempString.Length
            e.Graphics.DrawString(tempString, New Font("Arial", 7, FontStyle.Regular), TextColour, 233 - (k * 4), vNegPointer - 4 - (20 * 10))

            labelValue = Player10Count + (12 * count)

            tempString = CStr(labelValue)
            If labelValue < 0 Then
                tempString = tempString.Remove(0, 1)
                tempString2 = tempString
                tempString = "(" + tempString2 + ")"
            End If

            k = tempString.Length
            e.Graphics.DrawString(tempString, New Font("Arial", 7, FontStyle.Regular), TextColour, 233 - (k * 4), vNegPointer - 4 - (20 * 12))

            ' The top label uses Value, which already equals bottom + 14 × count, and sits 280
            ' pixels above the base.
            labelValue = Value

            tempString = CStr(labelValue)
            If labelValue < 0 Then
                tempString = tempString.Remove(0, 1)
                tempString2 = tempString
                tempString = "(" + tempString2 + ")"
            End If

            k = tempString.Length

            e.Graphics.DrawString(tempString, New Font("Arial", 7, FontStyle.Regular), TextColour, 233 - (k * 4), vNegPointer - 4 - (20 * 14))

            ' find base for 0
            eventNo = 0
            ' Finds the first tick index whose value is above zero, stopping at 14; eventNo is
            ' reused as that index. With bottom -1 and count 1, index 1 gives 0 and index 2 gives
            ' 1, so the loop ends at 2.
            Do Until (0 < Player10Count + (eventNo * count)) Or (eventNo = 14)
                eventNo = eventNo + 1
            Loop

            xPointer = eventNo
            count2 = 20

            ' vaPointer is the y of the zero line: go up xPointer ticks from 531, then back down
            ' by that tick's value converted to pixels. Continuing the example, tick 2 is at 491
            ' with value 1, so zero is at 491 + 20 = 511. With bottom -5 and count 4, tick 2 has
            ' value 3, so zero is at 491 + 15 = 506.
            tempNo = (Player10Count + (xPointer * count)) / count
            vaPointer = (vNegPointer - (xPointer * count2)) + (tempNo * count2)

            ' The word "zero" is printed at the right end of the zero line, 6 pixels higher so it
            ' centres on the line.
            e.Graphics.DrawString("zero", New Font("Arial", 7, FontStyle.Regular), TextColour, 906, vaPointer - 6)

            ' The dashed zero line is drawn as 2-pixel dashes every 3 pixels from x 240 to 906.
            For i = 240 To 906 Step 3
                e.Graphics.FillRectangle(TextColour, CSng(i), CSng(vaPointer), 2, 1)
            Next

            ' With 20 pixels per tick, a value v is plotted at y = vaPointer − (20 / count) × v.
            ' For example, with zero at 511 and count 1, a mean of 7.5 plots at 361. vaPointer2
            ' starts at the first player's x.
            count2 = 20
            vaPointer2 = hPointer + numberOfIncrements

            ' For the mean series, each player after the first gets a segment from the previous
            ' player's point to its own, and then every player gets a marker.
            For i = 1 To playerNo
                If i > 1 Then

                    ' When two neighbouring means are equal, the code jumps to Mean1 with a slope
                    ' of 0, which draws a flat segment. Otherwise increment is the change in value
                    ' per horizontal pixel.
                    If ReportDetails(i).Mean = ReportDetails(i - 1).Mean Then increment = 0 : GoTo Mean1
                    If ReportDetails(i).Mean < 0 And ReportDetails(i - 1).Mean < 0 Then
                        increment = (ReportDetails(i).Mean - ReportDetails(i - 1).Mean) / numberOfIncrements
                    Else
                        increment = (ReportDetails(i).Mean - ReportDetails(i - 1).Mean) / numberOfIncrements
                    End If
                    ' The value slope is converted to pixels. Going from 4 to 6 with count 1 and a
                    ' spacing of 148 gives 2 / 148 × 20 ≈ 0.27 pixels per step.
                    increment = (count2 / count) * increment
Mean1:
                    ' The segment starts at the previous player's plotted y. A value of exactly
                    ' zero starts on the zero line.
                    If ReportDetails(i - 1).Mean < 0 Then
                        tempNo = vaPointer - ((count2 / count) * ReportDetails(i - 1).Mean)
                    ElseIf ReportDetails(i - 1).Mean > 0 Then
                        tempNo = vaPointer - ((count2 / count) * ReportDetails(i - 1).Mean)
                    Else
                        tempNo = vaPointer
                    End If

                    ' The segment is drawn as 2×2 squares, one per horizontal pixel from the
                    ' previous x to this x inclusive, with y stepping by −increment each time.
                    ' Screen y grows downward, so a rising value moves up the page. In the
                    ' example, y runs from 431 to about 391.
                    For j = CInt(vaPointer2 - numberOfIncrements) To CInt(vaPointer2)
                        e.Graphics.FillRectangle(LineGraphSolidColour1, CSng(j), CSng(tempNo), 2, 2)
                        tempNo = tempNo - increment
                    Next
                End If

                ' xPointer is reused to hold the marker's y, converted to an Integer on
                ' assignment. The marker is offset 2 pixels left and 7 pixels up to sit over the
                ' point. vaPointer2 then moves to the next player's x.
                xPointer = vaPointer - ((count2 / count) * ReportDetails(i).Mean)
                e.Graphics.DrawString(Chr(149), New Font("Arial", 10, FontStyle.Bold), LineGraphSolidColour1, vaPointer2 - 2, xPointer - 7)
                vaPointer2 = vaPointer2 + numberOfIncrements
            Next

            ' The median series repeats the mean steps with the blue brush. vaPointer2 is reset to
            ' the first player's x before each series, or the lines would start past the last
            ' player.
            vaPointer2 = hPointer + numberOfIncrements

            For i = 1 To playerNo
                If i > 1 Then

                    ' The same slope rule applies: equal neighbouring medians jump to Median1 and
                    ' draw a flat segment.
                    If ReportDetails(i).Median = ReportDetails(i - 1).Median Then increment = 0 : GoTo Median1
                    If ReportDetails(i).Median < 0 And ReportDetails(i - 1).Median < 0 Then
                        increment = (ReportDetails(i).Median - ReportDetails(i - 1).Median) / numberOfIncrements
                    Else
                        increment = (ReportDetails(i).Median - ReportDetails(i - 1).Median) / numberOfIncrements
                    End If
                    increment = (count2 / count) * increment
Median1:
                    If ReportDetails(i - 1).Median < 0 Then
                        tempNo = vaPointer - ((count2 / count) * ReportDetails(i - 1).Median)
                    ElseIf ReportDetails(i - 1).Median > 0 Then
                        tempNo = vaPointer - ((count2 / count) * ReportDetails(i - 1).Median)
                    Else
                        tempNo = vaPointer
                    End If

                    For j = CInt(vaPointer2 - numberOfIncrements) To CInt(vaPointer2)
                        e.Graphics.FillRectangle(LineGraphSolidColour3, CSng(j), CSng(tempNo), 2, 2)
                        tempNo = tempNo - increment
                    Next
                End If

                xPointer = vaPointer - ((count2 / count) * ReportDetails(i).Median)
                e.Graphics.DrawString(Chr(149), New Font("Arial", 10, FontStyle.Bold), LineGraphSolidColour3, vaPointer2 - 2, xPointer - 7)
                vaPointer2 = vaPointer2 + numberOfIncrements
            Next

            ' The mode series uses the green brush. A player whose mode came out as 0, because of
            ' no amounts or a tie, is plotted on the zero line.
            vaPointer2 = hPointer + numberOfIncrements

            For i = 1 To playerNo
                If i > 1 Then

                    ' Equal neighbouring modes jump to Mode1 and draw a flat segment. Otherwise
                    ' the value slope is spread over the horizontal gap.
                    If ReportDetails(i).Mode = ReportDetails(i - 1).Mode Then increment = 0 : GoTo Mode1
                    If ReportDetails(i).Mode < 0 And ReportDetails(i - 1).Mode < 0 Then
                        increment = (ReportDetails(i).Mode - ReportDetails(i - 1).Mode) / numberOfIncrements
                    Else
                        increment = (ReportDetails(i).Mode - ReportDetails(i - 1).Mode) / numberOfIncrements
                    End If
                    increment = (count2 / count) * increment
Mode1:
                    If ReportDetails(i - 1).Mode < 0 Then
                        tempNo = vaPointer - ((count2 / count) * ReportDetails(i - 1).Mode)
                    ElseIf ReportDetails(i - 1).Mode > 0 Then
                        tempNo = vaPointer - ((count2 / count) * ReportDetails(i - 1).Mode)
                    Else
                        tempNo = vaPointer
                    End If

                    For j = CInt(vaPointer2 - numberOfIncrements) To CInt(vaPointer2)
                        e.Graphics.FillRectangle(LineGraphSolidColour2, CSng(j), CSng(tempNo), 2, 2)
                        tempNo = tempNo - increment
                    Next
                End If

                ' The mode marker is placed the same way as the mean marker, in green.
                xPointer = vaPointer - ((count2 / count) * ReportDetails(i).Mode)
                e.Graphics.DrawString(Chr(149), New Font("Arial", 10, FontStyle.Bold), LineGraphSolidColour2, vaPointer2 - 2, xPointer - 7)
                vaPointer2 = vaPointer2 + numberOfIncrements
            Next

            ' The standard deviation series uses the orange brush. When the calculation above
            ' assigned no deviation, for a single amount or all-identical amounts, the slot's
            ' StandardDeviation keeps whatever it already held.
            vaPointer2 = hPointer + numberOfIncrements

            For i = 1 To playerNo
                If i > 1 Then

                    ' Equal neighbouring deviations jump to StanDev1 and draw a flat segment.
                    ' Otherwise the slope is scaled to pixels as in the other series.
                    If ReportDetails(i).StandardDeviation = ReportDetails(i - 1).StandardDeviation Then increment = 0 : GoTo StanDev1
                    If ReportDetails(i).StandardDeviation < 0 And ReportDetails(i - 1).StandardDeviation < 0 Then
                        increment = (ReportDetails(i).StandardDeviation - ReportDetails(i - 1).StandardDeviation) / numberOfIncrements
                    Else
                        increment = (ReportDetails(i).StandardDeviation - ReportDetails(i - 1).StandardDeviation) / numberOfIncrements
                    End If
                    increment = (count2 / count) * increment
StanDev1:
                    If ReportDetails(i - 1).StandardDeviation < 0 Then
                        tempNo = vaPointer - ((count2 / count) * ReportDetails(i - 1).StandardDeviation)
                    ElseIf ReportDetails(i - 1).StandardDeviation > 0 Then
                        tempNo = vaPointer - ((count2 / count) * ReportDetails(i - 1).StandardDeviation)
                    Else
                        tempNo = vaPointer
                    End If

                    For j = CInt(vaPointer2 - numberOfIncrements) To CInt(vaPointer2)
                        e.Graphics.FillRectangle(LineGraphSolidColour4, CSng(j), CSng(tempNo), 2, 2)
                        tempNo = tempNo - increment
                    Next
                End If

                ' The deviation marker is placed with the same offsets as the other series'
                ' markers.
                xPointer = vaPointer - ((count2 / count) * ReportDetails(i).StandardDeviation)
                e.Graphics.DrawString(Chr(149), New Font("Arial", 10, FontStyle.Bold), LineGraphSolidColour4, vaPointer2 - 2, xPointer - 7)
                vaPointer2 = vaPointer2 + numberOfIncrements
            Next


        Catch ex As Exception
            ' The message depends on ChangeMade. When it is set, the text suggests saving the
            ' changes first. Whatever was drawn before the exception stays on the page.
            If ChangeMade Then
                MsgBox("This report is not currently available. Try saving the changes made.")
            Else
                MsgBox("This report is not currently available.")
            End If
        End Try

    End Sub


End Class
