' Handles the form's events for a serially driven linear motor: configuration and jog buttons, the
' position slider, logging and unit conversion. Most command handlers check a value the user
' entered in millimetres or inches, convert it to encoder counts with GetCounterValue, and pack it
' into a command array ending in a check byte. They then stage it with copyCommand and set
' haveNewCommand, and ProcessValues_Tick sends CommandByte on a later tick. UpdateGUI_Tick works
' the other way: it reads shared state such as Angle, statusByte, ErrorByte, Current, userMin and
' userMax and redraws the status controls and the ruler. Conversions use 16384 counts per pitch,
' and Pitch is reset to 1 wherever it is found to be 0.
Option Explicit On
Imports System.IO
Partial Public Class DCBL_Gui
    Inherits System.Windows.Forms.Form


#Region "        Config Button Handles"

    ''' <summary>
    ''' Sets the deceleration distance, sent with parameter code 4. TryParse writes 0 when it fails,
    ''' so unreadable text becomes 0.2 with no message. A value above the stroke, or a negative one,
    ''' is also replaced by 0.2 in the current units, and the label says why. The result is kept in
    ''' counts in lowAngle, which updateConfigBoxes shows again in units.
    ''' </summary>
    Private Sub btnABSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnABSet.Click
        lblABMessage.Text = "-"
        If Not Single.TryParse(txtAB.Text, lowAngleUnits) Then
            lowAngleUnits = 0.2
        End If
        If lowAngleUnits > GetUnitsValue(stroke) Then
            lowAngleUnits = 0.2
            lblABMessage.Text = "Exeeds Stroke Value. Set to 0.2 " & units
        End If
        If lowAngleUnits < 0 Then
            lowAngleUnits = 0.2
            lblABMessage.Text = "Bellow Minimum - set to 0.2" & units
        End If
        lowAngle = GetCounterValue(lowAngleUnits)
        ' Byte 1 selects the parameter being written. This file uses 0 for pitch, 4 for
        ' deceleration, 5 for minimum, 6 for maximum and 8 for units, and every configuration
        ' write here puts 1 in byte 2.
        CommConfig(1) = 4
        CommConfig(2) = 1
        ' Bytes 3 to 7 hold the count in five 7-bit groups, lowest group first, and the &H7F mask
        ' keeps every byte below 128. For example, 0.2 mm at a 1 mm pitch is 3277 counts, which
        ' gives byte 3 = 77 and byte 4 = 25, with the rest 0.
        CommConfig(3) = lowAngle And &H7F
        CommConfig(4) = (lowAngle >> 7) And &H7F
        CommConfig(5) = (lowAngle >> 14) And &H7F
        CommConfig(6) = (lowAngle >> 21) And &H7F
        CommConfig(7) = (lowAngle >> 28) And &H7F
        ' The check byte is computed over the filled array, so it has to be set after bytes 1 to
        ' 7.
        CommConfig(8) = getCommandCheckByte(CommConfig)
        copyCommand(CommConfig)
        ' The flag is raised only after the command is fully staged, because ProcessValues_Tick
        ' sends CommandByte as soon as it sees the flag.
        haveNewCommand = True

    End Sub

    ''' <summary>
    ''' Sets the maximum, parameter code 6. A value above the stroke, or at or below the current
    ''' minimum, falls back to the full stroke. Unreadable text parses as 0, which lands in that
    ''' same fallback whenever the minimum is not negative. Example: with a 100 mm stroke and a 5 mm
    ''' minimum, an entry of 3 becomes 100.
    ''' </summary>
    Private Sub btnZRSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZRSet.Click
        lblZRMessage.Text = "-"
        If Not Single.TryParse(txtZR.Text, maxAngle) Then
            maxAngle = 0

        End If
        If maxAngle > GetUnitsValue(stroke) Or maxAngle <= GetUnitsValue(userMin) Then
            maxAngle = GetUnitsValue(stroke)
            lblZRMessage.Text = "Exeeds Stroke Value or is less than Minimum. Set to stroke value"
        End If
        ' This branch is only reachable when the minimum, converted to units, is itself negative.
        If maxAngle < 0 Then
            maxAngle = GetUnitsValue(stroke)
            lblZRMessage.Text = "Less than zero. Set to stroke value"
        End If
        userMax = GetCounterValue(maxAngle)
        CommConfig(1) = 6
        CommConfig(2) = 1
        CommConfig(3) = userMax And &H7F
        CommConfig(4) = (userMax >> 7) And &H7F
        CommConfig(5) = (userMax >> 14) And &H7F
        CommConfig(6) = (userMax >> 21) And &H7F
        CommConfig(7) = (userMax >> 28) And &H7F

        CommConfig(8) = getCommandCheckByte(CommConfig)
        copyCommand(CommConfig)
        haveNewCommand = True

    End Sub

    ''' <summary>
    ''' Sets the minimum, parameter code 5. It must be below the current maximum and not above the
    ''' stroke, otherwise it becomes 0.2. The replacement 0.2 is not checked against the maximum
    ''' again.
    ''' </summary>
    Private Sub btnMASet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMASet.Click
        lblMAMessage.Text = "-"
        If Not Single.TryParse(txtMA.Text, minAngle) Then
            minAngle = 0.2
        End If
        If minAngle >= GetUnitsValue(userMax) Or minAngle > GetUnitsValue(stroke) Then
            minAngle = 0.2
            lblMAMessage.Text = "Exeeds Maximum or Stroke value. Set to 0.2 " & units
        End If
        If minAngle < 0 Then
            minAngle = 0.2
            lblMAMessage.Text = "Bellow Minimum. Set to 0.2 " & units
        End If
        userMin = GetCounterValue(minAngle)
        CommConfig(1) = 5
        CommConfig(2) = 1
        CommConfig(3) = userMin And &H7F
        CommConfig(4) = (userMin >> 7) And &H7F
        CommConfig(5) = (userMin >> 14) And &H7F
        CommConfig(6) = (userMin >> 21) And &H7F
        CommConfig(7) = (userMin >> 28) And &H7F
        CommConfig(8) = getCommandCheckByte(CommConfig)
        copyCommand(CommConfig)
        haveNewCommand = True
    End Sub

    ''' <summary>
    ''' Sends the combo box position as the units parameter, code 8. The local units string is not
    ''' changed here; cmbUnits_SelectedIndexChanged already changed it when the selection was made.
    ''' </summary>
    Private Sub btnUnitsSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnitsSet.Click
        Dim idx As Integer = cmbUnits.SelectedIndex

        CommConfig(1) = 8
        CommConfig(2) = 1
        CommConfig(3) = idx And &H7F
        CommConfig(4) = (idx >> 7) And &H7F
        CommConfig(5) = (idx >> 14) And &H7F
        CommConfig(6) = (idx >> 21) And &H7F
        CommConfig(7) = (idx >> 28) And &H7F
        CommConfig(8) = getCommandCheckByte(CommConfig)
        copyCommand(CommConfig)

        haveNewCommand = True


    End Sub

    ''' <summary>
    ''' The pitch is entered as a whole number of thousandths and sent as is. Pitch is updated
    ''' locally at once, and / gives a fractional result: 2500 becomes 2.5, so conversions from then
    ''' on use 16384 / 2.5 = 6553.6 counts per millimetre.
    ''' </summary>
    Private Sub btnPitchSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPitchSet.Click
        lblPitchMess.Text = "-"
        Dim pitchValue As Integer
        If Not Integer.TryParse(txtPitch.Text, pitchValue) Then
            pitchValue = 1000
            lblPitchMess.Text = "Value set to 1000 (1 mm)"
        End If
        Pitch = pitchValue / 1000

        CommConfig(1) = 0
        CommConfig(2) = 1
        CommConfig(3) = pitchValue And &H7F
        CommConfig(4) = (pitchValue >> 7) And &H7F
        CommConfig(5) = (pitchValue >> 14) And &H7F
        CommConfig(6) = (pitchValue >> 21) And &H7F
        CommConfig(7) = (pitchValue >> 28) And &H7F
        CommConfig(8) = getCommandCheckByte(CommConfig)
        copyCommand(CommConfig)
        haveNewCommand = True
    End Sub

