' Starts up the main form and loads its data. Initialise sets the data folder, loads the button
' images and cursors, and tests for a printer. CheckLicence reads an encrypted counter file,
' rewrites it, and may open the licence dialog. CollectSeasonsDetails rebuilds the in-memory
' Seasons table from numbered encrypted season files. All of them share form-level state such as
' RootFileDirectory, Seasons, ActiveSeasonNo and the licence flags, and the file readers need
' Initialise to have set RootFileDirectory first. Every FileOpen here uses file number 1, so only
' one of these files can be open at a time.
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Math
Imports Microsoft.VisualBasic


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works out the licence state from the first line of ControlIndex.dat. The decrypted line is
    ''' cut down to the text between its first and second full stops. If that text matches the fixed
    ''' code the licence is valid; otherwise it is taken as a use count, which is incremented and
    ''' written back, so each unlicensed start adds one. A missing file, a line without two full
    ''' stops, or a count that is not a number all land in the Catch and abort.
    ''' </summary>
    Private Sub CheckLicence()
        Try
            Dim ControlIndex As String = RootFileDirectory & "ControlIndex.dat"
            ' Only the first line is read here, although the file is rewritten with four lines
            ' below.
            FileOpen(1, ControlIndex, OpenMode.Input)
            Dim ControlIndexLine As String = LineInput(1)
            ControlIndexLine = DecryptString(ControlIndexLine)
            FileClose(1)

            Dim DecryptNo As Integer
            ' Worked example: a decrypted line ending "version 1.7." keeps "7." after this
            ' removal, and the next step trims it at the second full stop to "7". With no full
            ' stop at all, IndexOf gives -1, so DecryptNo is 0 and nothing is removed; the next
            ' Remove then gets -1 and throws.
            DecryptNo = ControlIndexLine.IndexOf(".") + 1
            ControlIndexLine = ControlIndexLine.Remove(0, DecryptNo)
            Dim LengthSub As Integer = ControlIndexLine.IndexOf(".")
            ControlIndexLine = ControlIndexLine.Remove(LengthSub, ControlIndexLine.Length - LengthSub)
            ' The three flags are reset before the test so every call starts from a known state; a
            ' valid licence leaves SaveDisabled False.
            ValidLicence = False
            SaveDisabled = False
            LicenceButtonPressed = False
            If ControlIndexLine = "x5ksh2" Then
                ValidLicence = True
                LicenceButton.Visible = False

            Else
                ' The extracted text becomes the counter here; text that is not a number throws
                ' and reaches the Abort in the Catch.
                AccessedNo = ControlIndexLine
                AccessedNo = AccessedNo + 1
                LicenceButton.Visible = True
                LicenceButton.Image = Image.FromFile(RootFileDirectory & "Licence.jpg")
                ' Opening for Output empties the file, so all four lines are written afresh on
                ' each unlicensed start.
                FileOpen(1, ControlIndex, OpenMode.Output)
                ' The count sits between the same two full stops the parsing step looks for, so
                ' the next start reads this number back; for example AccessedNo 8 gives
                ' "...version 1.8.". The text before it must hold no other full stop or parsing
                ' would pick the wrong segment.
                ControlIndexLine = "This is the Account Index file for Game Scorer, version 1." & Convert.ToString(AccessedNo) & "."
                ControlIndexLine = EncryptString(ControlIndexLine)
                WriteLine(1, ControlIndexLine)
                ControlIndexLine = "This file, along with all other data files, associated with Game Scorer are encrypted."
                ControlIndexLine = EncryptString(ControlIndexLine)
                WriteLine(1, ControlIndexLine)
                ControlIndexLine = "If you have managed to decode this and the other files, well done."
                ControlIndexLine = EncryptString(ControlIndexLine)
                WriteLine(1, ControlIndexLine)
                ControlIndexLine = "However, the purpose of this file will hopefully remain a mystery."
                ControlIndexLine = EncryptString(ControlIndexLine)
                WriteLine(1, ControlIndexLine)
                FileClose(1)

                ' Saving is switched off once the incremented count reaches 21; the counter keeps
                ' rising after that and the file is still rewritten.
                If AccessedNo > 20 Then
                    SaveDisabled = True

                End If

            End If

            ' The Licence dialog is shown modally, so this waits until it closes. ValidLicence is
            ' tested again afterwards, so a change made to this shared flag while the dialog was
            ' open hides the licence button.
            If ValidLicence = False Then
                Dim LicenceForm As Form
                LicenceForm = New Licence
                LicenceForm.ShowDialog()
                If ValidLicence = True Then
                    LicenceButton.Visible = False

                End If

            End If
        Catch
            Abort("A system file is either missing or corrupted.")

        End Try

    End Sub
    ''' <summary>
    ''' Prepares the form: it hides the panels, fixes the data folder, loads images and cursors,
    ''' selects report 2, and then tests for a printer. ClearSetup only hides controls, so it can
    ''' run before any file is loaded.
    ''' </summary>
    Private Sub Initialise()
        Try
            ClearSetup()
            ClearUpdate()
            ClearReports()
            ' RootFileDirectory is the process's current working directory with a trailing
            ' separator, so file names can be appended directly. Every later path in this class,
            ' including those in CheckLicence and CollectSeasonsDetails, depends on it being set
            ' here.
            RootFileDirectory = System.IO.Directory.GetCurrentDirectory() & System.IO.Path.DirectorySeparatorChar
            ' Any missing or unreadable icon, image or cursor from here on throws; the remaining
            ' loads are skipped and the same Abort message is shown.
            Me.Icon = New Icon(RootFileDirectory & "GameScorer.ico")
            PrintButton.Image = Image.FromFile(RootFileDirectory & "Printer.jpg")
            SaveButton.Image = Image.FromFile(RootFileDirectory & "Save.jpg")
            SaveAsNewButton.Image = Image.FromFile(RootFileDirectory & "SaveAsNew.jpg")
            InstructionButton.Image = Image.FromFile(RootFileDirectory & "Help.jpg")
            DownArrow.Image = Image.FromFile(RootFileDirectory & "DownArrow.jpg")
            UpArrow.Image = Image.FromFile(RootFileDirectory & "UpArrow.jpg")
            LogoButton1.Image = Image.FromFile(RootFileDirectory & "Logo1.jpg")
            LogoButton2.Image = Image.FromFile(RootFileDirectory & "Logo2.jpg")
            LogoButton3.Image = Image.FromFile(RootFileDirectory & "Logo3.jpg")
            LogoButton4.Image = Image.FromFile(RootFileDirectory & "Logo4.jpg")
            LogoButton5.Image = Image.FromFile(RootFileDirectory & "Logo5.jpg")
            HallOfFameLogo.Image = Image.FromFile(RootFileDirectory & "Report8.jpg")
            WinPicture.Image = Image.FromFile(RootFileDirectory & "BigWin.jpg")
            LossPicture.Image = Image.FromFile(RootFileDirectory & "BigLoss.jpg")
            ExitDoor.Image = Image.FromFile(RootFileDirectory & "ExitDoor.jpg")
            Dim CursorFileDirectory As String
            CursorFileDirectory = RootFileDirectory & "Print.cur"
            PrintButton.Cursor = New Cursor(CursorFileDirectory)
            CursorFileDirectory = RootFileDirectory & "Save.cur"
            SaveButton.Cursor = New Cursor(CursorFileDirectory)
            CursorFileDirectory = RootFileDirectory & "SaveAsNew.cur"
            SaveAsNewButton.Cursor = New Cursor(CursorFileDirectory)
            CursorFileDirectory = RootFileDirectory & "Help.cur"
            InstructionButton.Cursor = New Cursor(CursorFileDirectory)
            CursorFileDirectory = RootFileDirectory & "Licence.cur"
            LicenceButton.Cursor = New Cursor(CursorFileDirectory)
            CursorFileDirectory = RootFileDirectory & "Bye.cur"
            ExitDoor.Cursor = New Cursor(CursorFileDirectory)
            CursorFileDirectory = RootFileDirectory & "Setup.cur"
            SetupButton.Cursor = New Cursor(CursorFileDirectory)
            CursorFileDirectory = RootFileDirectory & "Update.cur"
            UpdateButton.Cursor = New Cursor(CursorFileDirectory)
            CursorFileDirectory = RootFileDirectory & "Reports.cur"
            ReportsButton.Cursor = New Cursor(CursorFileDirectory)
            CursorFileDirectory = RootFileDirectory & "LeftArrow.cur"
            LeftArrow.Cursor = New Cursor(CursorFileDirectory)
            CursorFileDirectory = RootFileDirectory & "RightArrow.cur"
            RightArrow.Cursor = New Cursor(CursorFileDirectory)
            CursorFileDirectory = RootFileDirectory & "UpArrow.cur"
            UpArrow.Cursor = New Cursor(CursorFileDirectory)
            CursorFileDirectory = RootFileDirectory & "DownArrow.cur"
            DownArrow.Cursor = New Cursor(CursorFileDirectory)
            CursorFileDirectory = RootFileDirectory & "Exit.cur"
            ExitToggle.Cursor = New Cursor(CursorFileDirectory)
            SetupButton.Visible = True
            UpdateButton.Visible = True
            ReportsButton.Visible = True
            InstructionButton.Visible = True
            ExitToggle.Visible = True
            ExitDoor.Visible = False
            ' Report 2 is selected, so the left and right arrows show previews of its neighbours,
            ' reports 1 and 3.
            ReportNo = 2
            LeftArrow.Image = Image.FromFile(RootFileDirectory & "Report1.jpg")
            RightArrow.Image = Image.FromFile(RootFileDirectory & "Report3.jpg")
            ' The Graphics object is created once from the form and kept in a form-level field.
            GraphicsChart = Me.CreateGraphics
        Catch
            Abort("A system file is either missing or corrupted.")

        End Try
        ' The printer test has its own Try, so a failure here never reaches Abort.
        ' PrinterInstalled starts False and only a valid printer setting turns it True.
        PrinterInstalled = False
        Try
            Dim pDoc As New Printing.PrintDocument
            ' The default printer name is read and assigned back, and IsValid then reports whether
            ' that name refers to an installed printer.
            Dim prtr As String = pDoc.PrinterSettings.PrinterName
            pDoc.PrinterSettings.PrinterName = prtr
            ' The print button is hidden whatever the outcome; the test only records
            ' PrinterInstalled.
            PrintButton.Visible = False

            If pDoc.PrinterSettings.IsValid Then
                PrinterInstalled = True

            Else
                PrinterInstalled = False

            End If
        Catch
            PrinterInstalled = False

        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the Seasons table. Every slot is first reset to blanks, then SeasonFile1.dat,
    ''' SeasonFile2.dat and so on are read in order into slots 1 upward. Loading ends at MaxSeasons
    ''' or at the first file that cannot be opened or parsed, because the exception leaves the For
    ''' loop. A gap in the numbering therefore hides every later file.
    ''' </summary>
    Private Sub CollectSeasonsDetails()
        Dim EmptyDate As String
        ' Blank event dates default to today's date as formatted by DateOnly, not to an empty
        ' string.
        EmptyDate = DateOnly(Date.Today)
        ' ReDim gives indices 0 to MaxSeasons; slot 0 is reset too, but files fill slots from 1.
        ReDim Seasons(MaxSeasons)
        For SeasonNo As Integer = 0 To MaxSeasons
            Seasons(SeasonNo).Title = ""
            Seasons(SeasonNo).Period = ""
            Seasons(SeasonNo).LogoImage = ""
            Seasons(SeasonNo).LogoOnOff = "y"
            Seasons(SeasonNo).Exists = False
            Seasons(SeasonNo).PlayersNames.Player1 = ""
            Seasons(SeasonNo).PlayersNames.Player2 = ""
            Seasons(SeasonNo).PlayersNames.Player3 = ""
            Seasons(SeasonNo).PlayersNames.Player4 = ""
            Seasons(SeasonNo).PlayersNames.Player5 = ""
            Seasons(SeasonNo).PlayersNames.Player6 = ""
            Seasons(SeasonNo).PlayersNames.Player7 = ""
            Seasons(SeasonNo).PlayersNames.Player8 = ""
            Seasons(SeasonNo).PlayersNames.Player9 = ""
            Seasons(SeasonNo).PlayersNames.Player10 = ""
            Seasons(SeasonNo).NoOfPlayers = 0
            Seasons(SeasonNo).NoOfEvents = 0
            Seasons(SeasonNo).UpdateEventDisplayed = 0
            Seasons(SeasonNo).ReportEventDisplayed = 0
            ' Events likewise run 0 to MaxEvents, but only 1 to MaxEvents are reset and used, so
            ' event numbers are 1-based.
            ReDim Seasons(SeasonNo).Events(MaxEvents)

            For EventNo As Integer = 1 To MaxEvents
                Seasons(SeasonNo).Events(EventNo).EventDate = EmptyDate
                Seasons(SeasonNo).Events(EventNo).EventLocation = ""
                Seasons(SeasonNo).Events(EventNo).Player1Amount = ""
                Seasons(SeasonNo).Events(EventNo).Player2Amount = ""
                Seasons(SeasonNo).Events(EventNo).Player3Amount = ""
                Seasons(SeasonNo).Events(EventNo).Player4Amount = ""
                Seasons(SeasonNo).Events(EventNo).Player5Amount = ""
                Seasons(SeasonNo).Events(EventNo).Player6Amount = ""
                Seasons(SeasonNo).Events(EventNo).Player7Amount = ""
                Seasons(SeasonNo).Events(EventNo).Player8Amount = ""
                Seasons(SeasonNo).Events(EventNo).Player9Amount = ""
                Seasons(SeasonNo).Events(EventNo).Player10Amount = ""
            Next
        Next
        ' ActiveSeasonNo and NoOfSeasons rise together, so after loading both equal the number of
        ' files opened, and ActiveSeasonNo points at the last one. If SeasonFile1.dat is missing,
        ' both stay 0 and SeasonExists stays False.
        ActiveSeasonNo = 0
        NoOfSeasons = 0
        SeasonExists = False
        Try
            Dim NoOfEvents As Integer
            For SeasonNo As Integer = 1 To MaxSeasons
                Dim SeasonFileName As String = RootFileDirectory & "SeasonFile" & Convert.ToString(SeasonNo) & ".dat"
                ' FileOpen throws when the file is missing, which jumps to the Catch and ends the
                ' loop. The flags below are set only after a successful open.
                FileOpen(1, SeasonFileName, OpenMode.Input)
                SeasonExists = True
                ActiveSeasonNo = ActiveSeasonNo + 1
                NoOfSeasons = NoOfSeasons + 1
                NoOfEvents = 0
                Seasons(ActiveSeasonNo).Exists = True
                Seasons(ActiveSeasonNo).NoOfEvents = NoOfEvents
                ' A season with no event records starts with UpdateEventDisplayed 1, its first
                ' empty slot, and ReportEventDisplayed 0.
                Seasons(ActiveSeasonNo).UpdateEventDisplayed = NoOfEvents + 1
                Seasons(ActiveSeasonNo).ReportEventDisplayed = NoOfEvents

                While Not EOF(1) = True
                    Dim SeasonString As String
                    Dim SeasonString1 As String
                    Dim DataType As Char
                    Dim Comma As Integer
                    SeasonString = LineInput(1)
                    SeasonString = DecryptString(SeasonString)
                    ' The record type is the line's first character: the last character is dropped
                    ' and the rest is assigned to a Char, which keeps only its first character.
                    ' For "2,Ann,Bob,..." DataType is "2".
                    SeasonString1 = SeasonString.Remove(SeasonString.Length - 1, 1)
                    DataType = SeasonString1
                    If DataType = "1" Then
                        ' Each field is read the same way: drop everything up to and including the
                        ' next comma from SeasonString, then copy the rest and cut it at its first
                        ' comma. The first drop removes the record type. For
                        ' "1,Summer,Spring,Logo2,y," this gives Title "Summer", Period "Spring",
                        ' LogoImage "Logo2" and LogoOnOff "y". Each field needs a trailing comma;
                        ' without one, IndexOf returns -1, Remove throws and loading stops.
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        SeasonString1 = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        ' The copy was already cut at the comma just above, so this second Remove
                        ' takes away zero characters and the title is that same text.
                        Seasons(ActiveSeasonNo).Title = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).Period = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).LogoImage = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).LogoOnOff = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)


                    ElseIf DataType = "2" Then
                        ' Player records hold ten comma-terminated names, read with the same
                        ' drop-then-cut pattern into Player1 to Player10. A record with fewer
                        ' names throws at the first missing comma.
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).PlayersNames.Player1 = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).PlayersNames.Player2 = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).PlayersNames.Player3 = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).PlayersNames.Player4 = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).PlayersNames.Player5 = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).PlayersNames.Player6 = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).PlayersNames.Player7 = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).PlayersNames.Player8 = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).PlayersNames.Player9 = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).PlayersNames.Player10 = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                    Else
                        ' Any other type is an event record: date, location, then ten
                        ' comma-terminated amounts. A 101st event indexes past Events(MaxEvents) and
                        ' throws, which stops all further loading.
                        NoOfEvents = NoOfEvents + 1
                        ' This first drop removes the record type, so the date comes from the
                        ' second field.
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).Events(NoOfEvents).EventDate = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).Events(NoOfEvents).EventLocation = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).Events(NoOfEvents).Player1Amount = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).Events(NoOfEvents).Player2Amount = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).Events(NoOfEvents).Player3Amount = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).Events(NoOfEvents).Player4Amount = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).Events(NoOfEvents).Player5Amount = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).Events(NoOfEvents).Player6Amount = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).Events(NoOfEvents).Player7Amount = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).Events(NoOfEvents).Player8Amount = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).Events(NoOfEvents).Player9Amount = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        Comma = SeasonString.IndexOf(",")
                        SeasonString = SeasonString.Remove(0, Comma + 1)
                        SeasonString1 = SeasonString
                        Comma = SeasonString1.IndexOf(",")
                        Seasons(ActiveSeasonNo).Events(NoOfEvents).Player10Amount = SeasonString1.Remove(Comma, SeasonString1.Length - Comma)
                        ' Counts and display positions are refreshed after each complete event. A
                        ' throw part way through a record leaves them describing the last complete
                        ' event, even though some fields of the partial one were already stored.
                        ' ReportEventDisplayed points at the newest event and UpdateEventDisplayed
                        ' at the slot after it.
                        Seasons(ActiveSeasonNo).NoOfEvents = NoOfEvents
                        Seasons(ActiveSeasonNo).ReportEventDisplayed = NoOfEvents
                        Seasons(ActiveSeasonNo).UpdateEventDisplayed = NoOfEvents + 1
                        ' The next slot is held at MaxEvents. Once MaxEvents events are loaded,
                        ' NoOfEvents + 1 would be MaxEvents + 1, past the end of the array, so the
                        ' update position stays on the last slot.
                        If Seasons(ActiveSeasonNo).UpdateEventDisplayed >= MaxEvents Then
                            Seasons(ActiveSeasonNo).UpdateEventDisplayed = MaxEvents

                        End If

                    End If

                End While
                ' Closing here frees file number 1 for the next season file.
                FileClose(1)

            Next
        Catch
            ' A parse failure leaves file number 1 open, so it is closed here. The season being
            ' read keeps the fields parsed so far and stays marked as existing, later files are
            ' not attempted, and no error is reported.
            FileClose(1)

        End Try

    End Sub
    ''' <summary>
    ''' Hides each control of the setup page: the title, the period, the four instruction labels,
    ''' the five logo buttons, the logo check box and the ten player boxes. Initialise calls it
    ''' before any file has been loaded.
    ''' </summary>
    Public Sub ClearSetup()
        SeasonTitle.Visible = False
        SeasonPeriod.Visible = False
        Instruction1.Visible = False
        Instruction2.Visible = False
        Instruction3.Visible = False
        Instruction4.Visible = False
        LogoButton1.Visible = False
        LogoButton2.Visible = False
        LogoButton3.Visible = False
        LogoButton4.Visible = False
        LogoButton5.Visible = False
        LogoCheckBox.Visible = False
        Player1.Visible = False
        Player2.Visible = False
        Player3.Visible = False
        Player4.Visible = False
        Player5.Visible = False
        Player6.Visible = False
        Player7.Visible = False
        Player8.Visible = False
        Player9.Visible = False
        Player10.Visible = False

    End Sub
End Class
