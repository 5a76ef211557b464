' Handles the channel, LED and ADC start/stop buttons and the precision selector on the industrial
' form. Toggling a channel updates bAdcChOn and byADCChannels, then subConfigADC packs the 14
' channel states into two mask bytes, counts them and builds the ordered list channelsselected.
' Start, stop, LED and precision handlers set flags such as bADCStart, bADCStop, bADCConfig and
' bSetLEDs for other code to act on. Most handlers do nothing while bRecording is set, and the ADC
' and LED buttons show a message when bJM60_Working is false.
Imports JM60GUIs.controles
Imports System.Math

Partial Public Class industrial
    Inherits System.Windows.Forms.Form

    Private Sub ADCbtnClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sender's index selects the same slot in bAdcChOn, byADCChannels and btnSelectCh.
        Dim index As Integer = CType(sender, ButtonArray).index
        If bRecording = True Then
            Exit Sub
        End If
        If Not bAdcChOn(index) Then
            bAdcChOn(index) = True
            byADCChannels(index) = 1
            btnSelectCh(index).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/adcchannelon.bmp")
            btnSelectCh(index).Image = Nothing
            btnSelectCh(index).BackgroundImage = Nothing
        Else
            byADCChannels(index) = 0
            bAdcChOn(index) = False
            btnSelectCh(index).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/adcchanneloff.bmp")
        End If
        ' The masks and counts are rebuilt from bAdcChOn after every toggle, so they always match
        ' the current button states.
        Call subConfigADC()
    End Sub
    Private Sub btnLedClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer
        If bJM60_Working = False Then
            MsgBox("Please be sure that JM60 EVB has the Data Acquisition Frimware and be connected to PC trough MiniUSB Cable")
        Else
            index = CType(sender, ButtonArray).index
            If Not bLedOn(index) Then
                bLedOn(index) = True
                aLed(index) = 1
                btnLed(index).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/greeledon.bmp")
            Else
                aLed(index) = 0
                bLedOn(index) = False
                btnLed(index).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/greenledoff.bmp")
            End If
            ' Only a flag is raised here, and the aLed values are left for the code that reads
            ' bSetLEDs.
            bSetLEDs = True
        End If
    End Sub
    Private Sub subConfigADC()
        Dim a, b, c, d As Integer
        aByte(2) = 0
        aByte(1) = 0
        ' Channel a sets bit a of aByte(2), so channels 0 and 3 on give 1 + 8 = 9.
        For a = 0 To 7
            If bAdcChOn(a) Then
                aByte(2) = (aByte(2) + Pow(2, a))
            End If
        Next a
        ' Channels 8 to 13 map to bits 0 to 5 of aByte(1), so channel 10 alone gives 4.
        For b = 0 To 5
            If bAdcChOn(b + 8) Then
                aByte(1) = (aByte(1) + Pow(2, b))
            End If
        Next b
        bADCStop = True
        bADCConfig = True
        iADCChannels = 0
        ' Each bit is read back from the mask: (mask And 2^c) / 2^c is 1 only when bit c is set,
        ' and each set bit adds one to iADCChannels.
        For c = 0 To 7
            ADCSelected(c) = False
            If ((aByte(2) And Pow(2, c)) / Pow(2, c)) = 1 Then
                ADCSelected(c) = True
                iADCChannels = iADCChannels + 1
            End If
        Next
        For d = 0 To 5
            ADCSelected(d + 8) = False
            If ((aByte(1) And Pow(2, d)) / Pow(2, d)) = 1 Then
                ADCSelected(d + 8) = True
                iADCChannels = iADCChannels + 1
            End If
        Next d
        ' ReDim gives upper bound iADCChannels, which is one more slot than is filled. With
        ' channels 2 and 9 on, the array is {2, 9, 0}, and only the first iADCChannels entries are
        ' meaningful.
        ReDim channelsselected(iADCChannels)
        Dim i As Integer = 0
        For iu As Integer = 0 To 13
            If ADCSelected(iu) Then
                channelsselected(i) = iu
                i += 1
            End If
        Next
        ' With no channel left, the plot grid is cleared and both started flags are dropped.
        If iADCChannels = 0 Then
            Call plot_channels.cuadriculaClear()
            bgADC_started = False
            bADC_started = False
            bADCStop = True
        End If
        ' indicecont is reset on every reconfiguration, as it is after a precision change.
        indicecont = 0
    End Sub

    Private Sub btnADCStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADCStart.Click
        If bJM60_Working = False Then
            MsgBox("Please be sure that JM60 EVB has the Data Acquisition Frimware and be connected to PC trough MiniUSB Cable")
        Else
            If bRecording = True Then Exit Sub
            ' Start needs at least one channel counted by subConfigADC. Stop, config and start are
            ' raised together, so the consumer sees a reconfigure request along with the start.
            If iADCChannels > 0 Then
                btnADCStart.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/adcstartoff.bmp")
                bADCStop = True
                bADCConfig = True
                bADCStart = True
                btnADCStop.Enabled = True
                btnADCStart.Enabled = False
            Else
                MsgBox("Please select a Channel")
            End If
        End If
    End Sub

    Private Sub btnADCStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADCStop.Click
        If bJM60_Working = False Then
            MsgBox("Please be sure that JM60 EVB has the Data Acquisition Frimware and be connected to PC trough MiniUSB Cable")
        Else
            If bRecording = True Then Exit Sub
            ' Swapping the Enabled states means only one of Start and Stop can be clicked at a
            ' time.
            btnADCStop.Enabled = False
            btnADCStart.Enabled = True
            bADC_started = False
            bgADC_started = False
            btnADCStop.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/adcstopoff.bmp")
            bADCStop = True
        End If
    End Sub

    Private Sub btnADCStart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles btnADCStart.KeyPress

    End Sub

    ''' <summary>
    ''' The pressed image is shown on MouseDown, and the Click handler then replaces it with the off
    ''' image.
    ''' </summary>
    Private Sub btnADCStart_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnADCStart.MouseDown
        btnADCStart.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/adcstarton.bmp")
    End Sub

    Private Sub btnADCStop_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnADCStop.MouseDown
        btnADCStop.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/adcstopon.bmp")
    End Sub

    Private Sub ComboBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox1.MouseMove
        ' The help text is placed relative to the cursor, 50 pixels left and 10 pixels below.
        Call subPut_Help_control(ComboBox1, "Select the Databits precision that You want for all Analog Channels (8, 10 or 12 bits)", e.X - 50, e.Y + 10)
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If bRecording = True Then Exit Sub
        ' entrar blocks this handler until it is set, so setting the index from code before then
        ' does nothing.
        If Not entrar Then Exit Sub
        ' Indexes 0, 1 and 2 mean 8, 10 and 12 bits, with full scales of 255, 1023 and 4095. Any
        ' other index, such as -1, skips the Select Case but still resets the counter and the
        ' flags below.
        aByte(3) = ComboBox1.SelectedIndex
        Select Case aByte(3)
            Case 0
                plot_channels = New plotxy(1, GroupBox4, 255, 350, colores(0))
                sPrecision = "8 Bits"
                plot_channels.cuadricula()
                Call subEscalaY(255)
                Call subEscalaX()
            Case 1
                sPrecision = "10 Bits"
                plot_channels = New plotxy(1, GroupBox4, 1023, 350, colores(0))
                plot_channels.cuadricula()
                Call subEscalaY(1023)
                Call subEscalaX()
            Case 2
                sPrecision = "12 Bits"
                plot_channels = New plotxy(1, GroupBox4, 4095, 350, colores(0))
                plot_channels.cuadricula()
                Call subEscalaY(4095)
                Call subEscalaX()
        End Select
        indicecont = 0
        bADCStop = True
        bADCConfig = True
    End Sub
    Private Sub subEscalaY(ByVal escala As Integer)
        ' The labels mark fifths of full scale, truncated by Int. For 1023 they read 204, 409,
        ' 613, 818 and 1023.
        lblY1.Text = Int(escala / 5)
        lblY2.Text = Int(escala / 5 * 2)
        lblY3.Text = Int(escala / 5 * 3)
        lblY4.Text = Int(escala / 5 * 4)
        lblY5.Text = escala
    End Sub
    Private Sub subEscalaYV()
        ' Each call flips between a volts axis, 3.3 V in steps of 0.66, and raw counts. The raw
        ' count scale is chosen again from aByte(3).
        If Not bVolatageValue Then
            lblY1.Text = Str(3.3 / 5)
            lblY2.Text = Str(3.3 / 5 * 2)
            lblY3.Text = Str(3.3 / 5 * 3)
            lblY4.Text = Str(3.3 / 5 * 4)
            lblY5.Text = Str(3.3) & " V"
            bVolatageValue = True
        Else
            bVolatageValue = False
            If aByte(3) = 0 Then Call subEscalaY(255)
            If aByte(3) = 1 Then Call subEscalaY(1023)
            If aByte(3) = 2 Then Call subEscalaY(4095)
        End If
    End Sub
    Private Sub subEscalaX()
    End Sub

    Private Sub ComboBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox2.MouseMove
        Call subPut_Help_control(ComboBox2, "Select the sample rate off all analog Channels, example 100 Hz or 1Khz", e.X - 50, e.Y + 10)
    End Sub
End Class
