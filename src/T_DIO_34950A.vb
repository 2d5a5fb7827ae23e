''' <summary>
''' DIO34950A has eight entries, and entry k-1 serves position k. Zero means no card. A used entry
''' must be at least 1000*k, and its value is added to local channel numbers, so 1000 turns 103 into
''' 1103.
''' </summary>
Module T_DIO_34950A

    'Every 34950A digital channel can be an input, output or I/O, but only one type at a time

    Public DIO34950A(7) As UShort
    ''' <summary>
    ''' Delay is passed unchanged to every Writte_AG34980A call in this module.
    ''' </summary>
    Dim Delay As UShort = 10

    Public Sub DIO34950A_RST(ByVal Card As UShort)

        ' SYST:CPON is sent only when the card's entry is nonzero. A zero entry sends nothing.
        If DIO34950A(Card - 1) > 0 Then
            Writte_AG34980A("SYST:CPON " & CStr(Card), False, Delay)
        End If

    End Sub


    ''' <summary>
    ''' Builds one query for a single channel or a Start_Chan:End_Chan range. It resends the query
    ''' until the reply parses or four parses have failed, and fills Result with one value per
    ''' channel.
    ''' </summary>
    Public Function DIO34950A_RD(ByVal Type As String, ByVal Start_Chan As UShort, ByVal Qty As UShort, ByRef Result() As Single) As Boolean

        'This function is a Read from the 34950A Digital I/O (DIO) Card subroutines.
        'This function is used to read the following from the 34950A card:
        '       data byte, digital input level, digital ouput level, I/O configuration,
        '           and polarity. See SCPI Command Reference Manual.
        'The following are the inputs to this function:
        '   Command(s):
        '       DIN? = DIO byte value on Input(s)
        '       DOUT? = DIO byte value to set on Output(s)
        '       INPUT? = Read state of the Input(s). The Input is set via DIO_WR function.
        '       DIG_LVL? = Read the digital output level
        '       POLARITY? = Read Logic polarity setting(s)
        '   Start_Chan = Start Channel number to Query
        '   Qty = Total number of channels to Query. if > 1, contiguous channels are Queried. if = 1, 1
        '       channel is Queried.
        'The following are the outputs of this function:
        '   Result() = Array of returned Query results. 
        '   DIO34950A_RD(true) = normal return (i.e. No errors) - execution of commands went OK.
        '   DIO34950A_RD(false) = Error return - execution of commands caused an error.

        Dim End_Chan, I As UShort
        Dim Command As String
        Dim Status As Boolean
        Dim Response As String
        Dim Answer(10) As String
        Dim LQ As UShort    'A read error lq will be greater than 0.
        Dim Valid As Boolean


        ' ************************************
        ' **       CHECK PARAMETERS         **
        ' ************************************


        'Initialize Values
        Status = False  'Status changes to True if correct parameters are received.
        Valid = True    'Valid is True if Command Type is valid as apposed to True if command types are correct.


        ' ************************************
        ' **            ERROR CHECK         **
        ' ************************************
        On Error GoTo Err_Handler
        Command = ""


        ' From here on, Start_Chan and End_Chan hold card channel numbers. Both the commands and
        ' the error message use these numbers rather than the values the caller passed.
        If Not Extract_StartChan(Start_Chan, Qty, End_Chan) Then
            Return False
        End If


        '************************************
        '**   Write DIO COMMAND to DMM     **
        '************************************

        Do Until Status = True Or LQ = 4

            Select Case Type
                Case "DIN?"     'Read the 34950A_DIO input(s)
                    If Qty > 1 Then
                        Command = "SENS:DIG:DATA:BYTE? (@" & Start_Chan & ":" & End_Chan & ")"
                    Else
                        Command = "SENS:DIG:DATA:BYTE? (@" & CStr(Start_Chan) & ")"
                    End If

                Case "DOUT?"     'Read the 34950A_DIO output(s)
                    If Qty > 1 Then
                        Command = "SOUR:DIG:DATA:BYTE? (@" & Start_Chan & ":" & End_Chan & ")"
                    Else
                        Command = "SOUR:DIG:DATA:BYTE? (@" & CStr(Start_Chan) & ")"
                    End If

                Case "INPUT?"   'Read the input value that is being read by the computer. This
                    'value is from DIO set by the above "CONF:DIG:DIR INP"
                    If Qty > 1 Then
                        Command = "CONF:DIG:DIR? (@" & Start_Chan & ":" & End_Chan & ")"
                    Else
                        Command = "CONF:DIG:DIR? (@" & CStr(Start_Chan) & ")"
                    End If

                Case "DIG_LVL?"   'Read the current digital output level of the 34950A_DIO card.
                    If Qty > 1 Then
                        Command = "SOUR:DIG:LEVEL? (@" & Start_Chan & ":" & End_Chan & ")"
                    Else
                        Command = "SOUR:DIG:LEVEL? (@" & CStr(Start_Chan) & ")"
                    End If

                Case "POLARITY?"    'State of the logic inversion for the input bits.
                    If Qty > 1 Then
                        Command = "CONF:DIG:POL? (@" & Start_Chan & ":" & End_Chan & ")"
                    Else
                        Command = "CONF:DIG:POL? (@" & CStr(Start_Chan) & ")"
                    End If

                Case Else
                    Valid = False


            End Select

            If Valid Then

                'Read Data
                Response = Writte_AG34980A(Command, True, Delay)

                'Get initial data header and string of delimited Strings.
                If Type = "POLARITY?" Or Type = "INPUT?" Then

                    ' Text replies are coded to match DIO34950A_WR: NORM and INP become 1, INV and
                    ' OUTP become 2. Any other word marks the attempt as failed, but the later
                    ' entries are still filled.
                    If Get_Text(Response, Qty, Answer) Then
                        Status = True
                        For I = 0 To Qty - 1
                            Select Case Answer(I)
                                Case "NORM", "INP"
                                    Result(I) = 1
                                Case "INV", "OUTP"
                                    Result(I) = 2
                                Case Else
                                    Status = False
                            End Select
                        Next
                    End If

                Else
                    Status = Get_Value(Response, Qty, Result)
                End If

                If Status = False Then
                    ' LQ counts failed parses only. The fourth failure ends the loop and shows the
                    ' instrument error.
                    LQ = LQ + 1
                End If
            Else
                Command = "Command - " & Type & " - is invalid"
                MsgBox(Command, , "Invalid command to 34950A Card")
                ' An unknown type is not retried. Status stays False, so the instrument error box
                ' is shown after the invalid-command box.
                Exit Do
            End If

        Loop

        If Status = False Then
            MsgBox(AG34980A_Get_Error(), , "ERROR with 34950A Card")
        End If
        ' This return keeps the normal path from running on into Err_Handler.
        Return Status

' Any run-time error in the routine lands here, such as writing past the end of Result, and the
' routine returns False.
Err_Handler:
        Error_Message = "Error in DIO34950A_RD. Command Type = " & Type & vbCr & _
            "Start Channel = " & CStr(Start_Chan) & ". Quantity = " & CStr(Qty) & vbCr & _
            "AG34980A Error = " & AG34980A_Get_Error() & vbCr & _
            "Error Description = " & Err.Description
        MsgBox(Error_Message, , "ERROR with 34950A Card")

        Return False

    End Function

    ' ===========================


    Public Function DIO34950A_WR(ByVal Type As String, ByVal Start_Chan As UShort, ByVal Qty As UShort, ByVal Value As Single) As Boolean

        'This function is a write to the 34950A_Digital I/O Card subroutines.
        'This function is used to the configure the 34950A_Digital I/O card.
        'The following are the inputs to this function:
        '   Commands:
        '       DOUT = Write DOUT byte value
        '       CFG_IN = Configure to Read Input(s)
        '       CFG_OUT = Configure Output(s)
        '       DOUT_LVL = DOUT level: Input or output
        '       POLARITY = Setting of the logic polarity:
        '           (1 = Normal or 2 = Inverted)
        '   Start_Chan = Start Channel number to Write To
        '   Qty = Total Number of channels to Write To. If > 1, contiguous channels are written to. If
        '       = 1, 1 channel is written to.
        '   Value = Either the Digital Output Byte Value (0-255) or the State of digital I/O level
        '       or polarity.
        'The following are the outputs of this function:
        '   DIO34950A_WR(true) = normal return (i.e. No errors) - execution of commands went OK.
        '   DIO34950A_WR(false) = Error return - execution of commands caused an error.


        Dim End_Chan, I As UShort
        Dim Command(1) As String
        Dim Status As Boolean
        Dim Valid As Boolean

        '*************************************
        '**  READ PARAMETERS to DIO34950A  **
        '*************************************

        'Initialize Values
        Status = False  'Status changes to True if correct parameters are received.
        Valid = True    'Valid is True if Command Type is valid as apposed to True if command types are correct.

        ' Builds up to two setting commands and sends them without reading a reply. A result of
        ' True means the type and value were accepted and the writes raised no error; it does not
        ' mean the card confirmed them.
        On Error GoTo Err_Handler
        Command(0) = ""
        Command(1) = ""

        If Not Extract_StartChan(Start_Chan, Qty, End_Chan) Then
            Return False
        End If

        '************************************
        '**   Write DOUT COMMAND to DMM     **
        '************************************


        Select Case Type

            Case "DOUT"     'Write to 34950A_DIO
                ' Values of 256 and above are refused before anything is sent.
                If Value < 256 Then
                    If Qty > 1 Then
                        Command(0) = "SOUR:DIG:DATA:BYTE " & CStr(Value) & " ,(@" & CStr(Start_Chan) & ":" & CStr(End_Chan) & ")"
                    Else
                        Command(0) = "SOUR:DIG:DATA:BYTE " & CStr(Value) & " ,(@" & CStr(Start_Chan) & ")"
                    End If
                Else
                    Valid = False
                End If


            Case "CFG_IN"   'Congiures the DIO card input so that it can be used to query an input level.

                    If Qty > 1 Then
                        ' The width command goes out before the direction command, in slot order.
                        ' Every type other than CFG_IN and CFG_OUT leaves the second slot empty.
                        Command(0) = "CONF:DIG:WIDT BYTE, (@" & CStr(Start_Chan) & ":" & CStr(End_Chan) & ")"
                        Command(1) = "CONF:DIG:DIR INP, (@" & CStr(Start_Chan) & ":" & CStr(End_Chan) & ")"
                    Else
                        Command(0) = "CONF:DIG:WIDT BYTE, (@" & CStr(Start_Chan) & ")"
                        Command(1) = "CONF:DIG:DIR INP, (@" & CStr(Start_Chan) & ")"
                    End If


            Case "CFG_OUT"  'Configures I/Os to be drivers (Outputs for I/O Type Connectors)

                If Qty > 1 Then
                    Command(0) = "CONF:DIG:WIDT BYTE, (@" & CStr(Start_Chan) & ":" & CStr(End_Chan) & ")"
                    Command(1) = "CONF:DIG:DIR OUTP, (@" & CStr(Start_Chan) & ":" & CStr(End_Chan) & ")"
                Else
                    Command(0) = "CONF:DIG:WIDT BYTE, (@" & CStr(Start_Chan) & ")"
                    Command(1) = "CONF:DIG:DIR OUTP, (@" & CStr(Start_Chan) & ")"
                End If

            Case "DOUT_LVL"  'Sets an I/O digital channel output level, TTL or CMOS
                If Qty > 1 Then
                    Command(0) = "SOUR:DIG:LEVEL " & CStr(Value) & ", (@" & CStr(Start_Chan) & ":" & CStr(End_Chan) & ")"
                Else
                    Command(0) = "SOUR:DIG:LEVEL " & CStr(Value) & ", (@" & CStr(Start_Chan) & ")"
                End If

            Case "POLARITY"  'Sets the logic inversion for digital channels.
                ' 1 and 2 are the same codes DIO34950A_RD returns for NORM and INV.
                If Value = 1 Then       '1 = Normal
                    If Qty > 1 Then
                        Command(0) = "CONF:DIG:POL NORM, (@" & CStr(Start_Chan) & ":" & CStr(End_Chan) & ")"
                    Else
                        Command(0) = "CONF:DIG:POL NORM, (@" & CStr(Start_Chan) & ")"
                    End If
                Else
                    If Value = 2 Then   '2 = Inverted
                        If Qty > 1 Then
                            Command(0) = "CONF:DIG:POL INV, (@" & CStr(Start_Chan) & ":" & CStr(End_Chan) & ")"
                        Else
                            Command(0) = "CONF:DIG:POL INV, (@" & CStr(Start_Chan) & ")"
                        End If
                    Else
                        Valid = False
                    End If
                End If

            Case Else
                Valid = False


        End Select

        If Valid = True Then
            For I = 0 To 1
                ' Skips the empty second slot, so only the commands that were built are sent.
                If Len(Command(I)) > 4 Then
                    Writte_AG34980A(Command(I), False, Delay)
                End If
            Next
        Else
            Command(0) = "Command - " & Type & " - is invalid"
            MsgBox(Command(0), , "Invalid command to 34950A Card")
        End If

        ' This return keeps the normal path out of Err_Handler.
        Return Valid

Err_Handler:
        Error_Message = "Error in DIO34950A_WR. Command Type = " & Type & vbCr & _
            "Start Channel = " & CStr(Start_Chan) & ". Quantity = " & CStr(Qty) & ". Value = " & CStr(Value) & vbCr & _
            "AG34980A Error = " & AG34980A_Get_Error() & vbCr & _
            "Error Description = " & Err.Description
        MsgBox(Error_Message, , "ERROR with 34950A Card")

        Return False

    End Function

    ' ===========================


    Public Function DIO34950A_CLKRD(ByVal Type As String, ByVal Start_Chan As UShort, ByRef Result() As Single) As Boolean

        'This function is a Read from the 34950A Digital I/O (DIO) Card subroutines.
        'This function is used to read an output digital clock rate, state, or level.
        'The following are the inputs to this function:
        '   Command(s):
        '       CLK_FRQ? = Digital Output Clock Rate
        '       CKL_OUT? = Digital Output Clock - Turns clock ON or OFF
        '       CLK_LVL? = Digital Output Clock Level
        '           All clocks are fixed duty cycle.
        '   Start_Chan = Start Channel number to Query
        'The following are the outputs of this function:
        '   Result() = Array of returned Query results. 
        '   DIO34950A_CLKRD(true) = normal return (i.e. No errors) - execution of commands went OK.
        '   DIO34950A_CLKRD(false) = Error return - execution of commands caused an error.

        Dim Slot As UShort
        Dim Command, Response As String
        Dim Status As Boolean
        Dim LQ As UShort = 0    'A read error lq will be greater than 0.
        Dim Valid As Boolean = True    'Valid is True if Command Type is valid as apposed to True if command types are correct.

        ' ************************************
        ' **            ERROR CHECK         **
        ' ************************************

        Status = False
        On Error GoTo Err_Handler

        ' ************************************
        ' **       CHECK PARAMETERS         **
        ' ************************************

        Command = ""

        ' Start_Chan is a card position here, not a channel; Extract_Slot turns it into the slot
        ' number.
        If Not Extract_Slot(Start_Chan, Slot) Then
            Return False
        End If

        '************************************
        '**   Write DIO COMMAND to DMM     **
        '************************************

        ' Read Status Byte - ready for an operation to be entered
        Do Until Status = True Or LQ = 4


            Select Case Type

                Case "CLK_FRQ?"
                    ' Only the slot number follows the query, with no channel list.
                    Command = "SOUR:MOD:CLOC:FREQ? " & CStr(Slot)

                ' The type strings CKL_OUT? and CKL_OUT are matched exactly as written, so callers
                ' must use this spelling.
                Case "CKL_OUT?"
                    Command = "SOUR:MOD:CLOC? " & CStr(Slot)

                Case "CLK_LVL?"
                    Command = "SOUR:MOD:CLOC:LEV? " & CStr(Slot)

                Case Else
                    Valid = False

            End Select

            If Valid = True Then

                Response = Writte_AG34980A(Command, True, Delay)

                ' One value is parsed per query, so Result needs at least one entry.
                Status = Get_Value(Response, 1, Result)

                If Status = False Then
                    LQ = LQ + 1
                End If

            Else
                ' An unknown type leaves at once without retrying. Only the invalid-command box is
                ' shown below, not the instrument error.
                Exit Do
            End If
        Loop

        If Valid = False Then
            Command = "Command - " & Type & " - is invalid"
            MsgBox(Command, , "Invalid command to 34950A Card")
        Else
            If Status = False Then
                MsgBox(AG34980A_Get_Error(), , "ERROR with 34950A Card")
            End If
        End If
        Return Status


Err_Handler:
        Error_Message = "Error in DIO34950A_CLKRD. Command Type = " & Type & vbCr & _
            "Start Channel = " & CStr(Start_Chan) & vbCr & _
            "AG34980A Error = " & AG34980A_Get_Error() & vbCr & _
            "Error Description = " & Err.Description
        MsgBox(Error_Message, , "ERROR with 34950A Card")

        Return False

    End Function

    ' ===========================


    Public Function DIO34950A_CLKWR(ByVal Type As String, ByVal Start_Chan As UShort, ByVal Value As Single) As Boolean

        'This function is a Write to the 34950A Digital I/O (DIO) Card subroutines.
        'This function is used to set the digital output clock Frequency, State or Levels
        'The following are the inputs to this function:
        '   Commands:
        '       CLK_FRQ = Digital Output Clock Rate
        '       CKL_OUT = Digital Output Clock - Turns Clock ON or OFF
        '       CLK_LVL = Digital Output Level - 0 to +5 vdc.
        'Start_Chan = Start Channel number to Write To
        'Value = Value to be Written.
        'The following are the outputs of this function:
        '   DIO34950A_CLKWR(true) = normal return (i.e. No errors) - execution of commands went OK.
        '   DIO34950A_CLKWR(false) = Error return - execution of commands caused an error.


        Dim Slot As UShort = 0
        Dim Command As String = ""
        Dim Valid As Boolean


        'Set Valid to True. If still True, correct command was written.
        Valid = True

        ' ************************************
        ' **            ERROR CHECK         **
        ' ************************************

        On Error GoTo Err_Handler

        ' ************************************
        ' **       CHECK PARAMETERS         **
        ' ************************************

        If Not Extract_Slot(Start_Chan, Slot) Then
            Return False
        End If

        Select Case Type

            Case "CLK_FRQ"
                ' Rates above 1,000,000 are refused.
                If Value <= 1000000 Then '1 MegaHz
                    ' The slot follows the value as the last parameter in each clock setting.
                    Command = "SOUR:MOD:CLOC:FREQ " & CStr(Value) & "," & CStr(Slot)
                Else
                    Valid = False
                End If

            Case "CKL_OUT"
                ' The state must be exactly 0 or 1.
                If Value = 0 Or Value = 1 Then
                    Command = "SOUR:MOD:CLOC " & CStr(Value) & "," & CStr(Slot)
                Else
                    Valid = False
                End If

            Case "CLK_LVL"
                ' The level must be above 0 and at most 5, so zero is refused.
                If Value > 0 And Value <= 5 Then
                    Command = "SOUR:MOD:CLOC:LEV " & CStr(Value) & "," & CStr(Slot)
                Else
                    Valid = False
                End If

            Case Else
                Valid = False

        End Select

        '************************************
        '**   Write DIO COMMAND to DMM     **
        '************************************

        If Valid = True Then
            ' The write reads no reply, so the returned True reflects only the checks above.
            Writte_AG34980A(Command, False, Delay)
        Else
            Command = "Command Type =" & Type & ", or Slot =" & CStr(Slot) & _
                ", or Value =" & CStr(Value) & ", is invalid. Correct and try again."
            MsgBox(Command, , "Invalid command to 34950A Card")
        End If

        Return Valid

Err_Handler:
        Error_Message = "Error in DIO34950A_CLKWR. Command Type = " & Type & vbCr & _
            "Start Channel = " & CStr(Start_Chan) & ". Value = " & vbCr & _
            "AG34980A Error = " & AG34980A_Get_Error() & vbCr & _
            "Error Description = " & Err.Description
        MsgBox(Error_Message, , "ERROR with 34950A Card")

        Return False

    End Function


    ''' <summary>
    ''' Rewrites Start_Chan and End_Chan in place into card channel numbers. Example: Start_Chan 3,
    ''' Qty 2 and DIO34950A(0) = 1000 give row 0, column 3, so Start_Chan = 1103 and End_Chan =
    ''' 1104. Returns False only when the run of Qty channels would pass column 8.
    ''' </summary>
    Private Function Extract_StartChan(ByRef Start_Chan As UShort, ByRef Qty As UShort, ByRef End_Chan As UShort) As Boolean

        ' This function extracts the Start Channel and the End Channel from
        ' the original CHANS string parameters (Start_Chan and Qty) at the top
        ' of the subprogram.

        Dim Count As UShort
        Dim Match As Boolean
        Extract_StartChan = True

        ' Uses the first position k with Start_Chan <= 10*k whose entry is at least 1000*k.
        ' Setting Maximizer to 9 inside ends the scan after that card, so its base is added only
        ' once.
        For Maximizer As UShort = 1 To 8
            ' Increments through DIO34950A() card parameters.
            If Start_Chan <= 10 * Maximizer Then
                ' If True, a card is found that falls within the scope of Start_Chan closest to Maximizer.
                If DIO34950A(Maximizer - 1) >= (1000 * Maximizer) Then
                    ' Rows are tested from 7 down to 0, so the first match is the highest row r
                    ' with Start_Chan > 10*r. Setting Count to 8 stops the loop, so the column
                    ' value is not reduced a second time.
                    For Count = 0 To 7
                        'Set Count to Mux Row with the highest channel number. This is 8 assuming 34932 Card is installed.
                        Match = Start_Chan > (7 - Count) * 10
                        If Match Then
                            'If Match = True, then we've found the Mux row pertaining to Start_Chan
                            Start_Chan = (Start_Chan - ((7 - Count) * 10))
                            'Start_Chan is changed to the Mux column only. From 1-4 for one Mux_Row and a 5-8 for the next Mux_Row.
                            If Start_Chan + (Qty - 1) <= 4 Then
                                ' Columns 1-4 map to the 101-104 bank. Example: column 2 with Qty
                                ' 3 gives Start_Chan 102 and End_Chan 2 + 100 + 2 = 104.
                                End_Chan = (Start_Chan + 100 + (Qty - 1))
                                'End_Chan is changed to Mux column.
                            ElseIf Start_Chan + (Qty - 1) <= 8 Then
                                ' if two channel rows are needed to read all channels.
                                ' Only two column rows are permetted due to the current 34932 card design.
                                End_Chan = (Start_Chan + 200 + (Qty - 5))
                                ' End_Chan is changed to Mux column.
                            Else
                                Extract_StartChan = False
                            End If
                            If Start_Chan < 5 Then Start_Chan = Start_Chan + 100
                            ' Order matters here: after adding 100 the value is above 8, so this
                            ' test only catches columns 5-8, which become 201-204 (5 + 196 = 201).
                            ' A run from column 3 with Qty 3 ends at 3 + 200 + (3 - 5) = 201, so
                            ' it covers 103:201.
                            If Start_Chan < 9 Then Start_Chan = Start_Chan + 196
                            'Modify numbered channel to match card and input-output designations.
                            Count = 8
                            'If Match = True then end second For-Next Loop - AKA search for channel row.
                        End If
                    Next Count
                    ' The entry is added as the card's base number, so with an entry of 2000 local
                    ' channel 201 becomes 2201.
                    Start_Chan = Start_Chan + DIO34950A(Maximizer - 1)
                    'Start Channel being set to channel number based on 34980A card number
                    End_Chan = End_Chan + DIO34950A(Maximizer - 1)
                    'End Channel being set to channel number based on 34980A card number.
                    Maximizer = 9
                    'Finished with first For-Next Loop
                End If
            End If
        Next Maximizer
        'Function returns: Start_Chan, which is changed to the Start Channel pertaining to the
        'specific card initialized, and End_Chan, which is the Start Channel + Qty to read.

    End Function

    ''' <summary>
    ''' Here Start_Chan is a card position from 1 to 8, not a channel. Example: Start_Chan 3 with
    ''' DIO34950A(2) = 3000 gives Slot 3. A value of 9 or more returns False.
    ''' </summary>
    Public Function Extract_Slot(ByVal Start_Chan As UShort, ByRef Slot As UShort) As Boolean

        'This function extracts the Slot number from the Start_Chan
        '  The Start_Chan number is determined by a function, Set_Chan, or
        '  a subprogram, Set_Chan_AG34980A and identifies the channel to
        '  read or write to.

        'This function returns:
        '  Slot identifies which DIO34950A card is used to take a reading.
        '  Extract_Slot() = True if Start_Chan has a legal value,
        '    or = False if Start_Chan has an illegal channel value.

        Extract_Slot = True
        If Start_Chan < 9 Then
            ' When the entry is below Start_Chan * 1000, Slot keeps its incoming value and the
            ' result stays True. Both callers start Slot at 0.
            If DIO34950A(Start_Chan - 1) >= (Start_Chan * 1000) Then
                ' CUShort rounds the quotient, so entries from 3000 to 3499 all give 3.
                Slot = CUShort(DIO34950A(Start_Chan - 1) / 1000)
            End If
        Else
            Extract_Slot = False
        End If

    End Function

End Module
