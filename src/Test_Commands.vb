' Runs spreadsheet-scripted board tests through Excel interop and the instrument wrappers, and
' calibrates analog channels. Initialize_Test_Equipment lists the instruments it finds in the Main
' menu. Search_Test_File fills the test-file menu from the configured directory. Select_Test_File
' takes a serial number, copies the chosen workbook to the result directory and feeds each row of
' its Test sheet to Execute_Test_Command, which shows the step and writes back a reading and a
' verdict. Module-level Read and Result carry each step's outcome from Execute_Test_Command back
' to that loop. The calibration routines drive instrument outputs, sample the board and store
' slope, intercept, offset and gain settings.
Option Explicit On

Imports Microsoft.Office.Interop.Excel

Module Test_Commands
#Region "Declarations"
    ''' <summary>
    ''' Excel session of the running test; Select_Test_File opens it and at the end releases Test_xl
    ''' and Test_wb, leaving Excel open and visible to the operator.
    ''' </summary>
    Public Test_xl As Microsoft.Office.Interop.Excel.Application
    Public Test_wb As Workbook
    Public Test_sheet, Log_Sheet, Continuous_Sheet As Worksheet
    ''' <summary>
    ''' Sheet cursors. Test_rw is the Test sheet row of the step being run and starts at 2. The Log
    ''' and Cont cursors are seeded per test type in Select_Test_File.
    ''' </summary>
    Public Test_rw, Log_rw, Log_col, Cont_rw, Cont_Col As UShort
    Public Test_Type, TestDirectory, ResultDirectory, FirmwareDirectory As String
    Public SerialNumber, DateCode As String
    Public Programming_Done As Boolean = False
    ''' <summary>
    ''' Checked by the step loop before each row. Once True, the remaining rows are skipped and the
    ''' sheet is stamped as aborted. Select_Test_File resets it to False before the first step.
    ''' </summary>
    Public Abort_Test As Boolean
    Private Result As String
    ''' <summary>
    ''' Holds 101 entries, cleared at the start of every step. Element 0 carries the reading that is
    ''' shown on TestForm.
    ''' </summary>
    Private Read(100) As String
#End Region

