' Copies edits from a grid of amount text boxes back into the active season's event records, with
' one TextChanged handler per box. Boxes with the suffix c write Player3Amount and boxes with the
' suffix d write Player4Amount. The number in a box name picks the row, counting back from
' UpdateRowDisplayed, so box N targets Events(UpdateRowDisplayed - (N - 1)). Each handler ignores
' text that equals the stored amount or the "-" placeholder; otherwise it stores the text, sets
' ChangeMade and may reveal SaveButton. All handlers read Seasons, ActiveSeasonNo and
' UpdateRowDisplayed each time they run, so these must already point at the right season and row
' before any box text changes.
Imports CrystalDecisions.Shared
Imports System.Messaging


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "Amounts Changed"
    ''' <summary>
    ''' Handles the first c box, which is tied to the row UpdateRowDisplayed itself (offset 0) and
    ''' to Player3Amount. Every other handler below repeats this body with a different row offset or
    ''' amount field, so a change to one of them usually belongs in all of them.
    ''' </summary>
    Private Sub Amount1c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount1c.TextChanged
        ' Any exception raised by the comparison or the assignment jumps straight to the Catch.
        ' One example is a row index the Events collection rejects. In that case ChangeMade and
        ' the buttons stay as they were.
        Try
            ' TextChanged also fires when code fills the box, so comparing against the stored
            ' value keeps a plain refresh from counting as an edit. The "-" text is skipped as
            ' well, so the stored amount is never overwritten with it.
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player3Amount = Amount1c.Text) Or (Amount1c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                ' Stores the box text as Player3Amount of the chosen event. Only the in-memory
                ' record changes here, and nothing is written out.
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player3Amount = Amount1c.Text
                ' ChangeMade is set even when saving is disabled, so any code reading it sees the
                ' edit no matter which save button is showing.
                ChangeMade = True
                ' SaveButton is revealed only when saving is allowed and SaveAsNewButton is
                ' hidden. Nothing here hides SaveButton again, so once it is shown it stays until
                ' other code hides it.
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            ' A beep and a message box are the only feedback. The rejected text stays in the box,
            ' and the next keystroke runs the handler again with the same comparison and
            ' assignment.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Second c box, offset 1. With UpdateRowDisplayed = 10 it edits Events(9).Player3Amount, the
    ''' row just before the one box 1 edits.
    ''' </summary>
    Private Sub Amount2c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount2c.TextChanged
        Try
            ' The "-" check sits after the comparison, but Or evaluates both sides. So a row index
            ' the collection rejects still raises an error even when the box shows "-".
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player3Amount = Amount2c.Text) Or (Amount2c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player3Amount = Amount2c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Third c box, offset 2. With UpdateRowDisplayed = 10 it edits Events(8).Player3Amount.
    ''' </summary>
    Private Sub Amount3c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount3c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player3Amount = Amount3c.Text) Or (Amount3c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player3Amount = Amount3c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Fourth c box, offset 3. If UpdateRowDisplayed is 2, the index is 2 - 3 = -1. If the Events
    ''' collection rejects that index, the exception ends in the Catch message, not a silent skip.
    ''' </summary>
    Private Sub Amount4c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount4c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player3Amount = Amount4c.Text) Or (Amount4c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player3Amount = Amount4c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Fifth c box, offset 4. With UpdateRowDisplayed = 10 it edits Events(6).Player3Amount. The
    ''' same row's Player4Amount is held by Amount5d, which is not handled in this file.
    ''' </summary>
    Private Sub Amount5c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount5c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player3Amount = Amount5c.Text) Or (Amount5c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player3Amount = Amount5c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Sixth c box, offset 5. Box number minus one always gives the offset, so UpdateRowDisplayed =
    ''' 10 leads to Events(5).
    ''' </summary>
    Private Sub Amount6c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount6c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player3Amount = Amount6c.Text) Or (Amount6c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player3Amount = Amount6c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Seventh c box, offset 6. With UpdateRowDisplayed = 10 it edits Events(4).Player3Amount. A
    ''' stored amount equal to the box text leaves ChangeMade untouched.
    ''' </summary>
    Private Sub Amount7c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount7c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player3Amount = Amount7c.Text) Or (Amount7c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player3Amount = Amount7c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Eighth c box, offset 7. With UpdateRowDisplayed = 10 it edits Events(3). With
    ''' UpdateRowDisplayed = 7 it edits Events(0), the smallest index reachable without going
    ''' negative.
    ''' </summary>
    Private Sub Amount8c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount8c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player3Amount = Amount8c.Text) Or (Amount8c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player3Amount = Amount8c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Ninth c box, offset 8. With UpdateRowDisplayed = 20 it edits Events(12).Player3Amount.
    ''' </summary>
    Private Sub Amount9c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount9c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player3Amount = Amount9c.Text) Or (Amount9c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player3Amount = Amount9c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Tenth c box, offset 9. With UpdateRowDisplayed = 20 it edits Events(11). Setting its text to
    ''' "-" leaves that event untouched.
    ''' </summary>
    Private Sub Amount10c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount10c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player3Amount = Amount10c.Text) Or (Amount10c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player3Amount = Amount10c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Eleventh c box, offset 10. With UpdateRowDisplayed = 20 it edits Events(10).Player3Amount.
    ''' </summary>
    Private Sub Amount11c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount11c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player3Amount = Amount11c.Text) Or (Amount11c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player3Amount = Amount11c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Twelfth c box, offset 11. With UpdateRowDisplayed = 20 it edits Events(9). A failure here
    ''' leaves earlier successful edits in other boxes as they are, because each box is stored on
    ''' its own.
    ''' </summary>
    Private Sub Amount12c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount12c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player3Amount = Amount12c.Text) Or (Amount12c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player3Amount = Amount12c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Thirteenth c box, offset 12. With UpdateRowDisplayed = 20 it edits Events(8).Player3Amount.
    ''' </summary>
    Private Sub Amount13c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount13c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player3Amount = Amount13c.Text) Or (Amount13c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player3Amount = Amount13c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Fourteenth c box, offset 13. With UpdateRowDisplayed = 20 it edits Events(7).Player3Amount.
    ''' </summary>
    Private Sub Amount14c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount14c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player3Amount = Amount14c.Text) Or (Amount14c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player3Amount = Amount14c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Fifteenth c box, offset 14. With UpdateRowDisplayed = 20 it edits Events(6). Rows need
    ''' UpdateRowDisplayed of at least 14 to give a non-negative index.
    ''' </summary>
    Private Sub Amount15c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount15c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player3Amount = Amount15c.Text) Or (Amount15c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player3Amount = Amount15c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Sixteenth c box, offset 15. With UpdateRowDisplayed = 20 it edits Events(5).Player3Amount.
    ''' </summary>
    Private Sub Amount16c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount16c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player3Amount = Amount16c.Text) Or (Amount16c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player3Amount = Amount16c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Seventeenth c box, offset 16. With UpdateRowDisplayed = 20 it edits Events(4).Player3Amount.
    ''' </summary>
    Private Sub Amount17c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount17c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player3Amount = Amount17c.Text) Or (Amount17c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player3Amount = Amount17c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Eighteenth and last c box, offset 17. Boxes 1 to 18 cover eighteen consecutive rows ending
    ''' at UpdateRowDisplayed. With UpdateRowDisplayed = 20 this box edits Events(3).
    ''' </summary>
    Private Sub Amount18c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount18c.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player3Amount = Amount18c.Text) Or (Amount18c.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player3Amount = Amount18c.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' First d box. It follows the same pattern as the c boxes but writes Player4Amount, starting
    ''' again at offset 0, so it edits the same event as Amount1c.
    ''' </summary>
    Private Sub Amount1d_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount1d.TextChanged
        Try
            ' The comparison is against Player4Amount, so an equal Player3Amount on the same row
            ' does not count as a match here.
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player4Amount = Amount1d.Text) Or (Amount1d.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                ' Stores the text as Player4Amount. Player3Amount of the same event is left as it
                ' was.
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player4Amount = Amount1d.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Second d box, offset 1. With UpdateRowDisplayed = 10 it edits Events(9).Player4Amount, the
    ''' same event that Amount2c edits.
    ''' </summary>
    Private Sub Amount2d_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount2d.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player4Amount = Amount2d.Text) Or (Amount2d.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player4Amount = Amount2d.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Third d box, offset 2. With UpdateRowDisplayed = 10 it edits Events(8).Player4Amount.
    ''' </summary>
    Private Sub Amount3d_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount3d.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player4Amount = Amount3d.Text) Or (Amount3d.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player4Amount = Amount3d.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub
    ''' <summary>
    ''' Fourth d box, offset 3. With UpdateRowDisplayed = 10 it edits Events(7).Player4Amount. As
    ''' with every box here, an error in the index or the assignment ends in the same beep and
    ''' message.
    ''' </summary>
    Private Sub Amount4d_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount4d.TextChanged
        Try
            If (Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player4Amount = Amount4d.Text) Or (Amount4d.Text = "-") Then
                'Nothing to update, unless more than one amount column displayed
            Else
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player4Amount = Amount4d.Text
                ChangeMade = True
                If SaveDisabled = False Then
                    If SaveAsNewButton.Visible = False Then
                        SaveButton.Visible = True
                    End If
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

#End Region

End Class
