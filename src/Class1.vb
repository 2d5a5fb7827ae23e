''' <summary>
''' Holds the program's shared state as module-level variables and some general helpers.
''' Declare_Arrays fills the indexed control arrays with controls from Main, so other code can reach
''' counter 0 or 1, or analog channel 0 to 11, by index. It must run before any of those arrays are
''' read, because until then their elements are Nothing. Public_Version sets PublicVers and hides a
''' fixed set of controls on Main and SLX_CFG_IO. The rest are 16-bit signed/unsigned conversions, a
''' max/min/average routine, a string type check and a delay that keeps the UI pumping messages.
''' </summary>
Module Class1
    Public Public_Flag As Boolean = True
    Public XAxisScale As Double
    Public Time_Stamp As Single
    Public Calibration_Enable As Boolean = False
    Public PublicVers As Boolean = False 'An public version of the logger CFG program will not include the noise graphing,
    Public Graph_Display_Samples As UShort = 500
    Public ScanMode As String
    ''' <summary>
    ''' Arrays declared with (1) hold two elements, index 0 and 1, one for each counter. Both halves
    ''' must be filled by Declare_Arrays.
    ''' </summary>
    Public gbSpecialFunctions(1) As GroupBox
    Public ConnectionSettings As String = Nothing
    Public Continuous_Pointer As UShort = 0
    Public lblcboSetting1(1) As Label
    Public lblcboSetting2(1) As Label
    Public lblcboSetting3(1) As Label
    Public lbltxtSetting1(1) As Label
    Public lbltxtSetting2(1) As Label
    Public lbltxtSetting3(1) As Label
    Public lbltxtSetting4(1) As Label
    Public cboSetting1(1) As ComboBox
    Public cboSetting2(1) As ComboBox
    Public cboSetting3(1) As ComboBox
    Public txtSetting1(1) As TextBox
    Public txtSetting2(1) As TextBox
    Public txtSetting3(1) As TextBox
    Public txtSetting4(1) As TextBox
    Public rtxtReadings(1) As RichTextBox
    Public btnFunctionArm(1) As Button
    Public btnWriteSettings(1) As Button
    Public cboCounterFunction(1) As ComboBox
    ''' <summary>
    ''' Bound 11 gives twelve elements, the same index range 0 to 11 used for Analog_In.
    ''' </summary>
    Public lblAnalogRead(11) As Label
    Public lblAnalogOut(3) As Label
    Public AnalogOutDefault(4) As Label
    Public lblAlarm(11) As Label
    Public lblTemp(2) As Label
    Public Sub Declare_Arrays()

        'Program Arrays based on number of counters/DIO/analog inputs that will not change (to keep code simple).
        DIO_Counter(0) = DIO_Counter_0
        DIO_Counter(1) = DIO_Counter_1
        DIO_Counter_Base(0) = DIO_Counter0_Base
        DIO_Counter_Base(1) = DIO_Counter1_Base

        'Labels that describe the change of counter functions
        lblcboSetting1(0) = Main.Label17 'These 2 labels are public in class1.vb so that other forms can reference them
        lblcboSetting2(0) = Main.Label18
        lblcboSetting3(0) = Main.Label19
        lbltxtSetting1(0) = Main.Label20
        lbltxtSetting2(0) = Main.Label21
        lbltxtSetting3(0) = Main.Label22
        lbltxtSetting4(0) = Main.Label23
        lblcboSetting1(1) = Main.Label24
        lblcboSetting2(1) = Main.Label25
        lblcboSetting3(1) = Main.Label26
        lbltxtSetting1(1) = Main.Label27
        lbltxtSetting2(1) = Main.Label28
        lbltxtSetting3(1) = Main.Label29
        lbltxtSetting4(1) = Main.Label30

        ' Index 0 gets the plain-named control and index 1 the "b" or "_1" variant, so code shared
        ' by both counters only swaps the index.
        cboSetting1(0) = Main.cboSettings_1
        cboSetting1(1) = Main.cboSettings_1b
        cboSetting2(0) = Main.cboSettings_2
        cboSetting2(1) = Main.cboSettings_2b
        cboSetting3(0) = Main.cboSettings_3
        cboSetting3(1) = Main.cboSettings_3b
        txtSetting1(0) = Main.txtSettings_1
        txtSetting1(1) = Main.txtSettings_1b
        txtSetting2(0) = Main.txtSettings_2
        txtSetting2(1) = Main.txtSettings_2b
        txtSetting3(0) = Main.txtSettings_3
        txtSetting3(1) = Main.txtSettings_3b
        txtSetting4(0) = Main.txtSettings_4
        txtSetting4(1) = Main.txtSettings_4b
        rtxtReadings(0) = Main.rtxtCounter0_Readings
        rtxtReadings(1) = Main.rtxtCounter1_Readings

        cboCounterFunction(0) = Main.cboDIOFunctions_0
        cboCounterFunction(1) = Main.cboDIOFunctions_1
        btnFunctionArm(0) = Main.btnFunctionArm_0
        btnFunctionArm(1) = Main.btnFunctionArm_1
        btnWriteSettings(0) = Main.btnWriteSettings_0
        btnWriteSettings(1) = Main.btnWriteSettings_1
        gbSpecialFunctions(0) = Main.grpDIOSpecialFunct0
        gbSpecialFunctions(1) = Main.grpDIOSpecialFunct1


        lblAnalogRead(0) = Main.Label45
        lblAnalogRead(1) = Main.Label46
        lblAnalogRead(2) = Main.Label47
        lblAnalogRead(3) = Main.Label48
        lblAnalogRead(4) = Main.Label49
        lblAnalogRead(5) = Main.Label50
        lblAnalogRead(6) = Main.Label51
        lblAnalogRead(7) = Main.Label52
        lblAnalogRead(8) = Main.Label53
        lblAnalogRead(9) = Main.Label54
        lblAnalogRead(10) = Main.Label55
        lblAnalogRead(11) = Main.Label56

        lblAnalogOut(0) = Main.Label61
        lblAnalogOut(1) = Main.Label62
        lblAnalogOut(2) = Main.Label63
        lblAnalogOut(3) = Main.Label64

        ' Public_Version hides Label71 and Label73 but not Label72, so in the public build only
        ' lblTemp(1) stays visible.
        lblTemp(0) = Main.Label71
        lblTemp(1) = Main.Label72
        lblTemp(2) = Main.Label73

        Analog_In(0) = Analog_In_0
        Analog_In(1) = Analog_In_1
        Analog_In(2) = Analog_In_2
        Analog_In(3) = Analog_In_3
        Analog_In(4) = Analog_In_4
        Analog_In(5) = Analog_In_5
        Analog_In(6) = Analog_In_6
        Analog_In(7) = Analog_In_7
        Analog_In(8) = Analog_In_8
        Analog_In(9) = Analog_In_9
        Analog_In(10) = Analog_In_10
        Analog_In(11) = Analog_In_11

        lblAlarm(0) = Main.Label33
        lblAlarm(1) = Main.Label34
        lblAlarm(2) = Main.Label35
        lblAlarm(3) = Main.Label36
        lblAlarm(4) = Main.Label37
        lblAlarm(5) = Main.Label38
        lblAlarm(6) = Main.Label39
        lblAlarm(7) = Main.Label40
        lblAlarm(8) = Main.Label41
        lblAlarm(9) = Main.Label42
        lblAlarm(10) = Main.Label43
        lblAlarm(11) = Main.Label44

    End Sub


    Public Sub Public_Version()

        PublicVers = True
        ErrorLimit = 10
        Main.GroupBox5.Visible = False
        Main.TestEquipmentToolStripMenuItem.Visible = False
        Main.OpenTestFileToolStripMenuItem.Visible = False
        Main.tssCharCount.Visible = False
        Main.NoiseToolStripMenuItem.Visible = False
        Main.Label4.Visible = False
        Main.Label69.Visible = False
        Main.Label70.Visible = False
        Main.Label71.Visible = False
        Main.Label73.Visible = False
        ' Moves the one remaining temperature caption and its value to fixed coordinates once the
        ' neighbouring labels are hidden.
        Main.Label72.Location = New Point(27, 23)
        Main.lblTemperature.Location = New Point(82, 23)
        SLX_CFG_IO.gbAINCal.Visible = False
        SLX_CFG_IO.gbAOUTCal.Visible = False
        SLX_CFG_IO.gbSampleConfig.Visible = False
    End Sub
    Public Sub Delay_Miliseconds(ByVal Miliseconds As Integer)
        Dim DelayTime As Single
        ' Timer counts seconds, so milliseconds are divided by 1000. For 250 ms the target is the
        ' current Timer plus 0.25.
        DelayTime = DateAndTime.Timer + (Miliseconds / 1000)
        Do Until DelayTime <= DateAndTime.Timer
            ' DoEvents keeps the form responsive while waiting, so event handlers can run before
            ' this sub returns.
            Application.DoEvents()
        Loop
    End Sub
    Public Function UINT16toINT16(ByVal Value As UInt16) As Int16
        ' Values above 32767 wrap into the negative range, e.g. 65535 becomes -1 and 32768 becomes
        ' -32768.
        If Value > Int16.MaxValue Then
            Return CType(Value - 65536, Int16)
        Else
            Return CType(Value, Int16)
        End If
    End Function
    Public Function INT16toUINT16(ByVal Value As Int16) As UInt16
        ' This is the inverse of UINT16toINT16, e.g. -1 becomes 65535 and -32768 becomes 32768.
        If Value < 0 Then
            Return CType(Value + 65536, UInt16)
        Else
            Return CType(Value, UInt16)
        End If
    End Function
    Public Function ConvertToInt16(ByVal Value As Int32) As Int16

        Dim mult As Int32
        ' The division rounds to nearest instead of truncating, so the reduced value can come out
        ' negative but still fits Int16. For 70000, mult is 1, leaving 4464. For 100000, mult is
        ' 2, giving -31072, the same as 34464 wrapped.
        If (Value > 65535) Then
            mult = CType((Value) / 65536, Int32)
            Value = CType(Value - mult * 65536, Int32)
        End If

        If (Value > Int16.MaxValue) Then
            Return CType(Value - 65536, Int16)
        Else
            Return CType(Value, Int16)
        End If
    End Function
    ''' <summary>
    ''' Results needs at least three elements: 0 receives the maximum, 1 the minimum and 2 the
    ''' average of the first Data_Qty entries.
    ''' </summary>
    Public Sub Max_Min_Avg(ByRef Data() As Int16, ByVal Data_Qty As Int16, ByRef Results() As Int16)
        Dim x As Int16
        ' The sum is kept in Int32 so adding many Int16 samples does not overflow.
        Dim sum As Int32
        For x = 0 To Data_Qty - 1
            ' The first sample seeds both the maximum and the minimum, so no sentinel values are
            ' needed.
            If x = 0 Then
                Results(0) = Data(x) 'MAX OR MIN DATA =
                Results(1) = (Data(x))
            Else
                If Results(0) < Data(x) Then
                    Results(0) = (Data(x))
                End If
                If Results(1) > Data(x) Then
                    Results(1) = (Data(x))
                End If
            End If
            sum = sum + Data(x) 'AVG
        Next
        ' CType rounds half to even, so samples 2 and 3 average 2.5 and store 2. With Data_Qty 0
        ' the loop is skipped and this divides 0 by 0.
        Results(2) = CType(sum / Data_Qty, Int16) 'AVERAGE Data =  
    End Sub
    Public Function Verify_Data_Type(ByVal Data As String, ByVal Type As String) As Boolean
        ' Any failed conversion, whether from bad format or an out-of-range value, jumps to Err1
        ' and returns False. For example, "40000" fails INT16 but passes UINT16.
        On Error GoTo Err1
        ' A Type string matching no case skips every conversion and still returns True.
        Select Case Type
            Case "INT16"
                Dim i As Int16 = CType(Data, Int16)
            Case "UINT16"
                Dim i As UInt16 = CType(Data, UInt16)
            Case "INTEGER"
                Dim i As Int32 = CType(Data, Int32)
            Case "SINGLE"
                Dim i As Single = CType(Data, Single)
        End Select
        Return True
Err1:
        Return False
    End Function
End Module
