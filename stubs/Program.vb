' Stand-in for the PXF temperature controller: a Modbus RTU slave on a pseudo-terminal for
' PXFAdjLoader to talk to. Not part of the program; the controller is hardware.
' Usage: mono PXFDevice.exe --port PATH [--stations 1,2,5-7] [--version "F10 "] [--pilc TEXT]
'        [--serial TEXT] [--delay MS] [--hole START-END]...
' stubs/start-device.sh starts it together with the socat pair.

Public Module Program
    Private Const Usage As String =
        "usage: PXFDevice --port PATH [--stations 1,2,5-7] [--version TEXT] [--pilc TEXT] [--serial TEXT]" & vbLf &
        "                 [--delay MS] [--hole START-END]..." & vbLf &
        "  --port      the device's end of the pseudo-terminal pair (required)" & vbLf &
        "  --stations  stations that answer (default 1); all others stay silent" & vbLf &
        "  --version   30017, 4 registers (default ""F10 "")" & vbLf &
        "  --pilc      30071, 20 registers (default PXF4ATC0030200)" & vbLf &
        "  --serial    30091, 10 registers (default SN00000001)" & vbLf &
        "  --delay     ms until a command written to 49501 is done and 49501 reads 0 (default 300)" & vbLf &
        "  --hole      registers answered with exception 02, e.g. 45000-45999 or 30500-30999"

    ''' <summary>Silence after which a partial frame is complete (unknown function) or dropped.</summary>
    Private Const GapMs As Integer = 20

    Public Function Main(args As String()) As Integer
        Dim port As String = Nothing
        Dim stations As New List(Of Integer) From {1}
        Dim version = "F10 ", pilc = "PXF4ATC0030200", serial = "SN00000001"
        Dim delay = 300
        Dim holes As New List(Of Hole)
        Try
            Dim i = 0
            While i < args.Length
                Dim name = args(i)
                If name = "--help" OrElse name = "-h" Then
                    Console.WriteLine(Usage)
                    Return 0
                End If
                If i + 1 >= args.Length Then Throw New ArgumentException($"{name} needs a value")
                Dim value = args(i + 1)
                Select Case name
                    Case "--port" : port = value
                    Case "--stations" : stations = ParseStations(value)
                    Case "--version" : version = value
                    Case "--pilc" : pilc = value
                    Case "--serial" : serial = value
                    Case "--delay" : delay = Integer.Parse(value)
                    Case "--hole" : holes.Add(ParseHole(value))
                    Case Else : Throw New ArgumentException($"unknown option {name}")
                End Select
                i += 2
            End While
            If port Is Nothing Then Throw New ArgumentException("--port is required")
        Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
            Console.Error.WriteLine(ex.Message)
            Console.Error.WriteLine(Usage)
            Return 2
        End Try

        Dim banks As New List(Of Station)
        For Each number In stations
            Dim st As New Station(number)
            st.SetText(30017, 4, version)
            st.SetText(30071, 20, pilc)
            st.SetText(30091, 10, serial)
            banks.Add(st)
        Next
        Dim device As New Slave(banks, holes, delay)
        Dim link As Link
        Try
            link = New Link(port)
        Catch ex As Exception
            Console.Error.WriteLine($"cannot open {port}: {ex.Message}")
            Return 1
        End Try
        Slave.Log($"ready on {port}: stations {String.Join(",", stations)}, version ""{version}"", pilc ""{pilc}"", " &
                  $"serial ""{serial}"", command delay {delay} ms, holes {String.Join(" ", holes.Select(Function(h) $"{h.First}-{h.Last}"))}")
        Run(link, device)
        Return 0
    End Function

    ''' <summary>
    ''' Cuts the incoming bytes into frames and answers each. A frame's length follows from its
    ''' function code (03/04: 8 bytes, 16: 9 + byte count); an unknown function code ends at a
    ''' silent gap. After a bad CRC everything up to the next gap is dropped, as on an RTU line.
    ''' </summary>
    Private Sub Run(link As Link, device As Slave)
        Dim pending As New List(Of Byte)
        Dim skipping = False
        Do
            Dim chunk As Byte() = Nothing
            Dim gotData = link.TryTake(chunk, GapMs)
            device.Tick()
            If Not gotData Then
                ' The line went quiet: whatever is left is one frame (an unknown function) or a fragment.
                If pending.Count > 0 AndAlso FrameLength(pending) = 0 Then Answer(link, device, pending.ToArray())
                If pending.Count > 0 AndAlso FrameLength(pending) <> 0 Then
                    Slave.Log($"incomplete frame dropped: {BitConverter.ToString(pending.ToArray()).Replace("-", " ")}")
                End If
                pending.Clear()
                skipping = False
                Continue Do
            End If
            If skipping Then Continue Do
            pending.AddRange(chunk)
            Do
                Dim length = FrameLength(pending)
                If length <= 0 OrElse pending.Count < length Then Exit Do
                Dim frame = pending.GetRange(0, length).ToArray()
                pending.RemoveRange(0, length)
                If Not Crc16.IsValid(frame) Then
                    device.Handle(frame) ' logs it; no reply
                    pending.Clear()
                    skipping = True
                    Exit Do
                End If
                Answer(link, device, frame)
            Loop
        Loop
    End Sub

    Private Sub Answer(link As Link, device As Slave, frame As Byte())
        Dim reply = device.Handle(frame)
        If reply IsNot Nothing Then link.Send(reply)
    End Sub

    ''' <summary>Bytes in the frame that starts the buffer: -1 = not known yet, 0 = unknown function.</summary>
    Private Function FrameLength(buffer As List(Of Byte)) As Integer
        If buffer.Count < 2 Then Return -1
        Select Case buffer(1)
            Case 3, 4 : Return 8
            Case 16 : Return If(buffer.Count < 7, -1, 9 + buffer(6))
            Case Else : Return 0
        End Select
    End Function

    ''' <summary>"1,2,5-7" -> 1, 2, 5, 6, 7 (1..255).</summary>
    Private Function ParseStations(text As String) As List(Of Integer)
        Dim result As New List(Of Integer)
        For Each part In text.Split(","c)
            Dim ends = part.Split("-"c).Select(Function(s) Integer.Parse(s.Trim())).ToArray()
            For n = ends(0) To ends(ends.Length - 1)
                If n < 1 OrElse n > 255 Then Throw New ArgumentException($"station {n} is not 1..255")
                If Not result.Contains(n) Then result.Add(n)
            Next
        Next
        Return result
    End Function

    ''' <summary>"45000-45999" (register numbers, both ends included; one number for a single register).</summary>
    Private Function ParseHole(text As String) As Hole
        Dim ends = text.Split("-"c).Select(Function(s) Integer.Parse(s.Trim())).ToArray()
        Dim h As New Hole With {.First = ends(0), .Last = ends(ends.Length - 1)}
        If h.First > h.Last OrElse h.First \ 10000 <> h.Last \ 10000 OrElse (h.First \ 10000 <> 3 AndAlso h.First \ 10000 <> 4) Then
            Throw New ArgumentException($"hole {text}: give a range within 30001-39999 or 40001-49999")
        End If
        Return h
    End Function
End Module
