' Reads a calibration string from MainActivity.GetInputCal, splits it into zero, span and raw ADC
' fields, and shows the raw reading. The user can copy that reading into the zero or span box,
' then send both values or either one through writeComm as a four-digit command. A successful send
' or a cancel clears MainActivity.updatingInfo.
Option Compare Text

Public Class CalibrateInput

    Dim calStr As String
    Dim zeroStr As String
    Dim spanStr As String

    Sub refreshRaw()
        calStr = MainActivity.GetInputCal()
        ' calStr must hold at least twelve characters, or Substring throws; for example
        ' "010209870512" gives zero "0102", span "0987" and raw "0512".
        zeroStr = calStr.Substring(0, 4)
        spanStr = calStr.Substring(4, 4)
        ' The raw value is also kept in the shared MainActivity.rawADC.
        MainActivity.rawADC = calStr.Substring(8, 4)
        rawText.Text = MainActivity.rawADC
    End Sub

    Private Sub inputCancel_Click() Handles cancelButton_inCal.Click
        MainActivity.updatingInfo = False
        Dispose()
    End Sub

    Private Sub inputSend_Click() Handles sendButton_inCal.Click
        Dim zero = zeroText.Text.PadLeft(4, "0")
        Dim span = spanText.Text.PadLeft(4, "0")
        ' PadLeft never truncates, so entries over four characters fail the four-digit test. An
        ' empty box pads to "0000" and is sent.
        If zero Like "####" And span Like "####" Then
            ' For example, zero "12" and span "4095" are sent as "$s00124095".
            writeComm("$s" + zero + span)
            MainActivity.updatingInfo = False
        Else
            MessageBox.Show("Zero and/or Span settings were invalid. Try again.", "Invalid Settings", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub refreshZero_Click() Handles rstZeroBtn.Click
        ' This only fills the box; nothing is sent until a send button is clicked.
        zeroText.Text = rawText.Text
    End Sub
    Private Sub refreshSpan_Click() Handles rstSpanBtn.Click
        spanText.Text = rawText.Text
    End Sub

    Private Sub inputCancel_Click(sender As Object, e As EventArgs) Handles cancelButton_inCal.Click

    End Sub

    Private Sub sendZero_inCal_Click(sender As Object, e As EventArgs) Handles sendZero_inCal.Click
        Dim zero = zeroText.Text.PadLeft(4, "0")
        If zero Like "####" Then
            ' For example, zero "7" is sent as "$x00007".
            writeComm("$x0" + zero)
            MainActivity.updatingInfo = False
        Else
            MessageBox.Show("Zero settings were invalid. Try again.", "Invalid Settings", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub sendSpan_inCal_Click(sender As Object, e As EventArgs) Handles sendSpan_inCal.Click
        Dim span = spanText.Text.PadLeft(4, "0")
        If span Like "####" Then
            ' The "$x1" prefix carries the span alone; the error text is the same as the combined
            ' send's.
            writeComm("$x1" + span)
            MainActivity.updatingInfo = False
        Else
            MessageBox.Show("Zero and/or Span settings were invalid. Try again.", "Invalid Settings", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub


    Private Sub refresh_inCal_Click(sender As Object, e As EventArgs) Handles refresh_inCal.Click
        ' Rereads the device values, so the raw box and MainActivity.rawADC are updated.
        refreshRaw()
    End Sub
End Class
