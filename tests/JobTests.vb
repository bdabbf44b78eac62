' One test a job, each driving a real MainForm against the device stand-in.
Public Class JobTests

    <Fact>
    Public Sub StartListsThePortsWithCom1SelectedAndDeviceControlsDisabled()
        Using bench As New Bench(Nothing)
            Dim form = bench.Form
            ' Items are cast to String and compared as a sequence, so the list must hold exactly
            ' COM1 to COM10, as strings and in that order.
            Assert.Equal(Enumerable.Range(1, 10).Select(Function(n) "COM" & n), form.cmbCom.Items.Cast(Of String)())
            Assert.Equal("COM1", form.cmbCom.Text)
            Assert.True(form.btConnect.Enabled)
            Assert.False(form.btDisConn.Enabled)
            Assert.False(form.btnMachSetGet.Enabled)
            Assert.False(form.btnTimeset.Enabled)
            Assert.False(form.txbValueCH1.Enabled)
            Assert.Empty(bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectShowsTheDeviceAndOpensEditing()
        Using bench As New Bench("SENSOR01 2.10 1 00012345")
            bench.Connect()
            Dim form = bench.Form
            ' The name has exactly eight characters, so its 8-byte field has no padding; Shown
            ' drops the NULs that the byte copies leave in the label.
            Assert.Equal("SENSOR01", Bench.Shown(form.lbDevName))
            Assert.Equal("Ver2.10", Bench.Shown(form.lbVersion))
            Assert.Equal("調整モード", form.lbStatus.Text)
            ' The label shows the use time without its leading zeros, followed by 分.
            Assert.Equal("12345分", form.lbUseTime.Text)
            Assert.True(form.SerialPort1.IsOpen)
            Assert.False(form.btConnect.Enabled)
            Assert.True(form.btnMechSet.Enabled)
            Assert.True(form.txbAnalogCH2.Enabled)
            Assert.True(form.btnTimeget.Enabled)
            Assert.Empty(bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub DisconnectResetsTheFormAndClosesThePort()
        Using bench As New Bench()
            bench.Connect()
            bench.Form.btDisConn.PerformClick()
            Assert.False(bench.Form.SerialPort1.IsOpen)
            ' The text is compared raw, not through Shown, so after disconnect the label must be
            ' truly empty, with no NULs either.
            Assert.Equal("", bench.Form.lbDevName.Text)
            Assert.True(bench.Form.btConnect.Enabled)
            Assert.True(bench.Form.cmbCom.Enabled)
            Assert.False(bench.Form.btnMechSet.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub CloseEndsTheFormAndClosesThePort()
        Using bench As New Bench()
            bench.Connect()
            bench.Form.btEnd.PerformClick()
            ' Bench.Dispose checks IsDisposed before it closes the form, so disposing it here does
            ' not make Dispose fail.
            Assert.True(bench.Form.IsDisposed)
            Assert.False(bench.Form.SerialPort1.IsOpen)
        End Using
    End Sub

    <Fact>
    Public Sub ReadSettingsFillsTheValueAndTableFields()
        Using bench As New Bench()
            bench.Connect()
            Dim form = bench.Form
            Dim fields = SettingFields(form)
            fields.ForEach(Sub(box) box.Text = "")
            ' A click on another button while the reply is awaited must not start a second exchange.
            Dim clickMeanwhile As New Timer With {.Interval = 1}
            ' A 1 ms timer ticks only while messages are pumped, so this click lands while the
            ' read is under way; the test expects it to send no GT frame.
            AddHandler clickMeanwhile.Tick, Sub()
                                                clickMeanwhile.Stop()
                                                form.btnTimeget.PerformClick()
                                            End Sub
            clickMeanwhile.Start()
            form.btnMachSetGet.PerformClick()
            Assert.All(fields, Sub(box) Assert.Equal("000", Bench.Shown(box)))
            Assert.Equal(1, bench.Frames("GD").Count)
            Assert.Equal({"GC<02>1", "GC<03>2"}, bench.Frames("GC"))
            Assert.Empty(bench.Frames("GT"))
            Assert.Empty(bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub WrittenSettingsComeBackThroughRead()
        Using bench As New Bench()
            bench.Connect()
            Dim form = bench.Form
            Dim fields = SettingFields(form)
            ' Each box gets a distinct 3-digit hex value from its index: index 0 gives 100, 1
            ' gives 101, and 29, the last of 30 boxes, gives 11D.
            Dim written = fields.Select(Function(box, index) (index + 256).ToString("X3")).ToList()
            For index = 0 To fields.Count - 1
                fields(index).Text = written(index)
            Next
            form.btnMechSet.PerformClick()
            Assert.Equal("VA100101", bench.LastFrame("VA"))
            fields.ForEach(Sub(box) box.Text = "")
            form.btnMachSetGet.PerformClick()
            Assert.Equal(written, fields.Select(AddressOf Bench.Shown))
            Assert.Empty(bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub VoltageSendsTheVBFrame()
        Using bench As New Bench()
            bench.Connect()
            bench.Form.txbVoltCH1.Text = "12A"
            bench.Form.txbVoltCH2.Text = "0FF"
            bench.Form.btnVoltSet.PerformClick()
            Assert.Equal("VB12A0FF", bench.LastFrame("VB"))
        End Using
    End Sub

    <Fact>
    Public Sub AnalogOutputSendsTheVHFrameWithTheCorrectionSwitch()
        Using bench As New Bench()
            bench.Connect()
            Dim form = bench.Form
            form.txbAnalogCH1.Text = "100"
            form.txbAnalogCH2.Text = "0"
            form.chbAnalogSW.Checked = True
            form.btnAnalogSet.PerformClick()
            ' The expected values fit 7FF plus half the hex entry: 100 hex is 256, half of that is
            ' 80 hex, and 7FF + 80 = 87F; 0 stays 7FF, and the checked switch sends 0 as the last
            ' byte.
            Assert.Equal("VH87F7FF0", bench.LastFrame("VH"))
            form.chbAnalogSW.Checked = False
            form.btnAnalogSet.PerformClick()
            ' LastFrame returns as soon as any VH exists, so without this wait the first frame
            ' could be read again.
            Bench.WaitFor(Function() bench.Frames("VH").Count = 2)
            Assert.Equal("VH87F7FF1", bench.LastFrame("VH"))
        End Using
    End Sub

    <Fact>
    Public Sub OutputCorrectionSendsTheVIFrame()
        Using bench As New Bench()
            bench.Connect()
            bench.Form.txbCoeff.Text = "1234"
            bench.Form.txbSection.Text = "-12"
            bench.Form.txbOffset.Text = "34"
            bench.Form.btnCorrect.PerformClick()
            Assert.Equal("VI1234-012+034", bench.LastFrame("VI"))
        End Using
    End Sub

    <Fact>
    Public Sub ClockSetThenCheckBringsBackTheDateAndTime()
        Using bench As New Bench()
            bench.Connect()
            Dim form = bench.Form
            form.dtpYmd.Value = #3/4/2030#
            form.dtpHm.Value = #1/1/2000 5:06:00 AM#
            form.btnTimeset.PerformClick()
            Assert.Equal("VT300304050600", bench.LastFrame("VT"))
            ' The pickers are moved away so that only the GT reply can bring the set values back;
            ' the set time starts at 00 seconds, so HH:mm still matches as long as under a minute
            ' passes.
            form.dtpYmd.Value = #1/1/2025#
            form.dtpHm.Value = #1/1/2025 11:59:00 PM#
            form.btnTimeget.PerformClick()
            Assert.Equal(#3/4/2030#, form.dtpYmd.Value.Date)
            Assert.Equal("05:06", form.dtpHm.Value.ToString("HH:mm"))
            Assert.Empty(bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub LeaveChecksNormaliseDecimalHexAndSignedHexFields()
        Using bench As New Bench()
            bench.Connect()
            Dim form = bench.Form
            ' Enter moves the focus to btEnd so that each Leave check runs.
            bench.Enter(form.txbValueCH1, "7")
            Assert.Equal("007", form.txbValueCH1.Text)
            bench.Enter(form.txbValueCH2, "x")
            Assert.Equal("000", form.txbValueCH2.Text)
            bench.Enter(form.txbVoltCH1, "a")
            Assert.Equal("00A", form.txbVoltCH1.Text)
            bench.Enter(form.txbDac1CH1, "zz")
            Assert.Equal("000", form.txbDac1CH1.Text)
            bench.Enter(form.txbAnalogCH1, "-a")
            Assert.Equal("-00A", form.txbAnalogCH1.Text)
            Assert.Equal({"エラー: 数値ではありません", "エラー: 異常値です"}, bench.Messages)
        End Using
    End Sub

    ' The six value fields, then flow and DAC of points 1-6 of CH1 and CH2.
    Private Shared Function SettingFields(ByVal form As MainForm) As List(Of TextBox)
        Dim fields As New List(Of TextBox) From {form.txbValueCH1, form.txbValueCH2, form.txbOffsetCH1, form.txbOffsetCH2, form.txbGainCH1, form.txbGainCH2}
        For Each channel In {1, 2}
            For point = 1 To 6
                fields.Add(CType(form.Controls.Find("txbFlow" & point & "CH" & channel, True).Single(), TextBox))
                fields.Add(CType(form.Controls.Find("txbDac" & point & "CH" & channel, True).Single(), TextBox))
            Next
        Next
        Return fields
    End Function

End Class
