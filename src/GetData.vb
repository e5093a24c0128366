' Reads settings and status from a controller over MainActivity.currentComPort and writes them
' into MainActivity's controls and into this class's shared fields. Each getter or sender passes a
' short "$" command to writeComm. writeComm appends a checksum and waits its turn for the port
' under writeLock. It reads one reply line and has getChkSm verify and strip the checksum,
' returning "" when anything fails. Callers then check the payload's length and slice fixed-width
' fields by offset, falling back to "No Data" or leaving controls as they were. Later getters
' depend on earlier ones: the specialController value from getFirmwareVersion picks the "E1218"
' layouts, and the numOfPumps value from getControllerMode limits how many pumps are decoded.
' Option Compare Text makes = and <> between strings in this file ignore case.
Option Compare Text

Imports System.Text
Imports System.IO.Ports
Imports System.Threading

''' <summary>
''' Every member is Shared, so the program holds one set of controller values; only the reply
''' scratch behind strResponse is kept per thread.
''' </summary>
Public Class GetData
    
    ' put the thread to sleep to handle delays 
    Private Declare Sub Sleep Lib "kernel32" Alias "Sleep" _
    (ByVal dwMilliseconds As Integer)
    ''' <summary>
    ''' True while an exchange owns the serial port. writeComm sets it only inside writeLock and
    ''' clears it before each of its returns, so other callers wait in writeComm's loop until it
    ''' drops.
    ''' </summary>
    Public Shared writing As Boolean
    ''' <summary>
    ''' Guards only the test-and-set of writing; the exchange itself runs outside the lock.
    ''' </summary>
    Private Shared ReadOnly writeLock As New Object()
    ''' <summary>
    ''' Scratch for replies, one for each thread, so that the polling thread's replies never take
    ''' the place of a dialog's before it reads them. Each getter overwrites index 0 with its own
    ''' reply, so its contents belong to the thread's last exchange only.
    ''' </summary>
    <ThreadStatic> Private Shared responses As String()
    ''' <summary>
    ''' A ThreadStatic field's initializer would run on one thread only, so the array is made on
    ''' first use in each thread instead.
    ''' </summary>
    Public Shared ReadOnly Property strResponse As String()
        Get
            ' ReDim with 250 makes 251 slots, indices 0 to 250.
            If responses Is Nothing Then ReDim responses(250)
            Return responses
        End Get
    End Property
    ''' <summary>
    ''' Filled by getTimeDate and getLevel from live replies, or with "No Data" when a reply is
    ''' short; in simulation mode getTimeDate writes the form boxes and leaves these alone.
    ''' </summary>
    Public Shared controllerDate, controllerTime, controllerLevel As String
    Public Shared alarmRelayStatus As Boolean
    ''' <summary>
    ''' Two-character fields of the last "$b" reply, kept as text with their leading zeros.
    ''' </summary>
    Public Shared hours As String = ""
    Public Shared minutes As String = ""
    Public Shared seconds As String = ""
    Public Shared month As String = ""
    Public Shared dom As String = ""
    Public Shared year As String = ""

    ''' <summary>
    ''' Three slots each, with index 0 for pump 1. pumpRunTime holds "h:mm:ss" text, and pumpHOA is
    ''' 0 for off, 1 for auto and 2 for hand, as getPumpRunTimes and sendHOA decode it.
    ''' </summary>
    Public Shared pumpRunTime(2) As String
    Public Shared pumpStatus(2) As Boolean
    Public Shared pumpHOA(2) As Integer

    Public Shared initialLoadComplete As Boolean = False
    ''' <summary>
    ''' Appends the checksum: the sum of the ASCII codes mod 256, written in uppercase hex. Example:
    ''' "$a" is 36 + 97 = 133, which is 85 in hex, so "$a85" is returned. Encoding.ASCII counts any
    ''' non-ASCII character as "?" (63).
    ''' </summary>
    Private Shared Function genChkSm(ByVal data As String)
        Dim characters As Byte() = Encoding.ASCII.GetBytes(data)
        Dim sum As Integer = 0
        For x As Integer = 0 To characters.Length - 1
            sum += characters(x)
        Next
        sum = sum Mod 256
        data += sum.ToString("X")
        Return data
    End Function
    ''' <summary>
    ''' Checks a reply whose last two characters are the hex checksum of all the characters before
    ''' them. On a match, data is cut to the payload and True is returned. Otherwise data becomes ""
    ''' and False is returned, so writeComm's callers see either a verified payload or an empty
    ''' string. Example: "$a85" sums to 133 and reads 85 hex = 133, leaving "$a". ChkSumError shows
    ''' the result of the latest check, whichever thread made it.
    ''' </summary>
    Public Shared Function getChkSm(ByRef data As String)
        ' Break apart checksum and make two strings - data string and checksum string
        Dim checksum As Integer
        Dim checksumStr As String
        ' index is the last character: the checksum sits at index - 1 and index, and the payload
        ' at 0 to index - 2.
        Dim index As Integer = data.Length - 1
        Try
            ' Fewer than two characters, the empty reply included, make this throw, and the reply
            ' counts as failed.
            checksumStr = data.Substring(index - 1, 2)
        Catch ex As ArgumentOutOfRangeException
            data = ""
            Return False
        End Try
        ' A reply with "Error" anywhere in it is rejected before its checksum is read.
        ' String.Contains compares ordinally, so Option Compare Text does not make this test
        ' ignore case.
        If data.Contains("Error") Then
            data = ""
            MainActivity.ChkSumError.Text = "CheckSum Error"
            Return False
        End If
        Try
            ' The hex digits may be upper or lower case. If they are not hex, the error is traced
            ' and checksum stays 0, so the reply then passes only if its payload sums to a
            ' multiple of 256.
            checksum = Convert.ToUInt16(checksumStr, 16)
        Catch ex As FormatException
            Trace.TraceError("Is the controller in bootload mode? " + ex.Message.ToString())
        End Try
        ' Get new checksum with data string
        Dim characters As Byte() = Encoding.ASCII.GetBytes(data)
        Dim sum As Integer = 0
        For x As Integer = 0 To index - 2
            sum += characters(x)
        Next
        sum = sum Mod 256
        If checksum = sum Then
            ' Substring(0, index - 1) keeps Length - 2 characters, dropping only the checksum.
            data = data.Substring(0, index - 1)
            MainActivity.ChkSumError.Text = ""
            Return True
        Else
            data = ""
            MainActivity.ChkSumError.Text = "CheckSum Error"
            Return False
        End If
    End Function
    ''' <summary>
    ''' Runs one exchange. It opens the port if needed, empties both buffers and sends str with its
    ''' checksum and a carriage return. It then reads one line and returns it without the CR and the
    ''' checksum. A port that cannot be opened or emptied, a read timeout, a read error and a bad
    ''' checksum each give "", so callers only need to test the length.
    ''' </summary>
    Public Shared Function writeComm(ByVal str As String)
        ' The wait and the set are one step, so two threads cannot both take the port. The wait
        ' sleeps between its looks, so it leaves the processor to the exchange it waits for.
        SyncLock writeLock
            Do While writing
                Thread.Sleep(1)
            Loop
            writing = True
        End SyncLock
        Dim k As Integer = 0
        Dim response As String = ""
        ' A denied open is not rethrown: the port stays closed, the block below is skipped, and ""
        ' is returned.
        If (MainActivity.currentComPort.IsOpen = False) Then
            Try
                MainActivity.currentComPort.Open()
            Catch ex As UnauthorizedAccessException
                k = k + 1
            Catch ex As IO.IOException
                writing = False
                Return ""
            End Try
        End If
        If (MainActivity.currentComPort.IsOpen = True) Then
            Try
                ' Emptying both buffers first stops leftover bytes from an earlier exchange being
                ' read as this reply.
                MainActivity.currentComPort.DiscardOutBuffer()
                MainActivity.currentComPort.DiscardInBuffer()
            Catch ex As InvalidOperationException
                writing = False
                Return ""
            End Try
            ' genChkSm adds the checksum before the carriage return that ends the command.
            str = genChkSm(str)
            Try
                MainActivity.currentComPort.Write(str + vbCr)
                If MainActivity.commDelay Then
                    ' With commDelay set, the reply is read only after a 15 second pause. It is
                    ' cleared before the port is free again, so no exchange waiting for the port
                    ' gets the pause too.
                    Sleep(15000)
                    MainActivity.commDelay = False
                End If
            Catch ex As IO.IOException
                response = ""
                writing = False
                k = k + 1
            End Try

            Try
                ' ReadLine waits for the port's NewLine and throws TimeoutException once
                ' ReadTimeout passes. Removing the CR leaves just the payload and its checksum.
                response = MainActivity.currentComPort.ReadLine().Replace(vbCr, "")
                ' response goes in ByRef, so this leaves it as the bare payload, or as "" when the
                ' check fails. The Boolean result is not needed.
                getChkSm(response)
            Catch ex As TimeoutException
                response = ""
                writing = False
                k = k + 1
            Catch ex As IO.IOException
                response = ""
                ' Checking the empty string also sets the checksum-error label for this failed
                ' read.
                getChkSm(response)
                writing = False
                k = k + 1
            End Try

        End If

        writing = False
        Return response
    End Function
    Private Shared Sub writeComm(ByVal str As String, ByVal rcvLines As Integer)
        Dim i As Integer = 0
        ' When the flag shows an exchange running, this form does not wait: it empties and closes
        ' the port and then takes the flag itself.
        While writing
            MainActivity.currentComPort.DiscardOutBuffer()
            MainActivity.currentComPort.DiscardInBuffer()
            MainActivity.currentComPort.Close()
            writing = False
        End While
        writing = True
        If (MainActivity.currentComPort.IsOpen = False) Then
            MainActivity.currentComPort.Open()
        End If
        MainActivity.currentComPort.DiscardOutBuffer()
        MainActivity.currentComPort.DiscardInBuffer()
        MainActivity.currentComPort.Write(str + vbCr)
        Try
            While (i < rcvLines)
                strResponse(i) = MainActivity.currentComPort.ReadLine().Replace(vbCr, "")
                i = i + 1
            End While
        Catch ex As TimeoutException
            strResponse(i) = ""
        End Try
        MainActivity.currentComPort.Close()
        getChkSm(strResponse(0))
        writing = False

    End Sub
    ''' <summary>
    ''' Reads the build date, the build time and any special code from the "$a" reply and shows them
    ''' in FirmwareLabelStat. It returns True only when no usable reply came, and False in
    ''' simulation mode and on success. It also sets specialController, and the E1218 branches of
    ''' getLevel, getInputRange, getSetPoints and getCycleLimits follow the value left here.
    ''' </summary>
    Public Shared Function getFirmwareVersion()
        ' Defaults: a 9-character date field followed by an 8-character time, so the date is
        ' offsets 0 to 8, the time 9 to 16, and 17 characters in all.
        Dim dateLen = 17
        Dim monthEnd = 9
        If (MainActivity.simulationMode) Then
            MainActivity.FirmwareLabelStat.Text = "     SYSTEM-VERSION NUMBER: N/A (Simulation Only) "
            Return False
        Else
            strResponse(0) = writeComm("$a")
            Try
                ' A "-" at offset 1 marks a date field one character shorter, so every later
                ' offset moves down by one and the minimum length becomes 16.
                If strResponse(0).Substring(1, 1).Equals("-") Then
                    dateLen = 16
                    monthEnd = 8
                End If
            Catch ex As ArgumentOutOfRangeException
                Trace.TraceError("Response from controller was not long enough?" + ex.Message.ToString())
            End Try
        End If
        ' Only a live reply reaches this check; simulation mode has returned above.
        If (strResponse(0).Length >= dateLen) Then
            Try
                ' With monthEnd 9, the year is offsets 7 and 8 of the date field and the month is
                ' offsets 3 to 5. With monthEnd 8, they are offsets 6 and 7 and offsets 2 to 4.
                Dim ctrBuildDate = strResponse(0).Substring(0, monthEnd)
                MainActivity.ctrVersionYear = ctrBuildDate.SubString(monthEnd - 2)
                MainActivity.ctrVersionMonth = ctrBuildDate.SubString(monthEnd - 6, 3)
                Dim ctrBuildTime = strResponse(0).Substring(monthEnd, 8)
                ' The special code follows the date, the time and one separator.
                If strResponse(0).Length >= dateLen + 6 Then
                    MainActivity.specialController = strResponse(0).Substring(dateLen + 1, 5)
                Else
                    MainActivity.specialController = ""
                End If
                MainActivity.FirmwareLabelStat.Text = "SYSTEM-VERSION NUMBER (Build Date):" + ctrBuildDate + " (Build Time):" + ctrBuildTime



                ' The "E1218" code enables extra options here and in the level, range, set point
                ' and cycle limit getters. A reply too short to hold the code names no special
                ' firmware and clears it.
                If MainActivity.specialController.Equals ("E1218") Then
                    MainActivity.WaterBlendingOptBox.Visible = True
                Else
                    MainActivity.WaterBlendingOptBox.Visible = False
                End If

            Catch ex As ArgumentOutOfRangeException
                MainActivity.FirmwareLabelStat.Text = "SYSTEM-VERSION NUMBER: NO DATA"
                Return True
            End Try
        Else
            MainActivity.FirmwareLabelStat.Text = "SYSTEM-VERSION NUMBER: NO DATA"
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' In simulation mode, writes the PC's date and time straight into the form boxes. Otherwise,
    ''' parses the "$b" reply into the shared hours to year fields and into controllerDate and
    ''' controllerTime, and leaves showing them to the caller.
    ''' </summary>
    Public Shared Sub getTimeDate()
        Dim rtcDate, rtcTime As String
        If (MainActivity.simulationMode) Then
            ' Month and day are not zero padded and the year keeps two digits, giving M/D/YY.
            rtcDate = (DateTime.Now.Month.ToString() + "/" + DateTime.Now.Day.ToString() + "/" + (DateTime.Now.Year Mod 100).ToString())
            rtcTime = TimeString

            MainActivity.boxContDate.Text = rtcDate
            MainActivity.boxContTime.Text = rtcTime
        Else
            strResponse(0) = writeComm("$b")
            ' The reply holds six two-digit fields in the order hour, minute, second, day, month,
            ' year, read as HHMMSSDDMMYY; controllerDate puts the month first, as MM/DD/YY.
            If (strResponse(0).Length >= 12) Then
                '' hour min sec day month yr
                Try
                    hours = strResponse(0).Substring(0, 2)
                    minutes = strResponse(0).Substring(2, 2)
                    seconds = strResponse(0).Substring(4, 2)
                    Trace.TraceInformation("seconds: " + seconds.ToString())
                    dom = strResponse(0).Substring(6, 2)
                    month = strResponse(0).Substring(8, 2)
                    year = strResponse(0).Substring(10, 2)
                    controllerDate = month + "/" + dom + "/" + year
                    controllerTime = hours + ":" + minutes + ":" + seconds
                Catch ex As ArgumentOutOfRangeException
                    controllerDate = "No Data"
                    controllerTime = "No Data"
                End Try
            Else
                controllerDate = ("No Data")
                controllerTime = ("No Data")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reads from "$c" whether the controller's password is on and what it is: three characters of
    ''' enable flag, then four of password. A reply shorter than 7 characters returns with nothing
    ''' changed.
    ''' </summary>
    Public Shared Sub getControllerPassword()
        If (MainActivity.simulationMode) Then
            ControllerPassword.EnableStuff()
        Else
            strResponse(0) = writeComm("$c")
            Try
                ControllerPassword.controllerPassEnable = strResponse(0).Substring(0, 3)
                ControllerPassword.controllerPassword = strResponse(0).Substring(3, 4)
            Catch ex As ArgumentOutOfRangeException
                Return
            End Try
            ' "000" counts as disabled: access is granted at once through MainActivity.contAuth.
            ' Any other flag opens the ControllerPassword dialog.
            If ControllerPassword.controllerPassEnable = "000" Then
                ControllerPassword.EnableStuff()
                ChangeControllerPassword.pwDisabledBtn.Checked = True
                MainActivity.contAuth = True
            Else
                ChangeControllerPassword.pwEnabledBtn.Checked = True
                ControllerPassword.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the mode settings from "$d" into MainActivity: the pump count, up/down, mode, lead
    ''' pump, on and off delays and, when the reply runs past 15 characters, the alarm float
    ''' options. It also sets MainActivity.numOfPumps, which limits how many pumps getPumpRunTimes
    ''' and sendHOA decode.
    ''' </summary>
    Public Shared Sub getControllerMode()
        Dim numPumps As Integer = 0
        Dim upStatus As String = ""
        Dim levelAlm As String = ""
        Dim levelAlmEn As String = ""
        Dim pumpLead As String = "" ' pump lead setpoint
        Dim pumpDelayEntry As String = ""
        Dim pumpOffDelayEntry As String = ""
        Dim almFloatSelection As Integer = 0
        Dim alrmInputAction As Integer = 0
        Dim alrmInputAct2 As Integer = 0
        strResponse(0) = writeComm("$d")
        ' Layout: offset 0 is the pump count, 1 is up/down, 2 is the level alarm, 3 is its enable,
        ' 4 to 6 is the lead, 7 to 10 is the on delay and 11 to 14 is the off delay.
        If (strResponse(0).Length >= 14) Then
            Dim leadValue As Double
            Try
                numPumps = Val(strResponse(0).Substring(0, 1))
                upStatus = strResponse(0).Substring(1, 1)
                levelAlm = strResponse(0).Substring(2, 1)
                levelAlmEn = strResponse(0).Substring(3, 1)
                pumpLead = strResponse(0).Substring(4, 3)
                ' Example: "0005" trims to "5" and is padded back to "005" below; "0000" trims to
                ' "" and shows as "000".
                pumpDelayEntry = strResponse(0).Substring(7, 4).TrimStart("0")
                pumpOffDelayEntry = strResponse(0).Substring(11, 4).TrimStart("0")
                ' Offsets 15 to 17, when present, hold the alarm float choice and two action
                ' flags; alarmFloatsEnabled records for the code below whether they came.
                If strResponse(0).Length > 15 Then
                    MainActivity.AlarmFloatSelection.Enabled = True
                    MainActivity.ActivatePumpsSelection.Enabled = True
                    almFloatSelection = Val(strResponse(0).Substring(15, 1))
                    alrmInputAction = Val(strResponse(0).Substring(16, 1))
                    alrmInputAct2 = Val(strResponse(0).Substring(17, 1))

                    MainActivity.alarmFloatsEnabled = True
                Else
                    MainActivity.AlarmFloatSelection.Enabled = False
                    MainActivity.ActivatePumpsSelection.Enabled = False
                    MainActivity.alarmFloatsEnabled = False

                End If
            Catch ex As Exception
                ' Any exception while slicing, such as a reply shorter than the 15 characters at
                ' which the off delay ends, lands here and returns before the selections below are
                ' changed.
                MainActivity.ConnectedFlag = False
                Return
            End Try

            ' A non-digit pump count reads as 0, which sets SelectedIndex to -1 and leaves the box
            ' with no selection.
            MainActivity.numPumpsBox.SelectedIndex = numPumps - 1
            MainActivity.numOfPumps = numPumps
            MainActivity.pumpUpDownBox.SelectedIndex = Val(upStatus)  ' get controller
            ' A level alarm of 0 gives mode 0. Otherwise the enable picks the mode: 0 gives mode 1
            ' and anything else gives mode 2.
            If Val(levelAlm) = 0 Then
                MainActivity.ModeBox.SelectedIndex = 0
            Else
                If Val(levelAlmEn) = 0 Then
                    MainActivity.ModeBox.SelectedIndex = 1
                Else
                    MainActivity.ModeBox.SelectedIndex = 2
                End If
            End If
            leadValue = Val(pumpLead)
            ' Leads above 3 share the last entry. Example: "002" is 2 and selects index 1, while
            ' "000" gives -1, meaning no selection.
            If leadValue > 3 Then
                MainActivity.pumpLeadCombo.SelectedIndex = 3
            Else
                MainActivity.pumpLeadCombo.SelectedIndex = (leadValue - 1)
            End If
            If MainActivity.alarmFloatsEnabled = True Then
                MainActivity.AlarmFloatSelection.SelectedIndex = almFloatSelection
                ' Flags 0 and 0 select index 0, flags 1 and 0 select index 1, and every other pair
                ' selects index 2.
                If alrmInputAction = 0 And alrmInputAct2 = 0 Then
                    MainActivity.ActivatePumpsSelection.SelectedIndex = 0
                ElseIf alrmInputAction = 1 And alrmInputAct2 = 0 Then
                    MainActivity.ActivatePumpsSelection.SelectedIndex = 1
                Else
                    MainActivity.ActivatePumpsSelection.SelectedIndex = 2
                End If
            End If
            ' The form shows at least three digits, padding what the zero trim above removed.
            MainActivity.pumpDelayTime.Text = pumpDelayEntry.PadLeft(3, "0")
            MainActivity.pumpOffDelayTime.Text = pumpOffDelayEntry.PadLeft(3, "0")
            MainActivity.arrangeSetPoints()
            MainActivity.lblInputMode.ForeColor = Color.Black
            MainActivity.btnSendMode.BackColor = MainActivity.BackColor
            MainActivity.btnSendMode.Enabled = False
            MainActivity.cfHOAOff.ForeColor = Color.Black
            MainActivity.cfHOAOn.ForeColor = Color.Black
            MainActivity.autoResetOff.ForeColor = Color.Black
            MainActivity.autoResetOn.ForeColor = Color.Black
            MainActivity.floatCorrectOff.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Reads the level and its unit from "$e": the first character is the unit code and the rest is
    ''' the value. It sets the unit selection and prevUnitsIndex, and leaves the formatted text in
    ''' controllerLevel, or "No Data" when the reply is short or the code has no format here.
    ''' </summary>
    Public Shared Sub getLevel()
        Dim units As Integer

        Dim levelText As String = "No Data"
        strResponse(0) = writeComm("$e")
        ' The check needs at least five characters.
        Dim lastIndex As Integer = strResponse(0).Length - 1
        If (lastIndex >= 4) Then ' have we a valid response?
            ' Pass selection for units to Models
            units = Val(strResponse(0).Substring(0, 1)) 'get measurement unit type
            If MainActivity.specialController.Equals ("E1218") Then
                ' E1218 controllers get six units, with feet+inches added at index 5, and the list
                ' is rebuilt on every read. Other controllers keep the form's list and accept only
                ' codes 0 to 3.
                MainActivity.unitsBox.Items.Clear()
                MainActivity.unitsBox.Items.AddRange(New Object() {"Feet      (FT)", "Inches  (IN)", "Meters (M)", "PSI        (PI)", "Kilometers (KM)", "Feet+Inches "})
                If units < 6 Then
                    MainActivity.unitsBox.SelectedIndex = units    'set units
                End If
            Else
                If units < 4 Then
                    MainActivity.unitsBox.SelectedIndex = units    'set units
                End If
            End If
            ' Stored even when the code was out of range for the box.
            MainActivity.prevUnitsIndex = units


            ' Codes 0 to 4 get their unit suffix. Code 5 is formatted below only for E1218, and
            ' any other code keeps "No Data".
            If (units < 5) Then
                ' Substring(1, lastIndex) is everything after the unit code. Example: "00012"
                ' gives unit 0 and "0012", which is trimmed to "12", padded to "012" and shown as
                ' "012 FT".
                levelText = strResponse(0).Substring(1, lastIndex).TrimStart("0").PadLeft(3, "0")
                Select Case (units)
                    Case 0
                        levelText = levelText + " FT"
                    Case 1
                        levelText = levelText + " IN"
                    Case 2
                        levelText = levelText + " M"
                    Case 3
                        levelText = levelText + " PI"
                    Case 4
                        levelText = levelText + " KM"
                End Select
            End If
            If ((units = 5) And (MainActivity.specialController.Equals ("E1218"))) Then
                ' Feet+inches: the value times ten is taken as inches and split with integer
                ' division. Example: 19 gives 190, 190 \ 12 = 15, remainder 10, shown as 15'10".
                Dim tempHolder As Integer = (Val(strResponse(0).Substring(1, lastIndex)) * 10)
                Dim tempFeet As Integer = tempHolder \ 12
                Dim tempInches As Integer = tempHolder Mod 12
                levelText = (tempFeet).ToString() + "'"
                levelText = levelText + tempInches.ToString().PadLeft(2, "0") + Chr(34)
            End If
        End If

        ' Set whatever the reply was, and the units button is disabled even on "No Data".
        controllerLevel = (levelText)
        MainActivity.lblMeasureUnits.ForeColor = Color.Black
        MainActivity.unitsSendBtn.BackColor = MainActivity.BackColor
        MainActivity.unitsSendBtn.Enabled = False
    End Sub

    ''' <summary>
    ''' Decodes "$f" as one 16-character block per pump, at offsets 0, 16 and 32, with the alarm
    ''' relay digit as the last character. Each block holds running, auto, hand and error flags, six
    ''' digits of hours, one skipped character, one digit of tenths of an hour and four digits of
    ''' tenths of a second. Only as many blocks as numOfPumps are read; the other pumps show off and
    ''' count as zero run time.
    ''' </summary>
    Public Shared Sub getPumpRunTimes()
        Dim pumpRuntimeHrs() As String = New String() {"No Data", "No Data", "No Data"}
        Dim pumpRuntimeTenthHours() As String = New String() {"No Data", "No Data", "No Data"}
        Dim pumpRuntimeTenthSecs() As String = New String() {"No Data", "No Data", "No Data"}
        strResponse(0) = writeComm("$f")
        If (strResponse(0).Length >= 16 And MainActivity.numOfPumps >= 1) Then
            Dim autoOnOff As Integer
            Dim handOnOff As Integer
            Try
                ' The running flag drives pumpStatus and the LED.
                If (CInt(strResponse(0).Substring(0, 1)) = 1) Then ' find out current status and act accordingly
                    pumpStatus(0) = True
                    MainActivity.p1LED.Image = My.Resources.led_grn
                Else
                    pumpStatus(0) = False
                    MainActivity.p1LED.Image = My.Resources.led_off
                End If
                ''                 adjust form LEDs and other
                ' radio buttons accordingly 
                '  Decode HOA (man on auto off)
                autoOnOff = CInt(strResponse(0).Substring(1, 1))    ' first digit is auto
                handOnOff = CInt(strResponse(0).Substring(2, 1))  ' second digit is hand
                ' Only auto 1 with hand 0 gives auto, and only hand 1 with auto 0 gives hand; both
                ' set or both clear count as off.
                If autoOnOff = 1 And handOnOff = 0 Then ' auto
                    pumpHOA(0) = 1
                    MainActivity.p1Auto.Checked = True
                ElseIf handOnOff = 1 And autoOnOff = 0 Then ''''''''''hand
                    pumpHOA(0) = 2
                    MainActivity.p1Hand.Checked = True
                Else ' off
                    pumpHOA(0) = 0
                    MainActivity.p1Off.Checked = True
                End If
                If CInt(strResponse(0).Substring(3, 1)) = 1 Then ''''' check for pump errors
                    MainActivity.p1ErrorLbl.Visible = True
                Else
                    MainActivity.p1ErrorLbl.Visible = False
                End If

                ' Hours are at 4 to 9, offset 10 is skipped, tenths of an hour are at 11, and
                ' tenths of a second are at 12 to 15.
                pumpRuntimeHrs(0) = strResponse(0).Substring(4, 6)
                pumpRuntimeTenthHours(0) = strResponse(0).Substring(11, 1)
                pumpRuntimeTenthSecs(0) = strResponse(0).Substring(12, 4)
            Catch ex As ArgumentOutOfRangeException

                Return
            End Try
        Else
            MainActivity.p1LED.Image = My.Resources.led_off
            MainActivity.p1Off.Checked = True
            ' Integer 0 is stored as the text "0", which the sums below read as zero.
            pumpRuntimeHrs(0) = 0
            pumpRuntimeTenthHours(0) = 0
            pumpRuntimeTenthSecs(0) = 0
        End If
        ' Same layout shifted by 16, and by 32 for the third pump below.
        If (strResponse(0).Length >= 32 And MainActivity.numOfPumps >= 2) Then
            Dim autoOnOff As Integer
            Dim handOnOff As Integer
            Try
                If (CInt(strResponse(0).Substring(16, 1)) = 1) Then ' find out current status and act accordingly
                    pumpStatus(1) = True
                    MainActivity.p2LED.Image = My.Resources.led_grn
                Else
                    pumpStatus(1) = False
                    MainActivity.p2LED.Image = My.Resources.led_off
                End If
                ''                 adjust form LEDs and other
                ' radio buttons accordingly 
                '  Decode HOA (man on auto off)
                autoOnOff = CInt(strResponse(0).Substring(17, 1))    ' first digit is auto
                handOnOff = CInt(strResponse(0).Substring(18, 1))  ' second digit is hand
                If autoOnOff = 1 And handOnOff = 0 Then ' auto
                    pumpHOA(1) = 1
                    MainActivity.p2Auto.Checked = True
                ElseIf handOnOff = 1 And autoOnOff = 0 Then ''''''''''hand
                    pumpHOA(1) = 2
                    MainActivity.p2Hand.Checked = True
                Else ' off
                    pumpHOA(1) = 0
                    MainActivity.p2Off.Checked = True
                End If

                If CInt(strResponse(0).Substring(19, 1)) = 1 Then ''''' check for pump errors
                    MainActivity.p2ErrorLbl.Visible = True
                Else
                    MainActivity.p2ErrorLbl.Visible = False
                End If

                pumpRuntimeHrs(1) = strResponse(0).Substring(20, 6)
                pumpRuntimeTenthHours(1) = strResponse(0).Substring(27, 1)
                pumpRuntimeTenthSecs(1) = strResponse(0).Substring(28, 4)
            Catch ex As ArgumentOutOfRangeException
                Return
            End Try
        Else
            MainActivity.p2LED.Image = My.Resources.led_off
            MainActivity.p2Off.Checked = True
            pumpRuntimeHrs(1) = 0
            pumpRuntimeTenthHours(1) = 0
            pumpRuntimeTenthSecs(1) = 0
        End If
        If (strResponse(0).Length >= 48 And MainActivity.numOfPumps >= 3) Then
            Dim autoOnOff As Integer
            Dim handOnOff As Integer
            Try
                If (CInt(strResponse(0).Substring(32, 1)) = 1) Then ' find out current status and act accordingly
                    pumpStatus(2) = True
                    MainActivity.p3LED.Image = My.Resources.led_grn
                Else
                    pumpStatus(2) = False
                    MainActivity.p3LED.Image = My.Resources.led_off
                End If
                ''                 adjust form LEDs and other
                ' radio buttons accordingly 
                '  Decode HOA (man on auto off)
                autoOnOff = CInt(strResponse(0).Substring(33, 1))    ' first digit is auto
                handOnOff = CInt(strResponse(0).Substring(34, 1))  ' second digit is hand
                If autoOnOff = 1 And handOnOff = 0 Then ' auto
                    pumpHOA(2) = 1
                    MainActivity.p3Auto.Checked = True
                ElseIf handOnOff = 1 And autoOnOff = 0 Then ''''''''''hand
                    pumpHOA(2) = 2
                    MainActivity.p3Hand.Checked = True
                Else ' off
                    pumpHOA(2) = 0
                    MainActivity.p3Off.Checked = True
                End If

                If CInt(strResponse(0).Substring(35, 1)) = 1 Then ''''' check for pump errors
                    MainActivity.p3ErrorLbl.Visible = True
                Else
                    MainActivity.p3ErrorLbl.Visible = False
                End If

                pumpRuntimeHrs(2) = strResponse(0).Substring(36, 6)
                pumpRuntimeTenthHours(2) = strResponse(0).Substring(43, 1)
                pumpRuntimeTenthSecs(2) = strResponse(0).Substring(44, 4)
            Catch ex As ArgumentOutOfRangeException
                Return
            End Try
        Else
            MainActivity.p3LED.Image = My.Resources.led_off
            MainActivity.p3Off.Checked = True
            ' pumpRuntimeTenthHours(2) keeps "No Data" here; Val reads no digits from it and yields 0.
            pumpRuntimeHrs(2) = 0
            pumpRuntimeTenthSecs(2) = 0
        End If
        Dim lastIndex As Integer = strResponse(0).Length - 1

        ' Labels are updated only when the reply has two or more characters. The last character is
        ' the alarm relay digit, and any non-zero value lights the red LED.
        If (lastIndex > 0) Then
            ''''' update alarm relay indicator
            If Val(strResponse(0).Substring(lastIndex, 1)) <> 0 Then
                alarmRelayStatus = True
                MainActivity.almLED.Image = My.Resources.led_red
            Else
                alarmRelayStatus = False
                MainActivity.almLED.Image = My.Resources.led_off
            End If

            '' note strResponse should never be blank --- or MainActivity Dies
            Dim totalHours As Integer() = New Integer(2) {}
            Dim totalMinutes As Integer() = New Integer(2) {}
            Dim totalSeconds As Integer() = New Integer(2) {}

            totalHours(0) = (Val(pumpRuntimeHrs(0)))
            ' \ binds tighter than +. Example: hours "000012", tenths of an hour "3" and tenths of
            ' a second "1234" give hours 12 and minutes 3 * 6 + 1234 \ 600 = 18 + 2 = 20. Minutes
            ' of 60 or more carry into the hours.
            totalMinutes(0) = Val(pumpRuntimeTenthHours(0)) * 6 + Val(pumpRuntimeTenthSecs(0)) \ 600
            If totalMinutes(0) >= 60 Then

                totalHours(0) += totalMinutes(0) / 60
                totalMinutes(0) = (totalMinutes(0) Mod 60)

            End If
            totalHours(1) = (Val(pumpRuntimeHrs(1)))
            totalMinutes(1) = Val(pumpRuntimeTenthHours(1)) * 6 + Val(pumpRuntimeTenthSecs(1)) \ 600
            If totalMinutes(1) >= 60 Then

                totalHours(1) += totalMinutes(1) / 60
                totalMinutes(1) = (totalMinutes(1) Mod 60)

            End If
            totalHours(2) = (Val(pumpRuntimeHrs(2)))
            totalMinutes(2) = Val(pumpRuntimeTenthHours(2)) * 6 + Val(pumpRuntimeTenthSecs(2)) \ 600
            If totalMinutes(2) >= 60 Then

                totalHours(2) += totalMinutes(2) / 60
                totalMinutes(2) = (totalMinutes(2) Mod 60)

            End If

            ' Mod binds looser than \. Example: 1234 \ 10 = 123, and 123 Mod 60 = 3 seconds, so
            ' the earlier example shows "12:20:03".
            totalSeconds(0) = Val(pumpRuntimeTenthSecs(0)) \ 10 Mod 60
            totalSeconds(1) = Val(pumpRuntimeTenthSecs(1)) \ 10 Mod 60
            totalSeconds(2) = Val(pumpRuntimeTenthSecs(2)) \ 10 Mod 60

            ' Minutes and seconds are padded to two digits; hours are not.
            pumpRunTime(0) = totalHours(0).ToString + ":" + totalMinutes(0).ToString().PadLeft(2, "0") + ":" + totalSeconds(0).ToString().PadLeft(2, "0")
            MainActivity.p1RunTimeLbl.Text = (pumpRunTime(0))
            pumpRunTime(1) = totalHours(1).ToString + ":" + totalMinutes(1).ToString().PadLeft(2, "0") + ":" + totalSeconds(1).ToString().PadLeft(2, "0")
            MainActivity.p2RunTimeLbl.Text = (pumpRunTime(1))
            pumpRunTime(2) = totalHours(2).ToString + ":" + totalMinutes(2).ToString().PadLeft(2, "0") + ":" + totalSeconds(2).ToString().PadLeft(2, "0")
            MainActivity.p3RunTimeLbl.Text = (pumpRunTime(2))
        End If

    End Sub

    ''' <summary>
    ''' Reads two four-digit values from "$g" into aInZeroBox and aInRangeBox. The feet-and-inches
    ''' form applies when the controller is E1218 and unitsBox, as getLevel last set it, is at index
    ''' 5.
    ''' </summary>
    Public Shared Sub getInputRange()
        Dim inRngs() As String = New String() {"No Data", "No Data"}
        strResponse(0) = writeComm("$g")
        ' A short reply leaves both values as "No Data". Padding keeps that text, and the
        ' feet-and-inches form reads it as 0 and shows 0'00".
        If (strResponse(0).Length >= 8) Then
            inRngs(0) = strResponse(0).Substring(0, 4).TrimStart("0")
            inRngs(1) = strResponse(0).Substring(4, 4).TrimStart("0")
        End If

        If ((MainActivity.specialController.Equals ("E1218")) And (MainActivity.unitsBox.SelectedIndex = 5)) Then
            ' Same conversion as getLevel's unit 5. Example: "0019" trims to "19", which times ten
            ' is 190 and shows as 15'10".
            Dim tempHolder As Integer = (Val(inRngs(0)) * 10)
            Dim tempFeet As Integer = tempHolder \ 12
            Dim tempInches As Integer = tempHolder Mod 12
            MainActivity.aInZeroBox.Text = (tempFeet).ToString() + "'" + tempInches.ToString().PadLeft(2, "0") + Chr(34)
            tempHolder = (Val(inRngs(1)) * 10)
            tempFeet = tempHolder \ 12
            tempInches = tempHolder Mod 12
            MainActivity.aInRangeBox.Text = (tempFeet).ToString() + "'" + tempInches.ToString().PadLeft(2, "0") + Chr(34)

        Else
            MainActivity.aInZeroBox.Text = inRngs(0).PadLeft(3, "0")
            MainActivity.aInRangeBox.Text = inRngs(1).PadLeft(3, "0")

        End If
        ' Colours and the send button are reset whatever the reply was.
        MainActivity.aInRangeBox.ForeColor = Color.Black
        MainActivity.aInZeroBox.ForeColor = Color.Black
        MainActivity.sndInRngBtn.BackColor = MainActivity.BackColor
        MainActivity.sndInRngBtn.Enabled = False
    End Sub

    ''' <summary>
    ''' Reads the set points from "$h" into the level boxes, as four-digit fields: six for E1218 and
    ''' five for other controllers.
    ''' </summary>
    Public Shared Sub getSetPoints()
        Dim sp() As String = New String() {"No Data", "No Data", "No Data", "No Data", "No Data", "No Data"}
        Dim wasPolling As Boolean = False
        ' The update thread is stopped, and waited for, so its polling cannot use the port during
        ' this exchange. It is restarted below, whatever the reply, only if it was running.
        If My.Forms.m_MainActivity IsNot Nothing And MainActivity.updateThread IsNot Nothing Then
            Try
                If MainActivity.updateThread.IsAlive Then
                    MainActivity.updateThreadStop.Set()
                    MainActivity.updateThread.Join()
                    wasPolling = True
                End If
            Catch ex As NullReferenceException
                Return
            End Try
        End If

        strResponse(0) = writeComm("$h")

        If (strResponse(0).Length >= 1) Then
            ' A leading non-digit is dropped, so the first field starts at offset 0.
            If Not IsNumeric(strResponse(0).Substring(0, 1)) Then
                strResponse(0) = strResponse(0).Remove(0, 1)
            End If

            ' An E1218's six fields need 24 characters, the five of other controllers 20.
            If strResponse(0).Length >= If(MainActivity.specialController.Equals("E1218"), 24, 20) Then
                If (MainActivity.specialController.Equals ("E1218")) Then
                    sp(0) = strResponse(0).Substring(0, 4).TrimStart("0")
                    sp(1) = strResponse(0).Substring(4, 4).TrimStart("0")
                    sp(2) = strResponse(0).Substring(8, 4).TrimStart("0")
                    sp(3) = strResponse(0).Substring(12, 4).TrimStart("0")
                    sp(4) = strResponse(0).Substring(16, 4).TrimStart("0")
                    sp(5) = strResponse(0).Substring(20, 4).TrimStart("0")
                Else
                    sp(0) = strResponse(0).Substring(0, 4).TrimStart("0")
                    sp(1) = strResponse(0).Substring(4, 4).TrimStart("0")
                    sp(2) = strResponse(0).Substring(8, 4).TrimStart("0")
                    sp(3) = strResponse(0).Substring(12, 4).TrimStart("0")
                    sp(4) = strResponse(0).Substring(16, 4).TrimStart("0")
                End If

            End If
            ' For E1218, the six fields go to Alarm2, stop, lead, lag 1, lag 2 and alarm. Other
            ' controllers send five fields starting at stop, so Alarm2TextBox keeps its text.
            ' Fields the reply was too short for stay "No Data", which shows as such, or as 0'00"
            ' in the feet-and-inches form.
            If ((MainActivity.specialController.Equals ("E1218")) And (MainActivity.unitsBox.SelectedIndex = 5)) Then
                Dim tempHolder As Integer = (Val(sp(0)) * 10)
                Dim tempFeet As Integer = tempHolder \ 12
                Dim tempInches As Integer = tempHolder Mod 12
                MainActivity.Alarm2TextBox.Text = (tempFeet).ToString() + "'" + tempInches.ToString().PadLeft(2, "0") + Chr(34)
                tempHolder = (Val(sp(1)) * 10)
                tempFeet = tempHolder \ 12
                tempInches = tempHolder Mod 12
                MainActivity.stopTextBox.Text = (tempFeet).ToString() + "'" + tempInches.ToString().PadLeft(2, "0") + Chr(34)
                tempHolder = (Val(sp(2)) * 10)
                tempFeet = tempHolder \ 12
                tempInches = tempHolder Mod 12
                MainActivity.leadTextBox.Text = (tempFeet).ToString() + "'" + tempInches.ToString().PadLeft(2, "0") + Chr(34)
                tempHolder = (Val(sp(3)) * 10)
                tempFeet = tempHolder \ 12
                tempInches = tempHolder Mod 12
                MainActivity.lag1TextBox.Text = (tempFeet).ToString() + "'" + tempInches.ToString().PadLeft(2, "0") + Chr(34)
                tempHolder = (Val(sp(4)) * 10)
                tempFeet = tempHolder \ 12
                tempInches = tempHolder Mod 12
                MainActivity.lag2TextBox.Text = (tempFeet).ToString() + "'" + tempInches.ToString().PadLeft(2, "0") + Chr(34)
                tempHolder = (Val(sp(5)) * 10)
                tempFeet = tempHolder \ 12
                tempInches = tempHolder Mod 12
                MainActivity.alarmTextBox.Text = (tempFeet).ToString() + "'" + tempInches.ToString().PadLeft(2, "0") + Chr(34)


            ElseIf (MainActivity.specialController.Equals ("E1218")) Then
                MainActivity.Alarm2TextBox.Text = (sp(0)).PadLeft(3, "0")
                MainActivity.stopTextBox.Text = (sp(1)).PadLeft(3, "0")
                MainActivity.leadTextBox.Text = (sp(2)).PadLeft(3, "0")
                MainActivity.lag1TextBox.Text = (sp(3)).PadLeft(3, "0")
                MainActivity.lag2TextBox.Text = (sp(4)).PadLeft(3, "0")
                MainActivity.alarmTextBox.Text = (sp(5)).PadLeft(3, "0")


            Else
                MainActivity.stopTextBox.Text = (sp(0)).PadLeft(3, "0")
                MainActivity.leadTextBox.Text = (sp(1)).PadLeft(3, "0")
                MainActivity.lag1TextBox.Text = (sp(2)).PadLeft(3, "0")
                MainActivity.lag2TextBox.Text = (sp(3)).PadLeft(3, "0")
                MainActivity.alarmTextBox.Text = (sp(4)).PadLeft(3, "0")

            End If
            ' Colours and the send button are reset whenever any reply came, even one too short
            ' for the fields.
            MainActivity.Alarm2TextBox.ForeColor = Color.Black
            MainActivity.stopTextBox.ForeColor = Color.Black
            MainActivity.lag2TextBox.ForeColor = Color.Black
            MainActivity.lag1TextBox.ForeColor = Color.Black
            MainActivity.leadTextBox.ForeColor = Color.Black
            MainActivity.alarmTextBox.ForeColor = Color.Black
            MainActivity.sendSetPointsBtn.BackColor = MainActivity.BackColor
            MainActivity.sendSetPointsBtn.Enabled = False
        End If
        ' Polling resumes only if this call stopped it, whether or not the reply was usable.
        If wasPolling Then
            MainActivity.StartPolling()
        End If

    End Sub

    ''' <summary>
    ''' Reads three on/off options and the alarm enable bits from "$i" into the radio buttons and
    ''' checkboxes.
    ''' </summary>
    Public Shared Sub getMiscSettings()
        Dim floatCorrection As String
        Dim autoReset As String
        Dim cfHOA As String

        Dim alarmEnables As Integer
        strResponse(0) = writeComm("$i")
        ' Offsets 0 to 2 are flags that count as on when greater than 0, offset 3 is not read, and
        ' offset 4 is one hex digit of alarm enable bits.
        If (strResponse(0).Length > 4) Then
            Try
                floatCorrection = strResponse(0).Substring(0, 1)
                autoReset = strResponse(0).Substring(1, 1)
                cfHOA = strResponse(0).Substring(2, 1)

                ' Example: "A" is 10, binary 1010, so ContactFail (2) and OverTemp (8) are
                ' checked, while Spare (1) and SealFail (4) are cleared. A non-hex digit returns
                ' before any control changes.
                alarmEnables = Convert.ToByte(strResponse(0).Substring(4, 1), 16)
            Catch ex As FormatException

                Return
            Catch ex As ArgumentOutOfRangeException

                Return
            End Try
            If Val(floatCorrection) > 0 Then
                MainActivity.floatCorrectOn.Checked = True
            Else
                MainActivity.floatCorrectOff.Checked = True
            End If
            If Val(autoReset) > 0 Then
                MainActivity.autoResetOn.Checked = True
            Else
                MainActivity.autoResetOff.Checked = True
            End If
            If Val(cfHOA) > 0 Then
                MainActivity.cfHOAOn.Checked = True
            Else
                MainActivity.cfHOAOff.Checked = True
            End If
            If (alarmEnables And &H1) <> 0 Then
                MainActivity.SpareEnable.Checked = True
            Else
                MainActivity.SpareEnable.Checked = False
            End If
            If (alarmEnables And &H2) <> 0 Then
                MainActivity.ContactFailEnable.Checked = True
            Else
                MainActivity.ContactFailEnable.Checked = False
            End If
            If (alarmEnables And &H4) <> 0 Then
                MainActivity.SealFailEnable.Checked = True
            Else
                MainActivity.SealFailEnable.Checked = False
            End If
            If (alarmEnables And &H8) <> 0 Then
                MainActivity.OverTempEnable.Checked = True
            Else
                MainActivity.OverTempEnable.Checked = False
            End If
        End If
        ' Runs even when the reply was too short, but not after a parse failure above.
        MainActivity.miscSendBtn.BackColor = MainActivity.BackColor
    End Sub

    ''' <summary>
    ''' Only E1218 controllers are asked; for any other controller nothing is sent and the boxes
    ''' keep their text.
    ''' </summary>
    Public Shared Sub getCycleLimits()
        If (MainActivity.specialController.Equals ("E1218")) Then
            Dim pump1Seconds, pump2Seconds, pump3Seconds As Integer
            Dim cycleStop As String = ""
            pump1Seconds = 0
            pump2Seconds = 0
            pump3Seconds = 0
            strResponse(0) = writeComm("$x")
            ' The reply holds three six-digit second counts, one per pump, then the cycle stop
            ' flag at offset 18: the layout sendPumpCycleLimits sends.
            If (strResponse(0).Length > 18) Then
                Try
                    ' Each field is seconds: 5025 is shown as 1 h 23 min 45 s.
                    pump1Seconds = Val(strResponse(0).Substring(0, 6))
                    pump2Seconds = Val(strResponse(0).Substring(6, 6))
                    pump3Seconds = Val(strResponse(0).Substring(12, 6))
                    cycleStop = strResponse(0).Substring(18, 1)
                Catch ex As FormatException
                    Return
                Catch ex As ArgumentOutOfRangeException
                    Return
                End Try
                MainActivity.Pump1LimitHour.Text = (pump1Seconds \ 3600).ToString()
                MainActivity.Pump2LimitHour.Text = (pump2Seconds \ 3600).ToString()
                MainActivity.Pump3LimitHour.Text = (pump3Seconds \ 3600).ToString()
                MainActivity.Pump1LimitMinute.Text = ((pump1Seconds Mod 3600) \ 60).ToString()
                MainActivity.Pump2LimitMinute.Text = ((pump2Seconds Mod 3600) \ 60).ToString()
                MainActivity.Pump3LimitMinute.Text = ((pump3Seconds Mod 3600) \ 60).ToString()
                MainActivity.Pump1LimitSecond.Text = (pump1Seconds Mod 60).ToString()
                MainActivity.Pump2LimitSecond.Text = (pump2Seconds Mod 60).ToString()
                MainActivity.Pump3LimitSecond.Text = (pump3Seconds Mod 60).ToString()
                ' Only "0" selects index 0; any other character selects 1.
                If cycleStop.Equals ("0") Then
                    MainActivity.PumpCycleStop.SelectedIndex = 0
                Else
                    MainActivity.PumpCycleStop.SelectedIndex = 1
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Sends "$j" followed by pump and hoa, and reads back two flags per pump, auto then hand, for
    ''' as many pumps as numOfPumps. Each pair is decoded as in getPumpRunTimes into pumpHOA and the
    ''' radio buttons.
    ''' </summary>
    Public Shared Sub sendHOA(ByVal pump As String, ByVal hoa As String)
        strResponse(0) = writeComm("$j" + pump + hoa)
        Dim autoOnOff As String
        Dim handOnOff As String

        ' Pump 1's pair is at offsets 0 and 1, pump 2's at 2 and 3, and pump 3's at 4 and 5.
        If (strResponse(0).Length >= 2 And MainActivity.numOfPumps >= 1) Then
            autoOnOff = strResponse(0).Substring(0, 1)
            handOnOff = strResponse(0).Substring(1, 1)
            If ((autoOnOff = "1") And (handOnOff = "0")) Then
                pumpHOA(0) = 1
                MainActivity.p1Auto.Checked = True

            ElseIf ((handOnOff = "1") And (autoOnOff = "0")) Then
                pumpHOA(0) = 2
                MainActivity.p1Hand.Checked = True

            Else
                pumpHOA(0) = 0
                MainActivity.p1Off.Checked = True

            End If
        End If
        If (strResponse(0).Length >= 4 And MainActivity.numOfPumps >= 2) Then
            autoOnOff = strResponse(0).Substring(2, 1)
            handOnOff = strResponse(0).Substring(3, 1)
            If ((autoOnOff = "1") And (handOnOff = "0")) Then
                pumpHOA(1) = 1
                MainActivity.p2Auto.Checked = True

            ElseIf ((handOnOff = "1") And (autoOnOff = "0")) Then
                pumpHOA(1) = 2
                MainActivity.p2Hand.Checked = True
            Else
                pumpHOA(1) = 0
                MainActivity.p2Off.Checked = True
            End If

        End If
        If (strResponse(0).Length >= 6 And MainActivity.numOfPumps >= 3) Then
            autoOnOff = strResponse(0).Substring(4, 1)
            handOnOff = strResponse(0).Substring(5, 1)
            If ((autoOnOff = "1") And (handOnOff = "0")) Then
                pumpHOA(2) = 1
                MainActivity.p3Auto.Checked = True
            ElseIf ((handOnOff = "1") And (autoOnOff = "0")) Then
                pumpHOA(2) = 2
                MainActivity.p3Hand.Checked = True
            Else
                pumpHOA(2) = 0
                MainActivity.p3Off.Checked = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Shows a modal OK box titled "Error" whose text is "Error in " followed by str.
    ''' </summary>
    Private Shared Sub showErrorDialog(ByVal str As String)
        MessageBox.Show("Error in " + str, "Error", MessageBoxButtons.OK)


    End Sub

    ''' <summary>
    ''' pump is "1", "2" or "3", and pumpNum is that number minus one, the form the reply echoes.
    ''' </summary>
    Public Shared Sub sendResetPump(ByVal pump As String)
        Dim pumpNum As Integer
        Dim pumpNumResponse As Integer
        pumpNum = Val(pump) - 1

        ' The command carries the zero-based pump number, so pump 1 is "$k0".
        Select Case pump
            Case "1"
                strResponse(0) = writeComm("$k0")
            Case "2"
                strResponse(0) = writeComm("$k1")
            Case "3"
                strResponse(0) = writeComm("$k2")
        End Select
        Dim status As String
        Try
            ' Offset 2 is read as the echoed pump number and offset 3 as a status; a reply shorter
            ' than 4 characters returns without a message.
            pumpNumResponse = Val(strResponse(0).Substring(2, 1))
            status = strResponse(0).Substring(3, 1)
        Catch ex As ArgumentOutOfRangeException
            Return
        End Try
        ' The dialog needs both tests to fail: a matching pump number or a status of 1 is each
        ' enough to count as success. The string status is converted to a number for <>.
        If (pumpNumResponse <> pumpNum And status <> 1) Then
            showErrorDialog("Resetting the Run Time Counter")
        End If

    End Sub

    ''' <summary>
    ''' Sends the alarm enables and shows the error dialog unless the reply's status digit, at
    ''' offset 2, is 1 to 4.
    ''' </summary>
    Public Shared Sub sendAlarmEnable(ByVal alm As Integer)
        Dim almStatus As String = "0"
        ' alm goes out as uppercase hex, so 10 is sent as "$lA".
        strResponse(0) = writeComm("$l" + alm.ToString("X"))
        Try
            almStatus = strResponse(0).Substring(2, 1)
        Catch ex As ArgumentOutOfRangeException

        End Try
        ' A short reply keeps status "0", so it is reported as a failure too.
        If (Val(almStatus) < 1 Or Val(almStatus) > 4) Then
            showErrorDialog("Sending the Pump Alarm Enables")
        End If
    End Sub

    ''' <summary>
    ''' Sends each pump's cycle time as a six-digit second count, followed by the cycle stop flag,
    ''' in the layout getCycleLimits parses.
    ''' </summary>
    Public Shared Sub sendPumpCycleLimits(ByVal p1Time As Integer, ByVal p2Time As Integer, ByVal p3time As Integer, ByVal cycleStop As Integer)
        ' Example: times 5025, 0 and 60 with a stop flag of 1 build "$x0050250000000000601".
        Dim tempStr As String = "$x"
        tempStr += p1Time.ToString().PadLeft(6, "0")
        tempStr += p2Time.ToString().PadLeft(6, "0")
        tempStr += p3time.ToString().PadLeft(6, "0")
        tempStr += cycleStop.ToString().PadLeft(1, "0")
        strResponse(0) = writeComm(tempStr)
        Dim status As String
        Try
            ' A reply shorter than 3 characters returns with no message.
            status = strResponse(0).Substring(2, 1)
        Catch ex As ArgumentOutOfRangeException
            Return
        End Try
        ' Any status other than 3 shows the error dialog.
        If (status <> 3) Then
            showErrorDialog("Sending the Cycle Times")
        End If

    End Sub

End Class
