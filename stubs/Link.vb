' Stand-in for the PXF temperature controller's serial line: the device's end of the socat
' pseudo-terminal pair. Not part of the program; the controller and its line are hardware.
Imports System.Collections.Concurrent
Imports System.Diagnostics
Imports System.IO
Imports System.Threading

''' <summary>
''' Reads and writes the device's end of the pseudo-terminal. A reader thread hands each chunk it
''' reads to the main loop, so the loop can see a silent gap (the end of an RTU frame). If the
''' terminal goes away (socat restarted), the end is opened again.
''' </summary>
Public Class Link
    Private ReadOnly _path As String
    Private ReadOnly _chunks As New BlockingCollection(Of Byte())
    Private _reader As FileStream
    Private _writer As FileStream

    Public Sub New(path As String)
        _path = path
        Open()
        Dim t As New Thread(AddressOf ReadLoop) With {.IsBackground = True, .Name = "pty reader"}
        t.Start()
    End Sub

    ''' <summary>Waits up to timeoutMs for the next chunk; False when the line stayed silent.</summary>
    Public Function TryTake(ByRef chunk As Byte(), timeoutMs As Integer) As Boolean
        Return _chunks.TryTake(chunk, timeoutMs)
    End Function

    ''' <summary>Sends a whole reply in one write.</summary>
    Public Sub Send(reply As Byte())
        Try
            _writer.Write(reply, 0, reply.Length)
            _writer.Flush()
        Catch ex As Exception
            Slave.Log($"write failed: {ex.Message}")
        End Try
    End Sub

    Private Sub Open()
        If Not File.Exists(_path) Then Throw New FileNotFoundException($"{_path} does not exist")
        ' Raw mode, no echo: binary frames must pass unchanged and never come back to the program.
        Using p = Process.Start(New ProcessStartInfo("stty", $"-F {_path} raw -echo") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        ' Buffer size 1: reads return what has arrived and writes go straight to the terminal.
        _reader = New FileStream(_path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        _writer = New FileStream(_path, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
    End Sub

    Private Sub ReadLoop()
        Dim buffer(1023) As Byte
        Do
            Try
                Dim n = _reader.Read(buffer, 0, buffer.Length)
                If n <= 0 Then Throw New IOException("end of file")
                Dim chunk(n - 1) As Byte
                Array.Copy(buffer, chunk, n)
                _chunks.Add(chunk)
            Catch ex As Exception
                Slave.Log($"read failed ({ex.Message}); opening {_path} again")
                Reopen()
            End Try
        Loop
    End Sub

    Private Sub Reopen()
        Dim reported = False
        Do
            Try
                _reader.Dispose()
                _writer.Dispose()
            Catch
            End Try
            Thread.Sleep(500)
            Try
                Open()
                Slave.Log($"{_path} open again")
                Return
            Catch ex As Exception
                If Not reported Then Slave.Log($"cannot open {_path} ({ex.Message}); retrying every 0.5 s")
                reported = True
            End Try
        Loop
    End Sub
End Class
