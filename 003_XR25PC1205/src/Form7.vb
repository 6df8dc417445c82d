Imports System
Imports System.IO.Ports
Public Class Form7

    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Sub can_message(ByVal ADDRESS As String, ByVal data As String)
        Dim temp_can_string As String = ""
        Dim temp_can_data As String = ""
        Dim temp_can_checksum As String = ""

        temp_can_string = temp_can_string + Mid(HexToBin(ADDRESS), 5, 11)
        temp_can_string = temp_can_string + "0"
        temp_can_string = temp_can_string + "0"
        temp_can_string = temp_can_string + "0"
        temp_can_string = temp_can_string + "1"
        temp_can_string = temp_can_string + "0"
        temp_can_string = temp_can_string + "0"
        temp_can_string = temp_can_string + "0"

        temp_can_data = temp_can_data + data

        TextBox1.Text = "init CAN > " + vbLf + vbCr

        TextBox1.Text = TextBox1.Text + temp_can_string


    End Sub
    Function HexToBin(ByVal HexNum As String) As String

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
    Function fcrcreg(ByVal place As Integer, ByVal value As Integer) As Boolean
        If Mid(HexToBin(Hex(value)), place, 1) = "1" Then
            fcrcreg = True
        Else
            fcrcreg = False
        End If
    End Function
    Function checksum(ByVal var_1 As String) As String
        Dim crcreg As Integer
        Dim crcbitin As Boolean = False
        Dim crcbitout As Boolean = False

        crcreg = 0

        Do
            crcbitout = crcbitin Xor fcrcreg(14, crcreg)
            crcreg = crcreg / 2
            If crcbitout Then crcreg = crcreg Xor 17817

        Loop

    End Function


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "DCM12" Then
            TextBox2.Text = "7E0"
            can_message("7E0", "2180")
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
