Imports System.Reflection

Namespace Roller_Derby_Scoreboard_Pro
''' <summary>
''' The game keys and control screen buttons and the clock rules they rest on.
''' End sounds are seen through their PlaySound: one set looping shows a PlayOnce as IsLooping False.
''' </summary>
Public Class GameTests

#Region "Helpers"
    ''' <summary>A click on a control screen button, as a user can make it: only while the button is enabled.</summary>
    Private Shared Sub Click(ByVal Target As Button)
        ' Skipping a disabled button silently means a bound check passes whether the limit comes
        ' from the button being disabled or from the click handler leaving the value as it is;
        ' either way the value asserted afterwards is the same.
        If Target.Enabled Then Ui.Click(Target)
    End Sub

    ''' <summary>
    ''' Reads a private PlaySound field off the frmScoreboard default instance by reflection; a name
    ''' that matches no field makes GetField return Nothing, and the GetValue call on it then
    ''' throws, so a renamed field fails the test loudly.
    ''' </summary>
    Private Shared Function Sound(ByVal Field As String) As MD.Common.PlaySound
        Return CType(GetType(frmScoreboard).GetField(Field, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frmScoreboard), MD.Common.PlaySound)
    End Function

    ''' <summary>
    ''' Puts both end sounds into looping so that a later single play shows up as IsLooping False;
    ''' it has to run after Ui.Fresh and before the clock under test runs out.
    ''' </summary>
    Private Shared Sub ArmEndSounds()
        Sound("psEndOfPeriodBuzzer").PlayLooping()
        Sound("psEndOfJamBuzzer").PlayLooping()
    End Sub

    ''' <summary>
    ''' True when the sound is not looping, which means "played" only after ArmEndSounds, since a
    ''' sound never set looping reads the same way.
    ''' </summary>
    Private Shared Function Played(ByVal Field As String) As Boolean
        Return Not Sound(Field).IsLooping
    End Function

    ''' <summary>
    ''' Called from Finally blocks so an armed, still looping end sound does not carry on into the
    ''' tests that follow.
    ''' </summary>
    Private Shared Sub StopEndSounds()
        Sound("psEndOfPeriodBuzzer").StopPlaying()
        Sound("psEndOfJamBuzzer").StopPlaying()
    End Sub
#End Region

