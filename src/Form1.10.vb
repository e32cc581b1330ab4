' Hides and shows groups of controls on the main form so that one screen layout can replace
' another, and repaints the report background on the shared GraphicsChart surface. ClearEvents
' hides the eighteen-row event grid. ClearUpdate calls it and also hides the update screen's
' headings, player labels and scroll buttons. ClearReports hides the report-only pictures, arrows
' and print button. DisplaySetUp does the reverse for the season setup screen: it makes its inputs
' visible and loads them from Seasons(ActiveSeasonNo) when SeasonExists is true. The clear methods
' only set Visible to False, so anything they hide stays hidden until other code shows it again.
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides every cell of the event grid: eighteen rows, each with a date, a location and ten
    ''' amount columns lettered a to j, which is 216 controls in all. Only visibility changes, so
    ''' the controls keep their text while hidden.
    ''' </summary>
    Private Sub ClearEvents()
        Date1.Visible = False
        Date2.Visible = False
        Date3.Visible = False
        Date4.Visible = False
        Date5.Visible = False
        Date6.Visible = False
        Date7.Visible = False
        Date8.Visible = False
        Date9.Visible = False
        Date10.Visible = False
        Date11.Visible = False
        Date12.Visible = False
        Date13.Visible = False
        Date14.Visible = False
        Date15.Visible = False
        Date16.Visible = False
        Date17.Visible = False
        Date18.Visible = False

        ' The location column, rows 1 to 18, hidden in the same row order as the dates above.
        Location1.Visible = False
        Location2.Visible = False
        Location3.Visible = False
        Location4.Visible = False
        Location5.Visible = False
        Location6.Visible = False
        Location7.Visible = False
        Location8.Visible = False
        Location9.Visible = False
        Location10.Visible = False
        Location11.Visible = False
        Location12.Visible = False
        Location13.Visible = False
        Location14.Visible = False
        Location15.Visible = False
        Location16.Visible = False
        Location17.Visible = False
        Location18.Visible = False

        ' The amount columns follow, one block of eighteen per letter. A column added to the grid
        ' needs its own block here, or its cells will still show after a clear.
        Amount1a.Visible = False
        Amount2a.Visible = False
        Amount3a.Visible = False
        Amount4a.Visible = False
        Amount5a.Visible = False
        Amount6a.Visible = False
        Amount7a.Visible = False
        Amount8a.Visible = False
        Amount9a.Visible = False
        Amount10a.Visible = False
        Amount11a.Visible = False
        Amount12a.Visible = False
        Amount13a.Visible = False
        Amount14a.Visible = False
        Amount15a.Visible = False
        Amount16a.Visible = False
        Amount17a.Visible = False
        Amount18a.Visible = False

        Amount1b.Visible = False
        Amount2b.Visible = False
        Amount3b.Visible = False
        Amount4b.Visible = False
        Amount5b.Visible = False
        Amount6b.Visible = False
        Amount7b.Visible = False
        Amount8b.Visible = False
        Amount9b.Visible = False
        Amount10b.Visible = False
        Amount11b.Visible = False
        Amount12b.Visible = False
        Amount13b.Visible = False
        Amount14b.Visible = False
        Amount15b.Visible = False
        Amount16b.Visible = False
        Amount17b.Visible = False
        Amount18b.Visible = False

        Amount1c.Visible = False
        Amount2c.Visible = False
        Amount3c.Visible = False
        Amount4c.Visible = False
        Amount5c.Visible = False
        Amount6c.Visible = False
        Amount7c.Visible = False
        Amount8c.Visible = False
        Amount9c.Visible = False
        Amount10c.Visible = False
        Amount11c.Visible = False
        Amount12c.Visible = False
        Amount13c.Visible = False
        Amount14c.Visible = False
        Amount15c.Visible = False
        Amount16c.Visible = False
        Amount17c.Visible = False
        Amount18c.Visible = False

        Amount1d.Visible = False
        Amount2d.Visible = False
        Amount3d.Visible = False
        Amount4d.Visible = False
        Amount5d.Visible = False
        Amount6d.Visible = False
        Amount7d.Visible = False
        Amount8d.Visible = False
        Amount9d.Visible = False
        Amount10d.Visible = False
        Amount11d.Visible = False
        Amount12d.Visible = False
        Amount13d.Visible = False
        Amount14d.Visible = False
        Amount15d.Visible = False
        Amount16d.Visible = False
        Amount17d.Visible = False
        Amount18d.Visible = False

        Amount1e.Visible = False
        Amount2e.Visible = False
        Amount3e.Visible = False
        Amount4e.Visible = False
        Amount5e.Visible = False
        Amount6e.Visible = False
        Amount7e.Visible = False
        Amount8e.Visible = False
        Amount9e.Visible = False
        Amount10e.Visible = False
        Amount11e.Visible = False
        Amount12e.Visible = False
        Amount13e.Visible = False
        Amount14e.Visible = False
        Amount15e.Visible = False
        Amount16e.Visible = False
        Amount17e.Visible = False
        Amount18e.Visible = False

        Amount1f.Visible = False
        Amount2f.Visible = False
        Amount3f.Visible = False
        Amount4f.Visible = False
        Amount5f.Visible = False
        Amount6f.Visible = False
        Amount7f.Visible = False
        Amount8f.Visible = False
        Amount9f.Visible = False
        Amount10f.Visible = False
        Amount11f.Visible = False
        Amount12f.Visible = False
        Amount13f.Visible = False
        Amount14f.Visible = False
        Amount15f.Visible = False
        Amount16f.Visible = False
        Amount17f.Visible = False
        Amount18f.Visible = False

        Amount1g.Visible = False
        Amount2g.Visible = False
        Amount3g.Visible = False
        Amount4g.Visible = False
        Amount5g.Visible = False
        Amount6g.Visible = False
        Amount7g.Visible = False
        Amount8g.Visible = False
        Amount9g.Visible = False
        Amount10g.Visible = False
        Amount11g.Visible = False
        Amount12g.Visible = False
        Amount13g.Visible = False
        Amount14g.Visible = False
        Amount15g.Visible = False
        Amount16g.Visible = False
        Amount17g.Visible = False
        Amount18g.Visible = False

        Amount1h.Visible = False
        Amount2h.Visible = False
        Amount3h.Visible = False
        Amount4h.Visible = False
        Amount5h.Visible = False
        Amount6h.Visible = False
        Amount7h.Visible = False
        Amount8h.Visible = False
        Amount9h.Visible = False
        Amount10h.Visible = False
        Amount11h.Visible = False
        Amount12h.Visible = False
        Amount13h.Visible = False
        Amount14h.Visible = False
        Amount15h.Visible = False
        Amount16h.Visible = False
        Amount17h.Visible = False
        Amount18h.Visible = False

        Amount1i.Visible = False
        Amount2i.Visible = False
        Amount3i.Visible = False
        Amount4i.Visible = False
        Amount5i.Visible = False
        Amount6i.Visible = False
        Amount7i.Visible = False
        Amount8i.Visible = False
        Amount9i.Visible = False
        Amount10i.Visible = False
        Amount11i.Visible = False
        Amount12i.Visible = False
        Amount13i.Visible = False
        Amount14i.Visible = False
        Amount15i.Visible = False
        Amount16i.Visible = False
        Amount17i.Visible = False
        Amount18i.Visible = False

        Amount1j.Visible = False
        Amount2j.Visible = False
        Amount3j.Visible = False
        Amount4j.Visible = False
        Amount5j.Visible = False
        Amount6j.Visible = False
        Amount7j.Visible = False
        Amount8j.Visible = False
        Amount9j.Visible = False
        Amount10j.Visible = False
        Amount11j.Visible = False
        Amount12j.Visible = False
        Amount13j.Visible = False
        Amount14j.Visible = False
        Amount15j.Visible = False
        Amount16j.Visible = False
        Amount17j.Visible = False
        Amount18j.Visible = False
    End Sub

    ''' <summary>
    ''' Clears the whole update screen. It hides the event grid through ClearEvents, then the
    ''' headings, arrows, logo, column labels, ten player labels and scroll buttons.
    ''' </summary>
    Private Sub ClearUpdate()
        ' Reuses ClearEvents instead of repeating its 216 assignments, so a change to the grid
        ' only has to be made in that one method.
        ClearEvents()
        GameTitle.Visible = False
        GamePeriod.Visible = False
        UpArrow.Visible = False
        DownArrow.Visible = False
        LogoPicture.Visible = False
        DateLabel.Visible = False
        LocationLabel.Visible = False
        ' Column headings, one per player, ten in all.
        Player1Label.Visible = False
        Player2Label.Visible = False
        Player3Label.Visible = False
        Player4Label.Visible = False
        Player5Label.Visible = False
        Player6Label.Visible = False
        Player7Label.Visible = False
        Player8Label.Visible = False
        Player9Label.Visible = False
        Player10Label.Visible = False
        ' These scroll buttons are separate controls from the UpArrow and DownArrow hidden above,
        ' and both pairs are hidden here.
        ScrollUp.Visible = False
        ScrollDown.Visible = False
    End Sub

    ''' <summary>
    ''' Clears the report area by painting over it rather than by hiding controls. A solid lime
    ''' green rectangle covers whatever was drawn there on GraphicsChart.
    ''' </summary>
    Private Sub ClearReportArea()
        ' The rectangle starts at x 80, y 200 and measures 752 by 392, so it reaches x 832 and y
        ' 592. Anything drawn outside those bounds is left in place.
        Dim ReportBackground As New Drawing.SolidBrush(Drawing.Color.LimeGreen)
        'Draw the scroll area background
        GraphicsChart.FillRectangle(ReportBackground, 80, 200, 752, 392)
        ' The brush holds a GDI+ resource, so it is disposed straight after its single fill;
        ' otherwise each clear would leave one behind until garbage collection.
        ReportBackground.Dispose()
    End Sub

    ''' <summary>
    ''' Hides the report screen's controls. It shares the title, period, up and down arrows and logo
    ''' with ClearUpdate, and also hides the hall of fame logo, the win and loss pictures, the left
    ''' and right arrows and the print button. It does not touch the event grid or the player
    ''' labels, and the painted area is cleared separately by ClearReportArea.
    ''' </summary>
    Private Sub ClearReports()

        GameTitle.Visible = False
        GamePeriod.Visible = False
        UpArrow.Visible = False
        DownArrow.Visible = False
        LogoPicture.Visible = False
        HallOfFameLogo.Visible = False
        WinPicture.Visible = False
        LossPicture.Visible = False
        LeftArrow.Visible = False
        RightArrow.Visible = False
        PrintButton.Visible = False

    End Sub

    ''' <summary>
    ''' Shows the season setup screen and fills it in. Visibility is set before the fields are
    ''' loaded, so the same controls appear whichever branch runs below.
    ''' </summary>
    Private Sub DisplaySetUp()
        SeasonTitle.Visible = True
        SeasonPeriod.Visible = True
        Instruction1.Visible = True
        Instruction2.Visible = True
        Instruction3.Visible = True
        Instruction4.Visible = True
        LogoButton1.Visible = True
        LogoButton2.Visible = True
        LogoButton3.Visible = True
        LogoButton4.Visible = True
        LogoButton5.Visible = True
        LogoCheckBox.Visible = True
        ' Ten player name boxes, one for each PlayersNames field from Player1 to Player10.
        Player1.Visible = True
        Player2.Visible = True
        Player3.Visible = True
        Player4.Visible = True
        Player5.Visible = True
        Player6.Visible = True
        Player7.Visible = True
        Player8.Visible = True
        Player9.Visible = True
        Player10.Visible = True

        ' Both branches read or write Seasons(ActiveSeasonNo), so ActiveSeasonNo must be a valid
        ' index into Seasons even when no season exists yet.
        If (SeasonExists = True) Then
            SeasonTitle.Text = Seasons(ActiveSeasonNo).Title
            SeasonPeriod.Text = Seasons(ActiveSeasonNo).Period
            ' Only a stored value of "y" checks the box; any other value, such as "n", leaves it
            ' unchecked.
            If ((Seasons(ActiveSeasonNo).LogoOnOff) = "y") Then
                LogoCheckBox.Checked = True
            Else
                LogoCheckBox.Checked = False
            End If
            ' Each box is loaded from the field with the same number, so Player3 shows
            ' PlayersNames.Player3.
            Player1.Text = Seasons(ActiveSeasonNo).PlayersNames.Player1
            Player2.Text = Seasons(ActiveSeasonNo).PlayersNames.Player2
            Player3.Text = Seasons(ActiveSeasonNo).PlayersNames.Player3
            Player4.Text = Seasons(ActiveSeasonNo).PlayersNames.Player4
            Player5.Text = Seasons(ActiveSeasonNo).PlayersNames.Player5
            Player6.Text = Seasons(ActiveSeasonNo).PlayersNames.Player6
            Player7.Text = Seasons(ActiveSeasonNo).PlayersNames.Player7
            Player8.Text = Seasons(ActiveSeasonNo).PlayersNames.Player8
            Player9.Text = Seasons(ActiveSeasonNo).PlayersNames.Player9
            Player10.Text = Seasons(ActiveSeasonNo).PlayersNames.Player10
        Else
            ' With no season, the title and period are cleared in the Seasons record itself. The
            ' SeasonTitle and SeasonPeriod boxes are not assigned in this branch.
            Seasons(ActiveSeasonNo).Title = ""
            Seasons(ActiveSeasonNo).Period = ""
            ' A missing season starts with the logo switched on, whereas an existing season with
            ' any LogoOnOff value other than "y" starts with it off.
            LogoCheckBox.Checked = True
            ' The player boxes are blanked on screen only; PlayersNames in the record is not
            ' changed here.
            Player1.Text = ""
            Player2.Text = ""
            Player3.Text = ""
            Player4.Text = ""
            Player5.Text = ""
            Player6.Text = ""
            Player7.Text = ""
            Player8.Text = ""
            Player9.Text = ""
            Player10.Text = ""
        End If

    End Sub
End Class
