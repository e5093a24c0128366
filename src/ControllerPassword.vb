Option Compare Text

''' <summary>
''' The controller's password state and the prompt that asks for it at Connect. The password-gated
''' items of the Edit menu are enabled only through EnableStuff.
''' </summary>
Public Class ControllerPassword

    ''' <summary>
    ''' Shared, so the values read from "$c" outlive the prompt, which is disposed when it closes.
    ''' "000" means no password is set.
    ''' </summary>
    Public Shared controllerPassEnable As String = ""
    Public Shared controllerPassword As String = ""

    ''' <summary>
    ''' While the prompt is open the gated items stay disabled, whatever an earlier controller
    ''' unlocked.
    ''' </summary>
    Private Sub ControllerPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MainActivity.contAuth = False
        DisableStuff()
    End Sub

    ''' <summary>
    ''' Only the controller's own password passes; an empty or wrong entry keeps the prompt open.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If contPasswordBox.Text <> "" And contPasswordBox.Text.PadLeft(4, "0"c) = controllerPassword Then
            MainActivity.contAuth = True
            EnableStuff()
            Me.Dispose()
        Else
            pass_Invalid.Visible = True
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Enables the Edit menu's controller items, which nothing else enables.
    ''' </summary>
    Public Shared Sub EnableStuff()
        SetStuff(True)
    End Sub

    Public Shared Sub DisableStuff()
        SetStuff(False)
    End Sub

    Private Shared Sub SetStuff(ByVal state As Boolean)
        MainActivity.ToolStrip_SetTimeDate.Enabled = state
        MainActivity.ToolStrip_AdjustDisplay.Enabled = state
        MainActivity.ModBus_ToolStripMenuItem.Enabled = state
        MainActivity.ToolStripMenu_OutRange.Enabled = state
        MainActivity.ToolStripMenu_Password.Enabled = state
        MainActivity.EnterControllerCalibrationToolStripMenuItem.Enabled = state
        MainActivity.ToolStrip_calOutput.Enabled = state
        MainActivity.ToolStripMenu_AlarmEnable.Enabled = state
    End Sub
End Class