#Region "Jobs"
    ''' <summary>S starts the period clock counting down and stops it; T puts the period length back.</summary>
    <Fact>
    Public Sub PeriodClock_StartStopReset()
        Ui.Run(Sub()
                   ' The asserts below rest on the values a fresh board shows: period 30:00 and
                   ' jam 2:00.
                   Ui.Fresh()
                   Ui.Key(Keys.S)
                   ' 30:00 less 1.5 s leaves 29:58.5, which the display shows as 29:59; stopping
                   ' midway through a second keeps the check clear of a second boundary despite
                   ' timer jitter.
                   Ui.Pump(1500)
                   Assert.True(frmScoreboard.hPeriodTime.Running)
                   Assert.Equal("29:59", frmScoreboard.ledtPeriodTime.Text)
                   ' S alone leaves the jam clock stopped.
                   Assert.False(frmScoreboard.hJamTime.Running)
                   ' The same key toggles, so a second S stops the period clock.
                   Ui.Key(Keys.S)
                   Assert.False(frmScoreboard.hPeriodTime.Running)
                   ' T is pressed with the clock stopped and brings back the period length of
                   ' 30:00.
                   Ui.Key(Keys.T)
                   Assert.Equal("30:00", frmScoreboard.ledtPeriodTime.Text)
               End Sub)
    End Sub

    ''' <summary>J starts the jam and the period with it and stops only the jam; R puts the jam length back and steps the jam number.</summary>
    <Fact>
    Public Sub JamClock_StartStopReset()
        Ui.Run(Sub()
                   Ui.Fresh()
                   Ui.Key(Keys.J)
                   ' Same timing as the period test: 2:00 less 1.5 s leaves 1:58.5, shown as 1:59.
                   Ui.Pump(1500)
                   Assert.True(frmScoreboard.hJamTime.Running)
                   Assert.True(frmScoreboard.hPeriodTime.Running)
                   Assert.Equal("1:59", frmScoreboard.ledtJamTime.Text)
                   ' The second J stops only the jam; the period started with it keeps running.
                   Ui.Key(Keys.J)
                   Assert.False(frmScoreboard.hJamTime.Running)
                   Assert.True(frmScoreboard.hPeriodTime.Running)
                   ' With the jam stopped, R puts 2:00 back and steps the jam number from 1 to 2
                   ' under the IncrementJamNumberWhenResetJamClock value in force, which
                   ' JamClock_AtZeroAndWithPeriodStop sets to 0 to see the number stay.
                   Ui.Key(Keys.R)
                   Assert.Equal("2:00", frmScoreboard.ledtJamTime.Text)
                   Assert.Equal("2", frmScoreboard.lednJamNumber.Text)
                   ' Reset again because the period clock is still running and would otherwise
                   ' keep counting into whatever runs next.
                   Ui.Fresh()
               End Sub)
    End Sub

    ''' <summary>Insert / Delete and the controller's +1 / -1 step the scores, kept within 0..999.</summary>
    <Fact>
    Public Sub Scores_StepWithinRange()
        Ui.Run(Sub()
                   Ui.Fresh()
                   ' Insert steps home and Delete steps visitor: home 0 to 1 to 2 and visitor 0 to
                   ' 1, then the controller's visitor +1 gives 2 and home -1 gives 1, the values
                   ' asserted below.
                   Ui.Key(Keys.Insert)
                   Ui.Key(Keys.Insert)
                   Ui.Key(Keys.Delete)
                   Click(frmController.btnScoreVisitorPlus1)
                   Click(frmController.btnScoreHomeMinus1)
                   Assert.Equal("1", frmScoreboard.lednScoreHome.Text)
                   Assert.Equal("2", frmScoreboard.lednScoreVisitor.Text)
                   ' Home goes 1 to 0 on the first -1 and stays at 0 on the second; the +1 then
                   ' gives 1, where a score allowed below zero would have ended at 0.
                   Click(frmController.btnScoreHomeMinus1)
                   Click(frmController.btnScoreHomeMinus1)
                   Click(frmController.btnScoreHomePlus1)
                   Assert.Equal("1", frmScoreboard.lednScoreHome.Text)
                   ' The visitor score is put at the top bound directly, so the single Delete
                   ' after it has to be held at 999.
                   frmScoreboard.hScoreV.Value = "999"
                   Ui.Key(Keys.Delete)
                   Assert.Equal("999", frmScoreboard.lednScoreVisitor.Text)
                   Click(frmController.btnScoreVisitorMinus1)
                   ' Read from the control screen to show the step reaches both displays.
                   Assert.Equal("998", frmController.lednScoreVisitor.Text)
               End Sub)
    End Sub

    ''' <summary>P / M and the controller's +1 / -1 step period (1..9) and jam number (1..99).</summary>
    <Fact>
    Public Sub PeriodAndJamNumber_StepWithinRange()
        Ui.Run(Sub()
                   Ui.Fresh()
                   ' Both numbers start at 1, so these -1 clicks check the floor.
                   Click(frmController.btnPeriodMinus1)
                   Click(frmController.btnJamNumberMinus1)
                   Assert.Equal("1", frmScoreboard.lednPeriod.Text)
                   Assert.Equal("1", frmScoreboard.lednJamNumber.Text)
                   ' P steps the period and M the jam number: period 1 to 2, jam 1 to 2 to 3; the
                   ' two +1 clicks then give 3 and 4.
                   Ui.Key(Keys.P)
                   Ui.Key(Keys.M)
                   Ui.Key(Keys.M)
                   Click(frmController.btnPeriodPlus1)
                   Click(frmController.btnJamNumberPlus1)
                   Assert.Equal("3", frmScoreboard.lednPeriod.Text)
                   Assert.Equal("4", frmScoreboard.lednJamNumber.Text)
                   ' Set at the top bounds, 9 and 99, so one more step on each must be held there.
                   frmScoreboard.hPeriod.Value = "9"
                   frmScoreboard.hJamNumber.Value = "99"
                   Ui.Key(Keys.P)
                   Click(frmController.btnJamNumberPlus1)
                   Assert.Equal("9", frmScoreboard.lednPeriod.Text)
                   Assert.Equal("99", frmController.lednJamNumber.Text)
               End Sub)
    End Sub

    ''' <summary>The controller's +1 / -1 step time outs left within 0..9; a new game sets TimeOutsPerGame.</summary>
    <Fact>
    Public Sub TimeOutsLeft_StepWithinRangeAndNewGameSetsThem()
        Ui.Run(Sub()
                   ' Saved before the change and put back in Finally, so the option store other
                   ' tests read is left as found.
                   Dim OldCount As String = SBOptions.Text("TimeOutsPerGame")
                   Try
                       SBOptions.Text("TimeOutsPerGame") = "3"
                       ' Ui.Fresh comes after the option is set; the counts asserted below follow
                       ' from each team starting with 3 time outs.
                       Ui.Fresh()
                       ' Home: 3 less four clicks stops at 0, then +1 gives 1.
                       For i As Integer = 1 To 4
                           Click(frmController.btnTOLHomeMinus1)
                       Next
                       ' Visitor: 3 plus seven would be 10 but is held at 9, then -1 gives 8.
                       For i As Integer = 1 To 7
                           Click(frmController.btnTOLVisitorPlus1)
                       Next
                       Click(frmController.btnTOLHomePlus1)
                       Click(frmController.btnTOLVisitorMinus1)
                       Assert.Equal("1", frmScoreboard.lednTOLHome.Text)
                       Assert.Equal("8", frmScoreboard.lednTOLVisitor.Text)
                       SBOptions.Text("TimeOutsPerGame") = "5"
                       ' NewGame is called directly, so the count of 5 on both screens must come
                       ' from the option as it stands at this call.
                       frmScoreboard.NewGame()
                       Assert.Equal("5", frmScoreboard.lednTOLHome.Text)
                       Assert.Equal("5", frmController.lednTOLVisitor.Text)
                   Finally
                       SBOptions.Text("TimeOutsPerGame") = OldCount
                       ' Reset after the option is restored so the board's time outs match it
                       ' again.
                       Ui.Fresh()
                   End Try
               End Sub)
    End Sub

    ''' <summary>C and the Clock switch show the time of day on the period display, only while both clocks are stopped.</summary>
    <Fact>
    Public Sub TimeOfDay_OnlyWhileClocksStopped()
        Ui.Run(Sub()
                   Ui.Fresh()
                   ' Builds the 12-hour text the period display should show: (Hour + 11) Mod 12 +
                   ' 1 maps 0 to 12, 12 to 12 and 13 to 1; the hour is space-padded and the minute
                   ' zero-padded, so 9:05 gives " 9:05".
                   Dim Shown As Func(Of String) = Function() CStr((Now.Hour + 11) Mod 12 + 1).PadLeft(2, " "c) & ":" & Now.Minute.ToString.PadLeft(2, "0"c)
                   ' Taken before the key and again after the pump, so a minute turning over
                   ' between the two still matches one of them.
                   Dim Before As String = Shown()
                   Ui.Key(Keys.C)
                   Ui.Pump(200)
                   Assert.Contains(frmScoreboard.ledtPeriodTime.Text, {Before, Shown()})
                   ' S while the time of day is shown must not leave the period clock running.
                   Ui.Key(Keys.S)
                   Assert.False(frmScoreboard.hPeriodTime.Running)
                   ' The Clock switch takes the time of day off, and the period time 30:00 comes
                   ' back.
                   Click(frmController.btnClockSwitch)
                   Assert.Equal("30:00", frmScoreboard.ledtPeriodTime.Text)
                   ' Now the period runs, so C must leave the time of day off, and the switch is
                   ' disabled while a clock runs.
                   Ui.Key(Keys.S)
                   Ui.Key(Keys.C)
                   Assert.False(frmScoreboard.ShowClockTime)
                   Assert.False(frmController.btnClockSwitch.Enabled)
                   ' After the reset the switch is enabled again.
                   Ui.Fresh()
                   Assert.True(frmController.btnClockSwitch.Enabled)
               End Sub)
    End Sub

    ''' <summary>Holding B / G loops the buzzer / horn; releasing stops it.</summary>
    <Fact>
    Public Sub BuzzerAndHorn_LoopWhileHeld()
        Ui.Run(Sub()
                   ' Each pair is a key and the private sound field it drives.
                   For Each Pair As Tuple(Of Keys, String) In {Tuple.Create(Keys.B, "psBuzzer"), Tuple.Create(Keys.G, "psHorn")}
                       ' The handlers are called directly so key down and key up come apart as
                       ' with a held key; the second KeyDown stands for auto-repeat and must not
                       ' turn the sound off.
                       frmScoreboard.frmScoreboard_KeyDown(frmScoreboard, New KeyEventArgs(Pair.Item1))
                       frmScoreboard.frmScoreboard_KeyDown(frmScoreboard, New KeyEventArgs(Pair.Item1))
                       Assert.True(Sound(Pair.Item2).IsLooping)
                       frmScoreboard.frmScoreboard_KeyUp(frmScoreboard, New KeyEventArgs(Pair.Item1))
                       Assert.False(Sound(Pair.Item2).IsLooping)
                   Next
               End Sub)
    End Sub

    ''' <summary>N and New Game ask; No keeps the game, Yes resets clocks, scores, numbers, time outs and penalties.</summary>
    <Fact>
    Public Sub NewGame_AsksThenResets()
        Ui.Run(Sub()
                   Ui.Fresh()
                   ' Every value is moved off its default so each assert after the new game checks
                   ' a real reset: about 1.1 s on both clocks, then J stops the jam while the
                   ' period runs on.
                   Ui.Key(Keys.J)
                   Ui.Pump(1100)
                   Ui.Key(Keys.J)
                   ' Home score 1, period 2, jam number 2, one home time out used and a home
                   ' penalty time entered through its key handler.
                   Ui.Key(Keys.Insert)
                   Ui.Key(Keys.P)
                   Ui.Key(Keys.M)
                   Click(frmController.btnTOLHomeMinus1)
                   frmScoreboard.PenaltyTimeIncrementHome1_KeyDown(Keys.O)
                   ' The reply is armed before the key because the question is modal; No must
                   ' leave the game, seen in the home score still being 1.
                   Ui.Answer("No")
                   Ui.Key(Keys.N)
                   Assert.Equal("1", frmScoreboard.lednScoreHome.Text)
                   ' Yes goes to the controller's New Game button, which asks the same question.
                   Ui.Answer("Yes")
                   Click(frmController.btnNewGame)
                   ' The period clock was still running before the reset.
                   Assert.False(frmScoreboard.hPeriodTime.Running)
                   Assert.Equal("30:00", frmScoreboard.ledtPeriodTime.Text)
                   Assert.Equal("2:00", frmScoreboard.ledtJamTime.Text)
                   Assert.Equal("0", frmScoreboard.lednScoreHome.Text)
                   Assert.Equal("1", frmScoreboard.lednPeriod.Text)
                   Assert.Equal("1", frmScoreboard.lednJamNumber.Text)
                   ' Time outs return to the TimeOutsPerGame option rather than to a fixed number.
                   Assert.Equal(SBOptions.Text("TimeOutsPerGame"), frmScoreboard.lednTOLHome.Text)
                   Assert.Equal("", frmScoreboard.ledtPenaltyTimeHome1.Text)
               End Sub)
    End Sub
