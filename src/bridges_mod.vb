''' <summary>
''' Bridges the GUI and the board by turning each SCI, SPI and I2C setting or data transfer into
''' WinUSB pipe traffic through the fnWinusb_* helpers. Each setting function writes a short command
''' frame to pipe 0: byte 0 picks the peripheral (3 SPI, 4 I2C, 5 SCI), byte 1 picks the setting and
''' the rest carry the values. It then polls pipe 1 for a 16-byte reply and reports success only
''' when reply byte 2 is &amp;HFF. Data functions use pipe 2 for sending and pipe 3 for reading. All
''' functions share the module-level buffers and the bWrite_Good and bRead_Good flags, so calls must
''' not overlap and each reply must be read from the shared buffer before the next call overwrites
''' it.
''' </summary>
Module bridges_mod
    'This module work as bridge between JM60GUIs, winusb and board via USB


#Region "SCI"


    Public Function fnSciSendData(ByVal buffer() As Byte, ByVal lenenviar As Byte) As Boolean

        ' The caller's buffer goes straight out on pipe 2 with no command header; since lenenviar
        ' is a Byte, at most 255 bytes can be sent per call.
        bWrite_Good = fnWinusb_Write_Pipe2(buffer, lenenviar)

        fnSciSendData = False
        If bWrite_Good = True Then fnSciSendData = True

    End Function

    ''' <summary>
    ''' Received bytes are left in the shared baWinusb_buffer_in32 rather than returned, so the
    ''' caller reads them from there after a True result.
    ''' </summary>
    Public Function fnSciRead(ByVal lenght As Integer) As Boolean

        Dim contador As Integer
        bRead_Good = False
        contador = 0
        ' Tries the read up to 20 times with no delay between tries, stopping at the first
        ' success; after 20 failures the function returns False and the buffer contents should not
        ' be relied on.
        Do Until ((bRead_Good = True) Or (contador = 20))
            bRead_Good = fnWinusb_Read_Pipe3(baWinusb_buffer_in32, lenght)
            contador = contador + 1
        Loop

        fnSciRead = False
        If bRead_Good = True Then fnSciRead = True

    End Function


    Function fnSciBaudRate(ByVal value As UInt32) As Boolean

        Dim contador As Integer

        ' Frame: 5 selects SCI, 1 selects the baud-rate setting.
        baWinusb_buffer_out(0) = 5
        baWinusb_buffer_out(1) = 1
        ' Splits the rate into high and low bytes, for example 9600 gives Int(37.5) = 37 here and
        ' 9600 Mod 256 = 128 next; a value of 65536 or more cannot fit the high byte and raises an
        ' overflow on assignment.
        baWinusb_buffer_out(2) = Int(value / 256)
        baWinusb_buffer_out(3) = value Mod 256

        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 4)

        ' Cleared before polling so a success left over from an earlier call cannot end the loop
        ' early.
        bRead_Good = False

        contador = 0
        Do Until ((bRead_Good = True) Or (contador = 20))
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 16)
            contador = contador + 1
        Loop

        fnSciBaudRate = False
        ' Reply byte 2 equal to &HFF is taken as the board's acknowledgement; a reply that arrives
        ' with any other value there still yields False.
        If ((bRead_Good = True) And (baWinusb_buffer_in(2) = &HFF)) Then fnSciBaudRate = True

    End Function

    Function fnSciParity(ByVal value As Byte) As Boolean

        Dim contador As Integer

        baWinusb_buffer_out(0) = 5
        ' Subcommand 2 carries the parity choice as a single byte in frame byte 2, so the frame is
        ' 3 bytes long.
        baWinusb_buffer_out(1) = 2
        baWinusb_buffer_out(2) = value

        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 3)

        bRead_Good = False

        contador = 0
        Do Until ((bRead_Good = True) Or (contador = 20))
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 16)
            contador = contador + 1
        Loop

        fnSciParity = False
        If ((bRead_Good = True) And (baWinusb_buffer_in(2) = &HFF)) Then fnSciParity = True

    End Function


#End Region

