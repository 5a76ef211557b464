<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bootloader
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Bootloader))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Timer_chkJM60 = New System.Windows.Forms.Timer(Me.components)
        Me.btnOpenfile = New System.Windows.Forms.Button()
        Me.rtextboxStatus = New System.Windows.Forms.RichTextBox()
        Me.txtHelp = New System.Windows.Forms.Label()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.chkBtnErase = New System.Windows.Forms.Button()
        Me.chkBtnBlank = New System.Windows.Forms.Button()
        Me.chkBtnProgram = New System.Windows.Forms.Button()
        Me.chkBtnVerify = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Timer_pause = New System.Windows.Forms.Timer(Me.components)
        Me.picErase_1 = New System.Windows.Forms.PictureBox()
        Me.picErase_2 = New System.Windows.Forms.PictureBox()
        Me.picErase_3 = New System.Windows.Forms.PictureBox()
        Me.picErase_4 = New System.Windows.Forms.PictureBox()
        Me.picErase_5 = New System.Windows.Forms.PictureBox()
        Me.picErase_6 = New System.Windows.Forms.PictureBox()
        Me.picErase_7 = New System.Windows.Forms.PictureBox()
        Me.picBlankCheck_7 = New System.Windows.Forms.PictureBox()
        Me.picBlankCheck_6 = New System.Windows.Forms.PictureBox()
        Me.picBlankCheck_5 = New System.Windows.Forms.PictureBox()
        Me.picBlankCheck_4 = New System.Windows.Forms.PictureBox()
        Me.picBlankCheck_3 = New System.Windows.Forms.PictureBox()
        Me.picBlankCheck_2 = New System.Windows.Forms.PictureBox()
        Me.picBlankCheck_1 = New System.Windows.Forms.PictureBox()
        Me.picChecksum_7 = New System.Windows.Forms.PictureBox()
        Me.picChecksum_6 = New System.Windows.Forms.PictureBox()
        Me.picChecksum_5 = New System.Windows.Forms.PictureBox()
        Me.picChecksum_4 = New System.Windows.Forms.PictureBox()
        Me.picChecksum_3 = New System.Windows.Forms.PictureBox()
        Me.picChecksum_2 = New System.Windows.Forms.PictureBox()
        Me.picChecksum_1 = New System.Windows.Forms.PictureBox()
        Me.picVerify_7 = New System.Windows.Forms.PictureBox()
        Me.picVerify_6 = New System.Windows.Forms.PictureBox()
        Me.picVerify_5 = New System.Windows.Forms.PictureBox()
        Me.picVerify_4 = New System.Windows.Forms.PictureBox()
        Me.picVerify_3 = New System.Windows.Forms.PictureBox()
        Me.picVerify_2 = New System.Windows.Forms.PictureBox()
        Me.picVerify_1 = New System.Windows.Forms.PictureBox()
        Me.picProgram_7 = New System.Windows.Forms.PictureBox()
        Me.picProgram_6 = New System.Windows.Forms.PictureBox()
        Me.picProgram_5 = New System.Windows.Forms.PictureBox()
        Me.picProgram_4 = New System.Windows.Forms.PictureBox()
        Me.picProgram_3 = New System.Windows.Forms.PictureBox()
        Me.picProgram_2 = New System.Windows.Forms.PictureBox()
        Me.picProgram_1 = New System.Windows.Forms.PictureBox()
        Me.Timer_blinkProgressBar = New System.Windows.Forms.Timer(Me.components)
        Me.comboLastfile = New System.Windows.Forms.ComboBox()
        Me.txtpaso = New System.Windows.Forms.RichTextBox()
        Me.btnErase = New System.Windows.Forms.Button()
        Me.btnBlank = New System.Windows.Forms.Button()
        Me.btnProgram = New System.Windows.Forms.Button()
        Me.btnVerify = New System.Windows.Forms.Button()
        Me.btnChecksum = New System.Windows.Forms.Button()
        Me.btnAuto = New System.Windows.Forms.Button()
        Me.chkButtonChksum = New System.Windows.Forms.Button()
        Me.picUSB = New System.Windows.Forms.PictureBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Timer_openUSB = New System.Windows.Forms.Timer(Me.components)
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.picEraseSt = New System.Windows.Forms.PictureBox()
        Me.picBlankSt = New System.Windows.Forms.PictureBox()
        Me.picProgramSt = New System.Windows.Forms.PictureBox()
        Me.picVerifySt = New System.Windows.Forms.PictureBox()
        Me.picChecksumSt = New System.Windows.Forms.PictureBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picErase_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picErase_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picErase_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picErase_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picErase_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picErase_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picErase_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBlankCheck_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBlankCheck_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBlankCheck_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBlankCheck_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBlankCheck_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBlankCheck_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBlankCheck_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChecksum_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChecksum_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChecksum_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChecksum_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChecksum_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChecksum_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChecksum_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVerify_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVerify_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVerify_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVerify_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVerify_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVerify_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVerify_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgram_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgram_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgram_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgram_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgram_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgram_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgram_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEraseSt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBlankSt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgramSt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVerifySt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChecksumSt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 255)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 24)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Todo WinUSb"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(800, 600)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(12, 140)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 40)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "JM60 Escribir y leer"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Timer_chkJM60
        '
        Me.Timer_chkJM60.Interval = 1000
        '
        'btnOpenfile
        '
        Me.btnOpenfile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpenfile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOpenfile.Image = CType(resources.GetObject("btnOpenfile.Image"), System.Drawing.Image)
        Me.btnOpenfile.Location = New System.Drawing.Point(220, 212)
        Me.btnOpenfile.Name = "btnOpenfile"
        Me.btnOpenfile.Size = New System.Drawing.Size(20, 19)
        Me.btnOpenfile.TabIndex = 8
        Me.btnOpenfile.UseVisualStyleBackColor = True
        '
        'rtextboxStatus
        '
        Me.rtextboxStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtextboxStatus.Location = New System.Drawing.Point(568, 161)
        Me.rtextboxStatus.Name = "rtextboxStatus"
        Me.rtextboxStatus.Size = New System.Drawing.Size(186, 229)
        Me.rtextboxStatus.TabIndex = 9
        Me.rtextboxStatus.Text = ""
        '
        'txtHelp
        '
        Me.txtHelp.AutoSize = True
        Me.txtHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHelp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.txtHelp.Location = New System.Drawing.Point(587, 12)
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.Size = New System.Drawing.Size(79, 15)
        Me.txtHelp.TabIndex = 10
        Me.txtHelp.Text = "Open .S19 File"
        '
        'btnExecute
        '
        Me.btnExecute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExecute.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExecute.Image = CType(resources.GetObject("btnExecute.Image"), System.Drawing.Image)
        Me.btnExecute.Location = New System.Drawing.Point(393, 297)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(66, 21)
        Me.btnExecute.TabIndex = 11
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'chkBtnErase
        '
        Me.chkBtnErase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkBtnErase.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkBtnErase.Image = CType(resources.GetObject("chkBtnErase.Image"), System.Drawing.Image)
        Me.chkBtnErase.Location = New System.Drawing.Point(350, 149)
        Me.chkBtnErase.Name = "chkBtnErase"
        Me.chkBtnErase.Size = New System.Drawing.Size(24, 22)
        Me.chkBtnErase.TabIndex = 12
        Me.chkBtnErase.UseVisualStyleBackColor = True
        '
        'chkBtnBlank
        '
        Me.chkBtnBlank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkBtnBlank.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkBtnBlank.Image = CType(resources.GetObject("chkBtnBlank.Image"), System.Drawing.Image)
        Me.chkBtnBlank.Location = New System.Drawing.Point(350, 172)
        Me.chkBtnBlank.Name = "chkBtnBlank"
        Me.chkBtnBlank.Size = New System.Drawing.Size(24, 22)
        Me.chkBtnBlank.TabIndex = 13
        Me.chkBtnBlank.UseVisualStyleBackColor = True
        '
        'chkBtnProgram
        '
        Me.chkBtnProgram.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkBtnProgram.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkBtnProgram.Image = CType(resources.GetObject("chkBtnProgram.Image"), System.Drawing.Image)
        Me.chkBtnProgram.Location = New System.Drawing.Point(350, 196)
        Me.chkBtnProgram.Name = "chkBtnProgram"
        Me.chkBtnProgram.Size = New System.Drawing.Size(24, 22)
        Me.chkBtnProgram.TabIndex = 14
        Me.chkBtnProgram.UseVisualStyleBackColor = True
        '
        'chkBtnVerify
        '
        Me.chkBtnVerify.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkBtnVerify.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkBtnVerify.Image = CType(resources.GetObject("chkBtnVerify.Image"), System.Drawing.Image)
        Me.chkBtnVerify.Location = New System.Drawing.Point(350, 220)
        Me.chkBtnVerify.Name = "chkBtnVerify"
        Me.chkBtnVerify.Size = New System.Drawing.Size(24, 22)
        Me.chkBtnVerify.TabIndex = 15
        Me.chkBtnVerify.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(12, 285)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(98, 19)
        Me.Button6.TabIndex = 16
        Me.Button6.Text = "Test Barra"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'Timer_pause
        '
        Me.Timer_pause.Interval = 1
        '
        'picErase_1
        '
        Me.picErase_1.BackColor = System.Drawing.Color.Transparent
        Me.picErase_1.Image = CType(resources.GetObject("picErase_1.Image"), System.Drawing.Image)
        Me.picErase_1.Location = New System.Drawing.Point(385, 324)
        Me.picErase_1.Name = "picErase_1"
        Me.picErase_1.Size = New System.Drawing.Size(10, 10)
        Me.picErase_1.TabIndex = 17
        Me.picErase_1.TabStop = False
        '
        'picErase_2
        '
        Me.picErase_2.BackColor = System.Drawing.Color.Transparent
        Me.picErase_2.Image = CType(resources.GetObject("picErase_2.Image"), System.Drawing.Image)
        Me.picErase_2.Location = New System.Drawing.Point(397, 324)
        Me.picErase_2.Name = "picErase_2"
        Me.picErase_2.Size = New System.Drawing.Size(10, 10)
        Me.picErase_2.TabIndex = 18
        Me.picErase_2.TabStop = False
        '
        'picErase_3
        '
        Me.picErase_3.BackColor = System.Drawing.Color.Transparent
        Me.picErase_3.Image = CType(resources.GetObject("picErase_3.Image"), System.Drawing.Image)
        Me.picErase_3.Location = New System.Drawing.Point(409, 324)
        Me.picErase_3.Name = "picErase_3"
        Me.picErase_3.Size = New System.Drawing.Size(10, 10)
        Me.picErase_3.TabIndex = 19
        Me.picErase_3.TabStop = False
        '
        'picErase_4
        '
        Me.picErase_4.BackColor = System.Drawing.Color.Transparent
        Me.picErase_4.Image = CType(resources.GetObject("picErase_4.Image"), System.Drawing.Image)
        Me.picErase_4.Location = New System.Drawing.Point(421, 324)
        Me.picErase_4.Name = "picErase_4"
        Me.picErase_4.Size = New System.Drawing.Size(10, 10)
        Me.picErase_4.TabIndex = 20
        Me.picErase_4.TabStop = False
        '
        'picErase_5
        '
        Me.picErase_5.BackColor = System.Drawing.Color.Transparent
        Me.picErase_5.Image = CType(resources.GetObject("picErase_5.Image"), System.Drawing.Image)
        Me.picErase_5.Location = New System.Drawing.Point(433, 324)
        Me.picErase_5.Name = "picErase_5"
        Me.picErase_5.Size = New System.Drawing.Size(10, 10)
        Me.picErase_5.TabIndex = 21
        Me.picErase_5.TabStop = False
        '
        'picErase_6
        '
        Me.picErase_6.BackColor = System.Drawing.Color.Transparent
        Me.picErase_6.Image = CType(resources.GetObject("picErase_6.Image"), System.Drawing.Image)
        Me.picErase_6.Location = New System.Drawing.Point(445, 324)
        Me.picErase_6.Name = "picErase_6"
        Me.picErase_6.Size = New System.Drawing.Size(10, 10)
        Me.picErase_6.TabIndex = 22
        Me.picErase_6.TabStop = False
        '
        'picErase_7
        '
        Me.picErase_7.BackColor = System.Drawing.Color.Transparent
        Me.picErase_7.Image = CType(resources.GetObject("picErase_7.Image"), System.Drawing.Image)
        Me.picErase_7.Location = New System.Drawing.Point(457, 324)
        Me.picErase_7.Name = "picErase_7"
        Me.picErase_7.Size = New System.Drawing.Size(10, 10)
        Me.picErase_7.TabIndex = 23
        Me.picErase_7.TabStop = False
        '
        'picBlankCheck_7
        '
        Me.picBlankCheck_7.BackColor = System.Drawing.Color.Transparent
        Me.picBlankCheck_7.Image = CType(resources.GetObject("picBlankCheck_7.Image"), System.Drawing.Image)
        Me.picBlankCheck_7.Location = New System.Drawing.Point(457, 336)
        Me.picBlankCheck_7.Name = "picBlankCheck_7"
        Me.picBlankCheck_7.Size = New System.Drawing.Size(10, 10)
        Me.picBlankCheck_7.TabIndex = 30
        Me.picBlankCheck_7.TabStop = False
        '
        'picBlankCheck_6
        '
        Me.picBlankCheck_6.BackColor = System.Drawing.Color.Transparent
        Me.picBlankCheck_6.Image = CType(resources.GetObject("picBlankCheck_6.Image"), System.Drawing.Image)
        Me.picBlankCheck_6.Location = New System.Drawing.Point(445, 336)
        Me.picBlankCheck_6.Name = "picBlankCheck_6"
        Me.picBlankCheck_6.Size = New System.Drawing.Size(10, 10)
        Me.picBlankCheck_6.TabIndex = 29
        Me.picBlankCheck_6.TabStop = False
        '
        'picBlankCheck_5
        '
        Me.picBlankCheck_5.BackColor = System.Drawing.Color.Transparent
        Me.picBlankCheck_5.Image = CType(resources.GetObject("picBlankCheck_5.Image"), System.Drawing.Image)
        Me.picBlankCheck_5.Location = New System.Drawing.Point(433, 336)
        Me.picBlankCheck_5.Name = "picBlankCheck_5"
        Me.picBlankCheck_5.Size = New System.Drawing.Size(10, 10)
        Me.picBlankCheck_5.TabIndex = 28
        Me.picBlankCheck_5.TabStop = False
        '
        'picBlankCheck_4
        '
        Me.picBlankCheck_4.BackColor = System.Drawing.Color.Transparent
        Me.picBlankCheck_4.Image = CType(resources.GetObject("picBlankCheck_4.Image"), System.Drawing.Image)
        Me.picBlankCheck_4.Location = New System.Drawing.Point(421, 336)
        Me.picBlankCheck_4.Name = "picBlankCheck_4"
        Me.picBlankCheck_4.Size = New System.Drawing.Size(10, 10)
        Me.picBlankCheck_4.TabIndex = 27
        Me.picBlankCheck_4.TabStop = False
        '
        'picBlankCheck_3
        '
        Me.picBlankCheck_3.BackColor = System.Drawing.Color.Transparent
        Me.picBlankCheck_3.Image = CType(resources.GetObject("picBlankCheck_3.Image"), System.Drawing.Image)
        Me.picBlankCheck_3.Location = New System.Drawing.Point(409, 336)
        Me.picBlankCheck_3.Name = "picBlankCheck_3"
        Me.picBlankCheck_3.Size = New System.Drawing.Size(10, 10)
        Me.picBlankCheck_3.TabIndex = 26
        Me.picBlankCheck_3.TabStop = False
        '
        'picBlankCheck_2
        '
        Me.picBlankCheck_2.BackColor = System.Drawing.Color.Transparent
        Me.picBlankCheck_2.Image = CType(resources.GetObject("picBlankCheck_2.Image"), System.Drawing.Image)
        Me.picBlankCheck_2.Location = New System.Drawing.Point(397, 336)
        Me.picBlankCheck_2.Name = "picBlankCheck_2"
        Me.picBlankCheck_2.Size = New System.Drawing.Size(10, 10)
        Me.picBlankCheck_2.TabIndex = 25
        Me.picBlankCheck_2.TabStop = False
        '
        'picBlankCheck_1
        '
        Me.picBlankCheck_1.BackColor = System.Drawing.Color.Transparent
        Me.picBlankCheck_1.Image = CType(resources.GetObject("picBlankCheck_1.Image"), System.Drawing.Image)
        Me.picBlankCheck_1.Location = New System.Drawing.Point(385, 336)
        Me.picBlankCheck_1.Name = "picBlankCheck_1"
        Me.picBlankCheck_1.Size = New System.Drawing.Size(10, 10)
        Me.picBlankCheck_1.TabIndex = 24
        Me.picBlankCheck_1.TabStop = False
        '
        'picChecksum_7
        '
        Me.picChecksum_7.BackColor = System.Drawing.Color.Transparent
        Me.picChecksum_7.Image = CType(resources.GetObject("picChecksum_7.Image"), System.Drawing.Image)
        Me.picChecksum_7.Location = New System.Drawing.Point(457, 372)
        Me.picChecksum_7.Name = "picChecksum_7"
        Me.picChecksum_7.Size = New System.Drawing.Size(10, 10)
        Me.picChecksum_7.TabIndex = 44
        Me.picChecksum_7.TabStop = False
        '
        'picChecksum_6
        '
        Me.picChecksum_6.BackColor = System.Drawing.Color.Transparent
        Me.picChecksum_6.Image = CType(resources.GetObject("picChecksum_6.Image"), System.Drawing.Image)
        Me.picChecksum_6.Location = New System.Drawing.Point(445, 372)
        Me.picChecksum_6.Name = "picChecksum_6"
        Me.picChecksum_6.Size = New System.Drawing.Size(10, 10)
        Me.picChecksum_6.TabIndex = 43
        Me.picChecksum_6.TabStop = False
        '
        'picChecksum_5
        '
        Me.picChecksum_5.BackColor = System.Drawing.Color.Transparent
        Me.picChecksum_5.Image = CType(resources.GetObject("picChecksum_5.Image"), System.Drawing.Image)
        Me.picChecksum_5.Location = New System.Drawing.Point(433, 372)
        Me.picChecksum_5.Name = "picChecksum_5"
        Me.picChecksum_5.Size = New System.Drawing.Size(10, 10)
        Me.picChecksum_5.TabIndex = 42
        Me.picChecksum_5.TabStop = False
        '
        'picChecksum_4
        '
        Me.picChecksum_4.BackColor = System.Drawing.Color.Transparent
        Me.picChecksum_4.Image = CType(resources.GetObject("picChecksum_4.Image"), System.Drawing.Image)
        Me.picChecksum_4.Location = New System.Drawing.Point(421, 372)
        Me.picChecksum_4.Name = "picChecksum_4"
        Me.picChecksum_4.Size = New System.Drawing.Size(10, 10)
        Me.picChecksum_4.TabIndex = 41
        Me.picChecksum_4.TabStop = False
        '
        'picChecksum_3
        '
        Me.picChecksum_3.BackColor = System.Drawing.Color.Transparent
        Me.picChecksum_3.Image = CType(resources.GetObject("picChecksum_3.Image"), System.Drawing.Image)
        Me.picChecksum_3.Location = New System.Drawing.Point(409, 372)
        Me.picChecksum_3.Name = "picChecksum_3"
        Me.picChecksum_3.Size = New System.Drawing.Size(10, 10)
        Me.picChecksum_3.TabIndex = 40
        Me.picChecksum_3.TabStop = False
        '
        'picChecksum_2
        '
        Me.picChecksum_2.BackColor = System.Drawing.Color.Transparent
        Me.picChecksum_2.Image = CType(resources.GetObject("picChecksum_2.Image"), System.Drawing.Image)
        Me.picChecksum_2.Location = New System.Drawing.Point(397, 372)
        Me.picChecksum_2.Name = "picChecksum_2"
        Me.picChecksum_2.Size = New System.Drawing.Size(10, 10)
        Me.picChecksum_2.TabIndex = 39
        Me.picChecksum_2.TabStop = False
        '
        'picChecksum_1
        '
        Me.picChecksum_1.BackColor = System.Drawing.Color.Transparent
        Me.picChecksum_1.Image = CType(resources.GetObject("picChecksum_1.Image"), System.Drawing.Image)
        Me.picChecksum_1.Location = New System.Drawing.Point(385, 372)
        Me.picChecksum_1.Name = "picChecksum_1"
        Me.picChecksum_1.Size = New System.Drawing.Size(10, 10)
        Me.picChecksum_1.TabIndex = 38
        Me.picChecksum_1.TabStop = False
        '
        'picVerify_7
        '
        Me.picVerify_7.BackColor = System.Drawing.Color.Transparent
        Me.picVerify_7.Image = CType(resources.GetObject("picVerify_7.Image"), System.Drawing.Image)
        Me.picVerify_7.Location = New System.Drawing.Point(457, 360)
        Me.picVerify_7.Name = "picVerify_7"
        Me.picVerify_7.Size = New System.Drawing.Size(10, 10)
        Me.picVerify_7.TabIndex = 37
        Me.picVerify_7.TabStop = False
        '
        'picVerify_6
        '
        Me.picVerify_6.BackColor = System.Drawing.Color.Transparent
        Me.picVerify_6.Image = CType(resources.GetObject("picVerify_6.Image"), System.Drawing.Image)
        Me.picVerify_6.Location = New System.Drawing.Point(445, 360)
        Me.picVerify_6.Name = "picVerify_6"
        Me.picVerify_6.Size = New System.Drawing.Size(10, 10)
        Me.picVerify_6.TabIndex = 36
        Me.picVerify_6.TabStop = False
        '
        'picVerify_5
        '
        Me.picVerify_5.BackColor = System.Drawing.Color.Transparent
        Me.picVerify_5.Image = CType(resources.GetObject("picVerify_5.Image"), System.Drawing.Image)
        Me.picVerify_5.Location = New System.Drawing.Point(433, 360)
        Me.picVerify_5.Name = "picVerify_5"
        Me.picVerify_5.Size = New System.Drawing.Size(10, 10)
        Me.picVerify_5.TabIndex = 35
        Me.picVerify_5.TabStop = False
        '
        'picVerify_4
        '
        Me.picVerify_4.BackColor = System.Drawing.Color.Transparent
        Me.picVerify_4.Image = CType(resources.GetObject("picVerify_4.Image"), System.Drawing.Image)
        Me.picVerify_4.Location = New System.Drawing.Point(421, 360)
        Me.picVerify_4.Name = "picVerify_4"
        Me.picVerify_4.Size = New System.Drawing.Size(10, 10)
        Me.picVerify_4.TabIndex = 34
        Me.picVerify_4.TabStop = False
        '
        'picVerify_3
        '
        Me.picVerify_3.BackColor = System.Drawing.Color.Transparent
        Me.picVerify_3.Image = CType(resources.GetObject("picVerify_3.Image"), System.Drawing.Image)
        Me.picVerify_3.Location = New System.Drawing.Point(409, 360)
        Me.picVerify_3.Name = "picVerify_3"
        Me.picVerify_3.Size = New System.Drawing.Size(10, 10)
        Me.picVerify_3.TabIndex = 33
        Me.picVerify_3.TabStop = False
        '
        'picVerify_2
        '
        Me.picVerify_2.BackColor = System.Drawing.Color.Transparent
        Me.picVerify_2.Image = CType(resources.GetObject("picVerify_2.Image"), System.Drawing.Image)
        Me.picVerify_2.Location = New System.Drawing.Point(397, 360)
        Me.picVerify_2.Name = "picVerify_2"
        Me.picVerify_2.Size = New System.Drawing.Size(10, 10)
        Me.picVerify_2.TabIndex = 32
        Me.picVerify_2.TabStop = False
        '
        'picVerify_1
        '
        Me.picVerify_1.BackColor = System.Drawing.Color.Transparent
        Me.picVerify_1.Image = CType(resources.GetObject("picVerify_1.Image"), System.Drawing.Image)
        Me.picVerify_1.Location = New System.Drawing.Point(385, 360)
        Me.picVerify_1.Name = "picVerify_1"
        Me.picVerify_1.Size = New System.Drawing.Size(10, 10)
        Me.picVerify_1.TabIndex = 31
        Me.picVerify_1.TabStop = False
        '
        'picProgram_7
        '
        Me.picProgram_7.BackColor = System.Drawing.Color.Transparent
        Me.picProgram_7.Image = CType(resources.GetObject("picProgram_7.Image"), System.Drawing.Image)
        Me.picProgram_7.Location = New System.Drawing.Point(457, 348)
        Me.picProgram_7.Name = "picProgram_7"
        Me.picProgram_7.Size = New System.Drawing.Size(10, 10)
        Me.picProgram_7.TabIndex = 51
        Me.picProgram_7.TabStop = False
        '
        'picProgram_6
        '
        Me.picProgram_6.BackColor = System.Drawing.Color.Transparent
        Me.picProgram_6.Image = CType(resources.GetObject("picProgram_6.Image"), System.Drawing.Image)
        Me.picProgram_6.Location = New System.Drawing.Point(445, 348)
        Me.picProgram_6.Name = "picProgram_6"
        Me.picProgram_6.Size = New System.Drawing.Size(10, 10)
        Me.picProgram_6.TabIndex = 50
        Me.picProgram_6.TabStop = False
        '
        'picProgram_5
        '
        Me.picProgram_5.BackColor = System.Drawing.Color.Transparent
        Me.picProgram_5.Image = CType(resources.GetObject("picProgram_5.Image"), System.Drawing.Image)
        Me.picProgram_5.Location = New System.Drawing.Point(433, 348)
        Me.picProgram_5.Name = "picProgram_5"
        Me.picProgram_5.Size = New System.Drawing.Size(10, 10)
        Me.picProgram_5.TabIndex = 49
        Me.picProgram_5.TabStop = False
        '
        'picProgram_4
        '
        Me.picProgram_4.BackColor = System.Drawing.Color.Transparent
        Me.picProgram_4.Image = CType(resources.GetObject("picProgram_4.Image"), System.Drawing.Image)
        Me.picProgram_4.Location = New System.Drawing.Point(421, 348)
        Me.picProgram_4.Name = "picProgram_4"
        Me.picProgram_4.Size = New System.Drawing.Size(10, 10)
        Me.picProgram_4.TabIndex = 48
        Me.picProgram_4.TabStop = False
        '
        'picProgram_3
        '
        Me.picProgram_3.BackColor = System.Drawing.Color.Transparent
        Me.picProgram_3.Image = CType(resources.GetObject("picProgram_3.Image"), System.Drawing.Image)
        Me.picProgram_3.Location = New System.Drawing.Point(409, 348)
        Me.picProgram_3.Name = "picProgram_3"
        Me.picProgram_3.Size = New System.Drawing.Size(10, 10)
        Me.picProgram_3.TabIndex = 47
        Me.picProgram_3.TabStop = False
        '
        'picProgram_2
        '
        Me.picProgram_2.BackColor = System.Drawing.Color.Transparent
        Me.picProgram_2.Image = CType(resources.GetObject("picProgram_2.Image"), System.Drawing.Image)
        Me.picProgram_2.Location = New System.Drawing.Point(397, 348)
        Me.picProgram_2.Name = "picProgram_2"
        Me.picProgram_2.Size = New System.Drawing.Size(10, 10)
        Me.picProgram_2.TabIndex = 46
        Me.picProgram_2.TabStop = False
        '
        'picProgram_1
        '
        Me.picProgram_1.BackColor = System.Drawing.Color.Transparent
        Me.picProgram_1.Image = CType(resources.GetObject("picProgram_1.Image"), System.Drawing.Image)
        Me.picProgram_1.Location = New System.Drawing.Point(385, 348)
        Me.picProgram_1.Name = "picProgram_1"
        Me.picProgram_1.Size = New System.Drawing.Size(10, 10)
        Me.picProgram_1.TabIndex = 45
        Me.picProgram_1.TabStop = False
        '
        'Timer_blinkProgressBar
        '
        Me.Timer_blinkProgressBar.Interval = 20
        '
        'comboLastfile
        '
        Me.comboLastfile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.comboLastfile.FormattingEnabled = True
        Me.comboLastfile.Location = New System.Drawing.Point(74, 210)
        Me.comboLastfile.Name = "comboLastfile"
        Me.comboLastfile.Size = New System.Drawing.Size(140, 21)
        Me.comboLastfile.TabIndex = 53
        '
        'txtpaso
        '
        Me.txtpaso.Location = New System.Drawing.Point(445, 477)
        Me.txtpaso.Name = "txtpaso"
        Me.txtpaso.Size = New System.Drawing.Size(304, 248)
        Me.txtpaso.TabIndex = 55
        Me.txtpaso.Text = ""
        Me.txtpaso.Visible = False
        '
        'btnErase
        '
        Me.btnErase.BackColor = System.Drawing.Color.Fuchsia
        Me.btnErase.BackgroundImage = CType(resources.GetObject("btnErase.BackgroundImage"), System.Drawing.Image)
        Me.btnErase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnErase.FlatAppearance.BorderSize = 0
        Me.btnErase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnErase.Image = CType(resources.GetObject("btnErase.Image"), System.Drawing.Image)
        Me.btnErase.Location = New System.Drawing.Point(378, 149)
        Me.btnErase.Name = "btnErase"
        Me.btnErase.Size = New System.Drawing.Size(99, 22)
        Me.btnErase.TabIndex = 56
        Me.btnErase.UseVisualStyleBackColor = False
        '
        'btnBlank
        '
        Me.btnBlank.BackColor = System.Drawing.Color.White
        Me.btnBlank.BackgroundImage = CType(resources.GetObject("btnBlank.BackgroundImage"), System.Drawing.Image)
        Me.btnBlank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBlank.FlatAppearance.BorderSize = 0
        Me.btnBlank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBlank.Image = CType(resources.GetObject("btnBlank.Image"), System.Drawing.Image)
        Me.btnBlank.Location = New System.Drawing.Point(375, 172)
        Me.btnBlank.Name = "btnBlank"
        Me.btnBlank.Size = New System.Drawing.Size(99, 22)
        Me.btnBlank.TabIndex = 57
        Me.btnBlank.UseVisualStyleBackColor = False
        '
        'btnProgram
        '
        Me.btnProgram.BackColor = System.Drawing.Color.White
        Me.btnProgram.BackgroundImage = CType(resources.GetObject("btnProgram.BackgroundImage"), System.Drawing.Image)
        Me.btnProgram.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProgram.FlatAppearance.BorderSize = 0
        Me.btnProgram.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProgram.Image = CType(resources.GetObject("btnProgram.Image"), System.Drawing.Image)
        Me.btnProgram.Location = New System.Drawing.Point(375, 196)
        Me.btnProgram.Name = "btnProgram"
        Me.btnProgram.Size = New System.Drawing.Size(102, 22)
        Me.btnProgram.TabIndex = 58
        Me.btnProgram.UseVisualStyleBackColor = False
        '
        'btnVerify
        '
        Me.btnVerify.BackColor = System.Drawing.Color.White
        Me.btnVerify.BackgroundImage = CType(resources.GetObject("btnVerify.BackgroundImage"), System.Drawing.Image)
        Me.btnVerify.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVerify.FlatAppearance.BorderSize = 0
        Me.btnVerify.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerify.Image = CType(resources.GetObject("btnVerify.Image"), System.Drawing.Image)
        Me.btnVerify.Location = New System.Drawing.Point(375, 220)
        Me.btnVerify.Name = "btnVerify"
        Me.btnVerify.Size = New System.Drawing.Size(99, 22)
        Me.btnVerify.TabIndex = 59
        Me.btnVerify.UseVisualStyleBackColor = False
        '
        'btnChecksum
        '
        Me.btnChecksum.BackColor = System.Drawing.Color.White
        Me.btnChecksum.BackgroundImage = CType(resources.GetObject("btnChecksum.BackgroundImage"), System.Drawing.Image)
        Me.btnChecksum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChecksum.FlatAppearance.BorderSize = 0
        Me.btnChecksum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChecksum.Image = CType(resources.GetObject("btnChecksum.Image"), System.Drawing.Image)
        Me.btnChecksum.Location = New System.Drawing.Point(375, 244)
        Me.btnChecksum.Name = "btnChecksum"
        Me.btnChecksum.Size = New System.Drawing.Size(102, 21)
        Me.btnChecksum.TabIndex = 60
        Me.btnChecksum.UseVisualStyleBackColor = False
        '
        'btnAuto
        '
        Me.btnAuto.BackColor = System.Drawing.Color.White
        Me.btnAuto.BackgroundImage = CType(resources.GetObject("btnAuto.BackgroundImage"), System.Drawing.Image)
        Me.btnAuto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAuto.FlatAppearance.BorderSize = 0
        Me.btnAuto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAuto.Image = CType(resources.GetObject("btnAuto.Image"), System.Drawing.Image)
        Me.btnAuto.Location = New System.Drawing.Point(375, 268)
        Me.btnAuto.Name = "btnAuto"
        Me.btnAuto.Size = New System.Drawing.Size(102, 21)
        Me.btnAuto.TabIndex = 61
        Me.btnAuto.UseVisualStyleBackColor = False
        '
        'chkButtonChksum
        '
        Me.chkButtonChksum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkButtonChksum.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkButtonChksum.Image = CType(resources.GetObject("chkButtonChksum.Image"), System.Drawing.Image)
        Me.chkButtonChksum.Location = New System.Drawing.Point(350, 244)
        Me.chkButtonChksum.Name = "chkButtonChksum"
        Me.chkButtonChksum.Size = New System.Drawing.Size(24, 22)
        Me.chkButtonChksum.TabIndex = 62
        Me.chkButtonChksum.UseVisualStyleBackColor = True
        '
        'picUSB
        '
        Me.picUSB.BackColor = System.Drawing.Color.Transparent
        Me.picUSB.Image = CType(resources.GetObject("picUSB.Image"), System.Drawing.Image)
        Me.picUSB.Location = New System.Drawing.Point(721, 448)
        Me.picUSB.Name = "picUSB"
        Me.picUSB.Size = New System.Drawing.Size(50, 23)
        Me.picUSB.TabIndex = 64
        Me.picUSB.TabStop = False
        '
        'Button13
        '
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Help
        Me.Button13.FlatAppearance.BorderSize = 0
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(723, 7)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(31, 22)
        Me.Button13.TabIndex = 66
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(209, 124)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(58, 36)
        Me.Button12.TabIndex = 67
        Me.Button12.Text = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.Visible = False
        '
        'Timer_openUSB
        '
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(12, 116)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(53, 18)
        Me.Button14.TabIndex = 68
        Me.Button14.Text = "Button14"
        Me.Button14.UseVisualStyleBackColor = True
        Me.Button14.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(549, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(126, 33)
        Me.Button2.TabIndex = 69
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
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
        Me.btnClose.TabIndex = 70
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(352, 270)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(18, 15)
        Me.Button4.TabIndex = 71
        Me.Button4.UseVisualStyleBackColor = True
        '
        'picEraseSt
        '
        Me.picEraseSt.BackColor = System.Drawing.Color.Transparent
        Me.picEraseSt.Image = CType(resources.GetObject("picEraseSt.Image"), System.Drawing.Image)
        Me.picEraseSt.Location = New System.Drawing.Point(480, 155)
        Me.picEraseSt.Name = "picEraseSt"
        Me.picEraseSt.Size = New System.Drawing.Size(20, 11)
        Me.picEraseSt.TabIndex = 72
        Me.picEraseSt.TabStop = False
        '
        'picBlankSt
        '
        Me.picBlankSt.BackColor = System.Drawing.Color.Transparent
        Me.picBlankSt.Image = CType(resources.GetObject("picBlankSt.Image"), System.Drawing.Image)
        Me.picBlankSt.Location = New System.Drawing.Point(480, 178)
        Me.picBlankSt.Name = "picBlankSt"
        Me.picBlankSt.Size = New System.Drawing.Size(20, 11)
        Me.picBlankSt.TabIndex = 73
        Me.picBlankSt.TabStop = False
        '
        'picProgramSt
        '
        Me.picProgramSt.BackColor = System.Drawing.Color.Transparent
        Me.picProgramSt.Image = CType(resources.GetObject("picProgramSt.Image"), System.Drawing.Image)
        Me.picProgramSt.Location = New System.Drawing.Point(480, 202)
        Me.picProgramSt.Name = "picProgramSt"
        Me.picProgramSt.Size = New System.Drawing.Size(20, 11)
        Me.picProgramSt.TabIndex = 74
        Me.picProgramSt.TabStop = False
        '
        'picVerifySt
        '
        Me.picVerifySt.BackColor = System.Drawing.Color.Transparent
        Me.picVerifySt.Image = CType(resources.GetObject("picVerifySt.Image"), System.Drawing.Image)
        Me.picVerifySt.Location = New System.Drawing.Point(480, 225)
        Me.picVerifySt.Name = "picVerifySt"
        Me.picVerifySt.Size = New System.Drawing.Size(20, 11)
        Me.picVerifySt.TabIndex = 75
        Me.picVerifySt.TabStop = False
        '
        'picChecksumSt
        '
        Me.picChecksumSt.BackColor = System.Drawing.Color.Transparent
        Me.picChecksumSt.Image = CType(resources.GetObject("picChecksumSt.Image"), System.Drawing.Image)
        Me.picChecksumSt.Location = New System.Drawing.Point(480, 250)
        Me.picChecksumSt.Name = "picChecksumSt"
        Me.picChecksumSt.Size = New System.Drawing.Size(20, 11)
        Me.picChecksumSt.TabIndex = 76
        Me.picChecksumSt.TabStop = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(370, 37)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(84, 23)
        Me.Button5.TabIndex = 77
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(360, 66)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(155, 27)
        Me.Button7.TabIndex = 78
        Me.Button7.Text = "escribir blank file s19"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(14, 14)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(317, 101)
        Me.PictureBox2.TabIndex = 131
        Me.PictureBox2.TabStop = False
        '
        'Bootloader
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(794, 497)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.picChecksumSt)
        Me.Controls.Add(Me.picVerifySt)
        Me.Controls.Add(Me.picProgramSt)
        Me.Controls.Add(Me.picBlankSt)
        Me.Controls.Add(Me.picEraseSt)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.picUSB)
        Me.Controls.Add(Me.chkButtonChksum)
        Me.Controls.Add(Me.btnAuto)
        Me.Controls.Add(Me.btnChecksum)
        Me.Controls.Add(Me.btnVerify)
        Me.Controls.Add(Me.btnProgram)
        Me.Controls.Add(Me.btnBlank)
        Me.Controls.Add(Me.btnErase)
        Me.Controls.Add(Me.txtpaso)
        Me.Controls.Add(Me.comboLastfile)
        Me.Controls.Add(Me.picProgram_7)
        Me.Controls.Add(Me.picProgram_6)
        Me.Controls.Add(Me.picProgram_5)
        Me.Controls.Add(Me.picProgram_4)
        Me.Controls.Add(Me.picProgram_3)
        Me.Controls.Add(Me.picProgram_2)
        Me.Controls.Add(Me.picProgram_1)
        Me.Controls.Add(Me.picChecksum_7)
        Me.Controls.Add(Me.picChecksum_6)
        Me.Controls.Add(Me.picChecksum_5)
        Me.Controls.Add(Me.picChecksum_4)
        Me.Controls.Add(Me.picChecksum_3)
        Me.Controls.Add(Me.picChecksum_2)
        Me.Controls.Add(Me.picChecksum_1)
        Me.Controls.Add(Me.picVerify_7)
        Me.Controls.Add(Me.picVerify_6)
        Me.Controls.Add(Me.picVerify_5)
        Me.Controls.Add(Me.picVerify_4)
        Me.Controls.Add(Me.picVerify_3)
        Me.Controls.Add(Me.picVerify_2)
        Me.Controls.Add(Me.picVerify_1)
        Me.Controls.Add(Me.picBlankCheck_7)
        Me.Controls.Add(Me.picBlankCheck_6)
        Me.Controls.Add(Me.picBlankCheck_5)
        Me.Controls.Add(Me.picBlankCheck_4)
        Me.Controls.Add(Me.picBlankCheck_3)
        Me.Controls.Add(Me.picBlankCheck_2)
        Me.Controls.Add(Me.picBlankCheck_1)
        Me.Controls.Add(Me.picErase_7)
        Me.Controls.Add(Me.picErase_6)
        Me.Controls.Add(Me.picErase_5)
        Me.Controls.Add(Me.picErase_4)
        Me.Controls.Add(Me.picErase_3)
        Me.Controls.Add(Me.picErase_2)
        Me.Controls.Add(Me.picErase_1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.chkBtnVerify)
        Me.Controls.Add(Me.chkBtnProgram)
        Me.Controls.Add(Me.chkBtnBlank)
        Me.Controls.Add(Me.chkBtnErase)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.rtextboxStatus)
        Me.Controls.Add(Me.btnOpenfile)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(802, 531)
        Me.Name = "Bootloader"
        Me.Text = "Galmevan JM60 Bootloader V1.1"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picErase_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picErase_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picErase_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picErase_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picErase_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picErase_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picErase_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBlankCheck_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBlankCheck_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBlankCheck_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBlankCheck_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBlankCheck_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBlankCheck_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBlankCheck_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChecksum_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChecksum_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChecksum_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChecksum_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChecksum_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChecksum_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChecksum_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVerify_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVerify_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVerify_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVerify_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVerify_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVerify_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVerify_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgram_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgram_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgram_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgram_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgram_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgram_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgram_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEraseSt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBlankSt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgramSt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVerifySt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChecksumSt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Timer_chkJM60 As System.Windows.Forms.Timer
    Friend WithEvents btnOpenfile As System.Windows.Forms.Button
    Friend WithEvents rtextboxStatus As System.Windows.Forms.RichTextBox
    Friend WithEvents txtHelp As System.Windows.Forms.Label
    Friend WithEvents btnExecute As System.Windows.Forms.Button
    Friend WithEvents chkBtnErase As System.Windows.Forms.Button
    Friend WithEvents chkBtnBlank As System.Windows.Forms.Button
    Friend WithEvents chkBtnProgram As System.Windows.Forms.Button
    Friend WithEvents chkBtnVerify As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Timer_pause As System.Windows.Forms.Timer
    Friend WithEvents picErase_1 As System.Windows.Forms.PictureBox
    Friend WithEvents picErase_2 As System.Windows.Forms.PictureBox
    Friend WithEvents picErase_3 As System.Windows.Forms.PictureBox
    Friend WithEvents picErase_4 As System.Windows.Forms.PictureBox
    Friend WithEvents picErase_5 As System.Windows.Forms.PictureBox
    Friend WithEvents picErase_6 As System.Windows.Forms.PictureBox
    Friend WithEvents picErase_7 As System.Windows.Forms.PictureBox
    Friend WithEvents picBlankCheck_7 As System.Windows.Forms.PictureBox
    Friend WithEvents picBlankCheck_6 As System.Windows.Forms.PictureBox
    Friend WithEvents picBlankCheck_5 As System.Windows.Forms.PictureBox
    Friend WithEvents picBlankCheck_4 As System.Windows.Forms.PictureBox
    Friend WithEvents picBlankCheck_3 As System.Windows.Forms.PictureBox
    Friend WithEvents picBlankCheck_2 As System.Windows.Forms.PictureBox
    Friend WithEvents picBlankCheck_1 As System.Windows.Forms.PictureBox
    Friend WithEvents picChecksum_7 As System.Windows.Forms.PictureBox
    Friend WithEvents picChecksum_6 As System.Windows.Forms.PictureBox
    Friend WithEvents picChecksum_5 As System.Windows.Forms.PictureBox
    Friend WithEvents picChecksum_4 As System.Windows.Forms.PictureBox
    Friend WithEvents picChecksum_3 As System.Windows.Forms.PictureBox
    Friend WithEvents picChecksum_2 As System.Windows.Forms.PictureBox
    Friend WithEvents picChecksum_1 As System.Windows.Forms.PictureBox
    Friend WithEvents picVerify_7 As System.Windows.Forms.PictureBox
    Friend WithEvents picVerify_6 As System.Windows.Forms.PictureBox
    Friend WithEvents picVerify_5 As System.Windows.Forms.PictureBox
    Friend WithEvents picVerify_4 As System.Windows.Forms.PictureBox
    Friend WithEvents picVerify_3 As System.Windows.Forms.PictureBox
    Friend WithEvents picVerify_2 As System.Windows.Forms.PictureBox
    Friend WithEvents picVerify_1 As System.Windows.Forms.PictureBox
    Friend WithEvents picProgram_7 As System.Windows.Forms.PictureBox
    Friend WithEvents picProgram_6 As System.Windows.Forms.PictureBox
    Friend WithEvents picProgram_5 As System.Windows.Forms.PictureBox
    Friend WithEvents picProgram_4 As System.Windows.Forms.PictureBox
    Friend WithEvents picProgram_3 As System.Windows.Forms.PictureBox
    Friend WithEvents picProgram_2 As System.Windows.Forms.PictureBox
    Friend WithEvents picProgram_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer_blinkProgressBar As System.Windows.Forms.Timer
    Friend WithEvents comboLastfile As System.Windows.Forms.ComboBox
    Friend WithEvents txtpaso As System.Windows.Forms.RichTextBox
    Friend WithEvents btnErase As System.Windows.Forms.Button
    Friend WithEvents btnBlank As System.Windows.Forms.Button
    Friend WithEvents btnProgram As System.Windows.Forms.Button
    Friend WithEvents btnVerify As System.Windows.Forms.Button
    Friend WithEvents btnChecksum As System.Windows.Forms.Button
    Friend WithEvents btnAuto As System.Windows.Forms.Button
    Friend WithEvents chkButtonChksum As System.Windows.Forms.Button
    Friend WithEvents picUSB As System.Windows.Forms.PictureBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Timer_openUSB As System.Windows.Forms.Timer
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents picEraseSt As System.Windows.Forms.PictureBox
    Friend WithEvents picBlankSt As System.Windows.Forms.PictureBox
    Friend WithEvents picProgramSt As System.Windows.Forms.PictureBox
    Friend WithEvents picVerifySt As System.Windows.Forms.PictureBox
    Friend WithEvents picChecksumSt As System.Windows.Forms.PictureBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

End Class
