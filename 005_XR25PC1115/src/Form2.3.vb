Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the chosen sheet name to its picture and connector type by exact text match. A name
    ''' with no branch leaves the picture, fiche and ComboBox2 exactly as the previous choice set
    ''' them.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' idset is cleared on every change, including names that match no branch.
        idset = 0
        ' Kept so the old bitmap can be released once a branch loads a new one. If Image.FromFile
        ' throws, the handler exits before the disposal step, so the old picture stays on screen
        ' and is not disposed.
        Dim previousImage As Image = PictureBox1.Image
        ' Sheets A1, 1, 13, 14, 22, 23 and 26 set no connector type, so ComboBox2 keeps whatever
        ' the sheet chosen before them set.
        If ComboBox1.Text = "A1" Then
            ' Picture files are named "xr25" plus the sheet name with its dash removed, with
            ' single digits padded to two: "1" gives xr2501.gif and "16-1" gives xr25161.gif.
            ' Image.FromFile throws if the file is absent, so every listed sheet needs its GIF at
            ' this path.
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25A1.gif")
            ' fiche keeps the sheet name as it appears in the list, with its dash, not the
            ' file-name form.
            fiche = "A1"
        ElseIf ComboBox1.Text = "1" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2501.gif")
            fiche = "1"
        ElseIf ComboBox1.Text = "2" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2502.gif")
            fiche = "2"
            ' The connector type follows the sheet: "12 PIN K-line", "12 PIN" or "OBD". Sheet
            ' names are matched as text, so "01" would not match "1".
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "3" Then
            ' Sheets 3, 25 and 28 are the only ones set to "12 PIN". Every other sheet that sets a
            ' connector uses "12 PIN K-line" or "OBD".
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2503.gif")
            fiche = "3"
            ComboBox2.Text = "12 PIN"
        ElseIf ComboBox1.Text = "5" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2505.gif")
            fiche = "5"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "6" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2506.gif")
            fiche = "6"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "7" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2507.gif")
            fiche = "7"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "8" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2508.gif")
            fiche = "8"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "9" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2509.gif")
            fiche = "9"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "11" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2511.gif")
            fiche = "11"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "12" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2512.gif")
            fiche = "12"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "13" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2513.gif")
            fiche = "13"
        ElseIf ComboBox1.Text = "14" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2514.gif")
            fiche = "14"
        ElseIf ComboBox1.Text = "16-1" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25161.gif")
            fiche = "16-1"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "16-2" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25162.gif")
            fiche = "16-2"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "17" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2517.gif")
            fiche = "17"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "18" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2518.gif")
            fiche = "18"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "19" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2519.gif")
            fiche = "19"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "20" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2520.gif")
            fiche = "20"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "21" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2521.gif")
            fiche = "21"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "22" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2522.gif")
            fiche = "22"
        ElseIf ComboBox1.Text = "23" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2523.gif")
            fiche = "23"
        ElseIf ComboBox1.Text = "25" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2525.gif")
            fiche = "25"
            ComboBox2.Text = "12 PIN"
        ElseIf ComboBox1.Text = "26" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2526.gif")
            fiche = "26"
        ElseIf ComboBox1.Text = "27-1" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25271.gif")
            fiche = "27-1"
            ' From 27-1 onward most sheets use "OBD". The exceptions are 28, which uses "12 PIN",
            ' and 39, 40-1, 40-2, 41, 47-1 and 47-2, which use "12 PIN K-line".
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "27-2" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25272.gif")
            fiche = "27-2"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "28" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2528.gif")
            fiche = "28"
            ComboBox2.Text = "12 PIN"
        ElseIf ComboBox1.Text = "29" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2529.gif")
            fiche = "29"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "30" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2530.gif")
            fiche = "30"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "31" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2531.gif")
            fiche = "31"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "32" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2532.gif")
            fiche = "32"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "33" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2533.gif")
            fiche = "33"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "34" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2534.gif")
            fiche = "34"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "35" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2535.gif")
            fiche = "35"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "36" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2536.gif")
            fiche = "36"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "37" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2537.gif")
            fiche = "37"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "38" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2538.gif")
            fiche = "38"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "39" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2539.gif")
            fiche = "39"
            ' Sheet 39 switches back to K-line after the OBD run from 29 to 38, so a sheet's place
            ' in the list does not tell its connector.
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "40-1" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25401.gif")
            fiche = "40-1"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "40-2" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25402.gif")
            fiche = "40-2"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "41" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2541.gif")
            fiche = "41"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "43" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2543.gif")
            fiche = "43"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "44" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2544.gif")
            fiche = "44"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "45-1" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25451.gif")
            fiche = "45-1"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "45-2" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25452.gif")
            fiche = "45-2"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "46-1" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25461.gif")
            fiche = "46-1"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "46-2" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25462.gif")
            fiche = "46-2"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "47-1" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25471.gif")
            fiche = "47-1"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "47-2" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25472.gif")
            fiche = "47-2"
            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "48" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2548.gif")
            fiche = "48"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "49" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2549.gif")
            fiche = "49"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "51-1" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25511.gif")
            fiche = "51-1"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "51-2" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25512.gif")
            fiche = "51-2"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "52" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2552.gif")
            fiche = "52"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "53" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2553.gif")
            fiche = "53"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "54" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2554.gif")
            fiche = "54"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "55" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2555.gif")
            fiche = "55"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "56" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2556.gif")
            fiche = "56"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "57" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2557.gif")
            fiche = "57"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "58" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2558.gif")
            fiche = "58"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "59" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2559.gif")
            fiche = "59"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "60-1" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25601.gif")
            fiche = "60-1"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "60-2" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25602.gif")
            fiche = "60-2"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "61" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2561.gif")
            fiche = "61"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "62" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2562.gif")
            fiche = "62"
            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "63" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2563.gif")
            fiche = "63"
            ComboBox2.Text = "OBD"
        End If
        ' A new image exists only if a branch ran. Names with no branch, for instance "4", "10" or
        ' "24", leave PictureBox1.Image as the same object, and the reference test keeps that
        ' on-screen bitmap from being disposed. Disposing only after the new assignment means the
        ' PictureBox never holds a disposed image.
        If previousImage IsNot Nothing AndAlso previousImage IsNot PictureBox1.Image Then
            previousImage.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Clicking the picture has no effect, because this handler is empty.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub
    'Keypad
    Private Sub Button_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_7.Click
        ' Console.Beep plays 800 Hz for 200 ms and returns only after the tone ends, so the form
        ' pauses that long on each press.
        Console.Beep(800, 200)
        ' key holds the most recent key of any kind, digit or letter, and is overwritten on every
        ' press.
        key = "7"
        ' Only two digits are taken. A third press still beeps and sets key, but fence, the
        ' display and key_c stay unchanged, so pressing 7, 8, 9 shows "78".
        If Len(fence) < 2 Then
            ' Len counts characters, so a digit is appended only while fence holds zero or one
            ' digit. After "#" empties it, pressing 4 then 2 gives "4" and then "42".
            fence = fence + key
            ' The display is rebuilt from the whole of fence on each accepted press rather than
            ' appended to. If the mask refuses a character, MaskInputRejected fires, and its
            ' handler does nothing.
            MaskedTextBox1.Text = fence
            ' key_c grows only in step with fence, so it never holds more than two digits after
            ' its "#".
            key_c = key_c + key
        End If

    End Sub

    Private Sub Button_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_8.Click
        Console.Beep(800, 200)
        key = "8"
        ' Same two-digit rule as key 7; it holds for every digit key below.
        If Len(fence) < 2 Then
            fence = fence + key
            MaskedTextBox1.Text = fence
            key_c = key_c + key
        End If

    End Sub

    Private Sub Button_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_9.Click
        Console.Beep(800, 200)
        key = "9"
        If Len(fence) < 2 Then
            fence = fence + key
            MaskedTextBox1.Text = fence
            key_c = key_c + key
        End If

    End Sub

    Private Sub Button_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_4.Click
        Console.Beep(800, 200)
        key = "4"
        If Len(fence) < 2 Then
            fence = fence + key
            MaskedTextBox1.Text = fence
            key_c = key_c + key
        End If

    End Sub

    Private Sub Button_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_5.Click
        Console.Beep(800, 200)
        key = "5"
        If Len(fence) < 2 Then
            fence = fence + key
            MaskedTextBox1.Text = fence
            key_c = key_c + key
        End If

    End Sub

    Private Sub Button_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_6.Click
        Console.Beep(800, 200)
        key = "6"
        If Len(fence) < 2 Then
            fence = fence + key
            MaskedTextBox1.Text = fence
            key_c = key_c + key
        End If

    End Sub

    Private Sub Button_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_1.Click
        Console.Beep(800, 200)
        key = "1"
        If Len(fence) < 2 Then
            fence = fence + key
            MaskedTextBox1.Text = fence
            key_c = key_c + key
        End If

    End Sub

    Private Sub Button_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_2.Click
        Console.Beep(800, 200)
        key = "2"
        If Len(fence) < 2 Then
            fence = fence + key
            MaskedTextBox1.Text = fence
            key_c = key_c + key
        End If

    End Sub

    Private Sub Button_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_3.Click
        Console.Beep(800, 200)
        key = "3"
        If Len(fence) < 2 Then
            fence = fence + key
            MaskedTextBox1.Text = fence
            key_c = key_c + key
        End If

    End Sub

    ''' <summary>
    ''' "0" is appended as text like any other digit, so a leading zero is kept. After "#", pressing
    ''' 0 then 5 shows "05" and makes key_c "#05".
    ''' </summary>
    Private Sub Button_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_0.Click
        Console.Beep(800, 200)
        key = "0"
        If Len(fence) < 2 Then
            fence = fence + key
            MaskedTextBox1.Text = fence
            key_c = key_c + key
        End If

    End Sub

    ''' <summary>
    ''' The "*", V, C, G and D keys only beep and record key; they change neither the display, fence
    ''' nor key_c.
    ''' </summary>
    Private Sub Button_star_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_star.Click
        ' "*" is recorded in key only. It neither clears nor ends an entry; only "#" does that.
        Console.Beep(800, 200)
        key = "*"

    End Sub


    ''' <summary>
    ''' "#" clears the entry so two new digits can be typed, and starts key_c afresh with "#".
    ''' </summary>
    Private Sub Button_fence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_fence.Click
        Console.Beep(800, 200)
        key = "#"
        ' Assigning "#" rather than appending drops any digits from an earlier entry. The sequence
        ' "#", 4, 2 gives key_c "#42", and a second "#" brings it back to just "#".
        key_c = "#"
        fence = ""
        ' The display is emptied together with fence so the two match. Len(fence) is now 0, so the
        ' digit keys accept input again.
        MaskedTextBox1.Text = fence


    End Sub

    ''' <summary>
    ''' V, C, G and D each only overwrite key, so after V then C, key holds "C" alone.
    ''' </summary>
    Private Sub Button_V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_V.Click
        Console.Beep(800, 200)
        key = "V"
    End Sub

    Private Sub Button_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_C.Click
        Console.Beep(800, 200)
        key = "C"
    End Sub

    Private Sub Button_G_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_G.Click
        Console.Beep(800, 200)
        key = "G"
    End Sub

    Private Sub Button_D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_D.Click
        Console.Beep(800, 200)
        key = "D"
    End Sub

    ''' <summary>
    ''' Characters the mask refuses are dropped silently because this handler is empty. fence is not
    ''' affected, since the digit handlers change fence before they assign the display.
    ''' </summary>
    Private Sub MaskedTextBox1_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles MaskedTextBox1.MaskInputRejected

    End Sub
    ''' <summary>
    ''' Each Timer1 tick turns the indicator red and restarts Timer2, whose next tick turns it gray
    ''' again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling and then re-enabling Timer2 restarts its interval, so red always lasts one
        ' full Timer2 interval rather than whatever was left of the previous count. Gray only
        ' appears if Timer2's interval is shorter than Timer1's; otherwise Timer1 restarts Timer2
        ' before it ever fires.
        Timer2.Enabled = False
        blinkerbox.BackColor = Color.Red
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Timer2 is not stopped here, so it keeps setting gray on every tick; only the first tick
    ''' after red changes anything.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        blinkerbox.BackColor = Color.Gray
    End Sub
End Class
