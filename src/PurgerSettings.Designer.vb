Partial Class PurgerSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.rbAMPM = New System.Windows.Forms.RadioButton()
        Me.rbMilitary = New System.Windows.Forms.RadioButton()
        Me.grpTimeFormat = New System.Windows.Forms.GroupBox()
        Me.grpDateFormat = New System.Windows.Forms.GroupBox()
        Me.rbMMDDYY = New System.Windows.Forms.RadioButton()
        Me.rbDDMMYY = New System.Windows.Forms.RadioButton()
        Me.rbDDMONYY = New System.Windows.Forms.RadioButton()
        Me.rbMONDDYY = New System.Windows.Forms.RadioButton()
        Me.grpBaud = New System.Windows.Forms.GroupBox()
        Me.rb19200 = New System.Windows.Forms.RadioButton()
        Me.rb9600 = New System.Windows.Forms.RadioButton()
        Me.grpParity = New System.Windows.Forms.GroupBox()
        Me.rbEven = New System.Windows.Forms.RadioButton()
        Me.rbOdd = New System.Windows.Forms.RadioButton()
        Me.grpUnits = New System.Windows.Forms.GroupBox()
        Me.rbEnglish = New System.Windows.Forms.RadioButton()
        Me.rbMetric = New System.Windows.Forms.RadioButton()
        Me.lblBacklightPct = New System.Windows.Forms.Label()
        Me.lblContrastPct = New System.Windows.Forms.Label()
        Me.lblPressureSensorMin = New System.Windows.Forms.Label()
        Me.lblPressureSensorMax = New System.Windows.Forms.Label()
        Me.lblTemperatureOffset = New System.Windows.Forms.Label()
        Me.lblNumPurgePts = New System.Windows.Forms.Label()
        Me.lblPurgePt1Time = New System.Windows.Forms.Label()
        Me.nudPurgePoints = New System.Windows.Forms.NumericUpDown()
        Me.cmbPurgePt1Time = New System.Windows.Forms.ComboBox()
        Me.nudBacklightPct = New System.Windows.Forms.NumericUpDown()
        Me.nudContrastPct = New System.Windows.Forms.NumericUpDown()
        Me.nudPressureMin = New System.Windows.Forms.NumericUpDown()
        Me.nudPressureMax = New System.Windows.Forms.NumericUpDown()
        Me.nudTempOffset = New System.Windows.Forms.NumericUpDown()
        Me.dtpCurrentDate = New System.Windows.Forms.DateTimePicker()
        Me.cmbPurgePt2Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt2Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt4Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt4Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt3Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt3Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt6Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt6Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt5Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt5Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt8Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt8Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt7Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt7Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt10Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt10Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt9Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt9Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt20Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt20Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt19Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt19Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt18Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt18Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt17Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt17Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt16Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt16Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt15Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt15Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt14Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt14Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt13Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt13Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt12Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt12Time = New System.Windows.Forms.Label()
        Me.cmbPurgePt11Time = New System.Windows.Forms.ComboBox()
        Me.lblPurgePt11Time = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.btnSetDateTimeCurrent = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnReload = New System.Windows.Forms.Button()
        Me.btnSetDateTime = New System.Windows.Forms.Button()
        Me.grpPurgePointSetup = New System.Windows.Forms.GroupBox()
        Me.grpDateTime = New System.Windows.Forms.GroupBox()
        Me.lblSetDateTime = New System.Windows.Forms.Label()
        Me.lblControllerTime = New System.Windows.Forms.Label()
        Me.lblDoW = New System.Windows.Forms.Label()
        Me.dtpSetDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpSetTime = New System.Windows.Forms.DateTimePicker()
        Me.grpLanguage = New System.Windows.Forms.GroupBox()
        Me.rbChinese = New System.Windows.Forms.RadioButton()
        Me.rbGerman = New System.Windows.Forms.RadioButton()
        Me.rbPortuguese = New System.Windows.Forms.RadioButton()
        Me.rbSpanish = New System.Windows.Forms.RadioButton()
        Me.rbFrench = New System.Windows.Forms.RadioButton()
        Me.rbEnglishLang = New System.Windows.Forms.RadioButton()
        Me.lblStartTime = New System.Windows.Forms.Label()
        Me.lblStopTime = New System.Windows.Forms.Label()
        Me.grpTimeBasedTimes = New System.Windows.Forms.GroupBox()
        Me.dtpStopTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.dtpStartTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.grpPurgerMode = New System.Windows.Forms.GroupBox()
        Me.rbTimeBasedMode = New System.Windows.Forms.RadioButton()
        Me.rbManualMode = New System.Windows.Forms.RadioButton()
        Me.rbAutoMode = New System.Windows.Forms.RadioButton()
        Me.CurrentTimeReadTimer = New System.Windows.Forms.Timer(Me.components)
        Me.pbProcessing = New System.Windows.Forms.ProgressBar()
        Me.lblProcessing = New System.Windows.Forms.Label()
        Me.grpTimeFormat.SuspendLayout()
        Me.grpDateFormat.SuspendLayout()
        Me.grpBaud.SuspendLayout()
        Me.grpParity.SuspendLayout()
        Me.grpUnits.SuspendLayout()
        CType(Me.nudPurgePoints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBacklightPct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudContrastPct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPressureMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPressureMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTempOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPurgePointSetup.SuspendLayout()
        Me.grpDateTime.SuspendLayout()
        Me.grpLanguage.SuspendLayout()
        Me.grpTimeBasedTimes.SuspendLayout()
        Me.grpPurgerMode.SuspendLayout()
        Me.SuspendLayout()
        'rbAMPM
        Me.rbAMPM.AutoSize = True
        Me.rbAMPM.Location = New System.Drawing.Point(20, 19)
        Me.rbAMPM.Name = "rbAMPM"
        Me.rbAMPM.Size = New System.Drawing.Size(62, 17)
        Me.rbAMPM.TabIndex = 0
        Me.rbAMPM.TabStop = True
        Me.rbAMPM.Text = "AM/PM"
        Me.rbAMPM.UseVisualStyleBackColor = True
        'rbMilitary
        Me.rbMilitary.AutoSize = True
        Me.rbMilitary.Location = New System.Drawing.Point(20, 42)
        Me.rbMilitary.Name = "rbMilitary"
        Me.rbMilitary.Size = New System.Drawing.Size(100, 17)
        Me.rbMilitary.TabIndex = 1
        Me.rbMilitary.TabStop = True
        Me.rbMilitary.Text = "24 Hour/Military"
        Me.rbMilitary.UseVisualStyleBackColor = True
        'grpTimeFormat
        Me.grpTimeFormat.Controls.Add(Me.rbMilitary)
        Me.grpTimeFormat.Controls.Add(Me.rbAMPM)
        Me.grpTimeFormat.Location = New System.Drawing.Point(12, 12)
        Me.grpTimeFormat.Name = "grpTimeFormat"
        Me.grpTimeFormat.Size = New System.Drawing.Size(147, 71)
        Me.grpTimeFormat.TabIndex = 2
        Me.grpTimeFormat.TabStop = False
        Me.grpTimeFormat.Text = "Time Format"
        'grpDateFormat
        Me.grpDateFormat.Controls.Add(Me.rbMMDDYY)
        Me.grpDateFormat.Controls.Add(Me.rbDDMMYY)
        Me.grpDateFormat.Controls.Add(Me.rbDDMONYY)
        Me.grpDateFormat.Controls.Add(Me.rbMONDDYY)
        Me.grpDateFormat.Location = New System.Drawing.Point(12, 89)
        Me.grpDateFormat.Name = "grpDateFormat"
        Me.grpDateFormat.Size = New System.Drawing.Size(147, 109)
        Me.grpDateFormat.TabIndex = 3
        Me.grpDateFormat.TabStop = False
        Me.grpDateFormat.Text = "Date Format"
        'rbMMDDYY
        Me.rbMMDDYY.AutoSize = True
        Me.rbMMDDYY.Location = New System.Drawing.Point(20, 86)
        Me.rbMMDDYY.Name = "rbMMDDYY"
        Me.rbMMDDYY.Size = New System.Drawing.Size(83, 17)
        Me.rbMMDDYY.TabIndex = 3
        Me.rbMMDDYY.TabStop = True
        Me.rbMMDDYY.Text = "MM/DD/YY"
        Me.rbMMDDYY.UseVisualStyleBackColor = True
        'rbDDMMYY
        Me.rbDDMMYY.AutoSize = True
        Me.rbDDMMYY.Location = New System.Drawing.Point(20, 63)
        Me.rbDDMMYY.Name = "rbDDMMYY"
        Me.rbDDMMYY.Size = New System.Drawing.Size(83, 17)
        Me.rbDDMMYY.TabIndex = 2
        Me.rbDDMMYY.TabStop = True
        Me.rbDDMMYY.Text = "DD/MM/YY"
        Me.rbDDMMYY.UseVisualStyleBackColor = True
        'rbDDMONYY
        Me.rbDDMONYY.AutoSize = True
        Me.rbDDMONYY.Location = New System.Drawing.Point(20, 41)
        Me.rbDDMONYY.Name = "rbDDMONYY"
        Me.rbDDMONYY.Size = New System.Drawing.Size(90, 17)
        Me.rbDDMONYY.TabIndex = 1
        Me.rbDDMONYY.TabStop = True
        Me.rbDDMONYY.Text = "DD/MON/YY"
        Me.rbDDMONYY.UseVisualStyleBackColor = True
        'rbMONDDYY
        Me.rbMONDDYY.AutoSize = True
        Me.rbMONDDYY.Location = New System.Drawing.Point(20, 19)
        Me.rbMONDDYY.Name = "rbMONDDYY"
        Me.rbMONDDYY.Size = New System.Drawing.Size(90, 17)
        Me.rbMONDDYY.TabIndex = 0
        Me.rbMONDDYY.TabStop = True
        Me.rbMONDDYY.Text = "MON/DD/YY"
        Me.rbMONDDYY.UseVisualStyleBackColor = True
        'grpBaud
        Me.grpBaud.Controls.Add(Me.rb19200)
        Me.grpBaud.Controls.Add(Me.rb9600)
        Me.grpBaud.Location = New System.Drawing.Point(12, 204)
        Me.grpBaud.Name = "grpBaud"
        Me.grpBaud.Size = New System.Drawing.Size(147, 71)
        Me.grpBaud.TabIndex = 3
        Me.grpBaud.TabStop = False
        Me.grpBaud.Text = "Baud Rate"
        'rb19200
        Me.rb19200.AutoSize = True
        Me.rb19200.Location = New System.Drawing.Point(20, 42)
        Me.rb19200.Name = "rb19200"
        Me.rb19200.Size = New System.Drawing.Size(55, 17)
        Me.rb19200.TabIndex = 1
        Me.rb19200.TabStop = True
        Me.rb19200.Text = "19200"
        Me.rb19200.UseVisualStyleBackColor = True
        'rb9600
        Me.rb9600.AutoSize = True
        Me.rb9600.Location = New System.Drawing.Point(20, 19)
        Me.rb9600.Name = "rb9600"
        Me.rb9600.Size = New System.Drawing.Size(49, 17)
        Me.rb9600.TabIndex = 0
        Me.rb9600.TabStop = True
        Me.rb9600.Text = "9600"
        Me.rb9600.UseVisualStyleBackColor = True
        'grpParity
        Me.grpParity.Controls.Add(Me.rbEven)
        Me.grpParity.Controls.Add(Me.rbOdd)
        Me.grpParity.Location = New System.Drawing.Point(12, 281)
        Me.grpParity.Name = "grpParity"
        Me.grpParity.Size = New System.Drawing.Size(147, 71)
        Me.grpParity.TabIndex = 4
        Me.grpParity.TabStop = False
        Me.grpParity.Text = "Parity"
        'rbEven
        Me.rbEven.AutoSize = True
        Me.rbEven.Location = New System.Drawing.Point(20, 42)
        Me.rbEven.Name = "rbEven"
        Me.rbEven.Size = New System.Drawing.Size(50, 17)
        Me.rbEven.TabIndex = 1
        Me.rbEven.TabStop = True
        Me.rbEven.Text = "Even"
        Me.rbEven.UseVisualStyleBackColor = True
        'rbOdd
        Me.rbOdd.AutoSize = True
        Me.rbOdd.Location = New System.Drawing.Point(20, 19)
        Me.rbOdd.Name = "rbOdd"
        Me.rbOdd.Size = New System.Drawing.Size(45, 17)
        Me.rbOdd.TabIndex = 0
        Me.rbOdd.TabStop = True
        Me.rbOdd.Text = "Odd"
        Me.rbOdd.UseVisualStyleBackColor = True
        'grpUnits
        Me.grpUnits.Controls.Add(Me.rbEnglish)
        Me.grpUnits.Controls.Add(Me.rbMetric)
        Me.grpUnits.Location = New System.Drawing.Point(870, 14)
        Me.grpUnits.Name = "grpUnits"
        Me.grpUnits.Size = New System.Drawing.Size(103, 91)
        Me.grpUnits.TabIndex = 5
        Me.grpUnits.TabStop = False
        Me.grpUnits.Text = "Units"
        'rbEnglish
        Me.rbEnglish.AutoSize = True
        Me.rbEnglish.Location = New System.Drawing.Point(20, 42)
        Me.rbEnglish.Name = "rbEnglish"
        Me.rbEnglish.Size = New System.Drawing.Size(59, 17)
        Me.rbEnglish.TabIndex = 1
        Me.rbEnglish.TabStop = True
        Me.rbEnglish.Text = "English"
        Me.rbEnglish.UseVisualStyleBackColor = True
        'rbMetric
        Me.rbMetric.AutoSize = True
        Me.rbMetric.Location = New System.Drawing.Point(20, 19)
        Me.rbMetric.Name = "rbMetric"
        Me.rbMetric.Size = New System.Drawing.Size(54, 17)
        Me.rbMetric.TabIndex = 0
        Me.rbMetric.TabStop = True
        Me.rbMetric.Text = "Metric"
        Me.rbMetric.UseVisualStyleBackColor = True
        'lblBacklightPct
        Me.lblBacklightPct.Location = New System.Drawing.Point(174, 353)
        Me.lblBacklightPct.Name = "lblBacklightPct"
        Me.lblBacklightPct.Size = New System.Drawing.Size(180, 13)
        Me.lblBacklightPct.TabIndex = 8
        Me.lblBacklightPct.Text = "Backlight Percentage"
        Me.lblBacklightPct.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblContrastPct
        Me.lblContrastPct.Location = New System.Drawing.Point(174, 379)
        Me.lblContrastPct.Name = "lblContrastPct"
        Me.lblContrastPct.Size = New System.Drawing.Size(180, 13)
        Me.lblContrastPct.TabIndex = 10
        Me.lblContrastPct.Text = "Contrast Percentage"
        Me.lblContrastPct.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblPressureSensorMin
        Me.lblPressureSensorMin.Location = New System.Drawing.Point(434, 353)
        Me.lblPressureSensorMin.Name = "lblPressureSensorMin"
        Me.lblPressureSensorMin.Size = New System.Drawing.Size(180, 13)
        Me.lblPressureSensorMin.TabIndex = 12
        Me.lblPressureSensorMin.Text = "Pressure Sensor Min"
        Me.lblPressureSensorMin.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblPressureSensorMax
        Me.lblPressureSensorMax.Location = New System.Drawing.Point(434, 377)
        Me.lblPressureSensorMax.Name = "lblPressureSensorMax"
        Me.lblPressureSensorMax.Size = New System.Drawing.Size(180, 13)
        Me.lblPressureSensorMax.TabIndex = 14
        Me.lblPressureSensorMax.Text = "Pressure Sensor Max"
        Me.lblPressureSensorMax.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblTemperatureOffset
        Me.lblTemperatureOffset.Location = New System.Drawing.Point(214, 400)
        Me.lblTemperatureOffset.Name = "lblTemperatureOffset"
        Me.lblTemperatureOffset.Size = New System.Drawing.Size(400, 15)
        Me.lblTemperatureOffset.TabIndex = 16
        Me.lblTemperatureOffset.Text = "Temperature Offset"
        Me.lblTemperatureOffset.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblNumPurgePts
        Me.lblNumPurgePts.Location = New System.Drawing.Point(28, 24)
        Me.lblNumPurgePts.Name = "lblNumPurgePts"
        Me.lblNumPurgePts.Size = New System.Drawing.Size(152, 18)
        Me.lblNumPurgePts.TabIndex = 18
        Me.lblNumPurgePts.Text = "Number of Purge Points"
        Me.lblNumPurgePts.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblPurgePt1Time
        Me.lblPurgePt1Time.Location = New System.Drawing.Point(6, 51)
        Me.lblPurgePt1Time.Name = "lblPurgePt1Time"
        Me.lblPurgePt1Time.Size = New System.Drawing.Size(174, 13)
        Me.lblPurgePt1Time.TabIndex = 20
        Me.lblPurgePt1Time.Text = "Purge Point 1 Initial Time (Mins)"
        Me.lblPurgePt1Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'nudPurgePoints
        Me.nudPurgePoints.Location = New System.Drawing.Point(189, 22)
        Me.nudPurgePoints.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudPurgePoints.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPurgePoints.Name = "nudPurgePoints"
        Me.nudPurgePoints.Size = New System.Drawing.Size(35, 20)
        Me.nudPurgePoints.TabIndex = 21
        Me.nudPurgePoints.Value = New Decimal(New Integer() {4, 0, 0, 0})
        'cmbPurgePt1Time
        Me.cmbPurgePt1Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt1Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt1Time.FormattingEnabled = True
        Me.cmbPurgePt1Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt1Time.Location = New System.Drawing.Point(189, 48)
        Me.cmbPurgePt1Time.Name = "cmbPurgePt1Time"
        Me.cmbPurgePt1Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt1Time.TabIndex = 22
        'nudBacklightPct
        Me.nudBacklightPct.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudBacklightPct.Location = New System.Drawing.Point(360, 351)
        Me.nudBacklightPct.Name = "nudBacklightPct"
        Me.nudBacklightPct.Size = New System.Drawing.Size(43, 20)
        Me.nudBacklightPct.TabIndex = 23
        Me.nudBacklightPct.Value = New Decimal(New Integer() {100, 0, 0, 0})
        'nudContrastPct
        Me.nudContrastPct.Increment = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudContrastPct.Location = New System.Drawing.Point(360, 377)
        Me.nudContrastPct.Name = "nudContrastPct"
        Me.nudContrastPct.Size = New System.Drawing.Size(43, 20)
        Me.nudContrastPct.TabIndex = 24
        Me.nudContrastPct.Value = New Decimal(New Integer() {50, 0, 0, 0})
        'nudPressureMin
        Me.nudPressureMin.Location = New System.Drawing.Point(619, 351)
        Me.nudPressureMin.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudPressureMin.Name = "nudPressureMin"
        Me.nudPressureMin.Size = New System.Drawing.Size(43, 20)
        Me.nudPressureMin.TabIndex = 25
        'nudPressureMax
        Me.nudPressureMax.Location = New System.Drawing.Point(619, 375)
        Me.nudPressureMax.Maximum = New Decimal(New Integer() {750, 0, 0, 0})
        Me.nudPressureMax.Minimum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudPressureMax.Name = "nudPressureMax"
        Me.nudPressureMax.Size = New System.Drawing.Size(43, 20)
        Me.nudPressureMax.TabIndex = 26
        Me.nudPressureMax.Value = New Decimal(New Integer() {500, 0, 0, 0})
        'nudTempOffset
        Me.nudTempOffset.Location = New System.Drawing.Point(619, 398)
        Me.nudTempOffset.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nudTempOffset.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudTempOffset.Name = "nudTempOffset"
        Me.nudTempOffset.Size = New System.Drawing.Size(43, 20)
        Me.nudTempOffset.TabIndex = 27
        'dtpCurrentDate
        Me.dtpCurrentDate.CustomFormat = ""
        Me.dtpCurrentDate.Enabled = False
        Me.dtpCurrentDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCurrentDate.Location = New System.Drawing.Point(46, 41)
        Me.dtpCurrentDate.Name = "dtpCurrentDate"
        Me.dtpCurrentDate.ShowUpDown = True
        Me.dtpCurrentDate.Size = New System.Drawing.Size(149, 20)
        Me.dtpCurrentDate.TabIndex = 30
        'cmbPurgePt2Time
        Me.cmbPurgePt2Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt2Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt2Time.FormattingEnabled = True
        Me.cmbPurgePt2Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt2Time.Location = New System.Drawing.Point(189, 75)
        Me.cmbPurgePt2Time.Name = "cmbPurgePt2Time"
        Me.cmbPurgePt2Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt2Time.TabIndex = 32
        'lblPurgePt2Time
        Me.lblPurgePt2Time.Location = New System.Drawing.Point(6, 78)
        Me.lblPurgePt2Time.Name = "lblPurgePt2Time"
        Me.lblPurgePt2Time.Size = New System.Drawing.Size(174, 13)
        Me.lblPurgePt2Time.TabIndex = 31
        Me.lblPurgePt2Time.Text = "Purge Point 2 Initial Time (Mins)"
        Me.lblPurgePt2Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt4Time
        Me.cmbPurgePt4Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt4Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt4Time.FormattingEnabled = True
        Me.cmbPurgePt4Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt4Time.Location = New System.Drawing.Point(189, 129)
        Me.cmbPurgePt4Time.Name = "cmbPurgePt4Time"
        Me.cmbPurgePt4Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt4Time.TabIndex = 36
        'lblPurgePt4Time
        Me.lblPurgePt4Time.Location = New System.Drawing.Point(6, 132)
        Me.lblPurgePt4Time.Name = "lblPurgePt4Time"
        Me.lblPurgePt4Time.Size = New System.Drawing.Size(174, 13)
        Me.lblPurgePt4Time.TabIndex = 35
        Me.lblPurgePt4Time.Text = "Purge Point 4 Initial Time (Mins)"
        Me.lblPurgePt4Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt3Time
        Me.cmbPurgePt3Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt3Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt3Time.FormattingEnabled = True
        Me.cmbPurgePt3Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt3Time.Location = New System.Drawing.Point(189, 102)
        Me.cmbPurgePt3Time.Name = "cmbPurgePt3Time"
        Me.cmbPurgePt3Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt3Time.TabIndex = 34
        'lblPurgePt3Time
        Me.lblPurgePt3Time.Location = New System.Drawing.Point(6, 105)
        Me.lblPurgePt3Time.Name = "lblPurgePt3Time"
        Me.lblPurgePt3Time.Size = New System.Drawing.Size(174, 13)
        Me.lblPurgePt3Time.TabIndex = 33
        Me.lblPurgePt3Time.Text = "Purge Point 3 Initial Time (Mins)"
        Me.lblPurgePt3Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt6Time
        Me.cmbPurgePt6Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt6Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt6Time.FormattingEnabled = True
        Me.cmbPurgePt6Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt6Time.Location = New System.Drawing.Point(189, 183)
        Me.cmbPurgePt6Time.Name = "cmbPurgePt6Time"
        Me.cmbPurgePt6Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt6Time.TabIndex = 40
        'lblPurgePt6Time
        Me.lblPurgePt6Time.Location = New System.Drawing.Point(6, 186)
        Me.lblPurgePt6Time.Name = "lblPurgePt6Time"
        Me.lblPurgePt6Time.Size = New System.Drawing.Size(174, 13)
        Me.lblPurgePt6Time.TabIndex = 39
        Me.lblPurgePt6Time.Text = "Purge Point 6 Initial Time (Mins)"
        Me.lblPurgePt6Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt5Time
        Me.cmbPurgePt5Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt5Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt5Time.FormattingEnabled = True
        Me.cmbPurgePt5Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt5Time.Location = New System.Drawing.Point(189, 156)
        Me.cmbPurgePt5Time.Name = "cmbPurgePt5Time"
        Me.cmbPurgePt5Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt5Time.TabIndex = 38
        'lblPurgePt5Time
        Me.lblPurgePt5Time.Location = New System.Drawing.Point(6, 159)
        Me.lblPurgePt5Time.Name = "lblPurgePt5Time"
        Me.lblPurgePt5Time.Size = New System.Drawing.Size(174, 13)
        Me.lblPurgePt5Time.TabIndex = 37
        Me.lblPurgePt5Time.Text = "Purge Point 5 Initial Time (Mins)"
        Me.lblPurgePt5Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt8Time
        Me.cmbPurgePt8Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt8Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt8Time.FormattingEnabled = True
        Me.cmbPurgePt8Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt8Time.Location = New System.Drawing.Point(189, 237)
        Me.cmbPurgePt8Time.Name = "cmbPurgePt8Time"
        Me.cmbPurgePt8Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt8Time.TabIndex = 44
        'lblPurgePt8Time
        Me.lblPurgePt8Time.Location = New System.Drawing.Point(6, 240)
        Me.lblPurgePt8Time.Name = "lblPurgePt8Time"
        Me.lblPurgePt8Time.Size = New System.Drawing.Size(174, 13)
        Me.lblPurgePt8Time.TabIndex = 43
        Me.lblPurgePt8Time.Text = "Purge Point 8 Initial Time (Mins)"
        Me.lblPurgePt8Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt7Time
        Me.cmbPurgePt7Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt7Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt7Time.FormattingEnabled = True
        Me.cmbPurgePt7Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt7Time.Location = New System.Drawing.Point(189, 210)
        Me.cmbPurgePt7Time.Name = "cmbPurgePt7Time"
        Me.cmbPurgePt7Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt7Time.TabIndex = 42
        'lblPurgePt7Time
        Me.lblPurgePt7Time.Location = New System.Drawing.Point(6, 213)
        Me.lblPurgePt7Time.Name = "lblPurgePt7Time"
        Me.lblPurgePt7Time.Size = New System.Drawing.Size(174, 13)
        Me.lblPurgePt7Time.TabIndex = 41
        Me.lblPurgePt7Time.Text = "Purge Point 7 Initial Time (Mins)"
        Me.lblPurgePt7Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt10Time
        Me.cmbPurgePt10Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt10Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt10Time.FormattingEnabled = True
        Me.cmbPurgePt10Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt10Time.Location = New System.Drawing.Point(189, 291)
        Me.cmbPurgePt10Time.Name = "cmbPurgePt10Time"
        Me.cmbPurgePt10Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt10Time.TabIndex = 48
        'lblPurgePt10Time
        Me.lblPurgePt10Time.Location = New System.Drawing.Point(6, 294)
        Me.lblPurgePt10Time.Name = "lblPurgePt10Time"
        Me.lblPurgePt10Time.Size = New System.Drawing.Size(180, 13)
        Me.lblPurgePt10Time.TabIndex = 47
        Me.lblPurgePt10Time.Text = "Purge Point 10 Initial Time (Mins)"
        Me.lblPurgePt10Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt9Time
        Me.cmbPurgePt9Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt9Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt9Time.FormattingEnabled = True
        Me.cmbPurgePt9Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt9Time.Location = New System.Drawing.Point(189, 264)
        Me.cmbPurgePt9Time.Name = "cmbPurgePt9Time"
        Me.cmbPurgePt9Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt9Time.TabIndex = 46
        'lblPurgePt9Time
        Me.lblPurgePt9Time.Location = New System.Drawing.Point(6, 267)
        Me.lblPurgePt9Time.Name = "lblPurgePt9Time"
        Me.lblPurgePt9Time.Size = New System.Drawing.Size(174, 13)
        Me.lblPurgePt9Time.TabIndex = 45
        Me.lblPurgePt9Time.Text = "Purge Point 9 Initial Time (Mins)"
        Me.lblPurgePt9Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt20Time
        Me.cmbPurgePt20Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt20Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt20Time.FormattingEnabled = True
        Me.cmbPurgePt20Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt20Time.Location = New System.Drawing.Point(445, 291)
        Me.cmbPurgePt20Time.Name = "cmbPurgePt20Time"
        Me.cmbPurgePt20Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt20Time.TabIndex = 68
        'lblPurgePt20Time
        Me.lblPurgePt20Time.Location = New System.Drawing.Point(260, 294)
        Me.lblPurgePt20Time.Name = "lblPurgePt20Time"
        Me.lblPurgePt20Time.Size = New System.Drawing.Size(180, 13)
        Me.lblPurgePt20Time.TabIndex = 67
        Me.lblPurgePt20Time.Text = "Purge Point 20 Initial Time (Mins)"
        Me.lblPurgePt20Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt19Time
        Me.cmbPurgePt19Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt19Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt19Time.FormattingEnabled = True
        Me.cmbPurgePt19Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt19Time.Location = New System.Drawing.Point(445, 264)
        Me.cmbPurgePt19Time.Name = "cmbPurgePt19Time"
        Me.cmbPurgePt19Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt19Time.TabIndex = 66
        'lblPurgePt19Time
        Me.lblPurgePt19Time.Location = New System.Drawing.Point(260, 267)
        Me.lblPurgePt19Time.Name = "lblPurgePt19Time"
        Me.lblPurgePt19Time.Size = New System.Drawing.Size(180, 13)
        Me.lblPurgePt19Time.TabIndex = 65
        Me.lblPurgePt19Time.Text = "Purge Point 19 Initial Time (Mins)"
        Me.lblPurgePt19Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt18Time
        Me.cmbPurgePt18Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt18Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt18Time.FormattingEnabled = True
        Me.cmbPurgePt18Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt18Time.Location = New System.Drawing.Point(445, 237)
        Me.cmbPurgePt18Time.Name = "cmbPurgePt18Time"
        Me.cmbPurgePt18Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt18Time.TabIndex = 64
        'lblPurgePt18Time
        Me.lblPurgePt18Time.Location = New System.Drawing.Point(260, 240)
        Me.lblPurgePt18Time.Name = "lblPurgePt18Time"
        Me.lblPurgePt18Time.Size = New System.Drawing.Size(180, 13)
        Me.lblPurgePt18Time.TabIndex = 63
        Me.lblPurgePt18Time.Text = "Purge Point 18 Initial Time (Mins)"
        Me.lblPurgePt18Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt17Time
        Me.cmbPurgePt17Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt17Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt17Time.FormattingEnabled = True
        Me.cmbPurgePt17Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt17Time.Location = New System.Drawing.Point(445, 210)
        Me.cmbPurgePt17Time.Name = "cmbPurgePt17Time"
        Me.cmbPurgePt17Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt17Time.TabIndex = 62
        'lblPurgePt17Time
        Me.lblPurgePt17Time.Location = New System.Drawing.Point(260, 213)
        Me.lblPurgePt17Time.Name = "lblPurgePt17Time"
        Me.lblPurgePt17Time.Size = New System.Drawing.Size(180, 13)
        Me.lblPurgePt17Time.TabIndex = 61
        Me.lblPurgePt17Time.Text = "Purge Point 17 Initial Time (Mins)"
        Me.lblPurgePt17Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt16Time
        Me.cmbPurgePt16Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt16Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt16Time.FormattingEnabled = True
        Me.cmbPurgePt16Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt16Time.Location = New System.Drawing.Point(445, 183)
        Me.cmbPurgePt16Time.Name = "cmbPurgePt16Time"
        Me.cmbPurgePt16Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt16Time.TabIndex = 60
        'lblPurgePt16Time
        Me.lblPurgePt16Time.Location = New System.Drawing.Point(260, 186)
        Me.lblPurgePt16Time.Name = "lblPurgePt16Time"
        Me.lblPurgePt16Time.Size = New System.Drawing.Size(180, 13)
        Me.lblPurgePt16Time.TabIndex = 59
        Me.lblPurgePt16Time.Text = "Purge Point 16 Initial Time (Mins)"
        Me.lblPurgePt16Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt15Time
        Me.cmbPurgePt15Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt15Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt15Time.FormattingEnabled = True
        Me.cmbPurgePt15Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt15Time.Location = New System.Drawing.Point(445, 156)
        Me.cmbPurgePt15Time.Name = "cmbPurgePt15Time"
        Me.cmbPurgePt15Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt15Time.TabIndex = 58
        'lblPurgePt15Time
        Me.lblPurgePt15Time.Location = New System.Drawing.Point(260, 159)
        Me.lblPurgePt15Time.Name = "lblPurgePt15Time"
        Me.lblPurgePt15Time.Size = New System.Drawing.Size(180, 13)
        Me.lblPurgePt15Time.TabIndex = 57
        Me.lblPurgePt15Time.Text = "Purge Point 15 Initial Time (Mins)"
        Me.lblPurgePt15Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt14Time
        Me.cmbPurgePt14Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt14Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt14Time.FormattingEnabled = True
        Me.cmbPurgePt14Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt14Time.Location = New System.Drawing.Point(445, 129)
        Me.cmbPurgePt14Time.Name = "cmbPurgePt14Time"
        Me.cmbPurgePt14Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt14Time.TabIndex = 56
        'lblPurgePt14Time
        Me.lblPurgePt14Time.Location = New System.Drawing.Point(260, 132)
        Me.lblPurgePt14Time.Name = "lblPurgePt14Time"
        Me.lblPurgePt14Time.Size = New System.Drawing.Size(180, 13)
        Me.lblPurgePt14Time.TabIndex = 55
        Me.lblPurgePt14Time.Text = "Purge Point 14 Initial Time (Mins)"
        Me.lblPurgePt14Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt13Time
        Me.cmbPurgePt13Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt13Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt13Time.FormattingEnabled = True
        Me.cmbPurgePt13Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt13Time.Location = New System.Drawing.Point(445, 102)
        Me.cmbPurgePt13Time.Name = "cmbPurgePt13Time"
        Me.cmbPurgePt13Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt13Time.TabIndex = 54
        'lblPurgePt13Time
        Me.lblPurgePt13Time.Location = New System.Drawing.Point(260, 105)
        Me.lblPurgePt13Time.Name = "lblPurgePt13Time"
        Me.lblPurgePt13Time.Size = New System.Drawing.Size(180, 13)
        Me.lblPurgePt13Time.TabIndex = 53
        Me.lblPurgePt13Time.Text = "Purge Point 13 Initial Time (Mins)"
        Me.lblPurgePt13Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt12Time
        Me.cmbPurgePt12Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt12Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt12Time.FormattingEnabled = True
        Me.cmbPurgePt12Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt12Time.Location = New System.Drawing.Point(445, 75)
        Me.cmbPurgePt12Time.Name = "cmbPurgePt12Time"
        Me.cmbPurgePt12Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt12Time.TabIndex = 52
        'lblPurgePt12Time
        Me.lblPurgePt12Time.Location = New System.Drawing.Point(260, 78)
        Me.lblPurgePt12Time.Name = "lblPurgePt12Time"
        Me.lblPurgePt12Time.Size = New System.Drawing.Size(180, 13)
        Me.lblPurgePt12Time.TabIndex = 51
        Me.lblPurgePt12Time.Text = "Purge Point 12 Initial Time (Mins)"
        Me.lblPurgePt12Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'cmbPurgePt11Time
        Me.cmbPurgePt11Time.AutoCompleteCustomSource.AddRange(New String() {"5", "10", "15", "20"})
        Me.cmbPurgePt11Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurgePt11Time.FormattingEnabled = True
        Me.cmbPurgePt11Time.Items.AddRange(New Object() {"5", "10", "15", "20"})
        Me.cmbPurgePt11Time.Location = New System.Drawing.Point(445, 48)
        Me.cmbPurgePt11Time.Name = "cmbPurgePt11Time"
        Me.cmbPurgePt11Time.Size = New System.Drawing.Size(44, 21)
        Me.cmbPurgePt11Time.TabIndex = 50
        'lblPurgePt11Time
        Me.lblPurgePt11Time.Location = New System.Drawing.Point(260, 51)
        Me.lblPurgePt11Time.Name = "lblPurgePt11Time"
        Me.lblPurgePt11Time.Size = New System.Drawing.Size(180, 13)
        Me.lblPurgePt11Time.TabIndex = 49
        Me.lblPurgePt11Time.Text = "Purge Point 11 Initial Time (Mins)"
        Me.lblPurgePt11Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblDate
        Me.lblDate.Location = New System.Drawing.Point(6, 117)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(77, 13)
        Me.lblDate.TabIndex = 69
        Me.lblDate.Text = "Date: "
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblTime
        Me.lblTime.Location = New System.Drawing.Point(6, 143)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(77, 13)
        Me.lblTime.TabIndex = 77
        Me.lblTime.Text = "Time: "
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        'btnSetDateTimeCurrent
        Me.btnSetDateTimeCurrent.Enabled = False
        Me.btnSetDateTimeCurrent.Location = New System.Drawing.Point(46, 198)
        Me.btnSetDateTimeCurrent.Name = "btnSetDateTimeCurrent"
        Me.btnSetDateTimeCurrent.Size = New System.Drawing.Size(167, 23)
        Me.btnSetDateTimeCurrent.TabIndex = 80
        Me.btnSetDateTimeCurrent.Text = "Set Date/Time to PC Date/Time"
        Me.btnSetDateTimeCurrent.UseVisualStyleBackColor = True
        'btnApply
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(352, 477)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 81
        Me.btnApply.Text = "&Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        'btnClose
        Me.btnClose.Enabled = False
        Me.btnClose.Location = New System.Drawing.Point(554, 477)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 82
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        'btnReload
        Me.btnReload.Enabled = False
        Me.btnReload.Location = New System.Drawing.Point(452, 477)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(75, 23)
        Me.btnReload.TabIndex = 83
        Me.btnReload.Text = "&Reload"
        Me.btnReload.UseVisualStyleBackColor = True
        'btnSetDateTime
        Me.btnSetDateTime.Enabled = False
        Me.btnSetDateTime.Location = New System.Drawing.Point(46, 169)
        Me.btnSetDateTime.Name = "btnSetDateTime"
        Me.btnSetDateTime.Size = New System.Drawing.Size(167, 23)
        Me.btnSetDateTime.TabIndex = 84
        Me.btnSetDateTime.Text = "&Set Date/Time to Above"
        Me.btnSetDateTime.UseVisualStyleBackColor = True
        'grpPurgePointSetup
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt20Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt20Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt19Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt19Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt18Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt18Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt17Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt17Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt16Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt16Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt15Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt15Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt14Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt14Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt13Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt13Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt12Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt12Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt11Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt11Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt10Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt10Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt9Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt9Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt8Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt8Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt7Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt7Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt6Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt6Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt5Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt5Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt4Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt4Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt3Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt3Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt2Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt2Time)
        Me.grpPurgePointSetup.Controls.Add(Me.cmbPurgePt1Time)
        Me.grpPurgePointSetup.Controls.Add(Me.nudPurgePoints)
        Me.grpPurgePointSetup.Controls.Add(Me.lblPurgePt1Time)
        Me.grpPurgePointSetup.Controls.Add(Me.lblNumPurgePts)
        Me.grpPurgePointSetup.Location = New System.Drawing.Point(174, 14)
        Me.grpPurgePointSetup.Name = "grpPurgePointSetup"
        Me.grpPurgePointSetup.Size = New System.Drawing.Size(512, 326)
        Me.grpPurgePointSetup.TabIndex = 93
        Me.grpPurgePointSetup.TabStop = False
        Me.grpPurgePointSetup.Text = "Purge Point Setup"
        'grpDateTime
        Me.grpDateTime.Controls.Add(Me.lblSetDateTime)
        Me.grpDateTime.Controls.Add(Me.lblControllerTime)
        Me.grpDateTime.Controls.Add(Me.lblDoW)
        Me.grpDateTime.Controls.Add(Me.dtpSetDate)
        Me.grpDateTime.Controls.Add(Me.dtpSetTime)
        Me.grpDateTime.Controls.Add(Me.btnSetDateTime)
        Me.grpDateTime.Controls.Add(Me.btnSetDateTimeCurrent)
        Me.grpDateTime.Controls.Add(Me.lblTime)
        Me.grpDateTime.Controls.Add(Me.lblDate)
        Me.grpDateTime.Controls.Add(Me.dtpCurrentDate)
        Me.grpDateTime.Location = New System.Drawing.Point(702, 234)
        Me.grpDateTime.Name = "grpDateTime"
        Me.grpDateTime.Size = New System.Drawing.Size(271, 231)
        Me.grpDateTime.TabIndex = 94
        Me.grpDateTime.TabStop = False
        Me.grpDateTime.Text = "Set Date and Time"
        'lblSetDateTime
        Me.lblSetDateTime.AutoSize = True
        Me.lblSetDateTime.Location = New System.Drawing.Point(17, 89)
        Me.lblSetDateTime.Name = "lblSetDateTime"
        Me.lblSetDateTime.Size = New System.Drawing.Size(80, 13)
        Me.lblSetDateTime.TabIndex = 106
        Me.lblSetDateTime.Text = "Set Date/Time:"
        'lblControllerTime
        Me.lblControllerTime.AutoSize = True
        Me.lblControllerTime.Location = New System.Drawing.Point(17, 20)
        Me.lblControllerTime.Name = "lblControllerTime"
        Me.lblControllerTime.Size = New System.Drawing.Size(145, 13)
        Me.lblControllerTime.TabIndex = 103
        Me.lblControllerTime.Text = "Current Controller Date/Time:"
        'lblDoW
        Me.lblDoW.AutoSize = True
        Me.lblDoW.Location = New System.Drawing.Point(201, 43)
        Me.lblDoW.Name = "lblDoW"
        Me.lblDoW.Size = New System.Drawing.Size(32, 13)
        Me.lblDoW.TabIndex = 103
        Me.lblDoW.Text = "DoW"
        'dtpSetDate
        Me.dtpSetDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSetDate.Location = New System.Drawing.Point(87, 112)
        Me.dtpSetDate.Name = "dtpSetDate"
        Me.dtpSetDate.ShowUpDown = True
        Me.dtpSetDate.Size = New System.Drawing.Size(107, 20)
        Me.dtpSetDate.TabIndex = 105
        'dtpSetTime
        Me.dtpSetTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpSetTime.Location = New System.Drawing.Point(87, 138)
        Me.dtpSetTime.Name = "dtpSetTime"
        Me.dtpSetTime.ShowUpDown = True
        Me.dtpSetTime.Size = New System.Drawing.Size(107, 20)
        Me.dtpSetTime.TabIndex = 104
        'grpLanguage
        Me.grpLanguage.Controls.Add(Me.rbChinese)
        Me.grpLanguage.Controls.Add(Me.rbGerman)
        Me.grpLanguage.Controls.Add(Me.rbPortuguese)
        Me.grpLanguage.Controls.Add(Me.rbSpanish)
        Me.grpLanguage.Controls.Add(Me.rbFrench)
        Me.grpLanguage.Controls.Add(Me.rbEnglishLang)
        Me.grpLanguage.Location = New System.Drawing.Point(12, 362)
        Me.grpLanguage.Name = "grpLanguage"
        Me.grpLanguage.Size = New System.Drawing.Size(131, 143)
        Me.grpLanguage.TabIndex = 4
        Me.grpLanguage.TabStop = False
        Me.grpLanguage.Text = "Language"
        'rbChinese
        Me.rbChinese.AutoSize = True
        Me.rbChinese.Location = New System.Drawing.Point(20, 120)
        Me.rbChinese.Name = "rbChinese"
        Me.rbChinese.Size = New System.Drawing.Size(49, 17)
        Me.rbChinese.TabIndex = 5
        Me.rbChinese.TabStop = True
        Me.rbChinese.Text = "中文"
        Me.rbChinese.UseVisualStyleBackColor = True
        'rbGerman
        Me.rbGerman.AutoSize = True
        Me.rbGerman.Location = New System.Drawing.Point(20, 100)
        Me.rbGerman.Name = "rbGerman"
        Me.rbGerman.Size = New System.Drawing.Size(65, 17)
        Me.rbGerman.TabIndex = 4
        Me.rbGerman.TabStop = True
        Me.rbGerman.Text = "Deutsch"
        Me.rbGerman.UseVisualStyleBackColor = True
        'rbPortuguese
        Me.rbPortuguese.AutoSize = True
        Me.rbPortuguese.Location = New System.Drawing.Point(20, 80)
        Me.rbPortuguese.Name = "rbPortuguese"
        Me.rbPortuguese.Size = New System.Drawing.Size(73, 17)
        Me.rbPortuguese.TabIndex = 3
        Me.rbPortuguese.TabStop = True
        Me.rbPortuguese.Text = "Português"
        Me.rbPortuguese.UseVisualStyleBackColor = True
        'rbSpanish
        Me.rbSpanish.AutoSize = True
        Me.rbSpanish.Location = New System.Drawing.Point(20, 60)
        Me.rbSpanish.Name = "rbSpanish"
        Me.rbSpanish.Size = New System.Drawing.Size(63, 17)
        Me.rbSpanish.TabIndex = 2
        Me.rbSpanish.TabStop = True
        Me.rbSpanish.Text = "Español"
        Me.rbSpanish.UseVisualStyleBackColor = True
        'rbFrench
        Me.rbFrench.AutoSize = True
        Me.rbFrench.Location = New System.Drawing.Point(20, 40)
        Me.rbFrench.Name = "rbFrench"
        Me.rbFrench.Size = New System.Drawing.Size(65, 17)
        Me.rbFrench.TabIndex = 1
        Me.rbFrench.TabStop = True
        Me.rbFrench.Text = "Français"
        Me.rbFrench.UseVisualStyleBackColor = True
        'rbEnglishLang
        Me.rbEnglishLang.AutoSize = True
        Me.rbEnglishLang.Location = New System.Drawing.Point(20, 20)
        Me.rbEnglishLang.Name = "rbEnglishLang"
        Me.rbEnglishLang.Size = New System.Drawing.Size(59, 17)
        Me.rbEnglishLang.TabIndex = 0
        Me.rbEnglishLang.TabStop = True
        Me.rbEnglishLang.Text = "English"
        Me.rbEnglishLang.UseVisualStyleBackColor = True
        'lblStartTime
        Me.lblStartTime.Location = New System.Drawing.Point(20, 32)
        Me.lblStartTime.Name = "lblStartTime"
        Me.lblStartTime.Size = New System.Drawing.Size(114, 13)
        Me.lblStartTime.TabIndex = 100
        Me.lblStartTime.Text = "Start Time:"
        Me.lblStartTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblStopTime
        Me.lblStopTime.Location = New System.Drawing.Point(20, 60)
        Me.lblStopTime.Name = "lblStopTime"
        Me.lblStopTime.Size = New System.Drawing.Size(116, 13)
        Me.lblStopTime.TabIndex = 101
        Me.lblStopTime.Text = "Stop Time:"
        Me.lblStopTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        'grpTimeBasedTimes
        Me.grpTimeBasedTimes.Controls.Add(Me.dtpStopTimePicker)
        Me.grpTimeBasedTimes.Controls.Add(Me.dtpStartTimePicker)
        Me.grpTimeBasedTimes.Controls.Add(Me.lblStopTime)
        Me.grpTimeBasedTimes.Controls.Add(Me.lblStartTime)
        Me.grpTimeBasedTimes.Location = New System.Drawing.Point(702, 119)
        Me.grpTimeBasedTimes.Name = "grpTimeBasedTimes"
        Me.grpTimeBasedTimes.Size = New System.Drawing.Size(271, 98)
        Me.grpTimeBasedTimes.TabIndex = 102
        Me.grpTimeBasedTimes.TabStop = False
        Me.grpTimeBasedTimes.Text = "Time Based Mode:"
        'dtpStopTimePicker
        Me.dtpStopTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpStopTimePicker.Location = New System.Drawing.Point(142, 59)
        Me.dtpStopTimePicker.Name = "dtpStopTimePicker"
        Me.dtpStopTimePicker.ShowUpDown = True
        Me.dtpStopTimePicker.Size = New System.Drawing.Size(107, 20)
        Me.dtpStopTimePicker.TabIndex = 104
        'dtpStartTimePicker
        Me.dtpStartTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpStartTimePicker.Location = New System.Drawing.Point(142, 29)
        Me.dtpStartTimePicker.Name = "dtpStartTimePicker"
        Me.dtpStartTimePicker.ShowUpDown = True
        Me.dtpStartTimePicker.Size = New System.Drawing.Size(107, 20)
        Me.dtpStartTimePicker.TabIndex = 103
        'grpPurgerMode
        Me.grpPurgerMode.Controls.Add(Me.rbTimeBasedMode)
        Me.grpPurgerMode.Controls.Add(Me.rbManualMode)
        Me.grpPurgerMode.Controls.Add(Me.rbAutoMode)
        Me.grpPurgerMode.Location = New System.Drawing.Point(702, 14)
        Me.grpPurgerMode.Name = "grpPurgerMode"
        Me.grpPurgerMode.Size = New System.Drawing.Size(162, 91)
        Me.grpPurgerMode.TabIndex = 4
        Me.grpPurgerMode.TabStop = False
        Me.grpPurgerMode.Text = "Purge Mode:"
        'rbTimeBasedMode
        Me.rbTimeBasedMode.AutoSize = True
        Me.rbTimeBasedMode.Location = New System.Drawing.Point(23, 64)
        Me.rbTimeBasedMode.Name = "rbTimeBasedMode"
        Me.rbTimeBasedMode.Size = New System.Drawing.Size(81, 17)
        Me.rbTimeBasedMode.TabIndex = 2
        Me.rbTimeBasedMode.TabStop = True
        Me.rbTimeBasedMode.Text = "Time Based"
        Me.rbTimeBasedMode.UseVisualStyleBackColor = True
        'rbManualMode
        Me.rbManualMode.AutoSize = True
        Me.rbManualMode.Location = New System.Drawing.Point(23, 42)
        Me.rbManualMode.Name = "rbManualMode"
        Me.rbManualMode.Size = New System.Drawing.Size(60, 17)
        Me.rbManualMode.TabIndex = 1
        Me.rbManualMode.TabStop = True
        Me.rbManualMode.Text = "Manual"
        Me.rbManualMode.UseVisualStyleBackColor = True
        'rbAutoMode
        Me.rbAutoMode.AutoSize = True
        Me.rbAutoMode.Location = New System.Drawing.Point(23, 19)
        Me.rbAutoMode.Name = "rbAutoMode"
        Me.rbAutoMode.Size = New System.Drawing.Size(47, 17)
        Me.rbAutoMode.TabIndex = 0
        Me.rbAutoMode.TabStop = True
        Me.rbAutoMode.Text = "Auto"
        Me.rbAutoMode.UseVisualStyleBackColor = True
        'CurrentTimeReadTimer
        Me.CurrentTimeReadTimer.Interval = 5000
        'pbProcessing
        Me.pbProcessing.Location = New System.Drawing.Point(363, 442)
        Me.pbProcessing.Name = "pbProcessing"
        Me.pbProcessing.Size = New System.Drawing.Size(251, 23)
        Me.pbProcessing.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbProcessing.TabIndex = 103
        Me.pbProcessing.Visible = False
        'lblProcessing
        Me.lblProcessing.Location = New System.Drawing.Point(360, 422)
        Me.lblProcessing.Name = "lblProcessing"
        Me.lblProcessing.Size = New System.Drawing.Size(254, 17)
        Me.lblProcessing.TabIndex = 104
        Me.lblProcessing.Text = "Processing"
        Me.lblProcessing.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblProcessing.Visible = False
        'PurgerSettings
        Me.AccessibleName = ""
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(985, 512)
        Me.Controls.Add(Me.lblProcessing)
        Me.Controls.Add(Me.pbProcessing)
        Me.Controls.Add(Me.grpPurgerMode)
        Me.Controls.Add(Me.grpTimeBasedTimes)
        Me.Controls.Add(Me.grpLanguage)
        Me.Controls.Add(Me.grpDateTime)
        Me.Controls.Add(Me.grpPurgePointSetup)
        Me.Controls.Add(Me.btnReload)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.nudTempOffset)
        Me.Controls.Add(Me.nudPressureMax)
        Me.Controls.Add(Me.nudPressureMin)
        Me.Controls.Add(Me.nudContrastPct)
        Me.Controls.Add(Me.nudBacklightPct)
        Me.Controls.Add(Me.lblTemperatureOffset)
        Me.Controls.Add(Me.lblPressureSensorMax)
        Me.Controls.Add(Me.lblPressureSensorMin)
        Me.Controls.Add(Me.lblContrastPct)
        Me.Controls.Add(Me.lblBacklightPct)
        Me.Controls.Add(Me.grpUnits)
        Me.Controls.Add(Me.grpParity)
        Me.Controls.Add(Me.grpBaud)
        Me.Controls.Add(Me.grpDateFormat)
        Me.Controls.Add(Me.grpTimeFormat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "PurgerSettings"
        Me.Text = "PurgerSettings"
        Me.grpTimeFormat.ResumeLayout(False)
        Me.grpTimeFormat.PerformLayout()
        Me.grpDateFormat.ResumeLayout(False)
        Me.grpDateFormat.PerformLayout()
        Me.grpBaud.ResumeLayout(False)
        Me.grpBaud.PerformLayout()
        Me.grpParity.ResumeLayout(False)
        Me.grpParity.PerformLayout()
        Me.grpUnits.ResumeLayout(False)
        Me.grpUnits.PerformLayout()
        CType(Me.nudPurgePoints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBacklightPct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudContrastPct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPressureMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPressureMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTempOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPurgePointSetup.ResumeLayout(False)
        Me.grpDateTime.ResumeLayout(False)
        Me.grpDateTime.PerformLayout()
        Me.grpLanguage.ResumeLayout(False)
        Me.grpLanguage.PerformLayout()
        Me.grpTimeBasedTimes.ResumeLayout(False)
        Me.grpPurgerMode.ResumeLayout(False)
        Me.grpPurgerMode.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
