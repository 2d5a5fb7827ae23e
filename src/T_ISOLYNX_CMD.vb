Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module T_ISOLYNX_CMD
    ''' <summary>
    ''' Holds the last answer compared against MsgBoxResult values (6 Yes, 7 No, 4 Retry, 2 Cancel).
    ''' PROGRAM_UC also stores the batch exit code here.
    ''' </summary>
    Public MsgBoxResponse As Integer

    '===============================================================
    '   
    '   ISOLYNX_COMM()
    '   Accepts a communication parameter type and the communication string
    '   parameter. Interprets the String and issues a communication command
    '   to the IsoLynx_8x/8B/8F system.
    '
    '*INPUT* Type  --  The Isolynx Communication parameter type.
    '                  "PORT_NUMBER"  = Serial Port number. 1 to 8 ASCII String
    '                  "BAUD_CHANGE"  = Set the Serial baud rate   ASCII String
    '                    "2400"      2400 Baud
    '                    "4800"      4800 Baud
    '                    "9600"      9600 Baud
    '                    "19200"    19200 Baud
    '                    "38400"    38400 Baud
    '                    "57600"    57600 Baud   ' Doesn't work in Windows
    '                    "115200"  115200 Baud   ' Doesn't work in Windows
    '                    "230400"  230400 Baud   ' Doesn't work in Windows
    '                    "460800"  460800 Baud   ' Won't work on most PC's
    '                    "921600"  921600 Baud   ' Won't work on most PC's
    '                  "BAUD_SET"     = Set the Serial baud rate   ASCII String
    '                  "OPEN_SERIAL"  = Open Serial Communication  ASCII String
    '                  "OPEN_ETH"     = Open Ethernet Communication ASCII String
    '                  "CLOSE_COMM"   = Close Serial or Ethernet     ASCII String
    '                    
    '  
    '*INPUT* Value --  Isolynx communication parameter value.
    '
    '*OUTPUT* Return Function name = 1 on Success
    '                               0 on Failure
    '
    '   
    Public Function ISOLYNX_COMM(ByVal Type As String, ByVal Value As String) As Boolean

        ' The result is False only for an unknown Type or a raised error. A failed open or an
        ' out-of-range slave ID still returns True.
        ISOLYNX_COMM = True
        ' These Statics keep their values between calls. Every case that reads one assigns it
        ' first. Baud is also reused as scratch for PARITY and SLAVE_ID.
        Static Baud As Integer
        Static Index As Short
        Static Byte_Arr(3) As Short
        Static Pointer As Integer
        Static i As Integer
        On Error GoTo ErrHandler
