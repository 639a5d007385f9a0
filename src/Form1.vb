' Drives a GPIB bus by hand from a Windows form through the GPIB32Funcs driver calls. It finds a
' controller board and resets the bus, lists the listening devices, and lets the user send
' commands, read replies, poll, clear, trigger and switch devices between local and remote. Most
' driver calls are followed by a test of the error bit &H8000 in ibsta, which goes to gpiberr and
' the error box. Shared fields tie the handlers together: FoundFlg and addr are set by FindLstn or
' Set and checked by most device buttons, Devlist feeds the polling buttons, and vtmo holds the
' timeout code. Timer1_Tick repeats the *IDN? or command test while its flags are set, and most
' handlers end by refreshing the bus-line labels.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form
    Private CmdString As String
    Private SPACE80S As String
    Private OutFlag As Short
    Public NL As String
    Public Msg_Format As String
    Public Cmd As String
    ''' <summary>
    ''' Ctlraddr is the board's own primary address, which the FindLstn search list leaves out.
    ''' Device holds the device address as typed or found (a primary address, or
    ''' primary*100+secondary) and is used mostly in status messages.
    ''' </summary>
    Public FirstTimeFlg As Short, Setpointoff As Short, Ctlraddr As Integer, Device As Short
    ''' <summary>
    ''' bud is the board descriptor and ud the device descriptor opened by ibdev. vtmo is the
    ''' timeout code chosen by the radio buttons (9 to 13, or 0 for none); the polls that shorten
    ''' the timeout put it back afterwards.
    ''' </summary>
    Public Er As Long, bud As Long, ud As Long, eos As Long, vtmo As Long
    Public Testnum As Short
    ''' <summary>
    ''' IDNTestFlg and CMDloopFlg switch the two repeating tests in Timer1_Tick on and off. When
    ''' TestHalt is 1, both tests pause after a failed send or read until a start button clears it.
    ''' LpCount counts the ticks that did work.
    ''' </summary>
    Public IDNTestFlg As Short, CMDloopFlg As Short, LpCount As Long, TestHalt As Short
    ''' <summary>
    ''' FoundFlg is 1 once a device address is usable and gates most device buttons. founddev is
    ''' that address in its displayed form, and FoundNum is how many entries FindLstn put in
    ''' Devlist.
    ''' </summary>
    Public founddev As Long, FoundFlg As Short, FoundNum As Short
    ''' <summary>
    ''' Devlist holds the driver-format addresses returned by FindLstn, ended by -1 at index
    ''' FoundNum. resplist receives AllSpoll's status bytes in the same order. addrlist is the
    ''' -1-terminated list of candidate addresses to search.
    ''' </summary>
    Private Devlist(64) As Short, resplist(64) As Short, addrlist(32) As Short
    Private alist(1) As Integer
    Private Revdate As String = "03-15-2016"
    Public Firstflg As Short
    Private Const winPictureBox As Integer = 2016002
    Private Const winCommandButton As Integer = 2007557
    Dim Outbuf As String, Inbuf As String

    Private Sub Form1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.DoubleClick

    End Sub
    ''' <summary>
    ''' Busy-waits delaytime seconds by polling the Timer clock, so the UI thread does nothing else
    ''' in the meantime.
    ''' </summary>
    Private Sub Tdelay(ByRef delaytime As Double)
        Dim StartTime As Double

        StartTime = VB.DateAndTime.Timer
        Do While VB.DateAndTime.Timer < StartTime + delaytime 'runs for a delay time set by delaytime in seconds
        Loop
    End Sub
    ''' <summary>
    ''' Reads the current bus line states from the board and shows each asserted line's label in
    ''' dark red and all other labels in gray.
    ''' </summary>
    Sub GPIBSignals()
        Dim a As Integer
        ' All labels are greyed first, so a line that has dropped since the last refresh no longer
        ' shows as asserted.
        lblEOI.Enabled = False
        lblEOI.ForeColor = System.Drawing.Color.Gray
        lblATN.Enabled = False
        lblATN.ForeColor = System.Drawing.Color.Gray
        lblSRQ.Enabled = False
        lblSRQ.ForeColor = System.Drawing.Color.Gray
        lblREN.Enabled = False
        lblREN.ForeColor = System.Drawing.Color.Gray
        lblIFC.Enabled = False
        lblIFC.ForeColor = System.Drawing.Color.Gray
        lblNRFD.Enabled = False
        lblNRFD.ForeColor = System.Drawing.Color.Gray
        lblNDAC.Enabled = False
        lblNDAC.ForeColor = System.Drawing.Color.Gray
        lblDAV.Enabled = False
        lblDAV.ForeColor = System.Drawing.Color.Gray
        GPIB32Funcs.iblines(bud, a)
        ' Each mask pairs a bit in the low byte with the same bit in the high byte, and a label
        ' lights only when both are set. In the iblines result the low byte marks the lines the
        ' board can monitor and the high byte their state, so &H8080 needs both the EOI monitor
        ' bit and the EOI state bit.
        If (a And &H8080) = &H8080 Then
            lblEOI.Enabled = True
            lblEOI.ForeColor = Color.DarkRed
        End If
        If (a And &H4040) = &H4040 Then
            lblATN.Enabled = True
            lblATN.ForeColor = Color.DarkRed
        End If
        If (a And &H2020) = &H2020 Then
            lblSRQ.Enabled = True
            lblSRQ.ForeColor = Color.DarkRed
        End If
        If (a And &H1010) = &H1010 Then
            lblREN.Enabled = True
            lblREN.ForeColor = Color.DarkRed
        End If
        If (a And &H808) = &H808 Then
            lblIFC.Enabled = True
            lblIFC.ForeColor = Color.DarkRed
        End If
        If (a And &H404) = &H404 Then
            lblNRFD.Enabled = True
            lblNRFD.ForeColor = Color.DarkRed
        End If
        If (a And &H202) = &H202 Then
            lblNDAC.Enabled = True
            lblNDAC.ForeColor = Color.DarkRed
        End If
        If (a And &H101) = &H101 Then
            lblDAV.Enabled = True
            lblDAV.ForeColor = Color.DarkRed
        End If
    End Sub

    Private Sub ckRen_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ckRen.CheckStateChanged
        alist(1) = -1
        ' Checked asserts REN through the board descriptor and unchecked releases it. The handler
        ' runs whenever CheckState changes, including changes made in code by Form1_Load.
        If ckRen.CheckState = CheckState.Checked Then
            GPIB32Funcs.ibsre(bud, 1)   'Set REN line to true state
            txtResults.Text = "REN Asserted"
        Else
            GPIB32Funcs.ibsre(bud, 0)   'Set REN line to false state
            txtResults.Text = "REN deasserted"
        End If
        If (ibsta And &H8000) Then
            Call gpiberr("ibsre Error")
            txtError.Text = RetMsg
            txtError.Visible = True
        Else
            txtError.Visible = False
        End If
        GPIBSignals()
    End Sub
    Private Sub cmdAllPoll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAllPoll.Click
        Dim LL As String, n As Short, Separator As String
        Separator = ""
        combCmd.Text = ""
        ' Both a selected device and a FindLstn list are needed. Set alone makes FoundFlg 1 but
        ' does not touch Devlist, and Devlist(0) = -1 means FindLstn ended the list with nothing
        ' in it.
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
            GoTo AllPollExit
        ElseIf Devlist(0) = -1 Then   'If Devlist is empty
            txtResults.Text = "Device list empty. Use Findlstn to create a device list"
            txtError.Visible = False
            Beep()
            GoTo AllPollExit
        End If
        txtResults.Text = "All Serial Poll: Polling All devices"
        ' The board timeout drops to code 9 (the 100ms setting) so a device that does not answer
        ' fails quickly. Both the success and error paths pass AllPollDone, which puts vtmo back;
        ' the early exits skip it because nothing was changed yet.
        GPIB32Funcs.ibtmo(bud, 9)
        GPIB32Funcs.AllSpoll(BD, Devlist, resplist) 'Returns a list of SPoll bytes
        If (ibsta And &H8000) Then
            Call gpiberr("AllSpoll error")
            txtError.Text = RetMsg
            txtError.Visible = True
            GoTo AllPollDone
        End If
        LL = ""
        ' Builds pairs of address and status byte. With Devlist 5, 7 and resplist 0, 64 the text
        ' is 'Inst 5, 0; Inst 7, 64': Str puts a leading space before each positive number, and
        ' Separator is empty only before the first pair.
        If FoundNum > 1 Then
            For n = 0 To FoundNum - 1 Step 1
                LL = LL + Separator + "Inst" + Str(Devlist(n)) + "," + Str(resplist(n))
                Separator = "; "
            Next n
            txtResults.Text = "All Serial Poll: Responses = " + LL
        ElseIf FoundNum = 1 Then
            LL = "Inst" + Str(Devlist(0)) + "," + Str(resplist(0))
            txtResults.Text = "All Serial Poll: Response = " + LL
        Else
            Beep()
            txtResults.Text = "All Serial Poll: No responses returned"
        End If
AllPollDone:
        GPIB32Funcs.ibtmo(bud, vtmo) 'Restore original timeout
AllPollExit:
        GPIBSignals()
    End Sub
    Private Sub cmdCLS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCLS.Click
        Dim cmdstr As String

        txtError.Visible = False
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
            GoTo CLSDone
        End If
        cmdstr = "*CLS"
        txtResults.Text = ""
        combCmd.Text = ""

        ' The command gets the CR or LF terminator chosen by the checkboxes; the CR/LF handlers
        ' keep at most one of them checked.
        If ckCR.CheckState = CheckState.Checked Then
            cmdstr = cmdstr + vbCr
        End If

        If ckLF.CheckState = CheckState.Checked Then
            cmdstr = cmdstr + vbLf
        End If

        GPIB32Funcs.Send(BD, addr, cmdstr, 2) 'Send command to device
        If (ibsta And &H8000) Then
            Call gpiberr("Send error")
            txtError.Text = RetMsg
            txtError.Visible = True
        Else
            txtError.Visible = False
            txtResults.Text = "*CLS sent to device" + Str(Device)
        End If
CLSDone:
        GPIBSignals()
    End Sub
    Private Sub cmdCmdtst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCmdtst.Click

        ' The loop itself runs in Timer1_Tick. This handler only checks the command box and sets
        ' the flag, and it clears TestHalt so a loop halted by an earlier error starts again.
        If combCmd.Text = "" Then
            Beep()
            txtResults.Text = "No command specified.  Enter a command before starting the Command Loop"
            GoTo CMDDone
        End If
        CMDloopFlg = 1
        TestHalt = 0
        cmdCmdtst.Enabled = False
        cmdCmdtstoff.Enabled = True
CMDDone:
        GPIBSignals()
    End Sub
    Private Sub cmdCMDtstoff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCmdtstoff.Click
        CMDloopFlg = 0
        cmdCmdtst.Enabled = True
        cmdCmdtstoff.Enabled = False
        ' The counters are cleared only when the other test is also off, because both tests share
        ' txtCount and LpCount.
        If CMDloopFlg = 0 And IDNTestFlg = 0 Then
            txtCount.Visible = False
            lblCount.Visible = False
            LpCount = 0
            TestHalt = 0
        End If
        GPIBSignals()
    End Sub
    Private Sub cmdDevClr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDevClr.Click
        txtError.Visible = False
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
            GoTo DevClrDone
        End If
        combCmd.Text = ""
        ' DevClear takes addr in the driver's encoded form, so a secondary address chosen through
        ' Set is included.
        GPIB32Funcs.DevClear(BD, addr) 'Send device clear to device addr
        If (ibsta And &H8000) Then
            Call gpiberr("DevCLr Error")
            txtError.Text = RetMsg
            txtError.Visible = True
        Else
            txtError.Visible = False
            txtResults.Text = "Selected Device Clear sent to device" + Str(Device)
        End If
DevClrDone:
        GPIBSignals()
    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        End

    End Sub
    ''' <summary>
    ''' Searches the bus for listeners, shows their addresses and makes the first one the current
    ''' device. Form1_Load and a board change also call it directly, and they rely on it to leave
    ''' FoundFlg, founddev, FoundNum, Devlist and addr matching each other.
    ''' </summary>
    Private Sub cmdFindLstn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFindLstn.Click
        Dim I As Short, adrs As String, addrv As Short
        Dim Primary_address As Short
        Dim Sadr As Short, FoundDevAddr As Short
        Dim num_addrs As Short
        txtError.Visible = False
        combCmd.Text = ""
        adrs = ""
        num_addrs = 32
        addrv = 0
        txtResults.Text = "FindLstn: Wait while looking for devices"
        ' Refresh paints the wait message before the blocking driver search begins.
        txtResults.Refresh()
        ' Builds the candidate primary addresses 0 to 30 without the controller's own. With
        ' Ctlraddr 0 the list is 1 to 30; with Ctlraddr 5 it is 0 to 4 then 6 to 30. In both cases
        ' there are 30 entries at indexes 0 to 29.
        If Ctlraddr = 0 Then
            For I = 0 To 29
                addrlist(I) = I + 1
            Next
        Else
            For I = 0 To Ctlraddr - 1
                addrlist(I) = I
            Next
            For I = Ctlraddr To 29
                addrlist(I) = I + 1
            Next
        End If
        ' -1 ends the search list after its 30 entries.
        addrlist(30) = -1
        ' num_addrs caps how many results FindLstn may store in Devlist; ibcnt afterwards gives
        ' how many it found.
        GPIB32Funcs.FindLstn(BD, addrlist, Devlist, num_addrs)
        If (ibsta And &H8000) Then
            ' ETAB (20): more listeners than the list holds; EBUS (14): no devices on the bus. The
            ' list is shown as found; any other error is reported.
            If (iberr = 20) Or (iberr = 14) Then
                GoTo FindLstnCont
            End If
            Call gpiberr("FindLstn error")
            txtError.Text = RetMsg
            txtError.Visible = True
            GoTo FindLstnCont1
        End If
