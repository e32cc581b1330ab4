''' <summary>
''' Checks the season data that the user enters, which is held in shared module state, and stops the
''' program with a message when showing an error fails. ValidateSetup checks the active season's
''' title, period, logo choice and ten player name slots, and sets the shared ChangeValid flag to
''' True only when every check passes. ValidateUpdate runs only while ChangeValid is already True,
''' so it is meant to follow a step that set the flag. It clears the flag when a game row holds an
''' amount out of range, holds text that will not parse, or does not sum to zero. Each failure is
''' reported through a message box, not a return value.
''' </summary>
Module ProceduresModule

#Region " General Procedures "


    ''' <summary>
    ''' Passes the message to the abort form through the shared AbortMessage field, so the field is
    ''' set before the form is created.
    ''' </summary>
    Public Sub Abort(ByVal ErrorMessage As String)

        Try
            AbortMessage = ErrorMessage
            Dim Temp As New AbortForm
            ' ShowDialog blocks here until the form is closed.
            Temp.ShowDialog()

        Catch
            ' Reached if creating or showing the form throws; this fallback needs nothing from the
            ' form, and End then terminates the whole application at once.
            MsgBox("A system file is either missing or corrupted. The Game scorer is having to stop.")
            End
        End Try

    End Sub

#End Region
#Region " Validation Procedures "

    ''' <summary>
    ''' The checks run in a fixed order and only the first failure is reported, so the user sees
    ''' problems one at a time. ChangeValid is only ever set to True here, never False, so a caller
    ''' that relies on it must clear it before calling.
    ''' </summary>
    Public Sub ValidateSetup()

        Dim Temp As Integer

        If StripSpaces(Seasons(ActiveSeasonNo).Title) = "" Then
            ' No title entered
            MsgBox("Please enter a title to be used for this season.")
        ElseIf StripSpaces(Seasons(ActiveSeasonNo).Period) = "" Then
            ' No period entered
            MsgBox("Please enter the time period for the season.")
        ElseIf StripSpaces(Seasons(ActiveSeasonNo).LogoOnOff) = "y" And _
                StripSpaces(Seasons(ActiveSeasonNo).LogoImage) = "" Then
            ' Logo button selected but no logo on file
            MsgBox("Please select a logo if you wish to use this feature.")
        Else
            ' Count players
            Temp = 0
            ' Filled slots are counted, not required in order, so names in slots 1 and 3 with slot
            ' 2 blank give a count of two and pass.
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then Temp += 1
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then Temp += 1
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then Temp += 1
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then Temp += 1
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then Temp += 1
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then Temp += 1
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then Temp += 1
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then Temp += 1
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then Temp += 1
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then Temp += 1

            ' With one named player Temp is 1, the message is shown and ChangeValid is left as it
            ' was.
            If Temp < 2 Then
                ' Not enough players
                MsgBox("A season must have at leaset two players.")
            Else
                ' Setup is correct
                ChangeValid = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' If ChangeValid is False on entry, nothing is checked. Each problem found clears the flag,
    ''' and the flag is never set back to True here.
    ''' </summary>
    Public Sub ValidateUpdate()

        Dim EventNo, Loop1 As Integer
        Dim Temp, Temp1 As Decimal

        If ChangeValid = True Then
            ' A season with no games yet still has its first rows checked.
                Try
                    ' Caps the rows to check at MaxEvents; with 3 events played, MaxNewEvents at 5
                    ' and MaxEvents at 100, rows 1 to 8 are checked, while with 98 played the sum
                    ' of 103 passes the cap and rows 1 to 100 are checked.
                    If Seasons(ActiveSeasonNo).NoOfEvents + MaxNewEvents >= MaxEvents Then
                        EventNo = MaxEvents
                    Else
                        EventNo = Seasons(ActiveSeasonNo).NoOfEvents + MaxNewEvents
                    End If

                    ' Rows are indexed from 1. A row whose amounts are all empty skips every parse
                    ' and sums to zero, so it passes.
                    For Loop1 = 1 To EventNo
                        With Seasons(ActiveSeasonNo).Events(Loop1)

                            ' Check entries
                            If .Player1Amount <> "" Then
                                ' Convert.ToDecimal parses with the current culture's number
                                ' format. Text that is not a number throws and jumps to the Catch
                                ' below.
                                Temp = Convert.ToDecimal(.Player1Amount)
                                ' An out-of-range amount does not stop the loop, so a row with
                                ' several bad amounts shows this message once for each, and later
                                ' rows are still checked.
                                If Temp < -9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                ElseIf Temp > 9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                End If
                            End If

                            If .Player2Amount <> "" Then
                                Temp = Convert.ToDecimal(.Player2Amount)
                                If Temp < -9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                ElseIf Temp > 9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                End If
                            End If

                            If .Player3Amount <> "" Then
                                Temp = Convert.ToDecimal(.Player3Amount)
                                If Temp < -9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                ElseIf Temp > 9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                End If
                            End If

                            If .Player4Amount <> "" Then
                                Temp = Convert.ToDecimal(.Player4Amount)
                                If Temp < -9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                ElseIf Temp > 9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                End If
                            End If

                            If .Player5Amount <> "" Then
                                Temp = Convert.ToDecimal(.Player5Amount)
                                If Temp < -9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                ElseIf Temp > 9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                End If
                            End If

                            If .Player6Amount <> "" Then
                                Temp = Convert.ToDecimal(.Player6Amount)
                                If Temp < -9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                ElseIf Temp > 9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                End If
                            End If

                            If .Player7Amount <> "" Then
                                Temp = Convert.ToDecimal(.Player7Amount)
                                If Temp < -9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                ElseIf Temp > 9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                End If
                            End If

                            If .Player8Amount <> "" Then
                                Temp = Convert.ToDecimal(.Player8Amount)
                                If Temp < -9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                ElseIf Temp > 9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                End If
                            End If

                            If .Player9Amount <> "" Then
                                Temp = Convert.ToDecimal(.Player9Amount)
                                If Temp < -9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                ElseIf Temp > 9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                End If
                            End If

                            If .Player10Amount <> "" Then
                                Temp = Convert.ToDecimal(.Player10Amount)
                                If Temp < -9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                ElseIf Temp > 9999.99 Then
                                    ChangeValid = False
                                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                                End If
                            End If

                            ' The entered amounts on each row must net to zero; for example 12.50,
                            ' -7.50 and -5 sum to 0 and pass, while 10 and -9 leave 1 and fail.
                            ' Blank slots add nothing.
                            Temp1 = 0
                            If .Player1Amount <> "" Then Temp1 += Convert.ToDecimal(.Player1Amount)
                            If .Player2Amount <> "" Then Temp1 += Convert.ToDecimal(.Player2Amount)
                            If .Player3Amount <> "" Then Temp1 += Convert.ToDecimal(.Player3Amount)
                            If .Player4Amount <> "" Then Temp1 += Convert.ToDecimal(.Player4Amount)
                            If .Player5Amount <> "" Then Temp1 += Convert.ToDecimal(.Player5Amount)
                            If .Player6Amount <> "" Then Temp1 += Convert.ToDecimal(.Player6Amount)
                            If .Player7Amount <> "" Then Temp1 += Convert.ToDecimal(.Player7Amount)
                            If .Player8Amount <> "" Then Temp1 += Convert.ToDecimal(.Player8Amount)
                            If .Player9Amount <> "" Then Temp1 += Convert.ToDecimal(.Player9Amount)
                            If .Player10Amount <> "" Then Temp1 += Convert.ToDecimal(.Player10Amount)
                            ' This check runs even after an amount was found out of range, so one
                            ' row can raise both messages.
                            If Temp1 <> 0 Then
                                ' Totals did not zero
                                ChangeValid = False
                                MsgBox("The total amount won and lost need to match.")
                            End If
                        End With
                    Next Loop1
                Catch
                    ' The Try wraps the whole loop, so a parse failure on any row stops the checks
                    ' on all remaining rows. The same range message also covers text that does not
                    ' parse as a number.
                    ChangeValid = False
                    MsgBox("Amounts have to be in the range of +/- 9999.99.")
                End Try
        End If

    End Sub

#End Region
End Module
