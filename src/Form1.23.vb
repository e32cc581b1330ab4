' Keeps a column of twelve amount boxes, Amount7j through Amount18j, in step with the active
' season's event list as the user types. Each box is tied to one event by a fixed offset back from
' UpdateRowDisplayed, and every one of them writes the same Player10Amount field. An edit updates
' the event in place, sets the shared ChangeMade flag and may reveal SaveButton. The handlers
' share Seasons, ActiveSeasonNo, UpdateRowDisplayed, ChangeMade, SaveDisabled and the two save
' buttons with the rest of the form.
Imports Microsoft.Win32
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Messaging
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports System.Drawing.Printing
Imports CrystalDecisions.ReportSource

Imports System.Data.OleDb

Imports Game_Scorer.DefinitionModule

Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Box n of this column maps to event UpdateRowDisplayed - (n - 1); with UpdateRowDisplayed =
    ''' 20, this box edits Events(14).
    ''' </summary>
    Private Sub Amount7j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount7j.TextChanged
        Try

            ' TextChanged also fires when the form fills the box from the stored value, so an
            ' unchanged value leaves ChangeMade and the save buttons untouched.
            If (Amount7j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player10Amount) Then Exit Sub

            ' A lone minus sign is what the user has typed so far of a negative number, so it is
            ' not stored or reported until more follows.
            If Amount7j.Text = "-" Then Exit Sub

            ' The event is changed in place; any exception here or above, such as a failed
            ' conversion or an index outside Events, skips the rest of the Try and goes to the
            ' Catch.
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player10Amount = Amount7j.Text
            ' ChangeMade is set even when SaveDisabled is true, so the form still knows there are
            ' unsaved edits.
            ChangeMade = True
            If Not SaveDisabled Then
                ' SaveButton is only shown while SaveAsNewButton is hidden, so the two save
                ' choices are never offered together by this handler.
                If SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            ' The stored amount keeps its old value here, because the assignment did not complete.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub


    ''' <summary>
    ''' Same steps as Amount7j, one event further back: with UpdateRowDisplayed = 20 this box edits
    ''' Events(13).
    ''' </summary>
    Private Sub Amount8j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount8j.TextChanged
        Try

            ' Compares with the event one row before Amount7j's, matching the one-row step between
            ' adjacent boxes.
            If (Amount8j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player10Amount) Then Exit Sub

            If Amount8j.Text = "-" Then Exit Sub

            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player10Amount = Amount8j.Text
            ChangeMade = True
            If Not SaveDisabled Then
                If SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 8; with UpdateRowDisplayed = 20 this box edits Events(12).
    ''' </summary>
    Private Sub Amount9j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount9j.TextChanged
        Try

            If (Amount9j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player10Amount) Then Exit Sub

            If Amount9j.Text = "-" Then Exit Sub

            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player10Amount = Amount9j.Text
            ChangeMade = True
            If Not SaveDisabled Then
                If SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 9; with UpdateRowDisplayed = 20 this box edits Events(11).
    ''' </summary>
    Private Sub Amount10j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount10j.TextChanged
        Try

            If (Amount10j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player10Amount) Then Exit Sub

            If Amount10j.Text = "-" Then Exit Sub

            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player10Amount = Amount10j.Text
            ChangeMade = True
            If Not SaveDisabled Then
                If SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 10; with UpdateRowDisplayed = 20 this box edits Events(10).
    ''' </summary>
    Private Sub Amount11j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount11j.TextChanged
        Try

            If (Amount11j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player10Amount) Then Exit Sub

            If Amount11j.Text = "-" Then Exit Sub

            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player10Amount = Amount11j.Text
            ChangeMade = True
            If Not SaveDisabled Then
                If SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 11; with UpdateRowDisplayed = 20 this box edits Events(9).
    ''' </summary>
    Private Sub Amount12j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount12j.TextChanged
        Try

            If (Amount12j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player10Amount) Then Exit Sub

            If Amount12j.Text = "-" Then Exit Sub

            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player10Amount = Amount12j.Text
            ChangeMade = True
            If Not SaveDisabled Then
                If SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 12; with UpdateRowDisplayed = 20 this box edits Events(8).
    ''' </summary>
    Private Sub Amount13j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount13j.TextChanged
        Try

            If (Amount13j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player10Amount) Then Exit Sub

            If Amount13j.Text = "-" Then Exit Sub

            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player10Amount = Amount13j.Text
            ChangeMade = True
            If Not SaveDisabled Then
                If SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 13; with UpdateRowDisplayed = 20 this box edits Events(7).
    ''' </summary>
    Private Sub Amount14j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount14j.TextChanged
        Try

            If (Amount14j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player10Amount) Then Exit Sub

            If Amount14j.Text = "-" Then Exit Sub

            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player10Amount = Amount14j.Text
            ChangeMade = True
            If Not SaveDisabled Then
                If SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 14; with UpdateRowDisplayed = 20 this box edits Events(6).
    ''' </summary>
    Private Sub Amount15j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount15j.TextChanged
        Try

            If (Amount15j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player10Amount) Then Exit Sub

            If Amount15j.Text = "-" Then Exit Sub

            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player10Amount = Amount15j.Text
            ChangeMade = True
            If Not SaveDisabled Then
                If SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 15; with UpdateRowDisplayed = 20 this box edits Events(5).
    ''' </summary>
    Private Sub Amount16j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount16j.TextChanged
        Try

            If (Amount16j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player10Amount) Then Exit Sub

            If Amount16j.Text = "-" Then Exit Sub

            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player10Amount = Amount16j.Text
            ChangeMade = True
            If Not SaveDisabled Then
                If SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 16; with UpdateRowDisplayed = 20 this box edits Events(4).
    ''' </summary>
    Private Sub Amount17j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount17j.TextChanged
        Try

            If (Amount17j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player10Amount) Then Exit Sub

            If Amount17j.Text = "-" Then Exit Sub

            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player10Amount = Amount17j.Text
            ChangeMade = True
            If Not SaveDisabled Then
                If SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try

    End Sub

    ''' <summary>
    ''' The last box has the largest offset, 17, so UpdateRowDisplayed must be at least 17 above the
    ''' first index of Events for this box to reach an event; with UpdateRowDisplayed = 20 it edits
    ''' Events(3).
    ''' </summary>
    Private Sub Amount18j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount18j.TextChanged
        Try

            ' Unchanged text from the form's own refresh ends the handler here, as in the other
            ' boxes.
            If (Amount18j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player10Amount) Then Exit Sub

            If Amount18j.Text = "-" Then Exit Sub

            ' Writes into the same Player10Amount field as every other box in this column, only on
            ' a different event.
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player10Amount = Amount18j.Text
            ChangeMade = True
            ' When saving is disabled, the edit is still recorded in the event and in ChangeMade,
            ' but no save button appears.
            If Not SaveDisabled Then
                If SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            ' Any failure in this handler, not only bad number text, ends in the same beep and
            ' message.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

End Class
