Imports System.IO

''' <summary>Logging to a text file, and the communication log switch.</summary>
<Collection("UI")>
Public Class Logging

    <Fact>
    Public Sub Log_file_gets_a_header_and_a_row_per_interval_for_the_chosen_items()
        Dim file As String = Path.Combine(Path.GetTempPath(), "slx300-log.txt")
        IO.File.Delete(file)
        Ui.Run(Sub()
                   Ui.Connect()
                   Main.OpenConfigToolStripMenuItem.PerformClick()
                   Dim window As SLX300.SLX_LOGCONFIG = App.SLX_LOGCONFIG
                   window.ckAnalogIn.Checked = True
                   window.ckTemp.Checked = True
                   window.ckFrequency1.Checked = True
                   Ui.FileAnswer = Nothing
                   window.btnStartLog.PerformClick()
                   Assert.False(IO.File.Exists(file) Or SLX300.SLX_LOGGING.LogFileOpen)
                   Ui.FileAnswer = file
                   window.btnStartLog.PerformClick()
                   Main.Update_Screen()
                   For tick As Integer = 1 To 2
                       Main.TmrLog_Tick(Main.TmrLog, EventArgs.Empty)
                   Next
                   window.btnCloseLog.PerformClick()
                   Main.TmrLog_Tick(Main.TmrLog, EventArgs.Empty)
                   window.Close()
                   Main.Close_Serial_Port()
               End Sub)
        Dim rows As String()() = IO.File.ReadAllLines(file).Select(Function(line) line.Split(ControlChars.Tab)).ToArray()
        Assert.Equal(5, rows.Length)
        Assert.StartsWith("Starting Log File = ", rows(0)(1))
        Assert.Equal({"AIN 0", "AIN 11", "TEMP ", "FREQ 1", ""}, {rows(1)(1), rows(1)(12), rows(1)(13), rows(1)(14), rows(1)(15)})
        Assert.All(rows.Skip(2), Sub(row) Assert.Equal(rows(1).Length, row.Length))
        Assert.Equal({"2048", "400", "23", "0"}, {rows(4)(1), rows(4)(12), rows(4)(13), rows(4)(14)})
    End Sub

    <Fact>
    Public Sub Communication_log_is_written_only_when_switched_on()
        Dim commLog As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CommLog.log")
        For Each setting As String In {"FALSE", "TRUE"}
            IO.File.Delete(commLog)
            Ui.Run(Sub()
                       WriteConfigXML("CommLog", setting)
                       App.SLX_COMM.Comm_Config(1)
                       Ui.Connect()
                       Main.Close_Serial_Port()
                   End Sub)
            Assert.Equal(setting = "TRUE", IO.File.Exists(commLog))
        Next
        Assert.Contains(IO.File.ReadAllLines(commLog), Function(line) line.Contains("End Test. Comm Count = "))
        Ui.Run(Sub() WriteConfigXML("CommLog", "FALSE"))
        EnableComLog = False
    End Sub

End Class