FindLstnCont:
        adrs = ""
        For I = 0 To GPIB32Funcs.ibcnt - 1
            ' Values above &H6000 carry a secondary address in the high byte, stored as secondary
            ' + 96. For 25868: Sadr = 101, Primary_address = 12, FoundDevAddr = 12*100 + 5 = 1205,
            ' the same form Set accepts.
            If (Devlist(I) > &H6000) Then
                Sadr = VB.Int(Devlist(I) / 256)
                Primary_address = Devlist(I) - (Sadr * 256)
                FoundDevAddr = (Primary_address * 100) + (Sadr - 96)
                adrs = adrs + Str(FoundDevAddr) + " "
                ' Only the first listener becomes the current device. Its raw driver value goes to
                ' addrv, which is copied to addr at the end.
                If I = 0 Then
                    founddev = FoundDevAddr
                    addrv = Devlist(I)
                    FoundFlg = 1
                End If
            Else
                adrs = adrs + Str(Devlist(I)) + " "
                If I = 0 Then
                    founddev = Devlist(I)
                    addrv = Devlist(I)
                    Primary_address = Devlist(I)
                    FoundFlg = 1
                End If
            End If
            ' With ibcnt 0 the loop body never runs, so Case 0 below clears FoundNum.
            FoundNum = GPIB32Funcs.ibcnt
        Next I
        ' Only a single listener gets a device descriptor opened here. With several, the user must
        ' pick one and press Set.
        Select Case GPIB32Funcs.ibcnt
            Case Is > 63
                Beep()
                txtError.Text = "Found " + Str(FoundNum) + " devices, check system and retry"
                txtError.Visible = True
                txtResults.Text = "FindLstn: Found" + Str(GPIB32Funcs.ibcnt) + " devices at addresses = " + adrs
                txtResults.Text = txtResults.Text + NL + "CAUTION - Not all found devices listed - Check system and retry."
            Case Is > 1
                txtResults.Text = "FindLstn: Found" + Str(GPIB32Funcs.ibcnt) + " devices at addresses = " + adrs
                txtResults.Text = txtResults.Text + NL + "Multiple devices found!" + NL + "Enter the correct device address and press the SET button."
            Case 1
                txtResults.Text = "FindLstn: Found" + Str(GPIB32Funcs.ibcnt) + " device at address = " + adrs
                ' The previous descriptor is taken offline before ibdev opens a new one for the
                ' found address, using the current timeout vtmo and eos.
                If Not ud = 0 Then GPIB32Funcs.ibonl(ud, 0)
                ud = GPIB32Funcs.ibdev(BD, Primary_address, Sadr, vtmo, 1, eos, ud)
            Case 0
                Beep()
                txtResults.Text = "FindLstn: No devices found"
                FoundFlg = 0
                founddev = 0
                FoundNum = 0
            Case Else
                Beep()
                txtResults.Text = "FindLstn: Undetermined results - GPIB32Funcs.ibcnt = " + Str(GPIB32Funcs.ibcnt)
                FoundFlg = 0
                founddev = 0
        End Select

        ' The -1 at index FoundNum ends the list for AllSpoll and FindRQS. The error path jumps
        ' past this line.
        Devlist(FoundNum) = -1 'Terminate address list
