Public Class HelpForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'OBJECTIVE: To display a help document that aids users in using the system

    Private Sub HelpForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The icon loads first, so if it fails the help text is never read; either failure goes to
        ' Abort.
        Try
            Dim Instructions As IO.StreamReader

            'DEFINE A NEW ICON FOR THIS FORM
            Me.Icon = New Drawing.Icon(RootFileDirectory + "Help.ico")

            'RETRIEVE CONTENTS OF HELP DOCUMENT FROM FILE
            Instructions = New IO.StreamReader(RootFileDirectory + "HelpDocument.hlp")

            'DISPLAY CONTENTS OF HELP DOCUMENT
            HelpBox.Text = Instructions.ReadToEnd
            Instructions.Close()
            ' Leaves the caret at the start with nothing selected, so the text opens from the top.
            HelpBox.Select(0, 0)
            'ERROR HANDLER
        Catch
            Abort("A system file is either missing or corrupted.")
        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the window shown with ShowDialog and returns control to the
    ''' caller.
    ''' </summary>
    Private Sub Finished_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Finished.Click
        'EXIT HELP FILE AND RETURN TO GAME
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
