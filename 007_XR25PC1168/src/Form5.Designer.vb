<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form5))
        Me.AxMSChart1 = New AxMSChart20Lib.AxMSChart()
        Me.AxMSChart2 = New AxMSChart20Lib.AxMSChart()
        Me.AxMSChart3 = New AxMSChart20Lib.AxMSChart()
        Me.AxMSChart4 = New AxMSChart20Lib.AxMSChart()
        Me.AxMSChart5 = New AxMSChart20Lib.AxMSChart()
        Me.AxMSChart6 = New AxMSChart20Lib.AxMSChart()
        Me.AxMSChart12 = New AxMSChart20Lib.AxMSChart()
        Me.AxMSChart13 = New AxMSChart20Lib.AxMSChart()
        Me.AxMSChart15 = New AxMSChart20Lib.AxMSChart()
        Me.AxMSChart16 = New AxMSChart20Lib.AxMSChart()
        Me.AxMSChart17 = New AxMSChart20Lib.AxMSChart()
        Me.AxMSChart18 = New AxMSChart20Lib.AxMSChart()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.AxMSChart30 = New AxMSChart20Lib.AxMSChart()
        Me.AxMSChart31 = New AxMSChart20Lib.AxMSChart()
        Me.AxMSChart35 = New AxMSChart20Lib.AxMSChart()
        Me.AxMSChart51 = New AxMSChart20Lib.AxMSChart()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        CType(Me.AxMSChart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart51, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxMSChart1
        '
        Me.AxMSChart1.DataSource = Nothing
        Me.AxMSChart1.Location = New System.Drawing.Point(2, 12)
        Me.AxMSChart1.Name = "AxMSChart1"
        Me.AxMSChart1.OcxState = CType(resources.GetObject("AxMSChart1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart1.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart1.TabIndex = 0
        '
        'AxMSChart2
        '
        Me.AxMSChart2.DataSource = Nothing
        Me.AxMSChart2.Location = New System.Drawing.Point(283, 12)
        Me.AxMSChart2.Name = "AxMSChart2"
        Me.AxMSChart2.OcxState = CType(resources.GetObject("AxMSChart2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart2.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart2.TabIndex = 1
        '
        'AxMSChart3
        '
        Me.AxMSChart3.DataSource = Nothing
        Me.AxMSChart3.Location = New System.Drawing.Point(569, 12)
        Me.AxMSChart3.Name = "AxMSChart3"
        Me.AxMSChart3.OcxState = CType(resources.GetObject("AxMSChart3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart3.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart3.TabIndex = 2
        '
        'AxMSChart4
        '
        Me.AxMSChart4.DataSource = Nothing
        Me.AxMSChart4.Location = New System.Drawing.Point(858, 12)
        Me.AxMSChart4.Name = "AxMSChart4"
        Me.AxMSChart4.OcxState = CType(resources.GetObject("AxMSChart4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart4.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart4.TabIndex = 3
        '
        'AxMSChart5
        '
        Me.AxMSChart5.DataSource = Nothing
        Me.AxMSChart5.Location = New System.Drawing.Point(2, 178)
        Me.AxMSChart5.Name = "AxMSChart5"
        Me.AxMSChart5.OcxState = CType(resources.GetObject("AxMSChart5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart5.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart5.TabIndex = 4
        '
        'AxMSChart6
        '
        Me.AxMSChart6.DataSource = Nothing
        Me.AxMSChart6.Location = New System.Drawing.Point(283, 178)
        Me.AxMSChart6.Name = "AxMSChart6"
        Me.AxMSChart6.OcxState = CType(resources.GetObject("AxMSChart6.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart6.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart6.TabIndex = 5
        '
        'AxMSChart12
        '
        Me.AxMSChart12.DataSource = Nothing
        Me.AxMSChart12.Location = New System.Drawing.Point(569, 178)
        Me.AxMSChart12.Name = "AxMSChart12"
        Me.AxMSChart12.OcxState = CType(resources.GetObject("AxMSChart12.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart12.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart12.TabIndex = 6
        '
        'AxMSChart13
        '
        Me.AxMSChart13.DataSource = Nothing
        Me.AxMSChart13.Location = New System.Drawing.Point(858, 178)
        Me.AxMSChart13.Name = "AxMSChart13"
        Me.AxMSChart13.OcxState = CType(resources.GetObject("AxMSChart13.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart13.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart13.TabIndex = 7
        '
        'AxMSChart15
        '
        Me.AxMSChart15.DataSource = Nothing
        Me.AxMSChart15.Location = New System.Drawing.Point(2, 344)
        Me.AxMSChart15.Name = "AxMSChart15"
        Me.AxMSChart15.OcxState = CType(resources.GetObject("AxMSChart15.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart15.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart15.TabIndex = 8
        '
        'AxMSChart16
        '
        Me.AxMSChart16.DataSource = Nothing
        Me.AxMSChart16.Location = New System.Drawing.Point(283, 347)
        Me.AxMSChart16.Name = "AxMSChart16"
        Me.AxMSChart16.OcxState = CType(resources.GetObject("AxMSChart16.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart16.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart16.TabIndex = 9
        '
        'AxMSChart17
        '
        Me.AxMSChart17.DataSource = Nothing
        Me.AxMSChart17.Location = New System.Drawing.Point(569, 344)
        Me.AxMSChart17.Name = "AxMSChart17"
        Me.AxMSChart17.OcxState = CType(resources.GetObject("AxMSChart17.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart17.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart17.TabIndex = 10
        '
        'AxMSChart18
        '
        Me.AxMSChart18.DataSource = Nothing
        Me.AxMSChart18.Location = New System.Drawing.Point(858, 344)
        Me.AxMSChart18.Name = "AxMSChart18"
        Me.AxMSChart18.OcxState = CType(resources.GetObject("AxMSChart18.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart18.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart18.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(658, 178)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(157, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "#03 IAT Intake Air Temperature"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(368, 178)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "#02 ECT Engine Coolant Temperature"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(91, 178)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(154, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "#01 MAP Manifold Air Pressure"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(945, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "#04 VBAT Battery voltage"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(368, 344)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(164, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "#06 RPM Revolutions per minute"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(91, 340)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(143, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "#05 Lambda  Oxygen sensor"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(945, 344)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(115, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "#13 Detonation sensor"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(70, 510)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "#15 Detonation correction"
        '
        'AxMSChart30
        '
        Me.AxMSChart30.DataSource = Nothing
        Me.AxMSChart30.Location = New System.Drawing.Point(2, 510)
        Me.AxMSChart30.Name = "AxMSChart30"
        Me.AxMSChart30.OcxState = CType(resources.GetObject("AxMSChart30.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart30.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart30.TabIndex = 20
        '
        'AxMSChart31
        '
        Me.AxMSChart31.DataSource = Nothing
        Me.AxMSChart31.Location = New System.Drawing.Point(283, 510)
        Me.AxMSChart31.Name = "AxMSChart31"
        Me.AxMSChart31.OcxState = CType(resources.GetObject("AxMSChart31.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart31.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart31.TabIndex = 21
        '
        'AxMSChart35
        '
        Me.AxMSChart35.DataSource = Nothing
        Me.AxMSChart35.Location = New System.Drawing.Point(569, 510)
        Me.AxMSChart35.Name = "AxMSChart35"
        Me.AxMSChart35.OcxState = CType(resources.GetObject("AxMSChart35.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart35.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart35.TabIndex = 22
        '
        'AxMSChart51
        '
        Me.AxMSChart51.DataSource = Nothing
        Me.AxMSChart51.Location = New System.Drawing.Point(858, 510)
        Me.AxMSChart51.Name = "AxMSChart51"
        Me.AxMSChart51.OcxState = CType(resources.GetObject("AxMSChart51.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMSChart51.Size = New System.Drawing.Size(299, 179)
        Me.AxMSChart51.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(368, 510)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "#16 Atmospheric pressure"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(658, 510)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 13)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "#17 Throttle position"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(945, 510)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 13)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "#18 Vehicle speed"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(658, 344)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 13)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "#12 Regulation Ralenti"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(91, 510)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(122, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "#15 Correction advance"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(91, 676)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(109, 13)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "#30 Adaption running"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(368, 676)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 13)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "#31 Adaption ralenti"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(653, 676)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(109, 13)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "#35 Adaption fuel mix"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(945, 676)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 13)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "#50 Injection duration"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(48, 175)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(37, 20)
        Me.TextBox1.TabIndex = 33
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(328, 175)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(34, 20)
        Me.TextBox2.TabIndex = 34
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(618, 175)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(34, 20)
        Me.TextBox3.TabIndex = 35
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(905, 175)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(34, 20)
        Me.TextBox4.TabIndex = 36
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(48, 340)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(37, 20)
        Me.TextBox5.TabIndex = 37
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(328, 340)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(37, 20)
        Me.TextBox6.TabIndex = 38
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(618, 340)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(37, 20)
        Me.TextBox12.TabIndex = 39
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(905, 341)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(37, 20)
        Me.TextBox13.TabIndex = 40
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(48, 506)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(37, 20)
        Me.TextBox15.TabIndex = 41
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(328, 506)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(37, 20)
        Me.TextBox16.TabIndex = 42
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(618, 507)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(37, 20)
        Me.TextBox17.TabIndex = 43
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(905, 506)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(37, 20)
        Me.TextBox18.TabIndex = 44
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(48, 669)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(37, 20)
        Me.TextBox30.TabIndex = 45
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(325, 669)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(37, 20)
        Me.TextBox31.TabIndex = 46
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(615, 669)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(37, 20)
        Me.TextBox35.TabIndex = 47
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(902, 669)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(37, 20)
        Me.TextBox50.TabIndex = 48
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(1149, 703)
        Me.Controls.Add(Me.TextBox50)
        Me.Controls.Add(Me.TextBox35)
        Me.Controls.Add(Me.TextBox31)
        Me.Controls.Add(Me.TextBox30)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.AxMSChart51)
        Me.Controls.Add(Me.AxMSChart35)
        Me.Controls.Add(Me.AxMSChart31)
        Me.Controls.Add(Me.AxMSChart30)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AxMSChart18)
        Me.Controls.Add(Me.AxMSChart17)
        Me.Controls.Add(Me.AxMSChart16)
        Me.Controls.Add(Me.AxMSChart15)
        Me.Controls.Add(Me.AxMSChart13)
        Me.Controls.Add(Me.AxMSChart12)
        Me.Controls.Add(Me.AxMSChart6)
        Me.Controls.Add(Me.AxMSChart5)
        Me.Controls.Add(Me.AxMSChart4)
        Me.Controls.Add(Me.AxMSChart3)
        Me.Controls.Add(Me.AxMSChart2)
        Me.Controls.Add(Me.AxMSChart1)
        Me.Name = "Form5"
        Me.Text = "Diagrams"
        CType(Me.AxMSChart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart51, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AxMSChart1 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSChart2 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSChart3 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSChart4 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSChart5 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSChart6 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSChart12 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSChart13 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSChart15 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSChart16 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSChart17 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSChart18 As AxMSChart20Lib.AxMSChart
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents AxMSChart30 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSChart31 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSChart35 As AxMSChart20Lib.AxMSChart
    Friend WithEvents AxMSChart51 As AxMSChart20Lib.AxMSChart
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
End Class
