''' <summary>
''' Runs the diagnostic session for the 27-1 and 27-2 sheets with the ECU at address 7A.
''' Init_Fiche_27 runs the 10400 start dialogue and reads the keyword reply. Depending on which
''' keyword pair comes back, it either builds the Sirius 32 layout or hands over to the Fenix 5
''' tree, and it then starts the Form2 timers. Tree_Fiche_27_Sirius lays out TREE_OBD and the grids
''' in a fixed order, and the fill routines later write into those nodes and rows purely by index,
''' so the layout and the fill code must change together. Fill_Fiche_27_F decodes the live values of
''' frames 21A9 and 21AA, while Fill_Fiche_27_S fills the identity frame, the 21A0 fault bits, the
''' raw headers of the other frames and the Form2 lamp fields. Both fill routines act only when
''' ComboBox1 reads 27-1 or 27-2 and ComboBox_Soft reads Sirius 32; key_fiche_27 and Init_Fiche_27
''' set those values, and key_fiche_27 also turns key codes in Form2.key_c into ECU commands.
''' </summary>
Module Fiche_27_Sirius
    ''' <summary>
    ''' The steps run in a fixed order: set the intervals, open the session, let the keyword reply
    ''' decide which layout is built, and only then enable the timers. The two keyword tests are
    ''' independent Ifs. When neither pair matches, no tree is built, ComboBox_Soft keeps its
    ''' earlier text and idcom keeps its earlier value, yet the timers are still enabled and the log
    ''' still shows the reply.
    ''' </summary>
    Public Sub Init_Fiche_27()
        ' These are the default timings used on the Sirius 32 path; the Fenix 5 branch below
        ' replaces them with 1000 and 5000.
        Form2.Timer4A.Interval = 600
        Form2.Timer5A.Interval = 10000
        ' Activation session 2180
        word1 = init_a("7A")
        dialog(10400, "7A", word1)
        ' The pauses give the reply time to arrive before wait_00 and read_line_obd2 collect it.
        ' The result goes into the shared keywords variable, which both branches below and the log
        ' at the end use.
        Threading.Thread.Sleep(300)
        wait_00() ' Read response from ECU
        Threading.Thread.Sleep(50)
        keywords = read_line_obd2("> ")

        ' Each keyword pair is tested at two columns, 9 and 12. A hex byte takes three characters
        ' ("XX "), so the second column accepts the same pair shifted one byte to the right. For
        ' example, a reply with one extra leading byte puts "D0 8F" at column 12 instead of 9.
        If (Mid(keywords, 9, 5) = "D0 8F" Or Mid(keywords, 12, 5) = "D0 8F") Then
            Threading.Thread.Sleep(50)

            ' Sire
            txbyte = &H70
            ' Sends the single byte &H70 through FT_Handle with a length of 1, only after the
            ' keyword match; the dialog log line below records the same byte.
            FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
            Threading.Thread.Sleep(100)

            ' Renvoi tous les parametres de la 2180 et parametres outil
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & ControlChars.NewLine & " T KW2\ 0x70"

            ' The line read here is not stored; only the reply to the later identity request,
            ' read_trame_id, is kept.
            read_line_obd2("> ")
            ' The tree nodes and grid rows created here are what Fill_Fiche_27_F and
            ' Fill_Fiche_27_S later address by index, so this call has to come before either fill
            ' routine can do anything useful.
            Tree_Fiche_27_Sirius()
            ' This exact text is the switch that lets Fill_Fiche_27_F and Fill_Fiche_27_S run; any
            ' other value makes both of them do nothing.
            Form2.ComboBox_Soft.Text = "Sirius 32"
            Threading.Thread.Sleep(50)
            ' idcom holds the identity reply and is appended to the dialog log at the end of this
            ' routine.
            idcom = read_trame_id()
        End If

        If (Mid(keywords, 9, 5) = "0B 85" Or Mid(keywords, 12, 5) = "0B 85") Then
            ' The Fenix 5 path uses its own tree from Fiche_27_Fenix5 and sets ComboBox_Soft to
            ' "Fenix 5", so the fill routines in this module skip it.
            Fiche_27_Fenix5.Tree_Fiche_27_Fenix5()
            Form2.ComboBox_Soft.Text = "Fenix 5"
            Threading.Thread.Sleep(50)
            idcom = read_trame_id_7A3150() ' Renvoi tout les parametres de la 2180 ID XR25
            ' Overrides the 600 and 10000 defaults set at the top, so these intervals apply only
            ' when the second keyword pair was seen.
            Form2.Timer4A.Interval = 1000
            Form2.Timer5A.Interval = 5000
        End If

        Form2.Timer4A.Enabled = True ' reset timer4A temporistion outil
        Form2.Timer5A.Enabled = True ' reset timer5A temporisatio entre 2 trames

        Form2.Timer1.Enabled = True ' timer lecture //  GUI
        Form2.Timer2.Enabled = True ' timer horlloge cherchette

        ' Renvoi resultat pour affichage log
        Form2.TextBox_Ad.Text = "7A"
        ' The keyword line and the identity reply are logged even when neither branch matched, so
        ' a failed start still shows what the ECU returned.
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & ControlChars.NewLine
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + keywords
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & ControlChars.NewLine
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + idcom

        ' This text matches the 10400 passed to dialog above; it is only displayed here.
        Form2.TextBox_Bd.Text = "10400,N,8,1"

        ' datagrid runs last, after the rows from the layout routine have been added.
        datagrid()
    End Sub


    ''' <summary>
    ''' Builds TREE_OBD and the Grid_OBD_FP, Grid_OBD_ID and Grid_OBD_Op rows by appending, so it
    ''' expects an empty tree. Nodes(0) to Nodes(19) must come out as 2180, 21A0, 21A1, 21A2, 21A3,
    ''' 21A4, then 21A5 to 21A8 (6 to 9), 21A9 (10), 21AA (11), 21AB to 21AF (12 to 16), 21BD (17),
    ''' 21C6 (18) and 21C7 (19). The fill routines write to these positions by number, so inserting
    ''' or removing a frame node here shifts every later index they use.
    ''' </summary>
    Sub Tree_Fiche_27_Sirius()

        ' The nine children of this node become Grid_OBD_ID rows 0 to 8 in the loop near the end,
        ' and Fill_Fiche_27_S fills them from fixed columns of the identity frame.
        Form2.TREE_OBD.Nodes.Add("Trame 2180:")
        Form2.TREE_OBD.Nodes(0).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Diag:")
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Hardware:")
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Calibration nr:")
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Calibration sys:")

        ' The first six groups here hold eight flags each, one group per 21A0 byte, in the order
        ' Fill_Fiche_27_S reads them (columns 36, 39, 42, 45, 48, 51). Each child stands for one
        ' bit, so each of these groups must keep exactly eight children for the For j = 0 To 7
        ' loops below.
        Form2.TREE_OBD.Nodes.Add("Trame 21A0:")
        Form2.TREE_OBD.Nodes(1).Nodes.Add("Pannes permanente 1:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("APC:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("VBR:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("THROTTLE:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(1).Nodes.Add("Pannes fugitive 1:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("APC:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("VBR:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("THROTTLE:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(1).Nodes.Add("Pannes permanente 2:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("VS:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("ABS ROUE:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("CODE:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("CLIM:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("BVA:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("ABS:")
        Form2.TREE_OBD.Nodes(1).Nodes.Add("Pannes fugitive 2:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("VS:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("ABS ROUE:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("CODE:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("CLIM:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("BVA:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("ABS:")
        Form2.TREE_OBD.Nodes(1).Nodes.Add("Pannes permanente 3:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("LAMBDA 1:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("LAMBDA 2:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("EGR:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("CLIM PRES:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("MASS:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("GPL:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("-")
        Form2.TREE_OBD.Nodes(1).Nodes.Add("Pannes fugitive 3:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("LAMBDA 1:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("LAMBDA 2:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("EGR:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("CLIM PRES:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("MASS:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("GPL:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("-")
        Form2.TREE_OBD.Nodes(1).Nodes.Add("Etat1:")
        Form2.TREE_OBD.Nodes(1).Nodes(6).Nodes.Add("-")
        Form2.TREE_OBD.Nodes(1).Nodes(6).Nodes.Add("-")
        Form2.TREE_OBD.Nodes(1).Nodes(6).Nodes.Add("-")
        Form2.TREE_OBD.Nodes(1).Nodes(6).Nodes.Add("-")

        ' Under 21A1, the CC+ and CC- groups each get six tree children but eight Grid_OBD_FP
        ' rows, the last two being placeholders; the NC, FUGITIVE and PERMANENTE groups get tree
        ' nodes only.
        Form2.TREE_OBD.Nodes.Add("Trame 21A1:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("INJ CC+:")
        Form2.TREE_OBD.Nodes(2).Nodes(0).Nodes.Add("INJ1 CC+:")
        Form2.TREE_OBD.Nodes(2).Nodes(0).Nodes.Add("INJ2 CC+:")
        Form2.TREE_OBD.Nodes(2).Nodes(0).Nodes.Add("INJ3 CC+:")
        Form2.TREE_OBD.Nodes(2).Nodes(0).Nodes.Add("INJ4 CC+:")
        Form2.TREE_OBD.Nodes(2).Nodes(0).Nodes.Add("INJ1+4 CC+:")
        Form2.TREE_OBD.Nodes(2).Nodes(0).Nodes.Add("INJ2+3 CC+:")

        ' Grid_OBD_FP rows are only appended, so their position follows from call order. The 16
        ' injector rows come first, then 48 flag rows from the 21A0 loops, then 40 state rows from
        ' the 21A2 and 21A4 loops.
        Form2.Grid_OBD_FP.Rows.Add("INJ CC+", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("INJ CC+", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("INJ CC+", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("INJ CC+", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("INJ CC+", "Injector 1 + 4 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("INJ CC+", "Injector 2 + 3 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("INJ CC+", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("INJ CC+", "-", "-", "-")

        Form2.TREE_OBD.Nodes(2).Nodes.Add("INJ CC-:")
        Form2.TREE_OBD.Nodes(2).Nodes(1).Nodes.Add("INJ1 CC-:")
        Form2.TREE_OBD.Nodes(2).Nodes(1).Nodes.Add("INJ2 CC-:")
        Form2.TREE_OBD.Nodes(2).Nodes(1).Nodes.Add("INJ3 CC-:")
        Form2.TREE_OBD.Nodes(2).Nodes(1).Nodes.Add("INJ4 CC-:")
        Form2.TREE_OBD.Nodes(2).Nodes(1).Nodes.Add("INJ1+4 CC-:")
        Form2.TREE_OBD.Nodes(2).Nodes(1).Nodes.Add("INJ2+3 CC-:")

        Form2.Grid_OBD_FP.Rows.Add("INJ CC-", "Injector 1 Short Circuit to 0V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("INJ CC-", "Injector 2 Short Circuit to 0V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("INJ CC-", "Injector 3 Short Circuit to 0V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("INJ CC-", "Injector 4 Short Circuit to 0V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("INJ CC-", "Injector 1 + 4 Short Circuit to 0V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("INJ CC-", "Injector 2 + 3 Short Circuit to 0V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("INJ CC-", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("INJ CC-", "-", "-", "-")

        Form2.TREE_OBD.Nodes(2).Nodes.Add("INJ NC:")
        Form2.TREE_OBD.Nodes(2).Nodes(2).Nodes.Add("INJ1 NC:")
        Form2.TREE_OBD.Nodes(2).Nodes(2).Nodes.Add("INJ2 NC-:")
        Form2.TREE_OBD.Nodes(2).Nodes(2).Nodes.Add("INJ3 NC-:")
        Form2.TREE_OBD.Nodes(2).Nodes(2).Nodes.Add("INJ4 NC-:")
        Form2.TREE_OBD.Nodes(2).Nodes(2).Nodes.Add("INJ1+4 NC-:")
        Form2.TREE_OBD.Nodes(2).Nodes(2).Nodes.Add("INJ2+3 NC-:")

        Form2.TREE_OBD.Nodes(2).Nodes.Add("INJ FUGITIVE:")
        Form2.TREE_OBD.Nodes(2).Nodes(3).Nodes.Add("INJ1:")
        Form2.TREE_OBD.Nodes(2).Nodes(3).Nodes.Add("INJ2:")
        Form2.TREE_OBD.Nodes(2).Nodes(3).Nodes.Add("INJ3:")
        Form2.TREE_OBD.Nodes(2).Nodes(3).Nodes.Add("INJ4:")
        Form2.TREE_OBD.Nodes(2).Nodes(3).Nodes.Add("INJ1+4:")
        Form2.TREE_OBD.Nodes(2).Nodes(3).Nodes.Add("INJ2+3:")


        Form2.TREE_OBD.Nodes(2).Nodes.Add("INJ PERMANENTE:")
        Form2.TREE_OBD.Nodes(2).Nodes(4).Nodes.Add("INJ1:")
        Form2.TREE_OBD.Nodes(2).Nodes(4).Nodes.Add("INJ2:")
        Form2.TREE_OBD.Nodes(2).Nodes(4).Nodes.Add("INJ3:")
        Form2.TREE_OBD.Nodes(2).Nodes(4).Nodes.Add("INJ4:")
        Form2.TREE_OBD.Nodes(2).Nodes(4).Nodes.Add("INJ1+4:")
        Form2.TREE_OBD.Nodes(2).Nodes(4).Nodes.Add("INJ2+3:")

        ' ETAT1 to ETAT3 each hold eight children and feed the Etat grid loops below; the "-:"
        ' children keep each group at eight, so those loops stay in range.
        Form2.TREE_OBD.Nodes.Add("Trame 21A2:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT1:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("APC:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("THROTTLE MAX:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("THROTTLE MIN:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("-")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("STEERING PRESS:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("WINDSCREEN SELECT:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("GEARBOX REVERSE:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("GPL:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT2:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("CLIM DEMAND:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("RR ACCEL:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("P/N:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("MIL BVA:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("BRAKE OIL LEVEL:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT3:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("R RICH:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("D RR:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("PMH OK:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("CYL 1:")

        ' 21A3, and further down 21A5 to 21A8 and 21BD, get no children. They still have to be
        ' added so the later nodes keep their index numbers, such as 21A9 at 10 and 21C6 at 18.
        Form2.TREE_OBD.Nodes.Add("Trame 21A3:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A4:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAT1:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("RELAY ACT:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("FUEL PUMP:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("COOLING FAN 1:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("COOLING FAN 2:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("MIL LIGHT:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("ENG TEMP LIGHT:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAT2:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("EGR:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("CANISTER:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("LAMBDA HEATING 1:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("LAMBDA HEATING 2:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A5:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A6:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A7:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A8:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A9:")

        ' Fill_Fiche_27_F addresses the thirteen children of 21A9 as Nodes(0) to Nodes(12) in this
        ' order, which differs from the Grid_OBD_PL row order it uses.
        Form2.TREE_OBD.Nodes(10).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("VBAT:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("THROTTLE:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("LAMBDA 1:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("LAMBDA 2:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("VS:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("STAT:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("AAP:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("AVC:")

        ' The nine 21AA children map to Nodes(11).Nodes(0) to Nodes(8) in Fill_Fiche_27_F; the
        ' labels set here are replaced by the first frame it decodes.
        Form2.TREE_OBD.Nodes.Add("Trame 21AA:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("RR OFS:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("RR GAIN:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("INJ MS:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("AVC:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("EGR:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("RCO CAN:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("CONS:")

        Form2.TREE_OBD.Nodes.Add("Trame 21AB:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("RR RPM:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("RCO RR:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("RR TH:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("RR :")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("RR :")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("RR :")

        Form2.TREE_OBD.Nodes.Add("Trame 21AC:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("FLGMTS1:")
        Form2.TREE_OBD.Nodes(13).Nodes(0).Nodes.Add("INJ1:")
        Form2.TREE_OBD.Nodes(13).Nodes(0).Nodes.Add("INJ2:")
        Form2.TREE_OBD.Nodes(13).Nodes(0).Nodes.Add("INJ3:")
        Form2.TREE_OBD.Nodes(13).Nodes(0).Nodes.Add("INJ4:")
        Form2.TREE_OBD.Nodes(13).Nodes(0).Nodes.Add("INJ1+4:")
        Form2.TREE_OBD.Nodes(13).Nodes(0).Nodes.Add("INJ2+3:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("FLGMTS2:")
        Form2.TREE_OBD.Nodes(13).Nodes(1).Nodes.Add("RELAY ACT:")
        Form2.TREE_OBD.Nodes(13).Nodes(1).Nodes.Add("FUEL PUMP:")
        Form2.TREE_OBD.Nodes(13).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(13).Nodes(1).Nodes.Add("COOLING FAN 1:")
        Form2.TREE_OBD.Nodes(13).Nodes(1).Nodes.Add("COOLING FAN 2:")
        Form2.TREE_OBD.Nodes(13).Nodes(1).Nodes.Add("CLIM:")
        Form2.TREE_OBD.Nodes(13).Nodes(1).Nodes.Add("MIL:")
        Form2.TREE_OBD.Nodes(13).Nodes(1).Nodes.Add("ENGING TEMP:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("FLGMTS3:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("FLGMTS4:")

        Form2.TREE_OBD.Nodes.Add("Trame 21AD:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("ETAOBD1:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("ETAOBD2:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("ETAOBD3:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("ETAOBD4:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("FLGPPF1:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("FLGPVF1:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("FLGOBF1:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("FLGMILF1:")

        Form2.TREE_OBD.Nodes.Add("Trame 21AE:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("CFGENV1:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("TYPENV1:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("CFGLOG1:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("CFGOBD1:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("CFGENV2:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("TYPENV2:")

        Form2.TREE_OBD.Nodes.Add("Trame 21AF:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("FLGPVE1:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("FLGPOBE1:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("FLGPMILE1:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("FLGPVE2:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("FLGPOBE2:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("FLGPMILE2:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("FLGPVE3:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("FLGPOBE3:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("FLGPMILE3:")

        Form2.TREE_OBD.Nodes.Add("Trame 21BD:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C6:")
        Form2.TREE_OBD.Nodes(18).Nodes.Add("NO PMH OK:")
        Form2.TREE_OBD.Nodes(18).Nodes.Add("NO NON DETR. CYL:")
        Form2.TREE_OBD.Nodes(18).Nodes.Add("NO PMH NOT OK:")
        Form2.TREE_OBD.Nodes(18).Nodes.Add("NO DETR. POS CYL:")
        Form2.TREE_OBD.Nodes(18).Nodes.Add("NO DETR. NEG CYL:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C7:")
        Form2.TREE_OBD.Nodes(19).Nodes.Add("NO PMH OK:")
        Form2.TREE_OBD.Nodes(19).Nodes.Add("NO PMH NOT OK:")
        Form2.TREE_OBD.Nodes(19).Nodes.Add("NO DETR. POS CYL:")
        Form2.TREE_OBD.Nodes(19).Nodes.Add("NO DETR. NEG CYL:")

        ' Each loop copies one flag group's child labels into Grid_OBD_FP, with the tag in column
        ' 0 and "binary" in column 3. j runs from 0 to 7, so a group with fewer than eight
        ' children would raise an out-of-range error here.
        For j = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP1", Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes(j).Text, "-", "binary")
        Next

        For j = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM1", Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes(j).Text, "-", "binary")
        Next

        For j = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP2", Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes(j).Text, "-", "binary")
        Next

        For j = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM2", Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes(j).Text, "-", "binary")
        Next

        For j = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP3", Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes(j).Text, "-", "binary")
        Next

        For j = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM3", Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes(j).Text, "-", "binary")
        Next

        ' Grid_OBD_ID gets row numbers 1 to 9 in column 0 while reading children 0 to 8, hence j -
        ' 1. Fill_Fiche_27_S later writes the identity values into Cells(2) of rows 0 to 8.
        For j = 1 To 9
            Form2.Grid_OBD_ID.Rows.Add(j, Form2.TREE_OBD.Nodes(0).Nodes(j - 1).Text, "-", "-")
        Next

        For j = 0 To 7
            ' Str adds a leading space for non-negative numbers, so the tags read "Etat1 0" to
            ' "Etat1 7". The 21A4 loops further down reuse the Etat1 and Etat2 tags, so rows from
            ' 21A2 and 21A4 are told apart only by their position.
            Form2.Grid_OBD_FP.Rows.Add("Etat1" & Str(j), Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes(j).Text, "-", "binary")
        Next

        For j = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("Etat2" & Str(j), Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(j).Text, "-", "binary")
        Next

        For j = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("Etat3" & Str(j), Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(j).Text, "-", "binary")
        Next

        For j = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("Etat1" & Str(j), Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(j).Text, "-", "binary")
        Next

        For j = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("Etat2" & Str(j), Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(j).Text, "-", "binary")
        Next

        ' Code 45 in this list is the same byte that key_fiche_27 sends for key G60*.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
        Form2.Grid_OBD_Op.Rows.Add("4000", "Date d'intervention YY MM AA", "-")

    End Sub

    ''' <summary>
    ''' Decodes the live-data frames 21A9 and 21AA into scaled values and writes them into tree
    ''' nodes 10 and 11 and into Cells(2) of Grid_OBD_PL rows 0 to 13. Each field is a hex pair at a
    ''' fixed column, with byte fields three characters apart from column 36 onward. Every
    ''' conversion goes through CDec("&amp;h" + pair), so a non-hex pair at a used column raises a
    ''' conversion exception, which this routine does not catch. The key_ variables are shared:
    ''' key_12 from the 21AA block is also what the 21A9 block writes into grid row 7.
    ''' </summary>
    Sub Fill_Fiche_27_F()

        ' Both fill routines use this same guard; key_fiche_27 sets ComboBox1 to 27-1 or 27-2, and
        ' Init_Fiche_27 sets ComboBox_Soft.
        If (Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2") And Form2.ComboBox_Soft.Text = "Sirius 32" Then

            ' Both frames are read up front, and each block below checks its own frame's length
            ' separately, so one frame can update while the other is skipped.
            TRAME_A9 = read_trame_A9()
            TRAME_AA = read_trame_AA()

            ' A frame too short for its last field (column 72) is skipped as a whole, so the tree
            ' and grid keep their last values.
            If Len(TRAME_A9) > 72 Then

                ' The box is emptied only here, so the 21AA block appends its line after the 21A9
                ' line; when this block is skipped, the 21AA line is appended to whatever text was
                ' already there.
                Form2.TextBox_Frame.Text = ""
                Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & "TRAME_A9:  " & read_trame_A9() & ControlChars.NewLine

                ' For MAP, byte 0x40 = 64 gives 64 × 3.7 + 103 = 339.8, which "#0000" rounds and
                ' pads to "0340".
                key_01 = Format(Convert.ToDouble((CDec("&h" + Mid(TRAME_A9, 45, 2)))) * 3.7 + 103, "#0000")
                ' ECT and IAT share the scale 0.625 and offset -40. Byte 0x80 = 128 gives 128 ×
                ' 0.625 - 40 = 40, shown as "040"; byte 0x00 gives -40, shown as "-040".
                key_02 = Format(Convert.ToDouble((CDec("&h" + Mid(TRAME_A9, 51, 2)))) * 0.625 - 40, "#000")
                key_03 = Format(Convert.ToDouble((CDec("&h" + Mid(TRAME_A9, 54, 2)))) * 0.625 - 40, "#000")
                ' For battery voltage, byte 0xC8 = 200 gives 200 × 0.0312 + 8 = 14.24, shown as
                ' "14.2" by "#00.0".
                key_04 = Format(Convert.ToDouble((CDec("&h" + Mid(TRAME_A9, 42, 2)))) * 0.0312 + 8, "#00.0")
                ' For lambda 1 in mV, byte 0x50 = 80 gives 80 × 9.7 = 776, shown as "0776". Lambda
                ' 2 on the tree node below uses the same scale at column 60.
                key_05 = Format(Convert.ToDouble((CDec("&h" + Mid(TRAME_A9, 57, 2)))) * 9.7, "#0000")
                ' RPM joins the bytes at columns 36 and 39 into one 16-bit value, high byte first:
                ' "03" and "20" give &h0320 = 800, shown as "0800".
                key_06 = Format(CDec("&h" + Mid(TRAME_A9, 36, 2) + Mid(TRAME_A9, 39, 2)), "#0000")
                ' key_13, key_17, key_18 and key_51 are raw byte values with no scaling; for
                ' example 0x32 gives "050".
                key_13 = Format(CDec("&h" + Mid(TRAME_A9, 72, 2)), "#000")
                ' The negative scale makes a larger byte give a lower value. Byte 0x10 = 16 gives
                ' 1043 - 59.2 = 983.8, shown as "0984", and byte 0 gives 1043.
                key_16 = Format(Convert.ToDouble((CDec("&h" + Mid(TRAME_A9, 69, 2)))) * -3.7 + 1043, "#0000")
                key_17 = Format(CDec("&h" + Mid(TRAME_A9, 48, 2)), "#000")
                key_18 = Format(CDec("&h" + Mid(TRAME_A9, 63, 2)), "#000")
                key_51 = Format(CDec("&h" + Mid(TRAME_A9, 45, 2)), "#000")

                ' The tree texts add units to the same formatted strings that go into the grid, so
                ' changing a key_ format changes both views.
                Form2.TREE_OBD.Nodes(10).Text = "Trame 21A9:" & read_trame_A9()
                Form2.TREE_OBD.Nodes(10).Nodes(0).Text = "RPM:   " & key_06
                Form2.TREE_OBD.Nodes(10).Nodes(1).Text = "VBAT: (V)   " & key_04
                Form2.TREE_OBD.Nodes(10).Nodes(2).Text = "MAP: (mB)   " & key_01
                Form2.TREE_OBD.Nodes(10).Nodes(3).Text = "THROTTLE: (Pos)   " & key_17
                Form2.TREE_OBD.Nodes(10).Nodes(4).Text = "ECT: (°C)   " & key_02
                Form2.TREE_OBD.Nodes(10).Nodes(5).Text = "IAT: (°C)   " & key_03
                Form2.TREE_OBD.Nodes(10).Nodes(6).Text = "LAMBDA 1: (mV)   " & key_05
                Form2.TREE_OBD.Nodes(10).Nodes(7).Text = "LAMBDA 2: (mV)   " & Format(Convert.ToDouble((CDec("&h" + Mid(TRAME_A9, 60, 2)))) * 9.7, "#0000")
                Form2.TREE_OBD.Nodes(10).Nodes(8).Text = "VS: (km/h)   " & key_18
                Form2.TREE_OBD.Nodes(10).Nodes(9).Text = "STAT: (pos)   " & Format(CDec("&h" + Mid(TRAME_A9, 66, 2)), "#000")
                Form2.TREE_OBD.Nodes(10).Nodes(10).Text = "AAP: (mB)   " & key_16
                Form2.TREE_OBD.Nodes(10).Nodes(11).Text = "CLIQ: (val)   " & key_13
                Form2.TREE_OBD.Nodes(10).Nodes(12).Text = "AVC: (°)   " & key_51

                ' Grid_OBD_PL rows follow their own fixed order: 0 MAP, 1 ECT, 2 IAT, 3 VBAT, 4
                ' lambda 1, 5 RPM, 7 RR, 8 CLIQ, 11 AAP, 12 throttle, 13 VS, with rows 6, 9 and 10
                ' set to "-". The grid must therefore have at least 14 rows before this runs.
                Form2.Grid_OBD_PL.Rows(0).Cells(2).Value = key_01
                Form2.Grid_OBD_PL.Rows(1).Cells(2).Value = key_02
                Form2.Grid_OBD_PL.Rows(2).Cells(2).Value = key_03
                Form2.Grid_OBD_PL.Rows(3).Cells(2).Value = key_04
                Form2.Grid_OBD_PL.Rows(4).Cells(2).Value = key_05
                Form2.Grid_OBD_PL.Rows(5).Cells(2).Value = key_06
                Form2.Grid_OBD_PL.Rows(6).Cells(2).Value = "-"
                ' key_12 is assigned only in the 21AA block further down, which writes this row
                ' again once the value is read.
                Form2.Grid_OBD_PL.Rows(7).Cells(2).Value = key_12
                Form2.Grid_OBD_PL.Rows(8).Cells(2).Value = key_13
                Form2.Grid_OBD_PL.Rows(9).Cells(2).Value = "-"
                Form2.Grid_OBD_PL.Rows(10).Cells(2).Value = "-"
                Form2.Grid_OBD_PL.Rows(11).Cells(2).Value = key_16
                Form2.Grid_OBD_PL.Rows(12).Cells(2).Value = key_17
                Form2.Grid_OBD_PL.Rows(13).Cells(2).Value = key_18
            End If

            ' The threshold here is the 21AA frame's own last field (column 69). A shorter or empty
            ' frame leaves the 21AA node and key_12 unchanged.
            If Len(TRAME_AA) > 69 Then
                Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & "TRAME_AA:  " & read_trame_AA() & ControlChars.NewLine
                ' key_50 is the 16-bit value from columns 51 and 54, high byte first, times 0.004:
                ' &h0FA0 = 4000 gives 16, shown as "016.00". It appears on the tree as INJ.
                key_50 = Format(Convert.ToDouble((CDec("&h" + Mid(TRAME_AA, 51, 2) + Mid(TRAME_AA, 54, 2)))) * 0.004, "#000.00")
                ' Row 7 is overwritten just below with this fresh value, so after a full pass the
                ' grid and the RR node show the same figure.
                key_12 = Format(CDec("&h" + Mid(TRAME_AA, 42, 2)), "#000")
                Form2.Grid_OBD_PL.Rows(7).Cells(2).Value = key_12

                Form2.TREE_OBD.Nodes(11).Text = "Trame 21AA:" & read_trame_AA()
                ' RPM here joins the byte at position 36 (high) with the byte at position 39
                ' (low). These are neighbouring bytes.
                Form2.TREE_OBD.Nodes(11).Nodes(0).Text = "RPM:   " & Format(CDec("&h" + Mid(TRAME_AA, 36, 2) + Mid(TRAME_AA, 39, 2)), "#0000")
                Form2.TREE_OBD.Nodes(11).Nodes(1).Text = "RR:   " & key_12
                Form2.TREE_OBD.Nodes(11).Nodes(2).Text = "RR OFS:   " & Format(CDec("&h" + Mid(TRAME_AA, 45, 2)), "#000")
                Form2.TREE_OBD.Nodes(11).Nodes(3).Text = "RR GAIN:   " & Format(CDec("&h" + Mid(TRAME_AA, 48, 2)), "#000")
                Form2.TREE_OBD.Nodes(11).Nodes(4).Text = "INJ:   " & key_50
                Form2.TREE_OBD.Nodes(11).Nodes(5).Text = "AVC:   " & Format(CDec("&h" + Mid(TRAME_AA, 57, 2)), "#000")
                Form2.TREE_OBD.Nodes(11).Nodes(6).Text = "EGR:   " & Format(CDec("&h" + Mid(TRAME_AA, 60, 2)), "#000")
                Form2.TREE_OBD.Nodes(11).Nodes(7).Text = "RCO CAN:   " & Format(CDec("&h" + Mid(TRAME_AA, 63, 2)), "#000")
                ' Consumption joins columns 66 and 69, high byte first, and multiplies by 0.1:
                ' &h01F4 = 500 gives 50, shown as "050.00".
                Form2.TREE_OBD.Nodes(11).Nodes(8).Text = "CONS: (l/h)  " & Format(Convert.ToDouble((CDec("&h" + Mid(TRAME_AA, 66, 2) + Mid(TRAME_AA, 69, 2)))) * 0.1, "#000.00")
            End If

        End If
    End Sub


    ''' <summary>
    ''' Refreshes the identity frame, the 21A0 fault flags, the raw header text of the other 21Ax
    ''' frames and the Form2 lamp fields L1G to L20D. Only 2180 and 21A0 are decoded into child
    ''' nodes; nodes 10 and 11 are left to Fill_Fiche_27_F. The 21A0 bytes are converted by HexToBin
    ''' into Hex_val1 to Hex_val6, and single characters of those strings then drive the lamp
    ''' fields, so the lamp step must come after the 21A0 block.
    ''' </summary>
    Sub Fill_Fiche_27_S()

        Dim Hex_val1, Hex_val2, Hex_val3, Hex_val4, Hex_val5, Hex_val6, Hex_val7 As String
        Dim traameA0, traameA1, traameA2, traameA3, traameA4, traameA5, traameA6, traameA7, traameA8, traameAb, traameaC,
            traameaD, traameaE, traameaF, traame_ID As String

        ' Every Hex_val starts as "00", so the lamp step below has a string to cut from even when
        ' the 21A0 frame is too short. Mid beyond the end of "00" gives an empty string rather
        ' than an error, so a lamp that reads positions 3 to 8 then gets an empty value.
        Hex_val1 = "00"
        Hex_val2 = "00"
        Hex_val3 = "00"
        Hex_val4 = "00"
        Hex_val5 = ("00")
        Hex_val6 = "00"
        Hex_val7 = "00"

        If (Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2") And Form2.ComboBox_Soft.Text = "Sirius 32" Then

            ' 21A9 and 21AA are not read in this routine; Fill_Fiche_27_F handles them.
            traameA0 = read_trame_A0()      ' Regime + Etat OBD + ETAT + ECART
            traameA1 = read_trame_A1()      ' Etat Injecteur
            traameA2 = read_trame_A2()      ' ETAT + Etat
            traameA3 = read_trame_A3()      ' Etat outils + etat carburant
            traameA4 = read_trame_A4()      ' Relais
            traameA5 = read_trame_A5()      ' vide
            traameA6 = read_trame_A6()      ' Parametres Moteur
            traameA7 = read_trame_A7()      ' vide
            traameA8 = read_trame_A8()      ' vide
            traameAb = read_trame_Ab()      ' RPM 2 lambda
            traameaC = read_trame_AC()      ' Etat Injecteur
            traameaD = read_trame_AD()      ' ETATOBD
            traameaE = read_trame_AE()      ' Config OBD
            traameaF = read_trame_AF()      ' No ARMSI OBD

            ' The identity frame is read again on each call; idcom from Init_Fiche_27 is not used
            ' here.
            traame_ID = read_trame_id()

            ' TRAME ID ECU
            If Len(traame_ID) > 20 Then
                Form2.TREE_OBD.Nodes(0).Text = "Trame 2180:" + traame_ID
                ' Fields come from fixed columns of the reply. The length test above only requires
                ' more than 20 characters, and Mid returns an empty or shortened string for
                ' columns past the end, so a short reply yields blank fields rather than an error.
                Form2.TREE_OBD.Nodes(0).Nodes(0).Text = "ECU:" + Mid(traame_ID, 36, 14)
                Form2.TREE_OBD.Nodes(0).Nodes(1).Text = "Diag:" + Mid(traame_ID, 48, 2)
                Form2.TREE_OBD.Nodes(0).Nodes(2).Text = "Supplier:" + Mid(traame_ID, 51, 4)
                Form2.TREE_OBD.Nodes(0).Nodes(3).Text = "Hardware:" + Mid(traame_ID, 54, 8)
                Form2.TREE_OBD.Nodes(0).Nodes(4).Text = "Program:" + Mid(traame_ID, 63, 14)
                Form2.TREE_OBD.Nodes(0).Nodes(5).Text = "Version:" + Mid(traame_ID, 78, 5)
                Form2.TREE_OBD.Nodes(0).Nodes(6).Text = "Calibration:" + Mid(traame_ID, 84, 5)
                Form2.TREE_OBD.Nodes(0).Nodes(7).Text = "Calibration nr:" + Mid(traame_ID, 90, 2)
                Form2.TREE_OBD.Nodes(0).Nodes(8).Text = "Calibration sys:" + Mid(traame_ID, 93, 2)

                ' The grid cells repeat the same substrings as the tree nodes, with grid row n
                ' matching child n.
                Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(traame_ID, 36, 14)
                Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(traame_ID, 48, 2)
                Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(traame_ID, 51, 4)
                Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(traame_ID, 54, 8)
                Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(traame_ID, 63, 14)
                Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(traame_ID, 78, 5)
                Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(traame_ID, 84, 5)
                Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(traame_ID, 90, 2)
                Form2.Grid_OBD_ID.Rows(8).Cells(2).Value = Mid(traame_ID, 93, 2)

            End If

            ' TRAME 21A0
            If Len(traameA0) > 20 Then
                ' Each of the six 21A0 bytes sets its group header to the raw hex pair and its
                ' eight children to binval of that pair with index 1 to 8, so child k takes index
                ' k + 1.
                Form2.TREE_OBD.Nodes(1).Text = "Trame 21A0:" & traameA0
                Form2.TREE_OBD.Nodes(1).Nodes(0).Text = "Pannes permanente 1:" & Mid(traameA0, 36, 2)
                Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes(0).Text = "APC:  " & binval(Mid(traameA0, 36, 2), 1)
                Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes(1).Text = "VBR:  " & binval(Mid(traameA0, 36, 2), 2)
                Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes(2).Text = "MAP:  " & binval(Mid(traameA0, 36, 2), 3)
                Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes(3).Text = "THROTTLE:" & binval(Mid(traameA0, 36, 2), 4)
                Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes(4).Text = "ECT:  " & binval(Mid(traameA0, 36, 2), 5)
                Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes(5).Text = "IAT:  " & binval(Mid(traameA0, 36, 2), 6)
                Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes(6).Text = "CLIQ:  " & binval(Mid(traameA0, 36, 2), 7)
                Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes(7).Text = "PMH:  " & binval(Mid(traameA0, 36, 2), 8)
                Form2.TREE_OBD.Nodes(1).Nodes(1).Text = "Pannes fugitive 1:" & Mid(traameA0, 39, 2)
                Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes(0).Text = "APC:  " & binval(Mid(traameA0, 39, 2), 1)
                Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes(1).Text = "VBR:  " & binval(Mid(traameA0, 39, 2), 2)
                Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes(2).Text = "MAP:  " & binval(Mid(traameA0, 39, 2), 3)
                Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes(3).Text = "THROTTLE:" & binval(Mid(traameA0, 39, 2), 4)
                Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes(4).Text = "ECT:  " & binval(Mid(traameA0, 39, 2), 5)
                Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes(5).Text = "IAT:  " & binval(Mid(traameA0, 39, 2), 6)
                Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes(6).Text = "CLIQ:  " & binval(Mid(traameA0, 39, 2), 7)
                Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes(7).Text = "PMH:  " & binval(Mid(traameA0, 39, 2), 8)

                Form2.TREE_OBD.Nodes(1).Nodes(2).Text = "Pannes permanente 2:" & Mid(traameA0, 42, 2)
                Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes(0).Text = "VS:  " & binval(Mid(traameA0, 42, 2), 1)
                Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes(1).Text = "PMH:  " & binval(Mid(traameA0, 42, 2), 2)
                Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes(2).Text = "PMH:  " & binval(Mid(traameA0, 42, 2), 3)
                Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes(3).Text = "ABS ROUE:  " & binval(Mid(traameA0, 42, 2), 4)
                Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes(4).Text = "CODE:  " & binval(Mid(traameA0, 42, 2), 5)
                Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes(5).Text = "CLIM:  " & binval(Mid(traameA0, 42, 2), 6)
                Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes(6).Text = "BVA:  " & binval(Mid(traameA0, 42, 2), 7)
                Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes(7).Text = "ABS:  " & binval(Mid(traameA0, 42, 2), 8)

                Form2.TREE_OBD.Nodes(1).Nodes(3).Text = "Pannes fugitive 2:" & Mid(traameA0, 45, 2)
                Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes(0).Text = "VS:  " & binval(Mid(traameA0, 45, 2), 1)
                Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes(1).Text = "PMH:  " & binval(Mid(traameA0, 45, 2), 2)
                Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes(2).Text = "PMH:  " & binval(Mid(traameA0, 45, 2), 3)
                Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes(3).Text = "ABS ROUE:  " & binval(Mid(traameA0, 45, 2), 4)
                Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes(4).Text = "CODE:  " & binval(Mid(traameA0, 45, 2), 5)
                Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes(5).Text = "CLIM:  " & binval(Mid(traameA0, 45, 2), 6)
                Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes(6).Text = "BVA:  " & binval(Mid(traameA0, 45, 2), 7)
                Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes(7).Text = "ABS:  " & binval(Mid(traameA0, 45, 2), 8)

                Form2.TREE_OBD.Nodes(1).Nodes(4).Text = "Pannes permanente 3:" & Mid(traameA0, 48, 2)
                Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes(0).Text = "LAMBDA 1:" & binval(Mid(traameA0, 48, 2), 1)
                Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes(1).Text = "LAMBDA 2:" & binval(Mid(traameA0, 48, 2), 2)
                Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes(2).Text = "EGR:" & binval(Mid(traameA0, 48, 2), 3)
                Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes(3).Text = "CLIM PRES:" & binval(Mid(traameA0, 48, 2), 4)
                Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes(4).Text = "MASS:" & binval(Mid(traameA0, 48, 2), 5)
                Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes(5).Text = "MAP:" & binval(Mid(traameA0, 48, 2), 6)
                Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes(6).Text = "GPL:" & binval(Mid(traameA0, 48, 2), 7)
                Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes(7).Text = "-" & binval(Mid(traameA0, 48, 2), 8)

                Form2.TREE_OBD.Nodes(1).Nodes(5).Text = "Pannes fugitive 3:" & Mid(traameA0, 51, 2)
                Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes(0).Text = "LAMBDA 1:" & binval(Mid(traameA0, 51, 2), 1)
                Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes(1).Text = "LAMBDA 2:" & binval(Mid(traameA0, 51, 2), 2)
                Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes(2).Text = "EGR:" & binval(Mid(traameA0, 51, 2), 3)
                Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes(3).Text = "CLIM PRES:" & binval(Mid(traameA0, 51, 2), 4)
                Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes(4).Text = "MASS:" & binval(Mid(traameA0, 51, 2), 5)
                Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes(5).Text = "MAP:" & binval(Mid(traameA0, 51, 2), 6)
                Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes(6).Text = "GPL:" & binval(Mid(traameA0, 51, 2), 7)
                Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes(7).Text = "-" & binval(Mid(traameA0, 51, 2), 8)

                ' These binary strings are the only link between the 21A0 frame and the lamp
                ' fields below. They are set only when the frame passed the length test; otherwise
                ' the "00" defaults remain.
                Hex_val1 = HexToBin(Mid(traameA0, 36, 2))
                Hex_val2 = HexToBin(Mid(traameA0, 39, 2))
                Hex_val3 = HexToBin(Mid(traameA0, 42, 2))
                Hex_val4 = HexToBin(Mid(traameA0, 45, 2))
                Hex_val5 = HexToBin(Mid(traameA0, 48, 2))
                Hex_val6 = HexToBin(Mid(traameA0, 51, 2))

            End If

            ' No length test applies here. An empty frame leaves the header as the bare label, and
            ' this routine never updates the child nodes built under 21A1, 21A2 and 21A4.
            Form2.TREE_OBD.Nodes(2).Text = "Trame 21A1:" & traameA1             ' Injec + t petr + pres

            Form2.TREE_OBD.Nodes(3).Text = "Trame 21A2:" & traameA2             ' Etat 1,2 + VS

            Form2.TREE_OBD.Nodes(4).Text = "Trame 21A3:" & traameA3

            Form2.TREE_OBD.Nodes(5).Text = "Trame 21A4:" & traameA4             ' Relais

            Form2.TREE_OBD.Nodes(6).Text = "Trame 21A5:" & traameA5

            Form2.TREE_OBD.Nodes(7).Text = "Trame 21A6:" & traameA6             ' VS + Parametres Moteur

            Form2.TREE_OBD.Nodes(8).Text = "Trame 21A7:" & traameA7

            Form2.TREE_OBD.Nodes(9).Text = "Trame 21A8:" & traameA8

            Form2.TREE_OBD.Nodes(12).Text = "Trame 21AB:" & traameAb            ' rpm 2 lambda

            Form2.TREE_OBD.Nodes(13).Text = "Trame 21AC:" & traameaC

            Form2.TREE_OBD.Nodes(14).Text = "Trame 21AD:" & traameaD

            Form2.TREE_OBD.Nodes(15).Text = "Trame 21AE:" & traameaE

            Form2.TREE_OBD.Nodes(16).Text = "Trame 21AF:" & traameaF

            ' The 27-1 and 27-2 branches assign the same values to every lamp field. Each field
            ' gets a literal "0" or "1", or one character of a Hex_val string.
            If Form2.ComboBox1.Text = "27-1" Then

                Form2.L1G = "0"
                Form2.L1D = "1"
                Form2.L2G = Mid(Hex_val7, 3, 1)   '  absence debit rampe
                Form2.L2D = Mid(Hex_val3, 5, 1)  '  Abs Def Inj
                Form2.L3G = Mid(Hex_val1, 6, 1)  '  Def ext Inj
                Form2.L3D = Mid(Hex_val5, 1, 1)  '  Dem Alm Anit
                Form2.L4G = Mid(Hex_val1, 5, 1)  '  Toxic Ox Cip 1
                Form2.L4D = Mid(Hex_val3, 1, 1)  '  Abs Def Surp
                Form2.L5G = Mid(Hex_val1, 3, 1)
                Form2.L5D = "0"
                Form2.L6G = Mid(Hex_val1, 6, 1)  '  Alt Cip 1
                Form2.L6D = Mid(Hex_val1, 4, 1)  '  CIP 1
                Form2.L7G = Mid(Hex_val1, 8, 1)
                Form2.L7D = "0"
                Form2.L8G = "0"
                Form2.L8D = "0"
                Form2.L9G = "0"
                Form2.L9D = "0"
                Form2.L10G = "0"
                Form2.L10D = "0"
                Form2.L11G = "0"
                Form2.L11D = Mid(Hex_val1, 7, 1)   '  Surchauffe moteur
                Form2.L12G = "0"
                Form2.L12D = "0"
                Form2.L13G = "0"
                Form2.L13D = "0"
                Form2.L14G = "0"
                Form2.L14D = "0"
                Form2.L15G = "0"
                Form2.L15D = Mid(Hex_val5, 3, 1)   '  Abs Def Inj 4
                Form2.L16G = "0"
                Form2.L16D = "0"
                Form2.L17G = "0"
                Form2.L17D = "0"
                Form2.L18G = "0"
                Form2.L18D = "0"
                Form2.L19G = "0"
                Form2.L19D = "0"
                Form2.L20G = "0"
                Form2.L20D = Mid(Hex_val7, 2, 1)   '  Abs Def Inj 3

            End If

            If Form2.ComboBox1.Text = "27-2" Then

                Form2.L1G = "0"
                Form2.L1D = "1"
                Form2.L2G = Mid(Hex_val7, 3, 1)    '  absence debit rampe
                Form2.L2D = Mid(Hex_val3, 5, 1)  '  Abs Def Inj
                Form2.L3G = Mid(Hex_val1, 6, 1)  '  Def ext Inj
                Form2.L3D = Mid(Hex_val5, 1, 1)  '  Dem Alm Anit
                Form2.L4G = Mid(Hex_val1, 5, 1)  '  Toxic Ox Cip 1
                Form2.L4D = Mid(Hex_val3, 1, 1)  '  Abs Def Surp
                Form2.L5G = Mid(Hex_val1, 3, 1)
                Form2.L5D = "0"
                Form2.L6G = Mid(Hex_val1, 6, 1)  '  Alt Cip 1
                Form2.L6D = Mid(Hex_val1, 4, 1)  '  CIP 1
                Form2.L7G = Mid(Hex_val1, 8, 1)
                Form2.L7D = "0"
                Form2.L8G = "0"
                Form2.L8D = "0"
                Form2.L9G = "0"
                Form2.L9D = "0"
                Form2.L10G = "0"
                Form2.L10D = "0"
                Form2.L11G = "0"
                Form2.L11D = Mid(Hex_val1, 7, 1)   '  Surchauffe moteur
                Form2.L12G = "0"
                Form2.L12D = "0"
                Form2.L13G = "0"
                Form2.L13D = "0"
                Form2.L14G = "0"
                Form2.L14D = "0"
                Form2.L15G = "0"
                Form2.L15D = Mid(Hex_val5, 3, 1)   '  Abs Def Inj 4
                Form2.L16G = "0"
                Form2.L16D = "0"
                Form2.L17G = "0"
                Form2.L17D = "0"
                Form2.L18G = "0"
                Form2.L18D = "0"
                Form2.L19G = "0"
                Form2.L19D = "0"
                Form2.L20G = "0"
                Form2.L20D = Mid(Hex_val7, 2, 1)   ' Abs Def INJ

            End If

        End If
    End Sub

    ''' <summary>
    ''' Handles one key code from Form2.key_c per call. Each recognised code beeps, sets key_c to a
    ''' single space so the same code is not acted on again, and then either changes the sheet in
    ''' ComboBox1 or sends a command through SENDKEY. The blocks are plain Ifs rather than ElseIf,
    ''' but because key_c is cleared after the first match, no later block can match in the same
    ''' call. Codes not listed here stay in key_c unchanged.
    ''' </summary>
    Sub key_fiche_27()

        ' Selection Fiche 27
        If Form2.key_c = "G01*" Then
            ' G01* and G02* only change ComboBox1. That value picks the lamp branch in
            ' Fill_Fiche_27_S, and both fill routines run only for these two values.
            Beep()
            Form2.key_c = " "
            Form2.ComboBox1.Text = "27-1"

        End If
        If Form2.key_c = "G02*" Then
            Beep()
            Form2.key_c = " "
            Form2.ComboBox1.Text = "27-2"

        End If

        ' CONTROLE ACTIONNEUR
        If Form2.key_c = "G10*" Then
            Beep()
            Form2.key_c = " "
            ' The second SENDKEY argument matches the number of byte pairs in the string: three
            ' for "61 xx 01" and one for "45". In the actuator commands the first and last bytes
            ' stay 61 and 01, and the middle byte picks the actuator named in each block's
            ' comment.
            SENDKEY("61 00 01", 3)
        End If

        If Form2.key_c = "G11*" Then
            ' Ventilateur 1
            Beep()
            Form2.key_c = " "
            SENDKEY("61 01 01", 3)
        End If

        If Form2.key_c = "G12*" Then
            ' Ventilateur 2
            Beep()
            Form2.key_c = " "
            SENDKEY("61 02 01", 3)
        End If

        If Form2.key_c = "G14*" Then
            ' Clim
            Beep()
            Form2.key_c = " "
            SENDKEY("61 03 01", 3)
        End If

        If Form2.key_c = "G16*" Then
            ' Bobine + injecteur
            Beep()
            Form2.key_c = " "
            SENDKEY("61 06 01", 3)
        End If

        If Form2.key_c = "G17*" Then
            ' RCO
            Beep()
            Form2.key_c = " "
            SENDKEY("61 07 01", 3)
        End If

        ' This block matches only the exact string "G21*1*", which has a different pattern from
        ' the single-asterisk codes around it.
        If Form2.key_c = "G21*1*" Then
            ' EGR
            Beep()
            Form2.key_c = " "
            SENDKEY("61 11 01", 3)
        End If

        If Form2.key_c = "G22*" Then
            ' AVC
            Beep()
            Form2.key_c = " "
            SENDKEY("61 12 01", 3)
        End If

        If Form2.key_c = "G23*" Then
            ' ETAT ADDITIF
            Beep()
            Form2.key_c = " "
            SENDKEY("61 05 01", 3)
        End If

        If Form2.key_c = "G24*" Then
            ' CANSTER
            Beep()
            Form2.key_c = " "
            SENDKEY("61 21 01", 3)
        End If

        If Form2.key_c = "G31*" Then
            ' POMPE CARBU
            Beep()
            Form2.key_c = " "
            SENDKEY("61 10 01", 3)
        End If

        ' Effacement memoire
        If Form2.key_c = "G60*" Then
            Beep()
            Form2.key_c = " "
            ' Sends the single byte 45, the code listed as Effacement EEPROM in Grid_OBD_Op.
            SENDKEY("45", 1)
        End If

        ' Fin de Program
        If Form2.key_c = "G70" Then
            ' G70 only beeps and clears key_c; no command is sent.
            Beep()
            Form2.key_c = " "
        End If


    End Sub

End Module
