' Refreshes a diagnostic tree view on each Timer4 tick from reply strings returned by the
' read_trame_* functions. Each tick first sets TextBox6's background to red and enables Timer5 and
' Timer1. It then runs the one block whose value matches Form2.ComboBox1; for "27-1" and "27-2"
' the block also depends on this form's ComboBox1. That block writes a line-settings string into
' TextBox4, requests one or more frames and copies fields into fixed TreeView1 node indexes,
' either as received or parsed from hex with CDec, then scaled and formatted. A node is rewritten
' only while its text still begins with the expected label, so the tree must already hold those
' labels at those indexes, and the node texts are the only state carried from one tick to the
' next.
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Form4
    Inherits Form
 '-------------------------------------
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
'-------------------------------------
        Dim no_renault_ligne_2 As String
        Dim no_renault_ligne_3 As String
        Dim no_renault_ligne_4 As String
        Dim no_renault_ligne_5 As String
        Dim no_renault_ligne_6 As String
        Dim no_renault_ligne_7 As String
        Dim trame_3150 As String
        Dim trame_3151 As String
        Dim trame_3251 As String
        ' These three get their empty start value in the declaration, while the others get theirs
        ' just below; being locals, none of them keeps a reply from an earlier tick.
        Dim trame_3350 As String = ""
        Dim trame_3351 As String = ""
        Dim trame_3250 As String = ""

        ' Every string is emptied at the top of the tick, so a block that skips a request works on
        ' empty text rather than on an older reply. Mid then returns empty slices instead of
        ' raising an error.
        trame_3150 = ""
        trame_3151 = ""
        trame_3251 = ""
        no_renault_ligne_2 = ""
        no_renault_ligne_3 = ""
        no_renault_ligne_4 = ""
        no_renault_ligne_5 = ""
        no_renault_ligne_6 = ""
        no_renault_ligne_7 = ""
 '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        TextBox6.BackColor = Color.Red
        Timer5.Enabled = True
        Timer1.Enabled = True
'-------------------------------------------------------------------------------------------------------PHASE3-----------------------------------------------------------------                
       If Form2.ComboBox1.Text = "6" Then
            ' Only the TextBox4 text changes here; this method opens no port with it.
            TextBox4.Text = "9600,N,8,1"
        End If
