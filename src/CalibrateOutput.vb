''' <summary>
''' Lets the user set the output's zero and span counts and send them to the device through
''' writeComm, keeping each reply in strResponse(0). Each entry is left-padded with zeros to five
''' characters and is rejected with a message box unless it is then exactly five characters long and
''' numeric. The two values go together under "$t", or one at a time under "$y0" and "$y1". The auto
''' buttons send "$z1" or "$z0" with MainActivity.commDelay raised during the call, then load the
''' reply into the matching box. Every send path, and cancel, clears MainActivity.updatingInfo.
''' </summary>
Public Class CalibrateOutput

    'NOTE: BE CAREFUL WHEN MODIFYING THIS FORM DUE TO THE FACT THAT THE FORM DESIGNER LIKES TO DO IT'S OWN
    '      signature generation!!!
    Private Sub defaultZero_click() Handles zroDefBtn.Click
        ' The default zero count only fills the box; nothing goes to the device until a send
        ' button is pressed.
        zeroText_outCal.Text = "1410"
    End Sub
    Private Sub defaultSpan_click() Handles spnDefBtn.Click
        spanText_outCal.Text = "7760"
    End Sub

    Private Sub cancel_click() Handles cancelButton_outCal.Click
        MainActivity.updatingInfo = False
        Me.Dispose()
    End Sub

    Private Sub send_click() Handles sendButton_outCal.Click
        ' For example "1410" becomes "01410". PadLeft never truncates, so "123456" stays six
        ' characters and fails the check below, while an empty box becomes "00000" and passes.
        Dim zeroValue As String = zeroText_outCal.Text.PadLeft(5, "0")
        Dim spanValue As String = spanText_outCal.Text.PadLeft(5, "0")
        Dim commStr As String = ""

        If zeroValue.Length = 5 And IsNumeric(zeroValue) And spanValue.Length = 5 And IsNumeric(spanValue) Then
            ' With the default values the command is "$t0141007760", with zero first and span
            ' second.
            commStr = "$t" & zeroValue & spanValue

            MainActivity.updatingInfo = False
            strResponse(0) = writeComm(commStr)
        Else
            MessageBox.Show("Zero and/or Span contain invalid settings", "Invalid Settings", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End If
    End Sub

    ''' <summary>
    ''' This is a second handler on zroDefBtn.Click; the default value is set by the parameterless
    ''' handler above.
    ''' </summary>
    Private Sub defaultZero_click(sender As Object, e As EventArgs) Handles zroDefBtn.Click

    End Sub

    Private Sub send_click(sender As Object, e As EventArgs) Handles sendButton_outCal.Click

    End Sub

    Private Sub sendZero_outCal_Click(sender As Object, e As EventArgs) Handles sendZero_outCal.Click
        Dim zeroValue As String = zeroText_outCal.Text.PadLeft(5, "0")
        Dim commStr As String = ""

        If zeroValue.Length = 5 And IsNumeric(zeroValue) Then
            ' Sends zero alone, for example "$y001410".
            commStr = "$y0" & zeroValue

            MainActivity.updatingInfo = False
            strResponse(0) = writeComm(commStr)
        Else
            MessageBox.Show("Zero and/or Span contain invalid settings", "Invalid Settings", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End If
    End Sub

    Private Sub sendSpan_outCal_Click(sender As Object, e As EventArgs) Handles sendSpan_outCal.Click
        Dim spanValue As String = spanText_outCal.Text.PadLeft(5, "0")
        Dim commStr As String = ""

        If spanValue.Length = 5 And IsNumeric(spanValue) Then
            commStr = "$y1" & spanValue

            MainActivity.updatingInfo = False
            strResponse(0) = writeComm(commStr)
        Else
            MessageBox.Show("Zero and/or Span contain invalid settings", "Invalid Settings", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End If
    End Sub

    Private Sub autoZero_outCal_Click(sender As Object, e As EventArgs) Handles autoZero_outCal.Click
        Dim commStr As String = ""

        commStr = "$z1"

        ' commDelay is True only around this writeComm call and is reset once the reply has been
        ' handled.
        MainActivity.commDelay = True
        strResponse(0) = writeComm(commStr)

        If strResponse(0).Length > 2 Then
            ' The first two characters of the reply are dropped and the rest is shown; a reply
            ' with nothing after them leaves the box unchanged.
            zeroText_outCal.Text = strResponse(0).Substring(2)
        End If
        MainActivity.commDelay = False
        MainActivity.updatingInfo = False
    End Sub

    Private Sub autoSpan_outCal_Click(sender As Object, e As EventArgs) Handles autoSpan_outCal.Click
        Dim commStr As String = ""

        commStr = "$z0"

        MainActivity.commDelay = True
        strResponse(0) = writeComm(commStr)

        ' The reply is handled as in auto zero, but loads into the span box.
        If strResponse(0).Length > 2 Then
            spanText_outCal.Text = strResponse(0).Substring(2)
        End If
        MainActivity.commDelay = False
        MainActivity.updatingInfo = False
    End Sub
End Class
