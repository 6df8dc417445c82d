Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every selection change in ComboBox1. The branches are tested in order and the first
    ''' exact text match wins. Text that matches no branch changes nothing beyond the three resets
    ''' at the top.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' The tree and the OBD grids are cleared before any branch runs. A sheet that adds no
        ' nodes, such as "16-2" (no Init or Tree call) or "17" (Init only), then shows an empty tree
        ' instead of the previous sheet's nodes, and each sheet's rows start at row 0, where its
        ' Fill writes.
        TREE_OBD.Nodes.Clear()
        ' The clears run before the branch chain, so any Init or Tree call a branch makes later
        ' works on empty controls. Moving these clears below the chain would wipe whatever the
        ' chosen sheet had just added.
        Grid_OBD_ID.Rows.Clear()
        Grid_OBD_PL.Rows.Clear()
        Grid_OBD_FP.Rows.Clear()
        Grid_OBD_ET.Rows.Clear()
        Grid_OBD_Op.Rows.Clear()
        ' idset goes back to 0 on every pick, before the chosen sheet's Init call runs.
        idset = 0
        ' The previous sheet's polling stops while the new sheet is set up (a wiring message box
        ' below would otherwise let it fill the emptied tree); the new sheet's Init restarts it.
        Timer4A.Enabled = False
        ' Both polling timers are switched off whatever text arrives, including text that matches
        ' no branch. For that text, and for every sheet whose branch calls no Init method, nothing
        ' in this handler turns them back on.
        Timer5A.Enabled = False
        ' This reset means text matching no branch leaves the connector at "Empty", so the final
        ' check does not touch Timer1. "A1" also keeps "Empty", because its branch sets no
        ' connector.
        ComboBox2.Text = "Empty"
        ' The displayed image is captured before any branch can replace it, so that after the
        ' chain it can be compared with the new one and released. Reading PictureBox1.Image after
        ' the branches would only return the new image.
        Dim previousImage As Image = PictureBox1.Image

        'combobox 1 selection **************************************************
        If ComboBox1.Text = "A1" Then
            ' Image.FromFile throws if the file is absent or cannot be read as an image. In this
            ' and most branches that happens before fiche and ComboBox2 are set. The exception
            ' then leaves fiche holding the previous sheet's value, and the timer check at the end
            ' is never reached.
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25A1.gif")
            ' In each branch fiche receives exactly the text of the selected entry.
            fiche = "A1"


        ElseIf ComboBox1.Text = "1" Then
            ' This handler only ever sets boxes to Checked and never clears one. Ticks from sheets
            ' chosen earlier in the session pile up together with the new ones.
            CheckBox16.CheckState = CheckState.Checked

            ' Diagram names are "xr25" plus the sheet text with the dash removed, and one-digit
            ' sheets padded to two digits. For example, "1" gives xr2501.gif, "16-1" gives
            ' xr25161.gif and "45-2" gives xr25452.gif.
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2501.gif")

            fiche = "1"
            ' No other branch ticks CheckBox9. CheckBox16 is ticked before the image load and
            ' CheckBox9 after it. If xr2501.gif is missing, the exception leaves the handler with
            ' CheckBox16 ticked and CheckBox9 unticked.
            CheckBox9.CheckState = CheckState.Checked
            ' Sheet 1 sets plain "12 PIN", so choosing it does not stop the polling timer.
            ComboBox2.Text = "12 PIN"



        ElseIf ComboBox1.Text = "2" Then
            ' Sheet 2 loads its diagram before it touches any box. A failed load here therefore
            ' adds no tick from this pick. No other branch ticks CheckBox11.
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2502.gif")
            fiche = "2"
            ComboBox2.Text = "12 PIN"
            CheckBox11.CheckState = CheckState.Checked


        ElseIf ComboBox1.Text = "3" Then
            ' CheckBox16 is ticked only by sheets 1, 3, 13, 25 and 28. Each of them sets the
            ' connector to plain "12 PIN", and no K-line or OBD sheet ticks it.
            CheckBox16.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2503.gif")
            fiche = "3"
            ' No "12 PIN" sheet (1, 2, 3, 13, 22, 25, 28) calls an Init or Tree method. After such
            ' a pick the tree stays empty, and Timer4A and Timer5A stay as the top of the handler
            ' left them.
            ComboBox2.Text = "12 PIN"


        ElseIf ComboBox1.Text = "5" Then

            ' CheckBox15 is ticked only by sheets 5, 6 and 7, and always together with CheckBox17.
            ' Sheet 17 reads its state again to decide whether it adds CheckBox14.
            CheckBox15.CheckState = CheckState.Checked
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2505.gif")
            fiche = "5"
            ' "12 PIN K-line" is one of the two connector values that make the final check stop
            ' Form1.Timer1.
            ComboBox2.Text = "12 PIN K-line"

            ' Every branch that calls both runs Init_Fiche_ before Tree_Fiche_. A new sheet should
            ' follow the same order.
            Fiche_05.Init_Fiche_05()
            Fiche_05.Tree_Fiche_05()

        ElseIf ComboBox1.Text = "6" Then
            CheckBox15.CheckState = CheckState.Checked
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2506.gif")
            fiche = "6"
            ComboBox2.Text = "12 PIN K-line"
            ' Sheets 5, 6 and 7 tick the same boxes and set the same connector. They differ only
            ' in diagram, fiche text and the Fiche_ module whose Init and Tree methods they call.
            Fiche_06.Init_Fiche_06()
            Fiche_06.Tree_Fiche_06()

        ElseIf ComboBox1.Text = "7" Then

            CheckBox15.CheckState = CheckState.Checked
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2507.gif")
            fiche = "7"
            ComboBox2.Text = "12 PIN K-line"
            Fiche_07.Init_Fiche_07()
            Fiche_07.Tree_Fiche_07()

        ElseIf ComboBox1.Text = "8" Then
            ' Sheets 8, 9, 19, 24 and 39 tick CheckBox17 without CheckBox14 or CheckBox15, yet
            ' still set the K-line connector.
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2508.gif")
            fiche = "8"

            ComboBox2.Text = "12 PIN K-line"
            Fiche_08.Init_Fiche_08()
            Fiche_08.Tree_Fiche_08()

        ElseIf ComboBox1.Text = "9" Then
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2509.gif")
            fiche = "9"

            ComboBox2.Text = "12 PIN K-line"
            Fiche_09.Init_Fiche_09()
            Fiche_09.Tree_Fiche_09()

        ElseIf ComboBox1.Text = "11" Then
            ' Ticks accumulate. Picking sheet 11 and then sheet 8 leaves CheckBox14 ticked,
            ' although sheet 8 does not tick it itself. The panel then shows CheckBox14 and
            ' CheckBox17 rather than CheckBox17 alone.
            CheckBox14.CheckState = CheckState.Checked
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2511.gif")
            fiche = "11"
            ComboBox2.Text = "12 PIN K-line"
            Fiche_11.Init_Fiche_11()
            Fiche_11.Tree_Fiche_11()

        ElseIf ComboBox1.Text = "12" Then

            CheckBox14.CheckState = CheckState.Checked
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2512.gif")
            fiche = "12"

            ComboBox2.Text = "12 PIN K-line"
            Fiche_12.Init_Fiche_12()
            Fiche_12.Tree_Fiche_12()

        ElseIf ComboBox1.Text = "13" Then

            ' Sheet 13 ticks CheckBox16 only. Any CheckBox14 or CheckBox17 ticked by an earlier
            ' K-line pick such as 11 or 12 stays ticked next to it.
            CheckBox16.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2513.gif")
            fiche = "13"


            ComboBox2.Text = "12 PIN"

        ElseIf ComboBox1.Text = "14" Then
            CheckBox14.CheckState = CheckState.Checked
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2514.gif")
            fiche = "14"
            ' Sheet 14 is the only branch that ticks CheckBox10, and it does so after the image
            ' load. A failed load of xr2514.gif leaves CheckBox14 and CheckBox17 ticked but not
            ' CheckBox10.
            CheckBox10.CheckState = CheckState.Checked

            ComboBox2.Text = "12 PIN K-line"
            Fiche_14.Init_Fiche_14()
            Fiche_14.Tree_Fiche_14()

        ElseIf ComboBox1.Text = "16-1" Then
            CheckBox14.CheckState = CheckState.Checked
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25161.gif")
            fiche = "16-1"

            ComboBox2.Text = "12 PIN K-line"
            ' Only 16-1 calls the Fiche_16 methods. None of the "-2" sheets (16-2, 27-2, 40-2,
            ' 45-2, 46-2, 47-2, 51-2, 60-2, 63-2, 64-2, 65-2) calls an Init or Tree method, so
            ' each shows its own diagram with an empty tree.
            Fiche_16.Init_Fiche_16()
            Fiche_16.Tree_Fiche_16()

        ElseIf ComboBox1.Text = "16-2" Then
            CheckBox14.CheckState = CheckState.Checked
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25162.gif")
            fiche = "16-2"

            ' Nothing in this branch changes idset from the 0 set at the top or restarts Timer4A
            ' and Timer5A. Its K-line connector still makes the final check stop Form1.Timer1.
            ComboBox2.Text = "12 PIN K-line"

        ElseIf ComboBox1.Text = "17" Then
            ' Sheet 17 adds CheckBox14 only while CheckBox15 is still clear. If an earlier pick
            ' such as sheet 5, 6 or 7 left CheckBox15 ticked, that tick stays and CheckBox14 is
            ' not added.
            If CheckBox15.CheckState = CheckState.Unchecked Then
                CheckBox14.CheckState = CheckState.Checked
            End If


            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2517.gif")
            fiche = "17"

            ComboBox2.Text = "12 PIN K-line"
            ' Sheet 17's Init method is reached through Fiche_17_X56, and no Tree method follows
            ' it here. Sheets 23, 27-1, 46-1 and 47-1 use the same Init-only pattern.
            Fiche_17_X56.Init_Fiche_17()

        ElseIf ComboBox1.Text = "18" Then
            ' Sheets 18 and 41 tick CheckBox14 without CheckBox17, the reverse of sheets 8, 9, 19,
            ' 24 and 39.
            CheckBox14.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2518.gif")
            fiche = "18"

            ComboBox2.Text = "12 PIN K-line"
            Fiche_18.Init_Fiche_18()
            Fiche_18.Tree_Fiche_18()

        ElseIf ComboBox1.Text = "19" Then
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2519.gif")
            fiche = "19"

            ComboBox2.Text = "12 PIN K-line"
            Fiche_19.Init_Fiche_19()
            Fiche_19.Tree_Fiche_19()

        ElseIf ComboBox1.Text = "20" Then
            CheckBox14.CheckState = CheckState.Checked

            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2520.gif")
            fiche = "20"

            ComboBox2.Text = "12 PIN K-line"
            Fiche_20.Init_Fiche_20()
            Fiche_20.Tree_Fiche_20()

        ElseIf ComboBox1.Text = "21" Then
            ' Besides A1, sheets 21, 22, 27-1, 44 and 46-2 tick no box. For them the checkbox
            ' panel shows only what earlier picks left behind.
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2521.gif")
            fiche = "21"

            ComboBox2.Text = "12 PIN K-line"
            Fiche_21.Init_Fiche_21()
            Fiche_21.Tree_Fiche_21()

        ElseIf ComboBox1.Text = "22" Then
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2522.gif")
            fiche = "22"

            ComboBox2.Text = "12 PIN"


        ElseIf ComboBox1.Text = "23" Then
            CheckBox14.CheckState = CheckState.Checked


            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2523.gif")
            fiche = "23"


            ComboBox2.Text = "12 PIN K-line"

            ' The Init method here is reached through Fiche_23_MM, with no Tree call. Sheet 23
            ' otherwise ticks the same boxes and sets the same connector as sheet 20.
            Fiche_23_MM.Init_Fiche_23()

        ElseIf ComboBox1.Text = "24" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2524.gif")
            fiche = "24"

            ComboBox2.Text = "12 PIN K-line"

            Fiche_24.Init_Fiche_24()
            Fiche_24.Tree_Fiche_24()

        ElseIf ComboBox1.Text = "25" Then
            CheckBox16.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2525.gif")
            fiche = "25"

            ComboBox2.Text = "12 PIN"


        ElseIf ComboBox1.Text = "26" Then
            CheckBox14.CheckState = CheckState.Checked
            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2526.gif")
            fiche = "26"

            ComboBox2.Text = "12 PIN K-line"

            Fiche_26.Init_Fiche_26()
            Fiche_26.Tree_Fiche_26()

        ElseIf ComboBox1.Text = "27-1" Then

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25271.gif")
            fiche = "27-1"

            ' Sheet 27-1 ticks no box but still stops the polling timer, because the stop depends
            ' only on ComboBox2.Text.
            ComboBox2.Text = "OBD"
            ' Init_Fiche_27 is reached through Fiche_27_Sirius. The partner sheet 27-2 calls no
            ' method from it.
            Fiche_27_Sirius.Init_Fiche_27()


        ElseIf ComboBox1.Text = "27-2" Then

            ' Sheet 27-2 is the only "OBD" sheet that ticks CheckBox14. The other "OBD" sheets
            ' tick CheckBox17 alone or nothing.
            CheckBox14.CheckState = CheckState.Checked
            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25272.gif")
            fiche = "27-2"

            ComboBox2.Text = "OBD"

        ElseIf ComboBox1.Text = "28" Then

            CheckBox16.CheckState = CheckState.Checked


            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2528.gif")
            fiche = "28"

            ComboBox2.Text = "12 PIN"

        ElseIf ComboBox1.Text = "29" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2529.gif")
            fiche = "29"

            ' Sheets 29 to 38 form a run that all set "OBD", tick CheckBox17 alone and call their
            ' Init and Tree methods in that order.
            ComboBox2.Text = "OBD"

            Fiche_29.Init_Fiche_29()
            Fiche_29.Tree_Fiche_29()

        ElseIf ComboBox1.Text = "30" Then

            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2530.gif")
            fiche = "30"

            ComboBox2.Text = "OBD"
            Fiche_30.Init_Fiche_30()
            Fiche_30.Tree_Fiche_30()

        ElseIf ComboBox1.Text = "31" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2531.gif")
            fiche = "31"
            ComboBox2.Text = "OBD"
            Fiche_31.Init_Fiche_31()
            Fiche_31.Tree_Fiche_31()

        ElseIf ComboBox1.Text = "32" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2532.gif")
            fiche = "32"

            ComboBox2.Text = "OBD"
            Fiche_32.Init_Fiche_32()
            Fiche_32.Tree_Fiche_32()

        ElseIf ComboBox1.Text = "33" Then


            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2533.gif")
            fiche = "33"

            ComboBox2.Text = "OBD"

            Fiche_33.Init_Fiche_33()
            Fiche_33.Tree_Fiche_33()


        ElseIf ComboBox1.Text = "34" Then


            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2534.gif")
            fiche = "34"

            ComboBox2.Text = "OBD"

            Fiche_34.Init_Fiche_34()
            Fiche_34.Tree_Fiche_34()


        ElseIf ComboBox1.Text = "35" Then


            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2535.gif")
            fiche = "35"

            ComboBox2.Text = "OBD"

            Fiche_35.Init_Fiche_35()
            Fiche_35.Tree_Fiche_35()

        ElseIf ComboBox1.Text = "36" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2536.gif")
            fiche = "36"

            ComboBox2.Text = "OBD"

            Fiche_36.Init_Fiche_36()
            Fiche_36.Tree_Fiche_36()

        ElseIf ComboBox1.Text = "37" Then


            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2537.gif")
            fiche = "37"


            ComboBox2.Text = "OBD"

            Fiche_37.Init_Fiche_37()
            Fiche_37.Tree_Fiche_37()

        ElseIf ComboBox1.Text = "38" Then


            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2538.gif")
            fiche = "38"

            ComboBox2.Text = "OBD"

            Fiche_38.Init_Fiche_38()
            Fiche_38.Tree_Fiche_38()

        ElseIf ComboBox1.Text = "39" Then


            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2539.gif")
            fiche = "39"

            ' Sheet 39 sits among "OBD" sheets but sets "12 PIN K-line". The final check treats
            ' both values alike, so within this handler the only visible difference is the
            ' connector text itself.
            ComboBox2.Text = "12 PIN K-line"

            Fiche_39.Init_Fiche_39()
            Fiche_39.Tree_Fiche_39()

        ElseIf ComboBox1.Text = "40-1" Then
            CheckBox14.CheckState = CheckState.Checked

            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25401.gif")
            fiche = "40-1"


            ComboBox2.Text = "12 PIN K-line"

            Fiche_40.Init_Fiche_40()
            Fiche_40.Tree_Fiche_40()


        ElseIf ComboBox1.Text = "40-2" Then


            ' Sheet 40-2 ticks only CheckBox17, while 40-1 also ticks CheckBox14. After picking
            ' 40-1 and then 40-2, the CheckBox14 tick stays, so the panel looks the same for both.
            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25402.gif")
            fiche = "40-2"


            ComboBox2.Text = "12 PIN K-line"

        ElseIf ComboBox1.Text = "41" Then

            CheckBox14.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2541.gif")
            fiche = "41"

            ComboBox2.Text = "12 PIN K-line"

            Fiche_41.Init_Fiche_41()
            Fiche_41.Tree_Fiche_41()

        ElseIf ComboBox1.Text = "43" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2543.gif")
            fiche = "43"

            ComboBox2.Text = "OBD"

            Fiche_43.Init_Fiche_43()
            Fiche_43.Tree_Fiche_43()

        ElseIf ComboBox1.Text = "44" Then


            ' Sheet 44 runs its Init and Tree methods but ticks no box. Its panel state is
            ' whatever earlier picks left.
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2544.gif")
            fiche = "44"

            ComboBox2.Text = "OBD"

            Fiche_44.Init_Fiche_44()
            Fiche_44.Tree_Fiche_44()

        ElseIf ComboBox1.Text = "45-1" Then

            CheckBox17.CheckState = CheckState.Checked


            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25451.gif")
            fiche = "45-1"

            ComboBox2.Text = "OBD"
            Fiche_45.Init_Fiche_45()
            Fiche_45.Tree_Fiche_45()


        ElseIf ComboBox1.Text = "45-2" Then


            ' Sheet 45-2 ticks the same box and sets the same connector as 45-1, but calls no
            ' Fiche_45 method.
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25452.gif")
            fiche = "45-2"


            ComboBox2.Text = "OBD"


        ElseIf ComboBox1.Text = "46-1" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25461.gif")
            fiche = "46-1"

            ComboBox2.Text = "OBD"
            ' Sheet 46-1 calls Init without a Tree method, while its partner 46-2 calls neither
            ' and ticks no box.
            Fiche_46.Init_Fiche_46()
        ElseIf ComboBox1.Text = "46-2" Then


            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25462.gif")
            fiche = "46-2"

            ComboBox2.Text = "OBD"

        ElseIf ComboBox1.Text = "47-1" Then

            ' This handler never reads CheckBox14 or CheckBox17, so the order of these two ticks
            ' changes nothing here. Only CheckBox15 is read, by sheet 17.
            CheckBox17.CheckState = CheckState.Checked
            CheckBox14.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25471.gif")
            fiche = "47-1"

            ComboBox2.Text = "12 PIN K-line"

            Fiche_47.Init_Fiche_47()
        ElseIf ComboBox1.Text = "47-2" Then

            CheckBox17.CheckState = CheckState.Checked
            CheckBox14.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25472.gif")
            fiche = "47-2"

            ComboBox2.Text = "12 PIN K-line"
        ElseIf ComboBox1.Text = "48" Then

            ' In the run from 48 to 69, every sheet ticks CheckBox17 and sets "OBD". Sheets 51-2,
            ' 60-2, 63-2, 64-2, 65-2, 68 and 69 call no Fiche_ method; the rest call Init then
            ' Tree.
            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2548.gif")
            fiche = "48"

            ComboBox2.Text = "OBD"


            Fiche_48.Init_Fiche_48()
            Fiche_48.Tree_Fiche_48()
        ElseIf ComboBox1.Text = "49" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2549.gif")
            fiche = "49"

            ComboBox2.Text = "OBD"

            Fiche_49.Init_Fiche_49()
            Fiche_49.Tree_Fiche_49()

        ElseIf ComboBox1.Text = "51-1" Then

            CheckBox17.CheckState = CheckState.Checked


            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25511.gif")
            fiche = "51-1"

            ComboBox2.Text = "OBD"

            Fiche_51.Init_Fiche_51()
            Fiche_51.Tree_Fiche_51()
        ElseIf ComboBox1.Text = "51-2" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25512.gif")
            fiche = "51-2"

            ComboBox2.Text = "OBD"
        ElseIf ComboBox1.Text = "52" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2552.gif")
            fiche = "52"

            ComboBox2.Text = "OBD"

            Fiche_52.Init_Fiche_52()
            Fiche_52.Tree_Fiche_52()
        ElseIf ComboBox1.Text = "53" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2553.gif")
            fiche = "53"

            ComboBox2.Text = "OBD"

            Fiche_53.Init_Fiche_53()
            Fiche_53.Tree_Fiche_53()
        ElseIf ComboBox1.Text = "54" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2554.gif")
            fiche = "54"

            ComboBox2.Text = "OBD"

            Fiche_54.Init_Fiche_54()
            Fiche_54.Tree_Fiche_54()
        ElseIf ComboBox1.Text = "55" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2555.gif")
            fiche = "55"


            ComboBox2.Text = "OBD"

            Fiche_55.Init_Fiche_55()
            Fiche_55.Tree_Fiche_55()

        ElseIf ComboBox1.Text = "56" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2556.gif")
            fiche = "56"

            ComboBox2.Text = "OBD"
            Fiche_56.Init_Fiche_56()
            Fiche_56.Tree_Fiche_56()

        ElseIf ComboBox1.Text = "57" Then

            CheckBox17.CheckState = CheckState.Checked


            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2557.gif")
            fiche = "57"

            ComboBox2.Text = "OBD"
            Fiche_57.Init_Fiche_57()
            Fiche_57.Tree_Fiche_57()

        ElseIf ComboBox1.Text = "58" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2558.gif")
            fiche = "58"


            ComboBox2.Text = "OBD"

            Fiche_58.Init_Fiche_58()
            Fiche_58.Tree_Fiche_58()

        ElseIf ComboBox1.Text = "59" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2559.gif")
            fiche = "59"

            ComboBox2.Text = "OBD"

            Fiche_59.Init_Fiche_59()
            Fiche_59.Tree_Fiche_59()
        ElseIf ComboBox1.Text = "60-1" Then

            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25601.gif")
            fiche = "60-1"
            ComboBox2.Text = "OBD"


            Fiche_60.Init_Fiche_60()
            Fiche_60.Tree_Fiche_60()

        ElseIf ComboBox1.Text = "60-2" Then

            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25602.gif")
            fiche = "60-2"


            ComboBox2.Text = "OBD"

        ElseIf ComboBox1.Text = "61" Then
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2561.gif")
            fiche = "61"
            ComboBox2.Text = "OBD"
            Fiche_61.Init_Fiche_61()
            Fiche_61.Tree_Fiche_61()
        ElseIf ComboBox1.Text = "62" Then
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2562.gif")
            fiche = "62"
            ComboBox2.Text = "OBD"
            Fiche_62.Init_Fiche_62()
            Fiche_62.Tree_Fiche_62()

        ElseIf ComboBox1.Text = "63-1" Then
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25631.gif")
            fiche = "63-1"
            ComboBox2.Text = "OBD"
            Fiche_63.Init_Fiche_63()
            Fiche_63.Tree_Fiche_63()
        ElseIf ComboBox1.Text = "63-2" Then

            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25632.gif")
            fiche = "63-2"
            ComboBox2.Text = "OBD"

        ElseIf ComboBox1.Text = "64-1" Then
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25641.gif")
            fiche = "64-1"
            ComboBox2.Text = "OBD"

            Fiche_64.Init_Fiche_64()
            Fiche_64.Tree_Fiche_64()
        ElseIf ComboBox1.Text = "64-2" Then
            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25642.gif")
            fiche = "64-2"
            ComboBox2.Text = "OBD"

        ElseIf ComboBox1.Text = "65-1" Then
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25651.gif")
            fiche = "65-1"
            ComboBox2.Text = "OBD"

            Fiche_65.Init_Fiche_65()
            Fiche_65.Tree_Fiche_65()
        ElseIf ComboBox1.Text = "65-2" Then
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr25652.gif")
            fiche = "65-2"
            ComboBox2.Text = "OBD"

        ElseIf ComboBox1.Text = "66" Then
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2566.gif")
            fiche = "66"
            ComboBox2.Text = "OBD"
            Fiche_66.Init_Fiche_66()
            ' Visual Basic identifiers are case-insensitive, so this lower-case spelling binds to
            ' the same member whatever case its declaration uses.
            Fiche_66.tree_Fiche_66()
        ElseIf ComboBox1.Text = "67" Then
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2567.gif")
            fiche = "67"
            ComboBox2.Text = "OBD"
            ' The lower-case module name resolves the same way, because Visual Basic ignores case
            ' in identifiers.
            fiche_67.Init_Fiche_67()
            fiche_67.Tree_Fiche_67()
        ElseIf ComboBox1.Text = "68" Then
            CheckBox17.CheckState = CheckState.Checked
            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2568.gif")
            fiche = "68"
            ' Sheets 68 and 69, like A1, load a diagram and set the connector but call no Init or
            ' Tree method. Their tree and OBD grids stay as cleared at the top.
            ComboBox2.Text = "OBD"

        ElseIf ComboBox1.Text = "69" Then
            CheckBox17.CheckState = CheckState.Checked

            PictureBox1.Image = Image.FromFile("C:\website\CLIP\Resources\xr2569.gif")
            fiche = "69"
            ComboBox2.Text = "OBD"

        End If

        ' The identity test keeps the displayed image alive. When no branch matched,
        ' PictureBox1.Image is still previousImage and must not be disposed, because the control
        ' still draws it. On the first pick previousImage is Nothing. Disposing the replaced image
        ' also releases the file that Image.FromFile keeps open for it.
        If previousImage IsNot Nothing AndAlso previousImage IsNot PictureBox1.Image Then
            ' An exception from Image.FromFile never reaches this step. In that case the old image
            ' is still the one shown, so leaving it undisposed matches what the control still
            ' needs.
            previousImage.Dispose()
        End If

        'Clipprotocole


        If ComboBox2.Text = "OBD" Or ComboBox2.Text = "12 PIN K-line" Then

            ' Nothing in this handler turns Timer1 back on. Picking a "12 PIN" sheet or "A1" after
            ' an OBD or K-line sheet therefore leaves the main window's polling stopped. The test
            ' reads ComboBox2.Text, so each branch has to set the connector before this point. The
            ' "Empty" set at the top never matches.
            Form1.Timer1.Enabled = False

        End If
    End Sub

End Class
