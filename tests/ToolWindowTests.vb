Imports System.Reflection
Imports System.Threading

''' <summary>The tool windows opened from Form1's buttons, over each bus, against the stand-in.</summary>
Public Class ToolWindowTests

    ''' <summary>
    ''' Each pass switches the bus, then snapshots the drive log and the message count, so the
    ''' assertions judge only this pass's traffic and fail if any message was shown during it.
    ''' </summary>
    <Fact>
    Public Sub ControlPanelStartWritesControlWord15AndTheSpeedFollowsTheTarget()
        For Each Bus In {"Modbus", "CAN"}
            If Bus = "Modbus" Then UseModbus() Else UseCAN()
            Dim Before = DriveLogLines()
            Dim Shown = Messages.Count
            Run(Sub()
                    Click(Main.ControlPform)
                    Dim Panel = Global.PrileNo.My.MyProject.Forms.ControlPanel
                    Click(Panel.SPEEDSET)
                    Panel.TargetSpeed.Text = "1200"
                    ' The Return key goes through OnKeyPress as typing would, so the target speed
                    ' is committed by the form's key handling and not by setting Text alone.
                    Press(Panel.TargetSpeed, ChrW(Keys.Return))
                    Click(Panel.StartCommand)
                End Sub)
            Dim Speed = ""
            ' Polls up to 20 times, refreshing the feedback before each read and stopping at the
            ' first "1200"; if it never arrives, Speed keeps the last reading and the assertion
            ' below reports it.
            For Tries = 1 To 20
                Speed = Run(Function()
                                Dim Panel = Global.PrileNo.My.MyProject.Forms.ControlPanel
                                Click(Panel.Refreshfeedback)
                                Return Panel.SpeedActualValue.Text
                            End Function)
                If Speed = "1200" Then Exit For
            Next
            ' The control word and RMS current are read before Stop is clicked, so they show the
            ' running state; Stop and Close come after that read.
            Dim Shows = Run(Function()
                                Dim Panel = Global.PrileNo.My.MyProject.Forms.ControlPanel
                                Dim Texts = {Panel.Controlword_copy.Text, Panel.CurrentRMS_copy.Text}
                                Click(Panel.StopCommand)
                                Panel.Close()
                                Return Texts
                            End Function)
            Dim Log = String.Join(vbLf, DriveLogSince(Before))
            Assert.Equal("1200", Speed)
            Assert.Equal("15", Shows(0))
            ' CDbl throws on text that is not a number, which also fails the test.
            Assert.True(CDbl(Shows(1)) > 0, Bus & ": Irms " & Shows(1))
            ' The same control word 15 (0F) is logged as "00 0F" over Modbus and "0F 00" over CAN,
            ' with the bytes in the opposite order; the 06 write comes from the Stop click.
            If Bus = "Modbus" Then
                Assert.Contains("write holding 009B x1 = 00 0F", Log)
                Assert.Contains("write holding 009B x1 = 00 06", Log)
            Else
                Assert.Contains("write 6040/00 = 0F 00", Log)
                Assert.Contains("write 6040/00 = 06 00", Log)
            End If
            Assert.Equal(Shown, Messages.Count)
        Next
    End Sub

    <Fact>
    Public Sub DiagnosticReadListsTheLoggedErrorsAndExplainsTheClickedOne()
        For Each Bus In {"CAN", "Modbus"}
            If Bus = "Modbus" Then UseModbus() Else UseCAN()
            Dim Shown = Messages.Count
            Dim Grid = Run(Function()
                               Click(Main.Diagnosimage)
                               Dim Panel = Global.PrileNo.My.MyProject.Forms.DiagnosticPanel
                               Click(Panel.LoadError)
                               ' Code, time and start count of each listed entry, then the explanation of the
                               ' next-to-last row (the stand-in's second oldest entry) once clicked.
                               Dim Rows = Panel.DiagnoseGrid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
                               Dim Texts = Rows.Select(Function(r) r.Cells(0).Value & "/" & r.Cells(1).Value & "/" & r.Cells(2).Value).ToList()
                               ' The click is raised only when there are at least two entries;
                               ' otherwise the explanation added below is empty and the OVER
                               ' TEMPERATURE check fails.
                               If Rows.Count > 1 Then Raise(Panel.DiagnoseGrid, "OnCellClick", New DataGridViewCellEventArgs(0, Rows(Rows.Count - 2).Index))
                               Texts.Add(If(Panel.Errorviewer.Visible, Panel.Errorviewer.Text, ""))
                               Panel.Close()
                               Return Texts
                           End Function)
            ' Grid holds one text per entry plus the explanation, so four items means at least
            ' three entries.
            Assert.True(Grid.Count >= 4, Bus & ": " & String.Join(" | ", Grid))
            ' Drops the explanation and keeps the last three entries in order; with entries e1 to
            ' e5, Take gives e1..e5, Reverse and Take(3) give e5,e4,e3, and the second Reverse
            ' gives e3,e4,e5, so Last(1) is the next-to-last row clicked above.
            Dim Last = Grid.Take(Grid.Count - 1).Reverse().Take(3).Reverse().ToList()
            Assert.StartsWith("8257/h: 512, m: 00, s: 30, ms: 172", Last(0))
            ' The third cell is the start count, so this entry's start count must be 40.
            Assert.EndsWith("/40", Last(0))
            Assert.StartsWith("8263/h: 388, m: 00, s: 21, ms: 875", Last(1))
            Assert.StartsWith("8258/h: 301, m: 00, s: 12, ms: 823", Last(2))
            Assert.StartsWith("OVER TEMPERATURE", Grid.Last())
            Assert.Equal(Shown, Messages.Count)
        Next
    End Sub

    <Fact>
    Public Sub OscilloscopeRunFillsTheChannelBuffersWithTheDrivesSamples()
        For Each Bus In {"CAN", "Modbus"}
            If Bus = "Modbus" Then UseModbus() Else UseCAN()
            Dim Before = DriveLogLines()
            Run(Sub()
                    Click(Main.OscilloscopeStart)
                    Dim Scope = Global.PrileNo.My.MyProject.Forms.Oscilloscope
                    Scope.ChanSel1.SelectedItem = "Temperature AMB"
                    ' Setting SelectedItem from code does not raise SelectionChangeCommitted, so
                    ' the event is raised explicitly as a user's choice would raise it.
                    Raise(Scope.ChanSel1, "OnSelectionChangeCommitted", EventArgs.Empty)
                    Click(Scope.StartOsc)
                End Sub)
            ' Waits up to 100 × 100 ms, about ten seconds, for channel 4's counter to reach 3.
            For Tries = 1 To 100
                If Run(Function() Oscilloscope.cont4X) >= 3 Then Exit For
                Thread.Sleep(100)
            Next
            Dim Counts = Run(Function()
                                 Dim Scope = Global.PrileNo.My.MyProject.Forms.Oscilloscope
                                 Click(Scope.StartOsc)
                                 ' StartOsc is clicked a second time before the shared counters
                                 ' and channel-1 buffers are copied, and the copy is taken before
                                 ' the form closes.
                                 Dim Filled = {Oscilloscope.cont1X, Oscilloscope.cont2X, Oscilloscope.cont3X, Oscilloscope.cont4X}
                                 ' Each counter is the index of the last filled sample, so one is
                                 ' added; a counter of 3 takes indices 0 to 3.
                                 Dim Samples = Oscilloscope.buff1Y.Take(Filled(0) + 1).ToList()
                                 Dim Times = Oscilloscope.buff1X.Take(Filled(0) + 1).ToList()
                                 Scope.Close()
                                 Return Tuple.Create(Filled, Samples, Times)
                             End Function)
            Dim Log = String.Join(vbLf, DriveLogSince(Before))
            Assert.True(Counts.Item1.All(Function(n) n >= 3), Bus & ": " & String.Join(",", Counts.Item1))
            ' Sample 0 is the start; each later one is the stand-in's ambient temperature.
            Assert.All(Counts.Item2.Skip(1), Sub(v) Assert.Equal(25.0, v))
            ' The time is compared with index 1, not 0, because sample 0 is the start.
            Assert.True(Counts.Item3.Last() > Counts.Item3(1), Bus & ": time runs")
            If Bus = "Modbus" Then
                ' Each ".." matches any single byte, so only the second byte must be 42.
                Assert.Matches("write holding 0000 x2 = .. 42 ", Log)
                Assert.Contains("read input 0000 x8", Log)
            Else
                Assert.Contains("write 2020/00 = 42", Log)
                Assert.Contains("read 201F/00", Log)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Both decimal separators must be accepted: "30.5" gives 30.5 and "-0,25" gives -0.25.
    ''' </summary>
    <Fact>
    Public Sub OscilloscopeCustomLimitsTakeDecimalValues()
        UseModbus()
        Dim Limits = Run(Function()
                             Click(Main.OscilloscopeStart)
                             Dim Scope = Global.PrileNo.My.MyProject.Forms.Oscilloscope
                             Scope.Chmax1.Text = "30.5"
                             Press(Scope.Chmax1, ChrW(Keys.Return))
                             Scope.Chmin1.Text = "-0,25"
                             Press(Scope.Chmin1, ChrW(Keys.Return))
                             Scope.Close()
                             Return {Oscilloscope.memaxy1, Oscilloscope.meminy1}
                         End Function)
        Assert.Equal({30.5, -0.25}, Limits)
    End Sub

    Private Shared Sub Press(Box As Control, Key As Char)
        Raise(Box, "OnKeyPress", New KeyPressEventArgs(Key))
    End Sub

    ''' <summary>Raises a control's event through its protected On... method, as the user's action does.</summary>
    Private Shared Sub Raise(Target As Control, OnEvent As String, Args As EventArgs)
        ' The parameter type is the runtime type of Args, so a DataGridViewCellEventArgs finds
        ' OnCellClick(DataGridViewCellEventArgs); if nothing matches, GetMethod returns Nothing
        ' and Invoke fails with a NullReferenceException.
        Target.GetType().GetMethod(OnEvent, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {Args.GetType()}, Nothing).Invoke(Target, {Args})
    End Sub

End Class
