Public Class ParameterTableTests

    <Fact>
    Public Sub EdsExportGivesOneSectionPerTableObjectWithItsDataTypeAndAccess()
        Dim Eds As String = Run(Function() CStr(CreateAddingfile.EDSformat(1)))
        Dim Sections = Eds.Split({vbNewLine & vbNewLine}, StringSplitOptions.RemoveEmptyEntries).Select(Function(Text) Text.Trim().Split({vbNewLine}, StringSplitOptions.None)).Where(Function(Text) Text(0).StartsWith("[")).ToList()
        Dim Objects = ParameterLibrary.CAN_OBJECTS.Cast(Of ParameterLibrary.CAN_Obj).Where(Function(Obj) Obj.Index <> 0).ToList()
        For Each Obj In Objects.GroupBy(Function(Entry) CInt(Entry.Index) * 256 + Entry.SubIndex).Select(Function(Same) Same.First())
            Dim Lone = Objects.Where(Function(Entry) Entry.Index = Obj.Index).Select(Function(Entry) Entry.SubIndex).Distinct().Count() = 1 And Obj.SubIndex = 0
            Dim Name = "[" & Hex(Obj.Index) & If(Lone, "", "sub" & Obj.SubIndex) & "]"
            Dim Found = Sections.Where(Function(Lines) Lines(0) = Name).ToList()
            Assert.True(Found.Count = 1, Name & " appears " & Found.Count & " times")
            Assert.Contains("DataType=" & {2, 5, 3, 6, 4, 7, 8}(Obj.Type), Found(0))
            Assert.Contains("AccessType=" & If(Obj.Register = "Input", "RO", "RW"), Found(0))
        Next
    End Sub

    <Fact>
    Public Sub ModbusReadAllPutsEachRegisterInThePaneOfItsAddress()
        UseModbus()
        Dim Before = DriveLogLines()
        Run(Sub() Click(Main.ReadAll))
        Dim Hold = Registers(DriveLogSince(Before), "holding", {"0000 x100", "0064 x100", "00C8 x100", "012C x100", "0190 x100"})
        Dim Input = Registers(DriveLogSince(Before), "input", {"0000 x100", "0064 x80"})
        Run(Sub()
                Dim Checked = 0
                For Each Obj In ParameterLibrary.CAN_OBJECTS.Cast(Of ParameterLibrary.CAN_Obj)
                    If Obj.Mode <> "Norm" Or Obj.BitHL <> "N" Or Obj.Type < 2 Or Obj.Type > 5 Or Obj.Register = "Coil" Then Continue For
                    Dim Memory = If(Obj.Register = "Hold", Hold, Input)
                    Dim Low = Memory(Obj.ModbusAddr - 1)
                    Dim Expected As Long = If(Obj.Type = 2, CShort(Low - If(Low > 32767, 65536, 0)), Low)
                    If Obj.Type > 3 Then Expected = CLng(Memory(Obj.ModbusAddr)) << 16 Or Low
                    If Obj.Type = 4 Then Expected = CInt(Expected - If(Expected > Integer.MaxValue, 4294967296L, 0))
                    Dim Shown = Main.TextboxParametersPanes.First(Function(Pane) Pane IsNot Nothing AndAlso Pane.Name = Obj.Control)
                    Assert.True(CStr(Expected) = Shown.GetValue(), Obj.Name & " at " & Obj.ModbusAddr & ": " & Expected & " <> " & Shown.GetValue())
                    Checked += 1
                Next
                Assert.True(Checked > 100)
            End Sub)
    End Sub

    <Fact>
    Public Sub OneObjSenderBuildsTheFramesOfHoldInputAndCoilEntries()
        UseModbus()
        Dim Before = DriveLogLines()
        Send({"Max current", "read"}, {"Torque actual value", "read"}, {"Reset position", "read"}, {"Max torque", "write", "7"})
        Dim Modbus = DriveLogSince(Before)
        Assert.Contains(Modbus, Function(Line) Line.Contains("MB  <- 01 03 00 4A 00 01"))
        Assert.Contains(Modbus, Function(Line) Line.Contains("MB  <- 01 04 00 73 00 02"))
        Assert.Contains(Modbus, Function(Line) Line.Contains("MB  <- 01 01 00 0B 00 01"))
        Assert.Contains(Modbus, Function(Line) Line.Contains("MB  <- 01 10 00 49 00 01 02 00 07"))
        UseCAN()
        Before = DriveLogLines()
        Send({"Max current", "read"}, {"Torque actual value", "read"}, {"Reset position", "read"}, {"Max torque", "write", "7"})
        Dim Can = DriveLogSince(Before)
        Assert.Contains(Can, Function(Line) Line.Contains("CAN <- t60184B73600000000000"))
        Assert.Contains(Can, Function(Line) Line.Contains("CAN <- t60184B77600000000000"))
        Assert.Contains(Can, Function(Line) Line.Contains("CAN <- t60184B18200000000000"))
        Assert.Contains(Can, Function(Line) Line.Contains("CAN <- t60182B72600007000000"))
    End Sub

    Private Shared Sub Send(ParamArray Requests As String()())
        Run(Sub()
                For Each Request In Requests
                    DataManagement.OneObjSender(Request(0), Request(1), Request.ElementAtOrDefault(2), False)
                    Main.WaitertimeC(10)
                Next
            End Sub)
    End Sub

    ''' <summary>The registers of the stand-in's replies to the given reads, from its log.</summary>
    Private Shared Function Registers(Lines As String(), Kind As String, Reads As String()) As Long()
        Dim Memory As New List(Of Long)
        For Each Read In Reads
            Dim Reply = Lines(Array.FindLastIndex(Lines, Function(Line) Line.Contains("node 1: read " & Kind & " " & Read)) + 1)
            Dim Bytes = Reply.Substring(Reply.IndexOf("MB  -> ") + 7).Split(" "c).Select(Function(Hex) Convert.ToInt64(Hex, 16)).ToArray()
            For At = 3 To Bytes.Length - 3 Step 2
                Memory.Add(Bytes(At) * 256 + Bytes(At + 1))
            Next
        Next
        Return Memory.ToArray()
    End Function

End Class
