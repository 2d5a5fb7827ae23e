''' <summary>
''' A form for choosing serial or Ethernet communication with the connected device. On load it fills
''' the port list, reads stored settings into shared variables through Comm_Config and
''' OpenCommConfig, and copies those values into the controls. Connecting writes the control values
''' back into the shared variables and calls Connect, which opens the link through Comm_FieldTalk.
''' Only a successful open saves the settings, closes the form and calls Main.Load_Isolynx. The
''' radio buttons call Select_Comm, which sets Comm_Type and so decides which kind of link Connect
''' opens.
''' </summary>
Public Class SLX_COMM
    Private Comm_Type As String
    Private LoadF As Short = 1
    Private Save As Short = 2

#Region "Form Subroutines"

    ''' <summary>
    ''' Cancel, a successful Connect and the window's close box all end here, so Main is re-enabled
    ''' and focused however the form closes.
    ''' </summary>
    Private Sub Communication_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Main.Enabled = True
        Main.Focus()
    End Sub

    ''' <summary>
    ''' Stored settings are read before the controls are filled. Load_Poll_Rate first sets the
    ''' default poll rate for the baud rate, and the stored Poll_Rate then replaces it, raised to
    ''' the control's minimum if it is lower.
    ''' </summary>
    Private Sub Communication_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FindCommPorts()
        Comm_Config(LoadF)
        cboSerialPort.Text = Ser_Port
        cboBaudRate.Text = Ser_Baud
        cboParity.SelectedIndex = Ser_Parity
        txtIP_0.Text = ETH_Byte(0)
        txtIP_1.Text = ETH_Byte(1)
        txtIP_2.Text = ETH_Byte(2)
        txtIP_3.Text = ETH_Byte(3)
        Load_Poll_Rate((Ser_Baud))
        If Poll_Rate < nudPollRate.Minimum Then Poll_Rate = nudPollRate.Minimum
        nudPollRate.Value = Poll_Rate
        ' Selecting a radio button runs its CheckedChanged handler, which calls Select_Comm. When
        ' no type is stored, serial is the default.
        Select Case Comm_Type
            Case Nothing, "SERIAL"
                rbSerial.Select()
            Case "ETH"
                rbEthernet.Select()
        End Select
        ' Only IDs 16 to 31 are shown, the same range btnConnect_Click accepts. Any other ID
        ' leaves the control's current value.
        If SlaveID > 15 And SlaveID < 32 Then nudSlaveID.Value = SlaveID
    End Sub

    Private Sub FindCommPorts()
        Dim PortCount As Integer
        cboSerialPort.Items.Clear()
        Dim i As Integer
        ' A VB array bound is the upper index, so this holds one slot more than the port count.
        ' PortCount counts the filled entries, and only those are sorted and listed.
        Dim ComPorts(My.Computer.Ports.SerialPortNames.Count) As String

        For Each sp As String In My.Computer.Ports.SerialPortNames
            ComPorts(PortCount) = sp
            PortCount += 1
        Next

        SortCommPorts(ComPorts, PortCount)

        For i = 0 To PortCount - 1
            cboSerialPort.Items.Add(ComPorts(i))
        Next
    End Sub

#End Region

#Region " Button/Radio Click Events "

    Private Sub btnConnect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConnect.Click
        ' Any run-time error here jumps to ERR_handler, including non-numeric text converted into
        ' ETH_Byte or Ser_Baud and errors raised inside Connect. The handler resets the slave ID
        ' to 16 and the poll rate to its minimum plus 200.
        On Error GoTo ERR_handler

        ' The shared settings are overwritten only when the slave ID is valid. An invalid ID
        ' leaves all of them unchanged.
        Dim InSlaveID As Short = nudSlaveID.Value
        If InSlaveID > 15 And InSlaveID < 32 Then
            SlaveID = InSlaveID
            Ser_Port = cboSerialPort.Text
            Ser_Baud = cboBaudRate.Text
            Ser_Parity = cboParity.SelectedIndex
            ETH_Byte(0) = txtIP_0.Text
            ETH_Byte(1) = txtIP_1.Text
            ETH_Byte(2) = txtIP_2.Text
            ETH_Byte(3) = txtIP_3.Text
            Poll_Rate = nudPollRate.Value
            Connect()
        Else
            MsgBox("Slave ID is not valid. Enter a valid ID and try again", MsgBoxStyle.Information)
        End If

        Exit Sub

