' Covers part of the main controller form: confirming and sending pump run-time resets, marking
' alarm enables as unsent, filling the output-range dialog from the controller's reply, saving the
' form's settings to a .tmc text file and reading them back, and closing down on exit. Saving
' writes a header line and then one comma-separated line per group of controls. Reading splits
' each line into the shared settings grid, so row 0 holds the header and row k holds the group
' saved k-th. After a load on a live connection, the user chooses between sending the loaded
' values through the send routines and re-reading the controller. Option Compare Text makes the =
' and Select Case string tests here case-insensitive.
Option Compare Text

Imports System.IO.Ports

Partial Public Class MainActivity
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the pump from the clicked button's name through a late-bound sender.Name and sends a
    ''' reset only when connected and the user answers Yes, so "rstRunTime2" leads to
    ''' sendResetPump("2"). updatingInfo stays True while the dialog and send run.
    ''' </summary>
    Private Sub resetPumpRunTime(sender As Object, e As EventArgs) Handles rstRunTime1.Click, rstRunTime2.Click, rstRunTime3.Click
        Dim btnHit As String
        btnHit = sender.Name
        If ConnectedFlag = True Then
            updatingInfo = True
            Select Case btnHit
                Case "rstRunTime1"
                    If MessageBox.Show("Are you sure you want to reset the Run Time Counter for Pump: 1?", "Reset Run Time?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        Call sendResetPump("1")
                    End If
                Case "rstRunTime2"
                    If MessageBox.Show("Are you sure you want to reset the Run Time Counter for Pump: 2?", "Reset Run Time?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        Call sendResetPump("2")
                    End If
                Case "rstRunTime3"
                    If MessageBox.Show("Are you sure you want to reset the Run Time Counter for Pump: 3?", "Reset Run Time?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        Call sendResetPump("3")
                    End If
            End Select
        End If
        ' Cleared on every path, including when not connected, where it was never set.
        updatingInfo = False
    End Sub

    '****************************************
    ' Command Routine
    '****************************************
    Private Sub PumpAlmChanged() Handles SealFailEnable.CheckStateChanged, OverTempEnable.CheckStateChanged, ContactFailEnable.CheckStateChanged, SpareEnable.CheckStateChanged
        ' Before initialLoadComplete is True, changes to these checkboxes leave all colors alone,
        ' so checks set during startup are not marked as unsent.
        If initialLoadComplete Then

            pumpAlmLabel.ForeColor = Color.Red
            SendAlarmEnables.Enabled = True
            SealFailEnable.ForeColor = Color.Red
            OverTempEnable.ForeColor = Color.Red
            ContactFailEnable.ForeColor = Color.Red
            SpareEnable.ForeColor = Color.Red
            ' Records the button's back color only while it is not red, so a red color is never
            ' stored over the earlier one in buttonBackGround.
            If Not SendAlarmEnables.BackColor = Color.Red Then
                buttonBackGround = SendAlarmEnables.BackColor
            End If
            SendAlarmEnables.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Asks the controller for its output range with "$o" and shows the two values in the
    ''' OutputRange dialog, formatted to match the selected units.
    ''' </summary>
    Private Sub ChangeOutputRange() Handles ToolStripMenu_OutRange.Click
        Dim low As Integer = 0
        Dim high As Integer = 0
        Dim feet As Integer = 0

        Dim outRngH As String
        Dim outRngL As String

        ' The reply is read as low at characters 2-5 and high at characters 6-9, so a reply
        ' "$o00400125" gives low 40 and high 125. A reply of 8 characters or fewer leaves both at
        ' 0.
        strResponse(0) = writeComm("$o")
        If strResponse(0).Length > 8 Then
            low = Val(strResponse(0).Substring(2, 4))
            high = Val(strResponse(0).Substring(6, 4))
        End If


        ' For the E1218 in FT+IN units the raw value is taken as inches and split with integer
        ' division: high 125 gives 125 \ 12 = 10 feet and 125 Mod 12 = 5 inches, shown as 10'05"
        ' (Chr(34) is the double quote).
        If specialController.Equals("E1218") And unitsBox.SelectedIndex = 5 Then
            feet = high \ 12
            Dim inches As Integer = high Mod 12
            outRngH = feet.ToString.PadLeft(2, "0") + "'" + inches.ToString.PadLeft(2, "0") + Chr(34)
            feet = low \ 12
            inches = low Mod 12
            outRngL = feet.ToString.PadLeft(2, "0") + "'" + inches.ToString.PadLeft(2, "0") + Chr(34)
            OutputRange.highOutRange.Text = outRngH
            OutputRange.lowOutRange.Text = outRngL
            ' The dialog is made taller here (240 against 158 in the other branch) to leave room
            ' for the visible warning text.
            OutputRange.Height = 240
            OutputRange.FeetInchWarning.Text = "WARNING: to set feet and inches," + Chr(13) + "single AND double quote must" + Chr(13) + "be in the text." + " Otherwise it will" + Chr(13) + "be assumed the values are inches."
            OutputRange.FeetInchWarning.Visible = True
        Else
            ' Otherwise the raw value is in tenths and is shown with its one decimal, so 125 shows
            ' as 12.5 and 40 as 4.0, which Send reads back as the same tenths.
            outRngH = (high / 10).ToString("0.0")
            outRngL = (low / 10).ToString("0.0")

            OutputRange.highOutRange.Text = outRngH
            OutputRange.lowOutRange.Text = outRngL
            OutputRange.FeetInchWarning.Visible = False
            OutputRange.Height = 158
            OutputRange.TableLayoutPanel1.BringToFront()
        End If
        ' The unit labels follow the unitsBox index order, with 5 as FT+IN to match the test
        ' above. An index outside 0 to 5 leaves the labels as they were.
        Select Case unitsBox.SelectedIndex
            Case 0
                OutputRange.unitHighOutRange.Text = "FT"
                OutputRange.unitLowOutRange.Text = "FT"
            Case 1
                OutputRange.unitHighOutRange.Text = "IN"
                OutputRange.unitLowOutRange.Text = "IN"
            Case 2
                OutputRange.unitHighOutRange.Text = "M"
                OutputRange.unitLowOutRange.Text = "M"
            Case 3
                OutputRange.unitHighOutRange.Text = "PI"
                OutputRange.unitLowOutRange.Text = "PI"
            Case 4
                OutputRange.unitHighOutRange.Text = "KM"
                OutputRange.unitLowOutRange.Text = "KM"
            Case 5
                OutputRange.unitHighOutRange.Text = "FT+IN"
                OutputRange.unitLowOutRange.Text = "FT+IN"
        End Select
        ' Show does not block, so updatingInfo is still True when this routine returns.
        updatingInfo = True
        OutputRange.Show()
    End Sub

    Private Sub onHelpClick(sender As Object, e As EventArgs) Handles ContentsToolStripMenuItem.Click
        Help.Show()
    End Sub

    ''' <summary>
    ''' Builds the settings lines in a fixed order and writes them with WriteAllLines, replacing any
    ''' existing file. With checkPath True the name is put under currentPath and gets ".tmc" added
    ''' unless it already ends with it, so "site" becomes currentPath + "site.tmc". With checkPath
    ''' False, setFile is used unchanged.
    ''' </summary>
    Private Sub SaveControllerSettings(checkPath As Boolean)
        Dim itemCount As Integer = 0
        ' Both arrays hold 21 entries (0 to 20). Any entry left Nothing is written out as an empty
        ' line.
        Dim strArray(20) As String
        Dim resultArray(20) As String
        Dim Filename As String = setFile
        If checkPath Then
            If Filename.EndsWith(".tmc") Then
                Filename = currentPath + setFile
            Else
                Filename = currentPath + setFile + ".tmc"
            End If
        End If

        ' Each strArray index k becomes file line k + 1 and settings row k + 1 in
        ' readSettingsFile, so the order of these groups and their fields must match the reader's
        ' indexes.
        strArray(itemCount) = stopTextBox.Text + "," + leadTextBox.Text + "," + lag1TextBox.Text + "," + lag2TextBox.Text + "," + alarmTextBox.Text
        itemCount += 1
        ' Joining a Boolean with & writes "True" or "False", which CType(..., Boolean) turns back
        ' into a Boolean on load.
        strArray(itemCount) = floatCorrectOn.Checked & "," & autoResetOn.Checked & "," & cfHOAOn.Checked
        itemCount += 1
        strArray(itemCount) = aInRangeBox.Text + "," + aInZeroBox.Text + "," & unitsBox.SelectedIndex
        itemCount += 1
        strArray(itemCount) = numPumpsBox.SelectedIndex & "," & pumpUpDownBox.SelectedIndex & "," & ModeBox.SelectedIndex & "," & pumpLeadCombo.SelectedIndex & "," & pumpDelayTime.Text & "," & pumpOffDelayTime.Text
        itemCount += 1
        strArray(itemCount) = SealFailEnable.Checked & "," & ContactFailEnable.Checked & "," & OverTempEnable.Checked & "," & SpareEnable.Checked
        itemCount += 1
        strArray(itemCount) = p1Auto.Checked & "," & p2Auto.Checked & "," & p3Auto.Checked
        itemCount += 1
        strArray(itemCount) = p1Hand.Checked & "," & p2Hand.Checked & "," & p3Hand.Checked
        itemCount += 1
        strArray(itemCount) = p1Off.Checked & "," & p2Off.Checked & "," & p3Off.Checked
        itemCount += 1
        ' The password enable flag and the password are written as plain text, read back from
        ' settings row 9.
        strArray(itemCount) = ControllerPassword.controllerPassEnable & "," & ControllerPassword.controllerPassword
        itemCount += 1
        ' Outside E1218 this slot stays Nothing, but itemCount still advances, so the alarm-float
        ' group always sits at index 10 and loads from row 11.
        If specialController.Equals("E1218") Then
            strArray(itemCount) = Pump1LimitHour.Text + "," + Pump1LimitMinute.Text + "," + Pump1LimitSecond.Text + "," + Pump2LimitHour.Text + "," + Pump2LimitMinute.Text + "," + Pump2LimitSecond.Text + "," + Pump3LimitHour.Text + "," + Pump3LimitMinute.Text + "," + Pump3LimitSecond.Text + "," & PumpCycleStop.SelectedIndex
        End If
        itemCount += 1
        If alarmFloatsEnabled Then
            strArray(itemCount) = AlarmFloatSelection.SelectedIndex & "," & ActivatePumpsSelection.SelectedIndex
        End If
        itemCount += 1
        ' Here i is 11. The loop copies strArray(0 to 10) into resultArray(1 to 11) and leaves
        ' itemCount at 12 on exit, so the end marker lands at index 13. Indexes 12 and 14 to 20
        ' are written as empty lines.
        Dim i As Integer = itemCount
        resultArray(0) = "SymeLor Model 430 Controller Settings"
        For itemCount = 1 To i
            resultArray(itemCount) = strArray(itemCount - 1)
        Next
        resultArray(itemCount + 1) = "End Of File"
        System.IO.File.WriteAllLines(Filename, resultArray)
    End Sub


    ''' <summary>
    ''' Loads a saved settings file into the form's controls, then offers to push the values to a
    ''' connected controller or to re-read them from it.
    ''' </summary>
    Private Sub readSettingsFile(ByVal file As String)
        Dim lines As String()
        Dim fields As String()
        Dim column As Integer
        Dim row As Integer = 0

        ' Each line is split on separator into one row of settings. The row counter moves on only
        ' when every field fit. If a line has too many fields, the columns already copied stay,
        ' the error is traced, and the next line reuses that row.
        lines = System.IO.File.ReadAllLines(file)
        For Each lineOfText As String In lines
            fields = lineOfText.Split(separator)
            Try
                For column = 0 To fields.Length - 1
                    settings(row, column) = fields(column)
                Next
                row += 1
            Catch e As IndexOutOfRangeException
                Trace.TraceError("index out of range loading file: " + e.Message.ToString)
            End Try
        Next

        ' Row 0 holds the header line, so the first saved group is read from row 1.
        stopTextBox.Text = settings(1, 0)
        leadTextBox.Text = settings(1, 1)
        lag1TextBox.Text = settings(1, 2)
        lag2TextBox.Text = settings(1, 3)
        alarmTextBox.Text = settings(1, 4)

        ' CType accepts "True" or "False" in any letter case. Other text, such as an empty field,
        ' throws InvalidCastException, which is not caught here.
        floatCorrectOn.Checked = CType(settings(2, 0), Boolean)
        ' Setting the On control to False does not check its Off partner, so Off is checked here
        ' to show the loaded state.
        If floatCorrectOn.Checked = False Then
            floatCorrectOff.Checked = True
        End If
        autoResetOn.Checked = CType(settings(2, 1), Boolean)
        If autoResetOn.Checked = False Then
            autoResetOff.Checked = True
        End If
        cfHOAOn.Checked = CType(settings(2, 2), Boolean)
        If cfHOAOn.Checked = False Then
            cfHOAOff.Checked = True
        End If

        aInRangeBox.Text = settings(3, 0)
        aInZeroBox.Text = settings(3, 1)

        ' Assigning SelectedIndex raises SelectedIndexChanged, so the handlers bound to these
        ' boxes run during the load.
        unitsBox.SelectedIndex = CType(settings(3, 2), Integer)

        numPumpsBox.SelectedIndex = CType(settings(4, 0), Integer)
        pumpUpDownBox.SelectedIndex = CType(settings(4, 1), Integer)
        ModeBox.SelectedIndex = CType(settings(4, 2), Integer)
        pumpLeadCombo.SelectedIndex = CType(settings(4, 3), Integer)
        pumpDelayTime.Text = settings(4, 4)
        pumpOffDelayTime.Text = settings(4, 5)

        SealFailEnable.Checked = CType(settings(5, 0), Boolean)
        ContactFailEnable.Checked = CType(settings(5, 1), Boolean)
        OverTempEnable.Checked = CType(settings(5, 2), Boolean)
        SpareEnable.Checked = CType(settings(5, 3), Boolean)

        p1Auto.Checked = CType(settings(6, 0), Boolean)
        p2Auto.Checked = CType(settings(6, 1), Boolean)
        p3Auto.Checked = CType(settings(6, 2), Boolean)
        p1Hand.Checked = CType(settings(7, 0), Boolean)
        p2Hand.Checked = CType(settings(7, 1), Boolean)
        p3Hand.Checked = CType(settings(7, 2), Boolean)
        p1Off.Checked = CType(settings(8, 0), Boolean)
        p2Off.Checked = CType(settings(8, 1), Boolean)
        p3Off.Checked = CType(settings(8, 2), Boolean)
        ControllerPassword.controllerPassEnable = settings(9, 0)
        ControllerPassword.controllerPassword = settings(9, 1)
        ' Only the text "0" picks the first cycle-stop choice. Any other value, including an empty
        ' field, picks index 1.
        If specialController.Equals("E1218") Then
            Pump1LimitHour.Text = settings(10, 0)
            Pump1LimitMinute.Text = settings(10, 1)
            Pump1LimitSecond.Text = settings(10, 2)
            Pump2LimitHour.Text = settings(10, 3)
            Pump2LimitMinute.Text = settings(10, 4)
            Pump2LimitSecond.Text = settings(10, 5)
            Pump3LimitHour.Text = settings(10, 6)
            Pump3LimitMinute.Text = settings(10, 7)
            Pump3LimitSecond.Text = settings(10, 8)
            If settings(10, 9).Equals("0") Then
                PumpCycleStop.SelectedIndex = 0
            Else
                PumpCycleStop.SelectedIndex = 1
            End If
        End If
        ' Val gives 0 for empty or non-numeric text, so a blank alarm-float line selects the first
        ' entry in each list.
        If alarmFloatsEnabled Then
            AlarmFloatSelection.SelectedIndex = Val(settings(11, 0))
            ActivatePumpsSelection.SelectedIndex = Val(settings(11, 1))
        End If

        ' A load while disconnected changes only the form. When connected, the user chooses
        ' between pushing these values and restoring the controller's own values.
        If ConnectedFlag = True Then

            If MessageBox.Show("Would you like to load these settings into the connected controller?", "Send to Controller", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' Sends set points, misc options, input range, units, mode and alarm enables in
                ' that order, then the Hand/Off/Auto state for each pump.
                SetPointSend()
                MiscSend()
                InRangeSend()
                UnitsSend()
                ModeSend(False, EventArgs.Empty)
                sendAlmEnables()
                ' The code sent per pump is "1" for Auto, "2" for Hand and "0" otherwise, so a
                ' pump with none of the three checked is sent as Off.
                If p1Auto.Checked Then
                    sendHOA("1", "1")
                ElseIf p1Hand.Checked Then
                    sendHOA("1", "2")
                Else
                    sendHOA("1", "0")
                End If
                If p2Auto.Checked Then
                    sendHOA("2", "1")
                ElseIf p2Hand.Checked Then
                    sendHOA("2", "2")
                Else
                    sendHOA("2", "0")
                End If
                If p3Auto.Checked Then
                    sendHOA("3", "1")
                ElseIf p3Hand.Checked Then
                    sendHOA("3", "2")
                Else
                    sendHOA("3", "0")
                End If
                ' The command is "$c" followed directly by the stored enable flag and the password
                ' text.
                Dim pwCommand = "$c" + ControllerPassword.controllerPassEnable + ControllerPassword.controllerPassword
                strResponse(0) = writeComm(pwCommand)
                If strResponse(0) = "$c5" Then
                End If
            Else
                ' Answering Yes re-reads password, mode, input range, set points, misc settings
                ' and level from the controller, replacing the loaded values. Answering No calls
                ' Connect with False.
                If MessageBox.Show("The settings have been changed to those in: " + file + " Would you like to change them back to what is in the controller?", "Refresh from Controller", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    getControllerPassword()
                    getControllerMode()
                    getInputRange()
                    getSetPoints()
                    getMiscSettings()
                    getLevel()
                Else
                    Connect(False, EventArgs.Empty)
                End If
            End If

        End If
    End Sub


    '*****************************************************
    ' Exit Button routine
    '****************************************************
    Private Sub ExitApp(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' When connected, Yes closes the port and clears ConnectedFlag before exit. No sets
        ' e.Cancel and returns before any form is disposed.
        If ConnectedFlag = True Then
            If MessageBox.Show("Are you sure you wish to disconnect from the controller and exit?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = System.Windows.Forms.DialogResult.Yes Then
                currentComPort.Close()
                ConnectedFlag = False
            Else
                ' No keeps the program open and the connection as it is.
                e.Cancel = True
                Return
            End If
        End If
        ' Disposes each auxiliary form that is not already disposed, one per line in the same If
        ' pattern.
        If AboutWeb.IsDisposed = False Then : AboutWeb.Dispose() : End If
        If AlarmEnable.IsDisposed = False Then : AlarmEnable.Dispose() : End If
        If BootLoader.IsDisposed = False Then : BootLoader.Dispose() : End If
        If CalibrateInput.IsDisposed = False Then : CalibrateInput.Dispose() : End If
        If CalibrateOutput.IsDisposed = False Then : CalibrateOutput.Dispose() : End If
        If ChangeControllerPassword.IsDisposed = False Then : ChangeControllerPassword.Dispose() : End If
        If ControllerPassword.IsDisposed = False Then : ControllerPassword.Dispose() : End If
        If lcdAdjust.IsDisposed = False Then : lcdAdjust.Dispose() : End If
        If ModBus_Settings.IsDisposed = False Then : ModBus_Settings.Dispose() : End If
        If NewController.IsDisposed = False Then : NewController.Dispose() : End If
        If OutputRange.IsDisposed = False Then : OutputRange.Dispose() : End If
        If SetTimeDate.IsDisposed = False Then : SetTimeDate.Dispose() : End If
        If Help.IsDisposed = False Then : Help.Dispose() : End If


    End Sub

    '                                                     Clear Logs button routine
    Private Sub clearLogs_Click(sender As Object, e As EventArgs) Handles clrLogsbtn.Click


    End Sub


    '                                                     Refresh Logs button routine
    Private Sub getLogs(sender As Object, e As EventArgs) Handles refreshLogsbtn.Click


    End Sub


    '****************************************************************************
    '                                     Pump and Alarm Enable
    '****************************************************************************

    '                                     Click Enable(s)
    Private Sub PumpAlmChanged(sender As Object, e As EventArgs)
    End Sub

    '                                    Send Changes for Enable Click(s)
    Private Sub sendAlmEnables(sender As Object, e As EventArgs) Handles SendAlarmEnables.Click


    End Sub


    '****************************************************************************
    '                              Controller Settings
    '****************************************************************************

    Private Sub ModeChanged(sender As Object, e As EventArgs) Handles ModeBox.SelectedIndexChanged, numPumpsBox.SelectedIndexChanged, pumpUpDownBox.SelectedIndexChanged, pumpLeadCombo.SelectedIndexChanged, pumpDelayTime.TextChanged, pumpOffDelayTime.TextChanged, AlarmFloatSelection.SelectedIndexChanged, ActivatePumpsSelection.SelectedIndexChanged


    End Sub

    Private Sub UnitsChanged(sender As Object, e As EventArgs) Handles unitsBox.SelectedIndexChanged


    End Sub

    Private Sub UnitsSend(sender As Object, e As EventArgs) Handles unitsSendBtn.Click


    End Sub

    Private Sub InRangeChanged(sender As Object, e As EventArgs) Handles aInZeroBox.TextChanged, aInRangeBox.TextChanged


    End Sub

    Private Sub InRangeSend(sender As Object, e As EventArgs) Handles sndInRngBtn.Click


    End Sub

    Private Sub SetPointChanged(sender As Object, e As EventArgs) Handles leadTextBox.TextChanged, lag1TextBox.TextChanged, lag2TextBox.TextChanged, stopTextBox.TextChanged, alarmTextBox.TextChanged

    End Sub

    Private Sub SetPointSend(sender As Object, e As EventArgs) Handles sendSetPointsBtn.Click


    End Sub

    Private Sub MiscChanged(sender As Object, e As EventArgs) Handles cfHOAOn.CheckedChanged, cfHOAOff.CheckedChanged, autoResetOn.CheckedChanged, autoResetOff.CheckedChanged,
        floatCorrectOn.CheckedChanged, floatCorrectOff.CheckedChanged

    End Sub

    Private Sub MiscSend(sender As Object, e As EventArgs) Handles miscSendBtn.Click


    End Sub

    '                Main
    '**********************************************************************************************************************************


    Private Sub boxContDate_Click(sender As Object, e As EventArgs) Handles boxContDate.Click
        ' Clicking the date box runs the Set Time/Date menu item's click handlers through
        ' PerformClick, so both share one code path.
        ToolStrip_SetTimeDate.PerformClick()
    End Sub

    ''' <summary>
    ''' Uses the same menu item as the date box, so date and time open the same dialog.
    ''' </summary>
    Private Sub boxContTime_Click(sender As Object, e As EventArgs) Handles boxContTime.Click
        ToolStrip_SetTimeDate.PerformClick()
    End Sub

    ''' <summary>
    ''' Clicking the level display runs the Adjust Display menu item's click handlers.
    ''' </summary>
    Private Sub lvlTextBox_Click(sender As Object, e As EventArgs) Handles lvlTextBox.Click
        ToolStrip_AdjustDisplay.PerformClick()
    End Sub

End Class
