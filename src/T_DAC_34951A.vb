''' <summary>
''' Drives the DAC channels of 34951A cards through the AG34980A helper routines by sending SCPI
''' text commands that query or set output state, source mode, voltage, current and the modulation
''' clock. DAC34951A holds one address entry per card. DAC34951A_RD and DAC34951A_WR both first pass
''' the caller's logical channel through Extract_StartChan, which turns it into that card's address
''' and shortens Qty to fit the card. Reads retry up to four times and parse the reply, while writes
''' are sent once and never read back. Delay is shared: DAC34951A_RD overwrites it, and
''' DAC34951A_RST sends with whatever value it last held.
''' </summary>
Module T_DAC_34951A

    ''' <summary>
    ''' One entry per card, indexed by card number minus 1, which is also the block of four logical
    ''' channels. An entry of 0 makes DAC34951A_RST skip that card, and Extract_StartChan rejects
    ''' any entry below 1000 times the block number.
    ''' </summary>
    Public DAC34951A(7) As UShort
    Dim Delay As UShort = 10

    Public Sub DAC34951A_RST(ByVal Card As UShort)

        ' Card is 1-based; only cards with a nonzero entry are sent SYST:CPON, and no reply is
        ' read.
        If DAC34951A(Card - 1) > 0 Then
            Dim Command As String = "SYST:CPON " & Card
            Writte_AG34980A(Command, False, Delay)
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when a reply was fully parsed into Result, so Result must hold at least
    ''' the trimmed Qty values.
    ''' </summary>
    Public Function DAC34951A_RD(ByVal Type As String, ByVal Start_Chan As UShort, ByVal Qty As Byte, ByRef Result() As Single) As Boolean
        Dim Line(10) As String
        Dim Errors As UShort = 15
        Dim Answer As String
        Dim Command As String
        Dim Complete As Boolean = False
        Dim temp1 As UShort
        Dim FlagValid As Boolean = True
        Dim Loop1 As UShort

        temp1 = 0
        Command = 0
        On Error GoTo errorDAC34951A_RD

        ' Start_Chan becomes the card address here and Qty may shrink; because Qty is a Byte
        ' passed to a UShort ByRef parameter, VB copies the trimmed value back after the call.
        If Not Extract_StartChan(Start_Chan, Qty) Then
            Return False
        End If

        ' Allows up to four attempts: temp1 counts failed parses, and an invalid Type leaves the
        ' loop at once.
        Do While Not Complete And temp1 < 4
            Select Case Type

                Case "OUTPUT?"
                    If Qty > 1 Then Command = "OUTP? (@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")" Else Command = "OUTP? (@" & CStr(Start_Chan) & ")"

                Case "SOUR_MODE?"
                    If Qty > 1 Then Command = "SOUR:MODE? (@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")" Else Command = "SOUR:MODE? (@" & CStr(Start_Chan) & ")"

                Case "SOUR_VOLT?"
                    If Qty > 1 Then Command = "SOUR:VOLT? (@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")" Else Command = "SOUR:VOLT? (@" & CStr(Start_Chan) & ")"

                Case "SOUR_CURR?"
                    If Qty > 1 Then Command = "SOUR:CURR? (@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")" Else Command = "SOUR:CURR? (@" & CStr(Start_Chan) & ")"

                Case "CLK_OUT?"
                    ' Clock queries address the whole card and read one value; the card number is
                    ' the mapped address divided by 1000 and converted to UShort, so 1004 gives 1.
                    Dim Card As UShort = Start_Chan / 1000
                    Qty = 1
                    Command = "SOUR:MOD:CLOCK:STATE? " & CStr(Card)


                Case "CLK_FRQ?"
                    Dim Card As UShort = Start_Chan / 1000
                    Qty = 1
                    Command = "SOUR:MOD:CLOCK:FREQ? " & CStr(Card)

                Case Else
                    FlagValid = False

            End Select

            ' Multi-channel reads get a longer wait of 200 per channel, so Qty 3 gives 600. This
            ' also sets the module-level Delay used by DAC34951A_RST.
            If Qty > 1 Then
                Delay = Qty * 200
            Else
                Delay = 10
            End If

            If FlagValid = True Then
                Answer = Writte_AG34980A(Command, True, Delay)
                ' Mode replies are text, so each token is translated: VOLT becomes 1 and CURR
                ' becomes 2 in Result, and any other token clears Complete so the query is
                ' repeated.
                If Type = "SOUR_MODE?" Then
                    If Get_Text(Answer, Qty, Line) Then
                        Complete = True
                        For Loop1 = 0 To Qty - 1
                            If Line(Loop1) = "CURR" Then
                                Result(Loop1) = 2
                            ElseIf Line(Loop1) = "VOLT" Then
                                Result(Loop1) = 1
                            Else
                                Complete = False
                            End If
                        Next
                    End If
                Else
                    Complete = Get_Value(Answer, Qty, Result)
                End If

                If Complete = False Then temp1 += 1
            Else
                ' An unknown Type is reported and the loop ends; Complete stays False, so the
                ' error box below also appears.
                Command = "Command - " & Type & " - is invalid"
                MsgBox(Command, , "Invalid command to 34951A Card")
                Exit Do
            End If
        Loop

        ' After four failed attempts, or after an invalid Type, the instrument's error text is
        ' shown and False is returned.
        If Complete = False Then
            Command = "Command - " & Type & " - Returned the following error." & AG34980A_Get_Error()
            MsgBox(Command, , "ERROR with 34951A Card")
        End If
        Return Complete

