' Wraps a FieldTalk Modbus master so the rest of the program can open a serial RTU or TCP link,
' read input registers and write single or multiple registers through one shared protocol object.
' Open_Serial or Open_ETH must run first and replace myComm; every transfer function returns False
' while myComm is Nothing. Each transfer shares the same bookkeeping: a success resets Error_Count
' and advances the progress bar. A failure logs a numbered error and the request's frame-like
' trace, until ErrorLimit consecutive failures make it ask Main to close the port. Close_Comm
' writes the final success and error counts and releases the object.
Imports System.IO.Ports
Imports FieldTalk
Imports System.Math

Module Comm_FieldTalk

    Public EnableComLog As Boolean = False
    Public ETH_IP_Addr As String
    Public ETH_Byte() As UInt16 = {100, 128, 168, 192}
    ''' <summary>
    ''' Shared by reads and writes; on the success that finds it at 100000 it logs the library's
    ''' success count and restarts at 0, so one log line appears per 100001 counted successes.
    ''' </summary>
    Private Transaction_Count As UInt32 'This will count 100k transactions 
    Public Port_Open As Boolean = False
    Public ErrorLimit As Integer = 100
    ''' <summary>
    ''' Also indexes Comm_Errors, so each failure fills the next slot (0, 1, 2...) until the limit
    ''' path resets it.
    ''' </summary>
    Public Error_Count As UInt16 = 0 'Reset after a successful transaction or when the error limit is reached
    ''' <summary>
    ''' Adds Qty on successful reads and multi-register writes only; single-register writes do not
    ''' add to it.
    ''' </summary>
    Public Read_Writte_Chars As UInt64 = 0 'Number of registers read and written
    ''' <summary>
    ''' Holds the Timer value taken before a call, then is overwritten with the elapsed seconds on
    ''' failure for the error text.
    ''' </summary>
    Private Err_Timer As Single = 0
    Private Err_String As String = ""
    Private Comm_Errors(200) As String 'Array to hold last 201 Comm errors

    Public ReadData(125) As Short ' Define Analog Value array to read analog values
    Public WritteData(125) As Short ' Define Analog Value array to write analog values

    '    Modbus Defaults
    Public Ser_Port As String = "COM5" ' Define Modbus Unit port
    Public Ser_Baud As Integer = 115200 ' Modbus Baud rate
    Public Ser_Parity As Short = 2
    Public SlaveID As UInt16
    Public Poll_Rate As UInt16 = 100

    ''' <summary>
    ''' Declared as the base type so one field can hold either the RTU or TCP protocol; the open
    ''' routines cast it to reach their transport-specific openProtocol.
    ''' </summary>
    Private myComm As MbusMasterFunctions

    Public Function Open_Serial(ByVal Port_Name As String, ByVal Baud As Integer, ByVal Data_Bits As Integer, ByVal Stop_Bits As Integer, ByVal Parity As Integer) As Boolean
        ' Any existing object is closed and replaced rather than reused, which also lets the link
        ' switch between serial and TCP.
        If myComm Is Nothing Then
            myComm = New MbusRtuMasterProtocol
        Else
            If myComm.isOpen() Then
                myComm.closeProtocol()
            End If
            myComm = Nothing 'dereference
            myComm = New MbusRtuMasterProtocol ' create a new protocol object
        End If
        ' The reply timeout is floored at 200: the default Poll_Rate of 100 gives 200, while a
        ' Poll_Rate of 500 gives 500.
        If Poll_Rate < 200 Then
            myComm.timeout = 200
        Else
            myComm.timeout = Poll_Rate
        End If
        myComm.retryCnt = 2
        ''-------------------------------------------------
        ''   Open Serial port using name
        ''-------------------------------------------------
        Dim ecode As Integer ' result of protocol operation (zero means sucess)

        ' Names longer than four characters get the Windows device prefix, e.g. "COM10" becomes
        ' "\\.\COM10" while "COM5" is passed unchanged.
        If Len(Port_Name) > 4 Then
            Port_Name = "\\.\" & Port_Name
        End If

        ecode = CType(myComm, MbusSerialMasterProtocol).openProtocol(Port_Name, Baud, Data_Bits, Stop_Bits, Parity)
        ' A failed open still leaves the new object in myComm, so Is_Comm_Open reports True
        ' afterwards.
        If ecode <> 0 Then
            MsgBox(" Result: couldn't open Port, error was: " + FieldTalk.BusProtocolErrors.getBusProtocolErrorText(ecode))
            Return False
        Else
            Dim Date_Str As String = DateString
            If EnableComLog Then
                txtFileEntry(CommLogFile, Date_Str & " Start Test")
            End If
        End If
        Return True
    End Function

    Public Function Open_ETH(ByVal Port_Name As String, ByVal Port_Number As Short) As Boolean
        If myComm Is Nothing Then
            myComm = New MbusTcpMasterProtocol
        Else
            If myComm.isOpen() Then
                myComm.closeProtocol()
            End If
            myComm = Nothing 'dereference
            myComm = New MbusTcpMasterProtocol
        End If
        ' TCP uses a fixed timeout and ignores Poll_Rate, unlike the serial path.
        myComm.timeout = 2000
        myComm.retryCnt = 2
        CType(myComm, MbusTcpMasterProtocol).port = Port_Number
        Dim ecode As Integer ' result of protocol operation (zero means sucess)

        ecode = CType(myComm, MbusTcpMasterProtocol).openProtocol(Port_Name)
        If ecode <> 0 Then
            MsgBox(" Result: couldn't open Port, error was: " + FieldTalk.BusProtocolErrors.getBusProtocolErrorText(ecode))
            Return False
        Else
            Dim Date_Str As String = DateString
            If EnableComLog Then
                txtFileEntry(CommLogFile, Date_Str & " Start Test")
            End If
        End If
        Return True
    End Function

    Public Function Is_Comm_Open() As Boolean
        ' Checks only that a protocol object exists, not whether its port is actually open.
        If myComm Is Nothing Then Return False
        Return True
    End Function

    Public Sub Close_Comm()
        Increment_Progressbar(0)
        Dim Date_Str As String = DateString
        ' The counts are read before myComm is released, because Comm_Count returns 0 once it is
        ' Nothing; this line is logged even when EnableComLog is False.
        Err_String = Date_Str & " End Test. Comm Count = " & Comm_Count("SUCCESS") & ", Error Count = " & Comm_Count("ERROR")
        txtFileEntry(CommLogFile, Err_String)
        Transaction_Count = 0
        If myComm Is Nothing Then Exit Sub
        If myComm.isOpen() Then
            myComm.closeProtocol()
        End If
        myComm = Nothing 'dereference
        Port_Open = False
    End Sub

    Private Sub ReOpenETH()
        ' Requires myComm to be set; the loop then blocks, retrying every 200 on the standard
        ' Modbus TCP port 502, and each failed attempt raises its own message box.
        myComm.closeProtocol()
        myComm = Nothing
        While Not Open_ETH(ETH_IP_Addr, 502)
            Delay_Miliseconds(200)
        End While
        Port_Open = True
    End Sub

    Public Function ReadRegisters(ByVal StartAddr As UInt16, ByRef Data() As Short, ByVal Qty As Short) As Boolean
        'Add one to the address
        If myComm Is Nothing Then
            Return False
        End If
        Err_Timer = DateAndTime.Timer
        ' The library receives the address plus one, e.g. StartAddr 0 reads register 1; on success
        ' Data is filled with Qty values.
        Dim Err_No As Integer = myComm.readInputRegisters(SlaveID, StartAddr + 1, Data, Qty)
        If Err_No <> 0 Then
            ' Once the limit is reached the port is closed and the counter cleared; no Return runs
            ' here, so the function yields the default False.
            If Error_Count >= ErrorLimit Then
                Main.Close_Serial_Port()
                Error_Count = 0
            Else
                Err_Timer = DateAndTime.Timer - Err_Timer
                Comm_Errors(Error_Count) = "Comm Error was #" & Err_No & ". Description: " & FieldTalk.BusProtocolErrors.getBusProtocolErrorText(Err_No) & " " & Err_Timer
                txtFileEntry(CommLogFile, Comm_Errors(Error_Count))
                Error_Count += 1
                ' Trace format is slave-function-address-values-quantity, with 04 for read input
                ' registers and the address logged before the plus-one adjustment.
                Err_String = SlaveID & "-04-" & StartAddr
                ' Data is read for Qty entries, so Data must hold at least Qty elements.
                For s As Short = 0 To Qty - 1
                    Err_String &= "-" & Data(s)
                Next
                Err_String &= "-" & Qty & "     Success Count = " & Comm_Count("SUCCESS")
                txtFileEntry(CommLogFile, Err_String)
                Increment_Progressbar(0)
                Return False
            End If
        Else
            Error_Count = 0
            Read_Writte_Chars += Qty
            Increment_Progressbar(2)
            If Transaction_Count = 100000UL Then
                Err_String = "Success Count = " & Comm_Count("SUCCESS")
                txtFileEntry(CommLogFile, Err_String)
                Transaction_Count = 0
            Else
                Transaction_Count += 1
            End If
            Return True
        End If
    End Function

    Public Function WriteSingleRegister(ByVal Address As UInt16, ByVal Data As Short) As Boolean
        'Add one to the address
        If myComm Is Nothing Then
            Return False
        End If
        Err_Timer = DateAndTime.Timer
        ' Same +1 addressing as the reads: Address 9 writes register 10.
        Dim Err_No As Integer = myComm.writeSingleRegister(SlaveID, Address + 1, Data)
        If Err_No <> 0 Then
            If Error_Count >= ErrorLimit Then
                Main.Close_Serial_Port()
                Error_Count = 0
            Else
                Err_Timer = DateAndTime.Timer - Err_Timer
                Comm_Errors(Error_Count) = "Comm Error was #" & Err_No & ". Description: " & FieldTalk.BusProtocolErrors.getBusProtocolErrorText(Err_No) & " " & Err_Timer
                txtFileEntry(CommLogFile, Comm_Errors(Error_Count))
                Error_Count += 1
                ' Function code 06 in the trace marks a single-register write.
                Err_String = SlaveID & "-06-" & Address & "-" & Data & "     Success Count = " & Comm_Count("SUCCESS")
                txtFileEntry(CommLogFile, Err_String)
                Increment_Progressbar(0)
                Return False
            End If
        Else
            Error_Count = 0
            If Transaction_Count = 100000UL Then
                Err_String = "Success Count = " & Comm_Count("SUCCESS")
                txtFileEntry(CommLogFile, Err_String)
                Transaction_Count = 0
            Else
                Transaction_Count += 1
            End If
            Increment_Progressbar(2)
            Return True
        End If
    End Function

    Public Function WriteMultipleRegisters(ByVal StartAddr As UInt16, ByRef Data() As Short, ByVal Qty As Short) As Boolean
        'Add one to the address
        If myComm Is Nothing Then
            Return False
        End If
        Err_Timer = DateAndTime.Timer
        Dim Err_No As Integer = myComm.writeMultipleRegisters(SlaveID, StartAddr + 1, Data, Qty)
        If Err_No <> 0 Then
            If Error_Count >= ErrorLimit Then
                Main.Close_Serial_Port()
                Error_Count = 0
            Else
                Err_Timer = DateAndTime.Timer - Err_Timer
                Comm_Errors(Error_Count) = "Comm Error was #" & Err_No & ". Description: " & FieldTalk.BusProtocolErrors.getBusProtocolErrorText(Err_No) & " " & Err_Timer
                txtFileEntry(CommLogFile, Comm_Errors(Error_Count))
                Error_Count += 1
                ' Function code 16 marks a multiple-register write, the same code used for the
                ' long-integer variant below.
                Err_String = SlaveID & "-16-" & StartAddr
                For s As Short = 0 To Qty - 1
                    Err_String &= "-" & Data(s)
                Next
                Err_String &= "-" & Qty & "     Success Count = " & Comm_Count("SUCCESS")
                txtFileEntry(CommLogFile, Err_String)
                Increment_Progressbar(0)
                Return False
            End If
        Else
            Error_Count = 0
            If Transaction_Count = 100000UL Then
                Err_String = "Success Count = " & Comm_Count("SUCCESS")
                txtFileEntry(CommLogFile, Err_String)
                Transaction_Count = 0
            Else
                Transaction_Count += 1
            End If
            Read_Writte_Chars += Qty
            Increment_Progressbar(2)
            Return True
        End If
    End Function

    Public Function WriteMultipleInteger(ByVal StartAddr As UInt16, ByRef Data() As Integer, ByVal Qty As Short) As Boolean
        'Add one to the address
        If myComm Is Nothing Then
            Return False
        End If
        Err_Timer = DateAndTime.Timer
        ' Writes Integer values through the library's long-int call; this path does not advance
        ' Transaction_Count or Read_Writte_Chars on success.
        Dim Err_No As Integer = myComm.writeMultipleLongInts(SlaveID, StartAddr + 1, Data, Qty)
        If Err_No <> 0 Then
            ' Uses an equality test against ErrorLimit, where the other transfer functions use >=.
            If Error_Count = ErrorLimit Then
                Main.Close_Serial_Port()
                Error_Count = 0
            Else
                Err_Timer = DateAndTime.Timer - Err_Timer
                Comm_Errors(Error_Count) = "Comm Error was #" & Err_No & ". Description: " & FieldTalk.BusProtocolErrors.getBusProtocolErrorText(Err_No) & " " & Err_Timer
                txtFileEntry(CommLogFile, Comm_Errors(Error_Count))
                Error_Count += 1
                Err_String = SlaveID & "-16-" & StartAddr
                For s As Short = 0 To Qty - 1
                    Err_String &= "-" & Data(s)
                Next
                ' A leading space is prefixed to this trace line only.
                Err_String = " " & Err_String & "-" & Qty & "     Success Count = " & Comm_Count("SUCCESS")
                txtFileEntry(CommLogFile, Err_String)
                Increment_Progressbar(0)
                Return False
            End If
        Else
            Error_Count = 0
            Increment_Progressbar(2)
            Return True
        End If
    End Function

    ''' <summary>
    ''' Type must be exactly "SUCCESS" or "ERROR"; any other string, or no protocol object, gives 0.
    ''' </summary>
    Public Function Comm_Count(ByVal Type As String) As UInt32
        Dim Count As UInt32 = 0
        If myComm Is Nothing Then
            Return 0
        Else
            If Type = "SUCCESS" Then
                Count = myComm.getSuccessCounter
            ElseIf Type = "ERROR" Then
                ' Errors are derived as total transactions minus successes, e.g. 1050 total and
                ' 1000 successes give 50.
                Count = myComm.getTotalCounter - myComm.getSuccessCounter
            End If
        End If
        Return Count
    End Function

    ''' <summary>
    ''' A value of 0 resets the bar; otherwise the value is added, wrapping to 0 when the sum would
    ''' pass 100, e.g. 99 + 2 gives 0 while 98 + 2 gives 100.
    ''' </summary>
    Private Sub Increment_Progressbar(ByVal value As Byte)
        If value = 0 Then
            Main.tsProgressBar.Value = 0
        ElseIf Main.tsProgressBar.Value + value > 100 Then
            Main.tsProgressBar.Value = 0
        Else
            Main.tsProgressBar.Value += value
        End If
    End Sub

End Module
