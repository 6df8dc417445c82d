' Builds fixed label layouts for the airbag and alarm units in TreeView1, and for the airbag unit
' also in DataGridView3. Both methods only append nodes and rows; nothing here clears the controls
' or fills in values. Children are reached by position (for example TreeView1.Nodes(3).Nodes(6)),
' so every index depends on how many nodes were added before it. tree_AIRBAG therefore needs
' TreeView1 to start empty, so that its three frame headers land at root positions 3, 4 and 5.
' tree_ALARM also places its entries at root positions 0 to 3, so the two layouts are alternatives
' for one empty tree, not meant to be stacked.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form


    ' ****************************************************************************************
    ' ************************** airbag tree ***********************************************
    ' ****************************************************************************************

    Sub tree_AIRBAG()

        ' The first three root nodes take positions 0, 1 and 2 and show only the unit's address
        ' and two keyword bytes as text. The fixed count of three is what makes the first frame
        ' header land at index 3 below.
        TreeView1.Nodes.Add("Addres: 2C")
        TreeView1.Nodes.Add("Keyword1: 43")
        TreeView1.Nodes.Add("Keyword2: 07")
        ' With the tree empty on entry, this header becomes root index 3, and every
        ' TreeView1.Nodes(3) call that follows reaches it by that number. If any node were already
        ' present, those calls would address a different node.
        TreeView1.Nodes.Add("Trame 3150: (identification)")
        ' Children of the 3150 header are numbered by insertion order: 0 diagnostic mode, 1 burst
        ' 1, 2 supplier, 3 version, 4 part number, 5 part index, 6 system configuration.
        TreeView1.Nodes(3).Nodes.Add("Selection mode diagnostique:")
        TreeView1.Nodes(3).Nodes.Add("Selection salve 1:")
        TreeView1.Nodes(3).Nodes.Add("Numero fournisseur:")
        TreeView1.Nodes(3).Nodes.Add("Version electronique et logiciele:")
        TreeView1.Nodes(3).Nodes.Add("No Renault:")
        TreeView1.Nodes(3).Nodes.Add("Indice No Renault:")
        TreeView1.Nodes(3).Nodes.Add("Configuration du systeme:")
        ' Nodes(6) is "Configuration du systeme", the seventh child added above. It gets eight
        ' named sub-entries, while the other children of this frame stay single leaves.
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("Airbag lateral passager:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("Airbag lateral conducteur:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("Satellite passager:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("Satellite conducteur:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("Passager avant:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("Airbag frontal passager:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("Airbag frontal conducteur:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("Pretensioneurs avant:")
        ' Adding continues after the configuration group, so this node becomes child 7. The three
        ' EEPROM nodes that follow take indices 8, 9 and 10.
        TreeView1.Nodes(3).Nodes.Add("Type vehicule hote:")
        TreeView1.Nodes(3).Nodes.Add("Your EEPROM:")
        TreeView1.Nodes(3).Nodes.Add("Mois EEPROM:")
        TreeView1.Nodes(3).Nodes.Add("Anneé EEPROM:")
        TreeView1.Nodes(3).Nodes.Add("Etat du systeme:")
        ' Nodes(11) is "Etat du systeme" (indices 7 to 10 went to vehicle type and the three
        ' EEPROM entries). Its eight children include "---:" placeholders that keep the group's
        ' length fixed, so the named entries keep their positions.
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("EEPROM Modifee:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("Boitier verouille apres crash:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("Boitier verouille sur demande:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("Voyant allume au moment du choc:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("Pannes fugitives memorisees:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("Pannes permanentes memorisees:")
        ' These two leaves become children 12 and 13, ending the 3150 frame at fourteen direct
        ' children.
        TreeView1.Nodes(3).Nodes.Add("Nombre de effacement de EEPROM:")
        TreeView1.Nodes(3).Nodes.Add("Nombre de parametres de mise a feu:")

        ' The grid gets one row per 3150 item, numbered 0 to 15. The first column is the row
        ' number as text, the second the label, and two "-" placeholders fill the remaining
        ' columns. DataGridView3 therefore needs at least four columns already defined, or
        ' Rows.Add fails on the extra values.
        Me.DataGridView3.Rows.Add("0", "Selection mode diagnostique", "-", "-")
        Me.DataGridView3.Rows.Add("1", "Selection salve 1", "-", "-")
        Me.DataGridView3.Rows.Add("2", "Numero fournisseur", "-", "-")
        ' The single tree node "Version electronique et logiciele" is split into three grid rows
        ' (3, 4, 5). From this point the grid numbers no longer match the tree child indices: "No
        ' Renault" is grid row 6 but tree child 4.
        Me.DataGridView3.Rows.Add("3", "Version electronique", "-", "-")
        Me.DataGridView3.Rows.Add("4", "Version logiciele", "-", "-")
        Me.DataGridView3.Rows.Add("5", "Version logiciele", "-", "-")
        Me.DataGridView3.Rows.Add("6", "No Renault", "-", "-")
        Me.DataGridView3.Rows.Add("7", "Indice No Renault", "-", "-")
        ' The grid holds only one row for the system configuration and one for the system state.
        ' It has no rows for their eight sub-entries, which exist only in the tree.
        Me.DataGridView3.Rows.Add("8", "Configuration du systeme", "-", "-")
        Me.DataGridView3.Rows.Add("9", "Type vehicule hote", "-", "-")
        Me.DataGridView3.Rows.Add("10", "Your EEPROM", "-", "-")
        Me.DataGridView3.Rows.Add("11", "Mois EEPROM", "-", "-")
        Me.DataGridView3.Rows.Add("12", "Anneé EEPROM", "-", "-")
        Me.DataGridView3.Rows.Add("13", "Etat du systeme", "-", "-")
        Me.DataGridView3.Rows.Add("14", "Nombre de effacement de EEPROM", "-", "-")
        Me.DataGridView3.Rows.Add("15", "Nombre de parametres de mise a feu", "-", "-")

        ' ********************  Airbag Trame 3151 ***********************************************

        TreeView1.Nodes.Add("Trame 3151: (Defaut M)")
        TreeView1.Nodes(4).Nodes.Add("Selection du mode diagnostique:")
        TreeView1.Nodes(4).Nodes.Add("Selection de salve no 2:")
        ' Children 0 and 1 are the mode and burst selections, so this permanent frontal-airbag
        ' group is child 2. Each permanent group that follows takes the next index, up to 8.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents des lignes airbags fronteux:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager cc0:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager cc1:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager co:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager cc:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur cc0:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur cc1:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur co:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur cc:")
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents des lignes airbags lateral:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager cc0:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager cc1:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager co:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager cc:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur cc0:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur cc1:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur co:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur cc:")
        ' Child 4 has eight children, and the four "---:" entries fill its first slots. That keeps
        ' the pretensioner entries at sub-indices 4 to 7, the same positions they hold in the
        ' fugitive pretensioner group further down.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents des lignes prentensioneurs:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs cc0:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs cc1:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs co:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs cc:")
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents internes:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("Anomalie electronique interne:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("Trop de micro coupures:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("Tension hors gamme:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents systeme DPP:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Erreur communication DPP:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut capteur 3:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut capteur 2:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut capteur 1:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut alimentation DPP:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut DPP:")
        ' Both this configuration group (child 7) and the front satellites group (child 8) consist
        ' only of "---:" placeholders. They still add eight children each, and that keeps the
        ' index count right for the fugitive groups appended after them.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents configuration:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents satellites avant:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        ' The fugitive groups repeat the permanent groups in the same order, so each one sits
        ' seven positions later. For example, permanent frontal is child 2 and fugitive frontal is
        ' child 9, and permanent DPP is child 6 and fugitive DPP is child 13.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives des lignes airbags fronteux:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager cc0:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager cc1:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager co:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager cc:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur cc0:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur cc1:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur co:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur cc:")
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives des lignes airbags lateral:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager cc0:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager cc1:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager co:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager cc:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur cc0:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur cc1:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur co:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur cc:")
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives des lignes prentensioneurs:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs cc0:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs cc1:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs co:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs cc:")
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives internes:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Anomalie electronique interne:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Trop de micro coupures:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Tension hors gamme:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")
        ' Child 13 mirrors child 6 entry for entry, so the same sub-index refers to the same fault
        ' in both groups (sub-index 2 is the DPP communication error in each).
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives systeme DPP:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Erreur communication DPP:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut capteur 3:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut capteur 2:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut capteur 1:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut alimentation DPP:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut DPP:")
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives configuration:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        ' The last group of frame 3151 is child 15, which leaves the frame with sixteen direct
        ' children of eight entries each. None of them get rows in DataGridView3.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives satellites avant:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")

        ' ********************  Airbag Trame 3152 ***********************************************

        TreeView1.Nodes.Add("Trame 3152: (Defaut P)")
        TreeView1.Nodes(5).Nodes.Add("Selection du mode diagnostique:")
        TreeView1.Nodes(5).Nodes.Add("Selection de salve no 3:")
        ' After the two selection entries, three eight-slot groups follow: internal faults 1
        ' (child 2), internal faults 2 (child 3) and sensors (child 4). Their "---:" entries keep
        ' each group at eight positions.
        TreeView1.Nodes(5).Nodes.Add("Etat defauts internes calculateur no 1:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut chien de garde extern:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut EEPROM:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut RAM:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut C condensateur systeme:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut Vc energie systeme:")
        TreeView1.Nodes(5).Nodes.Add("Etat defauts internes calculateur no 2:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("Defaut transistor pretensionneur passager:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("Defaut transistor pretensionneur conducteur:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("Defaut transistor airbag passager:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("Defaut transistor airbag conducteur:")
        TreeView1.Nodes(5).Nodes.Add("Etat des capteurs:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Arming sensor hors gamma ou defaillant:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Accellerometer hors gamma ou defaillant:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        ' From here on the entries are single leaves without sub-nodes, numbered from child 5
        ' (energy reserve voltage) up to child 24.
        TreeView1.Nodes(5).Nodes.Add("Tension reserve d'energie airbag + pretensionneur:")
        TreeView1.Nodes(5).Nodes.Add("Capacite condensateur reserve d'energie airbag + pretensionneur:")
        ' Impedance, 12V leak and 0V leak come in groups of three per output. The driver airbag
        ' takes children 7 to 9, the passenger airbag 10 to 12, the driver pretensioner 13 to 15
        ' and the passenger pretensioner 16 to 18.
        TreeView1.Nodes(5).Nodes.Add("Impendance airbag conducteur:")
        TreeView1.Nodes(5).Nodes.Add("Fuites au 12V airbag conducteur:")
        TreeView1.Nodes(5).Nodes.Add("Fuites au 0V airbag conducteur:")
        TreeView1.Nodes(5).Nodes.Add("Impendance airbag passager:")
        TreeView1.Nodes(5).Nodes.Add("Fuites au 12V airbag passager:")
        TreeView1.Nodes(5).Nodes.Add("Fuites au 0V airbag passager:")
        TreeView1.Nodes(5).Nodes.Add("Impendance pretensioneur conducteur:")
        TreeView1.Nodes(5).Nodes.Add("Fuites au 12V pretensioneur conducteur:")
        TreeView1.Nodes(5).Nodes.Add("Fuites au 0V pretensioneur conducteur:")
        TreeView1.Nodes(5).Nodes.Add("Impendance pretensioneur passager:")
        TreeView1.Nodes(5).Nodes.Add("Fuites au 12V pretensioneur passager:")
        TreeView1.Nodes(5).Nodes.Add("Fuites au 0V pretensioneur passager:")
        TreeView1.Nodes(5).Nodes.Add("Consommation temoin d'álerte:")
        TreeView1.Nodes(5).Nodes.Add("Fuites au 12V temoin d'álerte:")
        TreeView1.Nodes(5).Nodes.Add("Fuites au 0V temoin d'álerte:")
        ' The supply voltage leaf is child 22. The next two leaves reuse the text of children 17
        ' and 18 but are separate nodes at indices 23 and 24, so any lookup has to go by position
        ' and not by label text.
        TreeView1.Nodes(5).Nodes.Add("Tension d'alimenation +APC:")
        TreeView1.Nodes(5).Nodes.Add("Fuites au 12V pretensioneur passager:")
        TreeView1.Nodes(5).Nodes.Add("Fuites au 0V pretensioneur passager:")

    End Sub

    ' ****************************************************************************************
    ' ************************** alarm tree ***********************************************
    ' ****************************************************************************************

    Sub tree_ALARM()

        ' Only four root nodes are added, at positions 0 to 3: address, two keywords and a 3150
        ' header with no children. No grid rows are added. These are the same positions
        ' tree_AIRBAG uses, so the tree must be empty before this method runs for those indices to
        ' hold.
        TreeView1.Nodes.Add("Addres: 38")
        TreeView1.Nodes.Add("Keyword1: 2A")
        TreeView1.Nodes.Add("Keyword2: 07")
        TreeView1.Nodes.Add("Trame 3150: (identification)")


    End Sub

End Class
