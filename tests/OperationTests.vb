' Go to a position, jog, virtual switches, errors, test command, Auto Run.
Public Class OperationTests

    ''' <summary>
    ''' Counts per millimetre, used in every conversion below: for example, 50 mm is 204800 counts
    ''' and the 692874-count stroke is about 169.16 mm.
    ''' </summary>
    Private Const CountsPerMm As Integer = 4096

    <Fact>
    Public Sub GoMovesToTheTargetAbsoluteOrRelativeAndStopHalts()
        FormRun.WithForm(
            Sub(form)
                Dim unit As Actuator = FormRun.Connect(form)
                form.txtPosAngle.Text = "50"
                ' In absolute mode (list index 0) the actuator takes the distance as Target and
                ' moves Speed counts every 10 ms until it is within one step, then lands exactly
                ' on the target, so Position equals 50 * 4096.
                form.BtnPosSpin.PerformClick()
                WaitFor(Function() form.lblCurrAngle.Text = "Position Feedback: 50.000 mm", "50 mm")
                Assert.Equal(50 * CountsPerMm, unit.Position)
                ' Index 1 is relative mode: -10 from 50 mm gives 40 mm, which is 163840 counts.
                form.cmbAbsRel.SelectedIndex = 1
                form.txtPosAngle.Text = "-10"
                form.BtnPosSpin.PerformClick()
                WaitFor(Function() unit.Position = 40 * CountsPerMm, "40 mm")
                WaitFor(Function() form.lblNumPos.Text = "(163,840)", "the 40 mm feedback")
                ' Relative -60 from 40 mm asks for -20 mm; the actuator clamps Target to the
                ' minimum (Settings(5), here 0), and the slider is expected to stop at 0 as well.
                form.txtPosAngle.Text = "-60"
                form.BtnPosSpin.PerformClick()
                Assert.Equal(0, form.PosCommand.Value)
                WaitFor(Function() unit.Position = 0, "the move below zero, stopped at the minimum")
                form.cmbAbsRel.SelectedIndex = 0
                form.txtPosAngle.Text = "150"
                ' The form cuts any duty above 127 to 127, so Speed becomes 127 * 40 = 5080 counts
                ' per 10 ms.
                form.txtPosDuty.Text = "200"
                form.BtnPosSpin.PerformClick()
                Assert.Equal("Speed Value Exceeds Maximum. Set to 127", form.lblAbsAngleMess.Text)
                WaitFor(Function() unit.Speed = 127 * 40, "the move at duty 127")
                form.btnPosStop.PerformClick()
                WaitFor(Function() unit.Speed = 0, "the stop")
                ' Going from 0 to 150 mm (614400 counts) at 5080 counts per tick takes about 121
                ' ticks, roughly 1.2 s, so the stop arrives before the target is reached.
                Assert.True(unit.Position < 150 * CountsPerMm)
                ' The slider tops out at 17000, which is 170 mm at 100 steps per mm, and the
                ' actuator clamps the target to its maximum of 692874 counts.
                form.txtPosAngle.Text = "9999999"
                form.BtnPosSpin.PerformClick()
                Assert.Equal(17000, form.PosCommand.Value)
                WaitFor(Function() unit.Target = 692874, "the move beyond the slider, stopped at the maximum")
            End Sub)
    End Sub

    <Fact>
    Public Sub ReleasingTheCommandSliderSendsItsMove()
        FormRun.WithForm(
            Sub(form)
                Dim unit As Actuator = FormRun.Connect(form)
                form.PosCommand.Value = 2000
                ' Slider events have no PerformClick, so the private handlers are called through
                ' reflection: Scroll updates the boxes (2000 steps = 20.00 mm = 81920 counts) and
                ' MouseUp sends the move.
                Member(form, "PosCommand_Scroll", form.PosCommand, EventArgs.Empty)
                Assert.Equal("20.00", form.txtPosAngle.Text)
                Assert.Equal("(81,920)", form.lblAngleDec.Text)
                Member(form, "PosCommand_MouseUp", form.PosCommand, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                WaitFor(Function() unit.Position = 20 * CountsPerMm, "20 mm")
            End Sub)
    End Sub

    <Fact>
    Public Sub JogSpinsWhileHeldAndStopsOnRelease()
        FormRun.WithForm(
            Sub(form)
                Dim unit As Actuator = FormRun.Connect(form)
                Dim press As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
                ' The jog buttons spin the motor with command 128, so Speed is duty * 40: Fast
                ' Duty 80 gives 3200 counts per tick and Slow Duty 7 gives 280.
                Member(form, "btnFF_MouseDown", form.btnFF, press)
                WaitFor(Function() unit.Speed = 80 * 40, "forward at Fast Duty")
                Member(form, "btnFF_MouseUp", form.btnFF, press)
                WaitFor(Function() unit.Speed = 0, "the stop on release")
                Member(form, "btnF_MouseDown", form.btnF, press)
                WaitFor(Function() unit.Speed = 7 * 40, "forward at Slow Duty")
                ' With stop-on-release off, releasing leaves the spin running; 300 ms at 280
                ' counts per tick moves about 8400 counts, far from the maximum where the actuator
                ' would stop on its own.
                form.chkJogStop.Checked = False
                Member(form, "btnF_MouseUp", form.btnF, press)
                Pump(300)
                Assert.Equal(7 * 40, unit.Speed)
                Member(form, "btnR_MouseDown", form.btnR, press)
                WaitFor(Function() unit.Speed = -7 * 40, "reverse at Slow Duty")
                ' Pressing fast reverse while slow reverse is spinning replaces the speed
                ' directly, with no release in between.
                Member(form, "btnFR_MouseDown", form.btnFR, press)
                WaitFor(Function() unit.Speed = -80 * 40, "reverse at Fast Duty")
                form.btnS.PerformClick()
                WaitFor(Function() unit.Speed = 0, "the middle button's stop")
            End Sub)
    End Sub

    <Fact>
    Public Sub VirtualSwitchesTakeThePositionAndClearToTheEnds()
        FormRun.WithForm(
            Sub(form)
                Dim unit As Actuator = FormRun.Connect(form)
                form.txtPosAngle.Text = "30"
                form.BtnPosSpin.PerformClick()
                WaitFor(Function() unit.Position = 30 * CountsPerMm, "30 mm")
                Pump(300)
                ' Set Min is expected to store the current position, 30 * 4096 = 122880 counts, as
                ' setting 5.
                form.btnSetMin.PerformClick()
                WaitFor(Function() unit.Settings(5) = 30 * CountsPerMm, "the minimum")
                Pump(300)
                Assert.Equal("30.000 mm (122,880)", form.lblDispMin.Text)
                ' The band's left edge is expected at CInt(20 + 30 * 3.947) = CInt(138.41) = 138
                ' pixels.
                Assert.Equal(CInt(20 + 30 * 3.947), form.btnAlwBand.Left)
                form.txtPosAngle.Text = "60"
                form.BtnPosSpin.PerformClick()
                WaitFor(Function() unit.Position = 60 * CountsPerMm, "60 mm")
                Pump(300)
                ' The new maximum of 245760 counts passes the actuator's check only because it
                ' lies above the 122880 minimum just set.
                form.btnSetMax.PerformClick()
                WaitFor(Function() unit.Settings(6) = 60 * CountsPerMm, "the maximum")
                form.btnClrMin.PerformClick()
                WaitFor(Function() unit.Settings(5) = 0, "the cleared minimum")
                form.btnClrMax.PerformClick()
                ' Clearing the maximum is expected to store the stroke less 50 counts, which is
                ' 692824.
                WaitFor(Function() unit.Settings(6) = 692874 - 50, "the cleared maximum")
            End Sub)
    End Sub

    Private Shared Sub TypeTestCommand(ByVal form As DCBL_Gui, ByVal ParamArray bytes() As String)
        ' Fills boxes C0 to C10 in the test-command group by name, and writes 0 in every box past
        ' the given bytes.
        For index As Integer = 0 To 10
            form.grpTestComm.Controls("C" & index).Text = If(index < bytes.Length, bytes(index), "0")
        Next
    End Sub

    <Fact>
    Public Sub BadChecksumLightsItsLampClearErrorsAndAutoClearResends()
        FormRun.WithForm(
            Sub(form)
                Dim unit As Actuator = FormRun.Connect(form)
                form.NoValidation.Checked = True
                ' The check byte for 131, 0 is (131 Xor 0) And 127 = 3, so 9 passes the length
                ' check but fails the checksum, which sets error bit 4.
                TypeTestCommand(form, "131", "0", "9", "255")
                form.btnSendTest.PerformClick()
                Assert.Equal("Sent", form.lblSendMessage.Text)
                WaitFor(Function() form.b4.BackColor = Color.Red, "the Bad Checksum lamp")
                ' Clear Errors sends command 132, which sets Errors back to 0.
                form.btnClearErrors.PerformClick()
                WaitFor(Function() form.b4.BackColor = Color.LightGreen, "the cleared lamp")
                form.btnSendTest.PerformClick()
                WaitFor(Function() unit.Errors <> 0, "the bad checksum")
                Dim sent As Integer = unit.Commands.Count
                ' Auto clear is expected to clear the error and send the last command again;
                ' within one second at least three more commands arrive, the last again {131, 0,
                ' 9}, since Commands keeps each frame without its closing 255.
                form.chkAutoClear.Checked = True
                Pump(1000)
                Assert.True(unit.Commands.Count >= sent + 3, "the last command was not sent again")
                Assert.Equal(New Byte() {131, 0, 9}, unit.Commands(unit.Commands.Count - 1))
            End Sub)
    End Sub

    <Fact>
    Public Sub ValidateFillsTheCheckByteAndSendSendsIt()
        FormRun.WithForm(
            Sub(form)
                Dim unit As Actuator = FormRun.Connect(form)
                ' Validate fills in the check byte: 128 Xor 20 Xor 1 Xor 0 = 149, and 149 And 127
                ' = 21.
                TypeTestCommand(form, "128", "20", "1", "0", "255")
                form.btnValidate.PerformClick()
                Assert.Equal(" Command OK", form.lblTestComm.Text)
                Assert.Equal("21", form.C3.Text)
                form.btnSendTest.PerformClick()
                ' Command 128 with direction byte 1 spins forward at 20 * 40 = 800 counts per
                ' tick.
                WaitFor(Function() unit.Speed = 20 * 40, "the spin")
                form.btnS.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub ValidateReportsEachBadByte()
        FormRun.WithForm(
            Sub(form)
                ' Validation needs no open port, so this test never connects. For 144, 1, 1, 30
                ' the check is (144 Xor 1 Xor 1 Xor 30) And 127 = 142 And 127 = 14, written into
                ' C8, the ninth byte.
                TypeTestCommand(form, "144", "1", "1", "30", "0", "0", "0", "0", "0", "255")
                form.btnValidate.PerformClick()
                Assert.Equal("14", form.C8.Text)
                TypeTestCommand(form, "x", "0", "0", "255")
                form.btnValidate.PerformClick()
                Assert.StartsWith("B0 Not a byte,", form.lblTestComm.Text)
                ' 3 is below 128, so it cannot start a command.
                TypeTestCommand(form, "3", "0", "3", "255")
                form.btnValidate.PerformClick()
                Assert.Equal(" B0 Not valid,", form.lblTestComm.Text)
                TypeTestCommand(form, "131", "0", "3")
                form.btnValidate.PerformClick()
                Assert.Equal(" Missing Termination,", form.lblTestComm.Text)
                ' A 255 that comes too early, before the three bytes command 131 takes, is
                ' reported the same way as no 255 at all.
                TypeTestCommand(form, "131", "255")
                form.btnValidate.PerformClick()
                Assert.Equal(" Missing Termination,", form.lblTestComm.Text)
                TypeTestCommand(form, "128", "200", "1", "0", "255")
                form.btnValidate.PerformClick()
                Assert.Equal("B1 >127,", form.lblTestComm.Text)
                ' A frame that failed validation is not sent.
                form.btnSendTest.PerformClick()
                Assert.Equal("Not Sent", form.lblSendMessage.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AutoRunGoesRoundTheValues()
        FormRun.WithForm(
            Sub(form)
                Dim unit As Actuator = FormRun.Connect(form)
                ' With the default values in txtARValues, the run is expected to alternate between
                ' targets of 60 mm and 100 mm.
                form.AutoRun.Checked = True
                WaitFor(Function() unit.Target = 60 * CountsPerMm, "60 mm")
                WaitFor(Function() unit.Target = 100 * CountsPerMm, "100 mm")
                WaitFor(Function() unit.Target = 60 * CountsPerMm, "60 mm again")
                ' Editing the value list is expected to switch Auto Run off, so after 2.5 s the
                ' target is still the last one sent, 60 mm, and no move to 70 mm was made.
                form.txtARValues.Text = "70,100"
                Assert.False(form.AutoRun.Checked)
                Pump(2500)
                Assert.Equal(60 * CountsPerMm, unit.Target)
            End Sub)
    End Sub

End Class
