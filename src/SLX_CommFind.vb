' Searches serial ports and baud rates for a device that answers a register read with an expected
' identification string, then copies the working port, baud rate and slave ID into the SLX_COMM
' form. A scan runs ToolStripMenuStartScan_Click, CheckPortsAndBaudRate, CheckSerialPorts and
' OpenPort, and each attempt opens the port with Open_Serial and checks the reply with ReadLogo.
' ReadLogo uses ReadRegisters, which builds a Modbus RTU style function 4 request with Calc_CRC
' and sends it through Output_Serial. Output_Serial waits until Serial_Port_DataReceived has
' filled RecvData and set Data_Updated. The waits pump UI events, so a Stop click can set StopFind
' while a scan is running.
Imports System.IO.Ports
Partial Public Class SLX_CommFind
    Private SlaveID As Int16
    Private Output(128) As Byte
    ''' <summary>
    ''' Reply buffer. Serial_Port_DataReceived fills it from index 0, and ReadRegisters reads the
    ''' frame and CRC from it.
    ''' </summary>
    Private RecvData(1200) As Byte
    Private Input_String As String
    Private Output_String As String
    ''' <summary>
    ''' Cleared by Output_Serial before each write and set by the receive handler once bytes arrive.
    ''' It is the only signal that a reply came back.
    ''' </summary>
    Private Data_Updated As Boolean
    Private Comm_Time_Out As Boolean = False
    Private Comm_Enabled As Boolean = False
    ''' <summary>
    ''' Nine rates, fastest first. Indices 0 to 8 match the baud loops in CheckSerialPorts.
    ''' </summary>
    Private SerialBaud() As Integer = {921600, 460800, 230400, 115200, 57600, 19200, 9600, 4800, 2400}
    Private PortProgInterval As Integer
    Private BaudProgInterval As Integer
    Private PortFound As Boolean = False
    ''' <summary>
    ''' Checked before each attempt, so an abort takes effect at the next port or baud step rather
    ''' than in the middle of an exchange.
    ''' </summary>
    Private StopFind As Boolean = False
    ''' <summary>
    ''' Number of names filled in by CommFind_Load. It is also the port count used when every port
    ''' is scanned.
    ''' </summary>
    Private PortCount As Integer
    Public WithEvents Serial_Port As New SerialPort

    Private Sub SLX_CommFind_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Hands control back to the SLX_COMM form when this search window closes.
        SLX_COMM.Enabled = True
    End Sub

    Private Sub CommFind_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim MsgBoxStr As String = "Make sure the SLX300 is powered and the"
        MsgBoxStr &= vbCr & " communication cable is connected to the target PC."

        MsgBox(MsgBoxStr, MsgBoxStyle.Information)

        ' One slot for each port name.
        Dim PortName() As String = New String(My.Computer.Ports.SerialPortNames.Count) {}
        Dim NewPort As String
        ' The array's upper bound equals the port count, so it has one spare element. PortCount
        ' tracks how many elements hold names.
        For Each NewPort In My.Computer.Ports.SerialPortNames
            PortName(PortCount) = NewPort
            PortCount += 1
        Next

        ' Reorders the first PortCount names in place so the combo lists short names before longer
        ' ones.
        SortCommPorts(PortName, PortCount)


        Dim PortX As Integer
        For PortX = 0 To (PortCount - 1)
            cboPortNumber.Items.Add(PortName(PortX))
        Next

        If cboPortNumber.Items.Count > 0 Then cboPortNumber.SelectedIndex = 0

        ToolStripMenuStopScan.Enabled = False

        cboBaudRate.SelectedIndex = 0

        ' Both combos start disabled. The CheckedChanged handlers enable a combo only when its
        ' checkbox is cleared, which means that value is chosen by hand.
        cboPortNumber.Enabled = False
        cboBaudRate.Enabled = False

    End Sub

    Private Sub ckPortNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckPortNumber.CheckedChanged
        If ckPortNumber.Checked Then
            cboPortNumber.Enabled = False
        Else
            cboPortNumber.Enabled = True
        End If
    End Sub

    Private Sub ckBaudRate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckBaudRate.CheckedChanged
        If ckBaudRate.Checked Then
            cboBaudRate.Enabled = False
        Else
            cboBaudRate.Enabled = True
        End If
    End Sub
    Private Sub ToolStripMenuStartScan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuStartScan.Click
        ' Captured once per scan, and every request frame in that scan begins with it. A value
        ' above 255 cannot fit Sent(0), so each read fails.
        SlaveID = Convert.ToInt16(nudSlaveID.Value)
        StopFind = False
        PortFound = False
        CheckPortsAndBaudRate()
    End Sub

    Private Sub ToolStripMenuStopScan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuStopScan.Click
        StopFind = True
    End Sub

    Private Sub CheckPortsAndBaudRate()

        ' The scan pumps events through DoEvents, so the settings and the Start item are locked to
        ' stop them from changing, or a second scan from starting, while this one runs.
        GroupBox1.Enabled = False
        ToolStripMenuStartScan.Enabled = False
        ToolStripMenuStopScan.Enabled = True


        pgbBaudRate.Value = 0

        TextBox1.BackColor = Color.White
        TextBox1.Text = "Checking Serial Ports for SLX300"

        ' Passing 1 restricts the search to the port already selected in cboPortNumber.
        If ckPortNumber.Checked Then
            CheckSerialPorts(PortCount)
        Else
            CheckSerialPorts(1)
        End If

        ' On success the combos still show the port and baud that answered, because
        ' CheckSerialPorts left them on the last values tried.
        If PortFound Then
            TextBox1.BackColor = Color.LimeGreen
            TextBox1.Text = "SLX300 Found. Configuration is " & cboPortNumber.Text & _
                            ". Baud Rate = " & cboBaudRate.Text & _
                            ". Slave ID = " & nudSlaveID.Value
            SLX_COMM.cboSerialPort.Text = cboPortNumber.Text
            SLX_COMM.cboBaudRate.Text = cboBaudRate.Text
            SLX_COMM.nudSlaveID.Value = nudSlaveID.Value

        Else
            TextBox1.BackColor = Color.Red
            If StopFind Then
                TextBox1.Text = "SLX300 search has been aborted."

            Else
                TextBox1.Text = "SLX300 Not Found. Verify connections and Slave ID or expand your search and try again."
            End If

        End If

        ' Both bars are forced to full, because the integer steps can stop short of 100 and an
        ' early exit leaves them partly filled.
        pgbBaudRate.Value = 100
        pgbPortNumber.Value = 100

        ToolStripMenuStartScan.Enabled = True
        ToolStripMenuStopScan.Enabled = False
        GroupBox1.Enabled = True

    End Sub

    Private Sub CheckSerialPorts(ByVal PortQty As Integer)


        On Error GoTo ComErr
        Dim PortX As Integer
        Dim BaudX As Integer
        ' With no ports, 100 \ 0 raises an error that jumps to ComErr. The step rounds down, so
        ' the bar stays within 100 until the last port is tried.
        PortProgInterval = 100 \ PortQty
        pgbPortNumber.Value = 0
        ' Scans every listed port, starting from the last index of the sorted list and working
        ' down to index 0.
        If PortQty > 1 Then

            For PortX = 0 To (PortQty - 1)
                ' Selecting the index updates cboPortNumber.Text, which OpenPort receives and
                ' which is reported if the device is found.
                cboPortNumber.SelectedIndex = (PortQty - 1) - PortX
                pgbBaudRate.Value = 0
                pgbPortNumber.Value += PortProgInterval

                If ckBaudRate.Checked Then
                    For BaudX = 0 To 8
                        If StopFind Then
                            Exit Sub
                        End If
                        ' Nine steps of 11 bring the bar to 99, which stays within its range.
                        pgbBaudRate.Value += 11
                        ' Written into the combo so the baud that answered is the one shown and
                        ' copied on success.
                        cboBaudRate.Text = SerialBaud(BaudX)
                        If OpenPort(cboPortNumber.Text, SerialBaud(BaudX)) Then
                            PortFound = True
                            Exit Sub
                        Else
                            Delay_Miliseconds(100)
                        End If
                    Next
                Else
                    If StopFind Then
                        Exit Sub
                    End If
                    ' The combo text is converted implicitly to the Integer baud parameter.
                    If OpenPort(cboPortNumber.Text, cboBaudRate.Text) Then
                        PortFound = True
                        Exit Sub
                    End If

                End If
            Next
        Else
            ' Single-port path. It tries the selected port with all nine rates, or with the chosen
            ' rate, and does not pause between rates.
            If ckBaudRate.Checked Then
                For BaudX = 0 To 8
                    If StopFind Then
                        Exit Sub
                    End If
                    pgbBaudRate.Value += 11
                    cboBaudRate.Text = SerialBaud(BaudX)
                    If OpenPort(cboPortNumber.Text, SerialBaud(BaudX)) Then
                        PortFound = True
                        Exit Sub
                    End If
                Next
            Else
                If StopFind Then
                    Exit Sub
                End If
                If OpenPort(cboPortNumber.Text, cboBaudRate.Text) Then
                    PortFound = True
                    Exit Sub
                End If

            End If

        End If
        Exit Sub
ComErr:
        ' Any error closes the port and ends the scan, leaving PortFound False.
        Close_Comm()
    End Sub

    Private Function OpenPort(ByVal Port As String, ByVal Baud As Integer) As Boolean
        OpenPort = False
        On Error GoTo ComErr
        Label1.Text = "Checking Port = " & Port
        Label2.Text = "Checking Baud Rate = " & Baud

        ' The port is closed on every path before returning, so the next attempt can set PortName
        ' and BaudRate, which SerialPort rejects while open.
        If Open_Serial(Port, Baud, 8, 1, 2) Then
            If ReadLogo() Then
                Close_Comm()
                Return True
            Else : Close_Comm() : Return False

            End If
        Else : Close_Comm() : Return False
        End If

        Exit Function
ComErr:
        Close_Comm()
        Return False
    End Function

    Private Function ReadLogo() As Boolean

        Dim Data(20) As UInt16
        ReadLogo = False
        On Error GoTo ComErr
        ' Requests 8 registers, which ReadRegisters turns into an 8-character string, one
        ' character per register.
        If ReadRegisters(Board_Data_Addr, Data, 8) Then
            ' A reply with a valid CRC but a different string still returns False.
            If Input_String.ToString = "Teldabex" Then
                Return True
            End If
        Else : Close_Comm()
        End If

        Exit Function
ComErr:
        Close_Comm()
        Return ReadLogo
    End Function

    Private Function Open_Serial(ByVal Port_Name As String, _
                           ByVal Baud As Integer, ByVal Data_Bits As Integer, _
                           ByVal Stop_Bits As Integer, ByVal Parity As Integer) As Boolean
        On Error GoTo ComErr

        Serial_Port.PortName = Port_Name
        Serial_Port.BaudRate = Baud
        ' Fixed framing of 8 data bits, even parity and one stop bit.
        Serial_Port.Parity = System.IO.Ports.Parity.Even
        Serial_Port.DataBits = 8
        Serial_Port.StopBits = StopBits.One
        Serial_Port.DtrEnable = True
        Serial_Port.Open()
        ' Lets the line settle after opening while keeping the UI responsive.
        Delay_Miliseconds(200)
        If Is_Comm_Open() Then
            Return True
        Else : Return False
        End If
        Exit Function
ComErr:
        Return False
    End Function


    Private Sub Close_Comm()
        Serial_Port.Close()
    End Sub

    Private Function Is_Comm_Open() As Boolean
        ' When the port is closed, no Return runs and the function gives its default value, False.
        If Serial_Port.IsOpen = True Then
            Return True
        End If
    End Function

    Private Function ReadRegisters(ByVal StartAddr As UInt16, ByRef Data() As UInt16, ByVal ReadQty As Int16) As Boolean
        On Error GoTo ComErr
        Dim Sent(8) As Byte
        Dim Rcvd As Integer

        ' Frame layout is slave ID, function 4, start address high then low, quantity high then
        ' low, and two CRC bytes.
        Sent(0) = SlaveID
        Sent(1) = 4
        ' The low address byte goes to index 3, and the shift then leaves the high byte for index
        ' 2.
        Sent(3) = CByte(StartAddr And &HFF)
        StartAddr >>= 8
        Sent(2) = CByte(StartAddr And &HFF)
        Sent(4) = 0
        Sent(5) = CByte(ReadQty)

        ' Count is the last index, so indices 0 to 5 are covered and the CRC fills indices 6 and
        ' 7.
        Calc_CRC(Sent, 5)

        Sent(6) = CRCHigh
        Sent(7) = CRCLow

        ReadRegisters = False

        If Output_Serial(Sent, 8) Then
            ' For 9 registers Rcvd is 20, so the CRC of RecvData(0) to RecvData(20) is compared
            ' with RecvData(21) and RecvData(22).
            Rcvd = (ReadQty * 2) + 2
            Calc_CRC(RecvData, Rcvd)
            ' For the 8 registers ReadLogo asks for, Rcvd is 18, so indices 0 to 18 are checked
            ' against RecvData(19) and RecvData(20). A mismatch returns False.
            If CRCHigh <> RecvData(Rcvd + 1) Or CRCLow <> RecvData(Rcvd + 2) Then
                Exit Function
            End If
            Input_String = Nothing
            For Rcvd = 0 To ReadQty - 1
                ' The reply data starts at index 3, high byte first. For example, bytes 0 and 65
                ' at indices 3 and 4 give register 0 the value 65.
                Data(Rcvd) = RecvData((Rcvd * 2) + 3)
                Data(Rcvd) = CUShort(Data(Rcvd) << 8) + CByte(RecvData((Rcvd * 2) + 4))
                ' Each register becomes one character code for the string compared in ReadLogo.
                Input_String &= Chr(Data(Rcvd))
            Next
            Return True
        End If
ComErr:
        Exit Function
    End Function

    Private Sub Delay_Miliseconds(ByVal Miliseconds As Integer)
        Dim Waittime As Single
        ' Timer counts seconds as a Single. For example, 100 ms adds 0.1, and the loop pumps
        ' events until that time is reached.
        Waittime = DateAndTime.Timer + (Miliseconds / 1000)
        Do Until Waittime <= DateAndTime.Timer
            Application.DoEvents()
        Loop
    End Sub

    Private Sub Serial_Port_DataReceived(ByVal sender As Object, _
                                      ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) _
        Handles Serial_Port.DataReceived

        Dim QtyRead As Int16 = 0

        ' Only the first 200 bytes are cleared, which covers the reply frames read here.
        Array.Clear(RecvData, 0, 200)

        ' Reads whatever bytes are buffered when the event fires. The event is raised on a thread
        ' separate from the UI.
        Do Until (Serial_Port.BytesToRead <= 0)
            RecvData(QtyRead) = CByte(Serial_Port.ReadByte)
            QtyRead += 1
        Loop
        Data_Updated = True
    End Sub

    Private Function Output_Serial(ByRef data() As Byte, ByVal qty As Byte) As Boolean
        Dim Wait As Single
        On Error GoTo ComErr

        If Is_Comm_Open() Then
            Output_String = Nothing
            For X As UInt16 = 0 To qty - 1
                Output_String &= data(X) & " "
            Next
            Serial_Port.Write(data, 0, qty)
            Data_Updated = False
            ' Wait starts at 0, so the deadline is 0.25 seconds after the write.
            Wait += DateAndTime.Timer + 0.25
            Do Until (Data_Updated Or (Wait <= DateAndTime.Timer))
                Application.DoEvents()
            Loop
            ' True only when the receive handler fired before the deadline. The frame itself is
            ' checked later by ReadRegisters.
            Return Data_Updated
        End If
ComErr:
        Return False
    End Function

    Private CRCHigh As Byte
    Private CRCLow As Byte

    Private Sub Calc_CRC(ByRef Output() As Byte, ByVal Count As Int16)
        Dim CY As Boolean
        Dim M As Long
        Dim U As Long
        Dim j As Integer
        Dim Tmp As Byte

        M = &HFFFF& 'CRC seed value - MUST be a Long!
        U = &HA001& 'Polynomial
        ' Processes Count plus one bytes using the 0xA001 reflected polynomial.
        For j = 0 To Count
            Tmp = Output(j)
            M = M Xor Tmp
            For x = 1 To 8
                CY = (M And &H1) <> 0
                M = M \ 2
                If CY Then
                    M = M Xor U
                End If
            Next
        Next
        ' CRCHigh holds the low-order byte of the register, and ReadRegisters sends it first.
        CRCHigh = CByte(M Mod 256)
        CRCLow = CByte(M \ 256)
    End Sub


    Public Sub SortCommPorts(ByRef ComPorts() As String, ByVal PortQty As Integer)


        Dim TempCommPortsS(PortQty) As String
        Dim TempCommPortsD(PortQty) As String
        Dim PortAry As Integer
        Dim CommPortAryS As Integer
        Dim CommPortAryD As Integer
        ' Four-character names such as COM3 and longer names such as COM12 are sorted
        ' separately, so COM10, COM3, COM2 becomes COM2, COM3, COM10 instead of COM10 in front.
        For PortAry = 0 To (PortQty - 1)
            If Len(ComPorts(PortAry)) = 4 Then
                TempCommPortsS(CommPortAryS) = ComPorts(PortAry)
                CommPortAryS += 1
            Else
                TempCommPortsD(CommPortAryD) = ComPorts(PortAry)
                CommPortAryD += 1
            End If
        Next

        ' When one group is empty, its upper bound is -1 and the array has no elements, so the
        ' copies below move nothing for that group.
        Dim StandardPorts(CommPortAryS - 1) As String
        Dim DoublePorts(CommPortAryD - 1) As String

        Array.Copy(TempCommPortsS, StandardPorts, CommPortAryS)
        Array.Copy(TempCommPortsD, DoublePorts, CommPortAryD)

        Array.Sort(StandardPorts)
        Array.Sort(DoublePorts)

        ' Short names fill the front of ComPorts, and longer names follow from index CommPortAryS
        ' onward.
        Array.Copy(StandardPorts, ComPorts, CommPortAryS)
        Array.ConstrainedCopy(DoublePorts, 0, ComPorts, CommPortAryS, CommPortAryD)

    End Sub

End Class
