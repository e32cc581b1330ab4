' Declares the controls and per-instance state of a Windows Forms window. The main group is a grid
' of text boxes named Amount, then a row number from 1 to 18, then a column letter from a to j.
' Each of those eighteen row numbers also has one Date picker and one Location box. There are ten
' Player boxes with matching labels, plus buttons, picture boxes, eight PrintDocument components
' and a file dialog. No control is created here, so every field stays Nothing until some code
' assigns it, and touching one earlier throws a NullReferenceException.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Amount fields form the grid: the digits give the row (1 to 18) and the final letter
    ''' gives the column (a to j), so Amount10d is row 10, column d. The fields are listed in no row
    ''' or column order, so this file cannot be read as a layout. Each field is Friend WithEvents,
    ''' so any code in the assembly can reach it, and any part of the partial Form1 can bind
    ''' handlers to it with a Handles clause.
    ''' </summary>
    Friend WithEvents Amount10d As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A TextBox exposes its content only as a String through Text. Any sum or comparison over
    ''' Amount cells has to parse that text first, and text that is not a number will fail a strict
    ''' conversion rather than count as zero.
    ''' </summary>
    Friend WithEvents Amount6e As System.Windows.Forms.TextBox
    Friend WithEvents Amount7d As System.Windows.Forms.TextBox
    Friend WithEvents Amount7e As System.Windows.Forms.TextBox
    Friend WithEvents Amount8e As System.Windows.Forms.TextBox
    Friend WithEvents Amount9e As System.Windows.Forms.TextBox
    Friend WithEvents Amount10e As System.Windows.Forms.TextBox
    Friend WithEvents Amount6d As System.Windows.Forms.TextBox
    Friend WithEvents Amount6f As System.Windows.Forms.TextBox
    Friend WithEvents Amount10c As System.Windows.Forms.TextBox
    Friend WithEvents Amount9c As System.Windows.Forms.TextBox
    Friend WithEvents Amount7f As System.Windows.Forms.TextBox
    Friend WithEvents Amount8c As System.Windows.Forms.TextBox
    Friend WithEvents Amount8f As System.Windows.Forms.TextBox
    Friend WithEvents Amount9f As System.Windows.Forms.TextBox
    Friend WithEvents Amount7c As System.Windows.Forms.TextBox
    Friend WithEvents Amount10f As System.Windows.Forms.TextBox
    Friend WithEvents Amount6g As System.Windows.Forms.TextBox
    Friend WithEvents Amount7g As System.Windows.Forms.TextBox
    Friend WithEvents Amount6c As System.Windows.Forms.TextBox
    Friend WithEvents Amount10b As System.Windows.Forms.TextBox
    Friend WithEvents Amount8g As System.Windows.Forms.TextBox
    Friend WithEvents Amount9b As System.Windows.Forms.TextBox
    Friend WithEvents Amount7b As System.Windows.Forms.TextBox
    Friend WithEvents Amount9g As System.Windows.Forms.TextBox
    Friend WithEvents Amount6b As System.Windows.Forms.TextBox
    Friend WithEvents Amount10g As System.Windows.Forms.TextBox
    Friend WithEvents Amount10i As System.Windows.Forms.TextBox
    Friend WithEvents Amount9i As System.Windows.Forms.TextBox
    Friend WithEvents Amount6h As System.Windows.Forms.TextBox
    Friend WithEvents Amount7h As System.Windows.Forms.TextBox
    Friend WithEvents Amount8i As System.Windows.Forms.TextBox
    Friend WithEvents Amount8h As System.Windows.Forms.TextBox
    Friend WithEvents Amount7i As System.Windows.Forms.TextBox
    Friend WithEvents Amount6i As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Row numbers run past 10 here (Amount11j to Amount15j), so the Amount grid has more rows (18)
    ''' than there are Player boxes (10). Code that walks the grid cannot reuse the player count as
    ''' its row bound.
    ''' </summary>
    Friend WithEvents Amount15j As System.Windows.Forms.TextBox
    Friend WithEvents Amount9h As System.Windows.Forms.TextBox
    Friend WithEvents Amount14j As System.Windows.Forms.TextBox
    Friend WithEvents Amount13j As System.Windows.Forms.TextBox
    Friend WithEvents Amount10h As System.Windows.Forms.TextBox
    Friend WithEvents Amount12j As System.Windows.Forms.TextBox
    Friend WithEvents Amount11j As System.Windows.Forms.TextBox
    Friend WithEvents Amount15i As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each numbered Date picker shares its row number with a Location box and a row of Amount
    ''' cells: Date6 goes with Location6 and Amount6a to Amount6j. A DateTimePicker's Value is a
    ''' DateTime and never Nothing, so an unfilled row still reports a date.
    ''' </summary>
    Friend WithEvents Date6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Amount14i As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Location boxes hold free text with no format imposed by the control. Any rule about what a
    ''' location may contain has to be enforced by the code that reads it.
    ''' </summary>
    Friend WithEvents Location6 As System.Windows.Forms.TextBox
    Friend WithEvents Amount13i As System.Windows.Forms.TextBox
    Friend WithEvents Amount12i As System.Windows.Forms.TextBox
    Friend WithEvents Amount6a As System.Windows.Forms.TextBox
    Friend WithEvents Amount11i As System.Windows.Forms.TextBox
    Friend WithEvents Amount15h As System.Windows.Forms.TextBox
    Friend WithEvents Amount14h As System.Windows.Forms.TextBox
    Friend WithEvents Location7 As System.Windows.Forms.TextBox
    Friend WithEvents Amount13h As System.Windows.Forms.TextBox
    Friend WithEvents Amount12h As System.Windows.Forms.TextBox
    Friend WithEvents Amount11h As System.Windows.Forms.TextBox
    Friend WithEvents Location8 As System.Windows.Forms.TextBox
    Friend WithEvents Amount15g As System.Windows.Forms.TextBox
    Friend WithEvents Amount14g As System.Windows.Forms.TextBox
    Friend WithEvents Amount13g As System.Windows.Forms.TextBox
    Friend WithEvents Location9 As System.Windows.Forms.TextBox
    Friend WithEvents Amount12g As System.Windows.Forms.TextBox
    Friend WithEvents Amount11g As System.Windows.Forms.TextBox
    Friend WithEvents Location10 As System.Windows.Forms.TextBox
    Friend WithEvents Amount15f As System.Windows.Forms.TextBox
    Friend WithEvents Amount14f As System.Windows.Forms.TextBox
    Friend WithEvents Date7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date8 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Amount13f As System.Windows.Forms.TextBox
    Friend WithEvents Amount12f As System.Windows.Forms.TextBox
    Friend WithEvents Amount11f As System.Windows.Forms.TextBox
    Friend WithEvents Date9 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Amount15e As System.Windows.Forms.TextBox
    Friend WithEvents Date10 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Amount14e As System.Windows.Forms.TextBox
    Friend WithEvents Amount13e As System.Windows.Forms.TextBox
    Friend WithEvents Amount7a As System.Windows.Forms.TextBox
    Friend WithEvents Amount12e As System.Windows.Forms.TextBox
    Friend WithEvents Amount11e As System.Windows.Forms.TextBox
    Friend WithEvents Amount8a As System.Windows.Forms.TextBox
    Friend WithEvents Amount15d As System.Windows.Forms.TextBox
    Friend WithEvents Amount14d As System.Windows.Forms.TextBox
    Friend WithEvents Amount9a As System.Windows.Forms.TextBox
    Friend WithEvents Amount13d As System.Windows.Forms.TextBox
    Friend WithEvents Amount12d As System.Windows.Forms.TextBox
    Friend WithEvents Amount11d As System.Windows.Forms.TextBox
    Friend WithEvents Amount10a As System.Windows.Forms.TextBox
    Friend WithEvents Amount15c As System.Windows.Forms.TextBox
    Friend WithEvents Amount14c As System.Windows.Forms.TextBox
    Friend WithEvents Amount13c As System.Windows.Forms.TextBox
    Friend WithEvents Amount5j As System.Windows.Forms.TextBox
    Friend WithEvents Amount12c As System.Windows.Forms.TextBox
    Friend WithEvents Amount11c As System.Windows.Forms.TextBox
    Friend WithEvents Amount15b As System.Windows.Forms.TextBox
    Friend WithEvents Amount5g As System.Windows.Forms.TextBox
    Friend WithEvents Amount14b As System.Windows.Forms.TextBox
    Friend WithEvents Amount13b As System.Windows.Forms.TextBox
    Friend WithEvents Amount12b As System.Windows.Forms.TextBox
    Friend WithEvents Amount5h As System.Windows.Forms.TextBox
    Friend WithEvents Amount11b As System.Windows.Forms.TextBox
    Friend WithEvents Amount15a As System.Windows.Forms.TextBox
    Friend WithEvents Amount14a As System.Windows.Forms.TextBox
    Friend WithEvents Amount5i As System.Windows.Forms.TextBox
    Friend WithEvents Amount13a As System.Windows.Forms.TextBox
    Friend WithEvents Amount12a As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Date11 to Date18 complete the eighteen pickers. Together with Location11 to Location18 and
    ''' the rows Amount11 to Amount18, every row number from 1 to 18 has a picker, a location box
    ''' and ten amount cells.
    ''' </summary>
    Friend WithEvents Date15 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Amount5d As System.Windows.Forms.TextBox
    Friend WithEvents Amount8d As System.Windows.Forms.TextBox
    Friend WithEvents Date14 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date13 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Amount5e As System.Windows.Forms.TextBox
    Friend WithEvents Date12 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Location15 As System.Windows.Forms.TextBox
    Friend WithEvents Location14 As System.Windows.Forms.TextBox
    Friend WithEvents Amount5f As System.Windows.Forms.TextBox
    Friend WithEvents Location13 As System.Windows.Forms.TextBox
    Friend WithEvents Location12 As System.Windows.Forms.TextBox
    Friend WithEvents Amount11a As System.Windows.Forms.TextBox
    Friend WithEvents Amount1j As System.Windows.Forms.TextBox
    Friend WithEvents Location11 As System.Windows.Forms.TextBox
    Friend WithEvents Date11 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Amount18j As System.Windows.Forms.TextBox
    Friend WithEvents Amount2j As System.Windows.Forms.TextBox
    Friend WithEvents Amount17j As System.Windows.Forms.TextBox
    Friend WithEvents Amount16j As System.Windows.Forms.TextBox
    Friend WithEvents Amount18i As System.Windows.Forms.TextBox
    Friend WithEvents Amount3j As System.Windows.Forms.TextBox
    Friend WithEvents Amount17i As System.Windows.Forms.TextBox
    Friend WithEvents Amount16i As System.Windows.Forms.TextBox
    Friend WithEvents Amount18h As System.Windows.Forms.TextBox
    Friend WithEvents Amount4j As System.Windows.Forms.TextBox
    Friend WithEvents Amount17h As System.Windows.Forms.TextBox
    Friend WithEvents Amount16h As System.Windows.Forms.TextBox
    Friend WithEvents Amount18g As System.Windows.Forms.TextBox
    Friend WithEvents Amount1g As System.Windows.Forms.TextBox
    Friend WithEvents Amount17g As System.Windows.Forms.TextBox
    Friend WithEvents Amount16g As System.Windows.Forms.TextBox
    Friend WithEvents Amount18f As System.Windows.Forms.TextBox
    Friend WithEvents Amount2g As System.Windows.Forms.TextBox
    Friend WithEvents Amount17f As System.Windows.Forms.TextBox
    Friend WithEvents Amount16f As System.Windows.Forms.TextBox
    Friend WithEvents Amount18e As System.Windows.Forms.TextBox
    Friend WithEvents Amount3g As System.Windows.Forms.TextBox
    Friend WithEvents Amount17e As System.Windows.Forms.TextBox
    Friend WithEvents Amount16e As System.Windows.Forms.TextBox
    Friend WithEvents Amount18d As System.Windows.Forms.TextBox
    Friend WithEvents Amount4g As System.Windows.Forms.TextBox
    Friend WithEvents Amount17d As System.Windows.Forms.TextBox
    Friend WithEvents Amount16d As System.Windows.Forms.TextBox
    Friend WithEvents Amount18c As System.Windows.Forms.TextBox
    Friend WithEvents Amount1h As System.Windows.Forms.TextBox
    Friend WithEvents Amount17c As System.Windows.Forms.TextBox
    Friend WithEvents Amount16c As System.Windows.Forms.TextBox
    Friend WithEvents Amount18b As System.Windows.Forms.TextBox
    Friend WithEvents Amount2h As System.Windows.Forms.TextBox
    Friend WithEvents Amount17b As System.Windows.Forms.TextBox
    Friend WithEvents Amount16b As System.Windows.Forms.TextBox
    Friend WithEvents Amount18a As System.Windows.Forms.TextBox
    Friend WithEvents Amount3h As System.Windows.Forms.TextBox
    Friend WithEvents Amount17a As System.Windows.Forms.TextBox
    Friend WithEvents Amount16a As System.Windows.Forms.TextBox
    Friend WithEvents Date18 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Amount4h As System.Windows.Forms.TextBox
    Friend WithEvents Date17 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Location18 As System.Windows.Forms.TextBox
    Friend WithEvents Location17 As System.Windows.Forms.TextBox
    Friend WithEvents Amount1i As System.Windows.Forms.TextBox
    Friend WithEvents Location16 As System.Windows.Forms.TextBox
    Friend WithEvents Date16 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Amount8b As System.Windows.Forms.TextBox
    Friend WithEvents Amount2i As System.Windows.Forms.TextBox
    Friend WithEvents Amount9d As System.Windows.Forms.TextBox
    Friend WithEvents Amount10j As System.Windows.Forms.TextBox
    Friend WithEvents Amount9j As System.Windows.Forms.TextBox
    Friend WithEvents Amount3i As System.Windows.Forms.TextBox
    Friend WithEvents Amount8j As System.Windows.Forms.TextBox
    Friend WithEvents Amount7j As System.Windows.Forms.TextBox
    Friend WithEvents Amount6j As System.Windows.Forms.TextBox
    Friend WithEvents Amount4i As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ScrollDown and ScrollUp are separate controls from UpArrow, DownArrow, RightArrow and
    ''' LeftArrow, declared further down. Each has its own events, so a Handles clause on one does
    ''' not cover the others.
    ''' </summary>
    Friend WithEvents ScrollDown As System.Windows.Forms.Button
    Friend WithEvents ScrollUp As System.Windows.Forms.Button
    Friend WithEvents InstructionButton As System.Windows.Forms.Button
    Friend WithEvents Amount1d As System.Windows.Forms.TextBox
    ''' <summary>
    ''' HallOfFameLogo, WinPicture and LossPicture are PictureBox controls. Their Image property
    ''' holds whatever was last assigned to it until replaced, and it is Nothing if nothing was
    ''' assigned.
    ''' </summary>
    Friend WithEvents HallOfFameLogo As System.Windows.Forms.PictureBox
    Friend WithEvents WinPicture As System.Windows.Forms.PictureBox
    Friend WithEvents LossPicture As System.Windows.Forms.PictureBox
    Friend WithEvents Amount2d As System.Windows.Forms.TextBox
    ''' <summary>
    ''' PrintReport1 to PrintReport8 are eight independent PrintDocument components. Because they
    ''' are WithEvents fields, their PrintPage events can be bound with Handles clauses. Each calls
    ''' its own handlers only when its Print method runs, and asks for another page only while that
    ''' handler sets HasMorePages to True.
    ''' </summary>
    Friend WithEvents PrintReport1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintReport2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintReport3 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Amount3d As System.Windows.Forms.TextBox
    Friend WithEvents PrintReport4 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintReport5 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintReport6 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Amount4d As System.Windows.Forms.TextBox
    Friend WithEvents PrintReport7 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintReport8 As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' ExitDoor and ExitToggle are two distinct buttons, and each needs its own Click handler.
    ''' Assigning a new Button to either field moves any Handles-bound handlers onto the new
    ''' instance and off the old one.
    ''' </summary>
    Friend WithEvents ExitDoor As System.Windows.Forms.Button
    Friend WithEvents Amount1e As System.Windows.Forms.TextBox
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents LicenceButton As System.Windows.Forms.Button
    Friend WithEvents Amount2e As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The four arrow buttons are plain Button fields. Nothing in these declarations ties them to
    ''' the grid or to scrolling; any link comes only from handlers bound to their events.
    ''' </summary>
    Friend WithEvents UpArrow As System.Windows.Forms.Button
    Friend WithEvents DownArrow As System.Windows.Forms.Button
    Friend WithEvents RightArrow As System.Windows.Forms.Button
    Friend WithEvents Amount3e As System.Windows.Forms.TextBox
    Friend WithEvents LeftArrow As System.Windows.Forms.Button
    Friend WithEvents ExitToggle As System.Windows.Forms.Button
    ''' <summary>
    ''' GameTitle and GamePeriod are Labels, which the user cannot edit. SeasonTitle and
    ''' SeasonPeriod, just below, are TextBoxes whose Text the user can change.
    ''' </summary>
    Friend WithEvents GameTitle As System.Windows.Forms.Label
    Friend WithEvents Amount4e As System.Windows.Forms.TextBox
    Friend WithEvents LogoPicture As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' SeasonTitle is a TextBox, so its Text can change at any time through user input. Code that
    ''' depends on it should read Text at the moment of use rather than rely on an earlier copy.
    ''' </summary>
    Friend WithEvents SeasonTitle As System.Windows.Forms.TextBox
    Friend WithEvents GamePeriod As System.Windows.Forms.Label
    Friend WithEvents Amount1f As System.Windows.Forms.TextBox
    Friend WithEvents SeasonPeriod As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Instruction1 to Instruction4 are Labels and the user cannot edit them. Their text comes only
    ''' from the designer values or from code.
    ''' </summary>
    Friend WithEvents Instruction1 As System.Windows.Forms.Label
    Friend WithEvents Instruction2 As System.Windows.Forms.Label
    Friend WithEvents Amount2f As System.Windows.Forms.TextBox
    Friend WithEvents UpdateButton As System.Windows.Forms.Button
    Friend WithEvents Instruction3 As System.Windows.Forms.Label
    ''' <summary>
    ''' LogoButton1 to LogoButton5 are declared out of numeric order (3, 4 and 5 come before 2).
    ''' That order carries no meaning, because fields are reached by name.
    ''' </summary>
    Friend WithEvents LogoButton1 As System.Windows.Forms.Button
    Friend WithEvents Amount3f As System.Windows.Forms.TextBox
    Friend WithEvents LogoButton3 As System.Windows.Forms.Button
    Friend WithEvents LogoButton4 As System.Windows.Forms.Button
    Friend WithEvents LogoButton5 As System.Windows.Forms.Button
    Friend WithEvents Amount4f As System.Windows.Forms.TextBox
    Friend WithEvents LogoButton2 As System.Windows.Forms.Button
    ''' <summary>
    ''' LogoCheckBox exposes Checked as a Boolean. A handler that reacts to changes sees
    ''' CheckedChanged raised for both user clicks and assignments made from code.
    ''' </summary>
    Friend WithEvents LogoCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' OpenLogoFileDialog yields a FileName only after ShowDialog returns DialogResult.OK. If the
    ''' user cancels, the dialog reports Cancel, and FileName should not be treated as a chosen
    ''' file.
    ''' </summary>
    Friend WithEvents OpenLogoFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Amount1c As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Player1 to Player10 are ten TextBoxes, and there are ten Amount column letters, a to j.
    ''' These declarations give the two sets the same count but do not themselves link a column to a
    ''' player.
    ''' </summary>
    Friend WithEvents Player1 As System.Windows.Forms.TextBox
    Friend WithEvents Player10 As System.Windows.Forms.TextBox
    Friend WithEvents Player2 As System.Windows.Forms.TextBox
    Friend WithEvents Amount2c As System.Windows.Forms.TextBox
    Friend WithEvents Player3 As System.Windows.Forms.TextBox
    Friend WithEvents Player5 As System.Windows.Forms.TextBox
    Friend WithEvents Player4 As System.Windows.Forms.TextBox
    Friend WithEvents Amount3c As System.Windows.Forms.TextBox
    Friend WithEvents Player6 As System.Windows.Forms.TextBox
    Friend WithEvents Player9 As System.Windows.Forms.TextBox
    Friend WithEvents Player8 As System.Windows.Forms.TextBox
    Friend WithEvents Amount4c As System.Windows.Forms.TextBox
    Friend WithEvents Player7 As System.Windows.Forms.TextBox
    Friend WithEvents Instruction4 As System.Windows.Forms.Label
    ''' <summary>
    ''' SaveButton and SaveAsNewButton are distinct buttons with separate Click events. Handlers
    ''' bound to one do not fire for the other.
    ''' </summary>
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents Amount5c As System.Windows.Forms.TextBox
    Friend WithEvents SaveAsNewButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Player1Label to Player10Label are Label companions to the ten Player boxes. Their numbers
    ''' match, but each is an independent control whose text is set separately.
    ''' </summary>
    Friend WithEvents Player1Label As System.Windows.Forms.Label
    Friend WithEvents Player2Label As System.Windows.Forms.Label
    Friend WithEvents Amount1b As System.Windows.Forms.TextBox
    Friend WithEvents Player3Label As System.Windows.Forms.Label
    Friend WithEvents Player4Label As System.Windows.Forms.Label
    Friend WithEvents Player5Label As System.Windows.Forms.Label
    Friend WithEvents Amount2b As System.Windows.Forms.TextBox
    Friend WithEvents Player10Label As System.Windows.Forms.Label
    Friend WithEvents Player9Label As System.Windows.Forms.Label
    Friend WithEvents Player8Label As System.Windows.Forms.Label
    Friend WithEvents Amount3b As System.Windows.Forms.TextBox
    Friend WithEvents Player7Label As System.Windows.Forms.Label
    Friend WithEvents Player6Label As System.Windows.Forms.Label
    ''' <summary>
    ''' DateLabel and LocationLabel are single Labels, one each, while there are eighteen Date
    ''' pickers and eighteen Location boxes.
    ''' </summary>
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents Amount4b As System.Windows.Forms.TextBox
    ''' <summary>
    ''' SetupButton, ReportsButton, PrintButton, UpdateButton, InstructionButton and LicenceButton
    ''' are separate buttons. Each one's behaviour comes only from handlers bound to its own Click
    ''' event.
    ''' </summary>
    Friend WithEvents SetupButton As System.Windows.Forms.Button
    Friend WithEvents ReportsButton As System.Windows.Forms.Button
    Friend WithEvents LocationLabel As System.Windows.Forms.Label
    Friend WithEvents Amount5b As System.Windows.Forms.TextBox
    Friend WithEvents Date1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Location1 As System.Windows.Forms.TextBox
    Friend WithEvents Amount1a As System.Windows.Forms.TextBox
    Friend WithEvents Amount5a As System.Windows.Forms.TextBox
    Friend WithEvents Location2 As System.Windows.Forms.TextBox
    Friend WithEvents Location3 As System.Windows.Forms.TextBox
    Friend WithEvents Location4 As System.Windows.Forms.TextBox
    Friend WithEvents Amount4a As System.Windows.Forms.TextBox
    Friend WithEvents Location5 As System.Windows.Forms.TextBox
    Friend WithEvents Date2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Amount3a As System.Windows.Forms.TextBox
    Friend WithEvents Date3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Amount2a As System.Windows.Forms.TextBox

    ''' <summary>
    ''' This is a private String field rather than a local, so any value assigned to it persists on
    ''' the form instance between method calls and between successive event invocations. It is
    ''' Nothing until first assigned.
    ''' </summary>
    Private PrinterLine As String
    ''' <summary>
    ''' This is a private Integer field that keeps its value between calls on the same form
    ''' instance. It starts at 0 and is never reset by itself, so code that reuses it across
    ''' separate runs has to reassign it first.
    ''' </summary>
    Private PrintNextLine As Integer

    ''' <summary>
    ''' This is typed as the IContainer interface, so any container implementation can be stored
    ''' here. Like the control fields, it stays Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

End Class
