' Fills TreeView1 with a fixed outline of labelled nodes, one routine per kind of control unit,
' adding captions only and no values or tags. Each routine first appends three top-level header
' nodes, an address and two keyword lines, so its first frame node lands at index 3, and any
' further frames with children at 4 and 5. Child rows are attached by looking those frame nodes up
' by absolute index, so the tree must hold no nodes on entry. No routine here clears the tree, so
' a caller that switches outline must empty it before calling the next routine.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

#Region " Declare LIB"
    
    ''' <summary>
    ''' Builds 6 top-level nodes: 3 header lines, then three frames holding 15, 15 and 9 child rows.
    ''' </summary>
    Public Sub tree_ABS_Bosch()
        ' The three header nodes take indices 0 to 2, which is why the frame added next is
        ' addressed as Nodes(3).
        Me.TreeView1.Nodes.Add("Addres: 01")
        Me.TreeView1.Nodes.Add("Keyword1: DC")
        Me.TreeView1.Nodes.Add("Keyword2: 83")
        Me.TreeView1.Nodes.Add("Trame 51: (identification)")
        ' Nodes(3) is the identification frame added just above; it exists only because exactly
        ' three nodes preceded it on an empty tree.
        Me.TreeView1.Nodes(3).Nodes.Add("Identification Calculateur:")
        Me.TreeView1.Nodes(3).Nodes.Add("Identification Fourniseur:")
        Me.TreeView1.Nodes(3).Nodes.Add("Identification SAV:")
        Me.TreeView1.Nodes(3).Nodes.Add("Identification MPR:")
        Me.TreeView1.Nodes(3).Nodes.Add("Indice MPR:")
        Me.TreeView1.Nodes(3).Nodes.Add("Identification du logiciel:")
        Me.TreeView1.Nodes(3).Nodes.Add("Reference Bosch:")
        Me.TreeView1.Nodes(3).Nodes.Add("Your fabrication:")
        Me.TreeView1.Nodes(3).Nodes.Add("Mois fabrication:")
        Me.TreeView1.Nodes(3).Nodes.Add("Anneé fabrication:")
        Me.TreeView1.Nodes(3).Nodes.Add("Your sav:")
        Me.TreeView1.Nodes(3).Nodes.Add("Mois sav:")
        Me.TreeView1.Nodes(3).Nodes.Add("Anneé sav:")
        Me.TreeView1.Nodes(3).Nodes.Add("Nclient:")
        Me.TreeView1.Nodes(3).Nodes.Add("Signature programme:")

        Me.TreeView1.Nodes.Add("Trame 58: (Defaut M)")
        ' The fault frame holds three groups of five rows in a fixed order, so group k starts at
        ' child index 5*(k-1). For example, "Tension 3:" in the third group is child 10+3 = 13.
        Me.TreeView1.Nodes(4).Nodes.Add("Defaut memoire1:")
        Me.TreeView1.Nodes(4).Nodes.Add("Etats:")
        Me.TreeView1.Nodes(4).Nodes.Add("Vitesse de reference:")
        Me.TreeView1.Nodes(4).Nodes.Add("Tension 1:")
        Me.TreeView1.Nodes(4).Nodes.Add("Compteur memoire1:")

        Me.TreeView1.Nodes(4).Nodes.Add("Defaut memoire2:")
        ' Captions such as "Etats:" and "Vitesse de reference:" repeat in every group, so a row
        ' can be told apart by its child index but not by its text.
        Me.TreeView1.Nodes(4).Nodes.Add("Etats:")
        Me.TreeView1.Nodes(4).Nodes.Add("Vitesse de reference:")
        Me.TreeView1.Nodes(4).Nodes.Add("Tension 2:")
        Me.TreeView1.Nodes(4).Nodes.Add("Compteur memoire2:")

        Me.TreeView1.Nodes(4).Nodes.Add("Defaut memoire3:")
        Me.TreeView1.Nodes(4).Nodes.Add("Etats:")
        Me.TreeView1.Nodes(4).Nodes.Add("Vitesse de reference:")
        Me.TreeView1.Nodes(4).Nodes.Add("Tension 3:")
        Me.TreeView1.Nodes(4).Nodes.Add("Compteur memoire3:")
        
        ' Top-level index 5 holds nine rows, the last frame in this outline.
        Me.TreeView1.Nodes.Add("Trame 71: (system)")
        Me.TreeView1.Nodes(5).Nodes.Add("Vitesse roue AVG:")
        Me.TreeView1.Nodes(5).Nodes.Add("Vitesse roue AVD:")
        Me.TreeView1.Nodes(5).Nodes.Add("Vitesse roue ARG:")
        Me.TreeView1.Nodes(5).Nodes.Add("Vitesse roue ARD:")
        Me.TreeView1.Nodes(5).Nodes.Add("Tension alimentation +APC:")
        Me.TreeView1.Nodes(5).Nodes.Add("Etat contacteur de stop:")
        Me.TreeView1.Nodes(5).Nodes.Add("Information ratation de pompe:")
        Me.TreeView1.Nodes(5).Nodes.Add("Etat du relais EV:")
        Me.TreeView1.Nodes(5).Nodes.Add("Vitesse vehicule:")
    End Sub

#End Region

#Region "Tree Ajout Speedcontroller"
    ''' <summary>
    ''' Builds 4 top-level nodes: the three headers and one frame with nine rows.
    ''' </summary>
    Public Sub Tree_Speed_Controller()
        '------------------ SPEED.....
        Me.TreeView1.Nodes.Add("Addres: AB")
        Me.TreeView1.Nodes.Add("Keyword1: 80")
        Me.TreeView1.Nodes.Add("Keyword1: 83")
        ' The frame lands at index 3 only when the tree started empty, because the three header
        ' nodes fill 0 to 2.
        Me.TreeView1.Nodes.Add("Trame 3150:")
        Me.TreeView1.Nodes(3).Nodes.Add("ECU:")
        Me.TreeView1.Nodes(3).Nodes.Add("Diag:")
        Me.TreeView1.Nodes(3).Nodes.Add("Supplier:")
        Me.TreeView1.Nodes(3).Nodes.Add("Hardware:")
        Me.TreeView1.Nodes(3).Nodes.Add("Program:")
        Me.TreeView1.Nodes(3).Nodes.Add("Version:")
        Me.TreeView1.Nodes(3).Nodes.Add("Calibration:")
        Me.TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        Me.TreeView1.Nodes(3).Nodes.Add("Calibration sys:")
    End Sub