RetryComm:
        Select Case Type
            Case "PORT_NUMBER"  '  Set up the Serial port number
                Ser_Port = Value

            Case "BAUD_CHANGE"  ' Set Baud Rate for next serial open
                ' Add new Slave ID 03/05/2013
                ' Add new baud rates 08/12/2015
                Baud = CInt(Value)
                ' Eleven means no match. The rates map to 1 (2400) through 10 (921600), so "19200"
                ' writes 4 to register 33401. Any other rate writes nothing and still returns
                ' True. Non-numeric text fails in CInt and goes to ErrHandler.
                Index = 11
                If Baud = 921600 Then Index = 10
                If Baud = 460800 Then Index = 9
                If Baud = 230400 Then Index = 8
                If Baud = 115200 Then Index = 7
                If Baud = 57600 Then Index = 6
                If Baud = 38400 Then Index = 5
                If Baud = 19200 Then Index = 4
                If Baud = 9600 Then Index = 3
                If Baud = 4800 Then Index = 2
                If Baud = 2400 Then Index = 1

                If (Index > 0 And Index < 11) Then
                    WriteSingleRegister(33401, CShort(Index))
                End If

            Case "BAUD_SET"
                Baud = CInt(Value)
                Ser_Baud = Baud

            Case "PARITY"
                Baud = CInt(Value)
                Ser_Parity = Baud

            Case "OPEN_SERIAL"  ' Open Serial Port used to stop Polling in Main form
                ' Poll_Rate is set whether or not the port opens.
                Poll_Rate = 200
                If Open_Serial(Ser_Port, Ser_Baud, 8, 1, Ser_Parity) = True Then
                    ConnectionSettings = "Connected Serial: " & Ser_Port & "," & CStr(Ser_Baud) & ",8,1,2"
                    Main.Load_Isolynx()
                    ' Polling stops after the board is loaded. UPDATE "ON" is what starts it
                    ' again.
                    Main.tmrMain.Stop()
                End If
                ' This pause runs even when the open fails.
                Delay_Miliseconds(200)

            Case "OPEN_ETH"  ' Open ETH connection
                If Open_ETH(ETH_IP_Addr, 502) = True Then
                    ConnectionSettings = "Connected ETH: " & ETH_IP_Addr
                    Main.Load_Isolynx()
                    Main.tmrMain.Stop()
                End If
                Delay_Miliseconds(200)

            Case "UPDATE"   ' Start or stop Polling in Main form
                If Value = "ON" Then
                    Main.tmrMain.Start()
                ElseIf Value = "OFF" Then
                    Main.tmrMain.Stop()
                End If
                ' Add Slave id. 02/28/2013
            Case "SLAVE_ID"   ' Set the Modbus Slave ID
                Baud = CInt(Value)
                ' Only IDs 16 to 31 are accepted. Any other value leaves SlaveID unchanged without
                ' reporting it.
                If (Baud > 15 And Baud < 32) Then
                    SlaveID = CUShort(Baud)
                End If
                ' Add option to change the ETH IP address
            Case "IP_ADDRESS"  ' Set the ETH IP address
                ETH_IP_Addr = Value
            Case "CHANGE_IP"
                ' The octets are parsed from left to right into ETH_Byte(3) down to ETH_Byte(0). A
                ' byte that no dot reaches keeps the default set here. For example "10.1" gives
                ' 10, 1, 128, 100.
                ETH_Byte(3) = 192 : ETH_Byte(2) = 168 : ETH_Byte(1) = 128 : ETH_Byte(0) = 100
                Pointer = 0
                ' The first octet has to start from zero, not 192, or its digits would be appended
                ' to the default.
                ETH_Byte(3) = 0
                For i = 0 To Len(Value) - 1
                    If Mid(Value, i + 1, 1) <> "." Then
                        ' Each digit is appended to the decimal text of the current byte. For
                        ' "172" the byte goes 0, 1, 17, 172. A digit run above 65535 overflows
                        ' CUShort, and more than three dots index below 0; both errors go to
                        ' ErrHandler.
                        ETH_Byte(3 - Pointer) = CUShort(CStr(ETH_Byte(3 - Pointer)) & Mid(Value, i + 1, 1))
                    Else
                        Pointer = Pointer + 1
                        ETH_Byte(3 - Pointer) = 0
                    End If
                Next i
                ' The stored address changes before the register write, so it stays changed even
                ' if the write raises an error.
                ETH_IP_Addr = Value

                ' Write new IP address to IsoLynx
                Byte_Arr(0) = CShort(ETH_Byte(3))
                Byte_Arr(1) = CShort(ETH_Byte(2))
                Byte_Arr(2) = CShort(ETH_Byte(1))
                Byte_Arr(3) = CShort(ETH_Byte(0))
                WriteMultipleRegisters(33405, Byte_Arr, 4)
                '--------------

            Case "CLOSE_COMM"
                Main.Close_Serial_Port()

            Case Else           'Error - invalid Type
                ISOLYNX_COMM = False
        End Select

        Exit Function
