Partial Class MainActivity
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainActivity))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.LogOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip_SetTimeDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip_AdjustDisplay = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModBus_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenu_OutRange = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenu_Password = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterControllerCalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip_calOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenu_AlarmEnable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripContScan = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FactoryResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConnectToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ComPortStatusLbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FirmwareLabelStat = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.LogTab = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.refreshLogsbtn = New System.Windows.Forms.Button()
        Me.clrLogsbtn = New System.Windows.Forms.Button()
        Me.logTextBox = New System.Windows.Forms.TextBox()
        Me.RelayTab = New System.Windows.Forms.TabPage()
        Me.WaterBlendingOptBox = New System.Windows.Forms.Panel()
        Me.PumpCycleStop = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Pump3LimitSecond = New System.Windows.Forms.TextBox()
        Me.Pump2LimitSecond = New System.Windows.Forms.TextBox()
        Me.Pump1LimitSecond = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Pump3LimitMinute = New System.Windows.Forms.TextBox()
        Me.Pump2LimitMinute = New System.Windows.Forms.TextBox()
        Me.Pump1LimitMinute = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Pump3LimitHour = New System.Windows.Forms.TextBox()
        Me.Pump2LimitHour = New System.Windows.Forms.TextBox()
        Me.Pump1LimitHour = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SaveLimitTimes = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChkSumError = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.SendAlarmEnables = New System.Windows.Forms.Button()
        Me.SealFailEnable = New System.Windows.Forms.CheckBox()
        Me.SpareEnable = New System.Windows.Forms.CheckBox()
        Me.pumpAlmLabel = New System.Windows.Forms.Label()
        Me.ContactFailEnable = New System.Windows.Forms.CheckBox()
        Me.OverTempEnable = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.p3HOA = New System.Windows.Forms.GroupBox()
        Me.p3Auto = New System.Windows.Forms.RadioButton()
        Me.p3Off = New System.Windows.Forms.RadioButton()
        Me.p3Hand = New System.Windows.Forms.RadioButton()
        Me.p2HOA = New System.Windows.Forms.GroupBox()
        Me.p2Auto = New System.Windows.Forms.RadioButton()
        Me.p2Hand = New System.Windows.Forms.RadioButton()
        Me.p2Off = New System.Windows.Forms.RadioButton()
        Me.p1HOA = New System.Windows.Forms.GroupBox()
        Me.p1Hand = New System.Windows.Forms.RadioButton()
        Me.p1Off = New System.Windows.Forms.RadioButton()
        Me.p1Auto = New System.Windows.Forms.RadioButton()
        Me.p2LED = New System.Windows.Forms.PictureBox()
        Me.p3LED = New System.Windows.Forms.PictureBox()
        Me.p1LED = New System.Windows.Forms.PictureBox()
        Me.p2ErrorLbl = New System.Windows.Forms.Label()
        Me.p3ErrorLbl = New System.Windows.Forms.Label()
        Me.p1ErrorLbl = New System.Windows.Forms.Label()
        Me.rstRunTime3 = New System.Windows.Forms.Button()
        Me.rstRunTime2 = New System.Windows.Forms.Button()
        Me.rstRunTime1 = New System.Windows.Forms.Button()
        Me.p3RunTimeLbl = New System.Windows.Forms.Label()
        Me.p2RunTimeLbl = New System.Windows.Forms.Label()
        Me.p1RunTimeLbl = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.almLED = New System.Windows.Forms.PictureBox()
        Me.InterfaceTab = New System.Windows.Forms.TabPage()
        Me.miscSendBtn = New System.Windows.Forms.Button()
        Me.lvlTextBox = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cfHOAOn = New System.Windows.Forms.RadioButton()
        Me.cfHOAOff = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.autoResetOn = New System.Windows.Forms.RadioButton()
        Me.autoResetOff = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.floatCorrectOn = New System.Windows.Forms.RadioButton()
        Me.floatCorrectOff = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Alarm2TextBox = New System.Windows.Forms.TextBox()
        Me.Alarm2 = New System.Windows.Forms.Label()
        Me.sendSetPointsBtn = New System.Windows.Forms.Button()
        Me.alarmTextBox = New System.Windows.Forms.TextBox()
        Me.lag2TextBox = New System.Windows.Forms.TextBox()
        Me.lag1TextBox = New System.Windows.Forms.TextBox()
        Me.leadTextBox = New System.Windows.Forms.TextBox()
        Me.stopTextBox = New System.Windows.Forms.TextBox()
        Me.lblAlarm = New System.Windows.Forms.Label()
        Me.lblLag2 = New System.Windows.Forms.Label()
        Me.lblLag1 = New System.Windows.Forms.Label()
        Me.lblLead = New System.Windows.Forms.Label()
        Me.lblStop = New System.Windows.Forms.Label()
        Me.sndInRngBtn = New System.Windows.Forms.Button()
        Me.lblAinZeroUnit = New System.Windows.Forms.Label()
        Me.lblAinRangeUnit = New System.Windows.Forms.Label()
        Me.aInZeroBox = New System.Windows.Forms.TextBox()
        Me.aInRangeBox = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.unitsSendBtn = New System.Windows.Forms.Button()
        Me.lblMeasureUnits = New System.Windows.Forms.Label()
        Me.unitsBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ActivatePumpsSelection = New System.Windows.Forms.ComboBox()
        Me.AlarmFloatSelection = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.pumpOffDelayTime = New System.Windows.Forms.TextBox()
        Me.pumpDelayTime = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pumpLeadCombo = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.pumpUpDownBox = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.numPumpsBox = New System.Windows.Forms.ComboBox()
        Me.btnSendMode = New System.Windows.Forms.Button()
        Me.lblInputMode = New System.Windows.Forms.Label()
        Me.ModeBox = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.boxContTime = New System.Windows.Forms.Label()
        Me.lblContDate = New System.Windows.Forms.Label()
        Me.lblContTime = New System.Windows.Forms.Label()
        Me.boxContDate = New System.Windows.Forms.Label()
        Me.mainTabControl = New System.Windows.Forms.TabControl()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.LogTab.SuspendLayout()
        Me.RelayTab.SuspendLayout()
        Me.WaterBlendingOptBox.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.p3HOA.SuspendLayout()
        Me.p2HOA.SuspendLayout()
        Me.p1HOA.SuspendLayout()
        CType(Me.p2LED, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p3LED, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p1LED, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.almLED, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InterfaceTab.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.mainTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.ConnectMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(753, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.ToolStripSeparator3, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ToolStripSeparator4, Me.LogOutToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.NewToolStripMenuItem.Text = "&New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(177, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &As"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(177, 6)
        '
        'LogOutToolStripMenuItem
        '
        Me.LogOutToolStripMenuItem.Name = "LogOutToolStripMenuItem"
        Me.LogOutToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.LogOutToolStripMenuItem.Text = "Log Out"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.CopyToolStripMenuItem, Me.ToolStripSeparator6, Me.ToolStrip_SetTimeDate, Me.ToolStrip_AdjustDisplay, Me.ModBus_ToolStripMenuItem, Me.ToolStripMenu_OutRange, Me.ToolStripMenu_Password, Me.EnterControllerCalibrationToolStripMenuItem, Me.ToolStrip_calOutput, Me.ToolStripMenu_AlarmEnable})
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(39, 20)
        Me.EditMenu.Text = "&Edit"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select &All"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(190, 6)
        '
        'ToolStrip_SetTimeDate
        '
        Me.ToolStrip_SetTimeDate.Name = "ToolStrip_SetTimeDate"
        Me.ToolStrip_SetTimeDate.Size = New System.Drawing.Size(193, 22)
        Me.ToolStrip_SetTimeDate.Text = "Set Time/Date"
        '
        'ToolStrip_AdjustDisplay
        '
        Me.ToolStrip_AdjustDisplay.Name = "ToolStrip_AdjustDisplay"
        Me.ToolStrip_AdjustDisplay.Size = New System.Drawing.Size(193, 22)
        Me.ToolStrip_AdjustDisplay.Text = "Adjust 430 Display"
        '
        'ModBus_ToolStripMenuItem
        '
        Me.ModBus_ToolStripMenuItem.Enabled = False
        Me.ModBus_ToolStripMenuItem.Name = "ModBus_ToolStripMenuItem"
        Me.ModBus_ToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ModBus_ToolStripMenuItem.Text = "ModBus Settings"
        '
        'ToolStripMenu_OutRange
        '
        Me.ToolStripMenu_OutRange.Name = "ToolStripMenu_OutRange"
        Me.ToolStripMenu_OutRange.Size = New System.Drawing.Size(193, 22)
        Me.ToolStripMenu_OutRange.Text = "4-20mA Output Range"
        '
        'ToolStripMenu_Password
        '
        Me.ToolStripMenu_Password.Name = "ToolStripMenu_Password"
        Me.ToolStripMenu_Password.Size = New System.Drawing.Size(193, 22)
        Me.ToolStripMenu_Password.Text = "Change Password"
        '
        'EnterControllerCalibrationToolStripMenuItem
        '
        Me.EnterControllerCalibrationToolStripMenuItem.Enabled = False
        Me.EnterControllerCalibrationToolStripMenuItem.Name = "EnterControllerCalibrationToolStripMenuItem"
        Me.EnterControllerCalibrationToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.EnterControllerCalibrationToolStripMenuItem.Text = "Calibrate Input"
        '
        'ToolStrip_calOutput
        '
        Me.ToolStrip_calOutput.Enabled = False
        Me.ToolStrip_calOutput.Name = "ToolStrip_calOutput"
        Me.ToolStrip_calOutput.Size = New System.Drawing.Size(193, 22)
        Me.ToolStrip_calOutput.Text = "Calibrate Output"
        '
        'ToolStripMenu_AlarmEnable
        '
        Me.ToolStripMenu_AlarmEnable.Enabled = False
        Me.ToolStripMenu_AlarmEnable.Name = "ToolStripMenu_AlarmEnable"
        Me.ToolStripMenu_AlarmEnable.Size = New System.Drawing.Size(193, 22)
        Me.ToolStripMenu_AlarmEnable.Text = "Pump Alarm Enables"
        '
        'ConnectMenu
        '
        Me.ConnectMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripContScan, Me.ConnectToolStripMenuItem, Me.FactoryResetToolStripMenuItem})
        Me.ConnectMenu.Name = "ConnectMenu"
        Me.ConnectMenu.Size = New System.Drawing.Size(117, 20)
        Me.ConnectMenu.Text = "Controller &Options"
        '
        'ToolStripContScan
        '
        Me.ToolStripContScan.Name = "ToolStripContScan"
        Me.ToolStripContScan.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripContScan.Text = "Scan for Controller"
        '
        'ConnectToolStripMenuItem
        '
        Me.ConnectToolStripMenuItem.Name = "ConnectToolStripMenuItem"
        Me.ConnectToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ConnectToolStripMenuItem.Text = "Connect"
        '
        'FactoryResetToolStripMenuItem
        '
        Me.FactoryResetToolStripMenuItem.Enabled = False
        Me.FactoryResetToolStripMenuItem.Name = "FactoryResetToolStripMenuItem"
        Me.FactoryResetToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.FactoryResetToolStripMenuItem.Text = "Factory Reset"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(162, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.AboutToolStripMenuItem.Text = "&About ..."
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.ConnectToolStripButton, Me.ToolStripSeparator9, Me.HelpToolStripButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(753, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "New"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "Open"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ConnectToolStripButton
        '
        Me.ConnectToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ConnectToolStripButton.Image = My.Resources.Resources.ic_usb_black_48dp
        Me.ConnectToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ConnectToolStripButton.Name = "ConnectToolStripButton"
        Me.ConnectToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ConnectToolStripButton.Text = "Connect"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "Help"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComPortStatusLbl, Me.FirmwareLabelStat})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 595)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(753, 25)
        Me.StatusStrip.SizingGrip = False
        Me.StatusStrip.Stretch = False
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ComPortStatusLbl
        '
        Me.ComPortStatusLbl.Name = "ComPortStatusLbl"
        Me.ComPortStatusLbl.Size = New System.Drawing.Size(39, 20)
        Me.ComPortStatusLbl.Text = "Status"
        '
        'FirmwareLabelStat
        '
        Me.FirmwareLabelStat.AutoSize = False
        Me.FirmwareLabelStat.Name = "FirmwareLabelStat"
        Me.FirmwareLabelStat.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.FirmwareLabelStat.Size = New System.Drawing.Size(500, 20)
        Me.FirmwareLabelStat.Text = "firmware"
        '
        'LogTab
        '
        Me.LogTab.Controls.Add(Me.Label1)
        Me.LogTab.Controls.Add(Me.refreshLogsbtn)
        Me.LogTab.Controls.Add(Me.clrLogsbtn)
        Me.LogTab.Controls.Add(Me.logTextBox)
        Me.LogTab.Location = New System.Drawing.Point(4, 22)
        Me.LogTab.Name = "LogTab"
        Me.LogTab.Size = New System.Drawing.Size(745, 514)
        Me.LogTab.TabIndex = 3
        Me.LogTab.Text = "Logs"
        Me.LogTab.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(290, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Controller Logs"
        '
        'refreshLogsbtn
        '
        Me.refreshLogsbtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.refreshLogsbtn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.refreshLogsbtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.refreshLogsbtn.Location = New System.Drawing.Point(8, 472)
        Me.refreshLogsbtn.Name = "refreshLogsbtn"
        Me.refreshLogsbtn.Size = New System.Drawing.Size(105, 25)
        Me.refreshLogsbtn.TabIndex = 2
        Me.refreshLogsbtn.Text = "Refresh Logs"
        Me.refreshLogsbtn.UseVisualStyleBackColor = True
        '
        'clrLogsbtn
        '
        Me.clrLogsbtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clrLogsbtn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.clrLogsbtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clrLogsbtn.Location = New System.Drawing.Point(642, 472)
        Me.clrLogsbtn.Name = "clrLogsbtn"
        Me.clrLogsbtn.Size = New System.Drawing.Size(95, 25)
        Me.clrLogsbtn.TabIndex = 1
        Me.clrLogsbtn.Text = "Clear Logs"
        Me.clrLogsbtn.UseVisualStyleBackColor = True
        '
        'logTextBox
        '
        Me.logTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.logTextBox.Location = New System.Drawing.Point(8, 31)
        Me.logTextBox.Multiline = True
        Me.logTextBox.Name = "logTextBox"
        Me.logTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.logTextBox.Size = New System.Drawing.Size(729, 435)
        Me.logTextBox.TabIndex = 0
        '
        'RelayTab
        '
        Me.RelayTab.Controls.Add(Me.WaterBlendingOptBox)
        Me.RelayTab.Controls.Add(Me.ChkSumError)
        Me.RelayTab.Controls.Add(Me.Panel3)
        Me.RelayTab.Controls.Add(Me.Label11)
        Me.RelayTab.Controls.Add(Me.Panel1)
        Me.RelayTab.Controls.Add(Me.almLED)
        Me.RelayTab.Location = New System.Drawing.Point(4, 22)
        Me.RelayTab.Name = "RelayTab"
        Me.RelayTab.Size = New System.Drawing.Size(745, 514)
        Me.RelayTab.TabIndex = 4
        Me.RelayTab.Text = "Relays"
        Me.RelayTab.UseVisualStyleBackColor = True
        '
        'WaterBlendingOptBox
        '
        Me.WaterBlendingOptBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.WaterBlendingOptBox.Controls.Add(Me.PumpCycleStop)
        Me.WaterBlendingOptBox.Controls.Add(Me.Label25)
        Me.WaterBlendingOptBox.Controls.Add(Me.Pump3LimitSecond)
        Me.WaterBlendingOptBox.Controls.Add(Me.Pump2LimitSecond)
        Me.WaterBlendingOptBox.Controls.Add(Me.Pump1LimitSecond)
        Me.WaterBlendingOptBox.Controls.Add(Me.Label22)
        Me.WaterBlendingOptBox.Controls.Add(Me.Label23)
        Me.WaterBlendingOptBox.Controls.Add(Me.Label24)
        Me.WaterBlendingOptBox.Controls.Add(Me.Pump3LimitMinute)
        Me.WaterBlendingOptBox.Controls.Add(Me.Pump2LimitMinute)
        Me.WaterBlendingOptBox.Controls.Add(Me.Pump1LimitMinute)
        Me.WaterBlendingOptBox.Controls.Add(Me.Label6)
        Me.WaterBlendingOptBox.Controls.Add(Me.Label7)
        Me.WaterBlendingOptBox.Controls.Add(Me.Label19)
        Me.WaterBlendingOptBox.Controls.Add(Me.Pump3LimitHour)
        Me.WaterBlendingOptBox.Controls.Add(Me.Pump2LimitHour)
        Me.WaterBlendingOptBox.Controls.Add(Me.Pump1LimitHour)
        Me.WaterBlendingOptBox.Controls.Add(Me.Label3)
        Me.WaterBlendingOptBox.Controls.Add(Me.SaveLimitTimes)
        Me.WaterBlendingOptBox.Controls.Add(Me.Label4)
        Me.WaterBlendingOptBox.Controls.Add(Me.Label2)
        Me.WaterBlendingOptBox.Controls.Add(Me.Label5)
        Me.WaterBlendingOptBox.Location = New System.Drawing.Point(90, 319)
        Me.WaterBlendingOptBox.Name = "WaterBlendingOptBox"
        Me.WaterBlendingOptBox.Size = New System.Drawing.Size(557, 167)
        Me.WaterBlendingOptBox.TabIndex = 41
        Me.WaterBlendingOptBox.Visible = False
        '
        'PumpCycleStop
        '
        Me.PumpCycleStop.FormattingEnabled = True
        Me.PumpCycleStop.Items.AddRange(New Object() {"Instant Off", "Complete Cycle"})
        Me.PumpCycleStop.Location = New System.Drawing.Point(363, 41)
        Me.PumpCycleStop.Name = "PumpCycleStop"
        Me.PumpCycleStop.Size = New System.Drawing.Size(155, 21)
        Me.PumpCycleStop.TabIndex = 61
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(292, 43)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(64, 17)
        Me.Label25.TabIndex = 60
        Me.Label25.Text = "On Stop:"
        '
        'Pump3LimitSecond
        '
        Me.Pump3LimitSecond.Location = New System.Drawing.Point(197, 135)
        Me.Pump3LimitSecond.Name = "Pump3LimitSecond"
        Me.Pump3LimitSecond.Size = New System.Drawing.Size(41, 20)
        Me.Pump3LimitSecond.TabIndex = 59
        '
        'Pump2LimitSecond
        '
        Me.Pump2LimitSecond.Location = New System.Drawing.Point(197, 85)
        Me.Pump2LimitSecond.Name = "Pump2LimitSecond"
        Me.Pump2LimitSecond.Size = New System.Drawing.Size(41, 20)
        Me.Pump2LimitSecond.TabIndex = 58
        '
        'Pump1LimitSecond
        '
        Me.Pump1LimitSecond.Location = New System.Drawing.Point(196, 43)
        Me.Pump1LimitSecond.Name = "Pump1LimitSecond"
        Me.Pump1LimitSecond.Size = New System.Drawing.Size(41, 20)
        Me.Pump1LimitSecond.TabIndex = 57
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(178, 43)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(12, 17)
        Me.Label22.TabIndex = 54
        Me.Label22.Text = ":"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(178, 88)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(12, 17)
        Me.Label23.TabIndex = 55
        Me.Label23.Text = ":"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(178, 135)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(12, 17)
        Me.Label24.TabIndex = 56
        Me.Label24.Text = ":"
        '
        'Pump3LimitMinute
        '
        Me.Pump3LimitMinute.Location = New System.Drawing.Point(132, 135)
        Me.Pump3LimitMinute.Name = "Pump3LimitMinute"
        Me.Pump3LimitMinute.Size = New System.Drawing.Size(41, 20)
        Me.Pump3LimitMinute.TabIndex = 53
        '
        'Pump2LimitMinute
        '
        Me.Pump2LimitMinute.Location = New System.Drawing.Point(132, 85)
        Me.Pump2LimitMinute.Name = "Pump2LimitMinute"
        Me.Pump2LimitMinute.Size = New System.Drawing.Size(41, 20)
        Me.Pump2LimitMinute.TabIndex = 52
        '
        'Pump1LimitMinute
        '
        Me.Pump1LimitMinute.Location = New System.Drawing.Point(131, 43)
        Me.Pump1LimitMinute.Name = "Pump1LimitMinute"
        Me.Pump1LimitMinute.Size = New System.Drawing.Size(41, 20)
        Me.Pump1LimitMinute.TabIndex = 51
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(113, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 17)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = ":"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(113, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 17)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = ":"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(113, 135)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(12, 17)
        Me.Label19.TabIndex = 50
        Me.Label19.Text = ":"
        '
        'Pump3LimitHour
        '
        Me.Pump3LimitHour.Location = New System.Drawing.Point(66, 135)
        Me.Pump3LimitHour.Name = "Pump3LimitHour"
        Me.Pump3LimitHour.Size = New System.Drawing.Size(41, 20)
        Me.Pump3LimitHour.TabIndex = 47
        '
        'Pump2LimitHour
        '
        Me.Pump2LimitHour.Location = New System.Drawing.Point(66, 85)
        Me.Pump2LimitHour.Name = "Pump2LimitHour"
        Me.Pump2LimitHour.Size = New System.Drawing.Size(41, 20)
        Me.Pump2LimitHour.TabIndex = 46
        '
        'Pump1LimitHour
        '
        Me.Pump1LimitHour.Location = New System.Drawing.Point(65, 43)
        Me.Pump1LimitHour.Name = "Pump1LimitHour"
        Me.Pump1LimitHour.Size = New System.Drawing.Size(41, 20)
        Me.Pump1LimitHour.TabIndex = 45
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 17)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Pump 1"
        '
        'SaveLimitTimes
        '
        Me.SaveLimitTimes.Location = New System.Drawing.Point(468, 126)
        Me.SaveLimitTimes.Name = "SaveLimitTimes"
        Me.SaveLimitTimes.Size = New System.Drawing.Size(82, 34)
        Me.SaveLimitTimes.TabIndex = 40
        Me.SaveLimitTimes.Text = "Save To Controller"
        Me.SaveLimitTimes.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 17)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Pump 2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Pump Cycle Limit Times"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 17)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Pump 3"
        '
        'ChkSumError
        '
        Me.ChkSumError.AutoSize = True
        Me.ChkSumError.Location = New System.Drawing.Point(8, 409)
        Me.ChkSumError.Name = "ChkSumError"
        Me.ChkSumError.Size = New System.Drawing.Size(0, 13)
        Me.ChkSumError.TabIndex = 41
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.SendAlarmEnables)
        Me.Panel3.Controls.Add(Me.SealFailEnable)
        Me.Panel3.Controls.Add(Me.SpareEnable)
        Me.Panel3.Controls.Add(Me.pumpAlmLabel)
        Me.Panel3.Controls.Add(Me.ContactFailEnable)
        Me.Panel3.Controls.Add(Me.OverTempEnable)
        Me.Panel3.Location = New System.Drawing.Point(186, 180)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(330, 100)
        Me.Panel3.TabIndex = 40
        '
        'SendAlarmEnables
        '
        Me.SendAlarmEnables.Location = New System.Drawing.Point(20, 52)
        Me.SendAlarmEnables.Name = "SendAlarmEnables"
        Me.SendAlarmEnables.Size = New System.Drawing.Size(82, 34)
        Me.SendAlarmEnables.TabIndex = 40
        Me.SendAlarmEnables.Text = "Save To Controller"
        Me.SendAlarmEnables.UseVisualStyleBackColor = True
        '
        'SealFailEnable
        '
        Me.SealFailEnable.AutoSize = True
        Me.SealFailEnable.Location = New System.Drawing.Point(121, 20)
        Me.SealFailEnable.Name = "SealFailEnable"
        Me.SealFailEnable.Size = New System.Drawing.Size(66, 17)
        Me.SealFailEnable.TabIndex = 36
        Me.SealFailEnable.Text = "Seal Fail"
        Me.SealFailEnable.UseVisualStyleBackColor = True
        '
        'SpareEnable
        '
        Me.SpareEnable.AutoSize = True
        Me.SpareEnable.Location = New System.Drawing.Point(229, 66)
        Me.SpareEnable.Name = "SpareEnable"
        Me.SpareEnable.Size = New System.Drawing.Size(54, 17)
        Me.SpareEnable.TabIndex = 39
        Me.SpareEnable.Text = "Spare"
        Me.SpareEnable.UseVisualStyleBackColor = True
        '
        'pumpAlmLabel
        '
        Me.pumpAlmLabel.AutoSize = True
        Me.pumpAlmLabel.Location = New System.Drawing.Point(3, 21)
        Me.pumpAlmLabel.Name = "pumpAlmLabel"
        Me.pumpAlmLabel.Size = New System.Drawing.Size(99, 13)
        Me.pumpAlmLabel.TabIndex = 25
        Me.pumpAlmLabel.Text = "Pump Alarm Enable"
        '
        'ContactFailEnable
        '
        Me.ContactFailEnable.AutoSize = True
        Me.ContactFailEnable.Location = New System.Drawing.Point(226, 20)
        Me.ContactFailEnable.Name = "ContactFailEnable"
        Me.ContactFailEnable.Size = New System.Drawing.Size(82, 17)
        Me.ContactFailEnable.TabIndex = 38
        Me.ContactFailEnable.Text = "Contact Fail"
        Me.ContactFailEnable.UseVisualStyleBackColor = True
        '
        'OverTempEnable
        '
        Me.OverTempEnable.AutoSize = True
        Me.OverTempEnable.Location = New System.Drawing.Point(119, 66)
        Me.OverTempEnable.Name = "OverTempEnable"
        Me.OverTempEnable.Size = New System.Drawing.Size(79, 17)
        Me.OverTempEnable.TabIndex = 37
        Me.OverTempEnable.Text = "Over Temp"
        Me.OverTempEnable.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(87, 188)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 17)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Alarm Relay"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.p3HOA)
        Me.Panel1.Controls.Add(Me.p2HOA)
        Me.Panel1.Controls.Add(Me.p1HOA)
        Me.Panel1.Controls.Add(Me.p2LED)
        Me.Panel1.Controls.Add(Me.p3LED)
        Me.Panel1.Controls.Add(Me.p1LED)
        Me.Panel1.Controls.Add(Me.p2ErrorLbl)
        Me.Panel1.Controls.Add(Me.p3ErrorLbl)
        Me.Panel1.Controls.Add(Me.p1ErrorLbl)
        Me.Panel1.Controls.Add(Me.rstRunTime3)
        Me.Panel1.Controls.Add(Me.rstRunTime2)
        Me.Panel1.Controls.Add(Me.rstRunTime1)
        Me.Panel1.Controls.Add(Me.p3RunTimeLbl)
        Me.Panel1.Controls.Add(Me.p2RunTimeLbl)
        Me.Panel1.Controls.Add(Me.p1RunTimeLbl)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Location = New System.Drawing.Point(8, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(729, 171)
        Me.Panel1.TabIndex = 12
        '
        'p3HOA
        '
        Me.p3HOA.Controls.Add(Me.p3Auto)
        Me.p3HOA.Controls.Add(Me.p3Off)
        Me.p3HOA.Controls.Add(Me.p3Hand)
        Me.p3HOA.Location = New System.Drawing.Point(139, 102)
        Me.p3HOA.Name = "p3HOA"
        Me.p3HOA.Size = New System.Drawing.Size(139, 49)
        Me.p3HOA.TabIndex = 41
        Me.p3HOA.TabStop = False
        '
        'p3Auto
        '
        Me.p3Auto.Appearance = System.Windows.Forms.Appearance.Button
        Me.p3Auto.AutoSize = True
        Me.p3Auto.Location = New System.Drawing.Point(93, 10)
        Me.p3Auto.Name = "p3Auto"
        Me.p3Auto.Size = New System.Drawing.Size(39, 23)
        Me.p3Auto.TabIndex = 47
        Me.p3Auto.TabStop = True
        Me.p3Auto.Text = "Auto"
        Me.p3Auto.UseVisualStyleBackColor = True
        '
        'p3Off
        '
        Me.p3Off.Appearance = System.Windows.Forms.Appearance.Button
        Me.p3Off.AutoSize = True
        Me.p3Off.Location = New System.Drawing.Point(56, 10)
        Me.p3Off.Name = "p3Off"
        Me.p3Off.Size = New System.Drawing.Size(31, 23)
        Me.p3Off.TabIndex = 44
        Me.p3Off.TabStop = True
        Me.p3Off.Text = "Off"
        Me.p3Off.UseVisualStyleBackColor = True
        '
        'p3Hand
        '
        Me.p3Hand.Appearance = System.Windows.Forms.Appearance.Button
        Me.p3Hand.AutoSize = True
        Me.p3Hand.Location = New System.Drawing.Point(6, 10)
        Me.p3Hand.Name = "p3Hand"
        Me.p3Hand.Size = New System.Drawing.Size(43, 23)
        Me.p3Hand.TabIndex = 41
        Me.p3Hand.TabStop = True
        Me.p3Hand.Text = "Hand"
        Me.p3Hand.UseVisualStyleBackColor = True
        '
        'p2HOA
        '
        Me.p2HOA.Controls.Add(Me.p2Auto)
        Me.p2HOA.Controls.Add(Me.p2Hand)
        Me.p2HOA.Controls.Add(Me.p2Off)
        Me.p2HOA.Location = New System.Drawing.Point(140, 57)
        Me.p2HOA.Name = "p2HOA"
        Me.p2HOA.Size = New System.Drawing.Size(138, 39)
        Me.p2HOA.TabIndex = 40
        Me.p2HOA.TabStop = False
        '
        'p2Auto
        '
        Me.p2Auto.Appearance = System.Windows.Forms.Appearance.Button
        Me.p2Auto.AutoSize = True
        Me.p2Auto.Location = New System.Drawing.Point(91, 11)
        Me.p2Auto.Name = "p2Auto"
        Me.p2Auto.Size = New System.Drawing.Size(39, 23)
        Me.p2Auto.TabIndex = 48
        Me.p2Auto.TabStop = True
        Me.p2Auto.Text = "Auto"
        Me.p2Auto.UseVisualStyleBackColor = True
        '
        'p2Hand
        '
        Me.p2Hand.Appearance = System.Windows.Forms.Appearance.Button
        Me.p2Hand.AutoSize = True
        Me.p2Hand.Location = New System.Drawing.Point(6, 10)
        Me.p2Hand.Name = "p2Hand"
        Me.p2Hand.Size = New System.Drawing.Size(43, 23)
        Me.p2Hand.TabIndex = 42
        Me.p2Hand.TabStop = True
        Me.p2Hand.Text = "Hand"
        Me.p2Hand.UseVisualStyleBackColor = True
        '
        'p2Off
        '
        Me.p2Off.Appearance = System.Windows.Forms.Appearance.Button
        Me.p2Off.AutoSize = True
        Me.p2Off.Location = New System.Drawing.Point(55, 10)
        Me.p2Off.Name = "p2Off"
        Me.p2Off.Size = New System.Drawing.Size(31, 23)
        Me.p2Off.TabIndex = 45
        Me.p2Off.TabStop = True
        Me.p2Off.Text = "Off"
        Me.p2Off.UseVisualStyleBackColor = True
        '
        'p1HOA
        '
        Me.p1HOA.Controls.Add(Me.p1Hand)
        Me.p1HOA.Controls.Add(Me.p1Off)
        Me.p1HOA.Controls.Add(Me.p1Auto)
        Me.p1HOA.Location = New System.Drawing.Point(139, 3)
        Me.p1HOA.Name = "p1HOA"
        Me.p1HOA.Size = New System.Drawing.Size(139, 48)
        Me.p1HOA.TabIndex = 39
        Me.p1HOA.TabStop = False
        '
        'p1Hand
        '
        Me.p1Hand.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.p1Hand.Appearance = System.Windows.Forms.Appearance.Button
        Me.p1Hand.AutoSize = True
        Me.p1Hand.Location = New System.Drawing.Point(6, 11)
        Me.p1Hand.Name = "p1Hand"
        Me.p1Hand.Size = New System.Drawing.Size(43, 23)
        Me.p1Hand.TabIndex = 40
        Me.p1Hand.TabStop = True
        Me.p1Hand.Text = "Hand"
        Me.p1Hand.UseVisualStyleBackColor = True
        '
        'p1Off
        '
        Me.p1Off.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.p1Off.Appearance = System.Windows.Forms.Appearance.Button
        Me.p1Off.AutoSize = True
        Me.p1Off.Location = New System.Drawing.Point(55, 11)
        Me.p1Off.Name = "p1Off"
        Me.p1Off.Size = New System.Drawing.Size(31, 23)
        Me.p1Off.TabIndex = 43
        Me.p1Off.TabStop = True
        Me.p1Off.Text = "Off"
        Me.p1Off.UseVisualStyleBackColor = True
        '
        'p1Auto
        '
        Me.p1Auto.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.p1Auto.Appearance = System.Windows.Forms.Appearance.Button
        Me.p1Auto.AutoSize = True
        Me.p1Auto.Location = New System.Drawing.Point(92, 11)
        Me.p1Auto.Name = "p1Auto"
        Me.p1Auto.Size = New System.Drawing.Size(39, 23)
        Me.p1Auto.TabIndex = 46
        Me.p1Auto.TabStop = True
        Me.p1Auto.Text = "Auto"
        Me.p1Auto.UseVisualStyleBackColor = True
        '
        'p2LED
        '
        Me.p2LED.ErrorImage = CType(resources.GetObject("p2LED.ErrorImage"), System.Drawing.Image)
        Me.p2LED.ImageLocation = "0,0"
        Me.p2LED.InitialImage = CType(resources.GetObject("p2LED.InitialImage"), System.Drawing.Image)
        Me.p2LED.Location = New System.Drawing.Point(56, 71)
        Me.p2LED.Name = "p2LED"
        Me.p2LED.Size = New System.Drawing.Size(15, 15)
        Me.p2LED.TabIndex = 28
        Me.p2LED.TabStop = False
        '
        'p3LED
        '
        Me.p3LED.ErrorImage = CType(resources.GetObject("p3LED.ErrorImage"), System.Drawing.Image)
        Me.p3LED.ImageLocation = "0,0"
        Me.p3LED.InitialImage = CType(resources.GetObject("p3LED.InitialImage"), System.Drawing.Image)
        Me.p3LED.Location = New System.Drawing.Point(56, 118)
        Me.p3LED.Name = "p3LED"
        Me.p3LED.Size = New System.Drawing.Size(15, 15)
        Me.p3LED.TabIndex = 27
        Me.p3LED.TabStop = False
        '
        'p1LED
        '
        Me.p1LED.ErrorImage = CType(resources.GetObject("p1LED.ErrorImage"), System.Drawing.Image)
        Me.p1LED.ImageLocation = "0,0"
        Me.p1LED.InitialImage = CType(resources.GetObject("p1LED.InitialImage"), System.Drawing.Image)
        Me.p1LED.Location = New System.Drawing.Point(56, 19)
        Me.p1LED.Name = "p1LED"
        Me.p1LED.Size = New System.Drawing.Size(15, 15)
        Me.p1LED.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.p1LED.TabIndex = 26
        Me.p1LED.TabStop = False
        '
        'p2ErrorLbl
        '
        Me.p2ErrorLbl.AutoSize = True
        Me.p2ErrorLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p2ErrorLbl.ForeColor = System.Drawing.Color.Red
        Me.p2ErrorLbl.Location = New System.Drawing.Point(512, 68)
        Me.p2ErrorLbl.Name = "p2ErrorLbl"
        Me.p2ErrorLbl.Size = New System.Drawing.Size(44, 20)
        Me.p2ErrorLbl.TabIndex = 22
        Me.p2ErrorLbl.Text = "Error"
        '
        'p3ErrorLbl
        '
        Me.p3ErrorLbl.AutoSize = True
        Me.p3ErrorLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p3ErrorLbl.ForeColor = System.Drawing.Color.Red
        Me.p3ErrorLbl.Location = New System.Drawing.Point(512, 112)
        Me.p3ErrorLbl.Name = "p3ErrorLbl"
        Me.p3ErrorLbl.Size = New System.Drawing.Size(44, 20)
        Me.p3ErrorLbl.TabIndex = 21
        Me.p3ErrorLbl.Text = "Error"
        '
        'p1ErrorLbl
        '
        Me.p1ErrorLbl.AutoSize = True
        Me.p1ErrorLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p1ErrorLbl.ForeColor = System.Drawing.Color.Red
        Me.p1ErrorLbl.Location = New System.Drawing.Point(512, 17)
        Me.p1ErrorLbl.Name = "p1ErrorLbl"
        Me.p1ErrorLbl.Size = New System.Drawing.Size(44, 20)
        Me.p1ErrorLbl.TabIndex = 20
        Me.p1ErrorLbl.Text = "Error"
        '
        'rstRunTime3
        '
        Me.rstRunTime3.Location = New System.Drawing.Point(393, 118)
        Me.rstRunTime3.Name = "rstRunTime3"
        Me.rstRunTime3.Size = New System.Drawing.Size(113, 23)
        Me.rstRunTime3.TabIndex = 17
        Me.rstRunTime3.Text = "Reset Run Time"
        Me.rstRunTime3.UseVisualStyleBackColor = True
        '
        'rstRunTime2
        '
        Me.rstRunTime2.Location = New System.Drawing.Point(393, 73)
        Me.rstRunTime2.Name = "rstRunTime2"
        Me.rstRunTime2.Size = New System.Drawing.Size(113, 23)
        Me.rstRunTime2.TabIndex = 16
        Me.rstRunTime2.Text = "Reset Run Time"
        Me.rstRunTime2.UseVisualStyleBackColor = True
        '
        'rstRunTime1
        '
        Me.rstRunTime1.Location = New System.Drawing.Point(393, 20)
        Me.rstRunTime1.Name = "rstRunTime1"
        Me.rstRunTime1.Size = New System.Drawing.Size(113, 23)
        Me.rstRunTime1.TabIndex = 15
        Me.rstRunTime1.Text = "Reset Run Time"
        Me.rstRunTime1.UseVisualStyleBackColor = True
        '
        'p3RunTimeLbl
        '
        Me.p3RunTimeLbl.AutoSize = True
        Me.p3RunTimeLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p3RunTimeLbl.Location = New System.Drawing.Point(327, 116)
        Me.p3RunTimeLbl.Name = "p3RunTimeLbl"
        Me.p3RunTimeLbl.Size = New System.Drawing.Size(28, 17)
        Me.p3RunTimeLbl.TabIndex = 14
        Me.p3RunTimeLbl.Text = "0.0"
        Me.p3RunTimeLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p2RunTimeLbl
        '
        Me.p2RunTimeLbl.AutoSize = True
        Me.p2RunTimeLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p2RunTimeLbl.Location = New System.Drawing.Point(327, 73)
        Me.p2RunTimeLbl.Name = "p2RunTimeLbl"
        Me.p2RunTimeLbl.Size = New System.Drawing.Size(28, 17)
        Me.p2RunTimeLbl.TabIndex = 13
        Me.p2RunTimeLbl.Text = "0.0"
        Me.p2RunTimeLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p1RunTimeLbl
        '
        Me.p1RunTimeLbl.AutoSize = True
        Me.p1RunTimeLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p1RunTimeLbl.Location = New System.Drawing.Point(327, 20)
        Me.p1RunTimeLbl.Name = "p1RunTimeLbl"
        Me.p1RunTimeLbl.Size = New System.Drawing.Size(28, 17)
        Me.p1RunTimeLbl.TabIndex = 12
        Me.p1RunTimeLbl.Text = "0.0"
        Me.p1RunTimeLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(77, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 17)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Pump 1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(77, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 17)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Pump 2"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(77, 118)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 17)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Pump 3"
        '
        'almLED
        '
        Me.almLED.ErrorImage = CType(resources.GetObject("almLED.ErrorImage"), System.Drawing.Image)
        Me.almLED.ImageLocation = "0,0"
        Me.almLED.InitialImage = CType(resources.GetObject("almLED.InitialImage"), System.Drawing.Image)
        Me.almLED.Location = New System.Drawing.Point(66, 188)
        Me.almLED.Name = "almLED"
        Me.almLED.Size = New System.Drawing.Size(15, 15)
        Me.almLED.TabIndex = 29
        Me.almLED.TabStop = False
        '
        'InterfaceTab
        '
        Me.InterfaceTab.Controls.Add(Me.miscSendBtn)
        Me.InterfaceTab.Controls.Add(Me.lvlTextBox)
        Me.InterfaceTab.Controls.Add(Me.GroupBox1)
        Me.InterfaceTab.Controls.Add(Me.GroupBox8)
        Me.InterfaceTab.Controls.Add(Me.GroupBox7)
        Me.InterfaceTab.Controls.Add(Me.GroupBox6)
        Me.InterfaceTab.Controls.Add(Me.sndInRngBtn)
        Me.InterfaceTab.Controls.Add(Me.lblAinZeroUnit)
        Me.InterfaceTab.Controls.Add(Me.lblAinRangeUnit)
        Me.InterfaceTab.Controls.Add(Me.aInZeroBox)
        Me.InterfaceTab.Controls.Add(Me.aInRangeBox)
        Me.InterfaceTab.Controls.Add(Me.Label14)
        Me.InterfaceTab.Controls.Add(Me.Label13)
        Me.InterfaceTab.Controls.Add(Me.Panel2)
        Me.InterfaceTab.Controls.Add(Me.GroupBox5)
        Me.InterfaceTab.Controls.Add(Me.TableLayoutPanel1)
        Me.InterfaceTab.Location = New System.Drawing.Point(4, 22)
        Me.InterfaceTab.Name = "InterfaceTab"
        Me.InterfaceTab.Size = New System.Drawing.Size(745, 514)
        Me.InterfaceTab.TabIndex = 2
        Me.InterfaceTab.Text = "Controller Interface"
        Me.InterfaceTab.UseVisualStyleBackColor = True
        '
        'miscSendBtn
        '
        Me.miscSendBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.miscSendBtn.Enabled = False
        Me.miscSendBtn.Location = New System.Drawing.Point(22, 480)
        Me.miscSendBtn.Name = "miscSendBtn"
        Me.miscSendBtn.Size = New System.Drawing.Size(75, 27)
        Me.miscSendBtn.TabIndex = 15
        Me.miscSendBtn.TabStop = False
        Me.miscSendBtn.Text = "Send"
        Me.miscSendBtn.UseVisualStyleBackColor = True
        '
        'lvlTextBox
        '
        Me.lvlTextBox.AutoSize = True
        Me.lvlTextBox.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lvlTextBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lvlTextBox.Font = New System.Drawing.Font("Arial", 60.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvlTextBox.Location = New System.Drawing.Point(191, 82)
        Me.lvlTextBox.Margin = New System.Windows.Forms.Padding(3)
        Me.lvlTextBox.MinimumSize = New System.Drawing.Size(390, 150)
        Me.lvlTextBox.Name = "lvlTextBox"
        Me.lvlTextBox.Size = New System.Drawing.Size(390, 150)
        Me.lvlTextBox.TabIndex = 28
        Me.lvlTextBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.cfHOAOn)
        Me.GroupBox1.Controls.Add(Me.cfHOAOff)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 393)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(182, 81)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Reset Contact Fail HOA"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 39)
        Me.Label21.MaximumSize = New System.Drawing.Size(175, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(158, 39)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "When ON will reset HOA status back to Auto on Cont Fail error clear"
        '
        'cfHOAOn
        '
        Me.cfHOAOn.AutoSize = True
        Me.cfHOAOn.Location = New System.Drawing.Point(93, 19)
        Me.cfHOAOn.Name = "cfHOAOn"
        Me.cfHOAOn.Size = New System.Drawing.Size(41, 17)
        Me.cfHOAOn.TabIndex = 3
        Me.cfHOAOn.Text = "ON"
        Me.cfHOAOn.UseVisualStyleBackColor = True
        '
        'cfHOAOff
        '
        Me.cfHOAOff.AutoSize = True
        Me.cfHOAOff.Location = New System.Drawing.Point(13, 19)
        Me.cfHOAOff.Name = "cfHOAOff"
        Me.cfHOAOff.Size = New System.Drawing.Size(45, 17)
        Me.cfHOAOff.TabIndex = 2
        Me.cfHOAOff.Text = "OFF"
        Me.cfHOAOff.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label20)
        Me.GroupBox8.Controls.Add(Me.autoResetOn)
        Me.GroupBox8.Controls.Add(Me.autoResetOff)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 312)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(182, 75)
        Me.GroupBox8.TabIndex = 24
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Reset on Contact Fail"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 39)
        Me.Label20.MaximumSize = New System.Drawing.Size(175, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(172, 26)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "When ON will allow the next pump to turn on upon contact fail"
        '
        'autoResetOn
        '
        Me.autoResetOn.AutoSize = True
        Me.autoResetOn.Location = New System.Drawing.Point(93, 19)
        Me.autoResetOn.Name = "autoResetOn"
        Me.autoResetOn.Size = New System.Drawing.Size(41, 17)
        Me.autoResetOn.TabIndex = 3
        Me.autoResetOn.Text = "ON"
        Me.autoResetOn.UseVisualStyleBackColor = True
        '
        'autoResetOff
        '
        Me.autoResetOff.AutoSize = True
        Me.autoResetOff.Location = New System.Drawing.Point(13, 19)
        Me.autoResetOff.Name = "autoResetOff"
        Me.autoResetOff.Size = New System.Drawing.Size(45, 17)
        Me.autoResetOff.TabIndex = 2
        Me.autoResetOff.Text = "OFF"
        Me.autoResetOff.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.floatCorrectOn)
        Me.GroupBox7.Controls.Add(Me.floatCorrectOff)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 260)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(182, 46)
        Me.GroupBox7.TabIndex = 23
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Float Correct"
        '
        'floatCorrectOn
        '
        Me.floatCorrectOn.AutoSize = True
        Me.floatCorrectOn.Location = New System.Drawing.Point(93, 19)
        Me.floatCorrectOn.Name = "floatCorrectOn"
        Me.floatCorrectOn.Size = New System.Drawing.Size(41, 17)
        Me.floatCorrectOn.TabIndex = 1
        Me.floatCorrectOn.Text = "ON"
        Me.floatCorrectOn.UseVisualStyleBackColor = True
        '
        'floatCorrectOff
        '
        Me.floatCorrectOff.AutoSize = True
        Me.floatCorrectOff.Location = New System.Drawing.Point(13, 19)
        Me.floatCorrectOff.Name = "floatCorrectOff"
        Me.floatCorrectOff.Size = New System.Drawing.Size(45, 17)
        Me.floatCorrectOff.TabIndex = 0
        Me.floatCorrectOff.Text = "OFF"
        Me.floatCorrectOff.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Alarm2TextBox)
        Me.GroupBox6.Controls.Add(Me.Alarm2)
        Me.GroupBox6.Controls.Add(Me.sendSetPointsBtn)
        Me.GroupBox6.Controls.Add(Me.alarmTextBox)
        Me.GroupBox6.Controls.Add(Me.lag2TextBox)
        Me.GroupBox6.Controls.Add(Me.lag1TextBox)
        Me.GroupBox6.Controls.Add(Me.leadTextBox)
        Me.GroupBox6.Controls.Add(Me.stopTextBox)
        Me.GroupBox6.Controls.Add(Me.lblAlarm)
        Me.GroupBox6.Controls.Add(Me.lblLag2)
        Me.GroupBox6.Controls.Add(Me.lblLag1)
        Me.GroupBox6.Controls.Add(Me.lblLead)
        Me.GroupBox6.Controls.Add(Me.lblStop)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(182, 248)
        Me.GroupBox6.TabIndex = 21
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Set Points"
        '
        'Alarm2TextBox
        '
        Me.Alarm2TextBox.Location = New System.Drawing.Point(71, 25)
        Me.Alarm2TextBox.Name = "Alarm2TextBox"
        Me.Alarm2TextBox.Size = New System.Drawing.Size(75, 23)
        Me.Alarm2TextBox.TabIndex = 11
        Me.Alarm2TextBox.TabStop = False
        Me.Alarm2TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Alarm2TextBox.Visible = False
        '
        'Alarm2
        '
        Me.Alarm2.AutoSize = True
        Me.Alarm2.Location = New System.Drawing.Point(11, 28)
        Me.Alarm2.Name = "Alarm2"
        Me.Alarm2.Size = New System.Drawing.Size(44, 17)
        Me.Alarm2.TabIndex = 10
        Me.Alarm2.Text = "Alarm"
        Me.Alarm2.Visible = False
        '
        'sendSetPointsBtn
        '
        Me.sendSetPointsBtn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sendSetPointsBtn.Enabled = False
        Me.sendSetPointsBtn.Location = New System.Drawing.Point(14, 203)
        Me.sendSetPointsBtn.Name = "sendSetPointsBtn"
        Me.sendSetPointsBtn.Size = New System.Drawing.Size(80, 34)
        Me.sendSetPointsBtn.TabIndex = 1
        Me.sendSetPointsBtn.TabStop = False
        Me.sendSetPointsBtn.Text = "Send"
        Me.sendSetPointsBtn.UseVisualStyleBackColor = True
        '
        'alarmTextBox
        '
        Me.alarmTextBox.Location = New System.Drawing.Point(71, 174)
        Me.alarmTextBox.Name = "alarmTextBox"
        Me.alarmTextBox.Size = New System.Drawing.Size(75, 23)
        Me.alarmTextBox.TabIndex = 9
        Me.alarmTextBox.TabStop = False
        Me.alarmTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lag2TextBox
        '
        Me.lag2TextBox.Location = New System.Drawing.Point(71, 144)
        Me.lag2TextBox.Name = "lag2TextBox"
        Me.lag2TextBox.Size = New System.Drawing.Size(75, 23)
        Me.lag2TextBox.TabIndex = 8
        Me.lag2TextBox.TabStop = False
        Me.lag2TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lag1TextBox
        '
        Me.lag1TextBox.Location = New System.Drawing.Point(71, 114)
        Me.lag1TextBox.Name = "lag1TextBox"
        Me.lag1TextBox.Size = New System.Drawing.Size(75, 23)
        Me.lag1TextBox.TabIndex = 7
        Me.lag1TextBox.TabStop = False
        Me.lag1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'leadTextBox
        '
        Me.leadTextBox.Location = New System.Drawing.Point(71, 84)
        Me.leadTextBox.Name = "leadTextBox"
        Me.leadTextBox.Size = New System.Drawing.Size(75, 23)
        Me.leadTextBox.TabIndex = 6
        Me.leadTextBox.TabStop = False
        Me.leadTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'stopTextBox
        '
        Me.stopTextBox.Location = New System.Drawing.Point(71, 54)
        Me.stopTextBox.Name = "stopTextBox"
        Me.stopTextBox.Size = New System.Drawing.Size(75, 23)
        Me.stopTextBox.TabIndex = 5
        Me.stopTextBox.TabStop = False
        Me.stopTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAlarm
        '
        Me.lblAlarm.AutoSize = True
        Me.lblAlarm.Location = New System.Drawing.Point(11, 177)
        Me.lblAlarm.Name = "lblAlarm"
        Me.lblAlarm.Size = New System.Drawing.Size(44, 17)
        Me.lblAlarm.TabIndex = 4
        Me.lblAlarm.Text = "Alarm"
        '
        'lblLag2
        '
        Me.lblLag2.AutoSize = True
        Me.lblLag2.Location = New System.Drawing.Point(11, 147)
        Me.lblLag2.Name = "lblLag2"
        Me.lblLag2.Size = New System.Drawing.Size(44, 17)
        Me.lblLag2.TabIndex = 3
        Me.lblLag2.Text = "Lag 2"
        '
        'lblLag1
        '
        Me.lblLag1.AutoSize = True
        Me.lblLag1.Location = New System.Drawing.Point(11, 117)
        Me.lblLag1.Name = "lblLag1"
        Me.lblLag1.Size = New System.Drawing.Size(44, 17)
        Me.lblLag1.TabIndex = 2
        Me.lblLag1.Text = "Lag 1"
        '
        'lblLead
        '
        Me.lblLead.AutoSize = True
        Me.lblLead.Location = New System.Drawing.Point(11, 87)
        Me.lblLead.Name = "lblLead"
        Me.lblLead.Size = New System.Drawing.Size(40, 17)
        Me.lblLead.TabIndex = 1
        Me.lblLead.Text = "Lead"
        '
        'lblStop
        '
        Me.lblStop.AutoSize = True
        Me.lblStop.Location = New System.Drawing.Point(11, 57)
        Me.lblStop.Name = "lblStop"
        Me.lblStop.Size = New System.Drawing.Size(37, 17)
        Me.lblStop.TabIndex = 0
        Me.lblStop.Text = "Stop"
        '
        'sndInRngBtn
        '
        Me.sndInRngBtn.Enabled = False
        Me.sndInRngBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sndInRngBtn.Location = New System.Drawing.Point(656, 238)
        Me.sndInRngBtn.Name = "sndInRngBtn"
        Me.sndInRngBtn.Size = New System.Drawing.Size(88, 45)
        Me.sndInRngBtn.TabIndex = 20
        Me.sndInRngBtn.Text = "Send Input Range"
        Me.sndInRngBtn.UseVisualStyleBackColor = True
        '
        'lblAinZeroUnit
        '
        Me.lblAinZeroUnit.AutoSize = True
        Me.lblAinZeroUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAinZeroUnit.Location = New System.Drawing.Point(694, 212)
        Me.lblAinZeroUnit.Name = "lblAinZeroUnit"
        Me.lblAinZeroUnit.Size = New System.Drawing.Size(25, 17)
        Me.lblAinZeroUnit.TabIndex = 19
        Me.lblAinZeroUnit.Text = "FT"
        '
        'lblAinRangeUnit
        '
        Me.lblAinRangeUnit.AutoSize = True
        Me.lblAinRangeUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAinRangeUnit.Location = New System.Drawing.Point(694, 106)
        Me.lblAinRangeUnit.Name = "lblAinRangeUnit"
        Me.lblAinRangeUnit.Size = New System.Drawing.Size(25, 17)
        Me.lblAinRangeUnit.TabIndex = 18
        Me.lblAinRangeUnit.Text = "FT"
        '
        'aInZeroBox
        '
        Me.aInZeroBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aInZeroBox.Location = New System.Drawing.Point(600, 209)
        Me.aInZeroBox.Name = "aInZeroBox"
        Me.aInZeroBox.Size = New System.Drawing.Size(88, 23)
        Me.aInZeroBox.TabIndex = 17
        Me.aInZeroBox.TabStop = False
        Me.aInZeroBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'aInRangeBox
        '
        Me.aInRangeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aInRangeBox.Location = New System.Drawing.Point(600, 103)
        Me.aInRangeBox.Name = "aInRangeBox"
        Me.aInRangeBox.Size = New System.Drawing.Size(88, 23)
        Me.aInRangeBox.TabIndex = 16
        Me.aInRangeBox.TabStop = False
        Me.aInRangeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(584, 189)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(135, 17)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "Analog In min (4mA)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(579, 83)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(146, 17)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Analog In max (20mA)"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.unitsSendBtn)
        Me.Panel2.Controls.Add(Me.lblMeasureUnits)
        Me.Panel2.Controls.Add(Me.unitsBox)
        Me.Panel2.Location = New System.Drawing.Point(295, 248)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(355, 48)
        Me.Panel2.TabIndex = 13
        '
        'unitsSendBtn
        '
        Me.unitsSendBtn.Enabled = False
        Me.unitsSendBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unitsSendBtn.Location = New System.Drawing.Point(274, 10)
        Me.unitsSendBtn.Name = "unitsSendBtn"
        Me.unitsSendBtn.Size = New System.Drawing.Size(75, 25)
        Me.unitsSendBtn.TabIndex = 13
        Me.unitsSendBtn.TabStop = False
        Me.unitsSendBtn.Text = "Send"
        Me.unitsSendBtn.UseVisualStyleBackColor = True
        '
        'lblMeasureUnits
        '
        Me.lblMeasureUnits.AutoSize = True
        Me.lblMeasureUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasureUnits.Location = New System.Drawing.Point(12, 14)
        Me.lblMeasureUnits.Name = "lblMeasureUnits"
        Me.lblMeasureUnits.Size = New System.Drawing.Size(121, 20)
        Me.lblMeasureUnits.TabIndex = 11
        Me.lblMeasureUnits.Text = "Measured Units"
        '
        'unitsBox
        '
        Me.unitsBox.FormattingEnabled = True
        Me.unitsBox.Items.AddRange(New Object() {"Feet      (FT)", "Inches  (IN)", "Meters (M)", "PSI        (PI)"})
        Me.unitsBox.Location = New System.Drawing.Point(139, 13)
        Me.unitsBox.Name = "unitsBox"
        Me.unitsBox.Size = New System.Drawing.Size(129, 21)
        Me.unitsBox.TabIndex = 12
        Me.unitsBox.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.ActivatePumpsSelection)
        Me.GroupBox5.Controls.Add(Me.AlarmFloatSelection)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.pumpOffDelayTime)
        Me.GroupBox5.Controls.Add(Me.pumpDelayTime)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.pumpLeadCombo)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.pumpUpDownBox)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.numPumpsBox)
        Me.GroupBox5.Controls.Add(Me.btnSendMode)
        Me.GroupBox5.Controls.Add(Me.lblInputMode)
        Me.GroupBox5.Controls.Add(Me.ModeBox)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(191, 302)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(546, 195)
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Pump Configuration"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(180, 128)
        Me.Label28.MaximumSize = New System.Drawing.Size(280, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(277, 68)
        Me.Label28.TabIndex = 5
        Me.Label28.Text = "Alarm Float will cause Pump 3 Spare to be a High/Low alarm level input; if activ" &
    "e will force pumps enabled by 'Activate Pumps' to be on."
        '
        'ActivatePumpsSelection
        '
        Me.ActivatePumpsSelection.FormattingEnabled = True
        Me.ActivatePumpsSelection.Items.AddRange(New Object() {"0", "1", "2"})
        Me.ActivatePumpsSelection.Location = New System.Drawing.Point(117, 155)
        Me.ActivatePumpsSelection.Name = "ActivatePumpsSelection"
        Me.ActivatePumpsSelection.Size = New System.Drawing.Size(57, 24)
        Me.ActivatePumpsSelection.TabIndex = 21
        Me.ActivatePumpsSelection.TabStop = False
        '
        'AlarmFloatSelection
        '
        Me.AlarmFloatSelection.FormattingEnabled = True
        Me.AlarmFloatSelection.Items.AddRange(New Object() {"OFF", "ON"})
        Me.AlarmFloatSelection.Location = New System.Drawing.Point(92, 125)
        Me.AlarmFloatSelection.Name = "AlarmFloatSelection"
        Me.AlarmFloatSelection.Size = New System.Drawing.Size(72, 24)
        Me.AlarmFloatSelection.TabIndex = 20
        Me.AlarmFloatSelection.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 158)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(105, 17)
        Me.Label27.TabIndex = 19
        Me.Label27.Text = "Activate Pumps"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 128)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(79, 17)
        Me.Label26.TabIndex = 18
        Me.Label26.Text = "Alarm Float"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(317, 68)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(67, 17)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "Off Delay"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(317, 39)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(67, 17)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "On Delay"
        '
        'pumpOffDelayTime
        '
        Me.pumpOffDelayTime.Location = New System.Drawing.Point(397, 65)
        Me.pumpOffDelayTime.Name = "pumpOffDelayTime"
        Me.pumpOffDelayTime.Size = New System.Drawing.Size(75, 23)
        Me.pumpOffDelayTime.TabIndex = 15
        Me.pumpOffDelayTime.TabStop = False
        Me.pumpOffDelayTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pumpDelayTime
        '
        Me.pumpDelayTime.Location = New System.Drawing.Point(397, 36)
        Me.pumpDelayTime.Name = "pumpDelayTime"
        Me.pumpDelayTime.Size = New System.Drawing.Size(75, 23)
        Me.pumpDelayTime.TabIndex = 14
        Me.pumpDelayTime.TabStop = False
        Me.pumpDelayTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(317, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(155, 17)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Pump Delay Time (sec)"
        '
        'pumpLeadCombo
        '
        Me.pumpLeadCombo.FormattingEnabled = True
        Me.pumpLeadCombo.Items.AddRange(New Object() {"Pump 1", "Pump 2", "Pump 3", "Alternate"})
        Me.pumpLeadCombo.Location = New System.Drawing.Point(92, 95)
        Me.pumpLeadCombo.Name = "pumpLeadCombo"
        Me.pumpLeadCombo.Size = New System.Drawing.Size(135, 24)
        Me.pumpLeadCombo.TabIndex = 12
        Me.pumpLeadCombo.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 98)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 17)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Lead Pump"
        '
        'pumpUpDownBox
        '
        Me.pumpUpDownBox.FormattingEnabled = True
        Me.pumpUpDownBox.Items.AddRange(New Object() {"Pump Down", "Pump Up"})
        Me.pumpUpDownBox.Location = New System.Drawing.Point(196, 16)
        Me.pumpUpDownBox.Name = "pumpUpDownBox"
        Me.pumpUpDownBox.Size = New System.Drawing.Size(107, 24)
        Me.pumpUpDownBox.TabIndex = 10
        Me.pumpUpDownBox.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(121, 17)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Number of Pumps"
        '
        'numPumpsBox
        '
        Me.numPumpsBox.FormattingEnabled = True
        Me.numPumpsBox.Items.AddRange(New Object() {"1", "2", "3"})
        Me.numPumpsBox.Location = New System.Drawing.Point(133, 16)
        Me.numPumpsBox.Name = "numPumpsBox"
        Me.numPumpsBox.Size = New System.Drawing.Size(57, 24)
        Me.numPumpsBox.TabIndex = 9
        Me.numPumpsBox.TabStop = False
        '
        'btnSendMode
        '
        Me.btnSendMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendMode.Enabled = False
        Me.btnSendMode.Location = New System.Drawing.Point(465, 162)
        Me.btnSendMode.Name = "btnSendMode"
        Me.btnSendMode.Size = New System.Drawing.Size(75, 27)
        Me.btnSendMode.TabIndex = 7
        Me.btnSendMode.TabStop = False
        Me.btnSendMode.Text = "Send"
        Me.btnSendMode.UseVisualStyleBackColor = True
        '
        'lblInputMode
        '
        Me.lblInputMode.AutoSize = True
        Me.lblInputMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInputMode.Location = New System.Drawing.Point(6, 60)
        Me.lblInputMode.Name = "lblInputMode"
        Me.lblInputMode.Size = New System.Drawing.Size(78, 17)
        Me.lblInputMode.TabIndex = 6
        Me.lblInputMode.Text = "Input Mode"
        '
        'ModeBox
        '
        Me.ModeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeBox.FormattingEnabled = True
        Me.ModeBox.Items.AddRange(New Object() {"Floats", "4-20mA", "4-20mA with Backup Floats"})
        Me.ModeBox.Location = New System.Drawing.Point(90, 57)
        Me.ModeBox.Name = "ModeBox"
        Me.ModeBox.Size = New System.Drawing.Size(185, 24)
        Me.ModeBox.TabIndex = 5
        Me.ModeBox.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.boxContTime, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblContDate, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblContTime, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.boxContDate, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(505, 10)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(232, 63)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'boxContTime
        '
        Me.boxContTime.AutoSize = True
        Me.boxContTime.BackColor = System.Drawing.Color.CornflowerBlue
        Me.boxContTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.boxContTime.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxContTime.Location = New System.Drawing.Point(119, 34)
        Me.boxContTime.Margin = New System.Windows.Forms.Padding(3)
        Me.boxContTime.MinimumSize = New System.Drawing.Size(110, 26)
        Me.boxContTime.Name = "boxContTime"
        Me.boxContTime.Size = New System.Drawing.Size(110, 26)
        Me.boxContTime.TabIndex = 27
        Me.boxContTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblContDate
        '
        Me.lblContDate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblContDate.AutoSize = True
        Me.lblContDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContDate.Location = New System.Drawing.Point(3, 0)
        Me.lblContDate.Name = "lblContDate"
        Me.lblContDate.Size = New System.Drawing.Size(110, 31)
        Me.lblContDate.TabIndex = 0
        Me.lblContDate.Text = "Controller Date:"
        Me.lblContDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblContTime
        '
        Me.lblContTime.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblContTime.AutoSize = True
        Me.lblContTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContTime.Location = New System.Drawing.Point(3, 31)
        Me.lblContTime.Name = "lblContTime"
        Me.lblContTime.Size = New System.Drawing.Size(110, 32)
        Me.lblContTime.TabIndex = 3
        Me.lblContTime.Text = "Controller Time:"
        Me.lblContTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'boxContDate
        '
        Me.boxContDate.AutoSize = True
        Me.boxContDate.BackColor = System.Drawing.Color.CornflowerBlue
        Me.boxContDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.boxContDate.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxContDate.Location = New System.Drawing.Point(119, 3)
        Me.boxContDate.Margin = New System.Windows.Forms.Padding(3)
        Me.boxContDate.MinimumSize = New System.Drawing.Size(110, 26)
        Me.boxContDate.Name = "boxContDate"
        Me.boxContDate.Size = New System.Drawing.Size(110, 26)
        Me.boxContDate.TabIndex = 26
        Me.boxContDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mainTabControl
        '
        Me.mainTabControl.Controls.Add(Me.InterfaceTab)
        Me.mainTabControl.Controls.Add(Me.RelayTab)
        Me.mainTabControl.Controls.Add(Me.LogTab)
        Me.mainTabControl.Location = New System.Drawing.Point(0, 52)
        Me.mainTabControl.Name = "mainTabControl"
        Me.mainTabControl.SelectedIndex = 0
        Me.mainTabControl.Size = New System.Drawing.Size(753, 540)
        Me.mainTabControl.TabIndex = 9
        '
        'MainActivity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 620)
        Me.Controls.Add(Me.mainTabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.MaximizeBox = False
        Me.Name = "MainActivity"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "{Application Title}"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.LogTab.ResumeLayout(False)
        Me.LogTab.PerformLayout()
        Me.RelayTab.ResumeLayout(False)
        Me.RelayTab.PerformLayout()
        Me.WaterBlendingOptBox.ResumeLayout(False)
        Me.WaterBlendingOptBox.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.p3HOA.ResumeLayout(False)
        Me.p3HOA.PerformLayout()
        Me.p2HOA.ResumeLayout(False)
        Me.p2HOA.PerformLayout()
        Me.p1HOA.ResumeLayout(False)
        Me.p1HOA.PerformLayout()
        CType(Me.p2LED, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p3LED, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p1LED, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.almLED, System.ComponentModel.ISupportInitialize).EndInit()
        Me.InterfaceTab.ResumeLayout(False)
        Me.InterfaceTab.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.mainTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
