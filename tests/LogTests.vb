''' <summary>
''' The Logs tab: Refresh, Clear, Save, Save As, Open, New, Select All and Copy.
''' </summary>
Public Class LogTests
    <Fact>
    Public Sub RefreshShowsTheControllersLogsAndClearEmptiesThem()
        Dim window = Ui.Connected(fresh:=True)
        ' Refresh lists the controller's three entries, each with its alarm name on one line and
        ' the date and time on the next.
        Ui.ShowTab(window, window.LogTab)
        Ui.Run(Sub() window.refreshLogsbtn.PerformClick())
        Dim text As String = Ui.Read(Function() window.logTextBox.Text)
        Assert.Contains("There are: 3 log entries.", text)
        Assert.Contains("System Alarm: Spare Input" & Environment.NewLine & "March, 15 2024 10:22:33", text)
        Assert.Contains("Pump 003 Alarm:Time Set" & Environment.NewLine & "December, 23 2023 23:59:59", text)

        ' Posted rather than run, since the click raises the Clear Logs question that Ui.Answer
        ' then answers with Yes.
        Ui.Post(Sub() window.clrLogsbtn.PerformClick())
        Ui.Answer("Clear Logs", "Yes")
        Ui.Run(Sub() window.refreshLogsbtn.PerformClick())
        Assert.StartsWith("There are: 0 log entries.", Ui.Read(Function() window.logTextBox.Text))

        ' An entry cut short shows what it holds.
        window = Ui.ConnectedWith("log", "0020402")
        Ui.ShowTab(window, window.LogTab)
        Ui.Run(Sub() window.refreshLogsbtn.PerformClick())
        ' Only the text through the month name is checked, because the cut-off entry holds no
        ' more.
        Assert.Contains("Pump 002 Alarm:Seal Failure" & Environment.NewLine & "February, ", Ui.Read(Function() window.logTextBox.Text))
    End Sub

    <Fact>
    Public Sub SavedLogsOpenAgain()
        Dim window = Ui.Connected(fresh:=True)
        Ui.ShowTab(window, window.LogTab)
        Ui.Run(Sub() window.refreshLogsbtn.PerformClick())
        ' The path has no extension, so the file awaited is savedAs with ".csv" added by Save As.
        Dim savedAs As String = Path.Combine(Path.GetTempPath(), "model430-logs")
        Dim saveAs = Sub()
                         File.Delete(savedAs & ".csv")
                         Ui.Post(Sub() window.SaveAsToolStripMenuItem.PerformClick())
                         Ui.AnswerFile(savedAs)
                         Ui.WaitFor(Function() File.Exists(savedAs & ".csv"))
                     End Sub
        saveAs()

        ' Save after Save As still writes a new time-stamped file to the default folder.
        Dim documents As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Listing the files before Save lets Single pick the one new file; it fails if none or
        ' several appear.
        Dim before = Directory.GetFiles(documents, "calrera430Log_*.csv")
        Ui.Run(Sub() window.SaveToolStripButton.PerformClick())
        Dim saved As String = Directory.GetFiles(documents, "calrera430Log_*.csv").Except(before).Single()
        ' The third line of the CSV holds the second entry, split into comma-separated fields.
        Assert.Equal("Pump 002 Alarm,Seal Fail,02,24,24,10,15,10", File.ReadAllLines(saved)(2))

        Ui.Run(Sub() window.NewToolStripButton.PerformClick())
        Assert.Equal("", Ui.Read(Function() window.logTextBox.Text))
        Ui.Post(Sub() window.OpenToolStripButton.PerformClick())
        Ui.AnswerFile(saved)
        ' A log opened from a file starts with "There are 3 log entries." without the colon that a
        ' refresh from the controller gives.
        Ui.WaitFor(Function() window.logTextBox.Text.StartsWith("There are 3 log entries."))
        Assert.Contains("Pump 002 Alarm: Seal Fail" & Environment.NewLine & "February, 24 2024   10:15:10", Ui.Read(Function() window.logTextBox.Text))
        ' The opened log, saved again, gives the same file.
        saveAs()
        ' Comparing line by line shows that opening and saving again loses or changes nothing.
        Assert.Equal(File.ReadAllLines(saved), File.ReadAllLines(savedAs & ".csv"))

        ' Copy with nothing selected copies nothing; text typed after New is selected and copied
        ' whole.
        Ui.Run(Sub()
                   window.NewToolStripButton.PerformClick()
                   window.CopyToolStripMenuItem.PerformClick()
                   window.logTextBox.Text = "pump 2 seal checked"
                   window.SelectAllToolStripMenuItem.PerformClick()
                   window.CopyToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal("pump 2 seal checked", Ui.Read(Function() Clipboard.GetText()))
        ' Both files are removed so later runs find only the files they write.
        File.Delete(saved)
        File.Delete(savedAs & ".csv")
    End Sub
End Class
