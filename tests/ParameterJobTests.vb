Imports System.Reflection

''' <summary>
''' Checks whole-table reads, writes and stores, single-value writes, the digital input refresh and
''' the password lock against the parameter table and the drive log.
''' </summary>
Public Class ParameterJobTests

    <Fact>
    Public Sub ReadAllOverModbusFillsThePanesWithTheDrivesRegisters()
        UseModbus()
        Dim Before = DriveLogLines()
        Run(Sub()
                Messages.Clear()
                ' Blanking a pane first means its later value must come from the read.
                Pane("Max torque").Value("")
                Click(Main.ReadAll)
            End Sub)
        Dim Lines = DriveLogSince(Before)
        ' Holding registers 0 to 499 are rebuilt from five reads of 100, and input registers 0 to
        ' 179 from reads of 100 and 80. Each list index therefore equals a register address.
        Dim Hold = Registers(Lines, "holding", {"0000 x100", "0064 x100", "00C8 x100", "012C x100", "0190 x100"})
        Dim Input = Registers(Lines, "input", {"0000 x100", "0064 x80"})
        Run(Sub()
                Dim Checked = 0
                For Each Obj In ParameterLibrary.CAN_OBJECTS.Cast(Of ParameterLibrary.CAN_Obj)
                    ' Only plain, whole-word entries of types 2 to 5 that are not coils are
                    ' compared.
                    If Obj.Mode <> "Norm" Or Obj.BitHL <> "N" Or Obj.Type < 2 Or Obj.Type > 5 Or Obj.Register = "Coil" Then Continue For
                    Dim Memory = If(Obj.Register = "Hold", Hold, Input)
                    ' ModbusAddr counts from 1 while the rebuilt memory counts from 0, so the low
                    ' word sits at ModbusAddr - 1.
                    Dim Low = Memory(Obj.ModbusAddr - 1)
                    ' Type 2 is read as signed 16-bit: a register of 65535 is above 32767, so
                    ' 65536 is taken off to give -1.
                    Dim Expected As Long = If(Obj.Type = 2, CShort(Low - If(Low > 32767, 65536, 0)), Low)
                    ' Types above 3 take the next register as the high word: low 0x0001 and high
                    ' 0x0002 give 0x00020001, which is 131073.
                    If Obj.Type > 3 Then Expected = CLng(Memory(Obj.ModbusAddr)) << 16 Or Low
                    ' Type 4 is signed 32-bit, so a value above Integer.MaxValue has 2^32 taken
                    ' off; 4294967295 becomes -1.
                    If Obj.Type = 4 Then Expected = CInt(Expected - If(Expected > Integer.MaxValue, 4294967296L, 0))
                    Dim Shown = Main.TextboxParametersPanes.First(Function(Pane) Pane IsNot Nothing AndAlso Pane.Name = Obj.Control)
                    Assert.True(CStr(Expected) = Shown.GetValue(), Obj.Name & " at " & Obj.ModbusAddr & ": " & Expected & " <> " & Shown.GetValue())
                    Checked += 1
                Next
                ' The count guards against the filter skipping nearly every entry without notice.
                Assert.True(Checked > 100)
                Assert.DoesNotContain(Messages, Function(Text) Text.Contains("Error"))
            End Sub)
        ' Filling the list panes writes nothing back to the drive.
        Assert.DoesNotContain(Lines, Function(Line) Line.Contains(": write"))
    End Sub

    <Fact>
    Public Sub WriteAllOverCanLeavesTheDriveHoldingEachPanesValue()
        UseCAN()
        Dim Before = DriveLogLines()
        Run(Sub()
                Messages.Clear()
                ' Reading everything first fills every pane from the drive, so the write sends the
                ' drive's own values apart from those changed below.
                Click(Main.ReadAll)
                Pane("Max torque").Value("1234")
                Pane("Profile velocity").Value("56789")
                Pane("SPIDAC scale 1").Value("1.5")
                ' A digital input code beyond the list's own, as the drive reports it.
                DataManagement.SettoControl("DI1 rise selector", "Combo", "60")
                Click(Main.WriteAll)
                Assert.DoesNotContain(Messages, Function(Text) Text.Contains("Error"))
            End Sub)
        Dim Lines = DriveLogSince(Before)
        ' 1234 is 0x04D2, sent low byte first as D2 04. The read lines show the drive returning
        ' written values: 56789 is 0x0000DDD5, and 1.5 is the single-precision float 0x3FC00000,
        ' both low byte first.
        Assert.Contains(Lines, Function(Line) Line.Contains("node 1 [PRE-OPERATIONAL]: write 6072/00 = D2 04"))
        Assert.Contains(Lines, Function(Line) Line.Contains("node 1 [PRE-OPERATIONAL]: read 6072/00 = D2 04"))
        Assert.Contains(Lines, Function(Line) Line.Contains("node 1 [PRE-OPERATIONAL]: read 6081/00 = D5 DD 00 00"))
        Assert.Contains(Lines, Function(Line) Line.Contains("node 1 [PRE-OPERATIONAL]: read 200A/01 = 00 00 C0 3F"))
        ' The combo code 60, which is 0x3C, reaches the drive unchanged even though it lies
        ' outside the list.
        Assert.Contains(Lines, Function(Line) Line.Contains("node 1 [PRE-OPERATIONAL]: write 2048/00 = 3C"))
    End Sub

    <Fact>
    Public Sub StoreOnTheDriveReportsSuccess()
        UseModbus()
        Dim Before = DriveLogLines()
        Run(Sub()
                Messages.Clear()
                Click(Main.SaveAll)
                Assert.Contains("Saving complete!", Messages)
            End Sub)
        Assert.Contains(DriveLogSince(Before), Function(Line) Line.EndsWith("node 1: parameters saved"))
    End Sub

    <Fact>
    Public Sub EnterInAValueBoxWritesThatObject()
        UseModbus()
        Dim Before = DriveLogLines()
        Run(Sub()
                Dim Box = Pane("Following error time out").Valuebox
                Box.Text = "321"
                ' OnKeyPress is protected, so it is called by reflection to act as Enter,
                ' character 13, typed in the box.
                Box.GetType().GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Box, {New KeyPressEventArgs(ChrW(13))})
            End Sub)
        ' Following error time out is register 90, wire address 0x59; 321 = 0x0141.
        Assert.Contains(DriveLogSince(Before), Function(Line) Line.Contains("node 1: write holding 0059 x1 = 01 41"))
    End Sub

    <Fact>
    Public Sub DigitalInputRefreshLightsTheLampsOfTheBitsTheDriveReports()
        ' The drive's digital inputs are the high word of 60FD: 0xA5 = DI1, DI3, DI6 and DI8.
        UseCAN()
        Run(Sub()
                Main.NodeidExpedited.Value = 1
                Main.IndexExp.Text = "60FD"
                Main.SubindexExp.Text = "0"
                Main.Mexdatatype.SelectedItem = "UINT32"
                Main.ValueExp.Text = CStr(&HA50000)
                Click(Main.WriteExped)
            End Sub)
        UseModbus()
        Run(Sub()
                ' The pane is zeroed first so the lamps can only come from the refresh's read.
                Pane("Digital Input Bytes").Value("0")
                Click(Main.RefreshDI)
                Dim Lamps = Enumerable.Range(1, 8).Select(Function(Bit) CStr(CType(Main.SearchObj("DI" & Bit, "StatePane"), CoilParameter).GetValue()))
                Assert.Equal({"1", "0", "1", "0", "0", "1", "0", "1"}, Lamps)
            End Sub)
    End Sub

    <Fact>
    Public Sub AWrongOrEmptyPasswordLeavesTheReadButtonsLocked()
        UseModbus()
        Dim Before = DriveLogLines()
        Run(Sub()
                For Each Typed In {"wrong", ""}
                    Main.EntryPassword.Text = Typed
                    ' Enter is simulated through the protected OnKeyPress for each entry. One read
                    ' button of each pane kind is then clicked.
                    Main.EntryPassword.GetType().GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Main.EntryPassword, {New KeyPressEventArgs(ChrW(13))})
                    Assert.False(Main.PSW_AlreadySetted)
                    Click(Pane("Max current").ReadRequest)
                    Click(Main.ComboParametersPanes(1).ReadRequest1)
                    Click(Main.CoilParametersPanes(3).ReadRequest2)
                    Assert.False(Main.OneRead)
                Next
                ' The pause gives any read that was sent time to reach the log before the log is
                ' checked.
                Main.WaitertimeC(20)
            End Sub)
        Assert.DoesNotContain(DriveLogSince(Before), Function(Line) Line.Contains(": read"))
    End Sub

    ''' <summary>The registers of the stand-in's replies to the given reads, from its log.</summary>
    Private Shared Function Registers(Lines As String(), Kind As String, Reads As String()) As Long()
        Dim Memory As New List(Of Long)
        For Each Read In Reads
            ' The reply is the line after the last request of this kind and start, so the latest
            ' one counts when a read was repeated.
            Dim Reply = Lines(Array.FindLastIndex(Lines, Function(Line) Line.Contains("node 1: read " & Kind & " " & Read)) + 1)
            Dim Bytes = Reply.Substring(Reply.IndexOf("MB  -> ") + 7).Split(" "c).Select(Function(Hex) Convert.ToInt64(Hex, 16)).ToArray()
            ' Slave, function and byte count, the first three bytes, are skipped, and so is the
            ' two-byte CRC at the end. Each pair in between is a big-endian register, so 01 03 04
            ' 00 2A 00 01 plus the CRC adds 42 and 1.
            For At = 3 To Bytes.Length - 3 Step 2
                Memory.Add(Bytes(At) * 256 + Bytes(At + 1))
            Next
        Next
        Return Memory.ToArray()
    End Function

    Private Shared Function Pane(Name As String) As TextboxParameter
        ' Unlike ParameterPane in the file tests, panes are found here by their shown list name.
        Return Main.TextboxParametersPanes.First(Function(Shown) Shown IsNot Nothing AndAlso Shown.NameinList.Text = Name)
    End Function

End Class
