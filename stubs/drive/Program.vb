' A STAND-IN FOR THE BLDC DRIVE that PrileNo configures, for development and tests. It is not the
' drive's firmware. It plays one drive, or several on the same bus, and answers the requests
' PrileNo sends on its two serial ports:
'   --modbus PATH   Modbus RTU slave (slave id = node id): functions 01 03 04 05 06 10 and 2B/0E.
'   --can PATH      CANopen SDO server (requests on 0x600+id, replies on 0x580+id) behind a serial
'                   CAN text adapter: frames "t" + 3 hex id + DLC + hex data, and the adapter
'                   commands S0..S8 (bit rate), O (open), C (close).
'   --nodes 1,5     node ids, one drive each (default 1).
' Each drive keeps its own state (Drive.vb) and every reply is computed from it; nothing is canned.
' This file holds the ports, the framing and the log: one line per request and per reply on stdout.
' stubs/cable.sh builds it, makes the socat pty pairs and starts it: mono Drive.exe --modbus ... .

Public Module Program
    Public ReadOnly Clock As Stopwatch = Stopwatch.StartNew()
    Public ReadOnly Drives As New List(Of Drive)
    Private ModbusOut As FileStream, CanOut As FileStream
    Private ReadOnly CanLock As New Object()
    Private AdapterOpen As Boolean          ' the adapter passes frames only after "O"
    Private AdapterRate As Integer = 4      ' S0..S8, S4 = 125 kbit/s; a drive hears at code = S + 1

    Sub Main(args As String())
        Console.SetOut(TextWriter.Synchronized(New StreamWriter(Console.OpenStandardOutput()) With {.AutoFlush = True}))
        Dim modbusPath = "", canPath = "", nodes = "1"
        For i = 0 To args.Length - 2
            Select Case args(i)
                Case "--modbus" : modbusPath = args(i + 1)
                Case "--can" : canPath = args(i + 1)
                Case "--nodes" : nodes = args(i + 1)
            End Select
        Next
        If modbusPath = "" And canPath = "" Then
            Console.WriteLine("usage: mono Drive.exe --modbus PATH --can PATH [--nodes 1,5]")
            Environment.Exit(2)
        End If
        For Each n In nodes.Split(","c)
            Drives.Add(New Drive(CInt(n)))
        Next
        If modbusPath <> "" Then
            ModbusOut = New FileStream(modbusPath, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
            Start(Sub() ModbusLoop(New FileStream(modbusPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)))
        End If
        If canPath <> "" Then
            CanOut = New FileStream(canPath, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
            Start(Sub() CanLoop(New FileStream(canPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)))
            Start(AddressOf HeartbeatLoop)
        End If
        Log($"ready: nodes {nodes}, modbus {If(modbusPath = "", "-", modbusPath)}, can {If(canPath = "", "-", canPath)}")
        For Each d In Drives
            Log($"node {d.Id}: NMT {d.NmtName()}, CAN bit rate code {d.Rate}")
        Next
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Sub Start(body As ThreadStart)
        Dim t As New Thread(body) : t.IsBackground = False : t.Start()
    End Sub

    Public Sub Log(s As String)
        Console.WriteLine(DateTime.Now.ToString("HH:mm:ss.fff") & " " & s)
    End Sub

    Public Function Hx(b As IEnumerable(Of Byte)) As String
        Return String.Join(" ", b.Select(Function(x) x.ToString("X2")))
    End Function

    ' ---------------------------------------------------------------- Modbus RTU
    Public Function Crc16(f As IList(Of Byte), n As Integer) As Integer
        Dim crc = &HFFFF
        For i = 0 To n - 1
            crc = crc Xor f(i)
            For k = 1 To 8
                crc = If((crc And 1) <> 0, (crc >> 1) Xor &HA001, crc >> 1)
            Next
        Next
        Return crc
    End Function

    ' Request length by function code; an unknown function takes what has arrived.
    Private Function RtuLength(p As List(Of Byte)) As Integer
        Select Case p(1)
            Case 1 To 6 : Return 8
            Case &HF, &H10 : Return If(p.Count >= 7, 9 + p(6), 7)
            Case &H2B : Return 7
            Case Else : Return p.Count
        End Select
    End Function

    Private Sub ModbusLoop(inp As FileStream)
        Dim buf(511) As Byte, pend As New List(Of Byte), last As Double
        Do
            Dim n = inp.Read(buf, 0, buf.Length)
            If n <= 0 Then Thread.Sleep(10) : Continue Do
            ' Bytes left over from a frame that never completed are dropped after 100 ms of silence.
            If pend.Count > 0 AndAlso Clock.Elapsed.TotalSeconds - last > 0.1 Then
                Log("MB  <- " & Hx(pend) & "  incomplete, dropped") : pend.Clear()
            End If
            last = Clock.Elapsed.TotalSeconds
            pend.AddRange(buf.Take(n))
            Do While pend.Count >= 4
                Dim need = RtuLength(pend)
                If pend.Count < need Then Exit Do
                Dim frame = pend.GetRange(0, need).ToArray()
                pend.RemoveRange(0, need)
                ModbusFrame(frame)
            Loop
        Loop
    End Sub

    Private Sub ModbusFrame(f As Byte())
        Dim crc = Crc16(f, f.Length - 2)
        If f(f.Length - 2) <> (crc And &HFF) Or f(f.Length - 1) <> (crc >> 8) Then
            Log("MB  <- " & Hx(f) & "  bad CRC, ignored") : Return
        End If
        Dim targets = Drives.Where(Function(x) f(0) = 0 OrElse x.Id = f(0)).ToList()
        If targets.Count = 0 Then Log("MB  <- " & Hx(f) & $"  slave {f(0)}: no such node, no reply") : Return
        For Each d In targets
            Dim note = "", r As List(Of Byte)
            SyncLock d
                r = d.Modbus(f, note)
            End SyncLock
            Log("MB  <- " & Hx(f) & $"  node {d.Id}: {note}")
            If f(0) = 0 OrElse r Is Nothing Then Continue For
            Dim c = Crc16(r, r.Count)
            r.Add(c And &HFF) : r.Add(c >> 8)
            ModbusOut.Write(r.ToArray(), 0, r.Count) : ModbusOut.Flush()
            Log("MB  -> " & Hx(r))
        Next
    End Sub

    ' ---------------------------------------------------------------- CAN text adapter
    Private Sub CanLoop(inp As FileStream)
        Dim buf(511) As Byte, line As New StringBuilder()
        Do
            Dim n = inp.Read(buf, 0, buf.Length)
            If n <= 0 Then Thread.Sleep(10) : Continue Do
            For i = 0 To n - 1
                Dim c = ChrW(buf(i))
                If c = vbCr Or c = vbLf Then
                    If line.Length > 0 Then CanLine(line.ToString()) : line.Clear()
                Else
                    line.Append(c)
                End If
            Next
        Loop
    End Sub

    Private Sub CanLine(s As String)
        Select Case s(0)
            Case "S"c
                If s.Length = 2 AndAlso s(1) >= "0"c AndAlso s(1) <= "8"c Then AdapterRate = AscW(s(1)) - 48
                Log($"CAN <- {s}  adapter bit rate S{AdapterRate} (drive code {AdapterRate + 1})")
            Case "O"c : AdapterOpen = True : Log($"CAN <- {s}  adapter open")
            Case "C"c : AdapterOpen = False : Log($"CAN <- {s}  adapter closed")
            Case "t"c
                Dim id, dlc As Integer, data As Byte()
                Try
                    id = Convert.ToInt32(s.Substring(1, 3), 16)
                    dlc = Convert.ToInt32(s.Substring(4, 1))
                    If dlc > 8 Or s.Length <> 5 + 2 * dlc Then Throw New FormatException()
                    data = Enumerable.Range(0, dlc).Select(Function(k) Convert.ToByte(s.Substring(5 + 2 * k, 2), 16)).ToArray()
                Catch ex As Exception
                    Log($"CAN <- {s}  not a frame, ignored") : Return
                End Try
                If Not AdapterOpen Then Log($"CAN <- {s}  adapter not open (send O), not sent") : Return
                Dim heard = False
                For Each d In Drives
                    Dim note As String
                    SyncLock d
                        note = d.CanFrame(id, data, AdapterRate + 1)
                    End SyncLock
                    If note <> "" Then Log($"CAN <- {s}  node {d.Id} [{d.NmtName()}]: {note}") : heard = True
                Next
                If Not heard Then Log($"CAN <- {s}  for no node here")
                Flush()
            Case Else : Log($"CAN <- {s}  unknown adapter command, ignored")
        End Select
    End Sub

    ' Sends what the drives have queued: "t" + id + DLC + data + CR, one write per frame.
    Private Sub Flush()
        SyncLock CanLock
            For Each d In Drives
                Dim frames As List(Of String)
                SyncLock d
                    frames = d.Outbox.ToList() : d.Outbox.Clear()
                End SyncLock
                For Each fr In frames
                    If Not AdapterOpen Or d.Rate <> AdapterRate + 1 Then Log($"CAN    {fr}  node {d.Id}: not received by the adapter") : Continue For
                    Dim b = Encoding.ASCII.GetBytes(fr & vbCr)
                    CanOut.Write(b, 0, b.Length) : CanOut.Flush()
                    Log($"CAN -> {fr}  node {d.Id} [{d.NmtName()}]")
                Next
            Next
        End SyncLock
    End Sub

    Private Sub HeartbeatLoop()
        Do
            Thread.Sleep(20)
            For Each d In Drives
                SyncLock d
                    d.Heartbeat()
                End SyncLock
            Next
            Flush()
        Loop
    End Sub
End Module
