' Draws a crosshair tracker on the oscilloscope plot: a dashed horizontal and vertical ScottPlot
' line that follow the mouse and show their values on the opposite axis, colored and scaled for
' the channel picked in TrackerSel. The selection handler turns tracking on or off by attaching or
' detaching the plot's MouseMove handler, and it hides the lines when the selection returns to
' index 0. The mouse handler builds the two lines on the first move after they were hidden, then
' moves them on later moves. Both handlers share the TrackerON and IsFirstTrack flags and the
' LineX and LineY fields, and both call SetLimitsAxis before each Render.
Imports System.Drawing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports ScottPlot

Partial Public Class Oscilloscope
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reacts to a new tracker selection; an empty Command is the normal path from the control, and
    ''' "end" forces the tracker back to index 0 and hides the lines. Index 0 means no tracker, and
    ''' indexes 1 to 4 each map to one channel's color and Y axis.
    ''' </summary>
    Private Sub TrackerSel_SelectedIndexChanged(sender As Object, e As EventArgs, Optional Command As String = "") Handles TrackerSel.SelectedIndexChanged
        If Command = "" Then
            ' Tracking is only switched on while the start button reads "Start"; with any other
            ' text the else branch below turns tracking off and resets the selection.
            If StartOsc.Text = "Start" Then
                Panel16.Visible = True

                If TrackerSel.SelectedIndex = 0 Then
                    TrackerON = False
                    RemoveHandler DataPlot1.MouseMove, AddressOf DataPlot1_MouseMove

                    ' IsFirstTrack False means LineX and LineY exist and are shown, so they are
                    ' made transparent and unlabelled, and IsFirstTrack is set so the next tracked
                    ' mouse move builds them again.
                    If IsFirstTrack = False Then
                        LineY.LineColor = Color.Transparent
                        LineX.LineColor = Color.Transparent

                        LineY.PositionLabel = False
                        LineX.PositionLabel = False

                        IsFirstTrack = True
                        SetLimitsAxis()
                        DataPlot1.Render(False, False)
                    End If
                Else
                    ' When tracking is already on, a change between channels does not recolor
                    ' here; the next mouse move applies the new channel's color and axis.
                    If TrackerON = False Then
                        ' Lines from an earlier session are recolored now, so they match the new
                        ' channel before the pointer moves; axis index 1 is not used, so index 1
                        ' maps to axis 0 and indexes 2 to 4 map to the axis with the same number.
                        If IsFirstTrack = False Then
                            If TrackerSel.SelectedIndex = 1 Then
                                LineY.PositionLabelBackground = Color.Red
                                LineX.PositionLabelBackground = Color.Red
                                LineY.LineColor = Color.Red
                                LineX.LineColor = Color.Red

                                LineY.YAxisIndex = 0
                                LineX.YAxisIndex = 0
                            ElseIf TrackerSel.SelectedIndex = 2 Then
                                LineY.PositionLabelBackground = Color.DarkOrange
                                LineX.PositionLabelBackground = Color.DarkOrange
                                LineY.LineColor = Color.DarkOrange
                                LineX.LineColor = Color.DarkOrange

                                LineY.YAxisIndex = 2
                                LineX.YAxisIndex = 2
                            ElseIf TrackerSel.SelectedIndex = 3 Then
                                LineY.PositionLabelBackground = Color.Blue
                                LineX.PositionLabelBackground = Color.Blue
                                LineY.LineColor = Color.Blue
                                LineX.LineColor = Color.Blue

                                LineY.YAxisIndex = 3
                                LineX.YAxisIndex = 3
                            ElseIf TrackerSel.SelectedIndex = 4 Then
                                LineY.PositionLabelBackground = Color.ForestGreen
                                LineX.PositionLabelBackground = Color.ForestGreen
                                LineY.LineColor = Color.ForestGreen
                                LineX.LineColor = Color.ForestGreen

                                LineY.YAxisIndex = 4
                                LineX.YAxisIndex = 4
                            End If
                        End If

                        ' The MouseMove handler is attached only here, so the crosshair follows
                        ' the mouse only while TrackerON is True.
                        TrackerON = True
                        AddHandler DataPlot1.MouseMove, AddressOf DataPlot1_MouseMove
                    End If

                    ' Records the chosen index in ChSelected, including when tracking was already
                    ' on.
                    ChSelected = TrackerSel.SelectedIndex
                End If
            Else
                ' When the button does not read "Start", tracking is stopped and the lines are
                ' hidden, but IsFirstTrack is left unchanged.
                TrackerON = False
                RemoveHandler DataPlot1.MouseMove, AddressOf DataPlot1_MouseMove
                If LineY IsNot Nothing Then
                    LineY.LineColor = Color.Transparent
                    LineX.LineColor = Color.Transparent

                    LineY.PositionLabel = False
                    LineX.PositionLabel = False
                End If

                ' Setting index 0 raises this handler again when the index changes; that inner
                ' call takes this same branch, and the second assignment raises no further event
                ' because the index is already 0.
                TrackerSel.SelectedIndex = 0

                SetLimitsAxis()
                DataPlot1.Render(False, False)
            End If
        ElseIf Command = "end" Then
            ' If the button reads "Start", the re-entered call hides the lines and sets
            ' IsFirstTrack before the check below runs.
            TrackerSel.SelectedIndex = 0

            ' When the button does not read "Start", the inner call hid the lines but left
            ' IsFirstTrack False, so this block hides them again and sets the flag.
            If IsFirstTrack = False Then
                LineY.LineColor = Color.Transparent
                LineX.LineColor = Color.Transparent

                LineY.PositionLabel = False
                LineX.PositionLabel = False

                IsFirstTrack = True
            End If

            SetLimitsAxis()
            DataPlot1.Render(False, False)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the crosshair under the pointer while a channel is selected; the mouse position is
    ''' read in the coordinates of X axis 0 and Y axis 0.
    ''' </summary>
    Private Sub DataPlot1_MouseMove(sender As Object, e As EventArgs) Handles DataPlot1.MouseMove
        Dim x1 As Double = DataPlot1.GetMouseCoordinates(0, 0).Item1
        Dim y1 As Double = DataPlot1.GetMouseCoordinates(0, 0).Item2

        Dim xpix1 As Double = DataPlot1.GetMousePixel.Item1
        Dim ypix1 As Double = DataPlot1.GetMousePixel.Item2

        ' Index 0 leaves the plot untouched, which covers a move that arrives after the selection
        ' was reset.
        If TrackerSel.SelectedIndex <> 0 Then
            ' On the first move after the lines were hidden, any old lines are removed so that
            ' only one pair stays on the plot, and a new pair is added at the pointer.
            If IsFirstTrack = True Then
                SetLimitsAxis()
                DataPlot1.Render(False, False)

                If LineX IsNot Nothing Then DataPlot1.Plot.Remove(LineX)
                If LineY IsNot Nothing Then DataPlot1.Plot.Remove(LineY)
                LineX = DataPlot1.Plot.AddHorizontalLine(y1, Color.Red, 1.4, LineStyle.Dash)
                LineY = DataPlot1.Plot.AddVerticalLine(x1, Color.Red, 1.4, LineStyle.Dash)

                LineY.DragEnabled = False
                LineX.DragEnabled = False

                LineY.PositionLabel = True
                LineX.PositionLabel = True

                ' Shows each line's value label on the opposite axis, away from the default axis
                ' side.
                LineY.PositionLabelOppositeAxis = True
                LineX.PositionLabelOppositeAxis = True

                If TrackerSel.SelectedIndex = 1 Then
                    LineY.PositionLabelBackground = Color.Red
                    LineX.PositionLabelBackground = Color.Red
                    LineY.LineColor = Color.Red
                    LineX.LineColor = Color.Red

                    LineY.YAxisIndex = 0
                    LineX.YAxisIndex = 0
                ElseIf TrackerSel.SelectedIndex = 2 Then
                    LineY.PositionLabelBackground = Color.DarkOrange
                    LineX.PositionLabelBackground = Color.DarkOrange
                    LineY.LineColor = Color.DarkOrange
                    LineX.LineColor = Color.DarkOrange

                    LineY.YAxisIndex = 2
                    LineX.YAxisIndex = 2
                ElseIf TrackerSel.SelectedIndex = 3 Then
                    LineY.PositionLabelBackground = Color.Blue
                    LineX.PositionLabelBackground = Color.Blue
                    LineY.LineColor = Color.Blue
                    LineX.LineColor = Color.Blue

                    LineY.YAxisIndex = 3
                    LineX.YAxisIndex = 3
                ElseIf TrackerSel.SelectedIndex = 4 Then
                    LineY.PositionLabelBackground = Color.ForestGreen
                    LineX.PositionLabelBackground = Color.ForestGreen
                    LineY.LineColor = Color.ForestGreen
                    LineX.LineColor = Color.ForestGreen

                    LineY.YAxisIndex = 4
                    LineX.YAxisIndex = 4
                End If

                ' From now on, later moves reposition these lines instead of creating new ones.
                IsFirstTrack = False
            Else
                ' While the pointer is in the top 27 pixels, the plot is redrawn but the lines
                ' stay where they were; for example, at ypix1 = 20 neither line moves.
                If ypix1 < 27 Then
                    SetLimitsAxis()
                    DataPlot1.Render(False, False)
                Else
                    SetLimitsAxis()
                    DataPlot1.Render(False, False)

                    LineY.DragEnabled = False
                    LineX.DragEnabled = False

                    LineY.PositionLabel = True
                    LineX.PositionLabel = True

                    LineY.PositionLabelOppositeAxis = True
                    LineX.PositionLabelOppositeAxis = True

                    If TrackerSel.SelectedIndex = 1 Then
                        LineY.PositionLabelBackground = Color.Red
                        LineX.PositionLabelBackground = Color.Red
                        LineY.LineColor = Color.Red
                        LineX.LineColor = Color.Red

                        LineY.YAxisIndex = 0
                        LineX.YAxisIndex = 0

                        ' The pixel row is turned into a value on the selected channel's own axis,
                        ' so the horizontal line reads in that channel's units; for example, index
                        ' 3 reads AxisContain(3) and draws the line blue on Y axis 3. The upp
                        ' value is not used afterwards.
                        Dim upp As Double = Form1.AxisContain(0).Dims.UnitsPerPx
                        Dim Value As Double = Form1.AxisContain(0).Dims.GetUnit(ypix1)
                        LineX.Y = Value

                        ' A value of exactly zero makes the horizontal line transparent.
                        If LineX.Y = 0 Then
                            LineX.Color = Color.Transparent
                        End If
                    ElseIf TrackerSel.SelectedIndex = 2 Then
                        LineY.PositionLabelBackground = Color.DarkOrange
                        LineX.PositionLabelBackground = Color.DarkOrange
                        LineY.LineColor = Color.DarkOrange
                        LineX.LineColor = Color.DarkOrange

                        LineY.YAxisIndex = 2
                        LineX.YAxisIndex = 2

                        Dim upp As Double = Form1.AxisContain(2).Dims.UnitsPerPx
                        Dim Value As Double = Form1.AxisContain(2).Dims.GetUnit(ypix1)
                        LineX.Y = Value

                        If LineX.Y = 0 Then
                            LineX.Color = Color.Transparent
                        End If
                    ElseIf TrackerSel.SelectedIndex = 3 Then
                        LineY.PositionLabelBackground = Color.Blue
                        LineX.PositionLabelBackground = Color.Blue
                        LineY.LineColor = Color.Blue
                        LineX.LineColor = Color.Blue

                        LineY.YAxisIndex = 3
                        LineX.YAxisIndex = 3

                        Dim upp As Double = Form1.AxisContain(3).Dims.UnitsPerPx
                        Dim Value As Double = Form1.AxisContain(3).Dims.GetUnit(ypix1)
                        LineX.Y = Value

                        If LineX.Y = 0 Then
                            LineX.Color = Color.Transparent
                        End If
                    ElseIf TrackerSel.SelectedIndex = 4 Then
                        LineY.PositionLabelBackground = Color.ForestGreen
                        LineX.PositionLabelBackground = Color.ForestGreen
                        LineY.LineColor = Color.ForestGreen
                        LineX.LineColor = Color.ForestGreen

                        LineY.YAxisIndex = 4
                        LineX.YAxisIndex = 4


                        Dim upp As Double = Form1.AxisContain(4).Dims.UnitsPerPx
                        Dim Value As Double = Form1.AxisContain(4).Dims.GetUnit(ypix1)
                        LineX.Y = Value

                        If LineX.Y = 0 Then
                            LineX.Color = Color.Transparent
                        End If
                    End If

                    ' The vertical line takes the X value read from axis 0, so every channel
                    ' shares the same X position.
                    LineY.X = x1
                End If
            End If

            ' Every tracked move ends with the axis limits set again and a redraw, so the lines'
            ' new positions and labels appear.
            SetLimitsAxis()
            DataPlot1.Render(False, False)
        End If

    End Sub

    Private Sub Oscilloscope_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' Clears the shared OscilloLoaded flag once the form has closed.
        OscilloLoaded = False

    End Sub


End Class
