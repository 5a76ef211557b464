<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.txtHelp = New System.Windows.Forms.Label
        Me.Timer_chkJM60 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_openUSB = New System.Windows.Forms.Timer(Me.components)
        Me.txtUsbSt = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.picUSB = New System.Windows.Forms.PictureBox
        Me.Button13 = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.btnErase = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.picUSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtHelp
        '
        Me.txtHelp.AutoSize = True
        Me.txtHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHelp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.txtHelp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtHelp.Location = New System.Drawing.Point(639, 14)
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.Size = New System.Drawing.Size(79, 15)
        Me.txtHelp.TabIndex = 73
        Me.txtHelp.Text = "Open .S19 File"
        Me.txtHelp.Visible = False
        '
        'Timer_chkJM60
        '
        Me.Timer_chkJM60.Interval = 1000
        '
        'Timer_openUSB
        '
        '
        'txtUsbSt
        '
        Me.txtUsbSt.AutoSize = True
        Me.txtUsbSt.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.txtUsbSt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtUsbSt.Location = New System.Drawing.Point(274, 479)
        Me.txtUsbSt.Name = "txtUsbSt"
        Me.txtUsbSt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUsbSt.Size = New System.Drawing.Size(444, 13)
        Me.txtUsbSt.TabIndex = 75
        Me.txtUsbSt.Text = "JM60 EVB is Not Connected, not has a  Application Frmware or is not  on a Bootloa" & _
            "der Mode"
        Me.txtUsbSt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(561, 101)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(200, 59)
        Me.Button1.TabIndex = 76
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Button3
        '
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(569, 356)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(155, 51)
        Me.Button3.TabIndex = 77
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'picUSB
        '
        Me.picUSB.BackColor = System.Drawing.Color.Transparent
        Me.picUSB.Image = CType(resources.GetObject("picUSB.Image"), System.Drawing.Image)
        Me.picUSB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picUSB.Location = New System.Drawing.Point(722, 439)
        Me.picUSB.Name = "picUSB"
        Me.picUSB.Size = New System.Drawing.Size(50, 23)
        Me.picUSB.TabIndex = 74
        Me.picUSB.TabStop = False
        '
        'Button13
        '
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Help
        Me.Button13.FlatAppearance.BorderSize = 0
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button13.Location = New System.Drawing.Point(724, 7)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(31, 22)
        Me.Button13.TabIndex = 72
        Me.Button13.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(761, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(32, 22)
        Me.btnClose.TabIndex = 71
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(88, 305)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(265, 22)
        Me.Button2.TabIndex = 62
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button6.Location = New System.Drawing.Point(35, 235)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(283, 23)
        Me.Button6.TabIndex = 60
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button5.Location = New System.Drawing.Point(490, 277)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(297, 23)
        Me.Button5.TabIndex = 59
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(31, 167)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(289, 23)
        Me.Button4.TabIndex = 58
        Me.Button4.UseVisualStyleBackColor = False
        '
        'btnErase
        '
        Me.btnErase.BackColor = System.Drawing.Color.White
        Me.btnErase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnErase.FlatAppearance.BorderSize = 0
        Me.btnErase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnErase.Image = CType(resources.GetObject("btnErase.Image"), System.Drawing.Image)
        Me.btnErase.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnErase.Location = New System.Drawing.Point(89, 94)
        Me.btnErase.Name = "btnErase"
        Me.btnErase.Size = New System.Drawing.Size(215, 22)
        Me.btnErase.TabIndex = 57
        Me.btnErase.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(800, 600)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(794, 497)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.txtUsbSt)
        Me.Controls.Add(Me.picUSB)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.btnErase)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(802, 531)
        Me.Name = "Form1"
        Me.Text = "Galmevan MC9S08JM60 GUIs"
        CType(Me.picUSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnErase As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents txtHelp As System.Windows.Forms.Label
    Friend WithEvents Timer_chkJM60 As System.Windows.Forms.Timer
    Friend WithEvents Timer_openUSB As System.Windows.Forms.Timer
    Friend WithEvents picUSB As System.Windows.Forms.PictureBox
    Friend WithEvents txtUsbSt As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button

End Class
