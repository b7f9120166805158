Namespace Roller_Derby_Scoreboard_Pro
''' <summary>
''' The penalties and the control screen, and the rules they rest on. The licence check keeps the
''' control screen off, so the tests that need it show it themselves and hide it again.
''' </summary>
Public Class ControllerTests

#Region "Helpers"
    ''' <summary>Whether the penalty display counts down: shown rounded up, its text changes within 1.1 s.</summary>
    Private Shared Function Counts(ByVal Display As Control) As Boolean
        ' A display shown rounded up to whole seconds always crosses a shown second within 1.1 s
        ' while it counts, whatever fraction it starts at, so an unchanged text means it is
        ' stopped.
        Dim Before As String = Display.Text
        Ui.Pump(1100)
        Return Display.Text <> Before
    End Function

    Private Shared Sub SelectFirstRow(ByVal List As DataGridView)
        ' Column 1 is the one whose value the assertions read as the penalty time; Rows(0) throws
        ' if the list has no rows, so callers first add a penalty.
        List.CurrentCell = List.Rows(0).Cells(1)
    End Sub
#End Region

#Region "Penalties"
    ''' <summary>O on a penalty display adds the increment, I starts and stops it counting down, Back empties it; the control screen's New / Edit / Save / Delete fill, edit and empty a slot.</summary>
    <Fact>
    Public Sub Penalties_KeysAndListButtons()
        Ui.Run(Sub()
                   Ui.Fresh()
                   Dim Display As Control = frmScoreboard.ledtPenaltyTimeHome1
                   Ui.Press(Display, Keys.O)
                   Ui.Press(Display, Keys.O)
                   ' Two presses give 2:00, so the test expects the increment amount in force
                   ' after the reset to be one minute per press.
                   Assert.Equal("2:00", Display.Text)
                   ' The control screen's copy is checked before it is ever shown, so the mirror
                   ' is expected to update while that form is hidden.
                   Assert.Equal("2:00", frmController.ledtPenaltyTimeHome1.Text)
                   Ui.Press(Display, Keys.I)
                   Ui.Pump(1100)
                   ' 2:00 less about 1.1 s is 1:58.9, which shows rounded up as 1:59.
                   Assert.Equal("1:59", Display.Text)
                   Ui.Press(Display, Keys.I)
                   Assert.False(Counts(Display))
                   Ui.Press(Display, Keys.Back)
                   Assert.Equal("", Display.Text)

                   ' Referring to the form class by name uses the Visual Basic default instance of
                   ' frmController.
                   Dim Ctl As frmController = frmController
                   Ctl.Show()
                   ' The Finally hides the screen again even when an assertion fails, so later
                   ' tests find it hidden as the licence check leaves it.
                   Try
                       Ctl.tsPenaltyEditTime.Time = New TimeSpan(0, 1, 30)
                       ' New takes its time from the edit field, so 1:30 lands in the first
                       ' visitor slot and in row 0 of the visitor list.
                       Ctl.btnNewPenaltyVisitor.PerformClick()
                       Assert.Equal("1:30", frmScoreboard.ledtPenaltyTimeVisitor1.Text)
                       Assert.Equal("1:30", Ctl.dgvPenaltyListVisitor.Rows(0).Cells(1).Value)
                       SelectFirstRow(Ctl.dgvPenaltyListVisitor)
                       ' The field is zeroed first so the next assertion proves Edit loaded 1:30
                       ' from the selected row rather than leaving the old value.
                       Ctl.tsPenaltyEditTime.Time = TimeSpan.Zero
                       Ctl.btnEditPenaltyVisitor.PerformClick()
                       Assert.Equal(New TimeSpan(0, 1, 30), Ctl.tsPenaltyEditTime.Time)
                       Ctl.tsPenaltyEditTime.Time = New TimeSpan(0, 0, 45)
                       Ctl.btnPenaltyEditSave.PerformClick()
                       Assert.Equal("0:45", frmScoreboard.ledtPenaltyTimeVisitor1.Text)
                       ' Delete acts on the same selected row, emptying the slot on both screens.
                       Ctl.btnDeletePenaltyVisitor.PerformClick()
                       Assert.Equal("", frmScoreboard.ledtPenaltyTimeVisitor1.Text)
                       Assert.Equal("", Ctl.ledtPenaltyTimeVisitor1.Text)
                   Finally
                       Ctl.Hide()
                       Ui.Fresh()
                   End Try
               End Sub)
    End Sub

    ''' <summary>Rule (PenaltyTimeIncrement_KeyDown): an empty slot gets one PenaltyTimeIncrementAmount, a filled one gains one, and a running penalty keeps running.</summary>
    <Fact>
    Public Sub PenaltyIncrement_AddsAmountAndKeepsRunning()
        Ui.Run(Sub()
                   ' The option is saved and put back in Finally so the 30 s amount does not carry
                   ' into other tests.
                   Dim OldAmount As TimeSpan = SBOptions.Time("PenaltyTimeIncrementAmount")
                   Try
                       SBOptions.Time("PenaltyTimeIncrementAmount") = New TimeSpan(0, 0, 30)
                       Ui.Fresh()
                       Dim Display As Control = frmScoreboard.ledtPenaltyTimeVisitor2
                       Ui.Press(Display, Keys.O)
                       Assert.Equal("0:30", Display.Text)
                       Ui.Press(Display, Keys.I)
                       Ui.Pump(1100)
                       ' 0:30 less about 1.1 s is 0:28.9, shown as 0:29.
                       Assert.Equal("0:29", Display.Text)
                       Ui.Press(Display, Keys.O)
                       ' Adding 0:30 to about 0:28.9 gives 0:58.9, shown as 0:59; the next 1.1 s
                       ' brings it to about 0:57.8, shown as 0:58, which proves it kept running.
                       Assert.Equal("0:59", Display.Text)
                       Ui.Pump(1100)
                       Assert.Equal("0:58", Display.Text)
                   Finally
                       SBOptions.Time("PenaltyTimeIncrementAmount") = OldAmount
                       Ui.Fresh()
                   End Try
               End Sub)
    End Sub

    ''' <summary>Rule (SetJamRunning, SetPeriodRunning, SetPenaltiesRunning): penalties start and stop with the jam when StartStopPenaltiesWithJam is on, with the period clock when off, and only while the penalties display is shown.</summary>
    <Fact>
    Public Sub Penalties_FollowJamOrPeriodByOption()
        Ui.Run(Sub()
                   Dim OldWithJam As String = SBOptions.Text("StartStopPenaltiesWithJam")
                   Dim OldBottom As String = SBOptions.Text("BottomDisplay")
                   Dim Display As Control = frmScoreboard.ledtPenaltyTimeHome2
                   Try
                       SBOptions.Text("StartStopPenaltiesWithJam") = "1"
                       Ui.Fresh()
                       Ui.Press(Display, Keys.O)
                       ' S starts the period clock; with the option on, that alone must not start
                       ' the penalty.
                       Ui.Key(Keys.S)
                       Assert.False(Counts(Display))
                       Ui.Key(Keys.J)
                       Assert.True(Counts(Display))
                       Ui.Key(Keys.J)
                       Assert.False(Counts(Display))

                       ' Switching the option off leaves the period clock running from the S
                       ' above, so the S on the next line stops it again.
                       SBOptions.Text("StartStopPenaltiesWithJam") = "0"
                       Ui.Key(Keys.S)
                       ' Starting the jam also starts the period clock (checked in the control
                       ' screen test too); stopping the jam on the next line leaves the period
                       ' clock running.
                       Ui.Key(Keys.J)
                       Ui.Key(Keys.J)
                       Assert.True(frmScoreboard.hPeriodTime.Running)
                       Assert.True(Counts(Display))
                       Ui.Key(Keys.S)
                       Assert.False(Counts(Display))

                       ' With the jammers panel chosen instead of penalties, restarting the period
                       ' clock on the next line must leave the penalty stopped.
                       SBOptions.Text("BottomDisplay") = CStr(BottomDisplayEnum.JammersTOL)
                       Ui.Key(Keys.S)
                       Assert.False(Counts(Display))
                   Finally
                       SBOptions.Text("StartStopPenaltiesWithJam") = OldWithJam
                       SBOptions.Text("BottomDisplay") = OldBottom
                       Ui.Fresh()
                   End Try
               End Sub)
    End Sub

    ''' <summary>Rule (EditingPenalty / EditorTaken): both teams share the edit field and Save; the team that started editing last is the only one Save writes to.</summary>
    <Fact>
    Public Sub PenaltyEditField_SharedByBothTeams()
        Ui.Run(Sub()
                   Dim Ctl As frmController = frmController
                   Ctl.Show()
                   Try
                       Ui.Fresh()
                       ' Both New clicks take this same 1:00, filling the first slot of each team.
                       Ctl.tsPenaltyEditTime.Time = New TimeSpan(0, 1, 0)
                       Ctl.btnNewPenaltyHome.PerformClick()
                       Ctl.btnNewPenaltyVisitor.PerformClick()
                       SelectFirstRow(Ctl.dgvPenaltyListHome)
                       SelectFirstRow(Ctl.dgvPenaltyListVisitor)

                       Ctl.btnEditPenaltyHome.PerformClick()
                       ' Visitor started editing last, so Save writes 0:20 only to the visitor
                       ' slot and home stays at 1:00.
                       Ctl.btnEditPenaltyVisitor.PerformClick()
                       Ctl.tsPenaltyEditTime.Time = New TimeSpan(0, 0, 20)
                       Ctl.btnPenaltyEditSave.PerformClick()
                       Assert.Equal("1:00", frmScoreboard.ledtPenaltyTimeHome1.Text)
                       Assert.Equal("0:20", frmScoreboard.ledtPenaltyTimeVisitor1.Text)

                       ' The order is reversed here, so home now owns Save and takes 0:40 while
                       ' visitor keeps 0:20.
                       Ctl.btnEditPenaltyVisitor.PerformClick()
                       Ctl.btnEditPenaltyHome.PerformClick()
                       Ctl.tsPenaltyEditTime.Time = New TimeSpan(0, 0, 40)
                       Ctl.btnPenaltyEditSave.PerformClick()
                       Assert.Equal("0:40", frmScoreboard.ledtPenaltyTimeHome1.Text)
                       Assert.Equal("0:20", frmScoreboard.ledtPenaltyTimeVisitor1.Text)
                   Finally
                       Ctl.Hide()
                       Ui.Fresh()
                   End Try
               End Sub)
    End Sub
#End Region

#Region "Control screen"
    ''' <summary>The control screen, once shown, mirrors the scoreboard, its clock buttons start, stop, reset and set both clocks, keys pressed on it act on the game, and Help centres over it.</summary>
    <Fact>
    Public Sub ControlScreen_MirrorsAndButtonsAct()
        Ui.Run(Sub()
                   Dim Ctl As frmController = frmController
                   Ctl.Show()
                   Try
                       Ui.Fresh()
                       ' Insert is expected to add one point to the home score.
                       Ui.Key(Keys.Insert)
                       Assert.Equal("1", Ctl.lednScoreHome.Text)
                       Assert.Equal(frmScoreboard.lblTeamNameVisitor.Text, Ctl.lblTeamNameVisitor.Text)
                       Assert.Equal(frmScoreboard.BackColor, Ctl.BackColor)
                       Assert.Equal(frmScoreboard.ledtJamTime.ForeColor, Ctl.ledtJamTime.ForeColor)

                       ' The jam button alone starts both clocks, as the next assertions show.
                       Ctl.btnStartStopJamClock.PerformClick()
                       Ui.Pump(1100)
                       Assert.True(frmScoreboard.hPeriodTime.Running)
                       ' The jam time of 2:00 less about 1.1 s shows rounded up as 1:59.
                       Assert.Equal("1:59", Ctl.ledtJamTime.Text)
                       Ctl.btnStartStopJamClock.PerformClick()
                       Ctl.btnStartStopPeriodClock.PerformClick()
                       Assert.False(frmScoreboard.hJamTime.Running)
                       Assert.False(frmScoreboard.hPeriodTime.Running)
                       ' After one jam, resetting the jam clock is expected to move the jam number
                       ' to 2 as well as restore 2:00.
                       Ctl.btnResetJamClock.PerformClick()
                       Ctl.btnResetClock.PerformClick()
                       Assert.Equal("2:00", Ctl.ledtJamTime.Text)
                       Assert.Equal("2", Ctl.lednJamNumber.Text)
                       Assert.Equal("30:00", Ctl.ledtPeriodTime.Text)
                       Ctl.tsPeriodTime.Time = New TimeSpan(0, 12, 0)
                       Ctl.btnSetTime.PerformClick()
                       Ctl.tsJamTime.Time = New TimeSpan(0, 1, 0)
                       Ctl.btnSetJam.PerformClick()
                       Assert.Equal("12:00", frmScoreboard.ledtPeriodTime.Text)
                       Assert.Equal("1:00", frmScoreboard.ledtJamTime.Text)

                       Ctl.ActiveControl = Ctl.btnNewGame
                       ' The key is pressed on the control screen while a button is active, and it
                       ' must reach the game as a point for the visitor.
                       Ui.Press(Ctl, Keys.Delete)
                       Assert.Equal("1", frmScoreboard.lednScoreVisitor.Text)
                       ' O on the control screen's own home penalty display adds one minute to the
                       ' scoreboard's slot.
                       Ui.Press(Ctl.ledtPenaltyTimeHome1, Keys.O)
                       Assert.Equal("1:00", frmScoreboard.ledtPenaltyTimeHome1.Text)

                       Ctl.btnHelp.PerformClick()
                       Assert.True(frmHelp.Visible)
                       ' The centres are compared with a tolerance of one pixel because halving an
                       ' odd width or height leaves a half.
                       Assert.InRange(frmHelp.Left + frmHelp.Width / 2 - (Ctl.Left + Ctl.Width / 2), -1.0, 1.0)
                       Assert.InRange(frmHelp.Top + frmHelp.Height / 2 - (Ctl.Top + Ctl.Height / 2), -1.0, 1.0)
                   Finally
                       frmHelp.Hide()
                       Ctl.Hide()
                       Ui.Fresh()
                   End Try
               End Sub)
    End Sub

    ''' <summary>Rule (frmController): the jammer name boxes and lamps act on both screens, keys typed in a name box are no shortcuts, and Exit asks first (No keeps the program).</summary>
    <Fact>
    Public Sub ControlScreen_JammersLampsAndExit()
        Ui.Run(Sub()
                   Dim OldBottom As String = SBOptions.Text("BottomDisplay")
                   Dim Ctl As frmController = frmController
                   Ctl.Show()
                   Try
                       Ui.Fresh()
                       ' Both the option and the controller's bottom panel are set, so the jammer
                       ' boxes and lamps are the ones in use.
                       SBOptions.Text("BottomDisplay") = CStr(BottomDisplayEnum.JammersTOL)
                       Ctl.psBottom.CurrentPanel = Ctl.pspJammersTOL
                       Ctl.cboJammerNameHome.Items.Add("Alice Ace")
                       ' Picking an item in the list is expected to copy the name to the
                       ' scoreboard without any key.
                       Ctl.cboJammerNameHome.SelectedIndex = 0
                       Assert.Equal("Alice Ace", frmScoreboard.txtJammerNameHome.Text)
                       Ctl.cboJammerNameVisitor.Text = "Nova Nix"
                       ' Typed text is expected to reach the scoreboard when Enter is pressed.
                       Ui.Press(Ctl.cboJammerNameVisitor, Keys.Enter)
                       Assert.Equal("Nova Nix", frmScoreboard.txtJammerNameVisitor.Text)

                       Ctl.ActiveControl = Ctl.txtJammerNameHome
                       ' With a name box active, Insert must stay a typed key, so the home score
                       ' remains 0.
                       Ui.Press(Ctl, Keys.Insert)
                       Assert.Equal("0", frmScoreboard.lednScoreHome.Text)

                       Dim Lit As Color = SBOptions.Color("LeadJammerLights")
                       Ui.ClickShape(Ctl.ShapeContainer2, Ctl.shpJammerLeadHome)
                       Assert.Equal(Lit, frmScoreboard.shpJammerLeadHome.FillColor)
                       Assert.Equal(Lit, Ctl.shpJammerLeadHome.FillColor)
                       ' The lead lamps exclude each other: lighting visitor must put home out.
                       Ui.ClickShape(Ctl.ShapeContainer2, Ctl.shpJammerLeadVisitor)
                       Assert.Equal(Lit, Ctl.shpJammerLeadVisitor.FillColor)
                       Assert.NotEqual(Lit, Ctl.shpJammerLeadHome.FillColor)
                       ' Clicking the label is expected to put out the lit visitor lamp.
                       Ui.Click(Ctl.lblJammerLead)
                       Assert.NotEqual(Lit, frmScoreboard.shpJammerLeadVisitor.FillColor)

                       Ctl.ActiveControl = Ctl.btnExit
                       ' The reply is arranged before the click because the question comes up
                       ' during it; No must leave the control screen open.
                       Ui.Answer("No")
                       Ctl.btnExit.PerformClick()
                       Assert.True(Ctl.Visible)
                   Finally
                       ' The panel, list items and name boxes are put back so the jammer names do
                       ' not carry into later tests.
                       SBOptions.Text("BottomDisplay") = OldBottom
                       Ctl.psBottom.CurrentPanel = Ctl.pspPenalties
                       Ctl.cboJammerNameHome.Items.Clear()
                       Ctl.txtJammerNameHome.Text = ""
                       Ctl.txtJammerNameVisitor.Text = ""
                       Ctl.Hide()
                       Ui.Fresh()
                   End Try
               End Sub)
    End Sub
#End Region

End Class
End Namespace
