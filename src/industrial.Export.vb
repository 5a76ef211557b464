' Handles a datalogger form's export of captured samples and its small UI events: a capture is
' started and stopped through Button6, and the finished samples are written either to a new Excel
' workbook or to a tab-separated text file. Both writers read the same shared state: muestrasText
' holds one hex string per sample, ContMuestras counts them, ADCSelected picks which of the 14
' channels were captured, and dtSartCapture and dNow bound the capture time. Trigger, delay and
' level controls do not talk to the board themselves; they store settings in aByte and raise
' bADCStop and bADCConfig. Two timers alternate, one checking that the board is alive and one
' reopening it after a loss, and the connection icon is updated accordingly.
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class industrial
    Inherits Form

    ''' <summary>
    ''' Writes the header into rows 1 to 6 and the channel names into row 8, then the samples from
    ''' row 9 down, one row per sample and one column per selected channel. It finishes by showing
    ''' Excel and returning the form's controls to their idle state, the same state that the stop
    ''' branch of subExportExcel restores.
    ''' </summary>
    Private Sub grabaexel()
        ' Exports to Microsoft Excel
        Dim currentculture As Globalization.CultureInfo
        currentculture = System.Threading.Thread.CurrentThread.CurrentCulture
        ' The culture is switched before any cell is written and switched back on both paths
        ' below.
        System.Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US") ' Setting current Culture US to avoid separator list problems

        Try
            ' Create a new instance of Excel.
            Dim MyExcelApp As Excel.Application
            ' A late-bound CreateObject call fails when Excel cannot be started, and the outer
            ' Catch then shows the version message.
            MyExcelApp = CreateObject("Excel.Application")

            ' Add a new workbook.
            Dim MyBooks As Excel.Workbook
            Dim MySheet As Excel.Worksheet
            MyBooks = MyExcelApp.Workbooks.Add
            MySheet = MyBooks.Worksheets(1)

            ' The header has its own Try, so a failure while writing the header is shown to the
            ' user and the sample rows are still written.
            Try
                ' Elapsed time
                Dim dElapsed As TimeSpan
                dElapsed = dNow - dtSartCapture

                Dim j As Integer

                j = 1
                ' HEADEr TITLE
                MySheet.Cells(1, 1) = "JM60 Datalogger Application"
                MySheet.Cells(2, 1) = "Sample Rate: " & sSampleRate & "   Precision:" & sPrecision
                MySheet.Cells(3, 1) = "Start Capture Time:" + dtSartCapture
                MySheet.Cells(4, 1) = "End Capture Time:" + dNow
                MySheet.Cells(5, 1) = "Total Capture time: " & dElapsed.ToString
                MySheet.Cells(6, 1) = "Samples Number: " & ContMuestras.ToString
                ' Header columns are packed from column 1 in channel order, so only selected
                ' channels get a column. For example, with channels 0, 3 and 13 selected, row 8
                ' reads "Ch 0", "Ch 3" and "Temperature 13" in columns 1 to 3, because Str puts a
                ' leading space before a non-negative number.
                For i As Integer = 0 To 13
                    ' ADC names
                    If ADCSelected(i) Then
                        If i < 12 Then
                            MySheet.Cells(8, j) = "Ch" & Str(i)
                        Else
                            If i = 12 Then MySheet.Cells(8, j) = "Ban Gap" & Str(i)
                            If i = 13 Then MySheet.Cells(8, j) = "Temperature" & Str(i)
                        End If
                        j = j + 1
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            Dim k, h As Integer

            h = 1
            k = 0

            pbWriting.Visible = True
            pbWriting.Minimum = 0
            pbWriting.Maximum = ContMuestras - 1
            ' Each sample string holds four hex digits per selected channel, in the same order as
            ' the header. With channels 2 and 5 selected and a sample of "03FF0A12", k = 0 reads
            ' "03FF" into column 1 as 1023 and k = 1 reads "0A12" into column 2 as 2578, on row i
            ' + 9.
            For i As Integer = 0 To ContMuestras - 1 Step 1
                ' Each 'sample' is written to excel with right format of string separator which is set with the current culture set.
                k = 0
                For j As Integer = 0 To 13
                    If ADCSelected(j) Then
                        MySheet.Cells(i + 9, h + k) = Val("&H" & Mid(muestrasText(i), (k * 4) + 1, 4))
                        k = k + 1
                    End If
                Next
                ' The bar is only moved every tenth sample to limit redraws, and is set to its
                ' maximum after the loop so that it ends full.
                If i Mod 10 = 0 Then pbWriting.Value = i
            Next
            pbWriting.Value = ContMuestras - 1

            MySheet.Application.Visible = True
            MySheet.Application.WindowState = Excel.XlWindowState.xlMaximized

            pbWriting.Visible = False
            ' While recording, subExportExcel set these cursors to Cursors.No; they are set back
            ' here once the workbook is complete.
            For i As Integer = 0 To 13
                btnSelectCh(i).Cursor = Cursors.Default
            Next
            ComboBox1.Cursor = Cursors.Default
            ComboBox2.Cursor = Cursors.Default
            btnADCStart.Cursor = Cursors.Default
            btnADCStop.Cursor = Cursors.Default

            ' Resetting the text to "Start && Export to Excel" makes the next Button6 click begin
            ' a new capture, because subExportExcel chooses its branch by comparing this text.
            bParaGraba = True
            Button6.Text = "Start && Export to Excel"
            txtSamples.Enabled = True
            ' colorgrisoscuro is the colour that subExportExcel saved just before turning the
            ' button red.
            Button6.BackColor = colorgrisoscuro

            System.Threading.Thread.CurrentThread.CurrentCulture = currentculture
        Catch ex As Exception
            ' The culture is restored on this path too, so the thread does not stay on en-US after
            ' a failure.
            System.Threading.Thread.CurrentThread.CurrentCulture = currentculture
            MsgBox("ERROR: Cannot Start Excel (Works only with excel 2003 or later)")
        End Try
    End Sub
    ''' <summary>
    ''' Writes the same content as grabaexel to a UTF-8 text file instead: six header lines, a blank
    ''' line, a tab-separated line of channel names, then one tab-separated, CRLF-ended line per
    ''' sample.
    ''' </summary>
    Private Sub grabatexto()
        Dim dElapsed As TimeSpan
        Dim mFile As Stream
        Dim mStreamWriter As StreamWriter = Nothing

        dElapsed = dNow - dtSartCapture
        Dim fileName As String
        Try
            ' The file goes to the user's documents folder, which a user without admin rights can
            ' write, and File.Create overwrites any earlier export at this path.
            fileName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\JM60_data.txt"
            mFile = File.Create(fileName)
            mStreamWriter = New StreamWriter(mFile, System.Text.Encoding.UTF8)

            mStreamWriter.WriteLine("JM60 Datalogger Application")
            mStreamWriter.WriteLine("Sample Rate: " & sSampleRate & "   Precision:" & sPrecision)
            mStreamWriter.WriteLine("Start Capture Time:" + dtSartCapture)
            mStreamWriter.WriteLine("End Capture Time:" + dNow)
            mStreamWriter.WriteLine("Total Capture time: " & dElapsed.ToString)
            mStreamWriter.WriteLine("Samples Number: " & ContMuestras.ToString)
            mStreamWriter.WriteLine()

            Dim j As Integer
            For i As Integer = 0 To 13
                ' ADC names
                If ADCSelected(i) Then
                    If i < 12 Then
                        ' Every name, the last one included, is followed by a tab, so each line
                        ' ends in a tab before the CRLF written after the loop.
                        mStreamWriter.Write("Ch" & Str(i) & Chr(9))
                    Else
                        If i = 12 Then mStreamWriter.Write("Ban Gap" & Str(i) & Chr(9))
                        If i = 13 Then mStreamWriter.Write("Temperature" & Str(i) & Chr(9))
                    End If
                End If
            Next
            mStreamWriter.Write(Chr(13) & Chr(10))

            Dim k As Integer
            k = 0

            pbWriting.Visible = True
            pbWriting.Minimum = 0        '  Set Min member the Progress bar
            pbWriting.Maximum = ContMuestras - 1   '  Set Max member the Progress bar

            For i As Integer = 0 To ContMuestras - 1 Step 1
                k = 0
                For j = 0 To 13
                    If ADCSelected(j) Then
                        ' Same hex decoding as the Excel writer, but the number is turned back
                        ' into text with Str, so a value of 1023 is written as " 1023" followed by
                        ' a tab.
                        mStreamWriter.Write(Str(Val("&H" & Mid(muestrasText(i), (k * 4) + 1, 4))) & Chr(9))
                        k = k + 1
                    End If
                Next
                mStreamWriter.Write(Chr(13) & Chr(10))
                If i Mod 10 = 0 Then pbWriting.Value = i
            Next
            pbWriting.Value = ContMuestras - 1


            ' Closing the writer flushes it and releases the file before the message box tells the
            ' user where the file is.
            mStreamWriter.Close()
            pbWriting.Visible = False

            For j = 0 To 13
                btnSelectCh(j).Cursor = Cursors.Default
            Next
            ComboBox1.Cursor = Cursors.Default
            ComboBox2.Cursor = Cursors.Default
            btnADCStart.Cursor = Cursors.Default
            btnADCStop.Cursor = Cursors.Default

            bParaGraba = True
            Button6.Text = "Start && Export to Excel"
            txtSamples.Enabled = True
            Button6.BackColor = colorgrisoscuro


            ' The check timer is switched off while the modal message box is open, so its Tick
            ' handler does not run until the user dismisses the box.
            Timer_chkJM60.Enabled = False
            MsgBox("Your data were saved, please export to excel manually, the file is in '" & fileName & "'")
            Timer_chkJM60.Enabled = True

            Exit Sub
        Catch ex As Exception

            ' On failure the writer is closed so the partly written file is not left open; cursors
            ' and Button6 are not reset on this path.
            If mStreamWriter IsNot Nothing Then mStreamWriter.Close()
            MsgBox(ex.Message)
            Exit Sub
        End Try


    End Sub
    Private Sub lblY5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblY5.Click
        subEscalaYV()
    End Sub
    Private Sub btnBuzzerStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnBuzzerStart.MouseDown
        btnBuzzerStart.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/buzzerstarton.bmp")
    End Sub
    Private Sub btbBuzzerStop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btbBuzzerStop.MouseDown
        btbBuzzerStop.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/buzzerstopon.bmp")
    End Sub

    Private Sub comboTrigger_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles comboTrigger.MouseMove
        subPut_Help_control(comboTrigger, "Select Trigger Mode: Software, Delay, Level", e.X - 150, e.Y + 10)
    End Sub
    ''' <summary>
    ''' Maps the trigger mode index to aByte(5) (0, 1 or 2) and enables only the inputs that mode
    ''' uses: the delay box for mode 1, and the level switch, channel and level boxes for mode 2.
    ''' Nothing changes while recording or while entrar is False.
    ''' </summary>
    Private Sub comboTrigger_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboTrigger.SelectedIndexChanged
        Dim i As Integer
        If bRecording Then
            Exit Sub
        End If
        If entrar = True Then
            Select Case comboTrigger.SelectedIndex
                Case 0
                    comboLevelSw.Enabled = False
                    txtDelay.Enabled = False
                    comboChannel.Enabled = False
                    txtTriggerlevel.Enabled = False
                    aByte(5) = 0

                Case 1
                    comboLevelSw.Enabled = False
                    txtDelay.Enabled = True
                    comboChannel.Enabled = False
                    txtTriggerlevel.Enabled = False
                    aByte(5) = 1

                Case 2
                    comboLevelSw.Enabled = True
                    txtDelay.Enabled = False
                    comboChannel.Enabled = True
                    txtTriggerlevel.Enabled = True
                    aByte(5) = 2

            End Select
            ' The settings are only stored here; raising both flags asks for the ADC to be stopped
            ' and reconfigured with the new aByte values.
            bADCStop = True
            bADCConfig = True
        End If

    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        subExportExcel()
    End Sub
    ''' <summary>
    ''' Works as a toggle keyed on Button6's caption. In the start state it needs a running ADC,
    ''' sizes the sample buffer, resets the counters and plot, notes the start time and locks the
    ''' channel, combo and ADC controls. In the other state it unlocks them, hides Button6 and shows
    ''' Button1 again.
    ''' </summary>
    Private Sub subExportExcel()
        Dim i As Integer
        If Button6.Text = "Start && Export to Excel" Then
            If bADC_started = True Then
                ' ReDim gives Val + 1 slots, so typing 100 into txtSamples gives muestrasText
                ' indices 0 to 100.
                ReDim muestrasText(Val(txtSamples.Text))    ' Resets to starts export to Excel
                bRecording = True
                ContMuestras = 0
                bGrabaE = True
                plot_channels.cuadriculaClear()
                indicecont = 0
                dtSartCapture = Now

                ' The current colour is saved before the button turns red, so the stop path and
                ' both writers can put it back.
                colorgrisoscuro = Button6.BackColor
                ' The trailing space means this caption no longer equals the start caption, so the
                ' next click takes the stop branch.
                Button6.Text = "Stop && Export to Excel "
                Button6.BackColor = Color.Red
                bParaGraba = False
                txtSamples.Enabled = False
                For i = 0 To 13
                    btnSelectCh(i).Cursor = Cursors.No
                Next
                ComboBox1.Cursor = Cursors.No
                ComboBox2.Cursor = Cursors.No
                btnADCStart.Cursor = Cursors.No
                btnADCStop.Cursor = Cursors.No
            Else
                MsgBox("Select Channel, Start the ADC and try again")
            End If

            ' After a start, or after the message when the ADC is not running, the stop branch
            ' below is skipped.
            Exit Sub
        End If
        ' Put everything up to work again if it was in export to excel mode
        For i = 0 To 13
            btnSelectCh(i).Cursor = Cursors.Default
        Next
        ComboBox1.Cursor = Cursors.Default
        ComboBox2.Cursor = Cursors.Default
        btnADCStart.Cursor = Cursors.Default
        btnADCStop.Cursor = Cursors.Default
        bParaGraba = True
        Button6.Text = "Start && Export to Excel"
        Button6.Visible = False
        txtSamples.Enabled = True
        Button1.Visible = True
        Button6.BackColor = colorgrisoscuro
    End Sub

    Private Sub comboLevelSw_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles comboLevelSw.MouseMove
        subPut_Help_control(comboLevelSw, "Select How do Yo want the Trigger Channel Level, Greather than or Less than right value", e.X - 50, e.Y + 10)
    End Sub
    ''' <summary>
    ''' Stores the greater-than or less-than choice as its index in aByte(7) and asks for a
    ''' reconfiguration, unless recording or entrar is False.
    ''' </summary>
    Private Sub comboLevelSw_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboLevelSw.SelectedIndexChanged
        If bRecording Then
            Exit Sub
        End If
        If entrar = True Then
            aByte(7) = comboLevelSw.SelectedIndex

            bADCStop = True
            bADCConfig = True
            bADCStop = True
            bADCConfig = True
        End If

    End Sub
    ''' <summary>
    ''' The delay is only taken from the text when Enter (character 13) is pressed; the
    ''' reconfiguration flags are raised only when entrar is True.
    ''' </summary>
    Private Sub txtDelay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDelay.KeyPress
        If e.KeyChar = Chr(13) Then
            aByte(6) = Val(txtDelay.Text)
            If entrar Then
                bADCStop = True
                bADCConfig = True
            End If

        End If
    End Sub
    Private Sub txtDelay_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDelay.MouseMove
        subPut_Help_control(txtDelay, "Write a delay in the range 0-255 ms", e.X + 5, e.Y - 3)
    End Sub
    ''' <summary>
    ''' Values above 255 are replaced with "0"; setting Text raises TextChanged again, which then
    ''' stores 0. Unlike the KeyPress handler, this raises both flags whether or not entrar is True.
    ''' </summary>
    Private Sub txtDelay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDelay.TextChanged
        If bRecording Then
            Exit Sub
        End If
        If Val(txtDelay.Text) > 255 Then
            MsgBox("Delay time has to be less than 256")
            txtDelay.Text = "0"
        Else
            aByte(6) = Val(txtDelay.Text)
        End If
        bADCStop = True
        bADCConfig = True

    End Sub
    Private Sub comboChannel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles comboChannel.MouseMove
        subPut_Help_control(comboChannel, "Seclect a Channel for trigger level", e.X + 5, e.Y - 3)
    End Sub
    Private Sub comboChannel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboChannel.SelectedIndexChanged
        If bRecording Then
            Exit Sub
        End If
        ' This index is written to aByte(6), the same slot the delay handlers use, so aByte(6)
        ' holds whichever of the two was set last.
        aByte(6) = comboChannel.SelectedIndex
        If entrar = True Then
            bADCStop = True
            bADCConfig = True
            bADCStop = True
            bADCConfig = True
        End If

    End Sub
    ''' <summary>
    ''' Pressing Enter here also forces aByte(5) to 2, the level trigger mode, whatever comboTrigger
    ''' shows.
    ''' </summary>
    Private Sub txtTriggerlevel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTriggerlevel.KeyPress
        If e.KeyChar = Chr(13) Then
            aByte(5) = 2
            aByte(8) = Val(txtTriggerlevel.Text)
            If entrar Then
                bADCStop = True
                bADCConfig = True
            End If

        End If
    End Sub
    Private Sub txtTriggerlevel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTriggerlevel.MouseMove
        subPut_Help_control(txtTriggerlevel, "Write a percent for trigger level Channel compare", e.X + 5, e.Y - 3)
    End Sub
    Private Sub txtTriggerlevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTriggerlevel.TextChanged
        If bRecording Then
            Exit Sub
        End If
        ' The level is a percent; anything above 100 is reset to "0", and the re-raised
        ' TextChanged then stores 0 and raises the flags.
        If Val(txtTriggerlevel.Text) > 100 Then
            MsgBox("Trigger level has to be less than 101")
            txtTriggerlevel.Text = "0"
        Else
            aByte(8) = Val(txtTriggerlevel.Text)

            bADCStop = True
            bADCConfig = True
        End If

    End Sub
    Private Sub txtSamples_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSamples.MouseMove
        subPut_Help_control(txtSamples, "Write a number samples to Export to an Excel file", e.X - 300, e.Y + 10)
    End Sub
    Private Sub txtSamples_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSamples.TextChanged
        If bRecording Then
            Exit Sub
        End If
        ' Caps the sample count that subExportExcel uses to size muestrasText; assigning the
        ' number re-raises TextChanged, which then passes the check.
        If Val(txtSamples.Text) > 65500 Then
            MsgBox("The limit samples to write are 65500")
            txtSamples.Text = 65500
        End If
    End Sub
    Private Sub btnSelectCh0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSelectCh0.MouseMove
        If bRecording Then
            btnSelectCh0.Cursor = Cursors.No
        Else
            btnSelectCh0.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Sets the plot's horizontal zoom factor from the scroll position and shows the resulting time
    ''' per division. Each label is the base value for the ComboBox2 index (25 s, 2.5 s, 250 ms or
    ''' 25 ms) divided by xpan; for example, position 3 gives xpan 25, and with index 1 this is 2.5
    ''' s / 25 = 100 ms.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        Dim i As Integer
        Select Case HScrollBar1.Value
            Case 0
                plot_channels.xpan = 1
                If ComboBox2.SelectedIndex = 0 Then txtTimeDiv.Text = "Time / Div = 25s"
                If ComboBox2.SelectedIndex = 1 Then txtTimeDiv.Text = "Time / Div = 2.5s"
                If ComboBox2.SelectedIndex = 2 Then txtTimeDiv.Text = "Time / Div = 250ms"
                If ComboBox2.SelectedIndex = 3 Then txtTimeDiv.Text = "Time / Div = 25ms"
            Case 1
                plot_channels.xpan = 5
                If ComboBox2.SelectedIndex = 0 Then txtTimeDiv.Text = "Time / Div = 5s"
                If ComboBox2.SelectedIndex = 1 Then txtTimeDiv.Text = "Time / Div = 500ms"
                If ComboBox2.SelectedIndex = 2 Then txtTimeDiv.Text = "Time / Div = 50ms"
                If ComboBox2.SelectedIndex = 3 Then txtTimeDiv.Text = "Time / Div = 5ms"
            Case 2
                plot_channels.xpan = 10
                If ComboBox2.SelectedIndex = 0 Then txtTimeDiv.Text = "Time / Div = 2.5s"
                If ComboBox2.SelectedIndex = 1 Then txtTimeDiv.Text = "Time / Div = 250ms"
                If ComboBox2.SelectedIndex = 2 Then txtTimeDiv.Text = "Time / Div = 25ms"
                If ComboBox2.SelectedIndex = 3 Then txtTimeDiv.Text = "Time / Div = 2.5ms"
            Case 3
                plot_channels.xpan = 25
                If ComboBox2.SelectedIndex = 0 Then txtTimeDiv.Text = "Time / Div = 1s"
                If ComboBox2.SelectedIndex = 1 Then txtTimeDiv.Text = "Time / Div = 100ms"
                If ComboBox2.SelectedIndex = 2 Then txtTimeDiv.Text = "Time / Div = 10ms"
                If ComboBox2.SelectedIndex = 3 Then txtTimeDiv.Text = "Time / Div = 1ms"
            Case 4
                plot_channels.xpan = 50
                If ComboBox2.SelectedIndex = 0 Then txtTimeDiv.Text = "Time / Div = .5s"
                If ComboBox2.SelectedIndex = 1 Then txtTimeDiv.Text = "Time / Div = 50ms"
                If ComboBox2.SelectedIndex = 2 Then txtTimeDiv.Text = "Time / Div = 5ms"
                If ComboBox2.SelectedIndex = 3 Then txtTimeDiv.Text = "Time / Div = .5ms"
        End Select
    End Sub
    Private Sub txtFreq_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFreq.MouseMove
        subPut_Help_control(txtFreq, "Write a Buzzer Frequency value (Interval 1-10000 Hz)", e.X + 10, e.Y)
    End Sub
    Private Sub txtFreq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFreq.TextChanged
        ' The upper limit is enforced here, and a negative value, which no byte sent to the board
        ' can hold, becomes 0. The lower end of the range in the help text is not checked.
        If Val(txtFreq.Text) > 10000 Then
            MsgBox("Max Freq=10000 Hz")
            txtFreq.Text = "10000"
        End If
        ' Checked after the upper limit, so a single edit is clamped to the range 0 to 10000 at
        ' most once from each side.
        If Val(txtFreq.Text) < 0 Then txtFreq.Text = "0"
    End Sub
    Private Sub txtPWM_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPWM.MouseMove
        subPut_Help_control(txtPWM, "Write a Buzzer PWM value (Interval 0-100)", e.X + 10, e.Y)
    End Sub
    ''' <summary>
    ''' Keeps the PWM text between 0 and 100 in the same way as the frequency box.
    ''' </summary>
    Private Sub txtPWM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPWM.TextChanged
        If Val(txtPWM.Text) > 100 Then
            MsgBox("Max PWM = 100 Hz")
            txtPWM.Text = "100"
        End If
        If Val(txtPWM.Text) < 0 Then txtPWM.Text = "0"
    End Sub

    ''' <summary>
    ''' Toggles the quick help that subPut_Help_control shows, and swaps the button image to match
    ''' the new state.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If bHelp = True Then
            Button13.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/helpf.bmp")
            bHelp = False
        Else
            Button13.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/helpt1.bmp")
            bHelp = True
        End If
    End Sub
    ''' <summary>
    ''' The x and y offsets are the mouse position inside the control plus a per-control shift, so
    ''' adding the control's location turns them into form coordinates and the help box follows the
    ''' cursor. For example, a control at (200, 50) with the mouse at (30, 5) and offsets (+5, -3)
    ''' places the box at (250, 62).
    ''' </summary>
    Private Sub subPut_Help_control(ByVal control As Control, ByVal sText As String, ByVal x As Integer, ByVal y As Integer)
        Dim point As Point
        If bHelp = True Then
            point.X = control.Location.X + x + 15
            point.Y = control.Location.Y + y + 10
            txtHelp.Visible = True
            txtHelp.Text = sText
            txtHelp.Location = point
        End If

    End Sub
    Private Sub Button13_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button13.MouseMove
        Dim point As Point
        ' This button shows its own hint even when help is off, so the user can find out how to
        ' turn it back on; it places the box itself because subPut_Help_control does nothing while
        ' bHelp is False.
        If bHelp Then
            subPut_Help_control(Button13, "Controls quick Help is Enable. Click to Disable", e.X - 200, e.Y + 10)
        Else
            point.X = e.X + Button13.Location.X - 200
            point.Y = e.Y + Button13.Location.Y + 20
            txtHelp.Visible = True
            txtHelp.Text = "Controls quick Help is Disable. Click to Enable"
            txtHelp.Location = point
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The stop flags are set before the check, so the ADC is asked to stop even when the form
        ' stays open.
        bWindowsBussy = False
        bADCStop = True
        bADC_started = False
        bEndSof = True
        ' Checks if the datalogger is working. If the module is working the form is not closed.
        If datalogger_working = False Then
            Me.Close()
        End If


    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub
    Private Sub PictureBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseClick

    End Sub
    ''' <summary>
    ''' Moving over the plot hides any help box and records the cursor position in xrefresh and
    ''' yrefresh.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        txtHelp.Visible = False

        xrefresh = e.X
        yrefresh = e.Y
    End Sub
    Private Sub btnClose_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnClose.MouseMove
        subPut_Help_control(btnClose, "Click to Close Data Acquisition", e.X - 150, e.Y + 10)
    End Sub

    Private Sub btnSelectCh0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectCh0.Click
    End Sub
    ''' <summary>
    ''' After the connection check, this swaps Button1 for Button6. subExportExcel then sees the
    ''' start caption on Button6 and begins a capture.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not bJM60_Working Then
            MsgBox("Please be sure that JM60 EVB has the Data Acquisition Frimware and be connected to PC trough MiniUSB Cable")
            Exit Sub
        End If
        Button1.Visible = False
        Button6.Visible = True
        subExportExcel()

    End Sub
    Private Sub btnSelectCh8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectCh8.Click

    End Sub

    Private Sub btnSelectCh8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSelectCh8.MouseMove

    End Sub
    Private Sub btnADCStart_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnADCStart.MouseMove
        subPut_Help_control(btnADCStart, "Start the ADC capture with all Channels, data bits, sample rate and trigger mode that You selected", e.X - 100, e.Y + 10)
    End Sub
    Private Sub btnADCStop_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnADCStop.MouseMove
        subPut_Help_control(btnADCStop, "Stop the ADC capture", e.X + 10, e.Y)
    End Sub

    Private Sub btbBuzzerStop_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btbBuzzerStop.MouseMove
        subPut_Help_control(btbBuzzerStop, "Stop the Buzzer", e.X + 10, e.Y)
    End Sub
    Private Sub btnBuzzerStart_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnBuzzerStart.MouseMove
        subPut_Help_control(btnBuzzerStart, "Start the Buzzer with Frequency and PWM selected", e.X + 10, e.Y)
    End Sub
    Private Sub Button1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove
        subPut_Help_control(Button1, "Save and export to Excel file the left number of samples", e.X - 300, e.Y + 10)
    End Sub
    Private Sub Button6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button6.MouseMove
        subPut_Help_control(Button6, "Stop the ADC Capture and export the Sample stored to an Excel File", e.X - 300, e.Y + 10)
    End Sub
    ''' <summary>
    ''' Polls the board; on a loss it hands over to Timer_openUSB and stops itself, so only one of
    ''' the two timers is enabled at a time in this code. While connected it keeps Timer_poleo
    ''' enabled when the datalogger firmware is active.
    ''' </summary>
    Private Sub Timer_chkJM60_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_chkJM60.Tick

        bJM60_Working = fnWinusbAlive()

        If bJM60_Working = False Then
            Timer_openUSB.Enabled = True
            Timer_chkJM60.Enabled = False
            subJM60Disconnected()
        Else
            If datalogger_working = True Then
                Timer_poleo.Enabled = True
            End If
            subJM60Connected()
        End If
    End Sub

    ''' <summary>
    ''' Retries opening the device until it succeeds. If both flags already show a working
    ''' datalogger, it only switches back to the check timer.
    ''' </summary>
    Private Sub Timer_openUSB_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_openUSB.Tick
        Dim bsucces As Boolean
        Dim lgTimeout As Int32

        ' Periodically performs the search of the device when it is lost the connection and reconfigures the WinUse pipes
        If datalogger_working = True And bJM60_Working = True Then
            Timer_openUSB.Enabled = False
            Timer_chkJM60.Enabled = True
            subJM60Connected()
            Exit Sub
        End If
        bJM60_Working = fnWinusb_OpenConfig_DeviceD()

        If bJM60_Working = True Then  ' Succeeded The conexion  of the device with Ddata_logger frimware
            ' When the datalogger opens, the bootloader and bridges flags are cleared.
            datalogger_working = True
            bootloader_working = False
            bridge_working = False
            ' The timeout is passed as a 4-byte Int32, and WinUSB takes PIPE_TRANSFER_TIMEOUT in
            ' milliseconds, so every pipe transfer is limited to 1 ms.
            lgTimeout = 1
            Timer_openUSB.Enabled = False
            Timer_chkJM60.Enabled = True
            ' This configures the transfer timeout of the pipes
            bsucces = usb_SetPipePolicy(sWinusb_ep0.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, 4, lgTimeout)
            bsucces = usb_SetPipePolicy(sWinusb_ep1.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, 4, lgTimeout)
            bsucces = usb_SetPipePolicy(sWinusb_ep2.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, 4, lgTimeout)
            bsucces = usb_SetPipePolicy(sWinusb_ep3.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, 4, lgTimeout)

            Timer_poleo.Enabled = True
            subJM60Connected()
        Else
            ' A failed open clears datalogger_working, so the next tick tries to open the device
            ' again rather than taking the early switch-back path.
            datalogger_working = False
            subJM60Disconnected()
        End If

    End Sub

    ' When is discovered that there is not a connected JM60 datalogger the icon of disconnection is drawn
    Private Sub subJM60Disconnected()

        ' The previous image is disposed before it is replaced, which frees it and the file handle
        ' that Image.FromFile holds on its source file.
        If picUSB.Image IsNot Nothing Then picUSB.Image.Dispose()
        picUSB.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/redicon.jpg")
    End Sub

End Class
