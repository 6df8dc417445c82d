' Sets up and shows a diagnostic session at address 7A: Init_Fiche_34 does the 10400-baud
' handshake and reads the keywords, Tree_Fiche_34 builds the tree outline, and Fill_Fiche_34_F
' writes three read frames into it. Fill_Fiche_34_F must run after Tree_Fiche_34, since it finds
' nodes by index.
Imports System.Threading

Module Fiche_34
    'Initialisation Fiche 34
    Public Sub Init_Fiche_34()
        'Init OBD2SW
        My.Forms.Form2.Timer4A.Interval = 2000
        My.Forms.Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 stay off during the handshake and come back on only once the keywords
        ' are read.
        My.Forms.Form2.Timer1.Enabled = False
        My.Forms.Form2.Timer2.Enabled = False
        word1 = init_a("7A")
        dialog(10400, "7A", word1)
        Thread.Sleep(300)
        wait_00()
        Thread.Sleep(200)
        keywords = read_line_obd2("> ")
        'Activation window
        My.Forms.Form2.Timer4A.Enabled = True
        My.Forms.Form2.Timer5A.Enabled = True
        My.Forms.Form2.Timer1.Enabled = True
        My.Forms.Form2.Timer2.Enabled = True
        My.Forms.Form2.TextBox_Ad.Text = "7A"
        My.Forms.Form2.TextBox_Kw.Text = keywords
        My.Forms.Form2.ComboBox_Soft.Text = "SAGEM TPP X56"
        My.Forms.Form2.TextBox_Bd.Text = "10400,N,8,1"
    End Sub
    'Treeview Fiche 34
    Public Sub Tree_Fiche_34()
        'Treeview OBD2SW
        My.Forms.Form2.TREE_OBD.Nodes.Add("Addres: " & "7A")
        My.Forms.Form2.TREE_OBD.Nodes.Add("Keyword1: " & "1C")
        My.Forms.Form2.TREE_OBD.Nodes.Add("Keyword1: " & "86")
        ' Nodes are indexed in add order, so this is node 3 and the next two are 4 and 5, as
        ' Fill_Fiche_34_F expects.
        My.Forms.Form2.TREE_OBD.Nodes.Add("Trame 3150:")
        My.Forms.Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        My.Forms.Form2.TREE_OBD.Nodes(3).Nodes.Add("Diag:")
        My.Forms.Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        My.Forms.Form2.TREE_OBD.Nodes.Add("Trame 3152:")
    End Sub

    'Function Fiche OBD2SW Global
    Public Sub Fill_Fiche_34_F()
        TRAME_ID = read_trame_id_7A3150()
        TRAME_3151 = read_trame_7A_3151()
        TRAME_3152 = read_trame_7A_3152()
        ' A frame of 10 characters or fewer leaves its node label unchanged.
        If Len(TRAME_ID) > 10 Then
            My.Forms.Form2.TREE_OBD.Nodes(3).Text = ("Trame 3150 (identification):" & TRAME_ID)
        End If
        If Len(TRAME_3151) > 10 Then
            My.Forms.Form2.TREE_OBD.Nodes(4).Text = ("Trame 3151:" & TRAME_3151)
            My.Forms.Form2.L1G = "0"
            My.Forms.Form2.L1D = "1"
        End If
        If Len(TRAME_3152) > 10 Then
            My.Forms.Form2.TREE_OBD.Nodes(5).Text = ("Trame 3152:" & TRAME_3152)
        End If
    End Sub
End Module
