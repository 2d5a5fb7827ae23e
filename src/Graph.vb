''' <summary>
''' Plots up to twelve analog input channels, each tied to one checkbox and one waveform plot, and
''' lets the user pause live plotting and scroll back through the read buffers. On load,
''' Declare_Arrays links the controls and picks the starting channels; every redraw after that
''' depends on those links. While running, the public Update_Graph redraws a window that trails
''' Continuous_Pointer. When paused, the scroll bar and the sample-count box choose the window
''' instead. The Stop/Start caption is the shared run flag, and the button pauses or resumes
''' acquisition by changing controls on Main.
''' </summary>
Public Class Graph
    ''' <summary>
    ''' Records what Stop interrupted: 1 means scan mode was switched to index 0, 2 means loop read
    ''' was unchecked. Start restores index 1 only for 1, so the initial 0 restores loop read.
    ''' </summary>
    Dim Stop_Condition As Short
    Dim Update_Timer As Timer = New Timer
    '-------------------------------------------------
    '     DECLARE ARRAYS
    '-------------------------------------------------
    Dim ArrayChanCheck(11) As CheckBox
    ''' <summary>
    ''' Index i of both arrays is channel i (0–11). They stay empty until Declare_Arrays runs on
    ''' load.
    ''' </summary>
    Dim ArrayGraph(11) As NationalInstruments.UI.WaveformPlot
#Region "Form Routines"
    '-#########################################################################################################################
    '-    FORM RELATED ROUTINES
    '-#########################################################################################################################

    Private Sub Graph_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Handing control back to Main: its graph checkbox is cleared and its main timer
        ' restarted.
        Main.ckGraph.Checked = False
        Main.tmrMain.Enabled = True
    End Sub


#End Region

#Region "Graph Routines"
    '-#########################################################################################################################
    '-    GRAPH RELATED ROUTINES
    '-#########################################################################################################################

    '-------------------------------------------------------------------------------
    '     GRAPH_DISPLAY
    '-------------------------------------------------------------------------------
    Public Sub Update_Graph()
        ' A caption of "Stop" means live plotting; "Start" means paused, and then only the scroll
        ' bar or sample box redraws.
        If btnStopGraph.Text = "Stop" Then
            '-    Update the number of samples while in the continuous mode
            If Main.ckLoopRead.Checked = False Then
                ' The x step per sample is Poll_Rate / 1000, so a Poll_Rate of 250 plots samples
                ' 0.25 apart.
                XAxisScale = Poll_Rate / 1000
                lblContinuousCount.Text = Continuous_Pointer
            End If
            '-    Update the graph here
            Graph_Redraw(Continuous_Pointer)
        End If
    End Sub

    Private Sub btnStopGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopGraph.Click
        If btnStopGraph.Text = "Stop" Then
            btnStopGraph.Text = "Start"
            If Main.ckLoopRead.Checked = False Then
                Stop_Condition = 1
                ' Pausing continuous mode sets Main's scan mode to index 0, and Start later sets
                ' index 1.
                Main.cboScanMode.SelectedIndex = 0
            Else
                Stop_Condition = 2
                Main.ckLoopRead.Checked = False
            End If
        Else
            btnStopGraph.Text = "Stop"
            If Stop_Condition = 1 Then
                Main.cboScanMode.SelectedIndex = 1
            Else
                Main.ckLoopRead.Checked = True
            End If
        End If
    End Sub


    Private Sub nudNumberSamples_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudNumberSamples.ValueChanged
        ' While running, the next Update_Graph picks up the new window length, so only the paused
        ' view is redrawn here.
        Graph_Display_Samples = nudNumberSamples.Value
        If btnStopGraph.Text = "Start" Then
            Graph_Redraw(Continuous_Pointer)
        End If
    End Sub

    Private Sub Graph_Redraw(ByVal Pointer As UShort)
        Dim n_samples, p As UShort
        ' Send_Data holds exactly one window. local_array has 20001 slots, of which the first
        ' 20000 come from each channel's Read_Buffer.
        Dim Send_Data(Graph_Display_Samples - 1) As Double
        Dim local_array(20000) As Double
        ' In Continuous or Configuration mode, a pointer past the window makes the window end just
        ' before it. For example, Pointer 1500 and window 1000 give p = 499, which plots samples
        ' 499–1498. The test Pointer > window keeps the UShort subtraction at 0 or above.
        ' Otherwise the window starts at 0.
        If Pointer > Graph_Display_Samples And (Scan_Mode = Continuous Or Scan_Mode = Configuration) Then
            p = Pointer - Graph_Display_Samples - 1
        Else
            p = 0
        End If
        ' Runs before plotting so the scroll bar tracks the live pointer; it does nothing while
        ' paused.
        Update_HSBGraph()
        For n_samples = 0 To 11
            If ArrayChanCheck(n_samples).Checked = True Then
                If ArrayGraph(n_samples).Visible = False Then
                    ArrayGraph(n_samples).Visible = True
                End If
                ' Each checked channel's buffer is snapshotted before the window is sliced.
                Array.Copy(Analog_IO.Analog_In(n_samples).Read_Buffer, local_array, 20000)
                ' ConstrainedCopy throws, leaving Send_Data unchanged, if p plus the window runs
                ' past local_array's 20001 elements.
                Array.ConstrainedCopy(local_array, p, Send_Data, 0, Graph_Display_Samples)
                If ckVolts.Checked Then
                    Dim s As UShort
                    For s = 0 To Graph_Display_Samples - 1
                        ' Turns raw counts into volts by scaling each sample by Vresolution.
                        Send_Data(s) = Send_Data(s) * Vresolution
                    Next
                End If
                ' Plots from x = 0 with a step of XAxisScale per sample.
                ArrayGraph(n_samples).PlotY(Send_Data, 0, XAxisScale)
            Else
                ' An unchecked channel is hidden rather than cleared, so its last trace returns
                ' when it is checked again.
                ArrayGraph(n_samples).Visible = False
            End If
        Next
    End Sub
    Private Sub ckVolts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckVolts.CheckedChanged
        If ckVolts.Checked Then
            ' Only plot 0's Y axis is changed: 0–5 when Volts, 0 to &HFFF (4095) when Counts. The
            ' data itself changes only on the next redraw.
            ArrayGraph(0).YAxis.Range = New NationalInstruments.UI.Range(0.0, 5.0)
            ArrayGraph(0).YAxis.Caption = "Volts"
        Else
            ArrayGraph(0).YAxis.Range = New NationalInstruments.UI.Range(0, &HFFF)
            ArrayGraph(0).YAxis.Caption = "Counts"
        End If
    End Sub

    '-------------------------------------------------------------------------------
    '     UPDATE_HSBGraph
    '-------------------------------------------------------------------------------
    '
    '-    This function updates the value and the maximum value of the scroll bar.
    '-    This works OK, but it looks like the value changed routine may be getting
    '-    called when I change the structure here.

    Private Sub Update_HSBGraph()
        ' The maximum is the larger of pointer and window, so assigning Value = Continuous_Pointer
        ' stays in range. Any ValueChanged this raises is ignored while the caption is "Stop".
        If btnStopGraph.Text = "Stop" Then
            If (Continuous_Pointer > Graph_Display_Samples) Then
                hsbGraph.Maximum = Continuous_Pointer
            Else
                hsbGraph.Maximum = Graph_Display_Samples
            End If
            hsbGraph.Value = Continuous_Pointer
        End If
    End Sub

    Private Sub hsbGraph_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hsbGraph.ValueChanged

        ' While paused, the scroll position becomes the pointer, and Graph_Redraw picks the window
        ' ending just before it.
        If btnStopGraph.Text = "Start" Then
            lblContinuousCount.Text = hsbGraph.Value
            Graph_Redraw(hsbGraph.Value)
        End If
    End Sub
#End Region


    Private Sub Graph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs first because the mode checks and all redraws index the control arrays.
        Declare_Arrays()
        ' Only "CONTIN" and "BUFFER" change the labels; any other mode text leaves them as
        ' designed.
        If Main.cboScanMode.Text = "CONTIN" Then
            lblSampleMode.Text = "CONTINUOUS"
            Label4.Visible = True
            lblContinuousCount.Visible = True
        ElseIf Main.cboScanMode.Text = "BUFFER" Then
            lblSampleMode.Text = "BUFFER"
            Label4.Visible = False
            lblContinuousCount.Visible = False
        End If
        ' Closes the Noise_Analisys form if it is showing.
        If Noise_Analisys.Visible Then Noise_Analisys.Close()
    End Sub

    ''' <summary>
    ''' Index i maps to checkbox "CH i" and to plot i, in the same order as Analog_In. In BUFFER
    ''' mode only the channels in Scan.Chan_List, 0 through List_Qty - 1, are checked. In CONTIN mode
    ''' all are checked, and any other mode leaves the checks as they are.
    ''' </summary>
    Private Sub Declare_Arrays()
        Dim n_samples, samples As Short
        '-------------------------------------------------
        '     DECLARE ARRAYS
        '-------------------------------------------------
        '-    Link the indexes to the desired controls
        ArrayChanCheck(0) = Me.CheckBox1
        ArrayChanCheck(1) = Me.CheckBox2
        ArrayChanCheck(2) = Me.CheckBox3
        ArrayChanCheck(3) = Me.CheckBox4
        ArrayChanCheck(4) = Me.CheckBox5
        ArrayChanCheck(5) = Me.CheckBox6
        ArrayChanCheck(6) = Me.CheckBox7
        ArrayChanCheck(7) = Me.CheckBox8
        ArrayChanCheck(8) = Me.CheckBox9
        ArrayChanCheck(9) = Me.CheckBox10
        ArrayChanCheck(10) = Me.CheckBox11
        ArrayChanCheck(11) = Me.CheckBox12
        ArrayGraph(0) = Me.WaveformPlot0
        ArrayGraph(1) = Me.WaveformPlot1
        ArrayGraph(2) = Me.WaveformPlot2
        ArrayGraph(3) = Me.WaveformPlot3
        ArrayGraph(4) = Me.WaveformPlot4
        ArrayGraph(5) = Me.WaveformPlot5
        ArrayGraph(6) = Me.WaveformPlot6
        ArrayGraph(7) = Me.WaveformPlot7
        ArrayGraph(8) = Me.WaveformPlot8
        ArrayGraph(9) = Me.WaveformPlot9
        ArrayGraph(10) = Me.WaveformPlot10
        ArrayGraph(11) = Me.WaveformPlot11
        '-    The BUFFER executes on the first time,
        '-    then it reads the info of the other modes
        '-    to the new mode
        If Main.cboScanMode.Text = "BUFFER" Then
            '-        Disable All of the points to start
            For n_samples = 0 To 11
                ArrayChanCheck(n_samples).Checked = False
            Next
            '-        Check all of the active channels at first enter
            For samples = 0 To Scan.List_Qty - 1
                ' Each Chan_List entry is used as a checkbox index, so it must be 0–11. A List_Qty
                ' of 0 leaves every channel unchecked.
                ArrayChanCheck(Scan.Chan_List(samples)).Checked = True
            Next

        ElseIf Main.cboScanMode.Text = "CONTIN" Then
            For n_samples = 0 To 11
                ' In CONTIN mode all twelve channels start plotted.
                ArrayChanCheck(n_samples).Checked = True
            Next
        End If

    End Sub


End Class
