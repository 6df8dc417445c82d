' Builds the display layout for each supported control unit: every method adds root nodes to
' TreeView1 for the address and two keyword values, then one root node per "Trame" with that
' frame's labels as children, and adds matching rows to DataGridView3 for identification fields
' and DataGridView1 for measured values. All five methods write into the same three controls of
' Form4 and never clear them. Each method reaches its frame nodes by fixed root index (3, 4, 5).
' The tree must therefore be empty when a method starts, or those indexes land on earlier nodes.
Imports System.IO.Ports
Imports System
Imports System.Data.OleDb


Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out the tree and grids for address 01. This is the only layout here with three frame
    ''' nodes and with labels in French for both frames.
    ''' </summary>
    Public Sub tree_ABS_Bosch()
        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: DC")
        TreeView1.Nodes.Add("Keyword2: 83")
        ' The frame node becomes root index 3 because the address node and the two keyword nodes
        ' take indexes 0 to 2. That is why the children below are added through Nodes(3).
        TreeView1.Nodes.Add("Trame 51: (identification)")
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
        ' Fifteen identification rows follow, one for each child of the "Trame 51" node and in the
        ' same order. The first cell holds the position as text ("0" to "14"), so child n of
        ' Nodes(3) and grid row n carry the same label. Value and unit cells both start as "-".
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
        ' Root index 4 holds three blocks of five children each. The "Etats:" and "Vitesse de
        ' reference:" labels repeat in every block, so children can only be told apart by
        ' position. For example, the second "Etats:" is child 6 and the third is child 11. This
        ' frame gets no grid rows.
        TreeView1.Nodes.Add("Trame 58: (Defaut M)")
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
        ' Root index 5 gets nine children. DataGridView1 receives rows for only the four wheel
        ' speeds and the supply voltage.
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
        ' Each row holds a tag, an English label, a value starting at "-" and a unit. The tags run
        ' "#01" to "#04" and then jump to "#06". The grid's row order therefore matches the first
        ' four tree children and the fifth, not all nine.
        DataGridView1.Rows.Add("#01", "Front Wheel Left Speed", "-", "km/h")
        DataGridView1.Rows.Add("#02", "Front Wheel Right Speed", "-", "km/h")
        DataGridView1.Rows.Add("#03", "Rear Wheel Left Speed", "-", "km/h")
        DataGridView1.Rows.Add("#04", "Rear Wheel Right Speed", "-", "km/h")
        DataGridView1.Rows.Add("#06", "Power Supply +APC", "-", "Volt")


    End Sub

    ''' <summary>
    ''' Lays out address 07. It uses the same keyword pair and the same eight-field identification
    ''' block as Tree_INSTRJ66. Only the address and the contents of the "Trame 21C0" frame differ.
    ''' </summary>
    Public Sub Tree_COSLAD()
        TreeView1.Nodes.Add("Addres: 07")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword2: 8F")
        ' The two frame nodes again fall at root indexes 3 and 4, since three header nodes come
        ' before them.
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Diag:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Model:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")
        ' Eight identification rows numbered "0" to "7" mirror the eight children just added under
        ' Nodes(3), one to one.
        DataGridView3.Rows.Add("0", "ECU", "-", "-")
        DataGridView3.Rows.Add("1", "Diag", "-", "-")
        DataGridView3.Rows.Add("2", "Supplier", "-", "-")
        DataGridView3.Rows.Add("3", "Hardware", "-", "-")
        DataGridView3.Rows.Add("4", "Program", "-", "-")
        DataGridView3.Rows.Add("5", "Version", "-", "-")
        DataGridView3.Rows.Add("6", "Model", "-", "-")
        DataGridView3.Rows.Add("7", "Calibration", "-", "-")
        ' Root index 4 gets nine children. The nine DataGridView1 rows below repeat them in the
        ' same order, so tree child n and grid row n describe the same quantity.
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
        ' These rows leave the first cell empty, unlike the "#nn" tags used elsewhere. Units are
        ' "mm" for heights, "km/h" for speed and "val" for the remaining values.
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
    ''' Lays out address 26 with the same keywords and identification block as Tree_COSLAD. Its
    ''' "Trame 21C0" frame has seven children in a different order from Tree_COSLAD's.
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
        DataGridView3.Rows.Add("7", "Calibration", "-", "-")
        ' Seven children are added here, and the seven DataGridView1 rows below follow the same
        ' order.
        TreeView1.Nodes.Add("Trame 21C0:")
        TreeView1.Nodes(4).Nodes.Add("Rear height:")
        TreeView1.Nodes(4).Nodes.Add("Vehicle speed:")
        TreeView1.Nodes(4).Nodes.Add("Vehicle speed 2:")
        TreeView1.Nodes(4).Nodes.Add("Actuator non filtered:")
        TreeView1.Nodes(4).Nodes.Add("Actuator filtered:")
        TreeView1.Nodes(4).Nodes.Add("Actuator position:")
        TreeView1.Nodes(4).Nodes.Add("Rear height starting:")
        ' Only the first row ("#03") and the last row ("#05") carry a tag; the rows between have
        ' an empty first cell. The three actuator rows also have an empty unit cell instead of
        ' "-".
        DataGridView1.Rows.Add("#03", "Rear height", "-", "val")
        DataGridView1.Rows.Add("", "Vehicle speed", "-", "km/h")
        DataGridView1.Rows.Add("", "Vehicle speed 2", "-", "km/h")
        DataGridView1.Rows.Add("", "Actuator non filtered", "-", "")
        DataGridView1.Rows.Add("", "Actuator filtered", "-", "")
        DataGridView1.Rows.Add("", "Actuator position", "-", "")
        DataGridView1.Rows.Add("#05", "Rear height starting", "-", "val")
    End Sub

    ''' <summary>
    ''' Uses the same address and keywords as Tree_INSTRJ66 but adds only the identification frame.
    ''' No "Trame 21C0" node and no DataGridView1 rows are created, so the tree ends at root index
    ''' 3.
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
        ' These nine rows differ from the eight-row block used in Tree_COSLAD and Tree_INSTRJ66.
        ' There is no "Model" row, so "Calibration" moves to row 6, followed by "Calibration nr"
        ' and "Calibration sys" at rows 7 and 8.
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
    ''' Adds exactly the same nodes and rows as Tree_Immo, in the same order. A change to one of the
    ''' two layouts is not reflected in the other.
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
