' Builds the short "$"-prefixed ASCII commands sent to the controller from the form's fields, and
' reads fixed-position fields back out of its replies. Each send handler passes its command to
' writeComm, checks the reply against one exact acknowledgement string, then turns the edited
' controls black and disables the send button. The read handlers set updatingInfo, query the
' controller, slice the reply by character position and fill the calibration, Modbus or log views.
' The two write2Controller methods stop and join the update thread, use the port, then call
' StartPolling, so that thread does not share the port while they run. Option Compare Text makes
' the = and <> reply checks case-insensitive, but it does not affect Equals, Contains or IndexOf.
Option Compare Text

Imports System.Math
Imports System.Drawing.Color
Imports System.Threading
Imports System.IO.Ports

Partial Public Class MainActivity
    Inherits System.Windows.Forms.Form

#Region "Sending Information"

    ''' <summary>
    ''' Collects up to six set points, encodes each as a zero-padded four-digit field after "$h",
    ''' and sends them in one command. On an E1218 with the sixth units entry selected, a field
    ''' written as feet and inches is sent as total inches. Any other entry is sent as its number
    ''' times ten.
    ''' </summary>
    Private Sub SetPointSend() Handles sendSetPointsBtn.Click
        ' Six elements, 0 to 5; only 0 to 4 are sent when the controller is not an E1218.
        Dim setPoints(5) As Integer
        Dim sendstr As String
        Dim posQuote As Integer, feet As Integer, inches As Integer, inchLength As Integer


        'In inches
        If specialController.Equals("E1218") And unitsBox.SelectedIndex = 5 And Alarm2TextBox.Text.Contains("'") And Alarm2TextBox.Text.Contains("""") Then
            ' Feet are the text before the apostrophe and inches the text between it and the
            ' double quote. For "5'3"" posQuote is 1, feet is 5, inchLength is 3 - 2 = 1, inches
            ' is 3, and the stored value is 63.
            posQuote = Alarm2TextBox.Text.IndexOf("'")
            feet = Val(Alarm2TextBox.Text.Substring(0, posQuote))
            inchLength = (Alarm2TextBox.Text.IndexOf("""") - (posQuote + 1))
            inches = Val(Alarm2TextBox.Text.Substring(posQuote + 1, inchLength))

            setPoints(0) = feet * 12 + inches
        Else
            ' Val reads the leading number, so "12.5" becomes 125. When the controller is not an
            ' E1218, stop is also written to slot 0 below and replaces this value.
            setPoints(0) = Val(Alarm2TextBox.Text) * 10
        End If
        ' An E1218 holds Alarm 2 in slot 0, so the other five move up one slot.
        Dim slot As Integer = If(specialController.Equals("E1218"), 1, 0)

        'Stop
        If specialController.Equals("E1218") And unitsBox.SelectedIndex = 5 And stopTextBox.Text.Contains("'") And stopTextBox.Text.Contains("""") Then
            ' This branch is reached only on an E1218, where slot is 1, so the fixed index 1
            ' matches the slot the else branch would use.
            posQuote = stopTextBox.Text.IndexOf("'")
            feet = Val(stopTextBox.Text.Substring(0, posQuote))
            inchLength = (stopTextBox.Text.IndexOf("""") - (posQuote + 1))
            inches = Val(stopTextBox.Text.Substring(posQuote + 1, inchLength))

            setPoints(1) = feet * 12 + inches
        Else
            ' For each field from here on, the else branch adds slot to the base index so the
            ' E1218 and non-E1218 layouts share one code path.
            setPoints(slot) = Val(stopTextBox.Text) * 10
        End If

        'Lead
        If specialController.Equals("E1218") And unitsBox.SelectedIndex = 5 And leadTextBox.Text.Contains("'") And leadTextBox.Text.Contains("""") Then
            posQuote = leadTextBox.Text.IndexOf("'")
            feet = Val(leadTextBox.Text.Substring(0, posQuote))
            inchLength = (leadTextBox.Text.IndexOf("""") - (posQuote + 1))
            inches = Val(leadTextBox.Text.Substring(posQuote + 1, inchLength))

            setPoints(2) = feet * 12 + inches
        Else
            setPoints(1 + slot) = Val(leadTextBox.Text) * 10
        End If

        'Lag 1
        If specialController.Equals("E1218") And unitsBox.SelectedIndex = 5 And lag1TextBox.Text.Contains("'") And lag1TextBox.Text.Contains("""") Then
            posQuote = lag1TextBox.Text.IndexOf("'")
            feet = Val(lag1TextBox.Text.Substring(0, posQuote))
            inchLength = (lag1TextBox.Text.IndexOf("""") - (posQuote + 1))
            inches = Val(lag1TextBox.Text.Substring(posQuote + 1, inchLength))

            setPoints(3) = feet * 12 + inches
        Else
            setPoints(2 + slot) = Val(lag1TextBox.Text) * 10
        End If

        'Lag 2
        If specialController.Equals("E1218") And unitsBox.SelectedIndex = 5 And lag2TextBox.Text.Contains("'") And lag2TextBox.Text.Contains("""") Then
            posQuote = lag2TextBox.Text.IndexOf("'")
            feet = Val(lag2TextBox.Text.Substring(0, posQuote))
            inchLength = (lag2TextBox.Text.IndexOf("""") - (posQuote + 1))
            inches = Val(lag2TextBox.Text.Substring(posQuote + 1, inchLength))

            setPoints(4) = feet * 12 + inches
        Else
            setPoints(3 + slot) = Val(lag2TextBox.Text) * 10
        End If

        'Alarm
        If specialController.Equals("E1218") And unitsBox.SelectedIndex = 5 And alarmTextBox.Text.Contains("'") And alarmTextBox.Text.Contains("""") Then
            posQuote = alarmTextBox.Text.IndexOf("'")
            feet = Val(alarmTextBox.Text.Substring(0, posQuote))
            inchLength = (alarmTextBox.Text.IndexOf("""") - (posQuote + 1))
            inches = Val(alarmTextBox.Text.Substring(posQuote + 1, inchLength))

            setPoints(5) = feet * 12 + inches
        Else
            setPoints(4 + slot) = Val(alarmTextBox.Text) * 10
        End If

        ' On an E1218, in either unit, fields fill slots 0 to 5 in the order Alarm 2, stop, lead,
        ' lag 1, lag 2, alarm. Otherwise the five fields fill slots 0 to 4 in the order stop,
        ' lead, lag 1, lag 2, alarm.
        If specialController.Equals("E1218") Then
            ' Each value is padded to four digits, so 63 becomes "0063", and the E1218 command is
            ' "$h" followed by 24 digits. A value over 9999 gives a wider field and shifts every
            ' field after it.
            sendstr = "$h" + setPoints(0).ToString.PadLeft(4, "0") + setPoints(1).ToString.PadLeft(4, "0") + setPoints(2).ToString.PadLeft(4, "0") + setPoints(3).ToString.PadLeft(4, "0") + setPoints(4).ToString.PadLeft(4, "0") + setPoints(5).ToString.PadLeft(4, "0")
        Else
            sendstr = "$h" + setPoints(0).ToString.PadLeft(4, "0") + setPoints(1).ToString.PadLeft(4, "0") + setPoints(2).ToString.PadLeft(4, "0") + setPoints(3).ToString.PadLeft(4, "0") + setPoints(4).ToString.PadLeft(4, "0")
        End If

        ' The reply is kept in the shared strResponse(0), which the other handlers in this file
        ' also overwrite.
        strResponse(0) = writeComm(sendstr)

        ' Success is judged only by the exact reply "$h6" on an E1218 or "$h5" otherwise. Any
        ' other reply, including an empty one, shows the error box.
        If (specialController.Equals("E1218") And strResponse(0) = "$h6") Or (strResponse(0) = "$h5" And Not specialController.Equals("E1218")) Then
        Else
            MessageBox.Show("Error with Set points: please check data", "Set Point Error", MessageBoxButtons.OK)
        End If

        ' Reset the interface colors
        sendSetPointsBtn.BackColor = buttonBackGround
        ' The button and text colours are reset whether or not the controller acknowledged the set
        ' points.
        sendSetPointsBtn.Enabled = False
        If specialController.Equals("E1218") Then
            Alarm2TextBox.ForeColor = Color.Black

        End If
        alarmTextBox.ForeColor = Color.Black
        leadTextBox.ForeColor = Color.Black
        lag1TextBox.ForeColor = Color.Black
        lag2TextBox.ForeColor = Color.Black
        stopTextBox.ForeColor = Color.Black

    End Sub
    ''' <summary>
    ''' Sends three on/off flags as one digit each, for example "$u101" when float correction and
    ''' cfHOA are on and auto reset is off.
    ''' </summary>
    Private Sub MiscSend() Handles miscSendBtn.Click
        Dim floatCorrection As String = "0"
        Dim autoReset As String = "0"
        Dim cfHOA As String = "0"
        Dim sendStr

        If floatCorrectOn.Checked = True Then
            floatCorrection = "1"
        End If
        If autoResetOn.Checked = True Then
            autoReset = "1"
        End If
        If cfHOAOn.Checked = True Then
            cfHOA = "1"
        End If

        sendStr = "$u" + floatCorrection + autoReset + cfHOA
        strResponse(0) = writeComm(sendStr)

        ' The only reply accepted is "$u3". Because of Option Compare Text, "$U3" also passes.
        If strResponse(0) <> "$u3" Then
            MessageBox.Show("Error with Miscellaneous Settings; please check them", "Misc Error", MessageBoxButtons.OK)
        End If

        floatCorrectOff.ForeColor = Color.Black
        floatCorrectOn.ForeColor = Color.Black
        autoResetOff.ForeColor = Color.Black
        autoResetOn.ForeColor = Color.Black
        cfHOAOff.ForeColor = Color.Black
        cfHOAOn.ForeColor = Color.Black

        miscSendBtn.Enabled = False
        miscSendBtn.BackColor = buttonBackGround

    End Sub

    'Send a setting/command without expecting a response
    Public Sub write2Controller_noResponse(sendStr As String)

        ' Signals the background update thread to stop, and waits for it, before the port is
        ' reused. The loop below runs at most once, because it clears the writing flag.
        updateThreadStop.Set()
        updateThread.Join()
        While writing = True
            currentComPort.DiscardOutBuffer()
            currentComPort.DiscardInBuffer()
            currentComPort.Close()
            writing = False
        End While
        ' Marks the port as in use for the write below. The flag is cleared again once the port is
        ' closed.
        writing = True

        ' The port is closed here only if the loop above ran. Otherwise it may still be open, so
        ' it is opened only when needed.
        If Not currentComPort.IsOpen = True Then
            currentComPort.Open()
        End If
        ' Discarding both buffers keeps leftover bytes from the polling thread out of this write
        ' and out of anything read later.
        currentComPort.DiscardOutBuffer()
        currentComPort.DiscardInBuffer()

        currentComPort.Write(sendStr)
        ' The port is closed right after the write, and no reply is read, so a response from the
        ' controller is discarded by the next buffer clear.
        currentComPort.Close()
        writing = False

        ' A fresh update thread is started after every command, with a new stop event made for
        ' it first.
        StartPolling()

    End Sub
    'Send a setting/command expecting a response
    Public Function write2Controller_Response(sendStr As String)

        ' Same sequence as write2Controller_noResponse, but keeps and returns the controller's
        ' reply to the command. writeComm takes the writing flag itself.
        updateThreadStop.Set()
        updateThread.Join()
        While writing = True
            currentComPort.DiscardOutBuffer()
            currentComPort.DiscardInBuffer()
            currentComPort.Close()
            writing = False
        End While

        If Not currentComPort.IsOpen = True Then
            currentComPort.Open()
        End If
        currentComPort.DiscardOutBuffer()
        currentComPort.DiscardInBuffer()

        ' Unlike the no-response version, the command goes through writeComm, which writes and
        ' also collects the reply.
        strResponse(0) = writeComm(sendStr)
        currentComPort.Close()
        writing = False

        StartPolling()

        ' The reply stays in strResponse(0) as well. The function has no declared type, so callers
        ' get it back as Object.
        Return strResponse(0)

    End Function

    ''' <summary>
    ''' Sends "$s" and expects a reply whose characters 8 to 11 are the raw ADC reading. A reply
    ''' shorter than 12 characters makes Substring throw ArgumentOutOfRangeException, which is not
    ''' caught here.
    ''' </summary>
    Public Function GetInputCal()

        Dim returnString As String = writeComm("$s")
        rawADC = returnString.Substring(8, 4)
        CalibrateInput.rawText.Text = rawADC
        Return returnString

    End Function

    ''' <summary>
    ''' Reads the input calibration reply and shows it in CalibrateInput: zero in characters 0-3,
    ''' span in 4-7 and raw in 8-11.
    ''' </summary>
    Private Sub EnterControllerCal_Click() Handles EnterControllerCalibrationToolStripMenuItem.Click
        updatingInfo = True
        Dim returnstring As String = GetInputCal()


        CalibrateInput.zeroText.Text = returnstring.Substring(0, 4)
        CalibrateInput.spanText.Text = returnstring.Substring(4, 4)
        CalibrateInput.rawText.Text = returnstring.Substring(8, 4)
        ' Integer.Parse throws if ctrVersionYear is not a plain integer. Controllers reporting a
        ' year below 24 get a read-only view, with both send buttons disabled.
        If Integer.Parse(ctrVersionYear) < 24 Then
            CalibrateInput.sendSpan_inCal.Enabled = False
            CalibrateInput.sendZero_inCal.Enabled = False
        Else
            CalibrateInput.sendSpan_inCal.Enabled = True
            CalibrateInput.sendZero_inCal.Enabled = True
        End If

        CalibrateInput.Show()
    End Sub

    Private Sub outputCal_Click() Handles ToolStrip_calOutput.Click
        Dim returnstring As String = ""

        updatingInfo = True
        ' The "$t" reply holds two five-character fields, output zero then output span.
        returnstring = writeComm("$t")


        ' Leading zeros are trimmed, so "00123" shows as "123". A field of all zeros becomes an
        ' empty box.
        CalibrateOutput.zeroText_outCal.Text = returnstring.Substring(0, 5).TrimStart("0")
        CalibrateOutput.spanText_outCal.Text = returnstring.Substring(5, 5).TrimStart("0")
        ' The same version rule as the input calibration applies here, to four buttons instead of
        ' two.
        If Integer.Parse(ctrVersionYear) < 24 Then
            CalibrateOutput.sendSpan_outCal.Enabled = False
            CalibrateOutput.sendZero_outCal.Enabled = False
            CalibrateOutput.autoSpan_outCal.Enabled = False
            CalibrateOutput.autoZero_outCal.Enabled = False
        Else
            CalibrateOutput.sendSpan_outCal.Enabled = True
            CalibrateOutput.sendZero_outCal.Enabled = True
            CalibrateOutput.autoSpan_outCal.Enabled = True
            CalibrateOutput.autoZero_outCal.Enabled = True
        End If
        CalibrateOutput.Show()

    End Sub

    Private Sub factoryReset_Click() Handles FactoryResetToolStripMenuItem.Click
        Dim reset

        ' Button2, No, is the default, so pressing Enter cancels the reset.
        reset = MessageBox.Show("You are about to reset all settings to their factory defaults. Are you sure you want to do this?", "Reset Controller", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If (reset.Equals(DialogResult.Yes)) Then
            ' The reply to "$0a" is not checked. Clicking the Exit menu item then runs whatever
            ' shutdown that item performs.
            writeComm("$0a")
            Me.ExitToolStripMenuItem.PerformClick()
            Return
        End If
        Return

    End Sub
    Private Sub clearLogs_Click() Handles clrLogsbtn.Click
        Dim clearLogs

        clearLogs = MessageBox.Show("Are you sure you want to clear the controller's logs?", "Clear Logs", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If (clearLogs.Equals(DialogResult.Yes)) Then
            'Tell the controller to clear
            strResponse(0) = writeComm("$w")
            ' Only the exact reply "$w1" counts as success. The log view is not refreshed here.
            If (strResponse(0) <> "$w1") Then
                MessageBox.Show("There was a problem clearing the logs.", "Clear Error", MessageBoxButtons.OK)
            End If
        End If
        Return


    End Sub

    Private Sub modBus_Click() Handles ModBus_ToolStripMenuItem.Click

        Dim returnstring As String
        Dim num As Integer
        ' These defaults, address 1 and speed code 0, stay in place when the reply is too short to
        ' hold both fields.
        Dim modBusAdd As String = "1"
        Dim modBusSpd As String = "0"

        updatingInfo = True

        returnstring = writeComm("$r")

        ' Characters 2-4 are the address and character 5 is the speed code. For a reply "$r0474"
        ' the address box shows "47" and 115200 is checked.
        If returnstring.Length > 5 Then
            modBusAdd = returnstring.Substring(2, 3)
            modBusSpd = returnstring.Substring(5, 1)
        End If

        ModBus_Settings.mbAddress_Text.Text = modBusAdd.TrimStart("0")

        ' Val returns 0 for a non-digit, which selects 9600, the same as Case Else does for codes
        ' 5 to 9.
        num = Val(modBusSpd)
        Select Case num
            Case 4
                ModBus_Settings.baud115200.Checked = True
            Case 3
                ModBus_Settings.baud57600.Checked = True
            Case 2
                ModBus_Settings.baud38400.Checked = True
            Case 1
                ModBus_Settings.baud19200.Checked = True
            Case 0
                ModBus_Settings.baud9600.Checked = True
            Case Else
                ModBus_Settings.baud9600.Checked = True
        End Select
        ModBus_Settings.Show()
    End Sub

    ''' <summary>
    ''' Asks for the log count with "$v", fetches that many entries one "!v" at a time, then decodes
    ''' each entry into logTextBox and into row i - 1 of alarmLogs.
    ''' </summary>
    Private Sub getLogs() Handles refreshLogsbtn.Click
        Dim tempStr As String
        Dim countStr As String
        Dim i
        Dim alarmType As Double
        Dim ArgEx As ArgumentOutOfRangeException


        updatingInfo = True
        strResponse(0) = writeComm("$v")
        Try
            ' The count is characters 2-4 of the reply. A reply shorter than five characters
            ' throws, and the handler returns with updatingInfo still True and the log box
            ' unchanged.
            countStr = strResponse(0).Substring(2, 3)
        Catch ArgEx
            Return
        End Try

        totalLogs = Val(countStr)
        If (totalLogs > 0) Then
            ' Entries are stored from strResponse(1) upward; index 0 keeps the "$v" reply.
            For i = 1 To totalLogs
                ' A short entry is filled out with blanks to its 17 characters, so its missing
                ' fields read as empty.
                strResponse(i) = writeComm("!v").PadRight(17)
            Next
        End If

        logTextBox.Text = "There are: " + totalLogs.ToString + " log entries." + Environment.NewLine

        logTextBox.Text += Environment.NewLine

        For i = 1 To totalLogs

            ' The entry layout is pump number in characters 0-2, alarm code in 3-4, then two
            ' characters each for month, day, two-digit year, hour, minute and second.
            tempStr = strResponse(i).Substring(0, 3)

            If Val(tempStr = 255) Then
                logTextBox.Text += "System Alarm: "
                alarmLogs(i - 1, 0) = "System Alarm"
            Else
                logTextBox.Text += "Pump " + tempStr + " Alarm:"
                alarmLogs(i - 1, 0) = ("Pump " + tempStr + " Alarm")
            End If

            tempStr = strResponse(i).Substring(3, 2)
            ' Codes 0 to 13 map to the labels below, and any other value is shown as Unknown
            ' Alarm. The text in logTextBox and the short label in alarmLogs column 1 can differ.
            alarmType = Val(tempStr)

            If (alarmType = 0) Then
                logTextBox.Text += "Probe Failure"
                alarmLogs(i - 1, 1) = "Probe Fail"
            ElseIf (alarmType = 1) Then
                logTextBox.Text += "Spare Input"
                alarmLogs(i - 1, 1) = "Spare"
            ElseIf (alarmType = 2) Then
                logTextBox.Text += "Contact Failure"
                alarmLogs(i - 1, 1) = "Aux Contact Fail"
            ElseIf (alarmType = 3) Then
                logTextBox.Text += "Power Failure"
                alarmLogs(i - 1, 1) = "Power Fail"
            ElseIf (alarmType = 4) Then
                logTextBox.Text += "Seal Failure"
                alarmLogs(i - 1, 1) = "Seal Fail"
            ElseIf (alarmType = 5) Then
                logTextBox.Text += "Power Restored"
                alarmLogs(i - 1, 1) = "Power Restore"
            ElseIf (alarmType = 6) Then
                logTextBox.Text += "Stop Float Error"
                alarmLogs(i - 1, 1) = "Stop Float Error"
            ElseIf (alarmType = 7) Then
                logTextBox.Text += "Lead Float Error"
                alarmLogs(i - 1, 1) = "Lead Float Error"
            ElseIf (alarmType = 8) Then
                logTextBox.Text += "Over Temperature"
                alarmLogs(i - 1, 1) = "Over Temp"
            ElseIf (alarmType = 9) Then
                logTextBox.Text += "Lag Float Error"
                alarmLogs(i - 1, 1) = "Lag Float Error"
            ElseIf (alarmType = 10) Then
                logTextBox.Text += "Date Error"
                alarmLogs(i - 1, 1) = "Date Error"
            ElseIf (alarmType = 11) Then
                logTextBox.Text += "Time Error"
                alarmLogs(i - 1, 1) = "Time Error"
            ElseIf (alarmType = 12) Then
                logTextBox.Text += "Date Set"
                alarmLogs(i - 1, 1) = "Date was Set"
            ElseIf (alarmType = 13) Then
                logTextBox.Text += "Time Set"
                alarmLogs(i - 1, 1) = "Time was Set"
            Else
                logTextBox.Text += "Unknown Alarm"
                alarmLogs(i - 1, 1) = "Unknown"
            End If

            logTextBox.Text += Environment.NewLine

            Try
                tempStr = strResponse(i).Substring(5, 2)
                alarmLogs(i - 1, 2) = tempStr
                ' monthStr is indexed from zero, so month "01" picks monthStr(0). A month of "00"
                ' or blanks gives index -1, and the catch below skips the rest of that entry's
                ' date and time.
                logTextBox.Text += monthStr(Val(tempStr) - 1) + ", "

                tempStr = strResponse(i).Substring(7, 2)
                alarmLogs(i - 1, 3) = tempStr
                logTextBox.Text += tempStr + " "

                tempStr = strResponse(i).Substring(9, 2)
                alarmLogs(i - 1, 4) = tempStr
                ' The year is stored with two digits and shown with "20" in front, so "24" prints
                ' as 2024.
                logTextBox.Text += "20" + tempStr

                tempStr = strResponse(i).Substring(11, 2)
                alarmLogs(i - 1, 5) = tempStr
                logTextBox.Text += " " + tempStr + ":"

                tempStr = strResponse(i).Substring(13, 2)
                alarmLogs(i - 1, 6) = tempStr
                logTextBox.Text += tempStr + ":"

                tempStr = strResponse(i).Substring(15, 2)
                alarmLogs(i - 1, 7) = tempStr
                logTextBox.Text += tempStr + Environment.NewLine

            Catch ex As IndexOutOfRangeException
                Trace.TraceError(ex.Message.ToString)

            End Try

            logTextBox.Text += Environment.NewLine

        Next

        ' Cleared only when all entries have been processed. The early return above does not reach
        ' this line.
        updatingInfo = False
    End Sub

#End Region

End Class
