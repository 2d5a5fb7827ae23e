''' <summary>
''' Holds the shared file paths and the fixed register addresses and codes for the board's analog
''' output, alarms, input statistics and buffer, scan setup, CJC settings, digital I/O and counters.
''' The values 4, 6 and 16 match the Modbus function codes for reading input registers, writing one
''' register and writing several, and Slave_ID gives the unit number 31. Schematic_Path and
''' Manual_Path end in a backslash, so a file name can be appended directly. Alarm_Stat_HL_Addr and
''' Alarm_Clr_Latched_Addr share the value &amp;H2030. The min, max, average and weighted-average
''' input addresses sit 12 apart.
''' </summary>
Module Register_Addresses

    Public Schematic_Path As String = Application.StartupPath & "\Schematics\"
    Public Manual_Path As String = Application.StartupPath & "\Manuals\"

    Public DIO_Counter_Base(1) As UShort

    Public Const Error_Address As Integer = 32799

    'Constants
    Public Const Slave_ID As Integer = 31
    Public Const Multi_Reg_Write As Integer = 16
    Public Const Single_Reg_Write As Integer = 6

    'Analog addresses of specia interest 
    Public Const Read_Input_Reg As Integer = 4
    Public Const Offset_Cal_Addr As Integer = 5376
    Public Const Gain_Cal_Addr As Integer = 5392
    Public Const A_Out_Addr As Integer = &H1100
    Public Const A_Out_Slope_Addr As Integer = &H1120
    Public Const A_Out_Intercept_Addr As Integer = &H1130
    Public Const A_Out_Default_Addr As Integer = &H1110
    Public Const A_Out_Burst_OnOff_Addr As Integer = &H1200
    Public Const A_Out_Interval_Addr As Integer = &H1140
    Public Const A_Out_Burst_Data As Integer = &H1150

    Public Const Alarm_HighLow_Config_Addr As Integer = &H2000
    Public Const Alarm_H_Lim_Addr As Integer = &H2010
    Public Const Alarm_L_Lim_Addr As Integer = &H2020
    Public Const Alarm_HDB_Addr As Integer = &H2040
    Public Const Alarm_LDB_Addr As Integer = &H2050

    Public Const Alarm_HHLL_Config_Addr As Integer = &H2200
    Public Const Alarm_HH_Lim_Addr As Integer = &H2210
    Public Const Alarm_LL_Lim_Addr As Integer = &H2220
    Public Const Alarm_HHDB_Addr As Integer = &H2240
    Public Const Alarm_LLDB_Addr As Integer = &H2250

    Public Const Alarm_Stat_HL_Addr As Integer = &H2030
    Public Const Alarm_Stat_HHLL_Addr As Integer = &H2225

    Public Const Alarm_Clr_Latched_Addr As Integer = &H2030

    Public Const Ain_Min_Addr As Integer = 12
    Public Const Ain_Max_Addr As Integer = 24
    Public Const Ain_Avg_Addr As Integer = 36
    Public Const Ain_Avg_Wt_Addr As Integer = 48

    Public Const Ain_Buffer_Addr As Integer = &H100

    Public Const Sample_Rate_Addr As Integer = &H1331
    Public Const Sample_Size_Addr As Integer = &H1332
    Public Const Scan_List_Addr As Integer = &H1300
    Public Const Scan_Mode_Addr As Integer = &H1204

    Public Const Temp_Addr As Integer = &H1600
    Public Const CJC_Enable_Addr As Integer = &H1700
    Public Const CJC_Type_Addr As Integer = &H1710
    Public Const CJC_StartTemp_Addr As Integer = &H1720
    Public Const CJC_EndTemp_Addr As Integer = &H172C

    Public Const Analog_SaveAll_Addr As Integer = &H2100
    Public Const Reset_Addr As Integer = &H2300

    'DIO Register Addresses
    Public Const DIO_Base As Integer = &H8020
    Public Const DIO_Config_Addr As Integer = &H802A
    Public Const DIO_Default_Addr As Integer = &H8034
    Public Const DIO_Save_Addr As Integer = &H807A

    Public Const Board_Data_Addr As Integer = &H8214

    'Counter/Timer Register Addresses
    Public Const DIO_Counter0_Base As Integer = &H8084
    Public Const DIO_Counter1_Base As Integer = &H80E8
    Public Const Arm_Address As Integer = 1
    Public Const Save_Address As Integer = &H5A

    Public Const DIO_Reset_Addr As Integer = &H8001
    Public Const SerialNumberAddr As Integer = &H823A
    Public Const DateCodeAddr As Integer = &H8235
End Module
