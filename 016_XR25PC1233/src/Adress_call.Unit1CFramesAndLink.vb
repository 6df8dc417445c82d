' Talks to a device over a serial USB adapter through the FT_ functions, sharing the module-level
' FT_Handle and FT_Status across all routines. comopen must run first because it fills FT_Handle,
' which every later call uses. A session then sets the baud rate (dialog), sends an address bit by
' bit by toggling the break state (init_a or init_b), and can poll for one reply byte with
' wait_00. After that, fixed request frames or SENDKEY byte strings are written, and the reply
' bytes are collected as hex text by read_line_obd2.
Imports System.Threading
Partial Module Adress_call
    ''' <summary>
    ''' Writes a fixed six-byte frame one byte at a time, waits 50 ms, and returns the received
    ''' bytes as hex text after "&gt; ". The last byte is the low byte of the sum of the first five
    ''' (82+6E+F1+21+A9 = 2AB, so AB), and this holds for every frame in this module.
    ''' </summary>
    Function read_trame_6E21A9() As String
        Dim entrer As String = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6E, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA9, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAB, 1, 1)
        ' This pause is the only time the reply gets, because read_line_obd2 takes only what is
        ' already queued; later bytes stay in the queue for the next read.
        Thread.Sleep(50)
        entrer = read_line_obd2("> ")
        Return entrer
    End Function
    ''' <summary>
    ''' Differs from read_trame_6E21A9 only in the last two bytes: 202+AA = 2AC, so the final byte
    ''' is AC.
    ''' </summary>
    Function read_trame_6E21AA() As String
        Dim entrer As String = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6E, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAA, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAC, 1, 1)
        Thread.Sleep(50)
        entrer = read_line_obd2("> ")
        Return entrer
    End Function
    Function read_trame_6E21AB() As String
        Dim entrer As String = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6E, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAB, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAD, 1, 1)
        Thread.Sleep(50)
        entrer = read_line_obd2("> ")
        Return entrer
    End Function
    ''' <summary>
    ''' With 1C as the second byte the sum changes: 82+1C+F1+21+80 = 230, so the final byte is 30.
    ''' </summary>
    Function read_trame_id_1C2180() As String
        Dim entrer As String = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1C, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &H80, 1, 1)
        FT_Write_Bytes(FT_Handle, &H30, 1, 1)
        Thread.Sleep(50)
        entrer = read_line_obd2("> ")
        Return entrer
    End Function
    ''' <summary>
    ''' Same pattern: 1B0+C0 = 270, so the final byte is 70.
    ''' </summary>
    Function read_trame_1C21C0() As String
        Dim entrer As String = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1C, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HC0, 1, 1)
        FT_Write_Bytes(FT_Handle, &H70, 1, 1)
        Thread.Sleep(50)
        entrer = read_line_obd2("> ")
        Return entrer
    End Function
    Function read_trame_1C2183() As String
        Dim entrer As String = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1C, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &H83, 1, 1)
        FT_Write_Bytes(FT_Handle, &H33, 1, 1)
        Thread.Sleep(50)
        entrer = read_line_obd2("> ")
        Return entrer
    End Function
    ''' <summary>
    ''' Turns off Form2's Timer4A and Timer5A while it writes, so their handlers cannot send on the
    ''' handle at the same time, then turns them back on. It always returns 1.
    ''' </summary>
    Function SENDKEY(COMMAND_S As String, BYTES As Integer) As Integer
        Form2.Timer4A.Enabled = False
        Form2.Timer5A.Enabled = False
        Dim fonction As Integer

        ' COMMAND_S is read as space-separated hex pairs at character positions 1, 4 and 7. For
        ' example, "81 1C F1" sends 81, 1C and F1. A BYTES value above 3 still sends only three
        ' bytes, and 0 sends nothing but still waits.
        If BYTES >= 1 Then
            FT_Write_Bytes(FT_Handle, CByte("&h" & Mid(COMMAND_S, 1, 2)), 1, 1)
        End If
        If BYTES > 1 Then
            FT_Write_Bytes(FT_Handle, CByte("&h" & Mid(COMMAND_S, 4, 2)), 1, 1)
        End If
        If BYTES > 2 Then
            FT_Write_Bytes(FT_Handle, CByte("&h" & Mid(COMMAND_S, 7, 2)), 1, 1)
        End If
        ' Gives the device 250 ms to answer before the timers can run again.
        Thread.Sleep(250)
        fonction = 1

        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Return fonction
    End Function
    ''' <summary>
    ''' Builds an eight-character string from the most significant bit down by testing bits 0 to 7
    ''' and prepending each one. Bits above 7 are dropped. For example, "A5" (165) gives "10100101".
    ''' </summary>
    Function HexToBin(HexNum As String) As String
        '  Returns binary representation of hex string "HexNum".
        Dim Temp As String = ""
        Dim x As Integer = 0
        Dim HexValue As Long = CLng(Val("&h" & HexNum))
        Do
            If (HexValue And CLng(2 ^ x)) <> 0 Then
                Temp = "1" & Temp
            Else
                Temp = "0" & Temp
            End If
            x = x + 1
        Loop Until x = 8
        Return Temp
    End Function
    ''' <summary>
    ''' pos 1 is the most significant bit. For example, binval("A5", 1) gives "1" and binval("A5",
    ''' 2) gives "0".
    ''' </summary>
    Function binval(word As String, pos As Integer) As String
        binval = Mid(HexToBin(word), pos, 1)
    End Function
    ''' <summary>
    ''' Sends the address as eight bits, least significant first, at 200 ms per bit, with the line
    ''' level set through the break state. It returns the bit pattern it sent.
    ''' </summary>
    Function init_a(address As String) As String
        Dim addr As String = "00000000", st1, st2, st3, st4, st5, st7, st8, st9 As String, s10 As String
        addr = HexToBin(address)
        ' Each bit is inverted: an address bit of 0 means break on for that bit period. st1 takes
        ' the lowest bit (position 8) and st9 the highest.
        If Mid(addr, 8, 1) = "0" Then st1 = "1" Else st1 = "0"
        If Mid(addr, 7, 1) = "0" Then st2 = "1" Else st2 = "0"
        If Mid(addr, 6, 1) = "0" Then st3 = "1" Else st3 = "0"
        If Mid(addr, 5, 1) = "0" Then st4 = "1" Else st4 = "0"
        If Mid(addr, 4, 1) = "0" Then st5 = "1" Else st5 = "0"
        If Mid(addr, 3, 1) = "0" Then st7 = "1" Else st7 = "0"
        If Mid(addr, 2, 1) = "0" Then st8 = "1" Else st8 = "0"
        If Mid(addr, 1, 1) = "0" Then st9 = "1" Else st9 = "0"
        ' For "A5" (10100101), the lowest bit first and inverted gives "0-1-0-1-1-0-1-0".
        s10 = st1 & "-" & st2 & "-" & st3 & "-" & st4 & "-" & st5 & "-" & st7 & "-" & st8 & "-" & st9
        Thread.Sleep(300)

        ' bus idle K-line 300 mS
        FT_Status = FT_SetBreakOn(FT_Handle) ' open break
        Thread.Sleep(200)
        ' Only the first break call is checked. If it fails, no bits are sent, but s10 is still
        ' returned. Failures after this point overwrite FT_Status without stopping the sequence.
        If FT_Status = FT_OK Then

            ' Each level is held for 200 ms, so the opening period, eight bits and the closing
            ' period take 2 s in total.
            If (st1 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            If (st2 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            If (st3 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            If (st4 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            If (st5 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            If (st7 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            If (st8 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            If (st9 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            FT_Status = FT_SetBreakOff(FT_Handle) ' close break
            Thread.Sleep(200)
        End If
        Return s10
    End Function
    ''' <summary>
    ''' Same bit sequence and return value as init_a. Only the lead-in wait before the first break
    ''' is 50 ms instead of 300 ms.
    ''' </summary>
    Function init_b(address As String) As String
        Dim addr As String = "00000000", st1, st2, st3, st4, st5, st7, st8, st9 As String, s10 As String
        addr = HexToBin(address)
        If Mid(addr, 8, 1) = "0" Then st1 = "1" Else st1 = "0"
        If Mid(addr, 7, 1) = "0" Then st2 = "1" Else st2 = "0"
        If Mid(addr, 6, 1) = "0" Then st3 = "1" Else st3 = "0"
        If Mid(addr, 5, 1) = "0" Then st4 = "1" Else st4 = "0"
        If Mid(addr, 4, 1) = "0" Then st5 = "1" Else st5 = "0"
        If Mid(addr, 3, 1) = "0" Then st7 = "1" Else st7 = "0"
        If Mid(addr, 2, 1) = "0" Then st8 = "1" Else st8 = "0"
        If Mid(addr, 1, 1) = "0" Then st9 = "1" Else st9 = "0"
        s10 = st1 & "-" & st2 & "-" & st3 & "-" & st4 & "-" & st5 & "-" & st7 & "-" & st8 & "-" & st9
        Thread.Sleep(50)

        FT_Status = FT_SetBreakOn(FT_Handle) ' open break
        Thread.Sleep(200)

        If FT_Status = FT_OK Then

            If (st1 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            If (st2 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            If (st3 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            If (st4 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            If (st5 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            If (st7 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            If (st8 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            If (st9 = "1") Then FT_Status = FT_SetBreakOn(FT_Handle) Else FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)

            FT_Status = FT_SetBreakOff(FT_Handle) ' close break
            Thread.Sleep(200)
        End If
        Return s10
    End Function

    ''' <summary>
    ''' Reads every byte queued at the moment of the call, without waiting, and returns text_in
    ''' followed by each byte as two uppercase hex digits and a space. An empty queue returns
    ''' text_in unchanged.
    ''' </summary>
    Function read_line_obd2(ByVal text_in As String) As String
        Dim rx_bytecount As Integer
        Dim StringRead As String ' declare variables
        Dim event_dword As Integer = 0
        StringRead = ""
        Dim i As Integer = 0
        Static lnCount As Integer = 0
        Static lnIndex As Integer = 0

        Dim text_out As String = "", text_temp As String = "" 'initialization variables
        rx_bytecount = 0
        Dim temp_in As String = ""
        text_out = text_in
        FT_GetStatus(FT_Handle, FT_RxQ_Bytes, FT_TxQ_Bytes, event_dword)
        ' The buffer is sized to the queued byte count from FT_GetStatus, so the string read fills
        ' it exactly.
        text_temp = Space(FT_RxQ_Bytes)
        FT_Status = FT_Read_String(FT_Handle, text_temp, FT_RxQ_Bytes, rx_bytecount)
        For i = 1 To text_temp.Length()
            ' Hex gives one digit for values below 16, so padding is needed. Chr(5) becomes "05 ",
            ' and Chr(&HAB) becomes "AB ".
            StringRead = Hex(Asc(Mid(text_temp, i, 1)))
            If StringRead.Length() = 1 Then
                StringRead = "0" & StringRead
            End If
            text_out = text_out & StringRead & " "
        Next
        Return text_out
    End Function

    ''' <summary>
    ''' Only the baud-rate call touches the device. The other lines just log the steps the caller is
    ''' about to take, so the bus idle and address send must still be done by init_a or init_b.
    ''' </summary>
    Sub dialog(baudrate As Integer, address As String, word As String)
        Form2.TextBox_Dialog.Text = vbCrLf & "FTDI USB device set for " & Str(baudrate) & " baud"
        FT_Status = FT_SetBaudRate(FT_Handle, baudrate)
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbCrLf & "Bus idle for 300 mS"
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbCrLf & "Address : " & address
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbCrLf & "K-line is to 1  >  " & word & " 5 baud init sync "
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbCrLf & "Waiting for answer "
    End Sub
    ''' <summary>
    ''' Polls for a single byte, up to 100 read attempts. It leaves the result in the shared
    ''' ticking, rxbyte and bytecount.
    ''' </summary>
    Sub wait_00() ' byte reading 0x55 check
        ticking = 0 : rxbyte = 255 : bytecount = 0
        ' Any received byte ends the loop, because bytecount becomes nonzero, so the caller must
        ' check rxbyte for 55 itself. When ticking reaches 100 with bytecount 0, no byte arrived.
        While ticking < 100 And rxbyte <> &H55 And bytecount = 0
            ticking = ticking + 1
            FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, bytecount)
        End While
    End Sub
    ''' <summary>
    ''' Opens device index 0 by its description string, then resets it and empties both queues. The
    ''' opened handle goes into FT_Handle. Only a failed open shows a message; every other failure
    ''' exits silently with FT_Status holding the error.
    ''' </summary>
    Sub comopen() ' Assume a single FT232Device device is connected.
        Dim numDevs As Integer, devIndex As Integer
        Dim buffer As String
        Static openCount As Integer = 0
        Dim nullterm As String
        nullterm = Chr(0)
        FT_Status = FT_GetNumberOfDevices(numDevs, nullterm, &H80000000)
        If Not FT_Status = FT_OK Then
        Else
            buffer = Space(16)
            ' devIndex is never assigned, so it stays 0 and numDevs is not checked against it.
            FT_Status = FT_GetDeviceString(devIndex, buffer, FT_LIST_BY_INDEX Or FT_OPEN_BY_SERIAL_NUMBER)
            If Not FT_Status = FT_OK Then
                Exit Sub
            End If
            ' The device string comes back null-terminated in a space-filled buffer, so the text
            ' is cut at the first Chr(0).
            FT_Serial_Number = Left(buffer, InStr(1, buffer, Chr(0)) - 1)
            buffer = Space(64)
            FT_Status = FT_GetDeviceString(devIndex, buffer, FT_LIST_BY_INDEX Or FT_OPEN_BY_DESCRIPTION)
            If Not FT_Status = FT_OK Then
                Exit Sub
            End If
            FT_Description = Left(buffer, InStr(1, buffer, Chr(0)) - 1)

            FT_Status = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, FT_Handle)
            If Not FT_Status = FT_OK Then
                MsgBox("Failed to open device.")
            Else
                FT_Status = FT_ResetDevice(FT_Handle)
                If Not FT_Status = FT_OK Then
                    Exit Sub
                End If
                ' Purging drops any bytes left over from earlier use, so the first read_line_obd2
                ' or wait_00 sees only new replies.
                FT_Status = FT_Purge(FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)
                If Not FT_Status = FT_OK Then
                    Exit Sub
                End If
            End If
        End If

    End Sub

End Module
