' Fills the four grids on the default Form2 instance with fixed rows, one per call. The grids take
' live sensor and actuator readings, status flags, present and memorised fault flags, and
' identification strings. Each row holds a short code, a label, the value the module variable has
' at the moment of the call, and a unit text. Each call appends without clearing, so the routine
' should run once per grid setup, or each row will show up twice.
Imports System.Math
Partial Module Adress_call

    ''' <summary>
    ''' Each Rows.Add fills the new row's cells in column order: code, label, value, unit. The order
    ''' of the calls fixes each row's index. For example, "#11" lands at index 6 of Grid_Fenix
    ''' because the six sensor rows come before it, and the last actuator row "#51" ends at index
    ''' 19. Adding, removing or moving a line shifts the index of every row after it in that grid.
    ''' </summary>
    Public Sub fenixgrid()
        '-----------------------------------------------------CAPTEUR-----------------------------------------
        Form2.Grid_Fenix.Rows.Add("#1", "Manifold Air Pressure", key_01, "mBar")
        Form2.Grid_Fenix.Rows.Add("#2", "Engine Coolant Temperature", key_02, "°C")
        Form2.Grid_Fenix.Rows.Add("#3", "Intake Air Temperature", key_03, "°C")
        Form2.Grid_Fenix.Rows.Add("#4", "Battery Voltage", key_04, "V")
        Form2.Grid_Fenix.Rows.Add("#5", "Oxygen Sensor", key_05, "mVolt")
        Form2.Grid_Fenix.Rows.Add("#6", "Engine Speed", key_06, "RPM")
        '-----------------------------------------------------ACTIONNEURS------------------------------------
        Form2.Grid_Fenix.Rows.Add("#11", "Waste gate turbo", key_11, "%")
        Form2.Grid_Fenix.Rows.Add("#12", "Regulation Ralenti", key_12, "value")
        Form2.Grid_Fenix.Rows.Add("#13", "Cliquetis", key_13, "value")
        Form2.Grid_Fenix.Rows.Add("#14", "Engine speed difference", key_14, "RPM")
        Form2.Grid_Fenix.Rows.Add("#15", "Detonation correction", key_15, "°D")
        Form2.Grid_Fenix.Rows.Add("#16", "Atmospheric pressure", key_16, "mBar")
        Form2.Grid_Fenix.Rows.Add("#17", "Throttle position", key_17, "pos")
        Form2.Grid_Fenix.Rows.Add("#18", "Vitesse", key_18, "km/h")
        Form2.Grid_Fenix.Rows.Add("#21", "Adaption Regulation Ralenti", key_21, "%")
        Form2.Grid_Fenix.Rows.Add("#30", "Adaption running", key_30, "value")
        Form2.Grid_Fenix.Rows.Add("#31", "Adaption stationary", key_31, "value")
        Form2.Grid_Fenix.Rows.Add("#35", "Adaption air/gasoline", key_35, "value")
        Form2.Grid_Fenix.Rows.Add("#50", "Injection duration", key_50, "ms")
        Form2.Grid_Fenix.Rows.Add("#51", "Avance", key_51, "°D")
        '----------------------------------------------------- Stat ----------------------------------------------------
        Form2.Grid_fenix_ET.Rows.Add("PL", "Throttle closed", ET_PL, "&B")
        Form2.Grid_fenix_ET.Rows.Add("PG", "Throttle open", ET_PG, "&B")
        Form2.Grid_fenix_ET.Rows.Add("PMH", "Motor running", ET_PMH, "&B")
        Form2.Grid_fenix_ET.Rows.Add("IMMO", "Immobiliser active", ET_IMMO, "&B")
        Form2.Grid_fenix_ET.Rows.Add("AIRCON", "Aircon select", ET_AIRCONSEL, "&B")
        Form2.Grid_fenix_ET.Rows.Add("AIRCON", "Aircon demand", ET_AIRCONDEM, "&B")
        Form2.Grid_fenix_ET.Rows.Add("AIRCON", "Aircon run", ET_AIRCONRUN, "&B")
        Form2.Grid_fenix_ET.Rows.Add("PN", "Park/Neutral auto gearbox", ET_PN, "&B")
        Form2.Grid_fenix_ET.Rows.Add("TORQUE", "Torque low auto gearbox", ET_TORQ, "&B")
        Form2.Grid_fenix_ET.Rows.Add("FUEL", "Fuel pump run", ET_FUEL, "&B")
        Form2.Grid_fenix_ET.Rows.Add("RR", "Regulation ralenti activ", ET_RR, "&B")
        Form2.Grid_fenix_ET.Rows.Add("PERC", "Fuel absorption activ", ET_PERC, "&B")
        Form2.Grid_fenix_ET.Rows.Add("PRESS", "Pressostat steering", ET_PRESS, "&B")

        ' Most of the fault rows come in pairs: an FPP_ variable for the continuous defect and an
        ' FPM_ variable for the memorised one. Both rows of a pair share the same code cell. The
        ' first two rows, CALC and CODE, have only an FPP_ variable. Across all groups this grid
        ' gets 35 rows.
        Form2.Grid_Fenix_FP.Rows.Add("CALC", "Calculator defect", FPP_CALC, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("CODE", "Fault code present", FPP_CODE, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("IAT", "Air temperature continuous defect", FPP_IAT, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("IAT", "Air temperature memorised defect", FPM_IAT, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("IAT-CO", "Air temperature continuous defect CO", FPP_IAT_CO, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("IAT-CO", "Air temperature memorised defect CO", FPM_IAT_CO, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("IAT-CC", "Air temperature continuous defect CC", FPP_IAT_CC, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("IAT-CC", "Air temperature memorised defect CC", FPM_IAT_CC, "&B")

        Form2.Grid_Fenix_FP.Rows.Add("ECT", "Engine coolant temperature continuous defect", FPP_ECT, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("ECT", "Engine coolant temperature memorised defect", FPM_ECT, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("ECT-CO", "Engine coolant temperature continuous defect CO", FPP_ECT_CO, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("ECT-CO", "Engine coolant temperature memorised defect CO", FPM_ECT_CO, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("ECT-CC", "Engine coolant temperature continuous defect CC", FPP_ECT_CC, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("ECT-CC", "Engine coolant temperature memorised defect CC", FPM_ECT_CC, "&B")

        Form2.Grid_Fenix_FP.Rows.Add("MAP", "Manifold air pressure continuous defect", FPP_MAP, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("MAP", "Manifold air pressure memorised defect", FPM_MAP, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("POS", "Throttle position continuous defect", FPP_POS, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("POS", "Throttle position memorised defect", FPM_POS, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("POS-CO", "Throttle position continuous defect CO", FPP_POS_CO, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("POS-CO", "Throttle position memorised defect CO", FPM_POS_CO, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("POS-CC", "Throttle position continuous defect CC", FPP_POS_CC, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("POS-CC", "Throttle position memorised defect CC", FPM_POS_CC, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("PMH", "Crankshaft sensor continuous defect", FPP_PMH, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("PMH", "Crankshaft sensor memorised defect", FPM_PMH, "&B")
        ' This row has no variable behind it. Its value cell holds the fixed text "-", so only the
        ' label and unit vary from the rows around it.
        Form2.Grid_Fenix_FP.Rows.Add("PMH-INV", "Crankshaft sensor inversed defect", "-", "&B")

        Form2.Grid_Fenix_FP.Rows.Add("CLIQ", "Detonation sensor continuous defect", FPP_CLIQ, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("CLIQ", "Detonation sensor memorised defect", FPM_CLIQ, "&B")

        Form2.Grid_Fenix_FP.Rows.Add("VIT", "Vehicle speed sensor continuous defect", FPP_VIT, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("VIT", "Vehicle speed sensor memorised defect", FPM_VIT, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("LAMBDA", "Lambda sensor continuous defect", FPP_LAMBDA, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("LAMBDA", "Lambda sensor memorised defect", FPM_LAMBDA, "&B")

        ' The CO-CO and CO-CC pairs follow the same continuous/memorised pattern. They end the
        ' fault grid at index 34.
        Form2.Grid_Fenix_FP.Rows.Add("CO-CO", "Carbon monoxide adjustment continuous defect CO", FPP_CO_CO, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("CO-CO", "Carbon monoxide adjustment memorised defect CO", FPM_CO_CO, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("CO-CC", "Carbon monoxide adjustment continuous defect CC", FPP_CO_CC, "&B")
        Form2.Grid_Fenix_FP.Rows.Add("CO-CC", "Carbon monoxide adjustment memorised defect CC", FPM_CO_CC, "&B")

        ' The identification grid gets seven rows whose unit cell is an empty string. The value
        ' cells take the ID_ variables as they stand at the time of the call.
        Form2.Grid_fenix_ID.Rows.Add("NR", "Renault Nr", ID_RN, "")
        Form2.Grid_fenix_ID.Rows.Add("ID", "Renault ID", ID_ID, "")
        Form2.Grid_fenix_ID.Rows.Add("PROG", "Program", ID_PROG, "")
        Form2.Grid_fenix_ID.Rows.Add("SOFT", "Software", ID_SOFT, "")
        Form2.Grid_fenix_ID.Rows.Add("HARD", "Hardware", ID_HARD, "")
        Form2.Grid_fenix_ID.Rows.Add("VERS", "Version", ID_VERS, "")
        Form2.Grid_fenix_ID.Rows.Add("CAL", "Calibration", ID_CAL, "")
    End Sub

    '---------------------------------------------------- adresse signal compteur------------------------------------------------------------
    ' ****************************************************** compteur type  ecu inj ************************************************************
    '-------------------------------------------------------- Status ECU-------------------------------------------
    '-------------------------------------------------------- defaut permanant--------------------------------------
    '-------------------------------------------------------- defaut memorise---------------------------------------
    '-------------------------------------------------------- identification ECU------------------------------------

End Module
