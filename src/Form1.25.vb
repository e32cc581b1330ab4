' Builds a one-page season summary from the Seasons data and draws it onto GraphicsChart, and
' sends the chosen report to a printer one page at a time. DisplayReport8 adds up each player
' slot's amounts for each season and keeps the highest total above zero per season. It also keeps
' the single largest and smallest amounts across all seasons, then draws the latest ten seasons
' and those two extremes. The print button picks a print document by ReportNo and sets the shared
' PrintNextLine before calling Print. The report 1 PrintPage handler reads PrintNextLine as the
' top row of its page, lowers it after drawing, and asks for another page while it stays at 1 or
' above.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Points Report"
    ''' <summary>
    ''' Draws the points report straight onto GraphicsChart rather than into a print page, so
    ''' Seasons, NoOfSeasons and MaxPlayers must be loaded first. Amounts are stored as strings and
    ''' converted with CDec, so any non-empty value that is not a number sends the work to the
    ''' Catch, leaving whatever was already drawn.
    ''' </summary>
    Public Sub DisplayReport8()
        ' Indexed by season number from 1; slot 0 is never filled. Each element starts at 0, which
        ' the per-season search below relies on, so a season whose best total is zero or negative
        ' keeps 0 here and Nothing in ArrayOfMaxPlayer.
        Dim ArrayOfMaxPoints(NoOfSeasons) As Decimal
        Dim ArrayOfMaxPlayer(NoOfSeasons) As String
        Dim SolidBrush1 As New System.Drawing.SolidBrush(Color.White)
        Dim SolidBrush2 As New System.Drawing.SolidBrush(Color.Black)

        Dim Font1 As New System.Drawing.Font("Arial", 12, FontStyle.Bold)
        Dim Font2 As New System.Drawing.Font("Arial", 10, FontStyle.Bold)
        Dim Font3 As New System.Drawing.Font("Arial", 8, FontStyle.Regular)

        Try
            ' Running totals and names per player slot for the season being scanned; slots 1 to 10
            ' match the Player1 to Player10 fields, and slot 0 is not used.
            Dim Player(10) As Decimal
            Dim PlayerName(10) As String

            Dim LargestWin As Decimal
            Dim LargestLoss As Decimal
            Dim LargestLossPlayer As String
            Dim LargestWinPlayer As String
            Dim LargestLossSeasonNo As Integer
            Dim LargestWinSeasonNo As Integer

            ' Both extremes are set once, before the season loop, and never reset, so they end as
            ' the largest and smallest single event amounts over every season. Starting at 0 means
            ' a win is recorded only for an amount above zero and a loss only for one below zero;
            ' if none is found, the matching name stays Nothing and the season number stays 0.
            LargestWin = 0
            LargestLoss = 0
            Dim ISeasonCounter, IEventCounter As Integer
            Dim j As Integer
            For ISeasonCounter = 1 To NoOfSeasons
                'reset the value of every array item to zero,and every season
                For j = 1 To MaxPlayers
                    ' Totals are cleared at the start of each season so that the per-season best
                    ' below compares only that season's sums.
                    Player(j) = 0
                    PlayerName(j) = ""
                Next j
                ' Events are numbered from 1 to NoOfEvents. The ten blocks below are the same
                ' except for the slot they read; an empty amount string is skipped entirely, so it
                ' neither moves an extreme nor adds to a total.
                For IEventCounter = 1 To Seasons(ISeasonCounter).NoOfEvents
                    ' Example: Player1 amounts 5, -3 and 10 and Player2 amounts 20, empty and -25
                    ' give slot totals 12 and -5. LargestWin becomes 20 and LargestLoss -25, both
                    ' for Player2, unless earlier seasons already held larger extremes.
                    If Seasons(ISeasonCounter).Events(IEventCounter).Player1Amount <> "" Then
                        'find the largest win, largest loss for this season
                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player1Amount) > LargestWin Then
                            ' Strict comparisons keep the first occurrence on ties: an equal
                            ' amount found later, even in another season, does not replace the
                            ' recorded player or season.
                            LargestWin = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player1Amount)
                            LargestWinPlayer = Seasons(ISeasonCounter).PlayersNames.Player1
                            LargestWinSeasonNo = ISeasonCounter
                        End If

                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player1Amount) < LargestLoss Then
                            LargestLoss = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player1Amount)
                            LargestLossPlayer = Seasons(ISeasonCounter).PlayersNames.Player1
                            LargestLossSeasonNo = ISeasonCounter
                        End If

                        Player(1) = Player(1) + CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player1Amount)
                        ' The name is taken from the current season's player list each time, so a
                        ' slot's name follows the season being scanned even if players differ
                        ' between seasons.
                        PlayerName(1) = Seasons(ISeasonCounter).PlayersNames.Player1
                    End If
                    If Seasons(ISeasonCounter).Events(IEventCounter).Player2Amount <> "" Then
                        'find the largest win, largest loss for this season
                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player2Amount) > LargestWin Then
                            LargestWin = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player2Amount)
                            LargestWinPlayer = Seasons(ISeasonCounter).PlayersNames.Player2
                            LargestWinSeasonNo = ISeasonCounter
                        End If

                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player2Amount) < LargestLoss Then
                            LargestLoss = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player2Amount)
                            LargestLossPlayer = Seasons(ISeasonCounter).PlayersNames.Player2
                            LargestLossSeasonNo = ISeasonCounter
                        End If

                        Player(2) = Player(2) + CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player2Amount)
                        PlayerName(2) = Seasons(ISeasonCounter).PlayersNames.Player2
                    End If
                    If Seasons(ISeasonCounter).Events(IEventCounter).Player3Amount <> "" Then
                        'find the largest win, largest loss for this season
                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player3Amount) > LargestWin Then
                            LargestWin = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player3Amount)
                            LargestWinPlayer = Seasons(ISeasonCounter).PlayersNames.Player3
                            LargestWinSeasonNo = ISeasonCounter
                        End If

                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player3Amount) < LargestLoss Then
                            LargestLoss = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player3Amount)
                            LargestLossPlayer = Seasons(ISeasonCounter).PlayersNames.Player3
                            LargestLossSeasonNo = ISeasonCounter
                        End If

                        Player(3) = Player(3) + CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player3Amount)
                        PlayerName(3) = Seasons(ISeasonCounter).PlayersNames.Player3
                    End If
                    If Seasons(ISeasonCounter).Events(IEventCounter).Player4Amount <> "" Then
                        'find the largest win, largest loss for this season
                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player4Amount) > LargestWin Then
                            LargestWin = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player4Amount)
                            LargestWinPlayer = Seasons(ISeasonCounter).PlayersNames.Player4
                            LargestWinSeasonNo = ISeasonCounter
                        End If

                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player4Amount) < LargestLoss Then
                            LargestLoss = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player4Amount)
                            LargestLossPlayer = Seasons(ISeasonCounter).PlayersNames.Player4
                            LargestLossSeasonNo = ISeasonCounter
                        End If

                        Player(4) = Player(4) + CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player4Amount)
                        PlayerName(4) = Seasons(ISeasonCounter).PlayersNames.Player4
                    End If
                    If Seasons(ISeasonCounter).Events(IEventCounter).Player5Amount <> "" Then
                        'find the largest win, largest loss for this season
                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player5Amount) > LargestWin Then
                            LargestWin = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player5Amount)
                            LargestWinPlayer = Seasons(ISeasonCounter).PlayersNames.Player5
                            LargestWinSeasonNo = ISeasonCounter
                        End If

                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player5Amount) < LargestLoss Then
                            LargestLoss = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player5Amount)
                            LargestLossPlayer = Seasons(ISeasonCounter).PlayersNames.Player5
                            LargestLossSeasonNo = ISeasonCounter
                        End If

                        Player(5) = Player(5) + CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player5Amount)
                        PlayerName(5) = Seasons(ISeasonCounter).PlayersNames.Player5
                    End If
                    If Seasons(ISeasonCounter).Events(IEventCounter).Player6Amount <> "" Then
                        'find the largest win, largest loss for this season
                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player6Amount) > LargestWin Then
                            LargestWin = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player6Amount)
                            LargestWinPlayer = Seasons(ISeasonCounter).PlayersNames.Player6
                            LargestWinSeasonNo = ISeasonCounter
                        End If

                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player6Amount) < LargestLoss Then
                            LargestLoss = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player6Amount)
                            LargestLossPlayer = Seasons(ISeasonCounter).PlayersNames.Player6
                            LargestLossSeasonNo = ISeasonCounter
                        End If

                        Player(6) = Player(6) + CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player6Amount)
                        PlayerName(6) = Seasons(ISeasonCounter).PlayersNames.Player6
                    End If
                    If Seasons(ISeasonCounter).Events(IEventCounter).Player7Amount <> "" Then
                        'find the largest win, largest loss for this season
                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player7Amount) > LargestWin Then
                            LargestWin = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player7Amount)
                            LargestWinPlayer = Seasons(ISeasonCounter).PlayersNames.Player7
                            LargestWinSeasonNo = ISeasonCounter
                        End If

                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player7Amount) < LargestLoss Then
                            LargestLoss = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player7Amount)
                            LargestLossPlayer = Seasons(ISeasonCounter).PlayersNames.Player7
                            LargestLossSeasonNo = ISeasonCounter
                        End If

                        Player(7) = Player(7) + CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player7Amount)
                        PlayerName(7) = Seasons(ISeasonCounter).PlayersNames.Player7
                    End If
                    If Seasons(ISeasonCounter).Events(IEventCounter).Player8Amount <> "" Then
                        'find the largest win, largest loss for this season
                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player8Amount) > LargestWin Then
                            LargestWin = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player8Amount)
                            LargestWinPlayer = Seasons(ISeasonCounter).PlayersNames.Player8
                            LargestWinSeasonNo = ISeasonCounter
                        End If

                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player8Amount) < LargestLoss Then
                            LargestLoss = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player8Amount)
                            LargestLossPlayer = Seasons(ISeasonCounter).PlayersNames.Player8
                            LargestLossSeasonNo = ISeasonCounter
                        End If

                        Player(8) = Player(8) + CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player8Amount)
                        PlayerName(8) = Seasons(ISeasonCounter).PlayersNames.Player8
                    End If
                    If Seasons(ISeasonCounter).Events(IEventCounter).Player9Amount <> "" Then
                        'find the largest win, largest loss for this season
                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player9Amount) > LargestWin Then
                            LargestWin = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player9Amount)
                            LargestWinPlayer = Seasons(ISeasonCounter).PlayersNames.Player9
                            LargestWinSeasonNo = ISeasonCounter
                        End If

                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player9Amount) < LargestLoss Then
                            LargestLoss = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player9Amount)
                            LargestLossPlayer = Seasons(ISeasonCounter).PlayersNames.Player9
                            LargestLossSeasonNo = ISeasonCounter
                        End If

                        Player(9) = Player(9) + CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player9Amount)
                        PlayerName(9) = Seasons(ISeasonCounter).PlayersNames.Player9
                    End If
                    If Seasons(ISeasonCounter).Events(IEventCounter).Player10Amount <> "" Then
                        'find the largest win, largest loss for this season
                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player10Amount) > LargestWin Then
                            LargestWin = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player10Amount)
                            LargestWinPlayer = Seasons(ISeasonCounter).PlayersNames.Player10
                            LargestWinSeasonNo = ISeasonCounter
                        End If

                        If CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player10Amount) < LargestLoss Then
                            LargestLoss = CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player10Amount)
                            LargestLossPlayer = Seasons(ISeasonCounter).PlayersNames.Player10
                            LargestLossSeasonNo = ISeasonCounter
                        End If

                        Player(10) = Player(10) + CDec(Seasons(ISeasonCounter).Events(IEventCounter).Player10Amount)
                        PlayerName(10) = Seasons(ISeasonCounter).PlayersNames.Player10
                    End If
                Next IEventCounter
                ' Picks the slot with the highest season total. Continuing the example, totals 12
                ' and -5 give 12 for Player1. If every total is zero or below, none beats the
                ' initial 0, so the season shows no champion and an amount of 0. Ties go to the
                ' lower slot number.
                For j = 1 To MaxPlayers
                    If Player(j) > ArrayOfMaxPoints(ISeasonCounter) Then
                        ArrayOfMaxPoints(ISeasonCounter) = Player(j)
                        ArrayOfMaxPlayer(ISeasonCounter) = PlayerName(j)
                    End If
                Next j
            Next ISeasonCounter

            ' Fills a white panel 752 by 392 at (80,200), then draws 2-unit black bars along its
            ' left, top, right and bottom edges; the bottom bar at y 590 meets the lower ends of
            ' the side bars, which are 390 tall.
            GraphicsChart.FillRectangle(SolidBrush1, 80, 200, 752, 392)
            GraphicsChart.FillRectangle(SolidBrush2, 80, 200, 2, 390)
            GraphicsChart.FillRectangle(SolidBrush2, 80, 200, 750, 2)
            GraphicsChart.FillRectangle(SolidBrush2, 830, 200, 2, 390)
            GraphicsChart.FillRectangle(SolidBrush2, 80, 590, 752, 2)

            ' The column headings at x 200, 340, 480 and 620 line up with the row values drawn
            ' below.
            GraphicsChart.DrawString("Hall Of Fame", Font1, SolidBrush2, 415, 205)
            GraphicsChart.DrawString("Champions", Font2, SolidBrush2, 200, 290)
            GraphicsChart.DrawString("Amount", Font2, SolidBrush2, 340, 290)
            GraphicsChart.DrawString("Date", Font2, SolidBrush2, 480, 290)
            GraphicsChart.DrawString("Season", Font2, SolidBrush2, 620, 290)

            Dim EndOfPage, StartOfPage As Integer
            ' Shows at most the latest ten seasons: with 14 seasons the rows run from 14 down to
            ' 5, and with 6 seasons from 6 down to 1.
            If NoOfSeasons >= 10 Then
                StartOfPage = NoOfSeasons - 10 + 1
            Else
                StartOfPage = 1
            End If
            EndOfPage = NoOfSeasons

            Dim NextLine As Integer
            NextLine = 310
            ' Newest season first, 20 units per row from y 310, so ten rows reach y 490 and stay
            ' above the fixed win and loss lines at 540 and 560.
            For ISeasonCounter = EndOfPage To StartOfPage Step -1
                GraphicsChart.DrawString(ArrayOfMaxPlayer(ISeasonCounter), Font3, SolidBrush2, 200, NextLine)
                ' The Decimal total is turned into text with CStr, which follows the current
                ' culture, before the cash formatting helpers are applied.
                GraphicsChart.DrawString(StripSpaces(ChangeToCashFormat(CStr(ArrayOfMaxPoints(ISeasonCounter)))), Font3, SolidBrush2, 340, NextLine)
                GraphicsChart.DrawString(Seasons(ISeasonCounter).Period, Font3, SolidBrush2, 480, NextLine)
                GraphicsChart.DrawString(Seasons(ISeasonCounter).Title, Font3, SolidBrush2, 620, NextLine)
                NextLine = NextLine + 20
            Next ISeasonCounter
            NextLine = NextLine + 130

            ' The win and loss lines use fixed y positions rather than NextLine, so they sit in
            ' the same place however many season rows were drawn.
            GraphicsChart.DrawString("Largest Win: -", Font3, SolidBrush2, 210, 540)
            GraphicsChart.DrawString(LargestWinPlayer, Font3, SolidBrush2, 290, 540)
            GraphicsChart.DrawString(StripSpaces(ChangeToCashFormat(CStr(LargestWin))), Font3, SolidBrush2, 400, 540)
            ' Period and Title come from the season where the extreme was first recorded.
            GraphicsChart.DrawString(Seasons(LargestWinSeasonNo).Period & "   " & Seasons(LargestWinSeasonNo).Title, Font3, SolidBrush2, 480, 540)


            NextLine = NextLine + 20
            GraphicsChart.DrawString("Largest Loss: -", Font3, SolidBrush2, 210, 560)
            GraphicsChart.DrawString(LargestLossPlayer, Font3, SolidBrush2, 290, 560)
            GraphicsChart.DrawString(StripSpaces(ChangeToCashFormat(CStr(LargestLoss))), Font3, SolidBrush2, 400, 560)
            GraphicsChart.DrawString(Seasons(LargestLossSeasonNo).Period & "   " & Seasons(LargestLossSeasonNo).Title, Font3, SolidBrush2, 480, 560)


        Catch
            ' Any failure in conversion, indexing or drawing lands here with one message, and the
            ' chart keeps whatever had been drawn before the error.
            MsgBox("This report is not currently available.")
        Finally
            ' The brushes and fonts are created outside the Try, so Finally can release them on
            ' both the normal path and the error path.
            SolidBrush1.Dispose()
            SolidBrush2.Dispose()
            Font1.Dispose()
            Font2.Dispose()
            Font3.Dispose()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Chooses the print document for the report currently shown and sets PrintNextLine, which the
    ''' matching PrintPage handler reads as its first row and lowers after each page. It must be set
    ''' before each Print, because the previous run leaves it below 1. Any ReportNo other than 1 to
    ''' 7 prints report 8.
    ''' </summary>
    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal ThePrinter As System.EventArgs) Handles PrintButton.Click

        If ReportNo = 1 Then
            ' Landscape is set after the page settings are assigned, so it overrides whatever
            ' orientation those settings carried.
            PrintReport1.DefaultPageSettings = PrintPageSettings
            ' Report 1 lists seasons newest first, so it starts at the highest season number and
            ' prints in portrait.
            PrintNextLine = NoOfSeasons
            PrintReport1.DefaultPageSettings.Landscape = False
            PrintReport1.Print()
        ElseIf ReportNo = 2 Then
            PrintReport2.DefaultPageSettings = PrintPageSettings
            ' Report 2 starts from the last event of the active season.
            PrintNextLine = Seasons(ActiveSeasonNo).NoOfEvents
            PrintReport2.DefaultPageSettings.Landscape = True
            PrintReport2.Print()
        ElseIf ReportNo = 3 Then
            PrintReport3.DefaultPageSettings = PrintPageSettings
            ' Reports 3 to 7 all start at row 1 and print in landscape.
            PrintNextLine = 1
            PrintReport3.DefaultPageSettings.Landscape = True
            PrintReport3.Print()
        ElseIf ReportNo = 4 Then
            PrintReport4.DefaultPageSettings = PrintPageSettings
            PrintNextLine = 1
            PrintReport4.DefaultPageSettings.Landscape = True
            PrintReport4.Print()
        ElseIf ReportNo = 5 Then
            PrintReport5.DefaultPageSettings = PrintPageSettings
            PrintNextLine = 1
            PrintReport5.DefaultPageSettings.Landscape = True
            PrintReport5.Print()
        ElseIf ReportNo = 6 Then
            PrintReport6.DefaultPageSettings = PrintPageSettings
            PrintNextLine = 1
            PrintReport6.DefaultPageSettings.Landscape = True
            PrintReport6.Print()
        ElseIf ReportNo = 7 Then
            PrintReport7.DefaultPageSettings = PrintPageSettings
            PrintNextLine = 1
            PrintReport7.DefaultPageSettings.Landscape = True
            PrintReport7.Print()
        Else
            PrintReport8.DefaultPageSettings = PrintPageSettings
            ' Report 8 also starts at the last season and prints in portrait, like report 1.
            PrintNextLine = NoOfSeasons
            PrintReport8.DefaultPageSettings.Landscape = False
            PrintReport8.Print()
        End If
    End Sub

