''' <summary>
''' Main window that looks for a JM60 board over WinUSB, shows its connection state as a green or
''' red picture plus a status text, and opens the tool windows. Two timers take turns: Timer_openUSB
''' probes for bootloader, datalogger and bridges firmware in that order until one answers, then
''' hands over to Timer_chkJM60, which polls the open link and hands back when it drops. Both timers
''' share the working flags with the rest of the program and skip every tick while bWindowsBussy is
''' True, which most tool-window buttons set before showing their form. A help toggle moves a text
''' box next to the pointer to show hints.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' True while quick help is enabled; set True on load and flipped by Button13, and
    ''' subPut_Help_control shows hints only while it is True.
    ''' </summary>
    Private bHelp As Boolean


    Private Sub subJM60Connected()
        ' Disposes the previous picture before loading the new one, so its bitmap and the file
        ' handle that Image.FromFile keeps are released.
        If picUSB.Image IsNot Nothing Then picUSB.Image.Dispose()
        picUSB.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/greenicon.jpg")
    End Sub

    Private Sub subJM60Disconnected()

        If picUSB.Image IsNot Nothing Then picUSB.Image.Dispose()
        picUSB.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/redicon.jpg")
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Sniffer.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        accelerometer.Show()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        bHelp = True

        ' Starts the firmware search; Timer_chkJM60 is switched on only after a probe succeeds.
        Timer_openUSB.Enabled = True

    End Sub


    Private Sub btnErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErase.Click
        Dim frbl As Form

        ' While this flag is True both USB timers return at once, so no probe or poll runs while
        ' the bootloader window is open.
        bWindowsBussy = True

        frbl = New Bootloader


        frbl.Show()

    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        bWindowsBussy = True

        industrial.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click


    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        bWindowsBussy = True

        accelerometer.Show()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim frSPI As Form

        bWindowsBussy = True

        frSPI = New bridges


        frSPI.Show()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' usb_Free is called only when a link is marked open, and the flag is cleared afterwards.
        If (bJM60_Working = True) Then
            usb_Free()

            bJM60_Working = False
        End If
        Me.Close()

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click

        ' Each click flips bHelp and swaps the button icon to match the new state.
        If bHelp = True Then
            Button13.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/helpf.bmp")
            bHelp = False
        Else
            Button13.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/helpt1.bmp")
            bHelp = True
        End If


    End Sub
    Private Sub Button13_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button13.MouseMove
        Dim po As Point
        If bHelp = True Then
            subPut_Help_control(Button13, "Controls quick Help is Enable. Click to Disable", e.X - 200, e.Y + 10)
        Else
            ' subPut_Help_control shows nothing while help is disabled, so this branch places the
            ' hint itself. For example, with e at (30,5) and the button at (100,50), the box goes
            ' to (-70,75).
            po.X = e.X + Button13.Location.X - 200
            po.Y = e.Y + Button13.Location.Y + 20
            txtHelp.Visible = True
            txtHelp.Text = "Controls quick Help is Disable. Click to Enable"
            txtHelp.Location = po
        End If
    End Sub

    ''' <summary>
    ''' Places txtHelp relative to the control, with x and y already offset by the caller. For
    ''' example, with the control at (100,50), x=-170 and y=15, the box goes to (-55,75). Does
    ''' nothing while help is disabled.
    ''' </summary>
    Private Sub subPut_Help_control(ByVal control As System.Windows.Forms.Control, ByVal sText As String, ByVal x As Integer, ByVal y As Integer)

        Dim po As Point 'para ubicar el texto de help.

        If bHelp = True Then

            po.X = control.Location.X + x + 15
            po.Y = control.Location.Y + y + 10
            txtHelp.Visible = True
            txtHelp.Text = sText
            txtHelp.Location = po
        End If


    End Sub


    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' Moving over PictureBox1 hides any hint left by another control.
        txtHelp.Visible = False
    End Sub

    Private Sub Timer_chkJM60_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_chkJM60.Tick
        'check JM60 availability
        If bWindowsBussy = True Then Exit Sub


        ' fnWinusbAlive's result becomes the working flag, so the probes in Timer_openUSB run
        ' again as soon as it returns False.
        bJM60_Working = fnWinusbAlive()

        If bJM60_Working = False Then
            ' Swaps the timers back so the next ticks search for firmware again.
            Timer_openUSB.Enabled = True
            Timer_chkJM60.Enabled = False
            subJM60Disconnected()
        Else

            subJM60Connected()

            ' The checks run in sequence, so if several flags are True the last match wins and the
            ' bridges text takes precedence.
            If datalogger_working = True Then
                Me.txtUsbSt.Text = "JM60 has Datalogger Application"
            End If
            If bootloader_working = True Then
                Me.txtUsbSt.Text = "JM60 is in Bootloader Mode"
            End If
            If bridge_working = True Then
                Me.txtUsbSt.Text = "JM60 has bridges Application"
            End If

        End If
    End Sub

    Private Sub Timer_openUSB_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_openUSB.Tick

        Dim ss As Point 'para ubicar txtusbst


        If bWindowsBussy = True Then Exit Sub

        ' The status text keeps a fixed row; only X changes, moving left for longer messages (653
        ' for the bootloader text, 630 for the others, 290 for the not-connected text).
        ss.Y = 472
        'on this function check every application working
        'firts Bootloader

        If bJM60_Working = False Then
            ' Bootloader is probed first. Each later probe runs only while bJM60_Working is still
            ' False, so the first firmware that answers stops the rest.
            bootloader_working = fnWinusb_OpenConfig_DeviceB()
        End If
        If bootloader_working = True Then
            datalogger_working = False 'ensure that datalogger are disable
            bridge_working = False 'ensure that bridges are disabled
            bJM60_Working = True
            ss.X = 653
            txtUsbSt.Location = ss

            txtUsbSt.Text = "JM60 is in Bootloader Mode"

            ' Polling takes over from probing once a device answers.
            Timer_openUSB.Enabled = False
            Timer_chkJM60.Enabled = True
            subJM60Connected()
        Else
        End If

        'second datalogger
        If bJM60_Working = False Then
            datalogger_working = fnWinusb_OpenConfig_DeviceD()
        End If

        If datalogger_working = True Then
            ' Clears a bootloader or bridges flag possibly left from an earlier tick, so the status
            ' text in Timer_chkJM60_Tick matches the firmware actually found.
            bootloader_working = False 'ensure that bootloader is disabled
            bridge_working = False 'ensure that bridges are disabled
            bJM60_Working = True

            ss.X = 630
            txtUsbSt.Location = ss
            txtUsbSt.Text = "JM60 has Datalogger Application"

            Timer_openUSB.Enabled = False
            Timer_chkJM60.Enabled = True

            subJM60Connected()

        End If

        'third check bridges

        If bJM60_Working = False Then
            ' Last probe, reached only when neither the bootloader nor the datalogger answered on
            ' this tick.
            bridge_working = fnWinusb_OpenConfig_DeviceL()
        End If

        If bridge_working = True Then
            bootloader_working = False 'ensure that bootloader is disabled
            bJM60_Working = True

            ss.X = 630
            txtUsbSt.Location = ss
            txtUsbSt.Text = "JM60 has bridges Application"

            Timer_openUSB.Enabled = False
            Timer_chkJM60.Enabled = True

            subJM60Connected()

        End If

        ' Nothing answered, so the red picture is shown and this timer stays enabled to retry on
        ' the next tick.
        If bJM60_Working = False Then
            ss.X = 290
            txtUsbSt.Location = ss
            txtUsbSt.Text = "JM60 EVB is not connected, does not have a valid USB firmware application, or is not in Bootloader Mode"
            'JM60 disconnected
            subJM60Disconnected()

        End If

    End Sub


    Private Sub picUSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUSB.Click

    End Sub

    Private Sub picUSB_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUSB.MouseMove

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Sniffer.Show()
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim currentCulture As System.Globalization.CultureInfo
        currentCulture = System.Threading.Thread.CurrentThread.CurrentCulture

        ' The Excel calls run under en-US culture, and the caller's culture is saved above so it
        ' can be restored on both the success and the failure path.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")


        ' start Excel
        Try ' es necesario Try nuevamente por si el excel no se pudo abrir
            Dim xlApp As Microsoft.Office.Interop.Excel.Application
            Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
            Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet


            ' CreateObject throws if Excel cannot be started, which lands in the outer Catch and
            ' shows the message there.
            xlApp = CreateObject("Excel.Application")
            xlWorkBook = xlApp.Workbooks.Add()
            xlWorkSheet = xlWorkBook.Worksheets(1)

            ' Errors while writing cells are reported in a message box, but Excel is still made
            ' visible afterwards.
            Try

                Dim i As Integer = 1
                Dim elapsedSpan As TimeSpan


                'put data to Excel
                xlWorkSheet.Cells(1, 1) = "JM60 Datalogger Application"
                xlWorkSheet.Cells(2, 2) = "Sample Rate: "
                xlWorkSheet.Cells(3, 3) = "Start Capture Time:"
                xlWorkSheet.Cells(4, 1) = "End Capture Time:"
                xlWorkSheet.Cells(5, 3) = "Total Capture time: " & elapsedSpan.ToString
                xlWorkSheet.Cells(6, 4) = "Samples Number: "
                '------------------------

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            Dim rowIndex As Integer = 1
            xlWorkSheet.Application.Visible = True

            xlWorkSheet.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
            Button6.Text = "Start && Export to Excel"

            System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture

        Catch
            ' Restores the saved culture before reporting the failure, so a failed start does not
            ' leave the thread in en-US.
            System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture
            MsgBox("Cannot Start Excel", MsgBoxStyle.OkOnly, Nothing)
        End Try


        '------------------------------------------------------------------------------------
    End Sub
End Class
