''' <summary>
''' Neither sub keeps state of its own. Both read and write Form2's controls through Form2 as
''' written, so they act on whatever that form instance currently shows. Car_Select only sets
''' the mask and VIN start. chassis() must be called separately once the full code is typed.
''' </summary>
Module Entry


    ''' <summary>
    ''' Puts a chassis mask for the chosen model into TextBox_Chassis, then rebuilds TextBox_VIN
    ''' as VF1 followed by the chassis text. For example, R19 gives -53- and a VIN start of
    ''' VF1-53-, and R18 gives 134- and VF1134-. The VIN line runs after all the model tests, so
    ''' it always uses the mask just written. If it ran earlier, it would show the previous
    ''' model's mask. A model name with no branch here, such as FUEGO, Alpine or any Espace,
    ''' leaves the chassis box as it was. The VIN is still rewritten from that old text. Each
    ''' test compares the whole combo string, so extra spaces or different spelling match
    ''' nothing.
    ''' </summary>
    Public Sub Car_Select()
        ' R5, Express, R9, R11, R20, R21, R25 and R30 all get the same mask, -48-. The mask
        ' alone does not tell these models apart, so chassis() tests the combo text as well as
        ' the code.
        If Form2.ComboBox_Entry.Text = "R5" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "-48-"

        End If

        ' Express has a mask here but no block in chassis(). For Express the engine and fuel
        ' boxes are never updated.
        If Form2.ComboBox_Entry.Text = "Express" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "-48-"

        End If

        If Form2.ComboBox_Entry.Text = "R9" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "-48-"

        End If

        If Form2.ComboBox_Entry.Text = "R11" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "-48-"

        End If

        ' R18 is the only mask that starts with a digit. The resulting VIN start is VF1134-.
        ' The R18 codes in chassis() (R1340 and so on) are five characters, one more than this
        ' mask.
        If Form2.ComboBox_Entry.Text = "R18" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "134-"

        End If

        ' The R19 codes in chassis() all have 53 in their second and third places, for example
        ' C530, B53K and L53W.
        If Form2.ComboBox_Entry.Text = "R19" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "-53-"

        End If

        If Form2.ComboBox_Entry.Text = "R20" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "-48-"

        End If

        If Form2.ComboBox_Entry.Text = "R21" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "-48-"

        End If

        If Form2.ComboBox_Entry.Text = "R25" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "-48-"

        End If

        If Form2.ComboBox_Entry.Text = "R30" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "-48-"

        End If

        ' Twingo 1, Clio 1 and Megane 1 share the mask -A--. Only Megane 1 has a block in
        ' chassis(). For the other two, the engine and fuel boxes keep their earlier contents.
        If Form2.ComboBox_Entry.Text = "Twingo 1" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "-A--"

        End If

        If Form2.ComboBox_Entry.Text = "Clio 1" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "-A--"

        End If
        If Form2.ComboBox_Entry.Text = "Megane 1" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "-A--"

        End If

        ' The Laguna 1 codes in chassis(), B560 to B56Z, all carry the 56 shown in this mask.
        If Form2.ComboBox_Entry.Text = "Laguna 1" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "-56-"

        End If

        ' This mask fixes its first three characters, B54. Every Safrane code in chassis()
        ' starts with that prefix, from B541 to B54N.
        If Form2.ComboBox_Entry.Text = "Safrane" Then
            'pozicioniranje chassisa na VIN
            Form2.TextBox_Chassis.Text = "B54-"
        End If

        'OVDJE SE POKRECE VIN PROGRAM
        Form2.TextBox_VIN.Text = "VF1" & Form2.TextBox_Chassis.Text

    End Sub

    ''' <summary>
    ''' Looks up the engine and the fuel or injection variant from two inputs: the model in
    ''' ComboBox_Entry and the exact text in TextBox_Chassis. Results go to TextBox_ENGINEXR25
    ''' and TextBox_FENIXXR25. Every test is a separate If rather than ElseIf, so all model
    ''' blocks are evaluated on each call. Within one model the chassis codes are distinct, so
    ''' at most one inner branch writes. When nothing matches, both boxes keep what they held
    ''' before and are never cleared, so an earlier result stays on screen after an unknown code
    ''' is entered. None of the masks that Car_Select writes (-48-, -53-, -A-- and so on) equals
    ''' any code tested here. So this sub changes nothing until a full code has been typed over
    ''' the mask.
    ''' </summary>
    Public Sub chassis()
        If Form2.ComboBox_Entry.Text = "R5" Then

            If Form2.TextBox_Chassis.Text = "B400" Then
                'odredjivanje engine u textbox5 i odredjivanje painta u textbox1
                'C1C - TU4
                'Fenix 5-3A 

                Form2.TextBox_ENGINEXR25.Text = "C1C"
                Form2.TextBox_FENIXXR25.Text = "CARB"


            End If

            If Form2.TextBox_Chassis.Text = "B401" Then

                Form2.TextBox_ENGINEXR25.Text = "C1E"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'TX9 1360
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "B402" Then

                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C1J - TU52
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "B403" Then

                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2J - TU52
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "B404" Then

                Form2.TextBox_ENGINEXR25.Text = "F8M"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'DIESEL

            End If

            If Form2.TextBox_Chassis.Text = "B407" Then

                Form2.TextBox_ENGINEXR25.Text = "C3J"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'C3J - NFZ
                'Fenix 5 - 3A

            End If

            If Form2.TextBox_Chassis.Text = "B408" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'F3N EMEA - TVO
                'Fenix 5 - 3A

            End If

            ' From here the fourth character is a letter (B40F, B40G, B40J, B40K). Each code
            ' is a separate exact string, so no range between B408 and B40F is implied.
            If Form2.TextBox_Chassis.Text = "B40F" Then

                Form2.TextBox_ENGINEXR25.Text = "C1G"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C1G - MIH
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "B40G" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N EMEA - ECO
                'Fenix 5 - CARB

            End If

            ' Same pair as B403. Different codes often share a result, but each code still
            ' needs its own branch because matching is exact.
            If Form2.TextBox_Chassis.Text = "B40J" Then

                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2J - TU54
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "B40K" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N EMEA - ECO
                'Fenix 5 - CARB

            End If

        End If
        '--------------R9---------------------------------------------
        If Form2.ComboBox_Entry.Text = "R9" Then

            ' For every last character, the R9 codes L421 to L42S give the same engine and
            ' fuel pair as the R11 codes C371 to C37S below. The two tables are separate
            ' copies, and changing one leaves the other as it was.
            If Form2.TextBox_Chassis.Text = "L421" Then

                Form2.TextBox_ENGINEXR25.Text = "C1E"
                'C1E - NFU7
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L422" Then

                Form2.TextBox_ENGINEXR25.Text = "C1J"
                'C1J - NFZ
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L423" Then

                Form2.TextBox_ENGINEXR25.Text = "C2J"
                'C2J - NFU7 
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L424" Then

                Form2.TextBox_ENGINEXR25.Text = "F8M"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'DIESEL

            End If

            If Form2.TextBox_Chassis.Text = "L425" Then

                Form2.TextBox_ENGINEXR25.Text = "C1J"
                'C1J - NFZ
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L426" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                'F2N EMEA - ECO
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L42A" Then

                Form2.TextBox_ENGINEXR25.Text = "C3J"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'C3J - NFZ 
                'Fenix 5 - 3A

            End If

            If Form2.TextBox_Chassis.Text = "L42C" Then

                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2J - NFU7
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L42D" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N EMEA - ECO
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L42E" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'F3N EMEA - TVO
                'Fenix 5 - 3A

            End If

            If Form2.TextBox_Chassis.Text = "L42F" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'F3N EMEA - TVO
                'Fenix 5 - 3A

            End If

            If Form2.TextBox_Chassis.Text = "L42L" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N EMEA - ECO
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L42R" Then

                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2J - NFU7
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L42S" Then

                Form2.TextBox_ENGINEXR25.Text = "C1G"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C1G - MIH
                'Fenix 5 - CARB

            End If

        End If

        '---------------R11--------------------------------------------
        If Form2.ComboBox_Entry.Text = "R11" Then

            ' Entry for entry, this table gives the same pairs as the R9 table above, with C37
            ' in place of L42.
            If Form2.TextBox_Chassis.Text = "C371" Then

                Form2.TextBox_ENGINEXR25.Text = "C1E"
                'C1E - NFU7
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C372" Then

                Form2.TextBox_ENGINEXR25.Text = "C1J"
                'C1J - NFZ
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C373" Then

                Form2.TextBox_ENGINEXR25.Text = "C2J"
                'C2J - NFU7 
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C374" Then

                Form2.TextBox_ENGINEXR25.Text = "F8M"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'DIESEL

            End If

            If Form2.TextBox_Chassis.Text = "C375" Then

                Form2.TextBox_ENGINEXR25.Text = "C1J"
                'C1J - NFZ
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C376" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                'F2N EMEA - ECO
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C37A" Then

                Form2.TextBox_ENGINEXR25.Text = "C3J"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'C3J - NFZ 
                'Fenix 5 - 3A

            End If

            If Form2.TextBox_Chassis.Text = "C37C" Then

                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2J - NFU7
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C37D" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N EMEA - ECO
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C37E" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'F3N EMEA - TVO
                'Fenix 5 - 3A

            End If

            If Form2.TextBox_Chassis.Text = "C37F" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'F3N EMEA - TVO
                'Fenix 5 - 3A

            End If

            If Form2.TextBox_Chassis.Text = "C37L" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N EMEA - ECO
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C37R" Then

                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2J - NFU7
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C37S" Then

                Form2.TextBox_ENGINEXR25.Text = "C1G"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C1G - MIH
                'Fenix 5 - CARB

            End If

        End If


        '------------R18----------------------------------------------------
        If Form2.ComboBox_Entry.Text = "R18" Then

            ' R18 codes are five characters long and come in two runs, R134x and R135x. Both
            ' runs give the same pair for the same last digit, for example R1341 and R1351
            ' both give A2M and CARB. No code ends in 7, 8 or 9.
            If Form2.TextBox_Chassis.Text = "R1340" Then

                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C1J - TU52
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "R1341" Then

                Form2.TextBox_ENGINEXR25.Text = "A2M"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'A2M - D7F
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "R1342" Then

                Form2.TextBox_ENGINEXR25.Text = "A6M"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'A6M - F7P
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "R1343" Then

                Form2.TextBox_ENGINEXR25.Text = "J6R"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'J6R - W8
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "R1344" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If

            If Form2.TextBox_Chassis.Text = "R1345" Then

                Form2.TextBox_ENGINEXR25.Text = "A5L"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'A5L - F3R
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "R1346" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If

            If Form2.TextBox_Chassis.Text = "R1350" Then

                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C1J - TU52
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "R1351" Then

                Form2.TextBox_ENGINEXR25.Text = "A2M"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'A2M - D7F
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "R1352" Then

                Form2.TextBox_ENGINEXR25.Text = "A6M"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'A6M - D7F
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "R1353" Then

                Form2.TextBox_ENGINEXR25.Text = "J6R"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'J6R - W8
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "R1354" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If

            If Form2.TextBox_Chassis.Text = "R1355" Then

                Form2.TextBox_ENGINEXR25.Text = "A5L"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'A5L - F3R
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "R1356" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If

        End If
        'R18---------------------------------------------------------------

        'R19----------------------------------------------------------------
        If Form2.ComboBox_Entry.Text = "R19" Then

            ' R19 accepts three prefixes, C53, B53 and L53. For the same last character all
            ' three runs write the same pair, for example C532, B532 and L532 all give C3J and
            ' 3B. An edit to one run does not carry over to the other two. No code ending in 4
            ' exists in any of the three runs.
            If Form2.TextBox_Chassis.Text = "C530" Then

                Form2.TextBox_ENGINEXR25.Text = "C1G"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C1G - MIH
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C531" Then

                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C1J - NFZ
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C532" Then

                ' C3J gets 3B in R19, while the R5, R9 and R11 tables give C3J the value 3A.
                ' The variant depends on the model as well as the engine, which is why the
                ' lookup is keyed on both.
                Form2.TextBox_ENGINEXR25.Text = "C3J"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'C3J - NFZ
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "C533" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F3N EMEA - TVO
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "C535" Then

                Form2.TextBox_ENGINEXR25.Text = "E7J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'E7J - NFU
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C536" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N EMEA - ECO
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C537" Then

                Form2.TextBox_ENGINEXR25.Text = "E6J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'E6J - NFU
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C53A" Then

                Form2.TextBox_ENGINEXR25.Text = "E7J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'E7J - NFU
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C53B" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F3N EMEA - TVO
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "C53E" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N EMEA - ECO
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C53F" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F3N EMEA - TVO
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "C53G" Then

                Form2.TextBox_ENGINEXR25.Text = "E6J"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'E6J - NFU
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "C53K" Then

                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F8Q EMEA - HF8
                'Fenix 5 - 3B

            End If

            ' The engine box gets the literal text F--, not a complete engine code.
            If Form2.TextBox_Chassis.Text = "C53L" Then

                Form2.TextBox_ENGINEXR25.Text = "F--"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'DIESEL

            End If

            If Form2.TextBox_Chassis.Text = "C53M" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F2N EMEA - ECO
                'Fenix5

            End If

            If Form2.TextBox_Chassis.Text = "C53P" Then

                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2J - NFU7
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "C53T" Then

                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F8Q EMEA - HF8
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "C53W" Then

                Form2.TextBox_ENGINEXR25.Text = "E7F"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'E7F - NFU86
                'Fenix5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "B530" Then

                Form2.TextBox_ENGINEXR25.Text = "C1G"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C1G - MIH
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "B531" Then

                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C1J - NFZ
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "B532" Then

                Form2.TextBox_ENGINEXR25.Text = "C3J"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'C3J - NFZ
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "B533" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F3N EMEA - TVO
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "B535" Then

                Form2.TextBox_ENGINEXR25.Text = "E7J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'E7J - NFU
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "B536" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N EMEA - ECO
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "B537" Then

                Form2.TextBox_ENGINEXR25.Text = "E6J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'E6J - NFU
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "B53A" Then

                Form2.TextBox_ENGINEXR25.Text = "E7J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'E7J - NFU
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "B53B" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F3N EMEA - TVO
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "B53E" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N EMEA - ECO
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "B53F" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F3N EMEA - TVO
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "B53G" Then

                Form2.TextBox_ENGINEXR25.Text = "E6J"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'E6J - NFU
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "B53K" Then

                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F8Q EMEA - HF8
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "B53L" Then

                Form2.TextBox_ENGINEXR25.Text = "F--"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'DIESEL

            End If

            If Form2.TextBox_Chassis.Text = "B53M" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F2N EMEA - ECO
                'Fenix5

            End If

            If Form2.TextBox_Chassis.Text = "B53P" Then

                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2J - NFU7
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "B53T" Then

                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F8Q EMEA - HF8
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "B53W" Then

                Form2.TextBox_ENGINEXR25.Text = "E7F"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'E7F - NFU86
                'Fenix5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "L530" Then

                Form2.TextBox_ENGINEXR25.Text = "C1G"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C1G - MIH
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L531" Then

                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C1J - NFZ
                'Fenix5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L532" Then

                Form2.TextBox_ENGINEXR25.Text = "C3J"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'C3J - NFZ
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "L533" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F3N EMEA - TVO
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "L535" Then

                Form2.TextBox_ENGINEXR25.Text = "E7J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'E7J - NFU
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L536" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N EMEA - ECO
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L537" Then

                Form2.TextBox_ENGINEXR25.Text = "E6J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'E6J - NFU
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L53A" Then

                Form2.TextBox_ENGINEXR25.Text = "E7J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'E7J - NFU
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L53B" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F3N EMEA - TVO
                'Fenix5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "L53E" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N EMEA - ECO
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L53F" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F3N EMEA - TVO
                'Fenix5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "L53G" Then

                Form2.TextBox_ENGINEXR25.Text = "E6J"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'E6J - NFU
                'Fenix5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "L53K" Then

                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F8Q EMEA - HF8
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "L53L" Then

                Form2.TextBox_ENGINEXR25.Text = "F--"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'DIESEL

            End If

            If Form2.TextBox_Chassis.Text = "L53M" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F2N EMEA - ECO
                'Fenix5

            End If

            If Form2.TextBox_Chassis.Text = "L53P" Then

                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2J - NFU7
                'Fenix 5 - CARB

            End If

            If Form2.TextBox_Chassis.Text = "L53T" Then

                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F8Q EMEA - HF8
                'Fenix 5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "L53W" Then

                Form2.TextBox_ENGINEXR25.Text = "E7F"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'E7F - NFU86
                'Fenix5 - 3B

            End If

        End If
        'R19---------------------------------------------------------------

        'FUEGO-------------------------------------------------------------
        If Form2.ComboBox_Entry.Text = "FUEGO" Then

            '*****************************************************R136G
            If Form2.TextBox_Chassis.Text = "R1360" Then

                ' This block runs only when the combo text reads FUEGO in capitals. Car_Select
                ' has no FUEGO branch, so the chassis box and VIN start still hold the
                ' previous model's mask when it is picked.
                Form2.TextBox_ENGINEXR25.Text = "847"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2S - NFU6 
                'Fenix5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "R1361" Then

                Form2.TextBox_ENGINEXR25.Text = "A2M"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'A2M - D7F 
                'Fenix5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "R1362" Then

                Form2.TextBox_ENGINEXR25.Text = "A6M"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'A6M - D7F 
                'Fenix5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "R1363" Then

                Form2.TextBox_ENGINEXR25.Text = "J6R"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'J6R - W8
                'Fenix5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "R1365" Then

                Form2.TextBox_ENGINEXR25.Text = "A5L"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'A5L - +F3R
                'Fenix5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "R1366" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "R1368" Then

                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'J7R-NGH 1,2V8D 113kW AEC3m
                'Fenix3- CARB

            End If
            ' The fifth character can also be a letter, as in R136A and R136B.
            If Form2.TextBox_Chassis.Text = "R136A" Then

                Form2.TextBox_ENGINEXR25.Text = "A7L"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'A7L-NGH 2.0 16V 107Ch 
                'Fenix2-CARB

            End If
            If Form2.TextBox_Chassis.Text = "R136B" Then

                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'J7T - NGH 1.9V8D 88kW AEC3m
                'Fenix3 - CARB

            End If

        End If
        'FUEGO-------------------------------------------------------------

        'R20---------------------------------------------------------------
        If Form2.ComboBox_Entry.Text = "R20" Then

            ' R1270 also appears under R30 with the same pair. The model test decides which
            ' block applies, and editing one copy leaves the other unchanged.
            If Form2.TextBox_Chassis.Text = "R1270" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "R1271" Then

                ' Some engine entries in R20, R30 and FUEGO are three-digit strings (843, 829,
                ' 847, 112, 144, 140) rather than letter-digit-letter codes. The box takes
                ' them as plain text.
                Form2.TextBox_ENGINEXR25.Text = "843"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2S - NFU6
                'Fenix5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "R1272" Then

                Form2.TextBox_ENGINEXR25.Text = "829"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C415 - NFZ 2,0 8V
                'Fenix5 - CARB

            End If
            ' The engine text 829 is the same as for R1272 and R1277, but the fuel value here
            ' is DIESEL. The fuel box is not derived from the engine text, so each branch must
            ' set it itself.
            If Form2.TextBox_Chassis.Text = "R1276" Then

                Form2.TextBox_ENGINEXR25.Text = "829"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'C415 - NFZ 2,0 8V
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "R1277" Then

                Form2.TextBox_ENGINEXR25.Text = "829"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C415 - NFZ 2,0 8V
                'Fenix5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "R1279" Then

                'J6T - NGH 1.6 16 V 107Ch 
                Form2.TextBox_ENGINEXR25.Text = "J6T"
                'Fenix2 - CARB
                Form2.TextBox_FENIXXR25.Text = "CARB"

            End If

        End If
        'R20---------------------------------------------------------------

        'R30---------------------------------------------------------------
        If Form2.ComboBox_Entry.Text = "R30" Then

            ' Same code and same pair as R1270 under R20. Only the model test separates them.
            If Form2.TextBox_Chassis.Text = "R1270" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                'J8S - S8U
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "R1273" Then

                Form2.TextBox_ENGINEXR25.Text = "112"
                'C3S16 - NFZ 
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'Fenix5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "R1274" Then

                ' The engine box gets the literal --- while the fuel box is still set to CARB.
                Form2.TextBox_ENGINEXR25.Text = "---"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'Fenix5

            End If
            If Form2.TextBox_Chassis.Text = "R1275" Then

                Form2.TextBox_ENGINEXR25.Text = "144"
                'X03 - NFZ 2,0T89ch 1,9DJD AEC3
                Form2.TextBox_FENIXXR25.Text = "CARB"

            End If
            If Form2.TextBox_Chassis.Text = "R1278" Then

                Form2.TextBox_ENGINEXR25.Text = "140"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C300 - NFZ 2,0 8V CARB J OBD E2
                'Fenix5 - CARB

            End If

        End If
        'R30---------------------------------------------------------------

        'Alpine------------------------------------------------------------
        If Form2.ComboBox_Entry.Text = "Alpine" Then

            ' Alpine has no branch in Car_Select, so no mask is filled in for it. D500 to D503
            ' must be typed in full to match.
            If Form2.TextBox_Chassis.Text = "D500" Then

                Form2.TextBox_ENGINEXR25.Text = "Z6W"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Z6W - XAJ 1,6 16V 4x4 113kW JC031 DANGEL GT1
                'Fenix5 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "D501" Then

                Form2.TextBox_ENGINEXR25.Text = "Z7W"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Z7W-XAJ GT2 (1,8 Turbo 16V 4x4 147 ch EDC ESP) 
                'Fenix5 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "D502" Then

                Form2.TextBox_ENGINEXR25.Text = "Z7U"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Z7U - XAJ GT1.8 TURBO 16v 147ch
                'Fenix5 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "D503" Then

                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Z7X - XAJ 2,0T 16V A4 172ch EDC ESP GT2 M4
                'Fenix5 - 3A

            End If

        End If
        'Alpine------------------------------------------------------------

        'R21---------------------------------------------------------------
        If Form2.ComboBox_Entry.Text = "R21" Then

            ' R21 takes two prefixes, B48 and L48, but unlike R19 the runs do not always
            ' agree. B48H writes DIESEL where L48H writes 3B for the same F8Q. B48J writes
            ' CARB where L48J writes 3B for the same F2R. Each code has to be checked on its
            ' own.
            If Form2.TextBox_Chassis.Text = "B480" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "B481" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N EMEA - ECO 
                'Fenix 5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "B482" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N - U4UG1 1,4 Turbo on HDI 4x4 88 ch CADA
                'Fenix5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "B483" Then

                Form2.TextBox_ENGINEXR25.Text = "J7R"
                'J7R NGH 1.9V8D 88kW AEC3m
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F--NGH 2,0t 120 kW (trebalo bi J7R-NGH 1.9V8D 88kW AEC3m)
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B484" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "B486" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "B487" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "B488" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "B48A" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"

            End If
            If Form2.TextBox_Chassis.Text = "B48C" Then

                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'J7R-NGH 1.9V8D 88kW AEC3m
                'Fenix 5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B48D" Then

                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2J - NFU7.
                'Fenix5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "B48E" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F3N EMEA - TVO
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B48F" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F3N EMEA - TVO
                'Fenix5 - 3B

            End If
            ' DIESEL here, while L48H below writes 3B for the same F8Q engine.
            If Form2.TextBox_Chassis.Text = "B48H" Then

                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'F8Q EMEA - HF8
                'DIESEL

            End If
            ' The last character is the letter I, kept apart from B481 with the digit one.
            ' This branch sets the engine box to the literal --- and clears the fuel box.
            If Form2.TextBox_Chassis.Text = "B48I" Then

                Form2.TextBox_ENGINEXR25.Text = "---"
                Form2.TextBox_FENIXXR25.Text = ""
                'F6R - SGH 2,0 8v
                'Fenix5

            End If
            If Form2.TextBox_Chassis.Text = "B48J" Then

                Form2.TextBox_ENGINEXR25.Text = "F2R"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2R EMEA - LSU
                'Fenix5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "B48K" Then

                'Megane - D7F720, SDV150 SCAG Fenix 2 - CARB na 091007

                'J7T - NGH 1.9V8D 88kW AEC3m
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Fenix 5 - 3B

            End If
            ' The last character is the letter O, not the digit zero. B480 near the top of
            ' this block is a different code with a different result, so the two must not be
            ' retyped or merged. This branch writes the literal --- to the engine box.
            ' The fuel box is cleared.
            If Form2.TextBox_Chassis.Text = "B48O" Then

                Form2.TextBox_ENGINEXR25.Text = "---"
                Form2.TextBox_FENIXXR25.Text = ""
                'D7F - SCAG
                'Fenix5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "B48P" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S  - S8U OK
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "B48R" Then

                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'J7R-NGH 1.9V8D 88kW AEC3m
                'Fenix 5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B48U" Then

                Form2.TextBox_ENGINEXR25.Text = "C2L"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2L-HDI (1.2Turbo 75ch)
                'Fenix5 - CARB

            End If
            ' Writes the literal --- to the engine box and clears the fuel box.
            If Form2.TextBox_Chassis.Text = "B48W" Then

                'D7X-SCAG Fenix1 na 170707

                Form2.TextBox_ENGINEXR25.Text = "---"
                Form2.TextBox_FENIXXR25.Text = ""
                'D7X - SCAG - ES9J4 FENIX 2
                'Fenix5

            End If
            If Form2.TextBox_Chassis.Text = "B48Y" Then

                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'J7R-NGH 1.9V8D 88kW AEC3m
                'Fenix5 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "L480" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "L481" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N EMEA - ECO
                'Fenix 5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "L482" Then

                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'F2N - U4UG1 1,4 Turbo on HDI 4x4 88 ch CADA
                'Fenix5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "L483" Then

                Form2.TextBox_ENGINEXR25.Text = "J7R"
                'J7R NGH 1.9V8D 88kW AEC3m
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F--NGH 2,0t 120 kW (trebalo bi J7R-NGH 1.9V8D 88kW AEC3m)
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "L484" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "L486" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "L487" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "L488" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "L48A" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "L48C" Then

                Form2.TextBox_ENGINEXR25.Text = "J7R"
                'J7R-NGH 1.9V8D 88kW AEC3m
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "L48D" Then

                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2J - NFU7.
                'Fenix5 - CARB

            End If
            If Form2.TextBox_Chassis.Text = "L48E" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F3N EMEA - TVO
                'Fenix5 - 3B
            End If

            If Form2.TextBox_Chassis.Text = "L48F" Then

                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F3N EMEA - TVO
                'Fenix5 - 3B

            End If
            ' 3B here, while B48H above writes DIESEL for the same engine.
            If Form2.TextBox_Chassis.Text = "L48H" Then

                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                'F8Q EMEA - HF8
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

            If Form2.TextBox_Chassis.Text = "L48I" Then

                'f6r - 1,9 dTi(61)
                Form2.TextBox_ENGINEXR25.Text = "---"
                Form2.TextBox_FENIXXR25.Text = ""

            End If
            ' The fuel value here is 3B, while B48J writes CARB for the same F2R engine.
            If Form2.TextBox_Chassis.Text = "L48J" Then

                'K9k 702 - sa masinom 481 F2N na 280807 
                Form2.TextBox_ENGINEXR25.Text = "F2R"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'F2R EMEA - LSU
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "L48K" Then

                Form2.TextBox_ENGINEXR25.Text = "J7T"
                'J7T - NGH 1.9V8D 88kW AEC3m
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            ' The last character is the letter O. L480 is a separate code that writes J8S and
            ' DIESEL. The engine box gets --- here and the fuel box is cleared.
            If Form2.TextBox_Chassis.Text = "L48O" Then

                Form2.TextBox_ENGINEXR25.Text = "---"
                Form2.TextBox_FENIXXR25.Text = ""
                'D7F - SCAG
                'Fenix3

            End If
            If Form2.TextBox_Chassis.Text = "L48P" Then

                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U
                'DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "L48R" Then

                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'J7R-NGH 1.9V8D 88kW AEC3m
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "L48U" Then

                Form2.TextBox_ENGINEXR25.Text = "C2L"
                Form2.TextBox_FENIXXR25.Text = "CARB"
                'C2L-HDI (1.2Turbo 75ch)
                'Fenix5 - CARB

            End If
            ' The engine box is written with the literal --- and the fuel box is cleared.
            If Form2.TextBox_Chassis.Text = "L48W" Then

                Form2.TextBox_ENGINEXR25.Text = "---"
                Form2.TextBox_FENIXXR25.Text = ""

            End If
            If Form2.TextBox_Chassis.Text = "L48Y" Then

                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'J7R-NGH 1.9V8D 88kW AEC3m
                'Fenix5 - 3B

            End If

        End If
        'R21---------------------------------------------------------------

        'R25---------------------------------------------------------------
        If Form2.ComboBox_Entry.Text = "R25" Then

            If Form2.TextBox_Chassis.Text = "B290" Then

                'J8S 2.0DCI - S8U
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                ' The fuel text here is Diesel in mixed case, while the other models write
                ' DIESEL. Under the default binary string comparison the two are different
                ' values.
                Form2.TextBox_FENIXXR25.Text = "Diesel"
                'Fenix2 - Diesel

            End If
            If Form2.TextBox_Chassis.Text = "B292" Then

                Form2.TextBox_ENGINEXR25.Text = "J7R"
                'J7-NGH 1.9V8D 120Ch Turbo DCI Automatique 5 vitesses
                Form2.TextBox_FENIXXR25.Text = "3A"
                'J7R-NGH 1.9V8D 88kW AEC3m
                'Fenix2 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "B293" Then

                'Z7W-XAJ GT2 (1,8 Turbo 16V 4x4 147 ch EDC ESP)
                Form2.TextBox_ENGINEXR25.Text = "Z7W"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Fenix2 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "B294" Then

                'J7R - NGH 1.9V8D 120Ch Turbo DCI Automatique 5 vitesses.
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Fenix2 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "B295" Then

                'Z7U - XAJGT1.8TURBO16v147ch
                Form2.TextBox_ENGINEXR25.Text = "Z7U"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Fenix2 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "B296" Then

                'J8S - S8U CARB US2008 DFY - 2,0 8V 150Ch Turbo DCI
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                ' Mixed-case Diesel again, as for B290.
                Form2.TextBox_FENIXXR25.Text = "Diesel"
                'Fenix2 - Diesel

            End If
            If Form2.TextBox_Chassis.Text = "B297" Then

                'J6R_NFX_NFX20 OK
                Form2.TextBox_ENGINEXR25.Text = "J6R"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Fenix2 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "B298" Then

                'Z7V-XAJ GT2 (1,8 Turbo 16V 147Ch EDC ESP)
                Form2.TextBox_ENGINEXR25.Text = "Z7V"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Fenix2 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "B29A" Then

                'Z7W-XAJ GT2 (1,8 Turbo 16V 4x4 147 ch EDC ESP)
                Form2.TextBox_ENGINEXR25.Text = "Z7W"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Fenix 2 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "B29B" Then

                'J7T-NGHV56 NFX20 91 KW 3,4-71Z
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Fenix2 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "B29E" Then

                'J7T-NGHV56 NFX20 91 KW 3,4-71Z
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Fenix2 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "B29F" Then

                'Z7W-XAJ GT2 (1,8 Turbo 16V 4x4 147 ch EDC ESP)
                Form2.TextBox_ENGINEXR25.Text = "Z7W"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Fenix2 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "B29G" Then

                'Z7U-XAJ GT1 1.8 16V Turbo 147ch
                Form2.TextBox_ENGINEXR25.Text = "Z7U"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Fenix2 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "B29H" Then

                'J7R-NGH 1.9V8D 88kW AEC3m
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3A"
                'Fenix2 - 3A

            End If
            If Form2.TextBox_Chassis.Text = "B29W" Then

                'J8S - S8U CARB US2008 DFY - 2,0 8V 150Ch Turbo DCI
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                ' Mixed-case Diesel, matching the other R25 diesel codes but not the rest of
                ' the file.
                Form2.TextBox_FENIXXR25.Text = "Diesel"
                'Fenix2 - Diesel

            End If

        End If
        'R25--------------------------------------------------------------

        'Laguna------------------------------------------------------------
        If Form2.ComboBox_Entry.Text = "Laguna 1" Then

            ' Laguna 1 mixes fuel values. B561, B568 and B56V write OBD, the diesel codes
            ' write DIESEL, and the rest write 3B.
            If Form2.TextBox_Chassis.Text = "B560" Then

                'F3P EMEA - V91
                'Fenix5 - 3B
                Form2.TextBox_ENGINEXR25.Text = "F3P"
                Form2.TextBox_FENIXXR25.Text = "3B"

            End If
            If Form2.TextBox_Chassis.Text = "B561" Then

                'K4M EMEA - 11T
                Form2.TextBox_ENGINEXR25.Text = "K4M"
                'Fenix5 - OBD
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            If Form2.TextBox_Chassis.Text = "B562" Then

                Form2.TextBox_ENGINEXR25.Text = "G8T"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'G8T - WUSDJ/FAP - Fenix5-DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "B563" Then

                'F4P...
                Form2.TextBox_ENGINEXR25.Text = "F4P"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B564" Then

                'F4P...
                Form2.TextBox_ENGINEXR25.Text = "F4P"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B565" Then
                'Z7X-G 2,0T 16V A4 172ch EDC ESP GT2 M4..
                'Fenix5 - 3B
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"

            End If
            If Form2.TextBox_Chassis.Text = "B566" Then

                Form2.TextBox_ENGINEXR25.Text = "G8T"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'G8T - WUSDJ/FAP - Fenix5-DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "B568" Then

                Form2.TextBox_ENGINEXR25.Text = "K4M"
                Form2.TextBox_FENIXXR25.Text = "OBD"
                'K4M EMEA - 11T

            End If
            If Form2.TextBox_Chassis.Text = "B569" Then

                Form2.TextBox_ENGINEXR25.Text = "G8T"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'G8T - WUSDJ/FAP - Fenix5-DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "B56A" Then

                'F3P EMEA - V91
                'Fenix5 - 3B
                Form2.TextBox_ENGINEXR25.Text = "F3P"
                Form2.TextBox_FENIXXR25.Text = "3B"

            End If
            If Form2.TextBox_Chassis.Text = "B56B" Then

                'F3P EMEA - V91 
                'Fenix5 - 3B
                Form2.TextBox_ENGINEXR25.Text = "F3P"
                Form2.TextBox_FENIXXR25.Text = "3B"

            End If
            If Form2.TextBox_Chassis.Text = "B56C" Then

                'F3R-20 EMEA -NDM 
                Form2.TextBox_ENGINEXR25.Text = "F3R"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B56D" Then

                Form2.TextBox_ENGINEXR25.Text = "N7Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'N7Q-KP35T - EMEA - 20
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B56E" Then

                'Z7X - 2.0T16vA4172chEDCESPGT2 M4/GR M4...
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B56F" Then

                Form2.TextBox_ENGINEXR25.Text = "G8T"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'G8T - WUSDJ/FAP - Fenix5-DIESEL
            End If

            If Form2.TextBox_Chassis.Text = "B56H" Then

                'F3R-20 EMEA -NDM 
                Form2.TextBox_ENGINEXR25.Text = "F3R"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B56J" Then

                Form2.TextBox_ENGINEXR25.Text = "F9Q"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'F9Q-PRECH. 2,2 Diesel cat8 - Fenix5-DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "B56L" Then

                'F3R-20 EMEA -NDM 
                Form2.TextBox_ENGINEXR25.Text = "F3R"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B56M" Then

                Form2.TextBox_ENGINEXR25.Text = "N7Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'N7Q-KP35T - EMEA - 20
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B56N" Then

                'J8S - S8U CARB US2008 DFY - 2,0 8V 150Ch Turbo DCI
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'Fenix2 - DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "B56P" Then

                Form2.TextBox_ENGINEXR25.Text = "G8T"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'G8T - WUSDJ/FAP - Fenix5-DIESEL

            End If
            If Form2.TextBox_Chassis.Text = "B56R" Then

                'Z7X - 2.0T16vA4172chEDCESPGT2 M4/GR M4...
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                'Fenix5 - 3B
                Form2.TextBox_FENIXXR25.Text = "3B"

            End If
            If Form2.TextBox_Chassis.Text = "B56S" Then

                'F3P EMEA - V91
                Form2.TextBox_ENGINEXR25.Text = "F3P"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B56T" Then

                'F3P EMEA - V91 
                Form2.TextBox_ENGINEXR25.Text = "F3P"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Fenix5 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B56U" Then

                'F3P EMEA - V91 
                Form2.TextBox_ENGINEXR25.Text = "F3P"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Fenix5 - 3B

            End If
            ' L7X writes OBD here, while Safrane's B54N writes 3B for the same engine text.
            If Form2.TextBox_Chassis.Text = "B56V" Then

                Form2.TextBox_ENGINEXR25.Text = "L7X"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            ' F9Q is a diesel engine, as for B56J.
            If Form2.TextBox_Chassis.Text = "B56W" Then

                Form2.TextBox_ENGINEXR25.Text = "F9Q"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"

            End If

            If Form2.TextBox_Chassis.Text = "B56Z" Then

                'F3P EMEA - V91 
                'Fenix5 - 3B
                Form2.TextBox_ENGINEXR25.Text = "F3P"
                Form2.TextBox_FENIXXR25.Text = "3B"

            End If

        End If
        'Laguna------------------------------------------------------------

        'Safrane----------------------------------------------------------
        If Form2.ComboBox_Entry.Text = "Safrane" Then

            If Form2.TextBox_Chassis.Text = "B541" Then
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                'J7T - NGH 1.9V8D 88kW AEC3m
                'Fenix3 - 3B
                Form2.TextBox_FENIXXR25.Text = "3B"

            End If
            If Form2.TextBox_Chassis.Text = "B543" Then

                Form2.TextBox_ENGINEXR25.Text = "J7T"
                'J7T - NGH 1.9V8D 88kW AEC3m
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

            If Form2.TextBox_Chassis.Text = "B544" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Z7X - 2.0T16vA4172chEDCESPGT2 M4/GR M4
                'Fenix 2 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B545" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Z7X - 2.0T16vA4172chEDCESPGT2 M4/GR M4
                'Fenix 2 - 3B

            End If

            If Form2.TextBox_Chassis.Text = "B546" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U CARB US2008 DFY - 2,0 8V 150Ch Turbo DCI
                'Fenix2 - DIESEL
            End If

            If Form2.TextBox_Chassis.Text = "B548" Then
                Form2.TextBox_ENGINEXR25.Text = "S8U"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If

            If Form2.TextBox_Chassis.Text = "B54B" Then

                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Z7X - 2.0T16vA4172chEDCESPGT2 M4/GR M4
                'Fenix 2 - 3B

            End If
            ' One of two Safrane codes, with B54L, that write OBD rather than 3B or DIESEL.
            If Form2.TextBox_Chassis.Text = "B54F" Then

                Form2.TextBox_ENGINEXR25.Text = "N7U"
                Form2.TextBox_FENIXXR25.Text = "OBD"
            End If

            If Form2.TextBox_Chassis.Text = "B54G" Then

                'G8T - WUSDJ/FAP - Fenix2-DIESEL
                Form2.TextBox_ENGINEXR25.Text = "G8T"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If

            If Form2.TextBox_Chassis.Text = "B54H" Then

                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B54J" Then

                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Z7X - 2.0T16vA4172chEDCESPGT2 M4/GR M4
                'Fenix2 - 3B

            End If
            If Form2.TextBox_Chassis.Text = "B54L" Then

                Form2.TextBox_ENGINEXR25.Text = "N7Q"
                Form2.TextBox_FENIXXR25.Text = "OBD"
            End If

            If Form2.TextBox_Chassis.Text = "B54M" Then

                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Z7X - 2.0T16vA4172chEDCESPGT2 M4/GR M4
                'Fenix 2 - 3B

            End If

            ' 3B here, while Laguna's B56V writes OBD for the same L7X.
            If Form2.TextBox_Chassis.Text = "B54N" Then

                Form2.TextBox_ENGINEXR25.Text = "L7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

        End If
        'Safrane----------------------------------------------------------

        'ESPACE 1 ------------------------------------------------------
        If Form2.ComboBox_Entry.Text = "Espace 1" Then

            ' Espace 1, 2 and 3 have no branch in Car_Select. Their codes (J11x, J63x and
            ' JEAx) must be typed in full. The model text tested here must include the space
            ' and digit exactly.
            If Form2.TextBox_Chassis.Text = "J112" Then
                'G--ESPACE CH. 2.2L 
                Form2.TextBox_ENGINEXR25.Text = "J6R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

            If Form2.TextBox_Chassis.Text = "J114" Then
                'ESPACE CH DIESEL PRE-Ch.
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If

            If Form2.TextBox_Chassis.Text = "J115" Then
                'G--ESPACE CH. 2.2L 
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "J116" Then
                'G--ESPACE CH. 2.2L 
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

            If Form2.TextBox_Chassis.Text = "J117" Then
                'G--ESPACE CH. 2.2L 
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

        End If
        'ESPACE 1 ------------------------------------------------------

        'ESPACE 2 ------------------------------------------------------
        If Form2.ComboBox_Entry.Text = "Espace 2" Then

            ' As with Espace 1, no mask is set for this model, and the combo text must be
            ' Espace 2 exactly.
            If Form2.TextBox_Chassis.Text = "J633" Then
                'G--ESPACE CH. 2.2L 
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If

            If Form2.TextBox_Chassis.Text = "J634" Then
                'G--ESPACE CH. 2.2L 
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If

            If Form2.TextBox_Chassis.Text = "J635" Then
                'G--ESPACE CH. 2.2L 
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "J636" Then
                'G--ESPACE CH. 2.2L 
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

            If Form2.TextBox_Chassis.Text = "J637" Then
                'G--ESPACE CH. 2.2L 
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

            If Form2.TextBox_Chassis.Text = "J638" Then
                'G--ESPACE CH. 2.2L 
                Form2.TextBox_ENGINEXR25.Text = "Z7W"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

            If Form2.TextBox_Chassis.Text = "J63D" Then
                'ESPACE CH DIESEL 
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "J63E" Then
                'ESPACE CH DIESEL 
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If

            If Form2.TextBox_Chassis.Text = "J63G" Then
                'ESPACE CH DIESEL 
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

        End If
        'ESPACE 2 ------------------------------------------------------

        'ESPACE 3 PC1 -------------------------------------------------
        If Form2.ComboBox_Entry.Text = "Espace 3" Then

            ' The combo text must be Espace 3 exactly. Codes start with JEA and are matched
            ' whole.
            If Form2.TextBox_Chassis.Text = "JEAA" Then
                'EME -1.8T16vA2 120 kW ESP 5-ST MELG
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'NGH 1.9V8D 88kW AEC3m
            End If
            If Form2.TextBox_Chassis.Text = "JEAD" Then
                'EME -1.8T16vA2 120 kW ESP 5-ST MELG
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                'NGH 1.9V8D 88kW AEC3m
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "JEAE" Then
                'EME -1.8T16vA2 120 kW ESP 5-ST MELG
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'NGH 1.9V8D 88kW AEC3m
            End If

            If Form2.TextBox_Chassis.Text = "JEAG" Then
                'EME -1.8T16vA2 120 kW ESP 5-ST MELG 
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                'NGH 1.9V8D 88kW AEC3m
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

            If Form2.TextBox_Chassis.Text = "JEAH" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J8S - S8U CARB US2008 DFY - 2,0 8V 150Ch Turbo DCI
            End If

            If Form2.TextBox_Chassis.Text = "JEA0" Then
                'NFX80 S8U - 2.0T DCIDFY 150 kW
                Form2.TextBox_ENGINEXR25.Text = "S8U"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'Z7X - 2.0T16vA4172chEDCESPGT2 M4/GR M4
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'BG2 16V 6.2 179 KW OBD Fenix2 160708 F9Q 129 6.0 177 kW N7U

                Form2.TextBox_ENGINEXR25.Text = "N7U"
                'G8T - WUSDJ/FAP Fenix2 250608-DIESEL
                Form2.TextBox_ENGINEXR25.Text = "G8T"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
                'J7T - NGH 1.9V8D 88kW AEC3m Fenix2 250608-3B
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
                'Z7X - 2.0T16vA4172chEDCESPGT2 M4/GR M4 
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"


                'BG2 16V 6.2 179 KW OBD Fenix2 160708 F9Q 129 6.0 177 kW N7Q
                Form2.TextBox_ENGINEXR25.Text = "N7Q"

                'Z7X - 2.0T16vA4172chEDCESPGT2 M4/GR M4 
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"

                'BG2 16V 6.2 179 KW OBD Fenix2 160708 F9Q 129 6.0 177 kW L7X

                Form2.TextBox_ENGINEXR25.Text = "L7X"
                Form2.TextBox_FENIXXR25.Text = "3B"

            End If
        End If
        'ESPACE 3  ----------------------------------------------------
        'MEGANE 1 ------------------------------------------------------
        If Form2.ComboBox_Entry.Text = "Megane 1" Then

            '*************New model MEGANE
            If Form2.TextBox_Chassis.Text = "DA03" Then

                ' Every Megane 1 code writes OBD as the fuel value; only the engine text
                ' differs. The codes are not in order (DA14, DA09, DA04), and order does not
                ' matter because each If tests one exact code.
                Form2.TextBox_ENGINEXR25.Text = "F5R"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            ' The fourth character here is the letter P. Codes mix digits and letters in that
            ' place, as with DA0B, DA0F and DA1F.
            If Form2.TextBox_Chassis.Text = "DA0P" Then

                Form2.TextBox_ENGINEXR25.Text = "F5R"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            '********New model MEGANE
            If Form2.TextBox_Chassis.Text = "DA14" Then

                Form2.TextBox_ENGINEXR25.Text = "F5R"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            '******New model MEGANE
            If Form2.TextBox_Chassis.Text = "DA09" Then

                Form2.TextBox_ENGINEXR25.Text = "F3R"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            If Form2.TextBox_Chassis.Text = "DA04" Then

                Form2.TextBox_ENGINEXR25.Text = "K4M"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            '******New model MEGANE
            If Form2.TextBox_Chassis.Text = "DA05" Then

                Form2.TextBox_ENGINEXR25.Text = "F9Q"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            If Form2.TextBox_Chassis.Text = "DA1F" Then

                Form2.TextBox_ENGINEXR25.Text = "F9Q"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            If Form2.TextBox_Chassis.Text = "DA0N" Then

                Form2.TextBox_ENGINEXR25.Text = "F9Q"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            If Form2.TextBox_Chassis.Text = "DA0B" Then

                Form2.TextBox_ENGINEXR25.Text = "K4M"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            '*** NEW MODEL Megane
            If Form2.TextBox_Chassis.Text = "DA11" Then

                Form2.TextBox_ENGINEXR25.Text = "K4M"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            If Form2.TextBox_Chassis.Text = "DA0F" Then

                Form2.TextBox_ENGINEXR25.Text = "K7M"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            If Form2.TextBox_Chassis.Text = "DA0L" Then

                Form2.TextBox_ENGINEXR25.Text = "K7M"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            If Form2.TextBox_Chassis.Text = "DA0S" Then

                Form2.TextBox_ENGINEXR25.Text = "K7M"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
            If Form2.TextBox_Chassis.Text = "DA0H" Then

                Form2.TextBox_ENGINEXR25.Text = "F7R"
                Form2.TextBox_FENIXXR25.Text = "OBD"

            End If
        End If
        'MEGANE 1 ------------------------------------------------------

    End Sub

End Module
