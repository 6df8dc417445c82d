''' <summary>
''' Scans a vehicle's diagnostic addresses for control units that answer and reports each one on
''' Form2 in a grid, a tree and a set of checkboxes. Detect_ECU handles one address per call, chosen
''' from the shared counter i1. It takes the address either from a fixed list of 34 known addresses
''' or, when CheckBox_detectall is ticked, from every hex value up to FF. It then calls GET_ECU at
''' one or more baud rates that depend on the address and on the vehicle text in ComboBox_Entry.
''' GET_ECU runs init up to twice, pulls the 0x55 sync field and two keyword bytes out of the
''' answer, and names the unit from a per-vehicle keyword table. Timer1 and Timer2 are stopped on
''' every call and restarted, with Timer11 switched off, only when i1 passes the end of the sweep.
''' </summary>
Module ECU_Detect


    ''' <summary>
    ''' Each call advances i1 by one, so a full sweep needs one call per address. If
    ''' CheckBox_detectall is Indeterminate, neither branch below runs, nothing is probed and i1
    ''' does not move.
    ''' </summary>
    Public Sub Detect_ECU()

        Dim Address As String
        Dim Skip10400 As Boolean
        ' Both timers are stopped on every call, not just the first one. They therefore stay off
        ' for the whole sweep and come back on only in the end-of-sweep branches below.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        Address = ""
        Skip10400 = False

        ' Normal mode maps i1 = 1 to 34 onto a fixed list of known addresses, for example i1 = 10
        ' gives "13". Any other value of i1 leaves Address empty.
        If (Form2.CheckBox_detectall.CheckState = CheckState.Unchecked) Then

            If (i1 = 1) Then Address = "01"
            If (i1 = 2) Then Address = "02"
            If (i1 = 3) Then Address = "07"
            If (i1 = 4) Then Address = "08"
            If (i1 = 5) Then Address = "0B"
            If (i1 = 6) Then Address = "0D"
            If (i1 = 7) Then Address = "0E"
            If (i1 = 8) Then Address = "0F"
            If (i1 = 9) Then Address = "10"
            If (i1 = 10) Then Address = "13"
            If (i1 = 11) Then Address = "1A"
            If (i1 = 12) Then Address = "1C"
            If (i1 = 13) Then Address = "26"
            If (i1 = 14) Then Address = "29"
            If (i1 = 15) Then Address = "2A"
            If (i1 = 16) Then Address = "2C"
            If (i1 = 17) Then Address = "2F"
            If (i1 = 18) Then Address = "31"
            If (i1 = 19) Then Address = "32"
            If (i1 = 20) Then Address = "33"
            If (i1 = 21) Then Address = "37"
            If (i1 = 22) Then Address = "3A"
            If (i1 = 23) Then Address = "51"
            If (i1 = 24) Then Address = "52"
            If (i1 = 25) Then Address = "58"
            If (i1 = 26) Then Address = "6E"
            If (i1 = 27) Then Address = "73"
            If (i1 = 28) Then Address = "79"
            If (i1 = 29) Then Address = "7A"
            If (i1 = 30) Then Address = "AB"
            If (i1 = 31) Then Address = "AE"
            If (i1 = 32) Then Address = "B0"
            If (i1 = 33) Then Address = "F1"
            If (i1 = 34) Then Address = "04"

            ' Only these eight addresses get a 9600 probe, and only when the vehicle is not Megane
            ' 1. Worked case for "29": Laguna 1 gets 9600 only, because the skip below applies.
            ' Safrane gets 9600 and then 10400. Megane 1 gets no probe at all, since it misses
            ' 9600 and also takes the skip.
            If ((Form2.ComboBox_Entry.Text <> "Megane 1") AndAlso (((Address = "7A") Or (Address = "01") Or (Address = "29") Or (Address = "04") Or (Address = "2A") Or (Address = "2F") Or (Address = "26") Or (Address = "6E")))) Then
                GET_ECU(Address, 9600)
            End If

            ' Traitement special Safrane par rapport a Laguna, Espace  SYSTEME SUPPORTE PAS LE 10400
            If ((Address = "29") And (Form2.ComboBox_Entry.Text <> "Safrane")) Then Skip10400 = True
            If ((Address = "04") And (Form2.ComboBox_Entry.Text <> "Safrane")) Then Skip10400 = True
            ' "10" is in neither the 9600 list nor the 2400 list. For any vehicle other than
            ' Safrane it is therefore not probed at any rate in normal mode.
            If ((Address = "10") And (Form2.ComboBox_Entry.Text <> "Safrane")) Then Skip10400 = True
            ' Skip10400 is set only for 29, 04 and 10 when the vehicle is not Safrane. Those addresses
            ' skip the 10400 attempt, and every other address always gets one.
            If (Skip10400 = False) Then GET_ECU(Address, 10400)

            ' "2C" and "52" get an extra 2400 probe after their 10400 one, except on Megane 1. For
            ' example, "52" on R19 is probed at 10400 and then at 2400.
            If ((Form2.ComboBox_Entry.Text <> "Megane 1") AndAlso (((Address = "2C") Or (Address = "52")))) Then
                GET_ECU(Address, 2400)
            End If

            i1 = i1 + 1
            ' i1 is compared after the increment, so "04" (i1 = 34) is the last address probed
            ' before the timers switch back.
            If (i1 > 34) Then
                ' All 34 list entries have been probed, so the sweep stops: Timer11 is turned off
                ' and the two timers stopped at entry are turned back on.
                Form2.Timer11.Enabled = False
                Form2.Timer1.Enabled = True
                Form2.Timer2.Enabled = True
            End If
        End If

        If (Form2.CheckBox_detectall.CheckState = CheckState.Checked) Then
            ' Hex gives uppercase digits with no leading zero. For example, i1 = 10 gives "A",
            ' which the next line pads to "0A". i1 = 255 gives "FF", which is left as it is.
            Address = Hex(i1)
            If Len(Address) = 1 Then Address = "0" & Address

            ' Detect-all mode ignores the vehicle and the skip rules and always tries 9600 and
            ' then 10400. It never tries 2400, so "2C" and "52" are not probed at that rate here.
            GET_ECU(Address, 9600)
            GET_ECU(Address, 10400)

            i1 = i1 + 1
            ' i1 = 255 probes "FF" and then becomes 256, which ends the sweep. The padding above
            ' therefore only ever has to handle one or two hex digits.
            If (i1 > 255) Then
                Form2.Timer11.Enabled = False
                Form2.Timer1.Enabled = True
                Form2.Timer2.Enabled = True
            End If
        End If

    End Sub


    ''' <summary>
    ''' Wakes Address at BAUDRATE and reads the two keyword bytes from the answer. It adds a grid
    ''' row for any answer longer than 5 characters. Only an answer that contains the 55 sync field
    ''' adds a tree node and ticks the matching checkbox.
    ''' </summary>
    Public Sub GET_ECU(ByVal Address As String, ByVal BAUDRATE As Integer)
        ' Each text field starts as "-". That value is what the grid and tree show for anything
        ' the answer does not supply.
        Dim Answer, SyncField, EcuId, Keyword1, Keyword2, Result As String
        Dim Attempt As Integer
        Result = "-"
        SyncField = "-"
        EcuId = "-"
        Keyword1 = "-"
        Keyword2 = "-"
        Attempt = 1
        Answer = "-"
        Result = "-"

        ' An address missing from this table keeps Result "-". For example, "05" in detect-all
        ' mode shows "-" as its function. "38" can only be reached through detect-all mode,
        ' because the normal list does not contain it.
        If (Address = "01") Then Result = "ABS"
        If (Address = "02") Then Result = "Suspension"
        If (Address = "04") Then Result = "Steering"
        If (Address = "07") Then Result = "Lights"
        If (Address = "08") Then Result = "UCH"
        If (Address = "0B") Then Result = "ACC"
        If (Address = "0D") Then Result = "Parking brake"
        If (Address = "0E") Then Result = "Parking sonar"
        If (Address = "0F") Then Result = "Handsfree kit"
        If (Address = "10") Then Result = "Engine Mascot"
        If (Address = "13") Then Result = "Audio"
        If (Address = "1A") Then Result = "Heater"
        If (Address = "1C") Then Result = "X64"
        If (Address = "26") Then Result = "UCH"
        If (Address = "29") Then Result = "Aircon"
        If (Address = "2A") Then Result = "Seats"
        If (Address = "2C") Then Result = "Airbag"
        If (Address = "2F") Then Result = "Transponder IR"
        If (Address = "31") Then Result = "Key transponder"
        If (Address = "32") Then Result = "Charger"
        If (Address = "33") Then Result = "Tacho"
        If (Address = "37") Then Result = "Electric vehicle"
        If (Address = "38") Then Result = "Alarm"
        If (Address = "3A") Then Result = "CAN"
        If (Address = "51") Then Result = "Instrument panel"
        If (Address = "52") Then Result = "Voice synthesizer"
        If (Address = "58") Then Result = "Navigation"
        If (Address = "6E") Then Result = "Automatic gearbox"
        If (Address = "73") Then Result = "Clutch controller"
        If (Address = "79") Then Result = "LPG"
        If (Address = "7A") Then Result = "Engine ECU"
        If (Address = "AB") Then Result = "Speed regulator"
        If (Address = "AE") Then Result = "UCH"
        If (Address = "B0") Then Result = "Key transponder"
        If (Address = "F1") Then Result = "Clutch controller"

        ' Attempt starts at 1, so init runs at most twice. The loop also stops early once an answer
        ' reaches 12 characters.
        While ((Len(Answer) < 12) And (Attempt < 3))

            ' Str puts a leading space before positive numbers. The status line is written before
            ' init runs, so it shows the previous answer: on the first pass it reads "INIT >
            ' attempt:  1-".
            Form2.TextBox_ECU.Text = "INIT > attempt: " & Str(Attempt) & Answer
            Attempt = Attempt + 1
            ' Each init result replaces the previous one, so only the last attempt is parsed. For
            ' example, if the first answer has 8 characters, a second init runs and its answer is
            ' kept whatever its length.
            Answer = init(Address, BAUDRATE)
        End While

        ' An answer of 5 characters or fewer adds no grid row and no tree node. The closing write
        ' and purge at the end still run.
        If Len(Answer) > 5 Then

            ' In a single-line If, every colon-separated assignment after the inner Then belongs
            ' to that inner If. The three assignments therefore happen together, and only when
            ' both the length guard and the "55" test pass. The length guard keeps Keyword2's two
            ' characters inside the answer. For example, a 14-character answer with "55" at
            ' position 6 takes Keyword1 from positions 9 to 10 and Keyword2 from positions 12 to
            ' 13.
            If (Len(Answer) > 13) Then If (Mid(Answer, 6, 2) = "55") Then SyncField = "0x55" : Keyword1 = Mid(Answer, 9, 2) : Keyword2 = Mid(Answer, 12, 2)
            ' The lines from here down test for "55" further to the right in steps of 3, and each
            ' match overwrites the one before it, so the rightmost match wins. If Keyword1 from
            ' the line above is itself "55" and the answer has more than 16 characters, this line
            ' reinterprets the answer. The two keywords then move three places right.
            If (Len(Answer) > 16) Then If (Mid(Answer, 9, 2) = "55") Then SyncField = "0x55" : Keyword1 = Mid(Answer, 12, 2) : Keyword2 = Mid(Answer, 15, 2)
            If (Len(Answer) > 19) Then If (Mid(Answer, 12, 2) = "55") Then SyncField = "0x55" : Keyword1 = Mid(Answer, 15, 2) : Keyword2 = Mid(Answer, 18, 2)
            If (Len(Answer) > 22) Then If (Mid(Answer, 15, 2) = "55") Then SyncField = "0x55" : Keyword1 = Mid(Answer, 18, 2) : Keyword2 = Mid(Answer, 21, 2)
            If (Len(Answer) > 25) Then If (Mid(Answer, 18, 2) = "55") Then SyncField = "0x55" : Keyword1 = Mid(Answer, 21, 2) : Keyword2 = Mid(Answer, 24, 2)

            ' This row is added before EcuId is worked out, so the grid never shows the ECU id. Answer
            ' keeps the full raw answer. y1 only counts rows added here.
            Form2.DataGridView_ECU.Rows.Add(y1, Result, Address, BAUDRATE, SyncField, Keyword1, Keyword2, Answer)
            y1 = y1 + 1

            ' Each vehicle block compares the exact combo box text. EcuId stays "-" when no vehicle
            ' or keyword pair matches. Inside a block a later matching line would overwrite an
            ' earlier one.
            If (Form2.ComboBox_Entry.Text = "R5") Then
                ' R5 only knows addresses "01" and "04". Every other address probed for R5 leaves
                ' EcuId as "-".
                If ((Address = "01") And (Keyword1 = "F7") And (Keyword2 = "04")) Then EcuId = "TEVES"
                If ((Address = "04") And (Keyword1 = "A7") And (Keyword2 = "52")) Then EcuId = "DAV X56"
            End If


            If (Form2.ComboBox_Entry.Text = "R9") Or (Form2.ComboBox_Entry.Text = "R11") Then
                If ((Address = "01") And (Keyword1 = "F7") And (Keyword2 = "04")) Then EcuId = "TEVES"

                ' EID Connecteur 01

                '08F8 22 02 55 8F 14 04   R9
                '08F8 22 02 55 93 14 04   R11
                If ((Address = "29") And (Keyword1 = "DF") And (Keyword2 = "83")) Then EcuId = "CLIM REGULEE R21  FICHE[07]"

                If ((Address = "52") And (Keyword1 = "8A") And (Keyword2 = "85")) Then EcuId = "SYP X56"

                If ((Address = "2A") And (Keyword1 = "C8") And (Keyword2 = "86")) Then EcuId = "SIEGE MEMO R21"

                If ((Address = "2F") And (Keyword1 = "94") And (Keyword2 = "94")) Then EcuId = "TIR ISO 8"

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
                If ((Address = "01") And (Keyword1 = "F7") And (Keyword2 = "04")) Then EcuId = "TEVES"
                If ((Address = "04") And (Keyword1 = "A7") And (Keyword2 = "52")) Then EcuId = "DAV X56"
                If ((Address = "04") And (Keyword1 = "AD") And (Keyword2 = "07")) Then EcuId = "DAV X56 PH2"
                If ((Address = "29") And (Keyword1 = "DF") And (Keyword2 = "83")) Then EcuId = "CLIM REGULEE R21"
                If ((Address = "52") And (Keyword1 = "8A") And (Keyword2 = "85")) Then EcuId = "SYP X56"
                If ((Address = "2A") And (Keyword1 = "C8") And (Keyword2 = "86")) Then EcuId = "SIEGE MEMO R19"
                If ((Address = "2F") And (Keyword1 = "94") And (Keyword2 = "94")) Then EcuId = "TIR ISO 8"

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
                If ((Address = "01") And (Keyword1 = "F7") And (Keyword2 = "04")) Then EcuId = "TEVES"
                If ((Address = "04") And (Keyword1 = "A7") And (Keyword2 = "52")) Then EcuId = "DAV X56"
                If ((Address = "04") And (Keyword1 = "AD") And (Keyword2 = "07")) Then EcuId = "DAV X56 PH2"
                If ((Address = "29") And (Keyword1 = "DF") And (Keyword2 = "83")) Then EcuId = "CLIM REGULEE R21"
                If ((Address = "52") And (Keyword1 = "8A") And (Keyword2 = "85")) Then EcuId = "SYP R21"
                If ((Address = "2A") And (Keyword1 = "C8") And (Keyword2 = "86")) Then EcuId = "SIEGE MEMO R21"
                If ((Address = "2F") And (Keyword1 = "94") And (Keyword2 = "94")) Then EcuId = "TIR ISO 8"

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
                If ((Address = "01") And (Keyword1 = "F7") And (Keyword2 = "04")) Then EcuId = "TEVES"
                If ((Address = "04") And (Keyword1 = "A7") And (Keyword2 = "52")) Then EcuId = "DAV X56"
                If ((Address = "04") And (Keyword1 = "AD") And (Keyword2 = "07")) Then EcuId = "DAV X56 PH2"
                If ((Address = "29") And (Keyword1 = "DF") And (Keyword2 = "83")) Then EcuId = "CLIM REGULEE R25  FICHE[07]"
                If ((Address = "52") And (Keyword1 = "8A") And (Keyword2 = "85")) Then EcuId = "SYP R25"
                If ((Address = "2A") And (Keyword1 = "C8") And (Keyword2 = "86")) Then EcuId = "SIEGE MEMO R25"
                If ((Address = "2F") And (Keyword1 = "94") And (Keyword2 = "94")) Then EcuId = "TIR ISO 8"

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
                If ((Address = "01") And (Keyword1 = "F7") And (Keyword2 = "04")) Then EcuId = "TEVES"
                If ((Address = "04") And (Keyword1 = "A7") And (Keyword2 = "52")) Then EcuId = "DAV X56"
                If ((Address = "04") And (Keyword1 = "AD") And (Keyword2 = "07")) Then EcuId = "DAV X56 PH2"
                If ((Address = "29") And (Keyword1 = "DF") And (Keyword2 = "83")) Then EcuId = "CLIM REGULEE Alpine"
                If ((Address = "52") And (Keyword1 = "8A") And (Keyword2 = "85")) Then EcuId = "SYP X56"
                If ((Address = "2A") And (Keyword1 = "C8") And (Keyword2 = "86")) Then EcuId = "SIEGE MEMO Alpine"
                If ((Address = "2F") And (Keyword1 = "94") And (Keyword2 = "94")) Then EcuId = "TIR ISO 8"

                'AF3 22 0E 55 00 04 00
                'AF3 22 10 55 12 31 36
                'AF3 22 15 55 36 36 30
            End If


            If (Form2.ComboBox_Entry.Text = "Laguna 1") Then
                If ((Address = "01") And (Keyword1 = "F7") And (Keyword2 = "04")) Then EcuId = "TEVES  FICHE[31]"
                If ((Address = "04") And (Keyword1 = "A7") And (Keyword2 = "52")) Then EcuId = "DAV X56  FICHE[19]"
                If ((Address = "04") And (Keyword1 = "AD") And (Keyword2 = "07")) Then EcuId = "DAV X56 PH2  FICHE[19]"
                If ((Address = "29") And (Keyword1 = "DF") And (Keyword2 = "83")) Then EcuId = "CLIM REGULEE X56  FICHE[17]"
                ' "51" and "52" share the keyword pair 8A 85 here, so only the address tells the
                ' instrument panel apart from the voice unit.
                If ((Address = "51") And (Keyword1 = "8A") And (Keyword2 = "85")) Then EcuId = "TDB E3 X56"
                If ((Address = "52") And (Keyword1 = "8A") And (Keyword2 = "85")) Then EcuId = "SYP X56  FICHE[32]"
                If ((Address = "2A") And (Keyword1 = "C8") And (Keyword2 = "86")) Then EcuId = "SIEGE MEMO X56  FICHE[16]"
                If ((Address = "2F") And (Keyword1 = "94") And (Keyword2 = "94")) Then EcuId = "TIR ISO 8  FICHE[39]"

                If ((Address = "6E") And (Keyword1 = "7A") And (Keyword2 = "85")) Then EcuId = "BVA A4.2  FICHE[35]"
                If ((Address = "7A") And (Keyword1 = "D0") And (Keyword2 = "8F")) Then EcuId = "BOSCH MP7.0  FICHE[47]"

            End If

            If (Form2.ComboBox_Entry.Text = "Safrane") Then
                ' Safrane uses different keyword pairs from the other vehicles for "01", "04" and
                ' "29". In normal mode, "29" and "04" are probed at both 9600 and 10400 for
                ' Safrane, so a match can come from either rate.
                If ((Address = "01") And (Keyword1 = "51") And (Keyword2 = "80")) Then EcuId = "BOSCH 4-2  FICHE[11]"
                If ((Address = "04") And (Keyword1 = "DA") And (Keyword2 = "83")) Then EcuId = "DAV X54  FICHE[19]"
                If ((Address = "04") And (Keyword1 = "5B") And (Keyword2 = "83")) Then EcuId = "DAV X54 PH2  FICHE[19]"
                If ((Address = "29") And (Keyword1 = "43") And (Keyword2 = "31")) Then EcuId = "CLIM REGULEE X56  FICHE[17]"
                If ((Address = "29") And (Keyword1 = "23") And (Keyword2 = "07")) Then EcuId = "CLIM REGULEE X56 PH2  FICHE[17]"
                ' SYP X56 SAFRANE PH1 23 
                ' SYP X56 SAFRANE PH2 30 
                If ((Address = "52") And (Keyword1 = "7F") And (Keyword2 = "00")) Then EcuId = "SYP X56  FICHE[20]"
                If ((Address = "52") And (Keyword1 = "70") And (Keyword2 = "86")) Then EcuId = "SYP X56 PH2  FICHE[20]"
                If ((Address = "2A") And (Keyword1 = "D3") And (Keyword2 = "31")) Then EcuId = "SIEGE MEMO X54  FICHE[16]"
                If ((Address = "2A") And (Keyword1 = "C8") And (Keyword2 = "86")) Then EcuId = "SIEGE MEMO X54 PH2  FICHE[16]"
                If ((Address = "2F") And (Keyword1 = "94") And (Keyword2 = "94")) Then EcuId = "TIR ISO 8"
                If ((Address = "6E") And (Keyword1 = "5D") And (Keyword2 = "86")) Then EcuId = "BVA AISIN WARNER SUO  FICHE[44]"
                If ((Address = "7A") And (Keyword1 = "D0") And (Keyword2 = "8F")) Then EcuId = "BOSCH MP7.0  FICHE[47]"
                ' The two "7A" entries differ in Keyword1, so at most one of them can match a
                ' given answer.
                If ((Address = "7A") And (Keyword1 = "B6") And (Keyword2 = "02")) Then EcuId = "BOSCH MOTRONIC 4.4.2 FICHE[47]"
                ' F1 22 13 55 06 19 27 10 Bosch Motronic 4.4.2
            End If

            If (Form2.ComboBox_Entry.Text = "Espace 1") Then
                If ((Address = "01") And (Keyword1 = "F7") And (Keyword2 = "04")) Then EcuId = "TEVES"
                If ((Address = "04") And (Keyword1 = "A7") And (Keyword2 = "52")) Then EcuId = "DAV X56"
                If ((Address = "04") And (Keyword1 = "AD") And (Keyword2 = "07")) Then EcuId = "DAV X56 PH2"
                If ((Address = "29") And (Keyword1 = "DF") And (Keyword2 = "83")) Then EcuId = "CLIM REGULEE X56"
                If ((Address = "52") And (Keyword1 = "8A") And (Keyword2 = "85")) Then EcuId = "SYP X56"
                If ((Address = "2A") And (Keyword1 = "C8") And (Keyword2 = "86")) Then EcuId = "SIEGE MEMO X56"
                If ((Address = "2F") And (Keyword1 = "94") And (Keyword2 = "94")) Then EcuId = "TIR ISO 8"
                If ((Address = "7A") And (Keyword1 = "D0") And (Keyword2 = "8F")) Then EcuId = "BOSCH MP7.0"
            End If


            ' Twingo 1

            ' ABS X42

            ' F1 22 03 55 12 12 38 BOSCH 5.3
            ' F1 22 09 55 91 03 24 EID Connecteur 01

            If (Form2.ComboBox_Entry.Text = "Twingo 1") Then
                If ((Address = "04") And (Keyword1 = "A7") And (Keyword2 = "52")) Then EcuId = "DAV X56"
                If ((Address = "04") And (Keyword1 = "AD") And (Keyword2 = "07")) Then EcuId = "DAV X56 PH2"


                ' Twingo 1 EID Connecteur 03 
                If ((Address = "29") And (Keyword1 = "DF") And (Keyword2 = "83")) Then EcuId = "CLIM REGULEE X56"
                If ((Address = "52") And (Keyword1 = "8A") And (Keyword2 = "85")) Then EcuId = "SYP X56"
                If ((Address = "2A") And (Keyword1 = "C8") And (Keyword2 = "86")) Then EcuId = "SIEGE MEMO X56"
                If ((Address = "2F") And (Keyword1 = "94") And (Keyword2 = "94")) Then EcuId = "TIR ISO 8"

                ' Twingo 1 tells three "7A" units apart by their keywords alone. C1 85 and C2 85
                ' differ only in Keyword1.
                If ((Address = "7A") And (Keyword1 = "C1") And (Keyword2 = "85")) Then EcuId = "MM 06R"
                If ((Address = "7A") And (Keyword1 = "C2") And (Keyword2 = "85")) Then EcuId = "MM 08R"
                If ((Address = "7A") And (Keyword1 = "1C") And (Keyword2 = "86")) Then EcuId = "Safir 2 AE"
                If ((Address = "F1") And (Keyword1 = "C2") And (Keyword2 = "C2")) Then EcuId = "Embr Pilote X06"
            End If

            ' Clio 1 X56

            If (Form2.ComboBox_Entry.Text = "Clio 1") Then
                If ((Address = "04") And (Keyword1 = "A7") And (Keyword2 = "52")) Then EcuId = "DAV X56"
                If ((Address = "04") And (Keyword1 = "AD") And (Keyword2 = "07")) Then EcuId = "DAV X56 PH2"

                ' EID Connecteur 03 Clio 1
                If ((Address = "29") And (Keyword1 = "DF") And (Keyword2 = "83")) Then EcuId = "CLIM REGULEE X56"

                ' EID Connecteur 01 Clio 1
                ' F1 22 04 55 25 1018 12 30
                If ((Address = "52") And (Keyword1 = "8A") And (Keyword2 = "85")) Then EcuId = "SYP X56"
                If ((Address = "2A") And (Keyword1 = "C8") And (Keyword2 = "86")) Then EcuId = "SIEGE MEMO X56"
                If ((Address = "2F") And (Keyword1 = "94") And (Keyword2 = "94")) Then EcuId = "TIR ISO 8"
            End If

            ' Clio 2 X65

            'INJ 7701040A 22 02 55 00443820 BOSCH ME
            'INJ 7701040Y 22 02 55148211   
            'INJ 7701040U 22 02 55502250
            'INJ 7701042Y 22 02 55204150
            ' F1 22 03 5504 11 31  BOSCH 5.3


            If (Form2.ComboBox_Entry.Text = "Clio 2") Then
                ' D0 8F is used for four different addresses here, so the address alone picks the
                ' unit name.
                If ((Address = "04") And (Keyword1 = "D0") And (Keyword2 = "8F")) Then EcuId = "DAE X65"
                If ((Address = "07") And (Keyword1 = "D0") And (Keyword2 = "8F")) Then EcuId = "COSLAD X65"
                If ((Address = "29") And (Keyword1 = "D0") And (Keyword2 = "8F")) Then EcuId = "CLIM BAC"
                If ((Address = "52") And (Keyword1 = "8A") And (Keyword2 = "85")) Then EcuId = "SYP X56"
                If ((Address = "2A") And (Keyword1 = "C8") And (Keyword2 = "86")) Then EcuId = "SIEGE MEMO X56"
                If ((Address = "2F") And (Keyword1 = "94") And (Keyword2 = "94")) Then EcuId = "TIR ISO 8"
                If ((Address = "6E") And (Keyword1 = "D0") And (Keyword2 = "8F")) Then EcuId = "BVR X65"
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

            If (Form2.ComboBox_Entry.Text = "Megane 1") Then
                ' In normal mode, Megane 1 gets no 9600 or 2400 probes, so these pairs are matched
                ' from 10400 answers. In detect-all mode they can also come from 9600.
                If ((Address = "01") And (Keyword1 = "DC") And (Keyword2 = "83")) Then EcuId = "Bosch 5.3  FICHE[53]" ' Megane 1 et 2 RESP 7F
                '"  " F1 15 07 50 12 02 0A 23 Bosch 5.3  
                If ((Address = "04") And (Keyword1 = "A7") And (Keyword2 = "52")) Then EcuId = "DAV X56"
                If ((Address = "04") And (Keyword1 = "AD") And (Keyword2 = "07")) Then EcuId = "DAV X56 PH2"
                If ((Address = "29") And (Keyword1 = "DF") And (Keyword2 = "83")) Then EcuId = "CLIM REGULEE X56"
                If ((Address = "2C") And (Keyword1 = "43") And (Keyword2 = "07")) Then EcuId = "AUTOLIV AC6 PH1  FICHE[49]"
                If ((Address = "33") And (Keyword1 = "E9") And (Keyword2 = "8F")) Then EcuId = "SAGEM"
                If ((Address = "52") And (Keyword1 = "8A") And (Keyword2 = "85")) Then EcuId = "SYP X56"
                If ((Address = "2A") And (Keyword1 = "C8") And (Keyword2 = "86")) Then EcuId = "SIEGE MEMO X56"
                If ((Address = "2F") And (Keyword1 = "94") And (Keyword2 = "94")) Then EcuId = "TIR ISO 8"
                If ((Address = "73") And (Keyword1 = "D0") And (Keyword2 = "8F")) Then EcuId = "Embr Pilote X64"
                If ((Address = "7A") And (Keyword1 = "D0") And (Keyword2 = "8F")) Then EcuId = "SIRIUS 32  FICHE[27]"
                If ((Address = "AE") And (Keyword1 = "49") And (Keyword2 = "86")) Then EcuId = "UCH X64  FICHE[45]"
                'AF3 22 07 55 00 01 00

            End If

            If (SyncField = "0x55") Then
                ' The following lines use Nodes(k) as the node just added, which holds while k
                ' equals the number of top-level nodes added before it. Each answer with a sync
                ' field adds its own node. An address that answers at both 9600 and 10400
                ' therefore appears twice, and it also gets two grid rows.
                Form2.TreeView_ECU_List.Nodes.Add("Address: " & Address)
                Form2.TreeView_ECU_List.Nodes(k).Nodes.Add("Function: " & Result)
                Form2.TreeView_ECU_List.Nodes(k).Nodes.Add("Baudrate: " & Str(BAUDRATE))
                Form2.TreeView_ECU_List.Nodes(k).Nodes.Add("Keyword1: " & Keyword1)
                Form2.TreeView_ECU_List.Nodes(k).Nodes.Add("Keyword2: " & Keyword2)
                Form2.TreeView_ECU_List.Nodes(k).Nodes.Add("ECU id: " & EcuId)
                k = k + 1

                ' These lines only ever set checkboxes to Checked and never clear one. Several
                ' addresses share a box: "2F", "31" and "B0" all tick CheckBox_IR; "08", "26" and
                ' "AE" tick CheckBox_UCH; "73" and "F1" tick CheckBox_Clutch. "0B", "0F", "10",
                ' "1C", "3A" and "58" get a tree node but no tick.
                If (Address = "01") Then Form2.CheckBox_ABS.CheckState = CheckState.Checked
                If (Address = "02") Then Form2.CheckBox_SUS.CheckState = CheckState.Checked
                If (Address = "04") Then Form2.CheckBox_DAV.CheckState = CheckState.Checked
                If (Address = "07") Then Form2.CheckBox_Light.CheckState = CheckState.Checked
                If (Address = "08") Then Form2.CheckBox_UCH.CheckState = CheckState.Checked
                If (Address = "0D") Then Form2.CheckBox_PARK.CheckState = CheckState.Checked
                If (Address = "0E") Then Form2.CheckBox_Sonar.CheckState = CheckState.Checked
                If (Address = "13") Then Form2.CheckBox_Audio.CheckState = CheckState.Checked
                If (Address = "1A") Then Form2.CheckBox_Heater.CheckState = CheckState.Checked
                If (Address = "26") Then Form2.CheckBox_UCH.CheckState = CheckState.Checked
                If (Address = "29") Then Form2.CheckBox_Aircon.CheckState = CheckState.Checked
                If (Address = "2A") Then Form2.CheckBox_Seats.CheckState = CheckState.Checked
                If (Address = "2C") Then Form2.CheckBox_Airbag.CheckState = CheckState.Checked
                If (Address = "2F") Then Form2.CheckBox_IR.CheckState = CheckState.Checked
                If (Address = "31") Then Form2.CheckBox_IR.CheckState = CheckState.Checked
                If (Address = "32") Then Form2.CheckBox_Charger.CheckState = CheckState.Checked
                If (Address = "33") Then Form2.CheckBox_Tacho.CheckState = CheckState.Checked
                If (Address = "37") Then Form2.CheckBox_EVE.CheckState = CheckState.Checked
                If (Address = "38") Then Form2.CheckBox_Alarm.CheckState = CheckState.Checked
                If (Address = "51") Then Form2.CheckBox_Panel.CheckState = CheckState.Checked
                If (Address = "52") Then Form2.CheckBox_Voice.CheckState = CheckState.Checked
                If (Address = "6E") Then Form2.CheckBox_BVA.CheckState = CheckState.Checked
                If (Address = "73") Then Form2.CheckBox_Clutch.CheckState = CheckState.Checked
                If (Address = "79") Then Form2.CheckBox_GPL.CheckState = CheckState.Checked
                If (Address = "7A") Then Form2.CheckBox_Engine.CheckState = CheckState.Checked
                If (Address = "AB") Then Form2.CheckBox_VIT.CheckState = CheckState.Checked
                If (Address = "AE") Then Form2.CheckBox_UCH.CheckState = CheckState.Checked
                If (Address = "B0") Then Form2.CheckBox_IR.CheckState = CheckState.Checked
                If (Address = "F1") Then Form2.CheckBox_Clutch.CheckState = CheckState.Checked
            End If
        End If

        ' This runs at the end of every call, whether or not anything answered. FT_Purge with both
        ' flags clears the D2XX device's receive and transmit buffers, so bytes left from this
        ' address do not reach the next init.
        write_trame("023F41")
        FT_Status = FT_Purge(FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)
    End Sub
End Module