FindLstnCont1:
        ' Every path reaches this point. addr is taken from addrv, which stays 0 when no listener
        ' was recorded.
        txtAddr.Text = CStr(founddev)
        addr = addrv
        GPIBSignals()
    End Sub
    Private Sub cmdFindRQS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFindRQS.Click
        Dim Is_Asserted As Short, RtnSpStr As Short
        txtError.Visible = False
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
            GoTo CheckDone
        ElseIf Devlist(0) = -1 Then   'If Devlist is empty
            txtResults.Text = "Device list empty. Use Findlstn to create a device list"
            txtError.Visible = False
            Beep()
            GoTo CheckDone
        End If

        ' The poll runs only while SRQ is asserted. Otherwise no device is polled and the timeout
        ' is left as it was.
        GPIB32Funcs.TestSRQ(BD, Is_Asserted)
        If Is_Asserted = 0 Then
            Beep()
            txtResults.Text = "FindRQS: SRQ not asserted - no devices polled"
            GoTo CheckDone
        End If

        ' This is the same short code-9 timeout as All Poll. FindRQSDone puts vtmo back whether
        ' the poll failed or not, and an empty found list also goes through it.
        GPIB32Funcs.ibtmo(bud, 9)
        If FoundNum = 0 Then
            txtResults.Text = "FindRQS:No found devices to be polled"
            GoTo FindRQSDone
        End If

        txtResults.Text = "FindRQS:Wait while polling devices"
        txtResults.Refresh()

        ' ibcnt is cleared because FindRQS reports in it the Devlist index of the device that
        ' requested service, which the success message then looks up.
        GPIB32Funcs.ibcnt = 0
        GPIB32Funcs.FindRQS(BD, Devlist, RtnSpStr)               'Call FindRQS driver function
        If (ibsta And &H8000) Then
            Call gpiberr("FindRQS Error")
            txtError.Text = RetMsg
            txtError.Visible = True
            txtResults.Text = ""
        Else
            txtResults.Text = "FindRQS: Device found at address " + Str(Devlist(GPIB32Funcs.ibcnt)) + " with SPoll response = " + Str(RtnSpStr)
        End If
