''' <summary>
''' Wraps WinUSB access through the usb_* helpers: one of three open functions finds a device by its
''' interface GUID, reads the pipe details of alternate setting 0 into the shared endpoint
''' structures, and sets transfer timeouts. The pipe read and write functions and the control
''' transfer functions then use those structures and the public byte buffers, so an open must
''' succeed before any transfer. Pipe success is judged by comparing the byte count the helper
''' reports with the count requested. When bDebugMode is set, almost every function returns True
''' without touching the device; the control transfer functions first check bJM60_Working.
''' </summary>
Module functions_winusb
    Public bPlotRightToLeft As Boolean = False
    Public bWindowsBussy As Boolean = False
    Public bootloader_working As Boolean = False
    Public datalogger_working As Boolean = False
    Public bridge_working As Boolean = False
    Public bDebugMode As Boolean = False

    ''' <summary>
    ''' Shared transfer buffers: (15) gives 16 bytes (indices 0 to 15) and (31) gives 32 bytes,
    ''' matching fixed 16- and 32-byte packets.
    ''' </summary>
    Public baWinusb_buffer_out(15) As Byte
    Public baWinusb_buffer_out32(31) As Byte
    Public bgADC_started As Boolean = False

    ''' <summary>
    ''' Trims the value, writes the trimmed value back to the caller through ByRef, and left-pads
    ''' one-character results with "0". For example " 7 " becomes "07" and "A" becomes "0A", while
    ''' "1F" and "" come back unchanged.
    ''' </summary>
    Function fnHexa(ByRef valor As Object) As String
        valor = Trim(valor)
        Dim texto As String = valor
        If Len(valor) = 1 Then texto = "0" & valor
        Return texto
    End Function
    ''' <summary>
    ''' Counter that fnWinusb_Read_Pipe3 resets to zero before each of its reads.
    ''' </summary>
    Public icuentams As Integer
    Public baWinusb_buffer_in(15) As Byte
    Public baWinusb_buffer_in32(31) As Byte

    ''' <summary>
    ''' Gates both control transfer functions. fnWinusb_OpenConfig_DeviceB clears it, and nothing in
    ''' this module sets it True.
    ''' </summary>
    Public bJM60_Working As Boolean
    Public bWrite_Good As Boolean
    Public bRead_Good As Boolean
    Public sWinusb As USB_INTERFACE_DESCRIPTOR
    ''' <summary>
    ''' Filled by fnWinusb_QueryPipe for pipe indices 0 to 3. Every read and write takes its PipeId
    ''' from these structures.
    ''' </summary>
    Public sWinusb_ep0 As WINUSB_PIPE_INFORMATION
    Public sWinusb_ep1 As WINUSB_PIPE_INFORMATION
    Public sWinusb_ep2 As WINUSB_PIPE_INFORMATION
    Public sWinusb_ep3 As WINUSB_PIPE_INFORMATION
    Public conectado As Boolean

    ''' <summary>
    ''' Opens the device whose interface GUID is built below, then queries four pipes and sets their
    ''' timeouts.
    ''' </summary>
    Function fnWinusb_OpenConfig_DeviceL() As Boolean
        If bDebugMode Then Return True
        Dim b_retorno As Boolean
        Dim b_opened As Boolean = False
        Dim guid As GUID_APP
        ' The GUID is assembled field by field, and usb_open_device uses it to locate the device
        ' interface.
        guid.DataA = &HAD73092E
        guid.DataB = &H8F31
        guid.DataC = &H4C6E
        guid.Data0 = &H87
        guid.Data1 = &H2B
        guid.Data2 = &H3E
        guid.Data3 = &H7F
        guid.Data4 = &H53
        guid.Data5 = &HCC
        guid.Data6 = &HF1
        guid.Data7 = &H82

        ' Any runtime error from here on jumps to salida with b_opened still False.
        On Error GoTo salida
        ' se abre el dispositivo mediante su GUID
        b_retorno = usb_open_device(guid)

        If b_retorno Then
            b_retorno = fnWinusb_QueryPipe(0, 0, sWinusb_ep0)
            b_retorno = fnWinusb_QueryPipe(0, 1, sWinusb_ep1)
            b_retorno = fnWinusb_QueryPipe(0, 2, sWinusb_ep2)
            b_retorno = fnWinusb_QueryPipe(0, 3, sWinusb_ep3)
            ' The policy value is 4 bytes long. Pipe 0 gets 1000 and pipes 1 to 3 get 10; WinUSB
            ' counts this timeout in milliseconds, so transfers on pipes 1 to 3 give up almost at
            ' once when nothing arrives.
            b_retorno = usb_SetPipePolicy(sWinusb_ep0.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, 4, 1000)
            b_retorno = usb_SetPipePolicy(sWinusb_ep1.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, 4, 10)
            b_retorno = usb_SetPipePolicy(sWinusb_ep2.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, 4, 10)
            b_retorno = usb_SetPipePolicy(sWinusb_ep3.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, 4, 10)
            ' Only the open result decides the return value. Each query and policy result is
            ' stored in b_retorno and replaced by the next call without being tested.
            b_opened = True
        End If


' Reached both after normal flow and after an error. On Error GoTo 0 turns off the jump before the
' function returns.
salida:
        On Error GoTo 0
        Return b_opened
    End Function
    ''' <summary>
    ''' Follows the same steps as fnWinusb_OpenConfig_DeviceL with a different GUID, so a change to
    ''' one sequence usually belongs in both.
    ''' </summary>
    Function fnWinusb_OpenConfig_DeviceD() As Boolean
        If bDebugMode Then Return True
        Dim b_retorno As Boolean
        Dim b_opened As Boolean = False
        Dim guid As GUID_APP
        guid.DataA = &H57765DDE
        guid.DataB = &H8962
        guid.DataC = &H11EC
        guid.Data0 = &H83
        guid.Data1 = &H14
        guid.Data2 = &H8
        guid.Data3 = &H0
        guid.Data4 = &H20
        guid.Data5 = &HC
        guid.Data6 = &H9A
        guid.Data7 = &H66


        On Error GoTo salida
        ' se abre el dispositivo mediante su GUID
        b_retorno = usb_open_device(guid)

        If b_retorno Then
            b_retorno = fnWinusb_QueryPipe(0, 0, sWinusb_ep0)
            b_retorno = fnWinusb_QueryPipe(0, 1, sWinusb_ep1)
            b_retorno = fnWinusb_QueryPipe(0, 2, sWinusb_ep2)
            b_retorno = fnWinusb_QueryPipe(0, 3, sWinusb_ep3)
            b_retorno = usb_SetPipePolicy(sWinusb_ep0.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, 4, 1000)
            b_retorno = usb_SetPipePolicy(sWinusb_ep1.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, 4, 10)
            b_retorno = usb_SetPipePolicy(sWinusb_ep2.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, 4, 10)
            b_retorno = usb_SetPipePolicy(sWinusb_ep3.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, 4, 10)
            b_opened = True
        End If


salida:
        On Error GoTo 0
        Return b_opened
    End Function
    ''' <summary>
    ''' Clears bJM60_Working before opening the device. Unlike the other two open functions, it sets
    ''' a timeout only on pipe 0, so pipes 1 to 3 keep their existing policy.
    ''' </summary>
    Function fnWinusb_OpenConfig_DeviceB() As Boolean
        If bDebugMode Then Return True
        Dim b_retorno As Boolean
        Dim b_opened As Boolean = False
        bJM60_Working = False
        Dim guid As GUID_APP
        guid.DataA = &HA77ED0AD
        guid.DataB = &HE04A
        guid.DataC = &H4963
        guid.Data0 = &H95
        guid.Data1 = &HBB
        guid.Data2 = &H25
        guid.Data3 = &HAA
        guid.Data4 = &HCC
        guid.Data5 = &H4E
        guid.Data6 = &H6C
        guid.Data7 = &HCA


        On Error GoTo salida
        ' se abre el dispositivo mediante su GUID
        b_retorno = usb_open_device(guid)

        If b_retorno Then
            b_retorno = fnWinusb_QueryPipe(0, 0, sWinusb_ep0)
            b_retorno = fnWinusb_QueryPipe(0, 1, sWinusb_ep1)
            b_retorno = fnWinusb_QueryPipe(0, 2, sWinusb_ep2)
            b_retorno = fnWinusb_QueryPipe(0, 3, sWinusb_ep3)
            b_retorno = usb_SetPipePolicy(sWinusb_ep0.PipeId, ePipePolicy.PIPE_TRANSFER_TIMEOUT, 4, 1000)
            b_opened = True
        End If


salida:
        On Error GoTo 0
        Return b_opened
    End Function
    ''' <summary>
    ''' Passes the request straight to usb_QueryPipe, apart from the debug short-circuit.
    ''' </summary>
    Function fnWinusb_QueryPipe(ByVal AlternateInterfaceNumber As Byte, ByVal PipeIndex As Byte, ByRef PipeInformation As WINUSB_PIPE_INFORMATION) As Boolean
        If bDebugMode Then Return True
        Return usb_QueryPipe(AlternateInterfaceNumber, PipeIndex, PipeInformation)
    End Function
    ''' <summary>
    ''' Success means the helper reports exactly BufferLength bytes sent, and the helper's own
    ''' return value is not consulted. For example, with BufferLength 16, a report of 16 returns
    ''' True and a report of 12 returns False. bWrite_Good is cleared on each call.
    ''' </summary>
    Function fnWinusb_Write_Pipe0(ByVal Buffer() As Byte, ByVal BufferLength As Integer) As Boolean
        Dim iActual As Integer
        Dim bReturn As Boolean
        If bDebugMode Then Return True
        bWrite_Good = False
        bReturn = usb_WritePipe(sWinusb_ep0.PipeId, Buffer, BufferLength, iActual)
        If iActual = BufferLength Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Same count rule as fnWinusb_Write_Pipe0, but on pipe 1 through sWinusb_ep1.
    ''' </summary>
    Function fnWinusb_Write_Pipe1(ByVal Buffer() As Byte, ByVal BufferLength As Integer) As Boolean
        Dim iActual As Integer
        Dim bReturn As Boolean
        If bDebugMode Then Return True
        bWrite_Good = False
        bReturn = usb_WritePipe(sWinusb_ep1.PipeId, Buffer, BufferLength, iActual)
        If iActual = BufferLength Then Return True
        Return False
    End Function
    Function fnWinusb_Write_Pipe2(ByVal Buffer() As Byte, ByVal BufferLength As Integer) As Boolean
        Dim iActual As Integer
        Dim bReturn As Boolean
        If bDebugMode Then Return True
        bWrite_Good = False
        bReturn = usb_WritePipe(sWinusb_ep2.PipeId, Buffer, BufferLength, iActual)
        If iActual = BufferLength Then Return True
        Return False
    End Function
    Function fnWinusb_Write_Pipe3(ByVal Buffer() As Byte, ByVal BufferLength As Integer) As Boolean
        Dim iActual As Integer
        Dim bReturn As Boolean
        If bDebugMode Then Return True
        bWrite_Good = False
        bReturn = usb_WritePipe(sWinusb_ep3.PipeId, Buffer, BufferLength, iActual)
        If iActual = BufferLength Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Fills the caller's array through ByRef and returns True only when the reported count equals
    ''' BufferLenght. A short read or a timeout on the pipe returns False.
    ''' </summary>
    Function fnWinusb_Read_Pipe0(ByRef buffer_in() As Byte, ByVal BufferLenght As Integer) As Boolean
        Dim iActualSent As Integer
        Dim bReturn As Boolean
        If bDebugMode Then Return True
        bRead_Good = False
        bReturn = usb_ReadPipe(sWinusb_ep0.PipeId, buffer_in, BufferLenght, iActualSent)
        If iActualSent = BufferLenght Then Return True
        Return False
    End Function
    Function fnWinusb_Read_Pipe1(ByRef buffer_in() As Byte, ByVal BufferLenght As Integer) As Boolean
        Dim iActualSent As Integer
        Dim bReturn As Boolean
        If bDebugMode Then Return True
        bRead_Good = False
        bReturn = usb_ReadPipe(sWinusb_ep1.PipeId, buffer_in, BufferLenght, iActualSent)
        If iActualSent = BufferLenght Then Return True
        Return False
    End Function
    Function fnWinusb_Read_Pipe2(ByRef buffer_in() As Byte, ByVal BufferLenght As Integer) As Boolean
        Dim iActualSent As Integer
        Dim bReturn As Boolean
        If bDebugMode Then Return True
        bRead_Good = False
        bReturn = usb_ReadPipe(sWinusb_ep2.PipeId, buffer_in, BufferLenght, iActualSent)
        If iActualSent = BufferLenght Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Resets icuentams before reading. Whatever bReturn holds beforehand is replaced by the read
    ''' result, and the outcome depends only on the byte count.
    ''' </summary>
    Function fnWinusb_Read_Pipe3(ByRef buffer_in() As Byte, ByVal BufferLenght As Integer) As Boolean
        Dim iActualSent As Integer
        Dim bReturn As Boolean
        If bDebugMode Then Return True
        If Not bgADC_started Then bReturn = True
        bRead_Good = False
        icuentams = 0
        bReturn = usb_ReadPipe(sWinusb_ep3.PipeId, buffer_in, BufferLenght, iActualSent)
        If iActualSent = BufferLenght Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Treats a successful device-information query as proof that the device still responds.
    ''' Information type 1 is WinUSB's device speed query, and StatusBuffer holds 4 bytes for the
    ''' answer.
    ''' </summary>
    Function fnWinusbAlive() As Boolean
        Dim Exito As Boolean = False
        If bDebugMode Then Return True
        Dim StatusBuffer() As Byte
        Dim DeviceSpeed As Long = 1
        ReDim StatusBuffer(3)
        Exito = usb_QueryDeviceInformation(1, DeviceSpeed, StatusBuffer)
        Return Exito
    End Function
    ''' <summary>
    ''' bJM60_Working is tested before bDebugMode, so while that flag is False this function returns
    ''' False even in debug mode.
    ''' </summary>
    Function fnWinusb_ControlOut(ByVal comando As Byte, ByVal valor As UInt16, ByVal indice As UInt16, ByVal longitud As UInt16, ByVal datos() As Byte) As Boolean
        Dim setupArgs As WINUSB_SETUP_PACKET
        Dim Transferred As Integer
        Dim bResultado As Boolean
        If Not bJM60_Working Then Return False
        If bDebugMode Then Return True

        ' 64 is 0x40 in bmRequestType: host-to-device, vendor request, device recipient.
        setupArgs.RequestType = 64
        setupArgs.Request = comando
        setupArgs.Index = indice
        setupArgs.Length = longitud
        setupArgs.Value = valor
        bResultado = usb_ControlTransfer(setupArgs, datos, longitud, Transferred)
        ' Both conditions must hold: the helper must succeed and the transferred count must equal
        ' the requested length.
        If longitud = Transferred And bResultado Then Return True
        Return False
    End Function
    ''' <summary>
    ''' The parameter order here is indice before valor, the reverse of fnWinusb_ControlOut. Because
    ''' the parameters are Bytes, index, value and length are each limited to 255 before they are
    ''' widened into the setup packet.
    ''' </summary>
    Function fnWinusb_ControlIn(ByVal comando As Byte, ByVal indice As Byte, ByVal valor As Byte, ByVal longitud As Byte, ByRef datos() As Byte) As Boolean
        Dim setupArgs As WINUSB_SETUP_PACKET
        Dim Transferred As Integer
        Dim bResultado As Boolean

        If Not bJM60_Working Then Return False
        If bDebugMode Then Return True

        ' 192 is 0xC0 in bmRequestType: device-to-host, vendor request, device recipient, and the
        ' reply is returned in datos.
        setupArgs.RequestType = 192
        setupArgs.Request = comando
        setupArgs.Index = indice
        setupArgs.Length = longitud
        setupArgs.Value = valor

        bResultado = usb_ControlTransfer(setupArgs, datos, longitud, Transferred)
        If longitud = Transferred And bResultado Then Return True
        Return False
    End Function
End Module
