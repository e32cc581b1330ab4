Imports System.IO
Imports Game_Scorer

''' <summary>
''' Each test works in its own folder from Gui.NewFolder and runs on the window thread through
''' Gui.Run. A dialog the program opens is answered by the next action in Gui.Answers, or cancelled
''' when the queue is empty, and its type and text are added to Gui.Seen.
''' </summary>
Public Class LicenceTests

    <Fact>
    Public Sub AfterTwentyStartsEditsOfferNoSave()
        Gui.Run(Sub()
                    Directory.SetCurrentDirectory(Gui.NewFolder())
                    ' The test expects a control index holding only this one encoded record to
                    ' count as twenty starts already made. WriteLine wraps the encoded text in
                    ' double quotes, which DecryptString trims off before decoding.
                    FileOpen(9, "ControlIndex.dat", OpenMode.Output)
                    WriteLine(9, EncryptString("This is the Account Index file for Game Scorer, version 1.20."))
                    FileClose(9)
                    Dim Program = Gui.StartProgram(Directory.GetCurrentDirectory())
                    ' No answer is queued, so the one dialog is cancelled after four timer ticks;
                    ' Single also fails if any other dialog opened.
                    Assert.Contains("You are about to run Game Scorer for the 21st time.", Gui.Seen.Single())
                    Program.SeasonTitle.Text = "Friday Poker"
                    ' Changing the title is an edit, yet past the start limit neither save button
                    ' may be shown.
                    Assert.False(Program.SaveAsNewButton.Visible Or Program.SaveButton.Visible)
                    Program.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub AWrongKeyIsRefusedAndLeavesTheProgramUnlicensed()
        Gui.Run(Sub()
                    Dim Refusal As String = Nothing
                    ' This runs from the timer tick while the Licence dialog is modal and
                    ' StartProgram is still waiting. The error label is read before ReturnBack
                    ' closes the dialog; if the dialog never opens, Refusal stays Nothing and the
                    ' Equal below fails.
                    Gui.Answers.Enqueue(Sub(Dialog)
                                            Dim Asked = CType(Dialog, Licence)
                                            Asked.KeyCode.Text = "abc123"
                                            Gui.Click(Asked.SubmitButton)
                                            Refusal = Asked.ErrorLabel.Text
                                            Gui.Click(Asked.ReturnBack)
                                        End Sub)
                    Dim Program = Gui.StartProgram(Gui.NewFolder())
                    Assert.Equal("Sorry, but that is not a valid Licence Key.", Refusal)
                    Assert.False(ValidLicence)
                    Assert.True(Program.LicenceButton.Visible)
                    Program.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseOpensThePaymentAddress()
        ' Navigate on the browser object writes the address to standard output, so Opened captures
        ' it. Console.Out is put back inside Run so that later tests write to the real output.
        Dim Opened As New StringWriter
        Gui.Run(Sub()
                    Dim Output = Console.Out
                    Console.SetOut(Opened)
                    Gui.Answers.Enqueue(Sub(Dialog)
                                            Gui.Click(CType(Dialog, Licence).Purchase)
                                            Gui.Click(CType(Dialog, Licence).ReturnBack)
                                        End Sub)
                    Gui.StartProgram(Gui.NewFolder()).Close()
                    Console.SetOut(Output)
                End Sub)
        ' This check runs on the test thread after Run has returned, when the dialog has already
        ' been answered.
        Assert.Equal("http://www.paypal.com/", Opened.ToString().Trim())
    End Sub

    <Fact>
    Public Sub LicenceButtonSaysHowOftenTheProgramHasRun()
        Gui.Run(Sub()
                    Dim Folder = Gui.NewFolder()
                    ' The second start in the same folder reads the run count that the first start
                    ' left there, so the count is 2.
                    Gui.StartProgram(Folder).Close()
                    Dim Program = Gui.StartProgram(Folder)
                    Gui.Click(Program.LicenceButton)
                    ' Last picks the dialog opened by the button, since the Licence dialog shown
                    ' at start was recorded earlier.
                    Assert.Contains("So far you have run Game Scorer 2 times.", Gui.Seen.Last())
                    Program.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub HelpButtonShowsTheHelpDocument()
        Gui.Run(Sub()
                    Dim Program = Gui.StartProgram(Gui.NewFolder())
                    Dim Shown As String = Nothing
                    Gui.Answers.Enqueue(Sub(Dialog)
                                            Shown = CType(Dialog, HelpForm).HelpBox.Text
                                            Gui.Click(CType(Dialog, HelpForm).Finished)
                                        End Sub)
                    Gui.Click(Program.InstructionButton)
                    ' Carriage returns are dropped on both sides, so the texts are compared
                    ' without regard to Windows or Unix line endings.
                    Assert.Equal(File.ReadAllText("HelpDocument.hlp").Replace(vbCr, ""), Shown.Replace(vbCr, ""))
                    Program.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub AMissingFileShowsTheAbortWindow()
        Gui.Run(Sub()
                    Dim Folder = Gui.NewFolder()
                    File.Delete(Path.Combine(Folder, "Printer.jpg"))
                    Dim Program = Gui.StartProgram(Folder)
                    ' Seen(0) is the Licence dialog that every fresh folder shows at start, so the
                    ' abort window is the second dialog.
                    Assert.StartsWith("AbortForm", Gui.Seen(1))
                    Assert.Contains("A system file is either missing or corrupted.", Gui.Seen(1))
                    Program.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub ExitShowsTheDoorAndTheDoorEndsTheProgram()
        Dim Folder = Gui.NewFolder()
        ' The program runs as a separate mono process so that its windows are real and are clicked
        ' by screen position. Designed forms made here only supply each control's place at its
        ' designed size.
        Dim Running = Process.Start(New ProcessStartInfo("mono", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GameScorer.exe")) With {.WorkingDirectory = Folder, .UseShellExecute = False})
        Try
            Gui.Run(Sub()
                        Dim Designed As New Form1
                        ' The new process first shows its Licence dialog, and it must be closed
                        ' before the main window can take clicks.
                        Gui.ClickInWindow("Licence", New Licence().ReturnBack)
                        Gui.ClickInWindow("Game Scorer", Designed.ExitToggle)
                        Threading.Thread.Sleep(1000)
                        Assert.False(Running.HasExited)
                        Gui.ClickInWindow("Game Scorer", Designed.ExitDoor)
                    End Sub)
            ' The process has up to ten seconds to exit after the door click; Kill in Finally
            ' keeps a failed run from outliving the test.
            Assert.True(Running.WaitForExit(10000))
        Finally
            If Not Running.HasExited Then Running.Kill()
        End Try
    End Sub

End Class
