' Stand-in for ScottPlot 4.1, written for PrileNo. It is not ScottPlot: it gives only the members
' PrileNo calls (see the README) and draws plain lines with System.Drawing.
Imports System.Drawing
Imports System.Windows.Forms

''' <summary>A control showing a Plot. Render draws at once into a back buffer, which OnPaint copies.</summary>
Public Class FormsPlot
    Inherits UserControl

    ''' <summary>Mouse settings; stored only (this stand-in has no mouse zoom or pan).</summary>
    Public Class ConfigurationSettings
        Public Property ScrollWheelZoom As Boolean = True
        Public Property Pan As Boolean = True
        Public Property LeftClickDragPan As Boolean = True
        Public Property MiddleClickDragZoom As Boolean = True
        Public Property RightClickDragZoom As Boolean = True
    End Class

    Public ReadOnly Property Plot As New Plot()
    Public ReadOnly Property Configuration As New ConfigurationSettings()
    Private backBuffer As Bitmap
    Private ReadOnly bufferLock As New Object()
    Private mousePoint As Point

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or
                 ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        Plot.SetSize(ClientSize.Width, ClientSize.Height)
    End Sub

    ''' <summary>Draws the plot now into the back buffer, then invalidates the control.</summary>
    Public Sub Render(Optional lowQuality As Boolean = False, Optional skipIfCurrentlyRendering As Boolean = False)
        Dim w = Math.Max(1, ClientSize.Width), h = Math.Max(1, ClientSize.Height)
        SyncLock bufferLock
            If backBuffer Is Nothing OrElse backBuffer.Width <> w OrElse backBuffer.Height <> h Then
                backBuffer?.Dispose()
                backBuffer = New Bitmap(w, h)
            End If
            Plot.SetSize(w, h)
            Using g = Graphics.FromImage(backBuffer)
                Plot.Draw(g)
            End Using
        End SyncLock
        Invalidate()
    End Sub

    Public Sub RenderRequest(Optional renderKind As RenderType = RenderType.LowQualityThenHighQualityDelayed)
        Render()
    End Sub

    ''' <summary>The pointer position, in pixels of the control, at the last MouseMove.</summary>
    Public Function GetMousePixel() As (x As Single, y As Single)
        Return (mousePoint.X, mousePoint.Y)
    End Function

    ''' <summary>The pointer position in units of X axis xAxisIndex and Y axis yAxisIndex.</summary>
    Public Function GetMouseCoordinates(Optional xAxisIndex As Integer = 0, Optional yAxisIndex As Integer = 0) As (x As Double, y As Double)
        Dim xAxis = If(Plot.FindAxis(False, xAxisIndex), Plot.XAxis)
        Return (xAxis.Dims.GetUnit(mousePoint.X), Plot.YAxisFor(yAxisIndex).Dims.GetUnit(mousePoint.Y))
    End Function

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        mousePoint = e.Location ' recorded before MouseMove handlers ask for it
        MyBase.OnMouseMove(e)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        SyncLock bufferLock
            If backBuffer IsNot Nothing Then e.Graphics.DrawImageUnscaled(backBuffer, 0, 0)
        End SyncLock
    End Sub

    Protected Overrides Sub OnSizeChanged(e As EventArgs)
        MyBase.OnSizeChanged(e)
        If ClientSize.Width > 0 AndAlso ClientSize.Height > 0 Then Render()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            SyncLock bufferLock
                backBuffer?.Dispose()
                backBuffer = Nothing
            End SyncLock
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
