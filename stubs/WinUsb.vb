' Stand-in for the WinUSB access library that functions_winusb.vb calls (the usb_* functions and
' their types), and for the JM60 board behind it: neither the library nor a board is to be had here.
' The simulated board runs the firmware named by the environment variable JM60_FIRMWARE
' (bootloader, datalogger or bridges); unset means no board is connected. Pipe index 0 carries
' commands out, 1 their replies in, 2 data out and 3 data in. Each command the board carries out is
' logged as one line on standard error; data transfers are not, and a poll (bootloader status, push
' buttons) only when its answer changes.

Public Structure GUID_APP
    Public DataA As Integer
    Public DataB As UShort
    Public DataC As UShort
    Public Data0 As Byte
    Public Data1 As Byte
    Public Data2 As Byte
    Public Data3 As Byte
    Public Data4 As Byte
    Public Data5 As Byte
    Public Data6 As Byte
    Public Data7 As Byte
End Structure

Public Structure USB_INTERFACE_DESCRIPTOR
    Public bInterfaceNumber As Byte
End Structure

Public Structure WINUSB_PIPE_INFORMATION
    Public PipeType As Integer
    Public PipeId As Byte
    Public MaximumPacketSize As UShort
    Public Interval As Byte
End Structure

Public Structure WINUSB_SETUP_PACKET
    Public RequestType As Byte
    Public Request As Byte
    Public Value As UShort
    Public Index As UShort
    Public Length As UShort
End Structure

Public Enum ePipePolicy
    PIPE_TRANSFER_TIMEOUT = 3
End Enum

