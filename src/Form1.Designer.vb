Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        VisualizPane = New Panel()
        PanelLoad1 = New Panel()
        ProgressLabel1 = New Label()
        ProgressBar1 = New ProgressBar()
        StatusPane = New Panel()
        Panel67 = New Panel()
        Panel66 = New Panel()
        Panel64 = New Panel()
        Panel65 = New Panel()
        ConnLabel3 = New Label()
        NStartLabel = New Label()
        ConnLabel1 = New Label()
        OscilloscopeStart = New Button()
        Nstart = New TextBox()
        Parametersbutton = New Button()
        Connection = New Button()
        Softwareversion = New TextBox()
        ControlPform = New Button()
        FirmwareLabel = New Label()
        Diagnosimage = New Button()
        SoftwareLabel = New Label()
        ReadAll = New Button()
        Firmwareversion = New TextBox()
        ConnLabel2 = New Label()
        StatusPicBoxV = New PictureBox()
        SaveAll = New Button()
        StatusPicBoxX = New PictureBox()
        WriteAll = New Button()
        Connectionbutton = New Button()
        Statebutton = New Button()
        ConnectionPanel = New Panel()
        TabControl1 = New TabControl()
        CANConn = New TabPage()
        ConnectionParamCanPanel = New Panel()
        Panel5 = New Panel()
        GridVisible = New CheckBox()
        CBootCANnode = New Panel()
        CCANbitrate = New Panel()
        SendNewBaud = New Button()
        SearchAllCheck = New CheckBox()
        Panel3 = New Panel()
        NodeIDCAN = New NumericUpDown()
        Label51 = New Label()
        Panel22 = New Panel()
        Label40 = New Label()
        BaudRateBox = New ComboBox()
        ConnectCAN = New Button()
        CConsumerHeartbeat1 = New Panel()
        Panel24 = New Panel()
        Label53 = New Label()
        RefreshPortCAN = New Button()
        COMPortCAN = New ComboBox()
        Label41 = New Label()
        Panel30 = New Panel()
        SendNewAddr = New Button()
        NewAddressValue = New TextBox()
        Label354 = New Label()
        CConsumerHeartbeat2 = New Panel()
        Panel23 = New Panel()
        ParityBox = New ComboBox()
        Label351 = New Label()
        ClearCAN = New Button()
        DisconnectCAN = New Button()
        SearchCAN = New Button()
        PEMCY = New Panel()
        CHeartbeattime = New Panel()
        GridCanPanel = New Panel()
        NMTPanel = New Panel()
        MessageAssemblerTabCAN = New TabControl()
        TabPage3 = New TabPage()
        Panel11 = New Panel()
        Panel68 = New Panel()
        Panel37 = New Panel()
        Panel35 = New Panel()
        Label74 = New Label()
        CustomMess = New TextBox()
        Label54 = New Label()
        PDOlength = New TextBox()
        Label150 = New Label()
        Label149 = New Label()
        Label83 = New Label()
        Label82 = New Label()
        PDOdata = New TextBox()
        PDOAddr = New TextBox()
        Label349 = New Label()
        Label348 = New Label()
        Label347 = New Label()
        Label335 = New Label()
        Sender = New Button()
        Label55 = New Label()
        Label56 = New Label()
        Label57 = New Label()
        TotMex = New TextBox()
        DataB4 = New TextBox()
        DataB2 = New TextBox()
        DataB3 = New TextBox()
        DataB1 = New TextBox()
        LengthW = New TextBox()
        AddressW = New TextBox()
        TabPage4 = New TabPage()
        Panel413 = New Panel()
        Panel4 = New Panel()
        EOperatNMT = New Button()
        ResetCommNMT = New Button()
        EStopNMT = New Button()
        EPreOperatNMT = New Button()
        ResetNodeNMT = New Button()
        NodeNMT = New NumericUpDown()
        BroadcastNMT = New CheckBox()
        Label957 = New Label()
        TabPage22 = New TabPage()
        Panel383 = New Panel()
        Label962 = New Label()
        Label961 = New Label()
        NodeidExpedited = New NumericUpDown()
        Mexdatatype = New ComboBox()
        Label955 = New Label()
        TextBox12 = New TextBox()
        WriteExped = New Button()
        ReadExped = New Button()
        Button1 = New Button()
        TextBox11 = New TextBox()
        ValueExp = New TextBox()
        Label954 = New Label()
        SubindexExp = New TextBox()
        IndexExp = New TextBox()
        Label953 = New Label()
        Label952 = New Label()
        RXaddr = New TextBox()
        TXaddr = New TextBox()
        TXLabel = New Label()
        RXLabel = New Label()
        Label921 = New Label()
        Label920 = New Label()
        Label919 = New Label()
        Label918 = New Label()
        Label917 = New Label()
        TabPage23 = New TabPage()
        Panel415 = New Panel()
        Label963 = New Label()
        Label960 = New Label()
        Label959 = New Label()
        Label958 = New Label()
        Label956 = New Label()
        HeartbitprdChckbx = New CheckBox()
        HeartbitProducer = New TextBox()
        HeartbitProdInterval = New TextBox()
        Panel414 = New Panel()
        Label964 = New Label()
        Cyclicsync = New CheckBox()
        Label297 = New Label()
        IntervalSync = New TextBox()
        SyncButt = New Button()
        DataGridCAN = New DataGridView()
        DataGridViewTextBoxColumn7 = New DataGridViewTextBoxColumn()
        Address = New DataGridViewTextBoxColumn()
        Length = New DataGridViewTextBoxColumn()
        Ccs = New DataGridViewTextBoxColumn()
        Index = New DataGridViewTextBoxColumn()
        Data = New DataGridViewTextBoxColumn()
        Time = New DataGridViewTextBoxColumn()
        ModbusConn = New TabPage()
        ConnectionParamModbusPanel = New Panel()
        Panel1 = New Panel()
        LogVisibleModbus = New CheckBox()
        SearchAllCheckM = New CheckBox()
        Panel2 = New Panel()
        NodeIDModbus = New NumericUpDown()
        Label50 = New Label()
        ConnectModbus = New Button()
        CModbusbaudrate = New Panel()
        SearchModbus = New Button()
        Panel36 = New Panel()
        Label52 = New Label()
        RefreshPortModbus = New Button()
        Label46 = New Label()
        COMportModbus = New ComboBox()
        Panel34 = New Panel()
        Label365 = New Label()
        BitsBoxModbus = New ComboBox()
        CModbusaddress = New Panel()
        DisconnectModbus = New Button()
        Panel40 = New Panel()
        ParityModbus = New ComboBox()
        Label49 = New Label()
        ClearModbus = New Button()
        Panel41 = New Panel()
        StopControlBoxModbus = New ComboBox()
        Label363 = New Label()
        Panel38 = New Panel()
        Label48 = New Label()
        BaudrateModbus = New ComboBox()
        CModbusParity = New Panel()
        GridModbusPanel = New Panel()
        ModbusSender = New Panel()
        Panel63 = New Panel()
        Label72 = New Label()
        MessageCustom = New TextBox()
        Label71 = New Label()
        TypeBox = New ComboBox()
        FunctionBox = New ComboBox()
        Label70 = New Label()
        Label69 = New Label()
        Label68 = New Label()
        Label67 = New Label()
        Panel12 = New Panel()
        FinalMessageBox1 = New TextBox()
        ConvertObjectM = New Button()
        Label66 = New Label()
        Label65 = New Label()
        Label63 = New Label()
        Label64 = New Label()
        Label62 = New Label()
        Label61 = New Label()
        Label60 = New Label()
        ConvertButtonM = New Button()
        NbyteBox = New ComboBox()
        NregisterBox = New ComboBox()
        DataBox = New TextBox()
        IndexBox = New TextBox()
        FinalMessageBox2 = New TextBox()
        AddressBox = New TextBox()
        WriteMCheck = New CheckBox()
        ReadMCheck = New CheckBox()
        Panel10 = New Panel()
        Label59 = New Label()
        ObjSenderModbus = New Button()
        ObjSender3Modbus = New TextBox()
        ObjSender2Modbus = New ComboBox()
        ObjSender1Modbus = New ComboBox()
        DataGridModbus = New DataGridView()
        COMtype = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn1 = New DataGridViewTextBoxColumn()
        FunctionColumn = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn3 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn4 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn5 = New DataGridViewTextBoxColumn()
        CRC = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn6 = New DataGridViewTextBoxColumn()
        ObjSender3CAN = New TextBox()
        ObjSender1CAN = New ComboBox()
        ObjSender2CAN = New ComboBox()
        ParametrsPane = New Panel()
        TabControl2 = New TabControl()
        FunctionalParamPage = New TabPage()
        No9 = New Panel()
        No8 = New Panel()
        No3 = New Panel()
        No7 = New Panel()
        No5 = New Panel()
        No2 = New Panel()
        No6 = New Panel()
        No4 = New Panel()
        No1 = New Panel()
        Panel19 = New Panel()
        Panel13 = New Panel()
        LineInv11 = New Panel()
        LineInv10 = New Panel()
        P48 = New Panel()
        LabInv12 = New Label()
        P63 = New Panel()
        P27 = New Panel()
        LabInv11 = New Label()
        P47 = New Panel()
        P46 = New Panel()
        P41 = New Panel()
        P45 = New Panel()
        P22 = New Panel()
        P43 = New Panel()
        P40 = New Panel()
        P44 = New Panel()
        P117 = New Panel()
        P42 = New Panel()
        P38 = New Panel()
        P118 = New Panel()
        P39 = New Panel()
        P115 = New Panel()
        P37 = New Panel()
        P116 = New Panel()
        Label410 = New Label()
        Label200 = New Label()
        LabInv13 = New Label()
        P114 = New Panel()
        P49 = New Panel()
        P172 = New Panel()
        MotorParamPage = New TabPage()
        No13 = New Panel()
        No11 = New Panel()
        No10 = New Panel()
        Panel25 = New Panel()
        Panel26 = New Panel()
        Panel9 = New Panel()
        Panel7 = New Panel()
        P113 = New Panel()
        Panel6 = New Panel()
        Label411 = New Label()
        P112 = New Panel()
        P234 = New Panel()
        P246 = New Panel()
        P235 = New Panel()
        P242 = New Panel()
        P247 = New Panel()
        P248 = New Panel()
        P249 = New Panel()
        P243 = New Panel()
        P241 = New Panel()
        P244 = New Panel()
        P245 = New Panel()
        TabControl3 = New TabControl()
        Brake1ParamPage = New TabPage()
        Panel75 = New Panel()
        P133 = New Panel()
        P90 = New Panel()
        Brake2ParamPage = New TabPage()
        Panel229 = New Panel()
        P134 = New Panel()
        Panel231 = New Panel()
        P92 = New Panel()
        Panel237 = New Panel()
        Label220 = New Label()
        P231 = New Panel()
        P98 = New Panel()
        P233 = New Panel()
        P139 = New Panel()
        P25 = New Panel()
        P140 = New Panel()
        P138 = New Panel()
        P35 = New Panel()
        P97 = New Panel()
        P55 = New Panel()
        No12 = New Panel()
        PIDParamPage = New TabPage()
        Panel28 = New Panel()
        Panel27 = New Panel()
        No18 = New Panel()
        No17 = New Panel()
        No16 = New Panel()
        No15 = New Panel()
        No14 = New Panel()
        LineInv8 = New Panel()
        LineInv6 = New Panel()
        LineInv7 = New Panel()
        LineInv9 = New Panel()
        Label261 = New Label()
        P109 = New Panel()
        LabInv6 = New Label()
        P108 = New Panel()
        P14 = New Panel()
        P107 = New Panel()
        P13 = New Panel()
        P17 = New Panel()
        P12 = New Panel()
        Label263 = New Label()
        P15 = New Panel()
        P19 = New Panel()
        P16 = New Panel()
        P28 = New Panel()
        P8 = New Panel()
        LabInv5 = New Label()
        P9 = New Panel()
        P7 = New Panel()
        P10 = New Panel()
        P6 = New Panel()
        P5 = New Panel()
        P11 = New Panel()
        P4 = New Panel()
        P3 = New Panel()
        P2 = New Panel()
        P1 = New Panel()
        LabInv10 = New Label()
        LabInv9 = New Label()
        LabInv7 = New Label()
        P34 = New Panel()
        P33 = New Panel()
        P32 = New Panel()
        LabInv8 = New Label()
        PutParamPage = New TabPage()
        TabControl4 = New TabControl()
        InputParamPage = New TabPage()
        Inputlabel4 = New Label()
        Inputlabel3 = New Label()
        Label75 = New Label()
        Label6 = New Label()
        Panel29 = New Panel()
        P262 = New Panel()
        P258 = New Panel()
        Panel33 = New Panel()
        P261 = New Panel()
        P254 = New Panel()
        P260 = New Panel()
        P253 = New Panel()
        P257 = New Panel()
        Panel14 = New Panel()
        P259 = New Panel()
        Panel48 = New Panel()
        Label45 = New Label()
        P125 = New Panel()
        P126 = New Panel()
        P256 = New Panel()
        Panel15 = New Panel()
        P255 = New Panel()
        Panel45 = New Panel()
        Label44 = New Label()
        P123 = New Panel()
        P124 = New Panel()
        Panel44 = New Panel()
        Label43 = New Label()
        P121 = New Panel()
        P122 = New Panel()
        Panel21 = New Panel()
        Label42 = New Label()
        P119 = New Panel()
        P120 = New Panel()
        Label257 = New Label()
        Label158 = New Label()
        P24 = New Panel()
        P82 = New Panel()
        P81 = New Panel()
        P80 = New Panel()
        P86 = New Panel()
        P85 = New Panel()
        P84 = New Panel()
        P83 = New Panel()
        P87 = New Panel()
        P75 = New Panel()
        P74 = New Panel()
        P132 = New Panel()
        P130 = New Panel()
        P131 = New Panel()
        P128 = New Panel()
        P129 = New Panel()
        P127 = New Panel()
        OutputParamPage = New TabPage()
        InvisiblePanelParam = New Panel()
        P54 = New Panel()
        Label7 = New Label()
        P50 = New Panel()
        Label1 = New Label()
        P174 = New Panel()
        Label17 = New Label()
        P230 = New Panel()
        Label39 = New Label()
        P100 = New Panel()
        Label3 = New Label()
        P226 = New Panel()
        Label38 = New Label()
        P170 = New Panel()
        Label16 = New Label()
        P224 = New Panel()
        Label37 = New Label()
        P94 = New Panel()
        Label2 = New Label()
        P195 = New Panel()
        Label36 = New Label()
        P169 = New Panel()
        Label15 = New Label()
        P194 = New Panel()
        Panel32 = New Panel()
        Label30 = New Label()
        Label31 = New Label()
        P51 = New Panel()
        Label4 = New Label()
        P187 = New Panel()
        Panel46 = New Panel()
        Label24 = New Label()
        Label25 = New Label()
        P151 = New Panel()
        Label14 = New Label()
        Panel42 = New Panel()
        P189 = New Panel()
        Label32 = New Label()
        Label33 = New Label()
        P52 = New Panel()
        Label5 = New Label()
        P183 = New Panel()
        Panel43 = New Panel()
        Label21 = New Label()
        Label22 = New Label()
        P137 = New Panel()
        Label13 = New Label()
        P192 = New Panel()
        Label34 = New Label()
        Panel47 = New Panel()
        P185 = New Panel()
        Label26 = New Label()
        Label27 = New Label()
        P136 = New Panel()
        Label12 = New Label()
        P188 = New Panel()
        Label35 = New Label()
        P71 = New Panel()
        Label8 = New Label()
        P135 = New Panel()
        Label11 = New Label()
        P186 = New Panel()
        Label28 = New Label()
        P72 = New Panel()
        Label9 = New Label()
        P73 = New Panel()
        Label10 = New Label()
        P184 = New Panel()
        Label29 = New Label()
        P180 = New Panel()
        Label18 = New Label()
        Panel31 = New Panel()
        P181 = New Panel()
        Label20 = New Label()
        Label19 = New Label()
        P182 = New Panel()
        Label23 = New Label()
        Panel18 = New Panel()
        Panel16 = New Panel()
        Panel17 = New Panel()
        P93 = New Panel()
        Label845 = New Label()
        P91 = New Panel()
        Label909 = New Label()
        P89 = New Panel()
        P62 = New Panel()
        P88 = New Panel()
        P61 = New Panel()
        P153 = New Panel()
        P152 = New Panel()
        EncoderParamPage = New TabPage()
        No19 = New Panel()
        LabInv14 = New Panel()
        LineInv3 = New Panel()
        LineInv4 = New Panel()
        LineInv5 = New Panel()
        P23 = New Panel()
        LabInv2 = New Label()
        LabInv1 = New Label()
        LabInv3 = New Label()
        LabInv4 = New Label()
        P64 = New Panel()
        P68 = New Panel()
        P67 = New Panel()
        P66 = New Panel()
        P65 = New Panel()
        P69 = New Panel()
        P143 = New Panel()
        P142 = New Panel()
        P141 = New Panel()
        P219 = New Panel()
        P215 = New Panel()
        P220 = New Panel()
        P57 = New Panel()
        P56 = New Panel()
        P60 = New Panel()
        PhasingParamPage = New TabPage()
        TabPhasing = New TabControl()
        HallPhasingDataPage = New TabPage()
        Panel57 = New Panel()
        P211 = New Panel()
        Label315 = New Label()
        P200 = New Panel()
        P203 = New Panel()
        P205 = New Panel()
        P208 = New Panel()
        P209 = New Panel()
        P206 = New Panel()
        P202 = New Panel()
        P210 = New Panel()
        P204 = New Panel()
        P207 = New Panel()
        P201 = New Panel()
        IncrementalPhasingDataPage = New TabPage()
        Panel59 = New Panel()
        Label300 = New Label()
        P156 = New Panel()
        P160 = New Panel()
        P168 = New Panel()
        P165 = New Panel()
        P157 = New Panel()
        P166 = New Panel()
        P164 = New Panel()
        P161 = New Panel()
        P167 = New Panel()
        P158 = New Panel()
        P162 = New Panel()
        P163 = New Panel()
        P159 = New Panel()
        P155 = New Panel()
        AbsolutePhasingDataPage = New TabPage()
        Panel60 = New Panel()
        P221 = New Panel()
        P70 = New Panel()
        P212 = New Panel()
        P217 = New Panel()
        ControlsParamPage = New TabPage()
        Panel49 = New Panel()
        No22 = New Panel()
        LineInv1 = New Panel()
        No20 = New Panel()
        No21 = New Panel()
        Panel39 = New Panel()
        P252 = New Panel()
        Panel52 = New Panel()
        Panel50 = New Panel()
        P77 = New Panel()
        P76 = New Panel()
        P111 = New Panel()
        Label946 = New Label()
        P20 = New Panel()
        P99 = New Panel()
        P36 = New Panel()
        P222 = New Panel()
        Label134 = New Label()
        Label401 = New Label()
        Label334 = New Label()
        P103 = New Panel()
        P104 = New Panel()
        P110 = New Panel()
        P21 = New Panel()
        P101 = New Panel()
        P102 = New Panel()
        P106 = New Panel()
        P96 = New Panel()
        P228 = New Panel()
        P229 = New Panel()
        P18 = New Panel()
        P105 = New Panel()
        P95 = New Panel()
        P223 = New Panel()
        P216 = New Panel()
        P218 = New Panel()
        AdvancedParamPage = New TabPage()
        TabAdvance = New TabControl()
        AdvancedParametersDataPage = New TabPage()
        Panel70 = New Panel()
        Panel53 = New Panel()
        P78 = New Panel()
        P53 = New Panel()
        No23 = New Panel()
        Panel51 = New Panel()
        P199 = New Panel()
        Label230 = New Label()
        P29 = New Panel()
        P154 = New Panel()
        P30 = New Panel()
        P171 = New Panel()
        P31 = New Panel()
        P198 = New Panel()
        P150 = New Panel()
        P251 = New Panel()
        P149 = New Panel()
        P59 = New Panel()
        P148 = New Panel()
        P178 = New Panel()
        P197 = New Panel()
        P173 = New Panel()
        P177 = New Panel()
        P176 = New Panel()
        P196 = New Panel()
        P147 = New Panel()
        P193 = New Panel()
        P146 = New Panel()
        P58 = New Panel()
        P145 = New Panel()
        P26 = New Panel()
        P144 = New Panel()
        P179 = New Panel()
        P175 = New Panel()
        P191 = New Panel()
        P79 = New Panel()
        P190 = New Panel()
        AdvancedCoilDataPage = New TabPage()
        P250 = New Panel()
        DisableSleepfor485 = New Panel()
        Panelvoid = New Panel()
        P240 = New Panel()
        Panel54 = New Panel()
        Panel56 = New Panel()
        P239 = New Panel()
        Panel212 = New Panel()
        P237 = New Panel()
        P227 = New Panel()
        P236 = New Panel()
        P238 = New Panel()
        P213 = New Panel()
        P232 = New Panel()
        P225 = New Panel()
        P214 = New Panel()
        StatePane = New Panel()
        Panel61 = New Panel()
        Panel62 = New Panel()
        Label73 = New Label()
        Label47 = New Label()
        Panel55 = New Panel()
        PDI7 = New Panel()
        PDI8 = New Panel()
        PDI5 = New Panel()
        PDI6 = New Panel()
        Panel58 = New Panel()
        PDI3 = New Panel()
        PDI4 = New Panel()
        PDI1 = New Panel()
        PDI2 = New Panel()
        Label278 = New Label()
        Panel8 = New Panel()
        ErrorStatus = New HighlightedLabel()
        Label76 = New Label()
        RefreshPanel = New Panel()
        RefreshDI = New Button()
        Label910 = New Label()
        Panel20 = New Panel()
        PResetError = New Panel()
        PSoftwareReset = New Panel()
        PErrorCode8 = New Panel()
        PErrorCode6 = New Panel()
        PErrorCode7 = New Panel()
        PErrorCode5 = New Panel()
        PErrorCode4 = New Panel()
        PErrorCode2 = New Panel()
        PErrorCode3 = New Panel()
        PErrorCode1 = New Panel()
        Heartbeatproducer = New Timer(components)
        ToolStrip = New ToolStrip()
        ToolStripSeparator2 = New ToolStripSeparator()
        EntryPassword = New ToolStripTextBox()
        ToolStripLabel1 = New ToolStripSeparator()
        ToolStripLabel2 = New ToolStripLabel()
        ToolStripSeparator3 = New ToolStripSeparator()
        ToolStripDropDownButton1 = New ToolStripDropDownButton()
        LoadToolStripMenuItem = New ToolStripMenuItem()
        SaveToolStripMenuItem = New ToolStripMenuItem()
        AddToolStripMenuItem = New ToolStripMenuItem()
        CreateEds = New ToolStripMenuItem()
        CreateXdd = New ToolStripMenuItem()
        ConfigurationComparisonToolStripMenuItem = New ToolStripMenuItem()
        PrintToolStripMenuItem = New ToolStripMenuItem()
        CharFileToolStripMenuItem = New ToolStripMenuItem()
        LogHexFileToolStripMenuItem = New ToolStripMenuItem()
        ExitToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator1 = New ToolStripSeparator()
        ToolStripLabel3 = New ToolStripLabel()
        Sync = New Timer(components)
        OscilloUpdate = New Timer(components)
        Label58 = New Label()
        OscilloRequest = New Timer(components)
        OscilloCalculate = New Timer(components)
        ToolUsePanelParameter = New Panel()
        PanelLoad2 = New Panel()
        ProgressLabel2 = New Label()
        ProgressBar2 = New ProgressBar()
        ToolUsePanelState = New Panel()
        PanelLoad3 = New Panel()
        ProgressLabel3 = New Label()
        ProgressBar3 = New ProgressBar()
        ToolUsePanelConnection = New Panel()
        PanelLoad1.SuspendLayout()
        StatusPane.SuspendLayout()
        DirectCast(StatusPicBoxV, ComponentModel.ISupportInitialize).BeginInit()
        DirectCast(StatusPicBoxX, ComponentModel.ISupportInitialize).BeginInit()
        ConnectionPanel.SuspendLayout()
        TabControl1.SuspendLayout()
        CANConn.SuspendLayout()
        ConnectionParamCanPanel.SuspendLayout()
        Panel5.SuspendLayout()
        CCANbitrate.SuspendLayout()
        Panel3.SuspendLayout()
        DirectCast(NodeIDCAN, ComponentModel.ISupportInitialize).BeginInit()
        Panel22.SuspendLayout()
        Panel24.SuspendLayout()
        Panel30.SuspendLayout()
        Panel23.SuspendLayout()
        GridCanPanel.SuspendLayout()
        NMTPanel.SuspendLayout()
        MessageAssemblerTabCAN.SuspendLayout()
        TabPage3.SuspendLayout()
        Panel11.SuspendLayout()
        TabPage4.SuspendLayout()
        Panel413.SuspendLayout()
        Panel4.SuspendLayout()
        DirectCast(NodeNMT, ComponentModel.ISupportInitialize).BeginInit()
        TabPage22.SuspendLayout()
        Panel383.SuspendLayout()
        DirectCast(NodeidExpedited, ComponentModel.ISupportInitialize).BeginInit()
        TabPage23.SuspendLayout()
        Panel415.SuspendLayout()
        Panel414.SuspendLayout()
        DirectCast(DataGridCAN, ComponentModel.ISupportInitialize).BeginInit()
        ModbusConn.SuspendLayout()
        ConnectionParamModbusPanel.SuspendLayout()
        Panel1.SuspendLayout()
        Panel2.SuspendLayout()
        DirectCast(NodeIDModbus, ComponentModel.ISupportInitialize).BeginInit()
        Panel36.SuspendLayout()
        Panel34.SuspendLayout()
        Panel40.SuspendLayout()
        Panel41.SuspendLayout()
        Panel38.SuspendLayout()
        GridModbusPanel.SuspendLayout()
        ModbusSender.SuspendLayout()
        DirectCast(DataGridModbus, ComponentModel.ISupportInitialize).BeginInit()
        ParametrsPane.SuspendLayout()
        TabControl2.SuspendLayout()
        FunctionalParamPage.SuspendLayout()
        MotorParamPage.SuspendLayout()
        TabControl3.SuspendLayout()
        Brake1ParamPage.SuspendLayout()
        Brake2ParamPage.SuspendLayout()
        PIDParamPage.SuspendLayout()
        PutParamPage.SuspendLayout()
        TabControl4.SuspendLayout()
        InputParamPage.SuspendLayout()
        Panel48.SuspendLayout()
        Panel45.SuspendLayout()
        Panel44.SuspendLayout()
        Panel21.SuspendLayout()
        OutputParamPage.SuspendLayout()
        InvisiblePanelParam.SuspendLayout()
        P54.SuspendLayout()
        P50.SuspendLayout()
        P174.SuspendLayout()
        P230.SuspendLayout()
        P100.SuspendLayout()
        P226.SuspendLayout()
        P170.SuspendLayout()
        P224.SuspendLayout()
        P94.SuspendLayout()
        P195.SuspendLayout()
        P169.SuspendLayout()
        P194.SuspendLayout()
        Panel32.SuspendLayout()
        P51.SuspendLayout()
        P187.SuspendLayout()
        Panel46.SuspendLayout()
        P151.SuspendLayout()
        Panel42.SuspendLayout()
        P189.SuspendLayout()
        P52.SuspendLayout()
        P183.SuspendLayout()
        Panel43.SuspendLayout()
        P137.SuspendLayout()
        P192.SuspendLayout()
        Panel47.SuspendLayout()
        P185.SuspendLayout()
        P136.SuspendLayout()
        P188.SuspendLayout()
        P71.SuspendLayout()
        P135.SuspendLayout()
        P186.SuspendLayout()
        P72.SuspendLayout()
        P73.SuspendLayout()
        P184.SuspendLayout()
        P180.SuspendLayout()
        Panel31.SuspendLayout()
        P181.SuspendLayout()
        P182.SuspendLayout()
        EncoderParamPage.SuspendLayout()
        PhasingParamPage.SuspendLayout()
        TabPhasing.SuspendLayout()
        HallPhasingDataPage.SuspendLayout()
        IncrementalPhasingDataPage.SuspendLayout()
        AbsolutePhasingDataPage.SuspendLayout()
        ControlsParamPage.SuspendLayout()
        AdvancedParamPage.SuspendLayout()
        TabAdvance.SuspendLayout()
        AdvancedParametersDataPage.SuspendLayout()
        AdvancedCoilDataPage.SuspendLayout()
        StatePane.SuspendLayout()
        Panel55.SuspendLayout()
        Panel58.SuspendLayout()
        Panel8.SuspendLayout()
        RefreshPanel.SuspendLayout()
        Panel20.SuspendLayout()
        ToolStrip.SuspendLayout()
        ToolUsePanelParameter.SuspendLayout()
        PanelLoad2.SuspendLayout()
        ToolUsePanelState.SuspendLayout()
        PanelLoad3.SuspendLayout()
        ToolUsePanelConnection.SuspendLayout()
        SuspendLayout()
        ' 
        ' VisualizPane
        ' 
        VisualizPane.AutoScroll = True
        VisualizPane.Dock = DockStyle.Right
        VisualizPane.Location = New Point(2020, 25)
        VisualizPane.Name = "VisualizPane"
        VisualizPane.Size = New Size(500, 1036)
        VisualizPane.TabIndex = 7
        ' 
        ' PanelLoad1
        ' 
        PanelLoad1.BorderStyle = BorderStyle.FixedSingle
        PanelLoad1.Controls.Add(ProgressLabel1)
        PanelLoad1.Controls.Add(ProgressBar1)
        PanelLoad1.Dock = DockStyle.Bottom
        PanelLoad1.Location = New Point(0, 86)
        PanelLoad1.Name = "PanelLoad1"
        PanelLoad1.Size = New Size(124, 26)
        PanelLoad1.TabIndex = 11
        PanelLoad1.Visible = False
        ' 
        ' ProgressLabel1
        ' 
        ProgressLabel1.AutoSize = True
        ProgressLabel1.Location = New Point(1, 5)
        ProgressLabel1.Name = "ProgressLabel1"
        ProgressLabel1.Size = New Size(54, 13)
        ProgressLabel1.TabIndex = 10
        ProgressLabel1.Text = "Loading..."
        ' 
        ' ProgressBar1
        ' 
        ProgressBar1.Location = New Point(59, 2)
        ProgressBar1.Name = "ProgressBar1"
        ProgressBar1.Size = New Size(200, 19)
        ProgressBar1.TabIndex = 9
        ProgressBar1.Visible = False
        ' 
        ' StatusPane
        ' 
        StatusPane.AccessibleRole = AccessibleRole.MenuBar
        StatusPane.AutoScroll = True
        StatusPane.BackColor = SystemColors.ButtonFace
        StatusPane.BackgroundImageLayout = ImageLayout.None
        StatusPane.BorderStyle = BorderStyle.FixedSingle
        StatusPane.Controls.Add(Panel67)
        StatusPane.Controls.Add(Panel66)
        StatusPane.Controls.Add(Panel64)
        StatusPane.Controls.Add(Panel65)
        StatusPane.Controls.Add(ConnLabel3)
        StatusPane.Controls.Add(NStartLabel)
        StatusPane.Controls.Add(ConnLabel1)
        StatusPane.Controls.Add(OscilloscopeStart)
        StatusPane.Controls.Add(Nstart)
        StatusPane.Controls.Add(Parametersbutton)
        StatusPane.Controls.Add(Connection)
        StatusPane.Controls.Add(Softwareversion)
        StatusPane.Controls.Add(ControlPform)
        StatusPane.Controls.Add(FirmwareLabel)
        StatusPane.Controls.Add(Diagnosimage)
        StatusPane.Controls.Add(SoftwareLabel)
        StatusPane.Controls.Add(ReadAll)
        StatusPane.Controls.Add(Firmwareversion)
        StatusPane.Controls.Add(ConnLabel2)
        StatusPane.Controls.Add(StatusPicBoxV)
        StatusPane.Controls.Add(SaveAll)
        StatusPane.Controls.Add(StatusPicBoxX)
        StatusPane.Controls.Add(WriteAll)
        StatusPane.Controls.Add(Connectionbutton)
        StatusPane.Controls.Add(Statebutton)
        StatusPane.Dock = DockStyle.Left
        StatusPane.Location = New Point(0, 25)
        StatusPane.Name = "StatusPane"
        StatusPane.Size = New Size(249, 1036)
        StatusPane.TabIndex = 2
        ' 
        ' Panel67
        ' 
        Panel67.BackColor = SystemColors.GrayText
        Panel67.Location = New Point(-1, 307)
        Panel67.Name = "Panel67"
        Panel67.Size = New Size(246, 2)
        Panel67.TabIndex = 279
        ' 
        ' Panel66
        ' 
        Panel66.BackColor = SystemColors.GrayText
        Panel66.Location = New Point(-1, 474)
        Panel66.Name = "Panel66"
        Panel66.Size = New Size(246, 2)
        Panel66.TabIndex = 278
        ' 
        ' Panel64
        ' 
        Panel64.BackColor = SystemColors.GrayText
        Panel64.Location = New Point(-1, 642)
        Panel64.Name = "Panel64"
        Panel64.Size = New Size(246, 2)
        Panel64.TabIndex = 277
        ' 
        ' Panel65
        ' 
        Panel65.BackColor = SystemColors.GrayText
        Panel65.Location = New Point(0, 139)
        Panel65.Name = "Panel65"
        Panel65.Size = New Size(246, 2)
        Panel65.TabIndex = 235
        ' 
        ' ConnLabel3
        ' 
        ConnLabel3.AutoSize = True
        ConnLabel3.Location = New Point(4, 478)
        ConnLabel3.Name = "ConnLabel3"
        ConnLabel3.Size = New Size(53, 13)
        ConnLabel3.TabIndex = 270
        ConnLabel3.Text = "On drive :"
        ' 
        ' NStartLabel
        ' 
        NStartLabel.AutoSize = True
        NStartLabel.Location = New Point(4, 73)
        NStartLabel.Name = "NStartLabel"
        NStartLabel.Size = New Size(61, 13)
        NStartLabel.TabIndex = 264
        NStartLabel.Text = "N. of starts:"
        ' 
        ' ConnLabel1
        ' 
        ConnLabel1.AutoSize = True
        ConnLabel1.Location = New Point(4, 145)
        ConnLabel1.Name = "ConnLabel1"
        ConnLabel1.Size = New Size(38, 13)
        ConnLabel1.TabIndex = 274
        ConnLabel1.Text = "Page :"
        ' 
        ' OscilloscopeStart
        ' 
        OscilloscopeStart.BackColor = SystemColors.Window
        OscilloscopeStart.BackgroundImageLayout = ImageLayout.None
        OscilloscopeStart.FlatAppearance.BorderColor = Color.DarkOrange
        OscilloscopeStart.FlatAppearance.BorderSize = 3
        OscilloscopeStart.FlatStyle = FlatStyle.Flat
        OscilloscopeStart.Font = New Font("Tahoma", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        OscilloscopeStart.Location = New Point(4, 376)
        OscilloscopeStart.Name = "OscilloscopeStart"
        OscilloscopeStart.Size = New Size(223, 50)
        OscilloscopeStart.TabIndex = 267
        OscilloscopeStart.Text = "Oscilloscope"
        OscilloscopeStart.UseVisualStyleBackColor = False
        ' 
        ' Nstart
        ' 
        Nstart.Location = New Point(136, 69)
        Nstart.Name = "Nstart"
        Nstart.Size = New Size(84, 20)
        Nstart.TabIndex = 263
        Nstart.TextAlign = HorizontalAlignment.Right
        ' 
        ' Parametersbutton
        ' 
        Parametersbutton.BackColor = SystemColors.Window
        Parametersbutton.FlatAppearance.BorderColor = Color.LimeGreen
        Parametersbutton.FlatAppearance.BorderSize = 3
        Parametersbutton.FlatStyle = FlatStyle.Flat
        Parametersbutton.Font = New Font("Tahoma", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Parametersbutton.Location = New Point(4, 209)
        Parametersbutton.Name = "Parametersbutton"
        Parametersbutton.Size = New Size(223, 50)
        Parametersbutton.TabIndex = 272
        Parametersbutton.Text = "Parameters"
        Parametersbutton.UseVisualStyleBackColor = False
        ' 
        ' Connection
        ' 
        Connection.BackColor = SystemColors.ControlDarkDark
        Connection.Location = New Point(3, 6)
        Connection.Name = "Connection"
        Connection.Size = New Size(143, 50)
        Connection.TabIndex = 46
        Connection.Text = "Disconnected"
        Connection.UseVisualStyleBackColor = False
        ' 
        ' Softwareversion
        ' 
        Softwareversion.Location = New Point(136, 117)
        Softwareversion.Name = "Softwareversion"
        Softwareversion.Size = New Size(84, 20)
        Softwareversion.TabIndex = 268
        Softwareversion.TextAlign = HorizontalAlignment.Right
        ' 
        ' ControlPform
        ' 
        ControlPform.BackColor = SystemColors.Window
        ControlPform.BackgroundImageLayout = ImageLayout.None
        ControlPform.FlatAppearance.BorderColor = Color.DarkOrange
        ControlPform.FlatAppearance.BorderSize = 3
        ControlPform.FlatStyle = FlatStyle.Flat
        ControlPform.Font = New Font("Tahoma", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ControlPform.Location = New Point(4, 329)
        ControlPform.Name = "ControlPform"
        ControlPform.Size = New Size(223, 50)
        ControlPform.TabIndex = 266
        ControlPform.Text = "Control Panel"
        ControlPform.UseVisualStyleBackColor = False
        ' 
        ' FirmwareLabel
        ' 
        FirmwareLabel.AutoSize = True
        FirmwareLabel.Location = New Point(4, 97)
        FirmwareLabel.Name = "FirmwareLabel"
        FirmwareLabel.Size = New Size(86, 13)
        FirmwareLabel.TabIndex = 265
        FirmwareLabel.Text = "Firmware version"
        ' 
        ' Diagnosimage
        ' 
        Diagnosimage.BackColor = SystemColors.Window
        Diagnosimage.BackgroundImageLayout = ImageLayout.None
        Diagnosimage.FlatAppearance.BorderColor = Color.DarkOrange
        Diagnosimage.FlatAppearance.BorderSize = 3
        Diagnosimage.FlatStyle = FlatStyle.Flat
        Diagnosimage.Font = New Font("Tahoma", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Diagnosimage.Location = New Point(4, 423)
        Diagnosimage.Name = "Diagnosimage"
        Diagnosimage.Size = New Size(223, 50)
        Diagnosimage.TabIndex = 268
        Diagnosimage.Text = "Diagnostic"
        Diagnosimage.UseVisualStyleBackColor = False
        ' 
        ' SoftwareLabel
        ' 
        SoftwareLabel.AutoSize = True
        SoftwareLabel.Location = New Point(4, 121)
        SoftwareLabel.Name = "SoftwareLabel"
        SoftwareLabel.Size = New Size(86, 13)
        SoftwareLabel.TabIndex = 267
        SoftwareLabel.Text = "Software version"
        ' 
        ' ReadAll
        ' 
        ReadAll.BackColor = SystemColors.Window
        ReadAll.BackgroundImageLayout = ImageLayout.None
        ReadAll.FlatAppearance.BorderColor = SystemColors.MenuHighlight
        ReadAll.FlatAppearance.BorderSize = 3
        ReadAll.FlatStyle = FlatStyle.Flat
        ReadAll.Font = New Font("Tahoma", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ReadAll.Location = New Point(4, 497)
        ReadAll.Name = "ReadAll"
        ReadAll.Size = New Size(223, 50)
        ReadAll.TabIndex = 275
        ReadAll.Text = "Read all parameters"
        ReadAll.UseVisualStyleBackColor = False
        ' 
        ' Firmwareversion
        ' 
        Firmwareversion.Location = New Point(136, 93)
        Firmwareversion.Name = "Firmwareversion"
        Firmwareversion.Size = New Size(84, 20)
        Firmwareversion.TabIndex = 266
        Firmwareversion.TextAlign = HorizontalAlignment.Right
        ' 
        ' ConnLabel2
        ' 
        ConnLabel2.AutoSize = True
        ConnLabel2.Location = New Point(4, 310)
        ConnLabel2.Name = "ConnLabel2"
        ConnLabel2.Size = New Size(39, 13)
        ConnLabel2.TabIndex = 271
        ConnLabel2.Text = "Tools :"
        ' 
        ' StatusPicBoxV
        ' 
        StatusPicBoxV.BackColor = SystemColors.ButtonHighlight
        StatusPicBoxV.BackgroundImage = My.Resources.Resources.CheckmarkYES_jpg
        StatusPicBoxV.BackgroundImageLayout = ImageLayout.Stretch
        StatusPicBoxV.BorderStyle = BorderStyle.FixedSingle
        StatusPicBoxV.InitialImage = Nothing
        StatusPicBoxV.Location = New Point(156, 5)
        StatusPicBoxV.Name = "StatusPicBoxV"
        StatusPicBoxV.Size = New Size(60, 60)
        StatusPicBoxV.SizeMode = PictureBoxSizeMode.StretchImage
        StatusPicBoxV.TabIndex = 259
        StatusPicBoxV.TabStop = False
        ' 
        ' SaveAll
        ' 
        SaveAll.BackColor = SystemColors.Window
        SaveAll.FlatAppearance.BorderColor = SystemColors.MenuHighlight
        SaveAll.FlatAppearance.BorderSize = 3
        SaveAll.FlatStyle = FlatStyle.Flat
        SaveAll.Font = New Font("Tahoma", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        SaveAll.ImageAlign = ContentAlignment.TopLeft
        SaveAll.Location = New Point(4, 591)
        SaveAll.Name = "SaveAll"
        SaveAll.Size = New Size(223, 50)
        SaveAll.TabIndex = 265
        SaveAll.Text = "Save configuration on drive"
        SaveAll.UseVisualStyleBackColor = False
        ' 
        ' StatusPicBoxX
        ' 
        StatusPicBoxX.BackColor = SystemColors.ButtonHighlight
        StatusPicBoxX.BackgroundImage = My.Resources.Resources.CheckmarkNO_jpg
        StatusPicBoxX.BackgroundImageLayout = ImageLayout.Stretch
        StatusPicBoxX.BorderStyle = BorderStyle.FixedSingle
        StatusPicBoxX.InitialImage = Nothing
        StatusPicBoxX.Location = New Point(156, 5)
        StatusPicBoxX.Name = "StatusPicBoxX"
        StatusPicBoxX.Size = New Size(60, 60)
        StatusPicBoxX.SizeMode = PictureBoxSizeMode.StretchImage
        StatusPicBoxX.TabIndex = 269
        StatusPicBoxX.TabStop = False
        ' 
        ' WriteAll
        ' 
        WriteAll.BackColor = SystemColors.Window
        WriteAll.BackgroundImageLayout = ImageLayout.None
        WriteAll.FlatAppearance.BorderColor = SystemColors.MenuHighlight
        WriteAll.FlatAppearance.BorderSize = 3
        WriteAll.FlatStyle = FlatStyle.Flat
        WriteAll.Font = New Font("Tahoma", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        WriteAll.Location = New Point(4, 544)
        WriteAll.Name = "WriteAll"
        WriteAll.Size = New Size(223, 50)
        WriteAll.TabIndex = 276
        WriteAll.Text = "Write all parameters"
        WriteAll.UseVisualStyleBackColor = False
        ' 
        ' Connectionbutton
        ' 
        Connectionbutton.BackColor = SystemColors.Window
        Connectionbutton.FlatAppearance.BorderColor = Color.LimeGreen
        Connectionbutton.FlatAppearance.BorderSize = 3
        Connectionbutton.FlatStyle = FlatStyle.Flat
        Connectionbutton.Font = New Font("Tahoma", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Connectionbutton.Location = New Point(4, 162)
        Connectionbutton.Name = "Connectionbutton"
        Connectionbutton.Size = New Size(223, 50)
        Connectionbutton.TabIndex = 269
        Connectionbutton.Text = "Connection"
        Connectionbutton.UseVisualStyleBackColor = False
        ' 
        ' Statebutton
        ' 
        Statebutton.BackColor = SystemColors.Window
        Statebutton.FlatAppearance.BorderColor = Color.LimeGreen
        Statebutton.FlatAppearance.BorderSize = 3
        Statebutton.FlatStyle = FlatStyle.Flat
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
    End Class
