' Shows diagnostic data for one electronic unit in TreeView1. One of the builder methods first
' fills the tree with fixed labels. On each tick, Timer1 then rewrites the matching labels with
' slices of the frame strings read_trame_id and read_trame_A0 to read_trame_AF. Each rewrite first
' checks the label's opening text, so a node is filled only when the expected label sits at that
' index. Because the new text keeps the same opening, the same node is refreshed again on every
' tick. Timer1 does this only while Form2's ComboBox1 reads 27-1 or 27-2, and Timer5 only sets
' TextBox6 back to gray.
Imports System.IO.Ports
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    '--------------------------------------------------------------------------------------------

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' Any other colour given to TextBox6 lasts only until the next Timer5 tick, which sets it
        ' back to gray.
        TextBox6.BackColor = Color.Gray
    End Sub

    ''' <summary>
    ''' Left empty, so selecting a node changes nothing on the form.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

    End Sub
    ''' <summary>
    ''' No data is read here: the labels only follow what the read_trame_ strings hold at the moment
    ''' of the tick, so they change only as far as those strings changed between ticks.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim recep_id As String
        Dim A0_str As String   'DEFAUT i et cal 9
        Dim A1_str As String
        Dim A2_str As String
        Dim A3_str As String ' value 1_4
        Dim A4_str As String
        Dim A5_str As String
        Dim A6_str As String
        Dim A7_str As String
        Dim A8_str As String 'security
        Dim Ab_str As String 'etat contacteur de stop
        Dim AC_str As String 'information ratation de pompe
        Dim AD_str As String 'etat relais ev
        Dim Ai_str As String 'vitesse vehicule
        Dim AE_str As String

        Dim cal_TX1 As String
        Dim cal_TX2 As String
        ' All slices start empty, and every use of them sits inside the 27-1/27-2 branch below, so
        ' any other unit type leaves the tree exactly as it was.
        A0_str = ""
        A1_str = ""
        A2_str = ""
        A3_str = ""
        A4_str = ""
        A5_str = ""
        A6_str = ""
        A7_str = ""
        A8_str = ""
        Ab_str = ""
        AC_str = ""
        AD_str = ""
        Ai_str = ""
        AE_str = ""
        recep_id = ""
        cal_TX1 = ""
        cal_TX2 = ""

        ' Only these two ComboBox1 selections are handled; any other text skips the whole refresh.
        If Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2" Then ' information de type 27-1 27-2 soit ABS 4x4 ou ABS 4x2

            ' Each frame string is cut from its 36th character, dropping the first 35, and the
            ' length varies per frame. For A0 the length is 33, which gives eleven two-character
            ' fields at the three-character spacing used below (starts 1, 4, ..., 31). A frame of
            ' 35 characters or fewer gives an empty slice rather than an error, and a short frame
            ' gives a shorter slice.
            A0_str = Mid(read_trame_A0, 36, 33)
            A1_str = Mid(read_trame_a1, 36, 66)
            A2_str = Mid(read_trame_A2, 36, 69)
            A3_str = Mid(read_trame_A3, 36, 45)
            A4_str = Mid(read_trame_A4, 36, 54)
            A5_str = Mid(read_trame_A5, 36, 45)
            A6_str = Mid(read_trame_A6, 36, 69)
            A7_str = Mid(read_trame_A7, 36, 54)
            A8_str = Mid(read_trame_A8, 36, 30)
            Ab_str = Mid(read_trame_Ab, 36, 36)
            AC_str = Mid(read_trame_AC, 36, 18)
            AD_str = Mid(read_trame_AD, 36, 66)
            ' Ai_str holds the slice of read_trame_AE and AE_str holds the slice of read_trame_AF.
            ' Further down, the node labelled 21AE receives Ai_str and the node labelled 21AF
            ' receives AE_str.
            Ai_str = Mid(read_trame_AE, 36, 18)
            AE_str = Mid(read_trame_AF, 36, 69)
            ' Find the donnes of unit recep

            recep_id = Mid(read_trame_id, 36, 78)

            ' Guarded rewrite: Mid takes the first 11 characters of the current label and compares
            ' them with the fixed prefix. Writing that prefix back, followed by the data, keeps
            ' the test true for the next tick. A label that does not start this way is left alone.
            If Mid(TreeView1.Nodes(0).Text, 1, 11) = "Trame 2180:" Then
                TreeView1.Nodes(0).Text = "Trame 2180:" & recep_id

            End If
            ' The identification children are cut from fixed positions in the 78-character slice;
            ' for example, ECU takes characters 1 to 14.
            If Mid(TreeView1.Nodes(0).Nodes(0).Text, 1, 3) = "ECU" Then
                TreeView1.Nodes(0).Nodes(0).Text = "ECU:" & Mid(recep_id, 1, 14)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(1).Text, 1, 4) = "Diag" Then
                ' Diag takes characters 13 and 14, so it repeats the last two characters shown in
                ' the ECU label.
                TreeView1.Nodes(0).Nodes(1).Text = "Diag:" & Mid(recep_id, 13, 2)

            End If
            ' Supplier, Hardware and Program take back-to-back ranges: 16 to 19, 20 to 27 and 28
            ' to 41. From Version on, each field is followed by one skipped character: 43 to 47,
            ' 49 to 53, 55 to 56 and 58 to 59.
            If Mid(TreeView1.Nodes(0).Nodes(2).Text, 1, 8) = "Supplier" Then
                TreeView1.Nodes(0).Nodes(2).Text = "Supplier:" & Mid(recep_id, 16, 4)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(3).Text, 1, 8) = "Hardware" Then
                TreeView1.Nodes(0).Nodes(3).Text = "Hardware:" & Mid(recep_id, 20, 8)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(4).Text, 1, 7) = "Program" Then
                TreeView1.Nodes(0).Nodes(4).Text = "Program:" & Mid(recep_id, 28, 14)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(5).Text, 1, 7) = "Version" Then
                TreeView1.Nodes(0).Nodes(5).Text = "Version:" & Mid(recep_id, 43, 5)

            End If
            ' Children 6, 7 and 8 all start with Calibration, so each index is checked on its own
            ' and gets its own range of recep_id.
            If Mid(TreeView1.Nodes(0).Nodes(6).Text, 1, 11) = "Calibration" Then
                TreeView1.Nodes(0).Nodes(6).Text = "Calibration:" & Mid(recep_id, 49, 5)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(7).Text, 1, 11) = "Calibration" Then
                TreeView1.Nodes(0).Nodes(7).Text = "Calibration:" & Mid(recep_id, 55, 2)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(8).Text, 1, 11) = "Calibration" Then
                TreeView1.Nodes(0).Nodes(8).Text = "Calibration:" & Mid(recep_id, 58, 2)

            End If


            If Mid(TreeView1.Nodes(1).Text, 1, 11) = "Trame 21A0:" Then
                TreeView1.Nodes(1).Text = "Trame 21A0:" & A0_str

            End If

            ' Each fault node shows a two-character field of A0_str followed by the same field
            ' passed through HexToBin. Fields start three characters apart (1, 4, 7, 10, 13, 16),
            ' so field k starts at 1 + 3k. Only the first six of the eleven fields are shown.
            If Mid(TreeView1.Nodes(1).Nodes(0).Text, 1, 19) = "Pannes permanente 1" Then
                TreeView1.Nodes(1).Nodes(0).Text = "Pannes permanente 1:" & Mid(A0_str, 1, 2) & "- " & HexToBin(Mid(A0_str, 1, 2))

            End If

            ' The check uses 17 characters here, the length of "Pannes fugitive 1", against 19 for
            ' the permanente labels.
            If Mid(TreeView1.Nodes(1).Nodes(1).Text, 1, 17) = "Pannes fugitive 1" Then
                TreeView1.Nodes(1).Nodes(1).Text = "Pannes fugitive 1:" & Mid(A0_str, 4, 2) & "- " & HexToBin(Mid(A0_str, 4, 2))

            End If
            If Mid(TreeView1.Nodes(1).Nodes(2).Text, 1, 19) = "Pannes permanente 2" Then
                TreeView1.Nodes(1).Nodes(2).Text = "Pannes permanente 2:" & Mid(A0_str, 7, 2) & "- " & HexToBin(Mid(A0_str, 7, 2))

            End If
            If Mid(TreeView1.Nodes(1).Nodes(3).Text, 1, 17) = "Pannes fugitive 2" Then
                TreeView1.Nodes(1).Nodes(3).Text = "Pannes fugitive 2:" & Mid(A0_str, 10, 2) & "- " & HexToBin(Mid(A0_str, 10, 2))

            End If
            If Mid(TreeView1.Nodes(1).Nodes(4).Text, 1, 19) = "Pannes permanente 3" Then
                TreeView1.Nodes(1).Nodes(4).Text = "Pannes permanente 3:" & Mid(A0_str, 13, 2) & "- " & HexToBin(Mid(A0_str, 13, 2))

            End If
            If Mid(TreeView1.Nodes(1).Nodes(5).Text, 1, 17) = "Pannes fugitive 3" Then
                TreeView1.Nodes(1).Nodes(5).Text = "Pannes fugitive 3:" & Mid(A0_str, 16, 2) & "- " & HexToBin(Mid(A0_str, 16, 2))

            End If
            '------------------------------------------------------------------------------
            If Mid(TreeView1.Nodes(2).Text, 1, 11) = "Trame 21A1:" Then
                ' Frames 21A1 to 21A8 sit at top-level indices 2 to 9 and show only their raw
                ' slice, with no child breakdown.
                TreeView1.Nodes(2).Text = "Trame 21A1:" & A1_str

            End If
            If Mid(TreeView1.Nodes(3).Text, 1, 11) = "Trame 21A2:" Then
                TreeView1.Nodes(3).Text = "Trame 21A2:" & A2_str

            End If
            If Mid(TreeView1.Nodes(4).Text, 1, 11) = "Trame 21A3:" Then
                TreeView1.Nodes(4).Text = "Trame 21A3:" & A3_str

            End If
            If Mid(TreeView1.Nodes(5).Text, 1, 11) = "Trame 21A4:" Then
                TreeView1.Nodes(5).Text = "Trame 21A4:" & A4_str

            End If
            If Mid(TreeView1.Nodes(6).Text, 1, 11) = "Trame 21A5:" Then
                TreeView1.Nodes(6).Text = "Trame 21A5:" & A5_str

            End If
            If Mid(TreeView1.Nodes(7).Text, 1, 11) = "Trame 21A6:" Then
                TreeView1.Nodes(7).Text = "Trame 21A6:" & A6_str

            End If
            If Mid(TreeView1.Nodes(8).Text, 1, 11) = "Trame 21A7:" Then
                TreeView1.Nodes(8).Text = "Trame 21A7:" & A7_str

            End If
            If Mid(TreeView1.Nodes(9).Text, 1, 11) = "Trame 21A8:" Then
                TreeView1.Nodes(9).Text = "Trame 21A8:" & A8_str

            End If
            '-------------------------------------------------------------------------
            If Mid(TreeView1.Nodes(12).Text, 1, 11) = "Trame 21AB:" Then
                ' Indices 10 and 11 are not touched by this handler; frames 21AB to 21AF sit at
                ' indices 12 to 16.
                TreeView1.Nodes(12).Text = "Trame 21AB:" & Ab_str

            End If
            If Mid(TreeView1.Nodes(13).Text, 1, 11) = "Trame 21AC:" Then
                TreeView1.Nodes(13).Text = "Trame 21AC:" & AC_str

            End If
            If Mid(TreeView1.Nodes(14).Text, 1, 11) = "Trame 21AD:" Then
                TreeView1.Nodes(14).Text = "Trame 21AD:" & AD_str

            End If
            If Mid(TreeView1.Nodes(15).Text, 1, 11) = "Trame 21AE:" Then
                TreeView1.Nodes(15).Text = "Trame 21AE:" & Ai_str

            End If
            If Mid(TreeView1.Nodes(16).Text, 1, 11) = "Trame 21AF:" Then
                TreeView1.Nodes(16).Text = "Trame 21AF:" & AE_str

            End If

        End If
    End Sub

    ''' <summary>
    ''' Appends the ABS tree: three header nodes, then four frame nodes with child labels. The
    ''' children are added through the fixed indices 3 to 6, which point at the frame nodes only if
    ''' TreeView1 was empty before the call; otherwise they end up under whatever nodes hold those
    ''' indices.
    ''' </summary>
    Public Sub tree_ABS_4x2()

        ' The header nodes get no children, and both keyword nodes carry the same Keyword1 label.
        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86")

        '----------------------------
        TreeView1.Nodes.Add("Trame 51: (identification)") '3
        ' The identification frame gets fifteen child labels, added in the order they should
        ' appear.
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

        '----------------------------
        TreeView1.Nodes.Add("Trame 58: (Defaut M)") '4
        ' Both fault frames, 58 and 59, receive the same eight child labels, covering four
        ' sensors, the valves, the speed signal, the supply and the unit itself.
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(4).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(4).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(4).Nodes.Add("Defaut calculateur:")

        '----------------------------
        TreeView1.Nodes.Add("Trame 59: (Defaut P)") '5
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(5).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(5).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(5).Nodes.Add("Defaut calculateur:")

        '----------------------------
        TreeView1.Nodes.Add("Trame 71: (system)") '6
        ' The system frame gets nine children: four wheel speeds, the supply voltage, then the
        ' states that the Timer1 declarations annotate (stop switch, pump rotation, valve relay,
        ' vehicle speed).
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(6).Nodes.Add("Tension alimentation +APC:")
        TreeView1.Nodes(6).Nodes.Add("Etat contacteur de stop:")
        TreeView1.Nodes(6).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(6).Nodes.Add("Etat du relais EV:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse vehicule:")

    End Sub
    ''' <summary>
    ''' Adds the same nodes and labels as tree_ABS_4x2 and has the same need for an empty TreeView1
    ''' before the call, since children are placed through the fixed indices 3 to 6.
    ''' </summary>
    Public Sub tree_ABS_4x4()

        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86")

        '----------------------------
        TreeView1.Nodes.Add("Trame 51: (identification)") '3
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

        '----------------------------
        TreeView1.Nodes.Add("Trame 58: (Defaut M)") '4
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(4).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(4).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(4).Nodes.Add("Defaut calculateur:")

        '----------------------------
        TreeView1.Nodes.Add("Trame 59: (Defaut P)") '5
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(5).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(5).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(5).Nodes.Add("Defaut calculateur:")

        '----------------------------
        TreeView1.Nodes.Add("Trame 71: (system)") '6
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(6).Nodes.Add("Tension alimentation +APC:")
        TreeView1.Nodes(6).Nodes.Add("Etat contacteur de stop:")
        TreeView1.Nodes(6).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(6).Nodes.Add("Etat du relais EV:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse vehicule:")

    End Sub
    ''' <summary>
    ''' Builds the tree for the unit at address 2A: frame nodes 50 to 54 with children at indices 3
    ''' to 7, then a Trame 32 node at index 8 with no children. As with the ABS builders, the
    ''' indices line up only when TreeView1 starts empty.
    ''' </summary>
    Public Sub Tree_Siege()

        TreeView1.Nodes.Add("Addres: 2A")
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86")

        TreeView1.Nodes.Add("Trame 50: (identification)") '3
        TreeView1.Nodes(3).Nodes.Add("NRenault:")
        TreeView1.Nodes(3).Nodes.Add("Nclient:")
        TreeView1.Nodes(3).Nodes.Add("Signature programme:")
        TreeView1.Nodes.Add("Trame 51: (Information générales)") '4
        TreeView1.Nodes(4).Nodes.Add("Etat calculateur:")
        ' NRenault appears under both frame 50 and frame 51, so a lookup by label text alone would
        ' find two nodes.
        TreeView1.Nodes(4).Nodes.Add("NRenault:")
        TreeView1.Nodes(4).Nodes.Add("Jour derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Mois derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Annee derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Nombre d'effacements EEPROM:")
        TreeView1.Nodes(4).Nodes.Add("Capteur de reset a chaud:")

        TreeView1.Nodes.Add("Trame 52: (Etats des entrées)") '5
        TreeView1.Nodes(5).Nodes.Add("Etat des entrées:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 1:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 2:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 3:")

        TreeView1.Nodes.Add("Trame 53: (Défauts Présents)") '6
        ' Frames 53 and 54 each get the same nine child labels, numbered 1 to 9, and differ only
        ' in the parent node.
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 1:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 2:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 3:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 4:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 5:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 6:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 7:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 8:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 9:")

        TreeView1.Nodes.Add("Trame 54: (Défauts Mémorisées)") '7
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 1:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 2:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 3:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 4:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 5:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 6:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 7:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 8:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 9:")
        ' Added last, at index 8, with no child nodes.
        TreeView1.Nodes.Add("Trame 32:") '8

    End Sub
End Class
