' Operator control window for the scoreboard: nearly every button, shape and key event here
' forwards to a method or field on frmScoreboard, which holds the game state, clocks and rosters.
' Load records the layout proportions first, so SizeChanged can later restretch the controls, and
' ScaleControl scales both shape containers along with the normal scaling. Keyboard input passes
' through two layers: PreviewKeyDown marks arrow keys as input keys, and KeyDown forwards keys to
' the scoreboard unless an editable field has focus. Jammer names are kept in step across the
' combo box, the local text box and the scoreboard's text box.
Option Explicit On

Imports MD.LED
Imports MD.Common
Imports MD.Collections
Imports MD.Math

Namespace Roller_Derby_Scoreboard_Pro
Public Class frmController

#Region "Constants"
	''' <summary>
	''' Key under which WindowState stores this form's placement, combined with the application name
	''' in Load.
	''' </summary>
	Private Const cWindowName As String = "Control"
#End Region

#Region "Members"
    ''' <summary>
    ''' Created in Load and Nothing until then, so SizeChanged returns early for any resize that
    ''' happens before Load, such as the initial sizing done while the form is built.
    ''' </summary>
    Private m_oStretch As Stretch
	''' <summary>
	''' Created in Load and used by F11 in KeyDown to toggle full screen; FormClosed saves it only
	''' if it was created.
	''' </summary>
	Private m_oWindowState As WindowState
	''' <summary>
	''' Used by SizeChanged to bracket each restretch between a Cover and an Uncover call.
	''' </summary>
	Private m_oCover As New RedrawCover(Me)

	'For the list views in frmScoreboard
	Private m_iListViewColsHome() As Integer
	Private m_iListViewColsVisitor() As Integer
#End Region

	Private m_Stretching As Boolean


#Region "Buttons"

	' -------------------Period Clock

    Private Sub btnStartStopPeriodClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartStopPeriodClock.Click
        ' Toggles the period clock; this button keeps no running state of its own, so each click
        ' just asks the scoreboard to flip whatever state it holds.
        frmScoreboard.PeriodClockStartStop()
    End Sub

    Private Sub btnResetClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetClock.Click
        frmScoreboard.PeriodClockReset()
    End Sub

    Private Sub btnSetTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetTime.Click
        ' Copies the time chosen in tsPeriodTime into the scoreboard's period-time display; the
        ' new time is applied only when this button is clicked.
        frmScoreboard.hPeriodTime.Time = tsPeriodTime.Time
    End Sub

	' -------------------Score/Period

    Private Sub btnScoreHomePlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreHomePlus1.Click
        frmScoreboard.ScoreHomePlus1()
    End Sub

    Private Sub btnPeriodPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodPlus1.Click
        frmScoreboard.PeriodPlus1()
    End Sub

    Private Sub btnPeriodMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodMinus1.Click
        frmScoreboard.PeriodMinus1()
    End Sub

    Private Sub btnScoreVisitorPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreVisitorPlus1.Click
        frmScoreboard.ScoreVisitorPlus1()
    End Sub

#End Region


#Region "Form Functions"
    ''' <summary>
    ''' Persists window placement on close; the Nothing check covers a close that happens before
    ''' Load created the object.
    ''' </summary>
    Private Sub frmController_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not m_oWindowState Is Nothing Then
            ' just used for SetFullScreen
            m_oWindowState.Save()
        End If
    End Sub

    Private Sub frmController_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The FormClosingEventArgs are passed on as they are, so if the scoreboard sets e.Cancel
        ' this window stays open as well.
        frmScoreboard.CloseScoreboard(e)
    End Sub

    ''' <summary>
    ''' Keys typed into editable fields are left to those fields. Otherwise F11 toggles full screen
    ''' here and every other key goes to the scoreboard's own KeyDown handler, so the shortcuts
    ''' behave the same from either window.
    ''' </summary>
    Private Sub frmController_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' this affects both screens, and also the change to the H and V names goes down to frmScoreboard

        If ActiveControlIsInputField() Then
            Return
        End If
        Select Case e.KeyCode

            Case System.Windows.Forms.Keys.F11
                ' F11 is handled here instead of being forwarded, so it toggles this window; the
                ' highlight is then cleared the same way SizeChanged clears it after a resize.
                m_oWindowState.FlipFullScreen()
                Me.MyHighlight.SelectedElement(Nothing, False)


            Case Else
                frmScoreboard.frmScoreboard_KeyDown(sender, e)

        End Select
    End Sub

    ''' <summary>
    ''' Reports whether keystrokes should belong to a text or time entry field. It checks the type
    ''' of the active control, then tests the four jammer-name controls with ContainsFocus, which
    ''' also counts focus held by a child control.
    ''' </summary>
    Private Function ActiveControlIsInputField() As Boolean
        Dim myControl = Me.ActiveControl
        If TypeOf myControl Is System.Windows.Forms.TextBox Then
            Return True
        End If
        If TypeOf myControl Is GALRARIX.Options.TimeSelect Then
            Return True
        End If
        If TypeOf myControl Is System.Windows.Forms.ComboBox Then
            Return True
        End If
        ' ActiveControl may be a container instead of the focused field itself, so the jammer-name
        ' controls are also tested with ContainsFocus.
        If Me.cboJammerNameHome.ContainsFocus Then
            Return True
        End If
        If Me.cboJammerNameVisitor.ContainsFocus Then
            Return True
        End If
        If Me.txtJammerNameHome.ContainsFocus Then
            Return True
        End If
        If Me.txtJammerNameVisitor.ContainsFocus Then
            Return True
        End If
        Return False
    End Function

    Private Sub frmController_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' This fixes bug where the spacebar would trigger stop/start of the period clock, and the prog loses focus, 
        ' so the KeyUp event is never triggered. This fixes the issue in the controller
        ' Forwarded without the input-field check that KeyDown uses, so a key release always
        ' reaches the scoreboard.
        frmScoreboard.frmScoreboard_KeyUp(sender, e)
    End Sub

    ''' <summary>
    ''' Proportions are recorded before the saved window state is applied. If that step changes the
    ''' size, the SizeChanged it raises already finds m_oStretch set and stretches from the layout
    ''' recorded here.
    ''' </summary>
    Private Sub frmController_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_oStretch = New Stretch(Me, Nothing)

        'First grab the original proportions
        m_oStretch.RecordProps()

        m_oWindowState = New WindowState("Roller Derby Scoreboard Pro", cWindowName, Me)
        ' Saved placement is restored only when modScoreboard.SaveWindowState returns True;
        ' otherwise the form keeps its designer size and position.
        If modScoreboard.SaveWindowState() Then
            m_oWindowState.Load()
        End If
    End Sub

    Private Sub frmController_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        If IsNothing(m_oStretch) Then Exit Sub
        ' Controls are restretched between Cover and Uncover, and after each resize the highlight
        ' selection is cleared.
        m_oCover.Cover()
        m_oStretch.StretchProps(Nothing)
        m_oCover.Uncover()
        MyHighlight.SelectedElement(Nothing, False)
    End Sub
