' Paints the amounts-won-and-lost panel for the active season onto the shared GraphicsChart
' surface, and sets whether the ScrollUp and ScrollDown buttons are visible. DisplayReport2 reads
' Seasons(ActiveSeasonNo) for the player names and each event's amounts. It first sums and
' averages each named player's amounts over every event. It then draws a Total row, an Average row
' and a window of event rows counting down from ReportRowDisplayed. ReportRowDisplayed and
' SeasonExists must be set before the call, and the method only reads them; any exception stops
' drawing and brings up a message box whose text depends on ChangeMade.
Option Strict Off
Option Explicit On 

Imports System.Net.Mail
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports Microsoft.Win32

Imports System.Web.Services
Imports System.Web.Services.Protocols
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws the whole panel on each call, because the white fill wipes what was there before.
    ''' The ten player columns sit 50 pixels apart. For player n the name is drawn at x = 318 +
    ''' 50(n-1) and the amounts at x = 280 + 50(n-1), so player 4's name is at 468 and its amounts
    ''' at 430.
    ''' </summary>
    Private Sub DisplayReport2()
        Dim AmountString As String
        ' Every brush and font is created before the Try, so each one is already assigned when the
        ' Finally block disposes it, even if drawing fails early.
        Dim FontBrush As New SolidBrush(Color.Black)
        Dim FontBrushRed As SolidBrush
        Dim FontBrushWhite As New SolidBrush(Color.White)
        FontBrushRed = New SolidBrush(Color.Red)
        Dim StartRow As Integer
        Dim FinishRow As Integer
        Dim HeadFont As New Font("Arial", 12, FontStyle.Bold)
        Dim ReportFont As New Font("Arial", 8)
        Dim ReportFontBold As New Font("Arial", 8, FontStyle.Bold)
        Try
            GraphicsChart.FillRectangle(FontBrushWhite, 80, 200, 752, 392) 'Page base white background, used to blot out previous row detail
            ' The borders are drawn after the white fill, because the fill would otherwise paint
            ' over them; the four 2-pixel bars frame the area from x 80 to 832 and y 200 to 592.
            GraphicsChart.FillRectangle(FontBrush, 80, 200, 2, 390) 'LHS
            GraphicsChart.FillRectangle(FontBrush, 80, 200, 750, 2) 'Top
            GraphicsChart.FillRectangle(FontBrush, 830, 200, 2, 390) 'RHS
            GraphicsChart.FillRectangle(FontBrush, 80, 590, 752, 2) 'Bottom
            ' The title uses the 12-point bold font at y 205, and the column names follow below at
            ' y 235 in the 8-point font.
            GraphicsChart.DrawString("Amounts Won & Lost", HeadFont, FontBrush, 378, 205)
            ' Each name is drawn even when it is empty, so an unnamed player leaves a blank column
            ' instead of shifting the other columns.
            GraphicsChart.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player1, ReportFont, FontBrush, 318, 235)
            GraphicsChart.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player2, ReportFont, FontBrush, 368, 235)
            GraphicsChart.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player3, ReportFont, FontBrush, 418, 235)
            GraphicsChart.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player4, ReportFont, FontBrush, 468, 235)
            GraphicsChart.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player5, ReportFont, FontBrush, 518, 235)
            GraphicsChart.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player6, ReportFont, FontBrush, 568, 235)
            GraphicsChart.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player7, ReportFont, FontBrush, 618, 235)
            GraphicsChart.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player8, ReportFont, FontBrush, 668, 235)
            GraphicsChart.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player9, ReportFont, FontBrush, 718, 235)
            GraphicsChart.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player10, ReportFont, FontBrush, 768, 235)
            Dim RowCount As Integer
            ' Each player has a running total of amounts, a count of events with a non-empty
            ' amount, and an average. All start at zero, so with NoOfEvents 0 the loop is skipped
            ' and every named player's total and average are drawn from zero.
            Dim Player1Total As Decimal = 0
            Dim Player1Average As Decimal
            Dim Player1Count As Integer = 0
            Dim Player2Total As Decimal = 0
            Dim Player2Average As Decimal
            Dim Player2Count As Integer = 0
            Dim Player3Total As Decimal = 0
            Dim Player3Average As Decimal
            Dim Player3Count As Integer = 0
            Dim Player4Total As Decimal = 0
            Dim Player4Average As Decimal
            Dim Player4Count As Integer = 0
            Dim Player5Total As Decimal = 0
            Dim Player5Average As Decimal
            Dim Player5Count As Integer = 0
            Dim Player6Total As Decimal = 0
            Dim Player6Average As Decimal
            Dim Player6Count As Integer = 0
            Dim Player7Total As Decimal = 0
            Dim Player7Average As Decimal
            Dim Player7Count As Integer = 0
            Dim Player8Total As Decimal = 0
            Dim Player8Average As Decimal
            Dim Player8Count As Integer = 0
            Dim Player9Total As Decimal = 0
            Dim Player9Average As Decimal
            Dim Player9Count As Integer = 0
            Dim Player10Total As Decimal = 0
            Dim Player10Average As Decimal
            Dim Player10Count As Integer = 0
            Player1Average = 0
            Player2Average = 0
            Player3Average = 0
            Player4Average = 0
            Player5Average = 0
            Player6Average = 0
            Player7Average = 0
            Player8Average = 0
            Player9Average = 0
            Player10Average = 0
            Dim RowDown As Integer

            'Find the totals

            For RowDown = 1 To Seasons(ActiveSeasonNo).NoOfEvents
                ' Events are indexed from 1 to NoOfEvents. A player's amount counts only when the
                ' player is named and that event's amount string is non-empty; an empty amount is
                ' skipped rather than treated as zero, so it changes neither the total nor the
                ' count. VB's And evaluates both sides, so the amount is read even for an unnamed
                ' player. A non-numeric amount makes Convert.ToDecimal throw, which jumps to the
                ' Catch with only the background, frame and names drawn.
                If (Seasons(ActiveSeasonNo).PlayersNames.Player1 <> "" And Seasons(ActiveSeasonNo).Events(RowDown).Player1Amount <> "") Then
                    ' Summing in Decimal avoids binary rounding, so ten amounts of 0.10 add to
                    ' exactly 1.00.
                    Player1Total = Player1Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowDown).Player1Amount)
                    Player1Count = Player1Count + 1
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player2 <> "" And Seasons(ActiveSeasonNo).Events(RowDown).Player2Amount <> "") Then
                    Player2Total = Player2Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowDown).Player2Amount)
                    Player2Count = Player2Count + 1
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player3 <> "" And Seasons(ActiveSeasonNo).Events(RowDown).Player3Amount <> "") Then
                    Player3Total = Player3Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowDown).Player3Amount)
                    Player3Count = Player3Count + 1
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player4 <> "" And Seasons(ActiveSeasonNo).Events(RowDown).Player4Amount <> "") Then
                    Player4Total = Player4Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowDown).Player4Amount)
                    Player4Count = Player4Count + 1
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player5 <> "" And Seasons(ActiveSeasonNo).Events(RowDown).Player5Amount <> "") Then
                    Player5Total = Player5Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowDown).Player5Amount)
                    Player5Count = Player5Count + 1
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player6 <> "" And Seasons(ActiveSeasonNo).Events(RowDown).Player6Amount <> "") Then
                    Player6Total = Player6Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowDown).Player6Amount)
                    Player6Count = Player6Count + 1
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player7 <> "" And Seasons(ActiveSeasonNo).Events(RowDown).Player7Amount <> "") Then
                    Player7Total = Player7Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowDown).Player7Amount)
                    Player7Count = Player7Count + 1
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player8 <> "" And Seasons(ActiveSeasonNo).Events(RowDown).Player8Amount <> "") Then
                    Player8Total = Player8Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowDown).Player8Amount)
                    Player8Count = Player8Count + 1
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player9 <> "" And Seasons(ActiveSeasonNo).Events(RowDown).Player9Amount <> "") Then
                    Player9Total = Player9Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowDown).Player9Amount)
                    Player9Count = Player9Count + 1
                End If
                If (Seasons(ActiveSeasonNo).PlayersNames.Player10 <> "" And Seasons(ActiveSeasonNo).Events(RowDown).Player10Amount <> "") Then
                    Player10Total = Player10Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowDown).Player10Amount)
                    Player10Count = Player10Count + 1
                End If
            Next

            'Find the averages
            If (Player1Total <> 0 And Player1Count > 0) Then
                ' The average is the total divided by the number of non-empty amounts. For
                ' example, amounts 10, -4 and an empty entry give total 6, count 2 and average 3.
                ' A zero total keeps the preset zero, and a zero count never reaches the division.
                ' Decimal division keeps the fraction, so a total of 7 over 2 events gives 3.5
                ' before formatting.
                Player1Average = Player1Total / Player1Count
            End If
            If Player2Total <> 0 And Player2Count > 0 Then
                Player2Average = Player2Total / Player2Count
            End If
            If Player3Total <> 0 And Player3Count > 0 Then
                Player3Average = Player3Total / Player3Count
            End If
            If Player4Total <> 0 And Player4Count > 0 Then
                Player4Average = Player4Total / Player4Count
            End If
            If Player5Total <> 0 And Player5Count > 0 Then
                Player5Average = Player5Total / Player5Count
            End If
            If Player6Total <> 0 And Player6Count > 0 Then
                Player6Average = Player6Total / Player6Count
            End If
            If Player7Total <> 0 And Player7Count > 0 Then
                Player7Average = Player7Total / Player7Count
            End If
            If Player8Total <> 0 And Player8Count > 0 Then
                Player8Average = Player8Total / Player8Count
            End If
            If Player9Total <> 0 And Player9Count > 0 Then
                Player9Average = Player9Total / Player9Count
            End If
            If Player10Total <> 0 And Player10Count > 0 Then
                Player10Average = Player10Total / Player10Count
            End If

            'Write the total
            Dim RowNo As Integer = 260
            ' The totals row is at y 260, with its label at x 150. Only named players get a value.
            ' A negative total is drawn in red 8 pixels right of the column's x, so player 1's
            ' total sits at 288 instead of 280. The Decimal goes to ChangeToCashFormat as a
            ' string, the same form the event rows pass straight from the stored amounts.
            GraphicsChart.DrawString("Total", ReportFontBold, FontBrush, 150, RowNo)
            If (Seasons(ActiveSeasonNo).PlayersNames.Player1 <> "") Then
                If Player1Total < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player1Total)), ReportFontBold, FontBrushRed, 280 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player1Total)), ReportFontBold, FontBrush, 280, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player2 <> "") Then
                If Player2Total < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player2Total)), ReportFontBold, FontBrushRed, 330 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player2Total)), ReportFontBold, FontBrush, 330, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player3 <> "") Then
                If Player3Total < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player3Total)), ReportFontBold, FontBrushRed, 380 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player3Total)), ReportFontBold, FontBrush, 380, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player4 <> "") Then
                If Player4Total < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player4Total)), ReportFontBold, FontBrushRed, 430 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player4Total)), ReportFontBold, FontBrush, 430, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player5 <> "") Then
                If Player5Total < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player5Total)), ReportFontBold, FontBrushRed, 480 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player5Total)), ReportFontBold, FontBrush, 480, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player6 <> "") Then
                If Player6Total < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player6Total)), ReportFontBold, FontBrushRed, 530 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player6Total)), ReportFontBold, FontBrush, 530, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player7 <> "") Then
                If Player7Total < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player7Total)), ReportFontBold, FontBrushRed, 580 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player7Total)), ReportFontBold, FontBrush, 580, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player8 <> "") Then
                If Player8Total < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player8Total)), ReportFontBold, FontBrushRed, 630 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player8Total)), ReportFontBold, FontBrush, 630, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player9 <> "") Then
                If Player9Total < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player9Total)), ReportFontBold, FontBrushRed, 680 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player9Total)), ReportFontBold, FontBrush, 680, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player10 <> "") Then
                If Player10Total < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player10Total)), ReportFontBold, FontBrushRed, 730 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player10Total)), ReportFontBold, FontBrush, 730, RowNo)
                End If
            End If

            'Write the averages
            RowNo = 280
            ' The averages row is at y 280, 20 pixels below the totals, and uses the same column
            ' positions, red colour and 8-pixel shift for negatives. A named player with no
            ' amounts shows the preset zero.
            GraphicsChart.DrawString("Average", ReportFontBold, FontBrush, 150, RowNo)
            If (Seasons(ActiveSeasonNo).PlayersNames.Player1 <> "") Then
                ' The sign test uses the Decimal average itself, so a total of -1 over 2 events
                ' gives an average of -0.5, which is drawn red.
                If Player1Average < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player1Average)), ReportFontBold, FontBrushRed, 280 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player1Average)), ReportFontBold, FontBrush, 280, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player2 <> "") Then
                If Player2Average < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player2Average)), ReportFontBold, FontBrushRed, 330 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player2Average)), ReportFontBold, FontBrush, 330, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player3 <> "") Then
                If Player3Average < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player3Average)), ReportFontBold, FontBrushRed, 380 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player3Average)), ReportFontBold, FontBrush, 380, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player4 <> "") Then
                If Player4Average < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player4Average)), ReportFontBold, FontBrushRed, 430 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player4Average)), ReportFontBold, FontBrush, 430, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player5 <> "") Then
                If Player5Average < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player5Average)), ReportFontBold, FontBrushRed, 480 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player5Average)), ReportFontBold, FontBrush, 480, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player6 <> "") Then
                If Player6Average < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player6Average)), ReportFontBold, FontBrushRed, 530 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player6Average)), ReportFontBold, FontBrush, 530, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player7 <> "") Then
                If Player7Average < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player7Average)), ReportFontBold, FontBrushRed, 580 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player7Average)), ReportFontBold, FontBrush, 580, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player8 <> "") Then
                If Player8Average < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player8Average)), ReportFontBold, FontBrushRed, 630 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player8Average)), ReportFontBold, FontBrush, 630, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player9 <> "") Then
                If Player9Average < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player9Average)), ReportFontBold, FontBrushRed, 680 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player9Average)), ReportFontBold, FontBrush, 680, RowNo)
                End If
            End If
            If (Seasons(ActiveSeasonNo).PlayersNames.Player10 <> "") Then
                If Player10Average < 0 Then
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player10Average)), ReportFontBold, FontBrushRed, 730 + 8, RowNo)
                Else
                    GraphicsChart.DrawString(ChangeToCashFormat(Convert.ToString(Player10Average)), ReportFontBold, FontBrush, 730, RowNo)
                End If
            End If

            'Write the rows
            If SeasonExists = True And ReportRowDisplayed > 0 Then
                ' Event rows are drawn only when a season is loaded and ReportRowDisplayed is at
                ' least 1. Otherwise the panel keeps just the header, totals and averages, and the
                ' scroll buttons keep whatever visibility they already had. ReportRowDisplayed is
                ' the index of the top row, and the window runs downward from it.
                StartRow = ReportRowDisplayed
                If ReportRowDisplayed <= 10 Then
                    ' When the top row is 10 or lower, the window stops at event 1, so fewer than
                    ' eleven rows may show; ReportRowDisplayed 4 draws rows 4, 3, 2 and 1.
                    FinishRow = 1
                Else
                    ' Subtracting 10 gives an eleven-row window because the loop includes both
                    ' ends; with ReportRowDisplayed 15 the rows drawn are 15 down to 5.
                    FinishRow = ReportRowDisplayed - 10
                    If FinishRow < 0 Then
                        FinishRow = 1
                    End If
                End If


                'Scroll buttons appropriate to rows
                ScrollDown.Visible = False
                ' Both buttons are hidden first, and the two checks below then set each one, so
                ' their final state depends only on ReportRowDisplayed and NoOfEvents.
                ScrollUp.Visible = False
                ' ScrollDown is hidden only when the top row is the season's last event; with
                ' ReportRowDisplayed 15 of 20 events it shows, and with 20 of 20 it is hidden.
                If ReportRowDisplayed = Seasons(ActiveSeasonNo).NoOfEvents Then
                    ScrollDown.Visible = False
                Else
                    ScrollDown.Visible = True
                End If
                ' ScrollUp shows whenever ReportRowDisplayed is greater than 1, so a one-event
                ' season with ReportRowDisplayed 1 shows neither button.
                If ReportRowDisplayed > 1 Then
                    ScrollUp.Visible = True
                Else
                    ScrollUp.Visible = False
                End If
                ' Event rows start at y 320 and step down 20 pixels each, so a full window of
                ' eleven rows ends at y 520, inside the frame's bottom edge at 590.
                RowNo = 320
                ' Stepping by -1 draws the higher-numbered event first, so the top line always
                ' shows event ReportRowDisplayed.
                For RowCount = StartRow To FinishRow Step -1

                    ' The date and location strings are drawn exactly as stored, at x 90 and x
                    ' 150, with no formatting or sign check.
                    GraphicsChart.DrawString(Seasons(ActiveSeasonNo).Events(RowCount).EventDate, ReportFont, FontBrush, 90, RowNo)
                    GraphicsChart.DrawString(Seasons(ActiveSeasonNo).Events(RowCount).EventLocation, ReportFont, FontBrush, 150, RowNo)
                    If (Seasons(ActiveSeasonNo).PlayersNames.Player1 <> "" And Seasons(ActiveSeasonNo).Events(RowCount).Player1Amount <> "") Then
                        ' Each amount is formatted first, but the red-or-black choice parses the
                        ' raw stored string again, so the colour follows the stored value rather
                        ' than the formatted text. An empty amount leaves its cell blank, unlike
                        ' the totals row, which always shows a value for a named player. A
                        ' non-numeric amount throws into the Catch, leaving earlier rows drawn and
                        ' later ones missing.
                        AmountString = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(RowCount).Player1Amount)
                        If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowCount).Player1Amount) < 0 Then
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrushRed, 280 + 8, RowNo)
                        Else
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrush, 280, RowNo)
                        End If
                    End If
                    If (Seasons(ActiveSeasonNo).PlayersNames.Player2 <> "" And Seasons(ActiveSeasonNo).Events(RowCount).Player2Amount <> "") Then
                        AmountString = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(RowCount).Player2Amount)
                        If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowCount).Player2Amount) < 0 Then
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrushRed, 330 + 8, RowNo)
                        Else
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrush, 330, RowNo)
                        End If
                    End If
                    If (Seasons(ActiveSeasonNo).PlayersNames.Player3 <> "" And Seasons(ActiveSeasonNo).Events(RowCount).Player3Amount <> "") Then
                        AmountString = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(RowCount).Player3Amount)
                        If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowCount).Player3Amount) < 0 Then
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrushRed, 380 + 8, RowNo)
                        Else
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrush, 380, RowNo)
                        End If
                    End If
                    If (Seasons(ActiveSeasonNo).PlayersNames.Player4 <> "" And Seasons(ActiveSeasonNo).Events(RowCount).Player4Amount <> "") Then
                        AmountString = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(RowCount).Player4Amount)
                        If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowCount).Player4Amount) < 0 Then
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrushRed, 430 + 8, RowNo)
                        Else
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrush, 430, RowNo)
                        End If
                    End If
                    If (Seasons(ActiveSeasonNo).PlayersNames.Player5 <> "" And Seasons(ActiveSeasonNo).Events(RowCount).Player5Amount <> "") Then
                        AmountString = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(RowCount).Player5Amount)
                        If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowCount).Player5Amount) < 0 Then
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrushRed, 480 + 8, RowNo)
                        Else
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrush, 480, RowNo)
                        End If
                    End If
                    If (Seasons(ActiveSeasonNo).PlayersNames.Player6 <> "" And Seasons(ActiveSeasonNo).Events(RowCount).Player6Amount <> "") Then
                        AmountString = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(RowCount).Player6Amount)
                        If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowCount).Player6Amount) < 0 Then
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrushRed, 530 + 8, RowNo)
                        Else
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrush, 530, RowNo)
                        End If
                    End If
                    If (Seasons(ActiveSeasonNo).PlayersNames.Player7 <> "" And Seasons(ActiveSeasonNo).Events(RowCount).Player7Amount <> "") Then
                        AmountString = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(RowCount).Player7Amount)
                        If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowCount).Player7Amount) < 0 Then
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrushRed, 580 + 8, RowNo)
                        Else
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrush, 580, RowNo)
                        End If
                    End If
                    If (Seasons(ActiveSeasonNo).PlayersNames.Player8 <> "" And Seasons(ActiveSeasonNo).Events(RowCount).Player8Amount <> "") Then
                        AmountString = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(RowCount).Player8Amount)
                        If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowCount).Player8Amount) < 0 Then
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrushRed, 630 + 8, RowNo)
                        Else
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrush, 630, RowNo)
                        End If
                    End If
                    If (Seasons(ActiveSeasonNo).PlayersNames.Player9 <> "" And Seasons(ActiveSeasonNo).Events(RowCount).Player9Amount <> "") Then
                        AmountString = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(RowCount).Player9Amount)
                        If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowCount).Player9Amount) < 0 Then
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrushRed, 680 + 8, RowNo)
                        Else
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrush, 680, RowNo)
                        End If
                    End If
                    If (Seasons(ActiveSeasonNo).PlayersNames.Player10 <> "" And Seasons(ActiveSeasonNo).Events(RowCount).Player10Amount <> "") Then
                        AmountString = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(RowCount).Player10Amount)
                        If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(RowCount).Player10Amount) < 0 Then
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrushRed, 730 + 8, RowNo)
                        Else
                            GraphicsChart.DrawString(AmountString, ReportFont, FontBrush, 730, RowNo)
                        End If
                    End If

                    ' The row position advances after every event, so rows stay evenly spaced even
                    ' when every player's cell in a row was blank.
                    RowNo = RowNo + 20
                Next 'End of row write loop
            End If
        Catch ex As Exception
            ' The exception is handled here rather than passed on: the caller sees no error, only
            ' the message box, and whatever was already drawn stays on the panel. When ChangeMade
            ' is set, the message also suggests saving the changes.
            If ChangeMade = True Then
                MsgBox("This report is not currently available. Try saving the changes made.", MsgBoxStyle.OKOnly)
            Else
                MsgBox("This report is not currently available.", MsgBoxStyle.OKOnly)
            End If
        Finally
            ' Disposing these six GDI objects releases their handles on every path, including
            ' after a caught error. GraphicsChart itself is not disposed here, so it stays usable
            ' for later redraws.
            FontBrush.Dispose()
            FontBrushRed.Dispose()
            FontBrushWhite.Dispose()
            HeadFont.Dispose()
            ReportFont.Dispose()
            ReportFontBold.Dispose()
        End Try

    End Sub


End Class
