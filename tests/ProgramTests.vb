''' <summary>
''' Factory Reset, the Firmware Loader, Help, Log Out and Exit.
''' </summary>
Public Class ProgramTests
    ''' <summary>
    ''' Answers the Exit question and waits for the main window to close.
    ''' </summary>
    Private Shared Sub Closes(ByVal window As MainActivity)
        ' The Exit box is modal, so the click that raised it must have been started with Post; the
        ' wait holds until the main window is disposed, not merely hidden.
        Ui.Answer("Exit", "Yes")
        Ui.WaitFor(Function() window.IsDisposed)
    End Sub

    <Fact>
    Public Sub FactoryResetPutsTheControllerBackAndExits()
        Dim window = Ui.Connected(fresh:=True)
        Ui.Run(Sub()
                   window.stopTextBox.Text = "9"
                   window.sendSetPointsBtn.PerformClick()
               End Sub)
        ' The polling thread and refresh timer are ended first, as for any main window that is
        ' about to close.
        Ui.StopPolling(window)
        ' Posted, not run: the click shows the Reset Controller question, and Run would block this
        ' thread inside that modal box.
        Ui.Post(Sub() window.FactoryResetToolStripMenuItem.PerformClick())
        Ui.Answer("Reset Controller", "Yes")
        Closes(window)
        ' The old window is disposed, so Connected gets a new default instance, which reads the
        ' controller afresh.
        window = Ui.Connected()
        ' 2.0 rather than the 9 just sent shows the controller itself was reset.
        Assert.Equal("2.0", Ui.Read(Function() window.stopTextBox.Text))
    End Sub

    <Fact>
    Public Sub FirmwareLoaderStreamsTheHexRecords()
        Dim hex As String = Path.Combine(Path.GetTempPath(), "model430.hex")
        File.WriteAllLines(hex, {":020000040000FA", ":10000000000102030405060708090A0B0C0D0E0F78", ":00000001FF"})
        ' Connecting on the boot loader port opens the loader form and leaves the firmware version
        ' unread.
        Dim window = Ui.Connected(Ui.BootLoaderPort)
        Dim loader = Ui.Read(Function() Ui.Forms().BootLoader)
        Assert.True(Ui.Read(Function() loader.Visible))
        Assert.Equal("SYSTEM-VERSION NUMBER: NO DATA", Ui.Read(Function() window.FirmwareLabelStat.Text))

        ' Each bad path ends in a message box: empty gives File Needed, a path to no file gives
        ' Wrong File, and OK leaves the loader open.
        Ui.Run(Sub() loader.hexFileTextBox.Text = "")
        Ui.Post(Sub() loader.blSendButton.PerformClick())
        Ui.Answer("File Needed", "OK")
        Ui.Run(Sub() loader.hexFileTextBox.Text = hex & ".missing")
        Ui.Post(Sub() loader.blSendButton.PerformClick())
        Ui.Answer("Wrong File", "OK")

        Ui.Post(Sub() loader.BrowseButton.PerformClick())
        Ui.AnswerFile(hex)
        ' The file dialog's path reaches the text box only after the posted click runs on, hence
        ' the wait.
        Ui.WaitFor(Function() loader.hexFileTextBox.Text = hex)
        Ui.Run(Sub() loader.blSendButton.PerformClick())
        Ui.WaitFor(Function() loader.IsDisposed)
        Assert.Contains("record 3", File.ReadAllText(Ui.BootLoaderPort & ".log"))

        ' A program that met a boot loader starts again.
        Ui.Post(Sub() window.Close())
        Closes(window)
        File.Delete(hex)
    End Sub

    <Fact>
    Public Sub HelpShowsEachTopicAndAbout()
        Dim window = Ui.Main()
        Ui.Run(Sub() window.ContentsToolStripMenuItem.PerformClick())
        Dim help = Ui.Read(Function() Ui.Forms().Help)
        ' Topics are flattened one level deep: each top-level node followed by its direct
        ' children.
        Dim nodes = Ui.Read(Function() help.helpTree.Nodes.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(n.Nodes.Cast(Of TreeNode)())).ToList())
        Assert.True(nodes.Count > 1)
        Dim texts As New HashSet(Of String)
        For Each node In nodes
            Ui.Run(Sub() help.helpTree.SelectedNode = node)
            Dim text As String = Ui.Read(Function() help.HelpBox.Text)
            Assert.NotEqual("", text)
            texts.Add(text)
        Next
        ' As many distinct texts as nodes means no two topics share a text.
        Assert.Equal(nodes.Count, texts.Count)
        Ui.Run(Sub() help.Close())

        Ui.Run(Sub() window.AboutToolStripMenuItem.PerformClick())
        Assert.True(Ui.Read(Function() Ui.Forms().AboutWeb.Visible))
        Ui.Run(Sub() Ui.Forms().AboutWeb.Close())
    End Sub

    <Fact>
    Public Sub LogOutClosesThePortAndTheWindow()
        Dim window = Ui.Connected()
        Ui.StopPolling(window)
        ' Run is enough here, since Log Out closes the port and window without asking.
        Ui.Run(Sub() window.LogOutToolStripMenuItem.PerformClick())
        Assert.True(Ui.Read(Function() window.IsDisposed And Not MainActivity.currentComPort.IsOpen))
    End Sub

    <Fact>
    Public Sub ExitAsksBeforeLeavingAConnectedController()
        Dim window = Ui.Connected()
        Ui.StopPolling(window)
        ' No leaves the program open and the controller connected.
        Ui.Post(Sub() window.ExitToolStripMenuItem.PerformClick())
        Ui.Answer("Exit", "No")
        Assert.True(Ui.Read(Function() Not window.IsDisposed And MainActivity.currentComPort.IsOpen))
        Ui.Post(Sub() window.ExitToolStripMenuItem.PerformClick())
        Closes(window)
        ' After Yes the port is closed together with the window.
        Assert.False(Ui.Read(Function() MainActivity.currentComPort.IsOpen))
    End Sub
End Class
