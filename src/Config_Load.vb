''' <summary>
''' Translates configuration between a text row format and device settings, in both directions.
''' Get_Config builds rows of the form LABEL=,value,value,..., each ended by CRLF, from the
''' Analog_IO, Digital_IO and DIO_Counter state. Decipher_Config_String takes one such row and its
''' row number, skips the label and pulls the fields in order with Get_Value. It then writes them
''' through WriteMultipleRegisters, WriteSingleRegister or the DIO counter routines. Row numbers 0
''' to 32 choose each destination, so rows must arrive with the numbering and field order Get_Config
''' produces. Both directions switch counters between function rows with DIO_Function_Select and put
''' both counters back to function 0 at the end of the counter rows.
''' </summary>
Module Config_Load
    ''' <summary>
    ''' Upper bounds are inclusive, so this is 21 rows by 12 columns; Cfg_Scan_List likewise holds
    ''' 49 entries.
    ''' </summary>
    Public Config(20, 11) As Short
    Public Cfg_Scan_List(48) As Short
    Public Cfg_Scan_List_Cnt As Short
    ''' <summary>
    ''' Data is one text row and Line is its zero-based row number, which decides how many fields
    ''' are read and where they go; a Line outside 0 to 32 matches no case, so nothing is written
    ''' after the label is skipped.
    ''' </summary>
    Public Sub Decipher_Config_String(ByVal Data As String, ByVal Line As Short)
        ' Scratch buffer of 51 Shorts; case 15 keeps the scan list count in slot 49, and the other
        ' cases fill from slot 0 upward. Get_Value returns strings, which are converted implicitly
        ' to Short on assignment.
        Dim Temp_Array(50) As Short
        Dim Temp_Str As String = Nothing
        Dim Dir_Str As String = Nothing
        Dim Ptr As Short
        Dim Index As Short
        Dim Dio_Slot As Short
        Dim Function_Setting_Row As Short

        ' Skips the label: the search starts at character 2 and stops at the first comma, so Data
        ' must hold a comma after its first character, and Ptr then moves one past it to the first
        ' value. For "CJC=,1,..." the comma is at 5 and Ptr ends at 6.
        Ptr = 1
        Do Until Temp_Str = ","
            Ptr = Ptr + 1
            Temp_Str = Mid(Data, Ptr, 1)
        Loop
        Ptr = Ptr + 1
        'From Scan_Interval to Cfg_Scan_List

        Select Case Line
            ' Each of these rows holds twelve values, one per analog input channel, sent as a
            ' 12-register block. Row 0 is the AINWT row, rows 1 to 4 are the four CJC rows and
            ' rows 5 to 14 are the ten ALARM rows of Get_Config.
            Case 0 To 14
                For Index = 0 To 11
                    Temp_Array(Index) = Get_Value(Data, Ptr)
                Next
                If Line = 0 Then
                    WriteMultipleRegisters(Ain_Avg_Wt_Addr, Temp_Array, 12)
                ElseIf Line < 4 Then
                    ' Related rows sit 16 registers apart, and each offset formula rebases its
                    ' group to zero: rows 1 to 3 go to CJC_Enable_Addr +0, +16, +32; rows 5 to 7
                    ' to Alarm_HighLow_Config_Addr +0, +16, +32 (5*16-80=0); rows 8 and 9 to
                    ' Alarm_HDB_Addr +0, +16; rows 10 to 12 to Alarm_HHLL_Config_Addr +0, +16,
                    ' +32; rows 13 and 14 to Alarm_HHDB_Addr +0, +16.
                    WriteMultipleRegisters(CJC_Enable_Addr + (Line - 1) * 16, Temp_Array, 12)
                ElseIf Line = 4 Then
                    WriteMultipleRegisters(CJC_EndTemp_Addr, Temp_Array, 12)
                ElseIf Line < 8 Then
                    WriteMultipleRegisters(Alarm_HighLow_Config_Addr + (Line * 16 - 80), Temp_Array, 12)
                ElseIf Line < 10 Then
                    WriteMultipleRegisters(Alarm_HDB_Addr + (Line * 16 - 128), Temp_Array, 12)
                ElseIf Line < 13 Then
                    WriteMultipleRegisters(Alarm_HHLL_Config_Addr + (Line * 16 - 160), Temp_Array, 12)
                ElseIf Line <= 14 Then
                    WriteMultipleRegisters(Alarm_HHDB_Addr + (Line * 16 - 208), Temp_Array, 12)
                End If

                'CFG list maps as follows: 0=ALARM,1=OUT,20-27=DIO_1 to DIO_8, 43-50=A-IN 1 to 8 ,255 is end of layout
            Case 15 'Scan List 
                ' Field order matches the AINBRST row: sample rate, sample size, list count, then
                ' the channels. Rate and size are written as soon as both are read. The count is
                ' parked in slot 49, and the channels then refill Temp_Array from slot 0, so at
                ' most 48 channels (Index 3 to 50) are taken.
                For Index = 0 To 50
                    If Index < 2 Then
                        Temp_Array(Index) = Get_Value(Data, Ptr)
                    ElseIf Index = 2 Then 'first empty location is number of scan items
                        WriteMultipleRegisters(Sample_Rate_Addr, Temp_Array, 2)
                        Temp_Array(49) = Get_Value(Data, Ptr)

                    ElseIf Index > 2 Then
                        Temp_Array(Index - 3) = Get_Value(Data, Ptr)
                    End If
                    ' Ends the For early by pushing Index past 50 once Get_Value has consumed the
                    ' whole string, so a short row stops reading at its end.
                    If Ptr >= Len(Data) Then Index = 51
                Next
                ' The count must be 0 to 48. A 255 marker goes right after the last channel and
                ' count+1 registers are written. For a count of 3, channels fill slots 0 to 2,
                ' slot 3 becomes 255 and 4 registers go to Scan_List_Addr. Any other count writes
                ' no scan list, though rate and size were already sent.
                If Temp_Array(49) >= 0 AndAlso Temp_Array(49) <= 48 Then
                    Temp_Array(Temp_Array(49)) = 255
                    WriteMultipleRegisters(Scan_List_Addr, Temp_Array, Temp_Array(49) + 1)
                End If
            Case 16 ' ai Read Start up options
                ' Reads the AOUT row: the four output defaults are written as one block, and the
                ' fifth value, the interval, is written as a single register.
                For Index = 0 To 4
                    Temp_Array(Index) = Get_Value(Data, Ptr)
                Next
                WriteMultipleRegisters(A_Out_Default_Addr, Temp_Array, 4)
                WriteSingleRegister(A_Out_Interval_Addr, Temp_Array(4))

            ' Row 17 is the DIO-CFG row and row 18 the DIO-DFT row, each with eight values, one
            ' per digital channel.
            Case 17 To 18 'Trig1 Trig2
                For Index = 0 To 7
                    Temp_Array(Index) = Get_Value(Data, Ptr)
                Next
                If Line = 17 Then
                    WriteMultipleRegisters(DIO_Config_Addr, Temp_Array, 8)
                Else
                    WriteMultipleRegisters(DIO_Default_Addr, Temp_Array, 8)
                End If

            Case 19 To 32 ' Digital I/O
                If Line < 21 Then
                    Dio_Slot = Line - 19
                    Function_Setting_Row = 1
                    DIO_Counter(Dio_Slot).Ticks_Per_Rev = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Input_0_Polarity = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Trigger_Selection = Get_Value(Data, Ptr)
                ElseIf Line < 23 Then
                    Dio_Slot = Line - 21
                    Function_Setting_Row = 2
                    DIO_Counter(Dio_Slot).Input_0_Polarity = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Debounce_Out_Enable = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Stay_On_Time = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Stay_Off_Time = Get_Value(Data, Ptr)
                ElseIf Line < 25 Then
                    Dio_Slot = Line - 23
                    Function_Setting_Row = 3
                    DIO_Counter(Dio_Slot).Time_Base = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Input_0_Polarity = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Number_Periods_To_Measure = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Sample_Weight_Average = Get_Value(Data, Ptr)
                ElseIf Line < 27 Then
                    Dio_Slot = Line - 25
                    Function_Setting_Row = 4
                    DIO_Counter(Dio_Slot).Time_Base = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Input_0_Polarity = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Input_1_Polarity = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Sample_Weight_Average = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Number_Intervals_To_Measure = Get_Value(Data, Ptr)
                ElseIf Line < 29 Then
                    Dio_Slot = Line - 27
                    Function_Setting_Row = 5
                    DIO_Counter(Dio_Slot).Frequency_Out = Get_Value(Data, Ptr)
                ElseIf Line < 31 Then
                    Dio_Slot = Line - 29
                    Function_Setting_Row = 6
                    DIO_Counter(Dio_Slot).Time_Base = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Output_1_Enable = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Period = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Output_0_Low_Time = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Output_1_Low_Time = Get_Value(Data, Ptr)
                ElseIf Line <= 32 Then
                    Dio_Slot = Line - 31
                    Function_Setting_Row = 7
                    DIO_Counter(Dio_Slot).Time_Base = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Number_Pulses_To_Generate = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Pulse_Polarity = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Trigger_Selection = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Pulse_Length = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Pre_Delay = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Post_Delay = Get_Value(Data, Ptr)

                End If
                ' Fields are stored in DIO_Counter first, and then the counter is switched to the
                ' function row before its settings are written. Get_Config follows the same order,
                ' selecting a row before reading it.
                DIO_Function_Select(Dio_Slot, Function_Setting_Row)
                DIO_Write_Function_Settings(Dio_Slot)
                If Line < 27 Then
                    DIO_Counter(Dio_Slot).Alarm_Config = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Alarm_HHLimit = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Alarm_HLimit = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Alarm_LLimit = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Alarm_LLLimit = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Alarm_HLDB = Get_Value(Data, Ptr)
                    DIO_Counter(Dio_Slot).Alarm_HHLLDB = Get_Value(Data, Ptr)
                    Writte_Function_Alarm_Settings(Dio_Slot, Function_Setting_Row)
                End If

                ' Called for every counter row, including function rows 5 to 7, which read no
                ' alarm fields; each row then ends with a 30 ms pause.
                Save_DIO_Alarm_Settings(Dio_Slot)

                Class1.Delay_Miliseconds(30)
                ' Row 32 is the last counter row, so after it both counters are returned to
                ' function 0, as Get_Config does after its DIOSFR loop.
                If Line = 32 Then
                    DIO_Function_Select(0, 0)
                    DIO_Function_Select(1, 0)
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Returns the characters from Position up to the next comma and leaves Position one past that
    ''' comma, so repeated calls walk the row field by field. An empty field returns Nothing.
    ''' Scanning also stops when Position reaches the string length, and the character there is not
    ''' appended, so a row ending in a comma, as Get_Config writes, yields every field. For "12,7,"
    ''' at Position 1 it returns "12" and sets Position to 4.
    ''' </summary>
    Private Function Get_Value(ByVal DataStr As String, ByRef Position As Short) As String
        Dim Character As String
        Get_Value = Nothing
        Character = Mid(DataStr, Position, 1)
        Do Until Character = "," Or (Position >= Len(DataStr))
            Get_Value = Get_Value & Character
            Position = Position + 1
            Character = Mid(DataStr, Position, 1)
        Loop
        Position = Position + 1
    End Function
    ''' <summary>
    ''' Copies the first Length entries of row Row of Array2D into Array1D. Array1D needs at least
    ''' Length slots, and a Length of 0 copies nothing.
    ''' </summary>
    Private Sub Array_Copy(ByRef Array2D(,) As Short, ByVal Row As Short, ByRef Array1D() As Short, ByVal Length As Short)
        Dim Index As Short
        'Array2D and Array1D are pointers to their respective arrays
        For Index = 0 To Length - 1
            Array1D(Index) = Array2D(Row, Index)
        Next
    End Sub
    ''' <summary>
    ''' Builds the text for the one section named by Type, with one CRLF-terminated row per setting
    ''' in the form LABEL=,v,v,...,. An unknown Type returns Nothing. When sections are joined in
    ''' the order AINWT, CJC, ALARM, AINBRST, AOUT, DIO, DIOSFR, the rows number 0 to 32, the
    ''' numbering Decipher_Config_String decodes.
    ''' </summary>
    Public Function Get_Config(ByVal Type As String) As String
        Dim Index As Short
        ' Scratch rows; no section uses more than ten.
        Dim Comments(20) As String

        Get_Config = Nothing
        Select Case Type
            Case "AINWT"

                Get_Config = Type & "=,"
                For Index = 0 To 11
                    Get_Config = Get_Config & Analog_IO.Analog_In(Index).Avg_Weight & ","
                Next
                Get_Config = Get_Config & vbCrLf
            Case "CJC"
                Comments(0) = Type & "=,"
                Comments(1) = "CJC-TYP=,"
                Comments(2) = "CJC-ST=,"
                Comments(3) = "CJC-ET=,"

                For Index = 0 To 11
                    Comments(0) = Comments(0) & Analog_IO.Analog_In(Index).CJC_Enable & ","
                    Comments(1) = Comments(1) & Analog_IO.Analog_In(Index).CJC_Type & ","
                    Comments(2) = Comments(2) & Analog_IO.Analog_In(Index).Start_Temp & ","
                    Comments(3) = Comments(3) & Analog_IO.Analog_In(Index).End_Temp & ","
                Next
                Get_Config = Comments(0) & vbCrLf & Comments(1) & vbCrLf & Comments(2) & vbCrLf & Comments(3) & vbCrLf
            Case "ALARM" ' Alarm
                Comments(0) = Type & "=,"
                Comments(1) = "ALARM-HL=,"
                Comments(2) = "ALARM-LL=,"
                Comments(3) = "ALARM-HDB=,"
                Comments(4) = "ALARM-LDB=,"
                Comments(5) = "ALARM-HHLL=,"
                Comments(6) = "ALARM-HHL=,"
                Comments(7) = "ALARM-LLL=,"
                Comments(8) = "ALARM-HHDB=,"
                Comments(9) = "ALARM-LLDB=,"
                ' Because & binds more loosely than + and *, the four alarm fields of the first
                ' row are summed into one decimal number before being appended. Mode 1, Limit_Type
                ' 2, Output_Type 0 and Output 5 give 12005. The digits separate cleanly only while
                ' Output is below 100 and Limit_Type and Output_Type are below 10.
                For Index = 0 To 11
                    'for all the analog input channels
                    Comments(0) = Comments(0) & Analog_IO.Alarm.Mode(Index) * 10000 + Analog_IO.Alarm.Limit_Type(Index) * 1000 + Analog_IO.Alarm.Output_Type(Index) * 100 + Analog_IO.Alarm.Output(Index) & ","
                    Comments(1) = Comments(1) & Analog_IO.Alarm.High_Limit(Index) & ","
                    Comments(2) = Comments(2) & Analog_IO.Alarm.Low_Limit(Index) & ","
                    Comments(3) = Comments(3) & Analog_IO.Alarm.High_DB(Index) & ","
                    Comments(4) = Comments(4) & Analog_IO.Alarm.Low_DB(Index) & ","
                    ' ALARM-HHLL packs the second output the same way, Output_Type2*100 + Output2.
                    Comments(5) = Comments(5) & (Analog_IO.Alarm.Output_Type2(Index) * 100 + Analog_IO.Alarm.Output2(Index)) & ","
                    Comments(6) = Comments(6) & Analog_IO.Alarm.High_High_Limit(Index) & ","
                    Comments(7) = Comments(7) & Analog_IO.Alarm.Low_Low_Limit(Index) & ","
                    Comments(8) = Comments(8) & Analog_IO.Alarm.High_High_DB(Index) & ","
                    Comments(9) = Comments(9) & Analog_IO.Alarm.Low_Low_DB(Index) & ","
                Next
                Get_Config = Comments(0) & vbCrLf & Comments(1) & vbCrLf & Comments(2) & vbCrLf & Comments(3) & vbCrLf & Comments(4) & vbCrLf & Comments(5) & vbCrLf & Comments(6) & vbCrLf & Comments(7) & vbCrLf & Comments(8) & vbCrLf & Comments(9) & vbCrLf
            Case "AINBRST"
                ' Writes rate, size and count ahead of the channels, the order in which row 15 is
                ' read back; a count of 0 leaves only those three values.
                Comments(0) = Type & "=," & Analog_IO.AIN_Sample_Rate & "," & Analog_IO.AIN_Sample_Size & "," & Analog_IO.Scan.List_Qty & ","

                For Index = 0 To Analog_IO.Scan.List_Qty - 1
                    Comments(0) = Comments(0) & Analog_IO.Scan.Chan_List(Index) & ","
                Next
                Get_Config = Comments(0) & vbCrLf
            Case "AOUT"


                Comments(0) = Type & "=," & Analog_IO.Analog_Output.OutDefault(0) & "," & Analog_IO.Analog_Output.OutDefault(1) & "," & Analog_IO.Analog_Output.OutDefault(2) & "," & Analog_IO.Analog_Output.OutDefault(3) & "," & Analog_IO.Analog_Output.Interval & ","
                Get_Config = Comments(0) & vbCrLf
            Case "DIO"
                'Write the default settings for the dio.
                Comments(0) = Type & "-CFG=,"
                Comments(1) = Type & "-DFT=,"

                For Index = 0 To 7
                    Comments(0) = Comments(0) & Digital_IO.Digital_Channel.Configuration(Index) & ","
                    Comments(1) = Comments(1) & Digital_IO.Digital_Channel.Deflt(Index) & ","
                Next
                Get_Config = Comments(0) & vbCrLf & Comments(1) & vbCrLf
            ' For each function row 1 to 7 and each counter 0 and 1, the counter is switched to
            ' that function. The code then waits 500 ms and reads its configuration into
            ' DIO_Counter before formatting, so this section makes 14 reads with at least 7 s of
            ' delay. Output is function-row-major with counter 0 first, the order
            ' Decipher_Config_String decodes as rows 19 to 32.
            Case "DIOSFR"
                Dim Row As Short
                For Row = 1 To 7
                    For Index = 0 To 1
                        DIO_Function_Select(Index, Row)
                        Class1.Delay_Miliseconds(500)
                        Read_Counter_Config(Index, Row)
                        ' Comments(0) restarts for each counter and function pair and is then
                        ' appended to the growing result.
                        Comments(0) = "CNTR-" & Index & " SFR-" & Row & "=,"
                        If Row < 5 Then
                            ' Alarm settings are fetched only for function rows 1 to 4, and their
                            ' seven values follow the function fields on those rows.
                            Get_Function_Alarm_Settings(Index, Row)
                            If Row = 1 Then
                                Comments(0) = Comments(0) & DIO_Counter(Index).Ticks_Per_Rev & "," & DIO_Counter(Index).Input_0_Polarity & "," & DIO_Counter(Index).Trigger_Selection & ","
                            ElseIf Row = 2 Then
                                Comments(0) = Comments(0) & DIO_Counter(Index).Input_0_Polarity & "," & DIO_Counter(Index).Debounce_Out_Enable & "," & DIO_Counter(Index).Stay_On_Time & "," & DIO_Counter(Index).Stay_Off_Time & ","
                            ElseIf Row = 3 Then
                                Comments(0) = Comments(0) & DIO_Counter(Index).Time_Base & "," & DIO_Counter(Index).Input_0_Polarity & "," & DIO_Counter(Index).Number_Periods_To_Measure & "," & DIO_Counter(Index).Sample_Weight_Average & ","
                            ElseIf Row = 4 Then
                                Comments(0) = Comments(0) & DIO_Counter(Index).Time_Base & "," & DIO_Counter(Index).Input_0_Polarity & "," & DIO_Counter(Index).Input_1_Polarity & "," & DIO_Counter(Index).Sample_Weight_Average & "," & DIO_Counter(Index).Number_Intervals_To_Measure & ","
                            End If
                            Comments(0) = Comments(0) & DIO_Counter(Index).Alarm_Config & "," & DIO_Counter(Index).Alarm_HHLimit & "," & DIO_Counter(Index).Alarm_HLimit & "," & DIO_Counter(Index).Alarm_LLimit & "," & DIO_Counter(Index).Alarm_LLLimit & "," & DIO_Counter(Index).Alarm_HLDB & "," & DIO_Counter(Index).Alarm_HHLLDB & ","
                        ElseIf Row = 5 Then
                            Comments(0) = Comments(0) & DIO_Counter(Index).Frequency_Out & ","
                        ElseIf Row = 6 Then
                            Comments(0) = Comments(0) & DIO_Counter(Index).Time_Base & "," & DIO_Counter(Index).Output_1_Enable & "," & DIO_Counter(Index).Period & "," & DIO_Counter(Index).Output_0_Low_Time & "," & DIO_Counter(Index).Output_1_Low_Time & ","
                        ElseIf Row = 7 Then
                            'the transmitted value is the difference between when the trigger input is asserted and the actual start of the pulse,
                            Comments(0) = Comments(0) & DIO_Counter(Index).Time_Base & "," & DIO_Counter(Index).Number_Pulses_To_Generate & "," & DIO_Counter(Index).Pulse_Polarity & "," & DIO_Counter(Index).Trigger_Selection & "," & DIO_Counter(Index).Pulse_Length & "," & DIO_Counter(Index).Pre_Delay & "," & DIO_Counter(Index).Post_Delay & ","
                        End If
                        Get_Config = Get_Config & Comments(0) & vbCrLf
                    Next

                Next 'end function loop
                'Clean up loose ends
                DIO_Function_Select(0, 0)
                ' Leaves both counters on function 0 after the scan, as Decipher_Config_String
                ' does after row 32.
                DIO_Function_Select(1, 0)
        End Select
    End Function
End Module
