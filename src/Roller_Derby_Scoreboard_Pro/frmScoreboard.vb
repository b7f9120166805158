' Runs the main roller derby scoreboard window and keeps a second control screen, frmController,
' showing the same values. Number, time and penalty handlers each drive an LED on this form and
' its twin on the controller, so every value change appears on both screens. Keyboard shortcuts,
' clicks and clock events all funnel into a few routines: SetPeriodRunning and SetJamRunning
' couple the two game clocks, the sounds and the penalty clocks. Every setting lives in SBOptions.
' Load declares the defaults, overlays the values saved in the registry, and then calls
' ApplyOptions, which pushes all settings to both forms. ApplyOptions runs again after the splash
' screen, after each resize and after the options dialog is confirmed, so it has to be repeatable.
Namespace Roller_Derby_Scoreboard_Pro
Partial Public Class frmScoreboard

#Region "Constants"

''' <summary>
''' Key under which the window placement is saved and restored; Load passes it to WindowState when
''' it creates m_oWindowState.
''' </summary>
Private Const cWindowName As String = "Scoreboard"

#End Region

#Region "Variables_WindowState_Stretch"

''' <summary>
''' Created in Load only after the registration check passes, so it is Nothing before that point;
''' the SizeChanged handler checks for this before stretching.
''' </summary>
Private m_oStretch As MD.Common.Stretch
Private m_oWindowState As MD.Common.WindowState
''' <summary>
''' Wraps the stretch pass in SizeChanged so the form is covered while its controls are being
''' resized.
''' </summary>
Private m_oCover As New MD.Common.RedrawCover(Me)

#End Region

