' Each handler copies an edited amount text box into the in-memory event list of the active season
' and flags the form as having unsaved changes. The boxes form a grid. The number in a box's name
' picks the event, counted back from UpdateRowDisplayed, and the trailing letter picks the player
' field: g for Player7Amount, h for Player8Amount and i for Player9Amount. All handlers share
' ActiveSeasonNo, UpdateRowDisplayed, ChangeMade and SaveDisabled with the rest of Form1, so the
' box-to-event mapping is whatever UpdateRowDisplayed holds at the moment the text changes.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Box 17 of the Player 7 column sits 16 events back from UpdateRowDisplayed. With
    ''' UpdateRowDisplayed at 30, an edit here writes Events(14).Player7Amount.
    ''' </summary>
    Private Sub Amount17g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount17g.TextChanged
        Try
            ' Text equal to the stored amount exits early, so putting a box's current value back
            ' into it leaves ChangeMade untouched. A lone minus sign also exits, so a negative
            ' amount can be typed one character at a time while the stored amount keeps its old
            ' value until digits follow.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player7Amount = Amount17g.Text Or Amount17g.Text = "-" Then Exit Sub
            ' The text is assigned straight to the amount field, so any conversion Visual Basic
            ' needs for that field happens here, and a failure jumps to the Catch below.
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player7Amount = Amount17g.Text
            ' ChangeMade is set before the save-button test, so the edit is recorded as unsaved
            ' even when the button stays hidden.
            ChangeMade = True
            ' The plain save button is shown only when saving is not disabled and the save-as-new
            ' button is not already visible. Otherwise the method ends with the change flagged but
            ' the buttons as they were.
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            ' Any exception in the Try block, from the comparison, the indexing or the assignment,
            ' ends up here as a beep and the same invalid-amount message. The event is not updated
            ' when the failure comes at or before the assignment.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 18 is the last row and sits 17 events back. With UpdateRowDisplayed at 17, an edit here
    ''' writes Events(0).Player7Amount.
    ''' </summary>
    Private Sub Amount18g_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount18g.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player7Amount = Amount18g.Text Or Amount18g.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player7Amount = Amount18g.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 1 of the Player 8 column uses UpdateRowDisplayed itself with no offset, so the first row
    ''' always maps to that event.
    ''' </summary>
    Private Sub Amount1h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount1h.TextChanged
        Try
            ' Or evaluates both operands, so the stored amount is compared with the text even when
            ' the text is a lone minus sign.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player8Amount = Amount1h.Text Or Amount1h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player8Amount = Amount1h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 2 is one event back. With UpdateRowDisplayed at 5, this writes Events(4).Player8Amount.
    ''' </summary>
    Private Sub Amount2h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount2h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player8Amount = Amount2h.Text Or Amount2h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player8Amount = Amount2h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 3 is two events back. With UpdateRowDisplayed at 5, this writes Events(3).Player8Amount.
    ''' </summary>
    Private Sub Amount3h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount3h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player8Amount = Amount3h.Text Or Amount3h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player8Amount = Amount3h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 4 is three events back, so the offset is always one less than the box number.
    ''' </summary>
    Private Sub Amount4h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount4h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player8Amount = Amount4h.Text Or Amount4h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player8Amount = Amount4h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 5 is four events back. With UpdateRowDisplayed at 12, this writes
    ''' Events(8).Player8Amount.
    ''' </summary>
    Private Sub Amount5h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount5h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player8Amount = Amount5h.Text Or Amount5h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player8Amount = Amount5h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 6 is five events back from UpdateRowDisplayed.
    ''' </summary>
    Private Sub Amount6h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount6h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player8Amount = Amount6h.Text Or Amount6h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player8Amount = Amount6h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 7 is six events back. With UpdateRowDisplayed at 6, this writes Events(0).Player8Amount.
    ''' </summary>
    Private Sub Amount7h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount7h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player8Amount = Amount7h.Text Or Amount7h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player8Amount = Amount7h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 8 is seven events back. With UpdateRowDisplayed at 10, this writes
    ''' Events(3).Player8Amount.
    ''' </summary>
    Private Sub Amount8h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount8h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player8Amount = Amount8h.Text Or Amount8h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player8Amount = Amount8h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 9 is eight events back from UpdateRowDisplayed.
    ''' </summary>
    Private Sub Amount9h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount9h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player8Amount = Amount9h.Text Or Amount9h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player8Amount = Amount9h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 10 is nine events back. With UpdateRowDisplayed at 20, this writes
    ''' Events(11).Player8Amount.
    ''' </summary>
    Private Sub Amount10h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount10h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player8Amount = Amount10h.Text Or Amount10h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player8Amount = Amount10h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 11 is ten events back from UpdateRowDisplayed.
    ''' </summary>
    Private Sub Amount11h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount11h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player8Amount = Amount11h.Text Or Amount11h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player8Amount = Amount11h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 12 is eleven events back. With UpdateRowDisplayed at 15, this writes
    ''' Events(4).Player8Amount.
    ''' </summary>
    Private Sub Amount12h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount12h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player8Amount = Amount12h.Text Or Amount12h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player8Amount = Amount12h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 13 is twelve events back from UpdateRowDisplayed.
    ''' </summary>
    Private Sub Amount13h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount13h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player8Amount = Amount13h.Text Or Amount13h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player8Amount = Amount13h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 14 is thirteen events back. With UpdateRowDisplayed at 13, this writes
    ''' Events(0).Player8Amount.
    ''' </summary>
    Private Sub Amount14h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount14h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player8Amount = Amount14h.Text Or Amount14h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player8Amount = Amount14h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 15 is fourteen events back from UpdateRowDisplayed.
    ''' </summary>
    Private Sub Amount15h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount15h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player8Amount = Amount15h.Text Or Amount15h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player8Amount = Amount15h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 16 is fifteen events back. With UpdateRowDisplayed at 25, this writes
    ''' Events(10).Player8Amount.
    ''' </summary>
    Private Sub Amount16h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount16h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player8Amount = Amount16h.Text Or Amount16h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player8Amount = Amount16h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 17 is sixteen events back, the same row as Amount17g but the Player 8 field.
    ''' </summary>
    Private Sub Amount17h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount17h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player8Amount = Amount17h.Text Or Amount17h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player8Amount = Amount17h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 18 closes the Player 8 column at seventeen events back, matching the offset used by
    ''' Amount18g.
    ''' </summary>
    Private Sub Amount18h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount18h.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player8Amount = Amount18h.Text Or Amount18h.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player8Amount = Amount18h.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 1 of the Player 9 column again maps to UpdateRowDisplayed with no offset, and it writes
    ''' Player9Amount instead of Player8Amount.
    ''' </summary>
    Private Sub Amount1i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount1i.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player9Amount = Amount1i.Text Or Amount1i.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player9Amount = Amount1i.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Box 2 of the Player 9 column is one event back. With UpdateRowDisplayed at 5, this writes
    ''' Events(4).Player9Amount.
    ''' </summary>
    Private Sub Amount2i_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount2i.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player9Amount = Amount2i.Text Or Amount2i.Text = "-" Then Exit Sub
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player9Amount = Amount2i.Text
            ChangeMade = True
            If SaveDisabled Or SaveAsNewButton.Visible = True Then Exit Sub
            SaveButton.Visible = True
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
End Class
