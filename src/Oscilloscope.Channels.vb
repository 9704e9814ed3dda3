' Drives the four channels of the oscilloscope form. It builds the Modbus frame that picks what
' each channel reads, and shows or hides each channel's line and axis on the shared plot. It also
' derives Y-axis limits and the X window from the sample buffers and clears those buffers. The
' methods share the per-channel arrays buff1X..buff4Y, the limit fields memaxy1..4 and meminy1..4,
' and Form1's CHParam, LinesContain, AxisContain, TIME0 and FirstTimeCall. Several handlers end
' with SetLimitsAxis followed by DataPlot1.Render, but only while the StartOsc button reads
' "Start".
Imports ScottPlot.Plottable

Partial Public Class Oscilloscope
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one frame as hex text: Form1.AddressHex, a fixed hex header, then one byte per
    ''' channel. Each byte comes from SetOscilloscopeValue in "read" mode for that channel's name.
    ''' The frame then goes through DataConvert.ModbusWriteCRCalc, and the result is passed to
    ''' DataManagement.ModbusWriteLog.
    ''' </summary>
    Public Sub ModbusmessAss(CH1 As String, CH2 As String, CH3 As String, CH4 As String)
        Dim par1 As Integer
        Dim par2 As Integer
        Dim par3 As Integer
        Dim par4 As Integer
        Dim CH1val As String
        Dim CH2val As String
        Dim CH3val As String
        Dim CH4val As String
        Dim FinalToSentArrayMb As String

        ' The channel bytes are appended to this prefix further down, so the header must stay
        ' first.
        FinalToSentArrayMb = Form1.AddressHex & "100000000204"

        ' In VB a String compared with = Nothing is true for both Nothing and "", so a missing or
        ' empty argument falls back to the text shown in that channel's combo box.
        If CH1 = Nothing Then
            CH1 = ChanSel1.Text
        End If

        If CH2 = Nothing Then
            CH2 = ChanSel2.Text
        End If

        If CH3 = Nothing Then
            CH3 = ChanSel3.Text
        End If

        If CH4 = Nothing Then
            CH4 = ChanSel4.Text
        End If

        ' Each name becomes an integer that is later written as one byte of the frame, so the
        ' order of these four calls does not matter, but the order of appending does.
        par1 = SetOscilloscopeValue("read", CH1, 0)
        par2 = SetOscilloscopeValue("read", CH2, 0)
        par3 = SetOscilloscopeValue("read", CH3, 0)
        par4 = SetOscilloscopeValue("read", CH4, 0)

        ' Records the names actually used, including fallbacks. Oscilloscope_Closing only fills
        ' slots of CHParam that are still empty.
        Form1.CHParam(0) = CH1
        Form1.CHParam(1) = CH2
        Form1.CHParam(2) = CH3
        Form1.CHParam(3) = CH4

        ' X2 pads to at least two uppercase hex digits: 10 gives "0A" and 255 gives "FF". A value
        ' above 255 yields more digits and so changes the frame length.
        CH1val = String.Format("{0:X2}", par1)
        CH2val = String.Format("{0:X2}", par2)
        CH3val = String.Format("{0:X2}", par3)
        CH4val = String.Format("{0:X2}", par4)

        If CH1val = Nothing Then
            CH1val = "00"
        End If
        If CH2val = Nothing Then
            CH2val = "00"
        End If
        If CH3val = Nothing Then
            CH3val = "00"
        End If
        If CH4val = Nothing Then
            CH4val = "00"
        End If

        ' Bytes are swapped within each pair of channels. For example, CH1=1, CH2=2, CH3=3, CH4=4
        ' append "02010403".
        FinalToSentArrayMb = FinalToSentArrayMb & CH2val & CH1val & CH4val & CH3val
        ' Form1.MemoIndex is reset to "0000" before the frame is handed on.
        Form1.MemoIndex = "0000"
        DataManagement.ModbusWriteLog(DataConvert.ModbusWriteCRCalc(FinalToSentArrayMb))
        ' The 10 ms pause blocks whichever thread calls this method, including the UI thread when
        ' the call comes from an event handler.
        Threading.Thread.Sleep(10)

    End Sub


    ''' <summary>
    ''' Puts a 10% margin on each channel's Y range relative to zero: the maximum is multiplied by
    ''' 1.1 and the minimum by 0.9. For example, max 50 gives 55 and min 10 gives 9. With negative
    ''' values the direction follows the sign, so min -20 gives -18.
    ''' </summary>
    Private Sub Autoscale_Click(sender As Object, e As EventArgs) Handles AutoScale.Click

        Chmax1.Text = Convert.ToString(buff1Y.Max + buff1Y.Max * 0.1)
        Chmax2.Text = Convert.ToString(buff2Y.Max + buff2Y.Max * 0.1)
        Chmax3.Text = Convert.ToString(buff3Y.Max + buff3Y.Max * 0.1)
        Chmax4.Text = Convert.ToString(buff4Y.Max + buff4Y.Max * 0.1)

        Chmin1.Text = Convert.ToString(buff1Y.Min + buff1Y.Min * -0.1)
        Chmin2.Text = Convert.ToString(buff2Y.Min + buff2Y.Min * -0.1)
        Chmin3.Text = Convert.ToString(buff3Y.Min + buff3Y.Min * -0.1)
        Chmin4.Text = Convert.ToString(buff4Y.Min + buff4Y.Min * -0.1)

        ' The same limits are stored in the memaxy/meminy fields, which the Timeinterval handler
        ' also overwrites with its own rule.
        memaxy1 = buff1Y.Max + buff1Y.Max * 0.1
        memaxy2 = buff2Y.Max + buff2Y.Max * 0.1
        memaxy3 = buff3Y.Max + buff3Y.Max * 0.1
        memaxy4 = buff4Y.Max + buff4Y.Max * 0.1
        meminy1 = buff1Y.Min + buff1Y.Min * -0.1
        meminy2 = buff2Y.Min + buff2Y.Min * -0.1
        meminy3 = buff3Y.Min + buff3Y.Min * -0.1
        meminy4 = buff4Y.Min + buff4Y.Min * -0.1

        ' The X range comes from channel 1's buffer alone. CustomXmin and RenderMinvalue both
        ' start at its smallest x.
        CustomXmin = buff1X.Min
        RenderMinvalue = buff1X.Min
        CustomXmax = buff1X.Max
        AutoUpdateON = True

        ' When the StartOsc button does not read "Start", nothing is redrawn here; the new fields
        ' and texts simply stay set.
        If StartOsc.Text = "Start" Then
            SetLimitsAxis()
            PrintNextSignal()
            DataPlot1.Render(False, False)
        End If

    End Sub

    ''' <summary>
    ''' Makes the X window end at Form1.TIME0 and fixes its start at MinimXvalue. MaximXvalue always
    ''' tracks TIME0 except in the short-window case at the bottom.
    ''' </summary>
    Public Sub SetXSpan()
        MaximXvalue = Form1.TIME0
        ' Past 200 the window slides and keeps a width of 200. For example, TIME0=250 gives
        ' 50..250, and MinimXvalue moves to 50.
        If Form1.TIME0 > 200 Then
            MinimXvalue = Form1.TIME0 - 200
            DataPlot1.Plot.SetAxisLimitsX(MinimXvalue, Form1.TIME0)
        ElseIf Form1.TIME0 >= 150 And Form1.TIME0 < 200 Then
            DataPlot1.Plot.SetAxisLimitsX(MinimXvalue, Form1.TIME0)
        ElseIf Form1.TIME0 >= 100 And Form1.TIME0 < 150 Then
            DataPlot1.Plot.SetAxisLimitsX(MinimXvalue, Form1.TIME0)
        ElseIf Form1.TIME0 >= 80 And Form1.TIME0 < 100 Then
            DataPlot1.Plot.SetAxisLimitsX(MinimXvalue, Form1.TIME0)
        ElseIf Form1.TIME0 >= 50 And Form1.TIME0 < 80 Then
            DataPlot1.Plot.SetAxisLimitsX(MinimXvalue, Form1.TIME0)
        ElseIf Form1.TIME0 >= 25 And Form1.TIME0 < 50 Then
            DataPlot1.Plot.SetAxisLimitsX(MinimXvalue, Form1.TIME0)
        ElseIf Form1.TIME0 >= 10 And Form1.TIME0 < 25 Then
            DataPlot1.Plot.SetAxisLimitsX(MinimXvalue, Form1.TIME0)
        Else
            If Form1.TIME0 - MinimXvalue < 10 Then
                DataPlot1.Plot.SetAxisLimitsX(MinimXvalue, MinimXvalue + 10)
                MaximXvalue = MinimXvalue + 10
            Else
                DataPlot1.Plot.SetAxisLimitsX(MinimXvalue, Form1.TIME0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the sender's Name, read late-bound through Object, to pick channel 1 to 4. Any other
    ''' name leaves selsw at 0, so no case matches and only the layout step and redraw run.
    ''' </summary>
    Public Sub ChannelSelector(sender As Object)
        Dim selsw As Integer = 0

        If sender.name = "ActCh1" Then
            selsw = 1
        ElseIf sender.name = "ActCh2" Then
            selsw = 2
        ElseIf sender.name = "ActCh3" Then
            selsw = 3
        ElseIf sender.name = "ActCh4" Then
            selsw = 4
        End If

        ' Channel 1 uses index 0 of Form1.LinesContain and AxisContain, while channels 2 to 4 use
        ' indices 2 to 4; index 1 is not touched here.
        Select Case selsw
            Case 1
                If ActCh1.Checked Then
                    ' CType throws InvalidCastException if the stored plottable is not a
                    ' SignalPlotBase(Of Double).
                    CType(Form1.LinesContain(0), SignalPlotBase(Of Double)).Color = Color.Red
                    Form1.AxisContain(0).Hide(False)
                    Form1.AxisContain(0).Label("Channel 1", Color.Red)
                Else
                    ' A hidden channel keeps its plottable and axis. It only becomes transparent,
                    ' with its axis hidden and its label empty, so the list indices stay the same.
                    CType(Form1.LinesContain(0), SignalPlotBase(Of Double)).Color = Color.Transparent
                    Form1.AxisContain(0).Hide(True)
                    Form1.AxisContain(0).Label("", Color.Transparent)
                End If
            Case 2
                If ActCh2.Checked Then
                    CType(Form1.LinesContain(2), SignalPlotBase(Of Double)).Color = Color.DarkOrange
                    Form1.AxisContain(2).Hide(False)
                    Form1.AxisContain(2).Label("Channel 2", Color.DarkOrange)
                Else
                    CType(Form1.LinesContain(2), SignalPlotBase(Of Double)).Color = Color.Transparent
                    Form1.AxisContain(2).Hide(True)
                    Form1.AxisContain(2).Label("", Color.Transparent)
                End If
            Case 3
                If ActCh3.Checked Then
                    CType(Form1.LinesContain(3), SignalPlotBase(Of Double)).Color = Color.Blue
                    Form1.AxisContain(3).Hide(False)
                    Form1.AxisContain(3).Label("Channel 3", Color.Blue)
                Else
                    CType(Form1.LinesContain(3), SignalPlotBase(Of Double)).Color = Color.Transparent
                    Form1.AxisContain(3).Hide(True)
                    Form1.AxisContain(3).Label("", Color.Transparent)
                End If
            Case 4
                If ActCh4.Checked Then
                    CType(Form1.LinesContain(4), SignalPlotBase(Of Double)).Color = Color.ForestGreen
                    Form1.AxisContain(4).Hide(False)
                    Form1.AxisContain(4).Label("Channel 4", Color.ForestGreen)
                Else
                    CType(Form1.LinesContain(4), SignalPlotBase(Of Double)).Color = Color.Transparent
                    Form1.AxisContain(4).Hide(True)
                    Form1.AxisContain(4).Label("", Color.Transparent)
                End If
        End Select

        ChartPosVisual()

        If StartOsc.Text = "Start" Then
            SetLimitsAxis()
            DataPlot1.Render(False, False)
        End If
    End Sub

    Public Sub ChartPosVisual()
        Dim counter As Integer = 0
        ' New Boolean(3) makes four elements, indices 0 to 3, because the VB bound is inclusive.
        ' Index 0 corresponds to ActCh1.
        Dim chandata() As Boolean = New Boolean(3) {}
        Dim selsw As Integer
        For selsw = 1 To 4
            Select Case selsw
                Case 1
                    If ActCh1.Checked Then
                        chandata(0) = True
                        counter += 1
                    ElseIf Not ActCh1.Checked Then
                        chandata(0) = False
                    End If
                Case 2
                    If ActCh2.Checked Then
                        chandata(1) = True
                        counter += 1
                    ElseIf Not ActCh2.Checked Then
                        chandata(1) = False
                    End If
                Case 3
                    If ActCh3.Checked Then
                        chandata(2) = True
                        counter += 1
                    ElseIf Not ActCh3.Checked Then
                        chandata(2) = False
                    End If
                Case 4
                    If ActCh4.Checked Then
                        chandata(3) = True
                        counter += 1
                    ElseIf Not ActCh4.Checked Then
                        chandata(3) = False
                    End If
            End Select
        Next
    End Sub

    ''' <summary>
    ''' CheckStateChanged events are ignored until Form1.FirstTimeCall is True.
    ''' </summary>
    Private Sub ActCh1_CheckedChanged(sender As Object, e As EventArgs) Handles ActCh1.CheckStateChanged
        If Form1.FirstTimeCall Then
            ChannelSelector(sender)
        End If
    End Sub

    Private Sub ActCh2_CheckedChanged(sender As Object, e As EventArgs) Handles ActCh2.CheckStateChanged
        If Form1.FirstTimeCall Then
            ChannelSelector(sender)
        End If
    End Sub

    Private Sub ActCh3_CheckedChanged(sender As Object, e As EventArgs) Handles ActCh3.CheckStateChanged
        If Form1.FirstTimeCall Then
            ChannelSelector(sender)
        End If
    End Sub

    Private Sub ActCh4_CheckedChanged(sender As Object, e As EventArgs) Handles ActCh4.CheckStateChanged
        If Form1.FirstTimeCall Then
            ChannelSelector(sender)
        End If
        ' FirstTimeCall is set only after ActCh4's check. So ActCh4's first event while the flag
        ' is False is skipped, and every later event of any box reaches ChannelSelector.
        Form1.FirstTimeCall = True
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires when the user picks an item, not when code sets the
    ''' selection, so programmatic changes do not reach Param_Selector.
    ''' </summary>
    Public Sub ChanSel1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ChanSel1.SelectionChangeCommitted
        Param_Selector()
    End Sub

    Public Sub ChanSel2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ChanSel2.SelectionChangeCommitted
        Param_Selector()
    End Sub

    Public Sub ChanSel3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ChanSel3.SelectionChangeCommitted
        Param_Selector()
    End Sub

    Public Sub ChanSel4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ChanSel4.SelectionChangeCommitted
        Param_Selector()
    End Sub

    ''' <summary>
    ''' From index 5 upward the limits use a margin of 10% of |max| + |min|. That margin is added
    ''' above the maximum and subtracted below the minimum. For example, max 40 and min -10 give 45
    ''' and -15, and a flat signal at 3 gives 3.6 and 2.4.
    ''' </summary>
    Public Sub Timeinterval_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Timeinterval.SelectedIndexChanged
        If Timeinterval.SelectedIndex >= 5 Then
            Dim deltay1up As Double = Nothing
            Dim deltay2up As Double = Nothing
            Dim deltay3up As Double = Nothing
            Dim deltay4up As Double = Nothing
            Dim ChmaxC1 As Double = Nothing
            Dim ChmaxC2 As Double = Nothing
            Dim ChmaxC3 As Double = Nothing
            Dim ChmaxC4 As Double = Nothing
            Dim ChminC1 As Double = Nothing
            Dim ChminC2 As Double = Nothing
            Dim ChminC3 As Double = Nothing
            Dim ChminC4 As Double = Nothing
            ' A Boolean set to Nothing starts as False.
            Dim flagScaleUp1 As Boolean = Nothing
            Dim flagScaleUp2 As Boolean = Nothing
            Dim flagScaleUp3 As Boolean = Nothing
            Dim flagScaleUp4 As Boolean = Nothing
            Dim flagScaleDown1 As Boolean = Nothing
            Dim flagScaleDown2 As Boolean = Nothing
            Dim flagScaleDown3 As Boolean = Nothing
            Dim flagScaleDown4 As Boolean = Nothing
            ' Only the absolute values feed the margin. The original signed maxima and minima are
            ' reused when the limits are set below.
            If buff1Y.Max < 0 Then
                ChmaxC1 = buff1Y.Max * (-1)
                flagScaleUp1 = True
            Else
                ChmaxC1 = buff1Y.Max
            End If
            If buff2Y.Max < 0 Then
                ChmaxC2 = buff2Y.Max * (-1)
                flagScaleUp2 = True
            Else
                ChmaxC2 = buff2Y.Max
            End If
            If buff3Y.Max < 0 Then
                ChmaxC3 = buff3Y.Max * (-1)
                flagScaleUp3 = True
            Else
                ChmaxC3 = buff3Y.Max
            End If
            If buff4Y.Max < 0 Then
                ChmaxC4 = buff4Y.Max * (-1)
                flagScaleUp4 = True
            Else
                ChmaxC4 = buff4Y.Max
            End If
            If buff1Y.Min < 0 Then
                ChminC1 = buff1Y.Min * (-1)
                flagScaleDown1 = True
            Else
                ChminC1 = buff1Y.Min
            End If
            If buff2Y.Min < 0 Then
                ChminC2 = buff2Y.Min * (-1)
                flagScaleDown2 = True
            Else
                ChminC2 = buff2Y.Min
            End If
            If buff3Y.Min < 0 Then
                ChminC3 = buff3Y.Min * (-1)
                flagScaleDown3 = True
            Else
                ChminC3 = buff3Y.Min
            End If
            If buff4Y.Min < 0 Then
                ChminC4 = buff4Y.Min * (-1)
                flagScaleDown4 = True
            Else
                ChminC4 = buff4Y.Min
            End If
            deltay1up = (ChmaxC1 + ChminC1) * 0.1
            deltay2up = (ChmaxC2 + ChminC2) * 0.1
            deltay3up = (ChmaxC3 + ChminC3) * 0.1
            deltay4up = (ChmaxC4 + ChminC4) * 0.1
            If flagScaleUp1 Then
                memaxy1 = buff1Y.Max + deltay1up
                flagScaleUp1 = False
            Else
                memaxy1 = buff1Y.Max + deltay1up
            End If
            If flagScaleUp2 Then
                memaxy2 = buff2Y.Max + deltay2up
                flagScaleUp2 = False
            Else
                memaxy2 = buff2Y.Max + deltay2up
            End If
            If flagScaleUp3 Then
                memaxy3 = buff3Y.Max + deltay3up
                flagScaleUp3 = False
            Else
                memaxy3 = buff3Y.Max + deltay3up
            End If
            If flagScaleUp4 Then
                memaxy4 = buff4Y.Max + deltay4up
                flagScaleUp4 = False
            Else
                memaxy4 = buff4Y.Max + deltay4up
            End If
            If flagScaleDown1 Then
                meminy1 = buff1Y.Min - deltay1up
                flagScaleDown1 = False
            Else
                meminy1 = buff1Y.Min - deltay1up
            End If

            If flagScaleDown2 Then
                meminy2 = buff2Y.Min - deltay2up
                flagScaleDown2 = False
            Else
                meminy2 = buff2Y.Min - deltay2up
            End If

            If flagScaleDown3 Then
                meminy3 = buff3Y.Min - deltay3up
                flagScaleDown3 = False
            Else
                meminy3 = buff3Y.Min - deltay3up
            End If

            If flagScaleDown4 Then
                meminy4 = buff4Y.Min - deltay4up
                flagScaleDown4 = False
            Else
                meminy4 = buff4Y.Min - deltay4up
            End If

            If memaxy1 = meminy1 Then
                memaxy1 = memaxy1 + deltay1up
                meminy1 = meminy1 - deltay1up
            End If

            If memaxy2 = meminy2 Then
                memaxy2 = memaxy2 + deltay2up
                meminy2 = meminy2 - deltay2up
            End If

            If memaxy3 = meminy3 Then
                memaxy3 = memaxy3 + deltay3up
                meminy3 = meminy3 - deltay3up
            End If

            If memaxy4 = meminy4 Then
                memaxy4 = memaxy4 + deltay4up
                meminy4 = meminy4 - deltay4up
            End If

            ' The CustomInterval control is shown only for these indices and hidden for the lower
            ' ones.
            CustomInterval.Visible = True

            If StartOsc.Text = "Start" Then
                SetLimitsAxis()
                DataPlot1.Render(False, False)
            End If
        Else
            CustomInterval.Visible = False
            If StartOsc.Text = "Start" Then
                SetLimitsAxis()
                DataPlot1.Render(False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' ClearGraph runs first: it stops acquisition if it is running and empties the plot. The full
    ''' Array.Clear calls then zero every element, including the first and last ones that ClearGraph
    ''' keeps.
    ''' </summary>
    Private Sub Oscilloscope_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ClearGraph()
        Array.Clear(buff1X, 0, buff1X.Length)
        Array.Clear(buff1Y, 0, buff1Y.Length)
        Array.Clear(buff2X, 0, buff2X.Length)
        Array.Clear(buff2Y, 0, buff2Y.Length)
        Array.Clear(buff3X, 0, buff3X.Length)
        Array.Clear(buff3Y, 0, buff3Y.Length)
        Array.Clear(buff4X, 0, buff4X.Length)
        Array.Clear(buff4Y, 0, buff4Y.Length)
        ' Fills only the CHParam slots that are still empty or Nothing, so names saved by
        ' ModbusmessAss survive closing.
        If Form1.CHParam(0) = Nothing Then Form1.CHParam(0) = ChanSel1.Text
        If Form1.CHParam(1) = Nothing Then Form1.CHParam(1) = ChanSel2.Text
        If Form1.CHParam(2) = Nothing Then Form1.CHParam(2) = ChanSel3.Text
        If Form1.CHParam(3) = Nothing Then Form1.CHParam(3) = ChanSel4.Text
        ' Both of Form1's log toggles get their visible label back, and MbChSelectionON is turned
        ' off.
        Form1.GridVisible.Text = "Log visible"
        Form1.LogVisibleModbus.Text = "Log visible"
        MbChSelectionON = False

    End Sub

    ''' <summary>
    ''' Keeps this checkbox, Form1's two log checkboxes and both of Form1's log grids in the same
    ''' state. Each branch sets the text, the Checked value and the grid visibility together.
    ''' </summary>
    Private Sub LogVisibilityCheck_CheckedChanged(sender As Object, e As EventArgs) Handles LogVisibilityCheck.CheckedChanged
        If LogVisibilityCheck.Checked Then
            LogVisibilityCheck.Text = "Log visible"
            Form1.GridVisible.Text = "Log visible"
            Form1.LogVisibleModbus.Text = "Log visible"
            Form1.GridVisible.Checked = True
            Form1.LogVisibleModbus.Checked = True
            Form1.DataGridCAN.Visible = True
            Form1.DataGridModbus.Visible = True
        ElseIf Not LogVisibilityCheck.Checked Then
            LogVisibilityCheck.Text = "Log not visible"
            Form1.GridVisible.Text = "Log not visible"
            Form1.LogVisibleModbus.Text = "Log not visible"
            Form1.DataGridCAN.Visible = False
            Form1.DataGridModbus.Visible = False
            Form1.GridVisible.Checked = False
            Form1.LogVisibleModbus.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Resets Form1.TIME0 and the eight cont counters, then stops acquisition by calling
    ''' StartOsc_Click when the button reads "Stop".
    ''' </summary>
    Public Sub ClearGraph()
        Form1.TIME0 = 0
        cont1X = 0
        cont2X = 0
        cont3X = 0
        cont4X = 0
        cont1Y = 0
        cont2Y = 0
        cont3Y = 0
        cont4Y = 0
        If StartOsc.Text = "Stop" Then
            StartOsc_Click(Nothing, Nothing)
        End If

        Try
            ' Clears indices 1 to Length-2 and leaves the last element in place. For example,
            ' Length 5 clears indices 1 to 3.
            Array.Clear(buff1X, 1, buff1X.Length - 2)
            Array.Clear(buff2X, 1, buff2X.Length - 2)
            Array.Clear(buff3X, 1, buff3X.Length - 2)
            Array.Clear(buff4X, 1, buff4X.Length - 2)

            Array.Clear(buff1Y, 1, buff1Y.Length - 2)
            Array.Clear(buff2Y, 1, buff2Y.Length - 2)
            Array.Clear(buff3Y, 1, buff3Y.Length - 2)
            Array.Clear(buff4Y, 1, buff4Y.Length - 2)

            ' The first x takes the value of the last x, and the first y becomes 0. An array of
            ' length 2 clears nothing above and only gets this step.
            buff1X(0) = buff1X(buff1X.Length - 1)
            buff1Y(0) = 0
            buff2X(0) = buff2X(buff2X.Length - 1)
            buff2Y(0) = 0
            buff3X(0) = buff3X(buff3X.Length - 1)
            buff3Y(0) = 0
            buff4X(0) = buff4X(buff4X.Length - 1)
            buff4Y(0) = 0

            ' An array shorter than 2 makes the Array.Clear calls above throw. Any exception in
            ' this block is caught and ignored, so the plot is then left uncleared.
            DataPlot1.Plot.Clear()
            DataPlot1.Render(False, False)

        Catch ex As Exception
        End Try


    End Sub


End Class
