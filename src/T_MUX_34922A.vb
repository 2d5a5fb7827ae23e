Module T_MUX_34922A
    ''' <summary>
    ''' Index i - 1 holds the card's address base, which must be at least 1000 * i for channels up
    ''' to 70 * i.
    ''' </summary>
    Public MUX34922A(7) As UInt16
    ' MUX34922A is an array that is used to relate the number of channels/card. The switch module will
    ' fill the array during its initialization with the slot values of the cards that contain a MUX34922A.
    Dim Delay As Integer = 10    ' Delay is used to specify a delay in the program for the reading.
    ' When Qty = 1 the delay is fixed, otherwise it depends on the Delay_Interval.
    ' The PCL is equivalent to the Integration Time.
    Dim Delay_Interval As Integer = 300 ' Delay_Interval is a variable that is used to specify the interval delay
    ' depending on the type of reading performed on the switch module.
    Dim VDCset As Single = 10, VDCres As Single = 0.00001    ' VDCset and VDCres are used to set the range and resolution of the VDC
    Dim VDCDelay As UInt16 = 380          ' VDCDelay is used to specify the VDC conversion delay
    Dim FRQset As Single = 1000, FRQres As Single = 0.001    ' FRQset and FRQres are used to set the range and resolution of the Frequency
    Dim FRQDelay As Integer = 380          ' FRQDelay is used to specify the FRQ conversion delay
    Dim RESset As Single = 100000, RESres As Single = 0.1    ' RESset and RESres are used to set the range and resolution of the Resistance
    Dim RESDelay As UInt16 = 380          ' RESDelay is used to specify the RES conversion delay

    Public Sub MUX34922A_RST(ByVal Card As UInt16)
        Dim CmdStr As String
        ' Card is the position 1 to 8, kept in entry Card - 1. An entry of 0 means no 34922A was
        ' recorded there, so nothing is sent. A position of 0 or above 8 raises an error here.
        If MUX34922A(Card - 1) > 0 Then
            CmdStr = "SYST:CPON " & CStr(Card)
            Writte_AG34980A(CmdStr, False, Delay) ' Reset the 34922A switch module
        End If
    End Sub

    ''' <summary>
    ''' The call returns True only when a reading was parsed. Result then holds Qty rounded values.
    ''' </summary>
    Public Function MUX34922A_RD(ByVal Type As String, ByVal Start_Chan As UInt16, ByVal Qty As Byte, _
        ByRef Result() As Single) As Boolean   ' Result() is used to return the readings of the command
        ' sent to this function.
        Dim i As UInt16
        Dim A, F As UInt16
        Dim ERR_STATUS As Boolean = False
        Dim data_string, Z, X As String
        Dim sCommandResult As Boolean = True ' True (Command is one of the listed Types), False (Command is invalid).
        X = ""
        On Error GoTo L0
        ' Start_Chan and Qty come back changed by reference. The channel list and Delay below use
        ' the absolute address and the shortened count.
        If Not Extract_StartChan(Start_Chan, Qty) Then Return False ' Convert the channel number.
        A = Len(Type)
        ' An empty Type makes Mid raise an error and go to L0. A type without "+" always gets 400
        ' per channel. The "+" cases set their own interval inside the loop.
        If Mid(Type, A, 1) <> "+" Then  ' The "+" sign is used to specify that the command will have Range and PCL(Resolution)
            Delay_Interval = 400    ' associated with it. Thus we must insert a separate Delay Interval that takes into consideration
        End If                              ' the effect of these parameters on the time for the reading.
        ' ERR_STATUS is True when Get_Value parsed the reply. The query is sent up to 4 times
        ' before the error report.
        While (Not ERR_STATUS) And (F < 4)
            Select Case Type
                Case "VDC"
                    If Qty > 1 Then
                        X = "MEAS:VOLT:DC? (@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")"
                    Else
                        X = "MEAS:VOLT:DC? (@" & CStr(Start_Chan) & ")"
                    End If
                Case "VDC+"
                    If Qty > 1 Then
                        X = "MEAS:VOLT:DC? " & CStr(VDCset) & "," & CStr(VDCres) & ", (@" _
                                & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")"
                    Else
                        X = "MEAS:VOLT:DC? " & CStr(VDCset) & "," & CStr(VDCres) & ", (@" _
                                & CStr(Start_Chan) & ")"
                    End If
                    Delay_Interval = VDCDelay
                Case "FREQ"
                    If Qty > 1 Then
                        X = "MEAS:FREQ? (@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")"
                    Else
                        X = "MEAS:FREQ? (@" & CStr(Start_Chan) & ")"
                    End If
                Case "FREQ+"
                    If Qty > 1 Then
                        X = "MEAS:FREQ? " & CStr(FRQset) & "," & CStr(FRQres) & ", (@" _
                                & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")"
                    Else
                        X = "MEAS:FREQ? " & CStr(FRQset) & "," & CStr(FRQres) & ", (@" & CStr(Start_Chan) & ")"
                    End If
                    Delay_Interval = FRQDelay
                Case "RES"
                    If Qty > 1 Then
                        X = "MEAS:RES? (@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")"
                    Else
                        X = "MEAS:RES? (@" & CStr(Start_Chan) & ")"
                    End If
                Case "RES+"
                    If Qty > 1 Then
                        X = "MEAS:RES?  " & CStr(RESset) & "," & CStr(RESres) & ", (@" _
                                & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")"
                    Else
                        X = "MEAS:RES?  " & CStr(RESset) & "," & CStr(RESres) & ", (@" _
                                & CStr(Start_Chan) & ")"
                    End If
                    Delay_Interval = RESDelay
                Case "FRES"
                    If Qty > 1 Then
                        X = "MEAS:FRES? (@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")"
                    Else
                        X = "MEAS:FRES? (@" & CStr(Start_Chan) & ")"
                    End If
                Case "FRES+"
                    If Qty > 1 Then
                        X = "MEAS:FRES? " & CStr(RESset) & "," & CStr(RESres) & ", (@" _
                                & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")"
                    Else
                        X = "MEAS:FRES? " & CStr(RESset) & "," & CStr(RESres) & ", (@" & CStr(Start_Chan) & ")"
                    End If
                    Delay_Interval = RESDelay
                Case "RTD85"
                    If Qty > 1 Then
                        X = "MEAS:TEMP? RTD,85, (@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")"
                    Else
                        X = "MEAS:TEMP? RTD,85, (@" & CStr(Start_Chan) & ")"
                    End If
                Case "RTD91"
                    If Qty > 1 Then
                        X = "MEAS:TEMP? RTD,91, (@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")"
                    Else
                        X = "MEAS:TEMP? RTD,91, (@" & CStr(Start_Chan) & ")"
                    End If
                Case "THER_2.2K"
                    If Qty > 1 Then
                        X = "MEAS:TEMP? THER,2252, (@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")"
                    Else
                        X = "MEAS:TEMP? THER,2252, (@" & CStr(Start_Chan) & ")"
                    End If
                Case "THER_5K"
                    If Qty > 1 Then
                        X = "MEAS:TEMP? THER,5000, (@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")"
                    Else
                        X = "MEAS:TEMP? THER,5000, (@" & CStr(Start_Chan) & ")"
                    End If
                Case "THER_10K"
                    If Qty > 1 Then
                        X = "MEAS:TEMP? THER,10000, (@" & CStr(Start_Chan) & ":" & CStr(Start_Chan + Qty - 1) & ")"
                    Else
                        X = "MEAS:TEMP? THER,10000, (@" & CStr(Start_Chan) & ")"
                    End If
                Case Else
                    sCommandResult = False
            End Select
            If Qty > 1 Then
                ' The wait grows with the number of channels, e.g. 10 channels of "VDC+" with
                ' VDCDelay 380 give 3800. A single channel always waits 20.
                Delay = Qty * Delay_Interval
            Else
                Delay = 20
            End If
            If sCommandResult Then
                data_string = Writte_AG34980A(X, True, Delay)
                ERR_STATUS = Get_Value(data_string, Qty, Result)
                If ERR_STATUS Then
                    For i = 0 To Qty - 1
                        ' Format returns a string, and assigning it back to the Single rounds the
                        ' reading. For example, 1234.567 becomes 1234.6 and 0.1234567 becomes
                        ' 0.12346.
                        If Result(i) > 10000 Then Result(i) = Format(Result(i), "#0.")
                        ' The tests are strict, so readings of exactly 10000, 1000, 100, 10 or 1
                        ' are left as they are. Each line tests the value the line before may
                        ' already have rounded.
                        If Result(i) < 10000 Then If Result(i) > 1000 Then Result(i) = Format(Result(i), "#0.0")
                        If Result(i) < 1000 Then If Result(i) > 100 Then Result(i) = Format(Result(i), "#0.00")
                        If Result(i) < 100 Then If Result(i) > 10 Then Result(i) = Format(Result(i), "#0.000")
                        If Result(i) < 10 Then If Result(i) > 1 Then Result(i) = Format(Result(i), "#0.0000")
                        ' Negative readings also land here and keep 5 decimals.
                        If Result(i) < 1 Then Result(i) = Format(Result(i), "#0.00000")
                    Next
                Else
                    F = F + 1
                End If
            Else
                Z = "Command - " & Type & " - is invalid"
                MsgBox(Z, , "Invalid command to 34921A Card")
                Exit While
            End If
        End While
        ' This also runs after an invalid command, so that case shows both messages.
        If Not ERR_STATUS Then
            Z = "Command - " & Type & " - Returned the following error." & AG34980A_Get_Error()
            MsgBox(Z, , "ERROR with 34922A Card")
        End If
        Return ERR_STATUS
L0:
        Error_Message = "Error in MUX34922A_RD. Command Type = " & Type & vbCr _
                   & "Start Channel = " & CStr(Start_Chan) & ". Quantity = " & CStr(Qty) & vbCr _
                   & "AG34980A Error = " & AG34980A_Get_Error() & vbCr & "Error Description = " & Err.Description
        MsgBox(Error_Message, , "ERROR with 34922A Card")
        Return False
    End Function

    Public Function MUX34922A_SET(ByVal Type As String, ByVal Range As Single, _
                            ByVal Resolution As Single) As Boolean   ' The Range parameter is used to specify the range
        ' of the measurement. The Resolution parameter is
        ' used to specify the integration time of the A/D reading.
        Dim PCL As Single = 0      ' Variable that relates the resolution to the integration time.
        Dim ReturnStatus As Boolean = False
        On Error GoTo L0
        ' A Type not listed here returns False without a message. All saved settings stay
        ' unchanged.
        Select Case Type                                    ' Set the different types of Measurement.
            Case "VDCSET"
                ' 0.1F is a Single literal so that it matches a Single Range of 0.1. A Double 0.1
                ' would not compare equal.
                If (Range = 0.1F) Or (Range = 1) Or (Range = 10) Or (Range = 100) Or _
                    (Range = 300) Then    ' Used to program the 34922A multiplexer for measuring DC Voltage.
                    ' Resolution goes through CStr so the Single 0.02 is compared as "0.02". CDbl
                    ' of the Single itself would not equal the Double 0.02.
                    If PCL_Value(CStr(Resolution), PCL) Then    ' Select the proper integration to specify
                        VDCset = Range                              ' a resolution.
                        ' The delay is stored as UInt16, so fractions round. For example,
                        ' resolution 0.02 gives 1 and 0.2 gives 8.
                        VDCDelay = 38 * Resolution
                        ' For example, range 10 at resolution 1 gives 10 * 0.000003 = 0.00003 as
                        ' the resolution sent in "VDC+".
                        VDCres = VDCset * PCL                       ' The Resolution must be very exact since it determines
                        ReturnStatus = True                         ' the integrated time of the reading.
                    Else
                        MsgBox("PCL Value is INVALID")
                        ReturnStatus = False
                    End If
                Else
                    MsgBox("RANGE Value is INVALID")
                End If
            Case "FREQSET"
                If (Range >= 3) And (Range <= 300000) Then  ' Used to program the 34922A multiplexer for measuring Frequency.
                    If PCL_Value(CStr(Resolution), PCL) Then
                        FRQset = Range
                        ' Range is at least 3 here, so this branch is taken only for exactly 3.
                        If Range <= 3 Then
                            FRQDelay = 638 * Resolution
                        ElseIf Range <= 200 Then
                            FRQDelay = 338 * Resolution
                        Else
                            FRQDelay = 138 * Resolution
                        End If
                        FRQres = FRQset * PCL
                        ReturnStatus = True
                    Else
                        MsgBox("PCL Value is INVALID")
                        ReturnStatus = False
                    End If
                Else
                    MsgBox("RANGE Value is INVALID")
                End If
            Case "RESSET"
                ' Used to program the 34922A multiplexer for measuring Resistance.
                If (Range = 100) Or (Range = 1000) Or (Range = 10000) Or _
                    (Range = 100000) Or (Range = 1000000) Or (Range = 10000000) Or (Range = 100000000) Then
                    If PCL_Value(CStr(Resolution), PCL) Then
                        RESset = Range
                        ' 100 to 10000 ohm use 20, 100 k and 1 M use 48, and 10 M and 100 M use
                        ' 220 per unit of resolution.
                        If Range < 100000 Then
                            RESDelay = 20 * Resolution
                        ElseIf Range < 10000000 Then
                            RESDelay = 48 * Resolution
                        Else
                            RESDelay = 220 * Resolution
                        End If
                        RESres = RESset * PCL
                        ReturnStatus = True
                    Else
                        MsgBox("PCL Value is INVALID")
                        ReturnStatus = False
                    End If
                Else
                    MsgBox("RANGE Value is INVALID")
                End If
        End Select
        Return ReturnStatus
L0:
        Error_Message = "Error in MUX34922A_SET. Command Type = " & Type & vbCr _
                   & "Range = " & CStr(Range) & ". Resolution = " & CStr(Resolution) & vbCr _
                   & "AG34980A Error = " & AG34980A_Get_Error() & vbCr & "Error Description = " & Err.Description
        MsgBox(Error_Message, , "ERROR with 34922A Card")
        Return False
    End Function

    ''' <summary>
    ''' This accepts only the eight listed integration values and gives their resolution fraction.
    ''' Any other value returns False and leaves Result unchanged.
    ''' </summary>
    Private Function PCL_Value(ByVal PCL As String, ByRef Result As Single) As Boolean
        PCL_Value = True
        If CDbl(PCL) = 0.02 Then
            Result = 0.0001
        ElseIf CDbl(PCL) = 0.2 Then
            Result = 0.00001
        ElseIf CDbl(PCL) = 1 Then
            Result = 0.000003
        ElseIf CDbl(PCL) = 2 Then
            Result = 0.0000022
        ElseIf CDbl(PCL) = 10 Then
            Result = 0.000001
        ElseIf CDbl(PCL) = 20 Then
            Result = 0.0000008
        ElseIf CDbl(PCL) = 100 Then
            Result = 0.0000003
        ElseIf CDbl(PCL) = 200 Then
            Result = 0.00000022
        Else
            PCL_Value = False
        End If
    End Function
    ''' <summary>
    ''' Turns a channel number into the card's absolute address, e.g. channel 5 with MUX34922A(0) =
    ''' 1000 becomes 1005. It returns False if the channel does not fit, and it can shorten Qty.
    ''' </summary>
    Private Function Extract_StartChan(ByRef Start_Chan As UInt16, ByRef Qty As UInt16) As Boolean
        Dim i As UInt16
        Extract_StartChan = True
        For i = 1 To 8
            If Start_Chan <= 70 * i Then
                ' Only an entry of at least 1000 * i counts as a card for this block of 70
                ' channels. A block with no card gives False.
                If MUX34922A(i - 1) >= 1000 * i Then
                    Start_Chan = Start_Chan + (MUX34922A(i - 1) - 70 * (i - 1))
                    ' Setting i past 8 ends the For loop after the first match.
                    i = 9 'Exit For i
                Else
                    Extract_StartChan = False
                    GoTo L0
                End If
            ElseIf i = 8 Then
                Extract_StartChan = False
                GoTo L0
            End If
        Next
        ' "/" divides as floating point and the UInt16 assignment rounds the result. For 1005 this
        ' gives 1, so the next line leaves channel 5 on that card.
        i = Start_Chan / 1000
        i = Start_Chan - (i * 1000)
        ' A range may not run past channel 70 of the card. For example, channel 65 with Qty 10
        ' gives Qty 6, which covers 65 to 70.
        If (i + Qty) > 71 Then
            If i > 71 Then
                Extract_StartChan = False
            Else
                Qty = 71 - i
            End If
        End If
L0:
    End Function
End Module
