''' <summary>The Configure I/O window's tabs, through its own handlers, and the rules they rest on.</summary>
<Collection("UI")>
Public Class ConfigureIO

    ''' <summary>Connects, lets the test give the module its settings, and opens the window from the menu.</summary>
    Private Shared Function Open(Optional ByVal settings As Action = Nothing) As SLX300.SLX_CFG_IO
        ' Drives the Configure I/O window the way a user would, by setting its controls and
        ' clicking its buttons inside Ui.Run. Each test checks the module's registers through
        ' Register and the message texts gathered in Messages. Open connects first and applies the
        ' test's settings to the device's register memory, so the seeded values are there before
        ' the menu opens the window. Close closes the window, checks that the main window's poll
        ' timer runs again and closes the serial port, so each window in a test starts from its
        ' own connection.
        Ui.Connect()
        If settings IsNot Nothing Then settings()
        Main.ConfigureIOToolStripMenuItem.PerformClick()
        Return App.SLX_CFG_IO
    End Function

    Private Shared Sub Close(ByVal window As SLX300.SLX_CFG_IO)
        window.Close()
        ' The timer is off while the window is open, as the analog input test checks, so this
        ' proves that closing the window turns polling back on.
        Assert.True(Main.tmrMain.Enabled)
        Main.Close_Serial_Port()
    End Sub

    ''' <summary>The public build hides the calibration and sampling groups on every opening.</summary>
    <Fact>
    Public Sub Engineering_groups_stay_hidden_when_the_window_opens_again()
        Ui.Run(Sub()
                   ' The first window is closed with Form.Close alone, so the groups are checked
                   ' on a second opening.
                   Open().Close()
                   Main.ConfigureIOToolStripMenuItem.PerformClick()
                   Dim window As SLX300.SLX_CFG_IO = App.SLX_CFG_IO
                   For Each group As GroupBox In {window.gbAINCal, window.gbAOUTCal, window.gbSampleConfig}
                       ' A control on a tab page that is not shown reports Visible as False
                       ' whatever its own setting, so each group's page is selected first to make
                       ' the check mean something.
                       window.TabControl1.SelectedTab = CType(group.Parent, TabPage)
                       Assert.False(group.Visible, group.Name)
                   Next
                   Close(window)
               End Sub)
    End Sub

    <Fact>
    Public Sub Analog_input_channel_configuration_reaches_the_module_and_the_list()
        Ui.Run(Sub()
                   Dim window As SLX300.SLX_CFG_IO = Open()
                   Assert.False(Main.tmrMain.Enabled)
                   ' A successful configure writes 1 to 5893 and the weight 8 to 53 and shows no
                   ' message, since the later invalid entry leaves exactly one message.
                   window.nudAnalogIn.Value = 5
                   window.ckCJCEnable.Checked = True
                   window.cboCJCType.SelectedIndex = 1
                   window.txtAvgWeight.Text = "8"
                   window.btnAnalogChannelConfig.PerformClick()
                   Assert.Equal({1, 8}, {Register(5893), Register(53)})
                   Assert.Equal(2, window.lstAnalogInConfig.Items.Count)
                   ' Selecting the list's first entry loads that entry's channel, 3, back into
                   ' nudAnalogIn.
                   window.lstAnalogInConfig.SelectedIndex = 0
                   Assert.Equal(3D, window.nudAnalogIn.Value)
                   window.txtAvgWeight.Text = "x"
                   window.btnAnalogChannelConfig.PerformClick()
                   Assert.Equal({"Invalid Entry. Review your settings and try again."}, Messages)
                   Close(window)
               End Sub)
    End Sub

    <Fact>
    Public Sub Scan_list_adds_and_removes_channels_keeping_1_to_48()
        Ui.Run(Sub()
                   Dim window As SLX300.SLX_CFG_IO = Open()
                   ' The list starts at 4864 and ends at the first 255: adding 7 to 0, 1, 2, 3
                   ' puts 7 in the terminator's old slot and moves 255 one place on.
                   window.nudScanList.Value = 7
                   window.btnScanListAdd.PerformClick()
                   Assert.Equal({0, 1, 2, 3, 7, 255}, Enumerable.Range(4864, 6).Select(AddressOf Register))
                   window.nudScanList.Value = 1
                   ' Removing channel 1 shifts everything after it down by one.
                   window.btnScanListRemove.PerformClick()
                   Assert.Equal({0, 2, 3, 7, 255}, Enumerable.Range(4864, 5).Select(AddressOf Register))
                   Close(window)
                   window = Open(Sub()
                                     ' Forty-eight slots from 4864 to 4911 with the terminator at
                                     ' 4912 make a full list, so the add is refused and the
                                     ' terminator stays where it is.
                                     For slot As Integer = 0 To 47
                                         Ui.Device().Registers(4864 + slot) = CUShort(slot Mod 12)
                                     Next
                                     Ui.Device().Registers(4912) = 255
                                 End Sub)
                   window.btnScanListAdd.PerformClick()
                   Assert.Equal({"Maximum number of channels in a scan list is 48. The limit has been reached"}, Messages)
                   Assert.Equal({255, 4178}, {Register(4912), Register(4913)})
                   Close(window)
                   ' A list of one channel, 5: removing it is refused and the list is left as it
                   ' was.
                   window = Open(Sub() Array.Copy({5US, 255US}, 0, Ui.Device().Registers, 4864, 2))
                   window.nudScanList.Value = 5
                   window.btnScanListRemove.PerformClick()
                   Assert.Equal("Mainimum number of channels in a scan list is 1.", Messages.Last())
                   Assert.Equal({5, 255}, {Register(4864), Register(4865)})
                   ' After this direct call the list holds 4, 5, 6, so an added 9 goes after them.
                   Add_Multiple_To_Scan_List({4S, 5S, 6S, 0S}, 3)
                   window.nudScanList.Value = 9
                   window.btnScanListAdd.PerformClick()
                   Assert.Equal({4, 5, 6, 9, 255}, Enumerable.Range(4864, 5).Select(AddressOf Register))
                   Close(window)
               End Sub)
    End Sub

    ''' <summary>The packed alarm words, written and shown again, for a digital high and a digital high-high output.</summary>
    <Fact>
    Public Sub Analog_alarm_is_written_packed_and_shown_as_set()
        Ui.Run(Sub()
                   Dim window As SLX300.SLX_CFG_IO = Open()
                   window.nudAlarmAnalog.Value = 2
                   window.cboAlarmMode.SelectedIndex = 0
                   window.cboAlarmTrigger.SelectedIndex = 3
                   window.rbHADig.Checked = True
                   window.cboHAOutChan.Text = "3"
                   window.rbHHADig.Checked = True
                   window.cboHHAOutChan.Text = "4"
                   window.txtHHDefault.Text = "1"
                   window.txtHHTrip.Text = "0"
                   window.btnSetAlarm.PerformClick()
                   Assert.Equal({11203, 104}, {Register(8194), Register(8706)})
                   ' Moving to channel 0 and back reads the alarm from the module again, so the
                   ' boxes show what was written: the high pair, never typed, comes back as 0 and
                   ' 1.
                   window.nudAlarmAnalog.Value = 0
                   window.nudAlarmAnalog.Value = 2
                   Assert.Equal({"0", "1", "1", "0"}, {window.txtHDefault.Text, window.txtHTrip.Text, window.txtHHDefault.Text, window.txtHHTrip.Text})
                   ' An analog high output with default 3 is refused and 8194 is left unchanged.
                   window.rbHAAnlg.Checked = True
                   window.txtHDefault.Text = "3"
                   window.btnSetAlarm.PerformClick()
                   Assert.Equal({"Check the Limit & Default Output Entries and try again"}, Messages)
                   Assert.Equal(11203, Register(8194))
                   ' A non-numeric limit adds a second message and again writes nothing.
                   window.rbHAReg.Checked = True
                   window.txtAlarmHLimit.Text = "abc"
                   window.btnSetAlarm.PerformClick()
                   Assert.Equal({2, 11203}, {Messages.Count, Register(8194)})
                   window.txtAlarmHLimit.Text = "4"
                   window.btnSetAlarm.PerformClick()
                   Assert.Equal({11300, 3277}, {Register(8194), Register(8210)})
                   window.btnAlarmReset.PerformClick()
                   Assert.Equal({0, 4095}, {Register(8194), Register(8210)})
                   Close(window)
               End Sub)
    End Sub

    <Fact>
    Public Sub Analog_output_default_takes_0_to_5_volts()
        Ui.Run(Sub()
                   Dim window As SLX300.SLX_CFG_IO = Open()
                   window.TabControl1.SelectedTab = window.TabPage3
                   ' 5 V, the top of the range, is written as 4095. 6 V is refused, so 4095 stays.
                   window.cboAout_Default.Text = "1"
                   window.txtAoutDefault.Text = "5"
                   window.btnSetAoutD.PerformClick()
                   window.txtAoutDefault.Text = "6"
                   window.btnSetAoutD.PerformClick()
                   Assert.Equal(4095, Register(4369))
                   Assert.Equal({"Invalid voltage setting. Limits are 0V to 5V. Correct and try again."}, Messages)
                   Close(window)
               End Sub)
    End Sub

    ''' <summary>The alarm goes to the counter chosen in the window, whichever counter the main window polled last.</summary>
    <Fact>
    Public Sub Counter_alarm_is_set_and_reset_on_the_chosen_counter()
        Ui.Run(Sub()
                   Dim window As SLX300.SLX_CFG_IO = Open()
                   window.TabControl1.SelectedTab = window.TabPage1
                   ' Counter 0 is chosen in the window while Cntr_Selected points at counter 1.
                   ' The writes land in the first bank (from 32935) and not the second (from
                   ' 33035).
                   window.cboCounter.SelectedIndex = 0
                   window.cboSpecialFunction.SelectedIndex = 1
                   Cntr_Selected = 1
                   window.cboAlarm.SelectedIndex = 1
                   window.cboAlarmType.SelectedIndex = 0
                   window.cboAlarmLimit.SelectedIndex = 1
                   window.cboAlarmOutput.SelectedIndex = 2
                   ' 100000 does not fit in one register: 100000 = 1 × 65536 + 34464, so 32938
                   ' gets 1 and 32939 gets 34464.
                   window.txtHLimit.Text = "100000"
                   window.btnSetDAlarm.PerformClick()
                   Assert.Equal({2122, 1, 34464}, {Register(32935), Register(32938), Register(32939)})
                   Assert.Equal(0, Register(33035))
                   ' 32990 is the bank base plus 90, just past the registers the device swaps when
                   ' the bank's function changes.
                   window.btnSaveDIOAlarm.PerformClick()
                   Assert.Equal(1, Register(32990))
                   window.btnResetDAlarm.PerformClick()
                   Assert.Equal(0, Register(32935))
                   Close(window)
               End Sub)
    End Sub

    <Fact>
    Public Sub Digital_output_default_toggles_an_output_channel()
        Ui.Run(Sub()
                   Dim window As SLX300.SLX_CFG_IO = Open()
                   window.TabControl1.SelectedTab = window.TabPage1
                   window.btnToggOut.PerformClick()
                   window.btnSaveDIODefault.PerformClick()
                   Assert.Equal({0, 0, 1}, Enumerable.Range(32820, 3).Select(AddressOf Register))
                   Close(window)
                   ' With all eight registers from 32810 set to 1 before opening, the toggle is
                   ' refused with the output-channel message.
                   window = Open(Sub() Array.Copy(Enumerable.Repeat(1US, 8).ToArray(), 0, Ui.Device().Registers, 32810, 8))
                   window.TabControl1.SelectedTab = window.TabPage1
                   window.btnToggOut.PerformClick()
                   Assert.Equal({"Please select an OUTPUT channel and then click Toggle"}, Messages)
                   Close(window)
               End Sub)
    End Sub

    ''' <summary>View, change the module, Load: every register the configuration text covers is as it was.</summary>
    <Fact>
    Public Sub Configuration_loaded_back_restores_the_module()
        Ui.Run(Sub()
                   ' Each block is a first register and a count: fifteen blocks of 12, then eight
                   ' smaller ones, 230 registers in all (180 + 50).
                   Dim blocks = {48, 5888, 5904, 5920, 5932, 8192, 8208, 8224, 8256, 8272, 8704, 8720, 8736, 8768, 8784}.Select(Function(start) {start, 12}).
                       Concat({({4864, 5}), ({4913, 2}), ({4368, 4}), ({4416, 1}), ({32810, 8}), ({32820, 8}), ({32935, 11}), ({33035, 11})}).ToArray()
                   Dim snapshot = Function() blocks.SelectMany(Function(block) Enumerable.Range(block(0), block(1)).Select(AddressOf Register)).ToArray()
                   ' Non-zero values are seeded in covered registers, so clearing them is a change
                   ' that Load must undo.
                   Dim window As SLX300.SLX_CFG_IO = Open(Sub()
                                                               Ui.Device().Registers(8706) = 104
                                                               Ui.Device().Registers(8258) = 41
                                                               Ui.Device().Registers(4368) = 1000
                                                               Array.Copy({2122US, 0US, 1US, 0US, 2US, 0US, 3US, 0US, 4US, 5US, 6US}, 0, Ui.Device().Registers, 32935, 11)
                                                           End Sub)
                   window.TabControl1.SelectedTab = window.TabPage6
                   window.btnViewConfig.PerformClick()
                   Dim saved() As Integer = snapshot()
                   Assert.Equal(34, window.rtbConfigFile.Lines.Length)
                   ' Every compared register is zeroed, so anything Load leaves out shows up as 0
                   ' in the second snapshot.
                   For Each block In blocks
                       Array.Clear(Ui.Device().Registers, block(0), block(1))
                   Next
                   window.btnLoadConfig.PerformClick()
                   Assert.Equal(saved, snapshot())
                   Close(window)
               End Sub)
    End Sub

    <Fact>
    Public Sub SD_card_file_name_and_logging()
        Ui.Run(Sub()
                   Dim window As SLX300.SLX_CFG_IO = Open()
                   window.TabControl1.SelectedTab = window.TabPage5
                   Assert.True(window.btnSDStartLog.Enabled)
                   window.txtSDFile.Text = "LOGFILE"
                   ' A key pressed on a full seven-character box is refused; Raise calls the
                   ' handler by name.
                   Raise(window, "txtSDFile_KeyPress", window.txtSDFile, New KeyPressEventArgs("X"c))
                   Assert.Equal({"File Name can only be 7 characters long."}, Messages)
                   window.btnFileName.PerformClick()
                   ' The name is cut to seven characters, and registers 1000 to 1010 hold
                   ' LOGNAME.txt at one character per register (7 + 4 = 11).
                   window.txtSDFile.Text = "LOGNAME12"
                   window.btnFileName.PerformClick()
                   Assert.Equal("LOGNAME.txt", String.Concat(Enumerable.Range(1000, 11).Select(Function(address) ChrW(Register(address)))))
                   window.btnSDStartLog.PerformClick()
                   Assert.Equal({1, "Stop Log"}, {Register(1040), window.btnSDStartLog.Text})
                   window.btnSDStartLog.PerformClick()
                   Assert.Equal({0, "Start Log"}, {Register(1040), window.btnSDStartLog.Text})
                   Close(window)
                   ' 1000 samples of 15 registers make 80 KB, more than the 60 KB free: the card poll leaves Start Log off.
                   window = Open(Sub() Ui.Device().Registers(1033) = 1000)
                   window.TabControl1.SelectedTab = window.TabPage5
                   Raise(window, "tmrSD_Tick", window.tmrSD, EventArgs.Empty)
                   Assert.Equal({False, "80 KB"}, {window.btnSDStartLog.Enabled, window.lblFileSize.Text})
                   Close(window)
               End Sub)
    End Sub

    <Fact>
    Public Sub Module_communication_settings_are_shown_and_written_and_resets_sent()
        Ui.Run(Sub()
                   Dim window As SLX300.SLX_CFG_IO = Open()
                   window.TabControl1.SelectedTab = window.TabPage4
                   Assert.Equal({6, 2, "127", "1"}, {window.cboBaudRate.SelectedIndex, window.cboParity.SelectedIndex, window.txtIP_3.Text, window.txtIP_0.Text})
                   window.cboParity.SelectedIndex = 1
                   window.btnSaveSerial.PerformClick()
                   ' The address is written as 127, 0, 0, 2 in 33405 to 33408, and each save shows
                   ' one message, two in all.
                   window.txtIP_0.Text = "2"
                   window.btnSaveETH.PerformClick()
                   Assert.Equal({7, 1, 127, 0, 0, 2}, {Register(33401), Register(33402), Register(33405), Register(33406), Register(33407), Register(33408)})
                   Assert.Equal(2, Messages.Count)
                   window.btnDigitalResetDefault.PerformClick()
                   Assert.Equal(255, Register(32769))
                   ' 9 is seeded in 8960, so the 0 read afterwards can only come from the analog
                   ' reset.
                   Ui.Device().Registers(8960) = 9
                   window.btnAnalogReset.PerformClick()
                   Assert.Equal(0, Register(8960))
                   Close(window)
               End Sub)
    End Sub

End Class