#End Region

#Region "Trees_Aircon"
    ''' <summary>
    ''' Adds the same nine frame rows, with the same captions in the same order, as
    ''' Tree_Speed_Controller. Only the header values and the frame caption differ.
    ''' </summary>
    Public Sub Tree_Aircon()
        'AirCon
        Me.TreeView1.Nodes.Add("Addres: 29")
        Me.TreeView1.Nodes.Add("Keyword1: D0")
        Me.TreeView1.Nodes.Add("Keyword1: 8F")
        Me.TreeView1.Nodes.Add("Trame 2180:")
        Me.TreeView1.Nodes(3).Nodes.Add("ECU:")
        Me.TreeView1.Nodes(3).Nodes.Add("Diag:")
        Me.TreeView1.Nodes(3).Nodes.Add("Supplier:")
        Me.TreeView1.Nodes(3).Nodes.Add("Hardware:")
        Me.TreeView1.Nodes(3).Nodes.Add("Program:")
        Me.TreeView1.Nodes(3).Nodes.Add("Version:")
        Me.TreeView1.Nodes(3).Nodes.Add("Calibration:")
        Me.TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        Me.TreeView1.Nodes(3).Nodes.Add("Calibration sys:")
    End Sub
#End Region

#Region "Trees LMO, TAB, DBV, DLM et ETC ...."
    ''' <summary>
    ''' Builds 20 top-level nodes: 3 headers, then two frames at indices 3 and 4 with 8 and 3 rows,
    ''' then 15 frames without children at indices 5 to 19.
    ''' </summary>
    Public Sub tree_LMO()
        '------------------ LMO
        Me.TreeView1.Nodes.Add("Addres: 6E")
        Me.TreeView1.Nodes.Add("Keyword1: D0")
        Me.TreeView1.Nodes.Add("Keyword1: 8F")

        Me.TreeView1.Nodes.Add("Trame 2180:")
        ' These rows follow a different order from Tree_Aircon: they have no "Diag:" or "Version:"
        ' and end with "BVA group:", so a row index that fits one outline does not fit the other.
        Me.TreeView1.Nodes(3).Nodes.Add("ECU:")
        Me.TreeView1.Nodes(3).Nodes.Add("Supplier:")
        Me.TreeView1.Nodes(3).Nodes.Add("Hardware:")
        Me.TreeView1.Nodes(3).Nodes.Add("Program:")
        Me.TreeView1.Nodes(3).Nodes.Add("Calibration sys:")
        Me.TreeView1.Nodes(3).Nodes.Add("Calibration:")
        Me.TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        Me.TreeView1.Nodes(3).Nodes.Add("BVA group:")

        ' Index 4 holds the date frame, whose three rows run year, month, day, at child indices 0
        ' to 2.
        Me.TreeView1.Nodes.Add("Trame 2190:")
        Me.TreeView1.Nodes(4).Nodes.Add("YEAR:")
        Me.TreeView1.Nodes(4).Nodes.Add("MONTH:")
        Me.TreeView1.Nodes(4).Nodes.Add("DAY:")

        ' The frames 21A1 to 21AF are childless top-level nodes, 15 in all, at indices 5 to 19 in
        ' caption order.
        Me.TreeView1.Nodes.Add("Trame 21A1:")
        Me.TreeView1.Nodes.Add("Trame 21A2:")
        Me.TreeView1.Nodes.Add("Trame 21A3:")
        Me.TreeView1.Nodes.Add("Trame 21A4:")
        Me.TreeView1.Nodes.Add("Trame 21A5:")
        Me.TreeView1.Nodes.Add("Trame 21A6:")
        Me.TreeView1.Nodes.Add("Trame 21A7:")
        Me.TreeView1.Nodes.Add("Trame 21A8:")
        Me.TreeView1.Nodes.Add("Trame 21A9:")
        Me.TreeView1.Nodes.Add("Trame 21AA:")
        Me.TreeView1.Nodes.Add("Trame 21AB:")
        Me.TreeView1.Nodes.Add("Trame 21AC:")
        Me.TreeView1.Nodes.Add("Trame 21AD:")
        Me.TreeView1.Nodes.Add("Trame 21AE:")
        Me.TreeView1.Nodes.Add("Trame 21AF:")
    End Sub

    ''' <summary>
    ''' Adds the same nodes in the same order as tree_LMO, headers included, so both outlines share
    ''' every index.
    ''' </summary>
    Public Sub tree_DPO()
        Me.TreeView1.Nodes.Add("Addres: 6E")
        Me.TreeView1.Nodes.Add("Keyword1: D0")
        Me.TreeView1.Nodes.Add("Keyword1: 8F")

        Me.TreeView1.Nodes.Add("Trame 2180:")
        Me.TreeView1.Nodes(3).Nodes.Add("ECU:")
        Me.TreeView1.Nodes(3).Nodes.Add("Supplier:")
        Me.TreeView1.Nodes(3).Nodes.Add("Hardware:")
        Me.TreeView1.Nodes(3).Nodes.Add("Program:")
        Me.TreeView1.Nodes(3).Nodes.Add("Calibration sys:")
        Me.TreeView1.Nodes(3).Nodes.Add("Calibration:")
        Me.TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        Me.TreeView1.Nodes(3).Nodes.Add("BVA group:")

        Me.TreeView1.Nodes.Add("Trame 2190:")
        Me.TreeView1.Nodes(4).Nodes.Add("YEAR:")
        Me.TreeView1.Nodes(4).Nodes.Add("MONTH:")
        Me.TreeView1.Nodes(4).Nodes.Add("DAY:")

        ' The frames run 21A1 to 21AF, and none of them gets child rows.
        Me.TreeView1.Nodes.Add("Trame 21A1:")
        Me.TreeView1.Nodes.Add("Trame 21A2:")
        Me.TreeView1.Nodes.Add("Trame 21A3:")
        Me.TreeView1.Nodes.Add("Trame 21A4:")
        Me.TreeView1.Nodes.Add("Trame 21A5:")
        Me.TreeView1.Nodes.Add("Trame 21A6:")
        Me.TreeView1.Nodes.Add("Trame 21A7:")
        Me.TreeView1.Nodes.Add("Trame 21A8:")
        Me.TreeView1.Nodes.Add("Trame 21A9:")
        Me.TreeView1.Nodes.Add("Trame 21AA:")
        Me.TreeView1.Nodes.Add("Trame 21AB:")
        Me.TreeView1.Nodes.Add("Trame 21AC:")
        Me.TreeView1.Nodes.Add("Trame 21AD:")
        Me.TreeView1.Nodes.Add("Trame 21AE:")
        Me.TreeView1.Nodes.Add("Trame 21AF:")
    End Sub

#End Region

End Class
