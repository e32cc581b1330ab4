' Draws a box-plot chart of each player's amounts for the active season onto GraphicsChart.
' DisplayReport6 first copies every non-empty amount into a per-player slot of DistributionArray,
' then works out the median, hinges, fences and whiskers for each player with at least seven
' amounts. It then fixes a vertical scale of fourteen equal steps from the overall minimum and
' maximum, draws the frame, axes, labels and a dotted zero line, and draws each player's box,
' whiskers and outlier marks. Any exception on the way stops the drawing and shows a message box
' instead.
Option Strict On
Option Explicit On 
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Partial Module ReportProcedures


    ''' <summary>
    ''' Reads SEASONS, ActiveSeasonNo, MaxPlayers, MaxEvents and ChangeMade and draws onto
    ''' GraphicsChart. It keeps all its working data in locals, so each call rebuilds the chart from
    ''' the current season data.
    ''' </summary>
    Public Sub DisplayReport6()

        'Statistical Procedures

        Dim Counter, ListCounter, EndCounter As Integer
        Dim MidExtreme, MinPlayerAmount, MaxPlayerAmount, TempMin, TempMax As Decimal
        Dim ScaleInterval, PlayerCount, SecondElement, LastElement As Integer
        ' DistanceMinToZero holds the value at the bottom of the vertical axis rather than a
        ' distance. Since the minimum search starts at zero, it is always a whole number of -1 or
        ' less.
        Dim DistanceMinToZero, YSingleIntervalGraph As Integer
        ' UnitsToZero is reused: first as the width of the value range, then as the fraction of a
        ' step above the tick below zero, then as a pixel row for each line drawn.
        Dim YZeroGraph, UnitsToZero As Decimal
        ' IncreaseBy is the horizontal pixel gap between player columns; TopEnd is the value at
        ' the top tick of the vertical axis.
        Dim IncreaseBy, TopEnd As Integer

        Dim BlackBrush As New System.Drawing.SolidBrush(Color.Black)
        Dim WhiteBrush As New System.Drawing.SolidBrush(Color.White)
        Dim RedBrush As New System.Drawing.SolidBrush(Color.Red)
        Dim GreenBrush As New System.Drawing.SolidBrush(Color.Green)
        Dim BlueBrush As New System.Drawing.SolidBrush(Color.Blue)
        Dim OrangeBrush As New System.Drawing.SolidBrush(Color.Orange)
        Dim TitleFont As New Font("Arial", 12, FontStyle.Bold)
        Dim SubTitleFont As New Font("Arial", 10, FontStyle.Bold)
        Dim LabelFont As New Font("Arial", 8)
        ' Slots 1 to 10 hold one player each and slot 0 is not used. The collection step below
        ' hard-codes those ten slots.
        Dim DistributionArray(10) As DefinitionModule.ReportDetails
        Dim LeftGraph As Integer
        Dim BottomAxis As Integer
        Dim CharWidth As Integer
        Dim ValuesArray() As Decimal
        Dim ValueString As String

        Try

            'Defalt Values

            For Counter = 1 To MaxPlayers
                DistributionArray(Counter).NoOfEvents = 0
                ' Each player gets a fresh amounts array indexed 0 to MaxEvents, and amounts are
                ' stored from index 1 upward, so any values from an earlier call are discarded.
                ReDim DistributionArray(Counter).PlayerAmounts(MaxEvents)
            Next

            'Rempve empty 'blank' list items 

            For Counter = 1 To SEASONS(ActiveSeasonNo).NoOfEvents 'Remove 'blank' list items
                If SEASONS(ActiveSeasonNo).PlayersNames.Player1 <> "" And SEASONS(ActiveSeasonNo).Events(Counter).Player1Amount <> "" Then
                    DistributionArray(1).NoOfEvents = DistributionArray(1).NoOfEvents + 1
                    DistributionArray(1).PlayerAmounts(CInt(DistributionArray(1).NoOfEvents)) = CDec(SEASONS(ActiveSeasonNo).Events(Counter).Player1Amount)
                    DistributionArray(1).PlayerName = SEASONS(ActiveSeasonNo).PlayersNames.Player1
                End If
                If SEASONS(ActiveSeasonNo).PlayersNames.Player2 <> "" And SEASONS(ActiveSeasonNo).Events(Counter).Player2Amount <> "" Then
                    DistributionArray(2).NoOfEvents = DistributionArray(2).NoOfEvents + 1
                    DistributionArray(2).PlayerAmounts(CInt(DistributionArray(2).NoOfEvents)) = CDec(SEASONS(ActiveSeasonNo).Events(Counter).Player2Amount)
                    DistributionArray(2).PlayerName = SEASONS(ActiveSeasonNo).PlayersNames.Player2
                End If
                If SEASONS(ActiveSeasonNo).PlayersNames.Player3 <> "" And SEASONS(ActiveSeasonNo).Events(Counter).Player3Amount <> "" Then
                    DistributionArray(3).NoOfEvents = DistributionArray(3).NoOfEvents + 1
                    DistributionArray(3).PlayerAmounts(CInt(DistributionArray(3).NoOfEvents)) = CDec(SEASONS(ActiveSeasonNo).Events(Counter).Player3Amount)
                    DistributionArray(3).PlayerName = SEASONS(ActiveSeasonNo).PlayersNames.Player3
                End If
                If SEASONS(ActiveSeasonNo).PlayersNames.Player4 <> "" And SEASONS(ActiveSeasonNo).Events(Counter).Player4Amount <> "" Then
                    DistributionArray(4).NoOfEvents = DistributionArray(4).NoOfEvents + 1
                    DistributionArray(4).PlayerAmounts(CInt(DistributionArray(4).NoOfEvents)) = CDec(SEASONS(ActiveSeasonNo).Events(Counter).Player4Amount)
                    DistributionArray(4).PlayerName = SEASONS(ActiveSeasonNo).PlayersNames.Player4
                End If
                If SEASONS(ActiveSeasonNo).PlayersNames.Player5 <> "" And SEASONS(ActiveSeasonNo).Events(Counter).Player5Amount <> "" Then
                    DistributionArray(5).NoOfEvents = DistributionArray(5).NoOfEvents + 1
                    DistributionArray(5).PlayerAmounts(CInt(DistributionArray(5).NoOfEvents)) = CDec(SEASONS(ActiveSeasonNo).Events(Counter).Player5Amount)
                    DistributionArray(5).PlayerName = SEASONS(ActiveSeasonNo).PlayersNames.Player5
                End If
                If SEASONS(ActiveSeasonNo).PlayersNames.Player6 <> "" And SEASONS(ActiveSeasonNo).Events(Counter).Player6Amount <> "" Then
                    DistributionArray(6).NoOfEvents = DistributionArray(6).NoOfEvents + 1
                    DistributionArray(6).PlayerAmounts(CInt(DistributionArray(6).NoOfEvents)) = CDec(SEASONS(ActiveSeasonNo).Events(Counter).Player6Amount)
                    DistributionArray(6).PlayerName = SEASONS(ActiveSeasonNo).PlayersNames.Player6
                End If
                If SEASONS(ActiveSeasonNo).PlayersNames.Player7 <> "" And SEASONS(ActiveSeasonNo).Events(Counter).Player7Amount <> "" Then
                    DistributionArray(7).NoOfEvents = DistributionArray(7).NoOfEvents + 1
                    DistributionArray(7).PlayerAmounts(CInt(DistributionArray(7).NoOfEvents)) = CDec(SEASONS(ActiveSeasonNo).Events(Counter).Player7Amount)
                    DistributionArray(7).PlayerName = SEASONS(ActiveSeasonNo).PlayersNames.Player7
                End If
                If SEASONS(ActiveSeasonNo).PlayersNames.Player8 <> "" And SEASONS(ActiveSeasonNo).Events(Counter).Player8Amount <> "" Then
                    DistributionArray(8).NoOfEvents = DistributionArray(8).NoOfEvents + 1
                    DistributionArray(8).PlayerAmounts(CInt(DistributionArray(8).NoOfEvents)) = CDec(SEASONS(ActiveSeasonNo).Events(Counter).Player8Amount)
                    DistributionArray(8).PlayerName = SEASONS(ActiveSeasonNo).PlayersNames.Player8
                End If
                If SEASONS(ActiveSeasonNo).PlayersNames.Player9 <> "" And SEASONS(ActiveSeasonNo).Events(Counter).Player9Amount <> "" Then
                    DistributionArray(9).NoOfEvents = DistributionArray(9).NoOfEvents + 1
                    DistributionArray(9).PlayerAmounts(CInt(DistributionArray(9).NoOfEvents)) = CDec(SEASONS(ActiveSeasonNo).Events(Counter).Player9Amount)
                    DistributionArray(9).PlayerName = SEASONS(ActiveSeasonNo).PlayersNames.Player9
                End If
                If SEASONS(ActiveSeasonNo).PlayersNames.Player10 <> "" And SEASONS(ActiveSeasonNo).Events(Counter).Player10Amount <> "" Then
                    DistributionArray(10).NoOfEvents = DistributionArray(10).NoOfEvents + 1
                    DistributionArray(10).PlayerAmounts(CInt(DistributionArray(10).NoOfEvents)) = CDec(SEASONS(ActiveSeasonNo).Events(Counter).Player10Amount)
                    DistributionArray(10).PlayerName = SEASONS(ActiveSeasonNo).PlayersNames.Player10
                End If
            Next

            'Sort/rank into ascending order, values into new array and descriptive data

            For Counter = 1 To MaxPlayers
                ' Statistics are only worked out for players with seven or more amounts. Other
                ' players keep zero statistics and later get a name on the axis but no box.
                If DistributionArray(Counter).NoOfEvents >= 7 Then
                    ' The amounts are copied into a zero-based array so they can be sorted without
                    ' disturbing PlayerAmounts, which keeps event order for the outlier pass.
                    ReDim ValuesArray(CInt(DistributionArray(Counter).NoOfEvents - 1))
                    For ListCounter = 0 To CInt(DistributionArray(Counter).NoOfEvents - 1)
                        ValuesArray(ListCounter) = DistributionArray(Counter).PlayerAmounts(ListCounter + 1)
                    Next

                    Array.Sort(ValuesArray)

                    ' With 8 values, EndCounter is 4 and the median is the mean of indices 3 and
                    ' 4. With 7 values, EndCounter is Int(3.5) = 3, and index 3 is the middle of 0
                    ' to 6.
                    If NumberIsEven(CInt(DistributionArray(Counter).NoOfEvents)) Then
                        EndCounter = CInt(Int(DistributionArray(Counter).NoOfEvents / 2))
                        ' A zero sum gives the same result as the average would, so this branch
                        ' only sets zero directly.
                        If (ValuesArray(EndCounter - 1) + ValuesArray(EndCounter)) = 0 Then
                            DistributionArray(Counter).Median = 0
                        Else
                            DistributionArray(Counter).Median = (ValuesArray(EndCounter - 1) + ValuesArray(EndCounter)) / 2
                        End If
                    Else
                        EndCounter = CInt(Int(DistributionArray(Counter).NoOfEvents / 2))
                        DistributionArray(Counter).Median = ValuesArray(EndCounter)
                    End If

                    ' Hinges are taken at a quarter of the sorted list from each end. For example,
                    ' with 8 values EndCounter goes 4 to 2, giving the lower hinge at index 2 and
                    ' the upper at index 8 - 1 - 2 = 5.
                    EndCounter = CInt(Int(EndCounter / 2))
                    DistributionArray(Counter).HingeLower = ValuesArray(EndCounter)
                    ' With 7 values, EndCounter is 3 after the median, so it becomes Int(1.5) = 1.
                    ' That puts the lower hinge at index 1 and the upper hinge at 7 - 1 - 1 = 5.
                    EndCounter = CInt(DistributionArray(Counter).NoOfEvents - 1 - EndCounter)
                    DistributionArray(Counter).HingeUpper = ValuesArray(EndCounter)

                    ' Each fence lies 1.5 hinge spreads outside its hinge. For example, hinges of
                    ' 10 and 30 give a spread of 20, so the fences are 10 - 30 = -20 and 30 + 30 =
                    ' 60. The sum goes through Double because the 1.5 literal is a Double.
                    DistributionArray(Counter).FenceLower = CDec(CDbl(DistributionArray(Counter).HingeLower) - _
                            CDbl(DistributionArray(Counter).HingeUpper - DistributionArray(Counter).HingeLower) * 1.5)
                    DistributionArray(Counter).FenceUpper = CDec(CDbl(DistributionArray(Counter).HingeUpper) + _
                            CDbl(DistributionArray(Counter).HingeUpper - DistributionArray(Counter).HingeLower) * 1.5)

                    ' The lower fence is never above the lower hinge, so this scan stops at the
                    ' lower hinge's index at the latest and never runs past the array. The upper
                    ' scan is bounded the same way by the upper hinge.
                    ListCounter = 0
                    ' The lower whisker is the smallest value on or above the lower fence.
                    Do While ValuesArray(ListCounter) < DistributionArray(Counter).FenceLower
                        ListCounter = ListCounter + 1
                    Loop
                    DistributionArray(Counter).WhiskerLower = ValuesArray(ListCounter)

                    ListCounter = CInt(DistributionArray(Counter).NoOfEvents - 1)
                    ' The upper whisker is the largest value on or below the upper fence.
                    Do While ValuesArray(ListCounter) > DistributionArray(Counter).FenceUpper
                        ListCounter = ListCounter - 1
                    Loop
                    DistributionArray(Counter).WhiskerUpper = ValuesArray(ListCounter)

                End If

            Next

            'Determine max and min values for graphing scale

            MinPlayerAmount = 0 : MaxPlayerAmount = 0

            ' Both extremes start at zero, so the scale always includes zero even when every
            ' amount has the same sign. Every stored amount is scanned, including those of players
            ' too short for a box.
            For Counter = 1 To MaxPlayers
                For ListCounter = 1 To CInt(DistributionArray(Counter).NoOfEvents)
                    If DistributionArray(Counter).PlayerAmounts(ListCounter) > MaxPlayerAmount Then
                        MaxPlayerAmount = DistributionArray(Counter).PlayerAmounts(ListCounter)
                    ElseIf DistributionArray(Counter).PlayerAmounts(ListCounter) < MinPlayerAmount Then
                        MinPlayerAmount = DistributionArray(Counter).PlayerAmounts(ListCounter)
                    End If
                Next
            Next

            ' For example, a maximum of 47.5 and a minimum of -12.3 give TopEnd = 48 and
            ' DistanceMinToZero = Int(-12.3) - 1 = -14, because Int rounds toward negative
            ' infinity. UnitsToZero is then 48 + 14 = 62 and ScaleInterval is Int(62 / 14) + 1 =
            ' 5. TopEnd is then reset to -14 + 5 * 14 = 56, so fourteen steps of 5 span the axis.
            TopEnd = CInt(Int(MaxPlayerAmount) + 1) 'Round down and add 1 to integer part
            DistanceMinToZero = CInt(Int(MinPlayerAmount) - 1) 'Round down and minus 1 from integer part
            UnitsToZero = CDec(TopEnd + DistanceMinToZero * -1) 'Total intervals to maximum value
            ScaleInterval = CInt(Int(UnitsToZero / 14) + 1)
            TopEnd = DistanceMinToZero + ScaleInterval * 14

            'Draw axis start positions and lengths

            BottomAxis = 531
            ' BottomAxis is the pixel row of the lowest axis value. Each of the fourteen value
            ' steps is 20 pixels high, so the top tick is at 531 - 280 = 251.
            LeftGraph = 100

            ' The area is filled white before drawing, so an earlier chart on the same surface is
            ' covered, and then a 2-pixel black border is drawn around it.
            GraphicsChart.FillRectangle(WhiteBrush, 80, 200, 752, 392) 'Clear context area first
            GraphicsChart.FillRectangle(BlackBrush, 80, 200, 2, 390) 'left most
            GraphicsChart.FillRectangle(BlackBrush, 80, 200, 750, 2) 'top most
            GraphicsChart.FillRectangle(BlackBrush, 830, 200, 2, 390) 'right most
            GraphicsChart.FillRectangle(BlackBrush, 80, 590, 752, 2) 'bottom most

            GraphicsChart.DrawString("Box Plot Showing The Descriptive Statistics", TitleFont, BlackBrush, 288, 205)
            ' The word "Amounts" is written one letter per line, 10 pixels apart, to form a
            ' vertical axis title.
            GraphicsChart.DrawString("A", SubTitleFont, BlackBrush, 95, 351)
            GraphicsChart.DrawString("m", SubTitleFont, BlackBrush, 95, 361)
            GraphicsChart.DrawString("o", SubTitleFont, BlackBrush, 95, 371)
            GraphicsChart.DrawString("u", SubTitleFont, BlackBrush, 95, 381)
            GraphicsChart.DrawString("n", SubTitleFont, BlackBrush, 95, 391)
            GraphicsChart.DrawString("t", SubTitleFont, BlackBrush, 95, 401)
            GraphicsChart.DrawString("s", SubTitleFont, BlackBrush, 95, 411)
            GraphicsChart.DrawString("Players", SubTitleFont, BlackBrush, 445, 560)

            ' The vertical axis runs from row 251 to 533, with a tick every 20 pixels from 251 to
            ' 531, one per scale step. The top tick is drawn wider than the rest.
            GraphicsChart.FillRectangle(BlackBrush, 130, 251, 2, 282) 'Draw Vertical Axis
            GraphicsChart.FillRectangle(BlackBrush, 127, 251, 9, 2)  'Draw graph axis ticks
            GraphicsChart.FillRectangle(BlackBrush, 127, 271, 3, 2) 'Draw graph axis ticks
            GraphicsChart.FillRectangle(BlackBrush, 127, 291, 3, 2) 'Draw graph axis ticks
            GraphicsChart.FillRectangle(BlackBrush, 127, 311, 3, 2) 'Draw graph axis ticks
            GraphicsChart.FillRectangle(BlackBrush, 127, 331, 3, 2) 'Draw graph axis ticks
            GraphicsChart.FillRectangle(BlackBrush, 127, 351, 3, 2) 'Draw graph axis ticks
            GraphicsChart.FillRectangle(BlackBrush, 127, 371, 3, 2) 'Draw graph axis ticks
            GraphicsChart.FillRectangle(BlackBrush, 127, 391, 3, 2) 'Draw graph axis ticks
            GraphicsChart.FillRectangle(BlackBrush, 127, 411, 3, 2) 'Draw graph axis ticks
            GraphicsChart.FillRectangle(BlackBrush, 127, 431, 3, 2) 'Draw graph axis ticks
            GraphicsChart.FillRectangle(BlackBrush, 127, 451, 3, 2) 'Draw graph axis ticks
            GraphicsChart.FillRectangle(BlackBrush, 127, 471, 3, 2) 'Draw graph axis ticks
            GraphicsChart.FillRectangle(BlackBrush, 127, 491, 3, 2) 'Draw graph axis ticks
            GraphicsChart.FillRectangle(BlackBrush, 127, 511, 3, 2) 'Draw graph axis ticks
            GraphicsChart.FillRectangle(BlackBrush, 127, 531, 3, 2) 'Draw graph axis ticks
            ' The horizontal axis starts at x = 127 and ends at 797, where a taller end tick is
            ' drawn later.
            GraphicsChart.FillRectangle(BlackBrush, 127, BottomAxis, 670, 2) 'Draw horizontal axis and ticks

            PlayerCount = 0

            ' Players with a name are moved down into slots 1 to PlayerCount, in their original
            ' order. The target slot is never higher than the source slot, so no source is
            ' overwritten before it is read. A name is only set when an amount was stored, so
            ' players with no amounts drop out. Slots above PlayerCount keep stale data but are
            ' never read afterward.
            For Counter = 1 To MaxPlayers
                If DistributionArray(Counter).PlayerName <> "" Then
                    PlayerCount = PlayerCount + 1
                    DistributionArray(PlayerCount).PlayerName = DistributionArray(Counter).PlayerName
                    DistributionArray(PlayerCount).Median = DistributionArray(Counter).Median
                    DistributionArray(PlayerCount).NoOfEvents = DistributionArray(Counter).NoOfEvents
                    DistributionArray(PlayerCount).HingeLower = DistributionArray(Counter).HingeLower
                    DistributionArray(PlayerCount).HingeUpper = DistributionArray(Counter).HingeUpper
                    DistributionArray(PlayerCount).WhiskerLower = DistributionArray(Counter).WhiskerLower
                    DistributionArray(PlayerCount).WhiskerUpper = DistributionArray(Counter).WhiskerUpper
                    DistributionArray(PlayerCount).FenceLower = DistributionArray(Counter).FenceLower
                    DistributionArray(PlayerCount).FenceUpper = DistributionArray(Counter).FenceUpper
                    For ListCounter = 1 To CInt(DistributionArray(Counter).NoOfEvents)
                        DistributionArray(PlayerCount).PlayerAmounts(ListCounter) = DistributionArray(Counter).PlayerAmounts(ListCounter)
                    Next
                End If
            Next

            ' Columns split 740 pixels into PlayerCount + 1 equal gaps. For example, 4 players
            ' give Int(740 / 5) = 148, which places ticks at x = 248, 396, 544 and 692.
            IncreaseBy = CInt(Int(740 / (PlayerCount + 1)))

            For Counter = 1 To PlayerCount

                GraphicsChart.FillRectangle(BlackBrush, LeftGraph + IncreaseBy * Counter, BottomAxis, 2, 5)
                ' Each name is shifted left by 2 pixels per character plus 5, to roughly centre it
                ' under its tick.
                GraphicsChart.DrawString(DistributionArray(Counter).PlayerName, New Font("Arial", 7, FontStyle.Bold), _
                    BlackBrush, CSng(LeftGraph + IncreaseBy * Counter - (DistributionArray(Counter).PlayerName.Length * 2) - 5), BottomAxis + 10)

            Next

            GraphicsChart.FillRectangle(BlackBrush, 797, BottomAxis - 4, 2, 9) 'Draw axis ticks

            ' Labels go on every second tick, which is 40 pixels apart, from the bottom value up
            ' to TopEnd. Each label's value is DistanceMinToZero plus an even multiple of
            ' ScaleInterval.
            LastElement = DistanceMinToZero

            ValueString = Convert.ToString(LastElement)

            If LastElement < 0 Then
                ' A negative label loses its leading minus sign and is wrapped in parentheses, so
                ' -14 is printed as (14).
                ValueString = ValueString.Remove(0, 1)
                ValueString = "(" + ValueString + ")"
            End If

            CharWidth = ValueString.Length
            ' Starting the text 4 pixels left per character roughly right-aligns it against the
            ' axis. For example, "(14)" has 4 characters and starts at x = 107.
            GraphicsChart.DrawString(ValueString, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CharWidth * 4), 527)

            LastElement = DistanceMinToZero + ScaleInterval * 2

            ValueString = Convert.ToString(LastElement)

            If LastElement < 0 Then
                ValueString = ValueString.Remove(0, 1)
                ValueString = "(" + ValueString + ")"
            End If

            CharWidth = ValueString.Length
            GraphicsChart.DrawString(ValueString, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CharWidth * 4), 527 - 40)

            LastElement = DistanceMinToZero + ScaleInterval * 4

            ValueString = Convert.ToString(LastElement)

            If LastElement < 0 Then
                ValueString = ValueString.Remove(0, 1)
                ValueString = "(" + ValueString + ")"
            End If

            CharWidth = ValueString.Length
            GraphicsChart.DrawString(ValueString, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CharWidth * 4), 527 - 80)

            LastElement = DistanceMinToZero + ScaleInterval * 6

            ValueString = Convert.ToString(LastElement)

            If LastElement < 0 Then
                ValueString = ValueString.Remove(0, 1)
                ValueString = "(" + ValueString + ")"
            End If

            CharWidth = ValueString.Length
            GraphicsChart.DrawString(ValueString, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CharWidth * 4), 527 - 120)

            LastElement = DistanceMinToZero + ScaleInterval * 8

            ValueString = Convert.ToString(LastElement)

            If LastElement < 0 Then
                ValueString = ValueString.Remove(0, 1)
                ValueString = "(" + ValueString + ")"
            End If

            CharWidth = ValueString.Length
            GraphicsChart.DrawString(ValueString, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CharWidth * 4), 527 - 160)

            LastElement = DistanceMinToZero + ScaleInterval * 10

            ValueString = Convert.ToString(LastElement)

            If LastElement < 0 Then
                ValueString = ValueString.Remove(0, 1)
                ValueString = "(" + ValueString + ")"
            End If

            CharWidth = ValueString.Length
            GraphicsChart.DrawString(ValueString, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CharWidth * 4), 527 - 200)

            LastElement = DistanceMinToZero + ScaleInterval * 12

            ValueString = Convert.ToString(LastElement)

            If LastElement < 0 Then
                ValueString = ValueString.Remove(0, 1)
                ValueString = "(" + ValueString + ")"
            End If

            CharWidth = ValueString.Length
            GraphicsChart.DrawString(ValueString, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CharWidth * 4), 527 - 240)

            ' The top label is TopEnd, which equals DistanceMinToZero + ScaleInterval * 14.
            LastElement = TopEnd

            ValueString = Convert.ToString(LastElement)

            If LastElement < 0 Then
                ValueString = ValueString.Remove(0, 1)
                ValueString = "(" + ValueString + ")"
            End If

            CharWidth = ValueString.Length
            GraphicsChart.DrawString(ValueString, New Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CharWidth * 4), 527 - 280)

            'Work out intersept point on graph

            Counter = 0

            ' This finds the first tick whose value is above zero. Using the example scale with
            ' bottom -14 and step 5, the tick values are -14, -9, -4 and then 1, so Counter stops
            ' at 3. The limit of 14 stops the loop at the top tick.
            Do Until DistanceMinToZero + Counter * ScaleInterval > 0 Or Counter = 14

                Counter = Counter + 1

            Loop

            'Draw y = 0 on graph

            SecondElement = Counter 'Rename counter for reuse
            YSingleIntervalGraph = 20 'Default
            ' The row for zero is found by going up SecondElement ticks and then back down by the
            ' fraction of a step that tick lies above zero. In the example, (-14 + 15) / 5 = 0.2,
            ' so YZeroGraph = 531 - 60 + 4 = 475. That is 14 / 5 * 20 = 56 pixels above the
            ' bottom.
            UnitsToZero = CDec((DistanceMinToZero + SecondElement * ScaleInterval) / ScaleInterval)
            YZeroGraph = BottomAxis - SecondElement * YSingleIntervalGraph + (UnitsToZero * YSingleIntervalGraph)

            GraphicsChart.DrawString("zero", New Font("Arial", 7, FontStyle.Regular), BlackBrush, 796, YZeroGraph - 6)
            ' The dotted zero line is drawn as 2-pixel dashes every 3 pixels across the plot
            ' width.
            For Counter = 130 To 796 Step 3
                GraphicsChart.FillRectangle(BlackBrush, Counter, YZeroGraph, 2, 1)
            Next

            'Draw groups
            YSingleIntervalGraph = 20 'Default
            ' MidExtreme starts at the first player's tick. The box is drawn from MidExtreme - 20
            ' to MidExtreme + 40, so it is centred on MidExtreme + 10, where the whisker stems are
            ' drawn.
            MidExtreme = LeftGraph + IncreaseBy

            For Counter = 1 To PlayerCount

                If DistributionArray(Counter).NoOfEvents >= 7 Then


                    ' Each sign branch works out the same mapping, row = YZeroGraph - value * 20 /
                    ' ScaleInterval; the zero branch is that mapping at value zero. TempMin ends
                    ' up as the top edge of the box, because the upper hinge has the smaller row
                    ' number.
                    If DistributionArray(Counter).HingeUpper < 0 Then
                        TempMin = CDec(YZeroGraph + (YSingleIntervalGraph / ScaleInterval) * (DistributionArray(Counter).HingeUpper * -1))
                    Else
                        If DistributionArray(Counter).HingeUpper > 0 Then

                            TempMin = CDec(YZeroGraph - (YSingleIntervalGraph / ScaleInterval) * (DistributionArray(Counter).HingeUpper))
                        Else
                            TempMin = YZeroGraph 'If zero
                        End If
                    End If


                    If DistributionArray(Counter).HingeLower < 0 Then
                        TempMax = CDec(YZeroGraph + (YSingleIntervalGraph / ScaleInterval) * (DistributionArray(Counter).HingeLower * -1))
                    Else
                        If DistributionArray(Counter).HingeLower > 0 Then
                            TempMax = CDec(YZeroGraph - (YSingleIntervalGraph / ScaleInterval) * (DistributionArray(Counter).HingeLower))
                        Else
                            TempMax = YZeroGraph 'If zero
                        End If
                    End If

                    ' The lower hinge's row minus the upper hinge's row gives the box height. For
                    ' example, with hinges of 10 and 30, a step of 5 and zero at 475, the rows are
                    ' 435 and 355, so the height is 80.
                    TempMax = TempMax - TempMin
                    GraphicsChart.FillRectangle(RedBrush, MidExtreme - 20, TempMin, 60, TempMax)

                    If DistributionArray(Counter).Median < 0 Then
                        UnitsToZero = CDec(YZeroGraph + (YSingleIntervalGraph / ScaleInterval) * (DistributionArray(Counter).Median * -1))
                    Else
                        If DistributionArray(Counter).Median > 0 Then
                            UnitsToZero = CDec(YZeroGraph - (YSingleIntervalGraph / ScaleInterval) * (DistributionArray(Counter).Median))
                        Else
                            UnitsToZero = YZeroGraph 'If zero
                        End If
                    End If

                    ' The median is shown as a 2-pixel blue line across the full box width.
                    GraphicsChart.FillRectangle(BlueBrush, MidExtreme - 20, UnitsToZero, 60, 2)

                    If DistributionArray(Counter).WhiskerUpper < 0 Then
                        UnitsToZero = CDec(YZeroGraph + (YSingleIntervalGraph / ScaleInterval) * (DistributionArray(Counter).WhiskerUpper * -1))
                    Else
                        If DistributionArray(Counter).WhiskerUpper > 0 Then
                            UnitsToZero = CDec(YZeroGraph - (YSingleIntervalGraph / ScaleInterval) * (DistributionArray(Counter).WhiskerUpper))
                        Else
                            UnitsToZero = YZeroGraph 'If zero
                        End If
                    End If

                    ' The upper whisker gets a 40-pixel cap centred on the stem. Its stem runs
                    ' down from the cap by (WhiskerUpper - HingeUpper) * 20 / ScaleInterval pixels
                    ' to meet the top of the box.
                    GraphicsChart.FillRectangle(BlackBrush, MidExtreme - 10, UnitsToZero, 40, 2)
                    TempMin = DistributionArray(Counter).WhiskerUpper - DistributionArray(Counter).HingeUpper
                    TempMax = CDec((YSingleIntervalGraph / ScaleInterval) * TempMin)
                    GraphicsChart.FillRectangle(BlackBrush, MidExtreme + 10, UnitsToZero, 2, TempMax)


                    If DistributionArray(Counter).WhiskerLower < 0 Then
                        UnitsToZero = CDec(YZeroGraph + (YSingleIntervalGraph / ScaleInterval) * (DistributionArray(Counter).WhiskerLower * -1))
                    Else
                        If DistributionArray(Counter).WhiskerLower > 0 Then
                            UnitsToZero = CDec(YZeroGraph - (YSingleIntervalGraph / ScaleInterval) * (DistributionArray(Counter).WhiskerLower))
                        Else
                            UnitsToZero = YZeroGraph 'If zero
                        End If
                    End If

                    ' The lower stem starts at the lower hinge's row and runs down by (HingeLower
                    ' - WhiskerLower) scaled to pixels, so it ends at this cap.
                    GraphicsChart.FillRectangle(BlackBrush, MidExtreme - 10, UnitsToZero, 40, 2)
                    TempMin = DistributionArray(Counter).HingeLower - DistributionArray(Counter).WhiskerLower
                    TempMax = CDec((YSingleIntervalGraph / ScaleInterval) * TempMin)
                    UnitsToZero = CDec(YZeroGraph - (YSingleIntervalGraph / ScaleInterval) * (DistributionArray(Counter).HingeLower))
                    GraphicsChart.FillRectangle(BlackBrush, MidExtreme + 10, UnitsToZero, 2, TempMax)

                    ' Because each whisker is the most extreme amount inside its fence, every
                    ' amount beyond a whisker lies outside the fences and is marked with a red x.
                    ' Marks above the box are offset right and marks below are offset left.
                    For ListCounter = 1 To CInt(DistributionArray(Counter).NoOfEvents)

                        ' Outliers take the same value-to-pixel mapping as the box, for either sign.
                        If DistributionArray(Counter).PlayerAmounts(ListCounter) > DistributionArray(Counter).WhiskerUpper Then

                            UnitsToZero = CDec(YZeroGraph - (YSingleIntervalGraph / ScaleInterval) * DistributionArray(Counter).PlayerAmounts(ListCounter))
                            GraphicsChart.DrawString("x", SubTitleFont, RedBrush, MidExtreme + 5, UnitsToZero - 7)
                        End If

                        If DistributionArray(Counter).PlayerAmounts(ListCounter) < DistributionArray(Counter).WhiskerLower Then
                            UnitsToZero = CDec(YZeroGraph - (YSingleIntervalGraph / ScaleInterval) * DistributionArray(Counter).PlayerAmounts(ListCounter))
                            GraphicsChart.DrawString("x", SubTitleFont, RedBrush, MidExtreme - 5, UnitsToZero - 12)
                        End If

                    Next

                End If

                ' The column position advances for every player, including those drawn without a
                ' box, so boxes stay aligned with their name ticks.
                MidExtreme = MidExtreme + IncreaseBy

            Next

        Catch
            ' Any exception in the report ends up here, with some of the chart possibly already
            ' drawn. When ChangeMade is True, the message also suggests saving the changes.
            If ChangeMade = True Then
                MsgBox("This report is not currently available. Try saving the changes made.")
            Else
                MsgBox("This report is not currently available.")
            End If

        End Try

    End Sub

End Module
