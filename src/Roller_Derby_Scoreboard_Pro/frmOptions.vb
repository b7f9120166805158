' Edits the scoreboard options in a private working copy and commits that copy to the shared
' SBOptions store and the registry only when the dialog closes with OK. On load the working store
' is filled from SBOptions, the key and color selectors are registered with transfer helpers bound
' to that same store, and every other control is set from stored values. From then on each
' control's change event writes its new value straight into the working store, so the store, not
' the controls, holds the pending edits. Any other dialog result leaves SBOptions untouched.
Namespace Roller_Derby_Scoreboard_Pro
Public Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Working copy that every handler on this form reads and writes; it must be declared before
    ''' the two transfer fields because field initializers run in declaration order and both receive
    ''' it.
    ''' </summary>
    Private PageOptionStore As New GALRARIX.Options.OptionStore
    ''' <summary>
    ''' Bound to the working copy, so key selections it manages go to PageOptionStore rather than
    ''' directly to SBOptions.
    ''' </summary>
    Private KeyT As New GALRARIX.Options.KeyTransfer(PageOptionStore)
    Private ColorT As New GALRARIX.Options.ColorTransfer(PageOptionStore)

    ''' <summary>
    ''' Copying before saving matters: SaveToRegistry persists whatever SBOptions holds, so
    ''' reversing the two calls would save the old values. Dispose runs on every close, so a caller
    ''' must not show or read this form again afterwards.
    ''' </summary>
    Private Sub frmOptions_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            SBOptions.Copy(PageOptionStore)
            SBOptions.SaveToRegistry("Roller Derby Scoreboard Pro")
        End If
        Me.Dispose()
    End Sub
    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must come first, because the LoadFromStore calls and every direct read below take their
        ' values from PageOptionStore.
        PageOptionStore.Copy(SBOptions)
        'Key actions
        KeyT.AddKeySelect(ksStartStopJamClock, "StartStopJamClock")
        KeyT.AddKeySelect(ksStartStopPeriodClock, "StartStopPeriodClock")
        KeyT.AddKeySelect(ksResetJamClock, "ResetJamClock")
        KeyT.AddKeySelect(ksResetPeriodClock, "ResetPeriodClock")
        KeyT.AddKeySelect(ksStartStopPenaltyClock, "StartStopPenaltyClock")
        KeyT.AddKeySelect(ksGameClockSwitch, "GameClockSwitch")
        KeyT.AddKeySelect(ksBuzzer, "Buzzer")
        KeyT.AddKeySelect(ksHorn, "Horn")
        KeyT.AddKeySelect(ksHomeScorePlus1, "HomeScorePlus1")
        KeyT.AddKeySelect(ksVisitorScorePlus1, "VisitorScorePlus1")
        KeyT.AddKeySelect(ksPeriodPlus1, "PeriodPlus1")
        KeyT.AddKeySelect(ksJamNumberPlus1, "JamNumberPlus1")
        KeyT.AddKeySelect(ksNewGame, "NewGame")
        KeyT.AddKeySelect(ksNoLeadJammer, "NoLeadJammer")
        KeyT.AddKeySelect(ksPenaltyTimeIncrement, "PenaltyTimeIncrement")
        KeyT.AddKeySelect(ksClear, "Clear")
        ' Pushes the stored key settings into all sixteen registered key selectors.
        KeyT.LoadFromStore("")
        'Scoreboard colors
        ColorT.AddColorSelect(csFormBackground, "FormBackground")
        ColorT.AddColorSelect(csNumberBackground, "NumberBackground")
        ColorT.AddColorSelect(csPeriod, "Period")
        ColorT.AddColorSelect(csJamNumber, "JamNumber")
        ColorT.AddColorSelect(csScores, "Scores")
        ColorT.AddColorSelect(csHomeTeam, "HomeTeam")
        ColorT.AddColorSelect(csVisitorTeam, "VisitorTeam")
        ColorT.AddColorSelect(csPeriodTime, "PeriodTime")
        ColorT.AddColorSelect(csJamTime, "JamTime")
        ColorT.AddColorSelect(csPenaltyTime, "PenaltyTime")
        ColorT.AddColorSelect(csText, "Text")
        ColorT.AddColorSelect(csSelectedElement, "SelectedElement")
        ColorT.AddColorSelect(csLeadJammerLights, "LeadJammerLights")
        ColorT.AddColorSelect(csJammerNames, "JammerNames")
        ColorT.AddColorSelect(csTOL, "TOL")
        ' Same step for the fifteen color selectors registered just above.
        ColorT.LoadFromStore("")
        'Form Superficial
        udSelectedThickness.Value = PageOptionStore.Text("SelectedThickness")
        tsTeamNameHome.Text = PageOptionStore.Text("TeamNameHome")
        tsTeamNameVisitor.Text = PageOptionStore.Text("TeamNameVisitor")
        psTeamLogoHome.Picture = PageOptionStore.Picture("TeamLogoHome")
        psTeamLogoVisitor.Picture = PageOptionStore.Picture("TeamLogoVisitor")
        ' The roster is built from its stored file name and loaded before being handed to the
        ' selector; only the file name is ever written back, in the RosterChanged handlers.
        Dim RosterHome As New Roster
        RosterHome.FileName = PageOptionStore.Text("RosterHome")
        RosterHome.LoadFromFile()
        rsRosterHome.Roster = RosterHome
        Dim RosterVisitor As New Roster
        RosterVisitor.FileName = PageOptionStore.Text("RosterVisitor")
        RosterVisitor.LoadFromFile()
        rsRosterVisitor.Roster = RosterVisitor
        ssBuzzer.Sound = PageOptionStore.Sound("Buzzer")
        ssHorn.Sound = PageOptionStore.Sound("Horn")
        ssEndOfPeriod.Sound = PageOptionStore.Sound("EndOfPeriod")
        ssEndOfJam.Sound = PageOptionStore.Sound("EndOfJam")

        tsPeriodHalf.Text = PageOptionStore.Text("PeriodHalf")
        tsPeriodLength.Time = PageOptionStore.Time("PeriodLength")
        tsJamLength.Time = PageOptionStore.Time("JamLength")
        tsPenaltyTimeIncrementAmount.Time = PageOptionStore.Time("PenaltyTimeIncrementAmount")
        ' Guards the next assignment: Val turns non-numeric text into 0, and a number outside the
        ' up-down's Minimum and Maximum makes the Value setter raise an error; with this the error
        ' is skipped and the control keeps its designer value.
        On Error Resume Next
        nudTimeOutsPerGame.Value = Val(PageOptionStore.Text("TimeOutsPerGame"))
        ' Restores normal error handling so failures in the remaining lines are raised as usual.
        On Error GoTo 0
        ' The stored text converts implicitly to the CheckState enum, for example "1" becomes
        ' Checked and "0" becomes Unchecked.
        chkShowControlScreen.CheckState = PageOptionStore.Text("ShowControlScreen")
        chkSaveWindowState.CheckState = PageOptionStore.Text("SaveWindowState")
        chkStartStopPenaltiesWithJam.CheckState = PageOptionStore.Text("StartStopPenaltiesWithJam")
        chkDelayPeriodEndForJamEnd.CheckState = PageOptionStore.Text("DelayPeriodEndForJamEnd")
        chkIncrementJamNumberWhenResetJamClock.CheckState = PageOptionStore.Text("IncrementJamNumberWhenResetJamClock")
        dsDigitType.DigitTypeSetting = PageOptionStore.DigitType("DigitType")
        psScoreboardLogo.Picture = PageOptionStore.Picture("ScoreboardLogo")
        ' Only text equal to the JammersTOL member's number string selects that option; empty or
        ' any other text falls to Penalties, which makes Penalties the default.
        Select Case PageOptionStore.Text("BottomDisplay")
            Case CStr(BottomDisplayEnum.JammersTOL)
                optBottomDisplayJammersTOL.Checked = True
            Case Else
                optBottomDisplayPenalties.Checked = True
        End Select
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' DialogResult is set before Close so the FormClosed handler sees Cancel and skips the
        ' commit.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Setting OK before Close is what makes FormClosed copy and save the working store.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnResetKeys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetKeys.Click
        ' Resets only after a Yes answer; No leaves the current key selections as they are.
        If MsgBox("Are you sure you want to reset all keys?", MsgBoxStyle.Question Or vbYesNo, "Reset All Keys?") = MsgBoxResult.Yes Then
            KeyT.LoadFromDefaults("")
        End If
    End Sub

    Private Sub btnResetColors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetColors.Click
        If MsgBox("Are you sure you want to reset all colors?", MsgBoxStyle.Question Or vbYesNo, "Reset All Colors?") = MsgBoxResult.Yes Then
            ColorT.LoadFromDefaults("")
        End If
    End Sub

    Private Sub udSelectedThickness_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udSelectedThickness.ValueChanged
        ' The Decimal value is stored through the Text property, and the Load step converts it
        ' back.
        PageOptionStore.Text("SelectedThickness") = udSelectedThickness.Value
    End Sub

    Private Sub tsTeamNameHome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsTeamNameHome.TextChanged
        PageOptionStore.Text("TeamNameHome") = tsTeamNameHome.Text
    End Sub

    Private Sub tsTeamNameVisitor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsTeamNameVisitor.TextChanged
        PageOptionStore.Text("TeamNameVisitor") = tsTeamNameVisitor.Text
    End Sub

    Private Sub psTeamLogoHome_PictureChanged(ByRef sender As GALRARIX.Options.PictureSelect, ByVal NewPicture As String) Handles psTeamLogoHome.PictureChanged
        PageOptionStore.Picture("TeamLogoHome") = NewPicture
    End Sub

    Private Sub psTeamLogoVisitor_PictureChanged(ByRef sender As GALRARIX.Options.PictureSelect, ByVal NewPicture As String) Handles psTeamLogoVisitor.PictureChanged
        PageOptionStore.Picture("TeamLogoVisitor") = NewPicture
    End Sub

    Private Sub ssBuzzer_SoundChanged(ByRef sender As GALRARIX.Options.SoundSelect, ByVal NewSound As String) Handles ssBuzzer.SoundChanged
        PageOptionStore.Sound("Buzzer") = NewSound
    End Sub

    Private Sub ssEndOfPeriod_SoundChanged(ByRef sender As GALRARIX.Options.SoundSelect, ByVal NewSound As String) Handles ssEndOfPeriod.SoundChanged
        PageOptionStore.Sound("EndOfPeriod") = NewSound
    End Sub

    Private Sub ssBuzzer_DefaultClicked(ByRef sender As GALRARIX.Options.SoundSelect) Handles ssBuzzer.DefaultClicked
        ' Only the control is set here; the store changes only if assigning Sound raises
        ' SoundChanged, whose handler then writes the value.
        ssBuzzer.Sound = PageOptionStore.SoundDefault("Buzzer")
    End Sub

    Private Sub ssEndOfPeriod_DefaultClicked(ByRef sender As GALRARIX.Options.SoundSelect) Handles ssEndOfPeriod.DefaultClicked
        ssEndOfPeriod.Sound = PageOptionStore.SoundDefault("EndOfPeriod")
    End Sub

    Private Sub tsPeriodHalf_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPeriodHalf.TextChanged
        PageOptionStore.Text("PeriodHalf") = tsPeriodHalf.Text
    End Sub

    Private Sub dsDigitType_DigitTypeChanged(ByRef sender As GALRARIX.Options.DigitTypeSelect, ByVal NewSetting As MD.LED.LEDTypeEnum) Handles dsDigitType.DigitTypeChanged
        PageOptionStore.DigitType("DigitType") = NewSetting
    End Sub

    Private Sub tsPeriodLength_TimeChanged(ByRef sender As GALRARIX.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsPeriodLength.TimeChanged
        PageOptionStore.Time("PeriodLength") = NewTime
    End Sub

    Private Sub chkShowControlScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowControlScreen.Click
        If chkShowControlScreen.CheckState = CheckState.Checked Then
            ' When the box has just been ticked and the registration check reports the Control
            ' Screen feature as Disable, the tick is undone, so this handler never stores Checked
            ' while that check fails.
            If MyReg.FeatureEnable(1016, "Control Screen") = MD.Registration.RegMain.FeatureStateReturn.Disable Then
                Me.chkShowControlScreen.CheckState = CheckState.Unchecked
            End If
        End If
        ' Runs on every click, so unticking is stored as well as an accepted tick.
        PageOptionStore.Text("ShowControlScreen") = chkShowControlScreen.CheckState
    End Sub

    Private Sub psScoreboardLogo_PictureChanged(ByRef sender As GALRARIX.Options.PictureSelect, ByVal NewPicture As String) Handles psScoreboardLogo.PictureChanged
        PageOptionStore.Picture("ScoreboardLogo") = NewPicture
    End Sub

    Private Sub ssHorn_DefaultClicked(ByRef sender As GALRARIX.Options.SoundSelect) Handles ssHorn.DefaultClicked
        ssHorn.Sound = PageOptionStore.SoundDefault("Horn")
    End Sub

    Private Sub ssHorn_SoundChanged(ByRef sender As GALRARIX.Options.SoundSelect, ByVal NewSound As String) Handles ssHorn.SoundChanged
        PageOptionStore.Sound("Horn") = NewSound
    End Sub

    Private Sub tsPenaltyTimeIncrementAmount_TimeChanged(ByRef sender As GALRARIX.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsPenaltyTimeIncrementAmount.TimeChanged
        PageOptionStore.Time("PenaltyTimeIncrementAmount") = NewTime
    End Sub

    Private Sub ssEndOfJam_DefaultClicked(ByRef sender As GALRARIX.Options.SoundSelect) Handles ssEndOfJam.DefaultClicked
        ssEndOfJam.Sound = PageOptionStore.SoundDefault("EndOfJam")
    End Sub

    Private Sub ssEndOfJam_SoundChanged(ByRef sender As GALRARIX.Options.SoundSelect, ByVal NewSound As String) Handles ssEndOfJam.SoundChanged
        PageOptionStore.Sound("EndOfJam") = NewSound
    End Sub

    Private Sub chkStartStopPenaltiesWithJam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStartStopPenaltiesWithJam.Click
        ' A CheckBox updates its CheckState before raising Click, so the new state is what gets
        ' stored; because Click, not CheckedChanged, is handled, setting CheckState in Load writes
        ' nothing back.
        PageOptionStore.Text("StartStopPenaltiesWithJam") = chkStartStopPenaltiesWithJam.CheckState
    End Sub

    Private Sub chkDelayPeriodEndForJamEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDelayPeriodEndForJamEnd.Click
        PageOptionStore.Text("DelayPeriodEndForJamEnd") = chkDelayPeriodEndForJamEnd.CheckState
    End Sub

    Private Sub tsJamLength_TimeChanged(ByRef sender As GALRARIX.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsJamLength.TimeChanged
        PageOptionStore.Time("JamLength") = NewTime
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub rsRosterHome_RosterChanged(ByRef sender As Roller_Derby_Scoreboard_Pro.RosterSelect, ByVal NewRoster As Roster) Handles rsRosterHome.RosterChanged
        ' Only the file name is kept in the options; the roster's contents are reloaded from that
        ' file the next time the dialog loads.
        PageOptionStore.Text("RosterHome") = NewRoster.FileName
    End Sub

    Private Sub rsRosterVisitor_RosterChanged(ByRef sender As Roller_Derby_Scoreboard_Pro.RosterSelect, ByVal NewRoster As Roster) Handles rsRosterVisitor.RosterChanged
        PageOptionStore.Text("RosterVisitor") = NewRoster.FileName
    End Sub

    Private Sub optBottomDisplayPenalties_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBottomDisplayPenalties.CheckedChanged
        ' Both radio buttons raise CheckedChanged when the choice moves, including the one being
        ' cleared, so this guard lets only the newly checked button write BottomDisplay.
        If optBottomDisplayPenalties.Checked Then
            PageOptionStore.Text("BottomDisplay") = CStr(BottomDisplayEnum.Penalties)
        End If
    End Sub

    Private Sub optBottomDisplayJammersTOL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBottomDisplayJammersTOL.CheckedChanged
        If optBottomDisplayJammersTOL.Checked Then
            PageOptionStore.Text("BottomDisplay") = CStr(BottomDisplayEnum.JammersTOL)
        End If
    End Sub

    Private Sub nudTimeOutsPerGame_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTimeOutsPerGame.ValueChanged
        ' Stored as text; the Load step reads it back through Val.
        PageOptionStore.Text("TimeOutsPerGame") = nudTimeOutsPerGame.Value
    End Sub

    Private Sub chkIncrementJamNumberWhenResetJamClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncrementJamNumberWhenResetJamClock.Click
        PageOptionStore.Text("IncrementJamNumberWhenResetJamClock") = chkIncrementJamNumberWhenResetJamClock.CheckState
    End Sub

    Private Sub chkSaveWindowState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveWindowState.Click
        PageOptionStore.Text("SaveWindowState") = chkSaveWindowState.CheckState
    End Sub

    Private Sub btnPrintForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintForm.Click
        ' Any result other than Cancel goes on to print.
        If PrintDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel Then
            PrintForm1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set on the settings just copied from the dialog, after the assignment,
            ' so it applies to this print job.
            PrintForm1.PrinterSettings.DefaultPageSettings.Landscape = True
            ' ClientAreaOnly prints the form's contents without its title bar and border.
            PrintForm1.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.ClientAreaOnly)
        End If

    End Sub
End Class
End Namespace
