' Keeps the main form's temperature, analog-output and burst-file controls in step with hardware
' readings, and handles several menu commands. Each display update first calls a reader such as
' Read_Temperature or Read_Analog_Outputs, which fills the shared arrays, and then formats those
' arrays into labels. Analog_Out_Chan is set from the channel combo box. It chooses which voltage
' the edit box shows and which channel a typed value is sent to. Control captions also hold state:
' the burst button's text decides start or stop, and the unit label's text decides Celsius or
' Fahrenheit.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Public Sub Update_Temperature()
        Dim Cnt As Int16
        Call Read_Temperature()
        For Cnt = 0 To 2
            ' When the unit label reads "deg C" the value is converted to Fahrenheit: 25.00
            ' becomes 25*1.8+32 = 77.00F. Any other label text shows the raw Celsius value.
            If lblTemperature.Text = "deg C" Then
                lblTemp(Cnt).Text = Format(Temperature(Cnt) * 1.8 + 32, "#0.00") + "F"
            Else
                lblTemp(Cnt).Text = Format(Temperature(Cnt), "#0.00") + "C"
            End If
            ' Colour bands: above 30 is red, 0 through 30 is dodger blue (30.0 itself falls here),
            ' and below 0 is blue.
            If Temperature(Cnt) > 30.0 Then
                lblTemp(Cnt).ForeColor = Color.Red
            ElseIf Temperature(Cnt) >= 0 And Temperature(Cnt) <= 30.0 Then
                lblTemp(Cnt).ForeColor = Color.DodgerBlue
            ElseIf Temperature(Cnt) < 0 Then
                lblTemp(Cnt).ForeColor = Color.Blue
            End If
        Next

    End Sub
    Private Sub lblTemperature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTemperature.Click
        ' Flips between the two captions that Update_Temperature tests. Any other text becomes
        ' "deg F".
        If lblTemperature.Text = "deg F" Then
            lblTemperature.Text = "deg C"
        Else
            lblTemperature.Text = "deg F"
        End If
    End Sub
    Private Sub cboAnalogOutput_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAnalogOutput.SelectedIndexChanged
        ' The channel changes only while communication is open. Otherwise the previous
        ' Analog_Out_Chan and edit-box value stay.
        If Is_Comm_Open() Then
            Analog_Out_Chan = CByte(cboAnalogOutput.SelectedIndex)
            Call Update_Analog_Display()
        End If
    End Sub

    Public Sub Update_Analog_Display()
        txtAnalogOut.Text = Format(Analog_Output.Voltage(Analog_Out_Chan), "#0.000")
    End Sub
    Public Sub Update_Analog_Out_Data()
        Dim Chan As Int16

        ' The hardware is read before formatting, so the four labels show the values just read for
        ' channels 0 to 3.
        Call Read_Analog_Outputs()
        For Chan = 0 To 3
            lblAnalogOut(Chan).Text = Format(Analog_Output.Voltage(Chan), "#0.000")
        Next 'Chan

    End Sub
    Private Sub rbAnalogVolts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Update_Analog_Display()
        Call Update_Analog_Out_Data()
    End Sub
    Private Sub txtAnalogOut_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnalogOut.KeyPress

        Dim DAC_Counts As Int16
        Dim Value As Single
        Dim Chan As Int16
        ' Only Enter acts. Chan is captured once, so the final label refresh uses the same channel
        ' the value was sent to.
        If e.KeyChar = vbCr Then
            Chan = Analog_Out_Chan
            ' Text that fails the single-precision check gets the same message and reset as an
            ' out-of-range number.
            If Verify_Data_Type(txtAnalogOut.Text, "SINGLE") Then
                Value = CSng(txtAnalogOut.Text)
                If Value >= 0 And Value <= 5 Then
                    ' Assigning to Int16 rounds to whole counts, 5 V giving the top count 4095, and
                    ' the box is rewritten with the voltage those counts give.
                    DAC_Counts = Math.Min(Value / Vresolution, 4095)
                    txtAnalogOut.Text = Format(Math.Round(DAC_Counts * Vresolution, 4), "#0.000")

                    ' The write happens only after the box shows the quantised voltage. The
                    ' re-read that follows makes the labels reflect what the device reports.
                    Call Set_Analog_Out(DAC_Counts, Chan)

                    Call Update_Analog_Out_Data()
                Else
                    MsgBox("Invalid Voltage Value. Valid values are between 0V and 5V.", MsgBoxStyle.OkOnly)
                    txtAnalogOut.Text = "0.000"
                End If

                ' This runs for both in-range and out-of-range numbers, so a rejected value still
                ' leaves the label showing the stored voltage.
                lblAnalogOut(Chan).Text = Format(Analog_Output.Voltage(Chan), "#0.000")
            Else
                MsgBox("Invalid Voltage Value. Valid values are between 0V and 5V.", MsgBoxStyle.OkOnly)
                txtAnalogOut.Text = "0.000"
            End If

        End If


    End Sub
    Private Sub Set_Analog_Counts(ByVal Value As Single, ByVal Volts As Boolean, ByVal Chan As Byte)
        Dim DAC_Counts As Int16

        ' Nothing happens when Volts is False. Unlike the key handler, this path has no Math.Min
        ' clamp at 4095 counts.
        If Volts Then
            If Value >= 0 And Value <= 5 Then
                DAC_Counts = Value / Vresolution
                txtAnalogOut.Text = Math.Round((DAC_Counts * Vresolution), 3)

                Call Set_Analog_Out(DAC_Counts, Chan)

                Call Update_Analog_Out_Data()
            Else
                MsgBox("Invalid Voltage Value. Valid values are between 0 and 5.", MsgBoxStyle.OkOnly)
                txtAnalogOut.Text = "0.000"
            End If
        End If
    End Sub

    Private Sub btnOutputBurst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutputBurst.Click
        ' The caption is the only record of burst state here: "Run Burst File" sends 1 to start,
        ' and anything else sends 0 to stop.
        If btnOutputBurst.Text = "Run Burst File" Then
            btnOutputBurst.Text = "Stop Burst File"
            btnOutputBurst.Image = My.Resources.gq_critical
            Call Output_DAC_Burst(1)
        Else
            btnOutputBurst.Text = "Run Burst File"
            Call Output_DAC_Burst(0)
            btnOutputBurst.Image = My.Resources.Play
        End If

    End Sub

    Private Sub Load_DAC_Burst_Status()

        Call Get_Output_DAC_Satus()
        ' Sets the caption from the status just read, so the caption-based toggle in
        ' btnOutputBurst_Click starts in the right state.
        If Analog_Output.Output_Burst_On Then
            btnOutputBurst.Text = "Stop Burst File"
            btnOutputBurst.Image = My.Resources.gq_critical
        Else
            btnOutputBurst.Text = "Run Burst File"
            btnOutputBurst.Image = My.Resources.Play
        End If
    End Sub
    Private Sub btnCloseTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cboScanMode.Text = "CONFIG"

    End Sub

    Private Sub ConfigureIOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigureIOToolStripMenuItem.Click
        ' The main timer is stopped before the modeless form opens, and this handler does not
        ' restart it.
        tmrMain.Stop()
        SLX_CFG_IO.Show()

    End Sub
    Private Sub NoiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoiseToolStripMenuItem.Click
        tmrMain.Stop()
        Noise_Analisys.Show()
    End Sub
    Public Sub TmrLog_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrLog.Tick
        ' Logs once every LogInterval ticks. With LogInterval 5 and LogTick starting at 1, four
        ' ticks only count, and the fifth logs and resets to 1.
        If LogTick >= LogInterval Then
            LogTick = 1
            If LogFileOpen Then
                LogDataEntry()
            Else
                TmrLog.Stop()
            End If
            LogEntryCount += 1
            SLX_LOGCONFIG.lblLogCount.Text = LogEntryCount
        Else
            LogTick += 1
        End If
    End Sub

    Private Sub OpenConfigToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenConfigToolStripMenuItem.Click
        tmrMain.Stop()
        SLX_LOGCONFIG.Show()

    End Sub

    Private Sub ConnectTEToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConnectTEToolStripMenuItem.Click
        Call Initialize_Test_Equipment()
        Call Search_Test_File()
    End Sub

    Private Sub OpenTestFileToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles OpenTestFileToolStripMenuItem.DropDownItemClicked
        ' The main form moves to the screen's top-left corner and the test form is shown. The 300
        ' ms wait comes before RunTest is given the clicked item's text as the test to run.
        Me.Location = New Point(0, 0)
        TestForm.Show()
        Call Delay_Miliseconds(300)
        TestForm.RunTest(e.ClickedItem.Text)
    End Sub

    Private Sub QuickStartGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickStartGuideToolStripMenuItem.Click
        Dim ManualFullPath As String = Nothing
        Dim ManualName As String

        ManualName = ReadConfigXML("QuickStartGuide")
        ' The file name is appended directly with no separator, so Manual_Path must end in one.
        ' Process.Start opens the file with its associated program.
        ManualFullPath = Manual_Path + ManualName
        If IO.File.Exists(ManualFullPath) Then
            Process.Start(ManualFullPath)
        Else
            MsgBox(ManualName & vbCr & " file does not exist.", MsgBoxStyle.Critical)
        End If

    End Sub

    Private Sub UsersManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsersManualToolStripMenuItem.Click
        Dim ManualFullPath As String = Nothing
        Dim ManualName As String

        ManualName = ReadConfigXML("ConfigurationSWManual")
        ManualFullPath = Manual_Path + ManualName
        If IO.File.Exists(ManualFullPath) Then
            Process.Start(ManualFullPath)
        Else
            MsgBox(ManualName & vbCr & " file does not exist.", MsgBoxStyle.Critical)
        End If

    End Sub

End Class