#Region "Public - Global Data"
    ''' <summary>
    ''' Rebuilds the Connect menu from scratch on each call, so repeated calls do not duplicate
    ''' entries. The card scan runs only when the 34980A mainframe was found.
    ''' </summary>
    Public Sub Initialize_Test_Equipment()

        Dim slot, dev As Short
        Dim found As Boolean

        Cursor.Current = Cursors.WaitCursor
        Main.ConnectTEToolStripMenuItem.DropDown.Items.Clear()

        found = INIT_E3649A_PS()
        If found Then Main.ConnectTEToolStripMenuItem.DropDown.Items.Add("Agilent Power Supply " & Agilent_E3649A.Aglnt_PS)

        found = INIT_AG34980A()   'Setup the Agilent 34980A
        If found Then
            Main.ConnectTEToolStripMenuItem.DropDown.Items.Add("Agilent DAC " & AG34980A_Name)
            DETECT_34980A_CARDS()

            ' A card is listed when a detection array holds slot*1000, e.g. 3000 for slot 3. Every
            ' index 0–7 is checked for every slot 1–8, so each matching index adds its own menu
            ' line.
            For slot = 1 To 8
                For dev = 0 To 7
                    found = MUX34922A(dev) = slot * 1000
                    If found Then Main.ConnectTEToolStripMenuItem.DropDown.Items.Add("MUX 34922A Card in Slot " & slot)
                    found = RLY34937A(dev) = slot * 1000
                    If found Then Main.ConnectTEToolStripMenuItem.DropDown.Items.Add("RLY 34937A Card in Slot " & slot)
                    found = DIO34950A(dev) = slot * 1000
                    If found Then Main.ConnectTEToolStripMenuItem.DropDown.Items.Add("DIO 34950A Card in Slot " & slot)
                    found = DAC34951A(dev) = slot * 1000
                    If found Then Main.ConnectTEToolStripMenuItem.DropDown.Items.Add("DAC 34951A Card in Slot " & slot)
                Next
            Next
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads the three directory settings, then lists the sorted .xls names of the test directory
    ''' as menu items for Select_Test_File to receive.
    ''' </summary>
    Public Sub Search_Test_File()
        Dim TestFile() As String
        Dim i As Short
        Dim NoError As Boolean = True

        TestDirectory = ReadTestXML("TestDir")
        ' All three settings are checked before exiting, so the operator sees every missing one in
        ' a single pass.
        If TestDirectory = Nothing Then
            MsgBox("No Test Directory specified. Please specify and try again")
            NoError = False
        End If
        ResultDirectory = ReadTestXML("ResultDir")
        If ResultDirectory = Nothing Then
            MsgBox("No Result Directory specified. Please specify and try again")
            NoError = False
        End If
        FirmwareDirectory = ReadTestXML("FirmwareDir")
        If FirmwareDirectory = Nothing Then
            MsgBox("No Firmware Directory specified. Please specify and try again")
            NoError = False
        End If
        If Not (NoError) Then Exit Sub

        ' GetFiles returns full paths that begin with TestDirectory; sorting them puts the menu in
        ' alphabetical order.
        TestFile = IO.Directory.GetFiles(TestDirectory, "*.xls")
        System.Array.Sort(TestFile)

        With Main
            .OpenTestFileToolStripMenuItem.Enabled = True
            .OpenTestFileToolStripMenuItem.DropDownItems.Clear()
            For i = 0 To TestFile.Length - 1
                ' Strips the directory prefix by its length: with TestDirectory "C:\T\" (5
                ' characters), "C:\T\DAC_A.xls" becomes "DAC_A.xls". Select_Test_File rebuilds
                ' paths by plain concatenation, so the directory setting is expected to end with a
                ' separator.
                TestFile(i) = Mid(TestFile(i), Len(TestDirectory) + 1, Len(TestFile(i)) - Len(TestDirectory))
                .OpenTestFileToolStripMenuItem.DropDownItems.Add(TestFile(i))
            Next i
        End With


    End Sub

    ''' <summary>
    ''' Asks for and confirms a serial number, then copies the workbook into the result directory
    ''' under that number. It runs each row of the Test sheet until an END command or an abort,
    ''' saving after every step. Finally it stamps summary lines below the END row.
    ''' </summary>
    Public Sub Select_Test_File(ByVal Test_File As String)
        Dim SerialNo, Command, Arg1, Arg2, Arg3, Arg4, Arg5, Comment As String
        Dim Test_Dir As String
        Dim chr, i As Integer
        Dim DateString, TimeString As String
        Dim TempStr, Serial_Number_Error As String

        Test_Dir = ReadTestXML("TestDir")
        If Test_Dir = Nothing Then
            MsgBox("No Test Directory Found. Please specify and try again")
            Exit Sub
        End If

        TestForm.lblTestName.Text = Test_File
        ' Repeats until a serial number is confirmed or the operator leaves; Continue Do returns
        ' to the InputBox.
        Do
            SerialNo = InputBox("Test Selected is " & Test_File & vbCr & "Enter the 9 Digit Serial Number of the Board" _
                        & vbCr & "i.e. '0012345-01'")
            '           Check the length and format of the input for a valid serial #

            Serial_Number_Error = Nothing
            ' Length must be exactly 10. Position 8 is skipped so it can hold the separator, as in
            ' '0012345-01'.
            If Len(SerialNo) = 10 Then
                For i = 1 To 10
                    chr = Asc(Mid(SerialNo, i, 1))
                    If i <> 8 Then
                        ' Accepts the digits, codes 48 through 57. When a character fails,
                        ' the error is still shown in the confirmation prompt below rather than
                        ' forcing a retry.
                        If (chr < 48) Or (chr > 57) Then
                            MessageDisplay.MsgError = True
                            Serial_Number_Error = "Invalid Serial Number. Serial Number must be AAABBBC-DD, ABCD must be numbers."
                            Exit For
                        End If
                    End If
                Next
            Else
                MessageDisplay.MsgError = True
                Serial_Number_Error = "Is an invalid Serial Number. Serial Number must be AAABBBC-DD, ABCD must be numbers." _
                        & vbCrLf & "Do you want to enter the Serial Number again or Cancel the test?"

                With MessageDisplay
                    .DisplayMessage = "This Serial Number = " & SerialNo & vbCr & vbLf & Serial_Number_Error
                    .DisplayType = MessageTypeSelection.ENTER_RETRY_CANCEL
                    .Show()
                    While (.Visible)
                        System.Windows.Forms.Application.DoEvents()
                    End While
                    ' Yes re-prompts and Cancel ends without running. Any other answer falls
                    ' through to the confirmation, with the error text attached.
                    If MsgBoxResponse = MsgBoxResult.Yes Then Continue Do
                    If MsgBoxResponse = MsgBoxResult.Cancel Then Exit Sub
                End With
            End If

            With MessageDisplay
                .DisplayMessage = "Is the correct Serial Number of the board = " & SerialNo & vbCr & vbLf & Serial_Number_Error
                .DisplayType = MessageTypeSelection.YES_NO_RETRY_CANCEL
                .Show()
                While (.Visible)
                    System.Windows.Forms.Application.DoEvents()
                End While
                ' Only Yes stores SerialNumber and No re-prompts. Any other answer leaves the loop
                ' with SerialNo kept as typed.
                If MsgBoxResponse = MsgBoxResult.Yes Then
                    SerialNumber = SerialNo
                ElseIf MsgBoxResponse = MsgBoxResult.No Then
                    Continue Do
                End If
            End With
            Exit Do
        Loop
        ' InputBox returns an empty string when the operator cancels, and that skips the whole
        ' run.
        If SerialNo <> "" Then

            ' The first three characters of the file name pick the logging layout. DAC, ADC and
            ' LOG seed the Log cursors, and LOG also opens the Continuous sheet. Any other prefix
            ' is cut to two characters, and "X " then selects a result name built from the test
            ' file name.
            Test_Type = Mid(Test_File, 1, 3)
            TestForm.lblSerialNumber.Text = SerialNo
            Test_File = Test_Dir & Test_File

            Test_xl = New Microsoft.Office.Interop.Excel.Application
            Test_wb = Test_xl.Workbooks.Open(Test_File)
            Test_sheet = CType(Test_wb.Worksheets("Test"), Worksheet)
            Log_Sheet = CType(Test_wb.Worksheets("Log"), Worksheet)
            If Test_Type = "DAC" Then
                Log_rw = 4
            ElseIf Test_Type = "ADC" Then
                Log_rw = 7
                Log_col = 2
            ElseIf Test_Type = "LOG" Then
                Continuous_Sheet = CType(Test_wb.Worksheets("Continuous"), Worksheet)
                Log_rw = 6
                Log_col = 2
                Cont_rw = 7
                Cont_Col = 2
            Else
                Test_Type = Mid(Test_Type, 1, 2)
            End If

            If IO.Directory.Exists(ResultDirectory) = False Then
                IO.Directory.CreateDirectory(ResultDirectory)
                Delay_Miliseconds(500)
            End If
            ' For "X " files the result name is the serial number followed by the test file name
            ' from its second character on. Other types are saved under the serial number alone.
            If Test_Type = "X " Then
                TempStr = Mid(Test_File, Len(Test_Dir) + 2, Len(Test_File) - 4)
                Test_File = ResultDirectory & SerialNo & TempStr
            Else
                Test_File = ResultDirectory & SerialNo
            End If

            ' SaveAs moves the open workbook to the result path. Every later Save writes the
            ' serial-numbered copy and leaves the template in the test directory unchanged.
            Test_wb.SaveAs(Test_File)

            Test_File = Test_File & ".xls"
            ' Start time is captured before the first step for the summary lines.
            TimeString = DateAndTime.TimeString
            DateString = DateAndTime.DateString

            ' Steps start at row 2. Columns: 1 step label, 2 command, 3–5 and 7 arguments, 9
            ' comment. The reading goes to column 6 and the verdict to column 8.
            Test_rw = 2
            Abort_Test = False

            Command = Test_sheet.Cells(Test_rw, 1).Value
            Arg1 = Test_sheet.Cells(Test_rw, 2).Value

            ' A command cell of "END" ends the run. Abort_Test is only seen between steps, so the
            ' step in progress always finishes first.
            While ((Arg1 <> "END") And (Not Abort_Test))
                Arg2 = Test_sheet.Cells(Test_rw, 3).Value
                Arg3 = Test_sheet.Cells(Test_rw, 4).Value
                Arg4 = Test_sheet.Cells(Test_rw, 5).Value
                Arg5 = Test_sheet.Cells(Test_rw, 7).Value
                Comment = Test_sheet.Cells(Test_rw, 9).Value
                Execute_Test_Command(Command, Arg1, Arg2, Arg3, Arg4, Arg5, Comment)
                Test_sheet.Cells(Test_rw, 6) = Read
                Test_sheet.Cells(Test_rw, 8) = Result

                Test_rw = Test_rw + 1

                Command = Test_sheet.Cells(Test_rw, 1).Value
                Arg1 = Test_sheet.Cells(Test_rw, 2).Value
                ' Saving after every step keeps completed results on disk if the run stops
                ' partway.
                Test_wb.Save()
            End While
            If (Abort_Test) Then
                ' chr is reused to hold the row where the run stopped, and that row number is what
                ' the summary reports as the step.
                chr = CShort(Test_rw)
                ' Scans forward to the END row so the three summary lines land at END+1 to END+3.
                While Test_sheet.Cells(Test_rw, 2).Value <> "END"
                    Test_rw = Test_rw + 1
                End While
                Test_sheet.Cells(Test_rw + 1, 1) = "Board Serial Number is " & SerialNo
                Test_sheet.Cells(Test_rw + 2, 1) = "Test was started on " & DateString & " at " & TimeString
                Test_sheet.Cells(Test_rw + 3, 1) = "Test was ABORTED at step " & chr
                TestForm.txtCmdDescription.Text = "TEST HAS BEEN ABORTED - CLICK CLOSE TO CONTINUE"

            Else
                Test_sheet.Cells(Test_rw + 1, 1) = "Board Serial Number is " & SerialNo
                Test_sheet.Cells(Test_rw + 2, 1) = "Test was started on " & DateString & " at " & TimeString
                Test_sheet.Cells(Test_rw + 3, 1) = "Test was completed on " & DateAndTime.DateString _
                        & " at " & DateAndTime.TimeString
                TestForm.txtCmdDescription.Text = "TEST HAS ENDED CLICK CLOSE TO CONTINUE"
            End If

            Test_wb.Save()
            If Test_Type = "LOG" Then
                Continuous_Sheet = Nothing
            End If
            Test_Type = ""

            ' Only this module's references are released; the workbook stays open in the visible
            ' Excel window.
            Test_xl.Visible = True
            Test_wb = Nothing
            Test_xl = Nothing

        Else
            TestForm.txtCmdDescription.Text = "TEST HAS BEEN CANCELED - CLICK CLOSE TO CONTINUE"
        End If

    End Sub

    ''' <summary>
    ''' Writes one channel's burst as a column of Log_Sheet: the header at row 6 and samples from
    ''' row 7. Row Qty+7 is left blank, followed by max, min and average. With Qty 100, samples fill
    ''' rows 7–106 and max, min and average go to rows 108–110.
    ''' </summary>
    Public Sub Log_Burst_Data(ByVal Col As Short, ByVal Qty As Short, ByVal Chan As Byte)
        Dim Name As String
        Dim i As Short

        Name = "Chan " & Chan
        Log_Sheet.Cells(6, Col) = Name

        For i = 0 To Qty - 1
            Log_Sheet.Cells(7 + i, Col) = Analog_In(Chan).Read_Buffer(i)
        Next i

        Log_Sheet.Cells(Qty + 8, Col) = Analog_In(Chan).Read_Max
        Log_Sheet.Cells(Qty + 9, Col) = Analog_In(Chan).Read_Min
        Log_Sheet.Cells(Qty + 10, Col) = Analog_In(Chan).Read_Avg

    End Sub

    ''' <summary>
    ''' Runs one sheet row. The parameters are shifted from the caller's names: Test_Step is column
    ''' 1, Test_Command column 2, Arg1 column 3, Arg2 column 4, Arg3 column 5, Arg4 column 7. It
    ''' leaves the reading in Read and the verdict in Result, then applies the stop-on-fail, pacing
    ''' and single-step settings of TestForm before returning.
    ''' </summary>
    Public Sub Execute_Test_Command(ByVal Test_Step As String, ByVal Test_Command As String, ByVal Arg1 As String, ByVal Arg2 As String, _
                                    ByVal Arg3 As String, ByVal Arg4 As String, ByVal Command_Comment As String)
        Dim Read_Back(100) As Single
        Dim RdSngl, HiSngl, LoSngl As Single
        Dim Slot, Card_Type, Byte_Val As UShort
        Dim FirmwareFile, ByteStream(100) As String
        Dim i As Integer
        Dim Command, Cmd1 As String
        Dim Arg0 As String
        Dim LoSht, HiSht As Short
        Dim ByteCnt, HiShrt, LoShrt As Short
        Dim Data_Out, LoVolt, HiVolt As Single

        ' The caller writes Read and Result to the sheet after this returns, so both are cleared
        ' first. A command that sets neither logs empty cells.
        System.Array.Clear(Read, 0, 100)
        Result = Nothing

        Command = Test_Command
        ' Arg0 is the column 3 text, passed unchanged as the first argument of each instrument
        ' call.
        Arg0 = Arg1

        TestForm.lblStepNumber.Text = Test_Step
        TestForm.txtCmdDescription.Text = Test_Step & " - " & Test_Command & " - " & Arg1 & " - " & Arg2 _
                & " - " & Arg3 & " - " & Command_Comment
        TestForm.lblCommand.Text = Test_Command
        TestForm.txtLowLimit.Text = Arg3
        TestForm.txtHighLimit.Text = Arg4

        ' Measuring cases preset Result to FAIL, and only a successful call with an acceptable
        ' reading sets PASS. The reset cases and GENERIC leave Result empty. An unknown command
        ' yields INVALID COMMAND.
        Select Case Command
            Case "GENERIC"
                If Arg1 = "TIME_NOW" Then
                    Read(0) = TimeString
                End If

            Case "MUX34922A_RST"
                Slot = CUShort(Arg1)
                MUX34922A_RST(Slot)

            Case "MUX34922A_RD"
                Card_Type = CUShort(Arg2)
                HiSngl = CSng(Arg3)
                LoSngl = CSng(Arg4)

                Result = "FAIL"
                MUX34922A_RD(Arg0, Card_Type, 1, Read_Back)
                Read(0) = CStr(Read_Back(0))
                ' Read(0) is text, so comparing it with the Single limits converts it to a number.
                ' PASS needs Arg3 ≤ reading ≤ Arg4, so column 5 acts as the lower bound and column
                ' 7 as the upper: limits 4.9 and 5.1 pass a reading of 5.0.
                If ((Read(0) <= LoSngl) And (Read(0) >= HiSngl)) Then
                    Result = "PASS"
                End If

            Case "MUX34922A_SET"

                LoVolt = CSng(Arg2)
                HiVolt = CSng(Arg3)
                Result = "FAIL"
                If MUX34922A_SET(Arg0, LoVolt, HiVolt) Then
                    Result = "PASS"
                End If

            Case "RLY34937A_RST"
                '           Reset a 34937A Relay Card - based on Slot Number
                Slot = CUShort(Arg1)
                RLY34937A_RST(Slot)

            Case "RLY34937A_RD"
                '           Read a byte of data to a port based on the Arg0= Card_Type and a given Port Number
                Card_Type = CUShort(Arg2)
                HiSngl = CSng(Arg3)
                Result = "FAIL"
                If RLY34937A_RD(Arg0, Card_Type, 1, Read_Back) Then
                    Read(0) = CStr(Read_Back(0))
                    ' Exact equality with column 5: a read-back of 255 passes only if column 5
                    ' holds 255.
                    If Read(0) = HiSngl Then Result = "PASS"
                End If

            Case "RLY34937A_WR"
                '           Write a byte of data to a port based on the Arg0= Card_Type and a given Port Number
                Card_Type = CUShort(Arg2)
                Byte_Val = CUShort(Arg3)
                ' A mask of 0 is replaced by 1. CByte below needs a value of 255 or less, or the
                ' conversion throws.
                If Byte_Val = 0 Then Byte_Val = 1
                Result = "FAIL"
                If RLY34937A_WR(Arg0, Card_Type, CByte(Byte_Val)) Then 'Write 1 Bytes per Write Masking
                    Result = "PASS"
                End If

            Case "DIO34950A_RST"
                Slot = CUShort(Arg1)
                DIO34950A_RST(Slot)

            Case "DIO34950A_RD"
                '           Read a byte of data to a port based on the Arg0= Card_Type and a given PortNumber
                Card_Type = CUShort(Arg2)
                HiSngl = CSng(Arg3)
                Result = "FAIL"
                If DIO34950A_RD(Arg0, Card_Type, 1, Read_Back) Then
                    Read(0) = CStr(Read_Back(0))
                    If Read(0) = HiSngl Then Result = "PASS"
                End If

            Case "DIO34950A_WR"
                '           Write a byte of data to a port based on the Arg0= Card_Type and a given Port Number
                Card_Type = CUShort(Arg2)
                Result = "FAIL"
                ' The configuration sub-commands pass the column 5 value as a whole number in the
                ' third argument. Every other sub-command passes 1 there and the value as a Single
                ' in the fourth.
                If Arg0 = "CFG_IN" Or Arg0 = "CFG_OUT" Then
                    Byte_Val = CUShort(Arg3)
                    If DIO34950A_WR(Arg0, Card_Type, Byte_Val, 1) Then Result = "PASS"
                Else
                    HiSngl = CSng(Arg3)
                    If DIO34950A_WR(Arg0, Card_Type, 1, HiSngl) Then Result = "PASS"
                End If

            Case "DIO34950A_CLKRD"

                Card_Type = CUShort(Arg2)
                HiSngl = CSng(Arg3)
                Result = "FAIL"
                If DIO34950A_CLKRD(Arg0, Card_Type, Read_Back) Then
                    Read(0) = CStr(Read_Back(0))
                    If Read(0) = HiSngl Then Result = "PASS"
                End If

            Case "DIO34950A_CLKWR"

                Card_Type = CUShort(Arg2)
                HiSngl = CSng(Arg3)
                Result = "FAIL"
                If DIO34950A_CLKWR(Arg0, Card_Type, HiSngl) Then
                    Result = "PASS"
                End If

            Case "DAC34951A_RST"

                '       Reset a 34951A DAC Card (Also resets to no square waveforms)
                Slot = CUShort(Arg1)
                DAC34951A_RST(Slot)


            Case "DAC34951A_RD"

                '      Read the values of the DAC Setup (Resolution, Range, Program Size
                'If Set Voltage is within the High and Low Limit, ReadBack = PASS
                Card_Type = CUShort(Arg2)
                HiSngl = CSng(Arg3)
                LoSngl = CSng(Arg4)
                Result = "FAIL"
                If DAC34951A_RD(Arg0, Card_Type, 1, Read_Back) Then
                    Read(0) = CStr(Read_Back(0))
                    ' Same inclusive window as MUX34922A_RD, with column 5 as the low limit and
                    ' column 7 as the high.
                    If Read(0) <= LoSngl And Read(0) >= HiSngl Then Result = "PASS"
                End If

            Case "DAC34951A_WR"
                '           Place a voltage in the DAC Card
                Card_Type = CUShort(Arg2)
                Data_Out = CSng(Arg3)
                Result = "FAIL"
                If DAC34951A_WR(Arg0, Card_Type, 1, Data_Out) Then Result = "PASS"

            Case "PWRE3649_RD"

                Card_Type = CUShort(Arg2)
                HiSngl = CSng(Arg3)
                LoSngl = CSng(Arg4)
                Result = "FAIL"
                ' The wrapper writes its reading straight into Read(0), and then the same
                ' inclusive window is applied.
                If Agilent_E3649A.PWRE3649_RD(Arg0, Card_Type, Read(0)) Then
                    If Read(0) <= LoSngl And Read(0) >= HiSngl Then Result = "PASS"
                End If


            Case "PWRE3649_WR"
                Card_Type = CUShort(Arg2)
                HiSngl = CSng(Arg3)
                Result = "FAIL"
                If Agilent_E3649A.PWRE3649_WR(Arg0, Card_Type, HiSngl) Then Result = "PASS"

            Case "PWRE3649_RST"
                PWRE3649_RST()

            Case "ISOLYNX_COMM"
                ByteStream(0) = Arg2
                Result = "FAIL"
                If ISOLYNX_COMM(Arg0, ByteStream(0)) Then Result = "PASS"

            Case "ISOLYNX_RD"
                LoShrt = CShort(Arg2)
                ByteStream(0) = Arg3
                Result = "FAIL"
                i = 0
                ' A failed read and an ANALOG_IN reading out of range are retried: up to 4 reads in
                ' all. DIGITAL_ALL, COMM_FAIL_CNT and FIRMWARE need an exact string match with
                ' column 5.
                While i < 4
                    ' Setting i to 4 ends the loop as soon as a final verdict is reached.
                    If ISOLYNX_RD(Arg0, LoShrt, Read(0)) Then
                        If Arg0 = "DIGITAL_ALL" Or Arg0 = "COMM_FAIL_CNT" Or Arg0 = "FIRMWARE" Then
                            If ByteStream(0) = Read(0) Then Result = "PASS"
                            i = 4
                        ElseIf Arg0 = "ANALOG_IN" Then
                            ' ANALOG_IN uses a whole-number window, with column 5 as the lower
                            ' limit and column 7 as the upper. A reading of 2048 with limits 2000
                            ' and 2100 passes on the first read.
                            HiSht = CShort(Arg3)
                            LoSht = CShort(Arg4)
                            ByteCnt = CShort(Read(0))
                            If ByteCnt >= HiSht And ByteCnt <= LoSht Then
                                Result = "PASS"
                                i = 4
                            Else
                                i = i + 1
                            End If
                        Else
                            Result = "PASS"
                            i = 4
                        End If
                    Else
                        i = i + 1
                    End If
                End While


            Case "ISOLYNX_WR"
                HiShrt = CShort(Arg2)
                RdSngl = CSng(Arg3)
                Result = "FAIL"
                ' Column 5 goes through Single and back to text, so "1.50" is sent as "1.5";
                ' non-numeric text throws here.
                If ISOLYNX_WR(Arg0, HiShrt, CStr(RdSngl)) Then
                    Result = "PASS"
                End If

            Case "ISOLYNX_SF_WR"
                HiShrt = CShort(Arg2)
                LoShrt = CShort(Arg3)
                FirmwareFile = Arg4
                Result = "FAIL"
                If ISOLYNX_SF_WR(Arg0, HiShrt, LoShrt, FirmwareFile) Then
                    Result = "PASS"
                End If

            Case "ISOLYNX_SF_RD"

                HiShrt = CShort(Arg2)
                HiSngl = CSng(Arg3)
                LoSngl = CSng(Arg4)
                Result = "FAIL"
                If ISOLYNX_SF_RD(Arg0, HiShrt, Read_Back(0)) Then
                    Read(0) = CStr(Read_Back(0))
                    ' This window is compared as Single values rather than through the text in
                    ' Read(0).
                    If HiSngl <= Read_Back(0) And Read_Back(0) <= LoSngl Then
                        Result = "PASS"
                    End If
                End If

            Case "MISCELANEOUS"
                Cmd1 = Arg2
                Result = "FAIL"
                If MISCELANEOUS(Arg0, Cmd1, Command_Comment, Read(0)) Then
                    ' QUESTION_YN passes only when the answer returned in Read(0) equals the
                    ' column 4 text. Other sub-commands pass whenever the call succeeds.
                    If Arg0 = "QUESTION_YN" Then
                        If Read(0) = Cmd1 Then Result = "PASS"
                    Else
                        Result = "PASS"
                    End If
                End If

            Case Else
                Result = "INVALID COMMAND"

        End Select

        ' PASS is blanked so the result column shows only failures and INVALID COMMAND; the
        ' stop-on-fail check below still sees "FAIL".
        If (Result = "PASS") Then Result = ""

        TestForm.txtReading.Text = Read(0)
        TestForm.txtResult.Text = Result

        If TestForm.ckStopOnFail.Checked Then
            If Result = "FAIL" Then
                TestForm.btnTestContinue.Text = "Continue"
                ' Blocks until the button text is changed away from "Continue" elsewhere, checking
                ' every 100 ms.
                While TestForm.btnTestContinue.Text = "Continue"
                    Delay_Miliseconds(100)
                End While
            End If
        End If

        If Port_Open Then Main.Update_Screen()
        ' Every step waits at least 50 ms, or 1 s when the slow option is ticked.
        If TestForm.ckTestSlow.Checked Then
            Delay_Miliseconds(1000)
        Else
            Delay_Miliseconds(50)
        End If

        If TestForm.SingleStep Then
            TestForm.btnTestContinue.BackColor = Color.LightGreen
            TestForm.TestContinue = False
            ' Single-step mode holds here, polling every 250 ms, until TestContinue is set True
            ' elsewhere.
            While TestForm.TestContinue = False
                Delay_Miliseconds(250)
            End While
            TestForm.btnTestContinue.BackColor = Color.LightGray
        End If

    End Sub

