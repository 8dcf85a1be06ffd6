' Connect, live status, read all settings, get one setting, set one setting.
Public Class ConnectionTests

    <Fact>
    Public Sub ChoosingAPortOpensItAt19200()
        FormRun.WithForm(
            Sub(form)
                ' Selecting the first listed port is the whole connect step: the labels, the green
                ' lamp and the actuator are checked straight after it with no pump, so the port is
                ' expected to open inside the selection change itself.
                form.COMPortsBox.SelectedIndex = 0
                Assert.Equal("Bit Rate (bit/s): 19200", form.lblBaudRate.Text)
                Assert.Equal("Data Bits: 8", form.lblDataBits.Text)
                Assert.Equal("Parity: None", form.lblParity.Text)
                Assert.Equal("Flow Control: None", form.lblFlowControl.Text)
                Assert.Equal(Color.LightGreen, form.ConnLamp.BackColor)
                ' Actuator.OnLine is set by Actuator.Connect, which SerialPort.Open calls, so a
                ' non-null value shows the port was really opened.
                Assert.NotNull(Actuator.OnLine)
            End Sub)
    End Sub

    <Fact>
    Public Sub LiveStatusFollowsTheActuator()
        FormRun.WithForm(
            Sub(form)
                Dim unit As Actuator = FormRun.Connect(form)
                ' The actuator reports status unasked only outside configuration mode, once every
                ' Settings(1) ticks of 10 ms (100 ms with the default of 10), so this waits until
                ' those reports arrive.
                WaitFor(Function() form.lblMotorStatus.Text = "Sending", "the Sending lamp")
                ' At 4096 counts per mm, -16384 counts is -4.000 mm; StatusFrame sends it as sign
                ' byte 0 with the magnitude in 7-bit groups 0, 0, 1, 0, 0.
                unit.Position = -16384
                WaitFor(Function() form.lblCurrAngle.Text = "Position Feedback: -4.000 mm", "the position")
                Assert.Equal("(-16,384)", form.lblNumPos.Text)
                Assert.Equal(Color.LightGreen, form.b6.BackColor)
                ' Bit 6 of Errors reaches the form in frame(13), the low 7 bits of the error field
                ' of the next status frame.
                unit.Errors = 1 << 6
                WaitFor(Function() form.b6.BackColor = Color.Red, "the Stalled lamp")
                ' With a talk-back interval of 0, Tick never sends status again, which the form is
                ' expected to show as Not Sending with a red lamp.
                unit.Settings(1) = 0
                WaitFor(Function() form.lblMotorStatus.Text = "Not Sending", "silence")
                Assert.Equal(Color.Red, form.btnMotStatus.BackColor)
            End Sub)
    End Sub

    <Fact>
    Public Sub FirstFrameReadsAllSettingsAndGetAllReadsThemAgain()
        FormRun.WithForm(
            Sub(form)
                Dim unit As Actuator = FormRun.Connect(form)
                ' Connect waits for the read that follows the first frame: the maximum of 692874
                ' counts shows as 692874 / 4096 = 169.1587 mm, and the minimum of 0 shows as
                ' 0.0000.
                Assert.Equal("169.1587", form.txtZR.Text)
                Assert.Equal("0.0000", form.txtMA.Text)
                Assert.Equal("4000", form.txtPitch.Text)
                Assert.Equal("5", form.txtDB.Text)
                Assert.Equal(0, form.tabsSet.SelectedIndex)
                ' Settings index 3 is the deceleration min duty and index 5 the minimum; 40960
                ' counts / 4096 = 10.0000 mm.
                unit.Settings(3) = 33
                unit.Settings(5) = 40960
                form.tabsSet.SelectedIndex = 1
                form.btnCfgGetAll.PerformClick()
                ' A fixed pump rather than WaitFor, because two boxes are checked after it.
                Pump(300)
                Assert.Equal("33", form.txtLS.Text)
                Assert.Equal("10.0000", form.txtMA.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub GetRefreshesItsBox()
        FormRun.WithForm(
            Sub(form)
                Dim unit As Actuator = FormRun.Connect(form)
                form.tabsSet.SelectedIndex = 1
                ' A get is a setting command without the write flag in command(2), so
                ' ExecuteSetting answers with the current value, here 9, and stores nothing.
                unit.Settings(2) = 9
                form.btnDBGet.PerformClick()
                WaitFor(Function() form.txtDB.Text = "9", "the Dead Band box")
            End Sub)
    End Sub

    <Fact>
    Public Sub SetStoresTheValueAndClampsABadOne()
        FormRun.WithForm(
            Sub(form)
                Dim unit As Actuator = FormRun.Connect(form)
                form.tabsSet.SelectedIndex = 1
                ' Talk back is setting 1, which the actuator accepts from 0 to 127, so 30 is
                ' stored as typed.
                form.txtTB.Text = "30"
                form.btnTBSet.PerformClick()
                WaitFor(Function() unit.Settings(1) = 30, "talk back 30")
                ' The actuator itself would accept 5, so the change to 20 comes from the form's
                ' own range check, reported in the message label.
                form.txtTB.Text = "5"
                form.btnTBSet.PerformClick()
                Assert.Equal("0 or 10 to 127. Set to 20", form.lblTBMessage.Text)
                WaitFor(Function() unit.Settings(1) = 20, "talk back 20")
                ' Dead band is setting 2; the form clamps 200 to 127, the same bound the actuator
                ' keeps for settings 1 to 3.
                form.txtDB.Text = "200"
                form.btnDBSet.PerformClick()
                Assert.Equal("Exeeds Maximum. Set to 127", form.lblDBMessage.Text)
                WaitFor(Function() unit.Settings(2) = 127, "dead band 127")
                ' A 200 mm minimum lies above the maximum, so the form sets 0.2 mm instead: 0.2 *
                ' 4096 = 819.2, stored as 819 counts.
                form.txtMA.Text = "200"
                form.btnMASet.PerformClick()
                Assert.Equal("Exeeds Maximum or Stroke value. Set to 0.2 mm", form.lblMAMessage.Text)
                WaitFor(Function() unit.Settings(5) = 819, "minimum 0.2 mm")
                ' 100 mm is 409600 counts, which the actuator stores as the maximum because it
                ' lies above the minimum (819) and within the stroke (692874).
                form.txtZR.Text = "100"
                form.btnZRSet.PerformClick()
                WaitFor(Function() unit.Settings(6) = 409600, "maximum 100 mm")
                ' Setting 8 takes only 0 or 1, and list index 1 is expected to send 1.
                form.cmbUnits.SelectedIndex = 1
                form.btnUnitsSet.PerformClick()
                WaitFor(Function() unit.Settings(8) = 1, "units in")
            End Sub)
    End Sub

End Class
