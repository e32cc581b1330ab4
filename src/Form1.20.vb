' Handles edits to two columns of amount boxes: f boxes 13 to 18 write Player6Amount, and g boxes
' 1 to 16 write Player7Amount, both on events of the season at ActiveSeasonNo. Each handler picks
' its event by counting back from UpdateRowDisplayed, copies the box text into that event and
' raises the shared ChangeMade flag. It then shows SaveButton, but only while SaveDisabled is
' False and SaveAsNewButton is hidden, so those two must be set before the user types. Any
' exception inside a handler becomes a beep and a message box and does not propagate.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Drawing.Image
Imports Microsoft.Win32
Imports System.Configuration.Install
Imports System.Windows.Forms.DataGridBoolColumn
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Players 6 & 7 sections"

    ''' <summary>
    ''' Box n of a column edits the event n minus 1 rows before UpdateRowDisplayed, so the boxes run
    ''' backwards through the events. Here, with UpdateRowDisplayed = 20, box 13 writes Events(8),
    ''' and UpdateRowDisplayed must be at least 12 for that index to exist.
    ''' </summary>
    Private Sub Amount13f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount13f.TextChanged
        Try
            ' Leaving when the stored amount already equals the text means that setting the box to
            ' the value it holds does not mark the season as changed or reveal the save button.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player6Amount = Amount13f.Text Then Exit Sub
            ' A lone minus sign is what the box holds while a negative amount is being typed, so
            ' the stored amount is left untouched until digits follow.
            If Amount13f.Text = "-" Then Exit Sub
            ' The text is stored straight into the event's amount field. If that field cannot take
            ' the text, the exception goes to the Catch and the earlier value stays in place.
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player6Amount = Amount13f.Text
            ' The flag is set before the save-button checks, so the edit is recorded even when the
            ' button stays hidden.
            ChangeMade = True
            ' While saving is disabled, the change is still flagged but no save button is offered.
            If SaveDisabled = True Then Exit Sub
            ' When the save-as-new button is already showing, this handler never shows the plain
            ' save button beside it.
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            ' The Catch has no filter, so every exception ends in this same beep and message. That
            ' includes a failed text conversion and an event index outside the array. If the
            ' failure comes before the flag is set, ChangeMade keeps its earlier value.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 13 means that with UpdateRowDisplayed = 13 this box edits Events(0), the lowest row
    ''' it can reach.
    ''' </summary>
    Private Sub Amount14f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount14f.TextChanged
        Try
            ' Equality with the stored value suppresses the change flag, as in the other handlers.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player6Amount = Amount14f.Text Then Exit Sub
            If Amount14f.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player6Amount = Amount14f.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 14: with UpdateRowDisplayed = 30, this box writes Player6Amount of Events(16).
    ''' </summary>
    Private Sub Amount15f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount15f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player6Amount = Amount15f.Text Then Exit Sub
            If Amount15f.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player6Amount = Amount15f.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            ' The save button appears only after both guards above pass.
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 15: UpdateRowDisplayed must be at least 15, or the index lands in the Catch and shows
    ''' the amount message.
    ''' </summary>
    Private Sub Amount16f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount16f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player6Amount = Amount16f.Text Then Exit Sub
            If Amount16f.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player6Amount = Amount16f.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 16: with UpdateRowDisplayed = 25, this box edits Events(9).
    ''' </summary>
    Private Sub Amount17f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount17f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player6Amount = Amount17f.Text Then Exit Sub
            If Amount17f.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player6Amount = Amount17f.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 17 is the largest in the f column, so this box needs UpdateRowDisplayed of at least
    ''' 17.
    ''' </summary>
    Private Sub Amount18f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount18f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player6Amount = Amount18f.Text Then Exit Sub
            If Amount18f.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player6Amount = Amount18f.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' The g column starts here and writes Player7Amount instead of Player6Amount. Box 1 has no
    ''' offset and edits the event at UpdateRowDisplayed itself, so with UpdateRowDisplayed = 20 it
    ''' writes Events(20).
    ''' </summary>
    Private Sub Amount1g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount1g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player7Amount = Amount1g.Text Then Exit Sub
            ' Typing a negative amount passes through a lone "-" first, and that text is not
            ' stored.
            If Amount1g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player7Amount = Amount1g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 1: with UpdateRowDisplayed = 20, this box edits Events(19).
    ''' </summary>
    Private Sub Amount2g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount2g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player7Amount = Amount2g.Text Then Exit Sub
            If Amount2g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player7Amount = Amount2g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 2: this box reaches Events(0) when UpdateRowDisplayed is 2.
    ''' </summary>
    Private Sub Amount3g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount3g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player7Amount = Amount3g.Text Then Exit Sub
            If Amount3g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player7Amount = Amount3g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 3: with UpdateRowDisplayed = 10, this box writes Player7Amount of Events(7).
    ''' </summary>
    Private Sub Amount4g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount4g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player7Amount = Amount4g.Text Then Exit Sub
            If Amount4g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player7Amount = Amount4g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 4, following the n minus 1 rule for box 5.
    ''' </summary>
    Private Sub Amount5g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount5g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player7Amount = Amount5g.Text Then Exit Sub
            If Amount5g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player7Amount = Amount5g.Text
            ' ChangeMade is shared by every amount box on the form, so any single edit here marks
            ' the season as changed.
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 5: with UpdateRowDisplayed = 5, this box edits Events(0).
    ''' </summary>
    Private Sub Amount6g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount6g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player7Amount = Amount6g.Text Then Exit Sub
            If Amount6g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player7Amount = Amount6g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 6: with UpdateRowDisplayed = 12, this box edits Events(6).
    ''' </summary>
    Private Sub Amount7g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount7g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player7Amount = Amount7g.Text Then Exit Sub
            If Amount7g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player7Amount = Amount7g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 7: this box needs UpdateRowDisplayed of at least 7.
    ''' </summary>
    Private Sub Amount8g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount8g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player7Amount = Amount8g.Text Then Exit Sub
            If Amount8g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player7Amount = Amount8g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 8: with UpdateRowDisplayed = 20, this box writes Events(12).
    ''' </summary>
    Private Sub Amount9g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount9g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player7Amount = Amount9g.Text Then Exit Sub
            If Amount9g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player7Amount = Amount9g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 9, so box 10 sits nine rows below the row shown in box 1.
    ''' </summary>
    Private Sub Amount10g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount10g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player7Amount = Amount10g.Text Then Exit Sub
            If Amount10g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player7Amount = Amount10g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 10: with UpdateRowDisplayed = 15, this box edits Events(5).
    ''' </summary>
    Private Sub Amount11g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount11g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player7Amount = Amount11g.Text Then Exit Sub
            If Amount11g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player7Amount = Amount11g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 11: with UpdateRowDisplayed = 11, this box edits Events(0).
    ''' </summary>
    Private Sub Amount12g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount12g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player7Amount = Amount12g.Text Then Exit Sub
            If Amount12g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player7Amount = Amount12g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 12, the same row that Amount13f uses, but this box writes Player7Amount where that
    ''' one writes Player6Amount.
    ''' </summary>
    Private Sub Amount13g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount13g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player7Amount = Amount13g.Text Then Exit Sub
            If Amount13g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player7Amount = Amount13g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 13, pairing with Amount14f on the same event.
    ''' </summary>
    Private Sub Amount14g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount14g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player7Amount = Amount14g.Text Then Exit Sub
            If Amount14g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player7Amount = Amount14g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 14: with UpdateRowDisplayed = 20, this box edits Events(6).
    ''' </summary>
    Private Sub Amount15g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount15g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player7Amount = Amount15g.Text Then Exit Sub
            If Amount15g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player7Amount = Amount15g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 15 is the largest in the g column, so the last box needs UpdateRowDisplayed of at
    ''' least 15. With UpdateRowDisplayed = 20, it writes Events(5).
    ''' </summary>
    Private Sub Amount16g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount16g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player7Amount = Amount16g.Text Then Exit Sub
            If Amount16g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player7Amount = Amount16g.Text
            ChangeMade = True
            If SaveDisabled = True Then Exit Sub
            If SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            ' A failure here beeps and shows the same message, and the box keeps the text the user
            ' typed.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

#End Region

End Class
