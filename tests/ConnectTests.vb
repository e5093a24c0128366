''' <summary>
''' Connect and Disconnect, from the menu and the toolbar button.
''' </summary>
Public Class ConnectTests
    <Fact>
    Public Sub ConnectFillsTheInterfaceTabAndDisconnectClearsIt()
        Dim window = Ui.Connected()
        Assert.Equal("SYSTEM-VERSION NUMBER (Build Date):05-Mar-24 (Build Time):10:22:33", Ui.Read(Function() window.FirmwareLabelStat.Text))
        Assert.Equal("020", Ui.Read(Function() window.stopTextBox.Text))
        Assert.Equal("100", Ui.Read(Function() window.alarmTextBox.Text))
        Assert.Equal("040", Ui.Read(Function() window.aInZeroBox.Text))
        Ui.WaitFor(Function() window.lvlTextBox.Text = "125 FT")
        Ui.WaitFor(Function() window.boxContDate.Text = Date.Now.ToString("MM/dd/yy"))

        Ui.Run(Sub() window.ConnectToolStripButton.PerformClick())
        Assert.Equal("Connect", Ui.Read(Function() window.ConnectToolStripMenuItem.Text))
        Assert.Equal("", Ui.Read(Function() window.stopTextBox.Text & window.boxContDate.Text & window.lvlTextBox.Text))
    End Sub
End Class
