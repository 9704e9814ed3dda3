' Declares the main form's state as fields. Instance fields hold connection settings, addresses
' and the parameter pane arrays. Shared fields hold flags, counters, timestamps, buffers, plot
' objects and parameter tables. A Shared field has one copy for the whole program however many
' Form1 objects exist, so any code can read or change it through the class name. The Imports lets
' System.IO.Ports types such as SerialPort be written without qualification.
Imports System.IO.Ports
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields and the address fields below belong to each Form1 object separately. A String
    ''' starts as Nothing and a Boolean as False until assigned.
    ''' </summary>
    Public UsedPort As String
    Public ConnModbus As Boolean
    Public ConnCAN As Boolean

    'decare serial port

    Public AddressDecimal As Int32
    Public AddressHex As String
    Public AddressCAN As String

    'dichiarazioni globali pure:
    Public Shared SpaceCount As Byte
    Public Shared LookUpTable As String
    ''' <summary>
    ''' Declared without bounds, this array is Nothing until it is created or ReDim'd, so indexing
    ''' it before then throws a NullReferenceException.
    ''' </summary>
    Public Shared RXArray() As Char

    Public Shared RXCnt As Integer

    Public Shared CountProg As Integer

    ''' <summary>
    ''' Date fields start at DateTime.MinValue, so subtracting an unset TimeStart from a current
    ''' time gives a very large span.
    ''' </summary>
    Public Shared TimeStart As Date
    Public Shared TimeNow As Date
    Public Shared TimePassed As Double
    Public Shared TIMEspan_ As TimeSpan
    Public Shared TimeOut As Boolean

    Public Shared MemoIndex As String
    Public Shared MemoValue As String

    Public Shared ModbusFunction As String

    Public Shared NRegisterModbus As Integer
    Public Shared NErrorModbus As Integer

    Public Shared DiagnoModbus As Boolean

    Public Shared Is485Abled As Boolean

    'salvataggio comparir
    Public Shared SaveM1 As Boolean
    Public Shared SaveM2 As Boolean
    Public Shared SaveM3 As Boolean
    Public Shared SaveM4 As Boolean
    Public Shared SaveM5 As Boolean
    Public Shared SaveM6 As Boolean
    Public Shared SaveM7 As Boolean

    Public Shared SaveState As Int32

    Public Shared IsShifted As Boolean
    Public Shared ErrorMessage As Boolean

    '-----------------------------------------Parametri Pabel parametri questi inizialmente in modbus inseriti poi li abbiamo riutilizzati per canbus

    Public Shared ConnectionPaneON As Boolean
    Public Shared ParametersPaneON As Boolean
    Public Shared StatePaneON As Boolean

    Public Shared PDOon As Boolean
    Public Shared HeartbeatProdmexchange As Boolean
    Public Shared ExpSDOOn As Boolean

    ''' <summary>
    ''' This ScottPlot array and the axis array below are Nothing until allocated, and each element
    ''' is Nothing until an object is stored in it.
    ''' </summary>
    Public Shared LinesContain As ScottPlot.Plottable.SignalPlotXY()

    Public Shared AxisContain As ScottPlot.Renderable.Axis()

    Public Shared ManualAxisLim1 As ScottPlot.AxisLimits
    Public Shared ManualAxisLim2 As ScottPlot.AxisLimits
    Public Shared ManualAxisLim3 As ScottPlot.AxisLimits
    Public Shared ManualAxisLim4 As ScottPlot.AxisLimits

    Public Shared CHParam() As String
    Public Shared CHSEL As Integer

    Public Shared XAvance As Boolean

    Public Shared FirstTimeCall As Boolean

    Public Shared TIME0 As Double
    Public Shared TIME1 As DateTime
    Public Shared TIME2 As DateTime
    Public Shared TIME3 As TimeSpan
    Public Shared TIME4 As Double
    Public Shared TIME5 As DateTime
    Public Shared TIME6 As DateTime
    Public Shared TIME7 As DateTime
    Public Shared TIME8 As DateTime
    Public Shared TIME9 As TimeSpan

    Public Shared IsDifferentMessage As Boolean

    Public Shared ReadAllOn As Boolean
    Public Shared ReadedRA As Boolean
    Public Shared ReadCoil1 As Boolean
    Public Shared ReadCoil2 As Boolean
    Public Shared ReadCoil3 As Boolean
    Public Shared OneRead As Boolean
    Public Shared ReadDone As Boolean
    Public Shared ReadCtrlpanelN As Integer

    Public Shared WriteAllOn As Boolean
    Public Shared WritedWA As Boolean
    Public Shared ReadedWA As Boolean

    Public Shared SavingOn As Boolean
    Public Shared SavePhaseOk As Boolean
    Public Shared IsLoadingfile As Boolean

    Public Shared NstartRequest As Boolean
    Public Shared NstartFound As Boolean

    Public Shared ReadPass As Boolean

    Public Shared Ntimedone As Integer
    Public Shared OPcode As Integer


    ''' <summary>
    ''' This is the only field given an initializer, so it starts True while every other Boolean in
    ''' the class starts False.
    ''' </summary>
    Public Shared firsTimeHere As Boolean = True

    Public Shared TimeTot As String
    Public Shared TimeStampDh As String


    ''' <summary>
    ''' Two-dimensional arrays such as this one, DataConfront and the parameter tables must be sized
    ''' with ReDim before use. ReDim Preserve can resize only their last dimension.
    ''' </summary>
    Public Shared GridBuffer(,) As String

    Public Shared DiagnoCounter As Int32


    Public Shared OscilloOn As Boolean

    Public Shared DiagnoseOn As Boolean
    Public Shared DiagnoseOK As Boolean

    Public Shared PanelReading As Boolean
    Public Shared ControlPaneSending As Boolean


    Public Shared SearchOn As Boolean
    Public Shared SearchAllOn As Boolean
    Public Shared AddressArchives() As Int32

    Public Shared BaudAssigning As Boolean
    Public Shared NewBaudAssigned As Boolean
    Public Shared BaudAssOkPhase As Boolean
    ''' <summary>
    ''' Like every numeric field here, these phase counters start at 0 until code assigns them.
    ''' </summary>
    Public Shared ChangeBaudPhaseCAN As Int32
    Public Shared BaudNewSetted As Int32

    Public Shared NewAddressAssigned As Boolean
    Public Shared AddressAssigning As Boolean
    Public Shared AddressAssOkPhase As Boolean
    Public Shared ChangeAddrPhaseCAN As Int32
    Public Shared AddressNewSetted As Int32

    Public Shared RefreshDIstate As Boolean

    Public Shared ResetSoftwareNow As Boolean
    Public Shared ResetErrorNow As Boolean

    Public Shared ErrorValueOK As Boolean

    Public Shared PhasingCoilValue As String
    Public Shared CoilValueOK As Boolean

    Public Shared DataConfront(,) As String

    ''' <summary>
    ''' These arrays are per form, unlike the Shared tables below, and stay Nothing until assigned.
    ''' </summary>
    Public TextboxParametersPanes() As TextboxParameter
    Public ComboParametersPanes() As ComboParameter
    Public CoilParametersPanes() As CoilParameter


    Public Shared ParamTable(,) As String
    Public Shared Nmemo As Integer
    Public Shared ParamModbusHold As String
    Public Shared ParamModbusInput As String
    Public Shared ParamModbusCoil As String
    Public Shared ParamTableModbus(,) As String


    Public Shared CompareCounter As Integer
    Public Shared Viewer As String

    Public Shared ReadHold As Boolean
    Public Shared ReadCoil As Boolean
    Public Shared ReadInput As Boolean

    Public Shared LongModbusMessage As Boolean
    Public Shared HLPassword As String
    Public Shared PSW_AlreadyTexted As String
    Public Shared PSW_AlreadySetted As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
