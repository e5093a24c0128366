' Stand-in for the Model 430 controller, a device that is not here. It acts as the controller on
' its standard input and output, which socat joins to a pseudo-terminal: every read command
' answers from the state it holds, in the reply layouts the program parses, and every write
' changes that state. The state starts from the data file named on the command line.
'   --e1218       it says its firmware is the special E1218
'   --bootloader  it is in its boot loader: it answers nothing and counts the .hex records
' Each line it gets is written to standard error.

Imports System.Collections.Generic
Imports System.IO
Imports System.Text

''' <summary>
''' Reads CR-ended commands, checks their checksums and answers them.
''' </summary>
Module Controller

    Private dataFile As String
    Private e1218, bootLoader As Boolean
    Private state As New Dictionary(Of String, String)
    Private logs As New List(Of String)
    Private nextLog As Integer
    Private clockOffset As TimeSpan
    Private records As Integer
    Private output As Stream = Console.OpenStandardOutput()

    Sub Main(ByVal args As String())
        For Each arg As String In args
            If arg = "--e1218" Then
                e1218 = True
            ElseIf arg = "--bootloader" Then
                bootLoader = True
            Else
                dataFile = arg
            End If
        Next
        LoadState()
        Dim input As Stream = Console.OpenStandardInput()
        Dim line As New StringBuilder()
        Do
            Dim b As Integer = input.ReadByte()
            If b < 0 Then
                Exit Do
            ElseIf b = 13 Or b = 10 Then
                If line.Length > 0 Then
                    Console.Error.WriteLine(line.ToString())
                    Answer(line.ToString())
                    line.Clear()
                End If
            Else
                line.Append(ChrW(b))
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Fills the state from the data file: name=value lines, and one log=... line per log entry.
    ''' </summary>
    Private Sub LoadState()
        state.Clear()
        logs.Clear()
        For Each text As String In File.ReadAllLines(dataFile)
            Dim equals As Integer = text.IndexOf("="c)
            If text.StartsWith("#") Or equals < 0 Then Continue For
            If text.Substring(0, equals) = "log" Then
                logs.Add(text.Substring(equals + 1))
            Else
                state(text.Substring(0, equals)) = text.Substring(equals + 1)
            End If
        Next
    End Sub

    Private Function Field(ByVal name As String, ByVal index As Integer) As String
        Return state(name).Split(","c)(index)
    End Function

    Private Sub SetField(ByVal name As String, ByVal index As Integer, ByVal value As String)
        Dim fields As String() = state(name).Split(","c)
        fields(index) = value
        state(name) = String.Join(",", fields)
    End Sub

    Private Function Joined(ByVal name As String) As String
        Return state(name).Replace(",", "")
    End Function

    ''' <summary>
    ''' A level written in tenths, as the controller replies with it: 25 gives "02.5".
    ''' </summary>
    Private Function Units(ByVal tenths As String) As String
        Return (Val(tenths) / 10).ToString("00.0", Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Function Sum(ByVal text As String) As Integer
        Dim total As Integer = 0
        For Each c As Char In text
            total += AscW(c)
        Next
        Return total Mod 256
    End Function

    Private Sub Reply(ByVal payload As String)
        Dim bytes As Byte() = Encoding.ASCII.GetBytes(payload & Sum(payload).ToString("X2") & vbCrLf)
        output.Write(bytes, 0, bytes.Length)
        output.Flush()
    End Sub

    ''' <summary>
    ''' A "$" or "!" command ends in its checksum, one or two hex digits; a wrong one is answered
    ''' with "Error". Lines it does not know get no answer.
    ''' </summary>
    Private Sub Answer(ByVal text As String)
        If bootLoader Then
            If text.StartsWith(":") Then
                records += 1
                Console.Error.WriteLine("record " & records)
            End If
            Return
        End If
        If text = "n" Then
            Reply(Joined("alarm_masks"))
            Return
        ElseIf text.StartsWith("n") And text.Length = 10 Then
            state("alarm_masks") = text.Substring(1, 3) & "," & text.Substring(4, 3) & "," & text.Substring(7, 3)
            Return
        ElseIf Not (text.StartsWith("$") Or text.StartsWith("!")) Then
            Return
        End If
        Dim command As String = Nothing
        For digits As Integer = 2 To 1 Step -1
            Dim checksum As Integer
            If text.Length > digits AndAlso Integer.TryParse(text.Substring(text.Length - digits), Globalization.NumberStyles.HexNumber, Nothing, checksum) AndAlso checksum = Sum(text.Substring(0, text.Length - digits)) Then
                command = text.Substring(0, text.Length - digits)
                Exit For
            End If
        Next
        If command Is Nothing Then
            Reply("Error")
        Else
            Execute(command)
        End If
    End Sub

    Private Sub Execute(ByVal command As String)
        Dim body As String = command.Substring(Math.Min(2, command.Length))
        Select Case command.Substring(0, Math.Min(2, command.Length))
            Case "$a"
                Reply(state("firmware") & If(e1218, " E1218", ""))
            Case "$b"
                If body = "" Then
                    Reply(Date.Now.Add(clockOffset).ToString("HHmmssddMMyy"))
                Else
                    clockOffset = Date.ParseExact(body, "HHmmssddMMyy", Globalization.CultureInfo.InvariantCulture) - Date.Now
                    Reply("$b6")
                End If
            Case "$c"
                If body = "" Then
                    Reply(state("password_enable") & state("password"))
                Else
                    state("password_enable") = body.Substring(0, body.Length - 4).PadLeft(3, "0"c)
                    state("password") = body.Substring(body.Length - 4)
                    Reply("$c5")
                End If
            Case "$d"
                If body = "" Then
                    Reply(state("pumps") & state("up_down") & state("level_alarm") & state("level_alarm_enable") & state("lead_pump") & state("on_delay") & state("off_delay") & state("alarm_float") & state("alarm_inputs"))
                Else
                    ' Pumps, up/down, mode, lead (3), the two delays, then three alarm float
                    ' digits when the rest is of odd length.
                    state("pumps") = body.Substring(0, 1)
                    state("up_down") = body.Substring(1, 1)
                    state("level_alarm") = If(body.Substring(2, 1) = "0", "0", "1")
                    state("level_alarm_enable") = If(body.Substring(2, 1) = "2", "1", "0")
                    state("lead_pump") = body.Substring(3, 3)
                    Dim delays As String = body.Substring(6)
                    If delays.Length Mod 2 = 1 Then
                        state("alarm_float") = delays.Substring(delays.Length - 3, 1)
                        state("alarm_inputs") = delays.Substring(delays.Length - 2)
                        delays = delays.Substring(0, delays.Length - 3)
                    End If
                    state("on_delay") = delays.Substring(0, delays.Length \ 2).PadLeft(4, "0"c)
                    state("off_delay") = delays.Substring(delays.Length \ 2).PadLeft(4, "0"c)
                    Reply("$d6")
                End If
            Case "$e"
                Reply(state("units") & state("level"))
            Case "$m"
                state("units") = body
                Reply("$m" & body)
            Case "$f"
                Dim pumps As New StringBuilder()
                For pump As Integer = 0 To 2
                    Dim hoa As String = Field("pump_hoa", pump)
                    Dim running As String = If(hoa = "2", "1", If(hoa = "1", Field("pump_running", pump), "0"))
                    pumps.Append(running & If(hoa = "1", "1", "0") & If(hoa = "2", "1", "0") & Field("pump_errors", pump) & Field("pump_hours", pump) & "0" & Field("pump_tens_minutes", pump) & Field("pump_tenths", pump))
                Next
                Reply(pumps.ToString() & state("alarm_relay"))
            Case "$g"
                Reply(state("input_zero") & state("input_span"))
            Case "$n"
                state("input_zero") = Units(body.Substring(0, 4))
                state("input_span") = Units(body.Substring(4, 4))
                Reply("$n2")
            Case "$h"
                If body = "" Then
                    Reply(If(e1218, state("alarm2"), "") & Joined("set_points"))
                Else
                    ' 24 digits hold Alarm 2 first, then stop, lead, lag 1, lag 2 and alarm.
                    If body.Length >= 24 Then
                        state("alarm2") = Units(body.Substring(0, 4))
                        body = body.Substring(4)
                    End If
                    state("set_points") = String.Join(",", {Units(body.Substring(0, 4)), Units(body.Substring(4, 4)), Units(body.Substring(8, 4)), Units(body.Substring(12, 4)), Units(body.Substring(16, 4))})
                    Reply(If(e1218, "$h6", "$h5"))
                End If
            Case "$i"
                Reply(state("float_correct") & state("auto_reset") & state("contact_fail_hoa") & "0" & state("alarm_enables"))
            Case "$u"
                state("float_correct") = body.Substring(0, 1)
                state("auto_reset") = body.Substring(1, 1)
                state("contact_fail_hoa") = body.Substring(2, 1)
                Reply("$u3")
            Case "$l"
                state("alarm_enables") = body
                Reply("$l1")
            Case "$x"
                If body = "" Then
                    Reply(Joined("cycle_limits") & state("cycle_stop"))
                ElseIf body.Length = 19 Then
                    state("cycle_limits") = body.Substring(0, 6) & "," & body.Substring(6, 6) & "," & body.Substring(12, 6)
                    state("cycle_stop") = body.Substring(18, 1)
                    Reply("$x3")
                Else
                    ' "$x0" and "$x1" set the input calibration's zero and span.
                    SetField("input_cal", Val(body.Substring(0, 1)), body.Substring(1))
                    Reply(command.Substring(0, 3))
                End If
            Case "$s"
                If body = "" Then
                    Reply(Joined("input_cal"))
                Else
                    SetField("input_cal", 0, body.Substring(0, 4))
                    SetField("input_cal", 1, body.Substring(4, 4))
                    Reply("$s")
                End If
            Case "$t"
                If body = "" Then
                    Reply(Joined("output_cal"))
                Else
                    state("output_cal") = body.Substring(0, 5) & "," & body.Substring(5, 5)
                    Reply("$t")
                End If
            Case "$y"
                SetField("output_cal", Val(body.Substring(0, 1)), body.Substring(1))
                Reply(command.Substring(0, 3))
            Case "$z"
                ' "$z1" measures the output's zero, "$z0" its span.
                Dim index As Integer = If(body = "1", 0, 1)
                SetField("output_cal", index, Field("auto_output", index))
                Reply("$z" & Field("output_cal", index))
            Case "$o"
                If body = "" Then
                    Reply("$o" & Joined("output_range"))
                Else
                    state("output_range") = body.Substring(0, 4) & "," & body.Substring(4, 4)
                    Reply("$o2")
                End If
            Case "$q"
                If body = "" Then
                    Reply("$q" & Joined("display"))
                Else
                    state("display") = body.Substring(0, 2) & "," & body.Substring(2, 2)
                    Reply("$q2")
                End If
            Case "$r"
                If body = "" Then
                    Reply("$r" & Joined("modbus"))
                Else
                    state("modbus") = body.Substring(0, body.Length - 1).PadLeft(3, "0"c) & "," & body.Substring(body.Length - 1)
                    Reply("$r2")
                End If
            Case "$v"
                nextLog = 0
                Reply("$v" & logs.Count.ToString("000"))
            Case "!v"
                If nextLog < logs.Count Then
                    Reply(logs(nextLog))
                    nextLog += 1
                End If
            Case "$w"
                logs.Clear()
                Reply("$w1")
            Case "$0"
                LoadState()
                clockOffset = TimeSpan.Zero
                Reply("$0a")
            Case "$j"
                SetField("pump_hoa", Val(body.Substring(0, 1)) - 1, body.Substring(1, 1))
                Dim hoas As New StringBuilder()
                For pump As Integer = 0 To 2
                    hoas.Append(If(Field("pump_hoa", pump) = "1", "10", If(Field("pump_hoa", pump) = "2", "01", "00")))
                Next
                Reply(hoas.ToString())
            Case "$k"
                Dim pump As Integer = Val(body)
                SetField("pump_hours", pump, "000000")
                SetField("pump_tens_minutes", pump, "0")
                SetField("pump_tenths", pump, "0000")
                Reply("$k" & body & "1")
        End Select
    End Sub
End Module
