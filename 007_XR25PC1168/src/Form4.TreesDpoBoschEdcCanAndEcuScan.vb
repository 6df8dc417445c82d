Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Top-level indices 3, 4 and 5 below are right only when TreeView1 starts with no nodes; the
    ''' three header nodes take indices 0 to 2, so "Trame 2180:" becomes Nodes(3).
    ''' </summary>
    Public Sub tree_DPO()
        TreeView1.Nodes.Add("Addres: 6E")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword2: 8F")
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(3).Nodes.Add("ECU no:")
        TreeView1.Nodes(3).Nodes.Add("Code diagnostic:")
        TreeView1.Nodes(3).Nodes.Add("Supplier no:")
        TreeView1.Nodes(3).Nodes.Add("Renault no:")
        TreeView1.Nodes(3).Nodes.Add("Project:")
        TreeView1.Nodes(3).Nodes.Add("Version program:")
        TreeView1.Nodes(3).Nodes.Add("Indice Version:")
        TreeView1.Nodes(3).Nodes.Add("No Structure Calibration:")
        TreeView1.Nodes(3).Nodes.Add("No Version Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Indice Version Calibration:")
        TreeView1.Nodes(3).Nodes.Add("No BVA:")
        ' Row numbers "0" to "10" follow the order of the eleven children just added under "Trame
        ' 2180:", so a row number and a child index refer to the same field.
        DataGridView3.Rows.Add("0", "ECU no", "-", "-")
        DataGridView3.Rows.Add("1", "Code diagnostic", "-", "-")
        DataGridView3.Rows.Add("2", "Supplier no", "-", "-")
        DataGridView3.Rows.Add("3", "Renault no", "-", "-")
        DataGridView3.Rows.Add("4", "Project", "-", "-")
        DataGridView3.Rows.Add("5", "Version program", "-", "-")
        DataGridView3.Rows.Add("6", "Indice Version", "-", "-")
        DataGridView3.Rows.Add("7", "No Structure Calibration", "-", "-")
        DataGridView3.Rows.Add("8", "No Version Calibration", "-", "-")
        DataGridView3.Rows.Add("9", "Indice Version Calibration", "-", "-")
        DataGridView3.Rows.Add("10", "No BVA", "-", "-")

        ' This is the fifth top-level node, so its children are reached through Nodes(4).
        TreeView1.Nodes.Add("Trame 2190:")
        TreeView1.Nodes(4).Nodes.Add("YEAR:")
        TreeView1.Nodes(4).Nodes.Add("MONTH:")
        TreeView1.Nodes(4).Nodes.Add("DAY:")
        TreeView1.Nodes.Add("Trame 21A1:")
        TreeView1.Nodes(5).Nodes.Add("Gearbox State:")
        TreeView1.Nodes(5).Nodes.Add("Vehicule Speed:")
        TreeView1.Nodes(5).Nodes.Add("Regime moteur:")
        TreeView1.Nodes(5).Nodes.Add("Turbine Rev:")
        TreeView1.Nodes(5).Nodes.Add("Oil Temperature:")
        TreeView1.Nodes(5).Nodes.Add("Torque Turbine calculated:")
        TreeView1.Nodes(5).Nodes.Add("Torque Engine:")
        TreeView1.Nodes(5).Nodes.Add("Torque Turbine measured:")
        TreeView1.Nodes(5).Nodes.Add("Position Pedal:")
        ' Both "Position Pedal:" entries count as separate children, which puts "Flags Sortie:" at
        ' child index 10. Gearbox State is 0 and the second Position Pedal is 9.
        TreeView1.Nodes(5).Nodes.Add("Position Pedal:")
        TreeView1.Nodes(5).Nodes.Add("Flags Sortie:")

        ' Nodes(10) is the "Flags Sortie:" node added just above. Each flags node gets exactly
        ' eight entries, and the "-:" placeholders keep that count at eight.
        TreeView1.Nodes(5).Nodes(10).Nodes.Add("Estompage actif:")
        TreeView1.Nodes(5).Nodes(10).Nodes.Add("Climatisation:")
        TreeView1.Nodes(5).Nodes(10).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(10).Nodes.Add("Demande de retro:")
        TreeView1.Nodes(5).Nodes(10).Nodes.Add("Alimentation EVS:")
        TreeView1.Nodes(5).Nodes(10).Nodes.Add("Huile veille:")
        TreeView1.Nodes(5).Nodes(10).Nodes.Add("Temperature huile extreme:")
        TreeView1.Nodes(5).Nodes(10).Nodes.Add("-:")
        ' This becomes child index 11. The second "Flags Systeme:" added later becomes index 12,
        ' and each one gets its own eight entries.
        TreeView1.Nodes(5).Nodes.Add("Flags Systeme:")
        TreeView1.Nodes(5).Nodes(11).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(11).Nodes.Add("Regime turbine max:")
        TreeView1.Nodes(5).Nodes(11).Nodes.Add("Anticalage:")
        TreeView1.Nodes(5).Nodes(11).Nodes.Add("Emballement turbine:")
        TreeView1.Nodes(5).Nodes(11).Nodes.Add("Alimentation EVS:")
        TreeView1.Nodes(5).Nodes(11).Nodes.Add("Pontage phase 2:")
        TreeView1.Nodes(5).Nodes(11).Nodes.Add("Pontage phasw 1:")
        TreeView1.Nodes(5).Nodes(11).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes.Add("Flags Systeme:")
        TreeView1.Nodes(5).Nodes(12).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(12).Nodes.Add("Freinage o:")
        TreeView1.Nodes(5).Nodes(12).Nodes.Add("Detection roue glisante:")
        TreeView1.Nodes(5).Nodes(12).Nodes.Add("Info pied leger:")
        TreeView1.Nodes(5).Nodes(12).Nodes.Add("Fontion anti a-acoup:")
        TreeView1.Nodes(5).Nodes(12).Nodes.Add("Detection blocage de roue:")
        TreeView1.Nodes(5).Nodes(12).Nodes.Add("Mode manuel:")
        TreeView1.Nodes(5).Nodes(12).Nodes.Add("Mode neige:")
        ' Counting on from 12, Pressure is 13, Oil Pressure is 14 and the second Pressure is 15.
        ' The three Temporisation entries are 16 to 18, the two Correction entries are 19 and 20,
        ' Program is 21, Correction is 22 and Flags is 23.
        TreeView1.Nodes(5).Nodes.Add("Pressure:")
        TreeView1.Nodes(5).Nodes.Add("Oil Pressure:")
        TreeView1.Nodes(5).Nodes.Add("Pressure:")
        TreeView1.Nodes(5).Nodes.Add("Temporisation 1:")
        TreeView1.Nodes(5).Nodes.Add("Temporisation 2:")
        TreeView1.Nodes(5).Nodes.Add("Temporisation 3:")
        TreeView1.Nodes(5).Nodes.Add("Correction 1-2:")
        TreeView1.Nodes(5).Nodes.Add("Correction 3-4:")
        TreeView1.Nodes(5).Nodes.Add("Program:")
        TreeView1.Nodes(5).Nodes.Add("Correction:")
        TreeView1.Nodes(5).Nodes.Add("Flags:")

        ' Index 23 is the twenty-fourth child of Nodes(5) added so far, so it depends on the exact
        ' count of the Adds above.
        TreeView1.Nodes(5).Nodes(23).Nodes.Add("ESP:")
        TreeView1.Nodes(5).Nodes(23).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(23).Nodes.Add("Neige ESP:")
        TreeView1.Nodes(5).Nodes(23).Nodes.Add("Montants ESP:")
        TreeView1.Nodes(5).Nodes(23).Nodes.Add("Descendants ESP:")
        TreeView1.Nodes(5).Nodes(23).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(23).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(23).Nodes.Add("-:")
        ' The 27 frames added from here take top-level indices 6 to 32 and get no children.
        TreeView1.Nodes.Add("Trame 21A2:")
        TreeView1.Nodes.Add("Trame 21A3:")
        TreeView1.Nodes.Add("Trame 21A4:")
        TreeView1.Nodes.Add("Trame 21A5:")
        TreeView1.Nodes.Add("Trame 21A6:")
        TreeView1.Nodes.Add("Trame 21A7:")
        TreeView1.Nodes.Add("Trame 21A8:")
        TreeView1.Nodes.Add("Trame 21A9:")
        TreeView1.Nodes.Add("Trame 21AA:")
        TreeView1.Nodes.Add("Trame 21AB:")
        TreeView1.Nodes.Add("Trame 21AC:")
        TreeView1.Nodes.Add("Trame 21AD:")
        TreeView1.Nodes.Add("Trame 21AE:")
        TreeView1.Nodes.Add("Trame 21AF:")
        TreeView1.Nodes.Add("Trame 21C0:")
        TreeView1.Nodes.Add("Trame 21C1:")
        TreeView1.Nodes.Add("Trame 21C2:")
        TreeView1.Nodes.Add("Trame 21C3:")
        TreeView1.Nodes.Add("Trame 21C4:")
        TreeView1.Nodes.Add("Trame 21C5:")
        TreeView1.Nodes.Add("Trame 21C6:")
        TreeView1.Nodes.Add("Trame 21C7:")
        TreeView1.Nodes.Add("Trame 21C8:")
        TreeView1.Nodes.Add("Trame 21C9:")
        TreeView1.Nodes.Add("Trame 21CA:")
        TreeView1.Nodes.Add("Trame 21CB:")
        TreeView1.Nodes.Add("Trame 21CC:")

    End Sub

    ''' <summary>
    ''' Uses Nodes(0), so it assumes an empty tree. "Trame 2180:" gets six children, and the three
    ''' frames after it get none.
    ''' </summary>
    Public Sub Tree_BOSCHEDC_CAN()

        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(0).Nodes.Add("ECU:")
        TreeView1.Nodes(0).Nodes.Add("Diag:")
        TreeView1.Nodes(0).Nodes.Add("Supplier:")
        TreeView1.Nodes(0).Nodes.Add("Hardware:")
        TreeView1.Nodes(0).Nodes.Add("Program:")
        TreeView1.Nodes(0).Nodes.Add("Version:")
        TreeView1.Nodes.Add("Trame 2181:")
        TreeView1.Nodes.Add("Trame 2182:")
        TreeView1.Nodes.Add("Trame 21A0:")

    End Sub
    ''' <summary>
    ''' Beeps twice and appends "initialisation" to the TextBox7 log before calling obd_5baud_init.
    ''' The timer is then disabled, so one enabling of Timer2 gives one initialisation attempt.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Beep()
        Beep()
        TextBox7.Text = TextBox7.Text & " " & "initialisation" & " "
        obd_5baud_init()
        Timer2.Enabled = False
    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub

    ''' <summary>
    ''' Each row holds a parameter number, a label, the current key_ field value and a unit. The row
    ''' numbers match the key_ suffixes, which is why they skip, for example from #6 to #11.
    ''' </summary>
    Private Sub datagrid()
        DataGridView1.Rows.Add("#1", "Manifold Air Pressure", key_01, "mBar")
        DataGridView1.Rows.Add("#2", "Engine Coolant Temperature", key_02, "°C")
        DataGridView1.Rows.Add("#3", "Intake Air Temperature", key_03, "°C")
        DataGridView1.Rows.Add("#4", "Battery Voltage", key_04, "V")
        DataGridView1.Rows.Add("#5", "Oxygen Sensor", key_05, "mVolt")
        DataGridView1.Rows.Add("#6", "Engine Speed", key_06, "RPM")

        DataGridView1.Rows.Add("#11", "Waste gate turbo", key_11, "%")
        DataGridView1.Rows.Add("#12", "Regulation Ralenti", key_12, "value")
        DataGridView1.Rows.Add("#13", "Cliquetis", key_13, "value")
        DataGridView1.Rows.Add("#14", "Engine speed difference", key_14, "RPM")
        DataGridView1.Rows.Add("#15", "Detonation correction", key_15, "°D")
        DataGridView1.Rows.Add("#16", "Atmospheric pressure", key_16, "mBar")
        DataGridView1.Rows.Add("#17", "Throttle position", key_17, "pos")
        DataGridView1.Rows.Add("#18", "Vitesse", key_18, "km/h")

        DataGridView1.Rows.Add("#21", "Adaption Regulation Ralenti", key_21, "%")
        DataGridView1.Rows.Add("#30", "Adaption running", key_30, "value")
        DataGridView1.Rows.Add("#31", "Adaption stationary", key_31, "value")
        DataGridView1.Rows.Add("#35", "Adaption air/gasoline", key_35, "value")

        DataGridView1.Rows.Add("#50", "Injection duration", key_50, "ms")
        DataGridView1.Rows.Add("#51", "Avance", key_51, "°D")
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form1.Timer1.Enabled = False
        Form1.Hide()
        MsgBox("Connect the AGV4500 OBD-DIAG device with D2XX drivers." & vbCrLf)
        Form2.ComboBox2.Text = "ECU SCAN"
        comopen()
        If FT_Status <> FT_OK Then Exit Sub
        I = 1
        Timer11.Enabled = True
    End Sub
    ''' <summary>
    ''' Form2's timers are switched off on every tick and switched back on only after the last
    ''' address. This keeps them from running while the scan is in progress.
    ''' </summary>
    Private Sub Timer11_Tick(sender As Object, e As EventArgs) Handles Timer11.Tick
        Beep()
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        Dim addres_ As String = ""
        If I = 1 Then addres_ = "01"
        If I = 2 Then addres_ = "02"
        If I = 3 Then addres_ = "07"
        If I = 4 Then addres_ = "08"
        If I = 5 Then addres_ = "0B"
        If I = 6 Then addres_ = "0D"
        If I = 7 Then addres_ = "0E"
        If I = 8 Then addres_ = "0F"
        If I = 9 Then addres_ = "10"
        If I = 10 Then addres_ = "13"
        If I = 11 Then addres_ = "1A"
        If I = 12 Then addres_ = "1C"
        If I = 13 Then addres_ = "26"
        If I = 14 Then addres_ = "29"
        If I = 15 Then addres_ = "2A"
        If I = 16 Then addres_ = "2C"
        If I = 17 Then addres_ = "2F"
        If I = 18 Then addres_ = "31"
        If I = 19 Then addres_ = "32"
        If I = 20 Then addres_ = "37"
        If I = 21 Then addres_ = "3A"
        If I = 22 Then addres_ = "51"
        If I = 23 Then addres_ = "52"
        If I = 24 Then addres_ = "58"
        If I = 25 Then addres_ = "6E"
        If I = 26 Then addres_ = "73"
        If I = 27 Then addres_ = "79"
        If I = 28 Then addres_ = "7A"
        If I = 29 Then addres_ = "AB"
        If I = 30 Then addres_ = "AE"
        If I = 31 Then addres_ = "B0"
        If I = 32 Then addres_ = "F1"

        ' Every address is probed with 10400 first. The checks below probe some addresses a second
        ' time with 9600 or 2400.
        GET_ECU(addres_, 10400)

        ' For example, I = 13 gives "26", which is probed at 10400 and then at 9600. I = 16 gives
        ' "2C", which matches the next check instead and is probed at 10400 and then at 2400.
        If addres_ = "7A" Or addres_ = "01" Or
               addres_ = "29" Or addres_ = "04" Or addres_ = "2A" Or addres_ = "2F" Or addres_ = "26" Then
            GET_ECU(addres_, 9600)
        End If
        If addres_ = "2C" Or addres_ = "52" Then
            GET_ECU(addres_, 2400)
        End If

        I = I + 1
        If I > 32 Then
            Timer11.Enabled = False
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the shared FT_Status, FT_Serial_Number, FT_Description and FT_Handle. Ptr is never
    ''' assigned, so both string queries read the device at index 0. Only a failed open shows a
    ''' message; every other failure exits quietly with FT_Status left at the failing code for the
    ''' caller to check.
    ''' </summary>
    Public Sub comopen()

        Dim Devices As Int32
        Dim Ptr As Integer
        Static Returned As Integer = 0
        Dim DeviceStringBuffer As String
        Dim NameBuffer As String = vbNullChar

        FT_Status = FT_GetNumberOfDevices(Devices, NameBuffer, &H80000000)
        If FT_Status <> FT_OK Then Exit Sub

        ' The driver writes a null-terminated string into a buffer that must already have room.
        ' That is why the buffer is filled with 16 spaces here and 64 for the description.
        DeviceStringBuffer = Space(16)
        FT_Status = FT_GetDeviceString(Ptr, DeviceStringBuffer, FT_LIST_BY_INDEX Or FT_OPEN_BY_SERIAL_NUMBER)
        If FT_Status <> FT_OK Then Exit Sub
        ' Keeps the text before the first null character. For example, a buffer holding "ABC"
        ' followed by a null gives InStr = 4, so Left takes 3 characters and returns "ABC".
        FT_Serial_Number = Strings.Left(DeviceStringBuffer, InStr(1, DeviceStringBuffer, vbNullChar) - 1)

        DeviceStringBuffer = Space(64)
        FT_Status = FT_GetDeviceString(Ptr, DeviceStringBuffer, FT_LIST_BY_INDEX Or FT_OPEN_BY_DESCRIPTION)
        If FT_Status <> FT_OK Then Exit Sub
        FT_Description = Strings.Left(DeviceStringBuffer, InStr(1, DeviceStringBuffer, vbNullChar) - 1)

        ' Opens the device by the description just read, and the handle returned here is used by
        ' all later D2XX calls.
        FT_Status = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, FT_Handle)
        If FT_Status <> FT_OK Then
            MsgBox("Failed to open device.")
            Exit Sub
        End If
        ' Resets the device and then purges both receive and transmit buffers, so bytes left from
        ' earlier traffic are not read as part of the first probe.
        FT_Status = FT_ResetDevice(FT_Handle)
        If FT_Status <> FT_OK Then Exit Sub
        FT_Status = FT_Purge(FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)
        If FT_Status <> FT_OK Then Exit Sub

    End Sub
End Class
