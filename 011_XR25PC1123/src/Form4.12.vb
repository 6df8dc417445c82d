' Builds fixed label layouts in TreeView1 for several control units and starts a timed diagnostic
' initialisation. Each tree routine adds three top-level header nodes for the address and two
' keyword bytes. It then adds one or more "Trame" group nodes and attaches child labels to them by
' absolute root index. Because of that, each routine expects TreeView1 to be empty when it is
' called. The timer handler is a one-shot trigger that beeps twice, logs to TextBox7 and calls
' obd_5baud_init.
Imports System.IO.Ports

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out three groups under the header nodes: identification, three memorised fault slots of
    ''' five labels each, and live system values.
    ''' </summary>
    Sub tree_ABS_Bosch()

        ' The first three roots occupy indexes 0, 1 and 2, so the next root added lands at index
        ' 3.
        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: DC")
        TreeView1.Nodes.Add("Keyword2: 83")

        TreeView1.Nodes.Add("Trame 51: (identification)")
        ' Nodes(3) is the "Trame 51" root only if the tree held no nodes before this routine ran.
        ' Otherwise these children would attach to whatever root already sat at index 3.
        TreeView1.Nodes(3).Nodes.Add("Identification Calculateur:")
        TreeView1.Nodes(3).Nodes.Add("Identification Fourniseur:")
        TreeView1.Nodes(3).Nodes.Add("Identification SAV:")
        TreeView1.Nodes(3).Nodes.Add("Identification MPR:")
        TreeView1.Nodes(3).Nodes.Add("Indice MPR:")
        TreeView1.Nodes(3).Nodes.Add("Identification du logiciel:")
        TreeView1.Nodes(3).Nodes.Add("Reference Bosch:")
        TreeView1.Nodes(3).Nodes.Add("Your fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Mois fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Anneé fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Your sav:")
        TreeView1.Nodes(3).Nodes.Add("Mois sav:")
        TreeView1.Nodes(3).Nodes.Add("Anneé sav:")
        TreeView1.Nodes(3).Nodes.Add("Nclient:")
        TreeView1.Nodes(3).Nodes.Add("Signature programme:")

        ' This root is added fourth, so it lands at index 4. It holds three repeated blocks
        ' (fault, state, reference speed, voltage, counter), which puts each slot's fault label at
        ' child index 0, 5 and 10.
        TreeView1.Nodes.Add("Trame 58: (Defaut M)")
        TreeView1.Nodes(4).Nodes.Add("Defaut memoire1:")
        TreeView1.Nodes(4).Nodes.Add("Etats:")
        TreeView1.Nodes(4).Nodes.Add("Vitesse de reference:")
        TreeView1.Nodes(4).Nodes.Add("Tension 1:")
        TreeView1.Nodes(4).Nodes.Add("Compteur memoire1:")
        TreeView1.Nodes(4).Nodes.Add("Defaut memoire2:")
        TreeView1.Nodes(4).Nodes.Add("Etats:")
        TreeView1.Nodes(4).Nodes.Add("Vitesse de reference:")
        TreeView1.Nodes(4).Nodes.Add("Tension 2:")
        TreeView1.Nodes(4).Nodes.Add("Compteur memoire2:")
        TreeView1.Nodes(4).Nodes.Add("Defaut memoire3:")
        TreeView1.Nodes(4).Nodes.Add("Etats:")
        TreeView1.Nodes(4).Nodes.Add("Vitesse de reference:")
        TreeView1.Nodes(4).Nodes.Add("Tension 3:")
        TreeView1.Nodes(4).Nodes.Add("Compteur memoire3:")


        ' Added sixth, so it lands at index 5. Its children run in the order front-left,
        ' front-right, rear-left and rear-right wheel speed, then supply and status values.
        TreeView1.Nodes.Add("Trame 71: (system)")
        TreeView1.Nodes(5).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(5).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(5).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(5).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(5).Nodes.Add("Tension alimentation +APC:")
        TreeView1.Nodes(5).Nodes.Add("Etat contacteur de stop:")
        TreeView1.Nodes(5).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(5).Nodes.Add("Etat du relais EV:")
        TreeView1.Nodes(5).Nodes.Add("Vitesse vehicule:")


    End Sub

  

    ''' <summary>
    ''' Builds a single identification group of nine labels under index 3, after the same three
    ''' header nodes.
    ''' </summary>
    Sub Tree_Speed_Controller()

        TreeView1.Nodes.Add("Addres: AB")
        TreeView1.Nodes.Add("Keyword1: 80")
        TreeView1.Nodes.Add("Keyword1: 83")

        TreeView1.Nodes.Add("Trame 3150:")
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Diag:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")

    End Sub

    ''' <summary>
    ''' Gives the same nine-label identification layout as Tree_Speed_Controller, but with different
    ''' header values and under "Trame 2180".
    ''' </summary>
    Sub Tree_Aircon()

        TreeView1.Nodes.Add("Addres: 29")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword1: 8F")
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Diag:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")

    End Sub

    ''' <summary>
    ''' Builds an identification group at index 3 and a year/month/day group at index 4. After those
    ''' come fifteen childless roots, 21A1 through 21AF, at indexes 5 to 19.
    ''' </summary>
    Sub tree_LMO()
        TreeView1.Nodes.Add("Addres: 6E")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword1: 8F")
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes(3).Nodes.Add("BVA group:")
        ' Becomes index 4 because the "Trame 2180" root was the fourth root added.
        TreeView1.Nodes.Add("Trame 2190:")
        TreeView1.Nodes(4).Nodes.Add("YEAR:")
        TreeView1.Nodes(4).Nodes.Add("MONTH:")
        TreeView1.Nodes(4).Nodes.Add("DAY:")

        ' These roots get no children here, so only their labels appear in the tree.
        TreeView1.Nodes.Add("Trame 21A1:")
        TreeView1.Nodes.Add("Trame 21A2:")
        TreeView1.Nodes.Add("Trame 21A3:")
        TreeView1.Nodes.Add("Trame 21A4:")
        TreeView1.Nodes.Add("Trame 21A5:")
        TreeView1.Nodes.Add("Trame 21A6:")
        TreeView1.Nodes.Add("Trame 21A7:")
        TreeView1.Nodes.Add("Trame 21A8:")
        TreeView1.Nodes.Add("Trame 21A9:")
        TreeView1.Nodes.Add("Trame 21AA:")
        TreeView1.Nodes.Add("Trame 21AB:")
        TreeView1.Nodes.Add("Trame 21AC:")
        TreeView1.Nodes.Add("Trame 21AD:")
        TreeView1.Nodes.Add("Trame 21AE:")
        TreeView1.Nodes.Add("Trame 21AF:")
    End Sub

    ''' <summary>
    ''' Produces the same header values, group order and child labels as tree_LMO.
    ''' </summary>
    Sub tree_DPO()
        TreeView1.Nodes.Add("Addres: 6E")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword1: 8F")
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes(3).Nodes.Add("BVA group:")
        TreeView1.Nodes.Add("Trame 2190:")
        TreeView1.Nodes(4).Nodes.Add("YEAR:")
        TreeView1.Nodes(4).Nodes.Add("MONTH:")
        TreeView1.Nodes(4).Nodes.Add("DAY:")

        TreeView1.Nodes.Add("Trame 21A1:")
        TreeView1.Nodes.Add("Trame 21A2:")
        TreeView1.Nodes.Add("Trame 21A3:")
        TreeView1.Nodes.Add("Trame 21A4:")
        TreeView1.Nodes.Add("Trame 21A5:")
        TreeView1.Nodes.Add("Trame 21A6:")
        TreeView1.Nodes.Add("Trame 21A7:")
        TreeView1.Nodes.Add("Trame 21A8:")
        TreeView1.Nodes.Add("Trame 21A9:")
        TreeView1.Nodes.Add("Trame 21AA:")
        TreeView1.Nodes.Add("Trame 21AB:")
        TreeView1.Nodes.Add("Trame 21AC:")
        TreeView1.Nodes.Add("Trame 21AD:")
        TreeView1.Nodes.Add("Trame 21AE:")
        TreeView1.Nodes.Add("Trame 21AF:")
    End Sub
    ''' <summary>
    ''' Used as a delayed, one-shot start: whatever enables Timer2 gets a single initialisation
    ''' attempt after the interval.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Beep()
        Beep()

        ' Text is appended rather than replaced, so earlier log content in TextBox7 is kept.
        TextBox7.Text = TextBox7.Text + " initialisation "
        obd_5baud_init()
        ' The timer is disabled only after obd_5baud_init returns. A Windows Forms timer raises
        ' Tick on the UI thread, so while that call runs the handler does not run again unless
        ' messages are pumped.
        Timer2.Enabled = False
    End Sub

End Class