#End Region

#Region "        Operate Tab (Manual) Control Handles"
    ''' <summary>
    ''' Builds the 10-byte move command CommAngle. Byte 1 is the mode, byte 2 the sign, bytes 3 to 7
    ''' the magnitude in 7-bit groups, byte 8 the speed and byte 9 the check byte. An item must be
    ''' selected in cmbAbsRel, because its text is read here.
    ''' </summary>
    Private Sub BtnPosSpin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPosSpin.Click
        Dim PosComm As Integer
        Dim posSpeed As Byte
        Dim posAngle As Single

        If Not Single.TryParse(txtPosAngle.Text, posAngle) Then
            posAngle = 0
        End If
        ' Byte.TryParse rejects negatives and values above 255, so those become speed 0. The check
        ' below then caps the speed at 127 so it fits in 7 bits.
        If Not Byte.TryParse(txtPosDuty.Text, posSpeed) Then
            posSpeed = 0
        End If

        lblAbsAngleMess.Text = "-"

        'Check if speed is more than 127
        If posSpeed > 127 Then
            posSpeed = 127
            lblAbsAngleMess.Text = "Speed Value Exceeds Maximum. Set to 127"
        End If


        ' In relative mode this count is an offset from the current Angle, not a target.
        PosComm = GetCounterValue(posAngle)

        '1 = absolute position
        '0 = relative position
        If cmbAbsRel.SelectedItem.ToString() = "Absolute" Then
            CommAngle(1) = 1
            If units = "mm" Then
                ' The slider works in hundredths of a millimetre, so 12.5 mm gives 1250 and 0.5 in
                ' gives 1270. Min and Max keep the assigned Value between the slider's Minimum and
                ' Maximum.
                PosCommand.Value = CInt(Math.Min(Math.Max(posAngle * 100, PosCommand.Minimum), PosCommand.Maximum))
            Else
                PosCommand.Value = CInt(Math.Min(Math.Max(25.4 * posAngle * 100, PosCommand.Minimum), PosCommand.Maximum))
            End If

        Else
            CommAngle(1) = 0
            ' In relative mode the slider shows the resulting absolute position. The millimetre
            ' value is rounded to a whole number before scaling by 100, so the slider lands on
            ' whole millimetres. Either way a target beyond the slider leaves it at its end.
            PosCommand.Value = Math.Min(Math.Max(100 * CInt((Angle + PosComm) * Pitch / 16384), PosCommand.Minimum), PosCommand.Maximum)
        End If

        '2 = sign: 1-plus, 0-minus
        If PosComm >= 0 Then
            CommAngle(2) = 1
        Else
            CommAngle(2) = 0
        End If
        'byte 3-7 = position in counter units
        PosComm = Math.Abs(PosComm)
        ' The sign has already gone into byte 2, so only the magnitude is packed.
        CommAngle(3) = PosComm And &H7F
        CommAngle(4) = (PosComm >> 7) And &H7F
        CommAngle(5) = (PosComm >> 14) And &H7F
        CommAngle(6) = (PosComm >> 21) And &H7F
        CommAngle(7) = (PosComm >> 28) And &H7F
        'byte 8 = speed
        CommAngle(8) = posSpeed
        'byte 9 = 7-bit cksum
        CommAngle(9) = getCommandCheckByte(CommAngle)


        'Send command to motor:
        copyCommand(CommAngle)
        haveNewCommand = True

    End Sub

    ''' <summary>
    ''' Dragging the slider selects the first mode entry, the same one RunList_Tick selects for
    ''' absolute moves, and writes the slider position back as units. For example, 1250 shows as
    ''' "12.50" in mm and 2540 shows as "1.00" in inches. Setting the text also updates the count
    ''' preview through txtPosAngle_TextChanged.
    ''' </summary>
    Private Sub PosCommand_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles PosCommand.Scroll
        cmbAbsRel.SelectedIndex = 0
        If units = "mm" Then
            txtPosAngle.Text = (PosCommand.Value / 100).ToString("N2")
        Else
            txtPosAngle.Text = (PosCommand.Value / (25.4 * 100)).ToString("N2")
        End If


    End Sub

    Private Sub PosCommand_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PosCommand.MouseUp
        ' Releasing the slider sends the move through BtnPosSpin_Click, using the text that the
        ' Scroll handler has just written.
        BtnPosSpin.PerformClick()
    End Sub

    Private Sub btnPosStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPosStop.Click
        sendStopComm()
    End Sub

    Private Sub btnClearErrors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearErrors.Click
        ' CommClrError is fixed apart from its check byte, which is recomputed before each send.
        CommClrError(2) = getCommandCheckByte(CommClrError)
        copyCommand(CommClrError)
        haveNewCommand = True
    End Sub

    ''' <summary>
    ''' The jog buttons share CommSpin: byte 1 is the speed, byte 2 the direction (1 forward, 0
    ''' reverse), byte 3 the check byte. btnFF and btnFR use the high speed box, btnF and btnR the
    ''' low one. Math.Abs removes a minus sign, since the direction comes from byte 2.
    ''' </summary>
    Private Sub btnFF_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFF.MouseDown
        Dim hSpeed As Integer = 0
        If Not Integer.TryParse(txtHSpeed.Text, hSpeed) Then
            hSpeed = 0
        End If

        If hSpeed > 127 Then
            hSpeed = 127
        End If

        CommSpin(2) = 1
        CommSpin(1) = Math.Abs(hSpeed)
        CommSpin(3) = getCommandCheckByte(CommSpin)
        copyCommand(CommSpin)
        haveNewCommand = True

    End Sub

    Private Sub btnFF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFF.MouseUp
        ' The motor is stopped on release only when chkJogStop is checked; otherwise the jog keeps
        ' running until a stop command is sent.
        If chkJogStop.Checked Then
            sendStopComm()
        End If
    End Sub

    Private Sub btnF_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnF.MouseDown
        Dim lSpeed As Integer = 0
        If Not Integer.TryParse(txtLSpeed.Text, lSpeed) Then
            lSpeed = 0
        End If

        If lSpeed > 127 Then
            lSpeed = 127
        End If

        CommSpin(2) = 1
        CommSpin(1) = Math.Abs(lSpeed)
        CommSpin(3) = getCommandCheckByte(CommSpin)
        copyCommand(CommSpin)
        haveNewCommand = True
    End Sub

    Private Sub btnF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnF.MouseUp
        If chkJogStop.Checked Then
            sendStopComm()
        End If
    End Sub

    Private Sub btnS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnS.Click
        sendStopComm()
    End Sub

    Private Sub btnR_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnR.MouseDown
        Dim lSpeed As Integer = 0
        If Not Integer.TryParse(txtLSpeed.Text, lSpeed) Then
            lSpeed = 0
        End If

        If lSpeed > 127 Then
            lSpeed = 127
        End If

        CommSpin(2) = 0
        CommSpin(1) = Math.Abs(lSpeed)
        CommSpin(3) = getCommandCheckByte(CommSpin)
        copyCommand(CommSpin)
        haveNewCommand = True
    End Sub

    Private Sub btnR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnR.MouseUp
        If chkJogStop.Checked Then
            sendStopComm()
        End If
    End Sub

    Private Sub btnFR_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFR.MouseDown
        Dim hSpeed As Integer = 0
        If Not Integer.TryParse(txtHSpeed.Text, hSpeed) Then
            hSpeed = 0
        End If

        If hSpeed > 127 Then
            hSpeed = 127
        End If

        CommSpin(2) = 0
        CommSpin(1) = Math.Abs(hSpeed)
        CommSpin(3) = getCommandCheckByte(CommSpin)
        copyCommand(CommSpin)
        haveNewCommand = True
    End Sub

    Private Sub btnFR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFR.MouseUp
        If chkJogStop.Checked Then
            sendStopComm()
        End If
    End Sub


