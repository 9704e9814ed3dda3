Imports ScottPlot

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Oscilloscope
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if disposing the designer components
        ' throws, so the form's own handle is still released.
        Try
            ' components can be Nothing, so it is checked first. Managed components are disposed
            ' only when disposing is True, not on the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents bind13 As Button
    Friend WithEvents bind12 As Button
    Friend WithEvents ActCh1 As CheckBox
    Friend WithEvents ChanSel1 As ComboBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents RefreshAuto As CheckBox
    Friend WithEvents ClearOsc As Button
    Friend WithEvents AutoScale As Button
    Friend WithEvents StartOsc As Button
    Friend WithEvents Panel14 As Panel
    Friend WithEvents LogVisibilityCheck As CheckBox
    Friend WithEvents Panel15 As Panel
    Friend WithEvents CustomInterval As Panel
    Friend WithEvents CustomXEnter As Button
    Friend WithEvents Label15 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents RenderRate As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents SampleRate As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel16 As Panel
    Friend WithEvents TrackerSel As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Button1 As Button

    ''' <summary>
    ''' LineX is a horizontal line, placed at a Y value, and LineY is a vertical line, placed at an
    ''' X value. Because both are Shared, one pair serves every Oscilloscope instance.
    ''' </summary>
    Public Shared LineX As Plottable.HLine
    Public Shared LineY As Plottable.VLine


    'Contains data buffer for each channel.
    'Each value stored corresponds with its Sample Index Value.

    Public Shared buff1X(1200) As Double
    ''' <summary>
    ''' Each buffer is declared with upper bound 1200, so it holds 1201 values at indices 0 through
    ''' 1200. Writing at index 1201 throws IndexOutOfRangeException.
    ''' </summary>
    Public Shared buff1Y(1200) As Double

    Public Shared buff2X(1200) As Double
    Public Shared buff2Y(1200) As Double

    Public Shared buff3X(1200) As Double
    Public Shared buff3Y(1200) As Double

    Public Shared buff4X(1200) As Double
    Public Shared buff4Y(1200) As Double


    'These memory max and min values are used to abort the reading
    '   process if any sample exceeds them.
    Public Shared memoxmax As Double = 0

    ''' <summary>
    ''' All limits start at 0, so a matching min and max are equal until they are assigned.
    ''' </summary>
    Public Shared memoxmin As Double = 0

    Public Shared memaxy1 As Double = 0

    Public Shared memaxy2 As Double = 0

    Public Shared memaxy3 As Double = 0

    Public Shared memaxy4 As Double = 0


    Public Shared meminy1 As Double = 0

    Public Shared meminy2 As Double = 0

    Public Shared meminy3 As Double = 0

    Public Shared meminy4 As Double = 0

    'Holds Observed Max and Min Values for each channel.
    Public Shared maxy1 As Double = 0

    Public Shared maxy2 As Double = 0

    Public Shared maxy3 As Double = 0

    Public Shared maxy4 As Double = 0


    Public Shared miny1 As Double = 0

    Public Shared miny2 As Double = 0

    Public Shared miny3 As Double = 0

    Public Shared miny4 As Double = 0


    'cont1x contains the dimension of its respective buffer
    Public Shared cont1X As Integer = 0

    ''' <summary>
    ''' X and Y counts are kept separately for each channel. Used as an index, each must stay within
    ''' 0 to 1200 to fit its buffer.
    ''' </summary>
    Public Shared cont1Y As Integer = 0

    Public Shared cont2X As Integer = 0

    Public Shared cont2Y As Integer = 0

    Public Shared cont3X As Integer = 0

    Public Shared cont3Y As Integer = 0

    Public Shared cont4X As Integer = 0

    Public Shared cont4Y As Integer = 0

    Public Shared selectorCH As Integer = 0 'Sample Selection Counter

    'Minimum and Maximum X Values
    Public Shared MinimXvalue As Double = 0

    Public Shared MaximXvalue As Double = 0

    'Sample Rate
    Public Shared SampleT As Integer = 0

    'Render Rate
    Public Shared RenderT As Integer = 0

    'Render max and min values for Y axis
    Public Shared RenderMaxvalue As Double = 0

    Public Shared RenderMinvalue As Double = 0

    'Custom Xmin,max
    Public Shared CustomXmax As String = ""

    Public Shared CustomXmin As String = ""

    'Enables or disables autoupdate mode
    Public Shared AutoUpdateON As Boolean = True

    'Render times counter
    Public Shared RenderTimes As Integer = 0

    'ON = Unlocked PSSW
    Public Shared UnlockedPSSW As Boolean = False

    Public Shared MbChSelectionON As Boolean = False

    'Initialize form size trackers
    Public Shared OscilloscopeSize As Size

    'stops render loop
    Public Shared OscilloLoaded As Boolean = False

    'checks sample ticking state
    Public Shared OscilloTicking As Boolean = False

    'Shared Collector buffer that stores retrieved samples
    Public Shared SampleCollections(50) As Double

    'Shared Collector buffer occupied index
    Public Shared SampleCalc As Integer = 0

    'X-Coord Tracker State
    Public Shared TrackerON As Boolean = False

    'Selected Channel to track
    Public Shared ChSelected As Integer = -1

    'first tracking state
    Public Shared IsFirstTrack As Boolean = True

    ''' <summary>
    ''' InitializeComponent creates and places every control declared above, and those fields are
    ''' Nothing until it has run. New never resets the Shared fields, so buffers, counters and
    ''' limits keep their values from any earlier instance of this form.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
