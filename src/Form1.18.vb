' Copies what the user types into the per-game amount boxes of the fourth and fifth player columns
' back into the active season's events held by the form. Each handler maps its box to one event by
' counting back from UpdateRowDisplayed, so box N edits the event at UpdateRowDisplayed minus (N -
' 1). When the text differs from the stored amount, it is written through, the shared ChangeMade
' flag is raised and the save button may be shown. An exception inside a handler is reported with
' a beep and a message box instead of propagating.
Imports System.Data.SqlClient
Imports System.Xml.XPath
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Game 5 sits four events back from the displayed row: with UpdateRowDisplayed at 20 this box
    ''' edits event 16, and with UpdateRowDisplayed below 4 the index is negative, the lookup fails
    ''' and the Catch reports it as an invalid amount.
    ''' </summary>
    Private Sub Amount5d_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount5d.TextChanged
        ' set potential change in player 4's 5th game for this event
        Try
            ' The comparison keeps the flag down when code fills the box for display, since
            ' TextChanged also fires for programmatic changes and a box loaded with the stored
            ' amount matches it; a lone "-" is skipped so that starting to type a negative number
            ' does not store a half-typed value.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player4Amount <> Amount5d.Text And Amount5d.Text <> "-" Then
                ' The assignment edits the in-memory event in place; this handler performs no save
                ' itself.
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player4Amount = Amount5d.Text
                ' ChangeMade is shared by every amount handler and is only ever set here, never
                ' cleared, so one edit in any box keeps it raised.
                ChangeMade = True
                ' The save button is shown only when saving is allowed and the save-as-new button
                ' is hidden, so this path never makes both save buttons visible together.
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            ' The Catch has no filter, so a failed lookup, comparison or assignment all end here
            ' with the same beep and message.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 6 is five events back: with UpdateRowDisplayed at 20 this box edits event 15.
    ''' </summary>
    Private Sub Amount6d_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount6d.TextChanged
        ' set potential change in player 4's 6th game for this event
        Try
            ' Text equal to the stored amount, or a bare "-", leaves the event and ChangeMade
            ' untouched.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player4Amount <> Amount6d.Text And Amount6d.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player4Amount = Amount6d.Text
                ChangeMade = True
                ' If saving is disabled, the edit is still kept in memory and ChangeMade is still
                ' raised; only the button stays hidden.
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 7 is six events back: with UpdateRowDisplayed at 20 this box edits event 14.
    ''' </summary>
    Private Sub Amount7d_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount7d.TextChanged
        ' set potential change in player 4's 7th game for this event
        Try
            ' Same test as the other boxes, applied to Player4Amount of the event six rows back.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player4Amount <> Amount7d.Text And Amount7d.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player4Amount = Amount7d.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 8 is seven events back: with UpdateRowDisplayed at 20 this box edits event 13, and it
    ''' needs UpdateRowDisplayed of at least 7 to reach a non-negative index.
    ''' </summary>
    Private Sub Amount8d_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount8d.TextChanged
        ' set potential change in player 4's 8th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player4Amount <> Amount8d.Text And Amount8d.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player4Amount = Amount8d.Text
                ' Setting the flag again when it is already True is harmless; it only records that
                ' an edit happened.
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 9 is eight events back: with UpdateRowDisplayed at 20 this box edits event 12.
    ''' </summary>
    Private Sub Amount9d_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount9d.TextChanged
        ' set potential change in player 4's 9th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player4Amount <> Amount9d.Text And Amount9d.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player4Amount = Amount9d.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 10 is nine events back: with UpdateRowDisplayed at 20 this box edits event 11.
    ''' </summary>
    Private Sub Amount10d_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount10d.TextChanged
        ' set potential change in player 4's 10th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player4Amount <> Amount10d.Text And Amount10d.Text <> "-" Then
                ' Only the player 4 field of that event changes; the other players' amounts are
                ' left as they were.
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player4Amount = Amount10d.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 11 is ten events back: with UpdateRowDisplayed at 20 this box edits event 10.
    ''' </summary>
    Private Sub Amount11d_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount11d.TextChanged
        ' set potential change in player 4's 11th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player4Amount <> Amount11d.Text And Amount11d.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player4Amount = Amount11d.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 12 is eleven events back: with UpdateRowDisplayed at 20 this box edits event 9.
    ''' </summary>
    Private Sub Amount12d_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount12d.TextChanged
        ' set potential change in player 4's 12th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player4Amount <> Amount12d.Text And Amount12d.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player4Amount = Amount12d.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 13 is twelve events back: with UpdateRowDisplayed at 20 this box edits event 8.
    ''' </summary>
    Private Sub Amount13d_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount13d.TextChanged
        ' set potential change in player 4's 13th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player4Amount <> Amount13d.Text And Amount13d.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player4Amount = Amount13d.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 14 is thirteen events back: with UpdateRowDisplayed at 20 this box edits event 7.
    ''' </summary>
    Private Sub Amount14d_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount14d.TextChanged
        ' set potential change in player 4's 14th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player4Amount <> Amount14d.Text And Amount14d.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player4Amount = Amount14d.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 15 is fourteen events back: with UpdateRowDisplayed at 20 this box edits event 6.
    ''' </summary>
    Private Sub Amount15d_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount15d.TextChanged
        ' set potential change in player 4's 15th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player4Amount <> Amount15d.Text And Amount15d.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player4Amount = Amount15d.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 16 is fifteen events back: with UpdateRowDisplayed at 20 this box edits event 5.
    ''' </summary>
    Private Sub Amount16d_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount16d.TextChanged
        ' set potential change in player 4's 16th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player4Amount <> Amount16d.Text And Amount16d.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player4Amount = Amount16d.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 17 is sixteen events back: with UpdateRowDisplayed at 20 this box edits event 4.
    ''' </summary>
    Private Sub Amount17d_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount17d.TextChanged
        ' set potential change in player 4's 17th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player4Amount <> Amount17d.Text And Amount17d.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player4Amount = Amount17d.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 18 is the deepest offset in the player 4 column, seventeen events back: with
    ''' UpdateRowDisplayed at 20 this box edits event 3, and with UpdateRowDisplayed at 16 the index
    ''' becomes -1 and the Catch fires.
    ''' </summary>
    Private Sub Amount18d_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount18d.TextChanged
        ' set potential change in player 4's 18th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player4Amount <> Amount18d.Text And Amount18d.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player4Amount = Amount18d.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    ' Same visibility rule as every other box, so the save button's state depends
                    ' only on the two flags, not on which box was edited.
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' The first box of the player 5 column has no offset and always edits the displayed event
    ''' itself, so it is the only one in this column that never indexes below UpdateRowDisplayed.
    ''' </summary>
    Private Sub Amount1e_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount1e.TextChanged
        ' set potential change in player 5's 1st game for this event
        Try
            ' Player5Amount is read and written the same way Player4Amount is in the boxes above;
            ' only the target field differs.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player5Amount <> Amount1e.Text And Amount1e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player5Amount = Amount1e.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 2 for player 5 is one event back: with UpdateRowDisplayed at 20 this box edits event
    ''' 19.
    ''' </summary>
    Private Sub Amount2e_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount2e.TextChanged
        ' set potential change in player 5's 2nd game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player5Amount <> Amount2e.Text And Amount2e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player5Amount = Amount2e.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 3 is two events back: with UpdateRowDisplayed at 20 this box edits event 18.
    ''' </summary>
    Private Sub Amount3e_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount3e.TextChanged
        ' set potential change in player 5's 3rd game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player5Amount <> Amount3e.Text And Amount3e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player5Amount = Amount3e.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 4 is three events back: with UpdateRowDisplayed at 20 this box edits event 17.
    ''' </summary>
    Private Sub Amount4e_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount4e.TextChanged
        ' set potential change in player 5's 4th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player5Amount <> Amount4e.Text And Amount4e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player5Amount = Amount4e.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 5 is four events back: with UpdateRowDisplayed at 20 this box edits event 16, the same
    ''' event that Amount5d edits for player 4.
    ''' </summary>
    Private Sub Amount5e_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount5e.TextChanged
        ' set potential change in player 5's 5th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player5Amount <> Amount5e.Text And Amount5e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player5Amount = Amount5e.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 6 is five events back: with UpdateRowDisplayed at 20 this box edits event 15.
    ''' </summary>
    Private Sub Amount6e_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount6e.TextChanged
        ' set potential change in player 5's 6th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player5Amount <> Amount6e.Text And Amount6e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player5Amount = Amount6e.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 7 is six events back: with UpdateRowDisplayed at 20 this box edits event 14.
    ''' </summary>
    Private Sub Amount7e_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount7e.TextChanged
        ' set potential change in player 5's 7th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player5Amount <> Amount7e.Text And Amount7e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player5Amount = Amount7e.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Game 8 is seven events back: with UpdateRowDisplayed at 20 this box edits event 13, so it
    ''' shares an event with Amount8d and changes only that event's player 5 amount.
    ''' </summary>
    Private Sub Amount8e_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount8e.TextChanged
        ' set potential change in player 5's 8th game for this event
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player5Amount <> Amount8e.Text And Amount8e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player5Amount = Amount8e.Text
                ChangeMade = True
                If SaveDisabled = False And SaveAsNewButton.Visible = False Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            ' The message is shown for any failure here, including an out-of-range row, not only
            ' for text that cannot be taken as an amount.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

End Class
