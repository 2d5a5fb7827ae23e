' Plain stand-in for the SLX300 I/O module, which cannot be had here: a Modbus TCP slave with one
' register memory. Function 4 (and 3) reads it, functions 6 and 16 write it, and every write is
' printed. Its first contents come from a plain text data file (Registers.txt beside it). Like the
' module, it keeps each counter bank's settings per function: writing a bank's function register
' (32900, 33000) keeps the bank's registers base+2 to base+89 for the function left and brings
' back those kept for the function chosen (zeros for one never set). It does nothing else: no
' scanning, alarms or counters of its own.
'   SLX300Device [--port N] [--slave N] [--data FILE]      (defaults: 502, 16, Registers.txt)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class ModbusDevice
    ''' <summary>The register memory, addressed as the requests address it (zero-based).</summary>
    Public ReadOnly Registers(65535) As UShort
    Public ReadOnly SlaveID As Integer
    ''' <summary>Each bank's settings (base+2 to base+89), by bank base and function.</summary>
    Private ReadOnly KeptSettings As New Dictionary(Of Tuple(Of Integer, UShort), UShort())
    Private listener As TcpListener

    ''' <summary>
    ''' Each line of the data file is an address and the values from it on: numbers, or text in
    ''' quotes that takes one register a character. '#' starts a comment.
    ''' </summary>
    Public Sub New(ByVal dataFile As String, ByVal slaveID As Integer)
        Me.SlaveID = slaveID
        Load(dataFile)
    End Sub

    ''' <summary>Sets the registers the data file names, and the others to 0.</summary>
    Public Sub Load(ByVal dataFile As String)
        Array.Clear(Registers, 0, Registers.Length)
        KeptSettings.Clear()
        For Each line As String In File.ReadAllLines(dataFile)
            line = line.Split("#"c)(0).Trim()
            If line = "" Then Continue For
            Dim address As Integer = CInt(line.Split(" "c)(0))
            Dim rest As String = line.Substring(line.IndexOf(" "c) + 1)
            Do While rest.Trim() <> ""
                rest = rest.TrimStart()
                If rest.StartsWith("""") Then
                    Dim text As String = rest.Substring(1, rest.IndexOf(""""c, 1) - 1)
                    For Each c As Char In text
                        Registers(address) = AscW(c) : address += 1
                    Next
                    rest = rest.Substring(text.Length + 2)
                Else
                    Dim word As String = rest.Split(" "c)(0)
                    Registers(address) = CUShort(CInt(word) And &HFFFF) : address += 1
                    rest = rest.Substring(word.Length)
                End If
            Loop
        Next
    End Sub

    ''' <summary>Serves on 127.0.0.1 until the process ends. Returns the port.</summary>
    Public Function Start(ByVal port As Integer) As Integer
        listener = New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim accepting As New Thread(Sub()
                                        Do
                                            Dim client As TcpClient = listener.AcceptTcpClient()
                                            Dim serving As New Thread(Sub() Serve(client)) With {.IsBackground = True}
                                            serving.Start()
                                        Loop
                                    End Sub) With {.IsBackground = True}
        accepting.Start()
        Return CType(listener.LocalEndpoint, IPEndPoint).Port
    End Function

    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Try
                Do
                    Dim header() As Byte = ReadBytes(stream, 7)
                    Dim request() As Byte = ReadBytes(stream, header(4) * 256 + header(5) - 1)
                    If header(6) <> SlaveID Then Continue Do    ' another unit: no answer
                    Dim reply() As Byte = Answer(request)
                    Dim frame As New List(Of Byte) From {header(0), header(1), 0, 0, CByte((reply.Length + 1) >> 8), CByte((reply.Length + 1) And &HFF), header(6)}
                    frame.AddRange(reply)
                    stream.Write(frame.ToArray(), 0, frame.Count)
                Loop
            Catch ex As IOException
            End Try
        End Using
    End Sub

    ''' <summary>The reply to one request (function code and data).</summary>
    Private Function Answer(ByVal request() As Byte) As Byte()
        Dim functionCode As Byte = request(0)
        Dim address As Integer = request(1) * 256 + request(2)
        Dim count As Integer = request(3) * 256 + request(4)
        SyncLock Registers
            Select Case functionCode
                Case 3, 4
                    If count < 1 Or count > 125 Or address + count > 65536 Then Return {CByte(functionCode Or &H80), 3}
                    Dim reply As New List(Of Byte) From {functionCode, CByte(2 * count)}
                    For i As Integer = address To address + count - 1
                        reply.Add(CByte(Registers(i) >> 8))
                        reply.Add(CByte(Registers(i) And &HFF))
                    Next
                    Return reply.ToArray()
                Case 6
                    Store(address, CUShort(count))
                    Console.WriteLine("write {0}: {1}", address, CShort(If(count > 32767, count - 65536, count)))
                    Return request.Take(5).ToArray()
                Case 16
                    If count < 1 Or count > 123 Or address + count > 65536 Or request.Length < 6 + 2 * count Then Return {CByte(functionCode Or &H80), 3}
                    Dim values As New List(Of String)
                    For i As Integer = 0 To count - 1
                        Store(address + i, CUShort(request(6 + 2 * i) * 256 + request(7 + 2 * i)))
                        values.Add(CShort(If(Registers(address + i) > 32767, Registers(address + i) - 65536, Registers(address + i))).ToString())
                    Next
                    Console.WriteLine("write {0}: {1}", address, String.Join(" ", values))
                    Return request.Take(5).ToArray()
                Case Else
                    Return {CByte(functionCode Or &H80), 1}
            End Select
        End SyncLock
    End Function

    ''' <summary>Writes one register; a bank's function register first swaps the bank's settings.</summary>
    Private Sub Store(ByVal address As Integer, ByVal value As UShort)
        If address = 32900 Or address = 33000 Then
            Dim settings(87) As UShort
            Array.Copy(Registers, address + 2, settings, 0, 88)
            KeptSettings(Tuple.Create(address, Registers(address))) = settings
            If Not KeptSettings.TryGetValue(Tuple.Create(address, value), settings) Then settings = New UShort(87) {}
            Array.Copy(settings, 0, Registers, address + 2, 88)
        End If
        Registers(address) = value
    End Sub

    Private Shared Function ReadBytes(ByVal stream As Stream, ByVal count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim done As Integer = 0
        While done < count
            Dim n As Integer = stream.Read(buffer, done, count - done)
            If n = 0 Then Throw New IOException("closed")
            done += n
        End While
        Return buffer
    End Function
End Class

Module Device
    Sub Main(ByVal args() As String)
        Dim port As Integer = 502, slave As Integer = 16
        Dim dataFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Registers.txt")
        For i As Integer = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--port" : port = CInt(args(i + 1))
                Case "--slave" : slave = CInt(args(i + 1))
                Case "--data" : dataFile = args(i + 1)
            End Select
        Next
        Dim device As New ModbusDevice(dataFile, slave)
        Console.WriteLine("SLX300 device stand-in: slave {0} on 127.0.0.1:{1}, registers from {2}", slave, device.Start(port), dataFile)
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
