' Fills the form's TreeView1 with a fixed two-level outline of BOSCH MP 7.0 frames. It adds eight
' root nodes, one for each of the frames 2180, 21B0, 21B1, 21B2, 21B3, 21C0, 21C1 and 21C2, and
' gives each root one child node per field label. The method takes no input and reads no other
' state, so every call builds the same structure. Children are attached by reaching each root
' through a fixed position from 0 to 7, so the order of the root Add calls must match those
' indexes. The tree must therefore be empty when the method starts.
Imports System.Data.OleDb 'accés basse données

Imports AxMSChart20Lib

Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' If TreeView1 already holds one node, "Trame 2180:" becomes Nodes(1) and its eight labels are
    ''' appended to the old node at Nodes(0). A second call without clearing adds new roots at
    ''' positions 8 to 15. All the children still go to positions 0 to 7, so the old roots get a
    ''' second set and the new roots stay empty.
    ''' </summary>
    Public Sub tree_BOSCHMP7()

        'ici je vais créer les trames pour BOSCH MP 7.0 
        '*********************************************************
        'Trame 2180
        TreeView1.Nodes.Add("Trame 2180:")
        ' Nodes(0) is the root added just above, which holds only because the tree started empty;
        ' frame 2180 gets eight children.
        TreeView1.Nodes(0).Nodes.Add("ECU:")
        TreeView1.Nodes(0).Nodes.Add("Supplier:")
        TreeView1.Nodes(0).Nodes.Add("Hardware:")
        TreeView1.Nodes(0).Nodes.Add("Program:")
        TreeView1.Nodes(0).Nodes.Add("Version:")
        TreeView1.Nodes(0).Nodes.Add("Calibration:")
        TreeView1.Nodes(0).Nodes.Add("RDEF:")
        TreeView1.Nodes(0).Nodes.Add("Reserve:")

        '*********************************************************
        'Trame 21B0
        TreeView1.Nodes.Add("Trame 21B0:")
        ' Frame 21B0 has RDEF, then FLGPP/FLGPM pairs 1 to 11 and a lone FLGPP12, which makes 24
        ' children.
        TreeView1.Nodes(1).Nodes.Add("RDEF:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP1:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM1:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP2:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM2:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP3:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM3:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP4:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM4:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP5:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM5:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP6:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM6:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP7:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM7:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP8:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM8:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP9:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM9:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP10:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM10:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP11:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM11:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP12:")

        '*********************************************************
        'Trame 21B1
        TreeView1.Nodes.Add("Trame 21B1:")
        ' Frame 21B1 has 25 children, and its labels are not unique: FLGPP6 sits at child indexes
        ' 10 and 11, and THROTTLE at 14 and 15. Any lookup of a child must use its index in the
        ' collection, since the text does not single it out.
        TreeView1.Nodes(2).Nodes.Add("RDEF:")
        TreeView1.Nodes(2).Nodes.Add("ETAIN1:")
        TreeView1.Nodes(2).Nodes.Add("ETAIN2:")
        TreeView1.Nodes(2).Nodes.Add("ETALOG1:")
        TreeView1.Nodes(2).Nodes.Add("ETALOG2:")
        TreeView1.Nodes(2).Nodes.Add("FLGPP1:")
        TreeView1.Nodes(2).Nodes.Add("FLGPP2:")
        TreeView1.Nodes(2).Nodes.Add("FLGPP3:")
        TreeView1.Nodes(2).Nodes.Add("FLGPP4:")
        TreeView1.Nodes(2).Nodes.Add("FLGPP5:")
        TreeView1.Nodes(2).Nodes.Add("FLGPP6:")
        TreeView1.Nodes(2).Nodes.Add("FLGPP6:")
        TreeView1.Nodes(2).Nodes.Add("RPM:")
        TreeView1.Nodes(2).Nodes.Add("VBAT:")
        TreeView1.Nodes(2).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(2).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(2).Nodes.Add("MAP:")
        TreeView1.Nodes(2).Nodes.Add("AAP:")
        TreeView1.Nodes(2).Nodes.Add("ECT:")
        TreeView1.Nodes(2).Nodes.Add("IAT:")
        TreeView1.Nodes(2).Nodes.Add("VITESSE:")
        TreeView1.Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(2).Nodes.Add("RESERVE:")
        TreeView1.Nodes(2).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(2).Nodes.Add("RR:")

        '****************************************************************************
        'Trame 21B2
        TreeView1.Nodes.Add("Trame 21B2:")
        ' Frame 21B2 has 22 children, starting with RDEF, ETALOG1, ETALOG2 and ETAOUT1, followed
        ' by FLGPP7 to FLGPP12 at indexes 4 to 9.
        TreeView1.Nodes(3).Nodes.Add("RDEF:")
        TreeView1.Nodes(3).Nodes.Add("ETALOG1:")
        TreeView1.Nodes(3).Nodes.Add("ETALOG2:")
        TreeView1.Nodes(3).Nodes.Add("ETAOUT1:")
        TreeView1.Nodes(3).Nodes.Add("FLGPP7:")
        TreeView1.Nodes(3).Nodes.Add("FLGPP8:")
        TreeView1.Nodes(3).Nodes.Add("FLGPP9:")
        TreeView1.Nodes(3).Nodes.Add("FLGPP10:")
        TreeView1.Nodes(3).Nodes.Add("FLGPP11:")
        TreeView1.Nodes(3).Nodes.Add("FLGPP12")
        TreeView1.Nodes(3).Nodes.Add("RPM:")
        ' This second RR node sits at index 12, right after the first at index 11; each is a
        ' separate child.
        TreeView1.Nodes(3).Nodes.Add("RR:")
        TreeView1.Nodes(3).Nodes.Add("RR:")
        TreeView1.Nodes(3).Nodes.Add("AIR:")
        TreeView1.Nodes(3).Nodes.Add("PURGE CANISTER:")
        TreeView1.Nodes(3).Nodes.Add("MS INJ:")
        TreeView1.Nodes(3).Nodes.Add("CONS:")
        ' The "---:" entries are ordinary nodes, and they hold their places so that later labels
        ' keep fixed indexes; AVANCE lands at index 18 here.
        TreeView1.Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(3).Nodes.Add("AVANCE:")
        TreeView1.Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(3).Nodes.Add("---:")

        '******************************************************************
        'Trame 21B3
        TreeView1.Nodes.Add("Trame 21B3:")
        ' Frame 21B3 has 21 children, and RR appears three times, at indexes 6, 7 and 14.
        TreeView1.Nodes(4).Nodes.Add("RDEF:")
        TreeView1.Nodes(4).Nodes.Add("VBAT:")
        TreeView1.Nodes(4).Nodes.Add("ECT:")
        TreeView1.Nodes(4).Nodes.Add("IAT:")
        TreeView1.Nodes(4).Nodes.Add("TEMP ECHAP:")
        TreeView1.Nodes(4).Nodes.Add("RPM:")
        TreeView1.Nodes(4).Nodes.Add("RR:")
        TreeView1.Nodes(4).Nodes.Add("RR:")
        TreeView1.Nodes(4).Nodes.Add("MS INJ:")
        TreeView1.Nodes(4).Nodes.Add("CONS:")
        TreeView1.Nodes(4).Nodes.Add("POS:")
        TreeView1.Nodes(4).Nodes.Add("MAP:")
        TreeView1.Nodes(4).Nodes.Add("AAP:")
        TreeView1.Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("RR:")
        TreeView1.Nodes(4).Nodes.Add("RR GAIN:")
        TreeView1.Nodes(4).Nodes.Add("RR OFFSET:")
        TreeView1.Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("AVANCE:")
        TreeView1.Nodes(4).Nodes.Add("---:")

        '*********************************************************
        'Trame 21C0
        TreeView1.Nodes.Add("Trame 21C0:")
        ' Frame 21C0 repeats the 24 labels of 21B0 in the same order, so a given child index names
        ' the same label under both roots.
        TreeView1.Nodes(5).Nodes.Add("RDEF:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP1:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM1:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP2:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM2:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP3:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM3:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP4:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM4:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP5:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM5:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP6:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM6:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP7:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM7:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP8:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM8:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP9:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM9:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP10:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM10:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP11:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM11:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP12:")

        '*****************************************************************
        'Trame 21C1
        TreeView1.Nodes.Add("Trame 21C1:")
        ' Frame 21C1 repeats the 22 labels of 21B2 in the same order, including the missing colon
        ' on FLGPP12 at index 9.
        TreeView1.Nodes(6).Nodes.Add("RDEF:")
        TreeView1.Nodes(6).Nodes.Add("ETALOG1:")
        TreeView1.Nodes(6).Nodes.Add("ETALOG2:")
        TreeView1.Nodes(6).Nodes.Add("ETAOUT1:")
        TreeView1.Nodes(6).Nodes.Add("FLGPP7:")
        TreeView1.Nodes(6).Nodes.Add("FLGPP8:")
        TreeView1.Nodes(6).Nodes.Add("FLGPP9:")
        TreeView1.Nodes(6).Nodes.Add("FLGPP10:")
        TreeView1.Nodes(6).Nodes.Add("FLGPP11:")
        TreeView1.Nodes(6).Nodes.Add("FLGPP12")
        TreeView1.Nodes(6).Nodes.Add("RPM:")
        TreeView1.Nodes(6).Nodes.Add("RR:")
        TreeView1.Nodes(6).Nodes.Add("RR:")
        TreeView1.Nodes(6).Nodes.Add("AIR:")
        TreeView1.Nodes(6).Nodes.Add("PURGE CANISTER:")
        TreeView1.Nodes(6).Nodes.Add("MS INJ:")
        TreeView1.Nodes(6).Nodes.Add("CONS:")
        TreeView1.Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes.Add("AVANCE:")
        TreeView1.Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes.Add("---:")

        '******************************************************************

        'Trame 21C2
        TreeView1.Nodes.Add("Trame 21C2:")
        ' Frame 21C2 repeats the 21B1 list without its seven FLGPP entries, which leaves 18
        ' children. Shared labels therefore sit at different indexes: RPM is child 12 under 21B1
        ' but child 5 here.
        TreeView1.Nodes(7).Nodes.Add("RDEF:")
        TreeView1.Nodes(7).Nodes.Add("ETAIN1:")
        TreeView1.Nodes(7).Nodes.Add("ETAIN2:")
        TreeView1.Nodes(7).Nodes.Add("ETALOG1:")
        TreeView1.Nodes(7).Nodes.Add("ETALOG2:")
        TreeView1.Nodes(7).Nodes.Add("RPM:")
        TreeView1.Nodes(7).Nodes.Add("VBAT:")
        TreeView1.Nodes(7).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(7).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(7).Nodes.Add("MAP:")
        TreeView1.Nodes(7).Nodes.Add("AAP:")
        TreeView1.Nodes(7).Nodes.Add("ECT:")
        TreeView1.Nodes(7).Nodes.Add("IAT:")
        TreeView1.Nodes(7).Nodes.Add("VITESSE:")
        TreeView1.Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(7).Nodes.Add("RESERVE:")
        TreeView1.Nodes(7).Nodes.Add("LAMBDA:")
        ' This is the last child of the last root; after this line Nodes(7) holds 18 children and
        ' the method ends without selecting or expanding any node.
        TreeView1.Nodes(7).Nodes.Add("RR:")

    End Sub

End Class
