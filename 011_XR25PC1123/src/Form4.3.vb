' Sends fixed request frames to a device through the FTDI D2XX handle FT_Handle and returns each
' reply as hex text. Each public read_* function writes its frame one byte at a time, sleeps 50
' ms, then calls read_line_obd2. That helper drains whatever the receive queue holds at that
' moment, turns it into space-separated two-digit hex after a "> " prefix, appends it to TextBox7
' and returns it. The functions share the form-level FT_Handle, FT_RxQ_Bytes, FT_TxQ_Bytes and
' FT_Status, so the handle must be open before any call. Calls must not overlap, because each read
' takes every byte queued at that instant. In every frame here the last byte equals the low byte
' of the sum of the bytes before it.
Imports System.Math
Imports System.Threading
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads everything currently in the receive queue and returns text_in followed by one "XX "
    ''' group per byte received. It does not wait for data, so the caller must give the device time
    ''' to answer first. A reply that arrives late stays queued and shows up in the next read
    ''' instead.
    ''' </summary>
    Private Function read_line_obd2(ByVal text_in As String) As String
        Dim Rx_string As String = ""
        Dim Rx_Q_Size As Integer = 0
        Dim Rx_char As String = ""
        Static i As Integer = 0
        Static j As Integer = 0
        Dim a As Integer = 0
        Dim pattern_format As String = ""
        pattern_format = text_in
        ' FT_GetStatus stores the current receive-queue byte count in the shared FT_RxQ_Bytes,
        ' which sizes both the buffer and the read request below.
        FT_GetStatus(FT_Handle, FT_RxQ_Bytes, FT_TxQ_Bytes, Rx_Q_Size)
        ' The buffer is filled with spaces so FT_Read_String has FT_RxQ_Bytes characters to write
        ' into; the extra one keeps it non-empty when the queue is empty.
        Rx_char = Space(FT_RxQ_Bytes + 1)
        a = 0
        Rx_string = ""
        ' On return, a holds the number of bytes actually read. The loop uses a, not FT_RxQ_Bytes,
        ' so only received characters are formatted, and an empty queue gives a = 0 and no loop
        ' passes.
        FT_Status = FT_Read_String(FT_Handle, Rx_char, FT_RxQ_Bytes, a)
        For pos As Integer = 1 To a
            ' Hex gives uppercase digits without padding. For example, byte 0x0A becomes "A", and
            ' the check below turns it into "0A" so every byte takes exactly two characters.
            Rx_string = Hex(Asc(Mid(Rx_char, pos, 1)))
            If Rx_string.Length = 1 Then
                Rx_string = "0" + Rx_string
            End If
            ' Each byte is followed by a space. With prefix "> " and bytes 0x05 and 0xC1, the
            ' result is "> 05 C1 ", including the trailing space.
            pattern_format = pattern_format & Rx_string.ToString & " "
        Next
        ' Each reply is logged on a new line of TextBox7. If nothing was received, a line holding
        ' only the prefix is still added.
        TextBox7.Text = TextBox7.Text & vbCrLf & " " & pattern_format
        read_line_obd2 = pattern_format
    End Function
    ''' <summary>
    ''' Same read and hex formatting as read_line_obd2. The only difference is how the result is
    ''' logged to TextBox7.
    ''' </summary>
    Private Function read_char_obd2(ByVal text_in As String) As String
        Dim Rx_string As String = ""
        Dim Rx_Q_Size As Integer = 0
        Dim Rx_char As String = ""
        Static i As Integer = 0
        Static j As Integer = 0
        Dim a As Integer = 0
        Dim pattern_format As String = ""
        pattern_format = text_in
        FT_GetStatus(FT_Handle, FT_RxQ_Bytes, FT_TxQ_Bytes, Rx_Q_Size)
        Rx_char = Space(FT_RxQ_Bytes + 1)
        a = 0
        Rx_string = ""
        FT_Status = FT_Read_String(FT_Handle, Rx_char, FT_RxQ_Bytes, a)
        For pos As Integer = 1 To a
            Rx_string = Hex(Asc(Mid(Rx_char, pos, 1)))
            If Rx_string.Length = 1 Then
                Rx_string = "0" + Rx_string
            End If
            pattern_format = pattern_format & Rx_string.ToString & " "
        Next
        ' Joins the text with a space instead of a line break, so replies from successive calls
        ' sit on the same TextBox7 line.
        TextBox7.Text = TextBox7.Text & " " & pattern_format
        read_char_obd2 = pattern_format
    End Function
    ''' <summary>
    ''' Sends the six-byte frame 82 7A F1 21 80 8E and returns the reply in hex, prefixed with "&gt;
    ''' ".
    ''' </summary>
    Public Function read_trame_id() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        ' Bytes go out one FT_Write_Bytes call at a time, in order; reordering or dropping any
        ' call changes the frame the device receives.
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)

        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H80 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        ' This last byte follows the sum rule: 82+7A+F1+21+80 = 0x28E, whose low byte is 8E. If
        ' any earlier byte is edited, this one must be recomputed the same way.
        Byte_Value_To_Write = &H8E : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        ' The 50 ms pause gives the reply time to reach the receive queue, because read_line_obd2
        ' only takes what is already there.
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_trame_id = last_mem
    End Function
    ''' <summary>
    ''' Sends the five-byte frame 81 7A F1 81 6D and returns the hex reply. It is one byte shorter
    ''' than the six-byte frames below.
    ''' </summary>
    Public Function read_kw() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H81 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H81 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        ' 81+7A+F1+81 = 0x26D, so the final byte is 6D.
        Byte_Value_To_Write = &H6D : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_kw = last_mem
    End Function
    ''' <summary>
    ''' Same layout as read_kw, but the second byte is 2C instead of 7A, so the final byte changes
    ''' as well.
    ''' </summary>
    Public Function read_kw01a() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H81 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H2C : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H81 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        ' 81+2C+F1+81 = 0x21F; the carry is dropped, leaving 1F.
        Byte_Value_To_Write = &H1F : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_kw01a = last_mem
    End Function
    ''' <summary>
    ''' Differs from read_kw01a only in the fourth byte, 82 instead of 81, which raises the final
    ''' byte by one.
    ''' </summary>
    Public Function read_kw01b() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H81 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H2C : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        ' 81+2C+F1+82 = 0x220, so the final byte is 20.
        Byte_Value_To_Write = &H20 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_kw01b = last_mem
    End Function

    ''' <summary>
    ''' First of the read_trame_A* functions. Every one sends 82 7A F1 21, then its own fifth byte,
    ''' then a final byte, and the group runs from A0 through AE.
    ''' </summary>
    Public Function read_trame_A0() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        ' This fifth byte is the only value that differs between the read_trame_A* frames before
        ' the final byte.
        Byte_Value_To_Write = &HA0 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        ' 82+7A+F1+21+A0 = 0x2AE, so the final byte is AE. Each step of one in the fifth byte
        ' raises the final byte by one across this group.
        Byte_Value_To_Write = &HAE : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_trame_A0 = last_mem
    End Function

    ''' <summary>
    ''' Same as read_trame_A0, but with fifth byte A1 and final byte AF.
    ''' </summary>
    Public Function read_trame_A1() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HA1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        ' 0x20E + A1 = 0x2AF, so the final byte is AF.
        Byte_Value_To_Write = &HAF : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_trame_A1 = last_mem
    End Function

    ''' <summary>
    ''' Fifth byte A2; the sum rule gives final byte B0.
    ''' </summary>
    Public Function read_trame_A2() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HA2 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        ' 0x20E + A2 = 0x2B0. The low byte rolls from AF to B0 here.
        Byte_Value_To_Write = &HB0 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_trame_A2 = last_mem
    End Function

    ''' <summary>
    ''' Fifth byte A3, final byte B1.
    ''' </summary>
    Public Function read_trame_A3() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HA3 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HB1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_trame_A3 = last_mem
    End Function

    ''' <summary>
    ''' Fifth byte A4, final byte B2; same write, wait and read sequence.
    ''' </summary>
    Public Function read_trame_A4() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HA4 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HB2 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)

        ' Same 50 ms pause as the others. Shortening it risks reading a partial reply.
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_trame_A4 = last_mem
    End Function

    ''' <summary>
    ''' Fifth byte A5, final byte B3.
    ''' </summary>
    Public Function read_trame_A5() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HA5 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HB3 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)

        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_trame_A5 = last_mem
    End Function

    ''' <summary>
    ''' Fifth byte A6, final byte B4.
    ''' </summary>
    Public Function read_trame_A6() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HA6 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HB4 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_trame_A6 = last_mem
    End Function

    ''' <summary>
    ''' Fifth byte A7, final byte B5.
    ''' </summary>
    Public Function read_trame_A7() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HA7 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HB5 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)

        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_trame_A7 = last_mem
    End Function

    ''' <summary>
    ''' Fifth byte A8, final byte B6.
    ''' </summary>
    Public Function read_trame_A8() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HA8 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HB6 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_trame_A8 = last_mem
    End Function

    ''' <summary>
    ''' Fifth byte A9, final byte B7.
    ''' </summary>
    Public Function read_trame_A9() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HA9 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HB7 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        ' Returns the read result directly instead of through last_mem. The returned text is the
        ' same as in the sibling functions.
        read_trame_A9 = read_line_obd2(("> "))
    End Function
    ''' <summary>
    ''' Fifth byte AA, final byte B8.
    ''' </summary>
    Public Function read_trame_AA() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HAA : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HB8 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_trame_AA = last_mem
    End Function
    ''' <summary>
    ''' Fifth byte AB, final byte B9.
    ''' </summary>
    Public Function read_trame_Ab() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HAB : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HB9 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_trame_Ab = last_mem
    End Function
    ''' <summary>
    ''' Fifth byte AC, final byte BA.
    ''' </summary>
    Public Function read_trame_AC() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HAC : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HBA : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_trame_AC = last_mem
    End Function
    ''' <summary>
    ''' Fifth byte AD, final byte BB.
    ''' </summary>
    Public Function read_trame_AD() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HAD : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HBB : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        last_mem = read_line_obd2(("> "))
        read_trame_AD = last_mem
    End Function
    ''' <summary>
    ''' Last of the group: fifth byte AE and final byte BC, since 0x20E + AE = 0x2BC.
    ''' </summary>
    Public Function read_trame_AE() As String
        Dim last_mem As String
        last_mem = " "
        Dim Byte_Value_To_Write As Byte
        Byte_Value_To_Write = &H82 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H7A : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HF1 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &H21 : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HAE : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Byte_Value_To_Write = &HBC : FT_Write_Bytes(FT_Handle, Byte_Value_To_Write, 1, 1)
        Thread.Sleep(50)
        ' The reply is logged to TextBox7 and returned with the "> " prefix, like every other
        ' frame here.
        last_mem = read_line_obd2(("> "))
        read_trame_AE = last_mem
    End Function

End Class