#Region "SPI"

    Function fnSpiBaudRate(ByVal iSppr As UInt32, ByVal iSpr As UInt32) As Boolean

        Dim contador As Integer

        ' Frame: 3 selects SPI, 1 selects the baud-rate setting, followed by the two divider
        ' values.
        baWinusb_buffer_out(0) = 3
        baWinusb_buffer_out(1) = 1
        ' Each divider is stored in one byte, so iSppr and iSpr must be within 0 to 255 or the
        ' assignment overflows.
        baWinusb_buffer_out(2) = iSppr
        baWinusb_buffer_out(3) = iSpr
        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 4)

        bRead_Good = False

        contador = 0
        Do Until ((bRead_Good = True) Or (contador = 20))
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 16)
            contador = contador + 1
        Loop

        fnSpiBaudRate = False
        If ((bRead_Good = True) And (baWinusb_buffer_in(2) = &HFF)) Then fnSpiBaudRate = True

    End Function

    Function fnSpiBits(ByVal value As Byte) As Boolean

        Dim contador As Integer

        baWinusb_buffer_out(0) = 3
        ' Subcommands 2 through 7 in this region each send one value byte in the same 3-byte frame
        ' and read the reply the same way.
        baWinusb_buffer_out(1) = 2
        baWinusb_buffer_out(2) = value
        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 3)

        bRead_Good = False

        contador = 0
        Do Until ((bRead_Good = True) Or (contador = 20))
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 16)
            contador = contador + 1
        Loop

        fnSpiBits = False
        If ((bRead_Good = True) And (baWinusb_buffer_in(2) = &HFF)) Then fnSpiBits = True

    End Function

    Function fnSpiMasterSlave(ByVal value As Byte) As Boolean

        Dim contador As Integer

        baWinusb_buffer_out(0) = 3
        baWinusb_buffer_out(1) = 3
        baWinusb_buffer_out(2) = value
        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 3)

        bRead_Good = False

        contador = 0
        Do Until ((bRead_Good = True) Or (contador = 20))
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 16)
            contador = contador + 1
        Loop

        fnSpiMasterSlave = False
        If ((bRead_Good = True) And (baWinusb_buffer_in(2) = &HFF)) Then fnSpiMasterSlave = True

    End Function

    Function fnSpiDuplexMode(ByVal value As Byte) As Boolean

        Dim contador As Integer

        baWinusb_buffer_out(0) = 3
        baWinusb_buffer_out(1) = 4
        baWinusb_buffer_out(2) = value
        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 3)

        bRead_Good = False

        contador = 0
        Do Until ((bRead_Good = True) Or (contador = 20))
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 16)
            contador = contador + 1
        Loop

        fnSpiDuplexMode = False
        If ((bRead_Good = True) And (baWinusb_buffer_in(2) = &HFF)) Then fnSpiDuplexMode = True

    End Function

    Function fnSpiClockPhase(ByVal value As Byte) As Boolean

        Dim contador As Integer

        baWinusb_buffer_out(0) = 3
        ' Subcommand 5, clock phase.
        baWinusb_buffer_out(1) = 5
        baWinusb_buffer_out(2) = value

        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 3)
        bRead_Good = False

        contador = 0
        Do Until ((bRead_Good = True) Or (contador = 20))
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 16)
            contador = contador + 1
        Loop

        fnSpiClockPhase = False
        If ((bRead_Good = True) And (baWinusb_buffer_in(2) = &HFF)) Then fnSpiClockPhase = True

    End Function

    Function fnSpiClockPolarity(ByVal value As Byte) As Boolean

        Dim contador As Integer

        baWinusb_buffer_out(0) = 3
        baWinusb_buffer_out(1) = 6
        baWinusb_buffer_out(2) = value
        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 3)

        bRead_Good = False

        contador = 0
        Do Until ((bRead_Good = True) Or (contador = 20))
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 16)
            contador = contador + 1
        Loop

        fnSpiClockPolarity = False
        If ((bRead_Good = True) And (baWinusb_buffer_in(2) = &HFF)) Then fnSpiClockPolarity = True

    End Function

    Function fnSpiShifterDirection(ByVal value As Byte) As Boolean

        Dim contador As Integer

        baWinusb_buffer_out(0) = 3
        baWinusb_buffer_out(1) = 7
        baWinusb_buffer_out(2) = value
        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 3)

        bRead_Good = False

        contador = 0
        Do Until ((bRead_Good = True) Or (contador = 20))
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 16)
            contador = contador + 1
        Loop

        fnSpiShifterDirection = False
        If ((bRead_Good = True) And (baWinusb_buffer_in(2) = &HFF)) Then fnSpiShifterDirection = True

    End Function

    ''' <summary>
    ''' Same path as fnSciSendData: raw bytes on pipe 2, so which peripheral receives them is
    ''' decided by the board's current setup, not by this call.
    ''' </summary>
    Public Function fnSpiSendData(ByVal buffer() As Byte, ByVal lenenviar As Byte) As Boolean

        bWrite_Good = fnWinusb_Write_Pipe2(buffer, lenenviar)

        fnSpiSendData = False
        If bWrite_Good = True Then fnSpiSendData = True

    End Function

    Public Function fnSpiRead(ByVal lenght As Integer) As Boolean

        Dim contador As Integer
        bRead_Good = False
        contador = 0
        Do Until ((bRead_Good = True) Or (contador = 20))
            ' Same 20-try poll of pipe 3 as fnSciRead, filling baWinusb_buffer_in32.
            bRead_Good = fnWinusb_Read_Pipe3(baWinusb_buffer_in32, lenght)
            contador = contador + 1
        Loop

        fnSpiRead = False
        If bRead_Good = True Then fnSpiRead = True

    End Function