#End Region

#Region "          Process Serial Communication Buffer Timer Message"

    ''' <summary>
    ''' Drives all serial transmission from a timer. When a connection first appears, haveConfig is
    ''' set before ReadFirstConfig runs, so the configuration read is started only once.
    ''' </summary>
    Private Sub ProcessValues_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProcessValues.Tick


        If commEstablished And (Not haveConfig) Then 'Read first all configurations
            haveConfig = True
            ReadFirstConfig()
        End If

        'Check if log buffer is full

        If logLineCounter >= 400 Then
            AppendStringToLog()
        Else
            ' commError is raised by displayError for error bits 2 to 4 and cleared only here, so
            ' the repeat of the last command happens only while chkAutoClear is checked.
            If chkAutoClear.Checked Then 'if autoclear is checked then resend the last command on error
                If commError Then
                    SendCommands(CommandByte)
                    commError = False
                End If

            End If

            ' A staged command goes out only while IsReceiving is false, and the flag is cleared
            ' once it has been sent.
            If haveNewCommand And Not IsReceiving Then
                SendCommands(CommandByte)
                haveNewCommand = False
            ElseIf talkInterval = 0 And Not configMode Then 'check if automatis status is set

                ' With no talk interval and outside configuration mode, each tick still sends something:
                ' CommandByte is repeated when it starts with 129, 1, and otherwise a NOP replaces
                ' it.
                If (CommandByte(0) = 129) And (CommandByte(1) = 1) Then
                    SendCommands(CommandByte)
                    haveNewCommand = False
                Else
                    ' After this, CommandByte holds the NOP, so the last-command label in
                    ' UpdateGUI_Tick shows the NOP.
                    copyCommand(CommNOP)
                    SendCommands(CommandByte)
                    haveNewCommand = False
                End If

            End If '----End of IF for checking for newCommands

        End If

    End Sub
