Module Fiche_60

    ''' <summary>
    ''' Opens the session in a fixed order. Timer1 and Timer2 stay off for the whole exchange and
    ''' come back on, together with Timer4A and Timer5A, only after it ends. Between those points
    ''' the link is started for address 7A, the keyword reply is saved, one raw byte is written and
    ''' its reply line read, and the identification frame is requested once.
    ''' </summary>
    Sub Init_Fiche_60()
        ' Init adresse commut/kwint
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' The result of init_a for address 7A goes straight to dialog along with 10400, the same
        ' rate that Fill_Fiche_60_F shows in TextBox_Bd.
        word1 = init_a("7A")
        dialog(10400, "7A", word1)
        ' The 300 ms pause and wait_00 come before read_line_obd2. The text it returns is kept in
        ' keywords and only displayed in TextBox_Kw at the end.
        Threading.Thread.Sleep(300)
        wait_00()
        keywords = read_line_obd2("> ")
        Threading.Thread.Sleep(50)
        Form2.ComboBox_Soft.Text = "Bosch EDC 15"
        Threading.Thread.Sleep(50)
        ' 0x70 is written as a single raw byte through FT_Write_Bytes on FT_Handle, outside
        ' dialog. The write is logged in TextBox_Dialog on a new line (CR LF) under the label KW2.
        txbyte = &H70
        FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
        Threading.Thread.Sleep(50)
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & Chr(13) & Chr(10) & " T KW2" & "\" & " 0x70"
        ' The return value of this read is dropped; it takes the line that follows the 0x70 byte
        ' before read_trame_id runs.
        read_line_obd2("> ")
        Threading.Thread.Sleep(50)
        ' The identification reply is requested here but not kept; Fill_Fiche_60_F calls
        ' read_trame_id again and decodes that reply.
        read_trame_id()
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        ' TextBox_Ad shows the same fixed address passed to init_a and dialog, and TextBox_Kw
        ' shows the text saved from the first reply.
        Form2.TextBox_Ad.Text = "7A"
        Form2.TextBox_Kw.Text = keywords
    End Sub
    ''' <summary>
    ''' Builds the tree in a fixed order because every later access uses positional indices.
    ''' Top-level nodes 0 to 2 hold the address and keyword labels, and node 3 is frame 2180. Each
    ''' later Trame node takes the next index in the order added, ending with 21C7 at 25. Nothing
    ''' here clears TREE_OBD, so the indices only line up when it is empty on entry. Adding,
    ''' removing or reordering a node shifts every index after it, both here and in Fill_Fiche_60_F.
    ''' </summary>
    Sub Tree_Fiche_60()

        Form2.TREE_OBD.Nodes.Add("Addres: " & "7A")
        Form2.TREE_OBD.Nodes.Add("Keyword1: " & "DO")
        Form2.TREE_OBD.Nodes.Add("Keyword1: " & "8F")
        Form2.TREE_OBD.Nodes.Add("Trame 2180:")
        ' Children 0 to 6 of node 3 are overwritten by Fill_Fiche_60_F with fields cut from the
        ' identification reply.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Diag:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nombre cylindres:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Type EGR:")

        ' 2181************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 2181:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("VIN:")

        ' 2182************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 2182:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Message MUX MSB:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Message MUX LSB:")
        ' Bus off status is child 2 of node 5 because MUX MSB and LSB were added first, which is
        ' why its three sub-entries go to Nodes(5).Nodes(2).
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Bus off status:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Bus off:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Bus off confirme:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Compteur erreur off:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Bus mute status:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Bus mute:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Bus mute confirme:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Compteur erreur mute:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Compteur INJ:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ABS status:")
        ' ABS status is child 5, after Bus off at 2, Bus mute at 3 and Compteur INJ at 4.
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("ABS absent:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("ABS absent confirme:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("Compteur abs absent:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Compteur TDB:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Compteur UCH:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Compteur Airbag:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Compteur Verrou:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ACC status:")
        ' ACC status is child 10 because entries 6 to 9 are the TDB, UCH, Airbag and Verrou
        ' counters; CLIM and BVA follow at 11 and 12.
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("ACC absent:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("ACC absent confirme:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("Compteur ACC absent:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("CLIM status:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("CLIM absent:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("CLIM absent confirme:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("Compteur CLIM absent:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("BVA status:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("BVA absent:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("BVA absent confirme:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Compteur BVA absent:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Compteur UCC:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Compteur SYP:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Compteur GPL:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Compteur Parking:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Compteur SWA:")

        ' 21A0************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21A0:")
        ' 21A0 is node 6. 21A5 to 21A8 follow at 7 to 10, and the last three of those get no
        ' children.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Nombres de pannes memorisé:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("KM avec MIL:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("KM")

        ' 21A5************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21A5:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboSDGZ:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboSIWZ:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboSUBT:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboSUC1:")

        ' 21A6************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21A6:")

        ' 21A7************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21A7:")

        ' 21A8************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21A8:")

        ' 21A9************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21A9:")
        ' 21A9 is node 11. Fill_Fiche_60_F writes values into children 0, 1 and 8 and resets the
        ' other labels on each pass.
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Temperature eau:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Temperature air:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Temperature carburant:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Pression atmospherique:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Pression suralimentation:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Pression carburant:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Debit air frais:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Tension recopie EGR:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Tension batterie:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Tension capteurs 1:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Tension capteurs 2:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Status 1:")
        ' Status 1 is child 11 of node 11 and gets eight entries. Status 2, at child 12, also gets
        ' eight, some with only a dash label.
        Form2.TREE_OBD.Nodes(11).Nodes(11).Nodes.Add("Marche arriere:")
        Form2.TREE_OBD.Nodes(11).Nodes(11).Nodes.Add("Retour prepost chauffage:")
        Form2.TREE_OBD.Nodes(11).Nodes(11).Nodes.Add("Presence eau dans gazoil:")
        Form2.TREE_OBD.Nodes(11).Nodes(11).Nodes.Add("Pare brise chauffant:")
        Form2.TREE_OBD.Nodes(11).Nodes(11).Nodes.Add("Embrayage:")
        Form2.TREE_OBD.Nodes(11).Nodes(11).Nodes.Add("Freins redondant:")
        Form2.TREE_OBD.Nodes(11).Nodes(11).Nodes.Add("Freins")
        Form2.TREE_OBD.Nodes(11).Nodes(11).Nodes.Add("+APC:")

        Form2.TREE_OBD.Nodes(11).Nodes.Add("Status 2:")
        Form2.TREE_OBD.Nodes(11).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(11).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(11).Nodes(12).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(11).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(11).Nodes(12).Nodes.Add("Limitation de vitesse:")
        Form2.TREE_OBD.Nodes(11).Nodes(12).Nodes.Add("Regulation de vitesse:")
        Form2.TREE_OBD.Nodes(11).Nodes(12).Nodes.Add("-")
        Form2.TREE_OBD.Nodes(11).Nodes(12).Nodes.Add("-:")

        ' 21AA************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21AA:")
        ' 21AA is node 12. Fill_Fiche_60_F puts engine speed in child 6 and vehicle speed in child
        ' 7.
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Tension piste 1:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Charge piste 1:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Tension piste 2:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Charge piste 2:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Charge utilise:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Consigne ralenti:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Regime moteur:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Vitesse vehicule:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Synchro:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Demande clim:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Tension manette:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Pression freon:")

        ' 21AB************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21AB:")
        ' 21AB to 21B5 take nodes 13 to 23, one index per Trame node in the order added.
        Form2.TREE_OBD.Nodes(13).Nodes.Add("Debit ralenti:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("Debit injecte:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("Ecart pression carburant:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("Ecart debit air:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("Ecart tension recopie EGR:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("Ecart pression sural:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("Debit carburant regule:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("Etat relais chaudaire:")

        ' 21AC************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21AC:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("Etat voyant gravité 1:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("Etat voyant prepost chauffage:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("Etat voyant MIL:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("Etat voyant temperature eau:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("Etat")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("Etat")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("Etat")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("Etat-1")


        ' 21AD************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21AD:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("Etat relais prepost chauffage:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("Etat relais:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("Etat volet admission:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("Etat relais GMV1:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("Etat relais GMV2:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("Etat relais 1 thermoplungeurs:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("Etat relais 2 thermoplungeurs:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("Etat relais 3 thermoplungeurs:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("Etat interdiction clim:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("Etat swirl ou GEPDA:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("Etat voyant gravité 2:")

        ' 21AE************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21AE:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("ano:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("ano:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("ano:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("ano:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("ano:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("ano:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("Application IMA:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("ano:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("ano:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("ano:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("ano:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("eem:")

        ' 21AF************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21AF:")
        Form2.TREE_OBD.Nodes(17).Nodes.Add("Correction ralenti:")
        Form2.TREE_OBD.Nodes(17).Nodes.Add("Correction ralenti:")
        Form2.TREE_OBD.Nodes(17).Nodes.Add("Correction ralenti:")
        Form2.TREE_OBD.Nodes(17).Nodes.Add("Correction debit:")
        Form2.TREE_OBD.Nodes(17).Nodes.Add("Correction debit:")
        Form2.TREE_OBD.Nodes(17).Nodes.Add("Correction debit:")

        ' 21B0************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21B0:")
        Form2.TREE_OBD.Nodes(18).Nodes.Add("IMA par calibrations:")
        Form2.TREE_OBD.Nodes(18).Nodes.Add("anmUC1:")
        Form2.TREE_OBD.Nodes(18).Nodes.Add("gso:")
        Form2.TREE_OBD.Nodes(18).Nodes.Add("gso:")
        Form2.TREE_OBD.Nodes(18).Nodes.Add("gso:")

        ' 21B1************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21B1:")
        Form2.TREE_OBD.Nodes(19).Nodes.Add("zuo:")
        Form2.TREE_OBD.Nodes(19).Nodes.Add("zuo:")
        Form2.TREE_OBD.Nodes(19).Nodes.Add("zuo:")
        Form2.TREE_OBD.Nodes(19).Nodes.Add("zuo:")
        Form2.TREE_OBD.Nodes(19).Nodes.Add("zuo:")
        Form2.TREE_OBD.Nodes(19).Nodes.Add("zuo:")
        Form2.TREE_OBD.Nodes(19).Nodes.Add("zuo:")

        ' 21B2************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21B2:")
        Form2.TREE_OBD.Nodes(20).Nodes.Add("zum:")
        Form2.TREE_OBD.Nodes(20).Nodes.Add("zum:")

        ' 21B3************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21B3:")
        Form2.TREE_OBD.Nodes(21).Nodes.Add("armM:")
        Form2.TREE_OBD.Nodes(21).Nodes.Add("armM:")
        Form2.TREE_OBD.Nodes(21).Nodes.Add("armP:")
        Form2.TREE_OBD.Nodes(21).Nodes.Add("armT:")
        Form2.TREE_OBD.Nodes(21).Nodes.Add("armH:")
        Form2.TREE_OBD.Nodes(21).Nodes.Add("armH:")
        Form2.TREE_OBD.Nodes(21).Nodes.Add("IdmADF:")
        Form2.TREE_OBD.Nodes(21).Nodes.Add("armM:")
        Form2.TREE_OBD.Nodes(21).Nodes.Add("armM:")
        Form2.TREE_OBD.Nodes(21).Nodes.Add("armP:")
        Form2.TREE_OBD.Nodes(21).Nodes.Add("aroREG_ST:")
        Form2.TREE_OBD.Nodes(21).Nodes.Add("aroLREG_O:")

        ' 21B4************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21B4:")
        Form2.TREE_OBD.Nodes(22).Nodes.Add("fgmV_zuN:")

        ' 21B5************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21B5:")
        Form2.TREE_OBD.Nodes(23).Nodes.Add("mrm:")

        ' 21BD************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21BD:")
        ' 21BD is node 24. Its first four children each get the same eight sub-entries, and six
        ' more leaf entries bring it to ten children.
        Form2.TREE_OBD.Nodes(24).Nodes.Add("flgpp:")
        Form2.TREE_OBD.Nodes(24).Nodes(0).Nodes.Add("Contact freins:")
        Form2.TREE_OBD.Nodes(24).Nodes(0).Nodes.Add("Contact freins:")
        Form2.TREE_OBD.Nodes(24).Nodes(0).Nodes.Add("Commandes au volant:")
        Form2.TREE_OBD.Nodes(24).Nodes(0).Nodes.Add("Incoherence bouton M-A:")
        Form2.TREE_OBD.Nodes(24).Nodes(0).Nodes.Add("Controle de trajectoire:")
        Form2.TREE_OBD.Nodes(24).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(24).Nodes(0).Nodes.Add("-")
        Form2.TREE_OBD.Nodes(24).Nodes(0).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(24).Nodes.Add("flgpm:")
        Form2.TREE_OBD.Nodes(24).Nodes(1).Nodes.Add("Contact freins:")
        Form2.TREE_OBD.Nodes(24).Nodes(1).Nodes.Add("Contact freins:")
        Form2.TREE_OBD.Nodes(24).Nodes(1).Nodes.Add("Commandes au volant:")
        Form2.TREE_OBD.Nodes(24).Nodes(1).Nodes.Add("Incoherence bouton M-A:")
        Form2.TREE_OBD.Nodes(24).Nodes(1).Nodes.Add("Controle de trajectoire:")
        Form2.TREE_OBD.Nodes(24).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(24).Nodes(1).Nodes.Add("-")
        Form2.TREE_OBD.Nodes(24).Nodes(1).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(24).Nodes.Add("flg:")
        Form2.TREE_OBD.Nodes(24).Nodes(2).Nodes.Add("Contact freins:")
        Form2.TREE_OBD.Nodes(24).Nodes(2).Nodes.Add("Contact freins:")
        Form2.TREE_OBD.Nodes(24).Nodes(2).Nodes.Add("Commandes au volant:")
        Form2.TREE_OBD.Nodes(24).Nodes(2).Nodes.Add("Incoherence bouton M-A:")
        Form2.TREE_OBD.Nodes(24).Nodes(2).Nodes.Add("Controle de trajectoire:")
        Form2.TREE_OBD.Nodes(24).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(24).Nodes(2).Nodes.Add("-")
        Form2.TREE_OBD.Nodes(24).Nodes(2).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(24).Nodes.Add("flg:")
        Form2.TREE_OBD.Nodes(24).Nodes(3).Nodes.Add("Contact freins:")
        Form2.TREE_OBD.Nodes(24).Nodes(3).Nodes.Add("Contact freins:")
        Form2.TREE_OBD.Nodes(24).Nodes(3).Nodes.Add("Commandes au volant:")
        Form2.TREE_OBD.Nodes(24).Nodes(3).Nodes.Add("Incoherence bouton M-A:")
        Form2.TREE_OBD.Nodes(24).Nodes(3).Nodes.Add("Controle de trajectoire:")
        Form2.TREE_OBD.Nodes(24).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(24).Nodes(3).Nodes.Add("-")
        Form2.TREE_OBD.Nodes(24).Nodes(3).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(24).Nodes.Add("flg:")
        Form2.TREE_OBD.Nodes(24).Nodes.Add("flg:")
        Form2.TREE_OBD.Nodes(24).Nodes.Add("flg:")
        Form2.TREE_OBD.Nodes(24).Nodes.Add("flg:")
        Form2.TREE_OBD.Nodes(24).Nodes.Add("flg:")
        Form2.TREE_OBD.Nodes(24).Nodes.Add("flg:")

        ' 21C7************************************************************************************
        Form2.TREE_OBD.Nodes.Add("Trame 21C7:")
        ' 21C7 is node 25, the last top-level node.
        Form2.TREE_OBD.Nodes(25).Nodes.Add("Correction ralenti APV-2:")
        Form2.TREE_OBD.Nodes(25).Nodes.Add("DEFOPTION:")
        Form2.TREE_OBD.Nodes(25).Nodes.Add("Corrections:")
        Form2.TREE_OBD.Nodes(25).Nodes.Add("Corrections:")
        Form2.TREE_OBD.Nodes(25).Nodes.Add("Corrections:")
        Form2.TREE_OBD.Nodes(25).Nodes.Add("Corrections:")
        Form2.TREE_OBD.Nodes(25).Nodes.Add("Offset vanne EGR:")
        Form2.TREE_OBD.Nodes(25).Nodes.Add("Derniere offset vanne EGR:")
        Form2.TREE_OBD.Nodes(25).Nodes.Add("Premier offset vanne EGR appris:")

        ' Each Grid_OBD_Op row holds a code, a label and a third column set to "-". The "45" row
        ' is the same byte string that key_fiche_60 sends for G60*.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
        Form2.Grid_OBD_Op.Rows.Add("4000", "Date d'intervention YY MM AA", "-")

    End Sub
    ''' <summary>
    ''' Refreshes the tree from the identification frame, 21A9 and 21AA, decoding each reply only
    ''' when it is long enough, then fills Form2's L*G/L*D pairs for the variant in ComboBox1. Each
    ''' reply is hex text with two digits and one separator per byte. A byte's digits therefore
    ''' start every third character and are read with Mid, whose start index is 1-based.
    ''' </summary>
    Sub Fill_Fiche_60_F()
        'Lecture des options
        '-------------------
        Dim option_2 As String = "00"
        Dim option_4 As String = "00"
        Dim option_6 As String = "00"
        Dim option_8 As String = "00"
        Dim option_10 As String = "00"
        Dim option_11 As String = "00"
        Dim option_12 As String = "00"


        ' 10400,N,8,1 is the rate used by dialog in Init_Fiche_60, with no parity, 8 data bits and
        ' 1 stop bit.
        Form2.TextBox_Bd.Text = "10400,N,8,1"
        'READ IDENTIFICATION
        '-------------------
        TRAME_ID = read_trame_id()
        ' Any reply longer than 10 characters is decoded. The fields run back to back from
        ' character 36 to 94, each followed by one separator. Mid truncates rather than throwing,
        ' so a shorter reply fills only the fields that fit.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180: (identification) " & TRAME_ID
            ' Field widths follow the byte layout. 14 characters is five bytes (5 * 3 - 1), 8 is
            ' three bytes, 5 is two and 2 is one. So ECU ends at 49, Diag starts at 51 and
            ' Supplier starts at 54.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU:  " & Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Diag:  " & Mid(TRAME_ID, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Supplier:  " & Mid(TRAME_ID, 54, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Hardware:  " & Mid(TRAME_ID, 63, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Program:  " & Mid(TRAME_ID, 78, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version:  " & Mid(TRAME_ID, 84, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Calibration:  " & Mid(TRAME_ID, 90, 5)
        End If

        'A9************************************************************************************
        TRAME_A9 = read_trame_A9()
        ' The 88-character minimum covers the last digits read, the battery pair at 84 and 87,
        ' which ends at character 88.
        If Len(TRAME_A9) >= 88 Then
            ' Coolant temperature joins the two bytes into one 16-bit big-endian value and scales
            ' it: (A * 256 + B) * 0.1 - 273. With bytes 0B and 72 the value is 2930, giving
            ' 293 - 273 = 20, which shows as "020". Each Mid offset is 1-based and steps by 3, two
            ' hex digits plus one separator per byte.
            Form2.txt_key_02 = Format(CDec("&h" & Mid(TRAME_A9, 36, 2) & Mid(TRAME_A9, 39, 2)) * (0.1) - 273, "#000")
            ' Air temperature uses the same (A * 256 + B) * 0.1 - 273 scaling from offsets 42 and
            ' 45. A raw value of 2680 gives 268 - 273 = -5, which "#000" shows as "-005".
            Form2.txt_key_03 = Format(CDec("&h" & Mid(TRAME_A9, 42, 2) & Mid(TRAME_A9, 45, 2)) * (0.1) - 273, "#000")

            ' Battery voltage is (A * 256 + B) * 0.0204. With bytes 02 and 7D this is 637 * 0.0204 =
            ' 12.99, shown as "13.0" by "#00.0".
            Form2.txt_key_04 = Format(CDec("&h" & Mid(TRAME_A9, 84, 2) & Mid(TRAME_A9, 87, 2)) * (0.0204), "#00.0")


            ' The parent shows the raw reply. Labels 2 to 7 and 9 to 11 are rewritten as bare text
            ' on each pass, and only 0, 1 and 8 carry a value.
            Form2.TREE_OBD.Nodes(11).Text = "Trame 21A9:  " & TRAME_A9
            Form2.TREE_OBD.Nodes(11).Nodes(0).Text = "Temperature eau:" & Form2.txt_key_02
            Form2.TREE_OBD.Nodes(11).Nodes(1).Text = "Temperature air:" & Form2.txt_key_03
            Form2.TREE_OBD.Nodes(11).Nodes(2).Text = "Temperature carburant:"
            Form2.TREE_OBD.Nodes(11).Nodes(3).Text = "Pression atmospherique:"
            Form2.TREE_OBD.Nodes(11).Nodes(4).Text = "Pression suralimentation:"
            Form2.TREE_OBD.Nodes(11).Nodes(5).Text = "Pression carburant:"
            Form2.TREE_OBD.Nodes(11).Nodes(6).Text = "Debit air frais:"
            Form2.TREE_OBD.Nodes(11).Nodes(7).Text = "Tension recopie EGR:"
            Form2.TREE_OBD.Nodes(11).Nodes(8).Text = "Tension batterie:" & Form2.txt_key_04
            Form2.TREE_OBD.Nodes(11).Nodes(9).Text = "Tension capteurs 1:"
            Form2.TREE_OBD.Nodes(11).Nodes(10).Text = "Tension capteurs 2:"
            Form2.TREE_OBD.Nodes(11).Nodes(11).Text = "Status 1:"

        End If

        'AA************************************************************************************
        TRAME_AA = read_trame_AA()
        ' The Len check allows decoding only when the speed offsets 63 to 70 lie inside a reply
        ' at least 70 characters long.
        If Len(TRAME_AA) >= 70 Then
            ' Engine speed is the 16-bit pair at 63 and 66 with no scaling; bytes 03 and 20 give
            ' 800, shown as "0800".
            Form2.txt_key_06 = Format(CDec("&h" & Mid(TRAME_AA, 63, 2) & Mid(TRAME_AA, 66, 2)), "#0000")
            ' Vehicle speed is the single byte at 69, also unscaled; 32 gives 50, shown as "050".
            Form2.txt_key_18 = Format(CDec("&h" & Mid(TRAME_AA, 69, 2)), "#000")
            ' Only children 6 and 7 take a value; the other labels are reset to their bare text.
            Form2.TREE_OBD.Nodes(12).Nodes(0).Text = "Tension piste 1:"
            Form2.TREE_OBD.Nodes(12).Nodes(1).Text = "Charge piste 1:"
            Form2.TREE_OBD.Nodes(12).Nodes(2).Text = "Tension piste 2:"
            Form2.TREE_OBD.Nodes(12).Nodes(3).Text = "Charge piste 2:"
            Form2.TREE_OBD.Nodes(12).Nodes(4).Text = "Charge utilise:"
            Form2.TREE_OBD.Nodes(12).Nodes(5).Text = "Consigne ralenti:"
            Form2.TREE_OBD.Nodes(12).Nodes(6).Text = "Regime moteur:" & Form2.txt_key_06
            Form2.TREE_OBD.Nodes(12).Nodes(7).Text = "Vitesse vehicule:" & Form2.txt_key_18
            Form2.TREE_OBD.Nodes(12).Nodes(8).Text = "Synchro:"
            Form2.TREE_OBD.Nodes(12).Nodes(9).Text = "Demande clim:"
            Form2.TREE_OBD.Nodes(12).Nodes(10).Text = "Tension manette:"
            Form2.TREE_OBD.Nodes(12).Nodes(11).Text = "Pression freon:"
        End If

        'Etat I/S M/A E 63 N||E 50 Y
        'Rapport A12D/A13D||A134
        '-----------------------
        If Form2.ComboBox1.Text = "60-1" Then
            Form2.L1G = "0"
            Form2.L1D = "1"
            Form2.L2G = Mid(option_4, 3, 1)
            Form2.L2D = Mid(option_6, 5, 1)
            Form2.L3G = Mid(option_2, 6, 1)
            Form2.L3D = Mid(option_8, 1, 1)
            Form2.L4G = Mid(option_2, 5, 1)
            Form2.L4D = Mid(option_6, 1, 1)
            Form2.L5G = Mid(option_2, 3, 1)
            Form2.L5D = "0"
            Form2.L6G = Mid(option_2, 6, 1)
            Form2.L6D = Mid(option_2, 4, 1)
            Form2.L7G = Mid(option_2, 8, 1)
            Form2.L7D = "0"
            Form2.L8G = "0"
            Form2.L8D = "0"
            Form2.L9G = "0"
            Form2.L9D = "0"
            Form2.L10G = "0"
            Form2.L10D = "0"
            Form2.L11G = "0"
            Form2.L11D = Mid(option_2, 7, 1)
            Form2.L12G = "0"
            Form2.L12D = "0"
            Form2.L13G = "0"
            Form2.L13D = "0"
            Form2.L14G = "0"
            Form2.L14D = "0"
            Form2.L15G = "0"
            Form2.L15D = Mid(option_8, 3, 1)
            Form2.L16G = "0"
            Form2.L16D = "0"
            Form2.L17G = "0"
            Form2.L17D = "0"
            Form2.L18G = "0"
            Form2.L18D = "0"
            Form2.L19G = "0"
            Form2.L19D = "0"
            Form2.L20G = "0"
            Form2.L20D = Mid(option_4, 2, 1)
        End If

        ' The 60-2 block makes exactly the same assignments as the 60-1 block, so a change to one
        ' mapping must be made in both.
        If Form2.ComboBox1.Text = "60-2" Then
            Form2.L1G = "0"
            Form2.L1D = "1"
            Form2.L2G = Mid(option_4, 3, 1)
            Form2.L2D = Mid(option_6, 5, 1)
            Form2.L3G = Mid(option_2, 6, 1)
            Form2.L3D = Mid(option_8, 1, 1)
            Form2.L4G = Mid(option_2, 5, 1)
            Form2.L4D = Mid(option_6, 1, 1)
            Form2.L5G = Mid(option_2, 3, 1)
            Form2.L5D = "0"
            Form2.L6G = Mid(option_2, 6, 1)
            Form2.L6D = Mid(option_2, 4, 1)
            Form2.L7G = Mid(option_2, 8, 1)
            Form2.L7D = "0"
            Form2.L8G = "0"
            Form2.L8D = "0"
            Form2.L9G = "0"
            Form2.L9D = "0"
            Form2.L10G = "0"
            Form2.L10D = "0"
            Form2.L11G = "0"
            Form2.L11D = Mid(option_2, 7, 1)
            Form2.L12G = "0"
            Form2.L12D = "0"
            Form2.L13G = "0"
            Form2.L13D = "0"
            Form2.L14G = "0"
            Form2.L14D = "0"
            Form2.L15G = "0"
            Form2.L15D = Mid(option_8, 3, 1)
            Form2.L16G = "0"
            Form2.L16D = "0"
            Form2.L17G = "0"
            Form2.L17D = "0"
            Form2.L18G = "0"
            Form2.L18D = "0"
            Form2.L19G = "0"
            Form2.L19D = "0"
            Form2.L20G = "0"
            Form2.L20D = Mid(option_4, 2, 1)

        End If
    End Sub


    ''' <summary>
    ''' Dispatches the code in Form2.key_c by exact string match, including literal suffixes such as
    ''' "*1*". A matching branch beeps, sets key_c to a single space and then acts, so that code is
    ''' not handled again on the next call. A space matches none of the later tests, so at most one
    ''' branch runs per call. G01* and G02* only switch the variant that Fill_Fiche_60_F checks; the
    ''' other codes hand a hex byte string to SENDKEY.
    ''' </summary>
    Sub key_fiche_60()
        If Form2.key_c = "G01*" Then
            Beep()
            Form2.key_c = " "
            Form2.ComboBox1.Text = "60-2"

        End If

        ' G02* selects 60-1 and G01* selects 60-2, the reverse of their numbering.
        If Form2.key_c = "G02*" Then
            Beep()
            Form2.key_c = " "
            Form2.ComboBox1.Text = "60-1"

        End If

        If Form2.key_c = "G10*1*" Then
            Beep()
            Form2.key_c = " "

            ' The second SENDKEY argument equals the number of space-separated bytes in the
            ' string: three here, one for "45".
            SENDKEY("61 00 01", 3)
        End If


        If Form2.key_c = "G10*2*" Then
            Beep()
            Form2.key_c = " "

            ' G10*1* and G10*2* differ only in the middle byte, 00 versus 01; every "61 .. 01"
            ' string here varies in that byte alone.
            SENDKEY("61 01 01", 3)
        End If


        If Form2.key_c = "G16*" Then
            Beep()
            Form2.key_c = " "

            SENDKEY("61 02 01", 3)

        End If
        If Form2.key_c = "G19*" Then
            Beep()
            Form2.key_c = " "

            SENDKEY("61 03 01", 3)
        End If
        If Form2.key_c = "G21*1*" Then
            Beep()
            Form2.key_c = " "

            SENDKEY("61 06 01", 3)
        End If
        If Form2.key_c = "G21*2*" Then
            Beep()
            Form2.key_c = " "

            SENDKEY("61 07 01", 3)
        End If

        If Form2.key_c = "G31*" Then
            Beep()
            Form2.key_c = " "

            SENDKEY("61 11 01", 3)
        End If
        If Form2.key_c = "G32*" Then
            Beep()
            Form2.key_c = " "

            SENDKEY("61 12 01", 3)
        End If
        If Form2.key_c = "G36*" Then
            Beep()
            Form2.key_c = " "

            ' The middle byte does not follow the G number (G36* sends 05, G58* sends 10), so each
            ' code's byte stands on its own.
            SENDKEY("61 05 01", 3)
        End If

        ' The "x" in G50*x* and G58*x* is matched literally, not as a wildcard.
        If Form2.key_c = "G50*x*" Then
            Beep()
            Form2.key_c = " "

            SENDKEY("61 21 01", 3)
        End If
        If Form2.key_c = "G58*x*" Then
            Beep()
            Form2.key_c = " "

            SENDKEY("61 10 01", 3)
        End If
        If Form2.key_c = "G60*" Then
            Beep()
            Form2.key_c = " "
            ' G60* sends the single byte 45, the code listed as "Effacement EEPROM" in
            ' Grid_OBD_Op, with a length of 1.
            SENDKEY("45", 1)
        End If
        If Form2.key_c = "G70" Then
            Beep()
            Form2.key_c = " "


        End If

    End Sub

End Module
