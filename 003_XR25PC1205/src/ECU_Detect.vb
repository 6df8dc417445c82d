''' <summary>
''' Runs one address probe per call and keeps its position in the shared counter i1 between calls.
''' Timer11 is switched off once the last address has been probed.
''' </summary>
Module ECU_Detect


    ''' <summary>
    ''' Timer1 and Timer2 are switched off on every call, so they stay off for the whole scan. Only
    ''' the call that passes the last address turns them back on.
    ''' </summary>
    Public Sub Detect_ECU()

        Dim M1 As String
        Dim SW1 As Boolean
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        M1 = ""
        SW1 = False

        ' Normal mode maps i1 = 1 to 34 onto a fixed list of known addresses, for example i1 = 10
        ' gives "13". Any other value of i1 leaves M1 empty.
        If (Form2.CheckBox_detectall.CheckState = CheckState.Unchecked) Then

            If (i1 = 1) Then M1 = "01"
            If (i1 = 2) Then M1 = "02"
            If (i1 = 3) Then M1 = "07"
            If (i1 = 4) Then M1 = "08"
            If (i1 = 5) Then M1 = "0B"
            If (i1 = 6) Then M1 = "0D"
            If (i1 = 7) Then M1 = "0E"
            If (i1 = 8) Then M1 = "0F"
            If (i1 = 9) Then M1 = "10"
            If (i1 = 10) Then M1 = "13"
            If (i1 = 11) Then M1 = "1A"
            If (i1 = 12) Then M1 = "1C"
            If (i1 = 13) Then M1 = "26"
            If (i1 = 14) Then M1 = "29"
            If (i1 = 15) Then M1 = "2A"
            If (i1 = 16) Then M1 = "2C"
            If (i1 = 17) Then M1 = "2F"
            If (i1 = 18) Then M1 = "31"
            If (i1 = 19) Then M1 = "32"
            If (i1 = 20) Then M1 = "33"
            If (i1 = 21) Then M1 = "37"
            If (i1 = 22) Then M1 = "3A"
            If (i1 = 23) Then M1 = "51"
            If (i1 = 24) Then M1 = "52"
            If (i1 = 25) Then M1 = "58"
            If (i1 = 26) Then M1 = "6E"
            If (i1 = 27) Then M1 = "73"
            If (i1 = 28) Then M1 = "79"
            If (i1 = 29) Then M1 = "7A"
            If (i1 = 30) Then M1 = "AB"
            If (i1 = 31) Then M1 = "AE"
            If (i1 = 32) Then M1 = "B0"
            If (i1 = 33) Then M1 = "F1"
            If (i1 = 34) Then M1 = "04"

            ' Every vehicle except Megane 1 also gets a 9600 baud attempt for these addresses. An
            ' address can answer at more than one rate, and each answer adds its own grid row and
            ' tree node.
            If ((Form2.ComboBox_Entry.Text <> "Megane 1") AndAlso (((M1 = "7A") Or (M1 = "01") Or (M1 = "29") Or (M1 = "04") Or (M1 = "2A") Or (M1 = "2F") Or (M1 = "26") Or (M1 = "6E")))) Then
                GET_ECU(M1, 9600)
            End If

            ' Traitement special Safrane par rapport a Laguna, Espace  SYSTEME SUPPORTE PAS LE 10400
            If ((M1 = "29") And (Form2.ComboBox_Entry.Text <> "Safrane")) Then SW1 = True
            If ((M1 = "04") And (Form2.ComboBox_Entry.Text <> "Safrane")) Then SW1 = True
            If ((M1 = "10") And (Form2.ComboBox_Entry.Text <> "Safrane")) Then SW1 = True
            ' SW1 is set only for 29, 04 and 10 when the vehicle is not Safrane. Those addresses
            ' skip the 10400 attempt, and every other address always gets one.
            If (SW1 = False) Then GET_ECU(M1, 10400)

            ' Only 2C and 52 are tried at 2400 baud, and never on Megane 1.
            If ((Form2.ComboBox_Entry.Text <> "Megane 1") AndAlso (((M1 = "2C") Or (M1 = "52")))) Then
                GET_ECU(M1, 2400)
            End If

            i1 = i1 + 1
            ' i1 is compared after the increment, so "04" (i1 = 34) is the last address probed
            ' before the timers switch back.
            If (i1 > 34) Then
                Form2.Timer11.Enabled = False
                Form2.Timer1.Enabled = True
                Form2.Timer2.Enabled = True
            End If
        End If

        ' Detect-all ignores the vehicle selection and the rate rules above. It tries every
        ' address at 9600 and 10400 only.
        If (Form2.CheckBox_detectall.CheckState = CheckState.Checked) Then
            ' Hex gives no leading zero, so a single digit is padded to match the two-character
            ' keys GET_ECU compares against. For example i1 = 10 gives "A", which becomes "0A".
            M1 = Hex(i1)
            If Len(M1) = 1 Then M1 = "0" & M1

            GET_ECU(M1, 9600)
            GET_ECU(M1, 10400)

            i1 = i1 + 1
            ' The scan ends after "FF" (i1 = 255), the largest value that fits the two-character
            ' address.
            If (i1 > 255) Then
                Form2.Timer11.Enabled = False
                Form2.Timer1.Enabled = True
                Form2.Timer2.Enabled = True
            End If
        End If

    End Sub


    ''' <summary>
    ''' Wakes address H at BAUDRATE and reads the two keyword bytes from the answer. It adds a grid
    ''' row for any answer longer than 5 characters. Only an answer that contains the 55 sync field
    ''' adds a tree node and ticks the matching checkbox.
    ''' </summary>
    Public Sub GET_ECU(ByVal H As String, ByVal BAUDRATE As Integer)
        Dim M1, M2, M3, M4, M5, Result As String
        Dim ATMP1 As Integer
        Result = "-"
        M2 = "-"
        M3 = "-"
        M4 = "-"
        M5 = "-"
        ATMP1 = 1
        M1 = "-"
        Result = "-"

        ' Addresses not listed here keep the function name "-".
        If (H = "01") Then Result = "ABS"
        If (H = "02") Then Result = "Suspension"
        If (H = "04") Then Result = "Steering"
        If (H = "07") Then Result = "Lights"
        If (H = "08") Then Result = "UCH"
        If (H = "0B") Then Result = "ACC"
        If (H = "0D") Then Result = "Parking brake"
        If (H = "0E") Then Result = "Parking sonar"
        If (H = "0F") Then Result = "Handsfree kit"
        If (H = "10") Then Result = "Engine Mascot"
        If (H = "13") Then Result = "Audio"
        If (H = "1A") Then Result = "Heater"
        If (H = "1C") Then Result = "X64"
        If (H = "26") Then Result = "UCH"
        If (H = "29") Then Result = "Aircon"
        If (H = "2A") Then Result = "Seats"
        If (H = "2C") Then Result = "Airbag"
        If (H = "2F") Then Result = "Transponder IR"
        If (H = "31") Then Result = "Key transponder"
        If (H = "32") Then Result = "Charger"
        If (H = "33") Then Result = "Tacho"
        If (H = "37") Then Result = "Electric vehicle"
        If (H = "38") Then Result = "Alarm"
        If (H = "3A") Then Result = "CAN"
        If (H = "51") Then Result = "Instrument panel"
        If (H = "52") Then Result = "Voice synthesizer"
        If (H = "58") Then Result = "Navigation"
        If (H = "6E") Then Result = "Automatic gearbox"
        If (H = "73") Then Result = "Clutch controller"
        If (H = "79") Then Result = "LPG"
        If (H = "7A") Then Result = "Engine ECU"
        If (H = "AB") Then Result = "Speed regulator"
        If (H = "AE") Then Result = "UCH"
        If (H = "B0") Then Result = "Key transponder"
        If (H = "F1") Then Result = "Clutch controller"

        ' ATMP1 starts at 1, so init runs at most twice. The loop also stops early once an answer
        ' reaches 12 characters.
        While ((Len(M1) < 12) And (ATMP1 < 3))

            ' Shows the attempt number and the answer from the previous attempt. Str puts a space
            ' before a positive number.
            Form2.TextBox_ECU.Text = "INIT > attempt: " & Str(ATMP1) & M1
            ATMP1 = ATMP1 + 1
            M1 = init(H, BAUDRATE)
        End While

        ' Answers of 5 characters or fewer count as no unit and add nothing to the grid or the
        ' tree.
        If Len(M1) > 5 Then

            ' The answer is read in 3-character fields. Each line looks for "55" at one field
            ' start and takes the keywords from the next two fields. For example, "55" at position
            ' 9 gives keywords at 12 and 15. Each length check makes sure the second keyword field
            ' is fully present. A later match overwrites an earlier one, so the last "55" found
            ' decides the keywords.
            If (Len(M1) > 13) Then If (Mid(M1, 6, 2) = "55") Then M2 = "0x55" : M4 = Mid(M1, 9, 2) : M5 = Mid(M1, 12, 2)
            If (Len(M1) > 16) Then If (Mid(M1, 9, 2) = "55") Then M2 = "0x55" : M4 = Mid(M1, 12, 2) : M5 = Mid(M1, 15, 2)
            If (Len(M1) > 19) Then If (Mid(M1, 12, 2) = "55") Then M2 = "0x55" : M4 = Mid(M1, 15, 2) : M5 = Mid(M1, 18, 2)
            If (Len(M1) > 22) Then If (Mid(M1, 15, 2) = "55") Then M2 = "0x55" : M4 = Mid(M1, 18, 2) : M5 = Mid(M1, 21, 2)
            If (Len(M1) > 25) Then If (Mid(M1, 18, 2) = "55") Then M2 = "0x55" : M4 = Mid(M1, 21, 2) : M5 = Mid(M1, 24, 2)

            ' This row is added before M3 is worked out, so the grid never shows the ECU id. M1
            ' keeps the full raw answer. y1 only counts rows added here.
            Form2.DataGridView_ECU.Rows.Add(y1, Result, H, BAUDRATE, M2, M4, M5, M1)
            y1 = y1 + 1

            ' Each vehicle block compares the exact combo box text. M3 stays "-" when no vehicle
            ' or keyword pair matches. Inside a block a later matching line would overwrite an
            ' earlier one.
            If (Form2.ComboBox_Entry.Text = "R5") Then
                If ((H = "01") And (M4 = "F7") And (M5 = "04")) Then M3 = "TEVES"
                If ((H = "04") And (M4 = "A7") And (M5 = "52")) Then M3 = "DAV X56"
            End If


            If (Form2.ComboBox_Entry.Text = "R9") Or (Form2.ComboBox_Entry.Text = "R11") Then
                If ((H = "01") And (M4 = "F7") And (M5 = "04")) Then M3 = "TEVES"

                ' EID Connecteur 01

                '08F8 22 02 55 8F 14 04   R9
                '08F8 22 02 55 93 14 04   R11
                If ((H = "29") And (M4 = "DF") And (M5 = "83")) Then M3 = "CLIM REGULEE R21  FICHE[07]"

                If ((H = "52") And (M4 = "8A") And (M5 = "85")) Then M3 = "SYP X56"

                If ((H = "2A") And (M4 = "C8") And (M5 = "86")) Then M3 = "SIEGE MEMO R21"

                If ((H = "2F") And (M4 = "94") And (M5 = "94")) Then M3 = "TIR ISO 8"

                'AF3 22 06 55 25 11 08       R9 R11  BV31
                'AF3 22 06 55 25 E4 07       R9 R11  BV5 
                'AF3 22 01 55 01 4E 17       R9
                'AF3 22 01 55 01 42 17       R11
                'AF3 22 0E 55 82 84 0A       R9
                'AF3 22 0E 55 82 84 0C       R11
                'AF3 22 15 55 32 35 33       R9
                'AF3 22 15 55 32 36 30       R11
                'AF3 22 18 55 40 31 30       R9
                'AF3 22 18 55 40 33 30       R11
                'AF3 22 1C 55 5E 51 30       R9
                'AF3 22 1C 55 5E 58 30       R11
                'AF3 22 1D 55 8C 56 30       R9
                'AF3 22 1D 55 8C 5C 30       R11
                'AF3 22 1E 55 64 30 30       R9
            End If

            If (Form2.ComboBox_Entry.Text = "R19") Then
                If ((H = "01") And (M4 = "F7") And (M5 = "04")) Then M3 = "TEVES"
                If ((H = "04") And (M4 = "A7") And (M5 = "52")) Then M3 = "DAV X56"
                If ((H = "04") And (M4 = "AD") And (M5 = "07")) Then M3 = "DAV X56 PH2"
                If ((H = "29") And (M4 = "DF") And (M5 = "83")) Then M3 = "CLIM REGULEE R21"
                If ((H = "52") And (M4 = "8A") And (M5 = "85")) Then M3 = "SYP X56"
                If ((H = "2A") And (M4 = "C8") And (M5 = "86")) Then M3 = "SIEGE MEMO R19"
                If ((H = "2F") And (M4 = "94") And (M5 = "94")) Then M3 = "TIR ISO 8"

                'AF3 22 04 55 40 02 06   R19 
                'AF3 22 0E 55 00 02 00   R19 
                'AF3 22 15 55 75 50 30   R19 
                'AF3 22 18 55 30 02 00   R19 
                'AF3 22 1C 55 66 51 30   R19 
                'AF3 22 1D 55 97 50 30   R19 
                'AF3 22 1E 55 57 31 30   R19 
                'AF3 22 1E 55 57 31 31   R19 
                'AF3 22 2E 55 8A 50 05   R19 
                'AF3 22 31 55 16 15 31   R19 
            End If

            If (Form2.ComboBox_Entry.Text = "R21") Then
                If ((H = "01") And (M4 = "F7") And (M5 = "04")) Then M3 = "TEVES"
                If ((H = "04") And (M4 = "A7") And (M5 = "52")) Then M3 = "DAV X56"
                If ((H = "04") And (M4 = "AD") And (M5 = "07")) Then M3 = "DAV X56 PH2"
                If ((H = "29") And (M4 = "DF") And (M5 = "83")) Then M3 = "CLIM REGULEE R21"
                If ((H = "52") And (M4 = "8A") And (M5 = "85")) Then M3 = "SYP R21"
                If ((H = "2A") And (M4 = "C8") And (M5 = "86")) Then M3 = "SIEGE MEMO R21"
                If ((H = "2F") And (M4 = "94") And (M5 = "94")) Then M3 = "TIR ISO 8"

                'AF3 22 0A 55 81 10 10   Allemande X84
                'AF3 22 0A 55 88 10 10   Allemande X84
                'AF3 22 0E 55 00 02 00   R21
                'AF3 22 0E 55 00 01 00   R21
                'AF3 22 15 55 32 39 35   R21
                'AF3 22 15 55 32 35 33   R21
                'AF3 22 18 55 00 02 00   R21
                'AF3 22 18 55 00 03 00   R21
                'AF3 22 1E 55 00 10 10   Allemande X84
                'AF3 22 1E 55 00 25 30   BV32
                'AF3 22 2B 55 57 21 81   CLIM REGULEE
                'AF3 22 2C 55 35 53 74   EID Connecteur 03
                'AF3 22 2D 55 23 53 75   EID Connecteur 02
                'AF3 22 2F 55 07 02 2F   TIR ISO 8
                'AF3 22 31 55 27 50 31   R21
            End If

            If (Form2.ComboBox_Entry.Text = "R25") Then
                If ((H = "01") And (M4 = "F7") And (M5 = "04")) Then M3 = "TEVES"
                If ((H = "04") And (M4 = "A7") And (M5 = "52")) Then M3 = "DAV X56"
                If ((H = "04") And (M4 = "AD") And (M5 = "07")) Then M3 = "DAV X56 PH2"
                If ((H = "29") And (M4 = "DF") And (M5 = "83")) Then M3 = "CLIM REGULEE R25  FICHE[07]"
                If ((H = "52") And (M4 = "8A") And (M5 = "85")) Then M3 = "SYP R25"
                If ((H = "2A") And (M4 = "C8") And (M5 = "86")) Then M3 = "SIEGE MEMO R25"
                If ((H = "2F") And (M4 = "94") And (M5 = "94")) Then M3 = "TIR ISO 8"

                'AF3 22 09 55 20 8C 30       R25
                'AF3 22 0A 55 57 23 30       R25
                'AF3 22 0E 55 00 02 00       R25
                'AF3 22 0E 55 00 01 00       R25
                'AF3 22 15 55 27 03 29       R25
                'AF3 22 16 55 30 80 32       R25
                'AF3 22 18 55 00 25 30       R25
                'AF3 22 1B 55 94 63 30       R25
                'AF3 22 22 55 43 31 31       R25
                'AF3 22 23 55 97 55 30       R25
            End If

            If (Form2.ComboBox_Entry.Text = "Alpine") Then
                If ((H = "01") And (M4 = "F7") And (M5 = "04")) Then M3 = "TEVES"
                If ((H = "04") And (M4 = "A7") And (M5 = "52")) Then M3 = "DAV X56"
                If ((H = "04") And (M4 = "AD") And (M5 = "07")) Then M3 = "DAV X56 PH2"
                If ((H = "29") And (M4 = "DF") And (M5 = "83")) Then M3 = "CLIM REGULEE Alpine"
                If ((H = "52") And (M4 = "8A") And (M5 = "85")) Then M3 = "SYP X56"
                If ((H = "2A") And (M4 = "C8") And (M5 = "86")) Then M3 = "SIEGE MEMO Alpine"
                If ((H = "2F") And (M4 = "94") And (M5 = "94")) Then M3 = "TIR ISO 8"

                'AF3 22 0E 55 00 04 00
                'AF3 22 10 55 12 31 36
                'AF3 22 15 55 36 36 30
            End If


            If (Form2.ComboBox_Entry.Text = "Laguna 1") Then
                If ((H = "01") And (M4 = "F7") And (M5 = "04")) Then M3 = "TEVES  FICHE[31]"
                If ((H = "04") And (M4 = "A7") And (M5 = "52")) Then M3 = "DAV X56  FICHE[19]"
                If ((H = "04") And (M4 = "AD") And (M5 = "07")) Then M3 = "DAV X56 PH2  FICHE[19]"
                If ((H = "29") And (M4 = "DF") And (M5 = "83")) Then M3 = "CLIM REGULEE X56  FICHE[17]"
                ' Here 51 and 52 answer with the same keyword pair, so only the address tells them
                ' apart.
                If ((H = "51") And (M4 = "8A") And (M5 = "85")) Then M3 = "TDB E3 X56"
                If ((H = "52") And (M4 = "8A") And (M5 = "85")) Then M3 = "SYP X56  FICHE[32]"
                If ((H = "2A") And (M4 = "C8") And (M5 = "86")) Then M3 = "SIEGE MEMO X56  FICHE[16]"
                If ((H = "2F") And (M4 = "94") And (M5 = "94")) Then M3 = "TIR ISO 8  FICHE[39]"

                If ((H = "6E") And (M4 = "7A") And (M5 = "85")) Then M3 = "BVA A4.2  FICHE[35]"
                If ((H = "7A") And (M4 = "D0") And (M5 = "8F")) Then M3 = "BOSCH MP7.0  FICHE[47]"

            End If

            ' Safrane uses different keyword pairs for 01, 04, 29, 52 and 2A than the other
            ' vehicles, and some addresses have two phases with separate pairs.
            If (Form2.ComboBox_Entry.Text = "Safrane") Then
                If ((H = "01") And (M4 = "51") And (M5 = "80")) Then M3 = "BOSCH 4-2  FICHE[11]"
                If ((H = "04") And (M4 = "DA") And (M5 = "83")) Then M3 = "DAV X54  FICHE[19]"
                If ((H = "04") And (M4 = "5B") And (M5 = "83")) Then M3 = "DAV X54 PH2  FICHE[19]"
                If ((H = "29") And (M4 = "43") And (M5 = "31")) Then M3 = "CLIM REGULEE X56  FICHE[17]"
                If ((H = "29") And (M4 = "23") And (M5 = "07")) Then M3 = "CLIM REGULEE X56 PH2  FICHE[17]"
                ' SYP X56 SAFRANE PH1 23 
                ' SYP X56 SAFRANE PH2 30 
                If ((H = "52") And (M4 = "7F") And (M5 = "00")) Then M3 = "SYP X56  FICHE[20]"
                If ((H = "52") And (M4 = "70") And (M5 = "86")) Then M3 = "SYP X56 PH2  FICHE[20]"
                If ((H = "2A") And (M4 = "D3") And (M5 = "31")) Then M3 = "SIEGE MEMO X54  FICHE[16]"
                If ((H = "2A") And (M4 = "C8") And (M5 = "86")) Then M3 = "SIEGE MEMO X54 PH2  FICHE[16]"
                If ((H = "2F") And (M4 = "94") And (M5 = "94")) Then M3 = "TIR ISO 8"
                If ((H = "6E") And (M4 = "5D") And (M5 = "86")) Then M3 = "BVA AISIN WARNER SUO  FICHE[44]"
                If ((H = "7A") And (M4 = "D0") And (M5 = "8F")) Then M3 = "BOSCH MP7.0  FICHE[47]"
                If ((H = "7A") And (M4 = "B6") And (M5 = "02")) Then M3 = "BOSCH MOTRONIC 4.4.2 FICHE[47]"
                ' F1 22 13 55 06 19 27 10 Bosch Motronic 4.4.2
            End If

            If (Form2.ComboBox_Entry.Text = "Espace 1") Then
                If ((H = "01") And (M4 = "F7") And (M5 = "04")) Then M3 = "TEVES"
                If ((H = "04") And (M4 = "A7") And (M5 = "52")) Then M3 = "DAV X56"
                If ((H = "04") And (M4 = "AD") And (M5 = "07")) Then M3 = "DAV X56 PH2"
                If ((H = "29") And (M4 = "DF") And (M5 = "83")) Then M3 = "CLIM REGULEE X56"
                If ((H = "52") And (M4 = "8A") And (M5 = "85")) Then M3 = "SYP X56"
                If ((H = "2A") And (M4 = "C8") And (M5 = "86")) Then M3 = "SIEGE MEMO X56"
                If ((H = "2F") And (M4 = "94") And (M5 = "94")) Then M3 = "TIR ISO 8"
                If ((H = "7A") And (M4 = "D0") And (M5 = "8F")) Then M3 = "BOSCH MP7.0"
            End If


            ' Twingo 1

            ' ABS X42

            ' F1 22 03 55 12 12 38 BOSCH 5.3
            ' F1 22 09 55 91 03 24 EID Connecteur 01

            If (Form2.ComboBox_Entry.Text = "Twingo 1") Then
                If ((H = "04") And (M4 = "A7") And (M5 = "52")) Then M3 = "DAV X56"
                If ((H = "04") And (M4 = "AD") And (M5 = "07")) Then M3 = "DAV X56 PH2"


                ' Twingo 1 EID Connecteur 03 
                If ((H = "29") And (M4 = "DF") And (M5 = "83")) Then M3 = "CLIM REGULEE X56"
                If ((H = "52") And (M4 = "8A") And (M5 = "85")) Then M3 = "SYP X56"
                If ((H = "2A") And (M4 = "C8") And (M5 = "86")) Then M3 = "SIEGE MEMO X56"
                If ((H = "2F") And (M4 = "94") And (M5 = "94")) Then M3 = "TIR ISO 8"

                If ((H = "7A") And (M4 = "C1") And (M5 = "85")) Then M3 = "MM 06R"
                If ((H = "7A") And (M4 = "C2") And (M5 = "85")) Then M3 = "MM 08R"
                If ((H = "7A") And (M4 = "1C") And (M5 = "86")) Then M3 = "Safir 2 AE"
                If ((H = "F1") And (M4 = "C2") And (M5 = "C2")) Then M3 = "Embr Pilote X06"
            End If

            ' Clio 1 X56

            If (Form2.ComboBox_Entry.Text = "Clio 1") Then
                If ((H = "04") And (M4 = "A7") And (M5 = "52")) Then M3 = "DAV X56"
                If ((H = "04") And (M4 = "AD") And (M5 = "07")) Then M3 = "DAV X56 PH2"

                ' EID Connecteur 03 Clio 1
                If ((H = "29") And (M4 = "DF") And (M5 = "83")) Then M3 = "CLIM REGULEE X56"

                ' EID Connecteur 01 Clio 1
                ' F1 22 04 55 25 1018 12 30
                If ((H = "52") And (M4 = "8A") And (M5 = "85")) Then M3 = "SYP X56"
                If ((H = "2A") And (M4 = "C8") And (M5 = "86")) Then M3 = "SIEGE MEMO X56"
                If ((H = "2F") And (M4 = "94") And (M5 = "94")) Then M3 = "TIR ISO 8"
            End If

            ' Clio 2 X65

            'INJ 7701040A 22 02 55 00443820 BOSCH ME
            'INJ 7701040Y 22 02 55148211   
            'INJ 7701040U 22 02 55502250
            'INJ 7701042Y 22 02 55204150
            ' F1 22 03 5504 11 31  BOSCH 5.3


            If (Form2.ComboBox_Entry.Text = "Clio 2") Then
                If ((H = "04") And (M4 = "D0") And (M5 = "8F")) Then M3 = "DAE X65"
                If ((H = "07") And (M4 = "D0") And (M5 = "8F")) Then M3 = "COSLAD X65"
                If ((H = "29") And (M4 = "D0") And (M5 = "8F")) Then M3 = "CLIM BAC"
                If ((H = "52") And (M4 = "8A") And (M5 = "85")) Then M3 = "SYP X56"
                If ((H = "2A") And (M4 = "C8") And (M5 = "86")) Then M3 = "SIEGE MEMO X56"
                If ((H = "2F") And (M4 = "94") And (M5 = "94")) Then M3 = "TIR ISO 8"
                If ((H = "6E") And (M4 = "D0") And (M5 = "8F")) Then M3 = "BVR X65"
                ' Coslad X65
                '       " REPONSE DE 9 FT_U08 
                '       " F1 22 01 55 96 440120 
                '       " F1 22 01 55 01 430080 
                '       " F1 22 04 55 96 440120 
                '       " F1 22 04 55 12 440080 
                '       " F1 22 10 55 96 450110 
                '       " F1 22 10 55 00 450080 
                '       " F1 22 29 55 96 4A0130 
                '       " F1 22 29 55 00 4A0080 
                '       " F1 22 2F 55 06 340030 
                '       " F1 22 2F 55 00 340080 
                '       " F1 22 6E 55 96 C20110 
                '       " F1 22 6E 55 02 C20080


            End If

            ' On Megane 1, address 01 matches a different keyword pair than TEVES does on the
            ' other vehicles.
            If (Form2.ComboBox_Entry.Text = "Megane 1") Then
                If ((H = "01") And (M4 = "DC") And (M5 = "83")) Then M3 = "Bosch 5.3  FICHE[53]" ' Megane 1 et 2 RESP 7F
                '"  " F1 15 07 50 12 02 0A 23 Bosch 5.3  
                If ((H = "04") And (M4 = "A7") And (M5 = "52")) Then M3 = "DAV X56"
                If ((H = "04") And (M4 = "AD") And (M5 = "07")) Then M3 = "DAV X56 PH2"
                If ((H = "29") And (M4 = "DF") And (M5 = "83")) Then M3 = "CLIM REGULEE X56"
                If ((H = "2C") And (M4 = "43") And (M5 = "07")) Then M3 = "AUTOLIV AC6 PH1  FICHE[49]"
                If ((H = "33") And (M4 = "E9") And (M5 = "8F")) Then M3 = "SAGEM"
                If ((H = "52") And (M4 = "8A") And (M5 = "85")) Then M3 = "SYP X56"
                If ((H = "2A") And (M4 = "C8") And (M5 = "86")) Then M3 = "SIEGE MEMO X56"
                If ((H = "2F") And (M4 = "94") And (M5 = "94")) Then M3 = "TIR ISO 8"
                If ((H = "73") And (M4 = "D0") And (M5 = "8F")) Then M3 = "Embr Pilote X64"
                If ((H = "7A") And (M4 = "D0") And (M5 = "8F")) Then M3 = "SIRIUS 32  FICHE[27]"
                If ((H = "AE") And (M4 = "49") And (M5 = "86")) Then M3 = "UCH X64  FICHE[45]"
                'AF3 22 07 55 00 01 00

            End If

            ' Grid rows without the 55 sync field never reach the tree or the checkboxes.
            If (M2 = "0x55") Then
                Form2.TreeView_ECU_List.Nodes.Add("Address: " & H)
                ' Nodes(k) must be the node just added, so k must always equal the number of
                ' top-level nodes before the Add. If the tree is cleared without resetting k,
                ' these lines index the wrong node or fail.
                Form2.TreeView_ECU_List.Nodes(k).Nodes.Add("Function: " & Result)
                Form2.TreeView_ECU_List.Nodes(k).Nodes.Add("Baudrate: " & Str(BAUDRATE))
                Form2.TreeView_ECU_List.Nodes(k).Nodes.Add("Keyword1: " & M4)
                Form2.TreeView_ECU_List.Nodes(k).Nodes.Add("Keyword2: " & M5)
                Form2.TreeView_ECU_List.Nodes(k).Nodes.Add("ECU id: " & M3)
                k = k + 1

                ' Several addresses share one checkbox: 08, 26 and AE tick UCH, 2F, 31 and B0 tick
                ' IR, and 73 and F1 tick Clutch. Boxes are only ever ticked here, never cleared.
                ' 0B, 0F, 3A and 58 have no checkbox.
                If (H = "01") Then Form2.CheckBox_ABS.CheckState = CheckState.Checked
                If (H = "02") Then Form2.CheckBox_SUS.CheckState = CheckState.Checked
                If (H = "04") Then Form2.CheckBox_DAV.CheckState = CheckState.Checked
                If (H = "07") Then Form2.CheckBox_Light.CheckState = CheckState.Checked
                If (H = "08") Then Form2.CheckBox_UCH.CheckState = CheckState.Checked
                If (H = "0D") Then Form2.CheckBox_PARK.CheckState = CheckState.Checked
                If (H = "0E") Then Form2.CheckBox_Sonar.CheckState = CheckState.Checked
                If (H = "13") Then Form2.CheckBox_Audio.CheckState = CheckState.Checked
                If (H = "1A") Then Form2.CheckBox_Heater.CheckState = CheckState.Checked
                If (H = "26") Then Form2.CheckBox_UCH.CheckState = CheckState.Checked
                If (H = "29") Then Form2.CheckBox_Aircon.CheckState = CheckState.Checked
                If (H = "2A") Then Form2.CheckBox_Seats.CheckState = CheckState.Checked
                If (H = "2C") Then Form2.CheckBox_Airbag.CheckState = CheckState.Checked
                If (H = "2F") Then Form2.CheckBox_IR.CheckState = CheckState.Checked
                If (H = "31") Then Form2.CheckBox_IR.CheckState = CheckState.Checked
                If (H = "32") Then Form2.CheckBox_Charger.CheckState = CheckState.Checked
                If (H = "33") Then Form2.CheckBox_Tacho.CheckState = CheckState.Checked
                If (H = "37") Then Form2.CheckBox_EVE.CheckState = CheckState.Checked
                If (H = "38") Then Form2.CheckBox_Alarm.CheckState = CheckState.Checked
                If (H = "51") Then Form2.CheckBox_Panel.CheckState = CheckState.Checked
                If (H = "52") Then Form2.CheckBox_Voice.CheckState = CheckState.Checked
                If (H = "6E") Then Form2.CheckBox_BVA.CheckState = CheckState.Checked
                If (H = "73") Then Form2.CheckBox_Clutch.CheckState = CheckState.Checked
                If (H = "79") Then Form2.CheckBox_GPL.CheckState = CheckState.Checked
                If (H = "7A") Then Form2.CheckBox_Engine.CheckState = CheckState.Checked
                If (H = "AB") Then Form2.CheckBox_VIT.CheckState = CheckState.Checked
                If (H = "AE") Then Form2.CheckBox_UCH.CheckState = CheckState.Checked
                If (H = "B0") Then Form2.CheckBox_IR.CheckState = CheckState.Checked
                If (H = "F1") Then Form2.CheckBox_Clutch.CheckState = CheckState.Checked
            End If
        End If

        ' This frame is sent after every probe, whether or not the unit answered.
        write_trame("023F41")
        ' In D2XX, mask 3 purges both the receive and the transmit buffer. The next probe
        ' therefore starts with empty driver buffers, and leftover bytes from this address cannot
        ' be read as the next one's answer.
        FT_Status = FT_Purge(FT_Handle, 3)
    End Sub
End Module
