Partial Class DCBL_Gui
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GaugeLabel1 As System.Windows.Forms.AGaugeLabel = New System.Windows.Forms.AGaugeLabel()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DCBL_Gui))
        Me.COMPortsBox = New System.Windows.Forms.ComboBox()
        Me.ComPortLabel = New System.Windows.Forms.Label()
        Me.lblBaudRate = New System.Windows.Forms.Label()
        Me.lblDataBits = New System.Windows.Forms.Label()
        Me.lblParity = New System.Windows.Forms.Label()
        Me.lblFlowControl = New System.Windows.Forms.Label()
        Me.ProcessValues = New System.Windows.Forms.Timer(Me.components)
        Me.lblPosControl = New System.Windows.Forms.Label()
        Me.ConnLamp = New System.Windows.Forms.Button()
        Me.UpdateGUI = New System.Windows.Forms.Timer(Me.components)
        Me.lblSRPM = New System.Windows.Forms.Label()
        Me.grpPosition = New System.Windows.Forms.GroupBox()
        Me.lblPosCommUnits = New System.Windows.Forms.Label()
        Me.cmbAbsRel = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtARValues = New System.Windows.Forms.TextBox()
        Me.AutoRun = New System.Windows.Forms.CheckBox()
        Me.lblAbsAngleMess = New System.Windows.Forms.Label()
        Me.btnPosStop = New System.Windows.Forms.Button()
        Me.lblAngleDec = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPosAngle = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BtnPosSpin = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtPosDuty = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnPosReached = New System.Windows.Forms.Button()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.btnEncWarn = New System.Windows.Forms.Button()
        Me.lblCurrAngle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblCurrent = New System.Windows.Forms.Label()
        Me.btnMotStatus = New System.Windows.Forms.Button()
        Me.lblMotorStatus = New System.Windows.Forms.Label()
        Me.GrpMotor = New System.Windows.Forms.GroupBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.b10 = New System.Windows.Forms.Button()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.btnL1 = New System.Windows.Forms.Button()
        Me.b9 = New System.Windows.Forms.Button()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.b8 = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.btnWL = New System.Windows.Forms.Button()
        Me.chkAutoClear = New System.Windows.Forms.CheckBox()
        Me.btnClearErrors = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.b0 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnL2 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.b1 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.b2 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.b3 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.b4 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.b5 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.b6 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.b7 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnBrake = New System.Windows.Forms.Button()
        Me.CurrentGauge = New System.Windows.Forms.AGauge()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.grpManual = New System.Windows.Forms.GroupBox()
        Me.btnClrMax = New System.Windows.Forms.Button()
        Me.btnClrMin = New System.Windows.Forms.Button()
        Me.lblDispMax = New System.Windows.Forms.Label()
        Me.lblDispMin = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnSetMax = New System.Windows.Forms.Button()
        Me.btnSetMin = New System.Windows.Forms.Button()
        Me.chkJogStop = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtLSpeed = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtHSpeed = New System.Windows.Forms.TextBox()
        Me.btnFR = New System.Windows.Forms.Button()
        Me.btnR = New System.Windows.Forms.Button()
        Me.btnS = New System.Windows.Forms.Button()
        Me.btnFF = New System.Windows.Forms.Button()
        Me.btnF = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblNumPos = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnStopLog = New System.Windows.Forms.Button()
        Me.btnStartLogging = New System.Windows.Forms.Button()
        Me.txtLogFile = New System.Windows.Forms.TextBox()
        Me.lblLastCommand = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpConfig = New System.Windows.Forms.GroupBox()
        Me.lblPitchMess = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.BtnPitchGet = New System.Windows.Forms.Button()
        Me.btnUnitsGet = New System.Windows.Forms.Button()
        Me.btnPitchSet = New System.Windows.Forms.Button()
        Me.btnUnitsSet = New System.Windows.Forms.Button()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.lblCountDecel = New System.Windows.Forms.Label()
        Me.txtPitch = New System.Windows.Forms.TextBox()
        Me.lblCountStroke = New System.Windows.Forms.Label()
        Me.lblCountL2 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.lblCountL1 = New System.Windows.Forms.Label()
        Me.cmbUnits = New System.Windows.Forms.ComboBox()
        Me.btnCfgGetAll = New System.Windows.Forms.Button()
        Me.lblUnitsDecel = New System.Windows.Forms.Label()
        Me.lblABMessage = New System.Windows.Forms.Label()
        Me.btnABGet = New System.Windows.Forms.Button()
        Me.btnABSet = New System.Windows.Forms.Button()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtAB = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lblTBMessage = New System.Windows.Forms.Label()
        Me.btnTBget = New System.Windows.Forms.Button()
        Me.btnTBSet = New System.Windows.Forms.Button()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtTB = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblUnitsStroke = New System.Windows.Forms.Label()
        Me.lblUnitsL2 = New System.Windows.Forms.Label()
        Me.lblUnitsL1 = New System.Windows.Forms.Label()
        Me.lblDBMessage = New System.Windows.Forms.Label()
        Me.btnDBGet = New System.Windows.Forms.Button()
        Me.btnDBSet = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtDB = New System.Windows.Forms.TextBox()
        Me.lblLSMessage = New System.Windows.Forms.Label()
        Me.btnLSGet = New System.Windows.Forms.Button()
        Me.btnLSSet = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtLS = New System.Windows.Forms.TextBox()
        Me.lblLAMessage = New System.Windows.Forms.Label()
        Me.btnLAGet = New System.Windows.Forms.Button()
        Me.btnLASet = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtLA = New System.Windows.Forms.TextBox()
        Me.lblZRMessage = New System.Windows.Forms.Label()
        Me.btnZRGet = New System.Windows.Forms.Button()
        Me.btnZRSet = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtZR = New System.Windows.Forms.TextBox()
        Me.lblMAMessage = New System.Windows.Forms.Label()
        Me.btnMAGet = New System.Windows.Forms.Button()
        Me.btnMASet = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtMA = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.grpTestComm = New System.Windows.Forms.GroupBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.C10 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.C9 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.C8 = New System.Windows.Forms.TextBox()
        Me.NoValidation = New System.Windows.Forms.CheckBox()
        Me.lblSendMessage = New System.Windows.Forms.Label()
        Me.btnSendTest = New System.Windows.Forms.Button()
        Me.btnValidate = New System.Windows.Forms.Button()
        Me.lblTestComm = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.C7 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.C6 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.C5 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.C4 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.C3 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.C2 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.C1 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.C0 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tabsSet = New System.Windows.Forms.TabControl()
        Me.TabOperate = New System.Windows.Forms.TabPage()
        Me.btnMaxRuller = New System.Windows.Forms.Button()
        Me.btnMinRuller = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.btnAlwBand = New System.Windows.Forms.Button()
        Me.r17 = New System.Windows.Forms.Label()
        Me.r16 = New System.Windows.Forms.Label()
        Me.r15 = New System.Windows.Forms.Label()
        Me.r14 = New System.Windows.Forms.Label()
        Me.r13 = New System.Windows.Forms.Label()
        Me.r12 = New System.Windows.Forms.Label()
        Me.r11 = New System.Windows.Forms.Label()
        Me.r10 = New System.Windows.Forms.Label()
        Me.r9 = New System.Windows.Forms.Label()
        Me.r8 = New System.Windows.Forms.Label()
        Me.r7 = New System.Windows.Forms.Label()
        Me.r6 = New System.Windows.Forms.Label()
        Me.r5 = New System.Windows.Forms.Label()
        Me.r4 = New System.Windows.Forms.Label()
        Me.r3 = New System.Windows.Forms.Label()
        Me.r2 = New System.Windows.Forms.Label()
        Me.r1 = New System.Windows.Forms.Label()
        Me.r0 = New System.Windows.Forms.Label()
        Me.PosCommand = New System.Windows.Forms.TrackBar()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PosTrack = New System.Windows.Forms.TrackBar()
        Me.tabConfig = New System.Windows.Forms.TabPage()
        Me.imgWarning = New System.Windows.Forms.PictureBox()
        Me.RunList = New System.Windows.Forms.Timer(Me.components)
        Me.grpPosition.SuspendLayout()
        Me.GrpMotor.SuspendLayout()
        Me.grpManual.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpConfig.SuspendLayout()
        Me.grpTestComm.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tabsSet.SuspendLayout()
        Me.TabOperate.SuspendLayout()
        CType(Me.PosCommand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PosTrack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabConfig.SuspendLayout()
        CType(Me.imgWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'COMPortsBox
        '
        Me.COMPortsBox.FormattingEnabled = True
        Me.COMPortsBox.Location = New System.Drawing.Point(76, 12)
        Me.COMPortsBox.Name = "COMPortsBox"
        Me.COMPortsBox.Size = New System.Drawing.Size(121, 21)
        Me.COMPortsBox.TabIndex = 1
        '
        'ComPortLabel
        '
        Me.ComPortLabel.AutoSize = True
        Me.ComPortLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComPortLabel.Location = New System.Drawing.Point(13, 16)
        Me.ComPortLabel.Name = "ComPortLabel"
        Me.ComPortLabel.Size = New System.Drawing.Size(61, 13)
        Me.ComPortLabel.TabIndex = 2
        Me.ComPortLabel.Text = "COM Port"
        '
        'lblBaudRate
        '
        Me.lblBaudRate.AutoSize = True
        Me.lblBaudRate.Location = New System.Drawing.Point(209, 16)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(78, 13)
        Me.lblBaudRate.TabIndex = 3
        Me.lblBaudRate.Text = "Bit Rate (bit/s):"
        '
        'lblDataBits
        '
        Me.lblDataBits.AutoSize = True
        Me.lblDataBits.Location = New System.Drawing.Point(333, 16)
        Me.lblDataBits.Name = "lblDataBits"
        Me.lblDataBits.Size = New System.Drawing.Size(53, 13)
        Me.lblDataBits.TabIndex = 5
        Me.lblDataBits.Text = "Data Bits:"
        '
        'lblParity
        '
        Me.lblParity.AutoSize = True
        Me.lblParity.Location = New System.Drawing.Point(403, 16)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(33, 13)
        Me.lblParity.TabIndex = 17
        Me.lblParity.Text = "Parity"
        '
        'lblFlowControl
        '
        Me.lblFlowControl.AutoSize = True
        Me.lblFlowControl.Location = New System.Drawing.Point(469, 16)
        Me.lblFlowControl.Name = "lblFlowControl"
        Me.lblFlowControl.Size = New System.Drawing.Size(68, 13)
        Me.lblFlowControl.TabIndex = 19
        Me.lblFlowControl.Text = "Flow Control "
        '
        'ProcessValues
        '
        Me.ProcessValues.Interval = 101
        '
        'lblPosControl
        '
        Me.lblPosControl.AutoSize = True
        Me.lblPosControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosControl.ForeColor = System.Drawing.Color.Navy
        Me.lblPosControl.Location = New System.Drawing.Point(6, 16)
        Me.lblPosControl.Name = "lblPosControl"
        Me.lblPosControl.Size = New System.Drawing.Size(96, 13)
        Me.lblPosControl.TabIndex = 23
        Me.lblPosControl.Text = "Position Control"
        '
        'ConnLamp
        '
        Me.ConnLamp.Location = New System.Drawing.Point(888, 10)
        Me.ConnLamp.Name = "ConnLamp"
        Me.ConnLamp.Size = New System.Drawing.Size(90, 23)
        Me.ConnLamp.TabIndex = 25
        Me.ConnLamp.TabStop = False
        Me.ConnLamp.Text = "Connected"
        Me.ConnLamp.UseVisualStyleBackColor = True
        '
        'lblSRPM
        '
        Me.lblSRPM.AutoSize = True
        Me.lblSRPM.BackColor = System.Drawing.Color.Transparent
        Me.lblSRPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSRPM.Location = New System.Drawing.Point(367, 157)
        Me.lblSRPM.Name = "lblSRPM"
        Me.lblSRPM.Size = New System.Drawing.Size(47, 13)
        Me.lblSRPM.TabIndex = 28
        Me.lblSRPM.Text = "Speed:"
        '
        'grpPosition
        '
        Me.grpPosition.BackColor = System.Drawing.SystemColors.Window
        Me.grpPosition.Controls.Add(Me.lblPosCommUnits)
        Me.grpPosition.Controls.Add(Me.cmbAbsRel)
        Me.grpPosition.Controls.Add(Me.Label58)
        Me.grpPosition.Controls.Add(Me.txtARValues)
        Me.grpPosition.Controls.Add(Me.AutoRun)
        Me.grpPosition.Controls.Add(Me.lblAbsAngleMess)
        Me.grpPosition.Controls.Add(Me.btnPosStop)
        Me.grpPosition.Controls.Add(Me.lblAngleDec)
        Me.grpPosition.Controls.Add(Me.Label11)
        Me.grpPosition.Controls.Add(Me.txtPosAngle)
        Me.grpPosition.Controls.Add(Me.Label12)
        Me.grpPosition.Controls.Add(Me.BtnPosSpin)
        Me.grpPosition.Controls.Add(Me.Label14)
        Me.grpPosition.Controls.Add(Me.txtPosDuty)
        Me.grpPosition.Controls.Add(Me.lblPosControl)
        Me.grpPosition.Location = New System.Drawing.Point(3, 6)
        Me.grpPosition.Name = "grpPosition"
        Me.grpPosition.Size = New System.Drawing.Size(707, 135)
        Me.grpPosition.TabIndex = 35
        Me.grpPosition.TabStop = False
        '
        'lblPosCommUnits
        '
        Me.lblPosCommUnits.AutoSize = True
        Me.lblPosCommUnits.Location = New System.Drawing.Point(283, 41)
        Me.lblPosCommUnits.Name = "lblPosCommUnits"
        Me.lblPosCommUnits.Size = New System.Drawing.Size(10, 13)
        Me.lblPosCommUnits.TabIndex = 116
        Me.lblPosCommUnits.Text = "-"
        '
        'cmbAbsRel
        '
        Me.cmbAbsRel.FormattingEnabled = True
        Me.cmbAbsRel.Items.AddRange(New Object() {"Absolute", "Relative"})
        Me.cmbAbsRel.Location = New System.Drawing.Point(27, 38)
        Me.cmbAbsRel.Name = "cmbAbsRel"
        Me.cmbAbsRel.Size = New System.Drawing.Size(121, 21)
        Me.cmbAbsRel.TabIndex = 115
        Me.cmbAbsRel.Text = "Absolute"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(309, 90)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(42, 13)
        Me.Label58.TabIndex = 113
        Me.Label58.Text = "Values:"
        '
        'txtARValues
        '
        Me.txtARValues.Location = New System.Drawing.Point(355, 87)
        Me.txtARValues.Name = "txtARValues"
        Me.txtARValues.Size = New System.Drawing.Size(269, 20)
        Me.txtARValues.TabIndex = 114
        Me.txtARValues.Text = "60,100"
        '
        'AutoRun
        '
        Me.AutoRun.AutoSize = True
        Me.AutoRun.Location = New System.Drawing.Point(204, 89)
        Me.AutoRun.Name = "AutoRun"
        Me.AutoRun.Size = New System.Drawing.Size(71, 17)
        Me.AutoRun.TabIndex = 104
        Me.AutoRun.Text = "Auto Run"
        Me.AutoRun.UseVisualStyleBackColor = True
        '
        'lblAbsAngleMess
        '
        Me.lblAbsAngleMess.AutoSize = True
        Me.lblAbsAngleMess.Location = New System.Drawing.Point(204, 114)
        Me.lblAbsAngleMess.Name = "lblAbsAngleMess"
        Me.lblAbsAngleMess.Size = New System.Drawing.Size(10, 13)
        Me.lblAbsAngleMess.TabIndex = 61
        Me.lblAbsAngleMess.Text = "-"
        '
        'btnPosStop
        '
        Me.btnPosStop.Location = New System.Drawing.Point(549, 38)
        Me.btnPosStop.Name = "btnPosStop"
        Me.btnPosStop.Size = New System.Drawing.Size(75, 23)
        Me.btnPosStop.TabIndex = 6
        Me.btnPosStop.Text = "Stop"
        Me.btnPosStop.UseVisualStyleBackColor = True
        '
        'lblAngleDec
        '
        Me.lblAngleDec.AutoSize = True
        Me.lblAngleDec.Location = New System.Drawing.Point(201, 65)
        Me.lblAngleDec.Name = "lblAngleDec"
        Me.lblAngleDec.Size = New System.Drawing.Size(10, 13)
        Me.lblAngleDec.TabIndex = 8
        Me.lblAngleDec.Text = "-"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(159, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Target:"
        '
        'txtPosAngle
        '
        Me.txtPosAngle.Location = New System.Drawing.Point(204, 39)
        Me.txtPosAngle.Name = "txtPosAngle"
        Me.txtPosAngle.Size = New System.Drawing.Size(75, 20)
        Me.txtPosAngle.TabIndex = 3
        Me.txtPosAngle.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(355, 63)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 13)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "0 to 127"
        '
        'BtnPosSpin
        '
        Me.BtnPosSpin.Location = New System.Drawing.Point(459, 37)
        Me.BtnPosSpin.Name = "BtnPosSpin"
        Me.BtnPosSpin.Size = New System.Drawing.Size(75, 23)
        Me.BtnPosSpin.TabIndex = 5
        Me.BtnPosSpin.Text = "Go"
        Me.BtnPosSpin.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(319, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Duty:"
        '
        'txtPosDuty
        '
        Me.txtPosDuty.Location = New System.Drawing.Point(355, 38)
        Me.txtPosDuty.Name = "txtPosDuty"
        Me.txtPosDuty.Size = New System.Drawing.Size(72, 20)
        Me.txtPosDuty.TabIndex = 4
        Me.txtPosDuty.Text = "60"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(109, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(91, 13)
        Me.Label20.TabIndex = 52
        Me.Label20.Text = "Position Reached"
        '
        'btnPosReached
        '
        Me.btnPosReached.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPosReached.Location = New System.Drawing.Point(206, 56)
        Me.btnPosReached.Name = "btnPosReached"
        Me.btnPosReached.Size = New System.Drawing.Size(24, 13)
        Me.btnPosReached.TabIndex = 51
        Me.btnPosReached.TabStop = False
        Me.btnPosReached.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(110, 113)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(90, 13)
        Me.Label55.TabIndex = 107
        Me.Label55.Text = "Encoder Warning"
        '
        'btnEncWarn
        '
        Me.btnEncWarn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEncWarn.Location = New System.Drawing.Point(206, 113)
        Me.btnEncWarn.Name = "btnEncWarn"
        Me.btnEncWarn.Size = New System.Drawing.Size(24, 13)
        Me.btnEncWarn.TabIndex = 106
        Me.btnEncWarn.TabStop = False
        Me.btnEncWarn.UseVisualStyleBackColor = True
        '
        'lblCurrAngle
        '
        Me.lblCurrAngle.AutoSize = True
        Me.lblCurrAngle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrAngle.Location = New System.Drawing.Point(113, 157)
        Me.lblCurrAngle.Name = "lblCurrAngle"
        Me.lblCurrAngle.Size = New System.Drawing.Size(116, 13)
        Me.lblCurrAngle.TabIndex = 15
        Me.lblCurrAngle.Text = "Position Feedback:"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(657, 20)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(219, 13)
        Me.lblMessage.TabIndex = 37
        Me.lblMessage.Text = "Ensure the motor is securely mounted"
        '
        'lblCurrent
        '
        Me.lblCurrent.AutoSize = True
        Me.lblCurrent.Location = New System.Drawing.Point(98, 291)
        Me.lblCurrent.Name = "lblCurrent"
        Me.lblCurrent.Size = New System.Drawing.Size(10, 13)
        Me.lblCurrent.TabIndex = 45
        Me.lblCurrent.Text = "-"
        '
        'btnMotStatus
        '
        Me.btnMotStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMotStatus.Location = New System.Drawing.Point(6, 19)
        Me.btnMotStatus.Name = "btnMotStatus"
        Me.btnMotStatus.Size = New System.Drawing.Size(24, 13)
        Me.btnMotStatus.TabIndex = 46
        Me.btnMotStatus.TabStop = False
        Me.btnMotStatus.UseVisualStyleBackColor = True
        '
        'lblMotorStatus
        '
        Me.lblMotorStatus.AutoSize = True
        Me.lblMotorStatus.Location = New System.Drawing.Point(36, 19)
        Me.lblMotorStatus.Name = "lblMotorStatus"
        Me.lblMotorStatus.Size = New System.Drawing.Size(37, 13)
        Me.lblMotorStatus.TabIndex = 47
        Me.lblMotorStatus.Text = "Online"
        '
        'GrpMotor
        '
        Me.GrpMotor.BackColor = System.Drawing.SystemColors.Window
        Me.GrpMotor.Controls.Add(Me.Label54)
        Me.GrpMotor.Controls.Add(Me.b10)
        Me.GrpMotor.Controls.Add(Me.Label73)
        Me.GrpMotor.Controls.Add(Me.Label53)
        Me.GrpMotor.Controls.Add(Me.btnL1)
        Me.GrpMotor.Controls.Add(Me.b9)
        Me.GrpMotor.Controls.Add(Me.Label55)
        Me.GrpMotor.Controls.Add(Me.Label52)
        Me.GrpMotor.Controls.Add(Me.b8)
        Me.GrpMotor.Controls.Add(Me.btnEncWarn)
        Me.GrpMotor.Controls.Add(Me.Label20)
        Me.GrpMotor.Controls.Add(Me.Label47)
        Me.GrpMotor.Controls.Add(Me.btnWL)
        Me.GrpMotor.Controls.Add(Me.btnPosReached)
        Me.GrpMotor.Controls.Add(Me.chkAutoClear)
        Me.GrpMotor.Controls.Add(Me.btnClearErrors)
        Me.GrpMotor.Controls.Add(Me.Label16)
        Me.GrpMotor.Controls.Add(Me.b0)
        Me.GrpMotor.Controls.Add(Me.Label7)
        Me.GrpMotor.Controls.Add(Me.btnL2)
        Me.GrpMotor.Controls.Add(Me.Label17)
        Me.GrpMotor.Controls.Add(Me.b1)
        Me.GrpMotor.Controls.Add(Me.Label18)
        Me.GrpMotor.Controls.Add(Me.b2)
        Me.GrpMotor.Controls.Add(Me.Label19)
        Me.GrpMotor.Controls.Add(Me.b3)
        Me.GrpMotor.Controls.Add(Me.Label10)
        Me.GrpMotor.Controls.Add(Me.b4)
        Me.GrpMotor.Controls.Add(Me.Label13)
        Me.GrpMotor.Controls.Add(Me.b5)
        Me.GrpMotor.Controls.Add(Me.Label8)
        Me.GrpMotor.Controls.Add(Me.b6)
        Me.GrpMotor.Controls.Add(Me.Label9)
        Me.GrpMotor.Controls.Add(Me.b7)
        Me.GrpMotor.Controls.Add(Me.Label2)
        Me.GrpMotor.Controls.Add(Me.btnBrake)
        Me.GrpMotor.Controls.Add(Me.CurrentGauge)
        Me.GrpMotor.Controls.Add(Me.lblCurrent)
        Me.GrpMotor.Controls.Add(Me.lblMotorStatus)
        Me.GrpMotor.Controls.Add(Me.btnMotStatus)
        Me.GrpMotor.Location = New System.Drawing.Point(740, 50)
        Me.GrpMotor.Name = "GrpMotor"
        Me.GrpMotor.Size = New System.Drawing.Size(238, 647)
        Me.GrpMotor.TabIndex = 48
        Me.GrpMotor.TabStop = False
        Me.GrpMotor.Text = "Motor"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(36, 331)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(73, 13)
        Me.Label54.TabIndex = 82
        Me.Label54.Text = "Bad Config ID"
        '
        'b10
        '
        Me.b10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b10.Location = New System.Drawing.Point(6, 331)
        Me.b10.Name = "b10"
        Me.b10.Size = New System.Drawing.Size(24, 13)
        Me.b10.TabIndex = 81
        Me.b10.TabStop = False
        Me.b10.UseVisualStyleBackColor = True
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(129, 75)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(71, 13)
        Me.Label73.TabIndex = 143
        Me.Label73.Text = "Min Reached"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(36, 356)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(129, 13)
        Me.Label53.TabIndex = 80
        Me.Label53.Text = "Wrong Number of Params"
        '
        'btnL1
        '
        Me.btnL1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnL1.Location = New System.Drawing.Point(206, 75)
        Me.btnL1.Name = "btnL1"
        Me.btnL1.Size = New System.Drawing.Size(24, 13)
        Me.btnL1.TabIndex = 142
        Me.btnL1.TabStop = False
        Me.btnL1.UseVisualStyleBackColor = True
        '
        'b9
        '
        Me.b9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b9.Location = New System.Drawing.Point(6, 356)
        Me.b9.Name = "b9"
        Me.b9.Size = New System.Drawing.Size(24, 13)
        Me.b9.TabIndex = 79
        Me.b9.TabStop = False
        Me.b9.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(36, 380)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(126, 13)
        Me.Label52.TabIndex = 78
        Me.Label52.Text = "Parameter Out of Bounds"
        '
        'b8
        '
        Me.b8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b8.Location = New System.Drawing.Point(6, 380)
        Me.b8.Name = "b8"
        Me.b8.Size = New System.Drawing.Size(24, 13)
        Me.b8.TabIndex = 77
        Me.b8.TabStop = False
        Me.b8.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(149, 37)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(51, 13)
        Me.Label47.TabIndex = 76
        Me.Label47.Text = "Whiplash"
        '
        'btnWL
        '
        Me.btnWL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWL.Location = New System.Drawing.Point(206, 37)
        Me.btnWL.Name = "btnWL"
        Me.btnWL.Size = New System.Drawing.Size(24, 13)
        Me.btnWL.TabIndex = 75
        Me.btnWL.TabStop = False
        Me.btnWL.UseVisualStyleBackColor = True
        '
        'chkAutoClear
        '
        Me.chkAutoClear.AutoSize = True
        Me.chkAutoClear.Location = New System.Drawing.Point(85, 614)
        Me.chkAutoClear.Name = "chkAutoClear"
        Me.chkAutoClear.Size = New System.Drawing.Size(132, 17)
        Me.chkAutoClear.TabIndex = 74
        Me.chkAutoClear.Text = "Auto Clear Comm Error"
        Me.chkAutoClear.UseVisualStyleBackColor = True
        '
        'btnClearErrors
        '
        Me.btnClearErrors.Location = New System.Drawing.Point(4, 610)
        Me.btnClearErrors.Name = "btnClearErrors"
        Me.btnClearErrors.Size = New System.Drawing.Size(75, 23)
        Me.btnClearErrors.TabIndex = 73
        Me.btnClearErrors.Text = "Clear Errors"
        Me.btnClearErrors.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(36, 585)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 13)
        Me.Label16.TabIndex = 72
        Me.Label16.Text = "Encoder Error"
        '
        'b0
        '
        Me.b0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b0.Location = New System.Drawing.Point(6, 585)
        Me.b0.Name = "b0"
        Me.b0.Size = New System.Drawing.Size(24, 13)
        Me.b0.TabIndex = 71
        Me.b0.TabStop = False
        Me.b0.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(126, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 13)
        Me.Label7.TabIndex = 56
        Me.Label7.Text = "Max Reached"
        '
        'btnL2
        '
        Me.btnL2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnL2.Location = New System.Drawing.Point(206, 94)
        Me.btnL2.Name = "btnL2"
        Me.btnL2.Size = New System.Drawing.Size(24, 13)
        Me.btnL2.TabIndex = 55
        Me.btnL2.TabStop = False
        Me.btnL2.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(36, 559)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(103, 13)
        Me.Label17.TabIndex = 70
        Me.Label17.Text = "Unknown Command"
        '
        'b1
        '
        Me.b1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b1.Location = New System.Drawing.Point(6, 559)
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(24, 13)
        Me.b1.TabIndex = 69
        Me.b1.TabStop = False
        Me.b1.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(36, 533)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(95, 13)
        Me.Label18.TabIndex = 68
        Me.Label18.Text = "Receiver Overflow"
        '
        'b2
        '
        Me.b2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b2.Location = New System.Drawing.Point(6, 533)
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(24, 13)
        Me.b2.TabIndex = 67
        Me.b2.TabStop = False
        Me.b2.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(36, 507)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(125, 13)
        Me.Label19.TabIndex = 66
        Me.Label19.Text = "Missing Termination Char"
        '
        'b3
        '
        Me.b3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b3.Location = New System.Drawing.Point(6, 507)
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(24, 13)
        Me.b3.TabIndex = 65
        Me.b3.TabStop = False
        Me.b3.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(36, 481)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 13)
        Me.Label10.TabIndex = 64
        Me.Label10.Text = "Bad Checksum"
        '
        'b4
        '
        Me.b4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b4.Location = New System.Drawing.Point(6, 481)
        Me.b4.Name = "b4"
        Me.b4.Size = New System.Drawing.Size(24, 13)
        Me.b4.TabIndex = 63
        Me.b4.TabStop = False
        Me.b4.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(36, 454)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 13)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "Over Limit"
        '
        'b5
        '
        Me.b5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b5.Location = New System.Drawing.Point(6, 455)
        Me.b5.Name = "b5"
        Me.b5.Size = New System.Drawing.Size(24, 13)
        Me.b5.TabIndex = 61
        Me.b5.TabStop = False
        Me.b5.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(36, 429)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 60
        Me.Label8.Text = "Stalled"
        '
        'b6
        '
        Me.b6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b6.Location = New System.Drawing.Point(6, 429)
        Me.b6.Name = "b6"
        Me.b6.Size = New System.Drawing.Size(24, 13)
        Me.b6.TabIndex = 59
        Me.b6.TabStop = False
        Me.b6.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(36, 403)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = "Load Driven"
        '
        'b7
        '
        Me.b7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b7.Location = New System.Drawing.Point(6, 403)
        Me.b7.Name = "b7"
        Me.b7.Size = New System.Drawing.Size(24, 13)
        Me.b7.TabIndex = 57
        Me.b7.TabStop = False
        Me.b7.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(165, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Brake"
        '
        'btnBrake
        '
        Me.btnBrake.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrake.Location = New System.Drawing.Point(206, 19)
        Me.btnBrake.Name = "btnBrake"
        Me.btnBrake.Size = New System.Drawing.Size(24, 13)
        Me.btnBrake.TabIndex = 53
        Me.btnBrake.TabStop = False
        Me.btnBrake.UseVisualStyleBackColor = True
        '
        'CurrentGauge
        '
        Me.CurrentGauge.BaseArcColor = System.Drawing.Color.Gray
        Me.CurrentGauge.BaseArcRadius = 60
        Me.CurrentGauge.BaseArcStart = 135
        Me.CurrentGauge.BaseArcSweep = 270
        Me.CurrentGauge.BaseArcWidth = 2
        Me.CurrentGauge.Center = New System.Drawing.Point(80, 80)
        GaugeLabel1.Color = System.Drawing.SystemColors.WindowText
        GaugeLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel1.Name = "GaugeLabel1"
        GaugeLabel1.Position = New System.Drawing.Point(65, 130)
        GaugeLabel1.Text = "Amps"
        Me.CurrentGauge.GaugeLabels.Add(GaugeLabel1)
        Me.CurrentGauge.Location = New System.Drawing.Point(37, 142)
        Me.CurrentGauge.MaxValue = 5.0!
        Me.CurrentGauge.MinValue = 0.0!
        Me.CurrentGauge.Name = "CurrentGauge"
        Me.CurrentGauge.NeedleColor1 = System.Windows.Forms.AGaugeNeedleColor.Green
        Me.CurrentGauge.NeedleColor2 = System.Drawing.Color.LimeGreen
        Me.CurrentGauge.NeedleRadius = 60
        Me.CurrentGauge.NeedleType = System.Windows.Forms.NeedleType.Advance
        Me.CurrentGauge.NeedleWidth = 2
        Me.CurrentGauge.ScaleLinesInterColor = System.Drawing.Color.Black
        Me.CurrentGauge.ScaleLinesInterInnerRadius = 53
        Me.CurrentGauge.ScaleLinesInterOuterRadius = 60
        Me.CurrentGauge.ScaleLinesInterWidth = 1
        Me.CurrentGauge.ScaleLinesMajorColor = System.Drawing.Color.Black
        Me.CurrentGauge.ScaleLinesMajorInnerRadius = 50
        Me.CurrentGauge.ScaleLinesMajorOuterRadius = 60
        Me.CurrentGauge.ScaleLinesMajorStepValue = 1.0!
        Me.CurrentGauge.ScaleLinesMajorWidth = 2
        Me.CurrentGauge.ScaleLinesMinorColor = System.Drawing.Color.Gray
        Me.CurrentGauge.ScaleLinesMinorInnerRadius = 55
        Me.CurrentGauge.ScaleLinesMinorOuterRadius = 60
        Me.CurrentGauge.ScaleLinesMinorTicks = 9
        Me.CurrentGauge.ScaleLinesMinorWidth = 1
        Me.CurrentGauge.ScaleNumbersColor = System.Drawing.Color.Black
        Me.CurrentGauge.ScaleNumbersFormat = Nothing
        Me.CurrentGauge.ScaleNumbersRadius = 70
        Me.CurrentGauge.ScaleNumbersRotation = 0
        Me.CurrentGauge.ScaleNumbersStartScaleLine = 0
        Me.CurrentGauge.ScaleNumbersStepScaleLines = 1
        Me.CurrentGauge.Size = New System.Drawing.Size(160, 146)
        Me.CurrentGauge.TabIndex = 48
        Me.CurrentGauge.TabStop = False
        Me.CurrentGauge.Text = "AGauge1"
        Me.CurrentGauge.Value = 0.0!
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Warning_icon_32.png")
        Me.ImageList1.Images.SetKeyName(1, "F.png")
        Me.ImageList1.Images.SetKeyName(2, "FF.png")
        Me.ImageList1.Images.SetKeyName(3, "R.png")
        Me.ImageList1.Images.SetKeyName(4, "FR.png")
        Me.ImageList1.Images.SetKeyName(5, "S.png")
        '
        'grpManual
        '
        Me.grpManual.BackColor = System.Drawing.SystemColors.Window
        Me.grpManual.Controls.Add(Me.btnClrMax)
        Me.grpManual.Controls.Add(Me.btnClrMin)
        Me.grpManual.Controls.Add(Me.lblDispMax)
        Me.grpManual.Controls.Add(Me.lblDispMin)
        Me.grpManual.Controls.Add(Me.Label49)
        Me.grpManual.Controls.Add(Me.Label45)
        Me.grpManual.Controls.Add(Me.Label15)
        Me.grpManual.Controls.Add(Me.btnSetMax)
        Me.grpManual.Controls.Add(Me.btnSetMin)
        Me.grpManual.Controls.Add(Me.chkJogStop)
        Me.grpManual.Controls.Add(Me.Label5)
        Me.grpManual.Controls.Add(Me.Label4)
        Me.grpManual.Controls.Add(Me.txtLSpeed)
        Me.grpManual.Controls.Add(Me.Label3)
        Me.grpManual.Controls.Add(Me.txtHSpeed)
        Me.grpManual.Controls.Add(Me.btnFR)
        Me.grpManual.Controls.Add(Me.btnR)
        Me.grpManual.Controls.Add(Me.btnS)
        Me.grpManual.Controls.Add(Me.btnFF)
        Me.grpManual.Controls.Add(Me.btnF)
        Me.grpManual.Controls.Add(Me.Label21)
        Me.grpManual.Location = New System.Drawing.Point(2, 293)
        Me.grpManual.Name = "grpManual"
        Me.grpManual.Size = New System.Drawing.Size(707, 130)
        Me.grpManual.TabIndex = 50
        Me.grpManual.TabStop = False
        '
        'btnClrMax
        '
        Me.btnClrMax.Location = New System.Drawing.Point(602, 102)
        Me.btnClrMax.Name = "btnClrMax"
        Me.btnClrMax.Size = New System.Drawing.Size(89, 23)
        Me.btnClrMax.TabIndex = 150
        Me.btnClrMax.Text = "Clear Maximum"
        Me.btnClrMax.UseVisualStyleBackColor = True
        '
        'btnClrMin
        '
        Me.btnClrMin.Location = New System.Drawing.Point(11, 102)
        Me.btnClrMin.Name = "btnClrMin"
        Me.btnClrMin.Size = New System.Drawing.Size(89, 23)
        Me.btnClrMin.TabIndex = 149
        Me.btnClrMin.Text = "Clear Minimum"
        Me.btnClrMin.UseVisualStyleBackColor = True
        '
        'lblDispMax
        '
        Me.lblDispMax.AutoSize = True
        Me.lblDispMax.Location = New System.Drawing.Point(590, 81)
        Me.lblDispMax.Name = "lblDispMax"
        Me.lblDispMax.Size = New System.Drawing.Size(10, 13)
        Me.lblDispMax.TabIndex = 148
        Me.lblDispMax.Text = "-"
        '
        'lblDispMin
        '
        Me.lblDispMin.AutoSize = True
        Me.lblDispMin.Location = New System.Drawing.Point(10, 81)
        Me.lblDispMin.Name = "lblDispMin"
        Me.lblDispMin.Size = New System.Drawing.Size(10, 13)
        Me.lblDispMin.TabIndex = 147
        Me.lblDispMin.Text = "-"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(240, 108)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(46, 13)
        Me.Label49.TabIndex = 146
        Me.Label49.Text = "7 to 127"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(616, 65)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(66, 13)
        Me.Label45.TabIndex = 145
        Me.Label45.Text = "Virtual SW 2"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(23, 65)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 13)
        Me.Label15.TabIndex = 144
        Me.Label15.Text = "Virtual SW 1"
        '
        'btnSetMax
        '
        Me.btnSetMax.Location = New System.Drawing.Point(602, 39)
        Me.btnSetMax.Name = "btnSetMax"
        Me.btnSetMax.Size = New System.Drawing.Size(89, 23)
        Me.btnSetMax.TabIndex = 122
        Me.btnSetMax.Text = "Set Maximum"
        Me.btnSetMax.UseVisualStyleBackColor = True
        '
        'btnSetMin
        '
        Me.btnSetMin.Location = New System.Drawing.Point(11, 39)
        Me.btnSetMin.Name = "btnSetMin"
        Me.btnSetMin.Size = New System.Drawing.Size(89, 23)
        Me.btnSetMin.TabIndex = 120
        Me.btnSetMin.Text = "Set Minimum"
        Me.btnSetMin.UseVisualStyleBackColor = True
        '
        'chkJogStop
        '
        Me.chkJogStop.AutoSize = True
        Me.chkJogStop.Checked = True
        Me.chkJogStop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkJogStop.Location = New System.Drawing.Point(243, 16)
        Me.chkJogStop.Name = "chkJogStop"
        Me.chkJogStop.Size = New System.Drawing.Size(139, 17)
        Me.chkJogStop.TabIndex = 119
        Me.chkJogStop.Text = "Stop on Button Release"
        Me.chkJogStop.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(384, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 118
        Me.Label5.Text = "7 to 127"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(170, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 117
        Me.Label4.Text = "Slow Duty:"
        '
        'txtLSpeed
        '
        Me.txtLSpeed.Location = New System.Drawing.Point(231, 85)
        Me.txtLSpeed.Name = "txtLSpeed"
        Me.txtLSpeed.Size = New System.Drawing.Size(71, 20)
        Me.txtLSpeed.TabIndex = 116
        Me.txtLSpeed.Text = "7"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(314, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 115
        Me.Label3.Text = "Fast Duty:"
        '
        'txtHSpeed
        '
        Me.txtHSpeed.Location = New System.Drawing.Point(375, 84)
        Me.txtHSpeed.Name = "txtHSpeed"
        Me.txtHSpeed.Size = New System.Drawing.Size(71, 20)
        Me.txtHSpeed.TabIndex = 38
        Me.txtHSpeed.Text = "80"
        '
        'btnFR
        '
        Me.btnFR.Image = My.Resources.Resources.FR
        Me.btnFR.Location = New System.Drawing.Point(175, 39)
        Me.btnFR.Name = "btnFR"
        Me.btnFR.Size = New System.Drawing.Size(48, 39)
        Me.btnFR.TabIndex = 37
        Me.btnFR.UseVisualStyleBackColor = True
        '
        'btnR
        '
        Me.btnR.Image = My.Resources.Resources.R
        Me.btnR.Location = New System.Drawing.Point(231, 39)
        Me.btnR.Name = "btnR"
        Me.btnR.Size = New System.Drawing.Size(48, 39)
        Me.btnR.TabIndex = 36
        Me.btnR.UseVisualStyleBackColor = True
        '
        'btnS
        '
        Me.btnS.Image = My.Resources.Resources.S
        Me.btnS.Location = New System.Drawing.Point(287, 39)
        Me.btnS.Name = "btnS"
        Me.btnS.Size = New System.Drawing.Size(48, 39)
        Me.btnS.TabIndex = 35
        Me.btnS.UseVisualStyleBackColor = True
        '
        'btnFF
        '
        Me.btnFF.Image = My.Resources.Resources.FF
        Me.btnFF.Location = New System.Drawing.Point(399, 39)
        Me.btnFF.Name = "btnFF"
        Me.btnFF.Size = New System.Drawing.Size(48, 39)
        Me.btnFF.TabIndex = 34
        Me.btnFF.UseVisualStyleBackColor = True
        '
        'btnF
        '
        Me.btnF.Image = My.Resources.Resources.F
        Me.btnF.Location = New System.Drawing.Point(343, 39)
        Me.btnF.Name = "btnF"
        Me.btnF.Size = New System.Drawing.Size(48, 39)
        Me.btnF.TabIndex = 33
        Me.btnF.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(8, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(27, 13)
        Me.Label21.TabIndex = 32
        Me.Label21.Text = "Jog"
        '
        'lblNumPos
        '
        Me.lblNumPos.AutoSize = True
        Me.lblNumPos.Location = New System.Drawing.Point(298, 157)
        Me.lblNumPos.Name = "lblNumPos"
        Me.lblNumPos.Size = New System.Drawing.Size(10, 13)
        Me.lblNumPos.TabIndex = 120
        Me.lblNumPos.Text = "-"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.btnStopLog)
        Me.GroupBox1.Controls.Add(Me.btnStartLogging)
        Me.GroupBox1.Controls.Add(Me.txtLogFile)
        Me.GroupBox1.Controls.Add(Me.lblLastCommand)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(721, 85)
        Me.GroupBox1.TabIndex = 51
        Me.GroupBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(393, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Log File:"
        '
        'btnStopLog
        '
        Me.btnStopLog.Location = New System.Drawing.Point(640, 46)
        Me.btnStopLog.Name = "btnStopLog"
        Me.btnStopLog.Size = New System.Drawing.Size(75, 23)
        Me.btnStopLog.TabIndex = 8
        Me.btnStopLog.Text = "Stop Log"
        Me.btnStopLog.UseVisualStyleBackColor = True
        '
        'btnStartLogging
        '
        Me.btnStartLogging.Location = New System.Drawing.Point(547, 46)
        Me.btnStartLogging.Name = "btnStartLogging"
        Me.btnStartLogging.Size = New System.Drawing.Size(75, 23)
        Me.btnStartLogging.TabIndex = 7
        Me.btnStartLogging.Text = "Start Log"
        Me.btnStartLogging.UseVisualStyleBackColor = True
        '
        'txtLogFile
        '
        Me.txtLogFile.Location = New System.Drawing.Point(444, 15)
        Me.txtLogFile.Name = "txtLogFile"
        Me.txtLogFile.Size = New System.Drawing.Size(271, 20)
        Me.txtLogFile.TabIndex = 4
        '
        'lblLastCommand
        '
        Me.lblLastCommand.AutoSize = True
        Me.lblLastCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastCommand.Location = New System.Drawing.Point(87, 52)
        Me.lblLastCommand.Name = "lblLastCommand"
        Me.lblLastCommand.Size = New System.Drawing.Size(11, 13)
        Me.lblLastCommand.TabIndex = 3
        Me.lblLastCommand.Text = "-"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(1, 52)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(80, 13)
        Me.Label50.TabIndex = 2
        Me.Label50.Text = "Last Command:"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(87, 18)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(11, 13)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "-"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Status:"
        '
        'grpConfig
        '
        Me.grpConfig.BackColor = System.Drawing.SystemColors.Window
        Me.grpConfig.Controls.Add(Me.lblPitchMess)
        Me.grpConfig.Controls.Add(Me.Label57)
        Me.grpConfig.Controls.Add(Me.BtnPitchGet)
        Me.grpConfig.Controls.Add(Me.btnUnitsGet)
        Me.grpConfig.Controls.Add(Me.btnPitchSet)
        Me.grpConfig.Controls.Add(Me.btnUnitsSet)
        Me.grpConfig.Controls.Add(Me.Label76)
        Me.grpConfig.Controls.Add(Me.lblCountDecel)
        Me.grpConfig.Controls.Add(Me.txtPitch)
        Me.grpConfig.Controls.Add(Me.lblCountStroke)
        Me.grpConfig.Controls.Add(Me.lblCountL2)
        Me.grpConfig.Controls.Add(Me.Label75)
        Me.grpConfig.Controls.Add(Me.lblCountL1)
        Me.grpConfig.Controls.Add(Me.cmbUnits)
        Me.grpConfig.Controls.Add(Me.btnCfgGetAll)
        Me.grpConfig.Controls.Add(Me.lblUnitsDecel)
        Me.grpConfig.Controls.Add(Me.lblABMessage)
        Me.grpConfig.Controls.Add(Me.btnABGet)
        Me.grpConfig.Controls.Add(Me.btnABSet)
        Me.grpConfig.Controls.Add(Me.Label51)
        Me.grpConfig.Controls.Add(Me.txtAB)
        Me.grpConfig.Controls.Add(Me.Label46)
        Me.grpConfig.Controls.Add(Me.lblTBMessage)
        Me.grpConfig.Controls.Add(Me.btnTBget)
        Me.grpConfig.Controls.Add(Me.btnTBSet)
        Me.grpConfig.Controls.Add(Me.Label48)
        Me.grpConfig.Controls.Add(Me.txtTB)
        Me.grpConfig.Controls.Add(Me.Label41)
        Me.grpConfig.Controls.Add(Me.Label42)
        Me.grpConfig.Controls.Add(Me.lblUnitsStroke)
        Me.grpConfig.Controls.Add(Me.lblUnitsL2)
        Me.grpConfig.Controls.Add(Me.lblUnitsL1)
        Me.grpConfig.Controls.Add(Me.lblDBMessage)
        Me.grpConfig.Controls.Add(Me.btnDBGet)
        Me.grpConfig.Controls.Add(Me.btnDBSet)
        Me.grpConfig.Controls.Add(Me.Label32)
        Me.grpConfig.Controls.Add(Me.txtDB)
        Me.grpConfig.Controls.Add(Me.lblLSMessage)
        Me.grpConfig.Controls.Add(Me.btnLSGet)
        Me.grpConfig.Controls.Add(Me.btnLSSet)
        Me.grpConfig.Controls.Add(Me.Label31)
        Me.grpConfig.Controls.Add(Me.txtLS)
        Me.grpConfig.Controls.Add(Me.lblLAMessage)
        Me.grpConfig.Controls.Add(Me.btnLAGet)
        Me.grpConfig.Controls.Add(Me.btnLASet)
        Me.grpConfig.Controls.Add(Me.Label30)
        Me.grpConfig.Controls.Add(Me.txtLA)
        Me.grpConfig.Controls.Add(Me.lblZRMessage)
        Me.grpConfig.Controls.Add(Me.btnZRGet)
        Me.grpConfig.Controls.Add(Me.btnZRSet)
        Me.grpConfig.Controls.Add(Me.Label29)
        Me.grpConfig.Controls.Add(Me.txtZR)
        Me.grpConfig.Controls.Add(Me.lblMAMessage)
        Me.grpConfig.Controls.Add(Me.btnMAGet)
        Me.grpConfig.Controls.Add(Me.btnMASet)
        Me.grpConfig.Controls.Add(Me.Label27)
        Me.grpConfig.Controls.Add(Me.txtMA)
        Me.grpConfig.Controls.Add(Me.Label26)
        Me.grpConfig.Location = New System.Drawing.Point(6, 9)
        Me.grpConfig.Name = "grpConfig"
        Me.grpConfig.Size = New System.Drawing.Size(696, 515)
        Me.grpConfig.TabIndex = 52
        Me.grpConfig.TabStop = False
        '
        'lblPitchMess
        '
        Me.lblPitchMess.AutoSize = True
        Me.lblPitchMess.Location = New System.Drawing.Point(390, 430)
        Me.lblPitchMess.Name = "lblPitchMess"
        Me.lblPitchMess.Size = New System.Drawing.Size(10, 13)
        Me.lblPitchMess.TabIndex = 111
        Me.lblPitchMess.Text = "-"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(323, 430)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(61, 13)
        Me.Label57.TabIndex = 110
        Me.Label57.Text = "1/1000 mm"
        '
        'BtnPitchGet
        '
        Me.BtnPitchGet.Location = New System.Drawing.Point(269, 425)
        Me.BtnPitchGet.Name = "BtnPitchGet"
        Me.BtnPitchGet.Size = New System.Drawing.Size(48, 23)
        Me.BtnPitchGet.TabIndex = 109
        Me.BtnPitchGet.Tag = "1"
        Me.BtnPitchGet.Text = "Get"
        Me.BtnPitchGet.UseVisualStyleBackColor = True
        '
        'btnUnitsGet
        '
        Me.btnUnitsGet.Location = New System.Drawing.Point(269, 378)
        Me.btnUnitsGet.Name = "btnUnitsGet"
        Me.btnUnitsGet.Size = New System.Drawing.Size(48, 23)
        Me.btnUnitsGet.TabIndex = 105
        Me.btnUnitsGet.Tag = "1"
        Me.btnUnitsGet.Text = "Get"
        Me.btnUnitsGet.UseVisualStyleBackColor = True
        '
        'btnPitchSet
        '
        Me.btnPitchSet.Enabled = False
        Me.btnPitchSet.Location = New System.Drawing.Point(215, 425)
        Me.btnPitchSet.Name = "btnPitchSet"
        Me.btnPitchSet.Size = New System.Drawing.Size(48, 23)
        Me.btnPitchSet.TabIndex = 107
        Me.btnPitchSet.Text = "Set"
        Me.btnPitchSet.UseVisualStyleBackColor = True
        '
        'btnUnitsSet
        '
        Me.btnUnitsSet.Location = New System.Drawing.Point(215, 378)
        Me.btnUnitsSet.Name = "btnUnitsSet"
        Me.btnUnitsSet.Size = New System.Drawing.Size(48, 23)
        Me.btnUnitsSet.TabIndex = 104
        Me.btnUnitsSet.Text = "Set"
        Me.btnUnitsSet.UseVisualStyleBackColor = True
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(87, 430)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(34, 13)
        Me.Label76.TabIndex = 104
        Me.Label76.Text = "Pitch:"
        '
        'lblCountDecel
        '
        Me.lblCountDecel.AutoSize = True
        Me.lblCountDecel.Location = New System.Drawing.Point(127, 207)
        Me.lblCountDecel.Name = "lblCountDecel"
        Me.lblCountDecel.Size = New System.Drawing.Size(10, 13)
        Me.lblCountDecel.TabIndex = 105
        Me.lblCountDecel.Text = "-"
        '
        'txtPitch
        '
        Me.txtPitch.Enabled = False
        Me.txtPitch.Location = New System.Drawing.Point(128, 427)
        Me.txtPitch.Name = "txtPitch"
        Me.txtPitch.Size = New System.Drawing.Size(80, 20)
        Me.txtPitch.TabIndex = 106
        Me.txtPitch.Text = "0"
        '
        'lblCountStroke
        '
        Me.lblCountStroke.AutoSize = True
        Me.lblCountStroke.Location = New System.Drawing.Point(127, 161)
        Me.lblCountStroke.Name = "lblCountStroke"
        Me.lblCountStroke.Size = New System.Drawing.Size(10, 13)
        Me.lblCountStroke.TabIndex = 104
        Me.lblCountStroke.Text = "-"
        '
        'lblCountL2
        '
        Me.lblCountL2.AutoSize = True
        Me.lblCountL2.Location = New System.Drawing.Point(127, 112)
        Me.lblCountL2.Name = "lblCountL2"
        Me.lblCountL2.Size = New System.Drawing.Size(10, 13)
        Me.lblCountL2.TabIndex = 103
        Me.lblCountL2.Text = "-"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(87, 383)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(34, 13)
        Me.Label75.TabIndex = 102
        Me.Label75.Text = "Units:"
        '
        'lblCountL1
        '
        Me.lblCountL1.AutoSize = True
        Me.lblCountL1.Location = New System.Drawing.Point(127, 63)
        Me.lblCountL1.Name = "lblCountL1"
        Me.lblCountL1.Size = New System.Drawing.Size(10, 13)
        Me.lblCountL1.TabIndex = 102
        Me.lblCountL1.Text = "-"
        '
        'cmbUnits
        '
        Me.cmbUnits.FormattingEnabled = True
        Me.cmbUnits.Items.AddRange(New Object() {"mm", "in"})
        Me.cmbUnits.Location = New System.Drawing.Point(127, 380)
        Me.cmbUnits.Name = "cmbUnits"
        Me.cmbUnits.Size = New System.Drawing.Size(81, 21)
        Me.cmbUnits.TabIndex = 103
        '
        'btnCfgGetAll
        '
        Me.btnCfgGetAll.Location = New System.Drawing.Point(585, 11)
        Me.btnCfgGetAll.Name = "btnCfgGetAll"
        Me.btnCfgGetAll.Size = New System.Drawing.Size(104, 23)
        Me.btnCfgGetAll.TabIndex = 101
        Me.btnCfgGetAll.Text = "Get All"
        Me.btnCfgGetAll.UseVisualStyleBackColor = True
        '
        'lblUnitsDecel
        '
        Me.lblUnitsDecel.AutoSize = True
        Me.lblUnitsDecel.Location = New System.Drawing.Point(323, 187)
        Me.lblUnitsDecel.Name = "lblUnitsDecel"
        Me.lblUnitsDecel.Size = New System.Drawing.Size(23, 13)
        Me.lblUnitsDecel.TabIndex = 100
        Me.lblUnitsDecel.Text = "mm"
        '
        'lblABMessage
        '
        Me.lblABMessage.AutoSize = True
        Me.lblABMessage.Location = New System.Drawing.Point(368, 187)
        Me.lblABMessage.Name = "lblABMessage"
        Me.lblABMessage.Size = New System.Drawing.Size(10, 13)
        Me.lblABMessage.TabIndex = 99
        Me.lblABMessage.Text = "-"
        '
        'btnABGet
        '
        Me.btnABGet.Location = New System.Drawing.Point(269, 182)
        Me.btnABGet.Name = "btnABGet"
        Me.btnABGet.Size = New System.Drawing.Size(48, 23)
        Me.btnABGet.TabIndex = 75
        Me.btnABGet.Tag = "1"
        Me.btnABGet.Text = "Get"
        Me.btnABGet.UseVisualStyleBackColor = True
        '
        'btnABSet
        '
        Me.btnABSet.Location = New System.Drawing.Point(215, 182)
        Me.btnABSet.Name = "btnABSet"
        Me.btnABSet.Size = New System.Drawing.Size(48, 23)
        Me.btnABSet.TabIndex = 74
        Me.btnABSet.Text = "Set"
        Me.btnABSet.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(20, 187)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(104, 13)
        Me.Label51.TabIndex = 95
        Me.Label51.Text = "Deceleration Space:"
        '
        'txtAB
        '
        Me.txtAB.Location = New System.Drawing.Point(130, 184)
        Me.txtAB.Name = "txtAB"
        Me.txtAB.Size = New System.Drawing.Size(80, 20)
        Me.txtAB.TabIndex = 73
        Me.txtAB.Text = "0"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(323, 333)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(32, 13)
        Me.Label46.TabIndex = 94
        Me.Label46.Text = "10ms"
        '
        'lblTBMessage
        '
        Me.lblTBMessage.AutoSize = True
        Me.lblTBMessage.Location = New System.Drawing.Point(368, 333)
        Me.lblTBMessage.Name = "lblTBMessage"
        Me.lblTBMessage.Size = New System.Drawing.Size(10, 13)
        Me.lblTBMessage.TabIndex = 93
        Me.lblTBMessage.Text = "-"
        '
        'btnTBget
        '
        Me.btnTBget.Location = New System.Drawing.Point(269, 328)
        Me.btnTBget.Name = "btnTBget"
        Me.btnTBget.Size = New System.Drawing.Size(48, 23)
        Me.btnTBget.TabIndex = 92
        Me.btnTBget.Tag = "1"
        Me.btnTBget.Text = "Get"
        Me.btnTBget.UseVisualStyleBackColor = True
        '
        'btnTBSet
        '
        Me.btnTBSet.Location = New System.Drawing.Point(215, 328)
        Me.btnTBSet.Name = "btnTBSet"
        Me.btnTBSet.Size = New System.Drawing.Size(48, 23)
        Me.btnTBSet.TabIndex = 91
        Me.btnTBSet.Text = "Set"
        Me.btnTBSet.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(29, 333)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(97, 13)
        Me.Label48.TabIndex = 89
        Me.Label48.Text = "Talk Back Interval:"
        '
        'txtTB
        '
        Me.txtTB.Location = New System.Drawing.Point(130, 330)
        Me.txtTB.Name = "txtTB"
        Me.txtTB.Size = New System.Drawing.Size(80, 20)
        Me.txtTB.TabIndex = 90
        Me.txtTB.Text = "0"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(323, 284)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(28, 13)
        Me.Label41.TabIndex = 88
        Me.Label41.Text = "Byte"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(323, 235)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(28, 13)
        Me.Label42.TabIndex = 87
        Me.Label42.Text = "Byte"
        '
        'lblUnitsStroke
        '
        Me.lblUnitsStroke.AutoSize = True
        Me.lblUnitsStroke.Location = New System.Drawing.Point(322, 141)
        Me.lblUnitsStroke.Name = "lblUnitsStroke"
        Me.lblUnitsStroke.Size = New System.Drawing.Size(23, 13)
        Me.lblUnitsStroke.TabIndex = 86
        Me.lblUnitsStroke.Text = "mm"
        '
        'lblUnitsL2
        '
        Me.lblUnitsL2.AutoSize = True
        Me.lblUnitsL2.Location = New System.Drawing.Point(322, 92)
        Me.lblUnitsL2.Name = "lblUnitsL2"
        Me.lblUnitsL2.Size = New System.Drawing.Size(23, 13)
        Me.lblUnitsL2.TabIndex = 85
        Me.lblUnitsL2.Text = "mm"
        '
        'lblUnitsL1
        '
        Me.lblUnitsL1.AutoSize = True
        Me.lblUnitsL1.Location = New System.Drawing.Point(322, 43)
        Me.lblUnitsL1.Name = "lblUnitsL1"
        Me.lblUnitsL1.Size = New System.Drawing.Size(23, 13)
        Me.lblUnitsL1.TabIndex = 84
        Me.lblUnitsL1.Text = "mm"
        '
        'lblDBMessage
        '
        Me.lblDBMessage.AutoSize = True
        Me.lblDBMessage.Location = New System.Drawing.Point(368, 284)
        Me.lblDBMessage.Name = "lblDBMessage"
        Me.lblDBMessage.Size = New System.Drawing.Size(10, 13)
        Me.lblDBMessage.TabIndex = 83
        Me.lblDBMessage.Text = "-"
        '
        'btnDBGet
        '
        Me.btnDBGet.Location = New System.Drawing.Point(269, 279)
        Me.btnDBGet.Name = "btnDBGet"
        Me.btnDBGet.Size = New System.Drawing.Size(48, 23)
        Me.btnDBGet.TabIndex = 82
        Me.btnDBGet.Tag = "1"
        Me.btnDBGet.Text = "Get"
        Me.btnDBGet.UseVisualStyleBackColor = True
        '
        'btnDBSet
        '
        Me.btnDBSet.Location = New System.Drawing.Point(215, 279)
        Me.btnDBSet.Name = "btnDBSet"
        Me.btnDBSet.Size = New System.Drawing.Size(48, 23)
        Me.btnDBSet.TabIndex = 81
        Me.btnDBSet.Text = "Set"
        Me.btnDBSet.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(62, 284)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(64, 13)
        Me.Label32.TabIndex = 79
        Me.Label32.Text = "Dead Band:"
        '
        'txtDB
        '
        Me.txtDB.Location = New System.Drawing.Point(130, 281)
        Me.txtDB.Name = "txtDB"
        Me.txtDB.Size = New System.Drawing.Size(80, 20)
        Me.txtDB.TabIndex = 80
        Me.txtDB.Text = "0"
        '
        'lblLSMessage
        '
        Me.lblLSMessage.AutoSize = True
        Me.lblLSMessage.Location = New System.Drawing.Point(368, 235)
        Me.lblLSMessage.Name = "lblLSMessage"
        Me.lblLSMessage.Size = New System.Drawing.Size(10, 13)
        Me.lblLSMessage.TabIndex = 78
        Me.lblLSMessage.Text = "-"
        '
        'btnLSGet
        '
        Me.btnLSGet.Location = New System.Drawing.Point(269, 230)
        Me.btnLSGet.Name = "btnLSGet"
        Me.btnLSGet.Size = New System.Drawing.Size(48, 23)
        Me.btnLSGet.TabIndex = 78
        Me.btnLSGet.Tag = "1"
        Me.btnLSGet.Text = "Get"
        Me.btnLSGet.UseVisualStyleBackColor = True
        '
        'btnLSSet
        '
        Me.btnLSSet.Location = New System.Drawing.Point(215, 230)
        Me.btnLSSet.Name = "btnLSSet"
        Me.btnLSSet.Size = New System.Drawing.Size(48, 23)
        Me.btnLSSet.TabIndex = 77
        Me.btnLSSet.Text = "Set"
        Me.btnLSSet.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(6, 235)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(115, 13)
        Me.Label31.TabIndex = 74
        Me.Label31.Text = "Deceleration Min Duty:"
        '
        'txtLS
        '
        Me.txtLS.Location = New System.Drawing.Point(130, 232)
        Me.txtLS.Name = "txtLS"
        Me.txtLS.Size = New System.Drawing.Size(80, 20)
        Me.txtLS.TabIndex = 76
        Me.txtLS.Text = "0"
        '
        'lblLAMessage
        '
        Me.lblLAMessage.AutoSize = True
        Me.lblLAMessage.Location = New System.Drawing.Point(368, 141)
        Me.lblLAMessage.Name = "lblLAMessage"
        Me.lblLAMessage.Size = New System.Drawing.Size(10, 13)
        Me.lblLAMessage.TabIndex = 73
        Me.lblLAMessage.Text = "-"
        '
        'btnLAGet
        '
        Me.btnLAGet.Location = New System.Drawing.Point(268, 136)
        Me.btnLAGet.Name = "btnLAGet"
        Me.btnLAGet.Size = New System.Drawing.Size(48, 23)
        Me.btnLAGet.TabIndex = 72
        Me.btnLAGet.Tag = "1"
        Me.btnLAGet.Text = "Get"
        Me.btnLAGet.UseVisualStyleBackColor = True
        '
        'btnLASet
        '
        Me.btnLASet.Enabled = False
        Me.btnLASet.Location = New System.Drawing.Point(214, 136)
        Me.btnLASet.Name = "btnLASet"
        Me.btnLASet.Size = New System.Drawing.Size(48, 23)
        Me.btnLASet.TabIndex = 71
        Me.btnLASet.Text = "Set"
        Me.btnLASet.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(84, 141)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(41, 13)
        Me.Label30.TabIndex = 69
        Me.Label30.Text = "Stroke:"
        '
        'txtLA
        '
        Me.txtLA.Enabled = False
        Me.txtLA.Location = New System.Drawing.Point(129, 138)
        Me.txtLA.Name = "txtLA"
        Me.txtLA.Size = New System.Drawing.Size(80, 20)
        Me.txtLA.TabIndex = 70
        Me.txtLA.Text = "0"
        '
        'lblZRMessage
        '
        Me.lblZRMessage.AutoSize = True
        Me.lblZRMessage.Location = New System.Drawing.Point(368, 92)
        Me.lblZRMessage.Name = "lblZRMessage"
        Me.lblZRMessage.Size = New System.Drawing.Size(10, 13)
        Me.lblZRMessage.TabIndex = 68
        Me.lblZRMessage.Text = "-"
        '
        'btnZRGet
        '
        Me.btnZRGet.Location = New System.Drawing.Point(268, 87)
        Me.btnZRGet.Name = "btnZRGet"
        Me.btnZRGet.Size = New System.Drawing.Size(48, 23)
        Me.btnZRGet.TabIndex = 67
        Me.btnZRGet.Tag = "1"
        Me.btnZRGet.Text = "Get"
        Me.btnZRGet.UseVisualStyleBackColor = True
        '
        'btnZRSet
        '
        Me.btnZRSet.Location = New System.Drawing.Point(214, 87)
        Me.btnZRSet.Name = "btnZRSet"
        Me.btnZRSet.Size = New System.Drawing.Size(48, 23)
        Me.btnZRSet.TabIndex = 66
        Me.btnZRSet.Text = "Set"
        Me.btnZRSet.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(3, 91)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(122, 13)
        Me.Label29.TabIndex = 64
        Me.Label29.Text = "Maximum (Virtual SW 2):"
        '
        'txtZR
        '
        Me.txtZR.Location = New System.Drawing.Point(129, 89)
        Me.txtZR.Name = "txtZR"
        Me.txtZR.Size = New System.Drawing.Size(80, 20)
        Me.txtZR.TabIndex = 65
        Me.txtZR.Text = "0"
        '
        'lblMAMessage
        '
        Me.lblMAMessage.AutoSize = True
        Me.lblMAMessage.Location = New System.Drawing.Point(368, 43)
        Me.lblMAMessage.Name = "lblMAMessage"
        Me.lblMAMessage.Size = New System.Drawing.Size(10, 13)
        Me.lblMAMessage.TabIndex = 63
        Me.lblMAMessage.Text = "-"
        '
        'btnMAGet
        '
        Me.btnMAGet.Location = New System.Drawing.Point(268, 38)
        Me.btnMAGet.Name = "btnMAGet"
        Me.btnMAGet.Size = New System.Drawing.Size(48, 23)
        Me.btnMAGet.TabIndex = 62
        Me.btnMAGet.Tag = "1"
        Me.btnMAGet.Text = "Get"
        Me.btnMAGet.UseVisualStyleBackColor = True
        '
        'btnMASet
        '
        Me.btnMASet.Location = New System.Drawing.Point(214, 38)
        Me.btnMASet.Name = "btnMASet"
        Me.btnMASet.Size = New System.Drawing.Size(48, 23)
        Me.btnMASet.TabIndex = 61
        Me.btnMASet.Text = "Set"
        Me.btnMASet.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 43)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(119, 13)
        Me.Label27.TabIndex = 59
        Me.Label27.Text = "Minimum (Virtual SW 1):"
        '
        'txtMA
        '
        Me.txtMA.Location = New System.Drawing.Point(129, 40)
        Me.txtMA.Name = "txtMA"
        Me.txtMA.Size = New System.Drawing.Size(80, 20)
        Me.txtMA.TabIndex = 60
        Me.txtMA.Text = "0"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(10, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(161, 13)
        Me.Label26.TabIndex = 33
        Me.Label26.Text = "Actuator EEPROM Settings"
        '
        'grpTestComm
        '
        Me.grpTestComm.BackColor = System.Drawing.SystemColors.Window
        Me.grpTestComm.Controls.Add(Me.Label74)
        Me.grpTestComm.Controls.Add(Me.C10)
        Me.grpTestComm.Controls.Add(Me.Label77)
        Me.grpTestComm.Controls.Add(Me.C9)
        Me.grpTestComm.Controls.Add(Me.Label78)
        Me.grpTestComm.Controls.Add(Me.C8)
        Me.grpTestComm.Controls.Add(Me.NoValidation)
        Me.grpTestComm.Controls.Add(Me.lblSendMessage)
        Me.grpTestComm.Controls.Add(Me.btnSendTest)
        Me.grpTestComm.Controls.Add(Me.btnValidate)
        Me.grpTestComm.Controls.Add(Me.lblTestComm)
        Me.grpTestComm.Controls.Add(Me.Label40)
        Me.grpTestComm.Controls.Add(Me.C7)
        Me.grpTestComm.Controls.Add(Me.Label39)
        Me.grpTestComm.Controls.Add(Me.C6)
        Me.grpTestComm.Controls.Add(Me.Label38)
        Me.grpTestComm.Controls.Add(Me.C5)
        Me.grpTestComm.Controls.Add(Me.Label37)
        Me.grpTestComm.Controls.Add(Me.C4)
        Me.grpTestComm.Controls.Add(Me.Label36)
        Me.grpTestComm.Controls.Add(Me.C3)
        Me.grpTestComm.Controls.Add(Me.Label35)
        Me.grpTestComm.Controls.Add(Me.C2)
        Me.grpTestComm.Controls.Add(Me.Label34)
        Me.grpTestComm.Controls.Add(Me.C1)
        Me.grpTestComm.Controls.Add(Me.Label33)
        Me.grpTestComm.Controls.Add(Me.C0)
        Me.grpTestComm.Controls.Add(Me.Label28)
        Me.grpTestComm.Location = New System.Drawing.Point(3, 422)
        Me.grpTestComm.Name = "grpTestComm"
        Me.grpTestComm.Size = New System.Drawing.Size(706, 114)
        Me.grpTestComm.TabIndex = 53
        Me.grpTestComm.TabStop = False
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(524, 39)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(19, 13)
        Me.Label74.TabIndex = 109
        Me.Label74.Text = "10"
        '
        'C10
        '
        Me.C10.Location = New System.Drawing.Point(509, 55)
        Me.C10.Name = "C10"
        Me.C10.Size = New System.Drawing.Size(40, 20)
        Me.C10.TabIndex = 108
        Me.C10.Text = "0"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(478, 39)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(13, 13)
        Me.Label77.TabIndex = 107
        Me.Label77.Text = "9"
        '
        'C9
        '
        Me.C9.Location = New System.Drawing.Point(463, 55)
        Me.C9.Name = "C9"
        Me.C9.Size = New System.Drawing.Size(40, 20)
        Me.C9.TabIndex = 106
        Me.C9.Text = "0"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(433, 39)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(13, 13)
        Me.Label78.TabIndex = 105
        Me.Label78.Text = "8"
        '
        'C8
        '
        Me.C8.Location = New System.Drawing.Point(418, 55)
        Me.C8.Name = "C8"
        Me.C8.Size = New System.Drawing.Size(40, 20)
        Me.C8.TabIndex = 104
        Me.C8.Text = "0"
        '
        'NoValidation
        '
        Me.NoValidation.AutoSize = True
        Me.NoValidation.Location = New System.Drawing.Point(578, 87)
        Me.NoValidation.Name = "NoValidation"
        Me.NoValidation.Size = New System.Drawing.Size(110, 17)
        Me.NoValidation.TabIndex = 103
        Me.NoValidation.Text = "Disable Validation"
        Me.NoValidation.UseVisualStyleBackColor = True
        '
        'lblSendMessage
        '
        Me.lblSendMessage.AutoSize = True
        Me.lblSendMessage.Location = New System.Drawing.Point(515, 87)
        Me.lblSendMessage.Name = "lblSendMessage"
        Me.lblSendMessage.Size = New System.Drawing.Size(10, 13)
        Me.lblSendMessage.TabIndex = 102
        Me.lblSendMessage.Text = "-"
        '
        'btnSendTest
        '
        Me.btnSendTest.Location = New System.Drawing.Point(601, 53)
        Me.btnSendTest.Name = "btnSendTest"
        Me.btnSendTest.Size = New System.Drawing.Size(87, 23)
        Me.btnSendTest.TabIndex = 101
        Me.btnSendTest.Text = "Send"
        Me.btnSendTest.UseVisualStyleBackColor = True
        '
        'btnValidate
        '
        Me.btnValidate.Location = New System.Drawing.Point(601, 20)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Size = New System.Drawing.Size(89, 23)
        Me.btnValidate.TabIndex = 100
        Me.btnValidate.Text = "Validate"
        Me.btnValidate.UseVisualStyleBackColor = True
        '
        'lblTestComm
        '
        Me.lblTestComm.AutoSize = True
        Me.lblTestComm.Location = New System.Drawing.Point(47, 87)
        Me.lblTestComm.Name = "lblTestComm"
        Me.lblTestComm.Size = New System.Drawing.Size(10, 13)
        Me.lblTestComm.TabIndex = 99
        Me.lblTestComm.Text = "-"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(387, 39)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(13, 13)
        Me.Label40.TabIndex = 98
        Me.Label40.Text = "7"
        '
        'C7
        '
        Me.C7.Location = New System.Drawing.Point(372, 55)
        Me.C7.Name = "C7"
        Me.C7.Size = New System.Drawing.Size(40, 20)
        Me.C7.TabIndex = 97
        Me.C7.Text = "0"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(341, 39)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(13, 13)
        Me.Label39.TabIndex = 96
        Me.Label39.Text = "6"
        '
        'C6
        '
        Me.C6.Location = New System.Drawing.Point(326, 55)
        Me.C6.Name = "C6"
        Me.C6.Size = New System.Drawing.Size(40, 20)
        Me.C6.TabIndex = 95
        Me.C6.Text = "0"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(296, 39)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(13, 13)
        Me.Label38.TabIndex = 94
        Me.Label38.Text = "5"
        '
        'C5
        '
        Me.C5.Location = New System.Drawing.Point(281, 55)
        Me.C5.Name = "C5"
        Me.C5.Size = New System.Drawing.Size(40, 20)
        Me.C5.TabIndex = 93
        Me.C5.Text = "0"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(250, 39)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(13, 13)
        Me.Label37.TabIndex = 92
        Me.Label37.Text = "4"
        '
        'C4
        '
        Me.C4.Location = New System.Drawing.Point(235, 55)
        Me.C4.Name = "C4"
        Me.C4.Size = New System.Drawing.Size(40, 20)
        Me.C4.TabIndex = 91
        Me.C4.Text = "0"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(204, 39)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(13, 13)
        Me.Label36.TabIndex = 90
        Me.Label36.Text = "3"
        '
        'C3
        '
        Me.C3.Location = New System.Drawing.Point(189, 55)
        Me.C3.Name = "C3"
        Me.C3.Size = New System.Drawing.Size(40, 20)
        Me.C3.TabIndex = 89
        Me.C3.Text = "0"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(158, 39)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(13, 13)
        Me.Label35.TabIndex = 88
        Me.Label35.Text = "2"
        '
        'C2
        '
        Me.C2.Location = New System.Drawing.Point(143, 55)
        Me.C2.Name = "C2"
        Me.C2.Size = New System.Drawing.Size(40, 20)
        Me.C2.TabIndex = 87
        Me.C2.Text = "0"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(112, 39)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 13)
        Me.Label34.TabIndex = 86
        Me.Label34.Text = "1"
        '
        'C1
        '
        Me.C1.Location = New System.Drawing.Point(97, 55)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(40, 20)
        Me.C1.TabIndex = 85
        Me.C1.Text = "0"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(66, 39)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(13, 13)
        Me.Label33.TabIndex = 84
        Me.Label33.Text = "0"
        '
        'C0
        '
        Me.C0.Location = New System.Drawing.Point(51, 55)
        Me.C0.Name = "C0"
        Me.C0.Size = New System.Drawing.Size(40, 20)
        Me.C0.TabIndex = 61
        Me.C0.Text = "0"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(7, 16)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 13)
        Me.Label28.TabIndex = 34
        Me.Label28.Text = "Test Command"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tabsSet)
        Me.Panel1.Location = New System.Drawing.Point(10, 125)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(728, 572)
        Me.Panel1.TabIndex = 54
        '
        'tabsSet
        '
        Me.tabsSet.Controls.Add(Me.TabOperate)
        Me.tabsSet.Controls.Add(Me.tabConfig)
        Me.tabsSet.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabsSet.Location = New System.Drawing.Point(4, 4)
        Me.tabsSet.Name = "tabsSet"
        Me.tabsSet.Padding = New System.Drawing.Point(12, 6)
        Me.tabsSet.SelectedIndex = 0
        Me.tabsSet.Size = New System.Drawing.Size(720, 565)
        Me.tabsSet.TabIndex = 0
        '
        'TabOperate
        '
        Me.TabOperate.Controls.Add(Me.btnMaxRuller)
        Me.TabOperate.Controls.Add(Me.btnMinRuller)
        Me.TabOperate.Controls.Add(Me.Label44)
        Me.TabOperate.Controls.Add(Me.Label43)
        Me.TabOperate.Controls.Add(Me.btnAlwBand)
        Me.TabOperate.Controls.Add(Me.r17)
        Me.TabOperate.Controls.Add(Me.r16)
        Me.TabOperate.Controls.Add(Me.r15)
        Me.TabOperate.Controls.Add(Me.r14)
        Me.TabOperate.Controls.Add(Me.r13)
        Me.TabOperate.Controls.Add(Me.r12)
        Me.TabOperate.Controls.Add(Me.r11)
        Me.TabOperate.Controls.Add(Me.r10)
        Me.TabOperate.Controls.Add(Me.r9)
        Me.TabOperate.Controls.Add(Me.r8)
        Me.TabOperate.Controls.Add(Me.r7)
        Me.TabOperate.Controls.Add(Me.r6)
        Me.TabOperate.Controls.Add(Me.r5)
        Me.TabOperate.Controls.Add(Me.r4)
        Me.TabOperate.Controls.Add(Me.r3)
        Me.TabOperate.Controls.Add(Me.r2)
        Me.TabOperate.Controls.Add(Me.r1)
        Me.TabOperate.Controls.Add(Me.r0)
        Me.TabOperate.Controls.Add(Me.PosCommand)
        Me.TabOperate.Controls.Add(Me.lblNumPos)
        Me.TabOperate.Controls.Add(Me.Label22)
        Me.TabOperate.Controls.Add(Me.grpPosition)
        Me.TabOperate.Controls.Add(Me.grpTestComm)
        Me.TabOperate.Controls.Add(Me.grpManual)
        Me.TabOperate.Controls.Add(Me.lblCurrAngle)
        Me.TabOperate.Controls.Add(Me.lblSRPM)
        Me.TabOperate.Controls.Add(Me.PosTrack)
        Me.TabOperate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabOperate.Location = New System.Drawing.Point(4, 28)
        Me.TabOperate.Name = "TabOperate"
        Me.TabOperate.Padding = New System.Windows.Forms.Padding(3)
        Me.TabOperate.Size = New System.Drawing.Size(712, 533)
        Me.TabOperate.TabIndex = 0
        Me.TabOperate.Text = "Operation"
        Me.TabOperate.UseVisualStyleBackColor = True
        '
        'btnMaxRuller
        '
        Me.btnMaxRuller.FlatAppearance.BorderSize = 0
        Me.btnMaxRuller.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnMaxRuller.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnMaxRuller.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMaxRuller.Location = New System.Drawing.Point(691, 260)
        Me.btnMaxRuller.Name = "btnMaxRuller"
        Me.btnMaxRuller.Size = New System.Drawing.Size(5, 10)
        Me.btnMaxRuller.TabIndex = 148
        Me.btnMaxRuller.TabStop = False
        Me.btnMaxRuller.UseVisualStyleBackColor = True
        '
        'btnMinRuller
        '
        Me.btnMinRuller.FlatAppearance.BorderSize = 0
        Me.btnMinRuller.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnMinRuller.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnMinRuller.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinRuller.Location = New System.Drawing.Point(15, 260)
        Me.btnMinRuller.Name = "btnMinRuller"
        Me.btnMinRuller.Size = New System.Drawing.Size(5, 10)
        Me.btnMinRuller.TabIndex = 147
        Me.btnMinRuller.TabStop = False
        Me.btnMinRuller.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(649, 278)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(54, 13)
        Me.Label44.TabIndex = 146
        Me.Label44.Text = "Command"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(648, 167)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(55, 13)
        Me.Label43.TabIndex = 145
        Me.Label43.Text = "Feedback"
        '
        'btnAlwBand
        '
        Me.btnAlwBand.FlatAppearance.BorderSize = 0
        Me.btnAlwBand.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAlwBand.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAlwBand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAlwBand.Location = New System.Drawing.Point(20, 260)
        Me.btnAlwBand.Name = "btnAlwBand"
        Me.btnAlwBand.Size = New System.Drawing.Size(671, 10)
        Me.btnAlwBand.TabIndex = 144
        Me.btnAlwBand.TabStop = False
        Me.btnAlwBand.UseVisualStyleBackColor = True
        '
        'r17
        '
        Me.r17.AutoSize = True
        Me.r17.BackColor = System.Drawing.SystemColors.Control
        Me.r17.Location = New System.Drawing.Point(678, 216)
        Me.r17.Name = "r17"
        Me.r17.Size = New System.Drawing.Size(25, 13)
        Me.r17.TabIndex = 141
        Me.r17.Text = "170"
        '
        'r16
        '
        Me.r16.AutoSize = True
        Me.r16.BackColor = System.Drawing.SystemColors.Control
        Me.r16.Location = New System.Drawing.Point(639, 216)
        Me.r16.Name = "r16"
        Me.r16.Size = New System.Drawing.Size(25, 13)
        Me.r16.TabIndex = 140
        Me.r16.Text = "160"
        '
        'r15
        '
        Me.r15.AutoSize = True
        Me.r15.BackColor = System.Drawing.SystemColors.Control
        Me.r15.Location = New System.Drawing.Point(599, 216)
        Me.r15.Name = "r15"
        Me.r15.Size = New System.Drawing.Size(25, 13)
        Me.r15.TabIndex = 139
        Me.r15.Text = "150"
        '
        'r14
        '
        Me.r14.AutoSize = True
        Me.r14.BackColor = System.Drawing.SystemColors.Control
        Me.r14.Location = New System.Drawing.Point(559, 216)
        Me.r14.Name = "r14"
        Me.r14.Size = New System.Drawing.Size(25, 13)
        Me.r14.TabIndex = 138
        Me.r14.Text = "140"
        '
        'r13
        '
        Me.r13.AutoSize = True
        Me.r13.BackColor = System.Drawing.SystemColors.Control
        Me.r13.Location = New System.Drawing.Point(520, 216)
        Me.r13.Name = "r13"
        Me.r13.Size = New System.Drawing.Size(25, 13)
        Me.r13.TabIndex = 137
        Me.r13.Text = "130"
        '
        'r12
        '
        Me.r12.AutoSize = True
        Me.r12.BackColor = System.Drawing.SystemColors.Control
        Me.r12.Location = New System.Drawing.Point(482, 216)
        Me.r12.Name = "r12"
        Me.r12.Size = New System.Drawing.Size(25, 13)
        Me.r12.TabIndex = 136
        Me.r12.Text = "120"
        '
        'r11
        '
        Me.r11.AutoSize = True
        Me.r11.BackColor = System.Drawing.SystemColors.Control
        Me.r11.Location = New System.Drawing.Point(443, 216)
        Me.r11.Name = "r11"
        Me.r11.Size = New System.Drawing.Size(25, 13)
        Me.r11.TabIndex = 135
        Me.r11.Text = "110"
        '
        'r10
        '
        Me.r10.AutoSize = True
        Me.r10.BackColor = System.Drawing.SystemColors.Control
        Me.r10.Location = New System.Drawing.Point(403, 216)
        Me.r10.Name = "r10"
        Me.r10.Size = New System.Drawing.Size(25, 13)
        Me.r10.TabIndex = 134
        Me.r10.Text = "100"
        '
        'r9
        '
        Me.r9.AutoSize = True
        Me.r9.BackColor = System.Drawing.SystemColors.Control
        Me.r9.Location = New System.Drawing.Point(367, 216)
        Me.r9.Name = "r9"
        Me.r9.Size = New System.Drawing.Size(19, 13)
        Me.r9.TabIndex = 133
        Me.r9.Text = "90"
        '
        'r8
        '
        Me.r8.AutoSize = True
        Me.r8.BackColor = System.Drawing.SystemColors.Control
        Me.r8.Location = New System.Drawing.Point(327, 216)
        Me.r8.Name = "r8"
        Me.r8.Size = New System.Drawing.Size(19, 13)
        Me.r8.TabIndex = 132
        Me.r8.Text = "80"
        '
        'r7
        '
        Me.r7.AutoSize = True
        Me.r7.BackColor = System.Drawing.SystemColors.Control
        Me.r7.Location = New System.Drawing.Point(288, 216)
        Me.r7.Name = "r7"
        Me.r7.Size = New System.Drawing.Size(19, 13)
        Me.r7.TabIndex = 131
        Me.r7.Text = "70"
        '
        'r6
        '
        Me.r6.AutoSize = True
        Me.r6.BackColor = System.Drawing.SystemColors.Control
        Me.r6.Location = New System.Drawing.Point(249, 216)
        Me.r6.Name = "r6"
        Me.r6.Size = New System.Drawing.Size(19, 13)
        Me.r6.TabIndex = 130
        Me.r6.Text = "60"
        '
        'r5
        '
        Me.r5.AutoSize = True
        Me.r5.BackColor = System.Drawing.SystemColors.Control
        Me.r5.Location = New System.Drawing.Point(210, 216)
        Me.r5.Name = "r5"
        Me.r5.Size = New System.Drawing.Size(19, 13)
        Me.r5.TabIndex = 129
        Me.r5.Text = "50"
        '
        'r4
        '
        Me.r4.AutoSize = True
        Me.r4.BackColor = System.Drawing.SystemColors.Control
        Me.r4.Location = New System.Drawing.Point(171, 216)
        Me.r4.Name = "r4"
        Me.r4.Size = New System.Drawing.Size(19, 13)
        Me.r4.TabIndex = 128
        Me.r4.Text = "40"
        '
        'r3
        '
        Me.r3.AutoSize = True
        Me.r3.BackColor = System.Drawing.SystemColors.Control
        Me.r3.Location = New System.Drawing.Point(132, 216)
        Me.r3.Name = "r3"
        Me.r3.Size = New System.Drawing.Size(19, 13)
        Me.r3.TabIndex = 127
        Me.r3.Text = "30"
        '
        'r2
        '
        Me.r2.AutoSize = True
        Me.r2.BackColor = System.Drawing.SystemColors.Control
        Me.r2.Location = New System.Drawing.Point(92, 216)
        Me.r2.Name = "r2"
        Me.r2.Size = New System.Drawing.Size(19, 13)
        Me.r2.TabIndex = 126
        Me.r2.Text = "20"
        '
        'r1
        '
        Me.r1.AutoSize = True
        Me.r1.BackColor = System.Drawing.SystemColors.Control
        Me.r1.Location = New System.Drawing.Point(52, 216)
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(19, 13)
        Me.r1.TabIndex = 125
        Me.r1.Text = "10"
        '
        'r0
        '
        Me.r0.AutoSize = True
        Me.r0.BackColor = System.Drawing.SystemColors.Control
        Me.r0.Location = New System.Drawing.Point(17, 216)
        Me.r0.Name = "r0"
        Me.r0.Size = New System.Drawing.Size(13, 13)
        Me.r0.TabIndex = 124
        Me.r0.Text = "0"
        '
        'PosCommand
        '
        Me.PosCommand.LargeChange = 1
        Me.PosCommand.Location = New System.Drawing.Point(9, 229)
        Me.PosCommand.Maximum = 17000
        Me.PosCommand.Name = "PosCommand"
        Me.PosCommand.Size = New System.Drawing.Size(694, 45)
        Me.PosCommand.TabIndex = 123
        Me.PosCommand.TickFrequency = 1000
        Me.PosCommand.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(6, 148)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(78, 13)
        Me.Label22.TabIndex = 54
        Me.Label22.Text = "Position Info"
        '
        'PosTrack
        '
        Me.PosTrack.LargeChange = 1
        Me.PosTrack.Location = New System.Drawing.Point(9, 184)
        Me.PosTrack.Maximum = 17000
        Me.PosTrack.Name = "PosTrack"
        Me.PosTrack.Size = New System.Drawing.Size(694, 45)
        Me.PosTrack.TabIndex = 122
        Me.PosTrack.TickFrequency = 1000
        '
        'tabConfig
        '
        Me.tabConfig.Controls.Add(Me.grpConfig)
        Me.tabConfig.Location = New System.Drawing.Point(4, 28)
        Me.tabConfig.Name = "tabConfig"
        Me.tabConfig.Padding = New System.Windows.Forms.Padding(3)
        Me.tabConfig.Size = New System.Drawing.Size(712, 533)
        Me.tabConfig.TabIndex = 1
        Me.tabConfig.Text = "Configuration"
        Me.tabConfig.UseVisualStyleBackColor = True
        '
        'imgWarning
        '
        Me.imgWarning.Image = My.Resources.Resources.Warning_icon_32
        Me.imgWarning.Location = New System.Drawing.Point(622, 9)
        Me.imgWarning.Margin = New System.Windows.Forms.Padding(0)
        Me.imgWarning.Name = "imgWarning"
        Me.imgWarning.Size = New System.Drawing.Size(32, 28)
        Me.imgWarning.TabIndex = 49
        Me.imgWarning.TabStop = False
        '
        'RunList
        '
        Me.RunList.Interval = 2000
        '
        'DCBL_Gui
        '
        Me.AcceptButton = Me.BtnPosSpin
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.ClientSize = New System.Drawing.Size(1004, 716)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.imgWarning)
        Me.Controls.Add(Me.GrpMotor)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.ConnLamp)
        Me.Controls.Add(Me.lblFlowControl)
        Me.Controls.Add(Me.lblParity)
        Me.Controls.Add(Me.lblDataBits)
        Me.Controls.Add(Me.lblBaudRate)
        Me.Controls.Add(Me.ComPortLabel)
        Me.Controls.Add(Me.COMPortsBox)
        Me.Name = "DCBL_Gui"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "DC Brushless RS422 Control - Linear"
        Me.grpPosition.ResumeLayout(False)
        Me.grpPosition.PerformLayout()
        Me.GrpMotor.ResumeLayout(False)
        Me.GrpMotor.PerformLayout()
        Me.grpManual.ResumeLayout(False)
        Me.grpManual.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpConfig.ResumeLayout(False)
        Me.grpConfig.PerformLayout()
        Me.grpTestComm.ResumeLayout(False)
        Me.grpTestComm.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.tabsSet.ResumeLayout(False)
        Me.TabOperate.ResumeLayout(False)
        Me.TabOperate.PerformLayout()
        CType(Me.PosCommand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PosTrack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabConfig.ResumeLayout(False)
        CType(Me.imgWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
