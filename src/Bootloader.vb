' A WinForms bootloader panel that erases, programs, verifies and checksums a USB-attached
' device's flash through WinUSB control transfers, using an S-record file chosen by the user.
' subProcesaArchivo turns the file's S1 records into a queue of chunk lines held in the txtpaso
' text box. fnProgramar drains that queue, sending each chunk with request &H81 to program or &H87
' to verify, and polls request &H8F until the device acknowledges. Erase walks the flash in
' 512-byte blocks with request &H82, and the checksum step compares a 16-bit sum of the file's
' data with a value read by request &H83. Timer_openUSB retries opening the device until it
' answers, and Timer_chkJM60 then keeps checking it; subPause waits by pumping messages, so
' bInProcess is what stops a second command from starting mid-run.
Imports System.IO
Imports System.Threading
Imports System.Threading.Thread
Imports JM60GUIs.functions_winusb


Public Class Bootloader

    ''' <summary>
    ''' While True, subClearProgress and subClearSt return without touching the LEDs or the status
    ''' icons, so a multi-step run started by subExecute or btnAuto_Click keeps each step's result
    ''' visible until the run ends.
    ''' </summary>
    Dim bInExecute As Boolean = False
    Dim strArrayData() As String 'Para guardar el archivo en y leido por lineas
    ''' <summary>
    ''' Set by subOpenFile and by picking a recent-files entry. Program, verify and checksum refuse
    ''' to run while it is False, but erase and blank check do not need it.
    ''' </summary>
    Dim boolFileGood As Boolean 'Variable para verificar que existe un archivo para programar
    ''' <summary>
    ''' Its FileName is the one place the selected path lives: subProcesaArchivo reads it, and
    ''' choosing an entry in comboLastfile overwrites it without showing the dialog.
    ''' </summary>
    Dim MyFileOpen As New OpenFileDialog 'Busqueda de archivos
    Dim enter As String = vbCrLf ' agregar linea de separacion entre mensajes
    Dim tab As String = vbTab
    ''' <summary>
    ''' These five flags form the Execute list and are flipped by the arrow buttons; subExecute runs
    ''' only the steps whose flag is True, while btnAuto_Click ignores them.
    ''' </summary>
    Dim bErase_Enabled As Boolean
    Dim bBlankCheck_Enabled As Boolean
    Dim bProgram_Enabled As Boolean
    Dim bVerify_Enabled As Boolean
    Dim bChecksum_Enabled As Boolean
    ''' <summary>
    ''' Raised only while the matching step runs. fnProgramar reads them to pick which row of
    ''' progress LEDs to advance, and bBlankCheck_Enabled1 also switches fnProgramar to generated
    ''' 0xFF blocks instead of file lines.
    ''' </summary>
    Dim bBlankCheck_Enabled1 As Boolean
    Dim bProgram_Enabled1 As Boolean
    Dim bVerify_Enabled1 As Boolean
    Dim bChecksum_Enabled1 As Boolean
    ''' <summary>
    ''' Handshake between subPause and Timer_pause_Tick: subPause clears it before waiting and the
    ''' tick sets it.
    ''' </summary>
    Dim bContinue As Boolean
    Dim bHelp As Boolean
    ''' <summary>
    ''' Only one control blinks at a time, because the blink timer toggles whichever control was
    ''' stored here last.
    ''' </summary>
    Dim imageBoxProgressBarActual As Control
    ''' <summary>
    ''' Filled by subOpenLastFiles with the lines of Lof10.txt, including entries that could not be
    ''' opened and so never reach the combo.
    ''' </summary>
    Dim saLastOpenFiles(9) As String
    ''' <summary>
    ''' Number of chunk lines queued in txtpaso; fnProgramar divides its line counter by this to get
    ''' the progress percentage.
    ''' </summary>
    Dim lineag As Integer
    ''' <summary>
    ''' Guards every command button against re-entry. This matters because subPause and the transfer
    ''' loops call Application.DoEvents, so further clicks are handled while an operation is still
    ''' running.
    ''' </summary>
    Dim bInProcess As Boolean
    ''' <summary>
    ''' Last 16-bit value read by fnChecksum, built high byte first.
    ''' </summary>
    Dim iChecksumMcu As Integer
    ''' <summary>
    ''' Sum of the data bytes from the file's S1 records, rebuilt on each parse; subChecksum
    ''' compares only its low 16 bits with iChecksumMcu.
    ''' </summary>
    Dim iOpenFileChecksum As Integer

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    End Sub

    Private Sub Bootloader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' No step is running and no file is selected until the user picks one.
        bBlankCheck_Enabled1 = False
        bProgram_Enabled1 = False
        bVerify_Enabled1 = False
        bChecksum_Enabled1 = False
        boolFileGood = False

        ' bJM60_Working and bootloader_working are shared flags held outside this form. Only when
        ' both are already True does the form skip reopening the device and go straight to the
        ' periodic alive check.
        If Not bJM60_Working Or Not bootloader_working Then
            Timer_openUSB.Enabled = True
        Else
            Timer_chkJM60.Enabled = True 'Se activa el timer 
        End If
        ' Runs while bInExecute is still False, so all five LED rows start hidden.
        subClearProgress()
        ' Erase, Program, Verify and Checksum start in the Execute list; Blank check starts out of
        ' it.
        chkBtnErase.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/arrow_Selected.bmp") 'Boton ERASE Enabled
        bErase_Enabled = True
        bBlankCheck_Enabled = False
        chkBtnProgram.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/arrow_Selected.bmp") 'Boton Program Enabled
        bProgram_Enabled = True
        chkBtnVerify.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/arrow_Selected.bmp") 'Boton verify Enabled
        bVerify_Enabled = True
        chkButtonChksum.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/arrow_Selected.bmp") 'Boton checksum Enabled
        bChecksum_Enabled = True
        ' Lof10.txt must exist in the application directory, since inside subOpenLastFiles only
        ' the per-entry opens are wrapped in a Try.
        subOpenLastFiles()
        bHelp = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' A request whose first byte is &H6 goes out as a 16-byte write on pipe 0, and the reply
        ' is read from pipe 1.
        baWinusb_buffer_out(0) = &H6
        baWinusb_buffer_out(1) = &H0
        baWinusb_buffer_out(2) = &H0
        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 16)

        bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 3)
        Dim strSerialPort As String
        Dim i As Integer
        ' Turns the first eight bytes of the input buffer into characters, whatever length the
        ' read asked for.
        For i = 0 To 7
            strSerialPort = strSerialPort & Chr(baWinusb_buffer_in(i))
        Next
    End Sub

    Private Sub Timer_chkJM60_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_chkJM60.Tick
        ' fnWinusbAlive decides the connection state. On failure the form falls back to
        ' Timer_openUSB, which keeps trying to reopen the device, and turns the icon red.
        bJM60_Working = fnWinusbAlive()
        If Not bJM60_Working Then
            Timer_openUSB.Enabled = True
            Timer_chkJM60.Enabled = False
            subJM60Disconnected()
        Else
            ' Called on every successful tick, which is why subJM60Connected disposes the previous
            ' image before loading a new one.
            subJM60Connected()
        End If
    End Sub

    Private Sub subJM60Connected()
        ' Disposing the old bitmap first stops repeated ticks from piling up undisposed images.
        If picUSB.Image IsNot Nothing Then picUSB.Image.Dispose()
        picUSB.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/greenicon.jpg")
    End Sub

    Private Sub subJM60Disconnected()
        If picUSB.Image IsNot Nothing Then picUSB.Image.Dispose()
        picUSB.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/redicon.jpg")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub subAddStatus(ByVal strStatus As String)
        ' Appends without a line break. Callers add tab and enter themselves, so "Erasing ... "
        ' and the following tab + "Done" end up on one line.
        rtextboxStatus.Text += strStatus
    End Sub

    Private Sub subProgramMcu()
        Dim bError As Boolean
        ' Must run before fnProgramar, because it fills txtpaso and lineag, which fnProgramar
        ' consumes. &H81 is the request sent for every chunk.
        subProcesaArchivo()

        If fnProgramar(&H81) Then
            picProgramSt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/ok.jpg")
            subAddStatus(tab + "Done" + enter) 'Listo
        Else
            picProgramSt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/error.jpg")
            subAddStatus(tab + "Error" + enter) 'Listo
        End If
    End Sub

    ''' <summary>
    ''' Converts each S1 record of the selected file into lines of at most eight data bytes in
    ''' txtpaso. Each line holds hex pairs for the count, the start address high and low, the end
    ''' address high and low (inclusive), then the data. Other record types and empty lines are
    ''' skipped. Example: a record at address 0100 with 16 data bytes yields "0801000107" plus 16
    ''' hex characters, then "080108010F" plus the next 16.
    ''' </summary>
    Private Sub subProcesaArchivo()
        Dim i1 As Integer
        Dim i2 As Integer
        Dim i3 As Integer
        Dim i4 As Integer
        Dim iLineas As Integer
        Dim iTrama As Integer
        Dim iCont As Integer
        Dim strRead As String
        Dim strNomArch As String
        Dim msDataFile As StreamReader
        Dim j As Integer

        strNomArch = MyFileOpen.FileName
        ' With byte-order-mark detection on, a marked file is decoded by its mark; otherwise the
        ' system default code page is used.
        msDataFile = New StreamReader(strNomArch, System.Text.Encoding.Default, True)
        iCont = 0
        ' The checksum and the queue are rebuilt from scratch on each call, so program, verify and
        ' checksum each reparse the file.
        iOpenFileChecksum = 0
        iLineas = 0
        txtpaso.Text = ""
        Do While msDataFile.Peek <> -1
            strRead = msDataFile.ReadLine()
            If strRead <> "" Then
                If (Mid$(strRead, 1, 2) = "S1") Then
                    ' Record layout: characters 1-2 are "S1", 3-4 the byte count, 5-8 the 16-bit
                    ' load address, then the data, then a two-character record checksum that is
                    ' never checked here.
                    i1 = Val("&h" + Mid(strRead, 5, 2)) 'Obtiene el valor de S1
                    i2 = Val("&h" + Mid(strRead, 7, 2)) 'Obtiene el valor de S1
                    iTrama = i1 * 256 + i2
                    i4 = Val("&h" + Mid(strRead, 3, 2))
                    j = 0
                    ' iCont tracks the address of the next byte, and iTrama keeps the start
                    ' address of the chunk being built.
                    iCont = iTrama
                    ' Skips the 8 header characters and drops the last 2 checksum characters. A
                    ' 42-character record with count 13 leaves 32 characters, which is 16 data
                    ' bytes.
                    Dim strOpen As String = Mid(strRead, 3 + 6, Len(strRead) - 10)
                    Dim iCant As Integer = Len(strOpen) / 2
                    Dim strInsert As String = ""
                    Dim iMod As Integer = 0
                    Do While Not Len(strOpen) <= 0
                        strInsert = strInsert & (Mid(strOpen, 1, 2))
                        ' The test uses the chunk's start address, not each byte's own address, so
                        ' a chunk that starts below &HFC00 is counted in full.
                        If (iTrama < &HFC00) Then
                            iOpenFileChecksum += Val("&H" & Mid(strOpen, 1, 2))
                        End If

                        strOpen = Mid(strOpen, 3, Len(strOpen))
                        iCont += 1
                        iMod += 1
                        ' After eight bytes the chunk is flushed with iCont - 1, the last byte
                        ' taken, as its end address. A chunk starting at 0x0100 ends at 0x0107,
                        ' and the next one starts at 0x0108.
                        If iMod >= 8 Then
                            i1 = Int(iTrama / 256)
                            i2 = iTrama Mod 256
                            i3 = Int((iCont - 1) / 256)
                            i4 = (iCont - 1) Mod 256
                            ' fnProgramar reads these fields at fixed two-character offsets, so
                            ' each one must come out as two hex digits.
                            txtpaso.Text += fnHexa(Hex(iMod))
                            txtpaso.Text += fnHexa(Hex(i1))
                            txtpaso.Text += fnHexa(Hex(i2))
                            txtpaso.Text += fnHexa(Hex(i3))
                            txtpaso.Text += fnHexa(Hex(i4))
                            txtpaso.Text += strInsert + enter
                            iTrama = iCont
                            iMod = 0
                            iLineas += 1
                            strInsert = ""
                        End If
                    Loop
                    ' Flushes the remainder of a record whose data length is not a multiple of
                    ' eight. For example, 20 bytes at 0x0200 give chunks of 8, 8 and 4, and the
                    ' last line starts "0402100213".
                    If (iMod) > 0 Then
                        i1 = Int(iTrama / 256)
                        i2 = iTrama Mod 256
                        i3 = Int((iCont - 1) / 256)
                        i4 = (iCont - 1) Mod 256
                        txtpaso.Text += fnHexa(Hex(iMod))
                        txtpaso.Text += fnHexa(Hex(i1))
                        txtpaso.Text += fnHexa(Hex(i2))
                        txtpaso.Text += fnHexa(Hex(i3))
                        txtpaso.Text += fnHexa(Hex(i4))
                        txtpaso.Text += strInsert + enter
                        iTrama = iCont
                        iLineas += 1
                    End If
                    lineag = iLineas + 1
                End If
            End If
        Loop
        msDataFile.Close()
        ' The final value is the total number of chunk lines across all records; the assignment
        ' inside the loop is overwritten here.
        lineag = iLineas
    End Sub

    Private Sub picButOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnOpenfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenfile.Click
        ' The flag is held for the whole dialog, so other command buttons are ignored until it
        ' closes.
        If Not bInProcess Then
            bInProcess = True
            subOpenFile()
            bInProcess = False
        End If
    End Sub

    Private Sub subOpenFile()
        Dim errorOpenFile As Boolean
        Dim dlgResult As DialogResult
        Try
            MyFileOpen.AddExtension = True 'Se agrega la extension .s19
            MyFileOpen.Multiselect = False 'No se aceptan archivos multiples
            ' Only .s19 files are offered; AddExtension appends the default extension when the
            ' user types a name without one.
            MyFileOpen.Filter = "S19 files (*.s19)|*.s19;" 'Solo se aceptan archivos s19 (filtro)
            dlgResult = MyFileOpen.ShowDialog 'Ejecuta la rutina que muestra los archivos
            If (dlgResult = Windows.Forms.DialogResult.OK) Then 'Se verifica que se haya selecionado un archivo
                boolFileGood = False
                ' CheckFileExists and CheckPathExists are dialog options, both True by default,
                ' and with them set the dialog only returns OK for an existing file. The test
                ' therefore passes after OK, and the path is recorded in the recent list and shown
                ' in the combo.
                If (MyFileOpen.CheckFileExists And MyFileOpen.CheckPathExists) Then
                    rtextboxStatus.Text = "File Selected: " + "[" + MyFileOpen.FileName + "]" + enter 'En caso que exista lo escribe
                    boolFileGood = True
                    subAgregarALista(MyFileOpen.FileName)
                    comboLastfile.Text = MyFileOpen.FileName
                End If
            End If
        Catch d As AccessViolationException
            MsgBox(d.StackTrace.ToString)
            errorOpenFile = True
        Catch e As Exception
            MsgBox(e.StackTrace.ToString)
            errorOpenFile = True
        Finally
            ' Runs after either catch, so a failure shows the stack trace first and then this
            ' summary.
            If (errorOpenFile = True) Then
                MsgBox("Program executed with some errors!!!")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Puts SFileN first and shifts the existing combo entries down one place, leaving out its
    ''' earlier copy. Example: with A, B, C listed and B chosen again, the slots become B, A, "", C;
    ''' empty slots are skipped, so the combo and Lof10.txt both end up as B, A, C.
    ''' </summary>
    Private Sub subAgregarALista(ByVal SFileN As String)
        Dim saLastFiles(10) As String
        Dim i As Integer
        For i = 0 To 9
            saLastFiles(i) = ""
        Next
        saLastFiles(0) = SFileN
        ' With ten items the tenth moves into slot 10, which the write loop never reads, so the
        ' list stays capped at ten.
        For i = 0 To (comboLastfile.Items.Count) - 1
            If comboLastfile.Items(i) = SFileN Then
                ' Blanking the matching combo entry leaves its shifted slot empty; the Clear below
                ' then removes the blank item anyway.
                comboLastfile.Items(i) = ""
            Else
                saLastFiles(i + 1) = comboLastfile.Items(i)
            End If
        Next
        comboLastfile.Items.Clear()
        ' Lof10.txt is rewritten in full each time, in the same order as the rebuilt combo, so
        ' subOpenLastFiles restores that order on the next start.
        Using sw As New StreamWriter(My.Application.Info.DirectoryPath & "\Lof10.txt")
            For i = 0 To 9
                If saLastFiles(i) <> "" Then
                    comboLastfile.Items.Add(saLastFiles(i))
                    sw.WriteLine(saLastFiles(i))
                End If
            Next
            sw.Close()
        End Using
    End Sub

    Private Sub btnOpenfile_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOpenfile.MouseMove
        subPut_Help_control(btnOpenfile, "Select .S19 File", e.X, e.Y)
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        txtHelp.Visible = False
    End Sub

    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        Dim bFileEnabled As Boolean = False
        ' A file is not needed only when erase and/or blank check are the sole selected steps.
        ' Erase alone runs without a file, but Erase plus Program does not.
        If (bErase_Enabled Or bBlankCheck_Enabled) And Not bProgram_Enabled And Not bVerify_Enabled And Not bChecksum_Enabled Then 'Verifica si el archivo es necesario
            bFileEnabled = True
        End If
        If boolFileGood Or bFileEnabled Then 'Verifica que el archivo exista
            If Not bInProcess Then
                bInProcess = True
                subExecute()
                bInProcess = False
            End If
        Else
            ' With no step selected the user gets its own message; otherwise the missing file is
            ' what blocks the run.
            If Not bErase_Enabled And Not bBlankCheck_Enabled And Not bProgram_Enabled And Not bVerify_Enabled And Not bChecksum_Enabled Then
                subAddStatus("Please select some command.")
                MsgBox("Please select some command") 'Se agrega que el archivo es necesario
            Else
                subAddStatus("No .S19 file selected")
                MsgBox("Please select the .S19 file to Program") 'Se agrega que el archivo es necesario
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the selected steps in the fixed order erase, blank check, program, verify, checksum. A
    ''' failing step does not stop the later ones, and each step reports through its own status
    ''' icon.
    ''' </summary>
    Private Sub subExecute()
        Dim bErrorOpenFile As Boolean

        ' Both clears run before bInExecute is raised; after that, subClearProgress and subClearSt
        ' would do nothing.
        subClearProgress()
        rtextboxStatus.Clear()
        subClearSt()
        bInExecute = True

        If boolFileGood Then
            rtextboxStatus.Text = "File Selected: " + "[" + MyFileOpen.FileName + "]" + enter 'En caso que exista lo escribe
        End If

        If (bErase_Enabled) Then
            subErase()
        End If

        If (bBlankCheck_Enabled) Then
            subBlankCheck()
        End If

        If (bProgram_Enabled) Then
            subProgram()
        End If

        If (bVerify_Enabled) Then
            subVerify()
        End If

        If (bChecksum_Enabled) Then
            subChecksum()
        End If
        bInExecute = False
    End Sub

    Private Sub subClearSt()
        Dim errorOpenFile As Boolean

        ' Resets all five step icons to gray, but only outside a multi-step run.
        If Not bInExecute Then
            picEraseSt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/gray.bmp")
            picBlankSt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/gray.bmp")
            picProgramSt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/gray.bmp")
            picVerifySt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/gray.bmp")
            picChecksumSt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/gray.bmp")
        End If
    End Sub

    Private Sub subErase()
        ' When the device is not connected, the whole status text is replaced by the message and
        ' no transfer is attempted.
        If Not bJM60_Working Then
            rtextboxStatus.Text = ""
            subAddStatus("The JM60 is not Connected or is Not in a Bootloader Mode.")
        Else
            picEraseSt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/gray.bmp")
            ' Only the cursors change; the buttons stay clickable, and bInProcess is what actually
            ' blocks re-entry.
            subDisabledButtons()
            subClearProgressErase()
            subAddStatus("Erasing ... ")
            ' bDebugMode is a shared flag; in debug mode it adds delays here and makes the
            ' transfer loops treat every status poll as an acknowledgement.
            If bDebugMode Then
                subPause(100)
            End If

            ' Returns True when the last block was acknowledged, or always in debug mode.
            If fnEraseMemory() Then
                subAddStatus(tab + "Done" + enter) 'Listo
                picEraseSt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/ok.jpg")
            Else
                subAddStatus(tab + "Error while Erasing" + enter) 'Listo
                picEraseSt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/error.jpg")
            End If
            subEnabledButtons()
        End If
    End Sub

    Private Sub subBlankCheck()
        ' Blank check only reports that it is unsupported; fnProgramar's blank-block path is not
        ' reached from this method.
        subAddStatus("Blank check is not supporting for the moment.")
    End Sub

    Private Sub subProgram()
        If Not bJM60_Working Then
            rtextboxStatus.Text = ""
            subAddStatus("The JM60 is not Connected or is Not in a Bootloader Mode.")
        Else
            ' Raised for the duration of the step so that fnProgramar advances the Program LED
            ' row; it is lowered again below.
            bProgram_Enabled1 = True
            picProgramSt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/gray.bmp")
            subDisabledButtons()
            ' Checked again here because btnProgram_Click calls this without going through
            ' btnExecute_Click's file test.
            If boolFileGood Then
                subClearProgressProgram()
                subAddStatus("Programming ... ")
                If bDebugMode Then
                    subPause(500)
                End If

                subProgramMcu()
            Else
                subAddStatus("No .S19 file selected")
                MsgBox("Please select the .S19 file to Program") 'Se agrega que el archivo es necesario
            End If
            subEnabledButtons()
            bProgram_Enabled1 = False
        End If
    End Sub

    Private Sub subVerify()
        If Not bJM60_Working Then
            rtextboxStatus.Text = ""
            subAddStatus("The JM60 is not Connected or is Not in a Bootloader Mode.")
        Else
            ' Routes fnProgramar's progress to the Verify LED row while this step runs.
            bVerify_Enabled1 = True
            picVerifySt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/gray.bmp")
            subDisabledButtons()
            If boolFileGood Then 'Verifica que el archivo exista
                subClearProgressVerify()
                subAddStatus("Verifying ... ")
                If bDebugMode Then
                    subPause(500)
                End If


                subVerifyMcu()
            Else
                subAddStatus("No .S19 file selected")
                MsgBox("Please select the .S19 file to Verify Compare") 'Se agrega que el archivo es necesario
            End If
            subEnabledButtons()
            bVerify_Enabled1 = False
        End If

    End Sub

    ''' <summary>
    ''' Reparses the file and replays its chunks with &amp;H87. fnProgramar ends a verify run as
    ''' soon as it meets a chunk at or above &amp;HFC00.
    ''' </summary>
    Private Sub subVerifyMcu()
        subProcesaArchivo()

        If (fnProgramar(&H87)) Then
            picVerifySt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/ok.jpg")
            subAddStatus(tab + "Done" + enter) 'Listo
        Else
            ' Stopping the blink timer freezes whichever LED was blinking in its current
            ' visibility.
            Timer_blinkProgressBar.Enabled = False
            picVerifySt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/error.jpg")
            subAddStatus(tab + "Error" + enter) 'Listo
        End If
    End Sub

    Private Sub rtextboxStatus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnExecute_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnExecute.KeyDown

    End Sub

    Private Sub btnExecute_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnExecute.MouseDown

    End Sub

    Private Sub btnExecute_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnExecute.MouseMove
        subPut_Help_control(btnExecute, "Execute selected Commands (Erase, Blanck Check, Program, Verify, Checksum)", e.X, e.Y)
    End Sub

    ''' <summary>
    ''' Places txtHelp 15 px right of and 10 px below the pointer. e.X and e.Y are relative to ctrl,
    ''' and ctrl.Location is relative to its parent, so the tip lands by the pointer only when
    ''' txtHelp shares ctrl's parent. Nothing happens while help is off.
    ''' </summary>
    Private Sub subPut_Help_control(ByVal ctrl As Control, ByVal sText As String, ByVal x As Integer, ByVal y As Integer)
        Dim cLocation As Point
        If bHelp Then
            cLocation.X = ctrl.Location.X + x + 15
            cLocation.Y = ctrl.Location.Y + y + 10
            txtHelp.Visible = True
            txtHelp.Text = sText
            txtHelp.Location = cLocation
        End If
    End Sub

    ''' <summary>
    ''' Each arrow button swaps its image and flips its Execute-list flag; the MouseMove tip text
    ''' follows the same flag.
    ''' </summary>
    Private Sub chkBtnErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBtnErase.Click
        If Not bErase_Enabled Then
            chkBtnErase.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/arrow_Selected.bmp") 'Boton ERASE Enabled
            bErase_Enabled = True
        Else
            chkBtnErase.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/arrow_Select.bmp") 'Boton ERASE Disabled
            bErase_Enabled = False
        End If
    End Sub

    Private Sub chkBtnBlank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBtnBlank.Click
        If Not bBlankCheck_Enabled Then
            chkBtnBlank.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/arrow_Selected.bmp") 'Boton BlankCheck Enabled
            bBlankCheck_Enabled = True
        Else
            chkBtnBlank.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/arrow_Select.bmp") 'Boton BlankCheck Disabled
            bBlankCheck_Enabled = False
        End If
    End Sub

    Private Sub chkBtnProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBtnProgram.Click
        If Not bProgram_Enabled Then
            chkBtnProgram.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/arrow_Selected.bmp") 'Boton Program Enabled
            bProgram_Enabled = True
        Else
            chkBtnProgram.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/arrow_Select.bmp") 'Boton Program Disabled
            bProgram_Enabled = False
        End If
    End Sub

    Private Sub chkBtnVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBtnVerify.Click
        If Not bVerify_Enabled Then
            chkBtnVerify.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/arrow_Selected.bmp") 'Boton Verify Enabled
            bVerify_Enabled = True
        Else
            chkBtnVerify.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/arrow_Select.bmp") 'Boton Verify Disabled
            bVerify_Enabled = False
        End If
    End Sub

    Private Sub chkBtnErase_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkBtnErase.MouseMove
        If bErase_Enabled Then
            subPut_Help_control(chkBtnErase, "Remove Erase Memory to Execute List", e.X, e.Y)
        Else
            subPut_Help_control(chkBtnErase, "Add Erase Memory to Execute List", e.X, e.Y)
        End If
    End Sub

    Private Sub chkBtnBlank_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkBtnBlank.MouseMove
        If bBlankCheck_Enabled Then
            subPut_Help_control(chkBtnBlank, "Remove Blank Check to Execute List", e.X, e.Y)
        Else
            subPut_Help_control(chkBtnBlank, "Add Blank Check to Execute List", e.X, e.Y)
        End If
    End Sub

    Private Sub chkBtnProgram_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkBtnProgram.MouseMove
        If bProgram_Enabled Then
            subPut_Help_control(chkBtnProgram, "Remove Program to Execute List", e.X, e.Y)
        Else
            subPut_Help_control(chkBtnProgram, "Add Program to Execute List", e.X, e.Y)
        End If
    End Sub

    Private Sub chkBtnVerify_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkBtnVerify.MouseMove
        If bVerify_Enabled Then
            subPut_Help_control(chkBtnVerify, "Remove Verify to Execute List", e.X, e.Y)
        Else
            subPut_Help_control(chkBtnVerify, "Add Verify to Execute List", e.X, e.Y)
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Walks all four LED rows with steps of 14: 14, 28, 42, 56, 70, 84 and 98 make LEDs 1 to 7
        ' blink in turn, and 112 leaves all seven steady.
        Dim erase_percent As Integer
        Dim blank_percent As Integer
        Dim program_percent As Integer
        Dim verify_percent As Integer
        Dim j As Integer
        subClearProgress()
        For j = 1 To 8
            subProgressErase(j * 14)
            subPause(50)
        Next

        For j = 1 To 8
            subProgressBlank(j * 14)
            subPause(100)
        Next

        For j = 1 To 8
            subProgressProgram(j * 14)
            subPause(25)
        Next

        For j = 1 To 8
            subProgressVerify(j * 14)
            subPause(200)
        Next
    End Sub

    ''' <summary>
    ''' True stores the control and starts blinking it. False makes the control visible and stops
    ''' the timer, which also stops whichever control is stored from blinking.
    ''' </summary>
    Private Sub subBlinkProgress(ByRef ctrl As Control, ByVal status As Boolean)
        If status Then
            imageBoxProgressBarActual = ctrl
            Timer_blinkProgressBar.Enabled = True
        Else
            ctrl.Visible = True
            Timer_blinkProgressBar.Enabled = False
        End If
    End Sub

    Private Sub Timer_blinkProgressBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_blinkProgressBar.Tick
        ' Each tick inverts the visibility of the stored control, which produces the blink.
        If imageBoxProgressBarActual.Visible Then
            imageBoxProgressBarActual.Visible = False
        Else
            imageBoxProgressBarActual.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Waits by pumping messages until Timer_pause ticks, so clicks, other timer ticks and repaints
    ''' are all handled during the pause. Timer_pause is left enabled afterwards; the next call
    ''' clears bContinue and sets a new interval before waiting.
    ''' </summary>
    Private Sub subPause(ByVal time_pause As Integer)
        bContinue = False
        Timer_pause.Interval = time_pause
        Timer_pause.Enabled = True
        While bContinue = False
            Application.DoEvents()
        End While
    End Sub

    Private Sub Timer_pause_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_pause.Tick
        bContinue = True
    End Sub

    Private Sub subClearProgressErase()
        ' Hides all seven LEDs of one row; the four siblings below do the same for the other rows.
        subProgressClear(picErase_1, picErase_2, picErase_3, picErase_4, picErase_5, picErase_6, picErase_7)
    End Sub

    Private Sub subClearProgressBlank()
        subProgressClear(picBlankCheck_1, picBlankCheck_2, picBlankCheck_3, picBlankCheck_4, picBlankCheck_5, picBlankCheck_6, picBlankCheck_7)
    End Sub

    Private Sub subClearProgressProgram()
        subProgressClear(picProgram_1, picProgram_2, picProgram_3, picProgram_4, picProgram_5, picProgram_6, picProgram_7)
    End Sub

    Private Sub subClearProgressVerify()
        subProgressClear(picVerify_1, picVerify_2, picVerify_3, picVerify_4, picVerify_5, picVerify_6, picVerify_7)
    End Sub

    Private Sub subClearProgressChecksum()
        subProgressClear(picChecksum_1, picChecksum_2, picChecksum_3, picChecksum_4, picChecksum_5, picChecksum_6, picChecksum_7)
    End Sub

    Private Sub subProgressErase(ByVal percent As Integer)
        ' Each of these passes one step's seven LEDs to subProgressleds, so percentages from 0 to
        ' 100 map onto that row.
        subProgressleds(percent, picErase_1, picErase_2, picErase_3, picErase_4, picErase_5, picErase_6, picErase_7)
    End Sub

    Private Sub subProgressBlank(ByVal percent As Integer)
        subProgressleds(percent, picBlankCheck_1, picBlankCheck_2, picBlankCheck_3, picBlankCheck_4, picBlankCheck_5, picBlankCheck_6, picBlankCheck_7)
    End Sub

    Private Sub subProgressProgram(ByVal percent As Integer)
        subProgressleds(percent, picProgram_1, picProgram_2, picProgram_3, picProgram_4, picProgram_5, picProgram_6, picProgram_7)
    End Sub

    Private Sub subProgressVerify(ByVal percent As Integer)
        subProgressleds(percent, picVerify_1, picVerify_2, picVerify_3, picVerify_4, picVerify_5, picVerify_6, picVerify_7)
    End Sub

    Private Sub subProgressChecksum(ByVal percent As Integer)
        subProgressleds(percent, picChecksum_1, picChecksum_2, picChecksum_3, picChecksum_4, picChecksum_5, picChecksum_6, picChecksum_7)
    End Sub

    Private Sub subClearProgress()
        ' Hides every LED row, but only outside a multi-step run.
        If Not bInExecute Then
            subClearProgressErase()
            subClearProgressBlank()
            subClearProgressProgram()
            subClearProgressVerify()
            subClearProgressChecksum()
        End If
    End Sub

    ''' <summary>
    ''' Reads up to ten lines of Lof10.txt and adds to the combo only the paths that can currently
    ''' be opened for reading. Entries that fail the open stay in saLastOpenFiles but are not
    ''' listed.
    ''' </summary>
    Private Sub subOpenLastFiles()
        Dim bErrorFile As Boolean
        Dim strNomArch As String = My.Application.Info.DirectoryPath & "\Lof10.txt"
        Dim msDataFileR As StreamReader
        msDataFileR = New StreamReader(strNomArch, System.Text.Encoding.Default, True)
        Dim x As Integer
        Dim i As Integer
        For x = 0 To 9
            bErrorFile = False
            If msDataFileR.Peek <> -1 Then
                saLastOpenFiles(x) = msDataFileR.ReadLine()
                ' Cuts the line at the first LF, or failing that at the first CR, so only the path
                ' before any stray line break is kept.
                i = InStr(saLastOpenFiles(x), vbLf) 'Paso 1 Verifica si hay el caracter
                If (i = 0) Then 'Paso 2 Verifica si hay el caracter
                    i = InStr(saLastOpenFiles(x), vbCr)
                End If

                If i <> 0 Then 'Paso 3 en caso de existir lo borra
                    saLastOpenFiles(x) = Mid(saLastOpenFiles(x), 1, i - 1)
                End If
                Dim sNomArch1 As String = saLastOpenFiles(x)
                Dim msDataFileR1 As StreamReader
                Try
                    ' Opening and closing a reader is the existence test; any exception, such as a
                    ' missing file or a denied access, drops the entry.
                    msDataFileR1 = New StreamReader(sNomArch1, System.Text.Encoding.Default, True)
                    msDataFileR1.Close()
                Catch e As Exception
                    bErrorFile = True
                End Try

                If Not bErrorFile Then
                    comboLastfile.Items.Add(saLastOpenFiles(x))
                End If

            End If
        Next

        msDataFileR.Close()
    End Sub

    ''' <summary>
    ''' Sends each queued chunk line from txtpaso with request iComando, passing the start address
    ''' as value, the end address as index, the count as length, and the chunk bytes as data, then
    ''' polls status. Lines are removed from the front of txtpaso as they go, so after an early
    ''' return the box still holds the lines not yet sent. Returns True when the queue is drained
    ''' and the last line handled was acknowledged.
    ''' </summary>
    Private Function fnProgramar(ByVal iComando As Integer) As Boolean
        Dim baData(7) As Byte
        Dim baStatus(0) As Byte
        Dim bRead As Boolean
        Dim iLongAdd As UInt16
        Dim iLen As UInt16
        Dim i, j As Integer
        Dim strProg As String
        Dim iCont As Integer
        Dim iPos As Integer
        Dim iDirBlank As Integer
        Dim iEndAdd As UInt16
        Dim bExit As Boolean
        Dim bCont As Boolean = False
        Dim byStatusCmd As Byte
        Dim iAttempts As Integer
        Dim bReturn As Boolean
        Dim strStatus As String

        Dim iPolls As Integer

        ' Blank-check mode ignores the file. The queue is replaced by five spaces only to keep the
        ' loop running, and each pass sends an 8-byte block of 0xFF starting at &H1960 and
        ' stepping by 8 until iCont reaches &H1C53.
        If bBlankCheck_Enabled1 Then
            txtpaso.Clear()
            txtpaso.Text = "     "
            iDirBlank = &H1960
            lineag = &H1C53
        End If

        iPolls = 0

        ' Status snapshot, so each address shown replaces the previous one instead of piling up.
        strStatus = rtextboxStatus.Text
        ' The loop stops once two characters or fewer remain in the queue.
        Do While Not Len(txtpaso.Text) <= 2
            ' Lines end in CR LF. Cutting at LF leaves the CR at the end of strProg, beyond every
            ' field the fixed-offset parsing reads.
            iPos = InStr(txtpaso.Text, vbLf)
            strProg = ""
            If iPos <> 0 Then
                strProg = Mid(txtpaso.Text, 1, iPos - 1)
                txtpaso.Text = Mid(txtpaso.Text, iPos + 1, Len(txtpaso.Text))
            End If
            If Not bBlankCheck_Enabled1 Then
                ' Fixed offsets: characters 1-2 are the count and 3-6 the start address, and the
                ' data starts at character 11.
                iLen = Val("&h" + Mid(strProg, 1, 2))
                iLongAdd = Val("&h" & Mid(strProg, 3, 2)) * 256
                iLongAdd = iLongAdd + Val("&h" & Mid(strProg, 5, 2))

                ' The end address, chars 7-10, is sent as the third transfer argument.
                iEndAdd = Val("&h" & Mid(strProg, 7, 2)) * 256
                iEndAdd = iEndAdd + Val("&h" & Mid(strProg, 9, 2))
            Else
                ' Blank blocks: the first pass covers &H1960 to &H1967 and the next starts at
                ' &H1968.
                iLen = 8
                iLongAdd = iDirBlank
                iEndAdd = iDirBlank + 7
                iDirBlank = iDirBlank + 8
            End If


            ' Pre-filling with 255 pads a short chunk with 0xFF up to eight bytes in the buffer,
            ' though iLen is still passed as the length.
            For i = 0 To 7
                baData(i) = 255
            Next i

            If Not bBlankCheck_Enabled1 Then
                For i = 0 To iLen - 1
                    baData(i) = Val("&h" & Mid(strProg, i * 2 + 11, 2))
                Next i
            End If
            byStatusCmd = &H8F
            bReturn = False
            iAttempts = 0

            ' Up to three attempts per line, each being one control-out followed by up to 20
            ' status polls.
            Do While Not bReturn And iAttempts < 3
                Application.DoEvents()

                If iLen < 8 Then
                    bRead = True
                End If
                ' For verify, the first chunk at or above &HFC00 ends the whole run as a success.
                ' The queue is cleared and iCont is set to lineag, so the progress step below goes
                ' past 100 and leaves every LED steady: with lineag 40, iCont becomes 41 and
                ' Int(102.5) gives 102.
                If iComando = &H87 Then
                    If (iLongAdd >= &HFC00) Then
                        bReturn = True
                        bCont = True
                        txtpaso.Text = ""
                        iCont = lineag
                        Exit Do
                    End If
                End If

                ' Shows the current chunk address after the snapshot, e.g. "Programming ...
                ' 0x1960".
                rtextboxStatus.Text = strStatus & "0x" & Hex(iLongAdd)

                If fnWinusb_ControlOut(iComando, iLongAdd, iEndAdd, iLen, baData) Then
                    ' Polls status with request &H8F into its own buffer, so baData still holds the
                    ' line for a retry. A reply of 1 acknowledges the line. 255 ends the whole run
                    ' at once with False. Anything else waits and polls again, up to 20 polls on
                    ' each attempt.
                    iPolls = 0
                    While iPolls < 20 And Not bReturn
                        Application.DoEvents()
                        bRead = fnWinusb_ControlIn(byStatusCmd, 0, 0, 1, baStatus)
                        If bDebugMode Then
                            baStatus(0) = 1
                        End If
                        If (bRead = True) And (baStatus(0) = 1) Then
                            bReturn = True
                            ' Resetting to 0 before the increment below leaves iPolls at 1, so no
                            ' timeout is reported after an acknowledged line.
                            iPolls = 0
                        Else
                            subPause(1)
                            bReturn = False
                        End If

                        If (baStatus(0) = 255) Then
                            bCont = False
                            Return bCont
                        End If
                        iPolls += 1
                    End While

                    If iPolls >= 20 Then
                        subAddStatus("Timeout.")
                    End If
                Else
                    bRead = False
                End If
                iAttempts += 1
                If iAttempts >= 2 Then
                    bRead = True
                End If
            Loop
            ' A line acknowledged only on its third attempt also leaves iAttempts at 3 and lands
            ' here, so iCont is not advanced for it. A line that fails all three attempts is
            ' passed over, and the loop goes on to the next line.
            If iAttempts >= 3 Then
                Timer_blinkProgressBar.Enabled = False
            Else
                iCont += 1
                If bDebugMode Then
                    subPause(50)
                End If
                If bBlankCheck_Enabled1 Then
                    ' Percent of lines done. For example, 30 of 40 lines gives 75, which
                    ' subProgressleds places in no band, so the LEDs keep their last state for
                    ' that line.
                    subProgressBlank((Int(iCont / lineag * 100)))
                End If
                If bChecksum_Enabled1 Then
                    subProgressChecksum((Int(iCont / lineag * 100)))
                End If
                If bProgram_Enabled1 Then
                    subProgressProgram((Int(iCont / lineag * 100)))
                End If
                If bVerify_Enabled1 Then
                    subProgressVerify((Int(iCont / lineag * 100)))
                End If
            End If
            ' Ends blank mode: clearing the queue stops the outer loop, and bReturn lets the final
            ' check report success.
            If iCont >= &H1C53 And bBlankCheck_Enabled1 Then
                txtpaso.Text = ""
                bReturn = True
            End If
        Loop
        ' Also True after the verify cut-off above, which clears the queue and sets bReturn.
        If Len(txtpaso.Text) < 2 And bReturn Then
            bCont = True
        End If
        Return bCont
    End Function

    ''' <summary>
    ''' Sends &amp;H83 with iModo as the value, then reads two bytes, high first, into iChecksumMcu.
    ''' Example: &amp;H12, &amp;H34 gives 4660. The result is True only when both transfers
    ''' succeeded.
    ''' </summary>
    Private Function fnChecksum(ByVal iModo As Integer) As Boolean
        Dim baData(7) As Byte
        Dim bRead As Boolean

        bRead = fnWinusb_ControlOut(&H83, CType(iModo, UInt16), 0, 0, baData)
        If (bRead) Then
            bRead = fnWinusb_ControlIn(&H83, 0, 0, 2, baData)
            ' The two reply bytes are combined high byte first; this runs even if the read failed,
            ' so check the returned flag before trusting the value.
            iChecksumMcu = (baData(0) * 256) + baData(1)
            Return bRead
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Erases in 512-byte blocks, sending request &amp;H82 for each block with the block end as
    ''' value and its start as index, which is the reverse of fnProgramar's order. It then polls
    ''' &amp;H8F until the device acknowledges.
    ''' </summary>
    Private Function fnEraseMemory() As Boolean
        Dim baData() As Byte
        Dim bRead As Boolean
        Dim bReadIn As Boolean
        Dim iDirFin As Integer
        Dim iDirIni As Integer
        Dim iDirActual As Integer
        Dim iCont As Integer
        Dim byStatusCmd As Byte
        Dim byEraseCmd As Byte
        Dim iPolls As UInt16
        Dim iAttempts As Integer
        Dim strStatus As String
        Dim errorMass As Boolean

        strStatus = rtextboxStatus.Text

        ' The step is 512, so blocks start at 4096, 4608, ... 64000, and the last one covers 64000
        ' to 64511: 118 blocks in all.
        For iDirIni = 4096 To 64000 Step (64400 - 63888) 'Se programa dividido para no marcar error de administrador de tareas
            iDirActual = iDirIni
            iDirFin = iDirIni + 511 'Siempre se mantiene constante el erase de 512 bytes
            ' The first block starts at &H10B0 and the one at 6144 starts at &H1960 instead of at
            ' the block boundary, while their ends stay at 4607 and 6655.
            If iDirActual = 4096 Then
                iDirActual = &H10B0
            End If
            If iDirActual = 6144 Then
                iDirActual = &H1960
            End If
            byStatusCmd = &H8F
            byEraseCmd = &H82
            bRead = False
            iAttempts = 0

            ' A fresh zeroed buffer for each block; the status poll below reads into the same
            ' buffer.
            ReDim baData(7)
            If (iDirIni / 64000 * 10) >= 60 Then
                errorMass = True
            End If
            Do While Not bRead And iAttempts < 3
                Application.DoEvents()
                rtextboxStatus.Text = strStatus & "0x" & Hex(iDirActual)
                If fnWinusb_ControlOut(byEraseCmd, CType(iDirFin, UInt16), CType(iDirActual, UInt16), 0, baData) Then
                    iPolls = 0
                    ' Unlike fnProgramar, polls follow each other with no pause, and a 255 status
                    ' does not abort the erase.
                    While iPolls < 20 And Not bRead
                        Application.DoEvents()
                        bReadIn = fnWinusb_ControlIn(byStatusCmd, 0, 0, 1, baData)
                        If bDebugMode Then
                            baData(0) = 1
                        End If
                        If (bReadIn = True) And (baData(0) = 1) Then
                            bRead = True
                            iPolls = 0
                        End If
                        iPolls = iPolls + 1
                    End While
                    If iPolls >= 20 Then
                        subAddStatus("Timeout en Erase")
                    End If
                Else
                End If
                iAttempts = iAttempts + 1
            Loop
            If iAttempts >= 3 Then
                txtpaso.Text = ""
                subAddStatus("Error while Erasing")
                Timer_blinkProgressBar.Enabled = False
                ' Pushing the loop variable past 64000 ends the For loop after this pass.
                iDirIni = 65550
            Else
                ' The first block reports Int(6.4) = 6, and the final block at 64000 reports 100,
                ' which leaves every LED steady.
                subProgressErase(Int((iDirIni / 64000) * 100))
                If bDebugMode Then 'Retardo para librar bug de stick hp notebook version en maquina vieja
                    subPause(50)
                End If
            End If
        Next
        ' Only the last block's bRead is checked. After a failed block bRead is False, and outside
        ' debug mode the function falls through to its default of False.
        If bRead Then
            Return True
        End If

        If bDebugMode Then 'Para hacer proceso debug sin problemas de conexion
            Return True
        End If
    End Function

    ''' <summary>
    ''' Maps bands of 15 points onto LEDs 1-7: the LED for the current band blinks, every earlier
    ''' LED is made steady and visible, and 100 or more makes all seven steady. Values of 0 or less
    ''' and exactly 15, 30, 45, 60, 75 or 90 match no band and change nothing. Example: 50 shows c1
    ''' to c3 steady and c4 blinking.
    ''' </summary>
    Private Sub subProgressleds(ByVal percent As Integer, ByVal c1 As Control, ByVal c2 As Control, ByVal c3 As Control, ByVal c4 As Control, ByVal c5 As Control, ByVal c6 As Control, ByVal c7 As Control)
        If percent > 0 And percent < 15 Then
            subBlinkProgress(c1, True)
        End If
        If percent > 15 And percent < 30 Then
            subBlinkProgress(c1, False)
            subBlinkProgress(c2, True)
        End If
        If percent > 30 And percent < 45 Then
            subBlinkProgress(c1, False)
            subBlinkProgress(c2, False)
            subBlinkProgress(c3, True)
        End If
        If percent > 45 And percent < 60 Then
            subBlinkProgress(c1, False)
            subBlinkProgress(c2, False)
            subBlinkProgress(c3, False)
            subBlinkProgress(c4, True)
        End If
        If percent > 60 And percent < 75 Then
            subBlinkProgress(c1, False)
            subBlinkProgress(c2, False)
            subBlinkProgress(c3, False)
            subBlinkProgress(c4, False)
            subBlinkProgress(c5, True)
        End If
        If percent > 75 And percent < 90 Then
            subBlinkProgress(c1, False)
            subBlinkProgress(c2, False)
            subBlinkProgress(c3, False)
            subBlinkProgress(c4, False)
            subBlinkProgress(c5, False)
            subBlinkProgress(c6, True)
        End If
        If percent > 90 And percent < 100 Then
            subBlinkProgress(c1, False)
            subBlinkProgress(c2, False)
            subBlinkProgress(c3, False)
            subBlinkProgress(c4, False)
            subBlinkProgress(c5, False)
            subBlinkProgress(c6, False)
            subBlinkProgress(c7, True)
        End If
        If percent >= 100 Then
            subBlinkProgress(c1, False)
            subBlinkProgress(c2, False)
            subBlinkProgress(c3, False)
            subBlinkProgress(c4, False)
            subBlinkProgress(c5, False)
            subBlinkProgress(c6, False)
            subBlinkProgress(c7, False)
        End If
    End Sub

    ''' <summary>
    ''' Hides all seven LEDs of one row; progress later makes them visible again one by one.
    ''' </summary>
    Private Sub subProgressClear(ByVal c1 As Control, ByVal c2 As Control, ByVal c3 As Control, ByVal c4 As Control, ByVal c5 As Control, ByVal c6 As Control, ByVal c7 As Control)
        c1.Visible = False
        c2.Visible = False
        c3.Visible = False
        c4.Visible = False
        c5.Visible = False
        c6.Visible = False
        c7.Visible = False
    End Sub

    Private Sub checkboxBlank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErase.Click
        ' Clears the icons and LEDs and then erases, all under the re-entry guard, regardless of
        ' the Execute list.
        If Not bInProcess Then
            bInProcess = True
            subClearSt()
            subClearProgress()
            subErase()
            bInProcess = False
        End If
    End Sub

    Private Sub btnErase_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnErase.MouseMove
        subPut_Help_control(btnErase, "Click to Erase Memory", e.X, e.Y)
    End Sub

    Private Sub btnBlank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlank.Click
        If Not bInProcess Then
            bInProcess = True
            subClearSt()
            subClearProgress()
            subBlankCheck()
            bInProcess = False
        End If
    End Sub

    Private Sub btnBlank_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnBlank.MouseMove
        subPut_Help_control(btnBlank, "Click to Verify that Flash Memory is Blank", e.X, e.Y)
    End Sub

    ''' <summary>
    ''' Single-step buttons clear first while bInExecute is False, so the previous results disappear
    ''' before the step runs.
    ''' </summary>
    Private Sub btnProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProgram.Click
        If Not bInProcess Then
            bInProcess = True
            subClearProgress()
            subClearSt()
            subProgram()
            bInProcess = False
        End If
    End Sub

    Private Sub btnProgram_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnProgram.MouseMove
        subPut_Help_control(btnProgram, "Click to Download the .S19 data to the MCU", e.X, e.Y)
    End Sub

    Private Sub btnVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerify.Click
        If Not bInProcess Then
            bInProcess = True
            subClearProgress()
            subClearSt()
            subVerify()
            bInProcess = False
        End If
    End Sub

    Private Sub btnVerify_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnVerify.MouseMove
        subPut_Help_control(btnVerify, "Click to Verify that the .S19 data is the same that the MCU has", e.X, e.Y)
    End Sub

    Private Sub btnChecksum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChecksum.Click
        If Not bInProcess Then
            bInProcess = True
            subClearProgress()
            subClearSt()
            subChecksum()
            bInProcess = False
        End If
    End Sub

    Private Sub btnChecksum_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnChecksum.MouseMove
        subPut_Help_control(btnChecksum, "Click to Verify that the Checksum of the .S19 file is the same that the MCU has", e.X, e.Y)
    End Sub

    ''' <summary>
    ''' Runs all five steps regardless of the Execute list, and requires a file up front, even for
    ''' the erase step.
    ''' </summary>
    Private Sub btnAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuto.Click
        If boolFileGood Then
            If Not bInProcess Then
                bInProcess = True
                subClearProgress()
                subClearSt()
                ' Raised after the clears, so each step's icon and LEDs survive until the next
                ' run.
                bInExecute = True
                subErase()
                subBlankCheck()
                subProgram()
                subVerify()
                subChecksum()
                bInProcess = False
                bInExecute = False
            End If
        Else
            subAddStatus("No .S19 file selected")
            MsgBox("Please select the .S19 file to Program") 'Se agrega que el archivo es necesario
        End If
    End Sub

    ''' <summary>
    ''' Checksum takes three device exchanges. fnChecksum(1) must succeed and leave iChecksumMcu at
    ''' 0. The file is then reparsed and replayed with &amp;H87, which advances the Checksum LED row
    ''' because bChecksum_Enabled1 is raised. Finally fnChecksum(0) reads the value that is compared
    ''' with the file's sum.
    ''' </summary>
    Private Sub subChecksum()
        Dim iCheckOpenFile As Integer

        If Not bJM60_Working Then
            rtextboxStatus.Text = ""
            subAddStatus("The JM60 is not Connected or is Not in a Bootloader Mode.")
        Else
            bChecksum_Enabled1 = True
            picChecksumSt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/gray.bmp")
            subDisabledButtons()
            If boolFileGood Then
                subClearProgressChecksum()
                subAddStatus("Checksum ... ")
                If bDebugMode Then
                    subPause(500)
                End If

                ' When the first call fails or returns a nonzero value, the step ends with the
                ' message in the Else branch.
                If fnChecksum(1) And iChecksumMcu = 0 Then
                    subProcesaArchivo()

                    If (fnProgramar(&H87)) Then
                    Else
                        Timer_blinkProgressBar.Enabled = False
                    End If
                    ' If this second read fails, no icon or status text is written for the step.
                    If (fnChecksum(0)) Then
                        ' Masking to 16 bits matches the two-byte device value: a file sum of
                        ' 0x12345 is compared as 0x2345.
                        If ((iOpenFileChecksum And &HFFFF) = iChecksumMcu) Then
                            picChecksumSt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/ok.jpg")
                            subAddStatus(tab + "Done" + enter) 'Listo
                        Else
                            picChecksumSt.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/error.jpg")
                            subAddStatus(tab + "error" + enter) 'Listo
                        End If
                    End If
                Else
                    subAddStatus("No .S19 file selected")
                    MsgBox("Please select the .S19 file to Checksum Compare") 'Se agrega que el archivo es necesario
                End If
            End If
            subEnabledButtons()
            bChecksum_Enabled1 = False
        End If
    End Sub

    Private Sub btnAuto_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAuto.MouseDown

    End Sub

    Private Sub btnAuto_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAuto.MouseMove
        subPut_Help_control(btnAuto, "Click to Execute all Commands (Erase, Blank check, Program, Verify, Checksum)", e.X, e.Y)
    End Sub

    Private Sub comboLastFiles_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles comboLastfile.MouseMove
        ' FileName stays empty until a file is chosen in the dialog or taken from the combo.
        If MyFileOpen.FileName <> "" Then
            subPut_Help_control(comboLastfile, "File Selected: " + "[" + MyFileOpen.FileName + "]", e.X, e.Y)
        Else
            subPut_Help_control(comboLastfile, "Click to list the last 10 Files Selected", e.X, e.Y)
        End If
    End Sub

    Private Sub comboLastFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboLastfile.SelectedIndexChanged
        ' Clearing the combo's items raises this event with no selection, so a negative index is
        ' ignored.
        If comboLastfile.SelectedIndex < 0 Then Exit Sub
        ' Replaces the dialog's FileName directly so the next parse reads this file; the flag is
        ' set only if the file still exists.
        MyFileOpen.FileName = comboLastfile.Items(comboLastfile.SelectedIndex)
        boolFileGood = False
        If IO.File.Exists(MyFileOpen.FileName) Then
            rtextboxStatus.Text = "File Selected: " + "[" + MyFileOpen.FileName + "]" + enter 'En caso que exista lo escribe
            comboLastfile.Text = MyFileOpen.FileName
            boolFileGood = True
        End If
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Manual reopen that updates only bJM60_Working, leaving the timers, the icon and
        ' bootloader_working as they are.
        bJM60_Working = fnWinusb_OpenConfig_DeviceB()
    End Sub

    ''' <summary>
    ''' No interval is set, so the Timer default of 100 ms applies. On success this takes the
    ''' bootloader role, clears datalogger_working and bridge_working, and switches to the 1 s
    ''' alive check.
    ''' </summary>
    Private Sub Timer_openUSB_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_openUSB.Tick
        ' When both flags are already True the device is not reopened; only the timers are swapped
        ' and the icon turns green.
        If (bootloader_working And bJM60_Working) Then

            Timer_openUSB.Enabled = False
            Timer_chkJM60.Enabled = True
            subJM60Connected()
        Else
            bJM60_Working = fnWinusb_OpenConfig_DeviceB()
            If (bJM60_Working) Then
                bootloader_working = True
                datalogger_working = False
                bridge_working = False
                Timer_openUSB.Enabled = False
                Timer_chkJM60.Enabled = True
                subJM60Connected()
            Else
                bootloader_working = False
                subJM60Disconnected()
            End If
        End If
    End Sub

    Private Sub rtextboxStatus_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtextboxStatus.TextChanged

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    Private Sub subDisabledButtons()
        ' Only the cursors change to signal a busy state; the controls still take clicks, which
        ' bInProcess then ignores.
        btnErase.Cursor = Cursors.No
        btnBlank.Cursor = Cursors.No
        btnProgram.Cursor = Cursors.No
        btnVerify.Cursor = Cursors.No
        btnChecksum.Cursor = Cursors.No
        btnAuto.Cursor = Cursors.No
        btnExecute.Cursor = Cursors.No
        btnOpenfile.Cursor = Cursors.No
        comboLastfile.Cursor = Cursors.No
    End Sub

    Private Sub subEnabledButtons()
        btnErase.Cursor = Cursors.Hand
        btnBlank.Cursor = Cursors.Hand
        btnProgram.Cursor = Cursors.Hand
        btnVerify.Cursor = Cursors.Hand
        btnChecksum.Cursor = Cursors.Hand
        btnAuto.Cursor = Cursors.Hand
        btnExecute.Cursor = Cursors.Hand
        btnOpenfile.Cursor = Cursors.Hand
        comboLastfile.Cursor = Cursors.Hand
    End Sub

    Private Sub chkButtonChksum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkButtonChksum.Click
        If Not bChecksum_Enabled Then
            chkButtonChksum.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/arrow_Selected.bmp") 'Boton Checksum Enabled
            bChecksum_Enabled = True
        Else
            chkButtonChksum.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/arrow_Select.bmp") 'Boton Checksum Disabled
            bChecksum_Enabled = False
        End If
    End Sub

    Private Sub chkButtonChksum_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkButtonChksum.MouseMove
        If bChecksum_Enabled Then
            subPut_Help_control(chkButtonChksum, "Remove Checksum to Execute List", e.X, e.Y)
        Else
            subPut_Help_control(chkButtonChksum, "Add Checksum to Execute List", e.X, e.Y)
        End If
    End Sub

    Private Sub picUSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUSB.Click

    End Sub

    Private Sub picUSB_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUSB.MouseMove
        If bJM60_Working Then
            ' The left shift keeps the tip near the pointer, since this icon sits toward the right
            ' of the form.
            subPut_Help_control(picUSB, "JM60 is Connected and in bootloader mode", e.X - 250, e.Y + 5) 'Listo
        Else
            subPut_Help_control(picUSB, "JM60 EVB is Not Connected, not has a  Application Frmware or is not  on a Bootloader Mode", e.X - 450, e.Y + 10) 'Listo
        End If
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Toggles whether controls show their hover tips; the button image shows the current
        ' state.
        If bHelp Then
            Button13.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/helpf.bmp")
            bHelp = False
        Else
            Button13.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/helpt1.bmp")
            bHelp = True
        End If
    End Sub

    Private Sub Button13_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button13.MouseMove
        If bHelp Then
            subPut_Help_control(Button13, "Controls quick Help is Enable. Click to Disable", e.X - 200, e.Y + 10) 'Listo
        Else
            ' Builds the location itself, because subPut_Help_control does nothing while bHelp is
            ' False.
            Dim cLocation As Point
            cLocation.X = e.X + Button13.Location.X - 200
            cLocation.Y = e.Y + Button13.Location.Y + 20
            txtHelp.Visible = True
            txtHelp.Text = "Controls quick Help is Disable. Click to Enable"
            txtHelp.Location = cLocation
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' bWindowsBussy is a shared flag held outside this form; it is lowered before the form
        ' closes.
        bWindowsBussy = False
        Close()
    End Sub

    Private Sub btnClose_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles btnClose.DragEnter

    End Sub

    Private Sub btnClose_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnClose.MouseMove
        subPut_Help_control(btnClose, "Click to Close Bootloader", e.X - 150, e.Y + 10)
    End Sub

    Private Sub picEraseSt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEraseSt.Click

    End Sub

    Private Sub Button5_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        bJM60_Working = fnWinusb_OpenConfig_DeviceB()
    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Writes blank.s19 with one S1 record per 32 bytes of 0xFF, covering 6496 to 64480 (1813
        ' records), followed by an S9 record. Count 23 hex is 35 bytes: 2 address, 32 data and 1
        ' checksum, written as 00, which subProcesaArchivo never checks. Every address in this
        ' range is already four hex digits, and each record parses into four 8-byte chunk lines.
        Using sw As New StreamWriter(My.Application.Info.DirectoryPath & "\blank.s19")
            For i As Integer = 6496 To 64511 Step 32
                sw.WriteLine("S123" & fnHexa(Hex(i)) & "FFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFF00")
            Next
            sw.WriteLine("S9FF00")
            sw.Close()
        End Using
    End Sub
End Class
