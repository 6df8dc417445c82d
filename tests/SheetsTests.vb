Imports System.Reflection

''' <summary>
''' The unit sheets: choosing one in Form2.ComboBox1 wakes its unit through the FTDI stand-in and
''' builds its tree, the timers' fills decode the answers; ECU detect scans; and the rules they
''' decode by.
''' </summary>
Public Class SheetsTests
    Implements IDisposable

    Private ReadOnly main As XR25_PC1_205.Form2 = XR25_PC1_205.My.MyProject.Forms.Form2
    Private ReadOnly stream As String = IO.Path.GetTempFileName()

    Public Sub New()
        Environment.SetEnvironmentVariable("FTDI_LOG", stream & ".log")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.ComboBox1.SelectedIndex = -1
        main.ComboBox2.SelectedIndex = -1
        For Each timer In {main.Timer1, main.Timer2, main.Timer4A, main.Timer5A, main.Timer11}
            timer.Enabled = False
        Next
        Environment.SetEnvironmentVariable("FTDI_STREAM", Nothing)
        Environment.SetEnvironmentVariable("FTDI_LOG", Nothing)
        IO.File.Delete(stream)
        IO.File.Delete(stream & ".log")
    End Sub

    ''' <summary>Names a stream holding the unit's answers, one a line; none is a unit that is silent.</summary>
    Private Sub Answers(ByVal ParamArray lines As String())
        IO.File.WriteAllLines(stream, lines)
        Environment.SetEnvironmentVariable("FTDI_STREAM", If(lines.Length > 0, stream, Nothing))
    End Sub

    Private Shared Sub Raise(ByVal target As Object, ByVal method As String)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>An answer to the request 31 + nn as the fills read it: 11 bytes of echo and header, then the data.</summary>
    Private Shared Function Frame(ByVal nn As String, ByVal data As String) As String
        Return "02 31 33 02 " & nn & " " & (2 + Convert.ToInt32(nn, 16)).ToString("X2") & " 02 71 73 0A " & nn & " " & data & " 00"
    End Function

    <Fact>
    Public Sub ChoosingTheUchSheetWakesItsUnitAndFillsTreeGridsAndLamps()
        Answers("00 00 00 55 49 86", Frame("50", "77 01 23 45 12 03"),
                Frame("51", "85 00 00 20 00 00 00 00 00"), Frame("52", "00"), Frame("50", "77 01 23 45 12 03"))
        main.ComboBox1.SelectedItem = "45-1"
        Assert.Equal("UCH X64", main.ComboBox_Soft.Text)
        Assert.Equal(13, main.TREE_OBD.Nodes.Count)
        ' Address AE = 10101110 goes out after the start bit low first, a 0 bit as break on.
        Dim breaks = IO.File.ReadAllLines(stream & ".log").Where(Function(l) l.StartsWith("break")).Take(10)
        Assert.Equal("on on off off off on off on off off", String.Join(" ", breaks.Select(Function(l) l.Substring(6))))

        Raise(main.Timer4A, "OnTick")
        Raise(main.Timer5A, "OnTick")
        Assert.Equal("Etat1:85", main.TREE_OBD.Nodes(4).Nodes(0).Text)
        Assert.Equal("10000101", main.Grid_OBD_ET.Rows(0).Cells(2).Value)
        Assert.Equal("Reference Renault:77", main.TREE_OBD.Nodes(3).Nodes(0).Text)
        Assert.Equal("45", main.Grid_OBD_ID.Rows(3).Cells(2).Value)
        ' Etat1 bit 8 lights L2G and L12D, bit 5 is off; Etat4 bit 3 (a turn stalk) lights L18D.
        Assert.Equal("1 1 0 1", String.Join(" ", main.L2G, main.L12D, main.L5G, main.L18D))
    End Sub

    <Fact>
    Public Sub SilentUnitLeavesTheSheetTreeBuiltAndUnfilled()
        Answers()
        main.ComboBox1.SelectedItem = "29"
        Raise(main.Timer4A, "OnTick")
        Assert.Equal(10, main.TREE_OBD.Nodes.Count)
        Assert.Equal("Trame 3150: (identification)", main.TREE_OBD.Nodes(3).Text)
        Assert.Equal("Clutch position:", main.TREE_OBD.Nodes(5).Nodes(0).Text)
    End Sub

    <Theory>
    <InlineData("", "30", "29 10400,N,8,1")>
    <InlineData("Safrane", "20", "52 2400,N,8,1")>
    Public Sub SheetShowsItsAddressAndTheRateItUses(ByVal car As String, ByVal sheet As String, ByVal shown As String)
        Answers("00 00 00 55 7F 00")
        main.ComboBox_Entry.Text = car
        main.ComboBox1.SelectedItem = sheet
        Assert.Equal(shown, main.TextBox_Ad.Text & " " & main.TextBox_Bd.Text)
        main.ComboBox_Entry.SelectedIndex = -1
    End Sub

    ''' <summary>Each case: a silent address of the fixed list, then the unit's own (04 is the list's last).</summary>
    <Theory>
    <InlineData("Megane 1", "33", "00 00 55 E9 8F", 20, "Tacho", "Function: Tacho|Baudrate:  10400|Keyword1: E9|Keyword2: 8F|ECU id: SAGEM", "CheckBox_Tacho")>
    <InlineData("R5", "04", "00 00 55 A7 52", 34, "Steering", "Function: Steering|Baudrate:  9600|Keyword1: A7|Keyword2: 52|ECU id: DAV X56", "CheckBox_DAV")>
    Public Sub EcuDetectListsTheUnitThatAnswers(ByVal car As String, ByVal address As String, ByVal wake As String, ByVal index As Integer, ByVal name As String, ByVal nodes As String, ByVal box As String)
        Answers("# unit " & address, wake, "02 3F 41")
        main.ComboBox_Entry.SelectedItem = car
        Raise(main.Button_ECUDetect, "OnClick")
        XR25_PC1_205.Adress_call.i1 = index - 1
        Raise(main.Timer11, "OnTick")
        ' A silent address is listed in the grid as not available, and gets no node.
        Assert.Equal("not available", main.DataGridView_ECU.Rows(0).Cells(7).Value)
        Assert.Equal(0, main.TreeView_ECU_List.Nodes.Count)
        XR25_PC1_205.Adress_call.i1 = index
        Raise(main.Timer11, "OnTick")
        Dim unit = main.TreeView_ECU_List.Nodes(0)
        Assert.Equal("Address: " & address, unit.Text)
        Assert.Equal(nodes, String.Join("|", unit.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text)))
        Assert.Equal(name, main.DataGridView_ECU.Rows(1).Cells(1).Value)
        Dim found = CType(main.Controls.Find(box, True)(0), CheckBox)
        Assert.True(found.Checked)

        XR25_PC1_205.Adress_call.i1 = 1
        XR25_PC1_205.Adress_call.k = 0
        XR25_PC1_205.Adress_call.y1 = 1
        main.TreeView_ECU_List.Nodes.Clear()
        main.DataGridView_ECU.Rows.Clear()
        found.Checked = False
        main.ComboBox_Entry.SelectedIndex = -1
    End Sub

    <Theory>
    <InlineData("A5", "10100101", 1, "1")>
    <InlineData("A5", "10100101", 2, "0")>
    <InlineData("1A5", "10100101", 8, "1")>
    <InlineData("3C ", "00111100", 3, "1")>
    <InlineData("", "00000000", 1, "0")>
    Public Sub HexByteGivesItsBitsMostSignificantFirst(ByVal hex As String, ByVal bits As String, ByVal pos As Integer, ByVal bit As String)
        Assert.Equal(bits, XR25_PC1_205.Adress_call.HexToBin(hex))
        Assert.Equal(bit, XR25_PC1_205.Adress_call.binval(hex, pos))
    End Sub

    <Theory>
    <InlineData("044001", "45")>
    <InlineData("FF02", "01")>
    <InlineData("0102", "3")>
    Public Sub ChecksumIsTheLowByteOfTheSum(ByVal frame As String, ByVal sum As String)
        Assert.Equal(sum, XR25_PC1_205.Adress_call.cs(frame))
    End Sub

    <Fact>
    Public Sub AnswerIsReadAsHexPairsAfterThePrompt()
        Answers("83 0A 85 8F")
        XR25_PC1_205.Adress_call.comopen()
        Assert.Equal("> 83 0A 85 8F ", XR25_PC1_205.Adress_call.read_line_obd2("> "))
        Using diag As New XR25_PC1_205.Form4
            Assert.Equal("> 83 0A 85 8F ", GetType(XR25_PC1_205.Form4).GetMethod("read_line_obd2", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(diag, {"> "}))
        End Using
    End Sub

    ''' <summary>An answer to the request 21 nn (unit 7A): the echo 82 7A F1 21 nn cs, then 8L F1 7A 61 nn data cs; data from the 12th byte.</summary>
    Private Shared Function answer(ByVal nn As Integer, ByVal data As String) As String
        Dim bytes = {&H82, &H7A, &HF1, &H21, nn, (&H20E + nn) And &HFF, &H82 + data.Split(" "c).Length, &HF1, &H7A, &H61, nn}.Concat(data.Split(" "c).Select(Function(h) Convert.ToInt32(h, 16))).ToList()
        bytes.Add(bytes.Skip(6).Sum() And &HFF)
        Return String.Join(" ", bytes.Select(Function(b) b.ToString("X2")))
    End Function

    <Fact>
    Public Sub SiriusAndUbicMenuEntriesChooseTheirSheets()
        Dim a9 = answer(&HA9, "0B B8 C8 64 10 A0 50 50 00 00 00 00 00"), aa = answer(&HAA, "00 00 20 00 00 0F A0 00 00 00 00 00")
        Answers({"00 00 00 55 D0 8F", "70 85", answer(&H80, "30 31 32 33 34"), a9, aa, a9, a9, aa, aa}.Concat(
                Enumerable.Range(&HA0, 16).Where(Function(nn) nn <> &HA9 AndAlso nn <> &HAA).Select(Function(nn) answer(nn, If(nn = &HA0, "80 00 00 00 00 00", "00")))).Concat(
                {answer(&H80, "30 31 32 33 34"), "00 00 00 55 49 86", Frame("50", "77 01 23 45 12 03")}).ToArray())
        main.EngineECUSiriusToolStripMenuItem1.PerformClick()
        Assert.Equal("27-1", main.ComboBox1.SelectedItem)
        Assert.Equal("Sirius 32", main.ComboBox_Soft.Text)
        ' Address 7A = 01111010 goes out after the start bit low first, a 0 bit as break on.
        Dim breaks = IO.File.ReadAllLines(stream & ".log").Where(Function(l) l.StartsWith("break")).Take(10)
        Assert.Equal("on on off on off off off off on off", String.Join(" ", breaks.Select(Function(l) l.Substring(6))))

        Raise(main.Timer4A, "OnTick")
        Raise(main.Timer5A, "OnTick")
        Assert.Equal("RPM:   3000", main.TREE_OBD.Nodes(10).Nodes(0).Text)
        Assert.Equal("RPM:   0000", main.TREE_OBD.Nodes(11).Nodes(0).Text)
        Assert.Equal("RR:   032", main.TREE_OBD.Nodes(11).Nodes(1).Text)
        Assert.Equal("Pannes permanente 1:80", main.TREE_OBD.Nodes(1).Nodes(0).Text)
        Assert.Equal("30 31 32 33 34", main.Grid_OBD_ID.Rows(0).Cells(2).Value)

        main.UbicToolStripMenuItem.PerformClick()
        Assert.Equal("45-1", main.ComboBox1.SelectedItem)
        Assert.Equal("UCH X64", main.ComboBox_Soft.Text)
    End Sub

    <Fact>
    Public Sub KeypadCommandIsSentOnceByTheSheetsPolling()
        Answers()
        main.ComboBox1.SelectedItem = "29"
        For Each key In {main.Button_G, main.Button_0, main.Button_1, main.Button_star}
            Raise(key, "OnClick")
        Next
        Dim sent = Function() String.Join(" ", IO.File.ReadAllLines(stream & ".log").Where(Function(l) l.StartsWith("write")).Select(Function(l) l.Substring(6)))
        Raise(main.Timer4A, "OnTick")
        ' G01 on sheet 29: 02 31 33, then the actuator frame 05 61 01 11 00 78.
        Assert.Equal(1, sent().Split({"02 31 33 05 61 01 11 00 78"}, StringSplitOptions.None).Length - 1)
        Raise(main.Timer4A, "OnTick")
        Assert.Equal(1, sent().Split({"05 61 01 11 00 78"}, StringSplitOptions.None).Length - 1)
    End Sub

    <Fact>
    Public Sub KeypadCommandOfTheMotronicSheetSendsAllItsBytes()
        Answers("00 00 00 55 B6 02", "03 31 50 84 0F 71 50 12 15 99 06 77 00 11 22 33 44 02 05 BE",
                "03 31 51 85 1C 71 51" & String.Concat(Enumerable.Repeat(" 00", 26)),
                "03 31 52 86 20 71 52" & String.Concat(Enumerable.Repeat(" 00", 30)),
                "03 31 53 87 17 71 53" & String.Concat(Enumerable.Repeat(" 00", 21)))
        main.ComboBox1.SelectedItem = "47-1"
        For Each key In {main.Button_G, main.Button_1, main.Button_0, main.Button_star}
            Raise(key, "OnClick")
        Next
        Raise(main.Timer4A, "OnTick")
        ' G10 sends 61 00 01 through SENDKEY, its first byte too.
        Assert.Contains("write 61" & vbLf & "write 00" & vbLf & "write 01", IO.File.ReadAllText(stream & ".log").Replace(vbCr, ""))
    End Sub

    <Fact>
    Public Sub DieselSheetsSlowFillShowsIdentificationAndFrames()
        Dim slow = {answer(&H80, "77 00 41 12 34 83 05 01 02 03 04 05 06 07 08 09 10 11 12 13")}.Concat(
            {&HA0, &HA5, &HA6, &HA7, &HAA, &HAB, &HAC, &HAD}.Select(Function(nn) answer(nn, "2A")))
        ' Sheet 43's unit answers 85 to the inverted keyword 70, then the identification; sheet 51 sends 02 51 53 first.
        Answers({"00 00 00 55 D0 8F", "70 85", slow(0)}.Concat(slow).Concat({"00 00 00 55 D0 8F", "02 51 53"}).Concat(slow).ToArray())
        For Each sheet In {"43", "51-1"}
            main.ComboBox1.SelectedItem = sheet
            Raise(main.Timer5A, "OnTick")
            Assert.Equal("ECU:77 00 41 12 34", main.TREE_OBD.Nodes(3).Nodes(0).Text)
            Assert.Equal("Calibration sys:13", main.TREE_OBD.Nodes(3).Nodes(7).Text)
            Assert.Equal("Trame 21AD:> " & answer(&HAD, "2A") & " ", main.TREE_OBD.Nodes(13).Text)
        Next
    End Sub

    <Fact>
    Public Sub SafraneAirconSheetFillsTheX54Tree()
        ' The echo of 02 31 33, four header bytes, SOFT, FLGPM1-4, FLGPP1-4, TWEA, TEVA, two bytes, TFAN, MODE1-3.
        Dim frame = "02 31 33 17 71 31 00 0B 01 00 00 00 03 00 00 00 00 64 00 00 64 42 81 10"
        Answers("00 00 00 55 23 07", frame, frame)
        main.ComboBox_Entry.SelectedItem = "Safrane"
        main.ComboBox1.SelectedItem = "17"
        Assert.Equal("CLIM X54 PH2", main.ComboBox_Soft.Text)
        Raise(main.Timer4A, "OnTick")
        Assert.Equal("TEMPERATURE EVAPORATEUR:068.0", main.TREE_OBD.Nodes(3).Nodes(10).Text)
        Assert.Equal("/AUTO:1", main.TREE_OBD.Nodes(3).Nodes(14).Nodes(1).Text)
        ' FLGPP1's bits 7 and 8 (coolant wiring) light L11G.
        Assert.Equal("1", main.L11G)
        main.ComboBox_Entry.SelectedIndex = -1
    End Sub

    <Fact>
    Public Sub UchSheetFillsEachFrameFromItsOwnAnswerWhateverTheOrderOfTheLines()
        Answers("00 00 00 55 49 86", Frame("50", "77 01 23 45 12 03"), Frame("52", "00"), Frame("51", "85 00 00 20 00 00 00 00 00"))
        main.ComboBox1.SelectedItem = "45-1"
        Raise(main.Timer5A, "OnTick")
        Raise(main.Timer4A, "OnTick")
        Assert.Equal("Reference Renault:77", main.TREE_OBD.Nodes(3).Nodes(0).Text)
        Assert.Equal("Etat1:85", main.TREE_OBD.Nodes(4).Nodes(0).Text)
    End Sub

    ''' <summary>
    ''' Sheet 29's row 0 is "Effacement EEPROM" (02 45, sum 47); sheet 19's row 2 is "Clean ECU" (02 44, sum 46);
    ''' sheet 39's rows send the code of their column 0, with their length byte; sheet 52's second Clear row
    ''' sums to 4A; sheet 32's oil change row sends the choice's place in its list; sheet 23's MM 08R (keywords
    ''' C2 85) sends its rows' codes, Fuel pump 61 00 0A at row 2.
    ''' </summary>
    <Theory>
    <InlineData("29", 0, "02 45 47")>
    <InlineData("19", 2, "02 44 46")>
    <InlineData("39", 22, "04 40 05 01 4A")>
    <InlineData("39", 32, "05 40 11 01 01 58")>
    <InlineData("52", 7, "03 45 02 4A")>
    <InlineData("32", 1, "04 40 02 04 4A", "[16] 17500 KM")>
    <InlineData("23", 2, "04 61 00 0A 6F", Nothing, "C2 85")>
    <InlineData("23", 7, "04 40 02 20 66", Nothing, "C2 85")>
    Public Sub OutputButtonOfARowWritesItsFrameAndOtherColumnsWriteNothing(ByVal sheet As String, ByVal row As Integer, ByVal frame As String, Optional ByVal choice As String = Nothing, Optional ByVal keywords As String = "C2 C2")
        Answers("00 00 00 55 " & keywords)
        main.ComboBox1.SelectedItem = sheet
        If choice IsNot Nothing Then main.Grid_OBD_Op.Rows(row).Cells(3).Value = choice
        Dim click = Function(column As Integer)
                        Dim before = IO.File.ReadAllLines(stream & ".log").Length
                        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main.Grid_OBD_Op, {New DataGridViewCellEventArgs(column, row)})
                        Return String.Join(" ", IO.File.ReadAllLines(stream & ".log").Skip(before).Where(Function(l) l.StartsWith("write")).Select(Function(l) l.Substring(6)))
                    End Function
        Assert.Equal(frame, click(4))
        Assert.Equal("", click(1))
    End Sub

    ''' <summary>A reply too short for its frame's last field leaves that frame's node as built instead of throwing.</summary>
    <Theory>
    <InlineData("7", 4)>
    <InlineData("47-1", 5)>
    <InlineData("60-1", 11)>
    <InlineData("37", 4)>
    <InlineData("49", 5)>
    <InlineData("53", 4)>
    <InlineData("54", 4)>
    Public Sub ShortReplyLeavesItsFramesNodeAsBuilt(ByVal sheet As String, ByVal node As Integer)
        ' The wake answer's keywords B6 02 make sheet 47-1 the Motronic 4.4.2 that it fills.
        Answers("00 00 00 55 B6 02", "# repeat", String.Join(" ", Enumerable.Repeat("31", 15)))
        main.ComboBox1.SelectedItem = sheet
        Dim before = main.TREE_OBD.Nodes(node).Text
        Raise(main.Timer4A, "OnTick")
        Assert.Equal(before, main.TREE_OBD.Nodes(node).Text)
    End Sub

    ''' <summary>Each field of the identification starts after the reply's echo and header: sheets 41 and 38 at the
    ''' data's first byte, sheet 67's Calibration after Model.</summary>
    <Theory>
    <InlineData("41", "00 00 00 55 D0 8F|02 31 33 02 50 52 02 71 73 0A 50 77 00 41 12 34 83 05 00", 0, "ECU:77 00 41 12 34")>
    <InlineData("38", "00 00 00 55 C7 86|02 31 33 02 50 52 02 71 73 0A 50 77 00 41 12 34 83 05 00", 0, "No Renault:  77 00 41 12 34 83 0")>
    <InlineData("67", "00 00 00 55 D0 8F|70 85|82 26 F1 21 80 3A 06 07 08 09 0A 0B 0C 0D 0E 0F 10 11 12 13 14 15 16 17 18 19 1A 1B 1C 1D 1E 1F", 7, "Calibration:  1B 1C 1D")>
    Public Sub IdentificationFieldsAreReadFromTheirOwnBytes(ByVal sheet As String, ByVal lines As String, ByVal child As Integer, ByVal text As String)
        Answers(lines.Split("|"c))
        main.ComboBox1.SelectedItem = sheet
        Raise(main.Timer4A, "OnTick")
        Assert.Equal(text, main.TREE_OBD.Nodes(3).Nodes(child).Text)
    End Sub

    ''' <summary>Sheet 65-1 decodes the 21AA frame of unit 7A only once it reaches its last field, and puts its lambda correction in grid row 7 on the same pass.</summary>
    <Fact>
    Public Sub SiriusAaFrameWaitsForItsLastFieldAndFillsRow7()
        Dim a9 = answer(&HA9, "0B B8 C8 64 10 A0 50 50 00 00 00 00 00"), aa = answer(&HAA, "00 00 2A 00 00 0F A0 00 00 00 00 00")
        Answers("00 00 00 55 D0 8F", "70 85", answer(&H80, "30 31 32 33 34"), a9, answer(&HAA, "00 00 2A 00 00 0F"), a9, a9, aa, a9, aa, aa)
        main.ComboBox1.SelectedItem = "65-1"
        Dim before = main.TREE_OBD.Nodes(11).Text
        Raise(main.Timer4A, "OnTick")
        Assert.Equal(before, main.TREE_OBD.Nodes(11).Text)
        Raise(main.Timer4A, "OnTick")
        ' The third data byte, 2A.
        Assert.Equal("042", main.Grid_OBD_PL.Rows(7).Cells(2).Value)
    End Sub

    ''' <summary>The grid that sheet 65-1 builds shows rows #21, #50 and #51 from their own readings, not the running adaption.</summary>
    <Fact>
    Public Sub SiriusGridRowsShowTheirOwnReadings()
        XR25_PC1_205.Adress_call.key_30 = "100" : XR25_PC1_205.Adress_call.key_50 = "016.00" : XR25_PC1_205.Adress_call.key_51 = "012"
        main.ComboBox1.SelectedItem = "65-1"
        Assert.Equal({"-", "100", "016.00", "012"}, {14, 15, 18, 19}.Select(Function(r) CStr(main.Grid_OBD_PL.Rows(r).Cells(2).Value)))
        XR25_PC1_205.Adress_call.key_30 = "-" : XR25_PC1_205.Adress_call.key_50 = "-" : XR25_PC1_205.Adress_call.key_51 = "-"
    End Sub

    ''' <summary>Sheet 43 decodes its 21A8 block from frame A8, whatever frame A9 holds.</summary>
    <Fact>
    Public Sub DieselSheetDecodesTheA8BlockFromFrameA8()
        Answers("00 00 00 55 D0 8F", "70 85", answer(&H80, "30 31 32 33 34"),
                answer(&HA8, "00 00 80 64 64 A0 50 00 00 00 00 64"), answer(&HA9, "2A"), answer(&HAA, "2A"))
        main.ComboBox1.SelectedItem = "43"
        Raise(main.Timer4A, "OnTick")
        ' Byte 4 of the A8 data (64) is the speed.
        Assert.Equal("Vitesse vehicule:   100", main.TREE_OBD.Nodes(8).Nodes(6).Text)
    End Sub

    ''' <summary>Sheet 55 decodes its Config1 bits from frame 21C0 (unit 26), which it names, not from 21C1.</summary>
    <Fact>
    Public Sub PanelSheetDecodesConfigBitsFromFrame21C0()
        Answers("00 00 00 55 D0 8F", "70 85", "82 26 F1 21 C0 7A 83 F1 26 61 C0 80 00", "82 26 F1 21 C1 7B 83 F1 26 61 C1 00 00",
                "82 26 F1 21 C2 7C 8C F1 26 61 C2 00 00 00 00 00 A0 40 40 10 30 00")
        main.ComboBox1.SelectedItem = "55"
        Raise(main.Timer4A, "OnTick")
        Assert.Equal("Config1:80", main.TREE_OBD.Nodes(6).Nodes(0).Text)
        Assert.Equal("-:1", main.TREE_OBD.Nodes(6).Nodes(0).Nodes(0).Text)
        ' Each 21C2 flag child shows its own bit of its byte: FLGPP3 A0, FLGPP4 40, FLGPM2 40, FLGPM3 10, FLGPM4 30.
        Assert.Equal("Defaut airbag ou pretensioneur pp:0", main.TREE_OBD.Nodes(8).Nodes(5).Nodes(3).Text)
        Assert.Equal("Blocage jauge carburant pp:1", main.TREE_OBD.Nodes(8).Nodes(6).Nodes(1).Text)
        Assert.Equal("Defaut niveau code pm:1", main.TREE_OBD.Nodes(8).Nodes(7).Nodes(1).Text)
        Assert.Equal("Defaut airbag ou pretensioneur pm:1", main.TREE_OBD.Nodes(8).Nodes(8).Nodes(3).Text)
        Assert.Equal("Defaut CO sonde niveau d'huile pm:1", main.TREE_OBD.Nodes(8).Nodes(9).Nodes(2).Text)
        ' A lamp takes one bit of a kept bit string: L3G is bit 1 of FLGPP3 (A0), L7G bit 3 of ETAT1 (00).
        Assert.Equal("1 0", main.L3G & " " & main.L7G)
    End Sub

    ''' <summary>The Teves sheets light their lamps from the status byte 24 of frame 3151 that they decode, whatever etain2 held.</summary>
    <Theory>
    <InlineData("31")>
    <InlineData("33")>
    Public Sub TevesLampsFollowTheStatusByteTheyDecode(ByVal sheet As String)
        Answers("00 00 55 F7 04")
        main.ComboBox1.SelectedItem = sheet
        XR25_PC1_205.Adress_call.etain2 = "00000000"
        XR25_PC1_205.Adress_call.TRAME_3151 = Space(23) & "C0 00 00"
        Raise(main.Timer4A, "OnTick")
        Assert.Equal("11", main.L2G)
        XR25_PC1_205.Adress_call.TRAME_3151 = ""
    End Sub

    ''' <summary>Sheet 21 lights its lamps from the bytes its tree names: input states 1 and 2 at characters 24 and 27, FLGPP1 at 30.</summary>
    <Fact>
    Public Sub RadioSheetLampsFollowTheBytesItsTreeNames()
        Answers("00 00 00 55 C2 C2", "02 31 33 02 51 53 00 80 40 20")
        main.ComboBox1.SelectedItem = "21"
        XR25_PC1_205.Adress_call.etain2 = "00000000"
        Raise(main.Timer4A, "OnTick")
        ' Input state 1 bit 1 lights L11G, input state 2 bit 2 L17G, FLGPP1 bit 3 L6G; FLGPP1 bit 2 (L5G) is off.
        Assert.Equal("1 1 1 0", String.Join(" ", main.L11G, main.L17G, main.L6G, main.L5G))
        XR25_PC1_205.Adress_call.TRAME_3151 = ""
    End Sub

    <Fact>
    Public Sub BvaSheetsLampL2GFollowsItsBitBackToOff()
        Answers("00 00 00 55 D0 8F", "70 91", "82 6E F1 21 A1 A3 82 F1 6E 61 A1 10 00")
        main.ComboBox1.SelectedItem = "63-1"
        ' Byte 7 of frame 3154 (characters 24-25): 00 has bit 7 off, which lights L2G; 02 has it on.
        XR25_PC1_205.Adress_call.TRAME_3154 = "> " & String.Concat(Enumerable.Repeat("00 ", 8))
        Raise(main.Timer4A, "OnTick")
        Assert.Equal("1", main.L2G)
        ' Each flag child of 21A1 shows its own bit of 10: the fourth is set, the first is not.
        Assert.Equal("Estompage actif:0 Demande de retro:1", main.TREE_OBD.Nodes(5).Nodes(10).Nodes(0).Text & " " & main.TREE_OBD.Nodes(5).Nodes(10).Nodes(3).Text)
        XR25_PC1_205.Adress_call.TRAME_3154 = "> " & String.Concat(Enumerable.Repeat("00 ", 7)) & "02 "
        Raise(main.Timer4A, "OnTick")
        Assert.Equal("0 1", main.L2G & " " & main.L2D)
        XR25_PC1_205.Adress_call.TRAME_3154 = ""
    End Sub

    <Fact>
    Public Sub SeatConfigRequestCarriesTheSumOfItsBytes()
        Answers("00")
        XR25_PC1_205.Adress_call.comopen()
        XR25_PC1_205.Adress_call.read_trame_ae4300()
        ' 02 31 33, then 03 43 00 and the sum 46.
        Assert.Contains("write 03" & vbLf & "write 43" & vbLf & "write 00" & vbLf & "write 46", IO.File.ReadAllText(stream & ".log").Replace(vbCr, ""))
    End Sub
End Class

