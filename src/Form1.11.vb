Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills up to eighteen screen rows from the active season's events, newest first. Row k shows
    ''' Events(UpdateRowDisplayed - (k - 1)), and a row is filled only while that index is above
    ''' zero, so the lowest index ever read is 1 and Events(0) never appears. With
    ''' UpdateRowDisplayed = 5, rows 1 to 5 show events 5, 4, 3, 2 and 1, and rows 6 to 18 are not
    ''' touched. With 30, rows 1 to 18 show events 30 down to 13, and nothing older is on screen.
    ''' This routine only ever sets Visible to True and never clears text. Controls filled by an
    ''' earlier call, or shown for a player whose name has since become empty, keep their earlier
    ''' state and contents here. ActiveSeasonNo must be a valid index into Seasons, and
    ''' UpdateRowDisplayed must not exceed the upper bound of that season's Events.
    ''' </summary>
    Private Sub DisplayEvents()
        ' A count of zero or below fails this test and every test after it, so the call changes
        ' nothing on screen. Row 1's block stands alone, and rows 2 to 18 nest below. Each deeper
        ' test is stricter: UpdateRowDisplayed - k > 0 implies UpdateRowDisplayed - (k - 1) > 0.
        ' So the nesting gives the same result eighteen separate tests would.
        If UpdateRowDisplayed > 0 Then
            ' The date and location of a filled row always become visible. Only the amount boxes
            ' depend on the player names.
            Date1.Visible = True
            ' Date1 and Location1 are switched on before any name is tested. Even a season whose
            ' ten names all reduce to an empty string gets a visible date and location on row 1.
            ' In that case row 1 shows only those two controls, plus any amount boxes an earlier
            ' call left on.
            Location1.Visible = True
            ' Amount columns are shown from the season's player names, not from the event's
            ' amounts. A player whose name StripSpaces reduces to an empty string keeps a hidden
            ' box even if the event stores an amount for that player. A named player's box is
            ' shown whatever the amount holds.
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                ' The letter suffix a to j pairs with Player1 to Player10 in order, and the number
                ' before it is the screen row. Amount7c is row 7, player 3, and it shows
                ' Player3Amount of Events(UpdateRowDisplayed - 6).
                Amount1a.Visible = True
            End If
            ' Every row re-reads and re-tests the same ten names. Nothing in this routine changes
            ' ActiveSeasonNo or the names, so every filled row gets the same set of visible amount
            ' columns.
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                ' Amount1b follows Player2 alone. Take a season that names only Player1 and
                ' Player2: a and b are turned on here, and c to j are left as they were. Those can
                ' still be visible from an earlier season that named more players, because no step
                ' in this routine sets Visible to False.
                Amount1b.Visible = True
            End If
            ' Each name is tested on its own, so a gap in the list stays a gap. If Player3 is
            ' blank and Player4 is named, the c box stays as it was and the d box is shown.
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                ' If StripSpaces hands back a String that is Nothing, VB's string comparison
                ' counts Nothing as equal to "". The test then fails and Amount1c is left as it
                ' was, the same outcome as a name that StripSpaces reduces to an empty string.
                Amount1c.Visible = True
            End If
            ' The number of these tests grows with the rows filled: ten StripSpaces calls per row.
            ' A count of 5 makes 50 calls, and a count of 18 or more makes 180, all over the same
            ' ten names.
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                Amount1d.Visible = True
            End If
            ' Amount1e is the fifth column, and Player5's name alone decides it. A season naming
            ' Player1 to Player5 turns on a to e on every filled row and makes no visibility
            ' change to f to j.
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                Amount1e.Visible = True
            End If
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                Amount1f.Visible = True
            End If
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                Amount1g.Visible = True
            End If
            ' Visible is only ever assigned True, and assigning True to a control that is already
            ' visible changes nothing. So running this routine twice in a row with the same inputs
            ' leaves the same set of visible boxes as running it once.
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                Amount1h.Visible = True
            End If
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                Amount1i.Visible = True
            End If
            ' Player10 is the last name tested for row 1. From here on the row only writes values,
            ' so the set of amount boxes this call turns on for row 1 is settled before any part
            ' of the event is read.
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                Amount1j.Visible = True
            End If
            ' This is the first read of Events. If UpdateRowDisplayed is past the array's upper
            ' bound, it throws here. By then Date1, Location1 and the named amount boxes are
            ' already visible, but none of their values has changed. If EventDate holds text that
            ' does not parse as a date, Convert.ToDateTime throws instead. Either way, every later
            ' row keeps what it showed before.
            Date1.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).EventDate)
            ' No format is passed to Convert.ToString. The location and the amounts appear in the
            ' default text form of whatever type they are stored as.
            Location1.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).EventLocation
            ' Text goes into all ten boxes whether or not they were made visible above. A hidden
            ' box therefore still holds this event's amount for that player slot.
            Amount1a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player1Amount
            ' If Player2Amount is not a String, Option Strict Off lets this assignment convert it
            ' without a cast. A numeric amount then becomes text in the current culture's format,
            ' so the decimal separator shown follows the machine's regional settings.
            Amount1b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player2Amount
            Amount1c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player3Amount
            Amount1d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player4Amount
            ' Each of these writes looks up Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed)
            ' again. Nothing in this routine assigns ActiveSeasonNo or UpdateRowDisplayed, so all
            ' ten boxes of row 1, together with Date1 and Location1, come from the same event
            ' element.
            Amount1e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player5Amount
            Amount1f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player6Amount
            Amount1g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player7Amount
            Amount1h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player8Amount
            ' Unlike visibility, row 1's contents are rewritten on every call that has a count of
            ' 1 or more and gets past the date conversion. After such a call Amount1i holds the
            ' newest event's Player9Amount, whether the box is visible or not.
            Amount1i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player9Amount
            ' Row 1 always holds the event at UpdateRowDisplayed itself, so it shows the newest
            ' event whenever the count is above zero.
            Amount1j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed).Player10Amount
        End If
        ' Row 2 reads offset 1 and needs a count of at least 2. It shows the event just before the
        ' newest. With UpdateRowDisplayed = 2 that is event 1, and the row 3 test fails because 2
        ' - 2 = 0.
        If UpdateRowDisplayed - 1 > 0 Then
            ' With a count of exactly 1, row 2 is skipped. If an earlier call used 6, Date2 and
            ' the rest of row 2 still show event 5 from that call, directly under row 1's event 1
            ' from this call. The routine neither hides nor clears the row.
            Date2.Visible = True
            ' Location2, like Date2, is shown for every count of 2 or more regardless of names.
            ' With a count of 2 and no named players, rows 1 and 2 show the locations of events 2
            ' and 1, and no amount box's visibility changes.
            Location2.Visible = True
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                ' Amount2a is row 2, player 1, and takes Player1Amount of
                ' Events(UpdateRowDisplayed - 1). With a count of 8 that is event 7's first
                ' amount.
                Amount2a.Visible = True
            End If
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                Amount2b.Visible = True
            End If
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                Amount2c.Visible = True
            End If
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                Amount2d.Visible = True
            End If
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                Amount2e.Visible = True
            End If
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                Amount2f.Visible = True
            End If
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                Amount2g.Visible = True
            End If
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                Amount2h.Visible = True
            End If
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                Amount2i.Visible = True
            End If
            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                ' After these ten tests row 2 has at least the boxes row 1 got, and rows can
                ' differ. Say an earlier call for a ten-name season with a count of 1 turned on
                ' all of row 1. A later call for a two-name season with a count of 2 then leaves
                ' row 1 fully visible but turns on only a and b on row 2, if row 2 had none
                ' visible before.
                Amount2j.Visible = True
            End If
            ' Row 2's date comes from one event before the newest. The same Convert.ToDateTime
            ' rule applies here as on row 1: unparseable text throws and leaves rows 3 to 18 as
            ' they were.
            Date2.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).EventDate)
            ' Row 2's index cannot run past the upper bound once row 1 has been read.
            ' UpdateRowDisplayed - 1 is smaller than the index row 1 used and is still at least 1.
            ' The same holds for every deeper row, so an out-of-range index is never why the call
            ' stops below row 1.
            Location2.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).EventLocation
            ' If Date2's conversion above threw, this line is never reached. Location2 and all ten
            ' row-2 amounts then keep their earlier text, while Date2, Location2 and the named
            ' boxes have already been made visible.
            Amount2a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player1Amount
            Amount2b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player2Amount
            Amount2c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player3Amount
            Amount2d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player4Amount
            Amount2e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player5Amount
            Amount2f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player6Amount
            Amount2g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player7Amount
            Amount2h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player8Amount
            Amount2i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player9Amount
            ' Amount2j finishes row 2. With a count of 2 the row 3 test below fails and the call
            ' ends here, with exactly two rows rewritten.
            Amount2j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 1).Player10Amount
            ' Row 3 reads offset 2 and needs a count of at least 3. With UpdateRowDisplayed = 3 it
            ' shows event 1. With 10 it shows event 8.
            If UpdateRowDisplayed - 2 > 0 Then
                ' Date3 is reached only after rows 1 and 2 have been written in full. With a count
                ' of 7, rows 1 to 3 show events 7, 6 and 5, and the nesting carries on to row 4.
                Date3.Visible = True
                ' Location3 is turned on before Date3's conversion runs. If that conversion
                ' throws, Location3 is left visible with its old text and row 3's amounts are not
                ' rewritten.
                Location3.Visible = True
                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                    ' Amount3a is row 3, player 1, and shows Player1Amount of
                    ' Events(UpdateRowDisplayed - 2). With a count of 7 that is event 5.
                    Amount3a.Visible = True
                End If
                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                    Amount3b.Visible = True
                End If
                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                    Amount3c.Visible = True
                End If
                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                    Amount3d.Visible = True
                End If
                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                    Amount3e.Visible = True
                End If
                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                    Amount3f.Visible = True
                End If
                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                    Amount3g.Visible = True
                End If
                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                    Amount3h.Visible = True
                End If
                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                    Amount3i.Visible = True
                End If
                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                    Amount3j.Visible = True
                End If
                ' If EventDate is already a DateTime, Convert.ToDateTime returns it as is and
                ' cannot fail. Text is parsed under the current culture's date rules, so the same
                ' stored text can give a different day, or be rejected, on a machine with other
                ' regional settings. A Nothing EventDate gives DateTime.MinValue rather than an
                ' exception.
                Date3.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).EventDate)
                ' Location3.Text comes from the same event as Date3. With a count of 3 that is
                ' event 1, the oldest event this routine can show.
                Location3.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).EventLocation
                Amount3a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player1Amount
                Amount3b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player2Amount
                Amount3c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player3Amount
                Amount3d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player4Amount
                Amount3e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player5Amount
                Amount3f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player6Amount
                Amount3g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player7Amount
                Amount3h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player8Amount
                Amount3i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player9Amount
                ' Amount3j completes row 3. With a count of 3 the test below fails, since 3 - 3 =
                ' 0, and rows 4 to 18 keep whatever they showed before this call.
                Amount3j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 2).Player10Amount
                ' Row 4 reads offset 3 and needs a count of at least 4. A count of exactly 4 fills
                ' rows 1 to 4 with events 4, 3, 2 and 1, then stops before row 5.
                If UpdateRowDisplayed - 3 > 0 Then
                    ' The test for row 4 sits inside row 3's block, so Date4 can only change after
                    ' rows 1 to 3 were fully written in this same call. No call can leave a
                    ' freshly filled row below a row it skipped.
                    Date4.Visible = True
                    ' Location4 is switched on alongside Date4, before any name test for row 4. A
                    ' row with no named players still gains a visible date and location once the
                    ' count reaches 4.
                    Location4.Visible = True
                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                        ' Amount4a is row 4, player 1. With a count of 10 it shows Player1Amount
                        ' of event 7.
                        Amount4a.Visible = True
                    End If
                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                        Amount4b.Visible = True
                    End If
                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                        Amount4c.Visible = True
                    End If
                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                        Amount4d.Visible = True
                    End If
                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                        Amount4e.Visible = True
                    End If
                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                        Amount4f.Visible = True
                    End If
                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                        Amount4g.Visible = True
                    End If
                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                        Amount4h.Visible = True
                    End If
                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                        Amount4i.Visible = True
                    End If
                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                        Amount4j.Visible = True
                    End If
                    ' Row 4 reads UpdateRowDisplayed - 3, which is event 7 when the count is 10.
                    ' If this conversion throws, rows 1 to 3 are fully updated, row 4 is visible
                    ' with its old values, and rows 5 to 18 are untouched.
                    Date4.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).EventDate)
                    ' Location4.Text takes EventLocation of Events(UpdateRowDisplayed - 3), the
                    ' same element Date4 just used. When a row is written in full, its date and
                    ' location describe one event.
                    Location4.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).EventLocation
                    Amount4a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player1Amount
                    Amount4b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player2Amount
                    Amount4c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player3Amount
                    Amount4d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player4Amount
                    Amount4e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player5Amount
                    Amount4f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player6Amount
                    Amount4g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player7Amount
                    Amount4h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player8Amount
                    Amount4i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player9Amount
                    ' After Amount4j, row 4 holds twelve values written by this call: one date,
                    ' one location and ten amounts. Every filled row gets the same twelve.
                    Amount4j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 3).Player10Amount
                    ' Row 5 reads offset 4. With a count of 5 it shows event 1, and the row 6 test
                    ' fails because 5 - 5 = 0.
                    If UpdateRowDisplayed - 4 > 0 Then
                        ' Shrinking the count shows how stale rows arise. If an earlier call ran
                        ' with 10, row 5 showed event 6. A later call with 4 fills rows 1 to 4
                        ' with events 4, 3, 2 and 1 and never reaches this point. Rows 1 to 10
                        ' then read 4, 3, 2, 1, 6, 5, 4, 3, 2, 1.
                        Date5.Visible = True
                        ' Location5 is made visible together with Date5 whenever the count is 5 or
                        ' more, before any name test for row 5. Its visibility never depends on
                        ' the players.
                        Location5.Visible = True
                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                            ' Amount5a is row 5, player 1, reading Events(UpdateRowDisplayed -
                            ' 4).Player1Amount. With a count of 12 that is event 8's first amount.
                            Amount5a.Visible = True
                        End If
                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                            Amount5b.Visible = True
                        End If
                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                            Amount5c.Visible = True
                        End If
                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                            Amount5d.Visible = True
                        End If
                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                            Amount5e.Visible = True
                        End If
                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                            Amount5f.Visible = True
                        End If
                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                            Amount5g.Visible = True
                        End If
                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                            Amount5h.Visible = True
                        End If
                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                            Amount5i.Visible = True
                        End If
                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                            Amount5j.Visible = True
                        End If
                        ' Date5's value comes from Events(UpdateRowDisplayed - 4). With a count of
                        ' 12 that is event 8, and with a count of 30 it is event 26.
                        Date5.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).EventDate)
                        Location5.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).EventLocation
                        Amount5a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player1Amount
                        Amount5b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player2Amount
                        Amount5c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player3Amount
                        Amount5d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player4Amount
                        Amount5e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player5Amount
                        Amount5f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player6Amount
                        Amount5g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player7Amount
                        Amount5h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player8Amount
                        Amount5i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player9Amount
                        ' Amount5j ends row 5. Rows 1 to 5 now hold five consecutive events
                        ' counting down from UpdateRowDisplayed, each exactly 1 lower than the row
                        ' above.
                        Amount5j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 4).Player10Amount
                        ' Row 6 reads offset 5 and needs a count of at least 6. With
                        ' UpdateRowDisplayed = 20 this row shows event 15.
                        If UpdateRowDisplayed - 5 > 0 Then
                            ' Date6 needs a count of 6 or more. With exactly 6 it shows event 1,
                            ' and the row 7 test below fails because 6 - 6 = 0.
                            Date6.Visible = True
                            Location6.Visible = True
                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                                ' Amount6a is row 6, player 1. With a count of 9 it shows
                                ' Player1Amount of event 4.
                                Amount6a.Visible = True
                            End If
                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                                Amount6b.Visible = True
                            End If
                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                                Amount6c.Visible = True
                            End If
                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                                Amount6d.Visible = True
                            End If
                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                                Amount6e.Visible = True
                            End If
                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                                Amount6f.Visible = True
                            End If
                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                                Amount6g.Visible = True
                            End If
                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                                Amount6h.Visible = True
                            End If
                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                                Amount6i.Visible = True
                            End If
                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                                ' Switching seasons does not reset row 6. Suppose the previous
                                ' season filled six or more rows and the new one has 4 events. Row
                                ' 6 keeps the previous season's date, location and amounts, and
                                ' its amount boxes keep the previous season's visible set.
                                Amount6j.Visible = True
                            End If
                            ' Row 6's date comes from Events(UpdateRowDisplayed - 5). With a count
                            ' of 9 that is event 4; with 6 it is event 1.
                            Date6.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).EventDate)
                            Location6.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).EventLocation
                            Amount6a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player1Amount
                            Amount6b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player2Amount
                            Amount6c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player3Amount
                            Amount6d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player4Amount
                            Amount6e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player5Amount
                            Amount6f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player6Amount
                            Amount6g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player7Amount
                            Amount6h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player8Amount
                            Amount6i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player9Amount
                            ' Amount6j ends row 6. The j boxes on rows 1 to 6 all come from the
                            ' Player10Amount field of six different events, read newest first.
                            Amount6j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 5).Player10Amount
                            ' Row 7 reads offset 6. With a count of 7 it shows event 1. With 12 it
                            ' shows event 6.
                            If UpdateRowDisplayed - 6 > 0 Then
                                ' Date7 needs a count of 7 or more. With a count of 20, rows 1 to
                                ' 7 show events 20 down to 14, and the nesting carries on.
                                Date7.Visible = True
                                Location7.Visible = True
                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                                    ' Amount7a is row 7, player 1. With a count of 20 it shows
                                    ' Player1Amount of event 14.
                                    Amount7a.Visible = True
                                End If
                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                                    Amount7b.Visible = True
                                End If
                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                                    Amount7c.Visible = True
                                End If
                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                                    Amount7d.Visible = True
                                End If
                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                                    Amount7e.Visible = True
                                End If
                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                                    Amount7f.Visible = True
                                End If
                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                                    Amount7g.Visible = True
                                End If
                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                                    Amount7h.Visible = True
                                End If
                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                                    Amount7i.Visible = True
                                End If
                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                                    Amount7j.Visible = True
                                End If
                                ' Row 7 reads UpdateRowDisplayed - 6. If the conversion fails
                                ' here, the screen holds six fully written rows from this call and
                                ' a visible but stale row 7. Rows 8 to 18 show whatever came
                                ' before.
                                Date7.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).EventDate)
                                Location7.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).EventLocation
                                Amount7a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player1Amount
                                Amount7b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player2Amount
                                Amount7c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player3Amount
                                Amount7d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player4Amount
                                Amount7e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player5Amount
                                Amount7f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player6Amount
                                Amount7g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player7Amount
                                Amount7h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player8Amount
                                Amount7i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player9Amount
                                ' Amount7j ends row 7. Each row's test subtracts one more than the
                                ' test above it, 6 here and 7 next, matching the offset that row
                                ' reads.
                                Amount7j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 6).Player10Amount
                                ' Row 8 reads offset 7 and needs a count of 8 or more. With 9,
                                ' this row shows event 2 and row 9 shows event 1.
                                If UpdateRowDisplayed - 7 > 0 Then
                                    ' Date8 needs a count of 8 or more. With exactly 8 it shows
                                    ' event 1; with 25 it shows event 18.
                                    Date8.Visible = True
                                    Location8.Visible = True
                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                                        ' Amount8a is row 8, player 1, taking Player1Amount of
                                        ' Events(UpdateRowDisplayed - 7). With a count of 25 that
                                        ' is event 18.
                                        Amount8a.Visible = True
                                    End If
                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                                        Amount8b.Visible = True
                                    End If
                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                                        Amount8c.Visible = True
                                    End If
                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                                        Amount8d.Visible = True
                                    End If
                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                                        Amount8e.Visible = True
                                    End If
                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                                        Amount8f.Visible = True
                                    End If
                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                                        Amount8g.Visible = True
                                    End If
                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                                        Amount8h.Visible = True
                                    End If
                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                                        Amount8i.Visible = True
                                    End If
                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                                        Amount8j.Visible = True
                                    End If
                                    ' The index here is UpdateRowDisplayed - 7. For any count that
                                    ' passes the test above, it lies between 1 and the index row 1
                                    ' read. With a count of 8 it reads event 1; with 9 it reads
                                    ' event 2.
                                    Date8.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).EventDate)
                                    Location8.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).EventLocation
                                    Amount8a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player1Amount
                                    Amount8b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player2Amount
                                    Amount8c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player3Amount
                                    Amount8d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player4Amount
                                    Amount8e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player5Amount
                                    Amount8f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player6Amount
                                    Amount8g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player7Amount
                                    Amount8h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player8Amount
                                    Amount8i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player9Amount
                                    ' Amount8j ends row 8. A call with a count of 8 stops after
                                    ' this step, so rows 9 to 18 show what earlier calls left,
                                    ' which can include events from another season.
                                    Amount8j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 7).Player10Amount
                                    ' Row 9 reads offset 8. With a count of 9 it shows event 1.
                                    ' With 18 it shows event 10.
                                    If UpdateRowDisplayed - 8 > 0 Then
                                        ' Date9 needs a count of 9 or more. With 11 it shows event
                                        ' 3, and rows 10 and 11 go on to show events 2 and 1.
                                        Date9.Visible = True
                                        Location9.Visible = True
                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                                            ' Amount9a is row 9, player 1. The number in a box's
                                            ' name is its row and its letter is the player, so
                                            ' Amount9e shows Player5Amount of
                                            ' Events(UpdateRowDisplayed - 8).
                                            Amount9a.Visible = True
                                        End If
                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                                            Amount9b.Visible = True
                                        End If
                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                                            Amount9c.Visible = True
                                        End If
                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                                            Amount9d.Visible = True
                                        End If
                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                                            Amount9e.Visible = True
                                        End If
                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                                            Amount9f.Visible = True
                                        End If
                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                                            Amount9g.Visible = True
                                        End If
                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                                            Amount9h.Visible = True
                                        End If
                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                                            Amount9i.Visible = True
                                        End If
                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                                            Amount9j.Visible = True
                                        End If
                                        ' Row 9 reads UpdateRowDisplayed - 8. With a count of 11
                                        ' that is event 3; with 9 it is event 1.
                                        Date9.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).EventDate)
                                        Location9.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).EventLocation
                                        Amount9a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player1Amount
                                        Amount9b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player2Amount
                                        Amount9c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player3Amount
                                        Amount9d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player4Amount
                                        Amount9e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player5Amount
                                        Amount9f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player6Amount
                                        Amount9g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player7Amount
                                        Amount9h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player8Amount
                                        Amount9i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player9Amount
                                        ' Amount9j ends row 9. The filled rows now span nine
                                        ' consecutive events, from UpdateRowDisplayed down to
                                        ' UpdateRowDisplayed - 8. With a count of 40 that is
                                        ' events 40 to 32.
                                        Amount9j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 8).Player10Amount
                                        ' Row 10 reads offset 9. With 10 it shows event 1. With 15
                                        ' it shows event 6.
                                        If UpdateRowDisplayed - 9 > 0 Then
                                            ' Date10 needs a count of 10 or more. With 30 it shows
                                            ' event 21. With 10 it shows event 1, and the row 11
                                            ' test fails.
                                            Date10.Visible = True
                                            Location10.Visible = True
                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                                                ' Amount10a is row 10, player 1. With a count of 30
                                                ' it shows Player1Amount of event 21.
                                                Amount10a.Visible = True
                                            End If
                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                                                Amount10b.Visible = True
                                            End If
                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                                                Amount10c.Visible = True
                                            End If
                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                                                Amount10d.Visible = True
                                            End If
                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                                                Amount10e.Visible = True
                                            End If
                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                                                Amount10f.Visible = True
                                            End If
                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                                                Amount10g.Visible = True
                                            End If
                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                                                Amount10h.Visible = True
                                            End If
                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                                                Amount10i.Visible = True
                                            End If
                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                                                Amount10j.Visible = True
                                            End If
                                            ' Row 10 reads UpdateRowDisplayed - 9. A date
                                            ' conversion failure here leaves nine rows from this
                                            ' call above and eight rows from earlier calls below,
                                            ' with row 10 visible in between.
                                            Date10.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).EventDate)
                                            Location10.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).EventLocation
                                            Amount10a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player1Amount
                                            Amount10b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player2Amount
                                            Amount10c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player3Amount
                                            Amount10d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player4Amount
                                            Amount10e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player5Amount
                                            Amount10f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player6Amount
                                            Amount10g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player7Amount
                                            Amount10h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player8Amount
                                            Amount10i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player9Amount
                                            ' Amount10j ends row 10. A call that gets this far has
                                            ' written 120 values, twelve per row for ten rows.
                                            Amount10j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 9).Player10Amount
                                            ' Row 11 reads offset 10. A count of 11 puts event 1
                                            ' here, and the row 12 test fails because 11 - 11 = 0.
                                            If UpdateRowDisplayed - 10 > 0 Then
                                                ' Date11 needs a count of 11 or more. With 14 it
                                                ' shows event 4, and rows 12 to 14 show events 3, 2
                                                ' and 1.
                                                Date11.Visible = True
                                                Location11.Visible = True
                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                                                    ' Amount11a is row 11, player 1. With a count of 14
                                                    ' it shows Player1Amount of event 4.
                                                    Amount11a.Visible = True
                                                End If
                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                                                    Amount11b.Visible = True
                                                End If
                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                                                    Amount11c.Visible = True
                                                End If
                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                                                    Amount11d.Visible = True
                                                End If
                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                                                    Amount11e.Visible = True
                                                End If
                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                                                    Amount11f.Visible = True
                                                End If
                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                                                    Amount11g.Visible = True
                                                End If
                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                                                    Amount11h.Visible = True
                                                End If
                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                                                    Amount11i.Visible = True
                                                End If
                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                                                    Amount11j.Visible = True
                                                End If
                                                ' Row 11 reads UpdateRowDisplayed - 10. With 14 that
                                                ' is event 4; with 11 it is event 1.
                                                Date11.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).EventDate)
                                                Location11.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).EventLocation
                                                Amount11a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player1Amount
                                                Amount11b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player2Amount
                                                Amount11c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player3Amount
                                                Amount11d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player4Amount
                                                Amount11e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player5Amount
                                                Amount11f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player6Amount
                                                Amount11g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player7Amount
                                                Amount11h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player8Amount
                                                Amount11i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player9Amount
                                                ' Amount11j ends row 11. If the count is exactly 11,
                                                ' the call stops after this step, and rows 12 to 18
                                                ' keep their prior contents.
                                                Amount11j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 10).Player10Amount
                                                ' Row 12 reads offset 11 and needs a count of at
                                                ' least 12. With 25 this row shows event 14.
                                                If UpdateRowDisplayed - 11 > 0 Then
                                                    ' Date12 needs a count of 12 or more. With 18 it
                                                    ' shows event 7; with 12 it shows event 1.
                                                    Date12.Visible = True
                                                    Location12.Visible = True
                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                                                        ' Amount12a is row 12, player 1. Amount12h on the
                                                        ' same row shows Player8Amount of
                                                        ' Events(UpdateRowDisplayed - 11).
                                                        Amount12a.Visible = True
                                                    End If
                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                                                        Amount12b.Visible = True
                                                    End If
                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                                                        Amount12c.Visible = True
                                                    End If
                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                                                        Amount12d.Visible = True
                                                    End If
                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                                                        Amount12e.Visible = True
                                                    End If
                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                                                        Amount12f.Visible = True
                                                    End If
                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                                                        Amount12g.Visible = True
                                                    End If
                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                                                        Amount12h.Visible = True
                                                    End If
                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                                                        Amount12i.Visible = True
                                                    End If
                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                                                        Amount12j.Visible = True
                                                    End If
                                                    ' Row 12 reads UpdateRowDisplayed - 11. With a count
                                                    ' of 18 that is event 7, and row 18 further down
                                                    ' reads event 1.
                                                    Date12.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).EventDate)
                                                    Location12.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).EventLocation
                                                    Amount12a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player1Amount
                                                    Amount12b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player2Amount
                                                    Amount12c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player3Amount
                                                    Amount12d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player4Amount
                                                    Amount12e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player5Amount
                                                    Amount12f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player6Amount
                                                    Amount12g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player7Amount
                                                    Amount12h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player8Amount
                                                    Amount12i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player9Amount
                                                    ' Amount12j ends row 12. With any count from 12 to
                                                    ' 17, the routine stops somewhere in rows 12 to 17,
                                                    ' and the rows past the count keep older contents.
                                                    Amount12j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 11).Player10Amount
                                                    ' Row 13 reads offset 12. With 13 it shows event 1.
                                                    ' With 16 it shows event 4.
                                                    If UpdateRowDisplayed - 12 > 0 Then
                                                        ' Date13 needs a count of 13 or more. With 22 it
                                                        ' shows event 10.
                                                        Date13.Visible = True
                                                        Location13.Visible = True
                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                                                            ' Amount13a is row 13, player 1. With a count of 22
                                                            ' it shows Player1Amount of event 10.
                                                            Amount13a.Visible = True
                                                        End If
                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                                                            Amount13b.Visible = True
                                                        End If
                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                                                            Amount13c.Visible = True
                                                        End If
                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                                                            Amount13d.Visible = True
                                                        End If
                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                                                            Amount13e.Visible = True
                                                        End If
                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                                                            Amount13f.Visible = True
                                                        End If
                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                                                            Amount13g.Visible = True
                                                        End If
                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                                                            Amount13h.Visible = True
                                                        End If
                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                                                            Amount13i.Visible = True
                                                        End If
                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                                                            Amount13j.Visible = True
                                                        End If
                                                        ' Row 13 reads UpdateRowDisplayed - 12. With 22 that
                                                        ' is event 10; with 13 it is event 1.
                                                        Date13.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).EventDate)
                                                        Location13.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).EventLocation
                                                        Amount13a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player1Amount
                                                        Amount13b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player2Amount
                                                        Amount13c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player3Amount
                                                        Amount13d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player4Amount
                                                        Amount13e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player5Amount
                                                        Amount13f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player6Amount
                                                        Amount13g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player7Amount
                                                        Amount13h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player8Amount
                                                        Amount13i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player9Amount
                                                        ' Amount13j ends row 13. Within one call, the boxes
                                                        ' turned on for row 13 are the same as for row 12,
                                                        ' so the two rows differ only through boxes left on
                                                        ' by earlier calls.
                                                        Amount13j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 12).Player10Amount
                                                        ' Row 14 reads offset 13. With 14 it shows event 1.
                                                        ' With 50 it shows event 37.
                                                        If UpdateRowDisplayed - 13 > 0 Then
                                                            ' Date14 needs a count of 14 or more. With 15 it
                                                            ' shows event 2, and row 15 shows event 1.
                                                            Date14.Visible = True
                                                            Location14.Visible = True
                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                                                                ' Amount14a is row 14, player 1. With a count of 15
                                                                ' it shows Player1Amount of event 2.
                                                                Amount14a.Visible = True
                                                            End If
                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                                                                Amount14b.Visible = True
                                                            End If
                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                                                                Amount14c.Visible = True
                                                            End If
                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                                                                Amount14d.Visible = True
                                                            End If
                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                                                                Amount14e.Visible = True
                                                            End If
                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                                                                Amount14f.Visible = True
                                                            End If
                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                                                                Amount14g.Visible = True
                                                            End If
                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                                                                Amount14h.Visible = True
                                                            End If
                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                                                                Amount14i.Visible = True
                                                            End If
                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                                                                Amount14j.Visible = True
                                                            End If
                                                            ' Row 14 reads UpdateRowDisplayed - 13. With 15 that
                                                            ' is event 2; with 14 it is event 1.
                                                            Date14.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).EventDate)
                                                            Location14.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).EventLocation
                                                            Amount14a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player1Amount
                                                            Amount14b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player2Amount
                                                            Amount14c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player3Amount
                                                            Amount14d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player4Amount
                                                            Amount14e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player5Amount
                                                            Amount14f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player6Amount
                                                            Amount14g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player7Amount
                                                            Amount14h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player8Amount
                                                            Amount14i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player9Amount
                                                            ' Amount14j ends row 14. Four rows remain below,
                                                            ' needing counts of at least 15, 16, 17 and 18 in
                                                            ' turn.
                                                            Amount14j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 13).Player10Amount
                                                            ' Row 15 reads offset 14 and needs a count of at
                                                            ' least 15. With 17 it shows event 3.
                                                            If UpdateRowDisplayed - 14 > 0 Then
                                                                ' Date15 needs a count of 15 or more. With 24 it
                                                                ' shows event 10; with 15 it shows event 1.
                                                                Date15.Visible = True
                                                                Location15.Visible = True
                                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                                                                    ' Amount15a is row 15, player 1. With a count of 24
                                                                    ' it shows Player1Amount of event 10.
                                                                    Amount15a.Visible = True
                                                                End If
                                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                                                                    Amount15b.Visible = True
                                                                End If
                                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                                                                    Amount15c.Visible = True
                                                                End If
                                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                                                                    Amount15d.Visible = True
                                                                End If
                                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                                                                    Amount15e.Visible = True
                                                                End If
                                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                                                                    Amount15f.Visible = True
                                                                End If
                                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                                                                    Amount15g.Visible = True
                                                                End If
                                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                                                                    Amount15h.Visible = True
                                                                End If
                                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                                                                    Amount15i.Visible = True
                                                                End If
                                                                If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                                                                    Amount15j.Visible = True
                                                                End If
                                                                ' Row 15 reads UpdateRowDisplayed - 14. If the
                                                                ' conversion throws here, the fourteen rows above
                                                                ' are current and rows 16 to 18 are unchanged.
                                                                Date15.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).EventDate)
                                                                Location15.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).EventLocation
                                                                Amount15a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player1Amount
                                                                Amount15b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player2Amount
                                                                Amount15c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player3Amount
                                                                Amount15d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player4Amount
                                                                Amount15e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player5Amount
                                                                Amount15f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player6Amount
                                                                Amount15g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player7Amount
                                                                Amount15h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player8Amount
                                                                Amount15i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player9Amount
                                                                ' Amount15j ends row 15. With a count of 15 the call
                                                                ' ends after this step, leaving rows 16 to 18 as
                                                                ' earlier calls left them.
                                                                Amount15j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 14).Player10Amount
                                                                ' Row 16 reads offset 15. With 16 it shows event 1.
                                                                ' With 19 it shows event 4.
                                                                If UpdateRowDisplayed - 15 > 0 Then
                                                                    ' Date16 needs a count of 16 or more. With 21 it
                                                                    ' shows event 6.
                                                                    Date16.Visible = True
                                                                    Location16.Visible = True
                                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                                                                        ' Amount16a is row 16, player 1. With a count of 21
                                                                        ' it shows Player1Amount of event 6.
                                                                        Amount16a.Visible = True
                                                                    End If
                                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                                                                        Amount16b.Visible = True
                                                                    End If
                                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                                                                        Amount16c.Visible = True
                                                                    End If
                                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                                                                        Amount16d.Visible = True
                                                                    End If
                                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                                                                        Amount16e.Visible = True
                                                                    End If
                                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                                                                        Amount16f.Visible = True
                                                                    End If
                                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                                                                        Amount16g.Visible = True
                                                                    End If
                                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                                                                        Amount16h.Visible = True
                                                                    End If
                                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                                                                        Amount16i.Visible = True
                                                                    End If
                                                                    If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                                                                        Amount16j.Visible = True
                                                                    End If
                                                                    ' Row 16 reads UpdateRowDisplayed - 15. With 21 that
                                                                    ' is event 6; with 16 it is event 1.
                                                                    Date16.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).EventDate)
                                                                    Location16.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).EventLocation
                                                                    Amount16a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player1Amount
                                                                    Amount16b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player2Amount
                                                                    Amount16c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player3Amount
                                                                    Amount16d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player4Amount
                                                                    Amount16e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player5Amount
                                                                    Amount16f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player6Amount
                                                                    Amount16g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player7Amount
                                                                    Amount16h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player8Amount
                                                                    Amount16i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player9Amount
                                                                    ' Amount16j ends row 16. Only a count of 16 or 17
                                                                    ' stops the call after this row but before row 18.
                                                                    Amount16j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 15).Player10Amount
                                                                    ' Row 17 reads offset 16. With 17 it shows event 1,
                                                                    ' and only row 18 is left unfilled.
                                                                    If UpdateRowDisplayed - 16 > 0 Then
                                                                        ' Date17 needs a count of 17 or more. With 35 it
                                                                        ' shows event 19; with 18 it shows event 2.
                                                                        Date17.Visible = True
                                                                        Location17.Visible = True
                                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                                                                            ' Amount17a is row 17, player 1. With a count of 35
                                                                            ' it shows Player1Amount of event 19.
                                                                            Amount17a.Visible = True
                                                                        End If
                                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                                                                            Amount17b.Visible = True
                                                                        End If
                                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                                                                            Amount17c.Visible = True
                                                                        End If
                                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                                                                            Amount17d.Visible = True
                                                                        End If
                                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                                                                            Amount17e.Visible = True
                                                                        End If
                                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                                                                            Amount17f.Visible = True
                                                                        End If
                                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                                                                            Amount17g.Visible = True
                                                                        End If
                                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                                                                            Amount17h.Visible = True
                                                                        End If
                                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                                                                            Amount17i.Visible = True
                                                                        End If
                                                                        If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                                                                            Amount17j.Visible = True
                                                                        End If
                                                                        ' Row 17 reads UpdateRowDisplayed - 16. With 35 that
                                                                        ' is event 19, and row 18 below it shows event 18.
                                                                        Date17.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).EventDate)
                                                                        Location17.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).EventLocation
                                                                        Amount17a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player1Amount
                                                                        Amount17b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player2Amount
                                                                        Amount17c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player3Amount
                                                                        Amount17d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player4Amount
                                                                        Amount17e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player5Amount
                                                                        Amount17f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player6Amount
                                                                        Amount17g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player7Amount
                                                                        Amount17h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player8Amount
                                                                        Amount17i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player9Amount
                                                                        ' Amount17j ends row 17. A count of 17 fills
                                                                        ' seventeen rows and leaves row 18 as earlier calls
                                                                        ' left it.
                                                                        Amount17j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 16).Player10Amount
                                                                        ' Row 18 is the last row, reading offset 17, and it
                                                                        ' needs a count of at least 18. No test follows it.
                                                                        ' Any event with an index of UpdateRowDisplayed - 18
                                                                        ' or below is never shown. With 30, events 1 to 12
                                                                        ' stay off screen.
                                                                        If UpdateRowDisplayed - 17 > 0 Then
                                                                            ' Date18 is the last date control the routine
                                                                            ' writes. With a count of 19, row 18 shows event 2
                                                                            ' and event 1 stays off screen. Raising the count by
                                                                            ' 1 makes each row show the event one higher than
                                                                            ' before.
                                                                            Date18.Visible = True
                                                                            Location18.Visible = True
                                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player1) <> "" Then
                                                                                ' Amount18a is row 18, player 1. With a count of 19
                                                                                ' it shows Player1Amount of event 2.
                                                                                Amount18a.Visible = True
                                                                            End If
                                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player2) <> "" Then
                                                                                Amount18b.Visible = True
                                                                            End If
                                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player3) <> "" Then
                                                                                Amount18c.Visible = True
                                                                            End If
                                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player4) <> "" Then
                                                                                Amount18d.Visible = True
                                                                            End If
                                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player5) <> "" Then
                                                                                Amount18e.Visible = True
                                                                            End If
                                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player6) <> "" Then
                                                                                Amount18f.Visible = True
                                                                            End If
                                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player7) <> "" Then
                                                                                Amount18g.Visible = True
                                                                            End If
                                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player8) <> "" Then
                                                                                Amount18h.Visible = True
                                                                            End If
                                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player9) <> "" Then
                                                                                Amount18i.Visible = True
                                                                            End If
                                                                            If StripSpaces(Seasons(ActiveSeasonNo).PlayersNames.Player10) <> "" Then
                                                                                Amount18j.Visible = True
                                                                            End If
                                                                            ' This is the deepest read in the routine. With
                                                                            ' UpdateRowDisplayed = 18 it is event 1. With 40 it
                                                                            ' is event 23, the oldest of the eighteen on screen.
                                                                            Date18.Value = Convert.ToDateTime(Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).EventDate)
                                                                            ' Location18.Text comes from the oldest event on
                                                                            ' screen. Once this step runs, all eighteen rows of
                                                                            ' dates and locations have been written by this
                                                                            ' call.
                                                                            Location18.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).EventLocation
                                                                            Amount18a.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player1Amount
                                                                            Amount18b.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player2Amount
                                                                            Amount18c.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player3Amount
                                                                            Amount18d.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player4Amount
                                                                            Amount18e.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player5Amount
                                                                            Amount18f.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player6Amount
                                                                            Amount18g.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player7Amount
                                                                            Amount18h.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player8Amount
                                                                            Amount18i.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player9Amount
                                                                            ' Amount18j is the last value the routine writes. A
                                                                            ' call that reaches it with all ten names non-empty
                                                                            ' after StripSpaces has made all 216 controls
                                                                            ' visible and written 216 values: eighteen rows of a
                                                                            ' date, a location and ten amounts.
                                                                            Amount18j.Text = Seasons(ActiveSeasonNo).Events(UpdateRowDisplayed - 17).Player10Amount
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

End Class
