' Builds fixed request frames byte by byte and sends each byte separately through FT_Write_Bytes
' on the shared FT_Handle. Each read function then returns whatever read_line_obd2 yields when
' called with "> ". In every frame the last byte is the low eight bits of the sum of the bytes
' before it, so changing any payload byte means recomputing that last byte. The read functions
' pause between the final write and the read: 200 ms for the 0x02 frames and the 0x07 target, and
' 50 ms for the rest. The write_trame_51 subs send a five-byte frame whose fourth byte selects a
' language, and they read nothing back.
Imports System.Data.OleDb
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.Threading.Thread
Imports System
Imports System.Windows.Forms
Imports System.Drawing.Color
Imports System.Environment
Imports System.Math
Imports System.Diagnostics.Process
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.VBMath
Imports System.Globalization.CultureInfo


Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends 0x02, then 'V' (0x56), then 'X' (0x58). 0x58 equals 0x02 + 0x56, so the Asc characters
    ''' are simply a way of writing the frame bytes, with the last one acting as the check byte.
    ''' </summary>
    Function read_trame_56() As String
        Dim rep As String = " "


        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, Asc("V"), 1, 1)
        FT_Write_Bytes(FT_Handle, Asc("X"), 1, 1)
        ' The 200 ms wait falls between sending and reading, so the answer has time to come in
        ' before read_line_obd2 is called.
        Thread.Sleep(200)

        rep = read_line_obd2("> ")


        read_trame_56 = rep

    End Function

    ''' <summary>
    ''' Same shape with 'W' (0x57) and check byte 'Y' (0x59 = 0x02 + 0x57).
    ''' </summary>
    Function read_trame_57() As String
        Dim rep As String = " "


        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, Asc("W"), 1, 1)
        FT_Write_Bytes(FT_Handle, Asc("Y"), 1, 1)
        Thread.Sleep(200)

        rep = read_line_obd2("> ")


        read_trame_57 = rep

    End Function
    ''' <summary>
    ''' Same shape with 'Y' (0x59) and check byte '[' (0x5B = 0x02 + 0x59).
    ''' </summary>
    Function read_trame_59() As String
        Dim rep As String = " "


        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, Asc("Y"), 1, 1)
        FT_Write_Bytes(FT_Handle, Asc("["), 1, 1)
        Thread.Sleep(200)

        rep = read_line_obd2("> ")


        read_trame_59 = rep

    End Function
    ''' <summary>
    ''' Same shape with 'Z' (0x5A) and check byte '\' (0x5C = 0x02 + 0x5A).
    ''' </summary>
    Function read_trame_5A() As String
        Dim rep As String = " "


        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, Asc("Z"), 1, 1)
        FT_Write_Bytes(FT_Handle, Asc("\"), 1, 1)
        Thread.Sleep(200)

        rep = read_line_obd2("> ")


        read_trame_5A = rep

    End Function

    ''' <summary>
    ''' Six-byte frame: 0x82, target 0x26, 0xF1, the two request bytes 0x21 0x80, then the check
    ''' byte. Worked: 0x82+0x26+0xF1+0x21+0x80 = 0x23A, and keeping the low byte gives 0x3A.
    ''' </summary>
    Function read_trame_id_262180() As String 'pression carter D C Moteur 2 25 F1 0285
        Dim rep As String = " "
        'c80 > 21 80 25 F1 7E 8D 2 13 05 01 00 85 D2
        'EC=0x13<<8+05 = 4613
        ' Gba=2D7<<8 + 01 = 0285
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H26, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &H80, 1, 1)
        FT_Write_Bytes(FT_Handle, &H3A, 1, 1) 'checksum

        ' The wait here is only 50 ms, shorter than for the 0x02 frames above.
        Thread.Sleep(50)
        rep = read_line_obd2("> ")
        read_trame_id_262180 = rep

    End Function

    ''' <summary>
    ''' Same as read_trame_id_262180 but with target 0x29. The target rises by 3, so the check byte
    ''' also rises by 3, from 0x3A to 0x3D.
    ''' </summary>
    Function read_trame_id_292180() As String 'Vitesse capteur auxiliaire  6D4 /
        Dim rep As String = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H29, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &H80, 1, 1)
        FT_Write_Bytes(FT_Handle, &H3D, 1, 1) 'checksum

        Thread.Sleep(50)
        rep = read_line_obd2("> ")
        read_trame_id_292180 = rep

    End Function
    ''' <summary>
    ''' Uses request bytes 0x20 0x00 instead of 0x21 0x80. Worked: 0x82+0x73+0xF1+0x20+0x00 = 0x206,
    ''' so the check byte is 0x06.
    ''' </summary>
    Function read_trame_id_732000() As String
        Dim rep As String = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H73, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H20, 1, 1)
        FT_Write_Bytes(FT_Handle, &H0, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6, 1, 1) 'checksum

        Thread.Sleep(50)
        rep = read_line_obd2("> ")
        read_trame_id_732000 = rep

    End Function

    ''' <summary>
    ''' Worked: 0x82+0x73+0xF1+0x21+0xFE = 0x305, so the check byte is 0x05.
    ''' </summary>
    Function read_trame_7321fe() As String
        Dim rep As String = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H73, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HFE, 1, 1)
        FT_Write_Bytes(FT_Handle, &H5, 1, 1) 'checksum

        Thread.Sleep(50)
        rep = read_line_obd2("> ")
        read_trame_7321fe = rep

    End Function

    ''' <summary>
    ''' Target 0x2F with 0x21 0x80. The sum is 0x243, which leaves 0x43 as the check byte.
    ''' </summary>
    Function read_trame_id_2f2180() As String 'etat Ferlock etat contact porte. 3C0 /
        Dim rep As String = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2F, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &H80, 1, 1)

        FT_Write_Bytes(FT_Handle, &H43, 1, 1) 'checksum

        Thread.Sleep(50)
        rep = read_line_obd2("> ")
        read_trame_id_2f2180 = rep

    End Function

    ''' <summary>
    ''' The last request byte is 0xC0 instead of 0x80, which raises the sum by 0x40, so the check
    ''' byte is 0x83. The C1 and C2 variants below each add one more, giving 0x84 and 0x85.
    ''' </summary>
    Function read_trame_2f21C0() As String 'etat Ferlock etat contact porte. 3C0 /
        Dim rep As String = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2F, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &HC0, 1, 1)

        FT_Write_Bytes(FT_Handle, &H83, 1, 1) 'checksum

        Thread.Sleep(50)
        rep = read_line_obd2("> ")
        read_trame_2f21C0 = rep

    End Function

    Function read_trame_2f21C1() As String 'etat Ferlock etat contact porte. 3C0 /
        Dim rep As String = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2F, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &HC1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H84, 1, 1) 'checksum

        Thread.Sleep(50)
        rep = read_line_obd2("> ")
        read_trame_2f21C1 = rep

    End Function

    Function read_trame_2f21C2() As String 'etat Ferlock etat contact porte. 3C0 /
        Dim rep As String = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2F, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &HC2, 1, 1)

        FT_Write_Bytes(FT_Handle, &H85, 1, 1) 'checksum

        Thread.Sleep(50)
        rep = read_line_obd2("> ")
        read_trame_2f21C2 = rep

    End Function

    ''' <summary>
    ''' Target 0x07. Worked: 0x82+0x07+0xF1+0x21+0x80 = 0x21B, so the check byte is 0x1B. Unlike the
    ''' other six-byte frames, this one waits 200 ms before reading.
    ''' </summary>
    Function read_trame_id_072180() As String 'etat extracteurs. (EPS) 70  /
        Dim rep As String = " "
        'cb0 > 21 80 07 F1 50 A1 4C 33 54
        'c90 > 11 90 07 F1 61 00 8 01 'Apply all Service(Option 21) Control parameters
        'c90 > 11 90 07 F1 61 00 8 00 'Release all Service(Option 21) Control parameters

        'cb0 > 21 80 07 F1 D0 78 
        'cb0 > 21 84 07 F1 D0 78 02 01 40 
        ' les données utils sont a : 10 /78/ 40 .
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &H80, 1, 1)

        FT_Write_Bytes(FT_Handle, &H1B, 1, 1) 'checksum

        Thread.Sleep(200)
        rep = read_line_obd2("> ")
        read_trame_id_072180 = rep

    End Function
    ''' <summary>
    ''' Same as read_trame_id_072180 but with 0xC0, so the check byte is 0x1B + 0x40 = 0x5B.
    ''' </summary>
    Function read_trame_0721C0() As String 'etat extracteurs. (EPS) 70  /
        Dim rep As String = " "
        'cb0 > 21 80 07 F1 50 A1 4C 33 54
        'c90 > 11 90 07 F1 61 00 8 01 'Apply all Service(Option 21) Control parameters
        'c90 > 11 90 07 F1 61 00 8 00 'Release all Service(Option 21) Control parameters

        'cb0 > 21 80 07 F1 D0 78 
        'cb0 > 21 84 07 F1 D0 78 02 01 40 
        ' les données utils sont a : 10 /78/ 40 .
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &HC0, 1, 1)

        FT_Write_Bytes(FT_Handle, &H5B, 1, 1) 'checksum

        Thread.Sleep(200)
        rep = read_line_obd2("> ")
        read_trame_0721C0 = rep

    End Function


    ''' <summary>
    ''' Target 0x6E. The sum is 0x282, which leaves 0x82 as the check byte; it matches the first
    ''' byte only by arithmetic.
    ''' </summary>
    Function read_trame_id_6E2180() As String 'etat chargement batterie 6E  /
        Dim rep As String = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6E, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &H80, 1, 1)

        FT_Write_Bytes(FT_Handle, &H82, 1, 1) 'checksum

        Thread.Sleep(50)
        rep = read_line_obd2("> ")
        read_trame_id_6E2180 = rep

    End Function

    ''' <summary>
    ''' Sends 0x04 0x40 0x01, then a language code in the fourth byte, then the sum of those four
    ''' bytes as the fifth. Here the code is 0x00 and 0x04+0x40+0x01+0x00 = 0x45. No reply is read;
    ''' the 200 ms pause only spaces this frame from whatever is sent next.
    ''' </summary>
    Sub write_trame_51_fr()
        Dim rep As String = " "
        ' ${CANDATA_fl}      1 / ${FRAc_fl}    2
        FT_Write_Bytes(FT_Handle, &H4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H40, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H0, 1, 1)
        FT_Write_Bytes(FT_Handle, &H45, 1, 1)
        Thread.Sleep(200)
    End Sub
    ''' <summary>
    ''' Code 0x01, so the check byte becomes 0x46.
    ''' </summary>
    Sub write_trame_51_gb()
        Dim rep As String = " "
        ' ${CANDATA_fl}      1 / ${FRAc_fl}    2

        FT_Write_Bytes(FT_Handle, &H4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H40, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H46, 1, 1)
        Thread.Sleep(200)
    End Sub
    ''' <summary>
    ''' Code 0x02, so the check byte becomes 0x47.
    ''' </summary>
    Sub write_trame_51_du()
        Dim rep As String = " "
        ' ${CANDATA_fl}      1 / ${FRAc_fl}    2

        FT_Write_Bytes(FT_Handle, &H4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H40, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H47, 1, 1)
        Thread.Sleep(200)
    End Sub
    ''' <summary>
    ''' Code 0x03, so the check byte becomes 0x48.
    ''' </summary>
    Sub write_trame_51_it()
        Dim rep As String = " "
        ' ${CANDATA_fl}      1 / ${FRAc_fl}    2

        FT_Write_Bytes(FT_Handle, &H4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H40, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H48, 1, 1)
        Thread.Sleep(200)
    End Sub
    ''' <summary>
    ''' Code 0x04, so the check byte becomes 0x49.
    ''' </summary>
    Sub write_trame_51_es()
        Dim rep As String = " "
        ' ${CANDATA_fl}      1 / ${FRAc_fl}    2

        FT_Write_Bytes(FT_Handle, &H4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H40, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H49, 1, 1)
        Thread.Sleep(200)
    End Sub
    ''' <summary>
    ''' Code 0x05 with check byte 0x4A. The six language subs differ only in these last two bytes,
    ''' which always move together. A new code therefore needs a check byte equal to 0x45 plus that
    ''' code.
    ''' </summary>
    Sub write_trame_51_nl()
        Dim rep As String = " "
        ' ${CANDATA_fl}      1 / ${FRAc_fl}    2

        FT_Write_Bytes(FT_Handle, &H4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H40, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H5, 1, 1)
        FT_Write_Bytes(FT_Handle, &H4A, 1, 1)
        Thread.Sleep(200)
    End Sub


End Class
