''' <summary>
''' Lets the user choose which alarm inputs are enabled on three pumps and sends that choice to the
''' controller. SendNew reads four checklist items per pump into a three-element mask array through
''' MainActivity's bit helpers. It formats the masks into one "n" command and writes it without
''' waiting for a reply. If any pump 3 input is checked and the user confirms, it locks the main
''' form's mode selector and sends a mode change; otherwise it unlocks the selector. Both buttons
''' dispose the form.
''' </summary>
Public Class AlarmEnable
    ''' <summary>
    ''' Cancel closes the dialog without sending anything, so the controller's alarm settings are
    ''' left as they were.
    ''' </summary>
    Private Sub CloseMe() Handles almEnCanBtn.Click
        Dispose()
    End Sub


    Private Sub SendNew() Handles almEnSendBtn.Click
        Dim try_no_float As Boolean = False
        ' An upper bound of 2 gives three elements, one per pump, and each starts at zero before
        ' the checkboxes are applied.
        Dim almMasks As Integer() = New Integer(2) {}
        ' Checklist items map to bits out of list order: item 0 to bit 2, item 1 to bit 3, item 2
        ' to bit 1 and item 3 to bit 0. Pumps 2 and 3 repeat this mapping.
        If Pump1Alarms.GetItemChecked(0) = True Then
            almMasks(0) = MainActivity.SetBit(almMasks(0), 2)
        Else
            almMasks(0) = MainActivity.ClearBit(almMasks(0), 2)
        End If
        If Pump1Alarms.GetItemChecked(1) = True Then
            almMasks(0) = MainActivity.SetBit(almMasks(0), 3)
        Else
            almMasks(0) = MainActivity.ClearBit(almMasks(0), 3)
        End If
        If Pump1Alarms.GetItemChecked(2) = True Then
            almMasks(0) = MainActivity.SetBit(almMasks(0), 1)
        Else
            almMasks(0) = MainActivity.ClearBit(almMasks(0), 1)
        End If
        If Pump1Alarms.GetItemChecked(3) = True Then
            almMasks(0) = MainActivity.SetBit(almMasks(0), 0)
        Else
            almMasks(0) = MainActivity.ClearBit(almMasks(0), 0)
        End If

        If Pump2Alarms.GetItemChecked(0) = True Then
            almMasks(1) = MainActivity.SetBit(almMasks(1), 2)
        Else
            almMasks(1) = MainActivity.ClearBit(almMasks(1), 2)
        End If
        If Pump2Alarms.GetItemChecked(1) = True Then
            almMasks(1) = MainActivity.SetBit(almMasks(1), 3)
        Else
            almMasks(1) = MainActivity.ClearBit(almMasks(1), 3)
        End If
        If Pump2Alarms.GetItemChecked(2) = True Then
            almMasks(1) = MainActivity.SetBit(almMasks(1), 1)
        Else
            almMasks(1) = MainActivity.ClearBit(almMasks(1), 1)
        End If
        If Pump2Alarms.GetItemChecked(3) = True Then
            almMasks(1) = MainActivity.SetBit(almMasks(1), 0)
        Else
            almMasks(1) = MainActivity.ClearBit(almMasks(1), 0)
        End If

        ' Pump 3 uses the same mapping, but it also records that an input was chosen, which
        ' decides the mode handling after sending.
        If Pump3Alarms.GetItemChecked(0) = True Then
            almMasks(2) = MainActivity.SetBit(almMasks(2), 2)
            try_no_float = True
        Else
            almMasks(2) = MainActivity.ClearBit(almMasks(2), 2)
        End If
        If Pump3Alarms.GetItemChecked(1) = True Then
            almMasks(2) = MainActivity.SetBit(almMasks(2), 3)
            try_no_float = True
        Else
            almMasks(2) = MainActivity.ClearBit(almMasks(2), 3)
        End If
        If Pump3Alarms.GetItemChecked(2) = True Then
            almMasks(2) = MainActivity.SetBit(almMasks(2), 1)
            try_no_float = True
        Else
            almMasks(2) = MainActivity.ClearBit(almMasks(2), 1)
        End If
        If Pump3Alarms.GetItemChecked(3) = True Then
            almMasks(2) = MainActivity.SetBit(almMasks(2), 0)
            try_no_float = True
        Else
            almMasks(2) = MainActivity.ClearBit(almMasks(2), 0)
        End If
        ' if any pump 3 input is selected, ask whether to continue without floats mode.
        If try_no_float = True Then
            If MessageBox.Show("Selecting any inputs on pump 3 will not allow 'Floats' mode to be used. Continue without 'Floats' mode?", "Confirm No Floats Mode", MessageBoxButtons.YesNo, MessageBoxIcon.Question).Equals(Windows.Forms.DialogResult.No) Then
                    ' Answering No only clears the flag. The masks, pump 3 bits included, are
                    ' still sent below, and the mode box is re-enabled.
                    try_no_float = False
                End If
            End If

            ' After "n", each mask is zero-padded to three digits and the command ends with a
            ' carriage return. For example, masks 5, 0 and 12 give "n005000012" followed by CR.
            Dim raw_cmd As Object = "n" & almMasks(0).ToString.PadLeft(3, "0") & almMasks(1).ToString.PadLeft(3, "0") & almMasks(2).ToString.PadLeft(3, "0") & vbCr
        MainActivity.write2Controller_noResponse(raw_cmd)
        ' Confirming forces the mode list to index 1 and locks it. It then pushes that mode
        ' through ModeSend directly, with DBNull.Value passed as the sender.
        If try_no_float = True Then
            MainActivity.ModeBox.SelectedIndex = 1
            MainActivity.ModeBox.Enabled = False
            MainActivity.ModeSend(DBNull.Value, EventArgs.Empty)
        Else
            MainActivity.ModeBox.Enabled = True
        End If
        ' Disposing closes the dialog after the command has been written.
        Dispose()
    End Sub

End Class