#Region "Variables_General"

    ''' <summary>
    ''' Each number handler is attached in Load to an LED on this form and its twin on the
    ''' controller. Values are read and written as text, as the Plus1 and Minus1 helpers show.
    ''' </summary>
    Friend WithEvents hScoreH As New MD.Handlers.NumberHandler(0, 999)
    Friend WithEvents hScoreV As New MD.Handlers.NumberHandler(0, 999)
    Friend WithEvents hJamNumber As New MD.Handlers.NumberHandler(1, 99, True)
    Friend WithEvents hPeriod As New MD.Handlers.NumberHandler(1, 9)
    ''' <summary>
    ''' New TimeSpan(0, 99, 59) normalizes to 1:39:59; the jam clock's TimeSpan is 9:59.
    ''' </summary>
    Friend WithEvents hPeriodTime As New MD.Handlers.TimeHandler(New System.TimeSpan(0, 99, 59), False, 2)
    Friend WithEvents hJamTime As New MD.Handlers.TimeHandler(New System.TimeSpan(0, 9, 59), False, 2)
    ''' <summary>
    ''' ApplyOptions sets the sound file for each player. The end-of-period and end-of-jam sounds
    ''' play once, while the buzzer and horn loop for as long as their key is held down.
    ''' </summary>
    Private psEndOfPeriodBuzzer As New MD.Common.PlaySound
    Private psEndOfJamBuzzer As New MD.Common.PlaySound
    Private psBuzzer As New MD.Common.PlaySound
    Private psHorn As New MD.Common.PlaySound
    ''' <summary>
    ''' Both rosters are reloaded from the files named in the options on every ApplyOptions call.
    ''' </summary>
    Friend m_oRosterHome As New Roster
    Friend m_oRosterVisitor As New Roster
    ''' <summary>
    ''' Cursor used by the Up and Down keys to step through the roster in UpdateJammerName. 0 means
    ''' a blank name and 1 to PlayerCount selects a player. Any other key resets it to 0.
    ''' </summary>
    Friend m_lRosterHomeCurIndex As Long = 0
    Friend m_lRosterVisitorCurIndex As Long = 0
    ''' <summary>
    ''' True while the period clock display shows the time of day instead of the period time; read
    ''' through ShowClockTime.
    ''' </summary>
    Private mShowClockTime As Boolean
    ''' <summary>
    ''' Set when the period runs out during a jam and the period end is delayed. SetJamRunning
    ''' clears it when the jam stops and plays the period buzzer in place of the jam buzzer.
    ''' </summary>
    Private m_SuppressedPeriodEndSound As Boolean  'In the case of a wrap up
    ''' <summary>
    ''' Each team has two penalty display slots (AddDisplay 1 and 2 in Load). These clocks are only
    ''' started or stopped while the bottom display shows penalties.
    ''' </summary>
    Private WithEvents m_oPenaltiesHome As New MD.Handlers.TeamPenaltiesHandler(2)
    Private WithEvents m_oPenaltiesVisitor As New MD.Handlers.TeamPenaltiesHandler(2)
    ''' <summary>
    ''' Time-outs left for each team; NewGame refills them from the TimeOutsPerGame option.
    ''' </summary>
    Private WithEvents hTolH As New MD.Handlers.NumberHandler(0, 9, True)
    Private WithEvents hTolV As New MD.Handlers.NumberHandler(0, 9, True)

#End Region

#Region "Form Close"

    ''' <summary>
    ''' Saves the window placement on close. m_oWindowState is still Nothing if Load quit after the
    ''' registration check, hence the guard.
    ''' </summary>
    Private Sub frmScoreboard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If m_oWindowState IsNot Nothing Then
            m_oWindowState.Save()
        End If
    End Sub

    Private Sub frmScoreboard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseScoreboard(e)
    End Sub

    ''' <summary>
    ''' Every close except one started by Application.Exit asks for confirmation, with No as the
    ''' default button. Yes calls Application.Exit, which closes the forms again with reason
    ''' ApplicationExitCall, so no second prompt appears. No cancels the close.
    ''' </summary>
    Friend Sub CloseScoreboard(ByRef e As FormClosingEventArgs)
        If e.CloseReason <> CloseReason.ApplicationExitCall Then
            If MsgBox("Would you like to close the scoreboard?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Application.Exit()
            Else
                e.Cancel = True
            End If
        End If
    End Sub

#End Region

#Region "Clock"

    ''' <summary>
    ''' KeyDown bails out when this returns True, so shortcut letters typed into a text box, time
    ''' selector or combo box stay text instead of triggering commands. The two jammer name boxes
    ''' are also checked with ContainsFocus.
    ''' </summary>
    Private Function ActiveControlIsInputField() As Boolean
        Dim ActiveControlTmp As Object = Me.ActiveControl

        If TypeOf ActiveControlTmp Is TextBox Then Return True
        If TypeOf ActiveControlTmp Is GALRARIX.Options.TimeSelect Then Return True
        If TypeOf ActiveControlTmp Is ComboBox Then Return True

        If txtJammerNameHome.ContainsFocus Then Return True
        If txtJammerNameVisitor.ContainsFocus Then Return True

        Return False
    End Function

    ''' <summary>
    ''' Assigning to this flips the current state rather than storing the assigned value; the
    ''' shortcut handler assigns Not ShowClockTime. Nothing changes while either clock runs. Showing
    ''' the time of day detaches the period handler from both period LEDs, so tmrClocks_Tick can
    ''' write the time without being overwritten. Switching back reattaches them. The controller
    ''' buttons are then refreshed, because every Can* check depends on this flag.
    ''' </summary>
    Friend Property ShowClockTime() As Boolean
        Get
            Return mShowClockTime
        End Get
        Set(ByVal value As Boolean)
            If CanSwitchGameClock() Then
                mShowClockTime = Not mShowClockTime
                If mShowClockTime Then
                    hPeriodTime.RemoveLEDTime(ledtPeriodTime)
                    hPeriodTime.RemoveLEDTime(frmController.ledtPeriodTime)
                Else
                    hPeriodTime.AddLEDTime(ledtPeriodTime)
                    hPeriodTime.AddLEDTime(frmController.ledtPeriodTime)
                End If

                UpdateControlScreenInterface()
            End If
        End Set
    End Property

#End Region

#Region "Lead Jammer"

    ''' <summary>
    ''' Which team's lead jammer light is on; None turns both off.
    ''' </summary>
    Private Enum LeadJammerEnum
        None
        Home
        Visitor
    End Enum

    ''' <summary>
    ''' Current lead jammer state. UpdateLeadJammer draws it on both forms.
    ''' </summary>
    Private m_LeadJammerIndicator As LeadJammerEnum

    ''' <summary>
    ''' Draws the two lights only in Jammers/TOL mode. The lit light uses the LeadJammerLights color
    ''' and an unlit one takes the form background color, so it blends in. The controller's shapes
    ''' copy the fills. ApplyOptions calls this too, so color changes take effect immediately.
    ''' </summary>
    Private Sub UpdateLeadJammer()
        If BottomDisplayOption() <> BottomDisplayEnum.JammersTOL Then Exit Sub

        Select Case m_LeadJammerIndicator
            Case LeadJammerEnum.None
                shpJammerLeadHome.FillColor = SBOptions.Color("FormBackground")
                shpJammerLeadVisitor.FillColor = SBOptions.Color("FormBackground")
            Case LeadJammerEnum.Home
                shpJammerLeadHome.FillColor = SBOptions.Color("LeadJammerLights")
                shpJammerLeadVisitor.FillColor = SBOptions.Color("FormBackground")
            Case LeadJammerEnum.Visitor
                shpJammerLeadHome.FillColor = SBOptions.Color("FormBackground")
                shpJammerLeadVisitor.FillColor = SBOptions.Color("LeadJammerLights")
        End Select

        frmController.shpJammerLeadHome.FillColor = shpJammerLeadHome.FillColor
        frmController.shpJammerLeadVisitor.FillColor = shpJammerLeadVisitor.FillColor
    End Sub

    ''' <summary>
    ''' Toggle: from None or Visitor it lights Home, and from Home it turns the lights off. Pressing
    ''' Left twice therefore goes Home, then None.
    ''' </summary>
    Friend Sub LeadJammerLeft()
        If BottomDisplayOption() <> BottomDisplayEnum.JammersTOL Then Exit Sub

        If m_LeadJammerIndicator <> LeadJammerEnum.Home Then
            m_LeadJammerIndicator = LeadJammerEnum.Home
        Else
            m_LeadJammerIndicator = LeadJammerEnum.None
        End If
        UpdateLeadJammer()
    End Sub

    ''' <summary>
    ''' Mirror of LeadJammerLeft for the visitor side: from None or Home it lights Visitor, and from
    ''' Visitor it turns the lights off.
    ''' </summary>
    Friend Sub LeadJammerRight()
        If BottomDisplayOption() <> BottomDisplayEnum.JammersTOL Then Exit Sub

        If m_LeadJammerIndicator <> LeadJammerEnum.Visitor Then
            m_LeadJammerIndicator = LeadJammerEnum.Visitor
        Else
            m_LeadJammerIndicator = LeadJammerEnum.None
        End If
        UpdateLeadJammer()
    End Sub

    ''' <summary>
    ''' Clears both lights, but only in Jammers/TOL mode, like the other lead jammer commands.
    ''' </summary>
    Friend Sub LeadJammerNone()
        If BottomDisplayOption() <> BottomDisplayEnum.JammersTOL Then Exit Sub
        m_LeadJammerIndicator = LeadJammerEnum.None
        UpdateLeadJammer()
    End Sub

#End Region

#Region "Timer Start/Stop"

    ''' <summary>
    ''' The option is stored as the text of the enum's numeric value, because CStr on an enum gives
    ''' its number. Any other text, including an empty one, is treated as Penalties.
    ''' </summary>
    Friend Function BottomDisplayOption() As BottomDisplayEnum
        Dim SelectedOption As String = SBOptions.Text("BottomDisplay")
        If SelectedOption = CStr(BottomDisplayEnum.JammersTOL) Then
            Return BottomDisplayEnum.JammersTOL
        Else
            Return BottomDisplayEnum.Penalties
        End If
    End Function

    ''' <summary>
    ''' Blocked while the time of day is shown; otherwise flips the period clock between running and
    ''' stopped.
    ''' </summary>
    Friend Sub PeriodClockStartStop()
        If Not CanStartStopPeriodClock() Then
            Exit Sub
        End If

        SetPeriodRunning(Not hPeriodTime.Running)
    End Sub

    ''' <summary>
    ''' Same rule for the jam clock: blocked while the time of day is shown, otherwise toggled.
    ''' </summary>
    Friend Sub JamClockStartStop()
        If Not CanStartStopJamClock() Then
            Exit Sub
        End If

        SetJamRunning(Not hJamTime.Running)
    End Sub

    ''' <summary>
    ''' Central switch for the period clock. Stopping it also stops the jam unless StopJam is False,
    ''' which is the delayed period-end case where the jam keeps running. PlayJamEndSounds is passed
    ''' on to SetJamRunning.
    ''' </summary>
    Private Sub SetPeriodRunning(ByVal NewRunning As Boolean, _
                                 Optional ByVal PlayJamEndSounds As Boolean = True, _
                                 Optional ByVal StopJam As Boolean = True)
        If NewRunning Then
            ' For a TimeSpan, Nothing is TimeSpan.Zero, so a period clock at 0:00 is never
            ' started.
            If hPeriodTime.Time <> Nothing Then
                hPeriodTime.Running = True
            End If
        Else
            hPeriodTime.Running = False
            If StopJam Then
                SetJamRunning(False, PlayJamEndSounds)
            End If
        End If
        ' When penalties are not tied to the jam they follow the period clock instead. This
        ' happens even if the period did not actually start.
        If Not StartStopPenaltiesWithJam() Then
            SetPenaltiesRunning(NewRunning)
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the jam state really changes, so stopping a stopped jam does not replay a
    ''' buzzer. Starting the jam also starts the period. That call cannot loop back, because
    ''' SetPeriodRunning only calls into the jam when stopping. Stopping the jam leaves the period
    ''' running.
    ''' </summary>
    Private Sub SetJamRunning(ByVal NewRunning As Boolean, Optional ByVal PlayJamEndSounds As Boolean = True)
        If hJamTime.Running <> NewRunning Then
            If NewRunning Then
                ' A jam clock sitting at 0:00 (TimeSpan.Zero) is not started, and then the period
                ' is not started either.
                If hJamTime.Time <> Nothing Then
                    hJamTime.Running = True
                    SetPeriodRunning(True)
                End If
            Else
                hJamTime.Running = False
                If PlayJamEndSounds Then
                    ' When the period end was deferred until this jam finished, the period buzzer
                    ' replaces the jam buzzer, and it plays only once because the flag is cleared
                    ' first.
                    If m_SuppressedPeriodEndSound Then
                        'Its time for the period end buzzer!
                        m_SuppressedPeriodEndSound = False
                        psEndOfPeriodBuzzer.PlayOnce()
                    Else
                        psEndOfJamBuzzer.PlayOnce()
                    End If
                End If
            End If
        End If
        ' Penalties tied to the jam follow the requested state even when the jam state itself did
        ' not change.
        If StartStopPenaltiesWithJam() Then
            SetPenaltiesRunning(NewRunning)
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless the bottom display shows penalties; both teams' slots are set together.
    ''' </summary>
    Friend Sub SetPenaltiesRunning(ByVal NewRunning As Boolean)
        If BottomDisplayOption() <> BottomDisplayEnum.Penalties Then Exit Sub

        m_oPenaltiesHome.SetAllRunning(NewRunning)
        m_oPenaltiesVisitor.SetAllRunning(NewRunning)
    End Sub

    ''' <summary>
    ''' Option flags are stored as text, and only "1" counts as on. Load gives each of these three a
    ''' default of "1".
    ''' </summary>
    Private Function StartStopPenaltiesWithJam() As Boolean
        Return SBOptions.Text("StartStopPenaltiesWithJam") = "1"
    End Function

    Private Function DelayPeriodEndForJamEnd() As Boolean
        Return SBOptions.Text("DelayPeriodEndForJamEnd") = "1"
    End Function

    Private Function IncrementJamNumberWhenResetJamClock() As Boolean
        Return SBOptions.Text("IncrementJamNumberWhenResetJamClock") = "1"
    End Function

    ''' <summary>
    ''' Loads the configured period length (30:00 by default) unless the time of day is being shown.
    ''' </summary>
    Friend Sub PeriodClockReset()
        If Not CanResetPeriodClock() Then
            Exit Sub
        End If

        hPeriodTime.Time = SBOptions.Time("PeriodLength")
    End Sub

    ''' <summary>
    ''' Loads the configured jam length (2:00 by default). When the option is on, it also advances
    ''' the jam number, for example jam 5 becomes 6.
    ''' </summary>
    Friend Sub JamClockReset()
        If Not CanResetJamClock() Then
            Exit Sub
        End If

        hJamTime.Time = SBOptions.Time("JamLength")
        If IncrementJamNumberWhenResetJamClock() Then
            JamNumberPlus1()
        End If
    End Sub

#End Region

#Region "Game Control Screen Interface"

    ''' <summary>
    ''' Runs whenever either clock starts or stops and whenever the clock display is switched. The
    ''' Set buttons and time entry fields follow the same rule as start/stop.
    ''' </summary>
    Private Sub UpdateControlScreenInterface()
        frmController.btnStartStopPeriodClock.Enabled = CanStartStopPeriodClock()
        frmController.btnResetClock.Enabled = CanResetPeriodClock()
        frmController.btnSetTime.Enabled = CanStartStopPeriodClock()
        frmController.tsPeriodTime.Enabled = CanStartStopPeriodClock()

        frmController.btnStartStopJamClock.Enabled = CanStartStopJamClock()
        frmController.btnResetJamClock.Enabled = CanResetJamClock()
        frmController.btnSetJam.Enabled = CanStartStopJamClock()
        frmController.tsJamTime.Enabled = CanStartStopJamClock()

        frmController.btnClockSwitch.Enabled = CanSwitchGameClock()
    End Sub

    Private Function CanStartStopPeriodClock() As Boolean
        Return Not ShowClockTime
    End Function

    Private Function CanResetPeriodClock() As Boolean
        Return Not ShowClockTime
    End Function

    Private Function CanStartStopJamClock() As Boolean
        Return Not ShowClockTime
    End Function

    Private Function CanResetJamClock() As Boolean
        Return Not ShowClockTime
    End Function

    ''' <summary>
    ''' The period display can only be switched to the time of day, or back, while both clocks are
    ''' stopped.
    ''' </summary>
    Private Function CanSwitchGameClock() As Boolean
        If hPeriodTime.Running OrElse hJamTime.Running Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The value round-trips through text: Val parses it (text that is not a number gives 0), the
    ''' code adds 1 and writes it back with CStr, so "12" becomes "13". The handler was built with
    ''' the range 0 to 999. The other Plus1 and Minus1 helpers follow the same pattern.
    ''' </summary>
    Friend Sub ScoreHomePlus1()
        hScoreH.Value = CStr(Val(hScoreH.Value) + 1)
    End Sub

    Friend Sub ScoreHomeMinus1()
        hScoreH.Value = CStr(Val(hScoreH.Value) - 1)
    End Sub

    Friend Sub ScoreVisitorPlus1()
        hScoreV.Value = CStr(Val(hScoreV.Value) + 1)
    End Sub

    Friend Sub ScoreVisitorMinus1()
        hScoreV.Value = CStr(Val(hScoreV.Value) - 1)
    End Sub

    ''' <summary>
    ''' Also called by JamClockReset when the increment-on-reset option is on.
    ''' </summary>
    Friend Sub JamNumberPlus1()
        hJamNumber.Value = CStr(Val(hJamNumber.Value) + 1)
    End Sub

    Friend Sub JamNumberMinus1()
        hJamNumber.Value = CStr(Val(hJamNumber.Value) - 1)
    End Sub

    Friend Sub PeriodPlus1()
        hPeriod.Value = CStr(Val(hPeriod.Value) + 1)
    End Sub

    Friend Sub PeriodMinus1()
        hPeriod.Value = CStr(Val(hPeriod.Value) - 1)
    End Sub

    Friend Sub TOLHomePlus1()
        hTolH.Value = CStr(Val(hTolH.Value) + 1)
    End Sub

    Friend Sub TOLHomeMinus1()
        hTolH.Value = CStr(Val(hTolH.Value) - 1)
    End Sub

    Friend Sub TOLVisitorPlus1()
        hTolV.Value = CStr(Val(hTolV.Value) + 1)
    End Sub

    Friend Sub TOLVisitorMinus1()
        hTolV.Value = CStr(Val(hTolV.Value) - 1)
    End Sub

#End Region

#Region "Key Shortcuts"

    ''' <summary>
    ''' The fixed keys are checked first, then the configurable ones read from the options. Select
    ''' Case runs only the first matching case, so if two options share a key only the earlier one
    ''' acts. F1, F2, F11 and the arrow keys are on the disallowed list, so no option can take them
    ''' over.
    ''' </summary>
    Friend Sub frmScoreboard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If ActiveControlIsInputField() Then
            Exit Sub
        End If

        Select Case e.KeyCode
            Case Keys.F1
                ShowHelp()
            Case Keys.F2
                ShowOptions()
            Case Keys.F11
                m_oWindowState.FlipFullScreen()
            Case Keys.Left
                LeadJammerLeft()
            Case Keys.Right
                LeadJammerRight()
            Case SBOptions("NoLeadJammer")
                LeadJammerNone()
            Case SBOptions("Buzzer")
                ' A held key repeats KeyDown, so the loop is started only once;
                ' frmScoreboard_KeyUp stops it when the key is released.
                If Not psBuzzer.IsLooping Then psBuzzer.PlayLooping()
            Case SBOptions("Horn")
                If Not psHorn.IsLooping Then psHorn.PlayLooping()
            Case SBOptions("NewGame")
                If MsgBox("Are you sure you want to clear all values and start a new game?", _
                          MsgBoxStyle.YesNo, "Start new game?") = MsgBoxResult.Yes Then
                    NewGame()
                End If
            Case SBOptions("GameClockSwitch")
                ' ShowClockTime's setter flips the state, so this toggles between the period time
                ' and the time of day.
                ShowClockTime = Not ShowClockTime
            Case SBOptions("StartStopPeriodClock")
                PeriodClockStartStop()
            Case SBOptions("ResetPeriodClock")
                PeriodClockReset()
            Case SBOptions("StartStopJamClock")
                JamClockStartStop()
            Case SBOptions("ResetJamClock")
                JamClockReset()
            Case SBOptions("PeriodPlus1")
                PeriodPlus1()
            Case SBOptions("JamNumberPlus1")
                JamNumberPlus1()
            Case SBOptions("HomeScorePlus1")
                ScoreHomePlus1()
            Case SBOptions("VisitorScorePlus1")
                ScoreVisitorPlus1()
        End Select

        ' Checked outside the Select, so this combination runs in addition to any case that
        ' matched the R key.
        If e.Control AndAlso e.Alt AndAlso e.Shift AndAlso e.KeyCode = Keys.R Then
            ShowRegDuringRun()
        End If
    End Sub

    ''' <summary>
    ''' Brings help back from minimized and centers it over the controller if that is visible,
    ''' otherwise over this form. For example, with Left 100, Width 1000 and a help window 400 wide,
    ''' help goes to Left 100 + (1000 - 400) / 2 = 400.
    ''' </summary>
    Friend Sub ShowHelp()
        frmHelp.Show()
        If frmHelp.WindowState = FormWindowState.Minimized Then
            frmHelp.WindowState = FormWindowState.Normal
        End If
        If Not frmController.Visible Then
            frmHelp.Left = Me.Left + (Me.Width - frmHelp.Width) / 2
            frmHelp.Top = Me.Top + (Me.Height - frmHelp.Height) / 2
        Else
            frmHelp.Left = frmController.Left + (frmController.Width - frmHelp.Width) / 2
            frmHelp.Top = frmController.Top + (frmController.Height - frmHelp.Height) / 2
        End If
        frmHelp.Focus()
    End Sub

    ''' <summary>
    ''' Opens the options dialog modally, owned by whichever screen the operator is using. Settings
    ''' are applied only when the dialog returns OK.
    ''' </summary>
    Friend Sub ShowOptions()
        Dim OwnerForm As Form
        If Not frmController.Visible Then
            OwnerForm = Me
        Else
            OwnerForm = frmController
        End If

        If frmOptions.ShowDialog(OwnerForm) = Windows.Forms.DialogResult.OK Then
            ApplyOptions()
        End If
    End Sub

#End Region

#Region "SBOptions Handling"

    ''' <summary>
    ''' Pushes every setting to both forms: colors, texts, pictures, sounds, digit type, handler
    ''' keys, rosters and the bottom panel. Load, Shown, SizeChanged and ShowOptions all call it, so
    ''' each step sets a value outright instead of adding to existing state.
    ''' </summary>
    Private Sub ApplyOptions()

        ' Val turns the stored text into a number, so "1" shows the control screen and anything
        ' else hides it.
        If Val(SBOptions.Text("ShowControlScreen")) = 1 Then
            frmController.Show()
        Else
            frmController.Hide()
        End If

        BackColor = SBOptions.Color("FormBackground")
        frmController.BackColor = SBOptions.Color("FormBackground")

        ' SetProperty applies the value to every control of the given type on the form, which
        ' covers LEDs that are not named here.
        MD.Common.CommonFunctions.SetProperty(Me, GetType(MD.LED.LEDNumber), "BackColor", SBOptions.Color("NumberBackground"))
        MD.Common.CommonFunctions.SetProperty(frmController, GetType(MD.LED.LEDNumber), "BackColor", SBOptions.Color("NumberBackground"))

        ledtPeriodTime.ForeColor = SBOptions.Color("PeriodTime")
        frmController.ledtPeriodTime.ForeColor = SBOptions.Color("PeriodTime")
        ledtJamTime.ForeColor = SBOptions.Color("JamTime")
        frmController.ledtJamTime.ForeColor = SBOptions.Color("JamTime")

        MD.Common.CommonFunctions.SetProperty(Me, GetType(MD.LED.LEDTime), "BackColor", SBOptions.Color("NumberBackground"))
        MD.Common.CommonFunctions.SetProperty(frmController, GetType(MD.LED.LEDTime), "BackColor", SBOptions.Color("NumberBackground"))
        MD.Common.CommonFunctions.SetProperty(Me, GetType(MD.LED.LEDTime), "SeparatorColor", SBOptions.Color("Text"))
        MD.Common.CommonFunctions.SetProperty(frmController, GetType(MD.LED.LEDTime), "SeparatorColor", SBOptions.Color("Text"))
        MD.Common.CommonFunctions.SetProperty(Me, GetType(Label), "ForeColor", SBOptions.Color("Text"))
        MD.Common.CommonFunctions.SetProperty(frmController, GetType(Label), "ForeColor", SBOptions.Color("Text"))

        '-- Foreground and background colors --
        frmController.tsPenaltyEditTime.ForeColor = SBOptions.Color("Text")
        lblTeamNameHome.ForeColor = SBOptions.Color("HomeTeam")
        frmController.lblTeamNameHome.ForeColor = SBOptions.Color("HomeTeam")
        lblTeamNameVisitor.ForeColor = SBOptions.Color("VisitorTeam")
        frmController.lblTeamNameVisitor.ForeColor = SBOptions.Color("VisitorTeam")

        shpOuter.BorderColor = SBOptions.Color("Text")
        frmController.shpOuter.BorderColor = SBOptions.Color("Text")
        shpInner.BorderColor = SBOptions.Color("Text")
        frmController.shpInner.BorderColor = SBOptions.Color("Text")


        lednScoreHome.ForeColor = SBOptions.Color("Scores")
        frmController.lednScoreHome.ForeColor = SBOptions.Color("Scores")
        lednScoreVisitor.ForeColor = SBOptions.Color("Scores")
        frmController.lednScoreVisitor.ForeColor = SBOptions.Color("Scores")
        lednJamNumber.ForeColor = SBOptions.Color("JamNumber")
        frmController.lednJamNumber.ForeColor = SBOptions.Color("JamNumber")
        lednPeriod.ForeColor = SBOptions.Color("Period")
        frmController.lednPeriod.ForeColor = SBOptions.Color("Period")

        ledtPenaltyTimeHome1.ForeColor = SBOptions.Color("PenaltyTime")
        ledtPenaltyTimeHome2.ForeColor = SBOptions.Color("PenaltyTime")
        frmController.ledtPenaltyTimeHome1.ForeColor = SBOptions.Color("PenaltyTime")
        frmController.ledtPenaltyTimeHome2.ForeColor = SBOptions.Color("PenaltyTime")
        ledtPenaltyTimeVisitor1.ForeColor = SBOptions.Color("PenaltyTime")
        ledtPenaltyTimeVisitor2.ForeColor = SBOptions.Color("PenaltyTime")
        frmController.ledtPenaltyTimeVisitor1.ForeColor = SBOptions.Color("PenaltyTime")
        frmController.ledtPenaltyTimeVisitor2.ForeColor = SBOptions.Color("PenaltyTime")
        MD.Common.CommonFunctions.SetProperty(Me, GetType(System.Windows.Forms.TextBox), "BackColor", SBOptions.Color("NumberBackground"))
        MD.Common.CommonFunctions.SetProperty(frmController, GetType(System.Windows.Forms.TextBox), "BackColor", SBOptions.Color("NumberBackground"))
        txtJammerNameHome.ForeColor = SBOptions.Color("JammerNames")
        txtJammerNameVisitor.ForeColor = SBOptions.Color("JammerNames")
        frmController.txtJammerNameHome.ForeColor = SBOptions.Color("JammerNames")
        frmController.txtJammerNameVisitor.ForeColor = SBOptions.Color("JammerNames")
        lednTOLHome.ForeColor = SBOptions.Color("TOL")
        lednTOLVisitor.ForeColor = SBOptions.Color("TOL")
        frmController.lednTOLHome.ForeColor = SBOptions.Color("TOL")
        frmController.lednTOLVisitor.ForeColor = SBOptions.Color("TOL")

        '-- Lead Jammer --
        shpJammerLeadHome.BorderColor = SBOptions.Color("NumberBackground")
        shpJammerLeadVisitor.BorderColor = SBOptions.Color("NumberBackground")
        frmController.shpJammerLeadHome.BorderColor = SBOptions.Color("NumberBackground")
        frmController.shpJammerLeadVisitor.BorderColor = SBOptions.Color("NumberBackground")

        '-- Highlight --
        MyHighlight.BackColor = SBOptions.Color("SelectedElement")
        frmController.MyHighlight.BackColor = SBOptions.Color("SelectedElement")
        ' Val parses the stored thickness text, so text that is not a number gives 0.
        MyHighlight.Thickness = CLng(Val(SBOptions.Text("SelectedThickness")))
        frmController.MyHighlight.Thickness = CLng(Val(SBOptions.Text("SelectedThickness")))
        ' This form's highlight is hidden whenever the control screen is shown.
        MyHighlight.HideHighlight = frmController.Visible
        MyHighlight.SelectedElement(Nothing) 'Cause highlight to update
        frmController.MyHighlight.SelectedElement(Nothing) 'Cause highlight to update

        '-- Name Texts --
        lblTeamNameHome.Text = SBOptions.Text("TeamNameHome")
        frmController.lblTeamNameHome.Text = SBOptions.Text("TeamNameHome")
        lblTeamNameVisitor.Text = SBOptions.Text("TeamNameVisitor")
        frmController.lblTeamNameVisitor.Text = SBOptions.Text("TeamNameVisitor")
        '-- Period text --
        lblPeriod.Text = SBOptions.Text("PeriodHalf")
        frmController.lblPeriod.Text = SBOptions.Text("PeriodHalf")

        '-- Pictures --
        picTeamLogoHome.ImageLocation = SBOptions.Picture("TeamLogoHome")
        frmController.picTeamLogoHome.ImageLocation = SBOptions.Picture("TeamLogoHome")
        picTeamLogoVisitor.ImageLocation = SBOptions.Picture("TeamLogoVisitor")
        frmController.picTeamLogoVisitor.ImageLocation = SBOptions.Picture("TeamLogoVisitor")
        picScoreboardLogoPenalties.ImageLocation = SBOptions.Picture("ScoreboardLogo")
        frmController.picScoreboardLogo.ImageLocation = SBOptions.Picture("ScoreboardLogo")
        picScoreboardLogoJammersTOL.ImageLocation = SBOptions.Picture("ScoreboardLogo")
        frmController.picScoreboardLogoJammersTOL.ImageLocation = SBOptions.Picture("ScoreboardLogo")

        '-- Sounds --
        psEndOfPeriodBuzzer.SoundLocation = SBOptions.Sound("EndOfPeriod")
        psEndOfJamBuzzer.SoundLocation = SBOptions.Sound("EndOfJam")
        psBuzzer.SoundLocation = SBOptions.Sound("Buzzer")
        psHorn.SoundLocation = SBOptions.Sound("Horn")

        '-- Digit Type --
        MD.Common.CommonFunctions.SetDigitType(Me, SBOptions.DigitType("DigitType"))
        MD.Common.CommonFunctions.SetDigitType(frmController, SBOptions.DigitType("DigitType"))

        '-- Clear Key --
        hScoreH.ClearKey = SBOptions("Clear")
        ' The score, jam number, time-out and penalty handlers all get the same Clear key; hPeriod
        ' is not given one here.
        hScoreV.ClearKey = SBOptions("Clear")
        hJamNumber.ClearKey = SBOptions("Clear")
        hTolH.ClearKey = SBOptions("Clear")
        hTolV.ClearKey = SBOptions("Clear")
        m_oPenaltiesHome.ClearKey = SBOptions("Clear")
        m_oPenaltiesVisitor.ClearKey = SBOptions("Clear")
        '-- Start Stop Penalty Key --
        m_oPenaltiesHome.StartStopPenaltyKey = SBOptions("StartStopPenaltyClock")
        ' Both teams' penalty handlers share one start/stop penalty key.
        m_oPenaltiesVisitor.StartStopPenaltyKey = SBOptions("StartStopPenaltyClock")

        '-- Rosters --
        m_oRosterHome.FileName = SBOptions.Text("RosterHome")
        ' The rosters are reread on every apply, so a changed roster file or file name takes
        ' effect after the options dialog.
        m_oRosterHome.LoadFromFile()
        m_oRosterVisitor.FileName = SBOptions.Text("RosterVisitor")
        m_oRosterVisitor.LoadFromFile()

        '-- Bottom Display Option; Or do we show Penalties or the Jammers and TOL --
        Select Case BottomDisplayOption()
            ' Switches the bottom panel on both forms between the penalty clocks and the jammer
            ' names with time-outs left.
            Case BottomDisplayEnum.Penalties
                psBottom.CurrentPanel = pspPenalties
                frmController.psBottom.CurrentPanel = frmController.pspPenalties
            Case BottomDisplayEnum.JammersTOL
                psBottom.CurrentPanel = pspJammersTOL
                frmController.psBottom.CurrentPanel = frmController.pspJammersTOL
        End Select

        ' Fills the controller's jammer combo boxes and the autocomplete lists of all four name
        ' boxes from the rosters, in roster order.
        RosterToComboBox(m_oRosterHome, frmController.cboJammerNameHome)
        RosterToComboBox(m_oRosterVisitor, frmController.cboJammerNameVisitor)
        RosterToTextBoxAutoComplete(m_oRosterHome, txtJammerNameHome)
        RosterToTextBoxAutoComplete(m_oRosterHome, frmController.txtJammerNameHome)
        RosterToTextBoxAutoComplete(m_oRosterVisitor, txtJammerNameVisitor)
        RosterToTextBoxAutoComplete(m_oRosterVisitor, frmController.txtJammerNameVisitor)

        ' Redraws the lead jammer lights, which may have a new color or a newly shown panel.
        UpdateLeadJammer()

        '-- Ensure penalties are not running if they are not shown! --
        If BottomDisplayOption() <> BottomDisplayEnum.Penalties Then
            SetPenaltiesRunning(False)
        End If

    End Sub

    ''' <summary>
    ''' Clears the list before refilling it, so repeated ApplyOptions calls do not pile up duplicate
    ''' names.
    ''' </summary>
    Private Sub RosterToComboBox(ByRef TheRoster As Roster, ByRef TheCombo As ComboBox)
        TheCombo.Items.Clear()
        For Each P As Player In TheRoster
            TheCombo.Items.Add(P.Name)
        Next

    End Sub

    ''' <summary>
    ''' Same clear-then-refill pattern for the text box's autocomplete source.
    ''' </summary>
    Private Sub RosterToTextBoxAutoComplete(ByRef TheRoster As Roster, ByRef TheTextBox As TextBox)
        TheTextBox.AutoCompleteCustomSource.Clear()
        For Each P As Player In TheRoster
            TheTextBox.AutoCompleteCustomSource.Add(P.Name)
        Next
    End Sub

    ''' <summary>
    ''' Stops the looping buzzer or horn when its key is released. Unlike KeyDown it has no
    ''' input-field check, so the sound stops even if focus has moved to a text box.
    ''' </summary>
    Friend Sub frmScoreboard_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case SBOptions("Buzzer")
                psBuzzer.StopPlaying()
            Case SBOptions("Horn")
                psHorn.StopPlaying()
        End Select
    End Sub

#End Region

#Region "Form Events"

    ''' <summary>
    ''' The order matters here. The registration check runs first. Then the stretch records the
    ''' designed layout before any option changes it. Defaults are declared, and then the saved
    ''' values are loaded over them. ApplyOptions runs before the LEDs are attached. NewGame fills
    ''' the values, and the window placement is restored last.
    ''' </summary>
    Private Sub frmScoreboard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        MyReg.AddLowerProgramCode(1015L)
        MyReg.TrialUnlimited()
        MyReg.HideSerialReg = False
        MyReg.RegisterNowURL = "http://www.norrirex.com/register"
        MyReg.Icon = Me.Icon

        ' When verification says quit, the application exits and the rest of setup is skipped,
        ' which leaves m_oStretch and m_oWindowState as Nothing.
        If MyReg.VerifyRegStartUp() = MD.Registration.RegMain.VerifyRegReturn.Quit Then
            Application.Exit()
            Exit Sub
        End If

        '-- Window Stretch --
        m_oStretch = New MD.Common.Stretch(Me)
        ' Captures the original layout as the baseline that StretchProps scales from on every
        ' resize.
        m_oStretch.RecordProps()

        '-- Setup SBOptions --
        DisallowedKeys(SBOptions)

        '-- Keys --
        SBOptions.KeyAdd("StartStopJamClock", Keys.J, "")
        ' Default shortcut keys; the values loaded from the registry can replace them.
        SBOptions.KeyAdd("StartStopPeriodClock", Keys.S, "")
        SBOptions.KeyAdd("StartStopPenaltyClock", Keys.I, "")
        SBOptions.KeyAdd("ResetJamClock", Keys.R, "")
        SBOptions.KeyAdd("ResetPeriodClock", Keys.T, "")
        SBOptions.KeyAdd("GameClockSwitch", Keys.C, "")
        SBOptions.KeyAdd("Horn", Keys.G, "")
        SBOptions.KeyAdd("Buzzer", Keys.B, "")
        SBOptions.KeyAdd("HomeScorePlus1", Keys.Insert, "")
        SBOptions.KeyAdd("VisitorScorePlus1", Keys.Delete, "")
        SBOptions.KeyAdd("JamNumberPlus1", Keys.M, "")
        SBOptions.KeyAdd("PeriodPlus1", Keys.P, "")
        SBOptions.KeyAdd("NewGame", Keys.N, "")
        SBOptions.KeyAdd("NoLeadJammer", Keys.L, "")
        SBOptions.KeyAdd("Clear", Keys.Back, "")
        SBOptions.KeyAdd("PenaltyTimeIncrement", Keys.O, "")

        '-- Colors --
        SBOptions.ColorAdd("FormBackground", Color.FromArgb(64, 64, 64), "")
        SBOptions.ColorAdd("NumberBackground", Color.Black, "")
        SBOptions.ColorAdd("JamNumber", Color.FromArgb(0, 192, 0), "")
        SBOptions.ColorAdd("Period", Color.FromArgb(0, 192, 0), "")
        SBOptions.ColorAdd("Scores", Color.Red, "")
        SBOptions.ColorAdd("HomeTeam", Color.White, "")
        SBOptions.ColorAdd("VisitorTeam", Color.White, "")
        SBOptions.ColorAdd("PenaltyTime", Color.Red, "")
        SBOptions.ColorAdd("Text", Color.White, "")
        SBOptions.ColorAdd("PeriodTime", Color.Orange, "")
        SBOptions.ColorAdd("JamTime", Color.Orange, "")
        SBOptions.ColorAdd("SelectedElement", Color.Orange, "")
        SBOptions.ColorAdd("LeadJammerLights", Color.Yellow, "")
        SBOptions.ColorAdd("JammerNames", Color.Red, "")
        SBOptions.ColorAdd("TOL", Color.Red, "")

        '-- Text --
        SBOptions.TextAdd("SelectedThickness", "0", "")
        SBOptions.TextAdd("TeamNameHome", "Home Team", "")
        SBOptions.TextAdd("TeamNameVisitor", "Visitor Team", "")
        SBOptions.PictureAdd("TeamLogoHome", "", "")
        SBOptions.PictureAdd("TeamLogoVisitor", "", "")
        SBOptions.PictureAdd("ScoreboardLogo", "", "")

        ' The default sounds are wave files in the program's own directory.
        SBOptions.SoundAdd("EndOfPeriod", My.Application.Info.DirectoryPath & "\Buzzer.wav", "")
        SBOptions.SoundAdd("EndOfJam", My.Application.Info.DirectoryPath & "\Horn.wav", "")
        SBOptions.SoundAdd("Buzzer", My.Application.Info.DirectoryPath & "\BuzzerLoop.wav", "")
        SBOptions.SoundAdd("Horn", My.Application.Info.DirectoryPath & "\HornLoop.wav", "")

        ' Default lengths: a 30:00 period, a 2:00 jam and 1:00 added per penalty time increment.
        SBOptions.TimeAdd("PeriodLength", New System.TimeSpan(0, 30, 0), "")
        SBOptions.TimeAdd("JamLength", New System.TimeSpan(0, 2, 0), "")
        SBOptions.TimeAdd("PenaltyTimeIncrementAmount", New System.TimeSpan(0, 1, 0), "")

        SBOptions.TextAdd("ShowControlScreen", CStr(0), "")
        SBOptions.TextAdd("StartStopPenaltiesWithJam", "1", "")
        SBOptions.TextAdd("DelayPeriodEndForJamEnd", "1", "")
        SBOptions.TextAdd("IncrementJamNumberWhenResetJamClock", "1", "")

        SBOptions.TextAdd("TimeOutsPerGame", "3", "")

        SBOptions.TextAdd("RosterHome", "", "")
        SBOptions.TextAdd("RosterVisitor", "", "")

        ' Stored as the enum's numeric text, which is the form BottomDisplayOption compares
        ' against.
        SBOptions.TextAdd("BottomDisplay", CStr(BottomDisplayEnum.Penalties), "")
        SBOptions.TextAdd("SaveWindowState", "1", "")

        SBOptions.TextAdd("PeriodHalf", "Period", "")

        SBOptions.DigitTypeAdd("DigitType", MD.LED.LEDTypeEnum.Segments, "")

        ' Runs after every option has been declared, so any saved value replaces its default and
        ' options with no saved value keep their default.
        SBOptions.LoadFromRegistry("Roller Derby Scoreboard Pro")

        picTeamLogoHome.Image = Nothing
        picTeamLogoVisitor.Image = Nothing

        ' When MyReg reports that program code 1016 requires an override, the control screen
        ' option is forced off and the change is saved back.
        If MyReg.ProgramCodeRequiresOverride(1016L) Then
            SBOptions.Text("ShowControlScreen") = CStr(0)
            SBOptions.SaveToRegistry("Roller Derby Scoreboard Pro")
        End If

        ' Options are applied here, before the clocks and numbers are wired to the LEDs below.
        ApplyOptions()

        '-- Set up clocks --
        hPeriodTime.AddLEDTime(ledtPeriodTime)
        ' Each clock handler drives the LED on this form and the one on the controller, and both
        ' clocks count down.
        hPeriodTime.AddLEDTime(frmController.ledtPeriodTime)
        hPeriodTime.CountDirection = MD.Timing.TimeKeeper.CountDirectionEnum.Down
        hPeriodTime.DecimalsUnderMinute = 1
        hJamTime.AddLEDTime(ledtJamTime)
        hJamTime.AddLEDTime(frmController.ledtJamTime)
        hJamTime.CountDirection = MD.Timing.TimeKeeper.CountDirectionEnum.Down
        hJamTime.DecimalsUnderMinute = 0

        '-- Set up number handlers --
        hScoreH.AddLEDNumber(lednScoreHome)
        ' Each number handler is attached to its LED on both forms.
        hScoreH.AddLEDNumber(frmController.lednScoreHome)
        hScoreV.AddLEDNumber(lednScoreVisitor)
        hScoreV.AddLEDNumber(frmController.lednScoreVisitor)
        hJamNumber.AddLEDNumber(lednJamNumber)
        hJamNumber.AddLEDNumber(frmController.lednJamNumber)
        hPeriod.AddLEDNumber(lednPeriod)
        hPeriod.AddLEDNumber(frmController.lednPeriod)

        '-- Setup Penalty Handler --
        m_oPenaltiesHome.AddDisplay(1, , ledtPenaltyTimeHome1)
        ' Each penalty slot is shown on both forms. The list, buttons and edit fields exist only
        ' on the controller. Both teams share one edit time field and one save button, which is
        ' why the EditingPenalty handlers below hand the editor from one team to the other.
        m_oPenaltiesHome.AddDisplay(1, , frmController.ledtPenaltyTimeHome1)
        m_oPenaltiesHome.AddDisplay(2, , ledtPenaltyTimeHome2)
        m_oPenaltiesHome.AddDisplay(2, , frmController.ledtPenaltyTimeHome2)
        m_oPenaltiesHome.SetListAndButtons(frmController.dgvPenaltyListHome, frmController.btnNewPenaltyHome, frmController.btnEditPenaltyHome, frmController.btnDeletePenaltyHome)
        m_oPenaltiesHome.SetEditFields(, , frmController.tsPenaltyEditTime, frmController.btnPenaltyEditSave)

        m_oPenaltiesVisitor.AddDisplay(1, , ledtPenaltyTimeVisitor1)
        m_oPenaltiesVisitor.AddDisplay(1, , frmController.ledtPenaltyTimeVisitor1)
        m_oPenaltiesVisitor.AddDisplay(2, , ledtPenaltyTimeVisitor2)
        m_oPenaltiesVisitor.AddDisplay(2, , frmController.ledtPenaltyTimeVisitor2)
        m_oPenaltiesVisitor.SetListAndButtons(frmController.dgvPenaltyListVisitor, frmController.btnNewPenaltyVisitor, frmController.btnEditPenaltyVisitor, frmController.btnDeletePenaltyVisitor)
        m_oPenaltiesVisitor.SetEditFields(, , frmController.tsPenaltyEditTime, frmController.btnPenaltyEditSave)

        '-- Set up Time Outs Left --
        hTolH.AddLEDNumber(lednTOLHome)
        ' Time-outs left are shown on both forms.
        hTolH.AddLEDNumber(frmController.lednTOLHome)
        hTolV.AddLEDNumber(lednTOLVisitor)
        hTolV.AddLEDNumber(frmController.lednTOLVisitor)

        '--------------------
        '-- Settings Done --
        '--------------------

        '-- Set up new names --
        txtJammerNameHome.Text = ""
        ' The controller boxes are cleared here as well, because the TextChanged mirroring is
        ' skipped while this form is not yet visible.
        txtJammerNameVisitor.Text = ""
        frmController.txtJammerNameHome.Text = ""
        frmController.txtJammerNameVisitor.Text = ""

        ' Runs after all LEDs are attached, so the starting values appear on both screens.
        NewGame()

        '-- WindowState --
        m_oWindowState = New MD.Common.WindowState("Roller Derby Scoreboard Pro", cWindowName, Me)

        ' The saved placement is used only when the SaveWindowState check allows it and the load
        ' succeeds. Otherwise the window is maximized when this form is the only screen, and left
        ' normal when the control screen is on.
        Dim Result As Boolean = False
        If SaveWindowState() Then Result = m_oWindowState.Load()

        If Not Result Then
            If SBOptions.Text("ShowControlScreen") = 0 Then
                Me.WindowState = FormWindowState.Maximized
            Else
                Me.WindowState = FormWindowState.Normal
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets both clocks to the configured lengths, both scores to 0, the jam and period to 1, and
    ''' time-outs left to TimeOutsPerGame. That value is parsed with Val, so the default "3" gives 3
    ''' and text that is not a number gives 0. Both teams' penalties are cleared.
    ''' </summary>
    Public Sub NewGame()
        hPeriodTime.Time = SBOptions.Time("PeriodLength")
        hJamTime.Time = SBOptions.Time("JamLength")
        hScoreH.Value = "0"
        hScoreV.Value = "0"
        hJamNumber.Value = "1"
        hPeriod.Value = "1"
        hTolH.Value = CStr(Val(SBOptions.Text("TimeOutsPerGame")))
        hTolV.Value = CStr(Val(SBOptions.Text("TimeOutsPerGame")))

        m_oPenaltiesHome.ClearAllPenalties()
        m_oPenaltiesVisitor.ClearAllPenalties()

    End Sub

    ''' <summary>
    ''' Keys that no option may be assigned: keys with a fixed meaning in KeyDown (F1, F2, F11,
    ''' Left, Right), other reserved keys, every digit on the main row and the number pad, and all
    ''' four arrow keys.
    ''' </summary>
    Private Sub DisallowedKeys(ByVal SBOptionStore As GALRARIX.Options.OptionStore)
        '-- Reserved Keys --
        SBOptionStore.KeyDisallow(Keys.Escape)
        SBOptionStore.KeyDisallow(Keys.F1)
        SBOptionStore.KeyDisallow(Keys.F2)
        SBOptionStore.KeyDisallow(Keys.F10)
        SBOptionStore.KeyDisallow(Keys.F11)
        SBOptionStore.KeyDisallow(Keys.Capital)
        SBOptionStore.KeyDisallow(Keys.Tab)
        SBOptionStore.KeyDisallow(Keys.Menu)    'Alt
        SBOptionStore.KeyDisallow(Keys.Oemplus)
        SBOptionStore.KeyDisallow(Keys.OemMinus)
        SBOptionStore.KeyDisallow(Keys.Return)
        SBOptionStore.KeyDisallow(Keys.Subtract)
        SBOptionStore.KeyDisallow(Keys.Add)
        SBOptionStore.KeyDisallow(Keys.OemPeriod)
        SBOptionStore.KeyDisallow(Keys.OemSemicolon)
        SBOptionStore.KeyDisallow(Keys.Decimal)
        SBOptionStore.KeyDisallow(Keys.NumLock)
        SBOptionStore.KeyDisallow(Keys.Scroll)
        SBOptionStore.KeyDisallow(Keys.LWin)
        SBOptionStore.KeyDisallow(Keys.RWin)
        SBOptionStore.KeyDisallow(Keys.Apps)

        '-- Numbers --
        SBOptionStore.KeyDisallow(Keys.D0)
        SBOptionStore.KeyDisallow(Keys.D1)
        SBOptionStore.KeyDisallow(Keys.D2)
        SBOptionStore.KeyDisallow(Keys.D3)
        SBOptionStore.KeyDisallow(Keys.D4)
        SBOptionStore.KeyDisallow(Keys.D5)
        SBOptionStore.KeyDisallow(Keys.D6)
        SBOptionStore.KeyDisallow(Keys.D7)
        SBOptionStore.KeyDisallow(Keys.D8)
        SBOptionStore.KeyDisallow(Keys.D9)
        SBOptionStore.KeyDisallow(Keys.NumPad0)
        SBOptionStore.KeyDisallow(Keys.NumPad1)
        SBOptionStore.KeyDisallow(Keys.NumPad2)
        SBOptionStore.KeyDisallow(Keys.NumPad3)
        SBOptionStore.KeyDisallow(Keys.NumPad4)
        SBOptionStore.KeyDisallow(Keys.NumPad5)
        SBOptionStore.KeyDisallow(Keys.NumPad6)
        SBOptionStore.KeyDisallow(Keys.NumPad7)
        SBOptionStore.KeyDisallow(Keys.NumPad8)
        SBOptionStore.KeyDisallow(Keys.NumPad9)

        '-- Arrow Keys --
        SBOptionStore.KeyDisallow(Keys.Up)
        SBOptionStore.KeyDisallow(Keys.Down)
        SBOptionStore.KeyDisallow(Keys.Left)
        SBOptionStore.KeyDisallow(Keys.Right)
    End Sub

    ''' <summary>
    ''' Shows the splash modally over whichever screen is visible, applies the options again, and
    ''' only then starts the registration timer.
    ''' </summary>
    Private Sub frmScoreboard_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If frmController.Visible Then
            frmSplash.ShowDialog(frmController)
        Else
            frmSplash.ShowDialog(Me)
        End If
        ApplyOptions()
        tmrReg.Enabled = True
    End Sub

#End Region

#Region "Stretch"
    ''' <summary>
    ''' SizeChanged can fire before Load creates m_oStretch, so it returns early then. The form is
    ''' covered while controls are rescaled from the recorded baseline, and the options are applied
    ''' again afterwards.
    ''' </summary>
    Private Sub frmScoreboard_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        If IsNothing(m_oStretch) Then
            Exit Sub
        End If

        m_oCover.Cover()
        m_oStretch.StretchProps()
        m_oCover.Uncover()

        ApplyOptions()
    End Sub
#End Region

#Region "Registration"
    Private Sub tmrReg_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrReg.Tick
        ShowRegDuringRun()
    End Sub

    ''' <summary>
    ''' The timer is stopped while the registration check runs, so ticks cannot stack up, and it is
    ''' restarted afterwards. The program code and the list of options passed depend on whether the
    ''' control screen option is "1".
    ''' </summary>
    Private Sub ShowRegDuringRun()
        tmrReg.Enabled = False
        Dim Options As New Collection
        Dim ProgCode As Long = 1015L
        Dim CoverShown As Boolean = SBOptions.Text("ShowControlScreen") = "1"
        If CoverShown Then ProgCode = 1016
        If MyReg.ProgramCodeRequiresOverride(1016L) Then
            If CoverShown Then Options.Add("Control Screen")
        End If
        MyReg.VerifyRegDuringRun(15, ProgCode, Options, "")
        tmrReg.Enabled = True
    End Sub

#End Region

#Region "Clock Events"

    ''' <summary>
    ''' Starting or stopping the period refreshes the controller buttons that depend on the clocks'
    ''' running state.
    ''' </summary>
    Private Sub hPeriodTime_RunningChanged(ByVal NewRunning As Boolean) Handles hPeriodTime.RunningChanged
        UpdateControlScreenInterface()
    End Sub

    ''' <summary>
    ''' Any TimeChanged from the period handler stops the period and the jam without jam-end sounds.
    ''' </summary>
    Private Sub hPeriodTime_TimeChanged(ByVal NewTime As System.TimeSpan, ByVal Reason As MD.Handlers.TimeHandler.TimeChangedReason) Handles hPeriodTime.TimeChanged
        SetPeriodRunning(False, False, True) 'Don't play the buzzer because one is already playing.
    End Sub

    ''' <summary>
    ''' Last period time seen. It makes the end-of-period logic fire only on the tick that moves
    ''' from above zero to exactly zero, not on every tick while the clock sits at zero.
    ''' </summary>
    Private PreviousPeriodTime As TimeSpan
    Private Sub hPeriodTime_TimeTicked(ByVal NewTime As System.TimeSpan) Handles hPeriodTime.TimeTicked
        'Check if it hit zero
        If PreviousPeriodTime > TimeSpan.Zero AndAlso NewTime = TimeSpan.Zero Then
            ' During a jam with the delay option on, only the period stops. The jam keeps running,
            ' and its end later plays the period buzzer through m_SuppressedPeriodEndSound.
            If hJamTime.Running AndAlso DelayPeriodEndForJamEnd() Then
                m_SuppressedPeriodEndSound = True
                SetPeriodRunning(False, False, False)
            Else
                ' Otherwise the period buzzer plays here, and the jam is stopped with no jam sound
                ' so the two buzzers do not overlap.
                psEndOfPeriodBuzzer.PlayOnce()
                SetPeriodRunning(False, False, True)
            End If
        End If
        PreviousPeriodTime = NewTime
    End Sub

    ''' <summary>
    ''' Redraws the clock displays on every tick. In time-of-day mode the hour is turned into
    ''' 12-hour form: (Hour + 11) Mod 12 + 1 maps 0 to 12, 13 to 1 and 12 to 12. The hour is padded
    ''' with a space and the minutes with a zero, so 9:05 shows as " 9:05".
    ''' </summary>
    Private Sub tmrClocks_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrClocks.Tick
        If Not ShowClockTime Then
            hPeriodTime.UpdateDisplay()
            hJamTime.UpdateDisplay()
        Else
            'Show the Time of Day
            ledtPeriodTime.Text = CStr((Now.Hour + 11) Mod 12 + 1).PadLeft(2, " "c) & ":" & Now.Minute.ToString.PadLeft(2, "0"c)
            frmController.ledtPeriodTime.Text = ledtPeriodTime.Text

        End If

        '-- Update the Penalty Clocks --
        m_oPenaltiesHome.UpdateDisplay()
        ' The penalty displays are updated on every tick, whichever mode the period display is in.
        m_oPenaltiesVisitor.UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Both teams share the controller's penalty edit field and save button, so when one team
    ''' starts editing, the other is told the editor is taken.
    ''' </summary>
    Private Sub m_oPenaltiesHome_EditingPenalty() Handles m_oPenaltiesHome.EditingPenalty
        m_oPenaltiesVisitor.EditorTaken()
    End Sub

    ''' <summary>
    ''' Same hand-off in the other direction, when the visitor team starts editing.
    ''' </summary>
    Private Sub m_oPenaltiesVisitor_EditingPenalty() Handles m_oPenaltiesVisitor.EditingPenalty
        m_oPenaltiesHome.EditorTaken()
    End Sub

#End Region

#Region "Arrow key and Highlight"
    ''' <summary>
    ''' Arrow keys normally move focus. Marking them as input keys lets them reach KeyDown, where
    ''' Left and Right set the lead jammer.
    ''' </summary>
    Private Sub ArrowKeys_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown, ShapeContainer1.PreviewKeyDown, _
                                                                                                                            shpInner.PreviewKeyDown, shpOuter.PreviewKeyDown, _
                                                                                                                            shpJammerLeadHome.PreviewKeyDown, shpJammerLeadVisitor.PreviewKeyDown
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            e.IsInputKey = True
        End If
    End Sub

    ''' <summary>
    ''' Entering a decoration shape or its container clears the highlight.
    ''' </summary>
    Private Sub HighlightNothing_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles shpInner.Enter, shpOuter.Enter, _
                                                                                            shpJammerLeadHome.Enter, shpJammerLeadVisitor.Enter, _
                                                                                            ShapeContainer1.Enter
        MyHighlight.SelectNothing()
    End Sub

    ''' <summary>
    ''' Entering any LED or jammer name box moves the highlight to that control.
    ''' </summary>
    Private Sub HighlightElement_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lednScoreHome.Enter, lednScoreVisitor.Enter, _
                                                                                            lednJamNumber.Enter, lednPeriod.Enter, ledtPeriodTime.Enter, _
                                                                                            txtJammerNameVisitor.Enter, txtJammerNameHome.Enter, _
                                                                                            lednTOLHome.Enter, lednTOLVisitor.Enter, _
                                                                                             ledtPenaltyTimeHome1.Enter, ledtPenaltyTimeHome2.Enter, _
                                                                                            ledtPenaltyTimeVisitor1.Enter, ledtPenaltyTimeVisitor2.Enter, _
                                                                                            ledtJamTime.Enter

        MyHighlight.SelectedElement(CType(sender, System.Windows.Forms.Control))
    End Sub
#End Region

#Region "Jam Time"

    ''' <summary>
    ''' Starting or stopping the jam refreshes the controller buttons.
    ''' </summary>
    Private Sub hJamTime_RunningChanged(ByVal NewRunning As Boolean) Handles hJamTime.RunningChanged
        UpdateControlScreenInterface()
    End Sub

    ''' <summary>
    ''' Any TimeChanged from the jam handler stops the jam silently and leaves the period clock
    ''' alone.
    ''' </summary>
    Private Sub hJamTime_TimeChanged(ByVal NewTime As System.TimeSpan, ByVal Reason As MD.Handlers.TimeHandler.TimeChangedReason) Handles hJamTime.TimeChanged
        SetJamRunning(False, False)
    End Sub

    ''' <summary>
    ''' Last jam time seen, used to detect the single tick where the jam clock moves from above zero
    ''' to zero.
    ''' </summary>
    Private PreviousJamTime As TimeSpan
    Private Sub hJamTime_TimeTicked(ByVal NewTime As System.TimeSpan) Handles hJamTime.TimeTicked

        'Check if it hit zero
        If PreviousJamTime > TimeSpan.Zero AndAlso NewTime = TimeSpan.Zero Then
            ' A jam that runs out stops with end sounds. This plays the period buzzer instead of
            ' the jam buzzer when the period end was deferred.
            SetJamRunning(False)
        End If
        PreviousJamTime = NewTime
    End Sub

#End Region

#Region "Jammers"

    Private Sub txtJammerNameHome_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJammerNameHome.KeyDown
        UpdateJammerName(txtJammerNameHome, m_oRosterHome, m_lRosterHomeCurIndex, e.KeyCode)
    End Sub

    Private Sub txtJammerNameVisitor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJammerNameVisitor.KeyDown
        UpdateJammerName(txtJammerNameVisitor, m_oRosterVisitor, m_lRosterVisitorCurIndex, e.KeyCode)
    End Sub

    ''' <summary>
    ''' Cycles the name through the roster with index 0 as a blank entry. With 3 players, Down goes
    ''' 0, 1, 2, 3, 0 and Up goes 0, 3, 2, 1, 0. An index outside 0 to PlayerCount snaps to 0 on
    ''' Down and to PlayerCount on Up. The index is passed ByRef, so the caller's cursor field keeps
    ''' the position.
    ''' </summary>
    Friend Sub UpdateJammerName( _
            ByRef NameField As TextBox, _
            ByRef TeamRoster As Roster, _
            ByRef CurRosterIndex As Long, _
            ByRef KeyDownKey As Keys _
            )

        Select Case KeyDownKey
            Case Keys.Down
                Select Case CurRosterIndex
                    Case Is < 0
                        CurRosterIndex = 0
                    Case Is >= TeamRoster.PlayerCount
                        CurRosterIndex = 0
                    Case Else
                        CurRosterIndex += 1
                End Select

            Case Keys.Up
                Select Case CurRosterIndex
                    Case Is < 1
                        CurRosterIndex = TeamRoster.PlayerCount
                    Case Is > TeamRoster.PlayerCount
                        CurRosterIndex = TeamRoster.PlayerCount
                    Case Else
                        CurRosterIndex -= 1
                End Select

            ' Any other key is the operator typing. The cursor resets so the next Down starts at
            ' the first player, and the text is left as typed.
            Case Else
                CurRosterIndex = 0
                Exit Sub
        End Select

        ' Index 0 shows a blank name. Any other index is passed directly to the roster's indexer.
        If CurRosterIndex = 0 Then
            NameField.Text = ""
        Else
            NameField.Text = TeamRoster(CurRosterIndex).Name
        End If

    End Sub

    ''' <summary>
    ''' Clicking a team's light works like the Left and Right keys, and clicking the label works
    ''' like the no-lead-jammer key.
    ''' </summary>
    Private Sub shpJammerLeadHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shpJammerLeadHome.Click
        LeadJammerLeft()
    End Sub

    Private Sub shpJammerLeadVisitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shpJammerLeadVisitor.Click
        LeadJammerRight()
    End Sub

    Private Sub lblJammerLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblJammerLead.Click
        LeadJammerNone()
    End Sub
    ''' <summary>
    ''' Mirrors the typed name to the controller only while this form is visible; during Load, the
    ''' controller boxes are cleared directly.
    ''' </summary>
    Private Sub txtJammerNameHome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJammerNameHome.TextChanged
        If Me.Visible Then
            frmController.txtJammerNameHome.Text = txtJammerNameHome.Text
        End If
    End Sub

#End Region

#Region "Penalties"

    ''' <summary>
    ''' Runs only for the configured increment key. An empty slot gets exactly the increment amount,
    ''' and otherwise the amount is added, so 0:45 left with a 1:00 increment becomes 1:45. The
    ''' running state is read before the assignment and turned back on afterwards, so a running
    ''' penalty keeps running.
    ''' </summary>
    Private Sub PenaltyTimeIncrement_KeyDown(ByVal KeyCode As Keys, ByRef TeamPenalties As MD.Handlers.TeamPenaltiesHandler, ByVal PenaltyIndex As Integer)

        If KeyCode = SBOptions("PenaltyTimeIncrement") Then
            Dim WasRunning As Boolean = TeamPenalties.Running(PenaltyIndex)
            If TeamPenalties.TimeEmpty(PenaltyIndex) Then
                TeamPenalties(PenaltyIndex) = SBOptions.Time("PenaltyTimeIncrementAmount")
            Else
                TeamPenalties(PenaltyIndex) = TeamPenalties(PenaltyIndex).Add(SBOptions.Time("PenaltyTimeIncrementAmount"))
            End If

            If WasRunning Then
                TeamPenalties.Running(PenaltyIndex) = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Per-slot entry points taking a key code; the LED KeyDown handlers below call them with their
    ''' team and slot number.
    ''' </summary>
    Friend Sub PenaltyTimeIncrementHome1_KeyDown(ByVal KeyCode As Keys)
        PenaltyTimeIncrement_KeyDown(KeyCode, m_oPenaltiesHome, 1)
    End Sub

    Friend Sub PenaltyTimeIncrementHome2_KeyDown(ByVal KeyCode As Keys)
        PenaltyTimeIncrement_KeyDown(KeyCode, m_oPenaltiesHome, 2)
    End Sub

    Friend Sub PenaltyTimeIncrementVisitor1_KeyDown(ByVal KeyCode As Keys)
        PenaltyTimeIncrement_KeyDown(KeyCode, m_oPenaltiesVisitor, 1)
    End Sub

    Friend Sub PenaltyTimeIncrementVisitor2_KeyDown(ByVal KeyCode As Keys)
        PenaltyTimeIncrement_KeyDown(KeyCode, m_oPenaltiesVisitor, 2)
    End Sub

    Private Sub ledtPenaltyTimeHome1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ledtPenaltyTimeHome1.KeyDown
        PenaltyTimeIncrementHome1_KeyDown(e.KeyCode)
    End Sub

    Private Sub ledtPenaltyTimeHome2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ledtPenaltyTimeHome2.KeyDown
        PenaltyTimeIncrementHome2_KeyDown(e.KeyCode)
    End Sub

    Private Sub ledtPenaltyTimeVisitor1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ledtPenaltyTimeVisitor1.KeyDown
        PenaltyTimeIncrementVisitor1_KeyDown(e.KeyCode)
    End Sub

    Private Sub ledtPenaltyTimeVisitor2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ledtPenaltyTimeVisitor2.KeyDown
        PenaltyTimeIncrementVisitor2_KeyDown(e.KeyCode)
    End Sub


    ''' <summary>
    ''' Same mirroring as for the home name: the visitor name is copied to the controller only while
    ''' this form is visible.
    ''' </summary>
    Private Sub txtJammerNameVisitor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJammerNameVisitor.TextChanged
        If Me.Visible Then
            frmController.txtJammerNameVisitor.Text = txtJammerNameVisitor.Text
        End If
    End Sub

#End Region

#Region "Scale Control Override To Scroll Shapes"

    ''' <summary>
    ''' The shapes in both shape containers are scaled explicitly before the base scaling runs for
    ''' the rest of the form.
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
        MD.Common.CommonFunctions.ScaleShapes(ShapeContainer1, factor, specified)
        MD.Common.CommonFunctions.ScaleShapes(ShapeContainer2, factor, specified)
        MyBase.ScaleControl(factor, specified)
    End Sub

#End Region
End Class
End Namespace
