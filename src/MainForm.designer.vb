Imports myTextBox
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.picbLogo = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.UserSettingParam = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.lblMode = New System.Windows.Forms.Label
        Me.cbMode = New System.Windows.Forms.ComboBox
        Me.lblIntvTime = New System.Windows.Forms.Label
        Me.cbIntvTime = New System.Windows.Forms.ComboBox
        Me.lblDispItem1 = New System.Windows.Forms.Label
        Me.DispItem1ComboBox = New System.Windows.Forms.ComboBox
        Me.lblDispItem2 = New System.Windows.Forms.Label
        Me.DispItem2ComboBox = New System.Windows.Forms.ComboBox
        Me.lblTempUnit = New System.Windows.Forms.Label
        Me.TempUnitComboBox = New System.Windows.Forms.ComboBox
        Me.lblRecordingMode = New System.Windows.Forms.Label
        Me.cbRecordingMode = New System.Windows.Forms.ComboBox
        Me.lblBuzzer = New System.Windows.Forms.Label
        Me.BuzzerComboBox = New System.Windows.Forms.ComboBox
        Me.lblDecimalPoint = New System.Windows.Forms.Label
        Me.cbDecimalPoint = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.lblBaudrate = New System.Windows.Forms.Label
        Me.cbBaudrate = New System.Windows.Forms.ComboBox
        Me.lblLenParity = New System.Windows.Forms.Label
        Me.cbLenParity = New System.Windows.Forms.ComboBox
        Me.lblTerminate = New System.Windows.Forms.Label
        Me.TerminateComboBox = New System.Windows.Forms.ComboBox
        Me.PowerOffLavel = New System.Windows.Forms.Label
        Me.PowerOffComboBox = New System.Windows.Forms.ComboBox
        Me.lblDateOrder = New System.Windows.Forms.Label
        Me.cbDateOrder = New System.Windows.Forms.ComboBox
        Me.lblIdNumber = New System.Windows.Forms.Label
        Me.inputIdTextBox = New myTextBox.myTextBox
        Me.lbLcdLuminance = New System.Windows.Forms.Label
        Me.cbLcdLuminance = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.lblDateTime = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbtnTimeAuto = New System.Windows.Forms.RadioButton
        Me.rbtnTimeManual = New System.Windows.Forms.RadioButton
        Me.dtpickManual = New System.Windows.Forms.DateTimePicker
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.lbLimit1Hi = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.rbtunLimit1_hi_on = New System.Windows.Forms.RadioButton
        Me.rbtunLimit1_hi_off = New System.Windows.Forms.RadioButton
        Me.LimitTextBox1Hi = New myTextBox.myTextBox
        Me.lbLimit1Lo = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.rbtunLimit1_lo_on = New System.Windows.Forms.RadioButton
        Me.rbtunLimit1_lo_off = New System.Windows.Forms.RadioButton
        Me.LimitTextBox1Lo = New myTextBox.myTextBox
        Me.lbLimit2Hi = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rbtunLimit2_hi_on = New System.Windows.Forms.RadioButton
        Me.rbtunLimit2_hi_off = New System.Windows.Forms.RadioButton
        Me.LimitTextBox2Hi = New myTextBox.myTextBox
        Me.lbLimit2Lo = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.rbtunLimit2_lo_on = New System.Windows.Forms.RadioButton
        Me.rbtunLimit2_lo_off = New System.Windows.Forms.RadioButton
        Me.LimitTextBox2Lo = New myTextBox.myTextBox
        Me.FactorySettingParam = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.inputSerialNumberTextBox = New myTextBox.myTextBox
        Me.lblMakerName = New System.Windows.Forms.Label
        Me.inputMakerNameTextBox = New myTextBox.myTextBox
        Me.lblModelName = New System.Windows.Forms.Label
        Me.inputModelNameTextBox = New myTextBox.myTextBox
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.lblVibHpf = New System.Windows.Forms.Label
        Me.VipHpfComboBox = New System.Windows.Forms.ComboBox
        Me.lblDisplayTime = New System.Windows.Forms.Label
        Me.DisplayTimeComboBox = New System.Windows.Forms.ComboBox
        Me.lblOtherCompany = New System.Windows.Forms.Label
        Me.OtherCompanyComboBox = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.lbadjustbal1a = New System.Windows.Forms.Label
        Me.adjustValTextBox1a = New myTextBox.myTextBox
        Me.lbadjustbal1b = New System.Windows.Forms.Label
        Me.adjustValTextBox1b = New myTextBox.myTextBox
        Me.lbadjustbal2a = New System.Windows.Forms.Label
        Me.adjustValTextBox2a = New myTextBox.myTextBox
        Me.lbadjustbal2b = New System.Windows.Forms.Label
        Me.adjustValTextBox2b = New myTextBox.myTextBox
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.lbadjustbal3a = New System.Windows.Forms.Label
        Me.adjustValTextBox3a = New myTextBox.myTextBox
        Me.lbadjustbal3b = New System.Windows.Forms.Label
        Me.adjustValTextBox3b = New myTextBox.myTextBox
        Me.lbadjustbal4a = New System.Windows.Forms.Label
        Me.adjustValTextBox4a = New myTextBox.myTextBox
        Me.lbadjustbal4b = New System.Windows.Forms.Label
        Me.adjustValTextBox4b = New myTextBox.myTextBox
        Me.btnSetting = New System.Windows.Forms.Button
        Me.btnFactDef = New System.Windows.Forms.Button
        Me.btnFmt = New System.Windows.Forms.Button
        Me.TableLayoutPanel5.SuspendLayout()
        Me.UserSettingParam.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.FactorySettingParam.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 606.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.picbLogo, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.lblTitle, 1, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(12, 8)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(736, 46)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'picbLogo
        '
        Me.picbLogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picbLogo.Name = "picbLogo"
        Me.picbLogo.TabIndex = 0
        Me.picbLogo.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UserSettingParam
        '
        Me.UserSettingParam.Controls.Add(Me.TableLayoutPanel3)
        Me.UserSettingParam.Controls.Add(Me.TableLayoutPanel7)
        Me.UserSettingParam.Controls.Add(Me.TableLayoutPanel2)
        Me.UserSettingParam.Controls.Add(Me.TableLayoutPanel1)
        Me.UserSettingParam.Location = New System.Drawing.Point(12, 60)
        Me.UserSettingParam.Name = "UserSettingParam"
        Me.UserSettingParam.Size = New System.Drawing.Size(736, 352)
        Me.UserSettingParam.TabIndex = 1
        Me.UserSettingParam.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 210.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblMode, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cbMode, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblIntvTime, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cbIntvTime, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDispItem1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.DispItem1ComboBox, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDispItem2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.DispItem2ComboBox, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTempUnit, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TempUnitComboBox, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblRecordingMode, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cbRecordingMode, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblBuzzer, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.BuzzerComboBox, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDecimalPoint, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.cbDecimalPoint, 1, 7)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 20)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(350, 224)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'lblMode
        '
        Me.lblMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMode.Name = "lblMode"
        Me.lblMode.TabIndex = 0
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbMode
        '
        Me.cbMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMode.Name = "cbMode"
        Me.cbMode.TabIndex = 1
        '
        'lblIntvTime
        '
        Me.lblIntvTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblIntvTime.Name = "lblIntvTime"
        Me.lblIntvTime.TabIndex = 2
        Me.lblIntvTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbIntvTime
        '
        Me.cbIntvTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbIntvTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIntvTime.Name = "cbIntvTime"
        Me.cbIntvTime.TabIndex = 3
        '
        'lblDispItem1
        '
        Me.lblDispItem1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDispItem1.Name = "lblDispItem1"
        Me.lblDispItem1.TabIndex = 4
        Me.lblDispItem1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DispItem1ComboBox
        '
        Me.DispItem1ComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DispItem1ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DispItem1ComboBox.Name = "DispItem1ComboBox"
        Me.DispItem1ComboBox.TabIndex = 5
        '
        'lblDispItem2
        '
        Me.lblDispItem2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDispItem2.Name = "lblDispItem2"
        Me.lblDispItem2.TabIndex = 6
        Me.lblDispItem2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DispItem2ComboBox
        '
        Me.DispItem2ComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DispItem2ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DispItem2ComboBox.Name = "DispItem2ComboBox"
        Me.DispItem2ComboBox.TabIndex = 7
        '
        'lblTempUnit
        '
        Me.lblTempUnit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTempUnit.Name = "lblTempUnit"
        Me.lblTempUnit.TabIndex = 8
        Me.lblTempUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TempUnitComboBox
        '
        Me.TempUnitComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TempUnitComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TempUnitComboBox.Name = "TempUnitComboBox"
        Me.TempUnitComboBox.TabIndex = 9
        '
        'lblRecordingMode
        '
        Me.lblRecordingMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRecordingMode.Name = "lblRecordingMode"
        Me.lblRecordingMode.TabIndex = 10
        Me.lblRecordingMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbRecordingMode
        '
        Me.cbRecordingMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRecordingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRecordingMode.Name = "cbRecordingMode"
        Me.cbRecordingMode.TabIndex = 11
        '
        'lblBuzzer
        '
        Me.lblBuzzer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBuzzer.Name = "lblBuzzer"
        Me.lblBuzzer.TabIndex = 12
        Me.lblBuzzer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BuzzerComboBox
        '
        Me.BuzzerComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BuzzerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BuzzerComboBox.Name = "BuzzerComboBox"
        Me.BuzzerComboBox.TabIndex = 13
        '
        'lblDecimalPoint
        '
        Me.lblDecimalPoint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDecimalPoint.Name = "lblDecimalPoint"
        Me.lblDecimalPoint.TabIndex = 14
        Me.lblDecimalPoint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbDecimalPoint
        '
        Me.cbDecimalPoint.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbDecimalPoint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDecimalPoint.Name = "cbDecimalPoint"
        Me.cbDecimalPoint.TabIndex = 15
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 208.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblBaudrate, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cbBaudrate, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblLenParity, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cbLenParity, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblTerminate, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TerminateComboBox, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.PowerOffLavel, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.PowerOffComboBox, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblDateOrder, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.cbDateOrder, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblIdNumber, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.inputIdTextBox, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.lbLcdLuminance, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.cbLcdLuminance, 1, 6)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(370, 20)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 7
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(358, 196)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'lblBaudrate
        '
        Me.lblBaudrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBaudrate.Name = "lblBaudrate"
        Me.lblBaudrate.TabIndex = 0
        Me.lblBaudrate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbBaudrate
        '
        Me.cbBaudrate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBaudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBaudrate.Name = "cbBaudrate"
        Me.cbBaudrate.TabIndex = 1
        '
        'lblLenParity
        '
        Me.lblLenParity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLenParity.Name = "lblLenParity"
        Me.lblLenParity.TabIndex = 2
        Me.lblLenParity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbLenParity
        '
        Me.cbLenParity.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbLenParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLenParity.Name = "cbLenParity"
        Me.cbLenParity.TabIndex = 3
        '
        'lblTerminate
        '
        Me.lblTerminate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTerminate.Name = "lblTerminate"
        Me.lblTerminate.TabIndex = 4
        Me.lblTerminate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TerminateComboBox
        '
        Me.TerminateComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TerminateComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TerminateComboBox.Name = "TerminateComboBox"
        Me.TerminateComboBox.TabIndex = 5
        '
        'PowerOffLavel
        '
        Me.PowerOffLavel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PowerOffLavel.Name = "PowerOffLavel"
        Me.PowerOffLavel.TabIndex = 6
        Me.PowerOffLavel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PowerOffComboBox
        '
        Me.PowerOffComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PowerOffComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PowerOffComboBox.Name = "PowerOffComboBox"
        Me.PowerOffComboBox.TabIndex = 7
        '
        'lblDateOrder
        '
        Me.lblDateOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDateOrder.Name = "lblDateOrder"
        Me.lblDateOrder.TabIndex = 8
        Me.lblDateOrder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbDateOrder
        '
        Me.cbDateOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbDateOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDateOrder.Name = "cbDateOrder"
        Me.cbDateOrder.TabIndex = 9
        '
        'lblIdNumber
        '
        Me.lblIdNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblIdNumber.Name = "lblIdNumber"
        Me.lblIdNumber.TabIndex = 10
        Me.lblIdNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'inputIdTextBox
        '
        Me.inputIdTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.inputIdTextBox.Name = "inputIdTextBox"
        Me.inputIdTextBox.TabIndex = 11
        '
        'lbLcdLuminance
        '
        Me.lbLcdLuminance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbLcdLuminance.Name = "lbLcdLuminance"
        Me.lbLcdLuminance.TabIndex = 12
        Me.lbLcdLuminance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbLcdLuminance
        '
        Me.cbLcdLuminance.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbLcdLuminance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLcdLuminance.Name = "cbLcdLuminance"
        Me.cbLcdLuminance.TabIndex = 13
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 3
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 380.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.lblDateTime, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.dtpickManual, 2, 0)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(8, 248)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(720, 32)
        Me.TableLayoutPanel7.TabIndex = 2
        '
        'lblDateTime
        '
        Me.lblDateTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.TabIndex = 0
        Me.lblDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbtnTimeManual)
        Me.Panel1.Controls.Add(Me.rbtnTimeAuto)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 1
        '
        'rbtnTimeAuto
        '
        Me.rbtnTimeAuto.Location = New System.Drawing.Point(3, 3)
        Me.rbtnTimeAuto.Name = "rbtnTimeAuto"
        Me.rbtnTimeAuto.Size = New System.Drawing.Size(95, 22)
        Me.rbtnTimeAuto.TabIndex = 0
                Me.rbtnTimeAuto.UseVisualStyleBackColor = True
        '
        'rbtnTimeManual
        '
        Me.rbtnTimeManual.Location = New System.Drawing.Point(100, 3)
        Me.rbtnTimeManual.Name = "rbtnTimeManual"
        Me.rbtnTimeManual.Size = New System.Drawing.Size(95, 22)
        Me.rbtnTimeManual.TabIndex = 1
                Me.rbtnTimeManual.UseVisualStyleBackColor = True
        '
        'dtpickManual
        '
        Me.dtpickManual.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.dtpickManual.CustomFormat = "yyyy/MM/dd HH:mm:ss"
        Me.dtpickManual.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpickManual.Name = "dtpickManual"
        Me.dtpickManual.Size = New System.Drawing.Size(180, 20)
        Me.dtpickManual.TabIndex = 2
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 6
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 102.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.lbLimit1Hi, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel5, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.LimitTextBox1Hi, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lbLimit1Lo, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel4, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.LimitTextBox1Lo, 5, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lbLimit2Hi, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.LimitTextBox2Hi, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lbLimit2Lo, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel3, 4, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.LimitTextBox2Lo, 5, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(8, 284)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(720, 60)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'lbLimit1Hi
        '
        Me.lbLimit1Hi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbLimit1Hi.Name = "lbLimit1Hi"
        Me.lbLimit1Hi.TabIndex = 0
        Me.lbLimit1Hi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.rbtunLimit1_hi_off)
        Me.Panel5.Controls.Add(Me.rbtunLimit1_hi_on)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.TabIndex = 1
        '
        'rbtunLimit1_hi_on
        '
        Me.rbtunLimit1_hi_on.Location = New System.Drawing.Point(3, 3)
        Me.rbtunLimit1_hi_on.Name = "rbtunLimit1_hi_on"
        Me.rbtunLimit1_hi_on.Size = New System.Drawing.Size(55, 22)
        Me.rbtunLimit1_hi_on.TabIndex = 0
        Me.rbtunLimit1_hi_on.Text = "ON"
        Me.rbtunLimit1_hi_on.UseVisualStyleBackColor = True
        '
        'rbtunLimit1_hi_off
        '
        Me.rbtunLimit1_hi_off.Location = New System.Drawing.Point(60, 3)
        Me.rbtunLimit1_hi_off.Name = "rbtunLimit1_hi_off"
        Me.rbtunLimit1_hi_off.Size = New System.Drawing.Size(55, 22)
        Me.rbtunLimit1_hi_off.TabIndex = 1
        Me.rbtunLimit1_hi_off.Text = "OFF"
        Me.rbtunLimit1_hi_off.UseVisualStyleBackColor = True
        '
        'LimitTextBox1Hi
        '
        Me.LimitTextBox1Hi.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LimitTextBox1Hi.Name = "LimitTextBox1Hi"
        Me.LimitTextBox1Hi.Size = New System.Drawing.Size(80, 20)
        Me.LimitTextBox1Hi.TabIndex = 2
        '
        'lbLimit1Lo
        '
        Me.lbLimit1Lo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbLimit1Lo.Name = "lbLimit1Lo"
        Me.lbLimit1Lo.TabIndex = 3
        Me.lbLimit1Lo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.rbtunLimit1_lo_off)
        Me.Panel4.Controls.Add(Me.rbtunLimit1_lo_on)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.TabIndex = 4
        '
        'rbtunLimit1_lo_on
        '
        Me.rbtunLimit1_lo_on.Location = New System.Drawing.Point(3, 3)
        Me.rbtunLimit1_lo_on.Name = "rbtunLimit1_lo_on"
        Me.rbtunLimit1_lo_on.Size = New System.Drawing.Size(55, 22)
        Me.rbtunLimit1_lo_on.TabIndex = 0
        Me.rbtunLimit1_lo_on.Text = "ON"
        Me.rbtunLimit1_lo_on.UseVisualStyleBackColor = True
        '
        'rbtunLimit1_lo_off
        '
        Me.rbtunLimit1_lo_off.Location = New System.Drawing.Point(60, 3)
        Me.rbtunLimit1_lo_off.Name = "rbtunLimit1_lo_off"
        Me.rbtunLimit1_lo_off.Size = New System.Drawing.Size(55, 22)
        Me.rbtunLimit1_lo_off.TabIndex = 1
        Me.rbtunLimit1_lo_off.Text = "OFF"
        Me.rbtunLimit1_lo_off.UseVisualStyleBackColor = True
        '
        'LimitTextBox1Lo
        '
        Me.LimitTextBox1Lo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LimitTextBox1Lo.Name = "LimitTextBox1Lo"
        Me.LimitTextBox1Lo.Size = New System.Drawing.Size(80, 20)
        Me.LimitTextBox1Lo.TabIndex = 5
        '
        'lbLimit2Hi
        '
        Me.lbLimit2Hi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbLimit2Hi.Name = "lbLimit2Hi"
        Me.lbLimit2Hi.TabIndex = 6
        Me.lbLimit2Hi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbtunLimit2_hi_off)
        Me.Panel2.Controls.Add(Me.rbtunLimit2_hi_on)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 7
        '
        'rbtunLimit2_hi_on
        '
        Me.rbtunLimit2_hi_on.Location = New System.Drawing.Point(3, 3)
        Me.rbtunLimit2_hi_on.Name = "rbtunLimit2_hi_on"
        Me.rbtunLimit2_hi_on.Size = New System.Drawing.Size(55, 22)
        Me.rbtunLimit2_hi_on.TabIndex = 0
        Me.rbtunLimit2_hi_on.Text = "ON"
        Me.rbtunLimit2_hi_on.UseVisualStyleBackColor = True
        '
        'rbtunLimit2_hi_off
        '
        Me.rbtunLimit2_hi_off.Location = New System.Drawing.Point(60, 3)
        Me.rbtunLimit2_hi_off.Name = "rbtunLimit2_hi_off"
        Me.rbtunLimit2_hi_off.Size = New System.Drawing.Size(55, 22)
        Me.rbtunLimit2_hi_off.TabIndex = 1
        Me.rbtunLimit2_hi_off.Text = "OFF"
        Me.rbtunLimit2_hi_off.UseVisualStyleBackColor = True
        '
        'LimitTextBox2Hi
        '
        Me.LimitTextBox2Hi.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LimitTextBox2Hi.Name = "LimitTextBox2Hi"
        Me.LimitTextBox2Hi.Size = New System.Drawing.Size(80, 20)
        Me.LimitTextBox2Hi.TabIndex = 8
        '
        'lbLimit2Lo
        '
        Me.lbLimit2Lo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbLimit2Lo.Name = "lbLimit2Lo"
        Me.lbLimit2Lo.TabIndex = 9
        Me.lbLimit2Lo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rbtunLimit2_lo_off)
        Me.Panel3.Controls.Add(Me.rbtunLimit2_lo_on)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.TabIndex = 10
        '
        'rbtunLimit2_lo_on
        '
        Me.rbtunLimit2_lo_on.Location = New System.Drawing.Point(3, 3)
        Me.rbtunLimit2_lo_on.Name = "rbtunLimit2_lo_on"
        Me.rbtunLimit2_lo_on.Size = New System.Drawing.Size(55, 22)
        Me.rbtunLimit2_lo_on.TabIndex = 0
        Me.rbtunLimit2_lo_on.Text = "ON"
        Me.rbtunLimit2_lo_on.UseVisualStyleBackColor = True
        '
        'rbtunLimit2_lo_off
        '
        Me.rbtunLimit2_lo_off.Location = New System.Drawing.Point(60, 3)
        Me.rbtunLimit2_lo_off.Name = "rbtunLimit2_lo_off"
        Me.rbtunLimit2_lo_off.Size = New System.Drawing.Size(55, 22)
        Me.rbtunLimit2_lo_off.TabIndex = 1
        Me.rbtunLimit2_lo_off.Text = "OFF"
        Me.rbtunLimit2_lo_off.UseVisualStyleBackColor = True
        '
        'LimitTextBox2Lo
        '
        Me.LimitTextBox2Lo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LimitTextBox2Lo.Name = "LimitTextBox2Lo"
        Me.LimitTextBox2Lo.Size = New System.Drawing.Size(80, 20)
        Me.LimitTextBox2Lo.TabIndex = 11
        '
        'FactorySettingParam
        '
        Me.FactorySettingParam.Controls.Add(Me.TableLayoutPanel9)
        Me.FactorySettingParam.Controls.Add(Me.TableLayoutPanel8)
        Me.FactorySettingParam.Controls.Add(Me.TableLayoutPanel6)
        Me.FactorySettingParam.Controls.Add(Me.TableLayoutPanel4)
        Me.FactorySettingParam.Location = New System.Drawing.Point(12, 422)
        Me.FactorySettingParam.Name = "FactorySettingParam"
        Me.FactorySettingParam.Size = New System.Drawing.Size(736, 180)
        Me.FactorySettingParam.TabIndex = 2
        Me.FactorySettingParam.TabStop = False
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 210.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.lblSerialNumber, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.inputSerialNumberTextBox, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblMakerName, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.inputMakerNameTextBox, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblModelName, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.inputModelNameTextBox, 1, 2)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(8, 20)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(350, 84)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.TabIndex = 0
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'inputSerialNumberTextBox
        '
        Me.inputSerialNumberTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.inputSerialNumberTextBox.Name = "inputSerialNumberTextBox"
        Me.inputSerialNumberTextBox.TabIndex = 1
        '
        'lblMakerName
        '
        Me.lblMakerName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMakerName.Name = "lblMakerName"
        Me.lblMakerName.TabIndex = 2
        Me.lblMakerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'inputMakerNameTextBox
        '
        Me.inputMakerNameTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.inputMakerNameTextBox.Name = "inputMakerNameTextBox"
        Me.inputMakerNameTextBox.TabIndex = 3
        '
        'lblModelName
        '
        Me.lblModelName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblModelName.Name = "lblModelName"
        Me.lblModelName.TabIndex = 4
        Me.lblModelName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'inputModelNameTextBox
        '
        Me.inputModelNameTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.inputModelNameTextBox.Name = "inputModelNameTextBox"
        Me.inputModelNameTextBox.TabIndex = 5
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 208.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.lblVibHpf, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.VipHpfComboBox, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblDisplayTime, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.DisplayTimeComboBox, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.lblOtherCompany, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.OtherCompanyComboBox, 1, 2)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(370, 20)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 3
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(358, 84)
        Me.TableLayoutPanel6.TabIndex = 1
        '
        'lblVibHpf
        '
        Me.lblVibHpf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVibHpf.Name = "lblVibHpf"
        Me.lblVibHpf.TabIndex = 0
        Me.lblVibHpf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VipHpfComboBox
        '
        Me.VipHpfComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VipHpfComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VipHpfComboBox.Name = "VipHpfComboBox"
        Me.VipHpfComboBox.TabIndex = 1
        '
        'lblDisplayTime
        '
        Me.lblDisplayTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDisplayTime.Name = "lblDisplayTime"
        Me.lblDisplayTime.TabIndex = 2
        Me.lblDisplayTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DisplayTimeComboBox
        '
        Me.DisplayTimeComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DisplayTimeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DisplayTimeComboBox.Name = "DisplayTimeComboBox"
        Me.DisplayTimeComboBox.TabIndex = 3
        '
        'lblOtherCompany
        '
        Me.lblOtherCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOtherCompany.Name = "lblOtherCompany"
        Me.lblOtherCompany.TabIndex = 4
        Me.lblOtherCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OtherCompanyComboBox
        '
        Me.OtherCompanyComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OtherCompanyComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OtherCompanyComboBox.Name = "OtherCompanyComboBox"
        Me.OtherCompanyComboBox.TabIndex = 5
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 4
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.lbadjustbal1a, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.adjustValTextBox1a, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.lbadjustbal1b, 2, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.adjustValTextBox1b, 3, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.lbadjustbal2a, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.adjustValTextBox2a, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.lbadjustbal2b, 2, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.adjustValTextBox2b, 3, 1)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(8, 112)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 2
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(350, 56)
        Me.TableLayoutPanel8.TabIndex = 2
        '
        'lbadjustbal1a
        '
        Me.lbadjustbal1a.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbadjustbal1a.Name = "lbadjustbal1a"
        Me.lbadjustbal1a.TabIndex = 0
        Me.lbadjustbal1a.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'adjustValTextBox1a
        '
        Me.adjustValTextBox1a.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.adjustValTextBox1a.Name = "adjustValTextBox1a"
        Me.adjustValTextBox1a.Size = New System.Drawing.Size(70, 20)
        Me.adjustValTextBox1a.TabIndex = 1
        '
        'lbadjustbal1b
        '
        Me.lbadjustbal1b.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbadjustbal1b.Name = "lbadjustbal1b"
        Me.lbadjustbal1b.TabIndex = 2
        Me.lbadjustbal1b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'adjustValTextBox1b
        '
        Me.adjustValTextBox1b.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.adjustValTextBox1b.Name = "adjustValTextBox1b"
        Me.adjustValTextBox1b.Size = New System.Drawing.Size(70, 20)
        Me.adjustValTextBox1b.TabIndex = 3
        '
        'lbadjustbal2a
        '
        Me.lbadjustbal2a.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbadjustbal2a.Name = "lbadjustbal2a"
        Me.lbadjustbal2a.TabIndex = 4
        Me.lbadjustbal2a.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'adjustValTextBox2a
        '
        Me.adjustValTextBox2a.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.adjustValTextBox2a.Name = "adjustValTextBox2a"
        Me.adjustValTextBox2a.Size = New System.Drawing.Size(70, 20)
        Me.adjustValTextBox2a.TabIndex = 5
        '
        'lbadjustbal2b
        '
        Me.lbadjustbal2b.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbadjustbal2b.Name = "lbadjustbal2b"
        Me.lbadjustbal2b.TabIndex = 6
        Me.lbadjustbal2b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'adjustValTextBox2b
        '
        Me.adjustValTextBox2b.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.adjustValTextBox2b.Name = "adjustValTextBox2b"
        Me.adjustValTextBox2b.Size = New System.Drawing.Size(70, 20)
        Me.adjustValTextBox2b.TabIndex = 7
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 4
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.lbadjustbal3a, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.adjustValTextBox3a, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.lbadjustbal3b, 2, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.adjustValTextBox3b, 3, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.lbadjustbal4a, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.adjustValTextBox4a, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.lbadjustbal4b, 2, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.adjustValTextBox4b, 3, 1)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(370, 112)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 2
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(350, 56)
        Me.TableLayoutPanel9.TabIndex = 3
        '
        'lbadjustbal3a
        '
        Me.lbadjustbal3a.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbadjustbal3a.Name = "lbadjustbal3a"
        Me.lbadjustbal3a.TabIndex = 0
        Me.lbadjustbal3a.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'adjustValTextBox3a
        '
        Me.adjustValTextBox3a.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.adjustValTextBox3a.Name = "adjustValTextBox3a"
        Me.adjustValTextBox3a.Size = New System.Drawing.Size(70, 20)
        Me.adjustValTextBox3a.TabIndex = 1
        '
        'lbadjustbal3b
        '
        Me.lbadjustbal3b.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbadjustbal3b.Name = "lbadjustbal3b"
        Me.lbadjustbal3b.TabIndex = 2
        Me.lbadjustbal3b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'adjustValTextBox3b
        '
        Me.adjustValTextBox3b.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.adjustValTextBox3b.Name = "adjustValTextBox3b"
        Me.adjustValTextBox3b.Size = New System.Drawing.Size(70, 20)
        Me.adjustValTextBox3b.TabIndex = 3
        '
        'lbadjustbal4a
        '
        Me.lbadjustbal4a.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbadjustbal4a.Name = "lbadjustbal4a"
        Me.lbadjustbal4a.TabIndex = 4
        Me.lbadjustbal4a.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'adjustValTextBox4a
        '
        Me.adjustValTextBox4a.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.adjustValTextBox4a.Name = "adjustValTextBox4a"
        Me.adjustValTextBox4a.Size = New System.Drawing.Size(70, 20)
        Me.adjustValTextBox4a.TabIndex = 5
        '
        'lbadjustbal4b
        '
        Me.lbadjustbal4b.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbadjustbal4b.Name = "lbadjustbal4b"
        Me.lbadjustbal4b.TabIndex = 6
        Me.lbadjustbal4b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'adjustValTextBox4b
        '
        Me.adjustValTextBox4b.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.adjustValTextBox4b.Name = "adjustValTextBox4b"
        Me.adjustValTextBox4b.Size = New System.Drawing.Size(70, 20)
        Me.adjustValTextBox4b.TabIndex = 7
        '
        'btnSetting
        '
        Me.btnSetting.Location = New System.Drawing.Point(390, 612)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(110, 30)
        Me.btnSetting.TabIndex = 3
        Me.btnSetting.UseVisualStyleBackColor = True
        '
        'btnFactDef
        '
        Me.btnFactDef.Location = New System.Drawing.Point(508, 612)
        Me.btnFactDef.Name = "btnFactDef"
        Me.btnFactDef.Size = New System.Drawing.Size(110, 30)
        Me.btnFactDef.TabIndex = 4
        Me.btnFactDef.UseVisualStyleBackColor = True
        '
        'btnFmt
        '
        Me.btnFmt.Location = New System.Drawing.Point(626, 612)
        Me.btnFmt.Name = "btnFmt"
        Me.btnFmt.Size = New System.Drawing.Size(110, 30)
        Me.btnFmt.TabIndex = 5
        Me.btnFmt.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.ClientSize = New System.Drawing.Size(760, 654)
        Me.Controls.Add(Me.btnFmt)
        Me.Controls.Add(Me.btnFactDef)
        Me.Controls.Add(Me.btnSetting)
        Me.Controls.Add(Me.FactorySettingParam)
        Me.Controls.Add(Me.UserSettingParam)
        Me.Controls.Add(Me.TableLayoutPanel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.FactorySettingParam.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.UserSettingParam.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents picbLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnFmt As System.Windows.Forms.Button
    Friend WithEvents btnFactDef As System.Windows.Forms.Button
    Friend WithEvents btnSetting As System.Windows.Forms.Button
    Friend WithEvents lblRecordingMode As System.Windows.Forms.Label
    Friend WithEvents cbRecordingMode As System.Windows.Forms.ComboBox
    Friend WithEvents cbMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents lblDecimalPoint As System.Windows.Forms.Label
    Friend WithEvents lblIntvTime As System.Windows.Forms.Label
    Friend WithEvents cbDecimalPoint As System.Windows.Forms.ComboBox
    Friend WithEvents cbIntvTime As System.Windows.Forms.ComboBox
    Friend WithEvents lblDateOrder As System.Windows.Forms.Label
    Friend WithEvents cbDateOrder As System.Windows.Forms.ComboBox
    Friend WithEvents lblBaudrate As System.Windows.Forms.Label
    Friend WithEvents cbLenParity As System.Windows.Forms.ComboBox
    Friend WithEvents lblLenParity As System.Windows.Forms.Label
    Friend WithEvents cbBaudrate As System.Windows.Forms.ComboBox
    Friend WithEvents dtpickManual As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbtnTimeManual As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnTimeAuto As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblDispItem1 As System.Windows.Forms.Label
    Friend WithEvents lblDispItem2 As System.Windows.Forms.Label
    Friend WithEvents lblTempUnit As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTerminate As System.Windows.Forms.Label
    Friend WithEvents lblDateTime As System.Windows.Forms.Label
    Friend WithEvents UserSettingParam As System.Windows.Forms.GroupBox
    Friend WithEvents lblIdNumber As System.Windows.Forms.Label
    Friend WithEvents DispItem1ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TempUnitComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DispItem2ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TerminateComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents lblBuzzer As System.Windows.Forms.Label
    Friend WithEvents BuzzerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FactorySettingParam As System.Windows.Forms.GroupBox
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lblModelName As System.Windows.Forms.Label
    Friend WithEvents lblMakerName As System.Windows.Forms.Label
    Friend WithEvents lblVibHpf As System.Windows.Forms.Label
    Friend WithEvents lblOtherCompany As System.Windows.Forms.Label
    Friend WithEvents lblDisplayTime As System.Windows.Forms.Label
    Friend WithEvents VipHpfComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DisplayTimeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents inputIdTextBox As myTextBox.myTextBox
    Friend WithEvents PowerOffLavel As System.Windows.Forms.Label
    Friend WithEvents PowerOffComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents inputMakerNameTextBox As myTextBox.myTextBox
    Friend WithEvents lbLcdLuminance As System.Windows.Forms.Label
    Friend WithEvents cbLcdLuminance As System.Windows.Forms.ComboBox
    Friend WithEvents inputModelNameTextBox As myTextBox.myTextBox
    Friend WithEvents inputSerialNumberTextBox As myTextBox.myTextBox
    Friend WithEvents OtherCompanyComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents lbLimit2Hi As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbtunLimit2_hi_off As System.Windows.Forms.RadioButton
    Friend WithEvents rbtunLimit2_hi_on As System.Windows.Forms.RadioButton
    Friend WithEvents lbLimit2Lo As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents rbtunLimit2_lo_off As System.Windows.Forms.RadioButton
    Friend WithEvents rbtunLimit2_lo_on As System.Windows.Forms.RadioButton
    Friend WithEvents lbLimit1Hi As System.Windows.Forms.Label
    Friend WithEvents lbLimit1Lo As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents rbtunLimit1_hi_off As System.Windows.Forms.RadioButton
    Friend WithEvents rbtunLimit1_hi_on As System.Windows.Forms.RadioButton
    Friend WithEvents rbtunLimit1_lo_off As System.Windows.Forms.RadioButton
    Friend WithEvents rbtunLimit1_lo_on As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbadjustbal3a As System.Windows.Forms.Label
    Friend WithEvents lbadjustbal3b As System.Windows.Forms.Label
    Friend WithEvents lbadjustbal4a As System.Windows.Forms.Label
    Friend WithEvents lbadjustbal4b As System.Windows.Forms.Label
    Friend WithEvents lbadjustbal1a As System.Windows.Forms.Label
    Friend WithEvents lbadjustbal1b As System.Windows.Forms.Label
    Friend WithEvents lbadjustbal2a As System.Windows.Forms.Label
    Friend WithEvents lbadjustbal2b As System.Windows.Forms.Label
    Friend WithEvents LimitTextBox1Hi As myTextBox.myTextBox
    Friend WithEvents LimitTextBox1Lo As myTextBox.myTextBox
    Friend WithEvents LimitTextBox2Hi As myTextBox.myTextBox
End Class
