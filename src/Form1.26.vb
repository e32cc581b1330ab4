' Prints one page of the active season's "Amounts Won & Lost" report, with every value read from
' Seasons(ActiveSeasonNo). Each page draws the title, period, optional logo and up to ten player
' names as column headers. It then sums and averages each named player's amounts over every event
' and draws a Total row and an Average row. After that it lists up to 20 events, counting down
' from the shared form field PrintNextLine, which must hold the highest event number to print
' before the first page. Each page lowers PrintNextLine by 20 and sets HasMorePages from what is
' left, so the framework keeps calling the handler until the events run out; fonts and brushes are
' made and disposed within each call.
Option Strict Off
Option Explicit On 

Imports System
Imports System.Data.OleDb
Imports MSHTML
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Messaging
Imports System.DirectoryServices


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Printing To Screen & Printer Subroutines"
    ''' <summary>
    ''' Runs once per printed page through the Handles clause on PrintReport2; every page redraws
    ''' the heading, logo, names, totals and averages, and only the event block changes between
    ''' pages.
    ''' </summary>
    Public Sub PrintReport2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintReport2.PrintPage
        'Set up the Basic Font Styles & Colours to be used for the Reports
        'The Colours used are set, no matter what font Style is applied
        Dim BlackBrush As New SolidBrush(Color.Black)
        Dim WhiteBrush As New SolidBrush(Color.White)
        ' Red is used for any amount, total or average below zero; positive and zero values use
        ' the black brush.
        Dim RedBrush As New SolidBrush(Color.Red)
        'Set up the Fonts that will be used for Reports, Person & Comments Fonts
        Dim HeaderFont As New Font("Arial", 12, FontStyle.Bold)
        ' PersonFont is used for the name headers and the per-event rows, and CommentFont for the
        ' Total and Average rows and their labels.
        Dim PersonFont As New Font("Arial", 8)
        Dim CommentFont As New Font("Arial", 8, FontStyle.Bold)
        'This statement is set to Catch any Unexpected Errors that occur in the following Code
        Try
            'Text that appears on the printed report page. Format =e.graphics.drawstring(..to display.., ..font variable.., ...brush variable.. , .X Location.. , .Y Location.. )
            'Display the Report Heading & Team details
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).Title, HeaderFont, BlackBrush, 445, 10)
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).Period, HeaderFont, BlackBrush, 480, 30)
            'Display the Club(Team) Logo if required & Path recorded of an associated picture
            If Seasons(ActiveSeasonNo).LogoOnOff = "y" Or Seasons(ActiveSeasonNo).LogoOnOff = "Y" Then
                ' LoadLogo is called on every page just before LogoPicture.Image is drawn; if that
                ' Image is Nothing, DrawImage throws and the Catch below reports the report as
                ' unavailable.
                LoadLogo()
                ' The image is scaled into a 120 by 120 box whose top-left corner is at (505, 70),
                ' whatever its original size.
                e.Graphics.DrawImage(LogoPicture.Image, 505, 70, 120, 120)
            End If
            e.Graphics.DrawString("Amounts Won & Lost", HeaderFont, BlackBrush, 470, 205)
            'Display the Players names
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player1, PersonFont, BlackBrush, 450, 235)
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player2, PersonFont, BlackBrush, 500, 235)
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player3, PersonFont, BlackBrush, 550, 235)
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player4, PersonFont, BlackBrush, 600, 235)
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player5, PersonFont, BlackBrush, 650, 235)
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player6, PersonFont, BlackBrush, 700, 235)
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player7, PersonFont, BlackBrush, 750, 235)
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player8, PersonFont, BlackBrush, 800, 235)
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player9, PersonFont, BlackBrush, 850, 235)
            e.Graphics.DrawString(Seasons(ActiveSeasonNo).PlayersNames.Player10, PersonFont, BlackBrush, 900, 235)
            'Print the averaged out winnings or losses
            Dim Player1Total As Decimal = 0
            Dim Player1Average As Decimal = 0
            Dim Player1Count As Integer = 0
            Dim Player2Total As Decimal = 0
            Dim Player2Average As Decimal = 0
            Dim Player2Count As Integer = 0
            Dim Player3Total As Decimal = 0
            Dim Player3Average As Decimal = 0
            Dim Player3Count As Integer = 0
            Dim Player4Total As Decimal = 0
            Dim Player4Average As Decimal = 0
            Dim Player4Count As Integer = 0
            Dim Player5Total As Decimal = 0
            Dim Player5Average As Decimal = 0
            Dim Player5Count As Integer = 0
            Dim Player6Total As Decimal = 0
            Dim Player6Average As Decimal = 0
            Dim Player6Count As Integer = 0
            Dim Player7Total As Decimal = 0
            Dim Player7Average As Decimal = 0
            Dim Player7Count As Integer = 0
            Dim Player8Total As Decimal = 0
            Dim Player8Average As Decimal = 0
            Dim Player8Count As Integer = 0
            Dim Player9Total As Decimal = 0
            Dim Player9Average As Decimal = 0
            Dim Player9Count As Integer = 0
            Dim Player10Total As Decimal = 0
            Dim Player10Average As Decimal = 0
            Dim Player10Count As Integer = 0
            ' GapCounter becomes the number of events per page; TheEvent is reused by both the
            ' summing loop and the event-row loop.
            Dim GapCounter As Integer
            Dim TheEvent As Integer
            'Calculate the Averages for Players
            'Add Players Amounts won or lost together
            For TheEvent = 1 To Seasons(ActiveSeasonNo).NoOfEvents
                ' An amount counts only if the player has a name and the event's amount string is
                ' not empty, so a blank entry neither adds to the total nor lowers the average;
                ' e.g. amounts "10", "" and "-4" give Total 6 and Count 2. Any non-numeric text
                ' makes Convert.ToDecimal throw, which abandons the whole page into the Catch.
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player1 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player1Amount = "") Then
                    Player1Total = Player1Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player1Amount)
                    Player1Count = Player1Count + 1
                End If
                ' Each of the ten players is handled the same way as Player 1; to change the rule
                ' for counting an amount, all ten blocks must be changed together.
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player2 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player2Amount = "") Then
                    Player2Total = Player2Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player2Amount)
                    Player2Count = Player2Count + 1
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player3 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player3Amount = "") Then
                    Player3Total = Player3Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player3Amount)
                    Player3Count = Player3Count + 1
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player4 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player4Amount = "") Then
                    Player4Total = Player4Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player4Amount)
                    Player4Count = Player4Count + 1
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player5 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player5Amount = "") Then
                    Player5Total = Player5Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player5Amount)
                    Player5Count = Player5Count + 1
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player6 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player6Amount = "") Then
                    Player6Total = Player6Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player6Amount)
                    Player6Count = Player6Count + 1
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player7 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player7Amount = "") Then
                    Player7Total = Player7Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player7Amount)
                    Player7Count = Player7Count + 1
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player8 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player8Amount = "") Then
                    Player8Total = Player8Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player8Amount)
                    Player8Count = Player8Count + 1
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player9 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player9Amount = "") Then
                    Player9Total = Player9Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player9Amount)
                    Player9Count = Player9Count + 1
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player10 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player10Amount = "") Then
                    Player10Total = Player10Total + Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player10Amount)
                    Player10Count = Player10Count + 1
                End If
            Next
            'Work out the Average by dividing the total calculated by total number of scores calculated
            'Check not to Divide by zero
            If Not Player1Total = 0 And Player1Count > 0 Then
                Player1Average = Player1Total / Player1Count
            End If
            If Not Player2Total = 0 And Player2Count > 0 Then
                Player2Average = Player2Total / Player2Count
            End If
            If Not Player3Total = 0 And Player3Count > 0 Then
                Player3Average = Player3Total / Player3Count
            End If
            If Not Player4Total = 0 And Player4Count > 0 Then
                Player4Average = Player4Total / Player4Count
            End If
            If Not Player5Total = 0 And Player5Count > 0 Then
                Player5Average = Player5Total / Player5Count
            End If
            If Not Player6Total = 0 And Player6Count > 0 Then
                Player6Average = Player6Total / Player6Count
            End If
            If Not Player7Total = 0 And Player7Count > 0 Then
                Player7Average = Player7Total / Player7Count
            End If
            If Not Player8Total = 0 And Player8Count > 0 Then
                Player8Average = Player8Total / Player8Count
            End If
            If Not Player9Total = 0 And Player9Count > 0 Then
                Player9Average = Player9Total / Player9Count
            End If
            If Not Player10Total = 0 And Player10Count > 0 Then
                Player10Average = Player10Total / Player10Count
            End If
            'Print the Total & averaged out winnings or losses
            '=e.graphics.drawstring(..to display.., ..font variable.., ...brush variable.. , .X Location.. , .Y Location.. )
            Dim YMargin As Integer = 260
            ' Row labels sit at X 270, the same X used later for each event's location text.
            e.Graphics.DrawString("Total", CommentFont, BlackBrush, 270, YMargin)
            ' A total column is drawn only for a named player, at X 400 plus 50 per player after
            ' the first; a negative total is drawn in red 8 units further right than a
            ' non-negative one.
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player1 = "") Then
                ' The Decimal is turned into a string with Convert.ToString, which uses the
                ' current culture, before ChangeToCashFormat formats it for display.
                If Player1Total < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player1Total)), CommentFont, RedBrush, 400 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player1Total)), CommentFont, BlackBrush, 400, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player2 = "") Then
                If Player2Total < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player2Total)), CommentFont, RedBrush, 450 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player2Total)), CommentFont, BlackBrush, 450, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player3 = "") Then
                If Player3Total < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player3Total)), CommentFont, RedBrush, 500 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player3Total)), CommentFont, BlackBrush, 500, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player4 = "") Then
                If Player4Total < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player4Total)), CommentFont, RedBrush, 550 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player4Total)), CommentFont, BlackBrush, 550, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player5 = "") Then
                If Player5Total < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player5Total)), CommentFont, RedBrush, 600 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player5Total)), CommentFont, BlackBrush, 600, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player6 = "") Then
                If Player6Total < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player6Total)), CommentFont, RedBrush, 650 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player6Total)), CommentFont, BlackBrush, 650, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player7 = "") Then
                If Player7Total < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player7Total)), CommentFont, RedBrush, 700 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player7Total)), CommentFont, BlackBrush, 700, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player8 = "") Then
                If Player8Total < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player8Total)), CommentFont, RedBrush, 750 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player8Total)), CommentFont, BlackBrush, 750, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player9 = "") Then
                If Player9Total < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player9Total)), CommentFont, RedBrush, 800 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player9Total)), CommentFont, BlackBrush, 800, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player10 = "") Then
                If Player10Total < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player10Total)), CommentFont, RedBrush, 850 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player10Total)), CommentFont, BlackBrush, 850, YMargin)
            End If
            ' Resetting YMargin to 280 moves drawing down to the Average row below the totals.
            YMargin = 280
            e.Graphics.DrawString("Average", CommentFont, BlackBrush, 270, YMargin)
            ' Averages reuse the total columns and sign rule; a result such as 10 / 3 carries many
            ' decimal places into the string handed to ChangeToCashFormat.
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player1 = "") Then
                If Player1Average < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player1Average)), CommentFont, RedBrush, 400 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player1Average)), CommentFont, BlackBrush, 400, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player2 = "") Then
                If Player2Average < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player2Average)), CommentFont, RedBrush, 450 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player2Average)), CommentFont, BlackBrush, 450, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player3 = "") Then
                If Player3Average < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player3Average)), CommentFont, RedBrush, 500 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player3Average)), CommentFont, BlackBrush, 500, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player4 = "") Then
                If Player4Average < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player4Average)), CommentFont, RedBrush, 550 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player4Average)), CommentFont, BlackBrush, 550, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player5 = "") Then
                If Player5Average < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player5Average)), CommentFont, RedBrush, 600 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player5Average)), CommentFont, BlackBrush, 600, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player6 = "") Then
                If Player6Average < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player6Average)), CommentFont, RedBrush, 650 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player6Average)), CommentFont, BlackBrush, 650, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player7 = "") Then
                If Player7Average < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player7Average)), CommentFont, RedBrush, 700 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player7Average)), CommentFont, BlackBrush, 700, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player8 = "") Then
                If Player8Average < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player8Average)), CommentFont, RedBrush, 750 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player8Average)), CommentFont, BlackBrush, 750, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player9 = "") Then
                If Player9Average < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player9Average)), CommentFont, RedBrush, 800 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player9Average)), CommentFont, BlackBrush, 800, YMargin)
            End If
            If Not (Seasons(ActiveSeasonNo).PlayersNames.Player10 = "") Then
                If Player10Average < 0 Then e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player10Average)), CommentFont, RedBrush, 850 + 8, YMargin) Else e.Graphics.DrawString(ChangeToCashFormat(Convert.ToString(Player10Average)), CommentFont, BlackBrush, 850, YMargin)
            End If
            'Display the Game Details with scores for each player
            'Used to stop additional pages being printed when reporting
            'Work out how many  events  can fit on a page of the report at any one time
            Dim IntLowCounter, IntHighCounter As Integer
            ' The page starts at the highest event number still left to print, so events come out
            ' in descending order.
            IntHighCounter = PrintNextLine
            GapCounter = 20 'Increase this figure to increase the number of events printed on each page
            ' With PrintNextLine 45 and 20 per page, page one prints 45 down to 26, page two 25
            ' down to 6, and page three 5 down to 1; once 20 or fewer remain, the low bound is
            ' clamped to 1.
            If PrintNextLine > GapCounter Then
                IntLowCounter = PrintNextLine - GapCounter + 1
            Else
                IntLowCounter = 1
            End If
            Dim CommentText1 As String
            ' Event rows start at Y 320 and move down 20 units each, so a full page of 20 events
            ' reaches Y 700.
            YMargin = 320 'Y position on page where first score is to be printed
            ' Step -1 walks downward; if PrintNextLine is 0 the loop runs from 0 to 1 and does
            ' nothing, and an event number past the Events array throws into the Catch.
            For TheEvent = IntHighCounter To IntLowCounter Step -1
                ' Each event row starts with its date at X 210 and its location at X 270, ahead of
                ' the player amount columns.
                e.Graphics.DrawString(Seasons(ActiveSeasonNo).Events(TheEvent).EventDate, PersonFont, BlackBrush, 210, YMargin)
                e.Graphics.DrawString(Seasons(ActiveSeasonNo).Events(TheEvent).EventLocation, PersonFont, BlackBrush, 270, YMargin)
                'Check that all the scores are to be reported
                'Drop down the Y Margin and print results for the next game
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player1 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player1Amount = "") Then
                    ' The amount string is formatted as it was stored, while the sign test on the
                    ' next line converts it separately to Decimal to choose the red or black
                    ' brush.
                    CommentText1 = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(TheEvent).Player1Amount)
                    If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player1Amount) < 0 Then e.Graphics.DrawString(CommentText1, PersonFont, RedBrush, 400 + 8, YMargin) Else e.Graphics.DrawString(CommentText1, PersonFont, BlackBrush, 400, YMargin)
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player2 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player2Amount = "") Then
                    CommentText1 = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(TheEvent).Player2Amount)
                    If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player2Amount) < 0 Then e.Graphics.DrawString(CommentText1, PersonFont, RedBrush, 450 + 8, YMargin) Else e.Graphics.DrawString(CommentText1, PersonFont, BlackBrush, 450, YMargin)
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player3 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player3Amount = "") Then
                    CommentText1 = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(TheEvent).Player3Amount)
                    If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player3Amount) < 0 Then e.Graphics.DrawString(CommentText1, PersonFont, RedBrush, 500 + 8, YMargin) Else e.Graphics.DrawString(CommentText1, PersonFont, BlackBrush, 500, YMargin)
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player4 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player4Amount = "") Then
                    CommentText1 = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(TheEvent).Player4Amount)
                    If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player4Amount) < 0 Then e.Graphics.DrawString(CommentText1, PersonFont, RedBrush, 550 + 8, YMargin) Else e.Graphics.DrawString(CommentText1, PersonFont, BlackBrush, 550, YMargin)
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player5 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player5Amount = "") Then
                    CommentText1 = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(TheEvent).Player5Amount)
                    If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player5Amount) < 0 Then e.Graphics.DrawString(CommentText1, PersonFont, RedBrush, 600 + 8, YMargin) Else e.Graphics.DrawString(CommentText1, PersonFont, BlackBrush, 600, YMargin)
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player6 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player6Amount = "") Then
                    CommentText1 = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(TheEvent).Player6Amount)
                    If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player6Amount) < 0 Then e.Graphics.DrawString(CommentText1, PersonFont, RedBrush, 650 + 8, YMargin) Else e.Graphics.DrawString(CommentText1, PersonFont, BlackBrush, 650, YMargin)
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player7 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player7Amount = "") Then
                    CommentText1 = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(TheEvent).Player7Amount)
                    If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player7Amount) < 0 Then e.Graphics.DrawString(CommentText1, PersonFont, RedBrush, 700 + 8, YMargin) Else e.Graphics.DrawString(CommentText1, PersonFont, BlackBrush, 700, YMargin)
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player8 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player8Amount = "") Then
                    CommentText1 = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(TheEvent).Player8Amount)
                    If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player8Amount) < 0 Then e.Graphics.DrawString(CommentText1, PersonFont, RedBrush, 750 + 8, YMargin) Else e.Graphics.DrawString(CommentText1, PersonFont, BlackBrush, 750, YMargin)
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player9 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player9Amount = "") Then
                    CommentText1 = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(TheEvent).Player9Amount)
                    If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player9Amount) < 0 Then e.Graphics.DrawString(CommentText1, PersonFont, RedBrush, 800 + 8, YMargin) Else e.Graphics.DrawString(CommentText1, PersonFont, BlackBrush, 800, YMargin)
                End If
                If Not (Seasons(ActiveSeasonNo).PlayersNames.Player10 = "") And Not (Seasons(ActiveSeasonNo).Events(TheEvent).Player10Amount = "") Then
                    CommentText1 = ChangeToCashFormat(Seasons(ActiveSeasonNo).Events(TheEvent).Player10Amount)
                    If Convert.ToDecimal(Seasons(ActiveSeasonNo).Events(TheEvent).Player10Amount) < 0 Then e.Graphics.DrawString(CommentText1, PersonFont, RedBrush, 850 + 8, YMargin) Else e.Graphics.DrawString(CommentText1, PersonFont, BlackBrush, 850, YMargin)
                End If
                ' Moving down 20 units per event keeps the row spacing in step with the 20-event
                ' page size.
                YMargin = YMargin + 20
            Next TheEvent
            ' Lowering the shared PrintNextLine by the page size is what makes the next PrintPage
            ' call start where this page stopped.
            PrintNextLine = PrintNextLine - GapCounter
            ' HasMorePages stays True while at least event 1 is still to print; it goes False as
            ' soon as the counter drops below 1, e.g. from 5 to -15.
            If PrintNextLine < 1 Then
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If
        Catch
            ' The message adds advice to save only when ChangeMade is True.
            If ChangeMade = True Then
                MsgBox("This report is not currently available. Try saving the changes made.")
            Else
                MsgBox("This report is not currently available.")
            End If
        Finally
            ' Finally releases the brushes and fonts on every call, whether the page drew fully or
            ' failed, since they are created anew for each page.
            BlackBrush.Dispose()
            WhiteBrush.Dispose()
            RedBrush.Dispose()
            HeaderFont.Dispose()
            PersonFont.Dispose()
            CommentFont.Dispose()
        End Try
    End Sub
#End Region
End Class