'---------------------------------------------------------------------PHASE1--------------------------------------------------------------------
        If Form2.ComboBox1.Text = "7" Then
            TextBox4.Text = "9600,N,8,1"
        End If
        If Form2.ComboBox1.Text = "11" Then
            TextBox4.Text = "9600,N,8,1"
        End If
        If Form2.ComboBox1.Text = "12" Then
            TextBox4.Text = "9600,N,8,1"
        End If
        If Form2.ComboBox1.Text = "16" Then
            TextBox4.Text = "9600,N,8,1"
        End If
        If Form2.ComboBox1.Text = "17" Then
            TextBox4.Text = "9600,N,8,1"
            ' First of up to three requests in this block. The reply goes into trame_3250 although
            ' the node it fills is labelled 3251.
            trame_3250 = read_trame_id_293251()


            ' The identification reply is length-checked first. Frames 3150 and 3151 below are
            ' requested only when it passes, so a short identification reply leaves all three
            ' nodes unchanged for this tick.
            If Len(trame_3250) > 20 Then               'SI ON A RECU LA TRAME ALORS ON AFFICHE LES DONNEES SINON ON AFFICHE

                ' The guard compares the first 11 characters with the label, and the new text
                ' begins with the same 11 characters. The guard therefore holds again on the next
                ' tick and the header is refreshed each time, while a node carrying some other
                ' label is left alone.
                If Mid(TreeView1.Nodes(3).Text, 1, 11) = "Trame 3251:" Then           ' SI 'Trame 3251:' EST DEJA AFFICHE 
                    TreeView1.Nodes(3).Text = "Trame 3251: (identification) " & trame_3250  ' ALORS C'EST IL FAUT UNIQUEMENT AFFICHER LES DONNEES DE LA TRAME (sinon 'Trame 3251:' est ajoute dans la trame) 
                End If

                ' Fields sit every third character, so Mid(s, n, 2) takes one two-character hex
                ' pair and the next field starts at n + 3, here 24, 27, 30, 33 and 36. These five
                ' are shown as received, with no conversion.
                If Mid(TreeView1.Nodes(3).Nodes(0).Text, 1, 4) = "CODE" Then
                    TreeView1.Nodes(3).Nodes(0).Text = "CODE:   " & Mid(trame_3250, 24, 2)
                End If
                If Mid(TreeView1.Nodes(3).Nodes(1).Text, 1, 7) = "REPONSE" Then
                    TreeView1.Nodes(3).Nodes(1).Text = "REPONSE TRAME 51H:   " & Mid(trame_3250, 27, 2)
                End If
                If Mid(TreeView1.Nodes(3).Nodes(2).Text, 1, 9) = "DIRECTION" Then
                    TreeView1.Nodes(3).Nodes(2).Text = "DIRECTION/VERSION:   " & Mid(trame_3250, 30, 2)
                End If
                If Mid(TreeView1.Nodes(3).Nodes(3).Text, 1, 4) = "SOFT" Then
                    TreeView1.Nodes(3).Nodes(3).Text = "SOFT:   " & Mid(trame_3250, 33, 2)
                End If
                If Mid(TreeView1.Nodes(3).Nodes(4).Text, 1, 4) = "HARD" Then
                    TreeView1.Nodes(3).Nodes(4).Text = "HARD:   " & Mid(trame_3250, 36, 2)
                End If

                ' Mid returns an empty string past the end, and CDec("&h") cannot parse that, so
                ' the fields below are shown only when the reply reaches character 76.
                trame_3150 = read_trame_293250()
                If Len(trame_3150) >= 76 Then

                ' Unlike the header of node 3, this guard matches any label that starts with
                ' "Trame", so a node-4 header with any frame number is relabelled "Trame 3151:".
                If Mid(TreeView1.Nodes(4).Text, 1, 5) = "Trame" Then      ' SI 'Trame 3150:' EST DEJA AFFICHE 
                    TreeView1.Nodes(4).Text = "Trame 3151:  " & trame_3150
                End If
                ' The first two pairs of this reply start at 18 and 21; the converted fields then
                ' follow every third character from 24 to 75.
                If Mid(TreeView1.Nodes(4).Nodes(0).Text, 1, 4) = "CODE" Then
                    TreeView1.Nodes(4).Nodes(0).Text = "CODE:   " & Mid(trame_3150, 18, 2)
                End If
                If Mid(TreeView1.Nodes(4).Nodes(1).Text, 1, 7) = "REPONSE" Then
                    TreeView1.Nodes(4).Nodes(1).Text = "REPONSE TRAME 50H:   " & Mid(trame_3150, 21, 2)
                End If
                If Mid(TreeView1.Nodes(4).Nodes(2).Text, 1, 8) = "CONSIGNE" Then
                    ' CDec reads "&h" plus the pair as a hexadecimal literal. For "C8" that is
                    ' 200, and 200 * 0.1 + 10 = 30. The "#00" pattern rounds to whole units and
                    ' pads to two digits, giving "30".
                    TreeView1.Nodes(4).Nodes(2).Text = "CONSIGNE TEMPERATURE: (°C)   " & Format(CDec("&h" & Mid(trame_3150, 24, 2)) * 0.1 + 10, "#00")
                End If
                If Mid(TreeView1.Nodes(4).Nodes(3).Text, 1, 11) = "TEMPERATURE" Then
                    ' Example: "50" is 80, and 80 * 0.1254 - 6 = 4.032, shown as "04". A pair of
                    ' "00" gives -6, shown as "-06" because the pattern keeps the sign.
                    TreeView1.Nodes(4).Nodes(3).Text = "TEMPERATURE EVAPORATEUR FILTREE: (°C)   " & Format(CDec("&h" & Mid(trame_3150, 27, 2)) * 0.1254 - 6, "#00")
                End If
                If Mid(TreeView1.Nodes(4).Nodes(4).Text, 1, 11) = "TEMPERATURE" Then
                    ' Same scale as the next node but taken from the pair at 30 instead of 33.
                    ' Example: "80" is 128, and 128 * 0.3912 - 50 = 0.0736, shown as "00".
                    TreeView1.Nodes(4).Nodes(4).Text = "TEMPERATURE EXTERIEUR: (°C)   " & Format(CDec("&h" & Mid(trame_3150, 30, 2)) * 0.3912 - 50, "#00")
                End If
                If Mid(TreeView1.Nodes(4).Nodes(5).Text, 1, 11) = "TEMPERATURE" Then
                    TreeView1.Nodes(4).Nodes(5).Text = "TEMPERATURE EXTERIEUR CORRIGE: (°C)   " & Format(CDec("&h" & Mid(trame_3150, 33, 2)) * 0.3912 - 50, "#00")
                End If
                If Mid(TreeView1.Nodes(4).Nodes(6).Text, 1, 11) = "TEMPERATURE" Then
                    ' Example: "64" is 100, and 100 * 0.113 + 10 = 21.3, shown as "21".
                    TreeView1.Nodes(4).Nodes(6).Text = "TEMPERATURE INTERIEUR: (°C)   " & Format(CDec("&h" & Mid(trame_3150, 36, 2)) * 0.113 + 10, "#00")
                End If
                If Mid(TreeView1.Nodes(4).Nodes(7).Text, 1, 11) = "TEMPERATURE" Then
                    ' Two pairs are joined high byte first before the hex parse, forming one
                    ' 16-bit value. "12" and "34" give &h1234 = 4660, times 0.001 is 4.66, which
                    ' the two-decimal pattern shows as "04.66".
                    TreeView1.Nodes(4).Nodes(7).Text = "TEMPERATURE INTERIEUR CORRIGE: (°C)   " & Format(CDec("&h" & Mid(trame_3150, 39, 2) & Mid(trame_3150, 42, 2)) * 0.001, "#00.00")
                End If
                If Mid(TreeView1.Nodes(4).Nodes(8).Text, 1, 11) = "TEMPERATURE" Then
                    ' Same two-byte join as the node above, scaled ten times finer. "27" and "10"
                    ' give &h2710 = 10000, times 0.0001 is 1, shown as "01.00".
                    TreeView1.Nodes(4).Nodes(8).Text = "TEMPERATURE ECART DE REGULATION: (°C)   " & Format(CDec("&h" & Mid(trame_3150, 45, 2) & Mid(trame_3150, 48, 2)) * 0.0001, "#00.00")
                End If

                If Mid(TreeView1.Nodes(4).Nodes(9).Text, 1, 3) = "POS" Then
                    ' Example: "FF" is 255, and 255 * 0.00694 = 1.77, which the three-digit
                    ' pattern rounds to "002".
                    TreeView1.Nodes(4).Nodes(9).Text = "POS DES VOLETS: (%)   " & Format(CDec("&h" & Mid(trame_3150, 51, 2)) * 0.00694, "#000")
                End If
                If Mid(TreeView1.Nodes(4).Nodes(10).Text, 1, 8) = "CONSIGNE" Then
                    TreeView1.Nodes(4).Nodes(10).Text = "CONSIGNE GMV: ()   " & Format(CDec("&h" & Mid(trame_3150, 54, 2)) * 0.0039215, "#00")
                End If
                If Mid(TreeView1.Nodes(4).Nodes(11).Text, 1, 8) = "CONSIGNE" Then
                    ' Two-byte value from the pairs at 57 and 60. "03" and "E8" give &h03E8 =
                    ' 1000, times 0.005 is 5, shown as "05".
                    TreeView1.Nodes(4).Nodes(11).Text = "CONSIGNE CALCULE: ()   " & Format(CDec("&h" & Mid(trame_3150, 57, 2) & Mid(trame_3150, 60, 2)) * 0.005, "#00")
                End If

               If Mid(TreeView1.Nodes(4).Nodes(12).Text, 1, 3) = "POS" Then
                    TreeView1.Nodes(4).Nodes(12).Text = "POS VOLET DE MIXAGE: ()   " & Format(CDec("&h" & Mid(trame_3150, 63, 2)) * 0.006944, "#00")
                End If
                If Mid(TreeView1.Nodes(4).Nodes(13).Text, 1, 4) = "MODE" Then
                    ' The raw pair is shown, followed by HexToBin's rendering of the same pair.
                    ' Node 14 below does the same with the pair at 69, and neither uses CDec.
                    TreeView1.Nodes(4).Nodes(13).Text = "MODE: (&H)   " & Mid(trame_3150, 66, 2) & " HEX -> " & HexToBin(Mid(trame_3150, 66, 2))
                End If
                If Mid(TreeView1.Nodes(4).Nodes(14).Text, 1, 4) = "MODE" Then
                    TreeView1.Nodes(4).Nodes(14).Text = "MODE: (&H)   " & Mid(trame_3150, 69, 2) & " HEX -> " & HexToBin(Mid(trame_3150, 69, 2))
                End If
                If Mid(TreeView1.Nodes(4).Nodes(15).Text, 1, 7) = "VITESSE" Then
                    ' Example: "10" is 16, and 16 * 30.075 = 481.2, padded by "#0000" to "0481".
                    TreeView1.Nodes(4).Nodes(15).Text = "VITESSE: (RPM)   " & Format(CDec("&h" & Mid(trame_3150, 72, 2)) * 30.075, "#0000")
                End If
                If Mid(TreeView1.Nodes(4).Nodes(16).Text, 1, 11) = "TEMPERATURE" Then
                    ' The pair at 75 ends at character 76, the furthest read from this reply.
                    ' Example: "64" is 100, and 100 * 0.549 - 20 = 34.9, shown as "35".
                    TreeView1.Nodes(4).Nodes(16).Text = "TEMPERATURE: (°C)   " & Format(CDec("&h" & Mid(trame_3150, 75, 2)) * 0.549 - 20, "#00")
                End If
                End If

                ' Requested after the block above whether or not that reply was long enough; only
                ' the identification length test governs this request. The converted fields below
                ' expect a hex pair at each offset they read, up to characters 60 and 61.
                trame_3151 = read_trame_293152()

                ' Same five-character "Trame" guard as node 4, so any node-5 header is relabelled
                ' "Trame 3152:".
                If Mid(TreeView1.Nodes(5).Text, 1, 5) = "Trame" Then      ' SI 'Trame 3151:' EST DEJA AFFICHE 
                    TreeView1.Nodes(5).Text = "Trame 3152:  " & trame_3151
                End If

                ' Same layout as the 3150 reply: pairs at 18 and 21, then fields every third
                ' character from 24.
                If Mid(TreeView1.Nodes(5).Nodes(0).Text, 1, 4) = "CODE" Then
                    TreeView1.Nodes(5).Nodes(0).Text = "CODE:   " & Mid(trame_3151, 18, 2)
                End If
                If Mid(TreeView1.Nodes(5).Nodes(1).Text, 1, 7) = "REPONSE" Then
                    TreeView1.Nodes(5).Nodes(1).Text = "REPONSE TRAME 50H:   " & Mid(trame_3151, 21, 2)
                End If
                ' FLGP1 to FLGP6 are six consecutive pairs, from 24 through 39, shown as received.
                If Mid(TreeView1.Nodes(5).Nodes(2).Text, 1, 6) = "FLGP1:" Then
                    TreeView1.Nodes(5).Nodes(2).Text = "FLGP1:   " & Mid(trame_3151, 24, 2)
                End If
                If Mid(TreeView1.Nodes(5).Nodes(3).Text, 1, 6) = "FLGP2:" Then
                    TreeView1.Nodes(5).Nodes(3).Text = "FLGP2:   " & Mid(trame_3151, 27, 2)
                End If
                If Mid(TreeView1.Nodes(5).Nodes(4).Text, 1, 6) = "FLGP3:" Then
                    TreeView1.Nodes(5).Nodes(4).Text = "FLGP3:   " & Mid(trame_3151, 30, 2)
                End If
                If Mid(TreeView1.Nodes(5).Nodes(5).Text, 1, 6) = "FLGP4:" Then
                    TreeView1.Nodes(5).Nodes(5).Text = "FLGP4:   " & Mid(trame_3151, 33, 2)
                End If
                If Mid(TreeView1.Nodes(5).Nodes(6).Text, 1, 6) = "FLGP5:" Then
                    TreeView1.Nodes(5).Nodes(6).Text = "FLGP5:   " & Mid(trame_3151, 36, 2)
                End If
                If Mid(TreeView1.Nodes(5).Nodes(7).Text, 1, 6) = "FLGP6:" Then
                    TreeView1.Nodes(5).Nodes(7).Text = "FLGP6:   " & Mid(trame_3151, 39, 2)
                End If
                If Mid(TreeView1.Nodes(5).Nodes(8).Text, 1, 11) = "TEMPERATURE" Then
                    ' Multiplying by 1 leaves the byte unscaled, so the node shows the decimal
                    ' value of the pair padded to three digits: "1E" becomes "030".
                    TreeView1.Nodes(5).Nodes(8).Text = "TEMPERATURE EXTERIEUR:   " & Format(CDec("&h" & Mid(trame_3151, 42, 2)) * 1, "#000")
                End If
                If Mid(TreeView1.Nodes(5).Nodes(9).Text, 1, 11) = "TEMPERATURE" Then
                    TreeView1.Nodes(5).Nodes(9).Text = "TEMPERATURE EVAPORATEUR:   " & Format(CDec("&h" & Mid(trame_3151, 45, 2)) * 1, "#000")
                End If
                If Mid(TreeView1.Nodes(5).Nodes(10).Text, 1, 11) = "TEMPERATURE" Then
                    ' The only scaled field in this reply, on the same 0.549 and -20 scale as the
                    ' last field of the 3150 reply: "64" gives 34.9, shown as "035".
                    TreeView1.Nodes(5).Nodes(10).Text = "TEMPERATURE EAU:   " & Format(CDec("&h" & Mid(trame_3151, 48, 2)) * 0.549 - 20, "#000")
                End If
                If Mid(TreeView1.Nodes(5).Nodes(11).Text, 1, 11) = "TEMPERATURE" Then
                    TreeView1.Nodes(5).Nodes(11).Text = "TEMPERATURE INTERIEUR:   " & Format(CDec("&h" & Mid(trame_3151, 51, 2)) * 1, "#000")
                End If
                If Mid(TreeView1.Nodes(5).Nodes(12).Text, 1, 7) = "VITESSE" Then
                    TreeView1.Nodes(5).Nodes(12).Text = "VITESSE GMV:   " & Format(CDec("&h" & Mid(trame_3151, 54, 2)) * 1, "#000")
                End If
                If Mid(TreeView1.Nodes(5).Nodes(13).Text, 1, 3) = "POS" Then
                    ' Example: "90" is 144, and 144 * 0.006944 = 0.999936, shown as "001".
                    TreeView1.Nodes(5).Nodes(13).Text = "POS VOLET DE MIXAGE:   " & Format(CDec("&h" & Mid(trame_3151, 57, 2)) * 0.006944, "#000")
                End If
                If Mid(TreeView1.Nodes(5).Nodes(14).Text, 1, 12) = "COMPENSATEUR" Then
                    TreeView1.Nodes(5).Nodes(14).Text = "COMPENSATEUR DE SURFACE:   " & Format(CDec("&h" & Mid(trame_3151, 60, 2)) * 1, "#000")
                End If
           End If
        End If
