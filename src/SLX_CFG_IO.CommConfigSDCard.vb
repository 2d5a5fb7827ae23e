' Moves communication, configuration, serial-number and SD-card logging settings between this
' form's controls and the device, through Comm_FieldTalk and the Digital_IO, Analog_IO,
' Config_Load and SDCard helpers. Load_Comm_Settings fills the serial, Ethernet, sample-mode and
' serial/date controls, and the Save buttons write the same values back as register blocks.
' Configuration text passes through rtbConfigFile: it is filled from Config_Load or a file, then
' saved to a file or fed line by line to Config_Load. SD logging state lives in SDCard fields
' shared by the load routines, the Start/Stop button and tmrSD. The timer polls log status or card
' presence depending on SDLogStarted, and it is stopped when TabPage5 is left.
Imports System.Threading
Imports System.Threading.Thread
Imports System.IO
Partial Public Class SLX_CFG_IO
    Inherits System.Windows.Forms.Form

    Private Sub Load_Comm_Settings()

        ' Reads 13 registers from 33400 into the shared ReadData buffer. ReadData(1) to (4) line
        ' up with the four registers New_Serial_Settings writes from 33401, and ReadData(5) to
        ' (12) with the eight New_ETH_Address writes from 33405. ReadData(0) is not used here.
        Comm_FieldTalk.ReadRegisters(33400, Comm_FieldTalk.ReadData, 13)
        ' The stored baud value is one-based and the combo index zero-based: a stored 3 selects
        ' index 2, and New_Serial_Settings adds the 1 back. A value outside the combo's item range
        ' makes the SelectedIndex setter throw.
        cboBaudRate.SelectedIndex = (Comm_FieldTalk.ReadData(1) - 1)
        cboParity.SelectedIndex = Comm_FieldTalk.ReadData(2)
        cboRS4852Wire.SelectedIndex = Comm_FieldTalk.ReadData(3)
        cboRS485TermEnable.SelectedIndex = Comm_FieldTalk.ReadData(4)
        ' Octets are read highest first, ReadData(5) into txtIP_3 down to ReadData(8) into
        ' txtIP_0, in the same order New_ETH_Address writes them back.
        txtIP_3.Text = Comm_FieldTalk.ReadData(5)
        txtIP_2.Text = Comm_FieldTalk.ReadData(6)
        txtIP_1.Text = Comm_FieldTalk.ReadData(7)
        txtIP_0.Text = Comm_FieldTalk.ReadData(8)
        txtSM_3.Text = Comm_FieldTalk.ReadData(9)
        txtSM_2.Text = Comm_FieldTalk.ReadData(10)
        txtSM_1.Text = Comm_FieldTalk.ReadData(11)
        txtSM_0.Text = Comm_FieldTalk.ReadData(12)

        ' ReadSampleMode reuses ReadData and overwrites element 0, so it must run after the values
        ' above have been copied out.
        ReadSampleMode()

        SetSerialDateCode()

    End Sub

    'New communication setttings
    Private Sub btnSaveSerial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSerial.Click
        New_Serial_Settings()
        MsgBox("Changes made to the Communication Settings do not take effect until the next power cycle.", MsgBoxStyle.Information)
    End Sub
    Private Sub btnSaveETH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveETH.Click
        New_ETH_Address()
        MsgBox("Changes made to the Communication Settings do not take effect until the next power cycle.", MsgBoxStyle.Information)
    End Sub

    Private Sub New_Serial_Settings()

        Dim Data(5) As Int16

        'Write baudrate, parity, 2/4wire config and termination on or off
        Data(0) = CShort(cboBaudRate.SelectedIndex + 1)
        Data(1) = CShort(cboParity.SelectedIndex)
        Data(2) = CShort(cboRS4852Wire.SelectedIndex)
        Data(3) = CShort(cboRS485TermEnable.SelectedIndex)
        ' The count of 4 limits the write to Data(0) to Data(3), one register each from 33401 to
        ' 33404.
        Comm_FieldTalk.WriteMultipleRegisters(33401, Data, 4)

    End Sub


    Private Sub New_ETH_Address()

        Dim Data(8) As Int16
        ' Each text is implicitly converted to Int16, so an empty or non-numeric box, or a number
        ' above 32767, throws before any register is written. No 0 to 255 range is checked.
        Data(0) = txtIP_3.Text
        Data(1) = txtIP_2.Text
        Data(2) = txtIP_1.Text
        Data(3) = txtIP_0.Text
        Data(4) = txtSM_3.Text
        Data(5) = txtSM_2.Text
        Data(6) = txtSM_1.Text
        Data(7) = txtSM_0.Text

        ' Writes eight registers from 33405: the four address octets, then the four subnet-mask
        ' octets.
        Comm_FieldTalk.WriteMultipleRegisters(33405, Data, 8)

    End Sub

    Private Sub btnDigitalResetDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDigitalResetDefault.Click
        ' Both digital reset buttons call Reset_Digital and differ only in the argument: 255 here
        ' and 0 for btnDigitalReset.
        Digital_IO.Reset_Digital(255)
    End Sub

    Private Sub btnDigitalReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDigitalReset.Click
        Digital_IO.Reset_Digital(0)
    End Sub

    'Analog ports reset to default
    Private Sub btnAnalogReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalogReset.Click
        Analog_IO.Reset_Analog(0)
    End Sub
    'Analog ports reset to factory
    Private Sub btnAnalogResetDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalogResetDefault.Click
        Analog_IO.Reset_Analog(255)
    End Sub

    Private Sub btnSaveConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveConfig.Click
        SaveConfigToFile()
    End Sub
    Private Sub btnViewConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewConfig.Click

        Cursor.Current = Cursors.WaitCursor

        ' GroupBox16's controls take no input while View_Configuration runs. The wait cursor is
        ' restored afterwards.
        GroupBox16.Enabled = False

        View_Configuration()

        GroupBox16.Enabled = True
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub View_Configuration()

        ' Appends the seven sections in a fixed order. Load_Config later passes each line to
        ' Decipher_Config_String with its line index, so this order is what that method receives.
        rtbConfigFile.Clear()
        rtbConfigFile.Text = rtbConfigFile.Text & Config_Load.Get_Config("AINWT")
        rtbConfigFile.Text = rtbConfigFile.Text & Config_Load.Get_Config("CJC")
        rtbConfigFile.Text = rtbConfigFile.Text & Config_Load.Get_Config("ALARM")
        rtbConfigFile.Text = rtbConfigFile.Text & Config_Load.Get_Config("AINBRST")
        rtbConfigFile.Text = rtbConfigFile.Text & Config_Load.Get_Config("AOUT")
        rtbConfigFile.Text = rtbConfigFile.Text & Config_Load.Get_Config("DIO")
        rtbConfigFile.Text = rtbConfigFile.Text & Config_Load.Get_Config("DIOSFR")

    End Sub


    Private Sub SaveConfigToFile()

        Dim Line As Integer

        Dim F As String
        Dim LogDIrectory As String

        LogDIrectory = Application.StartupPath


        Dim newFile As New SaveFileDialog
        newFile.Filter = "txt(*.txt)|*.txt"   ' filter
        newFile.ShowDialog()  ' show

        F = newFile.FileName

        ' Cancelling the dialog leaves no file name, so the method returns before any file is
        ' created.
        If F = vbNullString Then Exit Sub

        Dim FILE_NAME As String = F
        ' The second argument False replaces an existing file, so Load_Config finds only its lines.
        Dim objWriter As New System.IO.StreamWriter(FILE_NAME, False)

        ' Stops one short of Lines.Length because text loaded by OpenConfigFile ends with CrLf,
        ' which leaves an empty last entry. For example, three lines give Lines.Length 4, so Line
        ' runs 0 to 2 and no trailing blank line is written.
        For Line = 0 To rtbConfigFile.Lines.Length - 2

            objWriter.WriteLine(rtbConfigFile.Lines(Line))

        Next


        ' Close flushes the buffered writer and releases the file.
        objWriter.Close()


    End Sub


    Private Sub btnOpenConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenConfig.Click
        OpenConfigFile()
    End Sub

    Private Sub OpenConfigFile()

        Dim LINEIN As String

        Dim datafile As New OpenFileDialog
        datafile.Filter = "txt(*.txt)|*.txt"   ' filter

        datafile.ShowDialog()  ' show
        Dim filepath As String = datafile.FileName  ' get the file name

        ' The box is cleared before the file-name check, so cancelling the dialog leaves it empty.
        rtbConfigFile.Clear()


        If filepath <> vbNullString Then

            Dim fs As StreamReader
            fs = File.OpenText(filepath)

            rtbConfigFile.Clear()

            ' Peek returns -1 at the end of the stream. Each line is appended with CrLf, so Lines
            ' gains an empty last entry, which SaveConfigToFile and Load_Config skip.
            Do While fs.Peek <> -1

                LINEIN = fs.ReadLine
                rtbConfigFile.Text = rtbConfigFile.Text & LINEIN & ControlChars.CrLf

            Loop

            fs.Close()

        End If

    End Sub

    Private Sub btnLoadConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadConfig.Click
        Load_Config()
    End Sub

    Private Sub Load_Config()

        Dim Line_in As String
        Dim i As Int16

        ' Only text with 1 to 59 entries in Lines is processed. Text with 60 or more entries is
        ' ignored without a message.
        If rtbConfigFile.Lines.Length > 0 And rtbConfigFile.Lines.Length < 60 Then

            ' Runs to Lines.Length - 2 to skip the empty entry after the final CrLf; for example,
            ' 59 entries give i from 0 to 57. Each line is passed with its index.
            For i = 0 To CShort(rtbConfigFile.Lines.Length - 2)

                Line_in = rtbConfigFile.Lines(i)
                Call Config_Load.Decipher_Config_String(Line_in, i)

            Next

        End If


    End Sub

    'Sample Mode change
    Private Sub btnSampleModeSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSampleModeSet.Click
        ' The combo index is written unchanged to register 4944, which ReadSampleMode reads, so
        ' the item order in cboSampleMode fixes which value each choice writes.
        Comm_FieldTalk.WriteSingleRegister(4944, cboSampleMode.SelectedIndex)
    End Sub

    Private Sub ReadSampleMode()

        ' Reads one register into ReadData(0) and uses it directly as the combo index.
        Comm_FieldTalk.ReadRegisters(4944, Comm_FieldTalk.ReadData, 1)
        cboSampleMode.SelectedIndex = Comm_FieldTalk.ReadData(0)

    End Sub

    Private Sub SetSerialDateCode()
        'Readout serial_number and date_code
        nudSerial1.Value = Mid$(Digital_IO.Board.Serial_Number, 1, 7)
        ' Takes characters 1 to 7 and 9 to 10, skipping position 8, where btnWriteSerialNo puts
        ' the dash. For "0001234-05", nudSerial1 gets 1234 and nudSerial2 gets 5 through implicit
        ' string-to-Decimal conversion.
        nudSerial2.Value = Mid$(Digital_IO.Board.Serial_Number, 9, 2)
        ' The first four characters of Date_Code become the numeric value; for example, "0812"
        ' gives 812.
        nudDateCode.Value = Mid$(Digital_IO.Board.Date_Code, 1, 4)
    End Sub

    Private Sub btnWriteSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteSerialNo.Click

        Dim Value As String
        Dim Size As Integer
        Dim Counter As Integer

        Value = CStr(nudSerial1.Value)
        Size = Len(Value)

        ' Left-pads with zeros to seven digits. A longer value is kept as it is.
        If Size < 7 Then
            For Counter = 1 To 7 - Size
                Value = "0" + Value
            Next
        End If

        Dim Value2 As String

        Value2 = CStr(nudSerial2.Value)
        Size = Len(Value2)

        If Size < 2 Then
            For Counter = 1 To 2 - Size
                Value2 = "0" + Value2
            Next
        End If

        ' Joins the two parts as NNNNNNN-NN; for example, 1234 and 5 give "0001234-05", the layout
        ' SetSerialDateCode splits.
        Value = (Value & "-" + Value2)

        Digital_IO.WriteSerialNumber(Value)

    End Sub

    Private Sub btnSaveSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSerialNo.Click
        ' Writes the character code of D, 68, to register 33390. The serial number and date code
        ' themselves are written by their own buttons.
        Comm_FieldTalk.WriteSingleRegister(33390, Asc("D"))
    End Sub

    Private Sub btnWriteDateCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteDateCode.Click

        Dim Value As String
        Dim Size As Integer
        Dim Counter As Integer

        Value = CStr(nudDateCode.Value)
        Size = Len(Value)

        ' Pads to four digits, so 812 becomes "0812", matching the four characters
        ' SetSerialDateCode reads back.
        If Size < 4 Then
            For Counter = 1 To 4 - Size
                Value = "0" + Value
            Next
        End If

        Digital_IO.WriteDateCode(Value)

    End Sub

    'Sd Instant Monitoring
    Private Sub Load_SDCard_Settings()

        'Read SD Status and Parameters
        SDCard.ReadSDCardDetails()

        'If SD Card installed and valid
        If SDCard.SDCardFunction = True Then

            ' Addresses and interval/count are loaded first because GetSDInterval and
            ' RefreshFileSize compute from SDAddrQty, SDInterval and SDSampleQty.
            LoadSDAddresses()
            LoadSDIntervalCount()
            LoadSDLogStatus()

            ' In this method the timer is started only when SDCardFunction is set. Without it,
            ' card insertion is not polled.
            tmrSD.Start()

            GetSDInterval()
            RefreshFileSize()

        Else

            ' Without a working card function, the SD controls are disabled and the labels show
            ' OUT and None.
            SDMemoryIN(False)

        End If

    End Sub

    Private Sub GetSDInterval()
        ' SDTime = (SDInterval + 5) / 1000 * SDSampleQty; for example, interval 95 with 100
        ' samples gives 0.1 * 100 = 10.0. SDstartLog counts this down against DateAndTime.Timer,
        ' which returns seconds.
        SDCard.SDTime = CSng(((SDCard.SDInterval + 5) / 1000) * SDCard.SDSampleQty)
        lblSDTime.Text = Format(SDCard.SDTime, "#0.0")
    End Sub


    Private Sub LoadSDAddresses()

        'Read Addresses
        SDCard.ReadSDAddresses()

        'Put in array
        nudSDAddr0.Value = SDCard.SDStartAddr(0)
        ' Setting a NumericUpDown Value outside its Minimum to Maximum range throws, so each
        ' device value must fit its control's range.
        nudSDAddrQty0.Value = SDCard.SDAddrQty(0)

        nudSDAddr1.Value = SDCard.SDStartAddr(1)
        nudSDAddrQty1.Value = SDCard.SDAddrQty(1)

        nudSDAddr2.Value = SDCard.SDStartAddr(2)
        nudSDAddrQty2.Value = SDCard.SDAddrQty(2)

        nudSDAddr3.Value = SDCard.SDStartAddr(3)
        nudSDAddrQty3.Value = SDCard.SDAddrQty(3)

    End Sub

    Private Sub LoadSDIntervalCount()

        'Read interval; count; filename
        SDCard.ReadSDIntervalCount()
        SDCard.ReadSDFileName()

        'Put in array
        nudSDInterval.Value = SDCard.SDInterval
        nudSDSampleQty.Value = SDCard.SDSampleQty
        txtSDFile.Text = SDCard.SDFileName

    End Sub

    Private Sub LoadSDLogStatus()

        'Read logging status
        SDCard.ReadSDLogStatus()
        ' Card details are read again so that SDCardPresent is current before SDMemoryIN runs.
        ' Only the button reflects SDLogEnabled here; SDLogStarted is left unchanged.
        SDCard.ReadSDCardDetails()

        If SDCard.SDCardPresent = True Then
            SDMemoryIN(True)
        Else
            SDMemoryIN(False)
        End If

        'Assign logging status to button
        If SDCard.SDLogEnabled = True Then
            btnSDStartLog.Text = "Stop Log"
            btnSDStartLog.BackColor = Color.Red
        Else
            btnSDStartLog.Text = "Start Log"
            btnSDStartLog.BackColor = Color.Lime
        End If

    End Sub

    'SD card interval and count; FileSize value is calculated
    Private Sub btnSDInterval_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSDInterval.Click
        'Write interval and count and refresh FileSize UI
        SDCard.SDInterval = CLng(nudSDInterval.Value)
        ' The fields are set before WriteSDInterval_Count, then GetSDInterval and RefreshFileSize
        ' recompute from the new values.
        SDCard.SDSampleQty = CLng(nudSDSampleQty.Value)
        SDCard.WriteSDInterval_Count()
        GetSDInterval()
        RefreshFileSize()
    End Sub

    Private Sub RefreshFileSize()
        Dim i As Integer    'Loop thru SD Address
        Dim FileLen As Double    'Total File Size


        'Calculates File Size in KB
        For i = 0 To 3
            ' Sums samples times register count over the four address blocks. With 100 samples and
            ' quantities 10, 0, 0, 0, the total is 1000.
            FileLen += (SDCard.SDSampleQty * (SDCard.SDAddrQty(i)))
        Next

        ' Multiplies by 5.3, divides by 1000 and rounds up: 1000 becomes 5300 / 1000 = 5.3, shown
        ' as 6 KB.
        FileLen = CDbl(Math.Ceiling((FileLen * 5.3) / 1000))

        'Update label FileSize
        If FileLen < SDCard.SDCardFree Then
            ' Start Log is enabled only when the size is strictly below SDCardFree. A size equal
            ' to the free space disables it, as a larger one does.
            lblFileSize.Text = CStr(FileLen) & " KB"
            lblFileSize.ForeColor = Color.FromKnownColor(KnownColor.ActiveCaption)
            btnSDStartLog.Enabled = True
        Else
            lblFileSize.Text = CStr(FileLen) & " KB"
            lblFileSize.ForeColor = Color.Red
            btnSDStartLog.Enabled = False
        End If

    End Sub

    Private Sub btnSDWriteAddr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSDWriteAddr.Click
        'Write Addresses and Refresh File Size
        SDCard.SDStartAddr(0) = nudSDAddr0.Value
        SDCard.SDAddrQty(0) = nudSDAddrQty0.Value

        SDCard.SDStartAddr(1) = nudSDAddr1.Value
        SDCard.SDAddrQty(1) = nudSDAddrQty1.Value

        SDCard.SDStartAddr(2) = nudSDAddr2.Value
        SDCard.SDAddrQty(2) = nudSDAddrQty2.Value

        SDCard.SDStartAddr(3) = nudSDAddr3.Value
        SDCard.SDAddrQty(3) = nudSDAddrQty3.Value

        ' The addresses are written only after all four pairs are copied. The size is then
        ' recomputed, since it depends on SDAddrQty.
        SDCard.WriteSDAddresses()
        RefreshFileSize()

    End Sub

    Private Sub txtSDFile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSDFile.KeyPress
        'Accepts file name no longer than 7 alphanumeric
        If Len(txtSDFile.Text) > 6 Then
            ' Once the box holds seven characters, every key except Backspace is suppressed and a
            ' message is shown. Only the length is checked, not which characters are typed.
            If Not Asc(e.KeyChar) = Keys.Back Then
                e.Handled = True
                MsgBox("File Name can only be 7 characters long.", vbInformation)
            End If
        End If
    End Sub

    Private Sub btnFileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileName.Click
        'Write File Name to Register
        SDCard.WriteSDFileName(txtSDFile.Text)
    End Sub

    Private Sub btnSDStartLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSDStartLog.Click
        SDstartLog()
    End Sub

    ''' <summary>
    ''' Chooses start or stop from the button text, so the "Start Log" and "Stop Log" literals here,
    ''' in LoadSDLogStatus and in tmrSD_Tick must stay identical.
    ''' </summary>
    Private Sub SDstartLog()

        'If button is EQUAL to Start Log 
        If btnSDStartLog.Text = "Start Log" Then
            'Write to enable logging
            SDCard.WriteSDStartLog(1)
            'Set flag start log
            SDCard.SDLogStarted = True

            'Set button Text.Color
            btnSDStartLog.Text = "Stop Log"
            btnSDStartLog.BackColor = Color.Red

            'To show time progress
            TmrSDBusy = True

            'If Enabled
            If GroupBox17.Enabled = True Then
                'Disable Interval and Addresses
                GroupBox17.Enabled = False
            End If

            If GroupBox18.Enabled = True Then
                'Disable Filename
                GroupBox18.Enabled = False
            End If

            ' The countdown starts from SDTime as last computed by GetSDInterval. tmrSD_Tick
            ' subtracts the seconds elapsed since SDTimeStart.
            SDCard.SDTimeLeft = SDCard.SDTime
            SDCard.SDTimeStart = CSng(DateAndTime.Timer)

        Else
            'button is EQUAL to Stop Log 
            'Reset flag start log
            SDCard.SDLogStarted = False

            'Write to disable logging
            SDCard.WriteSDStartLog(0)

            'To show time progress
            lblSDTime.Text = Format(SDCard.SDTime, "#0.0")


            'Set button Text.Color
            btnSDStartLog.Text = "Start Log"
            btnSDStartLog.BackColor = Color.Lime

            'Set flag start log
            TmrSDBusy = False


            'If Disabled
            If GroupBox17.Enabled = False Then
                'Enable Interval and Addresses
                GroupBox17.Enabled = True
            End If

            If GroupBox18.Enabled = False Then
                'Enable Filename
                GroupBox18.Enabled = True
            End If
        End If

    End Sub

    Private Sub tmrSD_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSD.Tick
        'Refresh Timer

        Dim DispTime As Single

        ' While SDLogStarted is set, each tick polls the log status. Otherwise it polls card
        ' presence.
        If SDCard.SDLogStarted = True Then

            SDCard.ReadSDLogStatus()

            'Log completed
            If SDCard.SDLogEnabled = False Then
                ' When the device reports logging off, the label shows SDTimeLeft, which
                ' SDstartLog set to the full SDTime and nothing decrements.
                lblSDTime.Text = Format(SDCard.SDTimeLeft, "#0.0")

                SDCard.SDLogStarted = False
                btnSDStartLog.Text = "Start Log"
                btnSDStartLog.BackColor = Color.Lime

            Else

                'refresh remaning time
                DispTime = CSng(SDCard.SDTimeLeft - (DateAndTime.Timer - SDCard.SDTimeStart))
                If DispTime < 0 Then DispTime = 0
                lblSDTime.Text = Format(DispTime, "#0.0")
            End If


        Else

            'Read SD Status and Parameters
            SDCard.ReadSDCardDetails()

            ' SDMemoryIN runs on every idle tick, so RefreshFileSize and the card labels are
            ' redone at each interval.
            If SDCard.SDCardPresent = True Then
                SDMemoryIN(True)
            Else
                SDMemoryIN(False)
            End If

        End If

    End Sub

    ''' <summary>
    ''' True enables groups 17 and 18 and shows the card size and free space. False disables both
    ''' groups and Start Log and shows OUT and None.
    ''' </summary>
    Private Sub SDMemoryIN(ByVal Value As Boolean)

        If Value = True Then
            'Form change if SD inserted
            If GroupBox17.Enabled = False Then
                GroupBox17.Enabled = True
            End If

            If GroupBox18.Enabled = False Then
                GroupBox18.Enabled = True
            End If

            ' While a card is in, the file size check decides Start Log and the size label.
            RefreshFileSize()


            lblSDCardIn.Text = "SD Memory is IN"
            lblSDCardIn.ForeColor = Color.Green
            lblSDCardSize.Text = CStr(SDCard.SDCardSize) & " KB"
            lblSDCardFree.Text = CStr(SDCard.SDCardFree) & " KB"

        Else

            'Form change if SD removed 
            If GroupBox17.Enabled = True Then
                GroupBox17.Enabled = False
            End If
            If GroupBox18.Enabled = True Then
                GroupBox18.Enabled = False
            End If

            If btnSDStartLog.Enabled = True Then
                btnSDStartLog.Enabled = False
            End If

            lblSDCardIn.Text = "SD Memory is OUT"
            lblSDCardIn.ForeColor = Color.Red
            lblSDCardSize.Text = "None"
            lblSDCardFree.Text = "None"

        End If

    End Sub

    ''' <summary>
    ''' Once the timer stops, neither log progress nor card presence is polled while another tab is
    ''' shown.
    ''' </summary>
    Private Sub TabPage5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage5.Leave
        'Stop sd timer thread if tab deselected
        tmrSD.Stop()
    End Sub

    ''' <summary>
    ''' The restart depends on SDCardFunction as last read, so if it was false at load, the timer
    ''' stays off.
    ''' </summary>
    Private Sub TabPage5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage5.Enter
        'Start sd timer again when the tab is shown, as the form's load does
        If SDCard.SDCardFunction = True Then tmrSD.Start()
    End Sub

End Class