ErrHandler:
        Error_Message = "ISOLYNX_COMM Function Error. " & vbCr & "Command Type = " & Type & vbCr & "Value = " & Value & vbCr & "Error Description = " & Err.Description
        MsgBox(Error_Message)
        'Send an error message and Abort.
        ISOLYNX_COMM = False
    End Function

    '===============================================================
    '   
    '   ISOLYNX_RD()
    '   Accepts a read command parameter type and communication channel parameter.
    '   Interprets the String and issues a read command to the 
    '   IsoLynx system. Returns the result read from the system.
    '
    '*INPUT* Type  --  The Isolynx Communication parameter type.
    '                  "ANALOG_IN" = Read Analog Input. ASCII String
    '                  "ANALOG_OUT"= Read Analog Output   ASCII String
    '                  "TEMP"      = Read Isolynx 8x Temp ASCII String
    '                  "DIGITAL"    = Read Digital Input   ASCII String
    '*INPUT* Chan --   Channel to read.
    '*OUTPUT* Result - Read result returned by the device.
    '         Return Function name = 1 on Success
    '                                0 on Failure
    '   
    Public Function ISOLYNX_RD(ByVal Type As String, ByVal Chan As Short, ByRef Result As String) As Boolean
        ISOLYNX_RD = True
        Static j As Integer
        Dim i As Integer
        On Error GoTo ErrHandler

        Select Case Type
            Case "ANALOG_IN"  '
                ' The channel is read in continuous mode after a 200 ms settle. The module is then
                ' put back in configuration mode, so callers always leave it in that mode.
                Analog_IO.Set_Scan_Mode(Analog_IO.Continuous)
                Delay_Miliseconds(200)
                Analog_IO.Single_Analog_Channels_Read(Chan)
                Result = CStr(Analog_IO.Analog_In(Chan).Reading)
                ' Chan must be a valid index into lblAnalogRead as well as Analog_In.
                lblAnalogRead(Chan).Text = CStr(Analog_IO.Analog_In(Chan).Reading)
                Analog_IO.Set_Scan_Mode(Analog_IO.Configuration)

            Case "NOISE_ANALOG"
                ' Channels outside 0 to 11 do nothing. Result keeps its prior value and the call
                ' returns True.
                If (Chan >= 0 And Chan <= 11) Then
                    Analog_IO.Set_Scan_Mode(Analog_IO.Configuration)    '   Set scan mode to configuration
                    ' The scan list, rate and size are rewritten only when they differ, which
                    ' saves writes on repeated noise reads.
                    If (Analog_IO.Scan.Chan_List(0) <> Chan) Or (Analog_IO.Scan.List_Qty > 1) Then Analog_IO.Scan_Channel_Selected_Only(Chan)
                    If (Analog_IO.AIN_Sample_Rate <> Analog_IO.Rate_60ksps) Then Analog_IO.Set_Sample_Rate(CShort(Analog_IO.Rate_60ksps))
                    If (Analog_IO.AIN_Sample_Size <> 100) Then Analog_IO.Set_Sample_Size(100)
                    Analog_IO.Set_Scan_Mode(Analog_IO.Buffer)           '   Set scan mode to buffer
                    Analog_IO.Read_Buffer(50, Analog_IO.Analog_In(Chan).Read_Buffer) '   Read 50 samples from channel.
                    Analog_IO.Get_Max_Min_Ave(50, Analog_IO.Analog_In(Chan).Read_Buffer, Chan)
                    Result = CStr(Analog_IO.Analog_In(Chan).Read_Noise)
                    ' The label shows the average in volts, while Result carries the noise figure.
                    lblAnalogRead(Chan).Text = Format(Analog_IO.Analog_In(Chan).Read_Avg * Analog_IO.Vresolution, "#0.000") & " V"
                    Log_col = Log_col + 1
                End If

            Case "ANALOG_OUT"  ' Read analog Output
                Analog_IO.Read_Analog_Outputs()
                Result = CStr(Analog_IO.Analog_Output.Counts(Chan))

            Case "TEMP"
                Analog_IO.Read_Temperature()
                Result = CStr(Analog_IO.Temperature(Chan))

            Case "DIGITAL"
                Digital_IO.Get_DIO_Status()
                Result = CStr(Digital_IO.Digital_Channel.Status(Chan))
                ' This builds an 8-bit mask from 255 by clearing bit i for each channel whose
                ' status is 0. Channels 0 and 3 at 0 give 255 - 1 - 8 = 246.
                j = 255
                For i = 0 To 7
                    If Digital_IO.Digital_Channel.Status(i) = 0 Then j = j - (2 ^ i)
                Next i
                ' This replaces the single-channel status assigned above, so DIGITAL returns the
                ' same mask as DIGITAL_ALL whatever Chan is.
                Result = CStr(j)

            Case "DIGITAL_ALL"
                Digital_IO.Get_DIO_Status()
                j = 255
                For i = 0 To 7
                    If Digital_IO.Digital_Channel.Status(i) = 0 Then j = j - (2 ^ i)
                Next i
                Result = CStr(j)

            Case "CAL_AIN_OFFSET"
                Result = CStr(Analog_IO.Analog_In(Chan).Offset_Setting)

            Case "CAL_AIN_GAIN"
                Result = CStr(Analog_IO.Analog_In(Chan).Gain_Setting)

            Case "AOUT_M_0"
                Result = CStr(Analog_IO.Analog_Output.m_0(Chan))
            Case "AOUT_M_1"
                Result = CStr(Analog_IO.Analog_Output.m_1(Chan))
            Case "AOUT_B_0"
                Result = CStr(Analog_IO.Analog_Output.b_0(Chan))
            Case "AOUT_B_1"
                Result = CStr(Analog_IO.Analog_Output.b_1(Chan))

            Case "COMM_FAIL_CNT"
                Result = CStr(Error_Count)

            Case "FIRMWARE"
                ' Only 1, 2 and 3 select a firmware string. Any other value returns "0".
                If Chan = 1 Then
                    Result = Board.ADI_Firmware
                ElseIf Chan = 2 Then
                    Result = Board.LPC_Firmware
                ElseIf Chan = 3 Then
                    Result = Board.ETH_Firmware
                Else
                    Result = CStr(0)

                End If

            Case "SERIAL_NO"
                Result = Board.Serial_Number

            Case "DATE_CODE"
                Result = Board.Date_Code

            Case Else           'Error - invalid Type
                ISOLYNX_RD = False
        End Select

        Exit Function