'  -------------------------------------------------------------------------------PHASE4/5---------------------------------------------------------------------------------------------
        If Form2.ComboBox1.Text = "23" Then             '  27C1          FORD CD4
            ' The "23" block requests three frames but splits only the identification reply into
            ' fields. The other two are shown raw in their headers.
            TextBox4.Text = "9600,N,8,1"
            '-------------------------------------------------------------------------------------------------------------------
            trame_3250 = read_trame_id_7A3150()

            If Len(trame_3250) > 20 Then               'SI ON A RECU LA TRAME ALORS ON AFFICHE LES DONNEES SINON ON AFFICHE

                If Mid(TreeView1.Nodes(3).Text, 1, 11) = "Trame 3150:" Then           ' SI 'Trame 3150:' EST DEJA AFFICHE 
                    TreeView1.Nodes(3).Text = "Trame 3150: (identification) " & trame_3250  ' ALORS C'EST IL FAUT UNIQUEMENT AFFICHER LES DONNEES DE LA TRAME (sinon 'Trame 3150:' est ajoute dans la trame) 
                End If

                ' Software, Day, Year and Month are single pairs at 24, 27, 30 and 33, shown as
                ' received.
                If Mid(TreeView1.Nodes(3).Nodes(0).Text, 1, 8) = "Software" Then
                    TreeView1.Nodes(3).Nodes(0).Text = "Software:   " & Mid(trame_3250, 24, 2)
                End If
                If Mid(TreeView1.Nodes(3).Nodes(1).Text, 1, 3) = "Day" Then
                    TreeView1.Nodes(3).Nodes(1).Text = "Day:   " & Mid(trame_3250, 27, 2)
                End If
                If Mid(TreeView1.Nodes(3).Nodes(2).Text, 1, 4) = "Year" Then
                    TreeView1.Nodes(3).Nodes(2).Text = "Year:   " & Mid(trame_3250, 30, 2)
                End If
                If Mid(TreeView1.Nodes(3).Nodes(3).Text, 1, 5) = "Month" Then
                    TreeView1.Nodes(3).Nodes(3).Text = "Month:   " & Mid(trame_3250, 33, 2)
                End If

                ' Each byte becomes decimal text with no padding, so the width varies: "07" gives
                ' "7" and "0C" gives "12". CDec needs a hex pair at each of the five positions, so
                ' the reply must reach character 49.
                If Len(trame_3250) >= 49 Then
                no_renault_ligne_3 = CStr(CDec("&h" & Mid(trame_3250, 36, 2)))
                no_renault_ligne_4 = CStr(CDec("&h" & Mid(trame_3250, 39, 2)))
                no_renault_ligne_5 = CStr(CDec("&h" & Mid(trame_3250, 42, 2)))
                no_renault_ligne_6 = CStr(CDec("&h" & Mid(trame_3250, 45, 2)))
                no_renault_ligne_7 = CStr(CDec("&h" & Mid(trame_3250, 48, 2)))
                End If

                ' Example: pairs "07", "0C", "01", "00" and "2A" give "7", "12", "1", "0" and
                ' "42", joined as "7121042". When the reply is shorter than 49 characters, the
                ' five parts keep the empty values set at the top of the tick, so the node shows
                ' the label with nothing after it.
                no_renault_ligne_2 = no_renault_ligne_3 & no_renault_ligne_4 & no_renault_ligne_5 & no_renault_ligne_6 & no_renault_ligne_7

                If Mid(TreeView1.Nodes(3).Nodes(4).Text, 1, 10) = "Renault No" Then
                    TreeView1.Nodes(3).Nodes(4).Text = "Renault No:   " & no_renault_ligne_2
                End If
                ' Program, Version and Calibration are read outside the conversion length test.
                ' Mid returns a shorter or empty slice when the reply ends early, so these never
                ' raise an error.
                If Mid(TreeView1.Nodes(3).Nodes(5).Text, 1, 7) = "Program" Then
                    TreeView1.Nodes(3).Nodes(5).Text = "Program:   " & Mid(trame_3250, 51, 2)
                End If
                If Mid(TreeView1.Nodes(3).Nodes(6).Text, 1, 7) = "Version" Then
                    TreeView1.Nodes(3).Nodes(6).Text = "Version:   " & Mid(trame_3250, 54, 2)
                End If
                If Mid(TreeView1.Nodes(3).Nodes(7).Text, 1, 11) = "Calibration" Then
                    TreeView1.Nodes(3).Nodes(7).Text = "Calibration:   " & Mid(trame_3250, 57, 2)
                End If

                ' The second and third requests are made only after the identification reply
                ' passed its length test. Their text goes unparsed into the headers of nodes 4 and
                ' 5, which are replaced whenever they start with "Trame".
                trame_3150 = read_trame_7A_3151()
                If Mid(TreeView1.Nodes(4).Text, 1, 5) = "Trame" Then      ' SI 'Trame 3150:' EST DEJA AFFICHE 
                    TreeView1.Nodes(4).Text = "Trame 3151:  " & trame_3150
                End If
                trame_3151 = read_trame_7A_3152()
                If Mid(TreeView1.Nodes(5).Text, 1, 5) = "Trame" Then      ' SI 'Trame 3150:' EST DEJA AFFICHE 
                    TreeView1.Nodes(5).Text = "Trame 3152:  " & trame_3151
                End If
            End If  'Len(trame_3250) > 20
        End If      ' com = 27C1
