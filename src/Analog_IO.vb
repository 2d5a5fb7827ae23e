' Mirrors a data acquisition device's analog inputs, analog outputs, alarms, scan list, sampling
' and thermocouple settings in module fields, and moves them to and from the device through
' register reads and writes. Read and Get routines call ReadRegisters into the shared ReadData
' array and copy values out only when that call returns True, so a failed read leaves earlier
' values in place. Set and Write routines write registers, some after first updating the matching
' field. Routines that index Analog_In need every slot 0 to 11 to hold an Analog_Data first. A
' buffered capture programs the scan list, sets rate and size, selects Buffer mode (which waits a
' time computed from size and rate), then reads and de-interleaves the buffer.
Imports System.IO
Imports System.Array

Module Analog_IO

    'Declare the structure of the Analog Inputs and Outputs Data
    Public Configuration As Byte = 0
    Public Continuous As Byte = 1
    Public Buffer As Byte = 2
    Public DAC_Burst_File As String
    Public Analog_Out_Chan As Byte
    Public Scan_Mode As Short
    Public ScanModeStr As String
    ''' <summary>
    ''' Filled by Read_Temperature as raw register value times 0.0625, so a raw 400 becomes 25.0.
    ''' </summary>
    Public Temperature(2) As Single
    ''' <summary>
    ''' Set_Scan_Mode divides 41780000 by this value; if it is zero, the Double division gives
    ''' infinity and the computed delay becomes 0.
    ''' </summary>
    Public AIN_Sample_Rate As Integer
    Public AIN_Sample_Size As Integer
    Public AIN_Sample_Percent As Short

    Class Analog_Data
        Public Reading As Short
        Public Voltage As Single
        ''' <summary>
        ''' Shared by two writers: Get_Analog_Channels_Read fills slots 0 to 20000 as a ring, and
        ''' Read_Buffer_Scan_List fills one slot per scan pass from slot 0, so a buffered capture
        ''' overwrites the continuous history.
        ''' </summary>
        Public Read_Buffer(23999) As Short
        ''' <summary>
        ''' Set by Get_Max_Min_Ave to the number of distinct values in the sample set it was given.
        ''' </summary>
        Public Read_Noise As Short
        Public Read_Max As Short
        Public Read_Min As Short
        Public Read_Avg As Single
        Public Avg_Weight As Short
        Public Read_Max_B As Short
        Public Read_Min_B As Short
        ''' <summary>
        ''' The _B fields hold the device's own min, max and average registers read by
        ''' Get_Analog_Channels_Read, separate from the host statistics in Read_Min, Read_Max and
        ''' Read_Avg.
        ''' </summary>
        Public Read_Avg_B As Short

        Public Gain_Setting As Short
        Public Offset_Setting As Short

        Public TC_Selected As String

        ' CJC Settings
        Public CJC_Enable As Byte
        Public CJC_Type As Byte
        Public Start_Temp As Short
        Public End_Temp As Short
        ''' <summary>
        ''' Get_CJC_Config sets this to (End_Temp - Start_Temp) / 5; every Resolution entry in
        ''' TC_Modules follows the same rule for its row, for example -100 to 1350 gives 290.
        ''' </summary>
        Public TC_Resolution As Single

    End Class

    Class Scan_List_Properties
        ''' <summary>
        ''' Chan_List holds channel numbers in scan order, and only the first List_Qty entries are
        ''' meaningful.
        ''' </summary>
        Public Chan_List(48) As Short
        Public List_Qty As Byte
        Public Read_Qty As Short
        Public Channel As Byte
        ''' <summary>
        ''' Allocated in full when the module creates Scan: 49 by 960001 Shorts, about 94 million
        ''' bytes.
        ''' </summary>
        Public Chan_List_Readings(48, 960000) As Short
    End Class

    Class Analog_Out_Data
        Public Counts(3) As Short
        Public Voltage(3) As Single
        Public OutDefault(3) As UShort
        Public Output_Burst_On As Boolean
        ''' <summary>
        ''' M_Slope and B_Intercept are only zeroed by Load_Analog_Out_Default; the calibration
        ''' actually exchanged with the device lives in m_0, m_1, b_0 and b_1.
        ''' </summary>
        Public M_Slope(3) As Short
        Public B_Intercept(3) As Short
        Public Interval As Short
        ''' <summary>
        ''' Each channel's slope and intercept occupy two registers; slopes are scaled by 10000 and
        ''' intercepts by 10 on the wire.
        ''' </summary>
        Public m_0(3) As Single
        Public m_1(3) As Single
        Public b_0(3) As Single
        Public b_1(3) As Single
    End Class

    Class Alarm_Data
        ''' <summary>
        ''' Indexed by channel 0 to 11. Fields without a 2 suffix come from the high/low
        ''' configuration block, and the HH/LL fields plus Output_Type2, Output2 and Status2 come
        ''' from the high-high/low-low block.
        ''' </summary>
        Public Mode(11) As UShort
        Public Limit_Type(11) As Short
        Public Low_Low_Limit(11) As Short
        Public Low_Low_DB(11) As Short
        Public Low_Limit(11) As Short
        Public Low_DB(11) As Short
        Public High_Limit(11) As Short
        Public High_DB(11) As Short
        Public High_High_Limit(11) As Short
        Public High_High_DB(11) As Short
        Public Output(11) As Short
        Public Output_Type(11) As Short
        Public Status(11) As UShort
        Public Status2(11) As UShort
        Public Output2(11) As Short
        Public Output_Type2(11) As Short
    End Class

    Class TC_Modules
        Public Type As Byte
        Public Selection As Byte
        ''' <summary>
        ''' Parallel arrays: entry i of Linear goes with entry i of Linear_Type, Linear_Start_Temp,
        ''' Linear_End_Temp and Linear_Resolution, and the NonLinear arrays pair the same way, so
        ''' any edit must keep lengths and order aligned.
        ''' </summary>
        Public Linear() As String = {"8B47J-01", "8B47J-02", "8B47J-03", "8B47J-12", "8B47K-04", "8B47K-05", "8B47K-13", "8B47K-14", "8B47T-06", "8B47T-07"}
        Public Linear_Type() As Byte = {21, 21, 21, 21, 22, 22, 22, 22, 25, 25}
        Public Linear_Start_Temp() As Short = {0, -100, 0, -100, 0, 0, -100, 0, -100, 0}
        Public Linear_End_Temp() As Short = {760, 300, 500, 760, 1000, 500, 1350, 1200, 400, 200}
        Public Linear_Resolution() As Single = {152, 80, 100, 172, 200, 100, 290, 240, 100, 40}
        Public NonLinear() As String = {"8B37J", "8B37K", "8B37T", "8B37R", "8B37S"}
        Public NonLinear_Type() As Byte = {11, 12, 13, 14, 15}
        Public NonLinear_Start_Temp() As Short = {-100, -100, -100, 0, 0}
        Public NonLinear_End_Temp() As Short = {760, 1350, 400, 1750, 1750}
        Public NonLinear_Resolution() As Single = {172, 290, 100, 350, 350}
    End Class

    'Analog Input Data Type. 0 -> Reading ; 1 -> Min ; 2 -> Max ; 3 -> Avg

    Public Analog_Output As New Analog_Out_Data

    Public Analog_In_0 As New Analog_Data
    Public Analog_In_1 As New Analog_Data
    Public Analog_In_2 As New Analog_Data
    Public Analog_In_3 As New Analog_Data
    Public Analog_In_4 As New Analog_Data
    Public Analog_In_5 As New Analog_Data
    Public Analog_In_6 As New Analog_Data
    Public Analog_In_7 As New Analog_Data
    Public Analog_In_8 As New Analog_Data
    Public Analog_In_9 As New Analog_Data
    Public Analog_In_10 As New Analog_Data
    Public Analog_In_11 As New Analog_Data

    ''' <summary>
    ''' Declared with twelve empty slots; each must be assigned an Analog_Data before any routine
    ''' here indexes it, or the access throws NullReferenceException.
    ''' </summary>
    Public Analog_In(11) As Analog_Data
    ''' <summary>
    ''' Get_Analog_Channels_Read reads twelve registers starting at 12 times this value, so 0 reads
    ''' registers 0-11 and 3 reads 36-47.
    ''' </summary>
    Public Analog_In_DType As Byte = 0

    'Analog Input Scan List
    Public Scan As New Scan_List_Properties

    ' Sample Rate Values
    Public Rate_6ksps = 6963
    Public Rate_10ksps = 4178
    Public Rate_20ksps = 2089
    Public Rate_40ksps = 1045
    Public Rate_60ksps = 696
    Public Rate_80ksps = 522
    Public Rate_100ksps = 418

    'Volts per count
    Public Vresolution As Single = 0.0012207

    Public TC As New TC_Modules

    Public Alarm As New Alarm_Data


    'Procedure to write counts to analog outputs
    Public Sub Set_Analog_Out(ByVal Counts As Short, ByVal Chan As Byte)
        ' The mirror is updated before the register write; Voltage is not recalculated until
        ' Read_Analog_Outputs runs. Chan must be 0 to 3.
        Analog_Output.Counts(Chan) = Counts
        Write_Analog_Output(Chan, Counts)
    End Sub

    ''' <summary>
    ''' Each channel owns two consecutive registers, hence Chan * 2: channel 1 reads slopes at
    ''' offsets 2 and 3. A raw 12345 gives a slope of 1.2345, and a raw 25 gives an intercept of
    ''' 2.5. The two reads succeed or fail independently.
    ''' </summary>
    Public Sub Read_Analog_Out_SlopeIntercept(ByVal Chan As Short)
        Dim Good As Boolean
        'Read Slope
        Good = ReadRegisters(A_Out_Slope_Addr + (Chan * 2), ReadData, 2)
        If Good Then
            Analog_Output.m_0(Chan) = ReadData(0) / 10000
            Analog_Output.m_1(Chan) = ReadData(1) / 10000
        End If
        'Read Intercept
        Good = ReadRegisters(A_Out_Intercept_Addr + (Chan * 2), ReadData, 2)
        If Good Then
            Analog_Output.b_0(Chan) = ReadData(0) / 10
            Analog_Output.b_1(Chan) = ReadData(1) / 10
        End If
    End Sub

    ''' <summary>
    ''' Inverse of Read_Analog_Out_SlopeIntercept. The Single products are converted to Short with
    ''' rounding, so 1.23456 becomes 12346. Slopes must stay within about ±3.2767 and intercepts
    ''' within ±3276.7, or the conversion throws OverflowException.
    ''' </summary>
    Public Sub Set_Analog_Out_SlopeIntercept(ByVal Chan As Short)
        Dim Data(2) As Short
        Data(0) = Analog_Output.m_0(Chan) * 10000
        Data(1) = Analog_Output.m_1(Chan) * 10000
        WriteMultipleRegisters(A_Out_Slope_Addr + (Chan * 2), Data, 2)
        Data(0) = Analog_Output.b_0(Chan) * 10
        Data(1) = Analog_Output.b_1(Chan) * 10
        WriteMultipleRegisters(A_Out_Intercept_Addr + (Chan * 2), Data, 2)
    End Sub

    Public Sub Read_Analog_Outputs()
        Dim Good As Boolean
        Dim Count As Short
        ' Four consecutive registers, one per output channel.
        Good = ReadRegisters(A_Out_Addr, ReadData, 4)
        If Good Then
            For Count = 0 To 3
                Analog_Output.Counts(Count) = ReadData(Count)
                ' Rounded to four places, so 2048 counts (2.4999936 V) shows as 2.5.
                Analog_Output.Voltage(Count) = Math.Round(Analog_Output.Counts(Count) * Vresolution, 4)
            Next Count
        End If
    End Sub

    Public Sub Read_Aout_Default()
        Dim Good As Boolean
        Dim Chan As Short
        Good = ReadRegisters(A_Out_Default_Addr, ReadData, 4)
        If Good Then
            For Chan = 0 To 3
                Analog_Output.OutDefault(Chan) = ReadData(Chan)
            Next Chan
        End If
    End Sub

    Public Sub Writte_Aout_Default(ByVal Chan As Byte, ByVal Value As Short)
        ' Writes one register in the same four-register block that Read_Aout_Default reads.
        Call WriteSingleRegister(A_Out_Default_Addr + Chan, Value)
    End Sub

    'Procedure to write to analog outputs
    Public Sub Write_Analog_Output(ByVal Chan As Byte, ByVal Counts As Short)

        Call WriteSingleRegister(A_Out_Addr + Chan, Counts)

    End Sub

    'Procedure to load analog output to default values
    Public Sub Load_Analog_Out_Default()
        Dim Count As Byte

        For Count = 0 To 3
            Analog_Output.B_Intercept(Count) = 0
            Analog_Output.M_Slope(Count) = 0
        Next Count
    End Sub

    'Procedure to Turn on/off the DAC outputs
    Public Sub Output_DAC_Burst(ByVal On_Off As Short)

        Call WriteSingleRegister(A_Out_Burst_OnOff_Addr, On_Off)

    End Sub

    'Procedure to get the status of the DAC outputs
    Public Sub Get_Output_DAC_Satus()
        If ReadRegisters(A_Out_Burst_OnOff_Addr, ReadData, 1) Then
            ' The register value is converted to Boolean, so any nonzero value reads back as True.
            Analog_Output.Output_Burst_On = ReadData(0)
        End If

    End Sub

    'Procedure to set the interval of the DAC outputs
    Public Sub Output_DAC_Interval_Set(ByVal Value As Short)
        Call WriteSingleRegister(A_Out_Interval_Addr, Value)
    End Sub

    Public Sub Output_DAC_Interval_Read()
        If ReadRegisters(A_Out_Interval_Addr, ReadData, 1) Then
            Analog_Output.Interval = ReadData(0)
        End If
    End Sub

    '*****************************************************************************************
    'Procedures to handle Analog Channels
    '*****************************************************************************************

    'Procedure to read the alarm settings
    Public Sub Read_Alarm_Settings()
        Dim Chan As Short
        Dim Temp_Value As Short
        Dim Quotient As Short
        Dim Good As Boolean

        ' One 92-register block. Per channel, the packed config word is at offset Chan, high limit
        ' at +16, low limit at +32, high deadband at +64 and low deadband at +80. Offset 48 holds
        ' one bit per channel, and the 16-register spacing leaves room beyond the twelve channels
        ' used.
        Good = ReadRegisters(Alarm_HighLow_Config_Addr, ReadData, 92)

        If Good Then
            For Chan = 0 To 11
                'Read Alarm Mode, Limit and Output
                Temp_Value = ReadData(Chan)
                Quotient = 0
                While Temp_Value >= 10000
                    Temp_Value = Temp_Value - 10000
                    Quotient = Quotient + 1
                End While
                Alarm.Mode(Chan) = Quotient
                Quotient = 0
                While Temp_Value >= 1000
                    Temp_Value -= 1000
                    Quotient += 1
                End While
                Alarm.Limit_Type(Chan) = Quotient
                Quotient = 0
                While Temp_Value >= 100
                    Temp_Value -= 100
                    Quotient += 1
                End While
                Alarm.Output_Type(Chan) = Quotient
                Alarm.Output(Chan) = Temp_Value

                Alarm.High_Limit(Chan) = ReadData(Chan + 16)
                Alarm.Low_Limit(Chan) = ReadData(Chan + 32)

                Alarm.High_DB(Chan) = ReadData(Chan + 64)
                Alarm.Low_DB(Chan) = ReadData(Chan + 80)
            Next

            ' Quotient is reused here as a bit mask: bit 0 belongs to channel 0, so 5 sets Status
            ' for channels 0 and 2.
            Quotient = ReadData(48)

            For Chan = 0 To 11
                If Quotient And 1 Then
                    Alarm.Status(Chan) = 1
                Else
                    Alarm.Status(Chan) = 0
                End If
                Quotient >>= 1
            Next

        End If

        ' Same layout as the first block, except the config word carries only an output type
        ' (hundreds) and an output (last two digits): 203 gives Output_Type2 2 and Output2 3.
        Good = ReadRegisters(Alarm_HHLL_Config_Addr, ReadData, 92)
        If Good Then
            For Chan = 0 To 11
                'Read Alarm Output
                Temp_Value = ReadData(Chan)
                Quotient = 0
                While Temp_Value >= 100
                    Temp_Value -= 100
                    Quotient += 1
                End While
                Alarm.Output_Type2(Chan) = Quotient
                Alarm.Output2(Chan) = Temp_Value

                Alarm.High_High_Limit(Chan) = ReadData(Chan + 16)
                Alarm.Low_Low_Limit(Chan) = ReadData(Chan + 32)

                Alarm.High_High_DB(Chan) = ReadData(Chan + 64)
                Alarm.Low_Low_DB(Chan) = ReadData(Chan + 80)
            Next
            Quotient = ReadData(48)
            For Chan = 0 To 11
                If Quotient And 1 Then
                    Alarm.Status2(Chan) = 1
                Else
                    Alarm.Status2(Chan) = 0
                End If
                Quotient >>= 1
            Next
        End If
    End Sub

    'Read Alarm Status
    Public Sub Read_Alarm_Status()
        Dim Chan As Short
        Dim dTemp As Short
        Dim Good As Boolean
        ' Register 0 holds high/low status bits and register 1 holds HH/LL bits. Both overwrite
        ' what Read_Alarm_Settings decoded from offset 48.
        Good = ReadRegisters(Alarm_Stat_HL_Addr, ReadData, 2)
        If Good Then
            dTemp = ReadData(0)
            For Chan = 0 To 11
                ' Tests bits from 11 down by comparing and subtracting powers of two. For values 0
                ' to 4095 this matches a bit test: 6 sets channel 2 (subtract 4, leaving 2) and
                ' then channel 1 (subtract 2, leaving 0).
                If dTemp >= (2 ^ (11 - Chan)) Then
                    Alarm.Status(11 - Chan) = 1
                    dTemp -= (2 ^ (11 - Chan))
                Else
                    Alarm.Status(11 - Chan) = 0
                End If
            Next
            dTemp = ReadData(1)
            For Chan = 0 To 11
                If dTemp >= (2 ^ (11 - Chan)) Then
                    Alarm.Status2(11 - Chan) = 1
                    dTemp -= (2 ^ (11 - Chan))
                Else
                    Alarm.Status2(11 - Chan) = 0
                End If
            Next
        End If

    End Sub

    'Clear Latched Alarms
    Public Sub Clear_Latched_Alarm(ByVal Chan As Short)
        Dim Data(2) As Short
        ' A new Short array is all zeros, so this writes 0 to the two registers at
        ' Alarm_Clr_Latched_Addr.
        WriteMultipleRegisters(Alarm_Clr_Latched_Addr, Data, 2)
    End Sub

    'Write Alarm Settings
    Public Sub Write_Alarm_Settings(ByVal Limits() As Short, ByVal Chan As Short)
        WriteSingleRegister(Alarm_HighLow_Config_Addr + Chan, Limits(0))
        WriteSingleRegister(Alarm_H_Lim_Addr + Chan, Limits(1))
        WriteSingleRegister(Alarm_L_Lim_Addr + Chan, Limits(2))
        WriteSingleRegister(Alarm_HDB_Addr + Chan, Limits(3))
        WriteSingleRegister(Alarm_LDB_Addr + Chan, Limits(4))
        WriteSingleRegister(Alarm_HHLL_Config_Addr + Chan, Limits(5))
        WriteSingleRegister(Alarm_HH_Lim_Addr + Chan, Limits(6))
        WriteSingleRegister(Alarm_LL_Lim_Addr + Chan, Limits(7))
        WriteSingleRegister(Alarm_HHDB_Addr + Chan, Limits(8))
        WriteSingleRegister(Alarm_LLDB_Addr + Chan, Limits(9))
    End Sub

    'Clear Max Values
    Public Sub Reset_Analog_Max()
        Dim Data(12) As Short
        ' A new array is all zeros, so every channel's max register is written as 0;
        ' Reset_Analog_Agv does the same for averages.
        WriteMultipleRegisters(Ain_Max_Addr, Data, 12)
    End Sub

    'Clear Average Values
    Public Sub Reset_Analog_Agv()
        Dim Data(12) As Short
        WriteMultipleRegisters(Ain_Avg_Addr, Data, 12)
    End Sub

    'Clear Min Values
    Public Sub Reset_Analog_Min()
        Dim Data(12) As Short
        Dim Chan As Short
        For Chan = 0 To 11
            ' 4096 is one above 4095, the largest count used elsewhere in this module.
            Data(Chan) = 4096
        Next
        WriteMultipleRegisters(Ain_Min_Addr, Data, 12)
    End Sub

    Public Sub Set_Scan_Mode(ByVal Mode As Short)

        ' The field is updated before the register write.
        Scan_Mode = Mode

        WriteSingleRegister(Scan_Mode_Addr, Mode)

        If Mode = Buffer Then

            ' Example: a size of 1000 at rate 4178 gives 41780000 / 4178 = 10000, then 1000 * 100
            ' / 10000 = 10, and times 1000 gives 10000 ms. The Double result is rounded into a
            ' Short, so it must not exceed 32767.
            Dim Delay As Short = (AIN_Sample_Size * 100 / (41780000 / AIN_Sample_Rate)) * 1000

            Delay_Miliseconds(Delay)

        End If

    End Sub


    'Read the accumulated Readings
    Public Function Read_Buffer(ByVal Qty As UShort, ByRef Data() As Short) As Boolean
        Dim S As UShort = 0
        Dim D As UShort
        'Read in 120 register or less
        Dim pQty As UShort = Qty
        Dim Good As Boolean

        While Qty > 0
            If Qty > 120 Then
                pQty = 120
                Qty -= pQty
            Else
                pQty = Qty
                Qty = 0
            End If
            Good = ReadRegisters(Ain_Buffer_Addr, ReadData, pQty)
            If Good Then
                For D = 0 To pQty - 1
                    Data(S) = ReadData(D)
                    S += 1
                Next
            Else
                Return False
            End If
        End While

        Return True
    End Function

    'Read the accumulated Readings
    Public Sub Read_Buffer_Scan_List(ByVal Qty As Short, ByRef Chan() As Short, ByVal Chan_Qty As Short)
        Dim Q As UShort
        Dim pStart As UShort
        Dim D As UShort
        Dim pQty As UShort

        Dim Data(Qty) As Short

        If Qty >= 60000 Then
            pQty = 60000
        Else
            pQty = Qty
        End If

        ' The Boolean result is not checked; after a failed chunk, the unread tail of Data stays 0
        ' and is still distributed to channels.
        Read_Buffer(Qty:=pQty, Data:=Data)
        Q = 0
        ' Samples arrive interleaved in scan-list order, so list {3,5} gives 3,5,3,5. Q counts
        ' rows and must stay within 0-23999. List_Qty must be nonzero, and pQty should be a
        ' multiple of it so pStart + D stays inside Data.
        For pStart = 0 To pQty - 1 Step Scan.List_Qty
            For D = 0 To Scan.List_Qty - 1
                ' For example, with list {0,1,2} and 9 samples, channel 1 gets Data(1), Data(4)
                ' and Data(7) in its slots 0, 1 and 2.
                Analog_In(Scan.Chan_List(D)).Read_Buffer(Q) = Data(pStart + D)
            Next
            Q += 1
        Next

    End Sub


    'Read all the readings
    Public Sub Get_Analog_Channels_Read()
        Dim Chan As Short
        Dim Good As Boolean
        ' Also the starting register address; see Analog_In_DType.
        Dim Reg As Short = 12 * Analog_In_DType
        Good = ReadRegisters(Reg, ReadData, 12)

        If Good Then
            For Chan = 0 To 11
                If Analog_In_DType = 0 Then
                    Analog_In(Chan).Reading = ReadData(Chan)
                    Analog_In(Chan).Read_Buffer(Continuous_Pointer) = Analog_In(Chan).Reading
                    ' Voltage is recomputed from whichever value this pass read, so with DType 1
                    ' to 3 it shows the min, max or average rather than the live reading.
                    Analog_In(Chan).Voltage = (Analog_In(Chan).Reading * Vresolution)
                ElseIf Analog_In_DType = 1 Then
                    Analog_In(Chan).Read_Min_B = ReadData(Chan)
                    Analog_In(Chan).Voltage = (Analog_In(Chan).Read_Min_B * Vresolution)
                ElseIf Analog_In_DType = 2 Then
                    Analog_In(Chan).Read_Max_B = ReadData(Chan)
                    Analog_In(Chan).Voltage = (Analog_In(Chan).Read_Max_B * Vresolution)
                ElseIf Analog_In_DType = 3 Then
                    Analog_In(Chan).Read_Avg_B = ReadData(Chan)
                    Analog_In(Chan).Voltage = (Analog_In(Chan).Read_Avg_B * Vresolution)
                End If
            Next Chan

            ' The history wraps after slot 20000 (Read_Buffer holds 24000, the most a buffer read
            ' of one channel takes). Only readings (DType 0) are kept in this history.
            If Continuous_Pointer = 20000 Then
                Continuous_Pointer = 0
            Else
                Continuous_Pointer += 1
            End If

        End If


    End Sub

    'Read single the readings
    Public Sub Single_Analog_Channels_Read(ByVal Chan As Short)
        Dim Good As Boolean
        Scan.Channel = Chan
        ' The register address is the channel number itself, the same register a DType 0 read
        ' uses. Only Reading is updated; Voltage and the history are not.
        Good = ReadRegisters(Chan, ReadData, 1)

        If Good Then
            Analog_In(Chan).Reading = ReadData(0)
        End If

    End Sub

    Public Sub Set_Avg_Weight(ByVal Chan As Byte, ByVal Weight As Short)

        ' The mirror is set before the register write.
        Analog_In(Chan).Avg_Weight = Weight

        Call WriteSingleRegister(Ain_Avg_Wt_Addr + Chan, Weight)

    End Sub

    Public Sub Get_Avg_Weight()
        Dim Chan As Short
        Dim Good As Boolean
        Good = ReadRegisters(Ain_Avg_Wt_Addr, ReadData, 12)
        If Good Then
            For Chan = 0 To 11
                Analog_In(Chan).Avg_Weight = ReadData(Chan)
            Next
        End If

    End Sub

    Public Sub Set_Ain_Gain_Cal_Setting(ByVal Chan As Short, ByVal Value As Short)
        Call WriteSingleRegister(Gain_Cal_Addr + Chan, Value)
    End Sub

    Public Sub Set_Ain_Offset_Cal_Setting(ByVal Chan As Short, ByVal Value As Short)
        Call WriteSingleRegister(Offset_Cal_Addr + Chan, Value)
    End Sub

    Public Sub Get_Ain_Gain_Cal_Setting(ByVal Chan As Short)
        Dim Good As Boolean
        ' Scan.Channel is updated here and in the other single-channel reads as a side effect.
        Scan.Channel = Chan
        Good = ReadRegisters(Gain_Cal_Addr + Chan, ReadData, 1)

        If Good Then
            Analog_In(Chan).Gain_Setting = ReadData(0)
        End If

    End Sub

    Public Sub Get_Ain_Offset_Cal_Setting(ByVal Chan As Short)
        Dim Good As Boolean
        Scan.Channel = Chan
        Good = ReadRegisters(Offset_Cal_Addr + Chan, ReadData, 1)

        If Good Then
            Analog_In(Chan).Offset_Setting = ReadData(0)
        End If

    End Sub

    Public Sub Get_Analog_Scan_List()
        Dim Counts As Short
        Dim Good As Boolean
        ' The device list ends with a 255 entry. For example, reading {4, 7, 255, ...} gives
        ' Chan_List {4, 7} and List_Qty 2.
        Good = ReadRegisters(Scan_List_Addr, ReadData, 49)
        If Good Then
            Scan.List_Qty = 0
            For Counts = 0 To 49
                If ReadData(Counts) <> 255 Then
                    Scan.Chan_List(Counts) = ReadData(Counts)
                    Scan.List_Qty += 1
                Else
                    ' Setting the loop variable to 50 makes Next leave the loop at the first 255.
                    Counts = 50
                End If
            Next Counts
            ' Every successful list reload also clears the per-channel history and statistics.
            Clear_Analog_Channel_Buffer()
        End If
    End Sub

    Public Sub Clear_Analog_Channel_Buffer()
        Dim Chan As Byte
        For Chan = 0 To 11
            ' Clears only slots 0 to 599 of the 24000-slot history. Read_Noise and the _B fields
            ' keep their values.
            Clear(Analog_In(Chan).Read_Buffer, 0, 600)
            Analog_In(Chan).Read_Avg = 0
            Analog_In(Chan).Read_Max = 0
            Analog_In(Chan).Read_Min = 0
        Next
    End Sub
    Public Sub Add_To_Scan_List(ByVal Chan As Short)
        Dim Data(2) As Short
        Data(0) = Chan
        Data(1) = 255
        ' Writes the channel at position List_Qty and 255 just after it, moving the terminator.
        ' Chan_List on the host is not updated, only the count.
        WriteMultipleRegisters(Scan_List_Addr + Scan.List_Qty, Data, 2)
        Scan.List_Qty += 1

    End Sub

    Public Sub Add_Multiple_To_Scan_List(ByRef Chans() As Short, ByVal Qty As Short)
        ' Chans must have at least Qty + 1 elements, since the terminator is written into the
        ' caller's array at Chans(Qty).
        Chans(Qty) = 255
        WriteMultipleRegisters(Scan_List_Addr, Chans, Qty + 1)
        Scan.List_Qty = Qty

    End Sub

    ''' <summary>
    ''' Entries after the matching channel move down one place and the last slot gets 255. With list
    ''' {2,4,6} and Channel 4: C=2 copies 6 into Data(1); at C=1 the match shifts Index back so
    ''' Data(0)=2, giving {2,6,255}. When nothing matches, the first entry is dropped instead. Only
    ''' the highest-index occurrence of a repeated channel is removed. The host Chan_List is left as
    ''' it was, and only List_Qty changes.
    ''' </summary>
    Public Sub Delete_From_Scan_List(ByVal Channel As Short, ByVal Ch_Qty As Short)
        Dim Data(49) As Short
        Dim Index As Short
        Dim C As Short = Ch_Qty - 1
        Index = C
        While C > 0
            If Channel = Scan.Chan_List(C) Then
                ' Replacing Channel with 13 stops any further match for channels 0 to 11.
                Channel = 13
                Index -= 1
                Data(C - 1) = Scan.Chan_List(Index)
            Else
                Data(C - 1) = Scan.Chan_List(Index)
            End If
            C -= 1
            Index -= 1
        End While

        Data(Ch_Qty - 1) = 255
        Scan.List_Qty -= 1

        WriteMultipleRegisters(Scan_List_Addr, Data, Ch_Qty)

    End Sub

    'Scan single channel only
    Public Sub Scan_Channel_Selected_Only(ByVal Chan As Short)
        Dim Data(2) As Short

        Data(0) = Chan
        Data(1) = 255
        ' Writes a one-entry list followed by its terminator, then reloads it, which also clears
        ' the channel histories.
        WriteMultipleRegisters(Scan_List_Addr, Data, 2)

        Get_Analog_Scan_List()

    End Sub

    'Procedure to program scan list for analog inputs
    Public Sub Program_Scan_List(ByRef Channels() As Short, ByVal Count As Short)

        ' Like Add_Multiple_To_Scan_List, this writes the terminator into the caller's array,
        ' which needs Count + 1 elements; the reload then refreshes Chan_List and List_Qty from
        ' the device.
        Channels(Count) = 255
        WriteMultipleRegisters(Scan_List_Addr, Channels, CShort(Count + 1))

        'Get the Scan List
        Get_Analog_Scan_List()

    End Sub

    Public Sub Set_Sample_Rate(ByVal Rate As Short)
        ' A Short argument is stored in an Integer field, so only values up to 32767 can be set
        ' from here.
        AIN_Sample_Rate = Rate
        Call WriteSingleRegister(Sample_Rate_Addr, Rate)
    End Sub

    Public Sub Set_Sample_Size(ByVal Size As Short)
        AIN_Sample_Size = Size
        Call WriteSingleRegister(Sample_Size_Addr, AIN_Sample_Size)
    End Sub

    Public Sub Get_Sample_Config()
        ' Rate, size and percent are three consecutive registers.
        If ReadRegisters(Sample_Rate_Addr, ReadData, 3) Then
            AIN_Sample_Rate = ReadData(0)
            AIN_Sample_Size = ReadData(1)
            AIN_Sample_Percent = ReadData(2)
        End If
    End Sub

    Public Sub Read_Temperature()
        Dim Chan As Short

        If ReadRegisters(Temp_Addr, ReadData, 3) Then
            For Chan = 0 To 2
                Temperature(Chan) = (ReadData(Chan) * 0.0625)
            Next Chan
        End If

    End Sub

    Public Sub Get_CJC_Config()
        Dim Chan As Short
        'Read in 120 register or less
        If ReadRegisters(CJC_Enable_Addr, ReadData, 56) Then
            For Chan = 0 To 11
                Analog_In(Chan).CJC_Enable = ReadData(Chan)
                Analog_In(Chan).CJC_Type = ReadData(Chan + 16)
                Analog_In(Chan).Start_Temp = ReadData(Chan + 32)
                Analog_In(Chan).End_Temp = ReadData(Chan + 44)
                Analog_In(Chan).TC_Resolution = ((Analog_In(Chan).End_Temp - Analog_In(Chan).Start_Temp) / 5)
            Next Chan
        End If
    End Sub

    ''' <summary>
    ''' Writes the channel's four CJC fields from Analog_In(Chan), so the caller sets those fields
    ''' first. Each field uses its own address constant, one register per write.
    ''' </summary>
    Public Sub Set_CJC_Config(ByVal Chan As Short)
        Dim Data_Out(28) As Short
        Dim Data_in(28) As Short

        WriteSingleRegister(CJC_Enable_Addr + Chan, Analog_In(Chan).CJC_Enable)
        WriteSingleRegister(CJC_Type_Addr + Chan, Analog_In(Chan).CJC_Type)
        WriteSingleRegister(CJC_StartTemp_Addr + Chan, Analog_In(Chan).Start_Temp)
        WriteSingleRegister(CJC_EndTemp_Addr + Chan, Analog_In(Chan).End_Temp)

    End Sub

    'Save analog type
    Public Sub Save_Analog_Settings(ByVal Type As Short)
        ' Type is passed through unchanged as the register value; Reset_Analog does the same with
        ' Reset_Addr.
        Call WriteSingleRegister(Analog_SaveAll_Addr, Type)
    End Sub

    Public Sub Reset_Analog(ByVal Type As Short)
        Call WriteSingleRegister(Reset_Addr, Type)
    End Sub

    ''' <summary>
    ''' Works on a sorted copy of the first Data_Qty values, so the caller's array keeps its order.
    ''' Data_Qty must be at least 1. For {5,3,5,4}, the sorted copy {3,4,5,5} gives min 3, max 5,
    ''' average 4.25 and three distinct values, which is stored as Read_Noise. The sum accumulates
    ''' in a Single, so it cannot overflow a Short.
    ''' </summary>
    Public Sub Get_Max_Min_Ave(ByVal Data_Qty As Short, ByRef Data_Incoming() As Short, ByVal Ch As Short)
        Dim Sorted(Data_Qty - 1) As Short
        Dim Data_Value As Short
        Dim Transitions As Short
        Dim I As Integer

        Call Copy(Data_Incoming, Sorted, Data_Qty)
        Array.Sort(Sorted)
        Analog_In(Ch).Read_Min = Sorted(0)
        Analog_In(Ch).Read_Max = Sorted(Data_Qty - 1)
        Analog_In(Ch).Read_Avg = 0
        For Each Data_Value In Sorted
            Analog_In(Ch).Read_Avg += Data_Value
        Next

        Analog_In(Ch).Read_Avg /= Sorted.Length
        Transitions = 1
        For I = 1 To Data_Qty - 1
            If Sorted(I - 1) <> Sorted(I) Then
                Transitions += 1
            End If
        Next I
        Analog_In(Ch).Read_Noise = Transitions

    End Sub


    ''' <summary>
    ''' Reads sheet 1 of the workbook through Excel interop. Columns 2 to 5 feed DAC channels 0 to
    ''' 3, starting at row 2 and going down until a cell converts to a count outside 0 to 4095. Each
    ''' channel's data goes to A_Out_Burst_Data plus 16 times the channel.
    ''' </summary>
    Public Sub Load_DAC_Burst_Data(ByVal File As String)

        Dim DAC_Data(10) As Short
        Dim I As Short, Count As Short
        Dim DAC_Counts As Short
        Dim Channel As Short

        ' Instantiate the Excel application
        Dim ExceLSheet As New Microsoft.Office.Interop.Excel.ApplicationClass()
        Dim ExceLBook As Microsoft.Office.Interop.Excel.Workbook

        ' Open the workbook
        ExceLBook = ExceLSheet.Workbooks.Open(File)

        Dim ExceLWorksheet As Microsoft.Office.Interop.Excel.Worksheet

        ' Instantiate a worksheet
        ExceLWorksheet = CType(ExceLBook.Worksheets(1), Microsoft.Office.Interop.Excel.Worksheet)

        For Channel = 2 To 5
            Count = 0
            I = 2
            DAC_Counts = Get_DAC_Counts(ExceLWorksheet.Cells(I, Channel).Value)
            While ((DAC_Counts >= 0) And (DAC_Counts <= 4095))
                DAC_Data(Count) = DAC_Counts
                Count += 1
                If (Count = 10) Then
                    ' Every full group of ten is written to the same start address for the
                    ' channel.
                    WriteMultipleRegisters((A_Out_Burst_Data + ((Channel - 2) * 16)), DAC_Data, 10)
                    Count = 0
                End If
                I += 1
                DAC_Counts = Get_DAC_Counts(ExceLWorksheet.Cells(I, Channel).Value)
            End While

            ' The out-of-range value that ended the column is appended as a terminator. Six valid
            ' cells followed by a blank write 7 registers ending in -1; twelve valid cells write
            ' ten, then three (two values and the terminator).
            DAC_Data(Count) = DAC_Counts
            WriteMultipleRegisters((A_Out_Burst_Data + ((Channel - 2) * 16)), DAC_Data, Count + 1)

        Next Channel

        ExceLBook.Close()
        ' Clean up
        ExceLBook = Nothing
        ExceLWorksheet = Nothing
        ExceLSheet = Nothing

    End Sub

    ''' <summary>
    ''' Returns -1 for a blank, negative or unreadable cell (On Error jumps to L0 with -1 still
    ''' set), 4100 above 5 V, and otherwise the rounded count capped at 4095. Cell values reach the
    ''' String parameter by implicit conversion, and CSng parses them using the current culture.
    ''' </summary>
    Private Function Get_DAC_Counts(ByVal Data As String) As Short
        Dim Volts As Single
        Dim Counts As Short

        'Default to Invalid Counts
        Get_DAC_Counts = -1

        On Error GoTo L0

        ' In Visual Basic string comparison, an empty string also equals Nothing, so empty cells
        ' are treated as -1 too.
        If Data = Nothing Then Data = -1

        Volts = CSng(Data)

        If Volts < 0 Then
            Exit Function
        ElseIf Volts > 5 Then
            Get_DAC_Counts = 4100
            Exit Function
        End If

        ' Example: 2.5 V / 0.0012207 = 2048.03, which rounds to 2048 counts; 5 V gives the top
        ' count, 4095.
        Counts = Math.Min(Math.Round(Volts / Vresolution), 4095)
        Return Counts

L0:
    End Function

End Module
