Namespace Roller_Derby_Scoreboard_Pro
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmController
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmController))
        Me.btnScoreHomePlus1 = New System.Windows.Forms.Button
        Me.btnScoreVisitorPlus1 = New System.Windows.Forms.Button
        Me.btnPeriodPlus1 = New System.Windows.Forms.Button
        Me.btnPeriodMinus1 = New System.Windows.Forms.Button
        Me.btnStartStopPeriodClock = New System.Windows.Forms.Button
        Me.btnResetClock = New System.Windows.Forms.Button
        Me.tsPeriodTime = New GALRARIX.Options.TimeSelect
        Me.btnSetTime = New System.Windows.Forms.Button
        Me.shpInner = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.shpOuter = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.ledtPenaltyTimeVisitor2 = New MD.LED.LEDTime
        Me.lblPenaltyTimeVisitor = New System.Windows.Forms.Label
        Me.ledtPenaltyTimeVisitor1 = New MD.LED.LEDTime
        Me.ledtPenaltyTimeHome2 = New MD.LED.LEDTime
        Me.lblPenaltyTimeHome = New System.Windows.Forms.Label
        Me.ledtPenaltyTimeHome1 = New MD.LED.LEDTime
        Me.picScoreboardLogo = New System.Windows.Forms.PictureBox
        Me.lblPeriod = New System.Windows.Forms.Label
        Me.picTeamLogoVisitor = New System.Windows.Forms.PictureBox
        Me.lblTeamNameVisitor = New System.Windows.Forms.Label
        Me.picTeamLogoHome = New System.Windows.Forms.PictureBox
        Me.lblTeamNameHome = New System.Windows.Forms.Label
        Me.lblCreatedBy = New System.Windows.Forms.Label
        Me.lednPeriod = New MD.LED.LEDNumber
        Me.lednScoreVisitor = New MD.LED.LEDNumber
        Me.lednScoreHome = New MD.LED.LEDNumber
        Me.ledtPeriodTime = New MD.LED.LEDTime
        Me.MyHighlight = New MD.Common.Highlight
        Me.tsPenaltyEditTime = New GALRARIX.Options.TimeSelect
        Me.btnPenaltyEditSave = New System.Windows.Forms.Button
        Me.btnNewPenaltyHome = New System.Windows.Forms.Button
        Me.btnEditPenaltyHome = New System.Windows.Forms.Button
        Me.btnDeletePenaltyHome = New System.Windows.Forms.Button
        Me.btnNewPenaltyVisitor = New System.Windows.Forms.Button
        Me.btnEditPenaltyVisitor = New System.Windows.Forms.Button
        Me.btnDeletePenaltyVisitor = New System.Windows.Forms.Button
        Me.dgvPenaltyListHome = New System.Windows.Forms.DataGridView
        Me.colHomePlayer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colHomePenalty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvPenaltyListVisitor = New System.Windows.Forms.DataGridView
        Me.colVisitorPlayer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVisitorPenalty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnScoreHomeMinus1 = New System.Windows.Forms.Button
        Me.btnScoreVisitorMinus1 = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.ledtJamTime = New MD.LED.LEDTime
        Me.lblJamTime = New System.Windows.Forms.Label
        Me.btnSetJam = New System.Windows.Forms.Button
        Me.tsJamTime = New GALRARIX.Options.TimeSelect
        Me.btnResetJamClock = New System.Windows.Forms.Button
        Me.btnStartStopJamClock = New System.Windows.Forms.Button
        Me.btnNewGame = New System.Windows.Forms.Button
        Me.btnTOLVisitorMinus1 = New System.Windows.Forms.Button
        Me.btnTOLVisitorPlus1 = New System.Windows.Forms.Button
        Me.btnTOLHomeMinus1 = New System.Windows.Forms.Button
        Me.btnTOLHomePlus1 = New System.Windows.Forms.Button
        Me.cboJammerNameVisitor = New System.Windows.Forms.ComboBox
        Me.cboJammerNameHome = New System.Windows.Forms.ComboBox
        Me.txtJammerNameVisitor = New System.Windows.Forms.TextBox
        Me.txtJammerNameHome = New System.Windows.Forms.TextBox
        Me.picScoreboardLogoJammersTOL = New System.Windows.Forms.PictureBox
        Me.lednTOLVisitor = New MD.LED.LEDNumber
        Me.lednTOLHome = New MD.LED.LEDNumber
        Me.lblTOLVisitor = New System.Windows.Forms.Label
        Me.lblTOLHome = New System.Windows.Forms.Label
        Me.lblJammerVisitor = New System.Windows.Forms.Label
        Me.lblJammerHome = New System.Windows.Forms.Label
        Me.lblJammerLead = New System.Windows.Forms.Label
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.shpJammerLeadVisitor = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.shpJammerLeadHome = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.btnClockSwitch = New System.Windows.Forms.Button
        Me.lblJamNumber = New System.Windows.Forms.Label
        Me.lednJamNumber = New MD.LED.LEDNumber
        Me.btnJamNumberMinus1 = New System.Windows.Forms.Button
        Me.btnJamNumberPlus1 = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnOptions = New System.Windows.Forms.Button
        Me.psBottom = New MD.Common.PanelStack
        Me.pspPenalties = New MD.Common.PanelStackPanel
        Me.pspJammersTOL = New MD.Common.PanelStackPanel
        CType(Me.picScoreboardLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTeamLogoVisitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTeamLogoHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPenaltyListHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPenaltyListVisitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picScoreboardLogoJammersTOL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.psBottom.SuspendLayout()
        Me.pspPenalties.SuspendLayout()
        Me.pspJammersTOL.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnScoreHomePlus1
        '
        Me.btnScoreHomePlus1.BackColor = System.Drawing.Color.Transparent
        Me.btnScoreHomePlus1.Location = New System.Drawing.Point(225, 66)
        Me.btnScoreHomePlus1.Name = "btnScoreHomePlus1"
        Me.btnScoreHomePlus1.Size = New System.Drawing.Size(62, 42)
        Me.btnScoreHomePlus1.TabIndex = 10
        Me.btnScoreHomePlus1.TabStop = False
        Me.btnScoreHomePlus1.Text = "+ 1"
        Me.btnScoreHomePlus1.UseVisualStyleBackColor = True
        '
        'btnScoreVisitorPlus1
        '
        Me.btnScoreVisitorPlus1.BackColor = System.Drawing.Color.Transparent
        Me.btnScoreVisitorPlus1.Location = New System.Drawing.Point(666, 66)
        Me.btnScoreVisitorPlus1.Name = "btnScoreVisitorPlus1"
        Me.btnScoreVisitorPlus1.Size = New System.Drawing.Size(62, 42)
        Me.btnScoreVisitorPlus1.TabIndex = 12
        Me.btnScoreVisitorPlus1.TabStop = False
        Me.btnScoreVisitorPlus1.Text = "+ 1"
        Me.btnScoreVisitorPlus1.UseVisualStyleBackColor = True
        '
        'btnPeriodPlus1
        '
        Me.btnPeriodPlus1.BackColor = System.Drawing.Color.Transparent
        Me.btnPeriodPlus1.Location = New System.Drawing.Point(696, 206)
        Me.btnPeriodPlus1.Name = "btnPeriodPlus1"
        Me.btnPeriodPlus1.Size = New System.Drawing.Size(58, 48)
        Me.btnPeriodPlus1.TabIndex = 28
        Me.btnPeriodPlus1.TabStop = False
        Me.btnPeriodPlus1.Text = "+ 1"
        Me.btnPeriodPlus1.UseVisualStyleBackColor = True
        '
        'btnPeriodMinus1
        '
        Me.btnPeriodMinus1.BackColor = System.Drawing.Color.Transparent
        Me.btnPeriodMinus1.Location = New System.Drawing.Point(696, 263)
        Me.btnPeriodMinus1.Name = "btnPeriodMinus1"
        Me.btnPeriodMinus1.Size = New System.Drawing.Size(58, 23)
        Me.btnPeriodMinus1.TabIndex = 29
        Me.btnPeriodMinus1.TabStop = False
        Me.btnPeriodMinus1.Text = "- 1"
        Me.btnPeriodMinus1.UseVisualStyleBackColor = True
        '
        'btnStartStopPeriodClock
        '
        Me.btnStartStopPeriodClock.BackColor = System.Drawing.Color.Transparent
        Me.btnStartStopPeriodClock.Location = New System.Drawing.Point(542, 27)
        Me.btnStartStopPeriodClock.Name = "btnStartStopPeriodClock"
        Me.btnStartStopPeriodClock.Size = New System.Drawing.Size(97, 45)
        Me.btnStartStopPeriodClock.TabIndex = 3
        Me.btnStartStopPeriodClock.TabStop = False
        Me.btnStartStopPeriodClock.Text = "Start / Stop"
        Me.btnStartStopPeriodClock.UseVisualStyleBackColor = True
        '
        'btnResetClock
        '
        Me.btnResetClock.BackColor = System.Drawing.Color.Transparent
        Me.btnResetClock.Location = New System.Drawing.Point(542, 90)
        Me.btnResetClock.Name = "btnResetClock"
        Me.btnResetClock.Size = New System.Drawing.Size(97, 23)
        Me.btnResetClock.TabIndex = 4
        Me.btnResetClock.TabStop = False
        Me.btnResetClock.Text = "Reset"
        Me.btnResetClock.UseVisualStyleBackColor = True
        '
        'tsPeriodTime
        '
        Me.tsPeriodTime.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodTime.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodTime.BoxWidthHours = 40
        Me.tsPeriodTime.BoxWidthMinutes = 40
        Me.tsPeriodTime.BoxWidthSeconds = 40
        Me.tsPeriodTime.LabelWidth = 0
        Me.tsPeriodTime.Location = New System.Drawing.Point(382, 122)
        Me.tsPeriodTime.MaxHours = 0
        Me.tsPeriodTime.MaxMinutes = 99
        Me.tsPeriodTime.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsPeriodTime.Name = "tsPeriodTime"
        Me.tsPeriodTime.Size = New System.Drawing.Size(90, 20)
        Me.tsPeriodTime.TabIndex = 5
        Me.tsPeriodTime.TabStop = False
        Me.tsPeriodTime.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPeriodTime.TimeLabel = ""
        '
        'btnSetTime
        '
        Me.btnSetTime.BackColor = System.Drawing.Color.Transparent
        Me.btnSetTime.Location = New System.Drawing.Point(478, 121)
        Me.btnSetTime.Name = "btnSetTime"
        Me.btnSetTime.Size = New System.Drawing.Size(47, 23)
        Me.btnSetTime.TabIndex = 6
        Me.btnSetTime.TabStop = False
        Me.btnSetTime.Text = "Set"
        Me.btnSetTime.UseVisualStyleBackColor = True
        '
        'shpInner
        '
        Me.shpInner.BorderColor = System.Drawing.Color.White
        Me.shpInner.BorderWidth = 7
        Me.shpInner.CornerRadius = 15
        Me.shpInner.Location = New System.Drawing.Point(302, 14)
        Me.shpInner.Name = "shpInner"
        Me.shpInner.SelectionColor = System.Drawing.Color.Transparent
        Me.shpInner.Size = New System.Drawing.Size(348, 140)
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.shpInner, Me.shpOuter})
        Me.ShapeContainer1.Size = New System.Drawing.Size(952, 532)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'shpOuter
        '
        Me.shpOuter.BorderColor = System.Drawing.Color.White
        Me.shpOuter.BorderWidth = 7
        Me.shpOuter.Location = New System.Drawing.Point(15, 14)
        Me.shpOuter.Name = "shpOuter"
        Me.shpOuter.SelectionColor = System.Drawing.Color.Transparent
        Me.shpOuter.Size = New System.Drawing.Size(922, 505)
        '
        'ledtPenaltyTimeVisitor2
        '
        Me.ledtPenaltyTimeVisitor2.BackColor = System.Drawing.Color.Black
        Me.ledtPenaltyTimeVisitor2.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtPenaltyTimeVisitor2.FontSize = 75
        Me.ledtPenaltyTimeVisitor2.ForeColor = System.Drawing.Color.Red
        Me.ledtPenaltyTimeVisitor2.Location = New System.Drawing.Point(726, 136)
        Me.ledtPenaltyTimeVisitor2.Name = "ledtPenaltyTimeVisitor2"
        Me.ledtPenaltyTimeVisitor2.PaddingHoriz = 5
        Me.ledtPenaltyTimeVisitor2.PaddingSeparator = 10
        Me.ledtPenaltyTimeVisitor2.PaddingVertical = 5
        Me.ledtPenaltyTimeVisitor2.Parts = New Long() {CType(9, Long), CType(99, Long)}
        Me.ledtPenaltyTimeVisitor2.SeparatorColor = System.Drawing.Color.White
        Me.ledtPenaltyTimeVisitor2.ShowSeparators = True
        Me.ledtPenaltyTimeVisitor2.Size = New System.Drawing.Size(174, 85)
        Me.ledtPenaltyTimeVisitor2.Spacing = 10
        Me.ledtPenaltyTimeVisitor2.TabIndex = 11
        Me.ledtPenaltyTimeVisitor2.Text = "9:23"
        Me.ledtPenaltyTimeVisitor2.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'lblPenaltyTimeVisitor
        '
        Me.lblPenaltyTimeVisitor.AutoSize = True
        Me.lblPenaltyTimeVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPenaltyTimeVisitor.ForeColor = System.Drawing.Color.White
        Me.lblPenaltyTimeVisitor.Location = New System.Drawing.Point(767, 0)
        Me.lblPenaltyTimeVisitor.Name = "lblPenaltyTimeVisitor"
        Me.lblPenaltyTimeVisitor.Size = New System.Drawing.Size(92, 29)
        Me.lblPenaltyTimeVisitor.TabIndex = 1
        Me.lblPenaltyTimeVisitor.Text = "Penalty"
        Me.lblPenaltyTimeVisitor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPenaltyTimeVisitor.UseMnemonic = False
        '
        'ledtPenaltyTimeVisitor1
        '
        Me.ledtPenaltyTimeVisitor1.BackColor = System.Drawing.Color.Black
        Me.ledtPenaltyTimeVisitor1.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtPenaltyTimeVisitor1.FontSize = 75
        Me.ledtPenaltyTimeVisitor1.ForeColor = System.Drawing.Color.Red
        Me.ledtPenaltyTimeVisitor1.Location = New System.Drawing.Point(726, 38)
        Me.ledtPenaltyTimeVisitor1.Name = "ledtPenaltyTimeVisitor1"
        Me.ledtPenaltyTimeVisitor1.PaddingHoriz = 5
        Me.ledtPenaltyTimeVisitor1.PaddingSeparator = 10
        Me.ledtPenaltyTimeVisitor1.PaddingVertical = 5
        Me.ledtPenaltyTimeVisitor1.Parts = New Long() {CType(9, Long), CType(99, Long)}
        Me.ledtPenaltyTimeVisitor1.SeparatorColor = System.Drawing.Color.White
        Me.ledtPenaltyTimeVisitor1.ShowSeparators = True
        Me.ledtPenaltyTimeVisitor1.Size = New System.Drawing.Size(174, 85)
        Me.ledtPenaltyTimeVisitor1.Spacing = 10
        Me.ledtPenaltyTimeVisitor1.TabIndex = 10
        Me.ledtPenaltyTimeVisitor1.Text = "9:23"
        Me.ledtPenaltyTimeVisitor1.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'ledtPenaltyTimeHome2
        '
        Me.ledtPenaltyTimeHome2.BackColor = System.Drawing.Color.Black
        Me.ledtPenaltyTimeHome2.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtPenaltyTimeHome2.FontSize = 75
        Me.ledtPenaltyTimeHome2.ForeColor = System.Drawing.Color.Red
        Me.ledtPenaltyTimeHome2.Location = New System.Drawing.Point(6, 136)
        Me.ledtPenaltyTimeHome2.Name = "ledtPenaltyTimeHome2"
        Me.ledtPenaltyTimeHome2.PaddingHoriz = 5
        Me.ledtPenaltyTimeHome2.PaddingSeparator = 10
        Me.ledtPenaltyTimeHome2.PaddingVertical = 5
        Me.ledtPenaltyTimeHome2.Parts = New Long() {CType(9, Long), CType(99, Long)}
        Me.ledtPenaltyTimeHome2.SeparatorColor = System.Drawing.Color.White
        Me.ledtPenaltyTimeHome2.ShowSeparators = True
        Me.ledtPenaltyTimeHome2.Size = New System.Drawing.Size(174, 85)
        Me.ledtPenaltyTimeHome2.Spacing = 10
        Me.ledtPenaltyTimeHome2.TabIndex = 3
        Me.ledtPenaltyTimeHome2.Text = "9:23"
        Me.ledtPenaltyTimeHome2.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'lblPenaltyTimeHome
        '
        Me.lblPenaltyTimeHome.AutoSize = True
        Me.lblPenaltyTimeHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPenaltyTimeHome.ForeColor = System.Drawing.Color.White
        Me.lblPenaltyTimeHome.Location = New System.Drawing.Point(47, 0)
        Me.lblPenaltyTimeHome.Name = "lblPenaltyTimeHome"
        Me.lblPenaltyTimeHome.Size = New System.Drawing.Size(92, 29)
        Me.lblPenaltyTimeHome.TabIndex = 0
        Me.lblPenaltyTimeHome.Text = "Penalty"
        Me.lblPenaltyTimeHome.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPenaltyTimeHome.UseMnemonic = False
        '
        'ledtPenaltyTimeHome1
        '
        Me.ledtPenaltyTimeHome1.BackColor = System.Drawing.Color.Black
        Me.ledtPenaltyTimeHome1.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtPenaltyTimeHome1.FontSize = 75
        Me.ledtPenaltyTimeHome1.ForeColor = System.Drawing.Color.Red
        Me.ledtPenaltyTimeHome1.Location = New System.Drawing.Point(6, 38)
        Me.ledtPenaltyTimeHome1.Name = "ledtPenaltyTimeHome1"
        Me.ledtPenaltyTimeHome1.PaddingHoriz = 5
        Me.ledtPenaltyTimeHome1.PaddingSeparator = 10
        Me.ledtPenaltyTimeHome1.PaddingVertical = 5
        Me.ledtPenaltyTimeHome1.Parts = New Long() {CType(9, Long), CType(99, Long)}
        Me.ledtPenaltyTimeHome1.SeparatorColor = System.Drawing.Color.White
        Me.ledtPenaltyTimeHome1.ShowSeparators = True
        Me.ledtPenaltyTimeHome1.Size = New System.Drawing.Size(174, 85)
        Me.ledtPenaltyTimeHome1.Spacing = 10
        Me.ledtPenaltyTimeHome1.TabIndex = 2
        Me.ledtPenaltyTimeHome1.Text = "9:23"
        Me.ledtPenaltyTimeHome1.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'picScoreboardLogo
        '
        Me.picScoreboardLogo.Location = New System.Drawing.Point(344, 85)
        Me.picScoreboardLogo.Name = "picScoreboardLogo"
        Me.picScoreboardLogo.Size = New System.Drawing.Size(218, 83)
        Me.picScoreboardLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picScoreboardLogo.TabIndex = 55
        Me.picScoreboardLogo.TabStop = False
        '
        'lblPeriod
        '
        Me.lblPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod.ForeColor = System.Drawing.Color.White
        Me.lblPeriod.Location = New System.Drawing.Point(634, 170)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(127, 29)
        Me.lblPeriod.TabIndex = 18
        Me.lblPeriod.Text = "PERIODg"
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPeriod.UseMnemonic = False
        '
        'picTeamLogoVisitor
        '
        Me.picTeamLogoVisitor.Location = New System.Drawing.Point(767, 180)
        Me.picTeamLogoVisitor.Name = "picTeamLogoVisitor"
        Me.picTeamLogoVisitor.Size = New System.Drawing.Size(156, 100)
        Me.picTeamLogoVisitor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTeamLogoVisitor.TabIndex = 48
        Me.picTeamLogoVisitor.TabStop = False
        '
        'lblTeamNameVisitor
        '
        Me.lblTeamNameVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamNameVisitor.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameVisitor.Location = New System.Drawing.Point(669, 23)
        Me.lblTeamNameVisitor.Name = "lblTeamNameVisitor"
        Me.lblTeamNameVisitor.Size = New System.Drawing.Size(261, 37)
        Me.lblTeamNameVisitor.TabIndex = 8
        Me.lblTeamNameVisitor.Text = "Team 1 Kicks g"
        Me.lblTeamNameVisitor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTeamNameVisitor.UseMnemonic = False
        '
        'picTeamLogoHome
        '
        Me.picTeamLogoHome.Location = New System.Drawing.Point(29, 180)
        Me.picTeamLogoHome.Name = "picTeamLogoHome"
        Me.picTeamLogoHome.Size = New System.Drawing.Size(156, 100)
        Me.picTeamLogoHome.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTeamLogoHome.TabIndex = 46
        Me.picTeamLogoHome.TabStop = False
        '
        'lblTeamNameHome
        '
        Me.lblTeamNameHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamNameHome.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameHome.Location = New System.Drawing.Point(23, 23)
        Me.lblTeamNameHome.Name = "lblTeamNameHome"
        Me.lblTeamNameHome.Size = New System.Drawing.Size(261, 37)
        Me.lblTeamNameHome.TabIndex = 1
        Me.lblTeamNameHome.Text = "Team 1 Kicks g"
        Me.lblTeamNameHome.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTeamNameHome.UseMnemonic = False
        '
        'lblCreatedBy
        '
        Me.lblCreatedBy.AutoSize = True
        Me.lblCreatedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreatedBy.ForeColor = System.Drawing.Color.White
        Me.lblCreatedBy.Location = New System.Drawing.Point(376, 348)
        Me.lblCreatedBy.Name = "lblCreatedBy"
        Me.lblCreatedBy.Size = New System.Drawing.Size(200, 18)
        Me.lblCreatedBy.TabIndex = 34
        Me.lblCreatedBy.Text = "www.sample-vendor.example"
        Me.lblCreatedBy.UseMnemonic = False
        '
        'lednPeriod
        '
        Me.lednPeriod.BackColor = System.Drawing.Color.Black
        Me.lednPeriod.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednPeriod.FontSize = 70
        Me.lednPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednPeriod.Location = New System.Drawing.Point(639, 206)
        Me.lednPeriod.MaxValue = CType(9, Long)
        Me.lednPeriod.Name = "lednPeriod"
        Me.lednPeriod.PaddingHoriz = 5
        Me.lednPeriod.PaddingVertical = 5
        Me.lednPeriod.Size = New System.Drawing.Size(49, 80)
        Me.lednPeriod.Spacing = 10
        Me.lednPeriod.TabIndex = 27
        Me.lednPeriod.Text = "9"
        '
        'lednScoreVisitor
        '
        Me.lednScoreVisitor.BackColor = System.Drawing.Color.Black
        Me.lednScoreVisitor.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednScoreVisitor.FontSize = 85
        Me.lednScoreVisitor.ForeColor = System.Drawing.Color.Red
        Me.lednScoreVisitor.Location = New System.Drawing.Point(736, 66)
        Me.lednScoreVisitor.MaxValue = CType(999, Long)
        Me.lednScoreVisitor.Name = "lednScoreVisitor"
        Me.lednScoreVisitor.PaddingHoriz = 8
        Me.lednScoreVisitor.PaddingVertical = 8
        Me.lednScoreVisitor.Size = New System.Drawing.Size(187, 101)
        Me.lednScoreVisitor.Spacing = 15
        Me.lednScoreVisitor.TabIndex = 14
        Me.lednScoreVisitor.Text = "999"
        '
        'lednScoreHome
        '
        Me.lednScoreHome.BackColor = System.Drawing.Color.Black
        Me.lednScoreHome.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednScoreHome.FontSize = 85
        Me.lednScoreHome.ForeColor = System.Drawing.Color.Red
        Me.lednScoreHome.Location = New System.Drawing.Point(30, 66)
        Me.lednScoreHome.MaxValue = CType(999, Long)
        Me.lednScoreHome.Name = "lednScoreHome"
        Me.lednScoreHome.PaddingHoriz = 8
        Me.lednScoreHome.PaddingVertical = 8
        Me.lednScoreHome.Size = New System.Drawing.Size(187, 101)
        Me.lednScoreHome.Spacing = 15
        Me.lednScoreHome.TabIndex = 9
        Me.lednScoreHome.Text = "999"
        '
        'ledtPeriodTime
        '
        Me.ledtPeriodTime.BackColor = System.Drawing.Color.Black
        Me.ledtPeriodTime.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtPeriodTime.FontSize = 70
        Me.ledtPeriodTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtPeriodTime.Location = New System.Drawing.Point(317, 27)
        Me.ledtPeriodTime.Name = "ledtPeriodTime"
        Me.ledtPeriodTime.PaddingHoriz = 8
        Me.ledtPeriodTime.PaddingSeparator = 8
        Me.ledtPeriodTime.PaddingVertical = 8
        Me.ledtPeriodTime.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtPeriodTime.SeparatorColor = System.Drawing.Color.White
        Me.ledtPeriodTime.ShowSeparators = True
        Me.ledtPeriodTime.Size = New System.Drawing.Size(216, 86)
        Me.ledtPeriodTime.Spacing = 10
        Me.ledtPeriodTime.TabIndex = 2
        Me.ledtPeriodTime.Text = "59:59"
        Me.ledtPeriodTime.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'MyHighlight
        '
        Me.MyHighlight.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyHighlight.HideHighlight = False
        Me.MyHighlight.Location = New System.Drawing.Point(519, 164)
        Me.MyHighlight.Name = "MyHighlight"
        Me.MyHighlight.Size = New System.Drawing.Size(47, 33)
        Me.MyHighlight.TabIndex = 16
        Me.MyHighlight.TabStop = False
        Me.MyHighlight.Thickness = CType(0, Long)
        Me.MyHighlight.ThicknessProportion = 1.0!
        '
        'tsPenaltyEditTime
        '
        Me.tsPenaltyEditTime.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPenaltyEditTime.BackColor = System.Drawing.Color.Transparent
        Me.tsPenaltyEditTime.BoxWidthHours = 40
        Me.tsPenaltyEditTime.BoxWidthMinutes = 33
        Me.tsPenaltyEditTime.BoxWidthSeconds = 40
        Me.tsPenaltyEditTime.ForeColor = System.Drawing.Color.White
        Me.tsPenaltyEditTime.LabelWidth = 60
        Me.tsPenaltyEditTime.Location = New System.Drawing.Point(382, 174)
        Me.tsPenaltyEditTime.MaxHours = 0
        Me.tsPenaltyEditTime.MaxMinutes = 9
        Me.tsPenaltyEditTime.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsPenaltyEditTime.Name = "tsPenaltyEditTime"
        Me.tsPenaltyEditTime.Size = New System.Drawing.Size(143, 20)
        Me.tsPenaltyEditTime.TabIndex = 8
        Me.tsPenaltyEditTime.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPenaltyEditTime.TimeLabel = "Penalty:"
        '
        'btnPenaltyEditSave
        '
        Me.btnPenaltyEditSave.BackColor = System.Drawing.Color.Transparent
        Me.btnPenaltyEditSave.Location = New System.Drawing.Point(382, 200)
        Me.btnPenaltyEditSave.Name = "btnPenaltyEditSave"
        Me.btnPenaltyEditSave.Size = New System.Drawing.Size(143, 23)
        Me.btnPenaltyEditSave.TabIndex = 9
        Me.btnPenaltyEditSave.Text = "Save"
        Me.btnPenaltyEditSave.UseVisualStyleBackColor = True
        '
        'btnNewPenaltyHome
        '
        Me.btnNewPenaltyHome.BackColor = System.Drawing.Color.Transparent
        Me.btnNewPenaltyHome.Location = New System.Drawing.Point(213, 156)
        Me.btnNewPenaltyHome.Name = "btnNewPenaltyHome"
        Me.btnNewPenaltyHome.Size = New System.Drawing.Size(115, 23)
        Me.btnNewPenaltyHome.TabIndex = 5
        Me.btnNewPenaltyHome.TabStop = False
        Me.btnNewPenaltyHome.Text = "New Penalty"
        Me.btnNewPenaltyHome.UseVisualStyleBackColor = True
        '
        'btnEditPenaltyHome
        '
        Me.btnEditPenaltyHome.BackColor = System.Drawing.Color.Transparent
        Me.btnEditPenaltyHome.Location = New System.Drawing.Point(213, 178)
        Me.btnEditPenaltyHome.Name = "btnEditPenaltyHome"
        Me.btnEditPenaltyHome.Size = New System.Drawing.Size(115, 23)
        Me.btnEditPenaltyHome.TabIndex = 6
        Me.btnEditPenaltyHome.TabStop = False
        Me.btnEditPenaltyHome.Text = "Edit Selected"
        Me.btnEditPenaltyHome.UseVisualStyleBackColor = True
        '
        'btnDeletePenaltyHome
        '
        Me.btnDeletePenaltyHome.BackColor = System.Drawing.Color.Transparent
        Me.btnDeletePenaltyHome.Location = New System.Drawing.Point(213, 200)
        Me.btnDeletePenaltyHome.Name = "btnDeletePenaltyHome"
        Me.btnDeletePenaltyHome.Size = New System.Drawing.Size(115, 23)
        Me.btnDeletePenaltyHome.TabIndex = 7
        Me.btnDeletePenaltyHome.TabStop = False
        Me.btnDeletePenaltyHome.Text = "Delete Selected"
        Me.btnDeletePenaltyHome.UseVisualStyleBackColor = True
        '
        'btnNewPenaltyVisitor
        '
        Me.btnNewPenaltyVisitor.BackColor = System.Drawing.Color.Transparent
        Me.btnNewPenaltyVisitor.Location = New System.Drawing.Point(579, 156)
        Me.btnNewPenaltyVisitor.Name = "btnNewPenaltyVisitor"
        Me.btnNewPenaltyVisitor.Size = New System.Drawing.Size(115, 23)
        Me.btnNewPenaltyVisitor.TabIndex = 13
        Me.btnNewPenaltyVisitor.TabStop = False
        Me.btnNewPenaltyVisitor.Text = "New Penalty"
        Me.btnNewPenaltyVisitor.UseVisualStyleBackColor = True
        '
        'btnEditPenaltyVisitor
        '
        Me.btnEditPenaltyVisitor.BackColor = System.Drawing.Color.Transparent
        Me.btnEditPenaltyVisitor.Location = New System.Drawing.Point(579, 178)
        Me.btnEditPenaltyVisitor.Name = "btnEditPenaltyVisitor"
        Me.btnEditPenaltyVisitor.Size = New System.Drawing.Size(115, 23)
        Me.btnEditPenaltyVisitor.TabIndex = 14
        Me.btnEditPenaltyVisitor.TabStop = False
        Me.btnEditPenaltyVisitor.Text = "Edit Selected"
        Me.btnEditPenaltyVisitor.UseVisualStyleBackColor = True
        '
        'btnDeletePenaltyVisitor
        '
        Me.btnDeletePenaltyVisitor.BackColor = System.Drawing.Color.Transparent
        Me.btnDeletePenaltyVisitor.Location = New System.Drawing.Point(579, 200)
        Me.btnDeletePenaltyVisitor.Name = "btnDeletePenaltyVisitor"
        Me.btnDeletePenaltyVisitor.Size = New System.Drawing.Size(115, 23)
        Me.btnDeletePenaltyVisitor.TabIndex = 15
        Me.btnDeletePenaltyVisitor.TabStop = False
        Me.btnDeletePenaltyVisitor.Text = "Delete Selected"
        Me.btnDeletePenaltyVisitor.UseVisualStyleBackColor = True
        '
        'dgvPenaltyListHome
        '
        Me.dgvPenaltyListHome.AllowUserToAddRows = False
        Me.dgvPenaltyListHome.AllowUserToDeleteRows = False
        Me.dgvPenaltyListHome.AllowUserToResizeColumns = False
        Me.dgvPenaltyListHome.AllowUserToResizeRows = False
        Me.dgvPenaltyListHome.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvPenaltyListHome.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvPenaltyListHome.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvPenaltyListHome.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvPenaltyListHome.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPenaltyListHome.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colHomePlayer, Me.colHomePenalty})
        Me.dgvPenaltyListHome.GridColor = System.Drawing.SystemColors.Window
        Me.dgvPenaltyListHome.Location = New System.Drawing.Point(213, 35)
        Me.dgvPenaltyListHome.Name = "dgvPenaltyListHome"
        Me.dgvPenaltyListHome.ReadOnly = True
        Me.dgvPenaltyListHome.RowHeadersVisible = False
        Me.dgvPenaltyListHome.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPenaltyListHome.Size = New System.Drawing.Size(115, 115)
        Me.dgvPenaltyListHome.TabIndex = 4
        Me.dgvPenaltyListHome.TabStop = False
        '
        'colHomePlayer
        '
        Me.colHomePlayer.FillWeight = 45.0!
        Me.colHomePlayer.HeaderText = "Player"
        Me.colHomePlayer.Name = "colHomePlayer"
        Me.colHomePlayer.ReadOnly = True
        Me.colHomePlayer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colHomePlayer.Visible = False
        '
        'colHomePenalty
        '
        Me.colHomePenalty.FillWeight = 55.0!
        Me.colHomePenalty.HeaderText = "Penalty"
        Me.colHomePenalty.Name = "colHomePenalty"
        Me.colHomePenalty.ReadOnly = True
        Me.colHomePenalty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgvPenaltyListVisitor
        '
        Me.dgvPenaltyListVisitor.AllowUserToAddRows = False
        Me.dgvPenaltyListVisitor.AllowUserToDeleteRows = False
        Me.dgvPenaltyListVisitor.AllowUserToResizeColumns = False
        Me.dgvPenaltyListVisitor.AllowUserToResizeRows = False
        Me.dgvPenaltyListVisitor.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvPenaltyListVisitor.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvPenaltyListVisitor.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvPenaltyListVisitor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPenaltyListVisitor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colVisitorPlayer, Me.colVisitorPenalty})
        Me.dgvPenaltyListVisitor.GridColor = System.Drawing.SystemColors.Window
        Me.dgvPenaltyListVisitor.Location = New System.Drawing.Point(579, 35)
        Me.dgvPenaltyListVisitor.Name = "dgvPenaltyListVisitor"
        Me.dgvPenaltyListVisitor.ReadOnly = True
        Me.dgvPenaltyListVisitor.RowHeadersVisible = False
        Me.dgvPenaltyListVisitor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPenaltyListVisitor.Size = New System.Drawing.Size(115, 115)
        Me.dgvPenaltyListVisitor.TabIndex = 12
        Me.dgvPenaltyListVisitor.TabStop = False
        '
        'colVisitorPlayer
        '
        Me.colVisitorPlayer.FillWeight = 45.0!
        Me.colVisitorPlayer.HeaderText = "Player"
        Me.colVisitorPlayer.Name = "colVisitorPlayer"
        Me.colVisitorPlayer.ReadOnly = True
        Me.colVisitorPlayer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colVisitorPlayer.Visible = False
        '
        'colVisitorPenalty
        '
        Me.colVisitorPenalty.FillWeight = 55.0!
        Me.colVisitorPenalty.HeaderText = "Penalty"
        Me.colVisitorPenalty.Name = "colVisitorPenalty"
        Me.colVisitorPenalty.ReadOnly = True
        Me.colVisitorPenalty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'btnScoreHomeMinus1
        '
        Me.btnScoreHomeMinus1.BackColor = System.Drawing.Color.Transparent
        Me.btnScoreHomeMinus1.Location = New System.Drawing.Point(225, 114)
        Me.btnScoreHomeMinus1.Name = "btnScoreHomeMinus1"
        Me.btnScoreHomeMinus1.Size = New System.Drawing.Size(62, 23)
        Me.btnScoreHomeMinus1.TabIndex = 11
        Me.btnScoreHomeMinus1.TabStop = False
        Me.btnScoreHomeMinus1.Text = "- 1"
        Me.btnScoreHomeMinus1.UseVisualStyleBackColor = True
        '
        'btnScoreVisitorMinus1
        '
        Me.btnScoreVisitorMinus1.BackColor = System.Drawing.Color.Transparent
        Me.btnScoreVisitorMinus1.Location = New System.Drawing.Point(666, 114)
        Me.btnScoreVisitorMinus1.Name = "btnScoreVisitorMinus1"
        Me.btnScoreVisitorMinus1.Size = New System.Drawing.Size(62, 23)
        Me.btnScoreVisitorMinus1.TabIndex = 13
        Me.btnScoreVisitorMinus1.TabStop = False
        Me.btnScoreVisitorMinus1.Text = "- 1"
        Me.btnScoreVisitorMinus1.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Transparent
        Me.btnExit.Location = New System.Drawing.Point(492, 321)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 33
        Me.btnExit.TabStop = False
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'ledtJamTime
        '
        Me.ledtJamTime.BackColor = System.Drawing.Color.Black
        Me.ledtJamTime.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtJamTime.FontSize = 70
        Me.ledtJamTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtJamTime.Location = New System.Drawing.Point(375, 206)
        Me.ledtJamTime.Name = "ledtJamTime"
        Me.ledtJamTime.PaddingHoriz = 5
        Me.ledtJamTime.PaddingSeparator = 8
        Me.ledtJamTime.PaddingVertical = 5
        Me.ledtJamTime.Parts = New Long() {CType(9, Long), CType(99, Long)}
        Me.ledtJamTime.SeparatorColor = System.Drawing.Color.White
        Me.ledtJamTime.ShowSeparators = True
        Me.ledtJamTime.Size = New System.Drawing.Size(161, 80)
        Me.ledtJamTime.Spacing = 10
        Me.ledtJamTime.TabIndex = 22
        Me.ledtJamTime.Text = "1:23.45"
        Me.ledtJamTime.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'lblJamTime
        '
        Me.lblJamTime.AutoSize = True
        Me.lblJamTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJamTime.ForeColor = System.Drawing.Color.White
        Me.lblJamTime.Location = New System.Drawing.Point(395, 170)
        Me.lblJamTime.Name = "lblJamTime"
        Me.lblJamTime.Size = New System.Drawing.Size(120, 29)
        Me.lblJamTime.TabIndex = 15
        Me.lblJamTime.Text = "Jam Time"
        Me.lblJamTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblJamTime.UseMnemonic = False
        '
        'btnSetJam
        '
        Me.btnSetJam.BackColor = System.Drawing.Color.Transparent
        Me.btnSetJam.Location = New System.Drawing.Point(489, 291)
        Me.btnSetJam.Name = "btnSetJam"
        Me.btnSetJam.Size = New System.Drawing.Size(47, 23)
        Me.btnSetJam.TabIndex = 26
        Me.btnSetJam.TabStop = False
        Me.btnSetJam.Text = "Set"
        Me.btnSetJam.UseVisualStyleBackColor = True
        '
        'tsJamTime
        '
        Me.tsJamTime.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsJamTime.BackColor = System.Drawing.Color.Transparent
        Me.tsJamTime.BoxWidthHours = 40
        Me.tsJamTime.BoxWidthMinutes = 30
        Me.tsJamTime.BoxWidthSeconds = 40
        Me.tsJamTime.LabelWidth = 0
        Me.tsJamTime.Location = New System.Drawing.Point(403, 293)
        Me.tsJamTime.MaxHours = 0
        Me.tsJamTime.MaxMinutes = 9
        Me.tsJamTime.MaxSeconds = New Decimal(New Integer() {59, 0, 0, 0})
        Me.tsJamTime.Name = "tsJamTime"
        Me.tsJamTime.Size = New System.Drawing.Size(80, 20)
        Me.tsJamTime.TabIndex = 25
        Me.tsJamTime.TabStop = False
        Me.tsJamTime.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsJamTime.TimeLabel = ""
        '
        'btnResetJamClock
        '
        Me.btnResetJamClock.BackColor = System.Drawing.Color.Transparent
        Me.btnResetJamClock.Location = New System.Drawing.Point(544, 263)
        Me.btnResetJamClock.Name = "btnResetJamClock"
        Me.btnResetJamClock.Size = New System.Drawing.Size(75, 23)
        Me.btnResetJamClock.TabIndex = 24
        Me.btnResetJamClock.TabStop = False
        Me.btnResetJamClock.Text = "Reset"
        Me.btnResetJamClock.UseVisualStyleBackColor = True
        '
        'btnStartStopJamClock
        '
        Me.btnStartStopJamClock.BackColor = System.Drawing.Color.Transparent
        Me.btnStartStopJamClock.Location = New System.Drawing.Point(544, 206)
        Me.btnStartStopJamClock.Name = "btnStartStopJamClock"
        Me.btnStartStopJamClock.Size = New System.Drawing.Size(75, 45)
        Me.btnStartStopJamClock.TabIndex = 23
        Me.btnStartStopJamClock.TabStop = False
        Me.btnStartStopJamClock.Text = "Start / Stop"
        Me.btnStartStopJamClock.UseVisualStyleBackColor = True
        '
        'btnNewGame
        '
        Me.btnNewGame.BackColor = System.Drawing.Color.Transparent
        Me.btnNewGame.Location = New System.Drawing.Point(367, 321)
        Me.btnNewGame.Name = "btnNewGame"
        Me.btnNewGame.Size = New System.Drawing.Size(93, 23)
        Me.btnNewGame.TabIndex = 32
        Me.btnNewGame.TabStop = False
        Me.btnNewGame.Text = "New Game"
        Me.btnNewGame.UseVisualStyleBackColor = True
        '
        'btnTOLVisitorMinus1
        '
        Me.btnTOLVisitorMinus1.Location = New System.Drawing.Point(602, 165)
        Me.btnTOLVisitorMinus1.Name = "btnTOLVisitorMinus1"
        Me.btnTOLVisitorMinus1.Size = New System.Drawing.Size(62, 42)
        Me.btnTOLVisitorMinus1.TabIndex = 28
        Me.btnTOLVisitorMinus1.TabStop = False
        Me.btnTOLVisitorMinus1.Text = "- 1"
        Me.btnTOLVisitorMinus1.UseVisualStyleBackColor = True
        '
        'btnTOLVisitorPlus1
        '
        Me.btnTOLVisitorPlus1.Location = New System.Drawing.Point(602, 136)
        Me.btnTOLVisitorPlus1.Name = "btnTOLVisitorPlus1"
        Me.btnTOLVisitorPlus1.Size = New System.Drawing.Size(62, 23)
        Me.btnTOLVisitorPlus1.TabIndex = 27
        Me.btnTOLVisitorPlus1.TabStop = False
        Me.btnTOLVisitorPlus1.Text = "+ 1"
        Me.btnTOLVisitorPlus1.UseVisualStyleBackColor = True
        '
        'btnTOLHomeMinus1
        '
        Me.btnTOLHomeMinus1.Location = New System.Drawing.Point(242, 165)
        Me.btnTOLHomeMinus1.Name = "btnTOLHomeMinus1"
        Me.btnTOLHomeMinus1.Size = New System.Drawing.Size(62, 42)
        Me.btnTOLHomeMinus1.TabIndex = 26
        Me.btnTOLHomeMinus1.TabStop = False
        Me.btnTOLHomeMinus1.Text = "- 1"
        Me.btnTOLHomeMinus1.UseVisualStyleBackColor = True
        '
        'btnTOLHomePlus1
        '
        Me.btnTOLHomePlus1.Location = New System.Drawing.Point(242, 136)
        Me.btnTOLHomePlus1.Name = "btnTOLHomePlus1"
        Me.btnTOLHomePlus1.Size = New System.Drawing.Size(62, 23)
        Me.btnTOLHomePlus1.TabIndex = 25
        Me.btnTOLHomePlus1.TabStop = False
        Me.btnTOLHomePlus1.Text = "+ 1"
        Me.btnTOLHomePlus1.UseVisualStyleBackColor = True
        '
        'cboJammerNameVisitor
        '
        Me.cboJammerNameVisitor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboJammerNameVisitor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboJammerNameVisitor.FormattingEnabled = True
        Me.cboJammerNameVisitor.Location = New System.Drawing.Point(652, 57)
        Me.cboJammerNameVisitor.Name = "cboJammerNameVisitor"
        Me.cboJammerNameVisitor.Size = New System.Drawing.Size(246, 21)
        Me.cboJammerNameVisitor.TabIndex = 4
        Me.cboJammerNameVisitor.TabStop = False
        '
        'cboJammerNameHome
        '
        Me.cboJammerNameHome.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboJammerNameHome.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboJammerNameHome.FormattingEnabled = True
        Me.cboJammerNameHome.Location = New System.Drawing.Point(8, 57)
        Me.cboJammerNameHome.Name = "cboJammerNameHome"
        Me.cboJammerNameHome.Size = New System.Drawing.Size(246, 21)
        Me.cboJammerNameHome.TabIndex = 3
        Me.cboJammerNameHome.TabStop = False
        '
        'txtJammerNameVisitor
        '
        Me.txtJammerNameVisitor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.txtJammerNameVisitor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtJammerNameVisitor.BackColor = System.Drawing.Color.Black
        Me.txtJammerNameVisitor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJammerNameVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJammerNameVisitor.ForeColor = System.Drawing.Color.Red
        Me.txtJammerNameVisitor.Location = New System.Drawing.Point(548, 89)
        Me.txtJammerNameVisitor.Name = "txtJammerNameVisitor"
        Me.txtJammerNameVisitor.Size = New System.Drawing.Size(350, 40)
        Me.txtJammerNameVisitor.TabIndex = 7
        Me.txtJammerNameVisitor.Text = "Home Team jammer"
        Me.txtJammerNameVisitor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtJammerNameHome
        '
        Me.txtJammerNameHome.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.txtJammerNameHome.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtJammerNameHome.BackColor = System.Drawing.Color.Black
        Me.txtJammerNameHome.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJammerNameHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJammerNameHome.ForeColor = System.Drawing.Color.Red
        Me.txtJammerNameHome.Location = New System.Drawing.Point(8, 89)
        Me.txtJammerNameHome.Name = "txtJammerNameHome"
        Me.txtJammerNameHome.Size = New System.Drawing.Size(350, 40)
        Me.txtJammerNameHome.TabIndex = 5
        Me.txtJammerNameHome.Text = "Home Team jammer"
        '
        'picScoreboardLogoJammersTOL
        '
        Me.picScoreboardLogoJammersTOL.Location = New System.Drawing.Point(320, 143)
        Me.picScoreboardLogoJammersTOL.Name = "picScoreboardLogoJammersTOL"
        Me.picScoreboardLogoJammersTOL.Size = New System.Drawing.Size(267, 80)
        Me.picScoreboardLogoJammersTOL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picScoreboardLogoJammersTOL.TabIndex = 24
        Me.picScoreboardLogoJammersTOL.TabStop = False
        '
        'lednTOLVisitor
        '
        Me.lednTOLVisitor.BackColor = System.Drawing.Color.Black
        Me.lednTOLVisitor.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednTOLVisitor.FontSize = 70
        Me.lednTOLVisitor.ForeColor = System.Drawing.Color.Red
        Me.lednTOLVisitor.Location = New System.Drawing.Point(672, 137)
        Me.lednTOLVisitor.MaxValue = CType(9, Long)
        Me.lednTOLVisitor.Name = "lednTOLVisitor"
        Me.lednTOLVisitor.PaddingHoriz = 6
        Me.lednTOLVisitor.PaddingVertical = 6
        Me.lednTOLVisitor.Size = New System.Drawing.Size(51, 82)
        Me.lednTOLVisitor.Spacing = 10
        Me.lednTOLVisitor.TabIndex = 10
        Me.lednTOLVisitor.Text = "9"
        '
        'lednTOLHome
        '
        Me.lednTOLHome.BackColor = System.Drawing.Color.Black
        Me.lednTOLHome.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednTOLHome.FontSize = 70
        Me.lednTOLHome.ForeColor = System.Drawing.Color.Red
        Me.lednTOLHome.Location = New System.Drawing.Point(183, 137)
        Me.lednTOLHome.MaxValue = CType(9, Long)
        Me.lednTOLHome.Name = "lednTOLHome"
        Me.lednTOLHome.PaddingHoriz = 6
        Me.lednTOLHome.PaddingVertical = 6
        Me.lednTOLHome.Size = New System.Drawing.Size(51, 82)
        Me.lednTOLHome.Spacing = 10
        Me.lednTOLHome.TabIndex = 9
        Me.lednTOLHome.Text = "9"
        '
        'lblTOLVisitor
        '
        Me.lblTOLVisitor.AutoSize = True
        Me.lblTOLVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTOLVisitor.ForeColor = System.Drawing.Color.White
        Me.lblTOLVisitor.Location = New System.Drawing.Point(728, 165)
        Me.lblTOLVisitor.Name = "lblTOLVisitor"
        Me.lblTOLVisitor.Size = New System.Drawing.Size(170, 29)
        Me.lblTOLVisitor.TabIndex = 11
        Me.lblTOLVisitor.Text = "Time Outs Left"
        Me.lblTOLVisitor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTOLVisitor.UseMnemonic = False
        '
        'lblTOLHome
        '
        Me.lblTOLHome.AutoSize = True
        Me.lblTOLHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTOLHome.ForeColor = System.Drawing.Color.White
        Me.lblTOLHome.Location = New System.Drawing.Point(2, 165)
        Me.lblTOLHome.Name = "lblTOLHome"
        Me.lblTOLHome.Size = New System.Drawing.Size(170, 29)
        Me.lblTOLHome.TabIndex = 8
        Me.lblTOLHome.Text = "Time Outs Left"
        Me.lblTOLHome.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTOLHome.UseMnemonic = False
        '
        'lblJammerVisitor
        '
        Me.lblJammerVisitor.AutoSize = True
        Me.lblJammerVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJammerVisitor.ForeColor = System.Drawing.Color.White
        Me.lblJammerVisitor.Location = New System.Drawing.Point(770, 15)
        Me.lblJammerVisitor.Name = "lblJammerVisitor"
        Me.lblJammerVisitor.Size = New System.Drawing.Size(122, 33)
        Me.lblJammerVisitor.TabIndex = 2
        Me.lblJammerVisitor.Text = "Jammer"
        Me.lblJammerVisitor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblJammerVisitor.UseMnemonic = False
        '
        'lblJammerHome
        '
        Me.lblJammerHome.AutoSize = True
        Me.lblJammerHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJammerHome.ForeColor = System.Drawing.Color.White
        Me.lblJammerHome.Location = New System.Drawing.Point(2, 15)
        Me.lblJammerHome.Name = "lblJammerHome"
        Me.lblJammerHome.Size = New System.Drawing.Size(122, 33)
        Me.lblJammerHome.TabIndex = 1
        Me.lblJammerHome.Text = "Jammer"
        Me.lblJammerHome.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblJammerHome.UseMnemonic = False
        '
        'lblJammerLead
        '
        Me.lblJammerLead.AutoSize = True
        Me.lblJammerLead.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJammerLead.ForeColor = System.Drawing.Color.White
        Me.lblJammerLead.Location = New System.Drawing.Point(420, 91)
        Me.lblJammerLead.Name = "lblJammerLead"
        Me.lblJammerLead.Size = New System.Drawing.Size(67, 29)
        Me.lblJammerLead.TabIndex = 6
        Me.lblJammerLead.Text = "Lead"
        Me.lblJammerLead.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblJammerLead.UseMnemonic = False
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.shpJammerLeadVisitor, Me.shpJammerLeadHome})
        Me.ShapeContainer2.Size = New System.Drawing.Size(906, 228)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        '
        'shpJammerLeadVisitor
        '
        Me.shpJammerLeadVisitor.FillColor = System.Drawing.Color.Transparent
        Me.shpJammerLeadVisitor.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.shpJammerLeadVisitor.Location = New System.Drawing.Point(500, 94)
        Me.shpJammerLeadVisitor.Name = "shpJammerLeadVisitor"
        Me.shpJammerLeadVisitor.SelectionColor = System.Drawing.Color.Transparent
        Me.shpJammerLeadVisitor.Size = New System.Drawing.Size(25, 25)
        '
        'shpJammerLeadHome
        '
        Me.shpJammerLeadHome.FillColor = System.Drawing.Color.Transparent
        Me.shpJammerLeadHome.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.shpJammerLeadHome.Location = New System.Drawing.Point(380, 94)
        Me.shpJammerLeadHome.Name = "shpJammerLeadHome"
        Me.shpJammerLeadHome.SelectionColor = System.Drawing.Color.Transparent
        Me.shpJammerLeadHome.Size = New System.Drawing.Size(25, 25)
        '
        'btnClockSwitch
        '
        Me.btnClockSwitch.BackColor = System.Drawing.Color.Transparent
        Me.btnClockSwitch.Location = New System.Drawing.Point(542, 121)
        Me.btnClockSwitch.Name = "btnClockSwitch"
        Me.btnClockSwitch.Size = New System.Drawing.Size(97, 23)
        Me.btnClockSwitch.TabIndex = 7
        Me.btnClockSwitch.TabStop = False
        Me.btnClockSwitch.Text = "Game / Clock"
        Me.btnClockSwitch.UseVisualStyleBackColor = True
        '
        'lblJamNumber
        '
        Me.lblJamNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJamNumber.ForeColor = System.Drawing.Color.White
        Me.lblJamNumber.Location = New System.Drawing.Point(191, 170)
        Me.lblJamNumber.Name = "lblJamNumber"
        Me.lblJamNumber.Size = New System.Drawing.Size(167, 29)
        Me.lblJamNumber.TabIndex = 17
        Me.lblJamNumber.Text = "Jam"
        Me.lblJamNumber.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblJamNumber.UseMnemonic = False
        '
        'lednJamNumber
        '
        Me.lednJamNumber.BackColor = System.Drawing.Color.Black
        Me.lednJamNumber.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednJamNumber.FontSize = 70
        Me.lednJamNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednJamNumber.Location = New System.Drawing.Point(194, 206)
        Me.lednJamNumber.MaxValue = CType(99, Long)
        Me.lednJamNumber.Name = "lednJamNumber"
        Me.lednJamNumber.PaddingHoriz = 5
        Me.lednJamNumber.PaddingVertical = 5
        Me.lednJamNumber.Size = New System.Drawing.Size(98, 80)
        Me.lednJamNumber.Spacing = 10
        Me.lednJamNumber.TabIndex = 19
        Me.lednJamNumber.Text = "9"
        '
        'btnJamNumberMinus1
        '
        Me.btnJamNumberMinus1.BackColor = System.Drawing.Color.Transparent
        Me.btnJamNumberMinus1.Location = New System.Drawing.Point(300, 263)
        Me.btnJamNumberMinus1.Name = "btnJamNumberMinus1"
        Me.btnJamNumberMinus1.Size = New System.Drawing.Size(58, 23)
        Me.btnJamNumberMinus1.TabIndex = 21
        Me.btnJamNumberMinus1.TabStop = False
        Me.btnJamNumberMinus1.Text = "- 1"
        Me.btnJamNumberMinus1.UseVisualStyleBackColor = True
        '
        'btnJamNumberPlus1
        '
        Me.btnJamNumberPlus1.BackColor = System.Drawing.Color.Transparent
        Me.btnJamNumberPlus1.Location = New System.Drawing.Point(300, 206)
        Me.btnJamNumberPlus1.Name = "btnJamNumberPlus1"
        Me.btnJamNumberPlus1.Size = New System.Drawing.Size(58, 48)
        Me.btnJamNumberPlus1.TabIndex = 20
        Me.btnJamNumberPlus1.TabStop = False
        Me.btnJamNumberPlus1.Text = "+ 1"
        Me.btnJamNumberPlus1.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp.Location = New System.Drawing.Point(258, 291)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(93, 23)
        Me.btnHelp.TabIndex = 30
        Me.btnHelp.TabStop = False
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnOptions
        '
        Me.btnOptions.BackColor = System.Drawing.Color.Transparent
        Me.btnOptions.Location = New System.Drawing.Point(601, 291)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(93, 23)
        Me.btnOptions.TabIndex = 31
        Me.btnOptions.TabStop = False
        Me.btnOptions.Text = "Options"
        Me.btnOptions.UseVisualStyleBackColor = True
        '
        'psBottom
        '
        Me.psBottom.Controls.Add(Me.pspPenalties)
        Me.psBottom.Controls.Add(Me.pspJammersTOL)
        Me.psBottom.CurrentPanel = Me.pspJammersTOL
        Me.psBottom.Location = New System.Drawing.Point(23, 286)
        Me.psBottom.Name = "psBottom"
        Me.psBottom.Panels = New MD.Common.PanelStackPanel() {Me.pspPenalties, Me.pspJammersTOL}
        Me.psBottom.Size = New System.Drawing.Size(906, 228)
        Me.psBottom.TabIndex = 57
        '
        'pspPenalties
        '
        Me.pspPenalties.BackColor = System.Drawing.Color.Transparent
        Me.pspPenalties.Controls.Add(Me.ledtPenaltyTimeHome2)
        Me.pspPenalties.Controls.Add(Me.lblPenaltyTimeHome)
        Me.pspPenalties.Controls.Add(Me.ledtPenaltyTimeHome1)
        Me.pspPenalties.Controls.Add(Me.btnNewPenaltyVisitor)
        Me.pspPenalties.Controls.Add(Me.ledtPenaltyTimeVisitor1)
        Me.pspPenalties.Controls.Add(Me.btnEditPenaltyVisitor)
        Me.pspPenalties.Controls.Add(Me.ledtPenaltyTimeVisitor2)
        Me.pspPenalties.Controls.Add(Me.dgvPenaltyListHome)
        Me.pspPenalties.Controls.Add(Me.picScoreboardLogo)
        Me.pspPenalties.Controls.Add(Me.btnDeletePenaltyVisitor)
        Me.pspPenalties.Controls.Add(Me.dgvPenaltyListVisitor)
        Me.pspPenalties.Controls.Add(Me.lblPenaltyTimeVisitor)
        Me.pspPenalties.Controls.Add(Me.btnNewPenaltyHome)
        Me.pspPenalties.Controls.Add(Me.tsPenaltyEditTime)
        Me.pspPenalties.Controls.Add(Me.btnEditPenaltyHome)
        Me.pspPenalties.Controls.Add(Me.btnPenaltyEditSave)
        Me.pspPenalties.Controls.Add(Me.btnDeletePenaltyHome)
        Me.pspPenalties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pspPenalties.Location = New System.Drawing.Point(0, 0)
        Me.pspPenalties.Name = "pspPenalties"
        Me.pspPenalties.Size = New System.Drawing.Size(906, 228)
        Me.pspPenalties.TabIndex = 0
        '
        'pspJammersTOL
        '
        Me.pspJammersTOL.BackColor = System.Drawing.Color.Transparent
        Me.pspJammersTOL.Controls.Add(Me.btnTOLVisitorMinus1)
        Me.pspJammersTOL.Controls.Add(Me.lblJammerHome)
        Me.pspJammersTOL.Controls.Add(Me.btnTOLVisitorPlus1)
        Me.pspJammersTOL.Controls.Add(Me.lblJammerLead)
        Me.pspJammersTOL.Controls.Add(Me.btnTOLHomeMinus1)
        Me.pspJammersTOL.Controls.Add(Me.lblJammerVisitor)
        Me.pspJammersTOL.Controls.Add(Me.btnTOLHomePlus1)
        Me.pspJammersTOL.Controls.Add(Me.lblTOLHome)
        Me.pspJammersTOL.Controls.Add(Me.cboJammerNameVisitor)
        Me.pspJammersTOL.Controls.Add(Me.lblTOLVisitor)
        Me.pspJammersTOL.Controls.Add(Me.cboJammerNameHome)
        Me.pspJammersTOL.Controls.Add(Me.lednTOLHome)
        Me.pspJammersTOL.Controls.Add(Me.txtJammerNameVisitor)
        Me.pspJammersTOL.Controls.Add(Me.lednTOLVisitor)
        Me.pspJammersTOL.Controls.Add(Me.txtJammerNameHome)
        Me.pspJammersTOL.Controls.Add(Me.picScoreboardLogoJammersTOL)
        Me.pspJammersTOL.Controls.Add(Me.ShapeContainer2)
        Me.pspJammersTOL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pspJammersTOL.Location = New System.Drawing.Point(0, 0)
        Me.pspJammersTOL.Name = "pspJammersTOL"
        Me.pspJammersTOL.Size = New System.Drawing.Size(906, 228)
        Me.pspJammersTOL.TabIndex = 1
        '
        'frmController
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(952, 532)
        Me.Controls.Add(Me.btnOptions)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnSetJam)
        Me.Controls.Add(Me.tsJamTime)
        Me.Controls.Add(Me.lblJamNumber)
        Me.Controls.Add(Me.lednJamNumber)
        Me.Controls.Add(Me.btnJamNumberMinus1)
        Me.Controls.Add(Me.btnJamNumberPlus1)
        Me.Controls.Add(Me.btnClockSwitch)
        Me.Controls.Add(Me.btnNewGame)
        Me.Controls.Add(Me.btnResetJamClock)
        Me.Controls.Add(Me.btnStartStopJamClock)
        Me.Controls.Add(Me.lblJamTime)
        Me.Controls.Add(Me.ledtJamTime)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnScoreVisitorMinus1)
        Me.Controls.Add(Me.btnScoreHomeMinus1)
        Me.Controls.Add(Me.lblPeriod)
        Me.Controls.Add(Me.picTeamLogoVisitor)
        Me.Controls.Add(Me.lblTeamNameVisitor)
        Me.Controls.Add(Me.picTeamLogoHome)
        Me.Controls.Add(Me.lblTeamNameHome)
        Me.Controls.Add(Me.lblCreatedBy)
        Me.Controls.Add(Me.lednPeriod)
        Me.Controls.Add(Me.lednScoreVisitor)
        Me.Controls.Add(Me.lednScoreHome)
        Me.Controls.Add(Me.ledtPeriodTime)
        Me.Controls.Add(Me.MyHighlight)
        Me.Controls.Add(Me.btnSetTime)
        Me.Controls.Add(Me.tsPeriodTime)
        Me.Controls.Add(Me.btnResetClock)
        Me.Controls.Add(Me.btnStartStopPeriodClock)
        Me.Controls.Add(Me.btnPeriodMinus1)
        Me.Controls.Add(Me.btnPeriodPlus1)
        Me.Controls.Add(Me.btnScoreVisitorPlus1)
        Me.Controls.Add(Me.btnScoreHomePlus1)
        Me.Controls.Add(Me.psBottom)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmController"
        Me.Text = "Control Screen - Roller Derby Scoreboard Pro"
        CType(Me.picScoreboardLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTeamLogoVisitor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTeamLogoHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvPenaltyListHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvPenaltyListVisitor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picScoreboardLogoJammersTOL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.psBottom.ResumeLayout(False)
        Me.pspPenalties.ResumeLayout(False)
        Me.pspPenalties.PerformLayout()
        Me.pspJammersTOL.ResumeLayout(False)
        Me.pspJammersTOL.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
	Friend WithEvents btnScoreHomePlus1 As System.Windows.Forms.Button
	Friend WithEvents btnScoreVisitorPlus1 As System.Windows.Forms.Button
	Friend WithEvents btnPeriodPlus1 As System.Windows.Forms.Button
	Friend WithEvents btnPeriodMinus1 As System.Windows.Forms.Button
	Friend WithEvents btnStartStopPeriodClock As System.Windows.Forms.Button
    Friend WithEvents btnResetClock As System.Windows.Forms.Button
    Friend WithEvents tsPeriodTime As GALRARIX.Options.TimeSelect
    Friend WithEvents btnSetTime As System.Windows.Forms.Button
    Friend WithEvents shpInner As Microsoft.VisualBasic.PowerPacks.RectangleShape
	Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ledtPenaltyTimeVisitor2 As MD.LED.LEDTime
	Friend WithEvents lblPenaltyTimeVisitor As System.Windows.Forms.Label
    Friend WithEvents ledtPenaltyTimeVisitor1 As MD.LED.LEDTime
    Friend WithEvents ledtPenaltyTimeHome2 As MD.LED.LEDTime
	Friend WithEvents lblPenaltyTimeHome As System.Windows.Forms.Label
    Friend WithEvents ledtPenaltyTimeHome1 As MD.LED.LEDTime
    Friend WithEvents picScoreboardLogo As System.Windows.Forms.PictureBox
	Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents picTeamLogoVisitor As System.Windows.Forms.PictureBox
    Friend WithEvents lblTeamNameVisitor As System.Windows.Forms.Label
    Friend WithEvents picTeamLogoHome As System.Windows.Forms.PictureBox
    Friend WithEvents lblTeamNameHome As System.Windows.Forms.Label
    Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
    Friend WithEvents lednPeriod As MD.LED.LEDNumber
    Friend WithEvents lednScoreVisitor As MD.LED.LEDNumber
    Friend WithEvents lednScoreHome As MD.LED.LEDNumber
    Friend WithEvents ledtPeriodTime As MD.LED.LEDTime
    Friend WithEvents MyHighlight As MD.Common.Highlight
    Friend WithEvents tsPenaltyEditTime As GALRARIX.Options.TimeSelect
    Friend WithEvents btnPenaltyEditSave As System.Windows.Forms.Button
    Friend WithEvents btnNewPenaltyHome As System.Windows.Forms.Button
    Friend WithEvents btnEditPenaltyHome As System.Windows.Forms.Button
    Friend WithEvents btnDeletePenaltyHome As System.Windows.Forms.Button
    Friend WithEvents btnNewPenaltyVisitor As System.Windows.Forms.Button
    Friend WithEvents btnEditPenaltyVisitor As System.Windows.Forms.Button
    Friend WithEvents btnDeletePenaltyVisitor As System.Windows.Forms.Button
    Friend WithEvents dgvPenaltyListHome As System.Windows.Forms.DataGridView
    Friend WithEvents dgvPenaltyListVisitor As System.Windows.Forms.DataGridView
    Friend WithEvents btnScoreHomeMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnScoreVisitorMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents shpOuter As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ledtJamTime As MD.LED.LEDTime
    Friend WithEvents lblJamTime As System.Windows.Forms.Label
    Friend WithEvents btnSetJam As System.Windows.Forms.Button
    Friend WithEvents tsJamTime As GALRARIX.Options.TimeSelect
    Friend WithEvents btnResetJamClock As System.Windows.Forms.Button
    Friend WithEvents btnStartStopJamClock As System.Windows.Forms.Button
    Friend WithEvents btnNewGame As System.Windows.Forms.Button
    Friend WithEvents txtJammerNameVisitor As System.Windows.Forms.TextBox
    Friend WithEvents txtJammerNameHome As System.Windows.Forms.TextBox
    Friend WithEvents picScoreboardLogoJammersTOL As System.Windows.Forms.PictureBox
    Friend WithEvents lednTOLVisitor As MD.LED.LEDNumber
    Friend WithEvents lednTOLHome As MD.LED.LEDNumber
    Friend WithEvents lblTOLVisitor As System.Windows.Forms.Label
    Friend WithEvents lblTOLHome As System.Windows.Forms.Label
    Friend WithEvents lblJammerVisitor As System.Windows.Forms.Label
    Friend WithEvents lblJammerHome As System.Windows.Forms.Label
    Friend WithEvents lblJammerLead As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents shpJammerLeadVisitor As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents shpJammerLeadHome As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents cboJammerNameVisitor As System.Windows.Forms.ComboBox
    Friend WithEvents cboJammerNameHome As System.Windows.Forms.ComboBox
    Friend WithEvents btnTOLVisitorMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnTOLVisitorPlus1 As System.Windows.Forms.Button
    Friend WithEvents btnTOLHomeMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnTOLHomePlus1 As System.Windows.Forms.Button
    Friend WithEvents btnClockSwitch As System.Windows.Forms.Button
    Friend WithEvents lblJamNumber As System.Windows.Forms.Label
    Friend WithEvents lednJamNumber As MD.LED.LEDNumber
    Friend WithEvents btnJamNumberMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnJamNumberPlus1 As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents psBottom As MD.Common.PanelStack
    Friend WithEvents pspPenalties As MD.Common.PanelStackPanel
    Friend WithEvents pspJammersTOL As MD.Common.PanelStackPanel
    Friend WithEvents colHomePlayer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHomePenalty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVisitorPlayer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVisitorPenalty As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
