''' <summary>
''' The Interface tab's Send buttons, each read back from the controller on the next Connect.
''' </summary>
Public Class SendTests
    <Fact>
    Public Sub SetPointsAreSentInTenths()
        Dim window = Ui.Connected(fresh:=True)
        Ui.Run(Sub()
                   window.stopTextBox.Text = "2.5"
                   ' Only stop and alarm change; a whole 11 reads back as 11.0, since the boxes
                   ' show one decimal.
                   window.alarmTextBox.Text = "11"
                   window.sendSetPointsBtn.PerformClick()
               End Sub)
        ' Reconnecting reads the values from the controller, so they must have been sent, not just
        ' left in the boxes.
        window = Ui.Connected()
        Assert.Equal("2.5 4.0 6.0 8.0 11.0", Ui.Read(Function() String.Join(" ", window.stopTextBox.Text, window.leadTextBox.Text, window.lag1TextBox.Text, window.lag2TextBox.Text, window.alarmTextBox.Text)))
    End Sub

    <Fact>
    Public Sub E1218SetPointsInFeetComeBackIntoTheSameBoxes()
        Dim window = Ui.Connected(Ui.E1218Port, fresh:=True)
        Assert.Equal("11.0 2.0", Ui.Read(Function() window.Alarm2TextBox.Text & " " & window.stopTextBox.Text))
        ' A change to Alarm 2 alone enables Send.
        Ui.Run(Sub()
                   window.Alarm2TextBox.Text = "12.5"
                   window.sendSetPointsBtn.PerformClick()
               End Sub)
        window = Ui.Connected(Ui.E1218Port)
        ' The other five points read back unchanged beside the new Alarm 2.
        Assert.Equal("12.5 2.0 4.0 6.0 8.0 10.0", Ui.Read(Function() String.Join(" ", window.Alarm2TextBox.Text, window.stopTextBox.Text, window.leadTextBox.Text, window.lag1TextBox.Text, window.lag2TextBox.Text, window.alarmTextBox.Text)))
        ' A reply one field short has no set points to show.
        window = Ui.ConnectedWith("alarm2", "", Ui.E1218Port)
        ' ConnectedWith has already put the data file back, so the next fresh Connect gets a full
        ' reply again.
        Assert.Equal("No Data", Ui.Read(Function() window.Alarm2TextBox.Text))
    End Sub

    <Fact>
    Public Sub MiscellaneousSettingsAreSent()
        Dim window = Ui.Connected(fresh:=True)
        Assert.True(Ui.Read(Function() window.floatCorrectOn.Checked And window.autoResetOff.Checked And window.cfHOAOn.Checked))
        Ui.Run(Sub()
                   ' The contact fail HOA setting is left as it was and must come back unchanged
                   ' after the send.
                   window.floatCorrectOff.Checked = True
                   window.autoResetOn.Checked = True
                   window.miscSendBtn.PerformClick()
               End Sub)
        window = Ui.Connected()
        Assert.True(Ui.Read(Function() window.floatCorrectOff.Checked And window.autoResetOn.Checked And window.cfHOAOn.Checked))
    End Sub

    <Fact>
    Public Sub InputRangeIsSent()
        Dim window = Ui.Connected(fresh:=True)
        Ui.Run(Sub()
                   window.aInZeroBox.Text = "5"
                   window.aInRangeBox.Text = "30"
                   window.sndInRngBtn.PerformClick()
               End Sub)
        window = Ui.Connected()
        ' Whole entries read back with one decimal.
        Assert.Equal("5.0 30.0", Ui.Read(Function() window.aInZeroBox.Text & " " & window.aInRangeBox.Text))
    End Sub

    <Fact>
    Public Sub UnitsAreSentAndRelabelTheInputRange()
        Dim window = Ui.Connected(fresh:=True)
        Ui.Run(Sub()
                   window.unitsBox.SelectedIndex = 2
                   window.unitsSendBtn.PerformClick()
               End Sub)
        ' The input range labels switch to M as soon as the units are sent, before any reconnect.
        Assert.Equal("M", Ui.Read(Function() window.lblAinZeroUnit.Text))
        window = Ui.Connected()
        ' The level comes from polling, so it is waited for; it now carries the M unit.
        Ui.WaitFor(Function() window.lvlTextBox.Text = "12.5 M")
    End Sub

    <Fact>
    Public Sub E1218FeetAndInchesUnitsConvertTheBoxes()
        Dim window = Ui.Connected(Ui.E1218Port, fresh:=True)
        Ui.Run(Sub()
                   window.unitsBox.SelectedIndex = 5
                   window.unitsSendBtn.PerformClick()
               End Sub)
        ' 2.0 is read as 2 inches: 0'02".
        Assert.Equal("0'02"" FT+IN", Ui.Read(Function() window.stopTextBox.Text & " " & window.lblAinZeroUnit.Text))
        ' Feet'inches" entries are sent in inches and read back whole, 6 inches included.
        Ui.Run(Sub()
                   ' In inches 2'06" is 2 × 12 + 6 = 30, 0'6" is 6 and 3'4" is 40.
                   window.stopTextBox.Text = "2'06"""
                   window.sendSetPointsBtn.PerformClick()
                   window.aInZeroBox.Text = "0'6"""
                   window.aInRangeBox.Text = "3'4"""
                   window.sndInRngBtn.PerformClick()
               End Sub)
        window = Ui.Connected(Ui.E1218Port)
        ' The units selection arrives with the reply, so the boxes are read only once it shows
        ' FT+IN.
        Ui.WaitFor(Function() window.unitsBox.SelectedIndex = 5)
        ' Inches come back two digits wide, so 6 shows as 0'06" and 4 as 3'04".
        Assert.Equal("2'06"" 0'06"" 3'04""", Ui.Read(Function() String.Join(" ", window.stopTextBox.Text, window.aInZeroBox.Text, window.aInRangeBox.Text)))
    End Sub

    <Fact>
    Public Sub PumpConfigurationIsSent()
        Dim window = Ui.Connected(fresh:=True)
        Ui.Run(Sub()
                   window.numPumpsBox.SelectedIndex = 1
                   window.pumpDelayTime.Text = "7"
                   window.btnSendMode.PerformClick()
               End Sub)
        window = Ui.Connected()
        ' Delays read back three digits wide, so 7 shows as 007; the off delay keeps its 010.
        Assert.Equal("1 007 010", Ui.Read(Function() window.numPumpsBox.SelectedIndex & " " & window.pumpDelayTime.Text & " " & window.pumpOffDelayTime.Text))
        ' With pump count index 1 the Lag 2 set point is hidden.
        Assert.False(Ui.Read(Function() window.lag2TextBox.Visible))
        ' Three pumps with backup floats ask: Yes sends two pumps on floats, No three on 4-20mA.
        For Each [case] In {({"Yes", "1 2"}), ({"No", "2 1"})}
            Ui.Run(Sub()
                       window.numPumpsBox.SelectedIndex = 2
                       window.ModeBox.SelectedIndex = 2
                   End Sub)
            ' Posted because this combination asks about floats before sending.
            Ui.Post(Sub() window.btnSendMode.PerformClick())
            Ui.Answer("Do you want to enable Floats?", [case](0))
            ' The window changes its selections at once, and the reconnect shows the controller
            ' holds the same.
            Assert.Equal([case](1), Ui.Read(Function() window.numPumpsBox.SelectedIndex & " " & window.ModeBox.SelectedIndex))
            window = Ui.Connected()
            Assert.Equal([case](1), Ui.Read(Function() window.numPumpsBox.SelectedIndex & " " & window.ModeBox.SelectedIndex))
        Next
    End Sub

    <Fact>
    Public Sub E1218CycleLimitsAreSentInSeconds()
        Dim window = Ui.Connected(Ui.E1218Port, fresh:=True)
        Ui.ShowTab(window, window.RelayTab)
        ' 5025 seconds show as 1 h 23 min 45 s.
        Assert.Equal("1 23 45 1", Ui.Read(Function() String.Join(" ", window.Pump1LimitHour.Text, window.Pump1LimitMinute.Text, window.Pump1LimitSecond.Text, window.PumpCycleStop.SelectedIndex)))
        Ui.Run(Sub()
                   ' Pump 2's 2 minutes go as 120 seconds and come back as 0 h 2 min 0 s; the
                   ' cycle stop choice goes with them.
                   window.Pump2LimitMinute.Text = "2"
                   window.PumpCycleStop.SelectedIndex = 0
                   window.SaveLimitTimes.PerformClick()
               End Sub)
        window = Ui.Connected(Ui.E1218Port)
        Assert.Equal("0 2 0 0", Ui.Read(Function() String.Join(" ", window.Pump2LimitHour.Text, window.Pump2LimitMinute.Text, window.Pump2LimitSecond.Text, window.PumpCycleStop.SelectedIndex)))
    End Sub
End Class
