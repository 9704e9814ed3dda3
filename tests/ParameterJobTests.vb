Imports System.Reflection

Public Class ParameterJobTests

    <Fact>
    Public Sub ReadAllOverModbusFillsThePanesWithTheDrivesRegisters()
        UseModbus()
        Dim Before = DriveLogLines()
        Run(Sub()
                Messages.Clear()
                Pane("Max torque").Value("")
                Click(Main.ReadAll)
            End Sub)
        Dim Lines = DriveLogSince(Before)
        ' Max torque is register 74 of the table, wire address 73 = 0x49, in the block read from 0.
        Dim Reply = Lines(Array.FindIndex(Lines, Function(Line) Line.Contains("node 1: read holding 0000 x100")) + 1)
        Dim Bytes = Reply.Substring(Reply.IndexOf("MB  -> ") + 7).Split(" "c).Select(Function(Hex) Convert.ToInt32(Hex, 16)).ToArray()
        Run(Sub()
                Assert.Equal(CStr(Bytes(3 + 2 * &H49) * 256 + Bytes(4 + 2 * &H49)), Pane("Max torque").GetValue())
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
                Click(Main.ReadAll)
                Pane("Max torque").Value("1234")
                Pane("Profile velocity").Value("56789")
                Pane("SPIDAC scale 1").Value("1.5")
                Click(Main.WriteAll)
                Assert.DoesNotContain(Messages, Function(Text) Text.Contains("Error"))
            End Sub)
        Dim Lines = DriveLogSince(Before)
        Assert.Contains(Lines, Function(Line) Line.Contains("node 1 [PRE-OPERATIONAL]: write 6072/00 = D2 04"))
        Assert.Contains(Lines, Function(Line) Line.Contains("node 1 [PRE-OPERATIONAL]: read 6072/00 = D2 04"))
        Assert.Contains(Lines, Function(Line) Line.Contains("node 1 [PRE-OPERATIONAL]: read 6081/00 = D5 DD 00 00"))
        Assert.Contains(Lines, Function(Line) Line.Contains("node 1 [PRE-OPERATIONAL]: read 200A/01 = 00 00 C0 3F"))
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
                    Main.EntryPassword.GetType().GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Main.EntryPassword, {New KeyPressEventArgs(ChrW(13))})
                    Assert.False(Main.PSW_AlreadySetted)
                    Click(Pane("Max current").ReadRequest)
                    Click(Main.ComboParametersPanes(1).ReadRequest1)
                    Click(Main.CoilParametersPanes(3).ReadRequest2)
                    Assert.False(Main.OneRead)
                Next
                Main.WaitertimeC(20)
            End Sub)
        Assert.DoesNotContain(DriveLogSince(Before), Function(Line) Line.Contains(": read"))
    End Sub

    Private Shared Function Pane(Name As String) As TextboxParameter
        Return Main.TextboxParametersPanes.First(Function(Shown) Shown IsNot Nothing AndAlso Shown.NameinList.Text = Name)
    End Function

End Class
