' Prints a single page showing descriptive statistics for the active season: the title, the
' period, an optional logo, a framed key of player names and four pie charts comparing each
' player's mean, median, mode and sample standard deviation. The PrintPage handler first gathers
' each named player's recorded results from Seasons(ActiveSeasonNo) into the 1-based
' Player1Details array. It then computes the four statistics slot by slot and packs the slots that
' have a name down to positions 1..PlayersFound, so the key and every chart use consecutive rows.
' Key row n and slice n of every chart share the brush MyColours(n - 1), which keeps the legend in
' step with all four pies. Any exception raised after the brushes and fonts are created is caught
' and reported in a message box instead of reaching the print system.
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Runs for each page the print system requests, but e.HasMorePages is never set to True, so
	''' the document ends after this one page. Every statistic is rebuilt from the season data on
	''' each call, so nothing carries over from an earlier print run.
	''' </summary>
	Public Sub PrintReport5_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintReport5.PrintPage
		' Holds the sum of the absolute values of one statistic across the listed players. Each
		' slice's sweep is its own absolute value divided by this sum, times 360, so the slices
		' together fill the circle.
		Dim ChartTotal As Decimal
		'
		'The following variable(s) hold all the colours for the pie charts.
		'
		Dim RedBrush As New System.Drawing.SolidBrush(Color.Red) 'player1
		Dim YellowBrush As New System.Drawing.SolidBrush(Color.Yellow) 'player7
		Dim PurpleBrush As New System.Drawing.SolidBrush(Color.Purple) 'player6
		Dim BrownBrush As New System.Drawing.SolidBrush(Color.Brown) 'player5
		Dim BlackBrush As New System.Drawing.SolidBrush(Color.Black) 'player9
		Dim GrayBrush As New System.Drawing.SolidBrush(Color.Gray) 'player10
		Dim GreenBrush As New System.Drawing.SolidBrush(Color.Green) 'player3
		Dim BlueBrush As New System.Drawing.SolidBrush(Color.Blue) 'player2
		Dim OrangeBrush As New System.Drawing.SolidBrush(Color.Orange) 'player4
		Dim CyanBrush As New System.Drawing.SolidBrush(Color.Cyan) 'player8
		'
		'The following variable(s) identify the different fonts to be used in the report.
		'
		Dim TitleFont As New System.Drawing.Font("Arial", 12, FontStyle.Bold)
		' Used for the caption under each of the four pie charts.
		Dim ContentFont As New System.Drawing.Font("Arial", 10, FontStyle.Bold)
		' Small enough for the key, whose rows are only 10 units apart.
		Dim PlayerFont As New System.Drawing.Font("Arial", 8)
		'
		'This variable(s) hold(s) specific information for each of the players i.e.
		'the name of the player, the results recorded for all the events, the cumulative
		'total of the results recorded and the calculated statistics.
		'
		Dim i, j, k, PlayersFound, ArrayIndex, TempArrayPosition As Integer
		' StartAngle and SweepAngle are in degrees. GDI+ measures pie angles clockwise from the
		' positive x-axis, so a start of -90 puts the first slice at the top of the circle.
		Dim StartAngle As Decimal
		' Upper bound 10 gives slots 0 to 10. Slots 1 to 10 match PlayersNames.Player1 to
		' Player10, and slot 0 is never read. After the packing step near the end, the slots that
		' have a name sit at 1..PlayersFound in their original order.
		Dim Player1Details As DefinitionModule.ReportDetails() = New DefinitionModule.ReportDetails(10) {}
		' These are scratch arrays reused for every player. TheValues holds a zero-based sorted
		' copy of one player's results, while ModeValues and ModeFrequencies hold the distinct
		' values and how many times each occurs. Each ReDim throws away what the previous player
		' left in them.
		Dim TheValues(), ModeValues(), ModeFrequencies() As Decimal
		' This flag is True only while the highest frequency seen so far belongs to exactly one
		' distinct value.
		Dim MoreThanOnceOnly As Boolean
		' Holds the longest run of equal values found so far during the mode scan.
		Dim ModeCopy As Integer
		Dim SweepAngle As Decimal
		' Running sum of the recorded results for each player slot. It feeds the mean and the
		' mean's zero test.
		Dim Player1Total, Player2Total, Player3Total, Player4Total, Player5Total, Player6Total, Player7Total, Player8Total, Player9Total, Player10Total As Decimal
		' Counts the events that have a recorded result for each slot. The count is also the
		' 1-based position where that player's next result is stored in PlayerAmounts.
		Dim Player1Number, Player2Number, Player3Number, Player4Number, Player5Number, Player6Number, Player7Number, Player8Number, Player9Number, Player10Number As Integer

		' Indexed 0 to 9 by slice position, so slice j is painted in the same colour as key row j
		' + 1. The array is declared As Object, so the FillPie calls below resolve the brush
		' argument at run time.
		Dim MyColours() As Object = New Object(9) {}
		' This black pen outlines every circle and every slice.
		Dim PieChartLine As Pen = New Pen(Color.Black)
		MyColours(0) = RedBrush
		MyColours(1) = BlueBrush
		MyColours(2) = GreenBrush
		MyColours(3) = OrangeBrush
		MyColours(4) = BrownBrush
		MyColours(5) = PurpleBrush
		MyColours(6) = YellowBrush
		MyColours(7) = CyanBrush
		MyColours(8) = BlackBrush
		MyColours(9) = GrayBrush

		' Everything from here to the Catch is guarded. A non-numeric amount, an index past the
		' end of an array, or a drawing failure ends the statistics and drawing early and shows a
		' message box instead.
		Try
			'Set each of the players' amounts to zero(0).
			For i = 1 To MaxPlayers Step 1
				' Gives each slot indexes 0 to MaxEvents. Results are stored from index 1 upward,
				' so a player can hold one result per event of the season.
				Player1Details(i).PlayerAmounts = New Decimal(MaxEvents) {}
				For j = 1 To MaxEvents Step 1
					Player1Details(i).PlayerAmounts(j) = 0
				Next
			Next

			'Set the variables Player1Total, Player2Total etc. to zero(0).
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

			'Set the variables Player1Number, Player2Number etc. to zero(0).
			Player1Number = 0
			Player2Number = 0
			Player3Number = 0
			Player4Number = 0
			Player5Number = 0
			Player6Number = 0
			Player7Number = 0
			Player8Number = 0
			Player9Number = 0
			Player10Number = 0

			'Find the cummulative total for each player as well as how many times a result was recorded for that player.
			For i = 1 To Seasons(ActiveSeasonNo).NoOfEvents Step 1
				' A result counts only when the slot has a player name and the event's amount
				' string is not empty; a blank amount is skipped rather than treated as zero.
				' Events are read from 1 to NoOfEvents. Convert.ToDecimal throws on text that is
				' not a number, and that exception jumps straight to the Catch.
				If (Seasons(ActiveSeasonNo).PlayersNames.Player1 <> "") And (Seasons(ActiveSeasonNo).Events(i).Player1Amount <> "") Then
					Player1Total += Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player1Amount)
					' The counter is increased before the result is stored, so results land at
					' PlayerAmounts(1), (2) and so on with no gaps, even when some events are
					' blank. Example: the amounts "5", "" and "8" give PlayerAmounts(1) = 5,
					' PlayerAmounts(2) = 8 and Player1Number = 2.
					Player1Number += 1

					Player1Details(1).PlayerAmounts(Player1Number) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player1Amount)
					' The name is copied only once a result exists. A named player with no
					' recorded results therefore keeps an empty PlayerName and is left out of the
					' key and the charts.
					Player1Details(1).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player1

				End If
				' Slots 2 to 10 follow the same rules as the first slot. Each reads its own
				' PlayersNames field and Events amount field, and stores into the slot of the same
				' number.
				If (Seasons(ActiveSeasonNo).PlayersNames.Player2 <> "") And (Seasons(ActiveSeasonNo).Events(i).Player2Amount <> "") Then
					Player2Total += Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player2Amount)
					Player2Number += 1

					Player1Details(2).PlayerAmounts(Player2Number) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player2Amount)
					Player1Details(2).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player2

				End If
				If (Seasons(ActiveSeasonNo).PlayersNames.Player3 <> "") And (Seasons(ActiveSeasonNo).Events(i).Player3Amount <> "") Then
					Player3Total += Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player3Amount)
					Player3Number += 1

					Player1Details(3).PlayerAmounts(Player3Number) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player3Amount)
					Player1Details(3).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player3

				End If
				If (Seasons(ActiveSeasonNo).PlayersNames.Player4 <> "") And (Seasons(ActiveSeasonNo).Events(i).Player4Amount <> "") Then
					Player4Total += Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player4Amount)
					Player4Number += 1

					Player1Details(4).PlayerAmounts(Player4Number) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player4Amount)
					Player1Details(4).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player4

				End If
				If (Seasons(ActiveSeasonNo).PlayersNames.Player5 <> "") And (Seasons(ActiveSeasonNo).Events(i).Player5Amount <> "") Then
					Player5Total += Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player5Amount)
					Player5Number += 1

					Player1Details(5).PlayerAmounts(Player5Number) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player5Amount)
					Player1Details(5).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player5

				End If
				If (Seasons(ActiveSeasonNo).PlayersNames.Player6 <> "") And (Seasons(ActiveSeasonNo).Events(i).Player6Amount <> "") Then
					Player6Total += Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player6Amount)
					Player6Number += 1

					Player1Details(6).PlayerAmounts(Player6Number) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player6Amount)
					Player1Details(6).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player6

				End If
				If (Seasons(ActiveSeasonNo).PlayersNames.Player7 <> "") And (Seasons(ActiveSeasonNo).Events(i).Player7Amount <> "") Then
					Player7Total += Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player7Amount)
					Player7Number += 1

					Player1Details(7).PlayerAmounts(Player7Number) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player7Amount)
					Player1Details(7).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player7

				End If
				If (Seasons(ActiveSeasonNo).PlayersNames.Player8 <> "") And (Seasons(ActiveSeasonNo).Events(i).Player8Amount <> "") Then
					Player8Total += Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player8Amount)
					Player8Number += 1

					Player1Details(8).PlayerAmounts(Player8Number) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player8Amount)
					Player1Details(8).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player8

				End If
				If (Seasons(ActiveSeasonNo).PlayersNames.Player9 <> "") And (Seasons(ActiveSeasonNo).Events(i).Player9Amount <> "") Then
					Player9Total += Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player9Amount)
					Player9Number += 1

					Player1Details(9).PlayerAmounts(Player9Number) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player9Amount)
					Player1Details(9).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player9

				End If
				If (Seasons(ActiveSeasonNo).PlayersNames.Player10 <> "") And (Seasons(ActiveSeasonNo).Events(i).Player10Amount <> "") Then
					Player10Total += Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player10Amount)
					Player10Number += 1

					Player1Details(10).PlayerAmounts(Player10Number) = Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(i).Player10Amount)
					Player1Details(10).PlayerName = Seasons(ActiveSeasonNo).PlayersNames.Player10

				End If
			Next

			'Caculate the average for players that had scores recorded for them
			If (Player1Total <> 0) And (Player1Number > 0) Then
				' Mean is assigned only when the total is non-zero and at least one result exists;
				' otherwise the slot keeps its starting value. Example: results 4, 6 and 11 give
				' 21 / 3 = 7. Results 5 and -5 sum to 0 and skip the division.
				Player1Details(1).Mean = (Player1Total / Player1Number)
			End If
			If (Player2Total <> 0) And (Player2Number > 0) Then
				Player1Details(2).Mean = (Player2Total / Player2Number)
			End If
			If (Player3Total <> 0) And (Player3Number > 0) Then
				Player1Details(3).Mean = (Player3Total / Player3Number)
			End If
			If (Player4Total <> 0) And (Player4Number > 0) Then
				Player1Details(4).Mean = (Player4Total / Player4Number)
			End If
			If (Player5Total <> 0) And (Player5Number > 0) Then
				Player1Details(5).Mean = (Player5Total / Player5Number)
			End If
			If (Player6Total <> 0) And (Player6Number > 0) Then
				Player1Details(6).Mean = (Player6Total / Player6Number)
			End If
			If (Player7Total <> 0) And (Player7Number > 0) Then
				Player1Details(7).Mean = (Player7Total / Player7Number)
			End If
			If (Player8Total <> 0) And (Player8Number > 0) Then
				Player1Details(8).Mean = (Player8Total / Player8Number)
			End If
			If (Player9Total <> 0) And (Player9Number > 0) Then
				Player1Details(9).Mean = (Player9Total / Player9Number)
			End If
			If (Player10Total <> 0) And (Player10Number > 0) Then
				Player1Details(10).Mean = (Player10Total / Player10Number)
			End If

			'Determine the Median number for all the players.
			'PLAYER1
			If Player1Number > 0 Then

				' TheValues is rebuilt as a zero-based array from PlayerAmounts(1..n). This lets
				' Array.Sort order only the recorded results and not the unused tail of
				' PlayerAmounts.
				ReDim TheValues(Player1Number - 1)
				For j = 0 To Player1Number - 1 Step 1
					TheValues(j) = Player1Details(1).PlayerAmounts(j + 1)
				Next

				' An ascending sort puts the middle values at positions n/2 - 1 and n/2 for an
				' even count, and at Int(n/2) for an odd count.
				Array.Sort(TheValues)
				' In the branch taken when NumberIsEven returns True, the two middle elements are
				' averaged. Example: the sorted values 2, 3, 7 and 10 give TempArrayPosition 2 and
				' a median of (3 + 7) / 2 = 5.
				If NumberIsEven(Player1Number) Then
					TempArrayPosition = Int(Player1Number / 2)
					' A zero sum sets the median to 0 directly. Dividing 0 by 2 would give the
					' same value.
					If TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition) = 0 Then
						Player1Details(1).Median = 0
					Else
						Player1Details(1).Median = (TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition)) / 2
					End If
				Else
					' With a single result, the median is that result.
					If Player1Number = 1 Then
						Player1Details(1).Median = TheValues(0)
					Else
						' Player1Number / 2 is a floating division and Int truncates it, which
						' lands on the middle index for an odd count. Example: 5 results give
						' Int(2.5) = 2, which is the third sorted value.
						TempArrayPosition = Int(Player1Number / 2)
						Player1Details(1).Median = TheValues(TempArrayPosition)
					End If
				End If
			End If

			'PLAYER2
			If Player2Number > 0 Then

				' The median for slot 2 follows the same steps as slot 1, applied to slot 2's
				' results only.
				ReDim TheValues(Player2Number - 1)
				For j = 0 To Player2Number - 1 Step 1
					TheValues(j) = Player1Details(2).PlayerAmounts(j + 1)
				Next

				Array.Sort(TheValues)
				If NumberIsEven(Player2Number) Then
					TempArrayPosition = Int(Player2Number / 2)
					If TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition) = 0 Then
						Player1Details(2).Median = 0
					Else
						' Example: the sorted values 1, 1, 4 and 6 give position 2 and a median of
						' (1 + 4) / 2 = 2.5.
						Player1Details(2).Median = (TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition)) / 2
					End If
				Else
					If Player2Number = 1 Then
						Player1Details(2).Median = TheValues(0)
					Else
						TempArrayPosition = Int(Player2Number / 2)
						' Example: the three results 9, 2 and 8 sort to 2, 8, 9. Int(1.5) = 1
						' selects 8.
						Player1Details(2).Median = TheValues(TempArrayPosition)
					End If
				End If
			End If

			'PLAYER3
			If Player3Number > 0 Then

				' The medians for slots 3 to 10 repeat the slot 1 logic, each reading its own
				' PlayerAmounts and writing its own Median.
				ReDim TheValues(Player3Number - 1)
				For j = 0 To Player3Number - 1 Step 1
					TheValues(j) = Player1Details(3).PlayerAmounts(j + 1)
				Next

				Array.Sort(TheValues)
				If NumberIsEven(Player3Number) Then
					TempArrayPosition = Int(Player3Number / 2)
					If TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition) = 0 Then
						Player1Details(3).Median = 0
					Else
						Player1Details(3).Median = (TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition)) / 2
					End If
				Else
					If Player3Number = 1 Then
						Player1Details(3).Median = TheValues(0)
					Else
						TempArrayPosition = Int(Player3Number / 2)
						Player1Details(3).Median = TheValues(TempArrayPosition)
					End If
				End If
			End If

			'PLAYER4
			If Player4Number > 0 Then

				ReDim TheValues(Player4Number - 1)
				For j = 0 To Player4Number - 1 Step 1
					TheValues(j) = Player1Details(4).PlayerAmounts(j + 1)
				Next

				Array.Sort(TheValues)
				If NumberIsEven(Player4Number) Then
					TempArrayPosition = Int(Player4Number / 2)
					If TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition) = 0 Then
						Player1Details(4).Median = 0
					Else
						Player1Details(4).Median = (TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition)) / 2
					End If
				Else
					If Player4Number = 1 Then
						Player1Details(4).Median = TheValues(0)
					Else
						TempArrayPosition = Int(Player4Number / 2)
						Player1Details(4).Median = TheValues(TempArrayPosition)
					End If
				End If
			End If

			'PLAYER5
			If Player5Number > 0 Then

				ReDim TheValues(Player5Number - 1)
				For j = 0 To Player5Number - 1 Step 1
					TheValues(j) = Player1Details(5).PlayerAmounts(j + 1)
				Next

				Array.Sort(TheValues)
				If NumberIsEven(Player5Number) Then
					TempArrayPosition = Int(Player5Number / 2)
					If TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition) = 0 Then
						Player1Details(5).Median = 0
					Else
						Player1Details(5).Median = (TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition)) / 2
					End If
				Else
					If Player5Number = 1 Then
						Player1Details(5).Median = TheValues(0)
					Else
						TempArrayPosition = Int(Player5Number / 2)
						Player1Details(5).Median = TheValues(TempArrayPosition)
					End If
				End If
			End If

			'PLAYER6
			If Player6Number > 0 Then

				ReDim TheValues(Player6Number - 1)
				For j = 0 To Player6Number - 1 Step 1
					TheValues(j) = Player1Details(6).PlayerAmounts(j + 1)
				Next

				Array.Sort(TheValues)
				If NumberIsEven(Player6Number) Then
					TempArrayPosition = Int(Player6Number / 2)
					If TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition) = 0 Then
						Player1Details(6).Median = 0
					Else
						Player1Details(6).Median = (TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition)) / 2
					End If
				Else
					If Player6Number = 1 Then
						Player1Details(6).Median = TheValues(0)
					Else
						TempArrayPosition = Int(Player6Number / 2)
						Player1Details(6).Median = TheValues(TempArrayPosition)
					End If
				End If
			End If

			'PLAYER7
			If Player7Number > 0 Then

				ReDim TheValues(Player7Number - 1)
				For j = 0 To Player7Number - 1 Step 1
					TheValues(j) = Player1Details(7).PlayerAmounts(j + 1)
				Next

				Array.Sort(TheValues)
				If NumberIsEven(Player7Number) Then
					TempArrayPosition = Int(Player7Number / 2)
					If TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition) = 0 Then
						Player1Details(7).Median = 0
					Else
						Player1Details(7).Median = (TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition)) / 2
					End If
				Else
					If Player7Number = 1 Then
						Player1Details(7).Median = TheValues(0)
					Else
						TempArrayPosition = Int(Player7Number / 2)
						Player1Details(7).Median = TheValues(TempArrayPosition)
					End If
				End If
			End If

			'PLAYER8
			If Player8Number > 0 Then

				ReDim TheValues(Player8Number - 1)
				For j = 0 To Player8Number - 1 Step 1
					TheValues(j) = Player1Details(8).PlayerAmounts(j + 1)
				Next

				Array.Sort(TheValues)
				If NumberIsEven(Player8Number) Then
					TempArrayPosition = Int(Player8Number / 2)
					If TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition) = 0 Then
						Player1Details(8).Median = 0
					Else
						Player1Details(8).Median = (TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition)) / 2
					End If
				Else
					If Player8Number = 1 Then
						Player1Details(8).Median = TheValues(0)
					Else
						TempArrayPosition = Int(Player8Number / 2)
						Player1Details(8).Median = TheValues(TempArrayPosition)
					End If
				End If
			End If

			'PLAYER9
			If Player9Number > 0 Then

				ReDim TheValues(Player9Number - 1)
				For j = 0 To Player9Number - 1 Step 1
					TheValues(j) = Player1Details(9).PlayerAmounts(j + 1)
				Next

				Array.Sort(TheValues)
				If NumberIsEven(Player9Number) Then
					TempArrayPosition = Int(Player9Number / 2)
					If TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition) = 0 Then
						Player1Details(9).Median = 0
					Else
						Player1Details(9).Median = (TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition)) / 2
					End If
				Else
					If Player9Number = 1 Then
						Player1Details(9).Median = TheValues(0)
					Else
						TempArrayPosition = Int(Player9Number / 2)
						Player1Details(9).Median = TheValues(TempArrayPosition)
					End If
				End If
			End If

			'PLAYER10
			If Player10Number > 0 Then

				ReDim TheValues(Player10Number - 1)
				For j = 0 To Player10Number - 1 Step 1
					TheValues(j) = Player1Details(10).PlayerAmounts(j + 1)
				Next

				Array.Sort(TheValues)
				If NumberIsEven(Player10Number) Then
					TempArrayPosition = Int(Player10Number / 2)
					If TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition) = 0 Then
						Player1Details(10).Median = 0
					Else
						Player1Details(10).Median = (TheValues(TempArrayPosition - 1) + TheValues(TempArrayPosition)) / 2
					End If
				Else
					If Player10Number = 1 Then
						Player1Details(10).Median = TheValues(0)
					Else
						TempArrayPosition = Int(Player10Number / 2)
						Player1Details(10).Median = TheValues(TempArrayPosition)
					End If
				End If
			End If

			'Caculate the mode for all the players.
			'PLAYER1
			If Player1Number > 0 Then
				' A single result is its own mode with frequency 1, so the run counting below is
				' skipped for it.
				If Player1Number = 1 Then
					Player1Details(1).Mode = Player1Details(1).PlayerAmounts(1)
					Player1Details(1).Frequency = 1
				Else
					' The results are copied and sorted again so that equal values sit next to
					' each other and can be counted as runs.
					ReDim TheValues(Player1Number - 1)
					For j = 0 To Player1Number - 1 Step 1
						TheValues(j) = Player1Details(1).PlayerAmounts(j + 1)
					Next

					Array.Sort(TheValues)
					' ArrayIndex counts the distinct values. It starts at 1 for the first value
					' and grows by one at each change between neighbours. Example: the sorted
					' values 4, 4, 7, 9, 9, 9 give ArrayIndex 3.
					ArrayIndex = 1
					For j = 1 To Player1Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then ArrayIndex += 1
					Next
					' ReDim takes an upper bound, so each array gets ArrayIndex + 1 elements. Only
					' indexes 0 to ArrayIndex - 1 are filled and scanned.
					ReDim ModeValues(ArrayIndex), ModeFrequencies(ArrayIndex)
					' Builds one entry per run of equal values: ModeValues(k) holds the value and
					' ModeFrequencies(k) how often it occurs. For 4, 4, 7, 9, 9, 9 this gives the
					' values 4, 7, 9 with frequencies 2, 1, 3.
					k = 0
					ModeValues(k) = TheValues(0)
					ModeFrequencies(k) = 1
					For j = 1 To Player1Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then
							k += 1
							ModeValues(k) = TheValues(j)
							ModeFrequencies(k) = 1
						Else
							ModeFrequencies(k) += 1
						End If
					Next

					'Check the frequency array (ModeFrequencies) houses the largest number and that that number only occurs once (1).
					MoreThanOnceOnly = False
					' A strictly longer run records its position and sets the flag, while a run
					' equal to ModeCopy clears the flag. So the flag ends True only when one value
					' alone holds the top frequency. Frequencies 2, 1, 3 give mode 9 with
					' frequency 3. Frequencies 3, 2, 3 end with the flag False.
					ModeCopy = 0
					TempArrayPosition = 0
					For j = 0 To ArrayIndex - 1 Step 1
						If ModeFrequencies(j) > ModeCopy Then
							ModeCopy = CInt(ModeFrequencies(j))
							MoreThanOnceOnly = True
							TempArrayPosition = j
						ElseIf ModeFrequencies(j) = ModeCopy Then
							MoreThanOnceOnly = False
						End If
					Next

					'If the largest number occured once only then this is held in the variable(s) as the Mode.
					If MoreThanOnceOnly Then
						' The run's value and its count are kept, so Frequency tells how often the
						' modal result occurred.
						Player1Details(1).Mode = ModeValues(TempArrayPosition)
						Player1Details(1).Frequency = ModeFrequencies(TempArrayPosition)
					Else
						' A tie for the top frequency, including the case where all results
						' differ, reports both Mode and Frequency as 0. That draws a zero-width
						' slice in the mode chart.
						Player1Details(1).Mode = 0
						Player1Details(1).Frequency = 0
					End If
				End If
			Else 'There are no results recorded therefore no modal number. This variable is set to zero(0).
				' A slot with no results gets Mode and Frequency of 0, the same values a tie
				' produces.
				Player1Details(1).Mode = 0
				Player1Details(1).Frequency = 0
			End If

			'PLAYER2
			If Player2Number > 0 Then
				' The modes for slots 2 to 10 use the same run-length search as slot 1, each on
				' its own results.
				If Player2Number = 1 Then
					Player1Details(2).Mode = Player1Details(2).PlayerAmounts(1)
					Player1Details(2).Frequency = 1
				Else
					ReDim TheValues(Player2Number - 1)
					For j = 0 To Player2Number - 1 Step 1
						TheValues(j) = Player1Details(2).PlayerAmounts(j + 1)
					Next

					Array.Sort(TheValues)
					ArrayIndex = 1
					For j = 1 To Player2Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then ArrayIndex += 1
					Next
					ReDim ModeValues(ArrayIndex), ModeFrequencies(ArrayIndex)
					k = 0
					ModeValues(k) = TheValues(0)
					ModeFrequencies(k) = 1
					For j = 1 To Player2Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then
							k += 1
							ModeValues(k) = TheValues(j)
							ModeFrequencies(k) = 1
						Else
							ModeFrequencies(k) += 1
						End If
					Next

					'Check the frequency array (ModeFrequencies) houses the largest number and that that number only occurs once (1).
					MoreThanOnceOnly = False
					ModeCopy = 0
					TempArrayPosition = 0
					' Example: the sorted values 1, 2 and 3 form three runs of frequency 1. The
					' second run equals ModeCopy and clears the flag, the third does the same, so
					' no mode is reported.
					For j = 0 To ArrayIndex - 1 Step 1
						If ModeFrequencies(j) > ModeCopy Then
							ModeCopy = CInt(ModeFrequencies(j))
							MoreThanOnceOnly = True
							TempArrayPosition = j
						ElseIf ModeFrequencies(j) = ModeCopy Then
							MoreThanOnceOnly = False
						End If
					Next

					'If the largest number occured once only then this is held in the variable(s) as the Mode.
					If MoreThanOnceOnly Then
						Player1Details(2).Mode = ModeValues(TempArrayPosition)
						Player1Details(2).Frequency = ModeFrequencies(TempArrayPosition)
					Else
						Player1Details(2).Mode = 0
						Player1Details(2).Frequency = 0
					End If
				End If
			Else 'There are no results recorded therefore no modal number. This variable is set to zero(0).
				Player1Details(2).Mode = 0
				Player1Details(2).Frequency = 0
			End If

			'PLAYER3
			If Player3Number > 0 Then
				If Player3Number = 1 Then
					Player1Details(3).Mode = Player1Details(3).PlayerAmounts(1)
					Player1Details(3).Frequency = 1
				Else
					ReDim TheValues(Player3Number - 1)
					For j = 0 To Player3Number - 1 Step 1
						TheValues(j) = Player1Details(3).PlayerAmounts(j + 1)
					Next

					Array.Sort(TheValues)
					ArrayIndex = 1
					For j = 1 To Player3Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then ArrayIndex += 1
					Next
					ReDim ModeValues(ArrayIndex), ModeFrequencies(ArrayIndex)
					k = 0
					ModeValues(k) = TheValues(0)
					ModeFrequencies(k) = 1
					For j = 1 To Player3Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then
							k += 1
							ModeValues(k) = TheValues(j)
							ModeFrequencies(k) = 1
						Else
							ModeFrequencies(k) += 1
						End If
					Next

					'Check the frequency array (ModeFrequencies) houses the largest number and that that number only occurs once (1).
					MoreThanOnceOnly = False
					ModeCopy = 0
					TempArrayPosition = 0
					For j = 0 To ArrayIndex - 1 Step 1
						If ModeFrequencies(j) > ModeCopy Then
							ModeCopy = CInt(ModeFrequencies(j))
							MoreThanOnceOnly = True
							TempArrayPosition = j
						ElseIf ModeFrequencies(j) = ModeCopy Then
							MoreThanOnceOnly = False
						End If
					Next

					'If the largest number occured once only then this is held in the variable(s) as the Mode.
					If MoreThanOnceOnly Then
						Player1Details(3).Mode = ModeValues(TempArrayPosition)
						Player1Details(3).Frequency = ModeFrequencies(TempArrayPosition)
					Else
						Player1Details(3).Mode = 0
						Player1Details(3).Frequency = 0
					End If
				End If
			Else 'There are no results recorded therefore no modal number. This variable is set to zero(0).
				Player1Details(3).Mode = 0
				Player1Details(3).Frequency = 0
			End If

			'PLAYER4
			If Player4Number > 0 Then
				If Player4Number = 1 Then
					Player1Details(4).Mode = Player1Details(4).PlayerAmounts(1)
					Player1Details(4).Frequency = 1
				Else
					ReDim TheValues(Player4Number - 1)
					For j = 0 To Player4Number - 1 Step 1
						TheValues(j) = Player1Details(4).PlayerAmounts(j + 1)
					Next

					Array.Sort(TheValues)
					ArrayIndex = 1
					For j = 1 To Player4Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then ArrayIndex += 1
					Next
					ReDim ModeValues(ArrayIndex), ModeFrequencies(ArrayIndex)
					k = 0
					ModeValues(k) = TheValues(0)
					ModeFrequencies(k) = 1
					For j = 1 To Player4Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then
							k += 1
							ModeValues(k) = TheValues(j)
							ModeFrequencies(k) = 1
						Else
							ModeFrequencies(k) += 1
						End If
					Next

					'Check the frequency array (ModeFrequencies) houses the largest number and that that number only occurs once (1).
					MoreThanOnceOnly = False
					ModeCopy = 0
					TempArrayPosition = 0
					For j = 0 To ArrayIndex - 1 Step 1
						If ModeFrequencies(j) > ModeCopy Then
							ModeCopy = CInt(ModeFrequencies(j))
							MoreThanOnceOnly = True
							TempArrayPosition = j
						ElseIf ModeFrequencies(j) = ModeCopy Then
							MoreThanOnceOnly = False
						End If
					Next

					'If the largest number occured once only then this is held in the variable(s) as the Mode.
					If MoreThanOnceOnly Then
						Player1Details(4).Mode = ModeValues(TempArrayPosition)
						Player1Details(4).Frequency = ModeFrequencies(TempArrayPosition)
					Else
						Player1Details(4).Mode = 0
						Player1Details(4).Frequency = 0
					End If
				End If
			Else 'There are no results recorded therefore no modal number. This variable is set to zero(0).
				Player1Details(4).Mode = 0
				Player1Details(4).Frequency = 0
			End If

			'PLAYER5
			If Player5Number > 0 Then
				If Player5Number = 1 Then
					Player1Details(5).Mode = Player1Details(5).PlayerAmounts(1)
					Player1Details(5).Frequency = 1
				Else
					ReDim TheValues(Player5Number - 1)
					For j = 0 To Player5Number - 1 Step 1
						TheValues(j) = Player1Details(5).PlayerAmounts(j + 1)
					Next

					Array.Sort(TheValues)
					ArrayIndex = 1
					For j = 1 To Player5Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then ArrayIndex += 1
					Next
					ReDim ModeValues(ArrayIndex), ModeFrequencies(ArrayIndex)
					k = 0
					ModeValues(k) = TheValues(0)
					ModeFrequencies(k) = 1
					For j = 1 To Player5Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then
							k += 1
							ModeValues(k) = TheValues(j)
							ModeFrequencies(k) = 1
						Else
							ModeFrequencies(k) += 1
						End If
					Next

					'Check the frequency array (ModeFrequencies) houses the largest number and that that number only occurs once (1).
					MoreThanOnceOnly = False
					ModeCopy = 0
					TempArrayPosition = 0
					For j = 0 To ArrayIndex - 1 Step 1
						If ModeFrequencies(j) > ModeCopy Then
							ModeCopy = CInt(ModeFrequencies(j))
							MoreThanOnceOnly = True
							TempArrayPosition = j
						ElseIf ModeFrequencies(j) = ModeCopy Then
							MoreThanOnceOnly = False
						End If
					Next

					'If the largest number occured once only then this is held in the variable(s) as the Mode.
					If MoreThanOnceOnly Then
						Player1Details(5).Mode = ModeValues(TempArrayPosition)
						Player1Details(5).Frequency = ModeFrequencies(TempArrayPosition)
					Else
						Player1Details(5).Mode = 0
						Player1Details(5).Frequency = 0
					End If
				End If
			Else 'There are no results recorded therefore no modal number. This variable is set to zero(0).
				Player1Details(5).Mode = 0
				Player1Details(5).Frequency = 0
			End If

			'PLAYER6
			If Player6Number > 0 Then
				If Player6Number = 1 Then
					Player1Details(6).Mode = Player1Details(6).PlayerAmounts(1)
					Player1Details(6).Frequency = 1
				Else
					ReDim TheValues(Player6Number - 1)
					For j = 0 To Player6Number - 1 Step 1
						TheValues(j) = Player1Details(6).PlayerAmounts(j + 1)
					Next

					Array.Sort(TheValues)
					ArrayIndex = 1
					For j = 1 To Player6Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then ArrayIndex += 1
					Next
					ReDim ModeValues(ArrayIndex), ModeFrequencies(ArrayIndex)
					k = 0
					ModeValues(k) = TheValues(0)
					ModeFrequencies(k) = 1
					For j = 1 To Player6Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then
							k += 1
							ModeValues(k) = TheValues(j)
							ModeFrequencies(k) = 1
						Else
							ModeFrequencies(k) += 1
						End If
					Next

					'Check the frequency array (ModeFrequencies) houses the largest number and that that number only occurs once (1).
					MoreThanOnceOnly = False
					ModeCopy = 0
					TempArrayPosition = 0
					For j = 0 To ArrayIndex - 1 Step 1
						If ModeFrequencies(j) > ModeCopy Then
							ModeCopy = CInt(ModeFrequencies(j))
							MoreThanOnceOnly = True
							TempArrayPosition = j
						ElseIf ModeFrequencies(j) = ModeCopy Then
							MoreThanOnceOnly = False
						End If
					Next

					'If the largest number occured once only then this is held in the variable(s) as the Mode.
					If MoreThanOnceOnly Then
						Player1Details(6).Mode = ModeValues(TempArrayPosition)
						Player1Details(6).Frequency = ModeFrequencies(TempArrayPosition)
					Else
						Player1Details(6).Mode = 0
						Player1Details(6).Frequency = 0
					End If
				End If
			Else 'There are no results recorded therefore no modal number. This variable is set to zero(0).
				Player1Details(6).Mode = 0
				Player1Details(6).Frequency = 0
			End If

			'PLAYER7
			If Player7Number > 0 Then
				If Player7Number = 1 Then
					Player1Details(7).Mode = Player1Details(7).PlayerAmounts(1)
					Player1Details(7).Frequency = 1
				Else
					ReDim TheValues(Player7Number - 1)
					For j = 0 To Player7Number - 1 Step 1
						TheValues(j) = Player1Details(7).PlayerAmounts(j + 1)
					Next

					Array.Sort(TheValues)
					ArrayIndex = 1
					For j = 1 To Player7Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then ArrayIndex += 1
					Next
					ReDim ModeValues(ArrayIndex), ModeFrequencies(ArrayIndex)
					k = 0
					ModeValues(k) = TheValues(0)
					ModeFrequencies(k) = 1
					For j = 1 To Player7Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then
							k += 1
							ModeValues(k) = TheValues(j)
							ModeFrequencies(k) = 1
						Else
							ModeFrequencies(k) += 1
						End If
					Next

					'Check the frequency array (ModeFrequencies) houses the largest number and that that number only occurs once (1).
					MoreThanOnceOnly = False
					ModeCopy = 0
					TempArrayPosition = 0
					For j = 0 To ArrayIndex - 1 Step 1
						If ModeFrequencies(j) > ModeCopy Then
							ModeCopy = CInt(ModeFrequencies(j))
							MoreThanOnceOnly = True
							TempArrayPosition = j
						ElseIf ModeFrequencies(j) = ModeCopy Then
							MoreThanOnceOnly = False
						End If
					Next

					'If the largest number occured once only then this is held in the variable(s) as the Mode.
					If MoreThanOnceOnly Then
						Player1Details(7).Mode = ModeValues(TempArrayPosition)
						Player1Details(7).Frequency = ModeFrequencies(TempArrayPosition)
					Else
						Player1Details(7).Mode = 0
						Player1Details(7).Frequency = 0
					End If
				End If
			Else 'There are no results recorded therefore no modal number. This variable is set to zero(0).
				Player1Details(7).Mode = 0
				Player1Details(7).Frequency = 0
			End If

			'PLAYER8
			If Player8Number > 0 Then
				If Player8Number = 1 Then
					Player1Details(8).Mode = Player1Details(8).PlayerAmounts(1)
					Player1Details(8).Frequency = 1
				Else
					ReDim TheValues(Player8Number - 1)
					For j = 0 To Player8Number - 1 Step 1
						TheValues(j) = Player1Details(8).PlayerAmounts(j + 1)
					Next

					Array.Sort(TheValues)
					ArrayIndex = 1
					For j = 1 To Player8Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then ArrayIndex += 1
					Next
					ReDim ModeValues(ArrayIndex), ModeFrequencies(ArrayIndex)
					k = 0
					ModeValues(k) = TheValues(0)
					ModeFrequencies(k) = 1
					For j = 1 To Player8Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then
							k += 1
							ModeValues(k) = TheValues(j)
							ModeFrequencies(k) = 1
						Else
							ModeFrequencies(k) += 1
						End If
					Next

					'Check the frequency array (ModeFrequencies) houses the largest number and that that number only occurs once (1).
					MoreThanOnceOnly = False
					ModeCopy = 0
					TempArrayPosition = 0
					For j = 0 To ArrayIndex - 1 Step 1
						If ModeFrequencies(j) > ModeCopy Then
							ModeCopy = CInt(ModeFrequencies(j))
							MoreThanOnceOnly = True
							TempArrayPosition = j
						ElseIf ModeFrequencies(j) = ModeCopy Then
							MoreThanOnceOnly = False
						End If
					Next

					'If the largest number occured once only then this is held in the variable(s) as the Mode.
					If MoreThanOnceOnly Then
						Player1Details(8).Mode = ModeValues(TempArrayPosition)
						Player1Details(8).Frequency = ModeFrequencies(TempArrayPosition)
					Else
						Player1Details(8).Mode = 0
						Player1Details(8).Frequency = 0
					End If
				End If
			Else 'There are no results recorded therefore no modal number. This variable is set to zero(0).
				Player1Details(8).Mode = 0
				Player1Details(8).Frequency = 0
			End If

			'PLAYER9
			If Player9Number > 0 Then
				If Player9Number = 1 Then
					Player1Details(9).Mode = Player1Details(9).PlayerAmounts(1)
					Player1Details(9).Frequency = 1
				Else
					ReDim TheValues(Player9Number - 1)
					For j = 0 To Player9Number - 1 Step 1
						TheValues(j) = Player1Details(9).PlayerAmounts(j + 1)
					Next

					Array.Sort(TheValues)
					ArrayIndex = 1
					For j = 1 To Player9Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then ArrayIndex += 1
					Next
					ReDim ModeValues(ArrayIndex), ModeFrequencies(ArrayIndex)
					k = 0
					ModeValues(k) = TheValues(0)
					ModeFrequencies(k) = 1
					For j = 1 To Player9Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then
							k += 1
							ModeValues(k) = TheValues(j)
							ModeFrequencies(k) = 1
						Else
							ModeFrequencies(k) += 1
						End If
					Next

					'Check the frequency array (ModeFrequencies) houses the largest number and that that number only occurs once (1).
					MoreThanOnceOnly = False
					ModeCopy = 0
					TempArrayPosition = 0
					For j = 0 To ArrayIndex - 1 Step 1
						If ModeFrequencies(j) > ModeCopy Then
							ModeCopy = CInt(ModeFrequencies(j))
							MoreThanOnceOnly = True
							TempArrayPosition = j
						ElseIf ModeFrequencies(j) = ModeCopy Then
							MoreThanOnceOnly = False
						End If
					Next

					'If the largest number occured once only then this is held in the variable(s) as the Mode.
					If MoreThanOnceOnly Then
						Player1Details(9).Mode = ModeValues(TempArrayPosition)
						Player1Details(9).Frequency = ModeFrequencies(TempArrayPosition)
					Else
						Player1Details(9).Mode = 0
						Player1Details(9).Frequency = 0
					End If
				End If
			Else 'There are no results recorded therefore no modal number. This variable is set to zero(0).
				Player1Details(9).Mode = 0
				Player1Details(9).Frequency = 0
			End If

			'PLAYER10
			If Player10Number > 0 Then
				If Player10Number = 1 Then
					Player1Details(10).Mode = Player1Details(10).PlayerAmounts(1)
					Player1Details(10).Frequency = 1
				Else
					ReDim TheValues(Player10Number - 1)
					For j = 0 To Player10Number - 1 Step 1
						TheValues(j) = Player1Details(10).PlayerAmounts(j + 1)
					Next

					Array.Sort(TheValues)
					ArrayIndex = 1
					For j = 1 To Player10Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then ArrayIndex += 1
					Next
					ReDim ModeValues(ArrayIndex), ModeFrequencies(ArrayIndex)
					k = 0
					ModeValues(k) = TheValues(0)
					ModeFrequencies(k) = 1
					For j = 1 To Player10Number - 1 Step 1
						If TheValues(j) <> TheValues(j - 1) Then
							k += 1
							ModeValues(k) = TheValues(j)
							ModeFrequencies(k) = 1
						Else
							ModeFrequencies(k) += 1
						End If
					Next

					'Check the frequency array (ModeFrequencies) houses the largest number and that that number only occurs once (1).
					MoreThanOnceOnly = False
					ModeCopy = 0
					TempArrayPosition = 0
					For j = 0 To ArrayIndex - 1 Step 1
						If ModeFrequencies(j) > ModeCopy Then
							ModeCopy = CInt(ModeFrequencies(j))
							MoreThanOnceOnly = True
							TempArrayPosition = j
						ElseIf ModeFrequencies(j) = ModeCopy Then
							MoreThanOnceOnly = False
						End If
					Next

					'If the largest number occured once only then this is held in the variable(s) as the Mode.
					If MoreThanOnceOnly Then
						Player1Details(10).Mode = ModeValues(TempArrayPosition)
						Player1Details(10).Frequency = ModeFrequencies(TempArrayPosition)
					Else
						Player1Details(10).Mode = 0
						Player1Details(10).Frequency = 0
					End If
				End If
			Else 'There are no results recorded therefore no modal number. This variable is set to zero(0).
				Player1Details(10).Mode = 0
				Player1Details(10).Frequency = 0
			End If

			'Calculating the standard deviation
			Dim Standard_Deviation_Temp1, Standard_Deviation_Temp2 As Decimal

			'PLAYER1
			Standard_Deviation_Temp1 = 0
			' Both running sums are reset before every player's block, so one slot's totals never
			' carry into the next.
			Standard_Deviation_Temp2 = 0
			' Inside this block Temp1 collects the sum of the results and Temp2 the sum of their
			' squares, over PlayerAmounts(1..n).
			If Player1Number > 0 Then
				For j = 1 To Player1Number Step 1
					Standard_Deviation_Temp1 += Player1Details(1).PlayerAmounts(j)
					Standard_Deviation_Temp2 += Player1Details(1).PlayerAmounts(j) * Player1Details(1).PlayerAmounts(j)
				Next
				' Temp1 is overwritten with the squared sum (Σx)². From here on it no longer holds
				' the plain total.
				Standard_Deviation_Temp1 = Standard_Deviation_Temp1 * Standard_Deviation_Temp1
				' This is the sample standard deviation built from running sums: sqrt((Σx² −
				' (Σx)²/n) / (n − 1)). For results 2, 4 and 6: Σx = 12, squared 144, Σx² = 56, 56
				' − 144/3 = 8, 8/2 = 4, deviation 2. A single result gives a numerator of 0, so
				' this test also keeps n − 1 = 0 out of the divisor. When all results are equal,
				' StandardDeviation is not assigned here.
				If ((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player1Number) > 0) Then
					' Math.Sqrt works on Double, so the Decimal quotient is converted to Double
					' and the root is stored back into StandardDeviation.
					Player1Details(1).StandardDeviation = Math.Sqrt((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player1Number) / (Player1Number - 1))
				End If
			End If

			'PLAYER2
			Standard_Deviation_Temp1 = 0
			Standard_Deviation_Temp2 = 0
			If Player2Number > 0 Then
				For j = 1 To Player2Number Step 1
					Standard_Deviation_Temp1 += Player1Details(2).PlayerAmounts(j)
					Standard_Deviation_Temp2 += Player1Details(2).PlayerAmounts(j) * Player1Details(2).PlayerAmounts(j)
				Next
				Standard_Deviation_Temp1 = Standard_Deviation_Temp1 * Standard_Deviation_Temp1
				If ((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player2Number) > 0) Then
					' Example: results 10 and 14 give Σx = 24, (Σx)² = 576 and Σx² = 296. Then 296
					' - 576/2 = 8, 8 / 1 = 8, and the deviation is √8 ≈ 2.83.
					Player1Details(2).StandardDeviation = Math.Sqrt((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player2Number) / (Player2Number - 1))
				End If
			End If

			'PLAYER3
			Standard_Deviation_Temp1 = 0
			Standard_Deviation_Temp2 = 0
			If Player3Number > 0 Then
				For j = 1 To Player3Number Step 1
					Standard_Deviation_Temp1 += Player1Details(3).PlayerAmounts(j)
					Standard_Deviation_Temp2 += Player1Details(3).PlayerAmounts(j) * Player1Details(3).PlayerAmounts(j)
				Next
				Standard_Deviation_Temp1 = Standard_Deviation_Temp1 * Standard_Deviation_Temp1
				If ((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player3Number) > 0) Then
					' Slots 3 to 10 reuse the same two sums and the same positive-numerator test,
					' writing only their own StandardDeviation.
					Player1Details(3).StandardDeviation = Math.Sqrt((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player3Number) / (Player3Number - 1))
				End If
			End If

			'PLAYER4
			Standard_Deviation_Temp1 = 0
			Standard_Deviation_Temp2 = 0
			If Player4Number > 0 Then
				For j = 1 To Player4Number Step 1
					Standard_Deviation_Temp1 += Player1Details(4).PlayerAmounts(j)
					Standard_Deviation_Temp2 += Player1Details(4).PlayerAmounts(j) * Player1Details(4).PlayerAmounts(j)
				Next
				Standard_Deviation_Temp1 = Standard_Deviation_Temp1 * Standard_Deviation_Temp1
				If ((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player4Number) > 0) Then
					Player1Details(4).StandardDeviation = Math.Sqrt((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player4Number) / (Player4Number - 1))
				End If
			End If

			'PLAYER5
			Standard_Deviation_Temp1 = 0
			Standard_Deviation_Temp2 = 0
			If Player5Number > 0 Then
				For j = 1 To Player5Number Step 1
					Standard_Deviation_Temp1 += Player1Details(5).PlayerAmounts(j)
					Standard_Deviation_Temp2 += Player1Details(5).PlayerAmounts(j) * Player1Details(5).PlayerAmounts(j)
				Next
				Standard_Deviation_Temp1 = Standard_Deviation_Temp1 * Standard_Deviation_Temp1
				If ((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player5Number) > 0) Then
					Player1Details(5).StandardDeviation = Math.Sqrt((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player5Number) / (Player5Number - 1))
				End If
			End If

			'PLAYER6
			Standard_Deviation_Temp1 = 0
			Standard_Deviation_Temp2 = 0
			If Player6Number > 0 Then
				For j = 1 To Player6Number Step 1
					Standard_Deviation_Temp1 += Player1Details(6).PlayerAmounts(j)
					Standard_Deviation_Temp2 += Player1Details(6).PlayerAmounts(j) * Player1Details(6).PlayerAmounts(j)
				Next
				Standard_Deviation_Temp1 = Standard_Deviation_Temp1 * Standard_Deviation_Temp1
				If ((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player6Number) > 0) Then
					Player1Details(6).StandardDeviation = Math.Sqrt((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player6Number) / (Player6Number - 1))
				End If
			End If

			'PLAYER7
			Standard_Deviation_Temp1 = 0
			Standard_Deviation_Temp2 = 0
			If Player7Number > 0 Then
				For j = 1 To Player7Number Step 1
					Standard_Deviation_Temp1 += Player1Details(7).PlayerAmounts(j)
					Standard_Deviation_Temp2 += Player1Details(7).PlayerAmounts(j) * Player1Details(7).PlayerAmounts(j)
				Next
				Standard_Deviation_Temp1 = Standard_Deviation_Temp1 * Standard_Deviation_Temp1
				If ((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player7Number) > 0) Then
					Player1Details(7).StandardDeviation = Math.Sqrt((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player7Number) / (Player7Number - 1))
				End If
			End If

			'PLAYER8
			Standard_Deviation_Temp1 = 0
			Standard_Deviation_Temp2 = 0
			If Player8Number > 0 Then
				For j = 1 To Player8Number Step 1
					Standard_Deviation_Temp1 += Player1Details(8).PlayerAmounts(j)
					Standard_Deviation_Temp2 += Player1Details(8).PlayerAmounts(j) * Player1Details(8).PlayerAmounts(j)
				Next
				Standard_Deviation_Temp1 = Standard_Deviation_Temp1 * Standard_Deviation_Temp1
				If ((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player8Number) > 0) Then
					Player1Details(8).StandardDeviation = Math.Sqrt((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player8Number) / (Player8Number - 1))
				End If
			End If

			'PLAYER9
			Standard_Deviation_Temp1 = 0
			Standard_Deviation_Temp2 = 0
			If Player9Number > 0 Then
				For j = 1 To Player9Number Step 1
					Standard_Deviation_Temp1 += Player1Details(9).PlayerAmounts(j)
					Standard_Deviation_Temp2 += Player1Details(9).PlayerAmounts(j) * Player1Details(9).PlayerAmounts(j)
				Next
				Standard_Deviation_Temp1 = Standard_Deviation_Temp1 * Standard_Deviation_Temp1
				If ((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player9Number) > 0) Then
					Player1Details(9).StandardDeviation = Math.Sqrt((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player9Number) / (Player9Number - 1))
				End If
			End If

			'PLAYER10
			Standard_Deviation_Temp1 = 0
			Standard_Deviation_Temp2 = 0
			If Player10Number > 0 Then
				For j = 1 To Player10Number Step 1
					Standard_Deviation_Temp1 += Player1Details(10).PlayerAmounts(j)
					Standard_Deviation_Temp2 += Player1Details(10).PlayerAmounts(j) * Player1Details(10).PlayerAmounts(j)
				Next
				Standard_Deviation_Temp1 = Standard_Deviation_Temp1 * Standard_Deviation_Temp1
				If ((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player10Number) > 0) Then
					Player1Details(10).StandardDeviation = Math.Sqrt((Standard_Deviation_Temp2 - Standard_Deviation_Temp1 / Player10Number) / (Player10Number - 1))
				End If
			End If

			'Copy variables if there are gaps in the array i.e. if Player1Name is empty that variable to Player2Name.
			PlayersFound = 0
			' PlayersFound never exceeds i, so each copy writes to a slot already visited or to
			' the current one, and no unread entry is overwritten. Example: names in slots 1, 3
			' and 4 end up in slots 1, 2 and 3 with PlayersFound = 3. Only the name, mean, median,
			' mode and deviation move; Frequency and PlayerAmounts stay where they were and are
			' not read again. Slots above PlayersFound keep stale data but are never drawn.
			For i = 1 To MaxPlayers Step 1
				If Player1Details(i).PlayerName <> "" Then
					PlayersFound = PlayersFound + 1
					Player1Details(PlayersFound).PlayerName = Player1Details(i).PlayerName
					Player1Details(PlayersFound).Mean = Player1Details(i).Mean
					Player1Details(PlayersFound).Median = Player1Details(i).Median
					Player1Details(PlayersFound).Mode = Player1Details(i).Mode
					Player1Details(PlayersFound).StandardDeviation = Player1Details(i).StandardDeviation
				End If
			Next

			'Print title
			e.Graphics.DrawString(Seasons(ActiveSeasonNo).Title, TitleFont, BlackBrush, 445, 10)
			' The title and the period are drawn at fixed positions near the top of the page.
			' Longer text is neither centred nor wrapped.
			e.Graphics.DrawString(Seasons(ActiveSeasonNo).Period, TitleFont, BlackBrush, 480, 30)

			'Does the user want to print the dub's logo or not.
			If (Seasons(ActiveSeasonNo).LogoOnOff = "y") Or (Seasons(ActiveSeasonNo).LogoOnOff = "Y") Then
				' Only the exact strings "y" and "Y" turn the logo on. LoadLogo is called
				' immediately before LogoPicture.Image is drawn, and an exception from either
				' lands in the Catch below.
				LoadLogo()
				' The image is drawn at x 505, y 60 and scaled into a 120 by 120 box, whatever its
				' own size.
				e.Graphics.DrawImage(LogoPicture.Image, 505, 60, 120, 120)
			End If

			'Draw table
			e.Graphics.FillRectangle(BlackBrush, 190, 200, 2, 390)
			' The frame is four filled rectangles, each 2 units thick. The left and right edges
			' are at x 190 and 940, and the top and bottom at y 200 and 590. The bottom bar is 752
			' wide so it also covers the right edge's thickness.
			e.Graphics.FillRectangle(BlackBrush, 190, 200, 750, 2)
			e.Graphics.FillRectangle(BlackBrush, 940, 200, 2, 390)
			e.Graphics.FillRectangle(BlackBrush, 190, 590, 752, 2)
			' This caption sits inside the top of the frame, above the key and the charts.
			e.Graphics.DrawString("Pie Chart Showing The Descriptive Statistics", TitleFont, BlackBrush, 405, 205)

			'Print PlayerNames in Key of Pie Chart
			If PlayersFound > 0 Then
				' Nothing below the caption is drawn when no player has both a name and a recorded
				' result. Key row n is a 35-wide coloured bar at y = 207 + 10 × n beside the name
				' at y = 200 + 10 × n, in the brush MyColours(n - 1) uses. The nested tests stop
				' after PlayersFound rows.
				e.Graphics.FillRectangle(RedBrush, 850, 217, 35, 2)
				e.Graphics.DrawString(Player1Details(1).PlayerName, PlayerFont, BlackBrush, 885, 210)
				If PlayersFound > 1 Then
					e.Graphics.FillRectangle(BlueBrush, 850, 227, 35, 2)
					e.Graphics.DrawString(Player1Details(2).PlayerName, PlayerFont, BlackBrush, 885, 220)
					If PlayersFound > 2 Then
						e.Graphics.FillRectangle(GreenBrush, 850, 237, 35, 2)
						e.Graphics.DrawString(Player1Details(3).PlayerName, PlayerFont, BlackBrush, 885, 230)
						If PlayersFound > 3 Then
							e.Graphics.FillRectangle(OrangeBrush, 850, 247, 35, 2)
							e.Graphics.DrawString(Player1Details(4).PlayerName, PlayerFont, BlackBrush, 885, 240)
							If PlayersFound > 4 Then
								e.Graphics.FillRectangle(BrownBrush, 850, 257, 35, 2)
								e.Graphics.DrawString(Player1Details(5).PlayerName, PlayerFont, BlackBrush, 885, 250)
								If PlayersFound > 5 Then
									e.Graphics.FillRectangle(PurpleBrush, 850, 267, 35, 2)
									e.Graphics.DrawString(Player1Details(6).PlayerName, PlayerFont, BlackBrush, 885, 260)
									If PlayersFound > 6 Then
										e.Graphics.FillRectangle(YellowBrush, 850, 277, 35, 2)
										e.Graphics.DrawString(Player1Details(7).PlayerName, PlayerFont, BlackBrush, 885, 270)
										If PlayersFound > 7 Then
											e.Graphics.FillRectangle(CyanBrush, 850, 287, 35, 2)
											e.Graphics.DrawString(Player1Details(8).PlayerName, PlayerFont, BlackBrush, 885, 280)
											If PlayersFound > 8 Then
												e.Graphics.FillRectangle(BlackBrush, 850, 297, 35, 2)
												e.Graphics.DrawString(Player1Details(9).PlayerName, PlayerFont, BlackBrush, 885, 290)
												If PlayersFound > 9 Then
													e.Graphics.FillRectangle(GrayBrush, 850, 307, 35, 2)
													e.Graphics.DrawString(Player1Details(10).PlayerName, PlayerFont, BlackBrush, 885, 300)
												End If
											End If
										End If
									End If
								End If
							End If
						End If
					End If
				End If

				' The variable i is reused here as the height of the key box: 10 units per row
				' plus 5. Example: 3 players give 35, so the box runs from y 209 to 244. The next
				' For loop resets i.
				i = (PlayersFound * 10) + 5
				' Two vertical bars at x 845 and 933 and two horizontal bars at y 209 and 209 + i
				' enclose the key rows.
				e.Graphics.FillRectangle(BlackBrush, 845, 209, 2, i)
				e.Graphics.FillRectangle(BlackBrush, 933, 209, 2, i)
				e.Graphics.FillRectangle(BlackBrush, 845, 209, 90, 2)
				e.Graphics.FillRectangle(BlackBrush, 845, 209 + i, 90, 2)

				'Draw the Pie Chart for the Mean.
				e.Graphics.DrawEllipse(PieChartLine, 240, 320, 150, 150)
				' Each chart is a 150-unit circle outline. The four charts sit side by side at x
				' 240, 410, 580 and 750, with their captions below at y 480.
				e.Graphics.DrawString("Mean", ContentFont, BlackBrush, 295, 480)
				' The total uses absolute values, so a negative statistic still takes a positive
				' share of the circle.
				ChartTotal = 0
				For i = 1 To PlayersFound Step 1
					If Player1Details(i).Mean < 0 Then
						ChartTotal += (Player1Details(i).Mean * -1)
					Else
						ChartTotal += Player1Details(i).Mean
					End If
				Next

				j = 0 'Show what colour is being used
				StartAngle = (-90) 'Start drawing the pie chart at this Decimal.
				' The sweep is |value| / ChartTotal × 360, and each slice starts where the
				' previous one ended, so the slices run clockwise from the top. Example: means 10,
				' 30 and -20 give a total of 60 and sweeps of 60, 180 and 120 degrees. A value of
				' 0 takes the Else branch, so when every value is 0 and ChartTotal is 0, no
				' division happens.
				For i = 1 To PlayersFound Step 1
					If Player1Details(i).Mean < 0 Then
						SweepAngle = ((Player1Details(i).Mean * -1) / ChartTotal) * 360
					ElseIf Player1Details(i).Mean > 0 Then
						SweepAngle = (Player1Details(i).Mean / ChartTotal) * 360
					Else
						SweepAngle = 0
					End If
					' FillPie paints the slice and DrawPie then outlines it in black. The index j
					' matches the key row order, so slice j uses key row j + 1's colour.
					e.Graphics.FillPie(MyColours(j), 240, 320, 150, 150, StartAngle, SweepAngle)
					e.Graphics.DrawPie(PieChartLine, 240, 320, 150, 150, StartAngle, SweepAngle)
					j += 1
					' StartAngle accumulates the sweeps. When ChartTotal is non-zero it has
					' advanced about a full 360 degrees after the last slice.
					StartAngle += SweepAngle
				Next

				'Draw the Pie Chart for the Median.
				e.Graphics.DrawEllipse(PieChartLine, 410, 320, 150, 150)
				' The median chart uses the same total and slice rules as the mean chart, applied
				' to each player's Median.
				e.Graphics.DrawString("Median", ContentFont, BlackBrush, 457, 480)
				ChartTotal = 0
				For i = 1 To PlayersFound Step 1
					If Player1Details(i).Median < 0 Then
						ChartTotal += (Player1Details(i).Median * -1)
					Else
						ChartTotal += Player1Details(i).Median
					End If
				Next

				j = 0 'Show what colour is being used
				StartAngle = (-90) 'Start drawing the pie chart at this Decimal.
				For i = 1 To PlayersFound Step 1
					If Player1Details(i).Median < 0 Then
						SweepAngle = ((Player1Details(i).Median * -1) / ChartTotal) * 360
					ElseIf Player1Details(i).Median > 0 Then
						SweepAngle = (Player1Details(i).Median / ChartTotal) * 360
					Else
						SweepAngle = 0
					End If
					e.Graphics.FillPie(MyColours(j), 410, 320, 150, 150, StartAngle, SweepAngle)
					e.Graphics.DrawPie(PieChartLine, 410, 320, 150, 150, StartAngle, SweepAngle)
					j += 1
					StartAngle += SweepAngle
				Next

				'Draw the Pie Chart for the Mode.
				e.Graphics.DrawEllipse(PieChartLine, 580, 320, 150, 150)
				' Players whose top frequency was tied, or whose mode is 0, get no visible slice
				' in this chart.
				e.Graphics.DrawString("Mode", ContentFont, BlackBrush, 637, 480)
				ChartTotal = 0
				For i = 1 To PlayersFound Step 1
					If Player1Details(i).Mode < 0 Then
						ChartTotal += (Player1Details(i).Mode * -1)
					Else
						ChartTotal += Player1Details(i).Mode
					End If
				Next

				j = 0 'Show what colour is being used
				StartAngle = (-90) 'Start drawing the pie chart at this Decimal.
				For i = 1 To PlayersFound Step 1
					If Player1Details(i).Mode < 0 Then
						SweepAngle = ((Player1Details(i).Mode * -1) / ChartTotal) * 360
					ElseIf Player1Details(i).Mode > 0 Then
						SweepAngle = (Player1Details(i).Mode / ChartTotal) * 360
					Else
						SweepAngle = 0
					End If
					e.Graphics.FillPie(MyColours(j), 580, 320, 150, 150, StartAngle, SweepAngle)
					e.Graphics.DrawPie(PieChartLine, 580, 320, 150, 150, StartAngle, SweepAngle)
					j += 1
					StartAngle += SweepAngle
				Next

				'Draw the Pie Chart for the Standard Deviation.
				e.Graphics.DrawEllipse(PieChartLine, 750, 320, 150, 150)
				' The standard deviation chart uses the same total and sweep construction as the
				' mean chart, reading StandardDeviation.
				e.Graphics.DrawString("Standard Deviation", ContentFont, BlackBrush, 765, 480)
				ChartTotal = 0
				' Players with a single result, or results that are all equal, have no deviation
				' assigned above and add nothing to this total.
				For i = 1 To PlayersFound Step 1
					If Player1Details(i).StandardDeviation < 0 Then
						ChartTotal += (Player1Details(i).StandardDeviation * -1)
					Else
						ChartTotal += Player1Details(i).StandardDeviation
					End If
				Next

				j = 0 'Show what colour is being used
				StartAngle = (-90) 'Start drawing the pie chart at this Decimal.
				' Each slice again starts at the previous slice's end, beginning from the top of
				' the circle.
				For i = 1 To PlayersFound Step 1
					If Player1Details(i).StandardDeviation < 0 Then
						SweepAngle = ((Player1Details(i).StandardDeviation * -1) / ChartTotal) * 360
					ElseIf Player1Details(i).StandardDeviation > 0 Then
						SweepAngle = (Player1Details(i).StandardDeviation / ChartTotal) * 360
					Else
						SweepAngle = 0
					End If
					e.Graphics.FillPie(MyColours(j), 750, 320, 150, 150, StartAngle, SweepAngle)
					e.Graphics.DrawPie(PieChartLine, 750, 320, 150, 150, StartAngle, SweepAngle)
					j += 1
					StartAngle += SweepAngle
				Next
			End If

		Catch
			'If there is a problem with producing the report then print the error message below.
			If ChangeMade Then
				' ChangeMade only selects the wording of the message. Anything drawn before the
				' exception stays on the page, and the handler returns normally afterwards.
				MsgBox("This report is not currently available. Try saving the changes made.")
			Else
				MsgBox("This report is not currently available.")
			End If
		End Try

	End Sub

End Class
