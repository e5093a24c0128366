' Reads a Modbus address and a baud choice from the dialog, sends them as one command through
' GetData.writeComm and closes the dialog. Both buttons clear MainActivity.updatingInfo before
' disposing the form.
Option Compare Text

Public Class ModBus_Settings

    Private Sub cancel_Click() Handles cancelBtn_mbConfig.Click

        ' Enable the top level status screen to update itself.
        MainActivity.updatingInfo = False

        Me.Dispose()

    End Sub

    Private Sub send_Click() Handles sendBtn_mbConfig.Click
        Dim addy As String

        ' Pads the address to three digits, so "7" becomes "007". Addresses outside the Modbus
        ' range are replaced by 001 or 247.
        addy = mbAddress_Text.Text.PadLeft(3, "0"c)

        If Val(addy) > 247 Then

            addy = "247"
        ElseIf Val(addy) < 1 Then

            addy = "001"

        End If

        Dim baud As String

        ' Each baud button maps to a code from 0 to 4. With none checked the code is 0, the same
        ' as for 9600.
        If baud9600.Checked = True Then

            baud = "0"
        ElseIf baud19200.Checked = True Then

            baud = "1"
        ElseIf baud38400.Checked = True Then

            baud = "2"
        ElseIf baud57600.Checked = True Then

            baud = "3"
        ElseIf baud115200.Checked = True Then

            baud = "4"
        Else

            baud = "0"

        End If

        ' Example: address 7 at 19200 baud sends $r0071. Under Option Compare Text, the check for
        ' $r2 ignores case.
        GetData.strResponse(0) = GetData.writeComm("$r" & addy & baud)

        If GetData.strResponse(0) = "$r2" Then

            MainActivity.updatingInfo = False
            Me.Dispose()
        Else

            MessageBox.Show("Modbus Settings Error: ", "Modbus Error", MessageBoxButtons.OK)

        End If

        MainActivity.updatingInfo = False
        Me.Dispose()

    End Sub

End Class
