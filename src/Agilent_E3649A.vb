' Drives a two-output bench power supply through a VISA session on serial resource ASRL6, and
' every routine here shares the module-level formatted I/O object. INIT_E3649A_PS must run first:
' it binds the session and stores the second comma field of the *IDN? reply. The write and read
' routines each select the output with INST:SEL before sending a setting or query, with 200 ms
' pauses between commands. On failure they report through T_AG34980A.Error_Message and append the
' supply's own SYST:ERR? reply.
Imports Ivi.Visa.Interop

Module Agilent_E3649A
    Public WithEvents Agilent_Comm As New System.IO.Ports.SerialPort
    Public Agilent_Data_Updated As Boolean = False
    Public Agilent_Comm_Time_Out As Boolean = False
    Dim ioAgltPS As FormattedIO488 = New FormattedIO488Class
    Dim rm As ResourceManager = New ResourceManagerClass
    Dim msg As IMessage
    Public Aglnt_PS As String

    Function INIT_E3649A_PS() As Boolean
        On Error GoTo INIT_ERR
        ' Any failure while opening the resource, binding it or reading the ID jumps to INIT_ERR,
        ' which shows a message box and returns False.
        msg = rm.Open("ASRL6::INSTR")
        ioAgltPS.IO = msg
        Aglnt_PS = GetInstrumentID()
        Return True