ErrHandler:
        Error_Message = "ISOLYNX_RD Function Error. " & vbCr & "Command Type = " & Type & vbCr & "Channel = " & CStr(Chan) & vbCr & "Error Description = " & Err.Description
        MsgBox(Error_Message)
        'Send an error message and Abort.
        ISOLYNX_RD = False
    End Function

    '===============================================================
    '   
    '   ISOLYNX_WR()
    '   Accepts a write command parameter type, channel parameter 
    '   and the write command value parameter.
    '   Interprets the String and issues a write command to the 
    '   IsoLynx system.
    '
    '*INPUT* Type  --  The Isolynx 8x command type.
    '                  "ANALOG_OUT"  = Set Analog Out       ASCII String
    '                  "DIGITAL_IN"  = Configure Digital Input  ASCII String
    '                  "DIGITAL_OUT" = Configure Digital Output ASCII String
    '                  "DOUT"        = Set Digital Output   ASCII String
    '
    '*INPUT* Chan  -- Channel Selection.
    '    8 = all digital channels for the digital configuration types
    '*INPUT* Value --  Value to write.
    '
    '*OUTPUT* Return Function name = 1 on Success
    '                                0 on Failure
    '
    '   
    Public Function ISOLYNX_WR(ByVal Type As String, ByVal Chan As Short, ByVal Value As String) As Boolean
        Static i As Short
        Static tmp As Short
        ISOLYNX_WR = True
        On Error GoTo ErrHandler

        Select Case Type
            Case "SCAN_MODE"    '  Set the scan mode
                ' Scan mode is changed through the Main form combo text. Chan values other than 0
                ' to 2 leave it unchanged.
                If Chan = 0 Then Main.cboScanMode.Text = "CONFIG"
                If Chan = 1 Then Main.cboScanMode.Text = "CONTIN"
                If Chan = 2 Then Main.cboScanMode.Text = "BUFFER"

            Case "SCAN_SIZE"
                ' The sample size is ten times Chan, so Chan 10 sets 100.
                Analog_IO.Set_Sample_Size(CShort(Chan * 10))

            Case "ANALOG_OUT"   '  Set Analog output
                ' Value is converted before the channel check, so non-numeric text errors even for
                ' an invalid channel.
                tmp = CShort(Value)
                ' Only outputs 0 to 3 are accepted. Any other channel returns False.
                If (Chan >= 0 And Chan < 4) Then
                    Analog_IO.Set_Analog_Out(tmp, CByte(Chan))
                    ' Counts are shown in volts at 1.2207 mV per count, so 2048 shows 2.500.
                    lblAnalogOut(Chan).Text = Format(tmp * 1.2207 / 1000, "#0.000")
                Else
                    ISOLYNX_WR = False
                End If
                Delay_Miliseconds(200)

            Case "CAL_AOUT"
                Calibrate_DAC(Chan)

            Case "CAL_AIN_OFFSET"
                Calibrate_Analog_Input_Offset(Chan, CSng(Value))

            Case "CAL_AIN_GAIN"
                Calibrate_Analog_Input_Gain(Chan, CSng(Value))

            Case "DIGITAL_VAC"
                ' Chan 8 applies the configuration to all eight digital channels. The same rule
                ' holds for the other digital configuration cases.
                If Chan = 8 Then
                    For i = 0 To 7
                        Digital_IO.Configure_Digital_Channel(CByte(i), 0)
                    Next i
                Else
                    Digital_IO.Configure_Digital_Channel(CByte(Chan), 0)
                End If

            Case "DIGITAL_DFT"
                If Chan = 8 Then
                    For i = 0 To 7
                        Digital_IO.Configure_Digital_Default(i, CShort(Value))
                    Next i
                Else
                    Digital_IO.Configure_Digital_Default(Chan, CShort(Value))
                End If

            Case "DIGITAL_IN"
                If Chan = 8 Then
                    For i = 0 To 7
                        Digital_IO.Configure_Digital_Channel(CByte(i), 1)
                    Next i
                Else
                    Digital_IO.Configure_Digital_Channel(CByte(Chan), 1)
                End If

            Case "DIGITAL_OUT"
                If Chan = 8 Then
                    For i = 0 To 7
                        Digital_IO.Configure_Digital_Channel(CByte(i), 2)
                    Next i
                Else
                    Digital_IO.Configure_Digital_Channel(CByte(Chan), 2)
                End If

            Case "DOUT"
                tmp = CShort(Value)  ' Set digital channel state
                If Chan >= 0 And Chan < 8 Then
                    Digital_IO.Set_Digital_Output(Chan, tmp)
                Else
                    ISOLYNX_WR = False
                End If

            Case "DOUT_ALL"
                tmp = CShort(Value)
                ' Value is split into bits from channel 7 down. For example 5 turns on channels 2
                ' and 0 and turns off the rest. Values above 255 turn every channel on, and
                ' negative values turn all of them off.
                For i = 0 To 7
                    If (tmp >= (2 ^ (7 - i))) Then
                        Digital_IO.Set_Digital_Output(7 - i, 1)
                        tmp = tmp - (2 ^ (7 - i))
                    Else
                        Digital_IO.Set_Digital_Output(7 - i, 0)
                    End If
                Next i

            Case "WRITE_ALARM"   ' Alert Inhibit Time0 & Time1 and Alert Inhibit cycle
                ' Chan offsets each register base, so Chan 2 writes 8194, 8210 and 8258.
                ' CLEAR_ALARM writes zero to the same three registers.
                WriteSingleRegister(CUShort(8192 + Chan), 11300) 'Alert Inhibit Time0
                WriteSingleRegister(CUShort(8208 + Chan), 1000)   'Alert Inhibit Time1
                WriteSingleRegister(CUShort(8256 + Chan), 20)    ' Alert Inhibit cycle

            Case "CLEAR_ALARM"   ' Alert Inhibit Time0 & Time1 and Alert Inhibit cycle
                WriteSingleRegister(CUShort(8192 + Chan), 0) 'Alert Inhibit Time0
                WriteSingleRegister(CUShort(8208 + Chan), 0)   'Alert Inhibit Time1
                WriteSingleRegister(CUShort(8256 + Chan), 0)    ' Alert Inhibit cycle

            Case "SERIAL_NO"
                WriteSerialNumber(SerialNumber)    ' Write Serial number

            Case "DATE_CODE"
                ' The prompt repeats until the operator confirms with Yes and the entry is not
                ' empty. A cancelled InputBox returns an empty string and so asks again. The MMYY
                ' format is not checked.
                Do
                    DateCode = InputBox("Please input the Date Code. In format MMYY two digits for Month and two digits for Year.")
                    MessageDisplay.DisplayMessage = "Is this the correct Date Code = " & DateCode
                    MessageDisplay.DisplayType = 2
                    MessageDisplay.Show()
                    ' DoEvents keeps the form responsive while the code waits for the dialog to
                    ' hide.
                    Do While MessageDisplay.Visible
                        System.Windows.Forms.Application.DoEvents()
                    Loop
                Loop While MsgBoxResponse = MsgBoxResult.No Or DateCode = ""
                WriteDateCode(DateCode)  ' Write Date code.

            Case "SAVE"
                ' Chan 1 and 2 save analog settings, 3 saves the digital configuration and 4
                ' writes 68 to register 33390. Any other Chan does nothing.
                If Chan = 1 Then
                    Analog_IO.Save_Analog_Settings(Chan)
                ElseIf Chan = 2 Then
                    Analog_IO.Save_Analog_Settings(Chan)
                ElseIf Chan = 3 Then
                    Digital_IO.DIO_Configuration_Save()
                ElseIf Chan = 4 Then
                    WriteSingleRegister(33390, 68)
                End If

            Case "RST_SCNLIST"
                Dim scan_list() As Short
                ' Programs channels 0 to 11 in order, with a count of 12.
                scan_list = New Short() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 0}
                Analog_IO.Program_Scan_List(scan_list, 12)

            Case Else           'Error - invalid Type
                ISOLYNX_WR = False
        End Select

        Exit Function
