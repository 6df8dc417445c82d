' Drives a diagnostic session form: on load it takes over from Form1, sets up its own timers and
' builds the view for the module code chosen in Form2.ComboBox1. init_a sends an address as a slow
' 5-baud initialisation on the K-line by switching the FTDI D2XX break state once per bit, and
' dialog sets the device baud rate and logs each session step in TextBox7. Both methods share the
' module-level FT_Handle and FT_Status, so FT_Handle must refer to an open device before either is
' called.
Imports System.Threading
Imports System.Timers
Imports System.IO.Ports

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All setup runs only while Form2.CheckBox3 is unchecked; when it is checked the form
        ' loads with none of the timers, tree or text changed.
        If Not Form2.CheckBox3.Checked Then
            TabControl1.SelectedTab = TabPage1
            Form1.Timer1.Enabled = False
            Form1.Hide()
            ' MsgBox is modal, so the timer changes below wait until the user dismisses the
            ' prompt.
            MsgBox("Connect the AGV4500 OBD-DIAG device with D2XX drivers." & vbNewLine)
            Timer4.Enabled = False
            Timer5.Enabled = False
            Timer1.Enabled = False
            ' Of Form4's timers only Timer2 is left running; Timer1, Timer4 and Timer5 stay off
            ' until other code enables them.
            Timer2.Enabled = True
            ' Each code is tested with its own If rather than ElseIf, but the codes are all
            ' different, so at most one branch runs. Suffixed codes such as "16-1" and "16-2"
            ' share a branch through Or.
            If Form2.ComboBox1.Text = "5" Then  ' ABS Bendix
                tree_ABS_Bendix()
            End If
            If Form2.ComboBox1.Text = "6" Then
                Tree_Siege_a()
            End If
            If Form2.ComboBox1.Text = "7" Then
                Tree_Aircon_X48()
            End If
            If Form2.ComboBox1.Text = "8" Then
            End If
            If Form2.ComboBox1.Text = "9" Then
            End If
            If Form2.ComboBox1.Text = "11" Then  ' ABS 4x2
                tree_ABS_4x2()
            End If
            If Form2.ComboBox1.Text = "12" Then  ' ABS 4x4
                tree_ABS_4x4()
            End If

            If Form2.ComboBox1.Text = "16-1" Or Form2.ComboBox1.Text = "16-2" Then  ' Siege XU9
                Tree_Siege()
            End If

            If Form2.ComboBox1.Text = "17" Then
            End If
            If Form2.ComboBox1.Text = "18" Then
            End If
            If Form2.ComboBox1.Text = "19" Then
            End If
            If Form2.ComboBox1.Text = "20" Then
            End If
            If Form2.ComboBox1.Text = "21" Then

            End If

            If Form2.ComboBox1.Text = "23" Then
                Tree_MM()
                ' For this code and a few others, datagrid is called after the tree builder, so
                ' the grid setup follows the tree.
                datagrid()
            End If

            If Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2" Then
                datagrid()
            End If

            If Form2.ComboBox1.Text = "29" Then
            End If
            If Form2.ComboBox1.Text = "30" Then
            End If
            If Form2.ComboBox1.Text = "31" Then
                tree_ABS_Teves()
            End If
            If Form2.ComboBox1.Text = "32" Then
            End If
            If Form2.ComboBox1.Text = "33" Then
            End If
            If Form2.ComboBox1.Text = "34" Then
            End If
            If Form2.ComboBox1.Text = "36" Then  ' BOSCH EDC
                Tree_BOSCHEDC()
                datagrid()
            End If
            If Form2.ComboBox1.Text = "39" Then  ' DETECTION RADAR
                tree_TIR_IR()
            End If
            If Form2.ComboBox1.Text = "40-1" Or Form2.ComboBox1.Text = "40-2" Then
                tree_eve()
            End If
            If Form2.ComboBox1.Text = "41" Then  ' CHARGER IND
                tree_charger()
            End If


            If Form2.ComboBox1.Text = "43" Then  ' Lucas LK ABS
                Tree_Lucas()
                datagrid()
            End If
            If Form2.ComboBox1.Text = "44" Then  'Aisin Warner automatic BTF gearbox
                Tree_Aisin_Warner()
            End If
            If Form2.ComboBox1.Text = "45-1" Or Form2.ComboBox1.Text = "45-2" Then  'compressor ubic
                Tree_Ubic()
            End If
            If Form2.ComboBox1.Text = "47-1" Or Form2.ComboBox1.Text = "47-2" Then
            End If
            If Form2.ComboBox1.Text = "48" Then  ' AIRBAGS
                tree_AIRBAG()
            End If
            ' Codes 48 and 49 lead to the same tree builder.
            If Form2.ComboBox1.Text = "49" Then  ' AIRBAGS
                tree_AIRBAG()
            End If
            If Form2.ComboBox1.Text = "51" Then  ' GROUPE TERMINAL TDB1
                Tree_TDB1()
            End If
            If Form2.ComboBox1.Text = "53" Then  'ABS BOSCH
                tree_ABS_Bosch()
            End If
            If Form2.ComboBox1.Text = "54" Then
                Tree_COSLAD()
            End If
            If Form2.ComboBox1.Text = "55" Then
                Tree_INSTRJ66()
            End If
            If Form2.ComboBox1.Text = "56" Then
                Tree_Immo()
            End If
            If Form2.ComboBox1.Text = "57" Then
                Tree_UCH()
            End If
            If Form2.ComboBox1.Text = "58" Then
                Tree_Speed_Controller()
            End If
            If Form2.ComboBox1.Text = "59" Then
                Tree_Cabrio_Controller()
            End If


            If Form2.ComboBox1.Text = "60-1" Then
                Tree_Diesel_Inj()
            End If

            If Form2.ComboBox1.Text = "61" Then
                Tree_Aircon()
            End If

            If Form2.ComboBox1.Text = "62" Then
                tree_LMO()
            End If

            If Form2.ComboBox1.Text = "63" Then

                tree_DPO()
            End If

            Form1.Timer1.Enabled = False
            ' This assignment replaces any earlier text in TextBox7.
            TextBox7.Text = "Program started... "
        End If

    End Sub


    '---------------------
    '---------------------
    '----------------
    Public Function init_a(ByVal address As String) As String
        ' -----------------------
        Dim inter24V As String = "00000000"
        Dim n1, n2, n3, n4, n5, n6, n7, n8 As String
        Dim stg1 As String

        ' HexToBin is expected to return eight characters, most significant bit first. If it
        ' returns fewer, Mid gives an empty string for the missing places, which is not "0", so
        ' those bits are treated as 1.
        inter24V = (HexToBin(address))

        ' Bits are read from position 8 down to 1, so n1 holds the least significant bit and n8
        ' the most significant, and each one is inverted. For example, if HexToBin gives
        ' "00000001", then n1 = "0" and n2 to n8 = "1".
        If Mid(inter24V, 8, 1) = "0" Then
            n1 = "1"
        Else
            n1 = "0"
        End If
        '--------------
        If Mid(inter24V, 7, 1) = "0" Then
            n2 = "1"
        Else
            n2 = "0"

        End If
        '-----------
        If Mid(inter24V, 6, 1) = "0" Then
            n3 = "1"
        Else
            n3 = "0"

        End If
        '---------------
        If Mid(inter24V, 5, 1) = "0" Then
            n4 = "1"
        Else
            n4 = "0"

        End If
        '-----------
        If Mid(inter24V, 4, 1) = "0" Then
            n5 = "1"
        Else
            n5 = "0"

        End If
        '----------

        If Mid(inter24V, 3, 1) = "0" Then
            n6 = "1"
        Else
            n6 = "0"

        End If
        ' -----
        If Mid(inter24V, 2, 1) = "0" Then
            n7 = "1"
        Else
            n7 = "0"

        End If
        '-----
        If Mid(inter24V, 1, 1) = "0" Then
            n8 = "1"
        Else
            n8 = "0"

        End If
        ' With the example above, stg1 = "0-1-1-1-1-1-1-1". The string is only returned; the line
        ' states are set from n1 to n8 directly.
        stg1 = n1 & "-" & n2 & "-" & n3 & "-" & n4 & "-" & n5 & "-" & n6 & "-" & n7 & "-" & n8
        ' The bus is held idle for 300 ms before the start bit.
        Thread.Sleep(300)

        ' Break on pulls the transmit line low, which acts as the start bit. Each 200 ms hold is
        ' one bit time at 5 baud.
        FT_Status = FT_SetBreakOn(FT_Handle)
        Thread.Sleep(200)


        ' Only the status of the start-bit call is checked. Every later call overwrites FT_Status
        ' without a test. An n value of "1" (a 0 bit in the address) pulls the line low, and "0"
        ' releases it, sending the bits least significant first.
        If FT_Status = FT_OK Then
            ' FT_SetBreakOn OK
            If n1 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If

            Thread.Sleep(200)

            If n2 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)

            If n3 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)

            If n4 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)

            If n5 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)

            If n6 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)

            If n7 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)

            If n8 = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)
            ' Releasing the break puts the line high for the stop bit and leaves the bus idle
            ' afterwards.
            FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)


        ElseIf FT_Status <> FT_OK Then
            ' When the start bit cannot be set, no address bits are sent, but the caller still
            ' receives stg1.
            TextBox1.Text = TextBox1.Text & vbNewLine & "impossible to get K-line to 1"
        End If

        ' The bit string is returned whether or not the line was driven.
        init_a = stg1

    End Function

    Public Sub dialog(ByVal baudrate As Integer, ByVal address As String, ByVal word As String)
        ' This first assignment clears any earlier log. Str puts a leading space before a positive
        ' number.
        TextBox7.Text = vbNewLine & "FTDI USB device set for " & Str(baudrate) & " baud"
        ' The status returned by FT_SetBaudRate is stored but not checked, so the log lines below
        ' are written even if the rate was not applied.
        FT_Status = FT_SetBaudRate(FT_Handle, baudrate)

        TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

        TextBox7.Text = TextBox7.Text & vbNewLine & "Address : " & address
        ' address and word are only shown in the log; this method sends nothing on the line
        ' itself.
        TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  >  " & word & " 5 baud init sync "
        TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "
    End Sub
End Class
