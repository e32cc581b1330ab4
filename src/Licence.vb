Imports System.IO
Imports SHDocVw
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Math
Imports System.Security.Cryptography

Public Class Licence
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to a new browser instance on each click of the purchase image; WithEvents lets the form
    ''' handle that browser's events.
    ''' </summary>
    Public WithEvents Explorer As InternetExplorer

#Region " Load Procedure "

  ''' <summary>
  ''' Fills the icon, purchase image and instruction text from the shared AccessedNo and
  ''' LicenceButtonPressed values; any failure, such as an icon or image file missing under
  ''' RootFileDirectory, ends in Abort.
  ''' </summary>
  Private Sub LicenceForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      Me.Icon = New System.Drawing.Icon(RootFileDirectory & "Licence.ico")
      Me.Purchase.Image = Image.FromFile(RootFileDirectory & "Purchase.jpg")
      Me.ThanksLabel.Text = "Thank you for your interest in Game Scorer."
      Me.Instruction1.Text = "Game Scorer is shareware which means that you will only be able to save changes the first twenty" & ControlChars.Lf & _
       "times that it is run. After this it needs to be purchased before you will be able to save any more changes."
      ' Chooses one of three texts: the first run, a form opened by the licence button (reports
      ' runs so far), or otherwise an ordinal for the run about to start.
      If AccessedNo = 1 Then
        Me.Instruction2.Text = "This is the first time you have run Game Scorer." & ControlChars.Lf & ControlChars.Lf & _
         "Once you have purchased Game Scorer you will be sent a Licence Code, via email, which should be entered below: -"
      Else
        If LicenceButtonPressed Then
          Me.Instruction2.Text = "So far you have run Game Scorer " & Convert.ToString(AccessedNo) & " times." & ControlChars.Lf & _
          ControlChars.Lf & "Once you have purchased Game Scorer you will be sent " & _
          "a Licence Code, via email, which should be entered below: -"
        Else
          Dim Suffix As String
          ' These three numbers take "th" even though they end in 1, 2 or 3.
          If AccessedNo = 11 Or AccessedNo = 12 Or AccessedNo = 13 Then
            Suffix = "th"
          Else
            ' Only the last digit picks the suffix: 22 is cut to "2" and gives "nd", and 104 is
            ' cut to "4" and gives "th".
            Suffix = Convert.ToString(AccessedNo)
            If Suffix.Length > 1 Then Suffix = Suffix.Remove(0, Suffix.Length - 1)
            If Suffix = "1" Then
              Suffix = "st"
            ElseIf Suffix = "2" Then
              Suffix = "nd"
            ElseIf Suffix = "3" Then
              Suffix = "rd"
            Else
              Suffix = "th"
            End If
          End If
          Dim Start As String = Convert.ToString(AccessedNo) & Suffix
          Me.Instruction2.Text = "You are about to run Game Scorer for the " & Start & " time." & _
           ControlChars.Lf & ControlChars.Lf & "Once you have purchased Game Scorer " & _
           "you will be sent a Licence Code, via email, which should be entered below: -"
        End If
      End If
      Me.Instruction3.Text = "To purchase Game Scorer you will need a PayPal account, see www.paypal.com for details. From your PayPal account, please pay £10 to sales@shop.example."
      Me.Instruction4.Text = "If this is a problem, please email support@shop.example so that an alternative payment method can be found."
      Me.Instruction5.Text = "Please press the button below to go to the Game Scorer: -"
    Catch
      Abort("A system file is either missing or corrupted.")
    End Try
  End Sub
#End Region

#Region " Submit Licence Key "

  ''' <summary>
  ''' Compares the typed key with a fixed literal. On a match, it rewrites the control index file,
  ''' sets the shared flags and closes the dialog. Otherwise, it shows an error and leaves the form
  ''' open for another try.
  ''' </summary>
  Private Sub SubmitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubmitButton.Click
    Try
      If KeyCode.Text = "x5ksh2" Then
        Dim IndexFileName As String = RootFileDirectory & "ControlIndex.dat"
        ' OpenMode.Output creates or truncates the file, so any earlier content of the index file
        ' is replaced.
        Const IndexFileNumber As Integer = 1
        FileOpen(IndexFileNumber, IndexFileName, OpenMode.Output)

        'Write Title On 1st Line
        Dim ControlString As String = "This is the Account Index file for Game Scorer, version 1.x5ksh2."
        ' Each of the four lines goes through EncryptString before WriteLine, which writes it as a
        ' quoted VB data record on its own line.
        ControlString = EncryptString(ControlString)
        WriteLine(IndexFileNumber, ControlString)

        'Write Help Text On 2nd Line
        ControlString = "This file, along with all other data files, associated with Game Scorer are encrypted."
        ControlString = EncryptString(ControlString)
        WriteLine(IndexFileNumber, ControlString)

        'Write Hint Text On 3rd Line
        ControlString = "If you have managed to decode this and the other files, well done."
        ControlString = EncryptString(ControlString)
        WriteLine(IndexFileNumber, ControlString)

        'Write Mystery On 4th Line
        ControlString = "However, the purpose of this file will hopefully remain a mystery."
        ControlString = EncryptString(ControlString)
        WriteLine(IndexFileNumber, ControlString)

        ' The flags are set only after the file is closed. If any file step throws, they stay
        ' unchanged and Abort runs instead.
        FileClose(IndexFileNumber)
        ValidLicence = True
        SaveDisabled = False
        ' Setting DialogResult on a modal form closes it and returns OK to the caller.
        Me.DialogResult = DialogResult.OK
      Else
        Me.ErrorLabel.Text = "Sorry, but that is not a valid Licence Key."
      End If
    Catch
      Abort("A system file is either missing or corrupted.")
    End Try
  End Sub
#End Region

#Region " Access Purchase Website "

  Private Sub Purchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Purchase.Click
    Me.Explorer = New InternetExplorerClass
    Me.Explorer.Visible = True
    Me.Explorer.Navigate("http://www.paypal.com/")
  End Sub
#End Region

#Region " Return Back To Game Scorer "

  Private Sub ReturnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnBack.Click
    ' This also returns OK, so the caller cannot tell from DialogResult alone whether a key was
    ' accepted; only the submit path sets ValidLicence.
    Me.DialogResult = DialogResult.OK
  End Sub
#End Region

End Class
