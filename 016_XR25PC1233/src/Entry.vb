''' <summary>
''' Both routines read and write controls on Form2 through its type name. In Visual Basic that
''' refers to the form's default instance. A Form2 created separately with New is a different
''' object, and these routines neither read nor update it. Neither routine returns a value or
''' reports whether anything matched.
''' </summary>
Module Entry

    ''' <summary>
    ''' Writes a fixed prefix for the selected model into the chassis field, then builds the
    ''' identification number from it. Models with no line here, such as FUEGO, Alpine and the three
    ''' Espace entries, leave the chassis field as it was. The dashes are literal characters. No key
    ''' in chassis() contains a dash, so chassis() matches nothing until the field has been edited
    ''' to a full code.
    ''' </summary>
    Public Sub Car_Select()
        ' Each model has its own If, not an ElseIf chain, so every line is evaluated on each call.
        ' No model name appears in more than one check, so the order of these lines does not
        ' change the result. A matching line replaces the whole chassis text and discards anything
        ' typed there before.
        If Form2.ComboBox_Entry.Text = "R5" Then Form2.TextBox_Chassis.Text = "B40-"
        If Form2.ComboBox_Entry.Text = "Express" Then Form2.TextBox_Chassis.Text = "-48-"
        ' The R9 prefix is one character short of a four-character L42 code. Typing 1 over the
        ' final dash gives L421, which chassis() maps to C1E and CARB while R9 is selected. Only
        ' this routine writes the identification number, so it stays "VF1L42-" after that edit
        ' until Car_Select runs again.
        If Form2.ComboBox_Entry.Text = "R9" Then Form2.TextBox_Chassis.Text = "L42-"
        ' The R11 prefix works like the R9 one. Completing "C37-" with A gives C37A, which gives
        ' C3J and 3A, and the identification number becomes "VF1C37-".
        If Form2.ComboBox_Entry.Text = "R11" Then Form2.TextBox_Chassis.Text = "C37-"
        ' This prefix has five characters, to match the five-character R18 codes. Replacing its
        ' dash reaches R1340 to R1346 only. The R1350 to R1356 entries also need the fourth
        ' character changed from 4 to 5. The identification number here is "VF1R134-", eight
        ' characters long.
        If Form2.ComboBox_Entry.Text = "R18" Then Form2.TextBox_Chassis.Text = "R134-"
        ' Both ends of "-53-" have to be replaced before anything matches. The first dash becomes
        ' C, B or L, one for each of the three R19 lists, and the last becomes a listed character.
        ' For example, B53K gives F8Q and 3B. The prefix left as it is matches none of the 54 R19
        ' codes.
        If Form2.ComboBox_Entry.Text = "R19" Then Form2.TextBox_Chassis.Text = "-53-"
        ' R20 and R30 both get "R127-". Completing it with 1 gives R1271, which maps to 843 and
        ' CARB under R20. Under R30 the same text matches nothing, because that block lists only
        ' R1270, R1273, R1274, R1275 and R1278.
        If Form2.ComboBox_Entry.Text = "R20" Then Form2.TextBox_Chassis.Text = "R127-"
        ' R21 codes start with B or L, so the leading dash has to be replaced as well as the
        ' trailing one. For example, L48H gives F8Q and 3B.
        If Form2.ComboBox_Entry.Text = "R21" Then Form2.TextBox_Chassis.Text = "-48-"
        ' R25's "B29-" needs only its last character. B291 is not listed, so that completion
        ' leaves both output fields unchanged, while B290, B296 and B29W give J8S.
        If Form2.ComboBox_Entry.Text = "R25" Then Form2.TextBox_Chassis.Text = "B29-"
        ' R30 writes the same text as R20, so switching between the two through Car_Select leaves
        ' the chassis field and the identification number looking identical. Only the selected
        ' model changes which codes chassis() can match.
        If Form2.ComboBox_Entry.Text = "R30" Then Form2.TextBox_Chassis.Text = "R127-"
        ' Twingo 1 and Clio 1 get "-A--", which has three dashes, and neither has a chassis()
        ' block. No completion of this text yields an engine code under either name. The
        ' identification number for both is "VF1-A--".
        If Form2.ComboBox_Entry.Text = "Twingo 1" Then Form2.TextBox_Chassis.Text = "-A--"
        If Form2.ComboBox_Entry.Text = "Clio 1" Then Form2.TextBox_Chassis.Text = "-A--"
        ' The ph2 names get the same prefix as their first-phase model here. chassis() tests only
        ' the exact names "Megane 1", "Laguna 1" and "Safrane", so a ph2 selection gets a chassis
        ' prefix and no engine lookup.
        If Form2.ComboBox_Entry.Text = "Megane 1" Or Form2.ComboBox_Entry.Text = "Megane 1 ph2" Then Form2.TextBox_Chassis.Text = "-A--"
        ' Replacing both dashes of "-56-" gives a Laguna 1 code such as B56V, which gives L7X and
        ' OBD. The identification number built below is "VF1-56-".
        If Form2.ComboBox_Entry.Text = "Laguna 1" Or Form2.ComboBox_Entry.Text = "Laguna 1 ph2" Then Form2.TextBox_Chassis.Text = "-56-"
        ' Safrane's prefix ends in a single dash, like R5 and R25, so only one character has to be
        ' typed. The identification number becomes "VF1B54-".
        If Form2.ComboBox_Entry.Text = "Safrane" Or Form2.ComboBox_Entry.Text = "Safrane ph2" Then Form2.TextBox_Chassis.Text = "B54-"
        ' This line runs on every call, including when no model check above matched. In that case
        ' the chassis field keeps its old text, and the identification number is rebuilt from that
        ' old text. It has to come after the checks so that it picks up the prefix just written.
        ' For R19 the result is "VF1" & "-53-", which gives "VF1-53-".
        Form2.TextBox_VIN.Text = "VF1" & Form2.TextBox_Chassis.Text


    End Sub

    ''' <summary>
    ''' Looks up the engine code and the fuel or injection system for the text in the chassis field,
    ''' scoped by the selected model. The same chassis code can give different results, or none,
    ''' under different models. A match needs the whole field to equal a listed code; nothing is
    ''' trimmed, split or matched by prefix. When nothing matches, both output fields keep their
    ''' previous contents, so an engine code from an earlier lookup stays on screen. This routine
    ''' never changes the identification number.
    ''' </summary>
    Public Sub chassis()

        ' The model checks are separate Ifs, like the chassis checks inside them. Each model name
        ' appears once, so at most one model block runs per call. Express, Twingo 1 and Clio 1 get
        ' a prefix in Car_Select but have no block here.
        If Form2.ComboBox_Entry.Text = "R5" Then

            ' Inside each model block the chassis codes are all distinct, except in the Espace 3
            ' block. So for every other model, at most one pair of assignments takes effect.
            If Form2.TextBox_Chassis.Text = "B400" Then
                ' Under Visual Basic's default Option Compare Binary the = test is case-sensitive,
                ' so b400 matches nothing. Text not in this list, such as B405, skips every block
                ' and leaves the previous results on screen. B403 and B40J both give C2J and CARB,
                ' and B40G and B40K both give F2N and CARB, so an engine code cannot be traced
                ' back to a single chassis code.
                Form2.TextBox_ENGINEXR25.Text = "C1C"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B401" Then
                Form2.TextBox_ENGINEXR25.Text = "C1E"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B402" Then
                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B403" Then
                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B404" Then
                Form2.TextBox_ENGINEXR25.Text = "F8M"
                ' B404 is the only DIESEL entry in the R5 list. Every other R5 code gives CARB or
                ' 3A.
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B407" Then
                Form2.TextBox_ENGINEXR25.Text = "C3J"
                ' In the R5, R9 and R11 lists, C3J and F3N come with 3A. The R19 lists pair the
                ' same engines with 3B, as C532 and C533 show. The fuel field therefore depends on
                ' the selected model and not on the engine code alone.
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "B408" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "B40F" Then
                Form2.TextBox_ENGINEXR25.Text = "C1G"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B40G" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B40J" Then
                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B40K" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If

        End If

        ' The R11 block below pairs each final character with the same engine and system as this
        ' L42 list. For example, L424 and C374 both give F8M and DIESEL.
        If Form2.ComboBox_Entry.Text = "R9" Then

            ' The R9 keys are L42 plus one character. Several keys share a result. L422 and L425
            ' give C1J and CARB. L423, L42C and L42R give C2J and CARB. L426, L42D and L42L give
            ' F2N and CARB.
            If Form2.TextBox_Chassis.Text = "L421" Then
                Form2.TextBox_ENGINEXR25.Text = "C1E"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L422" Then
                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L423" Then
                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L424" Then
                Form2.TextBox_ENGINEXR25.Text = "F8M"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "L425" Then
                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L426" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L42A" Then
                Form2.TextBox_ENGINEXR25.Text = "C3J"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "L42C" Then
                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L42D" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L42E" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                ' L42E and L42F both give F3N with 3A. Apart from L42A, these are the only 3A
                ' results in the R9 list.
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "L42F" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "L42L" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L42R" Then
                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L42S" Then
                Form2.TextBox_ENGINEXR25.Text = "C1G"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If

        End If

        If Form2.ComboBox_Entry.Text = "R11" Then

            ' Only C37 codes are tested under R11. Text from the R9 list, such as L424, typed
            ' while R11 is selected leaves both output fields unchanged, even though C374 gives
            ' the same F8M and DIESEL.
            If Form2.TextBox_Chassis.Text = "C371" Then
                Form2.TextBox_ENGINEXR25.Text = "C1E"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C372" Then
                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C373" Then
                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C374" Then
                Form2.TextBox_ENGINEXR25.Text = "F8M"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "C375" Then
                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C376" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C37A" Then
                Form2.TextBox_ENGINEXR25.Text = "C3J"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "C37C" Then
                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C37D" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C37E" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "C37F" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "C37L" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C37R" Then
                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C37S" Then
                Form2.TextBox_ENGINEXR25.Text = "C1G"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If

        End If

        ' R18 codes have five characters, an R followed by four, while most other models use
        ' four-character codes. The 134 and 135 series give identical results for the same last
        ' digit; for example, R1344 and R1354 both give J8S and DIESEL.
        If Form2.ComboBox_Entry.Text = "R18" Then

            ' R1340 gives C1J and CARB, while the FUEGO block maps R1360 to 847 and CARB. The R18
            ' keys stop at final digit 6, so R1347 or R1357 matches nothing.
            If Form2.TextBox_Chassis.Text = "R1340" Then
                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1341" Then
                Form2.TextBox_ENGINEXR25.Text = "A2M"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1342" Then
                Form2.TextBox_ENGINEXR25.Text = "A6M"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1343" Then
                Form2.TextBox_ENGINEXR25.Text = "J6R"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            ' R1344 and R1346 map to J8S and DIESEL, and so do R1354 and R1356. Every other R18
            ' code gives CARB.
            If Form2.TextBox_Chassis.Text = "R1344" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "R1345" Then
                Form2.TextBox_ENGINEXR25.Text = "A5L"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1346" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            ' This second series cannot be reached by typing over the single dash that Car_Select
            ' leaves in "R134-". The fourth character has to change from 4 to 5 as well. For
            ' example, R1352 gives A6M and CARB.
            If Form2.TextBox_Chassis.Text = "R1350" Then
                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1351" Then
                Form2.TextBox_ENGINEXR25.Text = "A2M"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1352" Then
                Form2.TextBox_ENGINEXR25.Text = "A6M"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1353" Then
                Form2.TextBox_ENGINEXR25.Text = "J6R"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1354" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "R1355" Then
                Form2.TextBox_ENGINEXR25.Text = "A5L"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1356" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If

        End If

        ' R19 accepts three prefixes: C53, B53 and L53. The three lists below give identical
        ' results for the same last character. A code added to one list reaches only that prefix,
        ' so B53W, C53W and L53W each need their own block.
        If Form2.ComboBox_Entry.Text = "R19" Then

            ' Each of the three R19 lists has the same 18 final characters: 0 to 3, 5 to 7, A, B,
            ' E, F, G, K, L, M, P, T and W. None has 4, so C534, B534 and L534 all leave the
            ' output fields unchanged.
            If Form2.TextBox_Chassis.Text = "C530" Then
                Form2.TextBox_ENGINEXR25.Text = "C1G"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C531" Then
                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C532" Then
                Form2.TextBox_ENGINEXR25.Text = "C3J"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "C533" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "C535" Then
                Form2.TextBox_ENGINEXR25.Text = "E7J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C536" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            ' C537 and C53G share the engine E6J but give CARB and 3B. So even within one model's
            ' list, the engine code does not determine the fuel field. C535 and C53A both give E7J
            ' and CARB.
            If Form2.TextBox_Chassis.Text = "C537" Then
                Form2.TextBox_ENGINEXR25.Text = "E6J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C53A" Then
                Form2.TextBox_ENGINEXR25.Text = "E7J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C53B" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "C53E" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C53F" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "C53G" Then
                Form2.TextBox_ENGINEXR25.Text = "E6J"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "C53K" Then
                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            ' F-- is written as literal text. Only the three R19 lists use it, and each pairs it
            ' with DIESEL.
            If Form2.TextBox_Chassis.Text = "C53L" Then
                Form2.TextBox_ENGINEXR25.Text = "F--"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "C53M" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "C53P" Then
                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "C53T" Then
                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            ' C53W and its B53 and L53 counterparts are the only entries anywhere in chassis()
            ' that give E7F.
            If Form2.TextBox_Chassis.Text = "C53W" Then
                Form2.TextBox_ENGINEXR25.Text = "E7F"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If


            ' A C53 match does not end the routine, so these B53 checks and the L53 checks after
            ' them still run. The chassis text can equal at most one of the 54 keys across the
            ' three lists. Because of that, a later list never overwrites an earlier match.
            If Form2.TextBox_Chassis.Text = "B530" Then
                Form2.TextBox_ENGINEXR25.Text = "C1G"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B531" Then
                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B532" Then
                Form2.TextBox_ENGINEXR25.Text = "C3J"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B533" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B535" Then
                Form2.TextBox_ENGINEXR25.Text = "E7J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B536" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B537" Then
                Form2.TextBox_ENGINEXR25.Text = "E6J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B53A" Then
                Form2.TextBox_ENGINEXR25.Text = "E7J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B53B" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B53E" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B53F" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B53G" Then
                Form2.TextBox_ENGINEXR25.Text = "E6J"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B53K" Then
                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B53L" Then
                Form2.TextBox_ENGINEXR25.Text = "F--"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B53M" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B53P" Then
                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B53T" Then
                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B53W" Then
                Form2.TextBox_ENGINEXR25.Text = "E7F"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If


            ' L53 codes begin with L, like the R9 codes. The model check comes first, though, so
            ' L530 is tested only while R19 is selected and never under R9.
            If Form2.TextBox_Chassis.Text = "L530" Then
                Form2.TextBox_ENGINEXR25.Text = "C1G"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L531" Then
                Form2.TextBox_ENGINEXR25.Text = "C1J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L532" Then
                Form2.TextBox_ENGINEXR25.Text = "C3J"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L533" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L535" Then
                Form2.TextBox_ENGINEXR25.Text = "E7J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L536" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L537" Then
                Form2.TextBox_ENGINEXR25.Text = "E6J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L53A" Then
                Form2.TextBox_ENGINEXR25.Text = "E7J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L53B" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L53E" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L53F" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L53G" Then
                Form2.TextBox_ENGINEXR25.Text = "E6J"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L53K" Then
                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L53L" Then
                Form2.TextBox_ENGINEXR25.Text = "F--"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "L53M" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L53P" Then
                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L53T" Then
                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L53W" Then
                Form2.TextBox_ENGINEXR25.Text = "E7F"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If


        End If

        ' FUEGO has no line in Car_Select. Choosing it leaves the chassis field and the
        ' identification number built from the previous model's prefix, so the full R136 code has
        ' to be typed in.
        If Form2.ComboBox_Entry.Text = "FUEGO" Then

            ' FUEGO codes share final characters with R18's R134 series. Suffixes 1, 2, 3, 5 and 6
            ' give the same results in both; for example, R1363 and R1343 both give J6R and CARB.
            ' Suffix 0 differs, because R1360 gives 847. There is no R1364 or R1367 entry.
            If Form2.TextBox_Chassis.Text = "R1360" Then
                Form2.TextBox_ENGINEXR25.Text = "847"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1361" Then
                Form2.TextBox_ENGINEXR25.Text = "A2M"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1362" Then
                Form2.TextBox_ENGINEXR25.Text = "A6M"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1363" Then
                Form2.TextBox_ENGINEXR25.Text = "J6R"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1365" Then
                Form2.TextBox_ENGINEXR25.Text = "A5L"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1366" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            ' R1368, R136A and R136B use final characters that no R18 code has. They give J7R, A7L
            ' and J7T, all with CARB.
            If Form2.TextBox_Chassis.Text = "R1368" Then
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R136A" Then
                Form2.TextBox_ENGINEXR25.Text = "A7L"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R136B" Then
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If

        End If

        ' R1270 appears in both R20 and R30 with the same result. The model check comes first, so
        ' editing the entry in one block leaves the other unchanged.
        If Form2.ComboBox_Entry.Text = "R20" Then

            ' R1270 and R1276 are the two R20 entries that give DIESEL. Final digits 3, 4, 5 and 8
            ' are absent here; those appear only in the R30 block.
            If Form2.TextBox_Chassis.Text = "R1270" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "R1271" Then
                Form2.TextBox_ENGINEXR25.Text = "843"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            ' The engine text 829 appears three times in R20. R1272 and R1277 give CARB, but R1276
            ' gives DIESEL. A reader of these fields has to take the fuel value from the fuel
            ' field, not derive it from the engine code.
            If Form2.TextBox_Chassis.Text = "R1272" Then
                Form2.TextBox_ENGINEXR25.Text = "829"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1276" Then
                Form2.TextBox_ENGINEXR25.Text = "829"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "R1277" Then
                Form2.TextBox_ENGINEXR25.Text = "829"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1279" Then
                ' R1279 is the only entry that gives J6T.
                Form2.TextBox_ENGINEXR25.Text = "J6T"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If

        End If

        ' Of R30's five keys, only R1270 is also listed under R20. The other four exist only here,
        ' so R1273 typed while R20 is selected changes nothing.
        If Form2.ComboBox_Entry.Text = "R30" Then

            If Form2.TextBox_Chassis.Text = "R1270" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "R1273" Then
                ' The three-digit engine texts here and in the R20 and FUEGO blocks, such as 112,
                ' 843 and 847, are stored as plain strings like every other engine code. No
                ' numeric conversion happens.
                Form2.TextBox_ENGINEXR25.Text = "112"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            ' R1274 writes the literal --- to the engine field but still writes CARB to the fuel
            ' field. The --- entries in the R21 lists write a different fuel value.
            If Form2.TextBox_Chassis.Text = "R1274" Then
                Form2.TextBox_ENGINEXR25.Text = "---"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1275" Then
                Form2.TextBox_ENGINEXR25.Text = "144"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "R1278" Then
                Form2.TextBox_ENGINEXR25.Text = "140"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If

        End If

        ' Alpine has no line in Car_Select, so these codes are reached only by typing the full
        ' code, such as D500.
        If Form2.ComboBox_Entry.Text = "Alpine" Then

            ' Every Alpine entry gives 3A. D503 maps to Z7X with 3A here, while Laguna 1, Safrane
            ' and Espace 3 pair Z7X with 3B. D501 and D502 give Z7W and Z7U with 3A, the same
            ' pairs as R25's B293 and B295.
            If Form2.TextBox_Chassis.Text = "D500" Then
                Form2.TextBox_ENGINEXR25.Text = "Z6W"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "D501" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7W"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "D502" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7U"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "D503" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If

        End If

        ' R21 holds two lists of 23 keys each, B48 and L48. This means the leading dash of the
        ' "-48-" prefix has to become B or L.
        If Form2.ComboBox_Entry.Text = "R21" Then

            ' The B48 list has no final 5. B480, B484, B486, B487, B488, B48A and B48P all give
            ' J8S and DIESEL. These codes share the -48- prefix with Express, but they are tested
            ' only while R21 is selected.
            If Form2.TextBox_Chassis.Text = "B480" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B481" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B482" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B483" Then
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B484" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B486" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B487" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B488" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B48A" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B48C" Then
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B48D" Then
                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B48E" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B48F" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            ' F8Q comes with 3B in every R19 list, but here B48H pairs it with DIESEL.
            If Form2.TextBox_Chassis.Text = "B48H" Then
                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            ' 48I, 48O and 48W write the literal --- to the engine field and clear the fuel
            ' field, in this list and in the L48 list.
            If Form2.TextBox_Chassis.Text = "B48I" Then
                Form2.TextBox_ENGINEXR25.Text = "---"
                Form2.TextBox_FENIXXR25.Text = ""
            End If
            If Form2.TextBox_Chassis.Text = "B48J" Then
                Form2.TextBox_ENGINEXR25.Text = "F2R"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B48K" Then
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B48O" Then
                Form2.TextBox_ENGINEXR25.Text = "---"
                Form2.TextBox_FENIXXR25.Text = ""
            End If
            If Form2.TextBox_Chassis.Text = "B48P" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B48R" Then
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            ' B48U and L48U are the only entries in chassis() that give C2L.
            If Form2.TextBox_Chassis.Text = "B48U" Then
                Form2.TextBox_ENGINEXR25.Text = "C2L"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "B48W" Then
                Form2.TextBox_ENGINEXR25.Text = "---"
                Form2.TextBox_FENIXXR25.Text = ""
            End If
            If Form2.TextBox_Chassis.Text = "B48Y" Then
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If


            ' The L48 list pairs most final characters with the same results as the B48 list
            ' above. It differs at 48H and 48J: the B list gives DIESEL and CARB, while the L list
            ' gives 3B for both. The two lists cannot be folded into one suffix table without
            ' changing those results.
            If Form2.TextBox_Chassis.Text = "L480" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "L481" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L482" Then
                Form2.TextBox_ENGINEXR25.Text = "F2N"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L483" Then
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L484" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "L486" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "L487" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "L488" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "L48A" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "L48C" Then
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L48D" Then
                Form2.TextBox_ENGINEXR25.Text = "C2J"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L48E" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L48F" Then
                Form2.TextBox_ENGINEXR25.Text = "F3N"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L48H" Then
                Form2.TextBox_ENGINEXR25.Text = "F8Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L48I" Then
                Form2.TextBox_ENGINEXR25.Text = "---"
                Form2.TextBox_FENIXXR25.Text = ""
            End If
            If Form2.TextBox_Chassis.Text = "L48J" Then
                Form2.TextBox_ENGINEXR25.Text = "F2R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L48K" Then
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L48O" Then
                Form2.TextBox_ENGINEXR25.Text = "---"
                Form2.TextBox_FENIXXR25.Text = ""
            End If
            If Form2.TextBox_Chassis.Text = "L48P" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "L48R" Then
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "L48U" Then
                Form2.TextBox_ENGINEXR25.Text = "C2L"
                Form2.TextBox_FENIXXR25.Text = "CARB"
            End If
            If Form2.TextBox_Chassis.Text = "L48W" Then
                Form2.TextBox_ENGINEXR25.Text = "---"
                Form2.TextBox_FENIXXR25.Text = ""
            End If
            If Form2.TextBox_Chassis.Text = "L48Y" Then
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

        End If

        ' These entries write "Diesel" in mixed case, while every other table writes "DIESEL". An
        ' exact comparison of the fuel field against "DIESEL" would not match R25 results.
        If Form2.ComboBox_Entry.Text = "R25" Then

            ' The R25 codes run from B290 to B29W with no B291. Apart from the three J8S entries,
            ' B290, B296 and B29W, every R25 code gives 3A.
            If Form2.TextBox_Chassis.Text = "B290" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "Diesel"
            End If
            If Form2.TextBox_Chassis.Text = "B292" Then
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "B293" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7W"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            ' B292, B294 and B29H all give J7R and 3A. J7R comes with 3B under R21 and both Espace
            ' models, and with CARB under FUEGO. So one engine takes three different fuel values
            ' depending on the model.
            If Form2.TextBox_Chassis.Text = "B294" Then
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "B295" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7U"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "B296" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "Diesel"
            End If
            If Form2.TextBox_Chassis.Text = "B297" Then
                Form2.TextBox_ENGINEXR25.Text = "J6R"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "B298" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7V"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "B29A" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7W"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "B29B" Then
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "B29E" Then
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "B29F" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7W"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "B29G" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7U"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "B29H" Then
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3A"
            End If
            If Form2.TextBox_Chassis.Text = "B29W" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "Diesel"
            End If

        End If

        If Form2.ComboBox_Entry.Text = "Laguna 1" Then

            ' The Laguna 1 list has 28 keys and no B567. F3P appears at B560, B56A, B56B, B56S,
            ' B56T, B56U and B56Z, always with 3B.
            If Form2.TextBox_Chassis.Text = "B560" Then
                Form2.TextBox_ENGINEXR25.Text = "F3P"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            ' B561 and B568 give K4M and OBD. The Megane 1 block gives the same pair for DA04,
            ' DA0B and DA11.
            If Form2.TextBox_Chassis.Text = "B561" Then
                Form2.TextBox_ENGINEXR25.Text = "K4M"
                Form2.TextBox_FENIXXR25.Text = "OBD"
            End If
            ' G8T with DIESEL comes from B562, B566, B569, B56F and B56P. Safrane's B54G gives the
            ' same pair.
            If Form2.TextBox_Chassis.Text = "B562" Then
                Form2.TextBox_ENGINEXR25.Text = "G8T"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B563" Then
                Form2.TextBox_ENGINEXR25.Text = "F4P"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B564" Then
                Form2.TextBox_ENGINEXR25.Text = "F4P"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B565" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B566" Then
                Form2.TextBox_ENGINEXR25.Text = "G8T"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B568" Then
                Form2.TextBox_ENGINEXR25.Text = "K4M"
                Form2.TextBox_FENIXXR25.Text = "OBD"
            End If
            If Form2.TextBox_Chassis.Text = "B569" Then
                Form2.TextBox_ENGINEXR25.Text = "G8T"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B56A" Then
                Form2.TextBox_ENGINEXR25.Text = "F3P"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B56B" Then
                Form2.TextBox_ENGINEXR25.Text = "F3P"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B56C" Then
                Form2.TextBox_ENGINEXR25.Text = "F3R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            ' N7Q comes with 3B here, for B56D and B56M, while Safrane's B54L gives N7Q with OBD.
            If Form2.TextBox_Chassis.Text = "B56D" Then
                Form2.TextBox_ENGINEXR25.Text = "N7Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B56E" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B56F" Then
                Form2.TextBox_ENGINEXR25.Text = "G8T"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B56H" Then
                Form2.TextBox_ENGINEXR25.Text = "F3R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B56J" Then
                Form2.TextBox_ENGINEXR25.Text = "F9Q"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B56L" Then
                Form2.TextBox_ENGINEXR25.Text = "F3R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B56M" Then
                Form2.TextBox_ENGINEXR25.Text = "N7Q"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B56N" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B56P" Then
                Form2.TextBox_ENGINEXR25.Text = "G8T"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B56R" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B56S" Then
                Form2.TextBox_ENGINEXR25.Text = "F3P"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B56T" Then
                Form2.TextBox_ENGINEXR25.Text = "F3P"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B56U" Then
                Form2.TextBox_ENGINEXR25.Text = "F3P"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            ' B56V is the only Laguna 1 entry that gives L7X, and it comes with OBD. Safrane's
            ' B54N and the final JEA0 result in Espace 3 both pair L7X with 3B.
            If Form2.TextBox_Chassis.Text = "B56V" Then
                Form2.TextBox_ENGINEXR25.Text = "L7X"
                Form2.TextBox_FENIXXR25.Text = "OBD"
            End If
            ' B56W gives the same engine and system as B56J.
            If Form2.TextBox_Chassis.Text = "B56W" Then
                Form2.TextBox_ENGINEXR25.Text = "F9Q"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B56Z" Then
                Form2.TextBox_ENGINEXR25.Text = "F3P"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

        End If

        ' Car_Select writes "B54-" for Safrane. Replacing the dash with the final character gives
        ' a code this block can match, such as B54F, which gives N7U and OBD.
        If Form2.ComboBox_Entry.Text = "Safrane" Then

            ' The Safrane list has no B542, B547 or B549. J7T with 3B comes from B541, B543 and
            ' B54H, and Z7X with 3B from B544, B545, B54B, B54J and B54M.
            If Form2.TextBox_Chassis.Text = "B541" Then
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B543" Then
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B544" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B545" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B546" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            ' B548 gives S8U with DIESEL. The first JEA0 block in Espace 3 writes the same pair,
            ' but later JEA0 blocks overwrite it.
            If Form2.TextBox_Chassis.Text = "B548" Then
                Form2.TextBox_ENGINEXR25.Text = "S8U"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "B54B" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B54F" Then
                Form2.TextBox_ENGINEXR25.Text = "N7U"
                Form2.TextBox_FENIXXR25.Text = "OBD"
            End If
            If Form2.TextBox_Chassis.Text = "B54G" Then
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
            End If
            If Form2.TextBox_Chassis.Text = "B54L" Then
                Form2.TextBox_ENGINEXR25.Text = "N7Q"
                Form2.TextBox_FENIXXR25.Text = "OBD"
            End If
            If Form2.TextBox_Chassis.Text = "B54M" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "B54N" Then
                Form2.TextBox_ENGINEXR25.Text = "L7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

        End If

        ' None of the Espace models has a line in Car_Select. These blocks are reached only by
        ' typing the whole code, for example J112 under Espace 1.
        If Form2.ComboBox_Entry.Text = "Espace 1" Then

            ' Espace 1 codes are J11 plus one digit, and there is no J113. J114 and J115 both give
            ' J8S and DIESEL. J112 gives J6R with 3B, whereas R18 and FUEGO pair J6R with CARB.
            If Form2.TextBox_Chassis.Text = "J112" Then
                Form2.TextBox_ENGINEXR25.Text = "J6R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "J114" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "J115" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "J116" Then
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "J117" Then
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

        End If

        If Form2.ComboBox_Entry.Text = "Espace 2" Then

            ' J633, J634, J635, J63D and J63E all give J8S and DIESEL. J638 maps Z7W to 3B, while
            ' R25 and Alpine pair Z7W with 3A.
            If Form2.TextBox_Chassis.Text = "J633" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "J634" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "J635" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "J636" Then
                Form2.TextBox_ENGINEXR25.Text = "J7R"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "J637" Then
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "J638" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7W"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "J63D" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "J63E" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "J63G" Then
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

        End If

        ' Espace 3 codes are JEA plus one character. The last group of blocks all share the key
        ' JEA0.
        If Form2.ComboBox_Entry.Text = "Espace 3" Then

            ' JEAA and JEAD give J7T with 3B, JEAE and JEAG give Z7X with 3B, and JEAH gives J8S
            ' with DIESEL. Each of these keys appears once, so only the JEA0 group depends on the
            ' order of the checks.
            If Form2.TextBox_Chassis.Text = "JEAA" Then
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "JEAD" Then
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "JEAE" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "JEAG" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "JEAH" Then
                Form2.TextBox_ENGINEXR25.Text = "J8S"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            ' Every JEA0 block from here down tests the same text. These are separate If
            ' statements, so all of them run, and each one overwrites what the one before it
            ' wrote. For JEA0 the last block decides, and the fields end as L7X and 3B. Moving,
            ' removing or adding a JEA0 block in this group changes that result.
            If Form2.TextBox_Chassis.Text = "JEA0" Then
                Form2.TextBox_ENGINEXR25.Text = "S8U"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "JEA0" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            ' This block and the N7Q block below set only the engine field. The fuel field
            ' therefore keeps whatever the previous JEA0 block wrote. Here that is 3B, from the
            ' block just above.
            If Form2.TextBox_Chassis.Text = "JEA0" Then
                Form2.TextBox_ENGINEXR25.Text = "N7U"
            End If
            ' For JEA0 the fields go through S8U/DIESEL, Z7X/3B and N7U/3B, then G8T/DIESEL here,
            ' then J7T/3B, Z7X/3B, N7Q/3B, Z7X/3B and finally L7X/3B. In Windows Forms, setting
            ' Text to a different value raises TextChanged. A handler on either field would
            ' therefore see these intermediate values during one call.
            If Form2.TextBox_Chassis.Text = "JEA0" Then
                Form2.TextBox_ENGINEXR25.Text = "G8T"
                Form2.TextBox_FENIXXR25.Text = "DIESEL"
            End If
            If Form2.TextBox_Chassis.Text = "JEA0" Then
                Form2.TextBox_ENGINEXR25.Text = "J7T"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "JEA0" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "JEA0" Then
                ' Blocks that write both fields follow this one, so the N7Q value, like N7U, never
                ' remains when the routine returns. Only a block near the end of the group that
                ' writes both fields decides the JEA0 result.
                Form2.TextBox_ENGINEXR25.Text = "N7Q"
            End If
            If Form2.TextBox_Chassis.Text = "JEA0" Then
                Form2.TextBox_ENGINEXR25.Text = "Z7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If
            If Form2.TextBox_Chassis.Text = "JEA0" Then
                Form2.TextBox_ENGINEXR25.Text = "L7X"
                Form2.TextBox_FENIXXR25.Text = "3B"
            End If

        End If

        ' These codes are DA plus two characters, listed out of order. Each code appears once, so
        ' the order of the checks does not affect the result.
        If Form2.ComboBox_Entry.Text = "Megane 1" Then

            ' Car_Select's Megane prefix "-A--" becomes one of these keys when D goes over the
            ' first dash and two characters over the last two, as in DA0H. Every Megane 1 entry
            ' writes OBD, so for Megane only the engine field varies. DA03, DA0P and DA14 give
            ' F5R.
            If Form2.TextBox_Chassis.Text = "DA03" Then
                Form2.TextBox_ENGINEXR25.Text = "F5R"
                Form2.TextBox_FENIXXR25.Text = "OBD"
            End If
            If Form2.TextBox_Chassis.Text = "DA0P" Then
                Form2.TextBox_ENGINEXR25.Text = "F5R"
                Form2.TextBox_FENIXXR25.Text = "OBD"
            End If
            If Form2.TextBox_Chassis.Text = "DA14" Then
                Form2.TextBox_ENGINEXR25.Text = "F5R"
                Form2.TextBox_FENIXXR25.Text = "OBD"
            End If
            ' DA09 is the only F3R entry in the Megane 1 list. Laguna 1 pairs F3R with 3B.
            If Form2.TextBox_Chassis.Text = "DA09" Then
                Form2.TextBox_ENGINEXR25.Text = "F3R"
                Form2.TextBox_FENIXXR25.Text = "OBD"
            End If
            If Form2.TextBox_Chassis.Text = "DA04" Then
                Form2.TextBox_ENGINEXR25.Text = "K4M"
                Form2.TextBox_FENIXXR25.Text = "OBD"
            End If
            ' DA05, DA1F and DA0N give F9Q with OBD. Laguna 1's B56J and B56W give F9Q with
            ' DIESEL.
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
            If Form2.TextBox_Chassis.Text = "DA11" Then
                Form2.TextBox_ENGINEXR25.Text = "K4M"
                Form2.TextBox_FENIXXR25.Text = "OBD"
            End If
            ' DA0F, DA0L and DA0S give K7M. The K4M keys in this list are DA04, DA0B and DA11.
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
            ' DA0H is the last check in chassis() and the only entry anywhere that gives F7R.
            ' Nothing runs after this block, so a Megane 1 result is final once it is written.
            If Form2.TextBox_Chassis.Text = "DA0H" Then
                Form2.TextBox_ENGINEXR25.Text = "F7R"
                Form2.TextBox_FENIXXR25.Text = "OBD"
            End If
        End If

    End Sub

End Module