#End Region

#Region "      Process Update Graphics and New Values to GUI Timer message"

    ''' <summary>
    ''' Refreshes the form from the shared motor state. countsPerMm is recomputed first, so every
    ''' conversion below uses the current Pitch.
    ''' </summary>
    Private Sub UpdateGUI_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateGUI.Tick
        Dim posMax As Integer
        Dim posMin As Integer
        Dim posCurr As Integer
        Dim strCmdByte As String = ""

        'Verify that the user enters the right pitch value
        If Pitch = 0 Then
            Pitch = 1
        End If

        ' 16384 counts per pitch, so a 2.5 mm pitch gives 6553.6 counts per millimetre. Inch values
        ' are converted by 25.4 separately.
        countsPerMm = 16384 / Pitch

        'Add 1 to the count of silent ticks (if it is coming to the maximum value), set it to 13
        silentTicks += 1
        ' Wrapping back to 13 keeps the counter from overflowing while leaving it above 12, so the
        ' indicator stays red.
        If silentTicks > 10000 Then
            silentTicks = 13
        End If

        If silentTicks > 12 Then
            btnMotStatus.BackColor = Color.Red
            lblMotorStatus.Text = "Not Sending"
        Else
            btnMotStatus.BackColor = Color.LightGreen
            lblMotorStatus.Text = "Sending"
        End If

        strCmdByte = String.Join(",", CommandByte)

        ' updateConfigBoxes runs before statusChanged is cleared below, so it can still see the
        ' flag when it decides whether to update the units combo box.
        If configChanged Then
            updateConfigBoxes()
            configChanged = False
        End If

        If statusChanged Then
            statusChanged = False
        End If

        ' These two calls have to come first: parse_flags sets brakeOn, positionReached,
        ' encoderOk, WhipLash, L1 and L2, which the colour blocks further down read.
        displayError()      'Parse and display error byte on form
        parse_flags()       'Parse and display status byte on form
        updateRuller()      'Update the ruller on the form according to units of measrute (mm or inches)

        lblStatus.Text = strStatus              'Status Message
        lblLastCommand.Text = strCmdByte        'Display last command sento to the motor (just for debuggin)
        ' The speed is scaled by 100 and rounded to whole counts by CInt before GetUnitsValue
        ' converts it to units per second.
        lblSRPM.Text = "Speed: " & GetUnitsValue(CInt(motorSpeed * 100)).ToString("N3") & " " & units & "/s"

        ' For example, a raw Current of 266 displays as (266 - 102) / 82 = 2.0 A.
        currentDisplay = (Current - 102) / 82

        lblCurrent.Text = Math.Round(currentDisplay, 3) & " A"
        CurrentGauge.Value = currentDisplay

        ' The track bar always works in hundredths of whole millimetres, whatever units are shown,
        ' and is held between 0 and 17000. At a 1 mm pitch, an Angle of 204800 is 12.5 mm; CInt
        ' rounds half to even, giving 12, so the value is 1200.
        posCurr = 100 * CInt(Angle / countsPerMm)
        If posCurr < 0 Then
            posCurr = 0
        End If
        If posCurr > 17000 Then
            posCurr = 17000
        End If
        PosTrack.Value = posCurr
        lblCurrAngle.Text = "Position Feedback: " & GetUnitsValue(CInt(Angle)).ToString("N3") & " " & units
        lblNumPos.Text = "(" & Angle.ToString("N0") & ")"

        'Get the mininum and maximum lines to mark the 'Operating Range' on the ruler
        posMin = CInt(userMin / countsPerMm)
        posMax = CInt(userMax / countsPerMm)


        're Draw the Operating Range bar on the ruler
        btnAlwBand.Location = New Point(CInt(20 + posMin * 3.947), btnAlwBand.Location.Y)
        btnAlwBand.Width = CInt((posMax - posMin) * 3.947)
        btnMinRuller.Location = New Point(CInt(15 + posMin * 3.947), btnMinRuller.Location.Y)
        btnMaxRuller.Location = New Point((btnAlwBand.Location.X + CInt((posMax - posMin) * 3.947)), btnMaxRuller.Location.Y)

        lblUnitsL1.Text = units
        lblUnitsL2.Text = units
        lblUnitsStroke.Text = units
        lblUnitsDecel.Text = units
        lblPosCommUnits.Text = units


        lblDispMin.Text = GetUnitsValue(userMin).ToString("N3") & " " & units & " (" & userMin.ToString("N0") & ")"
        lblDispMax.Text = GetUnitsValue(userMax).ToString("N3") & " " & units & " (" & userMax.ToString("N0") & ")"

        ' The position-reached flag also colours the operating band.
        If positionReached = 0 Then
            btnPosReached.BackColor = Color.LightGray
            btnAlwBand.BackColor = Color.White
        Else
            btnPosReached.BackColor = Color.LightGreen
            btnAlwBand.BackColor = Color.LightGreen
        End If

        If encoderOk = 0 Then
            btnEncWarn.BackColor = Color.Orange
        Else
            btnEncWarn.BackColor = Color.LightGray
        End If

        If brakeOn = 0 Then
            btnBrake.BackColor = Color.Gray
        Else
            btnBrake.BackColor = Color.LightGreen
        End If

        If WhipLash = 0 Then
            btnWL.BackColor = Color.LightGray
        Else
            btnWL.BackColor = Color.LightGreen
        End If

        ' The L1 and L2 flags also colour the min and max ruler markers.
        If L1 = 0 Then
            btnL1.BackColor = Color.LightGray
            btnMinRuller.BackColor = Color.White
        Else
            btnL1.BackColor = Color.LightGreen
            btnMinRuller.BackColor = Color.DarkOrange
        End If

        If L2 = 0 Then
            btnL2.BackColor = Color.LightGray
            btnMaxRuller.BackColor = Color.White
        Else
            btnL2.BackColor = Color.LightGreen
            btnMaxRuller.BackColor = Color.DarkOrange
        End If

    End Sub
    ''' <summary>
    ''' Relabels the ruler marks r1 to r17 on TabOperate, which must all exist. In mm the labels
    ''' read 10 to 170. In inches each label is divided by 25.4, so r1 reads 0.4 and r17 reads 6.7.
    ''' </summary>
    Public Sub updateRuller()
        Dim intCount As Integer

        If units = "mm" Then
            For intCount = 1 To 17
                TabOperate.Controls("r" & intCount).Text = "" & intCount * 10
            Next
        Else
            For intCount = 1 To 17
                TabOperate.Controls("r" & intCount).Text = ((intCount * 10) / 25.4).ToString("N1")
            Next
        End If

    End Sub

    ''' <summary>
    ''' Shows the stored counts in the current units. Setting each box raises its TextChanged
    ''' handler, which refreshes the matching count label. The pitch is shown in thousandths again.
    ''' </summary>
    Public Sub updateConfigBoxes()

        txtMA.Text = GetUnitsValue(userMin).ToString("N4")
        txtZR.Text = GetUnitsValue(userMax).ToString("N4")
        txtLA.Text = GetUnitsValue(stroke).ToString("N4")
        txtLS.Text = "" & lowSpeed
        txtDB.Text = "" & deadBand
        txtTB.Text = "" & talkInterval
        txtAB.Text = GetUnitsValue(lowAngle).ToString("N4")
        txtPitch.Text = "" & Pitch * 1000
        If statusChanged = True Then
            ' This only changes the selection when it differs from the current one, so the
            ' SelectedIndexChanged call back into this method does not repeat.
            cmbUnits.SelectedIndex = cmbUnits.FindStringExact(units)        'If units changed through the pendant then update the selection of the units
        End If
    End Sub

    ''' <summary>
    ''' BitArray numbers the bits from the least significant one. For example, a statusByte of 34
    ''' sets bits 1 and 5, which gives positionReached = 1 and L1 = 1. Because bit 0 is clear,
    ''' brakeOn becomes 1, since that bit is read inverted. Bits 3 and 7 are not used.
    ''' </summary>
    Public Sub parse_flags()
        Dim statusBits As BitArray
        Dim statusBytes(0) As Byte
        statusBytes(0) = statusByte
        statusBits = New BitArray(statusBytes)

        If statusBits.Get(0) Then
            brakeOn = 0
        Else
            brakeOn = 1
        End If

        If statusBits.Get(1) Then
            positionReached = 1
        Else
            positionReached = 0
        End If

        If statusBits.Get(2) Then
            encoderOk = 1
        Else
            encoderOk = 0
        End If

        If statusBits.Get(4) Then
            WhipLash = 1
        Else
            WhipLash = 0
        End If

        If statusBits.Get(5) Then
            L1 = 1
        Else
            L1 = 0
        End If

        If statusBits.Get(6) Then
            L2 = 1
        Else
            L2 = 0
        End If
    End Sub

    ''' <summary>
    ''' ErrorByte is stored in an Integer array, so the BitArray holds 32 bits, of which bits 0 to
    ''' 10 light controls b0 to b10 in grpMotor. For example, a value of 12 sets bits 2 and 3: b2
    ''' and b3 turn red and commError is raised. Nothing here clears commError.
    ''' </summary>
    Public Sub displayError()
        Dim bitIndex As Byte
        Dim errorBits As BitArray
        Dim errorValues(0) As Integer
        errorValues(0) = ErrorByte
        errorBits = New BitArray(errorValues)

        For bitIndex = 0 To 10
            If errorBits.Get(bitIndex) Then
                Me.Controls("grpMotor").Controls("b" & bitIndex).BackColor = Color.Red
                If bitIndex >= 2 And bitIndex <= 4 Then
                    commError = True
                End If
            Else
                Me.Controls("grpMotor").Controls("b" & bitIndex).BackColor = Color.LightGreen
            End If
        Next
    End Sub

