' A STAND-IN FOR THE BLDC DRIVE that PrileNo configures, for development and tests (see Program.vb).
' One Drive is one node: its Modbus memory, its CANopen object dictionary, its diagnostic log, its
' NMT state and a small motor model. Requests read and change this state; replies are computed from
' it at request time. Both protocols see the same drive: the CANopen objects of the control panel are
' views of the same registers (addresses below are wire addresses = the table's ModbusAddr - 1).

Public Class Drive
    ' Holding registers: control word, mode of operation, target velocity (2), digital inputs (high
    ' word of 60FD), target torque, target position (2), V ref setpoint (2, float). Input registers:
    ' torque, DC link mV (2), position (2), velocity (2), Irms.
    Const HR_CW = 155, HR_MODE = 156, HR_TVEL = 157, HR_DI = 159, HR_TTRQ = 269, HR_TPOS = 278, HR_VREF = 41
    Const IR_TRQ = 115, IR_DCL = 118, IR_POS = 120, IR_VEL = 123, IR_IRMS = 125
    Const INC = 4096.0, MAXRPM = 6000.0, ACC = 3000.0, POLES = 4    ' inc/rev, rpm, rpm/s, pole pairs

    Public Id As Integer, Rate As Integer = 5          ' node id; active CAN bit rate code (5 = 125k)
    Public Nmt As Integer = &H7F                        ' 0 boot-up, 4 stopped, 5 operational, 7F pre-op
    Public ReadOnly Outbox As New List(Of String)
    Private HR(65535) As UShort, IR(65535) As UShort, Coil(65535) As Boolean
    Private OD As New Dictionary(Of Integer, Byte())    ' key index << 8 | sub, the bytes as written
    Private SavedHR As UShort(), SavedCoil As Boolean(), SavedOD As Dictionary(Of Integer, Byte())
    Private Entries As New List(Of Long())              ' diagnostic log: {code, operating time us, start}
    Private Errors As Integer = 3, Cursor As Integer, Starts As Integer = 42
    Private ReadOnly BaseUs As Long = (517L * 3600 + 23 * 60) * 1000000L   ' operating time at power-on
    Private Vel, Pos, Torque As Double, Fault, PrevCw As Integer, LastT As Double
    Private SaveAt As Double = -1, NextHb As Double, Syncs As Integer

    Sub New(nodeId As Integer)
        Id = nodeId
        For a = 0 To 499 : HR(a) = a : Next                   ' a parameter set whose blocks all differ
        For Each a In {2, HR_CW, HR_TVEL, HR_TVEL + 1, HR_TTRQ, HR_TPOS, HR_TPOS + 1, 41, 42} : HR(a) = 0 : Next
        HR(0) = &H201 : HR(1) = &H3736 : HR(HR_MODE) = 3 : HR(HR_DI) = 1   ' scope: Current U, V, speed, position; DI1 on
        For Each a In {68, 200, 251, 252, 313, 314} : HR(a) = 1 : Next   ' list parameters take codes their lists know
        HR(&H1B9) = nodeId : HR(&H1BD) = 19200 : HR(&H1BE) = 0 : HR(&H1BF) = 0 : HR(&H1C7) = 5   ' Modbus address, baud, parity Even, CAN rate
        Dim seed = New Long() {&H100000, &H20192, 4, &H101700, 0, 2, &H101601, 0, 4, &H101602, 0, 4,   ' key, value, bytes
            &H101800, 4, 1, &H101801, &H4C5250, 4, &H101802, &H402, 4, &H101803, &H105, 4, &H101804, 1000 + nodeId, 4,
            &H200D00, nodeId, 1, &H206800, 5, 2, &H201500, 0, 2, &H201600, 0, 2, &H201700, 0, 4,
            &H201800, 0, 2, &H201900, 0, 2, &H205000, 0, 2}
        For i = 0 To seed.Length - 1 Step 3
            OD(CInt(seed(i))) = W(seed(i + 1), CInt(seed(i + 2)))
        Next
        For Each e In New Long()() {New Long() {8258, 301, 17}, New Long() {8263, 388, 29}, New Long() {8257, 512, 40}}
            Entries.Add(New Long() {e(0), e(1) * 3600000000L + 754321L * e(2), e(2)})   ' code, time at hour e(1), start
        Next
        Snapshot()
        Tick()
    End Sub

    ' ---------------------------------------------------------------- helpers
    Private Shared Function W(v As Long, n As Integer) As Byte()
        Return Enumerable.Range(0, n).Select(Function(k) CByte((v >> (8 * k)) And &HFF)).ToArray()
    End Function
    Private Shared Function LE(b As IEnumerable(Of Byte)) As Long
        Dim v As Long = 0, k = 0
        For Each x In b : v = v Or (CLng(x) << (8 * k)) : k += 1 : Next
        Return v
    End Function
    Private Shared Function U32(m As UShort(), a As Integer) As Long          ' low word first
        Return CLng(m(a)) Or (CLng(m(a + 1)) << 16)
    End Function
    Private Shared Function S32(m As UShort(), a As Integer) As Integer
        Return BitConverter.ToInt32(BitConverter.GetBytes(CUInt(U32(m, a))), 0)
    End Function
    Private Shared Sub Put32(m As UShort(), a As Integer, v As Long)
        m(a) = v And &HFFFF : m(a + 1) = (v >> 16) And &HFFFF
    End Sub
    Private Shared Function FBits(x As Double) As Long
        Return BitConverter.ToUInt32(BitConverter.GetBytes(CSng(x)), 0)
    End Function
    Private Function Obj(ix As Integer, Optional sb As Integer = 0) As Long
        Return If(OD.ContainsKey(ix << 8 Or sb), LE(OD(ix << 8 Or sb)), 0)
    End Function
    Public Function NmtName() As String
        Select Case Nmt
            Case 0 : Return "BOOT-UP"
            Case 4 : Return "STOPPED"
            Case 5 : Return "OPERATIONAL"
            Case Else : Return "PRE-OPERATIONAL"
        End Select
    End Function
    Private Sub Snapshot()
        SavedHR = HR.Clone() : SavedCoil = Coil.Clone()
        SavedOD = OD.ToDictionary(Function(kv) kv.Key, Function(kv) CType(kv.Value.Clone(), Byte()))
    End Sub

    ' ---------------------------------------------------------------- model, computed at request time
    Private Function Mode() As Integer
        Return If((HR(HR_MODE) And &HFF) > 127, (HR(HR_MODE) And &HFF) - 256, HR(HR_MODE) And &HFF)
    End Function
    Private Function Enabled() As Boolean
        Return (HR(HR_CW) And &H8F) = &HF AndAlso Fault = 0
    End Function
    Private Function OpUs() As Long
        Return BaseUs + Clock.Elapsed.Ticks \ 10
    End Function
    Public Function StatusWord() As Integer                ' CiA 402, bit 10 target reached
        If Fault <> 0 Then Return &H8
        Dim reached = If(Math.Abs(Vel - S32(HR, HR_TVEL)) < 1, &H400, 0)
        Select Case HR(HR_CW) And &H8F
            Case &HF : Return &H237 Or reached
            Case &H7 : Return &H233
            Case &H6, &HE : Return &H231
            Case Else : Return &H250
        End Select
    End Function
    Private Function StateBit() As Integer                 ' bit of 201B: 2 disabled .. 5 enabled, 7 fault
        If Fault <> 0 Then Return 7
        Select Case HR(HR_CW) And &H8F
            Case &HF : Return 5
            Case &H7 : Return 4
            Case &H6, &HE : Return 3
            Case Else : Return 2
        End Select
    End Function

    ' Advances the motor (velocity follows its goal at ACC, position integrates velocity) and writes
    ' the actual values, scope samples and diagnostic counters into the input registers.
    Private Sub Tick()
        Dim t = Clock.Elapsed.TotalSeconds, dt = t - LastT
        LastT = t
        If (HR(HR_CW) And &H80) <> 0 AndAlso (PrevCw And &H80) = 0 AndAlso Fault <> 0 Then
            Program.Log($"node {Id}: fault {Fault} reset by control word") : Fault = 0
        End If
        PrevCw = HR(HR_CW)
        If Enabled() AndAlso Mode() = 3 AndAlso Math.Abs(S32(HR, HR_TVEL)) > MAXRPM Then Raise(8264)   ' I2T
        Dim steps = Math.Max(1, Math.Min(2000, CInt(Math.Ceiling(dt / 0.01)))), h = dt / steps
        For i = 1 To steps                                             ' in steps of 10 ms or more
            Dim v0 = Vel
            If Not Enabled() Then
                Vel *= Math.Exp(-h / 2) : Torque = 0                   ' coasting
            ElseIf Mode() = 4 Then                                     ' torque drives the velocity
                Torque = BitConverter.ToInt16(BitConverter.GetBytes(HR(HR_TTRQ)), 0)
                Vel = Math.Max(-MAXRPM, Math.Min(MAXRPM, Vel + (Torque / 1000 * ACC - Vel * 0.05) * h))
            Else                                                       ' 3 velocity, 1 position, else hold 0
                Dim err = (S32(HR, HR_TPOS) - Pos) / INC * 60, goal As Double = 0   ' position error in rev * 60
                If Mode() = 3 Then goal = Math.Max(-MAXRPM, Math.Min(MAXRPM, S32(HR, HR_TVEL)))
                If Mode() = 1 AndAlso h > 0 Then goal = Math.Sign(err) * Math.Min(Math.Min(Math.Abs(err) * 2, Math.Abs(err) / h), MAXRPM / 2)
                Vel += Math.Max(-ACC * h, Math.Min(ACC * h, goal - Vel))
                Torque = If(h > 0, (Vel - v0) / h / ACC * 800, 0) + Vel * 0.05
            End If
            Pos += (v0 + Vel) / 2 / 60 * INC * h
        Next
        Dim irmsA = If(Enabled(), Math.Abs(Torque) / 1000 * 8 + 0.1, 0)
        IR(IR_TRQ) = CInt(Math.Round(Math.Max(-3000, Math.Min(3000, Torque)))) And &HFFFF
        Put32(IR, IR_DCL, CLng(48000 - Math.Abs(Torque) * 3))
        Put32(IR, IR_POS, CLng(Math.Round(Pos)) And &HFFFFFFFFL)
        Put32(IR, IR_VEL, CLng(Math.Round(Vel)) And &HFFFFFFFFL)
        Put32(IR, IR_IRMS, FBits(irmsA))
        IR(111) = StatusWord() : IR(117) = If(Fault <> 0, 1, 0) : IR(127) = Fault   ' Modbus views of 6041, 2069 sub 0 and 1
        For ch = 0 To 3 : Put32(IR, 2 * ch, FBits(Sample(Source(ch), irmsA))) : Next
        Dim tw = TimeWords(OpUs())                                     ' diagnostics, Modbus view
        IR(&H67) = tw(0) : IR(&H68) = tw(1) : IR(&H69) = Starts And &HFFFF : IR(&H6A) = tw(2)
        IR(&H6B) = Starts >> 16 : IR(&H6C) = tw(3)
        IR(&H23) = Errors And &HFFFF : IR(&H24) = Errors >> 16 : IR(&H25) = Entries.Count
        For k = 1 To 7 : IR(&H26 + k) = EntryField(k) : Next
        IR(&H2E) = OpCode() << 8
        If SaveAt >= 0 Then                                            ' save: coils 20..26 clear in turn
            For k = 0 To 6 : Coil(&H20 + k) = t < SaveAt + 0.15 * (k + 1) : Next
            If t >= SaveAt + 1.05 Then
                SaveAt = -1 : HR(&H1C0) = 0 : HR(&H1C1) = 0 : Snapshot()
                Program.Log($"node {Id}: parameters saved")
            End If
        End If
    End Sub

    Private Function Source(ch As Integer) As Integer            ' CH1 HR0 low, CH2 HR0 high, CH3/CH4 HR1
        Return (HR(ch \ 2) >> If(ch Mod 2 = 0, 0, 8)) And &HFF
    End Function

    ' One oscilloscope sample for a source code (Oscilloscope.ChannelSettings.vb SetOscilloscopeValue).
    Private Function Sample(code As Integer, irmsA As Double) As Double
        Dim th = (Pos / INC * POLES * 2 * Math.PI) Mod (2 * Math.PI), k = 2 * Math.PI / 3
        Dim ipk = irmsA * Math.Sqrt(2), vdc = U32(IR, IR_DCL) / 1000.0, m = Math.Min(1, Math.Abs(Vel) / MAXRPM)
        Select Case code
            Case 1, 2, 3 : Return ipk * Math.Sin(th - (code - 1) * k)
            Case 4, 5 : Return vdc / 2 * (1 + m * Math.Sin(th - (code - 4) * k))
            Case 47, 48, 49 : Return vdc / 2 * m * Math.Sin(th - (code - 47) * k)
            Case 7, 13, 51, 62, 63 : Return irmsA * Math.Sign(Torque)
            Case 10, 14 : Return th * 180 / Math.PI
            Case 11, 56 : Return S32(HR, HR_TVEL)
            Case 53, 54 : Return Vel
            Case 52, 55, 58, 68 : Return Math.Round(Pos)
            Case 59 : Return S32(HR, HR_TPOS)
            Case 64 : Return Obj(&H60FD) >> 16
            Case 65 : Return 30 + Math.Abs(Torque) / 100
            Case 66 : Return 25
            Case 67, 69 : Return Torque / 1000 * 2.0
            Case 70 : Return vdc
            Case 71 : Return StatusWord()
            Case 72 : Return HR(HR_CW)
            Case Else : Return 0                                    ' Id, filters and the like: zero
        End Select
    End Function

    ' The one fault the model makes: a target speed above MAXRPM while enabled (I2T ERROR, 8264).
    Private Sub Raise(code As Integer)
        Fault = code : Errors += 1
        Entries.Add({code, OpUs(), Starts})
        If Entries.Count > 8 Then Entries.RemoveAt(0)
        Program.Log($"node {Id}: FAULT {code}")
    End Sub

    ' ---------------------------------------------------------------- diagnostics
    ' {hours<<6|min, ms<<6|s, us, hour overflow}: hours above 1023 go to the overflow word.
    Private Shared Function TimeWords(us As Long) As Integer()
        Dim h = us \ 3600000000L
        Return {CInt(((h Mod 1024) << 6) Or ((us \ 60000000L) Mod 60)),
                CInt((((us \ 1000) Mod 1000) << 6) Or ((us \ 1000000L) Mod 60)), CInt(us Mod 1000), CInt(h \ 1024)}
    End Function
    Private Function OpCode() As Integer                     ' 3 while entries remain, 0 at the end
        Return If(Cursor < Entries.Count, 3, 0)
    End Function
    ' Field k of the entry at the cursor, Modbus order: 1 code, 2 h/min, 3 ms/s, 4 start, 5 us,
    ' 6 start overflow, 7 hour overflow.
    Private Function EntryField(k As Integer) As Integer
        If Cursor >= Entries.Count Then Return 0
        Dim e = Entries(Cursor), tw = TimeWords(e(1))
        Return {0, e(0), tw(0), tw(1), e(2) And &HFFFF, tw(2), e(2) >> 16, tw(3)}(k)
    End Function
    Private Sub DiagCommand(v As Long)
        If v = &H101 Then Cursor = 0
        If v = &H1FF Then Cursor = Math.Min(Cursor + 1, Entries.Count)
    End Sub

    ' Address or bit-rate change: value and selector (0B node id, 0E bit rate) go to the boot values
    ' 200D / 2068, in use and in permanent memory; the node takes them at its next reset.
    Private Function Apply(sel As Long, v As Long) As String
        Dim key = If(sel = &HB, &H200D00, If(sel = &HE, &H206800, 0))
        If key = 0 Then Return $"selector {sel:X} unknown, nothing changed"
        OD(key) = W(v, If(sel = &HB, 1, 2)) : SavedOD(key) = OD(key).Clone()
        Dim view = If(sel = &HB, &H1B9, &H1C7)                  ' Modbus views: Modbus address (table 442), CAN bit rate (456)
        HR(view) = v : SavedHR(view) = v
        Return $"{If(sel = &HB, "node id", "CAN bit rate code")} {v} stored, active after reset"
    End Function

    Private Sub StartSave()
        SaveAt = Clock.Elapsed.TotalSeconds
        For k = 0 To 6 : Coil(&H20 + k) = True : Next
    End Sub

    ' NMT reset node (restores the saved parameters) or reset communication; both take the boot
    ' node id and bit rate, send the boot-up frame and enter pre-operational.
    Private Sub Reset(node As Boolean)
        If node Then
            HR = SavedHR.Clone() : Coil = SavedCoil.Clone()
            OD = SavedOD.ToDictionary(Function(kv) kv.Key, Function(kv) CType(kv.Value.Clone(), Byte()))
            HR(HR_CW) = 0 : Vel = 0 : Pos = 0 : Fault = 0 : Starts += 1 : Cursor = 0
        End If
        Dim newId = CInt(Obj(&H200D))
        If newId >= 1 And newId <= 127 And newId <> Id Then Program.Log($"node {Id}: now node {newId}") : Id = newId
        Rate = CInt(Obj(&H2068))
        Nmt = 0 : Outbox.Add($"t{&H700 + Id:X3}100") : Nmt = &H7F
        NextHb = Clock.Elapsed.TotalSeconds
    End Sub

    Public Sub Heartbeat()                                  ' producer heartbeat, period 1017 in ms
        Dim ms = Obj(&H1017), t = Clock.Elapsed.TotalSeconds
        If ms <= 0 Or t < NextHb Then Return
        NextHb = t + ms / 1000.0
        Outbox.Add($"t{&H700 + Id:X3}1{Nmt:X2}")
    End Sub

    ' ---------------------------------------------------------------- Modbus RTU
    Public Function Modbus(f As Byte(), ByRef note As String) As List(Of Byte)
        Tick()
        Dim fn = f(1), a = f(2) * 256 + f(3), q = f(4) * 256 + f(5)
        Dim r As New List(Of Byte) From {f(0), fn}
        Select Case fn
            Case 1
                note = $"read coils {a:X4} x{q}"
                r.Add((q + 7) \ 8)
                For i = 0 To q - 1                                      ' first coil in bit 0
                    If i Mod 8 = 0 Then r.Add(0)
                    If Coil((a + i) And &HFFFF) Then r(r.Count - 1) = r(r.Count - 1) Or (1 << (i Mod 8))
                Next
            Case 3, 4
                note = $"read {If(fn = 3, "holding", "input")} {a:X4} x{q}"
                Dim m = If(fn = 3, HR, IR)
                r.Add(2 * q And &HFF)
                For i = 0 To q - 1 : r.Add(m((a + i) And &HFFFF) >> 8) : r.Add(m((a + i) And &HFFFF) And &HFF) : Next
            Case 5
                Coil(a) = f(4) = &HFF : note = $"write coil {a:X4} = {If(Coil(a), 1, 0)}"
                r = f.Take(6).ToList()
            Case 6
                HR(a) = q : note = $"write holding {a:X4} = {q:X4}" & Written(a, 1)
                r = f.Take(6).ToList()
            Case &H10
                q = Math.Min(q, f(6) \ 2)
                For i = 0 To q - 1 : HR((a + i) And &HFFFF) = f(7 + 2 * i) * 256 + f(8 + 2 * i) : Next
                note = $"write holding {a:X4} x{q} = {Hx(f.Skip(7).Take(2 * q))}" & Written(a, q)
                r.AddRange(f.Skip(2).Take(4))
            Case &H2B
                note = "read device identification"
                Dim v = Obj(&H1018, 3), ver = $"{(v >> 8) And &HFF}.{v And &HFF:00}"
                r.AddRange(New Byte() {&HE, 1, 1, 0, 0, 3})   ' basic, one answer, 3 objects
                Dim k = 0
                For Each s In {"PrileNo stand-in", "BLDC drive", ver}    ' no "." before the version's
                    r.Add(k) : r.Add(s.Length) : r.AddRange(Encoding.ASCII.GetBytes(s)) : k += 1
                Next
            Case Else
                note = $"function {fn:X2} not supported" : r(1) = fn Or &H80 : r.Add(1)
        End Select
        Return r
    End Function

    ' Side effects of holding-register writes: the diagnostic cursor (2), save (1C0..1C1 "save"),
    ' address / bit-rate change (value 1C2..1C3, selector 1C4, 0CAD written to 1C5 applies).
    Private Function Written(a As Integer, n As Integer) As String
        Dim hit = Function(x As Integer) x >= a And x < a + n
        Dim s = ""
        If hit(2) Then DiagCommand(HR(2)) : s &= $"; diagnostic entry {Cursor}"
        If (hit(&H1C0) Or hit(&H1C1)) AndAlso HR(&H1C0) = &H6173 AndAlso HR(&H1C1) = &H6576 Then StartSave() : s &= "; saving"
        If hit(&H1C5) AndAlso HR(&H1C5) = &HCAD Then s &= "; " & Apply(HR(&H1C4), U32(HR, &H1C2))
        Return s
    End Function

    ' ---------------------------------------------------------------- CANopen
    ' Handles one frame on the bus; returns the log note ("" when the frame is not for this node).
    Public Function CanFrame(cob As Integer, d As Byte(), adapterCode As Integer) As String
        If Rate <> adapterCode Then Return If(cob = &H600 + Id, $"not heard: node at bit rate code {Rate}", "")
        Tick()
        If cob = 0 AndAlso d.Length >= 2 AndAlso (d(1) = 0 Or d(1) = Id) Then
            Select Case d(0)
                Case 1 : Nmt = 5
                Case 2 : Nmt = 4
                Case &H80 : Nmt = &H7F
                Case &H81, &H82 : Reset(d(0) = &H81)
                Case Else : Return $"NMT command {d(0):X2} unknown"
            End Select
            Return $"NMT {d(0):X2} -> {NmtName()}"
        ElseIf cob = &H80 Then
            Syncs += 1 : Return $"SYNC {Syncs}"
        ElseIf cob >= &H701 And cob <= &H77F Then
            Return $"heartbeat of node {cob - &H700}: state {If(d.Length > 0, d(0).ToString("X2"), "?")}"
        ElseIf cob <> &H600 + Id Then
            Return ""
        ElseIf Nmt = 4 Then
            Return "SDO ignored while STOPPED"
        ElseIf d.Length < 4 Then
            Return "SDO frame too short, ignored"
        End If
        Dim ix = d(1) Or (CInt(d(2)) << 8), sb = CInt(d(3)), r(7) As Byte, note As String
        r(1) = d(1) : r(2) = d(2) : r(3) = d(3)
        Dim abort As Long = 0
        Select Case d(0) >> 5
            Case 2
                Dim v = GetObj(ix, sb)
                If v Is Nothing AndAlso (ix >> 8 = &H20 Or (ix >= &H6000 And ix <= &H64FF)) Then   ' the drive's parameters: 0 until written
                    v = New Byte(If((d(0) And 3) = 3, 3 - ((d(0) >> 2) And 3), 3)) {} : OD(ix << 8 Or sb) = v
                End If
                If v Is Nothing Then
                    abort = &H6020000 : note = $"read {ix:X4}/{sb:X2}: no such object"
                Else
                    r(0) = &H43 Or ((4 - v.Length) << 2) : v.CopyTo(r, 4) : note = $"read {ix:X4}/{sb:X2} = {Hx(v)}"
                End If
            Case 1
                Dim n = If((d(0) And 3) = 3, 4 - ((d(0) >> 2) And 3), 4)
                Dim data = d.Skip(4).Take(n).ToArray()
                note = $"write {ix:X4}/{sb:X2} = {Hx(data)}"
                abort = If((d(0) And 2) = 0, &H5040001, SetObj(ix, sb, data, note))
                r(0) = &H60
            Case 4 : Return "SDO abort from the client"
            Case Else : abort = &H5040001 : note = $"SDO command {d(0):X2} not supported"
        End Select
        If abort <> 0 Then r(0) = &H80 : W(abort, 4).CopyTo(r, 4) : note &= $", abort {abort:X8}"
        Outbox.Add($"t{&H580 + Id:X3}8{Hx(r).Replace(" ", "")}")
        Return note
    End Function

    ' The value of an object, computed for the control panel, scope, state, errors and
    ' diagnostics, otherwise as stored. Nothing when the object does not exist.
    Private Function GetObj(ix As Integer, sb As Integer) As Byte()
        Select Case ix
            Case &H2069 : If sb <= 8 Then Return If(sb = 0, W(If(Fault <> 0, 1, 0), 2), W(If(sb = 1, Fault, 0), 4))
            Case &H2057 : If sb = 1 Then Return W(Errors, 4) Else If sb = 2 Then Return W(OpCode(), 1) Else If sb = 5 Then Return W(Entries.Count, 1)
            Case &H2058 : If sb >= 1 And sb <= 7 Then Return W(EntryField({0, 1, 2, 3, 5, 4, 6, 7}(sb)), 2)
            Case &H2059
                Dim tw = TimeWords(OpUs())
                If sb >= 1 And sb <= 6 Then Return W({0, tw(0), tw(1), tw(2), Starts And &HFFFF, Starts >> 16, tw(3)}(sb), 2)
            Case &H1010 : If sb = 1 Then Return W(If(SaveAt >= 0, &H65766173, 0), 4)
        End Select
        If sb = 0 Then
            Select Case ix
                Case &H6040 : Return W(HR(HR_CW), 2)
                Case &H60FD : Return W(CLng(HR(HR_DI)) << 16, 4)
                Case &H6041 : Return W(StatusWord(), 2)
                Case &H6060 : Return W(HR(HR_MODE), 1)
                Case &H60FF : Return W(U32(HR, HR_TVEL), 4)
                Case &H6071 : Return W(HR(HR_TTRQ), 2)
                Case &H607A : Return W(U32(HR, HR_TPOS), 4)
                Case &H6064 : Return W(U32(IR, IR_POS), 4)
                Case &H606C : Return W(U32(IR, IR_VEL), 4)
                Case &H6077 : Return W(IR(IR_TRQ), 2)
                Case &H6079 : Return W(U32(IR, IR_DCL), 4)
                Case &H2088 : Return W(U32(IR, IR_IRMS), 4)
                Case &H2010 : Return W(U32(HR, HR_VREF), 4)
                Case &H201C To &H201F : Return W(U32(IR, 2 * (ix - &H201C)), 4)
                Case &H2020 To &H2023 : Return W(Source(ix - &H2020), 1)
                Case &H201B : Return W(1 << StateBit(), 2)
                Case &H1001 : Return W(If(Fault <> 0, 1, 0), 1)
            End Select
        End If
        Return If(OD.ContainsKey(ix << 8 Or sb), OD(ix << 8 Or sb), Nothing)
    End Function

    ' Stores a written value; returns an abort code or 0. Unknown objects are created.
    Private Function SetObj(ix As Integer, sb As Integer, data As Byte(), ByRef note As String) As Long
        Dim v = LE(data)
        If {&H6041, &H6064, &H606C, &H6077, &H6079, &H201B, &H201C, &H201D, &H201E, &H201F, &H1001,
            &H2057, &H2058, &H2059, &H2069}.Contains(ix) Then Return &H6010002          ' read only
        If ix = &H1010 Then
            If sb <> 1 Or v <> &H65766173 Then Return &H8000020
            StartSave() : note &= "; saving" : Return 0
        End If
        If sb = 0 Then
            Select Case ix
                Case &H6040 : HR(HR_CW) = v And &HFFFF : Return 0
                Case &H60FD : HR(HR_DI) = (v >> 16) And &HFFFF : Return 0
                Case &H6060 : HR(HR_MODE) = If((v And &HFF) > 127, (v And &HFF) Or &HFF00, v And &HFF) : Return 0
                Case &H60FF : Put32(HR, HR_TVEL, v) : Return 0
                Case &H6071 : HR(HR_TTRQ) = v And &HFFFF : Return 0
                Case &H607A : Put32(HR, HR_TPOS, v) : Return 0
                Case &H2010 : Put32(HR, HR_VREF, v) : Return 0
                Case &H2020 To &H2023
                    Dim ch = ix - &H2020, sh = If(ch Mod 2 = 0, 0, 8)
                    HR(ch \ 2) = (HR(ch \ 2) And Not (&HFF << sh)) Or ((v And &HFF) << sh) : Return 0
            End Select
        End If
        OD(ix << 8 Or sb) = data
        If ix = &H2050 Then DiagCommand(v) : note &= $"; diagnostic entry {Cursor}"
        If ix = &H2015 AndAlso v = &HCAD Then note &= "; " & Apply(Obj(&H2016), Obj(&H2017))
        If ix = &H2018 AndAlso (v And &H2000) <> 0 AndAlso Fault <> 0 Then Fault = 0 : note &= "; fault reset"
        If ix = &H2018 AndAlso (v And &H8000) <> 0 Then Reset(True) : note &= "; software reset"
        Return 0
    End Function
End Class
