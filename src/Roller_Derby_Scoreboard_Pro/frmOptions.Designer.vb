Namespace Roller_Derby_Scoreboard_Pro
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim Roster1 As Roster = New Roster
        Dim Roster2 As Roster = New Roster
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnPrintForm = New System.Windows.Forms.Button
        Me.ksJamNumberPlus1 = New GALRARIX.Options.KeySelect
        Me.ksNoLeadJammer = New GALRARIX.Options.KeySelect
        Me.ksPenaltyTimeIncrement = New GALRARIX.Options.KeySelect
        Me.ksResetJamClock = New GALRARIX.Options.KeySelect
        Me.ksHorn = New GALRARIX.Options.KeySelect
        Me.ksClear = New GALRARIX.Options.KeySelect
        Me.ksStartStopPenaltyClock = New GALRARIX.Options.KeySelect
        Me.ksStartStopPeriodClock = New GALRARIX.Options.KeySelect
        Me.ksVisitorScorePlus1 = New GALRARIX.Options.KeySelect
        Me.ksNewGame = New GALRARIX.Options.KeySelect
        Me.ksPeriodPlus1 = New GALRARIX.Options.KeySelect
        Me.ksHomeScorePlus1 = New GALRARIX.Options.KeySelect
        Me.btnResetKeys = New System.Windows.Forms.Button
        Me.ksBuzzer = New GALRARIX.Options.KeySelect
        Me.ksGameClockSwitch = New GALRARIX.Options.KeySelect
        Me.ksResetPeriodClock = New GALRARIX.Options.KeySelect
        Me.Label1 = New System.Windows.Forms.Label
        Me.ksStartStopJamClock = New GALRARIX.Options.KeySelect
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.csJamNumber = New GALRARIX.Options.ColorSelect
        Me.csTOL = New GALRARIX.Options.ColorSelect
        Me.csJammerNames = New GALRARIX.Options.ColorSelect
        Me.csLeadJammerLights = New GALRARIX.Options.ColorSelect
        Me.csJamTime = New GALRARIX.Options.ColorSelect
        Me.csPenaltyTime = New GALRARIX.Options.ColorSelect
        Me.csVisitorTeam = New GALRARIX.Options.ColorSelect
        Me.csHomeTeam = New GALRARIX.Options.ColorSelect
        Me.btnResetColors = New System.Windows.Forms.Button
        Me.csPeriodTime = New GALRARIX.Options.ColorSelect
        Me.csText = New GALRARIX.Options.ColorSelect
        Me.csScores = New GALRARIX.Options.ColorSelect
        Me.csPeriod = New GALRARIX.Options.ColorSelect
        Me.csNumberBackground = New GALRARIX.Options.ColorSelect
        Me.Label2 = New System.Windows.Forms.Label
        Me.udSelectedThickness = New System.Windows.Forms.NumericUpDown
        Me.csSelectedElement = New GALRARIX.Options.ColorSelect
        Me.csFormBackground = New GALRARIX.Options.ColorSelect
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.psTeamLogoVisitor = New GALRARIX.Options.PictureSelect
        Me.psTeamLogoHome = New GALRARIX.Options.PictureSelect
        Me.tsTeamNameVisitor = New GALRARIX.Options.TextSelect
        Me.tsTeamNameHome = New GALRARIX.Options.TextSelect
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.ssEndOfJam = New GALRARIX.Options.SoundSelect
        Me.ssHorn = New GALRARIX.Options.SoundSelect
        Me.ssEndOfPeriod = New GALRARIX.Options.SoundSelect
        Me.ssBuzzer = New GALRARIX.Options.SoundSelect
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.chkIncrementJamNumberWhenResetJamClock = New System.Windows.Forms.CheckBox
        Me.nudTimeOutsPerGame = New System.Windows.Forms.NumericUpDown
        Me.lblTimeOutsPerGame = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optBottomDisplayJammersTOL = New System.Windows.Forms.RadioButton
        Me.optBottomDisplayPenalties = New System.Windows.Forms.RadioButton
        Me.lblBottomDisplay = New System.Windows.Forms.Label
        Me.tsJamLength = New GALRARIX.Options.TimeSelect
        Me.tsPenaltyTimeIncrementAmount = New GALRARIX.Options.TimeSelect
        Me.chkDelayPeriodEndForJamEnd = New System.Windows.Forms.CheckBox
        Me.chkStartStopPenaltiesWithJam = New System.Windows.Forms.CheckBox
        Me.psScoreboardLogo = New GALRARIX.Options.PictureSelect
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tsPeriodLength = New GALRARIX.Options.TimeSelect
        Me.chkShowControlScreen = New System.Windows.Forms.CheckBox
        Me.dsDigitType = New GALRARIX.Options.DigitTypeSelect
        Me.tsPeriodHalf = New GALRARIX.Options.TextSelect
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.rsRosterVisitor = New Roller_Derby_Scoreboard_Pro.RosterSelect
        Me.rsRosterHome = New Roller_Derby_Scoreboard_Pro.RosterSelect
        Me.chkSaveWindowState = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.udSelectedThickness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.nudTimeOutsPerGame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(614, 391)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnPrintForm)
        Me.TabPage1.Controls.Add(Me.ksJamNumberPlus1)
        Me.TabPage1.Controls.Add(Me.ksNoLeadJammer)
        Me.TabPage1.Controls.Add(Me.ksPenaltyTimeIncrement)
        Me.TabPage1.Controls.Add(Me.ksResetJamClock)
        Me.TabPage1.Controls.Add(Me.ksHorn)
        Me.TabPage1.Controls.Add(Me.ksClear)
        Me.TabPage1.Controls.Add(Me.ksStartStopPenaltyClock)
        Me.TabPage1.Controls.Add(Me.ksStartStopPeriodClock)
        Me.TabPage1.Controls.Add(Me.ksVisitorScorePlus1)
        Me.TabPage1.Controls.Add(Me.ksNewGame)
        Me.TabPage1.Controls.Add(Me.ksPeriodPlus1)
        Me.TabPage1.Controls.Add(Me.ksHomeScorePlus1)
        Me.TabPage1.Controls.Add(Me.btnResetKeys)
        Me.TabPage1.Controls.Add(Me.ksBuzzer)
        Me.TabPage1.Controls.Add(Me.ksGameClockSwitch)
        Me.TabPage1.Controls.Add(Me.ksResetPeriodClock)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.ksStartStopJamClock)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(606, 365)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Key Settings"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnPrintForm
        '
        Me.btnPrintForm.Location = New System.Drawing.Point(21, 327)
        Me.btnPrintForm.Name = "btnPrintForm"
        Me.btnPrintForm.Size = New System.Drawing.Size(75, 23)
        Me.btnPrintForm.TabIndex = 17
        Me.btnPrintForm.Text = "Print Keys"
        Me.btnPrintForm.UseVisualStyleBackColor = True
        '
        'ksJamNumberPlus1
        '
        Me.ksJamNumberPlus1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksJamNumberPlus1.BackColor = System.Drawing.Color.Transparent
        Me.ksJamNumberPlus1.BackColorActive = System.Drawing.Color.Yellow
        Me.ksJamNumberPlus1.BoxWidth = CType(100, Long)
        Me.ksJamNumberPlus1.KeyCode = System.Windows.Forms.Keys.None
        Me.ksJamNumberPlus1.KeyLabel = "Jam number +1:"
        Me.ksJamNumberPlus1.KeyName = "Jam Number +1"
        Me.ksJamNumberPlus1.LabelWidth = CType(150, Long)
        Me.ksJamNumberPlus1.Location = New System.Drawing.Point(323, 237)
        Me.ksJamNumberPlus1.Name = "ksJamNumberPlus1"
        Me.ksJamNumberPlus1.Size = New System.Drawing.Size(250, 20)
        Me.ksJamNumberPlus1.TabIndex = 12
        '
        'ksNoLeadJammer
        '
        Me.ksNoLeadJammer.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksNoLeadJammer.BackColor = System.Drawing.Color.Transparent
        Me.ksNoLeadJammer.BackColorActive = System.Drawing.Color.Yellow
        Me.ksNoLeadJammer.BoxWidth = CType(100, Long)
        Me.ksNoLeadJammer.KeyCode = System.Windows.Forms.Keys.None
        Me.ksNoLeadJammer.KeyLabel = "No lead jammer:"
        Me.ksNoLeadJammer.KeyName = "No Lead Jammer"
        Me.ksNoLeadJammer.LabelWidth = CType(150, Long)
        Me.ksNoLeadJammer.Location = New System.Drawing.Point(323, 289)
        Me.ksNoLeadJammer.Name = "ksNoLeadJammer"
        Me.ksNoLeadJammer.Size = New System.Drawing.Size(250, 20)
        Me.ksNoLeadJammer.TabIndex = 16
        '
        'ksPenaltyTimeIncrement
        '
        Me.ksPenaltyTimeIncrement.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksPenaltyTimeIncrement.BackColor = System.Drawing.Color.Transparent
        Me.ksPenaltyTimeIncrement.BackColorActive = System.Drawing.Color.Yellow
        Me.ksPenaltyTimeIncrement.BoxWidth = CType(100, Long)
        Me.ksPenaltyTimeIncrement.KeyCode = System.Windows.Forms.Keys.None
        Me.ksPenaltyTimeIncrement.KeyLabel = "Penalty time increment:"
        Me.ksPenaltyTimeIncrement.KeyName = "Penalty Time Increment"
        Me.ksPenaltyTimeIncrement.LabelWidth = CType(150, Long)
        Me.ksPenaltyTimeIncrement.Location = New System.Drawing.Point(21, 289)
        Me.ksPenaltyTimeIncrement.Name = "ksPenaltyTimeIncrement"
        Me.ksPenaltyTimeIncrement.Size = New System.Drawing.Size(250, 20)
        Me.ksPenaltyTimeIncrement.TabIndex = 15
        '
        'ksResetJamClock
        '
        Me.ksResetJamClock.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksResetJamClock.BackColor = System.Drawing.Color.Transparent
        Me.ksResetJamClock.BackColorActive = System.Drawing.Color.Yellow
        Me.ksResetJamClock.BoxWidth = CType(100, Long)
        Me.ksResetJamClock.KeyCode = System.Windows.Forms.Keys.None
        Me.ksResetJamClock.KeyLabel = "Reset jam clock:"
        Me.ksResetJamClock.KeyName = "Reset Jam Clock"
        Me.ksResetJamClock.LabelWidth = CType(150, Long)
        Me.ksResetJamClock.Location = New System.Drawing.Point(21, 75)
        Me.ksResetJamClock.Name = "ksResetJamClock"
        Me.ksResetJamClock.Size = New System.Drawing.Size(250, 20)
        Me.ksResetJamClock.TabIndex = 3
        '
        'ksHorn
        '
        Me.ksHorn.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksHorn.BackColor = System.Drawing.Color.Transparent
        Me.ksHorn.BackColorActive = System.Drawing.Color.Yellow
        Me.ksHorn.BoxWidth = CType(100, Long)
        Me.ksHorn.KeyCode = System.Windows.Forms.Keys.None
        Me.ksHorn.KeyLabel = "Horn sound:"
        Me.ksHorn.KeyName = "Horn Sound"
        Me.ksHorn.LabelWidth = CType(150, Long)
        Me.ksHorn.Location = New System.Drawing.Point(21, 148)
        Me.ksHorn.Name = "ksHorn"
        Me.ksHorn.Size = New System.Drawing.Size(250, 20)
        Me.ksHorn.TabIndex = 7
        '
        'ksClear
        '
        Me.ksClear.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksClear.BackColor = System.Drawing.Color.Transparent
        Me.ksClear.BackColorActive = System.Drawing.Color.Yellow
        Me.ksClear.BoxWidth = CType(100, Long)
        Me.ksClear.KeyCode = System.Windows.Forms.Keys.None
        Me.ksClear.KeyLabel = "Number clear:"
        Me.ksClear.KeyName = "Number Clear"
        Me.ksClear.LabelWidth = CType(150, Long)
        Me.ksClear.Location = New System.Drawing.Point(21, 263)
        Me.ksClear.Name = "ksClear"
        Me.ksClear.Size = New System.Drawing.Size(250, 20)
        Me.ksClear.TabIndex = 13
        '
        'ksStartStopPenaltyClock
        '
        Me.ksStartStopPenaltyClock.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksStartStopPenaltyClock.BackColor = System.Drawing.Color.Transparent
        Me.ksStartStopPenaltyClock.BackColorActive = System.Drawing.Color.Yellow
        Me.ksStartStopPenaltyClock.BoxWidth = CType(100, Long)
        Me.ksStartStopPenaltyClock.KeyCode = System.Windows.Forms.Keys.None
        Me.ksStartStopPenaltyClock.KeyLabel = "Start/stop penalty clock:"
        Me.ksStartStopPenaltyClock.KeyName = "Start/Stop Penalty Clock"
        Me.ksStartStopPenaltyClock.LabelWidth = CType(150, Long)
        Me.ksStartStopPenaltyClock.Location = New System.Drawing.Point(323, 122)
        Me.ksStartStopPenaltyClock.Name = "ksStartStopPenaltyClock"
        Me.ksStartStopPenaltyClock.Size = New System.Drawing.Size(250, 20)
        Me.ksStartStopPenaltyClock.TabIndex = 6
        '
        'ksStartStopPeriodClock
        '
        Me.ksStartStopPeriodClock.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksStartStopPeriodClock.BackColor = System.Drawing.Color.Transparent
        Me.ksStartStopPeriodClock.BackColorActive = System.Drawing.Color.Yellow
        Me.ksStartStopPeriodClock.BoxWidth = CType(100, Long)
        Me.ksStartStopPeriodClock.KeyCode = System.Windows.Forms.Keys.None
        Me.ksStartStopPeriodClock.KeyLabel = "Start/stop period clock:"
        Me.ksStartStopPeriodClock.KeyName = "Start/Stop Period Clock"
        Me.ksStartStopPeriodClock.LabelWidth = CType(150, Long)
        Me.ksStartStopPeriodClock.Location = New System.Drawing.Point(323, 49)
        Me.ksStartStopPeriodClock.Name = "ksStartStopPeriodClock"
        Me.ksStartStopPeriodClock.Size = New System.Drawing.Size(250, 20)
        Me.ksStartStopPeriodClock.TabIndex = 2
        '
        'ksVisitorScorePlus1
        '
        Me.ksVisitorScorePlus1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksVisitorScorePlus1.BackColor = System.Drawing.Color.Transparent
        Me.ksVisitorScorePlus1.BackColorActive = System.Drawing.Color.Yellow
        Me.ksVisitorScorePlus1.BoxWidth = CType(100, Long)
        Me.ksVisitorScorePlus1.KeyCode = System.Windows.Forms.Keys.None
        Me.ksVisitorScorePlus1.KeyLabel = "Visitor score +1:"
        Me.ksVisitorScorePlus1.KeyName = "Visitor Score +1"
        Me.ksVisitorScorePlus1.LabelWidth = CType(150, Long)
        Me.ksVisitorScorePlus1.Location = New System.Drawing.Point(323, 190)
        Me.ksVisitorScorePlus1.Name = "ksVisitorScorePlus1"
        Me.ksVisitorScorePlus1.Size = New System.Drawing.Size(250, 20)
        Me.ksVisitorScorePlus1.TabIndex = 10
        '
        'ksNewGame
        '
        Me.ksNewGame.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksNewGame.BackColor = System.Drawing.Color.Transparent
        Me.ksNewGame.BackColorActive = System.Drawing.Color.Yellow
        Me.ksNewGame.BoxWidth = CType(100, Long)
        Me.ksNewGame.KeyCode = System.Windows.Forms.Keys.None
        Me.ksNewGame.KeyLabel = "New game:"
        Me.ksNewGame.KeyName = "New Game"
        Me.ksNewGame.LabelWidth = CType(150, Long)
        Me.ksNewGame.Location = New System.Drawing.Point(323, 263)
        Me.ksNewGame.Name = "ksNewGame"
        Me.ksNewGame.Size = New System.Drawing.Size(250, 20)
        Me.ksNewGame.TabIndex = 14
        '
        'ksPeriodPlus1
        '
        Me.ksPeriodPlus1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksPeriodPlus1.BackColor = System.Drawing.Color.Transparent
        Me.ksPeriodPlus1.BackColorActive = System.Drawing.Color.Yellow
        Me.ksPeriodPlus1.BoxWidth = CType(100, Long)
        Me.ksPeriodPlus1.KeyCode = System.Windows.Forms.Keys.None
        Me.ksPeriodPlus1.KeyLabel = "Period +1:"
        Me.ksPeriodPlus1.KeyName = "Period +1"
        Me.ksPeriodPlus1.LabelWidth = CType(150, Long)
        Me.ksPeriodPlus1.Location = New System.Drawing.Point(21, 237)
        Me.ksPeriodPlus1.Name = "ksPeriodPlus1"
        Me.ksPeriodPlus1.Size = New System.Drawing.Size(250, 20)
        Me.ksPeriodPlus1.TabIndex = 11
        '
        'ksHomeScorePlus1
        '
        Me.ksHomeScorePlus1.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksHomeScorePlus1.BackColor = System.Drawing.Color.Transparent
        Me.ksHomeScorePlus1.BackColorActive = System.Drawing.Color.Yellow
        Me.ksHomeScorePlus1.BoxWidth = CType(100, Long)
        Me.ksHomeScorePlus1.KeyCode = System.Windows.Forms.Keys.None
        Me.ksHomeScorePlus1.KeyLabel = "Home score +1:"
        Me.ksHomeScorePlus1.KeyName = "Home Score +1"
        Me.ksHomeScorePlus1.LabelWidth = CType(150, Long)
        Me.ksHomeScorePlus1.Location = New System.Drawing.Point(21, 190)
        Me.ksHomeScorePlus1.Name = "ksHomeScorePlus1"
        Me.ksHomeScorePlus1.Size = New System.Drawing.Size(250, 20)
        Me.ksHomeScorePlus1.TabIndex = 9
        '
        'btnResetKeys
        '
        Me.btnResetKeys.Location = New System.Drawing.Point(478, 327)
        Me.btnResetKeys.Name = "btnResetKeys"
        Me.btnResetKeys.Size = New System.Drawing.Size(95, 23)
        Me.btnResetKeys.TabIndex = 18
        Me.btnResetKeys.Text = "Reset All Keys"
        Me.btnResetKeys.UseVisualStyleBackColor = True
        '
        'ksBuzzer
        '
        Me.ksBuzzer.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksBuzzer.BackColor = System.Drawing.Color.Transparent
        Me.ksBuzzer.BackColorActive = System.Drawing.Color.Yellow
        Me.ksBuzzer.BoxWidth = CType(100, Long)
        Me.ksBuzzer.KeyCode = System.Windows.Forms.Keys.None
        Me.ksBuzzer.KeyLabel = "Buzzer sound:"
        Me.ksBuzzer.KeyName = "Buzzer Sound"
        Me.ksBuzzer.LabelWidth = CType(150, Long)
        Me.ksBuzzer.Location = New System.Drawing.Point(21, 122)
        Me.ksBuzzer.Name = "ksBuzzer"
        Me.ksBuzzer.Size = New System.Drawing.Size(250, 20)
        Me.ksBuzzer.TabIndex = 5
        '
        'ksGameClockSwitch
        '
        Me.ksGameClockSwitch.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksGameClockSwitch.BackColor = System.Drawing.Color.Transparent
        Me.ksGameClockSwitch.BackColorActive = System.Drawing.Color.Yellow
        Me.ksGameClockSwitch.BoxWidth = CType(100, Long)
        Me.ksGameClockSwitch.KeyCode = System.Windows.Forms.Keys.None
        Me.ksGameClockSwitch.KeyLabel = "Game / clock switch:"
        Me.ksGameClockSwitch.KeyName = "Gane / Clock Switch"
        Me.ksGameClockSwitch.LabelWidth = CType(150, Long)
        Me.ksGameClockSwitch.Location = New System.Drawing.Point(323, 148)
        Me.ksGameClockSwitch.Name = "ksGameClockSwitch"
        Me.ksGameClockSwitch.Size = New System.Drawing.Size(250, 20)
        Me.ksGameClockSwitch.TabIndex = 8
        '
        'ksResetPeriodClock
        '
        Me.ksResetPeriodClock.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksResetPeriodClock.BackColor = System.Drawing.Color.Transparent
        Me.ksResetPeriodClock.BackColorActive = System.Drawing.Color.Yellow
        Me.ksResetPeriodClock.BoxWidth = CType(100, Long)
        Me.ksResetPeriodClock.KeyCode = System.Windows.Forms.Keys.None
        Me.ksResetPeriodClock.KeyLabel = "Reset period clock:"
        Me.ksResetPeriodClock.KeyName = "Reset Period Clock"
        Me.ksResetPeriodClock.LabelWidth = CType(150, Long)
        Me.ksResetPeriodClock.Location = New System.Drawing.Point(323, 75)
        Me.ksResetPeriodClock.Name = "ksResetPeriodClock"
        Me.ksResetPeriodClock.Size = New System.Drawing.Size(250, 20)
        Me.ksResetPeriodClock.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(210, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Click on current key to change."
        '
        'ksStartStopJamClock
        '
        Me.ksStartStopJamClock.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ksStartStopJamClock.BackColor = System.Drawing.Color.Transparent
        Me.ksStartStopJamClock.BackColorActive = System.Drawing.Color.Yellow
        Me.ksStartStopJamClock.BoxWidth = CType(100, Long)
        Me.ksStartStopJamClock.KeyCode = System.Windows.Forms.Keys.None
        Me.ksStartStopJamClock.KeyLabel = "Start/stop jam clock:"
        Me.ksStartStopJamClock.KeyName = "Start/Stop Jam Clcok"
        Me.ksStartStopJamClock.LabelWidth = CType(150, Long)
        Me.ksStartStopJamClock.Location = New System.Drawing.Point(21, 49)
        Me.ksStartStopJamClock.Name = "ksStartStopJamClock"
        Me.ksStartStopJamClock.Size = New System.Drawing.Size(250, 20)
        Me.ksStartStopJamClock.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.csJamNumber)
        Me.TabPage2.Controls.Add(Me.csTOL)
        Me.TabPage2.Controls.Add(Me.csJammerNames)
        Me.TabPage2.Controls.Add(Me.csLeadJammerLights)
        Me.TabPage2.Controls.Add(Me.csJamTime)
        Me.TabPage2.Controls.Add(Me.csPenaltyTime)
        Me.TabPage2.Controls.Add(Me.csVisitorTeam)
        Me.TabPage2.Controls.Add(Me.csHomeTeam)
        Me.TabPage2.Controls.Add(Me.btnResetColors)
        Me.TabPage2.Controls.Add(Me.csPeriodTime)
        Me.TabPage2.Controls.Add(Me.csText)
        Me.TabPage2.Controls.Add(Me.csScores)
        Me.TabPage2.Controls.Add(Me.csPeriod)
        Me.TabPage2.Controls.Add(Me.csNumberBackground)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.udSelectedThickness)
        Me.TabPage2.Controls.Add(Me.csSelectedElement)
        Me.TabPage2.Controls.Add(Me.csFormBackground)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(606, 365)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Color Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'csJamNumber
        '
        Me.csJamNumber.BackColor = System.Drawing.Color.Transparent
        Me.csJamNumber.ChangeButtonText = "Change"
        Me.csJamNumber.ColorLabel = "Jam number:"
        Me.csJamNumber.Location = New System.Drawing.Point(166, 219)
        Me.csJamNumber.Name = "csJamNumber"
        Me.csJamNumber.SelectedColor = System.Drawing.Color.Empty
        Me.csJamNumber.Size = New System.Drawing.Size(86, 39)
        Me.csJamNumber.TabIndex = 13
        '
        'csTOL
        '
        Me.csTOL.BackColor = System.Drawing.Color.Transparent
        Me.csTOL.ChangeButtonText = "Change"
        Me.csTOL.ColorLabel = "Time outs left:"
        Me.csTOL.Location = New System.Drawing.Point(465, 155)
        Me.csTOL.Name = "csTOL"
        Me.csTOL.SelectedColor = System.Drawing.Color.Empty
        Me.csTOL.Size = New System.Drawing.Size(88, 39)
        Me.csTOL.TabIndex = 11
        '
        'csJammerNames
        '
        Me.csJammerNames.BackColor = System.Drawing.Color.Transparent
        Me.csJammerNames.ChangeButtonText = "Change"
        Me.csJammerNames.ColorLabel = "Jammer names:"
        Me.csJammerNames.Location = New System.Drawing.Point(465, 91)
        Me.csJammerNames.Name = "csJammerNames"
        Me.csJammerNames.SelectedColor = System.Drawing.Color.Empty
        Me.csJammerNames.Size = New System.Drawing.Size(93, 39)
        Me.csJammerNames.TabIndex = 7
        '
        'csLeadJammerLights
        '
        Me.csLeadJammerLights.BackColor = System.Drawing.Color.Transparent
        Me.csLeadJammerLights.ChangeButtonText = "Change"
        Me.csLeadJammerLights.ColorLabel = "Lead jammer lights:"
        Me.csLeadJammerLights.Location = New System.Drawing.Point(465, 27)
        Me.csLeadJammerLights.Name = "csLeadJammerLights"
        Me.csLeadJammerLights.SelectedColor = System.Drawing.Color.Empty
        Me.csLeadJammerLights.Size = New System.Drawing.Size(116, 39)
        Me.csLeadJammerLights.TabIndex = 3
        '
        'csJamTime
        '
        Me.csJamTime.BackColor = System.Drawing.Color.Transparent
        Me.csJamTime.ChangeButtonText = "Change"
        Me.csJamTime.ColorLabel = "Jam time:"
        Me.csJamTime.Location = New System.Drawing.Point(166, 155)
        Me.csJamTime.Name = "csJamTime"
        Me.csJamTime.SelectedColor = System.Drawing.Color.Empty
        Me.csJamTime.Size = New System.Drawing.Size(86, 39)
        Me.csJamTime.TabIndex = 9
        '
        'csPenaltyTime
        '
        Me.csPenaltyTime.BackColor = System.Drawing.Color.Transparent
        Me.csPenaltyTime.ChangeButtonText = "Change"
        Me.csPenaltyTime.ColorLabel = "Penalty time:"
        Me.csPenaltyTime.Location = New System.Drawing.Point(335, 155)
        Me.csPenaltyTime.Name = "csPenaltyTime"
        Me.csPenaltyTime.SelectedColor = System.Drawing.Color.Empty
        Me.csPenaltyTime.Size = New System.Drawing.Size(86, 39)
        Me.csPenaltyTime.TabIndex = 10
        '
        'csVisitorTeam
        '
        Me.csVisitorTeam.BackColor = System.Drawing.Color.Transparent
        Me.csVisitorTeam.ChangeButtonText = "Change"
        Me.csVisitorTeam.ColorLabel = "Visitor team:"
        Me.csVisitorTeam.Location = New System.Drawing.Point(166, 91)
        Me.csVisitorTeam.Name = "csVisitorTeam"
        Me.csVisitorTeam.SelectedColor = System.Drawing.Color.Empty
        Me.csVisitorTeam.Size = New System.Drawing.Size(86, 39)
        Me.csVisitorTeam.TabIndex = 5
        '
        'csHomeTeam
        '
        Me.csHomeTeam.BackColor = System.Drawing.Color.Transparent
        Me.csHomeTeam.ChangeButtonText = "Change"
        Me.csHomeTeam.ColorLabel = "Home team:"
        Me.csHomeTeam.Location = New System.Drawing.Point(36, 91)
        Me.csHomeTeam.Name = "csHomeTeam"
        Me.csHomeTeam.SelectedColor = System.Drawing.Color.Empty
        Me.csHomeTeam.Size = New System.Drawing.Size(86, 39)
        Me.csHomeTeam.TabIndex = 4
        '
        'btnResetColors
        '
        Me.btnResetColors.Location = New System.Drawing.Point(478, 327)
        Me.btnResetColors.Name = "btnResetColors"
        Me.btnResetColors.Size = New System.Drawing.Size(95, 23)
        Me.btnResetColors.TabIndex = 17
        Me.btnResetColors.Text = "Reset All Colors"
        Me.btnResetColors.UseVisualStyleBackColor = True
        '
        'csPeriodTime
        '
        Me.csPeriodTime.BackColor = System.Drawing.Color.Transparent
        Me.csPeriodTime.ChangeButtonText = "Change"
        Me.csPeriodTime.ColorLabel = "Period time:"
        Me.csPeriodTime.Location = New System.Drawing.Point(36, 155)
        Me.csPeriodTime.Name = "csPeriodTime"
        Me.csPeriodTime.SelectedColor = System.Drawing.Color.Empty
        Me.csPeriodTime.Size = New System.Drawing.Size(86, 39)
        Me.csPeriodTime.TabIndex = 8
        '
        'csText
        '
        Me.csText.BackColor = System.Drawing.Color.Transparent
        Me.csText.ChangeButtonText = "Change"
        Me.csText.ColorLabel = "Text:"
        Me.csText.Location = New System.Drawing.Point(335, 91)
        Me.csText.Name = "csText"
        Me.csText.SelectedColor = System.Drawing.Color.Empty
        Me.csText.Size = New System.Drawing.Size(86, 39)
        Me.csText.TabIndex = 6
        '
        'csScores
        '
        Me.csScores.BackColor = System.Drawing.Color.Transparent
        Me.csScores.ChangeButtonText = "Change"
        Me.csScores.ColorLabel = "Scores:"
        Me.csScores.Location = New System.Drawing.Point(335, 27)
        Me.csScores.Name = "csScores"
        Me.csScores.SelectedColor = System.Drawing.Color.Empty
        Me.csScores.Size = New System.Drawing.Size(86, 39)
        Me.csScores.TabIndex = 2
        '
        'csPeriod
        '
        Me.csPeriod.BackColor = System.Drawing.Color.Transparent
        Me.csPeriod.ChangeButtonText = "Change"
        Me.csPeriod.ColorLabel = "Period:"
        Me.csPeriod.Location = New System.Drawing.Point(36, 219)
        Me.csPeriod.Name = "csPeriod"
        Me.csPeriod.SelectedColor = System.Drawing.Color.Empty
        Me.csPeriod.Size = New System.Drawing.Size(86, 39)
        Me.csPeriod.TabIndex = 12
        '
        'csNumberBackground
        '
        Me.csNumberBackground.BackColor = System.Drawing.Color.Transparent
        Me.csNumberBackground.ChangeButtonText = "Change"
        Me.csNumberBackground.ColorLabel = "Number background:"
        Me.csNumberBackground.Location = New System.Drawing.Point(166, 27)
        Me.csNumberBackground.Name = "csNumberBackground"
        Me.csNumberBackground.SelectedColor = System.Drawing.Color.Empty
        Me.csNumberBackground.Size = New System.Drawing.Size(125, 39)
        Me.csNumberBackground.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(332, 271)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Thickness:"
        '
        'udSelectedThickness
        '
        Me.udSelectedThickness.Location = New System.Drawing.Point(397, 269)
        Me.udSelectedThickness.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.udSelectedThickness.Name = "udSelectedThickness"
        Me.udSelectedThickness.Size = New System.Drawing.Size(44, 20)
        Me.udSelectedThickness.TabIndex = 16
        '
        'csSelectedElement
        '
        Me.csSelectedElement.BackColor = System.Drawing.Color.Transparent
        Me.csSelectedElement.ChangeButtonText = "Change"
        Me.csSelectedElement.ColorLabel = "Selected element:"
        Me.csSelectedElement.Location = New System.Drawing.Point(335, 219)
        Me.csSelectedElement.Name = "csSelectedElement"
        Me.csSelectedElement.SelectedColor = System.Drawing.Color.Empty
        Me.csSelectedElement.Size = New System.Drawing.Size(109, 39)
        Me.csSelectedElement.TabIndex = 14
        '
        'csFormBackground
        '
        Me.csFormBackground.BackColor = System.Drawing.Color.Transparent
        Me.csFormBackground.ChangeButtonText = "Change"
        Me.csFormBackground.ColorLabel = "Background:"
        Me.csFormBackground.Location = New System.Drawing.Point(36, 27)
        Me.csFormBackground.Name = "csFormBackground"
        Me.csFormBackground.SelectedColor = System.Drawing.Color.Empty
        Me.csFormBackground.Size = New System.Drawing.Size(86, 39)
        Me.csFormBackground.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.rsRosterVisitor)
        Me.TabPage3.Controls.Add(Me.rsRosterHome)
        Me.TabPage3.Controls.Add(Me.psTeamLogoVisitor)
        Me.TabPage3.Controls.Add(Me.psTeamLogoHome)
        Me.TabPage3.Controls.Add(Me.tsTeamNameVisitor)
        Me.TabPage3.Controls.Add(Me.tsTeamNameHome)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(606, 365)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Team Settings"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'psTeamLogoVisitor
        '
        Me.psTeamLogoVisitor.BackColor = System.Drawing.Color.Transparent
        Me.psTeamLogoVisitor.ChangeButtonText = "Change"
        Me.psTeamLogoVisitor.ClearButtonText = "Clear"
        Me.psTeamLogoVisitor.Location = New System.Drawing.Point(317, 73)
        Me.psTeamLogoVisitor.Name = "psTeamLogoVisitor"
        Me.psTeamLogoVisitor.Picture = Nothing
        Me.psTeamLogoVisitor.PictureLabel = "Picture:"
        Me.psTeamLogoVisitor.PictureSize = New System.Drawing.Size(125, 125)
        Me.psTeamLogoVisitor.Size = New System.Drawing.Size(188, 141)
        Me.psTeamLogoVisitor.TabIndex = 3
        '
        'psTeamLogoHome
        '
        Me.psTeamLogoHome.BackColor = System.Drawing.Color.Transparent
        Me.psTeamLogoHome.ChangeButtonText = "Change"
        Me.psTeamLogoHome.ClearButtonText = "Clear"
        Me.psTeamLogoHome.Location = New System.Drawing.Point(44, 73)
        Me.psTeamLogoHome.Name = "psTeamLogoHome"
        Me.psTeamLogoHome.Picture = Nothing
        Me.psTeamLogoHome.PictureLabel = "Picture:"
        Me.psTeamLogoHome.PictureSize = New System.Drawing.Size(125, 125)
        Me.psTeamLogoHome.Size = New System.Drawing.Size(188, 141)
        Me.psTeamLogoHome.TabIndex = 2
        '
        'tsTeamNameVisitor
        '
        Me.tsTeamNameVisitor.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsTeamNameVisitor.BackColor = System.Drawing.Color.Transparent
        Me.tsTeamNameVisitor.BoxWidth = CType(100, Long)
        Me.tsTeamNameVisitor.LabelWidth = CType(110, Long)
        Me.tsTeamNameVisitor.Location = New System.Drawing.Point(317, 41)
        Me.tsTeamNameVisitor.MaxLength = 25
        Me.tsTeamNameVisitor.Name = "tsTeamNameVisitor"
        Me.tsTeamNameVisitor.Size = New System.Drawing.Size(210, 20)
        Me.tsTeamNameVisitor.TabIndex = 1
        Me.tsTeamNameVisitor.Text = Nothing
        Me.tsTeamNameVisitor.TextLabel = "Visitor team name:"
        '
        'tsTeamNameHome
        '
        Me.tsTeamNameHome.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsTeamNameHome.BackColor = System.Drawing.Color.Transparent
        Me.tsTeamNameHome.BoxWidth = CType(100, Long)
        Me.tsTeamNameHome.LabelWidth = CType(110, Long)
        Me.tsTeamNameHome.Location = New System.Drawing.Point(44, 41)
        Me.tsTeamNameHome.MaxLength = 25
        Me.tsTeamNameHome.Name = "tsTeamNameHome"
        Me.tsTeamNameHome.Size = New System.Drawing.Size(210, 20)
        Me.tsTeamNameHome.TabIndex = 0
        Me.tsTeamNameHome.Text = Nothing
        Me.tsTeamNameHome.TextLabel = "Home team name:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ssEndOfJam)
        Me.TabPage4.Controls.Add(Me.ssHorn)
        Me.TabPage4.Controls.Add(Me.ssEndOfPeriod)
        Me.TabPage4.Controls.Add(Me.ssBuzzer)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(606, 365)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Sound Settings"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ssEndOfJam
        '
        Me.ssEndOfJam.BackColor = System.Drawing.Color.Transparent
        Me.ssEndOfJam.ChangeButtonText = "Change"
        Me.ssEndOfJam.ClearButtonText = "Clear"
        Me.ssEndOfJam.DefaultButtonText = "Default"
        Me.ssEndOfJam.FileNameWidth = CType(100, Long)
        Me.ssEndOfJam.Location = New System.Drawing.Point(129, 244)
        Me.ssEndOfJam.Name = "ssEndOfJam"
        Me.ssEndOfJam.Size = New System.Drawing.Size(343, 39)
        Me.ssEndOfJam.Sound = Nothing
        Me.ssEndOfJam.SoundLabel = "End of jam:"
        Me.ssEndOfJam.TabIndex = 3
        '
        'ssHorn
        '
        Me.ssHorn.BackColor = System.Drawing.Color.Transparent
        Me.ssHorn.ChangeButtonText = "Change"
        Me.ssHorn.ClearButtonText = "Clear"
        Me.ssHorn.DefaultButtonText = "Default"
        Me.ssHorn.FileNameWidth = CType(100, Long)
        Me.ssHorn.Location = New System.Drawing.Point(129, 100)
        Me.ssHorn.Name = "ssHorn"
        Me.ssHorn.Size = New System.Drawing.Size(343, 39)
        Me.ssHorn.Sound = Nothing
        Me.ssHorn.SoundLabel = "Horn:"
        Me.ssHorn.TabIndex = 1
        '
        'ssEndOfPeriod
        '
        Me.ssEndOfPeriod.BackColor = System.Drawing.Color.Transparent
        Me.ssEndOfPeriod.ChangeButtonText = "Change"
        Me.ssEndOfPeriod.ClearButtonText = "Clear"
        Me.ssEndOfPeriod.DefaultButtonText = "Default"
        Me.ssEndOfPeriod.FileNameWidth = CType(100, Long)
        Me.ssEndOfPeriod.Location = New System.Drawing.Point(129, 172)
        Me.ssEndOfPeriod.Name = "ssEndOfPeriod"
        Me.ssEndOfPeriod.Size = New System.Drawing.Size(343, 39)
        Me.ssEndOfPeriod.Sound = Nothing
        Me.ssEndOfPeriod.SoundLabel = "End of period:"
        Me.ssEndOfPeriod.TabIndex = 2
        '
        'ssBuzzer
        '
        Me.ssBuzzer.BackColor = System.Drawing.Color.Transparent
        Me.ssBuzzer.ChangeButtonText = "Change"
        Me.ssBuzzer.ClearButtonText = "Clear"
        Me.ssBuzzer.DefaultButtonText = "Default"
        Me.ssBuzzer.FileNameWidth = CType(100, Long)
        Me.ssBuzzer.Location = New System.Drawing.Point(129, 28)
        Me.ssBuzzer.Name = "ssBuzzer"
        Me.ssBuzzer.Size = New System.Drawing.Size(343, 39)
        Me.ssBuzzer.Sound = Nothing
        Me.ssBuzzer.SoundLabel = "Buzzer:"
        Me.ssBuzzer.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.chkSaveWindowState)
        Me.TabPage5.Controls.Add(Me.chkIncrementJamNumberWhenResetJamClock)
        Me.TabPage5.Controls.Add(Me.nudTimeOutsPerGame)
        Me.TabPage5.Controls.Add(Me.lblTimeOutsPerGame)
        Me.TabPage5.Controls.Add(Me.Panel1)
        Me.TabPage5.Controls.Add(Me.tsJamLength)
        Me.TabPage5.Controls.Add(Me.tsPenaltyTimeIncrementAmount)
        Me.TabPage5.Controls.Add(Me.chkDelayPeriodEndForJamEnd)
        Me.TabPage5.Controls.Add(Me.chkStartStopPenaltiesWithJam)
        Me.TabPage5.Controls.Add(Me.psScoreboardLogo)
        Me.TabPage5.Controls.Add(Me.Label4)
        Me.TabPage5.Controls.Add(Me.Label3)
        Me.TabPage5.Controls.Add(Me.tsPeriodLength)
        Me.TabPage5.Controls.Add(Me.chkShowControlScreen)
        Me.TabPage5.Controls.Add(Me.dsDigitType)
        Me.TabPage5.Controls.Add(Me.tsPeriodHalf)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(606, 365)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Other Settings"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'chkIncrementJamNumberWhenResetJamClock
        '
        Me.chkIncrementJamNumberWhenResetJamClock.AutoSize = True
        Me.chkIncrementJamNumberWhenResetJamClock.Location = New System.Drawing.Point(34, 173)
        Me.chkIncrementJamNumberWhenResetJamClock.Name = "chkIncrementJamNumberWhenResetJamClock"
        Me.chkIncrementJamNumberWhenResetJamClock.Size = New System.Drawing.Size(243, 17)
        Me.chkIncrementJamNumberWhenResetJamClock.TabIndex = 8
        Me.chkIncrementJamNumberWhenResetJamClock.Text = "Increment jam number when jam clock is reset"
        Me.chkIncrementJamNumberWhenResetJamClock.UseVisualStyleBackColor = True
        '
        'nudTimeOutsPerGame
        '
        Me.nudTimeOutsPerGame.Location = New System.Drawing.Point(476, 152)
        Me.nudTimeOutsPerGame.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudTimeOutsPerGame.Name = "nudTimeOutsPerGame"
        Me.nudTimeOutsPerGame.Size = New System.Drawing.Size(30, 20)
        Me.nudTimeOutsPerGame.TabIndex = 11
        '
        'lblTimeOutsPerGame
        '
        Me.lblTimeOutsPerGame.AutoSize = True
        Me.lblTimeOutsPerGame.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeOutsPerGame.Location = New System.Drawing.Point(342, 156)
        Me.lblTimeOutsPerGame.Name = "lblTimeOutsPerGame"
        Me.lblTimeOutsPerGame.Size = New System.Drawing.Size(122, 13)
        Me.lblTimeOutsPerGame.TabIndex = 10
        Me.lblTimeOutsPerGame.Text = "Time outs per game:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optBottomDisplayJammersTOL)
        Me.Panel1.Controls.Add(Me.optBottomDisplayPenalties)
        Me.Panel1.Controls.Add(Me.lblBottomDisplay)
        Me.Panel1.Location = New System.Drawing.Point(34, 275)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(246, 64)
        Me.Panel1.TabIndex = 14
        '
        'optBottomDisplayJammersTOL
        '
        Me.optBottomDisplayJammersTOL.AutoSize = True
        Me.optBottomDisplayJammersTOL.Location = New System.Drawing.Point(0, 39)
        Me.optBottomDisplayJammersTOL.Name = "optBottomDisplayJammersTOL"
        Me.optBottomDisplayJammersTOL.Size = New System.Drawing.Size(111, 17)
        Me.optBottomDisplayJammersTOL.TabIndex = 2
        Me.optBottomDisplayJammersTOL.TabStop = True
        Me.optBottomDisplayJammersTOL.Text = "Jammers and TOL"
        Me.optBottomDisplayJammersTOL.UseVisualStyleBackColor = True
        '
        'optBottomDisplayPenalties
        '
        Me.optBottomDisplayPenalties.AutoSize = True
        Me.optBottomDisplayPenalties.Location = New System.Drawing.Point(0, 16)
        Me.optBottomDisplayPenalties.Name = "optBottomDisplayPenalties"
        Me.optBottomDisplayPenalties.Size = New System.Drawing.Size(68, 17)
        Me.optBottomDisplayPenalties.TabIndex = 1
        Me.optBottomDisplayPenalties.TabStop = True
        Me.optBottomDisplayPenalties.Text = "Penalties"
        Me.optBottomDisplayPenalties.UseVisualStyleBackColor = True
        '
        'lblBottomDisplay
        '
        Me.lblBottomDisplay.AutoSize = True
        Me.lblBottomDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBottomDisplay.Location = New System.Drawing.Point(-3, 0)
        Me.lblBottomDisplay.Name = "lblBottomDisplay"
        Me.lblBottomDisplay.Size = New System.Drawing.Size(93, 13)
        Me.lblBottomDisplay.TabIndex = 0
        Me.lblBottomDisplay.Text = "Bottom display:"
        '
        'tsJamLength
        '
        Me.tsJamLength.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsJamLength.BackColor = System.Drawing.Color.Transparent
        Me.tsJamLength.BoxWidthHours = CType(40, Long)
        Me.tsJamLength.BoxWidthMinutes = CType(40, Long)
        Me.tsJamLength.BoxWidthSeconds = CType(40, Long)
        Me.tsJamLength.LabelWidth = CType(145, Long)
        Me.tsJamLength.Location = New System.Drawing.Point(34, 61)
        Me.tsJamLength.MaxHours = 0
        Me.tsJamLength.MaxMinutes = 99
        Me.tsJamLength.MaxSeconds = CType(59, Decimal)
        Me.tsJamLength.Name = "tsJamLength"
        Me.tsJamLength.Size = New System.Drawing.Size(235, 20)
        Me.tsJamLength.TabIndex = 3
        Me.tsJamLength.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsJamLength.TimeLabel = "Jam length:"
        '
        'tsPenaltyTimeIncrementAmount
        '
        Me.tsPenaltyTimeIncrementAmount.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPenaltyTimeIncrementAmount.BackColor = System.Drawing.Color.Transparent
        Me.tsPenaltyTimeIncrementAmount.BoxWidthHours = CType(40, Long)
        Me.tsPenaltyTimeIncrementAmount.BoxWidthMinutes = CType(40, Long)
        Me.tsPenaltyTimeIncrementAmount.BoxWidthSeconds = CType(40, Long)
        Me.tsPenaltyTimeIncrementAmount.LabelWidth = CType(145, Long)
        Me.tsPenaltyTimeIncrementAmount.Location = New System.Drawing.Point(34, 87)
        Me.tsPenaltyTimeIncrementAmount.MaxHours = 0
        Me.tsPenaltyTimeIncrementAmount.MaxMinutes = 9
        Me.tsPenaltyTimeIncrementAmount.MaxSeconds = CType(59, Decimal)
        Me.tsPenaltyTimeIncrementAmount.Name = "tsPenaltyTimeIncrementAmount"
        Me.tsPenaltyTimeIncrementAmount.Size = New System.Drawing.Size(235, 20)
        Me.tsPenaltyTimeIncrementAmount.TabIndex = 4
        Me.tsPenaltyTimeIncrementAmount.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPenaltyTimeIncrementAmount.TimeLabel = "Penalty time increment:"
        '
        'chkDelayPeriodEndForJamEnd
        '
        Me.chkDelayPeriodEndForJamEnd.AutoSize = True
        Me.chkDelayPeriodEndForJamEnd.Location = New System.Drawing.Point(34, 150)
        Me.chkDelayPeriodEndForJamEnd.Name = "chkDelayPeriodEndForJamEnd"
        Me.chkDelayPeriodEndForJamEnd.Size = New System.Drawing.Size(281, 17)
        Me.chkDelayPeriodEndForJamEnd.TabIndex = 7
        Me.chkDelayPeriodEndForJamEnd.Text = "Delay ""period end sound"" until jam ends or is stopped."
        Me.chkDelayPeriodEndForJamEnd.UseVisualStyleBackColor = True
        '
        'chkStartStopPenaltiesWithJam
        '
        Me.chkStartStopPenaltiesWithJam.AutoSize = True
        Me.chkStartStopPenaltiesWithJam.Location = New System.Drawing.Point(34, 127)
        Me.chkStartStopPenaltiesWithJam.Name = "chkStartStopPenaltiesWithJam"
        Me.chkStartStopPenaltiesWithJam.Size = New System.Drawing.Size(217, 17)
        Me.chkStartStopPenaltiesWithJam.TabIndex = 6
        Me.chkStartStopPenaltiesWithJam.Text = "Start/stop penalty clocks with jam clock."
        Me.chkStartStopPenaltiesWithJam.UseVisualStyleBackColor = True
        '
        'psScoreboardLogo
        '
        Me.psScoreboardLogo.BackColor = System.Drawing.Color.Transparent
        Me.psScoreboardLogo.ChangeButtonText = "Change"
        Me.psScoreboardLogo.ClearButtonText = "Clear"
        Me.psScoreboardLogo.Location = New System.Drawing.Point(345, 203)
        Me.psScoreboardLogo.Name = "psScoreboardLogo"
        Me.psScoreboardLogo.Picture = Nothing
        Me.psScoreboardLogo.PictureLabel = "Scoreboard logo:"
        Me.psScoreboardLogo.PictureSize = New System.Drawing.Size(120, 120)
        Me.psScoreboardLogo.Size = New System.Drawing.Size(183, 136)
        Me.psScoreboardLogo.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(224, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Seconds"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(173, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Minutes"
        '
        'tsPeriodLength
        '
        Me.tsPeriodLength.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodLength.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodLength.BoxWidthHours = CType(40, Long)
        Me.tsPeriodLength.BoxWidthMinutes = CType(40, Long)
        Me.tsPeriodLength.BoxWidthSeconds = CType(40, Long)
        Me.tsPeriodLength.LabelWidth = CType(145, Long)
        Me.tsPeriodLength.Location = New System.Drawing.Point(34, 35)
        Me.tsPeriodLength.MaxHours = 0
        Me.tsPeriodLength.MaxMinutes = 99
        Me.tsPeriodLength.MaxSeconds = CType(59, Decimal)
        Me.tsPeriodLength.Name = "tsPeriodLength"
        Me.tsPeriodLength.Size = New System.Drawing.Size(235, 20)
        Me.tsPeriodLength.TabIndex = 2
        Me.tsPeriodLength.Time = System.TimeSpan.Parse("00:00:00")
        Me.tsPeriodLength.TimeLabel = "Period length:"
        '
        'chkShowControlScreen
        '
        Me.chkShowControlScreen.AutoSize = True
        Me.chkShowControlScreen.Location = New System.Drawing.Point(34, 215)
        Me.chkShowControlScreen.Name = "chkShowControlScreen"
        Me.chkShowControlScreen.Size = New System.Drawing.Size(123, 17)
        Me.chkShowControlScreen.TabIndex = 12
        Me.chkShowControlScreen.Text = "Show control screen"
        Me.chkShowControlScreen.UseVisualStyleBackColor = True
        '
        'dsDigitType
        '
        Me.dsDigitType.BackColor = System.Drawing.Color.Transparent
        Me.dsDigitType.BoxWidth = CType(120, Long)
        Me.dsDigitType.DigitSize = CType(45, Long)
        Me.dsDigitType.DigitTypeLabel = "Digit type:"
        Me.dsDigitType.DigitTypeSetting = MD.LED.LEDTypeEnum.Segments
        Me.dsDigitType.Location = New System.Drawing.Point(345, 19)
        Me.dsDigitType.Name = "dsDigitType"
        Me.dsDigitType.Size = New System.Drawing.Size(158, 55)
        Me.dsDigitType.TabIndex = 5
        '
        'tsPeriodHalf
        '
        Me.tsPeriodHalf.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.tsPeriodHalf.BackColor = System.Drawing.Color.Transparent
        Me.tsPeriodHalf.BoxWidth = CType(100, Long)
        Me.tsPeriodHalf.LabelWidth = CType(131, Long)
        Me.tsPeriodHalf.Location = New System.Drawing.Point(345, 126)
        Me.tsPeriodHalf.MaxLength = 32767
        Me.tsPeriodHalf.Name = "tsPeriodHalf"
        Me.tsPeriodHalf.Size = New System.Drawing.Size(231, 20)
        Me.tsPeriodHalf.TabIndex = 9
        Me.tsPeriodHalf.Text = Nothing
        Me.tsPeriodHalf.TextLabel = "Period / Half:"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(471, 420)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(552, 420)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'rsRosterVisitor
        '
        Me.rsRosterVisitor.BackColor = System.Drawing.Color.Transparent
        Me.rsRosterVisitor.ChangeButtonText = "Change"
        Me.rsRosterVisitor.ClearButtonText = "None"
        Me.rsRosterVisitor.EditButtonText = "Edit"
        Me.rsRosterVisitor.FileNameWidth = CType(200, Long)
        Me.rsRosterVisitor.Location = New System.Drawing.Point(317, 227)
        Me.rsRosterVisitor.Name = "rsRosterVisitor"
        Roster1.FileName = Nothing
        Me.rsRosterVisitor.Roster = Roster1
        Me.rsRosterVisitor.RosterLabel = "Visitor team roster:"
        Me.rsRosterVisitor.Size = New System.Drawing.Size(203, 68)
        Me.rsRosterVisitor.TabIndex = 5
        '
        'rsRosterHome
        '
        Me.rsRosterHome.BackColor = System.Drawing.Color.Transparent
        Me.rsRosterHome.ChangeButtonText = "Change"
        Me.rsRosterHome.ClearButtonText = "None"
        Me.rsRosterHome.EditButtonText = "Edit"
        Me.rsRosterHome.FileNameWidth = CType(200, Long)
        Me.rsRosterHome.Location = New System.Drawing.Point(44, 227)
        Me.rsRosterHome.Name = "rsRosterHome"
        Roster2.FileName = Nothing
        Me.rsRosterHome.Roster = Roster2
        Me.rsRosterHome.RosterLabel = "Home team roster:"
        Me.rsRosterHome.Size = New System.Drawing.Size(203, 68)
        Me.rsRosterHome.TabIndex = 4
        '
        'chkSaveWindowState
        '
        Me.chkSaveWindowState.AutoSize = True
        Me.chkSaveWindowState.Location = New System.Drawing.Point(34, 238)
        Me.chkSaveWindowState.Name = "chkSaveWindowState"
        Me.chkSaveWindowState.Size = New System.Drawing.Size(188, 17)
        Me.chkSaveWindowState.TabIndex = 13
        Me.chkSaveWindowState.Text = "Save size and position of windows"
        Me.chkSaveWindowState.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(639, 455)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options - Roller Derby Scoreboard Pro"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.udSelectedThickness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.nudTimeOutsPerGame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ksStartStopJamClock As GALRARIX.Options.KeySelect
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ksBuzzer As GALRARIX.Options.KeySelect
    Friend WithEvents ksGameClockSwitch As GALRARIX.Options.KeySelect
    Friend WithEvents ksResetPeriodClock As GALRARIX.Options.KeySelect
    Friend WithEvents ksVisitorScorePlus1 As GALRARIX.Options.KeySelect
    Friend WithEvents ksNewGame As GALRARIX.Options.KeySelect
    Friend WithEvents ksPeriodPlus1 As GALRARIX.Options.KeySelect
    Friend WithEvents ksHomeScorePlus1 As GALRARIX.Options.KeySelect
    Friend WithEvents btnResetKeys As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents csPeriodTime As GALRARIX.Options.ColorSelect
    Friend WithEvents csText As GALRARIX.Options.ColorSelect
    Friend WithEvents csScores As GALRARIX.Options.ColorSelect
    Friend WithEvents csPeriod As GALRARIX.Options.ColorSelect
    Friend WithEvents csNumberBackground As GALRARIX.Options.ColorSelect
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents udSelectedThickness As System.Windows.Forms.NumericUpDown
    Friend WithEvents csSelectedElement As GALRARIX.Options.ColorSelect
    Friend WithEvents csFormBackground As GALRARIX.Options.ColorSelect
    Friend WithEvents btnResetColors As System.Windows.Forms.Button
    Friend WithEvents tsTeamNameVisitor As GALRARIX.Options.TextSelect
    Friend WithEvents tsTeamNameHome As GALRARIX.Options.TextSelect
    Friend WithEvents psTeamLogoVisitor As GALRARIX.Options.PictureSelect
    Friend WithEvents psTeamLogoHome As GALRARIX.Options.PictureSelect
    Friend WithEvents ssEndOfPeriod As GALRARIX.Options.SoundSelect
    Friend WithEvents ssBuzzer As GALRARIX.Options.SoundSelect
    Friend WithEvents ksStartStopPeriodClock As GALRARIX.Options.KeySelect
    Friend WithEvents ksStartStopPenaltyClock As GALRARIX.Options.KeySelect
    Friend WithEvents ksClear As GALRARIX.Options.KeySelect
    Friend WithEvents ksHorn As GALRARIX.Options.KeySelect
    Friend WithEvents ssHorn As GALRARIX.Options.SoundSelect
    Friend WithEvents csHomeTeam As GALRARIX.Options.ColorSelect
    Friend WithEvents csVisitorTeam As GALRARIX.Options.ColorSelect
    Friend WithEvents csPenaltyTime As GALRARIX.Options.ColorSelect
    Friend WithEvents ksResetJamClock As GALRARIX.Options.KeySelect
    Friend WithEvents ksPenaltyTimeIncrement As GALRARIX.Options.KeySelect
    Friend WithEvents csJamTime As GALRARIX.Options.ColorSelect
    Friend WithEvents ssEndOfJam As GALRARIX.Options.SoundSelect
    Friend WithEvents rsRosterHome As Roller_Derby_Scoreboard_Pro.RosterSelect
    Friend WithEvents rsRosterVisitor As Roller_Derby_Scoreboard_Pro.RosterSelect
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optBottomDisplayJammersTOL As System.Windows.Forms.RadioButton
    Friend WithEvents optBottomDisplayPenalties As System.Windows.Forms.RadioButton
    Friend WithEvents lblBottomDisplay As System.Windows.Forms.Label
    Friend WithEvents tsJamLength As GALRARIX.Options.TimeSelect
    Friend WithEvents tsPenaltyTimeIncrementAmount As GALRARIX.Options.TimeSelect
    Friend WithEvents chkDelayPeriodEndForJamEnd As System.Windows.Forms.CheckBox
    Friend WithEvents chkStartStopPenaltiesWithJam As System.Windows.Forms.CheckBox
    Friend WithEvents psScoreboardLogo As GALRARIX.Options.PictureSelect
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tsPeriodLength As GALRARIX.Options.TimeSelect
    Friend WithEvents chkShowControlScreen As System.Windows.Forms.CheckBox
    Friend WithEvents dsDigitType As GALRARIX.Options.DigitTypeSelect
    Friend WithEvents tsPeriodHalf As GALRARIX.Options.TextSelect
    Friend WithEvents csLeadJammerLights As GALRARIX.Options.ColorSelect
    Friend WithEvents csTOL As GALRARIX.Options.ColorSelect
    Friend WithEvents csJammerNames As GALRARIX.Options.ColorSelect
    Friend WithEvents ksNoLeadJammer As GALRARIX.Options.KeySelect
    Friend WithEvents lblTimeOutsPerGame As System.Windows.Forms.Label
    Friend WithEvents nudTimeOutsPerGame As System.Windows.Forms.NumericUpDown
    Friend WithEvents ksJamNumberPlus1 As GALRARIX.Options.KeySelect
    Friend WithEvents csJamNumber As GALRARIX.Options.ColorSelect
    Friend WithEvents chkIncrementJamNumberWhenResetJamClock As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrintForm As System.Windows.Forms.Button
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents chkSaveWindowState As System.Windows.Forms.CheckBox
End Class
End Namespace
