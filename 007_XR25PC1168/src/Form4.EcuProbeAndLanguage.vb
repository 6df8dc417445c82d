' Probes a vehicle control unit over the K-line with a 5-baud slow init, sent bit by bit through
' the FTDI break signal, and records its answer, and it can also send a language frame. GET_ECU
' names the unit from its hex address and calls init until the reply text is long enough. It then
' takes the 0x55 byte and the two bytes after it from that text and adds a row to DataGridView4.
' init stops Form2's Timer1 and Timer2 while it drives the line and restarts them before it
' returns. Button3_Click stops this form's timers and, when Form2's selection is "32", sends one
' of six frames chosen by a grid cell.
Imports System.Threading
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    Public Function init(ByVal address As String, ByVal baudrate As Integer) As String
        Dim b1, b2, b3, b4, b5, b6, b7, b8 As String
        Dim offset As Integer
        Dim longueur_trame As Integer
        Dim donnee As Byte
        Dim sequence As String
        Dim trame As String = ""
        Dim addresse_binaire As String = "00000000"
        addresse_binaire = HexToBin(address)

        ' Bits are read from the last character of the binary string first (least significant bit
        ' first), and each is inverted: b = "1" means the address bit is 0, which is later sent as
        ' a break (line low). If HexToBin("10") gives 00010000, the sequence is 1-1-1-1-0-1-1-1.
        If Mid(addresse_binaire, 8, 1) = "0" Then b1 = "1" Else b1 = "0"
        If Mid(addresse_binaire, 7, 1) = "0" Then b2 = "1" Else b2 = "0"
        If Mid(addresse_binaire, 6, 1) = "0" Then b3 = "1" Else b3 = "0"
        If Mid(addresse_binaire, 5, 1) = "0" Then b4 = "1" Else b4 = "0"
        If Mid(addresse_binaire, 4, 1) = "0" Then b5 = "1" Else b5 = "0"
        If Mid(addresse_binaire, 3, 1) = "0" Then b6 = "1" Else b6 = "0"
        If Mid(addresse_binaire, 2, 1) = "0" Then b7 = "1" Else b7 = "0"
        If Mid(addresse_binaire, 1, 1) = "0" Then b8 = "1" Else b8 = "0"

        sequence = b1 & "-" & b2 & "-" & b3 & "-" & b4 & "-" & b5 & "-" & b6 & "-" & b7 & "-" & b8

        Form2.Timer1.Enabled = False

        Form2.Timer2.Enabled = False

        TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for " & Str(baudrate) & " baud"

        FT_Status = FT_SetBaudRate(FT_Handle, baudrate) 'reglage vitesse FTDI

        TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"

        TextBox7.Text = TextBox7.Text & vbCrLf & "Address : " & address

        'init 5 baud
        TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1" & " " & " > " & sequence & " 5 baud init sync "
        ' The line is held high for 300 ms before the start bit.
        Thread.Sleep(300)

        ' A break pulls the line low, giving the start bit. Each 200 ms step is one bit time at 5
        ' baud.
        FT_Status = FT_SetBreakOn(FT_Handle)
        Thread.Sleep(200)


        ' Only the status of the start-bit break is checked. If it failed, no address bits are
        ' sent, but the waits and the read below still run.
        If FT_Status = FT_OK Then
            Beep()
            ' idle = 1 start bit = 0 
            If b1 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            If b2 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            If b3 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            If b4 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            If b5 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            If b6 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            If b7 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            If b8 = "1" Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
            ' The stop bit leaves the line released (high), and it stays that way for the reply.
            FT_Status = FT_SetBreakOff(FT_Handle) 'stop bit
            Thread.Sleep(200)
        ElseIf FT_Status <> FT_OK Then
            TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
        End If
        Thread.Sleep(500)

        TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "

        'sync byte
        offset = 0
        donnee = &HFF
        longueur_trame = 0
        ' Reads one byte at a time and stops on 0x55, on any read that reports a byte count, or
        ' after 100 reads. The byte read is not kept.
        Do While offset < 100 And Not (donnee = &H55) And longueur_trame = 0
            offset = offset + 1
            FT_Status = FT_Read_Bytes(FT_Handle, donnee, 1, longueur_trame)
        Loop

        'sync received but not used, 5 baud already negociated do not need to do the math
        offset = 0
        longueur_trame = 0
        ' Waits one second before the reply line is collected.
        Thread.Sleep(1000)

        trame = read_line_obd2("> ")

        ' An empty reply, "> " alone, is reported as "not available". That text is 13 characters
        ' long, so GET_ECU stops retrying and still adds a row with "-" values.
        If trame = "> " Then trame = "not available"
        TextBox1.Text &= trame
        Thread.Sleep(50)

        ' Restarts the timers stopped at the top, on every path through the method.
        Form2.Timer1.Enabled = True

        Form2.Timer2.Enabled = True

        init = trame

    End Function ' 5 baud init

    Public Sub GET_ECU(ByVal address As String, ByVal BAUDRATE As Integer)
        Dim b01 As String = "-"
        Dim init_ok As String = "-"

        Dim resp02 As String = "-"
        Dim resp03 As String = "-"
        Dim unit_name As String = "-"

        Dim record As Integer
        Dim [TRY] As Integer = 1

        record = 0

        Select Case address
            Case "01" : unit_name = "ABS"
            Case "02" : unit_name = "Suspension"
            Case "04" : unit_name = "Steering"
            Case "07" : unit_name = "Lights"
            Case "08" : unit_name = "UCH"
            Case "0B" : unit_name = "ACC"
            Case "0D" : unit_name = "Parking brake"
            Case "0E" : unit_name = "Parking sonar"
            Case "0F" : unit_name = "Handsfree kit"
            Case "10" : unit_name = "Engine Mascot"
            Case "13" : unit_name = "Audio"
            Case "1A" : unit_name = "Heater"
            Case "1C" : unit_name = "X64"
            Case "26" : unit_name = "UCH"
            Case "29" : unit_name = "Aircon"
            Case "2A" : unit_name = "Seats"
            Case "2C" : unit_name = "Airbag"
            Case "2F" : unit_name = "Transponder IR"
            Case "31" : unit_name = "Key transponder"
            Case "32" : unit_name = "Charger"
            Case "37" : unit_name = "Electric vehicle"
            Case "38" : unit_name = "Alarm"
            Case "3A" : unit_name = "CAN"
            Case "51" : unit_name = "Instrument panel"
            Case "52" : unit_name = "Voice synthesizer"
            Case "58" : unit_name = "Navigation"
            Case "6E" : unit_name = "Automatic gearbox"
            Case "73" : unit_name = "Clutch controller"
            Case "79" : unit_name = "LPG"
            Case "7A" : unit_name = "Engine ECU"
            Case "AB" : unit_name = "Speed regulator"
            Case "AE" : unit_name = "UCH"
            Case "B0" : unit_name = "Key transponder"
            Case "F1" : unit_name = "Clutch controller"
            Case Else : unit_name = "-"

        End Select


        ' init_ok starts as "-", so at least one attempt is made. TRY starts at 1 and is raised
        ' before each call, so init runs at most five times. Any reply of 12 or more characters
        ' ends the retries.
        Do Until Len(init_ok) >= 12 Or [TRY] >= 6
            TextBox7.Text = "INIT > attempt: " & Str([TRY]) & init_ok
            [TRY] += 1
            init_ok = init(address, BAUDRATE)
        Loop

        ' If every attempt gave five characters or fewer, no row is added.
        If Len(init_ok) > 5 Then

            ' Candidate positions for "55" step by 3 (two hex digits plus one separator). A later
            ' match overwrites an earlier one. Each length guard makes sure resp03's two
            ' characters exist: for "55" at 9, resp03 sits at 15-16, so the text must be at least
            ' 17 long.
            If Len(init_ok) > 13 Then
                If Mid(init_ok, 6, 2) = "55" Then b01 = "0x55" : resp02 = Mid(init_ok, 9, 2) : resp03 = Mid(init_ok, 12, 2)
            End If
            If Len(init_ok) > 16 Then
                If Mid(init_ok, 9, 2) = "55" Then b01 = "0x55" : resp02 = Mid(init_ok, 12, 2) : resp03 = Mid(init_ok, 15, 2)
            End If
            If Len(init_ok) > 19 Then
                If Mid(init_ok, 12, 2) = "55" Then b01 = "0x55" : resp02 = Mid(init_ok, 15, 2) : resp03 = Mid(init_ok, 18, 2)
            End If
            If Len(init_ok) > 22 Then
                If Mid(init_ok, 15, 2) = "55" Then b01 = "0x55" : resp02 = Mid(init_ok, 18, 2) : resp03 = Mid(init_ok, 21, 2)
            End If
            If Len(init_ok) > 25 Then
                If Mid(init_ok, 18, 2) = "55" Then b01 = "0x55" : resp02 = Mid(init_ok, 21, 2) : resp03 = Mid(init_ok, 24, 2)
            End If

            ' record stays 0, so every row gets the same first column.
            DataGridView4.Rows.Add(record, unit_name, address, BAUDRATE, b01, resp02, resp03, init_ok)

        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        '51 for all ECU via 25R

        Timer1.Enabled = False
        ' These timers of this form are stopped and this handler does not restart them.
        Timer4.Enabled = False
        Timer5.Enabled = False

        If Form2.ComboBox1.Text = "32" Then
            Dim request As String = ""
            Dim reponse As String = ""
            ' request holds the cell value as a String. The comparisons below convert it to a
            ' number. Only 1, 3, 5, 7, 9 and 11 send a frame; any other value sends nothing, and
            ' the one-second pause still runs.
            request = DataGridView6.Rows(0).Cells(3).Value


            If request = 1 Then
                write_trame_51_fr()
                Beep()
            ElseIf request = 3 Then
                write_trame_51_gb()
                Beep()
            ElseIf request = 5 Then
                write_trame_51_du()
                Beep()
            ElseIf request = 7 Then
                write_trame_51_it()
                Beep()
            ElseIf request = 9 Then
                write_trame_51_es()
                Beep()
            ElseIf request = 11 Then
                write_trame_51_nl()
                Beep()
            End If


            Thread.Sleep(1000)

        End If
    End Sub


End Class
