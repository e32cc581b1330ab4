' Builds a line chart of per-player descriptive statistics for the active season and paints it
' onto GraphicsChart. DisplayReport3 does everything in one pass. It gathers each named player's
' non-blank event amounts into ReportArray and derives a mean, median, mode with frequency, and
' sample standard deviation for each player. It then sizes a fourteen-step vertical scale that
' spans zero and every statistic, packs the named players to the front, and draws four coloured
' series joined by pixel-stepped lines. It reads the shared Seasons, ActiveSeasonNo, MaxPlayers,
' MaxEvents and ChangeMade, and any exception ends in a message box instead of propagating; Option
' Strict Off lets the many Double, Decimal and Integer conversions happen implicitly.
Option Strict Off
Option Explicit On

Module ReportProcedures
	
	''' <summary>
	''' Takes no arguments and returns nothing. Its inputs are the active season record and the
	''' player and event limits, and its only output is what it draws on GraphicsChart, or a message
	''' box on failure. Every call rebuilds all statistics from scratch, so it can be rerun after
	''' the season data changes.
	''' </summary>
	Public Sub DisplayReport3()
		
		' One solid brush per colour. Red, blue, green and orange are the four series colours and
		' match the legend swatches, black is for text, axes and ticks, and white clears the chart
		' area.
		Dim BlackBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
		Dim WhiteBrush As New System.Drawing.SolidBrush(System.Drawing.Color.White)
		Dim RedBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Red)
		Dim GreenBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Green)
		Dim BlueBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Blue)
		Dim OrangeBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Orange)
		
		' Bold 12 is for the title, bold 10 for the axis captions and plain 8 for the legend
		' labels. The size 7 fonts for player names and scale labels are created inline where they
		' are drawn.
		Dim MyFont As New System.Drawing.Font("Arial", 12, FontStyle.Bold)
		Dim MyFont10b As New System.Drawing.Font("Arial", 10, FontStyle.Bold)
		Dim MyFont8 As New System.Drawing.Font("Arial", 8)
		
		' Incrementd is the general loop index. Counter1 later becomes the number of named players
		' and Counter2 the pixel column while drawing segments. Largest and Smallest serve twice:
		' first as the top count in each mode search, then as the extreme statistic values that
		' size the scale.
		Dim Incrementd, Incrementd1, Incrementd2, Counter1, Counter2 As Integer
		Dim Largest, Smallest As Decimal
		' Upper bound 10 gives slots 0 to 10, of which only 1 to 10 are used, one per player
		' position. MaxPlayers must therefore not exceed 10, or the first loop throws and control
		' goes to the Catch.
		Dim ReportArray(10) As ReportDetails
		Try
			' Each player's amount buffer is given slots 0 to MaxEvents and zeroed. Amounts are
			' stored from slot 1, so a player with more than MaxEvents qualifying events would
			' index past the end and land in the Catch.
			For Incrementd1 = 1 To MaxPlayers
				ReDim ReportArray(Incrementd1).PlayerAmounts(MaxEvents)
				For Incrementd2 = 1 To MaxEvents
					ReportArray(Incrementd1).PlayerAmounts(Incrementd2) = CDec(0)
				Next Incrementd2
			Next Incrementd1
			' Running totals of each player's amounts, reset here so that every call starts from
			' zero.
			Dim P1Value, P2Value, P3Value, P4Value, P5Value As Decimal
			Dim P6Value, P7Value, P8Value, P9Value, P10Value As Decimal
			P1Value = CDec(0)
			P2Value = CDec(0)
			P3Value = CDec(0)
			P4Value = CDec(0)
			P5Value = CDec(0)
			P6Value = CDec(0)
			P7Value = CDec(0)
			P8Value = CDec(0)
			P9Value = CDec(0)
			P10Value = CDec(0)
			
			' Number of amounts taken per player. Each count is also the next slot written in that
			' player's PlayerAmounts, and later serves as the n in every statistic.
			Dim P1ValueNo, P2ValueNo, P3ValueNo, P4ValueNo, P5ValueNo As Integer
			Dim P6ValueNo, P7ValueNo, P8ValueNo, P9ValueNo, P10ValueNo As Integer
			P1ValueNo = 0
			P2ValueNo = 0
			P3ValueNo = 0
			P4ValueNo = 0
			P5ValueNo = 0
			P6ValueNo = 0
			P7ValueNo = 0
			P8ValueNo = 0
			P9ValueNo = 0
			P10ValueNo = 0
			' Everything from here works on the active season record, reaching player names as
			' .PlayersNames and the event list as .Events.
			With Seasons(ActiveSeasonNo)
				' MyArray is a 0-based sorted copy reused by the median and mode steps.
				' SingleFreqArray holds the distinct values and SingleFreqArray2 their counts.
				' StandDev is only a flag in the mode search, marking whether the current top
				' count belongs to a single value.
				Dim MyArray() As Decimal
				Dim SingleFreqArray(), SingleFreqArray2() As Decimal
				Dim MaxPos, SortNo, RecordPos As Integer
				Dim StandDev As Boolean
				Dim SubTotal, MySquaredTotal As Decimal
				Dim Decimalsize As Decimal
				' Events are walked from 1 to NoOfEvents, and an amount is taken only when the
				' player slot has a name and that event's amount text is not blank. Taken amounts
				' are packed with no gaps: if player 1 has amounts in events 1 and 3 but not 2,
				' they land in slots 1 and 2.
				For Incrementd = 1 To .NoOfEvents
					' Not applies to the comparison before And, so this reads as "name not blank
					' and amount not blank", and And evaluates both sides. CDec on text that is
					' not a number throws, which aborts the whole report through the Catch.
					If Not .PlayersNames.Player1 = "" And .Events(Incrementd).Player1Amount <> "" Then
						P1Value = P1Value + CDec(.Events(Incrementd).Player1Amount)
						P1ValueNo = P1ValueNo + 1
						ReportArray(1).PlayerAmounts(P1ValueNo) = CDec(.Events(Incrementd).Player1Amount)
						' The name is recorded only once an amount is taken. A named player with
						' no amounts therefore keeps an empty PlayerName and is left out when
						' players are packed for plotting.
						ReportArray(1).PlayerName = .PlayersNames.Player1
					End If
					' Players 2 to 10 repeat the same steps against their own name, amount field,
					' total, count and ReportArray slot.
					If Not .PlayersNames.Player2 = "" And .Events(Incrementd).Player2Amount <> "" Then
						P2Value = P2Value + CDec(.Events(Incrementd).Player2Amount)
						P2ValueNo = P2ValueNo + 1
						ReportArray(2).PlayerAmounts(P2ValueNo) = CDec(.Events(Incrementd).Player2Amount)
						ReportArray(2).PlayerName = .PlayersNames.Player2
					End If
					If Not .PlayersNames.Player3 = "" And .Events(Incrementd).Player3Amount <> "" Then
						P3Value = P3Value + CDec(.Events(Incrementd).Player3Amount)
						P3ValueNo = P3ValueNo + 1
						ReportArray(3).PlayerAmounts(P3ValueNo) = CDec(.Events(Incrementd).Player3Amount)
						ReportArray(3).PlayerName = .PlayersNames.Player3
					End If
					If Not .PlayersNames.Player4 = "" And .Events(Incrementd).Player4Amount <> "" Then
						P4Value = P4Value + CDec(.Events(Incrementd).Player4Amount)
						P4ValueNo = P4ValueNo + 1
						ReportArray(4).PlayerAmounts(P4ValueNo) = CDec(.Events(Incrementd).Player4Amount)
						ReportArray(4).PlayerName = .PlayersNames.Player4
					End If
					If Not .PlayersNames.Player5 = "" And .Events(Incrementd).Player5Amount <> "" Then
						P5Value = P5Value + CDec(.Events(Incrementd).Player5Amount)
						P5ValueNo = P5ValueNo + 1
						ReportArray(5).PlayerAmounts(P5ValueNo) = CDec(.Events(Incrementd).Player5Amount)
						ReportArray(5).PlayerName = .PlayersNames.Player5
					End If
					If Not .PlayersNames.Player6 = "" And .Events(Incrementd).Player6Amount <> "" Then
						P6Value = P6Value + CDec(.Events(Incrementd).Player6Amount)
						P6ValueNo = P6ValueNo + 1
						ReportArray(6).PlayerAmounts(P6ValueNo) = CDec(.Events(Incrementd).Player6Amount)
						ReportArray(6).PlayerName = .PlayersNames.Player6
					End If
					If Not .PlayersNames.Player7 = "" And .Events(Incrementd).Player7Amount <> "" Then
						P7Value = P7Value + CDec(.Events(Incrementd).Player7Amount)
						P7ValueNo = P7ValueNo + 1
						ReportArray(7).PlayerAmounts(P7ValueNo) = CDec(.Events(Incrementd).Player7Amount)
						ReportArray(7).PlayerName = .PlayersNames.Player7
					End If
					If Not .PlayersNames.Player8 = "" And .Events(Incrementd).Player8Amount <> "" Then
						P8Value = P8Value + CDec(.Events(Incrementd).Player8Amount)
						P8ValueNo = P8ValueNo + 1
						ReportArray(8).PlayerAmounts(P8ValueNo) = CDec(.Events(Incrementd).Player8Amount)
						ReportArray(8).PlayerName = .PlayersNames.Player8
					End If
					If Not .PlayersNames.Player9 = "" And .Events(Incrementd).Player9Amount <> "" Then
						P9Value = P9Value + CDec(.Events(Incrementd).Player9Amount)
						P9ValueNo = P9ValueNo + 1
						ReportArray(9).PlayerAmounts(P9ValueNo) = CDec(.Events(Incrementd).Player9Amount)
						ReportArray(9).PlayerName = .PlayersNames.Player9
					End If
					If Not .PlayersNames.Player10 = "" And .Events(Incrementd).Player10Amount <> "" Then
						P10Value = P10Value + CDec(.Events(Incrementd).Player10Amount)
						P10ValueNo = P10ValueNo + 1
						ReportArray(10).PlayerAmounts(P10ValueNo) = CDec(.Events(Incrementd).Player10Amount)
						ReportArray(10).PlayerName = .PlayersNames.Player10
					End If
				Next Incrementd
				
				' Mean
				If Not P1Value = 0 And P1ValueNo > 0 Then
					' Mean is total over count: amounts 4, 6 and 11 give 21 / 3 = 7. When the
					' count is zero or the total is exactly zero, the division is skipped and Mean
					' keeps its initial value.
					ReportArray(1).Mean = P1Value / P1ValueNo
				End If
				
				If Not P2Value = 0 And P2ValueNo > 0 Then
					ReportArray(2).Mean = P2Value / P2ValueNo
				End If
				
				If Not P3Value = 0 And P3ValueNo > 0 Then
					ReportArray(3).Mean = P3Value / P3ValueNo
				End If
				
				If Not P4Value = 0 And P4ValueNo > 0 Then
					ReportArray(4).Mean = P4Value / P4ValueNo
				End If
				
				If Not P5Value = 0 And P5ValueNo > 0 Then
					ReportArray(5).Mean = P5Value / P5ValueNo
				End If
				
				If Not P6Value = 0 And P6ValueNo > 0 Then
					ReportArray(6).Mean = P6Value / P6ValueNo
				End If
				
				If Not P7Value = 0 And P7ValueNo > 0 Then
					ReportArray(7).Mean = P7Value / P7ValueNo
				End If
				
				If Not P8Value = 0 And P8ValueNo > 0 Then
					ReportArray(8).Mean = P8Value / P8ValueNo
				End If
				
				If Not P9Value = 0 And P9ValueNo > 0 Then
					ReportArray(9).Mean = P9Value / P9ValueNo
				End If
				
				If Not P10Value = 0 And P10ValueNo > 0 Then
					ReportArray(10).Mean = P10Value / P10ValueNo
				End If
				
				' Median
				If P1ValueNo > 0 Then
					
					' The amounts are copied from the 1-based PlayerAmounts into a 0-based array
					' sized exactly to the count. Array.Sort then orders only real amounts, not
					' the zero padding that follows them in the buffer.
					ReDim MyArray(P1ValueNo - 1)
					For Incrementd = 0 To P1ValueNo - 1
						MyArray(Incrementd) = ReportArray(1).PlayerAmounts(Incrementd + 1)
					Next Incrementd
					Array.Sort(MyArray)
					' NumberIsEven picks the rule. For an even count the two middle sorted values
					' are averaged: n = 4 with 1, 3, 5, 9 gives MaxPos 2 and (3 + 5) / 2 = 4.
					If NumberIsEven(P1ValueNo) Then
						
						MaxPos = Int(P1ValueNo / 2)
						' A zero pair sum stores 0 directly, which is the same value the averaging
						' formula would give.
						If MyArray(MaxPos - 1) + MyArray(MaxPos) = 0 Then
							ReportArray(1).Median = 0
						Else
							ReportArray(1).Median = (MyArray(MaxPos - 1) + MyArray(MaxPos)) / 2
						End If
						
					Else
						' For an odd count the middle index is Int(n / 2), so n = 5 gives index 2,
						' the third of five values. A single amount is stored directly, the same
						' value index 0 would give.
						If P1ValueNo = 1 Then
							ReportArray(1).Median = MyArray(0)
						Else
							MaxPos = Int(P1ValueNo / 2)
							ReportArray(1).Median = MyArray(MaxPos)
						End If
					End If
				End If
				
				' Players 2 to 10 follow the same median steps, each resizing MyArray to that
				' player's count before copying and sorting.
				If P2ValueNo > 0 Then
					
					ReDim MyArray(P2ValueNo - 1)
					For Incrementd = 0 To P2ValueNo - 1
						MyArray(Incrementd) = ReportArray(2).PlayerAmounts(Incrementd + 1)
					Next Incrementd
					Array.Sort(MyArray)
					If NumberIsEven(P2ValueNo) Then
						
						MaxPos = Int(P2ValueNo / 2)
						If MyArray(MaxPos - 1) + MyArray(MaxPos) = 0 Then
							ReportArray(2).Median = 0
						Else
							ReportArray(2).Median = (MyArray(MaxPos - 1) + MyArray(MaxPos)) / 2
						End If
						
					Else
						If P2ValueNo = 1 Then
							ReportArray(2).Median = MyArray(0)
						Else
							MaxPos = Int(P2ValueNo / 2)
							ReportArray(2).Median = MyArray(MaxPos)
						End If
					End If
				End If
				
				If P3ValueNo > 0 Then
					
					ReDim MyArray(P3ValueNo - 1)
					For Incrementd = 0 To P3ValueNo - 1
						MyArray(Incrementd) = ReportArray(3).PlayerAmounts(Incrementd + 1)
					Next Incrementd
					Array.Sort(MyArray)
					If NumberIsEven(P3ValueNo) Then
						
						MaxPos = Int(P3ValueNo / 2)
						If MyArray(MaxPos - 1) + MyArray(MaxPos) = 0 Then
							ReportArray(3).Median = 0
						Else
							ReportArray(3).Median = (MyArray(MaxPos - 1) + MyArray(MaxPos)) / 2
						End If
						
					Else
						If P3ValueNo = 1 Then
							ReportArray(3).Median = MyArray(0)
						Else
							MaxPos = Int(P3ValueNo / 2)
							ReportArray(3).Median = MyArray(MaxPos)
						End If
					End If
				End If
				
				If P4ValueNo > 0 Then
					
					ReDim MyArray(P4ValueNo - 1)
					For Incrementd = 0 To P4ValueNo - 1
						MyArray(Incrementd) = ReportArray(4).PlayerAmounts(Incrementd + 1)
					Next Incrementd
					Array.Sort(MyArray)
					If NumberIsEven(P4ValueNo) Then
						
						MaxPos = Int(P4ValueNo / 2)
						If MyArray(MaxPos - 1) + MyArray(MaxPos) = 0 Then
							ReportArray(4).Median = 0
						Else
							ReportArray(4).Median = (MyArray(MaxPos - 1) + MyArray(MaxPos)) / 2
						End If
						
					Else
						If P4ValueNo = 1 Then
							ReportArray(4).Median = MyArray(0)
						Else
							MaxPos = Int(P4ValueNo / 2)
							ReportArray(4).Median = MyArray(MaxPos)
						End If
					End If
				End If
				
				If P5ValueNo > 0 Then
					
					ReDim MyArray(P5ValueNo - 1)
					For Incrementd = 0 To P5ValueNo - 1
						MyArray(Incrementd) = ReportArray(5).PlayerAmounts(Incrementd + 1)
					Next Incrementd
					Array.Sort(MyArray)
					If NumberIsEven(P5ValueNo) Then
						
						MaxPos = Int(P5ValueNo / 2)
						If MyArray(MaxPos - 1) + MyArray(MaxPos) = 0 Then
							ReportArray(5).Median = 0
						Else
							ReportArray(5).Median = (MyArray(MaxPos - 1) + MyArray(MaxPos)) / 2
						End If
					Else
						If P5ValueNo = 1 Then
							ReportArray(5).Median = MyArray(0)
						Else
							MaxPos = Int(P5ValueNo / 2)
							ReportArray(5).Median = MyArray(MaxPos)
						End If
					End If
				End If
				
				If P6ValueNo > 0 Then
					
					ReDim MyArray(P6ValueNo - 1)
					For Incrementd = 0 To P6ValueNo - 1
						MyArray(Incrementd) = ReportArray(6).PlayerAmounts(Incrementd + 1)
					Next Incrementd
					Array.Sort(MyArray)
					If NumberIsEven(P6ValueNo) Then
						
						MaxPos = Int(P6ValueNo / 2)
						If MyArray(MaxPos - 1) + MyArray(MaxPos) = 0 Then
							ReportArray(6).Median = 0
						Else
							ReportArray(6).Median = (MyArray(MaxPos - 1) + MyArray(MaxPos)) / 2
						End If
					Else
						If P6ValueNo = 1 Then
							ReportArray(6).Median = MyArray(0)
						Else
							MaxPos = Int(P6ValueNo / 2)
							ReportArray(6).Median = MyArray(MaxPos)
						End If
					End If
				End If
				
				If P7ValueNo > 0 Then
					
					ReDim MyArray(P7ValueNo - 1)
					For Incrementd = 0 To P7ValueNo - 1
						MyArray(Incrementd) = ReportArray(7).PlayerAmounts(Incrementd + 1)
					Next Incrementd
					Array.Sort(MyArray)
					If NumberIsEven(P7ValueNo) Then
						
						MaxPos = Int(P7ValueNo / 2)
						If MyArray(MaxPos - 1) + MyArray(MaxPos) = 0 Then
							ReportArray(7).Median = 0
						Else
							ReportArray(7).Median = (MyArray(MaxPos - 1) + MyArray(MaxPos)) / 2
						End If
					Else
						If P7ValueNo = 1 Then
							ReportArray(7).Median = MyArray(0)
						Else
							MaxPos = Int(P7ValueNo / 2)
							ReportArray(7).Median = MyArray(MaxPos)
						End If
					End If
				End If
				
				If P8ValueNo > 0 Then
					
					ReDim MyArray(P8ValueNo - 1)
					For Incrementd = 0 To P8ValueNo - 1
						MyArray(Incrementd) = ReportArray(8).PlayerAmounts(Incrementd + 1)
					Next Incrementd
					Array.Sort(MyArray)
					If NumberIsEven(P8ValueNo) Then
						
						MaxPos = Int(P8ValueNo / 2)
						If MyArray(MaxPos - 1) + MyArray(MaxPos) = 0 Then
							ReportArray(8).Median = 0
						Else
							ReportArray(8).Median = (MyArray(MaxPos - 1) + MyArray(MaxPos)) / 2
						End If
					Else
						If P8ValueNo = 1 Then
							ReportArray(8).Median = MyArray(0)
						Else
							MaxPos = Int(P8ValueNo / 2)
							ReportArray(8).Median = MyArray(MaxPos)
						End If
					End If
				End If
				
				If P9ValueNo > 0 Then
					
					ReDim MyArray(P9ValueNo - 1)
					For Incrementd = 0 To P9ValueNo - 1
						MyArray(Incrementd) = ReportArray(9).PlayerAmounts(Incrementd + 1)
					Next Incrementd
					Array.Sort(MyArray)
					If NumberIsEven(P9ValueNo) Then
						
						MaxPos = Int(P9ValueNo / 2)
						If MyArray(MaxPos - 1) + MyArray(MaxPos) = 0 Then
							ReportArray(9).Median = 0
						Else
							ReportArray(9).Median = (MyArray(MaxPos - 1) + MyArray(MaxPos)) / 2
						End If
					Else
						If P9ValueNo = 1 Then
							ReportArray(9).Median = MyArray(0)
						Else
							MaxPos = Int(P9ValueNo / 2)
							ReportArray(9).Median = MyArray(MaxPos)
						End If
					End If
				End If
				
				If P10ValueNo > 0 Then
					
					ReDim MyArray(P10ValueNo - 1)
					For Incrementd = 0 To P10ValueNo - 1
						MyArray(Incrementd) = ReportArray(10).PlayerAmounts(Incrementd + 1)
					Next Incrementd
					Array.Sort(MyArray)
					If NumberIsEven(P10ValueNo) Then
						
						MaxPos = Int(P10ValueNo / 2)
						If MyArray(MaxPos - 1) + MyArray(MaxPos) = 0 Then
							ReportArray(10).Median = 0
						Else
							ReportArray(10).Median = (MyArray(MaxPos - 1) + MyArray(MaxPos)) / 2
						End If
					Else
						If P10ValueNo = 1 Then
							ReportArray(10).Median = MyArray(0)
						Else
							MaxPos = Int(P10ValueNo / 2)
							ReportArray(10).Median = MyArray(MaxPos)
						End If
					End If
				End If
				
				' Mode
				If P1ValueNo > 0 Then
					' A single amount is its own mode with frequency 1, which skips the sort and
					' the counting.
					If P1ValueNo = 1 Then
						ReportArray(1).Mode = ReportArray(1).PlayerAmounts(1)
						ReportArray(1).Frequency = 1
					Else
						' Mode works on a fresh sorted copy so that equal amounts sit next to each
						' other.
						ReDim MyArray(P1ValueNo - 1)
						For Incrementd = 0 To P1ValueNo - 1
							MyArray(Incrementd) = ReportArray(1).PlayerAmounts(Incrementd + 1)
						Next Incrementd
						Array.Sort(MyArray)
						' SortNo counts distinct values by starting at 1 for the first value and
						' adding one at each change between neighbours: sorted 2, 5, 5, 7 gives 3.
						SortNo = 1
						For Incrementd = 1 To P1ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								SortNo = SortNo + 1
							End If
						Next Incrementd
						
						' Both arrays get upper bound SortNo, one slot more than the distinct
						' values need. The following pass run-length encodes the sorted amounts,
						' with RecordPos pointing at the run being counted: 2, 5, 5, 7 becomes
						' values 2, 5, 7 with counts 1, 2, 1.
						ReDim SingleFreqArray(SortNo)
						ReDim SingleFreqArray2(SortNo)
						RecordPos = 0
						SingleFreqArray(RecordPos) = MyArray(0)
						SingleFreqArray2(RecordPos) = 1
						For Incrementd = 1 To P1ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								RecordPos = RecordPos + 1
								SingleFreqArray(RecordPos) = MyArray(Incrementd)
								SingleFreqArray2(RecordPos) = 1
							Else
								SingleFreqArray2(RecordPos) = SingleFreqArray2(RecordPos) + 1
							End If
						Next Incrementd
						
						' The scan keeps the highest count seen. A strictly higher count sets the
						' flag and records its position, while an equal count clears the flag, and
						' only a later strictly higher count sets it again. A mode is therefore
						' reported only when one value alone holds the top count: counts 1, 2, 1
						' give position 1, while counts 3, 1, 3 or all 1s leave the flag False.
						StandDev = False
						Largest = 0
						MaxPos = 0
						For Incrementd = 0 To SortNo - 1
							If SingleFreqArray2(Incrementd) > Largest Then
								Largest = SingleFreqArray2(Incrementd)
								StandDev = True
								MaxPos = Incrementd
							ElseIf SingleFreqArray2(Incrementd) = Largest Then 
								StandDev = False
							End If
						Next Incrementd
						' With no single winner, Mode and Frequency are both 0, and the chart
						' plots such a player's mode on the zero line.
						If StandDev = True Then
							ReportArray(1).Mode = SingleFreqArray(MaxPos)
							ReportArray(1).Frequency = SingleFreqArray2(MaxPos)
						Else
							ReportArray(1).Mode = 0
							ReportArray(1).Frequency = 0
						End If
					End If
				Else
					' A player with no amounts also gets Mode and Frequency 0.
					ReportArray(1).Mode = 0
					ReportArray(1).Frequency = 0
				End If
				' Players 2 to 10 repeat this mode search with their own counts and slots. The
				' work arrays are resized each time, so nothing carries over from the previous
				' player.
				If P2ValueNo > 0 Then
					If P2ValueNo = 1 Then
						ReportArray(2).Mode = ReportArray(2).PlayerAmounts(1)
						ReportArray(2).Frequency = 1
					Else
						ReDim MyArray(P2ValueNo - 1)
						For Incrementd = 0 To P2ValueNo - 1
							MyArray(Incrementd) = ReportArray(2).PlayerAmounts(Incrementd + 1)
						Next Incrementd
						Array.Sort(MyArray)
						SortNo = 1
						For Incrementd = 1 To P2ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								SortNo = SortNo + 1
							End If
						Next Incrementd
						
						ReDim SingleFreqArray(SortNo)
						ReDim SingleFreqArray2(SortNo)
						RecordPos = 0
						SingleFreqArray(RecordPos) = MyArray(0)
						SingleFreqArray2(RecordPos) = 1
						For Incrementd = 1 To P2ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								RecordPos = RecordPos + 1
								SingleFreqArray(RecordPos) = MyArray(Incrementd)
								SingleFreqArray2(RecordPos) = 1
							Else
								SingleFreqArray2(RecordPos) = SingleFreqArray2(RecordPos) + 1
							End If
						Next Incrementd
						
						StandDev = False
						Largest = 0
						MaxPos = 0
						For Incrementd = 0 To SortNo - 1
							If SingleFreqArray2(Incrementd) > Largest Then
								Largest = SingleFreqArray2(Incrementd)
								StandDev = True
								MaxPos = Incrementd
							ElseIf SingleFreqArray2(Incrementd) = Largest Then 
								StandDev = False
							End If
						Next Incrementd
						If StandDev = True Then
							ReportArray(2).Mode = SingleFreqArray(MaxPos)
							ReportArray(2).Frequency = SingleFreqArray2(MaxPos)
						Else
							ReportArray(2).Mode = 0
							ReportArray(2).Frequency = 0
						End If
					End If
				Else
					ReportArray(2).Mode = 0
					ReportArray(2).Frequency = 0
				End If
				If P3ValueNo > 0 Then
					If P3ValueNo = 1 Then
						ReportArray(3).Mode = ReportArray(3).PlayerAmounts(1)
						ReportArray(3).Frequency = 1
					Else
						ReDim MyArray(P3ValueNo - 1)
						For Incrementd = 0 To P3ValueNo - 1
							MyArray(Incrementd) = ReportArray(3).PlayerAmounts(Incrementd + 1)
						Next Incrementd
						Array.Sort(MyArray)
						SortNo = 1
						For Incrementd = 1 To P3ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								SortNo = SortNo + 1
							End If
						Next Incrementd
						
						ReDim SingleFreqArray(SortNo)
						ReDim SingleFreqArray2(SortNo)
						RecordPos = 0
						SingleFreqArray(RecordPos) = MyArray(0)
						SingleFreqArray2(RecordPos) = 1
						For Incrementd = 1 To P3ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								RecordPos = RecordPos + 1
								SingleFreqArray(RecordPos) = MyArray(Incrementd)
								SingleFreqArray2(RecordPos) = 1
							Else
								SingleFreqArray2(RecordPos) = SingleFreqArray2(RecordPos) + 1
							End If
						Next Incrementd
						
						StandDev = False
						Largest = 0
						MaxPos = 0
						For Incrementd = 0 To SortNo - 1
							If SingleFreqArray2(Incrementd) > Largest Then
								Largest = SingleFreqArray2(Incrementd)
								StandDev = True
								MaxPos = Incrementd
							ElseIf SingleFreqArray2(Incrementd) = Largest Then 
								StandDev = False
							End If
						Next Incrementd
						If StandDev = True Then
							ReportArray(3).Mode = SingleFreqArray(MaxPos)
							ReportArray(3).Frequency = SingleFreqArray2(MaxPos)
						Else
							ReportArray(3).Mode = 0
							ReportArray(3).Frequency = 0
						End If
					End If
				Else
					ReportArray(3).Mode = 0
					ReportArray(3).Frequency = 0
				End If
				If P4ValueNo > 0 Then
					If P4ValueNo = 1 Then
						ReportArray(4).Mode = ReportArray(4).PlayerAmounts(1)
						ReportArray(4).Frequency = 1
					Else
						ReDim MyArray(P4ValueNo - 1)
						For Incrementd = 0 To P4ValueNo - 1
							MyArray(Incrementd) = ReportArray(4).PlayerAmounts(Incrementd + 1)
						Next Incrementd
						Array.Sort(MyArray)
						SortNo = 1
						For Incrementd = 1 To P4ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								SortNo = SortNo + 1
							End If
						Next Incrementd
						
						ReDim SingleFreqArray(SortNo)
						ReDim SingleFreqArray2(SortNo)
						RecordPos = 0
						SingleFreqArray(RecordPos) = MyArray(0)
						SingleFreqArray2(RecordPos) = 1
						For Incrementd = 1 To P4ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								RecordPos = RecordPos + 1
								SingleFreqArray(RecordPos) = MyArray(Incrementd)
								SingleFreqArray2(RecordPos) = 1
							Else
								SingleFreqArray2(RecordPos) = SingleFreqArray2(RecordPos) + 1
							End If
						Next Incrementd
						
						StandDev = False
						Largest = 0
						MaxPos = 0
						For Incrementd = 0 To SortNo - 1
							If SingleFreqArray2(Incrementd) > Largest Then
								Largest = SingleFreqArray2(Incrementd)
								StandDev = True
								MaxPos = Incrementd
							ElseIf SingleFreqArray2(Incrementd) = Largest Then 
								StandDev = False
							End If
						Next Incrementd
						If StandDev = True Then
							ReportArray(4).Mode = SingleFreqArray(MaxPos)
							ReportArray(4).Frequency = SingleFreqArray2(MaxPos)
						Else
							ReportArray(4).Mode = 0
							ReportArray(4).Frequency = 0
						End If
					End If
				Else
					ReportArray(4).Mode = 0
					ReportArray(4).Frequency = 0
				End If
				If P5ValueNo > 0 Then
					If P5ValueNo = 1 Then
						ReportArray(5).Mode = ReportArray(5).PlayerAmounts(1)
						ReportArray(5).Frequency = 1
					Else
						ReDim MyArray(P5ValueNo - 1)
						For Incrementd = 0 To P5ValueNo - 1
							MyArray(Incrementd) = ReportArray(5).PlayerAmounts(Incrementd + 1)
						Next Incrementd
						Array.Sort(MyArray)
						SortNo = 1
						For Incrementd = 1 To P5ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								SortNo = SortNo + 1
							End If
						Next Incrementd
						
						ReDim SingleFreqArray(SortNo)
						ReDim SingleFreqArray2(SortNo)
						RecordPos = 0
						SingleFreqArray(RecordPos) = MyArray(0)
						SingleFreqArray2(RecordPos) = 1
						For Incrementd = 1 To P5ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								RecordPos = RecordPos + 1
								SingleFreqArray(RecordPos) = MyArray(Incrementd)
								SingleFreqArray2(RecordPos) = 1
							Else
								SingleFreqArray2(RecordPos) = SingleFreqArray2(RecordPos) + 1
							End If
						Next Incrementd
						
						StandDev = False
						Largest = 0
						MaxPos = 0
						For Incrementd = 0 To SortNo - 1
							If SingleFreqArray2(Incrementd) > Largest Then
								Largest = SingleFreqArray2(Incrementd)
								StandDev = True
								MaxPos = Incrementd
							ElseIf SingleFreqArray2(Incrementd) = Largest Then 
								StandDev = False
							End If
						Next Incrementd
						If StandDev = True Then
							ReportArray(5).Mode = SingleFreqArray(MaxPos)
							ReportArray(5).Frequency = SingleFreqArray2(MaxPos)
						Else
							ReportArray(5).Mode = 0
							ReportArray(5).Frequency = 0
						End If
					End If
				Else
					ReportArray(5).Mode = 0
					ReportArray(5).Frequency = 0
				End If
				If P6ValueNo > 0 Then
					If P6ValueNo = 1 Then
						ReportArray(6).Mode = ReportArray(6).PlayerAmounts(1)
						ReportArray(6).Frequency = 1
					Else
						ReDim MyArray(P6ValueNo - 1)
						For Incrementd = 0 To P6ValueNo - 1
							MyArray(Incrementd) = ReportArray(6).PlayerAmounts(Incrementd + 1)
						Next Incrementd
						Array.Sort(MyArray)
						SortNo = 1
						For Incrementd = 1 To P6ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								SortNo = SortNo + 1
							End If
						Next Incrementd
						
						ReDim SingleFreqArray(SortNo)
						ReDim SingleFreqArray2(SortNo)
						RecordPos = 0
						SingleFreqArray(RecordPos) = MyArray(0)
						SingleFreqArray2(RecordPos) = 1
						For Incrementd = 1 To P6ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								RecordPos = RecordPos + 1
								SingleFreqArray(RecordPos) = MyArray(Incrementd)
								SingleFreqArray2(RecordPos) = 1
							Else
								SingleFreqArray2(RecordPos) = SingleFreqArray2(RecordPos) + 1
							End If
						Next Incrementd
						
						StandDev = False
						Largest = 0
						MaxPos = 0
						For Incrementd = 0 To SortNo - 1
							If SingleFreqArray2(Incrementd) > Largest Then
								Largest = SingleFreqArray2(Incrementd)
								StandDev = True
								MaxPos = Incrementd
							ElseIf SingleFreqArray2(Incrementd) = Largest Then 
								StandDev = False
							End If
						Next Incrementd
						If StandDev = True Then
							ReportArray(6).Mode = SingleFreqArray(MaxPos)
							ReportArray(6).Frequency = SingleFreqArray2(MaxPos)
						Else
							ReportArray(6).Mode = 0
							ReportArray(6).Frequency = 0
						End If
					End If
				Else
					ReportArray(6).Mode = 0
					ReportArray(6).Frequency = 0
				End If
				If P7ValueNo > 0 Then
					If P7ValueNo = 1 Then
						ReportArray(7).Mode = ReportArray(7).PlayerAmounts(1)
						ReportArray(7).Frequency = 1
					Else
						ReDim MyArray(P7ValueNo - 1)
						For Incrementd = 0 To P7ValueNo - 1
							MyArray(Incrementd) = ReportArray(7).PlayerAmounts(Incrementd + 1)
						Next Incrementd
						Array.Sort(MyArray)
						SortNo = 1
						For Incrementd = 1 To P7ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								SortNo = SortNo + 1
							End If
						Next Incrementd
						
						ReDim SingleFreqArray(SortNo)
						ReDim SingleFreqArray2(SortNo)
						RecordPos = 0
						SingleFreqArray(RecordPos) = MyArray(0)
						SingleFreqArray2(RecordPos) = 1
						For Incrementd = 1 To P7ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								RecordPos = RecordPos + 1
								SingleFreqArray(RecordPos) = MyArray(Incrementd)
								SingleFreqArray2(RecordPos) = 1
							Else
								SingleFreqArray2(RecordPos) = SingleFreqArray2(RecordPos) + 1
							End If
						Next Incrementd
						
						StandDev = False
						Largest = 0
						MaxPos = 0
						For Incrementd = 0 To SortNo - 1
							If SingleFreqArray2(Incrementd) > Largest Then
								Largest = SingleFreqArray2(Incrementd)
								StandDev = True
								MaxPos = Incrementd
							ElseIf SingleFreqArray2(Incrementd) = Largest Then 
								StandDev = False
							End If
						Next Incrementd
						If StandDev = True Then
							ReportArray(7).Mode = SingleFreqArray(MaxPos)
							ReportArray(7).Frequency = SingleFreqArray2(MaxPos)
						Else
							ReportArray(7).Mode = 0
							ReportArray(7).Frequency = 0
						End If
					End If
				Else
					ReportArray(7).Mode = 0
					ReportArray(7).Frequency = 0
				End If
				If P8ValueNo > 0 Then
					If P8ValueNo = 1 Then
						ReportArray(8).Mode = ReportArray(8).PlayerAmounts(1)
						ReportArray(8).Frequency = 1
					Else
						ReDim MyArray(P8ValueNo - 1)
						For Incrementd = 0 To P8ValueNo - 1
							MyArray(Incrementd) = ReportArray(8).PlayerAmounts(Incrementd + 1)
						Next Incrementd
						Array.Sort(MyArray)
						SortNo = 1
						For Incrementd = 1 To P8ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								SortNo = SortNo + 1
							End If
						Next Incrementd
						
						ReDim SingleFreqArray(SortNo)
						ReDim SingleFreqArray2(SortNo)
						RecordPos = 0
						SingleFreqArray(RecordPos) = MyArray(0)
						SingleFreqArray2(RecordPos) = 1
						For Incrementd = 1 To P8ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								RecordPos = RecordPos + 1
								SingleFreqArray(RecordPos) = MyArray(Incrementd)
								SingleFreqArray2(RecordPos) = 1
							Else
								SingleFreqArray2(RecordPos) = SingleFreqArray2(RecordPos) + 1
							End If
						Next Incrementd
						
						StandDev = False
						Largest = 0
						MaxPos = 0
						For Incrementd = 0 To SortNo - 1
							If SingleFreqArray2(Incrementd) > Largest Then
								Largest = SingleFreqArray2(Incrementd)
								StandDev = True
								MaxPos = Incrementd
							ElseIf SingleFreqArray2(Incrementd) = Largest Then 
								StandDev = False
							End If
						Next Incrementd
						If StandDev = True Then
							ReportArray(8).Mode = SingleFreqArray(MaxPos)
							ReportArray(8).Frequency = SingleFreqArray2(MaxPos)
						Else
							ReportArray(8).Mode = 0
							ReportArray(8).Frequency = 0
						End If
					End If
				Else
					ReportArray(8).Mode = 0
					ReportArray(8).Frequency = 0
				End If
				If P9ValueNo > 0 Then
					If P9ValueNo = 1 Then
						ReportArray(9).Mode = ReportArray(9).PlayerAmounts(1)
						ReportArray(9).Frequency = 1
					Else
						ReDim MyArray(P9ValueNo - 1)
						For Incrementd = 0 To P9ValueNo - 1
							MyArray(Incrementd) = ReportArray(9).PlayerAmounts(Incrementd + 1)
						Next Incrementd
						Array.Sort(MyArray)
						SortNo = 1
						For Incrementd = 1 To P9ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								SortNo = SortNo + 1
							End If
						Next Incrementd
						
						ReDim SingleFreqArray(SortNo)
						ReDim SingleFreqArray2(SortNo)
						RecordPos = 0
						SingleFreqArray(RecordPos) = MyArray(0)
						SingleFreqArray2(RecordPos) = 1
						For Incrementd = 1 To P9ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								RecordPos = RecordPos + 1
								SingleFreqArray(RecordPos) = MyArray(Incrementd)
								SingleFreqArray2(RecordPos) = 1
							Else
								SingleFreqArray2(RecordPos) = SingleFreqArray2(RecordPos) + 1
							End If
						Next Incrementd
						
						StandDev = False
						Largest = 0
						MaxPos = 0
						For Incrementd = 0 To SortNo - 1
							If SingleFreqArray2(Incrementd) > Largest Then
								Largest = SingleFreqArray2(Incrementd)
								StandDev = True
								MaxPos = Incrementd
							ElseIf SingleFreqArray2(Incrementd) = Largest Then 
								StandDev = False
							End If
						Next Incrementd
						If StandDev = True Then
							ReportArray(9).Mode = SingleFreqArray(MaxPos)
							ReportArray(9).Frequency = SingleFreqArray2(MaxPos)
						Else
							ReportArray(9).Mode = 0
							ReportArray(9).Frequency = 0
						End If
					End If
				Else
					ReportArray(9).Mode = 0
					ReportArray(9).Frequency = 0
				End If
				If P10ValueNo > 0 Then
					If P10ValueNo = 1 Then
						ReportArray(10).Mode = ReportArray(10).PlayerAmounts(1)
						ReportArray(10).Frequency = 1
					Else
						ReDim MyArray(P10ValueNo - 1)
						For Incrementd = 0 To P10ValueNo - 1
							MyArray(Incrementd) = ReportArray(10).PlayerAmounts(Incrementd + 1)
						Next Incrementd
						Array.Sort(MyArray)
						SortNo = 1
						For Incrementd = 1 To P10ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								SortNo = SortNo + 1
							End If
						Next Incrementd
						
						ReDim SingleFreqArray(SortNo)
						ReDim SingleFreqArray2(SortNo)
						RecordPos = 0
						SingleFreqArray(RecordPos) = MyArray(0)
						SingleFreqArray2(RecordPos) = 1
						For Incrementd = 1 To P10ValueNo - 1
							If MyArray(Incrementd) <> MyArray(Incrementd - 1) Then
								RecordPos = RecordPos + 1
								SingleFreqArray(RecordPos) = MyArray(Incrementd)
								SingleFreqArray2(RecordPos) = 1
							Else
								SingleFreqArray2(RecordPos) = SingleFreqArray2(RecordPos) + 1
							End If
						Next Incrementd
						
						StandDev = False
						Largest = 0
						MaxPos = 0
						For Incrementd = 0 To SortNo - 1
							If SingleFreqArray2(Incrementd) > Largest Then
								Largest = SingleFreqArray2(Incrementd)
								StandDev = True
								MaxPos = Incrementd
							ElseIf SingleFreqArray2(Incrementd) = Largest Then 
								StandDev = False
							End If
						Next Incrementd
						If StandDev = True Then
							ReportArray(10).Mode = SingleFreqArray(MaxPos)
							ReportArray(10).Frequency = SingleFreqArray2(MaxPos)
						Else
							ReportArray(10).Mode = 0
							ReportArray(10).Frequency = 0
						End If
					End If
				Else
					ReportArray(10).Mode = 0
					ReportArray(10).Frequency = 0
				End If
				
				' Standard deviation
				SubTotal = 0
				' Both totals are cleared before each player. SubTotal gathers the sum and
				' MySquaredTotal the sum of squares, giving the sample variance as (sum of squares
				' − sum² / n) / (n − 1).
				MySquaredTotal = 0
				If P1ValueNo > 0 Then
					For Incrementd = 1 To P1ValueNo
						SubTotal = SubTotal + ReportArray(1).PlayerAmounts(Incrementd)
						MySquaredTotal = MySquaredTotal + (ReportArray(1).PlayerAmounts(Incrementd) * ReportArray(1).PlayerAmounts(Incrementd))
					Next Incrementd
					' SubTotal is squared in place, so after this line it holds sum² rather than
					' the sum. For amounts 2, 4, 6: sum 12, squares 56, 144 / 3 = 48, (56 − 48) /
					' 2 = 4, so the deviation is 2.
					SubTotal = SubTotal * SubTotal
					' The result is stored only when the numerator is positive. With one amount
					' the numerator is x² − x² = 0, so the division by n − 1 = 0 is never reached,
					' and equal amounts likewise leave StandardDeviation at its initial value.
					If (MySquaredTotal - (SubTotal / P1ValueNo)) > 0 Then
						' Math.Sqrt works in Double, and Option Strict Off lets the Decimal
						' argument and the result convert implicitly.
						ReportArray(1).StandardDeviation = System.Math.Sqrt((MySquaredTotal - (SubTotal / P1ValueNo)) / (P1ValueNo - 1))
					End If
				End If
				' Players 2 to 10 repeat the same totals after resetting them.
				SubTotal = 0
				MySquaredTotal = 0
				If P2ValueNo > 0 Then
					For Incrementd = 1 To P2ValueNo
						SubTotal = SubTotal + ReportArray(2).PlayerAmounts(Incrementd)
						MySquaredTotal = MySquaredTotal + (ReportArray(2).PlayerAmounts(Incrementd) * ReportArray(2).PlayerAmounts(Incrementd))
					Next Incrementd
					SubTotal = SubTotal * SubTotal
					If (MySquaredTotal - (SubTotal / P2ValueNo)) > 0 Then
						ReportArray(2).StandardDeviation = System.Math.Sqrt((MySquaredTotal - (SubTotal / P2ValueNo)) / (P2ValueNo - 1))
					End If
				End If
				SubTotal = 0
				MySquaredTotal = 0
				If P3ValueNo > 0 Then
					For Incrementd = 1 To P3ValueNo
						SubTotal = SubTotal + ReportArray(3).PlayerAmounts(Incrementd)
						MySquaredTotal = MySquaredTotal + (ReportArray(3).PlayerAmounts(Incrementd) * ReportArray(3).PlayerAmounts(Incrementd))
					Next Incrementd
					SubTotal = SubTotal * SubTotal
					If (MySquaredTotal - (SubTotal / P3ValueNo)) > 0 Then
						ReportArray(3).StandardDeviation = System.Math.Sqrt((MySquaredTotal - (SubTotal / P3ValueNo)) / (P3ValueNo - 1))
					End If
				End If
				SubTotal = 0
				MySquaredTotal = 0
				If P4ValueNo > 0 Then
					For Incrementd = 1 To P4ValueNo
						SubTotal = SubTotal + ReportArray(4).PlayerAmounts(Incrementd)
						MySquaredTotal = MySquaredTotal + (ReportArray(4).PlayerAmounts(Incrementd) * ReportArray(4).PlayerAmounts(Incrementd))
					Next Incrementd
					SubTotal = SubTotal * SubTotal
					If (MySquaredTotal - (SubTotal / P4ValueNo)) > 0 Then
						ReportArray(4).StandardDeviation = System.Math.Sqrt((MySquaredTotal - (SubTotal / P4ValueNo)) / (P4ValueNo - 1))
					End If
				End If
				SubTotal = 0
				MySquaredTotal = 0
				If P5ValueNo > 0 Then
					For Incrementd = 1 To P5ValueNo
						SubTotal = SubTotal + ReportArray(5).PlayerAmounts(Incrementd)
						MySquaredTotal = MySquaredTotal + (ReportArray(5).PlayerAmounts(Incrementd) * ReportArray(5).PlayerAmounts(Incrementd))
					Next Incrementd
					SubTotal = SubTotal * SubTotal
					If (MySquaredTotal - (SubTotal / P5ValueNo)) > 0 Then
						ReportArray(5).StandardDeviation = System.Math.Sqrt((MySquaredTotal - (SubTotal / P5ValueNo)) / (P5ValueNo - 1))
					End If
				End If
				SubTotal = 0
				MySquaredTotal = 0
				If P6ValueNo > 0 Then
					For Incrementd = 1 To P6ValueNo
						SubTotal = SubTotal + ReportArray(6).PlayerAmounts(Incrementd)
						MySquaredTotal = MySquaredTotal + (ReportArray(6).PlayerAmounts(Incrementd) * ReportArray(6).PlayerAmounts(Incrementd))
					Next Incrementd
					SubTotal = SubTotal * SubTotal
					If (MySquaredTotal - (SubTotal / P6ValueNo)) > 0 Then
						ReportArray(6).StandardDeviation = System.Math.Sqrt((MySquaredTotal - (SubTotal / P6ValueNo)) / (P6ValueNo - 1))
					End If
				End If
				SubTotal = 0
				MySquaredTotal = 0
				If P7ValueNo > 0 Then
					For Incrementd = 1 To P7ValueNo
						SubTotal = SubTotal + ReportArray(7).PlayerAmounts(Incrementd)
						MySquaredTotal = MySquaredTotal + (ReportArray(7).PlayerAmounts(Incrementd) * ReportArray(7).PlayerAmounts(Incrementd))
					Next Incrementd
					SubTotal = SubTotal * SubTotal
					If (MySquaredTotal - (SubTotal / P7ValueNo)) > 0 Then
						ReportArray(7).StandardDeviation = System.Math.Sqrt((MySquaredTotal - (SubTotal / P7ValueNo)) / (P7ValueNo - 1))
					End If
				End If
				SubTotal = 0
				MySquaredTotal = 0
				If P8ValueNo > 0 Then
					For Incrementd = 1 To P8ValueNo
						SubTotal = SubTotal + ReportArray(8).PlayerAmounts(Incrementd)
						MySquaredTotal = MySquaredTotal + (ReportArray(8).PlayerAmounts(Incrementd) * ReportArray(8).PlayerAmounts(Incrementd))
					Next Incrementd
					SubTotal = SubTotal * SubTotal
					If (MySquaredTotal - (SubTotal / P8ValueNo)) > 0 Then
						ReportArray(8).StandardDeviation = System.Math.Sqrt((MySquaredTotal - (SubTotal / P8ValueNo)) / (P8ValueNo - 1))
					End If
				End If
				SubTotal = 0
				MySquaredTotal = 0
				If P9ValueNo > 0 Then
					For Incrementd = 1 To P9ValueNo
						SubTotal = SubTotal + ReportArray(9).PlayerAmounts(Incrementd)
						MySquaredTotal = MySquaredTotal + (ReportArray(9).PlayerAmounts(Incrementd) * ReportArray(9).PlayerAmounts(Incrementd))
					Next Incrementd
					SubTotal = SubTotal * SubTotal
					If (MySquaredTotal - (SubTotal / P9ValueNo)) > 0 Then
						ReportArray(9).StandardDeviation = System.Math.Sqrt((MySquaredTotal - (SubTotal / P9ValueNo)) / (P9ValueNo - 1))
					End If
				End If
				SubTotal = 0
				MySquaredTotal = 0
				If P10ValueNo > 0 Then
					For Incrementd = 1 To P10ValueNo
						SubTotal = SubTotal + ReportArray(10).PlayerAmounts(Incrementd)
						MySquaredTotal = MySquaredTotal + (ReportArray(10).PlayerAmounts(Incrementd) * ReportArray(10).PlayerAmounts(Incrementd))
					Next Incrementd
					SubTotal = SubTotal * SubTotal
					If (MySquaredTotal - (SubTotal / P10ValueNo)) > 0 Then
						ReportArray(10).StandardDeviation = System.Math.Sqrt((MySquaredTotal - (SubTotal / P10ValueNo)) / (P10ValueNo - 1))
					End If
				End If
				
				' Starting both extremes at 0 makes the scale always span zero, even when every
				' statistic is positive. All four statistics of every slot from 1 to MaxPlayers
				' are compared, including slots with no amounts, which still hold their initial
				' values.
				Largest = 0
				Smallest = 0
				For Incrementd = 1 To MaxPlayers
					
					' An ElseIf is enough because Smallest ≤ 0 ≤ Largest throughout, so no value
					' can be both above Largest and below Smallest.
					If ReportArray(Incrementd).Mean > Largest Then
						Largest = ReportArray(Incrementd).Mean
					ElseIf ReportArray(Incrementd).Mean < Smallest Then 
						Smallest = ReportArray(Incrementd).Mean
					End If
					
					' Mode, median and deviation are folded in the same way, so every plotted
					' point falls within the scale.
					If ReportArray(Incrementd).Mode > Largest Then
						Largest = ReportArray(Incrementd).Mode
					ElseIf ReportArray(Incrementd).Mode < Smallest Then 
						Smallest = ReportArray(Incrementd).Mode
					End If
					
					If ReportArray(Incrementd).Median > Largest Then
						Largest = ReportArray(Incrementd).Median
					ElseIf ReportArray(Incrementd).Median < Smallest Then 
						Smallest = ReportArray(Incrementd).Median
					End If
					
					If ReportArray(Incrementd).StandardDeviation > Largest Then
						Largest = ReportArray(Incrementd).StandardDeviation
					ElseIf ReportArray(Incrementd).StandardDeviation < Smallest Then 
						Smallest = ReportArray(Incrementd).StandardDeviation
					End If
				Next Incrementd
				
				Dim ActualTop, ActualBottom, ActualRange As Integer
				
				' Int rounds toward negative infinity, so both bounds are padded outward by at
				' least one unit: Largest 25.3 gives top 26, and Smallest −2.5 gives bottom −4.
				ActualTop = Int(Largest) + 1
				ActualBottom = Int(Smallest) - 1
				
				' Decimalsize is the padded span, top minus bottom: top 26 and bottom −1 give 27.
				Decimalsize = ActualTop + (-1 * ActualBottom)
				
				
				' ActualRange is the value covered by one gridline step, chosen so that 14 steps
				' cover the span: a span of 27 gives Int(27 / 14) + 1 = 2.
				ActualRange = Int(Decimalsize / 14) + 1
				
				
				' Top is recomputed from the bottom so the axis is exactly 14 steps tall: bottom
				' −1 with step 2 gives top 27. The 14 steps match the 20-pixel ticks from y 531 up
				' to y 251.
				ActualTop = ActualBottom + (ActualRange * 14)
				
				Dim Counter4, Counter3 As Integer
				' Counter4 is the y of the horizontal axis, the baseline all value positions are
				' measured from. Counter3 is the x origin that player columns are offset from.
				Counter4 = 531
				Counter3 = 100
				
				' Clears a 752 by 392 area to white, then draws a 2-pixel black border along its
				' four edges.
				GraphicsChart.FillRectangle(WhiteBrush, 80, 200, 752, 392)
				GraphicsChart.FillRectangle(BlackBrush, 80, 200, 2, 390)
				GraphicsChart.FillRectangle(BlackBrush, 80, 200, 750, 2)
				GraphicsChart.FillRectangle(BlackBrush, 830, 200, 2, 390)
				GraphicsChart.FillRectangle(BlackBrush, 80, 590, 752, 2)
				
				GraphicsChart.DrawString("Line Graph Showing The Descriptive Statistics", MyFont, BlackBrush, 285, 205)
				
				' Legend labels sit at x 775 in the same top-to-bottom order as the swatches
				' beside them: red for mean, blue for median, green for mode and orange for
				' deviation.
				GraphicsChart.DrawString("Mean", MyFont8, BlackBrush, 775, 210)
				
				GraphicsChart.DrawString("Median", MyFont8, BlackBrush, 775, 220)
				
				GraphicsChart.DrawString("Mode", MyFont8, BlackBrush, 775, 230)
				
				GraphicsChart.DrawString("Std. Dev.", MyFont8, BlackBrush, 775, 240)
				
				'Legend Signs
				
				GraphicsChart.FillRectangle(RedBrush, 740, 217, 35, 2)
				
				GraphicsChart.FillRectangle(BlueBrush, 740, 225, 35, 2)
				
				GraphicsChart.FillRectangle(GreenBrush, 740, 235, 35, 2)
				
				GraphicsChart.FillRectangle(OrangeBrush, 740, 245, 35, 2)
				
				'Legend Box
				
				GraphicsChart.FillRectangle(BlackBrush, 735, 209, 2, 47)
				
				' Four 2-pixel bars frame the legend, from x 735 to 825 and from y 209 to 257.
				GraphicsChart.FillRectangle(BlackBrush, 735, 209, 90, 2)
				
				GraphicsChart.FillRectangle(BlackBrush, 735, 255, 90, 2)
				
				GraphicsChart.FillRectangle(BlackBrush, 823, 209, 2, 48)
				
				
				' The vertical caption is drawn one letter at a time, 10 pixels apart, down x 95.
				GraphicsChart.DrawString("A", MyFont10b, BlackBrush, 95, 351)
				
				GraphicsChart.DrawString("m", MyFont10b, BlackBrush, 95, 361)
				
				GraphicsChart.DrawString("o", MyFont10b, BlackBrush, 95, 371)
				
				GraphicsChart.DrawString("u", MyFont10b, BlackBrush, 95, 381)
				
				GraphicsChart.DrawString("n", MyFont10b, BlackBrush, 95, 391)
				
				GraphicsChart.DrawString("t", MyFont10b, BlackBrush, 95, 401)
				
				GraphicsChart.DrawString("s", MyFont10b, BlackBrush, 95, 411)
				
				' Caption for the horizontal axis, placed below the player name labels.
				GraphicsChart.DrawString("Players", MyFont10b, BlackBrush, 445, 560)
				
				' Vertical axis at x 130, running from y 251 to 533. Ticks follow every 20 pixels,
				' one per scale step, from 251 down to 531; the top tick is the wider one.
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
				
				' Horizontal axis along y 531, from x 127 to 797.
				GraphicsChart.FillRectangle(BlackBrush, 127, Counter4, 670, 2)
				
				' Named players are packed into slots 1 to Counter1 in their original order.
				' Because Counter1 never exceeds Incrementd, a slot is only overwritten after it
				' has been read. Only the name and the four statistics move; slots past Counter1
				' keep their old data but are never plotted.
				Counter1 = 0
				For Incrementd = 1 To MaxPlayers
					If Not ReportArray(Incrementd).PlayerName = "" Then
						Counter1 = Counter1 + 1
						ReportArray(Counter1).PlayerName = ReportArray(Incrementd).PlayerName
						ReportArray(Counter1).Mean = ReportArray(Incrementd).Mean
						ReportArray(Counter1).Median = ReportArray(Incrementd).Median
						ReportArray(Counter1).Mode = ReportArray(Incrementd).Mode
						ReportArray(Counter1).StandardDeviation = ReportArray(Incrementd).StandardDeviation
					End If
				Next Incrementd
				Dim Counter7, Counter9, SpanX As Integer
				' Players are spread evenly across 740 pixels, with one more gap than there are
				' players. Four players give SpanX 148 and x positions 248, 396, 544 and 692 after
				' the 100-pixel origin. With no named players SpanX is 740 and no column loop
				' runs.
				SpanX = Int(740 / (Counter1 + 1))
				
				' One tick and one name are drawn per packed player, below the axis at x = 100 +
				' SpanX × i.
				For Incrementd = 1 To Counter1
					GraphicsChart.FillRectangle(BlackBrush, Counter3 + (SpanX * Incrementd), Counter4, 2, 5)
					' Each name is shifted left by about two pixels per character, plus five, so
					' it sits roughly centred under its tick, 10 pixels below the axis.
					GraphicsChart.DrawString(ReportArray(Incrementd).PlayerName, New System.Drawing.Font("Arial", 7, FontStyle.Bold), BlackBrush, Counter3 + (SpanX * Incrementd) - (ReportArray(Incrementd).PlayerName.Length * 2) - 5, Counter4 + 10)
				Next Incrementd
				' Closing tick at the right end of the horizontal axis.
				GraphicsChart.FillRectangle(BlackBrush, 797, Counter4 - 4, 2, 9)
				
				' Scale labels are written at every second tick, from ActualBottom at y 527 up to
				' ActualTop at y 247, each four pixels above its tick.
				Counter7 = ActualBottom
				
				Dim CounterPoint, CounterPoint2 As Integer
				Dim ScaleLabel As String
				ScaleLabel = CStr(Counter7)
				' Negative labels lose their minus sign and are wrapped in brackets, so −3 shows
				' as (3).
				If Counter7 < 0 Then
					ScaleLabel = ScaleLabel.Remove(0, 1)
					ScaleLabel = "(" + ScaleLabel + ")"
				End If
				CounterPoint2 = ScaleLabel.Length
				' The x position moves left four pixels per character so that labels end near x
				' 123, just left of the axis.
				GraphicsChart.DrawString(ScaleLabel, New System.Drawing.Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CounterPoint2 * 4), 527)
				
				' Two steps up is 40 pixels higher. The same label steps repeat for 4, 6, 8, 10
				' and 12 steps.
				Counter7 = ActualBottom + (ActualRange * 2)
				ScaleLabel = CStr(Counter7)
				If Counter7 < 0 Then
					ScaleLabel = ScaleLabel.Remove(0, 1)
					ScaleLabel = "(" + ScaleLabel + ")"
				End If
				CounterPoint2 = ScaleLabel.Length
				GraphicsChart.DrawString(ScaleLabel, New System.Drawing.Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CounterPoint2 * 4), 487)
				
				Counter7 = ActualBottom + (ActualRange * 4)
				ScaleLabel = CStr(Counter7)
				If Counter7 < 0 Then
					ScaleLabel = ScaleLabel.Remove(0, 1)
					ScaleLabel = "(" + ScaleLabel + ")"
				End If
				CounterPoint2 = ScaleLabel.Length
				GraphicsChart.DrawString(ScaleLabel, New System.Drawing.Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CounterPoint2 * 4), 447)
				
				Counter7 = ActualBottom + (ActualRange * 6)
				ScaleLabel = CStr(Counter7)
				If Counter7 < 0 Then
					ScaleLabel = ScaleLabel.Remove(0, 1)
					ScaleLabel = "(" + ScaleLabel + ")"
				End If
				CounterPoint2 = ScaleLabel.Length
				GraphicsChart.DrawString(ScaleLabel, New System.Drawing.Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CounterPoint2 * 4), 407)
				
				Counter7 = ActualBottom + (ActualRange * 8)
				ScaleLabel = CStr(Counter7)
				If Counter7 < 0 Then
					ScaleLabel = ScaleLabel.Remove(0, 1)
					ScaleLabel = "(" + ScaleLabel + ")"
				End If
				CounterPoint2 = ScaleLabel.Length
				GraphicsChart.DrawString(ScaleLabel, New System.Drawing.Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CounterPoint2 * 4), 367)
				
				
				Counter7 = ActualBottom + (ActualRange * 10)
				ScaleLabel = CStr(Counter7)
				If Counter7 < 0 Then
					ScaleLabel = ScaleLabel.Remove(0, 1)
					ScaleLabel = "(" + ScaleLabel + ")"
				End If
				CounterPoint2 = ScaleLabel.Length
				GraphicsChart.DrawString(ScaleLabel, New System.Drawing.Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CounterPoint2 * 4), 327)
				
				Counter7 = ActualBottom + (ActualRange * 12)
				ScaleLabel = CStr(Counter7)
				If Counter7 < 0 Then
					ScaleLabel = ScaleLabel.Remove(0, 1)
					ScaleLabel = "(" + ScaleLabel + ")"
				End If
				CounterPoint2 = ScaleLabel.Length
				GraphicsChart.DrawString(ScaleLabel, New System.Drawing.Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CounterPoint2 * 4), 287)
				
				' The top label uses ActualTop, which equals ActualBottom plus 14 steps.
				Counter7 = ActualTop
				ScaleLabel = CStr(Counter7)
				If Counter7 < 0 Then
					ScaleLabel = ScaleLabel.Remove(0, 1)
					ScaleLabel = "(" + ScaleLabel + ")"
				End If
				CounterPoint2 = ScaleLabel.Length
				GraphicsChart.DrawString(ScaleLabel, New System.Drawing.Font("Arial", 7, FontStyle.Regular), BlackBrush, 123 - (CounterPoint2 * 4), 247)
				
				Dim CounterPoint3 As Integer
				CounterPoint3 = 0
				' This finds the first step above zero, capped at 14. The step count cancels out
				' of the position below, so the zero line lands at 531 − 20 × (−ActualBottom) /
				' ActualRange. For bottom -3 and step 2: CounterPoint is 2, ActualValue is 0.5, and
				' the position is 531 − 40 + 10 = 501.
				Do While Not ((ActualBottom + (CounterPoint3 * ActualRange)) > 0) And Not (CounterPoint3 = 14)
					CounterPoint3 = CounterPoint3 + 1
				Loop 
				CounterPoint = CounterPoint3
				Dim StepHeight As Integer
				' Each scale step is 20 pixels, matching the ticks on the vertical axis. The ratio
				' StepHeight / ActualRange is the pixels per unit used by every series that
				' follows.
				StepHeight = 20
				
				
				Dim ActualValue As Decimal
				Dim ActualPosition As Decimal
				
				
				ActualValue = (ActualBottom + (CounterPoint * ActualRange)) / ActualRange
				ActualPosition = Counter4 - (CounterPoint * StepHeight) + (ActualValue * StepHeight)
				
				
				' The zero label sits just right of the axis end, six pixels above the line so the
				' text is centred on it.
				GraphicsChart.DrawString("zero", New System.Drawing.Font("Arial", 7, FontStyle.Regular), BlackBrush, 796, CSng(ActualPosition - 6))
				
				' Dotted zero line made of 2-pixel dashes every 3 pixels across the plot width.
				For Incrementd = 130 To 796 Step 3
					GraphicsChart.FillRectangle(BlackBrush, Incrementd, CSng(ActualPosition), 2, 1)
				Next Incrementd
				
				StepHeight = 20
				
				Dim SavePlace As Decimal
				' Each series starts at the first player column, x = 100 + SpanX, and advances by
				' SpanX per player.
				SavePlace = Counter3 + SpanX
				For Incrementd = 1 To Counter1
					' From the second player on, a segment is drawn back to the previous player
					' before this player's marker.
					If Incrementd > 1 Then
						Dim GraphPoint, GraphPoint3 As Decimal
						' GraphPoint is the vertical pixel change per horizontal pixel: the value
						' change divided by SpanX, then scaled by 20 / ActualRange. For means 4
						' then 10, with SpanX 148 and step 2, this is 6 / 148 × 10 ≈ 0.405 pixels
						' per column.
						If ReportArray(Incrementd).Mean = ReportArray(Incrementd - 1).Mean Then
							GraphPoint = 0
						Else
							If ReportArray(Incrementd).Mean < 0 And ReportArray(Incrementd - 1).Mean < 0 Then
								GraphPoint = (ReportArray(Incrementd).Mean - ReportArray(Incrementd - 1).Mean) / SpanX
							Else
								GraphPoint = (ReportArray(Incrementd).Mean - ReportArray(Incrementd - 1).Mean) / SpanX
							End If
							GraphPoint = (StepHeight / ActualRange) * GraphPoint
						End If
						' GraphPoint3 starts at the previous player's height, which is the zero
						' line minus that player's value times the pixels per unit. A value of 0
						' puts it on the zero line itself.
						If ReportArray(Incrementd - 1).Mean < 0 Then
							GraphPoint3 = ActualPosition - ((StepHeight / ActualRange) * ReportArray(Incrementd - 1).Mean)
						ElseIf ReportArray(Incrementd - 1).Mean > 0 Then 
							GraphPoint3 = ActualPosition - ((StepHeight / ActualRange) * ReportArray(Incrementd - 1).Mean)
						Else
							GraphPoint3 = ActualPosition
						End If
						' SpanX + 1 squares of 2 by 2 pixels are drawn, one per pixel column from
						' the previous player to this one. Each column moves up by GraphPoint,
						' since screen y grows downward, so the last square lands at this player's
						' height.
						For Counter2 = SavePlace - SpanX To SavePlace
							GraphicsChart.FillRectangle(RedBrush, Counter2, GraphPoint3, 2, 2)
							GraphPoint3 = GraphPoint3 - GraphPoint
						Next Counter2
					End If
					' Counter9 is an Integer, so the marker's Decimal y position is rounded to a
					' whole pixel. The Chr(149) glyph is offset by 2 and 7 pixels to centre it on
					' the point.
					Counter9 = (ActualPosition - ((StepHeight / ActualRange) * ReportArray(Incrementd).Mean))
					GraphicsChart.DrawString(Chr(149), New System.Drawing.Font("Arial", 10, FontStyle.Bold), RedBrush, SavePlace - 2, Counter9 - 7)
					' SavePlace moves to the next column, and the next player's segment starts
					' SpanX back from there.
					SavePlace = SavePlace + SpanX
				Next Incrementd
				
				' Median series in blue, built the same way as the mean series.
				SavePlace = Counter3 + SpanX
				For Incrementd = 1 To Counter1
					If Incrementd > 1 Then
						Dim GraphPoint, GraphPoint3 As Decimal
						If ReportArray(Incrementd).Median = ReportArray(Incrementd - 1).Median Then
							GraphPoint = 0
						Else
							If ReportArray(Incrementd).Median < 0 And ReportArray(Incrementd - 1).Median < 0 Then
								GraphPoint = (ReportArray(Incrementd).Median - ReportArray(Incrementd - 1).Median) / SpanX
							Else
								GraphPoint = (ReportArray(Incrementd).Median - ReportArray(Incrementd - 1).Median) / SpanX
							End If
							GraphPoint = (StepHeight / ActualRange) * GraphPoint
						End If
						If ReportArray(Incrementd - 1).Median < 0 Then
							GraphPoint3 = ActualPosition - ((StepHeight / ActualRange) * ReportArray(Incrementd - 1).Median)
						ElseIf ReportArray(Incrementd - 1).Median > 0 Then 
							GraphPoint3 = ActualPosition - ((StepHeight / ActualRange) * ReportArray(Incrementd - 1).Median)
						Else
							GraphPoint3 = ActualPosition
						End If
						For Counter2 = SavePlace - SpanX To SavePlace
							GraphicsChart.FillRectangle(BlueBrush, Counter2, GraphPoint3, 2, 2)
							GraphPoint3 = GraphPoint3 - GraphPoint
						Next Counter2
					End If
					Counter9 = (ActualPosition - ((StepHeight / ActualRange) * ReportArray(Incrementd).Median))
					GraphicsChart.DrawString(Chr(149), New System.Drawing.Font("Arial", 10, FontStyle.Bold), BlueBrush, SavePlace - 2, Counter9 - 7)
					SavePlace = SavePlace + SpanX
				Next Incrementd
				
				' Mode series in green. Players with no single mode sit on the zero line.
				SavePlace = Counter3 + SpanX
				For Incrementd = 1 To Counter1
					If Incrementd > 1 Then
						Dim GraphPoint, GraphPoint3 As Decimal
						If ReportArray(Incrementd).Mode = ReportArray(Incrementd - 1).Mode Then
							GraphPoint = 0
						Else
							If ReportArray(Incrementd).Mode < 0 And ReportArray(Incrementd - 1).Mode < 0 Then
								GraphPoint = (ReportArray(Incrementd).Mode - ReportArray(Incrementd - 1).Mode) / SpanX
							Else
								GraphPoint = (ReportArray(Incrementd).Mode - ReportArray(Incrementd - 1).Mode) / SpanX
							End If
							GraphPoint = (StepHeight / ActualRange) * GraphPoint
						End If
						If ReportArray(Incrementd - 1).Mode < 0 Then
							GraphPoint3 = ActualPosition - ((StepHeight / ActualRange) * ReportArray(Incrementd - 1).Mode)
						ElseIf ReportArray(Incrementd - 1).Mode > 0 Then 
							GraphPoint3 = ActualPosition - ((StepHeight / ActualRange) * ReportArray(Incrementd - 1).Mode)
						Else
							GraphPoint3 = ActualPosition
						End If
						For Counter2 = SavePlace - SpanX To SavePlace
							GraphicsChart.FillRectangle(GreenBrush, Counter2, GraphPoint3, 2, 2)
							GraphPoint3 = GraphPoint3 - GraphPoint
						Next Counter2
					End If
					Counter9 = (ActualPosition - ((StepHeight / ActualRange) * ReportArray(Incrementd).Mode))
					GraphicsChart.DrawString(Chr(149), New System.Drawing.Font("Arial", 10, FontStyle.Bold), GreenBrush, SavePlace - 2, Counter9 - 7)
					SavePlace = SavePlace + SpanX
				Next Incrementd
				
				
				' Standard deviation series in orange, drawn last so it lies over the other three
				' where they cross.
				SavePlace = Counter3 + SpanX
				For Incrementd = 1 To Counter1
					If Incrementd > 1 Then
						Dim GraphPoint, GraphPoint3 As Decimal
						If ReportArray(Incrementd).StandardDeviation = ReportArray(Incrementd - 1).StandardDeviation Then
							GraphPoint = CDec(0)
						Else
							If ReportArray(Incrementd).StandardDeviation < 0 And ReportArray(Incrementd - 1).StandardDeviation < 0 Then
								GraphPoint = (ReportArray(Incrementd).StandardDeviation - ReportArray(Incrementd - 1).StandardDeviation) / SpanX
							Else
								GraphPoint = (ReportArray(Incrementd).StandardDeviation - ReportArray(Incrementd - 1).StandardDeviation) / SpanX
							End If
							GraphPoint = (StepHeight / ActualRange) * GraphPoint
						End If
						If ReportArray(Incrementd - 1).StandardDeviation < 0 Then
							GraphPoint3 = ActualPosition - ((StepHeight / ActualRange) * ReportArray(Incrementd - 1).StandardDeviation)
						ElseIf ReportArray(Incrementd - 1).StandardDeviation > 0 Then 
							GraphPoint3 = ActualPosition - ((StepHeight / ActualRange) * ReportArray(Incrementd - 1).StandardDeviation)
						Else
							GraphPoint3 = ActualPosition
						End If
						For Counter2 = SavePlace - SpanX To SavePlace
							GraphicsChart.FillRectangle(OrangeBrush, Counter2, GraphPoint3, 2, 2)
							GraphPoint3 = GraphPoint3 - GraphPoint
						Next Counter2
					End If
					Counter9 = (ActualPosition - ((StepHeight / ActualRange) * ReportArray(Incrementd).StandardDeviation))
					GraphicsChart.DrawString(Chr(149), New System.Drawing.Font("Arial", 10, FontStyle.Bold), OrangeBrush, SavePlace - 2, Counter9 - 7)
					SavePlace = SavePlace + SpanX
				Next Incrementd
				
			End With
			
		Catch ex As Exception
			' Any failure ends here, such as non-numeric amount text, more players or events than
			' the buffers hold, or a drawing error, and anything already drawn stays on the
			' surface. The wording of the message changes when ChangeMade is set.
			If ChangeMade = True Then
				MsgBox("This report is not currently available. Try saving the changes made.")
			Else
				MsgBox("This report is not currently available.")
			End If
		End Try
	End Sub
End Module
