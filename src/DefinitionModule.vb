''' <summary>
''' Holds the program-wide shared state: size limits, global flags and counters, and the structures
''' that describe seasons, events and report statistics. Seasons() is an array of SeasonDetails, and
''' each season keeps its player names in ten fixed fields plus an Events() array. Each EventDetail
''' stores one date, one location and ten player amounts, all as strings, so the ten-field layouts
''' line up with MaxPlayers = 10. ReportDetails keeps decimal figures for one player, such as total,
''' mean, median, mode, standard deviation, and box-plot hinges, whiskers and fences.
''' RootFileDirectory and AbortMessage are read by the abort form to load its icon, image and
''' message.
''' </summary>
Module DefinitionModule

    Public Const ValidLicenceKey As String = "x5ksh2"

    Public Const MaxSeasons As Integer = 50
    Public Const MaxEvents As Integer = 100
    Public Const MaxPlayers As Integer = 10
    Public Const MaxReportRows As Integer = 10
    Public Const MaxNewEvents As Integer = 5

    Public Const NoOfReports As Integer = 8

    Public GameMode, RootFileDirectory, AbortMessage As String

    'arrays containing all the information used
    Public Seasons() As SeasonDetails
    'variables used in the application
    Public AccessedNo, NoOfSeasons, ActiveSeasonNo, ReportNo, ReportRowDisplayed, UpdateRowDisplayed As Integer
    Public ValidLicence, PrinterInstalled, SaveDisabled, SeasonExists, ChangeMade, ChangeValid, LicenceButtonPressed As Boolean

    'Graphic used in Report selection menu
    Public GraphicsChart As Graphics

    Structure SeasonDetails
        Dim NoOfPlayers As Integer
        Dim NoOfEvents As Integer
        Dim UpdateEventDisplayed As Integer
        Dim ReportEventDisplayed As Integer
        Dim PlayersNames As PlayerName

        Dim Exists As Boolean

        Dim Title, Period As String
        Dim LogoImage As String
        Dim LogoOnOff As Char

        Dim Events() As EventDetail
    End Structure

    Structure PlayerName
        Dim Player1 As String
        Dim Player2 As String
        Dim Player3 As String
        Dim Player4 As String
        Dim Player5 As String
        Dim Player6 As String
        Dim Player7 As String
        Dim Player8 As String
        Dim Player9 As String
        Dim Player10 As String
    End Structure

    Structure EventDetail
        Dim EventDate As String
        Dim EventLocation As String
        Dim Player1Amount As String
        Dim Player2Amount As String
        Dim Player3Amount As String
        Dim Player4Amount As String
        Dim Player5Amount As String
        Dim Player6Amount As String
        Dim Player7Amount As String
        Dim Player8Amount As String
        Dim Player9Amount As String
        Dim Player10Amount As String
    End Structure

    Structure ReportDetails
        Dim PlayerName As String
        Dim PlayerAmounts() As Decimal
        Dim Total As Decimal
        Dim NoOfEvents As Decimal
        Dim Mean As Decimal
        Dim Median As Decimal
        Dim Mode As Decimal
        Dim Frequency As Integer
        Dim StandardDeviation As Decimal
        Dim WhiskerLower As Decimal
        Dim WhiskerUpper As Decimal
        Dim FenceLower As Decimal
        Dim FenceUpper As Decimal
        Dim HingeLower As Decimal
        Dim HingeUpper As Decimal
        Dim ClassIntervals() As Decimal
        Dim NoOfModes As Integer
        Dim ModalAmounts() As Decimal
        Dim ModalFrequencies() As Decimal

    End Structure

End Module
