''' <summary>
''' Checks the window right after Form1_Load. With the sample bus, the first board comes up with its
''' three instruments and the bus buttons enabled. With no matching board, the buttons stay disabled
''' and SendIFC's error shows. A second class checks the first four bytes of the help file beside
''' the program.
''' </summary>
Public Class StartTests
    <Fact>
    Sub StartFindsTheInstrumentsOnTheFirstBoard()
        Using f = Start(SampleBus)
            Assert.Equal("GPIB0", f.combCtlrName.Text)
            Assert.StartsWith("FindLstn: Found 3 devices at addresses =  5  9  1203", f.txtResults.Text)
            Assert.True(f.cmdSend.Enabled And f.cmdFindLstn.Enabled And f.cmdCLS.Enabled And f.frmTimeout.Enabled)
        End Using
    End Sub

    <Fact>
    Sub StartWithNoBoardLeavesTheBusButtonsDisabled()
        ' No board name matches "#", so no board is built and SendIFC ends with ENEB.
        Using f = Start("# no board")
            Assert.False(f.cmdSend.Enabled Or f.cmdFindLstn.Enabled Or f.cmdIFC.Enabled Or f.cmdCLS.Enabled)
            Assert.StartsWith("SendIFC error", f.txtError.Text)
            Assert.Contains("<ENEB>", f.txtError.Text)
        End Using
    End Sub
End Class

Public Class HelpTests
    <Fact>
    Sub HelpFileIsACompiledHelpBesideTheProgram()
        Dim chm As String = IO.Path.Combine(IO.Path.GetDirectoryName(New Uri(GetType(Form1).Assembly.CodeBase).LocalPath), "GPIBkybd.chm")
        Assert.Equal("ITSF", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(chm), 0, 4))
    End Sub
End Class