#End Region

#Region "        Logging Handles"

    Private Sub txtPosAngle_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPosAngle.Enter
        ' While the position box has focus, pressing Enter sends the move.
        Me.AcceptButton = BtnPosSpin
    End Sub

    Private Sub btnStartLogging_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartLogging.Click
        If Trim(txtLogFile.Text) = "" Then
            MsgBox("Please specify a file name", MsgBoxStyle.OkOnly)
        Else
            ' The log lives in the application folder. The header is appended rather than
            ' overwritten, so starting again on the same file adds another header line.
            logFile = Application.StartupPath & "\" & Trim(txtLogFile.Text)
            isLogging = True
            LogWriteHeader()
        End If
    End Sub

    Private Sub LogWriteHeader()
        Dim header As String = "TimeStamp,RxTx,MsgType,SSign,SLB,SHB,PSign,P0,P1,P2,P3,P4,CLB,CHB,F,EL,EH,Chk,Term" & vbCrLf
        My.Computer.FileSystem.WriteAllText(logFile, header, True)
    End Sub

    Private Sub LogWriteRxString()
        Dim rxLine As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & ",Rx, " & strStatus & vbCrLf
        logString &= rxLine
        logLineCounter += 1
    End Sub

    ''' <summary>
    ''' Pads each Tx line with empty fields. With a 10-byte CommandByte, 19 - 10 - 2 = 7 commas are
    ''' added, which gives 19 fields, the same as the header.
    ''' </summary>
    Private Sub LogWriteTxString()
        Dim txValues As String = String.Join(",", CommandByte)
        For padCount As Integer = 1 To 19 - CommandByte.Length - 2
            txValues &= ","
        Next
        Dim txLine As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & ",Tx, " & txValues & vbCrLf
        logString &= txLine
        logLineCounter += 1
    End Sub

    ''' <summary>
    ''' Appends the buffered lines to the file, then empties the buffer and resets the counter that
    ''' ProcessValues_Tick checks against 400.
    ''' </summary>
    Private Sub AppendStringToLog()
        My.Computer.FileSystem.WriteAllText(logFile, logString, True)
        logString = ""
        logLineCounter = 0
    End Sub

    Private Sub btnStopLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopLog.Click
        isLogging = False
        ' This flushes whatever is buffered below the 400-line threshold, once a log was started.
        If logFile <> "" Then AppendStringToLog()
    End Sub

    ''' <summary>
    ''' The list is read again on every tick. Entries that fail to parse become 0, so "10,20,x" runs
    ''' 10, 20 and 0. The handler is called directly, not through a click.
    ''' </summary>
    Private Sub RunList_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RunList.Tick
        If Not AutoRun.Checked Then
            Exit Sub
        End If
        ' Each tick sends the next position of the list as an absolute move, back to the first
        ' after the last.
        Dim values() As String = Trim(txtARValues.Text).Split(","c)
        ReDim ListPositions(values.Length - 1)
        For index As Integer = 0 To values.Length - 1
            Single.TryParse(values(index), ListPositions(index))
        Next
        If auto_index >= ListPositions.Length Then
            auto_index = 0
        End If
        cmbAbsRel.SelectedIndex = 0
        txtPosAngle.Text = ListPositions(auto_index).ToString()
        BtnPosSpin_Click(BtnPosSpin, EventArgs.Empty)
        auto_index = auto_index + 1
    End Sub

    Private Sub txtARValues_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtARValues.TextChanged
        ' Any edit to the list stops the automatic run.
        AutoRun.Checked = False
    End Sub

    Private Sub btnCfgGetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCfgGetAll.Click
        GetAllConfig()
    End Sub

