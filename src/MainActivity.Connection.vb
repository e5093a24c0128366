' Finds the controller's serial port, connects to it, keeps its readings on screen and takes the
' connection down again. GetCommPorts asks WMI for a Plug and Play device described as a CCS USB
' to UART bridge and takes the COM name from it. Connect then sets up the port, reads the
' controller's settings once on the window's thread, and starts both the background polling loop
' and the one-second refresh timer. refreshDisplay copies stored values such as controllerLevel
' and the pump arrays into the controls, and Disconnect and CloseComPortError undo the setup, each
' setting updateThreadStop to end the loop. Option Compare Text makes the = and Select Case string
' tests here, such as the menu text and tab names, ignore case.
Option Compare Text

Imports System.Runtime.InteropServices
Imports System.IO                               'Used to get path of executing assembly
Imports System.IO.Ports
Imports System.Security.AccessControl
Imports System.ComponentModel
Imports System.Threading

Partial Public Class MainActivity
    Inherits System.Windows.Forms.Form

#Region "Startup Loading or Connecting"

    ''' <summary>
    ''' Late-bound WMI service and query result, kept untyped so GetCommPorts can read Description
    ''' and Name off each device; a member a device lacks shows up as MissingMemberException.
    ''' </summary>
    Private Property objWMIService
    Private Property colItems
    ''' <summary>
    ''' The default forms of the thread that made this window, which shows them. Each thread has
    ''' default forms of its own, so the polling thread looks at the shown ones through this.
    ''' </summary>
    Private ReadOnly uiForms As My.MyProject.MyForms = My.Forms

    ''' <summary>
    ''' Body of the polling thread: once a second it reads the controller's time, level and pump run
    ''' times, and also the raw input while the calibration dialog is shown. The loop's own
    ''' condition holds for as long as this thread runs, so the loop ends only through
    ''' updateThreadStop, which is checked after each sleep, so a stop can take about a second to be
    ''' noticed.
    ''' </summary>
    Public Sub updateSettings()
        Do
            If updatingInfo = False Then        'if the controller is being programmed don't get interrupted.

                getTimeDate()
                ' Read once: the window's thread may put a new dialog in its place meanwhile.
                Dim calibration As CalibrateInput = uiForms.m_CalibrateInput
                If calibration IsNot Nothing AndAlso calibration.Visible = True Then
                    calibration.refreshRaw()
                End If
                getLevel()
                getPumpRunTimes()
            ElseIf CalibrateInput.IsDisposed = True Then
                ' Reached only while updatingInfo is set and the CalibrateInput default form
                ' reports itself disposed; the regular reads above are skipped then.
                GetInputCal()
            End If

            Thread.Sleep(1000)      'don't hog all the processing power

            ' WaitOne(0) tests the event without blocking, so the sleep above is the only wait in
            ' the loop.
            If updateThreadStop.WaitOne(0) Then
                Exit Do
            End If

            ' A closed port means the controller went away. The stop signal is set before
            ' Disconnect so this loop exits on its next check instead of polling again. The
            ' window's controls, timer and message belong to its own thread, which runs the rest.
            If Not currentComPort.IsOpen Then
                updateThreadStop.Set()
                ' BeginInvoke queues the clean-up and returns at once, so this thread never waits
                ' on the window; the message box is shown only after the ports have been
                ' rescanned.
                BeginInvoke(Sub()
                                Disconnect()
                                CloseComPortError()
                                GetCommPorts()
                                MessageBox.Show("The Controller was disconnected.", "DISCONNECTED", MessageBoxButtons.OK)
                            End Sub)
            End If

        Loop While updateThread.IsAlive = True

    End Sub

    ''' <summary>
    ''' Starts the polling thread, with a new stop event made for it before it runs, as a
    ''' background thread so that it does not hold up Exit.
    ''' </summary>
    Public Sub StartPolling()
        ' A fresh, unset event is needed on every start, because the old one stays set after any
        ' stop and reusing it would make the new loop exit at its first check.
        updateThreadStop = New ManualResetEvent(False)
        updateThread = New Thread(AddressOf updateSettings)
        updateThread.IsBackground = True
        updateThread.Start()
    End Sub

    ''' <summary>
    ''' Runs on the window's thread each second once Connect starts the timer. Only the selected tab
    ''' gets updated, and the LogTab case does nothing.
    ''' </summary>
    Private Sub refreshDisplay(sender As Object, e As EventArgs) Handles refreshTimer.Tick
        ' The raw ADC text is written only while the CalibrateInput default form is neither
        ' minimised nor maximised.
        If CalibrateInput.WindowState = FormWindowState.Normal Then
            CalibrateInput.rawText.Text = rawADC
        End If

        Select Case mainTabControl.SelectedTab.Name
            Case "LogTab"

            Case "InterfaceTab"
                boxContDate.Text = controllerDate
                boxContTime.Text = controllerTime

                lvlTextBox.Text = controllerLevel

                ' Units index 0 to 5 picks the suffix for both the range label and the zero label;
                ' any other index, such as -1 with nothing selected, leaves the labels as they
                ' were.
                Select Case unitsBox.SelectedIndex
                    Case 0
                        lblAinRangeUnit.Text = "FT"
                        lblAinZeroUnit.Text = "FT"
                    Case 1
                        lblAinRangeUnit.Text = "IN"
                        lblAinZeroUnit.Text = "IN"
                    Case 2
                        lblAinRangeUnit.Text = "M"
                        lblAinZeroUnit.Text = "M"
                    Case 3
                        lblAinRangeUnit.Text = "PI"
                        lblAinZeroUnit.Text = "PI"
                    Case 4
                        lblAinRangeUnit.Text = "KM"
                        lblAinZeroUnit.Text = "KM"
                    Case 5
                        lblAinRangeUnit.Text = "FT+IN"
                        lblAinZeroUnit.Text = "FT+IN"
                End Select

            Case "RelayTab"
                'LEDs
                If pumpStatus(0) Then
                    p1LED.Image = My.Resources.led_grn
                Else
                    p1LED.Image = My.Resources.led_off
                End If

                ' HOA value 0 selects Off, 1 selects Auto, and any other value selects Hand; for
                ' example, 2 checks the Hand button.
                If pumpHOA(0) = 0 Then
                    p1Off.Checked = True
                ElseIf pumpHOA(0) = 1 Then
                    p1Auto.Checked = True
                Else
                    p1Hand.Checked = True
                End If
                p1RunTimeLbl.Text = pumpRunTime(0)

                If pumpStatus(1) Then
                    p2LED.Image = My.Resources.led_grn
                Else
                    p2LED.Image = My.Resources.led_off
                End If

                If pumpHOA(1) = 0 Then
                    p2Off.Checked = True
                ElseIf pumpHOA(1) = 1 Then
                    p2Auto.Checked = True
                Else
                    p2Hand.Checked = True
                End If

                p2RunTimeLbl.Text = pumpRunTime(1)
                If pumpStatus(2) Then
                    p3LED.Image = My.Resources.led_grn
                Else
                    p3LED.Image = My.Resources.led_off
                End If

                If pumpHOA(2) = 0 Then
                    p3Off.Checked = True
                ElseIf pumpHOA(2) = 1 Then
                    p3Auto.Checked = True
                Else
                    p3Hand.Checked = True
                End If
                p3RunTimeLbl.Text = pumpRunTime(2)

                ' The alarm relay lights red where the pumps light green.
                If alarmRelayStatus Then
                    almLED.Image = My.Resources.led_red
                Else
                    almLED.Image = My.Resources.led_off
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Scans only while not connected; while connected it changes nothing, not even the status
    ''' label. It disables the display and time-date tool strip items before the scan.
    ''' </summary>
    Public Sub GetCommPorts()
        ' Five empty slots, so ports(0) is Nothing, and counts as empty below, when no device
        ' matches.
        Dim ports As Array = New Array(4) {}

        Dim count As Integer
        If ConnectedFlag = False Then

            Try
                ToolStrip_AdjustDisplay.Enabled = False
                ToolStrip_SetTimeDate.Enabled = False

                ' An InvalidOperationException here is logged, and the scan goes on with whatever
                ' colItems already holds.
                objWMIService = GetObject("winmgmts:\\.\root\cimv2")
                colItems = objWMIService.ExecQuery("Select * from Win32_PnPEntity")
            Catch ex As InvalidOperationException
                Trace.TraceError("Operation Exception: " & ex.Message.ToString)
            End Try

            count = 0
            For Each objItem As Object In colItems
                Try
                    ' A device without a Description member raises MissingMemberException under
                    ' late binding and is skipped.
                    If objItem.Description.Contains("CCS USB to UART") Then
                        ' A Name such as "USB device (COM8)" splits on "(" into "USB device " and
                        ' "COM8)", then on ")" into "COM8" and an empty string, leaving the port
                        ' name in ports(0).
                        ports = objItem.Name.split("(")    'COM8 links it to the serial port for reading
                        ports = ports(1).split(")")        'COM8 links it to the serial port for reading
                        count = count + 1
                    End If
                Catch ex As MissingMemberException
                    Trace.TraceError("Device not found: " & ex.Message.ToString)
                End Try

            Next

            ' Two or more matches stop here with no port chosen; Connect checks for this exact
            ' status text.
            If count > 1 Then
                ComPortStatusLbl.Text = "Multiple Controllers Found"
                Exit Sub
            ElseIf String.IsNullOrEmpty(ports(0)) Then 'If 'ports' string is empty
                ' No match: switch to simulation mode and stay disconnected.
                ComPortStatusLbl.Text = "Model 430 Not Found"
                simulationMode = True
                ConnectedFlag = False
                Exit Sub
            ElseIf Not String.IsNullOrEmpty(ports(0)) Then
                ComPortStatusLbl.Text = "Model 430 Connected on: " + ports(0)  'Get updated status label on MainActivity
                Try
                    ' Setting PortName on an open port throws, so the handler closes the port and
                    ' sets the name again.
                    currentComPort.PortName = ports(0)
                Catch ex As System.InvalidOperationException
                    Trace.TraceError("Tried to set PortName while port Open: " & ex.Message.ToString)
                    currentComPort.Close()
                    currentComPort.PortName = ports(0)
                End Try
            End If

            'If connection to controller is successful
            simulationMode = False
            ' Reached only with exactly one match; the log buttons are enabled for the controller
            ' found.
            refreshLogsbtn.Enabled = True
            clrLogsbtn.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Applies 115200 baud, 8 data bits, no parity, one stop bit and XOn/XOff flow control to the
    ''' closed port, marks the connection as made and enables the save commands. Timeouts are in
    ''' milliseconds, so reads give up after 5 s and writes after 10 s. Nothing changes when already
    ''' connected or when the port is already open, and any of the three caught exceptions leads to
    ''' CloseComPortError.
    ''' </summary>
    Private Sub ConnectCom(ByRef port As String)
        ConnectErrorFlag = False
        If ConnectedFlag = False Then
            Try
                If Not currentComPort.IsOpen Then
                    currentComPort.PortName = port
                    currentComPort.BaudRate = 115200
                    currentComPort.Parity = Parity.None
                    currentComPort.DataBits = 8
                    currentComPort.StopBits = StopBits.One
                    currentComPort.Handshake = Handshake.XOnXOff
                    currentComPort.ReadTimeout = 5000
                    currentComPort.WriteTimeout = 10000

                    ConnectedFlag = True
                    SaveAsToolStripMenuItem.Enabled = True
                    SaveToolStripMenuItem.Enabled = True
                    SaveToolStripButton.Enabled = True

                End If
            Catch ex As System.InvalidOperationException
                CloseComPortError()
            Catch ex As System.UnauthorizedAccessException
                CloseComPortError()
            Catch ex As System.IO.IOException
                CloseComPortError()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns to the not-found, simulation state after a port failure, and stops both the refresh
    ''' timer and the polling loop.
    ''' </summary>
    Public Sub CloseComPortError()
        ' DiscardInBuffer throws on a closed port, so it runs only while the port is open.
        If currentComPort.IsOpen = True Then
            currentComPort.DiscardInBuffer()
        End If
        ConnectedFlag = False
        Try
            currentComPort.Close()
            refreshTimer.Stop()
            refreshTimer.Enabled = False
            refreshTimer.Dispose()
            updateThreadStop.Set()
        Catch ex As IO.IOException
            ' If Close throws, the handler still stops the timer and sets the stop event, so
            ' neither keeps running against the failed port.
            refreshTimer.Enabled = False
            refreshTimer.Stop()
            updateThreadStop.Set()
            refreshTimer.Dispose()
        End Try

        ComPortStatusLbl.Text = "Model 430 Not Found"       'Get updated status label on MainActivity
        simulationMode = True
    End Sub

    Private Sub ControllerScanToolMenuClick(sender As Object, e As EventArgs) Handles _
        ToolStripContScan.Click
        ' The menu text doubles as the connection state: it reads Connect only while disconnected.
        If ConnectToolStripMenuItem.Text = "Connect" Then
            GetCommPorts()
        Else
            MessageBox.Show("Already connected to a controller. " & _
                            "I cannot scan for another.")
        End If
    End Sub

    Private Sub Connect(sender As Object, e As EventArgs) Handles _
        ConnectToolStripButton.Click, _
        ConnectToolStripMenuItem.Click

        ' The connect branch runs while the menu reads Connect; otherwise the displayed fields are
        ' cleared and Disconnect runs.
        If ConnectToolStripMenuItem.Text = "Connect" Then
            If ConnectedFlag = False Then
                Try
                    ' Closing first when not flagged as connected lets the IsOpen test below see a
                    ' closed port, so a rescan and a fresh set-up take place.
                    currentComPort.Close()
                Catch ex As IO.IOException
                    Trace.TraceError("Port Error: " & ex.GetBaseException().ToString)
                End Try
            End If

            If Not currentComPort.IsOpen Then
                GetCommPorts()
                ' Several controllers leave no port to choose; the scan's status says so.
                If ComPortStatusLbl.Text = "Multiple Controllers Found" Then Return
                ConnectCom(currentComPort.PortName)
            End If

            ConnectToolStripButton.Image = My.Resources.ic_usb_black_48dp_no

            'Only start getting data if the firmware version is up to date
            If getFirmwareVersion() = False Then
                ' getFirmwareVersion returning False is the up-to-date case. The full settings
                ' read runs here on the window's thread, so these first reads finish before
                ' polling begins.
                getTimeDate()
                getControllerPassword()
                getControllerMode()
                getLevel()
                getPumpRunTimes()
                getInputRange()
                getSetPoints()
                getMiscSettings()
                ' Cycle limits are read only for the E1218 special controller.
                If specialController.Equals("E1218") Then
                    getCycleLimits()
                End If
                initialLoadComplete = True

                'Start thread to get data from controller, with a stop event of its own
                StartPolling()

                'Start timer to update data displayed in form from the last data received
                refreshTimer.Interval = 1000
                refreshTimer.Enabled = True
                refreshTimer.Start()

                ConnectToolStripMenuItem.Text = "Disconnect"
                ConnectToolStripButton.ToolTipText = "Disconnect"
                FactoryResetToolStripMenuItem.Enabled = True

            Else
                ' Out-of-date firmware opens the BootLoader form instead, and neither polling nor
                ' the timer is started.
                BootLoader.Show()
            End If
        Else
            lvlTextBox.Text = ""
            boxContDate.Text = ""
            boxContTime.Text = ""
            aInRangeBox.Text = ""
            aInZeroBox.Text = ""
            Alarm2TextBox.Text = ""
            stopTextBox.Text = ""
            leadTextBox.Text = ""
            lag1TextBox.Text = ""
            lag2TextBox.Text = ""
            stopTextBox.Text = ""
            alarmTextBox.Text = ""
            Disconnect()
        End If
    End Sub

    ''' <summary>
    ''' Returns the window to its disconnected look by clearing the flags, disabling the send
    ''' buttons and resetting highlight colours and menu text. The timer is stopped and the stop
    ''' event set only while the polling thread is alive. It runs on the window's thread, either
    ''' from Connect or queued by the polling loop through BeginInvoke.
    ''' </summary>
    Private Sub Disconnect()
        ConnectedFlag = False
        writing = False         'stop whatever write was happening
        updatingInfo = False    'ensure there isn't a change parameters in progress
        Try
            ConnectToolStripMenuItem.Text = "Connect"
            ConnectToolStripButton.Image = My.Resources.ic_usb_black_48dp
            ConnectToolStripButton.ToolTipText = "Connect"
            refreshLogsbtn.Enabled = False
            clrLogsbtn.Enabled = False

            sendSetPointsBtn.Enabled = False

            sndInRngBtn.Enabled = False
            sndInRngBtn.BackColor = Me.BackColor
            aInRangeBox.ForeColor = System.Drawing.Color.Black
            aInZeroBox.ForeColor = System.Drawing.Color.Black

            unitsSendBtn.Enabled = False
            btnSendMode.Enabled = False
            miscSendBtn.Enabled = False

            lblMeasureUnits.ForeColor = System.Drawing.Color.Black
            unitsSendBtn.BackColor = Me.BackColor
            unitsSendBtn.Enabled = False
            lblInputMode.ForeColor = System.Drawing.Color.Black
            'Controller Faults
            cfHOAOff.ForeColor = System.Drawing.Color.Black
            cfHOAOn.ForeColor = System.Drawing.Color.Black
            autoResetOff.ForeColor = System.Drawing.Color.Black
            autoResetOn.ForeColor = System.Drawing.Color.Black
            floatCorrectOff.ForeColor = System.Drawing.Color.Black
            floatCorrectOn.ForeColor = System.Drawing.Color.Black

            btnSendMode.BackColor = Me.BackColor
            btnSendMode.Enabled = False

            FactoryResetToolStripMenuItem.Enabled = False

            If updateThread.IsAlive Then
                refreshTimer.Enabled = False
                refreshTimer.Stop()
                updateThreadStop.Set()
                refreshTimer.Dispose()
            End If

        Catch ex As ObjectDisposedException
            MessageBox.Show("Error trying to clear the screen.")
        Catch ex As InvalidOperationException
            Trace.TraceError("Cross-thread operation? " & ex.Message.ToString)
        End Try
    End Sub



    'Initial Loading.
    Private Sub MainActivity_Load(sender As Object, e As EventArgs) Handles _
        MyBase.Load

        ' The window title is the assembly's Title, or its file name without extension when the
        ' Title is empty.
        Dim appTitle As String
        If My.Application.Info.Title <> "" Then
            appTitle = My.Application.Info.Title
        Else
            appTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0}", appTitle)

        FactoryResetToolStripMenuItem.Enabled = False
        ToolStripMenu_OutRange.Enabled = False

        mainTabControl.SelectedTab = InterfaceTab

        'Set Images for LEDs
        Me.p1LED.Image = My.Resources.led_off
        Me.p2LED.Image = My.Resources.led_off
        Me.p3LED.Image = My.Resources.led_off
        Me.almLED.Image = My.Resources.led_off

        GetCommPorts()                      'Get valid COM ports on system

        'A hidden text box which holds the name of the tab that is open
        CurrentTab.Text = InterfaceTab.Text

    End Sub
#End Region

    Private Sub mainTabControl_Deselected(sender As Object, e As TabControlEventArgs) Handles _
        mainTabControl.Deselected
        ' Deselected fires before the new tab's Selected event, so PreviousTab holds the tab being
        ' left while the new one loads.
        PreviousTab = e.TabPage

    End Sub

End Class
