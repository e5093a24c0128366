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
        ' The lag set points that the E1218 locked are open again for three pumps.
        Assert.True(Ui.Read(Function() window.lag1TextBox.Enabled And window.lag2TextBox.Enabled))

        Ui.Run(Sub() window.ConnectToolStripButton.PerformClick())
        Assert.Equal("Connect", Ui.Read(Function() window.ConnectToolStripMenuItem.Text))
        Assert.Equal("", Ui.Read(Function() window.stopTextBox.Text & window.boxContDate.Text & window.lvlTextBox.Text))
    End Sub

    <Fact>
    Public Sub ASingleDigitDayAndTheSpecialCodeAfterItAreRead()
        Dim window = Ui.ConnectedWith("firmware", "5-Mar-2410:22:33", Ui.E1218Port)
        Assert.Equal("SYSTEM-VERSION NUMBER (Build Date):5-Mar-24 (Build Time):10:22:33", Ui.Read(Function() window.FirmwareLabelStat.Text))
        Assert.True(Ui.Read(Function() window.Alarm2TextBox.Visible))
        ' A 2024 build may send its calibration.
        Ui.Run(Sub() window.EnterControllerCalibrationToolStripMenuItem.PerformClick())
        Dim calibration = Ui.Read(Function() Ui.Forms().CalibrateInput)
        Assert.True(Ui.Read(Function() calibration.sendZero_inCal.Enabled))
        Ui.Run(Sub() calibration.cancelButton_inCal.PerformClick())
    End Sub

    <Fact>
    Public Sub AControllerUnpluggedWhileItsSetPointsAreReadIsReportedDisconnected()
        Dim window = Ui.Connected(fresh:=True)
        ' Unplugged between two polls: each poll ends with "$f", then waits a second.
        Dim polls = Function() File.ReadAllLines(Ui.PlainPort & ".log").Count(Function(line) line.StartsWith("$f"))
        Dim before As Integer = polls()
        Ui.WaitFor(Function() polls() > before)
        Threading.Thread.Sleep(200)
        ' A handle used from another thread than its own fails, as it may on Windows.
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            Ui.Unplug()
            Ui.Run(Sub() GetData.getSetPoints())
            Ui.Answer("DISCONNECTED", "OK")
            Assert.Equal("Connect", Ui.Read(Function() window.ConnectToolStripMenuItem.Text))
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
        End Try
    End Sub
End Class
