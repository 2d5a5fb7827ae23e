' Controls an instrument over VISA, addressed by a resource string read from the test XML.
' INIT_AG34980A opens the session, and every later call sends SCPI text through the shared
' ioAG34980A formatter, so it must succeed before anything else is called. Writte_AG34980A is the
' common write or write-then-read path used by the error query and card detection.
' DETECT_34980A_CARDS fills per-model slot arrays and Cards_Array from slot type queries, and the
' Get_Value and Get_Text routines split comma-separated replies into arrays.
Option Explicit On

Imports Ivi.Visa.Interop
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms

Module T_AG34980A

    Private ioAG34980A As Ivi.Visa.Interop.FormattedIO488 = New Ivi.Visa.Interop.FormattedIO488Class()
    Private rm As Ivi.Visa.Interop.ResourceManager = New Ivi.Visa.Interop.ResourceManagerClass()
    Private msg As Ivi.Visa.Interop.IMessage

    Public AG34980A_Name As String
    ''' <summary>
    ''' Cards_Array holds one description per slot, with index 0 for slot 1 through index 7 for slot
    ''' 8.
    ''' </summary>
    Public No_Card_Slot(7) As UShort
    Public Cards_Array(7) As String
    Public Error_Message As String

    Public Function INIT_AG34980A() As Boolean
        Dim Open_Sucess As Boolean
        Dim rsrc As String
        Dim x As UShort
        Dim Result As Double
        Dim Strdata As String
        Dim I As Integer

        On Error GoTo errOpen

        rsrc = ReadTestXML("Agilent34980A")

        ' A missing resource string returns False without a message box. Errors after this point
        ' jump to errOpen, which shows the resource name.
        If rsrc = Nothing Then
            Open_Sucess = False
            Return Open_Sucess
        End If

        msg = rm.Open(rsrc)
        ioAG34980A.IO = msg

        'Open name of instrument
        AG34980A_Name = GetInstrumentID()
        Open_Sucess = True

        Return Open_Sucess

