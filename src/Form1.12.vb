' Shows and edits the seasons held in Seasons, indexed by ActiveSeasonNo, in three modes: setup,
' update and reports. On load it checks the licence, initialises and collects the seasons, then
' opens update mode if a season exists or setup mode with a sample period if none does. Each mode
' button clears every area before drawing its own, so only the chosen mode's controls remain. The
' setup edit handlers copy control values into the active season, set ChangeMade and reveal the
' two save buttons unless SaveDisabled is set; the licence button reads ChangeMade again after its
' dialog closes.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Loads the active season's logo file into LogoPicture and frees the image it replaces,
    ''' whose file Image.FromFile keeps open. A missing or unreadable file throws to the caller.
    ''' </summary>
    Private Sub LoadLogo()
        ' The current image is held so that it is disposed only after the new one has loaded; if
        ' FromFile throws, LogoPicture keeps its old image and nothing is disposed.
        Dim OldLogo As Image = LogoPicture.Image
        LogoPicture.Image = Image.FromFile(Seasons(ActiveSeasonNo).LogoImage)
        If OldLogo IsNot Nothing Then OldLogo.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the active season's heading, logo, season arrows and player labels, then restores the
    ''' event scroll row stored in the season and redraws the event list; ActiveSeasonNo must
    ''' already index a loaded season.
    ''' </summary>
    Private Sub DisplayUpdate()

        GameTitle.Visible = True
        GameTitle.Text = Seasons(ActiveSeasonNo).Title
        GamePeriod.Visible = True
        GamePeriod.Text = Seasons(ActiveSeasonNo).Period
        ' Only a stored "y" shows the logo; "n" or any other value hides it.
        If Seasons(ActiveSeasonNo).LogoOnOff = "y" Then
            ' Visible is set before the load so that the Catch can hide it again on failure; the
            ' season's setting stays "y", so the next display tries again.
            Try
                LogoPicture.Visible = True
                LoadLogo()
            Catch
                LogoPicture.Visible = False
            End Try
        Else
            LogoPicture.Visible = False
        End If
        ' Seasons are treated as numbered 1 to NoOfSeasons: with three seasons, season 3 shows
        ' only Down, season 1 only Up and season 2 both, and a single season shows neither.
        If ActiveSeasonNo = NoOfSeasons Then
            UpArrow.Visible = False
        Else
            UpArrow.Visible = True
        End If
        If ActiveSeasonNo < 2 Then
            DownArrow.Visible = False
        Else
            DownArrow.Visible = True
        End If
        Player1Label.Text = Seasons(ActiveSeasonNo).PlayersNames.Player1
        Player2Label.Text = Seasons(ActiveSeasonNo).PlayersNames.Player2
        Player3Label.Text = Seasons(ActiveSeasonNo).PlayersNames.Player3
        Player4Label.Text = Seasons(ActiveSeasonNo).PlayersNames.Player4
        Player5Label.Text = Seasons(ActiveSeasonNo).PlayersNames.Player5
        Player6Label.Text = Seasons(ActiveSeasonNo).PlayersNames.Player6
        Player7Label.Text = Seasons(ActiveSeasonNo).PlayersNames.Player7
        Player8Label.Text = Seasons(ActiveSeasonNo).PlayersNames.Player8
        Player9Label.Text = Seasons(ActiveSeasonNo).PlayersNames.Player9
        Player10Label.Text = Seasons(ActiveSeasonNo).PlayersNames.Player10
        DateLabel.Visible = True
        LocationLabel.Visible = True
        Player1Label.Visible = True
        Player2Label.Visible = True
        Player3Label.Visible = True
        Player4Label.Visible = True
        Player5Label.Visible = True
        Player6Label.Visible = True
        Player7Label.Visible = True
        Player8Label.Visible = True
        Player9Label.Visible = True
        Player10Label.Visible = True
        ' The row is kept per season, so moving between seasons returns to each one's own scroll
        ' position.
        UpdateRowDisplayed = Seasons(ActiveSeasonNo).UpdateEventDisplayed
        ' Scrolling runs past the saved events by MaxNewEvents rows, which leaves room for new
        ' entries; e.g. with 20 events and MaxNewEvents of 5, ScrollDown stays until the row
        ' reaches 25.
        If UpdateRowDisplayed >= Seasons(ActiveSeasonNo).NoOfEvents + MaxNewEvents Then
            ScrollDown.Visible = False
        Else
            ScrollDown.Visible = True
        End If
        ' ScrollUp appears only once the view has moved past row 1.
        If UpdateRowDisplayed > 1 Then
            ScrollUp.Visible = True
        Else
            ScrollUp.Visible = False
        End If
        ' Clearing first keeps rows from the previous season or scroll position from showing
        ' alongside the new ones.
        ClearEvents()
        DisplayEvents()

    End Sub

    ''' <summary>
    ''' Shows the same heading, logo and season arrows as DisplayUpdate, adds the left and right
    ''' arrows and the print button, then clears the report area and draws the report chosen by
    ''' ReportNo.
    ''' </summary>
    Private Sub DisplayReports()

        GameTitle.Visible = True
        GameTitle.Text = Seasons(ActiveSeasonNo).Title
        GamePeriod.Visible = True
        GamePeriod.Text = Seasons(ActiveSeasonNo).Period
        If Seasons(ActiveSeasonNo).LogoOnOff = "y" Then
            Try
                LogoPicture.Visible = True
                LoadLogo()
            Catch
                LogoPicture.Visible = False
            End Try
        Else
            LogoPicture.Visible = False
        End If
        If ActiveSeasonNo = NoOfSeasons Then
            UpArrow.Visible = False
        Else
            UpArrow.Visible = True
        End If
        If ActiveSeasonNo < 2 Then
            DownArrow.Visible = False
        Else
            DownArrow.Visible = True
        End If
        LeftArrow.Visible = True
        RightArrow.Visible = True
        ' The button is shown only when a printer is installed; this method never hides it, so
        ' without a printer it stays as the clearing routines left it.
        If PrinterInstalled = True Then PrintButton.Visible = True
        ' These three pictures are hidden first and shown again only for report 8, so moving to
        ' any other report removes them.
        HallOfFameLogo.Visible = False
        WinPicture.Visible = False
        LossPicture.Visible = False
        ' A ReportNo outside 1 to 8 matches no branch: the report area is not cleared and no
        ' report is drawn.
        If ReportNo = 1 Then
            ClearReportArea()
            DisplayReport1()
        ElseIf ReportNo = 2 Then
            ClearReportArea()
            ' Report 2 takes its starting row from the season before drawing, as the update view
            ' does with its event row.
            ReportRowDisplayed = Seasons(ActiveSeasonNo).ReportEventDisplayed
            DisplayReport2()
        ElseIf ReportNo = 3 Then
            ClearReportArea()
            DisplayReport3()
        ElseIf ReportNo = 4 Then
            ClearReportArea()
            DisplayReport4()
        ElseIf ReportNo = 5 Then
            ClearReportArea()
            DisplayReport5()
        ElseIf ReportNo = 6 Then
            ClearReportArea()
            DisplayReport6()
        ElseIf ReportNo = 7 Then
            ClearReportArea()
            DisplayReport7()
        ElseIf ReportNo = 8 Then
            ClearReportArea()
            HallOfFameLogo.Visible = True
            WinPicture.Visible = True
            LossPicture.Visible = True
            DisplayReport8()
        End If

    End Sub

    ''' <summary>
    ''' The licence check and initialisation run before the seasons are collected, and GameMode is
    ''' set before each display call, so it already names the mode being shown.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CheckLicence()
        Initialise()
        CollectSeasonsDetails()
        If SeasonExists = True Then
            GameMode = "Update"
            DisplayUpdate()
        Else
            GameMode = "Setup"
            ' Setting the text raises SeasonPeriod_TextChanged, which may store it in the active
            ' season and set ChangeMade; the next line writes the sample into Seasons(0) directly.
            SeasonPeriod.Text = "e.g. January - June 2007"
            Seasons(0).Period = "e.g. January - June 2007"
            DisplaySetUp()
        End If

    End Sub

    ''' <summary>
    ''' Any exception, including one from creating or showing the Licence dialog, ends in Abort with
    ''' a system-file message.
    ''' </summary>
    Private Sub LicenceButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicenceButton.Click

        Try
            ' Set before the dialog opens, so it is already True while the dialog runs.
            LicenceButtonPressed = True
            Dim EnterLicence As New Licence
            EnterLicence.ShowDialog()
            ' The dialog's outcome is read from ValidLicence after ShowDialog returns; if it is
            ' not True, the button stays visible and nothing else changes.
            If ValidLicence = True Then
                LicenceButton.Visible = False
                ' A licence accepted while changes are pending reveals the save buttons at once
                ' instead of waiting for the next edit.
                If ChangeMade = True Then
                    ' Save needs at least one existing season and Save As New a free slot below
                    ' MaxSeasons; with none saved only Save As New shows, and at MaxSeasons only
                    ' Save.
                    If NoOfSeasons > 0 Then SaveButton.Visible = True
                    If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
                End If
            End If
        Catch
            Abort("A system file is either missing or corrupted.")
        End Try

    End Sub

    Private Sub SeasonTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeasonTitle.TextChanged

        ' The raw box text is compared with the stored value, so filling the box from the season
        ' leaves ChangeMade alone; because the StripSpaces result is what gets stored, text that
        ' StripSpaces alters differs again on every later TextChanged and marks a change each
        ' time.
        If Seasons(ActiveSeasonNo).Title <> SeasonTitle.Text Then
            Seasons(ActiveSeasonNo).Title = StripSpaces(SeasonTitle.Text)
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
        End If

    End Sub

    Private Sub SeasonPeriod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeasonPeriod.TextChanged

        ' Same compare-then-store rule as the title: the raw box text is checked and the
        ' StripSpaces result is stored.
        If Seasons(ActiveSeasonNo).Period <> SeasonPeriod.Text Then
            Seasons(ActiveSeasonNo).Period = StripSpaces(SeasonPeriod.Text)
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Buttons 1 to 4 each point the season at a fixed file joined directly onto RootFileDirectory,
    ''' so that path must end with a separator; picking the logo already in use still marks a
    ''' change.
    ''' </summary>
    Private Sub LogoButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoButton1.Click

        ChangeMade = True
        If SaveDisabled = False Then
            If NoOfSeasons > 0 Then SaveButton.Visible = True
            If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
        End If
        ' The file is not opened here; a missing file only comes to light when LoadLogo throws and
        ' the logo is hidden.
        Seasons(ActiveSeasonNo).LogoImage = (RootFileDirectory + "Logo1.jpg")

    End Sub

    Private Sub LogoButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoButton2.Click

        ChangeMade = True
        If SaveDisabled = False Then
            If NoOfSeasons > 0 Then SaveButton.Visible = True
            If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
        End If
        Seasons(ActiveSeasonNo).LogoImage = (RootFileDirectory + "Logo2.jpg")

    End Sub

    Private Sub LogoButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoButton3.Click

        ChangeMade = True
        If SaveDisabled = False Then
            If NoOfSeasons > 0 Then SaveButton.Visible = True
            If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
        End If
        Seasons(ActiveSeasonNo).LogoImage = (RootFileDirectory + "Logo3.jpg")

    End Sub

    Private Sub LogoButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoButton4.Click

        ChangeMade = True
        If SaveDisabled = False Then
            If NoOfSeasons > 0 Then SaveButton.Visible = True
            If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
        End If
        Seasons(ActiveSeasonNo).LogoImage = (RootFileDirectory + "Logo4.jpg")

    End Sub

    ''' <summary>
    ''' The change is marked and the save buttons shown before the dialog opens, so cancelling it
    ''' still leaves ChangeMade set.
    ''' </summary>
    Private Sub LogoButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoButton5.Click

        Try
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
            If OpenLogoFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The chosen file is opened for input on file number 1 and closed again only to
                ' show it can be read; if FileOpen fails, LogoImage keeps its old value and the
                ' message box appears.
                FileOpen(1, OpenLogoFileDialog.FileName, OpenMode.Input)
                Seasons(ActiveSeasonNo).LogoImage = OpenLogoFileDialog.FileName
                FileClose(1)
            End If
        Catch
            MsgBox("Logo image specified can not be opened.")
        End Try

    End Sub

    Private Sub LogoCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoCheckBox.CheckedChanged

        ' Only a real change between the stored flag and the box marks a change, so checking the
        ' box to match the season leaves ChangeMade alone; a stored value other than "y" or "n"
        ' matches neither branch and is never replaced.
        If Seasons(ActiveSeasonNo).LogoOnOff = "n" And LogoCheckBox.Checked = True Then
            Seasons(ActiveSeasonNo).LogoOnOff = "y"c
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
        ElseIf Seasons(ActiveSeasonNo).LogoOnOff = "y" And LogoCheckBox.Checked = False Then
            Seasons(ActiveSeasonNo).LogoOnOff = "n"c
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each of the ten player handlers follows the title handler's rule for its own name slot.
    ''' </summary>
    Private Sub Player1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Player1.TextChanged

        If Seasons(ActiveSeasonNo).PlayersNames.Player1 <> Player1.Text Then
            Seasons(ActiveSeasonNo).PlayersNames.Player1 = StripSpaces(Player1.Text)
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
        End If

    End Sub

    Private Sub Player2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Player2.TextChanged

        If Seasons(ActiveSeasonNo).PlayersNames.Player2 <> Player2.Text Then
            Seasons(ActiveSeasonNo).PlayersNames.Player2 = StripSpaces(Player2.Text)
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
        End If

    End Sub

    Private Sub Player3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Player3.TextChanged

        If Seasons(ActiveSeasonNo).PlayersNames.Player3 <> Player3.Text Then
            Seasons(ActiveSeasonNo).PlayersNames.Player3 = StripSpaces(Player3.Text)
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
        End If

    End Sub

    Private Sub Player4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Player4.TextChanged

        If Seasons(ActiveSeasonNo).PlayersNames.Player4 <> Player4.Text Then
            Seasons(ActiveSeasonNo).PlayersNames.Player4 = StripSpaces(Player4.Text)
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
        End If

    End Sub

    Private Sub Player5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Player5.TextChanged

        If Seasons(ActiveSeasonNo).PlayersNames.Player5 <> Player5.Text Then
            Seasons(ActiveSeasonNo).PlayersNames.Player5 = StripSpaces(Player5.Text)
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
        End If

    End Sub

    Private Sub Player6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Player6.TextChanged

        If Seasons(ActiveSeasonNo).PlayersNames.Player6 <> Player6.Text Then
            Seasons(ActiveSeasonNo).PlayersNames.Player6 = StripSpaces(Player6.Text)
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
        End If

    End Sub

    Private Sub Player7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Player7.TextChanged

        If Seasons(ActiveSeasonNo).PlayersNames.Player7 <> Player7.Text Then
            Seasons(ActiveSeasonNo).PlayersNames.Player7 = StripSpaces(Player7.Text)
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
        End If

    End Sub

    Private Sub Player8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Player8.TextChanged

        If Seasons(ActiveSeasonNo).PlayersNames.Player8 <> Player8.Text Then
            Seasons(ActiveSeasonNo).PlayersNames.Player8 = StripSpaces(Player8.Text)
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
        End If

    End Sub

    Private Sub Player9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Player9.TextChanged

        If Seasons(ActiveSeasonNo).PlayersNames.Player9 <> Player9.Text Then
            Seasons(ActiveSeasonNo).PlayersNames.Player9 = StripSpaces(Player9.Text)
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
        End If

    End Sub

    Private Sub Player10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Player10.TextChanged

        If Seasons(ActiveSeasonNo).PlayersNames.Player10 <> Player10.Text Then
            Seasons(ActiveSeasonNo).PlayersNames.Player10 = StripSpaces(Player10.Text)
            ChangeMade = True
            If SaveDisabled = False Then
                If NoOfSeasons > 0 Then SaveButton.Visible = True
                If NoOfSeasons < MaxSeasons Then SaveAsNewButton.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' GameMode is set first, then setup, update and both report areas are cleared, so switching
    ''' modes never leaves the previous mode's controls on screen.
    ''' </summary>
    Private Sub SetupButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupButton.Click

        GameMode = "Setup"
        ClearSetup()
        ClearUpdate()
        ClearReportArea()
        ClearReports()
        DisplaySetUp()

    End Sub

    ''' <summary>
    ''' Same clearing order as SetupButton_Click, ending with the update view of the active season.
    ''' </summary>
    Private Sub UpdateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateButton.Click

        GameMode = "Update"
        ClearSetup()
        ClearUpdate()
        ClearReportArea()
        ClearReports()
        DisplayUpdate()

    End Sub

    ''' <summary>
    ''' Same clearing order as the other mode buttons; DisplayReports then draws whichever report
    ''' ReportNo selects.
    ''' </summary>
    Private Sub ReportsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportsButton.Click

        GameMode = "Reports"
        ClearSetup()
        ClearUpdate()
        ClearReportArea()
        ClearReports()
        ' Mono repaints the places of the controls just hidden on its next pass; letting that
        ' pass run first keeps it from painting over the report.
        Application.DoEvents()
        DisplayReports()

    End Sub

End Class
