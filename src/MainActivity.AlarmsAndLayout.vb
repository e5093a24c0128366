' Handles several parts of the main form: the alarm log viewer, the alarm-enable and password
' dialogs, the set-point layout and the pump Hand/Off/Auto buttons. readLogFile fills the
' alarmLogs grid from a saved file and writes it out as text. Alarm enables come back from the
' controller as three 3-digit fields that ExamineBit decodes into per-pump checklists, and they go
' out as a 4-bit mask through GetData. The numOfPumps, specialController, ConnectedFlag and
' updatingInfo fields are shared with other code. Option Compare Text makes = and Select Case
' comparisons case-insensitive, but String.Equals calls stay ordinal.
Option Compare Text
Imports System
Imports System.Net.Sockets
Imports System.IO
Imports System.IO.Ports
Partial Public Class MainActivity
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parses each entry into eight columns of alarmLogs, sets totalLogs to the number of rows
    ''' read, then replaces logTextBox with a count line followed by one formatted block per entry.
    ''' </summary>
    Private Sub readLogFile(file As String)
        Dim lineArray(8) As String
        Dim line As String
        Dim index As Integer = 0
        ' The first line is the header that saveLogFile writes; the entries fill alarmLogs from
        ' row 0, as getLogs fills it.
        For Each line In IO.File.ReadAllLines(file).Skip(1)
            ' Every line before the terminating one must split into at least eight fields, because
            ' fields 0 to 7 are all read.
            lineArray = line.Split(separator)
            ' A blank line splits into a single empty field, so the first blank line ends the
            ' import and any lines after it are ignored.
            If (lineArray(0).Equals("")) Then
                Exit For
            End If
            alarmLogs(index, 0) = lineArray(0)
            alarmLogs(index, 1) = lineArray(1)
            alarmLogs(index, 2) = lineArray(2)
            alarmLogs(index, 3) = lineArray(3)
            alarmLogs(index, 4) = lineArray(4)
            alarmLogs(index, 5) = lineArray(5)
            alarmLogs(index, 6) = lineArray(6)
            alarmLogs(index, 7) = lineArray(7)
            index += 1
        Next
        totalLogs = index
        ' Assigning Text rather than appending discards earlier output. With zero entries, only
        ' the count line and a blank line are shown.
        logTextBox.Text = "There are " + index.ToString() + " log entries." + System.Environment.NewLine
        logTextBox.Text += System.Environment.NewLine
        For i = 0 To (index - 1)
            logTextBox.Text += alarmLogs(i, 0) + ": " + alarmLogs(i, 1)
            logTextBox.Text += System.Environment.NewLine
            ' Field 2 is a 1-based month number used as a 0-based index into monthStr, so "3"
            ' selects monthStr(2).
            logTextBox.Text += monthStr(Val(alarmLogs(i, 2)) - 1) + ", "
            ' Field 4 is written after a literal "20", so the file holds a two-digit year.
            logTextBox.Text += alarmLogs(i, 3) + " 20"
            logTextBox.Text += alarmLogs(i, 4) + "   "
            logTextBox.Text += alarmLogs(i, 5) + ":"
            logTextBox.Text += alarmLogs(i, 6) + ":"
            logTextBox.Text += alarmLogs(i, 7) + System.Environment.NewLine
            logTextBox.Text += System.Environment.NewLine
        Next
    End Sub

    Private Sub selectAllLogs_Click() Handles SelectAllToolStripMenuItem.Click
        ' Focus comes first because a TextBox with the default HideSelection hides its highlight
        ' while unfocused.
        logTextBox.Focus()
        logTextBox.SelectAll()
    End Sub

    Private Sub copy_Click() Handles CopyToolStripMenuItem.Click
        ' SetText refuses empty text, so nothing is copied without a selection.
        If logTextBox.SelectionLength = 0 Then Return
        System.Windows.Forms.Clipboard.SetText(logTextBox.SelectedText)
    End Sub

    Private Sub menuPassword_Click() Handles ToolStripMenu_Password.Click
        'restore the window to the old password
        ChangeControllerPassword.contPasswordBox.Text = ControllerPassword.controllerPassword
        ' Only the exact text "000" marks the password as disabled; any other value checks the
        ' enabled button.
        If ControllerPassword.controllerPassEnable = "000" Then
            ChangeControllerPassword.pwDisabledBtn.Checked = True
        Else
            ChangeControllerPassword.pwEnabledBtn.Checked = True
        End If
        ' The flag is left True here, and this method does not reset it.
        updatingInfo = True
        ChangeControllerPassword.Show()
    End Sub

    Private Sub toolStripMenuAlarmEnable_Click() Handles ToolStripMenu_AlarmEnable.Click
        Dim response(2) As String
        Dim enableBytes(2) As Byte
        ' The reply must hold at least nine characters: three 3-digit decimal fields, one per
        ' pump, read in order.
        response(0) = write2Controller_Response("n" + vbCr)
        ' Val yields a Double that is converted to Byte, so each field must be between 0 and 255.
        enableBytes(0) = Val(response(0).Substring(0, 3))
        enableBytes(1) = Val(response(0).Substring(3, 3))
        enableBytes(2) = Val(response(0).Substring(6, 3))

        ' Checklist items map to bits as follows: item 0 to bit 2, item 1 to bit 3, item 2 to bit
        ' 1, item 3 to bit 0. This matches the weights in sendAlmEnables. For example, a field of
        ' 013 (8+4+1) checks items 0, 1 and 3 and leaves item 2 unchecked.
        AlarmEnable.Pump1Alarms.SetItemChecked(3, ExamineBit(enableBytes(0), 0))
        AlarmEnable.Pump1Alarms.SetItemChecked(2, ExamineBit(enableBytes(0), 1))
        AlarmEnable.Pump1Alarms.SetItemChecked(1, ExamineBit(enableBytes(0), 3))
        AlarmEnable.Pump1Alarms.SetItemChecked(0, ExamineBit(enableBytes(0), 2))

        AlarmEnable.Pump2Alarms.SetItemChecked(3, ExamineBit(enableBytes(1), 0))
        AlarmEnable.Pump2Alarms.SetItemChecked(2, ExamineBit(enableBytes(1), 1))
        AlarmEnable.Pump2Alarms.SetItemChecked(1, ExamineBit(enableBytes(1), 3))
        AlarmEnable.Pump2Alarms.SetItemChecked(0, ExamineBit(enableBytes(1), 2))

        AlarmEnable.Pump3Alarms.SetItemChecked(3, ExamineBit(enableBytes(2), 0))
        AlarmEnable.Pump3Alarms.SetItemChecked(2, ExamineBit(enableBytes(2), 1))
        AlarmEnable.Pump3Alarms.SetItemChecked(1, ExamineBit(enableBytes(2), 3))
        AlarmEnable.Pump3Alarms.SetItemChecked(0, ExamineBit(enableBytes(2), 2))

        ' Lists for pumps beyond numOfPumps are still filled from the reply, but they are
        ' disabled.
        If numOfPumps < 3 Then
            AlarmEnable.Pump3Alarms.Enabled = False
        Else
            AlarmEnable.Pump3Alarms.Enabled = True
        End If
        If numOfPumps < 2 Then
            AlarmEnable.Pump2Alarms.Enabled = False
        Else
            AlarmEnable.Pump2Alarms.Enabled = True
        End If

        AlarmEnable.Show()
    End Sub

    ''' <summary>
    ''' The function has no declared return type, so the result is an Object. For example, SetBit(5,
    ''' 1) gives 5 Or 2 = 7. Bit must be 0 to 30, because 2^31 does not fit in an Integer and the
    ''' conversion throws.
    ''' </summary>
    Function SetBit(ByVal [Byte] As Integer, ByVal Bit As Integer)
        Dim value As Integer = (2 ^ Bit)
        [Byte] = [Byte] Or value
        Return [Byte]
    End Function

    ''' <summary>
    ''' Clears one bit using a mask of all other bits; for example, ClearBit(7, 2) gives 7 And Not 4
    ''' = 3.
    ''' </summary>
    Function ClearBit(ByVal [Byte] As Integer, ByVal Bit As Integer)
        Dim value As Integer = (2 ^ Bit)
        [Byte] = [Byte] And Not value
        Return [Byte]
    End Function

    ''' <summary>
    ''' The Boolean is converted to Integer, so a set bit returns -1, not 1, and a clear bit returns
    ''' 0. SetItemChecked turns both values back into True and False.
    ''' </summary>
    Function ExamineBit(ByVal [Byte] As Integer, ByVal Bit As Integer) As Integer
        Dim value As Integer = 2 ^ Bit
        Return (([Byte] And value) > 0)
    End Function

    ''' <summary>
    ''' Hides lag rows for pumps that do not exist, then stacks the visible set-point rows from the
    ''' top, in an order set by the up/down choice and the controller type.
    ''' </summary>
    Sub arrangeSetPoints()
        Dim upDownIndex As Integer = pumpUpDownBox.SelectedIndex

        ' Slots are 30 pixels apart. Each text box sits 60 pixels to the right of its label and 3
        ' pixels higher.
        Dim slot1Loc = New System.Drawing.Point(10, 20)
        Dim slot1TextLoc = New System.Drawing.Point(70, 17)

        Dim slot2Loc = New System.Drawing.Point(10, 50)
        Dim slot2TextLoc = New System.Drawing.Point(70, 47)

        Dim slot3Loc = New System.Drawing.Point(10, 80)
        Dim slot3TextLoc = New System.Drawing.Point(70, 77)

        Dim slot4Loc = New System.Drawing.Point(10, 110)
        Dim slot4TextLoc = New System.Drawing.Point(70, 107)

        Dim slot5Loc = New System.Drawing.Point(10, 140)
        Dim slot5TextLoc = New System.Drawing.Point(70, 137)

        Dim slot6Loc = New System.Drawing.Point(10, 170)
        Dim slot6TextLoc = New System.Drawing.Point(70, 167)

        lblLag2.Visible = True
        lag2TextBox.Visible = True
        If numOfPumps < 3 Then
            lblLag2.Visible = False
            lag2TextBox.Visible = False
        End If
        lblLag1.Visible = True
        lag1TextBox.Visible = True
        If numOfPumps < 2 Then
            lblLag1.Visible = False
            lag1TextBox.Visible = False
        End If
        ' Equals compares ordinally, so only the exact upper-case text matches, despite Option
        ' Compare Text.
        If (specialController.Equals("E1218")) Then
            lag1TextBox.Enabled = False
            lag2TextBox.Enabled = False
            Alarm2.Visible = True
            Alarm2TextBox.Visible = True
        Else
            If (numOfPumps >= 2) Then
                lag1TextBox.Enabled = True
            End If
            If (numOfPumps >= 3) Then
                lag2TextBox.Enabled = True
            End If
            Alarm2.Visible = False
            Alarm2TextBox.Visible = False
        End If
        'pump down
        If (upDownIndex = 0) Then
            lblAlarm.Location = slot1Loc
            alarmTextBox.Location = slot1TextLoc

            lblLag2.Location = slot2Loc
            lag2TextBox.Location = slot2TextLoc

            lblLag1.Location = slot3Loc
            lag1TextBox.Location = slot3TextLoc

            lblLead.Location = slot4Loc
            leadTextBox.Location = slot4TextLoc

            lblStop.Location = slot5Loc
            stopTextBox.Location = slot5TextLoc

            Alarm2.Location = slot6Loc
            Alarm2TextBox.Location = slot6TextLoc
            ' With fewer pumps, the rows below the hidden lag rows move up to close the gap. With
            ' one pump, the order is alarm, lead, stop, Alarm2 in slots 1 to 4, and the hidden lag
            ' rows are left in slot 2.
            If (numOfPumps < 3) Then
                lblLag1.Location = slot2Loc
                lag1TextBox.Location = slot2TextLoc

                lblLead.Location = slot3Loc
                leadTextBox.Location = slot3TextLoc

                lblStop.Location = slot4Loc
                stopTextBox.Location = slot4TextLoc

                Alarm2.Location = slot5Loc
                Alarm2TextBox.Location = slot5TextLoc
                If (numOfPumps < 2) Then
                    lblLead.Location = slot2Loc
                    leadTextBox.Location = slot2TextLoc

                    lblStop.Location = slot3Loc
                    stopTextBox.Location = slot3TextLoc

                    Alarm2.Location = slot4Loc
                    Alarm2TextBox.Location = slot4TextLoc
                End If
            End If
        Else 'pump up
            ' Any selected index other than 0, including -1 when nothing is selected, takes this
            ' pump-up order: stop, lead, lag1, lag2, alarm.
            lblStop.Location = slot1Loc
            stopTextBox.Location = slot1TextLoc

            lblLead.Location = slot2Loc
            leadTextBox.Location = slot2TextLoc

            lblLag1.Location = slot3Loc
            lag1TextBox.Location = slot3TextLoc

            lblLag2.Location = slot4Loc
            lag2TextBox.Location = slot4TextLoc

            lblAlarm.Location = slot5Loc
            alarmTextBox.Location = slot5TextLoc
            ' The alarm row moves up one slot for each missing lag row, for example to slot 3 with
            ' one pump.
            If (numOfPumps < 3) Then
                lblAlarm.Location = slot4Loc
                alarmTextBox.Location = slot4TextLoc
                If (numOfPumps < 2) Then
                    lblAlarm.Location = slot3Loc
                    alarmTextBox.Location = slot3TextLoc
                End If
            End If

            ' Alarm2 takes the top slot and every other row moves down by one, so the alarm row
            ' ends at slot 6, 5 or 4 depending on the pump count.
            If (specialController.Equals("E1218")) Then
                Alarm2.Location = slot1Loc
                Alarm2TextBox.Location = slot1TextLoc
                lblStop.Location = slot2Loc
                stopTextBox.Location = slot2TextLoc
                lblLead.Location = slot3Loc
                leadTextBox.Location = slot3TextLoc
                lblLag1.Location = slot4Loc
                lag1TextBox.Location = slot4TextLoc
                lblLag2.Location = slot5Loc
                lag2TextBox.Location = slot5TextLoc
                lblAlarm.Location = slot6Loc
                alarmTextBox.Location = slot6TextLoc
                If (numOfPumps < 3) Then
                    lblAlarm.Location = slot5Loc
                    alarmTextBox.Location = slot5TextLoc
                    If (numOfPumps < 2) Then
                        lblAlarm.Location = slot4Loc
                        alarmTextBox.Location = slot4TextLoc
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub sendAlmEnables() Handles SendAlarmEnables.Click
        ' The bit weights are Spare 1, ContactFail 2, SealFail 4 and OverTemp 8. Checking SealFail
        ' and Spare, for example, sends 5.
        Dim enables As Integer = 0
        If (SealFailEnable.Checked = True) Then
            enables += 4
        End If
        If (OverTempEnable.Checked = True) Then
            enables += 8
        End If
        If (ContactFailEnable.Checked = True) Then
            enables += 2
        End If
        If (SpareEnable.Checked = True) Then
            enables += 1
        End If
        GetData.sendAlarmEnable(enables)
        ' The button is disabled after sending, and this routine does not re-enable it. The
        ' colours below return to black.
        SendAlarmEnables.Enabled = False

        pumpAlmLabel.ForeColor = Color.Black
        SealFailEnable.ForeColor = Color.Black
        OverTempEnable.ForeColor = Color.Black
        ContactFailEnable.ForeColor = Color.Black
        SpareEnable.ForeColor = Color.Black
        SendAlarmEnables.ForeColor = Color.Black
    End Sub

    Private Sub HandClicked(ByVal sender As Object, ByVal e As EventArgs) Handles p3Auto.Click, p3Off.Click, p3Hand.Click, p2Auto.Click, p2Hand.Click, p2Off.Click, p1Hand.Click, p1Off.Click, p1Auto.Click
        'Determine which object was clicked and convert it into a string
        Dim cntrlID As String = sender.Name

        ' Nothing is sent while disconnected, but updatingInfo is still reset below.
        If (ConnectedFlag = True) Then
            updatingInfo = True
            ' sender.Name is read late-bound. Under Option Compare Text, the cases match without
            ' regard to letter case. The first argument is the pump number, and the mode is "0"
            ' for Off, "1" for Auto and "2" for Hand. A name not listed sends nothing.
            Select Case cntrlID
                Case "p1Off"
                    GetData.sendHOA("1", "0")
                Case "p1Auto"
                    GetData.sendHOA("1", "1")
                Case "p1Hand"
                    GetData.sendHOA("1", "2")
                Case "p2Off"
                    GetData.sendHOA("2", "0")
                Case "p2Auto"
                    GetData.sendHOA("2", "1")
                Case "p2Hand"
                    GetData.sendHOA("2", "2")
                Case "p3Off"
                    GetData.sendHOA("3", "0")
                Case "p3Auto"
                    GetData.sendHOA("3", "1")
                Case "p3Hand"
                    GetData.sendHOA("3", "2")
            End Select
        End If
        ' Runs on every path, so the flag is False after any click.
        updatingInfo = False
    End Sub

End Class
