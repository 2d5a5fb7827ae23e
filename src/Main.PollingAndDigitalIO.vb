' Drives the main form's periodic refresh and its digital I/O and counter controls. tmrMain_Tick
' sends each tick either to Update_Screen, which polls the device once per selected feature, or to
' Update_Fast, which loops for as long as the fast-loop box stays checked. Set_Main_Timer_Int
' sizes the timer interval from the analog sampling and serial settings, so a buffered read can
' finish before the next tick. The counter buttons come in pairs that share one handler, and each
' handler works out which counter, 0 or 1, it serves before calling the shared routines.
' Write_Counter_Settings copies the visible settings into DIO_Counter and then writes them to the
' device with the timer paused.
Imports System.Windows.Forms.Form
Imports SLX300.Digital_IO
Imports System.Math
Imports SLX300.Comm_FieldTalk

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets tmrMain.Interval in milliseconds, plus the graph's X-axis scale. Assigning the Double
    ''' results to a UShort rounds them to whole milliseconds.
    ''' </summary>
    Private Sub Set_Main_Timer_Int()

        Dim NewInt As UShort

        If ckGraph.Checked And ckLoopRead.Checked Then

            ' The first term scales the sample size by the ratio of AIN_Sample_Rate to 41780000,
            ' then multiplies by 1000. For example, a sample size of 100 with a rate of 41780
            ' gives 100*100/1000*1000 = 10000.
            NewInt = (AIN_Sample_Size * 100 / (41780000 / AIN_Sample_Rate)) * 1000
            ' Adds a fixed 150 plus an allowance for the serial read:
            ' samples*2*channels*11/baud*2000. For example, 100 samples, 4 channels and 115200
            ' baud give 800*11/115200*2000 ≈ 153, so about 303 is added.
            NewInt = NewInt + 150 + (Graph_Display_Samples * 2) * (Scan.List_Qty) * (11 / Ser_Baud) * 2000
            ' Each scan point spans List_Qty sample periods, so the X-axis step grows with the
            ' number of scanned channels.
            XAxisScale = (1 / (41780000 / AIN_Sample_Rate)) * Scan.List_Qty

        ElseIf ckLoopRead.Checked And Not ckGraph.Checked Then

            NewInt = (AIN_Sample_Size * 100 / (41780000 / AIN_Sample_Rate)) * 1000
            ' The same formula as the graph case, except the sample count comes from the
            ' read-quantity textbox instead of Graph_Display_Samples.
            NewInt = NewInt + 150 + (txtReadQty.Text * 2) * (Scan.List_Qty) * (11 / Ser_Baud) * 2000

        Else

            ' With no looped buffer read, the plain poll rate is used. XAxisScale then becomes
            ' that period in seconds, so 500 gives 0.5.
            NewInt = Poll_Rate
            XAxisScale = Poll_Rate / 1000

        End If


        tmrMain.Interval = NewInt


    End Sub
    ''' <summary>
    ''' Runs one polling pass on each timer tick. When the port is closed it calls LoadMain instead
    ''' of polling.
    ''' </summary>
    Sub Update_Screen()

        If Port_Open Then
            ' DataUpdated stays False for the whole pass, so a tick that arrives during it, for
            ' example while a message box is open, skips the work rather than nesting a second
            ' pass.
            If DataUpdated Then
                DataUpdated = False
                If ckDIOStatus.Checked Then DIO_Status()
                If ckTemp.Checked Then Update_Temperature()
                If ckDIOSF.Checked Then Update_Special_DIO_Functions()
                ' Analog output data is refreshed only while the burst button's caption reads
                ' "Stop Burst File".
                If btnOutputBurst.Text = "Stop Burst File" Then
                    If ckAnalogOut.Checked Then Update_Analog_Out_Data()
                End If
                If ckAnalogAlarm.Checked Then Update_Alarm_Status()
                If ckAnalogIn.Checked Then

                    ' ScanModeStr selects the branch. Set_Scan_Mode is called only when Scan_Mode
                    ' differs, except that the BUFFER branch always switches to Buffer right
                    ' before it reads.
                    If ScanModeStr = "CONFIG" Then
                        ' In CONFIG mode the graph and data display are disabled, because no
                        ' samples are read in this branch.
                        If Not Scan_Mode = Configuration Then Set_Scan_Mode(Configuration)
                        ckGraph.Enabled = False
                        ckDisplayData.Enabled = False
                    ElseIf ScanModeStr = "CONTIN" Then
                        If Not ckGraph.Enabled Then ckGraph.Enabled = True
                        If Not ckDisplayData.Enabled Then ckDisplayData.Enabled = True
                        If Not Scan_Mode = Continuous Then Set_Scan_Mode(Continuous)
                        Update_Analog_Inputs()
                        If ckGraph.Checked Then Graph.Update_Graph()
                    ElseIf ScanModeStr = "BUFFER" Then
                        If Not ckGraph.Enabled Then ckGraph.Enabled = True
                        ' The device is first put in Configuration and then switched to Buffer
                        ' just before each read. Every looped read therefore starts from the
                        ' configuration state.
                        If Not Scan_Mode = Configuration Then Set_Scan_Mode(Configuration)
                        If ckLoopRead.Checked Then
                            If ckGraph.Checked Then
                                Set_Scan_Mode(Buffer)
                                Dim ReadQty As UShort
                                ' One graph's worth of values across all channels. For example, 4
                                ' channels and 100 display samples request 400 values.
                                ReadQty = Scan.List_Qty * Graph_Display_Samples
                                Read_Buffer_Scan_List(ReadQty, Scan.Chan_List, Scan.List_Qty)
                                If ckGraph.Checked Then Graph.Update_Graph()
                            Else
                                Set_Scan_Mode(Buffer)
                                Button_Buffer_Read()
                            End If

                        Else
                            ' For a one-shot buffer request, the timer is stopped while the device
                            ' enters Buffer mode and the combo text is set to CONFIG, so no tick
                            ' runs between the two steps.
                            tmrMain.Stop()
                            Set_Scan_Mode(Buffer)
                            cboScanMode.Text = "CONFIG"
                            tmrMain.Start()
                        End If
                    End If

                End If
                ' Shows the success and error totals from Comm_Count along with the current time.
                tssCharCount.Text = "Success Count = " & Comm_Count("SUCCESS") _
                & ", Error Count = " & Comm_Count("ERROR") & ", " & TimeString
                DataUpdated = True
            End If
        Else
            LoadMain()
        End If
    End Sub
    ''' <summary>
    ''' Polls in a tight loop on the UI thread. Only the Application.DoEvents call lets clicks
    ''' through, including the one that unchecks ckFastLoop and ends the loop.
    ''' </summary>
    Private Sub Update_Fast()
        Dim CharCount As Short = 0
        ' The timer is stopped so its ticks cannot start another pass while this loop runs. It is
        ' restarted once the loop exits.
        tmrMain.Stop()
        While ckFastLoop.Checked

            If ckDIOStatus.Checked Then DIO_Status()
            If ckAnalogIn.Checked Then Update_Analog_Inputs()
            If ckTemp.Checked Then Update_Temperature()
            If ckDIOSF.Checked Then Update_Special_DIO_Functions()
            ' CharCount runs from 0 to 250 and then resets, so the status text and event
            ' processing happen once every 251 passes.
            If CharCount < 250 Then
                CharCount += 1
            Else
                CharCount = 0
                tssCharCount.Text = "Success Count = " & Comm_Count("SUCCESS") _
                & ", Error Count = " & Comm_Count("ERROR")
                Application.DoEvents()
            End If
        End While
        tmrMain.Start()
    End Sub

    ''' <summary>
    ''' Chooses fast mode or the normal single pass each time the timer fires.
    ''' </summary>
    Private Sub tmrMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMain.Tick

        'Continuously reads and displays inputs
        If ckFastLoop.Checked Then
            Update_Fast()
        Else
            Update_Screen()
        End If

    End Sub

    ''' <summary>
    ''' Reads the direction settings of channels 0 to 7 and lists each as VACANT, INPUT, OUTPUT or
    ''' ALARM for codes 0 to 3. A code outside 0 to 3 adds no entry, which shifts later entries off
    ''' their channel numbers.
    ''' </summary>
    Sub Load_DigitalIO_Configuration()

        Get_DIO_Config()
        lstDIOConfig.Items.Clear()

        For x As Byte = 0 To 7

            If Digital_Channel.Configuration(x) = 0 Then lstDIOConfig.Items.Add(x & " = VACANT")
            If Digital_Channel.Configuration(x) = 1 Then lstDIOConfig.Items.Add(x & " = INPUT")
            If Digital_Channel.Configuration(x) = 2 Then lstDIOConfig.Items.Add(x & " = OUTPUT")
            If Digital_Channel.Configuration(x) = 3 Then lstDIOConfig.Items.Add(x & " = ALARM")

        Next

    End Sub
    ''' <summary>
    ''' Lists the raw status value of each of the 8 channels in channel order.
    ''' </summary>
    Sub DIO_Status()

        Get_DIO_Status()
        lstDIOStatus.Items.Clear()

        For x As Byte = 0 To 7
            lstDIOStatus.Items.Add(Digital_Channel.Status(x))
        Next

    End Sub

    Private Sub btnToggOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToggOut.Click

        Dim sel As Integer
        ' The list index is used directly as the channel number, which holds only while
        ' lstDIOConfig has one entry for each channel from 0 to 7.
        sel = lstDIOConfig.SelectedIndex
        If sel >= 0 Then
            ' Code 2 is OUTPUT. Any other channel, or no selection, only shows the message.
            If Digital_Channel.Configuration(sel) = 2 Then
                DOUT_Toggle(sel)
            Else
                MsgBox("Please select an OUTPUT channel and then click Toggle")
            End If
        Else
            MsgBox("Please select an OUTPUT channel and then click Toggle")
        End If

    End Sub

    Sub DOUT_Toggle(ByVal Chan As Byte)

        ' A status of 1 is driven to 0. Any other value is driven to 1.
        If Digital_Channel.Status(Chan) = 1 Then
            Set_Digital_Output(Chan, 0)
        Else
            Set_Digital_Output(Chan, 1)
        End If

    End Sub
    ''' <summary>
    ''' Function 0 means no counter function, so a counter is read only when its function number is
    ''' above 0.
    ''' </summary>
    Sub Update_Special_DIO_Functions()

        If Cntr_Function(0) > 0 Then
            Update_Counter_Readings(0, Cntr_Function(0))
        End If

        If Cntr_Function(1) > 0 Then
            Update_Counter_Readings(1, Cntr_Function(1))
        End If

    End Sub

    Private Sub btnFunctionSelect_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFunctionSelect_0.Click, btnFunctionSelect_1.Click

        Dim cnt As Integer = 0
        ' The paired buttons share this handler. The counter is 0 only when button 0 has focus,
        ' and any other case falls to counter 1. The same test is used in the handlers below.
        If btnFunctionSelect_0.Focused Then
            cnt = 0
        Else
            cnt = 1
        End If
        Function_Select(cnt, cboCounterFunction(cnt).SelectedIndex)

    End Sub

    Private Sub btnWriteSettings_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteSettings_0.Click, btnWriteSettings_1.Click

        If btnWriteSettings_0.Focused Then
            Cntr_Selected = 0
        Else
            Cntr_Selected = 1
        End If
        Write_Counter_Settings(Cntr_Selected, Cntr_Function(Cntr_Selected))

    End Sub

    Private Sub btnClearReg_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearReg_0.Click, btnClearReg_1.Click

        'Reset function counters
        If btnClearReg_0.Focused Then
            Cntr_Selected = 0
            ' The button caption decides the action: "Clear Reg" resets the counters, and any
            ' other caption fires the pulse generator instead.
            If btnClearReg_0.Text = "Clear Reg" Then
                Reset_Function_Counters(Cntr_Selected, Cntr_Function(Cntr_Selected))
            Else
                Pulse_Generator_Trigger(Cntr_Selected)
            End If

        Else
            Cntr_Selected = 1
            If btnClearReg_1.Text = "Clear Reg" Then
                Reset_Function_Counters(Cntr_Selected, Cntr_Function(Cntr_Selected))
            Else

                Pulse_Generator_Trigger(Cntr_Selected)

            End If
        End If

    End Sub

    Private Sub btnSave_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave_0.Click, btnSave_1.Click

        If btnSave_0.Focused Then
            Cntr_Selected = 0
        Else
            Cntr_Selected = 1
        End If
        Save_DIO_Alarm_Settings(Cntr_Selected)

    End Sub

    Private Sub btnFunctionArm_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFunctionArm_0.Click, btnFunctionArm_1.Click
        Dim counter As Integer
        If btnFunctionArm_0.Focused Then
            counter = 0
        Else
            counter = 1
        End If

        DIO_Function_Arm(counter)

    End Sub
    ''' <summary>
    ''' The Start/Stop caption doubles as the arm state. Start writes 1 and Stop writes 0 to the arm
    ''' register at the counter's base plus Arm_Address, and the caption and image then flip.
    ''' </summary>
    Sub DIO_Function_Arm(ByVal Counter As Byte)

        Cntr_Selected = Counter
        If btnFunctionArm(Counter).Text = "Start" Then
            WriteSingleRegister(DIO_Counter_Base(Counter) + Arm_Address, &H1)
            btnFunctionArm(Counter).Image = My.Resources.gq_critical
            btnFunctionArm(Counter).Text = "Stop"
        Else
            WriteSingleRegister(DIO_Counter_Base(Counter) + Arm_Address, &H0)
            btnFunctionArm(Counter).Image = My.Resources.Start
            btnFunctionArm(Counter).Text = "Start"
        End If

    End Sub

    ''' <summary>
    ''' The steps run in order: store the function, clear and reload the option controls, send the
    ''' selection to the device, then read back the configuration and reset the counters only for a
    ''' real function, and finally refresh the display.
    ''' </summary>
    Sub Function_Select(ByVal Counter As Byte, ByVal Funct As Byte)

        Cntr_Selected = Counter
        Cntr_Function(Counter) = Funct
        Clear_Counter_Functions(Counter)
        Load_Counter_Options(Counter, Cntr_Function(Counter))
        DIO_Function_Select(Counter, Cntr_Function(Counter))
        If Cntr_Function(Counter) > 0 Then
            Read_Counter_Config(Counter, Cntr_Function(Counter))
            Reset_Function_Counters(Counter, Cntr_Function(Counter))
        End If
        Update_Counter_Functions(Counter, Cntr_Function(Counter))


    End Sub

    ''' <summary>
    ''' Copies the visible settings for the counter's current function into DIO_Counter and writes
    ''' them to the device. A function with no matching case writes the values already stored.
    ''' </summary>
    Sub Write_Counter_Settings(ByVal Counter As Byte, ByVal Funct As Byte)

        ' A textbox whose text cannot convert to its numeric field jumps to Handler. The write
        ' below is then skipped and only the error message appears.
        On Error GoTo Handler
        Dim StringTest As Integer

        Select Case Funct
            Case Pulse_Freq_Cntr
                DIO_Counter(Counter).Input_0_Polarity = CType(cboSetting1(Counter).SelectedIndex, Byte)
                DIO_Counter(Counter).Trigger_Selection = CType(cboSetting2(Counter).SelectedIndex, Byte)
                DIO_Counter(Counter).Ticks_Per_Rev = txtSetting1(Counter).Text

            Case Pulse_Freq_Cntr_Debounce
                DIO_Counter(Counter).Input_0_Polarity = CType(cboSetting1(Counter).SelectedIndex, Byte)
                DIO_Counter(Counter).Debounce_Out_Enable = CType(cboSetting2(Counter).SelectedIndex, Short)
                DIO_Counter(Counter).Stay_On_Time = txtSetting1(Counter).Text
                DIO_Counter(Counter).Stay_Off_Time = txtSetting2(Counter).Text

            Case Waveform_Meas
                DIO_Counter(Counter).Input_0_Polarity = CType(cboSetting1(Counter).SelectedIndex, Byte)
                DIO_Counter(Counter).Time_Base = CType(cboSetting2(Counter).SelectedIndex, Byte)
                DIO_Counter(Counter).Number_Periods_To_Measure = txtSetting1(Counter).Text
                DIO_Counter(Counter).Sample_Weight_Average = txtSetting2(Counter).Text

            Case Time_Between_Events
                DIO_Counter(Counter).Input_0_Polarity = CType(cboSetting1(Counter).SelectedIndex, Byte)
                DIO_Counter(Counter).Time_Base = CType(cboSetting2(Counter).SelectedIndex, Byte)
                DIO_Counter(Counter).Input_1_Polarity = CType(cboSetting3(Counter).SelectedIndex, Byte)
                DIO_Counter(Counter).Number_Intervals_To_Measure = txtSetting1(Counter).Text
                DIO_Counter(Counter).Sample_Weight_Average = txtSetting2(Counter).Text

            Case Freq_Generator
                ' Non-numeric text fails this conversion and goes to Handler before the range
                ' check.
                StringTest = txtSetting1(Counter).Text
                ' Accepts 1 to 100000 inclusive. Outside that range the box and Frequency_Out
                ' both take 10, and the write below still runs.
                If StringTest >= 1 And StringTest <= 100000 Then
                    DIO_Counter(Counter).Frequency_Out = StringTest
                Else
                    txtSetting1(Counter).Text = 10
                    DIO_Counter(Counter).Frequency_Out = 10
                    MsgBox("Frequency value must be greater or equal to 1 and less than 100,000. " & "Please try again", MsgBoxStyle.Critical)
                End If

            Case PWM_Generator
                DIO_Counter(Counter).Output_1_Enable = CType(cboSetting1(Counter).SelectedIndex, Byte)
                DIO_Counter(Counter).Time_Base = CType(cboSetting2(Counter).SelectedIndex, Byte)
                DIO_Counter(Counter).Period = txtSetting1(Counter).Text
                DIO_Counter(Counter).Output_0_Low_Time = txtSetting2(Counter).Text
                DIO_Counter(Counter).Output_1_Low_Time = txtSetting3(Counter).Text

            Case One_Shot
                DIO_Counter(Counter).Trigger_Selection = CType(cboSetting1(Counter).SelectedIndex, Byte)
                DIO_Counter(Counter).Time_Base = CType(cboSetting2(Counter).SelectedIndex, Byte)
                DIO_Counter(Counter).Pulse_Polarity = CType(cboSetting3(Counter).SelectedIndex, Byte)
                DIO_Counter(Counter).Number_Pulses_To_Generate = txtSetting1(Counter).Text
                DIO_Counter(Counter).Pulse_Length = txtSetting2(Counter).Text
                DIO_Counter(Counter).Pre_Delay = txtSetting3(Counter).Text
                DIO_Counter(Counter).Post_Delay = txtSetting4(Counter).Text

        End Select

        ' The timer is paused so that polling does not interleave with the settings write. The
        ' button turns green while the write is in progress.
        tmrMain.Stop()
        btnWriteSettings(Counter).BackColor = Color.LightGreen
        DIO_Write_Function_Settings(Counter)
        btnWriteSettings(Counter).BackColor = Color.WhiteSmoke
        tmrMain.Start()
        Exit Sub

Handler:
        MsgBox("Invalid entry please check values and try again.", MsgBoxStyle.Critical)

    End Sub

End Class