' Any runtime error in the function jumps here; the text is kept in error_message as well as
' shown.
errorDAC34951A_RD:
        error_message = "Error in DAC34951A_RD. Command Type = " & Type & Chr(13) & "Start Channel = " & CStr(Start_Chan) & ". Quantity = " & CStr(Qty) & ". Value = " & Chr(13) & _
        "AG34980A Error = " & AG34980A_Get_Error() & Chr(13) & "Error Description = " & Err.Description

        MsgBox(error_message, , "ERROR with 34951A Card")
        Return False
    End Function
    ''' <summary>
    ''' True means only that Type and Value passed the checks and the command was sent, not that the
    ''' card applied it. SOUR_VOLT and SOUR_CURR ignore Value and only switch the source mode.
    ''' </summary>
    Public Function DAC34951A_WR(ByVal Type As String, ByVal Start_Chan As UShort, ByVal Qty As Byte, ByRef Value As Single) As Boolean
        Dim Command As String
        Dim Complete As Boolean = False
        Dim FlagValid As Boolean = True
        Dim temp1 As UShort

        temp1 = 0
        Command = 0
        On Error GoTo errorDAC34951A_WR

        ' Uses the same mapping and Qty trimming as DAC34951A_RD; an unmapped channel returns
        ' False without a message.
        If Not Extract_StartChan(Start_Chan, Qty) Then
            Return False
        End If


        Select Case Type
            Case "OUTPUT"
                If Value = 0 Or Value = 1 Then
                    If Qty > 1 Then Command = "OUTP:STAT " & Value & ",(@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")" Else Command = "OUTP:STAT " & Value & ",(@" & CStr(Start_Chan) & ")"
                Else
                    FlagValid = False
                End If
            Case "SOUR_VOLT"
                If Qty > 1 Then Command = "SOUR:MODE VOLT,(@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")" Else Command = "SOUR:MODE VOLT,(@" & CStr(Start_Chan) & ")"
            Case "SOUR_CURR"
                If Qty > 1 Then Command = "SOUR:MODE CURR,(@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")" Else Command = "SOUR:MODE CURR,(@" & CStr(Start_Chan) & ")"
            Case "SET_VOLT"
                ' Values outside -16 to 16 inclusive are reported as invalid, and nothing is sent.
                If Value >= -16 And Value <= 16 Then
                    If Qty > 1 Then Command = "SOUR:VOLT " & Value & ",(@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")" Else Command = "SOUR:VOLT " & Value & ",(@" & CStr(Start_Chan) & ")"
                Else
                    FlagValid = False
                End If
            Case "SET_CURR"
                ' The accepted current range is -0.02 to 0.02 inclusive.
                If Value >= -20 / 1000 And Value <= 20 / 1000 Then
                    If (Qty > 1) Then Command = "SOUR:CURR " & Value & ",(@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")" Else Command = "SOUR:CURR " & Value & ",(@" & CStr(Start_Chan) & ")"
                Else
                    FlagValid = False
                End If
            Case "SET_CLKF"
                Dim Card As UShort = Start_Chan / 1000
                ' Frequency has only an upper limit of 1000000, and the card number is computed as
                ' in the read clock queries.
                If (Value <= 1000000) Then Command = "SOUR:MOD:CLOCK:FREQ " & Value & "," & CStr(Card) Else FlagValid = False
            Case "SET_CLKON"
                Dim Card As UShort = Start_Chan / 1000
                If (Value = 0 Or Value = 1) Then Command = "SOUR:MOD:CLOCK:STATE " & Value & "," & CStr(Card) Else FlagValid = False
            Case Else
                FlagValid = False
        End Select

        If FlagValid = True Then
            Writte_AG34980A(Command, False, 10)
            ' Only voltage writes are followed by an extra Delay_Miliseconds(250) pause.
            If Type = "SET_VOLT" Then Delay_Miliseconds(250)
        Else
            Command = "Command - " & Type & " - is invalid"
            MsgBox(Command, , "Invalid command to 34951A Card")
        End If
        Return FlagValid