FindRQSDone:
        GPIB32Funcs.ibtmo(bud, vtmo)
CheckDone:
        GPIBSignals()
    End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        ' Opens the help file found in the program's own folder through the shell.
        System.Diagnostics.Process.Start(Application.StartupPath & "\GPIBkybd.chm")
    End Sub
    Private Sub cmdIDNtst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIDNtst.Click
        ' Fills the command box and arms the *IDN? loop that Timer1_Tick carries out. TestHalt is
        ' cleared so a loop halted by an error resumes.
        combCmd.Text = "*idn?"
        IDNTestFlg = 1
        TestHalt = 0
        cmdIDNtst.Enabled = False
        cmdIDNtstoff.Enabled = True
    End Sub
    Private Sub cmdIDNtstoff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIDNtstoff.Click
        IDNTestFlg = 0
        cmdIDNtst.Enabled = True
        cmdIDNtstoff.Enabled = False
        If CMDloopFlg = 0 And IDNTestFlg = 0 Then
            txtCount.Visible = False
            lblCount.Visible = False
            LpCount = 0
            TestHalt = 0
        End If
        GPIBSignals()
    End Sub
    Private Sub cmdIFC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIFC.Click
        txtError.Visible = False
        combCmd.Text = ""
        GPIB32Funcs.SendIFC(BD)
        If (ibsta And &H8000) Then
            Call gpiberr("SendIFC Error")
            txtError.Text = RetMsg
            txtError.Visible = True
            GoTo SendIFCDone
        End If
        txtError.Visible = False
        txtResults.Text = "Interface Clear sent"
        ' After IFC the REN line is set again from the checkbox. CheckState Unchecked is 0 and
        ' Checked is 1, which match ibsre's off and on.
        GPIB32Funcs.ibsre(bud, ckRen.CheckState)

SendIFCDone:
        ' Both repeating tests stop on every path, even when IFC failed.
        IDNTestFlg = 0
        cmdIDNtst.Enabled = True
        cmdIDNtstoff.Enabled = False
        CMDloopFlg = 0
        cmdCmdtst.Enabled = True
        cmdCmdtstoff.Enabled = False
        txtCount.Visible = False
        lblCount.Visible = False
        GPIBSignals()
    End Sub
    Private Sub cmdIOloop_Click()
        ' Only sets the command-loop flag that Timer1_Tick reads; this routine has no Handles
        ' clause.
        CMDloopFlg = 1
    End Sub
    Private Sub cmdIOloopoff_Click()
        CMDloopFlg = 0
        If CMDloopFlg = 0 And IDNTestFlg = 0 Then
            txtCount.Visible = False
            lblCount.Visible = False
            LpCount = 0
        End If
        GPIBSignals()
    End Sub
    Private Sub cmdRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRead.Click
        Dim RdStrF As String
        Dim I As Short, KK As Short, J As Short, EndByt As Short
        Dim tmon As Short

        ' Reads one reply from addr and shows it. The button, cmdSend_Click and Timer1_Tick all
        ' call this routine, and a read error sets TestHalt so the timer loops stop.
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
            GoTo ReadDone
        End If
        txtError.Visible = False
        tmon = 0
        ' 256 is not a byte value, so no data character ends the read. 13 or 10 make it stop at a
        ' CR or LF. The CR box wins if both are checked, though their handlers keep only one
        ' checked.
        EndByt = 256
        If ckCRTerm.CheckState = CheckState.Checked Then
            EndByt = 13
        ElseIf ckLFTerm.CheckState = CheckState.Checked Then
            EndByt = 10
        End If
        ' Receive fills this preset buffer, and RTrim below removes the spaces left after the
        ' reply.
        RdStrF = Space(256) 'Build string of spaces for receiving
        GPIB32Funcs.Receive(BD, addr, RdStrF, EndByt)  'Input device response string
        If (ibsta And &H8000) Then
            Call gpiberr("Receive Error")
            txtError.Text = RetMsg
            txtError.Visible = True
            TestHalt = 1
            GoTo ReadDone
        End If

        ' Each NUL becomes '*' in place, so the length stays the same: 'ab' NUL 'c' (length 4, J =
        ' 3) becomes 'ab' + '*' + 'c'. tmon records the change for the note added below.
        If InStr(RdStrF, vbNullChar) <> 0 Then 'Check for NULL characters in response , none expected
            Do While InStr(RdStrF, vbNullChar) <> 0
                KK = Len(RdStrF)
                J = InStr(RdStrF, vbNullChar)
                RdStrF = VB.Left(RdStrF, J - 1) + "*" + VB.Right(RdStrF, KK - J)
                tmon = 1
            Loop
        End If
        If ckDispAll.CheckState = CheckState.Unchecked Then 'Strip CR, LF or CRLF terminators
            ' Cuts the text at the first CR, or if there is none at the first LF, so '1.23' CR LF
            ' becomes '1.23'. Anything after the terminator is dropped as well.
            I = InStr(RdStrF, vbCr)
            If I <> 0 Then
                RdStrF = VB.Left(RdStrF, I - 1)
            Else
                I = InStr(RdStrF, vbLf)
                If I <> 0 Then RdStrF = VB.Left(RdStrF, I - 1)
            End If
        Else
            ' Every CR is shown as <cr> and every LF as <lf>. Each replacement makes the string 3
            ' characters longer, so KK is taken again before each one.
            Do While InStr(RdStrF, vbCr) <> 0   'Replace CR with <cr> or LF with <lf>
                KK = Len(RdStrF)
                J = InStr(RdStrF, vbCr)
                ' With J = 1 there is nothing to the left, so only the tail follows the marker.
                If J = 1 Then
                    RdStrF = "<cr>" + VB.Right(RdStrF, KK - J)
                Else
                    RdStrF = VB.Left(RdStrF, J - 1) + "<cr>" + VB.Right(RdStrF, KK - J)
                End If
            Loop
            Do While InStr(RdStrF, vbLf) <> 0
                KK = Len(RdStrF)
                J = InStr(RdStrF, vbLf)
                If J = 1 Then
                    RdStrF = "<lf>" + VB.Right(RdStrF, KK - J)
                Else
                    RdStrF = VB.Left(RdStrF, J - 1) + "<lf>" + VB.Right(RdStrF, KK - J)
                End If
            Loop
        End If

        txtError.Visible = False
        txtResults.Text = RTrim(RdStrF)
        If ckByteCnt.CheckState = CheckState.Checked Then
            ' ibcntl still holds the count from Receive, because no driver call runs between the
            ' two.
            txtResults.Text = txtResults.Text + NL + "Byte count= " + Str(ibcntl)
        End If
        If tmon Then
            txtResults.Text = txtResults.Text + NL + "Null found and converted to '*'"
        End If