#End Region

    Private Sub shpInner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shpInner.Click
        ' Clicking the inner background shape clears the highlight, passing True where the resize
        ' and F11 paths pass False.
        MyHighlight.SelectedElement(Nothing, True)
    End Sub

    Private Sub btnScoreHomeMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreHomeMinus1.Click
        frmScoreboard.ScoreHomeMinus1()
    End Sub

    Private Sub btnScoreVisitorMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreVisitorMinus1.Click
        frmScoreboard.ScoreVisitorMinus1()
    End Sub

    ''' <summary>
    ''' By default, arrow keys move focus between controls and never reach KeyDown. Marking them as
    ''' input keys on all these controls lets them reach the key handling that forwards them to the
    ''' scoreboard.
    ''' </summary>
    Private Sub ArrowKeys_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles MyBase.PreviewKeyDown, _
        shpInner.PreviewKeyDown, shpOuter.PreviewKeyDown, _
        shpJammerLeadHome.PreviewKeyDown, shpJammerLeadVisitor.PreviewKeyDown, ShapeContainer1.PreviewKeyDown, _
        btnPenaltyEditSave.PreviewKeyDown, _
        btnNewGame.PreviewKeyDown, btnHelp.PreviewKeyDown, btnOptions.PreviewKeyDown, _
        btnSetTime.PreviewKeyDown, btnResetClock.PreviewKeyDown, btnStartStopPeriodClock.PreviewKeyDown, btnExit.PreviewKeyDown, _
        btnJamNumberMinus1.PreviewKeyDown, btnJamNumberPlus1.PreviewKeyDown, _
        btnTOLVisitorMinus1.PreviewKeyDown, btnTOLVisitorPlus1.PreviewKeyDown, btnTOLHomeMinus1.PreviewKeyDown, btnTOLHomePlus1.PreviewKeyDown, _
    btnDeletePenaltyHome.PreviewKeyDown, btnDeletePenaltyVisitor.PreviewKeyDown, btnEditPenaltyHome.PreviewKeyDown, _
    btnEditPenaltyVisitor.PreviewKeyDown, btnNewPenaltyHome.PreviewKeyDown, btnNewPenaltyVisitor.PreviewKeyDown, _
    btnScoreHomePlus1.PreviewKeyDown, btnScoreVisitorPlus1.PreviewKeyDown, btnPeriodPlus1.PreviewKeyDown, btnPeriodMinus1.PreviewKeyDown, _
    btnScoreHomeMinus1.PreviewKeyDown, btnScoreVisitorMinus1.PreviewKeyDown, _
    btnSetJam.PreviewKeyDown, btnResetJamClock.PreviewKeyDown, btnStartStopJamClock.PreviewKeyDown, btnClockSwitch.PreviewKeyDown
        ' Only the four arrow keys are changed; every other key keeps its default handling.
        If (e.KeyCode = Keys.Left) Or (e.KeyCode = Keys.Right) Or (e.KeyCode = Keys.Up) Or (e.KeyCode = Keys.Down) Then
            e.IsInputKey = True
        End If
    End Sub

    ''' <summary>
    ''' Any of these controls taking focus clears the highlight through SelectNothing.
    ''' </summary>
    Private Sub HighlightNothing_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    ShapeContainer1.Enter, _
    btnNewGame.Enter, btnHelp.Enter, btnOptions.Enter, _
    shpInner.Enter, shpOuter.Enter, _
    btnSetTime.Enter, btnResetClock.Enter, btnStartStopPeriodClock.Enter, _
    btnJamNumberMinus1.Enter, btnJamNumberPlus1.Enter, _
    btnScoreVisitorPlus1.Enter, btnScoreHomePlus1.Enter, _
    btnPeriodPlus1.Enter, btnPeriodMinus1.Enter, _
    btnTOLVisitorMinus1.Enter, btnTOLVisitorPlus1.Enter, btnTOLHomeMinus1.Enter, btnTOLHomePlus1.Enter, _
    tsPeriodTime.Enter, btnPenaltyEditSave.Enter, _
    shpJammerLeadHome.Enter, shpJammerLeadVisitor.Enter, _
    btnDeletePenaltyHome.Enter, btnDeletePenaltyVisitor.Enter, btnEditPenaltyHome.Enter, _
        btnEditPenaltyVisitor.Enter, btnNewPenaltyHome.Enter, btnNewPenaltyVisitor.Enter, _
        btnScoreHomeMinus1.Enter, btnScoreVisitorMinus1.Enter, btnExit.Enter, _
        tsPenaltyEditTime.Enter, tsJamTime.Enter, _
        btnSetJam.Enter, btnResetJamClock.Enter, btnStartStopJamClock.Enter, btnClockSwitch.Enter, _
        cboJammerNameHome.Enter, cboJammerNameVisitor.Enter

        ' Logic: if you click on a control with LEDs, you want to increment the LEDs, not the highlight
        ' when clicking on the background (shape container, form, shapes) there are no LED, So cannot modify anything). So you DO want to change the highlight
        ' Clicks on buttons don't do anything else same with textboxes.
        Me.MyHighlight.SelectNothing()
    End Sub

    ''' <summary>
    ''' Focus on an LED display or a jammer-name text box makes that control the highlighted
    ''' element; the sender itself is passed as the element.
    ''' </summary>
    Private Sub HighlightElement_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtJammerNameHome.Enter, txtJammerNameVisitor.Enter, _
    lednJamNumber.Enter, _
    lednScoreVisitor.Enter, lednScoreHome.Enter, lednPeriod.Enter, _
    ledtPeriodTime.Enter, ledtJamTime.Enter, _
    ledtPenaltyTimeVisitor1.Enter, ledtPenaltyTimeVisitor2.Enter, ledtPenaltyTimeHome1.Enter, ledtPenaltyTimeHome2.Enter, _
    lednTOLVisitor.Enter, lednTOLHome.Enter
        Me.MyHighlight.SelectedElement(sender, False)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Close raises FormClosing, so the scoreboard's CloseScoreboard still handles this close.
        Me.Close()
    End Sub


	' ------------------- Jam Clock

    Private Sub btnStartStopJamClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartStopJamClock.Click
        ' Jam clock buttons mirror the period clock buttons above, forwarding to the scoreboard's
        ' jam methods.
        frmScoreboard.JamClockStartStop()
    End Sub

    Private Sub btnResetJamClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetJamClock.Click
        frmScoreboard.JamClockReset()
    End Sub

	Private Sub btnSetJam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetJam.Click
        ' Like Set Time for the period clock, this copies tsJamTime into the scoreboard's jam-time
        ' display only on click.
        frmScoreboard.hJamTime.Time = tsJamTime.Time
	End Sub

	Private Sub btnNewGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewGame.Click
		' When new game clicked, prompt
		' Only an explicit Yes clears the game. Closing the box leaves everything unchanged.
		If MsgBox("Are you sure you want to clear all values and start a new game?", vbYesNo, "Start new game?") = MsgBoxResult.Yes Then frmScoreboard.NewGame()
    End Sub

