' Handles connection lifecycle, reading of the 12 analog input channels and alarm display for the
' main form. On load and after every disconnect, LoadMain returns the form to an offline state. A
' successful connect calls Load_Isolynx, which puts the board in configuration scan mode, reads
' its settings into shared structures and starts tmrMain. Polled and buffered reads both fill the
' shared Analog_In and Scan data and render it into the lblAnalogRead labels. Scan mode is kept in
' two places, the cboScanMode text and ScanModeStr, and the handlers here update both together.
Imports System.IO.Ports
Imports System.Threading
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments.UI

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When a port is open, the board is returned to configuration scan mode before the port is
    ''' closed, so it is not left scanning after the program exits.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Is_Comm_Open() Then
            Set_Scan_Mode(Configuration)
            Close_Comm()
        End If
    End Sub

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadMain()
    End Sub

    ''' <summary>
    ''' Resets the form to its disconnected state. It runs at startup and again from
    ''' Close_Serial_Port, so every timer is stopped before arrays and labels are rebuilt.
    ''' </summary>
    Private Sub LoadMain()
        Port_Open = False
        tmrTest.Stop()
        tmrMain.Stop()
        SLX_CFG_IO.tmrSD.Stop()
        Declare_Arrays()
        Clear_Analog_In_Reads()
        Load_Analog_Out_Default()
        ScanModeStr = "CONFIG"
        cboScanMode.Text = ScanModeStr
        cboAnalogOutput.Text = "0"
        Disable_Main()
        Public_Version()

        ' Test equipment is set up only in the non-public build, and only when the test XML entry
        ' reads exactly "TRUE".
        If PublicVers = False Then
            If ReadTestXML("TestEquipment") = "TRUE" Then
                Initialize_Test_Equipment()
                Search_Test_File()
            End If
            TmrLog.Interval = 500
        End If

        ' Makes each DIO list tall enough to show 8 rows, plus 8 pixels of border. The same height
        ' is copied to the lists on the SLX_CFG_IO form, and its analog-in list is sized for 12
        ' rows.
        If lstDIOConfig.Height < (8 * lstDIOConfig.ItemHeight) Then
            lstDIOConfig.Height = (8 * lstDIOConfig.ItemHeight) + 8
            lstDIOStatus.Height = lstDIOConfig.Height
            SLX_CFG_IO.lstDIOConfig.Height = lstDIOConfig.Height
            SLX_CFG_IO.lstDIOStatus.Height = lstDIOConfig.Height
            SLX_CFG_IO.lstAnalogInConfig.Height = (12 * lstDIOConfig.ItemHeight) + 8
        End If
        ' While disconnected, the About menu holds only the software version. Load_Board_Info
        ' replaces it once a board is connected.
        AboutToolStripMenuItem.DropDown.Items.Clear()
        AboutToolStripMenuItem.DropDownItems.Add(SoftwareVersion)

        ScreenAdjust()

    End Sub

    ''' <summary>
    ''' Resizes the form to fit the primary screen. An overflow in either dimension sets ScreenRes,
    ''' and a single message is shown however many dimensions were adjusted.
    ''' </summary>
    Private Sub ScreenAdjust()
        Dim ScreenHeight As Integer
        Dim screenWidth As Integer
        Dim ScreenRes As Boolean = False

        ScreenHeight = Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        screenWidth = Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Label5.Visible = False


        ' The width check runs first and also adds 35 to the height, so the height check below
        ' sees that larger value.
        If Me.Width > screenWidth Then
            ScreenRes = True
            Me.Size = New System.Drawing.Size(screenWidth, Me.Height + 35)
        End If
        If Me.Height > ScreenHeight Then
            ScreenRes = True
            Me.Size = New System.Drawing.Size(Me.Width + 35, ScreenHeight - 55)
        End If
        If ScreenRes = True Then
            MsgBox("For optimal display screen resolution must be greater than 800 x 650", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Offline state: only the connection and port-configuration menus are usable. Enable_Main is
    ''' the exact inverse, except that only this method resets Close_Main.
    ''' </summary>
    Private Sub Disable_Main()
        DisableCommToolStripMenuItem.Enabled = False
        ConnectToolStripMenuItem.Enabled = True
        ConfigureToolStripMenuItem.Enabled = True
        grpAnalogData.Enabled = False
        grpDIOGeneral.Enabled = False
        grpDIOSpecialFunct0.Enabled = False
        grpDIOSpecialFunct1.Enabled = False
        CreateLogFileToolStripMenuItem.Enabled = False
        ConfigureIOToolStripMenuItem.Enabled = False
        NoiseToolStripMenuItem.Enabled = False
        Close_Main = False
    End Sub

    Private Sub Enable_Main()
        ConnectToolStripMenuItem.Enabled = False
        ConfigureToolStripMenuItem.Enabled = False
        DisableCommToolStripMenuItem.Enabled = True
        grpAnalogData.Enabled = True
        grpDIOGeneral.Enabled = True
        grpDIOSpecialFunct0.Enabled = True
        grpDIOSpecialFunct1.Enabled = True
        CreateLogFileToolStripMenuItem.Enabled = True
        ConfigureIOToolStripMenuItem.Enabled = True
        NoiseToolStripMenuItem.Enabled = True

    End Sub

    ''' <summary>
    ''' Both branches close the form. When a port is open, the scan mode is set here first, and
    ''' FormClosing then sets it again and closes the port.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        If Is_Comm_Open() Then
            Set_Scan_Mode(Configuration)
            Me.Close()
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs after a connection is made. Enable_Main comes first so that the controls exist in an
    ''' enabled state while the board settings are loaded into them. The board is put in
    ''' configuration mode before any settings are read.
    ''' </summary>
    Sub Load_Isolynx()
        Cursor.Current = Cursors.WaitCursor
        Port_Open = True
        Enable_Main()
        Load_Board_Info()
        Set_Scan_Mode(Configuration)
        cboAnalogInDType.SelectedIndex = 0
        tmrMain.Interval = Poll_Rate
        Get_Avg_Weight()
        Get_Analog_Scan_List()
        Get_CJC_Config()
        Load_Latched_Alarms()
        Load_DAC_Burst_Status()
        Load_DigitalIO_Configuration()
        Call Get_Counter_Config(0)
        Call Get_Counter_Config(1)
        Get_Sample_Config()
        Update_Analog_Out_Data()
        txtAnalogOut.Text = Format(Analog_Output.Voltage(Analog_Out_Chan), "#0.000")

        ' Polling starts only when the digital I/O configuration loaded at least one entry.
        ' Otherwise tmrMain stays stopped.
        If lstDIOConfig.Items.Count > 0 Then
            DIO_Status()
            tmrMain.Start()
        End If

        ' Selects the first digital channel whose configuration value is 2. If none has that
        ' value, the selection is left unchanged.
        For s As Int16 = 0 To 7
            If Digital_Channel.Configuration(s) = 2 Then
                lstDIOConfig.SelectedIndex = s
                Exit For
            End If
        Next

        tsConnectStatus.Text = ConnectionSettings
        tsPollRate.Text = "Poll Rate: " & CStr(Poll_Rate) & " ms"
        ' Records the connection settings and poll rate in the communication log each time a
        ' connection is loaded.
        txtFileEntry(CommLogFile, ConnectionSettings & ", " & tsPollRate.Text)
        Cursor.Current = Cursors.Default
    End Sub

    Sub Load_Board_Info()
        Call Get_Board_Data()
        AboutToolStripMenuItem.DropDown.Items.Clear()
        AboutToolStripMenuItem.DropDownItems.Add(Board.Logo)
        AboutToolStripMenuItem.DropDownItems.Add(Board.Name)
        AboutToolStripMenuItem.DropDownItems.Add("Date Code: " & Board.Date_Code)
        AboutToolStripMenuItem.DropDownItems.Add("Serial #: " & Board.Serial_Number)
        AboutToolStripMenuItem.DropDownItems.Add("FW 1: " & Board.ADI_Firmware)
        AboutToolStripMenuItem.DropDownItems.Add("FW 2: " & Board.LPC_Firmware)
        AboutToolStripMenuItem.DropDownItems.Add("FW 3: " & Board.ETH_Firmware)
        AboutToolStripMenuItem.DropDownItems.Add(SoftwareVersion)
    End Sub

    ''' <summary>
    ''' Shared by the Disconnect menu and the error path. The error-limit message appears only when
    ''' Error_Count has reached ErrorLimit, and LoadMain then disables the form again.
    ''' </summary>
    Public Sub Close_Serial_Port()
        cboScanMode.Text = "CONFIG"
        If Is_Comm_Open() Then Close_Comm()
        tsConnectStatus.Text = "Disconnected"
        tmrMain.Stop()
        If Error_Count >= ErrorLimit Then
            MsgBox("Too many communication errors have occured. " & Chr(13) & "Please check communication cable and settings and try again.", MsgBoxStyle.Critical)
        End If
        LoadMain()

    End Sub

    Private Sub DisconnectToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisableCommToolStripMenuItem.Click
        Close_Serial_Port()
    End Sub

    Private Sub ConnectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectToolStripMenuItem.Click
        ' Connection is attempted only when Comm_Config(1) returns True. Otherwise the user is
        ' asked to configure the port first.
        If SLX_COMM.Comm_Config(1) Then
            SLX_COMM.Connect()
        Else
            MsgBox("Communication Configuration file is incorrect. Please Configre the port and then connect")
        End If
    End Sub

    Private Sub ConfigureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigureToolStripMenuItem.Click
        ' The main form stays disabled while the SLX_COMM dialog is open, until something
        ' re-enables it.
        Me.Enabled = False
        SLX_COMM.Show()
    End Sub

    Private Sub cboScanMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboScanMode.SelectedIndexChanged
        ScanModeStr = cboScanMode.Text
    End Sub

    Private Sub cboAnalogInDType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAnalogInDType.SelectedIndexChanged
        Analog_In_DType = cboAnalogInDType.SelectedIndex
    End Sub

    ''' <summary>
    ''' Validates the read count as a UInt16 and caps the total number of samples at 24,000.
    ''' </summary>
    Private Sub btnBufRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBufRead.Click

        Dim NumOfReads As UInt16 = 0

        If Verify_Data_Type(txtReadQty.Text, "UINT16") Then
            NumOfReads = CUShort(txtReadQty.Text)
            ' The product is taken as Integer so a large count cannot overflow UInt16. Example:
            ' with 12 channels and 3000 requested, 36000 > 24000, so the box is set to 24000 \ 12
            ' = 2000. The method then exits without reading, and the user must click again.
            If CInt(NumOfReads) * Scan.List_Qty > 24000 Then
                NumOfReads = 24000 \ Scan.List_Qty
                txtReadQty.Text = NumOfReads
                MsgBox("Maximum number of reads can only be 24,000. Scan List Qty * Read Qty <= 24,000. With the current scan list you can only read " & _
                       NumOfReads & " samples/Ch", MsgBoxStyle.Information)
                Exit Sub
            End If
            Call Button_Buffer_Read()
            Read_Display.Show()
            Read_Display.MenuStrip1.Visible = False
            Call Read_Display.Load_Buffer_Read(Scan.Chan_List, Scan.List_Qty, txtReadQty.Text)
        Else
            MsgBox("Invalid quantity entered. Please correct and try again.")
            ' Any invalid entry is replaced with the default quantity of 100.
            txtReadQty.Text = 100
        End If
    End Sub

    ''' <summary>
    ''' Reads one block of interleaved samples and splits it per channel. The caller guarantees that
    ''' quantity × List_Qty ≤ 24000, so Total_Reads fits in a UInt16.
    ''' </summary>
    Sub Button_Buffer_Read()
        Dim Point_Ctr As UInt16
        Dim Chan_Ctr As UInt16
        Dim Scan_Ctr As UInt16
        Dim Chan As UInt16
        Dim Total_Reads As UInt16 = (txtReadQty.Text * Scan.List_Qty)
        Dim Return_Buffer(Total_Reads - 1) As Int16

        Cursor.Current = Cursors.WaitCursor
        Read_Buffer(Total_Reads, Return_Buffer)

        Scan_Ctr = 0
        ' The buffer is ordered scan by scan, one sample per listed channel. Example: with
        ' List_Qty = 3 and 2 reads, the buffer is c0,c1,c2,c0,c1,c2. X takes 0 and 3, and Y maps
        ' each sample to its channel's Read_Buffer at Scan_Ctr 0 or 1.
        For X As UInt16 = 0 To Total_Reads - 1 Step Scan.List_Qty
            For Y As UInt16 = 0 To Scan.List_Qty - 1
                Analog_In(Scan.Chan_List(Y)).Read_Buffer(Scan_Ctr) = Return_Buffer(X + Y)
                Scan.Chan_List_Readings(Y, Scan_Ctr) = Return_Buffer(X + Y)
            Next
            Scan_Ctr += 1
        Next

        ' Gives the number of samples per channel, which is the same as the quantity entered.
        Point_Ctr = Total_Reads / Scan.List_Qty
        Clear_Analog_In_Reads()

        ' Calculate Min, Max & Avg, and display last read
        For Chan_Ctr = 0 To Scan.List_Qty - 1
            Chan = Scan.Chan_List(Chan_Ctr)
            Get_Max_Min_Ave(Point_Ctr, Analog_In(Chan).Read_Buffer, Chan)

            ' The label shows the buffer average, not the last sample. It is shown as a
            ' temperature, volts (raw average × Vresolution) or raw counts.
            If ckDisplayVolts.Checked = True Then
                If Analog_In(Chan).CJC_Enable = 1 Then
                    ' With CJC on, show a temperature: Start_Temp plus the average's voltage times
                    ' TC_Resolution.
                    lblAnalogRead(Chan).Text = Format((Analog_In(Chan).Start_Temp + (Analog_In(Chan).Read_Avg * Vresolution * Analog_In(Chan).TC_Resolution)), "#0.0 C")
                Else
                    lblAnalogRead(Chan).Text = Format(Analog_In(Chan).Read_Avg * Vresolution, "#0.000 V")
                End If
            Else
                lblAnalogRead(Chan).Text = Format(Analog_In(Chan).Read_Avg, "#0")
            End If
        Next Chan_Ctr
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Blanks all 12 analog reading labels, indexes 0 through 11.
    ''' </summary>
    Sub Clear_Analog_In_Reads()
        For s As Byte = 0 To 11
            lblAnalogRead(s).Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Mode 0 means the alarm is off: a black alarm label and a blue reading. For an active alarm,
    ''' Status 0 gives blue and 1 gives purple. Status2 is tested last, so a value of 1 there makes
    ''' the reading red whatever Status is.
    ''' </summary>
    Sub Update_Alarm_Status()
        Call Read_Alarm_Status()
        For s As Byte = 0 To 11
            If Alarm.Mode(s) >= 1 Then
                lblAlarm(s).ForeColor = Color.Green
                If Alarm.Status(s) = 0 Then lblAnalogRead(s).ForeColor = Color.Blue
                If Alarm.Status(s) = 1 Then lblAnalogRead(s).ForeColor = Color.Purple
                If Alarm.Status2(s) = 1 Then lblAnalogRead(s).ForeColor = Color.Red
            Else
                lblAlarm(s).ForeColor = Color.Black
                lblAnalogRead(s).ForeColor = Color.Blue
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists the channels whose alarm mode is 2. SelectedIndex is reset to 0 on each add, so the
    ''' first such channel ends up selected.
    ''' </summary>
    Sub Load_Latched_Alarms()
        Call Read_Alarm_Settings()
        cboAlarmLatched.Items.Clear()

        For s As Byte = 0 To 11
            If Alarm.Mode(s) = 2 Then
                cboAlarmLatched.Items.Add(s)
                cboAlarmLatched.SelectedIndex = 0
            End If
        Next s

        ' Reset is enabled only when at least one channel is listed, so the click handler runs
        ' only with a selection available.
        If cboAlarmLatched.Items.Count > 0 Then

            btnResetAlarm.Enabled = True
        Else
            btnResetAlarm.Enabled = False
        End If

    End Sub

    Private Sub btnResetAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetAlarm.Click
        Clear_Latched_Alarm(cboAlarmLatched.SelectedItem)
        ' The colours are refreshed at once so the cleared channel's reading loses its alarm
        ' colour.
        Update_Alarm_Status()
    End Sub

    ''' <summary>
    ''' Reads all channels once per poll and shows each one as a temperature, volts or a raw value.
    ''' </summary>
    Sub Update_Analog_Inputs()

        Dim GraphData(12) As Short

        Get_Analog_Channels_Read()

        If ckDisplayVolts.Checked = True Then
            For s As Int16 = 0 To 11
                If Analog_In(s).CJC_Enable = 1 Then
                    ' With CJC enabled, the temperature is Start_Temp plus the channel voltage
                    ' times TC_Resolution.
                    lblAnalogRead(s).Text = Format(Analog_In(s).Start_Temp + (Analog_In(s).Voltage * Analog_In(s).TC_Resolution), "#0.0 C")
                    GraphData(s) = CShort(Analog_In(s).Start_Temp + (Analog_In(s).Voltage * Analog_In(s).TC_Resolution))
                Else
                    lblAnalogRead(s).Text = Format(Analog_In(s).Voltage, "#0.000 V")
                    GraphData(s) = Analog_In(s).Voltage
                End If
            Next
        Else
            For s As Int16 = 0 To 11
                ' Analog_In_DType follows the cboAnalogInDType index: 0 is the current reading,
                ' then the min, max and average fields. Any other value leaves the label as it
                ' was.
                If Analog_In_DType = 0 Then
                    lblAnalogRead(s).Text = CStr(Analog_In(s).Reading)
                    GraphData(s) = Analog_In(s).Reading
                ElseIf Analog_In_DType = 1 Then  'show min
                    lblAnalogRead(s).Text = CStr(Analog_In(s).Read_Min_B)
                    GraphData(s) = Analog_In(s).Read_Min_B
                ElseIf Analog_In_DType = 2 Then  'show max
                    lblAnalogRead(s).Text = CStr(Analog_In(s).Read_Max_B)
                    GraphData(s) = Analog_In(s).Read_Max_B
                ElseIf Analog_In_DType = 3 Then  'show average
                    lblAnalogRead(s).Text = CStr(Analog_In(s).Read_Avg_B)
                    GraphData(s) = Analog_In(s).Read_Avg_B
                End If
            Next
        End If

        ' When continuous display is checked, the read window is opened if needed, and then every
        ' poll adds a row to it.
        If ckDisplayData.Checked = True Then

            If Read_Display.Visible = False Then
                Read_Display.Show()
            End If
            Read_Display.Log_Continuous_Chans()
        End If
    End Sub

    ''' <summary>
    ''' The timer interval is recalculated first. Then the scan mode becomes BUFFER while looping
    ''' and CONFIG otherwise. ScanModeStr is set directly, so it does not rely on the combo's change
    ''' event.
    ''' </summary>
    Sub ckLoopRead_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckLoopRead.CheckedChanged
        Call Set_Main_Timer_Int()
        If ckLoopRead.Checked = True Then
            cboScanMode.Text = "BUFFER"
            ScanModeStr = cboScanMode.Text
        Else
            cboScanMode.Text = "CONFIG"
            ScanModeStr = cboScanMode.Text
        End If
    End Sub

    ''' <summary>
    ''' A hidden graph window is shown when checked and closed when unchecked. The timer interval is
    ''' then recalculated for the new state.
    ''' </summary>
    Private Sub ckGraph_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckGraph.CheckedChanged
        If ckGraph.Checked = True Then
            If Graph.Visible = False Then Graph.Show()
        Else
            Graph.Close()
        End If
        Call Set_Main_Timer_Int()
    End Sub

End Class
