''' <summary>
''' Start, and Controller Options > Scan for Controller.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowReportsTheControllerPort()
        Dim window = Ui.Main()
        Assert.Equal("Model 430 Connected on: " & Ui.PlainPort, Ui.Read(Function() window.ComPortStatusLbl.Text))
        Assert.Equal(3, Ui.Read(Function() window.mainTabControl.TabCount))
    End Sub

    <Fact>
    Public Sub ScanReportsNoneOneOrMultipleControllers()
        Dim window = Ui.Connected()
        Ui.Run(Sub() window.ConnectToolStripMenuItem.PerformClick())
        For Each [case] In {({"", "Model 430 Not Found"}), ({Ui.PlainPort & ":" & Ui.E1218Port, "Multiple Controllers Found"}), ({Ui.PlainPort, "Model 430 Connected on: " & Ui.PlainPort})}
            Environment.SetEnvironmentVariable("MODEL430_PORTS", [case](0))
            Ui.Run(Sub() window.ToolStripContScan.PerformClick())
            Assert.Equal([case](1), Ui.Read(Function() window.ComPortStatusLbl.Text))
        Next
    End Sub
End Class
