Option Explicit On 
Imports System.Runtime.InteropServices
Module industrial_mod

    Public bRetVal1 As Boolean = False


    Public entra As Boolean 'entrar a validar

    'funciones turball
    Public bSetBuzzer As Boolean
    Public bSetBuzzerStop As Boolean
    Public bSetBuzzerStart As Boolean
    Public aByte(9) As Byte
    Public elindice As Integer

#Region "Cargas WinUsb"
    Public Function fnSetLeds(ByVal value As Byte) As Boolean

        baWinusb_buffer_out(0) = &H6
        baWinusb_buffer_out(1) = &H0
        baWinusb_buffer_out(2) = value

        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 3)

        bRead_Good = False
        Dim iRetries As Integer = 0
        'with some devices, you need to poll the device for response (from firmware)
        Do Until bRead_Good Or (iRetries = 20)
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 3)
            iRetries += 1
        Loop
        ' Datos leídos en baWinusb_buffer_in(2)
        ' The board acknowledges with 255 in the third byte.
        If bRead_Good And baWinusb_buffer_in(2) = 255 Then
            fnSetLeds = True
        End If

    End Function
    Public Function fnReadPB() As Integer

        ' -1 marks no response, since a button byte is always 0 to 255.
        fnReadPB = -1

        baWinusb_buffer_out(0) = &H6
        baWinusb_buffer_out(1) = &H1
        baWinusb_buffer_out(2) = &H0

        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 3)

        bRead_Good = False
        Dim iRetries As Integer = 0
        'with some devices, you need to poll the device for response (from firmware)
        Do Until bRead_Good Or (iRetries = 20)
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 3)
            iRetries += 1
        Loop
        ' Datos leídos en baWinusb_buffer_in(2)
        If bRead_Good Then
            fnReadPB = baWinusb_buffer_in(2)
        End If


    End Function

    Public Function fnADC_Read(ByVal lenght) As Boolean
        bRead_Good = False
        Dim iRetries As Integer = 0
        'with some devices, you need to poll the device for response (from firmware)
        Do Until bRead_Good Or (iRetries = 20) Or bgADC_started = False
            ' Read size grows with the count, for example 10 gives 24 bytes.
            bRead_Good = fnWinusb_Read_Pipe3(baWinusb_buffer_in32, lenght * 2 + 4)
            iRetries += 1
        Loop
        ' Datos leídos en baWinusb_buffer_in32
        If bRead_Good Then
            fnADC_Read = True
        End If
    End Function


    Public Function fnADC(ByVal value As Byte) As Boolean

        baWinusb_buffer_out(0) = &H2
        ' The board numbers this field one higher than the caller. Passing 255 overflows the byte
        ' and throws.
        value += 1
        baWinusb_buffer_out(1) = value

        ' Only a caller value of 0 sends the settings in aByte(1) to aByte(8). aByte(0) and
        ' aByte(9) are never sent.
        If value = 1 Then
            baWinusb_buffer_out(2) = aByte(1)
            baWinusb_buffer_out(3) = aByte(2)
            baWinusb_buffer_out(4) = aByte(3)
            baWinusb_buffer_out(5) = aByte(4)
            baWinusb_buffer_out(6) = aByte(5)
            baWinusb_buffer_out(7) = aByte(6)
            baWinusb_buffer_out(8) = aByte(7)
            baWinusb_buffer_out(9) = aByte(8)
        End If


        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, 10)

        bRead_Good = False
        Dim iRetries As Integer = 0
        'with some devices, you need to poll the device for response (from firmware)
        Do Until bRead_Good Or (iRetries = 20)
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 3)
            iRetries += 1
        Loop
        ' Datos leídos en baWinusb_buffer_in(2)
        If bRead_Good And baWinusb_buffer_in(2) = 255 Then
            fnADC = True
        End If

    End Function
    Public Function fnBuzzerConfig(ByVal iFreq As Integer, ByVal bPWM As Byte) As Boolean
        Dim returnRead As Byte = 5

        baWinusb_buffer_out(0) = &H7
        baWinusb_buffer_out(1) = &H0
        ' Zero frequency with zero duty selects sub-command 1 and sends only the first two bytes,
        ' so this call stops the buzzer instead of configuring it.
        If iFreq = 0 And bPWM = 0 Then
            baWinusb_buffer_out(1) = &H1
            returnRead = 2
        End If

        ' Frequency is split high byte first, for example 1000 gives 3 and 232. A value outside 0
        ' to 65535 overflows a byte here and throws.
        baWinusb_buffer_out(2) = Int(iFreq / 256)
        baWinusb_buffer_out(3) = iFreq Mod 256
        baWinusb_buffer_out(4) = bPWM

        bWrite_Good = fnWinusb_Write_Pipe0(baWinusb_buffer_out, returnRead)

        bRead_Good = False
        Dim iRetries As Integer = 0
        'with some devices, you need to poll the device for response (from firmware)
        Do Until bRead_Good Or (iRetries = 20)
            bRead_Good = fnWinusb_Read_Pipe1(baWinusb_buffer_in, 3)
            iRetries += 1
        Loop
        ' Datos leídos en baWinusb_buffer_in(2)
        If bRead_Good And baWinusb_buffer_in(2) = 255 Then
            fnBuzzerConfig = True
        End If

    End Function

    Public Sub subBuzzerStart(ByVal iFreq As Integer, ByVal byPWM As Byte)
        bSetBuzzerStart = False
        Dim iCountRetries As Integer
        ' Up to 5 config attempts, each polling up to 20 times, so at most 100 reads before the
        ' warning.
        For iCountRetries = 1 To 5
            bRetVal1 = fnBuzzerConfig(iFreq, byPWM)
            If bRetVal1 = True Then
                Exit For
            End If
        Next
        If bRetVal1 = False Then
            MsgBox("Error in Config Buzzer Satart")
        End If
    End Sub

    Public Sub subBuzzerStop()
        bSetBuzzerStop = False
        Dim iCountRetries As Integer
        For iCountRetries = 1 To 5
            ' Frequency 0 with duty 0 is what makes the config call send the stop command.
            bRetVal1 = fnBuzzerConfig(0, 0)
            If bRetVal1 = True Then
                Exit For
            End If
        Next
        If bRetVal1 = False Then
            MsgBox("Error in Config Buzzer Stop")
        End If
    End Sub

#End Region

End Module
