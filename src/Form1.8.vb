Partial Public Class Form1

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SetupButton = New System.Windows.Forms.Button
        Me.UpdateButton = New System.Windows.Forms.Button
        Me.UpArrow = New System.Windows.Forms.Button
        Me.PrintButton = New System.Windows.Forms.Button
        Me.DownArrow = New System.Windows.Forms.Button
        Me.GameTitle = New System.Windows.Forms.Label
        Me.GamePeriod = New System.Windows.Forms.Label
        Me.RightArrow = New System.Windows.Forms.Button
        Me.LeftArrow = New System.Windows.Forms.Button
        Me.ExitDoor = New System.Windows.Forms.Button
        Me.LicenceButton = New System.Windows.Forms.Button
        Me.InstructionButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        Me.ExitToggle = New System.Windows.Forms.Button
        Me.LogoPicture = New System.Windows.Forms.PictureBox
        Me.SeasonTitle = New System.Windows.Forms.TextBox
        Me.SeasonPeriod = New System.Windows.Forms.TextBox
        Me.Instruction1 = New System.Windows.Forms.Label
        Me.Instruction2 = New System.Windows.Forms.Label
        Me.LogoButton1 = New System.Windows.Forms.Button
        Me.LogoButton3 = New System.Windows.Forms.Button
        Me.LogoButton4 = New System.Windows.Forms.Button
        Me.LogoButton5 = New System.Windows.Forms.Button
        Me.LogoButton2 = New System.Windows.Forms.Button
        Me.Instruction3 = New System.Windows.Forms.Label
        Me.LogoCheckBox = New System.Windows.Forms.CheckBox
        Me.OpenLogoFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.Player1 = New System.Windows.Forms.TextBox
        Me.Player10 = New System.Windows.Forms.TextBox
        Me.Player2 = New System.Windows.Forms.TextBox
        Me.Player3 = New System.Windows.Forms.TextBox
        Me.Player5 = New System.Windows.Forms.TextBox
        Me.Player4 = New System.Windows.Forms.TextBox
        Me.Player6 = New System.Windows.Forms.TextBox
        Me.Player9 = New System.Windows.Forms.TextBox
        Me.Player8 = New System.Windows.Forms.TextBox
        Me.Player7 = New System.Windows.Forms.TextBox
        Me.Instruction4 = New System.Windows.Forms.Label
        Me.SaveAsNewButton = New System.Windows.Forms.Button
        Me.Player1Label = New System.Windows.Forms.Label
        Me.Player2Label = New System.Windows.Forms.Label
        Me.Player3Label = New System.Windows.Forms.Label
        Me.Player4Label = New System.Windows.Forms.Label
        Me.Player5Label = New System.Windows.Forms.Label
        Me.Player10Label = New System.Windows.Forms.Label
        Me.Player9Label = New System.Windows.Forms.Label
        Me.Player8Label = New System.Windows.Forms.Label
        Me.Player7Label = New System.Windows.Forms.Label
        Me.Player6Label = New System.Windows.Forms.Label
        Me.DateLabel = New System.Windows.Forms.Label
        Me.LocationLabel = New System.Windows.Forms.Label
        Me.ReportsButton = New System.Windows.Forms.Button
        Me.Date1 = New System.Windows.Forms.DateTimePicker
        Me.Location1 = New System.Windows.Forms.TextBox
        Me.Amount1a = New System.Windows.Forms.TextBox
        Me.Location2 = New System.Windows.Forms.TextBox
        Me.Location3 = New System.Windows.Forms.TextBox
        Me.Location4 = New System.Windows.Forms.TextBox
        Me.Location5 = New System.Windows.Forms.TextBox
        Me.ScrollDown = New System.Windows.Forms.Button
        Me.ScrollUp = New System.Windows.Forms.Button
        Me.Date2 = New System.Windows.Forms.DateTimePicker
        Me.Date4 = New System.Windows.Forms.DateTimePicker
        Me.Date3 = New System.Windows.Forms.DateTimePicker
        Me.Date5 = New System.Windows.Forms.DateTimePicker
        Me.Amount2a = New System.Windows.Forms.TextBox
        Me.Amount3a = New System.Windows.Forms.TextBox
        Me.Amount4a = New System.Windows.Forms.TextBox
        Me.Amount5a = New System.Windows.Forms.TextBox
        Me.Amount5b = New System.Windows.Forms.TextBox
        Me.Amount4b = New System.Windows.Forms.TextBox
        Me.Amount3b = New System.Windows.Forms.TextBox
        Me.Amount2b = New System.Windows.Forms.TextBox
        Me.Amount1b = New System.Windows.Forms.TextBox
        Me.Amount5c = New System.Windows.Forms.TextBox
        Me.Amount4c = New System.Windows.Forms.TextBox
        Me.Amount3c = New System.Windows.Forms.TextBox
        Me.Amount2c = New System.Windows.Forms.TextBox
        Me.Amount1c = New System.Windows.Forms.TextBox
        Me.Amount5f = New System.Windows.Forms.TextBox
        Me.Amount4f = New System.Windows.Forms.TextBox
        Me.Amount3f = New System.Windows.Forms.TextBox
        Me.Amount2f = New System.Windows.Forms.TextBox
        Me.Amount1f = New System.Windows.Forms.TextBox
        Me.Amount5e = New System.Windows.Forms.TextBox
        Me.Amount4e = New System.Windows.Forms.TextBox
        Me.Amount3e = New System.Windows.Forms.TextBox
        Me.Amount2e = New System.Windows.Forms.TextBox
        Me.Amount1e = New System.Windows.Forms.TextBox
        Me.Amount5d = New System.Windows.Forms.TextBox
        Me.Amount4d = New System.Windows.Forms.TextBox
        Me.Amount3d = New System.Windows.Forms.TextBox
        Me.Amount2d = New System.Windows.Forms.TextBox
        Me.Amount1d = New System.Windows.Forms.TextBox
        Me.Amount5i = New System.Windows.Forms.TextBox
        Me.Amount4i = New System.Windows.Forms.TextBox
        Me.Amount3i = New System.Windows.Forms.TextBox
        Me.Amount2i = New System.Windows.Forms.TextBox
        Me.Amount1i = New System.Windows.Forms.TextBox
        Me.Amount5h = New System.Windows.Forms.TextBox
        Me.Amount4h = New System.Windows.Forms.TextBox
        Me.Amount3h = New System.Windows.Forms.TextBox
        Me.Amount2h = New System.Windows.Forms.TextBox
        Me.Amount1h = New System.Windows.Forms.TextBox
        Me.Amount5g = New System.Windows.Forms.TextBox
        Me.Amount4g = New System.Windows.Forms.TextBox
        Me.Amount3g = New System.Windows.Forms.TextBox
        Me.Amount2g = New System.Windows.Forms.TextBox
        Me.Amount1g = New System.Windows.Forms.TextBox
        Me.Amount5j = New System.Windows.Forms.TextBox
        Me.Amount4j = New System.Windows.Forms.TextBox
        Me.Amount3j = New System.Windows.Forms.TextBox
        Me.Amount2j = New System.Windows.Forms.TextBox
        Me.Amount1j = New System.Windows.Forms.TextBox
        Me.Amount10j = New System.Windows.Forms.TextBox
        Me.Amount9j = New System.Windows.Forms.TextBox
        Me.Amount8j = New System.Windows.Forms.TextBox
        Me.Amount7j = New System.Windows.Forms.TextBox
        Me.Amount6j = New System.Windows.Forms.TextBox
        Me.Amount10i = New System.Windows.Forms.TextBox
        Me.Amount9i = New System.Windows.Forms.TextBox
        Me.Amount8i = New System.Windows.Forms.TextBox
        Me.Amount7i = New System.Windows.Forms.TextBox
        Me.Amount6i = New System.Windows.Forms.TextBox
        Me.Amount10h = New System.Windows.Forms.TextBox
        Me.Amount9h = New System.Windows.Forms.TextBox
        Me.Amount8h = New System.Windows.Forms.TextBox
        Me.Amount7h = New System.Windows.Forms.TextBox
        Me.Amount6h = New System.Windows.Forms.TextBox
        Me.Amount10g = New System.Windows.Forms.TextBox
        Me.Amount9g = New System.Windows.Forms.TextBox
        Me.Amount8g = New System.Windows.Forms.TextBox
        Me.Amount7g = New System.Windows.Forms.TextBox
        Me.Amount6g = New System.Windows.Forms.TextBox
        Me.Amount10f = New System.Windows.Forms.TextBox
        Me.Amount9f = New System.Windows.Forms.TextBox
        Me.Amount8f = New System.Windows.Forms.TextBox
        Me.Amount7f = New System.Windows.Forms.TextBox
        Me.Amount6f = New System.Windows.Forms.TextBox
        Me.Amount10e = New System.Windows.Forms.TextBox
        Me.Amount9e = New System.Windows.Forms.TextBox
        Me.Amount8e = New System.Windows.Forms.TextBox
        Me.Amount7e = New System.Windows.Forms.TextBox
        Me.Amount6e = New System.Windows.Forms.TextBox
        Me.Amount10d = New System.Windows.Forms.TextBox
        Me.Amount9d = New System.Windows.Forms.TextBox
        Me.Amount8d = New System.Windows.Forms.TextBox
        Me.Amount7d = New System.Windows.Forms.TextBox
        Me.Amount6d = New System.Windows.Forms.TextBox
        Me.Amount10c = New System.Windows.Forms.TextBox
        Me.Amount9c = New System.Windows.Forms.TextBox
        Me.Amount8c = New System.Windows.Forms.TextBox
        Me.Amount7c = New System.Windows.Forms.TextBox
        Me.Amount6c = New System.Windows.Forms.TextBox
        Me.Amount10b = New System.Windows.Forms.TextBox
        Me.Amount9b = New System.Windows.Forms.TextBox
        Me.Amount8b = New System.Windows.Forms.TextBox
        Me.Amount7b = New System.Windows.Forms.TextBox
        Me.Amount6b = New System.Windows.Forms.TextBox
        Me.Amount10a = New System.Windows.Forms.TextBox
        Me.Amount9a = New System.Windows.Forms.TextBox
        Me.Amount8a = New System.Windows.Forms.TextBox
        Me.Amount7a = New System.Windows.Forms.TextBox
        Me.Date10 = New System.Windows.Forms.DateTimePicker
        Me.Date9 = New System.Windows.Forms.DateTimePicker
        Me.Date8 = New System.Windows.Forms.DateTimePicker
        Me.Date7 = New System.Windows.Forms.DateTimePicker
        Me.Location10 = New System.Windows.Forms.TextBox
        Me.Location9 = New System.Windows.Forms.TextBox
        Me.Location8 = New System.Windows.Forms.TextBox
        Me.Location7 = New System.Windows.Forms.TextBox
        Me.Amount6a = New System.Windows.Forms.TextBox
        Me.Location6 = New System.Windows.Forms.TextBox
        Me.Date6 = New System.Windows.Forms.DateTimePicker
        Me.Amount15j = New System.Windows.Forms.TextBox
        Me.Amount14j = New System.Windows.Forms.TextBox
        Me.Amount13j = New System.Windows.Forms.TextBox
        Me.Amount12j = New System.Windows.Forms.TextBox
        Me.Amount11j = New System.Windows.Forms.TextBox
        Me.Amount15i = New System.Windows.Forms.TextBox
        Me.Amount14i = New System.Windows.Forms.TextBox
        Me.Amount13i = New System.Windows.Forms.TextBox
        Me.Amount12i = New System.Windows.Forms.TextBox
        Me.Amount11i = New System.Windows.Forms.TextBox
        Me.Amount15h = New System.Windows.Forms.TextBox
        Me.Amount14h = New System.Windows.Forms.TextBox
        Me.Amount13h = New System.Windows.Forms.TextBox
        Me.Amount12h = New System.Windows.Forms.TextBox
        Me.Amount11h = New System.Windows.Forms.TextBox
        Me.Amount15g = New System.Windows.Forms.TextBox
        Me.Amount14g = New System.Windows.Forms.TextBox
        Me.Amount13g = New System.Windows.Forms.TextBox
        Me.Amount12g = New System.Windows.Forms.TextBox
        Me.Amount11g = New System.Windows.Forms.TextBox
        Me.Amount15f = New System.Windows.Forms.TextBox
        Me.Amount14f = New System.Windows.Forms.TextBox
        Me.Amount13f = New System.Windows.Forms.TextBox
        Me.Amount12f = New System.Windows.Forms.TextBox
        Me.Amount11f = New System.Windows.Forms.TextBox
        Me.Amount15e = New System.Windows.Forms.TextBox
        Me.Amount14e = New System.Windows.Forms.TextBox
        Me.Amount13e = New System.Windows.Forms.TextBox
        Me.Amount12e = New System.Windows.Forms.TextBox
        Me.Amount11e = New System.Windows.Forms.TextBox
        Me.Amount15d = New System.Windows.Forms.TextBox
        Me.Amount14d = New System.Windows.Forms.TextBox
        Me.Amount13d = New System.Windows.Forms.TextBox
        Me.Amount12d = New System.Windows.Forms.TextBox
        Me.Amount11d = New System.Windows.Forms.TextBox
        Me.Amount15c = New System.Windows.Forms.TextBox
        Me.Amount14c = New System.Windows.Forms.TextBox
        Me.Amount13c = New System.Windows.Forms.TextBox
        Me.Amount12c = New System.Windows.Forms.TextBox
        Me.Amount11c = New System.Windows.Forms.TextBox
        Me.Amount15b = New System.Windows.Forms.TextBox
        Me.Amount14b = New System.Windows.Forms.TextBox
        Me.Amount13b = New System.Windows.Forms.TextBox
        Me.Amount12b = New System.Windows.Forms.TextBox
        Me.Amount11b = New System.Windows.Forms.TextBox
        Me.Amount15a = New System.Windows.Forms.TextBox
        Me.Amount14a = New System.Windows.Forms.TextBox
        Me.Amount13a = New System.Windows.Forms.TextBox
        Me.Amount12a = New System.Windows.Forms.TextBox
        Me.Date15 = New System.Windows.Forms.DateTimePicker
        Me.Date14 = New System.Windows.Forms.DateTimePicker
        Me.Date13 = New System.Windows.Forms.DateTimePicker
        Me.Date12 = New System.Windows.Forms.DateTimePicker
        Me.Location15 = New System.Windows.Forms.TextBox
        Me.Location14 = New System.Windows.Forms.TextBox
        Me.Location13 = New System.Windows.Forms.TextBox
        Me.Location12 = New System.Windows.Forms.TextBox
        Me.Amount11a = New System.Windows.Forms.TextBox
        Me.Location11 = New System.Windows.Forms.TextBox
        Me.Date11 = New System.Windows.Forms.DateTimePicker
        Me.Amount18j = New System.Windows.Forms.TextBox
        Me.Amount17j = New System.Windows.Forms.TextBox
        Me.Amount16j = New System.Windows.Forms.TextBox
        Me.Amount18i = New System.Windows.Forms.TextBox
        Me.Amount17i = New System.Windows.Forms.TextBox
        Me.Amount16i = New System.Windows.Forms.TextBox
        Me.Amount18h = New System.Windows.Forms.TextBox
        Me.Amount17h = New System.Windows.Forms.TextBox
        Me.Amount16h = New System.Windows.Forms.TextBox
        Me.Amount18g = New System.Windows.Forms.TextBox
        Me.Amount17g = New System.Windows.Forms.TextBox
        Me.Amount16g = New System.Windows.Forms.TextBox
        Me.Amount18f = New System.Windows.Forms.TextBox
        Me.Amount17f = New System.Windows.Forms.TextBox
        Me.Amount16f = New System.Windows.Forms.TextBox
        Me.Amount18e = New System.Windows.Forms.TextBox
        Me.Amount17e = New System.Windows.Forms.TextBox
        Me.Amount16e = New System.Windows.Forms.TextBox
        Me.Amount18d = New System.Windows.Forms.TextBox
        Me.Amount17d = New System.Windows.Forms.TextBox
        Me.Amount16d = New System.Windows.Forms.TextBox
        Me.Amount18c = New System.Windows.Forms.TextBox
        Me.Amount17c = New System.Windows.Forms.TextBox
        Me.Amount16c = New System.Windows.Forms.TextBox
        Me.Amount18b = New System.Windows.Forms.TextBox
        Me.Amount17b = New System.Windows.Forms.TextBox
        Me.Amount16b = New System.Windows.Forms.TextBox
        Me.Amount18a = New System.Windows.Forms.TextBox
        Me.Amount17a = New System.Windows.Forms.TextBox
        Me.Amount16a = New System.Windows.Forms.TextBox
        Me.Date18 = New System.Windows.Forms.DateTimePicker
        Me.Date17 = New System.Windows.Forms.DateTimePicker
        Me.Date16 = New System.Windows.Forms.DateTimePicker
        Me.Location18 = New System.Windows.Forms.TextBox
        Me.Location17 = New System.Windows.Forms.TextBox
        Me.Location16 = New System.Windows.Forms.TextBox
        Me.HallOfFameLogo = New System.Windows.Forms.PictureBox
        Me.WinPicture = New System.Windows.Forms.PictureBox
        Me.LossPicture = New System.Windows.Forms.PictureBox
        Me.PrintReport1 = New System.Drawing.Printing.PrintDocument
        Me.PrintReport2 = New System.Drawing.Printing.PrintDocument
        Me.PrintReport3 = New System.Drawing.Printing.PrintDocument
        Me.PrintReport4 = New System.Drawing.Printing.PrintDocument
        Me.PrintReport5 = New System.Drawing.Printing.PrintDocument
        Me.PrintReport6 = New System.Drawing.Printing.PrintDocument
        Me.PrintReport7 = New System.Drawing.Printing.PrintDocument
        Me.PrintReport8 = New System.Drawing.Printing.PrintDocument
        Me.SuspendLayout()
        '
        'SetupButton
        '
        Me.SetupButton.BackColor = System.Drawing.Color.Green
        Me.SetupButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetupButton.ForeColor = System.Drawing.Color.Black
        Me.SetupButton.Location = New System.Drawing.Point(8, 656)
        Me.SetupButton.Name = "SetupButton"
        Me.SetupButton.Size = New System.Drawing.Size(56, 40)
        Me.SetupButton.TabIndex = 11
        Me.SetupButton.Text = "Setup"
        '
        'UpdateButton
        '
        Me.UpdateButton.BackColor = System.Drawing.Color.Yellow
        Me.UpdateButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateButton.ForeColor = System.Drawing.Color.Black
        Me.UpdateButton.Location = New System.Drawing.Point(72, 656)
        Me.UpdateButton.Name = "UpdateButton"
        Me.UpdateButton.Size = New System.Drawing.Size(56, 40)
        Me.UpdateButton.TabIndex = 12
        Me.UpdateButton.Text = "Update"
        '
        'UpArrow
        '
        Me.UpArrow.BackColor = System.Drawing.Color.Silver
        Me.UpArrow.Location = New System.Drawing.Point(624, 16)
        Me.UpArrow.Name = "UpArrow"
        Me.UpArrow.Size = New System.Drawing.Size(24, 24)
        Me.UpArrow.TabIndex = 500
        '
        'PrintButton
        '
        Me.PrintButton.BackColor = System.Drawing.Color.White
        Me.PrintButton.Location = New System.Drawing.Point(728, 656)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(56, 40)
        Me.PrintButton.TabIndex = 20
        '
        'DownArrow
        '
        Me.DownArrow.BackColor = System.Drawing.Color.Silver
        Me.DownArrow.Location = New System.Drawing.Point(624, 48)
        Me.DownArrow.Name = "DownArrow"
        Me.DownArrow.Size = New System.Drawing.Size(24, 24)
        Me.DownArrow.TabIndex = 501
        '
        'GameTitle
        '
        Me.GameTitle.BackColor = System.Drawing.Color.LimeGreen
        Me.GameTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GameTitle.ForeColor = System.Drawing.Color.Black
        Me.GameTitle.Location = New System.Drawing.Point(320, 16)
        Me.GameTitle.Name = "GameTitle"
        Me.GameTitle.Size = New System.Drawing.Size(280, 24)
        Me.GameTitle.TabIndex = 6
        Me.GameTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GamePeriod
        '
        Me.GamePeriod.BackColor = System.Drawing.Color.LimeGreen
        Me.GamePeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GamePeriod.Location = New System.Drawing.Point(336, 48)
        Me.GamePeriod.Name = "GamePeriod"
        Me.GamePeriod.Size = New System.Drawing.Size(248, 24)
        Me.GamePeriod.TabIndex = 7
        Me.GamePeriod.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RightArrow
        '
        Me.RightArrow.BackColor = System.Drawing.Color.White
        Me.RightArrow.Location = New System.Drawing.Point(496, 608)
        Me.RightArrow.Name = "RightArrow"
        Me.RightArrow.Size = New System.Drawing.Size(64, 40)
        Me.RightArrow.TabIndex = 22
        '
        'LeftArrow
        '
        Me.LeftArrow.BackColor = System.Drawing.Color.White
        Me.LeftArrow.Location = New System.Drawing.Point(376, 608)
        Me.LeftArrow.Name = "LeftArrow"
        Me.LeftArrow.Size = New System.Drawing.Size(64, 40)
        Me.LeftArrow.TabIndex = 21
        '
        'ExitDoor
        '
        Me.ExitDoor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExitDoor.Location = New System.Drawing.Point(856, 544)
        Me.ExitDoor.Name = "ExitDoor"
        Me.ExitDoor.Size = New System.Drawing.Size(64, 152)
        Me.ExitDoor.TabIndex = 901
        '
        'LicenceButton
        '
        Me.LicenceButton.BackColor = System.Drawing.Color.Black
        Me.LicenceButton.Location = New System.Drawing.Point(8, 608)
        Me.LicenceButton.Name = "LicenceButton"
        Me.LicenceButton.Size = New System.Drawing.Size(56, 40)
        Me.LicenceButton.TabIndex = 9
        Me.LicenceButton.Visible = False
        '
        'InstructionButton
        '
        Me.InstructionButton.BackColor = System.Drawing.Color.Purple
        Me.InstructionButton.Location = New System.Drawing.Point(792, 656)
        Me.InstructionButton.Name = "InstructionButton"
        Me.InstructionButton.Size = New System.Drawing.Size(56, 40)
        Me.InstructionButton.TabIndex = 15
        '
        'SaveButton
        '
        Me.SaveButton.BackColor = System.Drawing.Color.Black
        Me.SaveButton.Location = New System.Drawing.Point(408, 656)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(56, 40)
        Me.SaveButton.TabIndex = 200
        Me.SaveButton.Visible = False
        '
        'ExitToggle
        '
        Me.ExitToggle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExitToggle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitToggle.ForeColor = System.Drawing.Color.Black
        Me.ExitToggle.Location = New System.Drawing.Point(200, 656)
        Me.ExitToggle.Name = "ExitToggle"
        Me.ExitToggle.Size = New System.Drawing.Size(56, 40)
        Me.ExitToggle.TabIndex = 14
        Me.ExitToggle.Text = "Exit"
        '
        'LogoPicture
        '
        Me.LogoPicture.BackColor = System.Drawing.Color.LimeGreen
        Me.LogoPicture.Location = New System.Drawing.Point(392, 80)
        Me.LogoPicture.Name = "LogoPicture"
        Me.LogoPicture.Size = New System.Drawing.Size(144, 96)
        Me.LogoPicture.TabIndex = 671
        Me.LogoPicture.TabStop = False
        '
        'SeasonTitle
        '
        Me.SeasonTitle.Location = New System.Drawing.Point(152, 104)
        Me.SeasonTitle.Name = "SeasonTitle"
        Me.SeasonTitle.Size = New System.Drawing.Size(280, 20)
        Me.SeasonTitle.TabIndex = 99
        Me.SeasonTitle.Text = ""
        '
        'SeasonPeriod
        '
        Me.SeasonPeriod.Location = New System.Drawing.Point(496, 104)
        Me.SeasonPeriod.Name = "SeasonPeriod"
        Me.SeasonPeriod.Size = New System.Drawing.Size(248, 20)
        Me.SeasonPeriod.TabIndex = 100
        Me.SeasonPeriod.Text = ""
        '
        'Instruction1
        '
        Me.Instruction1.Location = New System.Drawing.Point(152, 88)
        Me.Instruction1.Name = "Instruction1"
        Me.Instruction1.Size = New System.Drawing.Size(216, 16)
        Me.Instruction1.TabIndex = 674
        Me.Instruction1.Text = "Type the title to be used for this season: - of the season below: -"
        '
        'Instruction2
        '
        Me.Instruction2.Location = New System.Drawing.Point(496, 88)
        Me.Instruction2.Name = "Instruction2"
        Me.Instruction2.Size = New System.Drawing.Size(232, 16)
        Me.Instruction2.TabIndex = 675
        Me.Instruction2.Text = "Type the time period for the season: -"
        '
        'LogoButton1
        '
        Me.LogoButton1.BackColor = System.Drawing.Color.White
        Me.LogoButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoButton1.Location = New System.Drawing.Point(88, 184)
        Me.LogoButton1.Name = "LogoButton1"
        Me.LogoButton1.Size = New System.Drawing.Size(144, 96)
        Me.LogoButton1.TabIndex = 101
        '
        'LogoButton3
        '
        Me.LogoButton3.BackColor = System.Drawing.Color.White
        Me.LogoButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoButton3.Location = New System.Drawing.Point(392, 184)
        Me.LogoButton3.Name = "LogoButton3"
        Me.LogoButton3.Size = New System.Drawing.Size(144, 96)
        Me.LogoButton3.TabIndex = 103
        '
        'LogoButton4
        '
        Me.LogoButton4.BackColor = System.Drawing.Color.White
        Me.LogoButton4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoButton4.Location = New System.Drawing.Point(544, 184)
        Me.LogoButton4.Name = "LogoButton4"
        Me.LogoButton4.Size = New System.Drawing.Size(144, 96)
        Me.LogoButton4.TabIndex = 104
        '
        'LogoButton5
        '
        Me.LogoButton5.BackColor = System.Drawing.Color.White
        Me.LogoButton5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoButton5.Location = New System.Drawing.Point(696, 184)
        Me.LogoButton5.Name = "LogoButton5"
        Me.LogoButton5.Size = New System.Drawing.Size(144, 96)
        Me.LogoButton5.TabIndex = 105
        '
        'LogoButton2
        '
        Me.LogoButton2.BackColor = System.Drawing.Color.White
        Me.LogoButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoButton2.Location = New System.Drawing.Point(240, 184)
        Me.LogoButton2.Name = "LogoButton2"
        Me.LogoButton2.Size = New System.Drawing.Size(144, 96)
        Me.LogoButton2.TabIndex = 102
        '
        'Instruction3
        '
        Me.Instruction3.Location = New System.Drawing.Point(296, 168)
        Me.Instruction3.Name = "Instruction3"
        Me.Instruction3.Size = New System.Drawing.Size(368, 16)
        Me.Instruction3.TabIndex = 681
        Me.Instruction3.Text = "Select the image you wish for your season's logo or specify your own: -"
        '
        'LogoCheckBox
        '
        Me.LogoCheckBox.BackColor = System.Drawing.Color.LimeGreen
        Me.LogoCheckBox.Location = New System.Drawing.Point(368, 288)
        Me.LogoCheckBox.Name = "LogoCheckBox"
        Me.LogoCheckBox.Size = New System.Drawing.Size(184, 24)
        Me.LogoCheckBox.TabIndex = 106
        Me.LogoCheckBox.Text = "Turn the logo feature on or off"
        Me.LogoCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Player1
        '
        Me.Player1.Location = New System.Drawing.Point(208, 368)
        Me.Player1.Name = "Player1"
        Me.Player1.Size = New System.Drawing.Size(80, 20)
        Me.Player1.TabIndex = 107
        Me.Player1.Text = ""
        '
        'Player10
        '
        Me.Player10.Location = New System.Drawing.Point(656, 400)
        Me.Player10.Name = "Player10"
        Me.Player10.Size = New System.Drawing.Size(80, 20)
        Me.Player10.TabIndex = 116
        Me.Player10.Text = ""
        '
        'Player2
        '
        Me.Player2.Location = New System.Drawing.Point(320, 368)
        Me.Player2.Name = "Player2"
        Me.Player2.Size = New System.Drawing.Size(80, 20)
        Me.Player2.TabIndex = 108
        Me.Player2.Text = ""
        '
        'Player3
        '
        Me.Player3.Location = New System.Drawing.Point(432, 368)
        Me.Player3.Name = "Player3"
        Me.Player3.Size = New System.Drawing.Size(80, 20)
        Me.Player3.TabIndex = 109
        Me.Player3.Text = ""
        '
        'Player5
        '
        Me.Player5.Location = New System.Drawing.Point(656, 368)
        Me.Player5.Name = "Player5"
        Me.Player5.Size = New System.Drawing.Size(80, 20)
        Me.Player5.TabIndex = 111
        Me.Player5.Text = ""
        '
        'Player4
        '
        Me.Player4.Location = New System.Drawing.Point(544, 368)
        Me.Player4.Name = "Player4"
        Me.Player4.Size = New System.Drawing.Size(80, 20)
        Me.Player4.TabIndex = 110
        Me.Player4.Text = ""
        '
        'Player6
        '
        Me.Player6.Location = New System.Drawing.Point(208, 400)
        Me.Player6.Name = "Player6"
        Me.Player6.Size = New System.Drawing.Size(80, 20)
        Me.Player6.TabIndex = 112
        Me.Player6.Text = ""
        '
        'Player9
        '
        Me.Player9.Location = New System.Drawing.Point(544, 400)
        Me.Player9.Name = "Player9"
        Me.Player9.Size = New System.Drawing.Size(80, 20)
        Me.Player9.TabIndex = 115
        Me.Player9.Text = ""
        '
        'Player8
        '
        Me.Player8.Location = New System.Drawing.Point(432, 400)
        Me.Player8.Name = "Player8"
        Me.Player8.Size = New System.Drawing.Size(80, 20)
        Me.Player8.TabIndex = 114
        Me.Player8.Text = ""
        '
        'Player7
        '
        Me.Player7.Location = New System.Drawing.Point(320, 400)
        Me.Player7.Name = "Player7"
        Me.Player7.Size = New System.Drawing.Size(80, 20)
        Me.Player7.TabIndex = 113
        Me.Player7.Text = ""
        '
        'Instruction4
        '
        Me.Instruction4.Location = New System.Drawing.Point(208, 352)
        Me.Instruction4.Name = "Instruction4"
        Me.Instruction4.Size = New System.Drawing.Size(360, 16)
        Me.Instruction4.TabIndex = 698
        Me.Instruction4.Text = "Enter the names of the players who will be taking part this season: -"
        '
        'SaveAsNewButton
        '
        Me.SaveAsNewButton.BackColor = System.Drawing.Color.Black
        Me.SaveAsNewButton.Location = New System.Drawing.Point(472, 656)
        Me.SaveAsNewButton.Name = "SaveAsNewButton"
        Me.SaveAsNewButton.Size = New System.Drawing.Size(56, 40)
        Me.SaveAsNewButton.TabIndex = 201
        Me.SaveAsNewButton.Visible = False
        '
        'Player1Label
        '
        Me.Player1Label.BackColor = System.Drawing.Color.LimeGreen
        Me.Player1Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Player1Label.ForeColor = System.Drawing.Color.Black
        Me.Player1Label.Location = New System.Drawing.Point(312, 192)
        Me.Player1Label.Name = "Player1Label"
        Me.Player1Label.Size = New System.Drawing.Size(48, 16)
        Me.Player1Label.TabIndex = 902
        Me.Player1Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Player2Label
        '
        Me.Player2Label.BackColor = System.Drawing.Color.LimeGreen
        Me.Player2Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Player2Label.ForeColor = System.Drawing.Color.Black
        Me.Player2Label.Location = New System.Drawing.Point(360, 192)
        Me.Player2Label.Name = "Player2Label"
        Me.Player2Label.Size = New System.Drawing.Size(48, 16)
        Me.Player2Label.TabIndex = 903
        Me.Player2Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Player3Label
        '
        Me.Player3Label.BackColor = System.Drawing.Color.LimeGreen
        Me.Player3Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Player3Label.ForeColor = System.Drawing.Color.Black
        Me.Player3Label.Location = New System.Drawing.Point(408, 192)
        Me.Player3Label.Name = "Player3Label"
        Me.Player3Label.Size = New System.Drawing.Size(48, 16)
        Me.Player3Label.TabIndex = 904
        Me.Player3Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Player4Label
        '
        Me.Player4Label.BackColor = System.Drawing.Color.LimeGreen
        Me.Player4Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Player4Label.ForeColor = System.Drawing.Color.Black
        Me.Player4Label.Location = New System.Drawing.Point(456, 192)
        Me.Player4Label.Name = "Player4Label"
        Me.Player4Label.Size = New System.Drawing.Size(48, 16)
        Me.Player4Label.TabIndex = 905
        Me.Player4Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Player5Label
        '
        Me.Player5Label.BackColor = System.Drawing.Color.LimeGreen
        Me.Player5Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Player5Label.ForeColor = System.Drawing.Color.Black
        Me.Player5Label.Location = New System.Drawing.Point(504, 192)
        Me.Player5Label.Name = "Player5Label"
        Me.Player5Label.Size = New System.Drawing.Size(48, 16)
        Me.Player5Label.TabIndex = 906
        Me.Player5Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Player10Label
        '
        Me.Player10Label.BackColor = System.Drawing.Color.LimeGreen
        Me.Player10Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Player10Label.ForeColor = System.Drawing.Color.Black
        Me.Player10Label.Location = New System.Drawing.Point(744, 192)
        Me.Player10Label.Name = "Player10Label"
        Me.Player10Label.Size = New System.Drawing.Size(48, 16)
        Me.Player10Label.TabIndex = 911
        Me.Player10Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Player9Label
        '
        Me.Player9Label.BackColor = System.Drawing.Color.LimeGreen
        Me.Player9Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Player9Label.ForeColor = System.Drawing.Color.Black
        Me.Player9Label.Location = New System.Drawing.Point(696, 192)
        Me.Player9Label.Name = "Player9Label"
        Me.Player9Label.Size = New System.Drawing.Size(48, 16)
        Me.Player9Label.TabIndex = 910
        Me.Player9Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Player8Label
        '
        Me.Player8Label.BackColor = System.Drawing.Color.LimeGreen
        Me.Player8Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Player8Label.ForeColor = System.Drawing.Color.Black
        Me.Player8Label.Location = New System.Drawing.Point(648, 192)
        Me.Player8Label.Name = "Player8Label"
        Me.Player8Label.Size = New System.Drawing.Size(48, 16)
        Me.Player8Label.TabIndex = 909
        Me.Player8Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Player7Label
        '
        Me.Player7Label.BackColor = System.Drawing.Color.LimeGreen
        Me.Player7Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Player7Label.ForeColor = System.Drawing.Color.Black
        Me.Player7Label.Location = New System.Drawing.Point(600, 192)
        Me.Player7Label.Name = "Player7Label"
        Me.Player7Label.Size = New System.Drawing.Size(48, 16)
        Me.Player7Label.TabIndex = 908
        Me.Player7Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Player6Label
        '
        Me.Player6Label.BackColor = System.Drawing.Color.LimeGreen
        Me.Player6Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Player6Label.ForeColor = System.Drawing.Color.Black
        Me.Player6Label.Location = New System.Drawing.Point(552, 192)
        Me.Player6Label.Name = "Player6Label"
        Me.Player6Label.Size = New System.Drawing.Size(48, 16)
        Me.Player6Label.TabIndex = 907
        Me.Player6Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateLabel
        '
        Me.DateLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.DateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateLabel.ForeColor = System.Drawing.Color.Black
        Me.DateLabel.Location = New System.Drawing.Point(80, 192)
        Me.DateLabel.Name = "DateLabel"
        Me.DateLabel.Size = New System.Drawing.Size(120, 16)
        Me.DateLabel.TabIndex = 912
        Me.DateLabel.Text = "Date"
        Me.DateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LocationLabel
        '
        Me.LocationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.LocationLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocationLabel.ForeColor = System.Drawing.Color.Black
        Me.LocationLabel.Location = New System.Drawing.Point(200, 192)
        Me.LocationLabel.Name = "LocationLabel"
        Me.LocationLabel.Size = New System.Drawing.Size(112, 16)
        Me.LocationLabel.TabIndex = 913
        Me.LocationLabel.Text = "Venue"
        Me.LocationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ReportsButton
        '
        Me.ReportsButton.BackColor = System.Drawing.Color.Blue
        Me.ReportsButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportsButton.ForeColor = System.Drawing.Color.Black
        Me.ReportsButton.Location = New System.Drawing.Point(136, 656)
        Me.ReportsButton.Name = "ReportsButton"
        Me.ReportsButton.Size = New System.Drawing.Size(56, 40)
        Me.ReportsButton.TabIndex = 13
        Me.ReportsButton.Text = "Reports"
        '
        'Date1
        '
        Me.Date1.Checked = False
        Me.Date1.Location = New System.Drawing.Point(80, 208)
        Me.Date1.Name = "Date1"
        Me.Date1.Size = New System.Drawing.Size(120, 20)
        Me.Date1.TabIndex = 914
        '
        'Location1
        '
        Me.Location1.Location = New System.Drawing.Point(200, 208)
        Me.Location1.Name = "Location1"
        Me.Location1.Size = New System.Drawing.Size(112, 20)
        Me.Location1.TabIndex = 915
        Me.Location1.Text = ""
        '
        'Amount1a
        '
        Me.Amount1a.Location = New System.Drawing.Point(312, 208)
        Me.Amount1a.Name = "Amount1a"
        Me.Amount1a.Size = New System.Drawing.Size(48, 20)
        Me.Amount1a.TabIndex = 916
        Me.Amount1a.Text = ""
        Me.Amount1a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Location2
        '
        Me.Location2.Location = New System.Drawing.Point(200, 232)
        Me.Location2.Name = "Location2"
        Me.Location2.Size = New System.Drawing.Size(112, 20)
        Me.Location2.TabIndex = 917
        Me.Location2.Text = ""
        '
        'Location3
        '
        Me.Location3.Location = New System.Drawing.Point(200, 256)
        Me.Location3.Name = "Location3"
        Me.Location3.Size = New System.Drawing.Size(112, 20)
        Me.Location3.TabIndex = 918
        Me.Location3.Text = ""
        '
        'Location4
        '
        Me.Location4.Location = New System.Drawing.Point(200, 280)
        Me.Location4.Name = "Location4"
        Me.Location4.Size = New System.Drawing.Size(112, 20)
        Me.Location4.TabIndex = 919
        Me.Location4.Text = ""
        '
        'Location5
        '
        Me.Location5.Location = New System.Drawing.Point(200, 304)
        Me.Location5.Name = "Location5"
        Me.Location5.Size = New System.Drawing.Size(112, 20)
        Me.Location5.TabIndex = 920
        Me.Location5.Text = ""
        '
        'ScrollDown
        '
        Me.ScrollDown.BackColor = System.Drawing.Color.Silver
        Me.ScrollDown.Cursor = System.Windows.Forms.Cursors.PanSouth
        Me.ScrollDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScrollDown.Location = New System.Drawing.Point(856, 424)
        Me.ScrollDown.Name = "ScrollDown"
        Me.ScrollDown.Size = New System.Drawing.Size(48, 32)
        Me.ScrollDown.TabIndex = 921
        Me.ScrollDown.Text = "Scroll Down"
        '
        'ScrollUp
        '
        Me.ScrollUp.BackColor = System.Drawing.Color.Silver
        Me.ScrollUp.Cursor = System.Windows.Forms.Cursors.PanNorth
        Me.ScrollUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScrollUp.Location = New System.Drawing.Point(856, 384)
        Me.ScrollUp.Name = "ScrollUp"
        Me.ScrollUp.Size = New System.Drawing.Size(48, 32)
        Me.ScrollUp.TabIndex = 922
        Me.ScrollUp.Text = "Scroll Up"
        '
        'Date2
        '
        Me.Date2.Checked = False
        Me.Date2.Location = New System.Drawing.Point(80, 232)
        Me.Date2.Name = "Date2"
        Me.Date2.Size = New System.Drawing.Size(120, 20)
        Me.Date2.TabIndex = 923
        '
        'Date4
        '
        Me.Date4.Checked = False
        Me.Date4.Location = New System.Drawing.Point(80, 280)
        Me.Date4.Name = "Date4"
        Me.Date4.Size = New System.Drawing.Size(120, 20)
        Me.Date4.TabIndex = 925
        '
        'Date3
        '
        Me.Date3.Checked = False
        Me.Date3.Location = New System.Drawing.Point(80, 256)
        Me.Date3.Name = "Date3"
        Me.Date3.Size = New System.Drawing.Size(120, 20)
        Me.Date3.TabIndex = 924
        '
        'Date5
        '
        Me.Date5.Checked = False
        Me.Date5.Location = New System.Drawing.Point(80, 304)
        Me.Date5.Name = "Date5"
        Me.Date5.Size = New System.Drawing.Size(120, 20)
        Me.Date5.TabIndex = 926
        '
        'Amount2a
        '
        Me.Amount2a.Location = New System.Drawing.Point(312, 232)
        Me.Amount2a.Name = "Amount2a"
        Me.Amount2a.Size = New System.Drawing.Size(48, 20)
        Me.Amount2a.TabIndex = 927
        Me.Amount2a.Text = ""
        Me.Amount2a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount3a
        '
        Me.Amount3a.Location = New System.Drawing.Point(312, 256)
        Me.Amount3a.Name = "Amount3a"
        Me.Amount3a.Size = New System.Drawing.Size(48, 20)
        Me.Amount3a.TabIndex = 928
        Me.Amount3a.Text = ""
        Me.Amount3a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount4a
        '
        Me.Amount4a.Location = New System.Drawing.Point(312, 280)
        Me.Amount4a.Name = "Amount4a"
        Me.Amount4a.Size = New System.Drawing.Size(48, 20)
        Me.Amount4a.TabIndex = 929
        Me.Amount4a.Text = ""
        Me.Amount4a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount5a
        '
        Me.Amount5a.Location = New System.Drawing.Point(312, 304)
        Me.Amount5a.Name = "Amount5a"
        Me.Amount5a.Size = New System.Drawing.Size(48, 20)
        Me.Amount5a.TabIndex = 930
        Me.Amount5a.Text = ""
        Me.Amount5a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount5b
        '
        Me.Amount5b.Location = New System.Drawing.Point(360, 304)
        Me.Amount5b.Name = "Amount5b"
        Me.Amount5b.Size = New System.Drawing.Size(48, 20)
        Me.Amount5b.TabIndex = 935
        Me.Amount5b.Text = ""
        Me.Amount5b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount4b
        '
        Me.Amount4b.Location = New System.Drawing.Point(360, 280)
        Me.Amount4b.Name = "Amount4b"
        Me.Amount4b.Size = New System.Drawing.Size(48, 20)
        Me.Amount4b.TabIndex = 934
        Me.Amount4b.Text = ""
        Me.Amount4b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount3b
        '
        Me.Amount3b.Location = New System.Drawing.Point(360, 256)
        Me.Amount3b.Name = "Amount3b"
        Me.Amount3b.Size = New System.Drawing.Size(48, 20)
        Me.Amount3b.TabIndex = 933
        Me.Amount3b.Text = ""
        Me.Amount3b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount2b
        '
        Me.Amount2b.Location = New System.Drawing.Point(360, 232)
        Me.Amount2b.Name = "Amount2b"
        Me.Amount2b.Size = New System.Drawing.Size(48, 20)
        Me.Amount2b.TabIndex = 932
        Me.Amount2b.Text = ""
        Me.Amount2b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount1b
        '
        Me.Amount1b.Location = New System.Drawing.Point(360, 208)
        Me.Amount1b.Name = "Amount1b"
        Me.Amount1b.Size = New System.Drawing.Size(48, 20)
        Me.Amount1b.TabIndex = 931
        Me.Amount1b.Text = ""
        Me.Amount1b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount5c
        '
        Me.Amount5c.Location = New System.Drawing.Point(408, 304)
        Me.Amount5c.Name = "Amount5c"
        Me.Amount5c.Size = New System.Drawing.Size(48, 20)
        Me.Amount5c.TabIndex = 940
        Me.Amount5c.Text = ""
        Me.Amount5c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount4c
        '
        Me.Amount4c.Location = New System.Drawing.Point(408, 280)
        Me.Amount4c.Name = "Amount4c"
        Me.Amount4c.Size = New System.Drawing.Size(48, 20)
        Me.Amount4c.TabIndex = 939
        Me.Amount4c.Text = ""
        Me.Amount4c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount3c
        '
        Me.Amount3c.Location = New System.Drawing.Point(408, 256)
        Me.Amount3c.Name = "Amount3c"
        Me.Amount3c.Size = New System.Drawing.Size(48, 20)
        Me.Amount3c.TabIndex = 938
        Me.Amount3c.Text = ""
        Me.Amount3c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount2c
        '
        Me.Amount2c.Location = New System.Drawing.Point(408, 232)
        Me.Amount2c.Name = "Amount2c"
        Me.Amount2c.Size = New System.Drawing.Size(48, 20)
        Me.Amount2c.TabIndex = 937
        Me.Amount2c.Text = ""
        Me.Amount2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount1c
        '
        Me.Amount1c.Location = New System.Drawing.Point(408, 208)
        Me.Amount1c.Name = "Amount1c"
        Me.Amount1c.Size = New System.Drawing.Size(48, 20)
        Me.Amount1c.TabIndex = 936
        Me.Amount1c.Text = ""
        Me.Amount1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount5f
        '
        Me.Amount5f.Location = New System.Drawing.Point(552, 304)
        Me.Amount5f.Name = "Amount5f"
        Me.Amount5f.Size = New System.Drawing.Size(48, 20)
        Me.Amount5f.TabIndex = 955
        Me.Amount5f.Text = ""
        Me.Amount5f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount4f
        '
        Me.Amount4f.Location = New System.Drawing.Point(552, 280)
        Me.Amount4f.Name = "Amount4f"
        Me.Amount4f.Size = New System.Drawing.Size(48, 20)
        Me.Amount4f.TabIndex = 954
        Me.Amount4f.Text = ""
        Me.Amount4f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount3f
        '
        Me.Amount3f.Location = New System.Drawing.Point(552, 256)
        Me.Amount3f.Name = "Amount3f"
        Me.Amount3f.Size = New System.Drawing.Size(48, 20)
        Me.Amount3f.TabIndex = 953
        Me.Amount3f.Text = ""
        Me.Amount3f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount2f
        '
        Me.Amount2f.Location = New System.Drawing.Point(552, 232)
        Me.Amount2f.Name = "Amount2f"
        Me.Amount2f.Size = New System.Drawing.Size(48, 20)
        Me.Amount2f.TabIndex = 952
        Me.Amount2f.Text = ""
        Me.Amount2f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount1f
        '
        Me.Amount1f.Location = New System.Drawing.Point(552, 208)
        Me.Amount1f.Name = "Amount1f"
        Me.Amount1f.Size = New System.Drawing.Size(48, 20)
        Me.Amount1f.TabIndex = 951
        Me.Amount1f.Text = ""
        Me.Amount1f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount5e
        '
        Me.Amount5e.Location = New System.Drawing.Point(504, 304)
        Me.Amount5e.Name = "Amount5e"
        Me.Amount5e.Size = New System.Drawing.Size(48, 20)
        Me.Amount5e.TabIndex = 950
        Me.Amount5e.Text = ""
        Me.Amount5e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount4e
        '
        Me.Amount4e.Location = New System.Drawing.Point(504, 280)
        Me.Amount4e.Name = "Amount4e"
        Me.Amount4e.Size = New System.Drawing.Size(48, 20)
        Me.Amount4e.TabIndex = 949
        Me.Amount4e.Text = ""
        Me.Amount4e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount3e
        '
        Me.Amount3e.Location = New System.Drawing.Point(504, 256)
        Me.Amount3e.Name = "Amount3e"
        Me.Amount3e.Size = New System.Drawing.Size(48, 20)
        Me.Amount3e.TabIndex = 948
        Me.Amount3e.Text = ""
        Me.Amount3e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount2e
        '
        Me.Amount2e.Location = New System.Drawing.Point(504, 232)
        Me.Amount2e.Name = "Amount2e"
        Me.Amount2e.Size = New System.Drawing.Size(48, 20)
        Me.Amount2e.TabIndex = 947
        Me.Amount2e.Text = ""
        Me.Amount2e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount1e
        '
        Me.Amount1e.Location = New System.Drawing.Point(504, 208)
        Me.Amount1e.Name = "Amount1e"
        Me.Amount1e.Size = New System.Drawing.Size(48, 20)
        Me.Amount1e.TabIndex = 946
        Me.Amount1e.Text = ""
        Me.Amount1e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount5d
        '
        Me.Amount5d.Location = New System.Drawing.Point(456, 304)
        Me.Amount5d.Name = "Amount5d"
        Me.Amount5d.Size = New System.Drawing.Size(48, 20)
        Me.Amount5d.TabIndex = 945
        Me.Amount5d.Text = ""
        Me.Amount5d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount4d
        '
        Me.Amount4d.Location = New System.Drawing.Point(456, 280)
        Me.Amount4d.Name = "Amount4d"
        Me.Amount4d.Size = New System.Drawing.Size(48, 20)
        Me.Amount4d.TabIndex = 944
        Me.Amount4d.Text = ""
        Me.Amount4d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount3d
        '
        Me.Amount3d.Location = New System.Drawing.Point(456, 256)
        Me.Amount3d.Name = "Amount3d"
        Me.Amount3d.Size = New System.Drawing.Size(48, 20)
        Me.Amount3d.TabIndex = 943
        Me.Amount3d.Text = ""
        Me.Amount3d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount2d
        '
        Me.Amount2d.Location = New System.Drawing.Point(456, 232)
        Me.Amount2d.Name = "Amount2d"
        Me.Amount2d.Size = New System.Drawing.Size(48, 20)
        Me.Amount2d.TabIndex = 942
        Me.Amount2d.Text = ""
        Me.Amount2d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount1d
        '
        Me.Amount1d.Location = New System.Drawing.Point(456, 208)
        Me.Amount1d.Name = "Amount1d"
        Me.Amount1d.Size = New System.Drawing.Size(48, 20)
        Me.Amount1d.TabIndex = 941
        Me.Amount1d.Text = ""
        Me.Amount1d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount5i
        '
        Me.Amount5i.Location = New System.Drawing.Point(696, 304)
        Me.Amount5i.Name = "Amount5i"
        Me.Amount5i.Size = New System.Drawing.Size(48, 20)
        Me.Amount5i.TabIndex = 970
        Me.Amount5i.Text = ""
        Me.Amount5i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount4i
        '
        Me.Amount4i.Location = New System.Drawing.Point(696, 280)
        Me.Amount4i.Name = "Amount4i"
        Me.Amount4i.Size = New System.Drawing.Size(48, 20)
        Me.Amount4i.TabIndex = 969
        Me.Amount4i.Text = ""
        Me.Amount4i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount3i
        '
        Me.Amount3i.Location = New System.Drawing.Point(696, 256)
        Me.Amount3i.Name = "Amount3i"
        Me.Amount3i.Size = New System.Drawing.Size(48, 20)
        Me.Amount3i.TabIndex = 968
        Me.Amount3i.Text = ""
        Me.Amount3i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount2i
        '
        Me.Amount2i.Location = New System.Drawing.Point(696, 232)
        Me.Amount2i.Name = "Amount2i"
        Me.Amount2i.Size = New System.Drawing.Size(48, 20)
        Me.Amount2i.TabIndex = 967
        Me.Amount2i.Text = ""
        Me.Amount2i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount1i
        '
        Me.Amount1i.Location = New System.Drawing.Point(696, 208)
        Me.Amount1i.Name = "Amount1i"
        Me.Amount1i.Size = New System.Drawing.Size(48, 20)
        Me.Amount1i.TabIndex = 966
        Me.Amount1i.Text = ""
        Me.Amount1i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount5h
        '
        Me.Amount5h.Location = New System.Drawing.Point(648, 304)
        Me.Amount5h.Name = "Amount5h"
        Me.Amount5h.Size = New System.Drawing.Size(48, 20)
        Me.Amount5h.TabIndex = 965
        Me.Amount5h.Text = ""
        Me.Amount5h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount4h
        '
        Me.Amount4h.Location = New System.Drawing.Point(648, 280)
        Me.Amount4h.Name = "Amount4h"
        Me.Amount4h.Size = New System.Drawing.Size(48, 20)
        Me.Amount4h.TabIndex = 964
        Me.Amount4h.Text = ""
        Me.Amount4h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount3h
        '
        Me.Amount3h.Location = New System.Drawing.Point(648, 256)
        Me.Amount3h.Name = "Amount3h"
        Me.Amount3h.Size = New System.Drawing.Size(48, 20)
        Me.Amount3h.TabIndex = 963
        Me.Amount3h.Text = ""
        Me.Amount3h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount2h
        '
        Me.Amount2h.Location = New System.Drawing.Point(648, 232)
        Me.Amount2h.Name = "Amount2h"
        Me.Amount2h.Size = New System.Drawing.Size(48, 20)
        Me.Amount2h.TabIndex = 962
        Me.Amount2h.Text = ""
        Me.Amount2h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount1h
        '
        Me.Amount1h.Location = New System.Drawing.Point(648, 208)
        Me.Amount1h.Name = "Amount1h"
        Me.Amount1h.Size = New System.Drawing.Size(48, 20)
        Me.Amount1h.TabIndex = 961
        Me.Amount1h.Text = ""
        Me.Amount1h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount5g
        '
        Me.Amount5g.Location = New System.Drawing.Point(600, 304)
        Me.Amount5g.Name = "Amount5g"
        Me.Amount5g.Size = New System.Drawing.Size(48, 20)
        Me.Amount5g.TabIndex = 960
        Me.Amount5g.Text = ""
        Me.Amount5g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount4g
        '
        Me.Amount4g.Location = New System.Drawing.Point(600, 280)
        Me.Amount4g.Name = "Amount4g"
        Me.Amount4g.Size = New System.Drawing.Size(48, 20)
        Me.Amount4g.TabIndex = 959
        Me.Amount4g.Text = ""
        Me.Amount4g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount3g
        '
        Me.Amount3g.Location = New System.Drawing.Point(600, 256)
        Me.Amount3g.Name = "Amount3g"
        Me.Amount3g.Size = New System.Drawing.Size(48, 20)
        Me.Amount3g.TabIndex = 958
        Me.Amount3g.Text = ""
        Me.Amount3g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount2g
        '
        Me.Amount2g.Location = New System.Drawing.Point(600, 232)
        Me.Amount2g.Name = "Amount2g"
        Me.Amount2g.Size = New System.Drawing.Size(48, 20)
        Me.Amount2g.TabIndex = 957
        Me.Amount2g.Text = ""
        Me.Amount2g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount1g
        '
        Me.Amount1g.Location = New System.Drawing.Point(600, 208)
        Me.Amount1g.Name = "Amount1g"
        Me.Amount1g.Size = New System.Drawing.Size(48, 20)
        Me.Amount1g.TabIndex = 956
        Me.Amount1g.Text = ""
        Me.Amount1g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount5j
        '
        Me.Amount5j.Location = New System.Drawing.Point(744, 304)
        Me.Amount5j.Name = "Amount5j"
        Me.Amount5j.Size = New System.Drawing.Size(48, 20)
        Me.Amount5j.TabIndex = 975
        Me.Amount5j.Text = ""
        Me.Amount5j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount4j
        '
        Me.Amount4j.Location = New System.Drawing.Point(744, 280)
        Me.Amount4j.Name = "Amount4j"
        Me.Amount4j.Size = New System.Drawing.Size(48, 20)
        Me.Amount4j.TabIndex = 974
        Me.Amount4j.Text = ""
        Me.Amount4j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount3j
        '
        Me.Amount3j.Location = New System.Drawing.Point(744, 256)
        Me.Amount3j.Name = "Amount3j"
        Me.Amount3j.Size = New System.Drawing.Size(48, 20)
        Me.Amount3j.TabIndex = 973
        Me.Amount3j.Text = ""
        Me.Amount3j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount2j
        '
        Me.Amount2j.Location = New System.Drawing.Point(744, 232)
        Me.Amount2j.Name = "Amount2j"
        Me.Amount2j.Size = New System.Drawing.Size(48, 20)
        Me.Amount2j.TabIndex = 972
        Me.Amount2j.Text = ""
        Me.Amount2j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount1j
        '
        Me.Amount1j.Location = New System.Drawing.Point(744, 208)
        Me.Amount1j.Name = "Amount1j"
        Me.Amount1j.Size = New System.Drawing.Size(48, 20)
        Me.Amount1j.TabIndex = 971
        Me.Amount1j.Text = ""
        Me.Amount1j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount10j
        '
        Me.Amount10j.Location = New System.Drawing.Point(744, 424)
        Me.Amount10j.Name = "Amount10j"
        Me.Amount10j.Size = New System.Drawing.Size(48, 20)
        Me.Amount10j.TabIndex = 1035
        Me.Amount10j.Text = ""
        Me.Amount10j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount9j
        '
        Me.Amount9j.Location = New System.Drawing.Point(744, 400)
        Me.Amount9j.Name = "Amount9j"
        Me.Amount9j.Size = New System.Drawing.Size(48, 20)
        Me.Amount9j.TabIndex = 1034
        Me.Amount9j.Text = ""
        Me.Amount9j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount8j
        '
        Me.Amount8j.Location = New System.Drawing.Point(744, 376)
        Me.Amount8j.Name = "Amount8j"
        Me.Amount8j.Size = New System.Drawing.Size(48, 20)
        Me.Amount8j.TabIndex = 1033
        Me.Amount8j.Text = ""
        Me.Amount8j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount7j
        '
        Me.Amount7j.Location = New System.Drawing.Point(744, 352)
        Me.Amount7j.Name = "Amount7j"
        Me.Amount7j.Size = New System.Drawing.Size(48, 20)
        Me.Amount7j.TabIndex = 1032
        Me.Amount7j.Text = ""
        Me.Amount7j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount6j
        '
        Me.Amount6j.Location = New System.Drawing.Point(744, 328)
        Me.Amount6j.Name = "Amount6j"
        Me.Amount6j.Size = New System.Drawing.Size(48, 20)
        Me.Amount6j.TabIndex = 1031
        Me.Amount6j.Text = ""
        Me.Amount6j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount10i
        '
        Me.Amount10i.Location = New System.Drawing.Point(696, 424)
        Me.Amount10i.Name = "Amount10i"
        Me.Amount10i.Size = New System.Drawing.Size(48, 20)
        Me.Amount10i.TabIndex = 1030
        Me.Amount10i.Text = ""
        Me.Amount10i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount9i
        '
        Me.Amount9i.Location = New System.Drawing.Point(696, 400)
        Me.Amount9i.Name = "Amount9i"
        Me.Amount9i.Size = New System.Drawing.Size(48, 20)
        Me.Amount9i.TabIndex = 1029
        Me.Amount9i.Text = ""
        Me.Amount9i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount8i
        '
        Me.Amount8i.Location = New System.Drawing.Point(696, 376)
        Me.Amount8i.Name = "Amount8i"
        Me.Amount8i.Size = New System.Drawing.Size(48, 20)
        Me.Amount8i.TabIndex = 1028
        Me.Amount8i.Text = ""
        Me.Amount8i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount7i
        '
        Me.Amount7i.Location = New System.Drawing.Point(696, 352)
        Me.Amount7i.Name = "Amount7i"
        Me.Amount7i.Size = New System.Drawing.Size(48, 20)
        Me.Amount7i.TabIndex = 1027
        Me.Amount7i.Text = ""
        Me.Amount7i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount6i
        '
        Me.Amount6i.Location = New System.Drawing.Point(696, 328)
        Me.Amount6i.Name = "Amount6i"
        Me.Amount6i.Size = New System.Drawing.Size(48, 20)
        Me.Amount6i.TabIndex = 1026
        Me.Amount6i.Text = ""
        Me.Amount6i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount10h
        '
        Me.Amount10h.Location = New System.Drawing.Point(648, 424)
        Me.Amount10h.Name = "Amount10h"
        Me.Amount10h.Size = New System.Drawing.Size(48, 20)
        Me.Amount10h.TabIndex = 1025
        Me.Amount10h.Text = ""
        Me.Amount10h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount9h
        '
        Me.Amount9h.Location = New System.Drawing.Point(648, 400)
        Me.Amount9h.Name = "Amount9h"
        Me.Amount9h.Size = New System.Drawing.Size(48, 20)
        Me.Amount9h.TabIndex = 1024
        Me.Amount9h.Text = ""
        Me.Amount9h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount8h
        '
        Me.Amount8h.Location = New System.Drawing.Point(648, 376)
        Me.Amount8h.Name = "Amount8h"
        Me.Amount8h.Size = New System.Drawing.Size(48, 20)
        Me.Amount8h.TabIndex = 1023
        Me.Amount8h.Text = ""
        Me.Amount8h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount7h
        '
        Me.Amount7h.Location = New System.Drawing.Point(648, 352)
        Me.Amount7h.Name = "Amount7h"
        Me.Amount7h.Size = New System.Drawing.Size(48, 20)
        Me.Amount7h.TabIndex = 1022
        Me.Amount7h.Text = ""
        Me.Amount7h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount6h
        '
        Me.Amount6h.Location = New System.Drawing.Point(648, 328)
        Me.Amount6h.Name = "Amount6h"
        Me.Amount6h.Size = New System.Drawing.Size(48, 20)
        Me.Amount6h.TabIndex = 1021
        Me.Amount6h.Text = ""
        Me.Amount6h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount10g
        '
        Me.Amount10g.Location = New System.Drawing.Point(600, 424)
        Me.Amount10g.Name = "Amount10g"
        Me.Amount10g.Size = New System.Drawing.Size(48, 20)
        Me.Amount10g.TabIndex = 1020
        Me.Amount10g.Text = ""
        Me.Amount10g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount9g
        '
        Me.Amount9g.Location = New System.Drawing.Point(600, 400)
        Me.Amount9g.Name = "Amount9g"
        Me.Amount9g.Size = New System.Drawing.Size(48, 20)
        Me.Amount9g.TabIndex = 1019
        Me.Amount9g.Text = ""
        Me.Amount9g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount8g
        '
        Me.Amount8g.Location = New System.Drawing.Point(600, 376)
        Me.Amount8g.Name = "Amount8g"
        Me.Amount8g.Size = New System.Drawing.Size(48, 20)
        Me.Amount8g.TabIndex = 1018
        Me.Amount8g.Text = ""
        Me.Amount8g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount7g
        '
        Me.Amount7g.Location = New System.Drawing.Point(600, 352)
        Me.Amount7g.Name = "Amount7g"
        Me.Amount7g.Size = New System.Drawing.Size(48, 20)
        Me.Amount7g.TabIndex = 1017
        Me.Amount7g.Text = ""
        Me.Amount7g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount6g
        '
        Me.Amount6g.Location = New System.Drawing.Point(600, 328)
        Me.Amount6g.Name = "Amount6g"
        Me.Amount6g.Size = New System.Drawing.Size(48, 20)
        Me.Amount6g.TabIndex = 1016
        Me.Amount6g.Text = ""
        Me.Amount6g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount10f
        '
        Me.Amount10f.Location = New System.Drawing.Point(552, 424)
        Me.Amount10f.Name = "Amount10f"
        Me.Amount10f.Size = New System.Drawing.Size(48, 20)
        Me.Amount10f.TabIndex = 1015
        Me.Amount10f.Text = ""
        Me.Amount10f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount9f
        '
        Me.Amount9f.Location = New System.Drawing.Point(552, 400)
        Me.Amount9f.Name = "Amount9f"
        Me.Amount9f.Size = New System.Drawing.Size(48, 20)
        Me.Amount9f.TabIndex = 1014
        Me.Amount9f.Text = ""
        Me.Amount9f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount8f
        '
        Me.Amount8f.Location = New System.Drawing.Point(552, 376)
        Me.Amount8f.Name = "Amount8f"
        Me.Amount8f.Size = New System.Drawing.Size(48, 20)
        Me.Amount8f.TabIndex = 1013
        Me.Amount8f.Text = ""
        Me.Amount8f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount7f
        '
        Me.Amount7f.Location = New System.Drawing.Point(552, 352)
        Me.Amount7f.Name = "Amount7f"
        Me.Amount7f.Size = New System.Drawing.Size(48, 20)
        Me.Amount7f.TabIndex = 1012
        Me.Amount7f.Text = ""
        Me.Amount7f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount6f
        '
        Me.Amount6f.Location = New System.Drawing.Point(552, 328)
        Me.Amount6f.Name = "Amount6f"
        Me.Amount6f.Size = New System.Drawing.Size(48, 20)
        Me.Amount6f.TabIndex = 1011
        Me.Amount6f.Text = ""
        Me.Amount6f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount10e
        '
        Me.Amount10e.Location = New System.Drawing.Point(504, 424)
        Me.Amount10e.Name = "Amount10e"
        Me.Amount10e.Size = New System.Drawing.Size(48, 20)
        Me.Amount10e.TabIndex = 1010
        Me.Amount10e.Text = ""
        Me.Amount10e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount9e
        '
        Me.Amount9e.Location = New System.Drawing.Point(504, 400)
        Me.Amount9e.Name = "Amount9e"
        Me.Amount9e.Size = New System.Drawing.Size(48, 20)
        Me.Amount9e.TabIndex = 1009
        Me.Amount9e.Text = ""
        Me.Amount9e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount8e
        '
        Me.Amount8e.Location = New System.Drawing.Point(504, 376)
        Me.Amount8e.Name = "Amount8e"
        Me.Amount8e.Size = New System.Drawing.Size(48, 20)
        Me.Amount8e.TabIndex = 1008
        Me.Amount8e.Text = ""
        Me.Amount8e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount7e
        '
        Me.Amount7e.Location = New System.Drawing.Point(504, 352)
        Me.Amount7e.Name = "Amount7e"
        Me.Amount7e.Size = New System.Drawing.Size(48, 20)
        Me.Amount7e.TabIndex = 1007
        Me.Amount7e.Text = ""
        Me.Amount7e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount6e
        '
        Me.Amount6e.Location = New System.Drawing.Point(504, 328)
        Me.Amount6e.Name = "Amount6e"
        Me.Amount6e.Size = New System.Drawing.Size(48, 20)
        Me.Amount6e.TabIndex = 1006
        Me.Amount6e.Text = ""
        Me.Amount6e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount10d
        '
        Me.Amount10d.Location = New System.Drawing.Point(456, 424)
        Me.Amount10d.Name = "Amount10d"
        Me.Amount10d.Size = New System.Drawing.Size(48, 20)
        Me.Amount10d.TabIndex = 1005
        Me.Amount10d.Text = ""
        Me.Amount10d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount9d
        '
        Me.Amount9d.Location = New System.Drawing.Point(456, 400)
        Me.Amount9d.Name = "Amount9d"
        Me.Amount9d.Size = New System.Drawing.Size(48, 20)
        Me.Amount9d.TabIndex = 1004
        Me.Amount9d.Text = ""
        Me.Amount9d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount8d
        '
        Me.Amount8d.Location = New System.Drawing.Point(456, 376)
        Me.Amount8d.Name = "Amount8d"
        Me.Amount8d.Size = New System.Drawing.Size(48, 20)
        Me.Amount8d.TabIndex = 1003
        Me.Amount8d.Text = ""
        Me.Amount8d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount7d
        '
        Me.Amount7d.Location = New System.Drawing.Point(456, 352)
        Me.Amount7d.Name = "Amount7d"
        Me.Amount7d.Size = New System.Drawing.Size(48, 20)
        Me.Amount7d.TabIndex = 1002
        Me.Amount7d.Text = ""
        Me.Amount7d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount6d
        '
        Me.Amount6d.Location = New System.Drawing.Point(456, 328)
        Me.Amount6d.Name = "Amount6d"
        Me.Amount6d.Size = New System.Drawing.Size(48, 20)
        Me.Amount6d.TabIndex = 1001
        Me.Amount6d.Text = ""
        Me.Amount6d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount10c
        '
        Me.Amount10c.Location = New System.Drawing.Point(408, 424)
        Me.Amount10c.Name = "Amount10c"
        Me.Amount10c.Size = New System.Drawing.Size(48, 20)
        Me.Amount10c.TabIndex = 1000
        Me.Amount10c.Text = ""
        Me.Amount10c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount9c
        '
        Me.Amount9c.Location = New System.Drawing.Point(408, 400)
        Me.Amount9c.Name = "Amount9c"
        Me.Amount9c.Size = New System.Drawing.Size(48, 20)
        Me.Amount9c.TabIndex = 999
        Me.Amount9c.Text = ""
        Me.Amount9c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount8c
        '
        Me.Amount8c.Location = New System.Drawing.Point(408, 376)
        Me.Amount8c.Name = "Amount8c"
        Me.Amount8c.Size = New System.Drawing.Size(48, 20)
        Me.Amount8c.TabIndex = 998
        Me.Amount8c.Text = ""
        Me.Amount8c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount7c
        '
        Me.Amount7c.Location = New System.Drawing.Point(408, 352)
        Me.Amount7c.Name = "Amount7c"
        Me.Amount7c.Size = New System.Drawing.Size(48, 20)
        Me.Amount7c.TabIndex = 997
        Me.Amount7c.Text = ""
        Me.Amount7c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount6c
        '
        Me.Amount6c.Location = New System.Drawing.Point(408, 328)
        Me.Amount6c.Name = "Amount6c"
        Me.Amount6c.Size = New System.Drawing.Size(48, 20)
        Me.Amount6c.TabIndex = 996
        Me.Amount6c.Text = ""
        Me.Amount6c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount10b
        '
        Me.Amount10b.Location = New System.Drawing.Point(360, 424)
        Me.Amount10b.Name = "Amount10b"
        Me.Amount10b.Size = New System.Drawing.Size(48, 20)
        Me.Amount10b.TabIndex = 995
        Me.Amount10b.Text = ""
        Me.Amount10b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount9b
        '
        Me.Amount9b.Location = New System.Drawing.Point(360, 400)
        Me.Amount9b.Name = "Amount9b"
        Me.Amount9b.Size = New System.Drawing.Size(48, 20)
        Me.Amount9b.TabIndex = 994
        Me.Amount9b.Text = ""
        Me.Amount9b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount8b
        '
        Me.Amount8b.Location = New System.Drawing.Point(360, 376)
        Me.Amount8b.Name = "Amount8b"
        Me.Amount8b.Size = New System.Drawing.Size(48, 20)
        Me.Amount8b.TabIndex = 993
        Me.Amount8b.Text = ""
        Me.Amount8b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount7b
        '
        Me.Amount7b.Location = New System.Drawing.Point(360, 352)
        Me.Amount7b.Name = "Amount7b"
        Me.Amount7b.Size = New System.Drawing.Size(48, 20)
        Me.Amount7b.TabIndex = 992
        Me.Amount7b.Text = ""
        Me.Amount7b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount6b
        '
        Me.Amount6b.Location = New System.Drawing.Point(360, 328)
        Me.Amount6b.Name = "Amount6b"
        Me.Amount6b.Size = New System.Drawing.Size(48, 20)
        Me.Amount6b.TabIndex = 991
        Me.Amount6b.Text = ""
        Me.Amount6b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount10a
        '
        Me.Amount10a.Location = New System.Drawing.Point(312, 424)
        Me.Amount10a.Name = "Amount10a"
        Me.Amount10a.Size = New System.Drawing.Size(48, 20)
        Me.Amount10a.TabIndex = 990
        Me.Amount10a.Text = ""
        Me.Amount10a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount9a
        '
        Me.Amount9a.Location = New System.Drawing.Point(312, 400)
        Me.Amount9a.Name = "Amount9a"
        Me.Amount9a.Size = New System.Drawing.Size(48, 20)
        Me.Amount9a.TabIndex = 989
        Me.Amount9a.Text = ""
        Me.Amount9a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount8a
        '
        Me.Amount8a.Location = New System.Drawing.Point(312, 376)
        Me.Amount8a.Name = "Amount8a"
        Me.Amount8a.Size = New System.Drawing.Size(48, 20)
        Me.Amount8a.TabIndex = 988
        Me.Amount8a.Text = ""
        Me.Amount8a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount7a
        '
        Me.Amount7a.Location = New System.Drawing.Point(312, 352)
        Me.Amount7a.Name = "Amount7a"
        Me.Amount7a.Size = New System.Drawing.Size(48, 20)
        Me.Amount7a.TabIndex = 987
        Me.Amount7a.Text = ""
        Me.Amount7a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Date10
        '
        Me.Date10.Checked = False
        Me.Date10.Location = New System.Drawing.Point(80, 424)
        Me.Date10.Name = "Date10"
        Me.Date10.Size = New System.Drawing.Size(120, 20)
        Me.Date10.TabIndex = 986
        '
        'Date9
        '
        Me.Date9.Checked = False
        Me.Date9.Location = New System.Drawing.Point(80, 400)
        Me.Date9.Name = "Date9"
        Me.Date9.Size = New System.Drawing.Size(120, 20)
        Me.Date9.TabIndex = 985
        '
        'Date8
        '
        Me.Date8.Checked = False
        Me.Date8.Location = New System.Drawing.Point(80, 376)
        Me.Date8.Name = "Date8"
        Me.Date8.Size = New System.Drawing.Size(120, 20)
        Me.Date8.TabIndex = 984
        '
        'Date7
        '
        Me.Date7.Checked = False
        Me.Date7.Location = New System.Drawing.Point(80, 352)
        Me.Date7.Name = "Date7"
        Me.Date7.Size = New System.Drawing.Size(120, 20)
        Me.Date7.TabIndex = 983
        '
        'Location10
        '
        Me.Location10.Location = New System.Drawing.Point(200, 424)
        Me.Location10.Name = "Location10"
        Me.Location10.Size = New System.Drawing.Size(112, 20)
        Me.Location10.TabIndex = 982
        Me.Location10.Text = ""
        '
        'Location9
        '
        Me.Location9.Location = New System.Drawing.Point(200, 400)
        Me.Location9.Name = "Location9"
        Me.Location9.Size = New System.Drawing.Size(112, 20)
        Me.Location9.TabIndex = 981
        Me.Location9.Text = ""
        '
        'Location8
        '
        Me.Location8.Location = New System.Drawing.Point(200, 376)
        Me.Location8.Name = "Location8"
        Me.Location8.Size = New System.Drawing.Size(112, 20)
        Me.Location8.TabIndex = 980
        Me.Location8.Text = ""
        '
        'Location7
        '
        Me.Location7.Location = New System.Drawing.Point(200, 352)
        Me.Location7.Name = "Location7"
        Me.Location7.Size = New System.Drawing.Size(112, 20)
        Me.Location7.TabIndex = 979
        Me.Location7.Text = ""
        '
        'Amount6a
        '
        Me.Amount6a.Location = New System.Drawing.Point(312, 328)
        Me.Amount6a.Name = "Amount6a"
        Me.Amount6a.Size = New System.Drawing.Size(48, 20)
        Me.Amount6a.TabIndex = 978
        Me.Amount6a.Text = ""
        Me.Amount6a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Location6
        '
        Me.Location6.Location = New System.Drawing.Point(200, 328)
        Me.Location6.Name = "Location6"
        Me.Location6.Size = New System.Drawing.Size(112, 20)
        Me.Location6.TabIndex = 977
        Me.Location6.Text = ""
        '
        'Date6
        '
        Me.Date6.Checked = False
        Me.Date6.Location = New System.Drawing.Point(80, 328)
        Me.Date6.Name = "Date6"
        Me.Date6.Size = New System.Drawing.Size(120, 20)
        Me.Date6.TabIndex = 976
        '
        'Amount15j
        '
        Me.Amount15j.Location = New System.Drawing.Point(744, 544)
        Me.Amount15j.Name = "Amount15j"
        Me.Amount15j.Size = New System.Drawing.Size(48, 20)
        Me.Amount15j.TabIndex = 1095
        Me.Amount15j.Text = ""
        Me.Amount15j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount14j
        '
        Me.Amount14j.Location = New System.Drawing.Point(744, 520)
        Me.Amount14j.Name = "Amount14j"
        Me.Amount14j.Size = New System.Drawing.Size(48, 20)
        Me.Amount14j.TabIndex = 1094
        Me.Amount14j.Text = ""
        Me.Amount14j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount13j
        '
        Me.Amount13j.Location = New System.Drawing.Point(744, 496)
        Me.Amount13j.Name = "Amount13j"
        Me.Amount13j.Size = New System.Drawing.Size(48, 20)
        Me.Amount13j.TabIndex = 1093
        Me.Amount13j.Text = ""
        Me.Amount13j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount12j
        '
        Me.Amount12j.Location = New System.Drawing.Point(744, 472)
        Me.Amount12j.Name = "Amount12j"
        Me.Amount12j.Size = New System.Drawing.Size(48, 20)
        Me.Amount12j.TabIndex = 1092
        Me.Amount12j.Text = ""
        Me.Amount12j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount11j
        '
        Me.Amount11j.Location = New System.Drawing.Point(744, 448)
        Me.Amount11j.Name = "Amount11j"
        Me.Amount11j.Size = New System.Drawing.Size(48, 20)
        Me.Amount11j.TabIndex = 1091
        Me.Amount11j.Text = ""
        Me.Amount11j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount15i
        '
        Me.Amount15i.Location = New System.Drawing.Point(696, 544)
        Me.Amount15i.Name = "Amount15i"
        Me.Amount15i.Size = New System.Drawing.Size(48, 20)
        Me.Amount15i.TabIndex = 1090
        Me.Amount15i.Text = ""
        Me.Amount15i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount14i
        '
        Me.Amount14i.Location = New System.Drawing.Point(696, 520)
        Me.Amount14i.Name = "Amount14i"
        Me.Amount14i.Size = New System.Drawing.Size(48, 20)
        Me.Amount14i.TabIndex = 1089
        Me.Amount14i.Text = ""
        Me.Amount14i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount13i
        '
        Me.Amount13i.Location = New System.Drawing.Point(696, 496)
        Me.Amount13i.Name = "Amount13i"
        Me.Amount13i.Size = New System.Drawing.Size(48, 20)
        Me.Amount13i.TabIndex = 1088
        Me.Amount13i.Text = ""
        Me.Amount13i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount12i
        '
        Me.Amount12i.Location = New System.Drawing.Point(696, 472)
        Me.Amount12i.Name = "Amount12i"
        Me.Amount12i.Size = New System.Drawing.Size(48, 20)
        Me.Amount12i.TabIndex = 1087
        Me.Amount12i.Text = ""
        Me.Amount12i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount11i
        '
        Me.Amount11i.Location = New System.Drawing.Point(696, 448)
        Me.Amount11i.Name = "Amount11i"
        Me.Amount11i.Size = New System.Drawing.Size(48, 20)
        Me.Amount11i.TabIndex = 1086
        Me.Amount11i.Text = ""
        Me.Amount11i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount15h
        '
        Me.Amount15h.Location = New System.Drawing.Point(648, 544)
        Me.Amount15h.Name = "Amount15h"
        Me.Amount15h.Size = New System.Drawing.Size(48, 20)
        Me.Amount15h.TabIndex = 1085
        Me.Amount15h.Text = ""
        Me.Amount15h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount14h
        '
        Me.Amount14h.Location = New System.Drawing.Point(648, 520)
        Me.Amount14h.Name = "Amount14h"
        Me.Amount14h.Size = New System.Drawing.Size(48, 20)
        Me.Amount14h.TabIndex = 1084
        Me.Amount14h.Text = ""
        Me.Amount14h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount13h
        '
        Me.Amount13h.Location = New System.Drawing.Point(648, 496)
        Me.Amount13h.Name = "Amount13h"
        Me.Amount13h.Size = New System.Drawing.Size(48, 20)
        Me.Amount13h.TabIndex = 1083
        Me.Amount13h.Text = ""
        Me.Amount13h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount12h
        '
        Me.Amount12h.Location = New System.Drawing.Point(648, 472)
        Me.Amount12h.Name = "Amount12h"
        Me.Amount12h.Size = New System.Drawing.Size(48, 20)
        Me.Amount12h.TabIndex = 1082
        Me.Amount12h.Text = ""
        Me.Amount12h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount11h
        '
        Me.Amount11h.Location = New System.Drawing.Point(648, 448)
        Me.Amount11h.Name = "Amount11h"
        Me.Amount11h.Size = New System.Drawing.Size(48, 20)
        Me.Amount11h.TabIndex = 1081
        Me.Amount11h.Text = ""
        Me.Amount11h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount15g
        '
        Me.Amount15g.Location = New System.Drawing.Point(600, 544)
        Me.Amount15g.Name = "Amount15g"
        Me.Amount15g.Size = New System.Drawing.Size(48, 20)
        Me.Amount15g.TabIndex = 1080
        Me.Amount15g.Text = ""
        Me.Amount15g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount14g
        '
        Me.Amount14g.Location = New System.Drawing.Point(600, 520)
        Me.Amount14g.Name = "Amount14g"
        Me.Amount14g.Size = New System.Drawing.Size(48, 20)
        Me.Amount14g.TabIndex = 1079
        Me.Amount14g.Text = ""
        Me.Amount14g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount13g
        '
        Me.Amount13g.Location = New System.Drawing.Point(600, 496)
        Me.Amount13g.Name = "Amount13g"
        Me.Amount13g.Size = New System.Drawing.Size(48, 20)
        Me.Amount13g.TabIndex = 1078
        Me.Amount13g.Text = ""
        Me.Amount13g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount12g
        '
        Me.Amount12g.Location = New System.Drawing.Point(600, 472)
        Me.Amount12g.Name = "Amount12g"
        Me.Amount12g.Size = New System.Drawing.Size(48, 20)
        Me.Amount12g.TabIndex = 1077
        Me.Amount12g.Text = ""
        Me.Amount12g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount11g
        '
        Me.Amount11g.Location = New System.Drawing.Point(600, 448)
        Me.Amount11g.Name = "Amount11g"
        Me.Amount11g.Size = New System.Drawing.Size(48, 20)
        Me.Amount11g.TabIndex = 1076
        Me.Amount11g.Text = ""
        Me.Amount11g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount15f
        '
        Me.Amount15f.Location = New System.Drawing.Point(552, 544)
        Me.Amount15f.Name = "Amount15f"
        Me.Amount15f.Size = New System.Drawing.Size(48, 20)
        Me.Amount15f.TabIndex = 1075
        Me.Amount15f.Text = ""
        Me.Amount15f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount14f
        '
        Me.Amount14f.Location = New System.Drawing.Point(552, 520)
        Me.Amount14f.Name = "Amount14f"
        Me.Amount14f.Size = New System.Drawing.Size(48, 20)
        Me.Amount14f.TabIndex = 1074
        Me.Amount14f.Text = ""
        Me.Amount14f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount13f
        '
        Me.Amount13f.Location = New System.Drawing.Point(552, 496)
        Me.Amount13f.Name = "Amount13f"
        Me.Amount13f.Size = New System.Drawing.Size(48, 20)
        Me.Amount13f.TabIndex = 1073
        Me.Amount13f.Text = ""
        Me.Amount13f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount12f
        '
        Me.Amount12f.Location = New System.Drawing.Point(552, 472)
        Me.Amount12f.Name = "Amount12f"
        Me.Amount12f.Size = New System.Drawing.Size(48, 20)
        Me.Amount12f.TabIndex = 1072
        Me.Amount12f.Text = ""
        Me.Amount12f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount11f
        '
        Me.Amount11f.Location = New System.Drawing.Point(552, 448)
        Me.Amount11f.Name = "Amount11f"
        Me.Amount11f.Size = New System.Drawing.Size(48, 20)
        Me.Amount11f.TabIndex = 1071
        Me.Amount11f.Text = ""
        Me.Amount11f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount15e
        '
        Me.Amount15e.Location = New System.Drawing.Point(504, 544)
        Me.Amount15e.Name = "Amount15e"
        Me.Amount15e.Size = New System.Drawing.Size(48, 20)
        Me.Amount15e.TabIndex = 1070
        Me.Amount15e.Text = ""
        Me.Amount15e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount14e
        '
        Me.Amount14e.Location = New System.Drawing.Point(504, 520)
        Me.Amount14e.Name = "Amount14e"
        Me.Amount14e.Size = New System.Drawing.Size(48, 20)
        Me.Amount14e.TabIndex = 1069
        Me.Amount14e.Text = ""
        Me.Amount14e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount13e
        '
        Me.Amount13e.Location = New System.Drawing.Point(504, 496)
        Me.Amount13e.Name = "Amount13e"
        Me.Amount13e.Size = New System.Drawing.Size(48, 20)
        Me.Amount13e.TabIndex = 1068
        Me.Amount13e.Text = ""
        Me.Amount13e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount12e
        '
        Me.Amount12e.Location = New System.Drawing.Point(504, 472)
        Me.Amount12e.Name = "Amount12e"
        Me.Amount12e.Size = New System.Drawing.Size(48, 20)
        Me.Amount12e.TabIndex = 1067
        Me.Amount12e.Text = ""
        Me.Amount12e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount11e
        '
        Me.Amount11e.Location = New System.Drawing.Point(504, 448)
        Me.Amount11e.Name = "Amount11e"
        Me.Amount11e.Size = New System.Drawing.Size(48, 20)
        Me.Amount11e.TabIndex = 1066
        Me.Amount11e.Text = ""
        Me.Amount11e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount15d
        '
        Me.Amount15d.Location = New System.Drawing.Point(456, 544)
        Me.Amount15d.Name = "Amount15d"
        Me.Amount15d.Size = New System.Drawing.Size(48, 20)
        Me.Amount15d.TabIndex = 1065
        Me.Amount15d.Text = ""
        Me.Amount15d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount14d
        '
        Me.Amount14d.Location = New System.Drawing.Point(456, 520)
        Me.Amount14d.Name = "Amount14d"
        Me.Amount14d.Size = New System.Drawing.Size(48, 20)
        Me.Amount14d.TabIndex = 1064
        Me.Amount14d.Text = ""
        Me.Amount14d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount13d
        '
        Me.Amount13d.Location = New System.Drawing.Point(456, 496)
        Me.Amount13d.Name = "Amount13d"
        Me.Amount13d.Size = New System.Drawing.Size(48, 20)
        Me.Amount13d.TabIndex = 1063
        Me.Amount13d.Text = ""
        Me.Amount13d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount12d
        '
        Me.Amount12d.Location = New System.Drawing.Point(456, 472)
        Me.Amount12d.Name = "Amount12d"
        Me.Amount12d.Size = New System.Drawing.Size(48, 20)
        Me.Amount12d.TabIndex = 1062
        Me.Amount12d.Text = ""
        Me.Amount12d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount11d
        '
        Me.Amount11d.Location = New System.Drawing.Point(456, 448)
        Me.Amount11d.Name = "Amount11d"
        Me.Amount11d.Size = New System.Drawing.Size(48, 20)
        Me.Amount11d.TabIndex = 1061
        Me.Amount11d.Text = ""
        Me.Amount11d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount15c
        '
        Me.Amount15c.Location = New System.Drawing.Point(408, 544)
        Me.Amount15c.Name = "Amount15c"
        Me.Amount15c.Size = New System.Drawing.Size(48, 20)
        Me.Amount15c.TabIndex = 1060
        Me.Amount15c.Text = ""
        Me.Amount15c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount14c
        '
        Me.Amount14c.Location = New System.Drawing.Point(408, 520)
        Me.Amount14c.Name = "Amount14c"
        Me.Amount14c.Size = New System.Drawing.Size(48, 20)
        Me.Amount14c.TabIndex = 1059
        Me.Amount14c.Text = ""
        Me.Amount14c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount13c
        '
        Me.Amount13c.Location = New System.Drawing.Point(408, 496)
        Me.Amount13c.Name = "Amount13c"
        Me.Amount13c.Size = New System.Drawing.Size(48, 20)
        Me.Amount13c.TabIndex = 1058
        Me.Amount13c.Text = ""
        Me.Amount13c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount12c
        '
        Me.Amount12c.Location = New System.Drawing.Point(408, 472)
        Me.Amount12c.Name = "Amount12c"
        Me.Amount12c.Size = New System.Drawing.Size(48, 20)
        Me.Amount12c.TabIndex = 1057
        Me.Amount12c.Text = ""
        Me.Amount12c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount11c
        '
        Me.Amount11c.Location = New System.Drawing.Point(408, 448)
        Me.Amount11c.Name = "Amount11c"
        Me.Amount11c.Size = New System.Drawing.Size(48, 20)
        Me.Amount11c.TabIndex = 1056
        Me.Amount11c.Text = ""
        Me.Amount11c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount15b
        '
        Me.Amount15b.Location = New System.Drawing.Point(360, 544)
        Me.Amount15b.Name = "Amount15b"
        Me.Amount15b.Size = New System.Drawing.Size(48, 20)
        Me.Amount15b.TabIndex = 1055
        Me.Amount15b.Text = ""
        Me.Amount15b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount14b
        '
        Me.Amount14b.Location = New System.Drawing.Point(360, 520)
        Me.Amount14b.Name = "Amount14b"
        Me.Amount14b.Size = New System.Drawing.Size(48, 20)
        Me.Amount14b.TabIndex = 1054
        Me.Amount14b.Text = ""
        Me.Amount14b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount13b
        '
        Me.Amount13b.Location = New System.Drawing.Point(360, 496)
        Me.Amount13b.Name = "Amount13b"
        Me.Amount13b.Size = New System.Drawing.Size(48, 20)
        Me.Amount13b.TabIndex = 1053
        Me.Amount13b.Text = ""
        Me.Amount13b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount12b
        '
        Me.Amount12b.Location = New System.Drawing.Point(360, 472)
        Me.Amount12b.Name = "Amount12b"
        Me.Amount12b.Size = New System.Drawing.Size(48, 20)
        Me.Amount12b.TabIndex = 1052
        Me.Amount12b.Text = ""
        Me.Amount12b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount11b
        '
        Me.Amount11b.Location = New System.Drawing.Point(360, 448)
        Me.Amount11b.Name = "Amount11b"
        Me.Amount11b.Size = New System.Drawing.Size(48, 20)
        Me.Amount11b.TabIndex = 1051
        Me.Amount11b.Text = ""
        Me.Amount11b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount15a
        '
        Me.Amount15a.Location = New System.Drawing.Point(312, 544)
        Me.Amount15a.Name = "Amount15a"
        Me.Amount15a.Size = New System.Drawing.Size(48, 20)
        Me.Amount15a.TabIndex = 1050
        Me.Amount15a.Text = ""
        Me.Amount15a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount14a
        '
        Me.Amount14a.Location = New System.Drawing.Point(312, 520)
        Me.Amount14a.Name = "Amount14a"
        Me.Amount14a.Size = New System.Drawing.Size(48, 20)
        Me.Amount14a.TabIndex = 1049
        Me.Amount14a.Text = ""
        Me.Amount14a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount13a
        '
        Me.Amount13a.Location = New System.Drawing.Point(312, 496)
        Me.Amount13a.Name = "Amount13a"
        Me.Amount13a.Size = New System.Drawing.Size(48, 20)
        Me.Amount13a.TabIndex = 1048
        Me.Amount13a.Text = ""
        Me.Amount13a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount12a
        '
        Me.Amount12a.Location = New System.Drawing.Point(312, 472)
        Me.Amount12a.Name = "Amount12a"
        Me.Amount12a.Size = New System.Drawing.Size(48, 20)
        Me.Amount12a.TabIndex = 1047
        Me.Amount12a.Text = ""
        Me.Amount12a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Date15
        '
        Me.Date15.Checked = False
        Me.Date15.Location = New System.Drawing.Point(80, 544)
        Me.Date15.Name = "Date15"
        Me.Date15.Size = New System.Drawing.Size(120, 20)
        Me.Date15.TabIndex = 1046
        '
        'Date14
        '
        Me.Date14.Checked = False
        Me.Date14.Location = New System.Drawing.Point(80, 520)
        Me.Date14.Name = "Date14"
        Me.Date14.Size = New System.Drawing.Size(120, 20)
        Me.Date14.TabIndex = 1045
        '
        'Date13
        '
        Me.Date13.Checked = False
        Me.Date13.Location = New System.Drawing.Point(80, 496)
        Me.Date13.Name = "Date13"
        Me.Date13.Size = New System.Drawing.Size(120, 20)
        Me.Date13.TabIndex = 1044
        '
        'Date12
        '
        Me.Date12.Checked = False
        Me.Date12.Location = New System.Drawing.Point(80, 472)
        Me.Date12.Name = "Date12"
        Me.Date12.Size = New System.Drawing.Size(120, 20)
        Me.Date12.TabIndex = 1043
        '
        'Location15
        '
        Me.Location15.Location = New System.Drawing.Point(200, 544)
        Me.Location15.Name = "Location15"
        Me.Location15.Size = New System.Drawing.Size(112, 20)
        Me.Location15.TabIndex = 1042
        Me.Location15.Text = ""
        '
        'Location14
        '
        Me.Location14.Location = New System.Drawing.Point(200, 520)
        Me.Location14.Name = "Location14"
        Me.Location14.Size = New System.Drawing.Size(112, 20)
        Me.Location14.TabIndex = 1041
        Me.Location14.Text = ""
        '
        'Location13
        '
        Me.Location13.Location = New System.Drawing.Point(200, 496)
        Me.Location13.Name = "Location13"
        Me.Location13.Size = New System.Drawing.Size(112, 20)
        Me.Location13.TabIndex = 1040
        Me.Location13.Text = ""
        '
        'Location12
        '
        Me.Location12.Location = New System.Drawing.Point(200, 472)
        Me.Location12.Name = "Location12"
        Me.Location12.Size = New System.Drawing.Size(112, 20)
        Me.Location12.TabIndex = 1039
        Me.Location12.Text = ""
        '
        'Amount11a
        '
        Me.Amount11a.Location = New System.Drawing.Point(312, 448)
        Me.Amount11a.Name = "Amount11a"
        Me.Amount11a.Size = New System.Drawing.Size(48, 20)
        Me.Amount11a.TabIndex = 1038
        Me.Amount11a.Text = ""
        Me.Amount11a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Location11
        '
        Me.Location11.Location = New System.Drawing.Point(200, 448)
        Me.Location11.Name = "Location11"
        Me.Location11.Size = New System.Drawing.Size(112, 20)
        Me.Location11.TabIndex = 1037
        Me.Location11.Text = ""
        '
        'Date11
        '
        Me.Date11.Checked = False
        Me.Date11.Location = New System.Drawing.Point(80, 448)
        Me.Date11.Name = "Date11"
        Me.Date11.Size = New System.Drawing.Size(120, 20)
        Me.Date11.TabIndex = 1036
        '
        'Amount18j
        '
        Me.Amount18j.Location = New System.Drawing.Point(744, 616)
        Me.Amount18j.Name = "Amount18j"
        Me.Amount18j.Size = New System.Drawing.Size(48, 20)
        Me.Amount18j.TabIndex = 1131
        Me.Amount18j.Text = ""
        Me.Amount18j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount17j
        '
        Me.Amount17j.Location = New System.Drawing.Point(744, 592)
        Me.Amount17j.Name = "Amount17j"
        Me.Amount17j.Size = New System.Drawing.Size(48, 20)
        Me.Amount17j.TabIndex = 1130
        Me.Amount17j.Text = ""
        Me.Amount17j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount16j
        '
        Me.Amount16j.Location = New System.Drawing.Point(744, 568)
        Me.Amount16j.Name = "Amount16j"
        Me.Amount16j.Size = New System.Drawing.Size(48, 20)
        Me.Amount16j.TabIndex = 1129
        Me.Amount16j.Text = ""
        Me.Amount16j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount18i
        '
        Me.Amount18i.Location = New System.Drawing.Point(696, 616)
        Me.Amount18i.Name = "Amount18i"
        Me.Amount18i.Size = New System.Drawing.Size(48, 20)
        Me.Amount18i.TabIndex = 1128
        Me.Amount18i.Text = ""
        Me.Amount18i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount17i
        '
        Me.Amount17i.Location = New System.Drawing.Point(696, 592)
        Me.Amount17i.Name = "Amount17i"
        Me.Amount17i.Size = New System.Drawing.Size(48, 20)
        Me.Amount17i.TabIndex = 1127
        Me.Amount17i.Text = ""
        Me.Amount17i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount16i
        '
        Me.Amount16i.Location = New System.Drawing.Point(696, 568)
        Me.Amount16i.Name = "Amount16i"
        Me.Amount16i.Size = New System.Drawing.Size(48, 20)
        Me.Amount16i.TabIndex = 1126
        Me.Amount16i.Text = ""
        Me.Amount16i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount18h
        '
        Me.Amount18h.Location = New System.Drawing.Point(648, 616)
        Me.Amount18h.Name = "Amount18h"
        Me.Amount18h.Size = New System.Drawing.Size(48, 20)
        Me.Amount18h.TabIndex = 1125
        Me.Amount18h.Text = ""
        Me.Amount18h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount17h
        '
        Me.Amount17h.Location = New System.Drawing.Point(648, 592)
        Me.Amount17h.Name = "Amount17h"
        Me.Amount17h.Size = New System.Drawing.Size(48, 20)
        Me.Amount17h.TabIndex = 1124
        Me.Amount17h.Text = ""
        Me.Amount17h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount16h
        '
        Me.Amount16h.Location = New System.Drawing.Point(648, 568)
        Me.Amount16h.Name = "Amount16h"
        Me.Amount16h.Size = New System.Drawing.Size(48, 20)
        Me.Amount16h.TabIndex = 1123
        Me.Amount16h.Text = ""
        Me.Amount16h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount18g
        '
        Me.Amount18g.Location = New System.Drawing.Point(600, 616)
        Me.Amount18g.Name = "Amount18g"
        Me.Amount18g.Size = New System.Drawing.Size(48, 20)
        Me.Amount18g.TabIndex = 1122
        Me.Amount18g.Text = ""
        Me.Amount18g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount17g
        '
        Me.Amount17g.Location = New System.Drawing.Point(600, 592)
        Me.Amount17g.Name = "Amount17g"
        Me.Amount17g.Size = New System.Drawing.Size(48, 20)
        Me.Amount17g.TabIndex = 1121
        Me.Amount17g.Text = ""
        Me.Amount17g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount16g
        '
        Me.Amount16g.Location = New System.Drawing.Point(600, 568)
        Me.Amount16g.Name = "Amount16g"
        Me.Amount16g.Size = New System.Drawing.Size(48, 20)
        Me.Amount16g.TabIndex = 1120
        Me.Amount16g.Text = ""
        Me.Amount16g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount18f
        '
        Me.Amount18f.Location = New System.Drawing.Point(552, 616)
        Me.Amount18f.Name = "Amount18f"
        Me.Amount18f.Size = New System.Drawing.Size(48, 20)
        Me.Amount18f.TabIndex = 1119
        Me.Amount18f.Text = ""
        Me.Amount18f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount17f
        '
        Me.Amount17f.Location = New System.Drawing.Point(552, 592)
        Me.Amount17f.Name = "Amount17f"
        Me.Amount17f.Size = New System.Drawing.Size(48, 20)
        Me.Amount17f.TabIndex = 1118
        Me.Amount17f.Text = ""
        Me.Amount17f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount16f
        '
        Me.Amount16f.Location = New System.Drawing.Point(552, 568)
        Me.Amount16f.Name = "Amount16f"
        Me.Amount16f.Size = New System.Drawing.Size(48, 20)
        Me.Amount16f.TabIndex = 1117
        Me.Amount16f.Text = ""
        Me.Amount16f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount18e
        '
        Me.Amount18e.Location = New System.Drawing.Point(504, 616)
        Me.Amount18e.Name = "Amount18e"
        Me.Amount18e.Size = New System.Drawing.Size(48, 20)
        Me.Amount18e.TabIndex = 1116
        Me.Amount18e.Text = ""
        Me.Amount18e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount17e
        '
        Me.Amount17e.Location = New System.Drawing.Point(504, 592)
        Me.Amount17e.Name = "Amount17e"
        Me.Amount17e.Size = New System.Drawing.Size(48, 20)
        Me.Amount17e.TabIndex = 1115
        Me.Amount17e.Text = ""
        Me.Amount17e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount16e
        '
        Me.Amount16e.Location = New System.Drawing.Point(504, 568)
        Me.Amount16e.Name = "Amount16e"
        Me.Amount16e.Size = New System.Drawing.Size(48, 20)
        Me.Amount16e.TabIndex = 1114
        Me.Amount16e.Text = ""
        Me.Amount16e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount18d
        '
        Me.Amount18d.Location = New System.Drawing.Point(456, 616)
        Me.Amount18d.Name = "Amount18d"
        Me.Amount18d.Size = New System.Drawing.Size(48, 20)
        Me.Amount18d.TabIndex = 1113
        Me.Amount18d.Text = ""
        Me.Amount18d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount17d
        '
        Me.Amount17d.Location = New System.Drawing.Point(456, 592)
        Me.Amount17d.Name = "Amount17d"
        Me.Amount17d.Size = New System.Drawing.Size(48, 20)
        Me.Amount17d.TabIndex = 1112
        Me.Amount17d.Text = ""
        Me.Amount17d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount16d
        '
        Me.Amount16d.Location = New System.Drawing.Point(456, 568)
        Me.Amount16d.Name = "Amount16d"
        Me.Amount16d.Size = New System.Drawing.Size(48, 20)
        Me.Amount16d.TabIndex = 1111
        Me.Amount16d.Text = ""
        Me.Amount16d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount18c
        '
        Me.Amount18c.Location = New System.Drawing.Point(408, 616)
        Me.Amount18c.Name = "Amount18c"
        Me.Amount18c.Size = New System.Drawing.Size(48, 20)
        Me.Amount18c.TabIndex = 1110
        Me.Amount18c.Text = ""
        Me.Amount18c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount17c
        '
        Me.Amount17c.Location = New System.Drawing.Point(408, 592)
        Me.Amount17c.Name = "Amount17c"
        Me.Amount17c.Size = New System.Drawing.Size(48, 20)
        Me.Amount17c.TabIndex = 1109
        Me.Amount17c.Text = ""
        Me.Amount17c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount16c
        '
        Me.Amount16c.Location = New System.Drawing.Point(408, 568)
        Me.Amount16c.Name = "Amount16c"
        Me.Amount16c.Size = New System.Drawing.Size(48, 20)
        Me.Amount16c.TabIndex = 1108
        Me.Amount16c.Text = ""
        Me.Amount16c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount18b
        '
        Me.Amount18b.Location = New System.Drawing.Point(360, 616)
        Me.Amount18b.Name = "Amount18b"
        Me.Amount18b.Size = New System.Drawing.Size(48, 20)
        Me.Amount18b.TabIndex = 1107
        Me.Amount18b.Text = ""
        Me.Amount18b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount17b
        '
        Me.Amount17b.Location = New System.Drawing.Point(360, 592)
        Me.Amount17b.Name = "Amount17b"
        Me.Amount17b.Size = New System.Drawing.Size(48, 20)
        Me.Amount17b.TabIndex = 1106
        Me.Amount17b.Text = ""
        Me.Amount17b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount16b
        '
        Me.Amount16b.Location = New System.Drawing.Point(360, 568)
        Me.Amount16b.Name = "Amount16b"
        Me.Amount16b.Size = New System.Drawing.Size(48, 20)
        Me.Amount16b.TabIndex = 1105
        Me.Amount16b.Text = ""
        Me.Amount16b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount18a
        '
        Me.Amount18a.Location = New System.Drawing.Point(312, 616)
        Me.Amount18a.Name = "Amount18a"
        Me.Amount18a.Size = New System.Drawing.Size(48, 20)
        Me.Amount18a.TabIndex = 1104
        Me.Amount18a.Text = ""
        Me.Amount18a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount17a
        '
        Me.Amount17a.Location = New System.Drawing.Point(312, 592)
        Me.Amount17a.Name = "Amount17a"
        Me.Amount17a.Size = New System.Drawing.Size(48, 20)
        Me.Amount17a.TabIndex = 1103
        Me.Amount17a.Text = ""
        Me.Amount17a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount16a
        '
        Me.Amount16a.Location = New System.Drawing.Point(312, 568)
        Me.Amount16a.Name = "Amount16a"
        Me.Amount16a.Size = New System.Drawing.Size(48, 20)
        Me.Amount16a.TabIndex = 1102
        Me.Amount16a.Text = ""
        Me.Amount16a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Date18
        '
        Me.Date18.Checked = False
        Me.Date18.Location = New System.Drawing.Point(80, 616)
        Me.Date18.Name = "Date18"
        Me.Date18.Size = New System.Drawing.Size(120, 20)
        Me.Date18.TabIndex = 1101
        '
        'Date17
        '
        Me.Date17.Checked = False
        Me.Date17.Location = New System.Drawing.Point(80, 592)
        Me.Date17.Name = "Date17"
        Me.Date17.Size = New System.Drawing.Size(120, 20)
        Me.Date17.TabIndex = 1100
        '
        'Date16
        '
        Me.Date16.Checked = False
        Me.Date16.Location = New System.Drawing.Point(80, 568)
        Me.Date16.Name = "Date16"
        Me.Date16.Size = New System.Drawing.Size(120, 20)
        Me.Date16.TabIndex = 1099
        '
        'Location18
        '
        Me.Location18.Location = New System.Drawing.Point(200, 616)
        Me.Location18.Name = "Location18"
        Me.Location18.Size = New System.Drawing.Size(112, 20)
        Me.Location18.TabIndex = 1098
        Me.Location18.Text = ""
        '
        'Location17
        '
        Me.Location17.Location = New System.Drawing.Point(200, 592)
        Me.Location17.Name = "Location17"
        Me.Location17.Size = New System.Drawing.Size(112, 20)
        Me.Location17.TabIndex = 1097
        Me.Location17.Text = ""
        '
        'Location16
        '
        Me.Location16.Location = New System.Drawing.Point(200, 568)
        Me.Location16.Name = "Location16"
        Me.Location16.Size = New System.Drawing.Size(112, 20)
        Me.Location16.TabIndex = 1096
        Me.Location16.Text = ""
        '
        'HallOfFameLogo
        '
        Me.HallOfFameLogo.BackColor = System.Drawing.Color.White
        Me.HallOfFameLogo.Location = New System.Drawing.Point(440, 232)
        Me.HallOfFameLogo.Name = "HallOfFameLogo"
        Me.HallOfFameLogo.Size = New System.Drawing.Size(64, 48)
        Me.HallOfFameLogo.TabIndex = 1132
        Me.HallOfFameLogo.TabStop = False
        '
        'WinPicture
        '
        Me.WinPicture.BackColor = System.Drawing.Color.White
        Me.WinPicture.Location = New System.Drawing.Point(120, 528)
        Me.WinPicture.Name = "WinPicture"
        Me.WinPicture.Size = New System.Drawing.Size(64, 48)
        Me.WinPicture.TabIndex = 1133
        Me.WinPicture.TabStop = False
        '
        'LossPicture
        '
        Me.LossPicture.BackColor = System.Drawing.Color.White
        Me.LossPicture.Location = New System.Drawing.Point(736, 536)
        Me.LossPicture.Name = "LossPicture"
        Me.LossPicture.Size = New System.Drawing.Size(64, 48)
        Me.LossPicture.TabIndex = 1134
        Me.LossPicture.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LimeGreen
        Me.ClientSize = New System.Drawing.Size(928, 709)
        Me.Controls.Add(Me.LossPicture)
        Me.Controls.Add(Me.WinPicture)
        Me.Controls.Add(Me.HallOfFameLogo)
        Me.Controls.Add(Me.Amount18j)
        Me.Controls.Add(Me.Amount17j)
        Me.Controls.Add(Me.Amount16j)
        Me.Controls.Add(Me.Amount18i)
        Me.Controls.Add(Me.Amount17i)
        Me.Controls.Add(Me.Amount16i)
        Me.Controls.Add(Me.Amount18h)
        Me.Controls.Add(Me.Amount17h)
        Me.Controls.Add(Me.Amount16h)
        Me.Controls.Add(Me.Amount18g)
        Me.Controls.Add(Me.Amount17g)
        Me.Controls.Add(Me.Amount16g)
        Me.Controls.Add(Me.Amount18f)
        Me.Controls.Add(Me.Amount17f)
        Me.Controls.Add(Me.Amount16f)
        Me.Controls.Add(Me.Amount18e)
        Me.Controls.Add(Me.Amount17e)
        Me.Controls.Add(Me.Amount16e)
        Me.Controls.Add(Me.Amount18d)
        Me.Controls.Add(Me.Amount17d)
        Me.Controls.Add(Me.Amount16d)
        Me.Controls.Add(Me.Amount18c)
        Me.Controls.Add(Me.Amount17c)
        Me.Controls.Add(Me.Amount16c)
        Me.Controls.Add(Me.Amount18b)
        Me.Controls.Add(Me.Amount17b)
        Me.Controls.Add(Me.Amount16b)
        Me.Controls.Add(Me.Amount18a)
        Me.Controls.Add(Me.Amount17a)
        Me.Controls.Add(Me.Amount16a)
        Me.Controls.Add(Me.Date18)
        Me.Controls.Add(Me.Date17)
        Me.Controls.Add(Me.Date16)
        Me.Controls.Add(Me.Location18)
        Me.Controls.Add(Me.Location17)
        Me.Controls.Add(Me.Location16)
        Me.Controls.Add(Me.Amount15j)
        Me.Controls.Add(Me.Amount14j)
        Me.Controls.Add(Me.Amount13j)
        Me.Controls.Add(Me.Amount12j)
        Me.Controls.Add(Me.Amount11j)
        Me.Controls.Add(Me.Amount15i)
        Me.Controls.Add(Me.Amount14i)
        Me.Controls.Add(Me.Amount13i)
        Me.Controls.Add(Me.Amount12i)
        Me.Controls.Add(Me.Amount11i)
        Me.Controls.Add(Me.Amount15h)
        Me.Controls.Add(Me.Amount14h)
        Me.Controls.Add(Me.Amount13h)
        Me.Controls.Add(Me.Amount12h)
        Me.Controls.Add(Me.Amount11h)
        Me.Controls.Add(Me.Amount15g)
        Me.Controls.Add(Me.Amount14g)
        Me.Controls.Add(Me.Amount13g)
        Me.Controls.Add(Me.Amount12g)
        Me.Controls.Add(Me.Amount11g)
        Me.Controls.Add(Me.Amount15f)
        Me.Controls.Add(Me.Amount14f)
        Me.Controls.Add(Me.Amount13f)
        Me.Controls.Add(Me.Amount12f)
        Me.Controls.Add(Me.Amount11f)
        Me.Controls.Add(Me.Amount15e)
        Me.Controls.Add(Me.Amount14e)
        Me.Controls.Add(Me.Amount13e)
        Me.Controls.Add(Me.Amount12e)
        Me.Controls.Add(Me.Amount11e)
        Me.Controls.Add(Me.Amount15d)
        Me.Controls.Add(Me.Amount14d)
        Me.Controls.Add(Me.Amount13d)
        Me.Controls.Add(Me.Amount12d)
        Me.Controls.Add(Me.Amount11d)
        Me.Controls.Add(Me.Amount15c)
        Me.Controls.Add(Me.Amount14c)
        Me.Controls.Add(Me.Amount13c)
        Me.Controls.Add(Me.Amount12c)
        Me.Controls.Add(Me.Amount11c)
        Me.Controls.Add(Me.Amount15b)
        Me.Controls.Add(Me.Amount14b)
        Me.Controls.Add(Me.Amount13b)
        Me.Controls.Add(Me.Amount12b)
        Me.Controls.Add(Me.Amount11b)
        Me.Controls.Add(Me.Amount15a)
        Me.Controls.Add(Me.Amount14a)
        Me.Controls.Add(Me.Amount13a)
        Me.Controls.Add(Me.Amount12a)
        Me.Controls.Add(Me.Date15)
        Me.Controls.Add(Me.Date14)
        Me.Controls.Add(Me.Date13)
        Me.Controls.Add(Me.Date12)
        Me.Controls.Add(Me.Location15)
        Me.Controls.Add(Me.Location14)
        Me.Controls.Add(Me.Location13)
        Me.Controls.Add(Me.Location12)
        Me.Controls.Add(Me.Amount11a)
        Me.Controls.Add(Me.Location11)
        Me.Controls.Add(Me.Date11)
        Me.Controls.Add(Me.Amount10j)
        Me.Controls.Add(Me.Amount9j)
        Me.Controls.Add(Me.Amount8j)
        Me.Controls.Add(Me.Amount7j)
        Me.Controls.Add(Me.Amount6j)
        Me.Controls.Add(Me.Amount10i)
        Me.Controls.Add(Me.Amount9i)
        Me.Controls.Add(Me.Amount8i)
        Me.Controls.Add(Me.Amount7i)
        Me.Controls.Add(Me.Amount6i)
        Me.Controls.Add(Me.Amount10h)
        Me.Controls.Add(Me.Amount9h)
        Me.Controls.Add(Me.Amount8h)
        Me.Controls.Add(Me.Amount7h)
        Me.Controls.Add(Me.Amount6h)
        Me.Controls.Add(Me.Amount10g)
        Me.Controls.Add(Me.Amount9g)
        Me.Controls.Add(Me.Amount8g)
        Me.Controls.Add(Me.Amount7g)
        Me.Controls.Add(Me.Amount6g)
        Me.Controls.Add(Me.Amount10f)
        Me.Controls.Add(Me.Amount9f)
        Me.Controls.Add(Me.Amount8f)
        Me.Controls.Add(Me.Amount7f)
        Me.Controls.Add(Me.Amount6f)
        Me.Controls.Add(Me.Amount10e)
        Me.Controls.Add(Me.Amount9e)
        Me.Controls.Add(Me.Amount8e)
        Me.Controls.Add(Me.Amount7e)
        Me.Controls.Add(Me.Amount6e)
        Me.Controls.Add(Me.Amount10d)
        Me.Controls.Add(Me.Amount9d)
        Me.Controls.Add(Me.Amount8d)
        Me.Controls.Add(Me.Amount7d)
        Me.Controls.Add(Me.Amount6d)
        Me.Controls.Add(Me.Amount10c)
        Me.Controls.Add(Me.Amount9c)
        Me.Controls.Add(Me.Amount8c)
        Me.Controls.Add(Me.Amount7c)
        Me.Controls.Add(Me.Amount6c)
        Me.Controls.Add(Me.Amount10b)
        Me.Controls.Add(Me.Amount9b)
        Me.Controls.Add(Me.Amount8b)
        Me.Controls.Add(Me.Amount7b)
        Me.Controls.Add(Me.Amount6b)
        Me.Controls.Add(Me.Amount10a)
        Me.Controls.Add(Me.Amount9a)
        Me.Controls.Add(Me.Amount8a)
        Me.Controls.Add(Me.Amount7a)
        Me.Controls.Add(Me.Date10)
        Me.Controls.Add(Me.Date9)
        Me.Controls.Add(Me.Date8)
        Me.Controls.Add(Me.Date7)
        Me.Controls.Add(Me.Location10)
        Me.Controls.Add(Me.Location9)
        Me.Controls.Add(Me.Location8)
        Me.Controls.Add(Me.Location7)
        Me.Controls.Add(Me.Amount6a)
        Me.Controls.Add(Me.Location6)
        Me.Controls.Add(Me.Date6)
        Me.Controls.Add(Me.Amount5j)
        Me.Controls.Add(Me.Amount4j)
        Me.Controls.Add(Me.Amount3j)
        Me.Controls.Add(Me.Amount2j)
        Me.Controls.Add(Me.Amount1j)
        Me.Controls.Add(Me.Amount5i)
        Me.Controls.Add(Me.Amount4i)
        Me.Controls.Add(Me.Amount3i)
        Me.Controls.Add(Me.Amount2i)
        Me.Controls.Add(Me.Amount1i)
        Me.Controls.Add(Me.Amount5h)
        Me.Controls.Add(Me.Amount4h)
        Me.Controls.Add(Me.Amount3h)
        Me.Controls.Add(Me.Amount2h)
        Me.Controls.Add(Me.Amount1h)
        Me.Controls.Add(Me.Amount5g)
        Me.Controls.Add(Me.Amount4g)
        Me.Controls.Add(Me.Amount3g)
        Me.Controls.Add(Me.Amount2g)
        Me.Controls.Add(Me.Amount1g)
        Me.Controls.Add(Me.Amount5f)
        Me.Controls.Add(Me.Amount4f)
        Me.Controls.Add(Me.Amount3f)
        Me.Controls.Add(Me.Amount2f)
        Me.Controls.Add(Me.Amount1f)
        Me.Controls.Add(Me.Amount5e)
        Me.Controls.Add(Me.Amount4e)
        Me.Controls.Add(Me.Amount3e)
        Me.Controls.Add(Me.Amount2e)
        Me.Controls.Add(Me.Amount1e)
        Me.Controls.Add(Me.Amount5d)
        Me.Controls.Add(Me.Amount4d)
        Me.Controls.Add(Me.Amount3d)
        Me.Controls.Add(Me.Amount2d)
        Me.Controls.Add(Me.Amount1d)
        Me.Controls.Add(Me.Amount5c)
        Me.Controls.Add(Me.Amount4c)
        Me.Controls.Add(Me.Amount3c)
        Me.Controls.Add(Me.Amount2c)
        Me.Controls.Add(Me.Amount1c)
        Me.Controls.Add(Me.Amount5b)
        Me.Controls.Add(Me.Amount4b)
        Me.Controls.Add(Me.Amount3b)
        Me.Controls.Add(Me.Amount2b)
        Me.Controls.Add(Me.Amount1b)
        Me.Controls.Add(Me.Amount5a)
        Me.Controls.Add(Me.Amount4a)
        Me.Controls.Add(Me.Amount3a)
        Me.Controls.Add(Me.Amount2a)
        Me.Controls.Add(Me.Date5)
        Me.Controls.Add(Me.Date4)
        Me.Controls.Add(Me.Date3)
        Me.Controls.Add(Me.Date2)
        Me.Controls.Add(Me.ScrollUp)
        Me.Controls.Add(Me.ScrollDown)
        Me.Controls.Add(Me.Location5)
        Me.Controls.Add(Me.Location4)
        Me.Controls.Add(Me.Location3)
        Me.Controls.Add(Me.Location2)
        Me.Controls.Add(Me.Amount1a)
        Me.Controls.Add(Me.Location1)
        Me.Controls.Add(Me.Date1)
        Me.Controls.Add(Me.ReportsButton)
        Me.Controls.Add(Me.LocationLabel)
        Me.Controls.Add(Me.DateLabel)
        Me.Controls.Add(Me.Player10Label)
        Me.Controls.Add(Me.Player9Label)
        Me.Controls.Add(Me.Player8Label)
        Me.Controls.Add(Me.Player7Label)
        Me.Controls.Add(Me.Player6Label)
        Me.Controls.Add(Me.Player5Label)
        Me.Controls.Add(Me.Player4Label)
        Me.Controls.Add(Me.Player3Label)
        Me.Controls.Add(Me.Player2Label)
        Me.Controls.Add(Me.Player1Label)
        Me.Controls.Add(Me.SaveAsNewButton)
        Me.Controls.Add(Me.Instruction4)
        Me.Controls.Add(Me.Player9)
        Me.Controls.Add(Me.Player8)
        Me.Controls.Add(Me.Player7)
        Me.Controls.Add(Me.Player6)
        Me.Controls.Add(Me.Player4)
        Me.Controls.Add(Me.Player5)
        Me.Controls.Add(Me.Player3)
        Me.Controls.Add(Me.Player2)
        Me.Controls.Add(Me.Player10)
        Me.Controls.Add(Me.Player1)
        Me.Controls.Add(Me.LogoCheckBox)
        Me.Controls.Add(Me.Instruction3)
        Me.Controls.Add(Me.LogoButton2)
        Me.Controls.Add(Me.LogoButton5)
        Me.Controls.Add(Me.LogoButton4)
        Me.Controls.Add(Me.LogoButton3)
        Me.Controls.Add(Me.LogoButton1)
        Me.Controls.Add(Me.Instruction2)
        Me.Controls.Add(Me.Instruction1)
        Me.Controls.Add(Me.SeasonPeriod)
        Me.Controls.Add(Me.SeasonTitle)
        Me.Controls.Add(Me.LogoPicture)
        Me.Controls.Add(Me.ExitToggle)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.InstructionButton)
        Me.Controls.Add(Me.LicenceButton)
        Me.Controls.Add(Me.ExitDoor)
        Me.Controls.Add(Me.RightArrow)
        Me.Controls.Add(Me.LeftArrow)
        Me.Controls.Add(Me.GamePeriod)
        Me.Controls.Add(Me.GameTitle)
        Me.Controls.Add(Me.DownArrow)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.UpArrow)
        Me.Controls.Add(Me.UpdateButton)
        Me.Controls.Add(Me.SetupButton)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Game Scorer"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
