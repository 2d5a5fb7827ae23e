' Edits the settings of a data acquisition device from a configuration form: analog input sample
' rate, sample size and scan list; analog output defaults, calibration, burst file and DAC
' interval; and digital channel roles, output defaults and counter alarms. Load_ methods call
' Analog_IO or module read routines first and then copy the shared results into the controls, and
' event handlers write control values back. Before most writes, a handler that finds ScanMode
' equal to "CONTIN" switches the device to Configuration mode and switches it back to Continuous
' afterward. The digital part shares state through the Counter, Special_Function and Alarm_Config
' fields, the Digital_Channel arrays and DIO_Counter(Counter).
Imports System.Math
Imports System.IO.Ports
Imports System.IO
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports Ivi.Visa.Interop
Imports System.Net.Sockets
Imports System.Net.Mail
Imports System.Environment
Imports System.Data.OleDb
Imports System.Object
Imports System.type
Imports Microsoft.VisualBasic
Imports System.Windows.Forms.Control
Imports Excel = Microsoft.Office.Interop.Excel    'Add reference: project->add reference->com->Microsoft Excel 12.0 Object Library

Partial Public Class SLX_CFG_IO
    Inherits System.Windows.Forms.Form

#Region "Analog In Sample Rate and Scan List"

    ''' <summary>
    ''' Maps the combo position 0 to 6 onto the seven Analog_IO rate constants in ascending order,
    ''' so the list items must stay in that order.
    ''' </summary>
    Private Sub cbSampleRate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSampleRate.SelectedIndexChanged

        Dim SR As Integer = 0
        Select Case cbSampleRate.SelectedIndex
            Case 0
                SR = Analog_IO.Rate_6ksps
            Case 1
                SR = Analog_IO.Rate_10ksps
            Case 2
                SR = Analog_IO.Rate_20ksps
            Case 3
                SR = Analog_IO.Rate_40ksps
            Case 4
                SR = Analog_IO.Rate_60ksps
            Case 5
                SR = Analog_IO.Rate_80ksps
            Case 6
                SR = Analog_IO.Rate_100ksps

        End Select
        ' When Load_Sample_Rate sets SelectedIndex, this handler fires with the index that was
        ' just derived from AIN_Sample_Rate, so the mapped rate matches it and nothing is written
        ' back.
        If SR <> Analog_IO.AIN_Sample_Rate Then
            Analog_IO.Set_Sample_Rate(SR)
        End If

    End Sub

    ''' <summary>
    ''' Reads the sample configuration and shows it, mapping each rate constant back to the same
    ''' combo position the change handler uses.
    ''' </summary>
    Public Sub Load_Sample_Rate()

        Analog_IO.Get_Sample_Config()

        ' A Byte starts at 0, so a rate that matches none of the cases selects the first entry.
        Dim SRsel As Byte
        Select Case Analog_IO.AIN_Sample_Rate
            Case Analog_IO.Rate_6ksps
                SRsel = 0
            Case Analog_IO.Rate_10ksps
                SRsel = 1
            Case Analog_IO.Rate_20ksps
                SRsel = 2
            Case Analog_IO.Rate_40ksps
                SRsel = 3
            Case Analog_IO.Rate_60ksps
                SRsel = 4
            Case Analog_IO.Rate_80ksps
                SRsel = 5
            Case Analog_IO.Rate_100ksps
                SRsel = 6

        End Select
        cbSampleRate.SelectedIndex = SRsel
        ' The stored sample size is ten times the shown value, so a stored 500 is shown as 50.
        cboSampleSize.Text = Analog_IO.AIN_Sample_Size / 10
    End Sub

    Private Sub cboSampleSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSampleSize.SelectedIndexChanged
        'Called if form focus is clicking in the combo box or tab'ing to it. Must use SelectedIndexChanges event to account for down arrwos. DONT FUCKING CHANGE
        Dim Size As Int16 = cboSampleSize.Text
        ' Compares in stored units, so a shown 50 is compared against 500 and only a real change
        ' is sent.
        If (Size * 10 <> Analog_IO.AIN_Sample_Size) Then
            Analog_IO.Set_Sample_Size(Size * 10)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the list from the device copy, so the list always shows what Analog_IO reports
    ''' rather than what the user typed.
    ''' </summary>
    Public Sub Load_Analog_Scan_List()
        Analog_IO.Get_Analog_Scan_List()
        Dim c As Byte

        lstScanList.Items.Clear()

        If Analog_IO.Scan.List_Qty > 0 Then
            For c = 0 To Analog_IO.Scan.List_Qty - 1 Step 1
                lstScanList.Items.Add(Analog_IO.Scan.Chan_List(c))
            Next
            ' Only done when items exist, because selecting index 0 in an empty ListBox raises
            ' ArgumentOutOfRangeException.
            lstScanList.SelectedIndex = 0
        End If

    End Sub

    Private Sub btnScanListAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanListAdd.Click
        ' The 48-channel limit is checked against the displayed list, which Load_Analog_Scan_List
        ' keeps in step with the device count.
        If lstScanList.Items.Count < 48 Then
            If ScanMode = "CONTIN" Then
                Analog_IO.Set_Scan_Mode(Configuration)
            End If

            Analog_IO.Add_To_Scan_List(nudScanList.Value)
            ' Reloads from the device after adding, so the list shows what was accepted.
            Load_Analog_Scan_List()

            If ScanMode = "CONTIN" Then
                Analog_IO.Set_Scan_Mode(Continuous)
            End If

        Else
            MsgBox("Maximum number of channels in a scan list is 48. The limit has been reached", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub btnScanListRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanListRemove.Click
        Dim c As Byte

        ' Removal is refused when only one channel remains, so the scan list never becomes empty
        ' from this button.
        If lstScanList.Items.Count > 1 Then
            ' The bound is taken before any change and the list is only reloaded after the loop.
            ' Every entry equal to the chosen channel triggers its own delete call, and a channel
            ' not in the list sends nothing.
            For c = 0 To lstScanList.Items.Count - 1 Step 1
                If nudScanList.Value = lstScanList.Items(c) Then
                    If ScanMode = "CONTIN" Then
                        Analog_IO.Set_Scan_Mode(Configuration)
                    End If

                    ' Passes the list count as it was before this removal.
                    Analog_IO.Delete_From_Scan_List(nudScanList.Value, lstScanList.Items.Count)

                    If ScanMode = "CONTIN" Then
                        Analog_IO.Set_Scan_Mode(Continuous)
                    End If

                End If

            Next c
            Load_Analog_Scan_List()
        Else
            MsgBox("Mainimum number of channels in a scan list is 1.", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Calls Save_Analog_Settings with 1 and then 3, 100 ms apart. The other save buttons send only
    ''' 1, 4 or 2.
    ''' </summary>
    Private Sub btnSaveAnalogIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAnalogIn.Click
        If (ScanMode = "CONTIN") Then
            Analog_IO.Set_Scan_Mode(Configuration)
        End If

        Analog_IO.Save_Analog_Settings(1)
        Delay_Miliseconds(100)
        Analog_IO.Save_Analog_Settings(3)

        ' Holds Configuration mode for a full second after the last save call before the mode is
        ' switched back.
        Delay_Miliseconds(1000)

        If ScanMode = "CONTIN" Then
            Analog_IO.Set_Scan_Mode(Continuous)
        End If

    End Sub

    Private Sub btnSaveAnalogIn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAnalogIn2.Click
        If (ScanMode = "CONTIN") Then
            Analog_IO.Set_Scan_Mode(Configuration)
        End If
        Analog_IO.Save_Analog_Settings(1)

        Delay_Miliseconds(1000)

        If ScanMode = "CONTIN" Then
            Analog_IO.Set_Scan_Mode(Continuous)
        End If
    End Sub

    Private Sub btnSaveAnalogAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAnalogAlarm.Click

        If (ScanMode = "CONTIN") Then
            Analog_IO.Set_Scan_Mode(Configuration)
        End If
        Analog_IO.Save_Analog_Settings(4)
        Delay_Miliseconds(1000)
        If ScanMode = "CONTIN" Then
            Analog_IO.Set_Scan_Mode(Continuous)
        End If
    End Sub

#End Region

#Region "Analog Out"

    Private Sub btnSaveAnalogOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAnalogOut.Click

        If (ScanMode = "CONTIN") Then
            Analog_IO.Set_Scan_Mode(Configuration)
        End If

        Analog_IO.Save_Analog_Settings(2)
        Delay_Miliseconds(1000)

        If ScanMode = "CONTIN" Then
            Analog_IO.Set_Scan_Mode(Continuous)
        End If
    End Sub

    ''' <summary>
    ''' Loads the four channel defaults, the slope and intercept of channel 0, the DAC interval and
    ''' the remembered burst file path.
    ''' </summary>
    Private Sub Load_Analog_Out_Data()
        Load_Aout_Default()
        Load_AOut_Slope_Detalis(0)
        Load_DAC_Interval()
        txtDacFile.Text = DAC_Burst_File
        cboAOut_Cal.Text = 0
    End Sub

    Private Sub btnSetAoutD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetAoutD.Click
        Dim Volt As Single
        Dim bin As Int16
        ' CSng raises InvalidCastException on text that is not a number.
        Volt = CSng(txtAoutDefault.Text)

        ' Range check in volts, done before the mode switch so a rejected value never changes the
        ' device mode.
        If (Volt >= 0 And Volt <= 5) Then

            If (ScanMode = "CONTIN") Then
                Analog_IO.Set_Scan_Mode(Configuration)
            End If

            ' Volts are stored as a count of Vresolution steps. CShort rounds to the nearest step,
            ' with halves going to even; 5 V gives the top count, 4095.
            bin = CShort(Math.Min(Volt / Vresolution, 4095))
            Analog_IO.Writte_Aout_Default(cboAout_Default.Text, bin)
            ' Reads the defaults back, so the labels show the value the device stored after
            ' rounding.
            Load_Aout_Default()

            If (ScanMode = "CONTIN") Then
                Analog_IO.Set_Scan_Mode(Continuous)
            End If

        Else
            MsgBox("Invalid voltage setting. Limits are 0V to 5V. Correct and try again.")
        End If


    End Sub

    ''' <summary>
    ''' Reads all defaults, then shows each of channels 0 to 3 in volts. Rounding to 4 places and
    ''' formatting to 3 gives, for example, 1.23456 → 1.2346 → "1.235 V".
    ''' </summary>
    Private Sub Load_Aout_Default()
        Dim Chan As Integer
        Analog_IO.Read_Aout_Default()

        ' An empty channel box is set to 0 so the conversion to Chan below has a number to read.
        If cboAout_Default.Text = vbNullString Then
            cboAout_Default.Text = 0
        End If

        Label32.Text = Format(Math.Round(Analog_IO.Analog_Output.OutDefault(0) * Analog_IO.Vresolution, 4), "#0.000 V")
        Label33.Text = Format(Math.Round(Analog_IO.Analog_Output.OutDefault(1) * Analog_IO.Vresolution, 4), "#0.000 V")
        Label34.Text = Format(Math.Round(Analog_IO.Analog_Output.OutDefault(2) * Analog_IO.Vresolution, 4), "#0.000 V")
        Label35.Text = Format(Math.Round(Analog_IO.Analog_Output.OutDefault(3) * Analog_IO.Vresolution, 4), "#0.000 V")


        Chan = cboAout_Default.Text
        txtAoutDefault.Text = Format(Math.Round(Analog_IO.Analog_Output.OutDefault(Chan) * Analog_IO.Vresolution, 4), "#0.000")

    End Sub

    ''' <summary>
    ''' Shows the cached default of the newly chosen channel without reading the device again.
    ''' </summary>
    Private Sub cboAout_Default_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAout_Default.SelectedIndexChanged
        Dim Chan As Integer

        Chan = cboAout_Default.Text
        txtAoutDefault.Text = Format(Math.Round(Analog_IO.Analog_Output.OutDefault(Chan) * Analog_IO.Vresolution, 4), "#0.000")
    End Sub

    Private Sub cboAOut_Cal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAOut_Cal.SelectedIndexChanged
        Load_AOut_Slope_Detalis(cboAOut_Cal.Text)
    End Sub

    ''' <summary>
    ''' Reads one channel's coefficients and shows m_0, m_1, b_0 and b_1 from the Analog_Output
    ''' arrays at that channel's index.
    ''' </summary>
    Public Sub Load_AOut_Slope_Detalis(ByVal Chan As Int16)

        Analog_IO.Read_Analog_Out_SlopeIntercept(Chan)
        txtAOut_m0.Text = Analog_IO.Analog_Output.m_0(Chan)
        txtAOut_m1.Text = Analog_IO.Analog_Output.m_1(Chan)
        txtAOut_b0.Text = Analog_IO.Analog_Output.b_0(Chan)
        txtAOut_b1.Text = Analog_IO.Analog_Output.b_1(Chan)
    End Sub

    Private Sub btnAOut_Cal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAOut_Cal.Click
        Dim Chan As Int16
        Chan = CShort(cboAOut_Cal.Text)
        Calibrate_DAC(Chan)
        ' Reloads after calibration, so the boxes show the coefficients the calibration produced.
        Load_AOut_Slope_Detalis(Chan)
    End Sub

    Private Sub btnOpenDacFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDacFile.Click
        Open_DAC_Burst_File()
    End Sub

    Private Sub Open_DAC_Burst_File()
        Dim FD As OpenFileDialog = New OpenFileDialog()

        FD.Filter = "xls(*.xls)|*.xls"
        ' Cleared first, so a cancelled dialog leaves an empty name and takes the else branch.
        FD.FileName = vbNullString
        FD.ShowDialog()


        If FD.FileName <> vbNullString Then

            DAC_Burst_File = FD.FileName
            txtDacFile.Text = DAC_Burst_File

        Else
            ' An empty path makes the load button do nothing until a file is picked again.
            DAC_Burst_File = ""

        End If

    End Sub
    Private Sub btnDacLoadBurstFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDacLoadBurstFile.Click
        If DAC_Burst_File <> vbNullString Then
            Load_DAC_Burst_File(DAC_Burst_File)
        End If

    End Sub

    Private Sub Load_DAC_Burst_File(ByVal File As String)


        ' Shows the wait cursor while Load_DAC_Burst_Data reads the spreadsheet, then restores the
        ' default cursor.
        Cursor.Current = Cursors.WaitCursor

        Analog_IO.Load_DAC_Burst_Data(File)
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub Load_DAC_Interval()

        Analog_IO.Output_DAC_Interval_Read()
        ' The interval is shown in milliseconds.
        lblDACInterval.Text = Analog_IO.Analog_Output.Interval & " ms"
    End Sub

    Private Sub btnSetDACInterval_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDACInterval.Click

        If (ScanMode = "CONTIN") Then
            Analog_IO.Set_Scan_Mode(Configuration)
        End If

        ' The text is passed unchecked, and the reload below shows the value read back from the
        ' device.
        Analog_IO.Output_DAC_Interval_Set(txtDACInterval.Text)
        Load_DAC_Interval()

        If ScanMode = "CONTIN" Then
            Analog_IO.Set_Scan_Mode(Continuous)
        End If
    End Sub

#End Region

#Region "DIGITAL INPUT/OUTPUT"

    ''' <summary>
    ''' Stores the counter index in the shared Counter field and resets the function to entry 0. A
    ''' change of index raises the function handler, which loads that counter's settings.
    ''' </summary>
    Private Sub cboCounter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCounter.SelectedIndexChanged
        Counter = cboCounter.SelectedIndex
        If cboSpecialFunction.SelectedIndex >= 0 Then
            cboSpecialFunction.SelectedIndex = 0
        End If
    End Sub

    Private Sub cboSpecialFunction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSpecialFunction.SelectedIndexChanged
        ' Index -1 means no function is selected, so nothing is sent.
        Special_Function = cboSpecialFunction.SelectedIndex

        If Special_Function >= 0 Then
            ' Order matters: the function is selected on the device first, then the alarm list is
            ' rebuilt for it, then the settings are read and shown for this Counter.
            DIO_Function_Select(Counter, Special_Function)    'Select Function for the counter
            Load_Special_Function_Alarm(Special_Function)
            Get_Function_Alarm_Settings(Counter, Special_Function)
            Load_DIO_Alarm_Settings()
        End If

    End Sub

    ''' <summary>
    ''' Shows DIO_Counter(Counter) alarm fields. Alarm_Number 1 to 3 maps to entries 0 to 2, 4 to
    ''' entry 2 and 5 to entry 1. This lines up with the lists built below: 4 falls on "Positive
    ''' Pulse Width" for function 3 and 5 on "Time Between Events" for function 4. Numbers above 5
    ''' leave cboAlarm unchanged.
    ''' </summary>
    Private Sub Load_DIO_Alarm_Settings()

        If DIO_Counter(Counter).Alarm_Number > 0 Then
            If DIO_Counter(Counter).Alarm_Number < 4 Then
                cboAlarm.SelectedIndex = DIO_Counter(Counter).Alarm_Number - 1

            ElseIf DIO_Counter(Counter).Alarm_Number = 4 Then
                cboAlarm.SelectedIndex = 2

            ElseIf DIO_Counter(Counter).Alarm_Number = 5 Then
                cboAlarm.SelectedIndex = 1

            End If

            ' Type and limit are stored from 1 and the output from 0, which matches the digits
            ' Configure_DIO_Alarm adds.
            cboAlarmType.SelectedIndex = DIO_Counter(Counter).Alarm_Type - 1
            cboAlarmLimit.SelectedIndex = DIO_Counter(Counter).Alarm_Limit - 1
            cboAlarmOutput.SelectedIndex = DIO_Counter(Counter).Alarm_Output
            txtHLimit.Text = DIO_Counter(Counter).Alarm_HLimit
            txtLLimit.Text = DIO_Counter(Counter).Alarm_LLimit
            txtHLDB.Text = DIO_Counter(Counter).Alarm_HLDB
            txtHHLimit.Text = DIO_Counter(Counter).Alarm_HHLimit
            txtLLLimit.Text = DIO_Counter(Counter).Alarm_LLLimit
            txtHHLLDB.Text = DIO_Counter(Counter).Alarm_HHLLDB

        Else
            ' A zero alarm number clears every selection and zeroes every limit box.
            cboAlarm.SelectedIndex = -1
            cboAlarmType.SelectedIndex = -1
            cboAlarmLimit.SelectedIndex = -1
            cboAlarmOutput.SelectedIndex = -1
            txtHLimit.Text = 0
            txtHLimit.Text = 0
            txtLLimit.Text = 0
            txtHLDB.Text = 0
            txtHHLimit.Text = 0
            txtLLLimit.Text = 0
            txtHHLLDB.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' Builds the quantities that can be alarmed for a function: 1 gives Pulse Count, Frequency and
    ''' RPM; 2 gives the first two of these; 3 gives Events Measured, Frequency and Positive Pulse
    ''' Width; 4 gives Events Measured and Time Between Events. Function 0 leaves the list empty.
    ''' </summary>
    Private Sub Load_Special_Function_Alarm(ByVal Funct As Byte)
        cboAlarm.Items.Clear()
        cboAlarm.Text = ""
        If Funct > 0 Then
            Get_Function_Alarm_Settings(Counter, Funct)
            If Funct = 1 Or Funct = 2 Then
                cboAlarm.Items.Add("Pulse Count")
                cboAlarm.Items.Add("Frequency")

                If Funct = 1 Then
                    cboAlarm.Items.Add("RPM")
                End If
            ElseIf Funct = 3 Or Funct = 4 Then
                cboAlarm.Items.Add("Events Measured")
                If Funct = 3 Then
                    cboAlarm.Items.Add("Frequency")
                    cboAlarm.Items.Add("Positive Pulse Width")
                Else
                    cboAlarm.Items.Add("Time Between Events")
                End If

            End If
            cboAlarm.SelectedIndex = 0
        End If

    End Sub

    Private Sub btnSetDAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDAlarm.Click
        Configure_DIO_Alarm()
    End Sub

    ''' <summary>
    ''' Packs the alarm into one decimal code. Thousands is the quantity (1000 to 5000, chosen by
    ''' the shown text), hundreds is the type index + 1, tens is the limit index + 1 and units is
    ''' the output index. For example, Frequency with type index 1, limit index 0 and output 2 gives
    ''' 2000 + 200 + 10 + 2 = 2212.
    ''' </summary>
    Private Sub Configure_DIO_Alarm()
        Dim Alarm_Setting(12) As Short
        Dim Funct As Byte

        Funct = cboSpecialFunction.SelectedIndex
        ' Function 0 has no alarm quantities, so nothing is written.
        If Funct > 0 Then

            If (cboAlarm.Text = "Pulse Count") Or (cboAlarm.Text = "Events Measured") Then
                Alarm_Config = 1000

            ElseIf cboAlarm.Text = "Frequency" Then
                Alarm_Config = 2000

            ElseIf cboAlarm.Text = "RPM" Then
                Alarm_Config = 3000

            ElseIf cboAlarm.Text = "Positive Pulse Width" Then
                Alarm_Config = 4000

            ElseIf cboAlarm.Text = "Time Between Events" Then
                Alarm_Config = 5000

            End If

            If Alarm_Config >= 1000 Then
                DIO_Counter(Counter).Alarm_Config = Alarm_Config
                ' An unselected type or limit (index -1) adds 0 to its digit.
                DIO_Counter(Counter).Alarm_Config += (cboAlarmType.SelectedIndex + 1) * 100
                DIO_Counter(Counter).Alarm_Config += (cboAlarmLimit.SelectedIndex + 1) * 10
                DIO_Counter(Counter).Alarm_Config += cboAlarmOutput.SelectedIndex

                ' CInt raises InvalidCastException on non-numeric limits, which stops the routine
                ' before anything is written to the device.
                DIO_Counter(Counter).Alarm_HLimit = CInt(txtHLimit.Text)
                DIO_Counter(Counter).Alarm_LLimit = CInt(txtLLimit.Text)
                DIO_Counter(Counter).Alarm_HLDB = txtHLDB.Text

                DIO_Counter(Counter).Alarm_HHLimit = CInt(txtHHLimit.Text)
                DIO_Counter(Counter).Alarm_LLLimit = CInt(txtLLLimit.Text)
                DIO_Counter(Counter).Alarm_HHLLDB = txtHHLLDB.Text
                Writte_Function_Alarm_Settings(Counter, Funct)


            End If

        End If
    End Sub


    Private Sub btnResetDAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetDAlarm.Click
        Dim Funct As Byte

        Funct = cboSpecialFunction.SelectedIndex
        ' Resets the alarm on the device, then reads it back and shows it for the same counter and
        ' function.
        Reset_DIO_Alarm(Counter, Funct)
        Get_Function_Alarm_Settings(Counter, Funct)
        Load_DIO_Alarm_Settings()

    End Sub

    Private Sub btnSaveDIOAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDIOAlarm.Click

        ' Function 0 has no alarm to save.
        If cboSpecialFunction.SelectedIndex > 0 Then
            Save_DIO_Alarm_Settings(Counter)
        End If

    End Sub

    ''' <summary>
    ''' Lists all eight channels by role code (0 VACANT, 1 INPUT, 2 OUTPUT, 3 ALARM). Output and
    ''' alarm channels also fill the toggle combo, and its first entry is selected.
    ''' </summary>
    Private Sub Update_Digital_List()
        Dim x As Byte

        lstDIOConfig.Items.Clear()
        cboDigitalOutput.Items.Clear()

        For x = 0 To 7 Step 1
            If Digital_Channel.Configuration(x) = 0 Then
                lstDIOConfig.Items.Add(x & " = VACANT")

            ElseIf Digital_Channel.Configuration(x) = 1 Then
                lstDIOConfig.Items.Add(x & " = INPUT")

            ElseIf Digital_Channel.Configuration(x) = 2 Then
                lstDIOConfig.Items.Add(x & " = OUTPUT")
                cboDigitalOutput.Items.Add(x)

            ElseIf Digital_Channel.Configuration(x) = 3 Then
                lstDIOConfig.Items.Add(x & " = ALARM")
                cboDigitalOutput.Items.Add(x)
            End If

        Next x
        If cboDigitalOutput.Items.Count > 0 Then
            cboDigitalOutput.Text = cboDigitalOutput.Items(0)
        End If
    End Sub

    Private Sub lstDIOConfig_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDIOConfig.SelectedIndexChanged
        ' The list index is the channel number only while every channel has a code from 0 to 3,
        ' because other codes add no line. Setting the value raises ValueChanged, which updates
        ' the role combo.
        nudDIOChannel.Value = lstDIOConfig.SelectedIndex
    End Sub

    Private Sub nudDIOChannel_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDIOChannel.ValueChanged
        ' The role combo must list VACANT, INPUT, OUTPUT and ALARM in that order, because the role
        ' code is used directly as its index.
        cboDIOconfig.SelectedIndex = Digital_Channel.Configuration(nudDIOChannel.Value)
    End Sub


    Private Sub btnConfigDigitalChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigDigitalChannel.Click

        DIO_Channel_Config(cboDIOconfig.Text, nudDIOChannel.Value)
        Update_Digital_List()
    End Sub

    ''' <summary>
    ''' Sends a role only when it differs from the cached one and updates the cache after the call.
    ''' Text that matches no role does nothing.
    ''' </summary>
    Public Sub DIO_Channel_Config(ByVal Config As String, ByVal Chan As Byte)
        Select Case Config
            Case "VACANT"
                If Digital_Channel.Configuration(Chan) <> 0 Then
                    Configure_Digital_Channel(Chan, 0)
                    Digital_Channel.Configuration(Chan) = 0

                End If

            Case "INPUT"
                If Digital_Channel.Configuration(Chan) <> 1 Then
                    Configure_Digital_Channel(Chan, 1)
                    Digital_Channel.Configuration(Chan) = 1

                End If

            Case "OUTPUT"
                If Digital_Channel.Configuration(Chan) <> 2 Then
                    Configure_Digital_Channel(Chan, 2)
                    Digital_Channel.Configuration(Chan) = 2
                End If

            Case "ALARM"
                If Digital_Channel.Configuration(Chan) <> 3 Then
                    Configure_Digital_Channel(Chan, 3)
                    Digital_Channel.Configuration(Chan) = 3
                End If

        End Select
    End Sub

    Private Sub btnSaveDIODefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDIODefault.Click
        ' Sends the channel defaults first, waits 100 ms, then saves the configuration.
        Set_DIO_Chan_Default()
        Delay_Miliseconds(100)
        DIO_Configuration_Save()
    End Sub

    Public Sub DigitalIO_Configuration()
        ' Both reads come before the lists are rebuilt, because the update routines only read the
        ' cached Digital_Channel arrays.
        Get_DIO_Config()
        Get_DIO_Default()
        Update_Digital_List()
        Update_Digital_Default()
        cboDIOconfig.SelectedIndex = Digital_Channel.Configuration(nudDIOChannel.Value)
    End Sub

    ''' <summary>
    ''' One line per channel 0 to 7, showing the cached default value in channel order.
    ''' </summary>
    Private Sub Update_Digital_Default()
        Dim x As Byte

        lstDIOStatus.Items.Clear()
        For x = 0 To 7 Step 1
            lstDIOStatus.Items.Add(Digital_Channel.Deflt(x))
        Next x

    End Sub

    Private Sub btnToggOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToggOut.Click
        Dim Chan As Byte

        ' Only the local default is flipped here. It reaches the device when the defaults are
        ' saved. The list is empty when no channel is an output or alarm.
        If cboDigitalOutput.Text = "" Then MsgBox("Please select an OUTPUT channel and then click Toggle") : Exit Sub
        ' The combo holds only output or alarm channel numbers. A non-zero default becomes 0 and 0
        ' becomes 1.
        Chan = cboDigitalOutput.Text
        If Digital_Channel.Deflt(Chan) <> 0 Then
            Digital_Channel.Deflt(Chan) = 0

        Else
            Digital_Channel.Deflt(Chan) = 1

        End If
        ' Refreshes the status list from the cache to show the flipped value.
        Update_Digital_Default()
    End Sub


#End Region

End Class
