' Builds, one method per ECU type, a fixed skeleton in TreeView1 and placeholder rows in the
' form's DataGridViews, and handles a one-shot timer tick that starts an initialisation. Every
' tree method first appends three header nodes at indexes 0 to 2, then one node per Trame, and
' fills in field children whose positions the trailing index comments record. DataGridView3 rows
' are appended in the same order as the children of Nodes(3), so row n and child n describe the
' same field. In Tree_Speed_Controller, DataGridView2, DataGridView1 and DataGridView5 mirror the
' 3151 and 3152 nodes in the same way. Because Nodes.Add and Rows.Add both append, the hard-coded
' indexes hold only when TreeView1 and the grids are empty on entry and only one tree method runs
' per fill.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Lays out three header nodes and the Trame 3150, 3151 and 3152 nodes at top-level indexes 3,
    ''' 4 and 5, and fills four grids: DataGridView3 for 3150, DataGridView2 for the 3151 flag
    ''' entries, DataGridView1 for the speed value and DataGridView5 for the 3152 status entries.
    ''' The rows of each grid follow the child order of the node they mirror.
    ''' </summary>
    Public Sub Tree_Speed_Controller()

        '********************************************************
        ' Treeview pour Speed_Controller 4F Baud 7812,5 
        '********************************************************

        TreeView1.Nodes.Add("Addres: AB")           'TreeView1.Nodes(0)
        ' Nodes(1) and Nodes(2) carry the same "Keyword1" label, so only their index tells them
        ' apart.
        TreeView1.Nodes.Add("Keyword1: 80")         'TreeView1.Nodes(1)
        TreeView1.Nodes.Add("Keyword1: 83")         'TreeView1.Nodes(2)


        ' --------------------------------------------------------------------
        '  Trame 3150
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 3150:")                      'TreeView1.Nodes(3)
        ' Children are reached through Nodes(3) right after the parent Add. That index is correct
        ' only because exactly three nodes were added before it into an empty TreeView1.
        TreeView1.Nodes(3).nodes.Add("ECU no:")                 'TreeView1.Nodes(3).Nodes(0)
        TreeView1.Nodes(3).Nodes.Add("Version:")                'TreeView1.Nodes(3).Nodes(1)
        TreeView1.Nodes(3).nodes.Add("Etat:")                   'TreeView1.Nodes(3).Nodes(2)
        TreeView1.Nodes(3).Nodes.Add("Day:")                    'TreeView1.Nodes(3).Nodes(3)
        TreeView1.Nodes(3).Nodes.Add("Month:")                  'TreeView1.Nodes(3).Nodes(4)
        TreeView1.Nodes(3).Nodes.Add("Year:")                   'TreeView1.Nodes(3).Nodes(5)
        ' Eeprom is the last 3150 child, at index 6, and DataGridView3 ends at row 6 to match it.
        TreeView1.Nodes(3).Nodes.Add("Eeprom:")                 'TreeView1.Nodes(3).Nodes(6)

        ' DataGridView3 rows 0 to 6 follow children 0 to 6 of Nodes(3) in the same order. The
        ' first cell holds the index as text and the last two cells hold "-". For example, "Year"
        ' is child 5 and also row 5.
        DataGridView3.Rows.Add("0", ("ECU no"), "-", "-")
        DataGridView3.Rows.Add("1", ("Version"), "-", "-")
        DataGridView3.Rows.Add("2", ("Etat"), "-", "-")
        DataGridView3.Rows.Add("3", ("Day"), "-", "-")
        DataGridView3.Rows.Add("4", ("Month"), "-", "-")
        DataGridView3.Rows.Add("5", ("Year"), "-", "-")
        DataGridView3.Rows.Add("6", ("Eeprom"), "-", "-")


        ' --------------------------------------------------------------------
        '  Trame 3151
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 3151:")                          'TreeView1.Nodes(4)
        ' FLGPP and FLGPM each get eight children with the same layout: positions 0 to 3 are "---"
        ' and positions 4 to 7 are the named entries. A given name therefore sits at the same
        ' child index under both groups.
        TreeView1.Nodes(4).nodes.Add("FLGPP:")                      'TreeView1.Nodes(4).Nodes(0)
        ' The four "---" children fill positions 0 to 3, which puts Calculator defect, Pump,
        ' Regulator and Power at 4 to 7.
        TreeView1.Nodes(4).Nodes(0).nodes.Add("---:")               'TreeView1.Nodes(4).Nodes(0).Nodes(0)
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("---:")               'TreeView1.Nodes(4).Nodes(0).Nodes(1)
        TreeView1.Nodes(4).Nodes(0).nodes.Add("---:")               'TreeView1.Nodes(4).Nodes(0).Nodes(2)
        TreeView1.Nodes(4).Nodes(0).nodes.Add("---:")               'TreeView1.Nodes(4).Nodes(0).Nodes(3)
        TreeView1.Nodes(4).Nodes(0).nodes.Add("Calculator defect:") 'TreeView1.Nodes(4).Nodes(0).Nodes(4)
        TreeView1.Nodes(4).Nodes(0).nodes.Add("Pump:")              'TreeView1.Nodes(4).Nodes(0).Nodes(5)
        TreeView1.Nodes(4).Nodes(0).nodes.Add("Regulator:")         'TreeView1.Nodes(4).Nodes(0).Nodes(6)
        TreeView1.Nodes(4).Nodes(0).nodes.Add("Power:")             'TreeView1.Nodes(4).Nodes(0).Nodes(7)

        ' FLGPM is Nodes(4).Nodes(1) only because FLGPP was added first. Swapping the two Adds
        ' would swap every index below them.
        TreeView1.Nodes(4).Nodes.Add("FLGPM:")                      'TreeView1.Nodes(4).Nodes(1)
        TreeView1.Nodes(4).Nodes(1).nodes.Add("---:")               'TreeView1.Nodes(4).Nodes(1).Nodes(0)
        TreeView1.Nodes(4).Nodes(1).nodes.Add("---:")               'TreeView1.Nodes(4).Nodes(1).Nodes(1)
        TreeView1.Nodes(4).Nodes(1).nodes.Add("---:")               'TreeView1.Nodes(4).Nodes(1).Nodes(2)
        TreeView1.Nodes(4).Nodes(1).nodes.Add("---:")               'TreeView1.Nodes(4).Nodes(1).Nodes(3)
        ' "Calculator defect" is child 4 under both groups, which is row 4 for FLGPP and row 12
        ' for FLGPM in DataGridView2.
        TreeView1.Nodes(4).Nodes(1).nodes.Add("Calculator defect:") 'TreeView1.Nodes(4).Nodes(1).Nodes(4)
        TreeView1.Nodes(4).Nodes(1).nodes.Add("Pump:")              'TreeView1.Nodes(4).Nodes(1).Nodes(5)
        TreeView1.Nodes(4).Nodes(1).nodes.Add("Regulator:")         'TreeView1.Nodes(4).Nodes(1).Nodes(6)
        TreeView1.Nodes(4).Nodes(1).nodes.Add("Power:")             'TreeView1.Nodes(4).Nodes(1).Nodes(7)

        ' Desactivation is child 2 of Trame 3151. It has no children and gets no grid row.
        TreeView1.Nodes(4).nodes.Add("Desactivation:")              'TreeView1.Nodes(4).Nodes(2)

        ' DataGridView2 gets sixteen rows. Rows 0 to 7 match FLGPP children 0 to 7 and rows 8 to
        ' 15 match FLGPM children 0 to 7, so row = 8 × group + child. For example, FLGPM "Pump" is
        ' Nodes(4).Nodes(1).Nodes(5) and row 8 + 5 = 13.
        DataGridView2.Rows.Add("FLGPP", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP", "-", "-", "-")
        ' Row 4 is the first FLGPP row with a name in its second cell. Rows 0 to 3 keep "-" there,
        ' matching the "---" nodes.
        DataGridView2.Rows.Add("FLGPP", "Calculator defect", "-", "-")
        DataGridView2.Rows.Add("FLGPP", "Pump", "-", "-")
        DataGridView2.Rows.Add("FLGPP", "Regulator", "-", "-")
        DataGridView2.Rows.Add("FLGPP", "Power", "-", "-")
        ' FLGPM rows start at index 8 because the eight FLGPP rows were appended first.
        DataGridView2.Rows.Add("FLGPM", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "Calculator defect", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "Pump", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "Regulator", "-", "-")
        DataGridView2.Rows.Add("FLGPM", "Power", "-", "-")

        ' --------------------------------------------------------------------
        '  Trame 3152
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 3152:")            'TreeView1.Nodes(5)
        ' Vitesse is child 0 and has no children. Status is child 1 and holds eight children at 0
        ' to 7.
        TreeView1.Nodes(5).Nodes.Add("Vitesse:")      'TreeView1.Nodes(5).Nodes(0)
        TreeView1.Nodes(5).Nodes.Add("Status:")       'TreeView1.Nodes(5).Nodes(1)
        ' Status children are added through Nodes(5).Nodes(1), which is correct only because
        ' Vitesse already took child 0.
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Test SRV:")          'TreeView1.Nodes(5).Nodes(1).Nodes(0)
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Error:")             'TreeView1.Nodes(5).Nodes(1).Nodes(1)
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Decel set:")         'TreeView1.Nodes(5).Nodes(1).Nodes(2)
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Resume off:")        'TreeView1.Nodes(5).Nodes(1).Nodes(3)
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Accel set:")         'TreeView1.Nodes(5).Nodes(1).Nodes(4)
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("BVA:")               'TreeView1.Nodes(5).Nodes(1).Nodes(5)
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Stop:")              'TreeView1.Nodes(5).Nodes(1).Nodes(6)
        ' Brake/Clutch pedal is the eighth and last Status child, at index 7, and matches the last
        ' DataGridView5 row.
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Brake/Clutch pedal:") 'TreeView1.Nodes(5).Nodes(1).Nodes(7)

        ' The speed value gets its own DataGridView1 row with unit km/h. The eight Status entries
        ' go to DataGridView5 rows 0 to 7 in child order; for example, "Stop" is
        ' Nodes(5).Nodes(1).Nodes(6) and DataGridView5 row 6.
        DataGridView1.Rows.Add("01", "Vehicle speed", "-", "km/h")
        ' Every DataGridView5 row repeats "Status" in its first cell, and the second cell names
        ' the entry.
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
    ''' Lays out three header nodes and a single Trame 2180 node at index 3 with nine field
    ''' children, and adds DataGridView3 rows 0 to 8 in the same order. Tree_Diesel_Inj and
    ''' Tree_Aircon build the same nine-field layout and differ only in their header texts. Code
    ''' that reads Nodes(3) child n or DataGridView3 row n therefore sees the same field after any
    ''' of the three.
    ''' </summary>
    Public Sub Tree_Cabrio_Controller()

        ' -------------------ecu no—9610536180-----------------------
        '********************************************************
        ' Treeview pour Toit Cabrio 4F BRAUD 38400
        '********************************************************

        TreeView1.Nodes.Add("Addres: 1C")           'TreeView1.Nodes(0)
        TreeView1.Nodes.Add("Keyword1: DO")         'TreeView1.Nodes(1)
        TreeView1.Nodes.Add("Keyword1: 8F")        'TreeView1.Nodes(2)


        ' --------------------------------------------------------------------
        '  Trame 2180
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 2180:")              'TreeView1.Nodes(3)
        ' The nine children take indexes 0 to 8 in Add order, with "Calibration sys" last at index
        ' 8.
        TreeView1.Nodes(3).Nodes.Add("ECU:")            'TreeView1.Nodes(3).Nodes(0)
        TreeView1.Nodes(3).Nodes.Add("Diag:")           'TreeView1.Nodes(3).Nodes(1)
        TreeView1.Nodes(3).Nodes.Add("Supplier:")       'TreeView1.Nodes(3).Nodes(2)
        TreeView1.Nodes(3).Nodes.Add("Hardware:")       'TreeView1.Nodes(3).Nodes(3)
        TreeView1.Nodes(3).Nodes.Add("Program:")        'TreeView1.Nodes(3).Nodes(4)
        TreeView1.Nodes(3).Nodes.Add("Version:")        'TreeView1.Nodes(3).Nodes(5)
        TreeView1.Nodes(3).Nodes.Add("Calibration:")          'TreeView1.Nodes(3).Nodes(6)
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")          'TreeView1.Nodes(3).Nodes(7)
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")          'TreeView1.Nodes(3).Nodes(8)

        ' Row n of DataGridView3 mirrors Nodes(3).Nodes(n); for example, "Program" is child 4 and
        ' also row 4.
        DataGridView3.Rows.Add("0", ("ECU"), "-", "-")
        DataGridView3.Rows.Add("1", ("Diag"), "-", "-")
        DataGridView3.Rows.Add("2", ("Supplier"), "-", "-")
        DataGridView3.Rows.Add("3", ("Hardware"), "-", "-")
        DataGridView3.Rows.Add("4", ("Program"), "-", "-")
        DataGridView3.Rows.Add("5", ("Version"), "-", "-")
        DataGridView3.Rows.Add("6", ("Calibration"), "-", "-")
        DataGridView3.Rows.Add("7", ("Calibration nr"), "-", "-")
        DataGridView3.Rows.Add("8", ("Calibration sys"), "-", "-")

    End Sub

    ''' <summary>
    ''' Builds the same Trame 2180 layout as Tree_Cabrio_Controller under its own header texts: nine
    ''' children at Nodes(3).Nodes(0) to Nodes(3).Nodes(8) and DataGridView3 rows 0 to 8.
    ''' </summary>
    Public Sub Tree_Diesel_Inj()

        ' --------------------— ECU: 7701477616
        '********************************************************
        ' Treeview pour Diesel Inj
        '********************************************************


        TreeView1.Nodes.Add("Addres: 7A")           'TreeView1.Nodes(0)
        TreeView1.Nodes.Add("Keyword1: DO")         'TreeView1.Nodes(1)
        TreeView1.Nodes.Add("Keyword1: 8F")         'TreeView1.Nodes(2)


        ' --------------------------------------------------------------------
        '  Trame 2180
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 2180:")                                  'TreeView1.Nodes(3)
        ' The child order must stay in step with the DataGridView3 rows below. Inserting a child
        ' without inserting a row shifts every later field by one position relative to the grid.
        TreeView1.Nodes(3).Nodes.Add("ECU:")                                'TreeView1.Nodes(3).Nodes(0)
        TreeView1.Nodes(3).Nodes.Add("Diag:")                               'TreeView1.Nodes(3).Nodes(1)
        TreeView1.Nodes(3).Nodes.Add("Supplier:")                           'TreeView1.Nodes(3).Nodes(2)
        TreeView1.Nodes(3).Nodes.Add("Hardware:")                           'TreeView1.Nodes(3).Nodes(3)
        TreeView1.Nodes(3).Nodes.Add("Program:")                            'TreeView1.Nodes(3).Nodes(4)
        TreeView1.Nodes(3).Nodes.Add("Version:")                            'TreeView1.Nodes(3).Nodes(5)
        TreeView1.Nodes(3).Nodes.Add("Calibration:")                          'TreeView1.Nodes(3).Nodes(6)
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")                          'TreeView1.Nodes(3).Nodes(7)
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")                          'TreeView1.Nodes(3).Nodes(8)

        ' Rows 0 to 8 repeat the labels and order used in Tree_Cabrio_Controller, without the
        ' trailing colon of the node texts.
        DataGridView3.Rows.Add("0", ("ECU"), "-", "-")
        DataGridView3.Rows.Add("1", ("Diag"), "-", "-")
        DataGridView3.Rows.Add("2", ("Supplier"), "-", "-")
        DataGridView3.Rows.Add("3", ("Hardware"), "-", "-")
        DataGridView3.Rows.Add("4", ("Program"), "-", "-")
        DataGridView3.Rows.Add("5", ("Version"), "-", "-")
        DataGridView3.Rows.Add("6", ("Calibration"), "-", "-")
        DataGridView3.Rows.Add("7", ("Calibration nr"), "-", "-")
        DataGridView3.Rows.Add("8", ("Calibration sys"), "-", "-")

    End Sub

    ''' <summary>
    ''' Builds the same nine-field Trame 2180 layout as Tree_Cabrio_Controller and Tree_Diesel_Inj.
    ''' Only the header node texts differ.
    ''' </summary>
    Public Sub Tree_Aircon()
        ' --------------------ecu no—9610536180-----------------------
        '********************************************************
        ' Treeview pour Air_Conditioning Diesel 4F BRAUD 38400
        '********************************************************

        TreeView1.Nodes.Add("Addres: 29")           'TreeView1.Nodes(0)
        TreeView1.Nodes.Add("Keyword1: D0")         'TreeView1.Nodes(1)
        TreeView1.Nodes.Add("Keyword1: 8F")        'TreeView1.Nodes(2)


        ' --------------------------------------------------------------------
        '  Trame 2180
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 2180:")              'TreeView1.Nodes(3)
        ' Children 0 to 8 here line up with DataGridView3 rows 0 to 8, in the same order as in the
        ' other nine-field trees.
        TreeView1.Nodes(3).Nodes.Add("ECU:")            'TreeView1.Nodes(3).Nodes(0)
        TreeView1.Nodes(3).Nodes.Add("Diag:")           'TreeView1.Nodes(3).Nodes(1)
        TreeView1.Nodes(3).Nodes.Add("Supplier:")       'TreeView1.Nodes(3).Nodes(2)
        TreeView1.Nodes(3).Nodes.Add("Hardware:")       'TreeView1.Nodes(3).Nodes(3)
        TreeView1.Nodes(3).Nodes.Add("Program:")        'TreeView1.Nodes(3).Nodes(4)
        TreeView1.Nodes(3).Nodes.Add("Version:")        'TreeView1.Nodes(3).Nodes(5)
        TreeView1.Nodes(3).Nodes.Add("Calibration:")          'TreeView1.Nodes(3).Nodes(6)
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")          'TreeView1.Nodes(3).Nodes(7)
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")          'TreeView1.Nodes(3).Nodes(8)

        ' Each row's first cell is the child index as text, so "Calibration sys" is both row "8"
        ' and Nodes(3).Nodes(8).
        DataGridView3.Rows.Add("0", ("ECU"), "-", "-")
        DataGridView3.Rows.Add("1", ("Diag"), "-", "-")
        DataGridView3.Rows.Add("2", ("Supplier"), "-", "-")
        DataGridView3.Rows.Add("3", ("Hardware"), "-", "-")
        DataGridView3.Rows.Add("4", ("Program"), "-", "-")
        DataGridView3.Rows.Add("5", ("Version"), "-", "-")
        DataGridView3.Rows.Add("6", ("Calibration"), "-", "-")
        DataGridView3.Rows.Add("7", ("Calibration nr"), "-", "-")
        DataGridView3.Rows.Add("8", ("Calibration sys"), "-", "-")

    End Sub

    ''' <summary>
    ''' Lays out three header nodes, Trame 2180 at index 3 with eight fields, Trame 2190 at index 4
    ''' with three date fields, and fifteen childless Trame nodes, 21A1 to 21AF, at indexes 5 to 19.
    ''' Each Add takes the next index, so a Trame's position is 5 plus its offset from 21A1; for
    ''' example, 21AA is 9 after 21A1 and sits at 14. Only the 2180 fields get DataGridView3 rows.
    ''' </summary>
    Public Sub tree_LMO()


        '********************************************************
        ' Treeview pour 20DM_0
        '********************************************************

        TreeView1.Nodes.Add("Addres: 6E")           'TreeView1.Nodes(0)
        TreeView1.Nodes.Add("Keyword1: D0")         'TreeView1.Nodes(1)
        TreeView1.Nodes.Add("Keyword1: 8F")         'TreeView1.Nodes(2)


        ' --------------------------------------------------------------------
        '  Trame 2180
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 2180:")                                  'TreeView1.Nodes(3)
        ' These fields are added under Nodes(3), as the trailing index comments state.
        ' DataGridView3 row n corresponds to Nodes(3).Nodes(n) for n from 0 to 7. For example,
        ' "BVA group:" is Nodes(3).Nodes(7) and row "7".
        TreeView1.Nodes(3).Nodes.Add("ECU:")                                'TreeView1.Nodes(3).Nodes(0)
        ' The order differs from the nine-field layout of Tree_Cabrio_Controller. With no Diag or
        ' Version entry, Supplier moves up to child 1, and "Calibration sys" comes before
        ' "Calibration" at child 4.
        TreeView1.Nodes(3).Nodes.Add("Supplier:")                           'TreeView1.Nodes(3).Nodes(1)
        ' Hardware and Program sit at 2 and 3, one position lower than in the nine-field trees.
        TreeView1.Nodes(3).Nodes.Add("Hardware:")                           'TreeView1.Nodes(3).Nodes(2)
        TreeView1.Nodes(3).Nodes.Add("Program:")                            'TreeView1.Nodes(3).Nodes(3)
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")                    'TreeView1.Nodes(3).Nodes(4)
        TreeView1.Nodes(3).Nodes.Add("Calibration:")                          'TreeView1.Nodes(3).Nodes(5)
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")                          'TreeView1.Nodes(3).Nodes(6)
        TreeView1.Nodes(3).Nodes.Add("BVA group:")                          'TreeView1.Nodes(3).Nodes(7)



        ' Grid labels drop the trailing colon of the node texts but keep the node order, so row
        ' and child indexes agree.
        DataGridView3.Rows.Add("0", ("ECU"), "-", "-")
        DataGridView3.Rows.Add("1", ("Supplier"), "-", "-")
        DataGridView3.Rows.Add("2", ("Hardware"), "-", "-")
        DataGridView3.Rows.Add("3", ("Program"), "-", "-")
        DataGridView3.Rows.Add("4", ("Calibration sys"), "-", "-")
        DataGridView3.Rows.Add("5", ("Calibration"), "-", "-")
        DataGridView3.Rows.Add("6", ("Calibration nr"), "-", "-")
        DataGridView3.Rows.Add("7", ("BVA group"), "-", "-")


        ' --------------------------------------------------------------------
        '  Trame 2190
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 2190:")                                  'TreeView1.Nodes(4) 
        ' YEAR, MONTH and DAY go under the 2190 node, Nodes(4), at 0 to 2.
        ' They get no DataGridView3 row, so the grid stays at eight rows.
        TreeView1.Nodes(4).Nodes.Add("YEAR:")                               'TreeView1.Nodes(4).Nodes(0) 
        TreeView1.Nodes(4).Nodes.Add("MONTH:")                              'TreeView1.Nodes(4).Nodes(1) 
        TreeView1.Nodes(4).Nodes.Add("DAY:")                                'TreeView1.Nodes(4).Nodes(2) 

        ' --------------------------------------------------------------------
        '  Trame 21A1
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A1:")                                  'TreeView1.Nodes(5)
        ' --------------------------------------------------------------------
        '  Trame 21A2
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A2:")                                  'TreeView1.Nodes(6)

        ' --------------------------------------------------------------------
        '  Trame 21A3
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A3:")                                  'TreeView1.Nodes(7)

        ' --------------------------------------------------------------------
        '  Trame 21A4
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A4:")                                  'TreeView1.Nodes(8)

        ' --------------------------------------------------------------------
        '  Trame 21A5
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A5:")                                  'TreeView1.Nodes(9)

        ' --------------------------------------------------------------------
        '  Trame 21A6
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A6:")                                  'TreeView1.Nodes(10)

        ' --------------------------------------------------------------------
        '  Trame 21A7
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A7:")                                  'TreeView1.Nodes(11)

        ' --------------------------------------------------------------------
        '  Trame 21A8
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A8:")                                  'TreeView1.Nodes(12)

        ' --------------------------------------------------------------------
        '  Trame 21A9
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A9:")                                  'TreeView1.Nodes(13)

        ' --------------------------------------------------------------------
        '  Trame 21AA
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21AA:")                                  'TreeView1.Nodes(14) 

        ' --------------------------------------------------------------------
        '  Trame 21AB
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21AB:")                                  'TreeView1.Nodes(15)

        ' --------------------------------------------------------------------
        '  Trame 21AC
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21AC:")                                  'TreeView1.Nodes(16)

        ' --------------------------------------------------------------------
        '  Trame 21AD
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21AD:")                                  'TreeView1.Nodes(17)

        ' --------------------------------------------------------------------
        '  Trame 21AE
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21AE:")                                  'TreeView1.Nodes(18)

        ' --------------------------------------------------------------------
        '  Trame 21AF
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21AF:")                                  'TreeView1.Nodes(19)

    End Sub

    ''' <summary>
    ''' Lays out three header nodes and Trame 2180 at index 3 with eleven fields and matching
    ''' DataGridView3 rows 0 to 10. It then adds Trame 2190 at index 4 with three date fields and
    ''' Trame 21A1 at index 5 with twenty-four fields. Childless nodes follow: 21A2 to 21AF at 6 to
    ''' 19 and 21C0 to 21CC at 20 to 32, making thirty-three top-level nodes in all. For example,
    ''' 21C5 is 5 after 21C0 and lands at 20 + 5 = 25.
    ''' </summary>
    Public Sub tree_DPO()

        ' --------------------— ECU: 8201113691
        '********************************************************
        ' Treeview pour 6FDT_0
        '********************************************************

        TreeView1.Nodes.Add("Addres: 6E")           'TreeView1.Nodes(0)
        ' The header texts are the same as in tree_LMO, so the two trees differ only from Nodes(3)
        ' on.
        TreeView1.Nodes.Add("Keyword1: D0")         'TreeView1.Nodes(1)
        TreeView1.Nodes.Add("Keyword1: 8F")         'TreeView1.Nodes(2)


        ' --------------------------------------------------------------------
        '  Trame 2180
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 2180:")                                  'TreeView1.Nodes(3)
        ' Eleven children at 0 to 10 form the longest 2180 layout among these trees, and
        ' DataGridView3 grows to eleven rows to match.
        TreeView1.Nodes(3).Nodes.Add("ECU no:")                                'TreeView1.Nodes(3).Nodes(0)
        ' Each child here has a twin row in DataGridView3 with the same index. Adding or removing
        ' a child needs the same change in the rows below, or every later row no longer matches
        ' its node.
        TreeView1.Nodes(3).Nodes.Add("Code diagnostic:")                                'TreeView1.Nodes(3).Nodes(1)
        TreeView1.Nodes(3).Nodes.Add("Supplier no:")                           'TreeView1.Nodes(3).Nodes(2)
        TreeView1.Nodes(3).Nodes.Add("Renault no:")                           'TreeView1.Nodes(3).Nodes(3)
        TreeView1.Nodes(3).Nodes.Add("Project:")                            'TreeView1.Nodes(3).Nodes(4)
        TreeView1.Nodes(3).Nodes.Add("Version program:")                    'TreeView1.Nodes(3).Nodes(5)
        TreeView1.Nodes(3).Nodes.Add("Indice Version:")                     'TreeView1.Nodes(3).Nodes(6)
        TreeView1.Nodes(3).Nodes.Add("No Structure Calibration:")           'TreeView1.Nodes(3).Nodes(7)
        TreeView1.Nodes(3).Nodes.Add("No Version Calibration:")             'TreeView1.Nodes(3).Nodes(8)
        TreeView1.Nodes(3).Nodes.Add("Indice Version Calibration:")                          'TreeView1.Nodes(3).Nodes(9)
        TreeView1.Nodes(3).Nodes.Add("No BVA:")                          'TreeView1.Nodes(3).Nodes(10)

        ' The row index reaches two digits, so the first cell of the last row is "10". The order
        ' matches the Nodes(3) children; for example, "No BVA" is child 10 and row 10.
        DataGridView3.Rows.Add("0", ("ECU no"), "-", "-")
        DataGridView3.Rows.Add("1", ("Code diagnostic"), "-", "-")
        DataGridView3.Rows.Add("2", ("Supplier no"), "-", "-")
        DataGridView3.Rows.Add("3", ("Renault no"), "-", "-")
        DataGridView3.Rows.Add("4", ("Project"), "-", "-")
        DataGridView3.Rows.Add("5", ("Version program"), "-", "-")
        DataGridView3.Rows.Add("6", ("Indice Version"), "-", "-")
        DataGridView3.Rows.Add("7", ("No Structure Calibration"), "-", "-")
        DataGridView3.Rows.Add("8", ("No Version Calibration"), "-", "-")
        DataGridView3.Rows.Add("9", ("Indice Version Calibration"), "-", "-")
        DataGridView3.Rows.Add("10", ("No BVA"), "-", "-")


        ' --------------------------------------------------------------------
        '  Trame 2190
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 2190:")                                  'TreeView1.Nodes(4) 
        ' The 2190 date children are YEAR, MONTH and DAY at 0 to 2, with no grid rows, as in
        ' tree_LMO.
        TreeView1.Nodes(4).Nodes.Add("YEAR:")                               'TreeView1.Nodes(4).Nodes(0) 
        TreeView1.Nodes(4).Nodes.Add("MONTH:")                              'TreeView1.Nodes(4).Nodes(1) 
        TreeView1.Nodes(4).Nodes.Add("DAY:")                                'TreeView1.Nodes(4).Nodes(2) 

        ' --------------------------------------------------------------------
        '  Trame 21A1
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A1:")                                  'TreeView1.Nodes(5)
        ' Trame 21A1 gets twenty-four children at 0 to 23 and no grid rows, so its fields exist
        ' only in the tree.
        TreeView1.Nodes(5).Nodes.Add("Gearbox State:")                   'TreeView1.Nodes(5).Nodes(0)
        TreeView1.Nodes(5).Nodes.Add("Vehicule Speed:")                      'TreeView1.Nodes(5).Nodes(1)
        TreeView1.Nodes(5).Nodes.Add("Regime moteur:")                     'TreeView1.Nodes(5).Nodes(2)
        TreeView1.Nodes(5).Nodes.Add("Turbine Rev:")                     'TreeView1.Nodes(5).Nodes(3)
        TreeView1.Nodes(5).Nodes.Add("Oil Temperature:")                     'TreeView1.Nodes(5).Nodes(4)
        ' The three torque fields sit at 5, 6 and 7, in the order calculated turbine, engine,
        ' measured turbine.
        TreeView1.Nodes(5).Nodes.Add("Torque Turbine calculated:")       'TreeView1.Nodes(5).Nodes(5)
        TreeView1.Nodes(5).Nodes.Add("Torque Engine:")                 'TreeView1.Nodes(5).Nodes(6)
        TreeView1.Nodes(5).Nodes.Add("Torque Turbine measured:")                    'TreeView1.Nodes(5).Nodes(7)
        ' "Position Pedal" appears at both 8 and 9. The two nodes share a label, so only their
        ' index tells them apart.
        TreeView1.Nodes(5).Nodes.Add("Position Pedal:")                    'TreeView1.Nodes(5).Nodes(8)
        TreeView1.Nodes(5).Nodes.Add("Position Pedal:")                    'TreeView1.Nodes(5).Nodes(9)
        TreeView1.Nodes(5).Nodes.Add("Flags Sortie:")                    'TreeView1.Nodes(5).Nodes(10)
        ' "Flags Systeme" likewise occupies both 11 and 12, separated only by position.
        TreeView1.Nodes(5).Nodes.Add("Flags Systeme:")                    'TreeView1.Nodes(5).Nodes(11)
        TreeView1.Nodes(5).Nodes.Add("Flags Systeme:")                    'TreeView1.Nodes(5).Nodes(12)
        ' "Pressure" is used at 13 and again at 15, with "Oil Pressure" between them at 14.
        TreeView1.Nodes(5).Nodes.Add("Pressure:")                    'TreeView1.Nodes(5).Nodes(13)
        TreeView1.Nodes(5).Nodes.Add("Oil Pressure:")                    'TreeView1.Nodes(5).Nodes(14)
        TreeView1.Nodes(5).Nodes.Add("Pressure:")                    'TreeView1.Nodes(5).Nodes(15)
        ' Temporisation 1 to 3 sit at 16 to 18, and Correction 1-2 and 3-4 sit at 19 and 20.
        TreeView1.Nodes(5).Nodes.Add("Temporisation 1:")                    'TreeView1.Nodes(5).Nodes(16)
        TreeView1.Nodes(5).Nodes.Add("Temporisation 2:")                    'TreeView1.Nodes(5).Nodes(17)
        TreeView1.Nodes(5).Nodes.Add("Temporisation 3:")                    'TreeView1.Nodes(5).Nodes(18)
        TreeView1.Nodes(5).Nodes.Add("Correction 1-2:")                    'TreeView1.Nodes(5).Nodes(19)
        TreeView1.Nodes(5).Nodes.Add("Correction 3-4:")                    'TreeView1.Nodes(5).Nodes(20)
        ' "Program" at 21 repeats a 2180 label, but this node is Nodes(5).Nodes(21), not a child
        ' of Nodes(3).
        TreeView1.Nodes(5).Nodes.Add("Program:")                    'TreeView1.Nodes(5).Nodes(21)
        TreeView1.Nodes(5).Nodes.Add("Correction:")                    'TreeView1.Nodes(5).Nodes(22)
        ' Flags is last at 23. Appending another field after it would take index 24 without moving
        ' any earlier child.
        TreeView1.Nodes(5).Nodes.Add("Flags:")                    'TreeView1.Nodes(5).Nodes(23)


        ' --------------------------------------------------------------------
        '  Trame 21A2
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A2:")                                  'TreeView1.Nodes(6)
        ' --------------------------------------------------------------------
        '  Trame 21A3
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A3:")                                  'TreeView1.Nodes(7)

        ' --------------------------------------------------------------------
        '  Trame 21A4
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A4:")                                  'TreeView1.Nodes(8)

        ' --------------------------------------------------------------------
        '  Trame 21A5
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A5:")                                  'TreeView1.Nodes(9)

        ' --------------------------------------------------------------------
        '  Trame 21A6
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A6:")                                  'TreeView1.Nodes(10)

        ' --------------------------------------------------------------------
        '  Trame 21A7
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A7:")                                  'TreeView1.Nodes(11)

        ' --------------------------------------------------------------------
        '  Trame 21A8
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A8:")                                  'TreeView1.Nodes(12)

        ' --------------------------------------------------------------------
        '  Trame 21A9
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21A9:")                                  'TreeView1.Nodes(13)

        ' --------------------------------------------------------------------
        '  Trame 21AA
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21AA:")                                  'TreeView1.Nodes(14) 

        ' --------------------------------------------------------------------
        '  Trame 21AB
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21AB:")                                  'TreeView1.Nodes(15)

        ' --------------------------------------------------------------------
        '  Trame 21AC
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21AC:")                                  'TreeView1.Nodes(16)

        ' --------------------------------------------------------------------
        '  Trame 21AD
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21AD:")                                  'TreeView1.Nodes(17)

        ' --------------------------------------------------------------------
        '  Trame 21AE
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21AE:")                                  'TreeView1.Nodes(18)

        ' --------------------------------------------------------------------
        '  Trame 21AF
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21AF:")                                  'TreeView1.Nodes(19)


        ' --------------------------------------------------------------------
        '  Trame 21C0
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21C0:")                                  'TreeView1.Nodes(20)

        ' --------------------------------------------------------------------
        '  Trame 21C1
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21C1:")                                  'TreeView1.Nodes(21)

        ' --------------------------------------------------------------------
        '  Trame 21C2
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21C2:")                                  'TreeView1.Nodes(22)

        ' --------------------------------------------------------------------
        '  Trame 21C3
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21C3:")                                  'TreeView1.Nodes(23)

        ' --------------------------------------------------------------------
        '  Trame 21C4
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21C4:")                                  'TreeView1.Nodes(24)

        ' --------------------------------------------------------------------
        '  Trame 21C5
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21C5:")                                  'TreeView1.Nodes(25)

        ' --------------------------------------------------------------------
        '  Trame 21C6
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21C6:")                                  'TreeView1.Nodes(26)

        ' --------------------------------------------------------------------
        '  Trame 21C7
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21C7:")                                  'TreeView1.Nodes(27)

        ' --------------------------------------------------------------------
        '  Trame 21C8
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21C8:")                                  'TreeView1.Nodes(28)

        ' --------------------------------------------------------------------
        '  Trame 21C9
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21C9:")                                  'TreeView1.Nodes(29)

        ' --------------------------------------------------------------------
        '  Trame 21CA
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21CA:")                                  'TreeView1.Nodes(30)

        ' --------------------------------------------------------------------
        '  Trame 21CB
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21CB:")                                  'TreeView1.Nodes(31)


        ' --------------------------------------------------------------------
        '  Trame 21CC
        ' --------------------------------------------------------------------
        TreeView1.Nodes.Add("Trame 21CC:")                                  'TreeView1.Nodes(32)

    End Sub


#Region "Timer1"
    ''' <summary>
    ''' When Timer2 fires, the handler beeps twice, appends " initialisation " to TextBox7, calls
    ''' obd_5baud_init and then sets Timer2.Enabled to False. Timer2 therefore acts as a one-shot
    ''' delay before that call. If obd_5baud_init throws, the Enabled = False line is skipped and
    ''' Timer2 stays enabled.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' The two Beep calls give an audible cue just before the initialisation call.
        Beep()
        Beep()
        ' The text is appended rather than replaced, so each tick adds another " initialisation "
        ' to whatever TextBox7 already shows.
        TextBox7.Text = (TextBox7.Text & " initialisation ")
        obd_5baud_init()
        ' Disabling comes last, so the beeps, the text and the call all happen before the timer is
        ' switched off, and no further tick occurs until Timer2 is enabled again.
        Timer2.Enabled = False
    End Sub

#End Region

#Region "TabPage1_Click"

    ''' <summary>
    ''' The handler body is empty, so a click on TabPage1 changes nothing here.
    ''' </summary>
    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

#End Region

End Class
