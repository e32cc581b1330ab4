Option Strict Off
Option Explicit On 
Imports System
Imports System.Drawing.Printing
Imports System.Messaging
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Keeps the Player1Amount and Player2Amount fields of the active season's events in step with
    ''' a grid of text boxes, using one TextChanged handler per box. Boxes ending in "a" write
    ''' Player1Amount and boxes ending in "b" write Player2Amount. The number in a box name picks
    ''' the event by counting down from UpdateRowDisplayed, so box N edits Events(UpdateRowDisplayed
    ''' - (N - 1)). With UpdateRowDisplayed = 20, Amount15a edits Events(6). Each handler ignores
    ''' text that equals the stored value and a lone "-". Otherwise it stores the text, sets the
    ''' shared ChangeMade flag and may show SaveButton, and any exception ends in a beep and a
    ''' message box.
    ''' </summary>
    Private Sub Amount15a_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount15a.TextChanged
        ' The index UpdateRowDisplayed - 14 is negative when UpdateRowDisplayed is below 14.
        ' Whatever the lookup throws then is caught by the bare Catch below, as is any other
        ' exception in this block.
        Try
            ' Or evaluates both operands, so the stored value is compared with the text even when
            ' the text is "-". Under Option Strict Off this comparison may convert between the
            ' field's type and the string, and a failed conversion lands in the Catch. Equal text
            ' means the box already shows the value held, so nothing is marked as changed.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player1Amount = Amount15a.Text Or Amount15a.Text = "-" Then
                Exit Sub
            End If
            ' The text is assigned straight to the field, so any conversion into the field's type
            ' happens here. If that throws, ChangeMade below is never set.
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player1Amount = Amount15a.Text
            ' ChangeMade is state shared by every handler here, and it is set even when saving is
            ' disabled.
            ChangeMade = True
            If SaveDisabled = False Then
                ' SaveButton is shown only when saving is enabled and SaveAsNewButton is hidden.
                ' In every other case its visibility is left as it was, and no handler here ever
                ' hides it.
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            ' The rejected text stays in the box while the event keeps its previous amount.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Box 16 reaches back 15 rows. With UpdateRowDisplayed = 20 it edits Events(5), and
    ''' UpdateRowDisplayed must be at least 15 to give a non-negative index.
    ''' </summary>
    Private Sub Amount16a_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount16a.TextChanged
        Try
            ' A lone minus sign exits before anything is stored, so only the text typed after it
            ' reaches the event.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player1Amount = Amount16a.Text Or Amount16a.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player1Amount = Amount16a.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Box 17 writes Player1Amount of Events(UpdateRowDisplayed - 16), so with UpdateRowDisplayed =
    ''' 30 it edits Events(14).
    ''' </summary>
    Private Sub Amount17a_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount17a.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player1Amount = Amount17a.Text Or Amount17a.Text = "-" Then
                Exit Sub
            End If
            ' This is the same event object that Amount17b writes, but a different field.
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player1Amount = Amount17a.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Box 18 sits deepest in the grid at Events(UpdateRowDisplayed - 17), so with
    ''' UpdateRowDisplayed = 17 it edits Events(0).
    ''' </summary>
    Private Sub Amount18a_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount18a.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player1Amount = Amount18a.Text Or Amount18a.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player1Amount = Amount18a.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            ' The message is the same for a bad conversion and for a missing row.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' The first "b" box edits Player2Amount of the event at UpdateRowDisplayed itself, with no
    ''' offset. Each "b" box shares its event with the "a" box of the same number, as 15a and 15b
    ''' both use Events(UpdateRowDisplayed - 14).
    ''' </summary>
    Private Sub Amount1b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount1b.TextChanged
        Try
            ' Player2Amount is compared and written exactly as Player1Amount is in the "a" boxes,
            ' so the same conversion and catch rules apply.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player2Amount = Amount1b.Text Or Amount1b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player2Amount = Amount1b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' With UpdateRowDisplayed = 20, this box edits Player2Amount of Events(19).
    ''' </summary>
    Private Sub Amount2b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount2b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player2Amount = Amount2b.Text Or Amount2b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player2Amount = Amount2b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 2, so with UpdateRowDisplayed = 20 it edits Events(18).
    ''' </summary>
    Private Sub Amount3b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount3b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player2Amount = Amount3b.Text Or Amount3b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player2Amount = Amount3b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 3, so with UpdateRowDisplayed = 3 it edits Events(0), and any smaller value gives a
    ''' negative index.
    ''' </summary>
    Private Sub Amount4b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount4b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player2Amount = Amount4b.Text Or Amount4b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player2Amount = Amount4b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 4, so with UpdateRowDisplayed = 10 it edits Events(6).
    ''' </summary>
    Private Sub Amount5b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount5b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player2Amount = Amount5b.Text Or Amount5b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player2Amount = Amount5b.Text
            ChangeMade = True
            ' SaveDisabled suppresses only the button, not the ChangeMade flag set just above.
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 5, so with UpdateRowDisplayed = 12 it edits Events(7).
    ''' </summary>
    Private Sub Amount6b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount6b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player2Amount = Amount6b.Text Or Amount6b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player2Amount = Amount6b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 6, so with UpdateRowDisplayed = 6 it edits Events(0).
    ''' </summary>
    Private Sub Amount7b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount7b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player2Amount = Amount7b.Text Or Amount7b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player2Amount = Amount7b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 7, so with UpdateRowDisplayed = 25 it edits Events(18).
    ''' </summary>
    Private Sub Amount8b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount8b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player2Amount = Amount8b.Text Or Amount8b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player2Amount = Amount8b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 8, so with UpdateRowDisplayed = 8 it edits Events(0).
    ''' </summary>
    Private Sub Amount9b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount9b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player2Amount = Amount9b.Text Or Amount9b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player2Amount = Amount9b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 9, so with UpdateRowDisplayed = 20 it edits Events(11).
    ''' </summary>
    Private Sub Amount10b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount10b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player2Amount = Amount10b.Text Or Amount10b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player2Amount = Amount10b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 10, so with UpdateRowDisplayed = 15 it edits Events(5).
    ''' </summary>
    Private Sub Amount11b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount11b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player2Amount = Amount11b.Text Or Amount11b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player2Amount = Amount11b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 11, so with UpdateRowDisplayed = 11 it edits Events(0).
    ''' </summary>
    Private Sub Amount12b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount12b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player2Amount = Amount12b.Text Or Amount12b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player2Amount = Amount12b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 12, so with UpdateRowDisplayed = 20 it edits Events(8).
    ''' </summary>
    Private Sub Amount13b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount13b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player2Amount = Amount13b.Text Or Amount13b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player2Amount = Amount13b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 13, so with UpdateRowDisplayed = 20 it edits Events(7).
    ''' </summary>
    Private Sub Amount14b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount14b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player2Amount = Amount14b.Text Or Amount14b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player2Amount = Amount14b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 14, the same row as Amount15a, so with UpdateRowDisplayed = 20 it edits Events(6).
    ''' </summary>
    Private Sub Amount15b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount15b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player2Amount = Amount15b.Text Or Amount15b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player2Amount = Amount15b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 15, so with UpdateRowDisplayed = 16 it edits Events(1).
    ''' </summary>
    Private Sub Amount16b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount16b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player2Amount = Amount16b.Text Or Amount16b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player2Amount = Amount16b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' Offset 16, so with UpdateRowDisplayed = 16 it edits Events(0).
    ''' </summary>
    Private Sub Amount17b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount17b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player2Amount = Amount17b.Text Or Amount17b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player2Amount = Amount17b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' The largest offset, 17, so this box needs UpdateRowDisplayed of at least 17. With
    ''' UpdateRowDisplayed = 20 it edits Events(3).
    ''' </summary>
    Private Sub Amount18b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Amount18b.TextChanged
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player2Amount = Amount18b.Text Or Amount18b.Text = "-" Then
                Exit Sub
            End If
            Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player2Amount = Amount18b.Text
            ChangeMade = True
            If SaveDisabled = False Then
                If SaveAsNewButton.Visible = False Then SaveButton.Visible = True
            End If
        Catch
            ' Any failure here leaves both Player2Amount and ChangeMade as they were.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub

End Class
