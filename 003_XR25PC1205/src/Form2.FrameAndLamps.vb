Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every Timer1 tick. It turns the 12-pin frame that Form1 put in TextBox2 into the
    ''' sheet's values: the parameters txt_key_NN, the bargraph lamps L1G to L20D and the value of
    ''' the "#NN" typed on the keypad. K-line and OBD sheets fill those fields themselves through
    ''' Timer4A and Timer5A, so only a "12 PIN" sheet is decoded here.
    ''' </summary>
    Sub mainroutine()
        frame = RetrieveCode()
        ' Form1 passes on only frames that start on the sync bytes FF 00. TextBox2 is empty until
        ' the first one arrives, and then nothing is decoded.
        If ComboBox2.Text <> "12 PIN" Or Mid(frame, 3, 5) <> "FF 00" Then Exit Sub

        ' Parameter #NN is the NN-th byte after the sync, shown in decimal.
        txt_key_01 = framebyte(1)
        txt_key_02 = framebyte(2)
        txt_key_03 = framebyte(3)
        txt_key_04 = framebyte(4)
        txt_key_05 = framebyte(5)
        txt_key_06 = framebyte(6)
        txt_key_12 = framebyte(12)
        txt_key_13 = framebyte(13)
        txt_key_15 = framebyte(15)
        txt_key_16 = framebyte(16)
        txt_key_17 = framebyte(17)
        txt_key_18 = framebyte(18)
        txt_key_30 = framebyte(30)
        txt_key_31 = framebyte(31)
        txt_key_35 = framebyte(35)
        txt_key_50 = framebyte(50)
        If Mid(key_c, 1, 1) = "#" And Len(key_c) = 3 Then MaskedTextBox1.Text = framebyte(Val(Mid(key_c, 2)))

        ' The bargraph is the five bytes X38 to X42 after the sync, most significant bit first:
        ' each byte lights four lamps, left (G) then right (D).
        binword0 = HexToBin(Mid(frame, 3 * (38 + 2), 2))
        binword1 = HexToBin(Mid(frame, 3 * (39 + 2), 2))
        binword2 = HexToBin(Mid(frame, 3 * (40 + 2), 2))
        binword3 = HexToBin(Mid(frame, 3 * (41 + 2), 2))
        binword4 = HexToBin(Mid(frame, 3 * (42 + 2), 2))
        L1G = Mid(binword0, 1, 1) : L1D = Mid(binword0, 2, 1)
        L2G = Mid(binword0, 3, 1) : L2D = Mid(binword0, 4, 1)
        L3G = Mid(binword0, 5, 1) : L3D = Mid(binword0, 6, 1)
        L4G = Mid(binword0, 7, 1) : L4D = Mid(binword0, 8, 1)
        L5G = Mid(binword1, 1, 1) : L5D = Mid(binword1, 2, 1)
        L6G = Mid(binword1, 3, 1) : L6D = Mid(binword1, 4, 1)
        L7G = Mid(binword1, 5, 1) : L7D = Mid(binword1, 6, 1)
        L8G = Mid(binword1, 7, 1) : L8D = Mid(binword1, 8, 1)
        L9G = Mid(binword2, 1, 1) : L9D = Mid(binword2, 2, 1)
        L10G = Mid(binword2, 3, 1) : L10D = Mid(binword2, 4, 1)
        L11G = Mid(binword2, 5, 1) : L11D = Mid(binword2, 6, 1)
        L12G = Mid(binword2, 7, 1) : L12D = Mid(binword2, 8, 1)
        L13G = Mid(binword3, 1, 1) : L13D = Mid(binword3, 2, 1)
        L14G = Mid(binword3, 3, 1) : L14D = Mid(binword3, 4, 1)
        L15G = Mid(binword3, 5, 1) : L15D = Mid(binword3, 6, 1)
        L16G = Mid(binword3, 7, 1) : L16D = Mid(binword3, 8, 1)
        L17G = Mid(binword4, 1, 1) : L17D = Mid(binword4, 2, 1)
        L18G = Mid(binword4, 3, 1) : L18D = Mid(binword4, 4, 1)
        L19G = Mid(binword4, 5, 1) : L19D = Mid(binword4, 6, 1)
        L20G = Mid(binword4, 7, 1) : L20D = Mid(binword4, 8, 1)
    End Sub

    ''' <summary>
    ''' Byte NN after the sync, in decimal. In the frame text byte k starts at 3k, the sync FF
    ''' being byte 1, so byte NN after it starts at 3(NN + 2). A byte past the text reads 000.
    ''' </summary>
    Private Function framebyte(ByVal nn As Integer) As String
        framebyte = Format(Val("&h" & Mid(frame, 3 * (nn + 2), 2)), "000")
    End Function

    ''' <summary>
    ''' Runs after mainroutine on every Timer1 tick, for every sheet: it lights the bargraph lamps
    ''' from L1G to L20D and writes the parameters into their boxes and into row ChartRow of their charts,
    ''' as Form5 does. After row 100 the charts start again at row 1.
    ''' </summary>
    Sub graphics()
        TextBox1g.BackColor = lamp(L1G) : TextBox1d.BackColor = lamp(L1D)
        TextBox2g.BackColor = lamp(L2G) : TextBox2d.BackColor = lamp(L2D)
        TextBox3g.BackColor = lamp(L3G) : TextBox3d.BackColor = lamp(L3D)
        TextBox4g.BackColor = lamp(L4G) : TextBox4d.BackColor = lamp(L4D)
        TextBox5g.BackColor = lamp(L5G) : TextBox5d.BackColor = lamp(L5D)
        TextBox6g.BackColor = lamp(L6G) : TextBox6d.BackColor = lamp(L6D)
        TextBox7g.BackColor = lamp(L7G) : TextBox7d.BackColor = lamp(L7D)
        TextBox8g.BackColor = lamp(L8G) : TextBox8d.BackColor = lamp(L8D)
        TextBox9g.BackColor = lamp(L9G) : TextBox9d.BackColor = lamp(L9D)
        TextBox10g.BackColor = lamp(L10G) : TextBox10d.BackColor = lamp(L10D)
        TextBox11g.BackColor = lamp(L11G) : TextBox11d.BackColor = lamp(L11D)
        TextBox12g.BackColor = lamp(L12G) : TextBox12d.BackColor = lamp(L12D)
        TextBox13g.BackColor = lamp(L13G) : TextBox13d.BackColor = lamp(L13D)
        TextBox14g.BackColor = lamp(L14G) : TextBox14d.BackColor = lamp(L14D)
        TextBox15g.BackColor = lamp(L15G) : TextBox15d.BackColor = lamp(L15D)
        TextBox16g.BackColor = lamp(L16G) : TextBox16d.BackColor = lamp(L16D)
        TextBox17g.BackColor = lamp(L17G) : TextBox17d.BackColor = lamp(L17D)
        TextBox18g.BackColor = lamp(L18G) : TextBox18d.BackColor = lamp(L18D)
        TextBox19g.BackColor = lamp(L19G) : TextBox19d.BackColor = lamp(L19D)
        TextBox20g.BackColor = lamp(L20G) : TextBox20d.BackColor = lamp(L20D)

        AxMSChart1.Row = ChartRow : AxMSChart1.Data = txt_key_01 : TextBoxP01.Text = txt_key_01
        AxMSChart2.Row = ChartRow : AxMSChart2.Data = txt_key_02 : TextBoxP02.Text = txt_key_02
        AxMSChart3.Row = ChartRow : AxMSChart3.Data = txt_key_03 : TextBoxP03.Text = txt_key_03
        AxMSChart4.Row = ChartRow : AxMSChart4.Data = txt_key_04 : TextBoxP04.Text = txt_key_04
        AxMSChart5.Row = ChartRow : AxMSChart5.Data = txt_key_05 : TextBoxP05.Text = txt_key_05
        AxMSChart6.Row = ChartRow : AxMSChart6.Data = txt_key_06 : TextBoxP06.Text = txt_key_06
        AxMSChart12.Row = ChartRow : AxMSChart12.Data = txt_key_12 : TextBoxP12.Text = txt_key_12
        AxMSChart13.Row = ChartRow : AxMSChart13.Data = txt_key_13 : TextBoxP13.Text = txt_key_13
        AxMSChart15.Row = ChartRow : AxMSChart15.Data = txt_key_15 : TextBoxP15.Text = txt_key_15
        AxMSChart16.Row = ChartRow : AxMSChart16.Data = txt_key_16 : TextBoxP16.Text = txt_key_16
        AxMSChart17.Row = ChartRow : AxMSChart17.Data = txt_key_17 : TextBoxP17.Text = txt_key_17
        AxMSChart18.Row = ChartRow : AxMSChart18.Data = txt_key_18 : TextBoxP18.Text = txt_key_18
        AxMSChart30.Row = ChartRow : AxMSChart30.Data = txt_key_30 : TextBoxP30.Text = txt_key_30
        AxMSChart31.Row = ChartRow : AxMSChart31.Data = txt_key_31 : TextBoxP31.Text = txt_key_31
        AxMSChart35.Row = ChartRow : AxMSChart35.Data = txt_key_35 : TextBoxP35.Text = txt_key_35
        AxMSChart51.Row = ChartRow : AxMSChart51.Data = txt_key_50 : TextBoxP50.Text = txt_key_50
        ChartRow = ChartRow + 1
        If ChartRow = 101 Then ChartRow = 1
    End Sub

    ''' <summary>A lamp field of "1" lights its box red; any other value leaves it gray.</summary>
    Private Function lamp(ByVal state As String) As Color
        If state = "1" Then Return Color.Red
        Return Color.Gray
    End Function

End Class
