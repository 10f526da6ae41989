''' <summary>The rules the communication and grid jobs rest on: formula conversions and Modbus frames.</summary>
Public Class RuleTests

    ''' <summary>
    ''' Every parameter gets the range -200 to 1200 and Pvd 1; only the formula and the decimal
    ''' point source vary.
    ''' </summary>
    Private Shared Function NewParameter(formula As Integer, floatPoint As String) As Others.TParameter
        Dim p As New Others.TParameter()
        p.Formula = formula
        p.FloatPoint = floatPoint
        p.Pvb = -200
        p.Pvf = 1200
        p.Pvd = 1
        Return p
    End Function

    <Fact>
    Public Sub SpanFormulaConvertsBothWays()
        Dim p = NewParameter(1, "1")
        p.PCValue = 2500
        ' 150.0 is -200 plus a quarter of the 1400-wide span, and the reverse conversion gives
        ' back 2500.
        Assert.Equal(150.0, p.FormulaToValue())
        Assert.Equal("150.0", p.FormatValue())
        Dim raw As Long
        Assert.True(p.FormulaToPCValue(raw))
        Assert.Equal(2500L, raw)
    End Sub

    <Fact>
    Public Sub DecimalPointFromPvdScalesBeforeTheFormula()
        ' FloatPoint PVd takes the decimal places from Pvd (1): 1234 reads as 123.4 and converts
        ' back to 1234.
        Dim p = NewParameter(0, "PVd")
        p.PCValue = 1234
        Assert.Equal(123.4, p.FormulaToValue())
        Dim raw As Long
        Assert.True(p.FormulaToPCValue(raw))
        Assert.Equal(1234L, raw)
    End Sub

    <Fact>
    Public Sub TimeFormulaRefusesMinutesAboveFiftyNine()
        Dim p = NewParameter(8, "0")
        ' 125 reads as 2.05 (2*60+5). 1.75 has 75 after the point, above 59, so the reverse
        ' conversion fails.
        p.PCValue = 125
        Assert.Equal(2.05, p.FormulaToValue())
        Dim raw As Long
        Assert.True(p.FormulaToPCValue(raw))
        Assert.Equal(125L, raw)
        p.Value = 1.75
        Assert.False(p.FormulaToPCValue(raw))
    End Sub

    <Fact>
    Public Sub RegisterWordsAreSigned()
        ' Register words are signed 16-bit: 65535 is -1 and 32768 is -32768, while 32767 stays.
        Assert.Equal(-1L, ChangeValueToPC(65535))
        Assert.Equal(-32768L, ChangeValueToPC(32768))
        Assert.Equal(32767L, ChangeValueToPC(32767))
    End Sub

    <Fact>
    Public Sub RequestFramesCarryAddressCountAndCrc()
        Dim m As New ModBusComm()
        ' Register 40001 goes out as address 0: station 1, function 3, address 0, count 1, then
        ' the two CRC bytes.
        Assert.True(m.createFunctionCode03_04(3, 1, 40001, 1))
        Assert.Equal(New Byte() {1, 3, 0, 0, 0, 1, &H84, &HA}, m.sendBufferByte)
        ' Function 4 with 30017 puts 4 in the function byte and 16 in the address's low byte.
        Assert.True(m.createFunctionCode03_04(3, 2, 30017, 4))
        Assert.Equal(4, m.sendBufferByte(1))
        Assert.Equal(16, m.sendBufferByte(3))
        ' 40341 goes out as 0x0154; the count 2 is followed by the byte count 4 and each word high
        ' byte first.
        Assert.True(m.createFunctionCode10(1, 40341, 2, New UShort() {&H1234, 5}))
        Dim body = m.sendBufferByte.Take(11).ToArray()
        Assert.Equal(New Byte() {1, 16, 1, &H54, 0, 2, 4, &H12, &H34, 0, 5}, body)
        ' The CRC over the first 11 bytes follows, low byte first.
        Dim crc = m.getCRC16(body)
        Assert.Equal(CByte(crc And 255), m.sendBufferByte(11))
        Assert.Equal(CByte(crc >> 8), m.sendBufferByte(12))
    End Sub

    Private Shared Function WithCrc(m As ModBusComm, ParamArray bytes() As Byte) As Byte()
        ' Appends the CRC low byte first, as the request frames carry it.
        Dim crc = m.getCRC16(bytes)
        Return bytes.Concat({CByte(crc And 255), CByte(crc >> 8)}).ToArray()
    End Function

    <Fact>
    Public Sub ReadReplyIsCheckedAndUnpacked()
        Dim m As New ModBusComm()
        ' The request is built first, since the reply is checked against it.
        m.createFunctionCode03_04(3, 1, 40341, 2)
        m.recvBufferByte = WithCrc(m, 1, 3, 4, 0, 7, &HFF, &HFE)
        Assert.True(m.recvFunctionEnd())
        Assert.True(m.recvFunctionCode03_04())
        ' Words are read high byte first: 00 07 is 7 and FF FE is 65534.
        Assert.Equal(7US, m.ReadWordData(0))
        Assert.Equal(65534US, m.ReadWordData(1))

        Dim bad = WithCrc(m, 1, 3, 4, 0, 7, &HFF, &HFE)
        ' One bit of the CRC is flipped, and the reply is refused with ErrorNo 6.
        bad(8) = bad(8) Xor CByte(1)
        m.recvBufferByte = bad
        Assert.False(m.recvFunctionCode03_04())
        Assert.Equal(6, m.ErrorNo)

        ' Byte count 2 where 4 were requested gives ErrorNo 5.
        m.recvBufferByte = WithCrc(m, 1, 3, 2, 0, 7)
        Assert.False(m.recvFunctionCode03_04())
        Assert.Equal(5, m.ErrorNo)

        ' A reply from station 2 gives ErrorNo 2.
        m.recvBufferByte = WithCrc(m, 2, 3, 4, 0, 7, &HFF, &HFE)
        Assert.False(m.recvFunctionCode03_04())
        Assert.Equal(2, m.ErrorNo)
    End Sub

    <Fact>
    Public Sub ExceptionReplyEndsTheReceiveAndKeepsItsCode()
        Dim m As New ModBusComm()
        m.createFunctionCode10(1, 40341, 1, New UShort() {1})
        ' Function 0x90 is 0x10 with the high bit set; the frame ends the receive, and the check
        ' fails with ErrorNo 11, keeping the reply's code 2 in ModbusErrNo.
        m.recvBufferByte = WithCrc(m, 1, &H90, 2)
        Assert.True(m.recvFunctionEnd())
        Assert.False(m.recvFunctionCode10())
        Assert.Equal(11, m.ErrorNo)
        Assert.Equal(2, m.ModbusErrNo)

        ' The echoed count must match the one written: 2 against 1 gives ErrorNo 5, while 1
        ' passes.
        m.recvBufferByte = WithCrc(m, 1, 16, 1, &H54, 0, 2)
        Assert.False(m.recvFunctionCode10())
        Assert.Equal(5, m.ErrorNo)
        m.recvBufferByte = WithCrc(m, 1, 16, 1, &H54, 0, 1)
        Assert.True(m.recvFunctionCode10())
    End Sub

End Class
