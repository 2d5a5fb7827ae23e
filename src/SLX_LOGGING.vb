' Writes data logs in two forms: tab-separated text files and Excel workbooks. StartLogFileTxt
' asks for a file name, creates the file and writes a start line, a header row and the first data
' row. Each later call to LogDataEntry appends one more row. Start_Log_File and End_Log_File open
' and release an Excel workbook through the shared Log_xl, Log_wb and sheet fields, so
' End_Log_File must only follow a Start_Log_File that returned True. The Log_* flags pick which
' columns appear, and LogDataCount decides whether LogDataEntry writes headers or readings.
Imports Microsoft.Office.Interop.Excel

Module SLX_LOGGING

    Private file_path As String = System.Windows.Forms.Application.StartupPath()
    ''' <summary>
    ''' The communication log sits next to the executable. CreateTxtFile and txtFileEntry skip this
    ''' path whenever Comm_FieldTalk.EnableComLog is False.
    ''' </summary>
    Public CommLogFile As String = file_path & "\CommLog.log"

    Public LogFileOpen As Boolean = False
    Public LogFileName As String
    Public Log_File As String
    Public LogInterval As Integer
    Public LogTick As Integer
    Public LogEntryCount As Integer
    ''' <summary>
    ''' Zero means the next LogDataEntry call writes the header row instead of readings.
    ''' </summary>
    Public LogDataCount As Integer = 0
    Public Log_All_Data_Count As Integer = 0
    Public Log_AGTemp As Boolean
    Public Log_AGVDC As Boolean
    Public Log_CustomBd As Boolean
    Public Log_Ain As Boolean
    Public Log_Aout As Boolean
    Public Log_DIO As Boolean
    Public Log_Temp As Boolean
    Public Log_Freq(1) As Boolean
    Public Log_EvntCtr(1) As Boolean
    Public Log_DutyCycle(1) As Boolean
    Public Log_TBE(1) As Boolean
    Public Log_xl As Application
    Public Log_wb As Workbook
    Public Log_Sheet1 As Worksheet
    Public Log_Sheet2 As Worksheet
    Public Xlrow As Short
    Public Xlcolumn As Short

    Dim LRrow As UShort
    Dim LRcol As UShort
    Dim LCrow As UShort
    Dim LCcol As UShort

    Public Function StartLogFileTxt() As Boolean
        Dim sfd As New System.Windows.Forms.SaveFileDialog
        Dim default_file As String
        ' The default name is DateString plus hour, minute and second without zero padding, so
        ' 9:05:07 gives "9_5_7".
        default_file = DateString & "  " & Hour(Now) & "_" & Minute(Now) & "_" & Second(Now)

        sfd.Filter = "txt(*.txt)|*.txt"
        sfd.FileName = default_file
        sfd.InitialDirectory = file_path

        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            LogFileName = sfd.FileName
            ' A cancelled dialog or an empty name returns False, and LogFileName is left as the
            ' dialog gave it.
            If LogFileName = Nothing Then
                StartLogFileTxt = False
                Exit Function
            End If
        Else
            StartLogFileTxt = False
            Exit Function
        End If

        CreateTxtFile(LogFileName)
        ' The first LogDataEntry call writes column names because the count is reset here. The
        ' second call writes the first row of readings.
        LogDataCount = 0
        txtFileEntry(LogFileName, "Starting Log File = '" & LogFileName & "'")
        LogDataEntry()
        LogDataEntry()
        StartLogFileTxt = True
    End Function
    ''' <summary>
    ''' Returns False at once for the communication log when logging is disabled. Otherwise it
    ''' creates the file only if it is absent, so an existing log keeps its contents and later
    ''' entries are appended.
    ''' </summary>
    Public Function CreateTxtFile(ByVal File As String) As Boolean

        If File = CommLogFile And Comm_FieldTalk.EnableComLog = False Then Return False

        If Not (System.IO.File.Exists(File)) Then
            Dim fs As System.IO.StreamWriter
            fs = System.IO.File.CreateText(File)
            fs.Close()
        End If

        ' Waits 400 ms before checking that the file now exists; that check is the return value.
        Delay_Miliseconds(400)
        Return System.IO.File.Exists(File)

    End Function

    Public Sub txtFileEntry(ByVal File As String, ByVal Data As String)
        Dim T As String
        T = TimeString
        If File = CommLogFile And Comm_FieldTalk.EnableComLog = False Then
            Exit Sub
        Else
            ' Each entry is prefixed with the current time and a tab. The StreamWriter opens in
            ' append mode, so each call adds exactly one line.
            Data = T & vbTab & Data
            Dim fs As New System.IO.StreamWriter(File, True)
            fs.WriteLine(Data)
            fs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds one tab-terminated line whose column order must match between the header branch and
    ''' the data branch. For example, with only Log_Ain and Log_Temp set, both rows have 12 AIN
    ''' fields followed by one TEMP field, 13 in all.
    ''' </summary>
    Public Sub LogDataEntry()
        Dim LogData As String = ""
        Dim A_Cnt As Short
        Dim Temp(10) As Single
        Dim VDC(10) As Single

        ' Only the first call after StartLogFileTxt resets the count takes this branch. Every
        ' later call writes readings.
        If LogDataCount = 0 Then
            If Log_Ain = True Then
                For A_Cnt = 0 To 11
                    LogData = LogData & "AIN " & A_Cnt & vbTab
                Next A_Cnt
            End If

            If Log_Aout = True Then
                For A_Cnt = 0 To 3
                    LogData = LogData & "AOUT " & A_Cnt & vbTab
                Next

            End If

            If Log_DIO = True Then
                For A_Cnt = 0 To 7

                    LogData = LogData & "DIO " & A_Cnt & vbTab
                Next
            End If

            If Log_Temp = True Then
                LogData = LogData & "TEMP " & vbTab
            End If

            ' Both counter channels, 0 then 1, are walked in the same order in the data branch, so
            ' FREQ, EVENT, DUTY CYCL and TBE columns interleave per channel.
            For A_Cnt = 0 To 1
                If Log_Freq(A_Cnt) = True Then LogData = LogData & "FREQ " & A_Cnt & vbTab
                If Log_EvntCtr(A_Cnt) = True Then LogData = LogData & "EVENT " & A_Cnt & vbTab
                If Log_DutyCycle(A_Cnt) = True Then LogData = LogData & "DUTY CYCL " & A_Cnt & vbTab
                If Log_TBE(A_Cnt) = True Then LogData = LogData & "TBE " & A_Cnt & vbTab
            Next


            If Log_AGTemp = True Then

                For A_Cnt = 1 To 4
                    LogData = LogData & "SW TEMP " & A_Cnt & vbTab
                Next
            End If

            If Log_AGVDC = True Then

                For A_Cnt = 0 To 4
                    LogData = LogData & "AG AOUT " & A_Cnt & vbTab
                Next

            End If

            If Log_CustomBd = True Then
                LogData = LogData & "Chamber T " & vbTab & "Chamber H " & vbTab
            End If

        Else
            If Log_Ain = True Then
                For A_Cnt = 0 To 11
                    ' The main form's volts checkbox is read at write time, so toggling it mid-log
                    ' changes the analog input units from the next row on without changing the
                    ' header.
                    If Main.ckDisplayVolts.Checked = True Then
                        LogData = LogData & Format(Analog_In(A_Cnt).Voltage, "#0.000") & vbTab
                    Else
                        LogData = LogData & Analog_In(A_Cnt).Reading & vbTab
                    End If
                Next A_Cnt
            End If

            If Log_Aout = True Then
                For A_Cnt = 0 To 3
                    LogData = LogData & Analog_Output.Counts(A_Cnt) & vbTab
                Next

            End If

            If Log_DIO = True Then
                For A_Cnt = 0 To 7

                    LogData = LogData & Digital_Channel.Status(A_Cnt) & vbTab
                Next
            End If

            If Log_Temp = True Then
                LogData = LogData & Temperature(1) & vbTab
            End If

            For A_Cnt = 0 To 1
                If Log_Freq(A_Cnt) = True Then LogData = LogData & DIO_Counter(A_Cnt).Frequency & vbTab
                ' The event column is the sum of Events_Measured and Pulse_Count for that channel.
                If Log_EvntCtr(A_Cnt) = True Then LogData = LogData & (DIO_Counter(A_Cnt).Events_Measured + DIO_Counter(A_Cnt).Pulse_Count) & vbTab
                If Log_DutyCycle(A_Cnt) = True Then LogData = LogData & DIO_Counter(A_Cnt).Duty_Cycle_Combined & vbTab
                If Log_TBE(A_Cnt) = True Then LogData = LogData & DIO_Counter(A_Cnt).Interval_Length & vbTab
            Next

            If Log_AGTemp = True Then

                Dim CurrentTemperture(10) As Single
                For A_Cnt = 0 To 3
                    LogData = LogData & CurrentTemperture(A_Cnt) & vbTab
                Next

            End If

            If Log_AGVDC = True Then

                Dim VDC_Outputs(10) As Single
                For A_Cnt = 0 To 4
                    LogData = LogData & VDC_Outputs(A_Cnt) & vbTab
                Next

            End If

            If Log_CustomBd = True Then

                Dim CB_IN(20) As Single
                ' The same CB_IN(0) slot is reused: it is filled with the temperature, written,
                ' then overwritten by the humidity reading.
                TempChamber_Read("TEMP", CB_IN(0))
                LogData = LogData & CB_IN(0) & vbTab
                TempChamber_Read("HUMIDITY", CB_IN(0))
                LogData = LogData & CB_IN(0) & vbTab
            End If

        End If
        ' Incrementing after both branches means the header call moves the count from 0 to 1, and
        ' data rows continue from there.
        LogDataCount = LogDataCount + 1
        txtFileEntry(LogFileName, LogData)
    End Sub

    ''' <summary>
    ''' Opens the file with the requested access under On Error Resume Next. An open that fails with
    ''' error 57 counts as locked, success counts as unlocked, and any other error number is raised
    ''' again to the caller.
    ''' </summary>
    Public Function FileIsLocked(ByVal filename As String, ByVal file_access As System.IO.FileAccess) As Boolean

        On Error Resume Next
        Dim ferr As Integer
        Dim fstrm As System.IO.FileStream

        fstrm = New System.IO.FileStream(filename, IO.FileMode.Open, file_access)
        ferr = Err.Number
        fstrm.Close()
        On Error GoTo 0


        If ferr = 0 Then
            Return False
        ElseIf ferr = 57 Then
            Return True
        Else
            Err.Raise(ferr)
        End If

    End Function

    Public Function Start_Log_File() As Boolean
        Dim sfd As New System.Windows.Forms.SaveFileDialog
        ' A new Excel Application instance is created before the dialog, so cancelling still
        ' leaves Log_xl set.
        Log_xl = New ApplicationClass
        Dim default_file As String


        default_file = DateString & "  " & Hour(Now) & "_" & Minute(Now) & "_" & Second(Now)

        sfd.Filter = "xls(*.xls)|*.xls"
        sfd.FileName = default_file
        sfd.InitialDirectory = file_path

        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Log_File = sfd.FileName
            If Log_File = Nothing Then
                Return False
            End If
        Else
            Return False
        End If

        ' For an existing file, write access is checked first and a locked file returns False.
        ' Otherwise the workbook is opened and saved back to the same path.
        If System.IO.File.Exists(Log_File) Then
            If FileIsLocked(Log_File, IO.FileAccess.Write) = True Then

                Return False
            End If
            Log_wb = Log_xl.Workbooks.Open(Log_File)
            ' Sheets 1 and 2 are fetched from Log_xl.Worksheets, which refers to the active
            ' workbook just opened, so the file needs at least two sheets.
            Log_Sheet1 = Log_xl.Worksheets.Item(1)
            Log_Sheet2 = Log_xl.Worksheets.Item(2)
            Log_wb.SaveAs(Log_File)
            Return True
        Else
            ' A new file is created empty and closed, then the code waits 2000 ms before Excel
            ' opens it.
            System.IO.File.Create(Log_File).Close()
            Delay_Miliseconds(2000)
            Log_wb = Log_xl.Workbooks.Open(Log_File)
            Log_Sheet1 = Log_xl.Worksheets.Item(1)
            Log_Sheet2 = Log_xl.Worksheets.Item(2)
            Return True
        End If


    End Function

    ''' <summary>
    ''' Saves and closes the workbook, then drops every Excel reference and resets the cell counters
    ''' and Log_All_Data_Count so the next Start_Log_File begins fresh.
    ''' </summary>
    Public Sub End_Log_File()
        Log_wb.Save()
        Log_wb.Close()
        Log_wb = Nothing
        Log_Sheet1 = Nothing
        Log_Sheet2 = Nothing
        Log_xl = Nothing
        LRrow = Nothing
        LRcol = Nothing
        LCrow = Nothing
        LCcol = Nothing
        Log_All_Data_Count = 0

    End Sub


End Module
