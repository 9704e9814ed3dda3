' Stand-in for ScottPlot 4.1, written for PrileNo. It is not ScottPlot: it gives only the members
' PrileNo calls (see the README) and draws plain lines with System.Drawing.
Imports System.Collections.Generic
Imports System.Drawing
Imports DColor = System.Drawing.Color

Namespace Renderable

    Public Enum Edge
        Left
        Right
        Bottom
        Top
    End Enum

    ''' <summary>Maps the units of one axis to pixels of the control, and back.</summary>
    Public Class AxisScale
        Friend Min As Double = -10, Max As Double = 10
        Friend OffsetPx As Double, SizePx As Double = 1
        Friend ReadOnly Vertical As Boolean

        Friend Sub New(vertical As Boolean)
            Me.Vertical = vertical
        End Sub

        Public ReadOnly Property UnitsPerPx As Double
            Get
                Return (Max - Min) / SizePx
            End Get
        End Property

        ''' <summary>The value at a pixel of the control (Y grows downward, so a vertical axis counts from its top).</summary>
        Public Function GetUnit(pixel As Double) As Double
            If Vertical Then Return Max - (pixel - OffsetPx) * UnitsPerPx
            Return Min + (pixel - OffsetPx) * UnitsPerPx
        End Function

        Friend Function GetPixel(unit As Double) As Single
            Dim p = (unit - Min) / UnitsPerPx
            p = If(Vertical, OffsetPx + SizePx - p, OffsetPx + p)
            If Double.IsNaN(p) Then p = 0
            Return CSng(Math.Max(-100000.0, Math.Min(100000.0, p))) ' GDI+ fails on huge coordinates
        End Function

        Friend Sub Place(offset As Double, size As Double)
            OffsetPx = offset
            SizePx = Math.Max(1, size)
        End Sub

        ''' <summary>NaN or infinite limits keep the old ones; a zero span is widened.</summary>
        Friend Sub SetLimits(lo As Double, hi As Double)
            If Double.IsNaN(lo) OrElse Double.IsInfinity(lo) Then lo = Min
            If Double.IsNaN(hi) OrElse Double.IsInfinity(hi) Then hi = Max
            If lo > hi Then
                Dim t = lo : lo = hi : hi = t
            End If
            If hi - lo <= Math.Abs(lo) * 0.000000000001 Then
                Dim d = If(lo = 0, 1.0, Math.Abs(lo) * 0.1)
                lo -= d
                hi += d
            End If
            If Double.IsInfinity(hi - lo) Then Return
            Min = lo
            Max = hi
        End Sub
    End Class

    Public Class Axis
        Friend ReadOnly AxisEdge As Edge
        Friend ReadOnly Index As Integer
        Public ReadOnly Property Dims As AxisScale
        Friend Offset As Integer ' pixels between the data area and this axis' line
        Friend LabelText As String = "", LabelColor As DColor = DColor.Black, LabelSize As Single = 12,
               LabelBold As Boolean, LabelFont As String = Nothing
        Friend LineColor As DColor = DColor.Black
        Friend ShowTicks As Boolean = True, Hidden As Boolean
        Friend MinorGridOn As Boolean, MinorGridColor As DColor ' stored only

        Friend Sub New(edge As Edge, index As Integer)
            AxisEdge = edge
            Me.Index = index
            Dims = New AxisScale(IsVertical)
        End Sub

        Friend ReadOnly Property IsVertical As Boolean
            Get
                Return AxisEdge = Edge.Left OrElse AxisEdge = Edge.Right
            End Get
        End Property

        ''' <summary>Sets the title; arguments left out keep their earlier value.</summary>
        Public Sub Label(text As String, Optional color As DColor? = Nothing, Optional size As Single? = Nothing,
                         Optional bold As Boolean? = Nothing, Optional fontName As String = Nothing)
            LabelText = If(text, "")
            If color.HasValue Then LabelColor = color.Value
            If size.HasValue Then LabelSize = size.Value
            If bold.HasValue Then LabelBold = bold.Value
            If fontName IsNot Nothing Then LabelFont = fontName
        End Sub

        Public Sub Color(color As DColor)
            LineColor = color
        End Sub

        Public Sub Ticks(enable As Boolean)
            ShowTicks = enable
        End Sub

        Public Sub Hide(hidden As Boolean)
            Me.Hidden = hidden
        End Sub

        ''' <summary>
        ''' Unlike ScottPlot, which draws minor grid lines when this is enabled, this stub only
        ''' keeps the flag and color and draws no minor grid lines.
        ''' </summary>
        Public Sub MinorGrid(enable As Boolean, Optional color As DColor? = Nothing)
            MinorGridOn = enable
            If color.HasValue Then MinorGridColor = color.Value
        End Sub

        Private ReadOnly Property HasLabel As Boolean
            Get
                Return LabelText <> "" AndAlso LabelColor.A > 0
            End Get
        End Property

        Private ReadOnly Property TickSizePx As Integer
            Get
                Return If(ShowTicks, If(IsVertical, 44, 20), 0)
            End Get
        End Property

        Friend Function SizePx() As Integer
            If Hidden Then Return 0
            Return 10 + TickSizePx + If(HasLabel, CInt(LabelSize * 1.6F) + 2, 0)
        End Function

        ''' <summary>Round values (steps of 1, 2 or 5 times a power of ten) inside the limits.</summary>
        Friend Function TickValues() As List(Of Double)
            Dim result As New List(Of Double)
            Dim span = Dims.Max - Dims.Min
            Dim raw = span / Math.Max(2, Math.Floor(Dims.SizePx / If(IsVertical, 40, 90)))
            If Not (raw > 0) OrElse Double.IsInfinity(raw) Then Return result
            Dim mag = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim n = raw / mag
            Dim stepSize = mag * If(n < 1.5, 1, If(n < 3, 2, If(n < 7, 5, 10)))
            Dim v = Math.Ceiling(Dims.Min / stepSize) * stepSize
            While v <= Dims.Max + stepSize * 0.000001 AndAlso result.Count < 50
                result.Add(If(Math.Abs(v) < stepSize * 0.000001, 0, v))
                v += stepSize
            End While
            Return result
        End Function

        Friend Sub Draw(g As Graphics, r As Rectangle)
            If Hidden Then Return
            Dim outward = If(AxisEdge = Edge.Left OrElse AxisEdge = Edge.Top, -1, 1)
            Using pen As New Pen(LineColor), brush As New SolidBrush(LineColor),
                  tickFont As New Font(FontFamily.GenericSansSerif, 8.0F)
                Dim at As Single ' the axis line: an x for a vertical axis, a y for a horizontal one
                Select Case AxisEdge
                    Case Edge.Left : at = r.Left - Offset
                    Case Edge.Right : at = r.Right + Offset
                    Case Edge.Bottom : at = r.Bottom + Offset
                    Case Else : at = r.Top - Offset
                End Select
                If IsVertical Then g.DrawLine(pen, at, r.Top, at, r.Bottom) Else g.DrawLine(pen, r.Left, at, r.Right, at)
                If ShowTicks Then
                    For Each v In TickValues()
                        Dim p = Dims.GetPixel(v), text = v.ToString("G5"), sz = g.MeasureString(text, tickFont)
                        If IsVertical Then
                            g.DrawLine(pen, at, p, at + 4 * outward, p)
                            g.DrawString(text, tickFont, brush, If(outward < 0, at - 5 - sz.Width, at + 5), p - sz.Height / 2)
                        Else
                            g.DrawLine(pen, p, at, p, at + 4 * outward)
                            g.DrawString(text, tickFont, brush, p - sz.Width / 2, If(outward > 0, at + 5, at - 5 - sz.Height))
                        End If
                    Next
                End If
                If Not HasLabel Then Return
                Using titleFont As New Font(If(LabelFont, FontFamily.GenericSansSerif.Name), LabelSize,
                                            If(LabelBold, FontStyle.Bold, FontStyle.Regular)),
                      labelBrush As New SolidBrush(LabelColor)
                    Dim sz = g.MeasureString(LabelText, titleFont)
                    Dim centre = at + outward * (TickSizePx + 4 + sz.Height / 2)
                    Dim state = g.Save()
                    If IsVertical Then
                        g.TranslateTransform(centre, (r.Top + r.Bottom) / 2.0F)
                        g.RotateTransform(-90)
                    Else
                        g.TranslateTransform((r.Left + r.Right) / 2.0F, centre)
                    End If
                    g.DrawString(LabelText, titleFont, labelBrush, -sz.Width / 2, -sz.Height / 2)
                    g.Restore(state)
                End Using
            End Using
        End Sub
    End Class

End Namespace

Namespace Plottable

    Public Class SignalPlotBase(Of T)
        Public Property Color As DColor
        Public Property LineWidth As Double
        ''' <summary>
        ''' Unlike ScottPlot, which can draw markers at a signal plot's points, this stub keeps
        ''' MarkerSize and MarkerShape but only ever draws the connecting lines.
        ''' </summary>
        Public Property MarkerSize As Single ' stored only
        Public Property LineStyle As ScottPlot.LineStyle
        Public Property MarkerShape As ScottPlot.MarkerShape ' stored only
        Public Property YAxisIndex As Integer
        Public Property MinRenderIndex As Integer
        Public Property MaxRenderIndex As Integer
    End Class

    ''' <summary>A polyline through Xs(i), Ys(i) for i = MinRenderIndex..MaxRenderIndex; the arrays are the caller's.</summary>
    Public Class SignalPlotXY
        Inherits SignalPlotBase(Of Double)
        Private ReadOnly Xs, Ys As Double()

        Friend Sub New(xs As Double(), ys As Double())
            Me.Xs = xs
            Me.Ys = ys
        End Sub

        Friend Sub Draw(g As Graphics, plot As Plot)
            If Color.A = 0 OrElse LineStyle = ScottPlot.LineStyle.None OrElse Xs Is Nothing OrElse Ys Is Nothing Then Return
            Dim hi = Math.Min(MaxRenderIndex, Math.Min(Xs.Length, Ys.Length) - 1)
            Dim xScale = plot.XAxis.Dims, yScale = plot.YAxisFor(YAxisIndex).Dims
            Dim points As New List(Of PointF)
            Using pen = ScottPlot.Plot.MakePen(Color, LineWidth, LineStyle)
                For i = Math.Max(0, MinRenderIndex) To hi
                    Dim x = Xs(i), y = Ys(i)
                    If Double.IsNaN(x) OrElse Double.IsNaN(y) OrElse Double.IsInfinity(x) OrElse Double.IsInfinity(y) Then
                        DrawPoints(g, pen, points) ' a gap breaks the line
                    Else
                        points.Add(New PointF(xScale.GetPixel(x), yScale.GetPixel(y)))
                    End If
                Next
                DrawPoints(g, pen, points)
            End Using
        End Sub

        Private Shared Sub DrawPoints(g As Graphics, pen As Pen, points As List(Of PointF))
            If points.Count > 1 Then g.DrawLines(pen, points.ToArray())
            If points.Count = 1 Then g.DrawLine(pen, points(0), New PointF(points(0).X + 0.5F, points(0).Y))
            points.Clear()
        End Sub
    End Class

    ''' <summary>What HLine and VLine share: a line across the data area at one value.</summary>
    Public MustInherit Class AxisLine
        Friend Position As Double
        Friend ReadOnly Horizontal As Boolean
        Friend ReadOnly Width As Double, Style As ScottPlot.LineStyle
        Public Property Color As DColor
        Public Property YAxisIndex As Integer
        ''' <summary>
        ''' Unlike ScottPlot, where setting this True lets the user drag the line with the mouse,
        ''' this stub never moves the line, so only code changes its position.
        ''' </summary>
        Public Property DragEnabled As Boolean ' stored only
        Public Property PositionLabel As Boolean
        Public Property PositionLabelOppositeAxis As Boolean
        Public Property PositionLabelBackground As DColor = DColor.Gray

        Friend Sub New(horizontal As Boolean, position As Double, color As DColor, width As Double, style As ScottPlot.LineStyle)
            Me.Horizontal = horizontal
            Me.Position = position
            Me.Color = color
            Me.Width = width
            Me.Style = style
        End Sub

        Public Property LineColor As DColor
            Get
                Return Color
            End Get
            Set(value As DColor)
                Color = value
            End Set
        End Property

        ''' <summary>The line's pixel: a y for a horizontal line (on its Y axis), an x for a vertical one (X axis 0).</summary>
        Private Function Pixel(plot As Plot) As Single
            Return If(Horizontal, plot.YAxisFor(YAxisIndex).Dims.GetPixel(Position), plot.XAxis.Dims.GetPixel(Position))
        End Function

        Friend Sub Draw(g As Graphics, plot As Plot)
            If Color.A = 0 OrElse Style = ScottPlot.LineStyle.None Then Return
            Dim r = plot.DataRect, p = Pixel(plot)
            Using pen = ScottPlot.Plot.MakePen(Color, Width, Style)
                If Horizontal Then g.DrawLine(pen, r.Left, p, r.Right, p) Else g.DrawLine(pen, p, r.Top, p, r.Bottom)
            End Using
        End Sub

        ''' <summary>The value in a box at the edge of the data area (the far edge with PositionLabelOppositeAxis).</summary>
        Friend Sub DrawLabel(g As Graphics, plot As Plot)
            If Not PositionLabel Then Return
            Dim r = plot.DataRect, p = Pixel(plot)
            If Horizontal AndAlso (p < r.Top OrElse p > r.Bottom) Then Return
            If Not Horizontal AndAlso (p < r.Left OrElse p > r.Right) Then Return
            Dim text = Position.ToString("0.###")
            Using f As New Font(FontFamily.GenericSansSerif, 8.0F), back As New SolidBrush(PositionLabelBackground),
                  fore As New SolidBrush(DColor.White)
                Dim sz = g.MeasureString(text, f)
                Dim x, y As Single
                If Horizontal Then
                    x = If(PositionLabelOppositeAxis, r.Right, r.Left - sz.Width)
                    y = p - sz.Height / 2
                Else
                    x = p - sz.Width / 2
                    y = If(PositionLabelOppositeAxis, r.Top - sz.Height, r.Bottom)
                End If
                x = Math.Max(0, Math.Min(x, plot.Width - sz.Width)) ' kept inside the figure
                y = Math.Max(0, Math.Min(y, plot.Height - sz.Height))
                g.FillRectangle(back, x, y, sz.Width, sz.Height)
                g.DrawString(text, f, fore, x, y)
            End Using
        End Sub
    End Class

    Public Class HLine
        Inherits AxisLine

        Friend Sub New(y As Double, color As DColor, width As Double, style As ScottPlot.LineStyle)
            MyBase.New(True, y, color, width, style)
        End Sub

        Public Property Y As Double
            Get
                Return Position
            End Get
            Set(value As Double)
                Position = value
            End Set
        End Property
    End Class

    Public Class VLine
        Inherits AxisLine

        Friend Sub New(x As Double, color As DColor, width As Double, style As ScottPlot.LineStyle)
            MyBase.New(False, x, color, width, style)
        End Sub

        Public Property X As Double
            Get
                Return Position
            End Get
            Set(value As Double)
                Position = value
            End Set
        End Property
    End Class

End Namespace
