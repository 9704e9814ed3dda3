Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Each test writes its files into its own temporary folder and answers the program's file dialogs
''' through AnswerFileDialogs. It then checks the written file, the panes, the shown messages or the
''' drive log.
''' </summary>
Public Class FileJobTests
    Implements IDisposable

    ''' <summary>
    ''' The GUID in "N" form gives every instance its own folder. xUnit makes a new instance for
    ''' each test and calls Dispose, which deletes the folder with its contents.
    ''' </summary>
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "prileno-files-" & Guid.NewGuid().ToString("N"))).FullName

    <Fact>
    Public Sub SavedConfigurationLoadsBackIntoThePanesAndWritesNothingToTheDrive()
        Dim Saved = Path.Combine(Folder, "saved.TMC")
        UseModbus()
        Dim Before = 0
        Run(Sub()
                Dim Pane = ParameterPane("Obj2025")
                Dim Lamp As CoilParameter = Main.SearchObj("InvertSpeedFeedback", Nothing)
                ' The saved values differ from those set later, so the load must bring back 77 and
                ' 0 rather than leave 5 and 1.
                Pane.Valuebox.Text = "77"
                Lamp.Value(Lamp, "0")
                Messages.Clear()
                ' The answer is set up before the click because the dialog is modal: the click
                ' returns only once the timer has filled in the path and pressed the button.
                AnswerFileDialogs(Saved)
                Click(Main.SaveToolStripMenuItem)
                Pane.Valuebox.Text = "5"
                Lamp.Value(Lamp, "1")
                ' The pause lets any drive traffic caused by setting the lamp reach the log before
                ' the count is taken. Only lines caused by the load are then checked below.
                Main.WaitertimeC(20)
                Before = DriveLogLines()
                AnswerFileDialogs(Saved)
                Click(Main.LoadToolStripMenuItem)
                Assert.Equal({"77", "0"}, {Pane.GetValue(), Lamp.GetValue()})
                Assert.False(Form1.IsLoadingfile)
                Assert.Equal({"Configuration saved!", "Configuration Loaded!"}, Messages)
            End Sub)
        ' While IsLoadingfile is set, the lamp the file puts out writes nothing to the drive.
        Assert.DoesNotContain(DriveLogSince(Before), Function(Line) Line.Contains(": write"))
    End Sub

    <Fact>
    Public Sub ComparisonMarksTheOneParameterThatDiffers()
        Dim First = Path.Combine(Folder, "first.tmc")
        Dim Second = Path.Combine(Folder, "second.tmc")
        Run(Sub()
                Dim Pane = ParameterPane("Obj2025")
                Pane.Valuebox.Text = "77"
                ' Both files are written directly through SaveValues and differ only in the
                ' Obj2025 value, 77 against 55.
                modSettings.SaveValues(First)
                Pane.Valuebox.Text = "55"
                modSettings.SaveValues(Second)
                Messages.Clear()
                ' The comparison asks for two files in turn, and the queue answers them in this
                ' order.
                AnswerFileDialogs(First, Second)
                Click(Main.ConfigurationComparisonToolStripMenuItem)
            End Sub)
        Assert.Equal("Different parameters: " & vbCrLf & vbCrLf & "Obj2025 .", Messages.Last())
    End Sub

    <Fact>
    Public Sub EdsExportHasOneSectionPerListedObject()
        Dim Eds = Path.Combine(Folder, "drive.eds")
        Run(Sub()
                AnswerFileDialogs(Eds)
                ' A culture whose dates and times have no fixed width.
                Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                Click(Main.CreateEds)
                Threading.Thread.CurrentThread.CurrentCulture = Culture
            End Sub)
        Dim Sections As New List(Of String)
        Dim Keys As New Dictionary(Of String, Dictionary(Of String, String))
        ' Blank lines and lines starting with a semicolon are dropped. Each section name is
        ' upper-cased and gets its own key table, and every other line must be a key=value pair
        ' stored under the last section.
        For Each Line In File.ReadAllLines(Eds).Select(Function(Text) Text.Trim()).Where(Function(Text) Text <> "" And Not Text.StartsWith(";"))
            If Line.StartsWith("[") And Line.EndsWith("]") Then
                Sections.Add(Line.Trim("["c, "]"c).ToUpper())
                Keys(Sections.Last()) = New Dictionary(Of String, String)
            Else
                Assert.Contains("=", Line)
                Keys(Sections.Last())(Line.Split("="c)(0).Trim()) = Line.Split("="c)(1).Trim()
            End If
        Next
        ' No section may appear twice.
        Assert.Equal(Sections.Count, Sections.Distinct().Count)
        ' The en-US time takes a form such as 09:41AM, which is the shape the pattern demands.
        Assert.Matches("^[01][0-9]:[0-5][0-9][AP]M$", Keys("FILEINFO")("CreationTime"))
        Assert.Equal(Date.Today.ToString("MM-dd-yyyy", Globalization.CultureInfo.InvariantCulture), Keys("FILEINFO")("CreationDate"))
        Dim Listed As New List(Of String)
        For Each Group In {"MANDATORYOBJECTS", "OPTIONALOBJECTS", "MANUFACTUREROBJECTS"}
            ' Each object list gives a SupportedObjects count and entries numbered from 1 up to
            ' it. Substring(2) drops the two characters that come before each index.
            For Number = 1 To CInt(Keys(Group)("SupportedObjects"))
                Listed.Add(Keys(Group)(CStr(Number)).Substring(2).ToUpper())
            Next
        Next
        ' The set of listed indexes must equal the set of sections named by four hex digits. So no
        ' listed object lacks a section, and no such section is left unlisted.
        Assert.Equal(Listed.Distinct().OrderBy(Function(Index) Index), Sections.Where(Function(Name) Regex.IsMatch(Name, "^[0-9A-F]{4}$")).OrderBy(Function(Index) Index))
        ' Each table object has its section, named "sub" plus its subindex where the index has more.
        Dim Objects = ParameterLibrary.CAN_OBJECTS.Cast(Of ParameterLibrary.CAN_Obj).Where(Function(Obj) Obj.Index <> 0).ToList()
        ' Entries are grouped by index times 256 plus subindex, so each index and subindex pair is
        ' checked once.
        For Each Obj In Objects.GroupBy(Function(Entry) CInt(Entry.Index) * 256 + Entry.SubIndex).Select(Function(Same) Same.First())
            ' An index with only subindex 0 gives a section named by the bare hex index. One with
            ' subindexes 0 and 1 gives names ending SUB0 and SUB1, with the subindex in decimal.
            Dim Lone = Objects.Where(Function(Entry) Entry.Index = Obj.Index).Select(Function(Entry) Entry.SubIndex).Distinct().Count() = 1 And Obj.SubIndex = 0
            Dim Name = Hex(Obj.Index) & If(Lone, "", "SUB" & Obj.SubIndex)
            Assert.True(Keys.ContainsKey(Name), Name & " is missing")
            ' Type indexes the array of expected DataType values: Type 0 expects 2, Type 1 expects
            ' 5, and so on.
            Assert.Equal(CStr({2, 5, 3, 6, 4, 7, 8}(Obj.Type)), Keys(Name)("DataType"))
            ' Input registers are expected to be read-only, and every other register kind
            ' read-write.
            Assert.Equal(If(Obj.Register = "Input", "RO", "RW"), Keys(Name)("AccessType"))
        Next
    End Sub

    <Fact>
    Public Sub XddExportIsWellFormedXmlHoldingEveryTableObject()
        Dim Xdd = Path.Combine(Folder, "drive.xdd")
        Run(Sub()
                AnswerFileDialogs(Xdd)
                Click(Main.CreateXdd)
            End Sub)
        Dim Document = XDocument.Load(Xdd)
        Dim Named = Function(Name As String) Document.Descendants().Where(Function(Element) Element.Name.LocalName = Name)
        ' The two ProfileBody elements are matched by their xsi:type attribute, with the device
        ' profile first.
        Assert.Equal({"ProfileBody_Device_CANopen", "ProfileBody_CommunicationNetwork_CANopen"}, Named("ProfileBody").Select(Function(Body) Body.Attribute(XName.Get("type", "http://www.w3.org/2001/XMLSchema-instance")).Value))
        ' Each table object is a parameter, named by its index and, where the index has more
        ' entries, its two-digit subindex, and a subobject of its index.
        Dim Parameters = Named("parameter").Select(Function(Element) Element.Attribute("uniqueID").Value).ToList()
        Dim SubObjects = Named("CANopenSubObject").Select(Function(Element) Element.Parent.Attribute("index").Value & " " & Element.Attribute("subIndex").Value).ToList()
        Dim Objects = ParameterLibrary.CAN_OBJECTS.Cast(Of ParameterLibrary.CAN_Obj).Where(Function(Obj) Obj.Index <> 0).ToList()
        ' Misses are gathered rather than asserted one at a time, so a failure names every absent
        ' object at once.
        Dim Missing As New List(Of String)
        For Each Obj In Objects
            ' Unlike the EDS check, a lone index here counts table entries rather than distinct
            ' subindexes.
            Dim Lone = Objects.Where(Function(Entry) Entry.Index = Obj.Index).Count() = 1
            ' The uniqueID carries the subindex as two decimal digits, while the subobject uses 0x
            ' and two hex digits. So subindex 10 is 10 in the one and 0x0A in the other.
            If Not Parameters.Contains("UID_PARAM_" & Hex(Obj.Index) & If(Lone, "", Obj.SubIndex.ToString("00"))) Then Missing.Add("parameter " & Obj.Name)
            If Not SubObjects.Contains(Hex(Obj.Index) & " 0x" & Hex(Obj.SubIndex).PadLeft(2, "0"c)) Then Missing.Add("subobject " & Obj.Name)
        Next
        Assert.Empty(Missing)
    End Sub

    <Fact>
    Public Sub BusLogSavedAsHexHoldsTheReceivedFrames()
        Run(Sub()
                ' Disconnecting first makes the connect below send its frames afresh. The count
                ' taken next marks where those frames start in the log.
                If Main.ConnCAN Then Click(Main.DisconnectCAN)
            End Sub)
        Dim Before = DriveLogLines()
        UseCAN()
        ' The fourth space-separated token of each received-frame line is the frame text that the
        ' saved log must hold.
        Dim Replies = DriveLogSince(Before).Where(Function(Line) Line.Contains("CAN -> t58")).Select(Function(Line) Line.Split(" "c)(3)).ToList()
        Dim Log = Path.Combine(Folder, "log.TXT")
        Run(Sub()
                AnswerFileDialogs(Log)
                Click(Main.LogHexFileToolStripMenuItem)
            End Sub)
        Assert.NotEmpty(Replies)
        Dim Saved = File.ReadAllText(Log)
        Assert.All(Replies, Sub(Frame) Assert.Contains(Frame, Saved))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub

    Private Shared Function ParameterPane(Control As String) As TextboxParameter
        ' Panes are looked up by control name, and empty slots in the pane array are skipped.
        Return Main.TextboxParametersPanes.First(Function(Pane) Pane IsNot Nothing AndAlso Pane.Name = Control)
    End Function

    ''' <summary>
    ''' Answers the program's next file dialogs, one path each, from a timer of the UI thread: Mono's
    ''' dialog runs in a DialogForm whose owner FileDialog holds the file name box and the Open/Save
    ''' button.
    ''' </summary>
    Private Shared Sub AnswerFileDialogs(ParamArray Paths As String())
        Dim Pending As New Queue(Of String)(Paths)
        Dim Watcher As New System.Windows.Forms.Timer With {.Interval = 50}
        Dim Flags = BindingFlags.Instance Or BindingFlags.NonPublic
        AddHandler Watcher.Tick, Sub()
                                     ' The 50 ms timer runs on the UI thread, so its ticks still
                                     ' fire inside the dialog's modal loop and can find the dialog
                                     ' among the open forms.
                                     Dim Shown = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(Open) Open.GetType().Name = "DialogForm" AndAlso Open.Visible)
                                     If Shown Is Nothing Then Return
                                     Dim Dialog As FileDialog = Shown.GetType().GetField("owner", Flags).GetValue(Shown)
                                     ' The queue gives each shown dialog the next path, in the
                                     ' order the program opens them.
                                     CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(Dialog), ComboBox).Text = Pending.Dequeue()
                                     ' The timer stops before the click. Once the last path is
                                     ' used, no later tick can find a dialog that is still closing
                                     ' and dequeue from the empty queue, which would throw.
                                     If Pending.Count = 0 Then Watcher.Stop()
                                     CType(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(Dialog), Button).PerformClick()
                                 End Sub
        Watcher.Start()
    End Sub

End Class
