''' <summary>
''' Drives the bridges screen through the shared Ui helpers and checks what reaches the board:
''' settings as "JM60: " lines in the board log, and sent bytes as echo lines in the receive pane.
''' Every test first calls Open, which clicks the main window's Button4 with the bridges firmware
''' and waits for Timer_openUSB to switch off. Combo changes go through Pick, and sends through
''' Enter on txtTx. The send tests also read the first byte of the shared baWinusb_buffer_out32 to
''' see which bus was addressed.
''' </summary>
Public Class BridgesTests

    Private Shared Function Open() As bridges
        Dim screen As bridges = Ui.OpenScreen(Of bridges)("bridges", Function(main) main.Button4)
        ' The first tick of its open timer lets the settings through.
        Assert.True(Ui.WaitFor(Function() Not screen.Timer_openUSB.Enabled))
        Return screen
    End Function

    ''' <summary>
    ''' The "JM60: " prefix and trailing vbLf make this a whole-line match, so "SCI setting 1: 13"
    ''' cannot be satisfied by a longer line such as "SCI setting 1: 130".
    ''' </summary>
    Private Shared Function Logged(ByVal line As String) As Boolean
        Return Ui.WaitFor(Function() Ui.BoardLog().Contains("JM60: " & line & vbLf))
    End Function

    Private Shared Sub Pick(ByVal combo As ComboBox, ByVal index As Integer)
        ' Ui.Do puts the change on the form's thread, where the combo's change handler runs; an
        ' index outside the combo's items would throw there.
        Ui.Do(Sub() combo.SelectedIndex = index)
    End Sub

    <Fact>
    Public Sub SciSettingsReachTheBoard()
        Ui.Run(Sub()
                   Dim screen As bridges = Open()
                   Pick(screen.ComboBox4, 7)
                   Assert.True(Logged("SCI setting 1: 13"))
                   ' A second pick on the same combo shows that the value follows every change,
                   ' not only the first.
                   Pick(screen.ComboBox4, 3)
                   Assert.True(Logged("SCI setting 1: 156"))
                   Pick(screen.ComboBox5, 2)
                   Assert.True(Logged("SCI setting 2: 2"))
               End Sub)
    End Sub

    <Fact>
    Public Sub OtherSciBaudRateIsAskedFor()
        Ui.Run(Sub()
                   Dim screen As bridges = Open()
                   ' The input box waits for the user, so the click is not waited for.
                   screen.BeginInvoke(New Action(Sub() screen.chkBtnErase.PerformClick()))
                   ' Main window, bridges screen and input box make three open forms, so the box
                   ' is OpenForms(2).
                   Assert.True(Ui.WaitFor(Function() Application.OpenForms.Count = 3))
                   Ui.Do(Sub()
                             Dim box As Form = Application.OpenForms(2)
                             ' Single throws unless the box holds exactly one TextBox.
                             box.Controls.OfType(Of TextBox)().Single().Text = "4800"
                             box.AcceptButton.PerformClick()
                         End Sub)
                   Assert.True(Logged("SCI setting 1: 312"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SpiSettingsReachTheBoard()
        Ui.Run(Sub()
                   Dim screen As bridges = Open()
                   Pick(screen.ComboBox13, 3)
                   ' One combo feeds both values of SPI setting 1.
                   Assert.True(Logged("SPI setting 1: 2, 1"))
                   Pick(screen.ComboBox12, 1)
                   Pick(screen.ComboBox11, 1)
                   Pick(screen.ComboBox10, 1)
                   Pick(screen.ComboBox1, 1)
                   Pick(screen.ComboBox2, 1)
                   Pick(screen.ComboBox18, 1)
                   ' All checks settings 2 to 7 in turn and stops at the first line that is not
                   ' seen.
                   Assert.True({2, 3, 4, 5, 6, 7}.All(Function(setting) Logged("SPI setting " & setting & ": 1")))
               End Sub)
    End Sub

    <Fact>
    Public Sub I2cSettingsAddressAndReadSetUpReachTheBoard()
        Ui.Run(Sub()
                   Dim screen As bridges = Open()
                   Pick(screen.ComboBox21, 2)
                   Assert.True(Logged("I2C setting 1: 1, 5"))
                   Pick(screen.ComboBox19, 1)
                   Assert.True(Logged("I2C setting 2: 1"))
                   Pick(screen.ComboBox24, 1)
                   Assert.True(Logged("I2C setting 3: 1, 0, 0"))
                   Ui.Do(Sub() screen.TextBox1.Text = "12C")
                   Ui.TypeEnter(screen.TextBox1)
                   ' Until Enter commits the typed text, setting 3 still ends in 0, 0.
                   Assert.True(Logged("I2C setting 3: 1, 44, 2"))
                   Ui.Do(Sub()
                             ' Tab 2 is shown before its address and byte-count boxes are filled.
                             screen.TabControl1.SelectedIndex = 2
                             screen.I2C_Adress.Text = "50"
                             screen.No_Bytes.Text = "10"
                         End Sub)
                   Ui.Click(screen.Button3)
                   ' "10" typed in No_Bytes is logged as 16 bytes, so the count is read as
                   ' hexadecimal, like the address 0x50.
                   Assert.True(Logged("I2C read set-up: address 0x50, 16 bytes"))
               End Sub)
    End Sub

    <Theory>
    <InlineData(0, True, "01 02 0A", "[Tx: 01 02 0A  ]", "RX: 01 02 0A 00 ", 5)>
    <InlineData(0, False, "1 2 10", "[Tx: 1 2 10  ]", "RX:  1  2  10  0 ", 5)>
    <InlineData(0, False, "1 2 3", "[Tx: 1 2 3  ]", "RX:  1  2  3  0 ", 5)>
    <InlineData(1, True, "01 02 0A", "[Tx: 01 02 0A  ]", "RX: 01 02 0A 00 ", 3)>
    <InlineData(2, True, "01 02 0A", "[Tx: 01 02 0A  ]", "RX: 01 02 0A 00 ", 4)>
    Public Sub SentBytesComeBackOnTheSelectedBus(ByVal tab As Integer, ByVal hex As Boolean, ByVal typed As String, ByVal sent As String, ByVal received As String, ByVal bus As Byte)
        Ui.Run(Sub()
                   Dim screen As bridges = Open()
                   Ui.Do(Sub()
                             screen.TabControl1.SelectedIndex = tab
                             ' RadioButton2 checked selects decimal entry; the decimal rows echo
                             ' each value padded with a leading space.
                             screen.RadioButton2.Checked = Not hex
                             screen.txtTx.Text = typed
                         End Sub)
                   Ui.TypeEnter(screen.txtTx)
                   ' The first byte of the outgoing buffer names the bus: the rows expect 5 on tab
                   ' 0, 3 on tab 1 and 4 on tab 2.
                   Assert.Equal(bus, baWinusb_buffer_out32(0))
                   ' The Tx line is in the pane as soon as Enter returns, while the reply is
                   ' waited for.
                   Assert.Contains(sent, Ui.Do(Function() screen.txtRx.Text))
                   Assert.True(Ui.WaitFor(Function() screen.txtRx.Text.Contains(received)))
                   ' Sending leaves the typed text in place.
                   Assert.Equal(typed, Ui.Do(Function() screen.txtTx.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub ALongLineGoesOutIn31ByteFrames()
        Ui.Run(Sub()
                   Dim screen As bridges = Open()
                   ' Thirty-five values, 01 to 23 in hexadecimal.
                   Dim bytes As IEnumerable(Of String) = Enumerable.Range(1, 35).Select(Function(b) b.ToString("X2"))
                   Ui.Do(Sub() screen.txtTx.Text = String.Join(" ", bytes))
                   Ui.TypeEnter(screen.txtTx)
                   ' The first frame carries 31 values, 01 to 1F, and the remaining four, 20 to
                   ' 23, go out in a second frame.
                   Assert.StartsWith(vbCrLf & "[Tx: " & String.Join(" ", bytes.Take(31)) & "  ]" & vbCrLf & "[Tx: 20 21 22 23  ]", Ui.Do(Function() screen.txtRx.Text))
                   ' The reply to the last frame echoes its four bytes followed by a 00.
                   Assert.True(Ui.WaitFor(Function() screen.txtRx.Text.Contains("RX: 20 21 22 23 00 ")))
               End Sub)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheReceivePane()
        Ui.Run(Sub()
                   Dim screen As bridges = Open()
                   ' Enter on an empty txtTx still gets an RX line back, which gives Clear
                   ' something to remove.
                   Ui.TypeEnter(screen.txtTx)
                   Assert.True(Ui.WaitFor(Function() screen.txtRx.Text.Contains("RX:")))
                   Ui.Click(screen.Button2)
                   Assert.Equal("", Ui.Do(Function() screen.txtRx.Text))
               End Sub)
    End Sub
End Class
