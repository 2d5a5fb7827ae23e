''' <summary>
''' Shows analog input readings in a grid, either as one buffered scan with Max, Min and Avg rows or
''' as a log that grows by one row per call. Each fill routine writes a cell in one of three forms.
''' When Main's volts box is checked, it writes a temperature (CJC channels) or a voltage; otherwise
''' it writes the raw value. It then scrolls so the newest rows stay in view. The mode text in
''' Main.cboScanMode decides which menu items work. Start sets Main.ckDisplayData, and Stop or
''' closing the form clears it.
''' </summary>
Public Class Read_Display

    Private Display_Height As UInt16 = 60

    ''' <summary>
    ''' Channels maps each grid column to a channel number, which picks that channel's Analog_In
    ''' settings. Scan.Chan_List_Readings is indexed by column, then by reading. The columns and
    ''' rows are rebuilt from scratch on every call.
    ''' </summary>
    Public Sub Load_Buffer_Read(ByRef Channels() As Short, ByVal Chan_Qty As Short, ByVal Read_Qty As Short)
        Dim Temp, Temp_Min As Short
        Dim Temp_Int As Integer
        Dim Cnt1, Cnt2, Cnt3 As Integer

        dgvDataDisplay.Columns.Clear()

        For Cnt1 = 0 To Chan_Qty - 1
            dgvDataDisplay.Columns.Add(Cnt1, "Ch " & Channels(Cnt1))
        Next Cnt1
        Cnt3 = 0

        ' The count includes the grid's empty new row, so four more than the readings make room
        ' for Max, Min and Avg.
        dgvDataDisplay.RowCount = Read_Qty + 4
        For Cnt2 = 0 To Read_Qty - 1
            dgvDataDisplay.Rows(Cnt2).HeaderCell.Value = (Cnt2 + 1).ToString
            dgvDataDisplay.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
            For Cnt1 = 0 To Chan_Qty - 1
                ' With CJC enabled, a count becomes Start_Temp plus count times Vresolution times
                ' TC_Resolution, shown to one decimal. Otherwise count times Vresolution is shown
                ' to four decimals. With the box unchecked, the raw count goes in unchanged.
                If Main.ckDisplayVolts.Checked Then
                    If Analog_In(Channels(Cnt1)).CJC_Enable = 1 Then
                        dgvDataDisplay.Rows(Cnt2).Cells(Cnt1).Value = Format(Analog_In(Channels(Cnt1)).Start_Temp + (Scan.Chan_List_Readings(Cnt1, Cnt2)) * Vresolution * Analog_In(Channels(Cnt1)).TC_Resolution, "#0.0")
                    Else
                        dgvDataDisplay.Rows(Cnt2).Cells(Cnt1).Value = Format((Scan.Chan_List_Readings(Cnt1, Cnt2)) * Vresolution, "#0.0000")
                    End If
                Else
                    dgvDataDisplay.Rows(Cnt2).Cells(Cnt1).Value = Scan.Chan_List_Readings(Cnt1, Cnt2)
                End If
                Cnt3 = Cnt3 + 1
            Next Cnt1
        Next Cnt2
        dgvDataDisplay.Rows(Read_Qty).HeaderCell.Value = "Max"
        dgvDataDisplay.Rows(Read_Qty + 1).HeaderCell.Value = "Min"
        dgvDataDisplay.Rows(Read_Qty + 2).HeaderCell.Value = "Avg"

        ' Statistics are gathered on raw counts, with the first reading seeding Max and Min. They
        ' are then converted by the same formula as the cells. For readings 100, 104 and 96 this
        ' gives Max 104, Min 96 and Avg 100.
        For Cnt1 = 0 To Chan_Qty - 1
            For Cnt2 = 0 To Read_Qty - 1
                If Cnt2 = 0 Then
                    Temp = Scan.Chan_List_Readings(Cnt1, Cnt2)
                    Temp_Min = Scan.Chan_List_Readings(Cnt1, Cnt2)
                    Temp_Int = Temp_Int + Scan.Chan_List_Readings(Cnt1, Cnt2)
                Else
                    If Temp < Scan.Chan_List_Readings(Cnt1, Cnt2) Then Temp = Scan.Chan_List_Readings(Cnt1, Cnt2)
                    If Temp_Min > Scan.Chan_List_Readings(Cnt1, Cnt2) Then Temp_Min = Scan.Chan_List_Readings(Cnt1, Cnt2)
                    Temp_Int = Temp_Int + Scan.Chan_List_Readings(Cnt1, Cnt2)
                End If
            Next Cnt2
            If Main.ckDisplayVolts.Checked Then
                If Analog_In(Channels(Cnt1)).CJC_Enable = 1 Then
                    dgvDataDisplay.Rows(Read_Qty).Cells(Cnt1).Value = Format(Analog_In(Channels(Cnt1)).Start_Temp + Temp * Vresolution * Analog_In(Channels(Cnt1)).TC_Resolution, "#0.0")
                    dgvDataDisplay.Rows(Read_Qty + 1).Cells(Cnt1).Value = Format(Analog_In(Channels(Cnt1)).Start_Temp + Temp_Min * Vresolution * Analog_In(Channels(Cnt1)).TC_Resolution, "#0.0")
                    dgvDataDisplay.Rows(Read_Qty + 2).Cells(Cnt1).Value = Format(Analog_In(Channels(Cnt1)).Start_Temp + (Temp_Int / Read_Qty) * Vresolution * Analog_In(Channels(Cnt1)).TC_Resolution, "#0.0")
                Else
                    dgvDataDisplay.Rows(Read_Qty).Cells(Cnt1).Value = Format((Temp) * Vresolution, "#0.0000")
                    dgvDataDisplay.Rows(Read_Qty + 1).Cells(Cnt1).Value = Format((Temp_Min) * Vresolution, "#0.0000")
                    dgvDataDisplay.Rows(Read_Qty + 2).Cells(Cnt1).Value = Format((Temp_Int / (Read_Qty)) * Vresolution, "#0.0000")
                End If
            Else
                dgvDataDisplay.Rows(Read_Qty).Cells(Cnt1).Value = Temp
                dgvDataDisplay.Rows(Read_Qty + 1).Cells(Cnt1).Value = Temp_Min
                dgvDataDisplay.Rows(Read_Qty + 2).Cells(Cnt1).Value = Temp_Int / (Read_Qty)
            End If
            ' The sum is shared across columns, so it must be cleared here. Temp and Temp_Min need
            ' no reset, because each column's first reading overwrites them.
            Temp_Int = 0
        Next Cnt1

        'Adjust the display to the last lines
        Cnt1 = dgvDataDisplay.DisplayedRowCount(False)
        ' Setting the top row to RowCount minus the visible count brings the last rows into view:
        ' with 50 rows and 20 visible, row 30 becomes the top. Nothing moves unless more than one
        ' row is hidden.
        If (dgvDataDisplay.RowCount - Cnt1) > 1 Then
            Cnt1 = dgvDataDisplay.RowCount - (Cnt1)
            dgvDataDisplay.FirstDisplayedScrollingRowIndex = Cnt1
        End If

    End Sub

    ''' <summary>
    ''' Logs one snapshot of channels 0 to 11 per call, taken from Analog_In rather than from a scan
    ''' buffer.
    ''' </summary>
    Public Sub Log_Continuous_Chans()
        Dim Cnt1, Cnt2 As Short
        ' A table left from a buffer read has other columns, so it is set up again as well.
        If dgvDataDisplay.ColumnCount <> 12 Then     'Run the Initial config of the table
            ' The call that builds the columns adds no row, so its readings are not shown.
            dgvDataDisplay.Columns.Clear()
            For Cnt1 = 0 To 11
                dgvDataDisplay.Columns.Add(Cnt1, "Ch " & Cnt1)
            Next Cnt1
        Else
            ' The row filled is the one just before the empty new row, at index RowCount - 2. When
            ' RowCount goes from 5 to 6, row 4 is filled and headed "5".
            dgvDataDisplay.RowCount += 1
            Cnt2 = CShort(dgvDataDisplay.RowCount)
            dgvDataDisplay.Rows(Cnt2 - 2).HeaderCell.Value = (Cnt2 - 1).ToString
            dgvDataDisplay.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
            For Cnt1 = 0 To 11
                If Main.ckDisplayVolts.Checked Then
                    ' Voltage is taken as already in volts, so only TC_Resolution and Start_Temp
                    ' are applied.
                    If Analog_In(Cnt1).CJC_Enable = 1 Then
                        dgvDataDisplay.Rows(Cnt2 - 2).Cells(Cnt1).Value = Format(Analog_In(Cnt1).Start_Temp + Analog_In(Cnt1).Voltage * Analog_In(Cnt1).TC_Resolution, "#0.0")
                    Else
                        dgvDataDisplay.Rows(Cnt2 - 2).Cells(Cnt1).Value = Format(Analog_In(Cnt1).Voltage, "#0.0000")
                    End If
                Else
                    ' Values 0 to 3 select the reading, min, max or average. Any other value
                    ' leaves the cells empty.
                    If Analog_In_DType = 0 Then
                        dgvDataDisplay.Rows(Cnt2 - 2).Cells(Cnt1).Value = Analog_In(Cnt1).Reading
                    ElseIf Analog_In_DType = 1 Then
                        dgvDataDisplay.Rows(Cnt2 - 2).Cells(Cnt1).Value = Analog_In(Cnt1).Read_Min_B
                    ElseIf Analog_In_DType = 2 Then
                        dgvDataDisplay.Rows(Cnt2 - 2).Cells(Cnt1).Value = Analog_In(Cnt1).Read_Max_B
                    ElseIf Analog_In_DType = 3 Then
                        dgvDataDisplay.Rows(Cnt2 - 2).Cells(Cnt1).Value = Analog_In(Cnt1).Read_Avg_B
                    End If
                End If
            Next Cnt1
        End If
        Cnt1 = dgvDataDisplay.DisplayedRowCount(False)
        If (dgvDataDisplay.RowCount - Cnt1) > 1 Then
            Cnt1 = (dgvDataDisplay.RowCount - Cnt1)
            dgvDataDisplay.FirstDisplayedScrollingRowIndex = Cnt1
        End If
    End Sub

    ''' <summary>
    ''' Both loops run from 0 to Qty inclusive, so Qty + 1 columns are made and Data needs at least
    ''' Qty + 1 entries.
    ''' </summary>
    Public Sub Log_Continuous(ByVal Qty As Int16, ByRef Data() As Short)
        Dim Cnt1 As Int16
        Dim Cnt2 As Int16
        ' Columns are added only while the grid has no rows. That first call logs nothing, and
        ' each later call appends one row.
        If dgvDataDisplay.RowCount = 0 Then     'Run the Initial config of the table
            For Cnt1 = 0 To Qty
                dgvDataDisplay.Columns.Add(Cnt1, "Ch " & Cnt1)
            Next Cnt1
        Else
            dgvDataDisplay.RowCount += 1
            Cnt2 = CShort(dgvDataDisplay.RowCount)
            dgvDataDisplay.Rows(Cnt2 - 2).HeaderCell.Value = (Cnt2 - 1).ToString
            dgvDataDisplay.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
            For Cnt1 = 0 To Qty
                dgvDataDisplay.Rows(Cnt2 - 2).Cells(Cnt1).Value = Data(Cnt1)
            Next Cnt1
        End If
        Cnt1 = dgvDataDisplay.DisplayedRowCount(False)
        If (dgvDataDisplay.RowCount - Cnt1) > 1 Then
            Cnt1 = dgvDataDisplay.RowCount - Cnt1
            dgvDataDisplay.FirstDisplayedScrollingRowIndex = Cnt1
        End If
    End Sub

    Private Sub Read_Display_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Main.ckDisplayData.Checked = False
    End Sub

    Private Sub Read_Display_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Noise_Analisys.Visible Then Noise_Analisys.Close()
        ' CONTIN disables Start but leaves Stop usable. BUFFER and CONFIG disable both, and any
        ' other mode text leaves both as they are.
        If Main.cboScanMode.Text = "CONTIN" Then
            StartToolStripMenuItem.Enabled = False
        ElseIf Main.cboScanMode.Text = "BUFFER" Or Main.cboScanMode.Text = "CONFIG" Then
            StartToolStripMenuItem.Enabled = False
            StopToolStripMenuItem.Enabled = False
        End If
        UpdateDisplay()
    End Sub

    Private Sub Read_Display_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        UpdateDisplay()
    End Sub

    Private Sub UpdateDisplay()
        ' The grid fills the form less 2.3 times its own offset on each axis. A grid at X 12 in a
        ' form 600 wide gets a width of 600 - 27.6, rounded to 572.
        dgvDataDisplay.Height = Me.Height - (dgvDataDisplay.Location.Y * 2.3)
        dgvDataDisplay.Width = Me.Width - (dgvDataDisplay.Location.X * 2.3)
    End Sub

    Private Sub StartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartToolStripMenuItem.Click
        ' Start and Stop act only in CONTIN mode and swap which of the two items is enabled.
        If Main.cboScanMode.Text = "CONTIN" Then
            Main.ckDisplayData.Checked = True
            StartToolStripMenuItem.Enabled = False
            StopToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub StopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopToolStripMenuItem.Click
        If Main.cboScanMode.Text = "CONTIN" Then
            Main.ckDisplayData.Checked = False
            StartToolStripMenuItem.Enabled = True
            StopToolStripMenuItem.Enabled = False
        End If
    End Sub
End Class
