' Handles saving seasons and moving between seasons, reports, event rows and event dates. Saving
' turns the active entry of Seasons into comma-separated lines tagged 1 for identity, 2 for player
' names and 3 for each non-blank event. Each line goes through EncryptionModule.EncryptString into
' SeasonFileN.dat, and then CollectSeasonsDetails is called. Saving as new writes only the
' identity and names lines to a file for a new season number. The season arrows step
' ActiveSeasonNo and restore that season's stored scroll rows, the report arrows cycle ReportNo
' round a wrapping carousel, and the scroll buttons move the shown row. The date pickers write
' edits into the events under the current row, with ChangeMade, SaveDisabled, GameMode and the
' button visibilities as the state these handlers share.
Imports Microsoft.VisualBasic
Imports System
Imports System.IO.File
Imports System.IO
Imports System.data
Imports System.data.oledb
Imports System.Messaging
Imports System.Configuration.Install
Imports System.DirectoryServices
Imports System.Reflection

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Overwrites the active season's file from memory. It returns quietly when SaveDisabled is set
    ''' or validation fails, and any exception while writing goes to Abort.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Try
            If SaveDisabled = True Then
                Exit Sub
            End If
            ' Reset first so the save goes ahead only when ValidateSetup and ValidateUpdate leave
            ' ChangeValid True in this call, not because of a True left over from an earlier one.
            ChangeValid = False
            ValidateSetup()
            ValidateUpdate()
            If ChangeValid = False Then
                Exit Sub
            End If
            Dim i, x, y As Integer
            Dim t As String
            'save the scoresheet identity details
            Dim FS As String
            ' The file name comes from ActiveSeasonNo, so season 3 writes SeasonFile3.dat.
            ' OpenMode.Output replaces whatever the file held before.
            FS = RootFileDirectory + "SeasonFile" + Convert.ToString(ActiveSeasonNo) + ".dat"
            FileOpen(1, FS, OpenMode.Output)
            ' Record 1 holds title, period, logo image and logo switch. Every field, the last
            ' included, is followed by a comma.
            t = "1," + Seasons(ActiveSeasonNo).Title + "," + Seasons(ActiveSeasonNo).Period + "," + Seasons(ActiveSeasonNo).LogoImage + "," + Seasons(ActiveSeasonNo).LogoOnOff + ","
            PrintLine(1, EncryptionModule.EncryptString(t))
            'save the player names
            t = "2," + Seasons(ActiveSeasonNo).PlayersNames.Player1 + "," +
                Seasons(ActiveSeasonNo).PlayersNames.Player2 + "," +
                Seasons(ActiveSeasonNo).PlayersNames.Player3 + "," +
                Seasons(ActiveSeasonNo).PlayersNames.Player4 + "," +
                Seasons(ActiveSeasonNo).PlayersNames.Player5 + "," +
                Seasons(ActiveSeasonNo).PlayersNames.Player6 + "," +
                Seasons(ActiveSeasonNo).PlayersNames.Player7 + "," +
                Seasons(ActiveSeasonNo).PlayersNames.Player8 + "," +
                Seasons(ActiveSeasonNo).PlayersNames.Player9 + "," +
                Seasons(ActiveSeasonNo).PlayersNames.Player10 + ","
            PrintLine(1, EncryptionModule.EncryptString(t))
            'save the events
            If Seasons(ActiveSeasonNo).NoOfEvents + MaxNewEvents >= MaxEvents Then
                ' Rows past the counted events, up to MaxNewEvents more, may hold new entries, so
                ' they are scanned too, capped at MaxEvents. E.g. NoOfEvents 12 and MaxNewEvents 5
                ' with MaxEvents 100 give y = 17, while NoOfEvents 98 gives 103, so y = 100.
                y = MaxEvents
            Else
                y = Seasons(ActiveSeasonNo).NoOfEvents + MaxNewEvents
            End If
            For x = 1 To y
                ' A row is skipped only when its location and all ten amounts are blank after
                ' StripSpaces. EventDate is not tested, so a row holding only a date is not
                ' written.
                If StripSpaces(Seasons(ActiveSeasonNo).Events(x).EventLocation).Length = 0 And _
                    StripSpaces(Seasons(ActiveSeasonNo).Events(x).Player1Amount).Length = 0 And _
                    StripSpaces(Seasons(ActiveSeasonNo).Events(x).Player2Amount).Length = 0 And _
                    StripSpaces(Seasons(ActiveSeasonNo).Events(x).Player3Amount).Length = 0 And _
                    StripSpaces(Seasons(ActiveSeasonNo).Events(x).Player4Amount).Length = 0 And _
                    StripSpaces(Seasons(ActiveSeasonNo).Events(x).Player5Amount).Length = 0 And _
                    StripSpaces(Seasons(ActiveSeasonNo).Events(x).Player6Amount).Length = 0 And _
                    StripSpaces(Seasons(ActiveSeasonNo).Events(x).Player7Amount).Length = 0 And _
                    StripSpaces(Seasons(ActiveSeasonNo).Events(x).Player8Amount).Length = 0 And _
                    StripSpaces(Seasons(ActiveSeasonNo).Events(x).Player9Amount).Length = 0 And _
                    StripSpaces(Seasons(ActiveSeasonNo).Events(x).Player10Amount).Length = 0 Then
                Else
                    'write out details of the event if there is one
                    t = "3,"
                    ' Record 3 holds date, location and the ten amounts in player order, matching
                    ' the order of the names in record 2.
                    t = t + Seasons(ActiveSeasonNo).Events(x).EventDate + ","
                    t = t + Seasons(ActiveSeasonNo).Events(x).EventLocation + ","
                    t = t + Seasons(ActiveSeasonNo).Events(x).Player1Amount + ","
                    t = t + Seasons(ActiveSeasonNo).Events(x).Player2Amount + ","
                    t = t + Seasons(ActiveSeasonNo).Events(x).Player3Amount + ","
                    t = t + Seasons(ActiveSeasonNo).Events(x).Player4Amount + ","
                    t = t + Seasons(ActiveSeasonNo).Events(x).Player5Amount + ","
                    t = t + Seasons(ActiveSeasonNo).Events(x).Player6Amount + ","
                    t = t + Seasons(ActiveSeasonNo).Events(x).Player7Amount + ","
                    t = t + Seasons(ActiveSeasonNo).Events(x).Player8Amount + ","
                    t = t + Seasons(ActiveSeasonNo).Events(x).Player9Amount + ","
                    t = t + Seasons(ActiveSeasonNo).Events(x).Player10Amount + ","
                    PrintLine(1, EncryptionModule.EncryptString(t))
                End If
            Next
            FileClose(1)
            ' Once the file is closed, the form counts as unchanged and both save buttons are
            ' hidden until an edit shows them again.
            ChangeMade = False
            SaveButton.Visible = False
            SaveAsNewButton.Visible = False
            'recollect the details as the save segments need to be ordered before display, which is done automatically in this process
            i = ActiveSeasonNo
            CollectSeasonsDetails()
            ' The index kept in i is written back, so the same season stays active whatever
            ' CollectSeasonsDetails leaves in ActiveSeasonNo.
            ActiveSeasonNo = i
        Catch
            Abort("A system file is either missing or corrupted.")
        End Try
    End Sub

    ''' <summary>
    ''' Creates another season file from the active season's identity and player names. No event
    ''' records are written, so the new season starts without the active season's events.
    ''' </summary>
    Private Sub SaveAsNewButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsNewButton.Click
        Try
            If SaveDisabled = True Then
                Exit Sub
            End If
            ChangeValid = False
            ValidateSetup()
            ValidateUpdate()
            If ChangeValid = False Then
                Exit Sub
            End If
            ' Reaching MaxSeasons refuses the copy and leaves before NoOfSeasons changes.
            If NoOfSeasons = MaxSeasons Then
                MsgBox("The maximum number of seasons, which is " & MaxSeasons & ", has been reached.")
                Exit Sub
            Else
                'save the scoresheet identity details
                Dim t As String
                Dim FS As String
                ' The count is raised before the file name is built, so with 4 seasons the copy
                ' becomes SeasonFile5.dat, which is season 5.
                NoOfSeasons = NoOfSeasons + 1
                FS = RootFileDirectory + "SeasonFile" + Convert.ToString(NoOfSeasons) + ".dat"
                FileOpen(1, FS, OpenMode.Output)
                t = "1," + Seasons(ActiveSeasonNo).Title + "," + Seasons(ActiveSeasonNo).Period + "," + Seasons(ActiveSeasonNo).LogoImage + "," + Seasons(ActiveSeasonNo).LogoOnOff + ","
                PrintLine(1, EncryptionModule.EncryptString(t))
                'save the player names
                t = "2," + Seasons(ActiveSeasonNo).PlayersNames.Player1 + "," +
                     Seasons(ActiveSeasonNo).PlayersNames.Player2 + "," +
                     Seasons(ActiveSeasonNo).PlayersNames.Player3 + "," +
                     Seasons(ActiveSeasonNo).PlayersNames.Player4 + "," +
                     Seasons(ActiveSeasonNo).PlayersNames.Player5 + "," +
                     Seasons(ActiveSeasonNo).PlayersNames.Player6 + "," +
                     Seasons(ActiveSeasonNo).PlayersNames.Player7 + "," +
                     Seasons(ActiveSeasonNo).PlayersNames.Player8 + "," +
                     Seasons(ActiveSeasonNo).PlayersNames.Player9 + "," +
                     Seasons(ActiveSeasonNo).PlayersNames.Player10 + ","
                PrintLine(1, EncryptionModule.EncryptString(t))
                FileClose(1)
            End If
            ' These steps run only after a file was written, since the 50-season cap leaves the
            ' handler above. Afterwards the last season, which is the new one, becomes active.
            ChangeMade = False
            SaveButton.Visible = False
            SaveAsNewButton.Visible = False
            'recollect the details as the save segments need to be ordered before display, which is done automatically in this process
            CollectSeasonsDetails()
            ActiveSeasonNo = NoOfSeasons
        Catch
            Abort("A system file is either missing or corrupted.")
        End Try
    End Sub

    ''' <summary>
    ''' Moves to the next season. No bound is checked here, so the handler relies on UpArrow being
    ''' hidden once ActiveSeasonNo reaches NoOfSeasons.
    ''' </summary>
    Private Sub UpArrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpArrow.Click
        ActiveSeasonNo = ActiveSeasonNo + 1
        ' Each season keeps its own scroll positions for the update grid and for report 2, and
        ' these are copied back into the shared row variables here.
        UpdateRowDisplayed = Seasons(ActiveSeasonNo).UpdateEventDisplayed
        ReportRowDisplayed = Seasons(ActiveSeasonNo).ReportEventDisplayed
        If ActiveSeasonNo = NoOfSeasons Then
            UpArrow.Visible = False
        Else
            UpArrow.Visible = True
        End If
        ' DownArrow shows from season 2 upward. E.g. with 3 seasons, moving from 1 to 2 shows both
        ' arrows, and moving from 2 to 3 hides UpArrow.
        If ActiveSeasonNo < 2 Then
            DownArrow.Visible = False
        Else
            DownArrow.Visible = True
        End If
        ' All three areas are cleared before the redraw. GameMode then picks which one is
        ' refilled, and any mode other than Update shows reports.
        ClearSetup()
        ClearUpdate()
        ClearReports()
        If GameMode = "Update" Then
            DisplayUpdate()
        Else
            ' As in ReportsButton_Click: Mono's repaint of the hidden controls runs first.
            Application.DoEvents()
            DisplayReports()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of UpArrow_Click, with the same visibility rules and redraw, stepping one season
    ''' down. It relies on DownArrow being hidden at season 1.
    ''' </summary>
    Private Sub DownArrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DownArrow.Click
        ActiveSeasonNo = ActiveSeasonNo - 1
        UpdateRowDisplayed = Seasons(ActiveSeasonNo).UpdateEventDisplayed
        ReportRowDisplayed = Seasons(ActiveSeasonNo).ReportEventDisplayed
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
        ClearSetup()
        ClearUpdate()
        ClearReports()
        If GameMode = "Update" Then
            DisplayUpdate()
        Else
            ' As in ReportsButton_Click: Mono's repaint of the hidden controls runs first.
            Application.DoEvents()
            DisplayReports()
        End If
    End Sub

    ''' <summary>
    ''' Steps ReportNo back with wraparound and shows that report, with the arrows showing images of
    ''' its neighbours. E.g. with NoOfReports 8 and ReportNo 1, ReportNo becomes 8, the left arrow
    ''' shows Report7.jpg and the right arrow Report1.jpg.
    ''' </summary>
    Private Sub LeftArrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LeftArrow.Click
        Try
            Dim LeftValue As Integer
            Dim RightValue As Integer
            ReportNo = ReportNo - 1
            If ReportNo < 1 Then
                ReportNo = NoOfReports
            End If
            LeftValue = ReportNo - 1
            If LeftValue < 1 Then
                LeftValue = NoOfReports
            End If
            RightValue = ReportNo + 1
            If RightValue > NoOfReports Then
                RightValue = 1
            End If
            Dim graphicDetails As String
            graphicDetails = "Report" + System.Convert.ToString(LeftValue) + ".jpg"
            ' The old image is disposed only after its replacement is assigned. Bitmap.FromFile
            ' keeps its file open until the image is disposed, so this also releases the previous
            ' file.
            Dim oldImage As System.Drawing.Image = LeftArrow.Image
            LeftArrow.Image = System.Drawing.Bitmap.FromFile(RootFileDirectory + graphicDetails)
            If Not oldImage Is Nothing Then oldImage.Dispose()
            graphicDetails = "Report" + System.Convert.ToString(RightValue) + ".jpg"
            oldImage = RightArrow.Image
            RightArrow.Image = System.Drawing.Bitmap.FromFile(RootFileDirectory + graphicDetails)
            If Not oldImage Is Nothing Then oldImage.Dispose()
            ' The scroll buttons and the three pictures are hidden first, and only reports 2 and 8
            ' show any of them again.
            ScrollDown.Visible = False
            ScrollUp.Visible = False
            HallOfFameLogo.Visible = False
            WinPicture.Visible = False
            LossPicture.Visible = False
            ' As in ReportsButton_Click: Mono's repaint of the hidden controls runs first.
            Application.DoEvents()
            ' Report 1 leaves early, and the rest pick one branch each. A ReportNo above 8 clears
            ' and draws nothing.
            If ReportNo = 1 Then
                ClearReportArea()
                DisplayReport1()
                Exit Sub
            End If
            If ReportNo = 2 Then
                ClearReportArea()
                ' Report 2 restores the active season's stored row. ScrollDown hides at the last
                ' event and ScrollUp shows above row 1, so row 4 of 10 events shows both.
                ReportRowDisplayed = Seasons(ActiveSeasonNo).ReportEventDisplayed
                If ReportRowDisplayed = Seasons(ActiveSeasonNo).NoOfEvents Then
                    ScrollDown.Visible = False
                Else
                    ScrollDown.Visible = True
                End If
                If ReportRowDisplayed > 1 Then
                    ScrollUp.Visible = True
                Else
                    ScrollUp.Visible = False
                End If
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
        Catch
            Abort("A system file is either missing or corrupted.")
        End Try
    End Sub

    ''' <summary>
    ''' Same as LeftArrow_Click but steps forward, with ReportNo above NoOfReports wrapping to 1.
    ''' E.g. from 8 of 8 it shows report 1, with Report8.jpg on the left arrow and Report2.jpg on
    ''' the right.
    ''' </summary>
    Private Sub RightArrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RightArrow.Click
        'move right
        Try
            Dim LeftValue As Integer
            Dim RightValue As Integer
            ReportNo = ReportNo + 1
            If ReportNo > NoOfReports Then
                ReportNo = 1
            End If
            LeftValue = ReportNo - 1
            If LeftValue < 1 Then
                LeftValue = NoOfReports
            End If
            RightValue = ReportNo + 1
            If RightValue > NoOfReports Then
                RightValue = 1
            End If
            Dim graphicDetails As String
            graphicDetails = "Report" + System.Convert.ToString(LeftValue) + ".jpg"
            Dim oldImage As System.Drawing.Image = LeftArrow.Image
            LeftArrow.Image = System.Drawing.Bitmap.FromFile(RootFileDirectory + graphicDetails)
            If Not oldImage Is Nothing Then oldImage.Dispose()
            graphicDetails = "Report" + System.Convert.ToString(RightValue) + ".jpg"
            oldImage = RightArrow.Image
            RightArrow.Image = System.Drawing.Bitmap.FromFile(RootFileDirectory + graphicDetails)
            If Not oldImage Is Nothing Then oldImage.Dispose()
            ScrollDown.Visible = False
            ScrollUp.Visible = False
            HallOfFameLogo.Visible = False
            WinPicture.Visible = False
            LossPicture.Visible = False
            ' As in ReportsButton_Click: Mono's repaint of the hidden controls runs first.
            Application.DoEvents()
            If ReportNo = 1 Then
                ClearReportArea()
                DisplayReport1()
                Exit Sub
            End If
            If ReportNo = 2 Then
                ClearReportArea()
                ReportRowDisplayed = Seasons(ActiveSeasonNo).ReportEventDisplayed
                If ReportRowDisplayed = Seasons(ActiveSeasonNo).NoOfEvents Then
                    ScrollDown.Visible = False
                Else
                    ScrollDown.Visible = True
                End If
                If ReportRowDisplayed > 1 Then
                    ScrollUp.Visible = True
                Else
                    ScrollUp.Visible = False
                End If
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
        Catch
            Abort("A system file is either missing or corrupted.")
        End Try
    End Sub

    ''' <summary>
    ''' Moves the shown row down by one in the view that GameMode selects. The new row is stored in
    ''' the active season so it survives season changes.
    ''' </summary>
    Private Sub ScrollDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScrollDown.Click
        If GameMode = "Update" Then
            UpdateRowDisplayed = UpdateRowDisplayed + 1
            Seasons(ActiveSeasonNo).UpdateEventDisplayed = UpdateRowDisplayed
            ' In Update mode the grid can reach blank rows past the events. With 10 events and
            ' MaxNewEvents 5, ScrollDown hides at row 15.
            If UpdateRowDisplayed >= Seasons(ActiveSeasonNo).NoOfEvents + MaxNewEvents Then
                ScrollDown.Visible = False
            Else
                ScrollDown.Visible = True
            End If
            If UpdateRowDisplayed > 1 Then
                ScrollUp.Visible = True
            Else
                ScrollUp.Visible = False
            End If
            ClearEvents()
            DisplayEvents()
        Else
            ' In report mode the limit is the last stored event, so with 10 events ScrollDown
            ' hides at row 10 before report 2 is redrawn.
            ScrollDown.Visible = False
            ScrollUp.Visible = False
            ReportRowDisplayed = ReportRowDisplayed + 1
            Seasons(ActiveSeasonNo).ReportEventDisplayed = ReportRowDisplayed
            If ReportRowDisplayed = Seasons(ActiveSeasonNo).NoOfEvents Then
                ScrollDown.Visible = False
            Else
                ScrollDown.Visible = True
            End If
            If ReportRowDisplayed > 1 Then
                ScrollUp.Visible = True
            Else
                ScrollUp.Visible = False
            End If
            DisplayReport2()
        End If
    End Sub

    ''' <summary>
    ''' Reverse of ScrollDown_Click, using the same limits. ScrollUp hides when the row returns to
    ''' 1.
    ''' </summary>
    Private Sub ScrollUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScrollUp.Click
        If GameMode = "Update" Then
            UpdateRowDisplayed = UpdateRowDisplayed - 1
            Seasons(ActiveSeasonNo).UpdateEventDisplayed = UpdateRowDisplayed
            If UpdateRowDisplayed >= Seasons(ActiveSeasonNo).NoOfEvents + MaxNewEvents Then
                ScrollDown.Visible = False
            Else
                ScrollDown.Visible = True
            End If
            If UpdateRowDisplayed > 1 Then
                ScrollUp.Visible = True
            Else
                ScrollUp.Visible = False
            End If
            ClearEvents()
            DisplayEvents()
        Else
            ScrollDown.Visible = False
            ScrollUp.Visible = False
            ReportRowDisplayed = ReportRowDisplayed - 1
            Seasons(ActiveSeasonNo).ReportEventDisplayed = ReportRowDisplayed
            If ReportRowDisplayed = Seasons(ActiveSeasonNo).NoOfEvents Then
                ScrollDown.Visible = False
            Else
                ScrollDown.Visible = True
            End If
            If ReportRowDisplayed > 1 Then
                ScrollUp.Visible = True
            Else
                ScrollUp.Visible = False
            End If
            DisplayReport2()
        End If
    End Sub

    ''' <summary>
    ''' Date1 edits the event at UpdateRowDisplayed, Date2 the one before it and Date3 the one two
    ''' before. E.g. at row 7 they map to events 7, 6 and 5.
    ''' </summary>
    Private Sub Date1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date1.ValueChanged
        Try
            ' Only a date that differs from the stored one marks a change. Setting the picker to
            ' the value already stored leaves ChangeMade and the save button alone.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).EventDate <> DateOnly(Date1.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).EventDate = DateOnly(Date1.Value)
                ChangeMade = True
                ' SaveButton stays hidden while saving is disabled or while SaveAsNewButton is
                ' visible.
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
            Exit Sub
        Catch
            ' Exceptions here, such as an index outside Events, give a beep and a message instead
            ' of Abort, and the stored date is left as it was.
            Beep()
            MsgBox("This is not a valid value.")
        End Try
    End Sub

    ''' <summary>
    ''' Same as Date1_ValueChanged, but for the event at UpdateRowDisplayed - 1.
    ''' </summary>
    Private Sub Date2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date2.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).EventDate <> DateOnly(Date2.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).EventDate = DateOnly(Date2.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
            Exit Sub
        Catch
            Beep()
            MsgBox("This is not a valid value.")
        End Try
    End Sub

    ''' <summary>
    ''' Same as Date1_ValueChanged, but for the event at UpdateRowDisplayed - 2. When that index
    ''' falls outside Events, the Catch reports the value as invalid.
    ''' </summary>
    Private Sub Date3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date3.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).EventDate <> DateOnly(Date3.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).EventDate = DateOnly(Date3.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
            Exit Sub
        Catch
            Beep()
            MsgBox("This is not a valid value.")
        End Try
    End Sub

End Class
