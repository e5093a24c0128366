''' <summary>
''' The Interface tab's settings files: Save, Save As and Open, with the offer to send the file to
''' the connected controller or to read the controller back.
''' </summary>
Public Class SettingsFileTests
    Private Shared ReadOnly Saved As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "calrera430Settings.tmc")

    Private Shared Sub Open(ByVal window As MainActivity, ByVal file As String)
        Ui.Post(Sub() window.OpenToolStripButton.PerformClick())
        Ui.AnswerFile(file)
    End Sub

    <Fact>
    Public Sub OpenedSettingsAreSentOrTheControllerIsReadBack()
        Dim window = Ui.Connected(fresh:=True)
        Ui.Run(Sub() window.SaveToolStripButton.PerformClick())
        Dim lines = File.ReadAllLines(Saved)
        Assert.Equal("2.0,4.0,6.0,8.0,10.0", lines(1))
        lines(1) = "4.5,4.0,6.0,8.0,10.0"
        File.WriteAllLines(Saved, lines)

        Open(window, Saved)
        Ui.Answer("Send to Controller", "No")
        Assert.Equal("4.5", Ui.Read(Function() window.stopTextBox.Text))
        Dim polling = window.updateThread
        Ui.Answer("Refresh from Controller", "Yes")
        Ui.WaitFor(Function() window.stopTextBox.Text = "2.0")
        ' The set point read stopped the polling between its exchanges, and it goes on in the
        ' background, where it ends with the program.
        Assert.True(polling.ThreadState = Threading.ThreadState.Stopped And window.updateThread.IsBackground)

        Open(window, Saved)
        Ui.Answer("Send to Controller", "Yes")
        window = Ui.Connected()
        Assert.Equal("4.5", Ui.Read(Function() window.stopTextBox.Text))
    End Sub

    <Fact>
    Public Sub E1218SettingsFileKeepsTheCycleLimits()
        Dim window = Ui.Connected(Ui.E1218Port, fresh:=True)
        Dim savedAs As String = Path.Combine(Path.GetTempPath(), "model430-e1218.tmc")
        File.Delete(savedAs)
        Ui.Post(Sub() window.SaveAsToolStripMenuItem.PerformClick())
        Ui.AnswerFile(savedAs)
        Ui.WaitFor(Function() File.Exists(savedAs))
        Assert.Equal("1,23,45,0,0,0,0,1,0,1", File.ReadAllLines(savedAs)(10))
        ' Save after Save As writes the settings file in the default folder.
        File.Delete(Saved)
        Ui.Run(Sub() window.SaveToolStripButton.PerformClick())
        Assert.Equal(File.ReadAllLines(savedAs), File.ReadAllLines(Saved))

        Ui.Run(Sub() window.Pump1LimitHour.Text = "7")
        Open(window, savedAs)
        Ui.Answer("Send to Controller", "No")
        Ui.Answer("Refresh from Controller", "Yes")
        Assert.Equal("1 23 45", Ui.Read(Function() String.Join(" ", window.Pump1LimitHour.Text, window.Pump1LimitMinute.Text, window.Pump1LimitSecond.Text)))
        File.Delete(savedAs)
    End Sub
End Class
