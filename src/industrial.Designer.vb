Partial Class industrial
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(industrial))
        Me.GroupBox4 = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape24 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape22 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape20 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape16 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape14 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape23 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape21 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape19 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape17 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape13 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape12 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.btnSelectCh0 = New System.Windows.Forms.Button()
        Me.btnSelectCh1 = New System.Windows.Forms.Button()
        Me.btnSelectCh2 = New System.Windows.Forms.Button()
        Me.btnSelectCh3 = New System.Windows.Forms.Button()
        Me.btnSelectCh12 = New System.Windows.Forms.Button()
        Me.btnSelectCh5 = New System.Windows.Forms.Button()
        Me.btnSelectCh4 = New System.Windows.Forms.Button()
        Me.btnSelectCh11 = New System.Windows.Forms.Button()
        Me.btnSelectCh10 = New System.Windows.Forms.Button()
        Me.btnSelectCh9 = New System.Windows.Forms.Button()
        Me.btnSelectCh8 = New System.Windows.Forms.Button()
        Me.btnSelectCh7 = New System.Windows.Forms.Button()
        Me.btnSelectCh6 = New System.Windows.Forms.Button()
        Me.btnSelectCh13 = New System.Windows.Forms.Button()
        Me.txtFreq = New System.Windows.Forms.TextBox()
        Me.txtPWM = New System.Windows.Forms.TextBox()
        Me.btnLed1 = New System.Windows.Forms.Button()
        Me.btnLed2 = New System.Windows.Forms.Button()
        Me.btnLed3 = New System.Windows.Forms.Button()
        Me.btnLed4 = New System.Windows.Forms.Button()
        Me.btnLed7 = New System.Windows.Forms.Button()
        Me.btnLed8 = New System.Windows.Forms.Button()
        Me.btnLed6 = New System.Windows.Forms.Button()
        Me.btnLed5 = New System.Windows.Forms.Button()
        Me.btnPB1 = New System.Windows.Forms.Button()
        Me.btnPB2 = New System.Windows.Forms.Button()
        Me.btnPB3 = New System.Windows.Forms.Button()
        Me.btnPB4 = New System.Windows.Forms.Button()
        Me.btnBuzzerStart = New System.Windows.Forms.Button()
        Me.btbBuzzerStop = New System.Windows.Forms.Button()
        Me.btnADCStart = New System.Windows.Forms.Button()
        Me.btnADCStop = New System.Windows.Forms.Button()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Timer_poleo = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_grafica = New System.Windows.Forms.Timer(Me.components)
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblY1 = New System.Windows.Forms.Label()
        Me.lblY2 = New System.Windows.Forms.Label()
        Me.lblY3 = New System.Windows.Forms.Label()
        Me.lblY4 = New System.Windows.Forms.Label()
        Me.lblY5 = New System.Windows.Forms.Label()
        Me.txtTimeDiv = New System.Windows.Forms.Label()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.comboTrigger = New System.Windows.Forms.ComboBox()
        Me.txtTriggerlevel = New System.Windows.Forms.TextBox()
        Me.comboChannel = New System.Windows.Forms.ComboBox()
        Me.txtDelay = New System.Windows.Forms.TextBox()
        Me.comboLevelSw = New System.Windows.Forms.ComboBox()
        Me.txtSamples = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.pbWriting = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.txtHelp = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.picUSB = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer_chkJM60 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_openUSB = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox4.SuspendLayout()
        CType(Me.picUSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Black
        Me.GroupBox4.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox4.Location = New System.Drawing.Point(420, 175)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox4.Size = New System.Drawing.Size(350, 202)
        Me.GroupBox4.TabIndex = 3
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LineShape24, Me.LineShape22, Me.LineShape20, Me.LineShape16, Me.LineShape14, Me.LineShape23, Me.LineShape21, Me.LineShape19, Me.LineShape17, Me.LineShape13, Me.LineShape12, Me.LineShape11, Me.LineShape10, Me.LineShape8})
        Me.ShapeContainer1.Size = New System.Drawing.Size(350, 202)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 63
        Me.LineShape1.X2 = 71
        Me.LineShape1.Y1 = 19
        Me.LineShape1.Y2 = 201
        '
        'LineShape24
        '
        Me.LineShape24.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LineShape24.Name = "LineShape24"
        Me.LineShape24.X1 = -117
        Me.LineShape24.X2 = 483
        Me.LineShape24.Y1 = 199
        Me.LineShape24.Y2 = 199
        '
        'LineShape22
        '
        Me.LineShape22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LineShape22.Name = "LineShape22"
        Me.LineShape22.X1 = -117
        Me.LineShape22.X2 = 483
        Me.LineShape22.Y1 = 1
        Me.LineShape22.Y2 = 1
        '
        'LineShape20
        '
        Me.LineShape20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LineShape20.Name = "LineShape20"
        Me.LineShape20.X1 = -117
        Me.LineShape20.X2 = 483
        Me.LineShape20.Y1 = 0
        Me.LineShape20.Y2 = 0
        '
        'LineShape16
        '
        Me.LineShape16.BorderColor = System.Drawing.Color.DimGray
        Me.LineShape16.Name = "LineShape16"
        Me.LineShape16.X1 = 350
        Me.LineShape16.X2 = 350
        Me.LineShape16.Y1 = -100
        Me.LineShape16.Y2 = 300
        '
        'LineShape14
        '
        Me.LineShape14.BorderColor = System.Drawing.Color.DimGray
        Me.LineShape14.Name = "LineShape14"
        Me.LineShape14.X1 = 0
        Me.LineShape14.X2 = 0
        Me.LineShape14.Y1 = -77
        Me.LineShape14.Y2 = 323
        '
        'LineShape23
        '
        Me.LineShape23.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LineShape23.Name = "LineShape23"
        Me.LineShape23.X1 = 0
        Me.LineShape23.X2 = 600
        Me.LineShape23.Y1 = 350
        Me.LineShape23.Y2 = 350
        '
        'LineShape21
        '
        Me.LineShape21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LineShape21.Name = "LineShape21"
        Me.LineShape21.X1 = 0
        Me.LineShape21.X2 = 600
        Me.LineShape21.Y1 = 300
        Me.LineShape21.Y2 = 300
        '
        'LineShape19
        '
        Me.LineShape19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LineShape19.Name = "LineShape19"
        Me.LineShape19.X1 = 0
        Me.LineShape19.X2 = 600
        Me.LineShape19.Y1 = 250
        Me.LineShape19.Y2 = 250
        '
        'LineShape17
        '
        Me.LineShape17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LineShape17.Name = "LineShape17"
        Me.LineShape17.X1 = 0
        Me.LineShape17.X2 = 600
        Me.LineShape17.Y1 = 200
        Me.LineShape17.Y2 = 200
        '
        'LineShape13
        '
        Me.LineShape13.BorderColor = System.Drawing.Color.DimGray
        Me.LineShape13.Name = "LineShape13"
        Me.LineShape13.X1 = 550
        Me.LineShape13.X2 = 550
        Me.LineShape13.Y1 = -1
        Me.LineShape13.Y2 = 399
        '
        'LineShape12
        '
        Me.LineShape12.BorderColor = System.Drawing.Color.DimGray
        Me.LineShape12.Name = "LineShape12"
        Me.LineShape12.X1 = 500
        Me.LineShape12.X2 = 500
        Me.LineShape12.Y1 = -1
        Me.LineShape12.Y2 = 399
        '
        'LineShape11
        '
        Me.LineShape11.BorderColor = System.Drawing.Color.DimGray
        Me.LineShape11.Name = "LineShape11"
        Me.LineShape11.X1 = 450
        Me.LineShape11.X2 = 450
        Me.LineShape11.Y1 = -3
        Me.LineShape11.Y2 = 397
        '
        'LineShape10
        '
        Me.LineShape10.BorderColor = System.Drawing.Color.DimGray
        Me.LineShape10.Name = "LineShape10"
        Me.LineShape10.X1 = 400
        Me.LineShape10.X2 = 400
        Me.LineShape10.Y1 = -1
        Me.LineShape10.Y2 = 399
        '
        'LineShape8
        '
        Me.LineShape8.BorderColor = System.Drawing.Color.DimGray
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 350
        Me.LineShape8.X2 = 350
        Me.LineShape8.Y1 = -1
        Me.LineShape8.Y2 = 399
        '
        'btnSelectCh0
        '
        Me.btnSelectCh0.BackColor = System.Drawing.Color.Fuchsia
        Me.btnSelectCh0.BackgroundImage = CType(resources.GetObject("btnSelectCh0.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectCh0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectCh0.FlatAppearance.BorderSize = 0
        Me.btnSelectCh0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectCh0.Image = CType(resources.GetObject("btnSelectCh0.Image"), System.Drawing.Image)
        Me.btnSelectCh0.Location = New System.Drawing.Point(60, 159)
        Me.btnSelectCh0.Name = "btnSelectCh0"
        Me.btnSelectCh0.Size = New System.Drawing.Size(21, 11)
        Me.btnSelectCh0.TabIndex = 57
        Me.btnSelectCh0.UseVisualStyleBackColor = False
        '
        'btnSelectCh1
        '
        Me.btnSelectCh1.BackColor = System.Drawing.Color.Fuchsia
        Me.btnSelectCh1.BackgroundImage = CType(resources.GetObject("btnSelectCh1.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectCh1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectCh1.FlatAppearance.BorderSize = 0
        Me.btnSelectCh1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectCh1.Image = CType(resources.GetObject("btnSelectCh1.Image"), System.Drawing.Image)
        Me.btnSelectCh1.Location = New System.Drawing.Point(60, 175)
        Me.btnSelectCh1.Name = "btnSelectCh1"
        Me.btnSelectCh1.Size = New System.Drawing.Size(21, 11)
        Me.btnSelectCh1.TabIndex = 58
        Me.btnSelectCh1.UseVisualStyleBackColor = False
        '
        'btnSelectCh2
        '
        Me.btnSelectCh2.BackColor = System.Drawing.Color.Fuchsia
        Me.btnSelectCh2.BackgroundImage = CType(resources.GetObject("btnSelectCh2.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectCh2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectCh2.FlatAppearance.BorderSize = 0
        Me.btnSelectCh2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectCh2.Image = CType(resources.GetObject("btnSelectCh2.Image"), System.Drawing.Image)
        Me.btnSelectCh2.Location = New System.Drawing.Point(60, 190)
        Me.btnSelectCh2.Name = "btnSelectCh2"
        Me.btnSelectCh2.Size = New System.Drawing.Size(21, 11)
        Me.btnSelectCh2.TabIndex = 59
        Me.btnSelectCh2.UseVisualStyleBackColor = False
        '
        'btnSelectCh3
        '
        Me.btnSelectCh3.BackColor = System.Drawing.Color.Fuchsia
        Me.btnSelectCh3.BackgroundImage = CType(resources.GetObject("btnSelectCh3.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectCh3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectCh3.FlatAppearance.BorderSize = 0
        Me.btnSelectCh3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectCh3.Image = CType(resources.GetObject("btnSelectCh3.Image"), System.Drawing.Image)
        Me.btnSelectCh3.Location = New System.Drawing.Point(60, 205)
        Me.btnSelectCh3.Name = "btnSelectCh3"
        Me.btnSelectCh3.Size = New System.Drawing.Size(21, 11)
        Me.btnSelectCh3.TabIndex = 60
        Me.btnSelectCh3.UseVisualStyleBackColor = False
        '
        'btnSelectCh12
        '
        Me.btnSelectCh12.BackColor = System.Drawing.Color.Fuchsia
        Me.btnSelectCh12.BackgroundImage = CType(resources.GetObject("btnSelectCh12.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectCh12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectCh12.FlatAppearance.BorderSize = 0
        Me.btnSelectCh12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectCh12.Image = CType(resources.GetObject("btnSelectCh12.Image"), System.Drawing.Image)
        Me.btnSelectCh12.Location = New System.Drawing.Point(60, 219)
        Me.btnSelectCh12.Name = "btnSelectCh12"
        Me.btnSelectCh12.Size = New System.Drawing.Size(21, 11)
        Me.btnSelectCh12.TabIndex = 63
        Me.btnSelectCh12.UseVisualStyleBackColor = False
        '
        'btnSelectCh5
        '
        Me.btnSelectCh5.BackColor = System.Drawing.Color.Fuchsia
        Me.btnSelectCh5.BackgroundImage = CType(resources.GetObject("btnSelectCh5.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectCh5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectCh5.FlatAppearance.BorderSize = 0
        Me.btnSelectCh5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectCh5.Image = CType(resources.GetObject("btnSelectCh5.Image"), System.Drawing.Image)
        Me.btnSelectCh5.Location = New System.Drawing.Point(135, 176)
        Me.btnSelectCh5.Name = "btnSelectCh5"
        Me.btnSelectCh5.Size = New System.Drawing.Size(21, 11)
        Me.btnSelectCh5.TabIndex = 62
        Me.btnSelectCh5.UseVisualStyleBackColor = False
        '
        'btnSelectCh4
        '
        Me.btnSelectCh4.BackColor = System.Drawing.Color.Fuchsia
        Me.btnSelectCh4.BackgroundImage = CType(resources.GetObject("btnSelectCh4.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectCh4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectCh4.FlatAppearance.BorderSize = 0
        Me.btnSelectCh4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectCh4.Image = CType(resources.GetObject("btnSelectCh4.Image"), System.Drawing.Image)
        Me.btnSelectCh4.Location = New System.Drawing.Point(135, 159)
        Me.btnSelectCh4.Name = "btnSelectCh4"
        Me.btnSelectCh4.Size = New System.Drawing.Size(21, 11)
        Me.btnSelectCh4.TabIndex = 61
        Me.btnSelectCh4.UseVisualStyleBackColor = False
        '
        'btnSelectCh11
        '
        Me.btnSelectCh11.BackColor = System.Drawing.Color.Fuchsia
        Me.btnSelectCh11.BackgroundImage = CType(resources.GetObject("btnSelectCh11.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectCh11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectCh11.FlatAppearance.BorderSize = 0
        Me.btnSelectCh11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectCh11.Image = CType(resources.GetObject("btnSelectCh11.Image"), System.Drawing.Image)
        Me.btnSelectCh11.Location = New System.Drawing.Point(209, 205)
        Me.btnSelectCh11.Name = "btnSelectCh11"
        Me.btnSelectCh11.Size = New System.Drawing.Size(21, 11)
        Me.btnSelectCh11.TabIndex = 69
        Me.btnSelectCh11.UseVisualStyleBackColor = False
        '
        'btnSelectCh10
        '
        Me.btnSelectCh10.BackColor = System.Drawing.Color.Fuchsia
        Me.btnSelectCh10.BackgroundImage = CType(resources.GetObject("btnSelectCh10.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectCh10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectCh10.FlatAppearance.BorderSize = 0
        Me.btnSelectCh10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectCh10.Image = CType(resources.GetObject("btnSelectCh10.Image"), System.Drawing.Image)
        Me.btnSelectCh10.Location = New System.Drawing.Point(209, 190)
        Me.btnSelectCh10.Name = "btnSelectCh10"
        Me.btnSelectCh10.Size = New System.Drawing.Size(21, 11)
        Me.btnSelectCh10.TabIndex = 68
        Me.btnSelectCh10.UseVisualStyleBackColor = False
        '
        'btnSelectCh9
        '
        Me.btnSelectCh9.BackColor = System.Drawing.Color.Fuchsia
        Me.btnSelectCh9.BackgroundImage = CType(resources.GetObject("btnSelectCh9.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectCh9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectCh9.FlatAppearance.BorderSize = 0
        Me.btnSelectCh9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectCh9.Image = CType(resources.GetObject("btnSelectCh9.Image"), System.Drawing.Image)
        Me.btnSelectCh9.Location = New System.Drawing.Point(209, 174)
        Me.btnSelectCh9.Name = "btnSelectCh9"
        Me.btnSelectCh9.Size = New System.Drawing.Size(21, 11)
        Me.btnSelectCh9.TabIndex = 67
        Me.btnSelectCh9.UseVisualStyleBackColor = False
        '
        'btnSelectCh8
        '
        Me.btnSelectCh8.BackColor = System.Drawing.Color.Fuchsia
        Me.btnSelectCh8.BackgroundImage = CType(resources.GetObject("btnSelectCh8.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectCh8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectCh8.FlatAppearance.BorderSize = 0
        Me.btnSelectCh8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectCh8.Image = CType(resources.GetObject("btnSelectCh8.Image"), System.Drawing.Image)
        Me.btnSelectCh8.Location = New System.Drawing.Point(209, 159)
        Me.btnSelectCh8.Name = "btnSelectCh8"
        Me.btnSelectCh8.Size = New System.Drawing.Size(21, 11)
        Me.btnSelectCh8.TabIndex = 66
        Me.btnSelectCh8.UseVisualStyleBackColor = False
        '
        'btnSelectCh7
        '
        Me.btnSelectCh7.BackColor = System.Drawing.Color.Fuchsia
        Me.btnSelectCh7.BackgroundImage = CType(resources.GetObject("btnSelectCh7.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectCh7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectCh7.FlatAppearance.BorderSize = 0
        Me.btnSelectCh7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectCh7.Image = CType(resources.GetObject("btnSelectCh7.Image"), System.Drawing.Image)
        Me.btnSelectCh7.Location = New System.Drawing.Point(135, 205)
        Me.btnSelectCh7.Name = "btnSelectCh7"
        Me.btnSelectCh7.Size = New System.Drawing.Size(21, 11)
        Me.btnSelectCh7.TabIndex = 65
        Me.btnSelectCh7.UseVisualStyleBackColor = False
        '
        'btnSelectCh6
        '
        Me.btnSelectCh6.BackColor = System.Drawing.Color.Fuchsia
        Me.btnSelectCh6.BackgroundImage = CType(resources.GetObject("btnSelectCh6.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectCh6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectCh6.FlatAppearance.BorderSize = 0
        Me.btnSelectCh6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectCh6.Image = CType(resources.GetObject("btnSelectCh6.Image"), System.Drawing.Image)
        Me.btnSelectCh6.Location = New System.Drawing.Point(135, 190)
        Me.btnSelectCh6.Name = "btnSelectCh6"
        Me.btnSelectCh6.Size = New System.Drawing.Size(21, 11)
        Me.btnSelectCh6.TabIndex = 64
        Me.btnSelectCh6.UseVisualStyleBackColor = False
        '
        'btnSelectCh13
        '
        Me.btnSelectCh13.BackColor = System.Drawing.Color.Fuchsia
        Me.btnSelectCh13.BackgroundImage = CType(resources.GetObject("btnSelectCh13.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectCh13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectCh13.FlatAppearance.BorderSize = 0
        Me.btnSelectCh13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectCh13.Image = CType(resources.GetObject("btnSelectCh13.Image"), System.Drawing.Image)
        Me.btnSelectCh13.Location = New System.Drawing.Point(180, 219)
        Me.btnSelectCh13.Name = "btnSelectCh13"
        Me.btnSelectCh13.Size = New System.Drawing.Size(21, 11)
        Me.btnSelectCh13.TabIndex = 70
        Me.btnSelectCh13.UseVisualStyleBackColor = False
        '
        'txtFreq
        '
        Me.txtFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtFreq.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFreq.Location = New System.Drawing.Point(456, 50)
        Me.txtFreq.Name = "txtFreq"
        Me.txtFreq.Size = New System.Drawing.Size(35, 13)
        Me.txtFreq.TabIndex = 71
        Me.txtFreq.Text = "3500"
        '
        'txtPWM
        '
        Me.txtPWM.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtPWM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPWM.Location = New System.Drawing.Point(457, 81)
        Me.txtPWM.Name = "txtPWM"
        Me.txtPWM.Size = New System.Drawing.Size(51, 13)
        Me.txtPWM.TabIndex = 72
        Me.txtPWM.Text = "50"
        '
        'btnLed1
        '
        Me.btnLed1.BackColor = System.Drawing.Color.Fuchsia
        Me.btnLed1.BackgroundImage = CType(resources.GetObject("btnLed1.BackgroundImage"), System.Drawing.Image)
        Me.btnLed1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLed1.FlatAppearance.BorderSize = 0
        Me.btnLed1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLed1.Image = CType(resources.GetObject("btnLed1.Image"), System.Drawing.Image)
        Me.btnLed1.Location = New System.Drawing.Point(557, 101)
        Me.btnLed1.Name = "btnLed1"
        Me.btnLed1.Size = New System.Drawing.Size(25, 14)
        Me.btnLed1.TabIndex = 73
        Me.btnLed1.UseVisualStyleBackColor = False
        '
        'btnLed2
        '
        Me.btnLed2.BackColor = System.Drawing.Color.Fuchsia
        Me.btnLed2.BackgroundImage = CType(resources.GetObject("btnLed2.BackgroundImage"), System.Drawing.Image)
        Me.btnLed2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLed2.FlatAppearance.BorderSize = 0
        Me.btnLed2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLed2.Image = CType(resources.GetObject("btnLed2.Image"), System.Drawing.Image)
        Me.btnLed2.Location = New System.Drawing.Point(582, 101)
        Me.btnLed2.Name = "btnLed2"
        Me.btnLed2.Size = New System.Drawing.Size(25, 14)
        Me.btnLed2.TabIndex = 74
        Me.btnLed2.UseVisualStyleBackColor = False
        '
        'btnLed3
        '
        Me.btnLed3.BackColor = System.Drawing.Color.Fuchsia
        Me.btnLed3.BackgroundImage = CType(resources.GetObject("btnLed3.BackgroundImage"), System.Drawing.Image)
        Me.btnLed3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLed3.FlatAppearance.BorderSize = 0
        Me.btnLed3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLed3.Image = CType(resources.GetObject("btnLed3.Image"), System.Drawing.Image)
        Me.btnLed3.Location = New System.Drawing.Point(607, 101)
        Me.btnLed3.Name = "btnLed3"
        Me.btnLed3.Size = New System.Drawing.Size(25, 14)
        Me.btnLed3.TabIndex = 75
        Me.btnLed3.UseVisualStyleBackColor = False
        '
        'btnLed4
        '
        Me.btnLed4.BackColor = System.Drawing.Color.Fuchsia
        Me.btnLed4.BackgroundImage = CType(resources.GetObject("btnLed4.BackgroundImage"), System.Drawing.Image)
        Me.btnLed4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLed4.FlatAppearance.BorderSize = 0
        Me.btnLed4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLed4.Image = CType(resources.GetObject("btnLed4.Image"), System.Drawing.Image)
        Me.btnLed4.Location = New System.Drawing.Point(634, 101)
        Me.btnLed4.Name = "btnLed4"
        Me.btnLed4.Size = New System.Drawing.Size(25, 14)
        Me.btnLed4.TabIndex = 76
        Me.btnLed4.UseVisualStyleBackColor = False
        '
        'btnLed7
        '
        Me.btnLed7.BackColor = System.Drawing.Color.Fuchsia
        Me.btnLed7.BackgroundImage = CType(resources.GetObject("btnLed7.BackgroundImage"), System.Drawing.Image)
        Me.btnLed7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLed7.FlatAppearance.BorderSize = 0
        Me.btnLed7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLed7.Image = CType(resources.GetObject("btnLed7.Image"), System.Drawing.Image)
        Me.btnLed7.Location = New System.Drawing.Point(710, 101)
        Me.btnLed7.Name = "btnLed7"
        Me.btnLed7.Size = New System.Drawing.Size(25, 14)
        Me.btnLed7.TabIndex = 80
        Me.btnLed7.UseVisualStyleBackColor = False
        '
        'btnLed8
        '
        Me.btnLed8.BackColor = System.Drawing.Color.Fuchsia
        Me.btnLed8.BackgroundImage = CType(resources.GetObject("btnLed8.BackgroundImage"), System.Drawing.Image)
        Me.btnLed8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLed8.FlatAppearance.BorderSize = 0
        Me.btnLed8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLed8.Image = CType(resources.GetObject("btnLed8.Image"), System.Drawing.Image)
        Me.btnLed8.Location = New System.Drawing.Point(735, 101)
        Me.btnLed8.Name = "btnLed8"
        Me.btnLed8.Size = New System.Drawing.Size(25, 14)
        Me.btnLed8.TabIndex = 79
        Me.btnLed8.UseVisualStyleBackColor = False
        '
        'btnLed6
        '
        Me.btnLed6.BackColor = System.Drawing.Color.Fuchsia
        Me.btnLed6.BackgroundImage = CType(resources.GetObject("btnLed6.BackgroundImage"), System.Drawing.Image)
        Me.btnLed6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLed6.FlatAppearance.BorderSize = 0
        Me.btnLed6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLed6.Image = CType(resources.GetObject("btnLed6.Image"), System.Drawing.Image)
        Me.btnLed6.Location = New System.Drawing.Point(685, 101)
        Me.btnLed6.Name = "btnLed6"
        Me.btnLed6.Size = New System.Drawing.Size(25, 14)
        Me.btnLed6.TabIndex = 78
        Me.btnLed6.UseVisualStyleBackColor = False
        '
        'btnLed5
        '
        Me.btnLed5.BackColor = System.Drawing.Color.Fuchsia
        Me.btnLed5.BackgroundImage = CType(resources.GetObject("btnLed5.BackgroundImage"), System.Drawing.Image)
        Me.btnLed5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLed5.FlatAppearance.BorderSize = 0
        Me.btnLed5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLed5.Image = CType(resources.GetObject("btnLed5.Image"), System.Drawing.Image)
        Me.btnLed5.Location = New System.Drawing.Point(660, 101)
        Me.btnLed5.Name = "btnLed5"
        Me.btnLed5.Size = New System.Drawing.Size(25, 14)
        Me.btnLed5.TabIndex = 77
        Me.btnLed5.UseVisualStyleBackColor = False
        '
        'btnPB1
        '
        Me.btnPB1.BackColor = System.Drawing.Color.Fuchsia
        Me.btnPB1.BackgroundImage = CType(resources.GetObject("btnPB1.BackgroundImage"), System.Drawing.Image)
        Me.btnPB1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPB1.FlatAppearance.BorderSize = 0
        Me.btnPB1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPB1.Image = CType(resources.GetObject("btnPB1.Image"), System.Drawing.Image)
        Me.btnPB1.Location = New System.Drawing.Point(559, 56)
        Me.btnPB1.Name = "btnPB1"
        Me.btnPB1.Size = New System.Drawing.Size(21, 12)
        Me.btnPB1.TabIndex = 81
        Me.btnPB1.UseVisualStyleBackColor = False
        '
        'btnPB2
        '
        Me.btnPB2.BackColor = System.Drawing.Color.Fuchsia
        Me.btnPB2.BackgroundImage = CType(resources.GetObject("btnPB2.BackgroundImage"), System.Drawing.Image)
        Me.btnPB2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPB2.FlatAppearance.BorderSize = 0
        Me.btnPB2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPB2.Image = CType(resources.GetObject("btnPB2.Image"), System.Drawing.Image)
        Me.btnPB2.Location = New System.Drawing.Point(610, 56)
        Me.btnPB2.Name = "btnPB2"
        Me.btnPB2.Size = New System.Drawing.Size(21, 12)
        Me.btnPB2.TabIndex = 82
        Me.btnPB2.UseVisualStyleBackColor = False
        '
        'btnPB3
        '
        Me.btnPB3.BackColor = System.Drawing.Color.Fuchsia
        Me.btnPB3.BackgroundImage = CType(resources.GetObject("btnPB3.BackgroundImage"), System.Drawing.Image)
        Me.btnPB3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPB3.FlatAppearance.BorderSize = 0
        Me.btnPB3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPB3.Image = CType(resources.GetObject("btnPB3.Image"), System.Drawing.Image)
        Me.btnPB3.Location = New System.Drawing.Point(660, 55)
        Me.btnPB3.Name = "btnPB3"
        Me.btnPB3.Size = New System.Drawing.Size(21, 12)
        Me.btnPB3.TabIndex = 83
        Me.btnPB3.UseVisualStyleBackColor = False
        '
        'btnPB4
        '
        Me.btnPB4.BackColor = System.Drawing.Color.Fuchsia
        Me.btnPB4.BackgroundImage = CType(resources.GetObject("btnPB4.BackgroundImage"), System.Drawing.Image)
        Me.btnPB4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPB4.FlatAppearance.BorderSize = 0
        Me.btnPB4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPB4.Image = CType(resources.GetObject("btnPB4.Image"), System.Drawing.Image)
        Me.btnPB4.Location = New System.Drawing.Point(710, 55)
        Me.btnPB4.Name = "btnPB4"
        Me.btnPB4.Size = New System.Drawing.Size(21, 12)
        Me.btnPB4.TabIndex = 84
        Me.btnPB4.UseVisualStyleBackColor = False
        '
        'btnBuzzerStart
        '
        Me.btnBuzzerStart.BackColor = System.Drawing.Color.Fuchsia
        Me.btnBuzzerStart.BackgroundImage = CType(resources.GetObject("btnBuzzerStart.BackgroundImage"), System.Drawing.Image)
        Me.btnBuzzerStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBuzzerStart.FlatAppearance.BorderSize = 0
        Me.btnBuzzerStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuzzerStart.Image = CType(resources.GetObject("btnBuzzerStart.Image"), System.Drawing.Image)
        Me.btnBuzzerStart.Location = New System.Drawing.Point(380, 100)
        Me.btnBuzzerStart.Name = "btnBuzzerStart"
        Me.btnBuzzerStart.Size = New System.Drawing.Size(55, 15)
        Me.btnBuzzerStart.TabIndex = 85
        Me.btnBuzzerStart.UseVisualStyleBackColor = False
        '
        'btbBuzzerStop
        '
        Me.btbBuzzerStop.BackColor = System.Drawing.Color.Fuchsia
        Me.btbBuzzerStop.BackgroundImage = CType(resources.GetObject("btbBuzzerStop.BackgroundImage"), System.Drawing.Image)
        Me.btbBuzzerStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btbBuzzerStop.Enabled = False
        Me.btbBuzzerStop.FlatAppearance.BorderSize = 0
        Me.btbBuzzerStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btbBuzzerStop.Image = CType(resources.GetObject("btbBuzzerStop.Image"), System.Drawing.Image)
        Me.btbBuzzerStop.Location = New System.Drawing.Point(454, 99)
        Me.btbBuzzerStop.Name = "btbBuzzerStop"
        Me.btbBuzzerStop.Size = New System.Drawing.Size(55, 15)
        Me.btbBuzzerStop.TabIndex = 86
        Me.btbBuzzerStop.UseVisualStyleBackColor = False
        '
        'btnADCStart
        '
        Me.btnADCStart.BackColor = System.Drawing.Color.Fuchsia
        Me.btnADCStart.BackgroundImage = CType(resources.GetObject("btnADCStart.BackgroundImage"), System.Drawing.Image)
        Me.btnADCStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnADCStart.FlatAppearance.BorderSize = 0
        Me.btnADCStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnADCStart.Image = CType(resources.GetObject("btnADCStart.Image"), System.Drawing.Image)
        Me.btnADCStart.Location = New System.Drawing.Point(222, 344)
        Me.btnADCStart.Name = "btnADCStart"
        Me.btnADCStart.Size = New System.Drawing.Size(65, 18)
        Me.btnADCStart.TabIndex = 87
        Me.btnADCStart.UseVisualStyleBackColor = False
        '
        'btnADCStop
        '
        Me.btnADCStop.BackColor = System.Drawing.Color.Fuchsia
        Me.btnADCStop.BackgroundImage = CType(resources.GetObject("btnADCStop.BackgroundImage"), System.Drawing.Image)
        Me.btnADCStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnADCStop.Enabled = False
        Me.btnADCStop.FlatAppearance.BorderSize = 0
        Me.btnADCStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnADCStop.Image = CType(resources.GetObject("btnADCStop.Image"), System.Drawing.Image)
        Me.btnADCStop.Location = New System.Drawing.Point(222, 370)
        Me.btnADCStop.Name = "btnADCStop"
        Me.btnADCStop.Size = New System.Drawing.Size(65, 16)
        Me.btnADCStop.TabIndex = 88
        Me.btnADCStop.UseVisualStyleBackColor = False
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.ComboBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"0.01 Hz", "0.02 Hz", "0.05 Hz", "0.1 Hz", "0.2 Hz", "0.5 Hz", "1 Hz", "2 Hz", "5 Hz", "10 Hz", "20 Hz", "50 Hz", "100 Hz", "200 Hz", "500 Hz", "1 Khz"})
        Me.ComboBox2.Location = New System.Drawing.Point(220, 319)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox2.TabIndex = 90
        Me.ComboBox2.Text = "100 Hz"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.ComboBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"8 Bits", "10 Bits", "12 Bits"})
        Me.ComboBox1.Location = New System.Drawing.Point(221, 279)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(69, 21)
        Me.ComboBox1.TabIndex = 89
        Me.ComboBox1.Text = "8 Bits"
        '
        'Timer_poleo
        '
        Me.Timer_poleo.Interval = 10
        '
        'Timer_grafica
        '
        Me.Timer_grafica.Interval = 1
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(395, 364)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 13)
        Me.Label34.TabIndex = 98
        Me.Label34.Text = "0"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblY1
        '
        Me.lblY1.AutoSize = True
        Me.lblY1.BackColor = System.Drawing.Color.Black
        Me.lblY1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblY1.Location = New System.Drawing.Point(387, 325)
        Me.lblY1.Name = "lblY1"
        Me.lblY1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblY1.Size = New System.Drawing.Size(30, 13)
        Me.lblY1.TabIndex = 97
        Me.lblY1.Text = "lblY1"
        Me.lblY1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblY2
        '
        Me.lblY2.AutoSize = True
        Me.lblY2.BackColor = System.Drawing.Color.Black
        Me.lblY2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblY2.Location = New System.Drawing.Point(384, 286)
        Me.lblY2.Name = "lblY2"
        Me.lblY2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblY2.Size = New System.Drawing.Size(30, 13)
        Me.lblY2.TabIndex = 93
        Me.lblY2.Text = "lblY2"
        Me.lblY2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblY3
        '
        Me.lblY3.AutoSize = True
        Me.lblY3.BackColor = System.Drawing.Color.Black
        Me.lblY3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblY3.Location = New System.Drawing.Point(384, 248)
        Me.lblY3.Name = "lblY3"
        Me.lblY3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblY3.Size = New System.Drawing.Size(30, 13)
        Me.lblY3.TabIndex = 96
        Me.lblY3.Text = "lblY3"
        Me.lblY3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblY4
        '
        Me.lblY4.AutoSize = True
        Me.lblY4.BackColor = System.Drawing.Color.Black
        Me.lblY4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblY4.Location = New System.Drawing.Point(384, 207)
        Me.lblY4.Name = "lblY4"
        Me.lblY4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblY4.Size = New System.Drawing.Size(30, 13)
        Me.lblY4.TabIndex = 95
        Me.lblY4.Text = "lblY4"
        Me.lblY4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblY5
        '
        Me.lblY5.AutoSize = True
        Me.lblY5.BackColor = System.Drawing.Color.Black
        Me.lblY5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblY5.Location = New System.Drawing.Point(384, 172)
        Me.lblY5.Name = "lblY5"
        Me.lblY5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblY5.Size = New System.Drawing.Size(30, 13)
        Me.lblY5.TabIndex = 94
        Me.lblY5.Text = "lblY5"
        Me.lblY5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTimeDiv
        '
        Me.txtTimeDiv.AutoSize = True
        Me.txtTimeDiv.BackColor = System.Drawing.Color.Black
        Me.txtTimeDiv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtTimeDiv.Location = New System.Drawing.Point(349, 383)
        Me.txtTimeDiv.Name = "txtTimeDiv"
        Me.txtTimeDiv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTimeDiv.Size = New System.Drawing.Size(89, 13)
        Me.txtTimeDiv.TabIndex = 99
        Me.txtTimeDiv.Text = "Time / Div = 25 s"
        Me.txtTimeDiv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HScrollBar1
        '
        Me.HScrollBar1.LargeChange = 1
        Me.HScrollBar1.Location = New System.Drawing.Point(351, 396)
        Me.HScrollBar1.Maximum = 4
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(84, 11)
        Me.HScrollBar1.TabIndex = 100
        Me.HScrollBar1.Visible = False
        '
        'comboTrigger
        '
        Me.comboTrigger.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.comboTrigger.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comboTrigger.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboTrigger.FormattingEnabled = True
        Me.comboTrigger.Items.AddRange(New Object() {"Software", "Delay", "Level"})
        Me.comboTrigger.Location = New System.Drawing.Point(98, 260)
        Me.comboTrigger.Name = "comboTrigger"
        Me.comboTrigger.Size = New System.Drawing.Size(104, 22)
        Me.comboTrigger.TabIndex = 36
        Me.comboTrigger.Text = "Software"
        '
        'txtTriggerlevel
        '
        Me.txtTriggerlevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.txtTriggerlevel.Enabled = False
        Me.txtTriggerlevel.Location = New System.Drawing.Point(144, 340)
        Me.txtTriggerlevel.Name = "txtTriggerlevel"
        Me.txtTriggerlevel.Size = New System.Drawing.Size(58, 20)
        Me.txtTriggerlevel.TabIndex = 35
        Me.txtTriggerlevel.Text = "0"
        '
        'comboChannel
        '
        Me.comboChannel.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.comboChannel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comboChannel.Enabled = False
        Me.comboChannel.FormattingEnabled = True
        Me.comboChannel.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "Band G", "Temp"})
        Me.comboChannel.Location = New System.Drawing.Point(129, 314)
        Me.comboChannel.Name = "comboChannel"
        Me.comboChannel.Size = New System.Drawing.Size(73, 21)
        Me.comboChannel.TabIndex = 33
        Me.comboChannel.Text = "0"
        '
        'txtDelay
        '
        Me.txtDelay.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.txtDelay.Enabled = False
        Me.txtDelay.Location = New System.Drawing.Point(132, 287)
        Me.txtDelay.Name = "txtDelay"
        Me.txtDelay.Size = New System.Drawing.Size(70, 20)
        Me.txtDelay.TabIndex = 31
        Me.txtDelay.Text = "0"
        '
        'comboLevelSw
        '
        Me.comboLevelSw.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.comboLevelSw.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comboLevelSw.Enabled = False
        Me.comboLevelSw.FormattingEnabled = True
        Me.comboLevelSw.Items.AddRange(New Object() {"Less than", "Greater than"})
        Me.comboLevelSw.Location = New System.Drawing.Point(59, 340)
        Me.comboLevelSw.Name = "comboLevelSw"
        Me.comboLevelSw.Size = New System.Drawing.Size(87, 21)
        Me.comboLevelSw.TabIndex = 28
        Me.comboLevelSw.Text = "Less than"
        '
        'txtSamples
        '
        Me.txtSamples.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtSamples.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtSamples.Location = New System.Drawing.Point(604, 388)
        Me.txtSamples.Name = "txtSamples"
        Me.txtSamples.Size = New System.Drawing.Size(57, 20)
        Me.txtSamples.TabIndex = 104
        Me.txtSamples.Text = "1000"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Silver
        Me.Button6.Location = New System.Drawing.Point(660, 388)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(111, 21)
        Me.Button6.TabIndex = 106
        Me.Button6.Text = "Start && Export to Excel"
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'pbWriting
        '
        Me.pbWriting.BackColor = System.Drawing.Color.Black
        Me.pbWriting.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.pbWriting.Location = New System.Drawing.Point(506, 388)
        Me.pbWriting.Name = "pbWriting"
        Me.pbWriting.Size = New System.Drawing.Size(155, 21)
        Me.pbWriting.TabIndex = 124
        Me.pbWriting.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(489, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 125
        Me.Label2.Text = "Hz"
        '
        'Button13
        '
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Help
        Me.Button13.FlatAppearance.BorderSize = 0
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(725, 7)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(31, 22)
        Me.Button13.TabIndex = 126
        Me.Button13.UseVisualStyleBackColor = True
        '
        'txtHelp
        '
        Me.txtHelp.AutoSize = True
        Me.txtHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHelp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.txtHelp.Location = New System.Drawing.Point(634, 9)
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.Size = New System.Drawing.Size(79, 15)
        Me.txtHelp.TabIndex = 127
        Me.txtHelp.Text = "Open .S19 File"
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(761, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(32, 22)
        Me.btnClose.TabIndex = 128
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'picUSB
        '
        Me.picUSB.BackColor = System.Drawing.Color.Transparent
        Me.picUSB.Image = CType(resources.GetObject("picUSB.Image"), System.Drawing.Image)
        Me.picUSB.Location = New System.Drawing.Point(721, 450)
        Me.picUSB.Name = "picUSB"
        Me.picUSB.Size = New System.Drawing.Size(50, 23)
        Me.picUSB.TabIndex = 129
        Me.picUSB.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(800, 600)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Fuchsia
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(669, 389)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 16)
        Me.Button1.TabIndex = 131
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Timer_chkJM60
        '
        Me.Timer_chkJM60.Interval = 1000
        '
        'industrial
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(794, 497)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtTriggerlevel)
        Me.Controls.Add(Me.comboTrigger)
        Me.Controls.Add(Me.comboChannel)
        Me.Controls.Add(Me.picUSB)
        Me.Controls.Add(Me.comboLevelSw)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtDelay)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pbWriting)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.txtSamples)
        Me.Controls.Add(Me.HScrollBar1)
        Me.Controls.Add(Me.txtTimeDiv)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.lblY1)
        Me.Controls.Add(Me.lblY2)
        Me.Controls.Add(Me.lblY3)
        Me.Controls.Add(Me.lblY4)
        Me.Controls.Add(Me.lblY5)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.btnADCStop)
        Me.Controls.Add(Me.btnADCStart)
        Me.Controls.Add(Me.btbBuzzerStop)
        Me.Controls.Add(Me.btnBuzzerStart)
        Me.Controls.Add(Me.btnPB4)
        Me.Controls.Add(Me.btnPB3)
        Me.Controls.Add(Me.btnPB2)
        Me.Controls.Add(Me.btnPB1)
        Me.Controls.Add(Me.btnLed7)
        Me.Controls.Add(Me.btnLed8)
        Me.Controls.Add(Me.btnLed6)
        Me.Controls.Add(Me.btnLed5)
        Me.Controls.Add(Me.btnLed4)
        Me.Controls.Add(Me.btnLed3)
        Me.Controls.Add(Me.btnLed2)
        Me.Controls.Add(Me.btnLed1)
        Me.Controls.Add(Me.txtPWM)
        Me.Controls.Add(Me.txtFreq)
        Me.Controls.Add(Me.btnSelectCh13)
        Me.Controls.Add(Me.btnSelectCh11)
        Me.Controls.Add(Me.btnSelectCh10)
        Me.Controls.Add(Me.btnSelectCh9)
        Me.Controls.Add(Me.btnSelectCh8)
        Me.Controls.Add(Me.btnSelectCh7)
        Me.Controls.Add(Me.btnSelectCh6)
        Me.Controls.Add(Me.btnSelectCh12)
        Me.Controls.Add(Me.btnSelectCh5)
        Me.Controls.Add(Me.btnSelectCh4)
        Me.Controls.Add(Me.btnSelectCh3)
        Me.Controls.Add(Me.btnSelectCh2)
        Me.Controls.Add(Me.btnSelectCh1)
        Me.Controls.Add(Me.btnSelectCh0)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(802, 531)
        Me.Name = "industrial"
        Me.Text = "Galmevan JM60 Data Acquisition V1.0    (AN3582)"
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.picUSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