#End Region

#Region "Private - Global Data"
    ''' <summary>
    ''' Fits two least-squares lines of Count_Error against Counts: points 0–7 into m_0/b_0 and
    ''' points 8–15 into m_1/b_1 of channel Chan. Both arrays need at least 16 entries. Exact data y
    ''' = 2x + 3 at x = 1..8 gives Σx 36, Σy 96, Σx² 204, Σxy 516, a denominator of 336, slope
    ''' 672/336 = 2 and intercept 1008/336 = 3.
    ''' </summary>
    Public Sub Calculate_Line_Coeficients(ByRef Counts() As Single, ByRef Count_Error() As Single, ByVal Chan As Short)
        Dim i As Integer
        Dim SumX, SumY, SumXSq, SumXY As Single

        i = 0
        While i < 8
            SumX = SumX + Counts(i)
            SumY = SumY + Count_Error(i)
            SumXSq = SumXSq + Counts(i) ^ 2
            SumXY = SumXY + Counts(i) * Count_Error(i)
            i = i + 1
        End While

        ' Slope uses (nΣxy − ΣxΣy)/(nΣx² − (Σx)²) and intercept uses (Σx²Σy − ΣxΣxy) over the same
        ' denominator, with n fixed at 8; they are rounded to 5 and 2 decimals.
        Analog_Output.m_0(Chan) = Math.Round(((8 * SumXY) - (SumX * SumY)) / (8 * SumXSq - SumX ^ 2), 5)
        Analog_Output.b_0(Chan) = Math.Round(((SumXSq * SumY) - (SumX * SumXY)) / (8 * SumXSq - SumX ^ 2), 2)

        ' The sums must restart from zero for the second segment; otherwise it would include the
        ' first eight points.
        SumX = 0
        SumY = 0
        SumXSq = 0
        SumXY = 0

        i = 8
        While i < 16
            SumX = SumX + Counts(i)
            SumY = SumY + Count_Error(i)
            SumXSq = SumXSq + Counts(i) ^ 2
            SumXY = SumXY + Counts(i) * Count_Error(i)
            i = i + 1
        End While
        Analog_Output.m_1(Chan) = Math.Round(((8 * SumXY) - (SumX * SumY)) / (8 * SumXSq - SumX ^ 2), 5)
        Analog_Output.b_1(Chan) = Math.Round(((SumXSq * SumY) - (SumX * SumXY)) / (8 * SumXSq - SumX ^ 2), 2)

        With SLX_CFG_IO
            .pgbDACcalibration.Value = 100
        End With

    End Sub

    ''' <summary>
    ''' Calibrates one analog output channel. It clears and applies zero coefficients so the outputs
    ''' are uncorrected, then steps through 16 set values and reads each output back. It fits the
    ''' count errors in two segments, applies the new coefficients and finally sets the output to
    ''' 10.
    ''' </summary>
    Public Sub Calibrate_DAC(ByVal Chan As Short)
        Dim Read_Back_Voltage, Set_Vltg(), Count As Single
        Dim Set_Voltage(15) As Single
        Dim Count_Voltage_Error(), ReadBack() As Single
        Dim Data As Byte

        Set_Voltage(0) = 50.0F
        Set_Voltage(1) = 300.0F
        Set_Voltage(2) = 500.0F
        Set_Voltage(3) = 800.0F
        Set_Voltage(4) = 1200.0F
        Set_Voltage(5) = 1450.0F
        Set_Voltage(6) = 1700.0F
        Set_Voltage(7) = 1900.0F
        Set_Voltage(8) = 2000.0F
        Set_Voltage(9) = 2350.0F
        Set_Voltage(10) = 2700.0F
        Set_Voltage(11) = 2950.0F
        Set_Voltage(12) = 3200.0F
        Set_Voltage(13) = 3450.0F
        Set_Voltage(14) = 3700.0F
        Set_Voltage(15) = 4000.0F

        ' Set_Vltg refers to the same array as Set_Voltage, giving the fit its x values.
        Set_Vltg = Set_Voltage
        Count_Voltage_Error = New Single(20) {}
        ReadBack = New Single(2) {}

        With SLX_CFG_IO
            .pgbDACcalibration.Value = 0
        End With

        Analog_Output.m_0(Chan) = 0
        Analog_Output.m_1(Chan) = 0
        Analog_Output.b_0(Chan) = 0
        Analog_Output.b_1(Chan) = 0

        Set_Analog_Out_SlopeIntercept(Chan)

        Data = 0
        ' Data is a Byte running 0–15, one pass per set value, with 100 ms of settling before each
        ' read-back.
        While Data <= 15
            Count = Set_Voltage(Data)

            Set_Analog_Out(CShort(Count), CByte(Chan))
            Delay_Miliseconds(100)


            MUX34922A_RD("VDC+", CUShort(65 + Chan), 1, ReadBack)
            ' In the error line below, division binds before subtraction: the reading is converted
            ' to counts by Vresolution and then subtracted from the set value. Each entry is
            ' therefore set count minus measured count.
            Read_Back_Voltage = ReadBack(0)

            'Calculate the difference in voltages and convert voltage error to Counts

            Count_Voltage_Error(Data) = Set_Voltage(Data) - Read_Back_Voltage / Vresolution
            With SLX_CFG_IO
                ' Sixteen steps of 6 take the bar to 96; it is forced to 100 after the loop.
                .pgbDACcalibration.Value = .pgbDACcalibration.Value + 6
            End With

            Data = Data + 1

        End While

        SLX_CFG_IO.pgbDACcalibration.Value = 100
        ' Points 0–7 (50–1900) set m_0/b_0 and points 8–15 (2000–4000) set m_1/b_1. Only entries
        ' 0–15 of the 21-entry error array are used.
        Calculate_Line_Coeficients(Set_Vltg, Count_Voltage_Error, Chan)
        Set_Analog_Out_SlopeIntercept(Chan)
        Set_Analog_Out(10, CByte(Chan))
    End Sub

    ''' <summary>
    ''' Searches the channel's offset setting one step at a time from 512 until at most 20 of 100
    ''' buffered samples sit more than one count away from the reference read through the MUX. It
    ''' returns False only when 50 attempts pass. Stopping because a step lands on a setting reached
    ''' before still returns True.
    ''' </summary>
    Public Function Calibrate_Analog_Input_Offset(ByVal Chan As Short, ByVal Voltage As Single) As Boolean
        Dim Attempts As Short
        Dim OldHiRange, OldLoRange As Short
        Dim Buffer_Data(100) As Short
        Dim SigLine, High_Count, Low_Count, Indx As Short
        Dim ByteData(2) As Short
        Dim ReadBack(1) As Single

        Calibrate_Analog_Input_Offset = True

        Scan_Channel_Selected_Only(Chan)
        Get_Ain_Offset_Cal_Setting(Chan)

        ' Channels 0–5 open relay 15+Chan and the others close relay 9+Chan; only the closed ones
        ' are reopened at the end.
        If Chan >= 0 And Chan < 6 Then
            RLY34937A_WR("OPEN", CUShort(15 + Chan), 1)
        Else
            RLY34937A_WR("CLOSE", CUShort(9 + Chan), 1)
        End If

        DAC34951A_WR("SOUR_VOLT", 1, 1, 0.0F)
        DAC34951A_WR("SET_VOLT", 1, 1, Voltage)
        DAC34951A_WR("OUTPUT", 1, 1, 1.0F)

        MUX34922A_SET("VDCSET", 10.0F, 1.0F)

        Delay_Miliseconds(200)

        ' The board setting and the cached Analog_In value are always changed together, so the
        ' loop can step from the cached copy.
        Set_Ain_Offset_Cal_Setting(Chan, 512)
        Analog_In(Chan).Offset_Setting = 512

        Set_Scan_Mode(Configuration)
        Set_Sample_Rate(Rate_60ksps)
        Set_Sample_Size(100)

        Attempts = 0
        High_Count = 100
        ' High_Count starts at 100 so the first pass always runs; Low_Count starts at 0.
        While High_Count + Low_Count > 20
            MUX34922A_RD("VDC+", CUShort(53 + Chan), 1, ReadBack)

            ' The reference voltage converted to counts is the target each sample is judged
            ' against.
            SigLine = CShort(ReadBack(0) / Vresolution)
            Set_Scan_Mode(Buffer)
            Delay_Miliseconds(50)
            Read_Buffer(100, Buffer_Data)
            High_Count = 0
            Low_Count = 0
            Indx = 0
            While Indx < 100
                ' A one-count deadband: with SigLine 1000, samples of 999–1001 count as neither
                ' high nor low.
                If Buffer_Data(Indx) > SigLine + 1 Then
                    High_Count = High_Count + 1
                ElseIf Buffer_Data(Indx) < SigLine - 1 Then
                    Low_Count = Low_Count + 1
                End If
                Indx = Indx + 1
            End While
            ' Too many high samples step the setting down, otherwise it steps up.
            If (High_Count + Low_Count) > 20 Then
                Indx = 1
                If High_Count > Low_Count Then
                    Set_Ain_Offset_Cal_Setting(Chan, Analog_In(Chan).Offset_Setting - Indx)
                    Analog_In(Chan).Offset_Setting = Analog_In(Chan).Offset_Setting - Indx
                    ' The loop ends when a step returns to a setting already reached in that
                    ' direction. For example 512→511 (down), →512 (up), →511 (down) matches
                    ' OldLoRange and exits.
                    If OldLoRange = Analog_In(Chan).Offset_Setting Then
                        Exit While
                    Else
                        OldLoRange = Analog_In(Chan).Offset_Setting
                    End If
                Else
                    Set_Ain_Offset_Cal_Setting(Chan, Analog_In(Chan).Offset_Setting + Indx)
                    Analog_In(Chan).Offset_Setting = Analog_In(Chan).Offset_Setting + Indx
                    If OldHiRange = Analog_In(Chan).Offset_Setting Then
                        Exit While
                    Else
                        OldHiRange = Analog_In(Chan).Offset_Setting
                    End If
                End If

            End If
            Attempts = Attempts + 1
            ' After more than 50 passes the search gives up and the function returns False;
            ' High_Count is zeroed as part of leaving.
            If Attempts > 50 Then
                High_Count = 0
                Calibrate_Analog_Input_Offset = False
                Exit While
            End If
            SLX_CFG_IO.lblAnalogInOffset.Text = CStr(Analog_In(Chan).Offset_Setting)
        End While


        DAC34951A_WR("SET_VOLT", 1, 1, 0)
        DAC34951A_WR("OUTPUT", 1, 1, 0)
        If Chan > 5 Then
            RLY34937A_WR("OPEN", CUShort(9 + Chan), 1)
        End If

    End Function

    ''' <summary>
    ''' Same search as the offset routine, applied to the gain setting. Buffer mode is selected
    ''' before the reference read. Samples are compared with SigLine exactly, so any sample not
    ''' equal to it counts.
    ''' </summary>
    Public Function Calibrate_Analog_Input_Gain(ByVal Chan As Short, ByVal Voltage As Single) As Boolean
        Dim SigLine, Attempts As Short
        Dim OldHiRange, OldLoRange As Short
        Dim Buffer_Data(100) As Short
        Dim High_Count, Low_Count, Indx As Short
        Dim ByteData(2) As Short
        Dim ReadBack(1) As Single

        Calibrate_Analog_Input_Gain = True

        If Chan >= 0 And Chan < 6 Then
            RLY34937A_WR("OPEN", CUShort(15 + Chan), 1)
        Else
            RLY34937A_WR("CLOSE", CUShort(9 + Chan), 1)
        End If

        DAC34951A_WR("SOUR_VOLT", 1, 1, 0.0F)
        DAC34951A_WR("SET_VOLT", 1, 1, Voltage)
        DAC34951A_WR("OUTPUT", 1, 1, 1.0F)

        MUX34922A_SET("VDCSET", 10.0F, 1.0F)

        Delay_Miliseconds(200)

        Set_Ain_Gain_Cal_Setting(Chan, 512)
        Analog_In(Chan).Gain_Setting = 512

        Set_Scan_Mode(Configuration)
        Scan_Channel_Selected_Only(Chan)
        Get_Ain_Gain_Cal_Setting(Chan)

        Set_Sample_Rate(Rate_60ksps)
        Set_Sample_Size(100)

        Attempts = 0
        High_Count = 100
        While High_Count + Low_Count > 20

            Set_Scan_Mode(Buffer)
            MUX34922A_RD("VDC+", CUShort(53 + Chan), 1, ReadBack)

            SigLine = CShort(ReadBack(0) / Vresolution)
            Read_Buffer(100, Buffer_Data)
            High_Count = 0
            Low_Count = 0
            Indx = 0
            While Indx < 100
                ' No deadband here: with SigLine 1000, only samples of exactly 1000 are neither
                ' high nor low.
                If Buffer_Data(Indx) > SigLine Then
                    High_Count = High_Count + 1
                ElseIf Buffer_Data(Indx) < SigLine Then
                    Low_Count = Low_Count + 1
                End If
                Indx = Indx + 1
            End While
            If (High_Count + Low_Count) > 20 Then
                Indx = 1
                If High_Count > Low_Count Then
                    Set_Ain_Gain_Cal_Setting(Chan, Analog_In(Chan).Gain_Setting - Indx)
                    Analog_In(Chan).Gain_Setting = Analog_In(Chan).Gain_Setting - Indx
                    If OldLoRange = Analog_In(Chan).Gain_Setting Then
                        Exit While
                    Else
                        OldLoRange = Analog_In(Chan).Gain_Setting
                    End If
                Else
                    Set_Ain_Gain_Cal_Setting(Chan, Analog_In(Chan).Gain_Setting + Indx)
                    Analog_In(Chan).Gain_Setting = Analog_In(Chan).Gain_Setting + Indx
                    If OldHiRange = Analog_In(Chan).Gain_Setting Then
                        Exit While
                    Else
                        OldHiRange = Analog_In(Chan).Gain_Setting
                    End If
                End If

            End If
            Attempts = Attempts + 1
            If Attempts > 50 Then
                High_Count = 0
                Calibrate_Analog_Input_Gain = False
                Exit While
            End If
            SLX_CFG_IO.lblAnalogInGain.Text = CStr(Analog_In(Chan).Gain_Setting)
        End While

        DAC34951A_WR("SET_VOLT", 1, 1, 0.0F)
        DAC34951A_WR("OUTPUT", 1, 1, 0.0F)
        ' The relay closed for channels above 5 is opened again after the source is set to 0 and
        ' its output turned off.
        If Chan > 5 Then
            RLY34937A_WR("OPEN", CUShort(9 + Chan), 1)
        End If


    End Function

#End Region

End Module