#End Region

#Region "Clock rules"
    ''' <summary>Rule (TimeTicked): at 0:00 the period clock stops with the end-of-period sound only; at 0:00 it does not start.</summary>
    <Fact>
    Public Sub PeriodClock_AtZeroStopsWithPeriodSound()
        Ui.Run(Sub()
                   Ui.Fresh()
                   Try
                       ArmEndSounds()
                       ' The time is set while the clock is stopped, before S, so the silent stop
                       ' that setting a clock's time causes does not come into it.
                       frmScoreboard.hPeriodTime.Time = TimeSpan.FromSeconds(1)
                       Ui.Key(Keys.S)
                       ' 1.5 s is enough for the 1 s left to run out; the period display shows
                       ' that zero as 0.0.
                       Ui.Pump(1500)
                       Assert.False(frmScoreboard.hPeriodTime.Running)
                       Assert.Equal("0.0", frmScoreboard.ledtPeriodTime.Text)
                       Assert.True(Played("psEndOfPeriodBuzzer"))
                       ' Only the period sound, since the jam clock never ran.
                       Assert.False(Played("psEndOfJamBuzzer"))
                       ' A second S at 0:00 must not start the clock again.
                       Ui.Key(Keys.S)
                       Assert.False(frmScoreboard.hPeriodTime.Running)
                   Finally
                       StopEndSounds()
                       Ui.Fresh()
                   End Try
               End Sub)
    End Sub

    ''' <summary>Rule (SetJamRunning, TimeTicked, JamClockReset): at 0:00 the jam stops with the end-of-jam sound and the period runs on; stopping the period stops the jam; R leaves the jam number when IncrementJamNumberWhenResetJamClock is off.</summary>
    <Fact>
    Public Sub JamClock_AtZeroAndWithPeriodStop()
        Ui.Run(Sub()
                   ' Saved before the test changes it and restored in Finally.
                   Dim OldIncrement As String = SBOptions.Text("IncrementJamNumberWhenResetJamClock")
                   Ui.Fresh()
                   Try
                       ArmEndSounds()
                       ' One second of jam; J starts the period with it, and the period's 30:00
                       ' outlasts the pump.
                       frmScoreboard.hJamTime.Time = TimeSpan.FromSeconds(1)
                       Ui.Key(Keys.J)
                       Ui.Pump(1500)
                       Assert.False(frmScoreboard.hJamTime.Running)
                       Assert.True(frmScoreboard.hPeriodTime.Running)
                       ' The jam display shows its zero as 0:00, unlike the period's 0.0.
                       Assert.Equal("0:00", frmScoreboard.ledtJamTime.Text)
                       Assert.True(Played("psEndOfJamBuzzer"))
                       Assert.False(Played("psEndOfPeriodBuzzer"))
                       ' Turned off so R must reset the jam clock yet leave the jam number at 1.
                       SBOptions.Text("IncrementJamNumberWhenResetJamClock") = "0"
                       Ui.Key(Keys.R)
                       Assert.Equal("1", frmScoreboard.lednJamNumber.Text)
                       ' J restarts the jam while the period still runs; S then stops the period,
                       ' and the jam must stop with it.
                       Ui.Key(Keys.J)
                       Ui.Key(Keys.S)
                       Assert.False(frmScoreboard.hJamTime.Running)
                       Assert.False(frmScoreboard.hPeriodTime.Running)
                   Finally
                       SBOptions.Text("IncrementJamNumberWhenResetJamClock") = OldIncrement
                       StopEndSounds()
                       Ui.Fresh()
                   End Try
               End Sub)
    End Sub

    ''' <summary>Rule (m_SuppressedPeriodEndSound): with DelayPeriodEndForJamEnd on, a period ending in a jam waits for the jam's end, which plays the period sound; with it off, the period end stops the jam at once with the period sound only.</summary>
    <Fact>
    Public Sub PeriodEnd_WaitsForJamWhenDelayed()
        Ui.Run(Sub()
                   Dim OldDelay As String = SBOptions.Text("DelayPeriodEndForJamEnd")
                   Try
                       ' Both settings go through the same steps; the asserts switch on Delay, so
                       ' "1" expects the waiting behaviour and "0" the immediate one.
                       For Each Delay As String In {"1", "0"}
                           SBOptions.Text("DelayPeriodEndForJamEnd") = Delay
                           ' Reset and re-armed on each pass, because the first pass leaves the
                           ' period sound played and the clocks at zero.
                           Ui.Fresh()
                           ArmEndSounds()
                           ' The period has 1 s and the jam 2 s, so the period ends inside the
                           ' jam.
                           frmScoreboard.hPeriodTime.Time = TimeSpan.FromSeconds(1)
                           frmScoreboard.hJamTime.Time = TimeSpan.FromSeconds(2)
                           Ui.Key(Keys.J)
                           ' At 1.4 s the period has run out and the jam has about 0.6 s left:
                           ' with delay on the jam still runs and no period sound has played; with
                           ' it off the jam has been stopped and the period sound has played.
                           Ui.Pump(1400)
                           Assert.False(frmScoreboard.hPeriodTime.Running)
                           Assert.Equal(Delay = "1", frmScoreboard.hJamTime.Running)
                           Assert.Equal(Delay = "0", Played("psEndOfPeriodBuzzer"))
                           ' At 2.4 s the jam has ended in both passes; the period sound has
                           ' played and the jam sound has not, so with delay on the jam's end
                           ' plays the period sound in place of its own.
                           Ui.Pump(1000)
                           Assert.False(frmScoreboard.hJamTime.Running)
                           Assert.True(Played("psEndOfPeriodBuzzer"))
                           Assert.False(Played("psEndOfJamBuzzer"))
                       Next
                   Finally
                       SBOptions.Text("DelayPeriodEndForJamEnd") = OldDelay
                       StopEndSounds()
                       Ui.Fresh()
                   End Try
               End Sub)
    End Sub

    ''' <summary>Rule (TimeChanged): setting a clock's time stops it silently; the period's stops the jam too, the jam's leaves the period running.</summary>
    <Fact>
    Public Sub SettingClockTime_StopsClocksSilently()
        Ui.Run(Sub()
                   Ui.Fresh()
                   Try
                       ArmEndSounds()
                       ' J starts both clocks; R then sets the jam's time, which stops the jam and
                       ' leaves the period running.
                       Ui.Key(Keys.J)
                       Ui.Key(Keys.R)
                       Assert.False(frmScoreboard.hJamTime.Running)
                       Assert.True(frmScoreboard.hPeriodTime.Running)
                       ' J starts the jam again; T sets the period's time, which stops both
                       ' clocks.
                       Ui.Key(Keys.J)
                       Ui.Key(Keys.T)
                       Assert.False(frmScoreboard.hJamTime.Running)
                       Assert.False(frmScoreboard.hPeriodTime.Running)
                       ' Neither stop plays an end sound, though the armed sounds would show any
                       ' single play.
                       Assert.False(Played("psEndOfJamBuzzer"))
                       Assert.False(Played("psEndOfPeriodBuzzer"))
                   Finally
                       StopEndSounds()
                       Ui.Fresh()
                   End Try
               End Sub)
    End Sub
#End Region

End Class
End Namespace
