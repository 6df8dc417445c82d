' Drives an FTDI USB adapter to talk to an engine ECU over a K-line. Obd_5baud_init finds the
' first attached device, shows its serial number and description on Form2, opens it into the
' module-level FT_Handle, then resets and purges it. init and the write routines all send through
' that handle. init sends an address as a slow frame by switching the break on and off for 200 ms
' per bit, then waits for a 55h byte and reads the reply text. The write routines send hex-string
' frames byte by byte and pause Form2 timers while they wait for an answer; cs computes the
' one-byte additive checksum these frames end with, and datagrid fills the live-data grid.
Imports System
Imports System.IO.Ports
Imports System.Threading

Imports System.Runtime.InteropServices

Module Adress_call

    Private d As Integer
    ''' <summary>
    ''' Any failing FTDI call ends the sub without a message, except the open, which shows one. On
    ''' an early exit FT_Handle is not assigned here.
    ''' </summary>
    Sub Obd_5baud_init()

        Dim lngComPortHandle, flags, serialNumLen, locid, bufferLen, bytesReturned, deviceCount As Integer


        Dim ser As Integer = 1

        Dim serialNo, dbuffer As String

        FT_Status = FT_GetNumberOfDevices(deviceCount, vbNullChar, &H80000000)
        If FT_Status <> FT_OK Then Exit Sub

        Form2.TextBox_Count.Text = deviceCount.ToString

        ' The 16-character space buffer receives the serial number. locid is never assigned, so
        ' index 0, the first listed device, is queried.
        serialNo = Space(16)

        FT_Status = FT_GetDeviceString(locid, serialNo, FT_LIST_BY_INDEX Or FT_OPEN_BY_SERIAL_NUMBER)

        If FT_Status <> FT_OK Then Exit Sub

        ' The driver fills the buffer with a null-terminated string, and everything from the first
        ' null onward is cut off.
        FT_Serial_Number = Microsoft.VisualBasic.Left(serialNo, InStr(1, serialNo, vbNullChar) - 1)

        Form2.TextBox_Serial.Text = FT_Serial_Number

        ' Get description
        dbuffer = Space(64)
        FT_Status = FT_GetDeviceString(locid, dbuffer, FT_LIST_BY_INDEX Or FT_OPEN_BY_DESCRIPTION)
        If FT_Status <> FT_OK Then Exit Sub
        FT_Description = Microsoft.VisualBasic.Left(dbuffer, InStr(1, dbuffer, vbNullChar) - 1)
        Form2.TextBox_Description.Text = FT_Description

        ' Opening by the description just read ties FT_Handle to that same device for init and
        ' every write routine below.
        FT_Status = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, FT_Handle)

        If FT_Status <> FT_OK Then
            MsgBox("Failed to open device.")
            Exit Sub
        End If

        ' Reset device
        FT_Status = FT_ResetDevice(FT_Handle)
        If FT_Status <> FT_OK Then Exit Sub

        ' Both buffers are purged (receive 1 plus transmit 2), so no stale bytes precede the
        ' wake-up sequence.
        FT_Status = FT_Purge(FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)
        If FT_Status <> FT_OK Then Exit Sub

    End Sub


    ''' <summary>
    ''' Returns the text read after the wake-up, or "not available" when only the prompt came back.
    ''' HexToBin turns the hex address into an 8-character binary string, which is then split into
    ''' bits.
    ''' </summary>
    Function init(ByVal address As String, ByVal baudrate As Integer) As String

        Dim adresshex, bit0, bit1, bit2, bit3, bit4, bit5, bit6, bit7, bitsaddress As String
        Dim adresshexp As String = "00000000"

        Dim returnstr As String = ""

        Dim buf As Byte = 255
        Dim timeout As Integer = 0
        Dim nmbr As Integer = 0


        '----get least significant digit of address in binary as string:  "00000000"----------------
        adresshexp = HexToBin(address)

        'inversion of bit (for negative logic)
        '----bit0 < bit7----------------
        If Mid(adresshexp, 8, 1) = "0" Then
            bit0 = "1"
        Else
            bit0 = "0"
        End If
        '----bit1 < bit6----------------
        If Mid(adresshexp, 7, 1) = "0" Then
            bit1 = "1"
        Else
            bit1 = "0"
        End If
        '----bit2 < bit5----------------
        If Mid(adresshexp, 6, 1) = "0" Then
            bit2 = "1"
        Else
            bit2 = "0"
        End If
        '----bit3 < bit4----------------
        If Mid(adresshexp, 5, 1) = "0" Then
            bit3 = "1"
        Else
            bit3 = "0"
        End If
        '----bit4 < bit3----------------
        If Mid(adresshexp, 4, 1) = "0" Then
            bit4 = "1"
        Else
            bit4 = "0"
        End If
        '----bit5 < bit2----------------
        If Mid(adresshexp, 3, 1) = "0" Then
            bit5 = "1"
        Else
            bit5 = "0"
        End If
        '----bit6 < bit1----------------
        If Mid(adresshexp, 2, 1) = "0" Then
            bit6 = "1"
        Else
            bit6 = "0"
        End If
        '----bit7 < bit0----------------
        If Mid(adresshexp, 1, 1) = "0" Then
            bit7 = "1"
        Else
            bit7 = "0"
        End If


        ' bit0 comes from the rightmost character, so bits are listed least significant first,
        ' each one inverted. For a binary string 00110011 this gives 0-0-1-1-0-0-1-1.
        bitsaddress = bit0 & "-" & bit1 & "-" & bit2 & "-" & bit3 & "-" & bit4 & "-" & bit5 & "-" & bit6 & "-" & bit7


        ' Timer1 and Timer2 are off for the whole sequence and are turned back on only after the
        ' reply has been read.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        Form2.TextBox_ECU.Text &= vbNewLine & "FTDI USB device set for " & Str(baudrate) & " baud"
        FT_Status = FT_SetBaudRate(FT_Handle, baudrate)
        Form2.TextBox_ECU.Text &= vbNewLine & "Bus idle for 300 mS"
        Form2.TextBox_ECU.Text &= vbNewLine & "Address : " & address
        Form2.TextBox_ECU.Text &= vbNewLine & "K-line is to 1  > " & bitsaddress & " 5 baud slow init sync "
        Thread.Sleep(300)

        ' set K-line 1 11bit Idle
        FT_Status = FT_SetBreakOn(FT_Handle)
        ' This first 200 ms break is the start bit. At 5 baud each bit lasts 1/5 s = 200 ms, which
        ' is why every step below sleeps 200.
        Thread.Sleep(200)
        ' Only the status of the first break call is tested. An inverted bit of 1, meaning an
        ' address bit of 0, turns the break on; a 0 releases it.
        If (FT_Status = FT_OK) Then

            Beep()

            If bit0 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)

            If bit1 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)

            If bit2 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)

            If bit3 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)

            If bit4 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)

            If bit5 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)

            If bit6 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)

            If bit7 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)

            ' Releasing the break for 200 ms forms the stop bit. The whole frame takes 10 × 200 ms
            ' = 2 s.
            FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

        Else
            If (FT_Status <> FT_OK) Then
                Form2.TextBox_Dialog.Text &= vbNewLine & "impossible to get K-line to 1"
            End If
        End If

        Thread.Sleep(500)
        ' End set K-line 1 11bit Idle

        Form2.TextBox_Dialog.Text &= vbNewLine & "Waiting for answer "
        ' Read characters from the device's receive buffer.  Only the values 
        '      55 and FFh are considered valid characters during the 5-baud init period.  Any
        '      FF characters should be interpreted as "no data present" at the adapter which
        '      might indicate a wiring fault if sustained for more than 2 or 3 seconds.
        nmbr = 0
        ' buf and timeout are reset so the loop condition starts true. The loop stops when 55h
        ' arrives, after 100 single-byte reads, or once timeout is nonzero.
        buf = 255
        timeout = 0
        While ((nmbr < 100) And (buf <> &H55) And (timeout = 0))
            nmbr = nmbr + 1
            FT_Status = FT_Read_Bytes(FT_Handle, buf, 1, timeout)
        End While
        nmbr = 0
        timeout = 0
        ' The reply is read only after a fixed 1200 ms pause, whether or not 55h was seen.
        Thread.Sleep(1200)
        returnstr = read_line_obd2("> ")

        ' The caller gets "not available" instead of the bare prompt string.
        If returnstr = "> " Then
            returnstr = "not available"
        End If


        Form2.TextBox_ECU.Text &= vbNewLine
        Form2.TextBox_ECU.Text &= returnstr

        Thread.Sleep(50)
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        Return (returnstr)
    End Function


    ''' <summary>
    ''' Each of these frames is five bytes, 04 40 01 nn cs. nn runs from 00 to 05 across the six
    ''' variants, and the last byte is the low byte of the sum of the first four: 04+40+01+00 = 45.
    ''' </summary>
    Sub write_trame_51_fr()
        Dim value As String = " "

        FT_Write_Bytes(FT_Handle, &H4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H40, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H0, 1, 1)
        FT_Write_Bytes(FT_Handle, &H45, 1, 1)
        Thread.Sleep(200)
    End Sub

    ''' <summary>
    ''' Same frame with selector 01; the checksum is 04+40+01+01 = 46.
    ''' </summary>
    Sub write_trame_51_gb()
        Dim value As String = " "

        FT_Write_Bytes(FT_Handle, &H4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H40, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H46, 1, 1)
        Thread.Sleep(200)
    End Sub

    Sub write_trame_51_du()
        Dim value As String = " "

        FT_Write_Bytes(FT_Handle, &H4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H40, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H47, 1, 1)
        Thread.Sleep(200)
    End Sub

    Sub write_trame_51_it()
        Dim value As String = " "

        FT_Write_Bytes(FT_Handle, &H4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H40, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H48, 1, 1)
        Thread.Sleep(200)
    End Sub

    Sub write_trame_51_es()
        Dim value As String = " "

        FT_Write_Bytes(FT_Handle, &H4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H40, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H49, 1, 1)
        Thread.Sleep(200)
    End Sub

    Sub write_trame_51_nl()
        Dim value As String = " "

        FT_Write_Bytes(FT_Handle, &H4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H40, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H5, 1, 1)
        ' 04+40+01+05 = 4A, the same value cs returns for "04400105".
        FT_Write_Bytes(FT_Handle, &H4A, 1, 1)
        Thread.Sleep(200)
    End Sub

    ''' <summary>
    ''' Sends each hex pair of str as its own three-byte frame: 02, the pair, then 02 plus the pair
    ''' in hex. For "1A" that is 02 1A 1C. Frames are 50 ms apart, and a single reply is read after
    ''' the last one.
    ''' </summary>
    Sub write_trameAE(ByVal str As String)

        Dim a, e As String
        Dim i As Integer


        Dim o As Integer = 0
        Dim f As String = ""

        a = "00"
        i = 0
        e = ""

        Form2.Timer4A.Enabled = False
        Form2.Timer5A.Enabled = False

        ' Len / 2 is a floating division rounded on assignment, so an odd length is rounded to
        ' even. Three characters give 2 pairs, the last holding one character; five characters
        ' also give 2.
        i = Len(str) / 2


        For o = 0 To i - 1
            FT_Write_Bytes(FT_Handle, "&h" & "02", 1, 1)
            a = Mid(str, 2 * o + 1, 2)
            FT_Write_Bytes(FT_Handle, "&h" & a, 1, 1)
            e = Hex(Val(2) + Val("&h" & a))
            FT_Write_Bytes(FT_Handle, "&h" & e, 1, 1)
            System.Threading.Thread.Sleep(50)
        Next
        f = read_line_obd2("> ")
        Form2.TextBox_OP.Text = f
        System.Threading.Thread.Sleep(200)
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
    End Sub

    ''' <summary>
    ''' Sends str unchanged, one byte per hex pair, and adds no checksum. A frame such as 023F41
    ''' already ends with one (02+3F = 41).
    ''' </summary>
    Sub write_trame(ByVal str As String)

        Dim a, e As String
        Dim i As Integer
        Dim tr As String = ""

        Dim o As Integer
        Dim f As String

        a = "00"
        i = 0
        o = 0

        Dim aa As String = ""

        Form2.Timer4A.Enabled = False
        Form2.Timer5A.Enabled = False

        i = Len(str) / 2

        For o = 0 To i - 1
            a = Mid(str, 2 * o + 1, 2)
            FT_Write_Bytes(FT_Handle, "&h" & a, 1, 1)
        Next
        System.Threading.Thread.Sleep(200)

        tr = read_line_obd2("> ")
        Form2.TextBox_OP.Text = tr
        System.Threading.Thread.Sleep(200)
        ' After 023F41 the Timer4A and Timer5A pair stays off; every other frame re-enables them.
        If str <> "023F41" Then
            Form2.Timer4A.Enabled = True
            Form2.Timer5A.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Adds the hex pairs as numbers and keeps the last two hex digits, which is the sum modulo
    ''' 256. For example, 04+40+01+00 = 45, and FF+FF = 1FE gives FE. A sum below 10h yields a
    ''' single digit ("0102" gives "3"), and an empty string gives "0".
    ''' </summary>
    Function cs(ByVal str As String) As String

        Dim a, f As String
        Dim i, k, o As Integer
        Dim b As String = ""

        a = "00"
        i = 0
        k = 0
        b = ""
        o = 0
        f = ""

        i = Len(str) / 2

        For k = 0 To i - 1
            a = Mid(str, 2 * k + 1, 2)
            o = o + CDec("&h" & a)
        Next
        f = Hex(o)
        Return (Microsoft.VisualBasic.Strings.Right(f, 2))

    End Function


    ''' <summary>
    ''' Appends twenty rows, one per ECU parameter, each with its tag, name, current key_ value and
    ''' unit. Existing rows are not cleared first, so a second call repeats them.
    ''' </summary>
    Sub datagrid()

        'Affichage datagrid

        Form2.Grid_OBD_PL.Rows.Add("#1", "Manifold Air Pressure", key_01, "mBar")
        Form2.Grid_OBD_PL.Rows.Add("#2", "Engine Coolant Temperature", key_02, "°C")
        Form2.Grid_OBD_PL.Rows.Add("#3", "Intake Air Temperature", key_03, "°C")
        Form2.Grid_OBD_PL.Rows.Add("#4", "Battery Voltage", key_04, "V")
        Form2.Grid_OBD_PL.Rows.Add("#5", "Oxygen Sensor", key_05, "mVolt")
        Form2.Grid_OBD_PL.Rows.Add("#6", "Engine Speed", key_06, "RPM")
        Form2.Grid_OBD_PL.Rows.Add("#11", "Waste gate turbo", key_11, "%")
        Form2.Grid_OBD_PL.Rows.Add("#12", "Regulation Ralenti", key_12, "value")
        Form2.Grid_OBD_PL.Rows.Add("#13", "Cliquetis", key_13, "value")
        Form2.Grid_OBD_PL.Rows.Add("#14", "Engine speed difference", key_14, "RPM")
        Form2.Grid_OBD_PL.Rows.Add("#15", "Detonation correction", key_15, "°D")
        Form2.Grid_OBD_PL.Rows.Add("#16", "Atmospheric pressure", key_16, "mBar")
        Form2.Grid_OBD_PL.Rows.Add("#17", "Throttle position", key_17, "pos")
        Form2.Grid_OBD_PL.Rows.Add("#18", "Vitesse", key_18, "km/h")
        Form2.Grid_OBD_PL.Rows.Add("#21", "Adaption Regulation Ralenti", key_21, "%")
        Form2.Grid_OBD_PL.Rows.Add("#30", "Adaption running", key_30, "value")
        Form2.Grid_OBD_PL.Rows.Add("#31", "Adaption stationary", key_31, "value")
        Form2.Grid_OBD_PL.Rows.Add("#35", "Adaption air/gasoline", key_35, "value")
        Form2.Grid_OBD_PL.Rows.Add("#50", "Injection duration", key_50, "ms")
        Form2.Grid_OBD_PL.Rows.Add("#51", "Avance", key_51, "°D")
    End Sub

End Module
