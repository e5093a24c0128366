''' <summary>
''' Start: the main window opens and the scan at load reports the controller's port.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowReportsTheControllerPort()
        Dim window = Ui.Main()
        Assert.Equal("Model 430 Connected on: " & Environment.GetEnvironmentVariable("MODEL430_PORTS"), Ui.Read(Function() window.ComPortStatusLbl.Text))
        Assert.Equal(3, Ui.Read(Function() window.mainTabControl.TabCount))
    End Sub
End Class
