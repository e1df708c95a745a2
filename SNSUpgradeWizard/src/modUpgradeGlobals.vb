' Holds process-wide state shared by the upgrade modules: the application folder, the OS name, the
' database connection string, the CustomBox button constants, and the settings and display
' structures that the field update and settings code read and fill.
Imports System.Data.SqlServerCe
Imports VB = Microsoft.VisualBasic
Module modUpgradeGlobals
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath
    Friend gsSNSPath As String
    Friend gsPathFROM As String
    Friend gsNewFilePath As String
    Friend gsOldFilePath As String
    Friend gsWinVer As String = My.Computer.Info.OSFullName
    Friend gbRetailMode As Boolean = False
    Friend intMsgReturn As Integer = 0
    Friend Const MsgBoxOk As Integer = 1
    Friend Const MsgBoxYesNo As Integer = 2
    Friend Const MsgBoxYesNoCancel As Integer = 3
    Friend Const MsgYes As Integer = 2
    Friend Const MsgNo As Integer = 1
    ''' <summary>
    ''' The connection string used by every database routine, so it must be assigned before any of
    ''' them runs.
    ''' </summary>
    Friend gsMaterialsData As String
    Friend udtGlobal As NewGlobalSetting
    Friend udtDisplay As NewDisplayRes
    Friend Structure NewDisplayRes
        Friend Width As Integer
        Friend Height As Integer
    End Structure

    Friend Structure NewGlobalSetting
        Friend Program As String
        Friend SkinName As String
        Friend ProgramTitle As String
        Friend LastOpenPath As String
        Friend WindowState As Integer
        Friend Upgraded As Boolean
        ''' <summary>
        ''' FieldUpdate writes defaults into these placement fields only when their Settings columns
        ''' are first added.
        ''' </summary>
        Friend formMainSize As Size
        Friend formMainPt As Point
        Friend formHelpSize As Size
        Friend formHelpPt As Point
        Friend formTextPt As Point
    End Structure

End Module
