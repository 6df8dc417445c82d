' Converts hex text to 8-bit binary strings and exchanges single bytes with a D2XX device through
' the shared FT_Handle. SENDKEY writes up to three hex bytes while Timer4 and Timer5 are paused.
' wait_00 polls for one reply byte.
Imports Microsoft.VisualBasic.PowerPacks
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    Public Function HexToBin(ByVal HexNum As String) As String
        Dim BinNum As String

        BinNum = ""
        Dim I As Integer
        I = 0

        Dim number As Long
        ' Only bits 0 to 7 are kept, so "A5" gives 165 and then "10100101".
        number = Val("&h" + HexNum)
        Do
            ' Prepending each tested bit puts the most significant bit first.
            If number And (2 ^ I) Then


                BinNum = "1" + BinNum
            Else
                BinNum = "0" + BinNum

            End If
            I = I + 1
        Loop Until I = 8

        HexToBin = BinNum

    End Function

    Public Function binval(ByVal word As String, ByVal pos As Integer) As String

        ' Position 1 is bit 7 and position 8 is bit 0, so binval("A5", 1) is "1".
        binval = Mid$(HexToBin(word), pos, 1)

    End Function
    Public Function SENDKEY(ByVal COMMAND_S As String, ByVal BYTES As Integer) As Integer

        Timer4.Enabled = False
        Timer5.Enabled = False

        Dim COMMAND As Byte

        ' Hex pairs sit at offsets 1, 4 and 7, as in "10 2F 3A"; BYTES of zero or less sends
        ' nothing.
        If BYTES >= 1 Then

            COMMAND = CByte("&h" & Mid$(COMMAND_S, 1, 2))
            D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, COMMAND, 1, 1)


        End If

        If BYTES > 1 Then

            COMMAND = CByte("&h" & Mid$(COMMAND_S, 4, 2))
            D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, COMMAND, 1, 1)


        End If

        If BYTES > 2 Then

            COMMAND = CByte("&h" & Mid$(COMMAND_S, 7, 2))

            D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, COMMAND, 1, 1)

        End If

        ' The UI thread blocks here before the timers resume.
        Threading.Thread.Sleep(250)

        SENDKEY = 1

        Timer4.Enabled = True
        Timer5.Enabled = True


    End Function
    Public Sub wait_00()

        ticking = 0

        ' Preset so a leftover &H55 cannot end the loop before any read.
        rxbyte = &HFF

        bytecount = 0

        ' Stops after 100 reads or once any byte arrives.
        Do Until ticking >= 100 Or rxbyte = &H55 Or bytecount <> 0

            ticking = ticking + 1

            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, bytecount)
        Loop

    End Sub

End Class
