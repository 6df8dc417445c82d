' Fills the form's diagnostic display with fixed labels for two units, one per method, before any
' live values arrive. tree_ABS_4x4 builds a TreeView1 outline of address, keyword and frame nodes
' and adds matching placeholder rows to DataGridView3, DataGridView2 and DataGridView1. Tree_Siege
' builds only a TreeView1 outline, with more frame sections and no grid rows. Both methods add
' root nodes and then reach them by fixed position, so each expects TreeView1 to be empty when it
' starts. Running them one after another without clearing the tree would attach children to the
' wrong roots.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    Sub tree_ABS_4x4()

        ' Root nodes are appended in this order, so their indexes are fixed: 0 is the address, 1
        ' and 2 are the keyword nodes, 3 is frame 51, 4 is frame 58, 5 is frame 59 and 6 is frame
        ' 71. Every later Nodes(n) call depends on this order, and on the tree having started
        ' empty.
        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86")
        TreeView1.Nodes.Add("Trame 51: (identification)")

        ' Nodes(3) resolves only because the frame 51 root was added just above. The fifteen
        ' children added here follow the same order as the fifteen DataGridView3 rows below.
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

        ' Each Rows.Add passes four values, so DataGridView3 needs at least four columns. The
        ' first value counts up from 0 to 14 and equals the row's own index. A later lookup can
        ' therefore find the row by number, since nothing here sorts the grid. Columns three and
        ' four start as "-" placeholders.
        DataGridView3.Rows.Add("0", "Identification Calculateur", "-", "-")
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
        DataGridView3.Rows.Add("12", "Your sav", "-", "-")
        DataGridView3.Rows.Add("13", "Nclient", "-", "-")
        DataGridView3.Rows.Add("14", "Signature programme", "-", "-")

        ' Frame 58 becomes root index 4, after frame 51 at index 3. Its eight children name the
        ' same fault groups that frame 59 lists at index 5.
        TreeView1.Nodes.Add("Trame 58: (Defaut M)")

        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(4).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(4).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(4).Nodes.Add("Defaut calculateur:")


        ' DataGridView2 gets its eight "FLGPP1" rows first, at rows 0 to 7. Each starts as "Not
        ' Defect", except the calculator row, which starts as "-".
        DataGridView2.Rows.Add("FLGPP1", "Front Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Front Wheel Sensor Right", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Rear Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Rear Wheel Sensor Right", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Electro Vanes", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Tachometry", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Power Supply", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Calculator", "-", "-")

        TreeView1.Nodes.Add("Trame 59: (Defaut P)")

        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(5).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(5).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(5).Nodes.Add("Defaut calculateur:")

        ' The eight "FLGPM1" rows take rows 8 to 15 and repeat the same labels in the same order.
        ' Code that finds a fault entry by position must add 8 to reach this block.
        DataGridView2.Rows.Add("FLGPM1", "Front Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Front Wheel Sensor Right", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Rear Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Rear Wheel Sensor Right", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Electro Vanes", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Tachometry", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Power Supply", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Calculator", "-", "-")

        ' Frame 71 is root index 6 and holds live values such as wheel speeds, supply voltage,
        ' stop-switch state and vehicle speed, not fault flags.
        TreeView1.Nodes.Add("Trame 71: (system)")

        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(6).Nodes.Add("Tension alimentation +APC:")
        TreeView1.Nodes(6).Nodes.Add("Etat contacteur de stop:")
        TreeView1.Nodes(6).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(6).Nodes.Add("Etat du relais EV:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse vehicule:")

        ' DataGridView1 gets eight rows whose first column is a "#" code or "System". They are
        ' added in order, so each row's position depends only on this sequence.
        DataGridView1.Rows.Add("#01", "Front Wheel Left Speed", "-", "-")
        DataGridView1.Rows.Add("#02", "Front Wheel Right Speed", "-", "-")
        DataGridView1.Rows.Add("#03", "Rear Wheel Left Speed", "-", "-")
        DataGridView1.Rows.Add("#04", "Rear Wheel Right Speed", "-", "-")
        ' This is the only row whose fourth column carries a unit, "Volt"; every other row in
        ' these grids has "-" in that place.
        DataGridView1.Rows.Add("#06", "Power Supply", "-", "Volt")
        DataGridView1.Rows.Add("#08", "Tachometry", "-", "-")
        DataGridView1.Rows.Add("#09", "Power Supply", "Not Defect", "-")
        DataGridView1.Rows.Add("System", "Calculator", "-", "-")

    End Sub

    Sub Tree_Siege()

        ' Tree_Siege reuses the same first three root nodes and the same index scheme: frames 50,
        ' 51, 52, 53 and 54 become roots 3 to 7, and "Trame 32" becomes root 8.
        TreeView1.Nodes.Add("Addres: 2A")
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86")
        TreeView1.Nodes.Add("Trame 50: (identification)")

        TreeView1.Nodes(3).Nodes.Add("NRenault:")
        TreeView1.Nodes(3).Nodes.Add("Nclient:")
        TreeView1.Nodes(3).Nodes.Add("Signature programme:")

        ' Frame 51 (root index 4) repeats the "NRenault" label already used under frame 50, so
        ' lookups by label text can match either node.
        TreeView1.Nodes.Add("Trame 51: (Information générales)")

        TreeView1.Nodes(4).Nodes.Add("Etat calculateur:")

        TreeView1.Nodes(4).Nodes.Add("NRenault:")
        TreeView1.Nodes(4).Nodes.Add("Jour derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Mois derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Annee derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Nombre d'effacements EEPROM:")
        TreeView1.Nodes(4).Nodes.Add("Capteur de reset a chaud:")

        TreeView1.Nodes.Add("Trame 52: (Etats des entrées)")

        TreeView1.Nodes(5).Nodes.Add("Etat des entrées:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 1:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 2:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 3:")

        ' Frames 53 and 54 each get nine children with the same labels in the same order. A child
        ' at a given index in one frame matches the child at that index in the other.
        TreeView1.Nodes.Add("Trame 53: (Défauts Présents)")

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

        ' This frame is added as root index 8 with no children, and this method adds no grid rows.
        TreeView1.Nodes.Add("Trame 32:")

    End Sub

End Class
