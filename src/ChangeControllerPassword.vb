Option Compare Text

Public Class ChangeControllerPassword

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim strPassword As String

        'Check to see if the Password is Enabled / Disabled
        strPassword = "$c"
        ' Command is "$c", a 1/0 enabled flag, then four digits; enabled with 42 gives "$c10042".
        If pwEnabledBtn.Checked Then
            strPassword = strPassword & "1"
        Else
            strPassword = strPassword & "0"
        End If

        ' Anything but one to four digits sends 0000 and leaves the stored password unchanged.
        Dim digits As Boolean = IsNumeric(contPasswordBox.Text) And contPasswordBox.Text.PadLeft(4, "0"c) Like "####"
        If digits Then
            strPassword = strPassword & contPasswordBox.Text.PadLeft(4, "0"c)
        Else
            strPassword = strPassword & "0000"
        End If

        GetData.strResponse(0) = GetData.writeComm(strPassword)

        ' Only the reply "$c5" closes the dialog; any other reply keeps it open.
        If GetData.strResponse(0) = "$c5" Then
            ' The flag sent is kept as "$c" reads it, "000" for disabled, for the next opening.
            ControllerPassword.controllerPassEnable = strPassword.Substring(2, 1).PadLeft(3, "0"c)
            ' The password is kept only once the controller has taken it.
            If digits Then ControllerPassword.controllerPassword = strPassword.Substring(3, 4)
            MainActivity.updatingInfo = False
            Me.Dispose()
        Else
            MessageBox.Show("Output Range Error: ", "Output Error", MessageBoxButtons.OK)
        End If


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        MainActivity.updatingInfo = False
        Me.Dispose()
    End Sub
End Class
