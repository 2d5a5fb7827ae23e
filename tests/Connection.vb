' Tests of connecting to and disconnecting from the module over Modbus TCP. Each test runs its
' body through Ui.Run; most first call Ui.Connect, then check the main window's controls or shared
' state such as Error_Count, Messages and Scan.Chan_List. The class is in the xUnit "UI"
' collection, so xUnit does not run it in parallel with other classes in that collection, and the
' tests share one main window. The tests that end connected close the port themselves.
Imports System.IO

''' <summary>Connect and disconnect over Modbus TCP, and the rules they rest on.</summary>
<Collection("UI")>
Public Class Connection

    <Fact>
    Public Sub Connect_fills_the_window_from_the_module()
        Ui.Run(Sub()
                   Ui.Connect()
                   Assert.Equal("Connected ETH: 127.0.0.1", Main.tsConnectStatus.Text)
                   Assert.Equal("Poll Rate: " & Poll_Rate & " ms", Main.tsPollRate.Text)
                   Dim about As String() = Main.AboutToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(item) item.Text.Trim()).ToArray()
                   Assert.Equal({"Teldabex", "SLX300 I/O Module", "Date Code: 2612", "Serial #: 1234567-01", "FW 1: V1.10", "FW 2: V2.03", "FW 3: V1.05", "Config SW Tool V1.50"}, about)
                   Assert.True(Main.grpAnalogData.Enabled)
                   Assert.False(Main.ConnectToolStripMenuItem.Enabled)
                   ' Commas are turned into points so the check passes under cultures that write
                   ' the decimal separator as a comma.
                   Assert.Equal({"2 = OUTPUT", "0.000", "Run Burst File"}, {Main.lstDIOConfig.SelectedItem, Main.txtAnalogOut.Text.Replace(",", "."), Main.btnOutputBurst.Text})
                   Assert.Equal({"Pulse/Freq Counter", "Input 0 Polarity", "Negative", "Negative", "1"}, {Main.cboDIOFunctions_0.Text, Main.Label17.Text, Main.cboSettings_1.Text, Main.cboSettings_2.Text, Main.txtSettings_1.Text})
                   Assert.Equal({"Frequency Generator", "40000"}, {Main.cboDIOFunctions_1.Text, Main.txtSettings_1b.Text})
                   ' Only the first List_Qty entries of Chan_List are the active scan list. CInt
                   ' lets the expected values be written as plain integers.
                   Assert.Equal({0, 1, 2, 3}, Scan.Chan_List.Take(Scan.List_Qty).Select(Function(channel) CInt(channel)))
                   ' Closes the link so the test does not end connected.
                   Main.Close_Serial_Port()
               End Sub)
    End Sub

    <Fact>
    Public Sub Disconnect_closes_the_link_and_resets_the_window()
        Ui.Run(Sub()
                   Ui.Connect()
                   ' Disconnects through the same menu item a user would click, not by calling the
                   ' close routine directly.
                   Main.DisableCommToolStripMenuItem.PerformClick()
                   Assert.False(Is_Comm_Open())
                   Assert.Equal("Disconnected", Main.tsConnectStatus.Text)
                   Assert.False(Main.grpDIOGeneral.Enabled)
                   Assert.True(Main.ConnectToolStripMenuItem.Enabled)
               End Sub)
    End Sub

    ''' <summary>Reading past the end of the register memory gets an exception response from the module.</summary>
    <Fact>
    Public Sub Consecutive_errors_up_to_the_limit_disconnect_and_a_success_resets_the_count()
        Ui.Run(Sub()
                   Ui.Connect()
                   ' A read of 10 registers from 65530 runs past address 65535 and fails, which
                   ' makes Error_Count 1. The one-register read at address 0 that follows succeeds
                   ' and sets it back to 0.
                   Assert.False(ReadRegisters(65530, ReadData, 10))
                   Assert.Equal(1, CInt(Error_Count))
                   Assert.True(ReadRegisters(0, ReadData, 1))
                   Assert.Equal(0, CInt(Error_Count))
                   ' ErrorLimit failures in a row still leave the link open.
                   For attempt As Integer = 1 To ErrorLimit
                       Assert.False(ReadRegisters(65530, ReadData, 10))
                   Next
                   Assert.True(Is_Comm_Open())
                   ' This is failure number ErrorLimit + 1 in a row. It closes the link, shows
                   ' "Disconnected" and adds the "Too many communication errors" message.
                   Assert.False(ReadRegisters(65530, ReadData, 10))
                   Assert.False(Is_Comm_Open())
                   Assert.Equal("Disconnected", Main.tsConnectStatus.Text)
                   Assert.Contains(Messages, Function(text) text.StartsWith("Too many communication errors"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Connect_to_an_address_where_nothing_listens_reports_the_library_error()
        Ui.Run(Sub()
                   ' Shows the window without Ui.Connect, so the only message expected is the one
                   ' Open_ETH adds.
                   Main.Show()
                   ' Port 1 on the loopback address is where nothing listens. The message text is
                   ' the library's own error text for a failed open.
                   Assert.False(Open_ETH("127.0.0.1", 1))
                   Assert.Equal({" Result: couldn't open Port, error was: Port or socket open error"}, Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub Settings_file_is_created_with_defaults_and_keeps_the_first_value_written()
        Ui.Run(Sub()
                   Dim settings As String = Path.Combine(Application.StartupPath, "SLX300Config.xml")
                   ' With the file gone, ReadConfigXML recreates it with defaults. CommType gives
                   ' "SERIAL", and a key that is not there gives Nothing.
                   File.Delete(settings)
                   Assert.Equal("SERIAL", ReadConfigXML("CommType"))
                   Assert.Null(ReadConfigXML("NoSuchSetting"))
                   File.Delete(settings)
                   ' Writing to a missing file creates it with the written value, and the other
                   ' keys get their defaults, here SlaveID "16".
                   WriteConfigXML("CommType", "ETH")
                   Assert.Equal("ETH", ReadConfigXML("CommType"))
                   Assert.Equal("16", ReadConfigXML("SlaveID"))
               End Sub)
    End Sub

    ''' <summary>Find Com over six ports (no serial device answers here) tries each one, the first in the list last.</summary>
    <Fact>
    Public Sub Port_finder_tries_every_port()
        Ui.Run(Sub()
                   Using finder As New SLX300.SLX_CommFind()
                       finder.cboPortNumber.Items.AddRange({"none1", "none2", "none3", "none4", "none5", "none6"})
                       ' PortCount is private, so reflection sets it to 6 to match the six names
                       ' added above.
                       finder.GetType().GetField("PortCount", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(finder, 6)
                       finder.ckBaudRate.Checked = False
                       finder.cboBaudRate.SelectedIndex = 6
                       finder.ToolStripMenuStartScan.PerformClick()
                       ' Label1 still shows the last port tried, none1. TextBox1 shows the
                       ' not-found message once every port has failed.
                       Assert.Equal({"Checking Port = none1", "SLX300 Not Found. Verify connections and Slave ID or expand your search and try again."}, {finder.Label1.Text, finder.TextBox1.Text})
                   End Using
               End Sub)
    End Sub

End Class
