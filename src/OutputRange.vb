Option Compare Text

Public Class OutputRange

    Private Sub CancelButtonClick() Handles outRngCancel.Click
        MainActivity.updatingInfo = False
        Me.Dispose()
    End Sub

    Private Sub SendButtonClick() Handles outRngSnd.Click
        Dim strAO As String = "$o"

        ' A value with a foot mark and then an inch mark is in feet and inches; either end may be.
        Dim lowFeetInches As Boolean = lowOutRange.Text.Contains("'") And lowOutRange.Text.IndexOf("'"c) < lowOutRange.Text.IndexOf(Chr(34))
        Dim highFeetInches As Boolean = highOutRange.Text.Contains("'") And highOutRange.Text.IndexOf("'"c) < highOutRange.Text.IndexOf(Chr(34))
        If ((MainActivity.specialController.Equals("E1218")) And (MainActivity.unitsBox.SelectedIndex = 5) And (lowFeetInches Or highFeetInches)) Then
            'This is for the feet and inches command for low
            Dim posQuote As Integer = lowOutRange.Text.IndexOf("'"c)
            ' A value without the marks is taken as inches, as the warning says.
            Dim feetString As String = ""
            Dim inchString As String = lowOutRange.Text
            If lowFeetInches Then
                feetString = lowOutRange.Text.Substring(0, posQuote)
                inchString = lowOutRange.Text.Substring(posQuote + 1, lowOutRange.Text.IndexOf(Chr(34)) - (posQuote + 1))
            End If
            ' Val reads a part that holds no number, such as an empty one, as 0.
            Dim feet As Integer = Val(feetString)
            Dim inch As Integer = Val(inchString)
            ' Converts to whole inches, e.g. 5'6" gives 66, sent as "0066".
            inch += feet * 12
            strAO = strAO & inch.ToString().PadLeft(4, "0"c)

            'This is for the feet and inches command for high
            posQuote = highOutRange.Text.IndexOf("'"c)
            feetString = ""
            inchString = highOutRange.Text
            If highFeetInches Then
                feetString = highOutRange.Text.Substring(0, posQuote)
                inchString = highOutRange.Text.Substring(posQuote + 1, highOutRange.Text.IndexOf(Chr(34)) - (posQuote + 1))
            End If
            feet = Val(feetString)
            inch = Val(inchString)
            inch += (feet * 12)
            strAO = strAO & inch.ToString().PadLeft(4, "0"c)
        Else

            ' The decimal point is dropped and the digits left-padded to four, so "12.5" becomes
            ' "0125"; longer text is not cut.
            strAO = strAO & lowOutRange.Text.Replace(".", "").PadLeft(4, "0"c)
            strAO = strAO & highOutRange.Text.Replace(".", "").PadLeft(4, "0"c)
            ' Removes foot and inch marks from the whole command.
            strAO = strAO.Replace(Chr(34), "")
            strAO = strAO.Replace("'", "")

        End If

        GetData.strResponse(0) = GetData.writeComm(strAO)
        ' Option Compare Text makes this match case-insensitive; any other reply shows the error
        ' and leaves the dialog open.
        If (GetData.strResponse(0) = "$o2") Then
            MainActivity.updatingInfo = False
            Me.Dispose()
        Else
            MessageBox.Show("Output Range Error: ", "Output Error", MessageBoxButtons.OK)
        End If
    End Sub


End Class
