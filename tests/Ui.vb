Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one thread with its own message loop, as the program does: the
''' forms' default instances belong to the thread that makes them.
''' </summary>
Public Module Ui

    Private marshal As Control

    ''' <summary>
    ''' The plain controller stand-in's port, which the start script names.
    ''' </summary>
    Public ReadOnly PlainPort As String = Environment.GetEnvironmentVariable("MODEL430_PORTS")
    Public ReadOnly E1218Port As String = Environment.GetEnvironmentVariable("MODEL430_E1218")
    Public ReadOnly BootLoaderPort As String = Environment.GetEnvironmentVariable("MODEL430_BOOTLOADER")

    Private Function Marshaller() As Control
        If marshal Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            Dim thread As New Thread(Sub()
                                         marshal = New Control()
                                         Dim handle = marshal.Handle
                                         ready.Set()
                                         Application.Run()
                                     End Sub)
            thread.IsBackground = True
            thread.SetApartmentState(ApartmentState.STA)
            thread.Start()
            ready.WaitOne()
        End If
        Return marshal
    End Function

    ''' <summary>
    ''' Runs the action on the forms' thread and waits for it.
    ''' </summary>
    Public Sub Run(ByVal action As Action)
        Marshaller().Invoke(action)
    End Sub

    Public Function Read(Of T)(ByVal getter As Func(Of T)) As T
        Return CType(Marshaller().Invoke(getter), T)
    End Function

    ''' <summary>
    ''' Starts the action on the forms' thread without waiting, for an action that shows a
    ''' MessageBox or a file dialog that the test then answers.
    ''' </summary>
    Public Sub Post(ByVal action As Action)
        Marshaller().BeginInvoke(action)
    End Sub

    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do Until Read(condition)
            If Date.Now > until Then Throw New TimeoutException("condition not met")
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Waits for a MessageBox with the caption given, clicks its button and returns its text.
    ''' </summary>
    Public Function Answer(ByVal caption As String, ByVal button As String) As String
        Dim box As Form = Nothing
        WaitFor(Function()
                    box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Text = caption AndAlso f.GetType().Name = "MessageBoxForm")
                    Return box IsNot Nothing
                End Function)
        Dim message As String = Read(Function() CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
        Post(Sub() FindControl(Of Button)(box, Function(c) c.Text.Replace("&", "") = button).PerformClick())
        ' Once the box has closed, the code that showed it runs on; a later step waits for its
        ' modal loop to end, or it could run inside that loop first.
        WaitFor(Function() Not Application.OpenForms.Cast(Of Form)().Contains(box))
        Thread.Sleep(300)
        Return message
    End Function

    ''' <summary>
    ''' Waits for an open or save file dialog, types the path into it and clicks its Open or Save
    ''' button.
    ''' </summary>
    Public Sub AnswerFile(ByVal path As String)
        Dim dialog As Form = Nothing
        Dim isName As Func(Of ComboBox, Boolean) = Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown
        WaitFor(Function()
                    dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "DialogForm")
                    Return dialog IsNot Nothing
                End Function)
        Run(Sub() FindControl(dialog, isName).Text = path)
        Post(Sub() FindControl(Of Button)(dialog, Function(c) c.Text.Replace("&", "") = "Save" OrElse c.Text.Replace("&", "") = "Open").PerformClick())
    End Sub

    Private Function FindControl(Of T As Control)(ByVal parent As Control, ByVal match As Func(Of T, Boolean)) As T
        For Each child As Control In parent.Controls
            If TypeOf child Is T AndAlso match(CType(child, T)) Then Return CType(child, T)
            Dim inner = FindControl(child, match)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The program's default form instances: those of the forms' thread.
    ''' </summary>
    Friend Function Forms() As Global.Model_430.My.MyProject.MyForms
        Return Read(Function() Global.Model_430.My.MyProject.Forms)
    End Function

    ''' <summary>
    ''' The main window, made and loaded as the program makes it.
    ''' </summary>
    Public Function Main() As MainActivity
        Return Read(Function()
                        Dim window = Forms().MainActivity
                        If Not window.Visible Then window.Show()
                        Return window
                    End Function)
    End Function

    ''' <summary>
    ''' The main window on its Interface tab, connected with Connect to the controller at the ports
    ''' given (the plain stand-in by default), after a Disconnect where it was connected. Fresh
    ''' puts the stand-in's data file back first.
    ''' </summary>
    Public Function Connected(Optional ByVal ports As String = Nothing, Optional ByVal fresh As Boolean = False) As MainActivity
        Dim window = Main()
        ' A message nobody answered would leave the main window disabled.
        Assert.Equal("", Read(Function() String.Join(" | ", Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").Select(Function(f) f.Text & ": " & CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))))))
        ShowTab(window, window.InterfaceTab)
        If Read(Function() window.ConnectToolStripMenuItem.Text) = "Disconnect" Then
            Run(Sub() window.ConnectToolStripMenuItem.PerformClick())
            ' A person takes longer than the polling takes to stop.
            window.updateThread.Join(3000)
        End If
        Environment.SetEnvironmentVariable("MODEL430_PORTS", If(ports, PlainPort))
        Run(Sub() window.ConnectToolStripMenuItem.PerformClick())
        If fresh Then
            Run(Sub()
                    GetData.writeComm("$0a")
                    ' A password prompt that the reset made needless is cancelled.
                    For Each prompt In Application.OpenForms.OfType(Of ControllerPassword)().ToList()
                        prompt.Cancel_Button.PerformClick()
                    Next
                End Sub)
            Return Connected(ports)
        End If
        Return window
    End Function

    ''' <summary>
    ''' The main window connected, fresh, to a stand-in that starts from its data file with the setting
    ''' given in place of its own; the file is put back once the stand-in has read it.
    ''' </summary>
    Public Function ConnectedWith(ByVal setting As String, ByVal value As String, Optional ByVal ports As String = Nothing) As MainActivity
        Dim data As String = Environment.GetEnvironmentVariable("MODEL430_DATA")
        Dim lines As String() = File.ReadAllLines(data)
        File.WriteAllLines(data, lines.Select(Function(line) If(line.StartsWith(setting & "="), setting & "=" & value, line)))
        Try
            Return Connected(ports, fresh:=True)
        Finally
            File.WriteAllLines(data, lines)
        End Try
    End Function

    ''' <summary>
    ''' The controller's cable pulled, as the program sees it: the port closes and its device is gone.
    ''' </summary>
    Public Sub Unplug()
        Run(Sub()
                MainActivity.currentComPort.Close()
                MainActivity.currentComPort.PortName = PlainPort & ".unplugged"
            End Sub)
    End Sub

    Public Sub ShowTab(ByVal window As MainActivity, ByVal tab As TabPage)
        Run(Sub() window.mainTabControl.SelectedTab = tab)
    End Sub

    ''' <summary>
    ''' A click on a control that has no PerformClick, such as a label.
    ''' </summary>
    Public Sub ClickOn(ByVal target As Control)
        Run(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty}))
    End Sub

    ''' <summary>
    ''' Ends the polling and the refresh timer of a main window that is to close; the program's own
    ''' exit ends them with the process.
    ''' </summary>
    Public Sub StopPolling(ByVal window As MainActivity)
        Run(Sub() window.refreshTimer.Stop())
        Dim stopEvent = CType(GetType(MainActivity).GetField("updateThreadStop", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(window), ManualResetEvent)
        If stopEvent IsNot Nothing Then stopEvent.Set()
        If window.updateThread IsNot Nothing Then window.updateThread.Join(5000)
    End Sub
End Module
