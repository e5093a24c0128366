' Switches the form's length boxes between plain numbers and a feet-and-inches display when the
' selected units change, and turns three pumps' hour, minute and second limits into seconds for
' sending. UpdateUnits compares the new units index with prevUnitsIndex, a field it sets at its
' end, so text is converted only on a move into or out of index 5. The same eight boxes are
' rewritten in each direction. SaveLimitTimes_Click passes its three totals, with the stop
' selection index, to GetData.sendPumpCycleLimits.
Option Compare Text

Partial Public Class MainActivity
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index 5 is the feet-and-inches display and is the only index that converts box text; each
    ''' index from 0 to 5 also sets the two unit labels below. unitsIndex is an Object, so the
    ''' comparisons with 5 use late-bound conversion.
    ''' </summary>
    Private Sub UpdateUnits(ByVal unitsIndex As Object)

        Dim ft As Integer
        Dim inches As Integer
        Dim temp As Integer

        ' Each box's number is read as inches. Multiplying by 10 keeps one decimal. Mod 120 and \
        ' 10 then give whole inches from 0 to 11, and \ 120 gives the feet, so tenths are dropped.
        ' Example: 30.5 gives temp 305, inches 65 \ 10 = 6 and ft 2, written as 2'06". Text that
        ' Val cannot read as a number gives 0'00".
        If unitsIndex = 5 And Not prevUnitsIndex = 5 Then

            temp = Val(aInZeroBox.Text) * 10
            inches = (temp Mod 120) \ 10
            ft = temp \ 120
            ' Inches are padded to two digits so the text reads like 2'06". The reverse branch
            ' reads whatever digits sit between the ' and the ", so it accepts either width.
            aInZeroBox.Text = ft.ToString().PadLeft(1, "0"c) & "'" & inches.ToString().PadLeft(2, "0"c) & Chr(34)

            temp = Val(aInRangeBox.Text) * 10
            inches = (temp Mod 120) \ 10
            ft = temp \ 120
            aInRangeBox.Text = ft.ToString().PadLeft(1, "0"c) & "'" & inches.ToString().PadLeft(2, "0"c) & Chr(34)

            temp = Val(Alarm2TextBox.Text) * 10
            inches = (temp Mod 120) \ 10
            ft = temp \ 120
            Alarm2TextBox.Text = ft.ToString().PadLeft(1, "0"c) & "'" & inches.ToString().PadLeft(2, "0"c) & Chr(34)

            temp = Val(stopTextBox.Text) * 10
            inches = (temp Mod 120) \ 10
            ft = temp \ 120
            stopTextBox.Text = ft.ToString().PadLeft(1, "0"c) & "'" & inches.ToString().PadLeft(2, "0"c) & Chr(34)

            temp = Val(leadTextBox.Text) * 10
            inches = (temp Mod 120) \ 10
            ft = temp \ 120
            leadTextBox.Text = ft.ToString().PadLeft(1, "0"c) & "'" & inches.ToString().PadLeft(2, "0"c) & Chr(34)

            temp = Val(lag1TextBox.Text) * 10
            inches = (temp Mod 120) \ 10
            ft = temp \ 120
            lag1TextBox.Text = ft.ToString().PadLeft(1, "0"c) & "'" & inches.ToString().PadLeft(2, "0"c) & Chr(34)

            temp = Val(lag2TextBox.Text) * 10
            inches = (temp Mod 120) \ 10
            ft = temp \ 120
            lag2TextBox.Text = ft.ToString().PadLeft(1, "0"c) & "'" & inches.ToString().PadLeft(2, "0"c) & Chr(34)

            temp = Val(alarmTextBox.Text) * 10
            inches = (temp Mod 120) \ 10
            ft = temp \ 120
            alarmTextBox.Text = ft.ToString().PadLeft(1, "0"c) & "'" & inches.ToString().PadLeft(2, "0"c) & Chr(34)

        ElseIf prevUnitsIndex = 5 And Not unitsIndex = 5 Then

            ' A box that holds a ' and a ", as the branch above writes them, is converted; one
            ' without them, such as a plain number typed in, stays as it is.
            Dim posQuote As Integer
            Dim inchLength As Integer
            ' Feet are the text before the first ', and inches are the text between it and the
            ' first ". Example: 2'06" gives posQuote 1, ft 2, inchLength 4 - 2 = 2 and inches "06"
            ' = 6, so the box becomes 2 * 12 + 6 = 30. This undoes the forward branch apart from
            ' any dropped tenths. Both parts are converted to Integer implicitly, so a part that
            ' is not a number throws.
            If aInZeroBox.Text.Contains("'") And aInZeroBox.Text.Contains(Chr(34)) Then
                posQuote = aInZeroBox.Text.IndexOf("'"c)
                ft = aInZeroBox.Text.Substring(0, posQuote)
                inchLength = aInZeroBox.Text.IndexOf(Chr(34)) - (posQuote + 1)
                temp = aInZeroBox.Text.Substring(posQuote + 1, inchLength)
                temp = ft * 12 + temp
                aInZeroBox.Text = temp.ToString
            End If

            If aInRangeBox.Text.Contains("'") And aInRangeBox.Text.Contains(Chr(34)) Then
                posQuote = aInRangeBox.Text.IndexOf("'"c)
                ft = aInRangeBox.Text.Substring(0, posQuote)
                inchLength = aInRangeBox.Text.IndexOf(Chr(34)) - (posQuote + 1)
                temp = aInRangeBox.Text.Substring(posQuote + 1, inchLength)
                temp = ft * 12 + temp
                aInRangeBox.Text = temp.ToString
            End If

            If Alarm2TextBox.Text.Contains("'") And Alarm2TextBox.Text.Contains(Chr(34)) Then
                posQuote = Alarm2TextBox.Text.IndexOf("'"c)
                ft = Alarm2TextBox.Text.Substring(0, posQuote)
                inchLength = Alarm2TextBox.Text.IndexOf(Chr(34)) - (posQuote + 1)
                temp = Alarm2TextBox.Text.Substring(posQuote + 1, inchLength)
                temp = ft * 12 + temp
                Alarm2TextBox.Text = temp.ToString
            End If

            ' ++++++++++++++++++ GRID VIEW VALUES (Level Sensor) ++++++++++++++++++++++++++
            If stopTextBox.Text.Contains("'") And stopTextBox.Text.Contains(Chr(34)) Then
                posQuote = stopTextBox.Text.IndexOf("'"c)
                ft = stopTextBox.Text.Substring(0, posQuote)
                inchLength = stopTextBox.Text.IndexOf(Chr(34)) - (posQuote + 1)
                temp = stopTextBox.Text.Substring(posQuote + 1, inchLength)
                temp = ft * 12 + temp
                stopTextBox.Text = temp.ToString
            End If

            If leadTextBox.Text.Contains("'") And leadTextBox.Text.Contains(Chr(34)) Then
                posQuote = leadTextBox.Text.IndexOf("'"c)
                ft = leadTextBox.Text.Substring(0, posQuote)
                inchLength = leadTextBox.Text.IndexOf(Chr(34)) - (posQuote + 1)
                temp = leadTextBox.Text.Substring(posQuote + 1, inchLength)
                temp = ft * 12 + temp
                leadTextBox.Text = temp.ToString
            End If

            If lag1TextBox.Text.Contains("'") And lag1TextBox.Text.Contains(Chr(34)) Then
                posQuote = lag1TextBox.Text.IndexOf("'"c)
                ft = lag1TextBox.Text.Substring(0, posQuote)
                inchLength = lag1TextBox.Text.IndexOf(Chr(34)) - (posQuote + 1)
                temp = lag1TextBox.Text.Substring(posQuote + 1, inchLength)
                temp = ft * 12 + temp
                lag1TextBox.Text = temp.ToString
            End If

            If lag2TextBox.Text.Contains("'") And lag2TextBox.Text.Contains(Chr(34)) Then
                posQuote = lag2TextBox.Text.IndexOf("'"c)
                ft = lag2TextBox.Text.Substring(0, posQuote)
                inchLength = lag2TextBox.Text.IndexOf(Chr(34)) - (posQuote + 1)
                temp = lag2TextBox.Text.Substring(posQuote + 1, inchLength)
                temp = ft * 12 + temp
                lag2TextBox.Text = temp.ToString
            End If

            If alarmTextBox.Text.Contains("'") And alarmTextBox.Text.Contains(Chr(34)) Then
                posQuote = alarmTextBox.Text.IndexOf("'"c)
                ft = alarmTextBox.Text.Substring(0, posQuote)
                inchLength = alarmTextBox.Text.IndexOf(Chr(34)) - (posQuote + 1)
                temp = alarmTextBox.Text.Substring(posQuote + 1, inchLength)
                temp = ft * 12 + temp
                alarmTextBox.Text = temp.ToString
            End If

        End If

        ' Only the two analog-input unit labels change here; an index outside 0 to 5 leaves them
        ' as they were.
        Select Case unitsIndex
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

        ' This is stored after the conversions so the next call can tell whether the units are
        ' entering or leaving index 5. A repeat call with the same index converts nothing.
        prevUnitsIndex = unitsIndex

    End Sub


    Private Sub SaveLimitTimes_Click(sender As Object, e As EventArgs) Handles SaveLimitTimes.Click

        ' Val returns a Double, so each running sum is rounded back to Integer on assignment.
        ' Minutes and seconds are not capped at 59. Example: 1 h, 30 min and 15 s gives 3600 +
        ' 1800 + 15 = 5415 seconds.
        Dim pump1limit, pump2limit, pump3limit As Integer


        'First convert everything into seconds
        pump1limit = Val(Pump1LimitHour.Text) * 3600
        pump1limit += Val(Pump1LimitMinute.Text) * 60
        pump1limit += Val(Pump1LimitSecond.Text)

        pump2limit = Val(Pump2LimitHour.Text) * 3600
        pump2limit += Val(Pump2LimitMinute.Text) * 60
        pump2limit += Val(Pump2LimitSecond.Text)

        pump3limit = Val(Pump3LimitHour.Text) * 3600
        pump3limit += Val(Pump3LimitMinute.Text) * 60
        pump3limit += Val(Pump3LimitSecond.Text)

        ' The three totals are in seconds, and the fourth argument is the stop choice's list
        ' position, not its text.
        GetData.sendPumpCycleLimits(pump1limit, pump2limit, pump3limit, PumpCycleStop.SelectedIndex)

    End Sub

    Private Sub pumpOffDelayTime_TextChanged(sender As Object, e As EventArgs) Handles pumpOffDelayTime.TextChanged

    End Sub

    ''' <summary>
    ''' Pairs a control with its cell in a TableLayoutPanel.
    ''' </summary>
    Public Structure HoldingCell
        Dim cntrl As Control
        Dim pos As TableLayoutPanelCellPosition
    End Structure

End Class
