' Copies edits from a column of date pickers and location text boxes back into the event records
' of the active season, with one handler per on-screen row. The control in row n maps to
' Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - (n - 1)), so the top row shows event
' UpdateRowDisplayed and each lower row shows the next lower index. Every handler compares the
' converted control value with the stored one and writes only when they differ. A write sets the
' shared ChangeMade flag and may reveal SaveButton. Any exception along that path ends in a beep
' and a message box instead of propagating.
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Date4 sits in the fourth row, so it edits event UpdateRowDisplayed - 3; with
    ''' UpdateRowDisplayed = 10 that is event 7.
    ''' </summary>
    Private Sub Date4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date4.ValueChanged
        Try
            ' Comparing first means that setting the picker to the date already stored raises this
            ' event without marking the season as changed.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).EventDate <> DateOnly(Date4.Value) Then
                ' DateOnly is applied to the picker value both for the test and for the stored
                ' value, so the comparison and the stored date use the same form.
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).EventDate = DateOnly(Date4.Value)
                ' Nothing in these handlers clears ChangeMade, so one edit keeps the form marked
                ' as changed even if the date is later set back to its first value.
                ChangeMade = True
                ' SaveButton appears only while saving is allowed and the Save As New button is
                ' hidden; no handler here hides it again.
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            ' The Catch has no filter. An index outside Events, such as UpdateRowDisplayed = 2
            ' giving index -1 here, ends in this beep and message rather than an unhandled
            ' exception.
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Fifth row, event UpdateRowDisplayed - 4: UpdateRowDisplayed = 10 gives event 6, and any
    ''' value below 4 makes the index negative and lands in the Catch.
    ''' </summary>
    Private Sub Date5_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date5.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).EventDate <> DateOnly(Date5.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).EventDate = DateOnly(Date5.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Sixth row, event UpdateRowDisplayed - 5. The body is otherwise identical to Date4's, so a
    ''' change to the update rule has to be repeated in every one of these handlers.
    ''' </summary>
    Private Sub Date6_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date6.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).EventDate <> DateOnly(Date6.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).EventDate = DateOnly(Date6.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Seventh row, event UpdateRowDisplayed - 6; with UpdateRowDisplayed = 12 this picker edits
    ''' event 6.
    ''' </summary>
    Private Sub Date7_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date7.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).EventDate <> DateOnly(Date7.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).EventDate = DateOnly(Date7.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Eighth row, event UpdateRowDisplayed - 7; UpdateRowDisplayed must be at least 7 for this row
    ''' to reach event 0.
    ''' </summary>
    Private Sub Date8_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date8.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).EventDate <> DateOnly(Date8.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).EventDate = DateOnly(Date8.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Ninth row, event UpdateRowDisplayed - 8; with UpdateRowDisplayed = 20 it edits event 12.
    ''' </summary>
    Private Sub Date9_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date9.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).EventDate <> DateOnly(Date9.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).EventDate = DateOnly(Date9.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Tenth row, event UpdateRowDisplayed - 9; UpdateRowDisplayed = 9 makes this the picker for
    ''' event 0.
    ''' </summary>
    Private Sub Date10_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date10.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).EventDate <> DateOnly(Date10.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).EventDate = DateOnly(Date10.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Eleventh row, event UpdateRowDisplayed - 10; with UpdateRowDisplayed = 15 it edits event 5.
    ''' </summary>
    Private Sub Date11_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date11.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).EventDate <> DateOnly(Date11.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).EventDate = DateOnly(Date11.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Twelfth row, event UpdateRowDisplayed - 11; any UpdateRowDisplayed below 11 sends this
    ''' handler to the Catch on its first read.
    ''' </summary>
    Private Sub Date12_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date12.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).EventDate <> DateOnly(Date12.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).EventDate = DateOnly(Date12.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Thirteenth row, event UpdateRowDisplayed - 12; with UpdateRowDisplayed = 30 it edits event
    ''' 18.
    ''' </summary>
    Private Sub Date13_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date13.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).EventDate <> DateOnly(Date13.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).EventDate = DateOnly(Date13.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Fourteenth row, event UpdateRowDisplayed - 13; with UpdateRowDisplayed = 13 it edits event
    ''' 0.
    ''' </summary>
    Private Sub Date14_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date14.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).EventDate <> DateOnly(Date14.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).EventDate = DateOnly(Date14.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Fifteenth row, event UpdateRowDisplayed - 14; with UpdateRowDisplayed = 25 it edits event
    ''' 11.
    ''' </summary>
    Private Sub Date15_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date15.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).EventDate <> DateOnly(Date15.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).EventDate = DateOnly(Date15.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Sixteenth row, event UpdateRowDisplayed - 15; with UpdateRowDisplayed = 16 it edits event 1.
    ''' </summary>
    Private Sub Date16_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date16.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).EventDate <> DateOnly(Date16.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).EventDate = DateOnly(Date16.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Seventeenth row, event UpdateRowDisplayed - 16; with UpdateRowDisplayed = 20 it edits event
    ''' 4.
    ''' </summary>
    Private Sub Date17_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date17.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).EventDate <> DateOnly(Date17.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).EventDate = DateOnly(Date17.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Eighteenth row, offset 17: the deepest date row here, and the only one that needs
    ''' UpdateRowDisplayed of 17 or more; at 17 it edits event 0.
    ''' </summary>
    Private Sub Date18_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date18.ValueChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).EventDate <> DateOnly(Date18.Value) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).EventDate = DateOnly(Date18.Value)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid value.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Location row 1 edits event UpdateRowDisplayed itself, with no offset, so it fails only when
    ''' that index is negative or past the end of Events.
    ''' </summary>
    Private Sub Location1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Location1.TextChanged
        Try
            ' The comparison uses the StripSpaces result of the typed text.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).EventLocation <> StripSpaces(Location1.Text) Then
                ' StripSpaces is called again for the stored value rather than reusing the
                ' compared result, so it must give the same output for the same text.
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).EventLocation = StripSpaces(Location1.Text)
                ' TextChanged fires on each keystroke, so typing four letters runs this handler
                ' four times and stores each partial text; the flag is set on the first one that
                ' differs.
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            ' The message names a location, but it reports any exception from this handler,
            ' including a bad row index.
            MsgBox("This is not a valid location.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Location row 2 matches date row 2, editing event UpdateRowDisplayed - 1; with
    ''' UpdateRowDisplayed = 0 the index is -1 and the Catch runs.
    ''' </summary>
    Private Sub Location2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Location2.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).EventLocation <> StripSpaces(Location2.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).EventLocation = StripSpaces(Location2.Text)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Location row 3, event UpdateRowDisplayed - 2; with UpdateRowDisplayed = 8 it edits event 6,
    ''' the same event as the third date row.
    ''' </summary>
    Private Sub Location3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Location3.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).EventLocation <> StripSpaces(Location3.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).EventLocation = StripSpaces(Location3.Text)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Location row 4 shares its event, UpdateRowDisplayed - 3, with Date4, so a date and a
    ''' location edited in one row update the same record.
    ''' </summary>
    Private Sub Location4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Location4.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).EventLocation <> StripSpaces(Location4.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).EventLocation = StripSpaces(Location4.Text)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Location row 5, event UpdateRowDisplayed - 4; with UpdateRowDisplayed = 4 it edits event 0.
    ''' </summary>
    Private Sub Location5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Location5.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).EventLocation <> StripSpaces(Location5.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).EventLocation = StripSpaces(Location5.Text)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Location row 6, event UpdateRowDisplayed - 5; each keystroke that changes the stripped text
    ''' rewrites EventLocation of that event.
    ''' </summary>
    Private Sub Location6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Location6.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).EventLocation <> StripSpaces(Location6.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).EventLocation = StripSpaces(Location6.Text)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Location row 7, event UpdateRowDisplayed - 6; with UpdateRowDisplayed = 10 it edits event 4.
    ''' </summary>
    Private Sub Location7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Location7.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).EventLocation <> StripSpaces(Location7.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).EventLocation = StripSpaces(Location7.Text)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Location row 8, event UpdateRowDisplayed - 7; with UpdateRowDisplayed = 7 it edits event 0.
    ''' </summary>
    Private Sub Location8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Location8.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).EventLocation <> StripSpaces(Location8.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).EventLocation = StripSpaces(Location8.Text)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Location row 9, event UpdateRowDisplayed - 8, is the deepest location row here, so location
    ''' edits reach nine rows while date edits reach eighteen.
    ''' </summary>
    Private Sub Location9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Location9.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).EventLocation <> StripSpaces(Location9.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).EventLocation = StripSpaces(Location9.Text)
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.", MsgBoxStyle.OKOnly)
        End Try
    End Sub
End Class
