''' <summary>
''' Reads and writes the registers of a board's digital I/O section through ReadRegisters,
''' WriteSingleRegister and WriteMultipleRegisters, and caches what it reads in module-wide objects
''' that other code can inspect. Eight channels each have a status, a configuration and a default
''' register. Two counters each have a function code at DIO_Counter_Base(Counter), and the layout of
''' their readings, settings and alarm registers at fixed offsets from that base depends on the
''' function code. Every read lands in the shared ReadData buffer and is copied out only when
''' ReadRegisters reports success. The Cntr_Function cache, kept by DIO_Function_Select and
''' Get_Counter_Config, chooses the layout DIO_Write_Function_Settings writes, so a counter's
''' function must be selected or read before its settings are written.
''' </summary>
Module Digital_IO
    ''' <summary>
    ''' Set before counter register reads: 20 when the function code is read, and 20 plus the
    ''' function number when readings or settings are read.
    ''' </summary>
    Public Command_Type As Short
    ''' <summary>
    ''' The counter index from the most recent counter call, used to index DIO_Counter while the
    ''' results are copied out.
    ''' </summary>
    Public Cntr_Selected As Byte
    Public DIO_Counter_0 As New Function_Data
    Public DIO_Counter_1 As New Function_Data
    ''' <summary>
    ''' Two slots, indexes 0 and 1, which start as Nothing. Each must be set to an object, such as
    ''' DIO_Counter_0 or DIO_Counter_1, before any method here indexes it, or the field assignments
    ''' fail.
    ''' </summary>
    Public DIO_Counter(1) As Function_Data
    ''' <summary>
    ''' Cached function code per counter, from 0 to 7. DIO_Write_Function_Settings switches on this
    ''' value rather than reading the device again.
    ''' </summary>
    Public Cntr_Function(1) As Byte
    Public Digital_Channel As New DIO_Chan_Data
    Public Board As New Board_Info
    ''' <summary>
    ''' Per-channel arrays with indexes 0 to 7, filled by the Get_DIO_ methods. Index n matches the
    ''' register at the block's base address plus n.
    ''' </summary>
    Class DIO_Chan_Data
        Public Configuration(7) As Short
        Public Status(7) As Short
        Public Deflt(7) As Short
    End Class
    ''' <summary>
    ''' Holds every field any counter function can use. Only the fields that belong to the current
    ''' function code are read or written, so the others keep stale values after a function change.
    ''' </summary>
    Class Function_Data
        Public Status As Short
        Public Armed As Boolean
        Public Input_0_Polarity, Trigger_Selection As Byte
        Public Ticks_Per_Rev As Byte
        Public Pulse_Count As Integer
        Public RPM As UShort
        Public Frequency As Integer
        Public Debounce_Out_Enable, Stay_On_Time, Stay_Off_Time As Short
        Public Time_Base As Byte
        Public Number_Periods_To_Measure As Integer
        Public Sample_Weight_Average As Byte
        ''' <summary>
        ''' These 32-bit values are each assembled from two 16-bit registers, high word first.
        ''' </summary>
        Public Open_Time, Closed_Time, Average_Open, Average_Closed, Events_Measured As Integer
        Public Max_Open, Min_Open, Max_Closed, Min_Closed As Integer
        Public Duty_Cycle_Integer As Byte
        Public Duty_Cycle_Fraction, Duty_Cycle_Combined As Single
        Public Timer_Period As Integer
        Public Number_Intervals_To_Measure As Integer
        Public Input_1_Polarity As Byte
        Public Interval_Average_Time, Interval_Length, Intervals_Measured As Integer
        Public Interval_Max_Time, Interval_Min_Time As Integer
        Public Frequency_Out As Integer
        Public Output_1_Enable As Byte
        Public Period, Output_0_Low_Time, Output_1_Low_Time As Integer
        Public Number_Pulses_To_Generate As Integer
        Public Pulse_Length, Pre_Delay, Post_Delay As Integer
        Public Pulse_Polarity As Byte
        Public Generated_Pulses As Integer
        Public Time_Setting As String
        Public Alarm_Status, Alarm_Config As Short
        Public Alarm_HLimit, Alarm_LLimit, Alarm_HHLimit, Alarm_LLLimit As Integer
        Public Alarm_HLDB, Alarm_HHLLDB As Short
        Public Alarm_Number, Alarm_Type, Alarm_Limit As Byte
        Public Alarm_Output As Byte
    End Class
    Class Board_Info
        Public Logo, Name As String
        Public Date_Code, Serial_Number, ADI_Firmware, LPC_Firmware, ETH_Firmware As String
    End Class

    ''' <summary>
    ''' Function codes stored in the counter's function register and used as Select Case labels.
    ''' Code 0 means no function.
    ''' </summary>
    Public Pulse_Freq_Cntr As Byte = 1
    Public Pulse_Freq_Cntr_Debounce As Byte = 2
    Public Waveform_Meas As Byte = 3
    Public Time_Between_Events As Byte = 4
    Public Freq_Generator As Byte = 5
    Public PWM_Generator As Byte = 6
    Public One_Shot As Byte = 7
    ''' <summary>
    ''' Writes the caller's value unchanged to the reset register; the meaning of each value is left
    ''' to the device.
    ''' </summary>
    Public Sub Reset_Digital(ByVal Value As Short)
        Call WriteSingleRegister(DIO_Reset_Addr, Value)
    End Sub
    Public Sub Get_DIO_Status()
        ' Channel status takes eight consecutive registers. If the read fails, the previous Status
        ' values stay as they were.
        If ReadRegisters(DIO_Base, ReadData, 8) Then
            For x As Short = 0 To 7
                Digital_Channel.Status(x) = ReadData(x)
            Next x
        End If
    End Sub
    Public Sub Get_DIO_Config()
        If ReadRegisters(DIO_Config_Addr, ReadData, 8) Then
            For x As Short = 0 To 7
                Digital_Channel.Configuration(x) = ReadData(x)
            Next x
        End If
    End Sub
    Public Sub Configure_Digital_Channel(ByVal Chan As Byte, ByVal Config As Byte)
        ' A channel's configuration register is DIO_Config_Addr plus the channel number, so
        ' channel 3 goes to DIO_Config_Addr + 3, the same slot Get_DIO_Config copies into
        ' Configuration(3).
        Call WriteSingleRegister(DIO_Config_Addr + Chan, Config)
    End Sub
    Public Sub Get_DIO_Default()
        If ReadRegisters(DIO_Default_Addr, ReadData, 8) Then
            For x As Short = 0 To 7
                Digital_Channel.Deflt(x) = ReadData(x)
            Next x
        End If
    End Sub
    Public Sub Set_DIO_Chan_Default()
        ' The array has nine elements, but only the first eight are sent, one per channel, in a
        ' single block write.
        Dim data(8) As Short
        For x As Byte = 0 To 7
            data(x) = Digital_Channel.Deflt(x)
        Next
        Call WriteMultipleRegisters(DIO_Default_Addr, data, 8)
    End Sub

    Public Sub Configure_Digital_Default(ByVal Chan As Short, ByVal Dft As Short)
        ' Writes one channel's default at DIO_Default_Addr + Chan, without touching the cached
        ' Deflt array.
        Call WriteSingleRegister(DIO_Default_Addr + Chan, Dft)
    End Sub
    Public Sub Set_Digital_Output(ByVal Chan As Short, ByVal Setting As Short)
        Call WriteSingleRegister(DIO_Base + Chan, Setting)
    End Sub
    Public Sub DIO_Function_Select(ByVal Counter As Short, ByVal Funct As Short)
        ' The device register is written first and then the cache is updated. The write's result
        ' is not checked, so the cache changes even if the write fails.
        Call WriteSingleRegister(DIO_Counter_Base(Counter), Funct)
        Cntr_Function(Counter) = Funct
    End Sub
    Public Sub DIO_Configuration_Save()
        ' Writing 1 to the save register is the only action here; what gets kept is up to the
        ' device.
        Call WriteSingleRegister(DIO_Save_Addr, 1)
    End Sub
    Public Sub Get_Counter_Config(ByVal Counter As Byte)
        Command_Type = 20
        Cntr_Selected = Counter
        ' Reads only the function register at offset 0. For code 0, Main is just told the
        ' function; otherwise the function's settings are read into DIO_Counter before Main
        ' clears, loads and updates the counter's options.
        If ReadRegisters(DIO_Counter_Base(Counter), ReadData, 1) Then
            Cntr_Function(Cntr_Selected) = ReadData(0)
            If Cntr_Function(Counter) = 0 Then
                Main.Update_Counter_Functions(Counter, Cntr_Function(Counter))
            Else
                Read_Counter_Config(Counter, Cntr_Function(Counter))
                Main.Clear_Counter_Functions(Counter)
                Main.Load_Counter_Options(Counter, Cntr_Function(Counter))
                Main.Update_Counter_Functions(Counter, Cntr_Function(Counter))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the read function is 1 to 7 and the status is anything but 15. It returns
    ''' False when the status is 15 and also for function 0 or unknown codes, because no assignment
    ''' happens then. The status checked is whatever DIO_Counter holds, even if the read failed.
    ''' </summary>
    Public Function Get_Counter_Readings(ByVal Counter As Byte, ByVal Funct As Byte) As Boolean
        Command_Type = 20 + Funct
        Cntr_Selected = Counter
        Select Case Funct
            Case Pulse_Freq_Cntr
                ' Offsets 1 to 3 hold the armed flag, the status and the alarm status. Offsets 4
                ' and 5 hold the pulse count, 6 and 7 the frequency, and offset 8 (ReadData(7))
                ' the RPM.
                If ReadRegisters(DIO_Counter_Base(Counter) + 1, ReadData, 8) Then
                    DIO_Counter(Cntr_Selected).Armed = ReadData(0)
                    DIO_Counter(Cntr_Selected).Status = ReadData(1)
                    DIO_Counter(Cntr_Selected).Alarm_Status = ReadData(2)
                    DIO_Counter(Cntr_Selected).RPM = INT16toUINT16(ReadData(7))
                    ' Each pass shifts the field left 16 bits and adds the next word. After two
                    ' passes, any earlier value has been shifted out of the 32-bit Integer. If
                    ' INT16toUINT16 gives 1 for the high word and 2 for the low word, the field
                    ' becomes 65538.
                    For x As Short = 0 To 1
                        DIO_Counter(Cntr_Selected).Pulse_Count = (DIO_Counter(Cntr_Selected).Pulse_Count << 16) + INT16toUINT16(ReadData(x + 3))
                        DIO_Counter(Cntr_Selected).Frequency = (DIO_Counter(Cntr_Selected).Frequency << 16) + INT16toUINT16(ReadData(x + 5))
                    Next
                End If
            Case Pulse_Freq_Cntr_Debounce
                ' Uses the same layout as Pulse_Freq_Cntr but stops before the RPM register, so
                ' seven registers are read.
                If ReadRegisters(DIO_Counter_Base(Counter) + 1, ReadData, 7) Then
                    DIO_Counter(Cntr_Selected).Armed = ReadData(0)
                    DIO_Counter(Cntr_Selected).Status = ReadData(1)
                    DIO_Counter(Cntr_Selected).Alarm_Status = ReadData(2)
                    For x As Short = 0 To 1
                        DIO_Counter(Cntr_Selected).Pulse_Count = (DIO_Counter(Cntr_Selected).Pulse_Count << 16) + INT16toUINT16(ReadData(x + 3))
                        DIO_Counter(Cntr_Selected).Frequency = (DIO_Counter(Cntr_Selected).Frequency << 16) + INT16toUINT16(ReadData(x + 5))
                    Next
                End If
            Case Waveform_Meas
                ' Reads 27 registers, offsets 1 to 27. ReadData(7) is offset 8, holding the duty
                ' cycle, and the pairs from ReadData(9) on hold period, open and closed times,
                ' their averages, and their maxima and minima.
                If ReadRegisters(DIO_Counter_Base(Counter) + 1, ReadData, 27) Then
                    DIO_Counter(Cntr_Selected).Armed = ReadData(0)
                    DIO_Counter(Cntr_Selected).Status = ReadData(1)
                    DIO_Counter(Cntr_Selected).Alarm_Status = ReadData(2)
                    ' The high byte is the whole percent and the low byte is 256ths of a percent.
                    ' A register of &H3280 gives 50 + 128/256 = 50.5, which is formatted as
                    ' "50.50" and stored as 50.5.
                    DIO_Counter(Cntr_Selected).Duty_Cycle_Combined = Format((ReadData(7) >> 8) + (ReadData(7) And &HFF) / 256, "#.00")
                    DIO_Counter(Cntr_Selected).Events_Measured = 0
                    DIO_Counter(Cntr_Selected).Frequency = 0
                    For x As Short = 0 To 1
                        DIO_Counter(Cntr_Selected).Events_Measured = (DIO_Counter(Cntr_Selected).Events_Measured << 16) + INT16toUINT16(ReadData(x + 3))
                        DIO_Counter(Cntr_Selected).Frequency = (DIO_Counter(Cntr_Selected).Frequency << 16) + INT16toUINT16(ReadData(x + 5))
                        DIO_Counter(Cntr_Selected).Period = (DIO_Counter(Cntr_Selected).Period << 16) + INT16toUINT16(ReadData(x + 9))
                        DIO_Counter(Cntr_Selected).Open_Time = (DIO_Counter(Cntr_Selected).Open_Time << 16) + INT16toUINT16(ReadData(x + 11))
                        DIO_Counter(Cntr_Selected).Closed_Time = (DIO_Counter(Cntr_Selected).Closed_Time << 16) + INT16toUINT16(ReadData(x + 13))
                        DIO_Counter(Cntr_Selected).Average_Open = (DIO_Counter(Cntr_Selected).Average_Open << 16) + INT16toUINT16(ReadData(x + 15))
                        DIO_Counter(Cntr_Selected).Average_Closed = (DIO_Counter(Cntr_Selected).Average_Closed << 16) + INT16toUINT16(ReadData(x + 17))
                        DIO_Counter(Cntr_Selected).Max_Open = (DIO_Counter(Cntr_Selected).Max_Open << 16) + INT16toUINT16(ReadData(x + 19))
                        DIO_Counter(Cntr_Selected).Min_Open = (DIO_Counter(Cntr_Selected).Min_Open << 16) + INT16toUINT16(ReadData(x + 21))
                        DIO_Counter(Cntr_Selected).Max_Closed = (DIO_Counter(Cntr_Selected).Max_Closed << 16) + INT16toUINT16(ReadData(x + 23))
                        DIO_Counter(Cntr_Selected).Min_Closed = (DIO_Counter(Cntr_Selected).Min_Closed << 16) + INT16toUINT16(ReadData(x + 25))
                    Next
                End If
            Case Time_Between_Events
                ' Reads offsets 1 to 15. After the common three, the pairs are events, frequency,
                ' interval length, maximum, minimum and average interval time.
                If ReadRegisters(DIO_Counter_Base(Counter) + 1, ReadData, 15) Then
                    DIO_Counter(Cntr_Selected).Armed = ReadData(0)
                    DIO_Counter(Cntr_Selected).Status = ReadData(1)
                    DIO_Counter(Cntr_Selected).Alarm_Status = ReadData(2)
                    For x As Short = 0 To 1
                        DIO_Counter(Cntr_Selected).Events_Measured = (DIO_Counter(Cntr_Selected).Events_Measured << 16) + INT16toUINT16(ReadData(x + 3))
                        DIO_Counter(Cntr_Selected).Frequency = (DIO_Counter(Cntr_Selected).Frequency << 16) + INT16toUINT16(ReadData(x + 5))
                        DIO_Counter(Cntr_Selected).Interval_Length = (DIO_Counter(Cntr_Selected).Interval_Length << 16) + INT16toUINT16(ReadData(x + 7))
                        DIO_Counter(Cntr_Selected).Interval_Max_Time = (DIO_Counter(Cntr_Selected).Interval_Max_Time << 16) + INT16toUINT16(ReadData(x + 9))
                        DIO_Counter(Cntr_Selected).Interval_Min_Time = (DIO_Counter(Cntr_Selected).Interval_Min_Time << 16) + INT16toUINT16(ReadData(x + 11))
                        DIO_Counter(Cntr_Selected).Interval_Average_Time = (DIO_Counter(Cntr_Selected).Interval_Average_Time << 16) + INT16toUINT16(ReadData(x + 13))
                    Next
                End If
            Case Freq_Generator, PWM_Generator, One_Shot
                ' Generator functions report only the armed flag, status and alarm status.
                If ReadRegisters(DIO_Counter_Base(Counter) + 1, ReadData, 3) Then
                    DIO_Counter(Cntr_Selected).Armed = ReadData(0)
                    DIO_Counter(Cntr_Selected).Status = ReadData(1)
                    DIO_Counter(Cntr_Selected).Alarm_Status = ReadData(2)
                End If
        End Select
        ' Funct is a Byte, so this is true for function codes 1 through 7.
        If Funct > 0 And Funct < 8 Then
            If DIO_Counter(Cntr_Selected).Status = 15 Then
                Get_Counter_Readings = False
            Else
                Get_Counter_Readings = True
            End If
        End If
    End Function
    Public Sub Reset_Function_Counters(ByVal Counter As Byte, ByVal Funct As Byte)
        ' A 41-element zero buffer, longer than the largest block written below.
        Dim data(40) As Short
        For x As Byte = 0 To 40
            data(x) = 0
        Next
        Select Case Funct
            Case Pulse_Freq_Cntr, Pulse_Freq_Cntr_Debounce
                ' Zeroes offsets 3 to 5: the alarm status and both words of the pulse count or
                ' event count.
                Call WriteMultipleRegisters(DIO_Counter_Base(Counter) + 3, data, 3)
            Case Waveform_Meas
                Call WriteMultipleRegisters(DIO_Counter_Base(Counter) + 3, data, 3)
                ' Offsets 20 to 27 match ReadData(19) to ReadData(26) in Get_Counter_Readings,
                ' which are the maximum and minimum open and closed times.
                Call WriteMultipleRegisters(DIO_Counter_Base(Counter) + 20, data, 8)
            Case Time_Between_Events
                Call WriteMultipleRegisters(DIO_Counter_Base(Counter) + 3, data, 3)
                ' Offsets 10 to 15 match ReadData(9) to ReadData(14), which are the interval
                ' maximum, minimum and average times. The generator functions have no case here,
                ' so nothing is written for them.
                Call WriteMultipleRegisters(DIO_Counter_Base(Counter) + 10, data, 6)
        End Select
    End Sub
    ''' <summary>
    ''' Each case reads the same register block that DIO_Write_Function_Settings writes for that
    ''' function, so a value read here and written back returns to the same offset.
    ''' </summary>
    Public Sub Read_Counter_Config(ByVal Counter As Byte, ByVal Funct As Byte)
        Cntr_Selected = Counter
        Command_Type = 20 + Funct
        Select Case Funct
            Case Pulse_Freq_Cntr
                ' Offsets 9, 10 and 11 hold ticks per revolution, input polarity and trigger
                ' selection. ReadData(2) is the trigger and ReadData(1) the polarity, whatever
                ' order the assignments come in.
                If ReadRegisters(DIO_Counter_Base(Counter) + 9, ReadData, 3) Then
                    DIO_Counter(Cntr_Selected).Ticks_Per_Rev = ReadData(0)
                    DIO_Counter(Cntr_Selected).Trigger_Selection = ReadData(2)
                    DIO_Counter(Cntr_Selected).Input_0_Polarity = ReadData(1)
                End If
            Case Pulse_Freq_Cntr_Debounce
                If ReadRegisters(DIO_Counter_Base(Counter) + 8, ReadData, 4) Then
                    DIO_Counter(Cntr_Selected).Input_0_Polarity = ReadData(0)
                    DIO_Counter(Cntr_Selected).Debounce_Out_Enable = ReadData(1)
                    DIO_Counter(Cntr_Selected).Stay_On_Time = ReadData(2)
                    DIO_Counter(Cntr_Selected).Stay_Off_Time = ReadData(3)
                End If
            Case Waveform_Meas
                ' Offsets 30 to 34 hold the time base and polarity, then the period count as high
                ' and low words at 32 and 33, then the sample weight at 34.
                If ReadRegisters(DIO_Counter_Base(Counter) + 30, ReadData, 5) Then
                    DIO_Counter(Cntr_Selected).Time_Base = ReadData(0)
                    DIO_Counter(Cntr_Selected).Input_0_Polarity = ReadData(1)
                    DIO_Counter(Cntr_Selected).Sample_Weight_Average = ReadData(4)
                    For x As Short = 0 To 1
                        DIO_Counter(Cntr_Selected).Number_Periods_To_Measure = (DIO_Counter(Cntr_Selected).Number_Periods_To_Measure << 16) + INT16toUINT16(ReadData(x + 2))
                    Next
                End If
            Case Time_Between_Events
                ' Offsets 16 to 21 hold the time base, both input polarities and the sample
                ' weight, then the interval count as high and low words at 20 and 21.
                If ReadRegisters(DIO_Counter_Base(Counter) + 16, ReadData, 6) Then
                    DIO_Counter(Cntr_Selected).Time_Base = ReadData(0)
                    DIO_Counter(Cntr_Selected).Input_0_Polarity = ReadData(1)
                    DIO_Counter(Cntr_Selected).Input_1_Polarity = ReadData(2)
                    DIO_Counter(Cntr_Selected).Sample_Weight_Average = ReadData(3)
                    For x As Short = 0 To 1
                        DIO_Counter(Cntr_Selected).Number_Intervals_To_Measure = (DIO_Counter(Cntr_Selected).Number_Intervals_To_Measure << 16) + INT16toUINT16(ReadData(x + 4))
                    Next
                End If
            Case Freq_Generator
                If ReadRegisters(DIO_Counter_Base(Counter) + 4, ReadData, 2) Then
                    For x As Short = 0 To 1
                        DIO_Counter(Cntr_Selected).Frequency_Out = (DIO_Counter(Cntr_Selected).Frequency_Out << 16) + INT16toUINT16(ReadData(x))
                    Next
                End If
            Case PWM_Generator
                ' Starts at offset 3. ReadData(2), offset 5, is skipped;
                ' DIO_Write_Function_Settings writes 0 there. Period and both low times follow as
                ' pairs from offset 6.
                If ReadRegisters(DIO_Counter_Base(Counter) + 3, ReadData, 9) Then
                    DIO_Counter(Cntr_Selected).Time_Base = ReadData(0)
                    DIO_Counter(Cntr_Selected).Output_1_Enable = ReadData(1)
                    For x As Short = 0 To 1
                        DIO_Counter(Cntr_Selected).Period = (DIO_Counter(Cntr_Selected).Period << 16) + INT16toUINT16(ReadData(x + 3))
                        DIO_Counter(Cntr_Selected).Output_0_Low_Time = (DIO_Counter(Cntr_Selected).Output_0_Low_Time << 16) + INT16toUINT16(ReadData(x + 5))
                        DIO_Counter(Cntr_Selected).Output_1_Low_Time = (DIO_Counter(Cntr_Selected).Output_1_Low_Time << 16) + INT16toUINT16(ReadData(x + 7))
                    Next
                End If
            Case One_Shot
                ' Offset 3 is the time base. Offsets 6 and 7 hold the pulse count, 8 the polarity
                ' and 9 the trigger, then length, pre-delay and post-delay as pairs from offset
                ' 10. Offsets 4 and 5 are read but not stored.
                If ReadRegisters(DIO_Counter_Base(Counter) + 3, ReadData, 13) Then
                    DIO_Counter(Cntr_Selected).Time_Base = ReadData(0)
                    DIO_Counter(Cntr_Selected).Pulse_Polarity = ReadData(5)
                    DIO_Counter(Cntr_Selected).Trigger_Selection = ReadData(6)
                    For x As Short = 0 To 1
                        DIO_Counter(Cntr_Selected).Number_Pulses_To_Generate = (DIO_Counter(Cntr_Selected).Number_Pulses_To_Generate << 16) + INT16toUINT16(ReadData(x + 3))
                        DIO_Counter(Cntr_Selected).Pulse_Length = (DIO_Counter(Cntr_Selected).Pulse_Length << 16) + INT16toUINT16(ReadData(x + 7))
                        DIO_Counter(Cntr_Selected).Pre_Delay = (DIO_Counter(Cntr_Selected).Pre_Delay << 16) + INT16toUINT16(ReadData(x + 9))
                        DIO_Counter(Cntr_Selected).Post_Delay = (DIO_Counter(Cntr_Selected).Post_Delay << 16) + INT16toUINT16(ReadData(x + 11))
                    Next
                End If
        End Select
    End Sub
    Public Sub DIO_Write_Function_Settings(ByVal Counter As Short)
        ' Seventeen elements, enough for the largest block of ten. Unused slots stay zero.
        Dim data(16) As Short
        Cntr_Selected = Counter
        ' Chooses the layout from the cached function code, not from any value on the device.
        Select Case Cntr_Function(Counter)
            Case 0
                ' With no function selected, only the function register is cleared. The settings
                ' registers are left as they are.
                Call WriteSingleRegister(DIO_Counter_Base(Counter), 0)
            Case Pulse_Freq_Cntr
                data(0) = DIO_Counter(Counter).Ticks_Per_Rev
                data(1) = DIO_Counter(Counter).Input_0_Polarity
                data(2) = DIO_Counter(Counter).Trigger_Selection
                Call WriteMultipleRegisters(DIO_Counter_Base(Counter) + 9, data, 3)
            Case Pulse_Freq_Cntr_Debounce
                data(0) = DIO_Counter(Counter).Input_0_Polarity
                data(1) = DIO_Counter(Counter).Debounce_Out_Enable
                data(2) = DIO_Counter(Counter).Stay_On_Time
                data(3) = DIO_Counter(Counter).Stay_Off_Time
                Call WriteMultipleRegisters(DIO_Counter_Base(Counter) + 8, data, 4)
            Case Waveform_Meas
                data(0) = DIO_Counter(Counter).Time_Base
                data(1) = DIO_Counter(Counter).Input_0_Polarity
                ' Each 32-bit setting is sent high word first: the value shifted right 16 goes to
                ' the lower index, and ConvertToInt16 of the full value goes to the following
                ' slot.
                data(3) = ConvertToInt16(DIO_Counter(Counter).Number_Periods_To_Measure)
                data(2) = (DIO_Counter(Counter).Number_Periods_To_Measure >> 16)
                data(4) = DIO_Counter(Counter).Sample_Weight_Average
                Call WriteMultipleRegisters(DIO_Counter_Base(Counter) + 30, data, 5)
            Case Time_Between_Events

                data(0) = DIO_Counter(Counter).Time_Base
                data(1) = DIO_Counter(Counter).Input_0_Polarity
                data(2) = DIO_Counter(Counter).Input_1_Polarity
                data(3) = DIO_Counter(Counter).Sample_Weight_Average
                data(5) = ConvertToInt16(DIO_Counter(Counter).Number_Intervals_To_Measure)
                data(4) = (DIO_Counter(Counter).Number_Intervals_To_Measure >> 16)
                Call WriteMultipleRegisters(DIO_Counter_Base(Counter) + 16, data, 6)
            Case Freq_Generator
                data(1) = ConvertToInt16(DIO_Counter(Counter).Frequency_Out)
                data(0) = DIO_Counter(Counter).Frequency_Out >> 16
                Call WriteMultipleRegisters(DIO_Counter_Base(Counter) + 4, data, 2)
            Case PWM_Generator
                data(0) = DIO_Counter(Counter).Time_Base
                data(1) = DIO_Counter(Counter).Output_1_Enable
                ' Fills the offset 5 slot that Read_Counter_Config skips, keeping the period pair
                ' at offsets 6 and 7.
                data(2) = 0
                data(4) = ConvertToInt16(DIO_Counter(Counter).Period)
                data(3) = (DIO_Counter(Counter).Period >> 16)
                data(6) = ConvertToInt16(DIO_Counter(Counter).Output_0_Low_Time)
                data(5) = (DIO_Counter(Counter).Output_0_Low_Time >> 16)
                data(8) = ConvertToInt16(DIO_Counter(Counter).Output_1_Low_Time)
                data(7) = (DIO_Counter(Counter).Output_1_Low_Time >> 16)
                Call WriteMultipleRegisters(DIO_Counter_Base(Counter) + 3, data, 9)
            Case One_Shot
                ' The time base at offset 3 goes in a separate write, so offsets 4 and 5 are never
                ' written. The block from offset 6 then matches the One_Shot read layout: pulse
                ' count at 6 and 7, polarity 8, trigger 9, length 10 and 11, pre-delay 12 and 13,
                ' post-delay 14 and 15.
                Call WriteSingleRegister(DIO_Counter_Base(Counter) + 3, DIO_Counter(Counter).Time_Base)
                data(1) = ConvertToInt16(DIO_Counter(Counter).Number_Pulses_To_Generate)
                data(0) = DIO_Counter(Counter).Number_Pulses_To_Generate >> 16
                data(2) = DIO_Counter(Counter).Pulse_Polarity
                data(3) = DIO_Counter(Counter).Trigger_Selection
                data(5) = ConvertToInt16(DIO_Counter(Counter).Pulse_Length)
                data(4) = (DIO_Counter(Counter).Pulse_Length >> 16)
                data(7) = ConvertToInt16(DIO_Counter(Counter).Pre_Delay)
                data(6) = (DIO_Counter(Counter).Pre_Delay >> 16)
                data(9) = ConvertToInt16(DIO_Counter(Counter).Post_Delay)
                data(8) = (DIO_Counter(Counter).Post_Delay >> 16)
                Call WriteMultipleRegisters(DIO_Counter_Base(Counter) + 6, data, 10)
        End Select
    End Sub
    ''' <summary>
    ''' Each counter has its own fixed trigger register, written with 0. Every counter number except
    ''' 0 uses the second address.
    ''' </summary>
    Public Sub Pulse_Generator_Trigger(ByVal Counter As Byte)
        Dim Addr As UShort
        If Counter = 0 Then
            Addr = &H8098
        Else
            Addr = &H80FC
        End If
        Call WriteSingleRegister(Addr, 0)
    End Sub
    Public Sub Get_Function_Alarm_Settings(ByVal Counter As Byte, ByVal Funct As Byte)
        Cntr_Selected = Counter
        If Funct > 0 Then
            ' The alarm block is 11 registers from offset 35: the config word, four limits as high
            ' and low word pairs, then two deadbands. Fields are updated only when the read
            ' succeeds and the config word is positive.
            If ReadRegisters(DIO_Counter_Base(Cntr_Selected) + 35, ReadData, 11) And ReadData(0) > 0 Then
                DIO_Counter(Cntr_Selected).Alarm_Config = INT16toUINT16(ReadData(0))
                DIO_Counter(Cntr_Selected).Alarm_HLDB = INT16toUINT16(ReadData(9))
                DIO_Counter(Cntr_Selected).Alarm_HHLLDB = INT16toUINT16(ReadData(10))
                ' The config is read as four decimal digits: thousands, hundreds, tens and units.
                ' Values of 5300 or more decode nothing and leave the other alarm fields
                ' unchanged.
                If DIO_Counter(Cntr_Selected).Alarm_Config < 5300 Then
                    Dim x As Short = DIO_Counter(Cntr_Selected).Alarm_Config
                    Dim y As Short = 0
                    ' Repeated subtraction pulls out each digit. A config of 2131 gives
                    ' Alarm_Number 2, Alarm_Type 1, Alarm_Limit 3 and Alarm_Output 1.
                    Do While x >= 1000
                        y += 1
                        x -= 1000
                    Loop
                    DIO_Counter(Cntr_Selected).Alarm_Number = CByte(y)
                    y = 0
                    Do While x >= 100
                        y += 1
                        x -= 100
                    Loop
                    DIO_Counter(Cntr_Selected).Alarm_Type = CByte(y)
                    y = 0
                    Do While x >= 10
                        y += 1
                        x -= 10
                    Loop
                    DIO_Counter(Cntr_Selected).Alarm_Limit = CByte(y)
                    DIO_Counter(Cntr_Selected).Alarm_Output = CByte(x)
                    ' The limits are cleared first so each comes only from the two registers read
                    ' now.
                    DIO_Counter(Cntr_Selected).Alarm_HLimit = 0
                    DIO_Counter(Cntr_Selected).Alarm_LLimit = 0
                    DIO_Counter(Cntr_Selected).Alarm_HHLimit = 0
                    DIO_Counter(Cntr_Selected).Alarm_LLLimit = 0
                    ' Reuses x as the loop index. This is allowed because the units digit has
                    ' already been stored in Alarm_Output.
                    For x = 0 To 1
                        ' Register order is high-high, high, low, then low-low, each a pair with
                        ' the high word first.
                        DIO_Counter(Cntr_Selected).Alarm_HHLimit = (DIO_Counter(Cntr_Selected).Alarm_HHLimit << 16) + INT16toUINT16(ReadData(1 + x))
                        DIO_Counter(Cntr_Selected).Alarm_HLimit = (DIO_Counter(Cntr_Selected).Alarm_HLimit << 16) + INT16toUINT16(ReadData(3 + x))
                        DIO_Counter(Cntr_Selected).Alarm_LLimit = (DIO_Counter(Cntr_Selected).Alarm_LLimit << 16) + INT16toUINT16(ReadData(5 + x))
                        DIO_Counter(Cntr_Selected).Alarm_LLLimit = (DIO_Counter(Cntr_Selected).Alarm_LLLimit << 16) + INT16toUINT16(ReadData(7 + x))
                    Next
                End If
            End If
        Else
            ' Function 0 clears the cached alarm fields without any device access.
            DIO_Counter(Cntr_Selected).Alarm_Number = 0
            DIO_Counter(Cntr_Selected).Alarm_Config = 0
            DIO_Counter(Cntr_Selected).Alarm_Type = 0
            DIO_Counter(Cntr_Selected).Alarm_Limit = 0
            DIO_Counter(Cntr_Selected).Alarm_Output = 0
            DIO_Counter(Cntr_Selected).Alarm_HLDB = 0
            DIO_Counter(Cntr_Selected).Alarm_HHLLDB = 0
            DIO_Counter(Cntr_Selected).Alarm_HHLimit = 0
            DIO_Counter(Cntr_Selected).Alarm_HLimit = 0
            DIO_Counter(Cntr_Selected).Alarm_LLimit = 0
            DIO_Counter(Cntr_Selected).Alarm_LLLimit = 0
        End If
    End Sub
    ''' <summary>
    ''' Builds the same 11-register block that Get_Function_Alarm_Settings reads. Alarm_Config is
    ''' written as a single word, and the Funct argument is not used.
    ''' </summary>
    Public Sub Writte_Function_Alarm_Settings(ByVal Counter As Short, ByVal Funct As Short)
        Dim data(16) As Short
        data(0) = DIO_Counter(Counter).Alarm_Config
        ' The low word is masked and the high word shifted down, then each is passed through
        ' UINT16toINT16 before the write. The high word goes to the lower index.
        data(2) = UINT16toINT16(DIO_Counter(Counter).Alarm_HHLimit And &HFFFF)
        data(1) = UINT16toINT16(DIO_Counter(Counter).Alarm_HHLimit >> 16)
        data(4) = UINT16toINT16(DIO_Counter(Counter).Alarm_HLimit And &HFFFF)
        data(3) = UINT16toINT16(DIO_Counter(Counter).Alarm_HLimit >> 16)
        data(6) = UINT16toINT16(DIO_Counter(Counter).Alarm_LLimit And &HFFFF)
        data(5) = UINT16toINT16(DIO_Counter(Counter).Alarm_LLimit >> 16)
        data(8) = UINT16toINT16(DIO_Counter(Counter).Alarm_LLLimit And &HFFFF)
        data(7) = UINT16toINT16(DIO_Counter(Counter).Alarm_LLLimit >> 16)
        data(9) = UINT16toINT16(DIO_Counter(Counter).Alarm_HLDB)
        data(10) = UINT16toINT16(DIO_Counter(Counter).Alarm_HHLLDB)
        Call WriteMultipleRegisters(DIO_Counter_Base(Counter) + 35, data, 11)
    End Sub
    Public Sub Reset_DIO_Alarm(ByVal Counter As Short, ByVal Funct As Short)
        ' A new Short array is all zeros, so the 11 alarm registers from offset 35 are cleared.
        ' The Funct argument is not used.
        Dim data(16) As Short
        Dim Base As UShort = DIO_Counter_Base(Counter) + 35
        Call WriteMultipleRegisters(Base, data, 11)
    End Sub
    Public Sub Save_DIO_Alarm_Settings(ByVal Counter As Byte)
        ' The save register for a counter's alarms sits at Save_Address from the counter base and
        ' is written with 1.
        Dim Base As UShort = DIO_Counter_Base(Counter) + Save_Address
        Call WriteSingleRegister(Base, 1)
    End Sub
    Public Sub WriteSerialNumber(ByVal Serial As String)
        Dim data(16) As Short
        ' Only a string of exactly ten characters is written; any other length, including an empty
        ' one, writes nothing. Each character's code takes one register, and the same holds for
        ' the four-character date code below.
        If Len(Serial) = 10 Then
            For x As Short = 0 To 9
                data(x) = Asc(Mid(Serial, x + 1, 1))
            Next x
            Call WriteMultipleRegisters(SerialNumberAddr, data, 10)
        End If

    End Sub
    Public Sub WriteDateCode(ByVal DCode As String)
        Dim data(16) As Short
        If Len(DCode) = 4 Then
            For x As Short = 0 To 3
                data(x) = Asc(Mid(DCode, x + 1, 1))
            Next x
            Call WriteMultipleRegisters(DateCodeAddr, data, 4)
        End If
    End Sub
    Public Sub Get_Board_Data()
        ' Sixty-three registers hold the board strings at one character per register. Each value
        ' is converted to a Byte and then to a character. The strings are cleared and rebuilt only
        ' when the read succeeds.
        If ReadRegisters(Board_Data_Addr, ReadData, 63) Then
            Board.Logo = ""
            Board.Name = ""
            Board.Date_Code = ""
            Board.Serial_Number = ""
            Board.ADI_Firmware = ""
            Board.LPC_Firmware = ""
            Board.ETH_Firmware = ""
            Dim data As Byte
            ' Fixed layout: logo at indexes 0 to 13, name 15 to 31, date code 33 to 36 and serial
            ' number 38 to 47. Indexes 14, 32 and 37 are skipped.
            For x As Short = 0 To 13
                data = ReadData(x)
                Board.Logo = Board.Logo & Chr(data)
            Next
            For x As Short = 15 To 31
                data = ReadData(x)
                Board.Name = Board.Name & Chr(data)
            Next
            For x As Short = 33 To 36
                data = ReadData(x)
                Board.Date_Code = Board.Date_Code & Chr(data)
            Next
            For x As Short = 38 To 47
                data = ReadData(x)
                Board.Serial_Number = Board.Serial_Number & Chr(data)
            Next
            ' The three firmware strings are five characters each, stored back to back at indexes
            ' 48 to 52, 53 to 57 and 58 to 62, so one loop fills all three using offsets of 0, 5
            ' and 10.
            For x As Short = 48 To 52
                data = ReadData(x)
                Board.ADI_Firmware = Board.ADI_Firmware & Chr(data)
                data = ReadData(x + 5)
                Board.LPC_Firmware = Board.LPC_Firmware & Chr(data)
                data = ReadData(x + 10)
                Board.ETH_Firmware = Board.ETH_Firmware & Chr(data)
            Next
        End If
    End Sub
End Module
