Imports System
Imports System.IO.Ports
Imports System.IO
Imports System.Drawing.Printing
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the per-sheet read for whichever sheet is chosen in ComboBox1 and turns the OBD
    ''' indicator red; Timer5A_Tick turns it gray again. Each If is tested on every tick, so a sheet
    ''' with both calls runs both, in the order written here.
    ''' </summary>
    Private Sub Timer4A_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4A.Tick
        TextBox_Obd_Blink.BackColor = Color.Red
        If ComboBox1.Text = "5" Then Fill_Fiche_05_F()
        If ComboBox1.Text = "6" Then Fill_Fiche_06_F()
        If ComboBox1.Text = "6" Then key_fiche_6()
        If ComboBox1.Text = "7" Then Fill_Fiche_07_F()
        If ComboBox1.Text = "8" Then Fill_Fiche_08_F()
        If ComboBox1.Text = "9" Then Fill_Fiche_09_F()
        ' Sheet "11" fills its values first and then runs its key routine; sheets 6, 18, 29, 32,
        ' 35, 38, 39, 40-1, 51-1, 52 and 60-1 follow the same order.
        If ComboBox1.Text = "11" Then Fill_Fiche_11_F()
        If ComboBox1.Text = "11" Then key_fiche_11()
        If ComboBox1.Text = "12" Then Fill_Fiche_12_F()
        If ComboBox1.Text = "14" Then Fill_Fiche_14_F()
        ' For "16-1" the key routine runs before the fill, the reverse of the other paired sheets.
        If ComboBox1.Text = "16-1" Then key_fiche_16()
        If ComboBox1.Text = "16-1" Then Fill_Fiche_16_F()
        ' Sheet 17 is read only for the three CLIM software names tested here; any other
        ' ComboBox_Soft text reads nothing for it.
        If ComboBox1.Text = "17" And ComboBox_Soft.Text = "CLIM X56" Then Fill_Fiche_17_F_X56()
        If ComboBox1.Text = "17" And (ComboBox_Soft.Text = "CLIM X54" Or ComboBox_Soft.Text = "CLIM X54 PH2") Then Fill_Fiche_17_X54()
        If ComboBox1.Text = "18" Then Fill_Fiche_18_F()
        If ComboBox1.Text = "18" Then key_fiche_18()
        If ComboBox1.Text = "19" Then Fill_Fiche_19_F()
        If ComboBox1.Text = "20" Then Fill_Fiche_20_F()
        If ComboBox1.Text = "21" Then Fill_Fiche_21_F()
        ' Sheet 23 is skipped when the software is "Safir".
        If ComboBox1.Text = "23" And ComboBox_Soft.Text <> "Safir" Then Fill_Fiche_23_F()
        If ComboBox1.Text = "24" Then Fill_Fiche_24_F()
        If ComboBox1.Text = "26" Then Fill_Fiche_26_F()
        ' Sheet "27-1" picks its routine by software: Sirius 32 gets the fill and key pair, Fenix
        ' 5 gets the 27A fill, and any other software gets nothing.
        If ComboBox1.Text = "27-1" And ComboBox_Soft.Text = "Sirius 32" Then Fill_Fiche_27_F()
        If ComboBox1.Text = "27-1" And ComboBox_Soft.Text = "Sirius 32" Then key_fiche_27()
        If ComboBox1.Text = "27-1" And ComboBox_Soft.Text = "Fenix 5" Then Fill_Fiche_27A_F()
        If ComboBox1.Text = "29" Then Fill_Fiche_29_F()
        If ComboBox1.Text = "29" Then key_fiche_29()
        If ComboBox1.Text = "30" Then Fill_Fiche_30_F()
        If ComboBox1.Text = "31" Then Fill_Fiche_31_F()
        If ComboBox1.Text = "32" Then Fill_Fiche_32_F()
        If ComboBox1.Text = "32" Then key_fiche_32()
        If ComboBox1.Text = "33" Then Fill_Fiche_33_F()
        If ComboBox1.Text = "34" Then Fill_Fiche_34_F()
        If ComboBox1.Text = "35" Then Fill_Fiche_35_F()
        If ComboBox1.Text = "35" Then key_fiche_35()
        If ComboBox1.Text = "36" Then Fill_Fiche_36_F()
        If ComboBox1.Text = "37" Then Fill_Fiche_37_F()
        If ComboBox1.Text = "38" Then Fill_Fiche_38_F()
        If ComboBox1.Text = "38" Then key_fiche_38()
        If ComboBox1.Text = "39" Then Fill_Fiche_39_F()
        If ComboBox1.Text = "39" Then key_fiche_39()
        If ComboBox1.Text = "40-1" Then Fill_Fiche_40_F()
        If ComboBox1.Text = "40-1" Then key_fiche_40()
        If ComboBox1.Text = "41" Then Fill_Fiche_41_F()
        If ComboBox1.Text = "43" Then Fill_Fiche_43_F()
        If ComboBox1.Text = "44" Then Fill_Fiche_44_F()
        If ComboBox1.Text = "45-1" Then Fill_Fiche_45_F()
        If ComboBox1.Text = "46-1" Then Fill_Fiche_46_F()
        ' Only the "-1" variants are read on this tick; "47-2", "40-2" and "45-2" appear only in
        ' the grid click routing.
        If ComboBox1.Text = "47-1" AndAlso ComboBox_Soft.Text = "Motronic 4.4.2" Then Fill_Fiche_47_F()
        If ComboBox1.Text = "47-1" AndAlso ComboBox_Soft.Text = "Motronic 4.4.2" Then key_fiche_47()
        If ComboBox1.Text = "48" Then Fill_Fiche_48_F()
        If ComboBox1.Text = "49" Then Fill_Fiche_49_F()
        If ComboBox1.Text = "51-1" Then Fill_Fiche_51_F()
        If ComboBox1.Text = "51-1" Then key_fiche_51()
        If ComboBox1.Text = "52" Then Fill_Fiche_52_F()
        If ComboBox1.Text = "52" Then key_fiche_52()
        If ComboBox1.Text = "53" Then Fill_Fiche_53_F()
        If ComboBox1.Text = "54" Then Fill_Fiche_54_F()
        If ComboBox1.Text = "55" Then Fill_Fiche_55_F()
        If ComboBox1.Text = "56" Then Fill_Fiche_56_F()
        If ComboBox1.Text = "57" Then Fill_Fiche_57_F()
        If ComboBox1.Text = "58" Then Fill_Fiche_58_F()
        If ComboBox1.Text = "59" Then Fill_Fiche_59_F()
        If ComboBox1.Text = "60-1" Then Fill_Fiche_60_F()
        If ComboBox1.Text = "60-1" Then key_fiche_60()
        If ComboBox1.Text = "61" Then Fill_Fiche_61_F()
        If ComboBox1.Text = "62" Then Fill_Fiche_62_F()
        If ComboBox1.Text = "63-1" Then Fill_Fiche_63_F()
        If ComboBox1.Text = "64-1" Then Fill_Fiche_64_F()
        If ComboBox1.Text = "65-1" Then Fill_Fiche_65_F()
        If ComboBox1.Text = "66" Then Fill_Fiche_66_F()
        If ComboBox1.Text = "67" Then Fill_Fiche_67_F()
    End Sub

    Private Sub TextBox_Chassis_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Chassis.TextChanged
        ' The VIN is rebuilt on every edit by prefixing the chassis text, e.g. chassis "XYZ123"
        ' gives VIN "VF1XYZ123".
        TextBox_VIN.Text = "VF1" + TextBox_Chassis.Text
    End Sub

    ''' <summary>
    ''' Opens the port first, then starts Timer11, whose ticks run the detection.
    ''' </summary>
    Private Sub Button_ECUDetect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ECUDetect.Click
        Call comopen()
        Timer11.Enabled = True
    End Sub

    ''' <summary>
    ''' Detect_ECU runs on every tick for as long as Timer11 stays enabled; nothing here turns it
    ''' off.
    ''' </summary>
    Private Sub Timer11_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer11.Tick

        Detect_ECU()

    End Sub

    ''' <summary>
    ''' Second half of the indicator blink; only sheets 27-1, 45-1, 43 and 51-1 have a second (_S)
    ''' read, done on this tick.
    ''' </summary>
    Private Sub Timer5A_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5A.Tick

        TextBox_Obd_Blink.BackColor = Color.Gray

        If ComboBox1.Text = "27-1" And ComboBox_Soft.Text = "Sirius 32" Then Fill_Fiche_27_S()
        If ComboBox1.Text = "27-1" And ComboBox_Soft.Text = "Fenix 5" Then Fill_Fiche_27A_S()
        If ComboBox1.Text = "45-1" Then Fill_Fiche_45_S()
        If ComboBox1.Text = "43" Then Fill_Fiche_43_S()
        If ComboBox1.Text = "51-1" Then Fill_Fiche_51_S()

    End Sub

    ''' <summary>
    ''' Sends a click in the output grid to the chosen sheet's output routine, passing the cell
    ''' event so that routine can tell which cell was pressed. Sheets not listed ignore the click.
    ''' </summary>
    Private Sub Grid_OBD_Op_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid_OBD_Op.CellContentClick
        If ComboBox1.Text = "6" Then Call OUTPUT_FICHE_6(e)
        If ComboBox1.Text = "16-1" Then Call OUTPUT_FICHE_16(e)
        If ComboBox1.Text = "17" Then Call OUTPUT_FICHE_17(e)
        If ComboBox1.Text = "20" Then Call OUTPUT_FICHE_20(e)
        If ComboBox1.Text = "23" Then Call OUTPUT_FICHE_23(e)
        If ComboBox1.Text = "39" Then Call OUTPUT_FICHE_39(e)
        ' Both the "-1" and "-2" variants of sheets 40, 45 and 47 share one output routine.
        If ComboBox1.Text = "40-1" Or ComboBox1.Text = "40-2" Then Call OUTPUT_FICHE_40(e)
        If ComboBox1.Text = "45-1" Or ComboBox1.Text = "45-2" Then Call OUTPUT_FICHE_45(e)
        If ComboBox1.Text = "47-1" Or ComboBox1.Text = "47-2" Then Call OUTPUT_FICHE_47(e)
        If ComboBox1.Text = "49" Then Call OUTPUT_FICHE_49(e)
        If ComboBox1.Text = "53" Then Call OUTPUT_FICHE_53(e)
        If ComboBox1.Text = "11" Then Call OUTPUT_FICHE_11(e)
        If ComboBox1.Text = "18" Then Call OUTPUT_FICHE_18(e)
        If ComboBox1.Text = "19" Then Call OUTPUT_FICHE_19(e)
        If ComboBox1.Text = "29" Then Call OUTPUT_FICHE_29(e)
        If ComboBox1.Text = "32" Then Call OUTPUT_FICHE_32(e)
        If ComboBox1.Text = "35" Then Call OUTPUT_FICHE_35(e)
        If ComboBox1.Text = "46-1" Then Call OUTPUT_FICHE_46(e)
        If ComboBox1.Text = "52" Then Call OUTPUT_FICHE_52(e)
        If ComboBox1.Text = "55" Then Call OUTPUT_FICHE_55(e)
        If ComboBox1.Text = "58" Then Call OUTPUT_FICHE_58(e)
        If ComboBox1.Text = "63-1" Then Call OUTPUT_FICHE_63(e)

    End Sub

    Private Sub Button_star_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_star.Click
        ' Each press appends "*" to key_c, the shared keyed string, and the masked box shows the
        ' whole accumulated string.
        Console.Beep(800, 200)
        key = "*"
        key_c = key_c + key
        MaskedTextBox1.Text = key_c

    End Sub

    Private Sub Button_cont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_cont.Click
        Dim logfile As String = "c:\website\clip\Resources\license.txt"
        ' All three checks must pass. The license check looks only at its first four characters,
        ' so "1234-ABCD" passes. If any check fails, nothing changes and no message is shown.
        If UsernameTextBox.Text = "Admin" And _
            PasswordTextBox.Text = "Admin" And Mid(TextBox_License.Text, 1, 4) = "1234" Then
            TabControl1.SelectedTab = TabPage3
            Timer1.Enabled = True
            Timer2.Enabled = True

            ' The file at logfile is overwritten with three lines, in this order: license, user
            ' name, password.
            Dim MyWriter As StreamWriter = New StreamWriter(logfile)
            MyWriter.WriteLine(TextBox_License.Text)
            MyWriter.WriteLine(UsernameTextBox.Text)
            MyWriter.WriteLine(PasswordTextBox.Text)
            MyWriter.Close()

            ' The title suffix depends on the first nine characters of TextBox1, not of
            ' TextBox_License, and is added only when the license text is longer than 10
            ' characters. If neither prefix matches, the title is left unchanged.
            If Len(TextBox_License.Text) > 10 Then
                If Mid(TextBox1.Text, 1, 9) = "1234-FFFF" Then
                    Me.Text = Me.Text + "               LICENSED VERSION:     " + TextBox_License.Text

                End If
                If Mid(TextBox1.Text, 1, 9) = "1234-AAAA" Then
                    Me.Text = Me.Text + "               UNLICENSED VERSION:     "

                End If
            End If
            ' Entry.chassis() runs before the copies below, so they pick up whatever it sets in
            ' the entry fields.
            Entry.chassis()
            ' The chosen car, chassis, VIN and year are copied to the XR25 tab, and car, chassis,
            ' engine and VIN to the list tab. The list engine is taken from the XR25 engine box
            ' rather than from an entry field.
            TextBox_CARXR25.Text = ComboBox_Entry.Text
            TextBox_CHASSISXR25.Text = TextBox_Chassis.Text
            TextBox_VINXR25.Text = TextBox_VIN.Text
            TextBox_YEARXR25.Text = ComboBox_Year.Text
            TextBox_List_CAR.Text = ComboBox_Entry.Text
            TextBox_List_CHASSIS.Text = TextBox_Chassis.Text
            TextBox_List_ENGINE.Text = TextBox_ENGINEXR25.Text
            TextBox_List_VIN.Text = TextBox_VIN.Text
        End If
    End Sub

    Private Sub Grid_fenix_ET_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid_fenix_ET.CellContentClick

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes Form1, shows it again and restarts its Timer1, so Form1 is brought back with its
        ' timer running.
        Form1.Close()
        Form1.Show()
        Form1.Timer1.Enabled = True
    End Sub

End Class
