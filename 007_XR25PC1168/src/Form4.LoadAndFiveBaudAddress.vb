' Runs the form's start-up and the 5-baud address wake-up of a K-line through an FTDI D2XX device.
' On load, the form picks which tree or grid setup to build from the text of Form2.ComboBox1.
' init_a bit-bangs one address byte by toggling the line's break state with 200 ms sleeps, and
' returns the inverted bit pattern it drove. dialog only sets the device baud rate and writes
' status text to TextBox7. It sends nothing, so a caller needs to open FT_Handle before calling
' either routine.
Imports System.IO.Ports
Imports System.Threading
Imports VB = Microsoft.VisualBasic
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    Private Sub Form4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All start-up work happens only when Form2.CheckBox3 is unchecked. When it is checked,
        ' loading the form changes nothing here.
        If Form2.CheckBox3.Checked = False Then
            TabControl1.SelectedTab = TabPage1
            Form1.Timer1.Enabled = False
            Form1.Hide()
            MsgBox("Connect the AGV4500 OBD-DIAG device with D2XX drivers." & vbCrLf)
            ' Timer2 is the only one of these four timers left enabled after load.
            Timer4.Enabled = False
            Timer5.Enabled = False
            Timer1.Enabled = False
            Timer2.Enabled = True
            ' Each test is separate, not an ElseIf chain. One combo text can match at most one
            ' test, so at most one setup runs; texts with no match, or with an empty branch, build
            ' nothing.
            If Form2.ComboBox1.Text = "5" Then tree_ABS_Bendix()
            If Form2.ComboBox1.Text = "6" Then Tree_Siege_a()
            If Form2.ComboBox1.Text = "7" Then Tree_Aircon_X48()
            If Form2.ComboBox1.Text = "8" Then Tree_Suspension_B29()
            If Form2.ComboBox1.Text = "9" Then
            End If
            If Form2.ComboBox1.Text = "11" Then tree_ABS_4x2()
            If Form2.ComboBox1.Text = "12" Then tree_ABS_4x4()
            If Form2.ComboBox1.Text = "16-1" Or Form2.ComboBox1.Text = "16-2" Then Tree_Siege()
            If Form2.ComboBox1.Text = "17" Then
            End If
            If Form2.ComboBox1.Text = "18" Then Tree_Suspension_X54()
            If Form2.ComboBox1.Text = "19" Then Tree_Steering()
            If Form2.ComboBox1.Text = "20" Then Tree_TDB_X54()
            If Form2.ComboBox1.Text = "21" Then
            End If
            ' For "23", "36" and "43", datagrid runs after the tree builder. For "27-1" and
            ' "27-2", only datagrid runs.
            If Form2.ComboBox1.Text = "23" Then Tree_MM() : datagrid()
            If Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2" Then datagrid()
            If Form2.ComboBox1.Text = "29" Then tree_EP()
            If Form2.ComboBox1.Text = "30" Then tree_AIRCON_X65()
            If Form2.ComboBox1.Text = "31" Then tree_ABS_Teves()
            If Form2.ComboBox1.Text = "32" Then Tree_TDB_X56()
            If Form2.ComboBox1.Text = "33" Then tree_ABS_Teves_X06()
            If Form2.ComboBox1.Text = "34" Then
            End If
            If Form2.ComboBox1.Text = "36" Then Tree_BOSCHEDC() : datagrid()
            If Form2.ComboBox1.Text = "37" Then tree_dav()
            If Form2.ComboBox1.Text = "38" Then tree_CLE()
            If Form2.ComboBox1.Text = "39" Then tree_TIR_IR()
            If Form2.ComboBox1.Text = "40-1" Or Form2.ComboBox1.Text = "40-2" Then tree_eve()
            If Form2.ComboBox1.Text = "41" Then tree_charger()
            If Form2.ComboBox1.Text = "43" Then Tree_Lucas() : datagrid()
            If Form2.ComboBox1.Text = "44" Then Tree_Aisin_Warner()
            If Form2.ComboBox1.Text = "45-1" Or Form2.ComboBox1.Text = "45-2" Then Tree_Ubic()
            If Form2.ComboBox1.Text = "47-1" Or Form2.ComboBox1.Text = "47-2" Then
            End If
            If Form2.ComboBox1.Text = "48" Then tree_AIRBAG()
            If Form2.ComboBox1.Text = "49" Then tree_AIRBAG()
            If Form2.ComboBox1.Text = "51" Then
            End If
            If Form2.ComboBox1.Text = "53" Then tree_ABS_Bosch()
            If Form2.ComboBox1.Text = "54" Then Tree_COSLAD()
            If Form2.ComboBox1.Text = "55" Then Tree_INSTRJ66()
            If Form2.ComboBox1.Text = "56" Then Tree_Immo()
            If Form2.ComboBox1.Text = "57" Then Tree_UCH()
            If Form2.ComboBox1.Text = "58" Then Tree_Speed_Controller()
            If Form2.ComboBox1.Text = "59" Then Tree_Cabrio_Controller()
            If Form2.ComboBox1.Text = "60-1" Then Tree_Diesel_Inj()
            If Form2.ComboBox1.Text = "61" Then Tree_Aircon()
            If Form2.ComboBox1.Text = "62" Then tree_LMO()
            If Form2.ComboBox1.Text = "63-1" Or Form2.ComboBox1.Text = "63-2" Then tree_DPO()
            If Form2.ComboBox1.Text = "64" Then Tree_BOSCHEDC_CAN()
            Form1.Timer1.Enabled = False
            TextBox7.Text = "Program started... "
        End If
    End Sub