Public Module WinUsbLibrary
    ''' <summary>Pipe ids by pipe index: commands out, replies in, data out, data in.</summary>
    Private ReadOnly pipeIds() As Byte = {&H1, &H81, &H2, &H82}
    Private board As Jm60Board
    Private opened As Boolean

    Public Function usb_open_device(ByVal guid As GUID_APP) As Boolean
        Dim firmware As String = Environment.GetEnvironmentVariable("JM60_FIRMWARE")
        If board Is Nothing OrElse board.Firmware <> firmware Then
            board = Jm60Board.Create(firmware)
            opened = False
        End If
        If board Is Nothing Then Return False
        Dim asked As String = String.Format("{0:X8}-{1:X4}-{2:X4}-{3:X2}{4:X2}-{5:X2}{6:X2}{7:X2}{8:X2}{9:X2}{10:X2}",
            guid.DataA, guid.DataB, guid.DataC, guid.Data0, guid.Data1, guid.Data2, guid.Data3, guid.Data4, guid.Data5, guid.Data6, guid.Data7)
        If asked <> board.Guid Then Return False
        opened = True
        Return True
    End Function

    Public Function usb_Free() As Boolean
        Dim wasOpen As Boolean = opened
        opened = False
        If wasOpen Then Jm60Board.Log("device freed")
        Return wasOpen
    End Function

    Public Function usb_QueryPipe(ByVal AlternateInterfaceNumber As Byte, ByVal PipeIndex As Byte, ByRef PipeInformation As WINUSB_PIPE_INFORMATION) As Boolean
        If Not opened OrElse PipeIndex > 3 Then Return False
        PipeInformation.PipeType = 2
        PipeInformation.PipeId = pipeIds(PipeIndex)
        PipeInformation.MaximumPacketSize = 64
        PipeInformation.Interval = 0
        Return True
    End Function

    Public Function usb_SetPipePolicy(ByVal PipeId As Byte, ByVal PolicyType As Integer, ByVal ValueLength As Integer, ByVal Value As Integer) As Boolean
        Return opened AndAlso Array.IndexOf(pipeIds, PipeId) >= 0
    End Function

    Public Function usb_QueryDeviceInformation(ByVal InformationType As Integer, ByRef BufferLength As Long, ByVal Buffer() As Byte) As Boolean
        If Not opened Then Return False
        ' Device speed 1: full speed.
        Buffer(0) = 1
        Return True
    End Function

    Public Function usb_WritePipe(ByVal PipeId As Byte, ByVal Buffer() As Byte, ByVal BufferLength As Integer, ByRef LengthTransferred As Integer) As Boolean
        LengthTransferred = 0
        If Not opened Then Return False
        Dim data(BufferLength - 1) As Byte
        Array.Copy(Buffer, data, BufferLength)
        If PipeId = pipeIds(0) Then
            board.Command(data)
        ElseIf PipeId = pipeIds(2) Then
            board.DataOut(data)
        Else
            Return False
        End If
        LengthTransferred = BufferLength
        Return True
    End Function

    Public Function usb_ReadPipe(ByVal PipeId As Byte, ByVal Buffer() As Byte, ByVal BufferLength As Integer, ByRef LengthTransferred As Integer) As Boolean
        LengthTransferred = 0
        If Not opened Then Return False
        Dim packet() As Byte = Nothing
        If PipeId = pipeIds(1) Then
            If board.Replies.Count > 0 Then packet = board.Replies.Dequeue()
        ElseIf PipeId = pipeIds(3) Then
            packet = board.DataIn()
        End If
        If packet Is Nothing Then Return False
        LengthTransferred = Math.Min(BufferLength, packet.Length)
        Array.Copy(packet, Buffer, LengthTransferred)
        Return True
    End Function

    Public Function usb_ControlTransfer(ByVal SetupPacket As WINUSB_SETUP_PACKET, ByVal Buffer() As Byte, ByVal BufferLength As Integer, ByRef LengthTransferred As Integer) As Boolean
        LengthTransferred = 0
        If Not opened Then Return False
        Dim moved As Integer = board.Control(SetupPacket, Buffer)
        If moved < 0 Then Return False
        LengthTransferred = moved
        Return True
    End Function
End Module

''' <summary>
''' The simulated board. The base class answers nothing; each firmware overrides what it handles.
''' </summary>
Friend Class Jm60Board
    Public Firmware As String
    Public Guid As String
    Public ReadOnly Replies As New Queue(Of Byte())

    Public Shared Function Create(ByVal firmware As String) As Jm60Board
        Dim board As Jm60Board
        Select Case firmware
            Case "bootloader"
                board = New BootloaderBoard() With {.Guid = "A77ED0AD-E04A-4963-95BB-25AACC4E6CCA"}
            Case "datalogger"
                board = New DataloggerBoard() With {.Guid = "57765DDE-8962-11EC-8314-0800200C9A66"}
            Case "bridges"
                board = New BridgesBoard() With {.Guid = "AD73092E-8F31-4C6E-872B-3E7F53CCF182"}
            Case Else
                Return Nothing
        End Select
        board.Firmware = firmware
        Return board
    End Function

    Public Shared Sub Log(ByVal line As String)
        Console.Error.WriteLine("JM60: " & line)
        Console.Error.Flush()
    End Sub

    ''' <summary>A write on the command pipe.</summary>
    Public Overridable Sub Command(ByVal data() As Byte)
    End Sub

    ''' <summary>A write on the data pipe.</summary>
    Public Overridable Sub DataOut(ByVal data() As Byte)
    End Sub

    ''' <summary>What a read on the data-in pipe gets now, or Nothing.</summary>
    Public Overridable Function DataIn() As Byte()
        Return Nothing
    End Function

    ''' <summary>A control transfer: the bytes moved, or -1 when the request is not handled.</summary>
    Public Overridable Function Control(ByVal setup As WINUSB_SETUP_PACKET, ByVal buffer() As Byte) As Integer
        Return -1
    End Function

    Protected Shared Function Hex4(ByVal value As Integer) As String
        Return value.ToString("X4")
    End Function
End Class

