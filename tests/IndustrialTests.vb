''' <summary>
''' Exercises the data-acquisition screen (class industrial), opened from the main window's Button6
''' with the datalogger firmware. Results are checked in the board log, in pixels drawn in
''' GroupBox4, in label texts and in the printed Excel export. Open waits for the first "push
''' buttons" line, so every test starts after the screen has polled the board once. ClickButtons
''' reaches the screen's control arrays by field name through Ui.Field. Configured reads only the
''' newest "ADC config" line, which lets a test check the latest configuration after several
''' changes. The JM60_BUTTONS environment variable sets what the board reports for its push buttons,
''' and it is cleared in a Finally block.
''' </summary>
Public Class IndustrialTests

    ''' <summary>Opens Data acquisition from the main window and waits for its first poll of the board.</summary>
    Private Shared Function Open() As industrial
        Dim screen As industrial = Ui.OpenScreen(Of industrial)("datalogger", Function(main) main.Button6)
        Assert.True(Ui.WaitFor(Function() Ui.BoardLog().Contains("push buttons")))
        Return screen
    End Function

    Private Shared Sub ClickButtons(ByVal screen As industrial, ByVal array As String, ParamArray ByVal indexes() As Integer)
        ' array is the name of a controles.ButtonArray() field, and indexes are clicked in the
        ' given order.
        Dim buttons() As controles.ButtonArray = Ui.Field(Of controles.ButtonArray())(screen, array)
        For Each index As Integer In indexes
            Ui.Click(buttons(index))
        Next
    End Sub

    Private Shared Function Logged(ByVal line As String) As Boolean
        ' Unlike the bridges Logged, this is a plain substring match over the whole log, so a line
        ' logged earlier in the test also satisfies it.
        Return Ui.WaitFor(Function() Ui.BoardLog().Contains(line))
    End Function

    ''' <summary>Waits for the last config the board got to hold this text.</summary>
    Private Shared Function Configured(ByVal text As String) As Boolean
        ' Because only the last matching line is tested, a value from an older configuration
        ' cannot satisfy the wait.
        Return Ui.WaitFor(Function() Ui.BoardLog().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Last(Function(l) l.Contains("ADC config")).Contains(text))
    End Function

    <Fact>
    Public Sub SelectedChannelsArePlottedUntilStop()
        Ui.Run(Sub()
                   Dim screen As industrial = Open()
                   ' This selects channel buttons 0 and 3.
                   ClickButtons(screen, "btnSelectCh", 0, 3)
                   Ui.Click(screen.btnADCStart)
                   Assert.True(Logged("ADC start"))
                   ' Channels 0 and 3 set bits 0 and 3 of the low mask: 1 + 8 = 0x09. The high
                   ' mask stays 0x00.
                   Assert.True(Configured("channels 8-13 0x00, channels 0-7 0x09"))
                   ' Only the two selected channels are drawn: over 20 red and 20 blue pixels, and
                   ' no green.
                   Assert.True(Ui.WaitFor(Function() Ui.Pixels(screen.GroupBox4, Color.Red) > 20 AndAlso Ui.Pixels(screen.GroupBox4, Color.Blue) > 20))
                   Assert.Equal(0, Ui.Pixels(screen.GroupBox4, Color.Green))
                   Ui.Click(screen.btnADCStop)
                   ' After TrimEnd, EndsWith requires the stop to be the most recent log line.
                   Assert.True(Ui.WaitFor(Function() Ui.BoardLog().TrimEnd().EndsWith("ADC stop")))
               End Sub)
    End Sub

    <Fact>
    Public Sub EachSettingReconfiguresTheBoard()
        Ui.Run(Sub()
                   Dim screen As industrial = Open()
                   Ui.Do(Sub() screen.ComboBox1.SelectedIndex = 1)
                   ' With 10-bit precision, lblY5 shows the full scale 1023, which is 2^10 − 1.
                   Assert.Equal({"204", "1023"}, Ui.Do(Function() {screen.lblY1.Text, screen.lblY5.Text}))
                   Assert.True(Configured("precision 1 (10 bits)"))
                   Ui.Do(Sub() screen.ComboBox2.SelectedIndex = 15)
                   ' Rate index 15 shows 25 ms per division.
                   Assert.Equal("Time / Div =  25ms", Ui.Do(Function() screen.txtTimeDiv.Text))
                   Assert.True(Configured("rate index 15"))
                   Ui.Do(Sub() screen.comboTrigger.SelectedIndex = 1)
                   Ui.Do(Sub() screen.txtDelay.Text = "20")
                   ' Trigger mode 1 logs the typed delay, 20, in the delay/channel field.
                   Assert.True(Configured("trigger mode 1, delay/channel 20"))
                   Ui.Do(Sub() screen.comboTrigger.SelectedIndex = 0)
                   Assert.True(Configured("trigger mode 0"))
                   Ui.Do(Sub() screen.comboChannel.SelectedIndex = 3)
                   Ui.Do(Sub() screen.comboLevelSw.SelectedIndex = 1)
                   Ui.Do(Sub() screen.txtTriggerlevel.Text = "40")
                   ' In mode 0 the same field carries the comboChannel index, 3, and the level is
                   ' read from txtTriggerlevel.
                   Assert.True(Configured("trigger mode 0, delay/channel 3, level switch 1, level 40"))
                   ' Enter on the level asks for the level trigger.
                   Ui.TypeEnter(screen.txtTriggerlevel)
                   ' Only the mode changes, from 0 to 2. Channel, switch and level are kept.
                   Assert.True(Configured("trigger mode 2, delay/channel 3, level switch 1, level 40"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ReopenedScreenStartsTheBoardWithWhatItShows()
        Ui.Run(Sub()
                   Dim screen As industrial = Open()
                   Ui.Do(Sub() screen.ComboBox1.SelectedIndex = 1)
                   Ui.Do(Sub() screen.comboTrigger.SelectedIndex = 2)
                   Ui.Do(Sub() screen.comboLevelSw.SelectedIndex = 1)
                   ' Rate index 12 and delay/channel 0 are the values the screen opens with.
                   Assert.True(Configured("precision 1 (10 bits), rate index 12, trigger mode 2, delay/channel 0, level switch 1"))
                   Ui.Click(screen.btnClose)
                   Assert.True(Ui.WaitFor(Function() screen.IsDisposed))
                   ' Button6 is raised directly because the board and main window are already set
                   ' up.
                   Ui.Raise(Ui.Do(Function() Application.OpenForms.OfType(Of Form1)().Single()).Button6, "Click", EventArgs.Empty)
                   screen = Ui.Screen(Of industrial)()
                   ClickButtons(screen, "btnSelectCh", 0)
                   Ui.Click(screen.btnADCStart)
                   Assert.True(Logged("ADC start"))
                   ' The reopened screen sends the defaults it displays, 8 bits and trigger mode
                   ' 0, and not the settings made on the closed screen.
                   Assert.True(Configured("precision 0 (8 bits), rate index 12, trigger mode 0, delay/channel 0, level switch 0"))
               End Sub)
    End Sub

    <Fact>
    Public Sub LedButtonsSwitchTheBoardsLeds()
        Ui.Run(Sub()
                   Dim screen As industrial = Open()
                   ClickButtons(screen, "btnLed", 0, 2)
                   ' LED buttons 0 and 2 set bits 0 and 2: 1 + 4 = 0x05.
                   Assert.True(Logged("LEDs 0x05"))
                   ClickButtons(screen, "btnLed", 0)
                   ' A second click on button 0 toggles only bit 0 off, which leaves 0x04.
                   Assert.True(Logged("LEDs 0x04"))
               End Sub)
    End Sub

    <Fact>
    Public Sub PushButtonIndicatorsFollowTheBoard()
        Ui.Run(Sub()
                   Dim screen As industrial = Open()
                   Dim buttons() As controles.ButtonArray = Ui.Field(Of controles.ButtonArray())(screen, "btnPB")
                   ' Value 5 has bits 0 and 2 set; the expected tips put "Release" on buttons 0
                   ' and 2 and "Press" on 1 and 3.
                   Environment.SetEnvironmentVariable("JM60_BUTTONS", "5")
                   Try
                       Assert.True(Logged("push buttons 5"))
                       ' This gives the screen time after the logged poll before the tips are
                       ' read.
                       Ui.Pause(100)
                       Dim tips As List(Of String) = buttons.Select(Function(b) Ui.TipOver(b, screen.txtHelp).Split(" "c)(0)).ToList()
                       Assert.Equal({"Release", "Press", "Release", "Press"}, tips)
                   Finally
                       ' The variable is process-wide, so it is cleared even when an assertion
                       ' fails.
                       Environment.SetEnvironmentVariable("JM60_BUTTONS", Nothing)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub BuzzerStartsWithTheTypedFrequencyAndStops()
        Ui.Run(Sub()
                   Dim screen As industrial = Open()
                   Ui.Do(Sub()
                             screen.txtFreq.Text = "2000"
                             screen.txtPWM.Text = "30"
                         End Sub)
                   Ui.Click(screen.btnBuzzerStart)
                   ' 2000 Hz goes to the board divided by 100, which gives 20.
                   Assert.True(Logged("buzzer start: frequency / 100 = 20, PWM 30"))
                   Ui.Click(screen.btbBuzzerStop)
                   Assert.True(Logged("buzzer stop"))
                   ' A negative PWM, which no byte holds, is taken as 0.
                   Ui.Do(Sub() screen.txtPWM.Text = "-5")
                   Ui.Click(screen.btnBuzzerStart)
                   Assert.True(Logged("buzzer start: frequency / 100 = 20, PWM 0"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RecordedSamplesAreExportedToExcel()
        Ui.Run(Sub()
                   Dim screen As industrial = Open()
                   ' Rate index 15 is exported as 1000 Hz.
                   Ui.Do(Sub() screen.ComboBox2.SelectedIndex = 15)
                   ' This selects channels 1 and 12, which head the export's two columns as "Ch 1"
                   ' and "Ban Gap 12".
                   ClickButtons(screen, "btnSelectCh", 1, 12)
                   Ui.Click(screen.btnADCStart)
                   Assert.True(Logged("ADC start"))
                   Ui.Do(Sub() screen.txtSamples.Text = "6")
                   Ui.Click(screen.Button1)
                   Assert.True(Ui.WaitFor(Function() Ui.Printed().Contains("Ban Gap")))
                   ' Rows are split on LF with empty rows dropped, and each trailing CR is
                   ' trimmed.
                   Dim rows() As String = Ui.Printed().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(r) r.TrimEnd(ChrW(13))).ToArray()
                   Assert.Equal("JM60 Datalogger Application", rows(0))
                   Assert.Equal("Sample Rate:  1000 Hz   Precision:8 Bits", rows(1))
                   Assert.Equal("Samples Number: 6", rows(5))
                   Assert.Equal("Ch 1" & vbTab & "Ban Gap 12", rows(6))
                   ' Thirteen rows: seven header rows and the six samples typed in txtSamples.
                   Assert.Equal(13, rows.Length)
                   For Each sample As String In rows.Skip(7)
                       Dim values() As String = sample.Split(ChrW(9))
                       Assert.Equal(2, values.Length)
                       ' Every sample must fit the 8-bit range, 0 to 255.
                       Assert.True(values.All(Function(v) CInt(v) >= 0 AndAlso CInt(v) <= 255), sample)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ClickingAYLabelSwitchesBetweenVoltsAndCounts()
        Ui.Run(Sub()
                   Dim screen As industrial = Open()
                   Ui.Raise(screen.lblY2, "Click", EventArgs.Empty)
                   ' In volts, lblY2 reads 1.32, which is 2/5 of the 3.3 V that lblY5 shows.
                   Assert.Equal({" 1.32", " 3.3 V"}, Ui.Do(Function() {screen.lblY2.Text, screen.lblY5.Text}))
                   Ui.Raise(screen.lblY5, "Click", EventArgs.Empty)
                   ' A second click returns to counts, where 255 is the 8-bit full scale.
                   Assert.Equal("255", Ui.Do(Function() screen.lblY5.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub CloseStopsTheAdc()
        Ui.Run(Sub()
                   Dim screen As industrial = Open()
                   ClickButtons(screen, "btnSelectCh", 2)
                   Ui.Click(screen.btnADCStart)
                   Assert.True(Logged("ADC start"))
                   Ui.Click(screen.btnClose)
                   Assert.True(Ui.WaitFor(Function() screen.IsDisposed))
                   Assert.EndsWith("ADC stop", Ui.BoardLog().TrimEnd())
                   ' Closing also clears the shared busy flag bWindowsBussy.
                   Assert.False(bWindowsBussy)
               End Sub)
    End Sub
End Class