ReadDone:
        GPIBSignals()

    End Sub
    Private Sub cmdRST_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRST.Click
        Dim cmdstr As String
        txtError.Visible = False
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
            GoTo RSTDone
        End If

        cmdstr = "*RST"

        txtResults.Text = ""
        combCmd.Text = ""

        If ckCR.CheckState = CheckState.Checked Then
            cmdstr = cmdstr + vbCr
        End If

        If ckLF.CheckState = CheckState.Checked Then
            cmdstr = cmdstr + vbLf
        End If

        GPIB32Funcs.Send(BD, addr, cmdstr, 2) 'Send command to device
        If (ibsta And &H8000) Then
            Call gpiberr("Send error")
            txtError.Text = RetMsg
            txtError.Visible = True
        Else
            txtError.Visible = False
            txtResults.Text = "*RST sent to device" + Str(Device)
        End If
RSTDone:
        GPIBSignals()
    End Sub
    'Routine checks to see if a command has to be sent the does so and tries to get a response
    Private Sub cmdSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSend.Click
        Dim cmdstr As String
        txtError.Visible = False

        ' The text is read before the FoundFlg check, so the terminator added below is the only
        ' change made to it.
        cmdstr = combCmd.Text

        txtResults.Text = ""
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
            GoTo SendDone
        End If

        If ckCR.CheckState = CheckState.Checked Then
            cmdstr = cmdstr + vbCr
        End If

        If ckLF.CheckState = CheckState.Checked Then
            cmdstr = cmdstr + vbLf
        End If

        GPIB32Funcs.Send(BD, addr, cmdstr, 2) 'Send command to device
        If (ibsta And &H8000) Then
            Call gpiberr("Send error")
            txtError.Text = RetMsg
            txtError.Visible = True
        Else
            txtError.Visible = False
            ' Any '?' in the text triggers the read. For example, '*idn?' is sent and then read
            ' back through cmdRead_Click, whose reply replaces the 'Send String' message.
            If ckAutoQuery.CheckState = CheckState.Checked And InStr(cmdstr, "?") <> 0 Then
                cmdRead_Click(cmdRead, New System.EventArgs())
            Else
                txtResults.Text = "Send String => " + cmdstr
            End If

        End If
SendDone:
        GPIBSignals()

    End Sub
    Private Sub cmdSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSet.Click
        Dim NewDev As Integer, Primary_address As Short, Secondary_address As Short
        Dim lsd As Short, IsListener As Short
        txtError.Visible = False   'Close error box
        ' Val reads the leading number, so '1205' gives 1205 and '12abc' gives 12. Text after the
        ' digits is ignored.
        NewDev = VB.Val(txtAddr.Text)
        If NewDev = Ctlraddr Then
            Beep()
            txtResults.Text = "New Device address same as Controller's address,  please reenter"
            GoTo SetDone
        End If
        ' FoundFlg is cleared before the checks, so a failed Set leaves the device buttons
        ' refusing to act until a Set or FindLstn succeeds.
        FoundFlg = 0
        ' A numeric range check; the last two digits, the secondary address, are at most 30. The
        ' digit count below decides how the text is split.
        If NewDev >= 100 And NewDev <= 3030 And NewDev Mod 100 <= 30 Then
            If Not ud = 0 Then GPIB32Funcs.ibonl(ud, 0)
            lsd = Len(txtAddr.Text)
            ' The text length decides how it is split. '305' gives primary 3 and secondary 5 + 96
            ' = 101, so addr = 101*256 + 3 = 25859; '1205' gives primary 12, secondary 101 and
            ' addr 25868. Any other length, such as text with spaces, is rejected.
            If lsd = 3 Then
                Primary_address = VB.Val(VB.Left(txtAddr.Text, 1))
                Secondary_address = VB.Val(Mid(txtAddr.Text, 2, 2)) + 96
                addr = Secondary_address * 256 + Primary_address
            ElseIf lsd = 4 Then
                Primary_address = VB.Val(VB.Left(txtAddr.Text, 2))
                Secondary_address = VB.Val(Mid(txtAddr.Text, 3, 2)) + 96
                addr = Secondary_address * 256 + Primary_address
            Else
                txtError.Text = "Length of address is out of range, reenter"
                txtError.Visible = True
                GoTo SetDone
            End If
        ElseIf NewDev >= 0 And NewDev <= 30 Then
            If Not ud = 0 Then GPIB32Funcs.ibonl(ud, 0)
            Primary_address = VB.Val(txtAddr.Text)
            Secondary_address = 0
            addr = Primary_address
        Else
            Beep()
            txtResults.Text = "Device Address outside of 0 to 30 or 100 to 3030 range, please reenter"
            GoTo SetDone
        End If
        Device = VB.Val(txtAddr.Text)
        GPIB32Funcs.ibdev(BD, Primary_address, Secondary_address, vtmo, 1, eos, ud)
        ' ibln checks whether a listener answers at the address. Only then does the device become
        ' current with FoundFlg 1.
        GPIB32Funcs.ibln(ud, Primary_address, Secondary_address, IsListener)
        If IsListener = 0 Then
            txtResults.Text = "Device not present at address " + Str(Device) + ".  Check device address and retry"
            Beep()
            GoTo SetDone
        End If

        dev = Primary_address

        txtResults.Text = "Device Address => " + Str(Device)

        FoundFlg = 1
        founddev = Device
