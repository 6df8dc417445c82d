' Connects to the engine ECU at address 7A over a 10400-baud link, then uses the returned keywords
' to decide whether to send a follow-up 0x70 byte and read the frame IDs, and finally starts the
' form's timers. Fill_Fiche_65_F turns two hex-text response frames (21 A9 and 21 AA) into scaled
' readings for tree nodes 10 and 11 and the grid. It also sets the banner's left/right flag pairs
' from fields of three more frames. Tree_Fiche_65 hands off to shared tree and grid setup, and
' Fill_Fiche_65_F writes to those tree nodes and grid rows by fixed index.
Imports System.Threading
Imports System.Threading.Thread
Module Fiche_65
    Sub Init_Fiche_65()
        '-----------------------------------------Init Window
        Form2.Timer4A.Interval = 2000 'VSS
        Form2.Timer5A.Interval = 4000 'MM 80 160 3EA 42A 5A8 5C0 C0 224 229 22A 22B
        '-----------------------------------------Init ECU
        word1 = init_a("7A")
        dialog(10400, "7A", word1)
        threading.Thread.Sleep(300)
        wait_00()
        threading.Thread.Sleep(50)
        keywords = read_line_obd2("> ")
        ' Each byte in the response text takes three characters ("XX "), so positions 9 and 12 are
        ' neighbouring bytes; the check accepts D0 8F whether or not one extra byte comes before
        ' it.
        If Mid$(keywords, 9, 5) = "D0 8F" Or Mid$(keywords, 12, 5) = "D0 8F" Then 'preparation trame 6xx
            threading.Thread.Sleep(50)
            txbyte = &H70
            ' Sends the single byte 0x70, then waits 100 ms before echoing it to the dialog log
            ' and reading the reply up to the "> " prompt.
            FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
            threading.Thread.Sleep(100)
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + ControlChars.CrLf + " T KW2\ 0x70"
            read_line_obd2("> ")
            Form2.ComboBox_Soft.Text = "Sirius 32"
            threading.Thread.Sleep(50)
            read_trame_id()
        End If
        ' The timers start whether or not the keyword match succeeded; only the Sirius 32 label
        ' and the frame-ID read depend on it.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.TextBox_Ad.Text = "7A"
        ' Shows the raw keyword text even when it matched neither position.
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "10400,N,8,1"
    End Sub
    Sub Tree_Fiche_65()
        ' Fill_Fiche_65_F writes the nodes and rows of the Sirius 32 sheet, so this is its tree.
        Tree_Fiche_27_Sirius()
        datagrid()
    End Sub
    Sub Fill_Fiche_65_F()
        'KKP  21 A9
        TRAME_A9 = Mid(read_trame_A9, 36, 78)
        'CE    21 AA
        TRAME_AA = Mid(read_trame_AA, 36, 66)
        ' The longest field read below starts at 40, so a shorter reply skips the block and leaves
        ' the previous values on screen.
        If Len(TRAME_A9) > 50 Then
            ' The frame box is cleared only here, so if A9 is too short, the AA line below is
            ' appended to the old contents.
            Form2.TextBox_Frame.Text = ""
            Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + "TRAME_A9:  " + read_trame_A9() + ControlChars.CrLf
            ' Example: byte 0x64 = 100 gives 100*3.7+103 = 473, shown as "0473".
            key_01 = Format((Convert.ToDouble(CDec("&h" & Mid(TRAME_A9, 10, 2)))) * 3.7 + 103, "#0000") 'MAP:(mbar)
            ' 0x80 = 128 gives 128*0.625-40 = 40 °C; the same scale is used for MAT on the next
            ' line.
            key_02 = Format((Convert.ToDouble(CDec("&h" & Mid(TRAME_A9, 16, 2)))) * 0.625 - 40, "#000") 'ECT:(C°)
            key_03 = Format((Convert.ToDouble(CDec("&h" & Mid(TRAME_A9, 19, 2)))) * 0.625 - 40, "#000") 'MAT:(MAT°)
            ' 0x80 gives 128*0.0312+8 = 11.99, shown as "12.0".
            key_04 = Format((Convert.ToDouble(CDec("&h" & Mid(TRAME_A9, 7, 2)))) * 0.0312 + 8, "#00.0")  'Vbat:(VoltV)
            key_05 = Format((Convert.ToDouble(CDec("&h" & Mid(TRAME_A9, 22, 2)))) * 9.7, "#0000") ' LAMBDA UP:(V mv) lsu 4.9 range (0-5V)
            ' Two bytes are joined as high then low, skipping the separating space: "0B" and "B8"
            ' give &h0BB8 = 3000.
            key_06 = Format(CDec("&h" & Mid(TRAME_A9, 1, 2) + Mid(TRAME_A9, 4, 2)), "#0000") 'RPM
            key_13 = Format(CDec("&h" & Mid(TRAME_A9, 37, 2)), "#000")                        'FLAG CONTACT
            ' This is an inverse scale: 0x00 gives 1043 and 0xFF gives 1043-943.5, which rounds to
            ' "0100".
            key_16 = Format((Convert.ToDouble(CDec("&h" & Mid(TRAME_A9, 34, 2)))) * -3.7 + 1043, "#0000") 'DEPRESSION:(mbar)

            key_17 = Format(CDec("&h" & Mid(TRAME_A9, 13, 2)), "#000")                         'TPS
            key_18 = Format(CDec("&h" & Mid(TRAME_A9, 28, 2)), "#000")                        'VITESSE
            key_51 = Format(CDec("&h" & Mid(TRAME_A9, 40, 2)), "#000")                        ' AVC
            '------------------------------------------------Display TREE
            Form2.TREE_OBD.Nodes(10).Text = "Trame 21A9:" + read_trame_A9()

            Form2.TREE_OBD.Nodes(10).Nodes(0).Text = "RPM:   " + key_06
            Form2.TREE_OBD.Nodes(10).Nodes(1).Text = "VBAT: (V)   " + key_04
            Form2.TREE_OBD.Nodes(10).Nodes(2).Text = "MAP: (mB)   " + key_01
            Form2.TREE_OBD.Nodes(10).Nodes(3).Text = "THROTTLE: (Pos)   " + key_17
            Form2.TREE_OBD.Nodes(10).Nodes(4).Text = "ECT: (°C)   " + key_02
            Form2.TREE_OBD.Nodes(10).Nodes(5).Text = "IAT: (°C)   " + key_03

            Form2.TREE_OBD.Nodes(10).Nodes(6).Text = "LAMBDA 1: (mV)   " + key_05
            Form2.TREE_OBD.Nodes(10).Nodes(7).Text = "LAMBDA 2: (mV)   " + Format((Convert.ToDouble(CDec("&h" & Mid(TRAME_A9, 25, 2)))) * 9.7, "#0000") 'LAMBDA DOWN:(V mv) lsu 4.9 range (0-5V)
            Form2.TREE_OBD.Nodes(10).Nodes(8).Text = "VS: (km/h)   " + key_18
            Form2.TREE_OBD.Nodes(10).Nodes(9).Text = "STAT: (pos)   " + Format(CDec("&h" & Mid(TRAME_A9, 31, 2)), "#000") 'position traction
            Form2.TREE_OBD.Nodes(10).Nodes(10).Text = "AAP: (mB)   " + key_16
            Form2.TREE_OBD.Nodes(10).Nodes(11).Text = "CLIQ: (val)   " + key_13

            Form2.TREE_OBD.Nodes(10).Nodes(12).Text = "AVC: (°)   " + key_51
            '------------------------------------------------Display Grid
            Form2.Grid_OBD_PL.Rows(0).Cells(2).Value = key_01
            Form2.Grid_OBD_PL.Rows(1).Cells(2).Value = key_02
            Form2.Grid_OBD_PL.Rows(2).Cells(2).Value = key_03
            Form2.Grid_OBD_PL.Rows(3).Cells(2).Value = key_04
            Form2.Grid_OBD_PL.Rows(4).Cells(2).Value = key_05
            Form2.Grid_OBD_PL.Rows(5).Cells(2).Value = key_06
            ' Rows shown as "-" have no decoded value on this sheet.
            Form2.Grid_OBD_PL.Rows(6).Cells(2).Value = "-"
            ' key_12 is set only in the TRAME_AA block below, which writes this cell again once the
            ' value is read.
            Form2.Grid_OBD_PL.Rows(7).Cells(2).Value = key_12
            Form2.Grid_OBD_PL.Rows(8).Cells(2).Value = key_13
            Form2.Grid_OBD_PL.Rows(9).Cells(2).Value = "-"
            Form2.Grid_OBD_PL.Rows(10).Cells(2).Value = "-"
            Form2.Grid_OBD_PL.Rows(11).Cells(2).Value = key_16
            Form2.Grid_OBD_PL.Rows(12).Cells(2).Value = key_17
            Form2.Grid_OBD_PL.Rows(13).Cells(2).Value = key_18
            '------------------------------------------------
        End If
        ' The last field read is at 34-35, so at least 35 characters are needed, which is exactly
        ' what > 34 checks.
        If Len(TRAME_AA) > 34 Then
            Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + "TRAME_AA:  " + read_trame_AA() + ControlChars.CrLf
            ' Two bytes joined high/low times 0.004: 0x0FA0 = 4000 gives "016.00".
            key_50 = Format((Convert.ToDouble(CDec("&h" & Mid(TRAME_AA, 16, 2) + Mid(TRAME_AA, 19, 2)))) * 0.004, "#000.00")  'Injection
            key_12 = Format(CDec("&h" & Mid(TRAME_AA, 7, 2)), "#000")                         'LAMBDA CORRECTION
            Form2.Grid_OBD_PL.Rows(7).Cells(2).Value = key_12
            '------------------------------------------------Display TREE
            Form2.TREE_OBD.Nodes(11).Text = "Trame 21AA:" + read_trame_AA()
            ' This RPM is decoded again from the AA frame and goes only to the tree, not to
            ' key_06.
            Form2.TREE_OBD.Nodes(11).Nodes(0).Text = "RPM:   " + Format(CDec("&h" & Mid(TRAME_AA, 1, 2) + Mid(TRAME_AA, 4, 2)), "#0000") 'RPM
            Form2.TREE_OBD.Nodes(11).Nodes(1).Text = "RR:   " + key_12
            Form2.TREE_OBD.Nodes(11).Nodes(2).Text = "RR OFS:   " + Format(CDec("&h" & Mid(TRAME_AA, 10, 2)), "#000")
            Form2.TREE_OBD.Nodes(11).Nodes(3).Text = "RR GAIN:   " + Format(CDec("&h" & Mid(TRAME_AA, 13, 2)), "#000")
            Form2.TREE_OBD.Nodes(11).Nodes(4).Text = "INJ:   " + key_50
            Form2.TREE_OBD.Nodes(11).Nodes(5).Text = "AVC:   " + Format(CDec("&h" & Mid(TRAME_AA, 22, 2)), "#000")
            Form2.TREE_OBD.Nodes(11).Nodes(6).Text = "EGR:   " + Format(CDec("&h" & Mid(TRAME_AA, 25, 2)), "#000")
            Form2.TREE_OBD.Nodes(11).Nodes(7).Text = "RCO CAN:   " + Format(CDec("&h" & Mid(TRAME_AA, 28, 2)), "#000")
            ' 0x01F4 = 500 times 0.1 gives "050.00".
            Form2.TREE_OBD.Nodes(11).Nodes(8).Text = "CONS: (l/h)  " + Format((Convert.ToDouble(CDec("&h" & Mid(TRAME_AA, 31, 2) + Mid(TRAME_AA, 34, 2)))) * 0.1, "#000.00")
        End If
        '------------------------------------------------Display Bandeau
        Form2.L1G = "0"
        Form2.L1D = "1"
        ' There is no Else, so L2G is set to "1" only when this field is "0", and otherwise keeps
        ' whatever value it had.
        If binval(Mid(TRAME_3154, 24, 2), 7) = "0" Then Form2.L2G = "1"
        Form2.L2D = binval(Mid(TRAME_3154, 24, 2), 7)
        Form2.L3G = "0"
        Form2.L3D = binval(Mid(TRAME_3154, 24, 2), 8)
        Form2.L4G = "0"
        Form2.L4D = "0"
        Form2.L5G = binval(Mid(TRAME_3153, 27, 2), 8)
        ' This is the only banner field that takes a three-character slice, and the only one read
        ' from TRAME_3152.
        Form2.L5D = binval(Mid(TRAME_3152, 24, 3), 1)
        Form2.L6G = "0"
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = binval(Mid(TRAME_3153, 27, 2), 7)
        Form2.L8G = binval(Mid(TRAME_3153, 27, 2), 5)
        Form2.L8D = binval(Mid(TRAME_3153, 27, 2), 4)
        Form2.L9G = "0"
        ' Same source and index as L2D, so the two flags always match.
        Form2.L9D = binval(Mid(TRAME_3154, 24, 2), 7)
        Form2.L10G = "0"
        Form2.L10D = binval(Mid(TRAME_3153, 24, 2), 2)
        Form2.L11G = "0"
        Form2.L11D = binval(Mid(TRAME_3153, 27, 2), 2)
        Form2.L12G = "0"
        Form2.L12D = binval(Mid(TRAME_3153, 24, 2), 8)
        Form2.L13G = "0"
        Form2.L13D = binval(Mid(TRAME_3153, 24, 2), 5)
        Form2.L14G = "0"
        Form2.L14D = "0"
        Form2.L15G = "0"
        Form2.L15D = "0"

        Form2.L16G = "0"
        Form2.L16D = "0"
        Form2.L17G = "0"
        Form2.L17D = binval(Mid(TRAME_3153, 24, 2), 6)
        Form2.L18G = binval(Mid(TRAME_3153, 30, 2), 5)
        Form2.L18D = "0"
        Form2.L19G = binval(Mid(TRAME_3153, 30, 2), 6)
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = binval(Mid(TRAME_3153, 30, 2), 2)
    End Sub
End Module
