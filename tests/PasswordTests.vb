''' <summary>
''' The controller password prompt at Connect, and Edit > Change Password that sets it.
''' </summary>
Public Class PasswordTests
    ''' <summary>
    ''' Whether the Edit menu's password-gated items are all in the state given.
    ''' </summary>
    Private Shared Function EditItemsAre(ByVal enabled As Boolean, ByVal window As MainActivity) As Boolean
        ' All eight items must match the given state; one differing item makes the result False.
        Return Ui.Read(Function() {window.ToolStrip_SetTimeDate, window.ToolStrip_AdjustDisplay, window.ModBus_ToolStripMenuItem, window.ToolStripMenu_OutRange, window.ToolStripMenu_Password, window.EnterControllerCalibrationToolStripMenuItem, window.ToolStrip_calOutput, window.ToolStripMenu_AlarmEnable}.All(Function(item) item.Enabled = enabled))
    End Function

    ''' <summary>
    ''' Sets password 4321 with Change Password, connects again and returns the prompt.
    ''' </summary>
    Private Shared Function PromptAfterSettingAPassword(ByRef window As MainActivity) As ControllerPassword
        ' window is ByRef so the caller gets the window of the second connection below; main
        ' copies it because a VB lambda cannot use a ByRef parameter.
        window = Ui.Connected(fresh:=True)
        Dim main = window
        Ui.Run(Sub() main.ToolStripMenu_Password.PerformClick())
        Dim change = Ui.Read(Function() Ui.Forms().ChangeControllerPassword)
        Ui.Run(Sub()
                   ' Turning the password on with 4321 and pressing OK must close the dialog.
                   change.pwEnabledBtn.Checked = True
                   change.contPasswordBox.Text = "4321"
                   change.OK_Button.PerformClick()
               End Sub)
        Assert.True(Ui.Read(Function() change.IsDisposed))
        ' Opened again, the dialog shows the password enabled.
        Ui.Run(Sub() main.ToolStripMenu_Password.PerformClick())
        Dim again = Ui.Read(Function() Ui.Forms().ChangeControllerPassword)
        Assert.True(Ui.Read(Function() again.pwEnabledBtn.Checked And again.contPasswordBox.Text = "4321"))
        Ui.Run(Sub() again.Cancel_Button.PerformClick())
        ' Connecting again, now that the controller has a password, is what raises the prompt
        ' returned to the caller.
        window = Ui.Connected()
        Return Ui.Read(Function() Ui.Forms().ControllerPassword)
    End Function

    <Fact>
    Public Sub NoPasswordOpensNoPromptAndEnablesTheEditMenu()
        Dim window = Ui.Connected(fresh:=True)
        ' With no password set, no ControllerPassword form is open at all.
        Assert.False(Ui.Read(Function() Application.OpenForms.OfType(Of ControllerPassword)().Any()))
        Assert.True(EditItemsAre(True, window))
    End Sub

    <Fact>
    Public Sub WrongPasswordOrCancelLeavesTheEditMenuDisabled()
        Dim window As MainActivity = Nothing
        Dim prompt = PromptAfterSettingAPassword(window)
        Assert.True(Ui.Read(Function() prompt.Visible))
        Ui.Run(Sub()
                   ' A wrong password shows the invalid label and keeps the prompt open, and the
                   ' Edit items stay disabled, as they also do after Cancel.
                   prompt.contPasswordBox.Text = "1111"
                   prompt.OK_Button.PerformClick()
               End Sub)
        Assert.True(Ui.Read(Function() prompt.pass_Invalid.Visible And prompt.Visible))
        Assert.True(EditItemsAre(False, window))
        Ui.Run(Sub() prompt.Cancel_Button.PerformClick())
        Assert.True(EditItemsAre(False, window))
    End Sub

    <Fact>
    Public Sub RightPasswordEnablesTheEditMenuOnTheInterfaceTabOnly()
        Dim window As MainActivity = Nothing
        Dim prompt = PromptAfterSettingAPassword(window)
        Ui.Run(Sub()
                   prompt.contPasswordBox.Text = "4321"
                   prompt.OK_Button.PerformClick()
               End Sub)
        ' The right password closes the prompt and enables the Edit items.
        Assert.True(Ui.Read(Function() prompt.IsDisposed))
        Assert.True(EditItemsAre(True, window))
        ' The items follow the selected tab: they are disabled on the Log and Relay tabs and
        ' enabled again on the Interface tab.
        Ui.ShowTab(window, window.LogTab)
        Assert.True(EditItemsAre(False, window))
        Ui.ShowTab(window, window.RelayTab)
        Assert.True(EditItemsAre(False, window))
        Ui.ShowTab(window, window.InterfaceTab)
        Assert.True(EditItemsAre(True, window))
    End Sub
End Class