#End Region

#Region "I2C"

    Function fnI2cBaudRate(ByVal Mult As UInt32, ByVal ICR As UInt32) As Boolean

        Dim contador As Integer

        ' Frame: 4 selects I2C, 1 selects the baud-rate setting; Mult and ICR each must fit a
        ' byte.
        baWinusb_buffer_out(0) = 4
        baWinusb_buffer_out(1) = 1
        baWinusb_buffer_out(2) = Mult
        baWinusb_buffer_out(3) = ICR
        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 4)

        bRead_Good = False

        contador = 0
        Do Until ((bRead_Good = True) Or (contador = 20))
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 16)
            contador = contador + 1
        Loop

        fnI2cBaudRate = False
        If ((bRead_Good = True) And (baWinusb_buffer_in(2) = &HFF)) Then fnI2cBaudRate = True

    End Function

    ''' <summary>
    ''' Unlike the other setting calls, this one uses the data pipes: a 3-byte frame with code 6
    ''' goes out on pipe 2 and the reply comes back on pipe 3.
    ''' </summary>
    Function fnI2CReadConfig(ByVal Adress As UInt32, ByVal DataToRead As UInt32)

        Dim contador As Integer

        baWinusb_buffer_out(0) = 6
        baWinusb_buffer_out(1) = Adress
        baWinusb_buffer_out(2) = DataToRead
        bWrite_Good = fnWinusb_Write_Pipe2(baWinusb_buffer_out, 3)

        bRead_Good = False

        contador = 0
        Do Until ((bRead_Good = True) Or (contador = 20))
            ' The reply is read into the 32-byte data buffer, and its byte 2 is checked for &HFF
            ' below.
            bRead_Good = fnWinusb_Read_Pipe3(baWinusb_buffer_in32, 32)
            contador = contador + 1
        Loop

        fnI2CReadConfig = False
        If ((bRead_Good = True) And (baWinusb_buffer_in32(2) = &HFF)) Then fnI2CReadConfig = True

    End Function

    Function fnI2cMasterSlave(ByVal value As Byte) As Boolean

        Dim contador As Integer

        baWinusb_buffer_out(0) = 4
        baWinusb_buffer_out(1) = 2
        baWinusb_buffer_out(2) = value
        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 3)

        bRead_Good = False

        contador = 0
        Do Until ((bRead_Good = True) Or (contador = 20))
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 16)
            contador = contador + 1
        Loop

        fnI2cMasterSlave = False
        If ((bRead_Good = True) And (baWinusb_buffer_in(2) = &HFF)) Then fnI2cMasterSlave = True
    End Function

    Function fnI2cSlaveAddress(ByVal bitmode As Byte, ByVal address As UInt32) As Boolean

        Dim contador As Integer

        baWinusb_buffer_out(0) = 4
        baWinusb_buffer_out(1) = 3
        baWinusb_buffer_out(2) = bitmode
        ' Splits the address into 7-bit pieces, for example 421 (&H1A5) gives 421 And 127 = 37
        ' here and (421 - 37) / 128 = 3 in byte 4; the division is exact because the low bits were
        ' removed first.
        baWinusb_buffer_out(3) = address And &H7F
        baWinusb_buffer_out(4) = (address - baWinusb_buffer_out(3)) / 128
        ' Five bytes go out: group, subcommand, bitmode, low 7 bits, upper bits.
        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 5)

        bRead_Good = False

        contador = 0
        Do Until ((bRead_Good = True) Or (contador = 20))
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 16)
            contador = contador + 1
        Loop

        fnI2cSlaveAddress = False
        If ((bRead_Good = True) And (baWinusb_buffer_in(2) = &HFF)) Then fnI2cSlaveAddress = True

    End Function

    Public Function fnI2cSendData(ByVal buffer() As Byte, ByVal lenenviar As Byte) As Boolean

        ' Raw data on pipe 2, identical to the SCI and SPI send paths.
        bWrite_Good = fnWinusb_Write_Pipe2(buffer, lenenviar)

        fnI2cSendData = False
        If bWrite_Good = True Then fnI2cSendData = True

    End Function

    Public Function fnI2cRead(ByVal lenght As Integer) As Boolean

        Dim contador As Integer
        bRead_Good = False
        contador = 0
        ' Polls pipe 3 up to 20 times; on True the received bytes are in baWinusb_buffer_in32.
        Do Until ((bRead_Good = True) Or (contador = 20))
            bRead_Good = fnWinusb_Read_Pipe3(baWinusb_buffer_in32, lenght)
            contador = contador + 1
        Loop

        fnI2cRead = False
        If bRead_Good = True Then fnI2cRead = True

    End Function

#End Region

#Region "CAN"


#End Region


End Module
