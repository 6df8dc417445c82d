' Scans vehicle control units over a K-line through an FTDI USB adapter and lists the ones that
' answer. Button1 starts Timer11, and each tick probes one address from a fixed table of 32 hex
' addresses by calling GET_ECU. GET_ECU repeats init until the reply is long enough, pulls the
' 0x55 sync byte and two following bytes out of the reply, and adds a row to DataGridView4. init
' does the 5 baud address wake-up by toggling the adapter's break state on the FT_Handle that
' comopen opens. Form2's two timers are held off while a probe runs and are switched back on when
' the scan ends.
Imports D2XX_Unit_NET
Imports System
Imports System.Timers
Imports System.Threading
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills DataGridView1 with one row per live value, in the columns label, description, current
    ''' value from the matching key_ field, and unit.
    ''' </summary>
    Private Sub datagrid()
        DataGridView1.Rows.Add("#1", "Manifold Air Pressure", key_01, "mBar")
        DataGridView1.Rows.Add("#2", "Engine Coolant Temperature", key_02, "°C")
        DataGridView1.Rows.Add("#3", "Intake Air Temperature", key_03, "°C")
        DataGridView1.Rows.Add("#4", "Battery Voltage", key_04, "V")
        DataGridView1.Rows.Add("#5", "Oxygen Sensor", key_05, "mVolt")
        DataGridView1.Rows.Add("#6", "Engine Speed", key_06, "RPM")
        DataGridView1.Rows.Add("#11", "Waste gate turbo", key_11, "%")
        DataGridView1.Rows.Add("#12", "Regulation Ralenti", key_12, "%")
        DataGridView1.Rows.Add("#13", "Cliquetis", key_13, "value")
        DataGridView1.Rows.Add("#14", "Engine speed difference", key_14, "RPM")
        DataGridView1.Rows.Add("#15", "Detonation correction", key_15, "°D")
        DataGridView1.Rows.Add("#16", "Atmospheric pressure", key_16, "mBar")
        DataGridView1.Rows.Add("#17", "Throttle position", key_17, "pos")
        DataGridView1.Rows.Add("#18", "Vitesse", key_18, "km/h")
        DataGridView1.Rows.Add("#21", "Adaption Regulation Ralenti", key_30, "%")
        DataGridView1.Rows.Add("#30", "Adaption running", key_30, "value")
        DataGridView1.Rows.Add("#31", "Adaption stationary", key_31, "value")
        DataGridView1.Rows.Add("#35", "Adaption air/gasoline", key_35, "value")
        DataGridView1.Rows.Add("#50", "Injection duration", key_30, "ms")
        DataGridView1.Rows.Add("#51", "Avance", key_30, "°D")
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Stops Form1's timer before hiding Form1, so that its ticks do not run while the scan
        ' owns the adapter.
        Form1.Timer1.Enabled = False
        Form1.Hide()
        MsgBox("Connect the AGV4500 OBD-DIAG device with D2XX drivers." & vbCrLf)
        Form2.ComboBox2.Text = "ECU SCAN"
        ' Restarts the scan at the first entry of Timer11_Tick's address table.
        I = 1
        Timer11.Enabled = True
    End Sub

    Private Sub Timer11_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer11.Tick
        Beep()
        ' Form2's timers are switched off on every tick, because init turns them back on at its
        ' end.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' Maps the scan index 1..32 to a two-digit hex address. An index outside that range leaves
        ' H empty.
        Dim H As String = ""
        If I = 1 Then H = "01"
        If I = 2 Then H = "02"
        If I = 3 Then H = "07"
        If I = 4 Then H = "08"
        If I = 5 Then H = "0B"
        If I = 6 Then H = "0D"
        If I = 7 Then H = "0E"
        If I = 8 Then H = "0F"
        If I = 9 Then H = "10"
        If I = 10 Then H = "13"
        If I = 11 Then H = "1A"
        If I = 12 Then H = "1C"
        If I = 13 Then H = "26"
        If I = 14 Then H = "29"
        If I = 15 Then H = "2A"
        If I = 16 Then H = "2C"
        If I = 17 Then H = "2F"
        If I = 18 Then H = "31"
        If I = 19 Then H = "32"
        If I = 20 Then H = "37"
        If I = 21 Then H = "3A"
        If I = 22 Then H = "51"
        If I = 23 Then H = "52"
        If I = 24 Then H = "58"
        If I = 25 Then H = "6E"
        If I = 26 Then H = "73"
        If I = 27 Then H = "79"
        If I = 28 Then H = "7A"
        If I = 29 Then H = "AB"
        If I = 30 Then H = "AE"
        If I = 31 Then H = "B0"
        If I = 32 Then H = "F1"
        ' Every address is first tried at 10400 baud. Some are tried again at 9600 or 2400 baud,
        ' and each speed that answers adds its own row.
        GET_ECU(H, 10400)
        If H = "7A" Or H = "01" Or H = "29" Or H = "04" Or H = "2A" Or H = "2F" Or H = "26" Then
            GET_ECU(H, 9600)
        End If
        If H = "2C" Or H = "52" Then
            GET_ECU(H, 2400)
        End If
        ' After index 32 the scan stops and Form2's timers resume. Each tick blocks the UI thread
        ' for at least one full init, about 3.4 s per attempt.
        I = I + 1
        If I > 32 Then
            Timer11.Enabled = False
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Reads the serial number and description of the adapter into FT_Serial_Number and
    ''' FT_Description, then opens it by description, resets it and empties both buffers. On any
    ''' failure it returns early and leaves the failing code in FT_Status.
    ''' </summary>
    Public Sub comopen()
        Dim numDevices As Integer, sernum As String, BufPtr As Integer
        ' devIndex is kept between calls but is not read here. BufPtr stays 0, so both string
        ' queries refer to the first device.
        Static devIndex As Integer = 0
        FT_Status = FT_GetNumberOfDevices(numDevices, vbNullChar, &H80000000)
        If FT_Status <> FT_OK Then Exit Sub
        sernum = Space(16)
        FT_Status = FT_GetDeviceString(BufPtr, sernum, &H40000001)
        If FT_Status <> FT_OK Then Exit Sub
        ' if string contains ISO8859-1 end marker truncate string
        FT_Serial_Number = Microsoft.VisualBasic.Left(sernum, InStr(1, sernum, Chr(0)) - 1)
        ' The description needs a larger buffer than the serial number, so sernum is refilled with
        ' 64 spaces before the second query.
        sernum = Space(64)
        FT_Status = FT_GetDeviceString(BufPtr, sernum, &H40000002)
        If FT_Status <> FT_OK Then Exit Sub
        FT_Description = Microsoft.VisualBasic.Left(sernum, InStr(1, sernum, Chr(0)) - 1)
        FT_Status = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, FT_Handle)
        If FT_Status <> FT_OK Then MsgBox("Failed to open device."): Exit Sub
        FT_Status = FT_ResetDevice(FT_Handle)
        If FT_Status <> FT_OK Then Exit Sub
        FT_Status = FT_Purge(FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)
        If FT_Status <> FT_OK Then Exit Sub
    End Sub
    ''' <summary>
    ''' Sends address as a 5 baud frame on the K-line, waits for a sync byte and returns the reply
    ''' text, which is also appended to TextBox1.
    ''' </summary>
    Public Function init(address As String, baudrate As Integer) As String
        Dim addr As String = "00000000", bit0 As String, bit1 As String, bit2 As String, bit3 As String, bit4 As String
        Dim bit5 As String, bit6 As String, bit7 As String, x As String = "", bits As String
        Dim n, m As Integer, RxBuffer As Byte
        addr = HexToBin(address)
        ' Builds the inverted level for each bit, taking bit0 from the last character, so the
        ' least significant bit is sent first. A "1" here turns break on, which pulls the line
        ' low. For example, if addr is "00000001", bit0 is "0" (line high) and bit1 to bit7 are
        ' "1" (line low).
        If Mid(addr, 8, 1) = "0" Then bit0 = "1" Else bit0 = "0"
        If Mid(addr, 7, 1) = "0" Then bit1 = "1" Else bit1 = "0"
        If Mid(addr, 6, 1) = "0" Then bit2 = "1" Else bit2 = "0"
        If Mid(addr, 5, 1) = "0" Then bit3 = "1" Else bit3 = "0"
        If Mid(addr, 4, 1) = "0" Then bit4 = "1" Else bit4 = "0"
        If Mid(addr, 3, 1) = "0" Then bit5 = "1" Else bit5 = "0"
        If Mid(addr, 2, 1) = "0" Then bit6 = "1" Else bit6 = "0"
        If Mid(addr, 1, 1) = "0" Then bit7 = "1" Else bit7 = "0"
        bits = bit0 & "-" & bit1 & "-" & bit2 & "-" & bit3 & "-" & bit4 & "-" & bit5 & "-" & bit6 & "-" & bit7
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for " & Str(baudrate) & " baud"
        FT_Status = FT_SetBaudRate(FT_Handle, baudrate)
        TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
        TextBox7.Text = TextBox7.Text & vbCrLf & "Address : " & address
        TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > " & bits & " 5 baud init sync "
        ' 300 ms of idle line comes first, then break on for 200 ms as the start bit. At 200 ms
        ' per bit the frame runs at 5 bits per second.
        Thread.Sleep(300)
        FT_Status = FT_SetBreakOn(FT_Handle)
        Thread.Sleep(200)
        ' The eight data bits are sent only if the start bit's break call succeeded. Otherwise the
        ' failure is only logged, and the code still goes on to listen.
        If FT_Status = FT_OK Then
            If bit0 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            If bit1 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            If bit2 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            If bit3 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            If bit4 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            If bit5 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            If bit6 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            If bit7 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            ' Releasing the break gives the high stop bit that ends the frame.
            FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
        Else
            If FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
            End If
        End If
        Thread.Sleep(1000)
        TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
        n = 0
        RxBuffer = 255
        m = 0
        ' Polls single bytes up to 100 times. The loop ends on 0x55, or as soon as any read
        ' returns a byte (m not 0), whatever its value. RxBuffer starts at 255 so that the first
        ' test passes.
        While n < 100 And RxBuffer <> &H55 And m = 0
            n = n + 1
            FT_Status = FT_Read_Bytes(FT_Handle, RxBuffer, 1, m)
        End While
        n = 0
        m = 0
        Thread.Sleep(50)
        x = read_line_obd2("> ")
        ' A reply of exactly "> 20 " is reported as unavailable instead of being returned raw.
        If x = "> 20 " Then x = "not available"
        TextBox1.Text = TextBox1.Text & x
        Thread.Sleep(50)
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        init = x
    End Function
    ''' <summary>
    ''' Probes one address at one baud rate and records a DataGridView4 row only if a usable reply
    ''' arrives. ECU stays 0, so the first column is 0 in every row.
    ''' </summary>
    Public Sub GET_ECU(H As String, BAUDRATE As Integer)  'LEES
        Dim N As Integer, ECU As Integer
        Dim ecuName As String = "-", BR As String = "-", KW1 As String = "-", KW2 As String = "-"
        Dim initResult As String
        ECU = 0
        initResult = "-" : KW1 = "-" : KW2 = "-" : N = 0
        ecuName = "-"
        ' Picks a display name for the address. An address that is not listed keeps "-".
        If H = "01" Then ecuName = "ABS"
        If H = "02" Then ecuName = "Suspension"
        If H = "04" Then ecuName = "Steering"
        If H = "07" Then ecuName = "Lights"
        If H = "08" Then ecuName = "UCH"
        If H = "0B" Then ecuName = "ACC"
        If H = "0D" Then ecuName = "Parking brake"
        If H = "0E" Then ecuName = "Parking sonar"
        If H = "0F" Then ecuName = "Handsfree kit"
        If H = "10" Then ecuName = "Engine Mascot"
        If H = "13" Then ecuName = "Audio"
        If H = "1A" Then ecuName = "Heater"
        If H = "1C" Then ecuName = "X64"
        If H = "26" Then ecuName = "UCH"
        If H = "29" Then ecuName = "Aircon"
        If H = "2A" Then ecuName = "Seats"
        If H = "2C" Then ecuName = "Airbag"
        If H = "2F" Then ecuName = "Transponder IR"
        If H = "31" Then ecuName = "Key transponder"
        If H = "32" Then ecuName = "Charger"
        If H = "37" Then ecuName = "Electric vehicle"
        If H = "38" Then ecuName = "Alarm"
        If H = "3A" Then ecuName = "CAN"
        If H = "51" Then ecuName = "Instrument panel"
        If H = "52" Then ecuName = "Voice synthesizer"
        If H = "58" Then ecuName = "Navigation"
        If H = "6E" Then ecuName = "Automatic gearbox"
        If H = "73" Then ecuName = "Clutch controller"
        If H = "79" Then ecuName = "LPG"
        If H = "7A" Then ecuName = "Engine ECU"
        If H = "AB" Then ecuName = "Speed regulator"
        If H = "AE" Then ecuName = "UCH"
        If H = "B0" Then ecuName = "Key transponder"
        If H = "F1" Then ecuName = "Clutch controller"
        TextBox7.Text = "INIT > "
        ' Calls init up to 20 times, stopping once the reply has at least 6 characters. Each
        ' attempt takes several seconds.
        While Len(initResult) < 6 And N < 20
            initResult = init(H, BAUDRATE)
            N = N + 1
        End While
        If Len(initResult) > 5 Then
            ' The reply is read as 3-character fields after a two-character prefix, and the code
            ' looks for "55" in the fields at positions 6, 9, 12, 15 and 18. The two fields after
            ' it become KW1 and KW2. Every check runs, so a later match overrides an earlier one.
            ' Example: "> 00 55 12 34 " has length 14, Mid(6,2) is "55", so KW1 is "12" and KW2 is
            ' "34". With no match, BR, KW1 and KW2 stay "-".
            If Len(initResult) > 13 Then If Mid(initResult, 6, 2) = "55" Then BR = "0x55" : KW1 = Mid(initResult, 9, 2) : KW2 = Mid(initResult, 12, 2)
            If Len(initResult) > 16 Then If Mid(initResult, 9, 2) = "55" Then BR = "0x55" : KW1 = Mid(initResult, 12, 2) : KW2 = Mid(initResult, 15, 2)
            If Len(initResult) > 19 Then If Mid(initResult, 12, 2) = "55" Then BR = "0x55" : KW1 = Mid(initResult, 15, 2) : KW2 = Mid(initResult, 18, 2)
            If Len(initResult) > 22 Then If Mid(initResult, 15, 2) = "55" Then BR = "0x55" : KW1 = Mid(initResult, 18, 2) : KW2 = Mid(initResult, 21, 2)
            If Len(initResult) > 25 Then If Mid(initResult, 18, 2) = "55" Then BR = "0x55" : KW1 = Mid(initResult, 21, 2) : KW2 = Mid(initResult, 24, 2)
            DataGridView4.Rows.Add(ECU, ecuName, H, BAUDRATE, BR, KW1, KW2, initResult)
        End If

    End Sub

End Class
