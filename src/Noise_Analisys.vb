''' <summary>
''' Measures the spread of readings on one analog channel. A scan takes the chosen number of
''' readings, either as one buffered block or by polling in continuous mode. It sorts them,
''' collapses equal values into a value and occurrence table shown in the grid, and draws that table
''' as bars on Panel1. Load saves the scan mode and channel list and disables the main form. Closing
''' reprograms the saved list, re-enables the main form and restarts its timer, so the two handlers
''' bracket every scan.
''' </summary>
Public Class Noise_Analisys

    ''' <summary>
    ''' Distinct reading values in ascending order, paired index by index with the occurrence counts
    ''' in Noise_Weight; Load_Display fills both.
    ''' </summary>
    Dim Noise_Counts(250) As Short
    Dim Noise_Weight(250) As Short
    ''' <summary>
    ''' Index of the last used entry, not a count: one distinct value leaves it at 0, so the paint
    ''' loop draws Num_Entries + 1 bars.
    ''' </summary>
    Dim Num_Entries As Short = 0
    Dim Progress As Single
    Dim Increment As Single
    ''' <summary>
    ''' Channel list copied at load so that closing can restore it after the scan has narrowed the
    ''' list to one channel.
    ''' </summary>
    Dim Scn_List(48) As Short
    Dim Scn_Count As Short
    ' Readings in the scan on display: the bars' total, whatever the quantity box holds since.
    Dim Noise_Total As Short = 1

    Private Sub Noise_Analisys_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Program_Scan_List(Scn_List, Scn_Count)
        Main.Enabled = True
        Main.tmrMain.Start()
        Main.cboScanMode.Text = ScanMode
    End Sub

    Private Sub Noise_Analisys_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ScanMode = Main.cboScanMode.Text
        ' The main combo shows CONFIG while this form is open; the real mode stays in ScanMode
        ' until closing puts it back.
        Main.cboScanMode.Text = "CONFIG"
        Main.Enabled = False
        If Graph.Visible = True Then
            Graph.Close()
        End If
        If Read_Display.Visible = True Then
            Read_Display.Close()
        End If
        Get_Sample_Config()
        Scn_Count = Scan.List_Qty
        For I As Short = 0 To Scn_Count - 1
            Scn_List(I) = Scan.Chan_List(I)
        Next
    End Sub


    Private Sub btnScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click
        Dim Qty As Short
        pbNoise.Value = 0
        Qty = CShort(cboReadQty.Text)
        If Qty > 250 Then
            cboReadQty.Text = 250
        End If
        If ckContinuous.Checked = False Then
            Buffer_Scan_Noise(CShort(cboScanList.SelectedItem))
        Else
            Continuous_Scan_Noise(CShort(cboScanList.SelectedItem))
        End If

    End Sub

    Private Sub Buffer_Scan_Noise(ByVal Chan As Short)
        Dim Qty As Short
        Set_Scan_Mode(Configuration)
        ' Narrows the scan list to the chosen channel unless the list already holds exactly that
        ' one channel.
        If Scan.List_Qty <> 1 Then
            Scan_Channel_Selected_Only(Chan)
        ElseIf Scan.List_Qty = 1 Then
            If Scan.Chan_List(0) <> Chan Then
                Scan_Channel_Selected_Only(Chan)
            End If
        End If
        If AIN_Sample_Rate <> Rate_60ksps Then
            Set_Sample_Rate(Rate_60ksps)
        End If
        If AIN_Sample_Size <> 100 Then
            Set_Sample_Size(100)
        End If
        Set_Scan_Mode(Buffer)
        Qty = CShort(cboReadQty.Text)
        Dim Data(Qty - 1) As Short
        Read_Buffer(Qty, Data)
        pbNoise.Value = 100
        ' Sorting puts equal readings side by side, which lets Load_Display count them in a single
        ' pass.
        Array.Sort(Data)
        Load_Display(Data, Qty)
    End Sub

    Private Sub Initialize_ProgressBar(ByVal Qty As Short)

        Progress = 0.0
        ' For example, a Qty of 40 gives 2.5 per reading; Update_ProgressBar clamps the bar at 100
        ' so rounding in the sum cannot overshoot.
        Increment = 100.0 / Qty
    End Sub

    Private Sub Update_ProgressBar()
        If Progress + Increment > 100.0 Then
            pbNoise.Value = 100
        Else
            Progress = Progress + Increment
            pbNoise.Value = CInt(Progress)
        End If
    End Sub

    Private Sub Continuous_Scan_Noise(ByVal Chan As Short)
        Dim Data() As Short
        Dim Qty As Short
        Analog_In_DType = 0
        Set_Scan_Mode(Continuous)
        Qty = CShort(cboReadQty.Text)
        Initialize_ProgressBar(Qty)
        ReDim Data(Qty - 1)
        Continuous_Pointer = 0
        ' Each pass reads all analog channels, keeps only the chosen one, then waits 10 ms before
        ' the next reading.
        For I As Short = 0 To Qty - 1
            Get_Analog_Channels_Read()
            Data(I) = Analog_In(Chan).Reading
            Delay_Miliseconds(10)
            Update_ProgressBar()
        Next I
        Set_Scan_Mode(Configuration)
        Array.Sort(Data)
        Load_Display(Data, Qty)
    End Sub

    Private Sub Load_Display(ByRef Data() As Short, ByVal Qty As Short)
        Dim I As Short
        Num_Entries = 0
        Noise_Total = Qty
        ' Run-length counting over sorted data: {3,3,5,5,5,7} gives values 3, 5 and 7 with weights
        ' 2, 3 and 1, and Num_Entries ends at 2.
        Noise_Counts(Num_Entries) = Data(0)
        Noise_Weight(Num_Entries) = 1
        For I = 1 To Qty - 1
            If Noise_Counts(Num_Entries) = Data(I) Then
                Noise_Weight(Num_Entries) += 1
            Else
                Num_Entries += 1
                Noise_Counts(Num_Entries) = Data(I)
                Noise_Weight(Num_Entries) = 1
            End If
        Next I
        dgvNoiseSpectrum.Rows.Clear()
        dgvNoiseSpectrum.RowCount = Num_Entries + 1
        For I = 0 To Num_Entries
            dgvNoiseSpectrum.Rows(I).Cells(0).Value = Noise_Counts(I)
            dgvNoiseSpectrum.Rows(I).Cells(1).Value = Noise_Weight(I)
        Next I
        Panel1.Refresh()
    End Sub


    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        Dim Max_Value As Short
        Dim Spacing As Short
        Dim Scale As Short
        Dim P1_H As Short
        Dim LightGreen_Pen As New Pen(Color.LightGreen, 18)


        ' Grid lines sit at each fifth of the panel height; the pass with I = 6 draws nothing.
        Dim Horz_Divisor As Short = CShort(Panel1.Size.Height / 5)

        For I As Short = 1 To 6
            If I < 6 Then
                e.Graphics.DrawLine(Pens.White, 0, Horz_Divisor * I, Panel1.Size.Width, Horz_Divisor * I)
            End If
        Next
        Max_Value = Noise_Total

        If Num_Entries >= 0 Then
            ' Num_Entries + 2 slots leave a margin at each side, since the bars stand at Spacing
            ' times 1 through Num_Entries + 1.
            Spacing = CShort(Panel1.Size.Width / (Num_Entries + 2))
            P1_H = CShort(Panel1.Size.Height)
            For I As Short = 1 To Num_Entries + 1
                ' Bar height is the value's share of all readings times 203 pixels: a weight of 3
                ' out of 6 readings gives 101.5, which CShort rounds to 102.
                Scale = CShort((Noise_Weight(I - 1) / Max_Value) * 203)
                e.Graphics.DrawLine(LightGreen_Pen, CShort(Spacing * I), P1_H, CShort(Spacing * I), CShort(Panel1.Size.Height - Scale))


            Next
        End If
        LightGreen_Pen.Dispose()

    End Sub

End Class