#Region "Print Report"

    ''' <summary>
    ''' PrintDocument calls this once per page while HasMorePages is True. Each call draws up to 40
    ''' seasons counting down from PrintNextLine, with each season's title, period and ten player
    ''' names in one row.
    ''' </summary>
    Sub PrintReport1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintReport1.PrintPage
        Dim SolidBrush1 As New System.Drawing.SolidBrush(Color.Black)
        Dim SolidBrush2 As New System.Drawing.SolidBrush(Color.White)
        Dim Font1 As New System.Drawing.Font("Arial", 12, FontStyle.Bold)
        Dim Font2 As New System.Drawing.Font("Arial", 10, FontStyle.Bold)
        Dim Font3 As New System.Drawing.Font("Arial", 8)

        Try
            '**************************************************
            'REPORT 1 SEASONS DETAILS
            '*************************************************
            e.Graphics.DrawString("Seasons' Details", Font1, SolidBrush1, 353, 205)
            e.Graphics.DrawString("Title", Font2, SolidBrush1, 70, 235)
            e.Graphics.DrawString("Period", Font2, SolidBrush1, 230, 235)
            e.Graphics.DrawString("Players", Font2, SolidBrush1, 380, 235)

            Dim ICounter As Integer
            Dim EndOfPage As Integer
            Dim StartOfPage As Integer

            ' Example with 95 seasons: page one prints 95 down to 56 and leaves PrintNextLine at
            ' 55. Page two prints 55 down to 16 and leaves 15. Page three prints 15 down to 1 and
            ' leaves -25, which ends the job. With 40 or fewer seasons, one page prints everything
            ' down to 1.
            EndOfPage = PrintNextLine
            If PrintNextLine > 40 Then
                StartOfPage = PrintNextLine - 40 + 1
            Else
                StartOfPage = 1
            End If

            Dim NextLine As Integer
            ' Rows are 20 units apart from y 260, so a full page of 40 puts its last row at y
            ' 1040.
            NextLine = 260
            For ICounter = EndOfPage To StartOfPage Step -1
                e.Graphics.DrawString(Seasons(ICounter).Title, Font3, SolidBrush1, 60, NextLine)
                e.Graphics.DrawString(Seasons(ICounter).Period, Font3, SolidBrush1, 220, NextLine)
                ' Player names sit in fixed 40-unit columns from x 370 to 730.
                e.Graphics.DrawString(Seasons(ICounter).PlayersNames.Player1, Font3, SolidBrush1, 370, NextLine)
                e.Graphics.DrawString(Seasons(ICounter).PlayersNames.Player2, Font3, SolidBrush1, 410, NextLine)
                e.Graphics.DrawString(Seasons(ICounter).PlayersNames.Player3, Font3, SolidBrush1, 450, NextLine)
                e.Graphics.DrawString(Seasons(ICounter).PlayersNames.Player4, Font3, SolidBrush1, 490, NextLine)
                e.Graphics.DrawString(Seasons(ICounter).PlayersNames.Player5, Font3, SolidBrush1, 530, NextLine)
                e.Graphics.DrawString(Seasons(ICounter).PlayersNames.Player6, Font3, SolidBrush1, 570, NextLine)
                e.Graphics.DrawString(Seasons(ICounter).PlayersNames.Player7, Font3, SolidBrush1, 610, NextLine)
                e.Graphics.DrawString(Seasons(ICounter).PlayersNames.Player8, Font3, SolidBrush1, 650, NextLine)
                e.Graphics.DrawString(Seasons(ICounter).PlayersNames.Player9, Font3, SolidBrush1, 690, NextLine)
                e.Graphics.DrawString(Seasons(ICounter).PlayersNames.Player10, Font3, SolidBrush1, 730, NextLine)

                NextLine = NextLine + 20
            Next ICounter
            ' PrintNextLine is shared with the click handler and changed here, which is how the
            ' next call knows where to resume.
            PrintNextLine = PrintNextLine - 40
            If PrintNextLine < 1 Then
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If
        Catch
            ' On an error HasMorePages keeps its default of False and PrintNextLine is not
            ' lowered, so the job stops after this page.
            MsgBox("This report is not currently available.")
        Finally
            ' Each page creates its own brushes and fonts, so they are released at the end of
            ' every call.
            SolidBrush1.Dispose()
            SolidBrush2.Dispose()
            Font1.Dispose()
            Font2.Dispose()
            Font3.Dispose()
        End Try
    End Sub

#End Region
End Class
