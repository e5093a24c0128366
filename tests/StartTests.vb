''' <summary>
''' Start, and Controller Options > Scan for Controller.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowReportsTheControllerPort()
        Dim window = Ui.Main()
        ' The port named is the one MODEL430_PORTS held when the tests started.
        Assert.Equal("Model 430 Connected on: " & Ui.PlainPort, Ui.Read(Function() window.ComPortStatusLbl.Text))
        Assert.Equal(3, Ui.Read(Function() window.mainTabControl.TabCount))
    End Sub

    <Fact>
    Public Sub ScanReportsNoneOneOrMultipleControllers()
        ' With no controller found, Connect goes on in simulation mode.
        Dim window = Ui.Connected("")
        ' Trimmed before comparing, as the label text may carry spaces.
        Assert.Equal("SYSTEM-VERSION NUMBER: N/A (Simulation Only)", Ui.Read(Function() window.FirmwareLabelStat.Text.Trim()))
        Ui.Run(Sub() window.ConnectToolStripMenuItem.PerformClick())
        ' The click disconnects; the join gives the polling up to 3 s to stop, as Connected does.
        window.updateThread.Join(3000)
        ' Connect with several controllers attached connects to none of them.
        Environment.SetEnvironmentVariable("MODEL430_PORTS", Ui.PlainPort & ":" & Ui.E1218Port)
        Ui.Run(Sub() window.ConnectToolStripMenuItem.PerformClick())
        Assert.Equal("Connect Multiple Controllers Found", Ui.Read(Function() window.ConnectToolStripMenuItem.Text & " " & window.ComPortStatusLbl.Text))
        ' Scan reads MODEL430_PORTS afresh on each click; the last case leaves a single plain
        ' port, reported as connected.
        For Each [case] In {({"", "Model 430 Not Found"}), ({Ui.PlainPort & ":" & Ui.E1218Port, "Multiple Controllers Found"}), ({Ui.PlainPort, "Model 430 Connected on: " & Ui.PlainPort})}
            Environment.SetEnvironmentVariable("MODEL430_PORTS", [case](0))
            Ui.Run(Sub() window.ToolStripContScan.PerformClick())
            Assert.Equal([case](1), Ui.Read(Function() window.ComPortStatusLbl.Text))
        Next
    End Sub
End Class
