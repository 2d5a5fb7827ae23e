' Stand-in for the FieldTalk Modbus master library, which cannot be had here. Written from the
' calls in src/Comm_FieldTalk.vb: Modbus RTU over System.IO.Ports and Modbus TCP over a socket,
' functions 4 (read input registers), 6 (write single register) and 16 (write multiple registers).
' Register numbers handed in are 1-based; the request carries them zero-based. Results are 0 for
' success and one of the codes in BusProtocolErrors otherwise.
Imports System.IO
Imports System.IO.Ports
Imports System.Net.Sockets

Namespace FieldTalk

    Public Class BusProtocolErrors
        Public Const FTALK_SUCCESS As Integer = 0
        Public Const FTALK_ILLEGAL_ARGUMENT_ERROR As Integer = 1
        Public Const FTALK_ILLEGAL_STATE_ERROR As Integer = 2
        Public Const FTALK_IO_ERROR As Integer = 64
        Public Const FTALK_OPEN_ERR As Integer = 65
        Public Const FTALK_CHECKSUM_ERROR As Integer = 129
        Public Const FTALK_INVALID_REPLY_ERROR As Integer = 130
        Public Const FTALK_REPLY_TIMEOUT_ERROR As Integer = 131
        ''' <summary>An exception response from the slave: this plus its exception code.</summary>
        Public Const FTALK_MBUS_EXCEPTION_RESPONSE As Integer = 160

        Public Shared Function getBusProtocolErrorText(ByVal errCode As Integer) As String
            Select Case errCode
                Case FTALK_SUCCESS : Return "Operation was successful"
                Case FTALK_ILLEGAL_ARGUMENT_ERROR : Return "Illegal argument error"
                Case FTALK_ILLEGAL_STATE_ERROR : Return "Illegal state error: protocol not open"
                Case FTALK_IO_ERROR : Return "I/O error"
                Case FTALK_OPEN_ERR : Return "Port or socket open error"
                Case FTALK_CHECKSUM_ERROR : Return "Checksum error"
                Case FTALK_INVALID_REPLY_ERROR : Return "Invalid reply error"
                Case FTALK_REPLY_TIMEOUT_ERROR : Return "Reply time-out"
                Case FTALK_MBUS_EXCEPTION_RESPONSE + 1 : Return "Modbus exception response: illegal function"
                Case FTALK_MBUS_EXCEPTION_RESPONSE + 2 : Return "Modbus exception response: illegal data address"
                Case FTALK_MBUS_EXCEPTION_RESPONSE + 3 : Return "Modbus exception response: illegal data value"
                Case FTALK_MBUS_EXCEPTION_RESPONSE To FTALK_MBUS_EXCEPTION_RESPONSE + 255
                    Return "Modbus exception response " & (errCode - FTALK_MBUS_EXCEPTION_RESPONSE)
                Case Else : Return "Unknown error code " & errCode
            End Select
        End Function
    End Class

    ''' <summary>The Modbus functions, over whichever line a subclass opens.</summary>
    Public MustInherit Class MbusMasterFunctions
        ''' <summary>Milliseconds to wait for a reply.</summary>
        Public timeout As Integer = 1000
        ''' <summary>How often a request that got no valid reply is sent again.</summary>
        Public retryCnt As Integer = 0
        Private successCounter As UInteger
        Private totalCounter As UInteger

        Public MustOverride Function isOpen() As Boolean
        Public MustOverride Sub closeProtocol()
        ''' <summary>Sends one request (function code and data) and returns the reply's, or throws.</summary>
        Protected MustOverride Function Transceive(ByVal slaveAddr As Integer, ByVal request() As Byte) As Byte()

        Public Function getSuccessCounter() As UInteger
            Return successCounter
        End Function

        Public Function getTotalCounter() As UInteger
            Return totalCounter
        End Function

        Public Function readInputRegisters(ByVal slaveAddr As Integer, ByVal startRef As Integer, ByVal regArr() As Short, ByVal refCnt As Integer) As Integer
            If refCnt < 1 Or refCnt > 125 Then Return BusProtocolErrors.FTALK_ILLEGAL_ARGUMENT_ERROR
            Dim reply() As Byte = Nothing
            Dim result As Integer = Transaction(slaveAddr, Request(4, startRef, refCnt, Nothing), 2 + 2 * refCnt, reply)
            If result = 0 Then
                For i As Integer = 0 To refCnt - 1
                    Dim value As Integer = reply(2 + 2 * i) * 256 + reply(3 + 2 * i)
                    regArr(i) = CShort(If(value > 32767, value - 65536, value))
                Next
            End If
            Return result
        End Function

        Public Function writeSingleRegister(ByVal slaveAddr As Integer, ByVal regAddr As Integer, ByVal regVal As Short) As Integer
            Return Transaction(slaveAddr, Request(6, regAddr, regVal And &HFFFF, Nothing), 5, Nothing)
        End Function

        Public Function writeMultipleRegisters(ByVal slaveAddr As Integer, ByVal startRef As Integer, ByVal regArr() As Short, ByVal refCnt As Integer) As Integer
            If refCnt < 1 Or refCnt > 123 Then Return BusProtocolErrors.FTALK_ILLEGAL_ARGUMENT_ERROR
            Dim values(refCnt - 1) As Integer
            For i As Integer = 0 To refCnt - 1
                values(i) = regArr(i) And &HFFFF
            Next
            Return Transaction(slaveAddr, Request(16, startRef, refCnt, values), 5, Nothing)
        End Function

        ''' <summary>Each 32-bit value takes two registers, high word first.</summary>
        Public Function writeMultipleLongInts(ByVal slaveAddr As Integer, ByVal startRef As Integer, ByVal int32Arr() As Integer, ByVal refCnt As Integer) As Integer
            If refCnt < 1 Or refCnt > 61 Then Return BusProtocolErrors.FTALK_ILLEGAL_ARGUMENT_ERROR
            Dim values(2 * refCnt - 1) As Integer
            For i As Integer = 0 To refCnt - 1
                values(2 * i) = (int32Arr(i) >> 16) And &HFFFF
                values(2 * i + 1) = int32Arr(i) And &HFFFF
            Next
            Return Transaction(slaveAddr, Request(16, startRef, 2 * refCnt, values), 5, Nothing)
        End Function

        ''' <summary>Function code, zero-based address and a 16-bit word; for 16 the byte count and values follow.</summary>
        Private Shared Function Request(ByVal functionCode As Byte, ByVal startRef As Integer, ByVal word As Integer, ByVal values() As Integer) As Byte()
            Dim pdu As New List(Of Byte) From {functionCode, CByte(((startRef - 1) >> 8) And &HFF), CByte((startRef - 1) And &HFF), CByte(word >> 8), CByte(word And &HFF)}
            If values IsNot Nothing Then
                pdu.Add(CByte(2 * values.Length))
                For Each value As Integer In values
                    pdu.Add(CByte(value >> 8))
                    pdu.Add(CByte(value And &HFF))
                Next
            End If
            Return pdu.ToArray()
        End Function

        Private Function Transaction(ByVal slaveAddr As Integer, ByVal pdu() As Byte, ByVal replyLength As Integer, ByRef reply() As Byte) As Integer
            If slaveAddr < 0 Or slaveAddr > 255 Then Return BusProtocolErrors.FTALK_ILLEGAL_ARGUMENT_ERROR
            If Not isOpen() Then Return BusProtocolErrors.FTALK_ILLEGAL_STATE_ERROR
            totalCounter += 1UI
            Dim result As Integer
            For attempt As Integer = 0 To retryCnt
                Try
                    reply = Transceive(slaveAddr, pdu)
                    If reply.Length >= 2 And reply(0) = (pdu(0) Or &H80) Then
                        Return BusProtocolErrors.FTALK_MBUS_EXCEPTION_RESPONSE + reply(1)
                    End If
                    If reply.Length <> replyLength Or reply(0) <> pdu(0) Or (replyLength = 5 And reply(1) <> pdu(1)) Or (replyLength = 5 And reply(2) <> pdu(2)) Then
                        Return BusProtocolErrors.FTALK_INVALID_REPLY_ERROR
                    End If
                    successCounter += 1UI
                    Return BusProtocolErrors.FTALK_SUCCESS
                Catch ex As TimeoutException
                    result = BusProtocolErrors.FTALK_REPLY_TIMEOUT_ERROR
                Catch ex As InvalidDataException
                    result = BusProtocolErrors.FTALK_CHECKSUM_ERROR
                Catch ex As Exception When TypeOf ex Is IOException Or TypeOf ex Is SocketException Or TypeOf ex Is InvalidOperationException
                    result = If(TypeOf ex.InnerException Is SocketException AndAlso CType(ex.InnerException, SocketException).SocketErrorCode = SocketError.TimedOut, BusProtocolErrors.FTALK_REPLY_TIMEOUT_ERROR, BusProtocolErrors.FTALK_IO_ERROR)
                End Try
            Next
            Return result
        End Function

        ''' <summary>Reads exactly count bytes, or throws.</summary>
        Protected Shared Function ReadBytes(ByVal stream As Stream, ByVal count As Integer) As Byte()
            Dim buffer(count - 1) As Byte
            Dim done As Integer = 0
            While done < count
                Dim n As Integer = stream.Read(buffer, done, count - done)
                If n = 0 Then Throw New IOException("Connection closed by the slave")
                done += n
            End While
            Return buffer
        End Function
    End Class

    Public Class MbusTcpMasterProtocol
        Inherits MbusMasterFunctions
        Public port As Integer = 502
        Private client As TcpClient
        Private transactionId As UShort

        Public Function openProtocol(ByVal hostName As String) As Integer
            closeProtocol()
            client = New TcpClient()
            Try
                Dim connecting As IAsyncResult = client.BeginConnect(hostName, port, Nothing, Nothing)
                If Not connecting.AsyncWaitHandle.WaitOne(timeout) Then Throw New TimeoutException()
                client.EndConnect(connecting)
                client.NoDelay = True
                client.ReceiveTimeout = timeout
                client.SendTimeout = timeout
            Catch ex As Exception
                client.Close()
                client = Nothing
                Return BusProtocolErrors.FTALK_OPEN_ERR
            End Try
            Return BusProtocolErrors.FTALK_SUCCESS
        End Function

        Public Overrides Function isOpen() As Boolean
            Return client IsNot Nothing
        End Function

        Public Overrides Sub closeProtocol()
            If client IsNot Nothing Then client.Close()
            client = Nothing
        End Sub

        ''' <summary>MBAP header: transaction id, protocol 0, length of what follows, unit id.</summary>
        Protected Overrides Function Transceive(ByVal slaveAddr As Integer, ByVal request() As Byte) As Byte()
            Dim stream As NetworkStream = client.GetStream()
            stream.ReadTimeout = timeout
            transactionId = CUShort((transactionId + 1) And &HFFFF)
            Dim frame As New List(Of Byte) From {CByte(transactionId >> 8), CByte(transactionId And &HFF), 0, 0, CByte((request.Length + 1) >> 8), CByte((request.Length + 1) And &HFF), CByte(slaveAddr)}
            frame.AddRange(request)
            stream.Write(frame.ToArray(), 0, frame.Count)
            Do
                Dim header() As Byte = ReadBytes(stream, 7)
                Dim reply() As Byte = ReadBytes(stream, header(4) * 256 + header(5) - 1)
                ' A reply to an earlier request that timed out is passed over.
                If header(0) * 256 + header(1) = transactionId Then
                    If header(6) <> slaveAddr Then Throw New IOException("Reply from another unit")
                    Return reply
                End If
            Loop
        End Function
    End Class

    Public MustInherit Class MbusSerialMasterProtocol
        Inherits MbusMasterFunctions
        Protected serialPort As SerialPort

        ''' <summary>parity: 0 none, 1 odd, 2 even; stopBits 1 or 2.</summary>
        Public Function openProtocol(ByVal portName As String, ByVal baudRate As Integer, ByVal dataBits As Integer, ByVal stopBits As Integer, ByVal parity As Integer) As Integer
            closeProtocol()
            ' "\\.\" is the Windows device-namespace prefix; on this host the name opens without it.
            If portName.StartsWith("\\.\") Then portName = portName.Substring(4)
            Try
                serialPort = New SerialPort(portName, baudRate, CType(parity, Parity), dataBits, CType(stopBits, StopBits))
                serialPort.Open()
            Catch ex As Exception
                serialPort = Nothing
                Return BusProtocolErrors.FTALK_OPEN_ERR
            End Try
            Return BusProtocolErrors.FTALK_SUCCESS
        End Function

        Public Overrides Function isOpen() As Boolean
            Return serialPort IsNot Nothing AndAlso serialPort.IsOpen
        End Function

        Public Overrides Sub closeProtocol()
            If serialPort IsNot Nothing Then serialPort.Close()
            serialPort = Nothing
        End Sub
    End Class

    ''' <summary>Modbus RTU: address, request, CRC-16 low byte first; frames apart by a silent interval.</summary>
    Public Class MbusRtuMasterProtocol
        Inherits MbusSerialMasterProtocol

        Protected Overrides Function Transceive(ByVal slaveAddr As Integer, ByVal request() As Byte) As Byte()
            Dim frame As New List(Of Byte) From {CByte(slaveAddr)}
            frame.AddRange(request)
            Dim crc As Integer = Crc16(frame.ToArray(), frame.Count)
            frame.Add(CByte(crc And &HFF))
            frame.Add(CByte(crc >> 8))
            ' 3.5 characters of 11 bits each, and 1.75 ms above 19200 baud.
            Threading.Thread.Sleep(If(serialPort.BaudRate > 19200, 2, CInt(Math.Ceiling(38500.0 / serialPort.BaudRate))))
            serialPort.DiscardInBuffer()
            serialPort.ReadTimeout = timeout
            serialPort.Write(frame.ToArray(), 0, frame.Count)
            Dim reply As New List(Of Byte)(ReadBytes(serialPort.BaseStream, 3))
            Dim rest As Integer
            If (reply(1) And &H80) <> 0 Then
                rest = 2
            ElseIf reply(1) = 4 Then
                rest = reply(2) + 2
            Else
                rest = 5
            End If
            reply.AddRange(ReadBytes(serialPort.BaseStream, rest))
            crc = Crc16(reply.ToArray(), reply.Count - 2)
            If reply(reply.Count - 2) <> (crc And &HFF) Or reply(reply.Count - 1) <> (crc >> 8) Then Throw New InvalidDataException("CRC")
            If reply(0) <> slaveAddr Then Throw New IOException("Reply from another slave")
            Return reply.GetRange(1, reply.Count - 3).ToArray()
        End Function

        Private Shared Function Crc16(ByVal data() As Byte, ByVal count As Integer) As Integer
            Dim crc As Integer = &HFFFF
            For i As Integer = 0 To count - 1
                crc = crc Xor data(i)
                For bit As Integer = 1 To 8
                    crc = If((crc And 1) <> 0, (crc >> 1) Xor &HA001, crc >> 1)
                Next
            Next
            Return crc
        End Function
    End Class

End Namespace
