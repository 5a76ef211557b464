' Shows three ADC channels read from a USB device as live bars, a scrolling three-colour trace in
' GroupBox4 and a connected-point trace in groupbox5. On load the form opens the device. If the
' global datalogger_working flag is already set it configures the ADC and starts Timer_chkJM60;
' otherwise Timer_openUSB keeps retrying the open and hands over to Timer_chkJM60 once it
' succeeds. Timer1 drives the reading: each tick calls subADCsRead, which plots one sample per
' channel. The drawing code shares elindice, the previous-point coordinates and the two Graphics
' objects, so subCuadricula must clear GroupBox4 whenever elindice wraps.
Imports System.Drawing.Drawing2D

Public Class accelerometer
    Dim iX As Integer = 0
    Dim iY As Integer = 0
    Dim iZ As Integer = 0
    Dim bCuadricula As Boolean = True
    Dim bHelp As Boolean
    Dim xBarMax As Integer
    Dim yBarMax As Integer
    Dim zBarMax As Integer
    Dim mediax(9) As Integer
    Dim mediay(9) As Integer
    Dim mediarealx As Integer
    Dim mediarealy As Integer
    Dim cuentaentra As Integer
    Dim bIniciaName As Boolean
    Dim centrox As Integer
    Dim centroy As Integer
    Dim iXini As Integer
    Dim iXfin As Integer
    Dim iYini As Integer
    Dim iYfin As Integer
    Dim iZini As Integer
    Dim iZfin As Integer
    Dim iXinstant As Integer
    Dim iYinstant As Integer
    Dim iZinstant As Integer
    Dim iniciox As Integer
    Dim inicioy As Integer
    Dim apunta As Integer = 0
    ''' <summary>
    ''' Arrays of device LED, push-button and check-box controls held by the form.
    ''' </summary>
    Dim aLed(7) As controles.led
    Dim aPB(3) As controles.led
    Dim aCheckBox(13) As CheckBox
    ''' <summary>
    ''' Command codes passed to fnADC, numbered 0 to 4 in declaration order.
    ''' </summary>
    Enum ADC
        Config_ADC
        Return_ADC_Config
        Start_ADC
        Stop_ADC
        Return_ADC_State
    End Enum
    Dim bADC_started As Boolean
    Dim iADCChannels As Integer 'number of channels to configuration (8 single ended, 4 differential or combination

    Dim cuentapaq As Integer

    ''' <summary>
    ''' Start point of the groupbox5 trace; each new sample draws a segment from here, and the end
    ''' of that segment becomes the next start.
    ''' </summary>
    Dim xinicial As Integer = 300
    Dim yinicial1 As Integer = 150

    Dim time1 As Integer
    Dim time2 As Integer
    Dim contador As Integer

    ''' <summary>
    ''' One scaled sample per horizontal pixel of GroupBox4, indexed by elindice; entries 0 to 650
    ''' exist.
    ''' </summary>
    Dim aiADCChannel0(650) As Integer
    Dim aiADCChannel1(650) As Integer
    Dim aiADCChannel2(650) As Integer
    Dim elindice As Integer
    ''' <summary>
    ''' Previous point of each GroupBox4 trace; the red trace uses xini/yini, green uses xini1/yini1
    ''' and blue uses xini2/yini2.
    ''' </summary>
    Dim xini As Integer
    Dim xfin As Integer
    Dim yini As Integer

    Dim xini1 As Integer
    Dim xfin1 As Integer
    Dim yini1 As Integer

    Dim xini2 As Integer
    Dim xfin2 As Integer
    Dim yini2 As Integer

    Dim xini20 As Integer
    Dim xfin20 As Integer
    Dim yini20 As Integer
    Dim myPen As System.Drawing.Pen = New System.Drawing.Pen(Drawing.Color.Green)
    Dim myPen1 As System.Drawing.Pen = New System.Drawing.Pen(Drawing.Color.Red)
    Dim myPen2 As System.Drawing.Pen = New System.Drawing.Pen(Drawing.Color.Yellow)

    ''' <summary>
    ''' Surfaces from CreateGraphics, so drawing is not done in Paint and is lost when the group box
    ''' repaints, until the next sample or grid redraw.
    ''' </summary>
    Dim graficar As System.Drawing.Graphics
    Dim graficar1 As System.Drawing.Graphics
    Dim pausa As Integer
    Dim bMainCicle As Boolean
    Dim bSetBuzzer As Boolean
    Dim bSetLEDs As Boolean
    Dim bRetVal As Boolean
    Dim bValueLEDs As Byte = 0
    Dim bADCConfig As Boolean
    Dim bReadADCs As Boolean
    ''' <summary>
    ''' Each subADC_* helper does nothing unless datalogger_working is set, then sends one ADC
    ''' command and shows a message box if fnADC reports failure.
    ''' </summary>
    Private Sub subADC_Config()

        If datalogger_working = False Then

            Exit Sub

        End If
        If fnADC(ADC.Config_ADC) = False Then
            MsgBox("Can Not Configure ADC")
        End If

    End Sub

    Private Sub subADC_Start()

        If datalogger_working = False Then


            Exit Sub

        End If
        If fnADC(ADC.Start_ADC) = False Then
            MsgBox("Can Not Start ADC")
        End If

    End Sub

    Private Sub subADC_Stop()

        If datalogger_working = False Then


            Exit Sub

        End If
        If fnADC(ADC.Stop_ADC) = False Then
            MsgBox("Can Not Stop ADC")
        End If
    End Sub

    Private Sub subADC_State()

        If datalogger_working = False Then

            Exit Sub

        End If
        If fnADC(ADC.Return_ADC_State) = False Then
            MsgBox("Can not Stop")
        End If

    End Sub
    ''' <summary>
    ''' Stops and then restarts conversion so a new configuration takes effect.
    ''' </summary>
    Private Sub subADCsConfig()

        subADC_Stop()
        subADC_Start()

    End Sub

    ''' <summary>
    ''' Reads one sample when bADC_started is set and fnADC_Read succeeds, then advances elindice by
    ''' one pixel. A failed read leaves every trace, bar and index unchanged.
    ''' </summary>
    Private Sub subADCsRead()
        If bADC_started Then
            bRetVal = fnADC_Read(3)
            If bRetVal Then

                Dim flag As Boolean

                ' When the trace reaches the right edge, the grid is redrawn and all three traces
                ' restart at x=0. Their y values keep the last sample, so the first new segment
                ' starts at the old height.
                If elindice >= GroupBox4.Size.Width Then

                    subCuadricula()

                    elindice = 0
                    xini = 0
                    xfin = 1
                    xini1 = 0
                    xfin1 = 1
                    xini2 = 0
                    xfin2 = 1
                Else
                    xfin = xini + 1
                    xfin1 = xini1 + 1
                    xfin2 = xini2 + 1
                End If

                flag = False

                ' Each channel is a 16-bit value sent high byte first. For example, bytes 0 and
                ' 128 give 0*256+128 = 128.
                iY = (baWinusb_buffer_in32(0) * 256) + baWinusb_buffer_in32(1)


                ' The sample is scaled so 255 fills the box height. With a height of 200,
                ' 128*200/255 = 100.39, which is stored as 100, so the point is drawn at y =
                ' 200-100 = 100 because screen y grows downward.
                aiADCChannel0(elindice) = ((baWinusb_buffer_in32(0) * 256) + baWinusb_buffer_in32(1)) * GroupBox4.Height / 255

                graficar.DrawLine(System.Drawing.Pens.Red, xini, yini, xfin, GroupBox4.Height - aiADCChannel0(elindice))
                ' The bar width is the reading's share of full scale (255) times the bar's starting
                ' width.
                yBar.Width = iY / 255 * yBarMax

                ' Buffer bytes 4-5 feed the X bar and green trace, while bytes 2-3 feed the Z bar
                ' and blue trace.
                iX = (baWinusb_buffer_in32(4) * 256) + baWinusb_buffer_in32(5)
                aiADCChannel1(elindice) = ((baWinusb_buffer_in32(4) * 256) + baWinusb_buffer_in32(5)) * GroupBox4.Height / 255
                graficar.DrawLine(System.Drawing.Pens.Green, xini1, yini1, xfin1, GroupBox4.Height - aiADCChannel1(elindice))
                ' A reading of 128 with an xBarMax of 200 gives 128/255*200 = 100.39, so the bar
                ' becomes 100 px wide.
                xBar.Width = iX / 255 * xBarMax


                iZ = (baWinusb_buffer_in32(2) * 256) + baWinusb_buffer_in32(3)
                aiADCChannel2(elindice) = ((baWinusb_buffer_in32(2) * 256) + baWinusb_buffer_in32(3)) * GroupBox4.Height / 255
                graficar.DrawLine(System.Drawing.Pens.Blue, xini2, yini2, xfin2, GroupBox4.Height - aiADCChannel2(elindice))
                zBar.Width = iZ / 255 * zBarMax

                Dim promx As Integer
                Dim i As Integer
                ' apunta counts samples. After 50 increments the next call wipes groupbox5 and
                ' restarts the count, so the connected-point trace never grows past about 51
                ' segments.
                If apunta >= 50 Then
                    apunta = 0
                    graficar1.Clear(Color.Black)
                Else
                    apunta = apunta + 1
                End If

                ' The loop runs exactly once, for the current sample only.
                For i = elindice To elindice
                    myPen.Width = 2

                    ' X comes from channel 0 and Y from channel 2. The Y value is shifted down 75
                    ' px relative to the bottom edge before being flipped.
                    graficar1.DrawLine(myPen, xinicial, yinicial1, aiADCChannel0(i), groupbox5.Height - (aiADCChannel2(i) - 75))

                    Dim rec As Rectangle
                    rec.X = groupbox5.Width - aiADCChannel0(i)
                    rec.Y = groupbox5.Height - (aiADCChannel2(i))
                    rec.Height = 10
                    rec.Width = 10
                    xinicial = aiADCChannel0(i)
                    yinicial1 = groupbox5.Height - (aiADCChannel2(i) - 75)

                Next

                ' The end of each segment becomes the start of the next one, keeping the traces
                ' continuous.
                xini = xfin
                xini1 = xfin1
                xini2 = xfin2

                yini = GroupBox4.Height - aiADCChannel0(elindice)
                yini1 = GroupBox4.Height - aiADCChannel1(elindice)
                yini2 = GroupBox4.Height - aiADCChannel2(elindice)
                yini20 = aiADCChannel2(elindice)
                xini20 = aiADCChannel0(elindice)

                elindice = elindice + 1

            End If


        End If


    End Sub
    ''' <summary>
    ''' Clears GroupBox4 and draws 7 vertical and 5 horizontal divisions. The steps are rounded to
    ''' Integer, so a width of 700 gives lines at 0, 100, ... 700.
    ''' </summary>
    Private Sub subCuadricula()
        graficar.Clear(Color.Black)
        Dim pos As Integer
        For pos = 0 To GroupBox4.Width Step GroupBox4.Width / 7
            graficar.DrawLine(System.Drawing.Pens.Gray, pos, 0, pos, GroupBox4.Height)
        Next

        Dim x As Integer
        ' The extra lines at Width-1 and Height-1 keep the right and bottom borders visible when
        ' the steps do not land exactly on the last pixel.
        x = GroupBox4.Width - 1
        graficar.DrawLine(System.Drawing.Pens.Gray, x, 0, x, GroupBox4.Height)

        For pos = 0 To GroupBox4.Height Step GroupBox4.Height / 5
            graficar.DrawLine(System.Drawing.Pens.DarkGray, 0, pos, GroupBox4.Width, pos)
        Next
        graficar.DrawLine(System.Drawing.Pens.DarkGray, 0, GroupBox4.Height - 1, GroupBox4.Width, GroupBox4.Height - 1)

    End Sub

    ''' <summary>
    ''' Stops sampling, then pumps 10001 rounds of pending messages so queued timer or paint work
    ''' runs while closing.
    ''' </summary>
    Private Sub accelerometer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


        Timer1.Enabled = False
        Dim i As Integer
        For i = 0 To 10000
            Application.DoEvents()

        Next

    End Sub


    Private Sub subJM60Disconnected()
        ' The old image is disposed before loading the new one so its GDI resources are not held.
        If picUSB.Image IsNot Nothing Then picUSB.Image.Dispose()
        picUSB.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/redicon.jpg")
    End Sub
    Private Sub subJM60Connected()
        If picUSB.Image IsNot Nothing Then picUSB.Image.Dispose()
        picUSB.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/greenicon.jpg")
    End Sub
    ''' <summary>
    ''' Prepares the device for streaming. It sets transfer timeouts of 1 on pipes 0 and 1, stops
    ''' the ADC and sends the six-byte configuration. It then waits for a reply, marks the ADC as
    ''' started, starts conversion, enables Timer1 and draws an empty grid.
    ''' </summary>
    Private Sub subConfigure()

        conectado = True
        Dim i As Integer
        Dim bGoodValue As Boolean
        Dim bValue As Integer
        bValue = 1


        bGoodValue = usb_SetPipePolicy(sWinusb_ep0.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, Len(bValue), bValue)


        bGoodValue = usb_SetPipePolicy(sWinusb_ep1.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, Len(bValue), bValue)

        subADC_Stop()

        baWinusb_buffer_out(0) = 2
        baWinusb_buffer_out(1) = 1
        baWinusb_buffer_out(2) = 0
        baWinusb_buffer_out(3) = 11 'Single Ended Mode Values is 0 (0-7 Channels), Differential Mode from 4-11(Pins5 and 6 are used for ADC]
        baWinusb_buffer_out(4) = 0
        ' 15 sets bits 0-3, enabling channels 0 to 3.
        baWinusb_buffer_out(5) = 15 'Enable to ADC Channels  7-0 Bits
        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 6)

        'call command to return ADC value 

        bRead_Good = False
        i = 0
        ' Polls pipe 1 up to 20 times for the three-byte reply, stopping at the first successful
        ' read.
        Do While Not bRead_Good And i < 20
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 3)
            i = i + 1
        Loop

        bGoodValue = False
        ' bGoodValue records whether the reply's third byte is 255. bADC_started is set to True
        ' below in either case.
        If bRead_Good And (baWinusb_buffer_in(2) = 255) Then '0xFF by receive the checksum
            bGoodValue = True

        End If

        bADC_started = True

        subADC_Start()
        Timer1.Enabled = True
        subCuadricula()

    End Sub
    ''' <summary>
    ''' Timer1 is switched off while reading and drawing, and switched back on afterwards, so its
    ''' next interval counts from when the work finishes.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Timer1.Enabled = False

        subADCsRead()


        Timer1.Enabled = True
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub


    ''' <summary>
    ''' Toggles the quick-help mode and swaps the button image to match.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If bHelp Then

            Button13.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/helpf.bmp")
            bHelp = False
        Else
            Button13.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/helpt1.bmp")
            bHelp = True
        End If
    End Sub
    Private Sub Button13_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button13.MouseMove
        ' When help is off, this button still shows its own hint by placing txtHelp directly,
        ' because subPut_Help_control only acts while bHelp is True.
        If bHelp Then
            subPut_Help_control(Button13, "Controls quick Help is Enable. Click to Disable", e.X - 200, e.Y + 10)
        Else
            Dim pos As Point
            pos.X = e.X + Button13.Location.X - 200
            pos.Y = e.Y + Button13.Location.Y + 20
            txtHelp.Visible = True
            txtHelp.Text = "Controls quick Help is Disable. Click to Enable"
            txtHelp.Location = pos
        End If
    End Sub
    ''' <summary>
    ''' x and y are mouse offsets inside the control. Adding the control's location plus a 15/10 px
    ''' margin turns them into form coordinates for txtHelp.
    ''' </summary>
    Private Sub subPut_Help_control(ByVal control As Control, ByVal sText As String, ByVal x As Integer, ByVal y As Integer)
        If bHelp Then
            Dim pos As Point
            pos.X = control.Location.X + x + 15
            pos.Y = control.Location.Y + y + 10
            txtHelp.Visible = True
            txtHelp.Text = sText
            txtHelp.Location = pos
        End If

    End Sub
    ''' <summary>
    ''' Shuts down sampling in order. The timer goes off and messages are pumped, then the ADC stop
    ''' command is sent and messages are pumped again. Finally the flags are cleared and the form
    ''' closes.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Timer1.Enabled = False
        ' bgADC_started is a separate flag from this form's bADC_started; both are cleared during
        ' close.
        bgADC_started = False
        Dim i As Integer
        For i = 0 To 10000
            Application.DoEvents()
        Next


        subADC_Stop()

        For i = 0 To 1000
            Application.DoEvents()
        Next
        bWindowsBussy = False
        bWindowsBussy = False

        bADC_started = False


        If Not datalogger_working Then
            Me.Close()
        End If


        Me.Close()

    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        txtHelp.Visible = False
    End Sub
    Private Sub btnClose_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnClose.MouseMove
        subPut_Help_control(btnClose, "Click to Close Accelerometer", e.X - 150, e.Y + 10)
    End Sub

    Private Sub LineShape16_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Runs while the device is not known to be open. On the first tick it draws the grid and the Y
    ''' labels. After that it either hands over to Timer_chkJM60 or tries to open the device again.
    ''' </summary>
    Private Sub Timer_openUSB_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_openUSB.Tick
        Dim bGoodValue As Boolean
        Dim bValue As Integer

        If bCuadricula Then
            subCuadricula()
            subEscalaY(255)
            bCuadricula = False
        End If

        If datalogger_working And bJM60_Working Then

            Timer_openUSB.Enabled = False
            Timer_chkJM60.Enabled = True
            subJM60Connected()
            Exit Sub
        End If

        ' A successful open puts the program in datalogger mode, clears the bootloader and bridge
        ' flags, and swaps polling from this timer to the liveness check.
        bJM60_Working = fnWinusb_OpenConfig_DeviceD() 'Open JM60 after disconnect when PC was in sleep Mode to can be accesible
        If bJM60_Working Then
            datalogger_working = True

            bootloader_working = False
            bridge_working = False


            bValue = 1


            Timer_openUSB.Enabled = False 'Stop to searching the device connected


            Timer_chkJM60.Enabled = True
            ' All four endpoints get a transfer timeout of 1 before subConfigure sends the ADC
            ' commands.
            bGoodValue = usb_SetPipePolicy(sWinusb_ep0.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, Len(bValue), bValue)

            bGoodValue = usb_SetPipePolicy(sWinusb_ep1.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, Len(bValue), bValue)
            bGoodValue = usb_SetPipePolicy(sWinusb_ep2.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, Len(bValue), bValue)

            bGoodValue = usb_SetPipePolicy(sWinusb_ep3.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, Len(bValue), bValue)


            Timer1.Enabled = True
            subJM60Connected()

            subConfigure()

        Else
            ' On failure the flag is cleared and the red icon is shown; the timer stays enabled so
            ' the open is retried on the next tick.
            datalogger_working = False
            subJM60Disconnected()

        End If

    End Sub

    ''' <summary>
    ''' Checks the device with fnWinusbAlive. If the device is gone, polling switches back to
    ''' Timer_openUSB; otherwise Timer1 is kept running in datalogger mode.
    ''' </summary>
    Private Sub Timer_chkJM60_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_chkJM60.Tick
        'timer used to know if JM60 is alive.
        If bCuadricula Then
            subCuadricula()
            bCuadricula = False
        End If
        bJM60_Working = fnWinusbAlive()
        If Not bJM60_Working Then
            Timer_openUSB.Enabled = True
            Timer_chkJM60.Enabled = False
            subJM60Disconnected()
        Else
            If datalogger_working Then
                Timer1.Enabled = True
            End If

            subJM60Connected()
        End If


    End Sub

    ''' <summary>
    ''' Labels the five Y gridlines with fifths of the scale, truncated. For 255 they read 51, 102,
    ''' 153, 204 and 255.
    ''' </summary>
    Private Sub subEscalaY(ByVal escala As Integer)

        lblY1.Text = Int(escala / 5)
        lblY2.Text = Int(escala / 5 * 2)
        lblY3.Text = Int(escala / 5 * 3)
        lblY4.Text = Int(escala / 5 * 4)
        lblY5.Text = escala
    End Sub

    ''' <summary>
    ''' Sets up the labels and drawing surfaces and opens the device. Then it picks either the retry
    ''' timer or the liveness timer based on datalogger_working.
    ''' </summary>
    Private Sub accelerometer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        subEscalaY(255)

        txtHelp.Visible = False
        bHelp = True
        graficar = GroupBox4.CreateGraphics()
        graficar1 = groupbox5.CreateGraphics()
        elindice = 0
        bJM60_Working = fnWinusb_OpenConfig_DeviceD()


        ' The designer widths are captured as full scale before any sample resizes the bars.
        ' subADCsRead scales every reading against these widths.
        xBarMax = xBar.Width
        yBarMax = yBar.Width
        zBarMax = zBar.Width
        bgADC_started = True

        If Not datalogger_working Then
            Timer_openUSB.Enabled = True

        Else
            subCuadricula()
            Timer_chkJM60.Enabled = True
        End If
        ' When the device is already in datalogger mode, it is configured at once and the grid is
        ' drawn again.
        If datalogger_working Then
            subConfigure()

            subCuadricula()
        Else
        End If

    End Sub

    Private Sub picUSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUSB.Click

    End Sub

    Private Sub picUSB_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUSB.MouseMove
        ' The hint text depends on whether the last open or liveness check succeeded.
        If bJM60_Working Then
            subPut_Help_control(picUSB, "JM60 is Connected and has Data Acquisition firmware", e.X - 250, e.Y + 5)
        Else
            subPut_Help_control(picUSB, "Connect JM60 MiniUSB cable to the USB PC and be sure JM60 has Data Acquisition Firmware", e.X - 450, e.Y + 10)
        End If
    End Sub

    Private Sub groupbox5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles groupbox5.MouseMove
        subPut_Help_control(PictureBox1, "Pick up the JM60 EVB and move it up and down or turn it sideways", 10, 120)
    End Sub

    Private Sub groupbox5_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles groupbox5.Paint

    End Sub

    Private Sub GroupBox4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox4.MouseMove
        subPut_Help_control(PictureBox1, "Scale Y is 8 bits of precision, value range 0-255", 500, 150)
    End Sub

    Private Sub GroupBox4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox4.Paint

    End Sub

    Private Sub xBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xBar.Click

    End Sub

    Private Sub xBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles xBar.MouseMove
        ' The hint shows the raw reading from the last successful sample; before any read it shows
        ' 0.
        subPut_Help_control(xBar, "Axis X value=" + iX.ToString, e.X + 5, e.Y + 10)
    End Sub

    Private Sub yBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yBar.Click

    End Sub

    Private Sub yBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles yBar.MouseMove
        subPut_Help_control(yBar, "Axis Y value=" + iY.ToString, e.X + 5, e.Y + 10)
    End Sub

    Private Sub zBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zBar.Click

    End Sub

    Private Sub zBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles zBar.MouseMove
        subPut_Help_control(zBar, "Axis Z value=" + iZ.ToString, e.X + 5, e.Y + 10)
    End Sub
End Class
