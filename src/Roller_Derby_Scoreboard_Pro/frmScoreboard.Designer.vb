Namespace Roller_Derby_Scoreboard_Pro
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScoreboard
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScoreboard))
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.shpInner = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.shpOuter = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ledtPeriodTime = New MD.LED.LEDTime()
        Me.lednScoreHome = New MD.LED.LEDNumber()
        Me.lednScoreVisitor = New MD.LED.LEDNumber()
        Me.lblCreatedBy = New System.Windows.Forms.Label()
        Me.lblTeamNameHome = New System.Windows.Forms.Label()
        Me.lblPeriod = New System.Windows.Forms.Label()
        Me.picTeamLogoHome = New System.Windows.Forms.PictureBox()
        Me.lblTeamNameVisitor = New System.Windows.Forms.Label()
        Me.picTeamLogoVisitor = New System.Windows.Forms.PictureBox()
        Me.tmrClocks = New System.Windows.Forms.Timer(Me.components)
        Me.tmrReg = New System.Windows.Forms.Timer(Me.components)
        Me.MyHighlight = New MD.Common.Highlight()
        Me.lednPeriod = New MD.LED.LEDNumber()
        Me.picScoreboardLogoPenalties = New System.Windows.Forms.PictureBox()
        Me.ledtPenaltyTimeHome1 = New MD.LED.LEDTime()
        Me.lblPenaltyTimeHome = New System.Windows.Forms.Label()
        Me.ledtPenaltyTimeHome2 = New MD.LED.LEDTime()
        Me.ledtPenaltyTimeVisitor2 = New MD.LED.LEDTime()
        Me.lblPenaltyTimeVisitor = New System.Windows.Forms.Label()
        Me.ledtPenaltyTimeVisitor1 = New MD.LED.LEDTime()
        Me.lblJamTime = New System.Windows.Forms.Label()
        Me.ledtJamTime = New MD.LED.LEDTime()
        Me.txtJammerNameVisitor = New System.Windows.Forms.TextBox()
        Me.txtJammerNameHome = New System.Windows.Forms.TextBox()
        Me.picScoreboardLogoJammersTOL = New System.Windows.Forms.PictureBox()
        Me.lednTOLVisitor = New MD.LED.LEDNumber()
        Me.lednTOLHome = New MD.LED.LEDNumber()
        Me.lblTOLVisitor = New System.Windows.Forms.Label()
        Me.lblTOLHome = New System.Windows.Forms.Label()
        Me.lblJammerVisitor = New System.Windows.Forms.Label()
        Me.lblJammerHome = New System.Windows.Forms.Label()
        Me.lblJammerLead = New System.Windows.Forms.Label()
        Me.lednJamNumber = New MD.LED.LEDNumber()
        Me.lblJamNumber = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.shpJammerLeadVisitor = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.shpJammerLeadHome = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.psBottom = New MD.Common.PanelStack()
        Me.pspJammersTOL = New MD.Common.PanelStackPanel()
        Me.pspPenalties = New MD.Common.PanelStackPanel()
        CType(Me.picTeamLogoHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTeamLogoVisitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picScoreboardLogoPenalties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picScoreboardLogoJammersTOL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.psBottom.SuspendLayout()
        Me.pspJammersTOL.SuspendLayout()
        Me.pspPenalties.SuspendLayout()
        Me.SuspendLayout()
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
        'shpInner
        '
        Me.shpInner.BorderColor = System.Drawing.Color.White
        Me.shpInner.BorderWidth = 7
        Me.shpInner.CornerRadius = 15
        Me.shpInner.Location = New System.Drawing.Point(303, 14)
        Me.shpInner.Name = "shpInner"
        Me.shpInner.SelectionColor = System.Drawing.Color.Transparent
        Me.shpInner.Size = New System.Drawing.Size(345, 139)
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
        'ledtPeriodTime
        '
        Me.ledtPeriodTime.BackColor = System.Drawing.Color.Black
        Me.ledtPeriodTime.DigitType = MD.LED.LEDTypeEnum.[Segments]
        Me.ledtPeriodTime.FontSize = 100
        Me.ledtPeriodTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtPeriodTime.Location = New System.Drawing.Point(323, 26)
        Me.ledtPeriodTime.Name = "ledtPeriodTime"
        Me.ledtPeriodTime.PaddingHoriz = 8
        Me.ledtPeriodTime.PaddingSeparator = 10
        Me.ledtPeriodTime.PaddingVertical = 8
        Me.ledtPeriodTime.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtPeriodTime.SeparatorColor = System.Drawing.Color.White
        Me.ledtPeriodTime.ShowSeparators = True
        Me.ledtPeriodTime.Size = New System.Drawing.Size(307, 116)
        Me.ledtPeriodTime.Spacing = 18
        Me.ledtPeriodTime.TabIndex = 2
        Me.ledtPeriodTime.Text = "59:59"
        Me.ledtPeriodTime.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'lednScoreHome
        '
        Me.lednScoreHome.BackColor = System.Drawing.Color.Black
        Me.lednScoreHome.DigitType = MD.LED.LEDTypeEnum.[Segments]
        Me.lednScoreHome.FontSize = 100
        Me.lednScoreHome.ForeColor = System.Drawing.Color.Red
        Me.lednScoreHome.Location = New System.Drawing.Point(44, 64)
        Me.lednScoreHome.MaxValue = CType(999, Long)
        Me.lednScoreHome.Name = "lednScoreHome"
        Me.lednScoreHome.PaddingHoriz = 10
        Me.lednScoreHome.PaddingVertical = 10
        Me.lednScoreHome.Size = New System.Drawing.Size(218, 120)
        Me.lednScoreHome.Spacing = 15
        Me.lednScoreHome.TabIndex = 4
        Me.lednScoreHome.Text = "999"
        '
        'lednScoreVisitor
        '
        Me.lednScoreVisitor.BackColor = System.Drawing.Color.Black
        Me.lednScoreVisitor.DigitType = MD.LED.LEDTypeEnum.[Segments]
        Me.lednScoreVisitor.FontSize = 100
        Me.lednScoreVisitor.ForeColor = System.Drawing.Color.Red
        Me.lednScoreVisitor.Location = New System.Drawing.Point(690, 64)
        Me.lednScoreVisitor.MaxValue = CType(999, Long)
        Me.lednScoreVisitor.Name = "lednScoreVisitor"
        Me.lednScoreVisitor.PaddingHoriz = 10
        Me.lednScoreVisitor.PaddingVertical = 10
        Me.lednScoreVisitor.Size = New System.Drawing.Size(218, 120)
        Me.lednScoreVisitor.Spacing = 15
        Me.lednScoreVisitor.TabIndex = 5
        Me.lednScoreVisitor.Text = "999"
        '
        'lblCreatedBy
        '
        Me.lblCreatedBy.AutoSize = True
        Me.lblCreatedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreatedBy.ForeColor = System.Drawing.Color.White
        Me.lblCreatedBy.Location = New System.Drawing.Point(376, 336)
        Me.lblCreatedBy.Name = "lblCreatedBy"
        Me.lblCreatedBy.Size = New System.Drawing.Size(200, 18)
        Me.lblCreatedBy.TabIndex = 13
        Me.lblCreatedBy.Text = "www.norrirex.com"
        Me.lblCreatedBy.UseMnemonic = False
        '
        'lblTeamNameHome
        '
        Me.lblTeamNameHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamNameHome.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameHome.Location = New System.Drawing.Point(23, 20)
        Me.lblTeamNameHome.Name = "lblTeamNameHome"
        Me.lblTeamNameHome.Size = New System.Drawing.Size(261, 40)
        Me.lblTeamNameHome.TabIndex = 1
        Me.lblTeamNameHome.Text = "Team 1 Kicks g"
        Me.lblTeamNameHome.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTeamNameHome.UseMnemonic = False
        '
        'lblPeriod
        '
        Me.lblPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod.ForeColor = System.Drawing.Color.White
        Me.lblPeriod.Location = New System.Drawing.Point(600, 196)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(150, 40)
        Me.lblPeriod.TabIndex = 9
        Me.lblPeriod.Text = "PERIODg"
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPeriod.UseMnemonic = False
        '
        'picTeamLogoHome
        '
        Me.picTeamLogoHome.Location = New System.Drawing.Point(44, 196)
        Me.picTeamLogoHome.Name = "picTeamLogoHome"
        Me.picTeamLogoHome.Size = New System.Drawing.Size(153, 104)
        Me.picTeamLogoHome.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTeamLogoHome.TabIndex = 12
        Me.picTeamLogoHome.TabStop = False
        '
        'lblTeamNameVisitor
        '
        Me.lblTeamNameVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamNameVisitor.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameVisitor.Location = New System.Drawing.Point(669, 20)
        Me.lblTeamNameVisitor.Name = "lblTeamNameVisitor"
        Me.lblTeamNameVisitor.Size = New System.Drawing.Size(261, 40)
        Me.lblTeamNameVisitor.TabIndex = 3
        Me.lblTeamNameVisitor.Text = "Team 1 Kicks g"
        Me.lblTeamNameVisitor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTeamNameVisitor.UseMnemonic = False
        '
        'picTeamLogoVisitor
        '
        Me.picTeamLogoVisitor.Location = New System.Drawing.Point(756, 196)
        Me.picTeamLogoVisitor.Name = "picTeamLogoVisitor"
        Me.picTeamLogoVisitor.Size = New System.Drawing.Size(152, 104)
        Me.picTeamLogoVisitor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTeamLogoVisitor.TabIndex = 16
        Me.picTeamLogoVisitor.TabStop = False
        '
        'tmrClocks
        '
        Me.tmrClocks.Enabled = True
        Me.tmrClocks.Interval = 50
        '
        'tmrReg
        '
        Me.tmrReg.Interval = 240000
        '
        'MyHighlight
        '
        Me.MyHighlight.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyHighlight.HideHighlight = False
        Me.MyHighlight.Location = New System.Drawing.Point(536, 168)
        Me.MyHighlight.Name = "MyHighlight"
        Me.MyHighlight.Size = New System.Drawing.Size(47, 33)
        Me.MyHighlight.TabIndex = 7
        Me.MyHighlight.TabStop = False
        Me.MyHighlight.Thickness = CType(0, Long)
        Me.MyHighlight.ThicknessProportion = 1.0!
        '
        'lednPeriod
        '
        Me.lednPeriod.BackColor = System.Drawing.Color.Black
        Me.lednPeriod.DigitType = MD.LED.LEDTypeEnum.[Segments]
        Me.lednPeriod.FontSize = 80
        Me.lednPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednPeriod.Location = New System.Drawing.Point(645, 239)
        Me.lednPeriod.MaxValue = CType(9, Long)
        Me.lednPeriod.Name = "lednPeriod"
        Me.lednPeriod.PaddingHoriz = 8
        Me.lednPeriod.PaddingVertical = 8
        Me.lednPeriod.Size = New System.Drawing.Size(60, 96)
        Me.lednPeriod.Spacing = 10
        Me.lednPeriod.TabIndex = 12
        Me.lednPeriod.Text = "9"
        '
        'picScoreboardLogoPenalties
        '
        Me.picScoreboardLogoPenalties.Location = New System.Drawing.Point(205, 64)
        Me.picScoreboardLogoPenalties.Name = "picScoreboardLogoPenalties"
        Me.picScoreboardLogoPenalties.Size = New System.Drawing.Size(496, 140)
        Me.picScoreboardLogoPenalties.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picScoreboardLogoPenalties.TabIndex = 23
        Me.picScoreboardLogoPenalties.TabStop = False
        '
        'ledtPenaltyTimeHome1
        '
        Me.ledtPenaltyTimeHome1.BackColor = System.Drawing.Color.Black
        Me.ledtPenaltyTimeHome1.DigitType = MD.LED.LEDTypeEnum.[Segments]
        Me.ledtPenaltyTimeHome1.FontSize = 70
        Me.ledtPenaltyTimeHome1.ForeColor = System.Drawing.Color.Red
        Me.ledtPenaltyTimeHome1.Location = New System.Drawing.Point(21, 36)
        Me.ledtPenaltyTimeHome1.Name = "ledtPenaltyTimeHome1"
        Me.ledtPenaltyTimeHome1.PaddingHoriz = 5
        Me.ledtPenaltyTimeHome1.PaddingSeparator = 10
        Me.ledtPenaltyTimeHome1.PaddingVertical = 5
        Me.ledtPenaltyTimeHome1.Parts = New Long() {CType(9, Long), CType(99, Long)}
        Me.ledtPenaltyTimeHome1.SeparatorColor = System.Drawing.Color.White
        Me.ledtPenaltyTimeHome1.ShowSeparators = True
        Me.ledtPenaltyTimeHome1.Size = New System.Drawing.Size(165, 80)
        Me.ledtPenaltyTimeHome1.Spacing = 10
        Me.ledtPenaltyTimeHome1.TabIndex = 2
        Me.ledtPenaltyTimeHome1.Text = "9:23"
        Me.ledtPenaltyTimeHome1.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'lblPenaltyTimeHome
        '
        Me.lblPenaltyTimeHome.AutoSize = True
        Me.lblPenaltyTimeHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPenaltyTimeHome.ForeColor = System.Drawing.Color.White
        Me.lblPenaltyTimeHome.Location = New System.Drawing.Point(57, 0)
        Me.lblPenaltyTimeHome.Name = "lblPenaltyTimeHome"
        Me.lblPenaltyTimeHome.Size = New System.Drawing.Size(92, 29)
        Me.lblPenaltyTimeHome.TabIndex = 0
        Me.lblPenaltyTimeHome.Text = "Penalty"
        Me.lblPenaltyTimeHome.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPenaltyTimeHome.UseMnemonic = False
        '
        'ledtPenaltyTimeHome2
        '
        Me.ledtPenaltyTimeHome2.BackColor = System.Drawing.Color.Black
        Me.ledtPenaltyTimeHome2.DigitType = MD.LED.LEDTypeEnum.[Segments]
        Me.ledtPenaltyTimeHome2.FontSize = 70
        Me.ledtPenaltyTimeHome2.ForeColor = System.Drawing.Color.Red
        Me.ledtPenaltyTimeHome2.Location = New System.Drawing.Point(21, 124)
        Me.ledtPenaltyTimeHome2.Name = "ledtPenaltyTimeHome2"
        Me.ledtPenaltyTimeHome2.PaddingHoriz = 5
        Me.ledtPenaltyTimeHome2.PaddingSeparator = 10
        Me.ledtPenaltyTimeHome2.PaddingVertical = 5
        Me.ledtPenaltyTimeHome2.Parts = New Long() {CType(9, Long), CType(99, Long)}
        Me.ledtPenaltyTimeHome2.SeparatorColor = System.Drawing.Color.White
        Me.ledtPenaltyTimeHome2.ShowSeparators = True
        Me.ledtPenaltyTimeHome2.Size = New System.Drawing.Size(165, 80)
        Me.ledtPenaltyTimeHome2.Spacing = 10
        Me.ledtPenaltyTimeHome2.TabIndex = 3
        Me.ledtPenaltyTimeHome2.Text = "9:23"
        Me.ledtPenaltyTimeHome2.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'ledtPenaltyTimeVisitor2
        '
        Me.ledtPenaltyTimeVisitor2.BackColor = System.Drawing.Color.Black
        Me.ledtPenaltyTimeVisitor2.DigitType = MD.LED.LEDTypeEnum.[Segments]
        Me.ledtPenaltyTimeVisitor2.FontSize = 70
        Me.ledtPenaltyTimeVisitor2.ForeColor = System.Drawing.Color.Red
        Me.ledtPenaltyTimeVisitor2.Location = New System.Drawing.Point(720, 124)
        Me.ledtPenaltyTimeVisitor2.Name = "ledtPenaltyTimeVisitor2"
        Me.ledtPenaltyTimeVisitor2.PaddingHoriz = 5
        Me.ledtPenaltyTimeVisitor2.PaddingSeparator = 10
        Me.ledtPenaltyTimeVisitor2.PaddingVertical = 5
        Me.ledtPenaltyTimeVisitor2.Parts = New Long() {CType(9, Long), CType(99, Long)}
        Me.ledtPenaltyTimeVisitor2.SeparatorColor = System.Drawing.Color.White
        Me.ledtPenaltyTimeVisitor2.ShowSeparators = True
        Me.ledtPenaltyTimeVisitor2.Size = New System.Drawing.Size(165, 80)
        Me.ledtPenaltyTimeVisitor2.Spacing = 10
        Me.ledtPenaltyTimeVisitor2.TabIndex = 5
        Me.ledtPenaltyTimeVisitor2.Text = "9:23"
        Me.ledtPenaltyTimeVisitor2.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'lblPenaltyTimeVisitor
        '
        Me.lblPenaltyTimeVisitor.AutoSize = True
        Me.lblPenaltyTimeVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPenaltyTimeVisitor.ForeColor = System.Drawing.Color.White
        Me.lblPenaltyTimeVisitor.Location = New System.Drawing.Point(756, 0)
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
        Me.ledtPenaltyTimeVisitor1.DigitType = MD.LED.LEDTypeEnum.[Segments]
        Me.ledtPenaltyTimeVisitor1.FontSize = 70
        Me.ledtPenaltyTimeVisitor1.ForeColor = System.Drawing.Color.Red
        Me.ledtPenaltyTimeVisitor1.Location = New System.Drawing.Point(720, 36)
        Me.ledtPenaltyTimeVisitor1.Name = "ledtPenaltyTimeVisitor1"
        Me.ledtPenaltyTimeVisitor1.PaddingHoriz = 5
        Me.ledtPenaltyTimeVisitor1.PaddingSeparator = 10
        Me.ledtPenaltyTimeVisitor1.PaddingVertical = 5
        Me.ledtPenaltyTimeVisitor1.Parts = New Long() {CType(9, Long), CType(99, Long)}
        Me.ledtPenaltyTimeVisitor1.SeparatorColor = System.Drawing.Color.White
        Me.ledtPenaltyTimeVisitor1.ShowSeparators = True
        Me.ledtPenaltyTimeVisitor1.Size = New System.Drawing.Size(165, 80)
        Me.ledtPenaltyTimeVisitor1.Spacing = 10
        Me.ledtPenaltyTimeVisitor1.TabIndex = 4
        Me.ledtPenaltyTimeVisitor1.Text = "9:23"
        Me.ledtPenaltyTimeVisitor1.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'lblJamTime
        '
        Me.lblJamTime.AutoSize = True
        Me.lblJamTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJamTime.ForeColor = System.Drawing.Color.White
        Me.lblJamTime.Location = New System.Drawing.Point(404, 168)
        Me.lblJamTime.Name = "lblJamTime"
        Me.lblJamTime.Size = New System.Drawing.Size(145, 33)
        Me.lblJamTime.TabIndex = 6
        Me.lblJamTime.Text = "Jam Time"
        Me.lblJamTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblJamTime.UseMnemonic = False
        '
        'ledtJamTime
        '
        Me.ledtJamTime.BackColor = System.Drawing.Color.Black
        Me.ledtJamTime.DigitType = MD.LED.LEDTypeEnum.[Segments]
        Me.ledtJamTime.FontSize = 100
        Me.ledtJamTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtJamTime.Location = New System.Drawing.Point(364, 211)
        Me.ledtJamTime.Name = "ledtJamTime"
        Me.ledtJamTime.PaddingHoriz = 8
        Me.ledtJamTime.PaddingSeparator = 10
        Me.ledtJamTime.PaddingVertical = 8
        Me.ledtJamTime.Parts = New Long() {CType(9, Long), CType(99, Long)}
        Me.ledtJamTime.SeparatorColor = System.Drawing.Color.White
        Me.ledtJamTime.ShowSeparators = True
        Me.ledtJamTime.Size = New System.Drawing.Size(225, 116)
        Me.ledtJamTime.Spacing = 10
        Me.ledtJamTime.TabIndex = 11
        Me.ledtJamTime.Text = "9:23"
        Me.ledtJamTime.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'txtJammerNameVisitor
        '
        Me.txtJammerNameVisitor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.txtJammerNameVisitor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtJammerNameVisitor.BackColor = System.Drawing.Color.Black
        Me.txtJammerNameVisitor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJammerNameVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJammerNameVisitor.ForeColor = System.Drawing.Color.Red
        Me.txtJammerNameVisitor.Location = New System.Drawing.Point(535, 63)
        Me.txtJammerNameVisitor.Name = "txtJammerNameVisitor"
        Me.txtJammerNameVisitor.Size = New System.Drawing.Size(350, 40)
        Me.txtJammerNameVisitor.TabIndex = 5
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
        Me.txtJammerNameHome.Location = New System.Drawing.Point(21, 63)
        Me.txtJammerNameHome.Name = "txtJammerNameHome"
        Me.txtJammerNameHome.Size = New System.Drawing.Size(350, 40)
        Me.txtJammerNameHome.TabIndex = 3
        Me.txtJammerNameHome.Text = "Home Team jammer"
        '
        'picScoreboardLogoJammersTOL
        '
        Me.picScoreboardLogoJammersTOL.Location = New System.Drawing.Point(275, 124)
        Me.picScoreboardLogoJammersTOL.Name = "picScoreboardLogoJammersTOL"
        Me.picScoreboardLogoJammersTOL.Size = New System.Drawing.Size(356, 80)
        Me.picScoreboardLogoJammersTOL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picScoreboardLogoJammersTOL.TabIndex = 24
        Me.picScoreboardLogoJammersTOL.TabStop = False
        '
        'lednTOLVisitor
        '
        Me.lednTOLVisitor.BackColor = System.Drawing.Color.Black
        Me.lednTOLVisitor.DigitType = MD.LED.LEDTypeEnum.[Segments]
        Me.lednTOLVisitor.FontSize = 70
        Me.lednTOLVisitor.ForeColor = System.Drawing.Color.Red
        Me.lednTOLVisitor.Location = New System.Drawing.Point(655, 117)
        Me.lednTOLVisitor.MaxValue = CType(9, Long)
        Me.lednTOLVisitor.Name = "lednTOLVisitor"
        Me.lednTOLVisitor.PaddingHoriz = 8
        Me.lednTOLVisitor.PaddingVertical = 8
        Me.lednTOLVisitor.Size = New System.Drawing.Size(55, 86)
        Me.lednTOLVisitor.Spacing = 10
        Me.lednTOLVisitor.TabIndex = 8
        Me.lednTOLVisitor.Text = "9"
        '
        'lednTOLHome
        '
        Me.lednTOLHome.BackColor = System.Drawing.Color.Black
        Me.lednTOLHome.DigitType = MD.LED.LEDTypeEnum.[Segments]
        Me.lednTOLHome.FontSize = 70
        Me.lednTOLHome.ForeColor = System.Drawing.Color.Red
        Me.lednTOLHome.Location = New System.Drawing.Point(198, 117)
        Me.lednTOLHome.MaxValue = CType(9, Long)
        Me.lednTOLHome.Name = "lednTOLHome"
        Me.lednTOLHome.PaddingHoriz = 8
        Me.lednTOLHome.PaddingVertical = 8
        Me.lednTOLHome.Size = New System.Drawing.Size(55, 86)
        Me.lednTOLHome.Spacing = 10
        Me.lednTOLHome.TabIndex = 7
        Me.lednTOLHome.Text = "9"
        '
        'lblTOLVisitor
        '
        Me.lblTOLVisitor.AutoSize = True
        Me.lblTOLVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTOLVisitor.ForeColor = System.Drawing.Color.White
        Me.lblTOLVisitor.Location = New System.Drawing.Point(715, 146)
        Me.lblTOLVisitor.Name = "lblTOLVisitor"
        Me.lblTOLVisitor.Size = New System.Drawing.Size(170, 29)
        Me.lblTOLVisitor.TabIndex = 9
        Me.lblTOLVisitor.Text = "Time Outs Left"
        Me.lblTOLVisitor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTOLVisitor.UseMnemonic = False
        '
        'lblTOLHome
        '
        Me.lblTOLHome.AutoSize = True
        Me.lblTOLHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTOLHome.ForeColor = System.Drawing.Color.White
        Me.lblTOLHome.Location = New System.Drawing.Point(16, 146)
        Me.lblTOLHome.Name = "lblTOLHome"
        Me.lblTOLHome.Size = New System.Drawing.Size(170, 29)
        Me.lblTOLHome.TabIndex = 6
        Me.lblTOLHome.Text = "Time Outs Left"
        Me.lblTOLHome.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTOLHome.UseMnemonic = False
        '
        'lblJammerVisitor
        '
        Me.lblJammerVisitor.AutoSize = True
        Me.lblJammerVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJammerVisitor.ForeColor = System.Drawing.Color.White
        Me.lblJammerVisitor.Location = New System.Drawing.Point(763, 23)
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
        Me.lblJammerHome.Location = New System.Drawing.Point(21, 23)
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
        Me.lblJammerLead.Location = New System.Drawing.Point(420, 72)
        Me.lblJammerLead.Name = "lblJammerLead"
        Me.lblJammerLead.Size = New System.Drawing.Size(67, 29)
        Me.lblJammerLead.TabIndex = 4
        Me.lblJammerLead.Text = "Lead"
        Me.lblJammerLead.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblJammerLead.UseMnemonic = False
        '
        'lednJamNumber
        '
        Me.lednJamNumber.BackColor = System.Drawing.Color.Black
        Me.lednJamNumber.DigitType = MD.LED.LEDTypeEnum.[Segments]
        Me.lednJamNumber.FontSize = 80
        Me.lednJamNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednJamNumber.Location = New System.Drawing.Point(221, 239)
        Me.lednJamNumber.MaxValue = CType(99, Long)
        Me.lednJamNumber.Name = "lednJamNumber"
        Me.lednJamNumber.PaddingHoriz = 8
        Me.lednJamNumber.PaddingVertical = 8
        Me.lednJamNumber.Size = New System.Drawing.Size(114, 96)
        Me.lednJamNumber.Spacing = 10
        Me.lednJamNumber.TabIndex = 10
        Me.lednJamNumber.Text = "9"
        '
        'lblJamNumber
        '
        Me.lblJamNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJamNumber.ForeColor = System.Drawing.Color.White
        Me.lblJamNumber.Location = New System.Drawing.Point(203, 196)
        Me.lblJamNumber.Name = "lblJamNumber"
        Me.lblJamNumber.Size = New System.Drawing.Size(150, 40)
        Me.lblJamNumber.TabIndex = 8
        Me.lblJamNumber.Text = "Jam"
        Me.lblJamNumber.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblJamNumber.UseMnemonic = False
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.shpJammerLeadVisitor, Me.shpJammerLeadHome})
        Me.ShapeContainer2.Size = New System.Drawing.Size(906, 210)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        '
        'shpJammerLeadVisitor
        '
        Me.shpJammerLeadVisitor.FillColor = System.Drawing.Color.Transparent
        Me.shpJammerLeadVisitor.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.shpJammerLeadVisitor.Location = New System.Drawing.Point(495, 74)
        Me.shpJammerLeadVisitor.Name = "shpJammerLeadVisitor"
        Me.shpJammerLeadVisitor.SelectionColor = System.Drawing.Color.Transparent
        Me.shpJammerLeadVisitor.Size = New System.Drawing.Size(25, 25)
        '
        'shpJammerLeadHome
        '
        Me.shpJammerLeadHome.FillColor = System.Drawing.Color.Transparent
        Me.shpJammerLeadHome.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.shpJammerLeadHome.Location = New System.Drawing.Point(385, 74)
        Me.shpJammerLeadHome.Name = "shpJammerLeadHome"
        Me.shpJammerLeadHome.SelectionColor = System.Drawing.Color.Transparent
        Me.shpJammerLeadHome.Size = New System.Drawing.Size(25, 25)
        '
        'psBottom
        '
        Me.psBottom.Controls.Add(Me.pspPenalties)
        Me.psBottom.Controls.Add(Me.pspJammersTOL)
        Me.psBottom.CurrentPanel = Me.pspPenalties
        Me.psBottom.Location = New System.Drawing.Point(23, 303)
        Me.psBottom.Name = "psBottom"
        Me.psBottom.Panels = New MD.Common.PanelStackPanel() {Me.pspPenalties, Me.pspJammersTOL}
        Me.psBottom.Size = New System.Drawing.Size(906, 210)
        Me.psBottom.TabIndex = 27
        '
        'pspJammersTOL
        '
        Me.pspJammersTOL.BackColor = System.Drawing.Color.Transparent
        Me.pspJammersTOL.Controls.Add(Me.txtJammerNameVisitor)
        Me.pspJammersTOL.Controls.Add(Me.lblJammerHome)
        Me.pspJammersTOL.Controls.Add(Me.txtJammerNameHome)
        Me.pspJammersTOL.Controls.Add(Me.lblJammerLead)
        Me.pspJammersTOL.Controls.Add(Me.picScoreboardLogoJammersTOL)
        Me.pspJammersTOL.Controls.Add(Me.lblJammerVisitor)
        Me.pspJammersTOL.Controls.Add(Me.lednTOLVisitor)
        Me.pspJammersTOL.Controls.Add(Me.lblTOLHome)
        Me.pspJammersTOL.Controls.Add(Me.lednTOLHome)
        Me.pspJammersTOL.Controls.Add(Me.lblTOLVisitor)
        Me.pspJammersTOL.Controls.Add(Me.ShapeContainer2)
        Me.pspJammersTOL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pspJammersTOL.Location = New System.Drawing.Point(0, 0)
        Me.pspJammersTOL.Name = "pspJammersTOL"
        Me.pspJammersTOL.Size = New System.Drawing.Size(906, 210)
        Me.pspJammersTOL.TabIndex = 1
        '
        'pspPenalties
        '
        Me.pspPenalties.BackColor = System.Drawing.Color.Transparent
        Me.pspPenalties.Controls.Add(Me.ledtPenaltyTimeHome2)
        Me.pspPenalties.Controls.Add(Me.lblPenaltyTimeHome)
        Me.pspPenalties.Controls.Add(Me.ledtPenaltyTimeHome1)
        Me.pspPenalties.Controls.Add(Me.picScoreboardLogoPenalties)
        Me.pspPenalties.Controls.Add(Me.ledtPenaltyTimeVisitor2)
        Me.pspPenalties.Controls.Add(Me.ledtPenaltyTimeVisitor1)
        Me.pspPenalties.Controls.Add(Me.lblPenaltyTimeVisitor)
        Me.pspPenalties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pspPenalties.Location = New System.Drawing.Point(0, 0)
        Me.pspPenalties.Name = "pspPenalties"
        Me.pspPenalties.Size = New System.Drawing.Size(906, 210)
        Me.pspPenalties.TabIndex = 0
        '
        'frmScoreboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(952, 532)
        Me.Controls.Add(Me.lednJamNumber)
        Me.Controls.Add(Me.lblJamNumber)
        Me.Controls.Add(Me.lednPeriod)
        Me.Controls.Add(Me.ledtJamTime)
        Me.Controls.Add(Me.lblJamTime)
        Me.Controls.Add(Me.lblPeriod)
        Me.Controls.Add(Me.picTeamLogoVisitor)
        Me.Controls.Add(Me.lblTeamNameVisitor)
        Me.Controls.Add(Me.picTeamLogoHome)
        Me.Controls.Add(Me.lblTeamNameHome)
        Me.Controls.Add(Me.lblCreatedBy)
        Me.Controls.Add(Me.lednScoreVisitor)
        Me.Controls.Add(Me.lednScoreHome)
        Me.Controls.Add(Me.ledtPeriodTime)
        Me.Controls.Add(Me.MyHighlight)
        Me.Controls.Add(Me.psBottom)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Cross
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmScoreboard"
        Me.Text = "Scoreboard - Roller Derby Scoreboard Pro"
        CType(Me.picTeamLogoHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTeamLogoVisitor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picScoreboardLogoPenalties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picScoreboardLogoJammersTOL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.psBottom.ResumeLayout(False)
        Me.pspJammersTOL.ResumeLayout(False)
        Me.pspJammersTOL.PerformLayout()
        Me.pspPenalties.ResumeLayout(False)
        Me.pspPenalties.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ledtPeriodTime As MD.LED.LEDTime
    Friend WithEvents lednScoreHome As MD.LED.LEDNumber
    Friend WithEvents lednScoreVisitor As MD.LED.LEDNumber
    Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
    Friend WithEvents lblTeamNameHome As System.Windows.Forms.Label
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents picTeamLogoHome As System.Windows.Forms.PictureBox
    Friend WithEvents lblTeamNameVisitor As System.Windows.Forms.Label
    Friend WithEvents picTeamLogoVisitor As System.Windows.Forms.PictureBox
    Friend WithEvents tmrClocks As System.Windows.Forms.Timer
    Friend WithEvents tmrReg As System.Windows.Forms.Timer
    Friend WithEvents MyHighlight As MD.Common.Highlight
    Friend WithEvents lednPeriod As MD.LED.LEDNumber
    Friend WithEvents shpOuter As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents shpInner As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents picScoreboardLogoPenalties As System.Windows.Forms.PictureBox
    Friend WithEvents ledtPenaltyTimeHome1 As MD.LED.LEDTime
    Friend WithEvents lblPenaltyTimeHome As System.Windows.Forms.Label
    Friend WithEvents ledtPenaltyTimeHome2 As MD.LED.LEDTime
    Friend WithEvents ledtPenaltyTimeVisitor2 As MD.LED.LEDTime
    Friend WithEvents lblPenaltyTimeVisitor As System.Windows.Forms.Label
    Friend WithEvents ledtPenaltyTimeVisitor1 As MD.LED.LEDTime
    Friend WithEvents lblJamTime As System.Windows.Forms.Label
    Friend WithEvents ledtJamTime As MD.LED.LEDTime
    Friend WithEvents picScoreboardLogoJammersTOL As System.Windows.Forms.PictureBox
    Friend WithEvents lednTOLVisitor As MD.LED.LEDNumber
    Friend WithEvents lednTOLHome As MD.LED.LEDNumber
    Friend WithEvents lblTOLVisitor As System.Windows.Forms.Label
    Friend WithEvents lblTOLHome As System.Windows.Forms.Label
    Friend WithEvents lblJammerVisitor As System.Windows.Forms.Label
    Friend WithEvents lblJammerHome As System.Windows.Forms.Label
    Friend WithEvents lblJammerLead As System.Windows.Forms.Label
    Friend WithEvents txtJammerNameHome As System.Windows.Forms.TextBox
    Friend WithEvents txtJammerNameVisitor As System.Windows.Forms.TextBox
    Friend WithEvents lednJamNumber As MD.LED.LEDNumber
    Friend WithEvents lblJamNumber As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents shpJammerLeadVisitor As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents shpJammerLeadHome As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents psBottom As MD.Common.PanelStack
    Friend WithEvents pspPenalties As MD.Common.PanelStackPanel
    Friend WithEvents pspJammersTOL As MD.Common.PanelStackPanel
End Class
End Namespace
