' Builds the fixed on-screen layout for one kind of controller by adding nodes to TreeView1 and
' placeholder rows to the form's DataGridView controls. Each Sub adds top-level nodes in the same
' pattern: an address line, two keyword lines, then one node per "Trame" frame, some with labelled
' child fields. Each field that also gets a grid row is added in the same order in the tree and in
' the grid, so position links the two. Nothing is cleared first, so each Sub expects TreeView1 and
' the grids to be empty when it is called.
Imports System
Imports System.IO.Ports
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out the speed controller: frames 3150, 3151 and 3152 become top-level nodes 3, 4 and 5,
    ''' and the form's four grids each get their rows.
    ''' </summary>
    Public Sub Tree_Speed_Controller()

        TreeView1.Nodes.Add("Addres: AB")
        TreeView1.Nodes.Add("Keyword1: 80")
        TreeView1.Nodes.Add("Keyword1: 83")
        TreeView1.Nodes.Add("Trame 3150:")
        ' Item(3) only reaches "Trame 3150:" if TreeView1 held no nodes before this call; any
        ' earlier nodes would shift the index and attach these children to the wrong parent.
        TreeView1.Nodes.Item(3).Nodes.Add("ECU no:")
        TreeView1.Nodes.Item(3).Nodes.Add("Version:")
        TreeView1.Nodes.Item(3).Nodes.Add("Etat:")
        TreeView1.Nodes.Item(3).Nodes.Add("Day:")
        TreeView1.Nodes.Item(3).Nodes.Add("Month:")
        TreeView1.Nodes.Item(3).Nodes.Add("Year:")
        TreeView1.Nodes.Item(3).Nodes.Add("Eeprom:")
        ' Rows are numbered 0 to 6 in the same order as the seven children of "Trame 3150:". The
        ' last two columns start as "-".
        DataGridView3.Rows.Add("0", "ECU no", "-", "-")
        DataGridView3.Rows.Add("1", "Version", "-", "-")
        DataGridView3.Rows.Add("2", "Etat", "-", "-")
        DataGridView3.Rows.Add("3", "Day", "-", "-")
        DataGridView3.Rows.Add("4", "Month", "-", "-")
        DataGridView3.Rows.Add("5", "Year", "-", "-")
        DataGridView3.Rows.Add("6", "Eeprom", "-", "-")
        TreeView1.Nodes.Add("Trame 3151:")
        ' FLGPP becomes child 0 and FLGPM child 1 of "Trame 3151:", which is why their fields are
        ' reached through Item(0) and Item(1). Each holds eight fields, the first four labelled
        ' "---:".
        TreeView1.Nodes.Item(4).Nodes.Add("FLGPP:")
        TreeView1.Nodes.Item(4).Nodes.Item(0).Nodes.Add("---:")
        TreeView1.Nodes.Item(4).Nodes.Item(0).Nodes.Add("---:")
        TreeView1.Nodes.Item(4).Nodes.Item(0).Nodes.Add("---:")
        TreeView1.Nodes.Item(4).Nodes.Item(0).Nodes.Add("---:")
        TreeView1.Nodes.Item(4).Nodes.Item(0).Nodes.Add("Calculator defect:")
        TreeView1.Nodes.Item(4).Nodes.Item(0).Nodes.Add("Pump:")
        TreeView1.Nodes.Item(4).Nodes.Item(0).Nodes.Add("Regulator:")
        TreeView1.Nodes.Item(4).Nodes.Item(0).Nodes.Add("Power:")
        TreeView1.Nodes.Item(4).Nodes.Add("FLGPM:")
        TreeView1.Nodes.Item(4).Nodes.Item(1).Nodes.Add("---:")
        TreeView1.Nodes.Item(4).Nodes.Item(1).Nodes.Add("---:")
        TreeView1.Nodes.Item(4).Nodes.Item(1).Nodes.Add("---:")
        TreeView1.Nodes.Item(4).Nodes.Item(1).Nodes.Add("---:")
        TreeView1.Nodes.Item(4).Nodes.Item(1).Nodes.Add("Calculator defect:")
        TreeView1.Nodes.Item(4).Nodes.Item(1).Nodes.Add("Pump:")
        TreeView1.Nodes.Item(4).Nodes.Item(1).Nodes.Add("Regulator:")
        TreeView1.Nodes.Item(4).Nodes.Item(1).Nodes.Add("Power:")
        ' "Desactivation:" is a third child of frame 3151 with no fields below it and no grid row.
        TreeView1.Nodes.Item(4).Nodes.Add("Desactivation:")

        ' The 16 rows follow the tree order: rows 0 to 7 are the FLGPP fields and rows 8 to 15 the
        ' FLGPM fields. The four unnamed "---" fields of each group show "-" in the second column.
        DataGridView2.Rows.Add("FLGPP", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP", "Calculator defect", "-", "-")
        DataGridView2.Rows.Add("FLGPP", "Pump", "-", "-")
        DataGridView2.Rows.Add("FLGPP", "Regulator", "-", "-")
        DataGridView2.Rows.Add("FLGPP", "Power", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "Calculator defect", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "Pump", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "Regulator", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "Power", "-", "-")

        TreeView1.Nodes.Add("Trame 3152:")
        ' "Vitesse:" is child 0 and "Status:" is child 1, so the eight status fields below hang
        ' off Item(1).
        TreeView1.Nodes.Item(5).Nodes.Add("Vitesse:")
        TreeView1.Nodes.Item(5).Nodes.Add("Status:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("Test SRV:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("Error:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("Decel set:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("Resume off:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("Accel set:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("BVA:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("Stop:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("Brake/Clutch pedal:")

        ' The speed reading gets its own grid with a single row, labelled "01" and with km/h in
        ' the last column.
        DataGridView1.Rows.Add("01", "Vehicle speed", "-", "km/h")

        ' The eight rows match the eight "Status:" children in order, from "Test SRV" at row 0 to
        ' "Brake/Clutch pedal" at row 7.
        DataGridView5.Rows.Add("Status", "Test SRV", "-", "-")
        DataGridView5.Rows.Add("Status", "Error", "-", "-")
        DataGridView5.Rows.Add("Status", "Decel set", "-", "-")
        DataGridView5.Rows.Add("Status", "Resume off", "-", "-")
        DataGridView5.Rows.Add("Status", "Accel set", "-", "-")
        DataGridView5.Rows.Add("Status", "BVA", "-", "-")
        DataGridView5.Rows.Add("Status", "Stop", "-", "-")
        DataGridView5.Rows.Add("Status", "Brake/Clutch pedal", "-", "-")

    End Sub
    ''' <summary>
    ''' Lays out the controller at address 1C with one identification frame, 2180, as top-level node
    ''' 3.
    ''' </summary>
    Public Sub Tree_Cabrio_Controller()

        TreeView1.Nodes.Add("Addres: 1C")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword1: 8F")
        ' Its nine children are added in the same order as DataGridView3 rows 0 to 8.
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
    ''' Uses the same frame 2180 fields and rows as Tree_Cabrio_Controller. Only the address node
    ''' text (7A) is different.
    ''' </summary>
    Public Sub Tree_Diesel_Inj()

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
    ''' Same nine-field frame 2180 layout as the other 2180 controllers, with address 29. The third
    ''' node here is labelled "Keyword2".
    ''' </summary>
    Public Sub Tree_Aircon()

        TreeView1.Nodes.Add("Addres: 29")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword2: 8F")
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
    ''' Lays out the controller at address 6E. Frame 2180 has ten fields, then frame 2190 and
    ''' fifteen more frames follow.
    ''' </summary>
    Public Sub tree_LMO()

        TreeView1.Nodes.Add("Addres: 6E")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword2: 8F")
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes.Item(3).Nodes.Add("ECU:")
        TreeView1.Nodes.Item(3).Nodes.Add("Supplier:")
        TreeView1.Nodes.Item(3).Nodes.Add("Hardware:")
        TreeView1.Nodes.Item(3).Nodes.Add("Program:")
        TreeView1.Nodes.Item(3).Nodes.Add("Calibration sys:")
        TreeView1.Nodes.Item(3).Nodes.Add("Calibration:")
        TreeView1.Nodes.Item(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes.Item(3).Nodes.Add("BVA group:")
        TreeView1.Nodes.Item(3).Nodes.Add("Indice Version Calibration:")
        TreeView1.Nodes.Item(3).Nodes.Add("No BVA:")
        ' Row numbers 0 to 7 follow the order of the first eight identification fields added just above.
        DataGridView3.Rows.Add("0", "ECU", "-", "-")
        DataGridView3.Rows.Add("1", "Supplier", "-", "-")
        DataGridView3.Rows.Add("2", "Hardware", "-", "-")
        DataGridView3.Rows.Add("3", "Program", "-", "-")
        DataGridView3.Rows.Add("4", "Calibration sys", "-", "-")
        DataGridView3.Rows.Add("5", "Calibration", "-", "-")
        DataGridView3.Rows.Add("6", "Calibration nr", "-", "-")
        DataGridView3.Rows.Add("7", "BVA group", "-", "-")

        ' "Trame 2190:" is top-level node 4 and holds three date fields. None of them gets a grid
        ' row.
        TreeView1.Nodes.Add("Trame 2190:")
        TreeView1.Nodes.Item(4).Nodes.Add("YEAR:")
        TreeView1.Nodes.Item(4).Nodes.Add("MONTH:")
        TreeView1.Nodes.Item(4).Nodes.Add("DAY:")
        ' Frames 21A1 to 21AF add fifteen childless top-level nodes, taking indices 5 to 19. They
        ' get no grid rows.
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
        TreeView1.Nodes.Add("Trame 21AD:")
        TreeView1.Nodes.Add("Trame 21AE:")
        TreeView1.Nodes.Add("Trame 21AF:")

    End Sub
End Class