INIT_ERR:
        MessageBox.Show("Open failed on COM 6 ", "Power Supply", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return False
    End Function

    Private Function GetInstrumentID() As String
        Dim s As String
        ioAgltPS.WriteString("*IDN?", True)
        s = ioAgltPS.ReadString
        If s <> "" Then
            ' Keeps the second comma-separated field of the identification reply. An empty reply
            ' yields an error text instead, so the caller gets a string either way.
            s = ExtractStr(s, 2)
            Return s
        Else
            Return "Error : Could not read ID of instrument"
        End If
    End Function

    Function PWRE3649_Error() As String
        ' Goes through Writte_E3649A with a 20 ms wait, so a communication failure returns the
        ' text ERROR instead of raising inside the error handlers that call this.
        Return Writte_E3649A("SYST:ERR?", True, 20)
    End Function

    Sub PWRE3649_RST()
        ioAgltPS.WriteString("*RST", True)
    End Sub

    ' E3649A Single Output Power Supply Read/Write
    Function PWRE3649_WR(ByVal Type As String, ByVal Output As Short, ByVal Value As Single) As Boolean

        Dim CmdStr As String
        Dim Pass As Boolean = False
        Dim Result As Boolean = True

        On Error GoTo PS_ERR
        ' The output is selected before Type is checked, so an unknown Type still changes the
        ' selected output even though the function then returns False.
        CmdStr = "INST:SEL OUT" & CStr(Output)
        ioAgltPS.WriteString(CmdStr, True)

        Select Case Type
            Case "VOUT" ' Write output Value
                CmdStr = "VOLT " & CStr(Value)
            Case "IOUT" ' Write current write value
                CmdStr = "CURR " & CStr(Value)
            Case "OUTPUT" ' Write output status
                ' Any nonzero Value switches the output on; only exactly 0 switches it off.
                If Value = 0 Then CmdStr = "OUTP:STAT OFF" Else CmdStr = "OUTP:STAT ON"
            Case Else
                Return False
        End Select
        Delay_Miliseconds(200)
        ioAgltPS.WriteString(CmdStr, True)
        Return Result

PS_ERR:
        T_AG34980A.Error_Message = "Error in PWRE3649_WR. Command Type = " & Type & Chr(13) & "Output = " & CStr(Output) & ". Value = " & CStr(Value) _
        & vbCr & "E3649A PS Error = " & PWRE3649_Error() _
        & vbCr & "Error Description = " & Err.Description
        MsgBox(T_AG34980A.Error_Message, , "ERROR with E3649A Power Supply")
        Return False

    End Function

    ' E3649A Single Output Power Supply Read/Write
    Function PWRE3649_RD(ByVal Type As String, ByVal Output As UShort, ByRef Result As Single) As Boolean

        Dim CmdStr As String
        Dim Value(2) As Single
        Dim Pass As Boolean = False
        Dim Result_Return As Boolean = True

        On Error GoTo PS_ERR
        CmdStr = "INST:SEL OUT" & CStr(Output)
        ioAgltPS.WriteString(CmdStr, True)

        Select Case Type
            Case "VREAD"
                CmdStr = "MEAS:VOLT?"
            Case "IREAD"
                CmdStr = "MEAS:CURR?"
            Case "OUTPUT?"
                CmdStr = "OUTP:STAT?"
            Case Else
                Return False
        End Select
        Delay_Miliseconds(200)
        ioAgltPS.WriteString(CmdStr, True)
        Delay_Miliseconds(200)
        Result = ioAgltPS.ReadString

        Return Result_Return

PS_ERR:
        T_AG34980A.Error_Message = "Error in PWRE3649_RD. Command Type = " & Type & Chr(13) & "Output = " & CStr(Output) _
        & vbCr & "E3649A PS Error = " & PWRE3649_Error() _
        & vbCr & "Error Description = " & Err.Description
        MsgBox(T_AG34980A.Error_Message, , "ERROR with E3649A Power Supply")
        Return False
    End Function

    ''' <summary>
    ''' Plain data holder for a supply's identity, the voltage and current of two outputs, output
    ''' state, selected output and last error text.
    ''' </summary>
    Public Class Agilent_Power_Supply
        Public Name As String
        Public Model As String
        Public Volts_1 As Single
        Public Volts_2 As Single
        Public Current_1 As Single
        Public Current_2 As Single
        Public Output_On As Boolean
        Public Out_Selected As String
        Public PS_Error As String

    End Class

    ''' <summary>
    ''' Sends Command and, when Read is True, waits Delay milliseconds before returning the reply.
    ''' Write-only calls return the text 0, and any VISA error returns ERROR.
    ''' </summary>
    Function Writte_E3649A(ByVal Command As String, ByVal Read As Boolean, ByVal Delay As UInt16) As String

        On Error GoTo COMMERROR
        If Read Then
            ioAgltPS.WriteString(Command, True)
            Delay_Miliseconds(Delay)
            Return ioAgltPS.ReadString
        Else
            ioAgltPS.WriteString(Command, True)
            Return CStr(0)
        End If

COMMERROR:
        Return "ERROR"
    End Function
 
    Sub E3649A_SETTINGS_RD(ByRef Volts As Single, ByRef Current As Single, ByVal Output As Short)
        Dim Str_Out As String
        Dim StrLen As Integer
        Dim Pass As Boolean

        Pass = False
        On Error GoTo PS_ERR
        ioAgltPS.WriteString("INST:SEL?", True)
        Str_Out = ioAgltPS.ReadString
        ' Only the first five characters of the INST:SEL? reply are compared, and the output is
        ' reselected (with a 200 ms settle) only when the reply names the other output.
        Str_Out = Mid(Str_Out, 1, 5)
        If (Str_Out = "OUTP1" And Output = 2) Or (Str_Out = "OUTP2" And Output = 1) Then
            Str_Out = "INST:SEL OUT" & CStr(Output)
            ioAgltPS.WriteString(Str_Out, True)
            Delay_Miliseconds(200)
        End If
        ioAgltPS.WriteString("APPL?", True)
        Str_Out = ioAgltPS.ReadString
        StrLen = Len(Str_Out)
        ' The APPL? reply is parsed by fixed position: characters 2 to 8 become Volts and
        ' characters 10 to 16 become Current. A reply of a different width shifts both values, or
        ' makes CSng raise, which lands in PS_ERR.
        Volts = CSng(Mid(Str_Out, 2, 7))
        Current = CSng(Mid(Str_Out, 10, 7))
        Exit Sub
PS_ERR:
        T_AG34980A.Error_Message = "Error in E3649A_SETTINGS_RD. " & vbCr & "E3649A PS Error = " & PWRE3649_Error() _
        & vbCr & "Error Description = " & Err.Description
        MsgBox(T_AG34980A.Error_Message, , "ERROR with E3649A Power Supply")
        Exit Sub
    End Sub
End Module