SetDone:
        combCmd.Text = ""
        GPIBSignals()

    End Sub
    Private Sub cmdSetCtlr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetCtlr.Click
        Dim NewCtlr As Integer
        NewCtlr = VB.Val(txtCtlrAddr.Text)
        combCmd.Text = ""
        txtError.Visible = False
        txtResults.Text = ""
        If NewCtlr >= 0 And NewCtlr <= 30 Then
            Ctlraddr = VB.Val(txtCtlrAddr.Text)
            ' ibpad changes the board's own primary address, which FindLstn then leaves out of
            ' later searches. IFC afterwards resets the bus.
            GPIB32Funcs.ibpad(bud, Ctlraddr)
            If (ibsta And &H8000) Then
                Call gpiberr("ibpad error")
                txtError.Text = RetMsg
                txtError.Visible = True
            Else
                txtResults.Text = "Controller Address => " + txtCtlrAddr.Text
                GPIB32Funcs.SendIFC(BD)           'Reset bus
            End If
        Else
            Beep()
            txtResults.Text = "Improper value for the Controller Address, please reenter"
        End If
        GPIBSignals()
    End Sub
    Private Sub cmdSPoll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSPoll.Click
        Dim RtnSpStr As Short

        txtError.Visible = False
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
            GoTo SPollDone
        End If

        combCmd.Text = ""
        ' ReadStatusByte serial-polls the current addr and returns its status byte in RtnSpStr.
        GPIB32Funcs.ReadStatusByte(BD, addr, RtnSpStr)   'Call serial poll function
        If (ibsta And &H8000) Then
            Call gpiberr("SPoll Error")
            txtError.Text = RetMsg
            txtError.Visible = True
        Else
            txtError.Visible = False
            txtResults.Text = "Serial poll response for device" + Str(Device) + " = " + Str(RtnSpStr)
        End If
SPollDone:
        GPIBSignals()
    End Sub
    Private Sub cmdTrig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTrig.Click
        txtError.Visible = False
        combCmd.Text = ""
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
            GoTo TrigDone
        End If
        ' Sends Group Execute Trigger to the current addr only.
        GPIB32Funcs.Trigger(BD, addr)
        If (ibsta And &H8000) Then
            Call gpiberr("Trigger Error")
            txtError.Text = RetMsg
            txtError.Visible = True
        Else
            txtError.Visible = False
            txtResults.Text = "GET sent to device" + Str(Device)
        End If
TrigDone:
        GPIBSignals()
    End Sub
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The buttons stay disabled until the board is found and set up. Any failed step jumps to
        ' Startover, which skips the block that enables them again.
        cmdSetCtlr.Enabled = False
        cmdSet.Enabled = False
        cmdSend.Enabled = False
        cmdRead.Enabled = False
        cmdIDNtst.Enabled = False
        cmdIDNtstoff.Enabled = False
        cmdCmdtst.Enabled = False
        cmdCmdtstoff.Enabled = False
        cmdIFC.Enabled = False
        cmdDevClr.Enabled = False
        cmdTrig.Enabled = False
        cmdDevClr.Enabled = False
        cmdSPoll.Enabled = False
        cmdFindLstn.Enabled = False
        cmdFindRQS.Enabled = False
        cmdAllPoll.Enabled = False
        cmdRST.Enabled = False
        cmdCLS.Enabled = False
        cmdGTL.Enabled = False
        cmdLLO.Enabled = False
        frmTimeout.Enabled = False
        SPACE80S = Space(100)                                       'String for display
        NL = vbCrLf                                                 'End of line characters CRLF
        txtRev.Text = "Revised N13 " + Revdate   'Display revision and date

        txtError.Text = ""
        txtResults.Text = ""
        combCmd.Text = ""
        Dim ctlrname As String
        Dim j As Short
        ctlrname = "GPIB"
        'create names GPIB0 thru GPIB15 in combCtlrName
        For j = 0 To 15
            combCtlrName.Items.Add("GPIB" + LTrim(Str(j)))
        Next j
        'Find a GPIB controller and set it to the top line of the combo box
        Firstflg = 1
        ' Tries GPIB0 to GPIB15 in turn and keeps the first name that ibfind accepts. BD is
        ' assigned before SelectedIndex, so the combo's change handler sees the same board and
        ' returns without setting it up again.
        For j = 0 To 15
            ctlrname = "GPIB" + LTrim(Str(j))
            BD = j
            bud = BD
            GPIB32Funcs.ibfind(ctlrname, bud)
            If (ibsta And &H8000) Then
                GoTo findNextCtlr
            Else
                combCtlrName.SelectedIndex = j
                GoTo foundCtlr
            End If
findNextCtlr:
        Next j
