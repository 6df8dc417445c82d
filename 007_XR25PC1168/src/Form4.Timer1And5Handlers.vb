' Refreshes Form4's diagnostic display on each Timer1 tick, and on each Timer5 tick resets
' TextBox6's background to gray. Timer1 picks a layout from two selections: Form2.ComboBox1 must
' read "27-1" or "27-2", and this form's ComboBox1 must read "Sirius 32" or "Fenix 5". For the
' chosen layout it cuts fixed character ranges out of response strings with Mid and writes them
' into TreeView1 node texts and column 2 of DataGridView3. The Sirius 32 path also turns fault
' bytes into binary strings and copies single characters of them into Form2's L*G/L*D fields. Each
' tick rebuilds everything from fresh locals, so only the controls and Form2 fields keep values
' between ticks.
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    Private h As Integer

    ''' <summary>
    ''' Each tick does one thing: it sets TextBox6's background to gray. It does not stop Timer5, so
    ''' later ticks repeat the same assignment.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer5.Tick

        TextBox6.BackColor = System.Drawing.Color.Gray

    End Sub


    ''' <summary>
    ''' The node and row indexes are fixed, so TreeView1 and DataGridView3 must already hold every
    ''' node and row used here, or the indexer throws. The strings follow a layout of two hex
    ''' characters and one separator per byte, so byte k starts at character 3k-2.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim TRAME_A0, TRAME_A1, TRAME_A2, TRAME_A3, TRAME_A4, TRAME_A5, TRAME_A6, TRAME_A7, TRAME_A8 As String
        Dim TRAME_Aa, TRAME_Ab, TRAME_AC, TRAME_AD, TRAME_AE, TRAME_AF As String
        Dim TRAME_ID_VO As String
        Dim TRAME_VO_2 As String
        Dim TRAME_ID_VP_2 As String
        Dim Trame_Flags As String

        Dim DTCP_1, DTCP_2, DTCP_3, DTCP_4 As String
        Dim DTCF_1, DTCF_2, DTCF_3 As String

        ' Every frame starts empty. When neither model branch runs, or a read comes back short,
        ' the Len(...) > 20 checks below fail and the decoding blocks are skipped.
        TRAME_A0 = ""
        TRAME_A1 = ""
        TRAME_A2 = ""
        TRAME_A3 = ""
        TRAME_A4 = ""
        TRAME_A5 = ""
        TRAME_A6 = ""
        TRAME_A7 = ""
        TRAME_A8 = ""
        TRAME_Ab = ""
        TRAME_AC = ""
        TRAME_AD = ""
        TRAME_AE = ""
        TRAME_AF = ""


        TRAME_ID_VO = ""
        TRAME_ID_VP_2 = ""
        Trame_Flags = ""
        TRAME_Aa = ""
        TRAME_VO_2 = ""

        ' These defaults are used in the LED mapping when TRAME_A0 fails its length check. Mid
        ' past the end of "00" gives "", so Mid("00", 6, 1) yields "" while Mid("00", 2, 1) yields
        ' "0". DTCP_4 is never reassigned, so L2G always gets "" and L20D always gets "0".
        DTCP_1 = "00"
        DTCF_1 = "00"
        DTCP_2 = "00"
        DTCF_2 = "00"
        DTCP_3 = "00"
        DTCF_3 = "00"
        DTCP_4 = "00"

        ' Or and And here do not short-circuit, so all three Text comparisons are evaluated. The
        ' parentheses make the model test apply to both "27-1" and "27-2".
        If (Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2") And ComboBox1.Text = "Sirius 32" Then
            
            ' Mid(x, 36, n) drops the first 35 characters of each stored response and keeps n
            ' characters. The n values are multiples of three: 33 gives 11 byte fields and 69
            ' gives 23. If a response is shorter, Mid returns what is left, or "" when it is
            ' shorter than 36 characters.
            TRAME_A0 = Mid(read_trame_A0, 36, 33)
            TRAME_A1 = Mid(read_trame_A1, 36, 66)
            TRAME_A2 = Mid(read_trame_A2, 36, 69)
            TRAME_A3 = Mid(read_trame_A3, 36, 45)
            TRAME_A4 = Mid(read_trame_A4, 36, 54)
            TRAME_A5 = Mid(read_trame_A5, 36, 45)
            TRAME_A6 = Mid(read_trame_A6, 36, 69)
            TRAME_A7 = Mid(read_trame_A7, 36, 54)
            TRAME_A8 = Mid(read_trame_A8, 36, 30)
            TRAME_Ab = Mid(read_trame_Ab, 36, 36)
            TRAME_AC = Mid(read_trame_AC, 36, 18)
            TRAME_AD = Mid(read_trame_AD, 36, 66)
            TRAME_AE = Mid(read_trame_AE, 36, 18)
            TRAME_AF = Mid(read_trame_AF, 36, 69)

            ' The identification frame keeps 78 characters, which is 26 byte fields.
            TRAME_ID_VO = Mid(read_trame_id, 36, 78)

            ' The 20-character threshold only checks that the frame has content. Fields near the
            ' end can still come out short or empty, because Mid does not throw past the end.
            If Len(TRAME_ID_VO) > 20 Then
                TreeView1.Nodes(0).Text = "Trame 2180:" + TRAME_ID_VO
                ' The ECU text spans characters 1–14. That range includes characters 13–14, which
                ' are also shown on their own as Diag.
                TreeView1.Nodes(0).Nodes(0).Text = "ECU:" + Mid(TRAME_ID_VO, 1, 14)
                TreeView1.Nodes(0).Nodes(1).Text = "Diag:" + Mid(TRAME_ID_VO, 13, 2)
                TreeView1.Nodes(0).Nodes(2).Text = "Supplier:" + Mid(TRAME_ID_VO, 16, 4)
                TreeView1.Nodes(0).Nodes(3).Text = "Hardware:" + Mid(TRAME_ID_VO, 20, 8)
                TreeView1.Nodes(0).Nodes(4).Text = "Program:" + Mid(TRAME_ID_VO, 28, 14)
                TreeView1.Nodes(0).Nodes(5).Text = "Version:" + Mid(TRAME_ID_VO, 43, 5)
                TreeView1.Nodes(0).Nodes(6).Text = "Calibration:" + Mid(TRAME_ID_VO, 49, 5)
                TreeView1.Nodes(0).Nodes(7).Text = "Calibration:" + Mid(TRAME_ID_VO, 55, 2)
                TreeView1.Nodes(0).Nodes(8).Text = "Calibration:" + Mid(TRAME_ID_VO, 58, 2)

                ' DataGridView3 rows 0–8 mirror the nine tree children, using the same slices in
                ' the same order. The grid therefore needs at least nine rows.
                DataGridView3.Rows(0).Cells(2).Value = Mid(TRAME_ID_VO, 1, 14)
                DataGridView3.Rows(1).Cells(2).Value = Mid(TRAME_ID_VO, 13, 2)
                DataGridView3.Rows(2).Cells(2).Value = Mid(TRAME_ID_VO, 16, 4)
                DataGridView3.Rows(3).Cells(2).Value = Mid(TRAME_ID_VO, 20, 8)
                DataGridView3.Rows(4).Cells(2).Value = Mid(TRAME_ID_VO, 28, 14)
                DataGridView3.Rows(5).Cells(2).Value = Mid(TRAME_ID_VO, 43, 5)
                DataGridView3.Rows(6).Cells(2).Value = Mid(TRAME_ID_VO, 49, 5)
                DataGridView3.Rows(7).Cells(2).Value = Mid(TRAME_ID_VO, 55, 2)
                DataGridView3.Rows(8).Cells(2).Value = Mid(TRAME_ID_VO, 58, 2)
            End If
            ' Byte fields start at characters 1, 4, 7, 10, 13 and 16. They are decoded as three
            ' pairs, each with a permanent byte followed by a fugitive byte.
            If Len(TRAME_A0) > 20 Then
                TreeView1.Nodes(1).Text = "Trame 21A0:" + TRAME_A0
                ' The parent text shows the raw hex byte and the HexToBin result. Each of the
                ' eight children shows binval for bit index 1 to 8 of the same byte. Permanent and
                ' fugitive nodes in a pair share the same eight labels.
                TreeView1.Nodes(1).Nodes(0).Text = "Pannes permanente 1:" + Mid(TRAME_A0, 1, 2) + "- " + HexToBin(Mid(TRAME_A0, 1, 2))
                TreeView1.Nodes(1).Nodes(0).Nodes(0).Text = "APC:  " + binval(Mid(TRAME_A0, 1, 2), 1)
                TreeView1.Nodes(1).Nodes(0).Nodes(1).Text = "VBR:  " + binval(Mid(TRAME_A0, 1, 2), 2)
                TreeView1.Nodes(1).Nodes(0).Nodes(2).Text = "MAP:  " + binval(Mid(TRAME_A0, 1, 2), 3)
                TreeView1.Nodes(1).Nodes(0).Nodes(3).Text = "THROTTLE:" + binval(Mid(TRAME_A0, 1, 2), 4)
                TreeView1.Nodes(1).Nodes(0).Nodes(4).Text = "ECT:  " + binval(Mid(TRAME_A0, 1, 2), 5)
                TreeView1.Nodes(1).Nodes(0).Nodes(5).Text = "IAT:  " + binval(Mid(TRAME_A0, 1, 2), 6)
                TreeView1.Nodes(1).Nodes(0).Nodes(6).Text = "CLIQ:  " + binval(Mid(TRAME_A0, 1, 2), 7)
                TreeView1.Nodes(1).Nodes(0).Nodes(7).Text = "PMH:  " + binval(Mid(TRAME_A0, 1, 2), 8)

                TreeView1.Nodes(1).Nodes(1).Text = "Pannes fugitive 1:" + Mid(TRAME_A0, 4, 2) + "- " + HexToBin(Mid(TRAME_A0, 4, 2))
                TreeView1.Nodes(1).Nodes(1).Nodes(0).Text = "APC:  " + binval(Mid(TRAME_A0, 4, 2), 1)
                TreeView1.Nodes(1).Nodes(1).Nodes(1).Text = "VBR:  " + binval(Mid(TRAME_A0, 4, 2), 2)
                TreeView1.Nodes(1).Nodes(1).Nodes(2).Text = "MAP:  " + binval(Mid(TRAME_A0, 4, 2), 3)
                TreeView1.Nodes(1).Nodes(1).Nodes(3).Text = "THROTTLE:  " + binval(Mid(TRAME_A0, 4, 2), 4)
                TreeView1.Nodes(1).Nodes(1).Nodes(4).Text = "ECT:  " + binval(Mid(TRAME_A0, 4, 2), 5)
                TreeView1.Nodes(1).Nodes(1).Nodes(5).Text = "IAT:  " + binval(Mid(TRAME_A0, 4, 2), 6)
                TreeView1.Nodes(1).Nodes(1).Nodes(6).Text = "CLIQ:  " + binval(Mid(TRAME_A0, 4, 2), 7)
                TreeView1.Nodes(1).Nodes(1).Nodes(7).Text = "PMH:  " + binval(Mid(TRAME_A0, 4, 2), 8)

                TreeView1.Nodes(1).Nodes(2).Text = "Pannes permanente 2:" + Mid(TRAME_A0, 7, 2) + "- " + HexToBin(Mid(TRAME_A0, 7, 2))
                TreeView1.Nodes(1).Nodes(2).Nodes(0).Text = "VS:  " + binval(Mid(TRAME_A0, 7, 2), 1)
                TreeView1.Nodes(1).Nodes(2).Nodes(1).Text = "PMH:  " + binval(Mid(TRAME_A0, 7, 2), 2)
                TreeView1.Nodes(1).Nodes(2).Nodes(2).Text = "PMH:  " + binval(Mid(TRAME_A0, 7, 2), 3)
                TreeView1.Nodes(1).Nodes(2).Nodes(3).Text = "ABS ROUE:  " + binval(Mid(TRAME_A0, 7, 2), 4)
                TreeView1.Nodes(1).Nodes(2).Nodes(4).Text = "CODE:  " + binval(Mid(TRAME_A0, 7, 2), 5)
                TreeView1.Nodes(1).Nodes(2).Nodes(5).Text = "CLIM:  " + binval(Mid(TRAME_A0, 7, 2), 6)
                TreeView1.Nodes(1).Nodes(2).Nodes(6).Text = "BVA:  " + binval(Mid(TRAME_A0, 7, 2), 7)
                TreeView1.Nodes(1).Nodes(2).Nodes(7).Text = "ABS:  " + binval(Mid(TRAME_A0, 7, 2), 8)

                TreeView1.Nodes(1).Nodes(3).Text = "Pannes fugitive 2:" + Mid(TRAME_A0, 10, 2) + "- " + HexToBin(Mid(TRAME_A0, 10, 2))
                TreeView1.Nodes(1).Nodes(3).Nodes(0).Text = "VS:  " + binval(Mid(TRAME_A0, 10, 2), 1)
                TreeView1.Nodes(1).Nodes(3).Nodes(1).Text = "PMH:  " + binval(Mid(TRAME_A0, 10, 2), 2)
                TreeView1.Nodes(1).Nodes(3).Nodes(2).Text = "PMH:  " + binval(Mid(TRAME_A0, 10, 2), 3)
                TreeView1.Nodes(1).Nodes(3).Nodes(3).Text = "ABS ROUE:  " + binval(Mid(TRAME_A0, 10, 2), 4)
                TreeView1.Nodes(1).Nodes(3).Nodes(4).Text = "CODE:  " + binval(Mid(TRAME_A0, 10, 2), 5)
                TreeView1.Nodes(1).Nodes(3).Nodes(5).Text = "CLIM:  " + binval(Mid(TRAME_A0, 10, 2), 6)
                TreeView1.Nodes(1).Nodes(3).Nodes(6).Text = "BVA:  " + binval(Mid(TRAME_A0, 10, 2), 7)
                TreeView1.Nodes(1).Nodes(3).Nodes(7).Text = "ABS:  " + binval(Mid(TRAME_A0, 10, 2), 8)

                TreeView1.Nodes(1).Nodes(4).Text = "Pannes permanente 3:" + Mid(TRAME_A0, 13, 2) + "- " + HexToBin(Mid(TRAME_A0, 13, 2))
                TreeView1.Nodes(1).Nodes(4).Nodes(0).Text = "LAMBDA 1:" + binval(Mid(TRAME_A0, 13, 2), 1)
                TreeView1.Nodes(1).Nodes(4).Nodes(1).Text = "LAMBDA 2:" + binval(Mid(TRAME_A0, 13, 2), 2)
                TreeView1.Nodes(1).Nodes(4).Nodes(2).Text = "EGR:" + binval(Mid(TRAME_A0, 13, 2), 3)
                TreeView1.Nodes(1).Nodes(4).Nodes(3).Text = "CLIM PRES:" + binval(Mid(TRAME_A0, 13, 2), 4)
                TreeView1.Nodes(1).Nodes(4).Nodes(4).Text = "MASS:" + binval(Mid(TRAME_A0, 13, 2), 5)
                TreeView1.Nodes(1).Nodes(4).Nodes(5).Text = "MAP:" + binval(Mid(TRAME_A0, 13, 2), 6)
                TreeView1.Nodes(1).Nodes(4).Nodes(6).Text = "GPL:" + binval(Mid(TRAME_A0, 13, 2), 7)
                TreeView1.Nodes(1).Nodes(4).Nodes(7).Text = "-" + binval(Mid(TRAME_A0, 13, 2), 8)

                TreeView1.Nodes(1).Nodes(5).Text = "Pannes fugitive 3:" + Mid(TRAME_A0, 16, 2) + "- " + HexToBin(Mid(TRAME_A0, 16, 2))
                TreeView1.Nodes(1).Nodes(5).Nodes(0).Text = "LAMBDA 1:" + binval(Mid(TRAME_A0, 16, 2), 1)
                TreeView1.Nodes(1).Nodes(5).Nodes(1).Text = "LAMBDA 2:" + binval(Mid(TRAME_A0, 16, 2), 2)
                TreeView1.Nodes(1).Nodes(5).Nodes(2).Text = "EGR:" + binval(Mid(TRAME_A0, 16, 2), 3)
                TreeView1.Nodes(1).Nodes(5).Nodes(3).Text = "CLIM PRES:" + binval(Mid(TRAME_A0, 16, 2), 4)
                TreeView1.Nodes(1).Nodes(5).Nodes(4).Text = "MASS:" + binval(Mid(TRAME_A0, 16, 2), 5)
                TreeView1.Nodes(1).Nodes(5).Nodes(5).Text = "MAP:" + binval(Mid(TRAME_A0, 16, 2), 6)
                TreeView1.Nodes(1).Nodes(5).Nodes(6).Text = "GPL:" + binval(Mid(TRAME_A0, 16, 2), 7)
                TreeView1.Nodes(1).Nodes(5).Nodes(7).Text = "-" + binval(Mid(TRAME_A0, 16, 2), 8)

                ' The binary strings are kept for the LED mapping below. They replace the "00"
                ' defaults only when TRAME_A0 passed its length check. The LED code reads
                ' characters 1–8 of these strings.
                DTCP_1 = HexToBin(Mid(TRAME_A0, 1, 2))
                DTCF_1 = HexToBin(Mid(TRAME_A0, 4, 2))
                DTCP_2 = HexToBin(Mid(TRAME_A0, 7, 2))
                DTCF_2 = HexToBin(Mid(TRAME_A0, 10, 2))
                DTCP_3 = HexToBin(Mid(TRAME_A0, 13, 2))
                DTCF_3 = HexToBin(Mid(TRAME_A0, 16, 2))


            End If

            ' The remaining frames are shown raw, with no length check and no decoding. An empty
            ' read leaves just the label, such as "Trame 21A1:". Nodes 10 and 11 are not touched
            ' here.
            TreeView1.Nodes(2).Text = "Trame 21A1:" + TRAME_A1
            TreeView1.Nodes(3).Text = "Trame 21A2:" + TRAME_A2
            TreeView1.Nodes(4).Text = "Trame 21A3:" + TRAME_A3
            TreeView1.Nodes(5).Text = "Trame 21A4:" + TRAME_A4
            TreeView1.Nodes(6).Text = "Trame 21A5:" + TRAME_A5
            TreeView1.Nodes(7).Text = "Trame 21A6:" + TRAME_A6
            TreeView1.Nodes(8).Text = "Trame 21A7:" + TRAME_A7
            TreeView1.Nodes(9).Text = "Trame 21A8:" + TRAME_A8
            TreeView1.Nodes(12).Text = "Trame 21AB:" + TRAME_Ab
            TreeView1.Nodes(13).Text = "Trame 21AC:" + TRAME_AC
            TreeView1.Nodes(14).Text = "Trame 21AD:" + TRAME_AD
            TreeView1.Nodes(15).Text = "Trame 21AE:" + TRAME_AE
            TreeView1.Nodes(16).Text = "Trame 21AF:" + TRAME_AF

            '*****************Test des leds***************************
            Form2.L1G = "0"
            ' Each Form2 LED field gets a fixed "0" or "1", or one character picked from a binary
            ' fault string. For example, with DTCP_1 = "00100000", Mid(DTCP_1, 3, 1) gives "1" for
            ' L5G. L3G and L6G both read character 6 of DTCP_1, so they always match.
            Form2.L1D = "1"
            Form2.L2G = Mid(DTCP_4, 3, 1)
            Form2.L2D = Mid(DTCP_2, 5, 1)
            Form2.L3G = Mid(DTCP_1, 6, 1)
            Form2.L3D = Mid(DTCP_3, 1, 1)
            Form2.L4G = Mid(DTCP_1, 5, 1)
            Form2.L4D = Mid(DTCP_2, 1, 1)
            Form2.L5G = Mid(DTCP_1, 3, 1)
            Form2.L5D = "0"
            Form2.L6G = Mid(DTCP_1, 6, 1)
            Form2.L6D = Mid(DTCP_1, 4, 1)
            Form2.L7G = Mid(DTCP_1, 8, 1)
            Form2.L7D = "0"
            Form2.L8G = "0"
            Form2.L8D = "0"
            Form2.L9G = "0"
            Form2.L9D = "0"
            Form2.L10G = "0"
            Form2.L10D = "0"
            Form2.L11G = "0"
            Form2.L11D = Mid(DTCP_1, 7, 1)
            Form2.L12G = "0"
            Form2.L12D = "0"
            Form2.L13G = "0"
            Form2.L13D = "0"
            Form2.L14G = "0"
            Form2.L14D = "0"
            Form2.L15G = "0"
            Form2.L15D = Mid(DTCP_3, 3, 1)
            Form2.L16G = "0"
            Form2.L16D = "0"
            Form2.L17G = "0"
            Form2.L17D = "0"
            Form2.L18G = "0"
            Form2.L18D = "0"
            Form2.L19G = "0"
            Form2.L19D = "0"
            Form2.L20G = "0"
            Form2.L20D = Mid(DTCP_4, 2, 1)

 
        End If
        ' These are declared outside both model branches and reset to "" on every tick. The
        ' injector number cannot carry over from an earlier read.
        Dim Numero_Renault_INJ_ddl_2 As String
        Dim Numero_Renault_INJ_1_ddl_2, Numero_Renault_INJ_2_ddl_2, Numero_Renault_INJ_3_ddl_2, Numero_Renault_INJ_4_ddl_2, Numero_Renault_INJ_5_ddl_2 As String

        Numero_Renault_INJ_ddl_2 = ""
        Numero_Renault_INJ_1_ddl_2 = ""
        Numero_Renault_INJ_2_ddl_2 = ""
        Numero_Renault_INJ_3_ddl_2 = ""
        Numero_Renault_INJ_4_ddl_2 = ""
        Numero_Renault_INJ_5_ddl_2 = ""

        ' This is a separate If, not an ElseIf. Because ComboBox1.Text cannot equal both model
        ' names, at most one branch fills the tree on a tick, and both write to the same node
        ' indexes.
        If (Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2") And ComboBox1.Text = "Fenix 5" Then

            ' Both reads are used whole, with no 35-character trim. That is why their fields start
            ' at character 24 rather than 1.
            TRAME_ID_VP_2 = read_trame_id_7A3150()
            Trame_Flags = read_trame_7A_3151()


            If Len(TRAME_ID_VP_2) > 20 Then
                TreeView1.Nodes(0).Text = "Trame 3150:" + TRAME_ID_VP_2
                ' The four header fields sit three characters apart, at 24, 27, 30 and 33, one
                ' byte each.
                TreeView1.Nodes(0).Nodes(0).Text = "Supplier:" + Mid(TRAME_ID_VP_2, 24, 2)
                TreeView1.Nodes(0).Nodes(1).Text = "Program:" + Mid(TRAME_ID_VP_2, 27, 2)
                TreeView1.Nodes(0).Nodes(2).Text = "Version:" + Mid(TRAME_ID_VP_2, 30, 2)
                TreeView1.Nodes(0).Nodes(3).Text = "Calibration:" + Mid(TRAME_ID_VP_2, 33, 2)
                ' A length of 49 is needed so that Mid(..., 48, 2) gets both characters of the
                ' fifth byte. For lengths 21 to 48 the five parts stay "", and "No Renault:" is
                ' shown empty.
                If Len(TRAME_ID_VP_2) >= 49 Then
                    ' CDec parses the "&h"-prefixed text as hex, and the result is stored as a
                    ' String in decimal form. For example, "1F" becomes "31" and "05" becomes "5",
                    ' with no leading zero kept.
                    Numero_Renault_INJ_1_ddl_2 = CDec("&h" + Mid(TRAME_ID_VP_2, 36, 2))
                    Numero_Renault_INJ_2_ddl_2 = CDec("&h" + Mid(TRAME_ID_VP_2, 39, 2))
                    Numero_Renault_INJ_3_ddl_2 = CDec("&h" + Mid(TRAME_ID_VP_2, 42, 2))
                    Numero_Renault_INJ_4_ddl_2 = CDec("&h" + Mid(TRAME_ID_VP_2, 45, 2))
                    Numero_Renault_INJ_5_ddl_2 = CDec("&h" + Mid(TRAME_ID_VP_2, 48, 2))
                End If
                ' All five operands are Strings, so + concatenates them rather than adding. Bytes
                ' 0A 1F 03 20 05 give "10"+"31"+"3"+"32"+"5" = "10313325". The total length varies
                ' with each byte's decimal width.
                Numero_Renault_INJ_ddl_2 = Numero_Renault_INJ_1_ddl_2 + Numero_Renault_INJ_2_ddl_2 + Numero_Renault_INJ_3_ddl_2 + Numero_Renault_INJ_4_ddl_2 + Numero_Renault_INJ_5_ddl_2

                TreeView1.Nodes(0).Nodes(4).Text = "No Renault:" + Numero_Renault_INJ_ddl_2
                ' Configuration and FLGPP9 come after the injector bytes, at characters 51 and 54.
                TreeView1.Nodes(0).Nodes(5).Text = "Configuration:" + Mid(TRAME_ID_VP_2, 51, 2)
                TreeView1.Nodes(0).Nodes(6).Text = "FLGPP9:" + Mid(TRAME_ID_VP_2, 54, 2)


                '*************Fenix 5 vp*****************

                DataGridView3.Rows(0).Cells(2).Value = Mid(TRAME_ID_VP_2, 24, 2)
                ' Grid rows 0–6 take the same values as tree children 0–6, including the
                ' concatenated injector number.
                DataGridView3.Rows(1).Cells(2).Value = Mid(TRAME_ID_VP_2, 27, 2)
                DataGridView3.Rows(2).Cells(2).Value = Mid(TRAME_ID_VP_2, 30, 2)
                DataGridView3.Rows(3).Cells(2).Value = Mid(TRAME_ID_VP_2, 33, 2)
                DataGridView3.Rows(4).Cells(2).Value = Numero_Renault_INJ_ddl_2
                DataGridView3.Rows(5).Cells(2).Value = Mid(TRAME_ID_VP_2, 51, 2)
                DataGridView3.Rows(6).Cells(2).Value = Mid(TRAME_ID_VP_2, 54, 2)
            End If

            ' The flags frame holds 18 byte fields from character 24 to 75, three apart,
            ' alternating FLGPP and FLGPM for indexes 1 to 9. All of them are filled only when the
            ' frame is at least 76 characters long. Shorter frames leave trailing labels empty.
            ' Node 1 needs 18 children.
            If Len(Trame_Flags) > 20 Then
                TreeView1.Nodes(1).Text = "Trame 3151:" + Trame_Flags
                TreeView1.Nodes(1).Nodes(0).Text = "FLGPP1:" + Mid(Trame_Flags, 24, 2)
                TreeView1.Nodes(1).Nodes(1).Text = "FLGPM1:" + Mid(Trame_Flags, 27, 2)
                TreeView1.Nodes(1).Nodes(2).Text = "FLGPP2:" + Mid(Trame_Flags, 30, 2)
                TreeView1.Nodes(1).Nodes(3).Text = "FLGPM2:" + Mid(Trame_Flags, 33, 2)
                TreeView1.Nodes(1).Nodes(4).Text = "FLGPP3:" + Mid(Trame_Flags, 36, 2)
                TreeView1.Nodes(1).Nodes(5).Text = "FLGPM3:" + Mid(Trame_Flags, 39, 2)
                TreeView1.Nodes(1).Nodes(6).Text = "FLGPP4:" + Mid(Trame_Flags, 42, 2)
                TreeView1.Nodes(1).Nodes(7).Text = "FLGPM4:" + Mid(Trame_Flags, 45, 2)
                TreeView1.Nodes(1).Nodes(8).Text = "FLGPP5:" + Mid(Trame_Flags, 48, 2)
                TreeView1.Nodes(1).Nodes(9).Text = "FLGPM5:" + Mid(Trame_Flags, 51, 2)
                TreeView1.Nodes(1).Nodes(10).Text = "FLGPP6:" + Mid(Trame_Flags, 54, 2)
                TreeView1.Nodes(1).Nodes(11).Text = "FLGPM6:" + Mid(Trame_Flags, 57, 2)
                TreeView1.Nodes(1).Nodes(12).Text = "FLGPP7:" + Mid(Trame_Flags, 60, 2)
                TreeView1.Nodes(1).Nodes(13).Text = "FLGPM7:" + Mid(Trame_Flags, 63, 2)
                TreeView1.Nodes(1).Nodes(14).Text = "FLGPP8:" + Mid(Trame_Flags, 66, 2)
                TreeView1.Nodes(1).Nodes(15).Text = "FLGPM8:" + Mid(Trame_Flags, 69, 2)
                TreeView1.Nodes(1).Nodes(16).Text = "FLGPP9:" + Mid(Trame_Flags, 72, 2)
                TreeView1.Nodes(1).Nodes(17).Text = "FLGPM9:" + Mid(Trame_Flags, 75, 2)

            End If

        End If

    End Sub


End Class
