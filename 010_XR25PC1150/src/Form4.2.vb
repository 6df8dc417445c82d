' Converts hex text to 8-character binary strings, writes up to three hex bytes to the FT_Handle
' device while Timer4 and Timer5 are paused, and polls the same handle for a reply byte.
Imports System.Threading
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Partial Public Class Form4
    Inherits System.Windows.Forms.Form


    Function HexToBin(ByVal HexNum As String) As String
        Dim Result As String = ""
        Dim Count As Integer = 0

        Dim lVal As Long = CLng(Val("&h" & HexNum))

        Do While True
            ' Bits are tested from least significant upward and prepended, so the result reads
            ' most significant first, e.g. "A5" gives "10100101".
            If (lVal And CLng(2 ^ Count)) <> 0 Then
                Result = "1" & Result
            Else
                Result = "0" & Result
            End If

            Count += 1

            If (Count = 8) Then Exit Do
        Loop

        Return Result
    End Function
    Public Function binval(ByVal word As String, ByVal pos As Integer) As String
        Dim value1 As String
        value1 = HexToBin(word)
        ' Position 1 is the top bit, so binval("80", 1) returns "1".
        Return Mid(value1, pos, 1)
    End Function
    Public Function SENDKEY(ByVal COMMAND_S As String, ByVal BYTES As Integer) As Integer
        Timer4.Enabled = False
        Timer5.Enabled = False
        If BYTES >= 1 Then
            ' COMMAND_S is read as space-separated pairs at offsets 1, 4 and 7, e.g. "0A 1B 2C";
            ' counts above three send only three bytes.
            FT_Write_Bytes(FT_Handle, CByte("&h" & Mid(COMMAND_S, 1, 2)), 1, 1)
        End If
        If BYTES > 1 Then
            FT_Write_Bytes(FT_Handle, CByte("&h" & Mid(COMMAND_S, 4, 2)), 1, 1)
        End If
        If BYTES > 2 Then
            FT_Write_Bytes(FT_Handle, CByte("&h" & Mid(COMMAND_S, 7, 2)), 1, 1)
        End If
        Thread.Sleep(250)
        SENDKEY = 1
        Timer4.Enabled = True
        Timer5.Enabled = True
    End Function

    Public Sub wait_00()
        ticking = 0
        ' Presetting 255 lets the first loop test pass.
        rxbyte = 255
        bytecount = 0
        ' Polling stops after 100 reads, once byte 55h arrives, or once any byte is read.
        While ticking < 100 And rxbyte <> &H55 And bytecount = 0
            ticking = ticking + 1
            FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, bytecount)
        End While
    End Sub
End Class
