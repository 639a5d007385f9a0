''' <summary>
''' One test a job of the window, through Form1's own controls, then the error paths they rest on.
''' </summary>
Public Class BusTests
    ''' <summary>
    ''' The identity the instrument at 5 answers to *IDN?. Send queues it with a trailing LF, yet
    ''' the tests compare the window's text without one.
    ''' </summary>
    ReadOnly Dmm As String = "FABRIKAM,DMM-6,1001,1.4"

    <Fact>
    Sub ControllerNameBringsUpTheChosenBoard()
        ' Two boards, each with one instrument. ibfind stores 1203 as primary 12 with secondary 3
        ' + 96 = 99, and FindLstn packs that back as 12 Or (99 << 8) = 25356, which the window
        ' shows as 1203.
        Using f = Start("GPIB0 5 0 " & Dmm, "GPIB1 1203 0 FABRIKAM,PSU-20,2002,2.1")
            f.combCtlrName.SelectedIndex = 1
            Assert.StartsWith("FindLstn: Found 1 device at address =  1203", f.txtResults.Text)
            SendCmd(f, "*idn?")
            Assert.Equal("FABRIKAM,PSU-20,2002,2.1", f.txtResults.Text)
            ' No bus line starts with the name at index 2, so ibfind builds no board, drops that
            ' board number from Boards and ends with EDVR. FindLstn then gets ENEB from GetBoard.
            f.combCtlrName.SelectedIndex = 2
            Assert.StartsWith("Selected GPIB Controller not found", f.txtResults.Text)
            Assert.StartsWith("ibfind error", f.txtError.Text)
            Assert.Contains("<EDVR>", f.txtError.Text)
            f.cmdFindLstn.PerformClick()
            Assert.StartsWith("FindLstn error", f.txtError.Text)
            Assert.Contains("<ENEB>", f.txtError.Text)
        End Using
    End Sub

    <Fact>
    Sub ControllerAddressIsLeftOutOfFindListeners()
        Using f = Start(SampleBus)
            ' Both values are above 30, the highest primary address the window accepts for the
            ' controller.
            For Each bad As String In {"31", "99999"}
                f.txtCtlrAddr.Text = bad
                f.cmdSetCtlr.PerformClick()
                Assert.StartsWith("Improper value for the Controller Address", f.txtResults.Text)
            Next
            f.txtCtlrAddr.Text = "5"
            f.cmdSetCtlr.PerformClick()
            Assert.Equal("Controller Address => 5", f.txtResults.Text)
            ' With the controller at 5, the instrument at 5 is not among the listeners reported.
            f.cmdFindLstn.PerformClick()
            Assert.StartsWith("FindLstn: Found 2 devices at addresses =  9  1203", f.txtResults.Text)
            ' The bad value left in the box reaches ibpad when another controller is chosen, and
            ' ibpad ends with EARG for anything outside 0 to 30.
            f.txtCtlrAddr.Text = "99999"
            f.combCtlrName.SelectedIndex = 1
            Assert.StartsWith("ibpad error", f.txtError.Text)
        End Using
    End Sub

    <Fact>
    Sub DeviceAddressSetChecksTheAddress()
        Using f = Start(SampleBus)
            SetDevice(f, "9")
            Assert.Equal("Device Address =>  9", f.txtResults.Text)
            SetDevice(f, "1203")
            Assert.Equal("Device Address =>  1203", f.txtResults.Text)
            SendCmd(f, "*idn?")
            Assert.Equal("FABRIKAM,PSU-20,2002,2.1", f.txtResults.Text)
            ' At start the controller sits at 0, so 0 is refused as a device address.
            SetDevice(f, "0")
            Assert.StartsWith("New Device address same as Controller's address", f.txtResults.Text)
            ' 150 lies between 100 and 3030 yet is refused, so the check looks past that plain
            ' numeric range.
            For Each bad As String In {"31", "150", "99999"}
                SetDevice(f, bad)
                Assert.StartsWith("Device Address outside of 0 to 30 or 100 to 3030 range", f.txtResults.Text)
            Next
            ' No bus line has address 7, so ibln reports no listener there, and the window is then
            ' left with no device to send to.
            SetDevice(f, "7")
            Assert.StartsWith("Device not present at address  7", f.txtResults.Text)
            SendCmd(f, "*idn?")
            Assert.StartsWith("No devices found", f.txtResults.Text)
        End Using
    End Sub

    <Fact>
    Sub SendShowsTheReplyOrTheSentString()
        Using f = Start(SampleBus)
            SendCmd(f, "*idn?")
            Assert.Equal(Dmm, f.txtResults.Text)
            f.combCmd.Text = "VOLT 5"
            ' KeyPress can only be raised through the protected OnKeyPress, hence the reflection
            ' call. A carriage return typed in the command box sends the text.
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(f.combCmd, {New KeyPressEventArgs(ChrW(13))})
            Assert.Equal("Send String => VOLT 5" & vbLf, f.txtResults.Text)
        End Using
        ' A line holding only a board name makes a board with no instruments.
        Using f = Start("GPIB0")
            SendCmd(f, "*idn?")
            Assert.StartsWith("No devices found", f.txtResults.Text)
        End Using
    End Sub

    <Fact>
    Sub ReadShowsTheQueuedReply()
        Using f = Start(SampleBus)
            ' With Auto Query off, the echo that Send queues for MEAS? stays queued until cmdRead
            ' takes it.
            f.ckAutoQuery.Checked = False
            SendCmd(f, "MEAS?")
            f.ckByteCnt.Checked = True
            f.cmdRead.PerformClick()
            ' The queue holds MEAS? and LF, six bytes, and Receive stops just after the LF, so the
            ' count is 6.
            Assert.Equal("MEAS?" & vbCrLf & "Byte count=  6", f.txtResults.Text)
            ' RadioButton1 sets timeout code 9, so Receive on the now empty queue sleeps 100 ms
            ' and ends with EABO and TIMO.
            f.RadioButton1.Checked = True
            f.cmdRead.PerformClick()
            Assert.True(f.txtError.Visible)
            Assert.StartsWith("Receive Error", f.txtError.Text)
            Assert.Contains("<EABO>", f.txtError.Text)
        End Using
    End Sub

    <Fact>
    Sub DisplayAllCharactersShowsEveryTerminator()
        Using f = Start(SampleBus)
            SendCmd(f, "A")
            SendCmd(f, "B")
            SendCmd(f, "C")
            ' Three echoes are queued as A, LF, B, LF, C, LF. With LF termination off, the read
            ' returns all six bytes at once, as Receive does when given no end byte below 256.
            f.ckLFTerm.Checked = False
            f.ckDispAll.Checked = True
            f.cmdRead.PerformClick()
            Assert.Equal("A<lf>B<lf>C<lf>", f.txtResults.Text)
        End Using
    End Sub

    <Fact>
    Sub IdnLoopQueriesOnEachTick()
        Using f = Start(SampleBus)
            f.cmdIDNtst.PerformClick()
            ' Pumping messages for 1.2 seconds must let Timer1 tick at least twice, and each
            ' tick's *IDN? reply is shown.
            Pump(1200)
            Assert.True(f.txtCount.Visible)
            Assert.True(CInt(f.txtCount.Text) >= 2)
            Assert.Equal(Dmm, f.txtResults.Text)
            f.cmdIDNtstoff.PerformClick()
            Assert.False(f.txtCount.Visible)
        End Using
    End Sub

    <Fact>
    Sub CommandLoopSendsTheCommandOnEachTick()
        Using f = Start(SampleBus)
            f.cmdCmdtst.PerformClick()
            ' An empty command box starts no loop, so the stop button stays disabled.
            Assert.StartsWith("No command specified", f.txtResults.Text)
            Assert.False(f.cmdCmdtstoff.Enabled)
            f.combCmd.Text = "VOLT 1"
            f.cmdCmdtst.PerformClick()
            Pump(1200)
            Assert.True(CInt(f.txtCount.Text) >= 2)
            Assert.Equal("Sent string => VOLT 1" & vbLf, f.txtResults.Text)
            f.cmdCmdtstoff.PerformClick()
            Assert.False(f.txtCount.Visible)
            Assert.True(f.cmdCmdtst.Enabled)
        End Using
    End Sub

    <Fact>
    Sub SendIfcStopsARunningLoop()
        Using f = Start(SampleBus)
            f.cmdIDNtst.PerformClick()
            Pump(600)
            f.cmdIFC.PerformClick()
            Assert.Equal("Interface Clear sent", f.txtResults.Text)
            Assert.True(f.cmdIDNtst.Enabled)
            Assert.False(f.txtCount.Visible)
            ' Another 600 ms of pumping leaves the text as it was, showing that no tick ran after
            ' the clear.
            Pump(600)
            Assert.Equal("Interface Clear sent", f.txtResults.Text)
        End Using
    End Sub

    <Fact>
    Sub DeviceClearAndRstEmptyTheReplyQueue()
        Using f = Start(SampleBus)
            ' Code 9 keeps each timed-out read to 100 ms.
            f.RadioButton1.Checked = True
            f.ckAutoQuery.Checked = False
            SendCmd(f, "*idn?")
            ' DevClear empties the instrument's reply queue, so the next read finds nothing and
            ' times out.
            f.cmdDevClr.PerformClick()
            Assert.Equal("Selected Device Clear sent to device 5", f.txtResults.Text)
            f.cmdRead.PerformClick()
            Assert.StartsWith("Receive Error", f.txtError.Text)
            SendCmd(f, "*idn?")
            ' Send obeys *RST by emptying the queue in the same way.
            f.cmdRST.PerformClick()
            Assert.Equal("*RST sent to device 5", f.txtResults.Text)
            f.cmdRead.PerformClick()
            Assert.StartsWith("Receive Error", f.txtError.Text)
        End Using
    End Sub

    <Fact>
    Sub SerialPollAnswersTheStatusByte()
        Using f = Start(SampleBus)
            SetDevice(f, "9")
            ' The instrument at 9 starts with status 64, so Asserting sees a request and iblines
            ' sets bit &H2000.
            Assert.Equal(Color.DarkRed, f.lblSRQ.ForeColor)
            ' Poll returns 64 and clears that bit, so the SRQ label turns gray and the next poll
            ' answers 0.
            f.cmdSPoll.PerformClick()
            Assert.Equal("Serial poll response for device 9 =  64", f.txtResults.Text)
            Assert.Equal(Color.Gray, f.lblSRQ.ForeColor)
            f.cmdSPoll.PerformClick()
            Assert.Equal("Serial poll response for device 9 =  0", f.txtResults.Text)
            f.ckAutoQuery.Checked = False
            SendCmd(f, "*idn?")
            ' The queued *IDN? reply makes Poll add MAV, 16.
            f.cmdSPoll.PerformClick()
            Assert.Equal("Serial poll response for device 9 =  16", f.txtResults.Text)
        End Using
    End Sub

    <Fact>
    Sub TriggerGoToLocalAndLocalLockout()
        Using f = Start(SampleBus)
            f.cmdTrig.PerformClick()
            ' For these three calls, GPIB32Funcs only checks that the instrument or board exists.
            Assert.Equal("GET sent to device 5", f.txtResults.Text)
            f.cmdGTL.PerformClick()
            Assert.Equal("GTL sent to device 5", f.txtResults.Text)
            f.cmdLLO.PerformClick()
            Assert.Equal("LLO sent to all devices", f.txtResults.Text)
        End Using
    End Sub

    <Fact>
    Sub FindListenersOnABoardWithNone()
        Using f = Start("GPIB0")
            ' FindLstn reports zero instruments, and the address box is left at 0.
            Assert.Equal("FindLstn: No devices found", f.txtResults.Text)
            Assert.Equal("0", f.txtAddr.Text)
        End Using
    End Sub

    <Fact>
    Sub AllPollListsEachStatusByte()
        Using f = Start("GPIB0 5 0 " & Dmm, "GPIB0 9 64 FABRIKAM,SCOPE-4,3003,1.0")
            f.cmdAllPoll.PerformClick()
            ' Two responses use the plural wording, one the singular.
            Assert.Equal("All Serial Poll: Responses = Inst 5, 0; Inst 9, 64", f.txtResults.Text)
        End Using
        Using f = Start("GPIB0 5 0 " & Dmm)
            f.cmdAllPoll.PerformClick()
            Assert.Equal("All Serial Poll: Response = Inst 5, 0", f.txtResults.Text)
        End Using
    End Sub

    <Fact>
    Sub FindRqsFindsTheDeviceAskingForService()
        Using f = Start(SampleBus)
            f.cmdFindRQS.PerformClick()
            ' Only 9 has bit 64 set, and the poll that finds it also clears it, so the second
            ' click finds no instrument asking for service.
            Assert.Equal("FindRQS: Device found at address  9 with SPoll response =  64", f.txtResults.Text)
            f.cmdFindRQS.PerformClick()
            Assert.Equal("FindRQS: SRQ not asserted - no devices polled", f.txtResults.Text)
        End Using
    End Sub

    <Fact>
    Sub RenCheckboxDrivesTheRenLine()
        Using f = Start(SampleBus)
            Assert.Equal(Color.DarkRed, f.lblREN.ForeColor)
            ' ibsre stores REN on the board, and iblines reports it as bit &H1000, which the label
            ' color follows.
            f.ckRen.CheckState = CheckState.Unchecked
            Assert.Equal("REN deasserted", f.txtResults.Text)
            Assert.Equal(Color.Gray, f.lblREN.ForeColor)
            f.ckRen.CheckState = CheckState.Checked
            Assert.Equal("REN Asserted", f.txtResults.Text)
            Assert.Equal(Color.DarkRed, f.lblREN.ForeColor)
        End Using
    End Sub

    <Fact>
    Sub EveryTimeoutButtonSetsItsCode()
        Using f = Start(SampleBus)
            Dim buttons() As RadioButton = {f.RadioButton2, f.RadioButton3, f.RadioButton5, f.RadioButton6, f.RadioButton1, f.RadioButton4}
            ' Codes pair with the buttons by position. Receive sleeps 100, 300, 1000, 3000 or
            ' 10000 ms for codes 9 to 13, and not at all for 0.
            Dim codes() As Integer = {10, 11, 13, 0, 9, 12}
            For i As Integer = 0 To 5
                buttons(i).Checked = True
                Assert.Equal(codes(i), f.vtmo)
            Next
        End Using
    End Sub

    <Fact>
    Sub SendClsClearsTheStatusByte()
        Using f = Start(SampleBus)
            SetDevice(f, "9")
            f.ckAutoQuery.Checked = False
            SendCmd(f, "*idn?")
            ' Send obeys *CLS by emptying the queue and zeroing the status, so the poll answers
            ' neither 16 nor 64.
            f.cmdCLS.PerformClick()
            Assert.Equal("*CLS sent to device 9", f.txtResults.Text)
            f.cmdSPoll.PerformClick()
            Assert.Equal("Serial poll response for device 9 =  0", f.txtResults.Text)
        End Using
        ' With no instruments on the board, *CLS has no device to go to.
        Using f = Start("GPIB0")
            f.cmdCLS.PerformClick()
            Assert.StartsWith("No devices found", f.txtResults.Text)
        End Using
    End Sub

    <Fact>
    Sub AFirstDeviceWithASecondaryAddressIsUsable()
        ' The only instrument has a secondary address, 1203, and must still become the device used
        ' at start.
        Using f = Start("GPIB0 1203 0 FABRIKAM,PSU-20,2002,2.1")
            SendCmd(f, "*idn?")
            Assert.Equal("FABRIKAM,PSU-20,2002,2.1", f.txtResults.Text)
            f.cmdFindLstn.PerformClick()
            ' FindLstn packs it as 25356, and the window turns that back into 1203.
            Assert.Equal("1203", f.txtAddr.Text)
            f.cmdSet.PerformClick()
            Assert.Equal("Device Address =>  1203", f.txtResults.Text)
        End Using
    End Sub
End Class
