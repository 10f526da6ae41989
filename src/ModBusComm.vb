' Builds Modbus RTU request frames and checks the replies. Reads of registers use function 03 or
' 04, and writes of several registers use function 10h. A create method stores the station,
' address, function code and word count in fields and fills sendBufferByte, ending with a CRC.
' recvBufferByte must then hold the reply. recvFunctionEnd reports when that reply is complete,
' and the matching recv method compares it with the stored request fields, sets ErrorNo and
' InfoText, and decodes read data into ReadWordData. A create call must come before the recv call
' for the same request, and any exception shows a message box and yields False.
Imports System.IO, System.Data.OleDb, System.xml

Public Class ModBusComm

    Public portNo As String
    Public StationNo As Byte
    ''' <summary>
    ''' Protocol address after ChangeAdress. Replies are compared against this value, not against
    ''' fullAddress.
    ''' </summary>
    Public Address As UInt16
    ''' <summary>
    ''' The caller's address as given. In createFunctionCode03_04 its ten-thousands digit picks the
    ''' read function code.
    ''' </summary>
    Public fullAddress As UInt16
    Public FunctionCode As Byte
    ''' <summary>
    ''' Each array has DATA_ARRAY_MAX + 1 entries. ReadWordData is filled from index 0 only for
    ''' WordDataLength words by a successful read reply.
    ''' </summary>
    Public WriteWordData(DATA_ARRAY_MAX) As UInt16
    Public ReadWordData(DATA_ARRAY_MAX) As UInt16
    ''' <summary>
    ''' Word count of the current request. The reply checks compare against it, and
    ''' recvFunctionCode03_04 rewrites it from the reply.
    ''' </summary>
    Public WordDataLength As UInt16
    Public sendBufferByte(0) As Byte
    ''' <summary>
    ''' Starts with one byte and must be replaced by the received frame before recvFunctionEnd or a
    ''' recv method runs.
    ''' </summary>
    Public recvBufferByte(0) As Byte
    Public sendBufferString As String = ""
    Public recvBufferString As String = ""
    ''' <summary>
    ''' Codes set here: 1 for length or CRC in a write reply, 2 station, 3 function code, 4 address,
    ''' 5 word count, 6 CRC in a read reply, 7 short read reply, 8 read frame length, 11 exception
    ''' reply.
    ''' </summary>
    Public ErrorNo As Byte
    Public ModbusErrNo As Byte
    Public InfoText As String
    Public recvFlag As Boolean

    ''' <summary>
    ''' Clears the request identity and the messages, but leaves WordDataLength, the buffers, the
    ''' data arrays, portNo and recvFlag unchanged.
    ''' </summary>
    Sub Init()
        StationNo = 0
        Address = 0
        FunctionCode = 0
        sendBufferString = ""
        recvBufferString = ""
        ErrorNo = 0
        InfoText = ""
        fullAddress = 0
        ModbusErrNo = 0
    End Sub

    ''' <summary>
    ''' Builds a write-multiple-registers request: a 7-byte header, then 2 bytes per word, then a
    ''' 2-byte CRC. It returns True only when the whole frame was built and logged.
    ''' </summary>
    Function createFunctionCode10(ByVal sendStationNo As UInt16, ByVal sendAddress As UInt16, ByVal sendLength As UInt16, ByVal sendWordData() As UInt16) As Boolean

        Try
            createFunctionCode10 = False
            InfoText = ""

            StationNo = sendStationNo
            fullAddress = sendAddress
            Address = ChangeAdress(sendAddress)
            FunctionCode = FUNCTION_CODE_10
            WordDataLength = sendLength

            ' Copies the entire sendWordData array, not just sendLength words. A longer array than
            ' WriteWordData throws, and the function returns False.
            sendWordData.CopyTo(WriteWordData, 0)

            ' For example, sendLength 2 gives 7 + 4 = 11 bytes, indices 0 to 10, before the CRC is
            ' added.
            ReDim sendBufferByte(7 + WordDataLength * 2 - 1)

            Dim CRC16 As Long
            Dim i As Integer

            sendBufferByte(0) = StationNo
            sendBufferByte(1) = FunctionCode
            sendBufferByte(2) = Address \ 256
            sendBufferByte(3) = Address Mod 256
            ' The high byte of the quantity is fixed at 0, and the byte count at index 6 must fit
            ' a Byte. A WordDataLength above 127 therefore overflows into the Catch and returns
            ' False.
            sendBufferByte(4) = 0
            sendBufferByte(5) = WordDataLength
            sendBufferByte(6) = WordDataLength * 2
            For i = 0 To WordDataLength - 1
                ' Each word goes out big-endian, so 1234h becomes 12 34.
                sendBufferByte(i * 2 + 7) = WriteWordData(i) \ 256
                sendBufferByte(i * 2 + 8) = WriteWordData(i) Mod 256
            Next i

            ' The CRC covers only the header and data, so it must be computed before the array is
            ' grown.
            CRC16 = getCRC16(sendBufferByte)

            i = sendBufferByte.Length
            ' Grows the array by two while keeping its content. i still holds the old length, so
            ' the CRC fills the two new last slots.
            ReDim Preserve sendBufferByte(7 + WordDataLength * 2 - 1 + 2)
            ' The low CRC byte goes first, as Modbus RTU requires. A CRC of 0A84h is sent as 84
            ' 0A.
            sendBufferByte(i) = CRC16 And 255
            sendBufferByte(i + 1) = (CRC16 And 65280) / 256 And 255

            sendBufferString = BitConverter.ToString(sendBufferByte)
            sendBufferString = sendBufferString.Replace("-", " ")
            LogWrite("Send:" & sendBufferString)

            createFunctionCode10 = True

        Catch ex As Exception
            ' The False set at entry stays as the result.
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Builds the fixed 8-byte read request. The funCode argument is overwritten by the choice made
    ''' from sendAddress below.
    ''' </summary>
    Function createFunctionCode03_04(ByVal funCode As Byte, ByVal sendStationNo As UInt16, ByVal sendAddress As UInt16, ByVal sendWordDatalen As UInt16) As Boolean

        Try
            createFunctionCode03_04 = False
            InfoText = ""

            Dim CRC16 As UInt16
            Dim i As Integer

            StationNo = sendStationNo
            fullAddress = sendAddress
            Address = ChangeAdress(sendAddress)
            FunctionCode = funCode
            ' For example, 40001 \ 10000 = 4 selects 03, while 30001 gives 3 and selects 04. Every
            ' digit other than 4 selects 04.
            If (sendAddress \ 10000 = 4) Then
                FunctionCode = FUNCTION_CODE_03
            Else
                FunctionCode = FUNCTION_CODE_04
            End If
            WordDataLength = sendWordDatalen

            ' Six bytes: station, function, start address and word count, with each 16-bit field
            ' big-endian, followed by two CRC bytes.
            ReDim sendBufferByte(5)

            sendBufferByte(0) = StationNo
            sendBufferByte(1) = FunctionCode
            sendBufferByte(2) = Address \ 256
            sendBufferByte(3) = Address Mod 256
            sendBufferByte(4) = WordDataLength \ 256
            sendBufferByte(5) = WordDataLength Mod 256

            CRC16 = getCRC16(sendBufferByte)

            i = sendBufferByte.Length
            ReDim Preserve sendBufferByte(7)
            sendBufferByte(i) = CRC16 And 255
            sendBufferByte(i + 1) = (CRC16 And 65280) / 256 And 255

            sendBufferString = BitConverter.ToString(sendBufferByte)
            sendBufferString = sendBufferString.Replace("-", " ")

            LogWrite("Send:" & sendBufferString)
            createFunctionCode03_04 = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Checks a write reply in order: length, station, function code, echoed address, echoed
    ''' quantity, then CRC. It is True only if every check passes.
    ''' </summary>
    Function recvFunctionCode10() As Boolean
        Try
            recvFunctionCode10 = False
            InfoText = ""

            Dim CalculateCRC As UInt16
            Dim ReciveCRC As UInt16
            Dim ReciveAdd As UInt16
            Dim ReciveLen As UInt16

            recvBufferString = BitConverter.ToString(recvBufferByte)
            recvBufferString = recvBufferString.Replace("-", " ")
            LogWrite("Recive:" & recvBufferString)

            ' Both lengths pass at this point so that a shorter exception reply can reach the
            ' function-code test below.
            If recvBufferByte.Length <> FUNCTION_10_LENTH And recvBufferByte.Length <> FUNCTION_ERROR_LENTH Then
                InfoText = GetXMLMessage("errorDataAnswer")
                ErrorNo = 1
                recvFunctionCode10 = False
                Exit Function
            End If

            If recvBufferByte(0) <> StationNo Then
                InfoText = GetXMLMessage("errorStationNo")
                ErrorNo = 2
                recvFunctionCode10 = False
                Exit Function
            End If

            If recvBufferByte(1) <> FunctionCode Then
                ' An exception reply carries the request code plus FUNCTION_ERROR_CODE. It is
                ' decoded from byte 2 before any CRC check, and the result is always False.
                If recvBufferByte(1) = FunctionCode + FUNCTION_ERROR_CODE Then

                    ErrorNo = 11
                    recvFunctionCode10 = recvFunctionErrorCode()
                    Exit Function
                End If
                InfoText = GetXMLMessage("errorFunctionCode")
                ErrorNo = 3
                recvFunctionCode10 = False
                Exit Function
            End If

            ' Only an exception reply may be 5 bytes long; a normal one echoes all 8.
            If recvBufferByte.Length <> FUNCTION_10_LENTH Then
                InfoText = GetXMLMessage("errorDataAnswer")
                ErrorNo = 1
                recvFunctionCode10 = False
                Exit Function
            End If

            ' The echoed start address is big-endian and is compared with the converted Address.
            ReciveAdd = CType((recvBufferByte(2) * 256 + recvBufferByte(3)), UInt16)

            If Address <> ReciveAdd Then
                InfoText = GetXMLMessage("errorAddress")
                ErrorNo = 4
                recvFunctionCode10 = False
                Exit Function
            End If

            ReciveLen = CType((recvBufferByte(4) * 256 + recvBufferByte(5)), UInt16)
            If WordDataLength <> ReciveLen Then
                InfoText = GetXMLMessage("errorWordDataLength")
                ErrorNo = 5
                recvFunctionCode10 = False
                Exit Function
            End If

            ' The upper bound of Length - 3 gives Length - 2 bytes, which is the frame without its
            ' trailing CRC.
            Dim ReadBufferCRC(recvBufferByte.Length - 3) As Byte

            Array.Copy(recvBufferByte, ReadBufferCRC, recvBufferByte.Length - 2)
            CalculateCRC = getCRC16(ReadBufferCRC)
            ' Low CRC byte at index 6, high at 7. A mismatch here reuses ErrorNo 1.
            ReciveCRC = CType((recvBufferByte(6) + recvBufferByte(7) * 256), UInt16)

            If CalculateCRC <> ReciveCRC Then
                InfoText = GetXMLMessage("errorCRC")
                ErrorNo = 1
                recvFunctionCode10 = False
                Exit Function
            End If

            recvFunctionCode10 = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Stores byte 2 as ModbusErrNo and picks a message for it. The Modbus exception codes are 1
    ''' illegal function, 2 illegal data address, 3 illegal data value, 4 server device failure and
    ''' 6 server busy. Any other code, 5 included, shares the generic message, and the result is
    ''' always False.
    ''' </summary>
    Function recvFunctionErrorCode() As Boolean
        Try
            ModbusErrNo = recvBufferByte(2)

            Select Case recvBufferByte(2)
                Case 1
                    InfoText = GetXMLMessage("errorCODE1")
                Case 2
                    InfoText = GetXMLMessage("errorCODE2")
                Case 3
                    InfoText = GetXMLMessage("errorCODE3")
                Case 4
                    InfoText = GetXMLMessage("errorCODE4")
                Case 6
                    InfoText = GetXMLMessage("errorCODE6")
                Case Else
                    InfoText = GetXMLMessage("errorCODEOther")
            End Select

            recvFunctionErrorCode = False
        Catch ex As Exception
            MsgBox(ex.Message)
            recvFunctionErrorCode = False
        End Try
    End Function

    ''' <summary>
    ''' Checks a read reply for station, function code, byte count, total length and CRC, then
    ''' unpacks the register words into ReadWordData.
    ''' </summary>
    Function recvFunctionCode03_04() As Boolean
        Try
            recvFunctionCode03_04 = False
            InfoText = ""

            Dim CalculateCRC As UInt16
            Dim i As Integer
            Dim ReciveCRC As UInt16
            Dim ReciveLen As UInt16
            recvBufferString = BitConverter.ToString(recvBufferByte)
            recvBufferString = recvBufferString.Replace("-", " ")
            LogWrite("Recive:" & recvBufferString)

            ' At least three bytes are needed so the byte count at index 2 can be read.
            If recvBufferByte.Length < 3 Then
                InfoText = GetXMLMessage("errorDataAnswer")
                ErrorNo = 7
                recvFunctionCode03_04 = False
                Exit Function
            End If

            If recvBufferByte(0) <> StationNo Then
                InfoText = GetXMLMessage("errorStationNo")
                ErrorNo = 2
                recvFunctionCode03_04 = False
                Exit Function
            End If

            If recvBufferByte(1) <> FunctionCode Then
                If recvBufferByte(1) = FunctionCode + FUNCTION_ERROR_CODE Then
                    ErrorNo = 11
                    recvFunctionCode03_04 = recvFunctionErrorCode()
                    Exit Function
                End If
                InfoText = GetXMLMessage("errorFunctionCode")
                ErrorNo = 3
                recvFunctionCode03_04 = False
                Exit Function
            End If

            ReciveLen = CType(recvBufferByte(2), UInt16)
            ' The byte count must be twice the requested words: 2 words require 4.
            If WordDataLength * 2 <> ReciveLen Then
                InfoText = GetXMLMessage("errorRecvWordDataLength")
                ErrorNo = 5
                recvFunctionCode03_04 = False
                Exit Function
            End If

            ' The frame has 3 header bytes, then the data, then 2 CRC bytes. For example, 4 data
            ' bytes make 9 bytes in total.
            If recvBufferByte.Length <> ReciveLen + 5 Then
                InfoText = GetXMLMessage("errorDataLength")
                ErrorNo = 8
                recvFunctionCode03_04 = False
                Exit Function
            End If

            Dim ReadBufferCRC(recvBufferByte.Length - 3) As Byte

            Array.Copy(recvBufferByte, ReadBufferCRC, recvBufferByte.Length - 2)
            CalculateCRC = getCRC16(ReadBufferCRC)
            ' The CRC sits in the last two bytes, low byte first.
            ReciveCRC = CType((recvBufferByte(recvBufferByte.Length - 1) * 256 + recvBufferByte(recvBufferByte.Length - 2)), UInt16)

            If CalculateCRC <> ReciveCRC Then
                InfoText = GetXMLMessage("errorCRC")
                ErrorNo = 6
                recvFunctionCode03_04 = False
                Exit Function
            End If

            ' The earlier check makes this equal to the requested count. Words are read big-endian
            ' from index 3, so bytes 12 34 give 1234h.
            WordDataLength = CType(Int(ReciveLen / 2), UInt16)
            For i = 0 To WordDataLength - 1
                ReadWordData(i) = CType((recvBufferByte(2 * i + 3) * 256 + recvBufferByte(2 * i + 4)), UInt16)
            Next i

            recvFunctionCode03_04 = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Reads up to sLen * 2 bytes from the first data byte at index 3 and turns each into a
    ''' character, with a zero byte becoming a space. It stops at the end of the buffer. Data 41 42
    ''' 00 43 with sLen 2 gives "AB C".
    ''' </summary>
    Function GetrecvStringByByte(ByVal sLen As Integer) As String
        GetrecvStringByByte = ""
        Dim i As Integer = 0
        Dim iLen As Integer
        Try
            iLen = recvBufferByte.Length
            For i = 0 To sLen * 2 - 1
                If i + 3 >= iLen Then Exit For

                If (recvBufferByte(i + 3) = 0) Then
                    GetrecvStringByByte = GetrecvStringByByte & " "
                Else
                    GetrecvStringByByte = GetrecvStringByByte & Chr(recvBufferByte(i + 3))
                End If
            Next i

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Takes only the second byte of each register, at index i * 2 + 4, as one character. Registers
    ''' 0041h and 0042h give "AB", and a failing Chr adds a space instead.
    ''' </summary>
    Function GetrecvStringByWord(ByVal sLen As Integer) As String
        GetrecvStringByWord = ""
        Dim i As Integer = 0
        Dim iLen As Integer
        Dim iNo As Integer

        Try
            iLen = recvBufferByte.Length
            For i = 0 To sLen - 1
                iNo = i * 2 + 3 + 1
                If iNo >= iLen Then Exit For
                Try
                    GetrecvStringByWord = GetrecvStringByWord & Chr(recvBufferByte(iNo))
                Catch ex As Exception
                    GetrecvStringByWord = GetrecvStringByWord & " "
                End Try
            Next i

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Uses the reflected 0A001h CRC steps of getCRC16 on an Integer. Halving stands for a right
    ''' shift. When the value is negative, bit 15 is cleared before halving and put back as bit 14,
    ''' so the halving acts as a 16-bit unsigned shift.
    ''' </summary>
    Public Function getCRC16MM(ByVal byteBuf() As Byte) As Integer
        Dim i, ii As Integer
        Dim iData As Integer
        Dim iFlag As Integer
        Dim iBit As Integer
        Try
            iData = &HFFFF
            For i = 0 To UBound(byteBuf)
                iData = iData Xor byteBuf(i)
                For ii = 0 To 7
                    iBit = iData And &H1
                    If iData < 0 Then
                        iFlag = 1
                        iData = iData And &H7FFF
                    Else
                        iFlag = 0
                    End If
                    iData = Int(iData / 2)
                    If (iFlag = 1) Then iData = iData Or &H4000
                    If (iBit = 1) Then iData = iData Xor &HA001
                Next ii
            Next i

            getCRC16MM = iData
        Catch ex As Exception
            MsgBox(ex.Message)
            getCRC16MM = 0
        End Try

    End Function


    ''' <summary>
    ''' Repeats the getCRC16MM steps with a UInt16 accumulator, and returns 0 after a message box if
    ''' an exception occurs.
    ''' </summary>
    Public Function getCRC16_readerror(ByVal byteBuf() As Byte) As UInt16
        Dim i, ii As Integer
        Dim iData As UInt16
        Dim iFlag As Integer
        Dim iBit As Integer
        Try
            iData = &HFFFF
            For i = 0 To UBound(byteBuf)
                iData = iData Xor byteBuf(i)
                For ii = 0 To 7
                    iBit = iData And &H1
                    If iData < 0 Then
                        iFlag = 1
                        iData = iData And &H7FFF
                    Else
                        iFlag = 0
                    End If
                    iData = Int(iData / 2)
                    If (iFlag = 1) Then iData = iData Or &H4000
                    If (iBit = 1) Then iData = iData Xor &HA001
                Next ii
            Next i

            getCRC16_readerror = iData
        Catch ex As Exception
            MsgBox(ex.Message)
            getCRC16_readerror = 0
        End Try

    End Function

    ''' <summary>
    ''' The Modbus CRC-16 used by every frame built or checked here. It starts at FFFFh and XORs
    ''' each byte into the low bits. Then, eight times per byte, it shifts right and XORs 0A001h
    ''' when the bit shifted out was 1. The frame 01 03 00 00 00 01 gives 0A84h, and an empty array
    ''' returns 65535.
    ''' </summary>
    Public Function getCRC16(ByVal byteBuf() As Byte) As UInt16
        Dim i, ii As Integer
        Dim iData As UInt16
        Dim iFlag As Integer
        Try
            iData = 65535
            For i = 0 To UBound(byteBuf)
                iData = iData Xor byteBuf(i)
                For ii = 0 To 7
                    iFlag = iData And &H1
                    If iFlag <> 0 Then
                        iFlag = 1
                    Else
                        iFlag = 0
                    End If
                    ' Int of half the value floors it, which equals a one-bit right shift. iFlag
                    ' was taken beforehand, so the dropped bit decides the XOR.
                    iData = Int(iData / 2)
                    If (iFlag = 1) Then iData = iData Xor &HA001
                Next ii
            Next i
            getCRC16 = iData
        Catch ex As Exception
            MsgBox(ex.Message)
            getCRC16 = 0
        End Try

    End Function


    ''' <summary>
    ''' Clears bit 15 before every halving and sets bit 14 only when the value is negative. The
    ''' result is returned as an Integer.
    ''' </summary>
    Public Function getCRC16T(ByVal byteBuf() As Byte) As Integer
        Dim i, ii As Integer
        Dim iData As Integer
        Dim iFlag As Integer
        Dim iBit As Integer
        Try
            iData = &HFFFF
            For i = 0 To UBound(byteBuf)
                iData = iData Xor byteBuf(i)
                For ii = 0 To 7
                    iBit = iData And &H1
                    If iData < 0 Then
                        iFlag = 1
                    Else
                        iFlag = 0
                    End If
                    iData = iData And &H7FFF
                    iData = Int(iData / 2)
                    If (iFlag = 1) Then iData = iData Or &H4000
                    If (iBit = 1) Then iData = iData Xor &HA001
                Next ii
            Next i
            getCRC16T = iData
        Catch ex As Exception
            MsgBox(ex.Message)
            getCRC16T = 0
        End Try

    End Function

    ''' <summary>
    ''' Reports True once enough bytes are buffered for the reply that FunctionCode expects. It
    ''' reads header bytes only, and surplus bytes also count as complete for the recv methods to
    ''' judge. For a 2-word read, byte 2 is 4, so the reply is complete at 9 bytes.
    ''' </summary>
    Function recvFunctionEnd() As Boolean
        'modbus send answer end

        Dim readDataLen As Integer
        recvFunctionEnd = False
        'Modbus Answer
        If recvBufferByte.Length < FUNCTION_ERROR_LENTH Then Return False
        If recvBufferByte(1) <> FunctionCode Then

            ' An exception reply is complete as soon as FUNCTION_ERROR_LENTH bytes have arrived.
            If recvBufferByte(1) = FunctionCode + FUNCTION_ERROR_CODE Then
                If recvBufferByte.Length >= FUNCTION_ERROR_LENTH Then Return True
                Return False
            End If
            Return False
        End If

        recvFunctionEnd = False
        ' Any other matching function code leaves the result False.
        Select Case recvBufferByte(1)
            Case FUNCTION_CODE_03, FUNCTION_CODE_04
                readDataLen = recvBufferByte(2)
                If recvBufferByte.Length >= readDataLen + 5 Then
                    recvFunctionEnd = True
                End If

            Case FUNCTION_CODE_10
                If recvBufferByte.Length >= FUNCTION_10_LENTH Then
                    recvFunctionEnd = True
                End If

        End Select
    End Function

End Class