foundCtlr:
        OutFlag = 0
        FoundFlg = 0
        ' Address 4 is the starting device until FindLstn or Set replaces it. eos 10 is the LF
        ' character passed to ibdev.
        dev = 4
        addr = 4
        Device = 4  'Initialize device to address 4
        eos = 10           'Set NL as end-of-string char
        txtAddr.Text = ""
        txtCtlrAddr.Text = "0"
        Testnum = 100
        IDNTestFlg = 0
        CMDloopFlg = 0
        txtCount.Visible = False
        LpCount = 0
        cmdExit.Enabled = True
        ckCR.CheckState = CheckState.Unchecked
        ckLF.CheckState = CheckState.Checked
        ckRen.CheckState = CheckState.Checked
        ckAutoQuery.CheckState = CheckState.Checked
        ckByteCnt.CheckState = CheckState.Unchecked
        ckLFTerm.CheckState = CheckState.Checked
        ckCRTerm.CheckState = CheckState.Unchecked
        txtResults.Enabled = True
        txtError.Enabled = False

        lblEOI.Enabled = False
        lblATN.Enabled = False
        lblSRQ.Enabled = False
        lblREN.Enabled = False 'Let this remain disabled
        lblIFC.Enabled = False
        lblNRFD.Enabled = False
        lblNDAC.Enabled = False
        lblDAV.Enabled = False

        'Initialization
        IDNTestFlg = 0
        CMDloopFlg = 0
        combCmd.Items.Insert(0, "*esr?")
        combCmd.Items.Insert(1, "*idn?")
        combCmd.Items.Insert(2, "*stb?")

        ' The bus is set up in this order: IFC reset, the board's primary address from txtCtlrAddr
        ' ('0' here), then REN. A failure at any step stops the setup.
        GPIB32Funcs.SendIFC(BD)           'Reset bus
        If (ibsta And &H8000) Then
            Call gpiberr("SendIFC error")
            txtError.Text = RetMsg
            txtError.Visible = True
            GoTo Startover
        End If

        bud = BD
        Ctlraddr = VB.Val(txtCtlrAddr.Text)
        GPIB32Funcs.ibpad(bud, Ctlraddr)
        If (ibsta And &H8000) Then
            Call gpiberr("ibpad error")
            txtError.Text = RetMsg
            txtError.Visible = True
            GoTo Startover
        End If
        txtError.Visible = False

        GPIB32Funcs.ibsre(bud, 1)          'Set REN line true
        If (ibsta And &H8000) Then
            Call gpiberr("ibsre Error")
            txtError.Text = RetMsg
            txtError.Visible = True
            GoTo Startover
        End If
        ckRen.CheckState = CheckState.Checked
        txtError.Visible = False

        frmTimeout.Enabled = True
        ' Checking RadioButton4 raises the shared timeout handler if it was not already checked,
        ' and that handler sends code 12 to the board with ibtmo.
        vtmo = 12
        RadioButton4.Checked = True

        If (ibsta And &H8000) Then
            Call gpiberr("ibtmo Error")
            txtError.Text = RetMsg
            txtError.Visible = True
            GoTo Startover
        End If

        ' The search runs after the timeout is set, so a single found device is opened with vtmo.
        ' Its address then becomes the current device.
        cmdFindLstn_Click(cmdFindLstn, New System.EventArgs())

        If FoundFlg = 1 Then   'Set first found device as the current device
            dev = CShort(founddev)
            Device = CShort(founddev)
            txtAddr.Text = CStr(Device)
        End If

        'Command buttons
        cmdSetCtlr.Enabled = True
        cmdSet.Enabled = True
        cmdSend.Enabled = True
        cmdRead.Enabled = True
        cmdIDNtst.Enabled = True
        cmdCmdtst.Enabled = True
        cmdIFC.Enabled = True
        cmdDevClr.Enabled = True
        cmdTrig.Enabled = True
        cmdDevClr.Enabled = True
        cmdSPoll.Enabled = True
        cmdFindLstn.Enabled = True
        cmdFindRQS.Enabled = True
        cmdAllPoll.Enabled = True
        cmdRST.Enabled = True
        cmdCLS.Enabled = True
        cmdGTL.Enabled = True
        cmdLLO.Enabled = True

        FirstTimeFlg = 1
Startover:
        HelpProvider1.SetHelpString(cmdHelp, "Press here for help")
        HelpProvider1.SetShowHelp(cmdHelp, True) 'Set the property to true to use F1 key

        Me.HelpButton = True 'Set the property to true to use help button on titlebar
        GPIBSignals()
    End Sub
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim cmdstr As String
        ' With both tests off, each tick only hides the counter and resets it.
        If CMDloopFlg = 0 And IDNTestFlg = 0 Then
            txtCount.Visible = False
            LpCount = 0
            GoTo Startover1
        End If
        ' A halted test does nothing and the counter stops until a start button clears TestHalt.
        If TestHalt = 1 Then GoTo Startover1

        txtError.Visible = False
        ' Both tests can be armed at once. Then a single tick sends *IDN? and reads the reply,
        ' then sends the command box text.
        If IDNTestFlg = 1 Then
            cmdstr = "*IDN?"
            If ckCR.CheckState = CheckState.Checked Then
                cmdstr = cmdstr + vbCr
            End If

            If ckLF.CheckState = CheckState.Checked Then
                cmdstr = cmdstr + vbLf
            End If

            GPIB32Funcs.Send(BD, addr, cmdstr, 2) 'Send command to device
            If (ibsta And &H8000) Then
                Call gpiberr("Send error")
                txtError.Text = RetMsg
                txtError.Visible = True
                TestHalt = 1
            Else
                cmdRead_Click(cmdRead, New System.EventArgs())
                If (ibsta And &H8000) Then
                    Call gpiberr("Receive error")
                    txtError.Text = RetMsg
                    txtError.Visible = True
                    TestHalt = 1
                End If
            End If 'end of *idn test
        End If

        If CMDloopFlg = 1 Then 'else do command test
            ' An empty command box is reported, but the tick is still counted.
            If combCmd.Text = "" Then
                Beep()
                txtError.Text = "Command box empty"
                txtError.Visible = True
                GoTo CountLoop
            End If
            cmdstr = combCmd.Text
            If ckCR.CheckState = CheckState.Checked Then
                cmdstr = cmdstr + vbCr
            End If

            If ckLF.CheckState = CheckState.Checked Then
                cmdstr = cmdstr + vbLf
            End If

            GPIB32Funcs.Send(BD, addr, cmdstr, 2)     'Send Cmd String
            If (ibsta And &H8000) Then
                Call gpiberr("Send error")
                txtError.Text = RetMsg
                txtError.Visible = True
                TestHalt = 1
                GoTo CountLoop
            Else
                If ckAutoQuery.CheckState = CheckState.Checked And InStr(cmdstr, "?") <> 0 Then
                    cmdRead_Click(cmdRead, New System.EventArgs())
                    If (ibsta And &H8000) Then
                        Call gpiberr("Receive error")
                        txtError.Text = RetMsg
                        txtError.Visible = True
                        TestHalt = 1
                        GoTo CountLoop
                    End If
                Else
                    txtResults.Text = "Sent string => " + cmdstr
                End If
            End If
        End If 'Done with command test
' Every tick that reaches this point adds one to the count, including ticks whose send or read
' failed.
CountLoop:
        txtCount.Visible = True
        lblCount.Visible = True
        LpCount = LpCount + 1
        txtCount.Text = CStr(LpCount)
        GPIBSignals()
