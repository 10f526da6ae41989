' Stand-in for the PXF temperature controller: the Modbus RTU slave (functions 03, 04 and 16)
' that answers PXFAdjLoader on its serial line. Not part of the program; the controller is hardware.
'
' Address mapping (the same as the program's Others.ChangeAdress and ModBusComm):
'   wire address = register number Mod 10000 - 1, so 40341 -> 340, 30017 -> 16, 49501 -> 9500.
'   3xxxx registers are the input bank, read with function 04.
'   4xxxx registers are the holding bank, read with function 03 and written with function 16.
' Both banks cover wire addresses 0..9998 (registers x0001..x9999).

''' <summary>CRC-16/MODBUS: initial value &amp;HFFFF, reflected polynomial &amp;HA001, sent low byte first.</summary>
Public Module Crc16
    Public Function Compute(data As IList(Of Byte), count As Integer) As UShort
        Dim crc As Integer = &HFFFF
        For i = 0 To count - 1
            crc = crc Xor data(i)
            For b = 1 To 8
                If (crc And 1) <> 0 Then
                    crc = (crc >> 1) Xor &HA001
                Else
                    crc >>= 1
                End If
            Next
        Next
        Return CUShort(crc)
    End Function

    ''' <summary>True when the last two bytes of the frame are the CRC of the bytes before them.</summary>
    Public Function IsValid(frame As Byte()) As Boolean
        If frame.Length < 4 Then Return False
        Dim crc = Compute(frame, frame.Length - 2)
        Return frame(frame.Length - 2) = (crc And &HFF) AndAlso frame(frame.Length - 1) = (crc >> 8)
    End Function

    ''' <summary>Returns the body with its CRC appended.</summary>
    Public Function Append(body As List(Of Byte)) As Byte()
        Dim crc = Compute(body, body.Count)
        body.Add(CByte(crc And &HFF))
        body.Add(CByte(crc >> 8))
        Return body.ToArray()
    End Function
End Module

''' <summary>The registers of one station, alive as long as the stand-in runs.</summary>
Public Class Station
    Public Const BankSize As Integer = 9999
    ''' <summary>Wire address of register 49501 (&amp;HC15D), the command register.</summary>
    Public Const CommandWire As Integer = 9500

    Public ReadOnly Number As Integer
    Public ReadOnly Input(BankSize - 1) As UShort
    Public ReadOnly Holding(BankSize - 1) As UShort
    ''' <summary>When the running command finishes (Stopwatch milliseconds), or -1 when idle.</summary>
    Public CommandDoneAt As Long = -1

    Public Sub New(number As Integer)
        Me.Number = number
    End Sub

    ''' <summary>Puts text into consecutive input registers, one character in the low byte of
    ''' each, space padded (or cut) to count registers.</summary>
    Public Sub SetText(register As Integer, count As Integer, text As String)
        Dim padded = (text & New String(" "c, count)).Substring(0, count)
        For i = 0 To count - 1
            Dim c = AscW(padded(i))
            Input(register Mod 10000 - 1 + i) = CUShort(If(c < 32 OrElse c > 126, AscW("?"c), c))
        Next
    End Sub
End Class

