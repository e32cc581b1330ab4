' Edit handlers for a grid of amount text boxes copy each typed value back into the events of the
' active season held in Seasons. The letter suffix picks the player column: boxes ending in i
' write Player9Amount and boxes ending in j write Player10Amount. The number picks the event: box
' n edits Events(UpdateRowDisplayed - (n - 1)), so box 1 is the event at UpdateRowDisplayed and
' higher-numbered boxes step back through earlier events. A handler that stores a value sets the
' shared ChangeMade flag and may show SaveButton, depending on SaveDisabled and SaveAsNewButton.
' Any exception inside a handler is reported as an invalid amount.
Imports System.Data.OleDb
Imports System.Messaging
Imports System.Configuration.Install
Imports Microsoft.Win32
Imports System.DirectoryServices
Imports System.Security.Cryptography
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Eventhandlers "

    ''' <summary>
    ''' Box 3 of the Player9 column edits the event two places before UpdateRowDisplayed; with
    ''' UpdateRowDisplayed = 20 that is event 18. TextChanged fires whether the text is typed or set
    ''' from code, so this runs on both.
    ''' </summary>
    Private Sub Amount3i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount3i.TextChanged
        Try
            ' Storing happens only when the text differs from the held amount and is not a lone
            ' "-". Text that already matches the stored value therefore does not set ChangeMade,
            ' and a minus sign typed on its own waits for more characters. VB's And does not
            ' short-circuit, so the comparison still runs when the text is "-", and anything it
            ' throws still reaches the Catch.
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player9Amount <> Amount3i.Text) And (Amount3i.Text <> "-") Then
                ' The new value is written straight into the event object in Seasons, so the edit
                ' is held in memory; nothing in this handler writes it to storage.
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player9Amount = Amount3i.Text
                ' ChangeMade is only ever set to True here, never cleared, so after one stored
                ' edit it stays True whatever later edits do.
                ChangeMade = True
                ' SaveButton is shown only while saving is not disabled and SaveAsNewButton is
                ' hidden. While the save-as-new button is visible the edit is still recorded in
                ' ChangeMade, but SaveButton stays as it was.
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            ' The bare Catch takes every exception, so a failed event lookup, a value that cannot
            ' be converted to the amount's type, or any other failure all give the same beep and
            ' message, and the box keeps the text that was typed.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 4 of the Player9 column uses offset 3; with UpdateRowDisplayed = 20 it edits event 17.
    ''' </summary>
    Private Sub Amount4i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount4i.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player9Amount <> Amount4i.Text) And (Amount4i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player9Amount = Amount4i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 5 uses offset 4; with UpdateRowDisplayed = 20 it edits event 16, four events before the
    ''' one in box 1.
    ''' </summary>
    Private Sub Amount5i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount5i.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player9Amount <> Amount5i.Text) And (Amount5i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player9Amount = Amount5i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 6 uses offset 5; with UpdateRowDisplayed = 20 it edits event 15.
    ''' </summary>
    Private Sub Amount6i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount6i.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player9Amount <> Amount6i.Text) And (Amount6i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player9Amount = Amount6i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 7 uses offset 6; with UpdateRowDisplayed = 20 it edits event 14. The offset is always
    ''' one less than the box number.
    ''' </summary>
    Private Sub Amount7i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount7i.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player9Amount <> Amount7i.Text) And (Amount7i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player9Amount = Amount7i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 8 uses offset 7; with UpdateRowDisplayed = 20 it edits event 12 + 1 = 13.
    ''' </summary>
    Private Sub Amount8i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount8i.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player9Amount <> Amount8i.Text) And (Amount8i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player9Amount = Amount8i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 9 uses offset 8; with UpdateRowDisplayed = 20 it edits event 12.
    ''' </summary>
    Private Sub Amount9i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount9i.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player9Amount <> Amount9i.Text) And (Amount9i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player9Amount = Amount9i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 10 uses offset 9; with UpdateRowDisplayed = 20 it edits event 11.
    ''' </summary>
    Private Sub Amount10i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount10i.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player9Amount <> Amount10i.Text) And (Amount10i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player9Amount = Amount10i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 11 uses offset 10; with UpdateRowDisplayed = 20 it edits event 10.
    ''' </summary>
    Private Sub Amount11i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount11i.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player9Amount <> Amount11i.Text) And (Amount11i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player9Amount = Amount11i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 12 uses offset 11; with UpdateRowDisplayed = 20 it edits event 9.
    ''' </summary>
    Private Sub Amount12i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount12i.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player9Amount <> Amount12i.Text) And (Amount12i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player9Amount = Amount12i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 13 uses offset 12; with UpdateRowDisplayed = 20 it edits event 8.
    ''' </summary>
    Private Sub Amount13i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount13i.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player9Amount <> Amount13i.Text) And (Amount13i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player9Amount = Amount13i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 14 uses offset 13; with UpdateRowDisplayed = 20 it edits event 7.
    ''' </summary>
    Private Sub Amount14i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount14i.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player9Amount <> Amount14i.Text) And (Amount14i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player9Amount = Amount14i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 15 uses offset 14; with UpdateRowDisplayed = 20 it edits event 6.
    ''' </summary>
    Private Sub Amount15i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount15i.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player9Amount <> Amount15i.Text) And (Amount15i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player9Amount = Amount15i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 16 uses offset 15; with UpdateRowDisplayed = 20 it edits event 5.
    ''' </summary>
    Private Sub Amount16i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount16i.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player9Amount <> Amount16i.Text) And (Amount16i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player9Amount = Amount16i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 17 uses offset 16; with UpdateRowDisplayed = 20 it edits event 4.
    ''' </summary>
    Private Sub Amount17i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount17i.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player9Amount <> Amount17i.Text) And (Amount17i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player9Amount = Amount17i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 18 is the last box of the Player9 column and uses the largest offset, 17. With
    ''' UpdateRowDisplayed = 20 it edits event 3, and with UpdateRowDisplayed = 17 it edits event 0.
    ''' </summary>
    Private Sub Amount18i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount18i.TextChanged
        Try
            ' Once UpdateRowDisplayed is below 17 this index is negative. Whatever the lookup
            ' throws then is caught below and reported as an invalid amount, not as a bad row.
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player9Amount <> Amount18i.Text) And (Amount18i.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player9Amount = Amount18i.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub


    ''' <summary>
    ''' The Player10 column starts here with the same numbering. Box 1 uses no offset, so it edits
    ''' the event at UpdateRowDisplayed itself, the same event that Amount1i would edit for Player9.
    ''' </summary>
    Private Sub Amount1j_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount1j.TextChanged
        Try
            ' Only Player10Amount is compared and written here. Boxes with the same number in
            ' different columns edit different fields of one event, so changing one never touches
            ' the other.
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player10Amount <> Amount1j.Text) And (Amount1j.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player10Amount = Amount1j.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 2 of the Player10 column uses offset 1; with UpdateRowDisplayed = 20 it edits event 19.
    ''' </summary>
    Private Sub Amount2j_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount2j.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player10Amount <> Amount2j.Text) And (Amount2j.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player10Amount = Amount2j.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 3 of the Player10 column uses offset 2; with UpdateRowDisplayed = 20 it edits event 18,
    ''' the same event as Amount3i.
    ''' </summary>
    Private Sub Amount3j_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount3j.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player10Amount <> Amount3j.Text) And (Amount3j.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player10Amount = Amount3j.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 4 of the Player10 column uses offset 3; with UpdateRowDisplayed = 20 it edits event 17.
    ''' </summary>
    Private Sub Amount4j_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount4j.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player10Amount <> Amount4j.Text) And (Amount4j.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player10Amount = Amount4j.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 5 of the Player10 column uses offset 4; with UpdateRowDisplayed = 20 it edits event 16.
    ''' </summary>
    Private Sub Amount5j_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount5j.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player10Amount <> Amount5j.Text) And (Amount5j.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player10Amount = Amount5j.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 6 of the Player10 column uses offset 5; with UpdateRowDisplayed = 20 it edits event 15.
    ''' </summary>
    Private Sub Amount6j_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount6j.TextChanged
        Try
            ' As in every handler here, "-" on its own is neither stored nor flagged. A value such
            ' as "-5" differs from "-", so it is stored once its digits are typed.
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player10Amount <> Amount6j.Text) And (Amount6j.Text <> "-") Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player10Amount = Amount6j.Text
                ChangeMade = True
                If (SaveDisabled = False) And (SaveAsNewButton.Visible = False) Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            ' A failed edit leaves ChangeMade and SaveButton as they were, because the exception
            ' skips the lines that would set them.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

#End Region

End Class
