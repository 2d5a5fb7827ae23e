Imports System.Reflection

''' <summary>The Graph window, drawn from the poll, and the rules it rests on.</summary>
<Collection("UI")>
Public Class GraphWindow

    ''' <summary>What a plot was last given to draw.</summary>
    Private Shared Function Plotted(ByVal plot As NationalInstruments.UI.WaveformPlot) As Double()
        Return CType(plot.GetType().GetField("Data", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(plot), Double())
    End Function

    <Fact>
    Public Sub Graph_draws_the_polled_channels_and_closing_it_keeps_polling()
        Ui.Run(Sub()
                   Ui.Connect()
                   Main.cboScanMode.Text = "CONTIN"
                   Main.ckGraph.Enabled = True
                   Main.ckGraph.Checked = True
                   Continuous_Pointer = 0
                   Main.Update_Screen()
                   Main.Update_Screen()
                   Dim graph As SLX300.Graph = App.Graph
                   Assert.Equal({2048.0, 2048.0, 0.0}, Plotted(graph.WaveformPlot0).Take(3))
                   Assert.Equal(1024.0, Plotted(graph.WaveformPlot1)(1))
                   graph.CheckBox2.Checked = False
                   graph.ckVolts.Checked = True
                   Main.Update_Screen()
                   Assert.False(graph.WaveformPlot1.Visible)
                   Assert.Equal(2.5, Plotted(graph.WaveformPlot0)(0), 3)
                   Assert.Equal(5.0, graph.YAxis1.Range.Maximum)
                   graph.Close()
                   Assert.False(Main.ckGraph.Checked)
                   Assert.True(Main.tmrMain.Enabled)
                   Main.cboScanMode.Text = "CONFIG"
                   Main.Close_Serial_Port()
               End Sub)
    End Sub

    ''' <summary>Pointer 800 and 500 samples in CONTIN mode draw samples 299 to 798.</summary>
    <Fact>
    Public Sub Graph_window_of_samples_ends_at_the_pointer()
        Ui.Run(Sub()
                   Main.Show()
                   Main.cboScanMode.Text = "CONTIN"
                   Dim graph As SLX300.Graph = App.Graph
                   graph.Show()
                   For i As Integer = 0 To 999
                       Analog_In(0).Read_Buffer(i) = CShort(i)
                   Next
                   Scan_Mode = Continuous
                   Continuous_Pointer = 800
                   graph.Update_Graph()
                   Dim drawn() As Double = Plotted(graph.WaveformPlot0)
                   Assert.Equal({500, 299, 798}, {drawn.Length, CInt(drawn(0)), CInt(drawn(499))})
                   graph.Close()
                   Main.cboScanMode.Text = "CONFIG"
               End Sub)
    End Sub

    ''' <summary>In BUFFER mode the scanned channels are checked, and no other; a close during a loop read ends the drawing.</summary>
    <Fact>
    Public Sub Graph_in_buffer_mode_checks_the_scan_list_and_draws_each_loop_read_until_closed()
        Ui.Run(Sub()
                   Ui.Connect()
                   Scan.Chan_List(Scan.List_Qty) = 7
                   Main.cboScanMode.Text = "BUFFER"
                   Main.ckGraph.Enabled = True
                   Main.ckGraph.Checked = True
                   Dim graph As SLX300.Graph = App.Graph
                   Assert.Equal({True, True, True, True, False, False, False, False}, {graph.CheckBox1, graph.CheckBox2, graph.CheckBox3, graph.CheckBox4, graph.CheckBox5, graph.CheckBox6, graph.CheckBox7, graph.CheckBox8}.Select(Function(box) box.Checked))
                   Graph_Display_Samples = 30
                   Main.ckLoopRead.Checked = True
                   Main.Update_Screen()
                   Assert.Equal({2000.0, 2001.0}, Plotted(graph.WaveformPlot0).Take(2))
                   Assert.Equal(1002.0, Plotted(graph.WaveformPlot1)(1))
                   ' Closed while the next read waits and pumps messages, the window is not drawn after it.
                   graph.BeginInvoke(New Action(AddressOf graph.Close))
                   Main.Update_Screen()
                   Assert.False(Main.ckGraph.Checked)
                   Main.ckLoopRead.Checked = False
                   Graph_Display_Samples = 500
                   Main.Close_Serial_Port()
               End Sub)
    End Sub

End Class
