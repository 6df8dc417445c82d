Imports System
Imports System.IO.Ports
Public Class Form7

    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Builds the bit string of a standard CAN frame from a hex identifier and hex data, then shows
    ''' it in TextBox1 with its CRC-15.
    ''' </summary>
    Sub can_message(ByVal ADDRESS As String, ByVal data As String)
        Dim temp_can_string As String = ""
        Dim temp_can_data As String = ""
        Dim temp_can_checksum As String = ""
        Dim k As Integer

        ' HexToBin returns 15 characters, and characters 5 to 15 are the low 11 bits. For example,
        ' "7E0" gives "000011111100000", so the identifier bits are "11111100000".
        temp_can_string = temp_can_string + Mid(HexToBin(ADDRESS), 5, 11)
        ' Seven fixed control bits follow the identifier, 0001000, whatever the length of the
        ' data.
        temp_can_string = temp_can_string + "0"
        temp_can_string = temp_can_string + "0"
        temp_can_string = temp_can_string + "0"
        temp_can_string = temp_can_string + "1"
        temp_can_string = temp_can_string + "0"
        temp_can_string = temp_can_string + "0"
        temp_can_string = temp_can_string + "0"

        ' Eight bits for each pair of hex digits of the data.
        For k = 1 To Len(data) Step 2
            ' Characters 8 to 15 are the low 8 bits. For example, "21" gives "00100001". A single
            ' trailing hex digit still adds 8 bits.
            temp_can_data = temp_can_data + Mid(HexToBin(Mid(data, k, 2)), 8, 8)
        Next k
        ' The CRC covers the identifier, control and data bits together, in that order.
        temp_can_checksum = checksum(temp_can_string + temp_can_data)

        ' Each call replaces everything TextBox1 held before.
        TextBox1.Text = "init CAN > " + vbLf + vbCr

        TextBox1.Text = TextBox1.Text + temp_can_string + " " + temp_can_data + " " + temp_can_checksum


    End Sub
    Function HexToBin(ByVal HexNum As String) As String

        ' The result is built by putting each bit in front of the previous ones, so bit 14 ends up
        ' first. Input that is empty or not hex reads as 0 and gives fifteen "0" characters.
        HexToBin = ""
        Dim thisBit As Integer

        For thisBit = 0 To 14
            If CLng(Val("&h" & HexNum)) And CLng(2 ^ thisBit) Then
                HexToBin = "1" & HexToBin
            Else
                HexToBin = "0" & HexToBin
            End If
        Next thisBit

    End Function
    ' Bit number place (14 is the highest) of the 15-bit register value.
    Function fcrcreg(ByVal place As Integer, ByVal value As Integer) As Boolean
        ' Place 14 maps to character 1, the highest bit of the 15-character string.
        If Mid(HexToBin(Hex(value)), 15 - place, 1) = "1" Then
            fcrcreg = True
        Else
            fcrcreg = False
        End If
    End Function
    ' CAN CRC-15 of the bit string bits ("0"/"1" characters), as 15 bits.
    Function checksum(ByVal bits As String) As String
        Dim crcreg As Integer
        Dim crcbitin As Boolean = False
        Dim crcbitout As Boolean = False
        Dim k As Integer

        crcreg = 0

        For k = 1 To Len(bits)
            crcbitin = Mid(bits, k, 1) = "1"
            crcbitout = crcbitin Xor fcrcreg(14, crcreg)
            ' Shifting left and masking with &H7FFF drops bit 15. When the outgoing bit is set,
            ' the result is XORed with 17817. For example, a leading "1" with the register at 0
            ' leaves the register at 17817.
            crcreg = (crcreg * 2) And &H7FFF
            If crcbitout Then crcreg = crcreg Xor 17817

        Next k

        checksum = HexToBin(Hex(crcreg))
    End Function

    ' The identifier and the data typed give their message at once.
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged, TextBox4.TextChanged
        ' This runs on every edit of either box.
        can_message(TextBox2.Text, TextBox4.Text)
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "DCM12" Then
            ' When TextBox2 was not already "7E0", this fires TextChanged first. The can_message
            ' call that follows then overwrites TextBox1 with data "2180".
            TextBox2.Text = "7E0"
            can_message("7E0", "2180")
            ' Only DCM12 sets TextBox3.
            TextBox3.Text = "CAN 11bit 250kBaud"
        End If
        If ComboBox1.Text = "DDCR" Then
            TextBox2.Text = "7E0"
            can_message("7E0", "2180")
        End If
        If ComboBox1.Text = "EDC16" Then
            TextBox2.Text = "7E0"
            can_message("7E0", "2180")
        End If
        If ComboBox1.Text = "S3000" Then
            TextBox2.Text = "7E0"
            can_message("7E0", "2180")
        End If
        If ComboBox1.Text = "SID301" Then
            TextBox2.Text = "7E0"
            can_message("7E0", "2180")
        End If
        If ComboBox1.Text = "SIM32" Then
            TextBox2.Text = "7E0"
            can_message("7E0", "2180")
        End If

    End Sub
End Class
