' Sends fixed diagnostic request frames through the FTDI device in FT_Handle and returns each
' reply as hex text. Each request function writes its frame one byte per call, waits 50 ms, then
' calls read_line_obd2. read_line_obd2 drains the receive queue, turns every byte into two hex
' digits plus a space, logs the text in TextBox7 and returns it. All of them use FT_Handle, so it
' must refer to an open device before any is called, and they overwrite the shared FT_RxQ_Bytes,
' FT_TxQ_Bytes and FT_Status fields. Every frame ends with a byte equal to the low 8 bits of the
' sum of the bytes before it.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns text_in followed by each queued byte as two uppercase hex digits and a space; for
    ''' example, text_in "&gt; " with bytes 0x83 and 0x0A gives "&gt; 83 0A ". The same string goes
    ''' into TextBox7 after a line break and a space, so each call starts a new log line.
    ''' </summary>
    Private Function read_line_obd2(ByVal text_in As String) As String
        Dim ft_t_out_2 As String = ""
        Static index As Integer = 0
        Dim number_of_deviceS As Integer = 0
        Dim hex_output2 As String = ""
        Dim i As Integer = 0
        Static timeout As Integer = 0
        Dim timeout_en_milli_seconde As String = ""
        Dim ascii_output2 As String = ""
        Dim ft_read_return As Integer = 0
        Dim bytes_available As String
        Dim ascii_index2 As Integer
        'output format hex with space
        ft_t_out_2 = text_in
        ' The queue depth is queried first so that the read below asks for exactly the bytes
        ' already waiting.
        FT_GetStatus(FT_Handle, FT_RxQ_Bytes, FT_TxQ_Bytes, number_of_deviceS)
        ' The buffer is sized to the queued count; with nothing queued it is empty, the loop never
        ' runs, and only text_in is returned and logged.
        ascii_output2 = Space(FT_RxQ_Bytes)
        FT_Status = FT_Read_String(FT_Handle, ascii_output2, FT_RxQ_Bytes, ft_read_return)

        For ascii_index2 = 1 To ascii_output2.Length

            ' Hex gives a single digit for values below 16, so byte 5 becomes "5"; the padding
            ' below turns it into "05" so the output stays in fixed-width pairs.
            hex_output2 = Hex(Asc(Mid(ascii_output2, ascii_index2, 1)))

            If (hex_output2.Length = 1) Then
                hex_output2 = "0" & hex_output2
            End If
            ft_t_out_2 = ft_t_out_2 & hex_output2 & " "
        Next ascii_index2
        ' Appending to the existing text keeps the whole session in TextBox7, so the box grows
        ' with every call.
        TextBox7.Text = TextBox7.Text & vbNewLine & " " & ft_t_out_2
        read_line_obd2 = ft_t_out_2
    End Function

    ''' <summary>
    ''' Same drain and hex formatting as read_line_obd2, returning text_in plus the received bytes,
    ''' but the log entry follows a single space with no line break, so successive calls continue on
    ''' one line.
    ''' </summary>
    Private Function read_char_obd2(ByVal text_in As String) As String
        Dim ft_t_out_2 As String = ""
        Static index As Integer = 0
        Dim number_of_deviceS As Integer = 0
        Dim hex_output2 As String = ""
        Dim i As Integer = 0
        Static timeout As Integer = 0
        Dim timeout_en_milli_seconde As String = ""
        Dim ascii_output2 As String = ""
        Dim ft_read_return As Integer = 0
        Dim bytes_available As String
        Dim ascii_index2 As Integer
        'output format hex with space
        ft_t_out_2 = text_in
        FT_GetStatus(FT_Handle, FT_RxQ_Bytes, FT_TxQ_Bytes, number_of_deviceS)
        ascii_output2 = Space(FT_RxQ_Bytes)
        FT_Status = FT_Read_String(FT_Handle, ascii_output2, FT_RxQ_Bytes, ft_read_return)

        For ascii_index2 = 1 To ascii_output2.Length

            hex_output2 = Hex(Asc(Mid(ascii_output2, ascii_index2, 1)))

            If (hex_output2.Length = 1) Then
                hex_output2 = "0" & hex_output2
            End If
            ft_t_out_2 = ft_t_out_2 & hex_output2 & " "
        Next ascii_index2
        ' This line is the only place where the behaviour differs from read_line_obd2.
        TextBox7.Text = TextBox7.Text & " " & ft_t_out_2
        read_char_obd2 = ft_t_out_2
    End Function
    ''' <summary>
    ''' Sends 130, 122, 241, 33, 128, 142, which has the same header as the A0 to AE requests but
    ''' 128 as its identifier. It returns the hex reply prefixed with "&gt; ". Check byte:
    ''' 130+122+241+33+128 = 654, and 654 - 512 = 142.
    ''' </summary>
    Function read_trame_id() As String
        Dim read_trame_id1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        FT_Write_Bytes(FT_Handle, 128, 1, 1)
        FT_Write_Bytes(FT_Handle, 142, 1, 1)
        ' The pause gives the reply time to arrive, because read_line_obd2 reads only what is
        ' queued at that moment; bytes that arrive later are not part of this result.
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_trame_id = my_result
    End Function
    ''' <summary>
    ''' This five-byte frame has format byte 129 and one byte after the two addresses, while the
    ''' six-byte frames use 130 with two. Check byte: 129+122+241+129 = 621, minus 512 gives 109.
    ''' </summary>
    Function read_kw() As String
        Dim read_kw1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 129, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 129, 1, 1)
        FT_Write_Bytes(FT_Handle, 109, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_kw = my_result
    End Function
    ''' <summary>
    ''' Same layout as read_kw but with 44 in the target position, which changes the check byte:
    ''' 129+44+241+129 = 543, minus 512 gives 31.
    ''' </summary>
    Function read_kw01a() As String
        Dim read_kw01a1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 129, 1, 1)
        FT_Write_Bytes(FT_Handle, 44, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 129, 1, 1)
        FT_Write_Bytes(FT_Handle, 31, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_kw01a = my_result
    End Function
    ''' <summary>
    ''' Like read_kw01a except that the data byte is 130 instead of 129, so the check byte rises by
    ''' one to 32 (544 - 512).
    ''' </summary>
    Function read_kw01b() As String
        Dim read_kw01b1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 129, 1, 1)
        FT_Write_Bytes(FT_Handle, 44, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 32, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_kw01b = my_result
    End Function
    ''' <summary>
    ''' This starts the run of requests A0 through AE, which differ only in the identifier byte and
    ''' the check byte. The four fixed bytes sum to 526, which is 14 modulo 256, so the check byte
    ''' is identifier + 14: here 160 gives 174.
    ''' </summary>
    Function read_trame_A0() As String
        Dim read_trame_A0_1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        ' Identifier 160 (hex A0); the next line is its check byte.
        FT_Write_Bytes(FT_Handle, 160, 1, 1)
        FT_Write_Bytes(FT_Handle, 174, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_trame_A0 = my_result
    End Function
    ''' <summary>
    ''' Identifier 161 (hex A1), check byte 161 + 14 = 175.
    ''' </summary>
    Function read_trame_A1() As String
        Dim read_trame_A1_1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        FT_Write_Bytes(FT_Handle, 161, 1, 1)
        FT_Write_Bytes(FT_Handle, 175, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_trame_A1 = my_result
    End Function
    ''' <summary>
    ''' Identifier 162 (hex A2), check byte 176.
    ''' </summary>
    Function read_trame_A2() As String
        Dim read_trame_A2_1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        FT_Write_Bytes(FT_Handle, 162, 1, 1)
        FT_Write_Bytes(FT_Handle, 176, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_trame_A2 = my_result
    End Function
    ''' <summary>
    ''' Identifier 163 (hex A3), check byte 177.
    ''' </summary>
    Function read_trame_A3() As String
        Dim read_trame_A3_1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        FT_Write_Bytes(FT_Handle, 163, 1, 1)
        FT_Write_Bytes(FT_Handle, 177, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_trame_A3 = my_result
    End Function
    ''' <summary>
    ''' Identifier 164 (hex A4), check byte 178.
    ''' </summary>
    Function read_trame_A4() As String
        Dim read_trame_A4_1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        FT_Write_Bytes(FT_Handle, 164, 1, 1)
        FT_Write_Bytes(FT_Handle, 178, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_trame_A4 = my_result
    End Function
    ''' <summary>
    ''' Identifier 165 (hex A5), check byte 179.
    ''' </summary>
    Function read_trame_A5() As String
        Dim read_trame_A5_1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        FT_Write_Bytes(FT_Handle, 165, 1, 1)
        FT_Write_Bytes(FT_Handle, 179, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_trame_A5 = my_result
    End Function
    ''' <summary>
    ''' Identifier 166 (hex A6), check byte 180.
    ''' </summary>
    Function read_trame_A6() As String
        Dim read_trame_A6_1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        FT_Write_Bytes(FT_Handle, 166, 1, 1)
        FT_Write_Bytes(FT_Handle, 180, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_trame_A6 = my_result
    End Function
    ''' <summary>
    ''' Identifier 167 (hex A7), check byte 181.
    ''' </summary>
    Function read_trame_A7() As String
        Dim read_trame_A7_1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        FT_Write_Bytes(FT_Handle, 167, 1, 1)
        FT_Write_Bytes(FT_Handle, 181, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_trame_A7 = my_result
    End Function
    ''' <summary>
    ''' Identifier 168 (hex A8), check byte 182.
    ''' </summary>
    Function read_trame_A8() As String
        Dim read_trame_A8_1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        FT_Write_Bytes(FT_Handle, 168, 1, 1)
        FT_Write_Bytes(FT_Handle, 182, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_trame_A8 = my_result
    End Function
    ''' <summary>
    ''' Identifier 169 (hex A9), check byte 183; the reply is returned straight from read_line_obd2
    ''' rather than through my_result, with the same value.
    ''' </summary>
    Function read_trame_A9() As String
        Dim read_trame_A9_1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        FT_Write_Bytes(FT_Handle, 169, 1, 1)
        FT_Write_Bytes(FT_Handle, 183, 1, 1)
        Threading.Thread.Sleep(50)
        read_trame_A9 = read_line_obd2("> ")
    End Function
    ''' <summary>
    ''' Identifier 170 (hex AA), check byte 184.
    ''' </summary>
    Function read_trame_AA() As String
        Dim read_trame_AA_1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        FT_Write_Bytes(FT_Handle, 170, 1, 1)
        FT_Write_Bytes(FT_Handle, 184, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_trame_AA = my_result
    End Function
    ''' <summary>
    ''' Identifier 171 (hex AB), check byte 185.
    ''' </summary>
    Function read_trame_Ab() As String
        Dim read_trame_AB_1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        FT_Write_Bytes(FT_Handle, 171, 1, 1)
        FT_Write_Bytes(FT_Handle, 185, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_trame_Ab = my_result
    End Function
    ''' <summary>
    ''' Identifier 172 (hex AC), check byte 186.
    ''' </summary>
    Function read_trame_AC() As String
        Dim read_trame_AC1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        FT_Write_Bytes(FT_Handle, 172, 1, 1)
        FT_Write_Bytes(FT_Handle, 186, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_trame_AC = my_result
    End Function
    ''' <summary>
    ''' Identifier 173 (hex AD), check byte 187.
    ''' </summary>
    Function read_trame_AD() As String
        Dim read_trame_AD1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)
        FT_Write_Bytes(FT_Handle, 122, 1, 1)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)
        FT_Write_Bytes(FT_Handle, 173, 1, 1)
        FT_Write_Bytes(FT_Handle, 187, 1, 1)
        Threading.Thread.Sleep(50)
        my_result = read_line_obd2("> ")
        read_trame_AD = my_result
    End Function
    ''' <summary>
    ''' Last of the run: identifier 174 (hex AE), check byte 188.
    ''' </summary>
    Function read_trame_AE() As String
        Dim read_trame_AE1 As String
        Dim my_result As String = Chr(32)
        FT_Write_Bytes(FT_Handle, 130, 1, 1)   ' 1 byte - format byte
        FT_Write_Bytes(FT_Handle, 122, 1, 1)   ' 1 byte - target address (ECU)
        FT_Write_Bytes(FT_Handle, 241, 1, 1)   ' 1 byte - source address (tester)
        FT_Write_Bytes(FT_Handle, 33, 1, 1)    'SERVICE MODE 21
        FT_Write_Bytes(FT_Handle, 174, 1, 1)   ' 1 byte - local identifier
        ' Check byte: 526 + 174 = 700, and 700 - 512 = 188; changing any earlier byte in a frame
        ' means recomputing this value the same way.
        FT_Write_Bytes(FT_Handle, 188, 1, 1)
        Threading.Thread.Sleep(50)
        ' The "> " prefix marks the reply in TextBox7 and stays at the start of the returned
        ' string, so callers that parse the hex pairs must skip it.
        my_result = read_line_obd2("> ")
        read_trame_AE = my_result
    End Function
End Class
