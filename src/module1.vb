Imports System.Runtime.InteropServices
''' <summary>
''' Binds the ANSI HtmlHelp export, so help file paths are marshalled as ANSI strings.
''' </summary>
Module Module1

#Region "Help file stuff"
    ' constants needed for help file
    Private Const HH_DISPLAY_TOPIC As Short = &H0S
    Private Const HH_SET_WIN_TYPE As Short = &H4S
    Private Const HH_GET_WIN_TYPE As Short = &H5S
    Private Const HH_GET_WIN_HANDLE As Short = &H6S
    Private Const HH_DISPLAY_TEXT_POPUP As Short = &HES
    ''' <summary>
    ''' With this command, dwData carries the topic's numeric context ID.
    ''' </summary>
    Private Const HH_HELP_CONTEXT As Short = &HFS
    Private Const HH_TP_HELP_CONTEXTMENU As Short = &H10S
    Private Const HH_TP_HELP_WM_HELP As Short = &H11S

    ' allows help file to be run from within program
    ' API for the CHM format command
    <DllImport("hhctrl.ocx", EntryPoint:="HtmlHelpA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> Public Function HtmlHelp(ByVal hwndCaller As Integer, _
        <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pszFile As String, ByVal uCommand As Integer, ByVal dwData As Integer) As Integer
    End Function
#End Region

End Module
