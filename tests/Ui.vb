Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one thread with its own message loop, as the program does: the
''' forms' default instances belong to the thread that makes them.
''' </summary>
Public Module Ui

    Private marshal As Control

    Private Function Marshaller() As Control
        If marshal Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            Dim thread As New Thread(Sub()
                                         marshal = New Control()
                                         marshal.CreateControl()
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
    ''' MessageBox that the test then answers.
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
        Dim message As String = Read(Function() CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
        Run(Sub() FindButton(box, button).PerformClick())
        Return message
    End Function

    Private Function FindButton(ByVal parent As Control, ByVal text As String) As Button
        For Each child As Control In parent.Controls
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = text Then Return child
            Dim inner = FindButton(child, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The plain controller stand-in's port, which the start script names.
    ''' </summary>
    Public ReadOnly PlainPort As String = Environment.GetEnvironmentVariable("MODEL430_PORTS")

    ''' <summary>
    ''' The main window, connected with Connect to the controller at the ports given (the plain
    ''' stand-in by default), after a Disconnect where it was connected.
    ''' </summary>
    Public Function Connected(Optional ByVal ports As String = Nothing) As MainActivity
        Dim window = Main()
        If Read(Function() window.ConnectToolStripMenuItem.Text) = "Disconnect" Then
            Run(Sub() window.ConnectToolStripMenuItem.PerformClick())
        End If
        Environment.SetEnvironmentVariable("MODEL430_PORTS", If(ports, PlainPort))
        Run(Sub() window.ConnectToolStripMenuItem.PerformClick())
        Return window
    End Function

    ''' <summary>
    ''' The main window, made and loaded as the program makes it.
    ''' </summary>
    Public Function Main() As MainActivity
        Return Read(Function()
                        Dim window = Global.Model_430.My.MyProject.Forms.MainActivity
                        If Not window.Visible Then window.Show()
                        Return window
                    End Function)
    End Function
End Module
