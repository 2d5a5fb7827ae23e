''' <summary>
''' Keeps the SD card logging settings held in device registers in module-level variables, and
''' writes them back. Each read routine fetches a block of registers through ReadRegisters into the
''' shared ReadData buffer and unpacks it, changing the variables only when the read succeeds. Each
''' write routine packs the variables into Int16 arrays for WriteMultipleRegisters and shows a
''' message box on failure. A 32-bit value spans two registers, high word first.
''' </summary>
Module SDCard

    Public SDCardSize As Integer
    Public SDCardFree As Integer
    Public SDLogEnabled As Boolean
    Public SDInterval As Int64
    Public SDSampleQty As Int64
    Public SDFileName As String
    Public SDTime As Single
    Public SDTimeStart As Single
    Public SDTimeLeft As Single

    ''' <summary>
    ''' Four start/quantity pairs, stored in alternating registers from SDSrartAddr onward.
    ''' </summary>
    Public SDStartAddr(3) As UInt16
    Public SDAddrQty(3) As UInt16
    Public SDLogStarted As Boolean = False

    Public SDCardPresent As Boolean = False

    Public SDCardFunction As Boolean = True

    Public Const SDFileNameAddr As Integer = 1000
    Public Const SDSrartAddr As Integer = 1020
    Public Const SDSrartRegQtyAddr As Integer = 1021

    Public Const SDIntervalAddr As Integer = 1030

    Public Const SDStartLogAddr As Integer = 1040

    Public Const SDCardDetails As Integer = 1050

    Sub ReadSDAddresses()
        Dim i As Int32
        If ReadRegisters(SDSrartAddr, ReadData, 8) Then
            For i = 0 To 6 Step 2
                ' For i = 0, 2, 4, 6, i / 2 gives slots 0 to 3, so ReadData(4) and ReadData(5)
                ' fill slot 2.
                SDStartAddr(i / 2) = INT16toUINT16(ReadData(i))
                SDAddrQty(i / 2) = ReadData(i + 1)
            Next
        End If
    End Sub

    Sub ReadSDIntervalCount()
        If ReadRegisters(SDIntervalAddr, ReadData, 4) Then
            ' The high word is multiplied by 65536 and added to the low word, so registers 1 and
            ' 10 give 65546.
            SDInterval = (INT16toUINT16(ReadData(0))) * 65536.0 + INT16toUINT16(ReadData(1))
            SDSampleQty = (INT16toUINT16(ReadData(2))) * 65536.0 + INT16toUINT16(ReadData(3))
        End If
    End Sub

    Sub ReadSDFileName()
        Dim i As Int32

        On Error GoTo Exit_Proc

        If ReadRegisters(SDFileNameAddr, ReadData, 11) Then
            SDFileName = ""
            For i = 0 To 11 - 1
                ' Reading stops at the first ".", which drops the extension that WriteSDFileName
                ' appends. An error raised in the loop jumps to Exit_Proc, leaving an empty name.
                If (Chr(ReadData(i))) <> "." Then
                    SDFileName = SDFileName & Chr(ReadData(i))
                Else
                    Exit For
                End If
            Next
        End If
        Exit Sub

Exit_Proc:

        SDFileName = ""

    End Sub

    Sub ReadSDLogStatus()
        If ReadRegisters(SDStartLogAddr, ReadData, 1) Then
            SDLogEnabled = (ReadData(0) <> 0)
        End If

    End Sub

    Sub ReadSDCardDetails()

        If ReadRegisters(SDCardDetails, ReadData, 5) Then
            ' The first register must be 0 or 1. Any other value clears SDCardFunction and leaves
            ' the size and free values unchanged. This routine never sets SDCardFunction back to
            ' True.
            If ReadData(0) = 1 Or ReadData(0) = 0 Then
                SDCardPresent = (ReadData(0) <> 0)
                ' The result is divided by 1000 and stored as an Integer, so registers 1 and 34464
                ' (100000) give 100.
                SDCardSize = ((INT16toUINT16(ReadData(1))) * 65536.0 + INT16toUINT16(ReadData(2))) / 1000.0
                SDCardFree = ((INT16toUINT16(ReadData(3))) * 65536.0 + INT16toUINT16(ReadData(4))) / 1000.0
            Else
                SDCardFunction = False
            End If

        End If

    End Sub

    Sub WriteSDStartLog(ByVal Value As Int16)
        WriteSingleRegister(SDStartLogAddr, Value)
        ' The flag follows Value without checking the result of the write.
        SDLogEnabled = (Value <> 0)
    End Sub

    Sub WriteSDFileName(ByVal FileName As String)
        Dim i As Int16
        Dim T(11) As Int16

        ' After the loop, i is the number of characters copied. For "DATA" it is 4, so the
        ' extension fills T(4) to T(7).
        For i = 0 To Math.Min(Len(FileName), 7) - 1
            T(i) = Asc(Mid(FileName, i + 1, 1))
        Next
        ' Appends four characters after the name. The first, 46, is the "." that ReadSDFileName
        ' stops at. The name plus these four must fit the 11 registers sent, so only the first 7
        ' characters of the name are sent.
        T(i) = 46
        T(i + 1) = 116
        T(i + 2) = 120
        T(i + 3) = 116

        If Not WriteMultipleRegisters(SDFileNameAddr, T, 11) Then
            MsgBox("Error writing File Name. Please check the values and try again.", MsgBoxStyle.Critical)
        End If

    End Sub

    Sub WriteSDInterval_Count()
        Dim Storage(4) As Int16
        ' Uses the same high/low layout that ReadSDIntervalCount unpacks.
        Int32_to_2_Int16(SDInterval, Storage(0), Storage(1))
        Int32_to_2_Int16(SDSampleQty, Storage(2), Storage(3))

        If Not WriteMultipleRegisters(SDIntervalAddr, Storage, 4) Then        'write 4 elements (32 bit values)
            MsgBox("Error writing Interval and Sample Quantity. Please check the values and try again.", MsgBoxStyle.Critical)
        End If

    End Sub

    Sub WriteSDAddresses()
        Dim Storage(8) As Int16
        Dim i As Int16
        For i = 0 To 6 Step 2
            Storage(i) = UINT16toINT16(SDStartAddr(i / 2))
            Storage(i + 1) = UINT16toINT16(SDAddrQty(i / 2))
        Next
        If Not WriteMultipleRegisters(SDSrartAddr, Storage, 8) Then
            MsgBox("Error writing Start Address and Address Quantity. Please check the values and try again.", MsgBoxStyle.Critical)
        End If
    End Sub

    Sub Int32_to_2_Int16(ByVal Value As Int32, ByRef HighInt16 As Int16, ByRef LowInt16 As Int16)

        ' For 70000 this gives a high word of 1 and a low word of 4464. Values up to 65535 set
        ' only the low word, so the high word keeps the caller's value, which is zero in the fresh
        ' Storage array.
        If Value > 65535 Then
            HighInt16 = UINT16toINT16(Value >> 16)
            LowInt16 = UINT16toINT16(Value And 65535)
        Else
            LowInt16 = UINT16toINT16(Value)
        End If

    End Sub

End Module
