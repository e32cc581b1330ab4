Imports System.IO
Imports System.Threading
Imports Game_Scorer

''' <summary>
''' Runs the program as a user does: all windows on one thread, the program's files in a fresh
''' working folder, and a timer that reads each dialog the program opens and answers it.
''' </summary>
Public Module Gui

    ''' <summary>What each dialog showed, in the order they opened: its type and its text.</summary>
    Public ReadOnly Seen As New List(Of String)
    ''' <summary>What to do with the dialogs to come, in order; a dialog with none is closed.</summary>
    Public ReadOnly Answers As New Queue(Of Action(Of Form))

    Private ReadOnly Work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private ReadOnly OpenFor As New Dictionary(Of Form, Integer)
    Private ReadOnly Worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim GuiThread As New Thread(
            Sub()
                Dim Answerer As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler Answerer.Tick, AddressOf AnswerDialogs
                Answerer.Start()
                For Each Job In Work.GetConsumingEnumerable()
                    Job()
                Next
            End Sub)
        GuiThread.SetApartmentState(ApartmentState.STA)
        GuiThread.IsBackground = True
        GuiThread.Start()
        Return GuiThread
    End Function

    ''' <summary>Runs a test's steps on the window thread and hands back any failure.</summary>
    Public Sub Run(ByVal Steps As Action)
        Dim Failure As Exception = Nothing
        Dim Done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         Steps()
                     Catch Problem As Exception
                         Failure = Problem
                     End Try
                     Done.Set()
                 End Sub)
        Done.Wait()
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>
    ''' A dialog is read and answered once it has been open for a few ticks, when it has finished
    ''' loading, as a user would wait for it.
    ''' </summary>
    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each Dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Dialog.Modal AndAlso Dialog.Visible Then
                Dim Ticks As Integer
                OpenFor.TryGetValue(Dialog, Ticks)
                OpenFor(Dialog) = Ticks + 1
                If Ticks = 4 Then
                    Seen.Add(Dialog.GetType().Name & ": " & TextOf(Dialog))
                    If Answers.Count > 0 Then
                        Answers.Dequeue()(Dialog)
                    Else
                        Dialog.DialogResult = DialogResult.Cancel
                    End If
                ElseIf Ticks = 40 Then
                    ' An answer that left the dialog open: close it, so that the test fails, not hangs.
                    Seen.Add("Still open: " & TextOf(Dialog))
                    Dialog.DialogResult = DialogResult.Cancel
                End If
            End If
        Next
    End Sub

    ''' <summary>The texts a dialog shows; a message box keeps its message in a field of its own.</summary>
    Public Function TextOf(ByVal Shown As Control) As String
        Dim Texts As New List(Of String) From {Shown.Text}
        Dim Message = Shown.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If Message IsNot Nothing Then Texts.Add(CStr(Message.GetValue(Shown)))
        For Each Part As Control In Shown.Controls
            Texts.Add(TextOf(Part))
        Next
        Return String.Join(" | ", Texts)
    End Function

    ''' <summary>Types a file name into a file dialog's name box and presses its Open button.</summary>
    Public Sub ChooseFile(ByVal Chooser As FileDialog, ByVal Name As String)
        Dim Part = Function(Field As String) GetType(FileDialog).GetField(Field, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Chooser)
        CType(Part("fileNameComboBox"), ComboBox).Text = Name
        Click(CType(Part("openSaveButton"), Button))
    End Sub

    ''' <summary>A fresh folder holding a copy of the program's files.</summary>
    Public Function NewFolder() As String
        Dim Folder = Path.Combine(Path.GetTempPath(), "GameScorer" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        For Each Name In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Files"))
            File.Copy(Name, Path.Combine(Folder, Path.GetFileName(Name)))
        Next
        Return Folder
    End Function

    ''' <summary>
    ''' Writes season file Number in the working folder as the program's Save does, one encoded
    ''' record a line: its title, the ten player names, then each game's place and amounts.
    ''' </summary>
    Public Sub WriteSeason(ByVal Number As Integer, ByVal Players As String, ByVal ParamArray Games() As String)
        FileOpen(9, "SeasonFile" & Number & ".dat", OpenMode.Output)
        PrintLine(9, EncryptString("1,Season " & Number & ",2026,,n,"))
        PrintLine(9, EncryptString("2," & Players & New String(","c, 11 - Players.Split(","c).Length)))
        For Each Game In Games
            PrintLine(9, EncryptString("3," & DateOnly(New Date(2026, 1, 2)) & "," & Game & New String(","c, 12 - Game.Split(","c).Length)))
        Next
        FileClose(9)
    End Sub

    ''' <summary>Starts the program in Folder as Sub Main does and returns its window, loaded.</summary>
    Public Function StartProgram(ByVal Folder As String) As Form1
        Directory.SetCurrentDirectory(Folder)
        ' A new process starts with no folder set, so the licence check reads the working folder.
        RootFileDirectory = Nothing
        Seen.Clear()
        Dim Program As New Form1
        Program.Show()
        Application.DoEvents()
        Return Program
    End Function

    ''' <summary>
    ''' Clicks, with the real mouse, the middle of Target's place in the window Title of another
    ''' process, scaled as that window was from its designed size.
    ''' </summary>
    Public Sub ClickInWindow(ByVal Title As String, ByVal Target As Control)
        Dim Window = Xdotool("search --sync --onlyvisible --name ""^" & Title & "$""").Split(CChar(vbLf))(0)
        Dim Size = Xdotool("getwindowgeometry --shell " & Window).Split(CChar(vbLf)).Where(Function(Line) Line.Contains("=")).ToDictionary(Function(Line) Line.Split("="c)(0), Function(Line) CInt(Line.Split("="c)(1)))
        Dim Designed = Target.FindForm().ClientSize
        ' The window is found as soon as it is mapped; give it time to draw its controls.
        Threading.Thread.Sleep(1000)
        Xdotool("mousemove --window " & Window & " " & (Target.Left + Target.Width \ 2) * Size("WIDTH") \ Designed.Width & " " & (Target.Top + Target.Height \ 2) * Size("HEIGHT") \ Designed.Height & " click 1")
    End Sub

    Private Function Xdotool(ByVal Arguments As String) As String
        Dim Tool = Process.Start(New ProcessStartInfo("xdotool", Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Output = Tool.StandardOutput.ReadToEnd()
        Tool.WaitForExit()
        Return Output.Trim()
    End Function

    ''' <summary>Clicks a shown control as the mouse would.</summary>
    Public Sub Click(ByVal Target As Control)
        Assert.True(Target.Visible, Target.Name & " is not shown")
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

End Module
