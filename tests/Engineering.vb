''' <summary>
''' The engineering build's code that no public menu reaches: the test equipment modules (no
''' instrument answers through the VISA stand-in, so every write or query fails), a test script
''' step, and the Noise window.
''' </summary>
<Collection("UI")>
Public Class Engineering

    <Fact>
    Public Sub Power_supply_write_that_fails_is_reported_as_failed()
        Ui.Run(Sub()
                   Assert.False(Agilent_E3649A.PWRE3649_WR("VOUT", 1, 5))
                   Assert.StartsWith("Error in PWRE3649_WR", Messages.Single())
               End Sub)
    End Sub

    ''' <summary>Cards are reset by their position 1 to 8, channels past the first card reach the card that holds them, and a channel whose card is missing is refused.</summary>
    <Fact>
    Public Sub Switch_cards_are_reset_by_position_and_addressed_past_the_first_card()
        Ui.Run(Sub()
                   MUX34922A_RST(8) : RLY34937A_RST(8) : DIO34950A_RST(8) : DAC34951A_RST(8)
                   MUX34922A(1) = 2000 : RLY34937A(1) = 2000 : DAC34951A(1) = 2000
                   Try
                       Assert.True(RLY34937A_WR("OPEN", 40, 1))
                       Assert.True(DAC34951A_WR("OUTPUT", 5, 1, 1))
                       MUX34922A_RD("VDC", 75, 1, New Single(1) {})
                       Assert.Contains("Start Channel = 2005", Messages.First())
                       Messages.Clear()
                       Assert.False(RLY34937A_WR("OPEN", 5, 1))
                       Assert.False(DAC34951A_WR("OUTPUT", 3, 1, 1))
                       Assert.False(MUX34922A_RD("VDC", 5, 1, New Single(1) {}))
                       Assert.Empty(Messages)
                   Finally
                       MUX34922A(1) = 0 : RLY34937A(1) = 0 : DAC34951A(1) = 0
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Multiplexer_frequency_setup_takes_the_highest_resolution()
        Ui.Run(Sub() Assert.True(MUX34922A_SET("FREQSET", 200, 200)))
    End Sub

    ''' <summary>A board read that keeps failing ends the step as failed after four tries; a reading outside the limits fails.</summary>
    <Fact>
    Public Sub Test_step_fails_a_board_read_that_fails_or_is_out_of_limits()
        Ui.Run(Sub()
                   Execute_Test_Command("1", "ISOLYNX_RD", "NONE", "0", "", "", "")
                   Assert.Equal("FAIL", App.TestForm.txtResult.Text)
                   Execute_Test_Command("2", "ISOLYNX_SF_RD", "FUNCT?", "0", "8", "8", "")
                   Assert.Equal("FAIL", App.TestForm.txtResult.Text)
               End Sub)
    End Sub

    ''' <summary>The bars share out the readings of the last scan, whatever the quantity box holds since.</summary>
    <Fact>
    Public Sub Noise_bars_keep_the_scan_they_show()
        Ui.Run(Sub()
                   Ui.Connect()
                   Raise(Main, "NoiseToolStripMenuItem_Click", Main.NoiseToolStripMenuItem, EventArgs.Empty)
                   Dim noise As SLX300.Noise_Analisys = App.Noise_Analisys
                   noise.btnScan.PerformClick()
                   Dim paint = Function() As Bitmap
                                   Dim picture As New Bitmap(noise.Panel1.Width, noise.Panel1.Height)
                                   Using g As Graphics = Graphics.FromImage(picture)
                                       Raise(noise, "Panel1_Paint", noise.Panel1, New PaintEventArgs(g, noise.Panel1.ClientRectangle))
                                   End Using
                                   Return picture
                               End Function
                   Dim shown As Bitmap = paint()
                   For Each quantity As String In {"250", ""}
                       noise.cboReadQty.Text = quantity
                       Dim again As Bitmap = paint()
                       Assert.True(Enumerable.Range(0, shown.Width * shown.Height).All(Function(p) shown.GetPixel(p Mod shown.Width, p \ shown.Width) = again.GetPixel(p Mod shown.Width, p \ shown.Width)), quantity)
                   Next
                   noise.Close()
                   Main.Close_Serial_Port()
               End Sub)
    End Sub

End Class
