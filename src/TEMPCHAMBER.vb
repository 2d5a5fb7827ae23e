''' <summary>
''' Talks to a climate chamber over a serial port using a text protocol in which every message ends
''' with a carriage return. TempChamber_Write sends a command, then pumps Windows messages until the
''' DataReceived handler has collected a reply into RcvString and set Data_Updated, or until the
''' timeout stored in Time_Out by TempChamberConnect runs out. INIT_TEMPCHAMBER opens COM5 and reads
''' the identification, and TempChamber_Read maps TEMP and HUMIDITY to chamber queries. All of them
''' share the module-level reply string and flag, so only one command can be outstanding at a time.
''' </summary>
Module TEMPCHAMBER
    Public WithEvents TempChamber_Port As New System.IO.Ports.SerialPort
    Dim RcvString As String
    Dim Data_Updated As Boolean
    Dim Time_Out As Double
    Public TempChamberName As String

    Function INIT_TEMPCHAMBER() As Boolean
        Dim sTmp As String
        Dim v As String

        ' Opens COM5 at 19200 baud with no parity and a 250 ms timeout. The chamber name is the
        ' second comma field of the reply; a failed open or a timeout (ERROR) returns False.
        If Not TempChamberConnect("COM5", 19200, "None", 250) = False Then
            sTmp = "*IDN ?"
            v = TempChamber_Write(sTmp)
            If v <> "ERROR" Then
                TempChamberName = ExtractStr(v, 2)
                Return True
            End If
        End If
        Return False
    End Function

    Sub TempChamberDisconnect()
        If TempChamber_Port.IsOpen Then TempChamber_Port.Close()
    End Sub

    Function TempChamberConnect(ByVal PortName As String, ByVal BaudRate As Integer, ByVal parity As String, ByVal TimeOut As Integer) As Boolean
        ' Connects to Serial Port on Micro Controller
        ' Inputs - Com Port, BaudRate, Parity, Time Out
        ' Outputs - Returns true if com port opens, false otherwise

        On Error GoTo CN_ERR
        ' Closing first lets the routine be called again with new settings, since properties such
        ' as PortName cannot be changed on an open port.
        If TempChamber_Port.IsOpen Then TempChamber_Port.Close()
        TempChamber_Port.PortName = PortName
        TempChamber_Port.BaudRate = BaudRate
        TempChamber_Port.DtrEnable = True
        ' Parity text other than None, Even or Odd leaves the port's previous parity in place.
        Select Case parity                                  ' Set Parity Bit
            Case "None"
                TempChamber_Port.Parity = IO.Ports.Parity.None
            Case "Even"
                TempChamber_Port.Parity = IO.Ports.Parity.Even
            Case "Odd"
                TempChamber_Port.Parity = IO.Ports.Parity.Odd
        End Select
        TempChamber_Port.DataBits = 8
        TempChamber_Port.StopBits = IO.Ports.StopBits.One
        TempChamber_Port.ReadTimeout = TimeOut
        TempChamber_Port.WriteTimeout = TimeOut
        ' The timeout in milliseconds is also kept for TempChamber_Write's own wait loop; 250
        ' gives 0.25 s.
        Time_Out = TimeOut
        TempChamber_Port.Open()                             ' Open Comm Port
        Delay_Miliseconds(200)
        If TempChamber_Port.IsOpen Then Return True         ' Return True if comm port open
        Return False
CN_ERR:
        MsgBox(Err.Description & CStr(Chr(13)) & "Please verify your entries and try again.", MsgBoxStyle.Critical, Nothing)
        Return False
    End Function

    Function TempChamber_Read(ByVal Type As String, ByRef Result As String) As Boolean

        Dim RdCommand As String = Nothing

        ' Returns False and leaves Result untouched for any Type other than TEMP or HUMIDITY; a
        ' chamber that does not answer in time gives False with Result set to ERROR.
        TempChamber_Read = False
        Select Case Type
            Case "TEMP"
                RdCommand = "? C1"
            Case "HUMIDITY"
                RdCommand = "? C2"
        End Select
        If RdCommand IsNot Nothing Then
            Result = TempChamber_Write(RdCommand)
            If Result <> "ERROR" Then TempChamber_Read = True
        End If
    End Function

    Public Sub Serial_Port_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles TempChamber_Port.DataReceived
        Dim i As Integer = 0, Val As Byte

        ' Collects bytes one at a time up to a carriage return (13), which is dropped. ReadByte
        ' blocks, so a reply without its terminator holds the handler until the port's read
        ' timeout raises.
        RcvString = Nothing
        Val = TempChamber_Port.ReadByte
        While Val <> 13
            RcvString &= Chr(Val)
            Val = TempChamber_Port.ReadByte
        End While
        Data_Updated = True
    End Sub

    Function TempChamber_Write(ByRef Command As String) As String
        Dim a(256) As Byte
        Dim i As Integer
        Dim EndTime As Double

        ' The flag is cleared before sending, so only a reply that arrives after this write ends
        ' the wait.
        Data_Updated = False                                ' set data updated flag to false
        If TempChamber_Port.IsOpen Then
            For i = 1 To Len(Command)
                a(i - 1) = Asc(Mid(Command, i, 1))
            Next
            ' The command bytes are followed by a single CR; the buffer holds 257 bytes, which
            ' limits commands to 256 characters.
            a(Len(Command)) = 13
            i = Len(Command)
            TempChamber_Port.Write(a, 0, Len(Command) + 1)  ' write command string
            EndTime += DateAndTime.Timer + (Time_Out * 0.001)           ' set time for read timeout
            ' DoEvents keeps the UI responsive while the flag set by the handler is polled. With
            ' Time_Out at 250, the loop gives up about 0.25 s after the write.
            While Data_Updated = False And EndTime > DateAndTime.Timer
                System.Windows.Forms.Application.DoEvents()
            End While
        End If
        ' On timeout RcvString becomes ERROR, the value every caller checks for.
        If Data_Updated = False Then
            RcvString = "ERROR"
        End If
        Return RcvString
    End Function

    ''' <summary>
    ''' Returns the Number-th comma-separated field. For A,B,C with Number 2, the first pass
    ''' collects A and stops at the comma, and the second pass collects B. Count tracks the
    ''' characters taken across passes, so the loops stop once the whole string is consumed.
    ''' </summary>
    Private Function ExtractStr(ByVal Name As String, ByVal Number As Integer) As String
        Dim Index As Integer = 0, Count As Integer = 0, i As Integer = 1, c As String
        Dim StrTmp As String = Nothing
        While Index < Number
            StrTmp = Nothing
            While Count <= Len(Name)
                ' Get Each Character from String Name
                c = Mid(Name, i, 1)
                If c = "," Then  ' if Character = "," then exit
                    i += 1
                    Exit While
                End If
                StrTmp = StrTmp & c ' Concatenate StrTmp with character
                i += 1
                Count += 1
            End While
            Index += 1
        End While
        Return StrTmp       ' Return string value
    End Function

    ''' <summary>
    ''' Waits in a loop against the seconds-based Timer for the given milliseconds, pumping messages
    ''' so the form stays responsive.
    ''' </summary>
    Private Sub Delay_Miliseconds(ByVal Miliseconds As Integer)
        Dim SampleTime As Double
        SampleTime = DateAndTime.Timer + Miliseconds / 1000
        While SampleTime > DateAndTime.Timer
            System.Windows.Forms.Application.DoEvents()
        End While
    End Sub
End Module
