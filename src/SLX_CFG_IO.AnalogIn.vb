' Runs the analog input and analog alarm parts of the configuration form. Module settings are read
' into the shared Analog_In, TC and Alarm structures, copied into the form's controls, and written
' back when the user applies edits. The nudAnalogIn, nudAnalogInCal and nudAlarmAnalog selectors
' choose the channel that each group of controls shows. Every write that can happen while ScanMode
' is "CONTIN" is wrapped in a switch to Configuration and back to Continuous.
Imports NationalInstruments.UI
Imports System.Math

Partial Public Class SLX_CFG_IO
    Inherits System.Windows.Forms.Form

#Region "   Analog In"

    ''' <summary>
    ''' Loads the whole tab at once; the channel detail views are filled last so they read Analog_In
    ''' after the configuration reads have run.
    ''' </summary>
    Private Sub Load_Analog_In_Settings()

        ' Analog Input
        Analog_In_Configuration()
        Load_Alarm_Config()
        Load_Analog_In_Cal_Settings(0)

        Load_Sample_Rate()
        Load_Analog_Scan_List()

        Load_Analog_Details(nudAnalogIn.Value)
        Load_Analog_In_Cal_Settings(nudAnalogInCal.Value)

    End Sub

    ''' <summary>
    ''' Load_TC_Type must run before Update_Analog_List, because each list row shows the TC_Selected
    ''' value that Load_TC_Type sets.
    ''' </summary>
    Private Sub Analog_In_Configuration()

        Get_CJC_Config()
        Load_TC_Type()
        Get_Avg_Weight()
        Update_Analog_List()

    End Sub

    ''' <summary>
    ''' Val stops at the first character that is not part of a number, so a row reading "3, " plus
    ''' the type name gives 3.
    ''' </summary>
    Private Sub lstAnalogInConfig_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAnalogInConfig.SelectedIndexChanged
        ' Only CJC channels are listed, so the channel is read from the row's text.
        nudAnalogIn.Value = Val(lstAnalogInConfig.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds TC_Selected for the fixed channels 0 to 11 from the stored CJC_Type. A type with no
    ''' Case, or a linear entry whose start and end temperatures match no table row, keeps its
    ''' previous TC_Selected.
    ''' </summary>
    Public Sub Load_TC_Type()

        Dim chan As Byte
        Dim Index As Byte = 0

        For chan = 0 To 11
            Select Case Analog_In(chan).CJC_Type
                ' Codes 11 to 15 map directly to NonLinear rows 0 to 4, so a CJC_Type of 13
                ' selects NonLinear(2).
                Case 11, 12, 13, 14, 15

                    Index = Analog_In(chan).CJC_Type - 11
                    Analog_In(chan).TC_Selected = TC.NonLinear(Index)

                ' Linear types share a code, so the row is found by matching both start and end
                ' temperature: code 21 searches rows 0-3, 22 searches 4-7 and 25 searches 8-9.
                Case 21

                    For Index = 0 To 3
                        If Analog_In(chan).Start_Temp = TC.Linear_Start_Temp(Index) _
                        And Analog_In(chan).End_Temp = TC.Linear_End_Temp(Index) Then
                            Analog_In(chan).TC_Selected = TC.Linear(Index)
                            Exit For
                        End If
                    Next

                Case 22

                    For Index = 4 To 7
                        If Analog_In(chan).Start_Temp = TC.Linear_Start_Temp(Index) _
                            And Analog_In(chan).End_Temp = TC.Linear_End_Temp(Index) Then
                            Analog_In(chan).TC_Selected = TC.Linear(Index)
                            Exit For
                        End If
                    Next

                Case 25

                    For Index = 8 To 9
                        If Analog_In(chan).Start_Temp = TC.Linear_Start_Temp(Index) _
                            And Analog_In(chan).End_Temp = TC.Linear_End_Temp(Index) Then
                            Analog_In(chan).TC_Selected = TC.Linear(Index)
                            Exit For
                        End If
                    Next

            End Select
        Next
    End Sub

    ''' <summary>
    ''' Lists only channels whose CJC_Enable equals 1, as "channel, type" rows that
    ''' lstAnalogInConfig_SelectedIndexChanged parses back.
    ''' </summary>
    Public Sub Update_Analog_List()

        Dim chan As Byte

        lstAnalogInConfig.Items.Clear()

        For chan = 0 To 11
            If Analog_In(chan).CJC_Enable = 1 Then
                lstAnalogInConfig.Items.Add(chan & ", " & Analog_In(chan).TC_Selected)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Applies the CJC and averaging settings of the channel selected in nudAnalogIn to memory and
    ''' then to the module. Any runtime error, such as non-numeric text in txtAvgWeight, jumps to
    ''' Skip_0 and shows the message instead.
    ''' </summary>
    Private Sub btnAnalogChannelConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalogChannelConfig.Click
        Dim chan As Byte
        Dim i As Short
        Dim CJC As Int32
        Dim avg_wei As Short
        Dim entry As Integer
        On Error GoTo Skip_0

        chan = nudAnalogIn.Value

        If ckCJCEnable.Checked = True Then

            Analog_In(chan).CJC_Enable = 1

            ' The combo index is mapped onto the tables: index 0 changes no type fields, 1 to 5
            ' use NonLinear(index - 1), and 6 or more use Linear(index - 6). For example, index 7
            ' selects Linear(1).
            Select Case cboCJCType.SelectedIndex

                Case 0

                Case Is < 6

                    Analog_In(chan).TC_Selected = TC.NonLinear(cboCJCType.SelectedIndex - 1)
                    Analog_In(chan).CJC_Type = TC.NonLinear_Type(cboCJCType.SelectedIndex - 1)
                    Analog_In(chan).Start_Temp = TC.NonLinear_Start_Temp(cboCJCType.SelectedIndex - 1)
                    Analog_In(chan).End_Temp = TC.NonLinear_End_Temp(cboCJCType.SelectedIndex - 1)
                    Analog_In(chan).TC_Resolution = TC.NonLinear_Resolution(cboCJCType.SelectedIndex - 1)

                Case Else

                    Analog_In(chan).TC_Selected = TC.Linear(cboCJCType.SelectedIndex - 6)
                    Analog_In(chan).CJC_Type = TC.Linear_Type(cboCJCType.SelectedIndex - 6)
                    Analog_In(chan).Start_Temp = TC.Linear_Start_Temp(cboCJCType.SelectedIndex - 6)
                    Analog_In(chan).End_Temp = TC.Linear_End_Temp(cboCJCType.SelectedIndex - 6)
                    Analog_In(chan).TC_Resolution = TC.Linear_Resolution(cboCJCType.SelectedIndex - 6)

            End Select

        Else

            ' Nothing gives the field its type's default value, so the later CJC_Enable = 1 tests
            ' treat the channel as disabled.
            Analog_In(nudAnalogIn.Value).CJC_Enable = Nothing

        End If

        ' A bad entry fails here, after the CJC fields above have already been changed in memory
        ' but before anything is sent to the module.
        entry = CInt(txtAvgWeight.Text)

        ' The weight is clamped to 1..32767 to fit the Short: an entry of 0 becomes 1 and 40000
        ' becomes 32767. The clamped value is written back to the text box.
        If entry < 1 Then
            avg_wei = 1
        ElseIf entry > 32767 Then
            avg_wei = 32767
        Else
            avg_wei = entry
        End If

        txtAvgWeight.Text = CStr(avg_wei)

        ' The two writes are made with the scan mode set to Configuration, and Continuous is
        ' restored only when it was active before.
        If ScanMode = "CONTIN" Then
            Set_Scan_Mode(Configuration)
        End If

        Set_Avg_Weight(chan, avg_wei)
        Set_CJC_Config(nudAnalogIn.Value)

        If ScanMode = "CONTIN" Then
            Set_Scan_Mode(Continuous)
        End If

        ' The list and the detail controls are refreshed from memory, so they show what was just
        ' applied.
        Update_Analog_List()

        Load_Analog_Details(chan)

        Exit Sub

Skip_0: 'Invalid
        MsgBox("Invalid Entry. Review your settings and try again.")

    End Sub

    ''' <summary>
    ''' Copies one channel's CJC state and averaging weight into the detail controls. For a
    ''' non-linear type it also resets TC_Selected from CJC_Type, so it stays in step with
    ''' Load_TC_Type.
    ''' </summary>
    Private Sub Load_Analog_Details(ByVal chan As Byte)
        Dim Index As Byte

        If Analog_In(chan).CJC_Enable = 1 Then

            ckCJCEnable.Checked = True
            Select Case Analog_In(chan).CJC_Type
                Case 11, 12, 13, 14, 15
                    Index = Analog_In(chan).CJC_Type - 11
                    Analog_In(chan).TC_Selected = TC.NonLinear(Index)
                    ' The + 1 undoes the - 1 in btnAnalogChannelConfig_Click: code 11 gives row 0,
                    ' which is shown as combo index 1.
                    cboCJCType.SelectedIndex = Index + 1
                Case 21, 22, 25

                    ' A linear type is found by matching TC_Selected against the Linear names and
                    ' is selected by text. If no name matches, the combo keeps its current
                    ' selection.
                    For Index = 0 To TC.Linear.Length - 1
                        If TC.Linear(Index) = Analog_In(chan).TC_Selected Then
                            Analog_In(chan).TC_Selected = TC.Linear(Index)
                            cboCJCType.Text = Analog_In(chan).TC_Selected
                            Exit For
                        End If
                    Next
            End Select

        Else

            ckCJCEnable.Checked = False
            cboCJCType.SelectedIndex = 0
            cboCJCType.Enabled = False

        End If

        txtAvgWeight.Text = CUShort(Analog_In(chan).Avg_Weight)

    End Sub


    Private Sub nudAnalogIn_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAnalogIn.ValueChanged

        Load_Analog_Details(nudAnalogIn.Value)

    End Sub


    Private Sub cboAnalogChType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Unchecking always returns the type combo to index 0 and locks it, so a disabled channel
    ''' cannot keep a type selection.
    ''' </summary>
    Private Sub ckCJCEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCJCEnable.CheckedChanged

        If ckCJCEnable.Checked = True Then

            cboCJCType.Enabled = True

        Else

            cboCJCType.SelectedIndex = 0
            cboCJCType.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Fills the type combo with one table: 2 gives the Linear names with TC.Type = 1, and 1 gives
    ''' the NonLinear names with TC.Type = 0. Any other value leaves the combo and TC.Type
    ''' unchanged.
    ''' </summary>
    Public Sub Load_CJC_Types(ByVal Type As Byte)

        Dim Index As Byte

        If Type = 2 Then

            cboCJCType.Items.Clear()
            TC.Type = 1

            For Index = 0 To TC.Linear.Length - 1
                cboCJCType.Items.Add(TC.Linear(Index))
            Next

            cboCJCType.SelectedIndex = 0

        ElseIf Type = 1 Then

            cboCJCType.Items.Clear()
            TC.Type = 0

            For Index = 0 To TC.NonLinear.Length - 1
                cboCJCType.Items.Add(TC.NonLinear(Index))
            Next

            cboCJCType.SelectedIndex = 0

        End If

    End Sub

    Private Sub nudAnalogInCal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAnalogInCal.ValueChanged
        Load_Analog_In_Cal_Settings(nudAnalogInCal.Value)
    End Sub

    ''' <summary>
    ''' After calibrating, the stored offset and gain are read back so the labels show the values
    ''' now in the module.
    ''' </summary>
    Private Sub btnAnalogInOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalogInOffset.Click
        Cursor.Current = Cursors.WaitCursor

        Calibrate_Analog_Input_Offset(nudAnalogInCal.Value, 0.05F)
        Load_Analog_In_Cal_Settings(nudAnalogInCal.Value)

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads gain and then offset for one channel into Analog_In and shows them in the two labels.
    ''' Both calibration buttons and the nudAnalogInCal selector use this.
    ''' </summary>
    Private Sub Load_Analog_In_Cal_Settings(ByVal Chan As Short)

        Get_Ain_Gain_Cal_Setting(Chan)
        Get_Ain_Offset_Cal_Setting(Chan)

        lblAnalogInOffset.Text = CStr(Analog_In(Chan).Offset_Setting)
        lblAnalogInGain.Text = CStr(Analog_In(Chan).Gain_Setting)

    End Sub

    Private Sub btnAnalogInGain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalogInGain.Click
        Cursor.Current = Cursors.WaitCursor

        Calibrate_Analog_Input_Gain(nudAnalogInCal.Value, 4.9F)
        Load_Analog_In_Cal_Settings(nudAnalogInCal.Value)

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnResetMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetMax.Click
        Reset_Analog_Max()
    End Sub

    Private Sub btnResetMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetMin.Click
        Reset_Analog_Min()
    End Sub

    Private Sub btnResetAvg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetAvg.Click
        Reset_Analog_Agv()
    End Sub

#End Region

#Region "   Analog Input Alarms"

    ''' <summary>
    ''' Reads all alarm settings first, then shows the channel currently selected in nudAlarmAnalog.
    ''' </summary>
    Public Sub Load_Alarm_Config()

        Read_Alarm_Settings()
        Load_Analog_Alarm_Settings(nudAlarmAnalog.Value)

    End Sub

    ''' <summary>
    ''' Set_Alarm_Settings does not change the scan mode itself, so this wrapper does it around the
    ''' write.
    ''' </summary>
    Private Sub btnSetAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetAlarm.Click
        If ScanMode = "CONTIN" Then
            Set_Scan_Mode(Configuration)
        End If

        Set_Alarm_Settings(nudAlarmAnalog.Value)

        If ScanMode = "CONTIN" Then
            Set_Scan_Mode(Continuous)
        End If

    End Sub

    Private Sub nudAlarmAnalog_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAlarmAnalog.ValueChanged
        Load_Analog_Alarm_Settings(nudAlarmAnalog.Value)
    End Sub

    ''' <summary>
    ''' Validates the "High" or "HighHigh" group and sets OutType and ChanOut as side effects for
    ''' the caller to pack (a register output keeps the caller's 300 and 0). Non-numeric text raises
    ''' an error, and On Error turns it into the same message. Returns False once the user has been
    ''' told.
    ''' </summary>
    Private Function Check_Alarm_Limits(ByVal Type As String) As Boolean

        ' Limits holds, in order, the upper limit, lower limit, both deadbands, the default output
        ' and the trip output. Only the first six of its elements are used.
        Dim i, hi, lo As Integer
        Dim J As Integer
        Dim Limits(10) As Single
        Dim Enable(1) As Boolean
        On Error GoTo bad_limit

        If Type = "HighHigh" Then
            Limits(0) = txtAlarmHHLimit.Text
            Limits(1) = txtAlarmLLLimit.Text
            Limits(2) = txtHHDB.Text
            Limits(3) = txtLLDB.Text
            Limits(4) = txtHHDefault.Text
            Limits(5) = txtHHTrip.Text
            Enable(0) = rbHHADig.Checked
            Enable(1) = rbHHAAnlg.Checked
            If rbHHAAnlg.Checked = True Then
                ' Analog outputs are numbered from 8 upward so they share one field with digital
                ' outputs. Analog output 2, for example, is stored as 10, and
                ' Load_Analog_Alarm_Settings subtracts 8 again.
                ChanOut = CDbl(cboHHAOutChan.Text) + 8
            ElseIf rbHHADig.Checked = True Then
                ChanOut = cboHHAOutChan.Text
            End If
        ElseIf Type = "High" Then
            Limits(0) = txtAlarmHLimit.Text
            Limits(1) = txtAlarmLLimit.Text
            Limits(2) = txtHDB.Text
            Limits(3) = txtLDB.Text
            Limits(4) = txtHDefault.Text
            Limits(5) = txtHTrip.Text
            Enable(0) = rbHADig.Checked
            Enable(1) = rbHAAnlg.Checked
            If rbHAAnlg.Checked = True Then
                ChanOut = CDbl(cboHAOutChan.Text) + 8
            ElseIf rbHADig.Checked = True Then
                ChanOut = cboHAOutChan.Text
            End If
        End If

        ' The two limits and two deadbands must each be within 0 to 5, whether the output is
        ' digital, analog or a register.
        For i = 0 To 3
            If Limits(i) < 0 Or Limits(i) > 5 Then GoTo bad_limit
        Next

        ' For a digital output the default and trip must differ and each must be 0 or 1. Default 0
        ' with trip 1 gives OutType 200, and default 1 with trip 0 gives 100.
        If Enable(0) = True Then
            If Limits(4) <> Limits(5) Then
                If Limits(4) = 0 Then
                    OutType = 200
                ElseIf Limits(4) = 1 Then
                    OutType = 100
                Else
                    GoTo bad_limit
                End If

                lo = CInt(Limits(5))
                If lo <> 0 And lo <> 1 Then GoTo bad_limit
            Else
                GoTo bad_limit
            End If
        ElseIf Enable(1) = True Then
            ' For an analog output the default and trip must be 0 and 5 in either order. Default 0
            ' with trip 5 gives OutType 100, and default 5 with trip 0 gives 200.
            If Limits(4) <> Limits(5) Then
                hi = CInt(Limits(4))
                lo = CInt(Limits(5))
                If (hi <> 0 And hi <> 5) Or (lo <> 0 And lo <> 5) Then GoTo bad_limit

                If Limits(4) = 0 Then
                    OutType = 100
                ElseIf Limits(4) = 5 Then
                    OutType = 200
                End If
            Else
                GoTo bad_limit
            End If
        End If

        Return True

bad_limit:
        MsgBox("Check the Limit & Default Output Entries and try again")
        Return False

    End Function

    ''' <summary>
    ''' Packs the channel's alarm into Short words 0-4, and words 5-9 for a second alarm, before
    ''' writing them and reading the result back. OutType and ChanOut are shared with
    ''' Check_Alarm_Limits and must be set for one group before that group's word is built.
    ''' </summary>
    Private Sub Set_Alarm_Settings(ByVal Chan As Short)

        Dim buffer(20) As Short
        Dim Alarm As Short
        Dim J As Short

        'Alarm Type - Current Low High
        If rbHAReg.Checked = True Then
            OutType = 300
            ChanOut = 0
        End If

        ' A failed check leaves the subroutine before anything is written, so the module keeps
        ' its previous alarm settings. A register output has its limits checked too.
        If Check_Alarm_Limits("High") = False Then Exit Sub

        ' Trigger indexes 0 and 3 give 1000, 1 and 4 give 2000, and the remaining indexes give
        ' 3000.
        J = cboAlarmTrigger.SelectedIndex
        If J = 1 Or J = 4 Then
            Alarm = 2000
        ElseIf J = 0 Or J = 3 Then
            Alarm = 1000
        Else
            Alarm = 3000
        End If

        ' Word 0 adds the fields in decimal positions. Mode index 1, trigger index 4, OutType 100
        ' and ChanOut 3 give 20000 + 2000 + 100 + 3 = 22103.
        buffer(0) = ((cboAlarmMode.SelectedIndex + 1) * 10000) + Alarm + OutType + ChanOut '2 byte

        ' Limits and deadbands are stored in units of Vresolution; Load_Analog_Alarm_Settings
        ' multiplies by it again to display volts.
        buffer(1) = CDbl(txtAlarmHLimit.Text) / Vresolution '2 byte
        buffer(2) = CDbl(txtAlarmLLimit.Text) / Vresolution '2 byte
        buffer(3) = CDbl(txtHDB.Text) / Vresolution '2 byte
        buffer(4) = CDbl(txtLDB.Text) / Vresolution '2 byte

        ' Trigger indexes above 2 carry a second limit group, so only those validate and pack the
        ' HighHigh fields. Otherwise words 5-9 stay 0.
        If cboAlarmTrigger.SelectedIndex > 2 Then

            If rbHHAReg.Checked = True Then
                OutType = 300
                ChanOut = 0
            End If

            ' A failure here also exits before any write, even though the High group has already
            ' been packed.
            If Check_Alarm_Limits("HighHigh") = False Then Exit Sub
            buffer(5) = OutType + ChanOut '2 byte
            buffer(6) = CDbl(txtAlarmHHLimit.Text) / Vresolution '2 byte
            buffer(7) = CDbl(txtAlarmLLLimit.Text) / Vresolution '2 byte
            buffer(8) = CDbl(txtHHDB.Text) / Vresolution '2 byte
            buffer(9) = CDbl(txtLLDB.Text) / Vresolution '2 byte
        End If

        Write_Alarm_Settings(buffer, Chan)

        'Load the regiter into memory
        Read_Alarm_Settings()
        ' Changing the selector runs nudAlarmAnalog_ValueChanged, which redisplays the channel
        ' only when the value actually differs.
        nudAlarmAnalog.Value = Chan

    End Sub

    ''' <summary>
    ''' Shows one channel's stored alarm, or blank defaults when Alarm.Mode is 0. Mode is stored as
    ''' combo index + 1, which matches how Set_Alarm_Settings builds word 0.
    ''' </summary>
    Private Sub Load_Analog_Alarm_Settings(ByVal Chan As Byte)

        If Alarm.Mode(Chan) > 0 Then
            cboAlarmMode.SelectedIndex = Alarm.Mode(Chan) - 1

            ' An output type of 1 to 3 in the second group means a second alarm exists, so its
            ' triggers use combo indexes Limit_Type + 2. For example, Limit_Type 1 gives index 3;
            ' without a second group it gives index 0.
            If Alarm.Output_Type2(Chan) > 0 And Alarm.Output_Type2(Chan) <= 3 Then
                cboAlarmTrigger.SelectedIndex = Alarm.Limit_Type(Chan) + 2

                If Alarm.Output_Type2(Chan) < 3 Then
                    If Alarm.Output2(Chan) > 7 Then
                        ' Checking the radio button first runs rbHHAReg_CheckedChanged, which
                        ' refills the channel list and sets default values. The lines after it
                        ' then overwrite those with the stored channel and outputs.
                        rbHHAAnlg.Checked = True
                        cboHHAOutChan.Text = Alarm.Output2(Chan) - 8

                        If Alarm.Output_Type2(Chan) = 2 Then
                            txtHHDefault.Text = 5
                            txtHHTrip.Text = 0
                        Else
                            txtHHDefault.Text = 0
                            txtHHTrip.Text = 5
                        End If
                    Else
                        rbHHADig.Checked = True
                        cboHHAOutChan.Text = Alarm.Output2(Chan)

                        ' Type 2 is shown as default 0 and trip 1, the same pair
                        ' Check_Alarm_Limits turns back into OutType 200.
                        If Alarm.Output_Type2(Chan) = 2 Then
                            txtHHDefault.Text = 0
                            txtHHTrip.Text = 1
                        Else
                            txtHHDefault.Text = 1
                            txtHHTrip.Text = 0
                        End If
                    End If
                Else
                    rbHHAReg.Checked = True
                End If
            Else
                cboAlarmTrigger.SelectedIndex = Alarm.Limit_Type(Chan) - 1
                rbHHAReg.Checked = True
            End If

            If Alarm.Output_Type(Chan) < 3 Then
                If Alarm.Output(Chan) > 7 Then
                    rbHAAnlg.Checked = True
                    cboHAOutChan.Text = Alarm.Output(Chan) - 8

                    ' For the first group's analog output, type 1 is shown as default 0 and trip
                    ' 5, the pair Check_Alarm_Limits turns into OutType 100.
                    If Alarm.Output_Type(Chan) = 1 Then
                        txtHDefault.Text = 0
                        txtHTrip.Text = 5
                    Else
                        txtHDefault.Text = 5
                        txtHTrip.Text = 0
                    End If
                Else
                    rbHADig.Checked = True
                    cboHAOutChan.Text = Alarm.Output(Chan)

                    If Alarm.Output_Type(Chan) = 2 Then
                        txtHDefault.Text = 0
                        txtHTrip.Text = 1
                    Else
                        txtHDefault.Text = 1
                        txtHTrip.Text = 0
                    End If
                End If

            Else

                rbHAReg.Checked = True

            End If

            ' Stored counts are converted back to volts and shown with two decimals.
            txtAlarmHLimit.Text = Format(Alarm.High_Limit(Chan) * Vresolution, "0.00")
            txtAlarmLLimit.Text = Format(Alarm.Low_Limit(Chan) * Vresolution, "0.00")
            txtHDB.Text = Format(Alarm.High_DB(Chan) * Vresolution, "0.00")
            txtLDB.Text = Format(Alarm.Low_DB(Chan) * Vresolution, "0.00")
            txtAlarmHHLimit.Text = Format(Alarm.High_High_Limit(Chan) * Vresolution, "0.00")
            txtAlarmLLLimit.Text = Format(Alarm.Low_Low_Limit(Chan) * Vresolution, "0.00")
            txtHHDB.Text = Format(Alarm.High_High_DB(Chan) * Vresolution, "0.00")
            txtLLDB.Text = Format(Alarm.Low_Low_DB(Chan) * Vresolution, "0.00")
        Else

            ' With no alarm configured, both groups become register outputs and the combos are
            ' cleared. The limits are filled with a 0 to 5 span and zero deadbands.
            rbHHAReg.Checked = True

            cboHHAOutChan.Items.Clear()
            cboHHAOutChan.Text = ""

            rbHAReg.Checked = True

            cboHAOutChan.Items.Clear()
            cboHAOutChan.Text = ""

            cboAlarmMode.SelectedIndex = -1
            cboAlarmTrigger.SelectedIndex = -1

            txtAlarmHLimit.Text = "5.00"
            txtAlarmLLimit.Text = "0.00"
            txtHDB.Text = "0.00"
            txtLDB.Text = "0.00"
            txtAlarmHHLimit.Text = "5.00"
            txtAlarmLLLimit.Text = "0.00"
            txtHHDB.Text = "0.00"
            txtLLDB.Text = "0.00"

        End If

    End Sub

    ''' <summary>
    ''' Writes a block that is all zero except word 1, which is 4095, to the selected channel. It
    ''' then reloads both alarm and digital I/O settings, with the scan mode set to Configuration
    ''' while this runs.
    ''' </summary>
    Private Sub btnAlarmReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlarmReset.Click

        Dim buffer(10) As Short

        buffer(1) = 4095

        If ScanMode = "CONTIN" Then
            Set_Scan_Mode(Configuration)
        End If

        Write_Alarm_Settings(buffer, nudAlarmAnalog.Value)

        Load_Alarm_Config()
        DigitalIO_Configuration()

        If ScanMode = "CONTIN" Then
            Set_Scan_Mode(Continuous)
        End If

    End Sub

    ''' <summary>
    ''' This handler runs for both the button being cleared and the one being set. The result
    ''' depends only on the current Checked states, so both runs end in the same state. Digital
    ''' offers channels 0-7, analog offers 0-3, and a register output offers only 0.
    ''' </summary>
    Private Sub rbHHAReg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbHHAReg.CheckedChanged, rbHHADig.CheckedChanged, rbHHAAnlg.CheckedChanged

        Dim ct As Integer
        Dim i As Integer

        If rbHHAReg.Checked = True Then
            txtHHDefault.Enabled = False
            txtHHTrip.Enabled = False
        Else
            txtHHDefault.Enabled = True
            txtHHTrip.Enabled = True
        End If

        If rbHHADig.Checked = True Then
            ct = 7
            txtHHDefault.Text = 0
            txtHHTrip.Text = 1
        ElseIf rbHHAAnlg.Checked = True Then
            ct = 3
            txtHHDefault.Text = 0
            txtHHTrip.Text = 5
        End If

        cboHHAOutChan.Items.Clear()
        For i = 0 To ct
            cboHHAOutChan.Items.Add(i)
        Next

        cboHHAOutChan.Text = 0

    End Sub

    ''' <summary>
    ''' Same rules as the HighHigh handler, applied to the first alarm group. Each switch resets the
    ''' default, trip and channel fields, so switching the output type loses the values entered
    ''' before.
    ''' </summary>
    Private Sub rbHAReg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbHAReg.CheckedChanged, rbHADig.CheckedChanged, rbHAAnlg.CheckedChanged

        Dim ct As Integer
        Dim i As Integer

        If rbHAReg.Checked = True Then

            txtHDefault.Enabled = False
            txtHTrip.Enabled = False

        Else

            txtHDefault.Enabled = True
            txtHTrip.Enabled = True

        End If

        If rbHADig.Checked = True Then
            ct = 7
            txtHDefault.Text = 0
            txtHTrip.Text = 1
        ElseIf rbHAAnlg.Checked = True Then
            ct = 3
            txtHDefault.Text = 0
            txtHTrip.Text = 5
        End If

        cboHAOutChan.Items.Clear()

        For i = 0 To ct
            cboHAOutChan.Items.Add(i)
        Next

        cboHAOutChan.Text = 0

    End Sub

#End Region

End Class