ErrHandler:
        Error_Message = "ISOLYNX_WR Function Error. " & vbCr & "Command Type = " & Type & vbCr & "Channel = " & CStr(Chan) & vbCr & "Value = " & Value & vbCr & "Error Description = " & Err.Description
        MsgBox(Error_Message)
        'Send an error message and Abort.
        ISOLYNX_WR = False
    End Function
    ''' <summary>
    ''' Sets up the DIO counter functions. Counter 0 and 1 are the only ones with a function combo
    ''' and arm support.
    ''' </summary>
    Public Function ISOLYNX_SF_WR(ByVal Type As String, ByVal Counter As Short, ByVal Funct As Short, ByVal Value As String) As Boolean
        ISOLYNX_SF_WR = True
        On Error GoTo ErrHandler
        Select Case Type
            Case "FUNCT"
                ' The combo is set first and given 100 ms before Function_Select is applied.
                If Counter = 0 Then Main.cboDIOFunctions_0.SelectedIndex = Funct
                If Counter = 1 Then Main.cboDIOFunctions_1.SelectedIndex = Funct
                Delay_Miliseconds(100)
                Main.Function_Select(CByte(Counter), CByte(Funct))
            Case "ARM"
                If Counter = 0 Or Counter = 1 Then Main.DIO_Function_Arm(CByte(Counter))
            Case "FREQ"
                ' FREQ does no bounds check, so Counter must be a valid DIO_Counter index.
                DIO_Counter(Counter).Frequency_Out = CInt(Value)
                DIO_Write_Function_Settings(Counter)
            Case Else
                ISOLYNX_SF_WR = False
        End Select

        Exit Function
