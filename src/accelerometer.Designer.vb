<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class accelerometer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(accelerometer))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.groupbox5 = New System.Windows.Forms.Panel()
        Me.picChecksumSt = New System.Windows.Forms.PictureBox()
        Me.xBar = New System.Windows.Forms.PictureBox()
        Me.yBar = New System.Windows.Forms.PictureBox()
        Me.zBar = New System.Windows.Forms.PictureBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.txtHelp = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.picUSB = New System.Windows.Forms.PictureBox()
        Me.Timer_chkJM60 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_openUSB = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtTimeDiv = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblY1 = New System.Windows.Forms.Label()
        Me.lblY2 = New System.Windows.Forms.Label()
        Me.lblY3 = New System.Windows.Forms.Label()
        Me.lblY4 = New System.Windows.Forms.Label()
        Me.lblY5 = New System.Windows.Forms.Label()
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChecksumSt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.yBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUSB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(800, 600)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'groupbox5
        '
        Me.groupbox5.BackColor = System.Drawing.Color.Black
        Me.groupbox5.Location = New System.Drawing.Point(39, 170)
        Me.groupbox5.Name = "groupbox5"
        Me.groupbox5.Size = New System.Drawing.Size(284, 195)
        Me.groupbox5.TabIndex = 19
        '
        'picChecksumSt
        '
        Me.picChecksumSt.BackColor = System.Drawing.Color.Transparent
        Me.picChecksumSt.Image = CType(resources.GetObject("picChecksumSt.Image"), System.Drawing.Image)
        Me.picChecksumSt.Location = New System.Drawing.Point(481, 51)
        Me.picChecksumSt.Name = "picChecksumSt"
        Me.picChecksumSt.Size = New System.Drawing.Size(256, 74)
        Me.picChecksumSt.TabIndex = 77
        Me.picChecksumSt.TabStop = False
        '
        'xBar
        '
        Me.xBar.BackColor = System.Drawing.Color.Transparent
        Me.xBar.Image = CType(resources.GetObject("xBar.Image"), System.Drawing.Image)
        Me.xBar.Location = New System.Drawing.Point(481, 51)
        Me.xBar.Name = "xBar"
        Me.xBar.Size = New System.Drawing.Size(259, 20)
        Me.xBar.TabIndex = 78
        Me.xBar.TabStop = False
        '
        'yBar
        '
        Me.yBar.BackColor = System.Drawing.Color.Transparent
        Me.yBar.Image = CType(resources.GetObject("yBar.Image"), System.Drawing.Image)
        Me.yBar.Location = New System.Drawing.Point(481, 77)
        Me.yBar.Name = "yBar"
        Me.yBar.Size = New System.Drawing.Size(259, 20)
        Me.yBar.TabIndex = 79
        Me.yBar.TabStop = False
        '
        'zBar
        '
        Me.zBar.BackColor = System.Drawing.Color.Transparent
        Me.zBar.Image = CType(resources.GetObject("zBar.Image"), System.Drawing.Image)
        Me.zBar.Location = New System.Drawing.Point(481, 103)
        Me.zBar.Name = "zBar"
        Me.zBar.Size = New System.Drawing.Size(259, 20)
        Me.zBar.TabIndex = 80
        Me.zBar.TabStop = False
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
        Me.Button13.TabIndex = 81
        Me.Button13.UseVisualStyleBackColor = True
        '
        'txtHelp
        '
        Me.txtHelp.AutoSize = True
        Me.txtHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHelp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.txtHelp.Location = New System.Drawing.Point(615, 9)
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.Size = New System.Drawing.Size(79, 15)
        Me.txtHelp.TabIndex = 82
        Me.txtHelp.Text = "Open .S19 File"
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(762, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(32, 22)
        Me.btnClose.TabIndex = 83
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'picUSB
        '
        Me.picUSB.BackColor = System.Drawing.Color.Transparent
        Me.picUSB.Image = CType(resources.GetObject("picUSB.Image"), System.Drawing.Image)
        Me.picUSB.Location = New System.Drawing.Point(721, 448)
        Me.picUSB.Name = "picUSB"
        Me.picUSB.Size = New System.Drawing.Size(50, 23)
        Me.picUSB.TabIndex = 84
        Me.picUSB.TabStop = False
        '
        'Timer_chkJM60
        '
        '
        'Timer_openUSB
        '
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.txtTimeDiv)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.lblY1)
        Me.Panel1.Controls.Add(Me.lblY2)
        Me.Panel1.Controls.Add(Me.lblY3)
        Me.Panel1.Controls.Add(Me.lblY4)
        Me.Panel1.Controls.Add(Me.lblY5)
        Me.Panel1.Location = New System.Drawing.Point(360, 170)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(420, 232)
        Me.Panel1.TabIndex = 133
        '
        'txtTimeDiv
        '
        Me.txtTimeDiv.AutoSize = True
        Me.txtTimeDiv.BackColor = System.Drawing.Color.Black
        Me.txtTimeDiv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtTimeDiv.Location = New System.Drawing.Point(3, 215)
        Me.txtTimeDiv.Name = "txtTimeDiv"
        Me.txtTimeDiv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTimeDiv.Size = New System.Drawing.Size(83, 13)
        Me.txtTimeDiv.TabIndex = 105
        Me.txtTimeDiv.Text = "Time / Div = 1 s"
        Me.txtTimeDiv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(37, 196)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 13)
        Me.Label34.TabIndex = 104
        Me.Label34.Text = "0"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblY1
        '
        Me.lblY1.AutoSize = True
        Me.lblY1.BackColor = System.Drawing.Color.Black
        Me.lblY1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblY1.Location = New System.Drawing.Point(29, 157)
        Me.lblY1.Name = "lblY1"
        Me.lblY1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblY1.Size = New System.Drawing.Size(30, 13)
        Me.lblY1.TabIndex = 103
        Me.lblY1.Text = "lblY1"
        Me.lblY1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblY2
        '
        Me.lblY2.AutoSize = True
        Me.lblY2.BackColor = System.Drawing.Color.Black
        Me.lblY2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblY2.Location = New System.Drawing.Point(26, 118)
        Me.lblY2.Name = "lblY2"
        Me.lblY2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblY2.Size = New System.Drawing.Size(30, 13)
        Me.lblY2.TabIndex = 99
        Me.lblY2.Text = "lblY2"
        Me.lblY2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblY3
        '
        Me.lblY3.AutoSize = True
        Me.lblY3.BackColor = System.Drawing.Color.Black
        Me.lblY3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblY3.Location = New System.Drawing.Point(26, 80)
        Me.lblY3.Name = "lblY3"
        Me.lblY3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblY3.Size = New System.Drawing.Size(30, 13)
        Me.lblY3.TabIndex = 102
        Me.lblY3.Text = "lblY3"
        Me.lblY3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblY4
        '
        Me.lblY4.AutoSize = True
        Me.lblY4.BackColor = System.Drawing.Color.Black
        Me.lblY4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblY4.Location = New System.Drawing.Point(26, 39)
        Me.lblY4.Name = "lblY4"
        Me.lblY4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblY4.Size = New System.Drawing.Size(30, 13)
        Me.lblY4.TabIndex = 101
        Me.lblY4.Text = "lblY4"
        Me.lblY4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblY5
        '
        Me.lblY5.AutoSize = True
        Me.lblY5.BackColor = System.Drawing.Color.Black
        Me.lblY5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblY5.Location = New System.Drawing.Point(26, 4)
        Me.lblY5.Name = "lblY5"
        Me.lblY5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblY5.Size = New System.Drawing.Size(30, 13)
        Me.lblY5.TabIndex = 100
        Me.lblY5.Text = "lblY5"
        Me.lblY5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Black
        Me.GroupBox4.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox4.Location = New System.Drawing.Point(426, 176)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox4.Size = New System.Drawing.Size(350, 202)
        Me.GroupBox4.TabIndex = 134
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
        Me.LineShape1.Name = ""
        Me.LineShape1.X1 = 71
        Me.LineShape1.X2 = 63
        Me.LineShape1.Y1 = 201
        Me.LineShape1.Y2 = 19
        '
        'LineShape24
        '
        Me.LineShape24.Name = ""
        Me.LineShape24.X1 = 483
        Me.LineShape24.X2 = -117
        Me.LineShape24.Y1 = 199
        Me.LineShape24.Y2 = 199
        '
        'LineShape22
        '
        Me.LineShape22.Name = ""
        Me.LineShape22.X1 = 483
        Me.LineShape22.X2 = -117
        Me.LineShape22.Y1 = 1
        Me.LineShape22.Y2 = 1
        '
        'LineShape20
        '
        Me.LineShape20.Name = ""
        Me.LineShape20.X1 = 483
        Me.LineShape20.X2 = -117
        Me.LineShape20.Y1 = 0
        Me.LineShape20.Y2 = 0
        '
        'LineShape16
        '
        Me.LineShape16.Name = ""
        Me.LineShape16.X1 = 350
        Me.LineShape16.X2 = 350
        Me.LineShape16.Y1 = 300
        Me.LineShape16.Y2 = -100
        '
        'LineShape14
        '
        Me.LineShape14.Name = ""
        Me.LineShape14.X1 = 0
        Me.LineShape14.X2 = 0
        Me.LineShape14.Y1 = 323
        Me.LineShape14.Y2 = -77
        '
        'LineShape23
        '
        Me.LineShape23.Name = ""
        Me.LineShape23.X1 = 600
        Me.LineShape23.X2 = 0
        Me.LineShape23.Y1 = 350
        Me.LineShape23.Y2 = 350
        '
        'LineShape21
        '
        Me.LineShape21.Name = ""
        Me.LineShape21.X1 = 600
        Me.LineShape21.X2 = 0
        Me.LineShape21.Y1 = 300
        Me.LineShape21.Y2 = 300
        '
        'LineShape19
        '
        Me.LineShape19.Name = ""
        Me.LineShape19.X1 = 600
        Me.LineShape19.X2 = 0
        Me.LineShape19.Y1 = 250
        Me.LineShape19.Y2 = 250
        '
        'LineShape17
        '
        Me.LineShape17.Name = ""
        Me.LineShape17.X1 = 600
        Me.LineShape17.X2 = 0
        Me.LineShape17.Y1 = 200
        Me.LineShape17.Y2 = 200
        '
        'LineShape13
        '
        Me.LineShape13.Name = ""
        Me.LineShape13.X1 = 550
        Me.LineShape13.X2 = 550
        Me.LineShape13.Y1 = 399
        Me.LineShape13.Y2 = -1
        '
        'LineShape12
        '
        Me.LineShape12.Name = ""
        Me.LineShape12.X1 = 500
        Me.LineShape12.X2 = 500
        Me.LineShape12.Y1 = 399
        Me.LineShape12.Y2 = -1
        '
        'LineShape11
        '
        Me.LineShape11.Name = ""
        Me.LineShape11.X1 = 450
        Me.LineShape11.X2 = 450
        Me.LineShape11.Y1 = 397
        Me.LineShape11.Y2 = -3
        '
        'LineShape10
        '
        Me.LineShape10.Name = ""
        Me.LineShape10.X1 = 400
        Me.LineShape10.X2 = 400
        Me.LineShape10.Y1 = 399
        Me.LineShape10.Y2 = -1
        '
        'LineShape8
        '
        Me.LineShape8.Name = ""
        Me.LineShape8.X1 = 350
        Me.LineShape8.X2 = 350
        Me.LineShape8.Y1 = 399
        Me.LineShape8.Y2 = -1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(36, 371)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(290, 20)
        Me.Label1.TabIndex = 135
        Me.Label1.Text = " Drawing with JM60 EVB Accelerometer"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(15, 15)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(317, 101)
        Me.PictureBox2.TabIndex = 136
        Me.PictureBox2.TabStop = False
        '
        'accelerometer
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(794, 497)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.picUSB)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.zBar)
        Me.Controls.Add(Me.yBar)
        Me.Controls.Add(Me.xBar)
        Me.Controls.Add(Me.picChecksumSt)
        Me.Controls.Add(Me.groupbox5)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(802, 531)
        Me.Name = "accelerometer"
        Me.Text = "Galmevan JM60 Data Acquisition V1.0    (AN3582)   Accelerometer Demo"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChecksumSt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.yBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUSB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents groupbox5 As System.Windows.Forms.Panel
    Friend WithEvents picChecksumSt As System.Windows.Forms.PictureBox
    Friend WithEvents xBar As System.Windows.Forms.PictureBox
    Friend WithEvents yBar As System.Windows.Forms.PictureBox
    Friend WithEvents zBar As System.Windows.Forms.PictureBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents txtHelp As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents picUSB As System.Windows.Forms.PictureBox
    Friend WithEvents Timer_chkJM60 As System.Windows.Forms.Timer
    Friend WithEvents Timer_openUSB As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox4 As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape24 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape22 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape20 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape16 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape14 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape23 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape21 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape19 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape17 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape13 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblY1 As System.Windows.Forms.Label
    Friend WithEvents lblY2 As System.Windows.Forms.Label
    Friend WithEvents lblY3 As System.Windows.Forms.Label
    Friend WithEvents lblY4 As System.Windows.Forms.Label
    Friend WithEvents lblY5 As System.Windows.Forms.Label
    Friend WithEvents txtTimeDiv As System.Windows.Forms.Label
End Class
