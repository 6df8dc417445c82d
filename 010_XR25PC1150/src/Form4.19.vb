' Builds label skeletons in TreeView1 for several devices, one method per device, each appending
' root nodes and then nested child nodes whose text ends in a colon. Every method follows the same
' layout: three header roots, then "Trame" roots that group field labels beneath them. Children
' are reached through Nodes.Item with fixed indexes, so each method relies on TreeView1 having no
' root nodes when it starts and on each parent being added before its children. None of the
' methods clears the tree, sets node values or returns anything; only label text is written.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces the deepest tree in this class: four "Trame" roots with children, where two of them
    ''' hold further nested groups, plus a final childless root.
    ''' </summary>
    Sub tree_TIR_IR()
        ' Roots 0 to 2 are the header lines; the first "Trame" root therefore lands at index 3,
        ' which every later Item(3) call depends on.
        TreeView1.Nodes.Add("Addres: 2F")
        TreeView1.Nodes.Add("Keyword1: 94")
        TreeView1.Nodes.Add("Keyword1: 94")
        ' Item(3) resolves to this node only if the tree held no roots before the call; with
        ' leftover roots, the children would attach to an earlier node.
        TreeView1.Nodes.Add("Trame 3150:")
        TreeView1.Nodes.Item(3).Nodes.Add("No Renault:")
        TreeView1.Nodes.Item(3).Nodes.Add("No Supplier:")
        TreeView1.Nodes.Item(3).Nodes.Add("No Hardware:")
        TreeView1.Nodes.Item(3).Nodes.Add("No Program:")
        TreeView1.Nodes.Item(3).Nodes.Add("Version Program:")
        TreeView1.Nodes.Item(3).Nodes.Add("No Calibration:")
        TreeView1.Nodes.Item(3).Nodes.Add("Other:")
        ' Becomes root index 4, so the following Item(4) targets it.
        TreeView1.Nodes.Add("Trame 3151:")
        TreeView1.Nodes.Item(4).Nodes.Add("Code:")
        ' Becomes root index 5; its first two children are groups that get their own children by
        ' position.
        TreeView1.Nodes.Add("Trame 3152:")
        TreeView1.Nodes.Item(5).Nodes.Add("Configuration:")
        ' Item(5).Nodes.Item(0) is the first "Configuration:" child, added just above; calling
        ' this before that Add would fail because the index would not yet exist.
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("---:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("0V LIGHT:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("CEILING LIGHT TEMP:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("---:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("MOTOR D/E:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("VERLOG:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("SOURCE STARTBLOCK:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("START BLOCK:")
        ' Added with the same text as the first group, so the two are told apart only by position:
        ' Item(0) versus Item(1).
        TreeView1.Nodes.Item(5).Nodes.Add("Configuration:")
        ' Like the first group, this one receives eight entries, with "---:" filling positions
        ' that have no name.
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("TABLEAU STARTBLOCK:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("TABLEAU STARTBLOCK:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("TELECOMMANDE:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("INFRARED:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("---:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("APPRENT:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("---:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("NUMBER KEYS 1/2:")
        ' These five are added after the two groups, so they sit at child indexes 2 to 6 of root 5
        ' and hold no children.
        TreeView1.Nodes.Item(5).Nodes.Add("TMPDESAC:")
        TreeView1.Nodes.Item(5).Nodes.Add("TMPANTSCAM:")
        TreeView1.Nodes.Item(5).Nodes.Add("DT2:")
        TreeView1.Nodes.Item(5).Nodes.Add("DT3:")
        TreeView1.Nodes.Item(5).Nodes.Add("DT4:")
        ' Becomes root index 6, the parent of five "ETAT" groups numbered 0 to 4 in the order they
        ' are added.
        TreeView1.Nodes.Add("Trame 3251:")
        ' Each "ETAT" group is created here and then filled through Item(6).Nodes.Item(n), where n
        ' is the count of groups added before it, so ETAT3 is Item(2).
        TreeView1.Nodes.Item(6).Nodes.Add("ETAT1:")
        TreeView1.Nodes.Item(6).Nodes.Item(0).Nodes.Add("---:")
        TreeView1.Nodes.Item(6).Nodes.Item(0).Nodes.Add("ACC:")
        TreeView1.Nodes.Item(6).Nodes.Item(0).Nodes.Add("APC:")
        TreeView1.Nodes.Item(6).Nodes.Item(0).Nodes.Add("ARR:")
        TreeView1.Nodes.Item(6).Nodes.Item(0).Nodes.Add("AVG:")
        TreeView1.Nodes.Item(6).Nodes.Item(0).Nodes.Add("AVD:")
        TreeView1.Nodes.Item(6).Nodes.Item(0).Nodes.Add("COMVER:")
        TreeView1.Nodes.Item(6).Nodes.Item(0).Nodes.Add("COMDEF:")
        TreeView1.Nodes.Item(6).Nodes.Add("ETAT2:")
        TreeView1.Nodes.Item(6).Nodes.Item(1).Nodes.Add("RESYNCHRO:")
        TreeView1.Nodes.Item(6).Nodes.Item(1).Nodes.Add("---:")
        TreeView1.Nodes.Item(6).Nodes.Item(1).Nodes.Add("SOURCE COMMAND:")
        TreeView1.Nodes.Item(6).Nodes.Item(1).Nodes.Add("LAST COMMAND:")
        TreeView1.Nodes.Item(6).Nodes.Item(1).Nodes.Add("FIRST KEY:")
        TreeView1.Nodes.Item(6).Nodes.Item(1).Nodes.Add("TYPE IR:")
        TreeView1.Nodes.Item(6).Nodes.Item(1).Nodes.Add("CODE OK:")
        TreeView1.Nodes.Item(6).Nodes.Item(1).Nodes.Add("FRAME OK:")
        ' This group holds eight entries, six of them "---:"; its placeholders keep its size at
        ' eight like the other groups.
        TreeView1.Nodes.Item(6).Nodes.Add("ETAT3:")
        TreeView1.Nodes.Item(6).Nodes.Item(2).Nodes.Add("---:")
        TreeView1.Nodes.Item(6).Nodes.Item(2).Nodes.Add("---:")
        TreeView1.Nodes.Item(6).Nodes.Item(2).Nodes.Add("ANTIVOL:")
        TreeView1.Nodes.Item(6).Nodes.Item(2).Nodes.Add("---:")
        TreeView1.Nodes.Item(6).Nodes.Item(2).Nodes.Add("---:")
        TreeView1.Nodes.Item(6).Nodes.Item(2).Nodes.Add("---:")
        TreeView1.Nodes.Item(6).Nodes.Item(2).Nodes.Add("---:")
        TreeView1.Nodes.Item(6).Nodes.Item(2).Nodes.Add("---:")
        TreeView1.Nodes.Item(6).Nodes.Add("ETAT4:")
        TreeView1.Nodes.Item(6).Nodes.Item(3).Nodes.Add("LED VERLOG:")
        TreeView1.Nodes.Item(6).Nodes.Item(3).Nodes.Add("0V APRES TIR:")
        TreeView1.Nodes.Item(6).Nodes.Item(3).Nodes.Add("RELEVAGE LVE:")
        TreeView1.Nodes.Item(6).Nodes.Item(3).Nodes.Add("AUTORISATION LVE:")
        TreeView1.Nodes.Item(6).Nodes.Item(3).Nodes.Add("MF:")
        TreeView1.Nodes.Item(6).Nodes.Item(3).Nodes.Add("MO:")
        TreeView1.Nodes.Item(6).Nodes.Item(3).Nodes.Add("LF:")
        TreeView1.Nodes.Item(6).Nodes.Item(3).Nodes.Add("LO:")
        ' The last group, Item(4), is filled the same way, with eight entries at positions 0 to 7.
        TreeView1.Nodes.Item(6).Nodes.Add("ETAT5:")
        TreeView1.Nodes.Item(6).Nodes.Item(4).Nodes.Add("ANTISCAN:")
        TreeView1.Nodes.Item(6).Nodes.Item(4).Nodes.Add("---:")
        TreeView1.Nodes.Item(6).Nodes.Item(4).Nodes.Add("RELECTURE ACK OK:")
        TreeView1.Nodes.Item(6).Nodes.Item(4).Nodes.Add("RELECTURE VERLOG OK:")
        TreeView1.Nodes.Item(6).Nodes.Item(4).Nodes.Add("---:")
        TreeView1.Nodes.Item(6).Nodes.Item(4).Nodes.Add("---:")
        TreeView1.Nodes.Item(6).Nodes.Item(4).Nodes.Add("TENSION BATTERY OK:")
        TreeView1.Nodes.Item(6).Nodes.Item(4).Nodes.Add("LINE VERLOG:")
        ' Root index 7 is added with no children.
        TreeView1.Nodes.Add("Trame 3353:")
    End Sub

    ''' <summary>
    ''' Builds three header roots and one "Trame" root with seven children at index 3.
    ''' </summary>
    Sub tree_eve()
        TreeView1.Nodes.Add("Addres: 37")
        TreeView1.Nodes.Add("Keyword1: F1")
        TreeView1.Nodes.Add("Keyword1: 37")
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes.Item(3).Nodes.Add("ECU:")
        TreeView1.Nodes.Item(3).Nodes.Add("Diag:")
        TreeView1.Nodes.Item(3).Nodes.Add("Supplier:")
        TreeView1.Nodes.Item(3).Nodes.Add("Hardware:")
        TreeView1.Nodes.Item(3).Nodes.Add("Program:")
        TreeView1.Nodes.Item(3).Nodes.Add("Version:")
        TreeView1.Nodes.Item(3).Nodes.Add("Calibration:")
    End Sub

    ''' <summary>
    ''' Uses the same layout as tree_eve with different header text and two more identification
    ''' children, nine in all.
    ''' </summary>
    Sub tree_charger()
        TreeView1.Nodes.Add("Addres: 32")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword1: 8F")
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes.Item(3).Nodes.Add("ECU:")
        TreeView1.Nodes.Item(3).Nodes.Add("Diag:")
        TreeView1.Nodes.Item(3).Nodes.Add("Supplier:")
        TreeView1.Nodes.Item(3).Nodes.Add("Hardware:")
        TreeView1.Nodes.Item(3).Nodes.Add("Program:")
        TreeView1.Nodes.Item(3).Nodes.Add("Version:")
        TreeView1.Nodes.Item(3).Nodes.Add("Calibration:")
        ' These two entries follow "Calibration:" as child indexes 7 and 8 under root 3.
        TreeView1.Nodes.Item(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes.Item(3).Nodes.Add("Calibration sys:")
    End Sub

    ''' <summary>
    ''' Starts with the same nine-child identification root as tree_charger, then appends a run of
    ''' childless "Trame" roots.
    ''' </summary>
    Sub Tree_Lucas()
        TreeView1.Nodes.Add("Addres: 7A")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword1: 8F")
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes.Item(3).Nodes.Add("ECU:")
        TreeView1.Nodes.Item(3).Nodes.Add("Diag:")
        TreeView1.Nodes.Item(3).Nodes.Add("Supplier:")
        TreeView1.Nodes.Item(3).Nodes.Add("Hardware:")
        TreeView1.Nodes.Item(3).Nodes.Add("Program:")
        TreeView1.Nodes.Item(3).Nodes.Add("Version:")
        TreeView1.Nodes.Item(3).Nodes.Add("Calibration:")
        TreeView1.Nodes.Item(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes.Item(3).Nodes.Add("Calibration sys:")
        ' These roots take indexes 4 to 17: thirteen labels from 21A0 to 21AC, then 21F1; none
        ' receive children here.
        TreeView1.Nodes.Add("Trame 21A0:")
        TreeView1.Nodes.Add("Trame 21A1:")
        TreeView1.Nodes.Add("Trame 21A2:")
        TreeView1.Nodes.Add("Trame 21A3:")
        TreeView1.Nodes.Add("Trame 21A4:")
        TreeView1.Nodes.Add("Trame 21A5:")
        TreeView1.Nodes.Add("Trame 21A6:")
        TreeView1.Nodes.Add("Trame 21A7:")
        TreeView1.Nodes.Add("Trame 21A8:")
        TreeView1.Nodes.Add("Trame 21A9:")
        TreeView1.Nodes.Add("Trame 21AA:")
        TreeView1.Nodes.Add("Trame 21AB:")
        TreeView1.Nodes.Add("Trame 21AC:")
        TreeView1.Nodes.Add("Trame 21F1:")
    End Sub
    ''' <summary>
    ''' Same shape as tree_charger, with only the header text different.
    ''' </summary>
    Sub Tree_Aisin_Warner()
        TreeView1.Nodes.Add("Addres: 6E")
        TreeView1.Nodes.Add("Keyword1: D5")
        TreeView1.Nodes.Add("Keyword1: 86")
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes.Item(3).Nodes.Add("ECU:")
        TreeView1.Nodes.Item(3).Nodes.Add("Diag:")
        TreeView1.Nodes.Item(3).Nodes.Add("Supplier:")
        TreeView1.Nodes.Item(3).Nodes.Add("Hardware:")
        TreeView1.Nodes.Item(3).Nodes.Add("Program:")
        TreeView1.Nodes.Item(3).Nodes.Add("Version:")
        TreeView1.Nodes.Item(3).Nodes.Add("Calibration:")
        TreeView1.Nodes.Item(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes.Item(3).Nodes.Add("Calibration sys:")
    End Sub
    ''' <summary>
    ''' Its identification root at index 3 carries six children with labels of its own, unlike the
    ''' shared "ECU/Diag" set used above.
    ''' </summary>
    Sub Tree_Ubic()
        TreeView1.Nodes.Add("Addres: AE")
        TreeView1.Nodes.Add("Keyword1: 49")
        TreeView1.Nodes.Add("Keyword1: 86")
        TreeView1.Nodes.Add("Trame 3150 (identification) :")
        TreeView1.Nodes.Item(3).Nodes.Add("Reference Renault:")
        TreeView1.Nodes.Item(3).Nodes.Add("Numero client:")
        TreeView1.Nodes.Item(3).Nodes.Add("Numero application:")
        TreeView1.Nodes.Item(3).Nodes.Add("Version soft:")
        TreeView1.Nodes.Item(3).Nodes.Add("Version hard:")
        TreeView1.Nodes.Item(3).Nodes.Add("Indice evolution:")
        ' The remaining nine "Trame" roots, indexes 4 to 12, are added without children.
        TreeView1.Nodes.Add("Trame 3151:")
        TreeView1.Nodes.Add("Trame 3152:")
        TreeView1.Nodes.Add("Trame 3153:")
        TreeView1.Nodes.Add("Trame 3154:")
        TreeView1.Nodes.Add("Trame 3155:")
        TreeView1.Nodes.Add("Trame 3156:")
        TreeView1.Nodes.Add("Trame 3157:")
        TreeView1.Nodes.Add("Trame 3159:")
        TreeView1.Nodes.Add("Trame 315A:")
    End Sub

End Class