ErrHandler:
        Error_Message = "ISOLYNX_SF_WR Function Error. " & vbCr & "Command Type = " & Type & vbCr & "Counter = " & CStr(Counter) & vbCr & "Functunction = " & CStr(Funct) & vbCr & "Value = " & Value & vbCr & "Error Description = " & Err.Description
        MsgBox(Error_Message)
        'Send an error message and Abort.
        ISOLYNX_SF_WR = False
    End Function

    ''' <summary>
    ''' Reads a counter's function or its frequency. For FREQ?, a Counter other than 0 or 1 leaves
    ''' Result unchanged and still returns True.
    ''' </summary>
    Public Function ISOLYNX_SF_RD(ByVal Type As String, ByVal Counter As Short, ByRef Result As Single) As Boolean
        ISOLYNX_SF_RD = True


        On Error GoTo ErrHandler
        Select Case Type
            Case "FUNCT?"   ' Read frequency Counter function.
                Result = Cntr_Function(Counter)

            Case "FREQ?"    ' Read frequency
                If Counter = 0 Or Counter = 1 Then Result = DIO_Counter(Counter).Frequency
            Case Else
                ISOLYNX_SF_RD = False


        End Select
        Exit Function
ErrHandler:
        Error_Message = "ISOLYNX_SF_RD Function Error. " & vbCr & "Command Type = " & Type & vbCr & "Counter = " & CStr(Counter) & vbCr & "Error Description = " & Err.Description
        MsgBox(Error_Message)
        'Send an error message and Abort.
        ISOLYNX_SF_RD = False
    End Function

    '   
    '   MISCELANEOUS()
    '   Accepts a read command parameter type.
    '   Does a miscelaneous test system command.
    '
    '*INPUT* Type  --  The miscellaneous command type.
    '                  "INPUT" = Isolynx system operator requested input.
    '                  Program provides values for:
    '                  Type     Value1   Value2      Result
    '                  "INPUT"  "8"      "Enter Channel Number:"
    '                          "Enter Channel Number: = "
    '                          Program takes result and verifies that
    '                          it is within the 0 to Value1 range of channels.
    '                          Result = answer provided by operator. 
    '                  "WAIT"  "Any Value"  "Put control switch in Normal position"
    '                          "Put control switch in Normal position"
    '                          Result = answer provided by operator.
    '                          
    '                  "DELAY"  "Length of delay"  "Time in seconds"
    '                          "Time in seconds"
    '                          Result = answer provided by operator.
    '                          
    '                  "ABORT"  "TRUE"     ""
    '                           abort the test and shut down the power.
    '                           Result = ""
    '                  "ABORT"  "FALSE"  
    '*INPUT* Value1 -- A test condition value or limit.
    '                   "######.##  for most test previously specified.
    '
    '*OUTPUT* Return Function name = 1 on Success
    '                                0 on Failure
    '   
    Public Function MISCELANEOUS(ByVal Type As String, ByVal Value1 As String, _
           ByVal Value2 As String, ByRef Result As String) As Boolean
        Static Delay_Time As Short
        Static Chan As UShort
        Static Max_Channel As UShort

        MISCELANEOUS = True
        On Error GoTo ErrHandler
        Select Case Type
            Case "INPUT"
                Do
                    Result = InputBox(Value2, "Isolynx 8B Test program", 0)
                    ' Only prompts that start with "Input Analog" are checked against 0 to Value1,
                    ' and an invalid answer asks again. A negative or non-numeric answer fails in
                    ' CUShort and goes to ErrHandler.
                    If Mid(Value2, 1, 12) = "Input Analog" Then
                        Chan = CUShort(Result)
                        Max_Channel = CUShort(Value1)
                        If Chan > Max_Channel Then
                            MessageDisplay.DisplayMessage = Chan.ToString & " is an invalid Channel Number. Valid Channel Numbers  are 0 to " & Max_Channel.ToString
                            MessageDisplay.DisplayType = 1
                            MessageDisplay.Show()
                            Do While MessageDisplay.Visible
                                System.Windows.Forms.Application.DoEvents()
                            Loop
                        Else
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop

            Case "WAIT"
                MessageDisplay.DisplayMessage = Value2
                MessageDisplay.DisplayType = 1
                MessageDisplay.Show()
                Do While MessageDisplay.Visible
                    System.Windows.Forms.Application.DoEvents()
                Loop

            Case "DELAY"
                'Delay duration is seconds
                Delay_Time = CShort(Value1)
                ' Value1 is multiplied by 100 before the call. Values above 327 overflow the Short
                ' and go to ErrHandler.
                Delay_Time = CShort(Delay_Time * 100)
                Delay_Miliseconds(Delay_Time)

            Case "ABORT"
                If Value1 = "TRUE" Then
                    ' The link is closed before output 1 of PWRE3649 is set to 0 and Abort_Test is
                    ' raised. Any Value1 other than "TRUE" does nothing.
                    If Is_Comm_Open() = True Then Close_Comm()
                    PWRE3649_WR("OUTPUT", 1, 0.0)
                    Abort_Test = True
                End If

            Case "QUESTION_YN"
                MessageDisplay.DisplayMessage = Value2
                MessageDisplay.DisplayType = 2
                MessageDisplay.Show()
                Do While MessageDisplay.Visible
                    System.Windows.Forms.Application.DoEvents()
                Loop
                ' Any answer other than Yes (6) or No (7) leaves Result unchanged.
                If MsgBoxResponse = 6 Then
                    Result = "YES"
                ElseIf MsgBoxResponse = 7 Then
                    Result = "NO"
                End If
            Case "PROGRAM_UC"
                Dim WshShell As Object
                Dim BatchFile As String
                WshShell = CreateObject("wscript.shell")
                BatchFile = FirmwareDirectory & Value1 & ".bat"

                If System.IO.File.Exists(BatchFile) Then
                    Do
                        ' This waits for the batch to finish in a normal window and stores its
                        ' exit code. Exit code 1 offers a retry, where Retry (4) runs the batch
                        ' again and Cancel (2) returns False.
                        MsgBoxResponse = WshShell.Run(BatchFile, 1, True)

                        If MsgBoxResponse = 1 Then
                            MessageDisplay.DisplayMessage = "Firmware programming failed. Would you like to Retry?"
                            MessageDisplay.DisplayType = 3
                            MessageDisplay.Show()
                            Do While MessageDisplay.Visible
                                System.Windows.Forms.Application.DoEvents()
                            Loop
                            If MsgBoxResponse = 4 Then
                                'retry
                            ElseIf MsgBoxResponse = 2 Then
                                MISCELANEOUS = False
                            End If
                        ElseIf MsgBoxResponse = 0 Then

                        End If
                    Loop Until MsgBoxResponse <> MsgBoxResult.Retry
                    WshShell = Nothing 'Shut down vscript
                Else
                    ' A missing batch file is reported but still returns True.
                    MsgBox("The file doesn't exist please check for file =" & BatchFile & " Then try again.")
                End If


            Case Else
                MISCELANEOUS = False
        End Select

        Exit Function
