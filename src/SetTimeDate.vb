Option Compare Text

''' <summary>
''' Sets the controller's clock. The controller keeps 24-hour time, so a 12-hour entry is turned
''' into 24-hour time before "$b" is sent.
''' </summary>
Public Class SetTimeDate

    ''' <summary>
    ''' am and pm apply only in 12-hour mode.
    ''' </summary>
    Private Sub TimeModeChanged() Handles tMode24.CheckedChanged, tMode12.CheckedChanged
        amRadioButton.Enabled = tMode12.Checked
        pmRadioButton.Enabled = tMode12.Checked
    End Sub

    Private Sub CancelClick() Handles cancelButton_time.Click
        MainActivity.updatingInfo = False
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Sends hours, minutes, seconds, day, month and two-digit year, two digits each: the order
    ''' getTimeDate reads from the "$b" reply. 2:05:09 pm on 3 July 2025 gives "$b140509030725".
    ''' </summary>
    Private Sub SendClick() Handles sendButton_time.Click
        Dim hours, minutes, seconds As Integer
        Dim valid As Boolean = Integer.TryParse(setHours.Text, hours) And Integer.TryParse(setMinutes.Text, minutes) And Integer.TryParse(setSeconds.Text, seconds)

        If tMode12.Checked Then
            ' 12 am is hour 0 and 12 pm is hour 12.
            valid = valid And hours >= 1 And hours <= 12 And (amRadioButton.Checked Or pmRadioButton.Checked)
            hours = hours Mod 12
            If pmRadioButton.Checked Then
                hours += 12
            End If
        End If
        If Not (valid And hours >= 0 And hours <= 23 And minutes >= 0 And minutes <= 59 And seconds >= 0 And seconds <= 59) Then
            time_Invalid.Visible = True
            Exit Sub
        End If

        Dim contDate As Date = setContDate.Value
        GetData.strResponse(0) = GetData.writeComm("$b" & hours.ToString("00") & minutes.ToString("00") & seconds.ToString("00") & contDate.Day.ToString("00") & contDate.Month.ToString("00") & (contDate.Year Mod 100).ToString("00"))

        If GetData.strResponse(0) = "$b6" Then
            MainActivity.updatingInfo = False
            Me.Dispose()
        Else
            MessageBox.Show("Time/Date Error: ", "Time/Date Error", MessageBoxButtons.OK)
        End If
    End Sub

End Class
