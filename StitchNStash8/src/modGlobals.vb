Module modGlobals

    'data file reference without extension
    Friend gsMaterialsData As String
    ''' <summary>
    ''' Holds the program's folder. The error log, the report folders and gsHelpHTML are all built
    ''' on it.
    ''' </summary>
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' Holds the full OS name, which is copied into every error report.
    ''' </summary>
    Friend gsWinVer As String = My.Computer.Info.OSFullName

    'form flagging and switching
    Friend gsFormFlag As String

    Friend gbEuroCurrency As Boolean
    Friend gsReportDocSave As String
    Friend gsReportDocLoad As String
    Friend gsReportName As String

    Friend gsStashType As String
    Friend gsReportPath As String

    Friend giReportType As Integer

    Friend gbResetArrowColor As Boolean
    Friend gbResetDividerColor As Boolean

    'switches for printing & displaying help
    Friend gbShowHelp As Boolean
    Friend gbShowMovies As Boolean
    Friend gbShowBorders As Boolean
    Friend gbPrintImages As Boolean

    'for confirmation messages
    Friend intMsgReturn As Integer

    'release
    Friend gbReleaseMode As Boolean

    'for printing only
    Friend gsFooter As String
    Friend gbLandscapeMode As Boolean

    'used to calculate from image to fullsize image form
    Friend giImageClicked As Integer

    'force update button on other forms
    Friend gbShowUpdate As Boolean

    Friend giGridItemsCount As Integer
    ''' <summary>
    ''' Upper bound 25 gives 26 slots, indices 0 to 25.
    ''' </summary>
    Friend gsGridItems(25) As String

    'registration
    Friend giLicenseID As Integer
    Friend gsLicensePW As String
    Friend gsErrMsg As String

    Friend gsFileExt As String
    Friend gsFilePath As String

    'welcome movie
    Friend giWelcomeFlag As Integer

    'free viewer option
    Friend gbRetailMode As Boolean

    ''' <summary>
    ''' Module fields initialise in declaration order, so this line must stay below gsSystemPath.
    ''' </summary>
    Friend gsHelpHTML As String = gsSystemPath & "\Contents\HTML\Help.html"

    Friend gbInternetConnection As Boolean


End Module
