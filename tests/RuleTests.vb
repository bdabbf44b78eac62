' The rules and error paths that the jobs rest on, related cases grouped.
Public Class RuleTests

    <Fact>
    Public Sub ConnectWithNothingAnsweringShowsAMessageAndResetsTheForm()
        Using bench As New Bench(Nothing)
            bench.Connect()
            Assert.Equal({"接続: 接続に失敗しました"}, bench.Messages)
            Assert.False(bench.Form.SerialPort1.IsOpen)
            Assert.True(bench.Form.btConnect.Enabled)
            Assert.False(bench.Form.btDisConn.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MeasurementModeKeepsEditingDisabled()
        ' Mode 0 and use time 0 give the GA fields 0 and 00000000; the status shows the
        ' measurement label and disconnect stays available, yet editing stays off.
        Using bench As New Bench("SENSOR01 2.10 0 0")
            bench.Connect()
            Assert.Equal("測定モード", bench.Form.lbStatus.Text)
            Assert.Equal("分", bench.Form.lbUseTime.Text)   ' all eight digits zero
            Assert.True(bench.Form.btDisConn.Enabled)
            Assert.False(bench.Form.btnMechSet.Enabled)
            Assert.False(bench.Form.txbVoltCH1.Enabled)
            Assert.False(bench.Form.btnTimeset.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AnalogConversionOfNegativeOverRangeAndNonHexEntries()
        Using bench As New Bench()
            bench.Connect()
            Dim form = bench.Form
            ' A negative CH1 must not negate CH2.
            form.txbAnalogCH1.Text = "-FFE"
            form.txbAnalogCH2.Text = "FFE"
            form.btnAnalogSet.PerformClick()
            ' -FFE halves to -7FF, and 7FF - 7FF = 000; FFE halves to 7FF, and 7FF + 7FF = FFE.
            Assert.Equal("VH000FFE1", bench.LastFrame("VH"))
            ' Magnitudes above FFF fall back to 000, the midpoint 7FF, whatever the sign.
            form.txbAnalogCH1.Text = "1000"
            form.txbAnalogCH2.Text = "-1000"
            form.btnAnalogSet.PerformClick()
            Bench.WaitFor(Function() bench.Frames("VH").Count = 2)
            Assert.Equal("VH7FF7FF1", bench.LastFrame("VH"))
            ' The boxes are rewritten to 000 as well, so the reset can be seen.
            Assert.Equal({"000", "000"}, {form.txbAnalogCH1.Text, form.txbAnalogCH2.Text})
            ' A non-hex entry sends nothing, shows a message and resets both fields.
            form.txbAnalogCH1.Text = "12"
            form.txbAnalogCH2.Text = "XYZ"
            form.btnAnalogSet.PerformClick()
            Assert.Equal({"エラー: 数値ではありません"}, bench.Messages)
            Assert.Equal({"000", "000"}, {form.txbAnalogCH1.Text, form.txbAnalogCH2.Text})
            Assert.Equal(2, bench.Frames("VH").Count)
            ' Blank fields are sent as a typed 000 is, the midpoint 7FF.
            form.txbAnalogCH1.Text = ""
            form.txbAnalogCH2.Text = ""
            form.btnAnalogSet.PerformClick()
            Bench.WaitFor(Function() bench.Frames("VH").Count = 3)
            Assert.Equal("VH7FF7FF1", bench.LastFrame("VH"))
        End Using
    End Sub

    <Fact>
    Public Sub CorrectionClampsMagnitudesAndKeepsEachSign()
        Using bench As New Bench()
            bench.Connect()
            Dim form = bench.Form
            form.txbCoeff.Text = "2500"
            form.txbSection.Text = "-1200"
            form.txbOffset.Text = "1200"
            form.btnCorrect.PerformClick()
            ' 2500 clamps to 1999, -1200 to -999 and 1200 to +999 in the frame, yet the offset box
            ' shows 999 without a plus sign.
            Assert.Equal("VI1999-999+999", bench.LastFrame("VI"))
            Assert.Equal({"1999", "-999", "999"}, {form.txbCoeff.Text, form.txbSection.Text, form.txbOffset.Text})
            ' A negative slope becomes 0001; an offset keeps its own sign.
            form.txbCoeff.Text = "-5"
            form.txbSection.Text = "5"
            form.txbOffset.Text = "-7"
            form.btnCorrect.PerformClick()
            Bench.WaitFor(Function() bench.Frames("VI").Count = 2)
            Assert.Equal("VI0001+005-007", bench.LastFrame("VI"))
            ' A blank slope is shown and sent as 0001, a blank intercept as +000.
            form.txbCoeff.Text = ""
            form.txbSection.Text = ""
            form.btnCorrect.PerformClick()
            Bench.WaitFor(Function() bench.Frames("VI").Count = 3)
            ' The offset box was not touched after the previous send, and its value still goes out
            ' as -007.
            Assert.Equal("VI0001+000-007", bench.LastFrame("VI"))
            Assert.Equal("0001", form.txbCoeff.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ImpossibleDeviceDateShowsAMessageAndLeavesThePickers()
        Using bench As New Bench("SENSOR01 2.10 1 120 261301000000")
            bench.Connect()
            Dim form = bench.Form
            form.dtpYmd.Value = #5/6/2027#
            form.btnTimeget.PerformClick()
            Assert.Equal({"エラー: 日時が異常です。再設定してください。"}, bench.Messages)
            ' The picker keeps the value set before the query, so a bad reply must change nothing.
            Assert.Equal(#5/6/2027#, form.dtpYmd.Value.Date)
        End Using
    End Sub

    <Fact>
    Public Sub BlankValueAndTableFieldsAreSentAs000()
        Using bench As New Bench()
            bench.Connect()
            ' The boxes of a new form are blank, so writing without typing anything must send
            ' zeros and fill each box with 000.
            bench.Form.btnMechSet.PerformClick()
            Assert.Equal({"VA000000", "VF000000", "VG000000"}, {bench.LastFrame("VA"), bench.LastFrame("VF"), bench.LastFrame("VG")})
            Assert.Equal("000", bench.Form.txbGainCH2.Text)
            Bench.WaitFor(Function() bench.Frames("VC").Count = 12)
            Assert.Equal("VC26000000", bench.LastFrame("VC"))
            Assert.Equal("000", bench.Form.txbDac6CH2.Text)
            Assert.Empty(bench.Messages)
            ' The port stays open, so blank fields cause no error.
            Assert.True(bench.Form.SerialPort1.IsOpen)
        End Using
    End Sub

End Class
