''' <summary>
''' Builds switching commands for up to eight relay cards in a mainframe and sends them through
''' T_AG34980A.Writte_AG34980A. RLY34937A holds one entry per slot, at index slot - 1. A slot
''' accepts switching only when its entry is at least slot*1000, and that entry serves as the card's
''' channel base. Callers pass a system-wide channel number, where slot n covers channels 32*(n-1)+1
''' to 32*n. Extract_StartChan turns it into the card-addressed number and clips the quantity before
''' any command is built.
''' </summary>
Module T_RLY_34937A

    Public RLY34937A(7) As UShort
    ''' <summary>
    ''' Passed as the delay argument with every mainframe command sent from this module.
    ''' </summary>
    Dim Delay As UInt16 = 15

    Sub RLY34937A_RST(ByVal Card As UShort)
        Dim CmdStr As String
        ' Only slots with a nonzero entry get the SYST:CPON command; Card is 1-based.
        If RLY34937A(Card - 1) > 0 Then
            CmdStr = "SYST:CPON " & CStr(Card)
            T_AG34980A.Writte_AG34980A(CmdStr, False, Delay)
        End If
    End Sub
    ' Update 34937A Card Status

    Public Function RLY34937A_WR(ByVal Type As String, ByVal Start_Chan As UShort, ByVal Qty As Byte) As Boolean
        Dim CmdStr As String = ""
        Dim Result As Boolean = True

        On Error GoTo A37937_ERR
        ' Start_Chan and Qty come back rewritten by Extract_StartChan, so the commands below use
        ' the card-addressed channel and the clipped quantity.
        If Extract_StartChan(Start_Chan, Qty) = False Then Return False

        Select Case Type
            Case "CLOSE"
                If Qty > 1 Then
                    ' A range covers Qty channels: start 1005 with Qty 4 gives ROUT:CLOS
                    ' (@1005:1008).
                    CmdStr = "ROUT:CLOS (@" & CStr(Start_Chan) & ":" & CStr((Start_Chan + (Qty - 1))) & ")"
                Else
                    CmdStr = "ROUT:CLOS (@" & CStr(Start_Chan) & ")"
                End If
            Case "OPEN"
                If Qty > 1 Then
                    CmdStr = "ROUT:OPEN (@" & CStr(Start_Chan) & ":" & CStr((Start_Chan + (Qty - 1))) & ")"
                Else
                    CmdStr = "ROUT:OPEN (@" & CStr(Start_Chan) & ")"
                End If
            Case "XCLOSE"
                ' XCLOSE ignores Qty and addresses only the start channel.
                CmdStr = "ROUT:CLOS:EXCL (@" & CStr(Start_Chan) & ")"
            Case Else
                ' An invalid Type sends nothing; it shows a message and returns False.
                Result = False
        End Select
        If Result Then
            T_AG34980A.Writte_AG34980A(CmdStr, False, Delay)
        Else
            CmdStr = "Command - " & Type & " - is invalid"
            MsgBox(CmdStr, , "Invalid command to 34937A Card")
        End If
        Return Result
A37937_ERR:
        T_AG34980A.Error_Message = "Error in RLY34937A_WR. Command Type = " & Type & Chr(13) & "Start Channel = " & CStr(Start_Chan) & ". Quantity = " & _
               CStr(Qty) & vbCr & "AG34980A Error = " & T_AG34980A.AG34980A_Get_Error() & vbCr & "Error Description = " & Err.Description
        MsgBox(T_AG34980A.Error_Message, , "ERROR with 34937A Card")
        Return False
    End Function

    Public Function RLY34937A_RD(ByVal Type As String, ByVal Start_Chan As UShort, ByVal Qty As Byte, ByRef Result() As Single) As Boolean
        ' Update 34937A Card Status
        Dim CmdStr As String
        Dim Rtn_Str As String
        Dim CmpltFlg As Boolean = False
        Dim Result_Return As Boolean = True
        Dim Tries As UShort
        CmdStr = ""
        On Error GoTo A37937_ERR
        If Extract_StartChan(Start_Chan, Qty) = False Then Return False

        ' Retries the query up to four times while Get_Value cannot parse Qty values into Result,
        ' showing the mainframe's error text after each failed try. Tries starts at zero.
        While CmpltFlg = False And Tries < 4
            Select Case Type
                Case "CLOSE?"                       'Read status
                    If Qty > 1 Then
                        CmdStr = "ROUT:CLOS? (@" & CStr(Start_Chan) & ":" & CStr((Start_Chan + (Qty - 1))) & ")"
                    Else
                        CmdStr = "ROUT:CLOS? (@" & CStr(Start_Chan) & ")"
                    End If
                Case "OPEN?"
                    If Qty > 1 Then
                        CmdStr = "ROUT:OPEN? (@" & CStr(Start_Chan) & ":" & CStr((Start_Chan + (Qty - 1))) & ")"
                    Else
                        CmdStr = "ROUT:OPEN? (@" & CStr(Start_Chan) & ")"
                    End If
                Case Else
                    Result_Return = False
            End Select
            If Result_Return Then
                Rtn_Str = T_AG34980A.Writte_AG34980A(CmdStr, True, Delay)
                CmpltFlg = T_AG34980A.Get_Value(Rtn_Str, Qty, Result)
                If CmpltFlg = False Then
                    Tries += 1
                    MsgBox(T_AG34980A.AG34980A_Get_Error, , "ERROR with 34937A Card")
                End If
            Else
                CmdStr = "Command - " & Type & " - is invalid"
                MsgBox(CmdStr, , "Invalid command to 34937A Card")
                ' An unknown Type leaves the loop at once, so the function returns False without
                ' sending anything.
                Exit While
            End If
        End While
        Return CmpltFlg

A37937_ERR:
        T_AG34980A.Error_Message = "Error in RLY34937A_RD. Command Type = " & Type & Chr(13) & "Start Channel = " & CStr(Start_Chan) & ". Quantity = " & _
              CStr(Qty) & vbCr & "AG34980A Error = " & T_AG34980A.AG34980A_Get_Error() & vbCr & "Error Description = " & Err.Description
        MsgBox(T_AG34980A.Error_Message, , "ERROR with 34937A Card")
        Return False
    End Function

    ''' <summary>
    ''' Converts a system channel number to a card-addressed one and trims Qty so the range stays on
    ''' that card. Both arguments are ByRef and are changed in place.
    ''' </summary>
    Private Function Extract_StartChan(ByRef Start_Chan As UInt16, ByRef Qty As UInt16) As Boolean
        ' extract stating channel, returns false if all the reqested channels are not on the specified card
        Dim Slot As UInt16
        Dim Pass As Boolean = True
        Dim T1, T2 As Boolean

        ' The first slot whose upper bound, Slot*32, reaches Start_Chan decides the outcome; the
        ' loop never continues past that slot.
        For Slot = 1 To 8
            ' Returns False when the slot that holds Start_Chan has no card, or when Start_Chan is
            ' above 8*32, past the last slot.
            T1 = Start_Chan <= Slot * 32
            If T1 = True Then
                T2 = RLY34937A(Slot - 1) >= (Slot * 1000)
                If T2 Then
                    ' Adds the entry less 32*(Slot-1) for the slot whose entry is at least
                    ' Slot*1000. Channel 5 with 1000 at index 0 becomes 1005.
                    Start_Chan += (RLY34937A(Slot - 1) - (32 * (Slot - 1)))
                    Exit For
                Else
                    Pass = False
                    Return Pass
                End If
            ElseIf Slot = 8 Then
                Pass = False
                Return Pass
            End If
        Next

        ' Recovers the channel within the card. Channel 40 on slot 2 with entry 2000 becomes 2008,
        ' which rounds to slot 2, and 2008 - 2000 leaves channel 8.
        Slot = CUShort(System.Math.Round(Start_Chan / 1000))
        Slot = CUShort(Start_Chan - (Slot * 1000))
        ' A range running past channel 32 is shortened: start 8 with Qty 30 gives 38 > 33, so Qty
        ' becomes 25, covering channels 8 to 32.
        T2 = Slot + Qty > 33
        If T2 Then
            T1 = Slot > 33
            If T1 Then Pass = False Else Qty = CUShort(33 - Slot)
        End If

        Return Pass
    End Function

End Module
