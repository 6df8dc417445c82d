' Form4 takes over from Form1's lower-level protocol loop when it loads. It stops and hides Form1
' and stops its own fast timers, then builds the tree for the module code selected in Form2's
' combo box. Finally it puts Form2 into a passive line setting and starts Timer2. Its public
' fields expose a receive byte, a receive buffer with a pointer, and queue and status counters as
' shared state. HexToBin converts a hex string into an eight-character bit string.
Partial Public Class Form4
    Public ticking As Integer
    Public rxbyte As Byte
    Public rxsptr As Integer
    ''' <summary>
    ''' VB array bounds are inclusive, so this buffer has 129 bytes, indices 0 to 128.
    ''' </summary>
    Public rxs(128) As Byte
    Public rxqueue As Integer
    Public txqueue As Integer
    Public eventstat As Integer

    ''' <summary>
    ''' Only bits 0 to 7 are tested, so higher bits are dropped: "1FF" gives "11111111".
    ''' </summary>
    Function HexToBin(ByVal HexNum As String) As String
        Dim BinNum As String
        Dim i As Integer
        Dim mynum As Long
        Dim STemp As String

        STemp = ""
        ' The "&h" prefix makes Val read the text as hexadecimal, for example "A5" becomes 165.
        mynum = Val("&h" + HexNum)
        For i = 0 To 7 ' x8
            ' Each bit is prepended, so the most significant bit ends up first: 165 gives
            ' "10100101".
            If (mynum And CLng((2 ^ i))) Then
                STemp = "1" + STemp
            Else
                STemp = "0" + STemp
            End If
        Next
        BinNum = STemp
        Return BinNum
    End Function

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form1.Timer1.Enabled = False    ' get off, completly the lower level protocol 
        Form1.Hide()
        MsgBox("Connect the AGV4500 OBD-DIAG device with D2XX drivers." & vbNewLine)

        ' These timers are stopped before the tree is built so no tick runs against a half-built
        ' tree.
        timer4.Enabled = False          ' get off the chain of fast tickers
        Timer5.Enabled = False
        Timer1.Enabled = False  ' this control loop neds to be disabled


        ' Each code is tested in its own If, and the codes are distinct, so at most one tree
        ' builder runs. Codes with an empty body, or with no If at all, build nothing.
        If Form2.ComboBox1.Text = "5" Then
        End If
        If Form2.ComboBox1.Text = "6" Then
            Tree_Siege()  ' reneult SIEGE X87 X65
        End If
        If Form2.ComboBox1.Text = "7" Then
            Tree_Aircon_X54_X56()
        End If
        If Form2.ComboBox1.Text = "8" Then
        End If
        If Form2.ComboBox1.Text = "9" Then
        End If
        If Form2.ComboBox1.Text = "11" Then
            tree_ABS_4x2()
        End If
        If Form2.ComboBox1.Text = "12" Then
            tree_ABS_4x4()

        End If
        ' Both variants of a code ("-1" and "-2") share one tree builder.
        If Form2.ComboBox1.Text = "16-1" Or Form2.ComboBox1.Text = "16-2" Then
            Tree_Siege()  ' reneult siege xm 1and pick-up 65

        End If
        If Form2.ComboBox1.Text = "17" Then
            Tree_Aircon_X54_X56()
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
            Tree_MM()   ' fine grained
        End If
        If Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2" Then

        End If
        If Form2.ComboBox1.Text = "29" Then
        End If
        If Form2.ComboBox1.Text = "30" Then
        End If
        If Form2.ComboBox1.Text = "31" Then  ' FENIX5_PBL case CASE
            tree_ABS_Teves()


        End If
        If Form2.ComboBox1.Text = "32" Then
        End If
        If Form2.ComboBox1.Text = "33" Then
        End If
        If Form2.ComboBox1.Text = "34" Then
        End If
        If Form2.ComboBox1.Text = "36" Then
            Tree_BOSCHEDC()
        End If
        If Form2.ComboBox1.Text = "39" Then
            tree_TIR_IR() 'TRW cruise controll module
        End If


        If Form2.ComboBox1.Text = "40-1" Or Form2.ComboBox1.Text = "40-2" Then
            tree_eve()


        End If
        If Form2.ComboBox1.Text = "41" Then
            tree_charger()
        End If
        If Form2.ComboBox1.Text = "43" Then
            Tree_Lucas()
        End If
        If Form2.ComboBox1.Text = "44" Then
            Tree_Aisin_Warner()
        End If

        If Form2.ComboBox1.Text = "45-1" Or Form2.ComboBox1.Text = "45-2" Then
            Tree_Ubic()
        End If

        If Form2.ComboBox1.Text = "47-1" Or Form2.ComboBox1.Text = "47-2" Then
            tree_BOSCHMP7()
        End If

        ' Codes 48 and 49 build the same tree.
        If Form2.ComboBox1.Text = "48" Then
            tree_AIRBAG()
        End If
        If Form2.ComboBox1.Text = "49" Then
            tree_AIRBAG()
        End If

        If Form2.ComboBox1.Text = "51" Then
            Tree_TDB1()
        End If
        If Form2.ComboBox1.Text = "53" Then
            tree_ABS_Bosch()
        End If
        If Form2.ComboBox1.Text = "58" Then
            Tree_Speed_Controller()

        End If
        If Form2.ComboBox1.Text = "62" Then
            tree_LMO()

        End If
        If Form2.ComboBox1.Text = "63" Then
            tree_DPO()

        End If

        Form1.Timer1.Enabled = False    ' get off, completely the lower level protocol 
        Form2.TextBox1.Text = "10K4,N,8,1"           ' give up the state machine, set to passive mode

        TextBox7.Text = "Program started... "

        ' Timer2 is enabled only here, after the tree and the passive line setting are in place.
        Timer2.Enabled = True

    End Sub

End Class
