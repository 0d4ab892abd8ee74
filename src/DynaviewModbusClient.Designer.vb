<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DynaviewModbusClient
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tcSelectTab = New System.Windows.Forms.TabControl
        Me.DataTab = New System.Windows.Forms.TabPage
        Me.btnNewRoll = New System.Windows.Forms.Button
        Me.btnAckAlarm = New System.Windows.Forms.Button
        Me.gbDynaviewData = New System.Windows.Forms.GroupBox
        Me.cbAlarmActive = New System.Windows.Forms.CheckBox
        Me.lblRollStartTime = New System.Windows.Forms.Label
        Me.lblRollName = New System.Windows.Forms.Label
        Me.lblJobName = New System.Windows.Forms.Label
        Me.lblFolderName = New System.Windows.Forms.Label
        Me.lblRecipeName = New System.Windows.Forms.Label
        Me.lblWebSpeed = New System.Windows.Forms.Label
        Me.lblRollLen = New System.Windows.Forms.Label
        Me.lblAvgOver = New System.Windows.Forms.Label
        Me.lblAlarm = New System.Windows.Forms.Label
        Me.lblImageCnt = New System.Windows.Forms.Label
        Me.lblTarget = New System.Windows.Forms.Label
        Me.lblLength = New System.Windows.Forms.Label
        Me.cbEcho = New System.Windows.Forms.CheckBox
        Me.cbHeartbeat = New System.Windows.Forms.CheckBox
        Me.cbDataSteady = New System.Windows.Forms.CheckBox
        Me.cbDataPause = New System.Windows.Forms.CheckBox
        Me.cbSavingData = New System.Windows.Forms.CheckBox
        Me.tbTargetUnits = New System.Windows.Forms.TextBox
        Me.tbWebSpdUnits = New System.Windows.Forms.TextBox
        Me.tbRollLenUnits = New System.Windows.Forms.TextBox
        Me.tbLenUnits = New System.Windows.Forms.TextBox
        Me.tbAvgOver = New System.Windows.Forms.TextBox
        Me.tbTarget = New System.Windows.Forms.TextBox
        Me.tbImageCount = New System.Windows.Forms.TextBox
        Me.tbFolderDesc = New System.Windows.Forms.TextBox
        Me.tbRecipeDesc = New System.Windows.Forms.TextBox
        Me.tbRollStartTime = New System.Windows.Forms.TextBox
        Me.tbRollName = New System.Windows.Forms.TextBox
        Me.tbJobName = New System.Windows.Forms.TextBox
        Me.tbFolderName = New System.Windows.Forms.TextBox
        Me.tbRecipeName = New System.Windows.Forms.TextBox
        Me.tbWebSpeed = New System.Windows.Forms.TextBox
        Me.tbRollLength = New System.Windows.Forms.TextBox
        Me.tbAlarm = New System.Windows.Forms.TextBox
        Me.tbLength = New System.Windows.Forms.TextBox
        Me.RecipeTab = New System.Windows.Forms.TabPage
        Me.cbLoadRecipeErr = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbModbusEna = New System.Windows.Forms.CheckBox
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnMakeActive = New System.Windows.Forms.Button
        Me.btnPutRecipe = New System.Windows.Forms.Button
        Me.gbRecipe = New System.Windows.Forms.GroupBox
        Me.gbUnits = New System.Windows.Forms.GroupBox
        Me.tbLenIdx = New System.Windows.Forms.TextBox
        Me.tbSpdIdx = New System.Windows.Forms.TextBox
        Me.cbSpeedUnits = New System.Windows.Forms.ComboBox
        Me.cbLenUnits = New System.Windows.Forms.ComboBox
        Me.lblSpdUnits = New System.Windows.Forms.Label
        Me.lblLenUnits = New System.Windows.Forms.Label
        Me.gbReports = New System.Windows.Forms.GroupBox
        Me.cbContReports = New System.Windows.Forms.CheckBox
        Me.cbGraphicRpt = New System.Windows.Forms.CheckBox
        Me.cbTextRpt = New System.Windows.Forms.CheckBox
        Me.lblNumSamples = New System.Windows.Forms.Label
        Me.lblRptInterval = New System.Windows.Forms.Label
        Me.cbKeepData = New System.Windows.Forms.CheckBox
        Me.nudHowMany = New System.Windows.Forms.NumericUpDown
        Me.nudReportInterval = New System.Windows.Forms.NumericUpDown
        Me.gbEyeAndGating = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.cbEyeLightOnDark = New System.Windows.Forms.CheckBox
        Me.lblEye = New System.Windows.Forms.Label
        Me.cbEyeGating = New System.Windows.Forms.CheckBox
        Me.cbAuto = New System.Windows.Forms.CheckBox
        Me.nudGatesPerSync = New System.Windows.Forms.NumericUpDown
        Me.lblGatesPerSync = New System.Windows.Forms.Label
        Me.lblEyeGateWidth = New System.Windows.Forms.Label
        Me.lblEyeGateOffset = New System.Windows.Forms.Label
        Me.nudEyeGateWidth = New System.Windows.Forms.NumericUpDown
        Me.nudEyeGateOffset = New System.Windows.Forms.NumericUpDown
        Me.gbSmoothing = New System.Windows.Forms.GroupBox
        Me.nudAvgNum = New System.Windows.Forms.NumericUpDown
        Me.lblMinPrescaleVal = New System.Windows.Forms.Label
        Me.nudMinPrescaleVal = New System.Windows.Forms.NumericUpDown
        Me.cbFixedAvg = New System.Windows.Forms.CheckBox
        Me.gbAlarms = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbWarnAlarmEna = New System.Windows.Forms.CheckBox
        Me.nudWarnHigh = New System.Windows.Forms.NumericUpDown
        Me.nudWarnLow = New System.Windows.Forms.NumericUpDown
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblLimitAlarms = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbLimitAlarmEna = New System.Windows.Forms.CheckBox
        Me.nudLimitHigh = New System.Windows.Forms.NumericUpDown
        Me.nudLimitLow = New System.Windows.Forms.NumericUpDown
        Me.lblIgnoreAfterRollChange = New System.Windows.Forms.Label
        Me.nudIgnoreAfterRollChange = New System.Windows.Forms.NumericUpDown
        Me.gbCalibration = New System.Windows.Forms.GroupBox
        Me.lblChartCal = New System.Windows.Forms.Label
        Me.lblChartWidth = New System.Windows.Forms.Label
        Me.lblPWMspan = New System.Windows.Forms.Label
        Me.nudChartCal = New System.Windows.Forms.NumericUpDown
        Me.lblWheelFactor = New System.Windows.Forms.Label
        Me.nudChartWidth = New System.Windows.Forms.NumericUpDown
        Me.nudPWMspan = New System.Windows.Forms.NumericUpDown
        Me.nudWheelFactor = New System.Windows.Forms.NumericUpDown
        Me.gbTargetVal = New System.Windows.Forms.GroupBox
        Me.nudTargetValue = New System.Windows.Forms.NumericUpDown
        Me.lblName2 = New System.Windows.Forms.Label
        Me.tbRecipeDesc2 = New System.Windows.Forms.TextBox
        Me.tbRecipeName2 = New System.Windows.Forms.TextBox
        Me.tbRemoteIPAddr = New System.Windows.Forms.TextBox
        Me.lblP = New System.Windows.Forms.Label
        Me.gbRemoteAddr = New System.Windows.Forms.GroupBox
        Me.tbRemoteID = New System.Windows.Forms.TextBox
        Me.tbRemotePort = New System.Windows.Forms.TextBox
        Me.lblID = New System.Windows.Forms.Label
        Me.lblPort = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblSmooth = New System.Windows.Forms.Label
        Me.btnSmoothHelp = New System.Windows.Forms.Button
        Me.btnReportHelp = New System.Windows.Forms.Button
        Me.tcSelectTab.SuspendLayout()
        Me.DataTab.SuspendLayout()
        Me.gbDynaviewData.SuspendLayout()
        Me.RecipeTab.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbRecipe.SuspendLayout()
        Me.gbUnits.SuspendLayout()
        Me.gbReports.SuspendLayout()
        CType(Me.nudHowMany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudReportInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbEyeAndGating.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.nudGatesPerSync, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEyeGateWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEyeGateOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSmoothing.SuspendLayout()
        CType(Me.nudAvgNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMinPrescaleVal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAlarms.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.nudWarnHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWarnLow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.nudLimitHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLimitLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudIgnoreAfterRollChange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCalibration.SuspendLayout()
        CType(Me.nudChartCal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudChartWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPWMspan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWheelFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTargetVal.SuspendLayout()
        CType(Me.nudTargetValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbRemoteAddr.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcSelectTab
        '
        Me.tcSelectTab.Controls.Add(Me.DataTab)
        Me.tcSelectTab.Controls.Add(Me.RecipeTab)
        Me.tcSelectTab.Location = New System.Drawing.Point(20, 29)
        Me.tcSelectTab.Name = "tcSelectTab"
        Me.tcSelectTab.SelectedIndex = 0
        Me.tcSelectTab.Size = New System.Drawing.Size(674, 469)
        Me.tcSelectTab.TabIndex = 1
        '
        'DataTab
        '
        Me.DataTab.BackColor = System.Drawing.Color.Silver
        Me.DataTab.Controls.Add(Me.btnNewRoll)
        Me.DataTab.Controls.Add(Me.btnAckAlarm)
        Me.DataTab.Controls.Add(Me.gbDynaviewData)
        Me.DataTab.Location = New System.Drawing.Point(4, 22)
        Me.DataTab.Name = "DataTab"
        Me.DataTab.Padding = New System.Windows.Forms.Padding(3)
        Me.DataTab.Size = New System.Drawing.Size(666, 443)
        Me.DataTab.TabIndex = 0
        Me.DataTab.Text = "Data"
        '
        'btnNewRoll
        '
        Me.btnNewRoll.Location = New System.Drawing.Point(298, 339)
        Me.btnNewRoll.Name = "btnNewRoll"
        Me.btnNewRoll.Size = New System.Drawing.Size(99, 24)
        Me.btnNewRoll.TabIndex = 4
        Me.btnNewRoll.Text = "New Roll"
        Me.btnNewRoll.UseVisualStyleBackColor = True
        '
        'btnAckAlarm
        '
        Me.btnAckAlarm.Location = New System.Drawing.Point(132, 339)
        Me.btnAckAlarm.Name = "btnAckAlarm"
        Me.btnAckAlarm.Size = New System.Drawing.Size(99, 24)
        Me.btnAckAlarm.TabIndex = 4
        Me.btnAckAlarm.Text = "Ack Alarm"
        Me.btnAckAlarm.UseVisualStyleBackColor = True
        '
        'gbDynaviewData
        '
        Me.gbDynaviewData.BackColor = System.Drawing.Color.DarkGray
        Me.gbDynaviewData.Controls.Add(Me.cbAlarmActive)
        Me.gbDynaviewData.Controls.Add(Me.lblRollStartTime)
        Me.gbDynaviewData.Controls.Add(Me.lblRollName)
        Me.gbDynaviewData.Controls.Add(Me.lblJobName)
        Me.gbDynaviewData.Controls.Add(Me.lblFolderName)
        Me.gbDynaviewData.Controls.Add(Me.lblRecipeName)
        Me.gbDynaviewData.Controls.Add(Me.lblWebSpeed)
        Me.gbDynaviewData.Controls.Add(Me.lblRollLen)
        Me.gbDynaviewData.Controls.Add(Me.lblAvgOver)
        Me.gbDynaviewData.Controls.Add(Me.lblAlarm)
        Me.gbDynaviewData.Controls.Add(Me.lblImageCnt)
        Me.gbDynaviewData.Controls.Add(Me.lblTarget)
        Me.gbDynaviewData.Controls.Add(Me.lblLength)
        Me.gbDynaviewData.Controls.Add(Me.cbEcho)
        Me.gbDynaviewData.Controls.Add(Me.cbHeartbeat)
        Me.gbDynaviewData.Controls.Add(Me.cbDataSteady)
        Me.gbDynaviewData.Controls.Add(Me.cbDataPause)
        Me.gbDynaviewData.Controls.Add(Me.cbSavingData)
        Me.gbDynaviewData.Controls.Add(Me.tbTargetUnits)
        Me.gbDynaviewData.Controls.Add(Me.tbWebSpdUnits)
        Me.gbDynaviewData.Controls.Add(Me.tbRollLenUnits)
        Me.gbDynaviewData.Controls.Add(Me.tbLenUnits)
        Me.gbDynaviewData.Controls.Add(Me.tbAvgOver)
        Me.gbDynaviewData.Controls.Add(Me.tbTarget)
        Me.gbDynaviewData.Controls.Add(Me.tbImageCount)
        Me.gbDynaviewData.Controls.Add(Me.tbFolderDesc)
        Me.gbDynaviewData.Controls.Add(Me.tbRecipeDesc)
        Me.gbDynaviewData.Controls.Add(Me.tbRollStartTime)
        Me.gbDynaviewData.Controls.Add(Me.tbRollName)
        Me.gbDynaviewData.Controls.Add(Me.tbJobName)
        Me.gbDynaviewData.Controls.Add(Me.tbFolderName)
        Me.gbDynaviewData.Controls.Add(Me.tbRecipeName)
        Me.gbDynaviewData.Controls.Add(Me.tbWebSpeed)
        Me.gbDynaviewData.Controls.Add(Me.tbRollLength)
        Me.gbDynaviewData.Controls.Add(Me.tbAlarm)
        Me.gbDynaviewData.Controls.Add(Me.tbLength)
        Me.gbDynaviewData.Enabled = False
        Me.gbDynaviewData.Location = New System.Drawing.Point(8, 38)
        Me.gbDynaviewData.Name = "gbDynaviewData"
        Me.gbDynaviewData.Size = New System.Drawing.Size(550, 295)
        Me.gbDynaviewData.TabIndex = 3
        Me.gbDynaviewData.TabStop = False
        Me.gbDynaviewData.Text = "Dynaview Data"
        '
        'cbAlarmActive
        '
        Me.cbAlarmActive.AutoSize = True
        Me.cbAlarmActive.Location = New System.Drawing.Point(345, 29)
        Me.cbAlarmActive.Name = "cbAlarmActive"
        Me.cbAlarmActive.Size = New System.Drawing.Size(85, 17)
        Me.cbAlarmActive.TabIndex = 3
        Me.cbAlarmActive.Text = "Alarm Active"
        Me.cbAlarmActive.UseVisualStyleBackColor = True
        '
        'lblRollStartTime
        '
        Me.lblRollStartTime.AutoSize = True
        Me.lblRollStartTime.Location = New System.Drawing.Point(9, 258)
        Me.lblRollStartTime.Name = "lblRollStartTime"
        Me.lblRollStartTime.Size = New System.Drawing.Size(76, 13)
        Me.lblRollStartTime.TabIndex = 2
        Me.lblRollStartTime.Text = "Roll Start Time"
        '
        'lblRollName
        '
        Me.lblRollName.AutoSize = True
        Me.lblRollName.Location = New System.Drawing.Point(29, 232)
        Me.lblRollName.Name = "lblRollName"
        Me.lblRollName.Size = New System.Drawing.Size(56, 13)
        Me.lblRollName.TabIndex = 2
        Me.lblRollName.Text = "Roll Name"
        '
        'lblJobName
        '
        Me.lblJobName.AutoSize = True
        Me.lblJobName.Location = New System.Drawing.Point(30, 206)
        Me.lblJobName.Name = "lblJobName"
        Me.lblJobName.Size = New System.Drawing.Size(55, 13)
        Me.lblJobName.TabIndex = 2
        Me.lblJobName.Text = "Job Name"
        '
        'lblFolderName
        '
        Me.lblFolderName.AutoSize = True
        Me.lblFolderName.Location = New System.Drawing.Point(18, 180)
        Me.lblFolderName.Name = "lblFolderName"
        Me.lblFolderName.Size = New System.Drawing.Size(67, 13)
        Me.lblFolderName.TabIndex = 2
        Me.lblFolderName.Text = "Folder Name"
        '
        'lblRecipeName
        '
        Me.lblRecipeName.AutoSize = True
        Me.lblRecipeName.Location = New System.Drawing.Point(13, 154)
        Me.lblRecipeName.Name = "lblRecipeName"
        Me.lblRecipeName.Size = New System.Drawing.Size(72, 13)
        Me.lblRecipeName.TabIndex = 2
        Me.lblRecipeName.Text = "Recipe Name"
        '
        'lblWebSpeed
        '
        Me.lblWebSpeed.AutoSize = True
        Me.lblWebSpeed.Location = New System.Drawing.Point(21, 128)
        Me.lblWebSpeed.Name = "lblWebSpeed"
        Me.lblWebSpeed.Size = New System.Drawing.Size(64, 13)
        Me.lblWebSpeed.TabIndex = 2
        Me.lblWebSpeed.Text = "Web Speed"
        '
        'lblRollLen
        '
        Me.lblRollLen.AutoSize = True
        Me.lblRollLen.Location = New System.Drawing.Point(24, 102)
        Me.lblRollLen.Name = "lblRollLen"
        Me.lblRollLen.Size = New System.Drawing.Size(61, 13)
        Me.lblRollLen.TabIndex = 2
        Me.lblRollLen.Text = "Roll Length"
        '
        'lblAvgOver
        '
        Me.lblAvgOver.AutoSize = True
        Me.lblAvgOver.Location = New System.Drawing.Point(399, 66)
        Me.lblAvgOver.Name = "lblAvgOver"
        Me.lblAvgOver.Size = New System.Drawing.Size(55, 13)
        Me.lblAvgOver.TabIndex = 2
        Me.lblAvgOver.Text = "Avg. Over"
        '
        'lblAlarm
        '
        Me.lblAlarm.AutoSize = True
        Me.lblAlarm.Location = New System.Drawing.Point(211, 30)
        Me.lblAlarm.Name = "lblAlarm"
        Me.lblAlarm.Size = New System.Drawing.Size(33, 13)
        Me.lblAlarm.TabIndex = 2
        Me.lblAlarm.Text = "Alarm"
        '
        'lblImageCnt
        '
        Me.lblImageCnt.AutoSize = True
        Me.lblImageCnt.Location = New System.Drawing.Point(243, 102)
        Me.lblImageCnt.Name = "lblImageCnt"
        Me.lblImageCnt.Size = New System.Drawing.Size(67, 13)
        Me.lblImageCnt.TabIndex = 2
        Me.lblImageCnt.Text = "Image Count"
        '
        'lblTarget
        '
        Me.lblTarget.AutoSize = True
        Me.lblTarget.Location = New System.Drawing.Point(220, 66)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(38, 13)
        Me.lblTarget.TabIndex = 2
        Me.lblTarget.Text = "Target"
        '
        'lblLength
        '
        Me.lblLength.AutoSize = True
        Me.lblLength.Location = New System.Drawing.Point(45, 66)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.Size = New System.Drawing.Size(40, 13)
        Me.lblLength.TabIndex = 2
        Me.lblLength.Text = "Length"
        '
        'cbEcho
        '
        Me.cbEcho.AutoSize = True
        Me.cbEcho.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbEcho.Location = New System.Drawing.Point(394, 255)
        Me.cbEcho.Name = "cbEcho"
        Me.cbEcho.Size = New System.Drawing.Size(51, 17)
        Me.cbEcho.TabIndex = 1
        Me.cbEcho.Text = "Echo"
        Me.cbEcho.UseVisualStyleBackColor = True
        '
        'cbHeartbeat
        '
        Me.cbHeartbeat.AutoSize = True
        Me.cbHeartbeat.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbHeartbeat.Location = New System.Drawing.Point(372, 232)
        Me.cbHeartbeat.Name = "cbHeartbeat"
        Me.cbHeartbeat.Size = New System.Drawing.Size(73, 17)
        Me.cbHeartbeat.TabIndex = 1
        Me.cbHeartbeat.Text = "Heartbeat"
        Me.cbHeartbeat.UseVisualStyleBackColor = True
        '
        'cbDataSteady
        '
        Me.cbDataSteady.AutoSize = True
        Me.cbDataSteady.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbDataSteady.Location = New System.Drawing.Point(435, 45)
        Me.cbDataSteady.Name = "cbDataSteady"
        Me.cbDataSteady.Size = New System.Drawing.Size(85, 17)
        Me.cbDataSteady.TabIndex = 1
        Me.cbDataSteady.Text = "Data Steady"
        Me.cbDataSteady.UseVisualStyleBackColor = True
        '
        'cbDataPause
        '
        Me.cbDataPause.AutoSize = True
        Me.cbDataPause.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbDataPause.Location = New System.Drawing.Point(438, 28)
        Me.cbDataPause.Name = "cbDataPause"
        Me.cbDataPause.Size = New System.Drawing.Size(82, 17)
        Me.cbDataPause.TabIndex = 1
        Me.cbDataPause.Text = "Data Pause"
        Me.cbDataPause.UseVisualStyleBackColor = True
        '
        'cbSavingData
        '
        Me.cbSavingData.AutoSize = True
        Me.cbSavingData.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbSavingData.Location = New System.Drawing.Point(435, 11)
        Me.cbSavingData.Name = "cbSavingData"
        Me.cbSavingData.Size = New System.Drawing.Size(85, 17)
        Me.cbSavingData.TabIndex = 1
        Me.cbSavingData.Text = "Saving Data"
        Me.cbSavingData.UseVisualStyleBackColor = True
        '
        'tbTargetUnits
        '
        Me.tbTargetUnits.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbTargetUnits.Location = New System.Drawing.Point(345, 63)
        Me.tbTargetUnits.Name = "tbTargetUnits"
        Me.tbTargetUnits.Size = New System.Drawing.Size(44, 20)
        Me.tbTargetUnits.TabIndex = 0
        '
        'tbWebSpdUnits
        '
        Me.tbWebSpdUnits.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbWebSpdUnits.Location = New System.Drawing.Point(166, 125)
        Me.tbWebSpdUnits.Name = "tbWebSpdUnits"
        Me.tbWebSpdUnits.Size = New System.Drawing.Size(44, 20)
        Me.tbWebSpdUnits.TabIndex = 0
        '
        'tbRollLenUnits
        '
        Me.tbRollLenUnits.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbRollLenUnits.Location = New System.Drawing.Point(166, 99)
        Me.tbRollLenUnits.Name = "tbRollLenUnits"
        Me.tbRollLenUnits.Size = New System.Drawing.Size(44, 20)
        Me.tbRollLenUnits.TabIndex = 0
        '
        'tbLenUnits
        '
        Me.tbLenUnits.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbLenUnits.Location = New System.Drawing.Point(165, 63)
        Me.tbLenUnits.Name = "tbLenUnits"
        Me.tbLenUnits.Size = New System.Drawing.Size(44, 20)
        Me.tbLenUnits.TabIndex = 0
        '
        'tbAvgOver
        '
        Me.tbAvgOver.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbAvgOver.Location = New System.Drawing.Point(463, 63)
        Me.tbAvgOver.Name = "tbAvgOver"
        Me.tbAvgOver.Size = New System.Drawing.Size(73, 20)
        Me.tbAvgOver.TabIndex = 0
        '
        'tbTarget
        '
        Me.tbTarget.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbTarget.Location = New System.Drawing.Point(266, 63)
        Me.tbTarget.Name = "tbTarget"
        Me.tbTarget.Size = New System.Drawing.Size(73, 20)
        Me.tbTarget.TabIndex = 0
        '
        'tbImageCount
        '
        Me.tbImageCount.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbImageCount.Location = New System.Drawing.Point(316, 99)
        Me.tbImageCount.Name = "tbImageCount"
        Me.tbImageCount.Size = New System.Drawing.Size(73, 20)
        Me.tbImageCount.TabIndex = 0
        '
        'tbFolderDesc
        '
        Me.tbFolderDesc.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbFolderDesc.Location = New System.Drawing.Point(204, 177)
        Me.tbFolderDesc.Name = "tbFolderDesc"
        Me.tbFolderDesc.Size = New System.Drawing.Size(264, 20)
        Me.tbFolderDesc.TabIndex = 0
        '
        'tbRecipeDesc
        '
        Me.tbRecipeDesc.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbRecipeDesc.Location = New System.Drawing.Point(204, 151)
        Me.tbRecipeDesc.Name = "tbRecipeDesc"
        Me.tbRecipeDesc.Size = New System.Drawing.Size(264, 20)
        Me.tbRecipeDesc.TabIndex = 0
        '
        'tbRollStartTime
        '
        Me.tbRollStartTime.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbRollStartTime.Location = New System.Drawing.Point(87, 255)
        Me.tbRollStartTime.Name = "tbRollStartTime"
        Me.tbRollStartTime.Size = New System.Drawing.Size(210, 20)
        Me.tbRollStartTime.TabIndex = 0
        '
        'tbRollName
        '
        Me.tbRollName.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbRollName.Location = New System.Drawing.Point(87, 229)
        Me.tbRollName.Name = "tbRollName"
        Me.tbRollName.Size = New System.Drawing.Size(210, 20)
        Me.tbRollName.TabIndex = 0
        '
        'tbJobName
        '
        Me.tbJobName.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbJobName.Location = New System.Drawing.Point(87, 203)
        Me.tbJobName.Name = "tbJobName"
        Me.tbJobName.Size = New System.Drawing.Size(210, 20)
        Me.tbJobName.TabIndex = 0
        '
        'tbFolderName
        '
        Me.tbFolderName.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbFolderName.Location = New System.Drawing.Point(87, 177)
        Me.tbFolderName.Name = "tbFolderName"
        Me.tbFolderName.Size = New System.Drawing.Size(104, 20)
        Me.tbFolderName.TabIndex = 0
        '
        'tbRecipeName
        '
        Me.tbRecipeName.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbRecipeName.Location = New System.Drawing.Point(87, 151)
        Me.tbRecipeName.Name = "tbRecipeName"
        Me.tbRecipeName.Size = New System.Drawing.Size(104, 20)
        Me.tbRecipeName.TabIndex = 0
        '
        'tbWebSpeed
        '
        Me.tbWebSpeed.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbWebSpeed.Location = New System.Drawing.Point(87, 125)
        Me.tbWebSpeed.Name = "tbWebSpeed"
        Me.tbWebSpeed.Size = New System.Drawing.Size(73, 20)
        Me.tbWebSpeed.TabIndex = 0
        '
        'tbRollLength
        '
        Me.tbRollLength.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbRollLength.Location = New System.Drawing.Point(87, 99)
        Me.tbRollLength.Name = "tbRollLength"
        Me.tbRollLength.Size = New System.Drawing.Size(73, 20)
        Me.tbRollLength.TabIndex = 0
        '
        'tbAlarm
        '
        Me.tbAlarm.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbAlarm.Location = New System.Drawing.Point(250, 26)
        Me.tbAlarm.Name = "tbAlarm"
        Me.tbAlarm.Size = New System.Drawing.Size(73, 20)
        Me.tbAlarm.TabIndex = 0
        '
        'tbLength
        '
        Me.tbLength.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbLength.Location = New System.Drawing.Point(86, 63)
        Me.tbLength.Name = "tbLength"
        Me.tbLength.Size = New System.Drawing.Size(73, 20)
        Me.tbLength.TabIndex = 0
        '
        'RecipeTab
        '
        Me.RecipeTab.BackColor = System.Drawing.Color.Silver
        Me.RecipeTab.Controls.Add(Me.cbLoadRecipeErr)
        Me.RecipeTab.Controls.Add(Me.GroupBox1)
        Me.RecipeTab.Controls.Add(Me.btnUpdate)
        Me.RecipeTab.Controls.Add(Me.btnMakeActive)
        Me.RecipeTab.Controls.Add(Me.btnPutRecipe)
        Me.RecipeTab.Controls.Add(Me.gbRecipe)
        Me.RecipeTab.Location = New System.Drawing.Point(4, 22)
        Me.RecipeTab.Name = "RecipeTab"
        Me.RecipeTab.Padding = New System.Windows.Forms.Padding(3)
        Me.RecipeTab.Size = New System.Drawing.Size(666, 443)
        Me.RecipeTab.TabIndex = 1
        Me.RecipeTab.Text = "Recipe"
        '
        'cbLoadRecipeErr
        '
        Me.cbLoadRecipeErr.AutoCheck = False
        Me.cbLoadRecipeErr.AutoSize = True
        Me.cbLoadRecipeErr.Location = New System.Drawing.Point(585, 307)
        Me.cbLoadRecipeErr.Name = "cbLoadRecipeErr"
        Me.cbLoadRecipeErr.Size = New System.Drawing.Size(75, 17)
        Me.cbLoadRecipeErr.TabIndex = 12
        Me.cbLoadRecipeErr.Text = "Load Error"
        Me.cbLoadRecipeErr.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbModbusEna)
        Me.GroupBox1.Location = New System.Drawing.Point(581, 149)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(82, 55)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Modbus R/W"
        '
        'cbModbusEna
        '
        Me.cbModbusEna.AutoSize = True
        Me.cbModbusEna.Location = New System.Drawing.Point(11, 35)
        Me.cbModbusEna.Name = "cbModbusEna"
        Me.cbModbusEna.Size = New System.Drawing.Size(65, 17)
        Me.cbModbusEna.TabIndex = 0
        Me.cbModbusEna.Text = "Enabled"
        Me.cbModbusEna.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(578, 104)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(82, 39)
        Me.btnUpdate.TabIndex = 10
        Me.btnUpdate.Text = "Get Recipe Buffer"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnMakeActive
        '
        Me.btnMakeActive.Location = New System.Drawing.Point(578, 261)
        Me.btnMakeActive.Name = "btnMakeActive"
        Me.btnMakeActive.Size = New System.Drawing.Size(82, 41)
        Me.btnMakeActive.TabIndex = 1
        Me.btnMakeActive.Text = "Make Active"
        Me.btnMakeActive.UseVisualStyleBackColor = True
        '
        'btnPutRecipe
        '
        Me.btnPutRecipe.Location = New System.Drawing.Point(578, 214)
        Me.btnPutRecipe.Name = "btnPutRecipe"
        Me.btnPutRecipe.Size = New System.Drawing.Size(82, 41)
        Me.btnPutRecipe.TabIndex = 1
        Me.btnPutRecipe.Text = "Put Recipe Buffer"
        Me.btnPutRecipe.UseVisualStyleBackColor = True
        '
        'gbRecipe
        '
        Me.gbRecipe.Controls.Add(Me.gbUnits)
        Me.gbRecipe.Controls.Add(Me.gbReports)
        Me.gbRecipe.Controls.Add(Me.gbEyeAndGating)
        Me.gbRecipe.Controls.Add(Me.gbSmoothing)
        Me.gbRecipe.Controls.Add(Me.gbAlarms)
        Me.gbRecipe.Controls.Add(Me.gbCalibration)
        Me.gbRecipe.Controls.Add(Me.gbTargetVal)
        Me.gbRecipe.Controls.Add(Me.lblName2)
        Me.gbRecipe.Controls.Add(Me.tbRecipeDesc2)
        Me.gbRecipe.Controls.Add(Me.tbRecipeName2)
        Me.gbRecipe.Location = New System.Drawing.Point(17, 17)
        Me.gbRecipe.Name = "gbRecipe"
        Me.gbRecipe.Size = New System.Drawing.Size(555, 420)
        Me.gbRecipe.TabIndex = 0
        Me.gbRecipe.TabStop = False
        Me.gbRecipe.Text = "Recipe"
        '
        'gbUnits
        '
        Me.gbUnits.Controls.Add(Me.tbLenIdx)
        Me.gbUnits.Controls.Add(Me.tbSpdIdx)
        Me.gbUnits.Controls.Add(Me.cbSpeedUnits)
        Me.gbUnits.Controls.Add(Me.cbLenUnits)
        Me.gbUnits.Controls.Add(Me.lblSpdUnits)
        Me.gbUnits.Controls.Add(Me.lblLenUnits)
        Me.gbUnits.Location = New System.Drawing.Point(26, 368)
        Me.gbUnits.Name = "gbUnits"
        Me.gbUnits.Size = New System.Drawing.Size(512, 40)
        Me.gbUnits.TabIndex = 9
        Me.gbUnits.TabStop = False
        Me.gbUnits.Text = "Units"
        '
        'tbLenIdx
        '
        Me.tbLenIdx.Location = New System.Drawing.Point(240, 13)
        Me.tbLenIdx.Name = "tbLenIdx"
        Me.tbLenIdx.ReadOnly = True
        Me.tbLenIdx.Size = New System.Drawing.Size(23, 20)
        Me.tbLenIdx.TabIndex = 5
        '
        'tbSpdIdx
        '
        Me.tbSpdIdx.Location = New System.Drawing.Point(481, 13)
        Me.tbSpdIdx.Name = "tbSpdIdx"
        Me.tbSpdIdx.ReadOnly = True
        Me.tbSpdIdx.Size = New System.Drawing.Size(23, 20)
        Me.tbSpdIdx.TabIndex = 5
        '
        'cbSpeedUnits
        '
        Me.cbSpeedUnits.DisplayMember = "s"
        Me.cbSpeedUnits.FormattingEnabled = True
        Me.cbSpeedUnits.Items.AddRange(New Object() {"inches/sec", "inches/min", "feet/min", "centimeters/sec", "meters/sec", "meters/min", "yards/min"})
        Me.cbSpeedUnits.Location = New System.Drawing.Point(337, 13)
        Me.cbSpeedUnits.Name = "cbSpeedUnits"
        Me.cbSpeedUnits.Size = New System.Drawing.Size(133, 21)
        Me.cbSpeedUnits.TabIndex = 4
        Me.cbSpeedUnits.ValueMember = "s"
        '
        'cbLenUnits
        '
        Me.cbLenUnits.FormattingEnabled = True
        Me.cbLenUnits.Items.AddRange(New Object() {"inches", "feet", "meters", "centimeters", "millimeters", "yards"})
        Me.cbLenUnits.Location = New System.Drawing.Point(91, 13)
        Me.cbLenUnits.Name = "cbLenUnits"
        Me.cbLenUnits.Size = New System.Drawing.Size(133, 21)
        Me.cbLenUnits.TabIndex = 4
        '
        'lblSpdUnits
        '
        Me.lblSpdUnits.AutoSize = True
        Me.lblSpdUnits.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSpdUnits.Location = New System.Drawing.Point(290, 17)
        Me.lblSpdUnits.Name = "lblSpdUnits"
        Me.lblSpdUnits.Size = New System.Drawing.Size(38, 13)
        Me.lblSpdUnits.TabIndex = 3
        Me.lblSpdUnits.Text = "Speed"
        Me.lblSpdUnits.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLenUnits
        '
        Me.lblLenUnits.AutoSize = True
        Me.lblLenUnits.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLenUnits.Location = New System.Drawing.Point(45, 17)
        Me.lblLenUnits.Name = "lblLenUnits"
        Me.lblLenUnits.Size = New System.Drawing.Size(40, 13)
        Me.lblLenUnits.TabIndex = 3
        Me.lblLenUnits.Text = "Length"
        Me.lblLenUnits.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbReports
        '
        Me.gbReports.Controls.Add(Me.btnReportHelp)
        Me.gbReports.Controls.Add(Me.cbContReports)
        Me.gbReports.Controls.Add(Me.cbGraphicRpt)
        Me.gbReports.Controls.Add(Me.cbTextRpt)
        Me.gbReports.Controls.Add(Me.lblNumSamples)
        Me.gbReports.Controls.Add(Me.lblRptInterval)
        Me.gbReports.Controls.Add(Me.cbKeepData)
        Me.gbReports.Controls.Add(Me.nudHowMany)
        Me.gbReports.Controls.Add(Me.nudReportInterval)
        Me.gbReports.Location = New System.Drawing.Point(251, 268)
        Me.gbReports.Name = "gbReports"
        Me.gbReports.Size = New System.Drawing.Size(288, 93)
        Me.gbReports.TabIndex = 8
        Me.gbReports.TabStop = False
        Me.gbReports.Text = "Reports"
        '
        'cbContReports
        '
        Me.cbContReports.AutoSize = True
        Me.cbContReports.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbContReports.Location = New System.Drawing.Point(9, 67)
        Me.cbContReports.Name = "cbContReports"
        Me.cbContReports.Size = New System.Drawing.Size(103, 17)
        Me.cbContReports.TabIndex = 3
        Me.cbContReports.Text = "Ena Continuious"
        Me.cbContReports.UseVisualStyleBackColor = True
        '
        'cbGraphicRpt
        '
        Me.cbGraphicRpt.AutoSize = True
        Me.cbGraphicRpt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbGraphicRpt.Location = New System.Drawing.Point(24, 51)
        Me.cbGraphicRpt.Name = "cbGraphicRpt"
        Me.cbGraphicRpt.Size = New System.Drawing.Size(88, 17)
        Me.cbGraphicRpt.TabIndex = 3
        Me.cbGraphicRpt.Text = "Ena. Graphic"
        Me.cbGraphicRpt.UseVisualStyleBackColor = True
        '
        'cbTextRpt
        '
        Me.cbTextRpt.AutoSize = True
        Me.cbTextRpt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbTextRpt.Location = New System.Drawing.Point(43, 35)
        Me.cbTextRpt.Name = "cbTextRpt"
        Me.cbTextRpt.Size = New System.Drawing.Size(69, 17)
        Me.cbTextRpt.TabIndex = 3
        Me.cbTextRpt.Text = "Ena Text"
        Me.cbTextRpt.UseVisualStyleBackColor = True
        '
        'lblNumSamples
        '
        Me.lblNumSamples.AutoSize = True
        Me.lblNumSamples.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNumSamples.Location = New System.Drawing.Point(123, 44)
        Me.lblNumSamples.Name = "lblNumSamples"
        Me.lblNumSamples.Size = New System.Drawing.Size(74, 13)
        Me.lblNumSamples.TabIndex = 3
        Me.lblNumSamples.Text = "No. of Sample"
        Me.lblNumSamples.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRptInterval
        '
        Me.lblRptInterval.AutoSize = True
        Me.lblRptInterval.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRptInterval.Location = New System.Drawing.Point(153, 17)
        Me.lblRptInterval.Name = "lblRptInterval"
        Me.lblRptInterval.Size = New System.Drawing.Size(42, 13)
        Me.lblRptInterval.TabIndex = 3
        Me.lblRptInterval.Text = "Interval"
        Me.lblRptInterval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbKeepData
        '
        Me.cbKeepData.AutoSize = True
        Me.cbKeepData.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbKeepData.Location = New System.Drawing.Point(35, 18)
        Me.cbKeepData.Name = "cbKeepData"
        Me.cbKeepData.Size = New System.Drawing.Size(77, 17)
        Me.cbKeepData.TabIndex = 3
        Me.cbKeepData.Text = "Keep Data"
        Me.cbKeepData.UseVisualStyleBackColor = True
        '
        'nudHowMany
        '
        Me.nudHowMany.Location = New System.Drawing.Point(203, 42)
        Me.nudHowMany.Name = "nudHowMany"
        Me.nudHowMany.Size = New System.Drawing.Size(76, 20)
        Me.nudHowMany.TabIndex = 2
        Me.nudHowMany.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'nudReportInterval
        '
        Me.nudReportInterval.DecimalPlaces = 1
        Me.nudReportInterval.Location = New System.Drawing.Point(203, 15)
        Me.nudReportInterval.Name = "nudReportInterval"
        Me.nudReportInterval.Size = New System.Drawing.Size(76, 20)
        Me.nudReportInterval.TabIndex = 2
        Me.nudReportInterval.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'gbEyeAndGating
        '
        Me.gbEyeAndGating.Controls.Add(Me.Panel4)
        Me.gbEyeAndGating.Controls.Add(Me.nudGatesPerSync)
        Me.gbEyeAndGating.Controls.Add(Me.lblGatesPerSync)
        Me.gbEyeAndGating.Controls.Add(Me.lblEyeGateWidth)
        Me.gbEyeAndGating.Controls.Add(Me.lblEyeGateOffset)
        Me.gbEyeAndGating.Controls.Add(Me.nudEyeGateWidth)
        Me.gbEyeAndGating.Controls.Add(Me.nudEyeGateOffset)
        Me.gbEyeAndGating.Location = New System.Drawing.Point(251, 134)
        Me.gbEyeAndGating.Name = "gbEyeAndGating"
        Me.gbEyeAndGating.Size = New System.Drawing.Size(290, 113)
        Me.gbEyeAndGating.TabIndex = 7
        Me.gbEyeAndGating.TabStop = False
        Me.gbEyeAndGating.Text = "Eye and Gating"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.cbEyeLightOnDark)
        Me.Panel4.Controls.Add(Me.lblEye)
        Me.Panel4.Controls.Add(Me.cbEyeGating)
        Me.Panel4.Controls.Add(Me.cbAuto)
        Me.Panel4.Location = New System.Drawing.Point(11, 19)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(99, 78)
        Me.Panel4.TabIndex = 4
        '
        'cbEyeLightOnDark
        '
        Me.cbEyeLightOnDark.AutoSize = True
        Me.cbEyeLightOnDark.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbEyeLightOnDark.Location = New System.Drawing.Point(3, 18)
        Me.cbEyeLightOnDark.Name = "cbEyeLightOnDark"
        Me.cbEyeLightOnDark.Size = New System.Drawing.Size(90, 17)
        Me.cbEyeLightOnDark.TabIndex = 3
        Me.cbEyeLightOnDark.Text = "Light on Dark"
        Me.cbEyeLightOnDark.UseVisualStyleBackColor = True
        '
        'lblEye
        '
        Me.lblEye.AutoSize = True
        Me.lblEye.Location = New System.Drawing.Point(3, 2)
        Me.lblEye.Name = "lblEye"
        Me.lblEye.Size = New System.Drawing.Size(25, 13)
        Me.lblEye.TabIndex = 3
        Me.lblEye.Text = "Eye"
        '
        'cbEyeGating
        '
        Me.cbEyeGating.AutoSize = True
        Me.cbEyeGating.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbEyeGating.Location = New System.Drawing.Point(11, 35)
        Me.cbEyeGating.Name = "cbEyeGating"
        Me.cbEyeGating.Size = New System.Drawing.Size(82, 17)
        Me.cbEyeGating.TabIndex = 3
        Me.cbEyeGating.Text = "Ena. Gating"
        Me.cbEyeGating.UseVisualStyleBackColor = True
        '
        'cbAuto
        '
        Me.cbAuto.AutoSize = True
        Me.cbAuto.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbAuto.Location = New System.Drawing.Point(45, 53)
        Me.cbAuto.Name = "cbAuto"
        Me.cbAuto.Size = New System.Drawing.Size(48, 17)
        Me.cbAuto.TabIndex = 3
        Me.cbAuto.Text = "Auto"
        Me.cbAuto.UseVisualStyleBackColor = True
        '
        'nudGatesPerSync
        '
        Me.nudGatesPerSync.Location = New System.Drawing.Point(204, 75)
        Me.nudGatesPerSync.Name = "nudGatesPerSync"
        Me.nudGatesPerSync.Size = New System.Drawing.Size(76, 20)
        Me.nudGatesPerSync.TabIndex = 2
        Me.nudGatesPerSync.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'lblGatesPerSync
        '
        Me.lblGatesPerSync.AutoSize = True
        Me.lblGatesPerSync.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGatesPerSync.Location = New System.Drawing.Point(117, 77)
        Me.lblGatesPerSync.Name = "lblGatesPerSync"
        Me.lblGatesPerSync.Size = New System.Drawing.Size(81, 13)
        Me.lblGatesPerSync.TabIndex = 3
        Me.lblGatesPerSync.Text = "Gates Per Sync"
        Me.lblGatesPerSync.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEyeGateWidth
        '
        Me.lblEyeGateWidth.AutoSize = True
        Me.lblEyeGateWidth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEyeGateWidth.Location = New System.Drawing.Point(134, 51)
        Me.lblEyeGateWidth.Name = "lblEyeGateWidth"
        Me.lblEyeGateWidth.Size = New System.Drawing.Size(61, 13)
        Me.lblEyeGateWidth.TabIndex = 3
        Me.lblEyeGateWidth.Text = "Gate Width"
        Me.lblEyeGateWidth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEyeGateOffset
        '
        Me.lblEyeGateOffset.AutoSize = True
        Me.lblEyeGateOffset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEyeGateOffset.Location = New System.Drawing.Point(134, 25)
        Me.lblEyeGateOffset.Name = "lblEyeGateOffset"
        Me.lblEyeGateOffset.Size = New System.Drawing.Size(61, 13)
        Me.lblEyeGateOffset.TabIndex = 3
        Me.lblEyeGateOffset.Text = "Gate Offset"
        Me.lblEyeGateOffset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudEyeGateWidth
        '
        Me.nudEyeGateWidth.DecimalPlaces = 1
        Me.nudEyeGateWidth.Location = New System.Drawing.Point(204, 49)
        Me.nudEyeGateWidth.Name = "nudEyeGateWidth"
        Me.nudEyeGateWidth.Size = New System.Drawing.Size(76, 20)
        Me.nudEyeGateWidth.TabIndex = 2
        Me.nudEyeGateWidth.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'nudEyeGateOffset
        '
        Me.nudEyeGateOffset.DecimalPlaces = 1
        Me.nudEyeGateOffset.Location = New System.Drawing.Point(204, 23)
        Me.nudEyeGateOffset.Name = "nudEyeGateOffset"
        Me.nudEyeGateOffset.Size = New System.Drawing.Size(76, 20)
        Me.nudEyeGateOffset.TabIndex = 2
        Me.nudEyeGateOffset.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'gbSmoothing
        '
        Me.gbSmoothing.Controls.Add(Me.btnSmoothHelp)
        Me.gbSmoothing.Controls.Add(Me.lblSmooth)
        Me.gbSmoothing.Controls.Add(Me.nudAvgNum)
        Me.gbSmoothing.Controls.Add(Me.lblMinPrescaleVal)
        Me.gbSmoothing.Controls.Add(Me.nudMinPrescaleVal)
        Me.gbSmoothing.Controls.Add(Me.cbFixedAvg)
        Me.gbSmoothing.Location = New System.Drawing.Point(249, 49)
        Me.gbSmoothing.Name = "gbSmoothing"
        Me.gbSmoothing.Size = New System.Drawing.Size(290, 70)
        Me.gbSmoothing.TabIndex = 6
        Me.gbSmoothing.TabStop = False
        Me.gbSmoothing.Text = "Smoothing and Averaging"
        '
        'nudAvgNum
        '
        Me.nudAvgNum.Location = New System.Drawing.Point(205, 44)
        Me.nudAvgNum.Name = "nudAvgNum"
        Me.nudAvgNum.Size = New System.Drawing.Size(76, 20)
        Me.nudAvgNum.TabIndex = 2
        Me.nudAvgNum.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'lblMinPrescaleVal
        '
        Me.lblMinPrescaleVal.AutoSize = True
        Me.lblMinPrescaleVal.Location = New System.Drawing.Point(96, 21)
        Me.lblMinPrescaleVal.Name = "lblMinPrescaleVal"
        Me.lblMinPrescaleVal.Size = New System.Drawing.Size(101, 13)
        Me.lblMinPrescaleVal.TabIndex = 3
        Me.lblMinPrescaleVal.Text = "Min. Prescale Value"
        '
        'nudMinPrescaleVal
        '
        Me.nudMinPrescaleVal.Location = New System.Drawing.Point(205, 19)
        Me.nudMinPrescaleVal.Name = "nudMinPrescaleVal"
        Me.nudMinPrescaleVal.Size = New System.Drawing.Size(76, 20)
        Me.nudMinPrescaleVal.TabIndex = 2
        Me.nudMinPrescaleVal.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'cbFixedAvg
        '
        Me.cbFixedAvg.AutoSize = True
        Me.cbFixedAvg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbFixedAvg.Location = New System.Drawing.Point(11, 20)
        Me.cbFixedAvg.Name = "cbFixedAvg"
        Me.cbFixedAvg.Size = New System.Drawing.Size(76, 17)
        Me.cbFixedAvg.TabIndex = 3
        Me.cbFixedAvg.Text = "Fixed Avg."
        Me.cbFixedAvg.UseVisualStyleBackColor = True
        '
        'gbAlarms
        '
        Me.gbAlarms.Controls.Add(Me.Panel3)
        Me.gbAlarms.Controls.Add(Me.Panel2)
        Me.gbAlarms.Controls.Add(Me.lblIgnoreAfterRollChange)
        Me.gbAlarms.Controls.Add(Me.nudIgnoreAfterRollChange)
        Me.gbAlarms.Location = New System.Drawing.Point(24, 218)
        Me.gbAlarms.Name = "gbAlarms"
        Me.gbAlarms.Size = New System.Drawing.Size(208, 143)
        Me.gbAlarms.TabIndex = 5
        Me.gbAlarms.TabStop = False
        Me.gbAlarms.Text = "Alarms"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.cbWarnAlarmEna)
        Me.Panel3.Controls.Add(Me.nudWarnHigh)
        Me.Panel3.Controls.Add(Me.nudWarnLow)
        Me.Panel3.Location = New System.Drawing.Point(6, 87)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(196, 50)
        Me.Panel3.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Warning Alarms"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(99, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Low"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "High"
        '
        'cbWarnAlarmEna
        '
        Me.cbWarnAlarmEna.AutoSize = True
        Me.cbWarnAlarmEna.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbWarnAlarmEna.Location = New System.Drawing.Point(130, 3)
        Me.cbWarnAlarmEna.Name = "cbWarnAlarmEna"
        Me.cbWarnAlarmEna.Size = New System.Drawing.Size(59, 17)
        Me.cbWarnAlarmEna.TabIndex = 3
        Me.cbWarnAlarmEna.Text = "Enable"
        Me.cbWarnAlarmEna.UseVisualStyleBackColor = True
        '
        'nudWarnHigh
        '
        Me.nudWarnHigh.DecimalPlaces = 1
        Me.nudWarnHigh.Location = New System.Drawing.Point(30, 19)
        Me.nudWarnHigh.Name = "nudWarnHigh"
        Me.nudWarnHigh.Size = New System.Drawing.Size(72, 20)
        Me.nudWarnHigh.TabIndex = 2
        Me.nudWarnHigh.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'nudWarnLow
        '
        Me.nudWarnLow.DecimalPlaces = 1
        Me.nudWarnLow.Location = New System.Drawing.Point(123, 19)
        Me.nudWarnLow.Name = "nudWarnLow"
        Me.nudWarnLow.Size = New System.Drawing.Size(66, 20)
        Me.nudWarnLow.TabIndex = 2
        Me.nudWarnLow.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblLimitAlarms)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.cbLimitAlarmEna)
        Me.Panel2.Controls.Add(Me.nudLimitHigh)
        Me.Panel2.Controls.Add(Me.nudLimitLow)
        Me.Panel2.Location = New System.Drawing.Point(6, 38)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(196, 50)
        Me.Panel2.TabIndex = 4
        '
        'lblLimitAlarms
        '
        Me.lblLimitAlarms.AutoSize = True
        Me.lblLimitAlarms.Location = New System.Drawing.Point(3, 4)
        Me.lblLimitAlarms.Name = "lblLimitAlarms"
        Me.lblLimitAlarms.Size = New System.Drawing.Size(62, 13)
        Me.lblLimitAlarms.TabIndex = 3
        Me.lblLimitAlarms.Text = "Limit Alarms"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(99, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Low"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "High"
        '
        'cbLimitAlarmEna
        '
        Me.cbLimitAlarmEna.AutoSize = True
        Me.cbLimitAlarmEna.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbLimitAlarmEna.Location = New System.Drawing.Point(131, 3)
        Me.cbLimitAlarmEna.Name = "cbLimitAlarmEna"
        Me.cbLimitAlarmEna.Size = New System.Drawing.Size(59, 17)
        Me.cbLimitAlarmEna.TabIndex = 3
        Me.cbLimitAlarmEna.Text = "Enable"
        Me.cbLimitAlarmEna.UseVisualStyleBackColor = True
        '
        'nudLimitHigh
        '
        Me.nudLimitHigh.DecimalPlaces = 1
        Me.nudLimitHigh.Location = New System.Drawing.Point(30, 19)
        Me.nudLimitHigh.Name = "nudLimitHigh"
        Me.nudLimitHigh.Size = New System.Drawing.Size(72, 20)
        Me.nudLimitHigh.TabIndex = 2
        Me.nudLimitHigh.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'nudLimitLow
        '
        Me.nudLimitLow.DecimalPlaces = 1
        Me.nudLimitLow.Location = New System.Drawing.Point(123, 19)
        Me.nudLimitLow.Name = "nudLimitLow"
        Me.nudLimitLow.Size = New System.Drawing.Size(66, 20)
        Me.nudLimitLow.TabIndex = 2
        Me.nudLimitLow.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'lblIgnoreAfterRollChange
        '
        Me.lblIgnoreAfterRollChange.AutoSize = True
        Me.lblIgnoreAfterRollChange.Location = New System.Drawing.Point(6, 14)
        Me.lblIgnoreAfterRollChange.Name = "lblIgnoreAfterRollChange"
        Me.lblIgnoreAfterRollChange.Size = New System.Drawing.Size(108, 13)
        Me.lblIgnoreAfterRollChange.TabIndex = 3
        Me.lblIgnoreAfterRollChange.Text = "Ignore After Roll Cng."
        '
        'nudIgnoreAfterRollChange
        '
        Me.nudIgnoreAfterRollChange.DecimalPlaces = 1
        Me.nudIgnoreAfterRollChange.Location = New System.Drawing.Point(114, 12)
        Me.nudIgnoreAfterRollChange.Name = "nudIgnoreAfterRollChange"
        Me.nudIgnoreAfterRollChange.Size = New System.Drawing.Size(76, 20)
        Me.nudIgnoreAfterRollChange.TabIndex = 2
        Me.nudIgnoreAfterRollChange.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'gbCalibration
        '
        Me.gbCalibration.Controls.Add(Me.lblChartCal)
        Me.gbCalibration.Controls.Add(Me.lblChartWidth)
        Me.gbCalibration.Controls.Add(Me.lblPWMspan)
        Me.gbCalibration.Controls.Add(Me.nudChartCal)
        Me.gbCalibration.Controls.Add(Me.lblWheelFactor)
        Me.gbCalibration.Controls.Add(Me.nudChartWidth)
        Me.gbCalibration.Controls.Add(Me.nudPWMspan)
        Me.gbCalibration.Controls.Add(Me.nudWheelFactor)
        Me.gbCalibration.Location = New System.Drawing.Point(22, 92)
        Me.gbCalibration.Name = "gbCalibration"
        Me.gbCalibration.Size = New System.Drawing.Size(210, 117)
        Me.gbCalibration.TabIndex = 4
        Me.gbCalibration.TabStop = False
        Me.gbCalibration.Text = "Calibration"
        '
        'lblChartCal
        '
        Me.lblChartCal.AutoSize = True
        Me.lblChartCal.Location = New System.Drawing.Point(19, 91)
        Me.lblChartCal.Name = "lblChartCal"
        Me.lblChartCal.Size = New System.Drawing.Size(53, 13)
        Me.lblChartCal.TabIndex = 3
        Me.lblChartCal.Text = "Chart Cal."
        '
        'lblChartWidth
        '
        Me.lblChartWidth.AutoSize = True
        Me.lblChartWidth.Location = New System.Drawing.Point(10, 67)
        Me.lblChartWidth.Name = "lblChartWidth"
        Me.lblChartWidth.Size = New System.Drawing.Size(63, 13)
        Me.lblChartWidth.TabIndex = 3
        Me.lblChartWidth.Text = "Chart Width"
        '
        'lblPWMspan
        '
        Me.lblPWMspan.AutoSize = True
        Me.lblPWMspan.Location = New System.Drawing.Point(13, 44)
        Me.lblPWMspan.Name = "lblPWMspan"
        Me.lblPWMspan.Size = New System.Drawing.Size(60, 13)
        Me.lblPWMspan.TabIndex = 3
        Me.lblPWMspan.Text = "PWM span"
        '
        'nudChartCal
        '
        Me.nudChartCal.DecimalPlaces = 1
        Me.nudChartCal.Location = New System.Drawing.Point(79, 88)
        Me.nudChartCal.Name = "nudChartCal"
        Me.nudChartCal.Size = New System.Drawing.Size(76, 20)
        Me.nudChartCal.TabIndex = 2
        Me.nudChartCal.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'lblWheelFactor
        '
        Me.lblWheelFactor.AutoSize = True
        Me.lblWheelFactor.Location = New System.Drawing.Point(5, 21)
        Me.lblWheelFactor.Name = "lblWheelFactor"
        Me.lblWheelFactor.Size = New System.Drawing.Size(68, 13)
        Me.lblWheelFactor.TabIndex = 3
        Me.lblWheelFactor.Text = "WheelFactor"
        '
        'nudChartWidth
        '
        Me.nudChartWidth.DecimalPlaces = 1
        Me.nudChartWidth.Location = New System.Drawing.Point(79, 65)
        Me.nudChartWidth.Name = "nudChartWidth"
        Me.nudChartWidth.Size = New System.Drawing.Size(76, 20)
        Me.nudChartWidth.TabIndex = 2
        Me.nudChartWidth.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'nudPWMspan
        '
        Me.nudPWMspan.DecimalPlaces = 1
        Me.nudPWMspan.Location = New System.Drawing.Point(79, 42)
        Me.nudPWMspan.Name = "nudPWMspan"
        Me.nudPWMspan.Size = New System.Drawing.Size(76, 20)
        Me.nudPWMspan.TabIndex = 2
        Me.nudPWMspan.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'nudWheelFactor
        '
        Me.nudWheelFactor.DecimalPlaces = 1
        Me.nudWheelFactor.Location = New System.Drawing.Point(79, 19)
        Me.nudWheelFactor.Name = "nudWheelFactor"
        Me.nudWheelFactor.Size = New System.Drawing.Size(76, 20)
        Me.nudWheelFactor.TabIndex = 2
        Me.nudWheelFactor.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'gbTargetVal
        '
        Me.gbTargetVal.Controls.Add(Me.nudTargetValue)
        Me.gbTargetVal.Location = New System.Drawing.Point(22, 49)
        Me.gbTargetVal.Name = "gbTargetVal"
        Me.gbTargetVal.Size = New System.Drawing.Size(210, 37)
        Me.gbTargetVal.TabIndex = 3
        Me.gbTargetVal.TabStop = False
        Me.gbTargetVal.Text = "Target Value"
        '
        'nudTargetValue
        '
        Me.nudTargetValue.DecimalPlaces = 1
        Me.nudTargetValue.Location = New System.Drawing.Point(77, 11)
        Me.nudTargetValue.Name = "nudTargetValue"
        Me.nudTargetValue.Size = New System.Drawing.Size(76, 20)
        Me.nudTargetValue.TabIndex = 2
        Me.nudTargetValue.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'lblName2
        '
        Me.lblName2.AutoSize = True
        Me.lblName2.Location = New System.Drawing.Point(14, 23)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(35, 13)
        Me.lblName2.TabIndex = 1
        Me.lblName2.Text = "Name"
        '
        'tbRecipeDesc2
        '
        Me.tbRecipeDesc2.Location = New System.Drawing.Point(190, 18)
        Me.tbRecipeDesc2.MaxLength = 39
        Me.tbRecipeDesc2.Name = "tbRecipeDesc2"
        Me.tbRecipeDesc2.Size = New System.Drawing.Size(259, 20)
        Me.tbRecipeDesc2.TabIndex = 0
        '
        'tbRecipeName2
        '
        Me.tbRecipeName2.Location = New System.Drawing.Point(57, 18)
        Me.tbRecipeName2.MaxLength = 10
        Me.tbRecipeName2.Name = "tbRecipeName2"
        Me.tbRecipeName2.Size = New System.Drawing.Size(125, 20)
        Me.tbRecipeName2.TabIndex = 0
        '
        'tbRemoteIPAddr
        '
        Me.tbRemoteIPAddr.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbRemoteIPAddr.Location = New System.Drawing.Point(35, 21)
        Me.tbRemoteIPAddr.Name = "tbRemoteIPAddr"
        Me.tbRemoteIPAddr.Size = New System.Drawing.Size(115, 20)
        Me.tbRemoteIPAddr.TabIndex = 0
        '
        'lblP
        '
        Me.lblP.AutoSize = True
        Me.lblP.Location = New System.Drawing.Point(12, 24)
        Me.lblP.Name = "lblP"
        Me.lblP.Size = New System.Drawing.Size(17, 13)
        Me.lblP.TabIndex = 2
        Me.lblP.Text = "IP"
        '
        'gbRemoteAddr
        '
        Me.gbRemoteAddr.BackColor = System.Drawing.Color.Silver
        Me.gbRemoteAddr.Controls.Add(Me.tbRemoteID)
        Me.gbRemoteAddr.Controls.Add(Me.tbRemotePort)
        Me.gbRemoteAddr.Controls.Add(Me.tbRemoteIPAddr)
        Me.gbRemoteAddr.Controls.Add(Me.lblID)
        Me.gbRemoteAddr.Controls.Add(Me.lblPort)
        Me.gbRemoteAddr.Controls.Add(Me.lblP)
        Me.gbRemoteAddr.Enabled = False
        Me.gbRemoteAddr.Location = New System.Drawing.Point(24, 508)
        Me.gbRemoteAddr.Name = "gbRemoteAddr"
        Me.gbRemoteAddr.Size = New System.Drawing.Size(353, 52)
        Me.gbRemoteAddr.TabIndex = 3
        Me.gbRemoteAddr.TabStop = False
        Me.gbRemoteAddr.Text = "Remote Address"
        '
        'tbRemoteID
        '
        Me.tbRemoteID.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbRemoteID.Location = New System.Drawing.Point(279, 21)
        Me.tbRemoteID.Name = "tbRemoteID"
        Me.tbRemoteID.Size = New System.Drawing.Size(59, 20)
        Me.tbRemoteID.TabIndex = 0
        '
        'tbRemotePort
        '
        Me.tbRemotePort.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbRemotePort.Location = New System.Drawing.Point(194, 21)
        Me.tbRemotePort.Name = "tbRemotePort"
        Me.tbRemotePort.Size = New System.Drawing.Size(49, 20)
        Me.tbRemotePort.TabIndex = 0
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(249, 24)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(24, 13)
        Me.lblID.TabIndex = 2
        Me.lblID.Text = "I.D."
        '
        'lblPort
        '
        Me.lblPort.AutoSize = True
        Me.lblPort.Location = New System.Drawing.Point(162, 24)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(26, 13)
        Me.lblPort.TabIndex = 2
        Me.lblPort.Text = "Port"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.gbRemoteAddr)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Controls.Add(Me.tcSelectTab)
        Me.Panel1.Location = New System.Drawing.Point(15, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(711, 575)
        Me.Panel1.TabIndex = 4
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(611, 521)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(79, 39)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Exit"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle.Location = New System.Drawing.Point(137, 18)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(363, 25)
        Me.lblTitle.TabIndex = 4
        Me.lblTitle.Text = "Dynaview III - Modbus Test Panel"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'lblSmooth
        '
        Me.lblSmooth.AutoSize = True
        Me.lblSmooth.Location = New System.Drawing.Point(96, 46)
        Me.lblSmooth.Name = "lblSmooth"
        Me.lblSmooth.Size = New System.Drawing.Size(90, 13)
        Me.lblSmooth.TabIndex = 4
        Me.lblSmooth.Text = "Images to smooth"
        '
        'btnSmoothHelp
        '
        Me.btnSmoothHelp.Location = New System.Drawing.Point(18, 43)
        Me.btnSmoothHelp.Name = "btnSmoothHelp"
        Me.btnSmoothHelp.Size = New System.Drawing.Size(68, 21)
        Me.btnSmoothHelp.TabIndex = 5
        Me.btnSmoothHelp.Text = "Help"
        Me.btnSmoothHelp.UseVisualStyleBackColor = True
        '
        'btnReportHelp
        '
        Me.btnReportHelp.Location = New System.Drawing.Point(126, 64)
        Me.btnReportHelp.Name = "btnReportHelp"
        Me.btnReportHelp.Size = New System.Drawing.Size(68, 21)
        Me.btnReportHelp.TabIndex = 5
        Me.btnReportHelp.Text = "Help"
        Me.btnReportHelp.UseVisualStyleBackColor = True
        '
        'DynaviewModbusClient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(738, 609)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Test"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test Dynaview Modbus"
        Me.tcSelectTab.ResumeLayout(False)
        Me.DataTab.ResumeLayout(False)
        Me.gbDynaviewData.ResumeLayout(False)
        Me.gbDynaviewData.PerformLayout()
        Me.RecipeTab.ResumeLayout(False)
        Me.RecipeTab.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbRecipe.ResumeLayout(False)
        Me.gbRecipe.PerformLayout()
        Me.gbUnits.ResumeLayout(False)
        Me.gbUnits.PerformLayout()
        Me.gbReports.ResumeLayout(False)
        Me.gbReports.PerformLayout()
        CType(Me.nudHowMany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudReportInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbEyeAndGating.ResumeLayout(False)
        Me.gbEyeAndGating.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.nudGatesPerSync, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEyeGateWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEyeGateOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSmoothing.ResumeLayout(False)
        Me.gbSmoothing.PerformLayout()
        CType(Me.nudAvgNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMinPrescaleVal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAlarms.ResumeLayout(False)
        Me.gbAlarms.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.nudWarnHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWarnLow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.nudLimitHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLimitLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudIgnoreAfterRollChange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCalibration.ResumeLayout(False)
        Me.gbCalibration.PerformLayout()
        CType(Me.nudChartCal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudChartWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPWMspan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWheelFactor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTargetVal.ResumeLayout(False)
        CType(Me.nudTargetValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbRemoteAddr.ResumeLayout(False)
        Me.gbRemoteAddr.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcSelectTab As System.Windows.Forms.TabControl
    Friend WithEvents DataTab As System.Windows.Forms.TabPage
    Friend WithEvents btnNewRoll As System.Windows.Forms.Button
    Friend WithEvents btnAckAlarm As System.Windows.Forms.Button
    Friend WithEvents gbDynaviewData As System.Windows.Forms.GroupBox
    Friend WithEvents lblRollStartTime As System.Windows.Forms.Label
    Friend WithEvents lblRollName As System.Windows.Forms.Label
    Friend WithEvents lblJobName As System.Windows.Forms.Label
    Friend WithEvents lblFolderName As System.Windows.Forms.Label
    Friend WithEvents lblRecipeName As System.Windows.Forms.Label
    Friend WithEvents lblWebSpeed As System.Windows.Forms.Label
    Friend WithEvents lblRollLen As System.Windows.Forms.Label
    Friend WithEvents lblAvgOver As System.Windows.Forms.Label
    Friend WithEvents lblAlarm As System.Windows.Forms.Label
    Friend WithEvents lblImageCnt As System.Windows.Forms.Label
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents lblLength As System.Windows.Forms.Label
    Friend WithEvents cbEcho As System.Windows.Forms.CheckBox
    Friend WithEvents cbHeartbeat As System.Windows.Forms.CheckBox
    Friend WithEvents cbDataSteady As System.Windows.Forms.CheckBox
    Friend WithEvents cbDataPause As System.Windows.Forms.CheckBox
    Friend WithEvents cbSavingData As System.Windows.Forms.CheckBox
    Friend WithEvents tbTargetUnits As System.Windows.Forms.TextBox
    Friend WithEvents tbWebSpdUnits As System.Windows.Forms.TextBox
    Friend WithEvents tbRollLenUnits As System.Windows.Forms.TextBox
    Friend WithEvents tbLenUnits As System.Windows.Forms.TextBox
    Friend WithEvents tbAvgOver As System.Windows.Forms.TextBox
    Friend WithEvents tbTarget As System.Windows.Forms.TextBox
    Friend WithEvents tbImageCount As System.Windows.Forms.TextBox
    Friend WithEvents tbFolderDesc As System.Windows.Forms.TextBox
    Friend WithEvents tbRecipeDesc As System.Windows.Forms.TextBox
    Friend WithEvents tbRollStartTime As System.Windows.Forms.TextBox
    Friend WithEvents tbRollName As System.Windows.Forms.TextBox
    Friend WithEvents tbJobName As System.Windows.Forms.TextBox
    Friend WithEvents tbFolderName As System.Windows.Forms.TextBox
    Friend WithEvents tbRecipeName As System.Windows.Forms.TextBox
    Friend WithEvents tbWebSpeed As System.Windows.Forms.TextBox
    Friend WithEvents tbRollLength As System.Windows.Forms.TextBox
    Friend WithEvents tbAlarm As System.Windows.Forms.TextBox
    Friend WithEvents tbLength As System.Windows.Forms.TextBox
    Friend WithEvents RecipeTab As System.Windows.Forms.TabPage
    Friend WithEvents gbRecipe As System.Windows.Forms.GroupBox
    Friend WithEvents gbCalibration As System.Windows.Forms.GroupBox
    Friend WithEvents lblLimitAlarms As System.Windows.Forms.Label
    Friend WithEvents lblChartWidth As System.Windows.Forms.Label
    Friend WithEvents lblPWMspan As System.Windows.Forms.Label
    Friend WithEvents lblWheelFactor As System.Windows.Forms.Label
    Friend WithEvents nudChartCal As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudChartWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudPWMspan As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudWheelFactor As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbTargetVal As System.Windows.Forms.GroupBox
    Friend WithEvents nudTargetValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents tbRecipeDesc2 As System.Windows.Forms.TextBox
    Friend WithEvents tbRecipeName2 As System.Windows.Forms.TextBox
    Friend WithEvents tbRemoteIPAddr As System.Windows.Forms.TextBox
    Friend WithEvents lblP As System.Windows.Forms.Label
    Friend WithEvents gbRemoteAddr As System.Windows.Forms.GroupBox
    Friend WithEvents tbRemoteID As System.Windows.Forms.TextBox
    Friend WithEvents tbRemotePort As System.Windows.Forms.TextBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents gbAlarms As System.Windows.Forms.GroupBox
    Friend WithEvents cbLimitAlarmEna As System.Windows.Forms.CheckBox
    Friend WithEvents nudLimitHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLimitLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudIgnoreAfterRollChange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbWarnAlarmEna As System.Windows.Forms.CheckBox
    Friend WithEvents nudWarnHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudWarnLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblIgnoreAfterRollChange As System.Windows.Forms.Label
    Friend WithEvents gbReports As System.Windows.Forms.GroupBox
    Friend WithEvents gbEyeAndGating As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cbEyeLightOnDark As System.Windows.Forms.CheckBox
    Friend WithEvents lblEye As System.Windows.Forms.Label
    Friend WithEvents cbEyeGating As System.Windows.Forms.CheckBox
    Friend WithEvents cbAuto As System.Windows.Forms.CheckBox
    Friend WithEvents nudGatesPerSync As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGatesPerSync As System.Windows.Forms.Label
    Friend WithEvents lblEyeGateWidth As System.Windows.Forms.Label
    Friend WithEvents lblEyeGateOffset As System.Windows.Forms.Label
    Friend WithEvents nudEyeGateWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudEyeGateOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbSmoothing As System.Windows.Forms.GroupBox
    Friend WithEvents nudAvgNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMinPrescaleVal As System.Windows.Forms.Label
    Friend WithEvents nudMinPrescaleVal As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbFixedAvg As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents gbUnits As System.Windows.Forms.GroupBox
    Friend WithEvents cbSpeedUnits As System.Windows.Forms.ComboBox
    Friend WithEvents cbLenUnits As System.Windows.Forms.ComboBox
    Friend WithEvents lblSpdUnits As System.Windows.Forms.Label
    Friend WithEvents lblLenUnits As System.Windows.Forms.Label
    Friend WithEvents cbContReports As System.Windows.Forms.CheckBox
    Friend WithEvents cbGraphicRpt As System.Windows.Forms.CheckBox
    Friend WithEvents cbTextRpt As System.Windows.Forms.CheckBox
    Friend WithEvents lblNumSamples As System.Windows.Forms.Label
    Friend WithEvents lblRptInterval As System.Windows.Forms.Label
    Friend WithEvents cbKeepData As System.Windows.Forms.CheckBox
    Friend WithEvents nudHowMany As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudReportInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblChartCal As System.Windows.Forms.Label
    Friend WithEvents tbLenIdx As System.Windows.Forms.TextBox
    Friend WithEvents tbSpdIdx As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents cbAlarmActive As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbModbusEna As System.Windows.Forms.CheckBox
    Friend WithEvents btnPutRecipe As System.Windows.Forms.Button
    Friend WithEvents cbLoadRecipeErr As System.Windows.Forms.CheckBox
    Friend WithEvents btnMakeActive As System.Windows.Forms.Button
    Friend WithEvents lblSmooth As System.Windows.Forms.Label
    Friend WithEvents btnSmoothHelp As System.Windows.Forms.Button
    Friend WithEvents btnReportHelp As System.Windows.Forms.Button
    Private toolTip1 As New System.Windows.Forms.ToolTip()

End Class
