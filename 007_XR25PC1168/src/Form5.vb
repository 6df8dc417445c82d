''' <summary>
''' Plots live values read from Form2 as rolling 100-point charts, with a text box beside each chart
''' showing the newest value. On load, init fills every row of each chart with a fixed per-chart
''' value, then Timer1 starts. Each tick writes the current Form2 values into row i of every chart
''' and advances i. After row 100, i wraps to 1 and init refills all rows, so each pass over the 100
''' points starts from a blank trace. The field i is the state shared by init and the timer handler.
''' </summary>
Public Class Form5
    ''' <summary>
    ''' Doubles as the loop counter in init and as the next row each tick writes, valid from 1 to
    ''' 100.
    ''' </summary>
    Public i As Integer

    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' init has to run before the timer is enabled, so the first tick finds i at 1 and every
        ' row already filled.
        init()
        Timer1.Enabled = True
    End Sub

    Private Sub init()
        ' Every chart gets the same 100 rows, and each row gets that chart's fixed value. Str adds
        ' a leading space for positive numbers, so row 5 is labelled " 5".
        For i = 1 To 100
            AxMSChart1.Row = i
            AxMSChart1.RowLabel = Str(i)
            AxMSChart1.Data = 1100

            AxMSChart2.Row = i
            AxMSChart2.RowLabel = Str(i)
            AxMSChart2.Data = 110

            AxMSChart3.Row = i
            AxMSChart3.RowLabel = Str(i)
            AxMSChart3.Data = 110

            AxMSChart4.Row = i
            AxMSChart4.RowLabel = Str(i)
            AxMSChart4.Data = 16

            AxMSChart5.Row = i
            AxMSChart5.RowLabel = Str(i)
            AxMSChart5.Data = 1000

            AxMSChart6.Row = i
            AxMSChart6.RowLabel = Str(i)
            AxMSChart6.Data = 6000

            AxMSChart12.Row = i
            AxMSChart12.RowLabel = Str(i)
            AxMSChart12.Data = 255


            AxMSChart13.Row = i
            AxMSChart13.RowLabel = Str(i)
            AxMSChart13.Data = 255

            AxMSChart15.Row = i
            AxMSChart15.RowLabel = Str(i)
            AxMSChart15.Data = 25

            AxMSChart16.Row = i
            AxMSChart16.RowLabel = Str(i)
            AxMSChart16.Data = 1100

            AxMSChart17.Row = i
            AxMSChart17.RowLabel = Str(i)
            AxMSChart17.Data = 255

            AxMSChart18.Row = i
            AxMSChart18.RowLabel = Str(i)
            AxMSChart18.Data = 255

            AxMSChart30.Row = i
            AxMSChart30.RowLabel = Str(i)
            AxMSChart30.Data = 255

            AxMSChart31.Row = i
            AxMSChart31.RowLabel = Str(i)
            AxMSChart31.Data = 255

            AxMSChart35.Row = i
            AxMSChart35.RowLabel = Str(i)
            AxMSChart35.Data = 255

            AxMSChart51.Row = i
            AxMSChart51.RowLabel = Str(i)
            AxMSChart51.Data = 10
        Next i
        ' The For loop leaves i at 101, so this puts the cursor back on row 1.
        i = 1
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        AxMSChart1.Row = i
        ' Row must be set before Data, because Data writes to whichever row is current.
        AxMSChart1.Data = Form2.txt_key_01
        TextBox1.Text = Form2.txt_key_01

        AxMSChart2.Row = i
        AxMSChart2.Data = Form2.txt_key_02
        TextBox2.Text = Form2.txt_key_02

        AxMSChart3.Row = i
        AxMSChart3.Data = Form2.txt_key_03
        TextBox3.Text = Form2.txt_key_03

        AxMSChart4.Row = i
        AxMSChart4.Data = Form2.txt_key_04
        TextBox4.Text = Form2.txt_key_04

        AxMSChart5.Row = i
        AxMSChart5.Data = Form2.txt_key_05
        TextBox5.Text = Form2.txt_key_05

        AxMSChart6.Row = i
        AxMSChart6.Data = Form2.txt_key_06
        TextBox6.Text = Form2.txt_key_06


        AxMSChart12.Row = i
        AxMSChart12.Data = Form2.txt_key_12
        TextBox12.Text = Form2.txt_key_12


        AxMSChart13.Row = i
        AxMSChart13.Data = Form2.txt_key_13
        TextBox13.Text = Form2.txt_key_13

        AxMSChart15.Row = i
        AxMSChart15.Data = Form2.txt_key_15
        TextBox15.Text = Form2.txt_key_15

        AxMSChart16.Row = i
        AxMSChart16.Data = Form2.txt_key_16
        TextBox16.Text = Form2.txt_key_16


        AxMSChart17.Row = i
        AxMSChart17.Data = Form2.txt_key_17
        TextBox17.Text = Form2.txt_key_17

        AxMSChart18.Row = i
        AxMSChart18.Data = Form2.txt_key_18
        TextBox18.Text = Form2.txt_key_18


        AxMSChart30.Row = i
        AxMSChart30.Data = Form2.txt_key_30
        TextBox30.Text = Form2.txt_key_30

        AxMSChart31.Row = i
        AxMSChart31.Data = Form2.txt_key_31
        TextBox31.Text = Form2.txt_key_31

        AxMSChart35.Row = i
        AxMSChart35.Data = Form2.txt_key_35
        TextBox35.Text = Form2.txt_key_35

        AxMSChart51.Row = i
        ' Chart 51 and TextBox50 are fed from txt_key_50.
        AxMSChart51.Data = Form2.txt_key_50
        TextBox50.Text = Form2.txt_key_50

        i = i + 1
        ' On the tick that writes row 100, i reaches 101 here, so it wraps to 1 and init clears
        ' the charts before the next tick writes row 1.
        If i = 101 Then
            i = 1
            init()
        End If
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub
End Class
