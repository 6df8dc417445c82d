Imports System.Reflection
Imports XR25_PC1_205.My.MyProject

''' <summary>The OBD-DIAG window (Form4), the charts window (Form5) and the CAN window (Form7).</summary>
Public Class WindowsTests

    ''' <summary>Pumps the window messages until cond holds or ms have passed.</summary>
    Private Shared Function WaitFor(ByVal cond As Func(Of Boolean), ByVal ms As Integer) As Boolean
        Dim watch = Diagnostics.Stopwatch.StartNew()
        Do Until cond() OrElse watch.ElapsedMilliseconds > ms
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return cond()
    End Function

    ''' <summary>Answers Form4's "Connect the AGV4500" message box as a user would.</summary>
    Private Shared Function MessageBoxCloser() As Timer
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList().ForEach(Sub(f) f.Close())
        closer.Start()
        Return closer
    End Function

    ''' <summary>A stream file whose every answer is the given hex line.</summary>
    Private Shared Sub Stream(ByVal line As String)
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, line & vbLf)
        Environment.SetEnvironmentVariable("FTDI_STREAM", path)
        Environment.SetEnvironmentVariable("FTDI_LOG", path & ".log")
    End Sub

    ''' <summary>Picks the sheet on Form2, which wakes its unit and starts Form2's polling; the
    ''' returned action picks the earlier sheet back and sets the polling timers as they were.</summary>
    Private Shared Function PickSheet(ByVal sheet As String) As Action
        Dim main = Forms.Form2
        Dim timers = {main.Timer1.Enabled, main.Timer2.Enabled, main.Timer4A.Enabled, main.Timer5A.Enabled}
        Dim chosen = main.ComboBox1.Text
        main.ComboBox1.Text = sheet
        Return Sub()
                   main.ComboBox1.Text = chosen
                   main.Timer1.Enabled = timers(0)
                   main.Timer2.Enabled = timers(1)
                   main.Timer4A.Enabled = timers(2)
                   main.Timer5A.Enabled = timers(3)
               End Sub
    End Function

    <Fact>
    Public Sub OBDConnectionShowsTheUnitTreeFilledByTimer4()
        Dim main = Forms.Form2
        Stream(String.Join(" ", Enumerable.Repeat("4B", 32)))
        Dim restore = PickSheet("5")
        Using closer = MessageBoxCloser()
            main.OBDConnectionToolStripMenuItem2.PerformClick()
            Dim diag = Forms.Form4
            Try
                ' Load builds the ABS Bendix tree; Timer2 inits the unit and starts Timer4, whose
                ' tick reads frame 51 and writes its sixth byte into the first identification node
                ' (every byte is 4B: Form2's own polling, that the init restarts, reads the stream too).
                Assert.Equal("Identification Calculateur:", diag.TreeView1.Nodes(3).Nodes(0).Text)
                Assert.True(WaitFor(Function() diag.DataGridView3.Rows(0).Cells(2).Value = "4B", 15000))
                Assert.Equal("Identification Calculateur:  4B", diag.TreeView1.Nodes(3).Nodes(0).Text)
            Finally
                diag.Close()
                restore()
                FT_Close(FT_Handle)
            End Try
        End Using
    End Sub

    ''' <summary>Units whose Timer4 fields go into the nodes that 007's trees give them.</summary>
    <Theory>
    <InlineData("39", "tree_TIR_IR", 4, "No Hardware:   ")>
    <InlineData("41", "tree_charger", 6, "Calibration:")>
    <InlineData("48", "tree_AIRBAG", 4, "No Renault:   ")>
    <InlineData("48", "tree_AIRBAG", 1, "Selection Salve 1:   ")>
    <InlineData("59", "Tree_Cabrio_Controller", 0, "ECU:  3")>
    <InlineData("62", "tree_LMO", 9, "No BVA:")>
    <InlineData("63-1", "tree_DPO", 5, "Version program:")>
    Public Sub Timer4WritesIntoTheNodesOfThisCopysTrees(ByVal unit As String, ByVal tree As String, ByVal child As Integer, ByVal label As String)
        Stream(String.Join(" ", Enumerable.Range(0, 40).Select(Function(k) "3" & (k Mod 10))))
        Dim restore = PickSheet(unit)
        Dim diag As New XR25_PC1_205.Form4
        Try
            CallByName(diag, tree, CallType.Method)
            diag.comopen()
            GetType(XR25_PC1_205.Form4).GetMethod("Timer4_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(diag, {Nothing, EventArgs.Empty})
            Assert.StartsWith(label, diag.TreeView1.Nodes(3).Nodes(child).Text)
        Finally
            diag.Dispose()
            restore()
            FT_Close(FT_Handle)
        End Try
    End Sub

    ''' <summary>The Motronic 4.4.2 3152 fields go into tree_BOSCH4's nodes: POS does not overwrite IAT.</summary>
    <Fact>
    Public Sub Timer4KeepsTheMotronic442IntakeTemperature()
        Stream(String.Join(" ", Enumerable.Range(0, 40).Select(Function(k) "3" & (k Mod 10))))
        Dim restore = PickSheet("47-1")
        Dim diag As New XR25_PC1_205.Form4
        Try
            diag.ComboBox1.Text = "Motronic 4.4.2"
            diag.tree_BOSCH4()
            diag.comopen()
            GetType(XR25_PC1_205.Form4).GetMethod("Timer4_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(diag, {Nothing, EventArgs.Empty})
            Assert.StartsWith("IAT: (°C)", diag.TreeView1.Nodes(5).Nodes(11).Text)
            Assert.StartsWith("CORR RR: (val)", diag.TreeView1.Nodes(5).Nodes(25).Text)
        Finally
            diag.Dispose()
            restore()
            FT_Close(FT_Handle)
        End Try
    End Sub

    ''' <summary>Unit 36's load: fields go under their own frames (21A0 is root 3, 21A9 root 8) and each grid row shows its own key.</summary>
    <Fact>
    Public Sub DieselTreeAndGridPutEachFieldInItsOwnPlace()
        Dim diag As New XR25_PC1_205.Form4
        Try
            diag.key_21 = "21" : diag.key_30 = "30" : diag.key_50 = "50" : diag.key_51 = "51"
            diag.Tree_BOSCHEDC()
            GetType(XR25_PC1_205.Form4).GetMethod("datagrid", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(diag, Nothing)
            Assert.Equal("Pannes permanente 1:", diag.TreeView1.Nodes(3).Nodes(0).Text)
            Assert.Equal("RPM:", diag.TreeView1.Nodes(8).Nodes(0).Text)
            Dim rows = diag.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) {"#21", "#30", "#50", "#51"}.Contains(CStr(r.Cells(0).Value)))
            Assert.Equal({"21", "30", "50", "51"}, rows.Select(Function(r) CStr(r.Cells(2).Value)))
        Finally
            diag.Dispose()
        End Try
    End Sub

    ''' <summary>With no unit answering, the wake-up loops of units 38 and 48 ask whether to retry and stop when told to.</summary>
    <Theory>
    <InlineData("38")>
    <InlineData("48")>
    Public Sub WakeUpLoopStopsWhenNoUnitAnswers(ByVal unit As String)
        Stream("")
        Dim answer = IO.Path.GetTempFileName()
        IO.File.WriteAllText(answer, String.Join(" ", Enumerable.Repeat("55", 12)) & vbLf)
        Dim restore = PickSheet(unit)
        Dim diag As New XR25_PC1_205.Form4
        ' Should the loop go on, a unit answers after 30 s so that the test ends (and fails).
        Dim answered = False
        Using closer = MessageBoxCloser(), watchdog As New Threading.Timer(Sub(state)
                                                                                answered = True
                                                                                Environment.SetEnvironmentVariable("FTDI_STREAM", answer)
                                                                            End Sub, Nothing, 30000, -1)
            Try
                GetType(XR25_PC1_205.Form4).GetMethod("obd_5baud_init", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(diag, Nothing)
                Assert.False(answered)
            Finally
                diag.Dispose()
                restore()
                FT_Close(FT_Handle)
            End Try
        End Using
    End Sub

    ''' <summary>A 3250 or 3152 reply too short for its last field leaves its node as it was instead of throwing.</summary>
    <Theory>
    <InlineData("7", "", "Tree_Aircon_X48", 4)>
    <InlineData("17", "CLIM X56", "Tree_Aircon_X54_X56", 5)>
    <InlineData("23", "", "Tree_MM", 5)>
    <InlineData("27-1", "Fenix 5", "Tree_Fenix5", 2)>
    <InlineData("47-1", "Motronic 4.4.2", "tree_BOSCH4", 5)>
    Public Sub Timer4LeavesTheNodeOfAShortDataFrame(ByVal unit As String, ByVal model As String, ByVal tree As String, ByVal node As Integer)
        Stream(String.Join(" ", Enumerable.Repeat("31", 15)))
        Dim restore = PickSheet(unit)
        Dim diag As New XR25_PC1_205.Form4
        Try
            diag.ComboBox1.Text = model
            CallByName(diag, tree, CallType.Method)
            diag.comopen()
            Dim before = diag.TreeView1.Nodes(node).Text
            GetType(XR25_PC1_205.Form4).GetMethod("Timer4_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(diag, {Nothing, EventArgs.Empty})
            Assert.Equal(before, diag.TreeView1.Nodes(node).Text)
        Finally
            diag.Dispose()
            restore()
            FT_Close(FT_Handle)
        End Try
    End Sub

    <Fact>
    Public Sub DialsPlotTheValuesTheSheetsSet()
        Dim main = Forms.Form2
        main.txt_key_01 = "1234"
        main.DialsToolStripMenuItem.PerformClick()
        Dim charts = Forms.Form5
        Try
            Assert.True(WaitFor(Function() charts.TextBox1.Text = "1234", 3000))
            charts.AxMSChart1.Row = 1
            Assert.Equal(1234.0, charts.AxMSChart1.Data)
            charts.AxMSChart1.Row = 2
            Assert.Equal(1100.0, charts.AxMSChart1.Data)
        Finally
            charts.Close()
            main.txt_key_01 = "000"
        End Try
    End Sub

    <Fact>
    Public Sub TypedAddressAndDataGiveCanBitsAndChecksum()
        Dim can = Forms.Form7
        Try
            can.TextBox4.Text = "0221800000000000"
            can.TextBox2.Text = "7E0"
            Assert.Equal("init CAN > " & vbLf & vbCr & "111111000000001000 " &
                         "0000001000100001100000000000000000000000000000000000000000000000 111100101101001", can.TextBox1.Text)
        Finally
            can.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ChecksumIsTheCanCrc15()
        ' The CRC-15 of CAN gives 059E for the bits of the ASCII text "123456789".
        Dim bits = String.Concat("123456789".Select(Function(c) Convert.ToString(AscW(c), 2).PadLeft(8, "0"c)))
        Assert.Equal("000010110011110", Forms.Form7.checksum(bits))
        Forms.Form7.Close()
    End Sub

    <Fact>
    Public Sub EveryControllerGivesItsMessage()
        Dim can = Forms.Form7
        Try
            For Each controller In can.ComboBox1.Items
                can.ComboBox1.SelectedIndex = -1
                can.ComboBox1.SelectedItem = controller
                Assert.Equal("7E0", can.TextBox2.Text)
                Assert.EndsWith(" 0010000110000000 111011001000110", can.TextBox1.Text)
            Next
            can.TextBox2.Text = "7e0"
            Assert.StartsWith("init CAN > " & vbLf & vbCr & "111111000000001000 ", can.TextBox1.Text)
        Finally
            can.Close()
        End Try
    End Sub

    ''' <summary>Scan ECUs: the ticks for 7A (answering) and the next address AB (silent) add their rows.</summary>
    <Fact>
    Public Sub ScanTicksAddTheAnsweringAndTheSilentUnitsRows()
        Stream("# only the engine unit answers" & vbLf & "# unit 7A" & vbLf & "00 00 55 D0 8F")
        Dim timers = {Forms.Form2.Timer1.Enabled, Forms.Form2.Timer2.Enabled}
        Dim diag As New XR25_PC1_205.Form4
        Try
            diag.comopen()
            GetType(XR25_PC1_205.Form4).GetField("I", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(diag, 28)
            Dim tick = GetType(XR25_PC1_205.Form4).GetMethod("Timer11_Tick", BindingFlags.NonPublic Or BindingFlags.Instance)
            tick.Invoke(diag, {Nothing, EventArgs.Empty})
            tick.Invoke(diag, {Nothing, EventArgs.Empty})
            Dim cells = Function(row As Integer) Enumerable.Range(1, 7).Select(Function(c) CStr(diag.DataGridView4.Rows(row).Cells(c).Value)).ToArray()
            Assert.Equal({"Engine ECU", "7A", "10400", "0x55", "D0", "8F"}, cells(0).Take(6))
            Assert.Equal({"Engine ECU", "7A", "9600", "0x55", "D0", "8F"}, cells(1).Take(6))
            Assert.Equal({"Speed regulator", "AB", "10400", "-", "-", "-", "not available"}, cells(2))
        Finally
            diag.Dispose()
            Forms.Form2.Timer1.Enabled = timers(0)
            Forms.Form2.Timer2.Enabled = timers(1)
            FT_Close(FT_Handle)
            Environment.SetEnvironmentVariable("FTDI_STREAM", Nothing)
            Environment.SetEnvironmentVariable("FTDI_LOG", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub Sheet32Button3WritesTheEnglishLanguageFrame()
        ' Code 3 typed into the language row of sheet 32's configuration grid: Button3 sends frame 51 "GB".
        Dim main = Forms.Form2
        Dim bare = main.CheckBox3.Checked
        Stream("00")
        Dim log = Environment.GetEnvironmentVariable("FTDI_LOG")
        Dim restore = PickSheet("32")
        ' With CheckBox3 ticked Form4 opens bare (no message box, tree or init): build them here.
        main.CheckBox3.Checked = True
        Dim diag As New XR25_PC1_205.Form4
        Try
            diag.Show()
            diag.Tree_TDB_X56()
            diag.comopen()
            IO.File.Delete(log)
            diag.TabControl1.SelectedTab = diag.TabPage9
            diag.DataGridView6.Rows(0).Cells(3).Value = "3"
            diag.Button3.PerformClick()
            Dim writes = IO.File.ReadAllLines(log).Where(Function(l) l.StartsWith("write ")).Select(Function(l) l.Substring(6))
            Assert.Equal("04 40 01 01 46", String.Join(" ", writes))
        Finally
            diag.Close()
            main.CheckBox3.Checked = bare
            restore()
            FT_Close(FT_Handle)
            Environment.SetEnvironmentVariable("FTDI_STREAM", Nothing)
            Environment.SetEnvironmentVariable("FTDI_LOG", Nothing)
        End Try
    End Sub

End Class
