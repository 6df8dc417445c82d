' Builds the empty layout that the form shows for one electronic unit before any values arrive.
' Each method appends root nodes to TreeView1 in a fixed order: an address node, two keyword
' nodes, then one node per frame with its field labels as children. The two ABS methods also
' append matching placeholder rows to DataGridView3 (identification), DataGridView2 (faults) and
' DataGridView1 (live values). Child labels are attached by reaching root nodes through fixed
' positions such as Nodes(3) to Nodes(7), so each method assumes TreeView1 has no nodes when it
' starts. Calling one twice, or after another, without clearing the tree puts children under the
' wrong frame. The grids are only appended to.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the ABS layout at address 01. The first three roots take positions 0 to 2, so the
    ''' frame 51 root added next lands at position 3, which is why the children below are added
    ''' through Nodes(3).
    ''' </summary>
    Public Sub tree_ABS_4x2()
        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86")
        TreeView1.Nodes.Add("Trame 51: (identification)")
        ' Fifteen identification labels go under the frame 51 root, in the same order as the
        ' DataGridView3 rows keyed "0" to "14" below, so the n-th child and the row keyed n name
        ' the same field.
        TreeView1.Nodes(3).Nodes.Add("Identification Calculateur:")
        TreeView1.Nodes(3).Nodes.Add("Identification Fourniseur:")
        TreeView1.Nodes(3).Nodes.Add("Identification SAV:")
        TreeView1.Nodes(3).Nodes.Add("Identification MPR:")
        TreeView1.Nodes(3).Nodes.Add("Indice MPR:")
        TreeView1.Nodes(3).Nodes.Add("Identification du logiciel:")
        TreeView1.Nodes(3).Nodes.Add("Reference Bosch:")
        TreeView1.Nodes(3).Nodes.Add("Your fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Mois fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Anneé fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Your sav:")
        TreeView1.Nodes(3).Nodes.Add("Mois sav:")
        TreeView1.Nodes(3).Nodes.Add("Annee sav:")
        TreeView1.Nodes(3).Nodes.Add("Nclient:")
        TreeView1.Nodes(3).Nodes.Add("Signature programme:")
        'ident
        DataGridView3.Rows.Add("0", "Identification Calculateur", "-", "-")
        ' Each row has four cells: a key, a label, and two cells that start as "-". The key is the
        ' row's position written as text, so row 14 is the last of 15.
        DataGridView3.Rows.Add("1", "Identification Fourniseur", "-", "-")
        DataGridView3.Rows.Add("2", "Identification SAV", "-", "-")
        DataGridView3.Rows.Add("3", "Identification MPR", "-", "-")
        DataGridView3.Rows.Add("4", "Indice MPR", "-", "-")
        DataGridView3.Rows.Add("5", "Identification du logiciel", "-", "-")
        DataGridView3.Rows.Add("6", "Reference Bosch", "-", "-")
        DataGridView3.Rows.Add("7", "Your fabrication", "-", "-")
        DataGridView3.Rows.Add("8", "Mois fabrication", "-", "-")
        DataGridView3.Rows.Add("9", "Anneé fabrication", "-", "-")

        DataGridView3.Rows.Add("10", "Your sav", "-", "-")
        DataGridView3.Rows.Add("11", "Mois sav", "-", "-")
        DataGridView3.Rows.Add("12", "Annee sav", "-", "-")
        DataGridView3.Rows.Add("13", "Nclient", "-", "-")
        DataGridView3.Rows.Add("14", "Signature programme", "-", "-")
        'Defaut M
        TreeView1.Nodes.Add("Trame 58: (Defaut M)")
        ' Frame 58 is the fifth root, at position 4. Its eight children cover the four wheel
        ' sensors, valves, tachometry, supply and the unit itself.
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(4).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(4).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(4).Nodes.Add("Defaut calculateur:")

        ' All eight frame 58 rows share the key FLGPP1, so the key groups a frame rather than
        ' naming one field. The status cell starts as "Not Defect" for seven rows, while the
        ' Calculator row starts as "-".
        DataGridView2.Rows.Add("FLGPP1", "Front Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Front Wheel Sensor Right", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Rear Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Rear Wheel Sensor Right", "Not Defect", "-")

        DataGridView2.Rows.Add("FLGPP1", "Electro Vanes", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Tachometry", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Power Supply", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Calculator", "-", "-")
        'Default P
        TreeView1.Nodes.Add("Trame 59: (Defaut P)")
        ' Frame 59 becomes position 5 and repeats the eight fault labels of frame 58 word for
        ' word, so the two frames are told apart only by their parent node.
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(5).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(5).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(5).Nodes.Add("Defaut calculateur:")

        ' These rows follow the frame 58 rows in DataGridView2, giving 16 rows. Rows 0 to 7 carry
        ' FLGPP1 and rows 8 to 15 carry FLGPM1, with the same label order in both halves.
        DataGridView2.Rows.Add("FLGPM1", "Front Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Front Wheel Sensor Right", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Rear Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Rear Wheel Sensor Right", "Not Defect", "-")

        DataGridView2.Rows.Add("FLGPM1", "Electro Vanes", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Tachometry", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Power Supply", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Calculator", "-", "-")
        'System  trame 71
        TreeView1.Nodes.Add("Trame 71: (system)")
        ' Frame 71 takes position 6 with nine children: four wheel speeds, supply voltage, brake
        ' switch, pump rotation, valve relay and vehicle speed.
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(6).Nodes.Add("Tension alimentation +APC:")
        TreeView1.Nodes(6).Nodes.Add("Etat contacteur de stop:")
        TreeView1.Nodes(6).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(6).Nodes.Add("Etat du relais EV:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse vehicule:")

        ' DataGridView1 gets eight rows for the nine frame 71 labels. The keys skip #05 and #07,
        ' so a key is not its row position; for example, #06 sits at row 4.
        DataGridView1.Rows.Add("#01", "Front Wheel Left Speed", "-", "-")
        DataGridView1.Rows.Add("#02", "Front Wheel Right Speed", "-", "-")
        DataGridView1.Rows.Add("#03", "Rear Wheel Left Speed", "-", "-")
        DataGridView1.Rows.Add("#04", "Rear Wheel Right Speed", "-", "-")

        ' This is the only row in the method that starts with a unit, "Volt", in its fourth cell.
        ' Every other row leaves that cell as "-".
        DataGridView1.Rows.Add("#06", "Power Supply", "-", "Volt")
        DataGridView1.Rows.Add("#08", "Tachometry", "-", "-")
        ' Row 6 starts with the status "Not Defect", while every other value cell in DataGridView1
        ' starts as "-".
        DataGridView1.Rows.Add("#09", "Power Supply", "Not Defect", "-")
        ' The last row is keyed "System", so it is the only DataGridView1 row without a # prefix.
        DataGridView1.Rows.Add("System", "Calculator", "-", "-")
    End Sub
    ''' <summary>
    ''' Builds the same tree and grid rows as tree_ABS_4x2, with the same address 01 and the same
    ''' positions. The only difference is the accented "Anneé sav" label, both in the tree and in
    ''' DataGridView3 row 12.
    ''' </summary>
    Public Sub tree_ABS_4x4()
        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86")
        TreeView1.Nodes.Add("Trame 51: (identification)")
        ' As in the 4x2 layout, these children reach the frame 51 root through position 3, which
        ' holds only while the tree starts empty.
        TreeView1.Nodes(3).Nodes.Add("Identification Calculateur:")
        TreeView1.Nodes(3).Nodes.Add("Identification Fourniseur:")
        TreeView1.Nodes(3).Nodes.Add("Identification SAV:")
        TreeView1.Nodes(3).Nodes.Add("Identification MPR:")
        TreeView1.Nodes(3).Nodes.Add("Indice MPR:")
        TreeView1.Nodes(3).Nodes.Add("Identification du logiciel:")
        TreeView1.Nodes(3).Nodes.Add("Reference Bosch:")
        TreeView1.Nodes(3).Nodes.Add("Your fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Mois fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Anneé fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Your sav:")
        TreeView1.Nodes(3).Nodes.Add("Mois sav:")
        TreeView1.Nodes(3).Nodes.Add("Anneé sav:")
        TreeView1.Nodes(3).Nodes.Add("Nclient:")
        TreeView1.Nodes(3).Nodes.Add("Signature programme:")
        'ident
        DataGridView3.Rows.Add("0", "Identification Calculateur", "-", "-")
        ' Row keys again run "0" to "14" in step with the frame 51 children above.
        DataGridView3.Rows.Add("1", "Identification Fourniseur", "-", "-")
        DataGridView3.Rows.Add("2", "Identification SAV", "-", "-")
        DataGridView3.Rows.Add("3", "Identification MPR", "-", "-")
        DataGridView3.Rows.Add("4", "Indice MPR", "-", "-")
        DataGridView3.Rows.Add("5", "Identification du logiciel", "-", "-")
        DataGridView3.Rows.Add("6", "Reference Bosch", "-", "-")
        DataGridView3.Rows.Add("7", "Your fabrication", "-", "-")
        DataGridView3.Rows.Add("8", "Mois fabrication", "-", "-")
        DataGridView3.Rows.Add("9", "Anneé fabrication", "-", "-")

        DataGridView3.Rows.Add("10", "Your sav", "-", "-")
        DataGridView3.Rows.Add("11", "Mois sav", "-", "-")
        DataGridView3.Rows.Add("12", "Anneé sav", "-", "-")
        DataGridView3.Rows.Add("13", "Nclient", "-", "-")
        DataGridView3.Rows.Add("14", "Signature programme", "-", "-")
        'Defaut M
        TreeView1.Nodes.Add("Trame 58: (Defaut M)")
        ' Position 4 again refers to the frame 58 root, the fifth root added.
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(4).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(4).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(4).Nodes.Add("Defaut calculateur:")

        ' As in the 4x2 layout, frame 58 rows share the FLGPP1 key and the frame 59 rows further
        ' down share FLGPM1.
        DataGridView2.Rows.Add("FLGPP1", "Front Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Front Wheel Sensor Right", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Rear Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Rear Wheel Sensor Right", "Not Defect", "-")

        DataGridView2.Rows.Add("FLGPP1", "Electro Vanes", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Tachometry", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Power Supply", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Calculator", "-", "-")
        'Default P
        TreeView1.Nodes.Add("Trame 59: (Defaut P)")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(5).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(5).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(5).Nodes.Add("Defaut calculateur:")

        DataGridView2.Rows.Add("FLGPM1", "Front Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Front Wheel Sensor Right", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Rear Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Rear Wheel Sensor Right", "Not Defect", "-")

        DataGridView2.Rows.Add("FLGPM1", "Electro Vanes", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Tachometry", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Power Supply", "Not Defect", "-")
        ' The Calculator row again starts with "-" as its status, unlike the seven "Not Defect"
        ' rows before it.
        DataGridView2.Rows.Add("FLGPM1", "Calculator", "-", "-")
        'System  trame 71
        TreeView1.Nodes.Add("Trame 71: (system)")
        ' Frame 71 is the seventh root, at position 6, with the same nine children as in the 4x2
        ' layout.
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(6).Nodes.Add("Tension alimentation +APC:")
        TreeView1.Nodes(6).Nodes.Add("Etat contacteur de stop:")
        TreeView1.Nodes(6).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(6).Nodes.Add("Etat du relais EV:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse vehicule:")

        ' The same eight DataGridView1 rows as the 4x2 layout, with keys skipping #05 and #07.
        DataGridView1.Rows.Add("#01", "Front Wheel Left Speed", "-", "-")
        DataGridView1.Rows.Add("#02", "Front Wheel Right Speed", "-", "-")
        DataGridView1.Rows.Add("#03", "Rear Wheel Left Speed", "-", "-")
        DataGridView1.Rows.Add("#04", "Rear Wheel Right Speed", "-", "-")

        DataGridView1.Rows.Add("#06", "Power Supply", "-", "Volt")
        DataGridView1.Rows.Add("#08", "Tachometry", "-", "-")
        DataGridView1.Rows.Add("#09", "Power Supply", "Not Defect", "-")
        DataGridView1.Rows.Add("System", "Calculator", "-", "-")

    End Sub
    ''' <summary>
    ''' Builds the seat unit tree at address 2A with six frame roots (50 to 54, then 32) after the
    ''' three header roots. It adds nothing to any grid, so DataGridView1 to 3 keep whatever rows
    ''' they already had.
    ''' </summary>
    Public Sub Tree_Siege()
        TreeView1.Nodes.Add("Addres: 2A")
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86")
        TreeView1.Nodes.Add("Trame 50: (identification)")
        ' Frame 50 sits at position 3 here, whereas the ABS layouts put frame 51 there, so
        ' position 3 names a different frame depending on which method built the tree.
        TreeView1.Nodes(3).Nodes.Add("NRenault:")
        TreeView1.Nodes(3).Nodes.Add("Nclient:")
        TreeView1.Nodes(3).Nodes.Add("Signature programme:")

        TreeView1.Nodes.Add("Trame 51: (Information générales)")
        ' Frame 51 becomes position 4 with seven general-information children. The day, month and
        ' year of the last intervention are three separate nodes.
        TreeView1.Nodes(4).Nodes.Add("Etat calculateur:")
        TreeView1.Nodes(4).Nodes.Add("NRenault:")
        TreeView1.Nodes(4).Nodes.Add("Jour derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Mois derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Annee derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Nombre d'effacements EEPROM:")
        TreeView1.Nodes(4).Nodes.Add("Capteur de reset a chaud:")


        TreeView1.Nodes.Add("Trame 52: (Etats des entrées)")
        ' Frame 52 at position 5 holds one input-state node followed by three command-state nodes.
        TreeView1.Nodes(5).Nodes.Add("Etat des entrées:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 1:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 2:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 3:")

        TreeView1.Nodes.Add("Trame 53: (Défauts Présents)")
        ' Frames 53 and 54, at positions 6 and 7, each get nine children with identical labels
        ' numbered 1 to 9, so present and stored faults are told apart only by their parent root.
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 1:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 2:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 3:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 4:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 5:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 6:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 7:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 8:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 9:")

        TreeView1.Nodes.Add("Trame 54: (Défauts Mémorisées)")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 1:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 2:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 3:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 4:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 5:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 6:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 7:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 8:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 9:")
        ' Frame 32 is appended last, at position 8, with no children. It is the only frame root in
        ' the three layouts left without any.
        TreeView1.Nodes.Add("Trame 32:")
    End Sub

End Class
