Partial Class main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gboxThermocouple = New System.Windows.Forms.GroupBox()
        Me.Lab1000ave = New System.Windows.Forms.Label()
        Me.Lab1000 = New System.Windows.Forms.Label()
        Me.Lab1000min = New System.Windows.Forms.Label()
        Me.Lab1000max = New System.Windows.Forms.Label()
        Me.Lab_AV = New System.Windows.Forms.Label()
        Me.Lab_min = New System.Windows.Forms.Label()
        Me.Lab_max = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Timer_sensor = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RB_alarm2 = New System.Windows.Forms.RadioButton()
        Me.RB_alarm1 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TB_THYST = New System.Windows.Forms.TextBox()
        Me.TB_TOS = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rabStop = New System.Windows.Forms.RadioButton()
        Me.rabRead = New System.Windows.Forms.RadioButton()
        Me.gboxEnvironment = New System.Windows.Forms.GroupBox()
        Me.Lab75 = New System.Windows.Forms.Label()
        Me.TimerLogData = New System.Windows.Forms.Timer(Me.components)
        Me.labTest = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabLog = New System.Windows.Forms.TabPage()
        Me.gboxLogMode = New System.Windows.Forms.GroupBox()
        Me.rabLogManual = New System.Windows.Forms.RadioButton()
        Me.rabLogAuto = New System.Windows.Forms.RadioButton()
        Me.gboxRecordFile = New System.Windows.Forms.GroupBox()
        Me.rabRecordStop = New System.Windows.Forms.RadioButton()
        Me.rabRecordFile = New System.Windows.Forms.RadioButton()
        Me.gboxRecInteval = New System.Windows.Forms.GroupBox()
        Me.nudRecord = New System.Windows.Forms.NumericUpDown()
        Me.tabCurve = New System.Windows.Forms.TabPage()
        Me.tabEmail = New System.Windows.Forms.TabPage()
        Me.lblSendEmailbody = New System.Windows.Forms.Label()
        Me.lblSendemailsubject = New System.Windows.Forms.Label()
        Me.labSendMailFailed = New System.Windows.Forms.Label()
        Me.gbMail = New System.Windows.Forms.GroupBox()
        Me.btnSaveSetting = New System.Windows.Forms.Button()
        Me.gboxRatio = New System.Windows.Forms.GroupBox()
        Me.labSendRatio = New System.Windows.Forms.Label()
        Me.gbSendConition = New System.Windows.Forms.GroupBox()
        Me.rabSendAlarm = New System.Windows.Forms.RadioButton()
        Me.rabSendserial = New System.Windows.Forms.RadioButton()
        Me.gbSendMailC = New System.Windows.Forms.GroupBox()
        Me.lblSendMailPass = New System.Windows.Forms.Label()
        Me.lblSendMail = New System.Windows.Forms.Label()
        Me.lblMailSendEmail = New System.Windows.Forms.Label()
        Me.lblMailHost = New System.Windows.Forms.Label()
        Me.TBpassword = New System.Windows.Forms.TextBox()
        Me.TBname = New System.Windows.Forms.TextBox()
        Me.TBemail = New System.Windows.Forms.TextBox()
        Me.TBhost = New System.Windows.Forms.TextBox()
        Me.gbReciveMail = New System.Windows.Forms.GroupBox()
        Me.TBreceiveEmail = New System.Windows.Forms.TextBox()
        Me.gbSendMailInterval = New System.Windows.Forms.GroupBox()
        Me.nudEmail = New System.Windows.Forms.NumericUpDown()
        Me.gbMailState = New System.Windows.Forms.GroupBox()
        Me.rabEmailStop = New System.Windows.Forms.RadioButton()
        Me.rabEmailSend = New System.Windows.Forms.RadioButton()
        Me.gbSubjectPerfix = New System.Windows.Forms.GroupBox()
        Me.txtprefix = New System.Windows.Forms.TextBox()
        Me.tabSetting = New System.Windows.Forms.TabPage()
        Me.btnSaveDir = New System.Windows.Forms.Button()
        Me.lblSavePath = New System.Windows.Forms.Label()
        Me.txtSaveDir = New System.Windows.Forms.TextBox()
        Me.gboxSelectLanguage = New System.Windows.Forms.GroupBox()
        Me.cboLanguage = New System.Windows.Forms.ComboBox()
        Me.gboxCalibration = New System.Windows.Forms.GroupBox()
        Me.gboxEnvirCalib = New System.Windows.Forms.GroupBox()
        Me.lblEOZ = New System.Windows.Forms.Label()
        Me.txtEnviGain = New System.Windows.Forms.TextBox()
        Me.lblESG = New System.Windows.Forms.Label()
        Me.txtEnviOffset = New System.Windows.Forms.TextBox()
        Me.gboxThermCalib = New System.Windows.Forms.GroupBox()
        Me.lblTOZ = New System.Windows.Forms.Label()
        Me.txtTherGain = New System.Windows.Forms.TextBox()
        Me.lblTSG = New System.Windows.Forms.Label()
        Me.txtTherOffset = New System.Windows.Forms.TextBox()
        Me.gboxReadInterval = New System.Windows.Forms.GroupBox()
        Me.NUD_read = New System.Windows.Forms.NumericUpDown()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.gboxAlarmSetting = New System.Windows.Forms.GroupBox()
        Me.gboxEnvirAlarm = New System.Windows.Forms.GroupBox()
        Me.lblEExePath = New System.Windows.Forms.Label()
        Me.lblEWavPath = New System.Windows.Forms.Label()
        Me.btnEExeBro = New System.Windows.Forms.Button()
        Me.btnEWavBro = New System.Windows.Forms.Button()
        Me.txtEExePath = New System.Windows.Forms.TextBox()
        Me.txtEWavPath = New System.Windows.Forms.TextBox()
        Me.chkEAExe = New System.Windows.Forms.CheckBox()
        Me.chkEASound = New System.Windows.Forms.CheckBox()
        Me.txtEnviLower = New System.Windows.Forms.TextBox()
        Me.txtEnviUpper = New System.Windows.Forms.TextBox()
        Me.lblELower = New System.Windows.Forms.Label()
        Me.lblEUpper = New System.Windows.Forms.Label()
        Me.gboxTherAlarm = New System.Windows.Forms.GroupBox()
        Me.lblTExePath = New System.Windows.Forms.Label()
        Me.lblTWavPath = New System.Windows.Forms.Label()
        Me.btnTExeBro = New System.Windows.Forms.Button()
        Me.btnTWavBro = New System.Windows.Forms.Button()
        Me.txtTExePath = New System.Windows.Forms.TextBox()
        Me.txtTWavPath = New System.Windows.Forms.TextBox()
        Me.chkTAExe = New System.Windows.Forms.CheckBox()
        Me.chkTASound = New System.Windows.Forms.CheckBox()
        Me.lblTUpper = New System.Windows.Forms.Label()
        Me.lblTLower = New System.Windows.Forms.Label()
        Me.txtTherUpper = New System.Windows.Forms.TextBox()
        Me.txtTherLower = New System.Windows.Forms.TextBox()
        Me.gboxUnit = New System.Windows.Forms.GroupBox()
        Me.rabUnitC = New System.Windows.Forms.RadioButton()
        Me.rabUnitF = New System.Windows.Forms.RadioButton()
        Me.tabShowData = New System.Windows.Forms.TabPage()
        Me.txtOpenDir = New System.Windows.Forms.TextBox()
        Me.lblOpenPath = New System.Windows.Forms.Label()
        Me.RBox = New System.Windows.Forms.RichTextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.gboxPrecision = New System.Windows.Forms.GroupBox()
        Me.lblTPre = New System.Windows.Forms.Label()
        Me.lblEPre = New System.Windows.Forms.Label()
        Me.TB_err = New System.Windows.Forms.TextBox()
        Me.TB_couple = New System.Windows.Forms.TextBox()
        Me.lblOnlyDecimal = New System.Windows.Forms.Label()
        Me.gboxCOMPort = New System.Windows.Forms.GroupBox()
        Me.cboCOM = New System.Windows.Forms.ComboBox()
        Me.timer_Email = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rabStopRecordingFile = New System.Windows.Forms.RadioButton()
        Me.rabRecordingFile = New System.Windows.Forms.RadioButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.timer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Temp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.note = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TChart1 = New AxTeeChart.AxTChart()
        Me.gboxThermocouple.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gboxEnvironment.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabLog.SuspendLayout()
        Me.gboxLogMode.SuspendLayout()
        Me.gboxRecordFile.SuspendLayout()
        Me.gboxRecInteval.SuspendLayout()
        CType(Me.nudRecord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCurve.SuspendLayout()
        Me.tabEmail.SuspendLayout()
        Me.gbMail.SuspendLayout()
        Me.gboxRatio.SuspendLayout()
        Me.gbSendConition.SuspendLayout()
        Me.gbSendMailC.SuspendLayout()
        Me.gbReciveMail.SuspendLayout()
        Me.gbSendMailInterval.SuspendLayout()
        CType(Me.nudEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMailState.SuspendLayout()
        Me.gbSubjectPerfix.SuspendLayout()
        Me.tabSetting.SuspendLayout()
        Me.gboxSelectLanguage.SuspendLayout()
        Me.gboxCalibration.SuspendLayout()
        Me.gboxEnvirCalib.SuspendLayout()
        Me.gboxThermCalib.SuspendLayout()
        Me.gboxReadInterval.SuspendLayout()
        CType(Me.NUD_read, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAlarmSetting.SuspendLayout()
        Me.gboxEnvirAlarm.SuspendLayout()
        Me.gboxTherAlarm.SuspendLayout()
        Me.gboxUnit.SuspendLayout()
        Me.tabShowData.SuspendLayout()
        Me.gboxPrecision.SuspendLayout()
        Me.gboxCOMPort.SuspendLayout()
        CType(Me.TChart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(12, 508)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(111, 31)
        Me.btnExit.TabIndex = 53
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'gboxThermocouple
        '
        Me.gboxThermocouple.BackColor = System.Drawing.Color.Lime
        Me.gboxThermocouple.Controls.Add(Me.Lab1000ave)
        Me.gboxThermocouple.Controls.Add(Me.Lab1000)
        Me.gboxThermocouple.Controls.Add(Me.Lab1000min)
        Me.gboxThermocouple.Controls.Add(Me.Lab1000max)
        Me.gboxThermocouple.Location = New System.Drawing.Point(12, 8)
        Me.gboxThermocouple.Name = "gboxThermocouple"
        Me.gboxThermocouple.Size = New System.Drawing.Size(120, 125)
        Me.gboxThermocouple.TabIndex = 4
        Me.gboxThermocouple.TabStop = False
        Me.gboxThermocouple.Text = "Thermocouple"
        '
        'Lab1000ave
        '
        Me.Lab1000ave.AutoSize = True
        Me.Lab1000ave.Location = New System.Drawing.Point(10, 103)
        Me.Lab1000ave.Name = "Lab1000ave"
        Me.Lab1000ave.Size = New System.Drawing.Size(59, 13)
        Me.Lab1000ave.TabIndex = 24
        Me.Lab1000ave.Text = "Avg Temp:"
        '
        'Lab1000
        '
        Me.Lab1000.AutoSize = True
        Me.Lab1000.BackColor = System.Drawing.Color.Lime
        Me.Lab1000.Font = New System.Drawing.Font("Arial Black", 12.0!)
        Me.Lab1000.ForeColor = System.Drawing.Color.Red
        Me.Lab1000.Location = New System.Drawing.Point(6, 18)
        Me.Lab1000.Name = "Lab1000"
        Me.Lab1000.Size = New System.Drawing.Size(76, 23)
        Me.Lab1000.TabIndex = 4
        Me.Lab1000.Text = "Waiting"
        '
        'Lab1000min
        '
        Me.Lab1000min.AutoSize = True
        Me.Lab1000min.Location = New System.Drawing.Point(10, 80)
        Me.Lab1000min.Name = "Lab1000min"
        Me.Lab1000min.Size = New System.Drawing.Size(57, 13)
        Me.Lab1000min.TabIndex = 24
        Me.Lab1000min.Text = "Min Temp:"
        '
        'Lab1000max
        '
        Me.Lab1000max.AutoSize = True
        Me.Lab1000max.Location = New System.Drawing.Point(10, 55)
        Me.Lab1000max.Name = "Lab1000max"
        Me.Lab1000max.Size = New System.Drawing.Size(60, 13)
        Me.Lab1000max.TabIndex = 5
        Me.Lab1000max.Text = "Max Temp:"
        '
        'Lab_AV
        '
        Me.Lab_AV.AutoSize = True
        Me.Lab_AV.Location = New System.Drawing.Point(8, 103)
        Me.Lab_AV.Name = "Lab_AV"
        Me.Lab_AV.Size = New System.Drawing.Size(59, 13)
        Me.Lab_AV.TabIndex = 24
        Me.Lab_AV.Text = "Avg Temp:"
        '
        'Lab_min
        '
        Me.Lab_min.AutoSize = True
        Me.Lab_min.Location = New System.Drawing.Point(8, 80)
        Me.Lab_min.Name = "Lab_min"
        Me.Lab_min.Size = New System.Drawing.Size(57, 13)
        Me.Lab_min.TabIndex = 24
        Me.Lab_min.Text = "Min Temp:"
        '
        'Lab_max
        '
        Me.Lab_max.AutoSize = True
        Me.Lab_max.Location = New System.Drawing.Point(8, 55)
        Me.Lab_max.Name = "Lab_max"
        Me.Lab_max.Size = New System.Drawing.Size(60, 13)
        Me.Lab_max.TabIndex = 5
        Me.Lab_max.Text = "Max Temp:"
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.No, Me.timer, Me.Temp, Me.note})
        Me.DataGridView1.Location = New System.Drawing.Point(4, 3)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 30
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(533, 475)
        Me.DataGridView1.TabIndex = 13
        '
        'Timer_sensor
        '
        Me.Timer_sensor.Interval = 1000
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.RB_alarm2)
        Me.GroupBox4.Controls.Add(Me.RB_alarm1)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.TB_THYST)
        Me.GroupBox4.Controls.Add(Me.TB_TOS)
        Me.GroupBox4.Location = New System.Drawing.Point(695, 307)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(122, 194)
        Me.GroupBox4.TabIndex = 32
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Thermal Alarm"
        '
        'RB_alarm2
        '
        Me.RB_alarm2.AutoSize = True
        Me.RB_alarm2.Location = New System.Drawing.Point(12, 159)
        Me.RB_alarm2.Name = "RB_alarm2"
        Me.RB_alarm2.Size = New System.Drawing.Size(88, 17)
        Me.RB_alarm2.TabIndex = 5
        Me.RB_alarm2.TabStop = True
        Me.RB_alarm2.Text = "LED disabled"
        Me.RB_alarm2.UseVisualStyleBackColor = True
        '
        'RB_alarm1
        '
        Me.RB_alarm1.AutoSize = True
        Me.RB_alarm1.Location = New System.Drawing.Point(12, 135)
        Me.RB_alarm1.Name = "RB_alarm1"
        Me.RB_alarm1.Size = New System.Drawing.Size(87, 17)
        Me.RB_alarm1.TabIndex = 4
        Me.RB_alarm1.TabStop = True
        Me.RB_alarm1.Text = "LED enabled"
        Me.RB_alarm1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Hysteresis"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Over-Limit "
        '
        'TB_THYST
        '
        Me.TB_THYST.Font = New System.Drawing.Font("Arial Black", 10.5!)
        Me.TB_THYST.Location = New System.Drawing.Point(26, 102)
        Me.TB_THYST.Name = "TB_THYST"
        Me.TB_THYST.ReadOnly = True
        Me.TB_THYST.Size = New System.Drawing.Size(62, 27)
        Me.TB_THYST.TabIndex = 1
        '
        'TB_TOS
        '
        Me.TB_TOS.Font = New System.Drawing.Font("Arial Black", 10.5!)
        Me.TB_TOS.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.TB_TOS.Location = New System.Drawing.Point(26, 44)
        Me.TB_TOS.MaxLength = 5
        Me.TB_TOS.Name = "TB_TOS"
        Me.TB_TOS.ReadOnly = True
        Me.TB_TOS.Size = New System.Drawing.Size(62, 27)
        Me.TB_TOS.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rabStop)
        Me.GroupBox3.Controls.Add(Me.rabRead)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 417)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(120, 68)
        Me.GroupBox3.TabIndex = 108
        Me.GroupBox3.TabStop = False
        '
        'rabStop
        '
        Me.rabStop.AutoSize = True
        Me.rabStop.Location = New System.Drawing.Point(23, 39)
        Me.rabStop.Name = "rabStop"
        Me.rabStop.Size = New System.Drawing.Size(45, 17)
        Me.rabStop.TabIndex = 52
        Me.rabStop.TabStop = True
        Me.rabStop.Text = "stop"
        Me.rabStop.UseVisualStyleBackColor = True
        '
        'rabRead
        '
        Me.rabRead.AutoSize = True
        Me.rabRead.Location = New System.Drawing.Point(23, 15)
        Me.rabRead.Name = "rabRead"
        Me.rabRead.Size = New System.Drawing.Size(60, 17)
        Me.rabRead.TabIndex = 51
        Me.rabRead.TabStop = True
        Me.rabRead.Text = "reading"
        Me.rabRead.UseVisualStyleBackColor = True
        '
        'gboxEnvironment
        '
        Me.gboxEnvironment.BackColor = System.Drawing.Color.Lime
        Me.gboxEnvironment.Controls.Add(Me.Lab_AV)
        Me.gboxEnvironment.Controls.Add(Me.Lab75)
        Me.gboxEnvironment.Controls.Add(Me.Lab_min)
        Me.gboxEnvironment.Controls.Add(Me.Lab_max)
        Me.gboxEnvironment.Location = New System.Drawing.Point(695, 8)
        Me.gboxEnvironment.Name = "gboxEnvironment"
        Me.gboxEnvironment.Size = New System.Drawing.Size(120, 125)
        Me.gboxEnvironment.TabIndex = 4
        Me.gboxEnvironment.TabStop = False
        Me.gboxEnvironment.Text = "Environment"
        '
        'Lab75
        '
        Me.Lab75.AutoSize = True
        Me.Lab75.Font = New System.Drawing.Font("Arial Black", 12.0!)
        Me.Lab75.ForeColor = System.Drawing.Color.Red
        Me.Lab75.Location = New System.Drawing.Point(6, 18)
        Me.Lab75.Name = "Lab75"
        Me.Lab75.Size = New System.Drawing.Size(76, 23)
        Me.Lab75.TabIndex = 4
        Me.Lab75.Text = "Waiting"
        '
        'TimerLogData
        '
        Me.TimerLogData.Enabled = True
        Me.TimerLogData.Interval = 5000
        '
        'labTest
        '
        Me.labTest.AutoSize = True
        Me.labTest.Location = New System.Drawing.Point(761, 510)
        Me.labTest.Name = "labTest"
        Me.labTest.Size = New System.Drawing.Size(39, 13)
        Me.labTest.TabIndex = 111
        Me.labTest.Text = "Label1"
        Me.labTest.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabLog)
        Me.TabControl1.Controls.Add(Me.tabCurve)
        Me.TabControl1.Controls.Add(Me.tabEmail)
        Me.TabControl1.Controls.Add(Me.tabSetting)
        Me.TabControl1.Controls.Add(Me.tabShowData)
        Me.TabControl1.Location = New System.Drawing.Point(138, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(550, 595)
        Me.TabControl1.TabIndex = 112
        '
        'tabLog
        '
        Me.tabLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabLog.Controls.Add(Me.gboxLogMode)
        Me.tabLog.Controls.Add(Me.gboxRecordFile)
        Me.tabLog.Controls.Add(Me.gboxRecInteval)
        Me.tabLog.Controls.Add(Me.DataGridView1)
        Me.tabLog.Location = New System.Drawing.Point(4, 22)
        Me.tabLog.Name = "tabLog"
        Me.tabLog.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLog.Size = New System.Drawing.Size(542, 569)
        Me.tabLog.TabIndex = 0
        Me.tabLog.Text = "Log"
        Me.tabLog.UseVisualStyleBackColor = True
        '
        'gboxLogMode
        '
        Me.gboxLogMode.Controls.Add(Me.rabLogManual)
        Me.gboxLogMode.Controls.Add(Me.rabLogAuto)
        Me.gboxLogMode.Location = New System.Drawing.Point(391, 484)
        Me.gboxLogMode.Name = "gboxLogMode"
        Me.gboxLogMode.Size = New System.Drawing.Size(145, 76)
        Me.gboxLogMode.TabIndex = 113
        Me.gboxLogMode.TabStop = False
        Me.gboxLogMode.Text = "Startup Mode"
        '
        'rabLogManual
        '
        Me.rabLogManual.AutoSize = True
        Me.rabLogManual.Location = New System.Drawing.Point(6, 43)
        Me.rabLogManual.Name = "rabLogManual"
        Me.rabLogManual.Size = New System.Drawing.Size(113, 17)
        Me.rabLogManual.TabIndex = 1
        Me.rabLogManual.TabStop = True
        Me.rabLogManual.Text = "Manual auto mode"
        Me.rabLogManual.UseVisualStyleBackColor = True
        '
        'rabLogAuto
        '
        Me.rabLogAuto.AutoSize = True
        Me.rabLogAuto.Location = New System.Drawing.Point(6, 20)
        Me.rabLogAuto.Name = "rabLogAuto"
        Me.rabLogAuto.Size = New System.Drawing.Size(93, 17)
        Me.rabLogAuto.TabIndex = 0
        Me.rabLogAuto.TabStop = True
        Me.rabLogAuto.Text = "Auto log mode"
        Me.rabLogAuto.UseVisualStyleBackColor = True
        '
        'gboxRecordFile
        '
        Me.gboxRecordFile.Controls.Add(Me.rabRecordStop)
        Me.gboxRecordFile.Controls.Add(Me.rabRecordFile)
        Me.gboxRecordFile.Location = New System.Drawing.Point(221, 484)
        Me.gboxRecordFile.Name = "gboxRecordFile"
        Me.gboxRecordFile.Size = New System.Drawing.Size(164, 75)
        Me.gboxRecordFile.TabIndex = 112
        Me.gboxRecordFile.TabStop = False
        Me.gboxRecordFile.Text = "Record To File"
        '
        'rabRecordStop
        '
        Me.rabRecordStop.AutoSize = True
        Me.rabRecordStop.Location = New System.Drawing.Point(28, 43)
        Me.rabRecordStop.Name = "rabRecordStop"
        Me.rabRecordStop.Size = New System.Drawing.Size(47, 17)
        Me.rabRecordStop.TabIndex = 3
        Me.rabRecordStop.TabStop = True
        Me.rabRecordStop.Text = "Stop"
        Me.rabRecordStop.UseVisualStyleBackColor = True
        '
        'rabRecordFile
        '
        Me.rabRecordFile.AutoSize = True
        Me.rabRecordFile.Location = New System.Drawing.Point(28, 20)
        Me.rabRecordFile.Name = "rabRecordFile"
        Me.rabRecordFile.Size = New System.Drawing.Size(74, 17)
        Me.rabRecordFile.TabIndex = 2
        Me.rabRecordFile.TabStop = True
        Me.rabRecordFile.Text = "Recording"
        Me.rabRecordFile.UseVisualStyleBackColor = True
        '
        'gboxRecInteval
        '
        Me.gboxRecInteval.Controls.Add(Me.nudRecord)
        Me.gboxRecInteval.Location = New System.Drawing.Point(6, 484)
        Me.gboxRecInteval.Name = "gboxRecInteval"
        Me.gboxRecInteval.Size = New System.Drawing.Size(209, 75)
        Me.gboxRecInteval.TabIndex = 15
        Me.gboxRecInteval.TabStop = False
        Me.gboxRecInteval.Text = "Record Inteval(s)"
        '
        'nudRecord
        '
        Me.nudRecord.Location = New System.Drawing.Point(53, 29)
        Me.nudRecord.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.nudRecord.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRecord.Name = "nudRecord"
        Me.nudRecord.Size = New System.Drawing.Size(137, 20)
        Me.nudRecord.TabIndex = 14
        Me.nudRecord.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'tabCurve
        '
        Me.tabCurve.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabCurve.Controls.Add(Me.TChart1)
        Me.tabCurve.Location = New System.Drawing.Point(4, 22)
        Me.tabCurve.Name = "tabCurve"
        Me.tabCurve.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCurve.Size = New System.Drawing.Size(542, 569)
        Me.tabCurve.TabIndex = 1
        Me.tabCurve.Text = "Curve"
        Me.tabCurve.UseVisualStyleBackColor = True
        '
        'tabEmail
        '
        Me.tabEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabEmail.Controls.Add(Me.lblSendEmailbody)
        Me.tabEmail.Controls.Add(Me.lblSendemailsubject)
        Me.tabEmail.Controls.Add(Me.labSendMailFailed)
        Me.tabEmail.Controls.Add(Me.gbMail)
        Me.tabEmail.Controls.Add(Me.gbSubjectPerfix)
        Me.tabEmail.Location = New System.Drawing.Point(4, 22)
        Me.tabEmail.Name = "tabEmail"
        Me.tabEmail.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEmail.Size = New System.Drawing.Size(542, 569)
        Me.tabEmail.TabIndex = 2
        Me.tabEmail.Text = "Email"
        Me.tabEmail.UseVisualStyleBackColor = True
        '
        'lblSendEmailbody
        '
        Me.lblSendEmailbody.AutoSize = True
        Me.lblSendEmailbody.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblSendEmailbody.Location = New System.Drawing.Point(3, 457)
        Me.lblSendEmailbody.Name = "lblSendEmailbody"
        Me.lblSendEmailbody.Padding = New System.Windows.Forms.Padding(2, 11, 0, 0)
        Me.lblSendEmailbody.Size = New System.Drawing.Size(92, 24)
        Me.lblSendEmailbody.TabIndex = 67
        Me.lblSendEmailbody.Text = "Send Email Body:"
        Me.lblSendEmailbody.Visible = False
        '
        'lblSendemailsubject
        '
        Me.lblSendemailsubject.AutoSize = True
        Me.lblSendemailsubject.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblSendemailsubject.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.lblSendemailsubject.Location = New System.Drawing.Point(3, 432)
        Me.lblSendemailsubject.Name = "lblSendemailsubject"
        Me.lblSendemailsubject.Padding = New System.Windows.Forms.Padding(2, 11, 1, 1)
        Me.lblSendemailsubject.Size = New System.Drawing.Size(122, 24)
        Me.lblSendemailsubject.TabIndex = 66
        Me.lblSendemailsubject.Text = "Send Email Subject:"
        Me.lblSendemailsubject.Visible = False
        '
        'labSendMailFailed
        '
        Me.labSendMailFailed.AutoSize = True
        Me.labSendMailFailed.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold)
        Me.labSendMailFailed.ForeColor = System.Drawing.Color.Red
        Me.labSendMailFailed.Location = New System.Drawing.Point(161, 434)
        Me.labSendMailFailed.Name = "labSendMailFailed"
        Me.labSendMailFailed.Size = New System.Drawing.Size(214, 21)
        Me.labSendMailFailed.TabIndex = 65
        Me.labSendMailFailed.Text = "Send Email failed"
        Me.labSendMailFailed.Visible = False
        '
        'gbMail
        '
        Me.gbMail.Controls.Add(Me.btnSaveSetting)
        Me.gbMail.Controls.Add(Me.gboxRatio)
        Me.gbMail.Controls.Add(Me.gbSendConition)
        Me.gbMail.Controls.Add(Me.gbSendMailC)
        Me.gbMail.Controls.Add(Me.gbReciveMail)
        Me.gbMail.Controls.Add(Me.gbSendMailInterval)
        Me.gbMail.Controls.Add(Me.gbMailState)
        Me.gbMail.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbMail.Location = New System.Drawing.Point(3, 3)
        Me.gbMail.Name = "gbMail"
        Me.gbMail.Size = New System.Drawing.Size(536, 356)
        Me.gbMail.TabIndex = 64
        Me.gbMail.TabStop = False
        Me.gbMail.Text = "Email"
        '
        'btnSaveSetting
        '
        Me.btnSaveSetting.Location = New System.Drawing.Point(381, 285)
        Me.btnSaveSetting.Name = "btnSaveSetting"
        Me.btnSaveSetting.Size = New System.Drawing.Size(90, 27)
        Me.btnSaveSetting.TabIndex = 11
        Me.btnSaveSetting.Text = "Save"
        Me.btnSaveSetting.UseVisualStyleBackColor = False
        '
        'gboxRatio
        '
        Me.gboxRatio.Controls.Add(Me.labSendRatio)
        Me.gboxRatio.Location = New System.Drawing.Point(378, 146)
        Me.gboxRatio.Name = "gboxRatio"
        Me.gboxRatio.Size = New System.Drawing.Size(152, 109)
        Me.gboxRatio.TabIndex = 61
        Me.gboxRatio.TabStop = False
        Me.gboxRatio.Text = "Send success ratio"
        '
        'labSendRatio
        '
        Me.labSendRatio.AutoSize = True
        Me.labSendRatio.Location = New System.Drawing.Point(19, 55)
        Me.labSendRatio.Name = "labSendRatio"
        Me.labSendRatio.Size = New System.Drawing.Size(89, 13)
        Me.labSendRatio.TabIndex = 0
        Me.labSendRatio.Text = "0 success/0 total"
        '
        'gbSendConition
        '
        Me.gbSendConition.Controls.Add(Me.rabSendAlarm)
        Me.gbSendConition.Controls.Add(Me.rabSendserial)
        Me.gbSendConition.Location = New System.Drawing.Point(8, 276)
        Me.gbSendConition.Name = "gbSendConition"
        Me.gbSendConition.Size = New System.Drawing.Size(364, 70)
        Me.gbSendConition.TabIndex = 60
        Me.gbSendConition.TabStop = False
        Me.gbSendConition.Text = "Send Condition"
        '
        'rabSendAlarm
        '
        Me.rabSendAlarm.AutoSize = True
        Me.rabSendAlarm.Location = New System.Drawing.Point(159, 29)
        Me.rabSendAlarm.Name = "rabSendAlarm"
        Me.rabSendAlarm.Size = New System.Drawing.Size(120, 17)
        Me.rabSendAlarm.TabIndex = 6
        Me.rabSendAlarm.TabStop = True
        Me.rabSendAlarm.Text = "over-limit alarm send"
        Me.rabSendAlarm.UseVisualStyleBackColor = True
        '
        'rabSendserial
        '
        Me.rabSendserial.AutoSize = True
        Me.rabSendserial.Location = New System.Drawing.Point(13, 29)
        Me.rabSendserial.Name = "rabSendserial"
        Me.rabSendserial.Size = New System.Drawing.Size(78, 17)
        Me.rabSendserial.TabIndex = 5
        Me.rabSendserial.TabStop = True
        Me.rabSendserial.Text = "report-send"
        Me.rabSendserial.UseVisualStyleBackColor = True
        '
        'gbSendMailC
        '
        Me.gbSendMailC.Controls.Add(Me.lblSendMailPass)
        Me.gbSendMailC.Controls.Add(Me.lblSendMail)
        Me.gbSendMailC.Controls.Add(Me.lblMailSendEmail)
        Me.gbSendMailC.Controls.Add(Me.lblMailHost)
        Me.gbSendMailC.Controls.Add(Me.TBpassword)
        Me.gbSendMailC.Controls.Add(Me.TBname)
        Me.gbSendMailC.Controls.Add(Me.TBemail)
        Me.gbSendMailC.Controls.Add(Me.TBhost)
        Me.gbSendMailC.Location = New System.Drawing.Point(8, 15)
        Me.gbSendMailC.Name = "gbSendMailC"
        Me.gbSendMailC.Size = New System.Drawing.Size(364, 190)
        Me.gbSendMailC.TabIndex = 51
        Me.gbSendMailC.TabStop = False
        Me.gbSendMailC.Text = "SMTP send email "
        '
        'lblSendMailPass
        '
        Me.lblSendMailPass.AutoSize = True
        Me.lblSendMailPass.Location = New System.Drawing.Point(21, 141)
        Me.lblSendMailPass.Name = "lblSendMailPass"
        Me.lblSendMailPass.Size = New System.Drawing.Size(53, 13)
        Me.lblSendMailPass.TabIndex = 1
        Me.lblSendMailPass.Text = "Password"
        '
        'lblSendMail
        '
        Me.lblSendMail.AutoSize = True
        Me.lblSendMail.Location = New System.Drawing.Point(21, 106)
        Me.lblSendMail.Name = "lblSendMail"
        Me.lblSendMail.Size = New System.Drawing.Size(35, 13)
        Me.lblSendMail.TabIndex = 1
        Me.lblSendMail.Text = "Name"
        '
        'lblMailSendEmail
        '
        Me.lblMailSendEmail.AutoSize = True
        Me.lblMailSendEmail.Location = New System.Drawing.Point(21, 70)
        Me.lblMailSendEmail.Name = "lblMailSendEmail"
        Me.lblMailSendEmail.Size = New System.Drawing.Size(32, 13)
        Me.lblMailSendEmail.TabIndex = 1
        Me.lblMailSendEmail.Text = "Email"
        '
        'lblMailHost
        '
        Me.lblMailHost.AutoSize = True
        Me.lblMailHost.Location = New System.Drawing.Point(21, 37)
        Me.lblMailHost.Name = "lblMailHost"
        Me.lblMailHost.Size = New System.Drawing.Size(29, 13)
        Me.lblMailHost.TabIndex = 1
        Me.lblMailHost.Text = "Host"
        '
        'TBpassword
        '
        Me.TBpassword.Location = New System.Drawing.Point(92, 137)
        Me.TBpassword.Name = "TBpassword"
        Me.TBpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(36)
        Me.TBpassword.Size = New System.Drawing.Size(223, 20)
        Me.TBpassword.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TBpassword, "****")
        '
        'TBname
        '
        Me.TBname.Location = New System.Drawing.Point(92, 102)
        Me.TBname.Name = "TBname"
        Me.TBname.Size = New System.Drawing.Size(223, 20)
        Me.TBname.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TBname, "xxx")
        '
        'TBemail
        '
        Me.TBemail.Location = New System.Drawing.Point(92, 66)
        Me.TBemail.Name = "TBemail"
        Me.TBemail.Size = New System.Drawing.Size(223, 20)
        Me.TBemail.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TBemail, "xxx@163.com")
        '
        'TBhost
        '
        Me.TBhost.Location = New System.Drawing.Point(92, 33)
        Me.TBhost.Name = "TBhost"
        Me.TBhost.Size = New System.Drawing.Size(223, 20)
        Me.TBhost.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TBhost, "smtp.163.com")
        '
        'gbReciveMail
        '
        Me.gbReciveMail.Controls.Add(Me.TBreceiveEmail)
        Me.gbReciveMail.Location = New System.Drawing.Point(8, 211)
        Me.gbReciveMail.Name = "gbReciveMail"
        Me.gbReciveMail.Size = New System.Drawing.Size(364, 59)
        Me.gbReciveMail.TabIndex = 52
        Me.gbReciveMail.TabStop = False
        Me.gbReciveMail.Text = "Receive Email Address"
        '
        'TBreceiveEmail
        '
        Me.TBreceiveEmail.Location = New System.Drawing.Point(6, 25)
        Me.TBreceiveEmail.Name = "TBreceiveEmail"
        Me.TBreceiveEmail.Size = New System.Drawing.Size(309, 20)
        Me.TBreceiveEmail.TabIndex = 4
        '
        'gbSendMailInterval
        '
        Me.gbSendMailInterval.Controls.Add(Me.nudEmail)
        Me.gbSendMailInterval.Location = New System.Drawing.Point(381, 91)
        Me.gbSendMailInterval.Name = "gbSendMailInterval"
        Me.gbSendMailInterval.Size = New System.Drawing.Size(152, 49)
        Me.gbSendMailInterval.TabIndex = 53
        Me.gbSendMailInterval.TabStop = False
        Me.gbSendMailInterval.Text = "Interval(minute)"
        '
        'nudEmail
        '
        Me.nudEmail.Location = New System.Drawing.Point(18, 20)
        Me.nudEmail.Maximum = New Decimal(New Integer() {500000, 0, 0, 0})
        Me.nudEmail.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEmail.Name = "nudEmail"
        Me.nudEmail.Size = New System.Drawing.Size(91, 20)
        Me.nudEmail.TabIndex = 10
        Me.nudEmail.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'gbMailState
        '
        Me.gbMailState.Controls.Add(Me.rabEmailStop)
        Me.gbMailState.Controls.Add(Me.rabEmailSend)
        Me.gbMailState.Location = New System.Drawing.Point(378, 15)
        Me.gbMailState.Name = "gbMailState"
        Me.gbMailState.Size = New System.Drawing.Size(152, 69)
        Me.gbMailState.TabIndex = 54
        Me.gbMailState.TabStop = False
        Me.gbMailState.Text = "State"
        '
        'rabEmailStop
        '
        Me.rabEmailStop.AutoSize = True
        Me.rabEmailStop.Location = New System.Drawing.Point(18, 47)
        Me.rabEmailStop.Name = "rabEmailStop"
        Me.rabEmailStop.Size = New System.Drawing.Size(45, 17)
        Me.rabEmailStop.TabIndex = 9
        Me.rabEmailStop.TabStop = True
        Me.rabEmailStop.Text = "stop"
        Me.rabEmailStop.UseVisualStyleBackColor = True
        '
        'rabEmailSend
        '
        Me.rabEmailSend.AutoSize = True
        Me.rabEmailSend.Location = New System.Drawing.Point(18, 22)
        Me.rabEmailSend.Name = "rabEmailSend"
        Me.rabEmailSend.Size = New System.Drawing.Size(62, 17)
        Me.rabEmailSend.TabIndex = 8
        Me.rabEmailSend.TabStop = True
        Me.rabEmailSend.Text = "sending"
        Me.rabEmailSend.UseVisualStyleBackColor = True
        '
        'gbSubjectPerfix
        '
        Me.gbSubjectPerfix.Controls.Add(Me.txtprefix)
        Me.gbSubjectPerfix.Location = New System.Drawing.Point(3, 364)
        Me.gbSubjectPerfix.Name = "gbSubjectPerfix"
        Me.gbSubjectPerfix.Size = New System.Drawing.Size(372, 57)
        Me.gbSubjectPerfix.TabIndex = 63
        Me.gbSubjectPerfix.TabStop = False
        Me.gbSubjectPerfix.Text = "Email Subject"
        '
        'txtprefix
        '
        Me.txtprefix.Location = New System.Drawing.Point(22, 23)
        Me.txtprefix.Name = "txtprefix"
        Me.txtprefix.Size = New System.Drawing.Size(305, 20)
        Me.txtprefix.TabIndex = 7
        Me.txtprefix.Text = "DLH1000"
        '
        'tabSetting
        '
        Me.tabSetting.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabSetting.Controls.Add(Me.btnSaveDir)
        Me.tabSetting.Controls.Add(Me.lblSavePath)
        Me.tabSetting.Controls.Add(Me.txtSaveDir)
        Me.tabSetting.Controls.Add(Me.gboxSelectLanguage)
        Me.tabSetting.Controls.Add(Me.gboxCalibration)
        Me.tabSetting.Controls.Add(Me.gboxReadInterval)
        Me.tabSetting.Controls.Add(Me.btnOK)
        Me.tabSetting.Controls.Add(Me.gboxAlarmSetting)
        Me.tabSetting.Controls.Add(Me.gboxUnit)
        Me.tabSetting.Location = New System.Drawing.Point(4, 22)
        Me.tabSetting.Name = "tabSetting"
        Me.tabSetting.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSetting.Size = New System.Drawing.Size(542, 569)
        Me.tabSetting.TabIndex = 3
        Me.tabSetting.Text = "Setting"
        Me.tabSetting.UseVisualStyleBackColor = True
        '
        'btnSaveDir
        '
        Me.btnSaveDir.Location = New System.Drawing.Point(458, 480)
        Me.btnSaveDir.Name = "btnSaveDir"
        Me.btnSaveDir.Size = New System.Drawing.Size(75, 25)
        Me.btnSaveDir.TabIndex = 52
        Me.btnSaveDir.Text = "Browse..."
        Me.btnSaveDir.UseVisualStyleBackColor = True
        '
        'lblSavePath
        '
        Me.lblSavePath.AutoSize = True
        Me.lblSavePath.Location = New System.Drawing.Point(27, 485)
        Me.lblSavePath.Name = "lblSavePath"
        Me.lblSavePath.Size = New System.Drawing.Size(70, 13)
        Me.lblSavePath.TabIndex = 51
        Me.lblSavePath.Text = "Record Path:"
        '
        'txtSaveDir
        '
        Me.txtSaveDir.Location = New System.Drawing.Point(107, 482)
        Me.txtSaveDir.Name = "txtSaveDir"
        Me.txtSaveDir.ReadOnly = True
        Me.txtSaveDir.Size = New System.Drawing.Size(345, 20)
        Me.txtSaveDir.TabIndex = 50
        '
        'gboxSelectLanguage
        '
        Me.gboxSelectLanguage.Controls.Add(Me.cboLanguage)
        Me.gboxSelectLanguage.Location = New System.Drawing.Point(347, 145)
        Me.gboxSelectLanguage.Name = "gboxSelectLanguage"
        Me.gboxSelectLanguage.Size = New System.Drawing.Size(195, 75)
        Me.gboxSelectLanguage.TabIndex = 49
        Me.gboxSelectLanguage.TabStop = False
        Me.gboxSelectLanguage.Text = "Select Language"
        '
        'cboLanguage
        '
        Me.cboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage.FormattingEnabled = True
        Me.cboLanguage.Items.AddRange(New Object() {"English", "简体中文"})
        Me.cboLanguage.Location = New System.Drawing.Point(16, 28)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(116, 21)
        Me.cboLanguage.TabIndex = 1
        '
        'gboxCalibration
        '
        Me.gboxCalibration.Controls.Add(Me.gboxEnvirCalib)
        Me.gboxCalibration.Controls.Add(Me.gboxThermCalib)
        Me.gboxCalibration.Location = New System.Drawing.Point(10, 7)
        Me.gboxCalibration.Name = "gboxCalibration"
        Me.gboxCalibration.Size = New System.Drawing.Size(532, 132)
        Me.gboxCalibration.TabIndex = 48
        Me.gboxCalibration.TabStop = False
        Me.gboxCalibration.Text = "Calibration"
        '
        'gboxEnvirCalib
        '
        Me.gboxEnvirCalib.Controls.Add(Me.lblEOZ)
        Me.gboxEnvirCalib.Controls.Add(Me.txtEnviGain)
        Me.gboxEnvirCalib.Controls.Add(Me.lblESG)
        Me.gboxEnvirCalib.Controls.Add(Me.txtEnviOffset)
        Me.gboxEnvirCalib.Location = New System.Drawing.Point(297, 25)
        Me.gboxEnvirCalib.Name = "gboxEnvirCalib"
        Me.gboxEnvirCalib.Size = New System.Drawing.Size(171, 92)
        Me.gboxEnvirCalib.TabIndex = 5
        Me.gboxEnvirCalib.TabStop = False
        Me.gboxEnvirCalib.Text = "Environment"
        '
        'lblEOZ
        '
        Me.lblEOZ.AutoSize = True
        Me.lblEOZ.Location = New System.Drawing.Point(3, 29)
        Me.lblEOZ.Name = "lblEOZ"
        Me.lblEOZ.Size = New System.Drawing.Size(65, 13)
        Me.lblEOZ.TabIndex = 0
        Me.lblEOZ.Text = "Offset/Zero:"
        '
        'txtEnviGain
        '
        Me.txtEnviGain.Location = New System.Drawing.Point(82, 53)
        Me.txtEnviGain.Name = "txtEnviGain"
        Me.txtEnviGain.Size = New System.Drawing.Size(73, 20)
        Me.txtEnviGain.TabIndex = 3
        '
        'lblESG
        '
        Me.lblESG.AutoSize = True
        Me.lblESG.Location = New System.Drawing.Point(15, 56)
        Me.lblESG.Name = "lblESG"
        Me.lblESG.Size = New System.Drawing.Size(62, 13)
        Me.lblESG.TabIndex = 1
        Me.lblESG.Text = "Span/Gain:"
        '
        'txtEnviOffset
        '
        Me.txtEnviOffset.Location = New System.Drawing.Point(82, 24)
        Me.txtEnviOffset.Name = "txtEnviOffset"
        Me.txtEnviOffset.Size = New System.Drawing.Size(73, 20)
        Me.txtEnviOffset.TabIndex = 2
        '
        'gboxThermCalib
        '
        Me.gboxThermCalib.Controls.Add(Me.lblTOZ)
        Me.gboxThermCalib.Controls.Add(Me.txtTherGain)
        Me.gboxThermCalib.Controls.Add(Me.lblTSG)
        Me.gboxThermCalib.Controls.Add(Me.txtTherOffset)
        Me.gboxThermCalib.Location = New System.Drawing.Point(47, 25)
        Me.gboxThermCalib.Name = "gboxThermCalib"
        Me.gboxThermCalib.Size = New System.Drawing.Size(171, 92)
        Me.gboxThermCalib.TabIndex = 4
        Me.gboxThermCalib.TabStop = False
        Me.gboxThermCalib.Text = "thermocouple"
        '
        'lblTOZ
        '
        Me.lblTOZ.AutoSize = True
        Me.lblTOZ.Location = New System.Drawing.Point(3, 29)
        Me.lblTOZ.Name = "lblTOZ"
        Me.lblTOZ.Size = New System.Drawing.Size(65, 13)
        Me.lblTOZ.TabIndex = 0
        Me.lblTOZ.Text = "Offset/Zero:"
        '
        'txtTherGain
        '
        Me.txtTherGain.Location = New System.Drawing.Point(82, 53)
        Me.txtTherGain.Name = "txtTherGain"
        Me.txtTherGain.Size = New System.Drawing.Size(73, 20)
        Me.txtTherGain.TabIndex = 3
        '
        'lblTSG
        '
        Me.lblTSG.AutoSize = True
        Me.lblTSG.Location = New System.Drawing.Point(15, 56)
        Me.lblTSG.Name = "lblTSG"
        Me.lblTSG.Size = New System.Drawing.Size(62, 13)
        Me.lblTSG.TabIndex = 1
        Me.lblTSG.Text = "Span/Gain:"
        '
        'txtTherOffset
        '
        Me.txtTherOffset.Location = New System.Drawing.Point(82, 24)
        Me.txtTherOffset.Name = "txtTherOffset"
        Me.txtTherOffset.Size = New System.Drawing.Size(73, 20)
        Me.txtTherOffset.TabIndex = 2
        '
        'gboxReadInterval
        '
        Me.gboxReadInterval.Controls.Add(Me.NUD_read)
        Me.gboxReadInterval.Location = New System.Drawing.Point(170, 145)
        Me.gboxReadInterval.Name = "gboxReadInterval"
        Me.gboxReadInterval.Size = New System.Drawing.Size(171, 75)
        Me.gboxReadInterval.TabIndex = 46
        Me.gboxReadInterval.TabStop = False
        Me.gboxReadInterval.Text = "Read Interval(s)"
        '
        'NUD_read
        '
        Me.NUD_read.Location = New System.Drawing.Point(19, 27)
        Me.NUD_read.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.NUD_read.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD_read.Name = "NUD_read"
        Me.NUD_read.Size = New System.Drawing.Size(116, 20)
        Me.NUD_read.TabIndex = 3
        Me.NUD_read.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.Location = New System.Drawing.Point(458, 542)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 43
        Me.btnOK.Text = "Save"
        '
        'gboxAlarmSetting
        '
        Me.gboxAlarmSetting.Controls.Add(Me.gboxEnvirAlarm)
        Me.gboxAlarmSetting.Controls.Add(Me.gboxTherAlarm)
        Me.gboxAlarmSetting.Location = New System.Drawing.Point(10, 226)
        Me.gboxAlarmSetting.Name = "gboxAlarmSetting"
        Me.gboxAlarmSetting.Size = New System.Drawing.Size(529, 243)
        Me.gboxAlarmSetting.TabIndex = 40
        Me.gboxAlarmSetting.TabStop = False
        Me.gboxAlarmSetting.Text = "Thermal Alarm"
        '
        'gboxEnvirAlarm
        '
        Me.gboxEnvirAlarm.Controls.Add(Me.lblEExePath)
        Me.gboxEnvirAlarm.Controls.Add(Me.lblEWavPath)
        Me.gboxEnvirAlarm.Controls.Add(Me.btnEExeBro)
        Me.gboxEnvirAlarm.Controls.Add(Me.btnEWavBro)
        Me.gboxEnvirAlarm.Controls.Add(Me.txtEExePath)
        Me.gboxEnvirAlarm.Controls.Add(Me.txtEWavPath)
        Me.gboxEnvirAlarm.Controls.Add(Me.chkEAExe)
        Me.gboxEnvirAlarm.Controls.Add(Me.chkEASound)
        Me.gboxEnvirAlarm.Controls.Add(Me.txtEnviLower)
        Me.gboxEnvirAlarm.Controls.Add(Me.txtEnviUpper)
        Me.gboxEnvirAlarm.Controls.Add(Me.lblELower)
        Me.gboxEnvirAlarm.Controls.Add(Me.lblEUpper)
        Me.gboxEnvirAlarm.Location = New System.Drawing.Point(9, 128)
        Me.gboxEnvirAlarm.Name = "gboxEnvirAlarm"
        Me.gboxEnvirAlarm.Size = New System.Drawing.Size(517, 112)
        Me.gboxEnvirAlarm.TabIndex = 5
        Me.gboxEnvirAlarm.TabStop = False
        Me.gboxEnvirAlarm.Text = "Environment"
        '
        'lblEExePath
        '
        Me.lblEExePath.AutoSize = True
        Me.lblEExePath.Location = New System.Drawing.Point(174, 87)
        Me.lblEExePath.Name = "lblEExePath"
        Me.lblEExePath.Size = New System.Drawing.Size(41, 13)
        Me.lblEExePath.TabIndex = 13
        Me.lblEExePath.Text = "Exe file"
        '
        'lblEWavPath
        '
        Me.lblEWavPath.AutoSize = True
        Me.lblEWavPath.Location = New System.Drawing.Point(174, 40)
        Me.lblEWavPath.Name = "lblEWavPath"
        Me.lblEWavPath.Size = New System.Drawing.Size(46, 13)
        Me.lblEWavPath.TabIndex = 12
        Me.lblEWavPath.Text = "Wav file"
        '
        'btnEExeBro
        '
        Me.btnEExeBro.Location = New System.Drawing.Point(439, 81)
        Me.btnEExeBro.Name = "btnEExeBro"
        Me.btnEExeBro.Size = New System.Drawing.Size(36, 25)
        Me.btnEExeBro.TabIndex = 11
        Me.btnEExeBro.Text = "..."
        Me.btnEExeBro.UseVisualStyleBackColor = True
        '
        'btnEWavBro
        '
        Me.btnEWavBro.Location = New System.Drawing.Point(439, 35)
        Me.btnEWavBro.Name = "btnEWavBro"
        Me.btnEWavBro.Size = New System.Drawing.Size(36, 25)
        Me.btnEWavBro.TabIndex = 10
        Me.btnEWavBro.Text = "..."
        Me.btnEWavBro.UseVisualStyleBackColor = True
        '
        'txtEExePath
        '
        Me.txtEExePath.Enabled = False
        Me.txtEExePath.Location = New System.Drawing.Point(233, 83)
        Me.txtEExePath.Name = "txtEExePath"
        Me.txtEExePath.ReadOnly = True
        Me.txtEExePath.Size = New System.Drawing.Size(200, 20)
        Me.txtEExePath.TabIndex = 7
        '
        'txtEWavPath
        '
        Me.txtEWavPath.Enabled = False
        Me.txtEWavPath.Location = New System.Drawing.Point(233, 37)
        Me.txtEWavPath.Name = "txtEWavPath"
        Me.txtEWavPath.ReadOnly = True
        Me.txtEWavPath.Size = New System.Drawing.Size(200, 20)
        Me.txtEWavPath.TabIndex = 6
        '
        'chkEAExe
        '
        Me.chkEAExe.AutoSize = True
        Me.chkEAExe.Location = New System.Drawing.Point(170, 66)
        Me.chkEAExe.Name = "chkEAExe"
        Me.chkEAExe.Size = New System.Drawing.Size(136, 17)
        Me.chkEAExe.TabIndex = 5
        Me.chkEAExe.Text = "Alarm execute *.exe file"
        Me.chkEAExe.UseVisualStyleBackColor = True
        '
        'chkEASound
        '
        Me.chkEASound.AutoSize = True
        Me.chkEASound.Location = New System.Drawing.Point(170, 17)
        Me.chkEASound.Name = "chkEASound"
        Me.chkEASound.Size = New System.Drawing.Size(86, 17)
        Me.chkEASound.TabIndex = 4
        Me.chkEASound.Text = "Alarm Sound"
        Me.chkEASound.UseVisualStyleBackColor = True
        '
        'txtEnviLower
        '
        Me.txtEnviLower.Location = New System.Drawing.Point(88, 62)
        Me.txtEnviLower.Name = "txtEnviLower"
        Me.txtEnviLower.Size = New System.Drawing.Size(62, 20)
        Me.txtEnviLower.TabIndex = 3
        '
        'txtEnviUpper
        '
        Me.txtEnviUpper.Location = New System.Drawing.Point(88, 13)
        Me.txtEnviUpper.Name = "txtEnviUpper"
        Me.txtEnviUpper.Size = New System.Drawing.Size(62, 20)
        Me.txtEnviUpper.TabIndex = 2
        '
        'lblELower
        '
        Me.lblELower.AutoSize = True
        Me.lblELower.Location = New System.Drawing.Point(8, 65)
        Me.lblELower.Name = "lblELower"
        Me.lblELower.Size = New System.Drawing.Size(60, 13)
        Me.lblELower.TabIndex = 1
        Me.lblELower.Text = "Lower Limit"
        '
        'lblEUpper
        '
        Me.lblEUpper.AutoSize = True
        Me.lblEUpper.Location = New System.Drawing.Point(8, 18)
        Me.lblEUpper.Name = "lblEUpper"
        Me.lblEUpper.Size = New System.Drawing.Size(60, 13)
        Me.lblEUpper.TabIndex = 0
        Me.lblEUpper.Text = "Upper Limit"
        '
        'gboxTherAlarm
        '
        Me.gboxTherAlarm.Controls.Add(Me.lblTExePath)
        Me.gboxTherAlarm.Controls.Add(Me.lblTWavPath)
        Me.gboxTherAlarm.Controls.Add(Me.btnTExeBro)
        Me.gboxTherAlarm.Controls.Add(Me.btnTWavBro)
        Me.gboxTherAlarm.Controls.Add(Me.txtTExePath)
        Me.gboxTherAlarm.Controls.Add(Me.txtTWavPath)
        Me.gboxTherAlarm.Controls.Add(Me.chkTAExe)
        Me.gboxTherAlarm.Controls.Add(Me.chkTASound)
        Me.gboxTherAlarm.Controls.Add(Me.lblTUpper)
        Me.gboxTherAlarm.Controls.Add(Me.lblTLower)
        Me.gboxTherAlarm.Controls.Add(Me.txtTherUpper)
        Me.gboxTherAlarm.Controls.Add(Me.txtTherLower)
        Me.gboxTherAlarm.Location = New System.Drawing.Point(9, 15)
        Me.gboxTherAlarm.Name = "gboxTherAlarm"
        Me.gboxTherAlarm.Size = New System.Drawing.Size(517, 109)
        Me.gboxTherAlarm.TabIndex = 4
        Me.gboxTherAlarm.TabStop = False
        Me.gboxTherAlarm.Text = "thermocouple"
        '
        'lblTExePath
        '
        Me.lblTExePath.AutoSize = True
        Me.lblTExePath.Location = New System.Drawing.Point(174, 87)
        Me.lblTExePath.Name = "lblTExePath"
        Me.lblTExePath.Size = New System.Drawing.Size(41, 13)
        Me.lblTExePath.TabIndex = 11
        Me.lblTExePath.Text = "Exe file"
        '
        'lblTWavPath
        '
        Me.lblTWavPath.AutoSize = True
        Me.lblTWavPath.Location = New System.Drawing.Point(174, 40)
        Me.lblTWavPath.Name = "lblTWavPath"
        Me.lblTWavPath.Size = New System.Drawing.Size(46, 13)
        Me.lblTWavPath.TabIndex = 10
        Me.lblTWavPath.Text = "Wav file"
        '
        'btnTExeBro
        '
        Me.btnTExeBro.Location = New System.Drawing.Point(439, 79)
        Me.btnTExeBro.Name = "btnTExeBro"
        Me.btnTExeBro.Size = New System.Drawing.Size(36, 25)
        Me.btnTExeBro.TabIndex = 9
        Me.btnTExeBro.Text = "..."
        Me.btnTExeBro.UseVisualStyleBackColor = True
        '
        'btnTWavBro
        '
        Me.btnTWavBro.Location = New System.Drawing.Point(439, 37)
        Me.btnTWavBro.Name = "btnTWavBro"
        Me.btnTWavBro.Size = New System.Drawing.Size(36, 25)
        Me.btnTWavBro.TabIndex = 8
        Me.btnTWavBro.Text = "..."
        Me.btnTWavBro.UseVisualStyleBackColor = True
        '
        'txtTExePath
        '
        Me.txtTExePath.Enabled = False
        Me.txtTExePath.Location = New System.Drawing.Point(233, 81)
        Me.txtTExePath.Name = "txtTExePath"
        Me.txtTExePath.ReadOnly = True
        Me.txtTExePath.Size = New System.Drawing.Size(200, 20)
        Me.txtTExePath.TabIndex = 7
        '
        'txtTWavPath
        '
        Me.txtTWavPath.Enabled = False
        Me.txtTWavPath.Location = New System.Drawing.Point(233, 37)
        Me.txtTWavPath.Name = "txtTWavPath"
        Me.txtTWavPath.ReadOnly = True
        Me.txtTWavPath.Size = New System.Drawing.Size(200, 20)
        Me.txtTWavPath.TabIndex = 6
        '
        'chkTAExe
        '
        Me.chkTAExe.AutoSize = True
        Me.chkTAExe.Location = New System.Drawing.Point(170, 63)
        Me.chkTAExe.Name = "chkTAExe"
        Me.chkTAExe.Size = New System.Drawing.Size(136, 17)
        Me.chkTAExe.TabIndex = 5
        Me.chkTAExe.Text = "Alarm execute *.exe file"
        Me.chkTAExe.UseVisualStyleBackColor = True
        '
        'chkTASound
        '
        Me.chkTASound.AutoSize = True
        Me.chkTASound.Location = New System.Drawing.Point(170, 17)
        Me.chkTASound.Name = "chkTASound"
        Me.chkTASound.Size = New System.Drawing.Size(86, 17)
        Me.chkTASound.TabIndex = 4
        Me.chkTASound.Text = "Alarm Sound"
        Me.chkTASound.UseVisualStyleBackColor = True
        '
        'lblTUpper
        '
        Me.lblTUpper.AutoSize = True
        Me.lblTUpper.Location = New System.Drawing.Point(7, 18)
        Me.lblTUpper.Name = "lblTUpper"
        Me.lblTUpper.Size = New System.Drawing.Size(60, 13)
        Me.lblTUpper.TabIndex = 2
        Me.lblTUpper.Text = "Upper Limit"
        '
        'lblTLower
        '
        Me.lblTLower.AutoSize = True
        Me.lblTLower.Location = New System.Drawing.Point(7, 64)
        Me.lblTLower.Name = "lblTLower"
        Me.lblTLower.Size = New System.Drawing.Size(60, 13)
        Me.lblTLower.TabIndex = 3
        Me.lblTLower.Text = "Lower Limit"
        '
        'txtTherUpper
        '
        Me.txtTherUpper.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.txtTherUpper.Location = New System.Drawing.Point(88, 14)
        Me.txtTherUpper.MaxLength = 5
        Me.txtTherUpper.Name = "txtTherUpper"
        Me.txtTherUpper.Size = New System.Drawing.Size(62, 20)
        Me.txtTherUpper.TabIndex = 0
        '
        'txtTherLower
        '
        Me.txtTherLower.Location = New System.Drawing.Point(88, 61)
        Me.txtTherLower.Name = "txtTherLower"
        Me.txtTherLower.Size = New System.Drawing.Size(62, 20)
        Me.txtTherLower.TabIndex = 1
        '
        'gboxUnit
        '
        Me.gboxUnit.Controls.Add(Me.rabUnitC)
        Me.gboxUnit.Controls.Add(Me.rabUnitF)
        Me.gboxUnit.Location = New System.Drawing.Point(10, 145)
        Me.gboxUnit.Name = "gboxUnit"
        Me.gboxUnit.Size = New System.Drawing.Size(154, 75)
        Me.gboxUnit.TabIndex = 36
        Me.gboxUnit.TabStop = False
        Me.gboxUnit.Text = "Unit"
        '
        'rabUnitC
        '
        Me.rabUnitC.AutoSize = True
        Me.rabUnitC.Location = New System.Drawing.Point(52, 22)
        Me.rabUnitC.Name = "rabUnitC"
        Me.rabUnitC.Size = New System.Drawing.Size(76, 17)
        Me.rabUnitC.TabIndex = 27
        Me.rabUnitC.TabStop = True
        Me.rabUnitC.Text = "Centigrade"
        Me.rabUnitC.UseVisualStyleBackColor = True
        '
        'rabUnitF
        '
        Me.rabUnitF.AutoSize = True
        Me.rabUnitF.Location = New System.Drawing.Point(52, 50)
        Me.rabUnitF.Name = "rabUnitF"
        Me.rabUnitF.Size = New System.Drawing.Size(75, 17)
        Me.rabUnitF.TabIndex = 26
        Me.rabUnitF.Text = "Fahrenheit"
        Me.rabUnitF.UseVisualStyleBackColor = True
        '
        'tabShowData
        '
        Me.tabShowData.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabShowData.Controls.Add(Me.txtOpenDir)
        Me.tabShowData.Controls.Add(Me.lblOpenPath)
        Me.tabShowData.Controls.Add(Me.RBox)
        Me.tabShowData.Controls.Add(Me.btnBrowse)
        Me.tabShowData.Location = New System.Drawing.Point(4, 22)
        Me.tabShowData.Name = "tabShowData"
        Me.tabShowData.Padding = New System.Windows.Forms.Padding(3)
        Me.tabShowData.Size = New System.Drawing.Size(542, 569)
        Me.tabShowData.TabIndex = 4
        Me.tabShowData.Text = "ShowData"
        Me.tabShowData.UseVisualStyleBackColor = True
        '
        'txtOpenDir
        '
        Me.txtOpenDir.Location = New System.Drawing.Point(106, 10)
        Me.txtOpenDir.Name = "txtOpenDir"
        Me.txtOpenDir.ReadOnly = True
        Me.txtOpenDir.Size = New System.Drawing.Size(213, 20)
        Me.txtOpenDir.TabIndex = 42
        Me.txtOpenDir.Text = "C:\DLH1000"
        '
        'lblOpenPath
        '
        Me.lblOpenPath.AutoSize = True
        Me.lblOpenPath.Location = New System.Drawing.Point(17, 13)
        Me.lblOpenPath.Name = "lblOpenPath"
        Me.lblOpenPath.Size = New System.Drawing.Size(61, 13)
        Me.lblOpenPath.TabIndex = 39
        Me.lblOpenPath.Text = "Open Path:"
        '
        'RBox
        '
        Me.RBox.Location = New System.Drawing.Point(0, 43)
        Me.RBox.Name = "RBox"
        Me.RBox.Size = New System.Drawing.Size(536, 455)
        Me.RBox.TabIndex = 38
        Me.RBox.Text = ""
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(325, 9)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(90, 24)
        Me.btnBrowse.TabIndex = 37
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'gboxPrecision
        '
        Me.gboxPrecision.Controls.Add(Me.lblTPre)
        Me.gboxPrecision.Controls.Add(Me.lblEPre)
        Me.gboxPrecision.Controls.Add(Me.TB_err)
        Me.gboxPrecision.Controls.Add(Me.TB_couple)
        Me.gboxPrecision.Controls.Add(Me.lblOnlyDecimal)
        Me.gboxPrecision.Location = New System.Drawing.Point(695, 142)
        Me.gboxPrecision.Name = "gboxPrecision"
        Me.gboxPrecision.Size = New System.Drawing.Size(130, 158)
        Me.gboxPrecision.TabIndex = 42
        Me.gboxPrecision.TabStop = False
        Me.gboxPrecision.Text = "Precision compensation"
        Me.gboxPrecision.Visible = False
        '
        'lblTPre
        '
        Me.lblTPre.AutoSize = True
        Me.lblTPre.Location = New System.Drawing.Point(13, 39)
        Me.lblTPre.Name = "lblTPre"
        Me.lblTPre.Size = New System.Drawing.Size(78, 13)
        Me.lblTPre.TabIndex = 0
        Me.lblTPre.Text = "Thermocouple:"
        '
        'lblEPre
        '
        Me.lblEPre.AutoSize = True
        Me.lblEPre.Location = New System.Drawing.Point(19, 69)
        Me.lblEPre.Name = "lblEPre"
        Me.lblEPre.Size = New System.Drawing.Size(69, 13)
        Me.lblEPre.TabIndex = 0
        Me.lblEPre.Text = "Environment:"
        '
        'TB_err
        '
        Me.TB_err.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.TB_err.Location = New System.Drawing.Point(99, 64)
        Me.TB_err.MaxLength = 5
        Me.TB_err.Name = "TB_err"
        Me.TB_err.Size = New System.Drawing.Size(73, 20)
        Me.TB_err.TabIndex = 5
        Me.TB_err.Text = "0"
        '
        'TB_couple
        '
        Me.TB_couple.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.TB_couple.Location = New System.Drawing.Point(99, 35)
        Me.TB_couple.MaxLength = 5
        Me.TB_couple.Name = "TB_couple"
        Me.TB_couple.Size = New System.Drawing.Size(73, 20)
        Me.TB_couple.TabIndex = 5
        Me.TB_couple.Text = "0"
        '
        'lblOnlyDecimal
        '
        Me.lblOnlyDecimal.AutoSize = True
        Me.lblOnlyDecimal.Location = New System.Drawing.Point(67, 94)
        Me.lblOnlyDecimal.Name = "lblOnlyDecimal"
        Me.lblOnlyDecimal.Size = New System.Drawing.Size(65, 13)
        Me.lblOnlyDecimal.TabIndex = 5
        Me.lblOnlyDecimal.Text = "only decimal"
        '
        'gboxCOMPort
        '
        Me.gboxCOMPort.Controls.Add(Me.cboCOM)
        Me.gboxCOMPort.Location = New System.Drawing.Point(12, 358)
        Me.gboxCOMPort.Name = "gboxCOMPort"
        Me.gboxCOMPort.Size = New System.Drawing.Size(120, 53)
        Me.gboxCOMPort.TabIndex = 38
        Me.gboxCOMPort.TabStop = False
        Me.gboxCOMPort.Text = "COM Port"
        '
        'cboCOM
        '
        Me.cboCOM.FormattingEnabled = True
        Me.cboCOM.Items.AddRange(New Object() {"com1", "com2", "com3", "com4", "com5", "com6", "com7"})
        Me.cboCOM.Location = New System.Drawing.Point(23, 22)
        Me.cboCOM.Name = "cboCOM"
        Me.cboCOM.Size = New System.Drawing.Size(72, 21)
        Me.cboCOM.TabIndex = 50
        Me.cboCOM.Text = "disable"
        '
        'timer_Email
        '
        Me.timer_Email.Interval = 60000
        '
        'rabStopRecordingFile
        '
        Me.rabStopRecordingFile.AutoSize = True
        Me.rabStopRecordingFile.Location = New System.Drawing.Point(7, 44)
        Me.rabStopRecordingFile.Name = "rabStopRecordingFile"
        Me.rabStopRecordingFile.Size = New System.Drawing.Size(47, 16)
        Me.rabStopRecordingFile.TabIndex = 0
        Me.rabStopRecordingFile.TabStop = True
        Me.rabStopRecordingFile.Text = "Stop"
        Me.rabStopRecordingFile.UseVisualStyleBackColor = True
        '
        'rabRecordingFile
        '
        Me.rabRecordingFile.AutoSize = True
        Me.rabRecordingFile.Location = New System.Drawing.Point(6, 21)
        Me.rabRecordingFile.Name = "rabRecordingFile"
        Me.rabRecordingFile.Size = New System.Drawing.Size(77, 16)
        Me.rabRecordingFile.TabIndex = 0
        Me.rabRecordingFile.TabStop = True
        Me.rabRecordingFile.Text = "Recording"
        Me.rabRecordingFile.UseVisualStyleBackColor = True
        '
        'No
        '
        Me.No.DividerWidth = 1
        Me.No.FillWeight = 50.0!
        Me.No.Frozen = True
        Me.No.HeaderText = "No."
        Me.No.Name = "No"
        Me.No.ReadOnly = True
        Me.No.Width = 80
        '
        'timer
        '
        Me.timer.Frozen = True
        Me.timer.HeaderText = "time"
        Me.timer.Name = "timer"
        Me.timer.ReadOnly = True
        Me.timer.Width = 180
        '
        'Temp
        '
        Me.Temp.Frozen = True
        Me.Temp.HeaderText = "thermocouple"
        Me.Temp.Name = "Temp"
        Me.Temp.ReadOnly = True
        Me.Temp.Width = 120
        '
        'note
        '
        Me.note.Frozen = True
        Me.note.HeaderText = "environment"
        Me.note.Name = "note"
        Me.note.ReadOnly = True
        Me.note.Width = 120
        '
        'TChart1
        '
        Me.TChart1.Enabled = True
        Me.TChart1.Location = New System.Drawing.Point(0, 0)
        Me.TChart1.Name = "TChart1"
        Me.TChart1.OcxState = CType(resources.GetObject("TChart1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.TChart1.Size = New System.Drawing.Size(541, 470)
        Me.TChart1.TabIndex = 109
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(827, 603)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.labTest)
        Me.Controls.Add(Me.gboxCOMPort)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.gboxPrecision)
        Me.Controls.Add(Me.gboxEnvironment)
        Me.Controls.Add(Me.gboxThermocouple)
        Me.Controls.Add(Me.btnExit)
        Me.ForeColor = System.Drawing.Color.DarkMagenta
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DLH1000 V1.2"
        Me.gboxThermocouple.ResumeLayout(False)
        Me.gboxThermocouple.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gboxEnvironment.ResumeLayout(False)
        Me.gboxEnvironment.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabLog.ResumeLayout(False)
        Me.gboxLogMode.ResumeLayout(False)
        Me.gboxLogMode.PerformLayout()
        Me.gboxRecordFile.ResumeLayout(False)
        Me.gboxRecordFile.PerformLayout()
        Me.gboxRecInteval.ResumeLayout(False)
        CType(Me.nudRecord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCurve.ResumeLayout(False)
        Me.tabEmail.ResumeLayout(False)
        Me.tabEmail.PerformLayout()
        Me.gbMail.ResumeLayout(False)
        Me.gboxRatio.ResumeLayout(False)
        Me.gboxRatio.PerformLayout()
        Me.gbSendConition.ResumeLayout(False)
        Me.gbSendConition.PerformLayout()
        Me.gbSendMailC.ResumeLayout(False)
        Me.gbSendMailC.PerformLayout()
        Me.gbReciveMail.ResumeLayout(False)
        Me.gbReciveMail.PerformLayout()
        Me.gbSendMailInterval.ResumeLayout(False)
        CType(Me.nudEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMailState.ResumeLayout(False)
        Me.gbMailState.PerformLayout()
        Me.gbSubjectPerfix.ResumeLayout(False)
        Me.gbSubjectPerfix.PerformLayout()
        Me.tabSetting.ResumeLayout(False)
        Me.tabSetting.PerformLayout()
        Me.gboxSelectLanguage.ResumeLayout(False)
        Me.gboxCalibration.ResumeLayout(False)
        Me.gboxEnvirCalib.ResumeLayout(False)
        Me.gboxEnvirCalib.PerformLayout()
        Me.gboxThermCalib.ResumeLayout(False)
        Me.gboxThermCalib.PerformLayout()
        Me.gboxReadInterval.ResumeLayout(False)
        CType(Me.NUD_read, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAlarmSetting.ResumeLayout(False)
        Me.gboxEnvirAlarm.ResumeLayout(False)
        Me.gboxEnvirAlarm.PerformLayout()
        Me.gboxTherAlarm.ResumeLayout(False)
        Me.gboxTherAlarm.PerformLayout()
        Me.gboxUnit.ResumeLayout(False)
        Me.gboxUnit.PerformLayout()
        Me.tabShowData.ResumeLayout(False)
        Me.tabShowData.PerformLayout()
        Me.gboxPrecision.ResumeLayout(False)
        Me.gboxPrecision.PerformLayout()
        Me.gboxCOMPort.ResumeLayout(False)
        CType(Me.TChart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
