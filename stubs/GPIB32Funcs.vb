' STAND-IN: not the GPIB driver. It replaces the driver's GPIB32Funcs module, the controller
' board and the instruments on its bus, which can't be had here. Its members are those Form1
' calls, in the forms it calls them. The bus comes from the text file named by GPIB_BUS, read each
' time ibfind opens a board; one line a device: board address status identity (see README.md).
Module GPIB32Funcs
    ' Status of the last call: ibsta bits, error code, and the byte counts.
    Public ibsta As Integer, iberr As Integer, ibcnt As Integer, ibcntl As Integer

    Private Const CMPL As Integer = &H100, EndBit As Integer = &H2000, TIMO As Integer = &H4000, ErrBit As Integer = &H8000
    Private Const EDVR As Integer = 0, ENOL As Integer = 2, EARG As Integer = 4, EABO As Integer = 6
    Private Const ENEB As Integer = 7, ETAB As Integer = 20
    Private Const FirstHandle As Integer = 32

    Private Class Instrument
        Public Pad As Integer, Sad As Integer    ' Sad: secondary + 96, or 0 with none
        Public Status As Integer, Identity As String, Queue As String = ""
    End Class

    Private Class Board
        Public Devices As New List(Of Instrument)
        Public Ren As Boolean, Tmo As Integer = 12
    End Class

    Private Boards As New Dictionary(Of Integer, Board)
    Private DevHandles As New Dictionary(Of Integer, Integer)   ' device handle -> board number
    Private NextHandle As Integer = FirstHandle

    ' Ends a call: CMPL and the extra bits, with ERR and iberr = code where code >= 0.
    Private Sub Done(ByVal code As Integer, Optional ByVal bits As Integer = 0)
        ibsta = CMPL Or bits
        If code >= 0 Then
            ibsta = ibsta Or ErrBit
            iberr = code
        End If
    End Sub

    Private Function GetBoard(ByVal bd As Integer) As Board
        Dim b As Board = Nothing
        If Not Boards.TryGetValue(bd, b) Then Done(ENEB)
        Return b
    End Function

    ' The board behind a unit descriptor: a board number, or the board a device handle is on.
    Private Function UdBoard(ByVal ud As Integer) As Board
        Dim bd As Integer = ud
        If ud >= FirstHandle AndAlso Not DevHandles.TryGetValue(ud, bd) Then
            Done(EDVR)
            Return Nothing
        End If
        Return GetBoard(bd)
    End Function

    ' The instrument at a packed address (low byte primary, high byte secondary + 96 or 0).
    Private Function Device(ByVal bd As Integer, ByVal address As Integer) As Instrument
        Dim b As Board = GetBoard(bd)
        If b Is Nothing Then Return Nothing
        For Each d As Instrument In b.Devices
            If d.Pad = (address And &HFF) And d.Sad = (address >> 8) Then Return d
        Next
        Done(ENOL)
        Return Nothing
    End Function

    ' A serial poll answers the status byte with MAV (16) while a reply is queued, and clears RQS (64).
    Private Function Poll(ByVal d As Instrument) As Integer
        Poll = d.Status Or If(d.Queue = "", 0, 16)
        d.Status = d.Status And Not 64
    End Function

    Private Function Asserting(ByVal b As Board) As Boolean
        Return b.Devices.Exists(Function(d) (d.Status And 64) <> 0)
    End Function

    Public Sub ibfind(ByVal udname As String, ByRef ud As Integer)
        Dim b As Board = Nothing, f() As String, a As Integer
        Dim path As String = Environment.GetEnvironmentVariable("GPIB_BUS")
        If path <> "" AndAlso IO.File.Exists(path) Then
            For Each line As String In IO.File.ReadAllLines(path)
                f = line.Split(New Char() {" "c, vbTab}, 4, StringSplitOptions.RemoveEmptyEntries)
                If f.Length = 0 OrElse Not f(0).Equals(udname, StringComparison.OrdinalIgnoreCase) Then Continue For
                If b Is Nothing Then b = New Board
                If f.Length = 1 Then Continue For
                Dim d As New Instrument With {.Status = CInt(f(2)), .Identity = f(3).Trim()}
                a = CInt(f(1))
                If a >= 100 Then
                    d.Pad = a \ 100
                    d.Sad = a Mod 100 + 96
                Else
                    d.Pad = a
                End If
                b.Devices.Add(d)
            Next
        End If
        Dim bd As Integer = CInt(Val(Mid(udname, 5)))
        If b Is Nothing Then
            Boards.Remove(bd)
            ud = -1
            Done(EDVR)
        Else
            Boards(bd) = b
            ud = bd
            Done(-1)
        End If
    End Sub

    Public Function ibdev(ByVal BdIndex As Integer, ByVal pad As Integer, ByVal sad As Integer, ByVal tmo As Integer, ByVal eot As Integer, ByVal eos As Integer, ByRef ud As Integer) As Integer
        ud = -1
        If GetBoard(BdIndex) IsNot Nothing Then
            ud = NextHandle
            NextHandle += 1
            DevHandles(ud) = BdIndex
            Done(-1)
        End If
        Return ud
    End Function

    Public Sub ibonl(ByVal ud As Integer, ByVal v As Integer)
        If UdBoard(ud) Is Nothing Then Return
        If v = 0 Then DevHandles.Remove(ud)
        Done(-1)
    End Sub

    Public Sub ibconfig(ByVal ud As Integer, ByVal opt As Integer, ByVal v As Integer)
        If UdBoard(ud) IsNot Nothing Then Done(-1)
    End Sub

    Public Sub ibln(ByVal ud As Integer, ByVal pad As Integer, ByVal sad As Integer, ByRef listen As Short)
        Dim b As Board = UdBoard(ud)
        listen = 0
        If b Is Nothing Then Return
        If b.Devices.Exists(Function(d) d.Pad = pad And d.Sad = sad) Then listen = 1
        Done(-1)
    End Sub

    Public Sub ibpad(ByVal ud As Integer, ByVal v As Integer)
        Dim b As Board = UdBoard(ud)
        If b Is Nothing Then Return
        Done(If(v < 0 Or v > 30, EARG, -1))
    End Sub

    Public Sub ibsre(ByVal ud As Integer, ByVal v As Integer)
        Dim b As Board = UdBoard(ud)
        If b Is Nothing Then Return
        b.Ren = v <> 0
        Done(-1)
    End Sub

    Public Sub ibtmo(ByVal ud As Integer, ByVal v As Integer)
        Dim b As Board = UdBoard(ud)
        If b Is Nothing Then Return
        b.Tmo = v
        Done(-1)
    End Sub

    ' Low byte: the lines monitored (all); high byte: those asserted, REN (bit 4) and SRQ (bit 5).
    Public Sub iblines(ByVal ud As Integer, ByRef lines As Integer)
        Dim b As Board = UdBoard(ud)
        lines = 0
        If b Is Nothing Then Return
        lines = &HFF Or If(b.Ren, &H1000, 0) Or If(Asserting(b), &H2000, 0)
        Done(-1)
    End Sub

    Public Sub SendIFC(ByVal BoardID As Integer)
        If GetBoard(BoardID) IsNot Nothing Then Done(-1)
    End Sub

    Public Sub SendLLO(ByVal BoardID As Integer)
        If GetBoard(BoardID) IsNot Nothing Then Done(-1)
    End Sub

    ' A message sent to an instrument: *IDN?, *STB?, *RST and *CLS are obeyed, anything else is
    ' queued back as it came. Each queued reply ends in LF.
    Public Sub Send(ByVal BoardID As Integer, ByVal address As Integer, ByVal buffer As String, ByVal eotmode As Integer)
        Dim d As Instrument = Device(BoardID, address)
        If d Is Nothing Then Return
        Dim msg As String = buffer.TrimEnd(vbCr(0), vbLf(0))
        Select Case msg.ToUpperInvariant()
            Case "*IDN?" : d.Queue &= d.Identity & vbLf
            Case "*STB?" : d.Queue &= d.Status & vbLf
            Case "*RST" : d.Queue = ""
            Case "*CLS"
                d.Queue = ""
                d.Status = 0
            Case Else : d.Queue &= msg & vbLf
        End Select
        ibcnt = buffer.Length
        ibcntl = ibcnt
        Done(-1)
    End Sub

    ' Takes the queued bytes up to and including the end byte (256: none) into the start of buffer.
    Public Sub Receive(ByVal BoardID As Integer, ByVal address As Integer, ByRef buffer As String, ByVal termination As Integer)
        Dim d As Instrument = Device(BoardID, address)
        If d Is Nothing Then Return
        Dim n As Integer = d.Queue.Length
        If n = 0 Then
            Dim ms() As Integer = {100, 300, 1000, 3000, 10000}
            Dim code As Integer = Boards(BoardID).Tmo
            If code >= 9 And code <= 13 Then Threading.Thread.Sleep(ms(code - 9))
            ibcnt = 0
            ibcntl = 0
            Done(EABO, TIMO)
            Return
        End If
        Dim i As Integer = If(termination < 256, d.Queue.IndexOf(ChrW(termination)), -1)
        If i >= 0 Then n = i + 1
        n = Math.Min(n, buffer.Length)
        buffer = d.Queue.Substring(0, n) & buffer.Substring(n)
        d.Queue = d.Queue.Substring(n)
        ibcnt = n
        ibcntl = n
        Done(-1, EndBit)
    End Sub

    Public Sub DevClear(ByVal BoardID As Integer, ByVal address As Integer)
        Dim d As Instrument = Device(BoardID, address)
        If d Is Nothing Then Return
        d.Queue = ""
        Done(-1)
    End Sub

    Public Sub Trigger(ByVal BoardID As Integer, ByVal address As Integer)
        If Device(BoardID, address) IsNot Nothing Then Done(-1)
    End Sub

    Public Sub ReadStatusByte(ByVal BoardID As Integer, ByVal address As Integer, ByRef result As Short)
        Dim d As Instrument = Device(BoardID, address)
        If d Is Nothing Then Return
        result = Poll(d)
        Done(-1)
    End Sub

    Public Sub EnableLocal(ByVal BoardID As Integer, ByVal addresslist() As Short)
        Dim i As Integer = 0
        Do While addresslist(i) <> -1
            If Device(BoardID, addresslist(i)) Is Nothing Then Return
            i += 1
        Loop
        If GetBoard(BoardID) IsNot Nothing Then Done(-1)
    End Sub

    ' Lists each instrument at the primary addresses of padlist (ended by -1), up to limit.
    Public Sub FindLstn(ByVal BoardID As Integer, ByVal padlist() As Short, ByVal resultlist() As Short, ByVal limit As Integer)
        Dim b As Board = GetBoard(BoardID), i As Integer = 0
        If b Is Nothing Then Return
        ibcnt = 0
        Do While padlist(i) <> -1
            For Each d As Instrument In b.Devices
                If d.Pad = padlist(i) And ibcnt < limit Then
                    resultlist(ibcnt) = d.Pad Or (d.Sad << 8)
                    ibcnt += 1
                End If
            Next
            i += 1
        Loop
        ibcntl = ibcnt
        Done(-1)
    End Sub

    Public Sub AllSpoll(ByVal BoardID As Integer, ByVal addresslist() As Short, ByVal resultlist() As Short)
        Dim d As Instrument, i As Integer = 0
        Do While addresslist(i) <> -1
            d = Device(BoardID, addresslist(i))
            If d Is Nothing Then Return
            resultlist(i) = Poll(d)
            i += 1
        Loop
        ibcnt = i
        Done(-1)
    End Sub

    ' Polls the list (ended by -1) in order; ibcnt is the index of the first with RQS (64).
    Public Sub FindRQS(ByVal BoardID As Integer, ByVal addresslist() As Short, ByRef result As Short)
        Dim d As Instrument, i As Integer = 0
        Do While addresslist(i) <> -1
            d = Device(BoardID, addresslist(i))
            If d Is Nothing Then Return
            result = Poll(d)
            ibcnt = i
            If (result And 64) <> 0 Then
                Done(-1)
                Return
            End If
            i += 1
        Loop
        ibcnt = i
        Done(ETAB)
    End Sub

    Public Sub TestSRQ(ByVal BoardID As Integer, ByRef result As Short)
        Dim b As Board = GetBoard(BoardID)
        result = 0
        If b Is Nothing Then Return
        If Asserting(b) Then result = 1
        Done(-1)
    End Sub
End Module
