Partial Class AbortForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Terminate As System.Windows.Forms.Button
    Friend WithEvents Message As System.Windows.Forms.Label
    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Terminate = New System.Windows.Forms.Button()
        Me.Message = New System.Windows.Forms.Label()
        Me.PictureBox = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(160, 240)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(288, 16)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "The Game Scorer is having to stop."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Terminate
        '
        Me.Terminate.BackColor = System.Drawing.Color.Red
        Me.Terminate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Terminate.ForeColor = System.Drawing.Color.White
        Me.Terminate.Location = New System.Drawing.Point(256, 304)
        Me.Terminate.Name = "Terminate"
        Me.Terminate.Size = New System.Drawing.Size(88, 32)
        Me.Terminate.TabIndex = 14
        Me.Terminate.Text = "Close"
        '
        'Message
        '
        Me.Message.BackColor = System.Drawing.Color.Black
        Me.Message.ForeColor = System.Drawing.Color.White
        Me.Message.Location = New System.Drawing.Point(40, 200)
        Me.Message.Name = "Message"
        Me.Message.Size = New System.Drawing.Size(520, 32)
        Me.Message.TabIndex = 13
        Me.Message.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox
        '
        Me.PictureBox.BackColor = System.Drawing.Color.Black
        Me.PictureBox.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(600, 400)
        Me.PictureBox.TabIndex = 12
        Me.PictureBox.TabStop = False
        '
        'AbortForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(600, 397)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Terminate)
        Me.Controls.Add(Me.Message)
        Me.Controls.Add(Me.PictureBox)
        Me.Name = "AbortForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abort"
        Me.ResumeLayout(False)

    End Sub

End Class