ERR_handler:
        MsgBox("Invalid entry or entries. Please verify communication settings and try again.")
        nudSlaveID.Value = 16
        nudPollRate.Value = nudPollRate.Minimum + 200
    End Sub

    ''' <summary>
    ''' Comm_Type selects the branch. Any value other than "SERIAL" takes the Ethernet path.
    ''' </summary>
    Public Sub Connect()
        Dim Connected As Boolean = False

        If Comm_Type = "SERIAL" Then
            ' The link opens with 8 data bits and 1 stop bit. The parity index is passed as it is,
            ' and the status string uses the combo's text instead.
            If Comm_FieldTalk.Open_Serial(Ser_Port, Ser_Baud, 8, 1, Ser_Parity) = True Then
                ConnectionSettings = "Connected Serial: " & Ser_Port & "," & Ser_Baud & ",8,1," & cboParity.Text
                Connected = True
            Else
                ConnectionSettings = "Disconnected: Port Failed"
            End If
        Else
            ' An out-of-range octet shows a message and returns without changing
            ' ConnectionSettings.
            If Not Get_ETH_Addr() Then
                MsgBox("IP address entered is not valid. Enter a valid IP address")
                Exit Sub
            End If

            ETH_IP_Addr = ETH_Byte(3) & "." & ETH_Byte(2) & "." & ETH_Byte(1) & "." & ETH_Byte(0)

            If Comm_FieldTalk.Open_ETH(ETH_IP_Addr, 502) = True Then
                ConnectionSettings = "Connected ETH: " & ETH_IP_Addr
                Connected = True
            Else
                ConnectionSettings = "Disconnected: Port Failed"
            End If
        End If
        ' Settings are saved only after a successful open. On failure the form stays open, and
        ' ConnectionSettings records the failure.
        If Connected Then
            Comm_Config(Save)
            Delay_Miliseconds(600)
            Close_Settings()
            Main.Load_Isolynx()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Close_Settings()
    End Sub

    Public Sub Close_Settings()
        Me.Close()
    End Sub

    Private Sub rbSerial_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSerial.CheckedChanged
        If rbSerial.Checked Then Select_Comm("SERIAL")
    End Sub

    Private Sub rbEthernet_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbEthernet.CheckedChanged
        If rbEthernet.Checked Then
            Select_Comm("ETH")
        End If
    End Sub

    Private Sub btnRefreshPorts_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefreshPorts.Click
        Cursor.Current = Cursors.WaitCursor
        ' Rescanning clears the list, so the saved port name is written back into the combo text.
        ' The wait cursor stays up for at least one second.
        FindCommPorts()
        cboSerialPort.Text = Ser_Port
        Delay_Miliseconds(1000)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnFindComPort_Click(sender As Object, e As EventArgs) Handles btnFindComPort.Click
        ' This form stays disabled while SLX_CommFind is open.
        Me.Enabled = False
        SLX_CommFind.Show()
    End Sub


#End Region

#Region "SLX Sub Routines"

    ''' <summary>
    ''' Only "SERIAL" and "ETH" change anything. Any other value leaves Comm_Type and the controls
    ''' as they were.
    ''' </summary>
    Private Sub Select_Comm(ByVal Type As String)
        Select Case Type
            Case "SERIAL"
                Comm_Type = Type
                GroupBox1.Enabled = True
                GroupBox2.Enabled = False
                btnFindComPort.Enabled = True
                btnRefreshPorts.Enabled = True
            Case "ETH"
                Comm_Type = Type
                GroupBox1.Enabled = False
                GroupBox2.Enabled = True
                gbIPAddress.Enabled = True
                lblDefaultIP.Enabled = True
                btnFindComPort.Enabled = False
                btnRefreshPorts.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Each box is compared as a number against 0 to 255, from txtIP_3 down. The first failure
    ''' returns False, and any bytes checked before it are already written. Non-numeric text raises
    ''' a conversion error instead of returning False.
    ''' </summary>
    Private Function Get_ETH_Addr() As Boolean
        If txtIP_3.Text >= 0 And txtIP_3.Text < 256 Then
            Comm_FieldTalk.ETH_Byte(3) = txtIP_3.Text
        Else
            Return False
        End If
        If txtIP_2.Text >= 0 And txtIP_2.Text < 256 Then
            Comm_FieldTalk.ETH_Byte(2) = txtIP_2.Text
        Else
            Return False
        End If
        If txtIP_1.Text >= 0 And txtIP_1.Text < 256 Then
            Comm_FieldTalk.ETH_Byte(1) = txtIP_1.Text
        Else
            Return False
        End If
        If txtIP_0.Text >= 0 And txtIP_0.Text < 256 Then
            Comm_FieldTalk.ETH_Byte(0) = txtIP_0.Text
        Else
            Return False
        End If
        Return True
    End Function

    Private Sub cboBaudRate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBaudRate.SelectedIndexChanged

        ' Changing the baud rate replaces whatever poll rate is shown with the default for the new
        ' rate.
        Load_Poll_Rate(Convert.ToInt32(cboBaudRate.Text))

    End Sub

    Private Sub Load_Poll_Rate(ByVal Rate As Integer)
        Dim IntPollRate As Short


        ' Slower rates get longer poll rates: 2400 gives 1500, 9600 gives 400, and 38400 or faster
        ' gives 200. A rate not listed leaves IntPollRate at 0.
        Select Case Rate
            Case "2400"
                IntPollRate = 1500

            Case "4800"
                IntPollRate = 750

            Case "9600"
                IntPollRate = 400

            Case "19200"
                IntPollRate = 250

            Case "38400", "57600", "115200", "230400", "460800", "921600"
                IntPollRate = 200

        End Select

        If IntPollRate < nudPollRate.Minimum Then
            nudPollRate.Value = IntPollRate
        Else
            nudPollRate.Value = IntPollRate
        End If

    End Sub

    ''' <summary>
    ''' LoadF (1) reads the stored configuration and Save (2) writes the current shared values. Any
    ''' other value does nothing, and the function returns True in every case.
    ''' </summary>
    Public Function Comm_Config(ByVal Type As Short) As Boolean

        Comm_Config = True

        Select Case Type

            Case LoadF
                OpenCommConfig()

            Case Save

                ' The values written come from the shared variables set by btnConnect_Click and
                ' Connect, not from the controls.
                WriteConfigXML("CommType", Comm_Type)
                WriteConfigXML("IPAddress", ETH_IP_Addr)
                WriteConfigXML("SerialPort", Ser_Port)
                WriteConfigXML("BaudRate", Ser_Baud)
                WriteConfigXML("Parity", Ser_Parity)
                WriteConfigXML("PollRate", Comm_FieldTalk.Poll_Rate)
                WriteConfigXML("SlaveID", Comm_FieldTalk.SlaveID)

            Case Else

        End Select


    End Function

    Private Function OpenCommConfig() As Boolean
        Dim StringRead As String

        ' Each key is read on its own. A missing key returns Nothing and keeps the current value.
        StringRead = ReadConfigXML("CommType")
        If StringRead IsNot Nothing Then
            Comm_Type = StringRead
        End If
        StringRead = ReadConfigXML("IPAddress")
        If StringRead IsNot Nothing Then
            ETH_IP_Addr = StringRead
            ' Connect rebuilds the address from the boxes, so they and ETH_Byte take it too.
            For i As Integer = 0 To 3
                ETH_Byte(i) = StringRead.Split("."c)(3 - i)
                gbIPAddress.Controls("txtIP_" & i).Text = ETH_Byte(i)
            Next
        End If
        StringRead = ReadConfigXML("SerialPort")
        If StringRead IsNot Nothing Then
            Ser_Port = StringRead
        End If
        StringRead = ReadConfigXML("BaudRate")
        If StringRead IsNot Nothing Then
            ' A stored baud rate is used only if it is one of the rates Load_Poll_Rate maps. Any
            ' other value leaves Ser_Baud unchanged.
            If StringRead = 2400 Or StringRead = 4800 Or StringRead = 9600 _
              Or StringRead = 19200 Or StringRead = 38400 Or StringRead = 57600 _
              Or StringRead = 115200 Or StringRead = 230400 Or StringRead = 460800 _
              Or StringRead = 921600 Then Ser_Baud = StringRead
        End If
        StringRead = ReadConfigXML("Parity")
        If StringRead IsNot Nothing Then
            Ser_Parity = StringRead
        End If
        StringRead = ReadConfigXML("PollRate")
        If StringRead IsNot Nothing Then
            Poll_Rate = StringRead
        End If
        StringRead = ReadConfigXML("SlaveID")
        If StringRead IsNot Nothing Then
            SlaveID = StringRead
        End If
        StringRead = ReadConfigXML("CommLog")
        If StringRead IsNot Nothing Then
            EnableComLog = StringRead
        End If

    End Function

    ''' <summary>
    ''' Splits names by length so that four-character names come before longer ones, and sorts each
    ''' group on its own. For example, COM10, COM3 and COM1 become COM1, COM3, COM10, while one
    ''' plain sort would put COM10 before COM3.
    ''' </summary>
    Public Sub SortCommPorts(ByRef ComPorts() As String, ByVal PortQty As Integer)
        Dim Count4 As Integer, Count5 As Integer
        Dim Ports4(PortQty) As String
        Dim Ports5(PortQty) As String
        Dim i As Integer

        For i = 0 To PortQty - 1
            If Len(ComPorts(i)) = 4 Then
                Ports4(Count4) = ComPorts(i)
                Count4 += 1
            Else
                Ports5(Count5) = ComPorts(i)
                Count5 += 1
            End If
        Next

        ' An empty group has a count of 0, which gives an upper bound of -1 and so an empty array,
        ' and its copies move nothing.
        Dim Sorted4(Count4 - 1) As String
        Dim Sorted5(Count5 - 1) As String
        Array.Copy(Ports4, Sorted4, Count4)
        Array.Copy(Ports5, Sorted5, Count5)
        Array.Sort(Sorted4)
        Array.Sort(Sorted5)
        ' The 4-character names fill the front of ComPorts, and the other names follow from index
        ' Count4.
        Array.Copy(Sorted4, ComPorts, Count4)
        Array.ConstrainedCopy(Sorted5, 0, ComPorts, Count4, Count5)
    End Sub

#End Region

End Class
