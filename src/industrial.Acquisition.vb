' Runs the data-acquisition screen by polling a board through the fnADC, fnReadPB, fnSetLeds and
' fnADC_Read calls. Click and selection handlers do not call the board themselves: they set
' request flags such as bADCStop, bADCConfig, bSetLEDs and the buzzer flags. subPoleaTodo turns
' those flags into device calls, each retried up to five times. Timer_poleo runs that pass on
' every tick; once bADC_started is True it disables itself and enters subReadADC. That loop keeps
' servicing the flags, fills a rolling frame buffer and hands full buffers to Timer_grafica for
' plotting.
Imports System.Windows.Forms.application
Imports System.Drawing.SystemColors
Imports System.Drawing.Drawing2D

Partial Public Class industrial
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the sixteen-entry rate tables and applies entry aByte(4), the combo index.
    ''' bRecording blocks rate changes during a recording. entrar is False until the first polling
    ''' tick, so selections made while loading change nothing here. Setting stop and then config
    ''' makes the next subPoleaTodo pass stop the ADCs, reconfigure them, and restart them if they
    ''' were running.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If bRecording Then Exit Sub
        If entrar = True Then
            aByte(4) = ComboBox2.SelectedIndex
            bADCStop = True
            bADCConfig = True
            iaIndiceCorte(0) = 0
            iafreqSeconds(0) = 0.01
            ' Time/Div is 25 divided by the rate value, for example 25 / 0.01 = 2500 s. Str puts a
            ' leading space before positive numbers.
            saTxtTimeDiv(0) = "Time / Div = " & Str(1 / iafreqSeconds(0) * 25) & "s"
            saSampleRate(0) = Str(iafreqSeconds(0)) & " Hz"

            iaIndiceCorte(1) = 0
            iafreqSeconds(1) = 0.02
            saTxtTimeDiv(1) = "Time / Div = " & Str(1 / iafreqSeconds(1) * 25) & "s"
            saSampleRate(1) = Str(iafreqSeconds(1)) & " Hz"

            iaIndiceCorte(2) = 0
            iafreqSeconds(2) = 0.05
            saTxtTimeDiv(2) = "Time / Div = " & Str(1 / iafreqSeconds(2) * 25) & "s"
            saSampleRate(2) = Str(iafreqSeconds(2)) & " Hz"

            iaIndiceCorte(3) = 0
            iafreqSeconds(3) = 0.1
            saTxtTimeDiv(3) = "Time / Div = " & Str(1 / iafreqSeconds(3) * 25) & "s"
            saSampleRate(3) = Str(iafreqSeconds(3)) & " Hz"

            iaIndiceCorte(4) = 0
            iafreqSeconds(4) = 0.2
            saTxtTimeDiv(4) = "Time / Div = " & Str(1 / iafreqSeconds(4) * 25) & "s"
            saSampleRate(4) = Str(iafreqSeconds(4)) & " Hz"

            iaIndiceCorte(5) = 0
            iafreqSeconds(5) = 0.5
            saTxtTimeDiv(5) = "Time / Div = " & Str(1 / iafreqSeconds(5) * 25) & "s"
            saSampleRate(5) = Str(iafreqSeconds(5)) & " Hz"

            iaIndiceCorte(6) = 0
            iafreqSeconds(6) = 1
            saTxtTimeDiv(6) = "Time / Div = " & Str(1 / iafreqSeconds(6) * 25) & "s"
            saSampleRate(6) = Str(iafreqSeconds(6)) & " Hz"

            iaIndiceCorte(7) = 0
            iafreqSeconds(7) = 2
            saTxtTimeDiv(7) = "Time / Div = " & Str(1 / iafreqSeconds(7) * 25) & "s"
            saSampleRate(7) = Str(iafreqSeconds(7)) & " Hz"

            iaIndiceCorte(8) = 0
            iafreqSeconds(8) = 5
            saTxtTimeDiv(8) = "Time / Div = " & Str(1 / iafreqSeconds(8) * 25) & "s"
            saSampleRate(8) = Str(iafreqSeconds(8)) & " Hz"

            ' The cut-off index stays 0 up to entry 8, so the buffer holds one frame and each
            ' frame is plotted. Above that it grows with the rate: entry 12 (100) gives 10, which
            ' means 11 frames per redraw.
            iaIndiceCorte(9) = 1
            iafreqSeconds(9) = 10
            saTxtTimeDiv(9) = "Time / Div = " & Str(1 / iafreqSeconds(9) * 25) & "s"
            saSampleRate(9) = Str(iafreqSeconds(9)) & " Hz"

            iaIndiceCorte(10) = 2
            iafreqSeconds(10) = 20
            saTxtTimeDiv(10) = "Time / Div = " & Str(1 / iafreqSeconds(10) * 25) & "s"
            saSampleRate(10) = Str(iafreqSeconds(10)) & " Hz"

            iaIndiceCorte(11) = 5
            iafreqSeconds(11) = 50
            ' From entry 11 the division is shown in milliseconds: 25 / 50 * 1000 = 500 ms.
            saTxtTimeDiv(11) = "Time / Div = " & Str(1 / iafreqSeconds(11) * 25 * 1000) & "ms"
            saSampleRate(11) = Str(iafreqSeconds(11)) & " Hz"

            iaIndiceCorte(12) = 10
            iafreqSeconds(12) = 100
            saTxtTimeDiv(12) = "Time / Div = " & Str(1 / iafreqSeconds(12) * 25 * 1000) & "ms"
            saSampleRate(12) = Str(iafreqSeconds(12)) & " Hz"

            iaIndiceCorte(13) = 20
            iafreqSeconds(13) = 200
            saTxtTimeDiv(13) = "Time / Div = " & Str(1 / iafreqSeconds(13) * 25 * 1000) & "ms"
            saSampleRate(13) = Str(iafreqSeconds(13)) & " Hz"

            iaIndiceCorte(14) = 50
            iafreqSeconds(14) = 500
            saTxtTimeDiv(14) = "Time / Div = " & Str(1 / iafreqSeconds(14) * 25 * 1000) & "ms"
            saSampleRate(14) = Str(iafreqSeconds(14)) & " Hz"

            iaIndiceCorte(15) = 100
            iafreqSeconds(15) = 1000
            saTxtTimeDiv(15) = "Time / Div = " & Str(1 / iafreqSeconds(15) * 25 * 1000) & "ms"
            saSampleRate(15) = Str(iafreqSeconds(15)) & " Hz"

            ' The chosen entry sets the cut-off index, the division label and the rate text used
            ' elsewhere on the form.
            indicecorte = iaIndiceCorte(aByte(4))
            txtTimeDiv.Text = saTxtTimeDiv(aByte(4))
            sSampleRate = saSampleRate(aByte(4))

            ' Resets the plot position and write index, then resizes both frame buffers to
            ' indicecorte + 1 slots so indicecont stays in range. ReDim without Preserve also
            ' clears any frames already collected.
            HScrollBar1.Value = 0
            plot_channels.xpan = 1
            indicecont = 0
            ReDim sMasterADCRead(indicecorte)
            ReDim sMasterADCReadG(indicecorte)
            plot_channels.cuadricula()
        End If
    End Sub

    ''' <summary>
    ''' Drives the whole screen: redraws the grid when asked, services pending requests and
    ''' refreshes the push buttons. The timer is disabled before subReadADC because that loop calls
    ''' DoEvents, which could otherwise run this tick again inside the loop. subReadADC re-enables
    ''' the timer when it exits.
    ''' </summary>
    Private Sub Timer_poleo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_poleo.Tick
        If bCuadricula Then
            plot_channels.cuadricula()
            bCuadricula = False
        End If


        entrar = True
        subPoleaTodo()
        subMngPBs()
        If bADC_started Then
            Timer_poleo.Enabled = False
            subReadADC()
        End If
        If bEndSof = True Then
            Timer_poleo.Enabled = False
            ' A stop raised while the acquisition loop ran is sent before the form closes.
            If bADCStop Then subADC_Stop()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Only raises bSetBuzzerStart; the device call happens in the next subPoleaTodo pass. FromFile
    ''' throws if the image is missing from the pictures folder.
    ''' </summary>
    Private Sub btnBuzzerStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuzzerStart.Click
        If bJM60_Working = False Then
            MsgBox("Please be sure that JM60 EVB has the Data Acquisition Frimware and be connected to PC trough MiniUSB Cable")
            Exit Sub
        End If
        btnBuzzerStart.Image = System.Drawing.Bitmap.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/buzzerstartoff.bmp")
        bSetBuzzerStart = True
        btbBuzzerStop.Enabled = True
        btnBuzzerStart.Enabled = False
    End Sub

    ''' <summary>
    ''' Mirrors the start handler: it queues the stop through bSetBuzzerStop and re-enables the
    ''' start button.
    ''' </summary>
    Private Sub btbBuzzerStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btbBuzzerStop.Click
        If bJM60_Working = False Then
            MsgBox("Please be sure that JM60 EVB has the Data Acquisition Frimware and be connected to PC trough MiniUSB Cable")
            Exit Sub
        End If
        btbBuzzerStop.Image = System.Drawing.Bitmap.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/buzzerstopoff.bmp")
        bSetBuzzerStop = True
        btbBuzzerStop.Enabled = False
        btnBuzzerStart.Enabled = True
    End Sub

    ''' <summary>
    ''' Does nothing unless datalogger_working is True. The flag is cleared before sending, so the
    ''' later stop checks in the same subPoleaTodo pass do not send the stop again. The call is
    ''' tried up to five times and stops at the first success; a message is shown only if all five
    ''' attempts fail.
    ''' </summary>
    Private Sub subADC_Stop()

        Dim i As Integer
        If datalogger_working = False Then Exit Sub
        bADCStop = False
        For i = 1 To 5
            bRetVal1 = fnADC(ADC.Stop_ADC)
            If bRetVal1 = True Then Exit For

        Next
        If bRetVal1 = False Then
            MsgBox("Error in Stop ADCs")
        End If
    End Sub

    ''' <summary>
    ''' After configuring, a running acquisition is flagged for restart. subPoleaTodo checks
    ''' bADCStart right after bADCConfig, so the restart happens in the same pass.
    ''' </summary>
    Private Sub subADCsConfig()
        Dim i As Integer
        bADCConfig = False
        For i = 1 To 5
            bRetVal1 = fnADC(ADC.Config_ADC)
            If bRetVal1 = True Then Exit For

        Next
        If bRetVal1 = False Then
            MsgBox("Error in Configure ADCs")
        End If
        If bADC_started Then
            bADCStart = True
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when no channel is selected. bADC_started is what makes Timer_poleo hand
    ''' control to subReadADC.
    ''' </summary>
    Private Sub subADC_Start()
        Dim i As Integer
        If iADCChannels > 0 Then
            bADCStart = False
            bADC_started = True
            bgADC_started = True
            For i = 1 To 5
                bRetVal1 = fnADC(ADC.Start_ADC)
                If bRetVal1 = True Then Exit For

            Next
            If bRetVal1 = False Then
                MsgBox("Error in Start ADCs")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Packs aLed(0..7) into one byte, with bit i taken from aLed(i). For example, aLed(0) = 1 and
    ''' aLed(3) = 1 give 1 + 8 = 9.
    ''' </summary>
    Private Sub subMngLEDs()
        Dim i As Integer
        bSetLEDs = False
        bValueLEDs = 0
        For i = 0 To 7
            bValueLEDs = CByte(bValueLEDs + aLed(i) * 2 ^ i)
        Next
        For i = 1 To 5
            bRetVal1 = fnSetLeds(bValueLEDs)
            If bRetVal1 = True Then Exit For
        Next
        If bRetVal1 = False Then
            MsgBox("Error in Managed LEDs")
        End If
    End Sub

    ''' <summary>
    ''' Reads the button state and treats a negative result as 0, meaning all buttons released.
    ''' Images are reloaded only when the value differs from byPBoldValue, so an unchanged state
    ''' costs no file access.
    ''' </summary>
    Private Sub subMngPBs()
        Dim lPoleo As Integer
        Dim i, lRetV As Integer
        lPoleo = fnReadPB()
        If lPoleo < 0 Then lPoleo = 0
        If byPBoldValue <> lPoleo Then

            byPBoldValue = lPoleo
            lRetV = 0
            If lPoleo <> -1 Then
                For i = 0 To 3
                    ' Isolates bit i as 0 or 1. With lPoleo = 5 and i = 2, 5 And 4 = 4 and 4 / 4 =
                    ' 1, so button 3 shows as pressed; bits 0 to 3 map to btnPB(0) to btnPB(3).
                    lRetV = (lPoleo And 2 ^ i) / 2 ^ i
                    If lRetV = 1 Then
                        btnPB(i).Image = System.Drawing.Bitmap.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/pbon.bmp")
                        bPB(i) = True
                    Else
                        bPB(i) = False
                        btnPB(i).Image = System.Drawing.Bitmap.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/pboff.bmp")
                    End If

                Next
            End If
        End If
    End Sub


    Private Sub industrial_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub industrial_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtHelp.Visible = False
        bHelp = True
        ' Each opening starts from the screen's defaults: all 0 but the rate index, preset before
        ' inicializa. The SelectedIndex assignment below does not run the rate-change block,
        ' because entrar is still False.
        ReDim aByte(9)
        aByte(4) = 12
        inicializa()
        ComboBox2.SelectedIndex = 12
        conectado = True
        ' Sends a stop request at load; subADC_Stop returns at once unless datalogger_working is
        ' already True.
        subADC_Stop()


        indicecorte = GroupBox4.Width / 5
        indicecorte = 1
        ' These two-slot buffers (indicecorte = 1) are used until the rate combo is changed after
        ' the first tick.
        ReDim sMasterADCRead(indicecorte)
        ReDim sMasterADCReadG(indicecorte)

        ' Which timer is enabled depends on datalogger_working: Timer_openUSB if it is False,
        ' Timer_chkJM60 if it is True.
        If datalogger_working = False Then
            Timer_openUSB.Enabled = True
            Exit Sub
        End If
        Timer_chkJM60.Enabled = True
    End Sub

    Private Sub inicializa()
        Dim i As Integer
        elindice = 0

        sSampleRate = "1 Hz"
        sPrecision = "8 Bits"

        bRecording = False
        ' colores and coloresf share indexes 0 to 13, so each channel button's back color matches
        ' the pen used for that channel.
        colores(0) = Pens.Red
        colores(1) = Pens.Green
        colores(2) = Pens.Brown
        colores(3) = Pens.Blue
        colores(4) = Pens.Yellow
        colores(5) = Pens.White
        colores(6) = Pens.Chocolate
        colores(7) = Pens.Coral
        colores(8) = Pens.Orange
        colores(9) = Pens.Violet
        colores(10) = Pens.Aqua
        colores(11) = Pens.Gray
        colores(12) = Pens.Cyan
        colores(13) = Pens.DarkViolet
        coloresf(0) = Color.Red
        coloresf(1) = Color.Green
        coloresf(2) = Color.Brown
        coloresf(3) = Color.Blue
        coloresf(4) = Color.Yellow
        coloresf(5) = Color.White
        coloresf(6) = Color.Chocolate
        coloresf(7) = Color.Coral
        coloresf(8) = Color.Orange
        coloresf(9) = Color.Violet
        coloresf(10) = Color.Aqua
        coloresf(11) = Color.Gray
        coloresf(12) = Color.Cyan
        coloresf(13) = Color.DarkViolet
        plot_channels = New plotxy(1, GroupBox4, 255, 350, colores(0))
        subEscalaY(255)
        elindice = 0
        ' Replaces the designer buttons with ButtonArray wrappers that carry an index, then
        ' disposes the originals. Channel buttons cover indexes 0 to 13, LED buttons 0 to 7 and
        ' push-button images 0 to 3. The nested i <= 7 and i <= 3 tests add handlers to match.
        For i = 0 To 13
            Select Case i
                Case 0
                    btnSelectCh(0) = New controles.ButtonArray(i, btnSelectCh0)
                    btnSelectCh0.Dispose()
                    btnLed(i) = New controles.ButtonArray(i, btnLed1)
                    btnLed1.Dispose()
                    btnPB(i) = New controles.ButtonArray(i, btnPB1)
                    btnPB1.Dispose()
                Case 1
                    btnSelectCh(1) = New controles.ButtonArray(i, btnSelectCh1)
                    btnSelectCh1.Dispose()
                    btnLed(i) = New controles.ButtonArray(i, btnLed2)
                    btnLed2.Dispose()
                    btnPB(i) = New controles.ButtonArray(i, btnPB2)
                    btnPB2.Dispose()
                Case 2
                    btnSelectCh(2) = New controles.ButtonArray(i, btnSelectCh2)
                    btnSelectCh2.Dispose()
                    btnLed(i) = New controles.ButtonArray(i, btnLed3)
                    btnLed3.Dispose()
                    btnPB(i) = New controles.ButtonArray(i, btnPB3)
                    btnPB3.Dispose()
                Case 3
                    btnSelectCh(3) = New controles.ButtonArray(i, btnSelectCh3)
                    btnSelectCh3.Dispose()
                    btnLed(i) = New controles.ButtonArray(i, btnLed4)
                    btnLed4.Dispose()
                    btnPB(i) = New controles.ButtonArray(i, btnPB4)
                    btnPB4.Dispose()
                Case 4
                    btnSelectCh(4) = New controles.ButtonArray(i, btnSelectCh4)
                    btnSelectCh4.Dispose()
                    btnLed(i) = New controles.ButtonArray(i, btnLed5)
                    btnLed5.Dispose()
                Case 5
                    btnSelectCh(5) = New controles.ButtonArray(i, btnSelectCh5)
                    btnSelectCh5.Dispose()
                    btnLed(i) = New controles.ButtonArray(i, btnLed6)
                    btnLed6.Dispose()
                Case 6
                    btnSelectCh(6) = New controles.ButtonArray(i, btnSelectCh6)
                    btnSelectCh6.Dispose()
                    btnLed(i) = New controles.ButtonArray(i, btnLed7)
                    btnLed7.Dispose()
                Case 7
                    btnSelectCh(7) = New controles.ButtonArray(i, btnSelectCh7)
                    btnSelectCh7.Dispose()
                    btnLed(i) = New controles.ButtonArray(i, btnLed8)
                    btnLed8.Dispose()
                Case 8
                    btnSelectCh(8) = New controles.ButtonArray(i, btnSelectCh8)
                    btnSelectCh8.Dispose()
                Case 9
                    btnSelectCh(9) = New controles.ButtonArray(i, btnSelectCh9)
                    btnSelectCh9.Dispose()
                Case 10
                    btnSelectCh(10) = New controles.ButtonArray(i, btnSelectCh10)
                    btnSelectCh10.Dispose()
                Case 11
                    btnSelectCh(11) = New controles.ButtonArray(i, btnSelectCh11)
                    btnSelectCh11.Dispose()
                Case 12
                    btnSelectCh(12) = New controles.ButtonArray(i, btnSelectCh12)
                    btnSelectCh12.Dispose()
                Case 13
                    btnSelectCh(13) = New controles.ButtonArray(i, btnSelectCh13)
                    btnSelectCh13.Dispose()
            End Select
            btnSelectCh(i).BackColor = coloresf(i)

            btnSelectCh(i).Cursor = Cursors.Hand
            PictureBox1.Controls.Add(btnSelectCh(i))
            AddHandler btnSelectCh(i).Click, AddressOf ADCbtnClick
            AddHandler btnSelectCh(i).MouseMove, AddressOf ADCbtnMmove
            If i <= 7 Then
                PictureBox1.Controls.Add(btnLed(i))
                btnLed(i).Cursor = Cursors.Hand
                AddHandler btnLed(i).Click, AddressOf btnLedClick
                AddHandler btnLed(i).MouseMove, AddressOf btnLedMmove
                If i <= 3 Then
                    PictureBox1.Controls.Add(btnPB(i))
                    AddHandler btnPB(i).MouseMove, AddressOf btnPBMmove
                End If
            End If

        Next
    End Sub
    ''' <summary>
    ''' Indexes 0 to 11 are labelled as numbered channels, 12 as Band Gap and 13 as Temperature. The
    ''' hint offers add or remove depending on bAdcChOn.
    ''' </summary>
    Private Sub ADCbtnMmove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim index As Integer = CType(sender, controles.ButtonArray).index

        Dim sChText As String = ""
        If index <= 11 Then sChText = "Ch " & index.ToString
        If index = 12 Then sChText = "Band Gap"
        If index = 13 Then sChText = "Temperature"
        If bAdcChOn(index) Then
            subPut_Help_control(btnSelectCh(index), "Remove " & sChText & " from Data Acquisition Graphic", e.X, e.Y)
        Else
            subPut_Help_control(btnSelectCh(index), "Add " & sChText & " to Data Acquisition Graphic", e.X, e.Y)
        End If
    End Sub


    Private Sub btnLedMmove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim index As Integer = CType(sender, controles.ButtonArray).index
        If bLedOn(index) Then
            ' The label shows the 1-based LED number, so index 2 shows 3. The hint is shifted left
            ' by 30 pixels per index.
            subPut_Help_control(btnLed(index), "Click to Power Off LED " & index + 1.ToString & " on JM60 EVB", e.X - index * 30, e.Y + 13)
        Else
            subPut_Help_control(btnLed(index), "Click to Power ON LED " & index + 1.ToString & " on JM60 EVB", e.X - index * 30, e.Y + 13)
        End If
    End Sub

    Private Sub btnPBMmove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim index As Integer = CType(sender, controles.ButtonArray).index
        If bPB(index) Then
            ' The hint tells the user to press or release the board button, depending on the last
            ' state read into bPB.
            subPut_Help_control(btnPB(index), "Release the Button " & index + 1.ToString & " on JM60 EVB to see change", e.X - 50 - index * 50, e.Y + 10)
        Else
            subPut_Help_control(btnPB(index), "Press the Button " & index + 1.ToString & " on JM60 EVB to see change", e.X - 50 - index * 50, e.Y + 10)
        End If
    End Sub
    ''' <summary>
    ''' Order matters. Stop is checked before the buzzer, again before config, and once more at the
    ''' end, so a pending stop is always sent before configuration and start. Config runs before
    ''' start so its restart request is served in the same pass. Buzzer frequency is txtFreq / 100,
    ''' so "2000" gives 20; Val yields 0 for non-numeric text.
    ''' </summary>
    Private Sub subPoleaTodo()
        If bSetLEDs Then subMngLEDs()
        If bADCStop Then subADC_Stop()
        If bSetBuzzerStart Then subBuzzerStart(CInt(Val(txtFreq.Text) / 100), CByte(Val(txtPWM.Text)))

        If bSetBuzzerStop Then subBuzzerStop()
        If bADCStop Then subADC_Stop()
        If bADCConfig Then subADCsConfig()
        If bADCStart Then subADC_Start()

        If bADCStop Then subADC_Stop()
    End Sub
    ''' <summary>
    ''' c counts passes, so push buttons are read once every indicecorte + 1 passes: every 11 passes
    ''' when indicecorte is 10, and every pass when it is 0. DoEvents keeps the form responsive
    ''' during the loop and lets handlers raise flags for subPoleaTodo.
    ''' </summary>
    Private Sub subReadADC()
        Dim c As Integer = 0
        Dim k As Integer
        Dim kk As Integer

        While bADC_started = True

            subPoleaTodo()
            If c >= indicecorte Then
                subMngPBs()
                c = 0
            Else
                c = c + 1
            End If
            Application.DoEvents()
            ' A successful read fills iADCChannels * 2 bytes, for example 6 bytes for 3 channels.
            ' They are joined through fnHexa into one text frame at slot indicecont.
            If fnADC_Read(iADCChannels) Then

                sMasterADCRead(indicecont) = ""
                For k = 0 To iADCChannels * 2 - 1
                    sMasterADCRead(indicecont) = sMasterADCRead(indicecont) & fnHexa(Hex(baWinusb_buffer_in32(k)))
                Next k


                If bRecording Then


                    ' While recording, frames are stored in muestrasText until ContMuestras
                    ' reaches txtSamples or a stop is requested. The frame that reaches the limit
                    ' is not stored. The counter is reset in both cases, but recording and the
                    ' export end only when bGrabaE is set.
                    If ContMuestras >= Val(txtSamples.Text) Or bParaGraba Then

                        dNow = Now
                        If bGrabaE Then
                            bGrabaE = False
                            bRecording = False
                            bParaGraba = False
                            txtSamples.Enabled = True
                            Button6.Text = "Writing Excel File ..."
                            Button6.BackColor = Color.Green
                            Application.DoEvents()
                            ' Pumps messages 101 times so the changed button text and color can
                            ' paint before grabaexel blocks the loop.
                            For kk = 0 To 100
                                Application.DoEvents()
                            Next kk
                            grabaexel()
                            Button6.Text = "Start && Export to Excel"
                            Button6.BackColor = colorgrisoscuro

                        End If
                        ContMuestras = 0

                    Else

                        muestrasText(ContMuestras) = sMasterADCRead(indicecont)
                        ContMuestras = ContMuestras + 1
                    End If
                End If

                ' Once slot indicecorte is filled, indicecorte + 1 frames are copied to
                ' sMasterADCReadG and the write index wraps to 0. Plotting reads that copy, so the
                ' loop can overwrite sMasterADCRead right away.
                If indicecont >= indicecorte Then

                    For kk = 0 To indicecorte
                        sMasterADCReadG(kk) = sMasterADCRead(kk)
                    Next kk

                    indicecont = 0
                    Timer_grafica.Enabled = True
                Else
                    indicecont = indicecont + 1
                End If


            End If

        End While

        ' The loop ends only when bADC_started becomes False; polling by the timer then resumes.
        Timer_poleo.Enabled = True


    End Sub

    ''' <summary>
    ''' Works as a one-shot: it disables itself and draws the copied buffer for the selected
    ''' channels. subReadADC arms it again each time a buffer fills.
    ''' </summary>
    Private Sub Timer_grafica_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_grafica.Tick
        Timer_grafica.Enabled = False
        plot_channels.drawmaster(sMasterADCReadG, ADCSelected, channelsselected)
    End Sub

End Class
