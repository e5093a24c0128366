Imports System.ComponentModel
Imports System.IO

Public Class BootLoader

    Public firmwareFile As String = "calrera_430.hex"
    Public mySize10Font As Font = New System.Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Regular)
    Public myRedBrush As Brush = New SolidBrush(Color.Red)
    Public myBlackBrush As Brush = New SolidBrush(Color.Black)

    Private Sub BootLoader_load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myDesktopPath As String = My.Computer.FileSystem.SpecialDirectories.Desktop

        With openHexFileDialog
            .RestoreDirectory = True
            .ValidateNames = True
            .Title = "Select Firmware File obtained from SymeLor Corp."
            .Multiselect = True
            .DefaultExt = "hex"
            .Filter = "Hex files (*.hex)|*.hex"
        End With

    End Sub

    Private Sub blCancelClick(sender As Object, e As EventArgs) Handles blCancelButton.Click
        Close()
    End Sub

    Private Sub blBrowseClick(sender As Object, e As EventArgs) Handles BrowseButton.Click

        openHexFileDialog.ShowDialog()
        ' If the dialog is cancelled, FileName keeps its previous value. With Multiselect on, only
        ' the first pick is used.
        hexFileTextBox.Text = openHexFileDialog.FileName.ToString

    End Sub

    ' it uses a runWorker.
    Private Sub bw_sendFirmware(sender As Object, e As System.ComponentModel.DoWorkEventArgs)


        Dim rawFile As Object = File.ReadAllLines(firmwareFile)  ' this is an array of strings
        Dim totlen As Object = rawFile.Length
        Dim cnt As Integer = 0
        Dim prog As Integer = 0
        Dim line As String()

        MainActivity.GetCommPorts()

        If MainActivity.currentComPort.IsOpen = False Then
            MainActivity.currentComPort.Open()
        End If


        ' send the records of the HEX file to the 430 processor:
        For Each rawLine As String In rawFile  ' split(line by line
            ' ReadAllLines already strips line endings, so only a stray CR inside a line is cut
            ' here, and each record is sent ending in exactly one CR.
            line = rawLine.Split(Chr(13))
            ' we still have integrity - will not overlap with REC and INFILE Buffers...
            MainActivity.currentComPort.DiscardInBuffer()
            MainActivity.currentComPort.DiscardOutBuffer()

            Try
                MainActivity.currentComPort.Write(line(0) & Chr(13))  ' write the HEX record to the COM port.
            Catch ex As Exception
                ' something went wrong: the port is closed, and the error ends the worker and
                ' reaches bw_RunWorkerCompleted as e.Error.
                MainActivity.currentComPort.Close()
                Throw
            End Try

            ' update progress bar.
            prog = (cnt / totlen) * 100
            ' The percent is taken before cnt is incremented, so four records report 0, 25, 50 and
            ' 75, and 100 is never reported. An empty file skips the loop, so nothing is divided.
            TransmitWorker.ReportProgress(prog)
            Trace.TraceInformation("tx: " & line(0) & " progress: " & prog.ToString)

            cnt += 1
        Next

        MainActivity.currentComPort.Close()


   End Sub

    ' a progress method
    Private Sub bw_ProgressChanged(sender As Object, e As ProgressChangedEventArgs)
        Dim fwGraphics As Graphics = fwTxComplete.CreateGraphics
        fwTxComplete.Value = e.ProgressPercentage
        ' Text drawn through CreateGraphics is not kept, so the next repaint of the bar erases it.
        fwGraphics.DrawString(e.ProgressPercentage.ToString() & " %", mySize10Font, myBlackBrush, 160, 2)
        fwGraphics.Dispose()

    End Sub

    ' a completion method
    ' fires when DO Work is complete.
    Private Sub bw_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)

        Dim fwGraphics As Graphics = fwTxComplete.CreateGraphics
        If (e.Error IsNot Nothing) Then

            fwGraphics.DrawString("Error: " & e.Error.Message, mySize10Font, myBlackBrush, 160, 2)

        Else
            fwTxComplete.Text = "Done!"
            fwTxComplete.Visible = False
            ' After a successful transfer the form is disposed. After an error it stays open and
            ' shows the message.
            Dispose()
        End If
    End Sub


    ' target for the SEND branch of command block.
    Private Sub SendFirmware() Handles blSendButton.Click

        ' get file path & name
        firmwareFile = hexFileTextBox.Text
        If firmwareFile.Length = 0 Then
            ' display message
            MessageBox.Show("Please enter the filename you obtained from SymeLor Corporation", "File Needed", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else
            ' check for the existence of this file...
            If File.Exists(firmwareFile) Then


                fwTxComplete.Visible = True
                ' This must be set before RunWorkerAsync, or ReportProgress throws.
                TransmitWorker.WorkerReportsProgress = True
                TransmitWorker.WorkerSupportsCancellation = False
                ' specifies which procedure to execute when DoWork is raised.
                RemoveHandler TransmitWorker.DoWork, AddressOf bw_sendFirmware
                AddHandler TransmitWorker.DoWork, AddressOf bw_sendFirmware
                ' add handlers for events that executes when certain functions complete.
                ' progress change function:
                RemoveHandler TransmitWorker.ProgressChanged, AddressOf bw_ProgressChanged
                AddHandler TransmitWorker.ProgressChanged, AddressOf bw_ProgressChanged
                ' completion of entire process
                RemoveHandler TransmitWorker.RunWorkerCompleted, AddressOf bw_RunWorkerCompleted
                AddHandler TransmitWorker.RunWorkerCompleted, AddressOf bw_RunWorkerCompleted

                If Not TransmitWorker.IsBusy Then
                    TransmitWorker.RunWorkerAsync()  ' starts background task
                End If

                USB_WARN.Visible = True

            Else
                  ' file does not exist
                MessageBox.Show("I cannot find that file. Please select another one.", "Wrong File", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        End If


    End Sub
End Class
