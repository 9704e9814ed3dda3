' Runs acquisition for a four-channel oscilloscope form. It starts and stops the request, update
' and calculate timers held by Form1, sends the channel selections and the periodic data requests
' over either a CAN or a Modbus link, and keeps the axis limits and control layout in step.
' StartOsc_Click switches between running and stopped. On start it calls StartPlot, which sends
' the selections through Param_Selector before starting the timers. On stop, StopSeries halts the
' timers and redraws once. ChannelControlValue fills the per-channel Y limits, either from the
' buffered samples or from the limit text boxes, depending on AutoUpdateON.
Imports System.Threading
Imports ScottPlot
Imports System.Drawing.Drawing2D
Imports ScottPlot.Plottable
Imports System.Runtime.CompilerServices
Partial Public Class Oscilloscope
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In auto mode each channel's limits are its buffer max and min widened by a margin of 10% of
    ''' the sum of their absolute values, which equals the span only when the two extremes have
    ''' opposite signs. In manual mode the limits are read back from the text boxes instead.
    ''' </summary>
    Public Sub ChannelControlValue()
        If AutoUpdateON Then
            Dim ch1diffmax As Double = 0
            Dim ch2diffmax As Double = 0
            Dim ch3diffmax As Double = 0
            Dim ch4diffmax As Double = 0

            Dim ch1maxtemp As Double = 0
            Dim ch2maxtemp As Double = 0
            Dim ch3maxtemp As Double = 0
            Dim ch4maxtemp As Double = 0

            Dim ch1mintemp As Double = 0
            Dim ch2mintemp As Double = 0
            Dim ch3mintemp As Double = 0
            Dim ch4mintemp As Double = 0

            Dim CH1NEG As Boolean = False
            Dim CH2NEG As Boolean = False
            Dim CH3NEG As Boolean = False
            Dim CH4NEG As Boolean = False

            Dim CH1NEGMIN As Boolean = False
            Dim CH2NEGMIN As Boolean = False
            Dim CH3NEGMIN As Boolean = False
            Dim CH4NEGMIN As Boolean = False
            ' Absolute values of both extremes are taken first so the margin grows with how far
            ' each extreme lies from zero, whatever its sign.
            If buff1Y.Max() < 0 Then
                ch1maxtemp = buff1Y.Max() * -1
                CH1NEG = True
            Else
                ch1maxtemp = buff1Y.Max()
            End If
            If buff2Y.Max() < 0 Then
                ch2maxtemp = buff2Y.Max() * -1
                CH2NEG = True
            Else
                ch2maxtemp = buff2Y.Max()
            End If
            If buff3Y.Max() < 0 Then
                ch3maxtemp = buff3Y.Max() * -1
                CH3NEG = True
            Else
                ch3maxtemp = buff3Y.Max()
            End If
            If buff4Y.Max() < 0 Then
                ch4maxtemp = buff4Y.Max() * -1
                CH4NEG = True
            Else
                ch4maxtemp = buff4Y.Max()
            End If
            If buff1Y.Min() < 0 Then
                ch1mintemp = buff1Y.Min() * -1
                CH1NEGMIN = True
            Else
                ch1mintemp = buff1Y.Min()
            End If
            If buff2Y.Min() < 0 Then
                ch2mintemp = buff2Y.Min() * -1
                CH2NEGMIN = True
            Else
                ch2mintemp = buff2Y.Min()
            End If
            If buff3Y.Min() < 0 Then
                ch3mintemp = buff3Y.Min() * -1
                CH3NEGMIN = True
            Else
                ch3mintemp = buff3Y.Min()
            End If
            If buff4Y.Min() < 0 Then
                ch4mintemp = buff4Y.Min() * -1
                CH4NEGMIN = True
            Else
                ch4mintemp = buff4Y.Min()
            End If
            ' Worked example: samples from -2 to 8 give ch1maxtemp 8 and ch1mintemp 2, so the
            ' margin is (8+2)*0.1 = 1. memaxy1 then becomes 9 and meminy1 becomes -3. With samples
            ' from 3 to 5 the margin is (5+3)*0.1 = 0.8, giving limits 5.8 and 2.2.
            ch1diffmax = (ch1maxtemp + ch1mintemp) * 0.1
            ch2diffmax = (ch2maxtemp + ch2mintemp) * 0.1
            ch3diffmax = (ch3maxtemp + ch3mintemp) * 0.1
            ch4diffmax = (ch4maxtemp + ch4mintemp) * 0.1

            If CH1NEG Then
                memaxy1 = buff1Y.Max() + ch1diffmax
                CH1NEG = False
            Else
                memaxy1 = buff1Y.Max() + ch1diffmax
            End If

            If CH2NEG Then
                memaxy2 = buff2Y.Max() + ch2diffmax
                CH2NEG = False
            Else
                memaxy2 = buff2Y.Max() + ch2diffmax
            End If

            If CH3NEG Then
                memaxy3 = buff3Y.Max() + ch3diffmax
                CH3NEG = False
            Else
                memaxy3 = buff3Y.Max() + ch3diffmax
            End If

            If CH4NEG Then
                memaxy4 = buff4Y.Max() + ch4diffmax
                CH4NEG = False
            Else
                memaxy4 = buff4Y.Max() + ch4diffmax
            End If

            If CH1NEGMIN Then
                meminy1 = buff1Y.Min() - ch1diffmax
                CH1NEGMIN = False
            Else
                meminy1 = buff1Y.Min() - ch1diffmax
            End If

            If CH2NEGMIN Then
                meminy2 = buff2Y.Min() - ch2diffmax
                CH2NEGMIN = False
            Else
                meminy2 = buff2Y.Min() - ch2diffmax
            End If

            If CH3NEGMIN Then
                meminy3 = buff3Y.Min() - ch3diffmax
                CH3NEGMIN = False
            Else
                meminy3 = buff3Y.Min() - ch3diffmax
            End If

            If CH4NEGMIN Then
                meminy4 = buff4Y.Min() - ch4diffmax
                CH4NEGMIN = False
            Else
                meminy4 = buff4Y.Min() - ch4diffmax
            End If

            If memaxy1 = meminy1 Then
                memaxy1 = memaxy1 + ch1diffmax
                meminy1 = meminy1 - ch1diffmax
            End If

            If memaxy2 = meminy2 Then
                memaxy2 = memaxy2 + ch2diffmax
                meminy2 = meminy2 - ch2diffmax
            End If

            If memaxy3 = meminy3 Then
                memaxy3 = memaxy3 + ch3diffmax
                meminy3 = meminy3 - ch3diffmax
            End If

            If memaxy4 = meminy4 Then
                memaxy4 = memaxy4 + ch4diffmax
                meminy4 = meminy4 - ch4diffmax
            End If

            ' A box with focus is skipped so the periodic refresh does not overwrite a limit the
            ' user is currently typing. The Double is converted to text implicitly.
            If Chmax1.Focused <> True Then
                Chmax1.Text = memaxy1
            End If
            If Chmin1.Focused <> True Then
                Chmin1.Text = meminy1
            End If
            If Chmax2.Focused <> True Then
                Chmax2.Text = memaxy2
            End If
            If Chmin2.Focused <> True Then
                Chmin2.Text = meminy2
            End If
            If Chmax3.Focused <> True Then
                Chmax3.Text = memaxy3
            End If
            If Chmin3.Focused <> True Then
                Chmin3.Text = meminy3
            End If
            If Chmax4.Focused <> True Then
                Chmax4.Text = memaxy4
            End If
            If Chmin4.Focused <> True Then
                Chmin4.Text = meminy4
            End If
        Else
            ' Each box is passed through Form1.TextController1. A result of "-" or an empty string
            ' keeps the previous limit, so a half-typed negative number or a cleared box does not
            ' replace it. Any other result is converted implicitly to Double.
            Dim TempStr As String
            TempStr = Form1.TextController1(Chmax1.Text)
            If TempStr <> "-" Then
                If TempStr <> "" Then
                    memaxy1 = TempStr
                End If
            End If

            TempStr = Form1.TextController1(Chmin1.Text)
            If TempStr <> "-" Then
                If TempStr <> "" Then
                    meminy1 = TempStr
                End If
            End If


            TempStr = Form1.TextController1(Chmax2.Text)
            If TempStr <> "-" Then
                If TempStr <> "" Then
                    memaxy2 = TempStr
                End If
            End If

            TempStr = Form1.TextController1(Chmin2.Text)
            If TempStr <> "-" Then
                If TempStr <> "" Then
                    meminy2 = TempStr
                End If
            End If

            TempStr = Form1.TextController1(Chmax3.Text)
            If TempStr <> "-" Then
                If TempStr <> "" Then
                    memaxy3 = TempStr
                End If
            End If

            TempStr = Form1.TextController1(Chmin3.Text)
            If TempStr <> "-" Then
                If TempStr <> "" Then
                    meminy3 = TempStr
                End If
            End If

            TempStr = Form1.TextController1(Chmax4.Text)
            If TempStr <> "-" Then
                If TempStr <> "" Then
                    memaxy4 = TempStr
                End If
            End If

            TempStr = Form1.TextController1(Chmin4.Text)
            If TempStr <> "-" Then
                If TempStr <> "" Then
                    meminy4 = TempStr
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, scaling each child's contents before the child itself.
    ''' Scale factors are percentages, where 100 leaves a control unchanged: a height of 50 with
    ''' factor 120 becomes 60. Nested controls move only vertically, and a control named Panel1 is
    ''' skipped along with its whole subtree.
    ''' </summary>
    Public Function ResizeLoop(Root As Object, scalefactorWidth As Integer, scalefactorHeight As Integer)
        For Each Controll In Root.Controls
            If Controll.name <> "Panel1" Then
                If Controll.controls.Count > 0 Then
                    ResizeLoop(Controll, scalefactorWidth, scalefactorHeight)
                End If
                Controll.Height = Controll.Height * scalefactorHeight / 100
                Controll.Width = Controll.Width * scalefactorWidth / 100
                Controll.Location = New Point(Controll.Location.X, Controll.Location.Y * scalefactorHeight / 100)
            End If
        Next Controll
    End Function
    ''' <summary>
    ''' Handles both ResizeEnd and SizeChanged, scaling against OscilloscopeSize, the size recorded
    ''' after the previous pass. Each pass therefore applies only the change since then. For
    ''' example, a width going from 800 to 1000 gives scaleW = 125. While the form is hidden nothing
    ''' is scaled and the recorded size is not updated.
    ''' </summary>
    Private Sub Oscilloscope_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd, Me.SizeChanged
        If Me.Visible Then
            With Me.Size
                Dim SizeChanger = OscilloscopeSize

                ' The ratio is rounded to a whole percent when it is stored in an Integer.
                Dim scaleH As Integer = (.Height / SizeChanger.Height) * 100
                Dim scaleW As Integer = (.Width / SizeChanger.Width) * 100

                For Each Controll In Me.Controls
                    ' At top level both Panel1 and Panel14 keep their size and position, and so do
                    ' their children.
                    If Controll.name <> "Panel1" AndAlso Controll.name <> "Panel14" Then
                        If Controll.controls.Count > 0 Then
                            ResizeLoop(Controll, scaleW, scaleH)
                        End If
                        With Controll
                            'controls on form
                            .Height = .Height * scaleH / 100
                            .Width = .Width * scaleW / 100
                            ' Top-level controls move in both X and Y, unlike the nested controls
                            ' handled in ResizeLoop, which move only in Y.
                            .Location = New Point(.Location.X * scaleW / 100, .Location.Y)
                            .Location = New Point(.Location.X, .Location.Y * scaleH / 100)
                        End With
                    End If
                Next Controll
            End With
            OscilloscopeSize = Me.Size
        End If
    End Sub
    ''' <summary>
    ''' Sets the first time stamp of each channel buffer to zero when it is above 1, so a restarted
    ''' capture's X axis starts at zero. Values of 1 or less are left as they are.
    ''' </summary>
    Public Sub Timetozero()
        If buff1X(0) > 1 Then
            buff1X(0) = 0
        End If
        If buff2X(0) > 1 Then
            buff2X(0) = 0
        End If
        If buff3X(0) > 1 Then
            buff3X(0) = 0
        End If
        If buff4X(0) > 1 Then
            buff4X(0) = 0
        End If
    End Sub
    ''' <summary>
    ''' Clamps the requested X range to the data on hand: the minimum cannot fall below buff1X(0)
    ''' and the maximum cannot exceed Form1.TIME0. For example, with buff1X(0)=0, TIME0=12, MinX "2"
    ''' and MaxX "20", the result is CustomXmin 2 and CustomXmax 12, and MaxX is rewritten to 12.
    ''' </summary>
    Private Sub CustomXEnter_Click(sender As Object, e As EventArgs) Handles CustomXEnter.Click
        'X controller
        Dim temptimemax As Double = Convert.ToDouble(RenderMaxvalue)
        temptimemax = Form1.TIME0

        Dim AXmax As Double = 0
        Dim AXmin As Double = 0
        ' The text boxes are compared and converted as numbers through implicit conversion.
        If buff1X(0) > MinX.Text Then
            AXmin = Convert.ToDouble(buff1X(0))
        Else
            AXmin = Convert.ToDouble(MinX.Text)
        End If
        If Form1.TIME0 > MaxX.Text Then
            AXmax = Convert.ToDouble(MaxX.Text)
        Else
            AXmax = Convert.ToDouble(Form1.TIME0)
        End If
        If AXmax < AXmin Then
            MsgBox("Error message: " + vbNewLine + "Upper value lower than the minimum value.", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If temptimemax > AXmax Then
            CustomXmax = MaxX.Text
        Else
            CustomXmax = temptimemax
            MaxX.Text = temptimemax
        End If
        If AXmin <= buff1X(0) Then
            CustomXmin = AXmin
            MinX.Text = AXmin
        Else
            CustomXmin = MinX.Text
        End If
        'Render Active Oscilloscope
        If StartOsc.Text = "Start" Then
            SetLimitsAxis()
            PrintNextSignal()
            DataPlot1.RenderRequest(RenderType.LowQualityThenHighQualityDelayed)
        End If

    End Sub
    Private Sub StartOsc_Click(sender As Object, e As EventArgs) Handles StartOsc.Click
        If StartOsc.Text = "Start" Then
            ' selectorCH picks which fixed CAN request OscilloscopeRequestData sends, with values
            ' 0 to 3. A value of 4 is wrapped back to 0 before running.
            If selectorCH = 4 Then
                selectorCH = 0
            End If
            StartOsc.Text = "Stop"
            OscilloTicking = True
            TrackerSel_SelectedIndexChanged(Nothing, Nothing, "end")
            Timetozero()
            SampleRate.BackColor = Color.White
            RenderRate.BackColor = Color.White
            SampleRate.ForeColor = Color.Black
            RenderRate.ForeColor = Color.Black
            ' The Form1 flags are set before StartPlot starts the timers, so the first ticks
            ' already see the oscilloscope as on.
            Form1.FirstTimeCall = True
            Form1.OscilloOn = True
            Panel16.Visible = False
            StartPlot()
        ElseIf StartOsc.Text = "Stop" Then
            StartOsc.Text = "Start"
            Panel16.Visible = True
            StopSeries()
            Form1.OscilloOn = False
            OscilloTicking = False
        End If
    End Sub
    ''' <summary>
    ''' The channel selections are sent before any timer starts. The time stamps are reset only when
    ''' Form1.TIME0 is zero, so starting again with a nonzero TIME0 keeps the existing time base.
    ''' </summary>
    Public Sub StartPlot()
        Param_Selector()
        If Form1.TIME0 = 0 Then
            Form1.TIME1 = Date.UtcNow
            Form1.TIME2 = Date.UtcNow
            Form1.TIME5 = Date.UtcNow
            Form1.TIME7 = Date.UtcNow
            Form1.TIME3 = TimeSpan.Zero
        End If
        Form1.OscilloRequest.Enabled = True
        Form1.OscilloUpdate.Enabled = True
        Form1.OscilloUpdate.Start()
        Form1.OscilloRequest.Start()
        Form1.OscilloCalculate.Start()
    End Sub
    Public Sub StopSeries()
        ' All three timers are stopped before the plot is cleared and redrawn.
        Form1.OscilloUpdate.Stop()
        Form1.OscilloCalculate.Stop()
        Form1.OscilloRequest.Stop()
        ' The last OscilloUpdate tick may have cleared the plot, so the lines are put back once for
        ' the redraws made while stopped (tracker, channel switches, interval).
        DataPlot1.Plot.Clear()
        PrintNextSignal()
        StartOsc.Text = "Start"
    End Sub
    ''' <summary>
    ''' Sends one data request per call and only while running. Over CAN, one fixed frame is sent
    ''' for the current selectorCH, and any value outside 0 to 3 sends nothing. Over Modbus, a
    ''' single request with its CRC appended is sent.
    ''' </summary>
    Public Sub OscilloscopeRequestData()
        If StartOsc.Text = "Stop" Then
            If Form1.ConnCAN Then
                If selectorCH = 0 Then
                    Call CANWriteLog(Form1.AddressCAN + "84F1C200000000000")
                ElseIf selectorCH = 1 Then
                    Call CANWriteLog(Form1.AddressCAN + "84B1D200000000000")
                ElseIf selectorCH = 2 Then
                    Call CANWriteLog(Form1.AddressCAN + "84F1E200000000000")
                ElseIf selectorCH = 3 Then
                    Call CANWriteLog(Form1.AddressCAN + "84B1F200000000000")
                End If
            ElseIf Form1.ConnModbus Then
                Dim temppy As String = Form1.AddressHex + "0400000008"
                ' MemoIndex is set before the write, and the calling thread is then blocked for
                ' Readingwait before Form1.WaitertimeC(1) runs.
                Form1.MemoIndex = "0000"
                ModbusWriteLog(DataConvert.ModbusWriteCRCalc(temppy))
                Thread.Sleep(Readingwait)
                Form1.WaitertimeC(1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the four channel selections into Form1.CHParam and sends them to the device in the
    ''' form the active link needs. If neither link is connected, nothing is sent or stored.
    ''' </summary>
    Public Sub Param_Selector()
        Dim CH1par As String
        Dim CH2par As String
        Dim CH3par As String
        Dim CH4par As String
        If Form1.ConnCAN Then
            CH1par = ChanSel1.SelectedItem
            CH2par = ChanSel2.SelectedItem
            CH3par = ChanSel3.SelectedItem
            CH4par = ChanSel4.SelectedItem
            ' CANmessAss builds one message per channel. Index 0 to 3 of its result matches
            ' channels 1 to 4.
            Dim Memstmp As String() = CANmessAss(CH1par, CH2par, CH3par, CH4par)
            Form1.CHParam(0) = CH1par
            Form1.CHParam(1) = CH2par
            Form1.CHParam(2) = CH3par
            Form1.CHParam(3) = CH4par
            ' In Visual Basic a string compared with Nothing is treated as empty, so a channel
            ' with no selection, or an empty one, sends no message.
            If CH1par <> Nothing Then
                Call CANWriteLog(Memstmp(0))
            End If
            If CH2par <> Nothing Then
                Call CANWriteLog(Memstmp(1))
            End If
            If CH3par <> Nothing Then
                Call CANWriteLog(Memstmp(2))
            End If
            If CH4par <> Nothing Then
                Call CANWriteLog(Memstmp(3))
            End If
        ElseIf Form1.ConnModbus Then
            ' MbChSelectionON is raised before the Modbus selection is built. All four selections
            ' are passed, including empty ones.
            MbChSelectionON = True
            CH1par = ChanSel1.SelectedItem
            CH2par = ChanSel2.SelectedItem
            CH3par = ChanSel3.SelectedItem
            CH4par = ChanSel4.SelectedItem
            Form1.CHParam(0) = CH1par
            Form1.CHParam(1) = CH2par
            Form1.CHParam(2) = CH3par
            Form1.CHParam(3) = CH4par

            ModbusmessAss(CH1par, CH2par, CH3par, CH4par)

        End If
    End Sub
End Class
