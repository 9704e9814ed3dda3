' Stand-in for ScottPlot 4.1, written for PrileNo. It is not ScottPlot: it gives only the members
' PrileNo calls (see the README) and draws plain lines with System.Drawing.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Linq
Imports ScottPlot.Plottable
Imports ScottPlot.Renderable

Public Enum LineStyle
    None
    Solid
    Dash
End Enum

Public Enum MarkerShape
    none
End Enum

Public Enum RenderType
    LowQualityThenHighQualityDelayed
End Enum

Public Structure AxisLimits
    Friend ReadOnly XMin, XMax, YMin, YMax As Double

    Public Sub New(xMin As Double, xMax As Double, yMin As Double, yMax As Double)
        Me.XMin = xMin
        Me.XMax = xMax
        Me.YMin = yMin
        Me.YMax = yMax
    End Sub
End Structure

''' <summary>Axes (X axis 0 at the bottom, Y axes by index) and the plottables drawn on them.</summary>
Public Class Plot
    Private Const Padding As Integer = 5
    Friend ReadOnly Axes As New List(Of Axis)
    Friend ReadOnly Plottables As New List(Of Object)
    Friend ReadOnly XAxis As New Axis(Edge.Bottom, 0)
    Friend Width As Integer = 400, Height As Integer = 300
    Friend DataRect As Rectangle
    Private figureBack As Color = Color.White, dataBack As Color = Color.White, gridColor As Color = Color.LightGray
    Private layoutSizes As Single?() ' stored only

    Public ReadOnly Property YAxis As New Axis(Edge.Left, 0)
    Public ReadOnly Property YAxis2 As New Axis(Edge.Right, 1)

    Public Sub New()
        YAxis2.Ticks(False)
        Axes.AddRange({XAxis, YAxis, YAxis2})
        UpdateLayout()
    End Sub

    ''' <summary>Adds an axis; one already there with the same index and direction is replaced.</summary>
    Public Function AddAxis(edge As Edge, axisIndex As Integer, title As String, color As Color) As Axis
        Dim a As New Axis(edge, axisIndex)
        a.Label(title, color)
        a.Color(color)
        SyncLock Axes
            Axes.RemoveAll(Function(o) o.IsVertical = a.IsVertical AndAlso o.Index = axisIndex)
            Axes.Add(a)
        End SyncLock
        Return a
    End Function

    ''' <summary>The axis with that index and direction, or Nothing.</summary>
    Friend Function FindAxis(vertical As Boolean, index As Integer) As Axis
        SyncLock Axes
            Return Axes.FirstOrDefault(Function(o) o.IsVertical = vertical AndAlso o.Index = index)
        End SyncLock
    End Function

    ''' <summary>The Y axis a plottable with this index is drawn on (axis 0 if there is none).</summary>
    Friend Function YAxisFor(index As Integer) As Axis
        Return If(FindAxis(True, index), YAxis)
    End Function

    Public Sub SetAxisLimitsX(xMin As Double, xMax As Double, Optional xAxisIndex As Integer = 0)
        FindAxis(False, xAxisIndex)?.Dims.SetLimits(xMin, xMax)
    End Sub

    Public Sub SetAxisLimitsY(yMin As Double, yMax As Double, Optional yAxisIndex As Integer = 0)
        FindAxis(True, yAxisIndex)?.Dims.SetLimits(yMin, yMax)
    End Sub

    Public Sub SetAxisLimits(xMin As Double, xMax As Double, yMin As Double, yMax As Double,
                             Optional xAxisIndex As Integer = 0, Optional yAxisIndex As Integer = 0)
        SetAxisLimitsX(xMin, xMax, xAxisIndex)
        SetAxisLimitsY(yMin, yMax, yAxisIndex)
    End Sub

    Public Sub SetAxisLimits(limits As AxisLimits, Optional xAxisIndex As Integer = 0, Optional yAxisIndex As Integer = 0)
        SetAxisLimits(limits.XMin, limits.XMax, limits.YMin, limits.YMax, xAxisIndex, yAxisIndex)
    End Sub

    Public Function GetAxisLimits(Optional xAxisIndex As Integer = 0, Optional yAxisIndex As Integer = 0) As AxisLimits
        Dim x = If(FindAxis(False, xAxisIndex), XAxis).Dims, y = YAxisFor(yAxisIndex).Dims
        Return New AxisLimits(x.Min, x.Max, y.Min, y.Max)
    End Function

    ''' <summary>Adds a line through xs/ys, which are kept by reference (the caller fills them in place).</summary>
    Public Function PlotSignalXY(xs As Double(), ys As Double(), color As Color, lineWidth As Double, markerSize As Double,
                                 label As String, minRenderIndex As Integer, maxRenderIndex As Integer,
                                 lineStyle As LineStyle, useParallel As Boolean) As SignalPlotXY
        ' The label and useParallel arguments are dropped here, so the label is never shown,
        ' unlike ScottPlot, which keeps it for the legend.
        Dim s As New SignalPlotXY(xs, ys) With {.Color = color, .LineWidth = lineWidth, .MarkerSize = CSng(markerSize),
            .MinRenderIndex = minRenderIndex, .MaxRenderIndex = maxRenderIndex, .LineStyle = lineStyle}
        SyncLock Plottables
            Plottables.Add(s)
        End SyncLock
        Return s
    End Function

    Public Function AddHorizontalLine(y As Double, color As Color, width As Double, style As LineStyle) As HLine
        Return AddLine(New HLine(y, color, width, style))
    End Function

    Public Function AddVerticalLine(x As Double, color As Color, width As Double, style As LineStyle) As VLine
        Return AddLine(New VLine(x, color, width, style))
    End Function

    Private Function AddLine(Of T)(line As T) As T
        SyncLock Plottables
            Plottables.Add(line)
        End SyncLock
        Return line
    End Function

    ''' <summary>Removes one plottable; the others and the axes stay.</summary>
    Public Sub Remove(plottable As Object)
        SyncLock Plottables
            Plottables.Remove(plottable)
        End SyncLock
    End Sub

    ''' <summary>Removes every plottable; the axes and their limits stay.</summary>
    Public Sub Clear()
        SyncLock Plottables
            Plottables.Clear()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Unlike ScottPlot, where these values fix the space around the data area, this stub never
    ''' reads them: UpdateLayout sizes the margins only from the axes and the Padding constant.
    ''' </summary>
    Public Sub Layout(left As Single?, right As Single?, bottom As Single?, top As Single?, padding As Single?)
        layoutSizes = {left, right, bottom, top, padding}
    End Sub

    Public Sub XLabel(label As String)
        XAxis.Label(label)
    End Sub

    Public Sub Style(figureBackground As Color, dataBackground As Color, grid As Color)
        figureBack = figureBackground
        dataBack = dataBackground
        gridColor = grid
    End Sub

    ''' <summary>Draws the plot into a new bitmap of the current size.</summary>
    Public Function Render(Optional lowQuality As Boolean = False) As Bitmap
        ' lowQuality is ignored in this stub. ScottPlot turns anti-aliasing off for a low-quality
        ' render, but Draw always sets AntiAlias here.
        Dim bmp As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
        Using g = Graphics.FromImage(bmp)
            Draw(g)
        End Using
        Return bmp
    End Function

    Friend Sub SetSize(w As Integer, h As Integer)
        Width = w
        Height = h
        UpdateLayout()
    End Sub

    ''' <summary>Stacks the visible axes outward from the data area on each edge and places their scales.</summary>
    Friend Sub UpdateLayout()
        Dim margin As New Dictionary(Of Edge, Integer) From {{Edge.Left, 0}, {Edge.Right, 0}, {Edge.Bottom, 0}, {Edge.Top, 0}}
        SyncLock Axes
            For Each a In Axes.OrderBy(Function(o) o.Index)
                a.Offset = margin(a.AxisEdge)
                margin(a.AxisEdge) += a.SizePx()
            Next
            Dim left = margin(Edge.Left) + Padding, top = margin(Edge.Top) + Padding
            DataRect = New Rectangle(left, top, Math.Max(1, Width - left - margin(Edge.Right) - Padding),
                                     Math.Max(1, Height - top - margin(Edge.Bottom) - Padding))
            For Each a In Axes
                If a.IsVertical Then a.Dims.Place(DataRect.Top, DataRect.Height) Else a.Dims.Place(DataRect.Left, DataRect.Width)
            Next
        End SyncLock
    End Sub

    Friend Shared Function MakePen(color As Color, width As Double, style As LineStyle) As Pen
        Dim p As New Pen(color, CSng(Math.Max(0.1, width)))
        If style = LineStyle.Dash Then p.DashStyle = DashStyle.Dash
        Return p
    End Function

    Friend Sub Draw(g As Graphics)
        UpdateLayout()
        g.SmoothingMode = SmoothingMode.AntiAlias
        g.Clear(figureBack)
        Using b As New SolidBrush(dataBack)
            g.FillRectangle(b, DataRect)
        End Using
        If gridColor.A > 0 Then
            Using p As New Pen(gridColor)
                For Each v In XAxis.TickValues()
                    Dim px = XAxis.Dims.GetPixel(v)
                    g.DrawLine(p, px, DataRect.Top, px, DataRect.Bottom)
                Next
                For Each v In YAxis.TickValues()
                    Dim py = YAxis.Dims.GetPixel(v)
                    g.DrawLine(p, DataRect.Left, py, DataRect.Right, py)
                Next
            End Using
        End If

        Dim items As Object()
        SyncLock Plottables
            items = Plottables.ToArray()
        End SyncLock
        Dim state = g.Save()
        g.SetClip(DataRect)
        For Each item In items
            If TypeOf item Is SignalPlotXY Then DirectCast(item, SignalPlotXY).Draw(g, Me)
            If TypeOf item Is AxisLine Then DirectCast(item, AxisLine).Draw(g, Me)
        Next
        g.Restore(state)

        Dim axesNow As Axis()
        SyncLock Axes
            axesNow = Axes.ToArray()
        End SyncLock
        For Each a In axesNow
            a.Draw(g, DataRect)
        Next
        For Each line In items.OfType(Of AxisLine)()
            line.DrawLabel(g, Me)
        Next
    End Sub
End Class
