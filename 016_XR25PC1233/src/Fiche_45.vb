''' <summary>
''' Sheet 45: the UCH (UBIC) body unit at address AE, keywords 49 86, read at 10400 baud with the
''' two-frame requests 31 + 50 to 31 + 5A of Adress_call. Timer4A runs Fill_Fiche_45_F (states
''' and lamps), Timer5A runs Fill_Fiche_45_S (identification and the other frames).
''' </summary>
Module Fiche_45

    Public Sub Init_Fiche_45()
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        word1 = init_a("AE")
        dialog(10400, "AE", word1)
        Threading.Thread.Sleep(200)
        wait_00()
        keywords = read_line_obd2("> ")
        Threading.Thread.Sleep(50)
        ' The pair is taken one byte later too, as the other AE sheets do.
        If Mid(keywords, 12, 5) = "49 86" Or Mid(keywords, 15, 5) = "49 86" Then Form2.ComboBox_Soft.Text = "UCH X64"
        idcom = read_trame_id_ae3150()
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.TextBox_Ad.Text = "AE"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "10400,N,8,1"
    End Sub

    ''' <summary>
    ''' Root nodes: 0 to 2 address and keywords, 3 frame 50 (identification), 4 to 12 frames 51,
    ''' 52, 53, 3154, 3155, 3156, 3157, 3159 and 315A. The fills find them by these indexes.
    ''' </summary>
    Public Sub Tree_Fiche_45()
        Form2.TREE_OBD.Nodes.Add("Addres: AE")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 49")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 86")

        Form2.TREE_OBD.Nodes.Add("Trame 50 (identification) :")
        For Each label As String In New String() {"Reference Renault", "Numero client", "Numero application", "Version soft", "Version hard", "Indice evolution"}
            Form2.Grid_OBD_ID.Rows.Add(CStr(Form2.TREE_OBD.Nodes(3).Nodes.Count), label, "-", "-")
            Form2.TREE_OBD.Nodes(3).Nodes.Add(label & ":")
        Next

        For Each frame As String In New String() {"51", "52", "53", "3154", "3155", "3156", "3157", "3159", "315A"}
            Form2.TREE_OBD.Nodes.Add("Trame " & frame & ":")
        Next
        ' Frame 51 carries nine state bytes, Etat1 to Etat9, one grid row each.
        For I As Integer = 1 To 9
            Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat" & I & ":")
            Form2.Grid_OBD_ET.Rows.Add("ETAT" & I, "Etat" & I, "-", "binary")
        Next

        ' OUTPUT_FICHE_45 sends by row index: row 0 erases the fault memory, row 1 ends the dialog.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
    End Sub

    ''' <summary>
    ''' Reads frame 51 (states) and 52, shows them, and sets the lamps of layout 45-1. A reply of
    ''' 10 characters or fewer leaves the tree and grid as they were.
    ''' </summary>
    Public Sub Fill_Fiche_45_F()
        TRAME_3151 = read_trame_ae3151()
        TRAME_3152 = read_trame_ae3152()
        If Len(TRAME_3151) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 51:" & TRAME_3151
            ' Etat k is the byte at 36 + 3*(k-1); its row shows the eight bits, bit 7 first.
            For I As Integer = 0 To 8
                Form2.TREE_OBD.Nodes(4).Nodes(I).Text = "Etat" & (I + 1) & ":" & Mid(TRAME_3151, 36 + 3 * I, 2)
                Form2.Grid_OBD_ET.Rows(I).Cells(2).Value = HexToBin(Mid(TRAME_3151, 36 + 3 * I, 2))
            Next
        End If
        If Len(TRAME_3152) > 10 Then Form2.TREE_OBD.Nodes(5).Text = "Trame 52:" & TRAME_3152

        ' Layout 45-1 (diagram xr25451): lamps follow single bits of Etat1 to Etat4 of frame 51, and
        ' L14 the fault byte of frame 3157 that Fill_Fiche_45_S last read.
        Dim etat1 As String = Mid(TRAME_3151, 36, 2)
        Dim etat2 As String = Mid(TRAME_3151, 39, 2)
        Dim etat3 As String = Mid(TRAME_3151, 42, 2)
        Dim etat4 As String = Mid(TRAME_3151, 45, 2)
        Form2.L1G = "1"
        Form2.L1D = "1"
        Form2.L2G = binval(etat1, 8)
        Form2.L3G = binval(etat3, 4)
        Form2.L3D = binval(etat3, 3)
        Form2.L4G = binval(etat2, 2)
        Form2.L4D = binval(etat2, 3)
        Form2.L5G = binval(etat1, 5)
        Form2.L10G = binval(etat1, 5)
        Form2.L12D = binval(etat1, 8)
        Form2.L13G = binval(etat4, 1)
        Form2.L13D = binval(etat2, 4)
        Form2.L14G = binval(Mid(TRAME_3157, 36, 2), 5)
        Form2.L14D = binval(Mid(TRAME_3157, 36, 2), 4)
        Form2.L15G = binval(etat1, 3)
        Form2.L15D = binval(etat1, 4)
        Form2.L16G = binval(etat4, 7)
        Form2.L16D = binval(etat4, 8)
        Form2.L17G = binval(etat4, 2)
        Form2.L17D = binval(etat4, 5)
        Form2.L18G = binval(etat4, 6)
        ' Either turn signal stalk lights L18D.
        If binval(etat4, 3) = "1" Or binval(etat4, 4) = "1" Then Form2.L18D = "1" Else Form2.L18D = "0"
        Form2.L20D = binval(etat1, 5)
        Form2.L2D = "0" : Form2.L5D = "0" : Form2.L6G = "0" : Form2.L6D = "0" : Form2.L7G = "0"
        Form2.L7D = "0" : Form2.L8G = "0" : Form2.L8D = "0" : Form2.L9G = "0" : Form2.L9D = "0"
        Form2.L10D = "0" : Form2.L11G = "0" : Form2.L11D = "0" : Form2.L12G = "0" : Form2.L19G = "0"
        Form2.L19D = "0" : Form2.L20G = "0"
    End Sub

    ''' <summary>
    ''' Reads the identification (frame 50) into node 3 and Grid_OBD_ID, and frames 53 to 315A
    ''' into their nodes.
    ''' </summary>
    Public Sub Fill_Fiche_45_S()
        TRAME_ID = read_trame_id_ae3150()
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 50 (identification) :" & TRAME_ID
            ' Field k is the byte at 36 + 3*k.
            For I As Integer = 0 To 5
                Form2.TREE_OBD.Nodes(3).Nodes(I).Text = Form2.Grid_OBD_ID.Rows(I).Cells(1).Value & ":" & Mid(TRAME_ID, 36 + 3 * I, 2)
                Form2.Grid_OBD_ID.Rows(I).Cells(2).Value = Mid(TRAME_ID, 36 + 3 * I, 2)
            Next
        End If
        TRAME_3153 = read_trame_ae3153()
        TRAME_3154 = read_trame_ae3154()
        TRAME_3155 = read_trame_ae3155()
        TRAME_3156 = read_trame_ae3156()
        TRAME_3157 = read_trame_ae3157()
        TRAME_3159 = read_trame_ae3159()
        TRAME_315A = read_trame_ae315A()
        Dim frames() As String = {TRAME_3153, TRAME_3154, TRAME_3155, TRAME_3156, TRAME_3157, TRAME_3159, TRAME_315A}
        Dim names() As String = {"53", "3154", "3155", "3156", "3157", "3159", "315A"}
        For I As Integer = 0 To 6
            If Len(frames(I)) > 10 Then Form2.TREE_OBD.Nodes(6 + I).Text = "Trame " & names(I) & ":" & frames(I)
        Next
    End Sub

    ''' <summary>
    ''' Handles clicks in column 4 of Grid_OBD_Op: row 0 sends 02 45 47, row 1 sends 02 3F 41.
    ''' </summary>
    Public Sub OUTPUT_FICHE_45(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then write_trame("024547")
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then write_trame("023F41")
    End Sub

End Module
