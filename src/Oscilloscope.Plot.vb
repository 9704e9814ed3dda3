'my varaibles
Partial Public Class Oscilloscope
    Inherits System.Windows.Forms.Form

    'i declared here the buffers of the x and y axis for each graph
    'these are used for SetAxisLimitsY
    'counters for buffers, needs shared in order to be performed inside of another sub
    'maximum and minimum x axis values
    'values for calculating the Render and Sample time periods
    'check if form load (every change performed before loading the form will be discarded)

    ''' <summary>
    ''' The buffers must be allocated before this runs. AddValueToBuffer writes them in place and
    ''' never replaces them, so the arrays given to the plot here stay the ones written.
    ''' </summary>
    Public Sub FormatLines()
        '---Assignation values---
        ' Line 1
        Form1.LinesContain(0) = DataPlot1.Plot.PlotSignalXY(buff1X, buff1Y, System.Drawing.Color.Red, 1.6, 0, "", 0, 1, ScottPlot.LineStyle.Solid, True)
        ' Line 2
        Form1.LinesContain(2) = DataPlot1.Plot.PlotSignalXY(buff2X, buff2Y, System.Drawing.Color.DarkOrange, 1.6, 0, "", 0, 1, ScottPlot.LineStyle.Solid, True)
        ' Line 3
        Form1.LinesContain(3) = DataPlot1.Plot.PlotSignalXY(buff3X, buff3Y, System.Drawing.Color.Blue, 1.6, 0, "", 0, 1, ScottPlot.LineStyle.Solid, True)
        ' Line 4
        Form1.LinesContain(4) = DataPlot1.Plot.PlotSignalXY(buff4X, buff4Y, System.Drawing.Color.ForestGreen, 1.6, 0, "", 0, 1, ScottPlot.LineStyle.Solid, True)
        ' Assignate each Yaxis as a variable for format ( used later ) 
        Dim Yaxis1 As ScottPlot.Renderable.Axis
        Dim Yaxis2 As ScottPlot.Renderable.Axis
        Dim Yaxis3 As ScottPlot.Renderable.Axis
        Dim Yaxis4 As ScottPlot.Renderable.Axis
        Yaxis1 = DataPlot1.Plot.YAxis
        Yaxis1.Color(Color.Black)
        Yaxis1.Label("Channel 1", Color.Black)
        Yaxis2 = DataPlot1.Plot.AddAxis(ScottPlot.Renderable.Edge.Left, 2, "Channel 2", Color.Black)
        DataPlot1.Plot.YAxis2.Ticks(False)
        Yaxis3 = DataPlot1.Plot.AddAxis(ScottPlot.Renderable.Edge.Left, 3, "Channel 3", Color.Black)
        Yaxis4 = DataPlot1.Plot.AddAxis(ScottPlot.Renderable.Edge.Left, 4, "Channel 4", Color.Black)
        'ensure format
        DataPlot1.Plot.YAxis.Label("", color:=Color.Transparent, size:=18.0F, bold:=False, fontName:="Microsoft Sans Serif")
        ' Yaxis1 is the same object as Plot.YAxis, so this label replaces the transparent one set
        ' just above.
        Yaxis1.Label("Channel 1", color:=Color.Red, size:=18.0F, bold:=True, fontName:="Microsoft Sans Serif")
        Yaxis2.Label("Channel 2", color:=Color.DarkOrange, size:=18.0F, bold:=True, fontName:="Microsoft Sans Serif")
        Yaxis3.Label("Channel 3", color:=Color.Blue, size:=18.0F, bold:=True, fontName:="Microsoft Sans Serif")
        Yaxis4.Label("Channel 4", color:=Color.ForestGreen, size:=18.0F, bold:=True, fontName:="Microsoft Sans Serif")
        Form1.AxisContain(0) = Yaxis1
        Form1.AxisContain(2) = Yaxis2
        Form1.AxisContain(3) = Yaxis3
        Form1.AxisContain(4) = Yaxis4
        Form1.AxisContain(0).Ticks(True)
        Form1.AxisContain(2).Ticks(True)
        Form1.AxisContain(3).Ticks(True)
        Form1.AxisContain(4).Ticks(True)
        ' Set original view limits 
        DataPlot1.Plot.SetAxisLimitsX(0, 20, 0)
        DataPlot1.Plot.SetAxisLimitsY(-10, 10, 0)
        'Overload manual for all axis minimum limit of the axis same as manual limit
        DataPlot1.Plot.SetAxisLimits(0, 20, -10, 10, 0, 0)
        DataPlot1.Plot.SetAxisLimits(0, 20, -10, 10, 0, 2)
        DataPlot1.Plot.SetAxisLimits(0, 20, -10, 10, 0, 3)
        DataPlot1.Plot.SetAxisLimits(0, 20, -10, 10, 0, 4)
        ' These capture 0 to 20 on X and -10 to 10 on Y for each channel axis.
        Form1.ManualAxisLim1 = DataPlot1.Plot.GetAxisLimits(0, 0)
        Form1.ManualAxisLim2 = DataPlot1.Plot.GetAxisLimits(0, 2)
        Form1.ManualAxisLim3 = DataPlot1.Plot.GetAxisLimits(0, 3)
        Form1.ManualAxisLim4 = DataPlot1.Plot.GetAxisLimits(0, 4)
        'Format
        DataPlot1.Plot.XLabel("seconds")
        DataPlot1.Plot.Style(Color.Transparent, Color.White, Color.Gray)
        Form1.AxisContain(0).MinorGrid(True, Color.LightGray)
        ' Initialize the buffers counters and force checkbox to True
        cont1X = 0
        cont1Y = 0
        cont2X = 0
        cont2Y = 0
        cont3X = 0
        cont3Y = 0
        cont4X = 0
        cont4Y = 0
        ' ENSURE CHECK VALUES (FOR FIRST IGNITION)
        ActCh1.Checked = True
        ActCh2.Checked = True
        ActCh3.Checked = True
        ActCh4.Checked = True
    End Sub

    '---------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------- - RENDER RATE AND SAMPLE RATE - ----------------------------------
    '---------------------------------------------------------------------------------------------------------------------
    'OBTAIN RENDER PERIOD BY TIME INCREMENT
    Public Sub RenderandSampleRate()

        Dim SampleRateDouble, InstantSampleRate As Double
        Dim RenderRateDouble, InstantRenderRate As Double
        SampleRateDouble = 0
        InstantSampleRate = 0
        RenderRateDouble = 0
        InstantRenderRate = 0

        'Calculate the time for render (time between each render)

        Form1.TIME6 = DateTime.Now
        Form1.TIME9 = Form1.TIME6 - Form1.TIME5

        ' Only Seconds and Milliseconds are read, so whole minutes are dropped: 1 min 2.5 s gives
        ' 2.5. A zero delta or zero count yields Infinity or NaN in the text, not an exception.
        Form1.TIME4 = Form1.TIME9.Seconds + (Form1.TIME9.Milliseconds / 1000) 'delta time
        RenderRateDouble = (RenderT) / (Form1.TIME4) 'cant of renders
        InstantRenderRate = (Form1.TIME4) / RenderT 'sec for each render
        RenderRate.Text = String.Format("{0:G4} Hz - {1:G3} sec.", RenderRateDouble, InstantRenderRate)

        Form1.TIME8 = DateTime.Now
        Form1.TIME9 = Form1.TIME8 - Form1.TIME7

        Form1.TIME4 = Form1.TIME9.Seconds + (Form1.TIME9.Milliseconds / 1000) 'delta time
        ' SampleT is scaled by 4 here. With SampleT 25 over 2.0 s this gives 100 / 2 = 50 Hz and
        ' 0.02 sec.
        SampleRateDouble = (SampleT * 4) / (Form1.TIME4) 'cant of samples
        InstantSampleRate = (Form1.TIME4) / (SampleT * 4) 'sec for each sample
        SampleRate.Text = String.Format("{0:G4} Hz - {1:G3} sec.", SampleRateDouble, InstantSampleRate)
        ' Counts and both start times reset here, so each call reports only the interval since the
        ' previous call.
        RenderT = 0
        SampleT = 0
        Form1.TIME5 = DateTime.Now
        Form1.TIME7 = DateTime.Now

    End Sub

    ' JUST ONE CHANNEL (FOR THE CHANNEL SWITCH): ADD VALUE TO BUFFER 
    Public Sub AddValueToBuffer(value As String, ByRef countX As Integer, ByRef countY As Integer, ByRef BuffX() As Double, ByRef BuffY() As Double, Ch As Integer)

        'load value into buffer 
        Dim conv As Double
        conv = Convert.ToDouble(value)
        Dim tempX() As Double
        Dim tempY() As Double

        'Make copies of the buffers 
        tempX = BuffX.Clone
        tempY = BuffY.Clone

        'Increase buffers counter
        If countX < BuffX.Length - 1 Then
            countX += 1
            countY += 1
        End If

        'Check the buffers if they are full
        If countX >= BuffX.Length - 1 And countY >= BuffX.Length - 1 Then
            For i As Integer = 0 To countX - 1
                If i = countX - 1 Then
                    BuffX(i) = Form1.TIME0
                    BuffY(i) = value
                    BuffX(i + 1) = Form1.TIME0
                    BuffY(i + 1) = value
                Else
                    'Overwriting the buffer  
                    BuffX(i) = tempX(i + 1)
                    BuffY(i) = tempY(i + 1)
                End If
            Next
            'Avoiding multiplicate the lines
            Form1.LinesContain(Ch).MaxRenderIndex = countX
            Form1.LinesContain(Ch).MinRenderIndex = 0
        Else
            'Placing the value with correct time
            BuffY.SetValue(conv, countY)
            BuffX.SetValue(Form1.TIME0, countX)
        End If
        'Plot the next signal

        RenderMaxvalue = countX + 1

    End Sub

    ' THE NAME ON THE FIELD CORRESPONDS TO THE DESCRIPTION OF THE CHANNEL--------------------------------------
    ' Needs the ID of the channel and the value
    Public Sub AssignValuetoChannel(CH As Integer, value As String)

        'load value into buffer
        Dim Nvalue As Double
        ' Parsing here makes bad text fail before any buffer is touched.
        Nvalue = Convert.ToDouble(value)
        ' Find to which channel ID is assigned the label
        Dim ChannelASS As Integer
        ChannelASS = CH

        ' Channels map to line and axis slots 0, 2, 3 and 4; slot 1 is skipped because index 1
        ' belongs to the plot's own YAxis2, whose ticks FormatLines turns off.
        Select Case ChannelASS
            Case 1
                AddValueToBuffer(value, cont1X, cont1Y, buff1X, buff1Y, 0)

            Case 2
                AddValueToBuffer(value, cont2X, cont2Y, buff2X, buff2Y, 2)

            Case 3
                AddValueToBuffer(value, cont3X, cont3Y, buff3X, buff3Y, 3)

            Case 4
                AddValueToBuffer(value, cont4X, cont4Y, buff4X, buff4Y, 4)

        End Select

    End Sub

    '-----------------------------------------------------------------------------------------------------

    '--------------------------------CLEAR OSCILLOSCOPE TAB GRAPH-----------------------------------------

    Private Sub ClearOsc_Click(sender As Object, e As EventArgs) Handles ClearOsc.Click

        ClearGraph()

    End Sub

    ' If the sub is in freeze mode then execute the plot
    Public Sub PrintNextSignal()

        'Plot the graph with custom control of the checkbox---------------------------------------------------------

        If ActCh1.Checked = True Then
            ' Drawing runs from index 0 to cont1X, the filled part of the buffer.
            Form1.LinesContain(0) = DataPlot1.Plot.PlotSignalXY(buff1X, buff1Y, System.Drawing.Color.Red, 1.6, 0, "", 0, cont1X, ScottPlot.LineStyle.Solid, True)
        Else
            ' A hidden channel is still plotted, in Transparent, so its slot in LinesContain and
            ' its axis stay filled. Each call adds another line and LinesContain keeps only the
            ' newest.
            Form1.LinesContain(0) = DataPlot1.Plot.PlotSignalXY(buff1X, buff1Y, System.Drawing.Color.Transparent, 1.6, 0, "", 0, cont1X, ScottPlot.LineStyle.Solid, True)
        End If

        If ActCh2.Checked = True Then
            Form1.LinesContain(2) = DataPlot1.Plot.PlotSignalXY(buff2X, buff2Y, System.Drawing.Color.DarkOrange, 1.6, 0, "", 0, cont2X, ScottPlot.LineStyle.Solid, True)
            Form1.LinesContain(2).YAxisIndex = 2
        Else
            Form1.LinesContain(2) = DataPlot1.Plot.PlotSignalXY(buff2X, buff2Y, System.Drawing.Color.Transparent, 1.6, 0, "", 0, cont2X, ScottPlot.LineStyle.Solid, True)
            Form1.LinesContain(2).YAxisIndex = 2

        End If

        If ActCh3.Checked = True Then
            Form1.LinesContain(3) = DataPlot1.Plot.PlotSignalXY(buff3X, buff3Y, System.Drawing.Color.Blue, 1.6, 0, "", 0, cont3X, ScottPlot.LineStyle.Solid, True)
            Form1.LinesContain(3).YAxisIndex = 3
        Else
            Form1.LinesContain(3) = DataPlot1.Plot.PlotSignalXY(buff3X, buff3Y, System.Drawing.Color.Transparent, 1.6, 0, "", 0, cont3X, ScottPlot.LineStyle.Solid, True)
            Form1.LinesContain(3).YAxisIndex = 3
        End If

        If ActCh4.Checked = True Then
            Form1.LinesContain(4) = DataPlot1.Plot.PlotSignalXY(buff4X, buff4Y, System.Drawing.Color.ForestGreen, 1.6, 0, "", 0, cont4X, ScottPlot.LineStyle.Solid, True)
            Form1.LinesContain(4).YAxisIndex = 4
        Else
            Form1.LinesContain(4) = DataPlot1.Plot.PlotSignalXY(buff4X, buff4Y, System.Drawing.Color.Transparent, 1.6, 0, "", 0, cont4X, ScottPlot.LineStyle.Solid, True)
            Form1.LinesContain(4).YAxisIndex = 4
        End If


        '------------------------------------END PLOT--------------------------------------------------------------

    End Sub

    '----------------------------------------IF THE BUFFER IS FULL THAN ERASE THE FOLLOWING VALUES---------

    ' Set the value when the time change, load automatic into the graph in a ROLL OT style. So old values are erased when buffer is full.
    ' If last coun it = 0 only can load once per cycle, each cycle is the same as the length of channels. 
    ' With this mentioned condition the plot increase his resolution and make bigger time distance between value to value (when last count cycle)
    Public Sub TimeValueManager(sender As Object, counter As Object)

        ' sender is late-bound and must be an indexable Double array. A time is stored and TIME0
        ' updated only while its last element is still 0.
        If DirectCast(sender, Double())(DirectCast(sender, Double()).Length - 1) = 0 Then
            'Subtract the time when the data is storage each second
            Form1.TIME1 = DateTime.UtcNow
            Form1.TIME3 = Form1.TIME1 - Form1.TIME2
            ' convert the time to double with millisecond round
            If Math.Truncate(Form1.TIME3.TotalMinutes) <> 0 Then
                ' All whole minutes, hours included, are added: 2 min 3.250 s gives 123.25.
                Form1.TIME0 = (Math.Truncate(Form1.TIME3.TotalMinutes) * 60) + (Form1.TIME3.Seconds + (Form1.TIME3.Milliseconds / 1000))
            Else
                Form1.TIME0 = Form1.TIME3.Seconds + (Form1.TIME3.Milliseconds / 1000)
            End If

            ' I use this config for storage the values of each channel on each load index cycle of the buffer
            sender(counter) = Form1.TIME0
        End If

    End Sub

    Sub Plotgraph()

        'SET THE CONFIG PLOT GRAPH (Resolution, plot style, MARKERS etc ) WHEN CHANGE A LABEL (CHANNEL NAME)
        'PLOT GRAPH RESPECT TO THE VISIBILITY OF THE OSCILLOSCOPE TAB PAGE
        If Me.Visible Then
            Dim ChannelIndex As Integer
            For ChannelIndex = 0 To 4


                ' Slot 1 is never filled in LinesContain, so it must be skipped here.
                If ChannelIndex <> 1 Then
                    'SET THE CONFIGURATION OF THE CURVE RESPECT TO CHANNEL
                    Dim ChannelLine As ScottPlot.Plottable.SignalPlotXY
                    ChannelLine = Form1.LinesContain(ChannelIndex)

                    ChannelLine.LineWidth = 1.6
                    ChannelLine.LineStyle = ScottPlot.LineStyle.Solid
                    ChannelLine.MarkerShape = ScottPlot.MarkerShape.none
                    ChannelLine.MarkerSize = 1.0!
                    ChannelLine.YAxisIndex = ChannelIndex

                End If
            Next
        End If

        PrintNextSignal()

    End Sub


    'Set Maximum x axis limits respect to the oscilloscope config (only if X axis label is auto)
    Public Sub TimeIntervalSetAuto()

        ' For "10 seconds", TIME0 37 with oldest x 20 gives 27 to 37; with oldest x 30 it gives 30
        ' to 37. Only channel 1's buffer sets the oldest time. Any other selection, including
        ' "Custom", leaves the limits as they were.
        If Form1.TIME0 < 5 Then
            MinimXvalue = 0
            MaximXvalue = 5
        Else
            If Timeinterval.SelectedItem = "5 seconds" Then
                If Form1.TIME0 > buff1X.Min + 5 Then
                    MinimXvalue = Form1.TIME0 - 5
                    MaximXvalue = Form1.TIME0
                Else
                    MinimXvalue = buff1X.Min
                    MaximXvalue = Form1.TIME0
                End If

            ElseIf Timeinterval.SelectedItem = "10 seconds" Then
                If Form1.TIME0 > buff1X.Min + 10 Then
                    MinimXvalue = Form1.TIME0 - 10
                    MaximXvalue = Form1.TIME0
                Else
                    MinimXvalue = buff1X.Min
                    MaximXvalue = Form1.TIME0
                End If

            ElseIf Timeinterval.SelectedItem = "20 seconds" Then
                If Form1.TIME0 > buff1X.Min + 20 Then
                    MinimXvalue = Form1.TIME0 - 20
                    MaximXvalue = Form1.TIME0
                Else
                    MinimXvalue = buff1X.Min
                    MaximXvalue = Form1.TIME0
                End If

            ElseIf Timeinterval.SelectedItem = "50 seconds" Then
                If Form1.TIME0 > buff1X.Min + 50 Then
                    MinimXvalue = Form1.TIME0 - 50
                    MaximXvalue = Form1.TIME0
                Else
                    MinimXvalue = buff1X.Min
                    MaximXvalue = Form1.TIME0
                End If

            ElseIf Timeinterval.SelectedItem = "100 seconds" Then
                If Form1.TIME0 > buff1X.Min + 100 Then
                    MinimXvalue = Form1.TIME0 - 100
                    MaximXvalue = Form1.TIME0
                Else
                    MinimXvalue = buff1X.Min
                    MaximXvalue = Form1.TIME0
                End If

            End If
        End If

    End Sub


    ' Set the axis and lower limit for all X axis and custom limites of x axiX as will as updating the y axis and channels config
    Public Sub SetLimitsAxis()
        ' Nothing is applied until OscilloLoaded is set.
        If OscilloLoaded Then
            ' With the config load and when the axiX change. ChannelControlValue sets the Y axis channel values
            ' USED ONLY ON CUSTOM TO SET CUSTOM AUTOMATIC VALUES
            If Timeinterval.SelectedItem = "Custom" Then
                ' An empty string means no custom limit; these Strings take numeric values through
                ' implicit conversion. The default minimum with TIME0 8 is -2, and with TIME0 150
                ' is 50.
                If CustomXmax = "" Then
                    CustomXmax = Form1.TIME0
                End If

                If CustomXmin = "" Then
                    If Form1.TIME0 > 100 Then
                        CustomXmin = Form1.TIME0 - 100
                    Else
                        CustomXmin = Form1.TIME0 - 10
                    End If
                End If

                If CustomXmin <> "" And (CustomXmax <> 0 Or CustomXmax <> "") Then
                    MinimXvalue = CustomXmin
                    MaximXvalue = CustomXmax
                End If

                ChannelControlValue()

            Else
                TimeIntervalSetAuto()
                ChannelControlValue()

            End If
            ' End custom control)

            ' RESET THE AXIS LIMIT VALUES FOR ALL CHANNELS
            Dim SetAxisLim1 As ScottPlot.AxisLimits = New ScottPlot.AxisLimits(xMin:=MinimXvalue, xMax:=MaximXvalue, yMin:=meminy1, yMax:=memaxy1)
            Dim SetAxisLim2 As ScottPlot.AxisLimits = New ScottPlot.AxisLimits(xMin:=MinimXvalue, xMax:=MaximXvalue, yMin:=meminy2, yMax:=memaxy2)
            Dim SetAxisLim3 As ScottPlot.AxisLimits = New ScottPlot.AxisLimits(xMin:=MinimXvalue, xMax:=MaximXvalue, yMin:=meminy3, yMax:=memaxy3)
            Dim SetAxisLim4 As ScottPlot.AxisLimits = New ScottPlot.AxisLimits(xMin:=MinimXvalue, xMax:=MaximXvalue, yMin:=meminy4, yMax:=memaxy4)

            DataPlot1.Plot.SetAxisLimits(SetAxisLim1, 0, 0)
            DataPlot1.Plot.SetAxisLimits(SetAxisLim2, 0, 2)
            DataPlot1.Plot.SetAxisLimits(SetAxisLim3, 0, 3)
            DataPlot1.Plot.SetAxisLimits(SetAxisLim4, 0, 4)

        End If
    End Sub

End Class