errorDAC34951A_WR:
        error_message = "Error in DAC34951A_WR. Command Type = " & Type & Chr(13) & "Start Channel = " & CStr(Start_Chan) & ". Quantity = " & CStr(Qty) & ". Value = " & CStr(Value) & Chr(13) & _
        "AG34980A Error = " & AG34980A_Get_Error() & Chr(13) & "Error Description = " & Err.Description

        MsgBox(error_message, , "ERROR with 34921A Card")
        Return False
    End Function
    ''' <summary>
    ''' Maps a logical channel to the card's address using the entry for its block of 4 channels,
    ''' which must be at least 1000 times the block number, or it returns False. It then trims Qty
    ''' so the range ends at channel offset 4.
    ''' For example, Start_Chan 3 with DAC34951A(0) = 1001 gives 1004, and Qty 3 is cut to 1.
    ''' </summary>
    Private Function Extract_StartChan(ByRef Start_Chan As UShort, ByRef Qty As UShort) As Boolean
        Dim Flag As Boolean = True
        Dim Loop1 As UShort = 1


        ' Block Loop1 holds logical channels up to 4*Loop1. The first block containing Start_Chan
        ' decides the card, and a channel beyond block 8 is rejected.
        Do While Loop1 <= 8
            If Start_Chan <= 4 * Loop1 Then
                If DAC34951A(Loop1 - 1) >= 1000 * Loop1 Then
                    ' Adds the entry minus the block's first-channel offset, so Start_Chan 6 in
                    ' block 2 with entry 2001 gives 6 + 2001 - 4 = 2003.
                    Start_Chan += DAC34951A(Loop1 - 1) - 4 * (Loop1 - 1)
                    ' Setting Loop1 to 9 ends the loop after the increment below.
                    Loop1 = 9
                Else
                    Flag = False
                    Return Flag
                End If
            ElseIf Loop1 = 8 Then
                Flag = False
                Return Flag
            End If
            Loop1 += 1
        Loop

        ' Splits the address into card and offset: 2003 / 1000 converts to 2, which leaves offset
        ' 3.
        Loop1 = Start_Chan / 1000
        Loop1 = Start_Chan - Loop1 * 1000

        ' The range may reach offset 4 at most: offset 3 with Qty 4 gives 7, which is over 5, so
        ' Qty becomes 2. An offset above 5 fails.
        If Loop1 + Qty > 5 Then
            If Loop1 > 5 Then
                Flag = False
            Else
                Qty = 5 - Loop1
            End If
        End If
        Return Flag
    End Function
End Module