''' <summary>
''' Bootloader firmware: a 64 KiB flash, erased (FF) at start, driven by vendor control requests.
''' </summary>
Friend Class BootloaderBoard
    Inherits Jm60Board
    Private ReadOnly flash(65535) As Byte
    Private status As Byte = 1
    Private loggedStatus As Integer = -1
    Private checksumOn As Boolean
    Private sum As Integer

    Public Sub New()
        For i As Integer = 0 To flash.Length - 1
            flash(i) = &HFF
        Next
    End Sub

    Public Overrides Function Control(ByVal setup As WINUSB_SETUP_PACKET, ByVal buffer() As Byte) As Integer
        Dim deviceToHost As Boolean = (setup.RequestType And &H80) <> 0
        Select Case setup.Request
            Case &H82
                For a As Integer = setup.Index To setup.Value
                    flash(a) = &HFF
                Next
                status = 1
                Log("erase " & Hex4(setup.Index) & ".." & Hex4(setup.Value))
                Return 0
            Case &H81
                Array.Copy(buffer, 0, flash, setup.Value, setup.Length)
                status = 1
                Log("program " & setup.Length & " bytes at " & Hex4(setup.Value))
                Return setup.Length
            Case &H87
                status = 1
                For i As Integer = 0 To setup.Length - 1
                    If flash(setup.Value + i) <> buffer(i) Then status = 255
                    If checksumOn Then sum += flash(setup.Value + i)
                Next
                Log("compare " & setup.Length & " bytes at " & Hex4(setup.Value) & If(status = 1, ": equal", ": different"))
                Return setup.Length
            Case &H83
                If deviceToHost Then
                    buffer(0) = CByte((sum >> 8) And &HFF)
                    buffer(1) = CByte(sum And &HFF)
                    Log("checksum read " & Hex4(sum And &HFFFF))
                    Return 2
                End If
                checksumOn = (setup.Value = 1)
                If checksumOn Then sum = 0
                status = 1
                Log("checksum mode " & If(checksumOn, "on", "off"))
                Return 0
            Case &H8F
                buffer(0) = status
                If status <> loggedStatus Then Log("status " & status)
                loggedStatus = status
                Return 1
        End Select
        Return -1
    End Function
End Class

''' <summary>
''' Datalogger firmware: commands on pipe 0 answered by a 3-byte reply (byte 2 = 255 as ack), ADC
''' samples on pipe 3 while started.
''' </summary>
Friend Class DataloggerBoard
    Inherits Jm60Board
    ''' <summary>Sample rates of the rate index, as ComboBox2 lists them.</summary>
    Private Shared ReadOnly rates() As Double = {0.01, 0.02, 0.05, 0.1, 0.2, 0.5, 1, 2, 5, 10, 20, 50, 100, 200, 500, 1000}
    ''' <summary>Bytes 2..9 of the last config command.</summary>
    Private ReadOnly config(9) As Byte
    Private started As Boolean
    Private ReadOnly clock As New Diagnostics.Stopwatch()
    Private samplesSent As Long
    Private loggedButtons As Integer = -1

    Public Overrides Sub Command(ByVal data() As Byte)
        Dim reply() As Byte = {data(0), If(data.Length > 1, data(1), CByte(0)), 255}
        Select Case data(0)
            Case 2
                Select Case data(1)
                    Case 1
                        Array.Clear(config, 0, config.Length)
                        Array.Copy(data, 2, config, 2, Math.Min(8, data.Length - 2))
                        Log(String.Format("ADC config: channels 8-13 0x{0:X2}, channels 0-7 0x{1:X2}, precision {2} ({3} bits), rate index {4}, trigger mode {5}, delay/channel {6}, level switch {7}, level {8}",
                            config(2), config(3), config(4), Bits(), config(5), config(6), config(7), config(8), config(9)))
                    Case 3
                        started = True
                        samplesSent = 0
                        clock.Restart()
                        Log("ADC start")
                    Case 4
                        started = False
                        Log("ADC stop")
                    Case 2, 5
                        Log("ADC query " & data(1))
                    Case Else
                        Return
                End Select
            Case 6
                If data(1) = 0 Then
                    Log(String.Format("LEDs 0x{0:X2}", data(2)))
                Else
                    Dim buttons As Integer = 0
                    Integer.TryParse(Environment.GetEnvironmentVariable("JM60_BUTTONS"), buttons)
                    reply(2) = CByte(buttons And &HF)
                    If reply(2) <> loggedButtons Then Log("push buttons " & reply(2))
                    loggedButtons = reply(2)
                End If
            Case 7
                If data(1) = 0 Then
                    Log("buzzer start: frequency / 100 = " & (data(2) * 256 + data(3)) & ", PWM " & data(4))
                Else
                    Log("buzzer stop")
                End If
            Case Else
                Return
        End Select
        Replies.Enqueue(reply)
    End Sub

    Private Function Bits() As Integer
        Return 8 + 2 * Math.Min(CInt(config(4)), 2)
    End Function

    ''' <summary>
    ''' One sample when one is due at the configured rate, in a 32-byte packet: two bytes, high
    ''' first, per enabled channel in ascending order, each channel a sine of its own period.
    ''' </summary>
    Public Overrides Function DataIn() As Byte()
        If Not started Then Return Nothing
        If clock.Elapsed.TotalSeconds * rates(Math.Min(CInt(config(5)), 15)) < samplesSent Then Return Nothing
        Dim packet(31) As Byte
        Dim fullScale As Integer = (1 << Bits()) - 1
        Dim enabled As Integer = config(3) Or (CInt(config(2)) << 8)
        Dim k As Integer = 0
        For channel As Integer = 0 To 13
            If (enabled And (1 << channel)) <> 0 Then
                Dim value As Integer = CInt(fullScale / 2 * (1 + Math.Sin(2 * Math.PI * samplesSent / (40 + 10 * channel) + channel)))
                packet(k) = CByte(value >> 8)
                packet(k + 1) = CByte(value And &HFF)
                k += 2
            End If
        Next
        samplesSent += 1
        Return packet
    End Function
End Class

''' <summary>
''' Bridges firmware: SCI (5), SPI (3) and I2C (4) settings on pipe 0, answered by 16 bytes with
''' byte 2 = &amp;HFF. Data written on pipe 2 comes back on pipe 3 as a 32-byte frame, as if the bus
''' were wired back to itself; an I2C read set-up (6) is answered the same way.
''' </summary>
Friend Class BridgesBoard
    Inherits Jm60Board
    Private ReadOnly frames As New Queue(Of Byte())

    Public Overrides Sub Command(ByVal data() As Byte)
        Dim bus As String
        Select Case data(0)
            Case 5 : bus = "SCI"
            Case 3 : bus = "SPI"
            Case 4 : bus = "I2C"
            Case Else : Return
        End Select
        Dim values As New List(Of String)
        For i As Integer = 2 To data.Length - 1
            values.Add(data(i).ToString())
        Next
        If data(0) = 5 AndAlso data(1) = 1 Then values = New List(Of String) From {(data(2) * 256 + data(3)).ToString()}
        Log(bus & " setting " & data(1) & ": " & String.Join(", ", values))
        Dim reply(15) As Byte
        reply(0) = data(0)
        reply(1) = data(1)
        reply(2) = &HFF
        Replies.Enqueue(reply)
    End Sub

    Public Overrides Sub DataOut(ByVal data() As Byte)
        Dim frame(31) As Byte
        If data(0) = 6 Then
            frame(0) = 6
            frame(1) = data(1)
            frame(2) = &HFF
            Log("I2C read set-up: address 0x" & data(1).ToString("X2") & ", " & data(2) & " bytes")
        Else
            Array.Copy(data, frame, Math.Min(32, data.Length))
        End If
        frames.Enqueue(frame)
    End Sub

    Public Overrides Function DataIn() As Byte()
        If frames.Count = 0 Then Return Nothing
        Return frames.Dequeue()
    End Function
End Class
