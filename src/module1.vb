Imports System.Runtime.InteropServices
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
    ''' <summary>
    ''' Binds the ANSI HtmlHelp export, so help file paths are marshalled as ANSI strings.
    ''' </summary>
    <DllImport("hhctrl.ocx", EntryPoint:="HtmlHelpA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> Public Function HtmlHelp(ByVal hwndCaller As Integer, _
        <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pszFile As String, ByVal uCommand As Integer, ByVal dwData As Integer) As Integer
    End Function
#End Region

#Region "GPIB globals"
    ' The current board and device, set by Form1 and passed to the GPIB32Funcs calls.
    Public BD As Integer        ' board number that the board-level calls take
    ' Packed address that Send, Receive and the polls take: low byte primary, high byte
    ' secondary + 96, or 0 with no secondary.
    Public addr As Short
    Public dev As Short         ' current primary address
    Public RetMsg As String     ' error text built by gpiberr

    ''' <summary>
    ''' Puts the error text for a failed call in RetMsg: the label, ibsta in hex and iberr with
    ''' its GPIB error mnemonic.
    ''' </summary>
    Public Sub gpiberr(ByVal msg As String)
        Dim ErrName As String
        Select Case iberr
            Case 0 : ErrName = "EDVR"
            Case 1 : ErrName = "ECIC"
            Case 2 : ErrName = "ENOL"
            Case 3 : ErrName = "EADR"
            Case 4 : ErrName = "EARG"
            Case 5 : ErrName = "ESAC"
            Case 6 : ErrName = "EABO"
            Case 7 : ErrName = "ENEB"
            Case 8 : ErrName = "EDMA"
            Case 10 : ErrName = "EOIP"
            Case 11 : ErrName = "ECAP"
            Case 12 : ErrName = "EFSO"
            Case 14 : ErrName = "EBUS"
            Case 15 : ErrName = "ESTB"
            Case 16 : ErrName = "ESRQ"
            Case 20 : ErrName = "ETAB"
            Case Else : ErrName = "unknown"
        End Select
        RetMsg = msg & "  ibsta = &H" & Hex(ibsta) & "  iberr = " & iberr & " <" & ErrName & ">"
    End Sub
#End Region

End Module