#End Region

#Region "        Settings Tab Handles"

    ''' <summary>
    ''' DrawItem is raised only when the tab control is owner-drawn. The selected tab is drawn bold
    ''' on white and the others as plain text, and every brush, font and format created here is
    ''' disposed.
    ''' </summary>
    Private Sub TabSet_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabsSet.DrawItem
        Dim backBrush As SolidBrush
        Dim tabBounds As Rectangle
        Dim currentTab As TabPage = tabsSet.TabPages(e.Index)
        tabBounds = tabsSet.GetTabRect(e.Index)
        Dim textFormat As StringFormat
        Dim textBrush As SolidBrush = New SolidBrush(Color.Navy)
        backBrush = New SolidBrush(Color.White)
        textFormat = New StringFormat()
        textFormat.Alignment = StringAlignment.Center
        textFormat.LineAlignment = StringAlignment.Center
        If Convert.ToBoolean(e.State And DrawItemState.Selected) Then
            Dim boldFont As Font = New Font(tabsSet.Font.Name, tabsSet.Font.Size, FontStyle.Bold)
            e.Graphics.FillRectangle(backBrush, tabBounds)
            e.Graphics.DrawString(currentTab.Text, boldFont, textBrush, tabBounds, textFormat)
            boldFont.Dispose()
        Else
            e.Graphics.DrawString(currentTab.Text, e.Font, textBrush, tabBounds, textFormat)
        End If
        textBrush.Dispose()
        backBrush.Dispose()
        textFormat.Dispose()
    End Sub

    ''' <summary>
    ''' Captures the current position as the minimum. Config mode is entered and sent straight away
    ''' rather than through the timer. haveNewCommand is cleared so that ProcessValues_Tick, which
    ''' may run during DoEvents, does not send the same bytes again. Each Sleep blocks the UI thread
    ''' for 200 ms before the next step. The write itself goes out directly with
    ''' SendCommands(CommConfig), and then config mode is left the same way.
    ''' </summary>
    Private Sub btnSetMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetMin.Click
        StartStopConfig(1)
        haveNewCommand = False
        SendCommands(CommandByte)
        Application.DoEvents()
        System.Threading.Thread.Sleep(200)
        userMin = CInt(Angle)
        CommConfig(1) = 5
        CommConfig(2) = 1
        CommConfig(3) = userMin And &H7F
        CommConfig(4) = (userMin >> 7) And &H7F
        CommConfig(5) = (userMin >> 14) And &H7F
        CommConfig(6) = (userMin >> 21) And &H7F
        CommConfig(7) = (userMin >> 28) And &H7F
        CommConfig(8) = getCommandCheckByte(CommConfig)
        SendCommands(CommConfig)
        Application.DoEvents()
        System.Threading.Thread.Sleep(200)
        StartStopConfig(0)
        haveNewCommand = False
        SendCommands(CommandByte)
    End Sub

    Private Sub btnClrMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClrMin.Click
        StartStopConfig(1)
        haveNewCommand = False
        SendCommands(CommandByte)
        Application.DoEvents()
        System.Threading.Thread.Sleep(200)
        ' Clearing sends a minimum of zero counts through the same config-mode sequence.
        userMin = 0
        CommConfig(1) = 5
        CommConfig(2) = 1
        CommConfig(3) = 0
        CommConfig(4) = 0
        CommConfig(5) = 0
        CommConfig(6) = 0
        CommConfig(7) = 0
        CommConfig(8) = getCommandCheckByte(CommConfig)
        SendCommands(CommConfig)
        Application.DoEvents()
        System.Threading.Thread.Sleep(200)
        StartStopConfig(0)
        haveNewCommand = False
        SendCommands(CommandByte)
    End Sub

    ''' <summary>
    ''' Same sequence as setting the minimum, but with parameter code 6 and 150 ms pauses.
    ''' </summary>
    Private Sub btnSetMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetMax.Click
        StartStopConfig(1)
        haveNewCommand = False
        SendCommands(CommandByte)
        Application.DoEvents()
        System.Threading.Thread.Sleep(150)
        userMax = CInt(Angle)
        CommConfig(1) = 6
        CommConfig(2) = 1
        CommConfig(3) = userMax And &H7F
        CommConfig(4) = (userMax >> 7) And &H7F
        CommConfig(5) = (userMax >> 14) And &H7F
        CommConfig(6) = (userMax >> 21) And &H7F
        CommConfig(7) = (userMax >> 28) And &H7F
        CommConfig(8) = getCommandCheckByte(CommConfig)
        SendCommands(CommConfig)
        Application.DoEvents()
        System.Threading.Thread.Sleep(150)
        StartStopConfig(0)
        haveNewCommand = False
        SendCommands(CommandByte)
    End Sub

    Private Sub btnClrMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClrMax.Click
        StartStopConfig(1)
        haveNewCommand = False
        SendCommands(CommandByte)
        Application.DoEvents()
        System.Threading.Thread.Sleep(150)
        ' The cleared maximum sits 50 counts inside the stroke; a stroke of 163840 gives 163790.
        userMax = stroke - 50
        CommConfig(1) = 6
        CommConfig(2) = 1
        CommConfig(3) = userMax And &H7F
        CommConfig(4) = (userMax >> 7) And &H7F
        CommConfig(5) = (userMax >> 14) And &H7F
        CommConfig(6) = (userMax >> 21) And &H7F
        CommConfig(7) = (userMax >> 28) And &H7F
        CommConfig(8) = getCommandCheckByte(CommConfig)
        SendCommands(CommConfig)
        Application.DoEvents()
        System.Threading.Thread.Sleep(150)
        StartStopConfig(0)
        haveNewCommand = False
        SendCommands(CommandByte)
    End Sub

    Private Sub tabsSet_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabsSet.SelectedIndexChanged
        ' The tab index is passed as is: 0 for the first tab, 1 for the second, and so on.
        StartStopConfig(tabsSet.SelectedIndex)
    End Sub

    Private Sub cmbUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUnits.SelectedIndexChanged
        ' units changes locally at once, and the boxes show the same counts in the new unit. For
        ' example, 163840 counts at a 1 mm pitch changes from 10.0000 mm to 0.3937 in.
        units = cmbUnits.SelectedItem.ToString()
        updateConfigBoxes()
    End Sub

#End Region

#Region "        Units Conversion"

    ''' <summary>
    ''' Converts a value in the current units to counts. countsPerMm is recomputed on every call, so
    ''' it follows any change to Pitch.
    ''' </summary>
    Private Function GetCounterValue(ByVal unitsValue As Single) As Integer
        If Pitch = 0 Then
            Pitch = 1
        End If
        countsPerMm = 16384 / Pitch
        Dim counterValue As Integer
        If units = "mm" Then
            ' At a 1 mm pitch, 10 mm gives 163840 counts and 1 inch gives 25.4*16384 = 416153.6,
            ' rounded to 416154. Convert.ToInt32 rounds halves to even. Values beyond the Integer
            ' range are held at plus or minus Integer.MaxValue, so Math.Abs of the result is safe.
            counterValue = Convert.ToInt32(Math.Min(Math.Max(CDbl(unitsValue * countsPerMm), -Integer.MaxValue), Integer.MaxValue))
        Else
            counterValue = Convert.ToInt32(Math.Min(Math.Max(25.4 * unitsValue * countsPerMm, -Integer.MaxValue), Integer.MaxValue))
        End If
        Return counterValue
    End Function

    ''' <summary>
    ''' The inverse of GetCounterValue, rounded to 4 decimals. For example, 3277 counts at a 1 mm
    ''' pitch gives 0.2 mm, so 0.2 survives a round trip.
    ''' </summary>
    Private Function GetUnitsValue(ByVal counterValue As Integer) As Single
        If Pitch = 0 Then
            Pitch = 1
        End If
        countsPerMm = 16384 / Pitch
        Dim unitsValue As Single
        If units = "mm" Then
            unitsValue = CSng(Math.Round(counterValue / countsPerMm, 4))
        Else
            unitsValue = CSng(Math.Round(counterValue / (25.4 * countsPerMm), 4))
        End If
        Return unitsValue
    End Function

    ''' <summary>
    ''' Shows a live count preview while the user types. When the text does not parse, the label
    ''' keeps its previous value.
    ''' </summary>
    Private Sub txtMA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMA.TextChanged
        Dim counterValue As Integer
        Dim unitsValue As Single
        If Not Single.TryParse(txtMA.Text, unitsValue) Then
            unitsValue = 0
        Else
            counterValue = GetCounterValue(unitsValue)
            lblCountL1.Text = "(" & counterValue.ToString("N0") & ")"
        End If
    End Sub

    Private Sub txtZR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZR.TextChanged
        Dim counterValue As Integer
        Dim unitsValue As Single
        If Not Single.TryParse(txtZR.Text, unitsValue) Then
            unitsValue = 0
        Else
            counterValue = GetCounterValue(unitsValue)
            lblCountL2.Text = "(" & counterValue.ToString("N0") & ")"
        End If
    End Sub

    Private Sub txtLA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLA.TextChanged
        Dim counterValue As Integer
        Dim unitsValue As Single
        If Not Single.TryParse(txtLA.Text, unitsValue) Then
            unitsValue = 0
        Else
            counterValue = GetCounterValue(unitsValue)
            lblCountStroke.Text = "(" & counterValue.ToString("N0") & ")"
        End If
    End Sub

    Private Sub txtAB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAB.TextChanged
        Dim counterValue As Integer
        Dim unitsValue As Single
        If Not Single.TryParse(txtAB.Text, unitsValue) Then
            unitsValue = 0
        Else
            counterValue = GetCounterValue(unitsValue)
            lblCountDecel.Text = "(" & counterValue.ToString("N0") & ")"
        End If
    End Sub

    ''' <summary>
    ''' When parsing fails, counterValue stays 0, so the label shows (0) in absolute mode or the
    ''' current Angle in relative mode, where the target is Angle plus the offset.
    ''' </summary>
    Private Sub txtPosAngle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPosAngle.TextChanged
        Dim counterValue As Integer
        Dim unitsValue As Single
        If Not Single.TryParse(txtPosAngle.Text, unitsValue) Then
            unitsValue = 0
        Else
            counterValue = GetCounterValue(unitsValue)
        End If
        If cmbAbsRel.SelectedItem.ToString() = "Absolute" Then
            lblAngleDec.Text = "(" & counterValue.ToString("N0") & ")"
        Else
            lblAngleDec.Text = "(" & (Angle + counterValue).ToString("N0") & ")"
        End If
    End Sub

#End Region
End Class
'----    End of Class allocation
'---    End of Namespace
