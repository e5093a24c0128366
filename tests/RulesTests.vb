Imports System.Reflection

''' <summary>
''' The rules the jobs rest on: checksums, feet and inches, run times and the bit helpers.
''' </summary>
Public Class RulesTests
    <Fact>
    Public Sub ChecksumIsAddedAndChecked()
        Dim genChkSm = GetType(GetData).GetMethod("genChkSm", BindingFlags.NonPublic Or BindingFlags.Static)
        Assert.Equal("$a85", genChkSm.Invoke(Nothing, {"$a"}))
        ' A sum below 16 gives one digit.
        Assert.Equal(ChrW(2) & ChrW(3) & "5", genChkSm.Invoke(Nothing, {ChrW(2) & ChrW(3)}))

        Dim window = Ui.Main()
        Dim check = Function(reply As String) Ui.Read(Function()
                                                          Dim ok As Boolean = GetData.getChkSm(reply)
                                                          Return ok & " " & reply & " " & window.ChkSumError.Text
                                                      End Function)
        Assert.Equal("True A ", check("A41"))
        ' A reply too short to hold a checksum is dropped without a word.
        Assert.Equal("False  ", check("A"))
        Assert.Equal("False  CheckSum Error", check("A42"))
        Assert.Equal("False  CheckSum Error", check("Error41"))
    End Sub

    <Fact>
    Public Sub UnitsConvertToFeetAndInchesAndBack()
        Dim window = Ui.Main()
        ' The polling's level reads set prevUnitsIndex too.
        Ui.StopPolling(window)
        Dim updateUnits = GetType(MainActivity).GetMethod("UpdateUnits", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim boxes = Function() {window.aInZeroBox, window.aInRangeBox, window.Alarm2TextBox, window.stopTextBox, window.leadTextBox, window.lag1TextBox, window.lag2TextBox, window.alarmTextBox}
        Ui.Run(Sub()
                   MainActivity.prevUnitsIndex = 0
                   For Each box In boxes()
                       box.Text = "30.5"
                   Next
                   updateUnits.Invoke(window, {5})
               End Sub)
        Assert.All(Ui.Read(Function() boxes().Select(Function(b) b.Text).ToList()), Sub(text) Assert.Equal("2'06""", text))
        ' A plain number typed in FT+IN stays as it is.
        Ui.Run(Sub() window.stopTextBox.Text = "30")
        Ui.Run(Sub() updateUnits.Invoke(window, {2}))
        Assert.All(Ui.Read(Function() boxes().Select(Function(b) b.Text).ToList()), Sub(text) Assert.Equal("30", text))
        Assert.Equal("M", Ui.Read(Function() window.lblAinRangeUnit.Text))
        ' Between decimal units the numbers stay.
        Ui.Run(Sub() updateUnits.Invoke(window, {0}))
        Assert.Equal("30 FT", Ui.Read(Function() window.stopTextBox.Text & " " & window.lblAinZeroUnit.Text))
    End Sub

    <Fact>
    Public Sub RunTimesAddTenthsOfHoursAndTenthsOfSeconds()
        Dim window = Ui.Connected(fresh:=True)
        Ui.ShowTab(window, window.RelayTab)
        ' 000123 h, 4 tenths of an hour, 1234 tenths; 000045 h, 0, 0300; and 000010 h, 9, 9999,
        ' whose 70 minutes carry an hour.
        Ui.WaitFor(Function() window.p1RunTimeLbl.Text = "123:26:03" And window.p2RunTimeLbl.Text = "45:00:30" And window.p3RunTimeLbl.Text = "11:10:39")
    End Sub

    <Fact>
    Public Sub BitHelpersSetClearAndExamine()
        Dim window = Ui.Main()
        Assert.Equal(7, window.SetBit(5, 1))
        Assert.Equal(5, window.SetBit(5, 0))
        Assert.Equal(6, window.ClearBit(7, 0))
        Assert.Equal(7, window.ClearBit(7, 3))
        Assert.Equal(-1, window.ExamineBit(13, 2))
        Assert.Equal(0, window.ExamineBit(13, 1))
    End Sub
End Class
