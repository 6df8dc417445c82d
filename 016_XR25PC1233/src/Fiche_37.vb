' Drives one diagnostic page for the module at address 04 over a 10400 line. Init_Fiche_37 runs
' the connection handshake, Tree_Fiche_37 builds the label tree and grid, and Fill_Fiche_37_F
' reads three frames and rewrites the tree labels. Fill reaches tree nodes by fixed index, so
' Tree_Fiche_37 must first run on an empty TREE_OBD: its three header nodes take indices 0 to 2
' and the frame branches take 3, 4 and 5. All shared state lives in Form2 controls and
' module-level variables such as TRAME_ID, TRAME_21C2 and TRAME_3153.
Imports System.Threading.Thread

Module Fiche_37
    Public Sub Init_Fiche_37()
        ' Affected tempos 
        '=================
        Form2.Timer4A.Interval = 2000    ' tempo for ID
        Form2.Timer5A.Interval = 4000   ' tempo for FLASH ,ID etc
        ' Timer1 and Timer2 stay off for the whole handshake below and are switched back on only
        ' after the identification frame has been read.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False



        '=================
        ' Inits for protocol
        '=================
        word1 = init_a("04")
        ' Opens the session at 10400 with address "04", passing the value that init_a built for
        ' that address.
        Call dialog(10400, "04", word1)
        Call Sleep(300)
        Call wait_00()
        ' The reply read up to the "> " prompt is kept in keywords and later shown in TextBox_Kw.
        keywords = read_line_obd2("> ")
        Call Sleep(50)
        txbyte = &HFB
        ' Sends exactly one byte, 0xFB, and the next line logs it in the dialog box so the
        ' exchange trace shows what was sent.
        FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
        Call Sleep(50)
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + vbNewLine + " T KW2\ 0xFB"
        read_line_obd2("> ")
        Call Sleep(50)
        ' Only after this identification read are all four timers re-enabled.
        idcom = read_trame_id()
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        '==================
        Form2.TextBox_Ad.Text = "04"
        Form2.TextBox_Kw.Text = keywords


    End Sub

    Public Sub Tree_Fiche_37()
        ' These three header nodes fill indices 0 to 2. Their keyword texts are fixed here and are
        ' not taken from the keywords read in Init_Fiche_37.
        Form2.TREE_OBD.Nodes.Add("Addres: 04")
        Form2.TREE_OBD.Nodes.Add("Keyword1: F1")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 04")


        ' Becomes node 3. Fill_Fiche_37_F rewrites children 2 to 9, while children 0 and 1 keep
        ' these labels.
        Form2.TREE_OBD.Nodes.Add("Trame 2180:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("TR_ID_EPS_OK:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification command 80:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Code MPR:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Diagnostic identification code:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Code ITG:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Hardware No:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Software No:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU version No:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration No:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Reserve:")
        ' Fill_Fiche_37_F never touches Grid_OBD_ID, so the "-" placeholders stay as they are. Row
        ' numbers restart at 0 for each frame's block.
        Form2.Grid_OBD_ID.Rows.Add(New String() {"0", "TR_ID_EPS_OK", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"1", "Identification command 80", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"2", "Code MPR", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"3", "Diagnostic identification code", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"4", "Code ITG", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"5", "Hardware No", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"6", "Software No", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"7", "ECU version No", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"8", "Calibration No", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"9", "Reserve", "-", "-"})

        ' Becomes node 4. Its eight children match the eight bytes decoded from TRAME_21C2.
        Form2.TREE_OBD.Nodes.Add("Trame 21C2:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Supply voltage:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Torque sensor:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Motor assistance torque:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Vehicle speed:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Engine rate:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Fault indicator state:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Steering wheel angle:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Consigned power:") ' for Af only

        ' Appended after the ten 2180 rows, so the grid holds 18 rows whose first column runs 0 to
        ' 9 and then 0 to 7.
        Form2.Grid_OBD_ID.Rows.Add(New String() {"0", "Supply voltage:", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"1", "Torque sensor:", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"2", "Motor assistance torque:", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"3", "Vehicle speed:", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"4", "Engine rate:", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"5", "Fault indicator state:", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"6", "Steering wheel angle:", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"7", "Consigned power:", "-", "-"}) ' for Af only



        ' Becomes node 5. No grid rows are added for this frame.
        Form2.TREE_OBD.Nodes.Add("Trame 21C5:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Year manufacturing:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Month manufacturing:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Day manufacturing:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Year after sales intervention:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Month after sales intervention:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Day after sales intervention:")

    End Sub
    ''' <summary>
    ''' Each frame is decoded only when its reply is longer than 10 characters (57 for 21C2). A short or empty
    ''' reply leaves that branch's previous labels on screen.
    ''' </summary>
    Public Sub Fill_Fiche_37_F()
        Form2.TextBox_Bd.Text = "10400,N,8,1"

        ' Fields are cut by 1-based Mid offsets with one separator character between them. For
        ' example, Code MPR covers characters 36 to 40, character 41 is skipped, and the
        ' diagnostic code starts at 42.
        TRAME_ID = read_trame_id_042180()


        If Len(TRAME_ID) > 10 Then
            ' The node 3 header shows the whole raw reply, and each child below shows a text slice
            ' as read, without numeric conversion.
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180: (identification) " + TRAME_ID
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Code MPR:  " + Mid(TRAME_ID, 36, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Diagnostic identification code:  " + Mid(TRAME_ID, 42, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Code ITG:  " + Mid(TRAME_ID, 45, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Hardware No:  " + Mid(TRAME_ID, 54, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Software No:  " + Mid(TRAME_ID, 69, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "ECU version No:  " + Mid(TRAME_ID, 75, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Calibration No:  " + Mid(TRAME_ID, 81, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "Reserve:  " + Mid(TRAME_ID, 84, 8)
        End If
        ' Bytes in this reply are two hex digits every three characters, from 36 to 57. The last
        ' pair needs 58 characters, which is what the length test ensures.
        TRAME_21C2 = read_trame_0421C2()

        If Len(TRAME_21C2) > 57 Then

            Form2.TREE_OBD.Nodes(4).Text = "Trame 21C2:"
            ' Each pair is read as hex and scaled, and "#00.0" gives at least two integer digits
            ' and one decimal. For example, "64" gives 100 * 0.118 = 11.8, and "32" gives 5.9,
            ' shown as "05.9".
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Supply voltage:  " + Format(CDec("&h" + Mid(TRAME_21C2, 36, 2)) * 0.118, "#00.0")
            ' The offset lets the value go negative. For example, "00" gives -19.6, and "80" gives
            ' 128 * 0.153 - 19.6 = -0.016.
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Torque sensor:  " + Format(CDec("&h" + Mid(TRAME_21C2, 39, 2)) * 0.153 - 19.6, "#00.0")
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Motor assistance torque:  " + Format(CDec("&h" + Mid(TRAME_21C2, 42, 2)) * 0.225, "#00.0")
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "Vehicle speed:  " + Format(CDec("&h" + Mid(TRAME_21C2, 45, 2)) * 1, "#00.0")
            ' For example, "2D" is 45, so the label reads 45 * 20 = "900.0".
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "Engine rate:  " + Format(CDec("&h" + Mid(TRAME_21C2, 48, 2)) * 20, "#00.0")
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "Fault indicator state:  " + Format(CDec("&h" + Mid(TRAME_21C2, 51, 2)) * 1, "#00.0")
            ' Centred on 128: "80" gives 128 * 3 - 384 = 0, shown as "00.0", and "00" gives -384.
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "Steering wheel angle:  " + Format((CDec("&h" + Mid(TRAME_21C2, 54, 2)) * 3) - 384, "#00.0")
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "Consigned power:  " + Format(CDec("&h" + Mid(TRAME_21C2, 57, 2)) * 0.225, "#00.0")

        End If
        ' Date fields are two characters every three, from 36 to 51, shown as raw text without
        ' conversion.
        TRAME_21C5 = read_trame_0421C5()

        If Len(TRAME_21C5) > 10 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 21C5:" + TRAME_21C5

            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "Year manufacturing:  " + Mid(TRAME_21C5, 36, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "Month manufacturing:  " + Mid(TRAME_21C5, 39, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "Day manufacturing:  " + Mid(TRAME_21C5, 42, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "Year after sales intervention:  " + Mid(TRAME_21C5, 45, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Text = "Month after sales intervention:  " + Mid(TRAME_21C5, 48, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Text = "Day after sales intervention:  " + Mid(TRAME_21C5, 51, 2)
        End If
        '' Etat defaut coded 3 bytes
        Form2.L1G = "1"
        Form2.L1D = "1"

        Form2.L2G = "1"
        Form2.L2D = "0"

        Form2.L3G = "1"
        Form2.L3D = "0"

        Form2.L4G = "1" '' defaut_IMPOSSIBLE_CALIBRATION_NVM (bin) 
        Form2.L4D = "0" ''(act_moteur)

        Form2.L5G = "1" '' no steering wheel sensor  :defaut_absence_capteur_angle_volant
        Form2.L5D = "0"

        Form2.L6G = "1"
        Form2.L6D = "0"
        ''2
        Form2.L7G = "0"
        Form2.L7D = "0"

        Form2.L8G = "0"
        Form2.L8D = "0"

        Form2.L9G = "1"
        Form2.L9D = "0"
        ''3
        Form2.L10G = "1"
        Form2.L10D = "0"

        Form2.L11G = "0"
        ' TRAME_3153 is not read by this sub, so these flags use whatever value it currently
        ' holds. binval receives a two-character slice starting at 24, 27 or 30, plus a position
        ' number.
        Form2.L11D = binval(Mid(TRAME_3153, 27, 2), 2) ' EPSAF_Defaut

        Form2.L12G = "0"
        Form2.L12D = binval(Mid(TRAME_3153, 24, 2), 8) ''SteeringweelAngleNoDefault

        Form2.L13G = "0"
        Form2.L13D = binval(Mid(TRAME_3153, 24, 2), 5) ' defaut_etage_puissance_surcharge
        ''4
        Form2.L14G = "0"
        Form2.L14D = "0"

        Form2.L15G = "0"
        Form2.L15D = "0"

        Form2.L16G = "0"
        Form2.L16D = "0"

        Form2.L17G = "0"
        Form2.L17D = binval(Mid(TRAME_3153, 24, 2), 6) ' Defaut_calibration_EEPROM (bin)
        ''5
        Form2.L18G = binval(Mid(TRAME_3153, 30, 2), 5) ' LIMITED_TORQUE_LOOKUP_REQUEST (bin)
        Form2.L18D = "0"

        Form2.L19G = binval(Mid(TRAME_3153, 30, 2), 6)
        Form2.L19D = "0"

        Form2.L20G = "0"
        Form2.L20D = binval(Mid(TRAME_3153, 30, 2), 2)

    End Sub
End Module
