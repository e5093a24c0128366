Imports System.Drawing

''' <summary>
''' The Relays tab: LEDs, Hand/Off/Auto, run times and the pump alarm enables.
''' </summary>
Public Class RelayTests
    ''' <summary>
    ''' Compared with a pixel read back from an LED image, so it is kept as a packed ARGB integer.
    ''' </summary>
    Private Shared ReadOnly Green As Integer = Color.FromArgb(0, 192, 0).ToArgb()

    ''' <summary>
    ''' Samples the pixel at (8, 8) of the LED's bitmap on the forms' thread, where the image is
    ''' set.
    ''' </summary>
    Private Shared Function LedColor(ByVal led As PictureBox) As Integer
        Return Ui.Read(Function() CType(led.Image, Bitmap).GetPixel(8, 8).ToArgb())
    End Function

    <Fact>
    Public Sub RelaysFollowTheControllerAndSendHandAndReset()
        Dim window = Ui.Connected(fresh:=True)
        Ui.ShowTab(window, window.RelayTab)
        ' The run time arrives with polling: 4 tenths of an hour are 24 minutes and 1234 tenths of
        ' a second are 123 s, or 2 min 3 s, giving 123:26:03.
        Ui.WaitFor(Function() window.p1RunTimeLbl.Text = "123:26:03")
        Assert.Equal(Green, LedColor(window.p1LED))
        Assert.Equal(Color.FromArgb(220, 0, 0).ToArgb(), LedColor(window.almLED))
        ' These states come from the fresh data file; pump 3 is off and shows its error label.
        Assert.True(Ui.Read(Function() window.p1Auto.Checked And window.p2Hand.Checked And window.p3Off.Checked And window.p3ErrorLbl.Visible))

        Ui.Run(Sub() window.p3Hand.PerformClick())
        ' The LED turns green only once polling reads the relay back, so it is waited for.
        Ui.WaitFor(Function() LedColor(window.p3LED) = Green)
        ' Posted because the reset asks before it is sent.
        Ui.Post(Sub() window.rstRunTime1.PerformClick())
        Ui.Answer("Reset Run Time?", "Yes")
        Ui.WaitFor(Function() window.p1RunTimeLbl.Text = "0:00:00")
    End Sub

    <Fact>
    Public Sub AlarmEnablesAreSentAndReadBack()
        Dim window = Ui.Connected(fresh:=True)
        Ui.ShowTab(window, window.RelayTab)
        ' "A" enables contact fail and over temperature.
        Assert.Equal("False True False True", Ui.Read(Function() String.Join(" ", window.SpareEnable.Checked, window.ContactFailEnable.Checked, window.SealFailEnable.Checked, window.OverTempEnable.Checked)))
        ' Clicked as a person would: under Mono, setting Checked raises no CheckStateChanged.
        Ui.ClickOn(window.SealFailEnable)
        ' Run, since a successful send shows no box; the reconnect below reads the enables back
        ' from the controller.
        Ui.Run(Sub() window.SendAlarmEnables.PerformClick())
        window = Ui.Connected()
        Assert.Equal("False True True True", Ui.Read(Function() String.Join(" ", window.SpareEnable.Checked, window.ContactFailEnable.Checked, window.SealFailEnable.Checked, window.OverTempEnable.Checked)))

        ' A controller that gives no answer is reported.
        Ui.StopPolling(window)
        Ui.Unplug()
        Ui.ShowTab(window, window.RelayTab)
        Ui.ClickOn(window.SpareEnable)
        ' Posted because a failed send shows an Error box, whose text Answer returns.
        Ui.Post(Sub() window.SendAlarmEnables.PerformClick())
        Assert.Equal("Error in Sending the Pump Alarm Enables", Ui.Answer("Error", "OK"))
    End Sub

    <Fact>
    Public Sub PumpAlarmDialogShowsAndSendsEachPumpsMasks()
        Dim window = Ui.Connected(fresh:=True)
        ' Joins the checks of a list's first four items; only called inside Read, on the forms'
        ' thread.
        Dim checks = Function(list As CheckedListBox) String.Join(" ", Enumerable.Range(0, 4).Select(Function(i) list.GetItemChecked(i)))
        Ui.Run(Sub() window.ToolStripMenu_AlarmEnable.PerformClick())
        Dim dialog = Ui.Read(Function() Ui.Forms().AlarmEnable)
        ' Pump 1's mask 13 sets bits 0, 2 and 3, shown by items 3, 0 and 1.
        Assert.Equal("True True False True", Ui.Read(Function() checks(dialog.Pump1Alarms)))
        ' By the mapping above item 0 is bit 2, so pump 1's mask drops from 13 to 9, shown by
        ' items 1 and 3.
        Ui.Run(Sub() dialog.Pump1Alarms.SetItemChecked(0, False))
        Ui.Run(Sub() dialog.almEnSendBtn.PerformClick())

        Ui.Run(Sub() window.ToolStripMenu_AlarmEnable.PerformClick())
        dialog = Ui.Read(Function() Ui.Forms().AlarmEnable)
        Assert.Equal("False True False True", Ui.Read(Function() checks(dialog.Pump1Alarms)))
        Assert.Equal("True False False True", Ui.Read(Function() checks(dialog.Pump2Alarms)))
        ' Cancel closes the dialog without sending.
        Ui.Run(Sub() dialog.almEnCanBtn.PerformClick())
    End Sub
End Class
