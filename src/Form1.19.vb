' Writes edits from a grid of text boxes back into the active season's event records: the player 5
' column (boxes ending in "e", here 9 to 18) and the player 6 column (boxes ending in "f", here 1
' to 12). Every handler follows one pattern. Box N addresses Events(UpdateRowDisplayed - (N - 1))
' of Seasons(ActiveSeasonNo) and stores the text only when it differs from the stored amount and
' is not a lone "-". It then sets the shared ChangeMade flag and may reveal SaveButton. The
' handlers rely on ActiveSeasonNo, UpdateRowDisplayed, SaveDisabled and the visibility of
' SaveAsNewButton being set elsewhere in the form, and they report any exception the same way,
' with a beep and a message box.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

#End Region

#Region "player 5 & 6 earned"
    ''' <summary>
    ''' Box 9 of the player 5 column maps to the event eight rows before UpdateRowDisplayed, so with
    ''' UpdateRowDisplayed = 20 it edits Events(12); with UpdateRowDisplayed below 8 the index is
    ''' negative and the failure lands in the Catch.
    ''' </summary>
    Private Sub Amount9e_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount9e.TextChanged
        ' The array lookups, the comparison and the assignment all sit inside the Try, so the
        ' Catch handles an out-of-range row and unusable text alike.
        Try
            ' The inequality test means that filling a box with the value already stored, as when
            ' TextChanged fires for a Text assignment made in code, leaves both the record and
            ' ChangeMade untouched; with Option Strict Off the comparison between the stored
            ' amount and the string is resolved at run time.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player5Amount <> Amount9e.Text And Amount9e.Text <> "-" Then
                ' If Player5Amount is not a string, Option Strict Off converts the text implicitly
                ' here, and text that cannot be converted raises an exception before anything is
                ' stored.
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player5Amount = Amount9e.Text
                ' ChangeMade is form-level state that these handlers only ever set to True; none
                ' of them clears it.
                ChangeMade = True
                ' When SaveDisabled is True the record and ChangeMade still change, but no save
                ' button is shown.
                If SaveDisabled = False Then
                    ' SaveButton is revealed only while SaveAsNewButton is hidden, so these
                    ' handlers never show both save choices together; nothing here hides
                    ' SaveButton again.
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            ' The beep and modal message are the only feedback; the box keeps the rejected text,
            ' and the stored amount stays as it was when the exception comes from the comparison
            ' or the assignment.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 10 steps one row further back to Events(UpdateRowDisplayed - 9), e.g. Events(11) when
    ''' UpdateRowDisplayed = 20.
    ''' </summary>
    Private Sub Amount10e_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount10e.TextChanged
        Try
            ' A box holding just "-" is never written back, so the stored amount keeps its earlier
            ' value until more characters follow the sign.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player5Amount <> Amount10e.Text And Amount10e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player5Amount = Amount10e.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 11 uses offset 10: UpdateRowDisplayed = 20 edits Events(10).
    ''' </summary>
    Private Sub Amount11e_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount11e.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player5Amount <> Amount11e.Text And Amount11e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player5Amount = Amount11e.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 12 uses offset 11: UpdateRowDisplayed = 20 edits Events(9).
    ''' </summary>
    Private Sub Amount12e_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount12e.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player5Amount <> Amount12e.Text And Amount12e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player5Amount = Amount12e.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 13 uses offset 12: UpdateRowDisplayed = 20 edits Events(8).
    ''' </summary>
    Private Sub Amount13e_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount13e.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player5Amount <> Amount13e.Text And Amount13e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player5Amount = Amount13e.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 14 uses offset 13: UpdateRowDisplayed = 20 edits Events(7).
    ''' </summary>
    Private Sub Amount14e_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount14e.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player5Amount <> Amount14e.Text And Amount14e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player5Amount = Amount14e.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 15 uses offset 14: UpdateRowDisplayed = 20 edits Events(6).
    ''' </summary>
    Private Sub Amount15e_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount15e.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player5Amount <> Amount15e.Text And Amount15e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player5Amount = Amount15e.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 16 uses offset 15: UpdateRowDisplayed = 20 edits Events(5).
    ''' </summary>
    Private Sub Amount16e_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount16e.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player5Amount <> Amount16e.Text And Amount16e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player5Amount = Amount16e.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 17 uses offset 16: UpdateRowDisplayed = 20 edits Events(4).
    ''' </summary>
    Private Sub Amount17e_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount17e.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player5Amount <> Amount17e.Text And Amount17e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player5Amount = Amount17e.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 18 is the last player 5 box here and reaches furthest back, with offset 17, so
    ''' UpdateRowDisplayed must be at least 17 for a valid index; 20 gives Events(3).
    ''' </summary>
    Private Sub Amount18e_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount18e.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player5Amount <> Amount18e.Text And Amount18e.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player5Amount = Amount18e.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' The player 6 column starts here. Box 1 has offset zero and edits Events(UpdateRowDisplayed)
    ''' itself, writing Player6Amount instead of Player5Amount. The body otherwise matches the
    ''' player 5 handlers, so any change to the shared pattern has to be repeated in both columns.
    ''' </summary>
    Private Sub Amount1f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount1f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player6Amount <> Amount1f.Text And Amount1f.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player6Amount = Amount1f.Text
                ' Edits to either player column set the same ChangeMade flag, so the form cannot
                ' tell which column changed.
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 2 uses offset 1: UpdateRowDisplayed = 20 edits Events(19), and UpdateRowDisplayed = 0
    ''' gives index -1, which ends in the Catch.
    ''' </summary>
    Private Sub Amount2f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount2f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player6Amount <> Amount2f.Text And Amount2f.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player6Amount = Amount2f.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 3 uses offset 2: UpdateRowDisplayed = 20 edits Events(18).
    ''' </summary>
    Private Sub Amount3f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount3f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player6Amount <> Amount3f.Text And Amount3f.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player6Amount = Amount3f.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 4 uses offset 3: UpdateRowDisplayed = 20 edits Events(17).
    ''' </summary>
    Private Sub Amount4f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount4f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player6Amount <> Amount4f.Text And Amount4f.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player6Amount = Amount4f.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 5 uses offset 4: UpdateRowDisplayed = 20 edits Events(16).
    ''' </summary>
    Private Sub Amount5f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount5f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player6Amount <> Amount5f.Text And Amount5f.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player6Amount = Amount5f.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 6 uses offset 5: UpdateRowDisplayed = 20 edits Events(15).
    ''' </summary>
    Private Sub Amount6f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount6f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player6Amount <> Amount6f.Text And Amount6f.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player6Amount = Amount6f.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 7 uses offset 6: UpdateRowDisplayed = 20 edits Events(14).
    ''' </summary>
    Private Sub Amount7f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount7f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player6Amount <> Amount7f.Text And Amount7f.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player6Amount = Amount7f.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 8 uses offset 7: UpdateRowDisplayed = 20 edits Events(13).
    ''' </summary>
    Private Sub Amount8f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount8f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player6Amount <> Amount8f.Text And Amount8f.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player6Amount = Amount8f.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 9 of the player 6 column shares its row with Amount9e, Events(UpdateRowDisplayed - 8),
    ''' but writes Player6Amount, so both boxes of a row edit the same event record.
    ''' </summary>
    Private Sub Amount9f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount9f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player6Amount <> Amount9f.Text And Amount9f.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player6Amount = Amount9f.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 10 uses offset 9: UpdateRowDisplayed = 20 edits Events(11).
    ''' </summary>
    Private Sub Amount10f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount10f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player6Amount <> Amount10f.Text And Amount10f.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player6Amount = Amount10f.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 11 uses offset 10: UpdateRowDisplayed = 20 edits Events(10).
    ''' </summary>
    Private Sub Amount11f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount11f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player6Amount <> Amount11f.Text And Amount11f.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player6Amount = Amount11f.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 12 is the last player 6 box here, with offset 11, so it needs UpdateRowDisplayed of at
    ''' least 11; 20 gives Events(9).
    ''' </summary>
    Private Sub Amount12f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount12f.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player6Amount <> Amount12f.Text And Amount12f.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player6Amount = Amount12f.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

#End Region


End Class
