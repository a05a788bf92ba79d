Partial Class frmSim
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSim))
        Me.cmbAL = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFreq = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtEps_10 = New System.Windows.Forms.TextBox
        Me.txtEps_9 = New System.Windows.Forms.TextBox
        Me.txtEps_8 = New System.Windows.Forms.TextBox
        Me.txtEps_7 = New System.Windows.Forms.TextBox
        Me.txtEps_1 = New System.Windows.Forms.TextBox
        Me.txtEps_6 = New System.Windows.Forms.TextBox
        Me.txtEps_5 = New System.Windows.Forms.TextBox
        Me.txtEps_4 = New System.Windows.Forms.TextBox
        Me.txtEps_3 = New System.Windows.Forms.TextBox
        Me.txtEps_2 = New System.Windows.Forms.TextBox
        Me.txtDelta_1 = New System.Windows.Forms.TextBox
        Me.txtDelta_6 = New System.Windows.Forms.TextBox
        Me.txtDelta_5 = New System.Windows.Forms.TextBox
        Me.txtDelta_4 = New System.Windows.Forms.TextBox
        Me.txtDelta_3 = New System.Windows.Forms.TextBox
        Me.txtDelta_2 = New System.Windows.Forms.TextBox
        Me.txtDelta_9 = New System.Windows.Forms.TextBox
        Me.txtDelta_8 = New System.Windows.Forms.TextBox
        Me.txtDelta_7 = New System.Windows.Forms.TextBox
        Me.txtDelta_10 = New System.Windows.Forms.TextBox
        Me.txtDepth_7 = New System.Windows.Forms.TextBox
        Me.txtDepth_6 = New System.Windows.Forms.TextBox
        Me.txtDepth_5 = New System.Windows.Forms.TextBox
        Me.txtDepth_4 = New System.Windows.Forms.TextBox
        Me.txtDepth_3 = New System.Windows.Forms.TextBox
        Me.txtDepth_2 = New System.Windows.Forms.TextBox
        Me.txtDepth_1 = New System.Windows.Forms.TextBox
        Me.txtDepth_8 = New System.Windows.Forms.TextBox
        Me.txtDepth_9 = New System.Windows.Forms.TextBox
        Me.txtDepth_10 = New System.Windows.Forms.TextBox
        Me.lblN = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.AxFFTX1 = New AxMathLibX.AxFFTX
        Me.cmbN_am = New System.Windows.Forms.ComboBox
        Me.txtEps_0 = New System.Windows.Forms.TextBox
        Me.txtDelta_0 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtDepth_0 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.lblStime = New System.Windows.Forms.Label
        Me.lblEtime = New System.Windows.Forms.Label
        Me.lblMtime = New System.Windows.Forms.Label
        Me.lblZeroTime = New System.Windows.Forms.Label
        Me.lblMinTime = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblTime_1 = New System.Windows.Forms.Label
        Me.lblTime_2 = New System.Windows.Forms.Label
        Me.lblTime_3 = New System.Windows.Forms.Label
        Me.lblTime_4 = New System.Windows.Forms.Label
        Me.rbSM = New System.Windows.Forms.RadioButton
        Me.rbTan = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SimulateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.One = New System.Windows.Forms.ToolStripMenuItem
        Me.One2 = New System.Windows.Forms.ToolStripMenuItem
        Me.One3 = New System.Windows.Forms.ToolStripMenuItem
        Me.One4 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DielectricsOfCommonMaterialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Xsc = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.FFT = New System.Windows.Forms.ToolStripStatusLabel
        Me.Time = New System.Windows.Forms.ToolStripStatusLabel
        Me.OPD = New System.Windows.Forms.OpenFileDialog
        Me.lblFr1 = New System.Windows.Forms.Label
        Me.lblFr2 = New System.Windows.Forms.Label
        Me.lblFr3 = New System.Windows.Forms.Label
        Me.lblFr4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblY4 = New System.Windows.Forms.Label
        Me.lblY3 = New System.Windows.Forms.Label
        Me.lblY2 = New System.Windows.Forms.Label
        Me.lblY1 = New System.Windows.Forms.Label
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.lblT_1 = New System.Windows.Forms.Label
        Me.lblT_2 = New System.Windows.Forms.Label
        Me.lblT_3 = New System.Windows.Forms.Label
        Me.lblT_4 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblPM = New System.Windows.Forms.Label
        Me.lblPMin = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.picTime_B = New System.Windows.Forms.PictureBox
        Me.picFFT = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.picTan = New System.Windows.Forms.PictureBox
        Me.lblAlfa = New System.Windows.Forms.Label
        Me.picSigma = New System.Windows.Forms.PictureBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.ListBox2 = New System.Windows.Forms.ListBox
        CType(Me.AxFFTX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTime_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFFT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSigma, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbAL
        '
        Me.cmbAL.FormattingEnabled = True
        Me.cmbAL.Items.AddRange(New Object() {"2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbAL.Location = New System.Drawing.Point(27, 52)
        Me.cmbAL.Name = "cmbAL"
        Me.cmbAL.Size = New System.Drawing.Size(86, 21)
        Me.cmbAL.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Amount of layers:"
        '
        'txtFreq
        '
        Me.txtFreq.Location = New System.Drawing.Point(125, 52)
        Me.txtFreq.MaxLength = 10
        Me.txtFreq.Name = "txtFreq"
        Me.txtFreq.Size = New System.Drawing.Size(87, 20)
        Me.txtFreq.TabIndex = 2
        Me.txtFreq.Text = "750"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(121, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Frequency (MHz) "
        '
        'txtEps_10
        '
        Me.txtEps_10.Location = New System.Drawing.Point(27, 380)
        Me.txtEps_10.Name = "txtEps_10"
        Me.txtEps_10.Size = New System.Drawing.Size(86, 20)
        Me.txtEps_10.TabIndex = 12
        Me.txtEps_10.Text = "5"
        '
        'txtEps_9
        '
        Me.txtEps_9.Location = New System.Drawing.Point(27, 354)
        Me.txtEps_9.Name = "txtEps_9"
        Me.txtEps_9.Size = New System.Drawing.Size(86, 20)
        Me.txtEps_9.TabIndex = 11
        Me.txtEps_9.Text = "5"
        '
        'txtEps_8
        '
        Me.txtEps_8.Location = New System.Drawing.Point(27, 328)
        Me.txtEps_8.Name = "txtEps_8"
        Me.txtEps_8.Size = New System.Drawing.Size(86, 20)
        Me.txtEps_8.TabIndex = 10
        Me.txtEps_8.Text = "3"
        '
        'txtEps_7
        '
        Me.txtEps_7.Location = New System.Drawing.Point(27, 302)
        Me.txtEps_7.Name = "txtEps_7"
        Me.txtEps_7.Size = New System.Drawing.Size(86, 20)
        Me.txtEps_7.TabIndex = 9
        Me.txtEps_7.Text = "3"
        '
        'txtEps_1
        '
        Me.txtEps_1.Location = New System.Drawing.Point(27, 146)
        Me.txtEps_1.Name = "txtEps_1"
        Me.txtEps_1.Size = New System.Drawing.Size(86, 20)
        Me.txtEps_1.TabIndex = 3
        Me.txtEps_1.Text = "3"
        '
        'txtEps_6
        '
        Me.txtEps_6.Location = New System.Drawing.Point(27, 276)
        Me.txtEps_6.Name = "txtEps_6"
        Me.txtEps_6.Size = New System.Drawing.Size(86, 20)
        Me.txtEps_6.TabIndex = 8
        Me.txtEps_6.Text = "5"
        '
        'txtEps_5
        '
        Me.txtEps_5.Location = New System.Drawing.Point(27, 250)
        Me.txtEps_5.Name = "txtEps_5"
        Me.txtEps_5.Size = New System.Drawing.Size(86, 20)
        Me.txtEps_5.TabIndex = 7
        Me.txtEps_5.Text = "6"
        '
        'txtEps_4
        '
        Me.txtEps_4.Location = New System.Drawing.Point(27, 224)
        Me.txtEps_4.Name = "txtEps_4"
        Me.txtEps_4.Size = New System.Drawing.Size(86, 20)
        Me.txtEps_4.TabIndex = 6
        Me.txtEps_4.Text = "9"
        '
        'txtEps_3
        '
        Me.txtEps_3.Location = New System.Drawing.Point(27, 198)
        Me.txtEps_3.Name = "txtEps_3"
        Me.txtEps_3.Size = New System.Drawing.Size(86, 20)
        Me.txtEps_3.TabIndex = 5
        Me.txtEps_3.Text = "3"
        '
        'txtEps_2
        '
        Me.txtEps_2.Location = New System.Drawing.Point(27, 172)
        Me.txtEps_2.Name = "txtEps_2"
        Me.txtEps_2.Size = New System.Drawing.Size(86, 20)
        Me.txtEps_2.TabIndex = 4
        Me.txtEps_2.Tag = "4"
        Me.txtEps_2.Text = "4"
        '
        'txtDelta_1
        '
        Me.txtDelta_1.Location = New System.Drawing.Point(119, 146)
        Me.txtDelta_1.Name = "txtDelta_1"
        Me.txtDelta_1.Size = New System.Drawing.Size(88, 20)
        Me.txtDelta_1.TabIndex = 13
        Me.txtDelta_1.Text = "0.0100013"
        '
        'txtDelta_6
        '
        Me.txtDelta_6.Location = New System.Drawing.Point(119, 276)
        Me.txtDelta_6.Name = "txtDelta_6"
        Me.txtDelta_6.Size = New System.Drawing.Size(88, 20)
        Me.txtDelta_6.TabIndex = 18
        Me.txtDelta_6.Text = "3"
        '
        'txtDelta_5
        '
        Me.txtDelta_5.Location = New System.Drawing.Point(119, 250)
        Me.txtDelta_5.Name = "txtDelta_5"
        Me.txtDelta_5.Size = New System.Drawing.Size(88, 20)
        Me.txtDelta_5.TabIndex = 17
        Me.txtDelta_5.Text = "0.01"
        '
        'txtDelta_4
        '
        Me.txtDelta_4.Location = New System.Drawing.Point(119, 224)
        Me.txtDelta_4.Name = "txtDelta_4"
        Me.txtDelta_4.Size = New System.Drawing.Size(88, 20)
        Me.txtDelta_4.TabIndex = 16
        Me.txtDelta_4.Text = "0.010014"
        '
        'txtDelta_3
        '
        Me.txtDelta_3.Location = New System.Drawing.Point(119, 198)
        Me.txtDelta_3.Name = "txtDelta_3"
        Me.txtDelta_3.Size = New System.Drawing.Size(88, 20)
        Me.txtDelta_3.TabIndex = 15
        Me.txtDelta_3.Text = "0.010014"
        '
        'txtDelta_2
        '
        Me.txtDelta_2.Location = New System.Drawing.Point(119, 172)
        Me.txtDelta_2.Name = "txtDelta_2"
        Me.txtDelta_2.Size = New System.Drawing.Size(88, 20)
        Me.txtDelta_2.TabIndex = 14
        Me.txtDelta_2.Text = "0.0100013"
        '
        'txtDelta_9
        '
        Me.txtDelta_9.Location = New System.Drawing.Point(119, 354)
        Me.txtDelta_9.Name = "txtDelta_9"
        Me.txtDelta_9.Size = New System.Drawing.Size(88, 20)
        Me.txtDelta_9.TabIndex = 21
        Me.txtDelta_9.Text = "0.0001"
        '
        'txtDelta_8
        '
        Me.txtDelta_8.Location = New System.Drawing.Point(119, 328)
        Me.txtDelta_8.Name = "txtDelta_8"
        Me.txtDelta_8.Size = New System.Drawing.Size(88, 20)
        Me.txtDelta_8.TabIndex = 20
        Me.txtDelta_8.Text = "0.0001"
        '
        'txtDelta_7
        '
        Me.txtDelta_7.Location = New System.Drawing.Point(119, 302)
        Me.txtDelta_7.Name = "txtDelta_7"
        Me.txtDelta_7.Size = New System.Drawing.Size(88, 20)
        Me.txtDelta_7.TabIndex = 19
        Me.txtDelta_7.Text = "0.0001"
        '
        'txtDelta_10
        '
        Me.txtDelta_10.Location = New System.Drawing.Point(119, 380)
        Me.txtDelta_10.Name = "txtDelta_10"
        Me.txtDelta_10.Size = New System.Drawing.Size(88, 20)
        Me.txtDelta_10.TabIndex = 21
        Me.txtDelta_10.Text = "0.0001"
        '
        'txtDepth_7
        '
        Me.txtDepth_7.Location = New System.Drawing.Point(213, 302)
        Me.txtDepth_7.Name = "txtDepth_7"
        Me.txtDepth_7.Size = New System.Drawing.Size(88, 20)
        Me.txtDepth_7.TabIndex = 28
        Me.txtDepth_7.Text = "0.3"
        '
        'txtDepth_6
        '
        Me.txtDepth_6.Location = New System.Drawing.Point(213, 276)
        Me.txtDepth_6.Name = "txtDepth_6"
        Me.txtDepth_6.Size = New System.Drawing.Size(88, 20)
        Me.txtDepth_6.TabIndex = 27
        Me.txtDepth_6.Text = "0.3"
        '
        'txtDepth_5
        '
        Me.txtDepth_5.Location = New System.Drawing.Point(213, 250)
        Me.txtDepth_5.Name = "txtDepth_5"
        Me.txtDepth_5.Size = New System.Drawing.Size(88, 20)
        Me.txtDepth_5.TabIndex = 26
        Me.txtDepth_5.Text = "0.3"
        '
        'txtDepth_4
        '
        Me.txtDepth_4.Location = New System.Drawing.Point(213, 224)
        Me.txtDepth_4.Name = "txtDepth_4"
        Me.txtDepth_4.Size = New System.Drawing.Size(88, 20)
        Me.txtDepth_4.TabIndex = 25
        Me.txtDepth_4.Text = "1.5"
        '
        'txtDepth_3
        '
        Me.txtDepth_3.Location = New System.Drawing.Point(213, 198)
        Me.txtDepth_3.Name = "txtDepth_3"
        Me.txtDepth_3.Size = New System.Drawing.Size(88, 20)
        Me.txtDepth_3.TabIndex = 24
        Me.txtDepth_3.Text = "1.5"
        '
        'txtDepth_2
        '
        Me.txtDepth_2.Location = New System.Drawing.Point(213, 172)
        Me.txtDepth_2.Name = "txtDepth_2"
        Me.txtDepth_2.Size = New System.Drawing.Size(88, 20)
        Me.txtDepth_2.TabIndex = 23
        Me.txtDepth_2.Text = "0.5"
        '
        'txtDepth_1
        '
        Me.txtDepth_1.Location = New System.Drawing.Point(213, 146)
        Me.txtDepth_1.Name = "txtDepth_1"
        Me.txtDepth_1.Size = New System.Drawing.Size(88, 20)
        Me.txtDepth_1.TabIndex = 22
        Me.txtDepth_1.Text = "0.5"
        '
        'txtDepth_8
        '
        Me.txtDepth_8.Location = New System.Drawing.Point(213, 328)
        Me.txtDepth_8.Name = "txtDepth_8"
        Me.txtDepth_8.Size = New System.Drawing.Size(88, 20)
        Me.txtDepth_8.TabIndex = 29
        Me.txtDepth_8.Text = "0.3"
        '
        'txtDepth_9
        '
        Me.txtDepth_9.Location = New System.Drawing.Point(213, 354)
        Me.txtDepth_9.Name = "txtDepth_9"
        Me.txtDepth_9.Size = New System.Drawing.Size(88, 20)
        Me.txtDepth_9.TabIndex = 30
        Me.txtDepth_9.Text = "0.3"
        '
        'txtDepth_10
        '
        Me.txtDepth_10.Location = New System.Drawing.Point(213, 380)
        Me.txtDepth_10.Name = "txtDepth_10"
        Me.txtDepth_10.Size = New System.Drawing.Size(88, 20)
        Me.txtDepth_10.TabIndex = 31
        Me.txtDepth_10.Text = "0.3"
        '
        'lblN
        '
        Me.lblN.AutoSize = True
        Me.lblN.BackColor = System.Drawing.SystemColors.Control
        Me.lblN.Location = New System.Drawing.Point(10, 149)
        Me.lblN.Name = "lblN"
        Me.lblN.Size = New System.Drawing.Size(13, 13)
        Me.lblN.TabIndex = 68
        Me.lblN.Text = "1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Location = New System.Drawing.Point(8, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Location = New System.Drawing.Point(8, 201)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "3"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Location = New System.Drawing.Point(8, 227)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 71
        Me.Label6.Text = "4"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Location = New System.Drawing.Point(8, 253)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 72
        Me.Label7.Text = "5"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Location = New System.Drawing.Point(8, 279)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = "6"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Location = New System.Drawing.Point(8, 305)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 74
        Me.Label9.Text = "7"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Location = New System.Drawing.Point(8, 326)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "8"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Location = New System.Drawing.Point(8, 354)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 13)
        Me.Label11.TabIndex = 76
        Me.Label11.Text = "9"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Location = New System.Drawing.Point(4, 383)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 13)
        Me.Label12.TabIndex = 77
        Me.Label12.Text = "10"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(13, 124)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(25, 13)
        Me.Label15.TabIndex = 81
        Me.Label15.Text = "AIR"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(665, 83)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(118, 13)
        Me.LinkLabel1.TabIndex = 85
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.radarvendor.example"
        '
        'AxFFTX1
        '
        Me.AxFFTX1.Enabled = True
        Me.AxFFTX1.Location = New System.Drawing.Point(-6, 864)
        Me.AxFFTX1.Name = "AxFFTX1"
        Me.AxFFTX1.OcxState = CType(resources.GetObject("AxFFTX1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFFTX1.Size = New System.Drawing.Size(44, 33)
        Me.AxFFTX1.TabIndex = 86
        '
        'cmbN_am
        '
        Me.cmbN_am.AutoCompleteCustomSource.AddRange(New String() {"512", "1024", "2048", "4096"})
        Me.cmbN_am.FormattingEnabled = True
        Me.cmbN_am.Items.AddRange(New Object() {"512", "1024", "2048", "4096", "8192"})
        Me.cmbN_am.Location = New System.Drawing.Point(775, 62)
        Me.cmbN_am.Name = "cmbN_am"
        Me.cmbN_am.Size = New System.Drawing.Size(24, 21)
        Me.cmbN_am.TabIndex = 1
        Me.cmbN_am.Visible = False
        '
        'txtEps_0
        '
        Me.txtEps_0.Location = New System.Drawing.Point(7, 864)
        Me.txtEps_0.Name = "txtEps_0"
        Me.txtEps_0.Size = New System.Drawing.Size(52, 20)
        Me.txtEps_0.TabIndex = 88
        Me.txtEps_0.TabStop = False
        Me.txtEps_0.Text = "1"
        Me.txtEps_0.Visible = False
        '
        'txtDelta_0
        '
        Me.txtDelta_0.Location = New System.Drawing.Point(106, 891)
        Me.txtDelta_0.Name = "txtDelta_0"
        Me.txtDelta_0.Size = New System.Drawing.Size(57, 20)
        Me.txtDelta_0.TabIndex = 89
        Me.txtDelta_0.TabStop = False
        Me.txtDelta_0.Text = "0"
        Me.txtDelta_0.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(531, 720)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(123, 31)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Simulate"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtDepth_0
        '
        Me.txtDepth_0.Location = New System.Drawing.Point(56, 882)
        Me.txtDepth_0.Name = "txtDepth_0"
        Me.txtDepth_0.Size = New System.Drawing.Size(74, 20)
        Me.txtDepth_0.TabIndex = 93
        Me.txtDepth_0.TabStop = False
        Me.txtDepth_0.Text = "0"
        Me.txtDepth_0.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(660, 720)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(123, 31)
        Me.Button2.TabIndex = 33
        Me.Button2.Text = "Exit"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lblStime
        '
        Me.lblStime.AutoSize = True
        Me.lblStime.BackColor = System.Drawing.Color.White
        Me.lblStime.Location = New System.Drawing.Point(80, 720)
        Me.lblStime.Name = "lblStime"
        Me.lblStime.Size = New System.Drawing.Size(0, 13)
        Me.lblStime.TabIndex = 110
        '
        'lblEtime
        '
        Me.lblEtime.AutoSize = True
        Me.lblEtime.BackColor = System.Drawing.Color.White
        Me.lblEtime.Location = New System.Drawing.Point(724, 676)
        Me.lblEtime.Name = "lblEtime"
        Me.lblEtime.Size = New System.Drawing.Size(13, 13)
        Me.lblEtime.TabIndex = 111
        Me.lblEtime.Text = "0"
        '
        'lblMtime
        '
        Me.lblMtime.AutoSize = True
        Me.lblMtime.BackColor = System.Drawing.Color.White
        Me.lblMtime.Location = New System.Drawing.Point(67, 431)
        Me.lblMtime.Name = "lblMtime"
        Me.lblMtime.Size = New System.Drawing.Size(13, 13)
        Me.lblMtime.TabIndex = 112
        Me.lblMtime.Text = "0"
        '
        'lblZeroTime
        '
        Me.lblZeroTime.AutoSize = True
        Me.lblZeroTime.BackColor = System.Drawing.Color.White
        Me.lblZeroTime.Location = New System.Drawing.Point(64, 550)
        Me.lblZeroTime.Name = "lblZeroTime"
        Me.lblZeroTime.Size = New System.Drawing.Size(13, 13)
        Me.lblZeroTime.TabIndex = 113
        Me.lblZeroTime.Text = "0"
        '
        'lblMinTime
        '
        Me.lblMinTime.AutoSize = True
        Me.lblMinTime.BackColor = System.Drawing.Color.White
        Me.lblMinTime.Location = New System.Drawing.Point(64, 660)
        Me.lblMinTime.Name = "lblMinTime"
        Me.lblMinTime.Size = New System.Drawing.Size(13, 13)
        Me.lblMinTime.TabIndex = 114
        Me.lblMinTime.Text = "0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(401, 698)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(52, 13)
        Me.Label16.TabIndex = 115
        Me.Label16.Text = "Time (nS)"
        '
        'lblTime_1
        '
        Me.lblTime_1.AutoSize = True
        Me.lblTime_1.BackColor = System.Drawing.Color.White
        Me.lblTime_1.Location = New System.Drawing.Point(80, 676)
        Me.lblTime_1.Name = "lblTime_1"
        Me.lblTime_1.Size = New System.Drawing.Size(13, 13)
        Me.lblTime_1.TabIndex = 116
        Me.lblTime_1.Text = "0"
        '
        'lblTime_2
        '
        Me.lblTime_2.AutoSize = True
        Me.lblTime_2.BackColor = System.Drawing.Color.White
        Me.lblTime_2.Location = New System.Drawing.Point(222, 676)
        Me.lblTime_2.Name = "lblTime_2"
        Me.lblTime_2.Size = New System.Drawing.Size(13, 13)
        Me.lblTime_2.TabIndex = 117
        Me.lblTime_2.Text = "0"
        '
        'lblTime_3
        '
        Me.lblTime_3.AutoSize = True
        Me.lblTime_3.BackColor = System.Drawing.Color.White
        Me.lblTime_3.Location = New System.Drawing.Point(416, 676)
        Me.lblTime_3.Name = "lblTime_3"
        Me.lblTime_3.Size = New System.Drawing.Size(13, 13)
        Me.lblTime_3.TabIndex = 118
        Me.lblTime_3.Text = "0"
        '
        'lblTime_4
        '
        Me.lblTime_4.AutoSize = True
        Me.lblTime_4.BackColor = System.Drawing.Color.White
        Me.lblTime_4.Location = New System.Drawing.Point(596, 676)
        Me.lblTime_4.Name = "lblTime_4"
        Me.lblTime_4.Size = New System.Drawing.Size(13, 13)
        Me.lblTime_4.TabIndex = 119
        Me.lblTime_4.Text = "0"
        '
        'rbSM
        '
        Me.rbSM.AutoSize = True
        Me.rbSM.Location = New System.Drawing.Point(8, 3)
        Me.rbSM.Name = "rbSM"
        Me.rbSM.Size = New System.Drawing.Size(83, 17)
        Me.rbSM.TabIndex = 0
        Me.rbSM.TabStop = True
        Me.rbSM.Text = "Conductivity"
        Me.rbSM.UseVisualStyleBackColor = True
        '
        'rbTan
        '
        Me.rbTan.AutoSize = True
        Me.rbTan.Location = New System.Drawing.Point(104, 3)
        Me.rbTan.Name = "rbTan"
        Me.rbTan.Size = New System.Drawing.Size(86, 17)
        Me.rbTan.TabIndex = 1
        Me.rbTan.TabStop = True
        Me.rbTan.Text = "Loss tangent"
        Me.rbTan.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbTan)
        Me.Panel1.Controls.Add(Me.rbSM)
        Me.Panel1.Location = New System.Drawing.Point(20, 75)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(208, 25)
        Me.Panel1.TabIndex = 122
        Me.Panel1.TabStop = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ViewToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(799, 24)
        Me.MenuStrip1.TabIndex = 125
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SimulateToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.OpenToolStripMenuItem.Text = "Open "
        '
        'SimulateToolStripMenuItem
        '
        Me.SimulateToolStripMenuItem.Name = "SimulateToolStripMenuItem"
        Me.SimulateToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.SimulateToolStripMenuItem.Text = "Simulate"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.One, Me.One2, Me.One3, Me.One4})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'One
        '
        Me.One.Name = "One"
        Me.One.Size = New System.Drawing.Size(101, 22)
        Me.One.Text = "1:1"
        '
        'One2
        '
        Me.One2.Name = "One2"
        Me.One2.Size = New System.Drawing.Size(101, 22)
        Me.One2.Text = "1:2"
        '
        'One3
        '
        Me.One3.Name = "One3"
        Me.One3.Size = New System.Drawing.Size(101, 22)
        Me.One3.Text = "1:3"
        '
        'One4
        '
        Me.One4.Name = "One4"
        Me.One4.Size = New System.Drawing.Size(101, 22)
        Me.One4.Text = "1:4"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.AboutToolStripMenuItem, Me.DielectricsOfCommonMaterialToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(231, 22)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'DielectricsOfCommonMaterialToolStripMenuItem
        '
        Me.DielectricsOfCommonMaterialToolStripMenuItem.Name = "DielectricsOfCommonMaterialToolStripMenuItem"
        Me.DielectricsOfCommonMaterialToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.DielectricsOfCommonMaterialToolStripMenuItem.Text = "Dielectrics of Common Material"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Xsc, Me.ToolStripStatusLabel1, Me.FFT, Me.Time})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 746)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(799, 22)
        Me.StatusStrip1.TabIndex = 126
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Xsc
        '
        Me.Xsc.Name = "Xsc"
        Me.Xsc.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'FFT
        '
        Me.FFT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FFT.Image = CType(resources.GetObject("FFT.Image"), System.Drawing.Image)
        Me.FFT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FFT.Name = "FFT"
        Me.FFT.Size = New System.Drawing.Size(0, 17)
        '
        'Time
        '
        Me.Time.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Time.Name = "Time"
        Me.Time.Size = New System.Drawing.Size(0, 17)
        '
        'OPD
        '
        Me.OPD.FileName = "OpenFileDialog1"
        '
        'lblFr1
        '
        Me.lblFr1.AutoSize = True
        Me.lblFr1.BackColor = System.Drawing.Color.White
        Me.lblFr1.Location = New System.Drawing.Point(423, 377)
        Me.lblFr1.Name = "lblFr1"
        Me.lblFr1.Size = New System.Drawing.Size(13, 13)
        Me.lblFr1.TabIndex = 129
        Me.lblFr1.Text = "0"
        '
        'lblFr2
        '
        Me.lblFr2.AutoSize = True
        Me.lblFr2.BackColor = System.Drawing.Color.White
        Me.lblFr2.Location = New System.Drawing.Point(485, 377)
        Me.lblFr2.Name = "lblFr2"
        Me.lblFr2.Size = New System.Drawing.Size(13, 13)
        Me.lblFr2.TabIndex = 130
        Me.lblFr2.Text = "0"
        '
        'lblFr3
        '
        Me.lblFr3.AutoSize = True
        Me.lblFr3.BackColor = System.Drawing.Color.White
        Me.lblFr3.Location = New System.Drawing.Point(554, 377)
        Me.lblFr3.Name = "lblFr3"
        Me.lblFr3.Size = New System.Drawing.Size(13, 13)
        Me.lblFr3.TabIndex = 131
        Me.lblFr3.Text = "0"
        '
        'lblFr4
        '
        Me.lblFr4.AutoSize = True
        Me.lblFr4.BackColor = System.Drawing.Color.White
        Me.lblFr4.Location = New System.Drawing.Point(643, 377)
        Me.lblFr4.Name = "lblFr4"
        Me.lblFr4.Size = New System.Drawing.Size(13, 13)
        Me.lblFr4.TabIndex = 132
        Me.lblFr4.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(596, 391)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 133
        Me.Label3.Text = "MHz"
        '
        'lblY4
        '
        Me.lblY4.AutoSize = True
        Me.lblY4.BackColor = System.Drawing.Color.White
        Me.lblY4.Location = New System.Drawing.Point(398, 305)
        Me.lblY4.Name = "lblY4"
        Me.lblY4.Size = New System.Drawing.Size(28, 13)
        Me.lblY4.TabIndex = 134
        Me.lblY4.Text = "0.25"
        '
        'lblY3
        '
        Me.lblY3.AutoSize = True
        Me.lblY3.BackColor = System.Drawing.Color.White
        Me.lblY3.Location = New System.Drawing.Point(404, 250)
        Me.lblY3.Name = "lblY3"
        Me.lblY3.Size = New System.Drawing.Size(22, 13)
        Me.lblY3.TabIndex = 135
        Me.lblY3.Text = "0.5"
        '
        'lblY2
        '
        Me.lblY2.AutoSize = True
        Me.lblY2.BackColor = System.Drawing.Color.White
        Me.lblY2.Location = New System.Drawing.Point(398, 198)
        Me.lblY2.Name = "lblY2"
        Me.lblY2.Size = New System.Drawing.Size(28, 13)
        Me.lblY2.TabIndex = 136
        Me.lblY2.Text = "0.75"
        '
        'lblY1
        '
        Me.lblY1.AutoSize = True
        Me.lblY1.BackColor = System.Drawing.Color.White
        Me.lblY1.Location = New System.Drawing.Point(407, 124)
        Me.lblY1.Name = "lblY1"
        Me.lblY1.Size = New System.Drawing.Size(13, 13)
        Me.lblY1.TabIndex = 137
        Me.lblY1.Text = "1"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'lblT_1
        '
        Me.lblT_1.AutoSize = True
        Me.lblT_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT_1.Location = New System.Drawing.Point(159, 960)
        Me.lblT_1.Name = "lblT_1"
        Me.lblT_1.Size = New System.Drawing.Size(66, 20)
        Me.lblT_1.TabIndex = 138
        Me.lblT_1.Text = "Label18"
        Me.lblT_1.Visible = False
        '
        'lblT_2
        '
        Me.lblT_2.AutoSize = True
        Me.lblT_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT_2.Location = New System.Drawing.Point(177, 960)
        Me.lblT_2.Name = "lblT_2"
        Me.lblT_2.Size = New System.Drawing.Size(66, 20)
        Me.lblT_2.TabIndex = 139
        Me.lblT_2.Text = "Label18"
        Me.lblT_2.Visible = False
        '
        'lblT_3
        '
        Me.lblT_3.AutoSize = True
        Me.lblT_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT_3.Location = New System.Drawing.Point(166, 960)
        Me.lblT_3.Name = "lblT_3"
        Me.lblT_3.Size = New System.Drawing.Size(66, 20)
        Me.lblT_3.TabIndex = 140
        Me.lblT_3.Text = "Label18"
        Me.lblT_3.Visible = False
        '
        'lblT_4
        '
        Me.lblT_4.AutoSize = True
        Me.lblT_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT_4.Location = New System.Drawing.Point(159, 962)
        Me.lblT_4.Name = "lblT_4"
        Me.lblT_4.Size = New System.Drawing.Size(66, 20)
        Me.lblT_4.TabIndex = 141
        Me.lblT_4.Text = "Label18"
        Me.lblT_4.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(160, 962)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 18)
        Me.Label18.TabIndex = 142
        Me.Label18.Text = "Time(nS)"
        Me.Label18.Visible = False
        '
        'lblPM
        '
        Me.lblPM.AutoSize = True
        Me.lblPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPM.Location = New System.Drawing.Point(282, 944)
        Me.lblPM.Name = "lblPM"
        Me.lblPM.Size = New System.Drawing.Size(47, 20)
        Me.lblPM.TabIndex = 143
        Me.lblPM.Text = "lblPM"
        Me.lblPM.Visible = False
        '
        'lblPMin
        '
        Me.lblPMin.AutoSize = True
        Me.lblPMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMin.Location = New System.Drawing.Point(336, 944)
        Me.lblPMin.Name = "lblPMin"
        Me.lblPMin.Size = New System.Drawing.Size(59, 20)
        Me.lblPMin.TabIndex = 144
        Me.lblPMin.Text = "lblPMin"
        Me.lblPMin.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.epsilon_relative
        Me.PictureBox6.Location = New System.Drawing.Point(59, 100)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 148
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.InitialImage = My.Resources.Resources.gpr_layers_light
        Me.PictureBox5.Location = New System.Drawing.Point(307, 150)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(76, 254)
        Me.PictureBox5.TabIndex = 120
        Me.PictureBox5.TabStop = False
        '
        'picTime_B
        '
        Me.picTime_B.BackColor = System.Drawing.Color.White
        Me.picTime_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picTime_B.Location = New System.Drawing.Point(83, 431)
        Me.picTime_B.Name = "picTime_B"
        Me.picTime_B.Size = New System.Drawing.Size(689, 242)
        Me.picTime_B.TabIndex = 83
        Me.picTime_B.TabStop = False
        '
        'picFFT
        '
        Me.picFFT.BackColor = System.Drawing.Color.White
        Me.picFFT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFFT.Location = New System.Drawing.Point(426, 124)
        Me.picFFT.Name = "picFFT"
        Me.picFFT.Size = New System.Drawing.Size(346, 250)
        Me.picFFT.TabIndex = 95
        Me.picFFT.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PictureBox4.Image = My.Resources.Resources.gaiasim_header
        Me.PictureBox4.Location = New System.Drawing.Point(374, 32)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(410, 49)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 84
        Me.PictureBox4.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(13, 124)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(290, 13)
        Me.PictureBox1.TabIndex = 80
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Location = New System.Drawing.Point(20, 411)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(767, 303)
        Me.PictureBox2.TabIndex = 108
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Location = New System.Drawing.Point(391, 99)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(393, 306)
        Me.PictureBox3.TabIndex = 109
        Me.PictureBox3.TabStop = False
        '
        'picTan
        '
        Me.picTan.Image = My.Resources.Resources.tan_delta
        Me.picTan.Location = New System.Drawing.Point(136, 100)
        Me.picTan.Name = "picTan"
        Me.picTan.Size = New System.Drawing.Size(40, 20)
        Me.picTan.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTan.TabIndex = 149
        Me.picTan.TabStop = False
        '
        'lblAlfa
        '
        Me.lblAlfa.AutoSize = True
        Me.lblAlfa.ForeColor = System.Drawing.Color.Black
        Me.lblAlfa.Location = New System.Drawing.Point(185, 746)
        Me.lblAlfa.Name = "lblAlfa"
        Me.lblAlfa.Size = New System.Drawing.Size(50, 13)
        Me.lblAlfa.TabIndex = 124
        Me.lblAlfa.Text = "Esp-layer"
        Me.lblAlfa.Visible = False
        '
        'picSigma
        '
        Me.picSigma.Image = My.Resources.Resources.sigma
        Me.picSigma.Location = New System.Drawing.Point(146, 100)
        Me.picSigma.Name = "picSigma"
        Me.picSigma.Size = New System.Drawing.Size(18, 18)
        Me.picSigma.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSigma.TabIndex = 150
        Me.picSigma.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(202, 102)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(101, 16)
        Me.Label14.TabIndex = 151
        Me.Label14.Text = "Thickness(m)"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(347, 630)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(178, 30)
        Me.ListBox1.TabIndex = 152
        Me.ListBox1.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(557, 630)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(177, 43)
        Me.ListBox2.TabIndex = 154
        Me.ListBox2.Visible = False
        '
        'frmSim
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(799, 768)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.picSigma)
        Me.Controls.Add(Me.picTan)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.lblPMin)
        Me.Controls.Add(Me.lblPM)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblT_4)
        Me.Controls.Add(Me.lblT_3)
        Me.Controls.Add(Me.lblT_2)
        Me.Controls.Add(Me.lblT_1)
        Me.Controls.Add(Me.lblY1)
        Me.Controls.Add(Me.lblY2)
        Me.Controls.Add(Me.lblY3)
        Me.Controls.Add(Me.lblY4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblFr4)
        Me.Controls.Add(Me.lblFr3)
        Me.Controls.Add(Me.lblFr2)
        Me.Controls.Add(Me.lblFr1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblAlfa)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTime_4)
        Me.Controls.Add(Me.lblTime_3)
        Me.Controls.Add(Me.lblTime_2)
        Me.Controls.Add(Me.lblTime_1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblMinTime)
        Me.Controls.Add(Me.lblZeroTime)
        Me.Controls.Add(Me.lblMtime)
        Me.Controls.Add(Me.lblEtime)
        Me.Controls.Add(Me.lblStime)
        Me.Controls.Add(Me.picTime_B)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.picFFT)
        Me.Controls.Add(Me.txtDepth_0)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtDelta_0)
        Me.Controls.Add(Me.txtEps_0)
        Me.Controls.Add(Me.cmbN_am)
        Me.Controls.Add(Me.AxFFTX1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblN)
        Me.Controls.Add(Me.txtDepth_10)
        Me.Controls.Add(Me.txtDepth_9)
        Me.Controls.Add(Me.txtDepth_8)
        Me.Controls.Add(Me.txtDepth_7)
        Me.Controls.Add(Me.txtDepth_6)
        Me.Controls.Add(Me.txtDepth_5)
        Me.Controls.Add(Me.txtDepth_4)
        Me.Controls.Add(Me.txtDepth_3)
        Me.Controls.Add(Me.txtDepth_2)
        Me.Controls.Add(Me.txtDepth_1)
        Me.Controls.Add(Me.txtDelta_10)
        Me.Controls.Add(Me.txtDelta_9)
        Me.Controls.Add(Me.txtDelta_8)
        Me.Controls.Add(Me.txtDelta_7)
        Me.Controls.Add(Me.txtDelta_1)
        Me.Controls.Add(Me.txtDelta_6)
        Me.Controls.Add(Me.txtDelta_5)
        Me.Controls.Add(Me.txtDelta_4)
        Me.Controls.Add(Me.txtDelta_3)
        Me.Controls.Add(Me.txtDelta_2)
        Me.Controls.Add(Me.txtEps_10)
        Me.Controls.Add(Me.txtEps_9)
        Me.Controls.Add(Me.txtEps_8)
        Me.Controls.Add(Me.txtEps_7)
        Me.Controls.Add(Me.txtEps_1)
        Me.Controls.Add(Me.txtEps_6)
        Me.Controls.Add(Me.txtEps_5)
        Me.Controls.Add(Me.txtEps_4)
        Me.Controls.Add(Me.txtEps_3)
        Me.Controls.Add(Me.txtEps_2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFreq)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbAL)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(724, 640)
        Me.Name = "frmSim"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GPRSim.net"
        CType(Me.AxFFTX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTime_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFFT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSigma, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
