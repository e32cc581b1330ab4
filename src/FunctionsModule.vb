Module FunctionsModule
    ''' <summary>
    ''' TrimStart and TrimEnd with no arguments remove all leading and trailing white space,
    ''' including tabs and line breaks, not only spaces. A Nothing argument throws.
    ''' </summary>
    Function StripSpaces(ByVal strField As String) As String
        'OBJECTIVE: To strip trailing and leading spaces off a string of text 

        Dim Result As String
        Result = strField  'CREATE A VARIABLE AND SET THE ORIGINAL STRING OF TEXT TO IT

        'REMOVE TRAILING AND LEADING SPACES
        Result = Result.TrimStart
        Result = Result.TrimEnd

        Return Result 'RETURN THE NEW STRING
    End Function

    ''' <summary>
    ''' Relies on the current culture writing the date, then a space, then the time, and keeps
    ''' everything before the first space. A string with no space gives a position of -1, which
    ''' Remove rejects with an exception.
    ''' </summary>
    Function DateOnly(ByVal DateAndTime As Date) As String
        'OBJECTIVE: To convert the date from a date and time format to just a date format
        Dim Position As Integer
        Dim NewDate As String

        'CONVERT DATE TO A STRING
        NewDate = Convert.ToString(DateAndTime)

        'INDEX OF LOCATION OF SPACE BETWEEN DATE AND TIME
        Position = NewDate.IndexOf(" ")

        'REMOVE TIME FROM STRING
        NewDate = NewDate.Remove(Position, NewDate.Length - Position)
        Return NewDate
    End Function

    ''' <summary>
    ''' Takes the amount as text, so a Decimal argument is converted with the current culture first.
    ''' Output has commas, exactly two cents digits cut short rather than rounded, parentheses for
    ''' negatives and no currency sign. Whole parts of up to seven digits are handled. Example:
    ''' "-1234.567" becomes "(1,234.56)".
    ''' </summary>
    Function ChangeToCashFormat(ByVal Amount As String) As String
        'OBJECTIVE: To convert the amount into a cash format ($#,###.##)

        Dim Result As String
        Result = Amount
        Dim FinalNumberFormat As String
        Dim FinalString As String
        Dim DollarsAndCents As String
        Dim Dollars As String
        Dim Cents As String
        Dim NumberCheck As Single
        Dim IsNegative As Boolean
        Dim i As Integer
        Dim Position As Integer

        'CHECK TO SEE IF THE NUMBER IS POSITIVE OR NEGATIVE
        NumberCheck = CType(Result, Single)
        ' Single is used only to test the sign; the sign itself is removed as the first character.
        If NumberCheck < 0 Then
            IsNegative = True
            Result = Result.Remove(0, 1)
        Else
            IsNegative = False
        End If

        'CHECK TO SEE IF THERE IS A DECIMAL PLACE
        Position = Result.IndexOf(".")

        'IF A DECIMAL PLACE EXISTS EXTRACT THE CENTS
        If Position >= 0 Then
            ' Cents are truncated or padded to two digits: "5.678" gives "67", "5.6" gives "60",
            ' and "5" gives "00".
            Cents = Result
            Cents = Cents.Remove(0, Position + 1)
            If Cents.Length > 2 Then       'IF 3 OR MORE PLACES AFTER THE DECIMAL ARE GIVEN CUT THE NUMBER DOWN TO ONLY 2
                Cents = Cents.Remove(2, Cents.Length - 2)
            ElseIf Cents.Length = 1 Then       'IF ONLY 1 NUMBER AFTER THE DECIMAL IS GIVEN THEN PLACE A 0 AFTER IT e.g., 5.6 CHANGES TO 5.60
                Cents = Cents + "0"
            End If
            Result = Result.Remove(Position, Result.Length - Position) 'REMOVE DECIMAL AND CENTS
        Else
            Cents = "00"                                               'SET CENTS TO "00" IF NO SUCH VALUE EXISTS
        End If

        Dim FigureFive As String
        Dim FigureFour As String
        Dim FigureThree As String
        Dim FigureTwo As String
        Dim FigureOne As String

        'CONVERT RIGHT HAND DIGIT INTO A?#,###.## VALUES
        Select Case Result.Length
            ' An amount such as ".5" has no whole digits and shows as "0.50".
            Case 0                          'IF THERE IS NO VALUE SET?#,###.## TO 0
                FigureOne = "0"
                FinalNumberFormat = FigureOne

            Case 1                          'IF THERE IS ONE DIGIT CHANGE IT TO A?#,###.## VALUE
                FigureOne = Result
                FinalNumberFormat = FigureOne

            Case 2                         'IF THERE ARE TWO DIGITS CHANGE THEM TO A?#,###.## VALUE
                ' Each Figure holds one digit, taken by removing the others; "42" gives FigureOne
                ' "2" and FigureTwo "4".
                FigureOne = Result.Remove(0, 1)
                FigureTwo = Result.Remove(1, 1)
                FinalNumberFormat = FigureTwo + FigureOne

            Case 3                         'IF THERE ARE THREE DIGITS CHANGE THEM TO A?#,###.## VALUE
                FigureOne = Result.Remove(0, 2)
                FigureTwo = Result.Remove(0, 1)
                FigureTwo = FigureTwo.Remove(1, 1)
                FigureThree = Result.Remove(1, 2)
                FinalNumberFormat = FigureThree + FigureTwo + FigureOne

            Case 4                          'IF THERE ARE FOUR DIGITS CHANGE THEM TO $1,234.56?#,###.## VALUES
                FigureOne = Result.Remove(0, 3)
                FigureTwo = Result.Remove(0, 2)
                FigureTwo = FigureTwo.Remove(1, 1)
                FigureThree = Result.Remove(0, 1)
                FigureThree = FigureThree.Remove(1, 2)
                FigureFour = Result.Remove(1, 3)
                ' "1234" becomes "1,234".
                FinalNumberFormat = FigureFour + "," + FigureThree + FigureTwo + FigureOne

            Case 5                          'IF THERE ARE FIVE DIGITS CHANGE THEM TO A?#,###.## VALUE
                FigureOne = Result.Remove(0, 4)
                FigureTwo = Result.Remove(0, 3)
                FigureTwo = FigureTwo.Remove(1, 1)
                FigureThree = Result.Remove(0, 2)
                FigureThree = FigureThree.Remove(1, 2)
                FigureFour = Result.Remove(0, 1)
                FigureFour = FigureFour.Remove(1, 3)
                FigureFive = Result.Remove(1, 4)
                FinalNumberFormat = FigureFive + FigureFour + "," + FigureThree + FigureTwo + FigureOne

            Case 6                          'IF THERE ARE SIX DIGITS CHANGE THEM TO A?#,###.## VALUE
                FigureOne = Result.Remove(0, 5)
                FigureTwo = Result.Remove(0, 4)
                FigureTwo = FigureTwo.Remove(1, 1)
                FigureThree = Result.Remove(0, 3)
                FigureThree = FigureThree.Remove(1, 2)
                FigureFour = Result.Remove(0, 2)
                FigureFour = FigureFour.Remove(1, 3)
                FigureFive = Result.Remove(0, 1)
                FigureFive = FigureFive.Remove(1, 4)
                Dim FigureSix As String
                FigureSix = Result.Remove(1, 5)
                FinalNumberFormat = FigureSix + FigureFive + FigureFour + "," + FigureThree + FigureTwo + FigureOne

            Case 7
                FigureOne = Result.Remove(0, 6)
                FigureTwo = Result.Remove(0, 5)
                FigureTwo = FigureTwo.Remove(1, 1)
                FigureThree = Result.Remove(0, 4)
                FigureThree = FigureThree.Remove(1, 2)
                FigureFour = Result.Remove(0, 3)
                FigureFour = FigureFour.Remove(1, 3)
                FigureFive = Result.Remove(0, 2)
                FigureFive = FigureFive.Remove(1, 4)
                Dim FigureSix As String
                FigureSix = Result.Remove(0, 1)
                FigureSix = FigureSix.Remove(1, 5)
                Dim FigureSeven As String
                FigureSeven = Result.Remove(1, 6)
                ' "1234567" becomes "1,234,567".
                FinalNumberFormat = FigureSeven + "," + FigureSix + FigureFive + FigureFour + "," + FigureThree + FigureTwo + FigureOne
        End Select

        FinalString = ""

        'ADD DOLLARS AND CENTS TOGETHER, IF NEGATIVE ADD BRACKETS OTHERWISE LEAVE BARE
        If IsNegative = True Then
            DollarsAndCents = "(" + FinalNumberFormat + "." + Cents + ")"
        Else
            DollarsAndCents = FinalNumberFormat + "." + Cents
        End If

        'IF THE NUMBER IS SMALLER THEN 12 CHARACTERS LONG PUT ENOUGH LEADING SPACES IN FRONT TO MAKE IT 12 CHARACTERS LONG
        Dim j As Integer

        ' Padding adds two spaces for each character short of 12: "12.50" is 5 long, so 7 × 2 = 14
        ' spaces go in front.
        If DollarsAndCents.Length < 12 Then
            For j = 1 To 12 - DollarsAndCents.Length
                FinalString = FinalString + "  "
            Next j
        End If

        FinalString = FinalString + DollarsAndCents

        Return FinalString
    End Function

    ''' <summary>
    ''' Zero returns True, set before the guard. For odd numbers the halving leaves a fraction: 7 /
    ''' 2 = 3.5, Int gives 3, remainder 0.5. For negatives Int rounds down: -3 / 2 = -1.5, Int gives
    ''' -2, remainder 0.5, so still odd.
    ''' </summary>
    Function NumberIsEven(ByVal Number As Integer) As Boolean
        'INITIALIZATIONS
        Dim Remainder As Decimal
        Dim DivisionAnswer As Decimal
        Dim DivisionByTwo As Integer
        Dim Even As Boolean

        'SET EVEN TO TRUE FOR ZERO, OTHERWISE FALSE
        Even = (Number = 0)

        'IF NUMBER IS EVEN RETURN TRUE
        If Not Number = 0 Then

            'DIVIDE THE NUMBER BY TWO AND FIND THE REMAINDER
            DivisionAnswer = Number / 2
            DivisionByTwo = Int(DivisionAnswer)
            Remainder = DivisionAnswer - DivisionByTwo
            If Remainder = 0 Then
                Even = True
            End If
        End If

        'RETURN THE RESULT
        Return Even
    End Function

End Module