ErrHandler:
        Error_Message = "ISOLYNX_SF_RD Function Error. " & vbCr & "Command Type = " & Type & vbCr & "Value1 = " & Value1 & _
            " - Value2 = " & Value2 & vbCr & "Error Description = " & Err.Description
        MsgBox(Error_Message)
        'Send an error message and Abort.
        MISCELANEOUS = False
    End Function

    ''' <summary>
    ''' Returns the Number-th comma-separated field, counting from 1, so ("A,B,C", 2) gives "B". A
    ''' Number of 0 returns Nothing.
    ''' </summary>
    Function ExtractStr(ByVal Name As String, ByVal Number As Integer) As String
        Dim i, j As Integer
        Dim k As Integer
        Dim tmp As String
        Dim temp1 As String

        j = 0
        k = 1
        temp1 = Nothing
        For i = 0 To Number - 1
            temp1 = Nothing
            ' j counts the characters used outside commas and stops the scan once the string is
            ' exhausted.
            Do While (j <= Len(Name))
                tmp = Mid(Name, k, 1)
                If tmp = "," Then
                    k = k + 1
                    Exit Do
                End If
                temp1 = temp1 & tmp
                k = k + 1
                j = j + 1
            Loop

        Next i
        ExtractStr = temp1
        Exit Function
    End Function
End Module
