Imports System.IO.Ports
Imports NationalInstruments.UI


Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region " Digital IO Special Functions "

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' This function updates the Program name for the GroupBox above each set
    ' of counter functions.
    '
    Public Sub Update_Counter_Functions(ByVal Counter As Byte, ByVal Funct As Short)

        ' Funct follows the function numbers (1 to 7), and each case sets cboCounterFunction to
        ' that same index. Index 0 means no function. The combo items must stay in this order.
        Select Case Funct

            ' Zero clears the bank and does not load any stored settings.
            Case 0
                ' SW clear function
                gbSpecialFunctions(Counter).Text = "Special Functions Bank " & Counter
                cboCounterFunction(Counter).SelectedIndex = 0

                Clear_Counter_Functions(Counter)
            Case Digital_IO.Pulse_Freq_Cntr
                ' Bank n owns channels 4n to 4n+3. The inputs are 4n and 4n+1, and the outputs are
                ' 4n+2 and 4n+3. For bank 1 that gives inputs 4 and 5 and outputs 6 and 7.
                gbSpecialFunctions(Counter).Text = "Bank " & Counter & ". Input Chan " & Counter * 4 & ", Input Chan " & (1 + Counter * 4)
                cboCounterFunction(Counter).SelectedIndex = 1
                ' Stored values go straight in as SelectedIndex. Load_Counter_Options must fill
                ' the items first, or setting an index past the item count throws
                ' ArgumentOutOfRangeException.
                cboSetting1(Counter).SelectedIndex = DIO_Counter(Counter).Input_0_Polarity 'Combo type
                cboSetting2(Counter).SelectedIndex = DIO_Counter(Counter).Trigger_Selection 'Combo
                txtSetting1(Counter).Text = DIO_Counter(Counter).Ticks_Per_Rev 'Ticks/rev
            Case Digital_IO.Pulse_Freq_Cntr_Debounce
                gbSpecialFunctions(Counter).Text = "Bank " & Counter & ". Input Chan " & Counter * 4 & ", Output Chan " & (2 + Counter * 4)
                cboCounterFunction(Counter).SelectedIndex = 2
                cboSetting1(Counter).SelectedIndex = DIO_Counter(Counter).Input_0_Polarity 'Combo type
                cboSetting2(Counter).SelectedIndex = DIO_Counter(Counter).Debounce_Out_Enable 'Combo
                txtSetting1(Counter).Text = DIO_Counter(Counter).Stay_On_Time 'On Time
                txtSetting2(Counter).Text = DIO_Counter(Counter).Stay_Off_Time 'Off Time
            Case Digital_IO.Waveform_Meas
                gbSpecialFunctions(Counter).Text = "Bank " & Counter & ". Input Chan " & Counter * 4
                cboCounterFunction(Counter).SelectedIndex = 3
                cboSetting1(Counter).SelectedIndex = DIO_Counter(Counter).Input_0_Polarity 'Combo type
                ' Time_Base can be 0 to 3 here (Sec, ms, us, ns). The PWM and One_Shot lists stop
                ' at us, so a stored 3 only fits this case and Time_Between_Events.
                cboSetting2(Counter).SelectedIndex = DIO_Counter(Counter).Time_Base 'Combo time base
                txtSetting1(Counter).Text = DIO_Counter(Counter).Number_Periods_To_Measure 'Num interval
                txtSetting2(Counter).Text = DIO_Counter(Counter).Sample_Weight_Average 'sample weight
            Case Digital_IO.Time_Between_Events
                gbSpecialFunctions(Counter).Text = "Bank " & Counter & ". Input Chan " & Counter * 4 & ", Input Chan " & (1 + Counter * 4)
                cboCounterFunction(Counter).SelectedIndex = 4
                cboSetting1(Counter).SelectedIndex = DIO_Counter(Counter).Input_0_Polarity 'Combo type
                cboSetting2(Counter).SelectedIndex = DIO_Counter(Counter).Time_Base 'Combo time base
                cboSetting3(Counter).SelectedIndex = DIO_Counter(Counter).Input_1_Polarity 'Combo type
                txtSetting1(Counter).Text = DIO_Counter(Counter).Number_Intervals_To_Measure 'Num interval
                txtSetting2(Counter).Text = DIO_Counter(Counter).Sample_Weight_Average 'sample weight
            Case Digital_IO.Freq_Generator
                gbSpecialFunctions(Counter).Text = "Bank " & Counter & ". Output Chan " & (2 + Counter * 4)
                cboCounterFunction(Counter).SelectedIndex = 5
                txtSetting1(Counter).Text = DIO_Counter(Counter).Frequency_Out 'Frequency
            Case Digital_IO.PWM_Generator
                gbSpecialFunctions(Counter).Text = "Bank " & Counter & ". Output Chan " & (2 + Counter * 4) & ", Output Chan " & (3 + Counter * 4)
                cboCounterFunction(Counter).SelectedIndex = 6
                cboSetting1(Counter).SelectedIndex = DIO_Counter(Counter).Output_1_Enable 'Option
                ' This list has only three time bases, so Time_Base must be 0 to 2 here.
                cboSetting2(Counter).SelectedIndex = DIO_Counter(Counter).Time_Base 'Combo
                txtSetting1(Counter).Text = DIO_Counter(Counter).Period 'Period
                txtSetting2(Counter).Text = DIO_Counter(Counter).Output_0_Low_Time 'Low
                txtSetting3(Counter).Text = DIO_Counter(Counter).Output_1_Low_Time 'Low
            Case Digital_IO.One_Shot
                gbSpecialFunctions(Counter).Text = "Bank " & Counter & ". Output Chan " & (2 + Counter * 4) & ", Input Chan " & Counter * 4
                cboCounterFunction(Counter).SelectedIndex = 7
                cboSetting1(Counter).SelectedIndex = DIO_Counter(Counter).Trigger_Selection 'Combo
                cboSetting2(Counter).SelectedIndex = DIO_Counter(Counter).Time_Base 'Combo
                cboSetting3(Counter).SelectedIndex = DIO_Counter(Counter).Pulse_Polarity 'Combo
                txtSetting1(Counter).Text = DIO_Counter(Counter).Number_Pulses_To_Generate '# of pulses
                txtSetting2(Counter).Text = DIO_Counter(Counter).Pulse_Length 'Pulse length
                txtSetting3(Counter).Text = DIO_Counter(Counter).Pre_Delay 'Pre-Delay
                txtSetting4(Counter).Text = DIO_Counter(Counter).Post_Delay 'Post-Delay
        End Select
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' This function clears the Setting boxes and the Reading box when a 
    ' function is changed and no function is selected.
    '
    Public Sub Clear_Counter_Functions(ByVal Counter As Byte)

        ' Set visibility for the setting combo boxes and Text boxes
        ' This way the boxes will be available for the clear function.
        cboSetting1(Counter).Visible = True
        ' Load_Counter_Options only hides boxes and never shows them. Each box is made visible
        ' here so that the next Load can hide just the ones its function doesn't use.
        cboSetting2(Counter).Visible = True
        cboSetting3(Counter).Visible = True
        txtSetting1(Counter).Visible = True
        txtSetting2(Counter).Visible = True
        txtSetting3(Counter).Visible = True
        txtSetting4(Counter).Visible = True

        ' Freq_Generator and PWM_Generator hide these buttons. Making this bank's one visible here
        ' is the only step that brings it back.
        If Counter = 0 Then btnClearReg_0.Visible = True 'set function
        If Counter = 1 Then btnClearReg_1.Visible = True 'set function

        ' Counter Settings (right) 
        cboSetting1(Counter).Text = "" 'setting box - Counter
        cboSetting2(Counter).Text = "" 'setting box - Counter
        cboSetting3(Counter).Text = "" 'setting box - Counter
        ' Load_Counter_Options fills these lists with Items.Add. Without clearing them first,
        ' every function change would append a second copy of each item.
        cboSetting1(Counter).Items.Clear()
        cboSetting2(Counter).Items.Clear()
        cboSetting3(Counter).Items.Clear()
        txtSetting1(Counter).Text = "" 'setting box - Counter
        txtSetting2(Counter).Text = "" 'setting box - Counter
        txtSetting3(Counter).Text = "" 'setting box - Counter
        txtSetting4(Counter).Text = "" 'setting box - Counter

        lblcboSetting1(Counter).Text = "" 'setting label - Counter
        lblcboSetting2(Counter).Text = "" 'setting label - Counter
        lblcboSetting3(Counter).Text = "" 'setting label - Counter
        lbltxtSetting1(Counter).Text = "" 'setting label - Counter
        lbltxtSetting2(Counter).Text = "" 'setting label - Counter
        lbltxtSetting3(Counter).Text = "" 'setting label - Counter
        lbltxtSetting4(Counter).Text = "" 'setting label - Counter

        rtxtReadings(Counter).Text = "" 'reading box - Counter


        ' Only two banks have their own button. Any Counter other than 0 uses bank 1's button.
        If Counter = 0 Then
            ' One_Shot renames this button to "Trig Pulse", so the label is restored for every
            ' other function.
            btnClearReg_0.Text = "Clear Reg" 'clear reg label
        Else
            btnClearReg_1.Text = "Clear Reg" 'clear reg label
        End If

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' This function loads the labels and selections for the Settings boxes.
    ' 
    Public Sub Load_Counter_Options(ByVal Counter As Byte, ByVal Funct As Byte)

        'If Funct is 1 then PF is selected
        'If Funct is 2 then PF_Deb is selected
        'If Funct is 3 then Waveform is selected
        'If Funct is 4 then Time is selected
        'If Funct is 5 then FG is selected
        'If Funct is 6 then PWM is selected
        'If Funct is 7 then FS is selected

        If Funct > 0 And Funct < 5 Then
            ' Functions 1 to 4 read input 4n, so they share this polarity list. Positive is 0 and
            ' Negative is 1, which matches the stored Input_0_Polarity.
            lblcboSetting1(Counter).Text = "Input " & Counter * 4 & " Polarity" 'set input - Counter
            cboSetting1(Counter).Items.Add("Positive")
            cboSetting1(Counter).Items.Add("Negative")
        End If

        Select Case Funct

            Case Digital_IO.Pulse_Freq_Cntr

                cboCounterFunction(Counter).SelectedIndex = 1
                lblcboSetting2(Counter).Text = "Trigger" 'combo function
                ' Item order is the stored Trigger_Selection value: User 0, Positive 1, Negative
                ' 2.
                cboSetting2(Counter).Items.Add("User")
                cboSetting2(Counter).Items.Add("Positive")
                cboSetting2(Counter).Items.Add("Negative")

                lbltxtSetting1(Counter).Text = "Ticks / Rev" ' setting 3 function

                cboSetting3(Counter).Visible = False
                txtSetting2(Counter).Visible = False
                txtSetting3(Counter).Visible = False
                txtSetting4(Counter).Visible = False

            Case Digital_IO.Pulse_Freq_Cntr_Debounce

                cboCounterFunction(Counter).SelectedIndex = 2
                lblcboSetting2(Counter).Text = "Output " & (2 + Counter * 4) & "" 'combo function
                ' Off is 0 and On is 1, which matches Debounce_Out_Enable.
                cboSetting2(Counter).Items.Add("Off")
                cboSetting2(Counter).Items.Add("On")

                ' Times are entered in tenths of a millisecond, so 25 means 2.5 ms.
                lbltxtSetting1(Counter).Text = "On Time x 0.1ms" ' setting func 3
                lbltxtSetting2(Counter).Text = "Off Time x 0.1ms" ' setting func 4

                cboSetting3(Counter).Visible = False
                txtSetting3(Counter).Visible = False
                txtSetting4(Counter).Visible = False

            Case Digital_IO.Waveform_Meas

                cboCounterFunction(Counter).SelectedIndex = 3
                lblcboSetting2(Counter).Text = "Time Base" 'combo function
                ' Item position is the stored Time_Base value: Sec 0, ms 1, us 2, ns 3.
                cboSetting2(Counter).Items.Add("Sec")
                cboSetting2(Counter).Items.Add("ms")
                cboSetting2(Counter).Items.Add("us")
                cboSetting2(Counter).Items.Add("ns")

                lbltxtSetting1(Counter).Text = "# Intervals" ' setting func 3
                lbltxtSetting2(Counter).Text = "Sample Weight" ' setting func 4

                cboSetting3(Counter).Visible = False
                txtSetting3(Counter).Visible = False
                txtSetting4(Counter).Visible = False

            Case Digital_IO.Time_Between_Events

                cboCounterFunction(Counter).SelectedIndex = 4
                lblcboSetting2(Counter).Text = "Time Base" 'combo function
                cboSetting2(Counter).Items.Add("Sec")
                cboSetting2(Counter).Items.Add("ms")
                cboSetting2(Counter).Items.Add("us")
                cboSetting2(Counter).Items.Add("ns")

                ' This is the second input of the bank (4n+1). Its polarity uses the same 0 and 1
                ' order as input 4n.
                lblcboSetting3(Counter).Text = "Input " & (1 + Counter * 4) & " Polarity" 'set input - Counter
                cboSetting3(Counter).Items.Add("Positive")
                cboSetting3(Counter).Items.Add("Negative")

                lbltxtSetting1(Counter).Text = "# Intervals" ' setting func 3
                lbltxtSetting2(Counter).Text = "Sample Weight" ' setting func 4

                txtSetting3(Counter).Visible = False
                txtSetting4(Counter).Visible = False

            Case Digital_IO.Freq_Generator

                cboCounterFunction(Counter).SelectedIndex = 5
                lbltxtSetting1(Counter).Text = "Frequency Out" ' setting func 5

                ' The frequency generator only needs one text box. Every combo is hidden, and so
                ' is the Clear Reg button.
                cboSetting1(Counter).Visible = False
                cboSetting2(Counter).Visible = False
                cboSetting3(Counter).Visible = False
                txtSetting2(Counter).Visible = False
                txtSetting3(Counter).Visible = False
                txtSetting4(Counter).Visible = False

                If Counter = 0 Then
                    btnClearReg_0.Visible = False 'clear reg
                Else
                    btnClearReg_1.Visible = False 'clear reg
                End If

            Case Digital_IO.PWM_Generator

                cboCounterFunction(Counter).SelectedIndex = 6
                ' Output 4n+3 is switched on or off here. Its low time is in txtSetting3.
                lblcboSetting1(Counter).Text = "Output " & (3 + Counter * 4) & " Enable" 'chan 3 enable - Counter
                cboSetting1(Counter).Items.Add("Off")
                cboSetting1(Counter).Items.Add("On")

                lblcboSetting2(Counter).Text = "Time Base" 'combo function
                ' ns is left out, so Time_Base for PWM runs from 0 to 2.
                cboSetting2(Counter).Items.Add("Sec")
                cboSetting2(Counter).Items.Add("ms")
                cboSetting2(Counter).Items.Add("us")

                lbltxtSetting1(Counter).Text = "Period" ' Period func 3
                lbltxtSetting2(Counter).Text = "Output " & (2 + Counter * 4) & " Low" 'setting func 4
                lbltxtSetting3(Counter).Text = "Output " & (3 + Counter * 4) & " Low" 'chan 3 low - Counter

                cboSetting3(Counter).Visible = False
                txtSetting4(Counter).Visible = False
                If Counter = 0 Then
                    btnClearReg_0.Visible = False 'clear reg
                Else
                    btnClearReg_1.Visible = False 'clear reg
                End If

            Case Digital_IO.One_Shot

                cboCounterFunction(Counter).SelectedIndex = 7
                lblcboSetting1(Counter).Text = "Trigger Select" 'Combo trigg select
                cboSetting1(Counter).Items.Add("User")
                cboSetting1(Counter).Items.Add("Positive")
                cboSetting1(Counter).Items.Add("Negative")

                lblcboSetting2(Counter).Text = "Time Base" 'combo function
                cboSetting2(Counter).Items.Add("Sec")
                cboSetting2(Counter).Items.Add("ms")
                cboSetting2(Counter).Items.Add("us")

                lblcboSetting3(Counter).Text = "Pulse Polarity" 'Combo pulse polarity
                cboSetting3(Counter).Items.Add("Positive")
                cboSetting3(Counter).Items.Add("Negative")

                lbltxtSetting1(Counter).Text = "# Pulses" ' Number of pulses
                lbltxtSetting2(Counter).Text = "Pulse Length" ' Pulse length
                lbltxtSetting3(Counter).Text = "Pre Delay" ' Pre Delay
                lbltxtSetting4(Counter).Text = "Post Delay" ' Post Delay

                If Counter = 0 Then
                    ' In one-shot mode the Clear Reg button becomes the trigger.
                    ' Clear_Counter_Functions sets the text back to "Clear Reg".
                    btnClearReg_0.Text = "Trig Pulse" 'Trigger pulse button
                Else
                    btnClearReg_1.Text = "Trig Pulse" 'Trigger pulse button
                End If
        End Select
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' This function updates the Reading Text box with the appropriate variables 
    '
    Public Sub Update_Counter_Readings(ByVal Counter As Byte, ByVal Funct As Byte)

        ' Counter is the counter being updated.
        ' Funct addresses the function being used by the counter

        ' If the registers can be read then this sub will update the appropriate
        ' variables related to the function selected.

        ' Registers are pre-read in the subroutine "Get_Counter_Readings".

        Dim ReadString As String

        ' *** Try to read the counter registers.
        If Get_Counter_Readings(Counter, Funct) = True Then  ' This is the first command that starts reading

            ' *** Update counter text box
            ' First turn off the back color if it is red and turn it to white
            If rtxtReadings(Counter).BackColor = Color.Red Then
                ' A red background is cleared only after a read succeeds. If Get_Counter_Readings
                ' returns False, nothing on the panel changes and the last readings stay on
                ' screen.
                rtxtReadings(Counter).BackColor = Color.White
            End If

            ' *** Generate first part of the reading string
            ReadString = "Armed = " & DIO_Counter(Counter).Armed & vbCrLf
            ' Every function starts with these two lines. Each later line is joined with vbCrLf, and
            ' the last line has no trailing break.
            ReadString &= "Status = " & DIO_Counter(Counter).Status & vbCrLf

            'Configure the Start button after Start status is false (aborted)
            If DIO_Counter(Counter).Armed = False And btnFunctionArm(Counter).Text = "Stop" Then
                btnFunctionArm(Counter).Image = My.Resources.Start 'change image to play icon
                btnFunctionArm(Counter).Text = "Start"
            ElseIf DIO_Counter(Counter).Armed = True And btnFunctionArm(Counter).Text = "Start" Then
                btnFunctionArm(Counter).Image = My.Resources.gq_critical 'change button to emerg stop
                btnFunctionArm(Counter).Text = "Stop"
            End If

            ' *** Fill in special parameters for each function or add info
            ' to the first part of the reading string.
            Select Case Funct
                Case Digital_IO.Pulse_Freq_Cntr
                    ReadString &= "Alarm Status = " & DIO_Counter(Counter).Alarm_Status & vbCrLf
                    ReadString &= "Pulse Count = " & DIO_Counter(Counter).Pulse_Count & vbCrLf
                    ReadString &= "Frequency = " & DIO_Counter(Counter).Frequency & " Hz" & vbCrLf   ' Show as floating number
                    ' RPM is the last line for this function, so it gets no vbCrLf.
                    ReadString &= "RPM = " & DIO_Counter(Counter).RPM                   ' Display as an unsigned number. In auto, may not be updating often enough.
                    rtxtReadings(Counter).Text = ReadString

                Case Digital_IO.Pulse_Freq_Cntr_Debounce
                    ReadString &= "Alarm Status = " & DIO_Counter(Counter).Alarm_Status & vbCrLf
                    ReadString &= "Pulse Count = " & DIO_Counter(Counter).Pulse_Count & vbCrLf
                    ReadString &= "Frequency = " & DIO_Counter(Counter).Frequency & " Hz" ' Show as floating number in Hz
                    rtxtReadings(Counter).Text = ReadString

                Case Digital_IO.Waveform_Meas
                    ReadString &= "Alarm Status = " & DIO_Counter(Counter).Alarm_Status & vbCrLf
                    ReadString &= "# Events = " & DIO_Counter(Counter).Events_Measured & vbCrLf
                    ReadString &= "Frequency = " & DIO_Counter(Counter).Frequency & " Hz" & vbCrLf
                    ' Example: 45.678 shows as "45.68%" and 0.5 as "0.50%". There is always at
                    ' least one digit before the point.
                    ReadString &= "Duty Cycle = " & Format(DIO_Counter(Counter).Duty_Cycle_Combined, "#0.00") & "%" & vbCrLf
                    ReadString &= "Period = " & DIO_Counter(Counter).Period & vbCrLf
                    ReadString &= "Open Time = " & DIO_Counter(Counter).Open_Time & vbCrLf
                    ReadString &= "Closed Time = " & DIO_Counter(Counter).Closed_Time & vbCrLf
                    ReadString &= "Avg Open Time = " & DIO_Counter(Counter).Average_Open & vbCrLf
                    ReadString &= "Avg Closed Time = " & DIO_Counter(Counter).Average_Closed & vbCrLf
                    ReadString &= "Max Open Time = " & DIO_Counter(Counter).Max_Open & vbCrLf
                    ReadString &= "Min Open Time = " & DIO_Counter(Counter).Min_Open & vbCrLf
                    ReadString &= "Max Closed Time = " & DIO_Counter(Counter).Max_Closed & vbCrLf
                    ReadString &= "Min Closed Time = " & DIO_Counter(Counter).Min_Closed
                    rtxtReadings(Counter).Text = ReadString

                Case Digital_IO.Time_Between_Events
                    ReadString &= "Alarm Status = " & DIO_Counter(Counter).Alarm_Status & vbCrLf
                    ReadString &= "# Measured = " & DIO_Counter(Counter).Events_Measured & vbCrLf
                    ReadString &= "Frequency = " & DIO_Counter(Counter).Frequency & " Hz" & vbCrLf
                    ReadString &= "Interval Length = " & DIO_Counter(Counter).Interval_Length & vbCrLf
                    ReadString &= "Interval Maximum = " & DIO_Counter(Counter).Interval_Max_Time & vbCrLf
                    ReadString &= "Interval Minimum = " & DIO_Counter(Counter).Interval_Min_Time & vbCrLf
                    ReadString &= "Interval Average = " & DIO_Counter(Counter).Interval_Average_Time
                    rtxtReadings(Counter).Text = ReadString

                ' The output functions have no measurements, so only the Armed and Status lines
                ' are shown.
                Case Digital_IO.Freq_Generator, Digital_IO.PWM_Generator, Digital_IO.One_Shot
                    ' No counter readings 
                    rtxtReadings(Counter).Text = ReadString

            End Select

            ' *** Set the arm/disarm button appearance correctly
            If DIO_Counter(Counter).Armed = True And btnFunctionArm(Counter).Text = "Arm" Then
                btnFunctionArm(Counter).Text = "Disarm"
                btnFunctionArm(Counter).BackColor = Color.LightGreen
            ElseIf DIO_Counter(Counter).Armed = False And btnFunctionArm(Counter).Text = "Disarm" Then
                btnFunctionArm(Counter).Text = "Arm"
                btnFunctionArm(Counter).BackColor = Color.WhiteSmoke
            End If

            ' Only the input functions (1 to 4) report an alarm level. For output functions the
            ' alarm label keeps whatever it last showed.
            If Funct < 5 Then

                ' Only two alarm labels exist. Any Counter other than 0 is shown on bank 1's
                ' label.
                If Counter = 0 Then

                    ' Only 0, 1 and 3 are mapped, with 3 being the second level. Any other value,
                    ' such as 2, leaves the label text and colour unchanged.
                    If DIO_Counter(Counter).Alarm_Status = 1 Then
                        lblAlarm0Stat.Text = "1st Level"
                        lblAlarm0Stat.ForeColor = Color.Orange
                    ElseIf DIO_Counter(Counter).Alarm_Status = 3 Then
                        lblAlarm0Stat.Text = "2nd Level"
                        lblAlarm0Stat.ForeColor = Color.Red
                    ElseIf DIO_Counter(Counter).Alarm_Status = 0 Then
                        lblAlarm0Stat.Text = "OFF"
                        lblAlarm0Stat.ForeColor = Color.Black
                    End If

                Else

                    If DIO_Counter(Counter).Alarm_Status = 1 Then
                        lblAlarm1Stat.Text = "1st Level"
                        lblAlarm1Stat.ForeColor = Color.Orange
                    ElseIf DIO_Counter(Counter).Alarm_Status = 3 Then
                        lblAlarm1Stat.Text = "2nd Level"
                        lblAlarm1Stat.ForeColor = Color.Red
                    ElseIf DIO_Counter(Counter).Alarm_Status = 0 Then
                        lblAlarm1Stat.Text = "OFF"
                        lblAlarm1Stat.ForeColor = Color.Black
                    End If

                End If
            End If
        End If
    End Sub

#End Region

End Class
