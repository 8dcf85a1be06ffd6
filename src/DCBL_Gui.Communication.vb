' Serial-link code for the form: it opens the port chosen in the combo box at 19200 bit/s, gathers
' 17-byte frames that start with 0x87 (status) or 0x90 (configuration reply), and decodes them
' into shared form fields. Receiver collects bytes in RXArray and RXCnt across DataReceived events
' and hands each complete frame to ParseMessage. Outgoing commands are built by filling a
' prototype array (CommConfig, CommStatusOnOff, CommStop), writing its XOR check byte, and copying
' it into CommandByte. Most handlers then only raise haveNewCommand, while GetConfigById writes at
' once through SendCommands. Configuration reads depend on DoEvents and Sleep pauses, because
' replies must arrive before countConfigMess is checked.
Imports System.Threading
Imports System.IO.Ports

Partial Public Class DCBL_Gui
    Inherits System.Windows.Forms.Form

    'Communication Protocol
    Private Sub Receiver(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles COMPort.DataReceived

        ' IsReceiving stays True from the first byte until a full frame has been collected, even
        ' across several DataReceived events.
        IsReceiving = True
        ' One event may bring part of a frame or more than one frame. The loop drains whatever is
        ' buffered, and RXCnt carries a partial frame over to the next event.
        Do
            Try
                ' If the read fails, the loop ends and the partial frame stays in RXArray and
                ' RXCnt.
                RXByte = COMPort.ReadByte()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Do
            End Try

            ' A header byte always restarts the frame at index 0. Data bytes are decoded as 7-bit
            ' digits, so values below 0x80 cannot be mistaken for a header.
            If (RXByte = &H87 Or RXByte = &H90) Then RXCnt = 0

            ' RXCnt is reset before it passes 16, so RXArray needs at least 17 elements.
            RXArray(RXCnt) = RXByte
            RXCnt = RXCnt + 1

            ' Storing the 17th byte (index 16) makes RXCnt 17, which completes the frame.
            If RXCnt > 16 Then

                RXCnt = 0
                IsReceiving = False
                statusChanged = True

            End If

            ' The port can be closed while this loop runs, by PortSelection or on form close, and
            ' BytesToRead throws on a closed port.
            If Not COMPort.IsOpen Then Exit Do

        Loop While COMPort.BytesToRead <> 0

        ' strStatus holds the bytes as comma-separated decimal numbers, for example "135,1,5,…".
        If (statusChanged) Then
            'populate status string
            strStatus = String.Join(",", RXArray)


            'save to log
            If (isLogging) Then
                LogWriteRxString()

            End If

            commEstablished = True

            'leave communication to another thread
            Dim myThread As New Thread(AddressOf ParseMessage)
            ' The thread is joined at once, so parsing runs to completion before Receiver returns.
            ' This handler therefore cannot overwrite RXArray mid-parse.
            myThread.Start()
            myThread.Join()

        End If

        ' silentTicks is zeroed on every DataReceived event, including events that brought only
        ' part of a frame.
        silentTicks = 0

    End Sub


    ''' <summary>
    ''' Status frame layout: byte 1 gives the speed sign (0 means negative), bytes 2–3 the speed,
    ''' byte 4 the angle sign, bytes 5–9 the angle, bytes 10–11 the current, byte 12 the status, and
    ''' bytes 13–14 the error. Multi-byte values are base-128 with the low digit first.
    ''' </summary>
    Private Sub ParseMessage()

        If RXArray(0) = &H87 Then


            ' Any status frame zeroes countConfigMess, so GetAllConfig's tally counts only replies
            ' received after the last status frame.
            countConfigMess = 0
            ' For example, byte 2 = 5 and byte 3 = 2 give 5 + 256 = 261.
            motorSpeed = RXArray(2) + 128 * RXArray(3)
            'adjust speed if CCW
            If (RXArray(1) = 0) Then motorSpeed = motorSpeed * -1

            ' The multipliers are 128², 128³ and 128⁴. Because they are Double literals, the
            ' five-digit sum is computed as Double rather than Integer. For example, bytes 5–9 =
            ' 0,0,1,0,0 give 16384.
            Angle = RXArray(5) + 128 * RXArray(6) + 16384.0 * RXArray(7) + 2097152.0 * RXArray(8) + 268435456.0 * RXArray(9)
            'adjust Angle if motor runs in neg direction
            If (RXArray(4) = 0) Then Angle = Angle * -1

            Current = RXArray(10) + 128 * RXArray(11)
            statusByte = RXArray(12)
            ErrorByte = RXArray(13) + 128 * RXArray(14)

        ElseIf RXArray(0) = &H90 Then
            countConfigMess = countConfigMess + 1
            Dim configId As Integer = RXArray(1)

            ' This uses the same five-digit base-128 decoding as the angle, but starts at byte 4
            ' and has no sign byte, so the sum is never negative.
            Dim configValue As Int32 = RXArray(4) + 128 * RXArray(5) + 16384.0 * RXArray(6) + 2097152.0 * RXArray(7) + 268435456.0 * RXArray(8)
            ' The ids match those sent by GetConfigById. An id outside 0–8 updates no field, but
            ' still sets ErrorByte and configChanged.
            Select Case configId
                Case 0
                    ' `/` is floating division, so a reply of 2500 gives 2.5 before the value is
                    ' stored in Pitch.
                    Pitch = configValue / 1000
                Case 1
                    talkInterval = configValue
                Case 2
                    deadBand = configValue
                Case 3
                    lowSpeed = configValue
                Case 4
                    lowAngle = configValue
                Case 5
                    userMin = configValue
                Case 6
                    userMax = configValue
                Case 7
                    stroke = configValue
                Case 8
                    If configValue = 0 Then units = "mm" Else units = "in"
            End Select


            ErrorByte = RXArray(13) + 128 * RXArray(14)
            configChanged = True


        End If

    End Sub

    ''' <summary>
    ''' Changing the selection always closes any open port (after dropping RTS/DTR and stopping
    ''' ProcessValues), then tries to open the newly named port.
    ''' </summary>
    Private Sub PortSelection(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMPortsBox.SelectedIndexChanged
        ConnLamp.BackColor = Color.Gray

        If COMPort.IsOpen Then
            COMPort.RtsEnable = False
            COMPort.DtrEnable = False
            ProcessValues.Stop()
            ClosePort()
            ' The pause lets pending UI events run and gives the port time to be released before
            ' it is reopened.
            Application.DoEvents()
            Thread.Sleep(200)
        End If

        COMPort.PortName = COMPortsBox.Text
        COMPort.BaudRate = 19200
        Try
            COMPort.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' DiscardNull stays False because 0x00 is meaningful data, for example a 0 sign byte
        ' meaning negative.
        COMPort.DiscardNull = False

        lblFlowControl.Text = "Flow Control: " & COMPort.Handshake.ToString()
        lblBaudRate.Text = "Bit Rate (bit/s): " & COMPort.BaudRate.ToString()
        lblDataBits.Text = "Data Bits: " & COMPort.DataBits.ToString()
        lblParity.Text = "Parity: " & COMPort.Parity.ToString()

        ' The timers start only if Open succeeded. After a failed open, the lamp stays gray and no
        ' polling starts.
        If COMPort.IsOpen Then
            ConnLamp.BackColor = Color.LightGreen
            ProcessValues.Start()
            RunList.Start()

        End If
    End Sub

    Private Sub DCBL_Gui_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim serial_port As String
        For Each serial_port In My.Computer.Ports.SerialPortNames

            COMPortsBox.Items.Add(serial_port)
        Next serial_port

        ' Setting Sorted after the items are added still sorts the existing list.
        COMPortsBox.Sorted = True

        ConnLamp.BackColor = Color.Gray
        btnMotStatus.BackColor = Color.Gray
        lblMotorStatus.Text = "-"
        UpdateGUI.Start()
        frmMessage.Hide()


    End Sub

    ''' <summary>
    ''' StartStopConfig only stages its command and raises haveNewCommand. The pauses leave time on
    ''' both sides of the reads before configuration mode is switched off again.
    ''' </summary>
    Private Sub ReadFirstConfig()
        tabsSet.SelectedIndex = 1
        StartStopConfig(1)
        Application.DoEvents()
        Thread.Sleep(200)
        GetAllConfig()
        updateConfigBoxes()
        Application.DoEvents()
        Thread.Sleep(200)
        StartStopConfig(0)
        tabsSet.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' GetAllConfig sends the nine read requests for ids 0–8 directly, 250 ms apart. The progress
    ''' bar rises by 11 per request, so it ends at 99.
    ''' </summary>
    Private Sub GetAllConfig()
        Dim progValue As Integer = 0
        frmMessage.Show()
        frmMessage.Location = New Point(Me.Location.X + 250, Me.Location.Y + 150)
        countConfigMess = 0
        For index As Integer = 0 To 8
            GetConfigById(index)
            progValue = progValue + 11
            frmMessage.progEeprom.Value = progValue
            Application.DoEvents()
            Thread.Sleep(250)
        Next
        frmMessage.Hide()
        ' The warning appears only if fewer than 8 of the 9 requests received a 0x90 reply.
        If countConfigMess < 8 Then
            MsgBox("One or more configuration settings could not be read." & vbLf & "Check Actuator power and connections." & vbLf & _
                   "Go to Cofiguration and try 'Get All'", MsgBoxStyle.Exclamation, "Config reading error")
        End If
    End Sub


    Private Sub ClosePort()


        ' Closing is skipped when the port is already closed. If discarding the buffers fails, a
        ' message is shown but Close still runs.
        If COMPort.IsOpen = True Then
            Try
                COMPort.DiscardInBuffer()
                COMPort.DiscardOutBuffer()
            Catch ex As Exception
                MsgBox("ClosePort()" & ex.Message)
            End Try


            COMPort.Close()

        End If


    End Sub


    Private Sub DCBL_Gui_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        UpdateGUI.Stop()
        ProcessValues.Stop()
        ' A log still running is flushed, so the rows buffered since its last flush are kept.
        If isLogging Then AppendStringToLog()

        Application.DoEvents()
        Thread.Sleep(200)

        ' The port is closed on a separate thread that is not joined, so closing the form does not
        ' wait for it.
        Dim myThread As New Threading.Thread(AddressOf ClosePort)
        myThread.Start()

    End Sub

    Private Sub SendCommands(ByVal commandToSend() As Byte)

        ' On a closed port, nothing is written or logged; only the warning box appears.
        If COMPort.IsOpen Then
            Try
                COMPort.Write(commandToSend, 0, commandToSend.Length)
            Catch ex As Exception
                MsgBox(ex.Message & "Send Command")
            End Try
            'save to log
            If (isLogging) Then
                LogWriteTxString()

            End If

        Else
            MsgBox("Send Command: Com Port is closed", MsgBoxStyle.Critical, "Communication Lost")

        End If


    End Sub

    ''' <summary>
    ''' XORs every byte except the last two (the check-byte slot and the terminator), then clears
    ''' bit 7 so the result cannot look like a header or terminator. For example, {0x85, 0x01, x,
    ''' 0xFF} gives 0x85 Xor 0x01 = 0x84, and 0x84 And 0x7F = 0x04.
    ''' </summary>
    Private Function getCommandCheckByte(ByVal commandToSend() As Byte) As Byte
        Dim checkByte As Byte = 0


        For index As Byte = 0 To commandToSend.Length - 3
            checkByte = checkByte Xor commandToSend(index)
        Next
        getCommandCheckByte = checkByte And &H7F

    End Function

    ''' <summary>
    ''' Byte 1 is 1 to enter configuration mode and 0 to leave it. configMode is updated to match as
    ''' soon as the command is staged.
    ''' </summary>
    Private Sub StartStopConfig(ByVal StartConfig As Byte)
        CommStatusOnOff(1) = StartConfig
        CommStatusOnOff(2) = getCommandCheckByte(CommStatusOnOff)
        copyCommand(CommStatusOnOff)
        haveNewCommand = True

        If StartConfig = 0 Then
            configMode = False

        Else
            configMode = True
        End If

    End Sub

    Private Sub sendStopComm()
        CommStop(2) = getCommandCheckByte(CommStop)
        copyCommand(CommStop)
        haveNewCommand = True

    End Sub

    Private Sub btnSendTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendTest.Click
        Dim testByteStr As String
        Dim testByte(11) As Byte
        For index As Integer = 0 To 10
            ' The fields are found by name, so the group must contain controls named C0 through
            ' C10. Index 11 of testByte is never filled.
            testByteStr = grpTestComm.Controls.Item("C" & index).Text
            If Byte.TryParse(testByteStr, testByte(index)) = False Then
                lblTestComm.Text = lblTestComm.Text & "B" & index & " Not a byte,"
                lblSendMessage.Text = "Not Sent"
                Exit Sub

            End If

        Next
        'validate command
        If NoValidation.Checked Then
            ' With validation off, all 11 typed bytes are staged exactly as entered, with no check
            ' byte computed and no terminator search.
            ReDim CommandByte(10)
            'test command
            For index As Integer = 0 To 10
                CommandByte(index) = testByte(index)
            Next
            lblSendMessage.Text = "Sent"
            haveNewCommand = True

        ElseIf validateTestCommand() Then
            lblTestComm.Text = "-"
            lblSendMessage.Text = "Sent"
            haveNewCommand = True
        Else

            lblSendMessage.Text = "Not Sent"
        End If

    End Sub

    ''' <summary>
    ''' This runs the same checks and writes the check byte back to its field. It may also replace
    ''' CommandByte, but it never raises haveNewCommand.
    ''' </summary>
    Private Sub btnValidate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        validateTestCommand()
    End Sub

    ''' <summary>
    ''' Copying into a freshly sized CommandByte means later edits to the prototype array do not
    ''' change a command that is already staged.
    ''' </summary>
    Private Sub copyCommand(ByVal commPrototype() As Byte)
        Dim commandLength As Integer = commPrototype.Length - 1
        ReDim CommandByte(commandLength)
        For index As Integer = 0 To commandLength
            CommandByte(index) = commPrototype(index)

        Next

    End Sub


    ''' <summary>
    ''' Rules checked: byte 0 must be 128 or more, a 255 terminator must appear at index 2–10, and
    ''' every byte from 1 up to the terminator must be 127 or less. All failures are collected in
    ''' lblTestComm.
    ''' </summary>
    Private Function validateTestCommand() As Boolean
        Dim testByteStr As String
        Dim testByte(11) As Byte
        Dim validCommand As Boolean = True
        Dim terminatorIndex As Byte = 0
        lblSendMessage.Text = "-"
        lblTestComm.Text = ""

        For index As Integer = 0 To 10
            testByteStr = grpTestComm.Controls("C" & index).Text
            If Byte.TryParse(testByteStr, testByte(index)) = False Then
                lblTestComm.Text = lblTestComm.Text & "B" & index & " Not a byte,"
                validCommand = False

            End If
        Next

        If testByte(0) < 128 Then
            lblTestComm.Text = lblTestComm.Text & " B0 Not valid,"
            validCommand = False
        End If

        ' terminatorIndex becomes the position of the first 255 after byte 1, so a check byte fits
        ' before it. It stays 0 when there is none.
        For index As Integer = 2 To 10
            If testByte(index) = 255 Then

                terminatorIndex = index
                Exit For
            End If

        Next

        If terminatorIndex = 0 Then
            lblTestComm.Text = lblTestComm.Text & " Missing Termination,"
            validCommand = False

        End If

        ' When no terminator is found, terminatorIndex is 0 and this loop does not run.
        For index As Integer = 1 To terminatorIndex - 1
            If testByte(index) > 127 Then

                lblTestComm.Text = lblTestComm.Text & "B" & index & " >127,"
                validCommand = False
            End If
        Next

        If validCommand Then
            lblTestComm.Text = lblTestComm.Text & " Command OK"
            ' CommandByte holds the header through the terminator, which is terminatorIndex + 1
            ' bytes.
            ReDim CommandByte(terminatorIndex)
            For index As Integer = 0 To terminatorIndex
                CommandByte(index) = testByte(index)
            Next

            ' put check byte
            CommandByte(terminatorIndex - 1) = getCommandCheckByte(CommandByte)
            ' For example, C0 = 133, C1 = 1, C2 = 0 and C3 = 255 give terminatorIndex 3 and a
            ' check byte of (133 Xor 1) And 127 = 4, which is written into C2.
            grpTestComm.Controls("C" & terminatorIndex - 1).Text = CommandByte(terminatorIndex - 1)

        End If
        validateTestCommand = validCommand
    End Function

    ''' <summary>
    ''' A read request sends 0 in byte 2, whereas the Set handlers send 1. Unlike the Set handlers,
    ''' this writes to the port immediately instead of staging the command.
    ''' </summary>
    Private Sub GetConfigById(ByVal ConfigID As Byte)

        CommConfig(1) = ConfigID
        CommConfig(2) = &H0
        CommConfig(3) = &H0
        CommConfig(4) = &H0
        CommConfig(5) = &H0
        CommConfig(6) = &H0
        CommConfig(7) = &H0
        CommConfig(8) = getCommandCheckByte(CommConfig)
        copyCommand(CommConfig)

        SendCommands(CommandByte)

    End Sub



    ''' <summary>
    ''' The Get buttons pass the same ids that ParseMessage maps to fields, so id 5 here ends up in
    ''' userMin.
    ''' </summary>
    Private Sub btnMAGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMAGet.Click
        lblMAMessage.Text = "-"
        GetConfigById(5)
    End Sub

    Private Sub btnZRGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZRGet.Click
        lblZRMessage.Text = "-"
        GetConfigById(6)
    End Sub


    Private Sub btnLAGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLAGet.Click
        lblLAMessage.Text = "-"
        GetConfigById(7)
    End Sub

    Private Sub btnLSGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLSGet.Click
        lblLSMessage.Text = "-"
        GetConfigById(3)
    End Sub

    Private Sub btnDBGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBGet.Click
        lblDBMessage.Text = "-"
        GetConfigById(2)
    End Sub

    Private Sub btnTBget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTBget.Click
        lblTBMessage.Text = "-"
        GetConfigById(1)
    End Sub

    Private Sub btnABGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnABGet.Click
        lblABMessage.Text = "-"
        GetConfigById(4)
    End Sub

    Private Sub btnUnitsGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnitsGet.Click
        GetConfigById(8)

    End Sub
    Private Sub BtnPitchGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPitchGet.Click
        GetConfigById(0)
    End Sub


    'Set operations
    Private Sub btnTBSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTBSet.Click
        lblTBMessage.Text = "-"
        ' Unparsable text gives 20. Clamping is then applied in order: above 127 becomes 127,
        ' below 0 becomes 0, and 1–9 becomes 20. So 0 stays allowed, and "5" becomes 20.
        If Int32.TryParse(txtTB.Text, talkInterval) = False Then
            talkInterval = 20
        End If
        If talkInterval > 127 Then
            talkInterval = 127
            lblTBMessage.Text = "Exeeds Maximum. Set to 127"
        End If

        If talkInterval < 0 Then
            talkInterval = 0
            lblTBMessage.Text = "No Negatives. Set to 0"
        End If

        If (talkInterval > 0 And talkInterval < 10) Then
            talkInterval = 20
            lblTBMessage.Text = "0 or 10 to 127. Set to 20"
        End If

        CommConfig(1) = &H1
        CommConfig(2) = &H1
        ' The value is clamped to 0–127, so it fits in a single 7-bit digit and the higher digit
        ' bytes stay zero.
        CommConfig(3) = talkInterval
        CommConfig(4) = &H0
        CommConfig(5) = &H0
        CommConfig(6) = &H0
        CommConfig(7) = &H0
        CommConfig(8) = getCommandCheckByte(CommConfig)
        copyCommand(CommConfig)
        haveNewCommand = True

    End Sub

    Private Sub btnDBSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBSet.Click
        lblDBMessage.Text = "-"
        ' Unparsable text gives 0, and the value is clamped to 0–127 so it fits in byte 3.
        If Int32.TryParse(txtDB.Text, deadBand) = False Then
            deadBand = 0
        End If
        If deadBand > 127 Then
            deadBand = 127
            lblDBMessage.Text = "Exeeds Maximum. Set to 127"
        End If

        If deadBand < 0 Then
            deadBand = 0
            lblDBMessage.Text = "Bellow Minimum. Set to 0"
        End If

        CommConfig(1) = &H2
        CommConfig(2) = &H1
        CommConfig(3) = deadBand
        CommConfig(4) = &H0
        CommConfig(5) = &H0
        CommConfig(6) = &H0
        CommConfig(7) = &H0
        CommConfig(8) = getCommandCheckByte(CommConfig)
        copyCommand(CommConfig)
        haveNewCommand = True
    End Sub

    Private Sub btnLSSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLSSet.Click
        lblLSMessage.Text = "-"
        ' Unparsable text gives 0, and the value is clamped to 0–127, following the same pattern
        ' as the dead-band setting.
        If Int32.TryParse(txtLS.Text, lowSpeed) = False Then
            lowSpeed = 0
        End If
        If lowSpeed > 127 Then
            lowSpeed = 127
            lblLSMessage.Text = "Exeeds Maximum. Set to 127"
        End If

        If lowSpeed < 0 Then
            lowSpeed = 0
            lblLSMessage.Text = "Bellow Minimum. Set to 0"
        End If

        CommConfig(1) = &H3
        CommConfig(2) = &H1
        CommConfig(3) = lowSpeed
        CommConfig(4) = &H0
        CommConfig(5) = &H0
        CommConfig(6) = &H0
        CommConfig(7) = &H0
        CommConfig(8) = getCommandCheckByte(CommConfig)
        copyCommand(CommConfig)
        haveNewCommand = True
    End Sub


End Class
