' Builds the on-screen layout for one diagnostic unit at a time. Each method appends labelled
' placeholder entries to TreeView1 and to DataGridView3. Three of the five methods also append
' rows to DataGridView1. The tree always gets three text header root nodes, followed by frame
' nodes whose children are field labels. Grid rows hold four cells: a key, a field name, a "-"
' value placeholder and a unit. Nothing is cleared first, and children are attached by fixed root
' indices 3, 4 and 5, so those indices name the frame nodes just added only when the tree starts
' with no root nodes.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ABS layout with three frame nodes, ending up at root indices 3, 4 and 5. It fills both
    ''' grids: identification rows go to DataGridView3 and five live-data rows go to DataGridView1.
    ''' </summary>
    Public Sub tree_ABS_Bosch()
        ' These three header nodes take root indices 0, 1 and 2, so the next root node added is
        ' Nodes(3). Adding or removing a header here would shift every index used below.
        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: DC")
        TreeView1.Nodes.Add("Keyword2: 83")
        TreeView1.Nodes.Add("Trame 51: (identification)")
        ' Children are appended in display order, so a child's position is its identity. This list
        ' has fifteen entries, at child indices 0 through 14.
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

        ' Rows keyed "0" to "14" mirror the fifteen Trame 51 children in the same order, so child
        ' i and the row keyed "i" carry the same label. For example, child 6 and row "6" are both
        ' Reference Bosch.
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
        DataGridView3.Rows.Add("12", "Anneé sav", "-", "-")
        DataGridView3.Rows.Add("13", "Nclient", "-", "-")
        DataGridView3.Rows.Add("14", "Signature programme", "-", "-")

        ' Added after the Trame 51 node, so it becomes root index 4, which the following Nodes(4)
        ' calls rely on.
        TreeView1.Nodes.Add("Trame 58: (Defaut M)")
        ' Three groups of five children repeat the same labels, so only position tells them apart.
        ' Group n starts at child index 5*(n-1). For example, the third group's "Etats:" is child
        ' 11 and its "Compteur memoire3:" is child 14.
        TreeView1.Nodes(4).Nodes.Add("Defaut memoire1:")
        TreeView1.Nodes(4).Nodes.Add("Etats:")
        TreeView1.Nodes(4).Nodes.Add("Vitesse de reference:")
        TreeView1.Nodes(4).Nodes.Add("Tension 1:")
        TreeView1.Nodes(4).Nodes.Add("Compteur memoire1:")

        TreeView1.Nodes(4).Nodes.Add("Defaut memoire2:")
        TreeView1.Nodes(4).Nodes.Add("Etats:")
        TreeView1.Nodes(4).Nodes.Add("Vitesse de reference:")
        TreeView1.Nodes(4).Nodes.Add("Tension 2:")
        TreeView1.Nodes(4).Nodes.Add("Compteur memoire2:")

        TreeView1.Nodes(4).Nodes.Add("Defaut memoire3:")
        TreeView1.Nodes(4).Nodes.Add("Etats:")
        TreeView1.Nodes(4).Nodes.Add("Vitesse de reference:")
        TreeView1.Nodes(4).Nodes.Add("Tension 3:")
        TreeView1.Nodes(4).Nodes.Add("Compteur memoire3:")

        ' Becomes root index 5 and receives nine children, indices 0 through 8.
        TreeView1.Nodes.Add("Trame 71: (system)")
        TreeView1.Nodes(5).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(5).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(5).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(5).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(5).Nodes.Add("Tension alimentation +APC:")
        TreeView1.Nodes(5).Nodes.Add("Etat contacteur de stop:")
        TreeView1.Nodes(5).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(5).Nodes.Add("Etat du relais EV:")
        TreeView1.Nodes(5).Nodes.Add("Vitesse vehicule:")


        ' Only five of the nine Trame 71 fields get a live-data row here. The codes run #01 to #04
        ' and then #06. Vehicle speed, stop switch, pump and relay have no row.
        DataGridView1.Rows.Add("#01", "Front Wheel Left Speed", "-", "km/h")
        DataGridView1.Rows.Add("#02", "Front Wheel Right Speed", "-", "km/h")
        DataGridView1.Rows.Add("#03", "Rear Wheel Left Speed", "-", "km/h")
        DataGridView1.Rows.Add("#04", "Rear Wheel Right Speed", "-", "km/h")
        DataGridView1.Rows.Add("#06", "Power Supply +APC", "-", "Volt")

    End Sub

    ''' <summary>
    ''' Same header-plus-frame pattern with frames at roots 3 and 4. Eight identification fields get
    ''' matching DataGridView3 rows, and nine measurement fields get matching DataGridView1 rows.
    ''' </summary>
    Public Sub Tree_COSLAD()
        TreeView1.Nodes.Add("Addres: 07")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword2: 8F")
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Diag:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Model:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")

        ' Rows keyed "0" to "7" follow the eight Trame 2180 children in the same order.
        DataGridView3.Rows.Add("0", "ECU", "-", "-")
        DataGridView3.Rows.Add("1", "Diag", "-", "-")
        DataGridView3.Rows.Add("2", "Supplier", "-", "-")
        DataGridView3.Rows.Add("3", "Hardware", "-", "-")
        DataGridView3.Rows.Add("4", "Program", "-", "-")
        DataGridView3.Rows.Add("5", "Version", "-", "-")
        DataGridView3.Rows.Add("6", "Model", "-", "-")
        DataGridView3.Rows.Add("7", "Calibration", "-", "-")

        TreeView1.Nodes.Add("Trame 21C0:")
        TreeView1.Nodes(4).Nodes.Add("Front height:")
        TreeView1.Nodes(4).Nodes.Add("Rear height:")
        TreeView1.Nodes(4).Nodes.Add("Vehicle speed:")
        TreeView1.Nodes(4).Nodes.Add("Actuator filtered:")
        TreeView1.Nodes(4).Nodes.Add("Actuator non filtered:")
        TreeView1.Nodes(4).Nodes.Add("Front height initialised:")
        TreeView1.Nodes(4).Nodes.Add("Rear height initialised:")
        TreeView1.Nodes(4).Nodes.Add("Initialisation:")
        TreeView1.Nodes(4).Nodes.Add("Etats:")

        ' The key column is left empty, so these rows can only be told apart by position or name.
        ' The nine rows match the nine Trame 21C0 children in order, with units given per row as
        ' mm, km/h or val.
        DataGridView1.Rows.Add("", "Front height", "-", "mm")
        DataGridView1.Rows.Add("", "Rear height", "-", "mm")
        DataGridView1.Rows.Add("", "Vehicle speed", "-", "km/h")
        DataGridView1.Rows.Add("", "Actuator filtered", "-", "val")
        DataGridView1.Rows.Add("", "Actuator non filtered", "-", "val")
        DataGridView1.Rows.Add("", "Front height initialised", "-", "mm")
        DataGridView1.Rows.Add("", "Rear height initialised", "-", "mm")
        DataGridView1.Rows.Add("", "Initialisation", "-", "val")
        DataGridView1.Rows.Add("", "Etats", "-", "val")
    End Sub

    ''' <summary>
    ''' Same two-frame layout, but this measurement frame has seven fields in a different order from
    ''' Tree_COSLAD's. Positions therefore cannot be shared between the two layouts.
    ''' </summary>
    Public Sub Tree_INSTRJ66()
        TreeView1.Nodes.Add("Addres: 26")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword2: 8F")
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Diag:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Model:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")

        DataGridView3.Rows.Add("0", "ECU", "-", "-")
        DataGridView3.Rows.Add("1", "Diag", "-", "-")
        DataGridView3.Rows.Add("2", "Supplier", "-", "-")
        DataGridView3.Rows.Add("3", "Hardware", "-", "-")
        DataGridView3.Rows.Add("4", "Program", "-", "-")
        DataGridView3.Rows.Add("5", "Version", "-", "-")
        DataGridView3.Rows.Add("6", "Model", "-", "-")
        ' Keys run "0" to "6" and then "8", so the row for the eighth child is found under key
        ' "8", and no row has key "7".
        DataGridView3.Rows.Add("8", "Calibration", "-", "-")

        ' Root index 4 here holds seven children, so child indices 7 and 8, valid after
        ' Tree_COSLAD, do not exist after this call.
        TreeView1.Nodes.Add("Trame 21C0:")
        TreeView1.Nodes(4).Nodes.Add("Rear height:")
        TreeView1.Nodes(4).Nodes.Add("Vehicle speed:")
        TreeView1.Nodes(4).Nodes.Add("Vehicle speed 2:")
        TreeView1.Nodes(4).Nodes.Add("Actuator non filtered:")
        TreeView1.Nodes(4).Nodes.Add("Actuator filtered:")
        TreeView1.Nodes(4).Nodes.Add("Actuator position:")
        TreeView1.Nodes(4).Nodes.Add("Rear height starting:")

        ' Only the first and last rows carry a "#" code. The three actuator rows have an empty
        ' unit cell rather than "-".
        DataGridView1.Rows.Add("#03", "Rear height", "-", "val")
        DataGridView1.Rows.Add("", "Vehicle speed", "-", "km/h")
        DataGridView1.Rows.Add("", "Vehicle speed 2", "-", "km/h")
        DataGridView1.Rows.Add("", "Actuator non filtered", "-", "")
        DataGridView1.Rows.Add("", "Actuator filtered", "-", "")
        DataGridView1.Rows.Add("", "Actuator position", "-", "")
        DataGridView1.Rows.Add("#05", "Rear height starting", "-", "val")
    End Sub

    ''' <summary>
    ''' Identification-only layout: one frame at root index 3 with nine children and DataGridView3
    ''' rows keyed "0" to "8". No measurement frame or DataGridView1 rows are added, so root index 4
    ''' does not exist after this call.
    ''' </summary>
    Public Sub Tree_Immo()
        TreeView1.Nodes.Add("Addres: 26")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword2: 8F")
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Diag:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")

        ' Model is absent from this list, so Calibration sits at position 6 instead of 7 as in the
        ' Tree_COSLAD layout. Calibration nr and Calibration sys follow at 7 and 8.
        DataGridView3.Rows.Add("0", "ECU", "-", "-")
        DataGridView3.Rows.Add("1", "Diag", "-", "-")
        DataGridView3.Rows.Add("2", "Supplier", "-", "-")
        DataGridView3.Rows.Add("3", "Hardware", "-", "-")
        DataGridView3.Rows.Add("4", "Program", "-", "-")
        DataGridView3.Rows.Add("5", "Version", "-", "-")
        DataGridView3.Rows.Add("6", "Calibration", "-", "-")
        DataGridView3.Rows.Add("7", "Calibration nr", "-", "-")
        DataGridView3.Rows.Add("8", "Calibration sys", "-", "-")

    End Sub

    ''' <summary>
    ''' Adds the same nodes and rows as Tree_Immo, entry for entry, so after either call the tree
    ''' and grids have identical shape and indices.
    ''' </summary>
    Public Sub Tree_UCH()
        TreeView1.Nodes.Add("Addres: 26")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword2: 8F")
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Diag:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")

        ' As in Tree_Immo, the nine rows keyed "0" to "8" line up one-to-one with the nine Trame
        ' 2180 children above.
        DataGridView3.Rows.Add("0", "ECU", "-", "-")
        DataGridView3.Rows.Add("1", "Diag", "-", "-")
        DataGridView3.Rows.Add("2", "Supplier", "-", "-")
        DataGridView3.Rows.Add("3", "Hardware", "-", "-")
        DataGridView3.Rows.Add("4", "Program", "-", "-")
        DataGridView3.Rows.Add("5", "Version", "-", "-")
        DataGridView3.Rows.Add("6", "Calibration", "-", "-")
        DataGridView3.Rows.Add("7", "Calibration nr", "-", "-")
        DataGridView3.Rows.Add("8", "Calibration sys", "-", "-")

    End Sub
End Class
