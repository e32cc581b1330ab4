' Prints the Hall Of Fame report from the shared Seasons data and handles the help, exit-toggle
' and exit buttons. Each PrintPage call works through every event amount to find each season's
' champion, the player slot with the highest positive season total. It also finds the single
' largest win and loss over all seasons, then draws up to 35 seasons from the shared PrintNextLine
' downward. PrintNextLine drops by 35 per page, and HasMorePages stays True until it falls below
' 1, when the largest win and loss lines are added. The help button opens HelpForm modally and
' redraws the reports view afterwards when GameMode is "Reports"; the exit toggle shows or hides
' the button that ends the program.
Imports System.Data.SqlClient
Imports CrystalDecisions.ReportSource
Imports System.Messaging
Imports System.Configuration.Install
Imports System.Windows.Forms


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Raised once per page by the PrintReport8 print document. Every array and total here is
    ''' local, so each call rebuilds all season figures from scratch, and only PrintNextLine carries
    ''' state from one page to the next. Amounts are held as text, and an empty string means that
    ''' player slot has no entry for the event.
    ''' </summary>
    Sub PrintReport8_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintReport8.PrintPage
        'OBJECTIVE: To print the Hall Of Fame
        Dim ChampionAmount(NoOfSeasons) As Decimal
        ' ChampionAmount and ChampionPlayer run from 0 to NoOfSeasons and are indexed by season
        ' number, with slot 0 unused. Amounts start at zero, so a season whose best total is zero
        ' or less keeps no champion name and prints an amount of 0.00.
        Dim ChampionPlayer(NoOfSeasons) As String
        ' Per-season running totals and names for the ten player slots, using indexes 1 to 10;
        ' both are cleared at the start of every season.
        Dim PlayerWhoWonMost(10) As Decimal
        Dim Name(10) As String
        ' Largest single win and loss across all seasons, never cleared between seasons. Both
        ' start at zero, so only a positive amount can become the win and only a negative amount
        ' can become the loss.
        Dim LossAmount As Decimal
        Dim WinAmount As Decimal
        Dim WinnerString As String
        Dim LoserString As String
        ' Season numbers where the largest win and loss were found, used on the last page to print
        ' that season's Period and Title.
        Dim WinSeasonId As Integer
        Dim LossSeasonId As Integer
        Dim LastLine As Integer
        Dim FirstLine As Integer
        Dim Heading As Font
        Dim Subheading As Font
        Dim Font As Font
        Dim ColumnBrush As New SolidBrush(Color.White)
        Dim BlackBrush As New SolidBrush(Color.Black)

        Heading = New Font("Arial", 12, FontStyle.Bold)
        Subheading = New Font("Arial", 10, FontStyle.Bold)
        Font = New Font("Arial", 8, FontStyle.Regular)

        ' Any exception inside, such as Convert.ToDecimal on text that is not a number, abandons
        ' the rest of the page and shows a message. HasMorePages is then left at its default
        ' False, so the print job ends.
        Try
            'LOOP THROUGH EVERY SEASON FILTERING FOR CHAMPION DATA

            WinAmount = 0
            LossAmount = 0
            Dim SeasonNo As Integer
            Dim Player As Integer
            Dim EventNo As Integer

            SeasonNo = 0

            ' Seasons is read from index 1 to NoOfSeasons; each season is scanned completely
            ' before its champion is chosen below.
            For SeasonNo = 1 To NoOfSeasons

                'INITIALIZE PLAYER WHO HAS WON MOST
                Player = 1
                ' Clears slots 1 to 10 so one season's totals do not carry into the next, while
                ' the overall largest win and loss are left untouched.
                Do
                    PlayerWhoWonMost(Player) = 0
                    Name(Player) = ""
                    Player = Player + 1
                Loop Until Player > 10

                'EVALUATE EACH EVENT
                EventNo = 1
                ' Each of the ten blocks below repeats three steps for one player slot: test for a
                ' new overall largest win, test for a new overall largest loss, then add the
                ' amount to that slot's season total. Example: amounts 50, -20 and 30 for slot 2
                ' give a season total of 60, while 50 alone may become the largest win.
                For EventNo = 1 To Seasons(SeasonNo).NoOfEvents

                    'EVALUATE EVENT FOR PLAYER 1
                    If Seasons(SeasonNo).Events(EventNo).Player1Amount <> "" Then
                        'CHECK DATA TO SEE IF IT IS A CHAMPION
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player1Amount) > WinAmount Then
                            ' Strict comparison keeps the first of two equal top amounts, in the
                            ' order seasons, then events, then player slots are scanned.
                            WinAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player1Amount)
                            WinnerString = Seasons(SeasonNo).PlayersNames.Player1
                            WinSeasonId = SeasonNo
                        End If
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player1Amount) < LossAmount Then
                            LossAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player1Amount)
                            LoserString = Seasons(SeasonNo).PlayersNames.Player1
                            LossSeasonId = SeasonNo
                        End If
                        PlayerWhoWonMost(1) = PlayerWhoWonMost(1) + Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player1Amount)
                        ' The name comes from this season's PlayersNames, so a slot can belong to
                        ' different people in different seasons. Totals are therefore kept per
                        ' season only and are never combined across seasons.
                        Name(1) = Seasons(SeasonNo).PlayersNames.Player1
                    End If

                    'EVALUATE EVENT FOR PLAYER 2
                    If Seasons(SeasonNo).Events(EventNo).Player2Amount <> "" Then
                        'CHECK DATA TO SEE IF IT IS A CHAMPION
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player2Amount) > WinAmount Then
                            WinAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player2Amount)
                            WinnerString = Seasons(SeasonNo).PlayersNames.Player2
                            WinSeasonId = SeasonNo
                        End If
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player2Amount) < LossAmount Then
                            LossAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player2Amount)
                            LoserString = Seasons(SeasonNo).PlayersNames.Player2
                            LossSeasonId = SeasonNo
                        End If
                        PlayerWhoWonMost(2) = PlayerWhoWonMost(2) + Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player2Amount)
                        Name(2) = Seasons(SeasonNo).PlayersNames.Player2
                    End If

                    'EVALUATE EVENT FOR PLAYER 3
                    If Seasons(SeasonNo).Events(EventNo).Player3Amount <> "" Then
                        'CHECK DATA TO SEE IF IT IS A CHAMPION
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player3Amount) > WinAmount Then
                            WinAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player3Amount)
                            WinnerString = Seasons(SeasonNo).PlayersNames.Player3
                            WinSeasonId = SeasonNo
                        End If
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player3Amount) < LossAmount Then
                            LossAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player3Amount)
                            LoserString = Seasons(SeasonNo).PlayersNames.Player3
                            LossSeasonId = SeasonNo
                        End If
                        PlayerWhoWonMost(3) = PlayerWhoWonMost(3) + Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player3Amount)
                        Name(3) = Seasons(SeasonNo).PlayersNames.Player3

                    End If

                    'EVALUATE EVENT FOR PLAYER 4
                    If Seasons(SeasonNo).Events(EventNo).Player4Amount <> "" Then
                        'CHECK DATA TO SEE IF IT IS A CHAMPION
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player4Amount) > WinAmount Then
                            WinAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player4Amount)
                            WinnerString = Seasons(SeasonNo).PlayersNames.Player4
                            WinSeasonId = SeasonNo
                        End If
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player4Amount) < LossAmount Then
                            LossAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player4Amount)
                            LoserString = Seasons(SeasonNo).PlayersNames.Player4
                            LossSeasonId = SeasonNo
                        End If
                        PlayerWhoWonMost(4) = PlayerWhoWonMost(4) + Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player4Amount)
                        Name(4) = Seasons(SeasonNo).PlayersNames.Player4

                    End If

                    'EVALUATE EVENT FOR PLAYER 5
                    If Seasons(SeasonNo).Events(EventNo).Player5Amount <> "" Then
                        'CHECK DATA TO SEE IF IT IS A CHAMPION
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player5Amount) > WinAmount Then
                            WinAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player5Amount)
                            WinnerString = Seasons(SeasonNo).PlayersNames.Player5
                            WinSeasonId = SeasonNo
                        End If
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player5Amount) < LossAmount Then
                            LossAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player5Amount)
                            LoserString = Seasons(SeasonNo).PlayersNames.Player5
                            LossSeasonId = SeasonNo
                        End If
                        PlayerWhoWonMost(5) = PlayerWhoWonMost(5) + Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player5Amount)
                        Name(5) = Seasons(SeasonNo).PlayersNames.Player5

                    End If

                    'EVALUATE EVENT FOR PLAYER 6
                    If Seasons(SeasonNo).Events(EventNo).Player6Amount <> "" Then
                        'CHECK DATA TO SEE IF IT IS A CHAMPION
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player6Amount) > WinAmount Then
                            WinAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player6Amount)
                            WinnerString = Seasons(SeasonNo).PlayersNames.Player6
                            WinSeasonId = SeasonNo
                        End If
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player6Amount) < LossAmount Then
                            LossAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player6Amount)
                            LoserString = Seasons(SeasonNo).PlayersNames.Player6
                            LossSeasonId = SeasonNo
                        End If
                        PlayerWhoWonMost(6) = PlayerWhoWonMost(6) + Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player6Amount)
                        Name(6) = Seasons(SeasonNo).PlayersNames.Player6

                    End If

                    'EVALUATE EVENT FOR PLAYER 7
                    If Seasons(SeasonNo).Events(EventNo).Player7Amount <> "" Then
                        'CHECK DATA TO SEE IF IT IS A CHAMPION
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player7Amount) > WinAmount Then
                            WinAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player7Amount)
                            WinnerString = Seasons(SeasonNo).PlayersNames.Player7
                            WinSeasonId = SeasonNo
                        End If
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player7Amount) < LossAmount Then
                            LossAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player7Amount)
                            LoserString = Seasons(SeasonNo).PlayersNames.Player7
                            LossSeasonId = SeasonNo
                        End If
                        PlayerWhoWonMost(7) = PlayerWhoWonMost(7) + Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player7Amount)
                        Name(7) = Seasons(SeasonNo).PlayersNames.Player7

                    End If

                    'EVALUATE EVENT FOR PLAYER 8
                    If Seasons(SeasonNo).Events(EventNo).Player8Amount <> "" Then
                        'CHECK DATA TO SEE IF IT IS A CHAMPION
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player8Amount) > WinAmount Then
                            WinAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player8Amount)
                            WinnerString = Seasons(SeasonNo).PlayersNames.Player8
                            WinSeasonId = SeasonNo
                        End If
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player8Amount) < LossAmount Then
                            LossAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player8Amount)
                            LoserString = Seasons(SeasonNo).PlayersNames.Player8
                            LossSeasonId = SeasonNo
                        End If
                        PlayerWhoWonMost(8) = PlayerWhoWonMost(8) + Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player8Amount)
                        Name(8) = Seasons(SeasonNo).PlayersNames.Player8

                    End If

                    'EVALUATE EVENT FOR PLAYER 9
                    If Seasons(SeasonNo).Events(EventNo).Player9Amount <> "" Then
                        'CHECK DATA TO SEE IF IT IS A CHAMPION
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player9Amount) > WinAmount Then
                            WinAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player9Amount)
                            WinnerString = Seasons(SeasonNo).PlayersNames.Player9
                            WinSeasonId = SeasonNo
                        End If
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player9Amount) < LossAmount Then
                            LossAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player9Amount)
                            LoserString = Seasons(SeasonNo).PlayersNames.Player9
                            LossSeasonId = SeasonNo
                        End If
                        PlayerWhoWonMost(9) = PlayerWhoWonMost(9) + Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player9Amount)
                        Name(9) = Seasons(SeasonNo).PlayersNames.Player9

                    End If

                    'EVALUATE EVENT FOR PLAYER 10
                    If Seasons(SeasonNo).Events(EventNo).Player10Amount <> "" Then
                        'CHECK DATA TO SEE IF IT IS A CHAMPION
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player10Amount) > WinAmount Then
                            WinAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player10Amount)
                            WinnerString = Seasons(SeasonNo).PlayersNames.Player10
                            WinSeasonId = SeasonNo
                        End If
                        If Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player10Amount) < LossAmount Then
                            LossAmount = Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player10Amount)
                            LoserString = Seasons(SeasonNo).PlayersNames.Player10
                            LossSeasonId = SeasonNo
                        End If
                        PlayerWhoWonMost(10) = PlayerWhoWonMost(10) + Convert.ToDecimal(Seasons(SeasonNo).Events(EventNo).Player10Amount)
                        Name(10) = Seasons(SeasonNo).PlayersNames.Player10

                    End If

                Next EventNo

                ' FIND THE CHAMPION FOR THIS SEASON AND STORE THE DATA
                Player = 1
                ' Picks the slot with the highest season total. A total must exceed the starting
                ' zero to count, and strict greater-than keeps the lower slot on a tie. Example:
                ' totals 60, 80 and 80 make slot 2 the champion with 80.
                Do
                    If PlayerWhoWonMost(Player) > ChampionAmount(SeasonNo) Then
                        ChampionAmount(SeasonNo) = PlayerWhoWonMost(Player)
                        ChampionPlayer(SeasonNo) = Name(Player)
                    End If
                    Player = Player + 1
                Loop Until Player > 10

            Next SeasonNo

            'OUTPUT FINISHED LIST TO PRINTER
            e.Graphics.DrawString("Hall Of Fame", Heading, BlackBrush, 355, 10)

            'PRINT LOGO 
            e.Graphics.DrawImage(HallOfFameLogo.Image, 355, 70, 100, 100)

            'PRINT TABLE HEADINGS
            e.Graphics.DrawString("Champions", Subheading, BlackBrush, 150, 200)
            e.Graphics.DrawString("Amount", Subheading, BlackBrush, 290, 200)
            e.Graphics.DrawString("Date", Subheading, BlackBrush, 430, 200)
            e.Graphics.DrawString("Season", Subheading, BlackBrush, 570, 200)

            'SET FIRST AND LAST LINES
            LastLine = PrintNextLine
            ' PrintNextLine holds the highest season number still to print, and each page covers
            ' up to 35 seasons counting down from it.
            Dim LinesPerPage As Integer = 35
            ' Example: with PrintNextLine at 50, this page prints seasons 50 down to 16. With 20,
            ' FirstLine is 1 and seasons 20 down to 1 all fit on one page.
            If PrintNextLine > LinesPerPage Then
                FirstLine = PrintNextLine - LinesPerPage + 1
            Else
                FirstLine = 1
            End If

            'PRINT CHAMPONS FROM 1 THRU 35 DOWNWARDS FROM LAST TO FIRST VALUE
            Dim YPosition As Integer
            ' Rows start below the headings at y = 220 and step 20 units apiece, so a full page of
            ' 35 rows leaves YPosition at 920.
            YPosition = 220
            For SeasonNo = LastLine To FirstLine Step -1

                e.Graphics.DrawString(ChampionPlayer(SeasonNo), Font, BlackBrush, 150, YPosition)
                ' ChangeToCashFormat pads short results with leading spaces, and StripSpaces
                ' removes them so every amount starts exactly at x = 290. Example: 1234.5 becomes
                ' "1,234.50", and -25 becomes "(25.00)".
                e.Graphics.DrawString(StripSpaces(ChangeToCashFormat(ChampionAmount(SeasonNo))), Font, BlackBrush, 290, YPosition)
                e.Graphics.DrawString(Seasons(SeasonNo).Period, Font, BlackBrush, 430, YPosition)
                e.Graphics.DrawString(Seasons(SeasonNo).Title, Font, BlackBrush, 570, YPosition)
                YPosition = YPosition + 20

            Next SeasonNo

            'UPDATE PRINT NEXT LINE TO MAKE SURE IT IS NOT TOO BIG
            PrintNextLine = PrintNextLine - LinesPerPage
            ' Subtracting 35 after each page moves the window down to the next lower block. Once
            ' the value falls below 1, every season has been drawn and this is the last page.
            ' Example: 50 becomes 15, so another page follows; then 15 becomes -20, so that page
            ' is the last.
            If PrintNextLine < 1 Then
                'PRINT LARGEST WIN AND LOSS TOTALS
                YPosition = YPosition + 40
                ' The summary sits 40 units below the last season row and appears only on the
                ' final page.
                e.Graphics.DrawString("Largest Win: -", Font, BlackBrush, 160, YPosition)
                e.Graphics.DrawString(WinnerString, Font, BlackBrush, 240, YPosition)
                e.Graphics.DrawString(StripSpaces(ChangeToCashFormat(WinAmount)), Font, BlackBrush, 350, YPosition)
                e.Graphics.DrawString(Seasons(WinSeasonId).Period + "   " + Seasons(WinSeasonId).Title, Font, BlackBrush, 430, YPosition)

                YPosition = YPosition + 20
                e.Graphics.DrawString("Largest Loss: -", Font, BlackBrush, 160, YPosition)
                e.Graphics.DrawString(LoserString, Font, BlackBrush, 240, YPosition)
                e.Graphics.DrawString(StripSpaces(ChangeToCashFormat(LossAmount)), Font, BlackBrush, 350, YPosition)
                e.Graphics.DrawString(Seasons(LossSeasonId).Period + "   " + Seasons(LossSeasonId).Title, Font, BlackBrush, 430, YPosition)

                'PRINT WIN AND LOSS PICTURES
                YPosition = YPosition - 30
                ' Both pictures start 30 units above the loss line, which is 10 above the win
                ' line, and are 50 tall. Each one therefore spans both summary lines, one at the
                ' left margin and one at the right.
                e.Graphics.DrawImage(WinPicture.Image, 90, YPosition, 50, 50)
                e.Graphics.DrawImage(LossPicture.Image, 720, YPosition, 50, 50)

                'NO MORE LINES TO PRINT
                e.HasMorePages = False
            Else
                ' Keeps the print job going; the next PrintPage call recomputes everything and
                ' draws the next lower block of seasons.
                e.HasMorePages = True
            End If

        Catch
            'ERROR HANDLER
            MsgBox("This report is not currently available.")
        Finally
            ' Runs on success or error alike. The fonts and brushes were created before the Try,
            ' so each one exists here and is released once per page.
            Heading.Dispose()
            Subheading.Dispose()
            Font.Dispose()
            ColumnBrush.Dispose()
            BlackBrush.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the help window closes, which happens when HelpForm sets its
    ''' DialogResult from the Finished button or the user closes it.
    ''' </summary>
    Private Sub InstructionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstructionButton.Click
        Try
            'OBJECTIVE: To display a new form with instructions for users to use the system

            Dim HelpWindow As HelpForm
            HelpWindow = New HelpForm
            HelpWindow.ShowDialog()
            ' Only the reports view is redrawn after the dialog; in every other mode nothing
            ' further happens.
            If GameMode = "Reports" Then
                ' Mono repaints where the help window was; that runs first, or it covers the report.
                Application.DoEvents()
                DisplayReports()
            End If

            'ERROR HANDLER
        Catch
            ' Reached by any exception from creating or showing the help form or from
            ' DisplayReports. HelpForm_Load catches its own file errors and passes the same
            ' message to Abort.
            Abort("A system file is either missing or corrupted.")
        End Try
    End Sub

    ''' <summary>
    ''' Each click inverts ExitDoor.Visible, so the exit button is hidden and shown on alternate
    ''' clicks.
    ''' </summary>
    Private Sub ExitToggle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToggle.Click
        Try
            'OBJECTIVE: To toggle whether or not the exit button is visible

            'TOGGLE BUTTON ON OR OFF
            If ExitDoor.Visible = True Then
                ExitDoor.Visible = False
            Else
                ExitDoor.Visible = True
            End If

            'ERROR HANDLER
        Catch
            Abort("A system file is either missing or corrupted.")
        End Try

    End Sub

    ''' <summary>
    ''' End stops the program at once, so no closing events or Finally blocks run after this line.
    ''' </summary>
    Private Sub ExitDoor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitDoor.Click
        'EXIT TO WINDOWS
        End

    End Sub

End Class