#Region "Textboxes - Jammer Names"
    Private Sub txtJammerNameHome_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJammerNameHome.KeyDown
        ' Each key press in the name box goes to the scoreboard with the home roster, its current
        ' index and the key code. The visitor handler below does the same with the visitor roster.
        frmScoreboard.UpdateJammerName(txtJammerNameHome, frmScoreboard.m_oRosterHome, frmScoreboard.m_lRosterHomeCurIndex, e.KeyCode)
    End Sub

    Private Sub txtJammerNameVisitor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJammerNameVisitor.KeyDown
        frmScoreboard.UpdateJammerName(txtJammerNameVisitor, frmScoreboard.m_oRosterVisitor, frmScoreboard.m_lRosterVisitorCurIndex, e.KeyCode)
    End Sub
#End Region

#Region "Shapes - Jammer Lead"
    Private Sub shpJammerLeadHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shpJammerLeadHome.Click
        ' The home shape calls LeadJammerLeft and the visitor shape calls LeadJammerRight;
        ' clicking the label below calls LeadJammerNone.
        frmScoreboard.LeadJammerLeft()
    End Sub

    Private Sub shpJammerLeadVisitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shpJammerLeadVisitor.Click
        frmScoreboard.LeadJammerRight()
    End Sub

    Private Sub lblJammerLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblJammerLead.Click
        frmScoreboard.LeadJammerNone()
    End Sub
