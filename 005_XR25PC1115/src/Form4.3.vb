' Sends fixed request frames to a device through the FTDI D2XX calls on FT_Handle and returns the
' reply bytes as hex text. Each public read_* function writes a hard-coded frame one byte at a
' time, with the last byte always the low 8 bits of the sum of the bytes before it. It then sleeps
' 50 or 100 ms and calls read_line_obd2. That function drains whatever the receive queue holds,
' formats it as space-separated two-digit hex after the given prefix, and logs it to TextBox7. The
' form-level fields FT_Handle, FT_Status, FT_RxQ_Bytes and FT_TxQ_Bytes are shared by every call,
' and nothing here parses or checks the reply.
Imports System.Threading

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only the bytes already waiting in the driver's receive queue and never waits for more.
    ''' The result is text_in followed by one "HH " group per byte. For example, with text_in "&gt;
    ''' " and queued bytes 0x05 and 0xC1, it returns "&gt; 05 C1 ". If the queue is empty, it
    ''' returns text_in unchanged but still adds a line to TextBox7.
    ''' </summary>
    Private Function read_line_obd2(ByVal text_in As String) As String
        Static feed_time As Integer = 0
        Dim donnee As String
        Static bool_feed As Integer = 0
        Dim ft_event As Integer = 0
        Dim trame_elm_u As String = ""
        Dim oct As String
        Dim chaine_out_H As String
        Dim chaine_out_R As String
        Dim i As Integer = 0
        Dim long_trame As String
        Dim LongChaine As Integer


        chaine_out_H = ""
        chaine_out_R = ""
        LongChaine = 0
        oct = ""


        donnee = ""
        ' The caller's prefix becomes the start of the returned text, so every read_* result
        ' begins with "> ".
        trame_elm_u = text_in
        ' Fills FT_RxQ_Bytes with the number of bytes currently queued; that count fixes how much
        ' is read below.
        FT_GetStatus(FT_Handle, FT_RxQ_Bytes, FT_TxQ_Bytes, ft_event)

        ' The buffer is sized to the queued count plus one, so it is never shorter than the read
        ' requested on the next line.
        long_trame = Space$(FT_RxQ_Bytes + 1)
        ' LongChaine receives the number of bytes actually read, and that number, not
        ' FT_RxQ_Bytes, bounds the formatting loop. FT_Status keeps the driver's result for later
        ' use, but this function does not test it.
        FT_Status = FT_Read_String(FT_Handle, long_trame, FT_RxQ_Bytes, LongChaine)

        ' Each character is turned into its code with Asc and then into hex. Hex drops leading
        ' zeros, so a byte of 0x05 gives "5", and the padding below turns it into "05" so every
        ' byte takes exactly two digits.
        For i = 1 To LongChaine
            oct = Hex(Asc(Mid$(long_trame, i, 1)))
            If oct.Length = 1 Then
                oct = "0" + oct
            End If
            trame_elm_u = trame_elm_u + oct.ToString + " "
        Next i
        ' Each call adds one line to TextBox7. Because it touches the control directly, the
        ' function must run on the thread that owns the form.
        TextBox7.Text = TextBox7.Text + ControlChars.NewLine + " " + trame_elm_u
        donnee = trame_elm_u
        read_line_obd2 = donnee
    End Function
 
    ''' <summary>
    ''' Sends the frame 82 7A F1 21 80 8E and returns whatever reply has arrived 50 ms later.
    ''' </summary>
    Public Function read_trame_id() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2
        numOctet = &H82
        ' Every byte goes out in its own FT_Write_Bytes call with a count of 1, so the frame order
        ' is the order of these calls.
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        ' 0xF1 is the third byte in every frame that begins with 0x81 or 0x82.
        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &H80  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0x82 + 0x7A + 0xF1 + 0x21 + 0x80 = 0x28E, and the low byte is 0x8E.
        numOctet = &H8E
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        ' The fixed pause is the only wait for the reply. Bytes that arrive after it stay in the
        ' queue and appear at the start of the next read's output. Sleep blocks the calling
        ' thread, which is the UI thread when called from the form.
        System.Threading.Thread.CurrentThread.Sleep(50)
        ' The "> " prefix is the only marker in the returned text that separates this reply from
        ' earlier log lines.
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_id = donnee
    End Function

    ''' <summary>
    ''' Sends 81 7A F1 81 6D. In the frames shown, the low nibble of the first byte equals the
    ''' number of bytes between 0xF1 and the checksum: here 0x81 with one byte.
    ''' </summary>
    Public Function read_kw() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2
        numOctet = &H81
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        ' This single byte after 0xF1 matches the count of 1 carried in the first byte.
        numOctet = &H81
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0x81 + 0x7A + 0xF1 + 0x81 = 0x26D, and the low byte is 0x6D.
        numOctet = &H6D
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        ' Uses the same 50 ms wait as the other 0x7A frames, so a slow reply is split across calls
        ' in the same way.
        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_kw = donnee
    End Function

    ''' <summary>
    ''' Sends 81 2C F1 81 1F, with 0x2C in the second position where read_kw has 0x7A.
    ''' </summary>
    Public Function read_kw01a() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2
        numOctet = &H81
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H2C
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H81
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0x81 + 0x2C + 0xF1 + 0x81 = 0x21F, and the low byte is 0x1F. Changing any
        ' earlier byte needs this one recomputed.
        numOctet = &H1F
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        ' The reply comes back in the same "> HH HH " form as every other request here.
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_kw01a = donnee
    End Function

    ''' <summary>
    ''' Sends 81 2C F1 82 20. It differs from read_kw01a only in the fourth byte (0x82 instead of
    ''' 0x81) and in the checksum.
    ''' </summary>
    Public Function read_kw01b() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2
        numOctet = &H81
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H2C
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        ' The first byte stays 0x81 because only one byte still follows 0xF1 before the checksum.
        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0x81 + 0x2C + 0xF1 + 0x82 = 0x220, and the low byte is 0x20.
        numOctet = &H20
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_kw01b = donnee
    End Function

    ''' <summary>
    ''' read_trame_A0 through read_trame_AF all send 82 7A F1 21 xx cc. They differ only in xx and
    ''' the checksum cc. The first four bytes sum to 0x20E, so cc is always xx + 0x0E within one
    ''' byte.
    ''' </summary>
    Public Function read_trame_A0() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' 0xA0 selects this request; read_trame_id uses 0x80 in the same position.
        numOctet = &HA0  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0x20E + 0xA0 = 0x2AE, and the low byte is 0xAE.
        numOctet = &HAE  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_A0 = donnee
    End Function
    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xA1.
    ''' </summary>
    Public Function read_trame_A1() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HA1  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xA1 + 0x0E = 0xAF.
        numOctet = &HAF  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_A1 = donnee
    End Function
    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xA2.
    ''' </summary>
    Public Function read_trame_A2() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HA2  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xA2 + 0x0E = 0xB0.
        numOctet = &HB0  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_A2 = donnee
    End Function
    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xA3.
    ''' </summary>
    Public Function read_trame_A3() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HA3  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xA3 + 0x0E = 0xB1.
        numOctet = &HB1  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_A3 = donnee
    End Function

    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xA4.
    ''' </summary>
    Public Function read_trame_A4() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HA4  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xA4 + 0x0E = 0xB2.
        numOctet = &HB2  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_A4 = donnee
    End Function
    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xA5.
    ''' </summary>
    Public Function read_trame_A5() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HA5  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xA5 + 0x0E = 0xB3.
        numOctet = &HB3  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_A5 = donnee
    End Function
    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xA6.
    ''' </summary>
    Public Function read_trame_A6() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HA6  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xA6 + 0x0E = 0xB4.
        numOctet = &HB4  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_A6 = donnee
    End Function

    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xA7.
    ''' </summary>
    Public Function read_trame_A7() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HA7  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xA7 + 0x0E = 0xB5.
        numOctet = &HB5  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_A7 = donnee
    End Function
    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xA8.
    ''' </summary>
    Public Function read_trame_A8() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HA8  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xA8 + 0x0E = 0xB6.
        numOctet = &HB6  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_A8 = donnee
    End Function

    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xA9.
    ''' </summary>
    Public Function read_trame_A9() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HA9  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xA9 + 0x0E = 0xB7.
        numOctet = &HB7  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        ' Returns the formatted reply directly; the result is the same as in the other functions,
        ' which pass it through local variables first.
        read_trame_A9 = read_line_obd2("> ")
    End Function

    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xAA.
    ''' </summary>
    Public Function read_trame_AA() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HAA  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xAA + 0x0E = 0xB8.
        numOctet = &HB8  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_AA = donnee
    End Function
    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xAB.
    ''' </summary>
    Public Function read_trame_Ab() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HAB  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xAB + 0x0E = 0xB9.
        numOctet = &HB9  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_Ab = donnee
    End Function

    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xAC.
    ''' </summary>
    Public Function read_trame_AC() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HAC  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xAC + 0x0E = 0xBA.
        numOctet = &HBA  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_AC = donnee
    End Function
    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xAD.
    ''' </summary>
    Public Function read_trame_AD() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HAD  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xAD + 0x0E = 0xBB.
        numOctet = &HBB  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_AD = donnee
    End Function
    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xAE.
    ''' </summary>
    Public Function read_trame_AE() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HAE  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xAE + 0x0E = 0xBC.
        numOctet = &HBC  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_AE = donnee
    End Function

    ''' <summary>
    ''' Same layout as read_trame_A0, with fifth byte 0xAF, the last in the series.
    ''' </summary>
    Public Function read_trame_AF() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2

        numOctet = &H82
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H7A  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &HF1
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H21  ' option format
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        numOctet = &HAF  ' READ_MEMORY_BY_ADDRESS
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)
        ' Checksum: 0xAF + 0x0E = 0xBD.
        numOctet = &HBD  ' donnee_de_la_trame
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        System.Threading.Thread.CurrentThread.Sleep(50)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_AF = donnee
    End Function

    ''' <summary>
    ''' Sends the four-byte frame 03 31 50 84. It has no 0x7A or 0xF1 bytes, but it keeps the same
    ''' checksum rule: 0x03 + 0x31 + 0x50 = 0x84.
    ''' </summary>
    Public Function read_trame_id_2C3150() As String
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2
        numOctet = &H3
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H31  ' option
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H50
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        ' This checksum must change together with the 0x50 byte above; read_trame_2C_3151 shows
        ' the pair 0x51 and 0x85.
        numOctet = &H84
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        ' This frame waits 100 ms instead of 50 ms, giving the reply twice as long to reach the
        ' queue before the single read.
        System.Threading.Thread.CurrentThread.Sleep(100)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_id_2C3150 = donnee
    End Function
    ''' <summary>
    ''' Same frame as read_trame_id_2C3150 with 0x51 in place of 0x50, so the checksum rises by one
    ''' to 0x85.
    ''' </summary>
    Public Function read_trame_2C_3151() As String
        '03 31 51 85
        Dim LongChaine As Integer
        Dim donnee As String
        Dim trame_elm_u As String = " "
        Dim numOctet As Byte

        'init trame CAN_obd2
        numOctet = &H3
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H31  ' option
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        numOctet = &H51
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        ' Checksum: 0x03 + 0x31 + 0x51 = 0x85.
        numOctet = &H85
        FT_Write_Bytes(FT_Handle, numOctet, 1, 1)

        ' The 100 ms wait matches read_trame_id_2C3150; bytes that arrive after it are left for
        ' the next read.
        System.Threading.Thread.CurrentThread.Sleep(100)
        trame_elm_u = read_line_obd2("> ")
        donnee = trame_elm_u
        read_trame_2C_3151 = donnee

    End Function

End Class
