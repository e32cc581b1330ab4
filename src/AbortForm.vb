Option Explicit On 

Public Class AbortForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Abort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Set up all the graphics used on form
        Try
            ' RootFileDirectory is joined straight to the file name, so it needs a trailing
            ' separator; any failed load ends the program.
            Me.Icon = New System.Drawing.Icon(RootFileDirectory & "Abort.ico")
            PictureBox.Image = Image.FromFile(RootFileDirectory & "Abort.jpg")
            Message.Text = AbortMessage
        Catch
            'if no abort file message
            MsgBox("A system file is either missing or corrupted. The Game Scorer is having to stop.")
            End
        End Try

    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising other forms' closing events.
    ''' </summary>
    Private Sub Terminate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Terminate.Click

        'Close down the program
        End

    End Sub


End Class