'                28C1


        If (Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2") And ComboBox1.Text = "Sirius 32" Then            '  16, 28C1          FORD CD4
                TextBox4.Text = "10400,N,8,1"
                '-------------------------------------------------------------------------------------------------------------------
                trame_3350 = Mid(read_trame_A9(), 36, 78)
                ' Both requests run before either length test, so each is made on every tick of
                ' this block, even when the first reply fails its test.
                trame_3351 = Mid(read_trame_AA(), 36, 66)
                ' The fields below reach characters 40 and 41 of the trimmed text, well inside the
                ' more-than-50 requirement.
                If Len(trame_3350) > 50 Then               'SI ON A RECU LA TRAME ALORS ON AFFICHE LES DONNEES SINON ON AFFICHE

                    If Mid(TreeView1.Nodes(10).Text, 1, 11) = "Trame 21A9:" Then           ' SI 'Trame 3351:' EST DEJA AFFICHE 
                        ' No space follows the colon in this header, unlike the other blocks, so
                        ' the data runs straight on from the label; node 11 does the same.
                        TreeView1.Nodes(10).Text = "Trame 21A9:" & trame_3350  ' ALORS C'EST IL FAUT UNIQUEMENT AFFICHER LES DONNEES DE LA TRAME (sinon 'Trame 3351:' est ajoute dans la trame) 
                    End If

                    If Mid(TreeView1.Nodes(10).Nodes(0).Text, 1, 3) = "RPM" Then
                        ' High byte at 1 and low byte at 4 are joined before parsing. "0B" and
                        ' "B8" give &h0BB8 = 3000, shown as "3000".
                        TreeView1.Nodes(10).Nodes(0).Text = "RPM:   " & Format(CDec("&h" & Mid(trame_3350, 1, 2) & Mid(trame_3350, 4, 2)), "#0000")

                    End If
                    If Mid(TreeView1.Nodes(10).Nodes(1).Text, 1, 4) = "VBAT" Then
                        ' Example: "C0" is 192, and 192 * 0.0312 + 8 = 13.99, which "#00.0" shows
                        ' as "14.0".
                        TreeView1.Nodes(10).Nodes(1).Text = "VBAT: (V)   " & Format(CDec("&h" & Mid(trame_3350, 7, 2)) * 0.0312 + (8), "#00.0")
                    End If
                    If Mid(TreeView1.Nodes(10).Nodes(2).Text, 1, 3) = "MAP" Then
                        ' Example: "C8" is 200, and 200 * 3.7 + 103 = 843, shown as "0843".
                        TreeView1.Nodes(10).Nodes(2).Text = "MAP: (mB)   " & Format(CDec("&h" & Mid(trame_3350, 10, 2)) * 3.7 + 103, "#0000")
                    End If
                    If Mid(TreeView1.Nodes(10).Nodes(3).Text, 1, 8) = "THROTTLE" Then
                        TreeView1.Nodes(10).Nodes(3).Text = "THROTTLE: (Pos)   " & Format(CDec("&h" & Mid(trame_3350, 13, 2)), "#000")
                    End If
                    If Mid(TreeView1.Nodes(10).Nodes(4).Text, 1, 3) = "ECT" Then
                        ' Example: "A0" is 160, and 160 * 0.625 - 40 = 60, shown as "060". "00"
                        ' gives -40, shown as "-040". IAT below uses the same scale.
                        TreeView1.Nodes(10).Nodes(4).Text = "ECT: (°C)   " & Format(CDec("&h" & Mid(trame_3350, 16, 2)) * 0.625 - 40, "#000")
                    End If
                    If Mid(TreeView1.Nodes(10).Nodes(5).Text, 1, 3) = "IAT" Then
                        TreeView1.Nodes(10).Nodes(5).Text = "IAT: (°C)   " & Format(CDec("&h" & Mid(trame_3350, 19, 2)) * 0.625 - 40, "#000")
                    End If
                    If Mid(TreeView1.Nodes(10).Nodes(6).Text, 1, 8) = "LAMBDA 1" Then
                        ' Example: "32" is 50, and 50 * 9.7 = 485, shown as "0485".
                        TreeView1.Nodes(10).Nodes(6).Text = "LAMBDA 1: (mV)   " & Format(CDec("&h" & Mid(trame_3350, 22, 2)) * 9.7, "#0000")
                    End If
                    If Mid(TreeView1.Nodes(10).Nodes(7).Text, 1, 8) = "LAMBDA 2" Then
                        TreeView1.Nodes(10).Nodes(7).Text = "LAMBDA 2: (mV)   " & Format(CDec("&h" & Mid(trame_3350, 25, 2)) * 9.7, "#0000")
                    End If
                    If Mid(TreeView1.Nodes(10).Nodes(8).Text, 1, 2) = "VS" Then
                        TreeView1.Nodes(10).Nodes(8).Text = "VS: (km/h)   " & Format(CDec("&h" & Mid(trame_3350, 28, 2)), "#000")
                    End If
                    If Mid(TreeView1.Nodes(10).Nodes(9).Text, 1, 4) = "STAT" Then
                        TreeView1.Nodes(10).Nodes(9).Text = "STAT: (pos)   " & Format(CDec("&h" & Mid(trame_3350, 31, 2)), "#000")
                    End If
                    If Mid(TreeView1.Nodes(10).Nodes(10).Text, 1, 3) = "AAP" Then
                        ' The slope is negative, so a larger byte gives a smaller value. "00"
                        ' gives 1043, and "0A" gives 10 * -3.7 + 1043 = 1006.
                        TreeView1.Nodes(10).Nodes(10).Text = "AAP: (mB)   " & Format(CDec("&h" & Mid(trame_3350, 34, 2)) * (-3.7) + 1043, "#0000")
                    End If
                    If Mid(TreeView1.Nodes(10).Nodes(11).Text, 1, 4) = "CLIQ" Then
                        TreeView1.Nodes(10).Nodes(11).Text = "CLIQ: (val)   " & Format(CDec("&h" & Mid(trame_3350, 37, 2)), "#000")
                    End If
                    If Mid(TreeView1.Nodes(10).Nodes(12).Text, 1, 3) = "AVC" Then
                        TreeView1.Nodes(10).Nodes(12).Text = "AVC: (°)   " & Format(CDec("&h" & Mid(trame_3350, 40, 2)), "#000")
                    End If
                End If

                ' More than 34 characters means at least 35, which is exactly where the last pair
                ' read below, at 34 and 35, ends.
                If Len(trame_3351) > 34 Then               'SI ON A RECU LA TRAME ALORS ON AFFICHE LES DONNEES SINON ON AFFICHE

                    If Mid(TreeView1.Nodes(11).Text, 1, 11) = "Trame 21AA:" Then           ' SI 'Trame 3251:' EST DEJA AFFICHE 
                        TreeView1.Nodes(11).Text = "Trame 21AA:" & trame_3351  ' ALORS C'EST IL FAUT UNIQUEMENT AFFICHER LES DONNEES DE LA TRAME (sinon 'Trame 3251:' est ajoute dans la trame) 
                    End If

                    If Mid(TreeView1.Nodes(11).Nodes(0).Text, 1, 3) = "RPM" Then
                        TreeView1.Nodes(11).Nodes(0).Text = "RPM:   " & Format(CDec("&h" & Mid(trame_3351, 1, 2) & Mid(trame_3351, 4, 2)), "#0000")

                    End If
                    If Mid(TreeView1.Nodes(11).Nodes(1).Text, 1, 3) = "RR" Then
                        TreeView1.Nodes(11).Nodes(1).Text = "RR:   " & Format(CDec("&h" & Mid(trame_3351, 7, 2)), "#000")
                    End If
                    If Mid(TreeView1.Nodes(11).Nodes(2).Text, 1, 6) = "RR OFS" Then
                        TreeView1.Nodes(11).Nodes(2).Text = "RR OFS:   " & Format(CDec("&h" & Mid(trame_3351, 10, 2)), "#000")
                    End If
                    If Mid(TreeView1.Nodes(11).Nodes(3).Text, 1, 7) = "RR GAIN" Then
                        TreeView1.Nodes(11).Nodes(3).Text = "RR GAIN:   " & Format(CDec("&h" & Mid(trame_3351, 13, 2)), "#000")
                    End If
                    If Mid(TreeView1.Nodes(11).Nodes(4).Text, 1, 3) = "INJ" Then
                        ' Two-byte value scaled by 0.004. "01" and "F4" give &h01F4 = 500, so 2,
                        ' shown as "002.00".
                        TreeView1.Nodes(11).Nodes(4).Text = "INJ:   " & Format(CDec("&h" & Mid(trame_3351, 16, 2) & Mid(trame_3351, 19, 2)) * 0.004, "#000.00")
                    End If
                    If Mid(TreeView1.Nodes(11).Nodes(5).Text, 1, 3) = "AVC" Then
                        TreeView1.Nodes(11).Nodes(5).Text = "AVC:   " & Format(CDec("&h" & Mid(trame_3351, 22, 2)), "#000")
                    End If
                    If Mid(TreeView1.Nodes(11).Nodes(6).Text, 1, 3) = "EGR" Then
                        TreeView1.Nodes(11).Nodes(6).Text = "EGR:   " & Format(CDec("&h" & Mid(trame_3351, 25, 2)), "#000")
                    End If
              
                    If Mid(TreeView1.Nodes(11).Nodes(7).Text, 1, 7) = "RCO CAN" Then
                        TreeView1.Nodes(11).Nodes(7).Text = "RCO CAN:   " & Format(CDec("&h" & Mid(trame_3351, 28, 2)), "#000")
                    End If
               If Mid(TreeView1.Nodes(11).Nodes(8).Text, 1, 4) = "CONS" Then
                        ' Example: "00" and "64" give &h0064 = 100, and 100 * 0.1 = 10, shown as
                        ' "010.00".
                        TreeView1.Nodes(11).Nodes(8).Text = "CONS: (l/h)  " & Format(CDec("&h" & Mid(trame_3351, 31, 2) & Mid(trame_3351, 34, 2)) * 0.1, "#000.00")
                    End If
                End If
        End If
        ' This group checks the reply length first. Offsets run to character 124, so the reply must reach
        ' that length for every CDec below to parse. The node index here is 2, not 3 to 5 as in
        ' the other groups.
        If (Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2") And ComboBox1.Text = "Fenix 5" Then            '  16, 28C1          FORD CD4
                TextBox4.Text = "10400,N,8,1"
                '-------------------------------------------------------------------------------------------------------------------

                trame_3151 = read_trame_7A_3152()
                If Len(trame_3151) >= 124 Then
               ' The first five fields are shown raw; the rest are parsed from hex. The two-byte
               ' values RPM, INJ, RR and CONS are joined high byte first, as in the Sirius 32
               ' block.
               If Mid(TreeView1.Nodes(2).Nodes(0).Text, 1, 3) = "DEF" Then
                   TreeView1.Nodes(2).Nodes(0).Text = "DEF:   " & Mid(trame_3151, 24, 2)
               End If
                If Mid(TreeView1.Nodes(2).Nodes(1).Text, 1, 6) = "ETALOG" Then
                    TreeView1.Nodes(2).Nodes(1).Text = "ETALOG:   " & Mid(trame_3151, 27, 2)
                End If
                If Mid(TreeView1.Nodes(2).Nodes(2).Text, 1, 6) = "ETAIN1" Then
                    TreeView1.Nodes(2).Nodes(2).Text = "ETAIN1:   " & Mid(trame_3151, 30, 2)
                End If
                If Mid(TreeView1.Nodes(2).Nodes(3).Text, 1, 6) = "ETAIN2" Then
                    TreeView1.Nodes(2).Nodes(3).Text = "ETAIN2:   " & Mid(trame_3151, 33, 2)
                End If
               If Mid(TreeView1.Nodes(2).Nodes(4).Text, 1, 6) = "ETAOUT" Then
                    TreeView1.Nodes(2).Nodes(4).Text = "ETAOUT:   " & Mid(trame_3151, 36, 2)
               End If
               If Mid(TreeView1.Nodes(2).Nodes(5).Text, 1, 3) = "RPM" Then
                   ' Example: pairs "0B" at 39 and "B8" at 42 give &h0BB8 = 3000, shown as "3000".
                   TreeView1.Nodes(2).Nodes(5).Text = "RPM:   " & Format(CDec("&h" & Mid(trame_3151, 39, 2) & Mid(trame_3151, 42, 2)), "#0000")
               End If
                If Mid(TreeView1.Nodes(2).Nodes(6).Text, 1, 3) = "INJ" Then
                    TreeView1.Nodes(2).Nodes(6).Text = "INJ:   " & Format(CDec("&h" & Mid(trame_3151, 45, 2) & Mid(trame_3151, 48, 2)) * 0.004, "#000.00")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(7).Text, 1, 3) = "AVC" Then
                    TreeView1.Nodes(2).Nodes(7).Text = "AVC:   " & Format(CDec("&h" & Mid(trame_3151, 51, 2)), "#000")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(8).Text, 1, 3) = "MAP" Then
                    ' Same scales as the Sirius 32 block applied at different offsets. Here "C8"
                    ' at 54 gives 200 * 3.7 + 103 = 843, shown as "0843".
                    TreeView1.Nodes(2).Nodes(8).Text = "MAP: (mB)   " & Format(CDec("&h" & Mid(trame_3151, 54, 2)) * 3.7 + 103, "#0000")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(9).Text, 1, 8) = "THROTTLE" Then
                    TreeView1.Nodes(2).Nodes(9).Text = "THROTTLE: (Pos)   " & Format(CDec("&h" & Mid(trame_3151, 57, 2)), "#000")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(10).Text, 1, 6) = "LAMBDA" Then
                    TreeView1.Nodes(2).Nodes(10).Text = "LAMBDA: (mV)   " & Format(CDec("&h" & Mid(trame_3151, 60, 2)) * 9.7, "#0000")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(11).Text, 1, 3) = "ECT" Then
                    TreeView1.Nodes(2).Nodes(11).Text = "ECT: (°C)   " & Format(CDec("&h" & Mid(trame_3151, 63, 2)) * 0.625 - 40, "#000")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(12).Text, 1, 3) = "IAT" Then
                    TreeView1.Nodes(2).Nodes(12).Text = "IAT: (°C)   " & Format(CDec("&h" & Mid(trame_3151, 66, 2)) * 0.625 - 40, "#000")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(13).Text, 1, 4) = "VBAT" Then
                    TreeView1.Nodes(2).Nodes(13).Text = "VBAT: (V)   " & Format(CDec("&h" & Mid(trame_3151, 69, 2)) * 0.0312 + 8, "#00.0")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(14).Text, 1, 2) = "VS" Then
                    TreeView1.Nodes(2).Nodes(14).Text = "VS: (km/h)   " & Format(CDec("&h" & Mid(trame_3151, 72, 2)), "#000")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(15).Text, 1, 4) = "CLIQ" Then
                    TreeView1.Nodes(2).Nodes(15).Text = "CLIQ: (val)   " & Format(CDec("&h" & Mid(trame_3151, 75, 2)), "#000")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(16).Text, 1, 4) = "CORR" Then
                    TreeView1.Nodes(2).Nodes(16).Text = "CORR CLIQ: (val)   " & Format(CDec("&h" & Mid(trame_3151, 78, 2)), "#000")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(17).Text, 1, 8) = "RICHESSE" Then
                    TreeView1.Nodes(2).Nodes(17).Text = "RICHESSE: (val)   " & Format(CDec("&h" & Mid(trame_3151, 81, 2)), "#000")
                End If

                ' Nodes 17, 18 and 19 all pass the same eight-character "RICHESSE" test, so which
                ' value each receives depends only on its index, not on its label.
                If Mid(TreeView1.Nodes(2).Nodes(18).Text, 1, 8) = "RICHESSE" Then
                    TreeView1.Nodes(2).Nodes(18).Text = "RICHESSE OFFSET: (val)   " & Format(CDec("&h" & Mid(trame_3151, 84, 2)), "#000")
                End If
               If Mid(TreeView1.Nodes(2).Nodes(19).Text, 1, 8) = "RICHESSE" Then
                    TreeView1.Nodes(2).Nodes(19).Text = "RICHESSE GAIN: (val)   " & Format(CDec("&h" & Mid(trame_3151, 87, 2)), "#000")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(20).Text, 1, 2) = "RR" Then
                    TreeView1.Nodes(2).Nodes(20).Text = "RR:   " & Format(CDec("&h" & Mid(trame_3151, 90, 2) & Mid(trame_3151, 93, 2)), "#0000")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(21).Text, 1, 3) = "RCO" Then
                    TreeView1.Nodes(2).Nodes(21).Text = "RCO RR: (val)   " & Format(CDec("&h" & Mid(trame_3151, 96, 2)), "#000")
                End If
               If Mid(TreeView1.Nodes(2).Nodes(22).Text, 1, 3) = "APR" Then
                    TreeView1.Nodes(2).Nodes(22).Text = "APR RR: (val)   " & Format(CDec("&h" & Mid(trame_3151, 99, 2)), "#000")
                End If

                If Mid(TreeView1.Nodes(2).Nodes(23).Text, 1, 3) = "AAP" Then
                    TreeView1.Nodes(2).Nodes(23).Text = "AAP: (mB)   " & Format(CDec("&h" & Mid(trame_3151, 102, 2)) * (-3.7) + 1043, "#0000")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(24).Text, 1, 4) = "CORR" Then
                    TreeView1.Nodes(2).Nodes(24).Text = "CORR RR: (val)   " & Format(CDec("&h" & Mid(trame_3151, 105, 2)), "#000")
                End If

                ' Nodes 21, 25 and 26 all pass the "RCO" test, and nodes 20, 28 and 29 the "RR"
                ' test. Node 25 gets the same "RCO RR" label as node 21 but from the pair at 108,
                ' so reordering these children would put values under other labels.
                If Mid(TreeView1.Nodes(2).Nodes(25).Text, 1, 3) = "RCO" Then
                    TreeView1.Nodes(2).Nodes(25).Text = "RCO RR: (val)   " & Format(CDec("&h" & Mid(trame_3151, 108, 2)), "#000")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(26).Text, 1, 3) = "RCO" Then
                    TreeView1.Nodes(2).Nodes(26).Text = "RCO PURGE: (val)   " & Format(CDec("&h" & Mid(trame_3151, 111, 2)), "#000")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(27).Text, 1, 4) = "CONS" Then
                    TreeView1.Nodes(2).Nodes(27).Text = "CONS: (l/h)  " & Format(CDec("&h" & Mid(trame_3151, 114, 2) & Mid(trame_3151, 117, 2)) * 0.1, "#000.00")
                End If
                If Mid(TreeView1.Nodes(2).Nodes(28).Text, 1, 2) = "RR" Then
                    TreeView1.Nodes(2).Nodes(28).Text = "RR OFS:   " & Format(CDec("&h" & Mid(trame_3151, 120, 2)), "#000")
                End If

                If Mid(TreeView1.Nodes(2).Nodes(29).Text, 1, 2) = "RR" Then
                    TreeView1.Nodes(2).Nodes(29).Text = "RR GAIN:   " & Format(CDec("&h" & Mid(trame_3151, 123, 2)), "#000")
                End If
                End If
        End If
          '-------------------------------------------------------------------------------------------------------------------
        If Form2.ComboBox1.Text = "32" Then          'RENAULT + A0
            ' The "32" block requests only the identification frame and updates only the header of
            ' node 3. It makes no length test, so whatever text comes back is appended to the
            ' label.
            TextBox4.Text = "10400,N,8,1"
            '----------------------------------------------------------------------------------
            trame_3250 = read_trame_id_513150()


                If Mid(TreeView1.Nodes(3).Text, 1, 11) = "Trame 3150:" Then           ' SI 'Trame 3251:' EST DEJA AFFICHE 
               TreeView1.Nodes(3).Text = "Trame 3150: (identification) " & trame_3250  ' ALORS C'EST IL FAUT UNIQUEMENT AFFICHER LES DONNEES DE LA TRAME (sinon 'Trame 3251:' est ajoute dans la trame) 
                End If
        End If
        If Form2.ComboBox1.Text = "33" Then          'RENAULT + A0
            ' The "33" block only sets the line-settings text; it requests nothing and leaves the
            ' tree unchanged.
            TextBox4.Text = "10400,N,8,1"
            '----------------------------------------------------------------------------------

        End If
        If Form2.ComboBox1.Text = "39" Then
            ' This block makes no length test, and every field is a plain Mid slice with no hex
            ' parse. Mid returns a shorter or empty string when the reply ends early, so a short
            ' reply leaves partial or empty values rather than raising an error.
            TextBox4.Text = "9600,N,8,1"       '25000
            trame_3250 = read_trame_id_2F_3150()
            If Mid(TreeView1.Nodes(3).Text, 1, 11) = "Trame 3150:" Then           ' SI 'Trame 3251:' EST DEJA AFFICHE 
                TreeView1.Nodes(3).Text = "Trame 3150: (identification) " & trame_3250  ' ALORS C'EST IL FAUT UNIQUEMENT AFFICHER LES DONNEES DE LA TRAME (sinon 'Trame 3251:' est ajoute dans la trame) 
            End If

            If Mid(TreeView1.Nodes(3).Nodes(0).Text, 1, 2) = "No" Then
                ' Wider slices span several pairs together with the characters between them, shown
                ' exactly as received: 14 characters from 24 cover the five pairs at 24 through
                ' 36.
                TreeView1.Nodes(3).Nodes(0).Text = "No Renault:   " & Mid(trame_3250, 24, 14)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(1).Text, 1, 2) = "No" Then
                ' Eight characters from 39 cover the pairs at 39, 42 and 45. The next slice begins
                ' at 48, skipping the character at 47.
                TreeView1.Nodes(3).Nodes(1).Text = "No Supplier:   " & Mid(trame_3250, 39, 8)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(2).Text, 1, 2) = "No" Then
                TreeView1.Nodes(3).Nodes(2).Text = "No Hardware:   " & Mid(trame_3250, 48, 14)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(3).Text, 1, 2) = "No" Then
                TreeView1.Nodes(3).Nodes(3).Text = "No Program:   " & Mid(trame_3250, 63, 5)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(4).Text, 1, 7) = "Version" Then
                TreeView1.Nodes(3).Nodes(4).Text = "Version Program:   " & Mid(trame_3250, 69, 5)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(5).Text, 1, 2) = "No" Then
                TreeView1.Nodes(3).Nodes(5).Text = "No Calibration:   " & Mid(trame_3250, 75, 5)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(6).Text, 1, 5) = "Other" Then
                TreeView1.Nodes(3).Nodes(6).Text = "Other:   " & Mid(trame_3250, 80, 13)
            End If
            If Mid(TreeView1.Nodes(4).Text, 1, 11) = "Trame 3151:" Then      ' SI 'Trame 3151:' EST DEJA AFFICHE 
                ' The request sits inside the guard, so it is sent only when node 4 already
                ' carries the "Trame 3151:" label. The reply is not kept and appears only in the
                ' header; nodes 6 and 7 below work the same way.
                TreeView1.Nodes(4).Text = "Trame 3151: " & read_trame_2F_3151()
            End If
            ' This request runs whether or not node 5 carries its label, because its fields are
            ' parsed below.
            trame_3251 = read_trame_2F_3152()

             If Mid(TreeView1.Nodes(5).Text, 1, 11) = "Trame 3152:" Then      ' SI 'Trame 3151:' EST DEJA AFFICHE 
                TreeView1.Nodes(5).Text = "Trame 3152: " & trame_3251
            End If

            If Mid(TreeView1.Nodes(5).Nodes(0).Text, 1, 13) = "Configuration" Then
                ' Each slice takes three characters, one more than the pairs used elsewhere, so
                ' each value includes the character that follows its pair.
                TreeView1.Nodes(5).Nodes(0).Text = "Configuration:   " & Mid(trame_3251, 24, 3)
            End If
            If Mid(TreeView1.Nodes(5).Nodes(1).Text, 1, 13) = "Configuration" Then
                TreeView1.Nodes(5).Nodes(1).Text = "Configuration:   " & Mid(trame_3251, 27, 3)
            End If
            If Mid(TreeView1.Nodes(5).Nodes(2).Text, 1, 8) = "TMPDESAC" Then
                TreeView1.Nodes(5).Nodes(2).Text = "TMPDESAC:   " & Mid(trame_3251, 30, 3)
            End If
            If Mid(TreeView1.Nodes(5).Nodes(3).Text, 1, 10) = "TMPANTSCAM" Then
                TreeView1.Nodes(5).Nodes(3).Text = "TMPANTSCAM:   " & Mid(trame_3251, 33, 3)
            End If
            If Mid(TreeView1.Nodes(5).Nodes(4).Text, 1, 3) = "DT2" Then
                TreeView1.Nodes(5).Nodes(4).Text = "DT2:   " & Mid(trame_3251, 36, 3)
            End If
            If Mid(TreeView1.Nodes(5).Nodes(5).Text, 1, 3) = "DT3" Then
                TreeView1.Nodes(5).Nodes(5).Text = "DT3:   " & Mid(trame_3251, 39, 3)
            End If
            If Mid(TreeView1.Nodes(5).Nodes(6).Text, 1, 3) = "DT4" Then
                TreeView1.Nodes(5).Nodes(6).Text = "DT4:   " & Mid(trame_3251, 42, 3)
            End If
            If Mid(TreeView1.Nodes(6).Text, 1, 11) = "Trame 3251:" Then
                TreeView1.Nodes(6).Text = "Trame 3251: " & read_trame_2F_3251()
            End If
            If Mid(TreeView1.Nodes(7).Text, 1, 11) = "Trame 3353:" Then
                TreeView1.Nodes(7).Text = "Trame 3353: " & read_trame_2F_3353()
            End If
        End If              'com = 39 RENAULT x97
        '--------------------------------------------------'Phase 5 et 6 Ford CD4
        If Form2.ComboBox1.Text = "40" Then         '->   11d_Volvo Powertrain
            ' The "40" block requests nothing and fills node 0 and its children from trame_3250 as
            ' it stands at this point of the tick. The "41" block below repeats it line for line.
            TextBox4.Text = "10400,N,8,1"
        '--------------------------------------------------'Phase 5 et 6 Ford CD4
            If Mid(TreeView1.Nodes(0).Text, 1, 11) = "Trame 2180:" Then           ' SI 'Trame 3251:' EST DEJA AFFICHE 
                TreeView1.Nodes(0).Text = "Trame 2180:" & trame_3250  ' ALORS C'EST IL FAUT UNIQUEMENT AFFICHER LES DONNEES DE LA TRAME (sinon 'Trame 3251:' est ajoute dans la trame) 
            End If
            If Mid(TreeView1.Nodes(0).Nodes(0).Text, 1, 3) = "ECU" Then
                ' These slices start at 1 and vary in width, so they count from the first
                ' character of the text rather than following the three-character stride of the
                ' other blocks.
                TreeView1.Nodes(0).Nodes(0).Text = "ECU:" & Mid(trame_3250, 1, 14)
            End If
            If Mid(TreeView1.Nodes(0).Nodes(1).Text, 1, 4) = "Diag" Then
                TreeView1.Nodes(0).Nodes(1).Text = "Diag:" & Mid(trame_3250, 13, 2)
            End If
            If Mid(TreeView1.Nodes(0).Nodes(2).Text, 1, 8) = "Supplier" Then
                TreeView1.Nodes(0).Nodes(2).Text = "Supplier:" & Mid(trame_3250, 16, 4)
            End If
            If Mid(TreeView1.Nodes(0).Nodes(3).Text, 1, 8) = "Hardware" Then
                TreeView1.Nodes(0).Nodes(3).Text = "Hardware:" & Mid(trame_3250, 20, 8)
            End If
            If Mid(TreeView1.Nodes(0).Nodes(4).Text, 1, 7) = "Program" Then
                TreeView1.Nodes(0).Nodes(4).Text = "Program:" & Mid(trame_3250, 28, 14)
            End If
            If Mid(TreeView1.Nodes(0).Nodes(5).Text, 1, 7) = "Version" Then
                TreeView1.Nodes(0).Nodes(5).Text = "Version:" & Mid(trame_3250, 43, 5)
            End If
            If Mid(TreeView1.Nodes(0).Nodes(6).Text, 1, 11) = "Calibration" Then
                TreeView1.Nodes(0).Nodes(6).Text = "Calibration:" & Mid(trame_3250, 49, 5)
            End If
        End If
        '--------------------------------------------------'Phase 5 et 6 Ford CD4
        If Form2.ComboBox1.Text = "41" Then         '->   11d_Volvo Powertrain
            TextBox4.Text = "10400,N,8,1"
        '--------------------------------------------------'Phase 5 et 6 Ford CD4
            If Mid(TreeView1.Nodes(0).Text, 1, 11) = "Trame 2180:" Then           ' SI 'Trame 3251:' EST DEJA AFFICHE 
                TreeView1.Nodes(0).Text = "Trame 2180:" & trame_3250  ' ALORS C'EST IL FAUT UNIQUEMENT AFFICHER LES DONNEES DE LA TRAME (sinon 'Trame 3251:' est ajoute dans la trame) 
            End If
            If Mid(TreeView1.Nodes(0).Nodes(0).Text, 1, 3) = "ECU" Then
                TreeView1.Nodes(0).Nodes(0).Text = "ECU:" & Mid(trame_3250, 1, 14)
            End If
            If Mid(TreeView1.Nodes(0).Nodes(1).Text, 1, 4) = "Diag" Then
                TreeView1.Nodes(0).Nodes(1).Text = "Diag:" & Mid(trame_3250, 13, 2)
            End If
            If Mid(TreeView1.Nodes(0).Nodes(2).Text, 1, 8) = "Supplier" Then
                TreeView1.Nodes(0).Nodes(2).Text = "Supplier:" & Mid(trame_3250, 16, 4)
            End If
            If Mid(TreeView1.Nodes(0).Nodes(3).Text, 1, 8) = "Hardware" Then
                TreeView1.Nodes(0).Nodes(3).Text = "Hardware:" & Mid(trame_3250, 20, 8)
            End If
            If Mid(TreeView1.Nodes(0).Nodes(4).Text, 1, 7) = "Program" Then
                TreeView1.Nodes(0).Nodes(4).Text = "Program:" & Mid(trame_3250, 28, 14)
            End If
            If Mid(TreeView1.Nodes(0).Nodes(5).Text, 1, 7) = "Version" Then
                TreeView1.Nodes(0).Nodes(5).Text = "Version:" & Mid(trame_3250, 43, 5)
            End If
            If Mid(TreeView1.Nodes(0).Nodes(6).Text, 1, 11) = "Calibration" Then
                TreeView1.Nodes(0).Nodes(6).Text = "Calibration:" & Mid(trame_3250, 49, 5)
            End If
        End If
 '--------------------------------------------------'Phase 5 et 6 Nissan CD4
    If Form2.ComboBox1.Text = "45-1" Or Form2.ComboBox1.Text = "45-2" Then      'phase5 et 6 nissan 70M mais recuper des données avec la 50
        TextBox4.Text = "10400,N,8,1"
        ' Only the header of node 3 is updated. Its guard checks just "Trame", so any node-3
        ' header is relabelled "Trame 50:" on each tick.
        trame_3250 = read_trame_id_ae50()

        If Mid(TreeView1.Nodes(3).Text, 1, 5) = "Trame" Then           ' SI 'Trame 3251:' EST DEJA AFFICHE 
            TreeView1.Nodes(3).Text = "Trame 50: (identification) " & trame_3250  ' ALORS C'EST IL FAUT UNIQUEMENT AFFICHER LES DONNEES DE LA TRAME (sinon 'Trame 3251:' est ajoute dans la trame) 
        End If

      End If
        '--------------------------------------------------'Phase 5 et 6 Nissan CD4
        If Form2.ComboBox1.Text = "48" Then      'phase5 et 6
            TextBox4.Text = "10400,N,8,1"
            ' The "48" and "49" blocks make the same three requests and fill the same nodes. They
            ' read the node-4 "Etat" fields from different offsets and test different spellings of
            ' the year label, so the node texts must match the block that is selected.
            trame_3250 = read_trame_id_2C3150()

            If Mid(TreeView1.Nodes(3).Text, 1, 11) = "Trame 3150:" Then           ' SI 'Trame 3251:' EST DEJA AFFICHE 
                TreeView1.Nodes(3).Text = "Trame 3150: (identification) " & trame_3250  ' ALORS C'EST IL FAUT UNIQUEMENT AFFICHER LES DONNEES DE LA TRAME (sinon 'Trame 3251:' est ajoute dans la trame) 
            End If

            ' Node 2 is tested against two labels in turn. After the first write its text still
            ' starts with "Selection Salve 1:", so the second test fails; a node labelled "Numero
            ' fournisseur:" takes only the second write, and at most one of the two runs.
            If Mid(TreeView1.Nodes(3).Nodes(2).Text, 1, 18) = "Selection Salve 1:" Then
                TreeView1.Nodes(3).Nodes(2).Text = "Selection Salve 1:   " & Mid(trame_3250, 18, 5)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(2).Text, 1, 19) = "Numero fournisseur:" Then
                TreeView1.Nodes(3).Nodes(2).Text = "Numero fournisseur:   " & Mid(trame_3250, 24, 2)
            End If
                ' Nodes 3, 4 and 5 take overlapping slices around the same pair: one character at
                ' 27, both characters at 27, and one character at 28.
                If Mid(TreeView1.Nodes(3).Nodes(3).Text, 1, 21) = "Version electronique:" Then
                    TreeView1.Nodes(3).Nodes(3).Text = "Version electronique:   " & Mid(trame_3250, 27, 1)
                End If
                If Mid(TreeView1.Nodes(3).Nodes(4).Text, 1, 18) = "Version logiciele:" Then
                    TreeView1.Nodes(3).Nodes(4).Text = "Version logiciele:   " & Mid(trame_3250, 27, 2)
                End If
                If Mid(TreeView1.Nodes(3).Nodes(5).Text, 1, 18) = "Version logiciele:" Then
                    TreeView1.Nodes(3).Nodes(5).Text = "Version logiciele:   " & Mid(trame_3250, 28, 1)
                End If
            If Mid(TreeView1.Nodes(3).Nodes(6).Text, 1, 11) = "No Renault:" Then
                ' A 15-character slice from 30 spans the five pairs at 30 through 42 with the
                ' characters between them, shown as received.
                TreeView1.Nodes(3).Nodes(6).Text = "No Renault:   " & Mid(trame_3250, 30, 15)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(7).Text, 1, 18) = "Indice No Renault:" Then
                TreeView1.Nodes(3).Nodes(7).Text = "Indice No Renault:   " & Mid(trame_3250, 45, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(8).Text, 1, 25) = "Configuration du systeme:" Then
                TreeView1.Nodes(3).Nodes(8).Text = "Configuration du systeme:   " & Mid(trame_3250, 48, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(9).Text, 1, 19) = "Type vehicule hote:" Then
                TreeView1.Nodes(3).Nodes(9).Text = "Type vehicule hote:   " & Mid(trame_3250, 51, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(10).Text, 1, 12) = "Your EEPROM:" Then
                TreeView1.Nodes(3).Nodes(10).Text = "Your EEPROM:   " & Mid(trame_3250, 54, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(11).Text, 1, 12) = "Mois EEPROM:" Then
                TreeView1.Nodes(3).Nodes(11).Text = "Mois EEPROM:   " & Mid(trame_3250, 57, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(12).Text, 1, 13) = "Annee EEPROM:" Then
                TreeView1.Nodes(3).Nodes(12).Text = "Annee EEPROM:   " & Mid(trame_3250, 60, 2)
            End If