Startover1:
    End Sub
    Private Sub txtAddr_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddr.TextChanged
        cmdSet.Enabled = True
    End Sub
    Private Sub combCmd_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles combCmd.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter in the command box acts like the Send button.
        If KeyAscii = 13 Then
            cmdSend_Click(cmdSend, New System.EventArgs())
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub ckLF_CheckedChanged(sender As Object, e As EventArgs) Handles ckLF.CheckedChanged
        ' The CR and LF send options exclude each other. Unchecking the other box raises its
        ' handler, which does nothing for an unchecked box, so the two handlers do not call each
        ' other in a loop.
        If ckLF.CheckState = CheckState.Checked Then
            ckCR.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub ckCR_CheckedChanged(sender As Object, e As EventArgs) Handles ckCR.CheckedChanged
        If ckCR.CheckState = CheckState.Checked Then
            ckLF.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub ckCRTerm_CheckedChanged(sender As Object, e As EventArgs) Handles ckCRTerm.CheckedChanged
        ' The CR and LF read terminators exclude each other in the same way, so cmdRead_Click sees
        ' at most one of them checked.
        If ckCRTerm.CheckState = CheckState.Checked Then
            ckLFTerm.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub ckLFTerm_CheckedChanged(sender As Object, e As EventArgs) Handles ckLFTerm.CheckedChanged
        If ckLFTerm.CheckState = CheckState.Checked Then
            ckCRTerm.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub combCtlrName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combCtlrName.SelectedIndexChanged
        Dim newBD As Integer
        Dim ctlrname As String
        ctlrname = CStr(combCtlrName.SelectedItem)
        ' Mid from position 5 takes the digits after 'GPIB': 'GPIB12' gives 12 and 'GPIB3' gives
        ' 3. Choosing the board that is already current does nothing.
        newBD = VB.Val(Mid(ctlrname, 5, 2))
        If BD = newBD Then
            GoTo samebd
        Else
            'determine the new BD number
            BD = newBD
            'get the new board UD and initialize it
            bud = BD
            ' A new board goes through the same setup as Form1_Load: ibfind, IFC, primary address,
            ' REN, timeout and a FindLstn search.
            GPIB32Funcs.ibfind(ctlrname, bud)
            If (ibsta And &H8000) Then
                Call gpiberr("ibfind error")
                txtError.Text = RetMsg
                txtError.Visible = True
                txtResults.Text = "Selected GPIB Controller not found" + NL
                txtResults.Text = txtResults.Text + "Select another Controller Name"
                GoTo baddevice
            End If
            GPIB32Funcs.SendIFC(BD)           'Reset bus

            If (ibsta And &H8000) Then
                Call gpiberr("SendIFC error")
                txtError.Text = RetMsg
                txtError.Visible = True
                GoTo baddevice
            End If

            bud = BD
            Ctlraddr = VB.Val(txtCtlrAddr.Text)
            GPIB32Funcs.ibpad(bud, Ctlraddr)
            If (ibsta And &H8000) Then
                Call gpiberr("ibpad error")
                txtError.Text = RetMsg
                txtError.Visible = True
                GoTo baddevice
            End If
            txtError.Visible = False

            GPIB32Funcs.ibsre(bud, 1)          'Set REN line true
            If (ibsta And &H8000) Then
                Call gpiberr("ibsre Error")
                txtError.Text = RetMsg
                txtError.Visible = True
                GoTo baddevice
            End If
            ckRen.CheckState = CheckState.Checked
            txtError.Visible = False

            frmTimeout.Enabled = True
            vtmo = 12
            RadioButton4.Checked = True

            If (ibsta And &H8000) Then
                Call gpiberr("ibtmo Error")
                txtError.Text = RetMsg
                txtError.Visible = True
                GoTo baddevice
            End If

            cmdSetCtlr.Enabled = True
            txtCtlrAddr.Text = CStr(Ctlraddr)

            ' The search fills Devlist and addr for the new board, and its first listener becomes
            ' the current device.
            cmdFindLstn_Click(cmdFindLstn, New System.EventArgs())

            If FoundFlg = 1 Then   'Set first found device as the current device
                dev = CShort(founddev)
                Device = CShort(founddev)
                txtAddr.Text = CStr(Device)
            End If
        End If
baddevice:
samebd:
    End Sub

    Private Sub cmdGTL_Click(sender As Object, e As EventArgs) Handles cmdGTL.Click
        Dim plist(3) As Short
        txtError.Visible = False
        combCmd.Text = ""
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
            GoTo GTLDone
        End If

        ' EnableLocal takes a list of addresses ended by -1. This list holds only the current
        ' addr, so only that device returns to local.
        plist(0) = addr
        plist(1) = -1

        GPIB32Funcs.EnableLocal(BD, plist) 'Send GTL command  to device
        If (ibsta And &H8000) Then
            Call gpiberr("GTL Error")
            txtError.Text = RetMsg
            txtError.Visible = True
        Else
            txtError.Visible = False
            txtResults.Text = "GTL sent to device" + Str(Device)
        End If
GTLDone:
        GPIBSignals()

    End Sub

    Private Sub _optTMO_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Timeout codes 9, 10, 11, 12, 13 and 0 match the labels 100ms, 300ms, 1sec, 3sec, 10sec and
    ''' None. Bound to the CheckedChanged of all six buttons; the branches read whichever button is
    ''' checked when it fires.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged,
        RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, RadioButton5.CheckedChanged, RadioButton6.CheckedChanged
        If RadioButton1.Checked Then
            vtmo = 9
        ElseIf RadioButton2.Checked Then
            vtmo = 10
        ElseIf RadioButton3.Checked Then
            vtmo = 11
        ElseIf RadioButton4.Checked Then
            vtmo = 12
        ElseIf RadioButton5.Checked Then
            vtmo = 13
        ElseIf RadioButton6.Checked Then
            vtmo = 0
        End If
        txtError.Visible = False
        ' The board gets the timeout first. The device descriptor gets it through ibconfig only
        ' when a device is current.
        GPIB32Funcs.ibtmo(bud, vtmo)
        If (ibsta And &H8000) Then
            Call gpiberr("ibtmo Error")
            txtError.Text = RetMsg
            txtError.Visible = True
        Else
            If FoundFlg = 1 Then
                GPIB32Funcs.ibconfig(ud, 3, vtmo)   '3: the I/O timeout (IbcTMO)
            End If
        End If
        GPIBSignals()
    End Sub

    Private Sub cmdLLO_Click(sender As Object, e As EventArgs) Handles cmdLLO.Click
        txtError.Visible = False
        combCmd.Text = ""
        ' Local lockout goes to the whole bus, so unlike the device buttons it needs no found
        ' device.
        GPIB32Funcs.SendLLO(BD)
        If (ibsta And &H8000) Then
            Call gpiberr("LLO Error")
            txtError.Text = RetMsg
            txtError.Visible = True
        Else
            txtError.Visible = False
            txtResults.Text = "LLO sent to all devices"
        End If
        GPIBSignals()

    End Sub

End Class
