''' <summary>Program start: the main window.</summary>
<Collection("UI")>
Public Class Start

    <Fact>
    Public Sub Main_window_starts_disconnected()
        ' Ui.Run executes the lambda on the one shared STA thread that owns the default form
        ' instances, and rethrows any assertion failure wrapped in a TargetInvocationException.
        Ui.Run(Sub()
                   Main.Show()
                   Assert.True(Main.ConnectToolStripMenuItem.Enabled)
                   Assert.True(Main.ConfigureToolStripMenuItem.Enabled)
                   ' Before any connection, Connect and Configure are enabled, while Disable Comm
                   ' and the data groups stay disabled.
                   Assert.False(Main.DisableCommToolStripMenuItem.Enabled)
                   Assert.False(Main.grpAnalogData.Enabled)
                   Assert.False(Main.grpDIOSpecialFunct1.Enabled)
                   Assert.Equal("CONFIG", Main.cboScanMode.Text)
                   Assert.Equal("Disconnected", Main.tsConnectStatus.Text)
                   Assert.Contains("Config SW Tool V1.50", Main.AboutToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(item) item.Text))
               End Sub)
    End Sub

End Class
