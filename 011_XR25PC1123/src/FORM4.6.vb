' Keeps a tree view of frame data up to date from strings returned by the read_trame_* functions.
' On each Timer1 tick, when Form2's ComboBox1 shows "27-1" or "27-2", this form's ComboBox1 picks
' one of two layouts, "Sirius 32" or "Fenix 5". That choice decides which frames are read and
' which fixed character ranges go into which TreeView1 nodes, addressed by fixed indices. A node
' is rewritten only while its text still starts with its expected label, and the new text keeps
' that label, so the same nodes refresh on every tick. tree_ABS_4x2 builds a different node layout
' by appending to TreeView1, and Timer5 keeps TextBox6's background gray.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    Private h As Integer

    ''' <summary>
    ''' Sets TextBox6 back to gray on every Timer5 tick, so any other background color given to it
    ''' lasts at most until the next tick.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick

        TextBox6.BackColor = Color.Gray

    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

    End Sub

    ''' <summary>
    ''' Every local starts empty on each tick, so no frame text carries over between ticks.
    ''' ComboBox1.Text can equal only one of "Sirius 32" and "Fenix 5", so at most one of the two
    ''' blocks below runs per tick, and any other value leaves the tree unchanged.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim noRenault, octet1, octet2, octet3, octet4, octet5, trame3150, trame3151, trameExtra As String
        Dim trameA0 As String = ""
        Dim trameA1 As String = ""
        Dim trameA2 As String = ""
        Dim trameA3 As String = ""
        Dim trameA4 As String = ""
        Dim trameA5 As String = ""
        Dim trameA6 As String = ""
        Dim trameA7 As String = ""
        Dim trameA8 As String = ""
        Dim trameAB As String = ""
        Dim trameAC As String = ""
        Dim trameAD As String = ""
        Dim trameAE As String = ""
        Dim trameAF As String = ""
        Dim trameId As String = ""
        trame3150 = ""
        trame3151 = ""
        trameExtra = ""

        If (My.Forms.Form2.ComboBox1.Text = "27-1" Or My.Forms.Form2.ComboBox1.Text = "27-2") And ComboBox1.Text = "Sirius 32" Then
            ' Mid is 1-based, so starting at 36 drops the first 35 characters of each frame. The
            ' lengths are multiples of three, which matches the two-digits-plus-space spacing that
            ' the 21A0 offsets below step through: 33 characters hold 11 byte groups, 69 hold 23
            ' and 78 hold 26. A shorter source only gives a shorter or empty result; Mid does not
            ' throw.
            trameA0 = Mid(read_trame_A0(), 36, 33)
            trameA1 = Mid(read_trame_A1(), 36, 66)
            trameA2 = Mid(read_trame_A2(), 36, 69)
            trameA3 = Mid(read_trame_A3(), 36, 45)
            trameA4 = Mid(read_trame_A4(), 36, 54)
            trameA5 = Mid(read_trame_A5(), 36, 45)
            trameA6 = Mid(read_trame_A6(), 36, 69)
            trameA7 = Mid(read_trame_A7(), 36, 54)
            trameA8 = Mid(read_trame_A8(), 36, 30)
            trameAB = Mid(read_trame_Ab(), 36, 36)
            trameAC = Mid(read_trame_AC(), 36, 18)
            trameAD = Mid(read_trame_AD(), 36, 66)
            trameAE = Mid(read_trame_AE(), 36, 18)
            trameAF = Mid(read_trame_AF(), 36, 69)
            trameId = Mid(read_trame_id(), 36, 78)

            ' Only the identification frame's length gates the Sirius update. When it is 20
            ' characters or fewer, no node changes, even though frames A0 to AF have already been
            ' read on this tick.
            If Len(trameId) > 20 Then
                ' The prefix test compares against the label alone. It matches both the initial
                ' node text and the text written on earlier ticks, because each rewrite puts the
                ' same label back in front. A node whose label differs is left as it is.
                If Mid(TreeView1.Nodes(0).Text, 1, 11) = "Trame 2180:" Then
                    TreeView1.Nodes(0).Text = "Trame 2180:" & trameId
                End If
                If Mid(TreeView1.Nodes(0).Nodes(0).Text, 1, 3) = "ECU" Then
                    ' Fourteen characters cover five byte groups, for example "12 34 56 78 9A",
                    ' without the trailing space.
                    TreeView1.Nodes(0).Nodes(0).Text = "ECU:" & Mid(trameId, 1, 14)
                End If
                If Mid(TreeView1.Nodes(0).Nodes(1).Text, 1, 4) = "Diag" Then
                    TreeView1.Nodes(0).Nodes(1).Text = "Diag:" & Mid(trameId, 13, 2)
                End If
                If Mid(TreeView1.Nodes(0).Nodes(2).Text, 1, 8) = "Supplier" Then
                    TreeView1.Nodes(0).Nodes(2).Text = "Supplier:" & Mid(trameId, 16, 4)
                End If
                If Mid(TreeView1.Nodes(0).Nodes(3).Text, 1, 8) = "Hardware" Then
                    TreeView1.Nodes(0).Nodes(3).Text = "Hardware:" & Mid(trameId, 20, 8)
                End If
                If Mid(TreeView1.Nodes(0).Nodes(4).Text, 1, 7) = "Program" Then
                    TreeView1.Nodes(0).Nodes(4).Text = "Program:" & Mid(trameId, 28, 14)
                End If
                If Mid(TreeView1.Nodes(0).Nodes(5).Text, 1, 7) = "Version" Then
                    TreeView1.Nodes(0).Nodes(5).Text = "Version:" & Mid(trameId, 43, 5)
                End If
                ' Nodes 6, 7 and 8 all carry the label "Calibration", so each guard would accept
                ' any of them. The index alone decides which character range lands on which node.
                If Mid(TreeView1.Nodes(0).Nodes(6).Text, 1, 11) = "Calibration" Then
                    TreeView1.Nodes(0).Nodes(6).Text = "Calibration:" & Mid(trameId, 49, 5)
                End If
                If Mid(TreeView1.Nodes(0).Nodes(7).Text, 1, 11) = "Calibration" Then
                    TreeView1.Nodes(0).Nodes(7).Text = "Calibration:" & Mid(trameId, 55, 2)
                End If
                If Mid(TreeView1.Nodes(0).Nodes(8).Text, 1, 11) = "Calibration" Then
                    TreeView1.Nodes(0).Nodes(8).Text = "Calibration:" & Mid(trameId, 58, 2)
                End If

                If Mid(TreeView1.Nodes(1).Text, 1, 11) = "Trame 21A0:" Then
                    TreeView1.Nodes(1).Text = "Trame 21A0:" & trameA0
                End If
                If Mid(TreeView1.Nodes(1).Nodes(0).Text, 1, 19) = "Pannes permanente 1" Then
                    ' Each fault byte is shown both as its hex pair and as HexToBin of that pair.
                    ' For example, a trameA0 starting "1F 04" gives "Pannes permanente 1:1F- "
                    ' followed by HexToBin("1F"). The six children read the pairs at 1, 4, 7, 10,
                    ' 13 and 16, so only the first six of the eleven groups are decoded.
                    TreeView1.Nodes(1).Nodes(0).Text = "Pannes permanente 1:" & Mid(trameA0, 1, 2) & "- " & HexToBin(Mid(trameA0, 1, 2))
                End If
                If Mid(TreeView1.Nodes(1).Nodes(1).Text, 1, 17) = "Pannes fugitive 1" Then
                    TreeView1.Nodes(1).Nodes(1).Text = "Pannes fugitive 1:" & Mid(trameA0, 4, 2) & "- " & HexToBin(Mid(trameA0, 4, 2))
                End If
                If Mid(TreeView1.Nodes(1).Nodes(2).Text, 1, 19) = "Pannes permanente 2" Then
                    TreeView1.Nodes(1).Nodes(2).Text = "Pannes permanente 2:" & Mid(trameA0, 7, 2) & "- " & HexToBin(Mid(trameA0, 7, 2))
                End If
                If Mid(TreeView1.Nodes(1).Nodes(3).Text, 1, 17) = "Pannes fugitive 2" Then
                    TreeView1.Nodes(1).Nodes(3).Text = "Pannes fugitive 2:" & Mid(trameA0, 10, 2) & "- " & HexToBin(Mid(trameA0, 10, 2))
                End If
                If Mid(TreeView1.Nodes(1).Nodes(4).Text, 1, 19) = "Pannes permanente 3" Then
                    TreeView1.Nodes(1).Nodes(4).Text = "Pannes permanente 3:" & Mid(trameA0, 13, 2) & "- " & HexToBin(Mid(trameA0, 13, 2))
                End If
                If Mid(TreeView1.Nodes(1).Nodes(5).Text, 1, 17) = "Pannes fugitive 3" Then
                    TreeView1.Nodes(1).Nodes(5).Text = "Pannes fugitive 3:" & Mid(trameA0, 16, 2) & "- " & HexToBin(Mid(trameA0, 16, 2))
                End If

                ' Frames 21A1 to 21AF appear only as whole strings on their parent nodes, and no
                ' child nodes are filled from them.
                If Mid(TreeView1.Nodes(2).Text, 1, 11) = "Trame 21A1:" Then
                    TreeView1.Nodes(2).Text = "Trame 21A1:" & trameA1
                End If
                If Mid(TreeView1.Nodes(3).Text, 1, 11) = "Trame 21A2:" Then
                    TreeView1.Nodes(3).Text = "Trame 21A2:" & trameA2
                End If
                If Mid(TreeView1.Nodes(4).Text, 1, 11) = "Trame 21A3:" Then
                    TreeView1.Nodes(4).Text = "Trame 21A3:" & trameA3
                End If
                If Mid(TreeView1.Nodes(5).Text, 1, 11) = "Trame 21A4:" Then
                    TreeView1.Nodes(5).Text = "Trame 21A4:" & trameA4
                End If
                If Mid(TreeView1.Nodes(6).Text, 1, 11) = "Trame 21A5:" Then
                    TreeView1.Nodes(6).Text = "Trame 21A5:" & trameA5
                End If
                If Mid(TreeView1.Nodes(7).Text, 1, 11) = "Trame 21A6:" Then
                    TreeView1.Nodes(7).Text = "Trame 21A6:" & trameA6
                End If
                If Mid(TreeView1.Nodes(8).Text, 1, 11) = "Trame 21A7:" Then
                    TreeView1.Nodes(8).Text = "Trame 21A7:" & trameA7
                End If
                If Mid(TreeView1.Nodes(9).Text, 1, 11) = "Trame 21A8:" Then
                    TreeView1.Nodes(9).Text = "Trame 21A8:" & trameA8
                End If
                ' The indices jump from 9 to 12, so top-level nodes 10 and 11 are never touched by
                ' this tick.
                If Mid(TreeView1.Nodes(12).Text, 1, 11) = "Trame 21AB:" Then
                    TreeView1.Nodes(12).Text = "Trame 21AB:" & trameAB
                End If
                If Mid(TreeView1.Nodes(13).Text, 1, 11) = "Trame 21AC:" Then
                    TreeView1.Nodes(13).Text = "Trame 21AC:" & trameAC
                End If
                If Mid(TreeView1.Nodes(14).Text, 1, 11) = "Trame 21AD:" Then
                    TreeView1.Nodes(14).Text = "Trame 21AD:" & trameAD
                End If
                If Mid(TreeView1.Nodes(15).Text, 1, 11) = "Trame 21AE:" Then
                    TreeView1.Nodes(15).Text = "Trame 21AE:" & trameAE
                End If
                If Mid(TreeView1.Nodes(16).Text, 1, 11) = "Trame 21AF:" Then
                    TreeView1.Nodes(16).Text = "Trame 21AF:" & trameAF
                End If
            End If
        End If

        ' The pieces start as empty strings. When the 49-character check below fails, noRenault
        ' then joins to "", and the node shows only "No Renault:".
        noRenault = ""
        octet1 = ""
        octet2 = ""
        octet3 = ""
        octet4 = ""
        octet5 = ""

        If (My.Forms.Form2.ComboBox1.Text = "27-1" Or My.Forms.Form2.ComboBox1.Text = "27-2") And ComboBox1.Text = "Fenix 5" Then
            ' This frame is not cut down with Mid the way the Sirius frames are. The offsets
            ' below, from 24 upward, therefore count from the first character of the whole
            ' returned string.
            trame3150 = read_trame_id_7A3150()
            ' This length check also decides whether frame 3151 is read at all, because that read
            ' sits inside this block.
            If Len(trame3150) > 20 Then
                ' The guard compares ten characters, without the colon. It therefore matches
                ' "Trame 3150" both before and after the first rewrite adds ":" and the frame
                ' text.
                If Mid(TreeView1.Nodes(0).Text, 1, 10) = "Trame 3150" Then
                    TreeView1.Nodes(0).Text = "Trame 3150:" & trame3150
                End If
                If Mid(TreeView1.Nodes(0).Nodes(0).Text, 1, 8) = "Supplier" Then
                    TreeView1.Nodes(0).Nodes(0).Text = "Supplier:" & Mid(trame3150, 24, 14)
                End If
                If Mid(TreeView1.Nodes(0).Nodes(1).Text, 1, 7) = "Program" Then
                    TreeView1.Nodes(0).Nodes(1).Text = "Program:" & Mid(trame3150, 27, 2)
                End If
                If Mid(TreeView1.Nodes(0).Nodes(2).Text, 1, 7) = "Version" Then
                    TreeView1.Nodes(0).Nodes(2).Text = "Version:" & Mid(trame3150, 30, 4)
                End If
                If Mid(TreeView1.Nodes(0).Nodes(3).Text, 1, 11) = "Calibration" Then
                    TreeView1.Nodes(0).Nodes(3).Text = "Calibration:" & Mid(trame3150, 33, 8)
                End If

                ' Each byte pair is read as hex and written back in decimal with no padding, so
                ' the pieces vary in width. For example, bytes "07 0A 1F 00 64" give "7" & "10" &
                ' "31" & "0" & "100" = "71031" "0100". A pair that is empty or not hex makes CDec
                ' throw, so the bytes are converted only when the frame reaches character 49.
                If Len(trame3150) >= 49 Then
                    octet1 = CStr(CDec("&h" & Mid(trame3150, 36, 2)))
                    octet2 = CStr(CDec("&h" & Mid(trame3150, 39, 2)))
                    octet3 = CStr(CDec("&h" & Mid(trame3150, 42, 2)))
                    octet4 = CStr(CDec("&h" & Mid(trame3150, 45, 2)))
                    octet5 = CStr(CDec("&h" & Mid(trame3150, 48, 2)))
                End If
                noRenault = octet1 & octet2 & octet3 & octet4 & octet5

                ' The label is compared without its colon, so the text written here still passes
                ' the check on the next tick.
                If Mid(TreeView1.Nodes(0).Nodes(4).Text, 1, 10) = "No Renault" Then
                    TreeView1.Nodes(0).Nodes(4).Text = "No Renault:" & noRenault
                End If
                If Mid(TreeView1.Nodes(0).Nodes(5).Text, 1, 13) = "Configuration" Then
                    TreeView1.Nodes(0).Nodes(5).Text = "Configuration:" & Mid(trame3150, 51, 5)
                End If
                ' This FLGPP9 child of node 0 takes its value from frame 3150. The FLGPP9 child of
                ' node 1 takes its value from frame 3151, and the two are updated independently.
                If Mid(TreeView1.Nodes(0).Nodes(6).Text, 1, 6) = "FLGPP9" Then
                    TreeView1.Nodes(0).Nodes(6).Text = "FLGPP9:" & Mid(trame3150, 54, 5)
                End If

                ' Frame 3151 has no length check of its own. If it comes back short, the Mid calls
                ' below return empty strings and the children show only their labels.
                trame3151 = read_trame_7A_3151()
                If Mid(TreeView1.Nodes(1).Text, 1, 10) = "Trame 3151" Then
                    TreeView1.Nodes(1).Text = "Trame 3151:" & trame3151
                End If
                If Mid(TreeView1.Nodes(1).Nodes(0).Text, 1, 6) = "FLGPP1" Then
                    ' The eighteen flag children read two-character fields at offsets 24, 27 and
                    ' so on up to 75, stepping by three and alternating PP and PM. For example,
                    ' FLGPM9 needs the frame to reach character 76 to get both characters.
                    TreeView1.Nodes(1).Nodes(0).Text = "FLGPP1:" & Mid(trame3151, 24, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(1).Text, 1, 6) = "FLGPM1" Then
                    TreeView1.Nodes(1).Nodes(1).Text = "FLGPM1:" & Mid(trame3151, 27, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(2).Text, 1, 6) = "FLGPP2" Then
                    TreeView1.Nodes(1).Nodes(2).Text = "FLGPP2:" & Mid(trame3151, 30, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(3).Text, 1, 6) = "FLGPM2" Then
                    TreeView1.Nodes(1).Nodes(3).Text = "FLGPM2:" & Mid(trame3151, 33, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(4).Text, 1, 6) = "FLGPP3" Then
                    TreeView1.Nodes(1).Nodes(4).Text = "FLGPP3:" & Mid(trame3151, 36, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(5).Text, 1, 6) = "FLGPM3" Then
                    TreeView1.Nodes(1).Nodes(5).Text = "FLGPM3:" & Mid(trame3151, 39, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(6).Text, 1, 6) = "FLGPP4" Then
                    TreeView1.Nodes(1).Nodes(6).Text = "FLGPP4:" & Mid(trame3151, 42, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(7).Text, 1, 6) = "FLGPM4" Then
                    TreeView1.Nodes(1).Nodes(7).Text = "FLGPM4:" & Mid(trame3151, 45, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(8).Text, 1, 6) = "FLGPP5" Then
                    TreeView1.Nodes(1).Nodes(8).Text = "FLGPP5:" & Mid(trame3151, 48, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(9).Text, 1, 6) = "FLGPM5" Then
                    TreeView1.Nodes(1).Nodes(9).Text = "FLGPM5:" & Mid(trame3151, 51, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(10).Text, 1, 6) = "FLGPP6" Then
                    TreeView1.Nodes(1).Nodes(10).Text = "FLGPP6:" & Mid(trame3151, 54, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(11).Text, 1, 6) = "FLGPM6" Then
                    TreeView1.Nodes(1).Nodes(11).Text = "FLGPM6:" & Mid(trame3151, 57, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(12).Text, 1, 6) = "FLGPP7" Then
                    TreeView1.Nodes(1).Nodes(12).Text = "FLGPP7:" & Mid(trame3151, 60, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(13).Text, 1, 6) = "FLGPM7" Then
                    TreeView1.Nodes(1).Nodes(13).Text = "FLGPM7:" & Mid(trame3151, 63, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(14).Text, 1, 6) = "FLGPP8" Then
                    TreeView1.Nodes(1).Nodes(14).Text = "FLGPP8:" & Mid(trame3151, 66, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(15).Text, 1, 6) = "FLGPM8" Then
                    TreeView1.Nodes(1).Nodes(15).Text = "FLGPM8:" & Mid(trame3151, 69, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(16).Text, 1, 6) = "FLGPP9" Then
                    TreeView1.Nodes(1).Nodes(16).Text = "FLGPP9:" & Mid(trame3151, 72, 2)
                End If
                If Mid(TreeView1.Nodes(1).Nodes(17).Text, 1, 6) = "FLGPM9" Then
                    TreeView1.Nodes(1).Nodes(17).Text = "FLGPM9:" & Mid(trame3151, 75, 2)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends a fixed layout to TreeView1: three header nodes, then four frame nodes with 15, 8, 8
    ''' and 9 children. Children are attached by the hard-coded indices 3 to 6, which point at this
    ''' layout's frame nodes only when TreeView1 is empty before the call. If the method is called
    ''' again, a second set of top-level nodes is appended at index 7 onward, while the new children
    ''' still go under the first set.
    ''' </summary>
    Public Sub tree_ABS_4x2()

        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86")

        ' Index 3 is this node, because the three header nodes were added before it.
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

        TreeView1.Nodes.Add("Trame 58: (Defaut M)")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(4).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(4).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(4).Nodes.Add("Defaut calculateur:")

        ' Trame 59 gets the same eight child labels as Trame 58, so only the parent text tells the
        ' two groups apart.
        TreeView1.Nodes.Add("Trame 59: (Defaut P)")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(5).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(5).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(5).Nodes.Add("Defaut calculateur:")

        ' Only labels are added here, and nothing in this class fills values into this layout.
        TreeView1.Nodes.Add("Trame 71: (system)")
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

End Class
