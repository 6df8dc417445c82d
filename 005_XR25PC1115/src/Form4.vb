' Shows a diagnostic window that, when it loads, takes control away from Form1 and builds a tree
' for the unit chosen in Form2, then starts the 5-baud initialisation. The load handler first
' stops Form1's timer, hides Form1 and turns off this form's own three timers. It then reads
' Form2.ComboBox1 to choose which tree-building routine fills TreeView1. Last, it writes the line
' settings into Form2 and calls obd_5baud_init. The public receive fields are shared state for
' code that reads or writes them; HexToBin is a standalone helper.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ticking As Integer
    Public rxbyte As Byte
    Public rxsptr As Integer
    ''' <summary>
    ''' VB array bounds are inclusive, so this buffer holds 129 bytes, indices 0 to 128.
    ''' </summary>
    Public rxs(128) As Byte
    Public rxqueue As Integer
    Public txqueue As Integer
    Public eventstat As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the timers'
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(69, 13)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(117, 20)
        Me.TextBox1.TabIndex = 0
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(192, 13)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(117, 20)
        Me.TextBox2.TabIndex = 1
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(315, 13)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(117, 20)
        Me.TextBox3.TabIndex = 2
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(695, 16)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(82, 20)
        Me.TextBox4.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(658, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "COM"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Data"
        '
        'timer4
        '
        Me.timer4.Interval = 600
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(783, 16)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(22, 20)
        Me.TextBox6.TabIndex = 7
        '
        'Timer5
        '
        Me.Timer5.Interval = 300
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(69, 42)
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(736, 121)
        Me.TextBox7.TabIndex = 8
        '
        'TreeView1
        '
        Me.TreeView1.AllowDrop = True
        Me.TreeView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TreeView1.FullRowSelect = True
        Me.TreeView1.HotTracking = True
        Me.TreeView1.Location = New System.Drawing.Point(69, 169)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.ShowNodeToolTips = True
        Me.TreeView1.Size = New System.Drawing.Size(736, 515)
        Me.TreeView1.TabIndex = 93
        '
        'Timer1
        '
        Me.Timer1.Interval = 20000
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ClientSize = New System.Drawing.Size(881, 691)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Location = New System.Drawing.Point(70, 30)
        Me.Name = "Form4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "OBD II init + 12PIN K-line init                                       AGV-4500 in" & _
            "terface 16 pin KL"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents timer4 As System.Windows.Forms.Timer
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Returns only the low 8 bits of the hex value as a fixed 8-character string, most significant
    ''' bit first, and drops any higher bits. For example, "A5" parses to 165 (128+32+4+1), which
    ''' sets bits 7, 5, 2 and 0 and gives "10100101". "1FF" parses to 511 and gives "11111111".
    ''' </summary>
    Public Function HexToBin(ByVal HexNum As String) As String
        Dim tmpNum As Long
        Dim i As Integer
        Dim retStr As String
        Dim cBinaryNum As String = ""
        ' Val reads the "&h" prefix as hexadecimal notation, so the digits are parsed base 16 into
        ' a Long.
        tmpNum = Val("&h" & HexNum)
        For i = 0 To 7
            ' 2 ^ i is a Double that is converted for the bitwise And. Any nonzero result counts
            ' as True, so bit i is tested.
            If (tmpNum And 2 ^ i) Then
                ' Each new bit is prepended, so after the loop bit 7 is leftmost.
                cBinaryNum = "1" & cBinaryNum
            Else
                cBinaryNum = "0" & cBinaryNum
            End If
        Next i
        retStr = cBinaryNum
        Return retStr
    End Function

    ''' <summary>
    ''' The order matters: Form1 is stopped and hidden, the tree is built, and only then does the
    ''' init run.
    ''' </summary>
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form1.Timer1.Enabled = False '5-baud init has generated 10-bit pulse string.

        Form1.Hide() ' Some USB controlled systems have problems handling the 5-baud init string generator in tight loops. 

        MsgBox("Connect the AGV4500 OBD-DIAG device with D2XX drivers." & vbCrLf) '1.54
        timer4.Enabled = False 'disabling initial PC-PC interface timers
        Timer5.Enabled = False
        Timer1.Enabled = False
        ' Each test is an exact string comparison, and the listed values are distinct, so at most
        ' one routine runs. Selections without a call leave TreeView1 empty.
        If (Form2.ComboBox1.Text = "5") Then ' CUMMINS COLDFIRE INLINE ENGINES (CAT)
        End If
        If (Form2.ComboBox1.Text = "6") Then ''DANFOSS ENGINE CONTROL UNIT (CAT)
            Tree_Siege()
        End If
        If (Form2.ComboBox1.Text = "7") Then
            Tree_Aircon_X54_X56()
        End If
        If (Form2.ComboBox1.Text = "8") Then
        End If
        If (Form2.ComboBox1.Text = "9") Then
        End If
        If (Form2.ComboBox1.Text = "11") Then
            tree_ABS_4x2()
        End If
        If (Form2.ComboBox1.Text = "12") Then
            tree_ABS_4x4()
        End If
        ' The "-1" and "-2" variants of a selection share one tree builder. The same holds for 27,
        ' 40, 45 and 47.
        If ((Form2.ComboBox1.Text = "16-1") Or (Form2.ComboBox1.Text = "16-2")) Then '(VOLVO)
            Tree_Siege()
        End If
        If (Form2.ComboBox1.Text = "17") Then
            Tree_Aircon_X54_X56()
        End If
        If (Form2.ComboBox1.Text = "18") Then
        End If
        If (Form2.ComboBox1.Text = "19") Then
        End If
        If (Form2.ComboBox1.Text = "20") Then
        End If
        If (Form2.ComboBox1.Text = "21") Then
        End If
        If (Form2.ComboBox1.Text = "23") Then
        End If
        If ((Form2.ComboBox1.Text = "27-1") Or (Form2.ComboBox1.Text = "27-2")) Then
            Tree_Sirius()
        End If
        If (Form2.ComboBox1.Text = "29") Then
        End If
        If (Form2.ComboBox1.Text = "30") Then
        End If
        If (Form2.ComboBox1.Text = "31") Then
            tree_ABS_Teves()
        End If
        If (Form2.ComboBox1.Text = "32") Then
        End If
        If (Form2.ComboBox1.Text = "33") Then ' PupComp, unknown ECU
        End If
        If (Form2.ComboBox1.Text = "34") Then
            ' 4.01's 0040806xxx needs 62 byte KW4 init. both 0040806xxx series 4.xx 
        End If
        If (Form2.ComboBox1.Text = "36") Then ' VP44-BOSCH12                 
            Tree_BOSCHEDC()
        End If
        If ((Form2.ComboBox1.Text = "40-1") Or (Form2.ComboBox1.Text = "40-2")) Then ' Toyota Gas forklift
            tree_eve()
        End If
        If (Form2.ComboBox1.Text = "41") Then ' OBC300 charger
            tree_charger()
        End If
        If (Form2.ComboBox1.Text = "43") Then
            Tree_Lucas()
        End If
        If (Form2.ComboBox1.Text = "44") Then
            Tree_Aisin_Warner()
        End If
        If ((Form2.ComboBox1.Text = "45-1") Or (Form2.ComboBox1.Text = "45-2")) Then '(TEMIC3V-ECU)
            Tree_Ubic()
        End If
        If ((Form2.ComboBox1.Text = "47-1") Or (Form2.ComboBox1.Text = "47-2")) Then
            tree_BOSCHMP7()
        End If
        If (Form2.ComboBox1.Text = "48") Then
            tree_AIRBAG()
        End If
        ' Selections 48 and 49 both build the airbag tree.
        If (Form2.ComboBox1.Text = "49") Then
            tree_AIRBAG()
        End If
        If (Form2.ComboBox1.Text = "51") Then
            Tree_TDB1()
        End If
        If (Form2.ComboBox1.Text = "53") Then
            tree_ABS_Bosch()
        End If
        If (Form2.ComboBox1.Text = "58") Then
            Tree_Speed_Controller()
        End If
        If (Form2.ComboBox1.Text = "62") Then
            tree_LMO()
        End If
        If (Form2.ComboBox1.Text = "63") Then
            tree_DPO()
        End If

        ' Form1's timer is disabled a second time, after the tree builders have run, so it is off
        ' when the init starts.
        Form1.Timer1.Enabled = False
        ' The settings follow the usual speed, parity, data bits, stop bits form: no parity, 8
        ' data bits and 1 stop bit.
        Form2.TextBox1.Text = "10K4,N,8,1"
        TextBox7.Text = "Program started... " 'Program started
        ' The init runs last, after the tree and the status text are in place.
        obd_5baud_init()

    End Sub

End Class
