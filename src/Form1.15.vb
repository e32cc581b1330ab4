' Each handler copies what the user types into one on-screen text box back into the matching event
' record of the active season, for a block of rows that moves with UpdateRowDisplayed. Location
' boxes store their text in EventLocation after passing it through StripSpaces, while the "a"
' amount boxes store their text in Player1Amount as it stands. Box number n always addresses
' Events(UpdateRowDisplayed - (n - 1)), so UpdateRowDisplayed must already point at the event
' shown in box 1 before any box text changes. Each store sets the shared ChangeMade flag and may
' reveal SaveButton, and any exception is reported with a beep and a message box rather than
' passed on.
Imports System.IO.Ports
Imports System.Math
Imports System.Security.Cryptography
Imports CrystalDecisions.ReportSource

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Location box 10 edits Events(UpdateRowDisplayed - 9), so with UpdateRowDisplayed = 20 it
    ''' targets Events(11). TextChanged fires when code sets Text as well as when the user types, so
    ''' this handler also runs while the rows are being filled.
    ''' </summary>
    Private Sub Location10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Location10.TextChanged
        ' Get new value
        Try
            ' Comparing before storing means that when code loads a box with the value already
            ' stored, nothing is flagged as changed. Only a real difference reaches the
            ' assignment.
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).EventLocation <> StripSpaces(Location10.Text) Then
                ' The test above and the value stored both use the StripSpaces result.
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).EventLocation = StripSpaces(Location10.Text)
                ' ChangeMade records that the in-memory season now differs from what was loaded.
                ' Nothing in these handlers ever sets it back to False.
                ChangeMade = True
                ' SaveButton is shown only when saving is not disabled and the save-as-new button
                ' is not already visible. Otherwise the edit is kept in memory and the buttons
                ' stay as they are.
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            ' Any exception inside the Try lands here, for example when UpdateRowDisplayed is
            ' below 9 and the index becomes negative. When the failure is in the lookup itself,
            ' the stored location is left untouched.
            Beep()
            MsgBox("This is not a valid location.")
        End Try
    End Sub 'Location10_TextChanged

    ''' <summary>
    ''' This follows the same pattern one row further back: box 11 edits Events(UpdateRowDisplayed -
    ''' 10), which is Events(10) when UpdateRowDisplayed = 20.
    ''' </summary>
    Private Sub Location11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Location11.TextChanged
        ' Get new value
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).EventLocation <> StripSpaces(Location11.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).EventLocation = StripSpaces(Location11.Text)
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.")
        End Try
    End Sub 'Location11_TextChanged

    ''' <summary>
    ''' Box 12 edits Events(UpdateRowDisplayed - 11), which is Events(9) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Location12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Location12.TextChanged
        ' Get new value
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).EventLocation <> StripSpaces(Location12.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).EventLocation = StripSpaces(Location12.Text)
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.")
        End Try
    End Sub 'Location12_TextChanged

    ''' <summary>
    ''' Box 13 edits Events(UpdateRowDisplayed - 12). UpdateRowDisplayed = 12 gives index 0, and
    ''' anything smaller is negative and ends in the catch below with the location message.
    ''' </summary>
    Private Sub Location13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Location13.TextChanged
        ' Get new value
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).EventLocation <> StripSpaces(Location13.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).EventLocation = StripSpaces(Location13.Text)
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.")
        End Try
    End Sub 'Location13_TextChanged

    ''' <summary>
    ''' Box 14 edits Events(UpdateRowDisplayed - 13), which is Events(7) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Location14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Location14.TextChanged
        ' Get new value
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).EventLocation <> StripSpaces(Location14.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).EventLocation = StripSpaces(Location14.Text)
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.")
        End Try
    End Sub 'Location14_TextChanged

    ''' <summary>
    ''' Box 15 edits Events(UpdateRowDisplayed - 14), which is Events(6) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Location15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Location15.TextChanged
        ' Get new value
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).EventLocation <> StripSpaces(Location15.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).EventLocation = StripSpaces(Location15.Text)
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.")
        End Try
    End Sub 'Location15_TextChanged

    ''' <summary>
    ''' Box 16 edits Events(UpdateRowDisplayed - 15), which is Events(5) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Location16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Location16.TextChanged
        ' Get new value
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).EventLocation <> StripSpaces(Location16.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).EventLocation = StripSpaces(Location16.Text)
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.")
        End Try
    End Sub 'Location16_TextChanged


    ''' <summary>
    ''' Box 17 edits Events(UpdateRowDisplayed - 16), which is Events(4) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Location17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Location17.TextChanged
        ' Get new value
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).EventLocation <> StripSpaces(Location17.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).EventLocation = StripSpaces(Location17.Text)
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.")
        End Try
    End Sub 'Location17_TextChanged

    ''' <summary>
    ''' Box 18 edits Events(UpdateRowDisplayed - 17), the furthest-back location row handled here.
    ''' With UpdateRowDisplayed = 30 it targets Events(13).
    ''' </summary>
    Private Sub Location18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Location18.TextChanged
        ' Get new value
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).EventLocation <> StripSpaces(Location18.Text) Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).EventLocation = StripSpaces(Location18.Text)
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid location.")
        End Try
    End Sub 'Location18_TextChanged

    ''' <summary>
    ''' Amount box 1 edits Events(UpdateRowDisplayed) itself, and the amount boxes count back the
    ''' same way as the location boxes. So Amount10a and Location10 both address
    ''' Events(UpdateRowDisplayed - 9). The text is passed to Player1Amount without StripSpaces.
    ''' </summary>
    Private Sub Amount1a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount1a.TextChanged
        Try
            ' Get new value
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player1Amount <> Amount1a.Text And Amount1a.Text <> "-" Then
                ' The If above uses And, which evaluates both sides, so the comparison still runs
                ' when the box holds only "-". The "-" test only stops that text from being
                ' stored, so the previous amount stays until the next change to the box runs this
                ' handler again.
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player1Amount = Amount1a.Text
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            ' Any failure in the comparison or the store is reported as an invalid amount, even
            ' when the cause is the row index. The text box keeps what was typed, while the record
            ' keeps its earlier value.
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub 'Amount1a_TextChanged

    ''' <summary>
    ''' Box 2 edits Events(UpdateRowDisplayed - 1), which is Events(19) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Amount2a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount2a.TextChanged
        Try
            ' Get new value
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player1Amount <> Amount2a.Text And Amount2a.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player1Amount = Amount2a.Text
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub 'Amount2a_TextChanged

    ''' <summary>
    ''' Box 3 edits Events(UpdateRowDisplayed - 2), which is Events(18) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Amount3a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount3a.TextChanged
        Try
            ' Get new value
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player1Amount <> Amount3a.Text And Amount3a.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player1Amount = Amount3a.Text
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub 'Amount3a_TextChanged

    ''' <summary>
    ''' Box 4 edits Events(UpdateRowDisplayed - 3), which is Events(17) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Amount4a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount4a.TextChanged
        Try
            ' Get new value
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player1Amount <> Amount4a.Text And Amount4a.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player1Amount = Amount4a.Text
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub 'Amount4a_TextChanged

    ''' <summary>
    ''' Box 5 edits Events(UpdateRowDisplayed - 4), which is Events(16) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Amount5a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount5a.TextChanged
        Try
            ' Get new value
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player1Amount <> Amount5a.Text And Amount5a.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player1Amount = Amount5a.Text
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub 'Amount5a_TextChanged

    ''' <summary>
    ''' Box 6 edits Events(UpdateRowDisplayed - 5), which is Events(15) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Amount6a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount6a.TextChanged
        Try
            ' Get new value
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player1Amount <> Amount6a.Text And Amount6a.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player1Amount = Amount6a.Text
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub 'Amount6a_TextChanged

    ''' <summary>
    ''' Box 7 edits Events(UpdateRowDisplayed - 6), which is Events(14) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Amount7a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount7a.TextChanged
        Try
            ' Get new value
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player1Amount <> Amount7a.Text And Amount7a.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player1Amount = Amount7a.Text
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub 'Amount7a_TextChanged

    ''' <summary>
    ''' Box 8 edits Events(UpdateRowDisplayed - 7), which is Events(13) when UpdateRowDisplayed =
    ''' 20. The same "-" rule applies: a lone minus sign is compared but never stored.
    ''' </summary>
    Private Sub Amount8a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount8a.TextChanged
        ' Get new value
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player1Amount <> Amount8a.Text And Amount8a.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player1Amount = Amount8a.Text
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub 'Amount8a_TextChanged

    ''' <summary>
    ''' Box 9 edits Events(UpdateRowDisplayed - 8), which is Events(12) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Amount9a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount9a.TextChanged
        ' Get new value
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player1Amount <> Amount9a.Text And Amount9a.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player1Amount = Amount9a.Text
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub 'Amount9a_TextChanged

    ''' <summary>
    ''' Box 10 edits Events(UpdateRowDisplayed - 9), the same record as Location10. One row can
    ''' therefore have its location and amount changed by two separate handlers, each setting
    ''' ChangeMade on its own.
    ''' </summary>
    Private Sub Amount10a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount10a.TextChanged
        ' Get new value
        Try
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player1Amount <> Amount10a.Text And Amount10a.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player1Amount = Amount10a.Text
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub 'Amount10a_TextChanged

    ''' <summary>
    ''' Box 11 edits Events(UpdateRowDisplayed - 10), which is Events(10) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Amount11a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount11a.TextChanged
        Try
            ' Get new value
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player1Amount <> Amount11a.Text And Amount11a.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player1Amount = Amount11a.Text
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub 'Amount11a_TextChanged

    ''' <summary>
    ''' Box 12 edits Events(UpdateRowDisplayed - 11), which is Events(9) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Amount12a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount12a.TextChanged
        Try
            ' Get new value
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player1Amount <> Amount12a.Text And Amount12a.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player1Amount = Amount12a.Text
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub 'Amount12a_TextChanged

    ''' <summary>
    ''' Box 13 edits Events(UpdateRowDisplayed - 12), which is Events(8) when UpdateRowDisplayed =
    ''' 20.
    ''' </summary>
    Private Sub Amount13a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount13a.TextChanged
        Try
            ' Get new value
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player1Amount <> Amount13a.Text And Amount13a.Text <> "-" Then
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player1Amount = Amount13a.Text
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub 'Amount13a_TextChanged

    ''' <summary>
    ''' Amount14a is the last amount box here and edits Events(UpdateRowDisplayed - 13). A value of
    ''' UpdateRowDisplayed below 13 makes the index negative, so typing here beeps and shows the
    ''' amount message instead of storing anything.
    ''' </summary>
    Private Sub Amount14a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Amount14a.TextChanged
        Try
            ' Get new value
            If Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player1Amount <> Amount14a.Text And Amount14a.Text <> "-" Then
                ' This stores the text exactly as typed, only after it differs from the current
                ' Player1Amount and is not a lone "-".
                Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player1Amount = Amount14a.Text
                ChangeMade = True
                If Not SaveDisabled And Not SaveAsNewButton.Visible Then
                    SaveButton.Visible = True
                End If
            End If
        Catch
            Beep()
            MsgBox("This is not a valid amount.")
        End Try
    End Sub 'Amount14a_TextChanged

End Class