#End Region

#Region "Combo Events - Jammer Names"

    Private Sub cboJammerNameHome_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboJammerNameHome.KeyDown
        ' Enter commits the typed combo text to the text box, and that text box's TextChanged then
        ' passes it on to the scoreboard.
        If e.KeyCode = Keys.Enter Then
            txtJammerNameHome.Text = cboJammerNameHome.Text
        End If
    End Sub

    Private Sub cboJammerNameHome_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboJammerNameHome.SelectedValueChanged
        ' Picking an item from the list applies it at once, without Enter.
        txtJammerNameHome.Text = cboJammerNameHome.Text
    End Sub

    Private Sub txtJammerNameHome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJammerNameHome.TextChanged
        ' Copies the name to the scoreboard and back into the combo, so all three show the same
        ' text whichever control was edited. The Visible check keeps changes made before the form
        ' is shown from reaching the scoreboard. If setting the combo's Text raises
        ' SelectedValueChanged, the same text is written back, and an unchanged TextBox text
        ' raises no second TextChanged.
        If Me.Visible Then
            frmScoreboard.txtJammerNameHome.Text = txtJammerNameHome.Text
            cboJammerNameHome.Text = txtJammerNameHome.Text
        End If
    End Sub

    Private Sub cboJammerNameVisitor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboJammerNameVisitor.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtJammerNameVisitor.Text = cboJammerNameVisitor.Text
        End If
    End Sub

    Private Sub cboJammerNameVisitor_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboJammerNameVisitor.SelectedValueChanged
        txtJammerNameVisitor.Text = cboJammerNameVisitor.Text
    End Sub

    Private Sub txtJammerNameVisitor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJammerNameVisitor.TextChanged
        ' Same as the home handler, for the visitor side.
        If Me.Visible Then
            frmScoreboard.txtJammerNameVisitor.Text = txtJammerNameVisitor.Text
            cboJammerNameVisitor.Text = txtJammerNameVisitor.Text
        End If
    End Sub