#Region " init_a K-LINE "
    ''' <summary>
    ''' Sends the address as a 5-baud frame: a 200 ms start bit, eight 200 ms data bits, then a 200
    ''' ms release. One bit per 200 ms gives 5 bits per second, and a whole call blocks the thread
    ''' for about 2.1 s.
    ''' </summary>
    Function init_a(ByVal address As String) As String
        Dim Reponse_BIN, ONE, TWO, THREE, FOUR, FIVE, SIX, SEVEN, EIGHT As String

        Dim Address_BIN As String
        Address_BIN = "00000000"
        ' Mid is used below at positions 1 to 8, so HexToBin is expected to return at least eight
        ' characters.
        Address_BIN = HexToBin(address)

        ' Each flag is the inverse of its character, and a flag of "1" selects break on. Position
        ' 8 is read first, so the last character goes on the wire first. For example, Address_BIN
        ' "00110011" gives flags 0,0,1,1,0,0,1,1 for ONE to EIGHT.
        If Mid(Address_BIN, 8, 1) = "0" Then ONE = "1" Else ONE = "0"
        If Mid(Address_BIN, 7, 1) = "0" Then TWO = "1" Else TWO = "0"
        If Mid(Address_BIN, 6, 1) = "0" Then THREE = "1" Else THREE = "0"
        If Mid(Address_BIN, 5, 1) = "0" Then FOUR = "1" Else FOUR = "0"
        If Mid(Address_BIN, 4, 1) = "0" Then FIVE = "1" Else FIVE = "0"
        If Mid(Address_BIN, 3, 1) = "0" Then SIX = "1" Else SIX = "0"
        If Mid(Address_BIN, 2, 1) = "0" Then SEVEN = "1" Else SEVEN = "0"
        If Mid(Address_BIN, 1, 1) = "0" Then EIGHT = "1" Else EIGHT = "0"
        ' For the example above, this string is "0-0-1-1-0-0-1-1". It records the flag sequence in
        ' send order, not the address as given.
        Reponse_BIN = ONE & "-" & TWO & "-" & THREE & "-" & FOUR & "-" & FIVE & "-" & SIX & "-" & SEVEN & "-" & EIGHT
        ' This 300 ms idle comes before the start bit; dialog's log calls it bus idle.
        Thread.Sleep(300)
        ' This first break-on is the start bit. Only its status decides whether the data bits are
        ' sent; later statuses are overwritten without being checked.
        FT_Status = FT_SetBreakOn(FT_Handle)
        Thread.Sleep(200)
        If FT_Status = FT_OK Then
            If ONE = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            ' Each 200 ms sleep holds the bit just set for one 5-baud bit time, so the order of
            ' set then sleep must be kept.
            Thread.Sleep(200)
            If TWO = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)
            If THREE = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)
            If FOUR = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)
            If FIVE = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)
            If SIX = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)
            If SEVEN = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)
            If EIGHT = "1" Then
                FT_Status = FT_SetBreakOn(FT_Handle)
            Else
                FT_Status = FT_SetBreakOff(FT_Handle)
            End If
            Thread.Sleep(200)
            ' Releasing the break and holding it for 200 ms ends the frame, leaving the line
            ' released.
            FT_Status = FT_SetBreakOff(FT_Handle)
            Thread.Sleep(200)
        ElseIf FT_Status <> FT_OK Then
            TextBox1.Text = TextBox1.Text & vbCrLf & "impossible to get K-line to 1"
        End If

        init_a = Reponse_BIN
    End Function
#End Region

    ''' <summary>
    ''' Only the baud rate reaches the device; address and word appear just in the log text.
    ''' </summary>
    Sub dialog(ByVal baudrate As Integer, ByVal address As String, ByVal word As String)

        ' Assigning rather than appending clears whatever TextBox7 held before, including the load
        ' message.
        TextBox7.Text = vbCrLf & "FTDI USB device set for " & Str(baudrate) & " baud"
        FT_Status = FT_SetBaudRate(FT_Handle, baudrate)
        TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
        TextBox7.Text = TextBox7.Text & vbCrLf & "Address : " & address
        TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > " & " " & word & " 5 baud init sync "
        TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
    End Sub

End Class
