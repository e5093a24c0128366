''' <summary>
''' Connect and Disconnect, from the menu and the toolbar button.
''' </summary>
Public Class ConnectTests
    <Fact>
    Public Sub ConnectFillsAndPollsTheInterfaceTabAndDisconnectClearsIt()
        ' A plain controller after an E1218 is read without the E1218's special firmware.
        Ui.Connected(Ui.E1218Port)
        Dim window = Ui.Connected(fresh:=True)
        Assert.Equal("SYSTEM-VERSION NUMBER (Build Date):05-Mar-24 (Build Time):10:22:33", Ui.Read(Function() window.FirmwareLabelStat.Text))
        Assert.Equal("2.0 4.0 6.0 8.0 10.0", Ui.Read(Function() String.Join(" ", window.stopTextBox.Text, window.leadTextBox.Text, window.lag1TextBox.Text, window.lag2TextBox.Text, window.alarmTextBox.Text)))
        Assert.Equal("4.0 20.0", Ui.Read(Function() window.aInZeroBox.Text & " " & window.aInRangeBox.Text))
        Ui.WaitFor(Function() window.lvlTextBox.Text = "12.5 FT" And window.boxContDate.Text = Date.Now.ToString("MM/dd/yy"))
        Dim time As String = Ui.Read(Function() window.boxContTime.Text)
        Ui.WaitFor(Function() window.boxContTime.Text <> time)

        Ui.Run(Sub() window.ConnectToolStripButton.PerformClick())
        Assert.Equal("Connect", Ui.Read(Function() window.ConnectToolStripMenuItem.Text))
        Assert.Equal("", Ui.Read(Function() window.stopTextBox.Text & window.boxContDate.Text & window.lvlTextBox.Text))
    End Sub
End Class
