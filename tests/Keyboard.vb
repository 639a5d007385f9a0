<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the keyboard as the program does: writes the bus file for the GPIB stand-in, points
''' GPIB_BUS at it and shows a new Form1, whose Form1_Load runs on Show.
''' </summary>
Module Keyboard
    ' GPIB0: a plain instrument at 5, one asking for service at 9, one with a secondary address.
    Public ReadOnly SampleBus() As String = {"GPIB0 5 0 FABRIKAM,DMM-6,1001,1.4", "GPIB0 9 64 FABRIKAM,SCOPE-4,3003,1.0",
        "GPIB0 1203 0 FABRIKAM,PSU-20,2002,2.1", "GPIB1"}

    Function Start(ParamArray bus() As String) As Form1
        Dim path As String = IO.Path.Combine(AppContext.BaseDirectory, "bus.txt")
        IO.File.WriteAllLines(path, bus)
        Environment.SetEnvironmentVariable("GPIB_BUS", path)
        Dim f As New Form1()
        f.Show()
        Return f
    End Function

    Sub SetDevice(f As Form1, address As String)
        f.txtAddr.Text = address
        f.cmdSet.PerformClick()
    End Sub

    ' Sends a command with Auto Query on, as typed in the command box.
    Sub SendCmd(f As Form1, cmd As String)
        f.combCmd.Text = cmd
        f.cmdSend.PerformClick()
    End Sub

    ' Pumps messages so Timer1 ticks.
    Sub Pump(ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub
End Module
