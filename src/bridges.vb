''' <summary>
''' A Windows Forms window that sends and receives bytes over an SCI, SPI or I2C bus through a USB
''' device, with bus settings chosen from combo boxes. Timer_openUSB polls
''' fnWinusb_OpenConfig_DeviceL until the device opens, then hands off to Timer_chkJM60, which polls
''' fnWinusbAlive and hands back if the device is lost; both timers keep bJM60_Working and the USB
''' icon current. While connected, Timer_rx reads 32-byte frames from the bus of the selected tab
''' and appends them to txtRx, and subEnviarDatos packs txtTx into 32-byte frames sent to the same
''' bus. Every settings handler returns early until bEntrar is set by the first Timer_openUSB tick
''' and while bJM60_Working is False, so changes made during loading or while disconnected never
''' reach the device. bModeHex selects hex or decimal formatting for both directions, and bHelp
''' gates the floating txtHelp hints.
''' </summary>
Public Class bridges
    Dim bEntrar As Boolean = False
    Dim bHelp As Boolean
    Dim bRetVal As Boolean
    Dim bModeHex As Boolean
    Dim entrarsci As Boolean = True
    Dim bSCIEnable As Boolean = True
    Dim bSPIEnable As Boolean = False
    Dim bI2CEnable As Boolean = False

    Private Sub bridges_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Help starts on and hidden; the first mouse move over a control shows its hint. Enabling
        ' Timer_openUSB starts the connection polling. Setting ComboBox24 here fires its handler,
        ' which exits because bEntrar is still False.
        Me.txtHelp.Visible = False
        bHelp = True

        Me.Timer_openUSB.Enabled = True

        bModeHex = True

        Me.ComboBox24.SelectedIndex = 0

    End Sub

    Private Sub subJM60Connected()

        ' Timer_chkJM60 calls this on every tick, so the previous bitmap is disposed before each
        ' reload to release its resources.
        If picUSB.Image IsNot Nothing Then picUSB.Image.Dispose()
        picUSB.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/greenicon.jpg")

    End Sub

    Private Sub subJM60Disconnected()

        If picUSB.Image IsNot Nothing Then picUSB.Image.Dispose()
        picUSB.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/redicon.jpg")

    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The first call only clears entrarsci and sends nothing; each later call sends a fixed
        ' value while the device is connected.
        If entrarsci = True Then
            entrarsci = False
            Exit Sub
        End If

        If bJM60_Working = True Then
            bRetVal = fnSciBaudRate(156) 'No me entra en en evento

        End If

    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If entrarsci = True Then
            entrarsci = False
            Exit Sub
        End If

        If bJM60_Working = True Then

            bRetVal = fnSciParity(0)

        End If
    End Sub

    Private Sub txtTx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTx.KeyPress

        ' Enter in txtTx sends the data, the same as Button1.
        If e.KeyChar = vbCr Then
            subEnviarDatos()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        subEnviarDatos()
    End Sub
    ''' <summary>
    ''' Byte 0 of baWinusb_buffer_out32 carries a code for the target bus (5 SCI, 3 SPI, 4 I2C) and
    ''' bytes 1 to 31 carry data, so cont starts at 1 and one frame holds at most 31 data bytes. aux
    ''' collects the echo written to txtRx.
    ''' </summary>
    Private Sub subEnviarDatos()
        Dim cont As Byte
        Dim aux As String
        Dim strInputTx As String
        Dim icontInputTx As Integer
        Dim sTab As String

        ' Clearing all 32 bytes keeps bytes left from an earlier send out of this frame.
        For i = 0 To 31
            baWinusb_buffer_out32(i) = 0
        Next

        cont = 1
        aux = ""
        strInputTx = txtTx.Text


        If bModeHex = True Or bModeHex = False Then
            txtRx.SelectionColor = Color.Blue
            ' txtTx.Text is consumed as a work buffer and restored from strInputTx at the end. In
            ' hex mode a trailing single character is never read.
            While (Len(txtTx.Text) > If(bModeHex, 1, 0))

                If bModeHex = True Then

                    ' Hex mode takes two characters and then drops three, so the input must be
                    ' pairs divided by one separator. For example "0A FF" gives byte 1 = 10 and
                    ' leaves "FF", which gives byte 2 = 255 and leaves nothing, ending the loop
                    ' with cont = 3.
                    baWinusb_buffer_out32(cont) = Val("&H" & Mid(txtTx.Text, 1, 2))
                    aux &= fnHexa(Hex(baWinusb_buffer_out32(cont))) & " "
                    txtTx.Text = Mid(txtTx.Text, 4, Len(txtTx.Text))
                Else
                    'Búsqueda de espacios en blanco
                    icontInputTx = InStr(txtTx.Text, " ")

                    If icontInputTx = 0 Then
                        icontInputTx = Len(txtTx.Text) + 1
                    End If

                    baWinusb_buffer_out32(cont) = Val(Mid(txtTx.Text, 1, icontInputTx - 1))
                    aux &= baWinusb_buffer_out32(cont) & " "
                    txtTx.Text = Mid(txtTx.Text, icontInputTx + 1, Len(txtTx.Text))
                End If
                cont = cont + 1

                ' A full frame goes out here only while more input follows; a last full frame is
                ' sent below.
                If cont >= 32 And Len(txtTx.Text) > If(bModeHex, 1, 0) Then

                    ' The bus is picked by the TabPage.ToString text of the selected tab, which
                    ' has the form "TabPage: {" plus the tab text plus "}", so renaming a tab
                    ' stops sends to its bus.
                    sTab = TabControl1.SelectedTab.ToString

                    If sTab = "TabPage: {SCI}" Then
                        baWinusb_buffer_out32(0) = 5
                        bRetVal = fnSciSendData(baWinusb_buffer_out32, 32)

                    ElseIf sTab = "TabPage: {SPI}" Then
                        baWinusb_buffer_out32(0) = 3
                        bRetVal = fnSpiSendData(baWinusb_buffer_out32, 32)

                    ElseIf sTab = "TabPage: {I2C}" Then
                        baWinusb_buffer_out32(0) = 4
                        bRetVal = fnI2cSendData(baWinusb_buffer_out32, 32)

                    End If
                    ' After a full frame, cont returns to 1 and the echo restarts, so the next
                    ' frame again reserves byte 0 for the bus code.
                    txtRx.Text = txtRx.Text & vbCrLf & "[Tx: " & aux & " ]"
                    aux = ""
                    cont = 1
                End If


            End While

            ' cont is at least 1 here, so this block always runs; empty input still sends a
            ' one-byte frame holding only the bus code, and a frame of exactly 31 data bytes is
            ' sent here with length 32.
            If cont > 0 Then
                sTab = TabControl1.SelectedTab.ToString
                If sTab = "TabPage: {SCI}" Then
                    baWinusb_buffer_out32(0) = 5
                    bRetVal = fnSciSendData(baWinusb_buffer_out32, cont)

                ElseIf sTab = "TabPage: {SPI}" Then
                    baWinusb_buffer_out32(0) = 3
                    bRetVal = fnSpiSendData(baWinusb_buffer_out32, cont)

                ElseIf sTab = "TabPage: {I2C}" Then
                    baWinusb_buffer_out32(0) = 4
                    bRetVal = fnI2cSendData(baWinusb_buffer_out32, cont)

                End If
                txtRx.Text = txtRx.Text & vbCrLf & "[Tx: " & aux & " ]"
            End If
        End If

        ' Restores the user's text, which the parsing loop consumed.
        txtTx.Text = strInputTx

    End Sub

    Private Sub Timer_rx_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_rx.Tick

        Dim i As Integer
        Dim strRead As String
        ' Nothing is read until a device is connected.
        If bJM60_Working = False Then
            Exit Sub
        End If
        strRead = TabControl1.SelectedTab.ToString

        If strRead = "TabPage: {SCI}" Then
            ' One 32-byte read per tick from the bus of the selected tab; if no tab text matches,
            ' bRetVal keeps its previous value.
            bRetVal = fnSciRead(32)

        ElseIf strRead = "TabPage: {SPI}" Then
            bRetVal = fnSpiRead(32)
        ElseIf strRead = "TabPage: {I2C}" Then
            bRetVal = fnI2cRead(32)
        End If
        If bRetVal = True Then
            txtRx.SelectionColor = Color.Green
            txtRx.Text = txtRx.Text & "RX: "
            ' Byte 0 of the received frame is skipped and only bytes 1 to 31 are shown, in hex or
            ' decimal per bModeHex.
            For i = 1 To 31
                If bModeHex = True Then
                    txtRx.Text = txtRx.Text & fnHexa(Hex(baWinusb_buffer_in32(i))) & " "
                Else
                    txtRx.Text = txtRx.Text & Str(baWinusb_buffer_in32(i)) & " "
                End If
            Next
            txtRx.Text = txtRx.Text & vbCrLf

        End If

    End Sub

    Private Sub txtTx_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTx.MouseMove

        ' Each hover hint goes through subPut_Help_control, which shows nothing while help is off;
        ' the offsets place the hint next to the pointer or the control.
        Call subPut_Help_control(Me.txtTx, "Write data in the format mode selected and send it when You press Enter", e.X - 10, e.Y + 10)

    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Only the two guards run; a selection in ComboBox3 sends nothing to the device.
        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If

    End Sub

    Private Sub ComboBox5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox5.MouseMove

        Call subPut_Help_control(Me.ComboBox5, "Select Parity (None, Odd or Even)", -45, 0)

    End Sub

    Private Sub ComboBox5_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If

        ' The selected index is passed as the parity value, so the order of ComboBox5's items must
        ' match what fnSciParity expects.
        If fnSciParity(Me.ComboBox5.SelectedIndex) = False Then
            MsgBox("Parity error")
        End If


    End Sub

    Private Sub ComboBox4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox4.MouseMove

        Call subPut_Help_control(Me.ComboBox4, "Select the Serial Communication Baud rate", -45, 85)

    End Sub

    Private Sub ComboBox12_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox12.MouseMove
        Call subPut_Help_control(Me.ComboBox12, "Select the bit transmission ", -95, 70)

    End Sub

    Private Sub ComboBox12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox12.SelectedIndexChanged
        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If

        ' As with the other SPI combo boxes, the index itself is the setting, so item order must
        ' match the device function.
        If fnSpiBits(Me.ComboBox12.SelectedIndex) = False Then
            MsgBox("SPI Bits Error")
        End If

    End Sub

    Private Sub ComboBox11_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox11.MouseMove
        Call subPut_Help_control(Me.ComboBox11, "Select Master or slave mode", -95, 45)

    End Sub

    Private Sub ComboBox11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged
        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If

        If fnSpiMasterSlave(Me.ComboBox11.SelectedIndex) = False Then
            MsgBox("SPI Master/Slave Error")
        End If

    End Sub

    Private Sub ComboBox10_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox10.MouseMove
        Call subPut_Help_control(Me.ComboBox10, "Select Full-duplex or half-duplex mode", -95, 15)

    End Sub

    Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox10.SelectedIndexChanged
        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If

        If fnSpiDuplexMode(Me.ComboBox10.SelectedIndex) = False Then
            MsgBox("SPI Duplex Mode Error")
        End If

    End Sub

    Private Sub ComboBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox1.MouseMove
        Call subPut_Help_control(Me.ComboBox1, "Select Clock phase", -95, -12)

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If

        If fnSpiClockPhase(Me.ComboBox1.SelectedIndex) = False Then
            MsgBox("SPI Clock Phase Error")
        End If

    End Sub

    Private Sub ComboBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox2.MouseMove
        Call subPut_Help_control(Me.ComboBox2, "Select Clock polarity", -95, -40)


    End Sub

    Private Sub ComboBox2_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If

        If fnSpiClockPolarity(Me.ComboBox2.SelectedIndex) = False Then
            MsgBox("SPI Clock Polarity Error")
        End If


    End Sub

    Private Sub ComboBox18_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox18.MouseMove
        Call subPut_Help_control(Me.ComboBox18, "Select significant bit transfer start", -95, -65)

    End Sub

    Private Sub ComboBox18_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox18.SelectedIndexChanged
        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If

        If fnSpiShifterDirection(Me.ComboBox18.SelectedIndex) = False Then
            MsgBox("SPI Shift Direction Error")
        End If

    End Sub

    Private Sub ComboBox21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox21.MouseMove
        Call subPut_Help_control(Me.ComboBox21, "Select the Serial Communication Baud rate", -95, 100)

    End Sub

    Private Sub ComboBox21_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox21.SelectedIndexChanged

        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If

        Dim ucTSS As Integer = 0
        Dim ucBRD As Integer = 0
        Dim aux As Integer = 0

        ' Each listed rate maps to a fixed pair passed to fnI2cBaudRate; any other index leaves
        ' both at 0, the same pair as index 3.
        Select Case Me.ComboBox21.SelectedIndex
            Case 0  ' 100kbps
                ucTSS = 0
                ucBRD = 31
            Case 1  ' 200kbps
                ucTSS = 2
                ucBRD = 5
            Case 2  ' 400kbps
                ucTSS = 1
                ucBRD = 5
            Case 3  ' 1.2Mbps
                ucTSS = 0
                ucBRD = 0
        End Select

        If fnI2cBaudRate(ucTSS, ucBRD) = False Then
            MsgBox("Baud Rate I2C Error")
        End If

    End Sub

    Private Sub ComboBox19_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox19.MouseMove
        Call subPut_Help_control(Me.ComboBox19, "Select Master or slave mode", -95, 73)

    End Sub

    Private Sub ComboBox19_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox19.SelectedIndexChanged
        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If

        ' The selected index is passed straight to fnI2cMasterSlave as the mode.
        If fnI2cMasterSlave(Me.ComboBox19.SelectedIndex) = False Then
            MsgBox("I2C Master/Slave Error")
        End If

    End Sub


    Private Sub ComboBox24_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox24.SelectedIndexChanged

        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If

        ' ComboBox24's index is the address mode and TextBox1 is read as hex, so "50" becomes 80;
        ' an empty box gives 0. TextBox1_KeyPress sends the same values when Enter is pressed.
        If fnI2cSlaveAddress(Me.ComboBox24.SelectedIndex, Val("&h" & TextBox1.Text)) = False Then
            MsgBox("I2C Slave Address Error")
        End If

    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click


        ' Each tab click leaves exactly one bus flag set; sending and reading choose the bus from
        ' the selected tab's text instead.
        bSCIEnable = True
        bSPIEnable = False
        bI2CEnable = False


    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click


        bSCIEnable = False
        bSPIEnable = True
        bI2CEnable = False


    End Sub

    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Click
        bSCIEnable = False
        bSPIEnable = False
        bI2CEnable = True

    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub TabPage1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage1.GotFocus

    End Sub

    Private Sub txtSPIBaudrate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSPIBaudrate.KeyPress
        If e.KeyChar = vbCr Then
            ' The rate is applied only on Enter, not on each keystroke.
            subCalculaSPIbr(Val(txtSPIBaudrate.Text))
        End If

    End Sub

    Private Sub txtSPIBaudrate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSPIBaudrate.TextChanged

        ' Anything above 12000000 is reset to 12000000; that assignment fires this handler again,
        ' but the new value is not above the limit, so it stops there.
        If (Val(txtSPIBaudrate.Text) > 12000000) Then
            MsgBox("SPI Baudrate maximum is 12000000((Mbs)")
            txtSPIBaudrate.Text = 12000000

        End If

    End Sub

    ''' <summary>
    ''' Lists, in txtRx, the rates reachable from the 24 MHz clock as 24000000 divided by (iSS + 1)
    ''' * 2^(iBR + 1), each with its iSS and iBR, and records in iMaxSS and iMaxBR the first pair
    ''' whose divisor equals the wanted one. The result replaces txtRx's contents and nothing is
    ''' sent to the device.
    ''' </summary>
    Private Sub subCalculaSPIbr(ByVal lBaudrate As Long)
        Dim ulbr As UInt32 = 0
        Dim iSS As Integer
        Dim iBR As Integer
        Dim ulModClock As UInt64 = 24000000
        Dim iMaxSS As Integer
        Dim iMaxBR As Integer
        Dim bResultadoError As Boolean

        iSS = 0
        iBR = 0
        iMaxSS = 0
        iMaxBR = 0

        ' ulbr is the clock divisor wanted. For example, 1,000,000 BPS gives 24, which matches iSS
        ' 2 and iBR 2, since 3 * 2^3 = 24. An empty or non-positive rate has no divisor.
        If lBaudrate <= 0 Then Exit Sub
        ulbr = ulModClock / lBaudrate

        bResultadoError = False
        iSS = 0
        Dim st As String
        Dim iWholeNumber As Integer

        ' Inner loop tries iBR 0 to 3 for each iSS 0 to 3. A match leaves only the inner loop, so
        ' the outer loop goes on adding rows for the remaining iSS values.
        Do While iSS < 4
            iBR = 0

            Do While (iBR < 4)
                iWholeNumber = (iSS + 1) * 2 ^ (iBR + 1) & vbCrLf
                st = st & Str(24000000 / iWholeNumber) & "  " & iSS.ToString & "  " & iBR.ToString & vbCrLf

                ' For a divisor with no exact pair, such as 5 from 4,800,000 BPS, nothing matches
                ' and iMaxSS and iMaxBR stay 0.
                If ulbr = (iSS + 1) * 2 ^ (iBR + 1) Then
                    bResultadoError = True
                    iMaxSS = iSS
                    iMaxBR = iBR

                    Exit Do

                End If

                If bResultadoError = True Then
                    Exit Do
                End If

                iBR = iBR + 1

            Loop
            iSS = iSS + 1

        Loop

        Me.txtRx.Text = st

    End Sub

    Private Sub ComboBox13_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox13.MouseMove
        Call subPut_Help_control(Me.ComboBox13, "Select the Serial Communication Baud rate", -85, 95)

    End Sub
    Private Sub ComboBox13_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox13.SelectedIndexChanged
        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If

        Dim ucSPR As Integer = 0
        Dim ucPSC As Integer = 0
        Dim aux As Integer = 0

        ' Each pair gives 24000000 / ((ucSPR + 1) * 2^(ucPSC + 1)); for example case 3 gives
        ' 24000000 / (3 * 4) = 2,000,000 BPS and case 0 gives 24000000 / (2 * 16) = 750,000 BPS.
        ' This is the same formula subCalculaSPIbr searches, with iSS as ucSPR and iBR as ucPSC.
        Select Case Me.ComboBox13.SelectedIndex
            Case 0  ' 750,000  BPS
                ucSPR = 1
                ucPSC = 3
            Case 1  ' 1,000,000  BPS
                ucSPR = 2
                ucPSC = 2
            Case 2  ' 1,500,000  BPS
                ucSPR = 0
                ucPSC = 3
            Case 3  ' 2,000,000  BPS
                ucSPR = 2
                ucPSC = 1
            Case 4  ' 3,000,000  BPS
                ucSPR = 0
                ucPSC = 2
            Case 5  ' 4,000,000  BPS
                ucSPR = 2
                ucPSC = 0
            Case 6  ' 6,000,000  BPS
                ucSPR = 1
                ucPSC = 0
            Case 7  ' 12,000,000  BPS
                ucSPR = 0
                ucPSC = 0
        End Select

        If fnSpiBaudRate(ucSPR, ucPSC) = False Then
            MsgBox("Baud Rate SPI Error")
        End If


    End Sub


    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click

        ' Toggles hints on or off and swaps the button image to show the new state.
        If bHelp = True Then
            Button13.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/helpf.bmp")
            bHelp = False
        Else
            Button13.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/helpt1.bmp")
            bHelp = True
        End If
    End Sub

    ''' <summary>
    ''' Places txtHelp at the control's location plus the given offset and a fixed 15, 10 nudge, and
    ''' shows it only while bHelp is True; x and y are relative to the control, so callers pass e.X
    ''' and e.Y to follow the pointer.
    ''' </summary>
    Private Sub subPut_Help_control(ByVal control As System.Windows.Forms.Control, ByVal sText As String, ByVal x As Integer, ByVal y As Integer)
        Dim ptHelp As Point

        If bHelp = True Then

            ptHelp.X = control.Location.X + x + 15
            ptHelp.Y = control.Location.Y + y + 10

            txtHelp.Visible = True
            txtHelp.Text = sText
            txtHelp.Location = ptHelp

        End If


    End Sub
    Private Sub Button13_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button13.MouseMove
        Dim ptHelp As Point

        ' When help is off this button still shows its hint, positioned here directly because
        ' subPut_Help_control would show nothing.
        If bHelp = True Then
            Call subPut_Help_control(Me.Button13, "Controls quick Help is Enable. Click to Disable", e.X - 200, e.Y + 10)
        Else
            ptHelp.X = e.X + Button13.Location.X - 200
            ptHelp.Y = e.Y + Button13.Location.Y + 20
            txtHelp.Visible = True
            txtHelp.Text = "Controls quick Help is Disable. Click to Enable"
            txtHelp.Location = ptHelp

        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' bWindowsBussy is cleared before the form closes.
        bWindowsBussy = False
        Me.Close()

    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' Moving over PictureBox1 is what hides a shown hint; no other handler here sets txtHelp
        ' invisible after loading.
        txtHelp.Visible = False
    End Sub

    Private Sub btnClose_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnClose.MouseMove
        Call subPut_Help_control(Me.btnClose, "Click to Close Bridges", e.X - 150, e.Y + 10)

    End Sub

    Private Sub chkBtnErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBtnErase.Click
        Dim uiDivisor As Integer = 0
        Dim ulBaudRate As Integer = 0

        If bJM60_Working = False Then
            Exit Sub
        End If

        uiDivisor = 0
        ' Cancel, non-numeric or non-positive input returns without touching the device, which
        ' also keeps the division below from using zero.
        If Not Integer.TryParse(InputBox("Write the Baudrate:"), ulBaudRate) OrElse ulBaudRate <= 0 Then
            Exit Sub
        End If

        ' The SCI divisor is 24000000 / (16 * rate), truncated; for example 250000 gives 24000000
        ' / 4000000 = 6.
        uiDivisor = Int(24000000 / (ulBaudRate * 16))

        If fnSciBaudRate(uiDivisor) = False Then
            MsgBox("SCI Baud Rate Error")
        End If


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.txtRx.Clear()
    End Sub

    Private Sub chkBtnErase_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkBtnErase.MouseMove
        Call subPut_Help_control(Me.chkBtnErase, "Select a non comercial Serial Communication Baud rate", -35, 45)
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

    End Sub

    Private Sub RadioButton2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RadioButton2.MouseMove

    End Sub

    Private Sub Button2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseMove

    End Sub

    Private Sub Timer_openUSB_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_openUSB.Tick

        ' The first tick sets bEntrar, after which the settings handlers may reach the device.
        If bEntrar = False Then
            bEntrar = True
        End If

        ' Already connected: make sure reads run and switch from open polling to liveness polling.
        If bridge_working = True And bJM60_Working = True Then
            If Timer_rx.Enabled = False Then
                Timer_rx.Enabled = True
            End If
            Timer_openUSB.Enabled = False
            Timer_chkJM60.Enabled = True
            Call subJM60Connected()
            Exit Sub
        End If

        ' An open is tried only while no device is marked working.
        If bJM60_Working = False Then
            bridge_working = fnWinusb_OpenConfig_DeviceL()
        End If

        If bridge_working = False Then
            bJM60_Working = False
            Call subJM60Disconnected()

        Else

            ' On a new connection the display returns to hex mode and the other working flags are
            ' cleared before polling moves to Timer_chkJM60.
            bModeHex = True
            If Timer_rx.Enabled = False Then
                Timer_rx.Enabled = True
            End If
            bootloader_working = False
            bJM60_Working = True
            datalogger_working = False

            Timer_openUSB.Enabled = False
            Timer_chkJM60.Enabled = True
            Call subJM60Connected()

        End If


    End Sub
    Private Sub Timer_chkJM60_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_chkJM60.Tick

        ' A failed liveness check turns this timer off and reopen polling back on, so only one of
        ' the two timers runs at a time.
        bJM60_Working = fnWinusbAlive()
        If bJM60_Working = False Then
            Timer_openUSB.Enabled = True
            Timer_chkJM60.Enabled = False
            Call subJM60Disconnected()
            Exit Sub
        End If

        Call subJM60Connected()

    End Sub

    Private Sub ComboBox4_SelectedIndexChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If

        Dim uiDivisor As Integer = 0
        Dim ulBaudRate As Double = 0
        Dim aux As Integer = 0
        ' An index outside 0 to 7 leaves the rate at 0, so the division below would be by zero.
        Select Case Me.ComboBox4.SelectedIndex
            Case 0  ' 1200 BPS
                ulBaudRate = 1200
            Case 1  ' 2400 BPS
                ulBaudRate = 2400
            Case 2  ' 4800 BPS
                ulBaudRate = 4800
            Case 3  ' 9600 BPS
                ulBaudRate = 9600
            Case 4  ' 19200 BPS
                ulBaudRate = 19200
            Case 5  ' 38400 BPS
                ulBaudRate = 38400
            Case 6  ' 57600 BPS
                ulBaudRate = 57600
            Case 7  ' 115200 BPS
                ulBaudRate = 115200
        End Select
        ' For example 9600 gives 24000000 / 153600 = 156.25, truncated to 156; 115200 gives 13.02,
        ' truncated to 13.
        uiDivisor = Int(24000000 / (ulBaudRate * 16))

        If fnSciBaudRate(uiDivisor) = False Then
            MsgBox("SCI Baud Rate Error")
        End If

    End Sub

    Private Sub picUSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUSB.Click

    End Sub

    Private Sub picUSB_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUSB.MouseMove

    End Sub

    Private Sub picUSB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUSB.MouseUp


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If

        Dim iSADR As Integer = 0
        Dim iNob As Integer = 0

        ' Both fields are read as hex, so "A0" gives address 160; only the address is
        ' range-checked, to 0 to 255.
        iSADR = Val("&H" & I2C_Adress.Text)
        iNob = Val("&H" & No_Bytes.Text)

        If (iSADR > 255 Or iSADR < 0) Then
            MsgBox("ERROR: Invalid Data")
            Exit Sub
        End If

        If bEntrar = False Then
            Exit Sub
        End If

        If bJM60_Working = False Then
            Exit Sub
        End If


        If fnI2CReadConfig(iSADR, iNob) = False Then
            MsgBox("I2C Configuration Error")
        End If


    End Sub

    ''' <summary>
    ''' Owner-draws each tab header: the selected tab gets a darker fill and white text, the others
    ''' a lighter fill and black text.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem

        Me.TabPage1.BackColor = Color.FromArgb(116, 140, 176)
        Me.TabPage2.BackColor = Color.FromArgb(116, 140, 176)
        Me.TabPage3.BackColor = Color.FromArgb(116, 140, 176)
        Dim myTab As TabPage = Me.TabControl1.TabPages(e.Index)
        Dim tabRect As System.Drawing.Rectangle = Me.TabControl1.GetTabRect(e.Index)
        Dim foreBrush As New SolidBrush(Color.FromArgb(135, 159, 197))
        Dim foreBrush2 As New SolidBrush(Color.Black)
        Dim sf As New StringFormat()

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        ' The tab rectangle is grown by 2 horizontally and 4 vertically so the fill covers the
        ' default tab border.
        tabRect.Inflate(2, 4)

        If (e.State And DrawItemState.Selected) <> 0 Then
            foreBrush.Color = Color.FromArgb(116, 140, 176)
            foreBrush2.Color = Color.White

        End If
        Dim angle As Single

        Dim center As PointF
        ' For left or right alignment the graphics are moved to the tab's centre and rotated 90 or
        ' 270 degrees, and the rectangle is rebuilt around the origin with width and height
        ' swapped so the text runs along the tab.
        If TabControl1.Alignment = TabAlignment.Left Or TabControl1.Alignment = TabAlignment.Right Then
            angle = 90
            If TabControl1.Alignment = TabAlignment.Left Then
                angle = 270
            End If
            center = New PointF(tabRect.Left + tabRect.Width \ 2, tabRect.Top + tabRect.Height \ 2 + 8)
            e.Graphics.TranslateTransform(center.X, center.Y)
            e.Graphics.RotateTransform(angle)
            tabRect = New Rectangle((-tabRect.Height \ 2), (-tabRect.Width \ 2 + 2), tabRect.Height + 8, tabRect.Width)

        End If

        e.Graphics.FillRectangle(foreBrush, tabRect)

        e.Graphics.DrawString(myTab.Text, e.Font, foreBrush2, CType(tabRect, RectangleF), sf)
        ' Resetting the transform keeps the rotation from carrying into the drawing of the next
        ' tab.
        e.Graphics.ResetTransform()

        foreBrush.Dispose()
        foreBrush2.Dispose()
    End Sub

    Private Sub GroupBox9_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox9.MouseMove
        Call subPut_Help_control(Me.GroupBox9, "Select slave address configuration", 25, 33)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = vbCr Then
            If bEntrar = False Then
                Exit Sub
            End If

            If bJM60_Working = False Then
                Exit Sub
            End If

            ' Same as ComboBox24's handler, sent when Enter is pressed in the address box so an
            ' edited address can be applied.
            If fnI2cSlaveAddress(Me.ComboBox24.SelectedIndex, Val("&h" & TextBox1.Text)) = False Then
                MsgBox("I2C Slave Address Error")
            End If
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' RadioButton2 checked means decimal mode; any other state is hex mode, for both sending
        ' and display.
        If Me.RadioButton2.Checked = True Then
            bModeHex = False
        Else
            bModeHex = True
        End If
    End Sub

End Class