''' <summary>A configured hole: a register range (3xxxx or 4xxxx notation) answered with exception 02.</summary>
Public Structure Hole
    Public First As Integer
    Public Last As Integer
End Structure

Public Class Slave
    Private ReadOnly _stations As New Dictionary(Of Integer, Station)
    Private ReadOnly _holes As List(Of Hole)
    Private ReadOnly _commandDelayMs As Integer
    Private ReadOnly _clock As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()

    Public Sub New(stations As IEnumerable(Of Station), holes As List(Of Hole), commandDelayMs As Integer)
        For Each s In stations
            _stations(s.Number) = s
        Next
        _holes = holes
        _commandDelayMs = commandDelayMs
    End Sub

    ''' <summary>Finishes commands whose time has come: 49501 reads 0 again.</summary>
    Public Sub Tick()
        For Each s In _stations.Values
            If s.CommandDoneAt >= 0 AndAlso _clock.ElapsedMilliseconds >= s.CommandDoneAt Then
                Log($"station {s.Number}: command 0x{s.Holding(Station.CommandWire):X4} done, 49501 = 0")
                s.Holding(Station.CommandWire) = 0
                s.CommandDoneAt = -1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Answers one complete frame. Returns the reply, or Nothing for silence (bad CRC, station 0 or
    ''' a station that is not configured).
    ''' </summary>
    Public Function Handle(frame As Byte()) As Byte()
        Dim hex = BitConverter.ToString(frame).Replace("-", " ")
        If Not Crc16.IsValid(frame) Then
            Log($"bad CRC, no reply: {hex}")
            Return Nothing
        End If
        Dim st As Station = Nothing
        If Not _stations.TryGetValue(frame(0), st) Then
            Log($"station {frame(0)} not configured, no reply: {hex}")
            Return Nothing
        End If
        Tick()
        Dim fc = frame(1)
        Dim reply As Byte()
        Select Case fc
            Case 3, 4
                reply = Read(st, frame)
            Case 16
                reply = Write(st, frame)
            Case Else
                reply = Fault(st, fc, 1, $"function {fc} not supported")
        End Select
        Return reply
    End Function

    Private Function Read(st As Station, frame As Byte()) As Byte()
        Dim fc = frame(1)
        If frame.Length <> 8 Then Return Fault(st, fc, 3, "bad request length")
        Dim wire = frame(2) * 256 + frame(3)
        Dim qty = frame(4) * 256 + frame(5)
        Dim bankDigit = If(fc = 3, 4, 3)
        Dim what = $"FC{fc:D2} {Register(bankDigit, wire)} x{qty}"
        If qty < 1 OrElse qty > 125 Then Return Fault(st, fc, 3, what & ": bad quantity")
        If Not InRange(bankDigit, wire, qty) Then Return Fault(st, fc, 2, what & ": illegal address")
        Dim bank = If(fc = 3, st.Holding, st.Input)
        Dim body As New List(Of Byte) From {CByte(st.Number), fc, CByte(qty * 2)}
        For i = 0 To qty - 1
            body.Add(CByte(bank(wire + i) >> 8))
            body.Add(CByte(bank(wire + i) And &HFF))
        Next
        Log($"station {st.Number}: {what} -> {Words(bank, wire, qty)}")
        Return Crc16.Append(body)
    End Function

    Private Function Write(st As Station, frame As Byte()) As Byte()
        If frame.Length < 9 Then Return Fault(st, 16, 3, "bad request length")
        Dim wire = frame(2) * 256 + frame(3)
        Dim qty = frame(4) * 256 + frame(5)
        Dim byteCount As Integer = frame(6)
        Dim what = $"FC16 {Register(4, wire)} x{qty}"
        If qty < 1 OrElse qty > 123 OrElse byteCount <> qty * 2 OrElse frame.Length <> 9 + byteCount Then
            Return Fault(st, 16, 3, what & ": bad quantity")
        End If
        If Not InRange(4, wire, qty) Then Return Fault(st, 16, 2, what & ": illegal address")
        For i = 0 To qty - 1
            st.Holding(wire + i) = CUShort(frame(7 + 2 * i) * 256 + frame(8 + 2 * i))
        Next
        Log($"station {st.Number}: {what} <- {Words(st.Holding, wire, qty)}")
        If wire <= Station.CommandWire AndAlso Station.CommandWire < wire + qty Then StartCommand(st)
        Return Crc16.Append(New List(Of Byte) From {CByte(st.Number), 16, frame(2), frame(3), frame(4), frame(5)})
    End Function

    ''' <summary>A word landed in 49501: non-zero starts a command that ends after the delay, zero
    ''' leaves the station idle at once.</summary>
    Private Sub StartCommand(st As Station)
        Dim cmd = st.Holding(Station.CommandWire)
        If cmd = 0 Then
            st.CommandDoneAt = -1
            Log($"station {st.Number}: command cleared")
            Return
        End If
        st.CommandDoneAt = _clock.ElapsedMilliseconds + _commandDelayMs
        Log($"station {st.Number}: command 0x{cmd:X4} started (49502 = 0x{st.Holding(Station.CommandWire + 1):X4}, " &
            $"49503 = 0x{st.Holding(Station.CommandWire + 2):X4}, 49504 = 0x{st.Holding(Station.CommandWire + 3):X4}), " &
            $"done in {_commandDelayMs} ms")
    End Sub

    ''' <summary>True when wire..wire+qty-1 lie in the bank and touch no hole.</summary>
    Private Function InRange(bankDigit As Integer, wire As Integer, qty As Integer) As Boolean
        If wire + qty > Station.BankSize Then Return False
        Dim first = Register(bankDigit, wire)
        Dim last = first + qty - 1
        Return Not _holes.Any(Function(h) first <= h.Last AndAlso h.First <= last)
    End Function

    Private Function Fault(st As Station, fc As Byte, code As Byte, why As String) As Byte()
        Log($"station {st.Number}: {why} -> exception {code:D2}")
        Return Crc16.Append(New List(Of Byte) From {CByte(st.Number), CByte(fc Or &H80), code})
    End Function

    Private Shared Function Register(bankDigit As Integer, wire As Integer) As Integer
        Return bankDigit * 10000 + wire + 1
    End Function

    Private Shared Function Words(bank As UShort(), wire As Integer, qty As Integer) As String
        Dim shown = Math.Min(qty, 12)
        Dim text = String.Join(" ", Enumerable.Range(wire, shown).Select(Function(i) bank(i).ToString("X4")))
        Return If(qty > shown, text & " ...", text)
    End Function

    Public Shared Sub Log(text As String)
        Console.WriteLine($"{DateTime.Now:HH:mm:ss.fff} {text}")
    End Sub
End Class
