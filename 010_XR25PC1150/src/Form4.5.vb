' Sends fixed byte frames through the FT_ routines on FT_Handle and turns whatever reply has
' arrived into a line of hex text. Each public read_ function writes its frame one byte at a time
' with FT_Write_Bytes, sleeps 50 ms, then calls read_line_obd2. That function asks FT_GetStatus
' how many bytes are queued, reads them with FT_Read_String, formats each as a two-digit hex pair,
' appends the line to TextBox7 and returns it. Every frame here follows one rule: its last byte is
' the low byte of the sum of all earlier bytes. All the functions share the class fields
' FT_Handle, FT_RxQ_Bytes, FT_TxQ_Bytes and FT_Status.
Imports System
Imports System.IO.Ports
Imports System.Data.OleDb
Imports System.Threading
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.FileIO
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns text_in followed by one "XX " group per character of the read buffer. It takes only
    ''' what is already queued when it is called and does not wait for more, so callers must leave
    ''' time for a reply to arrive before calling it.
    ''' </summary>
    Private Function read_line_obd2(ByVal text_in As String) As String
        Dim FT_Tempo_Count As Integer = 0
        Dim FT_dummy_Count As Integer
        Dim FT_Eventstatus As Integer = 0
        Static FT_Count_Read As Integer = 0
        Dim FT_Response_Byte As String = ""

        Static index As Integer = 0

        Dim FT_Send_String As String = ""
        Dim FT_Line_At_String As String = ""
        Dim FT_Response_String As String

        FT_dummy_Count = 0
        FT_Response_String = ""

        FT_Line_At_String = text_in
        ' Stores the current receive-queue byte count in the shared FT_RxQ_Bytes field, which
        ' sizes both the buffer and the read below.
        FT_GetStatus(FT_Handle, FT_RxQ_Bytes, FT_TxQ_Bytes, FT_Eventstatus)
        ' The buffer is one character longer than the reported count, and the loop below walks the
        ' whole buffer, not just the bytes read.
        FT_Send_String = Space(FT_RxQ_Bytes + 1)
        FT_Status = FT_Read_String(FT_Handle, FT_Send_String, FT_RxQ_Bytes, FT_dummy_Count)

        For FT_Tempo_Count = 1 To FT_Send_String.Length
            ' Hex drops leading zeros, so a character with code 10 gives "A", which the next line
            ' pads to "0A", then stored as "0A ".
            FT_Response_Byte = Hex(Asc(Mid(FT_Send_String, FT_Tempo_Count, 1)))
            If FT_Response_Byte.Length = 1 Then FT_Response_Byte = "0" & FT_Response_Byte
            FT_Line_At_String = FT_Line_At_String + FT_Response_Byte.ToString & " "

        Next FT_Tempo_Count
        ' Each reply goes on a new line after what TextBox7 already holds, so the box keeps a
        ' running log.
        TextBox7.Text = TextBox7.Text + vbCrLf + " " + FT_Line_At_String
        read_line_obd2 = FT_Line_At_String
        Return read_line_obd2
    End Function
    ''' <summary>
    ''' Does the same read and hex formatting as read_line_obd2, but appends to TextBox7 without a
    ''' line break, so successive calls add to the same display line.
    ''' </summary>
    Private Function read_char_obd2(ByVal text_in As String) As String
        Dim FT_Tempo_Count As Integer = 0
        Dim FT_dummy_Count As Integer
        Dim FT_Eventstatus As Integer = 0
        Static FT_Count_Read As Integer = 0
        Dim FT_Response_Byte As String = ""

        Static index As Integer = 0

        Dim FT_Send_String As String = ""
        Dim FT_Line_At_String As String = ""
        Dim FT_Response_String As String

        FT_dummy_Count = 0
        FT_Response_String = ""

        FT_Line_At_String = text_in
        FT_GetStatus(FT_Handle, FT_RxQ_Bytes, FT_TxQ_Bytes, FT_Eventstatus)
        FT_Send_String = Space(FT_RxQ_Bytes + 1)
        FT_Status = FT_Read_String(FT_Handle, FT_Send_String, FT_RxQ_Bytes, FT_dummy_Count)

        For FT_Tempo_Count = 1 To FT_Send_String.Length
            FT_Response_Byte = Hex(Asc(Mid(FT_Send_String, FT_Tempo_Count, 1)))
            If FT_Response_Byte.Length = 1 Then FT_Response_Byte = "0" & FT_Response_Byte
            FT_Line_At_String = FT_Line_At_String + FT_Response_Byte.ToString & " "

        Next FT_Tempo_Count

        ' Only a space separates this text from earlier content, unlike the vbCrLf used in
        ' read_line_obd2.
        TextBox7.Text = TextBox7.Text + " " + FT_Line_At_String

        read_char_obd2 = FT_Line_At_String
        Return read_char_obd2

    End Function
    ''' <summary>
    ''' Sends the six-byte frame 82 7A F1 21 80 8E. The last byte is the low byte of the sum:
    ''' 82+7A+F1+21+80 = 28E, giving 8E.
    ''' </summary>
    Public Function read_trame_id() As String
        Dim response As String
        response = " "

        ' The low nibble of this first byte, 2, matches the number of bytes (21 80) between F1 and
        ' the checksum. The one-byte frames below start with 81 instead.
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &H80, 1, 1)
        FT_Write_Bytes(FT_Handle, &H8E, 1, 1)
        ' Gives the reply time to reach the receive queue. read_line_obd2 reads only what is
        ' already there, so a shorter wait can return a partial or empty reply.
        Thread.Sleep(50)

        ' The "> " prefix marks the reply line both in TextBox7 and in the returned string.
        response = read_line_obd2("> ")

        read_trame_id = response

        Return read_trame_id
    End Function
    ''' <summary>
    ''' Sends the five-byte frame 81 7A F1 81 6D, with one byte between F1 and the checksum:
    ''' 81+7A+F1+81 = 26D, giving 6D.
    ''' </summary>
    Public Function read_kw() As String
        Dim response As String
        response = " "

        FT_Write_Bytes(FT_Handle, &H81, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H81, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6D, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_kw = response

        Return read_kw
    End Function

    ''' <summary>
    ''' Same layout as read_kw but with 2C as the second byte: 81+2C+F1+81 = 21F, giving the
    ''' checksum 1F.
    ''' </summary>
    Public Function read_kw01a() As String
        Dim response As String
        response = " "

        FT_Write_Bytes(FT_Handle, &H81, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2C, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H81, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1F, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")
        read_kw01a = response

        Return read_kw01a
    End Function

    ''' <summary>
    ''' Differs from read_kw01a only in the single data byte, 82 instead of 81, so the checksum
    ''' rises by one: 81+2C+F1+82 = 220, giving 20.
    ''' </summary>
    Public Function read_kw01b() As String
        Dim response As String
        response = " "

        FT_Write_Bytes(FT_Handle, &H81, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2C, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H20, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")
        read_kw01b = response

        Return read_kw01b
    End Function

    ''' <summary>
    ''' Starts the read_trame_ family, whose frames match read_trame_id except for the fifth byte.
    ''' The first five bytes sum to 20E plus that byte, and the checksum is the low byte: 20E+A0 =
    ''' 2AE, giving AE.
    ''' </summary>
    Public Function read_trame_A0() As String
        Dim response As String
        response = " "

        ' Changing any of these header bytes means recomputing every checksum in the family, since
        ' each one includes them.
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA0, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAE, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_trame_A0 = response

        Return read_trame_A0
    End Function
    ''' <summary>
    ''' Fifth byte A1: 20E+A1 = 2AF, giving the checksum AF.
    ''' </summary>
    Public Function read_trame_A1() As String
        Dim response As String
        response = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA1, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAF, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_trame_A1 = response

        Return read_trame_A1
    End Function

    ''' <summary>
    ''' Fifth byte A2: 20E+A2 = 2B0, giving the checksum B0. The carry into the third hex digit is
    ''' dropped because only the low byte is sent.
    ''' </summary>
    Public Function read_trame_A2() As String
        Dim response As String
        response = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA2, 1, 1)
        FT_Write_Bytes(FT_Handle, &HB0, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_trame_A2 = response

        Return read_trame_A2
    End Function

    ''' <summary>
    ''' Fifth byte A3 gives the checksum B1, one more than in read_trame_A2.
    ''' </summary>
    Public Function read_trame_A3() As String
        Dim response As String
        response = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA3, 1, 1)
        FT_Write_Bytes(FT_Handle, &HB1, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_trame_A3 = response

        Return read_trame_A3
    End Function

    ''' <summary>
    ''' Fifth byte A4: 20E+A4 = 2B2, giving the checksum B2.
    ''' </summary>
    Public Function read_trame_A4() As String
        Dim response As String
        response = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA4, 1, 1)
        FT_Write_Bytes(FT_Handle, &HB2, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_trame_A4 = response

        Return read_trame_A4
    End Function

    ''' <summary>
    ''' Fifth byte A5 gives the checksum B3.
    ''' </summary>
    Public Function read_trame_A5() As String
        Dim response As String
        response = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA5, 1, 1)
        FT_Write_Bytes(FT_Handle, &HB3, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_trame_A5 = response

        Return read_trame_A5
    End Function

    ''' <summary>
    ''' Fifth byte A6: 20E+A6 = 2B4, giving the checksum B4.
    ''' </summary>
    Public Function read_trame_A6() As String
        Dim response As String
        response = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA6, 1, 1)
        FT_Write_Bytes(FT_Handle, &HB4, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_trame_A6 = response

        Return read_trame_A6
    End Function

    ''' <summary>
    ''' Fifth byte A7 gives the checksum B5.
    ''' </summary>
    Public Function read_trame_A7() As String
        Dim response As String
        response = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA7, 1, 1)
        FT_Write_Bytes(FT_Handle, &HB5, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_trame_A7 = response

        Return read_trame_A7
    End Function
    ''' <summary>
    ''' Fifth byte A8: 20E+A8 = 2B6, giving the checksum B6.
    ''' </summary>
    Public Function read_trame_A8() As String
        Dim response As String
        response = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA8, 1, 1)
        FT_Write_Bytes(FT_Handle, &HB6, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_trame_A8 = response

        Return read_trame_A8
    End Function
    ''' <summary>
    ''' Fifth byte A9 gives the checksum B7. The result is assigned straight from read_line_obd2,
    ''' which gives the same return value as the other members of the family.
    ''' </summary>
    Public Function read_trame_A9() As String
        Dim response As String
        response = " "


        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA9, 1, 1)
        FT_Write_Bytes(FT_Handle, &HB7, 1, 1)
        Thread.Sleep(50)


        read_trame_A9 = read_line_obd2("> ")

        Return read_trame_A9
    End Function
    ''' <summary>
    ''' Fifth byte AA: 20E+AA = 2B8, giving the checksum B8.
    ''' </summary>
    Public Function read_trame_AA() As String
        Dim response As String
        response = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAA, 1, 1)
        FT_Write_Bytes(FT_Handle, &HB8, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_trame_AA = response

        Return read_trame_AA
    End Function
    ''' <summary>
    ''' Fifth byte AB gives the checksum B9. Apart from the mixed-case name, the method matches the
    ''' rest of the family.
    ''' </summary>
    Public Function read_trame_Ab() As String
        Dim response As String
        response = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAB, 1, 1)
        FT_Write_Bytes(FT_Handle, &HB9, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_trame_Ab = response

        Return read_trame_Ab
    End Function
    ''' <summary>
    ''' Fifth byte AC: 20E+AC = 2BA, giving the checksum BA.
    ''' </summary>
    Public Function read_trame_AC() As String
        Dim response As String
        response = " "


        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAC, 1, 1)
        FT_Write_Bytes(FT_Handle, &HBA, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_trame_AC = response

        Return read_trame_AC
    End Function
    ''' <summary>
    ''' Fifth byte AD gives the checksum BB.
    ''' </summary>
    Public Function read_trame_AD() As String
        Dim response As String
        response = " "


        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAD, 1, 1)
        FT_Write_Bytes(FT_Handle, &HBB, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_trame_AD = response

        Return read_trame_AD
    End Function
    ''' <summary>
    ''' Fifth byte AE: 20E+AE = 2BC, giving the checksum BC. Like the others, it returns the
    ''' prefixed hex reply line.
    ''' </summary>
    Public Function read_trame_AE() As String
        Dim response As String

        response = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAE, 1, 1)
        FT_Write_Bytes(FT_Handle, &HBC, 1, 1)
        Thread.Sleep(50)

        response = read_line_obd2("> ")

        read_trame_AE = response

        Return read_trame_AE
    End Function
End Class