errOpen:
        MessageBox.Show("Open failed on " & rsrc, "Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Open_Sucess = False

        Return Open_Sucess
    End Function

    ''' <summary>
    ''' Sends a reset, waits 400 ms, then reads the identification reply. Calling it therefore
    ''' resets the instrument, and INIT_AG34980A relies on this at connect time.
    ''' </summary>
    Public Function GetInstrumentID() As String
        Dim devResponse As String
        '*RST command Reset the Instrument
        ioAG34980A.WriteString("*RST", True)
        Delay_Miliseconds(400)
        '*IDN? command identify the instrument mode  
        ioAG34980A.WriteString("*IDN?", True)
        devResponse = ioAG34980A.ReadString()
        If devResponse <> "" Then GetInstrumentID = ExtractStr(devResponse, 2) Else GetInstrumentID = "Error : Could not read ID of instrument"
    End Function

    ''' <summary>
    ''' Collects characters from Position up to a comma and leaves Position just past it. For
    ''' example, with "1,2" and Position 1 it returns "1" and moves Position to 3.
    ''' </summary>
    Private Function Get_Value(ByVal DataStr As String, ByRef Position As Short) As String

        Dim Value As String = Nothing
        Dim tmpData As String

        tmpData = Mid(DataStr, Position, 1)

        Do While tmpData <> "," And Position < Len(DataStr)
            Value = Value & tmpData
            Position = Position + 1
            tmpData = Mid(DataStr, Position, 1)
        Loop

        Position = Position + 1

        Return Value
    End Function


    Public Sub Reset_AG34980A_Card(ByVal Slot As Short)

        Dim Str_Command As String

        ' Slot 9 means all slots: 1 through 8 are sent one by one with 50 ms between them. Values
        ' outside 1 to 9 send nothing.
        If Slot = 9 Then
            For Slot = 1 To 8
                Str_Command = "SYST:CPON " & Slot
                ioAG34980A.WriteString(Str_Command, True)
                Delay_Miliseconds(50)
            Next
        ElseIf Slot > 0 And Slot < 9 Then
            Str_Command = "SYST:CPON " & Slot
            ioAG34980A.WriteString(Str_Command, True)
        End If
    End Sub

    ''' <summary>
    ''' With Read True it writes, waits Delay ms, then returns the reply. Otherwise it only writes
    ''' and returns "0". Any COM error from either path returns the text "ERROR".
    ''' </summary>
    Public Function Writte_AG34980A(ByVal Command As String, ByVal Read As Boolean, ByVal Delay As Integer) As String

        On Error GoTo ErrorHandler

        Dim Str_Response As String

        If Read = True Then
            ioAG34980A.WriteString(Command, True)
            Delay_Miliseconds(Delay)
            Str_Response = ioAG34980A.ReadString()
        Else
            ioAG34980A.WriteString(Command, True)
            Str_Response = 0
        End If

        Return Str_Response

ErrorHandler:
        Return "ERROR"

    End Function

    Public Function AG34980A_Get_Error() As String

        Dim Str_Response As String
        Dim Str_Command As String

        Str_Command = "SYST:ERR?"

        Str_Response = Writte_AG34980A(Str_Command, True, 10)
        Return Str_Response

    End Function

    Public Sub DETECT_34980A_CARDS()

        Dim Str_Card As String
        Dim I As UShort
        Dim X As UShort
        Dim Str_Response As String

        'Zero the array
        Array.Clear(MUX34922A, 0, 8)
        Array.Clear(RLY34937A, 0, 8)
        Array.Clear(DIO34950A, 0, 8)
        Array.Clear(DAC34951A, 0, 8)

        'Detect all the cards that are
        For I = 1 To 8

            Str_Card = "SYST:CTYP? " & I
            Str_Response = Writte_AG34980A(Str_Card, True, 100)
            ' The value ExtractStr returns for field 2 of the type reply is matched against the
            ' card model numbers. A reply of "0" marks the slot vacant, and any other model leaves
            ' its Cards_Array entry unchanged.
            Str_Response = ExtractStr(Str_Response, 2)

            Select Case Str_Response

                Case "34922A"

                    For X = 0 To 7

                        If MUX34922A(X) = 0 Then
                            ' The slot number times 1000 is stored in the first free entry; for
                            ' example, a 34922A in slot 3 found first gives MUX34922A(0) = 3000.
                            ' Setting X to 8 ends the For loop after this entry.
                            MUX34922A(X) = I * 1000
                            X = 8

                        End If
                    Next
                    Cards_Array(I - 1) = "Slot " & I & ". MUX34922A Card"
                Case "34937A"

                    For X = 0 To 7
                        If RLY34937A(X) = 0 Then
                            RLY34937A(X) = I * 1000
                            X = 8
                        End If
                    Next
                    Cards_Array(I - 1) = "Slot " & I & ". RLY34937A Card"
                Case "34950A"

                    For X = 0 To 7
                        If DIO34950A(X) = 0 Then
                            DIO34950A(X) = I * 1000
                            X = 8
                        End If
                    Next
                    Cards_Array(I - 1) = "Slot " & I & ". DIO34950A Card"
                Case "34951A"

                    For X = 0 To 7
                        If DAC34951A(X) = 0 Then
                            DAC34951A(X) = I * 1000
                            X = 8
                        End If
                    Next
                    Cards_Array(I - 1) = "Slot " & I & ". DAC34951A Card"
                Case "0" : Cards_Array(I - 1) = "Slot " & I & ". Is Vacant."
            End Select

        Next

    End Sub

    ''' <summary>
    ''' Splits a reply on commas and line feeds into Rtrn_Data, converting each field to Single, and
    ''' stops at a carriage return. It returns True only when the field count equals Qty. For
    ''' example, "1,2" followed by a line feed yields 1 and 2, so with Qty 2 it returns True.
    ''' </summary>
    Public Function Get_Value(ByVal DataStr As String, ByVal Qty As UShort, ByRef Rtrn_Data() As Single) As Boolean

        Dim I As Short
        Dim Position As Short = 1
        Dim tmpStr As String = ""
        Dim Success As Boolean = False

        I = 0
        Do While Position <= Len(DataStr)

            Dim tmpData As String
            Dim Value As String = Nothing

            tmpData = Mid(DataStr, Position, 1)
            If tmpData = vbCr Then Exit Do

            ' The inner loop stops at a separator or at the last character position. The outer
            ' step past the separator then starts the next field.
            Do While tmpData <> "," And tmpData <> vbLf And Position < Len(DataStr)
                Value = Value & tmpData
                Position = Position + 1
                tmpData = Mid(DataStr, Position, 1)
            Loop

            Rtrn_Data(I) = Value
            I = I + 1
            Position = Position + 1
        Loop

        If I = Qty Then Success = True

        Return Success

    End Function

    ''' <summary>
    ''' Works like the numeric Get_Value but keeps the fields as strings and also treats a carriage
    ''' return as a field separator inside the inner loop.
    ''' </summary>
    Public Function Get_Text(ByVal DataStr As String, ByVal Qty As UShort, ByRef Rtrn_Data() As String) As Boolean
        Dim I As Short
        Dim Position As Short = 1
        Dim tmpStr As String = ""
        Dim Success As Boolean = False

        I = 0
        Do While Position <= Len(DataStr)

            Dim tmpData As String
            Dim Value As String = Nothing

            tmpData = Mid(DataStr, Position, 1)
            If tmpData = vbCr Then Exit Do

            Do While tmpData <> "," And tmpData <> vbLf And tmpData <> vbCr And Position < Len(DataStr)
                Value = Value & tmpData
                Position = Position + 1
                tmpData = Mid(DataStr, Position, 1)
            Loop

            Rtrn_Data(I) = Value
            I = I + 1
            Position = Position + 1
        Loop

        ' Success depends only on the count matching. Rtrn_Data must already be sized for every
        ' field in the reply, because the index is never checked against its length.
        If I = Qty Then Success = True

        Return Success

    End Function

End Module
