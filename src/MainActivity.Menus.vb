' Code behind the main window's menus, toolbar and settings send buttons, plus the New, Open, Save
' and Save As commands. Selecting a tab stores it in CurrentTab. The New, Open and Save handlers
' branch on that tab's Text, so the log and interface tabs get file handling and the other tabs
' mostly do nothing. The Changed handlers mark a settings group as edited only once
' initialLoadComplete is set. They also save the send button's colour in buttonBackGround, and the
' matching Send handler restores that colour. Each Send handler builds a "$"-prefixed command,
' sends it with writeComm and checks the reply, raising updatingInfo around the exchange. Option
' Compare Text makes the string "=" and Select Case comparisons in this file case-insensitive.
Option Compare Text

Partial Public Class MainActivity
    Inherits System.Windows.Forms.Form

    Private Sub mainTabControl_Selected(sender As Object, e As TabControlEventArgs) Handles mainTabControl.Selected

        ' CurrentTab must be set before any New, Open or Save click, because those handlers choose
        ' what to do from CurrentTab.Text rather than from the tab control.
        CurrentTab = e.TabPage
        'check which tab was selected and change toolbar buttons.
        Select Case mainTabControl.SelectedTab.Name

            Case "LogTab"
                ' The Edit menu is inserted at index 1, just after the first top-level menu, only
                ' on the log and interface tabs; the relay tab and the remaining tabs take it off
                ' the menu strip.
                MenuStrip.Items.Insert(1, EditMenu)
                NewToolStripButton.Enabled = True
                NewToolStripMenuItem.Enabled = True
                SaveAsToolStripMenuItem.Enabled = True
                OpenToolStripButton.Enabled = True
                OpenToolStripMenuItem.Enabled = True
                ToolStrip_SetTimeDate.Enabled = False
                ToolStrip_AdjustDisplay.Enabled = False
                EnterControllerCalibrationToolStripMenuItem.Enabled = False
                CopyToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem.Enabled = True

                ControllerPassword.DisableStuff()

                ' This block runs after the unconditional settings above, so while disconnected it
                ' turns Save As back off even though it was just enabled.
                If (ConnectedFlag = True) Then
                    refreshLogsbtn.Enabled = True
                    clrLogsbtn.Enabled = True
                    SaveAsToolStripMenuItem.Enabled = True
                    SaveToolStripMenuItem.Enabled = True
                    SaveToolStripButton.Enabled = True
                Else
                    refreshLogsbtn.Enabled = False
                    clrLogsbtn.Enabled = False
                    SaveAsToolStripMenuItem.Enabled = False
                    SaveToolStripMenuItem.Enabled = False
                    SaveToolStripButton.Enabled = False
                End If

            Case "InterfaceTab"
                MenuStrip.Items.Insert(1, EditMenu)
                If (ConnectedFlag = True) Then
                    SaveAsToolStripMenuItem.Enabled = True
                    SaveToolStripMenuItem.Enabled = True
                    SaveToolStripButton.Enabled = True
                Else
                    SaveAsToolStripMenuItem.Enabled = False
                    SaveToolStripMenuItem.Enabled = False
                    SaveToolStripButton.Enabled = False
                End If
                NewToolStripButton.Enabled = False
                NewToolStripMenuItem.Enabled = False
                OpenToolStripButton.Enabled = True
                OpenToolStripMenuItem.Enabled = True

                CopyToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem.Enabled = False

                ' The password controls are enabled only here, on the interface tab and only when
                ' contAuth is set; every other tab disables them.
                If (contAuth = True) Then
                    ControllerPassword.EnableStuff()
                Else
                    ControllerPassword.DisableStuff()
                End If

            Case "RelayTab"
                MenuStrip.Items.Remove(EditMenu)
                NewToolStripButton.Enabled = True
                NewToolStripMenuItem.Enabled = True

                SaveAsToolStripMenuItem.Enabled = False

                OpenToolStripButton.Enabled = False
                OpenToolStripMenuItem.Enabled = False

                ControllerPassword.DisableStuff()

                ' Pump rows are gated by count: with numOfPumps = 2, pump 2's controls are enabled
                ' and pump 3's are disabled; with 1, both are disabled. Pump 1's controls are
                ' never touched here.
                If numOfPumps < 3 Then
                    p3Auto.Enabled = False
                    p3Hand.Enabled = False
                    p3Off.Enabled = False
                    rstRunTime3.Enabled = False
                Else
                    p3Auto.Enabled = True
                    p3Hand.Enabled = True
                    p3Off.Enabled = True
                    rstRunTime3.Enabled = True
                End If

                If numOfPumps < 2 Then
                    p2Auto.Enabled = False
                    p2Hand.Enabled = False
                    p2Off.Enabled = False
                    rstRunTime2.Enabled = False
                Else
                    p2Auto.Enabled = True
                    p2Hand.Enabled = True
                    p2Off.Enabled = True
                    rstRunTime2.Enabled = True
                End If
                ' The three pump LEDs and the alarm LED are shown whatever the pump count, and
                ' saving is switched off on this tab.
                p1LED.Visible = True
                p2LED.Visible = True
                p3LED.Visible = True
                almLED.Visible = True
                SaveAsToolStripMenuItem.Enabled = False
                SaveToolStripMenuItem.Enabled = False
                SaveToolStripButton.Enabled = False

            ' Save is enabled here whatever the connection state, but Save_Click only acts on the
            ' log and interface tabs.
            Case Else  'Used for the remaining tabs (controller and controller settings).
                MenuStrip.Items.Remove(EditMenu)
                NewToolStripButton.Enabled = True
                NewToolStripMenuItem.Enabled = True
                SaveToolStripMenuItem.Enabled = True
                SaveToolStripButton.Enabled = True
                SaveAsToolStripMenuItem.Enabled = False
                OpenToolStripButton.Enabled = False
                OpenToolStripMenuItem.Enabled = False
                ControllerPassword.DisableStuff()
        End Select
    End Sub

    ''' <summary>
    ''' Builds one row of controls for the controller table from newControllers, read as name (0),
    ''' location (1), a check state (2), a password (3) and a creation stamp (4). Every control's
    ''' Name is set from rowNumber except the name label's. The controls are created and sized here
    ''' but not added to any container.
    ''' </summary>
    Sub CreateControllerInTable(rowNumber)

        Dim controllerPadding As New Padding(8, 8, 0, 0)
        ControllerName(rowNumber) = New Windows.Forms.Label
        ControllerLoc(rowNumber) = New Windows.Forms.Label
        ControllerPass(rowNumber) = New Windows.Forms.Label
        ControllerCreated(rowNumber) = New Windows.Forms.Label
        DeleteController(rowNumber) = New Windows.Forms.Button

        ControllerName(rowNumber).Name = ControllerTableControls
        ControllerLoc(rowNumber).Name = rowNumber
        ControllerPass(rowNumber).Name = rowNumber
        ControllerCreated(rowNumber).Name = rowNumber
        DeleteController(rowNumber).Name = rowNumber
        ControllerName(rowNumber).Text = newControllers(0)
        ControllerLoc(rowNumber).Text = newControllers(1)

        ' Any check state other than "Unchecked" (compared case-insensitively) shows the stored
        ' password; "Unchecked" shows "Disabled".
        If newControllers(2) = "Unchecked" Then
            ControllerPass(rowNumber).Text = "Disabled"
        Else
            ControllerPass(rowNumber).Text = newControllers(3)
        End If

        ' The creation stamp is written back into newControllers(4) as well as shown. The carriage
        ' return splits date and time over two lines of the 30-pixel-high label.
        newControllers(4) = DateString + vbCr + TimeString
        ControllerCreated(rowNumber).Text = newControllers(4)
        DeleteController(rowNumber).Text = "Delete Controller"

        ControllerName(rowNumber).Height = 30
        ControllerLoc(rowNumber).Height = 30
        ControllerPass(rowNumber).Height = 30
        ControllerCreated(rowNumber).Height = 30
        DeleteController(rowNumber).Height = 30
        ControllerName(rowNumber).Width = 200
        ControllerLoc(rowNumber).Width = 200
        ControllerPass(rowNumber).Width = 80
        ControllerCreated(rowNumber).Width = 70
        DeleteController(rowNumber).Width = 60

        ControllerName(rowNumber).TextAlign = ContentAlignment.MiddleCenter
        ControllerLoc(rowNumber).TextAlign = ContentAlignment.MiddleCenter
        ControllerPass(rowNumber).TextAlign = ContentAlignment.MiddleCenter
        ControllerCreated(rowNumber).TextAlign = ContentAlignment.MiddleCenter
    End Sub

    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolStripButton.Click, NewToolStripMenuItem.Click
        ' Only the log tab acts on New, by clearing the log text box; New does nothing on any
        ' other tab.
        Select Case CurrentTab.Text
            Case LogTab.Text
                logTextBox.Clear()
        End Select
    End Sub

    Private Sub OpenFile(ByVal sender As Object, ByVal e As EventArgs) Handles OpenToolStripButton.Click, OpenToolStripMenuItem.Click
        Dim OpenFileDialog As New OpenFileDialog
        'set the opendialog to reopen the last directory it used
        OpenFileDialog.RestoreDirectory = True
        'Select which file extension to use for this tab.
        Select Case CurrentTab.Text
            Case LogTab.Text
                OpenFileDialog.Filter = "CSV Files (*.csv)|*.csv"
            Case InterfaceTab.Text
                OpenFileDialog.Filter = "Settings Files (*.tmc)|*.tmc"
            Case Else
                OpenFileDialog.Filter = "All Files (*.*)|*.*"
        End Select

        ' On tabs other than log and interface, the dialog offers all files, but nothing is read
        ' after a file is picked.
        If OpenFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Dim fileName As String
            fileName = OpenFileDialog.FileName
            Select Case CurrentTab.Text
                Case LogTab.Text ' read log
                    logTextBox.Clear()
                    readLogFile(fileName)
                Case InterfaceTab.Text 'read settings.
                    readSettingsFile(fileName)
            End Select
        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim SaveFileDialog As New SaveFileDialog
        'set the savedialog to reopen the last directory it used
        SaveFileDialog.RestoreDirectory = True
        Select Case CurrentTab.Text
            Case LogTab.Text
                SaveFileDialog.Filter = "CSV Files (*.csv)|*.csv"
            Case InterfaceTab.Text
                SaveFileDialog.Filter = "Setting Files (*.tmc)|*.tmc"
            Case Else
                SaveFileDialog.Filter = "All Files (*.*)|*.*"
        End Select

        If SaveFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Dim fileName As String
            fileName = SaveFileDialog.FileName
            Select Case CurrentTab.Text
                Case LogTab.Text
                    ' ".csv" is added only when the name lacks it. The settings branch below adds
                    ' no extension.
                    If Not (fileName.EndsWith(".csv")) Then : fileName &= ".csv" : End If
                    ' The chosen path stands in for the default name only while it is written, so
                    ' Save goes on writing to the default folder.
                    Dim defaultFile As String = logFile
                    logFile = fileName
                    saveLogFile(False)
                    logFile = defaultFile
                Case InterfaceTab.Text
                    ' The settings path is swapped in and restored the same way as the log path,
                    ' around SaveControllerSettings(False).
                    Dim defaultFile As String = setFile
                    setFile = fileName
                    SaveControllerSettings(False)
                    setFile = defaultFile
                Case Else

            End Select
        End If
    End Sub

    Private Sub saveLogFile(checkPath As Boolean)
        ' Index 0 holds the header and indexes 1 to 127 hold the log rows. The whole array is
        ' written, so entries past the last row go to the file as well.
        Dim outFile(127) As String
        Dim logPath As String = logFile
        'test to see if we need to generate a new filename otherwise use the currently loaded one.
        If checkPath = True Then
            ' No separator is added after currentPath, so it must already end with one. The time's
            ' parts are two digits each: 09:05:01 becomes "090501", giving
            ' "<logFile>_3-7-<year>_090501.csv".
            logPath = currentPath & logFile & "_" & DateTime.Now.Month.ToString & "-" & DateTime.Now.Day.ToString & "-" & DateTime.Now.Year.ToString & "_" & TimeOfDay.Hour.ToString("00") & TimeOfDay.Minute.ToString("00") & TimeOfDay.Second.ToString("00") & ".csv"
        End If
        'add header to log file
        outFile(0) = "Item, Alarm, Month, Date, Year, Hours, Minutes, Seconds"

        For index As Object = 0 To totalLogs - 1 Step 1
            ' Each row joins the eight columns of alarmLogs with separator, matching the eight
            ' names in the header.
            outFile(index + 1) = alarmLogs(index, 0) & separator & alarmLogs(index, 1) & separator & alarmLogs(index, 2) & separator & alarmLogs(index, 3) & separator & alarmLogs(index, 4) & separator & alarmLogs(index, 5) & separator & alarmLogs(index, 6) & separator & alarmLogs(index, 7)

        Next

        ' WriteAllLines creates or overwrites the file at logPath. With checkPath False, that is
        ' the logFile path swapped in by Save As.
        System.IO.File.WriteAllLines(logPath, outFile)
    End Sub

    Private Sub Save_Click(sender As Object, e As EventArgs) Handles SaveToolStripButton.Click, SaveToolStripMenuItem.Click
        Select Case CurrentTab.Text
            Case LogTab.Text
                ' Save passes True, so each Save writes a new timestamped file under currentPath.
                ' Two saves in the same second produce the same name.
                saveLogFile(True)
            Case InterfaceTab.Text
                SaveControllerSettings(True)
        End Select
    End Sub

    Private Sub LogOutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogOutToolStripMenuItem.Click
        ' Log Out closes the port and clears ConnectedFlag before closing the form; Exit below
        ' only closes the form.
        currentComPort.Close()
        ConnectedFlag = False
        Me.Close()
    End Sub


    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub CutToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        If Not Help.IsDisposed Then Help.Dispose()
    End Sub

    Private Sub About_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click, HelpToolStripButton.Click
        AboutWeb.Show()
    End Sub

    Private Sub SetTimeDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolStrip_SetTimeDate.Click
        'post values from controller to the SetTIme dialog 
        Dim contHours As String = boxContTime.Text.Substring(0, 2)
        Dim contMinutes As String = boxContTime.Text.Substring(3, 2)
        Dim contSeconds As String = boxContTime.Text.Substring(6, 2)
        Dim contMonth As String = boxContDate.Text.Substring(0, 2)
        Dim contDay As String = boxContDate.Text.Substring(3, 2)
        Dim contYear As String = boxContDate.Text.Substring(6, 2)
        Dim amPmStatus As String = "am"

        SetTimeDate.setHours.Text = contHours
        SetTimeDate.setMinutes.Text = contMinutes
        SetTimeDate.setSeconds.Text = contSeconds

        'Convert strings to int
        Dim conHours As Integer = Val(contHours)
        Dim conMinutes As Integer = Val(contMinutes)
        Dim conSeconds As Integer = Val(contSeconds)
        Dim conMonth As Integer = Val(contMonth)
        Dim conDay As Integer = Val(contDay)
        Dim conYear As Integer = Val(contYear)

        'if over 12 reduce 12
        If conHours >= 12 Then
            amPmStatus = "pm"
            If conHours > 12 Then
                conHours -= 12
            End If
        End If
        'convert to 12 hour format
        If conHours = 0 Then amPmStatus = "am" : conHours = 12

        ' Only the year is padded. Time "14:05:09" with date "03/07/YY" gives "3/7/20YY 2:5:9 pm",
        ' a text the date picker parses as a date.
        Dim timeDateString As String = conMonth.ToString & "/" & conDay.ToString & "/" & "20" & conYear.ToString("00") & " " & conHours.ToString & ":" & conMinutes.ToString & ":" & conSeconds.ToString & " " & amPmStatus

        ' The dialog opens in 24-hour mode with both am/pm buttons cleared and disabled, so the
        ' raw hour text from the controller in setHours needs no am/pm choice.
        SetTimeDate.tMode24.Checked = True
        SetTimeDate.amRadioButton.Enabled = False
        SetTimeDate.amRadioButton.Checked = False
        SetTimeDate.pmRadioButton.Enabled = False
        SetTimeDate.pmRadioButton.Checked = False

        If simulationMode = True Then
            SetTimeDate.timeDateSimText.Visible = True
        Else
            SetTimeDate.timeDateSimText.Visible = False
        End If

        Try
            ' Comparing the string with a Date converts the string to a Date. Text that cannot be
            ' converted throws InvalidCastException, which lands in the Catch. A date outside the
            ' picker's range leaves the picker's value as it was.
            If timeDateString > SetTimeDate.setContDate.MinDate And timeDateString < SetTimeDate.setContDate.MaxDate Then
                SetTimeDate.setContDate.Value = timeDateString
            End If
        Catch ex As InvalidCastException
            ' The fallback is a fixed text that is converted to the picker's Date value in the
            ' same way.
            SetTimeDate.setContDate.Value = "1/1/1970 0:0:0 am"
        End Try

        ' updatingInfo is left True when the non-modal dialog opens; this method does not clear
        ' it.
        updatingInfo = True
        SetTimeDate.Show()

    End Sub

    Private Sub AdjustDisplay_MenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStrip_AdjustDisplay.Click

        ' The "$q" reply must be at least six characters: its two-character fields at offsets 2
        ' and 4 fill the two text boxes.
        strResponse(0) = writeComm("$q")
        lcdAdjust.lcdCont_TextBox.Text = strResponse(0).Substring(2, 2)
        lcdAdjust.lcdBL_TextBox.Text = strResponse(0).Substring(4, 2)
        updatingInfo = True

        ' The E1218 gets its own pair of range labels. Equals here is an ordinary case-sensitive
        ' string comparison, not covered by Option Compare Text.
        If specialController.Equals("E1218") Then
            lcdAdjust.Label3.Text = "(17 - 37)"
            lcdAdjust.Label4.Text = "(16 - 31)"
        Else
            lcdAdjust.Label3.Text = "(24 - 34)"
            lcdAdjust.Label4.Text = "(17 - 31)"
        End If

        lcdAdjust.Show()
    End Sub

    Private Sub ModeChanged() Handles pumpOffDelayTime.TextChanged, pumpDelayTime.TextChanged, pumpLeadCombo.SelectedIndexChanged, pumpUpDownBox.SelectedIndexChanged, numPumpsBox.SelectedIndexChanged, ModeBox.SelectedIndexChanged, ActivatePumpsSelection.SelectedIndexChanged, AlarmFloatSelection.SelectedIndexChanged
        ' Changes made while the form is still loading are ignored, so values filled in from the
        ' controller do not flag a pending send.
        If initialLoadComplete Then
            btnSendMode.Enabled = True
            lblInputMode.ForeColor = Color.Red
            ' The colour is saved only while the button is not yet red, so a second edit does not
            ' store red as the colour to restore. One field serves all five send buttons, and each
            ' Send handler restores its button from it.
            If Not (btnSendMode.BackColor = Color.Red) Then
                buttonBackGround = btnSendMode.BackColor
            End If
            btnSendMode.BackColor = Color.Red
        End If
    End Sub
    Private Sub UnitsChanged() Handles unitsBox.SelectedIndexChanged
        If initialLoadComplete Then
            unitsSendBtn.Enabled = True
            lblMeasureUnits.ForeColor = Color.Red
            If Not (unitsSendBtn.BackColor = Color.Red) Then
                buttonBackGround = unitsSendBtn.BackColor
            End If
            unitsSendBtn.BackColor = Color.Red
        End If
    End Sub
    Private Sub InRangeChanged() Handles aInZeroBox.TextChanged, aInRangeBox.TextChanged
        If initialLoadComplete Then
            sndInRngBtn.Enabled = True
            aInRangeBox.ForeColor = Color.Red
            aInZeroBox.ForeColor = Color.Red
            If Not (sndInRngBtn.BackColor = Color.Red) Then
                buttonBackGround = sndInRngBtn.BackColor
            End If
            sndInRngBtn.BackColor = Color.Red
        End If
    End Sub
    Private Sub SetPointChanged() Handles alarmTextBox.TextChanged, lag2TextBox.TextChanged, lag1TextBox.TextChanged, leadTextBox.TextChanged, stopTextBox.TextChanged, Alarm2TextBox.TextChanged
        If initialLoadComplete Then
            sendSetPointsBtn.Enabled = True
            Alarm2TextBox.ForeColor = Color.Red
            alarmTextBox.ForeColor = Color.Red
            leadTextBox.ForeColor = Color.Red
            lag1TextBox.ForeColor = Color.Red
            lag2TextBox.ForeColor = Color.Red
            stopTextBox.ForeColor = Color.Red
            If Not (sendSetPointsBtn.BackColor = Color.Red) Then
                buttonBackGround = sendSetPointsBtn.BackColor
            End If
            sendSetPointsBtn.BackColor = Color.Red
        End If
    End Sub
    Private Sub MiscChanged() Handles cfHOAOn.CheckedChanged, cfHOAOff.CheckedChanged, autoResetOn.CheckedChanged, autoResetOff.CheckedChanged, floatCorrectOn.CheckedChanged, floatCorrectOff.CheckedChanged
        If initialLoadComplete Then
            miscSendBtn.Enabled = True
            floatCorrectOff.ForeColor = Color.Red
            floatCorrectOn.ForeColor = Color.Red
            autoResetOff.ForeColor = Color.Red
            autoResetOn.ForeColor = Color.Red
            cfHOAOff.ForeColor = Color.Red
            cfHOAOn.ForeColor = Color.Red
            If Not (miscSendBtn.BackColor = Color.Red) Then
                buttonBackGround = miscSendBtn.BackColor
            End If
            miscSendBtn.BackColor = Color.Red
        End If
    End Sub

    Public Sub ModeSend(sender As Object, e As EventArgs) Handles btnSendMode.Click
        Dim numPumps As Integer
        Dim pumpsConfig As Integer
        Dim modeConfig As Integer
        Dim delayConfig As String
        Dim pumpOffDelayConfig As String

        ' The pump count is the list index plus one, and it also updates the shared numOfPumps
        ' that the relay tab uses.
        numPumps = numPumpsBox.SelectedIndex + 1
        numOfPumps = numPumps
        pumpsConfig = pumpUpDownBox.SelectedIndex
        modeConfig = ModeBox.SelectedIndex
        ' The decimal point is dropped before padding, so a delay of "2.5" is sent as "025".
        delayConfig = pumpDelayTime.Text.Replace(".", "")
        pumpOffDelayConfig = pumpOffDelayTime.Text.Replace(".", "")

        Trace.TraceInformation(e.ToString)
        ' The prompt appears only for a real click. The settings loader passes False as the
        ' sender, skips it and sends the current boxes as they are.
        If (numPumps >= 3) And (modeConfig = 2) And Not (sender.Equals(False)) Then
            'Ask if we want to turn on floats cause three pumps won't work with them.
            If (MessageBox.Show("With more than 3 pumps you can either use Floats OR the Pump 3 alarm inputs. Would you like to enable 'Floats' mode?", "Do you want to enable Floats?", MessageBoxButtons.YesNo, MessageBoxIcon.Question).Equals(DialogResult.Yes)) Then
                'Set Mode to floats
                numPumpsBox.SelectedIndex = 1
                ' Setting SelectedIndex here and at ModeBox below fires ModeChanged and turns the
                ' button red again. The reset a few lines down undoes that, because it comes after
                ' this prompt.
                numOfPumps = 2
                numPumps = 2
                modeConfig = 2
            Else
                'Set three pumps mode
                ModeBox.SelectedIndex = 1
                numOfPumps = 3
                numPumps = 3
                modeConfig = 1
            End If
        End If
        ' determine lead pump
        Dim leadPumpConfig As Integer = pumpLeadCombo.SelectedIndex + 1
        ' List positions 1 to 3 send pump numbers 1 to 3; any later position sends 128.
        If (leadPumpConfig >= 4) Then
            leadPumpConfig = 128
        End If

        ' With 2 pumps, pumpsConfig 0, mode 1, lead index 0, delay "1.5" and off-delay "10", the
        ' command is "$d201001015010". PadLeft only adds zeros and never shortens a longer value.
        Dim sendMode As String = "$d" & numPumps.ToString & pumpsConfig.ToString & modeConfig.ToString & leadPumpConfig.ToString.PadLeft(3, "0") & delayConfig.PadLeft(3, "0") & pumpOffDelayConfig.PadLeft(3, "0")
        'note: the padleft(x,"value") will not insert blanks just 0's this is how it should be.
        If alarmFloatsEnabled = True Then
            ' With alarm floats enabled, three more characters follow: the float selection index,
            ' then two flags from the activate list, where index 0 gives "00", 1 gives "10" and 2
            ' or more gives "11".
            sendMode = sendMode & AlarmFloatSelection.SelectedIndex.ToString
            'convert to binary on pump alarm active bit and add in switches (0/1)
            If (ActivatePumpsSelection.SelectedIndex >= 2) Then
                sendMode = sendMode & "11"
            ElseIf (ActivatePumpsSelection.SelectedIndex >= 1) Then
                sendMode = sendMode & "10"
            Else
                sendMode = sendMode & "00"
            End If
        End If

        ' The button and label are reset before the write, so a failed reply still leaves the
        ' group shown as sent.
        btnSendMode.BackColor = buttonBackGround
        btnSendMode.Enabled = False
        lblInputMode.ForeColor = Color.Black
        updatingInfo = True
        strResponse(0) = writeComm(sendMode)
        ' Only the exact reply "$d6" (any letter case) counts as success. arrangeSetPoints runs
        ' whatever the reply.
        If Not (strResponse(0) = "$d6") Then
            MessageBox.Show("Error Sending Mode information, check settings", "Mode Error", MessageBoxButtons.OK)
        End If
        updatingInfo = False
        arrangeSetPoints()
    End Sub

    Public Sub UnitsSend() Handles unitsSendBtn.Click
        Dim confUnits As Integer
        Dim contUnits As Integer = -1
        Dim stringUnits As String
        confUnits = unitsBox.SelectedIndex

        ' The command is "$m" plus the list index, so index 3 sends "$m3".
        stringUnits = "$m" & confUnits.ToString
        unitsSendBtn.BackColor = buttonBackGround
        unitsSendBtn.Enabled = False
        lblMeasureUnits.ForeColor = Color.Black
        updatingInfo = True
        strResponse(0) = writeComm(stringUnits)
        ' A reply shorter than three characters leaves contUnits at -1, so the units are not
        ' updated as if the controller had taken them.
        Try
            contUnits = Val(strResponse(0).Substring(2, 1))
        Catch argex As ArgumentOutOfRangeException
        End Try

        ' A reply of "$m3" gives 3 and applies the units locally. A non-digit at offset 2 reads as
        ' 0 through Val, so it matches only index 0.
        If contUnits = confUnits Then
            UpdateUnits(confUnits)
        End If
        updatingInfo = False
    End Sub

    Private Sub InRangeSend() Handles sndInRngBtn.Click
        Dim zeroValue As Integer
        Dim rangeValue As Integer
        Dim tempString As String

        ' Values are scaled by ten and truncated to whole numbers: "2.5" becomes 25 and is sent as
        ' "0025". An empty box reads as 0.
        zeroValue = (Val(aInZeroBox.Text) * 10)
        rangeValue = (Val(aInRangeBox.Text) * 10)
        ' On an E1218 in FT+IN, a feet'inches" entry is sent in inches, as SetPointSend sends it.
        If specialController.Equals("E1218") And unitsBox.SelectedIndex = 5 Then
            ' The feet-and-inches form is used only when both the apostrophe and the double quote
            ' are present. Its inch total is sent without the scaling by ten, so 5'3" is sent as
            ' "0063".
            If aInZeroBox.Text.Contains("'") And aInZeroBox.Text.Contains("""") Then zeroValue = FeetAndInches(aInZeroBox.Text)
            If aInRangeBox.Text.Contains("'") And aInRangeBox.Text.Contains("""") Then rangeValue = FeetAndInches(aInRangeBox.Text)
        End If

        ' Each value is padded to four digits, so zero 2.5 and range 10 give "$n00250100".
        tempString = "$n" & zeroValue.ToString.PadLeft(4, "0") & rangeValue.ToString.PadLeft(4, "0")
        updatingInfo = True
        strResponse(0) = writeComm(tempString)
        ' Success is the exact reply "$n2". Unlike ModeSend and UnitsSend, the button is reset
        ' only after the reply has been checked.
        If Not strResponse(0) = "$n2" Then
            MessageBox.Show("Error writing Input Range:", "Input Error", MessageBoxButtons.OK)
        End If
        updatingInfo = False
        sndInRngBtn.BackColor = buttonBackGround
        sndInRngBtn.Enabled = False
        aInRangeBox.ForeColor = Color.Black
        aInZeroBox.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' A feet'inches" entry in inches, split at the apostrophe and the double quote as
    ''' SetPointSend splits it: 5'3" gives 63.
    ''' </summary>
    Private Function FeetAndInches(ByVal entry As String) As Integer
        ' Val reads the leading number of each part and gives 0 for an empty part, so '3" gives 3
        ' and 5'" gives 60.
        Dim posQuote As Integer = entry.IndexOf("'")
        Return Val(entry.Substring(0, posQuote)) * 12 + Val(entry.Substring(posQuote + 1, entry.IndexOf("""") - (posQuote + 1)))
    End Function

End Class