#End Region

#Region "Buttons - TOL"

    Private Sub btnTOLHomePlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTOLHomePlus1.Click
        ' Timeout counts are changed only through these scoreboard methods; this form holds no
        ' copy of them.
        frmScoreboard.TOLHomePlus1()
    End Sub

    Private Sub btnTOLHomeMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTOLHomeMinus1.Click
        frmScoreboard.TOLHomeMinus1()
    End Sub

    Private Sub btnTOLVisitorPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTOLVisitorPlus1.Click
        frmScoreboard.TOLVisitorPlus1()
    End Sub

    Private Sub btnTOLVisitorMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTOLVisitorMinus1.Click
        frmScoreboard.TOLVisitorMinus1()
    End Sub

#End Region

#Region "key down on penalty labels"
    Private Sub ledtPenaltyTimeHome1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ledtPenaltyTimeHome1.KeyDown
        ' Key presses on a focused penalty-time display are forwarded with only the key code. Each
        ' of the four displays maps to its own scoreboard method.
        frmScoreboard.PenaltyTimeIncrementHome1_KeyDown(e.KeyCode)
    End Sub

    Private Sub ledtPenaltyTimeHome2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ledtPenaltyTimeHome2.KeyDown
        frmScoreboard.PenaltyTimeIncrementHome2_KeyDown(e.KeyCode)
    End Sub

    Private Sub ledtPenaltyTimeVisitor1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ledtPenaltyTimeVisitor1.KeyDown
        frmScoreboard.PenaltyTimeIncrementVisitor1_KeyDown(e.KeyCode)
    End Sub

    Private Sub ledtPenaltyTimeVisitor2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ledtPenaltyTimeVisitor2.KeyDown
        frmScoreboard.PenaltyTimeIncrementVisitor2_KeyDown(e.KeyCode)
    End Sub

#End Region

#Region "btnClockSwitch"
    Private Sub btnClockSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClockSwitch.Click
        ' Press this button to toggle between game time and clock time
        frmScoreboard.ShowClockTime = Not frmScoreboard.ShowClockTime
    End Sub
#End Region

    Private Sub btnJamNumberPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJamNumberPlus1.Click
        ' Jam number changes are forwarded like the score buttons, so any limits are applied by
        ' the scoreboard methods.
        frmScoreboard.JamNumberPlus1()
    End Sub

    Private Sub btnJamNumberMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJamNumberMinus1.Click
        frmScoreboard.JamNumberMinus1()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Help and Options are both opened through the scoreboard, not by this form.
        frmScoreboard.ShowHelp()
    End Sub

    Private Sub btnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptions.Click
        frmScoreboard.ShowOptions()
    End Sub


#Region "Resize Window"

    ''' <summary>
    ''' When the form is scaled automatically, the shapes in both shape containers are scaled by
    ''' CommonFunctions before the base scaling runs. This keeps them in proportion with the
    ''' ordinary controls.
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
        CommonFunctions.ScaleShapes(ShapeContainer1, factor, specified)
        CommonFunctions.ScaleShapes(ShapeContainer2, factor, specified)
        MyBase.ScaleControl(factor, specified)
    End Sub
#End Region

    Private Sub tsJamTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
End Namespace
