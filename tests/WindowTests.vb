' Logging, units, tabs and close, and the assembly of received frames.
Public Class WindowTests

    <Fact>
    Public Sub LogGetsTheHeaderThenRxAndTxRows()
        Dim logPath As String = IO.Path.Combine(Application.StartupPath, "test-log.csv")
        ' Deleting any earlier log first means every row read afterwards comes from this run.
        ' File.Delete does not throw when the file is absent.
        IO.File.Delete(logPath)
        FormRun.WithForm(
            Sub(form)
                FormRun.Connect(form)
                form.btnStopLog.PerformClick()
                form.txtLogFile.Text = "test-log.csv"
                form.btnStartLogging.PerformClick()
                form.btnPosStop.PerformClick()
                Pump(500)
                form.btnStopLog.PerformClick()
                form.btnStartLogging.PerformClick()
                form.btnClearErrors.PerformClick()
                Pump(500)
            End Sub)
        ' The log is read only after WithForm returns, so the form has closed by then.
        Dim rows() As String = IO.File.ReadAllLines(logPath)
        IO.File.Delete(logPath)
        Assert.Equal("TimeStamp,RxTx,MsgType,SSign,SLB,SHB,PSign,P0,P1,P2,P3,P4,CLB,CHB,F,EL,EH,Chk,Term", rows(0))
        ' Received frames are logged with a space before the message type, which is why the
        ' pattern is ", 135,".
        Assert.Contains(rows, Function(row) row.Contains(",Rx, 135,"))
        ' A sent command fills only MsgType and the SSign, SLB and SHB columns. The 13 trailing
        ' commas leave the remaining 13 of the header's 19 columns empty.
        Assert.Contains(rows, Function(row) row.EndsWith(",Tx, 131,0,3,255,,,,,,,,,,,,,"))
        Assert.Contains(rows, Function(row) row.EndsWith(",Tx, 132,0,4,255,,,,,,,,,,,,,"))
    End Sub

    <Fact>
    Public Sub InchesChangeTheValuesRulerAndLabels()
        FormRun.WithForm(
            Sub(form)
                FormRun.Connect(form)
                ' Index 1 switches every shown length to inches. Judging by the counts asserted
                ' below, one inch is about 104,038.5 counts.
                form.cmbUnits.SelectedIndex = 1
                Pump(300)
                Assert.Equal("6.6598", form.txtZR.Text)
                ' 692,874 counts divided by 104,038.5 counts per inch gives 6.6598, shown here
                ' rounded to three decimals.
                Assert.Equal("6.660 in (692,874)", form.lblDispMax.Text)
                Assert.Equal("0.4", form.r1.Text)
                Assert.Equal("3.9", form.r10.Text)
                Assert.Equal("in", form.lblUnitsL1.Text)
                Assert.Equal("in", form.lblPosCommUnits.Text)
                form.txtPosAngle.Text = "1"
                ' These labels change as soon as the text is assigned, without pumping.
                Assert.Equal("(104,038)", form.lblAngleDec.Text)
                form.txtMA.Text = "2"
                Assert.Equal("(208,077)", form.lblCountL1.Text)
                ' 9,999,999 inches is far more counts than Int32 holds, so the count shown is
                ' capped at Int32.MaxValue.
                form.txtZR.Text = "9999999"
                Assert.Equal("(2,147,483,647)", form.lblCountL2.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ConfigurationTabStopsTheActuatorsReports()
        FormRun.WithForm(
            Sub(form)
                Dim unit As Actuator = FormRun.Connect(form)
                Assert.False(unit.ConfigMode)
                form.tabsSet.SelectedIndex = 1
                ' The mode change is seen on the actuator side only after a delay, so the test
                ' polls instead of asserting at once.
                WaitFor(Function() unit.ConfigMode, "configuration mode")
                form.tabsSet.SelectedIndex = 0
                WaitFor(Function() Not unit.ConfigMode, "the end of configuration mode")
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingStopsTheTimersAndClosesThePort()
        Dim port As Object = Nothing
        FormRun.WithForm(
            Sub(form)
                FormRun.Connect(form)
                ' The port is a private field read by name and held as Object, so IsOpen is
                ' reached by late binding.
                port = Member(form, "_COMPort")
                Assert.True(CBool(port.IsOpen))
                form.Close()
                ' The timers are already off when Close returns, but the port is only awaited.
                Assert.False(form.UpdateGUI.Enabled)
                Assert.False(form.ProcessValues.Enabled)
                WaitFor(Function() Not CBool(port.IsOpen), "the port to close")
            End Sub)
    End Sub

    <Fact>
    Public Sub ReceiverRestartsAFrameAtItsStartByteAndReadsSignedGroups()
        FormRun.WithForm(
            Sub(form)
                Dim unit As Actuator = FormRun.Connect(form)
                unit.Settings(1) = 0
                Pump(300)
                Dim port As Object = Member(form, "_COMPort")
                Dim frame() As Byte = {135, 0, 10, 1, 0, 1, 2, 3, 4, 0, 10, 2, 0, 0, 0, 0, 255}
                Dim deliver As Reflection.MethodInfo = port.GetType().GetMethod("Deliver", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                ' This short fragment starts with 135 and is cut off by the next frame's 135,
                ' which must restart assembly.
                deliver.Invoke(port, {New Byte() {135, 1, 0, 0}})
                deliver.Invoke(port, {frame})
                ' The position bytes 1,2,3,4,0 are base-128 digits, least significant first: 1 +
                ' 2·128 + 3·16,384 + 4·2,097,152 = 8,438,017. The result is negated here, where
                ' the sign byte before them is 0.
                WaitFor(Function() form.lblNumPos.Text = "(-8,438,017)", "the negative position")
                Assert.Equal("Speed: -3.369 mm/s", form.lblSRPM.Text)
                Assert.Equal("2 A", form.lblCurrent.Text)
            End Sub)
    End Sub

End Class
