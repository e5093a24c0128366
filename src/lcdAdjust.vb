Option Compare Text

Public Class lcdAdjust

    Private Sub CancelClick() Handles cancelButton_lcd.Click
        MainActivity.updatingInfo = False
        ' Closing the dialog
        Me.Dispose()

    End Sub

    Private Sub SendClick() Handles sendButton_lcd.Click
        Dim tempContrast As String
        Dim tempBacklight As String
        Dim tempString As String

        'fix string to 2 char lengths and check that it is numeric"
        tempContrast = lcdCont_TextBox.Text.PadLeft(2, "0"c)
        ' Contrast is checked first, so a bad backlight entry goes unflagged while contrast is
        ' invalid.
        ' Each value is two digits, as the command's fixed layout needs.
        If Not tempContrast Like "##" Then
            cont_Invalid.Visible = True
            Exit Sub
        End If


        ' PadLeft only lengthens: "5" becomes "05", empty becomes "00", "123" stays three
        ' characters and is refused.
        tempBacklight = lcdBL_TextBox.Text.PadLeft(2, "0"c)
        If Not tempBacklight Like "##" Then
            bl_Invalid.Visible = True
            Exit Sub
        End If

        'put the contrast and backlight values into command string and send
        tempString = "$q" & tempContrast & tempBacklight
        ' Contrast precedes backlight, e.g. contrast 28 and backlight 20 send "$q2820".
        GetData.strResponse(0) = GetData.writeComm(tempString)

        'test response in GetData.strResponse(0) for proper response.  If OK
        If GetData.strResponse(0) = "$q2" Then
            MainActivity.updatingInfo = False
            Call Me.Dispose()
        Else
            MessageBox.Show("Display Error: ", "Display Error", MessageBoxButtons.OK)
            Exit Sub
        End If

    End Sub

End Class
