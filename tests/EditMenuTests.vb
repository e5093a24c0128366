''' <summary>
''' The Edit menu's controller dialogs, and the boxes that open them.
''' </summary>
Public Class EditMenuTests
    ''' <summary>
    ''' Waits for the controller time box to fill before clicking, so the dialog opens only after a
    ''' poll has read the controller, then returns the SetTimeDate form found among the open forms.
    ''' </summary>
    Private Shared Function OpenTimeDate(ByVal window As MainActivity) As SetTimeDate
        Ui.WaitFor(Function() window.boxContTime.Text <> "")
        Ui.Run(Sub() window.ToolStrip_SetTimeDate.PerformClick())
        Return Ui.Read(Function() Ui.Forms().SetTimeDate)
    End Function

    <Fact>
    Public Sub SetTimeDateSendsTwelveHourTimeAsTwentyFourHour()
        Dim window = Ui.Connected(fresh:=True)
        Dim dialog = OpenTimeDate(window)
        ' The dialog opens in 24-hour mode, so the PM choice is disabled and the sim-time text is
        ' hidden until 12-hour mode is chosen.
        Assert.True(Ui.Read(Function() dialog.tMode24.Checked And Not dialog.pmRadioButton.Enabled And Not dialog.timeDateSimText.Visible))
        ' 2 PM in 12-hour mode is expected to come back as 14:05 (2 + 12), and 3 July 2025 as
        ' 07/03/25 in the MM/dd/yy form the date box uses.
        Ui.Run(Sub()
                   dialog.setContDate.Value = New Date(2025, 7, 3)
                   dialog.tMode12.Checked = True
                   dialog.pmRadioButton.Checked = True
                   dialog.setHours.Text = "2"
                   dialog.setMinutes.Text = "05"
                   dialog.setSeconds.Text = "09"
                   dialog.sendButton_time.PerformClick()
               End Sub)
        ' A send that is accepted closes the dialog, so the disposed check proves the time was
        ' taken before the test waits for the boxes.
        Assert.True(Ui.Read(Function() dialog.IsDisposed))
        ' WaitFor is needed because the boxes change only on a later poll, and StartsWith ignores
        ' the seconds, which keep counting on the controller.
        Ui.WaitFor(Function() window.boxContTime.Text.StartsWith("14:05") And window.boxContDate.Text = "07/03/25")
    End Sub

    <Fact>
    Public Sub SetTimeDateSendsNothingForABadTime()
        Dim window = Ui.Connected(fresh:=True)
        ' Same wait as in OpenTimeDate, but this time the dialog is opened by clicking the date
        ' box instead of the toolbar button.
        Ui.WaitFor(Function() window.boxContTime.Text <> "")
        Ui.ClickOn(window.boxContDate)
        Dim dialog = Ui.Read(Function() Ui.Forms().SetTimeDate)
        Ui.Run(Sub()
                   ' Hour 25 is out of range, so the invalid label must show and the dialog must
                   ' stay open rather than send.
                   dialog.setHours.Text = "25"
                   dialog.sendButton_time.PerformClick()
               End Sub)
        Assert.True(Ui.Read(Function() dialog.time_Invalid.Visible And Not dialog.IsDisposed))
        Ui.Run(Sub() dialog.cancelButton_time.PerformClick())
        ' The port's log must not hold "$b25", which shows the refused hour never reached the
        ' controller even after Cancel.
        Assert.DoesNotContain("$b25", File.ReadAllText(Ui.PlainPort & ".log"))
    End Sub

    <Fact>
    Public Sub AdjustDisplaySendsContrastAndBacklight()
        Dim window = Ui.Connected(fresh:=True)
        ' Clicking the level box opens the display dialog, which starts from the controller's
        ' values, contrast 28 and backlight 20.
        Ui.ClickOn(window.lvlTextBox)
        Dim dialog = Ui.Read(Function() Ui.Forms().lcdAdjust)
        Assert.Equal("28 20", Ui.Read(Function() dialog.lcdCont_TextBox.Text & " " & dialog.lcdBL_TextBox.Text))
        ' A value of three digits is refused.
        Ui.Run(Sub()
                   dialog.lcdCont_TextBox.Text = "123"
                   dialog.sendButton_lcd.PerformClick()
               End Sub)
        ' The refusal keeps the dialog open with the contrast invalid label shown, so nothing is
        ' sent.
        Assert.True(Ui.Read(Function() dialog.cont_Invalid.Visible And Not dialog.IsDisposed))
        Ui.Run(Sub()
                   dialog.lcdCont_TextBox.Text = "30"
                   dialog.lcdBL_TextBox.Text = "25"
                   dialog.sendButton_lcd.PerformClick()
               End Sub)
        ' Reopening from the toolbar and reading 30 and 25 shows the controller kept the sent
        ' values, not just that the old dialog held the typed text.
        Ui.Run(Sub() window.ToolStrip_AdjustDisplay.PerformClick())
        dialog = Ui.Read(Function() Ui.Forms().lcdAdjust)
        Assert.Equal("30 25", Ui.Read(Function() dialog.lcdCont_TextBox.Text & " " & dialog.lcdBL_TextBox.Text))
        Ui.Run(Sub() dialog.cancelButton_lcd.PerformClick())
    End Sub

    <Fact>
    Public Sub ModBusSettingsAreSent()
        Dim window = Ui.Connected(fresh:=True)
        Ui.Run(Sub() window.ModBus_ToolStripMenuItem.PerformClick())
        Dim dialog = Ui.Read(Function() Ui.Forms().ModBus_Settings)
        ' The dialog starts from the controller's settings, address 1 at 38400 baud.
        Assert.True(Ui.Read(Function() dialog.mbAddress_Text.Text = "1" And dialog.baud38400.Checked))
        Ui.Run(Sub()
                   dialog.mbAddress_Text.Text = "7"
                   dialog.baud115200.Checked = True
                   dialog.sendBtn_mbConfig.PerformClick()
               End Sub)
        Ui.Run(Sub() window.ModBus_ToolStripMenuItem.PerformClick())
        dialog = Ui.Read(Function() Ui.Forms().ModBus_Settings)
        ' After the send, reopening shows address 7 and 115200, read back from the controller.
        Assert.True(Ui.Read(Function() dialog.mbAddress_Text.Text = "7" And dialog.baud115200.Checked))
        ' An empty address is sent as the lowest, in three digits.
        Ui.Run(Sub()
                   dialog.mbAddress_Text.Text = ""
                   dialog.sendBtn_mbConfig.PerformClick()
               End Sub)
        ' The send is checked through the whole port log instead of by reopening the dialog.
        Assert.Contains("$r0014", File.ReadAllText(Ui.PlainPort & ".log"))

        ' A reply without its speed code shows the defaults.
        window = Ui.ConnectedWith("modbus", "001,")
        Ui.Run(Sub() window.ModBus_ToolStripMenuItem.PerformClick())
        dialog = Ui.Read(Function() Ui.Forms().ModBus_Settings)
        ' The reply's address 001 is shown as 1, and with no speed code 9600 is checked instead of
        ' the 115200 sent earlier.
        Assert.True(Ui.Read(Function() dialog.mbAddress_Text.Text = "1" And dialog.baud9600.Checked))
        Ui.Run(Sub() dialog.cancelBtn_mbConfig.PerformClick())
    End Sub

    <Fact>
    Public Sub OutputRangeIsSent()
        Dim window = Ui.Connected(fresh:=True)
        Ui.Run(Sub() window.ToolStripMenu_OutRange.PerformClick())
        Dim dialog = Ui.Read(Function() Ui.Forms().OutputRange)
        ' The range opens at 4.0 to 20.0, with FT as the unit, matching the controller's reply.
        Assert.Equal("4.0 20.0 FT", Ui.Read(Function() dialog.lowOutRange.Text & " " & dialog.highOutRange.Text & " " & dialog.unitLowOutRange.Text))
        ' The low end is sent back unchanged.
        Ui.Run(Sub()
                   dialog.highOutRange.Text = "25.5"
                   dialog.outRngSnd.PerformClick()
               End Sub)
        Ui.Run(Sub() window.ToolStripMenu_OutRange.PerformClick())
        dialog = Ui.Read(Function() Ui.Forms().OutputRange)
        ' Reopening shows the untouched low end kept at 4.0 and the high end stored as 25.5.
        Assert.Equal("4.0 25.5", Ui.Read(Function() dialog.lowOutRange.Text & " " & dialog.highOutRange.Text))
        Ui.Run(Sub() dialog.outRngCancel.PerformClick())

        ' On an E1218 in FT+IN, feet and inches with no feet, and plain inches, are sent in inches.
        window = Ui.ConnectedWith("units", "5", Ui.E1218Port)
        Ui.Run(Sub() window.ToolStripMenu_OutRange.PerformClick())
        dialog = Ui.Read(Function() Ui.Forms().OutputRange)
        Ui.Run(Sub()
                   ' The VB string "'6""" is the text '6", six inches with an empty feet part;
                   ' "30" is plain inches.
                   dialog.lowOutRange.Text = "'6"""
                   dialog.highOutRange.Text = "30"
                   dialog.outRngSnd.PerformClick()
               End Sub)
        ' Both values were accepted, since the dialog closed on the send.
        Assert.True(Ui.Read(Function() dialog.IsDisposed))
        ' Traced from the strings above, 6 inches is sent as 0006 and 30 as 0030, four digits
        ' each, after "$o".
        Assert.Contains("$o00060030", File.ReadAllText(Ui.E1218Port & ".log"))
    End Sub

    <Fact>
    Public Sub CalibrateInputSendsZeroSpanOrBoth()
        Dim window = Ui.Connected(fresh:=True)
        ' open clicks the menu item and returns the dialog; reopen cancels the current dialog
        ' first, so Forms() finds the new one.
        Dim open = Function()
                       Ui.Run(Sub() window.EnterControllerCalibrationToolStripMenuItem.PerformClick())
                       Return Ui.Read(Function() Ui.Forms().CalibrateInput)
                   End Function
        Dim reopen = Function(dialog As CalibrateInput)
                         Ui.Run(Sub() dialog.cancelButton_inCal.PerformClick())
                         Return open()
                     End Function
        Dim calibration = open()
        ' The dialog shows the controller's zero, span and raw reading, with the raw value in four
        ' digits.
        Assert.Equal("1000 3000 0512", Ui.Read(Function() String.Join(" ", calibration.zeroText.Text, calibration.spanText.Text, calibration.rawText.Text)))
        Ui.Run(Sub()
                   ' Refresh reads the raw value, then reset zero takes that reading as the new
                   ' zero, which the reopened dialog shows as 0512.
                   calibration.refresh_inCal.PerformClick()
                   calibration.rstZeroBtn.PerformClick()
                   calibration.sendZero_inCal.PerformClick()
               End Sub)
        calibration = reopen(calibration)
        Assert.Equal("0512 3000", Ui.Read(Function() calibration.zeroText.Text & " " & calibration.spanText.Text))
        Ui.Run(Sub()
                   ' Reset span likewise copies the raw reading, so zero and span both read 0512
                   ' afterward.
                   calibration.rstSpanBtn.PerformClick()
                   calibration.sendSpan_inCal.PerformClick()
               End Sub)
        calibration = reopen(calibration)
        Assert.Equal("0512 0512", Ui.Read(Function() calibration.zeroText.Text & " " & calibration.spanText.Text))
        Ui.Run(Sub()
                   ' Typed values are padded to four digits, so "100" comes back as 0100.
                   calibration.zeroText.Text = "100"
                   calibration.spanText.Text = "2900"
                   calibration.sendButton_inCal.PerformClick()
               End Sub)
        calibration = reopen(calibration)
        Assert.Equal("0100 2900", Ui.Read(Function() calibration.zeroText.Text & " " & calibration.spanText.Text))
        ' After a send, the polling reads the open dialog's raw value again each second.
        Dim reads = Function() File.ReadAllLines(Ui.PlainPort & ".log").Count(Function(line) line = "$s97")
        Ui.Run(Sub() calibration.sendButton_inCal.PerformClick())
        Dim before As Integer = reads()
        ' Two more "$s97" lines after the send show the raw value is read repeatedly, not once.
        Ui.WaitFor(Function() reads() >= before + 2)
        Ui.Run(Sub() calibration.cancelButton_inCal.PerformClick())
    End Sub

    <Fact>
    Public Sub CalibrateOutputSendsDefaultsAndAutoCalibrates()
        Dim window = Ui.Connected(fresh:=True)
        Ui.Run(Sub() window.ToolStrip_calOutput.PerformClick())
        Dim calibration = Ui.Read(Function() Ui.Forms().CalibrateOutput)
        ' The dialog opens with the defaults 1410 for zero and 7760 for span.
        Assert.Equal("1410 7760", Ui.Read(Function() calibration.zeroText_outCal.Text & " " & calibration.spanText_outCal.Text))
        Ui.Run(Sub()
                   calibration.zeroText_outCal.Text = "1500"
                   calibration.spanText_outCal.Text = ""
                   ' With the span box emptied, the span default button fills it back in before
                   ' the send.
                   calibration.spnDefBtn.PerformClick()
                   calibration.sendButton_outCal.PerformClick()
               End Sub)
        ' Auto zero and auto span each read the controller's answer after a 15 second pause.
        Dim started As Date = Date.Now
        Ui.Run(Sub()
                   calibration.autoZero_outCal.PerformClick()
                   calibration.autoSpan_outCal.PerformClick()
               End Sub)
        ' Two auto steps of 15 seconds each must take over 29 seconds in total, leaving a second
        ' of slack.
        Assert.True(Date.Now - started > TimeSpan.FromSeconds(29))
        ' The auto results come back in five digits.
        Assert.Equal("01400 07750", Ui.Read(Function() calibration.zeroText_outCal.Text & " " & calibration.spanText_outCal.Text))
        ' The polling's own exchanges go on without the pause.
        Dim time As String = Ui.Read(Function() window.boxContTime.Text)
        Ui.WaitFor(Function() window.boxContTime.Text <> time, 5)
        ' The zero default button puts back 1410 in place of the auto result.
        Ui.Run(Sub() calibration.zroDefBtn.PerformClick())
        Assert.Equal("1410", Ui.Read(Function() calibration.zeroText_outCal.Text))
        Ui.Run(Sub() calibration.cancelButton_outCal.PerformClick())
        ' The log holds "$t" followed by 01500 for the typed zero and the start of 07760, the span
        ' default.
        Assert.Contains("$t01500077", File.ReadAllText(Ui.PlainPort & ".log"))
    End Sub
End Class
