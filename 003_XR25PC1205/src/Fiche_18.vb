''' <summary>
''' Opens and shows a diagnostic session with the unit at address "02". Init_Fiche_18 sets up the
''' line at 9600 baud, reads the keyword reply, starts Form2's timers and fills its text boxes.
''' Tree_Fiche_18 builds the tree nodes and the operation grid rows. Fill_Fiche_18_F reads three
''' frames into shared module variables and writes them into that tree, so Tree_Fiche_18 must run
''' first. Fill_Fiche_18_F uses fixed root indexes 3, 4 and 5, which exist only because exactly
''' three header nodes are added before "Trame 3150".
''' </summary>
Module Fiche_18

    Public Sub Init_Fiche_18()


        Form2.Timer4A.Interval = 2000 'temps de les trames d'état
        Form2.Timer5A.Interval = 4000 'neumeros de les trames d'état
        '------------------------------------------------------------------------------------------------------------
        '---INICIALITZACIÓ LINEA OBD-------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------------
        '----------------------------------------------------------INICIALITZEM ADRESS----
        word1 = init_a("02")

        '----------------------------------------------------------------------------------------------------------
        '---- BAUDIOS                                                                     ------------------------
        dialog(9600, "02", word1)

        wait_00()

        ' The 200 ms pause comes before the reply is read; whatever text comes back is kept in
        ' keywords and shown in TextBox_Kw below.
        Threading.Thread.Sleep(200)
        keywords = read_line_obd2("> ")
        '----AL INICIALITZAR EL KWP ESTAMOS MIENTE PERMANENTMENTE ----------
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True


        '----INICIALITZAR TIMET DE MONITORITZAR PARAMETROS                       ------------------------
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        ' This shows the same address string that was passed to init_a and dialog above.
        Form2.TextBox_Ad.Text = "02"
        Form2.TextBox_Kw.Text = keywords

        '----INICIALITZAR VARIABLES DE BASE               ------------------------
        read_trame_id_043150()

        '----------------------------------------------------------------------------------------------------
        '-- SELECCIÓ DE BAUDIOS AUTOMATICA -----------------------------------------------
        Form2.TextBox_Bd.Text = "9600,N,8,1"

        '-------------------------------------------------------------------------------------

    End Sub
    Public Sub Tree_Fiche_18()

        '-- ARBRE FICHA --------------------------------------------------------------------------------------------------------------
        Form2.TREE_OBD.Nodes.Add("Addres: 02")
        Form2.TREE_OBD.Nodes.Add("Keyword1: --")
        Form2.TREE_OBD.Nodes.Add("Keyword1: --")

        ' This node lands at root index 3 because three nodes were added before it, and
        ' Fill_Fiche_18_F writes to that index.
        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("NRenault:") '0
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nclient:") '1
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Signature programme:") '2

        Form2.TREE_OBD.Nodes.Add("Trame 3151: (Information générales)")
        ' "Etat calculateur:" takes child index 0, so the nodes below it sit one position above
        ' their trailing markers.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat calculateur:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("NRenault:") '0
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Jour derniere intervention:") '1
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Mois derniere intervention:") '2
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Annee derniere intervention:") '3
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Nombre d'effacements EEPROM:") '4
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Capteur de reset a chaud:") '5

        Form2.TREE_OBD.Nodes.Add("Trame 3152: (Etats des entrées)")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des entrées:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des commandes 1:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des commandes 2:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des commandes 3:")

        Form2.TREE_OBD.Nodes.Add("Trame 3153: (Défauts Présents)")
        '-- GRID FICHA --------------------------------------------------------------------------------------------------------------
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
        Form2.Grid_OBD_Op.Rows.Add("4000", "Date d'intervention YY MM AA", "-")

    End Sub
    Public Sub Fill_Fiche_18_F()
        TRAME_ID = read_trame_id_02_3150()
        TRAME_3151 = read_trame_02_3151()
        TRAME_3152 = read_trame_02_3152()
        ' Mid$ is 1-based, so Mid$(TRAME_ID, 24, 2) takes characters 24 and 25; a length above 36
        ' covers the highest position used, 31. If TRAME_ID is 36 characters or shorter, nothing
        ' is updated, including the 3151 and 3152 nodes.
        If Len(TRAME_ID) > 36 Then
            '-------------------------------------------------------------------------------------
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "NRenault:" & Mid$(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Nclient:" & Mid$(TRAME_ID, 27, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Signature programme:" & Mid$(TRAME_ID, 30, 2)

            ' The raw frame is appended directly after the closing parenthesis, with no separator.
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151: (Information générales)" & TRAME_3151


            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152: (Etats des entrées)" & TRAME_3152


        End If
    End Sub
End Module