'-----------------------
            trame_3150 = read_trame_2C_3151()

                If Mid(TreeView1.Nodes(4).Text, 1, 11) = "Trame 3151:" Then      ' SI 'Trame 3151:' EST DEJA AFFICHE 
                    ' The node-4 header gains a "(Defaut M)" tag after its 11-character label, so
                    ' the guard still matches on the next tick.
                    TreeView1.Nodes(4).Text = "Trame 3151: (Defaut M) " & trame_3150
                End If
                If Mid(TreeView1.Nodes(4).Nodes(1).Text, 1, 18) = "Selection Salve 1:" Then
                    ' Node 4 children are written from index 1; index 0 is not touched by this
                    ' block. The pair at 16 comes before the "Etat" pairs, which run every third
                    ' character from 22 to 61.
                    TreeView1.Nodes(4).Nodes(1).Text = "Selection Salve 1:   " & Mid(trame_3150, 16, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(2).Text, 1, 4) = "Etat" Then
                ' All fourteen "Etat" children pass the same four-character test, so each value
                ' depends only on the node index, and reordering the children would put values
                ' under other labels.
                TreeView1.Nodes(4).Nodes(2).Text = "Etat defauts permanents des lignes airbags fronteux:    " & Mid(trame_3150, 22, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(3).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(3).Text = "Etat defauts permanents des lignes airbags lateral:    " & Mid(trame_3150, 25, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(4).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(4).Text = "Etat defauts permanents des lignes prentensioneurs:    " & Mid(trame_3150, 28, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(5).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(5).Text = "Etat defauts permanents internes:    " & Mid(trame_3150, 31, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(6).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(6).Text = "Etat defauts permanents systeme DPP:    " & Mid(trame_3150, 34, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(7).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(7).Text = "Etat defauts permanents configuration:    " & Mid(trame_3150, 37, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(8).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(8).Text = "Etat defauts permanents satellites avant:    " & Mid(trame_3150, 40, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(9).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(9).Text = "Etat defauts fugitives des lignes airbags fronteux:    " & Mid(trame_3150, 43, 2)
            End If
                If Mid(TreeView1.Nodes(4).Nodes(10).Text, 1, 4) = "Etat" Then
                    TreeView1.Nodes(4).Nodes(10).Text = "Etat defauts fugitives des lignes airbags lateral:    " & Mid(trame_3150, 46, 2)
                End If
                If Mid(TreeView1.Nodes(4).Nodes(11).Text, 1, 4) = "Etat" Then
                    TreeView1.Nodes(4).Nodes(11).Text = "Etat defauts fugitives des lignes prentensioneurs:    " & Mid(trame_3150, 49, 2)
                End If
                If Mid(TreeView1.Nodes(4).Nodes(12).Text, 1, 4) = "Etat" Then
                    TreeView1.Nodes(4).Nodes(12).Text = "Etat defauts fugitives internes:    " & Mid(trame_3150, 52, 2)
                End If
                If Mid(TreeView1.Nodes(4).Nodes(13).Text, 1, 4) = "Etat" Then
                    TreeView1.Nodes(4).Nodes(13).Text = "Etat defauts fugitives systeme DPP:    " & Mid(trame_3150, 55, 2)
                End If
                If Mid(TreeView1.Nodes(4).Nodes(14).Text, 1, 4) = "Etat" Then
                    TreeView1.Nodes(4).Nodes(14).Text = "Etat defauts fugitives configuration:    " & Mid(trame_3150, 58, 2)
                End If
                If Mid(TreeView1.Nodes(4).Nodes(15).Text, 1, 4) = "Etat" Then
                    TreeView1.Nodes(4).Nodes(15).Text = "Etat defauts fugitives satellites avant:    " & Mid(trame_3150, 61, 2)
                End If
'-------------------
                trame_3151 = read_trame_2C_3152()
                If Mid(TreeView1.Nodes(5).Text, 1, 11) = "Trame 3152:" Then      ' SI 'Trame 3151:' EST DEJA AFFICHE 
                ' The third reply is shown raw in the header of node 5 with a "(Defaut P)" tag;
                ' none of its fields are parsed.
                TreeView1.Nodes(5).Text = "Trame 3152: (Defaut P) " & trame_3151
            End If
        End If
      '--------------------------------------------------'Phase 5 et 6 Nissan CD4
        If Form2.ComboBox1.Text = "49" Then      'phase5 et 6
            TextBox4.Text = "10400,N,8,1"
            ' Reads the same identification frame as the "48" block, with identical node-3
            ' offsets.
            trame_3250 = read_trame_id_2C3150()

            If Mid(TreeView1.Nodes(3).Text, 1, 11) = "Trame 3150:" Then           ' SI 'Trame 3251:' EST DEJA AFFICHE 
                TreeView1.Nodes(3).Text = "Trame 3150: (identification) " & trame_3250  ' ALORS C'EST IL FAUT UNIQUEMENT AFFICHER LES DONNEES DE LA TRAME (sinon 'Trame 3251:' est ajoute dans la trame) 
            End If

            If Mid(TreeView1.Nodes(3).Nodes(2).Text, 1, 18) = "Selection Salve 1:" Then
                TreeView1.Nodes(3).Nodes(2).Text = "Selection Salve 1:   " & Mid(trame_3250, 18, 5)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(2).Text, 1, 19) = "Numero fournisseur:" Then
                TreeView1.Nodes(3).Nodes(2).Text = "Numero fournisseur:   " & Mid(trame_3250, 24, 2)
            End If
                If Mid(TreeView1.Nodes(3).Nodes(3).Text, 1, 21) = "Version electronique:" Then
                    TreeView1.Nodes(3).Nodes(3).Text = "Version electronique:   " & Mid(trame_3250, 27, 1)
                End If
                If Mid(TreeView1.Nodes(3).Nodes(4).Text, 1, 18) = "Version logiciele:" Then
                    TreeView1.Nodes(3).Nodes(4).Text = "Version logiciele:   " & Mid(trame_3250, 27, 2)
                End If
                If Mid(TreeView1.Nodes(3).Nodes(5).Text, 1, 18) = "Version logiciele:" Then
                    TreeView1.Nodes(3).Nodes(5).Text = "Version logiciele:   " & Mid(trame_3250, 28, 1)
                End If
            If Mid(TreeView1.Nodes(3).Nodes(6).Text, 1, 11) = "No Renault:" Then
                TreeView1.Nodes(3).Nodes(6).Text = "No Renault:   " & Mid(trame_3250, 30, 15)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(7).Text, 1, 18) = "Indice No Renault:" Then
                TreeView1.Nodes(3).Nodes(7).Text = "Indice No Renault:   " & Mid(trame_3250, 45, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(8).Text, 1, 25) = "Configuration du systeme:" Then
                TreeView1.Nodes(3).Nodes(8).Text = "Configuration du systeme:   " & Mid(trame_3250, 48, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(9).Text, 1, 19) = "Type vehicule hote:" Then
                TreeView1.Nodes(3).Nodes(9).Text = "Type vehicule hote:   " & Mid(trame_3250, 51, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(10).Text, 1, 12) = "Your EEPROM:" Then
                TreeView1.Nodes(3).Nodes(10).Text = "Your EEPROM:   " & Mid(trame_3250, 54, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(11).Text, 1, 12) = "Mois EEPROM:" Then
                TreeView1.Nodes(3).Nodes(11).Text = "Mois EEPROM:   " & Mid(trame_3250, 57, 2)
            End If
            ' The label tested here is spelled "Anneé", so a tree built with the "48" block's
            ' "Annee" label is not updated by this block, and the same holds the other way round.
            If Mid(TreeView1.Nodes(3).Nodes(12).Text, 1, 13) = "Anneé EEPROM:" Then
                TreeView1.Nodes(3).Nodes(12).Text = "Anneé EEPROM:   " & Mid(trame_3250, 60, 2)
            End If
            '-----------------------
            trame_3150 = read_trame_2C_3151()

            If Mid(TreeView1.Nodes(4).Text, 1, 11) = "Trame 3151:" Then      ' SI 'Trame 3151:' EST DEJA AFFICHE 
                TreeView1.Nodes(4).Text = "Trame 3151: (Defaut M) " & trame_3150
            End If
            If Mid(TreeView1.Nodes(4).Nodes(1).Text, 1, 18) = "Selection Salve 1:" Then
                ' Unlike the "48" block, the "Etat" pairs here start at 24 and run to 63, two
                ' characters later, while the pair at 16 is the same.
                TreeView1.Nodes(4).Nodes(1).Text = "Selection Salve 1:   " & Mid(trame_3150, 16, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(2).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(2).Text = "Etat defauts permanents des lignes airbags fronteux:    " & Mid(trame_3150, 24, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(3).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(3).Text = "Etat defauts permanents des lignes airbags lateral:    " & Mid(trame_3150, 27, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(4).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(4).Text = "Etat defauts permanents des lignes prentensioneurs:    " & Mid(trame_3150, 30, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(5).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(5).Text = "Etat defauts permanents internes:    " & Mid(trame_3150, 33, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(6).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(6).Text = "Etat defauts permanents systeme DPP:    " & Mid(trame_3150, 36, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(7).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(7).Text = "Etat defauts permanents configuration:    " & Mid(trame_3150, 39, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(8).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(8).Text = "Etat defauts permanents satellites avant:    " & Mid(trame_3150, 42, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(9).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(9).Text = "Etat defauts fugitives des lignes airbags fronteux:    " & Mid(trame_3150, 45, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(10).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(10).Text = "Etat defauts fugitives des lignes airbags lateral:    " & Mid(trame_3150, 48, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(11).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(11).Text = "Etat defauts fugitives des lignes prentensioneurs:    " & Mid(trame_3150, 51, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(12).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(12).Text = "Etat defauts fugitives internes:    " & Mid(trame_3150, 54, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(13).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(13).Text = "Etat defauts fugitives systeme DPP:    " & Mid(trame_3150, 57, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(14).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(14).Text = "Etat defauts fugitives configuration:    " & Mid(trame_3150, 60, 2)
            End If
            If Mid(TreeView1.Nodes(4).Nodes(15).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(15).Text = "Etat defauts fugitives satellites avant:    " & Mid(trame_3150, 63, 2)
            End If
            '-------------------
            trame_3151 = read_trame_2C_3152()
            If Mid(TreeView1.Nodes(5).Text, 1, 11) = "Trame 3152:" Then      ' SI 'Trame 3151:' EST DEJA AFFICHE 
                TreeView1.Nodes(5).Text = "Trame 3152: (Defaut P) " & trame_3151
            End If
        End If
        '--------------------------------------------------'Phase 5 et 6 Nissan CD4
        If Form2.ComboBox1.Text = "53" Then      '  Nissan Phase 5 et 6
            TextBox4.Text = "10400,N,8,1"
            ' The "53" block requests three frames; only the identification reply is split into
            ' fields, and the other two are shown raw.
            trame_3250 = read_trame_id_0151()
            ' The header guard is nine characters, matching the shorter "Trame 51:" label used by
            ' this block.
            If Mid(TreeView1.Nodes(3).Text, 1, 9) = "Trame 51:" Then           ' SI 'Trame 3251:' EST DEJA AFFICHE 
                TreeView1.Nodes(3).Text = "Trame 51: (identification) " & trame_3250  ' ALORS C'EST IL FAUT UNIQUEMENT AFFICHER LES DONNEES DE LA TRAME (sinon 'Trame 3251:' est ajoute dans la trame) 
            End If

            If Mid(TreeView1.Nodes(3).Nodes(0).Text, 1, 14) = "Identification" Then
                ' The first four children share the "Identification" prefix, so they too are told
                ' apart by index only.
                TreeView1.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " & Mid(trame_3250, 18, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(1).Text, 1, 14) = "Identification" Then
                TreeView1.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " & Mid(trame_3250, 21, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(2).Text, 1, 14) = "Identification" Then
                TreeView1.Nodes(3).Nodes(2).Text = "Identification SAV:  " & Mid(trame_3250, 24, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(3).Text, 1, 14) = "Identification" Then
                ' 15 characters from 27 span the five pairs at 27 through 39; the node at index 6
                ' below takes the same width from 54.
                TreeView1.Nodes(3).Nodes(3).Text = "Identification MPR:  " & Mid(trame_3250, 27, 15)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(4).Text, 1, 11) = "Indice MPR:" Then
                TreeView1.Nodes(3).Nodes(4).Text = "Indice MPR:  " & Mid(trame_3250, 42, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(5).Text, 1, 14) = "Identification" Then
                TreeView1.Nodes(3).Nodes(5).Text = "Identification du logiciel:  " & Mid(trame_3250, 45, 8)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(6).Text, 1, 16) = "Reference Bosch:" Then
                TreeView1.Nodes(3).Nodes(6).Text = "Reference Bosch:  " & Mid(trame_3250, 54, 15)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(7).Text, 1, 17) = "Your fabrication:" Then
                TreeView1.Nodes(3).Nodes(7).Text = "Your fabrication:  " & Mid(trame_3250, 69, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(8).Text, 1, 17) = "Mois fabrication:" Then
                TreeView1.Nodes(3).Nodes(8).Text = "Mois fabrication:  " & Mid(trame_3250, 72, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(9).Text, 1, 18) = "Anneé fabrication:" Then
                TreeView1.Nodes(3).Nodes(9).Text = "Anneé fabrication:  " & Mid(trame_3250, 75, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(10).Text, 1, 9) = "Your sav:" Then
                TreeView1.Nodes(3).Nodes(10).Text = "Your sav:  " & Mid(trame_3250, 78, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(11).Text, 1, 9) = "Mois sav:" Then
                TreeView1.Nodes(3).Nodes(11).Text = "Mois sav:  " & Mid(trame_3250, 81, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(12).Text, 1, 10) = "Anneé sav:" Then
                TreeView1.Nodes(3).Nodes(12).Text = "Anneé sav:  " & Mid(trame_3250, 84, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(13).Text, 1, 8) = "Nclient:" Then
                TreeView1.Nodes(3).Nodes(13).Text = "Nclient:  " & Mid(trame_3250, 87, 2)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(14).Text, 1, 20) = "Signature programme:" Then
                TreeView1.Nodes(3).Nodes(14).Text = "Signature programme:  " & Mid(trame_3250, 90, 2)
            End If
            trame_3150 = read_trame_01_58()
            ' The "Trame 58:" and "Trame 71:" headers show the raw second and third replies. Each
            ' keeps its label, so every tick replaces only the text after it.
            If Mid(TreeView1.Nodes(4).Text, 1, 9) = "Trame 58:" Then      ' SI 'Trame 3151:' EST DEJA AFFICHE 
                TreeView1.Nodes(4).Text = "Trame 58:  " & trame_3150
            End If
            trame_3151 = read_trame_01_71()
            If Mid(TreeView1.Nodes(5).Text, 1, 9) = "Trame 71:" Then      ' SI 'Trame 3151:' EST DEJA AFFICHE 
                TreeView1.Nodes(5).Text = "Trame 71:  " & trame_3151
            End If
        End If
        '--------------------------------------------------'Phase 5 et 6 Nissan CD4
        If Form2.ComboBox1.Text = "63" Then      ' relais double LPGI 5

        End If
End Sub
End Class
